' A dialog that lists every place where an edited string is used and asks whether the new text
' should be used at all of them. Callers fill the grid with AddItem and set NewText, PersistEnable
' and TranslationRemoved before showing the form, then read ApplyToAll and WasDisplayed
' afterwards. WasDisplayed turns true once the form has been activated. Captions are reloaded
' through ml_string whenever the runtime raises LanguageChanged.
Option Strict Off
Option Explicit On
Public Class frmMultipleUsage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one row with the kind of usage in column 0, the component in column 1 and the
    ''' location in column 2, and shades all three cells light grey for the edited location, as the
    ''' hint in Label4 describes.
    ''' </summary>
    Public Sub AddItem(ByVal IsProperty As Boolean, ByVal CompName As String, ByVal Location As String, Optional ByVal IsEditedLocation As Boolean = False)
        Dim lngIndex As Integer
        With stUsage
            ' IIf evaluates both ml_string calls before choosing one, and the row index it returns
            ' addresses the cell setters below.
            lngIndex = .AddItem(IIf(IsProperty, ml_string(191, "Property"), ml_string(90, "Source code")))
            .Set_CellText(lngIndex, 1, CompName)
            .Set_CellText(lngIndex, 2, Location)
            If IsEditedLocation Then
                .Set_CellBackColor(lngIndex, 0, OLECvt.ToOleColor(System.Drawing.Color.LightGray))
                .Set_CellBackColor(lngIndex, 1, OLECvt.ToOleColor(System.Drawing.Color.LightGray))
                .Set_CellBackColor(lngIndex, 2, OLECvt.ToOleColor(System.Drawing.Color.LightGray))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Set by the Activated handler and never reset, so it only tells whether the form was
    ''' activated at least once.
    ''' </summary>
    Private mWasDisplayed As Boolean = False
    Public ReadOnly Property WasDisplayed() As Boolean
        Get
            Return mWasDisplayed
        End Get
    End Property

    ''' <summary>
    ''' Disabling the checkbox leaves its Checked state unchanged, so ApplyToAll still reports
    ''' whatever it held.
    ''' </summary>
    Public Property PersistEnable() As Boolean
        Get
            Return cbApplyToAll.Enabled
        End Get
        Set(ByVal Value As Boolean)
            cbApplyToAll.Enabled = value
        End Set
    End Property

    Public Property NewText() As String
        Get
            Return lblNewText.Text
        End Get
        Set(ByVal Value As String)
            lblNewText.Text = Value
        End Set
    End Property

    Public ReadOnly Property ApplyToAll() As Boolean
        Get
            Return cbApplyToAll.Checked
        End Get
    End Property

    ''' <summary>
    ''' The label's visibility serves as the stored value, and the setter shows or hides the warning
    ''' picture along with it.
    ''' </summary>
    Public Property TranslationRemoved() As Boolean
        Get
            Return lblTranslationDeleted.Visible
        End Get
        Set(ByVal Value As Boolean)
            lblTranslationDeleted.Visible = Value
            pbWarning.Visible = Value
        End Set
    End Property

    Private Sub btHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHelp.Click
        ' Failures while opening help are reported in an error dialog instead of being propagated
        ' to the caller.
        Try
            System.Windows.Forms.Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            Dim err As New frmError
            err.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName

        ' The captions are only refreshed when this shared event fires.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub frmMultipleUsage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmMultipleUsage_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        mWasDisplayed = True
    End Sub

    Private Sub frmMultipleUsage_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter

    End Sub

    Private Sub ml_UpdateControls()
        ' Each caption pairs a numeric string id with its English text.
        Text = ml_string(65, "Multi-Language")
        btCancel.Text = ml_string(43, "Cancel")
        btHelp.Text = ml_string(44, "Help")
        btNo.Text = ml_string(146, "No")
        byYes.Text = ml_string(145, "Yes")
        cbApplyToAll.Text = ml_string(148, "Apply to all strings affected by this operation")
        Label1.Text = ml_string(142, "String is used repeatedly")
        Label2.Text = ml_string(143, "The string that you have edited is used at multiple locations in the project.")
        Label3.Text = ml_string(144, "Should the new text be used at all of these locations?")
        Label4.Text = ml_string(147, "Locations where the string is used. (Edited location with grey background).")
        Label5.Text = ml_string(149, "New text")
        lblTranslationDeleted.Text = ml_string(150, "The translation has been removed.")
    End Sub
End Class

' A modal dialog that tells the user the culture they picked also needs its neutral culture. It
' offers buttons to add both, add only the neutral one, cancel or get help. The caller passes both
' culture names to ShowAddParentCulture and reads back the DialogResult. The constructor sets up
' help and subscribes to the runtime LanguageChanged event, so the captions are re-localized
' through ml_string.
Option Strict On

Public Class frmAddParentCulture

#Region "Constructor"
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        '- Set the helpfile
        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName

        '- Setup language changed event handler
        AddHandler MlRuntime.MlRuntime.LanguageChanged, New MlRuntime.MlRuntime.LanguageChangedEventHandler(AddressOf ml_UpdateControls)

    End Sub
#End Region

    ''' <summary>
    ''' Both labels are filled before ShowDialog so the names appear when the form opens.
    ''' </summary>
    Public Function ShowAddParentCulture(ByVal NewCultureName As String, ByVal ParCultureName As String) As DialogResult
        lblNewCulture.Text = NewCultureName
        lblNeutralCulture.Text = ParCultureName

        '- Display form modal
        ShowAddParentCulture = MyBase.ShowDialog
    End Function

#Region "Button Clicks"
    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        '- Display help
        Try
            ' The help topic is the keyword HelpProvider1 holds for this form, and any failure is
            ' shown in frmError rather than propagated.
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            '- Display error
            Dim fError As New frmError
            fError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

#End Region

#Region "Language Changed Event"
    ''' <summary>
    ''' Runs on each LanguageChanged event, and each ml_string call pairs a numeric text id with its
    ''' fallback text.
    ''' </summary>
    Private Sub ml_UpdateControls()
        '- Set form properties
        MyBase.Text = ml_string(65, "Multi-Language")

        '- Set control properties
        btAddBoth.Text = ml_string(70, "Add both")
        btAddNeutral.Text = ml_string(71, "Add neutral culture only")
        btCancel.Text = ml_string(43, "Cancel")
        btHelp.Text = ml_string(44, "Help")
        Label1.Text = ml_string(66, "Add neutral culture")
        Label2.Text = ml_string(67, "You have selected the culture:")
        Label3.Text = ml_string(68, "It is necessary to add the neutral culture")
        Label4.Text = ml_string(69, "as well.")
    End Sub
#End Region
End Class

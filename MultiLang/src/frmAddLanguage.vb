' A modal dialog lets the user pick a language to add to a project, stores it in the project
' database and can seed its texts. AddLanguage fills the copy-from list, shows the form, and after
' it closes reads the Response and Added fields that the OK handler set. The OK handler rejects
' duplicates. For a specific culture whose parent is not yet in the project, it asks whether to
' add the parent as well or to add the parent instead. The constructor registers a LanguageChanged
' handler that relabels the controls.
Option Strict On
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Resources
Imports System.Globalization
Imports MlRuntime

Friend Class frmAddLanguage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName

        ' Add any initialization after the InitializeComponent() call

        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    ' The public interface

    Private Response As DialogResult
    ''' <summary>
    ''' Response, Project and Added link AddLanguage to btOk_Click. Response starts as Cancel, so
    ''' closing the window any other way returns Cancel.
    ''' </summary>
    Private Project As clsProject
    Private rsLang As Recordset
    Private Added As MyCultureInfo

    ''' <summary>
    ''' Returns OK only when a language was stored. CopyCurrentToThisLangId stays -1 unless
    ''' "initialise from current" was chosen; in that case it receives the new LCID so the caller
    ''' can fill the texts.
    ''' </summary>
    Public Function AddLanguage(ByVal prj As clsProject, ByRef CopyCurrentToThisLangId As Integer) As DialogResult
        Response = DialogResult.Cancel
        CopyCurrentToThisLangId = -1
        Project = prj

        Dim lng1 As MyCultureInfo = Nothing
        Dim lng2 As MyCultureInfo = Nothing

        ' 3) Init Form
        ' 3a) fill cbo with initialised languages
        With Me.cboCopyFrom.Items
            .Clear()
            For Each lng2 In prj.Languages
                .Add(lng2)
            Next lng2

        End With

        ' The original language is the default copy source. The list can only be used when
        ' rbInitLang is checked, through CheckedChanged.
        Me.cboCopyFrom.SelectedItem = prj.OriginalLanguage
        Me.rbInitNone.Checked = True
        ' 4) Show it
        Me.ShowDialog()

        ' 5) Read the result
        lng1 = Added
        ' lng1 is read only under OK, because btOk_Click sets Added just before it sets Response
        ' to OK.
        If Response = DialogResult.OK Then
            If rbInitCurrent.Checked Then
                ' The caller does the copy from the current texts. This only passes the LCID of
                ' the language added, which is the neutral parent when only that was added.
                CopyCurrentToThisLangId = lng1.CultureInfo.LCID
            ElseIf rbInitLang.Checked Then
                lng2 = DirectCast(cboCopyFrom.SelectedItem, MyCultureInfo)
                If Not (lng2 Is Nothing) Then
                    ' Duplicates every GeneralTexts row of the source language under the new
                    ' LanguageID. The LCIDs are integers, so they are joined straight into the SQL
                    ' text.
                    prj.Pdb.Execute("INSERT INTO GeneralTexts (StringID,LanguageID,LanguageText)" & _
                        "    SELECT StringID," & lng1.CultureInfo.LCID & ",LanguageText" & _
                        "      FROM GeneralTexts     WHERE LanguageID = " & lng2.CultureInfo.LCID)
                End If

            End If
        End If
        Return Response
    End Function

    ''' <summary>
    ''' One handler serves all three radio buttons, so the copy-from list is enabled exactly when
    ''' "copy from another language" is selected.
    ''' </summary>
    Private Sub CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbInitNone.CheckedChanged, rbInitCurrent.CheckedChanged, rbInitLang.CheckedChanged
        Me.cboCopyFrom.Enabled = Me.rbInitLang.Checked
    End Sub

    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click
        Dim Ok As Boolean = False
        Dim o As MyCultureInfo
        Dim p As System.Globalization.CultureInfo
        Dim frm As frmAddParentCulture = Nothing
        Dim resp As DialogResult
        Dim dlgParentCulture As MyCultureInfo

        ' With nothing selected, Ok stays False and the dialog stays open.
        o = LangList.SelectedMyCulture
        If Not (o Is Nothing) Then
            'if the language to be added exists yet
            If Project.Languages.ExistsByLCID(o.CultureInfo.LCID) Then
                clsMessage.ShowMessage(MLString.ml_string(304, "The selected language") & vbCrLf & o.CultureInfo.DisplayName & vbCrLf & _
                                MLString.ml_string(305, "has already been added to the project."), _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                'if it is a neutral culture
                If o.CultureInfo.IsNeutralCulture Then
                    ' no parent
                    Ok = True
                Else
                    'if it is a specific culture
                    'check if the its parent exists
                    p = o.CultureInfo.Parent
                    ' A specific culture is accepted directly only when its parent culture is
                    ' already in the project.
                    If Project.Languages.ExistsByLCID(p.LCID) Then
                        Ok = True
                    Else
                        'if not ask what to do
                        resp = DialogResult.Cancel
                        Try
                            frm = New frmAddParentCulture
                            resp = frm.ShowAddParentCulture(o.CultureInfo.DisplayName, p.DisplayName)
                        Finally
                            frm.Dispose()
                            frm = Nothing
                        End Try

                        ' OK stores the parent now, and the specific culture is stored further
                        ' down. No replaces o with the parent, so only the parent is stored. Any
                        ' other answer leaves Ok False and the dialog open.
                        If resp = DialogResult.OK Then
                            'add parent
                            'add NOW the parent culture to the project
                            dlgParentCulture = New MyCultureInfo(p)
                            Project.Languages.AddToPdb(dlgParentCulture, Project.Pdb)
                            Ok = True

                        ElseIf resp = DialogResult.No Then
                            'add the neutral parent culture instead
                            o = New MyCultureInfo(p)
                            Ok = True

                        End If

                    End If
                End If
            End If
        End If

        ' Added is set only after AddToPdb returns. Close ends ShowDialog, and AddLanguage then
        ' resumes.
        If Ok Then
            Project.Languages.AddToPdb(o, Project.Pdb)
            Added = o
            Response = DialogResult.OK
            Me.Close()
        End If

    End Sub
    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Response = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' A double-click in the list runs the same checks as the OK button.
    ''' </summary>
    Private Sub LangList_DoubleClick(ByVal sender As ctlLanguageList2, ByVal e As System.EventArgs) Handles LangList.DoubleClick
        btOk_Click(sender, e)
    End Sub
    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            ' Opens the help file at the keyword assigned to this form. Any failure is shown in
            ' the error dialog rather than thrown.
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            With New frmError
                .ShowError(ex, "Unhandled error")
            End With
        End Try
    End Sub

#Region " translation update code "

    ''' <summary>
    ''' Runs on every LanguageChanged event. Each caption is looked up by its numeric string id, and
    ''' the English text is used as a fallback.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(42, "Add Language")
        btCancel.Text = MLString.ml_string(43, "Cancel")
        btHelp.Text = MLString.ml_string(44, "Help")
        btOk.Text = MLString.ml_string(40, "OK")
        gbInit.Text = MLString.ml_string(46, "Initialisation")
        lblCopyFrom.Text = MLString.ml_string(47, "Copy from")
        lblNewLanguage.Text = MLString.ml_string(45, "Select the new language")
        rbInitCurrent.Text = MLString.ml_string(49, "Initialise from current text strings")
        rbInitLang.Text = MLString.ml_string(48, "Copy strings from another language")
        rbInitNone.Text = MLString.ml_string(50, "No initialisation")

    End Sub

#End Region

End Class

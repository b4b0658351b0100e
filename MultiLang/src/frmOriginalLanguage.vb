' Modal dialog that asks the user to choose a project's original language. ShowLangDialog resets
' the result, prepares the project properties, opens the language tab and blocks in ShowDialog.
' The OK button, a double-click in the list and Cancel each set the shared Response field before
' closing, and ShowLangDialog reads that field once the dialog returns. Captions are set again
' through ml_UpdateControls whenever the runtime language changes.
Option Strict On
Option Explicit On
Public Class frmOriginalLanguage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        HelpProvider1.HelpNamespace = modGlobal.AddInSettings.HelpFileName
        ' Captions are refreshed on every LanguageChanged event the runtime raises.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    ''' <summary>
    ''' Written by the button and list handlers just before Close, then read by ShowLangDialog after
    ''' ShowDialog returns.
    ''' </summary>
    Private Response As DialogResult

    Public Function ShowLangDialog(ByRef ciOriginal As MyCultureInfo) As DialogResult
        ' Resetting first means closing from the title bar returns Cancel, even if an earlier OK
        ' set the field.
        Response = DialogResult.Cancel
        ' PrjProps is prepared before the dialog opens and saved only after a confirmed selection.
        PrjProps.Init()
        Me.tcOptions.SelectedTab = Me.tpLanguage
        ShowDialog()
        ' The selection is passed back only when the dialog was closed with OK; with no selection the
        ' result is forced to Cancel.
        If Response = DialogResult.OK Then
            ciOriginal = LangList.SelectedMyCulture
            If ciOriginal Is Nothing Then
                Response = DialogResult.Cancel
            Else
                PrjProps.Save()
            End If
        End If
        ShowLangDialog = Response
    End Function

    Private Sub LangList_CultureChanged(ByVal sender As _
        MultiLang.ctlLanguageList2, ByVal e As System.EventArgs) Handles LangList.CultureChanged
        ' OK stays disabled while no culture is selected.
        btOk.Enabled = (LangList.SelectedCulture IsNot Nothing)
    End Sub

    Private Sub LangList_DoubleClick(ByVal sender As MultiLang.ctlLanguageList2, ByVal e As System.EventArgs) Handles LangList.DoubleClick
        Response = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click
        Response = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles btHelp.Click

        Try
            Help.ShowHelp(Me, AddInSettings.HelpFileName, _
            HelpProvider1.GetHelpKeyword(Me))

        Catch Except As Exception
            Dim dlg As New frmError()
            dlg.ShowError(Except, "Unhandled error")
        End Try
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Response = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = ml_string(65, "Multi-Language")
        btCancel.Text = ml_string(43, "Cancel")
        btHelp.Text = ml_string(44, "Help")
        btOk.Text = ml_string(40, "OK")
        lblOriginalLanguage.Text = ml_string(152, "Select the original language of the project")
        tpLanguage.Text = ml_string(396, "Language")
        tpOptions.Text = ml_string(435, "Options")
    End Sub
End Class

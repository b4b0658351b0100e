''' <summary>
''' A modal confirmation dialog asking whether a named language should be permanently removed. The
''' caller passes the name to RemoveLanguage and acts on the returned dialog result, while a runtime
''' language-change subscription rewrites the captions.
''' </summary>
Public Class frmRemoveLanguage
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
        ' Captions are rewritten whenever the runtime language changes.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, New MlRuntime.MlRuntime.LanguageChangedEventHandler(AddressOf ml_UpdateControls)

    End Sub

    Function RemoveLanguage(ByVal Name As String) As System.Windows.Forms.DialogResult
        lblLanguage.Text = Name
        ' Blocks until the dialog closes.
        Return MyBase.ShowDialog()
    End Function

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            ' Help failures are reported here rather than escaping the click handler.
            Dim frmError As New frmError
            frmError.ShowError(ex, "Unhandled error")
        End Try
    End Sub


    Private Sub ml_UpdateControls()
        ' Each caption is looked up by its numeric id, with the English text passed alongside.
        Me.Text = ml_string(154, "Remove Language")
        btHelp.Text = ml_string(44, "Help")
        btNo.Text = ml_string(146, "No")
        btYes.Text = ml_string(145, "Yes")
        Label1.Text = ml_string(155, "Permanently Remove Language")
        Label3.Text = ml_string(157, "Do you really want to remove this language?")
        lblLanguage.Text = ml_string(156, "<Language>")
    End Sub

End Class

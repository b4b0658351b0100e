' A modal dialog that replaces one of the project's languages with another. ChangeLanguage
' preselects the current language in the list and shows the form. On OK it rewrites the project
' database so the general texts move to the new language ID, then updates the passed culture
' object in place. The constructor subscribes ml_UpdateControls to the runtime's LanguageChanged
' event, so the captions follow the UI language.
Option Strict On
Option Explicit On

Imports ADODB

Public Class frmChangeLanguage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.HelpProvider1.HelpNamespace = AddInSettings.HelpFileName

        'Here we redefine the subs to be called when the language is changed...
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Public Function ChangeLanguage(ByVal mci As MyCultureInfo) As DialogResult
        Dim result As DialogResult

        'show the language name which is being changed and preselect it
        lblChangeLangName.Text = mci.CultureInfo.DisplayName
        ' The list is matched by LCID, so the current language starts out highlighted.
        Me.LangList.SelectedLcId = mci.CultureInfo.LCID

        result = Me.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then
            Dim cult As MyCultureInfo = Me.LangList.SelectedMyCulture
            Dim newLCID As Integer = cult.CultureInfo.LCID
            Dim newLangName As String = cult.CultureInfo.DisplayName
            Dim oldLCID As Integer = mci.CultureInfo.LCID
            ' Picking the same language writes nothing, and the dialog returns Cancel.
            If newLCID = oldLCID Then
                result = System.Windows.Forms.DialogResult.Cancel
            Else
                ' If the language is already in the project, nothing is changed, and the dialog
                ' returns Cancel.
                If CurrentProject.Languages.ExistsByLCID(newLCID) Then
                    clsMessage.ShowMessage(MLString.ml_string(309, "This language is already used in the project."), _
                                           MessageBoxButtons.OK, _
                                           MessageBoxIcon.Warning)
                    result = System.Windows.Forms.DialogResult.Cancel
                Else
                    With CurrentProject.Pdb
                        ' The new Languages row is inserted before GeneralTexts are repointed, and
                        ' the old row is deleted last, so texts never carry an ID without a
                        ' Languages row. Replace doubles single quotes, so a name containing an
                        ' apostrophe stays one SQL string literal.
                        .Execute("INSERT INTO Languages ( LanguageID, LanguageName )" _
                                 & "      VALUES ( " & newLCID _
                                 & ", '" & Replace(newLangName, "'", "''") & "')")
                        .Execute("UPDATE GeneralTexts SET LanguageID = " & newLCID _
                                 & " WHERE LanguageID = " & oldLCID)
                        .Execute("DELETE FROM Languages WHERE LanguageID = " & oldLCID)
                    End With
                    ' The caller's object is changed in place, so any holder of the same instance
                    ' sees the new culture; the identity check below depends on this.
                    mci.CultureInfo = cult.CultureInfo
                    ' This is a reference comparison, so the saved attribute changes only when
                    ' this exact object is the project's original language.
                    If mci Is CurrentProject.OriginalLanguage Then
                        CurrentProject.SaveAttribute("OriginalLanguage", newLangName, newLCID)
                    End If
                End If
            End If
        End If
        ' OK is returned only when the database rows were actually rewritten.
        Return result
    End Function

    Private Sub LangList_DoubleClick(ByVal sender As ctlLanguageList2, ByVal e As System.EventArgs) Handles LangList.DoubleClick
        ' Setting DialogResult before Close makes ShowDialog in ChangeLanguage return OK, so a
        ' double-click accepts the highlighted language.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            ' Any error while opening help is shown in the error form instead of leaving the click
            ' handler.
            Help.ShowHelp(Me, AddInSettings.HelpFileName, Me.HelpProvider1.GetHelpKeyword(Me))
        Catch exc As Exception
            Dim frmErr As frmError
            frmErr = New frmError
            frmErr.ShowError(exc, "Unhandled error")
        End Try
    End Sub

    Private Sub ml_UpdateControls()
        ' Each caption is looked up by its numeric string ID, and the English text is the
        ' fallback.
        Me.Text = MLString.ml_string(73, "Change Language")
        Me.btCancel.Text = MLString.ml_string(43, "Cancel")
        Me.btHelp.Text = MLString.ml_string(44, "Help")
        Me.btOk.Text = MLString.ml_string(40, "OK")
        Me.Label1.Text = MLString.ml_string(74, "Change the language identification of")
    End Sub

End Class

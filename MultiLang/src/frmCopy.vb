' A modal dialog that collects the settings for copying texts: a source (current project texts,
' one selected language, or resources), a destination (current texts, one language, or all
' languages) and two scope choices. ShowCopyDialog loads the rows for one StringID, fills both
' language combos and presets the radio buttons, either from the shared CopyInfo settings or from
' a passed language. It then shows the form and, only on OK, writes the choices and the caller's
' position back into CopyInfo. The event handlers keep the combos and the mode group enabled in
' step with the radio buttons and update the source-text preview label.
Option Explicit On 

Imports System
Imports EnvDTE

Partial Public Class frmCopy
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds every GeneralTexts row for the current StringID, one per language. It is Nothing when
    ''' StringID is -1, and the preview then falls back to mCurrentText. It is closed and cleared
    ''' when ShowCopyDialog returns.
    ''' </summary>
    Dim rsTexts As ADODB.Recordset
    ''' <summary>
    ''' The text passed to ShowCopyDialog, shown as the preview whenever no language-specific row
    ''' can be found.
    ''' </summary>
    Dim mCurrentText As String

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
        ' Recaptions the form through ml_UpdateControls whenever the runtime raises
        ' LanguageChanged.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    ''' <summary>
    ''' A StringID of -1 means no single text is selected, and a pit of Nothing means no component.
    ''' Both conditions disable the matching scope buttons further down.
    ''' </summary>
    Public Function ShowCopyDialog(ByVal SelectedLang As MyCultureInfo, ByVal CurrentText As String, ByVal CurrentTab As enumTabNumbers, _
    ByVal CurrentIndex As Integer, ByVal StringID As Integer, ByVal pit As ProjectItem) As DialogResult
        Dim Lang As MyCultureInfo

        mCurrentText = CurrentText
        If StringID <> -1 Then
            ' StringID is an Integer, so it is concatenated directly. The recordset is later
            ' narrowed per language with its Filter property rather than queried again.
            rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringID = " & StringID)
        End If
        'füllen der Sprach-Comboboxen
        MyCultureInfo.mNameMode = MyCultureInfo.enumCultureName.cnSystem
        ' The items are MyCultureInfo objects, so SelectedItem returns a MyCultureInfo that can be
        ' stored in CopyInfo. The name mode is set just before, while the lists are filled.
        With cbFromLanguage.Items
            .Clear()
            For Each Lang In CurrentProject.Languages
                .Add(Lang)
            Next
        End With
        With cbToLanguage.Items
            .Clear()
            For Each Lang In CurrentProject.Languages
                .Add(Lang)
            Next
        End With

        If SelectedLang Is Nothing Then
            'Einstellung von "From"
            Select Case CopyInfo.SourceSelect
                ' The From group has no all-languages option, so a saved ctAllLanguages source is
                ' shown as the current texts.
                Case enumCopySelect.ctCurrentText, enumCopySelect.ctAllLanguages
                    rbFromCurrent.Checked = True
                Case enumCopySelect.ctSelectedLang
                    rbFromSelected.Checked = True
                Case enumCopySelect.ctResources
                    rbFromResources.Checked = True
            End Select
            ' Any exception while restoring the saved language is ignored, and the combo keeps
            ' whatever selection it has.
            Try
                cbFromLanguage.SelectedItem = CopyInfo.SourceLang
            Catch
            End Try

            'Einstellung von "To"
            Select Case CopyInfo.DestSelect
                ' The To group has no resources option, so a saved ctResources destination is
                ' shown as the current texts.
                Case enumCopySelect.ctCurrentText, enumCopySelect.ctResources
                    rbToCurrent.Checked = True
                Case enumCopySelect.ctSelectedLang
                    rbToSelected.Checked = True
                Case enumCopySelect.ctAllLanguages
                    rbToAll.Checked = True
            End Select
            Try
                cbToLanguage.SelectedItem = CopyInfo.DestLang
            Catch
            End Try
        Else
            'Wurde bei Aufruf eine Sprache übergeben, so wird dieser immer gesetzt und die beiden anderen Auswahlmöglichkeiten sind vorgegeben
            rbFromCurrent.Checked = True
            rbToSelected.Checked = True
            ' Both combos get the passed language. The From combo stays disabled because
            ' rbFromCurrent is checked.
            cbFromLanguage.SelectedItem = SelectedLang
            cbToLanguage.SelectedItem = SelectedLang
        End If


        'Einstellung von "Scope (1)"
        Select Case CopyInfo.Scope1
            Case enumCopyScope.csSingleText
                ' Single-text scope needs a StringID; with -1 the saved choice falls back to
                ' component scope, or to project scope when no ProjectItem was passed.
                If StringID <> -1 Then
                    rbScopeSingle.Checked = True
                ElseIf pit IsNot Nothing Then
                    rbScopeComponent.Checked = True
                Else
                    rbScopeProject.Checked = True
                End If
            ' Component scope needs a ProjectItem; without one the dialog falls back to project
            ' scope.
            Case enumCopyScope.csComponent
                If pit IsNot Nothing Then
                    rbScopeComponent.Checked = True
                Else
                    rbScopeProject.Checked = True
                End If
            Case enumCopyScope.csProject
                rbScopeProject.Checked = True
        End Select

        'Einstellung von "Scope (2)"
        Select Case CopyInfo.Scope2
            ' If Scope2 holds none of these values, no mode button is checked.
            Case enumSearchMode.smControls
                rbControls.Checked = True
            Case enumSearchMode.smSourceCode
                rbSourceCode.Checked = True
            Case enumSearchMode.smBoth
                rbBoth.Checked = True
        End Select

        ' When a language source is preset, the combo handler is called explicitly so the preview
        ' matches the restored selection, whatever order the CheckedChanged and
        ' SelectedIndexChanged events fired in above.
        If rbFromSelected.Checked Then
            cbFromLanguage_SelectedIndexChanged(Me, EventArgs.Empty)
        Else
            lblSelectedText.Text = CurrentText
        End If
        If pit Is Nothing Then
            lblComponent.Text = ""
        Else
            lblComponent.Text = pit.Name
        End If

        'Aktiviert oder deaktivert die Controls entsprechend der Vorauswahl
        cbFromLanguage.Enabled = rbFromSelected.Checked
        cbToLanguage.Enabled = rbToSelected.Checked
        ' These lines repeat the logic of the CheckedChanged handlers, because the initial state
        ' has to be right even when no event fired.
        rbScopeSingle.Enabled = StringID <> -1
        rbScopeComponent.Enabled = pit IsNot Nothing
        gbMode.Enabled = Not rbScopeSingle.Checked
        rbControls.Enabled = Not rbScopeSingle.Checked
        rbSourceCode.Enabled = Not rbScopeSingle.Checked
        rbBoth.Enabled = Not rbScopeSingle.Checked

        'Dialog modal anzeigen
        ShowCopyDialog = ShowDialog()

        'Wenn Layout OK und übersetzt werden soll...
        If ShowCopyDialog = DialogResult.OK Then
            'Einstellung von "From" merken
            If rbFromCurrent.Checked Then
                CopyInfo.SourceSelect = enumCopySelect.ctCurrentText
            ElseIf rbFromSelected.Checked Then
                CopyInfo.SourceSelect = enumCopySelect.ctSelectedLang
                ' SourceLang is only overwritten when a language source was chosen; otherwise the
                ' last saved language is kept for the next preset.
                CopyInfo.SourceLang = cbFromLanguage.SelectedItem
            ElseIf rbFromResources.Checked Then
                CopyInfo.SourceSelect = enumCopySelect.ctResources
            End If

            'Einstellung von "To" merken
            If rbToCurrent.Checked Then
                CopyInfo.DestSelect = enumCopySelect.ctCurrentText
            ElseIf rbToAll.Checked Then
                CopyInfo.DestSelect = enumCopySelect.ctAllLanguages
            ElseIf rbToSelected.Checked Then
                CopyInfo.DestSelect = enumCopySelect.ctSelectedLang
                CopyInfo.DestLang = cbToLanguage.SelectedItem
            End If

            'Einstellung von "Scope (1)" merken
            If rbScopeSingle.Checked Then
                CopyInfo.Scope1 = enumCopyScope.csSingleText
            ElseIf rbScopeComponent.Checked Then
                CopyInfo.Scope1 = enumCopyScope.csComponent
            ElseIf rbScopeProject.Checked Then
                CopyInfo.Scope1 = enumCopyScope.csProject
            End If

            'Einstellung von "Scope (2)" merken
            If rbControls.Checked Then
                CopyInfo.Scope2 = enumSearchMode.smControls
            ElseIf rbSourceCode.Checked Then
                CopyInfo.Scope2 = enumSearchMode.smSourceCode
            ElseIf rbBoth.Checked Then
                CopyInfo.Scope2 = enumSearchMode.smBoth
            End If

            'Aktuelle Position merken
            CopyInfo.CurrentTab = CurrentTab
            ' ComponentName is the label text, so it is empty when no ProjectItem was passed.
            CopyInfo.CurrentIndex = CurrentIndex
            CopyInfo.StringID = StringID
            CopyInfo.ComponentName = lblComponent.Text
        End If
        ' This runs for OK and Cancel alike. Clearing the field means a later call of the combo
        ' handler shows mCurrentText instead of touching a closed recordset.
        If rsTexts IsNot Nothing Then rsTexts.Close()
        rsTexts = Nothing
    End Function

    ''' <summary>
    ''' With a single text selected, the controls/source-code mode does not apply, so the group and
    ''' its three buttons are disabled.
    ''' </summary>
    Private Sub rbScopeSingle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbScopeSingle.CheckedChanged
        gbMode.Enabled = Not rbScopeSingle.Checked
        rbControls.Enabled = Not rbScopeSingle.Checked
        rbSourceCode.Enabled = Not rbScopeSingle.Checked
        rbBoth.Enabled = Not rbScopeSingle.Checked
    End Sub

    Private Sub rbFromSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFromSelected.CheckedChanged
        cbFromLanguage.Enabled = rbFromSelected.Checked
        ' Switching to a language source refreshes the preview for the language already in the
        ' combo.
        If rbFromSelected.Checked Then cbFromLanguage_SelectedIndexChanged(sender, e) 'Die Textbox updaten
    End Sub

    Private Sub rbToSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbToSelected.CheckedChanged
        cbToLanguage.Enabled = rbToSelected.Checked
    End Sub

    ''' <summary>
    ''' Shows the source text for the chosen language. For example, if the rows for StringID 12
    ''' cover LCIDs 1031 and 1033 and a language with LCID 1036 is picked, the filter leaves EOF and
    ''' mCurrentText is shown. The same fallback applies when nothing is selected or rsTexts is
    ''' Nothing.
    ''' </summary>
    Private Sub cbFromLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFromLanguage.SelectedIndexChanged
        Dim Lang As MyCultureInfo

        If cbFromLanguage.SelectedItem Is Nothing OrElse rsTexts Is Nothing Then
            lblSelectedText.Text = mCurrentText
        Else
            Lang = cbFromLanguage.SelectedItem

            'Suchen des passenden Datensatzes in rsTexts
            rsTexts.Filter = "LanguageID = " & Lang.CultureInfo.LCID
            If Not rsTexts.EOF Then
                lblSelectedText.Text = rsTexts("LanguageText").Value
            Else
                lblSelectedText.Text = mCurrentText
            End If
        End If
    End Sub

    Private Sub rbFromCurrent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFromCurrent.CheckedChanged
        If rbFromCurrent.Checked Then
            ' Only the button being checked updates the label, because the button being unchecked
            ' also raises CheckedChanged.
            lblSelectedText.Text = mCurrentText
        End If
    End Sub

    Private Sub rbFromResources_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFromResources.CheckedChanged
        If rbFromResources.Checked Then
            ' Resources have no preview text in this dialog, so the label is emptied.
            lblSelectedText.Text = ""
        End If
    End Sub

    Private Sub btHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            ' Opens the help file at the form's keyword; any failure is reported through frmError
            ' instead of escaping the click handler.
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            Dim ErrorForm As New frmError
            ErrorForm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

#Region " ml: code added by MultiLanguage add-in "
' The following code was added by the MultiLingual Add-in.
' Do not modify!

    Private Sub ml_UpdateControls()
        ' Each caption comes from ml_string with a numeric text ID and an English default.
        ' Identical captions share an ID: 78 for the title and Label1, and 81 and 82 for the
        ' matching From and To buttons.
        Me.Text = ml_string(78, "Copy Texts")
        Me.btCancel.Text = ml_string(43, "Cancel")
        Me.btCopy.Text = ml_string(92, "Copy")
        Me.btHelp.Text = ml_string(44, "Help")
        Me.gbFrom.Text = ml_string(79, "From")
        Me.gbMode.Text = ml_string(89, "Scope (2)")
        Me.gbScope.Text = ml_string(85, "Scope (1)")
        Me.gbTo.Text = ml_string(83, "To")
        Me.Label1.Text = ml_string(78, "Copy Texts")
        Me.rbBoth.Text = ml_string(91, "Both")
        Me.rbControls.Text = ml_string(25, "Controls")
        Me.rbFromCurrent.Text = ml_string(82, "Current texts in the project")
        Me.rbFromResources.Text = ml_string(80, "Resources")
        Me.rbFromSelected.Text = ml_string(81, "Selected Language")
        Me.rbScopeComponent.Text = ml_string(86, "Selected component")
        Me.rbScopeProject.Text = ml_string(87, "Complete project")
        Me.rbScopeSingle.Text = ml_string(88, "Selected text only")
        Me.rbSourceCode.Text = ml_string(90, "Source code")
        Me.rbToAll.Text = ml_string(84, "All Languages")
        Me.rbToCurrent.Text = ml_string(82, "Current texts in the project")
        Me.rbToSelected.Text = ml_string(81, "Selected Language")
    End Sub

#End Region

End Class

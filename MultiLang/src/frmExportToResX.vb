Public Class frmExportToResX

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem Aufruf von InitializeComponent() hinzu
        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
        ' The handler ml_UpdateControls re-reads every caption whenever the runtime language
        ' changes, so an open dialog follows the new language.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub


    ''' <summary>
    ''' The list is refilled from CurrentProject.Languages on each call and all items start checked;
    ''' results come back through the ByRef parameters, and the return value is the dialog's result.
    ''' </summary>
    Public Function ExportResx(ByRef SelectedLanguages As CheckedListBox.CheckedItemCollection, ByRef QuickExport As Boolean) As DialogResult
        With clbLanguages.Items
            .Clear()
            For Each lng As MyCultureInfo In CurrentProject.Languages

                .Add(lng)
            Next
        End With
        SelectDeselectAll(True)
        ' The checkbox is set from QuickExport only when GetBoolAttribute returns True; otherwise
        ' it keeps its current state.
        If CurrentProject.GetBoolAttribute("QuickResourceExport", QuickExport) Then _
        cbQuickExport.CheckState = IIf(QuickExport, CheckState.Checked, CheckState.Unchecked)
        ExportResx = Me.ShowDialog
        ' This hands back the list box's own CheckedItems collection, not a separate list.
        SelectedLanguages = clbLanguages.CheckedItems
        QuickExport = cbQuickExport.CheckState = CheckState.Checked
        ' The quick-export choice is stored in the project whichever button closed the dialog, so
        ' Cancel also saves it.
        CurrentProject.SaveBoolAttribute("QuickResourceExport", QuickExport)
    End Function

    ''' <summary>
    ''' Checks or unchecks every item; any exception is shown in frmError instead of being raised to
    ''' the button handler.
    ''' </summary>
    Private Sub SelectDeselectAll(ByVal Value As Boolean)
        Dim Index As Integer
        Try
            With clbLanguages
                For Index = 0 To .Items.Count - 1
                    .SetItemChecked(Index, Value)
                Next 'Index
            End With
        Catch ex As Exception
            Dim frmError As New frmError
            frmError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Private Sub btAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAll.Click
        SelectDeselectAll(True)
    End Sub

    Private Sub btNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNone.Click
        SelectDeselectAll(False)
    End Sub

    Private Sub btInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInvert.Click
        Dim Index As Integer
        Try
            With clbLanguages
                For Index = 0 To .Items.Count - 1
                    ' Each item takes the opposite state, so checked, unchecked, checked becomes
                    ' unchecked, checked, unchecked.
                    .SetItemChecked(Index, .GetItemChecked(Index) = False)
                Next 'Index
            End With
        Catch ex As Exception
            Dim frmError As New frmError
            frmError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            ' Opens the help file at the keyword HelpProvider1 holds for this form.
            System.Windows.Forms.Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            Dim frmError As New frmError
            frmError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Each caption comes from ml_string, which is given an id and a default text.
    ''' </summary>
    Private Sub ml_UpdateControls()
        ' #string_start
        ' Form Caption
        Me.Text = ml_string(121, "Export to ResX files")
        ' Control Text
        btAll.Text = ml_string(123, "All")
        btCancel.Text = ml_string(43, "Cancel")
        btExport.Text = ml_string(108, "Export")
        btHelp.Text = ml_string(44, "Help")
        btInvert.Text = ml_string(125, "Invert")
        btNone.Text = ml_string(124, "None")
        cbQuickExport.Text = ml_string(390, "Quick Resource Export")
        Label1.Text = ml_string(122, "Select languages to export")
        ' #string_end
    End Sub
End Class

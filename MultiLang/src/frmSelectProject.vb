' Shows a modal dialog that lists the solution's projects of recognised kinds, preselects the
' project that owns the active document, and returns the chosen entry through SelectedProject.
' Callers run ShowSelectProjectDialog, which fills the list before showing the form; if no project
' qualifies, it returns Cancel and never shows the form. Every change to the check box is written
' straight to the registry. A handler for the language-change event relabels the controls.
Option Explicit On

Imports EnvDTE

Public Class frmSelectProject
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The help namespace is set here, so F1 help through HelpProvider1 opens the same file as
        ' the Help button.
        Me.HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
        'ml
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

#End Region

    ''' <summary>
    ''' Returns the clsProject wrapper added to the list, not the EnvDTE.Project itself, or Nothing
    ''' when no item is selected.
    ''' </summary>
    Public ReadOnly Property SelectedProject() As Object
        Get
            Return lstProjects.SelectedItem
        End Get
    End Property

    Public Function ShowSelectProjectDialog() As System.Windows.Forms.DialogResult
        Dim oStartupProject As EnvDTE.Project
        Dim oProject As EnvDTE.Project
        Dim iIndex As Integer

        ' These checks cover the cases where no document is open or the document is not in a
        ' project; oStartupProject then stays Nothing and no item matches it.
        If oDte.ActiveDocument IsNot Nothing Then
            If oDte.ActiveDocument.ProjectItem IsNot Nothing Then oStartupProject = oDte.ActiveDocument.ProjectItem.ContainingProject
        End If

        For Each oProject In oDte.Solution.Projects
            ' Only projects whose Kind equals one of the five listed values are offered; all other
            ' projects are skipped.
            Select Case oProject.Kind
                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", _
                     "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                     "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", _
                     "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                     "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"

                    iIndex = lstProjects.Items.Add(New clsProject(oProject))
                    ' A reference comparison preselects the active document's project; if none
                    ' matches, the first item is selected later.
                    If oProject Is oStartupProject Then lstProjects.SelectedIndex = iIndex

                Case Else
                    'Don't know what this kind of project is
                    Continue For
            End Select

        Next oProject

        'Show/hide the don't show again check box
        cbDontShowInFuture.Checked = Not AddInSettings.ShowSelectDialog

        ' Cancel is returned without calling ShowDialog, so the user never sees an empty list.
        If lstProjects.Items.Count = 0 Then
            'There are no projects
            Return System.Windows.Forms.DialogResult.Cancel

        Else
            If lstProjects.SelectedItem Is Nothing Then lstProjects.SelectedIndex = 0

            Return Me.ShowDialog
        End If

    End Function

    ''' <summary>
    ''' A double-click accepts the selection the same way as OK, but only when an item is selected.
    ''' </summary>
    Private Sub lstProjects_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProjects.DoubleClick

        If lstProjects.SelectedItem IsNot Nothing Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' This also fires when ShowSelectProjectDialog changes the initial check state, so the setting
    ''' is saved at that moment too.
    ''' </summary>
    Private Sub cbDontShowInFuture_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDontShowInFuture.CheckedChanged

        Try
            AddInSettings.ShowSelectDialog = Not cbDontShowInFuture.Checked
            AddInSettings.SaveToRegistry()

        Catch oEx As Exception
            Dim frm As New frmError
            frm.ShowError(oEx, "Unhandled error")

        End Try

    End Sub

    Private Sub btHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHelp.Click

        Try
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))

        Catch oEx As Exception
            Dim frm As New frmError
            frm.ShowError(oEx, "Unhandled error")

        End Try

    End Sub

    'ml
    Private Sub ml_UpdateControls()
        ' Each ml_string call passes a numeric ID and the English text, and this runs on every
        ' LanguageChanged event.
        Me.Text = MLString.ml_string(197, "Multi-Language Support")
        Me.btCancel.Text = MLString.ml_string(43, "Cancel")
        Me.btHelp.Text = MLString.ml_string(44, "Help")
        Me.btOK.Text = MLString.ml_string(40, "OK")
        Me.cbDontShowInFuture.Text = MLString.ml_string(203, "Don't show this dialog in future")
        Me.Label1.Text = MLString.ml_string(202, "The Multi-Language Add-In always works with a single project.")
        Me.Label2.Text = MLString.ml_string(201, "When you select a project, the Add-In will scan the controls and the source code of the project for strings.")
        Me.Label3.Text = MLString.ml_string(200, "The information it gathers will be stored in a project database file.")
        Me.Label4.Text = MLString.ml_string(199, "You can select a different project at any time in the drop down list at the top of the Multi-Language Add-In's window.")
        Me.lblTitle.Text = MLString.ml_string(198, "Select Project")
    End Sub

End Class

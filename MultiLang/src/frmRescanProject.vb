' A modal dialog that asks whether to rescan the current project's controls and source code for
' strings, switch to another project, or do nothing. ShowRescanDialog fills in the project name
' and shows the form, then returns the answer stored in Response. Each button sets Response before
' closing the form. The checkbox writes its inverse into the add-in settings and saves them to the
' registry. A language-change handler, registered in the constructor, relabels the controls
' through MLString.
Option Strict Off
Option Explicit On
#Region "namespace"
#End Region

#Region "class frmRescanProject"
Public Class frmRescanProject

#Region "enumerations"
  Enum enumRescanResponse
    rrNo = 0
    rrRescan = 1
    rrSelectProject = 2
  End Enum

#End Region

#Region "variables"
  ''' <summary>
  ''' Set by each button handler just before Close, and read by ShowRescanDialog once ShowDialog
  ''' returns.
  ''' </summary>
  Private Response As enumRescanResponse

#End Region

#Region "class New / Dispose"
  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    HelpProvider1.HelpNamespace = AddInSettings.HelpFileName

    ' add handler for language changed event
    AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls


  End Sub


#End Region

#Region "ShowRescanDialog"
  Public Function ShowRescanDialog(ByVal ProjectName As String, ByVal ProjectCount As Integer) As enumRescanResponse

    lblProjectName.Text = ProjectName
    ' With a ProjectCount of 1 or less there is no other project to switch to, so the button stays
    ' disabled.
    btChangeProject.Enabled = (ProjectCount > 1)
    ' Reset before showing, so closing the window without a button, such as from the title bar,
    ' returns rrNo instead of a previous call's answer.
    Response = enumRescanResponse.rrNo
    ' If this changes the checkbox's value, it raises CheckedChanged, which writes the setting
    ' back and saves it to the registry.
    cbDontShowInFuture.Checked = Not AddInSettings.ShowRescanDialog
    Me.ShowDialog()
    ShowRescanDialog = Response
  End Function
#End Region

#Region "cbDontShowInFuture_CheckedChanged"
  Private Sub cbDontShowInFuture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDontShowInFuture.CheckedChanged
    Try
      ' The box means "don't show", so the setting is stored inverted. A failed save is reported
      ' in the error form and is not passed on.
      AddInSettings.ShowRescanDialog = Not (cbDontShowInFuture.Checked)
      AddInSettings.SaveToRegistry()
    Catch ex As Exception
		Dim frm As New frmError
      frm.ShowError(ex, "Unhandled error")
    End Try
  End Sub
#End Region

#Region "btRescan_Click"
  Private Sub btRescan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btRescan.Click
    Response = enumRescanResponse.rrRescan
    Me.Close()
  End Sub
#End Region

#Region "btChangeProject"
  Private Sub btChangeProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btChangeProject.Click
    Response = enumRescanResponse.rrSelectProject
    Me.Close()
  End Sub
#End Region

#Region "btClose_Click"
  Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btClose.Click
    Response = enumRescanResponse.rrNo
    Me.Close()
  End Sub
#End Region

#Region "btHelp_Click"
  Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
		Try
			System.Windows.Forms.Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
    Catch ex As Exception
		Dim frm As New frmError
      frm.ShowError(ex, "Unhandled error")
    End Try
  End Sub
#End Region


#Region "ml_UpdateControls"
  Private Sub ml_UpdateControls()
		Me.Text = MLString.ml_string(34, "Multi-Language Support")
		Me.btChangeProject.Text = MLString.ml_string(166, "Change Project")
		Me.btClose.Text = MLString.ml_string(63, "Close")
		Me.btHelp.Text = MLString.ml_string(44, "Help")
		Me.btRescan.Text = MLString.ml_string(165, "Rescan")
		Me.cbDontShowInFuture.Text = MLString.ml_string(159, "Don't show this dialog in future")
		Me.Label1.Text = MLString.ml_string(163, "The current project is")
		Me.Label3.Text = MLString.ml_string(161, "Select ""Rescan"" to rescan the controls and the source code of the current project for strings.")
		Me.Label4.Text = MLString.ml_string(160, "You can rescan the project at any time using the rescan button on the toolbar at the top of the Multi-Language Add-In's window.")
		' The placeholder name is written only while the form is hidden, so a language change
		' during display keeps the name set by ShowRescanDialog.
		If Not Me.Visible Then Me.lblProjectName.Text = MLString.ml_string(162, "Project1")
		Me.lblTitle.Text = MLString.ml_string(164, "Rescan Project")
		
		
	End Sub
#End Region
End Class
#End Region ' class frmRescanProject

' Fills the setup dialog from the AddInSettings values, shows it modally, and either writes the
' edited values back and saves them to the registry or reloads the settings from the registry.
' These values are the template file paths held by the file-name pickers and the option flags held
' by the check boxes. The help button opens the help file at this form's help keyword and sends
' any exception to an error dialog. ml_UpdateControls sets each caption through
' MLString.ml_string, which takes a numeric string ID and an English default text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmSetup
	Inherits System.Windows.Forms.Form
	
	
	
	''' <summary>
	''' Returns the DialogResult from ShowDialog so the caller can tell whether the user accepted
	''' the settings. All pickers and check boxes are filled before ShowDialog is called, because
	''' ShowDialog blocks until the form closes.
	''' </summary>
	Public Function ShowSetup() As System.Windows.Forms.DialogResult
		
		' Each file-name picker starts with the template path currently held in AddInSettings,
		' grouped by language section: common, VB, C#, C++, then the two Smart Device groups.
		fnProjectDbTamplate.FileName = AddInSettings.PdbTemplate
		fnVBMlStringTemplate.FileName = AddInSettings.VBMlStringTemplate
		fnVBLangSelectTemplate.FileName = AddInSettings.VBLangSelectTemplate
        fnVB2002MlRuntimeProjTemplate.FileName = AddInSettings.VB2002MLRuntimeTemplate
        fnVB2003MlRuntimeProjTemplate.FileName = AddInSettings.VB2003MLRuntimeTemplate

        fnCSMlStringTemplate.FileName = AddInSettings.CSMlStringTemplate
        fnCSLangSelectTemplate.FileName = AddInSettings.CSLangSelectTemplate
        fnCS2002MlRuntimeProjTemplate.FileName = AddInSettings.CS2002MLRuntimeTemplate
        fnCS2003MlRuntimeProjTemplate.FileName = AddInSettings.CS2003MLRuntimeTemplate
		
		fnCppMlStringTemplate_cpp.FileName = AddInSettings.CPPMlStringTemplate_cpp
		fnCppMlStringTemplate_h.FileName = AddInSettings.CPPMlStringTemplate_h
		fnCppLangSelectTemplate_cpp.FileName = AddInSettings.CPPLangSelectTemplate_cpp
		fnCppLangSelectTemplate_h.FileName = AddInSettings.CPPLangSelectTemplate_h
		fnCppLangSelectTemplate_resx.FileName = AddInSettings.CPPLangSelectTemplate_resx

		fnVBSDMlStringTemplate.FileName = AddInSettings.SD_VBMlStringTemplate
		fnVBSDLangSelectTemplate.FileName = AddInSettings.SD_VBLangSelectTemplate

        fnCSSDMlStringTemplate.FileName = AddInSettings.SD_CSMlStringTemplate
        fnCSSDLangSelectTemplate.FileName = AddInSettings.SD_CSLangSelectTemplate
		

		

		' Each check box shows one boolean setting. The OK branch below reads the same settings
		' back one for one.
		cbShowSelectDialog.Checked = AddInSettings.ShowSelectDialog
		cbShowRescanDialog.Checked = AddInSettings.ShowRescanDialog
		cbShowIDsInControlsTab.Checked = AddInSettings.ShowIdsInControlsTab
        cbShowCheckBoxInControlTab.Checked = AddInSettings.ShowCheckBoxesInControlsTab
		
		cbDetailedProgress.Checked = AddInSettings.ShowDetailedProgress
		cbDebugMessages.Checked = AddInSettings.ShowDebugMessages
        cbFlatPropertiesList.Checked = AddInSettings.FlatPropertiesList
		cbLeaveWindowsOpen.Checked = AddInSettings.LeaveDesignerWindowsOpen
		cbNewProjectProperties.Checked = AddInSettings.PropertiesDglForNewProjects
		
		
		' Only DialogResult.OK counts as acceptance. Cancel, the close box or any other result
		' goes to the Else branch.
		Dim retVal As System.Windows.Forms.DialogResult = Me.ShowDialog()
		
		If retVal = System.Windows.Forms.DialogResult.OK Then
			' This write-back mirrors the loading lines above field for field. A new setting needs
			' a line in both places, or the dialog will either not show its stored value or not
			' keep the user's edit.
			AddInSettings.PdbTemplate = fnProjectDbTamplate.FileName
			AddInSettings.VBMlStringTemplate = fnVBMlStringTemplate.FileName
			AddInSettings.VBLangSelectTemplate = fnVBLangSelectTemplate.FileName
            AddInSettings.VB2002MLRuntimeTemplate = fnVB2002MlRuntimeProjTemplate.FileName
            AddInSettings.VB2003MLRuntimeTemplate = fnVB2003MlRuntimeProjTemplate.FileName
			
			AddInSettings.CSMlStringTemplate = fnCSMlStringTemplate.FileName
			AddInSettings.CSLangSelectTemplate = fnCSLangSelectTemplate.FileName
            AddInSettings.CS2002MLRuntimeTemplate = fnCS2002MlRuntimeProjTemplate.FileName
            AddInSettings.CS2003MLRuntimeTemplate = fnCS2003MlRuntimeProjTemplate.FileName
			
			AddInSettings.CPPMlStringTemplate_cpp = fnCppMlStringTemplate_cpp.FileName
			AddInSettings.CPPMlStringTemplate_h = fnCppMlStringTemplate_h.FileName
			AddInSettings.CPPLangSelectTemplate_cpp = fnCppLangSelectTemplate_cpp.FileName
			AddInSettings.CPPLangSelectTemplate_h = fnCppLangSelectTemplate_h.FileName
			AddInSettings.CPPLangSelectTemplate_resx = fnCppLangSelectTemplate_resx.FileName
			
			AddInSettings.SD_VBMlStringTemplate = fnVBSDMlStringTemplate.FileName
			AddInSettings.SD_VBLangSelectTemplate = fnVBSDLangSelectTemplate.FileName

            AddInSettings.SD_CSMlStringTemplate = fnCSSDMlStringTemplate.FileName
            AddInSettings.SD_CSLangSelectTemplate = fnCSSDLangSelectTemplate.FileName
			
			
			' The check box states go back into their matching boolean settings.
			AddInSettings.ShowSelectDialog = cbShowSelectDialog.Checked
			AddInSettings.ShowRescanDialog = cbShowRescanDialog.Checked
			AddInSettings.ShowIdsInControlsTab = cbShowIDsInControlsTab.Checked
            AddInSettings.ShowCheckBoxesInControlsTab = cbShowCheckBoxInControlTab.Checked
			
			AddInSettings.ShowDetailedProgress = cbDetailedProgress.Checked
			AddInSettings.ShowDebugMessages = cbDebugMessages.Checked
            AddInSettings.FlatPropertiesList = cbFlatPropertiesList.Checked
			AddInSettings.LeaveDesignerWindowsOpen = cbLeaveWindowsOpen.Checked
			AddInSettings.PropertiesDglForNewProjects = cbNewProjectProperties.Checked
			
			' Persists only after every field has been copied back, so the registry gets the
			' complete set of edited values in one save.
			AddInSettings.SaveToRegistry()
		Else
			' When the user does not accept, nothing from the dialog is copied back. Instead the
			' settings are reloaded from the registry.
			AddInSettings.LoadFromRegistry()
        End If

        Return retVal
	End Function
	
	''' <summary>
	''' Looks up the help keyword that HelpProvider1 holds for this form and opens
	''' AddInSettings.HelpFileName at that topic.
	''' </summary>
	Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As System.Exception
            ' Any exception from opening help is shown in a frmError dialog instead of reaching
            ' the caller.
            Dim errDlg As New frmError
            errDlg.ShowError(ex, "Unhandled error")
        End Try
    End Sub

	
	''' <summary>
	''' Each caption comes from ml_string(id, default). The same ID is reused wherever the text is
	''' the same: 212 for every LanguageSelect label, 213 for every ml_string() module label, 375
	''' for both ".cpp" labels and 376 for both ".h" labels. A new control on the form needs its own
	''' line here to get a translated caption.
	''' </summary>
	Private Sub ml_UpdateControls()
		Me.Text = MLString.ml_string(205, "Multi-Language Setup")
		btHelp.Text = MLString.ml_string(44, "Help")
		cbDebugMessages.Text = MLString.ml_string(379, "Show debug messages")
		cbDetailedProgress.Text = MLString.ml_string(373, "Show detailed progress messages")
        cbFlatPropertiesList.Text = MLString.ml_string(450, "Show flat properties list")
		cbLeaveWindowsOpen.Text = MLString.ml_string(384, "Leave Designer Windows Open")
		cbNewProjectProperties.Text = MLString.ml_string(389, "Show Project Properties Dialog for new projects")
        cbShowCheckBoxInControlTab.Text = MLString.ml_string(392, "Show Check-Boxes in Controls Tab")
		cbShowIDsInControlsTab.Text = MLString.ml_string(207, "Show String IDs in Controls Tab")
		cbShowRescanDialog.Text = MLString.ml_string(209, "Show Rescan-Dialog if a project has already been selected.")
		cbShowSelectDialog.Text = MLString.ml_string(208, "Show Project-Select-Dialog if no project has yet been selected")
		cmdCancel.Text = MLString.ml_string(43, "Cancel")
		cmdOk.Text = MLString.ml_string(40, "OK")
		' These captions are for the section containers that group the template pickers by
		' language and target.
		CppTemplates.Text = MLString.ml_string(368, "C++ Templates")
		CSSDTemplates.Text = MLString.ml_string(452, "C# Smart Device Templates")
		CSTemplates.Text = MLString.ml_string(216, "C# Templates")
		' Label1 and Label4 both use ID 376. Label3 and lbCpp both use ID 375.
		Label1.Text = MLString.ml_string(376, ".h")
		Label2.Text = MLString.ml_string(212, "LanguageSelect Form Template")
		Label3.Text = MLString.ml_string(375, ".cpp")
		Label4.Text = MLString.ml_string(376, ".h")
		Label5.Text = MLString.ml_string(374, ".ResX")
		Label6.Text = MLString.ml_string(212, "LanguageSelect Form Template")
		lbCpp.Text = MLString.ml_string(375, ".cpp")
		lblCppMlStringTemplate.Text = MLString.ml_string(213, "ml_string() Module Template")
        ' The VS 2002 label uses ID 448 and the VS 2003 label uses ID 447. The VB labels below
        ' reuse the same pair.
        lblCS2002MlRuntimeProjTemplate.Text = MLString.ml_string(448, "MLRuntime Project Template (VS 2002)")
        lblCS2003MlRuntimeProjTemplate.Text = MLString.ml_string(447, "MLRuntime Project Template (VS 2003)")
		lblCSLangSelectTemplate.Text = MLString.ml_string(212, "LanguageSelect Form Template")
		lblCSMlStringTemplate.Text = MLString.ml_string(213, "ml_string() Module Template")
		lblCSSDMlStringTemplate.Text = MLString.ml_string(213, "ml_string() Module Template")
		lblOnMenuSelection.Text = MLString.ml_string(210, "When Multi-Language is selected from the Tools menu...")
		lblProjectDbTemplate.Text = MLString.ml_string(215, "Project Database Template")
        lblVB2002MlRuntimeProjTemplate.Text = MLString.ml_string(448, "MLRuntime Project Template (VS 2002)")
        lblVB2003MlRuntimeProjTemplate.Text = MLString.ml_string(447, "MLRuntime Project Template (VS 2003)")
		lblVBCSLangSelectTemplate.Text = MLString.ml_string(212, "LanguageSelect Form Template")
		lblVBLangSelectTemplate.Text = MLString.ml_string(212, "LanguageSelect Form Template")
		lblVBMlStringTemplate.Text = MLString.ml_string(213, "ml_string() Module Template")
		lblVBSDMlStringTemplate.Text = MLString.ml_string(213, "ml_string() Module Template")
		' The Options, Templates, VBSDTemplates and VBTemplates captions finish the section
		' containers, so every container named in this method gets its own caption.
		Options.Text = MLString.ml_string(435, "Options")
		Templates.Text = MLString.ml_string(214, "Common Templates")
		VBSDTemplates.Text = MLString.ml_string(451, "VB Smart Device Templates")
		VBTemplates.Text = MLString.ml_string(211, "VB Templates")
    End Sub
    
#Region "Windows Form Designer generated code "
#End Region 
End Class

#Region " Imports "
Imports ADODB
Imports EnvDTE
Imports AxSftTree

Imports System.Reflection
Imports System.ComponentModel
Imports System.ComponentModel.Design

Imports System.Runtime.InteropServices

#End Region ' Imports
'--------------------------------------------------------------------------------------
' ctlToolWindow - Code for the Visual Studio Toolbar window. 
'--------------------------------------------------------------------------------------
Partial Public Class ctlToolWindow
	Inherits System.Windows.Forms.UserControl

	' ADO Recordsets used to save information during a scan.

	'Mouse Cursor Position from when the last Right-Click was done.

	'Unicode string containing one period, used to parse component and property names

	'Multiple Actions
	'Enable or disable the user interface. Changed by EnableUserInterface()

	'Filter Object

#Region " --- Actions --- "
#Region " --- Executor --- "
	''' <summary>
	''' Runs queued steps in order until a step must wait. A waiting step restarts ActionTimer or
	''' awaits LoadComplete and leaves with Exit Do, so the list resumes on the next call. A step
	''' that sets StepError stops the loop after that step, and the list is then dropped.
	''' </summary>
	Function DoNextAction()
		Dim StepError As Boolean

		Try
			StepError = False
			' Stops any pending timer first, so a LoadComplete that arrives before the fallback
			' timer cannot trigger a second, overlapping run.
			ActionTimer.Enabled = False

			If ActionList Is Nothing Then Exit Function

			With ActionList
				Do While ActionList.NextStep AndAlso Not StepError
					Select Case .Current.ActionType
						Case enumActionType.atActivateDesignerForPit
							.oPit = .Current.Pit
							If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Open the designer window for " & .oPit.Name & vbCrLf)
							GetDesignerWindow(.oPit, True, .oHost, .oDoc, .oWnd, .HasDesigner, .WasOpen)
							If .HasDesigner Then
								.CompCount = .oHost.Container.Components.Count
							Else
								.CompCount = 0
							End If

						Case enumActionType.atOpenDesignerForPit
							.oPit = .Current.Pit
							If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Open the designer window for " & .oPit.Name & vbCrLf)
							GetDesignerWindow(.oPit, False, .oHost, .oDoc, .oWnd, .HasDesigner, .WasOpen)
							If .HasDesigner Then
								.CompCount = .oHost.Container.Components.Count
							Else
								.CompCount = 0
							End If

						Case enumActionType.atHookFilterService
							If .HasDesigner Then
								Dim oRecordset As ADODB.Recordset
								Dim asServices As String()
								Dim I As Integer
								'There's no point in creating a ServiceProvider
								'if there are no IDisigners to provide
								'NOTE: Can't use clsRecordset because we are processing a particular pit
								Dim oCommand As New ADODB.Command
								oCommand.ActiveConnection = CurrentProject.Pdb
								oCommand.CommandText = "SELECT Name " & _
								  "  FROM Properties " & _
								  " WHERE Component = ?" & _
								  "   AND Selected <> 0"
								' The size is kept at least 1 so that an empty name still gives a
								' non-zero parameter length.
								oCommand.Parameters.Append(oCommand.CreateParameter("Component", DataTypeEnum.adVarWChar, _
								  ParameterDirectionEnum.adParamInput, Math.Max(Len(.oPit.Name), 1), .oPit.Name))
								oRecordset = oCommand.Execute()
								ReDim asServices(oRecordset.RecordCount - 1)
								I = 0

								Do Until oRecordset.EOF
									asServices(I) = oRecordset.Fields("Name").Value
									I += 1
									oRecordset.MoveNext()
								Loop
								oRecordset.Close()
								oRecordset = Nothing

								' Only the property names marked Selected for this pit are passed
								' to the filter service.
								mFilterService = New clsFilterService(.oHost, asServices)
							End If

						Case enumActionType.atUnhookFilterService
							If .HasDesigner AndAlso Not mFilterService Is Nothing Then
								mFilterService.Dispose()
								mFilterService = Nothing
							End If

						Case enumActionType.atSetDesignerLanguage
							.Language = .Current.Language
							If .HasDesigner AndAlso _
								 (TypeOf (.oHost.RootComponent) Is Form OrElse TypeOf (.oHost.RootComponent) Is UserControl) Then

								' Use GetFormOrControlComponent and TypeDescriptor so that this call
								' compiles in the casual assumption that the Form is the Root Component.
								Dim oComp As Component = GetFormOrControlComponent(.oHost)
								Dim oProp As PropertyDescriptor = TypeDescriptor.GetProperties(oComp)("Language")

								Dim ciOld As System.Globalization.CultureInfo = oProp.GetValue(oComp) ' The current Local of .rdt
								Dim ciNew As System.Globalization.CultureInfo
								Dim bSame As Boolean

								' A Nothing language means the default, which the designer reports
								' as InvariantCulture. It must be compared against that, or the
								' default form would be reset on every run.
								If .Current.Language Is Nothing Then
									ciNew = Nothing
									bSame = ciOld.Equals(System.Globalization.CultureInfo.InvariantCulture)

								Else
									ciNew = .Language.CultureInfo
									bSame = ciOld.Equals(ciNew)
								End If

								If Not bSame Then
									' The Language Property is Different
									' Set it to the new Value and Wait for a Load event
									' The Timer Mechanism protects against a lost Event
									.oWnd.Activate()                            ' Can not set the Language if the Designer is minimized.

									If ciNew Is Nothing Then         ' Default Language
										If AddInSettings.ShowDebugMessages Then _
											oOutputPane.OutputString("Set language of " & .oPit.Name & " to Default " & vbCrLf)
										' Setting Nothing returns the designer to its default
										' language.
										oProp.SetValue(oComp, Nothing)
									Else
										oProp.SetValue(oComp, ciNew)
										If AddInSettings.ShowDebugMessages Then _
											 oOutputPane.OutputString("Set language of " & .oPit.Name & " to " & .Language.CultureInfo.DisplayName & vbCrLf)
									End If

									' Stepping back makes this same step run again after the
									' reload. With the language now matching, it then falls
									' through to the next step. The 20000 ms timer resumes the
									' list if LoadComplete never arrives.
									.WaitForLoad = True
									ActionTimer.Interval = 20000
									ActionTimer.Start()
									ActionList.PrevStep()
									Exit Do
								End If
							End If

						Case enumActionType.atSetLocalizableTrue
							If .HasDesigner AndAlso _
								 (TypeOf (.oHost.RootComponent) Is Form OrElse TypeOf (.oHost.RootComponent) Is UserControl) Then
								Dim oComp As Component = GetFormOrControlComponent(.oHost)
								Dim oProp As PropertyDescriptor = TypeDescriptor.GetProperties(oComp)("Localizable")

								oOutputPane.OutputString("Localizable=True" & vbCrLf)
								oProp.SetValue(oComp, True)
							End If

						Case enumActionType.atCheckComponentCount
							' Polls every 100 ms, repeating this step until the reloaded designer
							' has at least as many components as when it was opened and is no
							' longer loading.
							If .HasDesigner AndAlso .oHost.Container.Components.Count < .CompCount Then
								oOutputPane.OutputString("Components.Count " & .oHost.Container.Components.Count & vbCrLf)
								oOutputPane.OutputString("CompCount        " & .CompCount & vbCrLf)

								ActionList.PrevStep()
								ActionTimer.Interval = 100
								ActionTimer.Start()
								Exit Do
							End If

							If .HasDesigner AndAlso .oHost.Loading Then
								ActionList.PrevStep()
								ActionTimer.Interval = 100
								ActionTimer.Start()
								Exit Do
							End If

						Case enumActionType.atExportProperties
							If .HasDesigner Then
								ExportToResxForControlsSingleCulture( _
									 .Language.ControlsColumn, .oPit.Name, .oHost, .Language.CultureInfo)
								' The Timer Mechanism protects against a lost Event
								ActionTimer.Interval = 100
								ActionTimer.Start()
								Exit Do
							End If

						Case enumActionType.atQuickExportProperties
							If .HasDesigner Then
								.Language = .Current.Language
								' Export To Resx
								QuickExportToResxSingleCulture(.Language.ControlsColumn, .oPit.Name, .oHost, .Language.CultureInfo)
								' The Timer Mechanism protects against a lost Event
								ActionTimer.Interval = 100
								ActionTimer.Start()
								Exit Do
							End If

						Case enumActionType.atCompareProperties
							If .HasDesigner Then
								Dim i As Integer
								If .Language Is Nothing Then
									' Falls back to column 3 when no earlier step has set a
									' language.
									i = 3
								Else
									i = .Language.ControlsColumn
								End If
								CompareResourcesForControlsSingleCulture( _
									 i, .oPit.Name, .oHost)
							End If

						Case enumActionType.atImportProperties
							If .HasDesigner Then
								' Import From Resx
								ImportFromResxForControlsSingleCulture(.Language, .oPit.Name, .oHost, StepError)
							End If

						Case enumActionType.atCloseConditional
							' The designer is only closed if this list opened it and the setting
							' allows it. A window the user already had open stays open.
							If Not AddInSettings.LeaveDesignerWindowsOpen AndAlso _
								 .HasDesigner AndAlso Not .WasOpen Then

								.oDoc.Close(vsSaveChanges.vsSaveChangesYes)
								.oWnd.Close(vsSaveChanges.vsSaveChangesYes)
							End If
							' The references are cleared in every case, so the next pit starts
							' without stale designer objects.
							.oPit = Nothing
							.oHost = Nothing
							.oDoc = Nothing
							.oWnd = Nothing

						Case enumActionType.atSelectControl
							If .HasDesigner Then
								.oWnd.Visible = True

								'
								' Determine Which control was right-clicked on.
								'
								Dim oCompInfo As ControlsNodeInfo
								Dim oComp As Object
								Dim oNameArray() As String
								Dim sName As String
								Dim args(0) As Object
								Dim selCompArray() As Object

								oCompInfo = ControlsInfoArray.GetForIndex(MouseClickIndex)

								Dim oSelectionService As ISelectionService = _
									  .oHost.GetService(GetType(ISelectionService))


								sName = oCompInfo.FullPropName
								' Only the first dot separates the component from the property
								' path. For example, "Button1.Font.Size" gives "Button1" and
								' "Font.Size".
								oNameArray = sName.Split(DelimiterDot, 2)
								oComp = .oHost.Container.Components(oNameArray(0))
								args(0) = oComp
								selCompArray = args

								If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Select control: " & oNameArray(0) & vbCrLf)

								' Clear and then set the selected component (in case another control is selected)
								oSelectionService.SetSelectedComponents(Nothing)

								oSelectionService.SetSelectedComponents(selCompArray)

								ActionTimer.Interval = 50
								ActionTimer.Start()
								Exit Do
							End If

						Case enumActionType.atDelay50ms
							ActionTimer.Interval = 50
							ActionTimer.Start()
							Exit Do

						Case enumActionType.atStartEdit
							If AddInSettings.ShowDebugMessages Then _
								oOutputPane.OutputString("Start edit: Controls Tab, Row=" & MouseClickIndex & ", Column=" & MouseClickColumn & vbCrLf)
							AddInToolWindow.Visible = True
							AddInToolWindow.Activate()

							'Once Activate has set the focus the Tabber, it seems that a TreeView 
							'is raised to the top but not accorded the focus. This was not forced 
							'by the Activate call in prior releases. This call to Focus() seems to
							'fix the problem.
							stControls.Focus()

							' The editor uses the cell's own font, so the text does not change
							' size while it is being edited.
							stControls.ItemEditFont = stControls.CellFont(MouseClickIndex, MouseClickColumn)
							stControls.StartEdit(MouseClickIndex, MouseClickColumn)

						Case enumActionType.atIncrementProgress
							' As the percent complete figure is cached, just increment the Progress Bar
							IncrementProgressBar()

						Case enumActionType.atPreScanControls
							ActionPreScanControls()

						Case enumActionType.atScanControlsSingleComponent
							ActionScanControlsSingleComponent()

						Case enumActionType.atPostScanControls
							ActionPostScanControls()

						Case enumActionType.atLoadControlsCountTable
							ActionPreScanControlsProgressBar()

						Case enumActionType.atSaveControlsCountTable
							SaveControlsCountTable()

						Case enumActionType.atScanSourceCode
							ScanSourceCode()

						Case enumActionType.atFromDbSourceCode
							FromDbSourceCode()

					End Select
				Loop
			End With
			' If the list is neither finished nor failed, it is kept, because a timer or
			' LoadComplete will resume it. The UI is only re-enabled here when a progress bar was
			' shown.
			If ActionList.Finished Or _
			   StepError Then
				ActionList = Nothing
				If spProgress.Visible Then
					HideProgressBar()
					EnableUserInterface(True)
				End If
			End If

		Catch err As System.Exception
			Dim ef As frmError = New frmError

			ef.ShowError(err, "Unhandled error")
			' Dropping the list after an exception keeps the failing step from being retried by a
			' timer tick.
			ActionList = Nothing
			If spProgress.Visible Then
				HideProgressBar()
				EnableUserInterface(True)
			End If
		End Try
	End Function

	Private Sub ActionTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionTimer.Tick
		Try
			' The timer is one-shot. DoNextAction restarts it only when a step asks for another
			' wait.
			ActionTimer.Enabled = False
			DoNextAction()

		Catch err As System.Exception
			Dim ef As frmError = New frmError

			ef.ShowError(err, "Unhandled error")
		End Try
	End Sub

	Private Sub ActionList_LoadComplete() Handles ActionList.LoadComplete
		oOutputPane.OutputString("Event: LoadComplete" & vbCrLf)
		' Resumes the list after a designer reload. DoNextAction disables the fallback timer so
		' that it does not also fire.
		DoNextAction()
	End Sub
#End Region ' "---  Executor  ---"

#Region " --- Enable/Disable Buttons --- "
	Private Sub EnableUserInterface(ByVal UiEnabled As Boolean)
		' mUIEnabled keeps the last state set here.
		mUIEnabled = UiEnabled
		tbMain.Enabled = UiEnabled
		cboProjects.Enabled = UiEnabled
		cboLangauges.Enabled = UiEnabled
		stControls.Enabled = UiEnabled
		stSource.Enabled = UiEnabled
	End Sub
#End Region ' "---  Enable/Disable Buttons  ---"
#End Region ' --- Actions ---

#Region " --- Tools menu --- "
	Private Sub ToolsMenuClick()
		Dim oPoint As Point
		Dim ML_MenuItem As ImageMenuItem
		Dim oMenu As ContextMenu

		oMenu = New ContextMenu()

		Me.ContextMenu = oMenu

		ML_MenuItem = New ImageMenuItem(MLString.ml_string(425, "Remove all calls to ml_string()"), _
				  ilToolbar.Images(41), _
				  New EventHandler(AddressOf ToolsMenuRemoveMlString), Shortcut.None)
		ML_MenuItem.Key = "Remove_ml_string"
		oMenu.MenuItems.Add(ML_MenuItem)

		' The menu opens under the button's lower-left corner.
		With tbToolsMenu.Rectangle
			oPoint.X = .Left
			oPoint.Y = .Bottom
		End With
		oMenu.Show(Me, oPoint)
	End Sub

	'---------------------------------------------------------------------------------------
	' Remove all calls to ml_string(). 
	'--------------------------------------------------------------------------------------
	Private Sub ToolsMenuRemoveMlString(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim oNodeType As enumNodeType
		Dim i As Integer
		Dim answer As System.Windows.Forms.DialogResult

		Try
			answer = clsMessage.ShowMessage(MLString.ml_string(426, "Remove ALL calls to ml_string() from the project?"), _
							  MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

			If answer = DialogResult.OK Then
				With stSource
					InitProgressBar(stSource.ListCount, MLString.ml_string(427, "Removing calls to ml_string()"))
					ShowProgressBar()

					' Only enabled source-code strings are toggled. Disabled strings and other
					' node types are left as they are.
					For i = 0 To (.ListCount - 1)
						SetProgressBar(i)
						oNodeType = .ItemData(i)
						Select Case oNodeType
							Case enumNodeType.ntSourceCodeStringEnabled
								ToggleTranslate(i)

						End Select
					Next
					' Sets the bar to the full count so it reads 100% before hiding.
					SetProgressBar(.ListCount)
					HideProgressBar()
				End With
			End If
		Catch err As System.Exception
			Dim ef As frmError = New frmError

			ef.ShowError(err, "Unhandled error")
		End Try
	End Sub
#End Region ' --- Tools menu ---

#Region " --- Help menu --- "
	Private Sub HelpMenuClick()
		Dim oPoint As Point
		Dim ML_MenuItem As ImageMenuItem
		Dim oMenu As ContextMenu

		oMenu = New ContextMenu()

		Me.ContextMenu = oMenu

		ML_MenuItem = New ImageMenuItem(MLString.ml_string(44, "Help"), _
				  ilToolbar.Images(27), _
				  New EventHandler(AddressOf HelpMenuCommonHandler), Shortcut.None)
		ML_MenuItem.Key = "Help"
		oMenu.MenuItems.Add(ML_MenuItem)

		ML_MenuItem = New ImageMenuItem(MLString.ml_string(31, "About the Multi-Language Add-In"), _
				  ilToolbar.Images(18), _
				  New EventHandler(AddressOf HelpMenuCommonHandler), Shortcut.None)
		ML_MenuItem.Key = "About"
		oMenu.MenuItems.Add(ML_MenuItem)

		ML_MenuItem = New ImageMenuItem(MLString.ml_string(73, "Change Language"), _
				  ilToolbar.Images(26), _
				  New EventHandler(AddressOf HelpMenuCommonHandler), Shortcut.None)
		ML_MenuItem.Key = "Switch"
		oMenu.MenuItems.Add(ML_MenuItem)

		ML_MenuItem = New ImageMenuItem(MLString.ml_string(428, "Visit Solritec.example"), _
				  ilToolbar.Images(24), _
				  New EventHandler(AddressOf HelpMenuCommonHandler), Shortcut.None)
		ML_MenuItem.Key = "Home"
		oMenu.MenuItems.Add(ML_MenuItem)

		ML_MenuItem = New ImageMenuItem(MLString.ml_string(429, "Send feedback"), _
				  ilToolbar.Images(43), _
				  New EventHandler(AddressOf HelpMenuCommonHandler), Shortcut.None)
		ML_MenuItem.Key = "Feedback"
		oMenu.MenuItems.Add(ML_MenuItem)

		With tbHelpMenu.Rectangle
			oPoint.X = .Left
			oPoint.Y = .Bottom
		End With
		oMenu.Show(Me, oPoint)
	End Sub

	Private Sub HelpMenuCommonHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim oItem As ImageMenuItem

		Try
			oItem = sender
			' The keys must match those set in HelpMenuClick. An unmatched key does nothing.
			Select Case oItem.Key
				Case "Help"
					Help.ShowHelp(Me, AddInSettings.HelpFileName, "Introducing_the_Multi-Language_Add-In_for_VisualStudio.NET.htm")

				Case "About"
					Using oAbout As New frmAbout
						oAbout.ShowAboutBox()
					End Using

				Case "Switch"
					Using oSelect As New SelectLanguage
						oSelect.LoadSettingsAndShow(True)
					End Using

				Case "Home"
					Diagnostics.Process.Start("http://www.solritec.example")

				Case "Feedback"
					Diagnostics.Process.Start( _
				"MailTo:feedback@solritec.example?Subject=Feedback about the Multi-Language Add-In for Visual Studio .NET")
			End Select
		Catch err As System.Exception
			Dim ef As frmError = New frmError

			ef.ShowError(err, "Unhandled error")
		End Try
	End Sub
#End Region ' --- Help menu ---

#Region " --- Post-Scan Actions --- "
	'--------------------------------------------------------------------------------------
	' Post-Scan Actions
	' 1) Sort the Dependents in the tree.
	' 2) Set the isolated instance of _rsProjProps to a RecordSet Cache
	'--------------------------------------------------------------------------------------
	Private Sub PreScanInitializeComponents()
		Dim lControlCount As Integer = 0                    ' Number of PreScan Controls 

		spProgress.Text = MLString.ml_string(244, "Estimating number of controls")
		Dim oPit As EnvDTE.ProjectItem

		' The progress total is estimated from the control counts saved for each project item, not
		' counted from the designers.
		For Each oPit In New clsProjectItemArray(CurrentProject.Project)
			lControlCount += SavedControlsCount(oPit.Name)
		Next

		' Switch to the controls tab
		Tabber.SelectedIndex = 0

		InitProgressBar(lControlCount, MLString.ml_string(245, "Scanning Controls"))

		' A read-only Pdb is read through Execute. A writable one is opened as a static,
		' optimistically locked recordset.
		If CurrentProject.PdbReadOnly Then
			rsProjProps = CurrentProject.Pdb.Execute( _
							 "SELECT * " & _
							 "FROM Properties")
			rsTexts = CurrentProject.Pdb.Execute( _
						 "SELECT * " & _
						 "FROM GeneralTexts")
		Else
			rsProjProps = New ADODB.Recordset
			rsTexts = New ADODB.Recordset
			rsProjProps.Open("SELECT * FROM Properties", _
								  CurrentProject.Pdb, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
			rsTexts.Open("SELECT * FROM GeneralTexts", _
						 CurrentProject.Pdb, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
		End If


		' If the tree is not empty
		If stControls.ListCount > 0 Then
			' Memorize expanded/collapsed status of
			' all nodes in order to restore it afterwards
			StoreControlsExpandStatus()
		End If

		ControlsInfoArray = New ControlsNodeInfos(stControls, 2)

		With stControls
			.Clear()
			' It is necessary to call Application.DoEvents since the Clear method
			' seems to take substantially longer than other methods and the MouseDown
			' event does not fire event though the MouseDown event is raised at the 
			' TOP of the Control
			'
			' This appears to be a bug in the sfTree code.
			'
			Application.DoEvents()
			' Redraw stays suspended for the whole scan. PostScanInitializeComponents sets
			' BulkUpdate back to False.
			.BulkUpdate = True
		End With
	End Sub
	Private Sub PostScanInitializeComponents()
		' As we're done with the .rdt file, sort the Controls and properties so
		' that the user gets a reasonably consistent look and feel each time the Pdb
		' is opened.
		Dim I As Integer

		With stControls
			' NOTE: As SortDependents won't sort all nodes using a (-1) param, loop through each node in
			'       turn calling SortDependents for each one.
			'       Started at the bottom of the list as this seems to work better
			For I = (.ListCount - 1) To 0 Step -1
				If .DependentCount(I, 0) > 1 Then
					.SortDependents(I, 0, SftTree.SftTreeSortTypeConstants.sftHardSort)  ' aphabetise the subfolders
				End If
			Next
			.SortDependents(-1, 0, SftTree.SftTreeSortTypeConstants.sftNoSort) 'Sort the main tree

			' Since the add of components has disabled horizontal recalculation to the 
			' control, we need to force it.
			.RecalcHorizontalExtent()

			' Now everything has been created, enable redraw and refresh.
			.BulkUpdate = False
			.Refresh()
		End With

		' Reset globals used only during Scan
		rsProjProps = Nothing
		rsTexts = Nothing

		' Restore the expanded/collapsed status of the nodes
		RestoreControlsExpandStatus()

		' Cache the Controls Scan results
		CacheControlsScanResults()

		' Add missing _.rdt nodes if FlatPropertiesList is set
		If CurrentProject.FlatPropertiesList Then
			MakeFlatPropertiesList()
		End If


		' If ShowHiddenProperties is not set hide all hidden rows
		If Not CurrentProject.ShowHiddenProperties Then
			HideHiddenProperties()
		End If
	End Sub

#End Region
End Class

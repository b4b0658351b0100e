Option Strict Off
Option Explicit On

Imports EnvDTE

Partial Public Class ctlToolWindow
	Inherits System.Windows.Forms.UserControl

#Region " Private Methods (Project Actions) "

	Private Sub ScanSourceCodeSingleComponent(ByRef Index As Integer, ByVal Pit As ProjectItem)

		With stSource

			Dim CodeElement As CodeElement
			Dim CompName As String
			Dim EditPt As EditPoint
			Dim LineCount As EditPoint
			Dim StartLine As Integer
			Dim NewIndex As Integer
			Dim MaxIndex As Integer
			Dim hasInitializeComponent As Boolean
			Dim PosOfInitializeComponent As Integer
			Dim LineOfInitializeComponent As Integer
			Dim IsNewDesigner As Boolean
			Dim PosOfUpdateControls As Integer
			Dim LineOfUpdateControls As Integer
			Dim SrcInfo As SourceNodeInfo

			' FileCodeModel must be set and hold at least one code element. Scanning starts at the
			' first element's start point.
			CodeElement = Pit.FileCodeModel.CodeElements.Item(1)
			CompName = Pit.Name

			EditPt = CodeElement.StartPoint.CreateEditPoint

			oOutputPane.OutputString(MLString.ml_string(239, "Scan source in ") & CompName & vbCrLf)

			' Try to find an InitializeComponent function in this component.
			hasInitializeComponent = modCodeModel.FindFunction(Pit, "InitializeComponent", PosOfInitializeComponent, LineOfInitializeComponent)
			If hasInitializeComponent Then
				' If there is an InitializeComponent function,
				' then we will process it as though it were a property browser.
				oOutputPane.OutputString(String.Format("InitializeComponent detected in lines {0} to {1}" & vbCrLf, PosOfInitializeComponent, LineOfInitializeComponent))
			End If

			' Try to find an ml_UpdateControls function in this component.
			IsNewDesigner = modCodeModel.FindFunction(Pit, "ml_UpdateControls", PosOfUpdateControls, LineOfUpdateControls)
			If IsNewDesigner Then
				' If there is an ml_UpdateControls function,
				' then we will process it as though it were a property browser.
				oOutputPane.OutputString(String.Format("ml_UpdateControls detected in lines {0} to {1}" & vbCrLf, PosOfUpdateControls, LineOfUpdateControls))
			End If

			' Count the number of lines in this component in advance
			' to get a reasonable progress indicator.
			LineCount = CodeElement.StartPoint.CreateEditPoint
			LineCount.EndOfDocument()
			MaxIndex = LineCount.Line
			LineCount = Nothing

			' Store the current line number
			StartLine = EditPt.Line

			' Progress is OldProgress plus the current line. Each component adds its own line
			' count on top of the progress reached before it.
			Dim OldProgress As Integer = ProgressInternal

			' Remove any existing entries that have the same module name.
			Dim SafeCompName As String
			SafeCompName = Replace(CompName, "'", "''")
			' Old rows for this module are removed first, so a rescan does not duplicate them.
			' Apostrophes are doubled to keep the SQL literal valid.
			CurrentProject.Pdb.Execute("DELETE FROM SourceScanResults WHERE ModuleName = '" & SafeCompName & "'")

			' Index is ByRef. It ends on the last row inserted, so the caller can continue
			' inserting after this component.
			Index = .InsertItem(Index + 1, CompName)
			.set_ItemData(Index, enumNodeType.ntRootComponent)
			NewIndex = Index
			SrcInfo = SourceInfoArray.AddNewForIndex(Index)
			With SrcInfo
				.ComponentName = CompName
			End With
			' Loop through every line
			' in each item, StartPoint is the first Character
			' EndPoint is the last character of the last line.
			' Therefore, verbatim-strings can easily be searched for by
			' looking for the "@"-character with StartPoint.
			Do While EditPt.AtEndOfDocument = False

				Dim LinesOnLine As Integer
				Dim SourceStringType As enumStringType
				Dim InitialNodeType As enumNodeType
				Dim CodeText As String

				' Initialize row number
				StartLine = EditPt.Line
				' Update progress indicator if necessary
				If AddInSettings.ShowDetailedProgress Then
					spProgress.Text = CompName & " Line " & StartLine
				End If
				'While we are still in the InitializeComponent function,
				'we do not want to scan in any literals.
				If hasInitializeComponent AndAlso StartLine >= PosOfInitializeComponent AndAlso StartLine <= LineOfInitializeComponent Then
					EditPt.LineDown(LineOfInitializeComponent - StartLine + 1)
				ElseIf IsNewDesigner AndAlso StartLine >= PosOfUpdateControls AndAlso StartLine <= LineOfUpdateControls Then
					EditPt.LineDown(LineOfUpdateControls - StartLine + 1)
				Else
					' Nothing else moves EditPt in this branch, so the loop only advances because
					' Parse moves EditPt forward.
					LinesOnLine = Parser2.Parse(EditPt)
					If LinesOnLine > 0 Then
						Dim sid As Integer
						For sid = 0 To LinesOnLine - 1
							Dim sourceid As Integer = Parser2.Item(sid).StringId
							SourceStringType = Parser2.Item(sid).StringType
							InitialNodeType = enumNodeType.ntSourceCodeStringDisabled
							Dim text As String = Parser2.Item(sid).Text
							Dim innerEditPt As EditPoint = Parser2.Item(sid).InnerEditPoint
							Dim IsVerbatimString As Boolean = Parser2.Item(sid).IsVerbatim
							CodeText = Replace(text, "'", "''")
							' An existing GeneralIds row supplies the stored escape flag. Only IDs
							' seen for the first time have their escape flag computed from the
							' text.
							rsIDs.Filter = "StringID = " & sourceid
							Dim ContainsEscapeSequence As Boolean
							If Not rsIDs.EOF Then
								ContainsEscapeSequence = rsIDs.Fields!SourceCodeString.Value
							Else
								' The escape check depends on the project kind. In the second
								' kind, verbatim strings never count as containing escapes. Any
								' other kind never does.
								Select Case CurrentProject.Project.Kind
									Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
										ContainsEscapeSequence = modEscape.ContainsEscapeCharacter(text)
									Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}"
										If IsVerbatimString Then
											ContainsEscapeSequence = False
										Else
											ContainsEscapeSequence = modEscape.ContainsEscapeCharacter(text)
										End If
									Case Else
										ContainsEscapeSequence = False
								End Select
							End If
							If Not CurrentProject.OriginalLanguage Is Nothing Then
								' An ID of -1 means the string has no ID. Such a string stays
								' disabled and is stored with a NULL StringID.
								If sourceid <> -1 Then
									InitialNodeType = enumNodeType.ntSourceCodeStringEnabled
									If rsIDs.EOF Then
										' The Boolean is concatenated into the SQL as True or
										' False text.
										CurrentProject.Pdb.Execute("INSERT INTO GeneralIds (StringID, DontTranslate,SourceCodeString)     VALUES (" & sourceid & ", 0, " & ContainsEscapeSequence & " )")
										' Requery so that later filters in this scan find the new
										' row, and a repeated ID is not inserted twice.
										rsIDs.Requery()
										CurrentProject.StoreText(sourceid, CurrentProject.OriginalLanguageID, CodeText, True)
									End If
								End If
							End If
							Dim CmdText As String = "INSERT INTO SourceScanResults " & _
							"      ( ModuleName," & _
							"                  LineNumber," & _
							"                  ColumnNumber," & _
							"                StringID," & _
							"                    OriginalText," & _
							"                IsHidden," & _
							"                    IsVerbatim," & _
							"                  ContainsEscape," & _
							"              IndexOnLine," & _
							"                 StartOfStatement," & _
							"            EndOfStatement )" & _
							"    VALUES ( '" & SafeCompName & "'," & innerEditPt.Line & "," & innerEditPt.LineCharOffset & "," & IIf(sourceid = -1, "NULL", sourceid) & ",'" & CodeText & "'," & IIf(Parser2.IsHidden, 1, 0) & "," & IIf(IsVerbatimString, 1, 0) & "," & IIf(ContainsEscapeSequence, 1, 0) & "," & sid & "," & Parser2.StartLine & "," & Parser2.EndLine & ")"

							Dim CmdResults As ADODB.Recordset
							CurrentProject.Pdb.Execute(CmdText)
							' This must directly follow the INSERT on the same connection to
							' return that row's autonumber. That value links the tree row to its
							' SourceScanResults row.
							CmdResults = CurrentProject.Pdb.Execute("SELECT @@IDENTITY")
							NewIndex = CInt(CmdResults.Fields(0).Value)
							CmdResults.Close()
							CmdResults = Nothing
							Index = .InsertItem(Index + 1, MLString.ml_string(240, "Line ") & innerEditPt.Line & MLString.ml_string(241, ", Column ") & innerEditPt.LineCharOffset)
							.set_ItemLevel(Index, 1)
							InitFontsInSourceTree(Index)
							.set_CellText(Index, 2, text)
							If IsVerbatimString Then
								.set_CellPicture(Index, 1, mPicVerbatim)
							ElseIf ContainsEscapeSequence Then
								.set_CellPicture(Index, 1, mPicEscape)
							End If
							SrcInfo = SourceInfoArray.AddNewForIndex(Index)
							With SrcInfo
								.ComponentName = CompName
								.LineNumber = innerEditPt.Line
								' sid separates several strings found in the same statement.
								.IndexOnLine = sid
								.IsHidden = Parser2.IsHidden
								.StartOfStatement = Parser2.StartLine
								.EndOfStatement = Parser2.EndLine
								.SourceScanID = NewIndex
								.StringID = sourceid
								.IsVerbatim = IsVerbatimString
								.ContainsEscape = ContainsEscapeSequence
							End With
							If sourceid <> -1 Then
								.set_CellText(Index, 1, CStr(sourceid))
								UpdateLanguageColumnsForSource(sourceid, Index)
							End If
							.set_ItemData(Index, InitialNodeType)
							If InitialNodeType = enumNodeType.ntSourceCodeStringDisabled Then
								.set_CellPicture(Index, 0, mPicUnchecked)
								For Each lang As MyCultureInfo In CurrentProject.Languages
									.set_CellBackColor(Index, lang.SourceColumn, OLECvt.ToOleColor(System.Drawing.Color.LightGray))
								Next
							Else
								.set_CellPicture(Index, 0, mPicChecked)
								For Each lang As MyCultureInfo In CurrentProject.Languages
									.set_CellBackColor(Index, lang.SourceColumn, OLECvt.ToOleColor(System.Drawing.Color.White))
								Next
							End If
						Next sid
					End If
				End If
				SetProgressBar(OldProgress + EditPt.Line)
			Loop
		End With

	End Sub

	' This function only rescans one component. This could be useful
	' when a new component is added to a project.
	Private Function RescanSourceSingleComponent(ByVal Pit As ProjectItem) As Integer

		Dim EditPt As EditPoint = Pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()

		' Count the number of lines in this component in advance
		' to get a reasonable progress indicator.
		EditPt.EndOfDocument()
		Dim NumLinesOfSource As Integer = EditPt.Line

		Dim FirstNewIndex As Integer
		Dim DependentCount As Integer
		'NumLinesOfSource = 0 indicates an empty source code file.
		If NumLinesOfSource = 0 Then Return -1

		Tabber.SelectedIndex = 1
		InitProgressBar(NumLinesOfSource, MLString.ml_string(242, "Rescanning source of ") & Pit.Name)
		Try
			EnableUserInterface(False)
			ShowProgressBar()
			' ScanSourceCodeSingleComponent filters rsIDs, so both recordsets must be open here.
			' They are released in Finally.
			rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts")
			rsIDs = CurrentProject.Pdb.Execute("SELECT * FROM GeneralIds")
			stSource.BulkUpdate = True
			' Find new component in tree
			IndexForComponentInSourceCodeTree(Pit.Name, FirstNewIndex, DependentCount)
			If FirstNewIndex <> -1 Then
				' The component was found.
				'   Delete dependents
				stSource.DeleteDependents(FirstNewIndex)
				' - Remove component from tree
				stSource.RemoveItem(FirstNewIndex)
			Else
				' A component not already in the tree is appended at the end.
				FirstNewIndex = stSource.ListCount
			End If
			' To scan before the next item, substract 1
			' so that .InsertItem adds after the index we want.
			RescanSourceSingleComponent = FirstNewIndex
			FirstNewIndex = FirstNewIndex - 1
			ScanSourceCodeSingleComponent(FirstNewIndex, Pit)
			' Regroup hidden strings, because the new rows were all inserted at level 1.
			HideHiddenLines()
		Finally
			rsTexts = Nothing
			rsIDs = Nothing
			' To avoid crashes when bulk update is off for too short
			' periods of time, end bulk update with recalculation of
			' horizontal extent where necessary:
			stSource.RecalcHorizontalExtent()
			stSource.BulkUpdate = False
			HideProgressBar()
			EnableUserInterface(True)
		End Try

	End Function

	Private Sub IndexForComponentInSourceCodeTree(ByVal CompName As String, ByRef CompIndex As Integer, ByRef DepCount As Integer)
		' This function finds the root node of "CompName".
		' If it cannot be found, -1 is returned.
		Dim SrcInfo As SourceNodeInfo
		With stSource
			' Find component with matching name

			If .ListCount = 0 Then
				CompIndex = -1
			Else
				CompIndex = 0
			End If
			' FindItemData searches from CompIndex. After a name mismatch the search resumes one
			' row later, and it ends at -1 when nothing matches. DepCount is -1 in that case.
			While CompIndex <> -1
				CompIndex = .FindItemData(CompIndex, CInt(enumNodeType.ntRootComponent))
				If CompIndex <> -1 Then
					SrcInfo = SourceInfoArray.GetForIndex(CompIndex)
					If SrcInfo.ComponentName = CompName Then Exit While
					CompIndex = CompIndex + 1
					If CompIndex >= .ListCount Then CompIndex = -1
				End If
			End While

			' Get dependent count.
			If CompIndex <> -1 Then
				DepCount = .get_DependentCount(CompIndex, 1)
			Else
				DepCount = -1
			End If

		End With
	End Sub

	Private Sub SetItemLevelForHiddenMode(ByVal Index As Integer, ByVal ChangeLevel As Boolean)

		With stSource
			Dim SrcInfo As SourceNodeInfo = SourceInfoArray.GetForIndex(Index)
			' Only enabled hidden strings drop to level 2. Disabled strings stay at level 1 even
			' when hidden. ChangeLevel False only repaints the row.
			If .get_ItemData(Index) = enumNodeType.ntSourceCodeStringEnabled AndAlso SrcInfo.IsHidden = True Then
				If ChangeLevel Then .set_ItemLevel(Index, 2)
				.set_LabelPicture(Index, mPicMoon)
				' Make hidden lines gray
				.set_CellBackColor(Index, 0, OLECvt.ToOleColor(System.Drawing.Color.LightGray))
				.set_CellBackColor(Index, 1, OLECvt.ToOleColor(System.Drawing.Color.LightGray))
				.set_CellBackColor(Index, 2, OLECvt.ToOleColor(System.Drawing.Color.LightGray))
			Else
				If ChangeLevel Then .set_ItemLevel(Index, 1)
				.set_LabelPicture(Index, mPicSun)
				' Make visible lines white
				.set_CellBackColor(Index, 0, OLECvt.ToOleColor(System.Drawing.Color.White))
				.set_CellBackColor(Index, 1, OLECvt.ToOleColor(System.Drawing.Color.White))
				.set_CellBackColor(Index, 2, OLECvt.ToOleColor(System.Drawing.Color.White))
			End If
		End With
	End Sub

	Private Sub HideHiddenLines()

		With stSource
			Dim i As Integer
			Dim j As Integer
			Dim currentSelection As Integer = .ListIndex
			For i = 0 To .ListCount - 1
				Select Case .get_ItemData(i)
					Case enumNodeType.ntSourceCodeStringDisabled, enumNodeType.ntSourceCodeStringEnabled
						SetItemLevelForHiddenMode(i, True)
				End Select
			Next i
			' Walk backwards so that inserting or removing at i only shifts rows already visited.
			' Index 0 is skipped because row i - 1 is read.
			For i = .ListCount - 1 To 1 Step -1
				If .get_ItemData(i) = enumNodeType.ntDummyParentOfHiddenItem Then
					' Delete "Hidden" folder if it has no hidden items
					' and if neither the previous nor the next item
					' is hidden.
					If .get_ItemLevel(i - 1) = 2 Or Not .get_ItemLevel(i + 1) = 2 Then
						.RemoveItem(i)
						' Keep currentSelection on the same row while rows shift above it.
						If i < currentSelection Then currentSelection -= 1
					Else
						' When a folder has been added, collapse it
						.Collapse(i, False)
					End If
				Else
					' The folder is inserted at i, above the first row of a run of level-2 rows.
					' The folder is level 1, so the run becomes its dependents.
					If .get_ItemLevel(i) = 2 And .get_ItemLevel(i - 1) < 2 And Not .get_ItemData(i - 1) = enumNodeType.ntDummyParentOfHiddenItem Then
						' Add "Hidden" folder if the item above is a root node
						' and the item below has no iLevel = 2
						j = .InsertItem(i, MLString.ml_string(243, "Hidden"))
						.set_ItemData(j, enumNodeType.ntDummyParentOfHiddenItem)
						.set_ItemLevel(j, 1)
						.Collapse(j, False)
						If i <= currentSelection Then currentSelection += 1
					End If
				End If
			Next i
			If currentSelection >= 0 And currentSelection < .ListCount Then
				' A selected hidden row is replaced by its parent, which is the "Hidden" folder.
				If .get_ItemLevel(currentSelection) = 2 Then currentSelection = .Ctlget_Parent(currentSelection)
				.set_Selected(currentSelection, True)
			End If
		End With
	End Sub

	Private Function GetSourceLinesCount() As Integer
		Dim ObjPit As ProjectItem
		Dim LineCount As EditPoint
		GetSourceLinesCount = 0
		' Items without a code model or without code elements are skipped. The line count uses the
		' same measure as the scan's progress.
		For Each ObjPit In New clsProjectItemArray(CurrentProject.Project)
			If Not ObjPit.FileCodeModel Is Nothing Then
				If ObjPit.FileCodeModel.CodeElements.Count > 0 Then
					LineCount = ObjPit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint
					LineCount.EndOfDocument()
					GetSourceLinesCount = GetSourceLinesCount + LineCount.Line
				End If
			End If
		Next

	End Function

	Private Sub ActionPreScanControlsProgressBar()

		Dim NumControls As Integer
		Dim ObjPit As ProjectItem
		OpenControlsCountTable(CurrentProject.Pdb)
		NumControls = 0
		spProgress.Text = MLString.ml_string(244, "Estimating number of controls")
		' The total comes from counts saved by earlier scans. Each component later passes its
		' actual component count to CorrectControlsCount.
		For Each ObjPit In New clsProjectItemArray(CurrentProject.Project)
			NumControls = NumControls + SavedControlsCount(ObjPit.Name)
		Next ObjPit

		InitProgressBar(NumControls, MLString.ml_string(245, "Scanning Controls"))

	End Sub

	Private Sub ActionPreScanControls()

		Tabber.SelectedIndex = 0
		' Open recordset of project properties records
		If CurrentProject.PdbReadOnly Then
			rsProjProps = CurrentProject.Pdb.Execute("SELECT * FROM Properties")
			rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts")
		Else
			rsProjProps = New ADODB.Recordset
			rsTexts = New ADODB.Recordset
			rsProjProps.Open("SELECT * FROM Properties", CurrentProject.Pdb, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
			rsTexts.Open("SELECT * FROM GeneralTexts", CurrentProject.Pdb, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		End If

		' Save Expand Status for repopulating the tree.
		If stControls.ListCount > 0 Then StoreControlsExpandStatus()
		' Create Array List object for storing connection information
		' between the treeview and the scan results.
		ControlsInfoArray = New ControlsNodeInfos(stControls, 2)
		' Clear the treeview and set bulkupdate on to speed up the scanning.
		With stControls
			.Clear()
			' Let the cleared control repaint before bulk update suspends drawing.
			Application.DoEvents()
			.BulkUpdate = True
		End With

	End Sub

	Private Sub ActionScanControlsSingleComponent()

		With ActionList
			If .HasDesigner Then
				' Only Form and UserControl roots are scanned. Other roots, and items without a
				' designer, still adjust the progress maximum.
				Select Case True
					Case TypeOf .oHost.RootComponent Is System.Windows.Forms.Form, _
						   TypeOf .oHost.RootComponent Is System.Windows.Forms.UserControl

						IncrementProgressMax(CorrectControlsCount(.oPit.Name, .oHost.Container.Components.Count))
						ScanControlsSingleComponent(.oPit, .oHost, .oDoc)
					Case Else
						IncrementProgressMax(CorrectControlsCount(.oPit.Name, .oHost.Container.Components.Count))
				End Select
			Else
				IncrementProgressMax(CorrectControlsCount(.oPit.Name, 0))
			End If
		End With

	End Sub

	Private Sub ActionPostScanControls()

		Dim Index As Integer
		With stControls
			' Sort shared events
			For Index = .ListCount - 1 To 0 Step -1
				If .get_DependentCount(Index, 0) > 1 Then
					.SortDependents(Index, 0, SftTree.SftTreeSortTypeConstants.sortSftTreeAscItemDataString)
				End If
			Next Index
			.SortDependents(-1, 0, SftTree.SftTreeSortTypeConstants.sortSftTreeAscending)
			.RecalcHorizontalExtent()
			.BulkUpdate = False
			.Refresh()
		End With
		' Clear recordset object
		rsProjProps = Nothing
		rsTexts = Nothing
		' Restore Expand Status.
		RestoreControlsExpandStatus()
		' Store Controls Scan to control database cache.
		CacheControlsScanResults()
		' Flatten list if needed
		If CurrentProject.FlatPropertiesList Then MakeFlatPropertiesList()
		' Filter all hidden properties if needed
		If Not CurrentProject.ShowHiddenProperties Then HideHiddenProperties()

	End Sub

#End Region

#Region " Cache Storage "

	Private Sub CacheControlsScanResults()

		Dim Index As Integer
		Dim NodeType As enumNodeType
		Dim iInfo As ControlsNodeInfo
		Dim Expand As Boolean
		Dim ItemLevel As Integer
		Dim CellText As String
		Dim CmdString As String
		Dim CmdResults As ADODB.Recordset
		Dim txt As String

		' Every row is deleted and the ControlsScanID seed is reset to 1 through ADOX, so IDs
		' restart at 1 on each scan. Rows from the previous scan are gone after this, which is why
		' RestoreControlsExpandStatus must run before this method.
		CurrentProject.Pdb.Execute("DELETE FROM ControlsScanResults")
		Dim ADODB_Cat As New ADOX.Catalog
		With ADODB_Cat
			.ActiveConnection = CurrentProject.Pdb
			.Tables("ControlsScanResults").Columns("ControlsScanID").Properties("Seed").Value = 1
		End With
		ADODB_Cat = Nothing

		With stControls
			For Index = 0 To .ListCount - 1
				NodeType = CType(.get_ItemData(Index), enumNodeType)
				' Root component rows are never stored.
				If Not NodeType = enumNodeType.ntRootComponent Then
					iInfo = ControlsInfoArray.GetForIndex(Index)
					Expand = .get_ItemExpand(Index)
					ItemLevel = .get_ItemLevel(Index)
					CellText = Replace(.get_CellText(Index, 3), "'", "''") ' 3 to fix HTML wordbreak
					txt = "INSERT INTO ControlsScanResults" & _
						"       ( Component," & _
						"                   FullName," & _
						"                    ShortName," & _
						"                   ClassName," & _
						"                   CompilerName," & _
						"                ProgID," & _
						"                      OriginalText," & _
						"                SortKey,        " & _
						"        NodeType,        " & _
						"        Expanded,       " & _
						"         ItemLevel,         " & _
						"          ArrayIndexOrCount )" & _
						" VALUES ( '" & Replace(iInfo.ComponentName, "'", "''") & "','" & Replace(iInfo.FullPropName, "'", "''") & "','" & Replace(iInfo.SimpleName, "'", "''") & "','" & Replace(iInfo.ClassName, "'", "''") & "','" & Replace(iInfo.CompilerName, "'", "''") & "','" & Replace(iInfo.ProgID, "'", "''") & "','" & CellText
					CmdString = txt & "','" & Replace(.get_ItemDataString(Index), "'", "''") & "'," & NodeType & "," & Expand & "," & ItemLevel & "," & iInfo.ArrayIndexOrCount & ")"
					CurrentProject.Pdb.Execute(CmdString)
					' The new autonumber is written back into iInfo. StoreControlsExpandStatus
					' uses it to find this row after the next scan.
					CmdResults = CurrentProject.Pdb.Execute("SELECT @@IDENTITY")
					iInfo.ControlsScanID = CmdResults.Fields(0).Value
					CmdResults.Close()
					CmdResults = Nothing
				End If
			Next Index
		End With
	End Sub

	Private Sub StoreControlsExpandStatus()

		Dim Index As Integer
		Dim NodeType As enumNodeType
		Dim iInfo As ControlsNodeInfo
		Dim Expand As Boolean
		Dim CmdString As String
		Dim CmdResults As ADODB.Recordset
		CmdResults = CurrentProject.Pdb.Execute("SELECT * FROM ControlsScanResults")
		With stControls
			For Index = 0 To .ListCount - 1
				NodeType = CType(.get_ItemData(Index), enumNodeType)
				If Not NodeType = enumNodeType.ntRootComponent Then
					iInfo = ControlsInfoArray.GetForIndex(Index)
					Expand = .get_ItemExpand(Index)
					' ControlsScanID comes from the last CacheControlsScanResults. Only rows whose
					' Expanded value differs are rewritten.
					MoveFirstAndFind(CmdResults, "ControlsScanID = " & iInfo.ControlsScanID)
					' Ignore structure item scan records whose source scan hasn't been
					' updated with the corresponding project item.
					If Not CmdResults.EOF Then
						' If the expand status is unchanged, don't rewrite
						' the record with the status change.
						If CBool(CmdResults.Fields("Expanded").Value) <> Expand Then
							CmdString = "UPDATE ControlsScanResults " & _
										"      SET Expanded = " & .get_ItemExpand(Index) & _
										" WHERE ControlsScanID = " & iInfo.ControlsScanID
							CurrentProject.Pdb.Execute(CmdString)
						End If
					End If
				End If
			Next Index
		End With
		CmdResults.Close()
		CmdResults = Nothing
	End Sub

	Private Sub RestoreControlsExpandStatus()

		Dim Index As Integer
		Dim iInfo As ControlsNodeInfo
		Dim CmdResults As ADODB.Recordset
		CmdResults = CurrentProject.Pdb.Execute("SELECT * FROM ControlsScanResults")
		With stControls
			For Index = 0 To .ListCount - 1
				Select Case CType(.get_ItemData(Index), enumNodeType)
					Case enumNodeType.ntComponent, enumNodeType.ntControl, enumNodeType.ntChildObject, _
					enumNodeType.ntStringArrayObject
						' Only these node types have their expand status restored. All other rows
						' keep their default.
						iInfo = ControlsInfoArray.GetForIndex(Index)
						' New tree rows have no ControlsScanID until CacheControlsScanResults
						' runs. For that reason the match uses Component plus FullName, not the
						' ID.
						CmdResults.Filter = "Component = '" & Replace(iInfo.ComponentName, "'", "''") & _
											"' AND FullName = '" & Replace(iInfo.FullPropName, "'", "''") & "'"
						' Ignore structure item scan records whose source scan hasn't been
						' updated with the corresponding project item.
						If CmdResults.RecordCount > 0 Then .set_ItemExpand(Index, CBool(CmdResults.Fields("Expanded").Value))
					Case Else
						' Don't try to restore Expand Status of Root item.
				End Select
			Next Index
		End With
		CmdResults.Close()
		CmdResults = Nothing
	End Sub

#End Region

End Class

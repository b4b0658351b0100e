' Handles user actions on the source-code string tree (stSource) and hidden toggling for property
' rows in the controls tree (stControls). Clicks, keys and tooltips on stSource lead to
' ShowSourceLine, ToggleHidden and ToggleTranslate. Each of these first calls LineNumberCorrect2
' to confirm that the row's recorded position still matches the live document, and when it does
' not, LineNumberCorrect2 rescans the module and relocates the row. Confirmed changes are written
' back into the source through Parser2 and saved to the project database through ADODB. Right
' clicks build a context menu whose items depend on the clicked column, the row type and the cell
' data, and the menu is placed at MouseClickPoint, which the MouseDown handler records.
Option Strict Off
Option Explicit On

Partial Public Class ctlToolWindow
	Inherits System.Windows.Forms.UserControl
#Region "Declarations"

#End Region
#Region "Component (Simple Property) Rows"
	''' <summary>
	''' Flips the hidden flag of a simple property or string array element row in stControls,
	''' whether enabled or disabled, and saves it in the Properties table keyed by component and
	''' full property name. Other node types are ignored. When the table has no row for that
	''' property yet, one is inserted with a null StringID, Selected False and the node's resource
	''' name, so the flag persists even for a property that was never stored before. The row's label
	''' picture then shows the moon when hidden and the sun when visible.
	''' </summary>
	Private Sub ToggleHiddenProperty(ByVal Index As Integer)
		Dim vInfo As ControlsNodeInfo
		Dim eNodeType As enumNodeType
		Dim rsTemp As ADODB.Recordset
		With stControls
			eNodeType = .ItemData(Index)
			vInfo = ControlsInfoArray.GetForIndex(Index)
			Select Case eNodeType
				Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement, enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
					vInfo = ControlsInfoArray.GetForIndex(Index)
					vInfo.IsHidden = Not vInfo.IsHidden

					rsTemp = New ADODB.Recordset
					' Single quotes in both names are doubled so a name containing an apostrophe
					' stays inside its SQL literal. A static cursor with optimistic locking lets
					' the returned row be edited and updated in place.
					rsTemp.Open("SELECT *  FROM Properties WHERE Component = '" & Replace(vInfo.ComponentName, "'", "''") & "'   AND Name = '" & Replace(vInfo.FullPropName, "'", "''") & "'", CurrentProject.Pdb, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
					If rsTemp.EOF Then
						rsTemp.AddNew()
						rsTemp.Fields("Component").Value = vInfo.ComponentName
						rsTemp.Fields("Name").Value = vInfo.FullPropName
						rsTemp.Fields("StringID").Value = System.DBNull.Value
						rsTemp.Fields("Selected").Value = False
						rsTemp.Fields("ResourceName").Value = vInfo.ResourceName
					End If
					' Hidden is set after the insert branch, so one Update call serves both an
					' existing row and a newly added one.
					rsTemp.Fields("Hidden").Value = vInfo.IsHidden
					rsTemp.Update()

					rsTemp.Close()
					rsTemp = Nothing

					If vInfo.IsHidden Then
						.LabelPicture(Index) = mPicMoon
					Else
						.LabelPicture(Index) = mPicSun
					End If
			End Select
		End With
	End Sub

    

#End Region
#Region "Source Rows"
    ''' <summary>
    ''' A plain click jumps the editor to the clicked string's line; a ListIndex of -1 means no row
    ''' is selected, and nothing happens.
    ''' </summary>
    Private Sub stSource_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles stSource.ClickEvent
        ' Every event handler here wraps its whole body in a catch that reports through frmError,
        ' so an exception never escapes the tree control's event.
        Try
            Dim vIndex As Integer = stSource.ListIndex
            If vIndex = -1 Then Exit Sub

            ShowSourceLine(vIndex)

        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    Private Sub stSource_MouseDownEvent(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_MouseDownEvent) Handles stSource.MouseDownEvent
        Try
            ' The pointer position is kept for stSource_ItemClick, which uses it as the anchor
            ' point of the right-click context menu.
            MouseClickPoint.X = e.x
            MouseClickPoint.Y = e.y
        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    ''' <summary>
    ''' Right button (2) on area types 2, 5 or 6 builds a context menu. Left button (1) on a row
    ''' toggles hidden on area 0, toggles translation on area 10 of column 0, or starts a cell edit
    ''' from column 2 upward. The node type is read only when the click hit a row (index not -1);
    ''' otherwise eNodeType keeps its default value.
    ''' </summary>
    Private Sub stSource_ItemClick(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ItemClickEvent) Handles stSource.ItemClick
        Try
            Dim eNodeType As enumNodeType
            Dim curPos As System.Drawing.Point
            With stSource
                If e.index <> -1 Then
                    eNodeType = .ItemData(e.index)
                End If
                If e.button = 2 Then
                    Select Case e.areaType
                        Case 2, 5, 6
                            ' Column, row and language are stored in form-level fields so the menu
                            ' handlers, invoked later through AddressOf, know which cell the menu
                            ' was opened on. MouseClickLang is reset so a language from an earlier
                            ' click cannot carry over.
                            MouseClickColumn = e.colNum
                            MouseClickIndex = e.index
                            MouseClickLang = Nothing

                            Dim RightMenu As New ContextMenu
                            Me.ContextMenu = RightMenu
                            Dim vImageMenuItem As ImageMenuItem
                            ' Columns above 2 are looked up as language columns by their source
                            ' column number. Remove Language is offered for every language except
                            ' the project's original language.
                            If MouseClickColumn > 2 Then
                                MouseClickLang = CurrentProject.Languages.GetBySourceColumn(MouseClickColumn)
                                If Not (MouseClickLang Is CurrentProject.OriginalLanguage) Then
                                    vImageMenuItem = New ImageMenuItem(MLString.ml_string(248, "Remove Language: ") & MouseClickLang.CultureInfo.DisplayName, ilToolbar.Images(15), AddressOf ContextMenuRemoveLanguage, Shortcut.None)
                                    vImageMenuItem.Key = "RemoveLanguage"
                                    RightMenu.MenuItems.Add(vImageMenuItem)
                                End If

                                vImageMenuItem = New ImageMenuItem(MLString.ml_string(249, "Set Font for ") & MouseClickLang.CultureInfo.DisplayName, ilToolbar.Images(13), AddressOf ContextMenuSetFont, Shortcut.None)
                                vImageMenuItem.Key = "SetFont_Source"
                                RightMenu.MenuItems.Add(vImageMenuItem)

                                vImageMenuItem = New ImageMenuItem(MLString.ml_string(250, "Change Language Identification "), ilToolbar.Images(14), AddressOf ContextMenuChangeLanguage, Shortcut.None)
                                vImageMenuItem.Key = "ChangeLanguage"
                                RightMenu.MenuItems.Add(vImageMenuItem)

                                ' The copy items and Remove Translation need a clicked row whose
                                ' type is an enabled source string; Remove Translation also
                                ' requires the clicked cell's item data to be 0.
                                If e.index <> -1 Then
                                    If eNodeType = enumNodeType.ntSourceCodeStringEnabled Then
                                        vImageMenuItem = New ImageMenuItem(MLString.ml_string(251, "Copy TO Current Text"), ilToolbar.Images(20), AddressOf ContextMenuCopyToCurrentSource, Shortcut.None)
                                        vImageMenuItem.Key = "CopyToCurrent_Source"
                                        RightMenu.MenuItems.Add(vImageMenuItem)

                                        vImageMenuItem = New ImageMenuItem(MLString.ml_string(252, "Copy FROM Current Text"), ilToolbar.Images(21), AddressOf ContextMenuCopyFromCurrentSource, Shortcut.None)
                                        vImageMenuItem.Key = "CopyFromCurrent_Source"
                                        RightMenu.MenuItems.Add(vImageMenuItem)

                                        If .CellItemData(MouseClickIndex, MouseClickColumn) = 0 Then
                                            vImageMenuItem = New ImageMenuItem(MLString.ml_string(254, "Remove Translation"), ilToolbar.Images(22), AddressOf ContextMenuRemoveTransSource, Shortcut.None)
                                            vImageMenuItem.Key = "Remove_Translation"
                                            RightMenu.MenuItems.Add(vImageMenuItem)
                                        End If
                                    End If
                                End If
                            End If

                            ' From here on the items are added on every qualifying right click,
                            ' whatever the column. The one exception is Select a different string
                            ' ID, which again needs an enabled source string row.
                            vImageMenuItem = New ImageMenuItem(MLString.ml_string(255, "Advanced Copy"), ilToolbar.Images(19), AddressOf ContextMenuCopyTexts, Shortcut.None)
                            vImageMenuItem.Key = "CopyTexts_Source"
                            RightMenu.MenuItems.Add(vImageMenuItem)
                            If e.index <> -1 Then
                                If eNodeType = enumNodeType.ntSourceCodeStringEnabled Then
                                    vImageMenuItem = New ImageMenuItem(MLString.ml_string(256, "Select a different string ID"), ilToolbar.Images(16), AddressOf ContextMenuSelectStringIDSource, Shortcut.None)
                                    vImageMenuItem.Key = "Select_Different_String"
                                    RightMenu.MenuItems.Add(vImageMenuItem)
                                End If
                            End If
                            vImageMenuItem = New ImageMenuItem(MLString.ml_string(269, "Select all non-hidden strings"), ilToolbar.Images(28), AddressOf SelectNonHiddenStrings, Shortcut.None)
                            vImageMenuItem.Key = "SelectNonHiddenStrings"
                            RightMenu.MenuItems.Add(vImageMenuItem)
                            vImageMenuItem = New ImageMenuItem(MLString.ml_string(456, "Hide all non-selected strings"), ilToolbar.Images(51), AddressOf HideNonSelectedStrings, Shortcut.None)
                            vImageMenuItem.Key = "HideNonSelectedStrings"
                            RightMenu.MenuItems.Add(vImageMenuItem)
                            vImageMenuItem = New ImageMenuItem(MLString.ml_string(408, "Rescan this module"), ilToolbar.Images(2), AddressOf RescanSourceSingleModule, Shortcut.None)
                            vImageMenuItem.Key = "RescanSourceSingleModule"
                            RightMenu.MenuItems.Add(vImageMenuItem)


                            vImageMenuItem = New ImageMenuItem(MLString.ml_string(402, "Goto next missing translation"), ilToolbar.Images(36), AddressOf NextMissingTranslationSourceCode, Shortcut.None)
                            vImageMenuItem.Key = "NextMissingSourceCode"
                            RightMenu.MenuItems.Add(vImageMenuItem)
                            vImageMenuItem = New ImageMenuItem(MLString.ml_string(403, "Goto next conflict"), ilToolbar.Images(36), AddressOf NextConflictSourceCode, Shortcut.None)
                            vImageMenuItem.Key = "NextConflictSourceCode"
                            RightMenu.MenuItems.Add(vImageMenuItem)

                            ' *** Display the pop-up menu ***
                            .CancelMode()
                            ' The menu position is the recorded mouse point shifted by stControls'
                            ' location, then shown relative to this control.
                            curPos = MouseClickPoint
                            curPos.X += stControls.Location.X
                            curPos.Y += stControls.Location.Y
                            RightMenu.Show(Me, curPos)
                    End Select
                ElseIf e.button = 1 Then
                    If e.index <> -1 Then
                        If e.areaType = 0 Then
                            ToggleHidden(e.index)

                        ElseIf e.colNum = 0 Then
                            If e.areaType = 10 Then
                                ToggleTranslate(e.index)
                            End If
                        ElseIf e.colNum >= 2 Then
                            If e.areaType = 2 Or e.areaType = 5 Then
                                ' Enabled strings may be edited in any column from 2 upward,
                                ' disabled strings only in column 2, the current source text. The
                                ' edit starts only after LineNumberCorrect2 confirms or relocates
                                ' the row. The edit font is copied from the cell so the editor
                                ' matches the cell's rendering.
                                If eNodeType = enumNodeType.ntSourceCodeStringEnabled OrElse (eNodeType = enumNodeType.ntSourceCodeStringDisabled AndAlso e.colNum = 2) Then
                                    If AddInSettings.ShowDebugMessages Then
                                        oOutputPane.OutputString("Click in cell: Source Code Tab, Row=" & e.index & ", Column=" & e.colNum & vbNewLine)
                                    End If
                                    If LineNumberCorrect2(e.index) Then
                                        If AddInSettings.ShowDebugMessages Then
                                            oOutputPane.OutputString("Start edit: Source Code Tab, Row=" & e.index & ", Column=" & e.colNum & vbNewLine)
                                        End If
                                        .ItemEditFont = .CellFont(e.index, e.colNum)
                                        .StartEdit(e.index, e.colNum)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub
	''' <summary>
	''' Space toggles hidden when the shift bit is set and toggles translation otherwise. Left
	''' collapses and Right expands the current row, with the True argument passed to both calls.
	''' For these three keys keyCode is set to 0 to mark the key as handled.
	''' </summary>
	Private Sub stSource_KeyDownEvent(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_KeyDownEvent) Handles stSource.KeyDownEvent
		Dim vIndex As Integer
		Try
			With stSource
				vIndex = .ListIndex
				Select Case e.keyCode
					Case System.Windows.Forms.Keys.Space '32
						' e.shift And 1 keeps only the lowest modifier bit; under Option Strict
						' Off a nonzero result converts to True.
						If e.shift And 1 Then
							ToggleHidden(vIndex)
						Else
							ToggleTranslate(vIndex)
						End If
						e.keyCode = 0
					Case System.Windows.Forms.Keys.Left '37
						.Collapse(vIndex, True)
						e.keyCode = 0
					Case System.Windows.Forms.Keys.Right '39
						.Expand(vIndex, True, 0)
						e.keyCode = 0
				End Select
			End With
		Catch ex As Exception
			Dim f As New frmError
			f.ShowError(ex, "Unhandled error")
		End Try
	End Sub
    ''' <summary>
    ''' Column 0 shows the module name and stored line number. Column 1 checks for a verbatim string
    ''' before an escape sequence, so a verbatim string never shows the escape message. In
    ''' CompareToResXMode, an enabled string's language columns show the database text, from the
    ''' cell text, beside the ResX text held in the cell's item data string.
    ''' </summary>
    Private Sub stSource_ToolTipCell(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ToolTipCellEvent) Handles stSource.ToolTipCell
        Try
            With stSource
                Dim eNodeType As enumNodeType = .ItemData(e.itemIndex)
                If e.colNum = 0 Then
                    If eNodeType = enumNodeType.ntSourceCodeStringEnabled OrElse eNodeType = enumNodeType.ntSourceCodeStringDisabled Then
                        Dim vInfo As SourceNodeInfo = SourceInfoArray.GetForIndex(e.itemIndex)
                        e.text = vInfo.ComponentName & vbNewLine & vInfo.LineNumber
                    End If
                ElseIf e.colNum = 1 Then
                    If eNodeType = enumNodeType.ntSourceCodeStringEnabled OrElse eNodeType = enumNodeType.ntSourceCodeStringDisabled Then
                        Dim vInfo As SourceNodeInfo = SourceInfoArray.GetForIndex(e.itemIndex)
                        If vInfo.IsVerbatim Then
                            e.text = "Verbatim string"
                        ElseIf vInfo.ContainsEscape Then
                            e.text = MLString.ml_string(409, "String contains an escape sequence")
                        End If
                    End If
                Else

                    If CompareToResXMode Then
                        If e.colNum >= 2 Then
                            If eNodeType = enumNodeType.ntSourceCodeStringEnabled Then
                                e.text = "DB:" & .CellText(e.itemIndex, e.colNum) & vbNewLine & _
                                        "ResX:" & .CellItemDataString(e.itemIndex, e.colNum)
                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    Private Sub stSource_ToolTipColumn(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ToolTipColumnEvent) Handles stSource.ToolTipColumn
        Try
            ' Only the fixed columns 0 to 2 get a column tooltip; language columns get none.
            Select Case e.colNum
                Case 0
                    e.text = MLString.ml_string(270, "Name of the source module or Line and Column of text string")
                Case 1
                    e.text = MLString.ml_string(263, "ID number used for this text string")
                Case 2
                    e.text = MLString.ml_string(271, "Current text used in the source module")
            End Select
        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the row is a source string whose position LineNumberCorrect2 could
    ''' confirm or relocate. Index is ByRef, so a relocated row index flows back to the caller. The
    ''' module is opened with ShowTextWindow, and the whole line is selected: the caret moves to the
    ''' stored line, then to its end, then extends back to the first column. If the project item has
    ''' no Document, the active document is used instead.
    ''' </summary>
    Private Function ShowSourceLine(ByRef Index As Integer) As Boolean
        ShowSourceLine = False
        With stSource
            If Index <> -1 Then
                Dim eNodeType As enumNodeType = .ItemData(Index)
                If eNodeType = enumNodeType.ntSourceCodeStringDisabled OrElse eNodeType = enumNodeType.ntSourceCodeStringEnabled Then
                    ShowSourceLine = LineNumberCorrect2(Index)
                    If ShowSourceLine Then
                        Dim info As SourceNodeInfo = SourceInfoArray.GetForIndex(Index)
                        Dim FileName As String = info.ComponentName
                        Dim Line As Integer = info.LineNumber

                        Dim vPit As EnvDTE.ProjectItem
                        vPit = GetPit(FileName)
                        ShowTextWindow(vPit)

                        Dim doc As EnvDTE.TextDocument
                        If vPit.Document Is Nothing Then
                            doc = CType(oDte.ActiveDocument.Object(""), EnvDTE.TextDocument)
                        Else
                            doc = CType(vPit.Document.Object(""), EnvDTE.TextDocument)
                        End If

                        ' A failed caret move is logged to the output pane with the line, module
                        ' name and exception details instead of being rethrown, so the tool window
                        ' and tree still get focus back afterwards.
                        Try
                            With doc.Selection
                                .MoveToLineAndOffset(info.LineNumber, 0)
                                .EndOfLine()
                                .StartOfLine(EnvDTE.vsStartOfLineOptions.vsStartOfLineOptionsFirstColumn, True)
                            End With
                        Catch ex As Exception
                            oOutputPane.OutputString("Error calling TextSelection.MoveToLineAndOffset()" & vbNewLine)
                            oOutputPane.OutputString("Line: " & info.LineNumber & vbNewLine)
                            oOutputPane.OutputString("Name: " & FileName & vbNewLine)
                            oOutputPane.OutputString(ex.GetType.ToString & vbNewLine)
                            oOutputPane.OutputString(ex.Message & vbNewLine)
                            oOutputPane.OutputString(ex.StackTrace & vbNewLine)
                        End Try

                        ' Focus goes back to the add-in window and the tree after the editor was
                        ' brought forward, so keyboard navigation continues in the tree.
                        AddInToolWindow.Activate()
                        .Focus()
                    End If
                End If
            End If
        End With
    End Function
    ''' <summary>
    ''' Checks whether the string recorded for row Index still sits at its stored place in the live
    ''' document. The fast check re-parses the statement that begins at StartOfStatement, and the
    ''' parser item at IndexOnLine must carry the same text as column 2. If that fails, the module
    ''' is rescanned and its rows are searched for the string: by StringID when it has one (not -1),
    ''' otherwise by column 2 text. The search runs forward from Index to the module's last
    ''' dependent row, then backward to its first. On a match Index is updated, selected and
    ''' scrolled into view.
    ''' </summary>
    Private Function LineNumberCorrect2(ByRef Index As Integer) As Boolean
        LineNumberCorrect2 = False
        With stSource
            Dim info As SourceNodeInfo = SourceInfoArray.GetForIndex(Index)
            'need to reparse document from here to get current line and index in line.
            Dim FileName As String = info.ComponentName
            Dim Line As Integer = info.LineNumber
            Dim index_on_line As Integer = info.IndexOnLine
            Dim stringID As Integer = info.StringID
            Dim text As String = .CellText(Index, 2)

            Dim pit As EnvDTE.ProjectItem
            pit = GetPit(FileName)
            ' An edit point from the first code element is moved to the end of the document only
            ' to learn the last line number. A stored line beyond that number skips the fast check
            ' and goes straight to the rescan.
            Dim startEP As EnvDTE.EditPoint = pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint
            startEP.EndOfDocument()
            Dim lastLine As Integer = startEP.Line
            Dim Count As Integer
            If Line <= lastLine Then
                startEP.MoveToLineAndOffset(info.StartOfStatement, 1)
                Count = Parser2.Parse(startEP)
                ' Count is the number of strings the parser found in the statement, so IndexOnLine
                ' must be below it. For example, IndexOnLine 2 needs a Count of at least 3.
                If Count > index_on_line Then
                    If Parser2.Item(index_on_line).Text = text Then LineNumberCorrect2 = True
                End If
            End If
            If Not LineNumberCorrect2 Then
                RescanSourceSingleComponent(pit)
                Dim NodeIndex As Integer
                Dim SourceIndex As Integer
                Call IndexForComponentInSourceCodeTree(FileName, NodeIndex, SourceIndex)
                Dim i As Integer
                LineNumberCorrect2 = False
                ' After the rescan the module's node is looked up again, and the search runs only
                ' when SourceIndex is above 0.
                If SourceIndex > 0 Then
                    Dim First As Integer = .FirstDependent(NodeIndex)
                    Dim Last As Integer = .LastDependent(NodeIndex)
                    ' Index is clamped to Last so the forward loop makes at least one pass when
                    ' the module now has fewer rows. For example, Index 40 with Last 35 starts the
                    ' search at 35.
                    If Index > Last Then Index = Last
                    For i = Index To Last
                        If stringID <> -1 Then
                            info = SourceInfoArray.GetForIndex(i)
                            If info.StringID = stringID Then
                                LineNumberCorrect2 = True
                                Exit For
                            End If
                        Else
                            If .CellText(i, 2) = text Then
                                LineNumberCorrect2 = True
                                Exit For
                            End If
                        End If
                    Next
                    ' The backward pass starts again at Index, so that row is tested in both
                    ' directions.
                    If Not LineNumberCorrect2 Then
                        For i = Index To First Step -1
                            If stringID <> -1 Then
                                info = SourceInfoArray.GetForIndex(i)
                                If info.StringID = stringID Then
                                    LineNumberCorrect2 = True
                                    Exit For
                                End If
                            Else
                                If .CellText(i, 2) = text Then
                                    LineNumberCorrect2 = True
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
                ' i is left at the matched row by Exit For; it is used only when a match was
                ' found.
                If LineNumberCorrect2 Then
                    Index = i
                    .Selected(Index) = True
                    .MakeCellVisible(Index, 0)
                End If
            End If
        End With
    End Function
    ''' <summary>
    ''' Flips hidden for a confirmed source string row, then gives the same state to neighbouring
    ''' string rows that share its EndOfStatement, so every string of one statement ends up alike.
    ''' Finally the statement is re-parsed so QuickSetHidden can set the flag in the source, and
    ''' SourceScanResults is updated by SourceScanID.
    ''' </summary>
    Private Sub ToggleHidden(ByVal Index As Integer)
        With stSource
            Dim eNodeType As enumNodeType = .ItemData(Index)
            If eNodeType = enumNodeType.ntSourceCodeStringDisabled OrElse eNodeType = enumNodeType.ntSourceCodeStringEnabled Then
                If LineNumberCorrect2(Index) Then
                    Dim vInfo As SourceNodeInfo = SourceInfoArray.GetForIndex(Index)
                    vInfo.IsHidden = Not vInfo.IsHidden
                    SetItemLevelForHiddenMode(Index, False)
                    Dim i As Integer = Index
                    Dim BlockIsDone As Boolean
                    Dim vInfoPrev As SourceNodeInfo
                    ' Walking upward starts at the row above Index and continues only while each
                    ' row is a source string with the same EndOfStatement as vInfo.
                    Do
                        i -= 1
                        BlockIsDone = False
                        eNodeType = .ItemData(i)
                        If eNodeType = enumNodeType.ntSourceCodeStringEnabled OrElse eNodeType = enumNodeType.ntSourceCodeStringDisabled Then
                            vInfoPrev = SourceInfoArray.GetForIndex(i)
                            If vInfo.EndOfStatement = vInfoPrev.EndOfStatement Then
                                BlockIsDone = True
                                vInfoPrev.IsHidden = vInfo.IsHidden
                                SetItemLevelForHiddenMode(i, False)
                            End If
                        End If
                    Loop While BlockIsDone
                    Dim vInfoNext As SourceNodeInfo
                    i = Index
                    Do
                        i += 1
                        BlockIsDone = False
                        ' The downward walk also stops when it reaches the end of the list.
                        If i < .ListCount Then
                            eNodeType = .ItemData(i)
                            If eNodeType = enumNodeType.ntSourceCodeStringEnabled OrElse eNodeType = enumNodeType.ntSourceCodeStringDisabled Then
                                vInfoNext = SourceInfoArray.GetForIndex(i)
                                If vInfo.EndOfStatement = vInfoNext.EndOfStatement Then
                                    BlockIsDone = True
                                    vInfoNext.IsHidden = vInfo.IsHidden
                                    SetItemLevelForHiddenMode(i, False)
                                End If
                            End If
                        End If
                    Loop While BlockIsDone
                    ' Parser2 is positioned on the string's statement in the same way as in
                    ' LineNumberCorrect2 before QuickSetHidden applies the new state.
                    Dim pit As EnvDTE.ProjectItem
                    pit = GetPit(vInfo.ComponentName)
                    Dim startEP As EnvDTE.EditPoint = pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint
                    startEP.MoveToLineAndOffset(vInfo.StartOfStatement, 1)
                    Dim count As Integer = Parser2.Parse(startEP)
                    Parser2.QuickSetHidden(vInfo.IsHidden)
                    ' IIf turns the flag into 1 or 0 because the value is written as a number into
                    ' the SQL text.
                    CurrentProject.Pdb.Execute("UPDATE SourceScanResults SET IsHidden = " & IIf(vInfo.IsHidden, 1, 0) & " WHERE SourceScanID = " & vInfo.SourceScanID)

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Switches a confirmed source string between enabled, translated through a StringID, and
    ''' disabled. Enabling reuses the ID that GetExistingStringIdForText returns for the same text
    ''' and escape flag. If there is none, a new ID is created and the text is stored as the
    ''' original language entry in GeneralTexts. The row is then checked, its language cells turned
    ''' white and filled from GeneralTexts. Disabling unchecks the row, turns the language cells
    ''' grey and uses StringID -1. In both cases QuickInsertMlString applies the ID to the string in
    ''' the source, and SourceScanResults stores the ID or NULL.
    ''' </summary>
    Private Sub ToggleTranslate(ByVal Index As Integer)
        Dim vInfo As SourceNodeInfo
        Dim ValOK As Boolean
        Dim ci As MyCultureInfo
        Dim eNodeType As enumNodeType
        Dim rs As New ADODB.Recordset
        Dim stringID As Integer
        With stSource
            vInfo = SourceInfoArray.GetForIndex(Index)
            eNodeType = .ItemData(Index)
            stringID = vInfo.StringID
            If eNodeType = enumNodeType.ntSourceCodeStringEnabled OrElse eNodeType = enumNodeType.ntSourceCodeStringDisabled Then
                ' vInfo is fetched again after LineNumberCorrect2 because Index may now point at
                ' the relocated row.
                ValOK = LineNumberCorrect2(Index)
                vInfo = SourceInfoArray.GetForIndex(Index)
                If ValOK Then
                    If eNodeType = enumNodeType.ntSourceCodeStringDisabled Then
                        Dim Text As String = .CellText(Index, 2)
                        stringID = GetExistingStringIdForText(Text, vInfo.ContainsEscape)
                        If stringID = -1 Then
                            ' A read-only database cannot take a new ID, so the toggle stops here
                            ' before the tree or the source is changed.
                            If CurrentProject.PdbReadOnly Then
                                clsMessage.ShowMessage(MLString.ml_string(272, "Project database is Read-Only.") & vbNewLine & _
                                                    MLString.ml_string(273, "A new StringID cannot be created"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            stringID = CurrentProject.GetNewStringID(vInfo.ContainsEscape)
                            If Not CurrentProject.OriginalLanguage Is Nothing Then
                                rs.Open("SELECT *  FROM GeneralTexts WHERE StringID = " & stringID, CurrentProject.Pdb, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                                ' When GeneralTexts has no row for the ID, one is added; otherwise
                                ' the existing row is overwritten with the original language text.
                                If rs.EOF Then rs.AddNew()
                                rs.Fields("StringID").Value = stringID
                                rs.Fields("LanguageID").Value = CurrentProject.OriginalLanguageID
                                rs.Fields("LanguageText").Value = Text
                                rs.Update()
                                rs.Close()
                                rs = Nothing
                                .CellText(Index, CurrentProject.OriginalLanguage.SourceColumn) = Text
                            End If
                        End If

                        ' Column 1 shows the ID, or stays empty when the ID is -1.
                        .CellText(Index, 1) = IIf(stringID = -1, "", stringID)
                        vInfo.StringID = stringID
                        .ItemData(Index) = enumNodeType.ntSourceCodeStringEnabled
                        .CellPicture(Index, 0) = mPicChecked
                        For Each ci In CurrentProject.Languages
                            .CellBackColor(Index, ci.SourceColumn) = OLECvt.ToOleColor(System.Drawing.Color.White)
                        Next
                        ' rsTexts holds the string's GeneralTexts rows only while
                        ' UpdateLanguageColumnsForSource fills this row's language columns, and is
                        ' released right after.
                        rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringID = " & stringID)

                        UpdateLanguageColumnsForSource(stringID, Index)
                        rsTexts = Nothing

                    ElseIf eNodeType = enumNodeType.ntSourceCodeStringEnabled Then
                        .ItemData(Index) = enumNodeType.ntSourceCodeStringDisabled
                        .CellPicture(Index, 0) = mPicUnchecked
                        For Each ci In CurrentProject.Languages
                            .CellBackColor(Index, ci.SourceColumn) = OLECvt.ToOleColor(System.Drawing.Color.LightGray)
                        Next
                        stringID = -1
                    End If

                    Dim pit As EnvDTE.ProjectItem
                    pit = GetPit(vInfo.ComponentName)
                    Dim startEP As EnvDTE.EditPoint = pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint
                    startEP.MoveToLineAndOffset(vInfo.StartOfStatement, 1)
                    Dim Count As Integer = Parser2.Parse(startEP)
                    ' The statement is re-parsed from StartOfStatement so that IndexOnLine picks
                    ' this string among the statement's strings before the ID, or -1 when
                    ' disabling, is applied.
                    Parser2.Item(vInfo.IndexOnLine).QuickInsertMlString(stringID)
                    SetItemLevelForHiddenMode(Index, False)

                    ' CheckForUsingMultiLang runs only for the two project kinds listed, and only
                    ' when a string was enabled.
                    If CurrentProject.Project.Kind = "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}" OrElse CurrentProject.Project.Kind = "{20D4826A-C6FA-45db-90F4-C717570B9F32}" Then
                        If stringID <> -1 Then
                            CheckForUsingMultiLang(pit)
                        End If
                    End If

                    ' -1 is stored as NULL, so a disabled string has no StringID in
                    ' SourceScanResults.
                    If stringID = -1 Then
                        CurrentProject.Pdb.Execute("UPDATE SourceScanResults SET StringID = NULL WHERE SourceScanID = " & vInfo.SourceScanID)
                    Else
                        CurrentProject.Pdb.Execute("UPDATE SourceScanResults SET StringID = " & stringID & " WHERE SourceScanID = " & vInfo.SourceScanID)
                    End If
                End If
            End If
        End With
    End Sub
#End Region
#Region "Toolbar"

#End Region
#Region " Windows Form Designer generated code "
#End Region
End Class

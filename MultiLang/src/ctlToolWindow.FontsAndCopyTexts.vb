' Handles per-language font choice and copying of texts between the original and language columns
' of the grids stControls and stSource, plus bulk hide/show, select/unselect and removal of a
' translation. The menu handlers take the clicked row, column and language from MouseClickIndex,
' MouseClickColumn and MouseClickLang, which must be set before they run, and each shows any
' exception in frmError. Copying goes through frmCopy, and when it returns OK, DoCopyOperation
' reads CopyInfo to decide source, destination and scope. The kind of each row comes from its
' ItemData cast to enumNodeType. Per-row details come from ControlsInfoArray or SourceInfoArray at
' the same row index.
Option Strict Off
Option Explicit On

Imports ADODB
Imports EnvDTE


Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl
#Region "Nondesigner global vars (non default copies)"
    '--- Edit existing store for compare-to-resx menu --start-
    '--- Edit existing store for compare-to-resx menu --end-
#End Region
#Region "font handling methods"
    ''' <summary>
    ''' Lets the user pick a font for one language and applies it to that language's column in both
    ''' grids. The dialog starts from the current name and size, and the new Font is built from
    ''' strName and intSize only when the dialog returns OK. CInt rounds the size to a whole number,
    ''' so 8.25 pt becomes 8, and 9.5 becomes 10 because ties go to the even value.
    ''' </summary>
    Private Sub ChangeFont(ByVal mci As MyCultureInfo, ByVal SampleString As String)
        Dim i As Integer
        Dim objfrm As frmSelectFont
        Dim res As DialogResult
        Try
            Dim strName As String = mci.Font.Name
            Dim intSize As Integer = CInt(mci.Font.Size)
            objfrm = New frmSelectFont
            ' The language's display name labels the dialog and SampleString previews the font.
            ' The last argument is a caption fetched through MLString by number, with an English
            ' fallback.
            res = objfrm.SelectFont(mci.CultureInfo.DisplayName, strName, intSize, SampleString, MLString.ml_string(293, "For use in the Multi-Language Add-In's grid"))
            If res = DialogResult.OK Then
                mci.Font = New System.Drawing.Font(strName, intSize)
                With stControls
                    ' BulkUpdate stays True while every row's cell is changed and is reset after
                    ' the horizontal extent is recalculated, so the grid is not refreshed row by
                    ' row.
                    .BulkUpdate = True
                    For i = 0 To .ListCount - 1
                        ' Every row of the controls grid gets the language's OleFont in that
                        ' language's ControlsColumn.
                        .CellFont(i, CShort(mci.ControlsColumn)) = mci.OleFont
                    Next i
                    .RecalcHorizontalExtent()
                    .BulkUpdate = False
                End With
                With stSource
                    .BulkUpdate = True
                    For i = 0 To .ListCount - 1
                        ' The same update for the source grid, which uses the language's
                        ' SourceColumn, a separate value from its ControlsColumn.
                        .CellFont(i, CShort(mci.SourceColumn)) = mci.OleFont
                    Next i
                    .RecalcHorizontalExtent()
                    .BulkUpdate = False
                End With
            End If
        Finally
            ' The font dialog is disposed whether the user confirmed, cancelled or an exception
            ' escaped. Exceptions still reach the caller.
            If Not (objfrm Is Nothing) Then
                objfrm.Dispose()
                objfrm = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Handles the set-font menu items by using the clicked cell's text as the preview sample. The
    ''' text comes from stControls when the item key is SetFont_Controls and from stSource for any
    ''' other key. With no clicked row (MouseClickIndex = -1) the sample stays empty, but the dialog
    ''' still opens for MouseClickLang.
    ''' </summary>
    Private Sub ContextMenuSetFont(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim SampleString As String = ""
            Dim mnu As ImageMenuItem
            mnu = CType(sender, ImageMenuItem)
            If MouseClickIndex <> -1 Then
                If mnu.Key = "SetFont_Controls" Then
                    SampleString = stControls.CellText(MouseClickIndex, CShort(MouseClickColumn))
                Else
                    SampleString = stSource.CellText(MouseClickIndex, CShort(MouseClickColumn))
                End If
            End If
            ChangeFont(MouseClickLang, SampleString)
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Sets, for the single row Index of stControls, each project language's font in that
    ''' language's column. A row set up this way matches what ChangeFont gives the whole grid.
    ''' </summary>
    Private Sub InitFontsInControlsTree(ByVal Index As Integer)
        Dim mci As MyCultureInfo
        With stControls
            For Each mci In CurrentProject.Languages
                .CellFont(Index, CShort(mci.ControlsColumn)) = mci.OleFont
            Next mci
        End With
    End Sub
    ''' <summary>
    ''' Same as the controls version, but for one row of stSource, using each language's
    ''' SourceColumn.
    ''' </summary>
    Private Sub InitFontsInSourceTree(ByVal Index As Integer)
        Dim mci As MyCultureInfo
        With stSource
            For Each mci In CurrentProject.Languages
                .CellFont(Index, CShort(mci.SourceColumn)) = mci.OleFont
            Next mci
        End With
    End Sub
    ''' <summary>
    ''' Opens the copy dialog for the row selected on the active tab. In the controls grid, only
    ''' simple-property and string-array rows (enabled or disabled) supply the string ID, current
    ''' text and project item. In the code grid, only enabled source-string rows do. For any other
    ''' row, no selection or another tab, the dialog still opens with OldText, StringID and pit at
    ''' their defaults (Nothing, 0, Nothing).
    ''' </summary>
    Private Sub CopyButton()
        Dim SourceLang As MyCultureInfo
        Dim objfrm As frmCopy
        ' The tab control's SelectedIndex is cast straight to enumTabNumbers, so the tab order has
        ' to match the enum values.
        Dim tn As enumTabNumbers = CType(Me.Tabber.SelectedIndex, enumTabNumbers)
        Dim OldText As String
        Dim Index As Integer
        Dim nt As enumNodeType
        Dim pit As ProjectItem
        Dim StringID As Integer
        Dim cni As ControlsNodeInfo
        Dim ComponentName As String
        Dim FullPropertyName As String
        Dim sni As SourceNodeInfo
        Dim res As DialogResult
        Dim nodeType As enumNodeType
        Select Case tn
            Case enumTabNumbers.tnControls
                With stControls
                    Index = .ListIndex
                    If Index <> -1 Then
                        nodeType = CType(.ItemData(Index), enumNodeType)
                        Select Case nodeType
                            Case enumNodeType.ntSimpleProperty, enumNodeType.ntSimplePropertyDisabled, _
                                enumNodeType.ntStringArrayElement, enumNodeType.ntStringArrayElementDisabled
                                ' ControlsInfoArray is indexed by grid row, so the selected row's
                                ' Index reads that node's component, string ID and current-value
                                ' cell.
                                cni = ControlsInfoArray.GetForIndex(Index)
                                ComponentName = cni.ComponentName
                                StringID = cni.StringID
                                OldText = .CellText(Index, CShort(enumOtherColumns.ocControlsCurrentValue))
                                ' GetPit turns the component name into the project item that is
                                ' handed to the copy dialog.
                                pit = GetPit(ComponentName)
                        End Select
                    End If
                End With
            Case enumTabNumbers.tnCode
                With stSource
                    Index = .ListIndex
                    If Index <> -1 Then
                        nodeType = CType(.ItemData(Index), enumNodeType)
                        Select Case nodeType
                            Case enumNodeType.ntSourceCodeStringEnabled
                                sni = SourceInfoArray.GetForIndex(Index)
                                ComponentName = sni.ComponentName
                                StringID = sni.StringID
                                OldText = .CellText(Index, CShort(enumOtherColumns.ocSourceCurrentValue))
                                pit = GetPit(ComponentName)
                        End Select
                    End If
                End With
        End Select
        Try
            objfrm = New frmCopy
            ' No source language is passed here, while the menu-driven copy passes MouseClickLang.
            ' On OK the copy itself is done by DoCopyOperation from CopyInfo.
            res = objfrm.ShowCopyDialog(Nothing, OldText, tn, Index, StringID, pit)
            If res = DialogResult.OK Then
                DoCopyOperation()
            End If
        Finally
            If Not (objfrm Is Nothing) Then
                objfrm.Dispose()
                objfrm = Nothing
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Hides or shows, across the whole controls grid, every property row whose last name part
    ''' matches the clicked row's. ToggleHiddenProperty flips the state, so it is called only where
    ''' IsHidden differs from HideIt, which makes it act as a set. With HideIt = True, a row already
    ''' hidden is skipped and a visible one is toggled once.
    ''' </summary>
    Private Sub ShowOrHideAll(ByVal HideIt As Boolean)
        Dim Index As Integer
        Dim ComponentName As String
        Dim nodeType As enumNodeType
        Dim cni As ControlsNodeInfo
        Dim rs As ADODB.Recordset
        Dim ShortPropName As String
        With stControls
            ' The clicked row's column-0 text is reduced by LastPartOfName, so rows whose names
            ' differ only before their last part compare equal.
            ShortPropName = .CellText(Me.MouseClickIndex, 0)
            ShortPropName = LastPartOfName(ShortPropName)
            For Index = 0 To .ListCount - 1
                nodeType = CType(.ItemData(Index), enumNodeType)
                Select Case nodeType
                    ' Only simple-property and string-array rows, enabled or disabled, are
                    ' candidates. All other node kinds are passed over.
                    Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement, _
                        enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                        ComponentName = .CellText(Index, 0)
                        ComponentName = LastPartOfName(ComponentName)
                        If ComponentName = ShortPropName Then
                            cni = ControlsInfoArray.GetForIndex(Index)
                            If cni.IsHidden <> HideIt Then
                                ToggleHiddenProperty(Index)
                            End If
                        End If
                    Case Else
                        ' nothing here
                End Select
            Next Index
        End With
    End Sub
    ''' <summary>
    ''' Hides every row of the two disabled kinds that is not already hidden, across the whole
    ''' controls grid. Enabled rows and hidden rows are left untouched, and the clicked row plays no
    ''' part.
    ''' </summary>
    Private Sub HideAllNonSelected()
        Dim Index As Integer
        Dim nodeType As enumNodeType
        Dim cni As ControlsNodeInfo
        Dim rs As ADODB.Recordset
        With Me.stControls
            For Index = 0 To .ListCount - 1
                nodeType = CType(.ItemData(Index), enumNodeType)
                Select Case nodeType
                    Case enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                        cni = ControlsInfoArray.GetForIndex(Index)
                        If Not cni.IsHidden Then
                            ToggleHiddenProperty(Index)
                        End If
                    Case Else
                        ' nothing here
                End Select
            Next Index
        End With
    End Sub
    ''' <summary>
    ''' Dispatches the hide/show menu items by key; an unknown key does nothing. The two
    ''' "everywhere" items read the clicked row inside ShowOrHideAll, so MouseClickIndex must point
    ''' at a row for them.
    ''' </summary>
    Private Sub ContextMenuShowOrHideAll(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mnu As ImageMenuItem
        Try
            mnu = CType(sender, ImageMenuItem)
            Select Case mnu.Key
                Case "ShowEverywhere"
                    ShowOrHideAll(False)
                Case "HideEverywhere"
                    ShowOrHideAll(True)
                Case "HideNonSelected"
                    HideAllNonSelected()
            End Select
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    ''' <summary>
    ''' Turns translation on or off, through ToggleTranslateProperty, for each row whose last name
    ''' part matches the clicked row's. SelectEverywhere touches only rows of the disabled kinds and
    ''' UnselectEverywhere only rows of the enabled kinds. One toggle therefore brings each matching
    ''' row to the wanted state, and rows already there are skipped.
    ''' </summary>
    Private Sub ContextMenuSelectOrUnselectAll(ByVal sender As Object _
                                             , ByVal e As System.EventArgs)
        Dim mnu As ImageMenuItem
        Dim lngThisIndex As Integer
        Dim ComponentName As String
        Dim rs As ADODB.Recordset
        Dim cni As ControlsNodeInfo
        Dim ShortPropName As String
        Dim selectThem As Boolean
        Dim nodetype As enumNodeType
        Try
            mnu = CType(sender, ImageMenuItem)
            Select Case mnu.Key
                Case "SelectEverywhere"
                    selectThem = True
                Case "UnselectEverywhere"
                    selectThem = False
            End Select
            With stControls
                ' The clicked row's reduced column-0 name is the match key for both loops. An
                ' unknown menu key runs neither loop.
                ShortPropName = .CellText(Me.MouseClickIndex, 0)
                ShortPropName = LastPartOfName(ShortPropName)
                Select Case mnu.Key
                    Case "SelectEverywhere"
                        For lngThisIndex = 0 To .ListCount - 1
                            nodetype = CType(.ItemData(lngThisIndex), enumNodeType)
                            Select Case nodetype
                                Case enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                                    ComponentName = .CellText(lngThisIndex, 0)
                                    ComponentName = LastPartOfName(ComponentName)
                                    If ComponentName = ShortPropName Then
                                        ToggleTranslateProperty(lngThisIndex)
                                    End If
                                Case Else
                                    ' nothing here
                            End Select
                        Next lngThisIndex
                    Case "UnselectEverywhere"
                        For lngThisIndex = 0 To .ListCount - 1
                            nodetype = CType(.ItemData(lngThisIndex), enumNodeType)
                            Select Case nodetype
                                Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement
                                    ComponentName = .CellText(lngThisIndex, 0)
                                    ComponentName = LastPartOfName(ComponentName)
                                    If ComponentName = ShortPropName Then
                                        ToggleTranslateProperty(lngThisIndex)
                                    End If
                                Case Else
                                    ' nothing here
                            End Select
                        Next lngThisIndex
                End Select
            End With
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the copy dialog prefilled from the clicked row on the active tab and from the clicked
    ''' language. Without a clicked row (MouseClickIndex = -1) it passes an empty text, StringID -1
    ''' and no project item. The dialog then opens with nothing to prefill.
    ''' </summary>
    Private Sub ContextMenuCopyTexts(ByVal sender As Object _
                                   , ByVal e As System.EventArgs)
        Dim tn As enumTabNumbers
        Dim OldText As String
        Dim pit As ProjectItem
        Dim objfrm As frmCopy
        Dim Index As Integer
        Dim StringID As Integer
        Dim cni As ControlsNodeInfo
        Dim ComponentName As String
        Dim sni As SourceNodeInfo
        Dim res As DialogResult
        Try
            tn = CType(Me.Tabber.SelectedIndex, enumTabNumbers)
            OldText = ""
            pit = Nothing
            StringID = -1
            If Me.MouseClickIndex <> -1 Then
                Select Case tn
                    Case enumTabNumbers.tnControls
                        With stControls
                            ' The clicked row number indexes ControlsInfoArray directly, the same
                            ' row numbering the grid uses.
                            cni = ControlsInfoArray.GetForIndex(Me.MouseClickIndex)
                            ComponentName = cni.ComponentName
                            StringID = cni.StringID
                            OldText = .CellText(Me.MouseClickIndex, CShort(enumOtherColumns.ocControlsCurrentValue))
                            pit = GetPit(ComponentName)
                        End With
                    Case enumTabNumbers.tnCode
                        With stSource
                            sni = SourceInfoArray.GetForIndex(Me.MouseClickIndex)
                            ComponentName = sni.ComponentName
                            StringID = sni.StringID
                            OldText = .CellText(Me.MouseClickIndex, CShort(enumOtherColumns.ocSourceCurrentValue))
                            pit = GetPit(ComponentName)
                        End With
                End Select
            End If
            ' The inner Try only makes sure the dialog is disposed. Errors from the dialog or from
            ' DoCopyOperation reach the outer Catch and are shown in frmError.
            Try
                objfrm = New frmCopy
                res = objfrm.ShowCopyDialog(Me.MouseClickLang, OldText, tn, Me.MouseClickIndex, StringID, pit)
                If res = DialogResult.OK Then
                    DoCopyOperation()
                End If
            Finally
                If Not (objfrm Is Nothing) Then
                    objfrm.Dispose()
                    objfrm = Nothing
                End If
            End Try
        Catch ex As System.Exception
            Dim objErrFrm As New frmError
            objErrFrm.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Carries out the copy described by CopyInfo and is called only after the copy dialog returns
    ''' OK. With scope csSingleText it reads one text from the current row, either its current value
    ''' or the SourceLang column. It writes that text to the original string, the DestLang column or
    ''' all language columns. Any other scope walks the controls grid, the source grid or both, as
    ''' Scope2 selects, covering one component's dependent rows for csComponent and every row
    ''' otherwise.
    ''' </summary>
    Private Sub DoCopyOperation()
        ' Compare-to-ResX mode is cleared before any text is read or written, in both scopes.
        ClearCompareToResXMode()
        Dim Text As String
        Dim Index As Integer
        Dim FirstEntry As Integer
        Dim LastEntry As Integer
        Dim nodetype As enumNodeType
        Dim i As Integer
        Dim SubIndex As Integer
        Dim res As DialogResult
        ' In single-text scope the row is CopyInfo.CurrentIndex and the grid follows
        ' CopyInfo.CurrentTab, not the grid's current selection.
        If CopyInfo.Scope1 = enumCopyScope.csSingleText Then
            '--- Code added here to handle the single text copy scope case --START-
            '    first get the text depending on the source select settings
            Select Case CopyInfo.SourceSelect
                Case enumCopySelect.ctCurrentText
                    Select Case CopyInfo.CurrentTab
                        Case enumTabNumbers.tnControls
                            Text = Me.stControls.CellText(CopyInfo.CurrentIndex, CShort(enumOtherColumns.ocControlsCurrentValue))
                        Case enumTabNumbers.tnCode
                            Text = Me.stSource.CellText(CopyInfo.CurrentIndex, CShort(enumOtherColumns.ocSourceCurrentValue))
                        Case Else
                    End Select
                    '    or get the text from the specified source language
                Case enumCopySelect.ctSelectedLang
                    Select Case CopyInfo.CurrentTab
                        Case enumTabNumbers.tnControls
                            Text = Me.stControls.CellText(CopyInfo.CurrentIndex, CShort(CopyInfo.SourceLang.ControlsColumn))
                        Case enumTabNumbers.tnCode
                            Text = Me.stSource.CellText(CopyInfo.CurrentIndex, CShort(CopyInfo.SourceLang.SourceColumn))
                        Case Else
                    End Select
                Case enumCopySelect.ctAllLanguages
                    ' Copying from all languages at once, or from resources, raises error 513,
                    ' which leaves this method and reaches its caller.
                    Err.Raise(513, , MLString.ml_string(294, "Cannot copy FROM All Languages"))
                Case enumCopySelect.ctResources
                    Err.Raise(513, , "Oops! Copy from resources not yet implemented")
            End Select
            '   then Determine destination and set the text there

            Select Case CopyInfo.DestSelect
                ' In single-text scope the update routines get False and their results are not
                ' checked, unlike in the bulk loops below.
                Case enumCopySelect.ctCurrentText
                    If CopyInfo.CurrentTab = enumTabNumbers.tnControls Then
                        UpdateOriginalStringControls(CopyInfo.CurrentIndex, Text)
                    Else
                        UpdateOriginalStringSource(CopyInfo.CurrentIndex, Text)
                    End If

                Case enumCopySelect.ctSelectedLang
                    If CopyInfo.CurrentTab = enumTabNumbers.tnControls Then
                        UpdateLanguageStringControls(CopyInfo.CurrentIndex, CopyInfo.DestLang.ControlsColumn, Text, False)
                    Else
                        UpdateLanguageStringSource(CopyInfo.CurrentIndex, CopyInfo.DestLang.SourceColumn, Text, False)
                    End If
                Case enumCopySelect.ctAllLanguages
                    If CopyInfo.CurrentTab = enumTabNumbers.tnControls Then
                        UpdateAllLanguageStringsControls(CopyInfo.CurrentIndex, Text, False)
                    Else
                        UpdateAllLanguageStringsSource(CopyInfo.CurrentIndex, Text, False)
                    End If
                Case Else
            End Select
            '--- Code added here to handle the single text copy scope case --END-
        Else
            '--- Code added here to handle the currently selected component (or all the strings in the project) case --START-
            Try
                ' The UI is disabled and a progress bar shown for the bulk run. The Finally below
                ' hides the bar and re-enables the UI even when error 513 or another exception
                ' ends the copy.
                EnableUserInterface(False)
                ShowProgressBar()
                ' res starts at OK, so that when Scope2 skips the controls pass, the source pass
                ' still runs.
                res = DialogResult.OK
                ' MultiUseInfo.ApplyToAll is reset at the start of every bulk run, so the first
                ' row always starts from False.
                MultiUseInfo.ApplyToAll = False
                If CopyInfo.Scope2 = enumSearchMode.smControls OrElse CopyInfo.Scope2 = enumSearchMode.smBoth Then
                    With stControls
                        If CopyInfo.Scope1 = enumCopyScope.csComponent Then
                            ' IndexForComponentInControlsTree returns the component's row in i, or
                            ' -1 if there is none. The range then becomes 0 to -1, so the loop
                            ' body never runs and the progress bar gets 0 steps.
                            IndexForComponentInControlsTree(CopyInfo.ComponentName, i)
                            If i = -1 Then
                                FirstEntry = 0
                                LastEntry = -1
                            Else
                                ' For a found component the copy spans its first to last dependent
                                ' row. For example, dependents at rows 5 to 12 give 12 - 5 + 1 = 8
                                ' progress steps.
                                FirstEntry = stControls.FirstDependent(i)
                                LastEntry = stControls.LastDependent(i)
                            End If
                        Else
                            ' all the strings in the project
                            FirstEntry = 0
                            LastEntry = stControls.ListCount - 1
                        End If
                        InitProgressBar(LastEntry - FirstEntry + 1, MLString.ml_string(295, "Copying strings in controls"))
                        ' IncrementProgressBar runs for every row in range, copied or not, so the
                        ' bar reaches the count given to InitProgressBar unless a Cancel ends the
                        ' loop early.
                        For Index = FirstEntry To LastEntry
                            nodetype = CType(.ItemData(Index), enumNodeType)
                            ' Only enabled simple-property and string-array rows are copied.
                            ' Disabled rows and other node kinds only advance the bar.
                            If nodetype = enumNodeType.ntSimpleProperty OrElse nodetype = enumNodeType.ntStringArrayElement Then
                                '    first get the text depending on the source select settings
                                Select Case CopyInfo.SourceSelect
                                    Case enumCopySelect.ctCurrentText
                                        Text = Me.stControls.CellText(Index, CShort(enumOtherColumns.ocControlsCurrentValue))
                                    Case enumCopySelect.ctSelectedLang
                                        Text = Me.stControls.CellText(Index, CShort(CopyInfo.SourceLang.ControlsColumn))
                                    Case enumCopySelect.ctAllLanguages
                                        Err.Raise(513, , MLString.ml_string(294, "Cannot copy FROM All Languages"))
                                    Case enumCopySelect.ctResources
                                        Err.Raise(513, , "Oops! Copy from resources not yet implemented")
                                End Select
                                '   then Determine destination and set the text there
                                Select Case CopyInfo.DestSelect
                                    Case enumCopySelect.ctCurrentText
                                        UpdateOriginalStringControls(Index, Text)
                                    Case enumCopySelect.ctSelectedLang
                                        ' The bulk path passes True to the language update
                                        ' routines and keeps their DialogResult. Writing to the
                                        ' original string returns nothing here, so for that
                                        ' destination res keeps its earlier value.
                                        res = UpdateLanguageStringControls(Index, CopyInfo.DestLang.ControlsColumn, Text, True)
                                    Case enumCopySelect.ctAllLanguages
                                        res = UpdateAllLanguageStringsControls(Index, Text, True)
                                    Case enumCopySelect.ctResources
                                        Err.Raise(513, , MLString.ml_string(353, "Cannot copy TO Resources with this function"))
                                    Case Else
                                End Select
                                ' A Cancel from an update stops the controls loop. Through the
                                ' check after this block, it also skips the whole source-code
                                ' pass.
                                If res = DialogResult.Cancel Then
                                    Exit For
                                End If
                            End If
                            IncrementProgressBar()

                        Next Index
                    End With
                End If
                If res <> DialogResult.Cancel Then
                    If CopyInfo.Scope2 = enumSearchMode.smSourceCode OrElse CopyInfo.Scope2 = enumSearchMode.smBoth Then
                        With stSource
                            If CopyInfo.Scope1 = enumCopyScope.csComponent Then
                                ' The source-tree lookup also returns a sub-index that this copy
                                ' does not use. A missing component again gives the empty range 0
                                ' to -1.
                                IndexForComponentInSourceCodeTree(CopyInfo.ComponentName, i, SubIndex)
                                If i = -1 Then
                                    FirstEntry = 0
                                    LastEntry = -1
                                Else
                                    FirstEntry = stSource.FirstDependent(i)
                                    LastEntry = stSource.LastDependent(i)
                                End If
                            Else
                                ' all the strings in the project
                                FirstEntry = 0
                                LastEntry = stSource.ListCount - 1
                            End If
                            InitProgressBar(LastEntry - FirstEntry + 1, MLString.ml_string(354, "Copying strings in source code"))
                            For Index = FirstEntry To LastEntry
                                nodetype = CType(.ItemData(Index), enumNodeType)
                                ' Only enabled source-code string rows are copied; every other row
                                ' just advances the bar.
                                If nodetype = enumNodeType.ntSourceCodeStringEnabled Then
                                    '    get the text depending on the source select settings
                                    Select Case CopyInfo.SourceSelect
                                        Case enumCopySelect.ctCurrentText
                                            Text = Me.stSource.CellText(Index, CShort(enumOtherColumns.ocSourceCurrentValue))
                                        Case enumCopySelect.ctSelectedLang
                                            Text = Me.stSource.CellText(Index, CShort(CopyInfo.SourceLang.SourceColumn))
                                        Case enumCopySelect.ctAllLanguages
                                            Err.Raise(513, , MLString.ml_string(294, "Cannot copy FROM All Languages"))
                                        Case enumCopySelect.ctResources
                                            Err.Raise(513, , "Oops! Copy from resources not yet implemented")
                                    End Select
                                    '   then Determine destination and set the text there
                                    Select Case CopyInfo.DestSelect
                                        Case enumCopySelect.ctCurrentText
                                            UpdateOriginalStringSource(Index, Text)
                                        Case enumCopySelect.ctSelectedLang
                                            res = UpdateLanguageStringSource(Index, CopyInfo.DestLang.SourceColumn, Text, True)
                                        Case enumCopySelect.ctAllLanguages
                                            res = UpdateAllLanguageStringsSource(Index, Text, True)
                                        Case enumCopySelect.ctResources
                                            Err.Raise(513, , MLString.ml_string(353, "Cannot copy TO Resources with this function"))
                                        Case Else
                                    End Select
                                    ' Cancel stops the source loop, after which the Finally hides
                                    ' the bar and re-enables the UI.
                                    If res = DialogResult.Cancel Then
                                        Exit For
                                    End If
                                End If
                                IncrementProgressBar()
                            Next Index
                        End With
                    End If
                End If
            Finally
                HideProgressBar()
                EnableUserInterface(True)
            End Try
            '--- Code added here to handle the currently selected component (or all the strings in the project) case --END-
        End If
    End Sub
    Private Sub ContextMenuCopyFromCurrentSource(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Copies the clicked row's current source value into the clicked language column of
            ' stSource, passing False as in the single-text copy.
            Dim Text As String = Me.stSource.CellText(Me.MouseClickIndex, CShort(enumOtherColumns.ocSourceCurrentValue))
            UpdateLanguageStringSource(Me.MouseClickIndex, Me.MouseClickColumn, Text, False)
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    Private Sub ContextMenuCopyFromCurrentControls(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Copies the clicked row's current control value into the clicked language column of
            ' stControls, passing False as in the single-text copy.
            Dim Text As String = Me.stControls.CellText(Me.MouseClickIndex, CShort(enumOtherColumns.ocControlsCurrentValue))
            UpdateLanguageStringControls(Me.MouseClickIndex, Me.MouseClickColumn, Text, False)
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    '--- Edit existing store for compare-to-resx menu --start-
    Private Sub ContextMenuCopyFromResXControls(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Acts only in compare-to-ResX mode. The text comes from the clicked cell's item-data
        ' string rather than its displayed text, and is written into that same language column.
        Try
            If CompareToResXMode Then
                Dim Text As String = Me.stControls.CellItemDataString(Me.MouseClickIndex, CShort(Me.MouseClickColumn))
                UpdateLanguageStringControls(Me.MouseClickIndex, Me.MouseClickColumn, Text, False)
            End If
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try

    End Sub
    '--- Edit existing store for compare-to-resx menu --end-
    Private Sub ContextMenuCopyToCurrentSource(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Copies the clicked language cell's text back into the original string of that source
            ' row, the reverse of ContextMenuCopyFromCurrentSource.
            Dim Text As String = Me.stSource.CellText(Me.MouseClickIndex, CShort(Me.MouseClickColumn))
            UpdateOriginalStringSource(Me.MouseClickIndex, Text)
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    Private Sub ContextMenuCopyToCurrentControls(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Copies the clicked language cell's text back into the original string of that
            ' controls row, the reverse of ContextMenuCopyFromCurrentControls.
            Dim Text As String = Me.stControls.CellText(Me.MouseClickIndex, CShort(Me.MouseClickColumn))
            UpdateOriginalStringControls(Me.MouseClickIndex, Text)
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the project picker. On OK it selects in cboProjects the item that Equals the chosen
    ''' project; if none matches, the combo's selection is left as it was. Setting SelectedItem
    ''' raises the combo box's usual selection-change events.
    ''' </summary>
    Private Sub ShowSelectProjectDialog()
        Dim objfrm As frmSelectProject
        Dim res As DialogResult
        Dim SelectedProject As clsProject
        Try
            objfrm = New frmSelectProject
            res = objfrm.ShowSelectProjectDialog()
            If res = DialogResult.OK Then
                SelectedProject = CType(objfrm.SelectedProject, clsProject)
                Dim Project As clsProject
                For Each Project In Me.cboProjects.Items
                    If Project.Equals(SelectedProject) Then
                        Me.cboProjects.SelectedItem = Project
                        Exit For
                    End If
                Next
            End If
        Finally
            objfrm.Dispose()
            objfrm = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides column 2 of stControls according to AddInSettings.ShowIdsInControlsTab, and
    ''' points the help provider at the configured help file.
    ''' </summary>
    Private Sub InitAccordingToSetupOptions()
        With Me.stControls
            If AddInSettings.ShowIdsInControlsTab Then
                ' And Not clears only the hidden bit of the column style and Or sets only that
                ' bit, so other style flags are kept. A shown column gets a 20 minimum and 30
                ' width; a hidden one gets 0 for both, so it takes no space.
                .ColumnStyle(2) = .ColumnStyle(2) And Not SftTree.SftTreeColumnStyleConstants.SftTreeColStyleHidden
                .ColumnMinWidth(2) = 20
                .ColumnWidth(2) = 30
            Else
                .ColumnStyle(2) = .ColumnStyle(2) Or SftTree.SftTreeColumnStyleConstants.SftTreeColStyleHidden
                .ColumnMinWidth(2) = 0
                .ColumnWidth(2) = 0
            End If
        End With
        Me.HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
    End Sub
    ''' <summary>
    ''' Removes the clicked language's translation of the clicked control property. Nothing changes
    ''' when CheckLicenseOnEdit fails or the row's string ID is -1. CheckForMultipleUse decides how
    ''' a shared string is treated: Cancel stops, No first gives this property its own cloned string
    ''' ID, and Yes or Retry later pass the change to the other occurrences.
    ''' </summary>
    Private Sub ContextMenuRemoveTransControls(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dlgres As DialogResult
        Dim cni As ControlsNodeInfo
        Dim StringID As Integer
        Dim ComponentName As String
        Dim FullPropertyName As String
        Dim ResourceName As String
        Dim OldText As String
        Dim PropertyKind As Integer
        Try
            With Me.stControls
                If Not CheckLicenseOnEdit() Then
                    dlgres = DialogResult.Cancel
                Else
                    cni = ControlsInfoArray.GetForIndex(Me.MouseClickIndex)
                    FullPropertyName = cni.FullPropName
                    ComponentName = cni.ComponentName
                    StringID = cni.StringID
                    ResourceName = cni.ResourceName
                    If StringID <> -1 Then
                        dlgres = CheckForMultipleUse(StringID, True, Me.MouseClickIndex, "", False, True)
                        If dlgres <> DialogResult.Cancel Then
                            If dlgres = DialogResult.No Then
                                ' Cloning comes before the text is dropped, so the drop hits only
                                ' the new ID and properties still sharing the old ID keep their
                                ' text. The new ID is stored for the property, in the row's info
                                ' and in the ID column.
                                StringID = CurrentProject.CloneStringId(StringID)
                                CurrentProject.StoreStringIdForProperty(ComponentName, _
                                                                        FullPropertyName, _
                                                                        ResourceName, _
                                                                        StringID)
                                ' clone control info store if this is being done for a control that has multiple occurrences
                                cni.StringID = StringID
                                Me.stControls.CellText(Me.MouseClickIndex, CShort(enumOtherColumns.ocControlsId)) = StringID
                            End If
                            ' eliminate the text for this component in this language in the database if the control is a GeneralText control
                            ' if its a resource file control then set the resource string to empty
                            If CurrentProject.SmartDeviceProject Then
                                ' DropText removes the text for this string ID and the clicked
                                ' language's LCID. Its last argument is True only for smart-device
                                ' projects.
                                CurrentProject.DropText(StringID, Me.MouseClickLang.CultureInfo.LCID, True)
                            Else
                                CurrentProject.DropText(StringID, Me.MouseClickLang.CultureInfo.LCID, False)
                            End If
                            ' rsTexts must hold the GeneralTexts rows for this StringID while
                            ' UpdateLanguageColumnsForCtrl refreshes the row's language columns,
                            ' and it is closed and cleared right after. StringID is an Integer, so
                            ' the concatenated query contains only digits there.
                            Me.rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringID = " & StringID)
                            UpdateLanguageColumnsForCtrl(StringID, Me.MouseClickIndex, True)
                            Me.rsTexts.Close()
                            Me.rsTexts = Nothing
                            ' Update all columns for any other occurrences of this control
                            ' If its to be applied to all occurrences that is handled in the language string update
                            ' routine since the language strings must be handled for all occurrences. Here we simply clear
                            ' the string id of the other occurrences of the same control, but only if they already have been
                            ' assigned the same string id as one that has already been cloned
                            OldText = .CellText(Me.MouseClickIndex, CShort(Me.MouseClickColumn))
                            ' OldText and PropertyKind are read after the refresh, so they reflect
                            ' the clicked cell once the text was dropped.
                            PropertyKind = .CellItemData(Me.MouseClickIndex, CShort(Me.MouseClickColumn))
                            ' Only a Yes or Retry answer from CheckForMultipleUse applies the
                            ' change to the other occurrences of this string.
                            If dlgres = DialogResult.Yes OrElse dlgres = DialogResult.Retry Then
                                UpdateMultipleOccurrences(StringID, True, Me.MouseClickIndex, Me.MouseClickLang, OldText, True, PropertyKind)
                            End If
                            '   if its #2 then set the text in the designer property now
                            If Not CurrentProject.SmartDeviceProject Then
                                ' Outside smart-device projects, the refreshed cell text is also
                                ' written to the designer property for this culture.
                                StoreSingleStringToDesigner(Me.MouseClickIndex, Me.MouseClickLang.CultureInfo, OldText)
                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As System.Exception
            Dim objfrm As New frmError
            objfrm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

End Class

' Event handlers and helpers for the add-in's tool window grids. stSource lists source-code
' strings and stControls lists designer properties. These handlers reassign, clone or drop
' StringIDs and keep three things in step: the grid cells, the node-info arrays, and the project
' database tables GeneralTexts, GeneralIds and SourceScanResults. Some of them also rewrite the
' multilanguage marker in the source statement through the EnvDTE code model. StoreReinitInfo
' snapshots both grids into arrays, and ReinitTables later rebuilds the grids from that snapshot,
' so the two must be called in that order. The module-level recordset rsTexts is filled just
' before each UpdateLanguageColumns call and cleared right after it.
Option Strict Off
Option Explicit On

Imports EnvDTE
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports ADODB
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Reflection
Imports System.Globalization

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

#Region "Control variables"

#End Region

    ''' <summary>
    ''' Removes the translation in the clicked language column for the source string under the
    ''' mouse. Because the StringID may be shared with other statements, the user is asked first how
    ''' far the removal should reach.
    ''' </summary>
    Private Sub ContextMenuRemoveTransSource(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            With stSource
                ' The license check runs before any dialog or database change, so an unlicensed
                ' edit leaves everything untouched.
                If Not CheckLicenseOnEdit() Then Exit Sub

                'check all multiple usages of the StringID and query how to proceed
                '******************************************************************
                Dim R As System.Windows.Forms.DialogResult
                ' MouseClickIndex and MouseClickLang are the row and language captured when the
                ' context menu opened; every later step relies on them.
                Dim StringID As Integer = SourceInfoArray.GetForIndex(MouseClickIndex).StringID

                ' The result decides the scope: Cancel aborts, No detaches this occurrence onto a
                ' cloned ID, and Yes or Retry later propagate the change to all other occurrences.
                R = CheckForMultipleUse(StringID, False, MouseClickIndex, "", False, True)
                ' R is a DialogResult compared with MsgBoxResult values, which works because the
                ' matching members share numeric values and Option Strict is off.
                If R = MsgBoxResult.Cancel Then
                    Exit Sub
                ElseIf R = MsgBoxResult.No Then
                    'replace the current occurrence with a new occurrence
                    StringID = CurrentProject.CloneStringId(StringID)
                    ' The grid cell and the node info both get the cloned ID, so later lookups by
                    ' row see the same ID as the rewritten source.
                    .set_CellText(MouseClickIndex, eColumnsSource.colStringID, StringID)
                    SourceInfoArray.GetForIndex(MouseClickIndex).StringID = StringID

                    'Set the PIT to the start of the statement
                    Dim JJ As SourceNodeInfo = SourceInfoArray.GetForIndex(MouseClickIndex)
                    ' An edit point is created at the start of the file's first code element and
                    ' then moved to the statement's line, column 1, so the parser starts exactly
                    ' at the statement.
                    Dim PIT As ProjectItem = modVSNetUtil.GetPit(JJ.ComponentName)
                    Dim Point As EditPoint = PIT.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()
                    ' Parse collects the strings of this statement, and IndexOnLine selects which
                    ' of them receives the marker for the cloned ID.
                    Point.MoveToLineAndOffset(JJ.StartOfStatement, 1)

                    'Parse all strings contained in the statement
                    Dim j As Integer = Parser2.Parse(Point)

                    'And quick insert the recently inserted multibyte string
                    Parser2.Item(JJ.IndexOnLine).QuickInsertMlString(StringID)

                End If

                'Delete the text from the language table
                CurrentProject.DropText(StringID, MouseClickLang.CultureInfo.LCID, True)

                'Read the modified record in the general texts table
                rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringID = " & CStr(StringID))
                ' UpdateLanguageColumnsForSource redraws the row's language cells from rsTexts, so
                ' the query above must run first.
                UpdateLanguageColumnsForSource(StringID, MouseClickIndex)
                ' Releasing the recordset right away keeps a stale row set from reaching a later
                ' update.
                rsTexts = Nothing

                'Update multiple occurrences if requested
                '****************************************
                Dim Line As String = .get_CellText(MouseClickIndex, MouseClickColumn)
                Dim ItemData As Integer = .get_CellItemData(MouseClickIndex, MouseClickColumn)
                ' UpdateMultipleOccurrences runs only when the dialog returned Yes or Retry.
                If R = MsgBoxResult.Yes OrElse R = MsgBoxResult.Retry Then UpdateMultipleOccurrences(StringID, False, MouseClickIndex, MouseClickLang, Line, True, ItemData)
            End With
        Catch ex As Exception
            Dim fError As New frmError
            fError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user link a property row on the controls tab to a different existing StringID.
    ''' </summary>
    Private Sub ContextMenuSelectStringIDControls(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim R As System.Windows.Forms.DialogResult = MsgBoxResult.Cancel
            Dim NewStringID As Integer

            With stControls
                Dim cni As ControlsNodeInfo = ControlsInfoArray.GetForIndex(MouseClickIndex)
                Dim FullPropName As String = cni.FullPropName
                Dim CompName As String = cni.ComponentName
                Dim StringID As Integer = cni.StringID
                Dim NodeType As enumNodeType = .get_ItemData(MouseClickIndex)

                ' Only simple properties and string array elements carry a StringID; other node
                ' types, such as components, are ignored.
                If NodeType = enumNodeType.ntStringArrayElement Or NodeType = enumNodeType.ntSimpleProperty Then
                    'simple property or string array element
                    Dim fSelect As frmSelectDifferentString
                    Try
                        fSelect = New frmSelectDifferentString
                        ' The first argument True marks the request as coming from the controls
                        ' tab, and NewStringID is returned through the call.
                        R = fSelect.SelectDifferentString(True, CompName, FullPropName, StringID, CurrentProject.OriginalLanguageID, NewStringID)
                    Finally
                        ' The dialog is disposed whatever the outcome, even if
                        ' SelectDifferentString throws.
                        fSelect.Dispose()
                        fSelect = Nothing
                    End Try

                    If R = MsgBoxResult.OK Then
                        ' A returned ID of -1 means nothing was picked, and choosing the current
                        ' ID again causes no swap.
                        If NewStringID <> -1 AndAlso NewStringID <> StringID Then SwapStringIdForProperty(MouseClickIndex, NewStringID)
                    End If
                End If
            End With
        Catch ex As Exception
            Dim fError As New frmError
            fError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Source-tab counterpart of the property handler: reassigns the StringID used by one
    ''' translated string in code.
    ''' </summary>
    Private Sub ContextMenuSelectStringIDSource(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim R As System.Windows.Forms.DialogResult = MsgBoxResult.Cancel
            Dim NewStringID As Integer

            With stSource
                Dim sni As SourceNodeInfo = SourceInfoArray.GetForIndex(MouseClickIndex)
                ' The statement text from the source column is passed to the dialog as context, in
                ' place of a property name.
                Dim Line As String = .get_CellText(MouseClickIndex, eColumnsSource.colSource)
                Dim CompName As String = sni.ComponentName
                Dim StringID As Integer = sni.StringID
                Dim NodeType As enumNodeType = .get_ItemData(MouseClickIndex)

                ' Only enabled source strings can be reassigned; disabled (untranslated) lines
                ' have no marker to rewrite.
                If NodeType = enumNodeType.ntSourceCodeStringEnabled Then
                    Dim fSelect As frmSelectDifferentString
                    Try
                        fSelect = New frmSelectDifferentString
                        R = fSelect.SelectDifferentString(False, CompName, Line, StringID, CurrentProject.OriginalLanguageID, NewStringID)
                    Finally
                        fSelect.Dispose()
                        fSelect = Nothing
                    End Try

                    If R = MsgBoxResult.OK Then
                        ' Here only an identical ID is filtered out before the source is changed.
                        If NewStringID <> StringID Then SwapStringIdInSourceCode(MouseClickIndex, NewStringID)
                    End If
                End If
            End With
        Catch ex As Exception
            Dim fError As New frmError
            fError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' UsageCount comes back from GetUsageCount, and Count is passed along with it and read
    ''' afterwards to decide on the source-tab cleanup.
    ''' </summary>
    Private Sub RemoveStringIdIfUnused(ByVal StringID As Integer, ByVal Strict As Boolean)
        'check if the StringID is unused. Then remove it from the project if Strict is set or
        'if the general text corresponding to the StringID just was removed by nontranslating it from the source tab,
        'and remove the general text when there are no more references to the StringID in the database 

        Dim Count As Integer
        Dim UsageCount As Integer = GetUsageCount(StringID, Count)

        If UsageCount = 0 Then
            If Not Strict Then
                Dim rs As ADODB.Recordset = CurrentProject.Pdb.Execute("SELECT Count(*) FROM GeneralTexts WHERE StringID = " & CStr(StringID))
                ' Example: if only one GeneralTexts row remains for the ID, the count is 1 and the
                ' ID is treated as strict and deleted. With rows in two or more languages, the
                ' texts are kept.
                If rs.Fields(0).Value <= 1 Then Strict = True
                'remove only when Strict or when there is no requirement for this text
            End If

            If Strict Then
                ' Texts are deleted before the ID entry, so no GeneralTexts row is left pointing
                ' at a missing GeneralIds row.
                CurrentProject.Pdb.Execute("DELETE FROM GeneralTexts WHERE StringID = " & CStr(StringID))
                CurrentProject.Pdb.Execute("DELETE FROM GeneralIds   WHERE StringID = " & CStr(StringID))
            End If

            ' UnusedStringIdRemoved runs even when the texts were kept, as long as Count is above
            ' zero.
            If Count > 0 Then UnusedStringIdRemoved(StringID)
        End If

    End Sub

    ''' <summary>
    ''' The new mapping is stored in the project first, then in the node info and the grid, so all
    ''' three agree before the old ID is checked for removal.
    ''' </summary>
    Private Sub SwapStringIdForProperty(ByVal Index As Integer, ByVal NewId As Integer)
        'Assign a different string ID for a property on the controls tab
        With stControls
            Dim cni As ControlsNodeInfo = ControlsInfoArray.GetForIndex(Index)
            Dim StringID As Integer = cni.StringID

            CurrentProject.StoreStringIdForProperty(cni.ComponentName, cni.FullPropName, cni.ResourceName, NewId)
            cni.StringID = NewId
            ' UpdateLanguageColumnsForCtrl reads the texts for NewId from rsTexts, which is filled
            ' just before it; True selects the enabled style for the row.
            .set_CellText(Index, eColumnsControls.colStringID, NewId)

            'now update the Language tables
            'go to the original language sub-table
            rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringID = " & CStr(NewId))
            'and just retranslate the occurrence (to the other languages)
            UpdateLanguageColumnsForCtrl(NewId, Index, True)
            ' The old ID is checked only after this property has stopped referencing it, so its
            ' own usage is no longer counted.
            rsTexts = Nothing

            'Remove the old StringId if it is not used any more
            RemoveStringIdIfUnused(StringID, False)
        End With
    End Sub

    ''' <summary>
    ''' Reassigns a source string's StringID in four places: node info, grid cell, SourceScanResults
    ''' row and the marker in the code file.
    ''' </summary>
    Private Sub SwapStringIdInSourceCode(ByVal Index As Integer, ByVal NewId As Integer)
        'Assign a different string ID in the SDL comment in the source
        With stSource
            'Update the treeview
            Dim sni As SourceNodeInfo = SourceInfoArray.GetForIndex(Index)
            ' The SourceScanResults row is found by SourceScanID, so only this scanned occurrence
            ' changes, even if other rows share the old ID.
            sni.StringID = NewId
            .set_CellText(Index, eColumnsSource.colStringID, NewId)

            'Update the SourceScanResults table
            CurrentProject.Pdb.Execute("UPDATE SourceScanResults SET StringID = " & CStr(NewId) & " WHERE SourceScanID = " & CStr(sni.SourceScanID))

            'Set the PIT to the start of the statement
            Dim PIT As ProjectItem = modVSNetUtil.GetPit(sni.ComponentName)
            ' This uses the same positioning as the clone path above: the first code element's
            ' start point, then the statement line stored at scan time.
            Dim Point As EditPoint = PIT.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()
            Point.MoveToLineAndOffset(sni.StartOfStatement, 1)

            'Parse all strings contained in the statement
            Dim j As Integer = Parser2.Parse(Point)
            ' IndexOnLine must still match the parser's order of strings in the statement,
            ' otherwise the marker lands on the wrong string.
            Parser2.Item(sni.IndexOnLine).QuickInsertMlString(NewId)

            'now update the Language tables
            'go to the original language sub-table
            rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringID = " & CStr(NewId))
            'and just retranslate the occurrence (to the other languages)
            UpdateLanguageColumnsForSource(NewId, Index)
            ' Unlike the property swap, this method does not call RemoveStringIdIfUnused for the
            ' old ID.
            rsTexts = Nothing
        End With
    End Sub

    ''' <summary>
    ''' Detaches disabled source rows from an ID that has just left the project. Their StringID
    ''' becomes -1 and the ID and language cells are blanked. Enabled rows are left as they are.
    ''' </summary>
    Private Sub UnusedStringIdRemoved(ByVal EditedStringID As Integer)
        'cleanup nontranslated lines with the same string
        With stSource
            Dim i As Integer
            Dim NodeType As enumNodeType

            ' Every row is scanned, because any number of untranslated lines may hold the same
            ' text and ID.
            For i = 0 To .ListCount - 1
                NodeType = .get_ItemData(i)

                Select Case NodeType
                    Case enumNodeType.ntSourceCodeStringDisabled
                        Dim sni As SourceNodeInfo = SourceInfoArray.GetForIndex(i)
                        If sni.StringID = EditedStringID Then
                            sni.StringID = -1
                            .set_CellText(i, eColumnsSource.colStringID, "")
                            Dim col As Integer
                            ' All columns from coColFirstLang to the last one are language
                            ' columns, so clearing this range erases every displayed translation.
                            For col = eColumnsSource.coColFirstLang To .Columns - 1
                                .set_CellText(i, col, "")
                            Next col
                        End If

                End Select
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Switches the active designer's form or control to the language chosen in the combo box.
    ''' </summary>
    Private Sub cboLangauges_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLangauges.SelectedIndexChanged
        Try
            ' bInternalUpdate suppresses the handler while the code itself refills or selects
            ' items in the combo.
            If bInternalUpdate = True Then Exit Sub

            Dim JJ As MyCultureInfo = DirectCast(cboLangauges.SelectedItem, MyCultureInfo)
            Dim CI As CultureInfo
            ' Selecting the invariant culture is mapped to Nothing, which puts the designer back
            ' on its default (neutral) language.
            If JJ.CultureInfo.Equals(CultureInfo.InvariantCulture) Then
                CI = Nothing
            Else
                CI = JJ.CultureInfo
            End If

            Dim Component As IComponent = GetFormOrControlComponent(iActiveDesigner)
            ' Language is read as a design-time property of the component through TypeDescriptor,
            ' so it is set through its PropertyDescriptor and not through a member of the
            ' component type.
            Dim oProps As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Component)
            Dim PD As PropertyDescriptor = oProps("Language")

            PD.SetValue(Component, CI)
        Catch ex As Exception
            Dim fError As New frmError
            fError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Snapshots both grids row by row before they are cleared, including values such as bitmaps
    ''' and displayed texts that cannot be rebuilt from the node info. ReinitTables consumes this
    ''' snapshot.
    ''' </summary>
    Private Sub StoreReinitInfo()
        '***************
        'controls tree
        '***************
        With stControls
            'prepare array
            ReDim ControlsReinitArray(.ListCount - 1)

            Dim i As Integer
            For i = 0 To .ListCount - 1
                'store all node info
                ControlsReinitArray(i).NodeType = .get_ItemData(i)
                ' The controls grid keeps the info index in column 2, while the source grid keeps
                ' it in column 1; ReinitTables restores them to the same columns.
                ControlsReinitArray(i).InfoIndex = .get_CellItemData(i, 2)
                ControlsReinitArray(i).Level = .get_ItemLevel(i)
                ' The node info is kept as a reference, so ReinitTables reads the StringIDs as
                ' they stand then, including any changes made in between.
                ControlsReinitArray(i).cni = ControlsInfoArray.GetForIndex(i)

                'Store all info which cannot be recreated
                ControlsReinitArray(i).Name = .get_CellText(i, eColumnsControls.colControl)
                ControlsReinitArray(i).Bitmap = .get_ItemPicture(i)
                ControlsReinitArray(i).ControlType = .get_CellText(i, eColumnsControls.colControlType)
                ControlsReinitArray(i).CurrentText = .get_CellText(i, eColumnsControls.colCurrentText)
            Next i
        End With

        '*****************************************
        'Source text tree
        '*****************************************
        With stSource
            'prepare array
            ReDim SourceReinitArray(.ListCount - 1)

            ' With an empty grid, ListCount - 1 is -1 and the ReDim yields an empty array, so the
            ' rebuild loop runs zero times.
            Dim i As Integer
            For i = 0 To .ListCount - 1
                'store all node info
                SourceReinitArray(i).NodeType = .get_ItemData(i)
                SourceReinitArray(i).InfoIndex = .get_CellItemData(i, 1)
                SourceReinitArray(i).Level = .get_ItemLevel(i)
                SourceReinitArray(i).sni = SourceInfoArray.GetForIndex(i)

                'Store all info which cannot be recreated
                SourceReinitArray(i).Text = .get_CellText(i, eColumnsSource.colSource)
                SourceReinitArray(i).CurrentText = .get_CellText(i, eColumnsSource.colCurrentText)
            Next i
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds both grids from the arrays filled by StoreReinitInfo. Because AddItem appends, row
    ''' i equals array index i only if the grids are empty when this runs.
    ''' </summary>
    Private Sub ReinitTables()
        ' All of GeneralTexts is loaded once, so each UpdateLanguageColumns call below can read
        ' its texts from rsTexts without a query per row.
        rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts")

        Dim j As Integer
        Dim TotalItems As Integer
        Dim cni As ControlsNodeInfo
        Dim i As Integer
        Dim rColor As System.Drawing.Color
        Dim sni As SourceNodeInfo


        '*********************************
        'Controls tab
        '*********************************
        With stControls
            ' BulkUpdate stays on for the whole loop and is switched off only after
            ' RecalcHorizontalExtent, so the grid is redrawn once.
            .BulkUpdate = True
            TotalItems = ControlsReinitArray.Length
            For i = 0 To TotalItems - 1
                cni = ControlsReinitArray(i).cni

                .AddItem(ControlsReinitArray(i).Name)
                .set_ItemLevel(i, ControlsReinitArray(i).Level)
                .set_ItemData(i, ControlsReinitArray(i).NodeType)
                If ControlsReinitArray(i).Bitmap IsNot Nothing Then
                    ' The top-left pixel is taken as the background color and made transparent
                    ' before the bitmap is converted to an OLE picture.
                    rColor = ControlsReinitArray(i).Bitmap.GetPixel(0, 0)
                    ControlsReinitArray(i).Bitmap.MakeTransparent(rColor)
                    .set_ItemPicture(i, OLECvt.ToOLEPic(ControlsReinitArray(i).Bitmap))
                End If

                .set_CellItemData(i, 2, ControlsReinitArray(i).InfoIndex)

                ' Root and component nodes only need their name, level and data, so their Case
                ' branches are empty.
                Select Case ControlsReinitArray(i).NodeType
                    Case enumNodeType.ntRootComponent
                    Case enumNodeType.ntComponent
                    Case enumNodeType.ntControl, enumNodeType.ntChildObject
                        .set_CellText(i, eColumnsControls.colControlType, ControlsReinitArray(i).ControlType)
                    Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement
                        If AddInSettings.ShowCheckBoxesInControlsTab Then .set_CellPicture(i, eColumnsControls.colUseString, mPicChecked)
                        ' A StringID of -1 means no ID is assigned, and the cell is left blank
                        ' instead of showing -1.
                        If cni.StringID <> -1 Then .set_CellText(i, eColumnsControls.colStringID, cni.StringID)
                        .set_CellText(i, eColumnsControls.colCurrentText, ControlsReinitArray(i).CurrentText)
                        InitFontsInControlsTree(i)
                        UpdateLanguageColumnsForCtrl(cni.StringID, i, True)
                    Case enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                        If AddInSettings.ShowCheckBoxesInControlsTab Then .set_CellPicture(i, eColumnsControls.colUseString, mPicUnchecked)
                        If cni.StringID <> -1 Then .set_CellText(i, eColumnsControls.colStringID, cni.StringID)
                        .set_CellText(i, eColumnsControls.colCurrentText, ControlsReinitArray(i).CurrentText)
                        InitFontsInControlsTree(i)
                        ' The False argument marks the row as disabled when its language columns
                        ' are drawn, matching the unchecked picture above.
                        UpdateLanguageColumnsForCtrl(cni.StringID, i, False)
                End Select
            Next i
            .RecalcHorizontalExtent()
            .BulkUpdate = False
        End With

        '*********************************
        'Source Tab
        '**********************************
        With stSource
            .BulkUpdate = True
            TotalItems = SourceReinitArray.Length
            For i = 0 To TotalItems - 1
                'Reinitialize everything in the case it was not changed
                sni = SourceReinitArray(i).sni
                .AddItem(SourceReinitArray(i).Text)
                .set_ItemLevel(i, SourceReinitArray(i).Level)
                .set_ItemData(i, SourceReinitArray(i).NodeType)
                .set_CellItemData(i, 1, SourceReinitArray(i).InfoIndex)
                ' Only string nodes get texts and pictures; other source rows, such as file
                ' headers, keep just their text, level and data.
                If SourceReinitArray(i).NodeType = enumNodeType.ntSourceCodeStringEnabled _
                    OrElse SourceReinitArray(i).NodeType = enumNodeType.ntSourceCodeStringDisabled Then
                    .set_CellText(i, eColumnsSource.colCurrentText, SourceReinitArray(i).CurrentText)
                    ' Language columns are filled only when the string has an assigned ID.
                    If sni.StringID <> -1 Then
                        .set_CellText(i, eColumnsSource.colStringID, sni.StringID)
                        InitFontsInSourceTree(i)
                        UpdateLanguageColumnsForSource(sni.StringID, i)
                    End If

                    ' SetItemLevelForHiddenMode is called for each string row as it is added;
                    ' HideHiddenLines runs only once the whole grid exists.
                    SetItemLevelForHiddenMode(i, True)

                    If SourceReinitArray(i).NodeType = enumNodeType.ntSourceCodeStringDisabled Then 'use string?
                        .set_CellPicture(i, eColumnsSource.colUseString, mPicUnchecked)
                        For j = eColumnsSource.coColFirstLang To .Columns - 1
                            ' Gray language cells mark lines that are not translated, while white
                            ' cells below mark translated ones.
                            .set_CellBackColor(i, j, OLECvt.ToOleColor(Color.LightGray))
                        Next j
                    Else
                        .set_CellPicture(i, eColumnsSource.colUseString, mPicChecked)
                        For j = eColumnsSource.coColFirstLang To .Columns - 1
                            .set_CellBackColor(i, j, OLECvt.ToOleColor(Color.White))
                        Next j
                    End If
                End If
            Next i
            .RecalcHorizontalExtent()
            .BulkUpdate = False
        End With

        ' HideHiddenLines runs after BulkUpdate ends and every row exists.
        HideHiddenLines()

        rsTexts = Nothing
        ' Both snapshots are released, so a second ReinitTables call needs a fresh StoreReinitInfo
        ' first.
        ControlsReinitArray = Nothing
        SourceReinitArray = Nothing
    End Sub

    ''' <summary>
    ''' Queues four actions for every project item: open its designer, set the language to Nothing
    ''' (neutral), close it conditionally and advance the progress bar. The user interface is
    ''' disabled and DoNextAction starts processing the queue.
    ''' </summary>
    Private Sub ReturnAllDesignersToNeutralLanguageAsync()
        Dim PIL As New clsProjectItemArray(modGlobal.CurrentProject.Project)

        'Create an action list
        ActionList = New clsActionList
        EnableUserInterface(False)
        ShowProgressBar()
        ' The progress bar maximum equals the item count, matching the one atIncrementProgress
        ' action queued per item.
        InitProgressBar(PIL.Count, MLString.ml_string(355, "Setting all designers back to default language"))

        Dim PIT As EnvDTE.ProjectItem
        For Each PIT In PIL
            ActionList.AddNewPitAction(enumActionType.atOpenDesignerForPit, PIT)
            ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, Nothing)
            ActionList.AddNewAction(enumActionType.atCloseConditional)
            ActionList.AddNewAction(enumActionType.atIncrementProgress)
        Next PIT

        DoNextAction()
    End Sub

#Region "fstNonTranslatedStrings"

    ''' <summary>
    ''' Switches every visible untranslated source string to translated by toggling it; hidden and
    ''' already-enabled rows are skipped.
    ''' </summary>
    Private Sub SelectNonHiddenStrings(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim i As Integer
            With stSource
                For i = 0 To .ListCount - 1
                    Select Case .get_ItemData(i)
                        Case enumNodeType.ntSourceCodeStringDisabled
                            If Not SourceInfoArray.GetForIndex(i).IsHidden Then
                                ' ToggleTranslate works on each row by index as it is reached.
                                ToggleTranslate(i)
                            End If
                    End Select
                Next i
            End With
        Catch ex As Exception
            Dim fError As New frmError
            fError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Hides every untranslated source string that is not already hidden, leaving only selected
    ''' strings visible.
    ''' </summary>
    Private Sub HideNonSelectedStrings(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim i As Integer
            With stSource
                For i = 0 To .ListCount - 1
                    Select Case .get_ItemData(i)
                        Case enumNodeType.ntSourceCodeStringDisabled
                            If Not SourceInfoArray.GetForIndex(i).IsHidden Then
                                ' The IsHidden check matters because ToggleHidden flips the state,
                                ' so calling it on an already hidden line would show that line
                                ' again.
                                ToggleHidden(i)
                            End If
                    End Select
                Next i
            End With
        Catch ex As Exception
            Dim fError As New frmError
            fError.ShowError(ex, "Unhandled error")
        End Try
    End Sub

#End Region

End Class

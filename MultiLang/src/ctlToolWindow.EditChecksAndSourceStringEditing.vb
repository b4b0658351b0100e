' Handles in-place edits on the source-code strings grid (stSource): the AfterEdit handler sends
' an edit of column 2 to the routine that rewrites the literal in the code file, and an edit of
' any other column to the routine that stores a translation. A translation edit first passes a
' license gate, then a multiple-use check that can ask whether a shared StringID changes
' everywhere or gets cloned for this one occurrence. Changes go to the project database through
' CurrentProject and are mirrored into both stSource and stControls. Both grids are scanned row by
' row, with SourceInfoArray and ControlsInfoArray giving each row's info by the same row index,
' and MultiUseInfo carries the chosen multi-use answer from one call to the next. The key-down
' handler moves the edit cell with Up, Down, Tab and Return.
Option Strict Off
Option Explicit On

Imports stdole

Imports EnvDTE
Imports MlRuntime


Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl



    ' Custom pictures

    '----- Source code string editing ----------------------------------------------------------

    ' Check the settings and license if it allows to edit.
    Private Function CheckLicenseOnEdit() As Boolean
        ' Starts from the license state; when unlicensed, the result depends only on how many
        ' translations are already stored.
        Dim Licensed As Boolean = IsLicensed                    ' NOTE: IsLicensed might take a couple of seconds to verify the key online.

        If Not IsLicensed Then
            If AddInSettings.ShowDebugMessages Then
                oOutputPane.OutputString("Not licensed" & vbCrLf)
            End If

            Dim StringCount As Integer
            ' Counts GeneralTexts rows in any language other than the original one, so only stored
            ' translations count toward the limit; Fields(0) is the single count column.
            StringCount = CInt(CurrentProject.Pdb.Execute("select count(*) from GeneralTexts where LanguageID <> " & CurrentProject.OriginalLanguageID).Fields(0).Value)

            ' Don't show a dialog and translate, if we are under 50.
            If StringCount < 50 Then
                ' The comparison is strict: 49 stored translations still allow the edit, while 50
                ' or more show the warning and return False, and the callers then cancel the edit.
                Licensed = True
            Else
                If AddInSettings.ShowDebugMessages Then
                    oOutputPane.OutputString("50 translation limit exceeded." & vbCrLf)
                End If
                ' The warning text comes from MLString.ml_string by numeric ID, with the English
                ' text as fallback; Licensed stays False here.
                clsMessage.ShowMessage(MLString.ml_string(265, "Unlicensed version is limited to 50 translations"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        ' True when licensed, or when unlicensed but under the translation limit.
        CheckLicenseOnEdit = Licensed
    End Function

    ''' <summary>
    ''' Same gate as CheckLicenseOnEdit, except that the count may reach the limit: with exactly 50
    ''' stored translations the operation still goes ahead, and with 51 it is refused.
    ''' </summary>
    Private Function CheckLicenseForRuntimeSupport() As Boolean
        Dim Licensed As Boolean = IsLicensed                    ' NOTE: IsLicensed might take a couple of seconds to verify the key online.
        If Not IsLicensed Then
            Dim StringCount As Integer
            StringCount = CInt(CurrentProject.Pdb.Execute("select count(*) from GeneralTexts where LanguageID <> " & CurrentProject.OriginalLanguageID).Fields(0).Value)

            ' Don't show a dialog and translate, if we are under 50.
            If StringCount <= 50 Then
                Licensed = True
            Else
                ' Builds the warning from three localized fragments plus the actual count, each on
                ' its own line, then returns False.
                clsMessage.ShowMessage(MLString.ml_string(266, "Unlicensed version is limited to 50 translations.") & vbCrLf & MLString.ml_string(267, "The current number of translations is ") & vbCrLf & StringCount & vbCrLf & MLString.ml_string(268, "The selected operation will not be performed."), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
        CheckLicenseForRuntimeSupport = Licensed
    End Function

    ' Multiple usage of strings and not persistent "No" answer
    Private Function CheckForMultipleUse(ByVal EditedStringID As Integer, ByVal IsProperty As Boolean, ByVal EditedIndex As Integer, ByVal NewText As String, Optional ByVal AllowPersitant As Boolean = False, Optional ByVal TranslationRemoved As Boolean = False) As DialogResult
        Dim fObj As frmMultipleUsage
        Dim SourceInfo As SourceNodeInfo
        Dim ControlInfo As ControlsNodeInfo
        Dim Res As DialogResult
        Dim Component As String
        Dim Line As String
        Dim CurrentLine As Boolean
        Dim I As Integer
        Dim Disabled As Integer         ' Number of disabled usages

        ' Result codes: Ignore means a single enabled usage and no disabled ones; Retry means one
        ' enabled usage but disabled usages exist; Yes means change everywhere; No means this
        ' occurrence only (callers then clone the ID); Cancel aborts the edit.
        Res = DialogResult.Ignore

        ' Reset first, so a single-use result never leaves the previous call's action behind.
        MultiUseInfo.Action = enumMultipleUsage.muSingleUse

        ' Counts the enabled source and property usages of the ID; the number of disabled source
        ' usages comes back through Disabled.
        MultiUseInfo.UsageCount = GetUsageCount(EditedStringID, Disabled)

        If MultiUseInfo.UsageCount > 1 Then
            ' Reuses an earlier dialog answer without asking again, but only when the caller
            ' allows persistence and the user ticked apply-to-all last time. If the stored action
            ' is neither everywhere nor here-only, Res stays Ignore.
            If AllowPersitant AndAlso MultiUseInfo.ApplyToAll Then
                MultiUseInfo.Action = MultiUseInfo.StoredAction

                Select Case MultiUseInfo.Action
                    Case enumMultipleUsage.muEverywhere
                        Res = System.Windows.Forms.DialogResult.Yes
                    Case enumMultipleUsage.muHereOnly
                        Res = System.Windows.Forms.DialogResult.No
                End Select
            Else
                Try
                    fObj = New frmMultipleUsage

                    ' Get references from source code
                    If True Then
                        Dim uctlSource As AxSftTree.AxSftTree = stSource
                        ' Lists every enabled source row that uses the same StringID, so the
                        ' dialog shows each code line affected by the change.
                        For I = 0 To uctlSource.ListCount - 1
                            Select Case CType(uctlSource.get_ItemData(I), enumNodeType)
                                Case enumNodeType.ntSourceCodeStringEnabled
                                    SourceInfo = SourceInfoArray.GetForIndex(I)
                                    If SourceInfo.StringID = EditedStringID Then
                                        Component = SourceInfo.ComponentName
                                        Line = SourceInfo.LineNumber

                                        ' EditedIndex is a row in stSource only when a source
                                        ' string is edited. Example: editing source row 7 marks
                                        ' row 7 as current; when a property is edited, no source
                                        ' row is current.
                                        If IsProperty Or (I <> EditedIndex) Then
                                            CurrentLine = False
                                        Else
                                            CurrentLine = True
                                        End If
                                        fObj.AddItem(False, Component, Line, CurrentLine)
                                    End If
                            End Select
                        Next I

                    End If


                    ' Add control property references
                    If True Then
                        Dim uctlControls As AxSftTree.AxSftTree = stControls
                        ' Lists every enabled property usage. Here the current row is matched only
                        ' when a property is edited, because EditedIndex is then a row in
                        ' stControls.
                        For I = 0 To uctlControls.ListCount - 1
                            Select Case CType(uctlControls.get_ItemData(I), enumNodeType)
                                Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement
                                    ControlInfo = ControlsInfoArray.GetForIndex(I)
                                    If ControlInfo.StringID = EditedStringID Then
                                        Component = ControlInfo.ComponentName
                                        Line = ControlInfo.FullPropName
                                        If IsProperty And (I = EditedIndex) Then
                                            CurrentLine = True
                                        Else
                                            CurrentLine = False
                                        End If
                                        fObj.AddItem(True, Component, Line, CurrentLine)
                                    End If
                            End Select
                        Next I
                    End If


                    ' Show the dialog.
                    fObj.PersistEnable = AllowPersitant
                    fObj.NewText = NewText
                    fObj.TranslationRemoved = TranslationRemoved
                    ' Modal, owned by the tool window; the dialog gets the new text and the
                    ' removed-translation flag so it can show what will change.
                    Res = fObj.ShowDialog(Me)

                    ' Remembered whatever the answer is, so the next call with AllowPersitant set
                    ' can skip the dialog.
                    MultiUseInfo.ApplyToAll = fObj.ApplyToAll
                    Select Case Res
                        Case System.Windows.Forms.DialogResult.Yes
                            MultiUseInfo.Action = enumMultipleUsage.muEverywhere
                        Case System.Windows.Forms.DialogResult.No
                            MultiUseInfo.Action = enumMultipleUsage.muHereOnly
                        Case System.Windows.Forms.DialogResult.Cancel
                            MultiUseInfo.Action = enumMultipleUsage.muCancel
                    End Select

                    ' Only a non-cancel answer is stored for reuse. A cancel also clears
                    ' ApplyToAll, so the next edit asks again instead of silently cancelling.
                    If Res <> System.Windows.Forms.DialogResult.Cancel Then
                        MultiUseInfo.StoredAction = MultiUseInfo.Action
                    Else
                        MultiUseInfo.ApplyToAll = False
                    End If

                Finally
                    ' Disposes the modal form; ShowDialog does not dispose it when closed.
                    fObj.Dispose()
                End Try
            End If
        Else
            ' No dialog is needed for one enabled usage, but Retry tells callers to push the text
            ' to the disabled usages as well, because UpdateMultipleOccurrences also covers
            ' disabled rows.
            If Disabled > 0 Then
                Res = System.Windows.Forms.DialogResult.Retry
            End If
        End If

        Return Res
    End Function

    ''' <summary>
    ''' Called when an edited text gains an escape character. Verbatim literals, non-verbatim
    ''' literals and control properties can share one StringID. If the edited kind shares the ID
    ''' with the other kind, the ID is cloned and the edited kind's usages move to the clone.
    ''' Returns the clone's ID, or the unchanged ID when nothing is shared.
    ''' </summary>
    Private Function CheckForMixedUsage(ByVal EditedStringID As Integer, ByVal IsPropOrVerbatim As Boolean) As Integer
        Dim I As Integer
        Dim ControlInfo As ControlsNodeInfo
        Dim NodeType As enumNodeType
        Dim SourceInfo As SourceNodeInfo
        Dim HasMixedMode As Boolean
        Dim HasMixedUsage As Boolean
        Dim HasOtherEscape As Boolean
        Dim NewStringID As Integer

        HasMixedMode = False
        HasMixedUsage = False
        HasOtherEscape = False

        ' For a property or verbatim edit, only a non-verbatim source usage of the same ID counts
        ' as mixed, since properties and verbatim strings are grouped together.
        If IsPropOrVerbatim Then
            ' Check source string tab first
            With stSource
                For I = 0 To .ListCount - 1
                    NodeType = CType(.get_ItemData(I), enumNodeType)
                    If NodeType = enumNodeType.ntSourceCodeStringEnabled Then
                        SourceInfo = SourceInfoArray.GetForIndex(I)
                        If Not SourceInfo.IsVerbatim Then
                            If SourceInfo.StringID = EditedStringID Then
                                HasMixedMode = True
                                Exit For
                            End If
                        End If
                    End If
                Next I
            End With
        Else
            ' Check @ source string tab first
            With stSource
                ' For a non-verbatim edit, a verbatim usage counts as mixed, and so does any
                ' property usage, which is checked only when no verbatim one was found.
                For I = 0 To .ListCount - 1
                    NodeType = CType(.get_ItemData(I), enumNodeType)
                    If NodeType = enumNodeType.ntSourceCodeStringEnabled Then
                        SourceInfo = SourceInfoArray.GetForIndex(I)
                        If SourceInfo.IsVerbatim Then
                            If SourceInfo.StringID = EditedStringID Then
                                HasMixedMode = True
                                Exit For
                            End If
                        End If
                    End If
                Next I
            End With
            If Not HasMixedMode Then
                ' check properties
                With stControls
                    For I = 0 To .ListCount - 1
                        NodeType = CType(.get_ItemData(I), enumNodeType)
                        If NodeType = enumNodeType.ntSimpleProperty OrElse NodeType = enumNodeType.ntStringArrayElement Then
                            ControlInfo = ControlsInfoArray.GetForIndex(I)

                            If ControlInfo.StringID = EditedStringID Then
                                HasMixedMode = True
                                Exit For
                            End If
                        End If
                    Next I
                End With
            End If
        End If

        If HasMixedMode Then
            ' Example: ID 40 is used by a verbatim literal and a non-verbatim literal, and the
            ' non-verbatim one is edited. The clone gets a new ID such as 41 with SourceCodeString
            ' set to -1, every non-verbatim row switches to 41 and shows the escape picture, and
            ' the verbatim row keeps 40.
            NewStringID = CurrentProject.CloneStringId(EditedStringID)

            If IsPropOrVerbatim Then
                ' Clear flag at the cloned string
                CurrentProject.Pdb.Execute("UPDATE GeneralIDs SET SourceCodeString = 0 WHERE StringID = " & NewStringID)

                With stControls
                    For I = 0 To .ListCount - 1
                        NodeType = CType(.get_ItemData(I), enumNodeType)
                        If NodeType = enumNodeType.ntSimpleProperty OrElse NodeType = enumNodeType.ntStringArrayElement Then
                            ControlInfo = ControlsInfoArray.GetForIndex(I)

                            If ControlInfo.StringID = EditedStringID Then
                                ControlInfo.StringID = NewStringID
                                ' In stControls the StringID is shown in column 2, while stSource
                                ' shows it in column 1.
                                .set_CellText(I, 2, CStr(NewStringID))
                            End If
                        End If
                    Next I
                End With
                With stSource
                    For I = 0 To .ListCount - 1
                        NodeType = CType(.get_ItemData(I), enumNodeType)
                        If NodeType = enumNodeType.ntSourceCodeStringEnabled Then
                            SourceInfo = SourceInfoArray.GetForIndex(I)
                            If SourceInfo.IsVerbatim Then
                                If SourceInfo.StringID = EditedStringID Then
                                    SourceInfo.StringID = NewStringID
                                    SourceInfo.ContainsEscape = True ' Will be removed when escape decoding is implemented

                                    ' Handle source code string -- update StringID field
                                    .set_CellText(I, 1, CStr(NewStringID))
                                End If
                            End If
                        End If
                    Next I
                End With
            Else
                ' Set flag at the cloned string for non-verbatim source code strings
                CurrentProject.Pdb.Execute("UPDATE GeneralIDs SET SourceCodeString = -1 WHERE StringID = " & NewStringID)

                With stSource
                    For I = 0 To .ListCount - 1
                        NodeType = CType(.get_ItemData(I), enumNodeType)
                        If NodeType = enumNodeType.ntSourceCodeStringEnabled Then
                            SourceInfo = SourceInfoArray.GetForIndex(I)
                            If Not SourceInfo.IsVerbatim Then
                                If SourceInfo.StringID = EditedStringID Then
                                    SourceInfo.StringID = NewStringID
                                    SourceInfo.ContainsEscape = True ' Will be removed when escape decoding is implemented

                                    ' Toggle stringID and escape.
                                    .set_CellText(I, 1, CStr(NewStringID))
                                    ' Column 1 also shows the escape picture, marking rows whose
                                    ' text now counts as containing escapes.
                                    .set_CellPicture(I, 1, mPicEscape)
                                End If
                            End If
                        End If
                    Next I
                End With
            End If

            ' Return StringID for converted usage
            CheckForMixedUsage = NewStringID
        Else
            ' Set DB source code flags depending on verbatim mode
            If Not IsPropOrVerbatim Then
                ' With no mixed usage, no clone is made; a non-verbatim edit just sets
                ' SourceCodeString to -1 on the existing ID, and a property or verbatim edit
                ' leaves the database untouched.
                CurrentProject.Pdb.Execute("UPDATE GeneralIDs SET SourceCodeString = -1 WHERE StringID = " & EditedStringID)
            End If

            ' Return old stringID
            CheckForMixedUsage = EditedStringID
        End If
    End Function

    ' Get number of usages of the current string, and number of disabled usages
    Private Function GetUsageCount(ByVal EditedStringID As Integer, ByRef DisabledUsageCount As Integer) As Integer
        ' Enabled source rows and enabled property rows add to the total, and disabled source rows
        ' add only to DisabledUsageCount. Disabled property rows are not counted at all. Example:
        ' two enabled lines, one disabled line and one property give 3, with 1 disabled.
        Dim I As Integer
        Dim Count As Integer
        Dim NodeType As enumNodeType
        Dim SourceInfo As SourceNodeInfo
        Dim ControlInfo As ControlsNodeInfo

        Count = 0
        DisabledUsageCount = 0

        With stSource
            For I = 0 To .ListCount - 1
                NodeType = CType(.get_ItemData(I), enumNodeType)
                ' The info is fetched for every row, not only for string rows, because
                ' SourceInfoArray is indexed by grid row.
                SourceInfo = SourceInfoArray.GetForIndex(I)
                Select Case NodeType
                    Case enumNodeType.ntSourceCodeStringEnabled
                        If SourceInfo.StringID = EditedStringID Then
                            Count = Count + 1
                        End If
                    Case enumNodeType.ntSourceCodeStringDisabled
                        If SourceInfo.StringID = EditedStringID Then
                            DisabledUsageCount += 1
                        End If
                End Select
            Next I
        End With

        With stControls
            For I = 0 To .ListCount - 1
                NodeType = CType(.get_ItemData(I), enumNodeType)
                Select Case NodeType
                    Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement
                        ControlInfo = ControlsInfoArray.GetForIndex(I)
                        If ControlInfo.StringID = EditedStringID Then
                            Count = Count + 1
                        End If
                End Select
            Next I
        End With

        Return Count
    End Function


    ''' <summary>
    ''' Writes NewString into the edited language's column of every other row, in both grids, whose
    ''' StringID matches, including disabled rows. The caller updates the edited row itself.
    ''' stSource uses the language's SourceColumn and stControls its ControlsColumn, and
    ''' CellItemData is written as given, with 0 meaning no translation reference.
    ''' </summary>
    Private Sub UpdateMultipleOccurrences(ByVal EditedStringID As Integer, ByVal IsProperty As Boolean, ByVal EditedIndex As Integer, ByVal EditedLang As MyCultureInfo, ByVal NewString As String, Optional ByVal TranslationRemoved As Boolean = False, Optional ByVal CellItemData As Integer = 0)
        Dim I As Integer
        Dim EditedCol As Integer
        Dim ModifyThisEntry As Boolean
        Dim SourceInfo As SourceNodeInfo
        Dim ControlInfo As ControlsNodeInfo
        Dim NodeType As enumNodeType

        ' Traverse the text table and modify all occurrences

        EditedCol = EditedLang.SourceColumn
        With stSource
            For I = 0 To .ListCount - 1
                ' The edited row is skipped only in the grid it belongs to: in stSource when a
                ' source string was edited, and in stControls when a property was edited.
                If IsProperty Or (I <> EditedIndex) Then
                    NodeType = CType(.get_ItemData(I), enumNodeType)
                    Select Case NodeType
                        Case enumNodeType.ntSourceCodeStringEnabled, enumNodeType.ntSourceCodeStringDisabled
                            SourceInfo = SourceInfoArray.GetForIndex(I)
                            If SourceInfo.StringID = EditedStringID Then
                                .set_CellText(I, EditedCol, NewString)
                                .set_CellItemData(I, EditedCol, CellItemData)
                                If TranslationRemoved Then
                                    ' Removed translations are grayed; otherwise the text is
                                    ' black, but it turns red when the original language's column
                                    ' no longer equals the original text (column 2 in stSource,
                                    ' column 3 in stControls).
                                    .set_CellForeColor(I, EditedCol, OLECvt.ToOleColor(Drawing.Color.DarkGray))
                                Else
                                    .set_CellForeColor(I, EditedCol, OLECvt.ToOleColor(Drawing.Color.Black))
                                End If
                                If EditedLang Is CurrentProject.OriginalLanguage Then
                                    If NewString <> .get_CellText(I, 2) Then
                                        .set_CellForeColor(I, EditedCol, OLECvt.ToOleColor(Drawing.Color.Red))
                                    End If
                                End If
                            End If
                    End Select
                End If
            Next I
        End With

        EditedCol = EditedLang.ControlsColumn
        With stControls
            For I = 0 To .ListCount - 1
                If Not IsProperty Or (I <> EditedIndex) Then
                    NodeType = CType(.get_ItemData(I), enumNodeType)
                    Select Case NodeType
                        Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement, enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                            ControlInfo = ControlsInfoArray.GetForIndex(I)
                            If ControlInfo.StringID = EditedStringID Then
                                .set_CellText(I, EditedCol, NewString)
                                .set_CellItemData(I, EditedCol, CellItemData)
                                If TranslationRemoved Then
                                    .set_CellForeColor(I, EditedCol, OLECvt.ToOleColor(Drawing.Color.DarkGray))
                                Else
                                    .set_CellForeColor(I, EditedCol, OLECvt.ToOleColor(Drawing.Color.Black))
                                End If
                                If EditedLang Is CurrentProject.OriginalLanguage Then
                                    If NewString <> .get_CellText(I, 3) Then
                                        .set_CellForeColor(I, EditedCol, OLECvt.ToOleColor(Drawing.Color.Red))
                                    End If
                                End If
                            End If
                    End Select
                End If
            Next I
        End With
    End Sub

    ''' <summary>
    ''' Rewrites the original literal in the code file and then updates the grid and the
    ''' SourceScanResults row. The edit point starts at the file's first code element and moves to
    ''' the statement's first line, so Parser2 splits exactly that statement. IndexOnLine then
    ''' selects the literal within it.
    ''' </summary>
    Private Sub UpdateOriginalStringSource(ByVal Index As Integer, ByVal NewText As String)
        Dim uctlSource As AxSftTree.AxSftTree = stSource
        Dim SourceInfo As SourceNodeInfo
        Dim EPnt As EditPoint
        Dim Pit As ProjectItem
        Dim RefCount As Integer
        Dim OrgCol As Integer
        Dim Equal As Boolean
        Dim TextFix As String
        Dim I As Integer
        Dim J As Integer
        Dim ItemData As Integer

        SourceInfo = SourceInfoArray.GetForIndex(Index)

        Pit = GetPit(SourceInfo.ComponentName)

        EPnt = Pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint

        If AddInSettings.ShowDebugMessages Then
            oOutputPane.OutputString("Update original string in source code" & vbCrLf)
            oOutputPane.OutputString("File: " & SourceInfo.ComponentName & vbCrLf)
            oOutputPane.OutputString("Line: " & SourceInfo.LineNumber & vbCrLf)
        End If

        ' Get a structured view of the code
        EPnt.MoveToLineAndOffset(SourceInfo.StartOfStatement, 1)
        ' Parse must run first, so that Parser2.Item refers to the tokens of this statement.
        RefCount = Parser2.Parse(EPnt)

        ' Update the string in the structured view and to source: Text escapes it as the literal
        ' needs, and RawText is what QuickUpdateString writes.
        Parser2.Item(SourceInfo.IndexOnLine).Text = NewText
        Parser2.Item(SourceInfo.IndexOnLine).QuickUpdateString(Parser2.Item(SourceInfo.IndexOnLine).RawText)

        ' Update the source code view
        OrgCol = CurrentProject.OriginalLanguage.SourceColumn
        ' Compares the new text with the original language's column, before column 2 is
        ' overwritten, to choose black for equal or red for differing.
        Equal = (NewText = uctlSource.get_CellText(Index, OrgCol))
        uctlSource.set_CellForeColor(Index, OrgCol, CType(IIf(Equal, OLECvt.ToOleColor(Drawing.Color.Black), OLECvt.ToOleColor(Drawing.Color.Red)), UInt32))
        uctlSource.set_CellText(Index, 2, NewText)  ' Is always of language ID 0, so col = 2

        ' Update translations that relies on the orginal language.

        For J = 3 To uctlSource.Columns - 1
            ' Language columns start at 3. Cells with negative item data get the new original
            ' text, so they keep showing it.
            ItemData = uctlSource.get_CellItemData(Index, J)
            If ItemData < 0 Then
                uctlSource.set_CellText(Index, J, NewText)
            End If
        Next

        ' Update the text table
        TextFix = NewText & ""
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = CurrentProject.Pdb
        Cmd.CommandText = "UPDATE SourceScanResults SET OriginalText = ? WHERE SourceScanID = ?"
        ' The declared size must be at least 1, so an empty text still gives a valid long-text
        ' parameter.
        Cmd.Parameters.Append(Cmd.CreateParameter("OriginalText", ADODB.DataTypeEnum.adLongVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(TextFix), 1), TextFix))
        Cmd.Parameters.Append(Cmd.CreateParameter("SourceScanID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , SourceInfo.SourceScanID))
        Cmd.Execute()
    End Sub

    ''' <summary>
    ''' Stores one translation typed into a language column. The steps run in order: license gate,
    ''' multiple-use check, optional cloning of the ID, storing the text, updating other usages,
    ''' then refreshing the edited cell and any cells that inherit from it. A Cancel result makes
    ''' the caller restore the old cell text.
    ''' </summary>
    Private Function UpdateLanguageStringSource(ByVal Index As Integer, ByVal Column As Integer, ByVal NewText As String, Optional ByVal AllowPersitant As Boolean = False) As DialogResult
        Dim uctlSource As AxSftTree.AxSftTree = stSource
        Dim SourceInfo As SourceNodeInfo
        Dim EPnt As EditPoint
        Dim Pit As ProjectItem
        Dim RefCount As Integer
        Dim Lang As MyCultureInfo
        Dim Res As DialogResult
        Dim LCID As Integer
        Dim LangCol As Integer
        Dim I As Integer
        Dim J As Integer
        Dim ItemData As Integer

        SourceInfo = SourceInfoArray.GetForIndex(Index)

        ' The grid column decides the language; column and language map one to one through
        ' SourceColumn.
        Lang = CurrentProject.Languages.GetBySourceColumn(Column)

        'MultiLang 2.20 - IsLicensed (used below) can take several seconds depending
        ' on the situation.  This isn't ideal any time, but really isn't ideal while editing
        ' strings.  For now, moving the check for Licensing status here (will persist until
        ' they hit 50 limit).  Ideally, we need a way to handle the licensed (or not) status
        ' and keep track of it once we have it until we NEED to check again (functionality
        ' change).
        If Not CheckLicenseOnEdit() Then
            ' Try to make it undo the edit
            Return DialogResult.Cancel
        End If

        '   Pass in the *new* text along with whether or not to allow "Apply To All" option.
        Res = CheckForMultipleUse(SourceInfo.StringID, False, Index, NewText, AllowPersitant, False)
        If AddInSettings.ShowDebugMessages Then
            oOutputPane.OutputString("CheckForMultipleUse() returns " & Res.ToString & vbCrLf)
        End If
        If Res = DialogResult.Cancel Then
            Return Res
        End If

        ' The ID is cloned before StoreText, so the text is saved under the new ID and the other
        ' usages keep the old text.
        If Res = System.Windows.Forms.DialogResult.No Then
            ' The user has chosen to modify only this occurrence
            SourceInfo.StringID = CurrentProject.CloneStringId(SourceInfo.StringID)
            uctlSource.set_CellText(Index, 1, CStr(SourceInfo.StringID))
            ' Records the new ID in the scan results, so a later rescan or reload maps this row to
            ' the clone.
            CurrentProject.Pdb.Execute("UPDATE SourceScanResults SET StringID = " & SourceInfo.StringID & " WHERE SourceScanID = " & SourceInfo.SourceScanID)

            Pit = GetPit(SourceInfo.ComponentName)

            EPnt = Pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint

            ' Get a structured view of the code
            EPnt.MoveToLineAndOffset(SourceInfo.StartOfStatement, 1)
            RefCount = Parser2.Parse(EPnt)

            ' Rewrites the code statement so it refers to the cloned ID; the statement is parsed
            ' first, as in UpdateOriginalStringSource.
            Parser2.Item(SourceInfo.IndexOnLine).QuickInsertMlString(SourceInfo.StringID)
        End If


        If AddInSettings.ShowDebugMessages Then
            oOutputPane.OutputString("Store string in project database" & vbCrLf)
            oOutputPane.OutputString("StringID: " & SourceInfo.StringID & vbCrLf)
            oOutputPane.OutputString("LocaleID: " & Lang.CultureInfo.LCID & vbCrLf)
            oOutputPane.OutputString("Text: " & NewText & vbCrLf)
        End If

        ' Store in project database
        CurrentProject.StoreText(SourceInfo.StringID, Lang.CultureInfo.LCID, NewText, True)

        ' Make sure that all localizable controls on all forms are updated with the new string
        ' Also update all matching strings in all windows in the user interface
        If Res = System.Windows.Forms.DialogResult.Yes Or Res = System.Windows.Forms.DialogResult.Retry Then    ' Yes = Global
            ' Retry is handled like Yes: with a single enabled usage, this only updates the
            ' disabled rows that share the ID.
            UpdateMultipleOccurrences(SourceInfo.StringID, False, Index, Lang, NewText, False, 0)
        End If

        ' Update the source window too.
        uctlSource.set_CellText(Index, Column, NewText)
        ' Once the user has typed a translation, the cell is its own text, not a reference to
        ' another language.
        uctlSource.set_CellItemData(Index, Column, 0)              ' No translation reference now
        uctlSource.set_CellForeColor(Index, Column, OLECvt.ToOleColor(Drawing.Color.Black)) ' Black
        If Lang Is CurrentProject.OriginalLanguage Then
            If NewText <> uctlSource.get_CellText(Index, 2) Then
                uctlSource.set_CellForeColor(Index, Column, OLECvt.ToOleColor(Drawing.Color.Red)) ' Red
            End If
        End If

        ' Columns of other languages whose item data is this neutral culture's LCID, positive or
        ' negative, show text taken from it. They get the new text, and their item data becomes
        ' the positive LCID.
        If Lang.CultureInfo.IsNeutralCulture Then
            ' Update all translations that rely on this language culture
            LCID = Lang.CultureInfo.LCID

            LangCol = 3
            For J = LangCol To uctlSource.Columns - 1
                ItemData = uctlSource.get_CellItemData(Index, J)
                If ItemData = LCID OrElse ItemData = -LCID Then
                    uctlSource.set_CellText(Index, J, NewText)
                    uctlSource.set_CellItemData(Index, J, LCID)
                End If
            Next
        End If

        Return Res
    End Function

    ''' <summary>
    ''' Writes the same new text into every project language for one source row, with the same
    ''' license gate, multiple-use check and optional cloning as UpdateLanguageStringSource. Usages
    ''' are then updated once per language.
    ''' </summary>
    Private Function UpdateAllLanguageStringsSource(ByVal Index As Integer, ByVal NewText As String, Optional ByVal AllowPersitant As Boolean = False) As DialogResult
        Dim uctlSource As AxSftTree.AxSftTree = stSource
        Dim SourceInfo As SourceNodeInfo
        Dim EPnt As EditPoint
        Dim Pit As ProjectItem
        Dim RefCount As Integer
        Dim Lang As MyCultureInfo
        Dim Res As DialogResult
        Dim Equal As Boolean

        SourceInfo = SourceInfoArray.GetForIndex(Index)


        ' Check licensing.
        If Not CheckLicenseOnEdit() Then
            ' Try to make it undo the edit
            Return DialogResult.Cancel
        End If


        '   Pass in the *new* text along with whether or not to allow "Apply To All" option.
        Res = CheckForMultipleUse(SourceInfo.StringID, False, Index, NewText, AllowPersitant, False)
        If Res = System.Windows.Forms.DialogResult.Cancel Then
            Return Res
        End If

        If Res = System.Windows.Forms.DialogResult.No Then
            ' The user has chosen to modify only this occurrence
            SourceInfo.StringID = CurrentProject.CloneStringId(SourceInfo.StringID)
            uctlSource.set_CellText(Index, 1, CStr(SourceInfo.StringID))
            Dim Cmd As New ADODB.Command
            Cmd.ActiveConnection = CurrentProject.Pdb
            Cmd.CommandText = "UPDATE SourceScanResults SET StringID = ? WHERE SourceScanID = ?"
            Cmd.Parameters.Append(Cmd.CreateParameter("StringID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , SourceInfo.StringID))
            Cmd.Parameters.Append(Cmd.CreateParameter("SourceScanID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , SourceInfo.SourceScanID))
            ' Same scan-results update as in UpdateLanguageStringSource, but with bound parameters
            ' instead of a concatenated SQL string.
            Cmd.Execute()

            Pit = GetPit(SourceInfo.ComponentName)

            EPnt = Pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint

            ' Get a structured view of the code
            EPnt.MoveToLineAndOffset(SourceInfo.StartOfStatement, 1)
            RefCount = Parser2.Parse(EPnt)

            Parser2.Item(SourceInfo.IndexOnLine).QuickInsertMlString(SourceInfo.StringID)
        End If

        ' Store in project database
        For Each Lang In CurrentProject.Languages
            ' Stored per language under the possibly cloned ID, so after a here-only answer other
            ' usages keep their texts.
            CurrentProject.StoreText(SourceInfo.StringID, Lang.CultureInfo.LCID, NewText, True)

            If Lang Is CurrentProject.OriginalLanguage Then
                ' Only the original language's cell is colored: black when the new text equals
                ' column 2, red otherwise. Cells of other languages keep their current color.
                Equal = (NewText = uctlSource.get_CellText(Index, 2))
                uctlSource.set_CellForeColor(Index, Lang.SourceColumn, CType(IIf(Equal, OLECvt.ToOleColor(Drawing.Color.Black), OLECvt.ToOleColor(Drawing.Color.Red)), UInt32))
            End If

            ' Make sure that all localizable controls on all forms are updated with the new string
            ' Also update all matching strings in all windows in the user interface
            If Res = System.Windows.Forms.DialogResult.Yes Or Res = System.Windows.Forms.DialogResult.Retry Then    ' Yes = Global
                ' With Yes or Retry, every language's column of the other matching rows gets the
                ' new text, one language per pass.
                UpdateMultipleOccurrences(SourceInfo.StringID, False, Index, Lang, NewText, False, 0)
            End If

            uctlSource.set_CellText(Index, Lang.SourceColumn, NewText)
            uctlSource.set_CellItemData(Index, Lang.SourceColumn, 0) ' No translation reference now
        Next

        Return Res
    End Function


    ''' <summary>
    ''' Entry point for edits in stSource. It reads the old cell state, returns early when nothing
    ''' changed, splits a shared StringID when escapes appear, and then routes the edit by column.
    ''' Exceptions are shown in an error dialog instead of leaving the ActiveX event.
    ''' </summary>
    Private Sub stSource_AfterEdit(ByVal eventSender As System.Object, ByVal eventArgs As AxSftTree._DSftTreeEvents_AfterEditEvent) Handles stSource.AfterEdit
        Dim OldText As String
        Dim ItemData As Integer
        Dim Res As DialogResult
        Dim SourceInfo As SourceNodeInfo
        Dim ContainsEscape As Boolean
        Dim Index As Integer

        Try
            Index = eventArgs.index

            With stSource
                ' Read before any update routine runs, so OldText is the text shown before the
                ' edit, and it is used to undo a cancelled edit.
                OldText = .get_CellText(Index, eventArgs.colNum)
                ItemData = .get_CellItemData(Index, eventArgs.colNum)
            End With

            If AddInSettings.ShowDebugMessages Then
                oOutputPane.OutputString("After edit: Source Code Tab, Row=" & eventArgs.index & ", Column=" & eventArgs.colNum & vbCrLf)
                oOutputPane.OutputString("Old text: " & OldText & vbCrLf)
                oOutputPane.OutputString("New text: " & eventArgs.newString & vbCrLf)
            End If

            ' Unchanged text returns early only if the cell had no translation reference.
            ' Confirming text that came from another language stores it as this cell's own
            ' translation.
            If OldText = eventArgs.newString AndAlso ItemData = 0 Then
                ' No change
                Exit Sub
            End If

            ' Check escape if not already known... only C++ and C# project strings are checked for escape characters.
            SourceInfo = SourceInfoArray.GetForIndex(Index)

            ' Only project kinds matching one of the two GUIDs are checked, and rows already
            ' flagged with ContainsEscape are not checked again.
            If Not SourceInfo.ContainsEscape Then
                Dim kind As String

                kind = CurrentProject.Project.Kind

                If kind = "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" OrElse kind = "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}" Then
                    ContainsEscape = ContainsEscapeCharacter(eventArgs.newString)
                Else
                    ContainsEscape = False
                End If

                If ContainsEscape Then
                    ' Runs before the update routines, so any ID split is in place when they read
                    ' SourceInfo.StringID.
                    CheckForMixedUsage(SourceInfo.StringID, SourceInfo.IsVerbatim)
                End If
            End If

            ' Column 2 holds the original text in the code, and every other editable column is a
            ' language. Original-column edits have no cancel path.
            If eventArgs.colNum = 2 Then
                ' Original source code string
                UpdateOriginalStringSource(Index, eventArgs.newString)
            Else
                ' Language source code string
                Res = UpdateLanguageStringSource(Index, eventArgs.colNum, eventArgs.newString, False)

                ' Setting newString back asks the grid to keep the old text after a license
                ' refusal or a cancelled multiple-use dialog.
                If Res = System.Windows.Forms.DialogResult.Cancel Then
                    ' Try to make it undo the edit
                    eventArgs.newString = OldText
                End If

            End If
        Catch ex As Exception
            ' Any exception in the edit path is shown to the user and swallowed.
            Dim fObj As New frmError
            fObj.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard navigation while a cell is being edited. Up and Down move to the nearest shown
    ''' enabled string row, Tab and Shift+Tab move across columns, and Return re-edits the same
    ''' cell. Editing moves only after EndEdit succeeds.
    ''' </summary>
    Private Sub stSource_CEKeyDown(ByVal eventSender As System.Object, ByVal eventArgs As AxSftTree._DSftTreeEvents_CEKeyDownEvent) Handles stSource.CEKeyDown
        Dim Index As Integer
        Dim Col As Integer
        Dim ValidQueryCol As Boolean
        Dim NodeType As enumNodeType

        Try
            With stSource
                Index = eventArgs.index
                Col = eventArgs.colNum
                ValidQueryCol = False

                If eventArgs.key = Keys.Up Or eventArgs.key = Keys.Down Then
                    ' Key up or down -- find other translatable node and start editing
                    Do While (Index <> -1) And (Not ValidQueryCol)
                        If eventArgs.key = Keys.Up Then
                            Index = .GetPrevShown(Index)
                        Else
                            Index = .GetNextShown(Index)
                        End If

                        If Index <> -1 Then
                            NodeType = CType(.get_ItemData(Index), enumNodeType)
                            If NodeType = enumNodeType.ntSourceCodeStringEnabled Then
                                ValidQueryCol = True
                            End If
                        End If
                    Loop

                    eventArgs.key = 0   ' Disable the default key up/down handler
                ElseIf eventArgs.key = Keys.Tab Then
                    ' Key tab -- Find other translatable column on same node and edit that too
                    If (eventArgs.shift And 1) <> 0 Then     ' Shift
                        ' Shift is bit 1 of the shift mask. Moving left stops at column 2, so the
                        ' tree and ID columns never become editable.
                        Col = eventArgs.colNum - 1
                        If Col >= 2 Then
                            ValidQueryCol = True
                        End If
                    Else
                        ' Example: in a grid with 5 columns, Tab from column 4 goes to 5, which is
                        ' not below Columns, so editing does not move.
                        Col = eventArgs.colNum + 1
                        If Col < .Columns Then
                            ValidQueryCol = True
                        End If
                    End If

                    eventArgs.key = 0   ' Disable the tab unindenting the line in the search text.
                ElseIf eventArgs.key = Keys.Return Then
                    ' Return -- restart editing at the same cell
                    ValidQueryCol = True

                    eventArgs.key = 0   ' Disable the default return handler
                End If

                If ValidQueryCol Then
                    If AddInSettings.ShowDebugMessages Then
                        oOutputPane.OutputString("Call EndEdit() in stSource_CEKeyDown()" & vbCrLf)
                    End If

                    ' EndEdit(True) commits the current edit first. A new edit starts only if that
                    ' succeeds and ShowSourceLine accepts the target row; the target cell's font
                    ' is used for the edit box.
                    If (.EndEdit(True)) Then
                        If (ShowSourceLine(Index)) Then
                            .ItemEditFont = .get_CellFont(Index, Col)
                            .StartEdit(Index, Col)
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            ' As in AfterEdit, a failure is shown instead of escaping the control's event.
            Dim fObj As New frmError
            fObj.ShowError(ex, "Unhandled error")
        End Try
    End Sub


End Class

' Moves translated strings between the project database and an Excel worksheet, and lets the user
' tick which languages take part. DoExport writes the used StringIDs down column A from row 3. For
' each ticked language it writes the name in row 1, the LCID in row 2 and the texts below.
' DoImport reads that same layout back and stores each cell through CurrentProject.StoreText. Both
' read the ticked state from the ItemDataTag flags of stLanguages, which ToggleLanguage flips on
' clicks and key presses, and both lock the wizard buttons while running.
Option Strict Off
Option Explicit On
Imports System.Globalization

Partial Public Class frmExcel
    Inherits System.Windows.Forms.Form

#Region "Private variables and methods"
    'array of flags to keep track of utilised StringIDs

    Private Sub DoImport()
        ' OldResponse holds the one answer to the unknown-ID prompt and is reused for every later
        ' unknown ID in every column; it is only read after the prompt has set it.
        Dim OldResponse As DialogResult
        OldResponse = DialogResult.Ignore
        Dim ws As Object
        Dim AskAddIds As Boolean
        Dim CanImport As Boolean
        Dim ImportRowCount As Integer
        Dim ImportColumnCount As Integer
        Dim Language As String
        Dim LanguageName As String
        Dim LanguageId As Integer
        Dim I As Integer
        Dim Cell_LanguageText As String
        Dim mSt As ADODB.Recordset
        Dim j As Integer
        Dim StringID As Integer
        Dim ImportedCount As Integer
        Dim rng As Object
        Dim LanguageCount As Integer

        Cursor = Cursors.WaitCursor
        Me.btCancel.Enabled = False
        Me.btHelp.Enabled = False
        Me.btNext.Enabled = False
        Me.btBack.Enabled = False
        Me.btFinish.Enabled = False
        Me.btStart.Enabled = False
        Try
            'Get Whatever is on the Excel worksheet
            ws = Me.ExcelWorkbook.Worksheets.Item(Me.cboWorksheet.Text)
            ' UsedRange's Cells are indexed from its own top-left corner, so the row and column
            ' numbers below match the sheet only when the data starts at A1, as DoExport writes
            ' it.
            rng = ws.UsedRange
            ImportRowCount = rng.Rows.Count
            ImportColumnCount = rng.Columns.Count

            ImportedCount = 0
            AskAddIds = True
            'check that at least one language is selected in the dialog
            LanguageCount = 0
            For I = 0 To stLanguages.ListCount - 1
                'count the enabled languages we have if the language list
                If stLanguages.ItemDataTag(I) = True Then LanguageCount = LanguageCount + 1
            Next
            ' With no language ticked nothing is read, but the status still ends as "Import
            ' complete".
            If LanguageCount > 0 Then
                'now we set up a progress bar...
                With Me.spProgress
                    .Text = MLString.ml_string(333, "Importing")
                    .Value = 0
                    'how many rows by how many cols?
                    .Maximum = LanguageCount * (ImportRowCount - 2)
                    .Minimum = 0
                End With
                'start looking at the cells in column 2
                For I = 2 To ImportColumnCount
                    'is this cell a Language ID?
                    Language = rng.Cells(2, I).Text
                    If IsNumeric(Language) Then
                        'yes it is
                        LanguageId = rng.Cells(2, I).Value
                        LanguageName = rng.Cells(1, I).Value
                        ' FindItemData looks up the list row whose item data equals the LCID; j is
                        ' then reused as the sheet row counter.
                        j = stLanguages.FindItemData(0, LanguageId)
                        'got to here so the language is defined
                        If stLanguages.ItemDataTag(j) = True Then
                            'yes they want to import it
                            'set the text box
                            spProgress.Text = LanguageName
                            With CurrentProject.Languages
                                'add a record for this lang in the project database
                                If Not .ExistsByLCID(LanguageId) Then
                                    .AddToPdb(New MyCultureInfo(New CultureInfo(LanguageId)), CurrentProject.Pdb)
                                    mLangAdded = True
                                End If
                            End With
                            For j = 3 To ImportRowCount
                                'read the StringID (Cell A - ie column 1)
                                StringID = rng.Cells(j, 1).Value
                                'read the string in the language column
                                Cell_LanguageText = rng.Cells(j, I).Text
                                'if the string ID isn't currently in the project then
                                'ask if we want to add it
                                mSt = CurrentProject.Pdb.Execute("SELECT Count(*) FROM GeneralIds WHERE StringID = " & StringID)
                                If mSt.Fields(0).Value > 0 Then
                                    'id in database
                                    CanImport = True
                                Else
                                    ' AskAddIds goes false after the first prompt, so the user is
                                    ' asked at most once per import. With Yes, an unknown ID gets
                                    ' its GeneralIds row while the first ticked column is read, so
                                    ' later columns find it and import it without asking; with No,
                                    ' it is skipped in every column.
                                    If AskAddIds Then
                                        AskAddIds = False
                                        OldResponse = clsMessage.ShowMessage(MLString.ml_string(334, "The Excel file contains String IDs not used in this project.") & vbNewLine & MLString.ml_string(335, "Do you want to import these unknown string IDs into the project database?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                    End If
                                    If OldResponse = DialogResult.Yes Then
                                        'must set up new record in database...
                                        CurrentProject.Pdb.Execute("INSERT INTO GeneralIds (StringID, DontTranslate,SourceCodeString)     VALUES (" & StringID & ", 0, 1 )")
                                        CanImport = True
                                    Else
                                        CanImport = False
                                    End If
                                End If
                                'so we have permission for the current string id ?
                                If CanImport Then
                                    'write to the project database
                                    CurrentProject.StoreText(StringID, LanguageId, Cell_LanguageText, True)
                                    ImportedCount = ImportedCount + 1
                                End If
                                'update the counter for the progress bar
                                With Me.spProgress
                                    ' The meter advances for every row, imported or skipped, so it
                                    ' reaches the per-language share set above.
                                    .Value = .Value + 1
                                End With
                                'check we haven't exceeded the 50 string limit for the unlicensed version
                                If (Not mIsLicensed And ImportedCount >= 50) Then
                                    spProgress.Text = MLString.ml_string(336, "Limited to 50 strings in the unlicensed version")
                                    GoTo FinishProcessing
                                End If
                            Next
                        End If
                    End If
                Next
            End If
            spProgress.Text = MLString.ml_string(337, "Import complete")
FinishProcessing:
        Catch ex As Exception
            ' The exception goes back to the caller, while Finally still restores the cursor and
            ' buttons.
            Throw ex
        Finally
            Me.btCancel.Enabled = True
            Me.btHelp.Enabled = True
            ' Next stays disabled after the run, unlike the other buttons.
            Me.btNext.Enabled = False
            Me.btBack.Enabled = True
            Me.btFinish.Enabled = True
            Me.btStart.Enabled = True
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Writes the ticked languages to the chosen worksheet and saves the workbook, optionally
    ''' filling gaps from the parent culture and the original language when ExportFallback is set.
    ''' </summary>
    Private Sub DoExport()
        Dim ws As Object
        Dim I As Integer
        Dim QueryDB As ADODB.Recordset
        Dim QueryDB2 As ADODB.Recordset
        Dim LanguageID As Integer
        Dim LanguageName As String
        Dim strText As String
        Dim j As Integer
        Dim StringID As Integer
        Dim Excel_row As Integer
        Dim Excel_column As Integer
        Dim LanguageCount As Integer
        ' STIDrowsHash maps each exported StringID to its sheet row, so texts read in any order
        ' still land on the matching row.
        Dim STIDrowsHash As New Collections.Hashtable
        Dim dbText As String
        Dim langCulture As CultureInfo
        Dim useText As Boolean
        Dim fallbackWarning As Char
        Dim cultureWarning As Char
        Dim fallbackRecordset As ADODB.Recordset

        Cursor = Cursors.WaitCursor
        Me.btCancel.Enabled = False
        Me.btHelp.Enabled = False
        Me.btNext.Enabled = False
        Me.btBack.Enabled = False
        Me.btFinish.Enabled = False
        Me.btStart.Enabled = False

        Try
            If AddInSettings.ShowDebugMessages Then
                mOutputPane.OutputString("frmExport.DoExport" & vbNewLine)
            End If

            'check that at least one of the selected languages is used
            LanguageCount = 0
            For I = 0 To stLanguages.ListCount - 1
                'count the language items in the language listbox
                If (stLanguages.ItemDataTag(I) = True) Then
                    LanguageCount = LanguageCount + 1
                End If
            Next
            If LanguageCount > 0 Then
                If AddInSettings.ShowDebugMessages Then
                    mOutputPane.OutputString(LanguageCount & " Languages" & vbNewLine)
                End If
                'create a new Excel activesheet or open an existing one
                If NewFile Then
                    If AddInSettings.ShowDebugMessages Then
                        mOutputPane.OutputString("Create new Excel worksheet" & vbNewLine)
                    End If
                    ' A new workbook's active sheet is renamed to the worksheet name chosen in
                    ' cboWorksheet.
                    Me.ExcelWorkbook = Me.ExcelApp.Workbooks.Add(-4167)
                    ws = Me.ExcelWorkbook.ActiveSheet
                    ws.Name = Me.cboWorksheet.Text
                Else
                    ' Worksheets.Item throws when no sheet has that name, and the Catch then adds
                    ' one and names it; an existing sheet is cleared so rows from an earlier
                    ' export don't mix with the new ones.
                    Try
                        If AddInSettings.ShowDebugMessages Then
                            mOutputPane.OutputString("Try to open existing worksheet: " & Me.cboWorksheet.Text & vbNewLine)
                        End If
                        ws = Me.ExcelWorkbook.Worksheets.Item(Me.cboWorksheet.Text)
                        ws.Cells.Clear()
                    Catch
                        If AddInSettings.ShowDebugMessages Then
                            mOutputPane.OutputString("Add new worksheet: " & Me.cboWorksheet.Text & vbNewLine)
                        End If
                        ws = Me.ExcelWorkbook.Worksheets.Add
                        ws.Name = Me.cboWorksheet.Text
                    End Try
                End If
                'make sure all cells are left aligned to prevent wrong appearance of numbers
                ws.Cells.HorizontalAlignment = -4131

                'write string ids, start in cell A3
                If AddInSettings.ShowDebugMessages Then
                    mOutputPane.OutputString("Write string IDs to first column" & vbNewLine)
                End If
                STIDrowsHash.Clear()
                Excel_row = 3
                ' mUsedIDs is indexed by StringID; each True entry takes the next row, so rows
                ' follow ascending StringID with no gaps, e.g. used IDs 5, 9 and 20 go to rows 3,
                ' 4 and 5.
                For StringID = LBound(Me.mUsedIDs) To UBound(Me.mUsedIDs)
                    If Me.mUsedIDs(StringID) Then
                        'remember the row in the excel sheet where we have written this string id
                        'using a hash table cause Add and Item methods are so fast
                        STIDrowsHash.Add(StringID, Excel_row)
                        ws.Cells(Excel_row, 1) = StringID
                        'increment row number
                        Excel_row = Excel_row + 1
                    End If
                Next

                If AddInSettings.ShowDebugMessages Then
                    mOutputPane.OutputString("Initialise the progress bar" & vbNewLine)
                End If
                'set up the progress bar - how many rows by how many cols?
                j = Excel_row - 3
                With Me.spProgress
                    .Text = MLString.ml_string(338, "Exporting")
                    .Value = 0
                    .Maximum = j * LanguageCount
                    .Minimum = 0
                End With
                ' The original-language texts are read once and shared by every language; the
                ' recordset stays Nothing when the project has no original language, which turns
                ' that last fallback off.
                If ExportFallback Then
                    'get strings in original language for resource fallback
                    If CurrentProject.OriginalLanguage Is Nothing Then
                        fallbackRecordset = Nothing
                    Else
                        If AddInSettings.ShowDebugMessages Then
                            mOutputPane.OutputString("Read strings in original language for resource fallback: " & CurrentProject.OriginalLanguage.CultureInfo.EnglishName & vbNewLine)
                        End If
                        fallbackRecordset = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE LanguageID = " & CurrentProject.OriginalLanguageID & " ORDER BY StringID")
                    End If
                End If
                'and start looking at the Excel cells in column 2
                Excel_column = 2
                ' Excel_column advances only for ticked languages, so they fill adjacent columns
                ' from B onward in list order.
                For I = 0 To stLanguages.ListCount - 1
                    If (stLanguages.ItemDataTag(I) = True) Then
                        'select the language
                        LanguageID = stLanguages.ItemData(I)
                        LanguageName = stLanguages.CellText(I, 0)
                        spProgress.Text = LanguageName
                        If AddInSettings.ShowDebugMessages Then
                            mOutputPane.OutputString("Start export: " & LanguageName & vbNewLine)
                        End If
                        ws.Cells(1, Excel_column) = LanguageName
                        ws.Cells(2, Excel_column) = LanguageID
                        'Get strings in selected language
                        QueryDB = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE LanguageID = " & LanguageID & " ORDER BY StringID")
                        If ExportFallback Then
                            If AddInSettings.ShowDebugMessages Then
                                mOutputPane.OutputString("Export with resource fallback" & vbNewLine)
                            End If
                            langCulture = New CultureInfo(LanguageID)
                            ' Only a specific culture gets a second recordset holding its parent
                            ' culture's texts; a neutral culture skips that step.
                            If langCulture.IsNeutralCulture Then
                                QueryDB2 = Nothing
                            Else
                                If AddInSettings.ShowDebugMessages Then
                                    mOutputPane.OutputString("Read strings for resource fallback: " & langCulture.Parent.EnglishName & vbNewLine)
                                End If
                                QueryDB2 = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts WHERE LanguageID = " & langCulture.Parent.LCID & " ORDER BY StringID")
                            End If
                            useText = False
                            ' Each exported ID is written once per language, taking the first text
                            ' found in this order: the language's own, its parent culture's, then
                            ' the original language's; an ID found nowhere gets an empty cell, and
                            ' the meter advances exactly j steps.
                            For Each StringID In STIDrowsHash.Keys
                                dbText = ""
                                useText = False
                                'try to find text in selected language
                                MoveFirstAndFind(QueryDB, "StringID = " & StringID)
                                If Not QueryDB.EOF Then
                                    dbText = QueryDB.Fields("LanguageText").Value
                                    useText = True
                                    If AddInSettings.ShowDebugMessages Then
                                        mOutputPane.OutputString("StringID: " & StringID & " - " & dbText & vbNewLine)
                                    End If
                                End If
                                'try to find text in neutral culture language
                                If (Not useText) AndAlso (QueryDB2 IsNot Nothing) Then
                                    MoveFirstAndFind(QueryDB2, "StringID = " & StringID)
                                    If Not QueryDB2.EOF Then
                                        dbText = QueryDB2.Fields("LanguageText").Value
                                        useText = True
                                        If AddInSettings.ShowDebugMessages Then
                                            mOutputPane.OutputString("StringID: " & StringID & " - (Fallback to neutral) - " & dbText & vbNewLine)
                                        End If
                                    End If
                                End If
                                'try to find text in original language
                                If (Not useText) AndAlso (fallbackRecordset IsNot Nothing) Then
                                    ' useText isn't set here because the original language is the
                                    ' last source tried.
                                    MoveFirstAndFind(fallbackRecordset, "StringID = " & StringID)
                                    If Not fallbackRecordset.EOF Then
                                        dbText = fallbackRecordset.Fields("LanguageText").Value
                                        If AddInSettings.ShowDebugMessages Then
                                            mOutputPane.OutputString("StringID: " & StringID & " - (Fallback to original) - " & dbText & vbNewLine)
                                        End If
                                    End If
                                End If
                                ' A text starting with an apostrophe or equals sign gets an extra
                                ' leading apostrophe, which Excel treats as a hidden text marker,
                                ' so e.g. =A1 is written as '=A1 and shows literally instead of
                                ' being evaluated or losing its own apostrophe.
                                If dbText.Length > 0 Then
                                    fallbackWarning = dbText.Chars(0)
                                    If (fallbackWarning = "'"c) OrElse (fallbackWarning = "="c) Then
                                        dbText = "'" & dbText
                                        If AddInSettings.ShowDebugMessages Then
                                            mOutputPane.OutputString("Leading inverted comma added for Excel" & vbNewLine)
                                        End If
                                    End If
                                End If
                                'get the right row out of the hashtable
                                Excel_row = STIDrowsHash(StringID)
                                ws.Cells(Excel_row, Excel_column) = dbText
                                With Me.spProgress
                                    .Value = .Value + 1
                                End With
                            Next
                        Else
                            If AddInSettings.ShowDebugMessages Then
                                mOutputPane.OutputString("Export without resource fallback" & vbNewLine)
                            End If
                            'go through this recordset and write the strings
                            Do While Not QueryDB.EOF
                                'get the StringID
                                StringID = QueryDB.Fields("StringId").Value
                                'only write this value if this string ID is used in the Excel file
                                If (Me.mUsedIDs(StringID)) Then
                                    'get the string text
                                    strText = QueryDB.Fields("LanguageText").Value
                                    If AddInSettings.ShowDebugMessages Then
                                        mOutputPane.OutputString("StringID: " & StringID & " - " & strText & vbNewLine)
                                    End If
                                    'see if we have any leading characters which might confuse Excel
                                    If strText.Length > 0 Then
                                        cultureWarning = strText.Chars(0)
                                        If (cultureWarning = "'"c) OrElse (cultureWarning = "="c) Then
                                            'add a leading inverted comma
                                            strText = "'" & strText
                                            If AddInSettings.ShowDebugMessages Then
                                                mOutputPane.OutputString("Leading inverted comma added for Excel" & vbNewLine)
                                            End If
                                        End If
                                    End If
                                    'get the right row out of the hashtable
                                    Excel_row = STIDrowsHash(StringID)
                                    ws.Cells(Excel_row, Excel_column) = strText
                                    With Me.spProgress
                                        .Value = .Value + 1
                                    End With
                                End If
                                'skip to next row in the database
                                QueryDB.MoveNext()
                            Loop
                            'make sure the progress meter goes to the end
                            With Me.spProgress
                                ' Skipped IDs don't move the meter, so it is set to the end of
                                ' this language's share; e.g. with j = 100, the second ticked
                                ' language (column 3) ends at 2 × 100 = 200.
                                .Value = (Excel_column - 1) * j
                            End With
                        End If
                        Excel_column = Excel_column + 1
                    End If
                Next
            End If
            ' The sheet reference is dropped before saving; a new workbook is saved under the name
            ' in txtFilename, an opened one is saved in place.
            ws = Nothing
            If Me.NewFile Then
                Me.ExcelWorkbook.SaveAs(Me.txtFilename.Text)
            Else
                Me.ExcelWorkbook.Save()
            End If
            Me.spProgress.Text = "Export complete"
        Finally
            Me.Cursor = Cursors.Default
            Me.btCancel.Enabled = True
            Me.btHelp.Enabled = True
            Me.btNext.Enabled = False
            Me.btBack.Enabled = True
            Me.btFinish.Enabled = True
            Me.btStart.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' A click toggles a language only when it hits a list item (index not -1) with button 1, in
    ''' area type 10 and column 0; errors are shown in frmError rather than leaving the control's
    ''' event handler.
    ''' </summary>
    Private Sub stLanguages_ItemClick(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ItemClickEvent) Handles stLanguages.ItemClick
        Dim errorForm As frmError
        Try
            With stLanguages
                If e.index <> -1 Then
                    If e.button = 1 Then
                        Select Case e.areaType
                            Case 10
                                If e.colNum = 0 Then ToggleLanguage(e.index)
                        End Select
                    End If
                End If
            End With
        Catch ex As Exception
            errorForm = New frmError
            errorForm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' ItemDataTag is the tick flag that DoImport and DoExport read; the column-0 picture mirrors
    ''' it, image 0 for off and image 1 for on.
    ''' </summary>
    Private Sub ToggleLanguage(ByVal Index As Integer)
        With Me.stLanguages
            If .ItemDataTag(Index) = True Then
                .ItemDataTag(Index) = False
                'was enabled - show disabled pic
                .CellPicture(Index, 0) = OLECvt.ToOLEPic(ilForStWorksheet.Images(0))
            Else
                .ItemDataTag(Index) = True
                'was disabled - show enabled pic
                .CellPicture(Index, 0) = OLECvt.ToOLEPic(ilForStWorksheet.Images(1))
            End If
        End With
        ' Ticking or unticking can change whether the wizard may move on, so Next is recomputed
        ' after every toggle.
        Me.btNext.Enabled = OkToGotoNextStep()
    End Sub

    ''' <summary>
    ''' Acts on the list's current item (ListIndex), toggling it when the key code is 32; with no
    ''' current item (-1) the key does nothing.
    ''' </summary>
    Private Sub stLanguages_KeyDownEvent(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_KeyDownEvent) Handles stLanguages.KeyDownEvent
        Dim Index As Integer
        Dim errorForm As frmError
        Try
            With stLanguages
                Index = .ListIndex
                If Index <> -1 Then
                    If e.keyCode = 32 Then ToggleLanguage(Index)
                End If
            End With
        Catch ex As Exception
            errorForm = New frmError
            errorForm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

#End Region
End Class

' Edits and displays translated texts for form-control properties in the Controls tree
' (stControls) and the source-string tree (stSource), keeping the project database, the shared
' rsTexts and rsProjProps recordsets and the tree cells in step. Tree edits enter through
' stControls_AfterEdit and go to UpdateOriginalStringControls for column 3 or to
' UpdateLanguageStringControls for a language column; both also write to the form designer. Each
' language column stores a marker in CellItemData: 0 means the language has its own text, a parent
' LCID means the text comes from the parent culture, and a negative value means the original text
' is shown. The redraw methods set these markers and the edit methods read and update them.
' Keyboard handlers move the editor between string rows and columns by queuing a chain of designer
' actions on ActionList.
Option Strict Off
Option Explicit On

Imports EnvDTE

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

#End Region

    ' Controls Tab: ADO Recordset for Project properties (Component/Name/ResourceName)

    ' Controls Tab: ADO Recordset for language texts (LanguageID, StringID, LanguageText)

    Private Sub PutLangTextForCtrl(ByVal CompName As String, ByVal PropName As String, ByVal ResourceName As String, ByVal LangId As Integer, ByVal Text As String, ByVal ContainsEscape As Boolean, ByRef StringID As Integer)
        Dim ssd As Boolean
        Dim dummy As Boolean
        ' With no StringID and empty text there is nothing to store, so no ID is created.
        ' Otherwise a missing ID is fetched through GetStringID and returned to the caller through
        ' the ByRef parameter. The (StringID, LangId) row in rsTexts is then updated, or added if
        ' it does not exist.
        If (StringID = -1 And Text = "") Then Exit Sub
        If (StringID = -1) Then
            StringID = GetStringID(CompName, PropName, ResourceName, dummy, ssd, True, ContainsEscape, False)
        End If
        ' This filter leaves at most the one row for this string and language, so EOF here means
        ' the row has to be added.
        rsTexts.Filter = "StringID = " & StringID & " AND LanguageID = " & LangId
        If rsTexts.EOF Then
            rsTexts.AddNew()
            rsTexts.Fields("StringID").Value = StringID
            rsTexts.Fields("LanguageID").Value = LangId
        End If
        rsTexts.Fields("LanguageText").Value = Text

        ' A failed Update is reported with the text and its length rather than rethrown, and the
        ' pending change is cancelled so the recordset stays usable.
        Try
            rsTexts.Update()
        Catch e As Exception
            rsTexts.CancelUpdate()
            clsMessage.ShowMessage(ml_string(258, "Error storing string in database:") & vbNewLine & ml_string(259, "Length = ") & Len(Text) & vbNewLine & ml_string(260, "String = ") & Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ' Update String Table display depending on currently selected language
    Private Sub UpdateLanguageColumnsForCtrl(ByVal StringID As Integer, ByVal PropIndex As Integer, ByVal Selected As Boolean)
        ' The filter limits rsTexts to this string's rows, so each MoveFirstAndFind below only
        ' searches the translations of one string. The original text is read from column 3, and
        ' every language column falls back to it.
        rsTexts.Filter = "StringID = " & StringID
        With stControls
            Dim OriginalText As String = .CellText(PropIndex, 3)
            Dim Ifd As Integer
            Dim Tempifd As Integer
            Dim TC As System.Drawing.Color
            Dim LangText As String
            ' For each project language the displayed text is chosen in this order: the language's
            ' own text, then the parent culture's text, then the original text. The item-data
            ' marker records which one was used.
            For Each L As MyCultureInfo In CurrentProject.Languages

                Ifd = L.ControlsColumn

                TC = System.Drawing.Color.Black

                LangText = OriginalText

                ' A row counts as a translation only if one exists and its LanguageText is not DB
                ' null. A null field is handled like a missing row.
                MoveFirstAndFind(rsTexts, "LanguageID = " & L.CultureInfo.LCID)
                If Not (rsTexts.EOF) AndAlso Not IsDBNull(rsTexts.Fields("LanguageText").Value) Then
                    LangText = rsTexts.Fields("LanguageText").Value
                    Tempifd = 0
                Else
                    ' A neutral culture has no parent to inherit from here, so it gets the marker
                    ' -1 and keeps the original text.
                    If L.CultureInfo.IsNeutralCulture Then
                        Tempifd = -1    'do not replace parentlanguage name
                    Else
                        Dim myParent As System.Globalization.CultureInfo
                        myParent = L.CultureInfo.Parent
                        MoveFirstAndFind(rsTexts, "LanguageID = " & myParent.LCID)
                        ' The marker is negative until the parent is found to have text. Example:
                        ' with parent LCID P, the marker is P if the parent has text and -P if it
                        ' does not, so an edit of the parent can later find every column that
                        ' depends on it.
                        Tempifd = -(myParent.LCID)
                        If Not (rsTexts.EOF) AndAlso Not IsDBNull(rsTexts.Fields("LanguageText").Value) Then
                            LangText = rsTexts.Fields("LanguageText").Value
                            Tempifd = myParent.LCID
                        End If
                    End If
                    ' Any text that is not the language's own, whether from the parent or the
                    ' original, is drawn dark gray.
                    TC = System.Drawing.Color.DarkGray
                End If
                .CellText(PropIndex, Ifd) = LangText
                .CellItemData(PropIndex, Ifd) = Tempifd
                ' In the original language's column, red means the stored text differs from the
                ' property's current text in column 3. This overrides both black and dark gray.
                If L Is CurrentProject.OriginalLanguage Then
                    If LangText <> .CellText(PropIndex, 3) Then
                        TC = System.Drawing.Color.Red
                    End If
                End If
                .CellForeColor(PropIndex, Ifd) = OLECvt.ToOleColor(TC)
                ' The background only reflects the Selected argument: white for selected rows,
                ' light gray for the others. Every language column gets the same background.
                If Selected Then
                    .CellBackColor(PropIndex, L.ControlsColumn) = OLECvt.ToOleColor(System.Drawing.Color.White)
                Else
                    .CellBackColor(PropIndex, L.ControlsColumn) = OLECvt.ToOleColor(System.Drawing.Color.LightGray)
                End If
            Next L
        End With
    End Sub

    ' Update String Table display depending on currently selected language
    Private Sub UpdateLanguageColumnsForSource(ByVal StringID As Integer, ByVal PropIndex As Integer)
        ' This has the same fallback and marker logic as UpdateLanguageColumnsForCtrl, but works
        ' on stSource. The original text is read from column 2, each language's SourceColumn is
        ' used, and no background colour is set.
        rsTexts.Filter = "StringID = " & StringID
        With stSource
            Dim OriginalText As String = .CellText(PropIndex, 2)
            Dim Ifd As Integer
            Dim Tempifd As Integer
            Dim TC As System.Drawing.Color
            Dim LangText As String
            For Each L As MyCultureInfo In CurrentProject.Languages

                Ifd = L.SourceColumn


                TC = System.Drawing.Color.Black

                LangText = OriginalText

                MoveFirstAndFind(rsTexts, "LanguageID = " & L.CultureInfo.LCID)
                If Not (rsTexts.EOF) AndAlso Not IsDBNull(rsTexts.Fields("LanguageText").Value) Then
                    LangText = rsTexts.Fields("LanguageText").Value
                    Tempifd = 0
                Else
                    If L.CultureInfo.IsNeutralCulture Then
                        Tempifd = -1    'do not replace parentlanguage name
                    Else
                        Dim myParent As System.Globalization.CultureInfo
                        myParent = L.CultureInfo.Parent
                        MoveFirstAndFind(rsTexts, "LanguageID = " & myParent.LCID)
                        Tempifd = -(myParent.LCID)
                        If Not (rsTexts.EOF) AndAlso Not IsDBNull(rsTexts.Fields("LanguageText").Value) Then
                            LangText = rsTexts.Fields("LanguageText").Value
                            Tempifd = myParent.LCID
                        End If
                    End If
                    TC = Color.DarkGray
                End If
                .CellText(PropIndex, Ifd) = LangText
                .CellItemData(PropIndex, Ifd) = Tempifd
                If L Is CurrentProject.OriginalLanguage Then
                    If LangText <> .CellText(PropIndex, 2) Then
                        TC = Color.Red
                    End If
                End If
                .CellForeColor(PropIndex, Ifd) = OLECvt.ToOleColor(TC)
            Next L
        End With
    End Sub

    ''' <summary>
    ''' Before a new string is created, an existing StringID with the same original-language text is
    ''' reused. This lets identical texts share one ID. A new ID is created only when no match is
    ''' found.
    ''' </summary>
    Private Sub NewPropertyWithString(ByVal CompName As String, ByVal PropName As String, ByVal ResourceName As String, ByVal Text As String, ByRef StringID As Integer)
        Dim ContainsEscape As Boolean = False

        ' ContainsEscape is always False here, so only IDs stored with SourceCodeString False can
        ' match.
        StringID = GetExistingStringIdForText(Text, ContainsEscape)
        If StringID = -1 Then
            PutLangTextForCtrl(CompName, PropName, ResourceName, CurrentProject.OriginalLanguageID, Text, ContainsEscape, StringID)
        Else
            AddPropertyWithExistingStringId(CompName, PropName, ResourceName, StringID)
        End If

    End Sub


    Private Function GetExistingStringIdForText(ByVal Text As String, ByVal ContainsEscape As Boolean) As Integer
        Dim SearchStr As String
        Dim TempRS As ADODB.Recordset
        Dim StringID As Integer = -1

        ' Empty text never matches, and the function then returns -1.
        If Text <> "" Then
            SearchStr = Replace(Text, "'", "''")
            ' Quotes are doubled so they stay inside the SQL literal. Each pipe is replaced by a
            ' closing quote, a Chr(124) concatenation and a new opening quote, so the pipe
            ' character never appears inside the literal itself.
            SearchStr = Replace(SearchStr, "|", "' & Chr(124) & '")
            TempRS = CurrentProject.Pdb.Execute("SELECT T.StringID, T.LanguageText " & _
                           " FROM GeneralTexts T, " & _
                           "      GeneralIds   I" & _
                           " WHERE T.StringID = I.StringID" & _
                           "   AND I.SourceCodeString = " & ContainsEscape & "" & _
                           "   AND T.LanguageText = '" & SearchStr & "'" & _
                           "   AND T.LanguageID = " & CurrentProject.OriginalLanguageID & _
                           " ORDER BY T.StringID")

            ' The query is sorted by StringID, and each row is checked again with VB's = against
            ' the unescaped Text. The first exact match, which is the lowest ID, wins. If no row
            ' passes the check, the result stays -1.
            Do While Not TempRS.EOF
                If TempRS.Fields("LanguageText").Value = Text Then
                    StringID = TempRS.Fields("StringID").Value
                    Exit Do
                End If
                TempRS.MoveNext()
            Loop
            TempRS.Close()

        End If

        GetExistingStringIdForText = StringID

    End Function

    ''' <summary>
    ''' The property row is found by component and property name. If there is none, it is created
    ''' with its resource name and marked Selected. Both new and existing rows then get the given
    ''' StringID and are saved at once.
    ''' </summary>
    Private Sub AddPropertyWithExistingStringId(ByVal CompName As String, ByVal PropName As String, ByVal ResourceName As String, ByVal StringID As Integer)

        rsProjProps.Filter = "Component = '" & CompName & "' AND Name = '" & PropName & "'"
        If rsProjProps.EOF Then

            rsProjProps.AddNew()
            rsProjProps.Fields("Component").Value = CompName
            rsProjProps.Fields("Name").Value = PropName
            rsProjProps.Fields("ResourceName").Value = ResourceName
            rsProjProps.Fields("Selected").Value = True
        End If

        rsProjProps.Fields("StringID").Value = StringID
        rsProjProps.Update()

    End Sub

    ''' <summary>
    ''' Only column 0 of rows at level 2 or deeper shows the component and full property name. Rows
    ''' where FullPropName is empty get no tooltip.
    ''' </summary>
    Private Sub stControls_ToolTipCell(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ToolTipCellEvent) Handles stControls.ToolTipCell
        Try
            With stControls
                Dim type As enumNodeType = .ItemData(e.itemIndex)

                If e.colNum = 0 Then
                    If .ItemLevel(e.itemIndex) >= 2 Then

                        Dim con As ControlsNodeInfo

                        con = ControlsInfoArray.GetForIndex(e.itemIndex)
                        If con.FullPropName.Length > 0 Then
                            e.text = con.ComponentName & vbCrLf & con.FullPropName
                        End If
                    End If
                ElseIf CompareToResXMode Then
                    ' In ResX compare mode, the language cells of simple-property and string-array
                    ' rows show the database text from the cell next to the ResX text kept in the
                    ' cell's item-data string.
                    If e.colNum >= 3 Then
                        If type = enumNodeType.ntSimpleProperty OrElse type = enumNodeType.ntStringArrayElement Then
                            e.text = "DB:" & .CellText(e.itemIndex, e.colNum) & vbCrLf & "ResX:" & .CellItemDataString(e.itemIndex, e.colNum)
                        End If
                    End If
                End If

            End With
        Catch ex As Exception
            Dim frm As New frmError()
            frm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Only the first four fixed columns have header tooltips. Language columns fall through the
    ''' Select and get no text.
    ''' </summary>
    Private Sub stControls_ToolTipColumn(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ToolTipColumnEvent) Handles stControls.ToolTipColumn
        Try
            Select Case e.colNum
                Case 0
                    e.text = ml_string(261, "Name of the Component, Control or Property")
                Case 1
                    e.text = ml_string(262, "Class name of the Control")
                Case 2
                    e.text = ml_string(263, "ID number used for this text string")
                Case 3
                    e.text = ml_string(264, "Current text stored in the property")
            End Select
        Catch ex As Exception
            Dim frm As New frmError()
            frm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Private Sub stControls_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles stControls.ClickEvent
        Try


        Catch ex As Exception
            Dim frm As New frmError()
            frm.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' The new original text is first written to the designer. Then the tree's colours and fallback
    ''' columns are updated, and finally the text is saved to ControlsScanResults for this scan row.
    ''' </summary>
    Private Sub UpdateOriginalStringControls(ByVal Index As Integer, ByVal NewText As String)
        Dim ifd As Integer

        With stControls
            Dim con As ControlsNodeInfo = ControlsInfoArray.GetForIndex(Index)

            StoreSingleStringToDesigner(Index, Nothing, NewText)

            Dim ColNum As Integer = CurrentProject.OriginalLanguage.ControlsColumn
            ' The original-language column is compared with the new text before column 3 is
            ' overwritten. It turns red when its stored translation no longer matches the
            ' original.
            Dim IsOriginal As Boolean = (NewText = .CellText(Index, ColNum))
            ' IIf evaluates both colour conversions and returns an Object, so CUInt is needed to
            ' turn the result back into the colour value the cell expects.
            .CellForeColor(Index, ColNum) = CUInt(IIf(IsOriginal, OLECvt.ToOleColor(Color.Black), OLECvt.ToOleColor(Color.Red)))

            ' Keep original text in tree for now
            .CellText(Index, 3) = NewText

            ' Update all other columns as well
            For ifd = 4 To .Columns - 1
                ' Only columns with a negative marker, meaning they show the original text, are
                ' given the new text. Columns with their own text (0) or with parent text (a
                ' positive LCID) keep what they show.
                If .CellItemData(Index, ifd) < 0 Then
                    .CellText(Index, ifd) = NewText
                End If
            Next

            ' Single quotes are doubled because the text is put straight into the SQL literal
            ' below.
            Dim tstr As String = Replace(NewText, "'", "''")

            CurrentProject.Pdb.Execute("UPDATE ControlsScanResults SET " & _
             "OriginalText = '" & tstr & "'" & _
             " WHERE ControlsScanID = " & con.ControlsScanID)
        End With
    End Sub

    ''' <summary>
    ''' Stores one language's text for one tree row and returns how the shared-ID question was
    ''' answered. Cancel means nothing was stored, and the caller then restores the old cell text.
    ''' </summary>
    Private Function UpdateLanguageStringControls(ByVal Index As Integer, ByVal Column As Integer, ByVal NewText As String, Optional ByVal AllowPersitant As Boolean = False) As System.Windows.Forms.DialogResult
        Dim MultipleOccurrences As DialogResult

        With stControls
            Dim ParentLangID As Integer
            Dim ifd As Integer
            Dim LangData As Integer

            Dim con As ControlsNodeInfo = ControlsInfoArray.GetForIndex(Index)

            Dim ci As MyCultureInfo = CurrentProject.Languages.GetByControlsColumn(Column)
            ' If the license check fails, the function returns Cancel, so the edit is rejected
            ' before anything is written.
            If Not CheckLicenseOnEdit() Then
                Return DialogResult.Cancel
            End If

            Dim CompName As String = con.FullPropName
            Dim PropName As String = con.ComponentName
            Dim StringID As Integer = con.StringID
            Dim ResourceName As String = con.ResourceName

            ' A property with no ID and an empty new text needs nothing stored. The function exits
            ' and returns the default value, DialogResult.None.
            If StringID = -1 AndAlso NewText.Length = 0 Then
                Exit Function
            End If

            ' A property without an ID gets a fresh one, which is linked to the property and shown
            ' in column 2. Ignore marks that no other properties can share it.
            If StringID = -1 Then
                StringID = CurrentProject.GetNewStringID(False)
                CurrentProject.StoreStringIdForProperty(PropName, CompName, ResourceName, StringID)
                If AddInSettings.ShowDebugMessages Then
                    oOutputPane.OutputString("New StringID:" & StringID & vbCrLf)
                End If
                con.StringID = StringID
                .CellText(Index, 2) = CStr(StringID)
                MultipleOccurrences = DialogResult.Ignore
            Else
                ' An existing ID may be used by other properties. The answer decides what happens:
                ' No clones the ID so only this property changes, Yes or Retry copy the text to
                ' the other users, and Cancel aborts.
                MultipleOccurrences = CheckForMultipleUse(StringID, True, Index, NewText, AllowPersitant, False)
                If AddInSettings.ShowDebugMessages Then
                    oOutputPane.OutputString("CheckForMultipleUse() returns " & MultipleOccurrences.ToString() & vbCrLf)
                End If

                If MultipleOccurrences = DialogResult.No Then
                    StringID = CurrentProject.CloneStringId(StringID)
                    CurrentProject.StoreStringIdForProperty(PropName, CompName, ResourceName, StringID)
                    con.StringID = StringID
                    .CellText(Index, 2) = CStr(StringID)
                End If
            End If

            ' Cancel returns before any text is stored, so a cloned or new ID linked above may
            ' remain without text.
            If MultipleOccurrences = DialogResult.Cancel Then
                Return DialogResult.Cancel
            End If

            If AddInSettings.ShowDebugMessages Then
                oOutputPane.OutputString("Store string in project database" & vbCrLf)
                oOutputPane.OutputString("StringID: " & StringID & vbCrLf)
                oOutputPane.OutputString("LocaleID: " & ci.CultureInfo.LCID & vbCrLf)
                oOutputPane.OutputString("Text: " & NewText & vbCrLf)
            End If

            ' Do not update original (code) strings for Smart Device projects
            If CurrentProject.SmartDeviceProject Then
                ' In Smart Device projects the text is only stored in the database, and the
                ' designer is not touched.
                CurrentProject.StoreText(StringID, ci.CultureInfo.LCID, NewText, True)
            Else
                CurrentProject.StoreText(StringID, ci.CultureInfo.LCID, NewText, False)
                StoreSingleStringToDesigner(Index, ci.CultureInfo, NewText)
            End If

            ' Only Yes and Retry push the new text to every other property that shares this
            ' StringID.
            If MultipleOccurrences = DialogResult.Yes OrElse MultipleOccurrences = DialogResult.Retry Then
                UpdateMultipleOccurrences(StringID, True, Index, ci, NewText, False, 0)
            End If

            ' Update tree with correct color and language data
            .CellText(Index, Column) = NewText
            ' The column now holds the language's own text, so its marker is 0 and its colour is
            ' black. The exception is the original language, which is shown red when it differs
            ' from column 3.
            .CellItemData(Index, Column) = 0
            .CellForeColor(Index, Column) = OLECvt.ToOleColor(Color.Black)    ' Translated
            If ci Is CurrentProject.OriginalLanguage AndAlso NewText <> .CellText(Index, 3) Then
                .CellForeColor(Index, Column) = OLECvt.ToOleColor(Color.Red) ' Not Translated
            End If

            ' If we edited a language-neutral culture then also change all sublanguages of
            ' the neutral culture
            If ci.CultureInfo.IsNeutralCulture Then
                ' When a neutral culture is edited, the specific cultures under it change too.
                ' Every column whose marker is the neutral LCID, or its negative, takes the new
                ' text, and its marker is set to that LCID to show the text is inherited.
                ParentLangID = ci.CultureInfo.LCID
                For ifd = 4 To .Columns - 1
                    LangData = .CellItemData(Index, ifd)
                    If LangData = ParentLangID OrElse LangData = -ParentLangID Then
                        .CellText(Index, ifd) = NewText
                        .CellItemData(Index, ifd) = ParentLangID
                    End If
                Next
            End If
        End With

        Return MultipleOccurrences
    End Function

    ''' <summary>
    ''' Works like UpdateLanguageStringControls, but writes the same text for every project
    ''' language. It passes True to StoreText for each language and never writes to the designer.
    ''' </summary>
    Private Function UpdateAllLanguageStringsControls(ByVal Index As Integer, ByVal NewText As String, Optional ByVal AllowPersitant As Boolean = False) As System.Windows.Forms.DialogResult
        Dim MultipleOccurrences As DialogResult

        With stControls
            Dim ci As MyCultureInfo

            Dim con As ControlsNodeInfo = ControlsInfoArray.GetForIndex(Index)

            If Not CheckLicenseOnEdit() Then
                Return DialogResult.Cancel
            End If

            Dim CompName As String = con.FullPropName
            Dim PropName As String = con.ComponentName
            Dim StringID As Integer = con.StringID
            Dim ResourceName As String = con.ResourceName

            ' With no ID and an empty text, the function exits without storing anything and
            ' returns DialogResult.None.
            If StringID = -1 AndAlso NewText.Length = 0 Then
                Exit Function
            End If

            If StringID = -1 Then
                StringID = CurrentProject.GetNewStringID(False)
                CurrentProject.StoreStringIdForProperty(PropName, CompName, ResourceName, StringID)
                con.StringID = StringID
                .CellText(Index, 2) = CStr(StringID)
                MultipleOccurrences = DialogResult.Ignore
            Else
                MultipleOccurrences = CheckForMultipleUse(StringID, True, Index, NewText, AllowPersitant, False)
                If MultipleOccurrences = DialogResult.No Then
                    StringID = CurrentProject.CloneStringId(StringID)
                    CurrentProject.StoreStringIdForProperty(PropName, CompName, ResourceName, StringID)
                    con.StringID = StringID
                    .CellText(Index, 2) = CStr(StringID)
                End If
            End If

            If MultipleOccurrences = DialogResult.Cancel Then
                Return DialogResult.Cancel
            End If

            ' Each language gets the text as its own, so each column's marker becomes 0. Only the
            ' original-language column gets a colour check against column 3.
            For Each ci In CurrentProject.Languages

                CurrentProject.StoreText(StringID, ci.CultureInfo.LCID, NewText, True)

                If ci Is CurrentProject.OriginalLanguage Then
                    Dim IsOriginal As Boolean = (NewText = .CellText(Index, 3))
                    .CellForeColor(Index, ci.ControlsColumn) = CUInt(IIf(IsOriginal, OLECvt.ToOleColor(Color.Black), OLECvt.ToOleColor(Color.Red)))
                End If

                ' For Yes or Retry, the update of shared occurrences runs once for each language,
                ' because the text was stored for every language.
                If MultipleOccurrences = DialogResult.Yes OrElse MultipleOccurrences = DialogResult.Retry Then
                    UpdateMultipleOccurrences(StringID, True, Index, ci, NewText, False, 0)
                End If

                ' Update tree with correct color and language data
                .CellText(Index, ci.ControlsColumn) = NewText
                .CellItemData(Index, ci.ControlsColumn) = 0
            Next
        End With

        Return MultipleOccurrences
    End Function

    Private Sub stControls_AfterEdit(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_AfterEditEvent) Handles stControls.AfterEdit
        Try

            Dim i As Integer
            Dim OldText As String
            Dim DataVal As Integer
            Dim result As DialogResult
            Dim oldContainsEscape As Boolean
            Dim ContainsEscape As Boolean
            Dim con As ControlsNodeInfo


            i = e.index


            With stControls

                ' Column 3 holds the original text. Editing it is refused in Smart Device
                ' projects, and cancelling the event keeps the old cell text.
                If e.colNum = 3 AndAlso CurrentProject.SmartDeviceProject Then
                    clsMessage.ShowMessage("Can't update original text in Smart Device projects", MessageBoxButtons.OK, MessageBoxIcon.None)
                    e.cancel = True
                    Exit Sub
                End If

                OldText = .CellText(i, e.colNum)
                ' The marker is read before the edit is applied. A nonzero marker means the cell
                ' showed text that was not the language's own.
                DataVal = .CellItemData(i, e.colNum)
                If AddInSettings.ShowDebugMessages Then
                    oOutputPane.OutputString("After edit: Controls Tab, Row=" & CStr(e.index) & ", Column=" & CStr(e.colNum) & vbCrLf)
                    oOutputPane.OutputString("Old text: " & OldText & vbCrLf)
                    oOutputPane.OutputString("New text: " & e.newString & vbCrLf)
                End If
                ' The edit is stored when the text changed, or when the cell showed inherited or
                ' original text. In the second case, accepting the displayed text unchanged turns
                ' it into the language's own text.
                If DataVal <> 0 OrElse OldText <> e.newString Then

                    ' For the two listed project kinds, a text that gains an escape character,
                    ' when the old one had none, is checked for mixed use of its StringID.
                    Select Case CurrentProject.Project.Kind
                        Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}"
                            oldContainsEscape = ContainsEscapeCharacter(OldText)
                            ContainsEscape = ContainsEscapeCharacter(e.newString)
                            If ContainsEscape And Not oldContainsEscape Then
                                con = ControlsInfoArray.GetForIndex(i)
                                CheckForMixedUsage(con.StringID, True)
                            End If
                    End Select

                    If e.colNum = 3 Then
                        ' Update original string
                        UpdateOriginalStringControls(i, e.newString)
                    Else    ' Update a single field
                        result = UpdateLanguageStringControls(i, e.colNum, e.newString)
                        ' If the edit was cancelled, for example by declining the shared-ID prompt
                        ' or failing the license check, the cell is reset to its previous text.
                        If result = DialogResult.Cancel Then
                            e.newString = OldText
                        End If
                    End If
                End If
            End With

        Catch ex As Exception
            Dim frm As New frmError()
            frm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Private Sub stControls_KeyDownEvent(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_KeyDownEvent) Handles stControls.KeyDownEvent
        Try
            Dim i As Integer

            i = stControls.ListIndex

            Select Case e.keyCode
                Case &H20   ' VK_SPACE
                    ' Bit 1 of the shift mask is Shift. Shift+Space toggles the hidden flag, and
                    ' Space alone toggles the translate flag of the current row.
                    If (e.shift And 1) <> 0 Then
                        Me.ToggleHiddenProperty(i)
                    Else
                        Me.ToggleTranslateProperty(i)
                    End If
                    ' Setting the key code to 0 consumes the key, so the tree does not also handle
                    ' Space, Left or Right itself.
                    e.keyCode = 0
                Case &H25   ' VK_LEFT
                    stControls.Collapse(i, True)
                    e.keyCode = 0
                Case &H27   ' VK_RIGHT
                    stControls.Expand(i, True, False)
                    e.keyCode = 0
            End Select

        Catch ex As Exception
            Dim frm As New frmError()
            frm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Handles keys pressed inside the cell editor. Up and Down look for the next string row, Tab
    ''' picks the next or previous column, and Return stays on the current cell. When a target is
    ''' found, the edit ends and a chain of designer actions reopens the editor at the new place.
    ''' </summary>
    Private Sub stControls_CEKeyDown(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_CEKeyDownEvent) Handles stControls.CEKeyDown
        Try
            With stControls
                Dim j As Integer

                Dim NewCol As Integer
                Dim Done As Boolean
                Dim Type As enumNodeType

                Dim con As ControlsNodeInfo
                Dim pit As ProjectItem

                j = e.index
                NewCol = e.colNum

                ' Find a string node
                Done = False


                If e.key = 38 Or e.key = 40 Then    'vbKeyUp = 38 - vbKeyDown = 40
                    ' Up and Down skip rows that are not simple properties or string-array
                    ' elements. If the tree runs out of shown rows, j becomes -1, Done stays False
                    ' and the editor is not moved.
                    Do While (j <> -1) And Not Done
                        If e.key = 38 Then          'vbKeyUp = 38
                            j = .GetPrevShown(j)
                        Else                        'vbKeyDown = 40
                            j = .GetNextShown(j)
                        End If
                        If j <> -1 Then
                            Type = .ItemData(j)
                            If Type = enumNodeType.ntStringArrayElement Or Type = enumNodeType.ntSimpleProperty Then
                                Done = True
                            End If
                        End If
                    Loop
                    e.key = 0
                ElseIf e.key = 9 Then           'vbKeyTab = 9
                    If (e.shift And 1) <> 0 Then
                        NewCol = e.colNum - 1
                        ' Shift+Tab can move to any language column above 3. It can reach column 3
                        ' only outside Smart Device projects, because the original text cannot be
                        ' edited there. Column 2 and below are never targets.
                        If NewCol > 3 Then
                            Done = True
                        ElseIf Not CurrentProject.SmartDeviceProject And NewCol = 3 Then
                            Done = True
                        End If
                    Else
                        NewCol = e.colNum + 1
                        ' Tab moves right only while a column exists. On the last column it does
                        ' nothing.
                        If NewCol < .Columns Then
                            Done = True
                        End If
                    End If
                    e.key = 0
                ElseIf e.key = 13 Then          'vbKeyReturn = 13
                    Done = True
                    e.key = 0

                End If

                If Done Then
                    If AddInSettings.ShowDebugMessages Then
                        oOutputPane.OutputString("Call EndEdit() in stControls_CEKeyDown()" & vbCrLf)
                    End If
                    ' If the current edit cannot be ended, nothing is queued and the editor stays
                    ' where it is.
                    If Not (.EndEdit(True)) Then Exit Sub
                    con = ControlsInfoArray.GetForIndex(j)
                    pit = GetPit(con.ComponentName)
                    MouseClickColumn = NewCol
                    MouseClickIndex = j
                    MouseClickLang = Nothing
                    ' Only language columns (above 3) have a designer language. Column 3 passes
                    ' Nothing, so the designer is set to no particular language.
                    If MouseClickColumn > 3 Then
                        MouseClickLang = CurrentProject.Languages.GetByControlsColumn(MouseClickColumn)
                    End If
                    ' The order of the actions matters: the designer for the component is
                    ' activated, its language is set, a short delay follows, and then the control
                    ' is selected and editing starts. DoNextAction starts the chain, and the
                    ' target is read from the MouseClick fields.
                    ActionList = New clsActionList
                    ActionList.AddNewPitAction(enumActionType.atActivateDesignerForPit, pit)
                    ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, MouseClickLang)
                    ActionList.AddNewAction(enumActionType.atDelay50ms)
                    ActionList.AddNewAction(enumActionType.atSelectControl)
                    ActionList.AddNewAction(enumActionType.atStartEdit)
                    DoNextAction()
                End If
            End With

        Catch ex As Exception
            Dim frm As New frmError()
            frm.ShowError(ex, "Unhandled error")
        End Try

    End Sub
End Class

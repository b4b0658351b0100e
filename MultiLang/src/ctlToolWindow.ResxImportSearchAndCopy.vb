' Imports string property values from open designers into the controls grid, searches the controls
' and source-code grids, finds the source-tree row for the editor caret, copies current text into
' a language, and deletes ResX files for a culture. The import is queued:
' ImportFromResxForControlsAsync only builds an action list and starts it with DoNextAction.
' ImportFromResxForControlsSingleCulture, ImportPropertyNodes and ImportPropertySingleText pass a
' ByRef LicenseFailed flag down and back up, so a failed license check stops every loop above it.
' Grid rows in stControls and stSource are paired with entries in ControlsInfoArray and
' SourceInfoArray, fetched with the same row index. Search options and direction live in
' SearchInfo, which SearchNext and SearchPrev set before SearchNextOrPrev runs.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.Resources
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports EnvDTE
Imports VSLangProj

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds the action queue and then starts it. Each component in the Properties table that
    ''' resolves to a project item gets an open-designer action. Then, for each selected language,
    ''' it gets a set-language, a component-count check and a property import. It ends with a reset
    ''' of the designer language to Nothing and a conditional close.
    ''' </summary>
    Private Sub ImportFromResxForControlsAsync()
        Dim NrRows As Integer
        Dim rst As ADODB.Recordset
        Dim CompName As String
        Dim PIT As ProjectItem
        Dim mci As MyCultureInfo

        ' Assigning a new list replaces whatever queue the field held before.
        ActionList = New clsActionList

        EnableUserInterface(False)
        ShowProgressBar()

        'Count number of rows in properties table
        rst = CurrentProject.Pdb.Execute("SELECT DISTINCT Component FROM Properties")
        NrRows = ProgressMaxForResXForControls(rst)
        ' The progress total counts each row once per selected language, since every language
        ' repeats the per-row work: 40 rows and 3 languages give 120 steps.
        NrRows = NrRows * SelectedLanguages.Count

        If NrRows > 0 Then
            InitProgressBar(NrRows, ml_string(282, "Importing Properties"))

            ' The recordset was handed to ProgressMaxForResXForControls first, so it is rewound
            ' before the components are walked.
            MoveFirst(rst)
            Do While Not rst.EOF
                CompName = CType(rst.Fields("Component").Value, String)


                ' Components with no matching project item are skipped without a message, and no
                ' actions are queued for them.
                PIT = GetPit(CompName)
                If Not PIT Is Nothing Then

                    ActionList.AddNewPitAction(enumActionType.atOpenDesignerForPit, PIT)
                    For Each mci In SelectedLanguages
                        ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, mci)
                        ActionList.AddNewAction(enumActionType.atCheckComponentCount)
                        ActionList.AddNewAction(enumActionType.atImportProperties)
                    Next
                    ' After the last language, the designer language is set back to Nothing before
                    ' the conditional close is queued.
                    ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, Nothing)
                    ActionList.AddNewAction(enumActionType.atCloseConditional)
                End If

                rst.MoveNext()
            Loop
        End If

        ' Runs even when nothing was queued, for example when the Properties table is empty.
        DoNextAction()
    End Sub

    ''' <summary>
    ''' Imports one culture for one component. It finds the component's node in stControls and, for
    ''' each row directly under it, looks up the designer component named by that row's FullPropName
    ''' in the host container. It then imports that row's property subtree. The loop stops as soon
    ''' as LicenseFailed comes back True.
    ''' </summary>
    Private Sub ImportFromResxForControlsSingleCulture(ByVal mci As MyCultureInfo, ByVal CompName As String, ByVal oHost As IDesignerHost, ByRef LicenseFailed As Boolean)
        With stControls

            Dim CompIndex As Integer
            Dim PropIndex As Integer
            Dim oCni As ControlsNodeInfo
            Dim Ctrl As Object
            Dim NodeType As enumNodeType
            Dim FullPropName As String

            ' CompIndex is filled ByRef. A value of -1 means the component has no node in the
            ' tree, so nothing is imported.
            IndexForComponentInControlsTree(CompName, CompIndex)

            If CompIndex <> -1 Then
                PropIndex = .FirstDependent(CompIndex)
                Do While PropIndex <> -1 And Not LicenseFailed
                    NodeType = CType(.ItemData(PropIndex), enumNodeType)
                    oCni = ControlsInfoArray.GetForIndex(PropIndex)
                    FullPropName = oCni.FullPropName
                    ' Components are found by name in the designer container. A missing one is
                    ' reported as an error, and the loop goes on to the next row.
                    Ctrl = oHost.Container.Components(FullPropName)
                    If Ctrl Is Nothing Then
                        AddError(ml_string(278, "Failed to get property descriptor for ") & FullPropName)
                    Else
                        ImportPropertyNodes(PropIndex, mci, Ctrl, LicenseFailed)
                    End If
                    ' One progress step per row at this level, whether or not the import
                    ' succeeded.
                    IncrementProgressBar()

                    PropIndex = .NextSibling(PropIndex)
                Loop
            End If
        End With
    End Sub

    ''' <summary>
    ''' Walks the rows below ParentIndex and compares each string cell in the language column with
    ''' the live value read from Ctrl through TypeDescriptor. Only values that differ are written.
    ''' For child objects it recurses with the object returned by GetChildViaPropertyDescriptor, so
    ''' Ctrl always belongs to the tree level being walked. Rows already handled by array or child
    ''' processing are skipped by moving Index forward inside the loop.
    ''' </summary>
    Private Sub ImportPropertyNodes(ByVal ParentIndex As Integer, ByVal mci As MyCultureInfo, ByVal Ctrl As Object, ByRef LicenseFailed As Boolean)
        Dim PropCount As Integer
        Dim LastPropIndex As Integer
        Dim Index As Integer
        Dim oCni As ControlsNodeInfo
        Dim NodeType As enumNodeType
        Dim CtrlText As String
        Dim Prop As PropertyDescriptor
        Dim ArrayCount As Integer
        Dim ArrayIndex As Integer
        Dim Ctrl1 As Object
        Dim CurrentText As String
        Dim Children As String()
        Dim ChildText As String
        Dim LangColumn As Integer
        LangColumn = mci.ControlsColumn
        With stControls
            ' PropCount rows directly after ParentIndex make up its subtree, so the loop covers
            ' that whole contiguous block of descendants.
            PropCount = .DependentCount(ParentIndex, 1)

            For Index = ParentIndex + 1 To ParentIndex + PropCount
                NodeType = CType(.ItemData(Index), enumNodeType)
                oCni = ControlsInfoArray.GetForIndex(Index)
                Select Case NodeType
                    Case enumNodeType.ntSimpleProperty, enumNodeType.ntSimplePropertyDisabled
                        CtrlText = .CellText(Index, CShort(LangColumn))
                        ' The property is looked up by its simple name on the current object, not
                        ' by the full dotted name, because Ctrl is already the owner at this
                        ' level.
                        Prop = TypeDescriptor.GetProperties(Ctrl)(oCni.SimpleName)
                        If Prop Is Nothing Then
                            AddError(ml_string(278, "Failed to get property descriptor for ") & oCni.FullPropName)
                        Else
                            Try
                                CurrentText = CStr(Prop.GetValue(Ctrl))
                                ' A Nothing value from the getter becomes an empty string, so an
                                ' unset property compares equal to an empty cell instead of
                                ' failing on Equals.
                                If CurrentText Is Nothing Then CurrentText = ""
                                ' String.Equals is an ordinal, case-sensitive comparison, so a
                                ' value of OK against a cell holding Ok is imported.
                                If CurrentText.Equals(CtrlText) = False Then
                                    ImportPropertySingleText(mci, Index, CurrentText, LicenseFailed)
                                End If
                            Catch ex As Exception
                                AddError(ml_string(283, "Failed to read property ") & oCni.FullPropName)
                            End Try
                        End If

                    Case enumNodeType.ntStringArrayObject, enumNodeType.ntStringArrayElementDisabled
                        ' For array nodes ArrayIndexOrCount holds the element count. Element rows
                        ' follow the array row directly, so element k sits at Index + 1 + k: an
                        ' array at row 10 with 3 elements uses rows 11, 12 and 13.
                        ArrayCount = oCni.ArrayIndexOrCount
                        Prop = TypeDescriptor.GetProperties(Ctrl)(oCni.SimpleName)
                        If Prop Is Nothing Then
                            AddError(ml_string(278, "Failed to get property descriptor for ") & oCni.FullPropName)
                        Else
                            Try
                                ' A value that cannot be cast to a string array, or that has fewer
                                ' elements than ArrayCount, raises an exception. The Catch reports
                                ' it once for the whole array.
                                Children = CType(Prop.GetValue(Ctrl), String())
                                For ArrayIndex = 0 To ArrayCount - 1
                                    LastPropIndex = Index + 1 + ArrayIndex
                                    CtrlText = .CellText(LastPropIndex, CShort(LangColumn))
                                    ChildText = Children(ArrayIndex)
                                    If ChildText Is Nothing Then ChildText = ""
                                    If ChildText.Equals(CtrlText) = False Then
                                        ImportPropertySingleText(mci, LastPropIndex, ChildText, LicenseFailed)
                                    End If
                                Next
                            Catch ex As Exception
                                AddError(ml_string(279, "Failed to update property ") & oCni.FullPropName)
                            End Try
                        End If

                        ' Skips the element rows so that the loop's own increment lands after the
                        ' last element: row 10 with 3 elements continues at row 14. Progress
                        ' advances by the element count here, plus one more below for the array
                        ' row itself.
                        Index = Index + ArrayCount
                        SetProgressBar(ProgressInternal + ArrayCount)

                    Case enumNodeType.ntChildObject
                        ' The child object is fetched by simple name, and its rows are processed
                        ' with that object as Ctrl.
                        Ctrl1 = GetChildViaPropertyDescriptor(Ctrl, oCni.SimpleName)
                        If Ctrl1 Is Nothing Then
                            AddError(ml_string(280, "Failed to get child object") & oCni.FullPropName)
                        Else
                            ImportPropertyNodes(Index, mci, Ctrl1, LicenseFailed)
                        End If
                        ' The child's rows were handled by the recursive call, or belong to a
                        ' child that is gone, so skip past them here, as with array elements above.
                        Index = Index + .DependentCount(Index, 1)
                End Select

                ' Counts one step for every row visited at this level, including array and
                ' child-object rows.
                IncrementProgressBar()
            Next
        End With
    End Sub

    ''' <summary>
    ''' Writes one imported text for one grid row and culture. The license is checked on every edit;
    ''' a failure sets LicenseFailed, which the calling loops read to stop. A row with no string ID
    ''' gets a new one. A shared ID is cloned first, so the new text does not change other
    ''' properties that use the same ID.
    ''' </summary>
    Private Sub ImportPropertySingleText(ByVal mci As MyCultureInfo, ByVal Index As Integer, ByVal NewText As String, ByRef LicenseFailed As Boolean)
        LicenseFailed = Not CheckLicenseOnEdit()
        If LicenseFailed Then Exit Sub


        Dim oCni As ControlsNodeInfo
        Dim CompName As String
        Dim IsSame As Boolean

        Dim FullPropName As String
        Dim StringID As Integer
        Dim UnlockedStringID As Integer
        Dim ResourceName As String
        oCni = ControlsInfoArray.GetForIndex(Index)
        FullPropName = oCni.FullPropName
        CompName = oCni.ComponentName
        StringID = oCni.StringID
        ResourceName = oCni.ResourceName
        ' -1 marks a property with no stored string yet. The new ID is recorded in the project, in
        ' the node info and in column 2 of the grid, so all three agree.
        If StringID = -1 Then
            StringID = CurrentProject.GetNewStringID(False)
            CurrentProject.StoreStringIdForProperty(CompName, FullPropName, ResourceName, StringID)
            oCni.StringID = StringID
            stControls.CellText(Index, 2) = CStr(StringID)
        Else
            ' GetUsageCount returns a count and also fills UnlockedStringID ByRef. If their sum is
            ' above 1 (for example 2 + 0 or 1 + 1), this property switches to a cloned ID before
            ' its text is changed.
            If GetUsageCount(StringID, UnlockedStringID) + UnlockedStringID > 1 Then
                StringID = CurrentProject.CloneStringId(StringID)
                CurrentProject.StoreStringIdForProperty(CompName, FullPropName, ResourceName, StringID)
                oCni.StringID = StringID
                stControls.CellText(Index, 2) = CStr(StringID)
            End If
        End If

        ' The text is stored under the culture's LCID and shown in that culture's column, and the
        ' cell's item data is reset to 0.
        CurrentProject.StoreText(StringID, mci.CultureInfo.LCID, NewText, True)
        stControls.CellText(Index, CShort(mci.ControlsColumn)) = NewText
        stControls.CellItemData(Index, CShort(mci.ControlsColumn)) = 0
        If mci Is CurrentProject.OriginalLanguage Then
            ' StrComp with no compare argument follows the file's default binary comparison, so
            ' case matters when the text is checked against column 3.
            IsSame = (StrComp(NewText, stControls.CellText(Index, 3)) = 0)
            ' For the original language, black means the imported text equals column 3 and red
            ' means it differs.
            stControls.CellForeColor(Index, CShort(mci.ControlsColumn)) = IIf(IsSame, OLECvt.ToOleColor(System.Drawing.Color.Black), OLECvt.ToOleColor(System.Drawing.Color.Red))
        End If
    End Sub

    ''' <summary>
    ''' Adds the language-selection form only to projects that are not class libraries and whose
    ''' Kind is one of a fixed set of project GUIDs. Any other project gets an information message,
    ''' and nothing is added.
    ''' </summary>
    Private Sub AddSelectLanguageDialog()
        Dim ProjectKind As String
        Dim OutputType As prjOutputType

        ProjectKind = CurrentProject.Project.Kind

        ' For this project kind the OutputType property is not read; the project is treated as an
        ' executable, so it always passes the library check.
        If ProjectKind = "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" Then
            OutputType = prjOutputType.prjOutputTypeExe
        Else
            ' The property value is converted with CInt before the cast to prjOutputType.
            OutputType = CType(CInt(CurrentProject.Project.Properties.Item("OutputType").Value), prjOutputType)
        End If

        If OutputType = prjOutputType.prjOutputTypeLibrary Then
            clsMessage.ShowMessage(ml_string(284, "You can only add the Language-Selection-Dialog to Windows-Exe projects."), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Select Case ProjectKind
            Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", _
                "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
            Case Else
                clsMessage.ShowMessage(ml_string(285, "You can only add the Language-Selection-Dialog to VB and C# projects."), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
        End Select

        ' Using disposes the form as soon as AddForm returns.
        Using frm As New frmAddLanguageSelect()
            frm.AddForm()
        End Using
    End Sub

    ''' <summary>
    ''' Tests one cell text against the stored search. Binary comparison is used when the search is
    ''' case-sensitive, Text comparison otherwise. It then checks either whole-string equality or
    ''' substring containment. Example: searching for Save with IgnoreAndSigns on matches the cell
    ''' &amp;Save.
    ''' </summary>
    Private Function CompareToSearchString(ByVal CurrentText As String) As Boolean
        Dim cm As CompareMethod
        Dim Found As Boolean
        Found = False

        If SearchInfo.CaseSensitive Then
            cm = CompareMethod.Binary
        Else
            cm = CompareMethod.Text
        End If

        If SearchInfo.IgnoreAndSigns Then
            ' Only the cell text loses its ampersands, so while this option is on, a search text
            ' that itself contains & finds no cell.
            CurrentText = Replace(CurrentText, "&", "")
        End If

        If SearchInfo.MatchFullString Then
            If StrComp(SearchInfo.SearchText, CurrentText, cm) = 0 Then
                Found = True
            End If
        Else
            ' InStr returns a 1-based position, or 0 when the text is absent.
            If InStr(1, CurrentText, SearchInfo.SearchText, cm) > 0 Then
                Found = True
            End If
        End If

        Return Found

    End Function

    ''' <summary>
    ''' Scans stControls from the row after StartIndex (forwards) or before it (backwards) up to
    ''' EndIndex; -1 for either means the grid's start or end. LanguageMode decides the columns
    ''' checked: column 3 (current text), every language column, or the chosen language's column.
    ''' The first hit is selected on the first tab. Example: forwards from StartIndex 5 with
    ''' EndIndex -1 on 20 rows checks rows 6 to 19.
    ''' </summary>
    Private Function SearchInControls(Optional ByVal StartIndex As Integer = -1, Optional ByVal EndIndex As Integer = -1) As Boolean
        Dim ControlIndex As Integer
        Dim Index As Integer
        Dim SelectedColumnControls As Integer
        Dim Found As Boolean
        Found = False

        If SearchInfo.LanguageMode = enumSearchLanguages.slSelectedLanguage Then
            ' The column for the selected language is looked up once, before the loop.
            SelectedColumnControls = CurrentProject.Languages.GetByLCID(SearchInfo.SearchLangId).ControlsColumn
        End If


        Dim i As Integer
        Dim EndI As Integer
        Dim inc As Integer
        With stControls
            If SearchInfo.Forwards Then
                If StartIndex = -1 Then i = 0 Else i = StartIndex + 1
                If EndIndex = -1 Then EndI = .ListCount - 1 Else EndI = EndIndex
                inc = +1
            Else
                If StartIndex = -1 Then i = .ListCount - 1 Else i = StartIndex - 1
                If EndIndex = -1 Then EndI = 0 Else EndI = EndIndex
                inc = -1
            End If


            ' If the start row is already past EndI in the search direction, the body never runs,
            ' for example forwards from the last row.
            For Index = i To EndI Step inc
                If SearchInfo.LanguageMode = enumSearchLanguages.slCurrentText OrElse SearchInfo.LanguageMode = enumSearchLanguages.slAllLanguagesAndCurrentText Then Found = CompareToSearchString(.CellText(Index, 3))
                If Found Then Exit For

                If SearchInfo.LanguageMode = enumSearchLanguages.slAllLanguages OrElse SearchInfo.LanguageMode = enumSearchLanguages.slAllLanguagesAndCurrentText Then
                    For Each mci As MyCultureInfo In CurrentProject.Languages
                        ControlIndex = mci.ControlsColumn
                        Found = CompareToSearchString(.CellText(Index, CShort(ControlIndex)))
                        If Found Then Exit For
                    Next
                End If
                ' Leaving the inner language loop does not end the row loop, so the hit is checked
                ' again here.
                If Found Then Exit For

                If SearchInfo.LanguageMode = enumSearchLanguages.slSelectedLanguage Then Found = CompareToSearchString(.CellText(Index, CShort(SelectedColumnControls)))
                If Found Then Exit For
            Next

            ' If found then activate tab and node
            If Found Then
                Tabber.SelectedIndex = 0
                ' Exit For keeps Index on the matching row, which is the row selected here.
                .Selected(Index) = True
                ' SearchNextOrPrev passes the original row as EndIndex for the wrap-around pass. A
                ' hit there means the search came back to where it began, so no other match
                ' exists.
                If Index = EndIndex Then
                    clsMessage.ShowMessage(ml_string(286, "No more occurances found."), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End With
        Return Found
    End Function

    ''' <summary>
    ''' Does the same as SearchInControls on stSource. There the current text is column 2, language
    ''' columns come from SourceColumn, and hits switch to the second tab. Hidden rows are passed
    ''' over unless SearchHidden is set.
    ''' </summary>
    Private Function SearchInSourceCode(Optional ByVal StartIndex As Integer = -1, Optional ByVal EndIndex As Integer = -1) As Boolean
        Dim ControlIndex As Integer
        Dim Index As Integer
        Dim SelectedColumnSource As Integer
        Dim Found As Boolean
        Dim isourceinfo As SourceNodeInfo
        Found = False

        If SearchInfo.LanguageMode = enumSearchLanguages.slSelectedLanguage Then
            SelectedColumnSource = CurrentProject.Languages.GetByLCID(SearchInfo.SearchLangId).SourceColumn
        End If

        Dim i As Integer
        Dim EndI As Integer
        Dim inc As Integer
        ' get reference to TreeView
        With stSource
            If SearchInfo.Forwards Then
                If StartIndex = -1 Then i = 0 Else i = StartIndex + 1
                If EndIndex = -1 Then EndI = .ListCount - 1 Else EndI = EndIndex
                inc = +1
            Else
                If StartIndex = -1 Then i = .ListCount - 1 Else i = StartIndex - 1
                If EndIndex = -1 Then EndI = 0 Else EndI = EndIndex
                inc = -1
            End If
            ' Loop thru all rows that should be searched
            For Index = i To EndI Step inc
                ' The node info is fetched for every row because the hidden check below needs it.
                isourceinfo = SourceInfoArray.GetForIndex(Index)


                ' The empty first branch lets ntSourceCodeString rows through, and every row when
                ' SearchHidden is on. Any other row is skipped only if its node info is marked
                ' hidden.
                If .ItemData(Index) = enumNodeType.ntSourceCodeString OrElse SearchInfo.SearchHidden Then
                ElseIf isourceinfo.IsHidden Then
                    Continue For
                End If
                If SearchInfo.LanguageMode = enumSearchLanguages.slCurrentText OrElse SearchInfo.LanguageMode = enumSearchLanguages.slAllLanguagesAndCurrentText Then Found = CompareToSearchString(.CellText(Index, 2))
                If Found Then Exit For

                If SearchInfo.LanguageMode = enumSearchLanguages.slAllLanguages OrElse SearchInfo.LanguageMode = enumSearchLanguages.slAllLanguagesAndCurrentText Then
                    For Each mci As MyCultureInfo In CurrentProject.Languages
                        ControlIndex = mci.SourceColumn
                        Found = CompareToSearchString(.CellText(Index, CShort(ControlIndex)))
                        If Found Then Exit For
                    Next
                End If
                If Found Then Exit For

                If SearchInfo.LanguageMode = enumSearchLanguages.slSelectedLanguage Then Found = CompareToSearchString(.CellText(Index, CShort(SelectedColumnSource)))
                If Found Then Exit For
            Next

            ' If found select node and tab
            If Found Then
                Tabber.SelectedIndex = 1
                .Selected(Index) = True
                If Index = EndIndex Then
                    clsMessage.ShowMessage(ml_string(286, "No more occurances found."), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End With
        Return Found
    End Function

    ''' <summary>
    ''' Continues the last search from the selected row. It searches the rest of the starting grid,
    ''' then the other grid when SearchMode is smBoth, then wraps from the far end of the starting
    ''' grid back to the selected row. Controls come first when the first tab is active or the mode
    ''' is smControls, unless the mode is smSourceCode; every other case starts in source code.
    ''' </summary>
    Private Sub SearchNextOrPrev()

        ' Don't search if nothing was last stored
        If SearchInfo.Valid = False Then Exit Sub


        Dim StartIndex As Integer
        Dim Found As Boolean

        If Tabber.SelectedIndex = 0 OrElse SearchInfo.SearchMode = enumSearchMode.smControls Then
            If SearchInfo.SearchMode <> enumSearchMode.smSourceCode Then
                With stControls
                    ' ListIndex is the selected row, and the search starts just beyond it.
                    StartIndex = .ListIndex

                    Found = SearchInControls(StartIndex)
                    If Found = False Then
                        If SearchInfo.SearchMode = enumSearchMode.smBoth Then Found = SearchInSourceCode()
                    End If
                    ' The wrap-around pass runs from the grid's own end up to and including
                    ' StartIndex, so the original row is found again if it is the only match.
                    If Found = False Then Found = SearchInControls(-1, StartIndex)
                End With
                ' Skips the source-code branch and goes to the shared not-found message.
                GoTo EndOfSub
            End If
        End If

        With stSource
            StartIndex = .ListIndex

            Found = SearchInSourceCode(StartIndex)
            If Found = False Then
                If SearchInfo.SearchMode = enumSearchMode.smBoth Then Found = SearchInControls()
            End If
            ' Same wrap-around pass as for the controls grid, ending on the originally selected
            ' source row.
            If Found = False Then Found = SearchInSourceCode(-1, StartIndex)
        End With


EndOfSub:
        ' Shown only after every pass for the mode has found nothing.
        If Found = False Then
            clsMessage.ShowMessage(ml_string(287, "Text not found"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SearchNext()
        ' The search functions read the direction from SearchInfo.Forwards rather than from a
        ' parameter.
        SearchInfo.Forwards = True
        SearchNextOrPrev()
    End Sub

    Private Sub SearchPrev()
        SearchInfo.Forwards = False
        SearchNextOrPrev()
    End Sub

    ''' <summary>
    ''' After a compare-to-ResX view, sets the language cells of string rows in both grids back to a
    ''' white background. It then clears the mode flag, so a second call does nothing.
    ''' </summary>
    Private Sub ClearCompareToResXMode()
        If CompareToResXMode = True Then
            Dim ColumnIndex As Integer
            Dim Index As Integer
            Dim LangaugeCount As Integer
            Dim NodeType As enumNodeType
            Dim FirstLanguageColumn As Integer
            Dim LastLanguageColumn As Integer
            LangaugeCount = CurrentProject.Languages.Count
            ' ControlsTree
            With stControls
                FirstLanguageColumn = 3
                ' Columns run from 3 to 3 plus the language count: with two languages, columns 3,
                ' 4 and 5 are reset.
                LastLanguageColumn = 3 + LangaugeCount
                For Index = 0 To .ListCount - 1
                    NodeType = CType(.ItemData(Index), enumNodeType)
                    If NodeType = enumNodeType.ntSimpleProperty OrElse NodeType = enumNodeType.ntStringArrayElement Then
                        For ColumnIndex = FirstLanguageColumn To LastLanguageColumn
                            .CellBackColor(Index, CShort(ColumnIndex)) = OLECvt.ToOleColor(System.Drawing.Color.White)
                        Next
                    End If
                Next
            End With

            ' Source code tree
            With stSource
                FirstLanguageColumn = 2
                ' The source grid starts one column lower, at its current-text column 2, so two
                ' languages reset columns 2 to 4.
                LastLanguageColumn = 2 + LangaugeCount
                For Index = 0 To .ListCount - 1
                    NodeType = CType(.ItemData(Index), enumNodeType)
                    If NodeType = enumNodeType.ntSourceCodeStringEnabled Then
                        For ColumnIndex = FirstLanguageColumn To LastLanguageColumn
                            .CellBackColor(Index, CShort(ColumnIndex)) = OLECvt.ToOleColor(System.Drawing.Color.White)
                        Next
                    End If
                Next
            End With
            CompareToResXMode = False
        End If
    End Sub

    ''' <summary>
    ''' Finds the stSource row for the string at the editor caret. It picks the component row whose
    ''' statement span contains the caret line, re-parses that statement from its start with
    ''' Parser2, and works out which string on the line the caret is at or after. It then selects
    ''' the row whose IndexOnLine and text match that string. If nothing matches, the component is
    ''' rescanned and the lookup runs once more.
    ''' </summary>
    Private Sub GotoLine()
        Dim Doc As Document
        Dim win As Window
        Dim vp As VirtualPoint
        Dim ProjectItemIndex As Integer
        Dim ProjectItemCount As Integer
        Dim Index As Integer
        Dim SelLine As Integer
        Dim SelCol As Integer
        Dim FoundNode As Boolean
        Dim j As Integer
        Dim SourceInfoItem As SourceNodeInfo
        Dim td As TextDocument
        Dim ts As TextSelection
        Dim ep As EditPoint
        Dim StatementCount As Integer
        Dim StatementIndex As Integer
        Dim SelectedStatementIndex As Integer
        Dim NodeIndex As Integer
        Dim NodeText As String
        With stSource
            Doc = oDte.ActiveDocument
            win = Doc.ActiveWindow
            ' Stops at the first window whose Object is a TextWindow. The type test below is
            ' repeated because the loop can end without finding one.
            For Each win In Doc.Windows
                If TypeOf win.Object Is TextWindow Then
                    Exit For
                End If
            Next

            If TypeOf win.Object Is TextWindow Then

                ' Only documents of the project loaded in the tool window are handled, because the
                ' row indices come from that project's tree.
                If win.Project Is CurrentProject.Project Then
                    td = CType(Doc.Object(""), TextDocument)
                    ts = td.Selection
                    vp = ts.ActivePoint
                    SelLine = vp.Line
                    ' LineCharOffset is 1-based; SelCol holds the 0-based column.
                    SelCol = vp.LineCharOffset - 1

                    Tabber.SelectedIndex = 1

                    ' ProjectItemIndex and ProjectItemCount are filled ByRef. An index of -1 means
                    ' the item is not in the tree and the first pass finds nothing.
                    IndexForComponentInSourceCodeTree(Doc.ProjectItem.Name, ProjectItemIndex, ProjectItemCount)
                    FoundNode = False

                    ' We will look 2 times if first search fails.
                    ' If first time fails we will rescan the current component
                    ' in case the user have changed strings in the codeview.
                    For j = 0 To 1
                        If FoundNode = False Then
                            If ProjectItemIndex <> -1 Then
                                For NodeIndex = ProjectItemIndex + 1 To ProjectItemIndex + ProjectItemCount
                                    SourceInfoItem = SourceInfoArray.GetForIndex(NodeIndex)
                                    ' The first row whose statement line span contains the caret
                                    ' line decides which statement is parsed.
                                    If SourceInfoItem.StartOfStatement <= SelLine AndAlso SourceInfoItem.EndOfStatement >= SelLine Then
                                        ' OK This source code should include the string in current line
                                        ep = vp.CreateEditPoint()
                                        ep.MoveToLineAndOffset(SourceInfoItem.StartOfStatement, 1)
                                        ' Parsing starts on the statement's first line at offset
                                        ' 1. The return value counts the strings found, and
                                        ' Statement is indexed from 0 to count - 1.
                                        StatementCount = Parser2.Parse(ep)

                                        If StatementCount > 0 Then

                                            ' Get relative string by first finding absolute string belonging to selected line
                                            ' and then looking for equal absolute strings to deduce the relative in source code treee

                                            SelectedStatementIndex = 0
                                            ' Keeps the last string whose OuterEditPoint is not
                                            ' after the caret and defaults to 0. With
                                            ' OuterEditPoints at columns 5 and 20 and the caret at
                                            ' column 12, index 0 is chosen.
                                            For StatementIndex = 1 To StatementCount - 1
                                                If Parser2.Statement(StatementIndex).OuterEditPoint.GreaterThan(vp) = False Then
                                                    SelectedStatementIndex = StatementIndex
                                                End If
                                            Next StatementIndex

                                            ' Scans the rows starting at this statement while they
                                            ' end on or after the caret line. The first row with
                                            ' the chosen IndexOnLine decides: it is selected only
                                            ' if its text equals the parsed string, so a tree that
                                            ' no longer matches the code leads to the rescan.
                                            For Index = NodeIndex To ProjectItemIndex + ProjectItemCount
                                                SourceInfoItem = SourceInfoArray.GetForIndex(Index)
                                                If SelLine <= SourceInfoItem.EndOfStatement Then
                                                    If SourceInfoItem.IndexOnLine = SelectedStatementIndex Then

                                                        NodeText = .CellText(Index, 2)
                                                        If StrComp(Parser2.Statement(SelectedStatementIndex).Text, NodeText) = 0 Then
                                                            .Selected(Index) = True
                                                            FoundNode = True
                                                        End If
                                                        Exit For
                                                    End If
                                                Else
                                                    Exit For
                                                End If
                                            Next Index
                                        End If

                                        ' The first matching span ends the scan whether or not a
                                        ' row was selected.
                                        Exit For
                                    End If
                                Next NodeIndex
                            End If
                        End If

                        If FoundNode = False AndAlso j = 0 Then
                            ' The rescan returns the component's new row index, and the count is
                            ' read again from the tree for the second pass.
                            ProjectItemIndex = RescanSourceSingleComponent(Doc.ProjectItem)
                            ProjectItemCount = .DependentCount(ProjectItemIndex, 1)
                        End If
                    Next j

                    If Not FoundNode Then
                        clsMessage.ShowMessage(ml_string(288, "Selected line does not contain a string"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                  clsMessage.ShowMessage(ml_string(289, "Cursor is positioned in window belonging to a different project.") & vbCrLf & _
                    ml_string(290, "To work with this project in the Multi-Language Add-In, select it") & vbCrLf & _
                    ml_string(291, "in the drop down project list"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                clsMessage.ShowMessage(ml_string(292, "Cursor is not positioned in a text window."), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the current text into the given language for every row of both grids.
    ''' </summary>
    Private Sub CopyCurrentToLanguage(ByVal mci As MyCultureInfo)
        CopyCurrentToLanguageForControls(mci, 0, stControls.ListCount - 1)
        CopyCurrentToLanguageForSourceCode(mci, 0, stSource.ListCount - 1)
    End Sub

    ''' <summary>
    ''' For rows in the range that are simple properties or array elements and already have a string
    ''' ID, copies column 3 into the language. The text is stored under the LCID and written to the
    ''' language column, the item data is reset and the text turns black. Rows with ID -1 get no
    ''' copy.
    ''' </summary>
    Private Sub CopyCurrentToLanguageForControls(ByVal mci As MyCultureInfo, ByVal FirstIndex As Integer, ByVal LastIndex As Integer)
        Dim Index As Integer
        Dim oCni As ControlsNodeInfo
        Dim CurrText As String
        With stControls
            Dim NodeType As enumNodeType
            Dim LCID As Integer
            Dim LC As Integer
            LCID = mci.CultureInfo.LCID
            LC = mci.ControlsColumn
            For Index = FirstIndex To LastIndex
                NodeType = CType(.ItemData(Index), enumNodeType)
                If NodeType = enumNodeType.ntSimpleProperty OrElse NodeType = enumNodeType.ntStringArrayElement Then
                    oCni = ControlsInfoArray.GetForIndex(Index)
                    If oCni.StringID <> -1 Then
                        ' Get current text
                        CurrText = .CellText(Index, 3)
                        ' Store in new language
                        CurrentProject.StoreText(oCni.StringID, LCID, CurrText, True)
                        ' Add to new language column
                        .CellText(Index, CShort(LC)) = CurrText
                        .CellItemData(Index, CShort(LC)) = 0
                        ' Dont take into account if columns are equal, so we can set black
                        .CellForeColor(Index, CShort(LC)) = OLECvt.ToOleColor(System.Drawing.Color.Black)
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Does the same for stSource: the current text comes from column 2, and only enabled
    ''' source-string rows with an ID are copied.
    ''' </summary>
    Private Sub CopyCurrentToLanguageForSourceCode(ByVal mci As MyCultureInfo, ByVal FirstIndex As Integer, ByVal LastIndex As Integer)
        Dim Index As Integer
        Dim oSni As SourceNodeInfo
        Dim CurrText As String
        With stSource
            Dim NodeType As enumNodeType
            Dim LCID As Integer
            Dim LC As Integer
            LCID = mci.CultureInfo.LCID
            LC = mci.SourceColumn
            For Index = FirstIndex To LastIndex
                NodeType = CType(.ItemData(Index), enumNodeType)
                If NodeType = enumNodeType.ntSourceCodeStringEnabled Then
                    oSni = SourceInfoArray.GetForIndex(Index)
                    If oSni.StringID <> -1 Then
                        ' Get current text
                        CurrText = .CellText(Index, 2)
                        ' Store in new language
                        CurrentProject.StoreText(oSni.StringID, LCID, CurrText, True)
                        ' Add to new language column
                        .CellText(Index, CShort(LC)) = CurrText
                        .CellItemData(Index, CShort(LC)) = 0
                        ' Dont take into account if columns are equal, so we can set black
                        .CellForeColor(Index, CShort(LC)) = OLECvt.ToOleColor(System.Drawing.Color.Black)
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Deletes every hierarchy item whose name contains a match for the pattern '.&lt;culture
    ''' name&gt;.resx', ignoring case. Each item is selected in a hierarchy window and removed with
    ''' Edit.Delete. If the project's bin item cannot be found, Project.ShowAllFiles is run to
    ''' reveal the files and run again afterwards to restore the view. Any exception is reported
    ''' through frmError.
    ''' </summary>
    Private Sub DeleteResX(ByVal ci As CultureInfo)
        Try
            Dim ProjectName As String
            Dim strResxFolder As String
            Dim strResxBinFolder As String
            Dim MatchPath As String
            Dim SolutionName As String
            Dim FolderShown As Boolean
            Dim Failed As Boolean
            Dim Msg As String


            ' Hierarchy paths are the solution file name without extension, a backslash, the
            ' project name and a backslash: MySln.sln with project Proj gives MySln\Proj\.
            MatchPath = System.IO.Path.GetFileNameWithoutExtension(CType(oDte.Solution, EnvDTE._Solution).FullName)
            ProjectName = CurrentProject.Project.Name
            SolutionName = MatchPath & "\" & ProjectName & "\"
            strResxFolder = SolutionName
            Dim win As Window = oDte.Windows.Item("{3AE79031-E1BC-11D0-8F78-00A0C9110057}")
            Dim uih As UIHierarchy
            Dim uih1 As UIHierarchyItem

            uih = CType(win.Object, UIHierarchy)
            strResxBinFolder = strResxFolder & "bin"

            Try
                ' GetItem throws when the path is absent. A bin item that cannot be found is taken
                ' to mean the files are not all shown.
                uih1 = uih.GetItem(strResxBinFolder)
                FolderShown = True
            Catch
                FolderShown = False
                ' If the command is unavailable, Failed is set and nothing is deleted.
                If oDte.Commands.Item("Project.ShowAllFiles", -1).IsAvailable Then
                    oDte.ExecuteCommand("Project.ShowAllFiles", "")
                Else
                    Failed = True
                End If
            End Try

            If Failed Then
                Msg = "Failed to delete ResX files for old language" & vbCrLf & _
                    "because the command Project.ShowAllFiles is not available."
                clsMessage.ShowMessage(Msg, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Look for files matching for both windows forms
                Dim ResxRegEx As New System.Text.RegularExpressions.Regex(".*\." & ci.Name & "\.resx", RegexOptions.IgnoreCase)
                uih1 = uih.GetItem(SolutionName)
                DeleteMatchRecursive(ResxRegEx, uih1.UIHierarchyItems, uih)

                ' The view is toggled back only if this method turned it on.
                If FolderShown = False Then
                    oDte.ExecuteCommand("Project.ShowAllFiles", "")
                End If
            End If

            ' Makes the tool window visible again after the hierarchy window was activated during
            ' deletion.
            AddInToolWindow.Visible = True

        Catch ex As Exception
            Dim frm As New frmError
            frm.ShowError(ex, "Unexpected error deleting ResX files.")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes matching items at this level in a first pass, then recurses into the children of
    ''' each item in a second pass. The hierarchy window is activated before each selection, so
    ''' Edit.Delete runs with that window active.
    ''' </summary>
    Private Sub DeleteMatchRecursive(ByVal RegExResFile As Regex, ByVal Items As EnvDTE.UIHierarchyItems, ByVal uih As EnvDTE.UIHierarchy)
        Dim uihi As EnvDTE.UIHierarchyItem
        For Each uihi In Items
            If RegExResFile.IsMatch(uihi.Name) Then
                uih.Parent.Activate()
                uihi.Select(vsUISelectionType.vsUISelectionTypeSelect)
                oDte.ExecuteCommand("Edit.Delete", "")
            End If
        Next
        For Each uihi In Items
            If Not uihi.UIHierarchyItems Is Nothing Then
                If uihi.UIHierarchyItems.Count > 0 Then
                    DeleteMatchRecursive(RegExResFile, uihi.UIHierarchyItems, uih)
                End If
            End If
        Next
    End Sub

End Class

' Exports, compares and stores translated texts between the translation grids and the designers or
' ResX files of the open project. The export and compare entry points do not do the work
' themselves. They read the distinct components from the project database, size the progress bar,
' queue designer actions in a fresh clsActionList and then start it with DoNextAction. The
' single-culture methods walk one component's subtree of rows in stControls and match each row to
' a designer component or property, writing grid text into it or comparing against it. Source-code
' strings are instead compared against the MultiLang ResX files beside the project, one file per
' culture.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Text
Imports System.Resources
Imports System.ComponentModel.Design
Imports System.ComponentModel
Imports System.Globalization

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

#End Region

#Region "Members"


#End Region

#Region "Context Menu for Testing"

    ''' <summary>
    ''' Dispatches on the menu item's Key. Any exception from the chosen action is shown in frmError
    ''' rather than escaping into the menu's event handler. A Key that matches no case does nothing.
    ''' </summary>
    Private Sub ContextMenuResource(ByVal sender As Object, _
        ByVal e As System.EventArgs)
        Try
            Dim item As ImageMenuItem = CType(sender, ImageMenuItem)
            Dim s As String = item.Key

            Select Case s
                Case "ExportResources"
                    ContextMenuExportResources()
                Case "CompareResources"
                    ContextMenuCompareResources()
                Case "ImportResources"
                    ContextMenuImportResources()
                Case "RuntimeSwitching"
                    ContextMenuRuntimeSupport()
                Case "AlternativeSupport"
                    ContextMenuAlternativeSupport()
                Case "TestFunction"
                    TestMode = True
                Case "TestFunction2"
                    TestMode = False
                Case "TestFunction3"
                    MakeStructuredPropertiesList()
            End Select

        Catch ex As Exception
            Dim frm As New frmError
            frm.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the controls grid from the database while the user interface is disabled, keeping
    ''' each node's expand state. It rebuilds the flat list only when the project asks for it.
    ''' </summary>
    Private Sub ContextMenuTestFunction()
        EnableUserInterface(False)
        ShowProgressBar()
        StoreControlsExpandStatus()
        FromDbControls(True)
        If CurrentProject.FlatPropertiesList Then
            MakeFlatPropertiesList()
        End If
        HideProgressBar()
        EnableUserInterface(True)
    End Sub
#End Region

#Region "Export resources for controls"

    ''' <summary>
    ''' Queues a quick export for every component in the Properties table that has a project item.
    ''' Each component's designer is opened and the filter service is hooked once, then one
    ''' atQuickExportProperties action runs per selected culture. The designer language is reset to
    ''' neutral both before hooking and after unhooking, so the designer is left in its neutral
    ''' state afterwards.
    ''' </summary>
    Private Sub QuickExportToResxForControls()
        Dim SingleCt As Integer
        Dim rsComponents As ADODB.Recordset
        Dim pit As EnvDTE.ProjectItem
        Dim CompName As String
        Dim CultureI As MyCultureInfo

        ActionList = New clsActionList

        EnableUserInterface(False)
        ShowProgressBar()

        rsComponents = CurrentProject.Pdb.Execute("SELECT DISTINCT Component FROM Properties")

        ' The first pass leaves the recordset at EOF, which is why the queueing loop below calls
        ' MoveFirst again.
        SingleCt = ProgressMaxForResXForControls(rsComponents)

        ' The progress total is one step per tree row per selected language. For example, 40 rows
        ' and 3 languages give 120 steps.
        SingleCt = SingleCt * SelectedLanguages.Count

        ' A zero total means either no rows or no selected languages. No actions are queued in
        ' that case, but DoNextAction below still runs. Inside this block Count is at least 1, so
        ' SelectedLanguages(0) exists.
        If SingleCt > 0 Then
            InitProgressBar(SingleCt, ml_string(277, "Exporting Properties"))

            MoveFirst(rsComponents)
            Do Until rsComponents.EOF
                CompName = CStr(rsComponents.Fields("Component").Value)

                ' Components with no matching project item are skipped, and they queue nothing.
                pit = GetPit(CompName)
                If Not pit Is Nothing Then
                    'off to the races...

                    ActionList.AddNewPitAction(enumActionType.atOpenDesignerForPit, pit)
                    ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, Nothing)

                    ActionList.AddNewAction(enumActionType.atHookFilterService)

                    ' The designer is switched to the first selected culture once. The quick
                    ' export actions then pass each culture directly, instead of switching the
                    ' designer's language for each one.
                    ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, SelectedLanguages(0))

                    For Each CultureI In SelectedLanguages
                        ActionList.AddNewLanguageAction(enumActionType.atQuickExportProperties, CultureI)
                    Next

                    ActionList.AddNewAction(enumActionType.atUnhookFilterService)
                    ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, Nothing)
                    ActionList.AddNewAction(enumActionType.atCloseConditional)
                End If
                rsComponents.MoveNext()
            Loop

        End If

        DoNextAction()
    End Sub

    ''' <summary>
    ''' Queues the full export, in which the designer language is switched to each selected culture
    ''' before its atExportProperties action. The properties are therefore set on the live designer
    ''' components of that culture, rather than written straight to a resource writer.
    ''' </summary>
    Private Sub ExportToResxForControlsAsync()
        Dim SingleCt As Integer
        Dim rsComponents As ADODB.Recordset
        Dim pit As EnvDTE.ProjectItem
        Dim CompName As String
        Dim CultureI As MyCultureInfo

        ActionList = New clsActionList

        EnableUserInterface(False)
        ShowProgressBar()

        rsComponents = CurrentProject.Pdb.Execute("SELECT DISTINCT Component FROM Properties")

        SingleCt = ProgressMaxForResXForControls(rsComponents)

        SingleCt = SingleCt * SelectedLanguages.Count

        If SingleCt > 0 Then
            InitProgressBar(SingleCt, ml_string(277, "Exporting Properties"))

            MoveFirst(rsComponents)
            Do Until rsComponents.EOF
                CompName = CStr(rsComponents.Fields("Component").Value)

                pit = GetPit(CompName)
                If Not pit Is Nothing Then
                    'off to the races...

                    ActionList.AddNewPitAction(enumActionType.atOpenDesignerForPit, pit)

                    ActionList.AddNewAction(enumActionType.atHookFilterService)

                    For Each CultureI In SelectedLanguages
                        ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, CultureI)
                        ActionList.AddNewAction(enumActionType.atExportProperties)
                    Next

                    ' The designer returns to neutral before the filter service is unhooked. The
                    ' quick export does this in the opposite order.
                    ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, Nothing)
                    ActionList.AddNewAction(enumActionType.atUnhookFilterService)
                    ActionList.AddNewAction(enumActionType.atCloseConditional)
                End If
                rsComponents.MoveNext()
            Loop

        End If

        DoNextAction()
    End Sub

    ''' <summary>
    ''' Writes the grid column for one culture straight into that culture's resources through the
    ''' designer host's IResourceService. No component properties are touched.
    ''' </summary>
    Private Sub QuickExportToResxSingleCulture(ByVal LangColumn As Integer, _
            ByVal CompName As String, ByVal oHost As IDesignerHost, _
            ByVal Language As CultureInfo)
        ' The host is queried as an IServiceProvider so the resource service comes from the same
        ' designer whose language is being written.
        Dim oResourceService As IResourceService = DirectCast( _
                    CType(oHost, IServiceProvider).GetService(GetType(IResourceService)), IResourceService)


        Dim RWriter As System.Resources.IResourceWriter = _
            oResourceService.GetResourceWriter(Language)

        Dim RootSrcIndex As Integer
        Dim ic As Integer
        Dim SrcNodeType As enumNodeType
        Dim WriteInfo As ControlsNodeInfo
        Dim ResText As String
        Dim EndIndex As Integer

        With stControls
            IndexForComponentInControlsTree(CompName, RootSrcIndex)
            If RootSrcIndex <> -1 Then
                ' All-level dependents occupy the rows directly after the root. For example, a
                ' root at row 10 with 5 dependents covers rows 11 to 15.
                EndIndex = RootSrcIndex + .DependentCount(RootSrcIndex, enumSftTreeLevels.stLevelAllDependents)

                For ic = RootSrcIndex + 1 To EndIndex
                    SrcNodeType = CType(.ItemData(ic), enumNodeType)

                    ' Only leaf text rows are written, keyed by their ResourceName. Object and
                    ' array-container rows add nothing, but they still advance the progress bar
                    ' below, so the step count matches ProgressMaxForResXForControls.
                    If SrcNodeType = enumNodeType.ntSimpleProperty OrElse _
                            SrcNodeType = enumNodeType.ntStringArrayElement Then
                        WriteInfo = ControlsInfoArray.GetForIndex(ic)
                        ResText = .CellText(ic, LangColumn)

                        RWriter.AddResource(WriteInfo.ResourceName, ResText)
                    End If

                    IncrementProgressBar()
                Next
            End If

        End With

        ' Generate must run before Close so the collected resources reach the writer's output.
        RWriter.Generate()
        RWriter.Close()
    End Sub
    ''' <summary>
    ''' Visits only the direct children of the component's root row, each of which names a component
    ''' in the designer's container. Each found component's property rows are handed to
    ''' ExportPropertyNodes. A missing component is reported, but its rows are still passed over
    ''' through NextSibling.
    ''' </summary>
    Private Sub ExportToResxForControlsSingleCulture(ByVal LangColumn As Integer, ByVal CompName As String, _
        ByVal oHost As IDesignerHost, ByVal Language As CultureInfo)
        Dim PropName As String
        Dim RootSrcIndex As Integer
        Dim ic As Integer
        Dim SrcNodeType As enumNodeType
        Dim WriteInfo As ControlsNodeInfo
        Dim Ctrl As Object

        With stControls
            IndexForComponentInControlsTree(CompName, RootSrcIndex)
            If RootSrcIndex <> -1 Then
                ic = .FirstDependent(RootSrcIndex)
                Do Until ic = -1
                    SrcNodeType = CType(.ItemData(ic), enumNodeType)
                    WriteInfo = ControlsInfoArray.GetForIndex(ic)
                    PropName = WriteInfo.FullPropName

                    Ctrl = oHost.Container.Components.Item(PropName)
                    If Ctrl Is Nothing Then
                        AddError("Failed to get control object for " & PropName)
                    Else
                        oOutputPane.OutputString("Write properties for: " & PropName & vbCrLf)
                        ExportPropertyNodes(ic, LangColumn, Ctrl)
                    End If

                    ' One step is counted for the component row itself. ExportPropertyNodes counts
                    ' the rows beneath it.
                    IncrementProgressBar()

                    ic = .NextSibling(ic)
                Loop
            End If

        End With
    End Sub

    ''' <summary>
    ''' Sets the properties of Ctrl from the rows under ParentIndex, using the LangColumn text. The
    ''' row index is moved by hand because array and child-object rows consume the rows that follow
    ''' them. A failure on one property is logged and the walk continues.
    ''' </summary>
    Private Sub ExportPropertyNodes(ByVal ParentIndex As Integer, ByVal LangColumn As Integer, ByVal Ctrl As Object)
        Dim SrcNodeType As enumNodeType
        Dim WriteInfo As ControlsNodeInfo
        Dim ResText As String
        Dim PropName As String
        Dim PropDesc As PropertyDescriptor
        Dim ex As Exception
        Dim DepCount As Integer
        Dim TextCt As Integer
        Dim ic As Integer
        Dim ia As Integer
        Dim ix2 As Integer
        Dim PropValue() As String
        Dim AryPropDesc As System.ComponentModel.PropertyDescriptor
        Dim ChildCtrl As Object

        With stControls
            DepCount = .DependentCount(ParentIndex, enumSftTreeLevels.stLevelAllDependents)
            ic = ParentIndex + 1
            Do While ic <= ParentIndex + DepCount
                SrcNodeType = CType(.ItemData(ic), enumNodeType)
                WriteInfo = ControlsInfoArray.GetForIndex(ic)

                Select Case SrcNodeType
                    Case enumNodeType.ntSimpleProperty
                        ResText = .CellText(ic, LangColumn)
                        PropName = WriteInfo.SimpleName

                        ' Properties are resolved by SimpleName on this object, not by the dotted
                        ' full name, because recursion has already moved Ctrl to the right child.
                        PropDesc = TypeDescriptor.GetProperties(Ctrl).Item(PropName)

                        If PropDesc Is Nothing Then
                            AddError(ml_string(278, "Failed to get property descriptor for ") & WriteInfo.FullPropName)
                        Else
                            Try
                                ' Option Strict Off lets the text be passed as Object. A property
                                ' that rejects a string ends up in the catch and is logged.
                                PropDesc.SetValue(Ctrl, ResText)
                            Catch ex
                                AddError(ml_string(279, "Failed to update property ") & WriteInfo.FullPropName)
                            End Try
                        End If

                    ' An array row is followed by ArrayIndexOrCount element rows, and their texts
                    ' become a new array that replaces the whole property value. For example, an
                    ' array row at 20 with count 3 reads rows 21 to 23.
                    Case enumNodeType.ntStringArrayObject
                        TextCt = WriteInfo.ArrayIndexOrCount
                        PropName = WriteInfo.SimpleName

                        AryPropDesc = TypeDescriptor.GetProperties(Ctrl).Item(PropName)
                        If AryPropDesc Is Nothing Then
                            AddError(ml_string(278, "Failed to get property descriptor for ") & WriteInfo.FullPropName)
                        Else
                            Try
                                'get string array for property:
                                PropValue = CType(System.Array.CreateInstance(GetType(String), TextCt), String())

                                For ia = 0 To TextCt - 1
                                    ix2 = ic + 1 + ia
                                    ResText = .CellText(ix2, LangColumn)
                                    PropValue(ia) = ResText

                                Next ' ia

                                AryPropDesc.SetValue(Ctrl, PropValue)
                            Catch ex
                                AddError(ml_string(279, "Failed to update property ") & WriteInfo.FullPropName)
                            End Try
                        End If

                        ' This skips past the element rows. Together with the increment at the end
                        ' of the loop, the next row checked is ic + TextCt + 1, which is 24 in the
                        ' example. The element rows' progress steps are added here in one jump.
                        ic = ic + TextCt
                        SetProgressBar(ProgressInternal + TextCt)

                    Case enumNodeType.ntChildObject
                        'get the child object:
                        ChildCtrl = GetChildViaPropertyDescriptor(Ctrl, WriteInfo.SimpleName)
                        If ChildCtrl Is Nothing Then
                            AddError(ml_string(280, "Failed to get child object") & WriteInfo.FullPropName)
                        Else
                            ExportPropertyNodes(ic, LangColumn, ChildCtrl)
                        End If
                        ' The recursion has already handled the child's rows, or they belong to a
                        ' child that is gone, so they are skipped here.
                        ic = ic + .DependentCount(ic, enumSftTreeLevels.stLevelAllDependents)
                End Select
                IncrementProgressBar()
                ic = ic + 1
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Counts every row under each component's root at all levels. This matches the one step per
    ''' row that the single-culture walkers take. Components missing from the tree add nothing, and
    ''' the recordset is left at EOF.
    ''' </summary>
    Private Function ProgressMaxForResXForControls(ByVal rsComponents As ADODB.Recordset) As Integer
        Dim CompName As String
        Dim rnRoot As Integer
        Dim iTotal As Integer

        iTotal = 0

        With stControls
            MoveFirst(rsComponents)
            Do Until rsComponents.EOF
                CompName = CStr(rsComponents.Fields("Component").Value)

                IndexForComponentInControlsTree(CompName, rnRoot)
                If rnRoot <> -1 Then
                    iTotal = iTotal + .DependentCount(rnRoot, enumSftTreeLevels.stLevelAllDependents)
                End If

                rsComponents.MoveNext()
            Loop
        End With
        ProgressMaxForResXForControls = iTotal
    End Function

    ''' <summary>
    ''' Resolves one path step to an object. A step without the project's left bracket is a plain
    ''' property read. A step with it is a property followed by an index or a quoted key, and Item
    ''' is called late-bound, which Option Strict Off allows. Any failure, including an unknown
    ''' property on the indexed form, yields Nothing.
    ''' </summary>
    Private Function GetChildViaPropertyDescriptor(ByVal Ctrl As Object, _
            ByVal SimplePropName As String) As Object
        Dim ArrayPart As String
        Dim pd As System.ComponentModel.PropertyDescriptor
        Dim ResValue As Object
        Dim KeyValue As String
        Dim IndexValue As Integer

        ResValue = Nothing

        Try
            If SimplePropName.IndexOf(CurrentProject.LeftBracket) = -1 Then
                pd = TypeDescriptor.GetProperties(Ctrl).Item(SimplePropName)
                If Not pd Is Nothing Then
                    ResValue = pd.GetValue(Ctrl)
                End If
            Else
                ' Part 0 is the property name and part 1 is the text between the delimiters.
                Dim IndexParts As String() = SimplePropName.Split(CurrentProject.DelimiterBrackets)

                pd = TypeDescriptor.GetProperties(Ctrl).Item(IndexParts(0))
                If Not pd Is Nothing Then
                    Dim Child As Object

                    Child = pd.GetValue(Ctrl)
                    ArrayPart = IndexParts(1)

                    ' A leading quote marks a string key, and the first and last characters are
                    ' stripped. For example, "Name" in quotes (length 6) becomes Substring(1, 4),
                    ' which is Name.
                    If ArrayPart.Chars(0) = """"c Then
                        KeyValue = ArrayPart.Substring(1, ArrayPart.Length - 2)
                        ResValue = Child.Item(KeyValue)
                    Else
                        IndexValue = Convert.ToInt32(ArrayPart)
                        Try
                            'use the Item members, if supported
                            ResValue = Child.Item(IndexValue)
                        Catch
                            'if not supported (and index is valid), then make array of objects from the collection
                            Dim CollectionElement As ICollection = Child
                            ' The array is declared with upper bound Count, which gives Count + 1
                            ' slots, so CopyTo always fits. An index beyond the collection throws
                            ' and falls to the outer catch.
                            Dim TempArray(CollectionElement.Count) As Object
                            CollectionElement.CopyTo(TempArray, 0)
                            ResValue = TempArray(IndexValue)
                        End Try
                    End If
                End If
            End If

        Catch
            ResValue = Nothing
        End Try

        GetChildViaPropertyDescriptor = ResValue
    End Function

#End Region

#Region "Store single string to designer"
    ''' <summary>
    ''' Writes one edited cell into the designer of the given culture. FullPropName is split on
    ''' dots. The first part is looked up in the designer's container, every middle part is resolved
    ''' as a child object, and the property named by SimpleName is set on the final object.
    ''' </summary>
    Private Sub StoreSingleStringToDesigner(ByVal Index As Integer, ByVal Culture As CultureInfo, ByVal NewText As String)
        Dim Info As ControlsNodeInfo = ControlsInfoArray.GetForIndex(Index)

        Dim pit As EnvDTE.ProjectItem = GetPit(Info.ComponentName)
        Dim Child As Object
        Dim NewDocument As EnvDTE.Document
        Dim ThisWindow As EnvDTE.Window
        Dim setFocus As Boolean
        Dim NodeType As enumNodeType
        Dim ObjectSteps() As String
        Dim Ctrl As IDesignerHost
        Dim ix As Integer
        Dim PropDesc As PropertyDescriptor

        NodeType = CType(stControls.ItemData(Index), enumNodeType)

        ObjectSteps = Info.FullPropName.Split(DelimiterDot)


        If AddInSettings.ShowDebugMessages Then
            oOutputPane.OutputString("Store text to property: " & Info.FullPropName & vbCrLf)
            If Culture Is Nothing Then
                oOutputPane.OutputString("Neutral culture" & vbCrLf)
            Else
                oOutputPane.OutputString("Culture: " & Culture.EnglishName & vbCrLf)
            End If
        End If

        Dim WindowKind As String
        Dim ThisDesigner As Boolean
        ' Opens or reuses the designer window for this culture and returns its host in Ctrl. The
        ' window is made visible so the designer is active while it is edited.
        GetCultureSpecificDesignerWindow(pit, Ctrl, NewDocument, ThisWindow, setFocus, ThisDesigner, Culture, True)
        ThisWindow.Visible = True

        Child = Ctrl.Container.Components.Item(ObjectSteps(0))
        If Child Is Nothing Then
            AddError("Failed to get object " & ObjectSteps(0))
        Else
            ' Only the middle parts are walked. For a.b.c only b is resolved, and for a two-part
            ' name the loop does not run. Once Child becomes Nothing, later steps also return
            ' Nothing, so the property is not set.
            For ix = 1 To ObjectSteps.Length - 2
                WindowKind = ObjectSteps(ix)
                Child = GetChildViaPropertyDescriptor(Child, WindowKind)
                If Child Is Nothing Then
                    AddError(ml_string(423, "Failed to get child object ") & Info.FullPropName)
                End If
            Next ' ix
        End If

        If Not Child Is Nothing Then
            PropDesc = TypeDescriptor.GetProperties(Child).Item(Info.SimpleName)
            If PropDesc Is Nothing Then
                AddError(ml_string(278, "Failed to get property descriptor for ") & Info.FullPropName)
            Else
                Select Case NodeType
                    Case enumNodeType.ntSimpleProperty
                        Try
                            PropDesc.SetValue(Child, NewText)
                        Catch ex As Exception
                            AddError(ml_string(279, "Failed to update property ") & Info.FullPropName)
                        End Try

                    ' Array elements cannot be set on their own. The current array is read, one
                    ' slot is replaced at ArrayIndexOrCount, and the whole array is set back. An
                    ' index outside the array lands in the catch.
                    Case enumNodeType.ntStringArrayElement
                        Dim ArrayIndex As Integer
                        Dim ArrayStrings() As String

                        ArrayIndex = Info.ArrayIndexOrCount
                        Try
                            ArrayStrings = CType(PropDesc.GetValue(Child), String())
                            ArrayStrings(ArrayIndex) = NewText
                            PropDesc.SetValue(Child, ArrayStrings)
                        Catch ex As Exception
                            AddError(ml_string(279, "Failed to update property ") & Info.FullPropName)
                        End Try
                End Select
            End If
        End If
    End Sub

#End Region

#Region "Compare resources for controls only"

    ''' <summary>
    ''' Queues a comparison for every component against each project language and then against the
    ''' neutral culture. That is one pass more than the language count, which is why the progress
    ''' total multiplies by Languages.Count + 1.
    ''' </summary>
    Private Sub CompareResourcesForControlsAsync()
        Dim rsComponents As ADODB.Recordset
        Dim SingleCt As Integer
        Dim CultureI As MyCultureInfo
        Dim pit As EnvDTE.ProjectItem
        Dim CompName As String

        ActionList = New clsActionList

        EnableUserInterface(False)
        ShowProgressBar()

        rsComponents = CurrentProject.Pdb.Execute("SELECT DISTINCT Component FROM Properties")

        SingleCt = ProgressMaxForResXForControls(rsComponents)

        SingleCt = SingleCt * (CurrentProject.Languages.Count + 1)

        If SingleCt > 0 Then
            InitProgressBar(SingleCt, ml_string(281, "Comparing database to resources"))

            MoveFirst(rsComponents)
            Do Until rsComponents.EOF
                CompName = CStr(rsComponents.Fields("Component").Value)

                pit = GetPit(CompName)
                If Not pit Is Nothing Then
                    'off to the races...

                    ActionList.AddNewPitAction(enumActionType.atOpenDesignerForPit, pit)

                    For Each CultureI In CurrentProject.Languages
                        ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, CultureI)
                        ' Each language pass checks the component count before the properties are
                        ' compared.
                        ActionList.AddNewAction(enumActionType.atCheckComponentCount)
                        ActionList.AddNewAction(enumActionType.atCompareProperties)
                    Next ' CultureI

                    ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, Nothing)
                    ActionList.AddNewAction(enumActionType.atCompareProperties)
                    ActionList.AddNewAction(enumActionType.atCloseConditional)
                End If
                rsComponents.MoveNext()
            Loop

        End If

        DoNextAction()
    End Sub

    ''' <summary>
    ''' Same walk as the export version, but each found component's rows go to
    ''' CompareResourcesForPropertyNodes, so nothing in the designer is changed.
    ''' </summary>
    Private Sub CompareResourcesForControlsSingleCulture(ByVal LangColumn As Integer, ByVal CompName As String, ByVal oHost As IDesignerHost)
        Dim RootSrcIndex As Integer
        Dim ic As Integer
        Dim SrcNodeType As enumNodeType
        Dim WriteInfo As ControlsNodeInfo
        Dim Ctrl As Object
        Dim PropName As String

        With stControls
            IndexForComponentInControlsTree(CompName, RootSrcIndex)
            If RootSrcIndex <> -1 Then
                ic = .FirstDependent(RootSrcIndex)
                Do Until ic = -1
                    SrcNodeType = CType(.ItemData(ic), enumNodeType)
                    WriteInfo = ControlsInfoArray.GetForIndex(ic)
                    PropName = WriteInfo.FullPropName

                    Ctrl = oHost.Container.Components.Item(PropName)
                    If Ctrl Is Nothing Then
                        AddError(ml_string(278, "Failed to get property descriptor for ") & PropName)
                    Else
                        CompareResourcesForPropertyNodes(ic, LangColumn, Ctrl)
                    End If

                    IncrementProgressBar()

                    ic = .NextSibling(ic)
                Loop
            End If

        End With
    End Sub

    ''' <summary>
    ''' Compares the grid text with the value the designer currently holds, using the same
    ''' row-skipping rules as ExportPropertyNodes. The designer value is stored in the cell's item
    ''' data string, and the cell is colored by the result.
    ''' </summary>
    Private Sub CompareResourcesForPropertyNodes(ByVal ParentIndex As Integer, ByVal LangColumn As Integer, ByVal Ctrl As Object)
        Dim SrcNodeType As enumNodeType
        Dim WriteInfo As ControlsNodeInfo
        Dim ResText As String
        Dim PropName As String
        Dim PropDesc As PropertyDescriptor
        Dim SavedResText As String
        Dim ex As Exception
        Dim DepCount As Integer
        Dim TextCt As Integer
        Dim ic As Integer
        Dim ia As Integer
        Dim ix2 As Integer
        Dim PropValue() As String
        Dim AryPropDesc As System.ComponentModel.PropertyDescriptor
        Dim ChildCtrl As Object
        Dim CellColor As System.Drawing.Color

        With stControls
            DepCount = .DependentCount(ParentIndex, enumSftTreeLevels.stLevelAllDependents)
            ic = ParentIndex + 1
            Do While ic <= ParentIndex + DepCount
                SrcNodeType = CType(.ItemData(ic), enumNodeType)
                WriteInfo = ControlsInfoArray.GetForIndex(ic)

                Select Case SrcNodeType
                    Case enumNodeType.ntSimpleProperty
                        ResText = .CellText(ic, LangColumn)
                        PropName = WriteInfo.SimpleName

                        PropDesc = TypeDescriptor.GetProperties(Ctrl).Item(PropName)

                        If PropDesc Is Nothing Then
                            AddError(ml_string(278, "Failed to get property descriptor for ") & WriteInfo.FullPropName)
                        Else
                            Try
                                ' The colors mean the following: white when the values are equal
                                ' or both are empty, lavender when the designer is empty but the
                                ' grid has text, and papaya whip when the designer has a different
                                ' non-empty value. For example, an empty grid cell against a saved
                                ' value of OK is papaya whip.
                                SavedResText = CStr(PropDesc.GetValue(Ctrl))
                                CellColor = System.Drawing.Color.White
                                If SavedResText Is Nothing OrElse SavedResText.Length = 0 Then
                                    If ResText.Length > 0 Then
                                        CellColor = System.Drawing.Color.Lavender
                                    End If
                                Else
                                    If Not SavedResText.Equals(ResText) Then
                                        CellColor = System.Drawing.Color.PapayaWhip
                                    End If
                                End If

                                .CellItemDataString(ic, LangColumn) = SavedResText
                                .CellBackColor(ic, LangColumn) = OLECvt.ToOleColor(CellColor)
                            Catch ex
                                AddError(ml_string(279, "Failed to update property ") & WriteInfo.FullPropName)
                            End Try
                        End If

                    Case enumNodeType.ntStringArrayObject
                        TextCt = WriteInfo.ArrayIndexOrCount
                        PropName = WriteInfo.SimpleName

                        AryPropDesc = TypeDescriptor.GetProperties(Ctrl).Item(PropName)
                        If AryPropDesc Is Nothing Then
                            AddError(ml_string(278, "Failed to get property descriptor for ") & WriteInfo.FullPropName)
                        Else
                            Try
                                'get string array for property:
                                PropValue = CType(AryPropDesc.GetValue(Ctrl), String())

                                For ia = 0 To TextCt - 1
                                    ix2 = ic + 1 + ia
                                    ResText = .CellText(ix2, LangColumn)
                                    SavedResText = PropValue(ia)
                                    CellColor = System.Drawing.Color.White
                                    If SavedResText Is Nothing OrElse SavedResText.Length = 0 Then
                                        If ResText.Length > 0 Then
                                            CellColor = System.Drawing.Color.Lavender
                                        End If
                                    Else
                                        If Not SavedResText.Equals(ResText) Then
                                            CellColor = System.Drawing.Color.PapayaWhip
                                        End If
                                    End If

                                    .CellItemDataString(ix2, LangColumn) = SavedResText
                                    .CellBackColor(ix2, LangColumn) = OLECvt.ToOleColor(CellColor)
                                Next ' ia

                            Catch ex
                                AddError(ml_string(279, "Failed to update property ") & WriteInfo.FullPropName)
                            End Try
                        End If

                        ic = ic + TextCt
                        SetProgressBar(ProgressInternal + TextCt)

                    Case enumNodeType.ntChildObject
                        'get the child object:
                        ChildCtrl = GetChildViaPropertyDescriptor(Ctrl, WriteInfo.SimpleName)
                        If ChildCtrl Is Nothing Then
                            AddError(ml_string(280, "Failed to get child object") & WriteInfo.FullPropName)
                        Else
                            CompareResourcesForPropertyNodes(ic, LangColumn, ChildCtrl)
                        End If
                        ic = ic + .DependentCount(ic, enumSftTreeLevels.stLevelAllDependents)
                End Select
                IncrementProgressBar()
                ic = ic + 1
            Loop
        End With
    End Sub
#End Region

#Region "Compare Resources for Source Code Only"
    ''' <summary>
    ''' Compares each source-string column with the ResX file named for its culture in the project's
    ''' folder. The neutral file is compared with grid column 2. A culture such as de-DE uses
    ''' MultiLang.de-DE.ResX and its SourceColumn.
    ''' </summary>
    Private Sub CompareResourcesForSourceCode()
        Dim CultureI As MyCultureInfo
        Dim SrcName As String
        Dim ResName As String
        Dim PathPart As String
        Dim ResXFileName As String

        SrcName = CurrentProject.Project.FullName
        PathPart = Path.GetDirectoryName(SrcName) & "\"
        ResName = "MultiLang.ResX"
        ResXFileName = PathPart & ResName
        CompareResourcesForSourceCodeSingleCulture(2, ResXFileName)

        For Each CultureI In CurrentProject.Languages
            ResName = "MultiLang." & CultureI.CultureInfo.Name & ".ResX"
            ResXFileName = PathPart & ResName
            CompareResourcesForSourceCodeSingleCulture(CultureI.SourceColumn, ResXFileName)
        Next ' CultureI

    End Sub

    ''' <summary>
    ''' Loads the whole ResX into a ResourceSet and looks up each enabled source string by its
    ''' StringID text. A missing key returns Nothing and counts as empty, with the same coloring as
    ''' for controls.
    ''' </summary>
    Private Sub CompareResourcesForSourceCodeSingleCulture(ByVal LangColumn As Integer, ByVal ResXFileName As String)
        Dim RR As System.Resources.ResXResourceReader
        Dim RS As System.Resources.ResourceSet
        Dim ic As Integer
        Dim SrcNodeType As enumNodeType
        Dim ResText As String
        Dim SavedResText As String
        Dim SourceInfo As SourceNodeInfo
        Dim ex As FileNotFoundException
        Dim CellColor As System.Drawing.Color

        Try
            RR = New System.Resources.ResXResourceReader(ResXFileName)
            RS = New System.Resources.ResourceSet(RR)
            With stSource
                ' Every row in the source list is checked, and rows that are not enabled source
                ' strings are left untouched.
                For ic = 0 To .ListCount - 1
                    SrcNodeType = CType(.ItemData(ic), enumNodeType)

                    If SrcNodeType = enumNodeType.ntSourceCodeStringEnabled Then
                        SourceInfo = SourceInfoArray.GetForIndex(ic)

                        ResText = .CellText(ic, LangColumn)
                        ' The resource name is the numeric ID as text, so for example ID 42 is
                        ' looked up as the key 42.
                        SavedResText = RS.GetString(SourceInfo.StringID.ToString)
                        CellColor = System.Drawing.Color.White
                        If SavedResText Is Nothing OrElse SavedResText.Length = 0 Then
                            If ResText.Length > 0 Then
                                CellColor = System.Drawing.Color.Lavender
                            End If
                        Else
                            If Not SavedResText.Equals(ResText) Then
                                CellColor = System.Drawing.Color.PapayaWhip
                            End If
                        End If
                        .CellItemDataString(ic, LangColumn) = SavedResText
                        .CellBackColor(ic, LangColumn) = OLECvt.ToOleColor(CellColor)
                    End If

                Next ' ic

            End With
        Catch ex
        End Try
    End Sub

#End Region

End Class

' Fills the controls tree (stControls) either from the rows of the last stored scan in the project
' database or by scanning the components of a live designer host. Each visible tree row is paired
' by index with a ControlsNodeInfo in ControlsInfoArray, and later lookups such as GetForIndex
' rely on that pairing. Database loading reads ControlsScanResults in ControlsScanID order and
' matches each property row against the Properties table. Scanning inserts a component node and
' its child objects, then hands property nodes to AddPropertyNodes. HideHiddenProperties prunes
' property rows whose node info is flagged hidden.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports EnvDTE

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl


#Region "FromDb: Controls"

    ''' <summary>
    ''' Each row is inserted right after the previously inserted one (index + 1), so the stored
    ''' order plus ItemLevel rebuilds the hierarchy. When ShowHidden is False, property rows whose
    ''' Properties definition has Hidden set are skipped.
    ''' </summary>
    Private Sub FromDbControls(ByVal ShowHidden As Boolean)
        'get configuration settings...
        Dim oHideHidden As Boolean = AddInSettings.ShowCheckBoxesInControlsTab
        Dim index As Integer
        Dim rsControls As ADODB.Recordset
        Dim rsProps As ADODB.Recordset
        Dim cni As ControlsNodeInfo
        Dim ComponentName As String
        Dim FullPropName As String
        Dim xIsHidden As Boolean
        Dim ResourceName As String
        Dim StringID As Integer
        Dim xIsSet As Boolean

        Dim SimpleName As String
        Dim ClassName As String
        Dim ProgID As String

        Tabber.SelectedIndex = 0

        ' Ordering by ControlsScanID is what lets consecutive inserts reproduce the tree shape.
        rsControls = CurrentProject.Pdb.Execute("SELECT * FROM ControlsScanResults ORDER BY ControlsScanID")
        ' All definitions are read once and narrowed per row with Filter instead of running one
        ' query per property.
        rsProps = CurrentProject.Pdb.Execute("SELECT * FROM Properties")


        ' The bar's total is the control row count, and each row increments it once, whether it is
        ' shown or skipped.
        InitProgressBar(rsControls.RecordCount, MLString.ml_string(401, "Loading results of previous controls scan"))

        ' rsTexts is class-level state that stays open only for this load and is set to Nothing at
        ' the end.
        rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts")

        ' Replacing the info array together with Clear discards the node infos of the previous
        ' tree.
        ControlsInfoArray = New ControlsNodeInfos(stControls, 2)

        'Reinit the tree
        With stControls
            .Clear()
            ' Lets the emptied tree repaint before BulkUpdate suspends drawing, which stays off
            ' until sorting and expansion are done.
            Application.DoEvents()

            .BulkUpdate = True

            'Begin the scan process
            While Not rsControls.EOF

                Dim NodeType As enumNodeType
                NodeType = CType(rsControls.Fields("NodeType").Value, enumNodeType)

                ComponentName = CStr(rsControls.Fields("Component").Value)
                FullPropName = CStr(rsControls.Fields("FullName").Value)
                SimpleName = CStr(rsControls.Fields("ShortName").Value)
                ClassName = CStr(rsControls.Fields("ClassName").Value)
                ProgID = CStr(rsControls.Fields("ProgID").Value)

                ' Reset for every row so that a component or control row never inherits hidden
                ' state, resource name or string ID from the property row before it.
                xIsHidden = False
                ResourceName = ""
                StringID = -1
                xIsSet = False

                Select Case NodeType
                    Case enumNodeType.ntComponent
                        ' For example, if the type node is at 5 and DependentCount(5, 1) returns
                        ' 3, index becomes 8 and the component is inserted at 9, after the last
                        ' existing sibling. Control and child rows leave index unchanged and go
                        ' after the previous insertion.
                        index = GetComponentTypeNode(stControls, ClassName)
                        index = index + .DependentCount(index, 1)

                    Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement, enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                        ' Single quotes are doubled so names containing quotes still match. With
                        ' no match the defaults stay: not hidden, no resource name, StringID -1.
                        rsProps.Filter = "Component = '" & Replace(ComponentName, "'", "''") & "' AND Name = '" & Replace(FullPropName, "'", "''") & "'"
                        If Not rsProps.EOF Then
                            'definition found
                            ResourceName = CStr(rsProps.Fields("ResourceName").Value)
                            If IsDBNull(rsProps.Fields("StringID").Value) Then
                                StringID = -1
                            Else
                                StringID = CInt(rsProps.Fields("StringID").Value)
                            End If
                            xIsHidden = CBool(rsProps.Fields("Hidden").Value)
                        End If
                        ' The Disabled node types count as unset, which drives the unchecked
                        ' picture and the xIsSet value passed to the language columns.
                        Select Case NodeType
                            Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement
                                xIsSet = True
                            Case enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                                xIsSet = False
                        End Select
                End Select
                ' A skipped row does not move index, so the rows that follow attach after the last
                ' row actually shown.
                If ShowHidden OrElse xIsHidden = False Then
                    index = .InsertItem(index + 1, SimpleName)
                    .ItemData(index) = CInt(NodeType)
                    .ItemLevel(index) = CShort(rsControls.Fields("ItemLevel").Value)

                    ' SortKey is kept in ItemDataString because the dependents are sorted by it
                    ' after loading.
                    .ItemDataString(index) = CStr(rsControls.Fields("SortKey").Value)

                    cni = ControlsInfoArray.AddNewForIndex(index)
                    With cni
                        .ComponentName = ComponentName
                        .FullPropName = FullPropName
                        .SimpleName = SimpleName
                        .StringID = StringID
                        .ArrayIndexOrCount = CInt(rsControls.Fields("ArrayIndexOrCount").Value)
                        .ClassName = ClassName
                        .ResourceName = ResourceName
                        .ControlsScanID = CInt(rsControls.Fields("ControlsScanID").Value)
                        .IsHidden = xIsHidden
                        ' CompilerName is optional; on DBNull the node info keeps whatever value
                        ' it starts with.
                        If Not IsDBNull(rsControls.Fields("CompilerName").Value) Then
                            .CompilerName = CStr(rsControls.Fields("CompilerName").Value)
                        End If
                    End With

                    Select Case NodeType

                        Case enumNodeType.ntComponent
                            ' Only these two exact class names get a component picture; any other
                            ' class name gets none.
                            If ClassName = "System.Windows.Forms.Form" Then
                                stControls.ItemPicture(index) = mPicForm
                            ElseIf ClassName = "System.Windows.Forms.UserControl" Then
                                stControls.ItemPicture(index) = mPicControl
                            End If

                        Case enumNodeType.ntControl, enumNodeType.ntChildObject
                            stControls.CellText(index, 1) = ClassName
                            Dim oProjectIcon As stdole.StdPicture
                            ' The icon is looked up in the toolbox cache by ProgID, and the
                            ' generic control picture is used when the cache has none.
                            oProjectIcon = CurrentProject.ToolboxBitmaps.ToolboxPictureFromCache(ProgID)
                            If oProjectIcon Is Nothing Then
                                stControls.ItemPicture(index) = mPicControl
                            Else
                                stControls.ItemPicture(index) = oProjectIcon
                            End If

                        Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement, enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled

                            If oHideHidden Then
                                If xIsSet Then
                                    stControls.CellPicture(index, 0) = mPicChecked
                                Else
                                    stControls.CellPicture(index, 0) = mPicUnchecked
                                End If
                            End If

                            If cni.IsHidden Then
                                stControls.LabelPicture(index) = mPicMoon
                            Else
                                stControls.LabelPicture(index) = mPicSun
                            End If
                            ' -1 means no string ID, so column 2 stays blank.
                            If StringID <> -1 Then
                                stControls.CellText(index, 2) = CStr(StringID)
                            End If
                            stControls.CellText(index, 3) = CStr(rsControls.Fields("OriginalText").Value)
                            InitFontsInControlsTree(index)
                            UpdateLanguageColumnsForCtrl(StringID, index, xIsSet)
                    End Select
                End If

                IncrementProgressBar()
                rsControls.MoveNext()
            End While

            'sort the dependents
            index = .ListCount - 1
            ' Works from the bottom up and sorts every node with more than one dependent by its
            ' ItemDataString (SortKey). The top level is then sorted by text.
            While index >= 0
                If .DependentCount(index, 0) > 1 Then
                    .SortDependents(index, 0, SftTree.SftTreeSortTypeConstants.sortSftTreeAscItemDataString)
                End If
                index = index - 1
            End While
            .SortDependents(-1, 0, SftTree.SftTreeSortTypeConstants.sortSftTreeAscending)

            'restore expanded status
            Dim iIndex As Integer
            ' Sorting changed the row positions, so each row finds its stored record again by
            ' ControlsScanID and takes the Expanded flag from it. ntRootComponent rows are
            ' skipped.
            For iIndex = 0 To .ListCount - 1
                Dim NodeType As enumNodeType
                NodeType = CType(.ItemData(iIndex), enumNodeType)
                Select Case NodeType
                    Case enumNodeType.ntRootComponent

                    Case Else
                        With ControlsInfoArray.GetForIndex(iIndex)
                            MoveFirstAndFind(rsControls, "ControlsScanID = " & .ControlsScanID)
                        End With
                        ' If no record matches, the row keeps its current expansion.
                        If Not rsControls.EOF Then
                            .ItemExpand(iIndex) = CBool(rsControls.Fields("Expanded").Value)
                        End If
                End Select
            Next

            .RecalcHorizontalExtent()
            .BulkUpdate = False
            .Refresh()

        End With

        ' The recordsets are released only after the tree is finished, because the expansion pass
        ' still reads rsControls.
        rsTexts = Nothing
        rsProps.Close()
        rsControls.Close()

    End Sub

#End Region

#Region "Scan: Controls"

    ''' <summary>
    ''' Iterating from the last row to the first means removing a row never shifts the indexes still
    ''' to be visited. A row's dependents are deleted before the row itself.
    ''' </summary>
    Private Sub HideHiddenProperties()
        Dim i As Integer
        With stControls
            For i = .ListCount - 1 To 0 Step -1
                Select Case CType(.ItemData(i), enumNodeType)
                    Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement, enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                        Dim cni As ControlsNodeInfo
                        cni = ControlsInfoArray.GetForIndex(i)
                        If cni.IsHidden Then
                            .DeleteDependents(i)
                            .RemoveItem(i)
                        End If
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Only acts on a Component. ClassName gets the short type name, ProgID gets the full type
    ''' name, and the icon comes from the toolbox picture for that instance, falling back to the
    ''' generic control picture. Any other object leaves the node info and the row unchanged.
    ''' </summary>
    Private Sub ShowComponentType(ByVal Index As Integer, ByVal cni As ControlsNodeInfo, ByVal CompObject As Object)
        If TypeOf CompObject Is System.ComponentModel.Component Then
            Dim comp As System.ComponentModel.Component
            Dim componentType As Type
            Dim projectIcon As stdole.StdPicture

            comp = DirectCast(CompObject, System.ComponentModel.Component)
            componentType = comp.GetType()

            cni.ClassName = componentType.Name
            cni.ProgID = componentType.FullName

            With stControls
                .CellText(Index, 1) = cni.ClassName
                projectIcon = CurrentProject.ToolboxBitmaps.ToolboxPicture(comp)
                If projectIcon Is Nothing Then
                    .ItemPicture(Index) = mPicControl
                Else
                    .ItemPicture(Index) = projectIcon
                End If
            End With
        End If

    End Sub

    'take a single Form or UserControl and insert a component type node (e.g. Form "Form1" or UserControl "Conn*"), component node (e.g. "Form1") and control nodes (e.g. "Label1")



    Private Sub ScanControlsSingleComponent(ByVal Pit As ProjectItem, ByVal oHost As IDesignerHost, ByVal oDoc As Document)
        ' Inserts a component node under the type node for the root component's type. Each
        ' component in the host container becomes a level-2 child node with its property nodes,
        ' and afterwards control rows that duplicate a renamed child resource are removed.
        Dim cni As ControlsNodeInfo
        Dim comp As System.ComponentModel.Component
        Dim xCtrlObject As Object
        Dim Index As Integer
        Dim ctlPropResourceName As String
        Dim nodeType As enumNodeType
        Dim ctlPropFullName As String
        Dim ctlPropSortKey As Char
        Dim MissFound As Integer
        Dim MissRoot As Integer
        Dim SortOK As Boolean
        Dim iIndex As Integer
        Dim ItemName As String
        Dim TypeControl As Type = GetType(System.Windows.Forms.Control)
        Dim TypeUserControl As Type
        Dim elem As PropertyDescriptor
        Dim ProgID As String
        Dim TypeForm As Type

        'Get the object (Form/UserControl)
        TypeUserControl = GetType(System.Windows.Forms.UserControl)
        TypeForm = GetType(System.Windows.Forms.Form)

        ItemName = Pit.Name

        oOutputPane.OutputString(MLString.ml_string(246, "Scan controls in ") & ItemName & vbCrLf)

        ' The root component's type name selects or creates the type node that groups every item
        ' of that type.
        ProgID = oHost.RootComponent.GetType().ToString()

        oOutputPane.OutputString(ProgID & vbCrLf)

        MissRoot = GetComponentTypeNode(stControls, ProgID)


        'new code to add component names:
        With stControls
            'Insert one item for this
            Index = .InsertItem(MissRoot + 1, ItemName)
            ' The component node sits directly under the type node at level 1, and its name serves
            ' as its sort key.
            .ItemData(Index) = enumNodeType.ntComponent
            .ItemLevel(Index) = 1
            .ItemDataString(Index) = ItemName

            'add new nodeinfo to ctlnodeinfo arr
            cni = ControlsInfoArray.AddNewForIndex(Index)

            With cni
                .ComponentName = ItemName
                .FullPropName = ""
                .SimpleName = ItemName
                ' -1 marks that the node has no string ID and no array index or count.
                .StringID = -1
                .ArrayIndexOrCount = -1
                .ClassName = ProgID
            End With
            ' Only exact type-name matches get a picture; any other root type gets none.
            If ProgID = "System.Windows.Forms.Form" Then
                .ItemPicture(Index) = mPicForm
            ElseIf ProgID = "System.Windows.Forms.UserControl" Then
                .ItemPicture(Index) = mPicControl
            End If
        End With

        'scan for nested controls
        For Each xCtrlObject In oHost.Container.Components
            ' Entries that are not Components get no node, but the progress bar still advances for
            ' them.
            If TypeOf xCtrlObject Is System.ComponentModel.Component Then
                comp = DirectCast(xCtrlObject, System.ComponentModel.Component)
                ctlPropFullName = comp.Site.Name

                If AddInSettings.ShowDetailedProgress Then
                    spProgress.Text = ItemName & " - " & ctlPropFullName
                End If

                ' The root component is given the resource name "$this", the WinForms resx naming
                ' for the root; every other component uses its site name.
                If xCtrlObject Is oHost.RootComponent Then
                    ctlPropResourceName = "$this"
                Else
                    ctlPropResourceName = ctlPropFullName
                End If

                oOutputPane.OutputString("-- " & ctlPropFullName & vbCrLf)
                ' Each child is inserted directly after the component node, so later children land
                ' above earlier ones, and the final order depends on sorting by ItemDataString.
                iIndex = stControls.InsertItem(Index + 1, ctlPropFullName)
                stControls.ItemData(iIndex) = enumNodeType.ntChildObject
                stControls.ItemLevel(iIndex) = 2

                'add new nodeinfo to ctlnodeinfo arr
                cni = ControlsInfoArray.AddNewForIndex(iIndex)
                ShowComponentType(iIndex, cni, xCtrlObject)
                With cni
                    .ComponentName = ItemName
                    .FullPropName = ctlPropFullName
                    .SimpleName = ctlPropFullName

                    .StringID = -1

                    .ArrayIndexOrCount = -1

                    .ResourceName = ctlPropResourceName
                End With

                ' The "A" prefix puts the root ahead of the "B" children when sorted; for example,
                ' the root "Form1" gets key "AForm1" and "Button1" gets "BButton1".
                If xCtrlObject Is oHost.RootComponent Then
                    ctlPropSortKey = "A"c
                Else
                    ctlPropSortKey = "B"c
                End If
                stControls.ItemDataString(iIndex) = CStr(ctlPropSortKey) & ctlPropFullName

                ' The name, resource name and sort key prefixes are passed on so that property
                ' nodes build keys under this child.
                AddPropertyNodes(ctlPropFullName & ".", iIndex, xCtrlObject, ItemName, ctlPropResourceName & ".", ctlPropSortKey, ctlPropResourceName & ".")

            End If

            IncrementProgressBar()
        Next

        ' In the shown code, only the root child can have a resource name that differs from its
        ' full name ("$this" versus its site name), so this collects such names.
        Dim col As New ArrayList
        Dim v As String

        With stControls
            For Index = 0 To .ListCount - 1
                nodeType = CType(.ItemData(Index), enumNodeType)
                If nodeType = enumNodeType.ntChildObject Then
                    cni = ControlsInfoArray.GetForIndex(Index)
                    If cni.FullPropName <> cni.ResourceName Then
                        col.Add(cni.ResourceName)
                    End If
                End If
            Next

            ' For each collected name, the first control row whose full name and resource name
            ' both equal it is removed along with its dependents. Exit For stops the search after
            ' that single removal, before the shifted indexes are used again.
            For Each v In col
                For Index = 0 To .ListCount - 1
                    nodeType = CType(.ItemData(Index), enumNodeType)
                    If nodeType = enumNodeType.ntControl Then
                        cni = ControlsInfoArray.GetForIndex(Index)
                        If cni.FullPropName = v AndAlso cni.ResourceName = v Then
                            .DeleteDependents(Index)
                            .RemoveItem(Index)
                            Exit For
                        End If
                    End If
                Next
            Next

        End With
    End Sub


#End Region

End Class

' Builds the Controls tree (stControls) by reading each Form or UserControl class's
' InitializeComponent line by line. For each class it adds a class group node, a node for the
' class itself, and one node for every "Me.x = New ..." variable. String properties become nodes
' that carry their current text and a string ID from GetStringID. Variables left with no string
' properties are pruned afterwards. MakeStructuredPropertiesList and MakeFlatPropertiesList switch
' those property nodes between grouped and flat labels, and the progress-bar routines share
' ProgressMax/ProgressInternal/ProgressVisible/ProgressStep to throttle repaints.
Imports EnvDTE
Imports System.Text.RegularExpressions

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Snapshot of one Controls-tree node: its type, info index, level, info object, picture, name,
    ''' class and current text.
    ''' </summary>
    Private Structure ControlsNodeReinitInfo
        Dim NodeType As enumNodeType
        Dim InfoIndex As Integer
        Dim Level As Integer
        Dim cni As ControlsNodeInfo
        Dim Bitmap As System.Drawing.Bitmap
        Dim Name As String
        Dim ControlType As String
        Dim CurrentText As String
    End Structure

    ''' <summary>
    ''' Snapshot of one Source-tree node, parallel to ControlsNodeReinitInfo but without picture or
    ''' class fields.
    ''' </summary>
    Private Structure SourceNodeReinitInfo
        Dim NodeType As enumNodeType                  'Type (Method, Statement, Grep)
        Dim InfoIndex As Integer                      'Index in Module/TreeData array.
        Dim Level As Integer                          'Tree level.
        Dim sni As SourceNodeInfo
        Dim Text As String
        Dim CurrentText As String
    End Structure

    Private Enum enumCheckBoxImages
        cbiChecked = 0
        cbiUnchecked = 1
    End Enum
    Private Enum enumComponentImages
        ciControl = 0
        ciForm = 1
    End Enum
    Private Enum enumShowHideImages
        shiSun = 0
        shiMoon = 1
    End Enum
    ''' <summary>
    ''' Members after tiDatabase take consecutive values from 0, so inserting or reordering a member
    ''' shifts the value of every member after it.
    ''' </summary>
    Private Enum enumToolbarImages
        tiDatabase = 0
        tiDataSheet
        tiRefresh
        tiPlus
        tiOpenDb

        tiResource
        tiMask
        tiGotoLine
        tiSearch
        tiSearchNext

        tiSearchPrev
        tiDifference
        tiAddDialog
        tiFont
        tiChangeLanguage

        tiRemoveLanguage
        tiStringId
        tiExcel
        tiInfo
        tiCopy

        tiCopyToCurrent
        tiCopyFromCurrent
        tiRemoveTrans
        tiTest
        tiHome

        tiBackToNeutral
        tiSwitch
        tiHelp
        tiSunSelect
        tiPlusMinus

        tiExpandAll
        tiCollapseAll
        tiForm
        tiSource
        tiProject

        tiRuntime
        tiDown
        tiOne
        tiTwo
        tiThree

        tiFour
        tiRedCross
        tiTools
        tiEnvelope
        tiEscape

        tiVerbatim
        tiSun
        tiSunGrey
        tiMoon
        tiPocketPC

        tiMoonChecked
        tiMoonUnchecked
        tiTree
        tiFlatTree
    End Enum

#Region " Initialise Components "

    ''' <summary>
    ''' Pass order matters: ActionPreScanControls runs first, then each project item is scanned,
    ''' advancing the bar once per item, then ActionPostScanControls. Inside InitializeComponent,
    ''' variable nodes are created as their "New" lines are met, and each string property is
    ''' attached to the variable whose name matches its prefix.
    ''' </summary>
    Private Sub ScanInitializeComponents()
        Dim ldteCodeElement As EnvDTE.CodeElement
        Dim lFunctionElement As EnvDTE.CodeElement
        Dim litem As EnvDTE.ProjectItem
        Dim litemarr As clsProjectItemArray

        Dim loc As ControlsNodeInfo
        Dim componentNode As Integer
        Dim variableNode As Integer = -1
        Dim lvarResXStringID As Integer
        Dim lblnResXChanged As Boolean

        Dim lintStartLine As Integer
        Dim lintEndLine As Integer
        Dim lintNode As Integer

        Dim lintParent As Integer

        Dim lint As Integer

        Dim litemDesignerHost As System.ComponentModel.Design.IDesignerHost
        Dim lserviceContainer As System.ComponentModel.Design.IServiceContainer
        Dim lresourceService As System.ComponentModel.Design.IResourceService
        Dim lpicture As stdole.StdPicture
        Dim lenumFormOrControl As enumFormOrControl
        Dim lstrBaseClass As String
        Dim lstrComponentClass As String
        'Line printed in designer file
        Dim lstrLine As String
        Dim lstrProp As String
        Dim lstrText As String
        Dim lstrRes As String

        Dim rReName As Regex
        Dim rRe As Regex
        Dim rMatchName As Match
        Dim rMatchPropertyName As Match

        ' Matches assignments of a literal or a resource string, e.g. Me.Button1.Text = "OK" gives
        ' prop "Button1.Text", text "OK"; Me.Button1.Text = resources.GetString("Button1.Text")
        ' leaves text empty and gives res "Button1.Text".
        rReName = New Regex("(?:(?:Me|this)\.)?(?<prop>[^ =]*)\s*=\s*(?:""(?<text>.*)""|resources.getstring\(""(?<res>.*)""\))", RegexOptions.IgnoreCase) 'Expression to extract property name and text string
        ' Matches variable creation, e.g. Me.Button1 = New System.Windows.Forms.Button() gives
        ' name "Button1" and class "System.Windows.Forms.Button", since the class stops at "(".
        rRe = New Regex("(?:Me|this)\.(?<name>[^ =.]*)\s*=\s*New\s*(?<class>[^\(]*)", RegexOptions.IgnoreCase)

        'Save all files before scanning
        CType(oDte, EnvDTE._DTE).ExecuteCommand("File.SaveAll")

        ' The bar's maximum is the number of project items, and IncrementProgressBar runs once per
        ' item after all its classes are handled.
        litemarr = New clsProjectItemArray(CurrentProject.Project)
        InitProgressBar(litemarr.Count, "Scanning InitializeComponent()")

        ActionPreScanControls()

        Dim control As AxSftTree.AxSftTree = stControls
        For Each litem In litemarr
            For Each ldteCodeElement In New clsClassArray(litem)
                Dim lenvCodeElement As EnvDTE.CodeClass = ldteCodeElement

                'Check if form is derived from System.Windows.Forms.Form or from System.Windows.Forms.UserControl
                Try
                    If lenvCodeElement.IsDerivedFrom("System.Windows.Forms.Form") Then
                        lenumFormOrControl = enumFormOrControl.Form
                        lstrBaseClass = "System.Windows.Forms.Form"
                        lstrComponentClass = "Form"
                    ElseIf lenvCodeElement.IsDerivedFrom("System.Windows.Forms.UserControl") Then
                        lenumFormOrControl = enumFormOrControl.Control
                        lstrBaseClass = "System.Windows.Forms.UserControl"
                        lstrComponentClass = "UserControl"
                    Else
                        lenumFormOrControl = enumFormOrControl.Neither
                        lstrBaseClass = ""
                        lstrComponentClass = ""
                    End If
                Catch
                    lenumFormOrControl = enumFormOrControl.Neither
                    lstrBaseClass = ""
                End Try

                If lenumFormOrControl <> enumFormOrControl.Neither Then
                    Dim lresxSet As System.Resources.ResourceSet
                    Dim lresxReader As System.Resources.IResourceReader = Nothing
                    ' The resource set read at the lstrText lookup further down is only created
                    ' here, for non smart-device projects whose item yields a service container.
                    If CurrentProject.SmartDeviceProject = False Then
                        Dim lhasServiceContainer As Boolean
                        GetServiceContainer(litem, lserviceContainer, lhasServiceContainer)

                        If lhasServiceContainer Then
                            lresourceService = lserviceContainer.GetService(GetType(System.ComponentModel.Design.IResourceService))
                            lresxReader = lresourceService.GetResourceReader(System.Globalization.CultureInfo.InvariantCulture)
                            lresxSet = New System.Resources.ResourceSet(lresxReader)
                        End If
                    End If

                    lFunctionElement = FindFunctionRecursive2(ldteCodeElement, "InitializeComponent")

                    If Not lFunctionElement Is Nothing Then
                        ' Start and end lines bound the per-line loop; GetLines(lint, lint + 1)
                        ' returns just line lint because the end line is exclusive.
                        lintStartLine = lFunctionElement.StartPoint.Line
                        lintEndLine = lFunctionElement.EndPoint.Line

                        Dim routineNode As Integer

                        Dim lstrComponentName As String
                        Dim larrNames() As String
                        Dim lstrControl As String

                        Dim oEP As EnvDTE.EditPoint

                        ' The class group node goes right after the base-class type node and gets
                        ' ItemData 0 at level 1; it becomes componentNode, the anchor for every
                        ' node added for this class.
                        routineNode = GetComponentTypeNode(stControls, lstrBaseClass)
                        lintNode = control.InsertItem(routineNode + 1, lenvCodeElement.Name)
                        control.set_ItemData(lintNode, 0)
                        control.set_ItemLevel(lintNode, 1)
                        control.set_ItemDataString(lintNode, lenvCodeElement.Name)
                        loc = ControlsInfoArray.AddNewForIndex(lintNode)
                        With loc
                            .ComponentName = litem.Name
                            .FullPropName = ""
                            .SimpleName = litem.Name
                            .StringID = -1
                            .ArrayIndexOrCount = -1
                            .ClassName = lstrBaseClass
                        End With
                        componentNode = lintNode

                        ' Second node, at level 2 with ItemData 1, stands for the class itself;
                        ' its "$this" resource name and "B" data-string prefix set it apart from
                        ' the "C" prefix used for variables.
                        lintNode = control.InsertItem(lintNode + 1, lenvCodeElement.Name)
                        control.set_ItemData(lintNode, 1)
                        control.set_ItemLevel(lintNode, 2)
                        control.set_CellText(lintNode, 1, lstrComponentClass)
                        loc = ControlsInfoArray.AddNewForIndex(lintNode)
                        ' Falls back to the generic control picture when no toolbox bitmap is
                        ' known for the class.
                        lpicture = CurrentProject.ToolboxBitmaps.ToolboxPictureFromProgID(lstrBaseClass)
                        If lpicture Is Nothing Then
                            control.set_ItemPicture(lintNode, mPicControl)
                        Else
                            control.set_ItemPicture(lintNode, lpicture)
                        End If
                        With loc
                            .ComponentName = litem.Name
                            .FullPropName = lenvCodeElement.Name
                            .SimpleName = lenvCodeElement.Name
                            .StringID = -1
                            .ArrayIndexOrCount = -1
                            .ResourceName = "$this"
                            .ClassName = lstrComponentClass
                            .ProgID = lstrBaseClass
                        End With
                        control.set_ItemDataString(lintNode, "B" & lenvCodeElement.Name)

                        'Find all variable declarations & initializations
                        'Must do this before you change any text in tree, or you will break the regex matching
                        oEP = lFunctionElement.StartPoint.CreateEditPoint()

                        For lint = lintStartLine To lintEndLine
                            lstrLine = oEP.GetLines(lint, lint + 1)

                            rMatchName = rRe.Match(lstrLine)
                            If rMatchName.Success Then
                                Dim reGroupName As Group
                                Dim reGroupClass As Group
                                Dim lstrName As String
                                Dim lstrClass As String
                                reGroupName = rMatchName.Groups("name")
                                reGroupClass = rMatchName.Groups("class")
                                lstrName = reGroupName.Value
                                lstrClass = reGroupClass.Value
                                ' Keeps only the last dotted segment as the shown class, so
                                ' "System.Windows.Forms.Button" is shown as "Button" while the
                                ' full name stays in ProgID.
                                larrNames = lstrClass.Split(DelimiterDot)
                                Dim upper As Integer = larrNames.GetUpperBound(0)
                                lstrControl = larrNames(upper)
                                ' Variable nodes are appended after the component's last dependent,
                                ' so they keep the order of InitializeComponent.
                                lintNode = control.InsertItem(componentNode + control.get_DependentCount(componentNode, 1) + 1, lstrName)
                                ' ItemData 1 marks a variable node; the search for a matching
                                ' variable and the final pruning both rely on this value.
                                control.set_ItemData(lintNode, 1)
                                control.set_ItemLevel(lintNode, 2)
                                control.set_CellText(lintNode, 1, lstrControl)
                                loc = ControlsInfoArray.AddNewForIndex(lintNode)
                                lpicture = CurrentProject.ToolboxBitmaps.ToolboxPictureFromProgID(lstrClass)
                                If lpicture Is Nothing Then
                                    control.set_ItemPicture(lintNode, mPicControl)
                                Else
                                    control.set_ItemPicture(lintNode, lpicture)
                                End If
                                With loc
                                    .ComponentName = litem.Name
                                    .FullPropName = lstrName
                                    .ClassName = lstrControl
                                    .ProgID = lstrClass
                                    .SimpleName = lstrName
                                    .StringID = -1
                                    .ArrayIndexOrCount = -1
                                    .ResourceName = lstrName
                                End With
                                control.set_ItemDataString(lintNode, "C" & lstrName)
                            End If

                            'Find calls to set property with string from resource
                            rMatchPropertyName = rReName.Match(lstrLine)
                            ' Both regexes are tried on every line, so one line can add a variable
                            ' and also a property.
                            If rMatchPropertyName.Success Then
                                Dim reGroupProperty As Group
                                Dim reGroupText As Group
                                Dim reGroupResource As Group
                                reGroupProperty = rMatchPropertyName.Groups("prop")
                                reGroupText = rMatchPropertyName.Groups("text")
                                reGroupResource = rMatchPropertyName.Groups("res")
                                lstrProp = reGroupProperty.Value
                                lstrText = reGroupText.Value
                                lstrRes = reGroupResource.Value
                                ' Splits at the first dot only: "Button1.Font.Name" gives
                                ' ["Button1", "Font.Name"], so lstrComponentName holds the whole
                                ' property path after the variable.
                                larrNames = lstrProp.Split(DelimiterDot, 2)
                                Dim upper As Integer = larrNames.GetUpperBound(0)
                                lstrComponentName = larrNames(upper)
                                ' Name assignments (e.g. Me.Button1.Name = "Button1") only repeat
                                ' the variable name, so they are skipped.
                                If StrComp(lstrComponentName, "Name", CompareMethod.Text) = 0 Then
                                    Continue For
                                End If

                                Dim componentName As String
                                Dim fullPropName As String
                                Dim resx_fullPropName As String
                                ' With no dot the property belongs to the class itself: "Text" in
                                ' class Form1 gives fullPropName "$this.Text" and
                                ' resx_fullPropName "Form1.Text".
                                If larrNames.Length = 1 Then
                                    componentName = lenvCodeElement.Name
                                    'Fully qualify the property name if it is implied
                                    fullPropName = String.Concat("$this.", lstrComponentName)
                                    resx_fullPropName = String.Concat(lenvCodeElement.Name, ".", lstrComponentName)
                                Else
                                    componentName = larrNames(0)
                                    fullPropName = lstrProp
                                    resx_fullPropName = lstrProp
                                End If

                                ' A resource-backed assignment takes its resource key as the
                                ' resource name and its current text from the invariant-culture
                                ' resource set.
                                If lstrText.Length = 0 Then
                                    If lstrRes.Length <> 0 Then
                                        fullPropName = lstrRes
                                        lstrText = lresxSet.GetString(lstrRes)
                                    End If
                                End If

                                ' For the two listed project kinds a doubled quote is collapsed to
                                ' one; for any other kind a backslash-escaped quote is.
                                If CurrentProject.Project.Kind = "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}" Or CurrentProject.Project.Kind = "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}" Then
                                    lstrText = Replace(lstrText, """""", """")
                                Else
                                    lstrText = Replace(lstrText, "\""", """")
                                End If

                                ' variableNode caches the last matched variable, so consecutive
                                ' properties of the same variable skip the search.
                                Dim lintControlNode As Integer = -1
                                If variableNode <> -1 Then
                                    lstrControl = control.get_CellText(variableNode, 0)
                                    If lstrControl <> componentName Then
                                        variableNode = -1
                                    End If
                                End If
                                ' The search starts at the first dependent with ItemData 1 and
                                ' then walks siblings until a node's name equals componentName or
                                ' get_NextSibling gives -1.
                                If variableNode = -1 Then
                                    'No component found, try to find one with same name
                                    Dim lintFirst As Integer = componentNode + 1
                                    Dim lintLast As Integer = componentNode + control.get_DependentCount(componentNode, 1)

                                    'Loop through all form's controls
                                    For lintControlNode = lintFirst To lintLast

                                        'If Control is recognised by tool
                                        If control.get_ItemData(lintControlNode) = 1 Then
                                            Exit For
                                        End If
                                    Next

                                    While variableNode = -1 AndAlso lintControlNode <> -1
                                        lstrControl = control.get_CellText(lintControlNode, 0)
                                        If lstrControl = componentName Then
                                            'Match found!
                                            variableNode = lintControlNode
                                        Else
                                            lintControlNode = control.get_NextSibling(lintControlNode)
                                        End If
                                    End While
                                End If


                                'If variableNode node itself is the last dependent,
                                'all properties should come after the component.
                                If variableNode = -1 Then
                                    If control.get_DependentCount(componentNode, 1) > 0 Then
                                        lintParent = control.get_FirstDependent(componentNode)
                                    Else
                                        lintParent = componentNode + control.get_DependentCount(componentNode, 1) + 1
                                    End If
                                Else
                                    lintParent = variableNode + control.get_DependentCount(variableNode, 1) + 1
                                End If

                                Dim objectType As Char
                                ' "A" marks an unowned level-2 property labelled with its full
                                ' path; "B" marks a level-3 property under its variable, labelled
                                ' with the part after the first dot.
                                If variableNode = -1 Then
                                    objectType = "A"c
                                    lintParent = control.InsertItem(lintParent, lstrProp)
                                    control.set_ItemLevel(lintParent, 2)
                                Else
                                    objectType = "B"c
                                    lintParent = control.InsertItem(lintParent, lstrComponentName)
                                    control.set_ItemLevel(lintParent, 3)
                                End If
                                control.set_ItemDataString(lintParent, objectType & lstrProp)

                                loc = ControlsInfoArray.AddNewForIndex(lintParent)
                                With loc
                                    .ComponentName = litem.Name
                                    .FullPropName = resx_fullPropName
                                    .SimpleName = lstrComponentName
                                    .StringID = -1
                                    .ArrayIndexOrCount = -1
                                    .ResourceName = fullPropName
                                End With

                                InitFontsInControlsTree(lintParent)
                                control.set_CellText(lintParent, 3, lstrText)

                                ' An empty text is passed to GetStringID as raw; when no ID
                                ' exists, the language setup is present and there is text, a new
                                ' string is created and the node is counted as changed.
                                Dim lblnIsRaw As Boolean = lstrText = ""
                                lvarResXStringID = GetStringID(litem.Name, resx_fullPropName, lstrProp, lblnResXChanged, loc.IsHidden, False, False, lblnIsRaw)
                                If lvarResXStringID = -1 AndAlso CurrentProject.OriginalLanguage IsNot Nothing AndAlso lstrText <> "" Then
                                    NewPropertyWithString(litem.Name, resx_fullPropName, lstrProp, lstrText, lvarResXStringID)
                                    lblnResXChanged = True
                                End If
                                loc.StringID = lvarResXStringID

                                If lvarResXStringID <> -1 Then
                                    control.set_CellText(lintParent, 2, CStr(lvarResXStringID))
                                End If

                                ' The check-box picture reflects lblnResXChanged only when the
                                ' setting shows check boxes; the sun/moon label picture follows
                                ' loc.IsHidden.
                                If AddInSettings.ShowCheckBoxesInControlsTab Then
                                    If lblnResXChanged Then
                                        control.set_CellPicture(lintParent, 0, mPicChecked)
                                    Else
                                        control.set_CellPicture(lintParent, 0, mPicUnchecked)
                                    End If
                                End If

                                If loc.IsHidden Then
                                    control.set_LabelPicture(lintParent, mPicMoon)
                                Else
                                    control.set_LabelPicture(lintParent, mPicSun)
                                End If

                                UpdateLanguageColumnsForCtrl(lvarResXStringID, lintParent, lblnResXChanged)

                                ' The changed flag also chooses the node's ItemData: 3 when
                                ' changed, 8 otherwise.
                                If lblnResXChanged Then
                                    control.set_ItemData(lintParent, 3)
                                Else
                                    control.set_ItemData(lintParent, 8)
                                End If

                            End If
                        Next lint

                        ' Climbs from the class's last dependent up to level 2, so the backward
                        ' walk below visits only level-2 siblings.
                        lintNode = control.get_LastDependent(componentNode)
                        While control.get_ItemLevel(lintNode) > 2
                            lintNode = control.Ctlget_Parent(lintNode)
                        End While

                        'Remove leftover Variables
                        While lintNode <> -1
                            Dim lintNextVariable As Integer
                            lintNextVariable = control.get_PrevSibling(lintNode)
                            ' Each level-2 node with ItemData 1 and no dependents is removed. The
                            ' previous sibling is read first, so removal does not lose the walk
                            ' position.
                            If control.get_ItemData(lintNode) = 1 Then
                                If control.get_DependentCount(lintNode, 1) = 0 Then
                                    control.RemoveItem(lintNode)
                                End If
                            End If
                            lintNode = lintNextVariable
                        End While
                    End If
                End If
            Next ldteCodeElement     'Next CodeClass

            IncrementProgressBar()
        Next litem     'Next ProjectItem
        ' Clears only this local reference; stControls itself is unchanged.
        control = Nothing

        ActionPostScanControls()

    End Sub
    ''' <summary>
    ''' Regroups level-2 property nodes by the part of their label before the first dot, e.g.
    ''' consecutive "Label9.Text" and "Label9.Tag" become level-3 "Text" and "Tag" under a new
    ''' level-2 "Label9" node with ItemData 1. lstrNewPath holds the current group name and is reset
    ''' at each node above level 2.
    ''' </summary>
    Private Sub MakeStructuredPropertiesList()
        Dim lnodeComplexProperty As ControlsNodeInfo
        Dim lintNew As Integer
        Dim lstrNewPath As String
        Dim lnodeParent As ControlsNodeInfo
        Dim larrNames() As String
        Dim lintControlType As enumNodeType
        Dim lintCurrentLevel As Integer
        Dim lstrFullLabel As String
        Dim node As Integer
        With stControls
            node = 0
            While node < .ListCount
                lintControlType = .get_ItemData(node)
                lintCurrentLevel = .get_ItemLevel(node)
                If lintCurrentLevel < 2 Then
                    lstrNewPath = ""
                ElseIf lintCurrentLevel = 2 Then
                    Select Case lintControlType
                        'If second level node in the tree (third level is properties)
                        Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement, _
                            enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                            ' Labels with no dot stay as they are at level 2.
                            lstrFullLabel = .get_CellText(node, 0)
                            larrNames = lstrFullLabel.Split(DelimiterDot, 2)
                            If larrNames.GetUpperBound(0) > 0 Then
                                If larrNames(0) <> lstrNewPath Then
                                    lnodeParent = ControlsInfoArray.GetForIndex(node)
                                    lstrNewPath = larrNames(0)
                                    ' InsertItem at the current index pushes the property one row
                                    ' down, so node is advanced to keep pointing at it.
                                    lintNew = .InsertItem(node, lstrNewPath)
                                    .set_ItemData(lintNew, 1)
                                    .set_ItemLevel(lintNew, 2)
                                    node = node + 1 'Account for new line created in tree.
                                    lnodeComplexProperty = ControlsInfoArray.AddNewForIndex(lintNew)
                                    With lnodeComplexProperty
                                        .ComponentName = lnodeParent.ComponentName
                                        .FullPropName = lstrNewPath
                                        .SimpleName = lstrNewPath
                                        .StringID = -1
                                        .ArrayIndexOrCount = -1
                                        .ResourceName = lstrNewPath
                                    End With
                                End If
                                .set_ItemLevel(node, 3)
                                .set_CellText(node, 0, larrNames(1))
                            End If
                        Case Else
                            ' A non-property level-2 node becomes the current group, so following
                            ' properties whose prefix equals its label go under it with no new
                            ' group node.
                            lstrNewPath = .get_CellText(node, 0)
                    End Select
                End If
                node = node + 1
            End While
        End With
    End Sub
    ''' <summary>
    ''' Turns every property node back into a level-2 node labelled with its FullPropName, and
    ''' removes every other node at level 2 or deeper. Walking from the end down lets RemoveItem run
    ''' without shifting indices still to be visited.
    ''' </summary>
    Private Sub MakeFlatPropertiesList()
        'FIX #429: invert loop so all properties are added before components are removed!
        Dim lnodeControl As ControlsNodeInfo
        Dim lintLevel As Integer
        Dim lstrFullLabel As String
        Dim node As Integer

        With stControls

            For node = .ListCount - 1 To 0 Step -1

                Select Case .get_ItemData(node)
                    Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement, enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                        lnodeControl = ControlsInfoArray.GetForIndex(node)
                        lstrFullLabel = lnodeControl.FullPropName
                        .set_CellText(node, 0, lstrFullLabel)
                        .set_ItemLevel(node, 2)
                    Case Else
                        lintLevel = .get_ItemLevel(node)
                        If lintLevel >= 2 Then
                            .RemoveItem(node)
                        End If
                End Select
            Next node
        End With

    End Sub

#End Region

#Region " String Manipulation "
    ''' <summary>
    ''' Returns the text after the last dot, e.g. "System.Windows.Forms.Button" gives "Button"; a
    ''' name with no dot comes back whole.
    ''' </summary>
    Private Function LastPartOfName(ByVal FullName As String) As String
        'String used For delimiting strings
        Dim arrNames() As String
        Dim upper As Integer
        arrNames = FullName.Split(DelimiterDot)
        upper = arrNames.GetUpperBound(0)
        LastPartOfName = arrNames(upper)
    End Function
#End Region

#Region " Progress Bar "

    ''' <summary>
    ''' ProgressInternal counts real steps and ProgressVisible is the last value drawn. ProgressStep
    ''' is about a thousandth of the maximum, so 5000 items redraw every 5 steps, while 300 items
    ''' round to 0 and redraw on each step.
    ''' </summary>
    Private Sub InitProgressBar(ByVal Max As Integer, ByVal Caption As String)
        ProgressMax = Max
        ProgressInternal = 0
        ProgressVisible = 0

        ProgressStep = CInt(ProgressMax / 1000)

        With spProgress
            .Text = Caption
            .Value = 0
            .Maximum = Max
            .Minimum = 0
        End With

        ' DoEvents lets the caption and reset bar repaint before the long scan blocks the UI
        ' thread.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub IncrementProgressMax(ByVal Difference As Integer)
        AdjustProgressMax(ProgressMax + Difference)
    End Sub

    ''' <summary>
    ''' Recomputes the step for the new maximum and clamps the internal count down to it, so the bar
    ''' value never exceeds its maximum.
    ''' </summary>
    Private Sub AdjustProgressMax(ByVal Max As Integer)
        ProgressMax = Max

        ProgressStep = CInt(ProgressMax / 1000)

        If ProgressInternal > ProgressMax Then
            ProgressInternal = ProgressMax
            ProgressVisible = ProgressInternal
            spProgress.Value = ProgressVisible
        End If
        spProgress.Maximum = ProgressMax
        ProgressVisible = ProgressInternal
        spProgress.Value = ProgressVisible

        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The progress bar and project combo share the top dock; this one swaps the combo out for the
    ''' bar.
    ''' </summary>
    Private Sub ShowProgressBar()
        cboProjects.Visible = False
        cboProjects.Dock = System.Windows.Forms.DockStyle.None
        spProgress.Visible = True
        spProgress.Dock = System.Windows.Forms.DockStyle.Top

        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Swaps the combo back in, then ResizeOrLayout rearranges the window for the changed top area.
    ''' </summary>
    Private Sub HideProgressBar()
        spProgress.Visible = False
        spProgress.Dock = System.Windows.Forms.DockStyle.None
        cboProjects.Visible = True
        cboProjects.Dock = System.Windows.Forms.DockStyle.Top

        ResizeOrLayout()
    End Sub

    Private Sub IncrementProgressBar()
        SetProgressBar(ProgressInternal + 1)
    End Sub

    ''' <summary>
    ''' Values past the maximum are stored but never drawn. Reaching the maximum always draws, and
    ''' between those the bar is redrawn only once the gap since the last drawn value reaches
    ''' ProgressStep.
    ''' </summary>
    Private Sub SetProgressBar(ByVal Value As Integer)
        ProgressInternal = Value
        If ProgressInternal > ProgressMax Then
            'Ignore
        ElseIf ProgressInternal = ProgressMax Then
            'Alltid sista punkten
            ProgressVisible = ProgressMax
            spProgress.Value = ProgressVisible
            System.Windows.Forms.Application.DoEvents()
        ElseIf ProgressInternal - ProgressVisible >= ProgressStep Then
            'Annars bara var "step"
            ProgressVisible = ProgressInternal
            spProgress.Value = ProgressVisible
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub
#End Region

#Region " MultiLangTools "

    ''' <summary>
    ''' Refreshes toolbar tips and tab titles first, then the column headers of both trees, each
    ''' from its MLString ID with the English text passed alongside.
    ''' </summary>
    Private Sub LanguageChangedHandler()
        ml_UpdateControls()

        With stControls
            .set_ColumnText(0, MLString.ml_string(132, "Name"))
            .set_ColumnText(1, MLString.ml_string(363, "Class Name"))
            .set_ColumnText(2, MLString.ml_string(364, "ID"))
            .set_ColumnText(3, MLString.ml_string(365, "Current Text"))
        End With

        With stSource
            .set_ColumnText(0, MLString.ml_string(366, "Module / Line / Column"))
            .set_ColumnText(1, MLString.ml_string(364, "ID"))
            .set_ColumnText(2, MLString.ml_string(365, "Current Text"))
        End With
    End Sub

    ''' <summary>
    ''' Each tooltip and tab caption is looked up by a fixed string ID, so changing an ID changes
    ''' which stored translation is shown.
    ''' </summary>
    Private Sub ml_UpdateControls()
        tbRefresh.ToolTipText = MLString.ml_string(8, "Refresh the project trees")
        tbAddLanguage.ToolTipText = MLString.ml_string(9, "Add a new language to the project")
        tbResources.ToolTipText = MLString.ml_string(10, "Export or Import Resources")
        tbAddDialog.ToolTipText = MLString.ml_string(11, "Add a Select Language Dialog to your Project")
        tbExcel.ToolTipText = MLString.ml_string(12, "Import from or Export to an Excel file")
        tbProjectProperties.ToolTipText = MLString.ml_string(385, "Edit Project Properties")
        tbPlusMinus.ToolTipText = MLString.ml_string(380, "Expand or Collapse Items")
        tbGotoLine.ToolTipText = MLString.ml_string(13, "Goto string selected in edit window")
        tbHideHidden.ToolTipText = MLString.ml_string(14, "Actually hide the hidden lines")
        tbSearch.ToolTipText = MLString.ml_string(15, "Search for a string")
        tbSearchNext.ToolTipText = MLString.ml_string(16, "Search for the next string")
        tbSearchPrev.ToolTipText = MLString.ml_string(17, "Search for the previous string")
        tbCopy.ToolTipText = MLString.ml_string(18, "Advanced string copy dialog")
        tbSetup.ToolTipText = MLString.ml_string(19, "Setup options")
        tbToolsMenu.ToolTipText = MLString.ml_string(394, "Tools")
        tbHelpMenu.ToolTipText = MLString.ml_string(395, "Information, Help and Feedback")
        tbAllNeutral.ToolTipText = MLString.ml_string(22, "Return all Forms (etc) Designers to the Neutral Language")

        tpControls.Text = MLString.ml_string(25, "Controls")
        tpSource.Text = MLString.ml_string(27, "Source Code")

    End Sub

#End Region

End Class

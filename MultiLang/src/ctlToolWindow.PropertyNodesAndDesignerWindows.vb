' Builds the rows of the controls tree for a component's localizable string properties, and opens
' form designers for project items. AddPropertyNodes inserts rows into stControls under a parent
' row and records each row's names and string ID in ControlsInfoArray. It calls itself for nested
' objects and collection elements, and drops a nested row when that row gets no children.
' DoubleReloadLanguageColumns walks both trees and refreshes the language columns from each row's
' node type and stored string ID. GetDesignerWindow opens a designer host for a Form or
' UserControl root, and GetCultureSpecificDesignerWindow uses it to switch the designer's
' Language, optionally reopening the window through ReopenDesignerWindow.
Option Strict Off
Option Explicit On

Imports EnvDTE
Imports System.ComponentModel
Imports MultiLanguage
Partial Public Class ctlToolWindow
	Inherits System.Windows.Forms.UserControl



''' <summary>
''' Adds a child row under ParentIndex for each localizable String or String() property of Ctrl,
''' then descends into properties serialized as content. Three name chains grow side by side:
''' ControlNameDot feeds FullPropName, ShortNameDot feeds ResourceName, and CompilerNameDot feeds
''' CompilerName. For example, "Form1." plus the property "Text" gives "Form1.Text". SortKeyPrefix
''' is put before every row's sort string.
''' </summary>
Private Sub AddPropertyNodes(ByVal ControlNameDot As String, ByVal ParentIndex As Integer, ByVal Ctrl As Object, ByVal CompName As String, ByVal ShortNameDot As String, ByVal SortKeyPrefix As Char, ByVal CompilerNameDot As String)

	Dim ctrlPropValue() As Object = Nothing
	Dim ctrlPropStringValue As String = Nothing
	Dim ControlNameDotWithIndex As String, ShortNameDotWithIndex As String
	Dim ControlPropArrayValues() As String
	Dim ClassNameFromReflection As String
	Dim PropValue As Object
	Dim PropKeyValue As String
	Dim StrID As Integer
	Dim ItemLevel As Integer
	Dim ItemIndex As String
	Dim NewCtrlInfo As ControlsNodeInfo
	Dim IsValueInvalid As Boolean
	Dim iIndex As Integer
	Dim HasNoTranslation As Boolean
	Dim ExceptionOccured As Boolean

	With stControls
		' Property rows sit one level below the parent, and string array elements sit two levels
		' below it.
		ItemLevel = .ItemLevel(ParentIndex)

		'--- iterate over child nodes if possible
		For Each ActProperty As PropertyDescriptor In TypeDescriptor.GetProperties(Ctrl)
					Dim PropertyType As Type
					Dim SimpleName As String
					Dim ResourceName As String
					Dim CompilerName As String
					Dim NodeIndex As Integer
					PropertyType = ActProperty.PropertyType
					SimpleName = ActProperty.Name
					ResourceName = ControlNameDot & SimpleName
					ShortNameDotWithIndex = ShortNameDot & SimpleName
					CompilerName = CompilerNameDot & SimpleName
					If ActProperty.IsLocalizable Then
						' Trace: a parent at row 5 with a dependent count of 3 gives 8, so the
						' insert below lands at row 9.
						NodeIndex = ParentIndex + .DependentCount(ParentIndex, 1)
						If PropertyType Is GetType(System.String) Then
							NodeIndex = .InsertItem(NodeIndex + 1, SimpleName)
							.ItemLevel(NodeIndex) = CShort(ItemLevel + 1)
							.ItemDataString(NodeIndex) = SortKeyPrefix & SimpleName
							' The info record is keyed by tree row index. StringID starts at -1,
							' meaning no string, and is replaced once the ID has been looked up.
							NewCtrlInfo = modGlobal.ControlsInfoArray.AddNewForIndex(NodeIndex)
							With NewCtrlInfo
								.ComponentName = CompName
								.FullPropName = ResourceName
								.SimpleName = SimpleName
								.StringID = -1
								.ArrayIndexOrCount = -1
								.ResourceName = ShortNameDotWithIndex
								.CompilerName = CompilerName
							End With
							'edited 1.5.0.14
							InitFontsInControlsTree(NodeIndex)

							'Try to be on the safe side: the clone or something else
							'which seems to be valid at first might
							'fail on the GetValue. Therefore we try here
							Try
								ctrlPropStringValue = CStr(ActProperty.GetValue(Ctrl))
								ExceptionOccured = False
							Catch e As Exception
								ctrlPropStringValue = MLString.ml_string(247, "Error")
								ExceptionOccured = True
							End Try

							'--- show control's property's value as string
							.CellText(NodeIndex, 3) = ctrlPropStringValue
							' A failed read shows the error text in red and skips the string-ID
							' lookup. The row keeps StringID -1 and becomes a disabled simple
							' property.
							If ExceptionOccured Then
								.CellForeColor(NodeIndex, 3) = OLECvt.ToOleColor(Color.Red)
								IsValueInvalid = False
							Else
								'--- if have to add a referenced string ... !!!
								HasNoTranslation = (ctrlPropStringValue = "")
								' When GetStringID gives -1, a new string is created only if the
								' project has an original language and the value is non-empty, and
								' the row is then marked enabled.
								StrID = GetStringID(CompName, ResourceName, ShortNameDotWithIndex, IsValueInvalid, NewCtrlInfo.IsHidden, False, False, HasNoTranslation)
								If StrID = -1 AndAlso CurrentProject.OriginalLanguage IsNot Nothing Then
									If ctrlPropStringValue <> "" Then
										NewPropertyWithString(CompName, ResourceName, ShortNameDotWithIndex, ctrlPropStringValue, StrID)
										IsValueInvalid = True
									End If
								End If
								NewCtrlInfo.StringID = StrID
								If StrID <> -1 Then .CellText(NodeIndex, 2) = CStr(StrID)
								If AddInSettings.ShowCheckBoxesInControlsTab Then
									If IsValueInvalid Then
										.CellPicture(NodeIndex, 0) = mPicChecked
									Else
										.CellPicture(NodeIndex, 0) = mPicUnchecked
									End If
								End If
								If NewCtrlInfo.IsHidden Then
									.LabelPicture(NodeIndex) = mPicMoon
								Else
									.LabelPicture(NodeIndex) = mPicSun
								End If
								' Fills this row's per-language columns from StrID.
								UpdateLanguageColumnsForCtrl(StrID, NodeIndex, IsValueInvalid)
							End If
							' Despite its name, True here selects the enabled node type and,
							' above, the checked picture.
							If IsValueInvalid Then
								.ItemData(NodeIndex) = enumNodeType.ntSimpleProperty
							Else
								.ItemData(NodeIndex) = enumNodeType.ntSimplePropertyDisabled
							End If
						ElseIf PropertyType Is GetType(System.String()) Then
							' The array property gets a parent row whose ArrayIndexOrCount is set
							' to the element count. Each element gets its own row beneath it,
							' holding its index.
							NodeIndex = .InsertItem(NodeIndex + 1, SimpleName)
							.ItemLevel(NodeIndex) = CShort(ItemLevel + 1)
							.ItemData(NodeIndex) = enumNodeType.ntStringArrayObject
							.ItemDataString(NodeIndex) = SortKeyPrefix & SimpleName
							NewCtrlInfo = modGlobal.ControlsInfoArray.AddNewForIndex(NodeIndex)
							With NewCtrlInfo
								.ComponentName = CompName
								.FullPropName = ResourceName
								.SimpleName = SimpleName
								.StringID = -1
								.ArrayIndexOrCount = -1
								.ResourceName = ShortNameDotWithIndex
								.CompilerName = CompilerName
							End With

							Try
								ControlPropArrayValues = CType(ActProperty.GetValue(Ctrl), String())

								'--- store array's element in new subnodes
								ExceptionOccured = False
								Dim iMax As Integer
								iMax = ControlPropArrayValues.Length
								NewCtrlInfo.ArrayIndexOrCount = iMax

								'--- all elements of the array .Caption(0...n)
								For iIndex = 0 To iMax - 1
									Dim ctrlPropKey As String
									' Element key example: property "Items" at index 2 gives
									' "Items", then the project's left bracket, "2" and the right
									' bracket. The same suffix goes onto all three name chains.
									ctrlPropKey = ActProperty.Name & CurrentProject.LeftBracket & iIndex & CurrentProject.RightBracket
									ResourceName = ControlNameDot & ctrlPropKey
									ShortNameDotWithIndex = ShortNameDot & ctrlPropKey
									CompilerName = CompilerNameDot & ctrlPropKey
									' NodeIndex moves forward with each insert, so the elements
									' appear in index order directly after the array row.
									NodeIndex = .InsertItem(NodeIndex + 1, ctrlPropKey)
									.ItemLevel(NodeIndex) = CShort(ItemLevel + 2)

									ItemIndex = String.Format("{0}({1:0000})", ActProperty.Name, iIndex)
									.ItemDataString(NodeIndex) = SortKeyPrefix & ctrlPropKey

									'edited 1.5.0.14
									InitFontsInControlsTree(NodeIndex)

									NewCtrlInfo = modGlobal.ControlsInfoArray.AddNewForIndex(NodeIndex)
									With NewCtrlInfo
										.ComponentName = CompName
										.FullPropName = ResourceName
										.SimpleName = SimpleName
										.StringID = -1
										.ArrayIndexOrCount = iIndex
										.ResourceName = ShortNameDotWithIndex
										.CompilerName = CompilerName
									End With

									'--- show control's property's value as string
									ctrlPropStringValue = ControlPropArrayValues(iIndex)
									.CellText(NodeIndex, 3) = ctrlPropStringValue
									'--- if have to add a referenced string ... !!!
									HasNoTranslation = (ctrlPropStringValue = "")
									StrID = GetStringID(CompName, ResourceName, ShortNameDotWithIndex, IsValueInvalid, NewCtrlInfo.IsHidden, False, False, HasNoTranslation)
									' Same fallback as for single strings: a new string is created
									' only when the ID is missing, an original language exists and
									' the text is non-empty.
									If StrID = -1 And CurrentProject.OriginalLanguage IsNot Nothing And ctrlPropStringValue <> "" Then
										NewPropertyWithString(CompName, ResourceName, ShortNameDotWithIndex, ctrlPropStringValue, StrID)
										IsValueInvalid = True
									End If
									NewCtrlInfo.StringID = StrID
									If StrID <> -1 Then .CellText(NodeIndex, 2) = CStr(StrID)
									If AddInSettings.ShowCheckBoxesInControlsTab Then
										If IsValueInvalid Then
											.CellPicture(NodeIndex, 0) = mPicChecked
										Else
											.CellPicture(NodeIndex, 0) = mPicUnchecked
										End If
									End If

									If IsValueInvalid Then
										.ItemData(NodeIndex) = enumNodeType.ntStringArrayElement
									Else
										.ItemData(NodeIndex) = enumNodeType.ntStringArrayElementDisabled
									End If

									If NewCtrlInfo.IsHidden Then
										.LabelPicture(NodeIndex) = mPicMoon
									Else
										.LabelPicture(NodeIndex) = mPicSun
									End If
									UpdateLanguageColumnsForCtrl(StrID, NodeIndex, IsValueInvalid)
								Next
							Catch ex As Exception
								' If reading or casting the array fails, including a Nothing array
								' whose Length throws, the last inserted row shows the error in
								' red. Element rows added before the failure stay in the tree.
								.CellText(NodeIndex, 3) = MLString.ml_string(247, "Error")
								.CellForeColor(NodeIndex, 3) = OLECvt.ToOleColor(Color.Red)
							End Try
						End If
					End If
					'--- has subcontrol for this control's property?
					If ActProperty.SerializationVisibility = DesignerSerializationVisibility.Content Then
						If ActProperty.IsBrowsable Then
							Dim colProperty As ICollection
							If GetType(System.Collections.ICollection).IsAssignableFrom(PropertyType) Then
								Try
									colProperty = CType(ActProperty.GetValue(Ctrl), ICollection)
									' The collection is copied into an array so its elements can
									' be read by position.
									ReDim ctrlPropValue(colProperty.Count)
									colProperty.CopyTo(ctrlPropValue, 0)
									For iIndex = 0 To colProperty.Count - 1
										Dim ctrlPropKey As String
										ctrlPropKey = SimpleName & CurrentProject.LeftBracket & iIndex & CurrentProject.RightBracket
										ControlNameDotWithIndex = ResourceName & CurrentProject.LeftBracket & iIndex & CurrentProject.RightBracket
										' Null elements get no row. When debug messages are on,
										' they are reported to the output pane.
										If ctrlPropValue(iIndex) Is Nothing Then
											If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString(ControlNameDotWithIndex & " is Nothing/Null" & vbNewLine)
										Else
											Try
												Dim pdcKey As PropertyDescriptorCollection = TypeDescriptor.GetProperties(ctrlPropValue(iIndex))
												' The row is named by key instead of index when two
												' things hold: the element has a String "key"
												' property (found ignoring case), and the
												' collection's late-bound Item(key) returns that
												' same element. The name then becomes the property
												' name plus bracket, quoted key and bracket. Any
												' failure in this check keeps the index name.
												Dim KeyPropertyDescriptor As PropertyDescriptor = pdcKey.Find("key", True)
												Dim KeyPropertyType As Type
												Dim KeyCollection As Object
												If KeyPropertyDescriptor IsNot Nothing Then
													KeyPropertyType = KeyPropertyDescriptor.PropertyType
													If KeyPropertyType Is GetType(System.String) Then
														PropKeyValue = CType(KeyPropertyDescriptor.GetValue(ctrlPropValue(iIndex)), String)
														KeyCollection = colProperty
														PropValue = KeyCollection.Item(PropKeyValue)
														If PropValue Is ctrlPropValue(iIndex) Then
															' Here we know that the collection element and the current item are the same
															ctrlPropKey = ActProperty.Name & modGlobal.CurrentProject.LeftBracket & """" & PropKeyValue & """" & modGlobal.CurrentProject.RightBracket
															ControlNameDotWithIndex = ResourceName & modGlobal.CurrentProject.LeftBracket & """" & PropKeyValue & """" & modGlobal.CurrentProject.RightBracket
														End If
													End If
												End If
											Catch
											End Try
											Dim ClassNameDotWithIndex As String
											Dim ShortNameDotAfterSite As String
											PropertyType = ctrlPropValue(iIndex).GetType
											ClassNameDotWithIndex = PropertyType.FullName
											ClassNameFromReflection = PropertyType.Name
											NodeIndex = ParentIndex + .DependentCount(ParentIndex, 1)
											NodeIndex = .InsertItem(NodeIndex + 1, ctrlPropKey)
											.ItemLevel(NodeIndex) = CShort(ItemLevel + 1)
											.ItemData(NodeIndex) = enumNodeType.ntChildObject
											' The sort string pads the index to four digits, so
											' "Items(0002)" sorts before "Items(0010)" as text.
											ItemIndex = String.Format("{0}({1:0000})", ActProperty.Name, iIndex)
											.ItemDataString(NodeIndex) = SortKeyPrefix & ItemIndex
											Try
												' A sited element restarts the short and compiler
												' chains from its site name. Without a site, the
												' late-bound access throws, and the chains extend
												' the parent's chains with the indexed key instead.
												ShortNameDotAfterSite = CType(ctrlPropValue(iIndex).Site.Name, String)
												CompilerName = CType(ctrlPropValue(iIndex).Site.Name, String)
											Catch
												ShortNameDotAfterSite = ShortNameDot & ctrlPropKey
												CompilerName = CompilerNameDot & ctrlPropKey
											End Try
											' For this one element class, the compiler name is
											' wrapped in a cast to the full class name. The first
											' pair of project kinds gets CType(Class,Name) syntax
											' and the second gets ((Class)Name). Other kinds leave
											' the name unchanged.
											If StrComp(ClassNameDotWithIndex, "Infragistics.Win.UltraWinToolbars.PopupMenuTool", CompareMethod.Text) = 0 Then
												Select Case CurrentProject.Project.Kind
													Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
														CompilerName = "CType(" & ClassNameDotWithIndex & "," & CompilerName & ")"
													Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
														CompilerName = "((" & ClassNameDotWithIndex & ")" & CompilerName & ")"
													Case Else
												End Select
											End If
											' Recurses with the extended chains, so the element's
											' own properties become rows under NodeIndex.
											AddPropertyNodes(ControlNameDotWithIndex & ".", NodeIndex, ctrlPropValue(iIndex), CompName, ShortNameDotAfterSite & ".", SortKeyPrefix, CompilerName & ".")
											' An element row that received no descendants is
											' removed, so only branches that lead to string rows
											' remain.
											If .DependentCount(NodeIndex, 1) = 0 Then
												.RemoveItem(NodeIndex)
											Else
												'Is this node inserted into the controlinfoarray?
												NewCtrlInfo = modGlobal.ControlsInfoArray.AddNewForIndex(NodeIndex)
												ShowComponentType(NodeIndex, NewCtrlInfo, ctrlPropValue(iIndex))
												With NewCtrlInfo
													.ComponentName = CompName
													.FullPropName = ControlNameDotWithIndex
													.SimpleName = ctrlPropKey
													.StringID = -1
													.ArrayIndexOrCount = -1
													.ResourceName = ShortNameDotAfterSite
													.ClassName = ClassNameFromReflection
													.ProgID = ClassNameDotWithIndex
													.CompilerName = CompilerName
												End With
											End If
										End If
									Next
								Catch
									' A failure anywhere in the collection stops the remaining
									' elements and logs the property name. Rows already added stay
									' in the tree.
									oOutputPane.OutputString("Error reading collection: " & ResourceName & vbNewLine)
								End Try
							Else
								'--- create a new subnode (which contains another control's property value)
								Try
									' A failing getter is treated like Nothing and produces no
									' row.
									PropValue = ActProperty.GetValue(Ctrl)
								Catch
									PropValue = Nothing
								End Try
								If Not PropValue Is Nothing Then
									Dim PropertyTypeFullName As String
									Dim PropertyTypeShortName As String
									' The type is taken from the value rather than the declared
									' property type, so ClassName reflects the actual object.
									PropertyType = PropValue.GetType
									PropertyTypeFullName = PropertyType.FullName
									PropertyTypeShortName = PropertyType.Name
									NodeIndex = ParentIndex + .DependentCount(ParentIndex, 1)
									NodeIndex = .InsertItem(NodeIndex + 1, SimpleName)
									.ItemLevel(NodeIndex) = CShort(ItemLevel + 1)
									.ItemData(NodeIndex) = enumNodeType.ntChildObject
									.ItemDataString(NodeIndex) = SortKeyPrefix & SimpleName
									' Unlike collection elements, this branch always extends the
									' parent's name chains and never uses a site name.
									AddPropertyNodes(ResourceName & ".", NodeIndex, PropValue, CompName, ShortNameDotWithIndex & ".", SortKeyPrefix, CompilerName & ".")
									If .DependentCount(NodeIndex, 1) = 0 Then
										.RemoveItem(NodeIndex)
									Else
										'Is this node inserted into the controlinfoarray?
										NewCtrlInfo = modGlobal.ControlsInfoArray.AddNewForIndex(NodeIndex)
										ShowComponentType(NodeIndex, NewCtrlInfo, PropValue)

										With NewCtrlInfo
											.ComponentName = CompName
											.FullPropName = ResourceName
											.SimpleName = SimpleName
											.StringID = -1
											.ArrayIndexOrCount = -1
											.ResourceName = ShortNameDotWithIndex
											.ClassName = PropertyTypeShortName
											.ProgID = PropertyTypeFullName
											.CompilerName = CompilerName
										End With
									End If
								End If
							End If
						End If
					End If
		Next
	End With
End Sub
''' <summary>
''' Refreshes the language columns for every string row in both trees, reading the texts from a
''' single GeneralTexts query.
''' </summary>
Private Sub DoubleReloadLanguageColumns()
	Dim iNode As Integer
    ' rsTexts holds the GeneralTexts rows only while this method runs, and is set to Nothing at
    ' the end.
    rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts")

    With stControls
        ' BulkUpdate is set around the pass, and the horizontal extent is recalculated once before
        ' it is turned off.
        .BulkUpdate = True
        For iNode = 0 To .ListCount - 1
            Dim NodeType As enumNodeType
            Dim ControlsNodeInfo As ControlsNodeInfo
            NodeType = .ItemData(iNode)
            Select Case NodeType
            ' Enabled and disabled node types map to True and False, matching the flag
            ' AddPropertyNodes used when it set the node type.
            Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement
                ControlsNodeInfo = modGlobal.ControlsInfoArray.GetForIndex(iNode)
                UpdateLanguageColumnsForCtrl(ControlsNodeInfo.StringID, iNode, True)
            Case enumNodeType.ntSimplePropertyDisabled, enumNodeType.ntStringArrayElementDisabled
                ControlsNodeInfo = modGlobal.ControlsInfoArray.GetForIndex(iNode)
                UpdateLanguageColumnsForCtrl(ControlsNodeInfo.StringID, iNode, False)
            End Select
        Next
        .RecalcHorizontalExtent()
        .BulkUpdate = False
    End With

    With stSource
        .BulkUpdate = True
        For iNode = 0 To .ListCount - 1
            Dim NodeType As Integer
            Dim SourceNodeInfo As SourceNodeInfo
            NodeType = .ItemData(iNode)
            Select Case NodeType
            ' Enabled and disabled source string rows are refreshed the same way; all other source
            ' rows are skipped.
            Case enumNodeType.ntSourceCodeStringEnabled, enumNodeType.ntSourceCodeStringDisabled
                SourceNodeInfo = modGlobal.SourceInfoArray.GetForIndex(iNode)
                UpdateLanguageColumnsForSource(SourceNodeInfo.StringID, iNode)
            End Select
        Next
        .RecalcHorizontalExtent()
        .BulkUpdate = False
    End With
    rsTexts = Nothing

End Sub


''' <summary>
''' Scans the top-level rows from row 0 through NextSibling, comparing column 0 text to RootName
''' with StrComp. The loop ends on a match or when NextSibling returns -1. If nothing matches,
''' including when the tree is empty, a new root row is added and typed as a root component.
''' </summary>
Private Function GetComponentTypeNode(ByVal Stree As AxSftTree.AxSftTree, ByVal RootName As String) As Integer
	Dim NodeIndex As Integer
	NodeIndex = -1
	With Stree
		If .ListCount > 0 Then
			NodeIndex = 0
			Do
				If StrComp(.CellText(NodeIndex, 0), RootName) = 0 Then
					Exit Do
				End If
				NodeIndex = .NextSibling(NodeIndex)
			Loop Until NodeIndex = -1
		End If
		If NodeIndex = -1 Then
			NodeIndex = .AddItem(RootName)
			.ItemData(NodeIndex) = enumNodeType.ntRootComponent
			.ItemDataString(NodeIndex) = RootName
		End If
	End With
	GetComponentTypeNode = NodeIndex
End Function
''' <summary>
''' Opens the designer for Pit and returns its host, document and window by reference. All outputs
''' are reset first, so any early exit leaves them Nothing and False. WasOpen reports whether a
''' designer view was already open before this call.
''' </summary>
Private Sub GetDesignerWindow(ByVal Pit As ProjectItem, ByVal Activate As Boolean, ByRef IDH As System.ComponentModel.Design.IDesignerHost, ByRef Doc As Document, ByRef Wnd As Window, ByRef HasDesigner As Boolean, ByRef WasOpen As Boolean)
	Dim Hi As UIHierarchyItem
	Dim FileType As String
	HasDesigner = False
	WasOpen = False
	IDH = Nothing
	Wnd = Nothing
	Doc = Nothing
	' For this project kind, the item needs a code model. It is selected in Solution Explorer
	' first, so the View.ViewDesigner availability check refers to this item.
	If CurrentProject.Project.Kind = "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" Then
		If Not Pit.FileCodeModel Is Nothing Then
			WasOpen = Pit.IsOpen(EnvDTE.Constants.vsViewKindDesigner)
			Hi = SolutionExplorerNode(Pit)
			Hi.Select(vsUISelectionType.vsUISelectionTypeSelect)
            If oDte.Commands.Item("View.ViewDesigner").IsAvailable Then
                Wnd = Nothing
                Try
                    Wnd = Pit.Open(EnvDTE.Constants.vsViewKindDesigner)
                Catch
                    Wnd = Nothing
                End Try
                If Not Wnd Is Nothing Then
                    If Activate Then Wnd.Activate()
                    Doc = Wnd.Document
                    Try
                        ' Opening can fail, or the window object can be something other than a
                        ' designer host. Either case leaves HasDesigner False.
                        IDH = CType(Wnd.Object, System.ComponentModel.Design.IDesignerHost)
                    Catch
                        IDH = Nothing
                    End Try
                    If Not IDH Is Nothing Then
                        HasDesigner = True
                    End If
                End If
            End If
        End If
	Else
		WasOpen = Pit.IsOpen(EnvDTE.Constants.vsViewKindDesigner)
		' Other project kinds decide by the item's SubType: only Form, Component, UserControl and
		' Designer items are opened.
		FileType = CStr(Pit.Properties.Item("SubType").Value)
		If StrComp(FileType, "Form") = 0 OrElse StrComp(FileType, "Component") = 0 OrElse StrComp(FileType, "UserControl") = 0 OrElse StrComp(FileType, "Designer") = 0 Then
            Wnd = Nothing
            Try
                Wnd = Pit.Open(EnvDTE.Constants.vsViewKindDesigner)
            Catch
                Wnd = Nothing
            End Try
            If Not Wnd Is Nothing Then
                If Activate Then Wnd.Activate()
                Doc = Wnd.Document
                Try
                    IDH = CType(Wnd.Object, System.ComponentModel.Design.IDesignerHost)
                Catch
                    IDH = Nothing
                End Try
                If Not IDH Is Nothing Then HasDesigner = True
            End If
		End If
	End If
	' Only a Form or UserControl root is kept. For any other root, the designer is closed with
	' changes saved if this call opened it, and all outputs are cleared.
	If HasDesigner Then
		If TypeOf IDH.RootComponent Is System.Windows.Forms.Form OrElse TypeOf IDH.RootComponent Is System.Windows.Forms.UserControl Then

		Else
			If Not WasOpen Then
				Doc.Close(vsSaveChanges.vsSaveChangesYes)
				Wnd.Close(vsSaveChanges.vsSaveChangesYes)
			End If
			IDH = Nothing
			Doc = Nothing
			Wnd = Nothing
			HasDesigner = False
		End If
	End If
End Sub
''' <summary>
''' Opens and activates the designer without error handling, so a failure to open throws to the
''' caller.
''' </summary>
Private Sub ReopenDesignerWindow(ByVal Pit As ProjectItem, ByRef IDH As System.ComponentModel.Design.IDesignerHost, ByRef Doc As Document, ByRef Wnd As Window)
	Wnd = Nothing
	Wnd = Pit.Open(EnvDTE.Constants.vsViewKindDesigner)
	Wnd.Activate()
	Doc = Wnd.Document
	IDH = CType(Wnd.Object, System.ComponentModel.Design.IDesignerHost)
End Sub
''' <summary>
''' Opens the designer and switches the root's Language property to Culture when the two differ.
''' Nothing on either side counts as the invariant culture when comparing. For example, a designer
''' at invariant and a Culture of de-DE differ, so Language becomes de-DE.
''' </summary>
Private Sub GetCultureSpecificDesignerWindow(ByVal Pit As ProjectItem, ByRef IDH As System.ComponentModel.Design.IDesignerHost, ByRef Doc As Document, ByRef Wnd As Window, ByRef HasDesigner As Boolean, ByRef WasOpen As Boolean, ByVal Culture As System.Globalization.CultureInfo, Optional ByVal Immediate As Boolean = False)
	Dim iCulture As System.Globalization.CultureInfo
	Dim VForm As System.ComponentModel.Component, VPropLanguage As PropertyDescriptor
	Call GetDesignerWindow(Pit, True, IDH, Doc, Wnd, HasDesigner, WasOpen)
	If HasDesigner Then
		VForm = GetFormOrControlComponent(IDH)
		VPropLanguage = System.ComponentModel.TypeDescriptor.GetProperties(VForm).Item("Language")
		iCulture = CType(VPropLanguage.GetValue(VForm), System.Globalization.CultureInfo)
        If iCulture Is Nothing Then iCulture = System.Globalization.CultureInfo.InvariantCulture
        If Culture Is Nothing Then Culture = System.Globalization.CultureInfo.InvariantCulture
        If Not iCulture.Equals(Culture) Then
            ' The invariant culture is written as Nothing, so asking for invariant on a de-DE form
            ' sets Language to Nothing.
            If Culture.Equals(System.Globalization.CultureInfo.InvariantCulture) Then Culture = Nothing
            VPropLanguage.SetValue(VForm, Culture)
            ' With Immediate set, the window is saved, closed and reopened, so the returned host,
            ' document and window belong to the fresh designer.
            If Immediate Then
                Wnd.Close(vsSaveChanges.vsSaveChangesYes)
                ReopenDesignerWindow(Pit, IDH, Doc, Wnd)
            End If
        End If
    End If
End Sub

End Class

' Handles the toolbar drop-down menus and row commands of the tool window: switching a control
' property between translated and not translated, expanding or collapsing the tree grids,
' rescanning, stepping to the next missing translation or conflict, and starting resource export,
' import, comparison or runtime-support dialogs. Tabber.SelectedIndex decides which grid an action
' works on: 0 means stControls (form properties), anything else stSource (source-code strings).
' Each menu builder creates ImageMenuItems tagged with a Key string, shows the menu under its
' toolbar button, and the shared handler dispatches on that Key. Project-wide settings and the
' database connection come from CurrentProject, and the resource dialogs fill
' Me.SelectedLanguages, which is always reset to Nothing afterwards.
#Region " Imports "

Imports System
Imports System.Globalization
Imports EnvDTE
Imports ADODB
Imports System.Resources

#End Region

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

#Region " Variablen und Konstanten "

#End Region 'Variablen und Konstanten 

#Region " Ereignisbehandlungsroutinen für Steuerelemente "


    ''' <summary>
    ''' Flips a controls-grid row between its enabled and disabled node type, saves the choice in
    ''' the Properties table, and updates the row's picture, colours and, when needed, its string
    ''' link. The new node type is written to ControlsScanResults last, so the grid, Properties and
    ''' the scan results agree once the method ends.
    ''' </summary>
    Private Sub ToggleTranslateProperty(ByVal Index As Integer)
        ' This property shall be translated or not!

        With stControls
            Dim newType As enumNodeType
            ' ItemData of a controls row holds its enumNodeType, which this method reads and also
            ' rewrites.
            Dim UINodetype As enumNodeType = .ItemData(Index)
            Dim ci As ControlsNodeInfo = ControlsInfoArray.GetForIndex(Index)

            Dim Translate As Boolean

            ' The four cases form two enabled/disabled pairs; e.g. ntSimpleProperty becomes
            ' ntSimplePropertyDisabled with Translate = False, and ntStringArrayElementDisabled
            ' becomes ntStringArrayElement with Translate = True.
            Select Case UINodetype
                Case enumNodeType.ntSimpleProperty
                    newType = enumNodeType.ntSimplePropertyDisabled
                    Translate = False
                Case enumNodeType.ntStringArrayElement
                    newType = enumNodeType.ntStringArrayElementDisabled
                    Translate = False
                Case enumNodeType.ntSimplePropertyDisabled
                    newType = enumNodeType.ntSimpleProperty
                    Translate = True
                Case enumNodeType.ntStringArrayElementDisabled
                    newType = enumNodeType.ntStringArrayElement
                    Translate = True
                ' Any other node type (such as a component or group row) cannot be toggled;
                ' leaving here means no database or grid change.
                Case Else
                    Exit Sub
            End Select

            ' Stays -1 unless a string link is dropped below; only then is the old ID cleaned up
            ' once the recordset is closed.
            Dim StrID As Integer = -1

            Dim rs As Recordset = New Recordset

            ' Apostrophes are doubled so the names fit inside the SQL string literals; the static,
            ' optimistic cursor lets the row be added or edited and then written back with Update.
            rs.Open("SELECT *  FROM Properties WHERE Component = '" & Replace(ci.ComponentName, "'", "''") & "'" & _
                "   AND Name = '" & Replace(ci.FullPropName, "'", "''") & "'", CurrentProject.Pdb, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            ' No stored row for this component and property yet: a new one is created with no
            ' string ID and Hidden False, so both new and existing rows can then be treated alike.
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("Component").Value = ci.ComponentName
                rs.Fields("Name").Value = ci.FullPropName
                rs.Fields("StringID").Value = DBNull.Value
                rs.Fields("Hidden").Value = False
                rs.Fields("ResourceName").Value = ci.ResourceName
            End If

            ' Selected stores the translate flag for both the new and the existing row.
            rs.Fields("Selected").Value = Translate

            If Translate Then

                ' Column 0 shows the checkbox picture; enabled rows get white language cells,
                ' disabled rows get light grey ones.
                .CellPicture(Index, 0) = mPicChecked

                .ItemData(Index) = newType
                For Each Lang As MyCultureInfo In CurrentProject.Languages
                    .CellBackColor(Index, Lang.ControlsColumn) = OLECvt.ToOleColor(Color.White)
                Next

            Else

                ' Column 3 holds the original text. When it is empty the row keeps nothing to
                ' translate, so the string link is removed in the database, in column 2, in the
                ' language columns and in the in-memory ControlsNodeInfo.
                Dim OriginalText As String = .CellText(Index, 3)

                If OriginalText.Length = 0 Then

                    ' The old ID is kept before ci.StringID is reset; if the row had no string
                    ' (-1) no cleanup runs later.
                    StrID = ci.StringID

                    rs.Fields("StringID").Value = DBNull.Value
                    .CellText(Index, 2) = ""
                    ci.StringID = -1

                    For Each Lang As MyCultureInfo In CurrentProject.Languages
                        .CellText(Index, Lang.ControlsColumn) = ""
                    Next

                End If

                .CellPicture(Index, 0) = mPicUnchecked
                .ItemData(Index) = newType
                For Each Lang As MyCultureInfo In CurrentProject.Languages
                    .CellBackColor(Index, Lang.ControlsColumn) = OLECvt.ToOleColor(Color.LightGray)
                Next

            End If

            ' Writes either the new row or the changed fields; it must come before Close or the
            ' edits would be dropped.
            rs.Update()
            rs.Close()
            rs = Nothing

            ' Runs after the recordset is closed, so the Properties row no longer points at this
            ' string when its use is checked.
            If StrID <> -1 Then RemoveStringIdIfUnused(StrID, True)

            ' The enum is stored as its integer value and the scan ID as a number, so neither
            ' needs quoting.
            CurrentProject.Pdb.Execute("UPDATE ControlsScanResults SET NodeType = " & CStr(newType) & _
             " WHERE ControlsScanID = " & CStr(ci.ControlsScanID))

        End With

    End Sub

#End Region

#Region " Kontextmenüs "


    ''' <summary>
    ''' Builds the expand/collapse menu for the plus/minus toolbar button and shows it at the
    ''' button's lower-left corner.
    ''' </summary>
    Private Sub PlusMinusClick()


        Dim popupMenu As New ContextMenu


        Dim mnuItem As ImageMenuItem
        ' The control's ContextMenu is also pointed at this new menu.
        Me.ContextMenu = popupMenu

        ' Expand all
        mnuItem = New ImageMenuItem(MLString.ml_string(382, "Expand all items"), ilToolbar.Images(30), AddressOf Me.ContextMenuExpandAll, Shortcut.None)
        mnuItem.Key = "ExpandAll"
        popupMenu.MenuItems.Add(mnuItem)
        ' Collapse all
        mnuItem = New ImageMenuItem(MLString.ml_string(383, "Collapse all items"), ilToolbar.Images(31), AddressOf Me.ContextMenuCollapseAll, Shortcut.None)
        mnuItem.Key = "CollapseAll"
        popupMenu.MenuItems.Add(mnuItem)

        ' Level expansion, hidden-property and flat/structured options only apply to the controls
        ' tab; the source tab gets just Expand all and Collapse all.
        If Tabber.SelectedIndex = 0 Then
            popupMenu.MenuItems.Add(New MenuItem("-"))

            ' Expand one levels
            mnuItem = New ImageMenuItem(MLString.ml_string(410, "Expand one levels"), ilToolbar.Images(37), AddressOf Me.ContextMenuExpandLevels, Shortcut.None)
            mnuItem.Key() = "ExpandOne"
            popupMenu.MenuItems.Add(mnuItem)
            ' Expand two levels
            mnuItem = New ImageMenuItem(MLString.ml_string(411, "Expand two levels"), ilToolbar.Images(38), AddressOf Me.ContextMenuExpandLevels, Shortcut.None)
            mnuItem.Key() = "ExpandTwo"
            popupMenu.MenuItems.Add(mnuItem)
            ' Expand three levels
            mnuItem = New ImageMenuItem(MLString.ml_string(412, "Expand three levels"), ilToolbar.Images(39), AddressOf Me.ContextMenuExpandLevels, Shortcut.None)
            mnuItem.Key() = "ExpandThree"
            popupMenu.MenuItems.Add(mnuItem)
            ' Expand four levels
            mnuItem = New ImageMenuItem(MLString.ml_string(413, "Expand four levels"), ilToolbar.Images(40), AddressOf Me.ContextMenuExpandLevels, Shortcut.None)
            mnuItem.Key() = "ExpandFour"
            popupMenu.MenuItems.Add(mnuItem)

            popupMenu.MenuItems.Add(New MenuItem("-"))

            ' Show or hide hidden properties
            If CurrentProject.ShowHiddenProperties Then
                ' Hide
                mnuItem = New ImageMenuItem(MLString.ml_string(414, "Hide hidden properties"), ilToolbar.Images(46), AddressOf Me.ContextMenuShowHideControls, Shortcut.None)
                mnuItem.Key() = "HideProperties"
                popupMenu.MenuItems.Add(mnuItem)
            Else
                ' Show
                mnuItem = New ImageMenuItem(MLString.ml_string(415, "Show hidden properties"), ilToolbar.Images(48), AddressOf Me.ContextMenuShowHideControls, Shortcut.None)
                mnuItem.Key() = "ShowProperties"
                popupMenu.MenuItems.Add(mnuItem)
            End If

            popupMenu.MenuItems.Add(New MenuItem("-"))

            If CurrentProject.FlatPropertiesList Then
                ' Show structured
                mnuItem = New ImageMenuItem("Structured list", ilToolbar.Images(52), AddressOf Me.ContextMenuShowHideControls, Shortcut.None)
                mnuItem.Key() = "StructuredList"
                popupMenu.MenuItems.Add(mnuItem)
            Else
                ' Show flat
                mnuItem = New ImageMenuItem("Flat list", ilToolbar.Images(53), AddressOf Me.ContextMenuShowHideControls, Shortcut.None)
                mnuItem.Key() = "FlatList"
                popupMenu.MenuItems.Add(mnuItem)
            End If
        End If

        ' Display context menu
        Dim ContextMenuPos As Point
        ' Rectangle is read from the toolbar button, so the menu opens directly below it, in this
        ' control's coordinates.
        With tbPlusMinus.Rectangle
            ContextMenuPos.X = .Left
            ContextMenuPos.Y = .Bottom
        End With
        popupMenu.Show(Me, ContextMenuPos)

    End Sub

    ''' <summary>
    ''' Collapses the whole tree and then expands it fully on the active tab, then puts the
    ''' selection back by its row number.
    ''' </summary>
    Private Sub ContextMenuExpandAll(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Tabber.SelectedIndex = 0 Then
                With stControls
                    Dim cSel As Integer = .ListIndex
                    .Collapse(-1, True)
                    .Expand(-1, False, True)
                    ' -1 means nothing was selected, so no selection is restored; the number
                    ' restored is a position, not a particular item.
                    If cSel <> -1 Then
                        .ListIndex = cSel
                    End If
                End With
            Else
                With Me.stSource
                    Dim cSel As Integer = .ListIndex
                    .Collapse(-1, True)
                    .Expand(-1, False, True)
                    If cSel <> -1 Then
                        .ListIndex = cSel
                    End If
                End With
            End If
        Catch ex As Exception
            Dim frmE As New frmError
            frmE.ShowError(ex, "Unhandled error in ContextMenuExpandAll")
        End Try
    End Sub

    ''' <summary>
    ''' Collapses the whole tree of the active tab; the current selection is not remembered here.
    ''' </summary>
    Private Sub ContextMenuCollapseAll(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Tabber.SelectedIndex = 0 Then
                stControls.Collapse(-1, False)
            Else
                Me.stSource.Collapse(-1, False)
            End If
        Catch ex As Exception
            Dim frmE As New frmError
            frmE.ShowError(ex, "Unhandled error in ContextMenuCollapseAll")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the hidden-property and flat-list settings named by the clicked item's Key; the
    ''' project setting is changed first so the rebuild that follows already sees it.
    ''' </summary>
    Private Sub ContextMenuShowHideControls(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim MI As ImageMenuItem
            MI = CType(sender, ImageMenuItem)
            Select Case MI.Key
                Case "ShowProperties"
                    CurrentProject.ShowHiddenProperties = True
                    ' Showing hidden properties needs them from the database, so the expand state
                    ' is saved and the tree is reloaded with hidden rows included; a flat list is
                    ' then rebuilt from that reload.
                    StoreControlsExpandStatus()
                    FromDbControls(True)
                    If CurrentProject.FlatPropertiesList Then Me.MakeFlatPropertiesList()
                Case "HideProperties"
                    CurrentProject.ShowHiddenProperties = False
                    ' Hiding works on the rows already shown, with no reload from the database.
                    HideHiddenProperties()
                Case "StructuredList"
                    CurrentProject.FlatPropertiesList = False
                    StoreControlsExpandStatus()
                    ' Going back to structured needs the full tree again, so it reloads while
                    ' keeping the current hidden-property choice.
                    FromDbControls(CurrentProject.ShowHiddenProperties)
                Case "FlatList"
                    CurrentProject.FlatPropertiesList = True
                    Me.MakeFlatPropertiesList()
            End Select
        Catch ex As Exception
            Dim frmE As New frmError
            frmE.ShowError(ex, "Unhandled error in ContextMenuShowHideControls")
        End Try
    End Sub

    ''' <summary>
    ''' Collapses the active tree, then expands every row whose level is below the chosen depth,
    ''' e.g. ExpandTwo expands rows with ItemLevel 0 and 1 but not 2.
    ''' </summary>
    Private Sub ContextMenuExpandLevels(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            Dim mnuItem As ImageMenuItem

            mnuItem = CType(sender, ImageMenuItem)

            Dim expandLevel As Integer
            Select Case mnuItem.Key
                Case "ExpandOne"
                    expandLevel = 1
                Case "ExpandTwo"
                    expandLevel = 2
                Case "ExpandThree"
                    expandLevel = 3
                Case "ExpandFour"
                    ' An unknown Key leaves expandLevel at 0, so no row passes the test and the
                    ' tree stays collapsed.
                    expandLevel = 4
            End Select
            If Tabber.SelectedIndex = 0 Then
                With stControls
                    Dim cSel As Integer = .ListIndex
                    Dim i As Integer
                    .Collapse(-1, True)
                    ' The upper bound is evaluated once when the loop starts.
                    For i = 0 To .ListCount - 1
                        If .ItemLevel(i) < expandLevel Then .ItemExpand(i) = True
                    Next
                    If cSel <> -1 Then
                        .ListIndex = cSel
                    End If
                End With
            Else
                With Me.stSource
                    Dim cSel As Integer = .ListIndex
                    Dim i As Integer
                    .Collapse(-1, True)
                    For i = 0 To .ListCount - 1
                        If .ItemLevel(i) < expandLevel Then .ItemExpand(i) = True
                    Next
                    If cSel <> -1 Then
                        .ListIndex = cSel
                    End If
                End With
            End If

        Catch ex As Exception
            Dim frmE As New frmError
            frmE.ShowError(ex, "Unhandled error in ContextMenuExpandLevels")
        End Try
    End Sub


    ''' <summary>
    ''' Builds the rescan menu under the refresh button; all three entries go to ContextMenuRescan
    ''' and differ only by Key.
    ''' </summary>
    Private Sub RescanClick()

        Dim popupMenu As New ContextMenu
        Me.ContextMenu = popupMenu

        Dim pos As Point
        Dim cmi As ImageMenuItem

        cmi = New ImageMenuItem(MLString.ml_string(416, "Full Rescan"), ilToolbar.Images(2), AddressOf ContextMenuRescan, Shortcut.None)
        cmi.Key = "FullRescan"
        popupMenu.MenuItems.Add(cmi)

        cmi = New ImageMenuItem(MLString.ml_string(417, "Rescan Controls"), ilToolbar.Images(32), AddressOf ContextMenuRescan, Shortcut.None)
        cmi.Key = "RescanControls"
        popupMenu.MenuItems.Add(cmi)

        cmi = New ImageMenuItem(MLString.ml_string(418, "Rescan Source Code"), ilToolbar.Images(33), AddressOf ContextMenuRescan, Shortcut.None)
        cmi.Key = "RescanSourceCode"
        popupMenu.MenuItems.Add(cmi)

        ' Display context menu
        With Me.tbRefresh.Rectangle
            pos.X = .Left
            pos.Y = .Bottom
        End With
        popupMenu.Show(Me, pos)

    End Sub

    ''' <summary>
    ''' Starts the scan named by the clicked item's Key: both scans, the controls scan, or the
    ''' source-code scan.
    ''' </summary>
    Private Sub ContextMenuRescan(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Dim cmi As ImageMenuItem = CType(sender, ImageMenuItem)

            Select Case cmi.Key
                Case "FullRescan"
                    Me.DoubleScanAsync(True, True)
                Case "RescanControls"
                    ' Rescan Controls picks its scanner from the project setting: the
                    ' InitializeComponent scan when set, else the designer scan.
                    If CurrentProject.ScanInitializeComponents Then
                        ScanInitializeComponentsWrapper()
                    Else
                        ControlsScanAsync()
                    End If
                Case "RescanSourceCode"
                    SourceScanAsync()
                ' These two Keys run one scanner directly, whatever the project setting.
                Case "ScanInitializeComponents"
                    ScanInitializeComponentsWrapper()
                Case "ScanDesigners"
                    ControlsScanAsync()
            End Select

        Catch ex As Exception
            Dim frmE As New frmError
            frmE.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Rescans the one component whose row was last clicked (MouseClickIndex, not the current
    ''' selection), then finds that component's row by name and selects and scrolls to it.
    ''' </summary>
    Private Sub RescanSourceSingleModule(ByVal sender As Object, _
            ByVal e As System.EventArgs)

        With stSource
            Dim info As SourceNodeInfo = SourceInfoArray.GetForIndex(Me.MouseClickIndex)
            Dim cn As String = info.ComponentName
            Dim pit As ProjectItem
            pit = GetPit(cn)
            RescanSourceSingleComponent(pit)
            Dim listIndex As Integer
            Dim subIndex As Integer
            IndexForComponentInSourceCodeTree(cn, listIndex, subIndex)
            .Selected(listIndex) = True
            .MakeCellVisible(listIndex, 0)
        End With

    End Sub

    ''' <summary>
    ''' Selects the next enabled source-code string below the current row that has text in column 2
    ''' and a language cell, other than the original language's, whose CellItemData is non-zero;
    ''' nothing wraps around past the last row.
    ''' </summary>
    Private Sub NextMissingTranslationSourceCode( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs)

        Dim mci As MyCultureInfo
        Dim OrgCol As Integer

        ' With no original language OrgCol is -1, which matches no column, so every language
        ' column is checked.
        If Not CurrentProject.OriginalLanguage Is Nothing Then
            OrgCol = CurrentProject.OriginalLanguage.SourceColumn
        Else
            OrgCol = -1
        End If

        Dim missingTranslationFound As Boolean = False
        Dim rowIndex As Integer
        With stSource
            rowIndex = .ListIndex
            ' Searching starts after the selected row, or at row 0 when none is selected; e.g.
            ' with row 5 selected the search begins at row 6.
            If rowIndex = -1 Then
                rowIndex = 0
            Else
                rowIndex = rowIndex + 1
            End If

            Dim row As Integer
            For row = rowIndex To .ListCount - 1

                Dim NodeType As enumNodeType = .ItemData(row)

                If Not NodeType = enumNodeType.ntSourceCodeStringEnabled Then Continue For

                Dim s As String = .CellText(row, 2)

                If s.Length > 0 Then

                    For Each mci In CurrentProject.Languages

                        Dim col As Integer = mci.SourceColumn

                        If col = OrgCol Then Continue For

                        Dim itemData As Integer = .CellItemData(row, col)

                        If itemData <> 0 Then

                            .Selected(row) = True
                            missingTranslationFound = True
                            ' This only leaves the language loop; the flag below then stops the
                            ' row loop.
                            Exit For

                        End If

                    Next

                    If missingTranslationFound Then Exit For

                End If

            Next
        End With

        If Not missingTranslationFound Then
            clsMessage.ShowMessage(MLString.ml_string(419, "No (more) missing translations found."), _
               MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same search as for source code, but over enabled simple properties and string-array elements
    ''' of the controls grid, with the original text in column 3 and each language's ControlsColumn.
    ''' </summary>
    Private Sub NextMissingTranslationControls( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs)

        Dim mci As MyCultureInfo
        Dim OrgCol As Integer

        If Not CurrentProject.OriginalLanguage Is Nothing Then
            OrgCol = CurrentProject.OriginalLanguage.ControlsColumn
        Else
            OrgCol = -1
        End If

        Dim missingTranslationFound As Boolean = False
        Dim rowIndex As Integer

        With stControls
            rowIndex = .ListIndex
            If rowIndex = -1 Then
                rowIndex = 0
            Else
                rowIndex = rowIndex + 1
            End If

            Dim row As Integer
            For row = rowIndex To .ListCount - 1

                Dim NodeType As enumNodeType = .ItemData(row)

                ' Disabled properties and every other node type are skipped, so properties not
                ' marked for translation are never reported.
                If NodeType <> enumNodeType.ntSimpleProperty AndAlso NodeType <> enumNodeType.ntStringArrayElement Then Continue For

                Dim s As String = .CellText(row, 3)

                If s.Length > 0 Then

                    For Each mci In CurrentProject.Languages

                        Dim col As Integer = mci.ControlsColumn

                        If col = OrgCol Then Continue For

                        Dim itemData As Integer = .CellItemData(row, col)

                        If itemData <> 0 Then

                            .Selected(row) = True
                            missingTranslationFound = True
                            Exit For

                        End If

                    Next

                    If missingTranslationFound Then Exit For

                End If

            Next
        End With

        If Not missingTranslationFound Then
            clsMessage.ShowMessage(MLString.ml_string(419, "No (more) missing translations found."), _
               MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Selects the next enabled source string, after the current row, whose column 2 text differs
    ''' from the original language's column; without an original language nothing can be compared,
    ''' so it only reports that.
    ''' </summary>
    Private Sub NextConflictSourceCode( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs)

        If CurrentProject.OriginalLanguage Is Nothing Then
            clsMessage.ShowMessage(MLString.ml_string(420, "No original language!") & vbNewLine & _
                MLString.ml_string(421, "Cannot search for conflicts"), _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim ConflictFound As Boolean = False

        Dim OrgColIndex As Integer = CurrentProject.OriginalLanguage.SourceColumn

        With stSource
            Dim rowIndex As Integer = .ListIndex
            If rowIndex = -1 Then rowIndex = 0 Else rowIndex = rowIndex + 1
            Dim row As Integer
            For row = rowIndex To .ListCount - 1
                Dim NodeType As enumNodeType = .ItemData(row)
                If Not NodeType = enumNodeType.ntSourceCodeStringEnabled Then Continue For
                Dim OrgStr As String = .CellText(row, 2)
                Dim OrgStr1 As String = .CellText(row, OrgColIndex)
                ' Any difference counts, including an empty cell on one side.
                If OrgStr <> OrgStr1 Then
                    .Selected(row) = True
                    ConflictFound = True
                    Exit For
                End If
            Next
        End With

        If Not ConflictFound Then
            clsMessage.ShowMessage(MLString.ml_string(422, "No (more) conflicts found."), _
               MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same conflict search on the controls grid, comparing column 3 with the original language's
    ''' ControlsColumn for enabled simple properties and string-array elements.
    ''' </summary>
    Private Sub NextConflictControls( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs)

        If CurrentProject.OriginalLanguage Is Nothing Then
            clsMessage.ShowMessage(MLString.ml_string(420, "No original language!") & vbNewLine & _
                MLString.ml_string(421, "Cannot search for conflicts"), _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim ConflictFound As Boolean = False

        Dim OrgColIndex As Integer = CurrentProject.OriginalLanguage.ControlsColumn

        With stControls
            Dim rowIndex As Integer = .ListIndex
            If rowIndex = -1 Then rowIndex = 0 Else rowIndex = rowIndex + 1
            Dim row As Integer
            For row = rowIndex To .ListCount - 1
                Dim NodeType As enumNodeType = .ItemData(row)
                If NodeType <> enumNodeType.ntSimpleProperty AndAlso _
                    NodeType <> enumNodeType.ntStringArrayElement Then Continue For
                Dim OrgStr As String = .CellText(row, 3)
                Dim OrgStr1 As String = .CellText(row, OrgColIndex)
                If OrgStr <> OrgStr1 Then
                    .Selected(row) = True
                    ConflictFound = True
                    Exit For
                End If
            Next
        End With

        If Not ConflictFound Then
            clsMessage.ShowMessage(MLString.ml_string(422, "No (more) conflicts found."), _
               MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Builds the resources menu under the resources button; the first entry depends on the project
    ''' type, and the rest are always offered.
    ''' </summary>
    Private Sub ResourceClick()
        Dim mnuItem As ImageMenuItem : Dim popupMenu As New ContextMenu
        Dim drp As Point

        Me.ContextMenu = popupMenu
        ' Smart-device projects always get the "AlternativeSupport" Key; other projects get
        ' "AlternativeSupport" or "ExportResources" according to
        ' CurrentProject.AlternativeSupport.
        If CurrentProject.SmartDeviceProject Then
            mnuItem = New ImageMenuItem(mlString.ml_string(454, "Runtime Support for Smart Device projects"), ilToolbar.Images(49), AddressOf Me.ContextMenuResource, Shortcut.None)
            mnuItem.Key = "AlternativeSupport"
            popupMenu.MenuItems.Add(mnuItem)
        Else
            If CurrentProject.AlternativeSupport Then
                mnuItem = New ImageMenuItem("Alternative Runtime Support (using ml_UpdateControls())", ilToolbar.Images(5), AddressOf Me.ContextMenuResource, Shortcut.None)
                mnuItem.Key = "AlternativeSupport"
                popupMenu.MenuItems.Add(mnuItem)
            Else
                mnuItem = New ImageMenuItem("Native Runtime Support (using InitializeComponent())", ilToolbar.Images(5), AddressOf Me.ContextMenuResource, Shortcut.None)
                mnuItem.Key = "ExportResources"
                popupMenu.MenuItems.Add(mnuItem)
            End If
        End If
        mnuItem = New ImageMenuItem(mlString.ml_string(275, "Compare to resources"), ilToolbar.Images(11), AddressOf Me.ContextMenuResource, Shortcut.None)
        mnuItem.Key = "CompareResources"
        popupMenu.MenuItems.Add(mnuItem)
        mnuItem = New ImageMenuItem(mlString.ml_string(276, "Import resources"), ilToolbar.Images(0), AddressOf Me.ContextMenuResource, Shortcut.None)
        mnuItem.Key = "ImportResources"
        popupMenu.MenuItems.Add(mnuItem)
        mnuItem = New ImageMenuItem(mlString.ml_string(453, "Support for Runtime Language Switching"), ilToolbar.Images(35), AddressOf Me.ContextMenuResource, Shortcut.None)
        mnuItem.Key = "RuntimeSwitching"
        popupMenu.MenuItems.Add(mnuItem)
        ' Display context menu
        With tbResources.Rectangle
            drp.X = .Left
            drp.Y = .Bottom
        End With
        popupMenu.Show(Me, drp)

    End Sub

    ''' <summary>
    ''' Exports to ResX after the runtime-support license check passes and the export dialog returns
    ''' OK, which also fills SelectedLanguages.
    ''' </summary>
    Private Sub ContextMenuExportResources()
        Dim frmR As frmExportToResX
        Dim QuickExport As Boolean

        If Not CheckLicenseForRuntimeSupport() Then Exit Sub

        Try
            frmR = New frmExportToResX
            ' QuickExport goes to the dialog and is then used to choose between the quick and the
            ' asynchronous export of controls.
            Dim dr As DialogResult = frmR.ExportResx(Me.SelectedLanguages, QuickExport)
            If dr = DialogResult.OK Then
                ' Compare mode is cleared first, then all strings go out for the selected
                ' languages, then the controls; afterwards the project is marked not dirty.
                ClearCompareToResXMode()
                ExportToResx_AllStr_SelLang(Me.SelectedLanguages)
                If QuickExport Then
                    QuickExportToResxForControls()
                Else
                    ExportToResxForControlsAsync()
                End If
                CurrentProject.Dirty = False
            End If
        Finally
            Me.SelectedLanguages = Nothing
            frmR.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Imports ResX data for the languages picked in the import dialog, adding any language the
    ''' project lacks before the import starts.
    ''' </summary>
    Private Sub ContextMenuImportResources()
        Dim frmI As frmImportFromResX
        Dim dr As DialogResult
        Dim ProjectDirty As Boolean
        Dim NeedToReinit As Boolean
        Dim newMci, Pmci As MyCultureInfo

        Try
            frmI = New frmImportFromResX
            dr = frmI.ImportResx(Me.SelectedLanguages)
            If dr = DialogResult.OK Then
                ProjectDirty = False
                NeedToReinit = False
                With CurrentProject.Languages
                    For Each Pmci In Me.SelectedLanguages
                        ' A language is new when its LCID is not yet in the project; each new one
                        ' is added to the project database.
                        If Not .ExistsByLCID(Pmci.CultureInfo.LCID) Then
                            .AddToPdb(Pmci, CurrentProject.Pdb)
                            NeedToReinit = True
                        End If
                    Next
                End With
                ' New languages need grid columns, so the column layout and tables are rebuilt
                ' before any column index is read below.
                If NeedToReinit Then
                    StoreReinitInfo()
                    InitLanguageColumns()
                    ReinitTables()
                End If
                ClearCompareToResXMode()
                ' The dialog's language objects get the project's column indices by LCID, so the
                ' import writes into the grid columns set up above.
                With CurrentProject.Languages()
                    For Each Pmci In Me.SelectedLanguages
                        newMci = .GetByLCID(Pmci.CultureInfo.LCID)
                        Pmci.ControlsColumn = newMci.ControlsColumn
                        Pmci.SourceColumn = newMci.SourceColumn
                    Next
                End With
                ImportFromResxForControlsAsync()
            End If
        Finally
            Me.SelectedLanguages = Nothing
            frmI.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Turns compare mode on before both comparisons run; the source-code comparison runs first and
    ''' the controls comparison is started asynchronously afterwards.
    ''' </summary>
    Private Sub ContextMenuCompareResources()
        Me.CompareToResXMode = True
        CompareResourcesForSourceCode()
        CompareResourcesForControlsAsync()
    End Sub

    ''' <summary>
    ''' Opens the runtime language-switching dialog on the controls grid and disposes it afterwards,
    ''' even on error.
    ''' </summary>
    Private Sub ContextMenuRuntimeSupport()
        Dim frmL As frmLanguageSwitching
        Try
            frmL = New frmLanguageSwitching
            frmL.AddSupport(stControls)
        Finally
            frmL.Dispose()
            frmL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same as ContextMenuRuntimeSupport, but with the alternative runtime-support dialog.
    ''' </summary>
    Private Sub ContextMenuAlternativeSupport()
        Dim frmL As frmAlternativeRuntimeSupport
        Try
            frmL = New frmAlternativeRuntimeSupport
            frmL.AddSupport(stControls)
        Finally
            frmL.Dispose()
            frmL = Nothing
        End Try
    End Sub

#End Region


End Class

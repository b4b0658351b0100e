' Handles the tool window's layout, the mouse handling on the controls tree, and adding, removing
' and relabelling translation languages. It also looks up string IDs and texts in the ADO
' recordsets rsProjProps and rsTexts. A press on stControls records the point, and ItemClick
' records the clicked row, column and language in the shared MouseClick fields. The context-menu
' handlers built in ItemClick read those fields later, so they depend on ItemClick having run for
' the same click. Adding or removing a language rebuilds every language column through
' InitLanguageColumns, then reloads data through ReinitTables. Left clicks on translatable cells
' either start editing in the tree or queue designer steps in ActionList and start them with
' DoNextAction.
Option Strict Off
Option Explicit On

Imports EnvDTE
Imports System.Globalization
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports SftTree

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl
    '
    ' ADO Global variables
    '

    '
    ' Other global variables
    '

    'Context menu support

    'Remember mouse down point to place menu

    'Are we simulating resx in compare to resource mode?

    'Controls

    'Actions to execute in sequence

    Private Sub GetServiceContainer(ByVal Pit As EnvDTE.ProjectItem, _
                                    ByRef ISC As System.ComponentModel.Design.IServiceContainer, _
                                    ByRef HasDesigner As Boolean)
        'Start with nothing to reactivate
        HasDesigner = False
        ' Both outputs are reset first, so every return path that finds no designer leaves the
        ' caller with HasDesigner False and ISC Nothing.
        ISC = Nothing

        '5. Determine reactivation type form extension and open it
        Dim Ppt As String
        Dim PptWin As EnvDTE.Window = Nothing

        ' For this one fixed project kind the SubType property is not consulted. Instead the item
        ' needs a code model, is selected in Solution Explorer, and its designer is opened only
        ' when the View.ViewDesigner command is available. Every other project kind decides by
        ' SubType below.
        If CurrentProject.Project.Kind = "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" Then
            If Not Pit.FileCodeModel Is Nothing Then
                'Select Pit in SolutionExplorer
                Dim SolutionExplorerItem As EnvDTE.UIHierarchyItem = modComponentModel.SolutionExplorerNode(Pit)
                ' Selecting the node makes it the current context in which the availability of
                ' View.ViewDesigner is checked on the next line.
                SolutionExplorerItem.Select(vsUISelectionType.vsUISelectionTypeSelect)
                If oDte.Commands.Item("View.ViewDesigner").IsAvailable Then
                    'Open designer
                    PptWin = Nothing
                    Try
                        ' The item is opened in a fixed view kind. Any failure to open is
                        ' swallowed and treated like having no designer.
                        PptWin = Pit.Open("{7651A702-06E5-11D1-8EBD-00A0C90F26EA}")
                    Catch
                        PptWin = Nothing
                    End Try

                    If Not PptWin Is Nothing Then
                        Try
                            ' The window's Object is assigned to the IServiceContainer output. If
                            ' it is not one, the failing conversion is caught and ISC stays
                            ' Nothing. HasDesigner therefore becomes True only when a service
                            ' container was actually obtained.
                            ISC = PptWin.Object
                        Catch
                            ISC = Nothing
                        End Try
                        If Not ISC Is Nothing Then HasDesigner = True
                    End If
                End If
            End If
        Else
            Ppt = Pit.Properties.Item("SubType").Value

            Select Case Ppt
                ' Only these four SubType values lead to a designer being opened. Any other value,
                ' for example "Code", leaves both outputs at their reset values.
                Case "Form", "Component", "UserControl", "Designer"
                    PptWin = Nothing
                    Try
                        PptWin = Pit.Open("{7651A702-06E5-11D1-8EBD-00A0C90F26EA}")
                    Catch
                        PptWin = Nothing
                    End Try

                    If Not PptWin Is Nothing Then
                        Try
                            ISC = PptWin.Object
                        Catch
                            ISC = Nothing
                        End Try
                        If Not ISC Is Nothing Then HasDesigner = True
                    End If
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Opens the item's first file through the File.OpenFile command, with the path wrapped in
    ''' quotes so a name containing spaces stays a single argument. Items without a code model are
    ''' ignored.
    ''' </summary>
    Private Sub ShowTextWindow(ByVal Pit As EnvDTE.ProjectItem)
        If Not Pit.FileCodeModel Is Nothing Then
            Dim FileName As String = Pit.FileNames(0)
            oDte.ExecuteCommand("File.OpenFile """ & FileName & """", "")
        End If
    End Sub
    ''' <summary>
    ''' Shows the add-language dialog. On OK it rebuilds the language columns, reloads the tables
    ''' and seeds the new language with the current texts. The same StoreReinitInfo,
    ''' InitLanguageColumns, ReinitTables order is used when removing a language.
    ''' InitLanguageColumns clears both trees and renumbers every language column, so the tables are
    ''' reloaded only after the new columns exist.
    ''' </summary>
    Private Sub AddNewLanguage()
        Dim frm As frmAddLanguage = Nothing
        Dim NewLanguageLcid As Integer
        Dim dr As DialogResult = DialogResult.Cancel

        Try
            frm = New frmAddLanguage
            ' AddLanguage returns the dialog result and fills NewLanguageLcid by reference.
            dr = frm.AddLanguage(CurrentProject, NewLanguageLcid)
        Finally
            frm.Dispose()
        End Try

        ' A result of OK with NewLanguageLcid still -1 rebuilds the columns and tables but skips
        ' copying the current texts.
        If dr = DialogResult.OK Then
            'Update control layout with new list for languages
            StoreReinitInfo()
            InitLanguageColumns()

            'Reinitialize tables
            ReinitTables()

            'Copy current language to new language
            If NewLanguageLcid <> -1 Then CopyCurrentToLanguage(CurrentProject.Languages.GetByLCID(NewLanguageLcid))
        End If
    End Sub

    ''' <summary>
    ''' Returns the Output window pane with the given name, creating it when the lookup by name
    ''' fails. The pane is activated in either case, while the Output window is made visible only
    ''' when show is True.
    ''' </summary>
    Public Function GetOutputWindoWPane(ByVal Name As String, Optional ByVal show As Boolean = True) As EnvDTE.OutputWindowPane
        'Set references to output window
        'This code does not activate the window
        Dim CurWin As EnvDTE.Window
        Dim OW As OutputWindow
        Dim OP As OutputWindowPane
        CurWin = oDte.Windows.Item(EnvDTE.Constants.vsWindowKindOutput)
        If show Then CurWin.Visible = True
        OW = CurWin.Object
        Try
            ' Item throws when no pane has this name, and that exception is the signal to add one.
            ' Any other failure of Item therefore also ends in Add.
            OP = OW.OutputWindowPanes.Item(Name)
        Catch ex As Exception
            OP = OW.OutputWindowPanes.Add(Name)
        End Try
        OP.Activate()
        Return OP
    End Function

    Private Sub AddError(ByVal Msg As String)
        ' Unlike StatusOut, this always writes and always appends a line break.
        oOutputPane.OutputString(Msg & vbCrLf)
    End Sub

    Private Sub StatusOut(ByVal Msg As String)
        ' Written only when ShowDebugMessages is set, and without an added line break, so callers
        ' supply their own vbCrLf.
        If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString(Msg)
    End Sub

    ''' <summary>
    ''' Places stControls and stSource at the same position and size over the selected tab page, so
    ''' the visibility set in Tabber_SelectedIndexChanged decides which tree is seen. The language
    ''' combo is aligned with the toolbar row and stretched between the two placeholder items.
    ''' </summary>
    Private Sub ResizeOrLayout()
        Dim Tabindex As Integer
        Dim Pt As Point
        Dim Size As Size

        Try
            'Get tab origin in client coordinates
            Tabindex = Tabber.SelectedIndex
            Pt = Tabber.Location
            ' A tab page's Location is relative to Tabber, so adding Tabber's own Location gives
            ' the page origin in this control's coordinates. For example, Tabber at (0,25) with
            ' its page at (4,22) puts both trees at (4,47). If SelectedIndex is -1, the TabPages
            ' lookup throws and the error dialog is shown instead.
            Pt.X = Pt.X + Tabber.TabPages(Tabindex).Location.X
            Pt.Y = Pt.Y + Tabber.TabPages(Tabindex).Location.Y
            Size = Tabber.TabPages(Tabindex).Size
            Size.Height = Size.Height - 2

            'Layout the 3 main windows
            With stControls
                .Location = Pt
                .Size = Size
                .BringToFront()
            End With
            With stSource
                .Location = Pt
                .Size = Size
                .BringToFront()
            End With
            With cboLangauges
                .Top = tbMain.Top
                .Left = PlaceHolderStart.Rectangle.Left
                ' The width runs from the left edge of PlaceHolderStart to the right edge of
                ' PlaceHolderEnd. For example, a left edge of 200 and a right edge of 350 give a
                ' width of 150.
                .Width = PlaceHolderEnd.Rectangle.Right - .Left
                .BringToFront()
            End With

        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    '-----------------------------------------------------------------------------------------------
    'Desc: Window has been enlarged/reduced>recalc positions
    'Sets: -
    'Calls: ResizeOrLayout
    'Called from: Form
    '-----------------------------------------------------------------------------------------------
    Private Sub ctlToolWindow_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeOrLayout()
    End Sub

    Private Sub Tabber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabber.SelectedIndexChanged
        Try
            'Hide unselected tabs
            Dim Tabindex As Integer = Tabber.SelectedIndex
            ' Index 0 shows only the controls tree and index 1 only the source tree. Any other
            ' index hides both trees.
            stControls.Visible = CBool(Tabindex = 0)
            stSource.Visible = CBool(Tabindex = 1)

        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the press position in tree client coordinates, which ItemClick uses to place the
    ''' context menu. Clearing MouseClickMenuShown allows one menu to be shown for this press.
    ''' </summary>
    Private Sub stControls_MouseDownEvent(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_MouseDownEvent) Handles stControls.MouseDownEvent
        Try
            MouseClickPoint.X = e.x
            MouseClickPoint.Y = e.y
            MouseClickMenuShown = False
        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub


    ''' <summary>
    ''' Right clicks build a context menu that depends on the area type, the column and the node
    ''' type. Left clicks start translation editing or toggle per-property flags. In stControls,
    ''' columns 0 to 3 are fixed, and language columns start at 4 as numbered by
    ''' InitLanguageColumns.
    ''' </summary>
    Private Sub stControls_ItemClick(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ItemClickEvent) Handles stControls.ItemClick
        Try

            With stControls
                Dim NodeType As enumNodeType
                ' When no row was hit, NodeType keeps the zero value of enumNodeType.
                If e.index <> -1 Then NodeType = .ItemData(e.index)

                Dim Adr As ImageMenuItem
                Dim MenuText As String
                Dim Text As String
                Dim Mnu As ContextMenu = Nothing

                MouseClickColumn = e.colNum 'For context menu
                MouseClickIndex = e.index
                MouseClickLang = Nothing
                ' Only columns above 3 map to a language, so MouseClickLang stays Nothing for the
                ' fixed columns. The menu items that use MouseClickLang are added under the same
                ' column test.
                If MouseClickColumn > 3 Then MouseClickLang = CurrentProject.Languages.GetByControlsColumn(MouseClickColumn)

                ' Button 2 is the right button and 1 the left. The language-cell menu is built
                ' only while MouseClickMenuShown is False. Because MouseDownEvent clears that flag
                ' and showing a menu sets it, a second ItemClick from the same press does not open
                ' another menu.
                If e.button = 2 Then 'Right mouse button
                    Select Case e.areaType
                        Case SftTreeAreaTypeConstants.sftCustomCellMain, SftTreeAreaTypeConstants.sftCustomCellSub, SftTreeAreaTypeConstants.sftSimpleCell
                            'Add context menu for language
                            If Not MouseClickMenuShown Then
                                Mnu = New ContextMenu
                                ' The new menu is also assigned to Me.ContextMenu before it is
                                ' shown explicitly at the recorded point below.
                                Me.ContextMenu = Mnu
                                If MouseClickColumn > 3 Then
                                    ' The original language gets no remove item, so it cannot be
                                    ' removed from this menu.
                                    If MouseClickLang IsNot CurrentProject.OriginalLanguage Then
                                        Adr = New ImageMenuItem(ml_string(248, "Remove Language: ") & MouseClickLang.CultureInfo.DisplayName, ilToolbar.Images(15), AddressOf ContextMenuRemoveLanguage, Shortcut.None)
                                        Adr.Key = "RemoveLanguage"
                                        Mnu.MenuItems.Add(Adr)
                                    End If
                                    Adr = New ImageMenuItem(ml_string(249, "Set Font for ") & MouseClickLang.CultureInfo.DisplayName, ilToolbar.Images(13), AddressOf ContextMenuSetFont, Shortcut.None)
                                    Adr.Key = "SetFont_Controls"
                                    Mnu.MenuItems.Add(Adr)
                                    Adr = New ImageMenuItem(ml_string(250, "Change Language Identification "), ilToolbar.Images(14), AddressOf ContextMenuChangeLanguage, Shortcut.None)
                                    Adr.Key = "ChangeLanguage"
                                    Mnu.MenuItems.Add(Adr)
                                    ' The copy and remove-translation items are offered only on
                                    ' rows holding a single text, that is, string array elements
                                    ' and simple properties.
                                    If NodeType = enumNodeType.ntStringArrayElement Or NodeType = enumNodeType.ntSimpleProperty Then
                                        Adr = New ImageMenuItem(ml_string(251, "Copy TO Current Text"), ilToolbar.Images(20), AddressOf ContextMenuCopyToCurrentControls, Shortcut.None)
                                        Adr.Key = "CopyToCurrent_Controls"
                                        Mnu.MenuItems.Add(Adr)
                                        Adr = New ImageMenuItem(ml_string(252, "Copy FROM Current Text"), ilToolbar.Images(21), AddressOf ContextMenuCopyFromCurrentControls, Shortcut.None)
                                        Adr.Key = "CopyFromCurrent_Controls"
                                        Mnu.MenuItems.Add(Adr)
                                        ' The resource-copy item appears only while
                                        ' CompareToResXMode is set.
                                        If CompareToResXMode Then
                                            Adr = New ImageMenuItem(ml_string(253, "Copy FROM Resource String"), ilToolbar.Images(5), AddressOf ContextMenuCopyFromResXControls, Shortcut.None)
                                            Adr.Key = "CopyFromResource_Controls"
                                            Mnu.MenuItems.Add(Adr)
                                        End If
                                        If .CellItemData(MouseClickIndex, MouseClickColumn) = 0 Then 'Only removable if translation is present
                                            Adr = New ImageMenuItem(ml_string(254, "Remove Translation"), ilToolbar.Images(22), AddressOf ContextMenuRemoveTransControls, Shortcut.None)
                                            Adr.Key = "Remove_Translation"
                                            Mnu.MenuItems.Add(Adr)
                                        End If
                                    End If
                                End If
                                ' Advanced Copy and the two navigation items are added for every
                                ' cell of these area types, including the fixed columns.
                                Adr = New ImageMenuItem(ml_string(255, "Advanced Copy"), ilToolbar.Images(19), AddressOf ContextMenuCopyTexts, Shortcut.None)
                                Adr.Key = "CopyTexts_Controls"
                                Mnu.MenuItems.Add(Adr)
                                If NodeType = enumNodeType.ntStringArrayElement Or NodeType = enumNodeType.ntSimpleProperty Then
                                    Adr = New ImageMenuItem(ml_string(256, "Select a different string ID"), ilToolbar.Images(16), AddressOf ContextMenuSelectStringIDControls, Shortcut.None)
                                    Adr.Key = "Select_Different_String"
                                    Mnu.MenuItems.Add(Adr)
                                End If
                                Adr = New ImageMenuItem(ml_string(402, "Goto next missing translation"), ilToolbar.Images(36), AddressOf NextMissingTranslationControls, Shortcut.None)
                                Adr.Key = "NextMissingControls"
                                Mnu.MenuItems.Add(Adr)
                                Adr = New ImageMenuItem(ml_string(403, "Goto next conflict"), ilToolbar.Images(36), AddressOf NextConflictControls, Shortcut.None)
                                Adr.Key = "NextConflictControls"
                                Mnu.MenuItems.Add(Adr)
                            End If

                        Case SftTreeAreaTypeConstants.sftCustomCellVariousSingleChoice
                            ' Only column 0 of such a row offers the menu. Both items share
                            ' ContextMenuSelectOrUnselectAll and differ only in Key, text and
                            ' image.
                            If e.colNum = 0 Then
                                'Add translate menu for property
                                Text = .CellText(e.index, 0)
                                Text = LastPartOfName(Text)
                                Mnu = New ContextMenu
                                Me.ContextMenu = Mnu
                                MenuText = String.Format(ml_string(404, "{0}: Select everywhere"), Text)
                                Adr = New ImageMenuItem(MenuText, ilCheckBoxes.Images(0), AddressOf ContextMenuSelectOrUnselectAll, Shortcut.None)
                                Adr.Key = "SelectEverywhere"
                                Mnu.MenuItems.Add(Adr)
                                MenuText = String.Format(ml_string(405, "{0}: Deselect everywhere"), Text)
                                Adr = New ImageMenuItem(MenuText, ilCheckBoxes.Images(1), AddressOf ContextMenuSelectOrUnselectAll, Shortcut.None)
                                Adr.Key = "UnselectEverywhere"
                                Mnu.MenuItems.Add(Adr)
                            End If

                        ' Sub-folder rows get three items that share ContextMenuShowOrHideAll and
                        ' differ only in Key and text. Unlike the language-cell menu, this one is
                        ' not limited by column or by MouseClickMenuShown.
                        Case SftTreeAreaTypeConstants.sftCustomCellSubFolder
                            'Add hide menu for property
                            Text = .CellText(e.index, 0)
                            Text = LastPartOfName(Text)
                            Mnu = New ContextMenu
                            Me.ContextMenu = Mnu
                            MenuText = String.Format(ml_string(406, "{0}: Hide everywhere"), Text)
                            Adr = New ImageMenuItem(MenuText, ilToolbar.Images(48), AddressOf ContextMenuShowOrHideAll, Shortcut.None)
                            Adr.Key = "HideEverywhere"
                            Mnu.MenuItems.Add(Adr)
                            MenuText = String.Format(ml_string(407, "{0}: Show everywhere"), Text)
                            Adr = New ImageMenuItem(MenuText, ilToolbar.Images(46), AddressOf ContextMenuShowOrHideAll, Shortcut.None)
                            Adr.Key = "ShowEverywhere"
                            Mnu.MenuItems.Add(Adr)
                            MenuText = ml_string(455, "Hide all non selected properties")
                            Adr = New ImageMenuItem(MenuText, ilToolbar.Images(51), AddressOf ContextMenuShowOrHideAll, Shortcut.None)
                            Adr.Key = "HideNonSelected"
                            Mnu.MenuItems.Add(Adr)
                    End Select
                    If Not Mnu Is Nothing Then
                        .CancelMode()
                        'Location of context menu is in diagram client coordinates. We need to transform to form coordinates
                        MouseClickMenuShown = True
                        ' MouseClickPoint is relative to stControls, so adding the tree's Location
                        ' converts it to this control's coordinates. For example, a click at
                        ' (30,10) in a tree located at (4,47) shows the menu at (34,57).
                        Dim OrigPoint As Point = MouseClickPoint
                        OrigPoint.X += stControls.Location.X
                        OrigPoint.Y += stControls.Location.Y
                        Mnu.Show(Me, OrigPoint)
                    End If
                ElseIf e.button = 1 Then
                    'Test if a control was clicked that should be opened for editing or in diagram
                    Select Case e.areaType
                        Case SftTreeAreaTypeConstants.sftSimpleCell, SftTreeAreaTypeConstants.sftCustomCellMain
                            ' Smart device projects are edited directly in the tree, but only in
                            ' the language columns above 3 and only for single-text rows.
                            If CurrentProject.SmartDeviceProject Then
                                If e.colNum > 3 Then
                                    'Activate a cell edit in the control to translate
                                    If NodeType = enumNodeType.ntStringArrayElement Or NodeType = enumNodeType.ntSimpleProperty Then
                                        If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Click in cell: Controls Tab, Row=" & CStr(MouseClickIndex) & ", Column=" & CStr(MouseClickColumn) & vbCrLf)
                                        .ItemEditFont = .CellFont(e.index, e.colNum)
                                        .StartEdit(e.index, e.colNum)
                                    End If
                                End If
                            ElseIf e.colNum >= 3 Then
                                'Activate a cell edit in designer or in the control to translate
                                If NodeType = enumNodeType.ntStringArrayElement Or NodeType = enumNodeType.ntSimpleProperty Then
                                    ' Other projects also accept column 3. The row's
                                    ' ControlsNodeInfo gives the component whose project item the
                                    ' queued designer steps open.
                                    Dim Cid As ControlsNodeInfo = ControlsInfoArray.GetForIndex(e.index)
                                    Dim Pit As EnvDTE.ProjectItem = GetPit(Cid.ComponentName)
                                    If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Click in cell: Controls Tab, Row=" & CStr(MouseClickIndex) & ", Column=" & CStr(MouseClickColumn) & vbCrLf)

                                    If CurrentProject.SmartDeviceProject Then
                                        'Activate editing in Pocket PC tree
                                        .ItemEditFont = .CellFont(e.index, e.colNum)
                                        .StartEdit(e.index, e.colNum)
                                    ElseIf CurrentProject.AlternativeSupport Then
                                        'Activate designer and control and start editing
                                        ActionList = New clsActionList
                                        ' With AlternativeSupport the designer language is not
                                        ' switched. The queued steps open the designer, select the
                                        ' control and start editing, and DoNextAction runs them in
                                        ' that order.
                                        ActionList.AddNewPitAction(enumActionType.atActivateDesignerForPit, Pit)
                                        ActionList.AddNewAction(enumActionType.atSelectControl)
                                        ActionList.AddNewAction(enumActionType.atStartEdit)
                                        DoNextAction()
                                    Else
                                        'Activate designer, set language, select control, start editing
                                        ActionList = New clsActionList
                                        ' Here the clicked column's language is set in the
                                        ' designer, and a 50 ms delay step comes before selecting
                                        ' the control. Assigning a new clsActionList replaces any
                                        ' list still held in ActionList from an earlier click.
                                        ActionList.AddNewPitAction(enumActionType.atActivateDesignerForPit, Pit)
                                        ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, MouseClickLang)
                                        ActionList.AddNewAction(enumActionType.atDelay50ms)
                                        ActionList.AddNewAction(enumActionType.atSelectControl)
                                        ActionList.AddNewAction(enumActionType.atStartEdit)
                                        DoNextAction()
                                    End If
                                End If
                            End If
                        Case SftTreeAreaTypeConstants.sftCustomCellVariousSingleChoice
                            ' A left click in column 0 of a choice row toggles translation for
                            ' that property. A sub-folder row toggles its hidden state on a click
                            ' in any column.
                            If e.colNum = 0 Then
                                'Toggle translation
                                ToggleTranslateProperty(e.index)
                            End If

                        Case SftTreeAreaTypeConstants.sftCustomCellSubFolder
                            'Toggle visibility
                            ToggleHiddenProperty(e.index)
                    End Select
                End If

            End With

        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Removes MouseClickLang, the language of the column last right-clicked in ItemClick, after a
    ''' confirmation dialog. It then rebuilds the columns and tables, deletes that language's resx
    ''' and clears MouseClickLang so it no longer refers to the removed language.
    ''' </summary>
    Private Sub ContextMenuRemoveLanguage(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As frmRemoveLanguage = Nothing
        Try
            Dim dr As DialogResult = DialogResult.No

            Try
                frm = New frmRemoveLanguage
                ' Only a result of Yes leads to removal. Any other result leaves the project
                ' unchanged.
                dr = frm.RemoveLanguage(MouseClickLang.CultureInfo.DisplayName)
            Finally
                frm.Dispose()
                frm = Nothing
            End Try

            If dr = DialogResult.Yes Then
                CurrentProject.Languages.RemoveFromPdb(MouseClickLang, CurrentProject.Pdb)
                'Update control layout with new list for languages
                StoreReinitInfo()
                ' MouseClickLang is still needed after the rebuild to pass its culture to
                ' DeleteResX, so it is cleared only as the last step.
                InitLanguageColumns()

                'Reinitialize tables
                ReinitTables()

                'Delete resx for language
                DeleteResX(MouseClickLang.CultureInfo)

                'Forget the removed language
                MouseClickLang = Nothing
            End If

        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user change the culture of the clicked language. The old CultureInfo is captured
    ''' before the dialog because MouseClickLang.CultureInfo is read again afterwards for the new
    ''' header text. The resx deleted at the end is the one for the old culture.
    ''' </summary>
    Private Sub ContextMenuChangeLanguage(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim LocId As System.Globalization.CultureInfo = MouseClickLang.CultureInfo

            'Change language for this cell
            Dim dr As DialogResult = DialogResult.Cancel
            Try
                Dim frm As New frmChangeLanguage
                dr = frm.ChangeLanguage(MouseClickLang)
                frm.Dispose()
            Finally
            End Try

            If dr = DialogResult.OK Then
                Dim NewText As String = MouseClickLang.CultureInfo.DisplayName
                If MouseClickLang Is CurrentProject.OriginalLanguage Then NewText = NewText & ml_string(257, " (Original)")
                ' Only the header texts change. ControlsColumn and SourceColumn keep the numbers
                ' assigned by InitLanguageColumns, so no rebuild or table reload is needed.
                stControls.ColumnText(MouseClickLang.ControlsColumn) = NewText
                stSource.ColumnText(MouseClickLang.SourceColumn) = NewText

                'Delete resx if exists
                DeleteResX(LocId)
            End If
        Catch ex As Exception
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    '-----------------------------------------------------------------------------------------------
    'Desc: Initialize array with languages
    ' Puts col in Langauge rows odf arrays
    ' Filles array containing language infos
    ' If language was specified, copies this language
    '-----------------------------------------------------------------------------------------------
    Private Sub InitLanguageColumns()

        'Init treeview for controls
        Dim c As Integer
        ' Both trees are cleared and sized to their fixed columns plus one column per language.
        ' For example, 3 languages give stControls 7 columns with languages at 4 to 6, and
        ' stSource 6 columns with languages at 3 to 5.
        With stControls
            .Clear()
            c = 4
            .Columns = c + CurrentProject.Languages.Count
            ' Column numbers follow the enumeration order of Languages. The number stored in each
            ' MyCultureInfo is what ItemClick uses to find the clicked language and what
            ' ContextMenuChangeLanguage uses to relabel headers.
            For Each Lang As MyCultureInfo In CurrentProject.Languages
                'Fill class information
                Lang.ControlsColumn = c
                'continue normal initialization for tree view for controls
                Dim Text As String = Lang.CultureInfo.DisplayName
                If Lang Is CurrentProject.OriginalLanguage Then Text = Text & ml_string(257, " (Original)")
                .ColumnText(c) = Text
                .ColumnMinWidth(c) = 40
                .ColumnWidth(c) = 100
                .ColumnButtonRemainUp(c) = True
                .ColumnStyle(c) = SftTreeColumnStyleConstants.sftColumnCustomCellMain
                c += 1
            Next
        End With

        'Init treeview for Sources
        With stSource
            .Clear()
            ' The source tree has one fixed column fewer, so its language columns start at 3.
            c = 3
            .Columns = c + CurrentProject.Languages.Count
            For Each Lang As MyCultureInfo In CurrentProject.Languages
                'Fill class information
                Lang.SourceColumn = c
                'continue normal initialization for tree view for controls
                Dim Text As String = Lang.CultureInfo.DisplayName
                If Lang Is CurrentProject.OriginalLanguage Then Text = Text & ml_string(257, " (Original)")
                .ColumnText(c) = Text
                .ColumnMinWidth(c) = 40
                .ColumnWidth(c) = 100
                .ColumnButtonRemainUp(c) = True
                .ColumnStyle(c) = SftTreeColumnStyleConstants.sftColumnCustomCellMain
                c += 1
            Next
        End With

        'Init combo for languages
        With cboLangauges.Items
            .Clear()
            For Each Lang As MyCultureInfo In CurrentProject.Languages
                .Add(Lang)
            Next
            ' After the project languages, the combo gets one extra entry wrapping the invariant
            ' culture.
            Dim Lang2 As New MyCultureInfo(System.Globalization.CultureInfo.InvariantCulture)
            .Add(Lang2)
        End With
    End Sub

    ''' <summary>
    ''' Looks up the rsProjProps row for a component and property pair and returns its StringID, or
    ''' -1 when there is none. Selected and Hidden are reported by reference. With Create and a
    ''' writable pdb, a missing row, a changed ResourceName or a null StringID gets a new ID from
    ''' GetNewStringID. Without Create, a row whose ResourceName differs is deleted.
    ''' </summary>
    Private Function GetStringID(ByVal CompName As String, ByVal PropName As String, ByVal ResourceName As String, _
                                ByRef Selected As Boolean, ByRef Hidden As Boolean, _
                                Optional ByVal Create As Boolean = False, Optional ByVal ContainsEscape As Boolean = False, _
                                Optional ByVal EmptyString As Boolean = False) As Integer
        'This function gives the index for the specified compname/propname combination
        'Returns true if property is selected
        '0 component, localizable properties for form
        'create=true> if not present, alocate new string, select it and store it in rs, set selected to true
        'This function requires rs as recordset to be open
        'If create = true, ACTUAL_INVARIANT_STRING is shared

        Dim lret As Integer

        ' Hidden is reset here, and Selected is assigned on every path below, so both outputs are
        ' defined on return.
        Hidden = False
        'Does stringindex already exist?
        With rsProjProps
            ' Single quotes in the names are doubled so they cannot end the filter literal, for
            ' example O'Brien becomes O''Brien. The filter leaves the recordset on the first
            ' matching row, which the updates and the delete below act on.
            .Filter = "Component = '" & Replace(CompName, "'", "''") & "' AND Name = '" & Replace(PropName, "'", "''") & "'"
            If .EOF Then
                If Create And Not CurrentProject.PdbReadOnly Then
                    'Not present>make sure resization is done>then create new entry based on resource name
                    lret = CurrentProject.GetNewStringID(ContainsEscape)
                    ' A new row stores the resource name, the new ID and Selected True. Hidden is
                    ' not written, so the reset value False is reported.
                    .AddNew()
                    .Fields("Component").Value = CompName
                    .Fields("Name").Value = PropName
                    .Fields("ResourceName").Value = ResourceName
                    .Fields("StringID").Value = lret
                    .Fields("Selected").Value = True
                    .Update()
                    Selected = True
                Else
                    lret = -1
                    Selected = False
                End If
            Else
                'Property will most probably have a resource name. This must be constant for the string, because we add or 
                'remove a single resource string for every component. If this resource name changes or does not exist, we
                'reinitialize it. Keep in mind the multiuser problem for the pdb that could change an existing resource name
                'in between.
                If IsDBNull(.Fields("ResourceName").Value) OrElse .Fields("ResourceName").Value <> ResourceName Then

                    ' A missing or different ResourceName invalidates the row. With Create, a new
                    ' StringID replaces the old one; otherwise the row is deleted unless the pdb is
                    ' read-only, and a later call with Create adds a fresh row.
                    If Create And Not CurrentProject.PdbReadOnly Then
                        'Empty string has no resource string
                        lret = CurrentProject.GetNewStringID(ContainsEscape)
                        ' The existing row is reused with the new resource name and a fresh ID.
                        ' The StringID it held before is no longer referenced by this row.
                        .Fields("ResourceName").Value = ResourceName
                        .Fields("StringID").Value = lret
                        .Fields("Selected").Value = True
                        .Update()
                        Selected = True
                    Else
                        ' Without Create the mismatched row is deleted when the pdb is writable.
                        ' The result is -1 and not selected even when a read-only pdb keeps the
                        ' row.
                        If Not CurrentProject.PdbReadOnly Then .Delete(ADODB.AffectEnum.adAffectCurrent)
                        lret = -1
                        Selected = False
                    End If
                Else

                    'Try to get stringID, create new if empty and Flag Create is set
                    'This part will never be reached if resourcestringname is "EMPTY_LABEL".
                    If IsDBNull(.Fields("StringID").Value) Then
                        If Create And Not CurrentProject.PdbReadOnly Then
                            lret = CurrentProject.GetNewStringID(ContainsEscape)
                            .Fields("StringID").Value = lret
                            .Update()
                        Else
                            lret = -1
                        End If
                    Else
                        lret = .Fields("StringID").Value
                    End If

                    'Get selected state
                    If IsDBNull(.Fields("Selected").Value) Then
                        ' A null Selected counts as selected.
                        Selected = True
                    Else
                        Selected = .Fields("Selected").Value
                    End If

                    'Get hidden state
                    If Not IsDBNull(.Fields("Hidden").Value) Then
                        Hidden = .Fields("Hidden").Value
                    End If
                    'Can we delete this entry? It can be deleted already when this function is called from DeleteUnusedEntries.
                    If Not Create And Not Selected And lret <> -1 Then
                        'We don't want an empty string to be translated, we use the resource
                        If EmptyString Then
                            ' Writing null back means later lookups of this pair also return -1. A
                            ' later call with Create finds the null StringID and assigns a new
                            ' one.
                            .Fields("StringID").Value = DBNull.Value
                            .Update()
                            lret = -1
                        End If
                    End If
                End If
            End If
        End With

        GetStringID = lret
    End Function


    ''' <summary>
    ''' Returns the LanguageText of the rsTexts row for a string ID and language ID, or an empty
    ''' string when there is none. For example, StringID 12 and LangId 9 set the filter "StringID =
    ''' 12 AND LanguageID = 9", and no matching row gives "".
    ''' </summary>
    Private Function GetLangTextForCtrl(ByVal StringID As Integer, ByVal LangId As Integer) As String
        'In the glabel recordset here the text for a stringid and language is obtained
        'Requires the recordset rsTexts to be open

        If StringID = -1 Then
            ' -1 is the value GetStringID returns for a property without a string, so no recordset
            ' lookup is made for it.
            GetLangTextForCtrl = ""
        Else
            With rsTexts
                .Filter = "StringID = " & StringID & " AND LanguageID = " & LangId
                If .EOF Then
                    GetLangTextForCtrl = ""
                Else
                    GetLangTextForCtrl = .Fields("LanguageText").Value
                End If
            End With
        End If
    End Function


End Class

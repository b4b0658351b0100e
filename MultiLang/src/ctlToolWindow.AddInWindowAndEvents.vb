' Connects the Multi-Language tool window to the development environment's automation model (DTE)
' and keeps it in step with the IDE. InitAddInWindow fills the project combo with projects of five
' accepted kinds, subscribes to solution, window and build events, sets search and copy defaults,
' grid headers and OLE images, and must run before any handler fires. The solution handlers keep
' the combo matching the solution. The window handler follows the active form designer's Language
' property through its IComponentChangeService. The build handler offers to export unsaved
' translations. TermAddInWindow clears the event fields, and tbMain_ButtonClick sends each toolbar
' button to its action.
#Region " Imports "
Imports System.Globalization
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Printing
Imports System.Reflection
Imports EnvDTE
Imports extensibility
Imports Microsoft.Win32
Imports System.Threading
Imports VB = Microsoft.VisualBasic
#End Region

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

    Private WithEvents ActionList As clsActionList

    ''' <summary>
    ''' Projects are read from the shared oDte. The setup steps rely on the fields assigned here:
    ''' the WithEvents event objects, stControlsGlobal, SearchInfo, CopyInfo and the OLE pictures.
    ''' The user interface is enabled only as the last step.
    ''' </summary>
    Public Sub InitAddInWindow(ByVal newVal As EnvDTE.DTE)
        Dim Proj As EnvDTE.Project
        Dim CLProj As clsProject

        oOutputPane = GetOutputWindoWPane("Multi-Language", True)
        ' stControlsGlobal refers to the same controls grid, so other code can reach it without
        ' this control.
        stControlsGlobal = stControls

        ' A project enters the combo only if its Kind string is one of these five GUIDs; all other
        ' kinds are skipped. The added, removed, renamed and opened handlers repeat this list, so
        ' any change must be made in all five places.
        For Each Proj In oDte.Solution.Projects
            Select Case Proj.Kind
                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                     "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                     "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                    CLProj = New clsProject(Proj)
                    cboProjects.Items.Add(CLProj)
            End Select
        Next Proj

        'Events
        SolutionEv = oDte.Events.SolutionEvents
        ' These fields are WithEvents, so assigning them attaches the Handles methods below.
        ' Holding them in fields keeps the handlers attached until TermAddInWindow clears them.
        WindowEv = oDte.Events.WindowEvents
        BuildEv = oDte.Events.BuildEvents

        'init everything to closed state
        ProjectClose()

        'hide progress bar
        spProgress.Visible = False
        spProgress.Dock = DockStyle.None

        ' Searches start case-insensitive, forwards, on partial text, over every language plus the
        ' current text. Valid starts False, and the Search button later enables Next and Prev from
        ' this flag.
        With SearchInfo
            .CaseSensitive = False
            .Forwards = True
            .MatchFullString = False
            .IgnoreAndSigns = True
            .SearchHidden = False
            .LanguageMode = enumSearchLanguages.slAllLanguagesAndCurrentText
            .SearchHistory = New ArrayList
            .SearchLangId = -1
            .SearchMode = enumSearchMode.smBoth
            .SearchText = ""
            .Valid = False
        End With

        ' The default copy goes from the current text to the selected language across the whole
        ' project, covering both modes.
        With CopyInfo
            .SourceSelect = enumCopySelect.ctCurrentText
            .DestSelect = enumCopySelect.ctSelectedLang
            .Scope1 = enumCopyScope.csProject
            .Scope2 = enumSearchMode.smBoth
        End With

        'get initial values from setup
        InitAccordingToSetupOptions()

        'init tree views
        With stControls
            ' Each header comes from MLString.ml_string with a string id and an English fallback.
            ' Ids 364 and 365 are shared by both grids, so one translation covers both.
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

        'init images
        mPicSun = OLECvt.ToOLEPic(ilHidden.Images(0))
        mPicMoon = OLECvt.ToOLEPic(ilHidden.Images(1))
        mPicChecked = OLECvt.ToOLEPic(ilCheckBoxes.Images(0))
        mPicUnchecked = OLECvt.ToOLEPic(ilCheckBoxes.Images(1))
        mPicForm = OLECvt.ToOLEPic(ilComponentTypes.Images(1))
        mPicControl = OLECvt.ToOLEPic(ilComponentTypes.Images(0))
        mPicVerbatim = OLECvt.ToOLEPic(ilToolbar.Images(45))
        mPicEscape = OLECvt.ToOLEPic(ilToolbar.Images(44))

        Dim XparentPictureDisp As stdole.IPictureDisp = Nothing
        Dim pic As TransparentPicture = New TransparentPicture()
        ' The tab icon is loaded from the embedded bitmap resource named here, so renaming that
        ' resource breaks this call.
        XparentPictureDisp = TransparentPicture.GetTransparentIPictureDispFromEmbeddedResource("MultiLang.SwitchTabBitmap.bmp")
        AddInToolWindow.SetTabPicture(XparentPictureDisp)

        EnableUserInterface(True)
    End Sub

    ''' <summary>
    ''' Setting the WithEvents fields to Nothing detaches their Handles methods, so solution, window
    ''' and build events stop reaching this control.
    ''' </summary>
    Public Sub TermAddInWindow()
        'events
        SolutionEv = Nothing
        WindowEv = Nothing
        BuildEv = Nothing
    End Sub

    ''' <summary>
    ''' With no project open, the project picker appears only if the setting allows it and the
    ''' solution has at least one project. With a project open, the rescan dialog can start a rescan
    ''' or open the picker; any other answer does nothing.
    ''' </summary>
    Public Sub SelectedViaAddInMenu()
        Dim RescanDialog As frmRescanProject
        If CurrentProject Is Nothing Then
            If AddInSettings.ShowSelectDialog AndAlso oDte.Solution.Projects.Count > 0 Then
                ShowSelectProjectDialog()
            End If
        Else
            If AddInSettings.ShowRescanDialog Then
                Try
                    RescanDialog = New frmRescanProject
                    Select Case RescanDialog.ShowRescanDialog(CurrentProject.Project.Name, oDte.Solution.Projects.Count)
                        Case frmRescanProject.enumRescanResponse.rrRescan
                            DoubleScanAsync(True, True)
                        Case frmRescanProject.enumRescanResponse.rrSelectProject
                            ShowSelectProjectDialog()
                    End Select
                Finally
                    ' The dialog is disposed in Finally, so it is released even if the chosen
                    ' action throws.
                    RescanDialog.Dispose()
                    RescanDialog = Nothing
                End Try
            End If
        End If
    End Sub

#Region " Event handlers "
    Private WithEvents SolutionEv As EnvDTE.SolutionEvents
    Private WithEvents WindowEv As EnvDTE.WindowEvents
    Private WithEvents BuildEv As EnvDTE.BuildEvents

    ''' <summary>
    ''' New projects pass the same kind filter as at startup. Errors are shown in the error dialog
    ''' and not rethrown, so one failure cannot break the event source.
    ''' </summary>
    Private Sub SolutionEv_ProjectAdded(ByVal Proj As EnvDTE.Project) Handles SolutionEv.ProjectAdded
        Dim CLProj As clsProject

        Try
            Select Case Proj.Kind
                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                     "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                     "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                    CLProj = New clsProject(Proj)
                    cboProjects.Items.Add(CLProj)
            End Select
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' The project is closed in the window before its combo entry goes, so the window never keeps a
    ''' project that has left the solution.
    ''' </summary>
    Private Sub SolutionEv_ProjectRemoved(ByVal Proj As EnvDTE.Project) Handles SolutionEv.ProjectRemoved
        Dim cProj As clsProject

        Try
            Select Case Proj.Kind
                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                     "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                     "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"

                    ' close project in tool window if it is the current project in tool window
                    If Not CurrentProject Is Nothing Then
                        If CurrentProject.Project Is Proj Then
                            ProjectClose()
                        End If
                    End If

                    'remove project from combobox
                    For Each cProj In cboProjects.Items
                        ' Entries match by reference to the DTE project object. Exit For right
                        ' after Remove stops the loop before the enumerator moves on over the
                        ' changed collection.
                        If cProj.Project Is Proj Then
                            cboProjects.Items.Remove(cProj)
                            Exit For
                        End If
                    Next
            End Select
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' The old entry is replaced by a new clsProject built from the renamed project. The current
    ''' project is not closed or reinitialised here.
    ''' </summary>
    Private Sub SolutionEv_ProjectRenamed(ByVal Proj As EnvDTE.Project, ByVal OldName As String) Handles SolutionEv.ProjectRenamed
        Dim cProj As clsProject

        Try
            Select Case Proj.Kind
                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                     "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                     "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"

                    For Each cProj In cboProjects.Items
                        If cProj.Project Is Proj Then
                            cboProjects.Items.Remove(cProj)
                            cboProjects.Items.Add(New clsProject(Proj))
                            Exit For
                        End If
                    Next
            End Select
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

#Region " Solution state "

    ''' <summary>
    ''' A newly opened solution closes any open project and rebuilds the combo from scratch with the
    ''' same kind filter.
    ''' </summary>
    Private Sub SolutionEv_Opened() Handles SolutionEv.Opened
        Dim Proj As EnvDTE.Project
        Try
            ProjectClose()
            cboProjects.Items.Clear()
            For Each Proj In oDte.Solution.Projects
                Select Case Proj.Kind
                    Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                         "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                         "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                        cboProjects.Items.Add(New clsProject(Proj))
                End Select
            Next Proj
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' After the solution closes, the window returns to its closed state and the combo is emptied.
    ''' </summary>
    Private Sub SolutionEv_AfterClosing() Handles SolutionEv.AfterClosing
        Try
            ProjectClose()
            cboProjects.Items.Clear()
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

#End Region

#Region " Window state "
    ''' <summary>
    ''' Nothing changes when the focused window has no project, so the Go To Line state and any
    ''' change-service handler stay as they were. Otherwise Go To Line is enabled only for a text
    ''' window of the current project.
    ''' </summary>
    Private Sub WindowEv_WindowActivated(ByVal GotFocus As EnvDTE.Window, ByVal LostFocus As EnvDTE.Window) Handles WindowEv.WindowActivated
        Dim Comp As IComponent
        Dim Prop As PropertyDescriptor

        Try
            If GotFocus.Project Is Nothing Then
                'skipp, project is missing
            Else
                'set state of "goto line"
                If TypeOf GotFocus.Object Is EnvDTE.TextWindow AndAlso Not CurrentProject Is Nothing AndAlso _
                   CurrentProject.Project Is GotFocus.Project Then
                    tbGotoLine.Enabled = True
                Else
                    tbGotoLine.Enabled = False
                End If

                'remove icomponentchangeservice
                If Not iCCS Is Nothing Then
                    ' The previous designer's handler is always removed before a new one can be
                    ' added. This way only one designer is followed, and handlers are never
                    ' attached twice.
                    RemoveHandler iCCS.ComponentChanged, AddressOf OnComponentChanged
                    iCCS = Nothing
                End If

                If TypeOf GotFocus.Object Is IDesignerHost AndAlso Not CurrentProject Is Nothing AndAlso _
                   CurrentProject.Project Is GotFocus.Project Then
                    ' Only a designer of the current project is followed. Its root component's
                    ' Language value is shown in the language combo, with Nothing treated as the
                    ' invariant culture.
                    iActiveDesigner = GotFocus.Object
                    Comp = GetFormOrControlComponent(iActiveDesigner)
                    If Not Comp Is Nothing Then
                        Dim TempCultureInfo As CultureInfo
                        Prop = TypeDescriptor.GetProperties(Comp).Item("Language")
                        TempCultureInfo = Prop.GetValue(Comp)
                        If TempCultureInfo Is Nothing Then TempCultureInfo = CultureInfo.InvariantCulture
                        ShowDesignerLanguage(TempCultureInfo)

                        ' The combo is enabled only if the user interface as a whole is enabled.
                        cboLangauges.Enabled = mUIEnabled

                        'listen for changes
                        iCCS = iActiveDesigner.GetService(GetType(IComponentChangeService))
                        AddHandler iCCS.ComponentChanged, AddressOf OnComponentChanged
                    Else
                        cboLangauges.Enabled = False
                    End If
                Else
                    cboLangauges.Enabled = False
                End If
            End If
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' The combo entry whose culture equals ci is selected, with bInternalUpdate set around the
    ''' selection so that code checking the flag can tell this change came from here. If no entry
    ''' matches, the user is asked whether to add the culture.
    ''' </summary>
    Private Sub ShowDesignerLanguage(ByVal ci As CultureInfo)
        If ci Is Nothing Then ci = CultureInfo.InvariantCulture

        Dim Found As Boolean = False
        For Each Item As MyCultureInfo In cboLangauges.Items
            If Item.CultureInfo.Equals(ci) Then
                bInternalUpdate = True
                cboLangauges.SelectedItem = Item
                bInternalUpdate = False
                Found = True
                Exit For
            End If
        Next
        If Found = False Then
            Dim Res As DialogResult
            Res = clsMessage.ShowMessage(MLString.ml_string(224, "Do you want to add") & vbCrLf & _
                ci.DisplayName & vbCrLf & MLString.ml_string(225, "to the Multi-Language project?"), _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' On Yes, the culture is added to the project and the designer's Language is set to
            ' ci. On No, the combo shows the invariant entry, but the designer's Language is not
            ' changed.
            If Res = DialogResult.Yes Then
                AddLanguageToProject(ci)

                Dim Comp As IComponent = GetFormOrControlComponent(iActiveDesigner)
                Dim Prop As PropertyDescriptor = TypeDescriptor.GetProperties(Comp).Item("Language")
                Prop.SetValue(Comp, ci)
            Else
                ci = CultureInfo.InvariantCulture
                For Each Item As MyCultureInfo In cboLangauges.Items
                    If Item.CultureInfo.Equals(ci) Then
                        bInternalUpdate = True
                        cboLangauges.SelectedItem = Item
                        bInternalUpdate = False
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' A neutral culture, or a specific one whose parent is already in the project, is added
    ''' directly. For example, with de-AT and no "de" in the project: OK adds de and then de-AT, No
    ''' adds only de, and any other answer adds nothing.
    ''' </summary>
    Private Sub AddLanguageToProject(ByVal ci As CultureInfo)
        Dim Found As Boolean = False
        Dim NewCi As CultureInfo
        If ci.IsNeutralCulture Then
            Found = True
        Else
            NewCi = ci.Parent
            If CurrentProject.Languages.ExistsByLCID(NewCi.LCID) Then
                Found = True
            Else
                ' Res starts as Cancel, so nothing is added unless the dialog returns OK or No.
                Dim Res As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Dim ParentDialog As frmAddParentCulture
                Try
                    ParentDialog = New frmAddParentCulture
                    Res = ParentDialog.ShowAddParentCulture(ci.DisplayName, NewCi.DisplayName)
                Finally
                    ParentDialog.Dispose()
                    ParentDialog = Nothing
                End Try
                If Res = DialogResult.OK Then
                    Dim MlCi As MyCultureInfo
                    MlCi = New MyCultureInfo(NewCi)
                    CurrentProject.Languages.AddToPdb(MlCi, CurrentProject.Pdb)
                    Found = True
                ElseIf Res = DialogResult.No Then
                    ci = NewCi
                    Found = True
                End If
            End If
        End If
        ' After a language is added, the reinit state is stored, and the language columns and
        ' tables are rebuilt so the grids show the new language.
        If Found Then
            CurrentProject.Languages.AddToPdb(New MyCultureInfo(ci), _
                CurrentProject.Pdb)

            StoreReinitInfo()
            InitLanguageColumns()
            ReinitTables()
        End If
    End Sub

    ''' <summary>
    ''' This handler reacts only to changes of a member named Language. Changes with no member are
    ''' ignored. A Nothing value becomes the invariant culture inside ShowDesignerLanguage.
    ''' </summary>
    Private Sub OnComponentChanged(ByVal sender As Object, _
                                   ByVal ce As ComponentChangedEventArgs)
        Try
            If Not ce.Member Is Nothing AndAlso ce.Member.Name = "Language" Then
                Dim ci As CultureInfo = CType(ce.NewValue, CultureInfo)
                ShowDesignerLanguage(ci)
            End If
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' This runs only when the open project has unsaved translation changes. Answering Yes cancels
    ''' the build if the cancel command is available, shows the tool window and exports resources.
    ''' Answering No lets the build go ahead without those changes in the resources.
    ''' </summary>
    Private Sub BuildEv_OnBuildBegin(ByVal Scope As EnvDTE.vsBuildScope, ByVal Action As EnvDTE.vsBuildAction) Handles BuildEv.OnBuildBegin
        Dim BuildDial As System.Windows.Forms.DialogResult
        Try
            If Not CurrentProject Is Nothing Then
                If CurrentProject.Dirty Then
                    BuildDial = clsMessage.ShowMessage(MLString.ml_string(226, "You have made changes to the Multi-Language translations.") & vbCrLf & _
                        MLString.ml_string(227, "Do you want to save these to resources before building?") & vbCrLf & MLString.ml_string(367, "(This will cancel the build.)"), _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If BuildDial = DialogResult.Yes Then
                        If oDte.Commands.Item("Build.Cancel", -1).IsAvailable Then
                            oDte.ExecuteCommand("Build.Cancel", "")
                        End If
                        AddInToolWindow.Visible = True
                        ContextMenuExportResources()
                    End If
                End If
            End If
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' The UI culture is set from the settings first, so any dialog opened below uses the chosen
    ''' language. Each dialog is disposed in Finally, and any error goes to the error dialog.
    ''' </summary>
    Private Sub tbMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMain.ButtonClick
        Dim SetupDialog As frmSetup
        Dim ScanDialog As frmProjectProperties
        Dim MbRes As DialogResult
        Dim ExcelDialog As frmExcel
        Dim bUpdateNeeded As Boolean
        Dim bLocked() As Boolean
        Dim SearchDialog As frmSearch


        Try
            If Not AddInSettings.UiCulture Is Nothing Then System.Threading.Thread.CurrentThread.CurrentUICulture = AddInSettings.UiCulture
            If e.Button Is tbSetup Then
                'setup
                Try
                    SetupDialog = New frmSetup
                    SetupDialog.ShowSetup()
                    ' Setup options are applied again after the dialog closes, even if it was
                    ' cancelled.
                    InitAccordingToSetupOptions()
                Finally
                    SetupDialog.Dispose()
                    SetupDialog = Nothing
                End Try
            ElseIf e.Button Is tbProjectProperties Then
                'project properties
                Try
                    ScanDialog = New frmProjectProperties
                    MbRes = ScanDialog.ShowProperties()

                    If MbRes = DialogResult.OK Then
                        ' After OK, the parser's hide-comment string is refreshed from the
                        ' project's setting.
                        Parser2.MlHideString = CurrentProject.MlHideCommentString
                    End If
                Finally
                    ScanDialog.Dispose()
                    ScanDialog = Nothing
                End Try
            ElseIf e.Button Is tbRefresh Then
                'rescan
                RescanClick()
            ElseIf e.Button Is tbAddLanguage Then
                'add language
                AddNewLanguage()
            ElseIf e.Button Is tbResources Then
                'resources
                ResourceClick()
            ElseIf e.Button Is tbPlusMinus Then
                'plus minus
                PlusMinusClick()
            ElseIf e.Button Is tbAddDialog Then
                'select dialog
                AddSelectLanguageDialog()
            ElseIf e.Button Is tbExcel Then
                'export/import excel
                bUpdateNeeded = False
                Try
                    ' The flags mark string ids still in use by the grids. bUpdateNeeded is read
                    ' after the dialog returns, and the full rebuild runs only if it is True then.
                    bLocked = ArrayOfUsedStringIDs()
                    ExcelDialog = New frmExcel
                    MbRes = ExcelDialog.ShowExcelDialog(IsLicensed, oOutputPane, bLocked, bUpdateNeeded)
                    If MbRes = System.Windows.Forms.DialogResult.OK Then
                        If bUpdateNeeded Then
                            StoreReinitInfo()
                            InitLanguageColumns()
                            ReinitTables()
                        End If
                        ' After any OK, compare-to-ResX mode is cleared and the language columns
                        ' are reloaded.
                        ClearCompareToResXMode()
                        DoubleReloadLanguageColumns()
                    End If
                Finally
                    ExcelDialog.Dispose()
                End Try
            ElseIf e.Button Is tbHideHidden Then
                ' Hidden lines and hidden properties are both hidden, and the project's
                ' ShowHiddenProperties flag is turned off.
                HideHiddenLines()
                CurrentProject.ShowHiddenProperties = False
                HideHiddenProperties()
            ElseIf e.Button Is tbSearch Then
                'search
                SearchInfo.Forwards = True

                ' Forwards is forced before the dialog opens. Next and Prev are enabled from the
                ' dialog's validity result, and the first search then runs at once.
                Try
                    SearchDialog = New frmSearch
                    SearchDialog.ShowDialog()

                    tbSearchNext.Enabled = SearchInfo.Valid
                    tbSearchPrev.Enabled = SearchInfo.Valid

                    SearchNextOrPrev()
                Finally
                    SearchDialog.Dispose()
                End Try
            ElseIf e.Button Is tbSearchNext Then
                'search next
                SearchNext()
            ElseIf e.Button Is tbSearchPrev Then
                'search prev
                SearchPrev()
            ElseIf e.Button Is tbGotoLine Then
                'goto line
                GotoLine()
            ElseIf e.Button Is tbCopy Then
                'copy
                CopyButton()
            ElseIf e.Button Is tbToolsMenu Then
                ToolsMenuClick()
            ElseIf e.Button Is tbHelpMenu Then
                HelpMenuClick()
            ElseIf e.Button Is tbAllNeutral Then
                ReturnAllDesignersToNeutralLanguageAsync()
            End If
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns one flag per string id from 0 to MAX(StringID) in GeneralTexts, set True for ids
    ''' used by a grid row. For example, MAX 7 gives 8 flags, and a property row with StringID 3
    ''' sets flag 3. An empty table gives NULL, MaxStringID stays 0, and the result is one False
    ''' flag.
    ''' </summary>
    Private Function ArrayOfUsedStringIDs() As Boolean()
        Dim cn As ADODB.Connection = CurrentProject.Pdb
        Dim SQL As String = "SELECT MAX(StringID) FROM GeneralTexts"
        Dim i As Integer
        Dim NodeType As enumNodeType
        Dim rsMaxStringID As ADODB.Recordset
        Dim MaxStringID As Integer
        Dim j As Integer
        Dim bLocked() As Boolean
        Dim CNI As ControlsNodeInfo
        Dim SNI As SourceNodeInfo
        Dim VarResult As Object = System.Reflection.Missing.Value

        ' VarResult is passed as Missing for the records-affected output.
        rsMaxStringID = cn.Execute(SQL, VarResult)
        If Not IsDBNull(rsMaxStringID.Fields(0).Value) Then
            MaxStringID = CType(rsMaxStringID.Fields(0).Value, Integer)
        End If
        rsMaxStringID.Close()
        ReDim bLocked(MaxStringID)
        For j = LBound(bLocked) To UBound(bLocked)
            bLocked(j) = False
        Next j

        ' Only simple-property and string-array-element rows are counted, and grid row i is
        ' matched to its info entry by the same index. A StringID of -1 is skipped.
        For i = 0 To stControls.ListCount - 1
            Select Case stControls.get_ItemData(i)
                Case enumNodeType.ntSimpleProperty, enumNodeType.ntStringArrayElement
                    CNI = ControlsInfoArray.GetForIndex(i)
                    If CNI.StringID <> -1 Then
                        bLocked(CNI.StringID) = True
                    End If
            End Select
        Next i

        ' In the source grid, only rows of type ntSourceCodeStringEnabled mark their string id.
        For i = 0 To stSource.ListCount - 1
            NodeType = stSource.get_ItemData(i)
            Select Case NodeType
                Case enumNodeType.ntSourceCodeStringEnabled
                    SNI = SourceInfoArray.GetForIndex(i)
                    If SNI.StringID <> -1 Then
                        bLocked(SNI.StringID) = True
                    End If
            End Select
        Next i

        Return bLocked
    End Function

    ''' <summary>
    ''' An empty selection, or reselecting the current project, does nothing. Otherwise the UI
    ''' culture is set, any open project is closed, and then the selected one is initialised.
    ''' </summary>
    Private Sub cboProjects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProjects.SelectedIndexChanged
        Try
            If Not cboProjects.SelectedItem Is Nothing Then
                If Not cboProjects.SelectedItem.Equals(CurrentProject) Then
                    If Not AddInSettings.UiCulture Is Nothing Then System.Threading.Thread.CurrentThread.CurrentUICulture = AddInSettings.UiCulture

                    If Not CurrentProject Is Nothing Then
                        ProjectClose()
                    End If
                    ProjectInit(cboProjects.SelectedItem)
                End If
            End If
        Catch Ex As Exception
            Dim ErrDial As New frmError
            ErrDial.ShowError(Ex, "Unhandled error")
        End Try
    End Sub

End Class

' Sets up the multilanguage tool window for a newly selected project and fills its two tree views
' with scan results. ProjectInit finds or creates the project database and checks that it is
' writable and up to date. It then makes sure the MlString support module is in the project, sets
' the parser language and starts DoubleScanAsync. The async scan methods put the UI in a busy
' state, queue actions in ActionList and start them with DoNextAction. ScanSourceCode rebuilds the
' SourceScanResults table, while FromDbSourceCode and FromDbSourceCodeSingleComponent rebuild the
' source tree from the rows stored by an earlier scan. ProjectClose undoes the setup.
Imports EnvDTE

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' dlgRes carries the outcome through every stage: any Cancel stops the later stages and leaves
    ''' no project selected.
    ''' </summary>
    Private Sub ProjectInit(ByVal NewProject As clsProject)
        Dim dlgRes As DialogResult = DialogResult.OK
        Dim PdbPath As String
        Dim FullTemplatePath As String
        Dim TemplateName As String
        Dim Pit As ProjectItem
        Dim f As frmProjectProperties
        Dim FullIncludeFilePath As String

        ' CurrentProject is assigned first because every later step and the shared helpers read
        ' it. It is reset to Nothing again if initialisation is cancelled.
        CurrentProject = NewProject

        ' When an already known database opens, creating, copying and registering one is skipped
        ' and only the later checks run.
        If CurrentProject.OpenExistingDatabase() = False Then
            ' Make path to database file
            PdbPath = CurrentProject.Project.FullName
            ' The database sits next to the project file with "_ml.mdb" added to the base name, so
            ' "Work\App.vbproj" gives "Work\App_ml.mdb".
            PdbPath = System.IO.Path.GetDirectoryName(PdbPath) & "\" _
                & System.IO.Path.GetFileNameWithoutExtension(PdbPath) & "_ml.mdb"

            ' An existing file is reused rather than overwritten. Choosing Cancel in the message
            ' stops initialisation.
            If System.IO.File.Exists(PdbPath) Then
                ' Project database already exists.

                ' If database exists, use it !!!

                dlgRes = clsMessage.ShowMessage( _
                    MLString.ml_string(228, "Project Database File") & vbCrLf _
                    & PdbPath & vbCrLf _
                    & MLString.ml_string(229, "already exists.") & vbCrLf _
                    & MLString.ml_string(230, "This file will be used."), MessageBoxButtons.OKCancel, MessageBoxIcon.Information)

            Else
                ' With no file to reuse, a copy of the configured template becomes the new
                ' database. A missing template cancels initialisation.
                If Not System.IO.File.Exists(AddInSettings.PdbTemplate) Then
                    clsMessage.ShowMessage( _
                        MLString.ml_string(215, "Project Database Template") & vbCrLf _
                        & AddInSettings.PdbTemplate & vbCrLf _
                        & MLString.ml_string(231, "does not exist.") & vbCrLf _
                        & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    dlgRes = DialogResult.Cancel
                Else
                    System.IO.File.Copy(AddInSettings.PdbTemplate, PdbPath)
                    dlgRes = DialogResult.OK
                End If
            End If

            If dlgRes = DialogResult.OK Then
                ' The database file is added to the project as an item and then reopened, now that
                ' it exists.
                CurrentProject.Project.ProjectItems.AddFromFile(PdbPath)
                CurrentProject.OpenExistingDatabase()

                ' The properties dialog is shown only on the path that creates or adopts a
                ' database, so an already open database never triggers it.
                If AddInSettings.PropertiesDglForNewProjects Then
                    Try
                        f = New frmProjectProperties
                        f.ShowProperties()
                    Finally
                        f.Dispose()
                        f = Nothing
                    End Try
                End If
            End If
        End If

        If dlgRes = DialogResult.OK Then
            ' A read-only database is rejected here, before CheckDatabaseVersion and the scans can
            ' write to it.
            If CurrentProject.PdbReadOnly Then
                clsMessage.ShowMessage( _
                    MLString.ml_string(377, "Project database is read only.") & vbCrLf _
                    & MLString.ml_string(378, "Please remove the write protection and then select the project again."), _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                dlgRes = DialogResult.Cancel
            End If
        End If

        If dlgRes = DialogResult.OK Then
            ' Runs only after the database is known to be open and writable.
            CurrentProject.CheckDatabaseVersion()
            CurrentProject.CreateToolboxBitmapCache()
        End If

        ' Check template file for MlString class
        Parser2.MlHideString = CurrentProject.MlHideCommentString

        If dlgRes = DialogResult.OK Then
            ' The project kind string picks the MlString module file name, its configured template
            ' path and the parser language. Any kind not listed gets empty names and the Visual
            ' Basic parser.
            Select Case CurrentProject.Project.Kind
                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}"
                    ' Visual Basic Project
                    TemplateName = "MlString.vb"
                    FullTemplatePath = AddInSettings.VBMlStringTemplate
                    Parser2.ParserLanguage = enumProgrammingLanguage.clVisualBasic
                Case "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                    'Smart Devices
                    TemplateName = "MlString.vb"
                    FullTemplatePath = AddInSettings.SD_VBMlStringTemplate
                    Parser2.ParserLanguage = enumProgrammingLanguage.clVisualBasic
                Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}"
                    ' C# Project
                    TemplateName = "MlString.cs"
                    FullTemplatePath = AddInSettings.CSMlStringTemplate
                    Parser2.ParserLanguage = enumProgrammingLanguage.clCSharp
                Case "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                    'Smart Devices C#
                    TemplateName = "MlString.cs"
                    FullTemplatePath = AddInSettings.SD_CSMlStringTemplate
                    Parser2.ParserLanguage = enumProgrammingLanguage.clCSharp
                Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
                    ' MC++ Project or VC++ Project
                    TemplateName = "MlString.cpp"
                    FullTemplatePath = AddInSettings.CPPMlStringTemplate_cpp
                    Parser2.ParserLanguage = enumProgrammingLanguage.clCpp
                Case Else
                    ' With an empty TemplateName the include path becomes the bare project
                    ' directory, which File.Exists does not report as a file. If no project item
                    ' is found, the empty FullTemplatePath then shows the "no template" message
                    ' and cancels.
                    TemplateName = ""
                    FullTemplatePath = ""
                    Parser2.ParserLanguage = enumProgrammingLanguage.clVisualBasic
            End Select

            ' Check if module is already in the project
            Try
                ' Any exception from the lookup counts as "not in the project".
                Pit = modVSNetUtil.GetPit(TemplateName)
            Catch
                Pit = Nothing
            End Try
            If Pit Is Nothing Then
                ' Module is not yet part of project, check if file is in the project dircectory
                FullIncludeFilePath = System.IO.Path.GetDirectoryName(CurrentProject.Project.FullName) & "\" & TemplateName
                ' A file with the module name that is not a project item makes the user choose.
                ' Yes adds the file as it is. No deletes it so a fresh copy is made from the
                ' template. Cancel leaves dlgRes at Cancel and stops initialisation.
                If System.IO.File.Exists(FullIncludeFilePath) Then
                    dlgRes = clsMessage.ShowMessage( _
                        TemplateName & MLString.ml_string(233, " already exists in your project directory.") & vbCrLf _
                            & MLString.ml_string(234, "Do you want to use this file?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    If dlgRes = DialogResult.Yes Then
                        Pit = CurrentProject.Project.ProjectItems.AddFromFile(FullIncludeFilePath)
                        dlgRes = DialogResult.OK
                    ElseIf dlgRes = DialogResult.No Then
                        System.IO.File.Delete(FullIncludeFilePath)
                        dlgRes = DialogResult.OK
                    End If
                End If
            End If

            ' The template is used only when the module is still missing and the user has not
            ' cancelled. A missing or undefined template path cancels the whole initialisation.
            If dlgRes = DialogResult.OK AndAlso Pit Is Nothing Then
                If FullTemplatePath.Length = 0 Then
                    clsMessage.ShowMessage( _
                        MLString.ml_string(235, "No template file defined for this type of project.") & vbCrLf _
                        & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    dlgRes = DialogResult.Cancel

                ElseIf Not System.IO.File.Exists(FullTemplatePath) Then
                    clsMessage.ShowMessage( _
                        MLString.ml_string(236, "The template file for the MlString module") & vbCrLf _
                        & FullTemplatePath & vbCrLf _
                        & MLString.ml_string(231, "does not exist.") & vbCrLf _
                        & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    dlgRes = DialogResult.Cancel
                Else
                    CurrentProject.Project.ProjectItems.AddFromTemplate(FullTemplatePath, TemplateName)
                End If
            End If

            ' For this project kind the header file goes through the same lookup, prompt and
            ' template steps as the .cpp module.
            If CurrentProject.Project.Kind = "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" Then
                ' Same for header file
                TemplateName = "MlString.h"
                FullTemplatePath = AddInSettings.CPPMlStringTemplate_h

                ' Check if module is already in the project
                Try
                    Pit = modVSNetUtil.GetPit(TemplateName)
                Catch
                    Pit = Nothing
                End Try

                If Pit Is Nothing Then
                    ' Module is not yet part of project, check if file is in the project dircectory
                    FullIncludeFilePath = System.IO.Path.GetDirectoryName(CurrentProject.Project.FullName) & "\" & TemplateName
                    If System.IO.File.Exists(FullIncludeFilePath) Then
                        dlgRes = clsMessage.ShowMessage( _
                            TemplateName & MLString.ml_string(233, " already exists in your project directory.") & vbCrLf _
                                & MLString.ml_string(234, "Do you want to use this file?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        If dlgRes = DialogResult.Yes Then
                            Pit = CurrentProject.Project.ProjectItems.AddFromFile(FullIncludeFilePath)
                            dlgRes = DialogResult.OK
                        ElseIf dlgRes = DialogResult.No Then
                            System.IO.File.Delete(FullIncludeFilePath)
                            dlgRes = DialogResult.OK
                        End If
                    End If
                End If

                If dlgRes = DialogResult.OK AndAlso Pit Is Nothing Then
                    If FullTemplatePath.Length = 0 Then
                        clsMessage.ShowMessage( _
                            MLString.ml_string(235, "No template file defined for this type of project.") & vbCrLf _
                            & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                        dlgRes = DialogResult.Cancel

                    ElseIf Not System.IO.File.Exists(FullTemplatePath) Then
                        clsMessage.ShowMessage( _
                            MLString.ml_string(236, "The template file for the MlString module") & vbCrLf _
                            & FullTemplatePath & vbCrLf _
                            & MLString.ml_string(231, "does not exist.") & vbCrLf _
                            & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                        dlgRes = DialogResult.Cancel
                    Else
                        CurrentProject.Project.ProjectItems.AddFromTemplate(FullTemplatePath, TemplateName)
                    End If
                End If

                ' Include MlString.h in stdafx.h
                CurrentProject.IncludeMlHeaderFile(TemplateName)
            End If
        End If

        If dlgRes = DialogResult.OK Then
            ' Attributes are initialised before they are read below. MlHideString is set again
            ' after this call, so the parser gets the value as it stands after initialisation.
            CurrentProject.InitAttributes()
            InitLanguageColumns()
            ' Both flags default to True, so a project without these attributes is fully
            ' rescanned. DoubleScanAsync also forces a rescan when the stored results are empty.
            Dim bRescanSource As Boolean = True
            Dim bRescanControls As Boolean = True
            CurrentProject.GetBoolAttribute("AlwaysRescanSource", bRescanSource)
            CurrentProject.GetBoolAttribute("AlwaysRescanControls", bRescanControls)
            Parser2.MlHideString = CurrentProject.MlHideCommentString
            DoubleScanAsync(bRescanSource, bRescanControls)

            ' Activate all toolbar buttons:
            tbRefresh.Enabled = True
            tbAddLanguage.Enabled = True
            tbResources.Enabled = True
            tbAddDialog.Enabled = True
            tbExcel.Enabled = True
            tbProjectProperties.Enabled = True
            tbHideHidden.Enabled = True
            tbSearch.Enabled = True
            ' Search next and previous stay disabled until a search has been run.
            tbSearchNext.Enabled = False
            tbSearchPrev.Enabled = False
            tbPlusMinus.Enabled = True
            tbCopy.Enabled = True
            tbAllNeutral.Enabled = True
        Else
            ' On any cancel the project combo is cleared and no project stays current, so the tool
            ' window shows nothing selected.
            cboProjects.SelectedItem = Nothing
            CurrentProject = Nothing
        End If

        ' Simulate a window activated event:
        WindowEv_WindowActivated(oDte.ActiveWindow, Nothing)

    End Sub

    ''' <summary>
    ''' The controls tree expansion state is stored while CurrentProject and its database are still
    ''' available. Only after that is the database closed and the reference dropped.
    ''' </summary>
    Private Sub ProjectClose()
        If CurrentProject IsNot Nothing Then
            StoreControlsExpandStatus()
            CurrentProject.CloseDatabase()
            CurrentProject = Nothing
        End If

        ' Clear TreeViews
        stControls.Clear()
        stSource.Clear()

        tbRefresh.Enabled = False
        tbAddLanguage.Enabled = False
        tbResources.Enabled = False
        tbAddDialog.Enabled = False
        tbExcel.Enabled = False
        tbProjectProperties.Enabled = False
        tbHideHidden.Enabled = False
        tbGotoLine.Enabled = False
        tbSearch.Enabled = False
        tbSearchNext.Enabled = False
        tbSearchPrev.Enabled = False
        tbPlusMinus.Enabled = False
        tbCopy.Enabled = False
        tbAllNeutral.Enabled = False
        cboLangauges.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs the InitializeComponent based controls scan synchronously with the UI disabled and the
    ''' progress bar shown, and restores both afterwards.
    ''' </summary>
    Private Sub ScanInitializeComponentsWrapper()
        CompareToResXMode = False

        EnableUserInterface(False)
        ShowProgressBar()
        ScanInitializeComponents()
        HideProgressBar()
        EnableUserInterface(True)

    End Sub

    ''' <summary>
    ''' Builds the action queue for a designer-based controls scan and starts it. The UI is disabled
    ''' and the progress bar shown here but not restored in this method.
    ''' </summary>
    Private Sub ControlsScanAsync()
        Dim pit As ProjectItem

        CompareToResXMode = False
        EnableUserInterface(False)
        ShowProgressBar()

        ' A new list replaces any earlier queue. The count table is loaded before the prescan and
        ' saved after the postscan, bracketing the per-item actions.
        ActionList = New clsActionList
        ActionList.AddNewAction(enumActionType.atLoadControlsCountTable)
        ActionList.AddNewAction(enumActionType.atPreScanControls)

        ' Add actions for all PITs
        For Each pit In New clsProjectItemArray(CurrentProject.Project)
            ActionList.AddNewPitAction(enumActionType.atOpenDesignerForPit, pit)
            ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, Nothing)
            ActionList.AddNewAction(enumActionType.atScanControlsSingleComponent)
            ActionList.AddNewAction(enumActionType.atCloseConditional)
        Next

        ActionList.AddNewAction(enumActionType.atPostScanControls)
        ActionList.AddNewAction(enumActionType.atSaveControlsCountTable)

        ' Starts the first queued action. The rest are taken from ActionList by the action
        ' processing.
        DoNextAction()

    End Sub

    ''' <summary>
    ''' Queues a single source-code scan action and starts it, after putting the UI into the busy
    ''' state.
    ''' </summary>
    Private Sub SourceScanAsync()
        CompareToResXMode = False
        EnableUserInterface(False)
        ShowProgressBar()
        ActionList = New clsActionList
        ActionList.AddNewAction(enumActionType.atScanSourceCode)
        DoNextAction()
    End Sub

    ''' <summary>
    ''' Decides separately for controls and source whether to rescan or reload stored results. It
    ''' then queues the needed actions and starts them.
    ''' </summary>
    Private Sub DoubleScanAsync(ByVal RescanSource As Boolean, ByVal RescanControls As Boolean)
        Dim pit As ProjectItem
        Dim rsTmp As ADODB.Recordset

        CompareToResXMode = False
        EnableUserInterface(False)
        ShowProgressBar()

        ActionList = New clsActionList

        ' A stored results table with zero rows forces a rescan even when the caller asked for
        ' none. For example, AlwaysRescanControls = False with an empty ControlsScanResults table
        ' still rescans controls.
        If RescanControls = False Then
            rsTmp = CurrentProject.Pdb.Execute("SELECT Count(*) FROM ControlsScanResults")
            If rsTmp(0).Value = 0 Then
                RescanControls = True
            End If
        End If

        If RescanSource = False Then
            rsTmp = CurrentProject.Pdb.Execute("SELECT Count(*) FROM SourceScanResults")
            If rsTmp(0).Value = 0 Then
                RescanSource = True
            End If
        End If

        If RescanControls Then
            ' When the project is set to scan InitializeComponents, the controls scan runs at once
            ' and synchronously, before any queued action. Otherwise the same designer queue as in
            ' ControlsScanAsync is built.
            If CurrentProject.ScanInitializeComponents Then
                ' Execute the InitializeComponents Method
                ScanInitializeComponents()
            Else
                ActionList.AddNewAction(enumActionType.atLoadControlsCountTable)
                ActionList.AddNewAction(enumActionType.atPreScanControls)

                ' Add actions for all PITs
                For Each pit In New clsProjectItemArray(CurrentProject.Project)
                    ActionList.AddNewPitAction(enumActionType.atOpenDesignerForPit, pit)
                    ActionList.AddNewLanguageAction(enumActionType.atSetDesignerLanguage, Nothing)
                    ActionList.AddNewAction(enumActionType.atScanControlsSingleComponent)
                    ActionList.AddNewAction(enumActionType.atCloseConditional)
                Next

                ActionList.AddNewAction(enumActionType.atPostScanControls)
                ActionList.AddNewAction(enumActionType.atSaveControlsCountTable)
            End If
        Else
            ' Retrieve Texts from the database
            FromDbControls(CurrentProject.ShowHiddenProperties)

            If CurrentProject.FlatPropertiesList Then
                MakeFlatPropertiesList()
            End If
        End If

        ' The source step always comes last in the queue, either as a fresh scan or as a reload
        ' from the database.
        If RescanSource Then
            ActionList.AddNewAction(enumActionType.atScanSourceCode)
        Else
            ActionList.AddNewAction(enumActionType.atFromDbSourceCode)
        End If
        DoNextAction()
    End Sub

    ''' <summary>
    ''' Rebuilds the source tree from SourceScanResults without parsing any code. The progress bar
    ''' maximum is the total row count, and FromDbSourceCodeSingleComponent advances it once per
    ''' row.
    ''' </summary>
    Private Sub FromDbSourceCode()
        Dim Pit As ProjectItem
        Dim Index As Integer

        ' Switches to the second tab so the source tree is visible while it fills.
        Tabber.SelectedIndex = 1
        Dim rs As ADODB.Recordset = CurrentProject.Pdb.Execute("SELECT COUNT(*) FROM SourceScanResults")
        InitProgressBar(rs(0).Value, MLString.ml_string(399, "Loading results of previous source code scan"))

        ' Load GeneralTexts table
        rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts")

        ' A fresh node info array replaces any data kept for the old tree rows, since the tree is
        ' cleared next.
        SourceInfoArray = New SourceNodeInfos(stSource, 1)

        With stSource
            .Clear()
            ' Lets the cleared tree repaint before the long bulk insert starts.
            Application.DoEvents()

            .BulkUpdate = True
            ' Index starts at -1 so the first component is inserted at row 0. Each call moves
            ' Index to its last inserted row.
            Index = -1
            For Each Pit In New clsProjectItemArray(CurrentProject.Project)
                ' Only items with a code model that has at least one code element are included.
                ' This is the same filter ScanSourceCode uses, so restored components line up with
                ' scanned ones.
                If Pit.FileCodeModel IsNot Nothing AndAlso Pit.FileCodeModel.CodeElements.Count > 0 Then

                    FromDbSourceCodeSingleComponent(Index, Pit)
                End If
            Next

            ' Hide all comments and empty lines
            HideHiddenLines()

            ' The horizontal extent is recalculated while bulk update is still on, then drawing is
            ' resumed and refreshed once.
            .RecalcHorizontalExtent()
            .BulkUpdate = False
            .Refresh()
        End With

        rsTexts = Nothing

    End Sub

    ''' <summary>
    ''' Parses all qualifying project items again and replaces the stored results. The progress
    ''' maximum is the total number of source lines.
    ''' </summary>
    Private Sub ScanSourceCode()
        Dim Pit As ProjectItem
        Dim Catalog As ADOX.Catalog
        Dim Index As Integer

        Tabber.SelectedIndex = 1
        InitProgressBar(GetSourceLinesCount(), MLString.ml_string(238, "Scanning Source Code"))

        ' Load GeneralTexts and GeneralIDs tables
        rsTexts = CurrentProject.Pdb.Execute("SELECT * FROM GeneralTexts")
        ' rsTexts and rsIDs are shared with ScanSourceCodeSingleComponent during the scan and
        ' released at the end.
        rsIDs = CurrentProject.Pdb.Execute("SELECT * FROM GeneralIds")

        ' Clear sourcecode scan results table
        CurrentProject.Pdb.Execute("DELETE FROM SourceScanResults")
        ' Set reseed value of sourcescanID to 1
        Catalog = New ADOX.Catalog
        ' After all rows are deleted, the identity seed of SourceScanID is reset through ADOX so
        ' new results are numbered from 1 again rather than continuing from the old maximum.
        Catalog.ActiveConnection = CurrentProject.Pdb
        Catalog.Tables("SourceScanResults").Columns("SourceScanID").Properties("Seed").Value = 1
        Catalog = Nothing

        SourceInfoArray = New SourceNodeInfos(stSource, 1)

        With stSource
            .Clear()
            Application.DoEvents()

            .BulkUpdate = True
            ' As in FromDbSourceCode, Index starts at -1 and is advanced by the per-component
            ' call.
            Index = -1
            For Each Pit In New clsProjectItemArray(CurrentProject.Project)
                If Pit.FileCodeModel IsNot Nothing AndAlso Pit.FileCodeModel.CodeElements.Count > 0 Then
                    ScanSourceCodeSingleComponent(Index, Pit)
                End If
            Next

            ' Hide all comments and empty lines
            HideHiddenLines()

            ' The scan path sorts the tree after all components are inserted and hidden lines are
            ' applied.
            .SortDependents(-1, 0)

            .RecalcHorizontalExtent()
            .BulkUpdate = False
            .Refresh()
        End With

        rsTexts = Nothing
        rsIDs = Nothing

    End Sub


    ''' <summary>
    ''' Adds one component node and one child row per stored result for that module. Index is ByRef
    ''' and ends on the last row inserted, so the next component follows directly after it.
    ''' </summary>
    Private Sub FromDbSourceCodeSingleComponent(ByRef Index As Integer, ByVal Pit As EnvDTE.ProjectItem)
        Dim ComponentName As String
        Dim ReplacedComponentName As String
        Dim rs As ADODB.Recordset
        Dim SourceInfo As SourceNodeInfo

        ' InStr holds the line number of the current result row, not the result of a string
        ' search.
        Dim InStr As Integer
        Dim InIndexOnLine As Integer
        Dim InIsHidden As Boolean
        Dim InIsVerbatim As Boolean
        Dim InContainsEscape As Boolean
        Dim InStringID As Integer
        Dim InOriginalText As String

        Dim Ci As MyCultureInfo
        ' Column 1 shows the string ID and column 2 the original text. Pictures for verbatim or
        ' escaped strings also go in column 1, and column 0 holds the checked or unchecked
        ' picture.
        Const SourceColumn As Integer = 2, IDColumn As Integer = 1
        Dim NodeType As enumNodeType


        With stSource
            ComponentName = Pit.Name
            StatusOut("Restore scan results from database for " & ComponentName & vbCrLf)

            ' Insert component as topmost node
            Index = .InsertItem(Index + 1, ComponentName)
            ' The component node is marked as the scan marks it. Text rows carry their enumNodeType.
            .ItemData(Index) = enumNodeType.ntRootComponent
            ' Every tree row, including the component row, gets a SourceNodeInfo keyed by its row
            ' index.
            SourceInfo = SourceInfoArray.AddNewForIndex(Index)
            With SourceInfo
                .ComponentName = ComponentName
            End With

            ' Apostrophes are doubled so the name fits inside the quoted SQL literal, so a module
            ' named a'b.vb is queried as 'a''b.vb'.
            ReplacedComponentName = Replace(ComponentName, "'", "''")

            ' Ordering by line and column keeps the child rows in source order within the
            ' component.
            rs = CurrentProject.Pdb.Execute("SELECT * " & _
                " FROM SourceScanResults" & _
                " WHERE ModuleName = '" & ReplacedComponentName & "'" & _
                " ORDER BY LineNumber, ColumnNumber")

            While rs.EOF = False
                ' Process all lines containting UI texts
                InStr = rs("LineNumber").Value
                InOriginalText = rs("OriginalText").Value
                ' The row label shows ColumnNumber, while SourceInfo stores the separate
                ' IndexOnLine field.
                InIndexOnLine = rs("ColumnNumber").Value

                If AddInSettings.ShowDetailedProgress Then
                    spProgress.Text = ComponentName & " Line " & InStr
                End If

                ' A NULL StringID marks a string excluded from translation. It is stored as -1 and
                ' the row becomes a disabled node.
                If IsDBNull(rs("StringID").Value) Then
                    InStringID = -1
                    NodeType = enumNodeType.ntSourceCodeStringDisabled
                Else
                    InStringID = rs("StringID").Value
                    NodeType = enumNodeType.ntSourceCodeStringEnabled
                End If

                ' NULL in the flag columns is read as False.
                If IsDBNull(rs("IsHidden").Value) Then
                    InIsHidden = False
                Else
                    InIsHidden = rs("IsHidden").Value
                End If

                If IsDBNull(rs("IsVerbatim").Value) Then
                    InIsVerbatim = False
                Else
                    InIsVerbatim = rs("IsVerbatim").Value
                End If

                If IsDBNull(rs("ContainsEscape").Value) Then
                    InContainsEscape = False
                Else
                    InContainsEscape = rs("ContainsEscape").Value
                End If

                Index = .InsertItem(Index + 1, _
                    MLString.ml_string(240, "Line ") & InStr & _
                    MLString.ml_string(241, ", Column ") & InIndexOnLine)

                ' Result rows sit at level 1 under the component node inserted above.
                .ItemLevel(Index) = 1
                InitFontsInSourceTree(Index)
                .CellText(Index, SourceColumn) = InOriginalText

                SourceInfo = SourceInfoArray.AddNewForIndex(Index)
                With SourceInfo
                    .ComponentName = ComponentName
                    .LineNumber = InStr
                    .IndexOnLine = rs("IndexOnLine").Value
                    .IsHidden = InIsHidden
                    .StartOfStatement = rs("StartOfStatement").Value
                    .EndOfStatement = rs("EndOfStatement").Value
                    .StringID = InStringID
                    .SourceScanID = rs("SourceScanID").Value
                    .IsVerbatim = InIsVerbatim
                    .ContainsEscape = InContainsEscape
                End With

                ' The verbatim icon wins over the escape icon when both flags are set.
                If InIsVerbatim = True Then
                    .CellPicture(Index, SourceColumn - 1) = mPicVerbatim
                ElseIf InContainsEscape = True Then
                    .CellPicture(Index, SourceColumn - 1) = mPicEscape
                End If

                ' The ID cell and the language columns are filled only for enabled strings, so a
                ' disabled row keeps those cells empty.
                If InStringID <> -1 Then
                    .CellText(Index, IDColumn) = InStringID
                    UpdateLanguageColumnsForSource(InStringID, Index)
                End If

                .ItemData(Index) = NodeType

                ' Disabled rows get an unchecked picture and a light gray background in each
                ' language column. Enabled rows get a checked picture and white.
                If NodeType = enumNodeType.ntSourceCodeStringDisabled Then
                    .CellPicture(Index, 0) = mPicUnchecked
                    For Each Ci In CurrentProject.Languages
                        .CellBackColor(Index, Ci.SourceColumn) = OLECvt.ToOleColor(Color.LightGray)
                    Next

                Else
                    .CellPicture(Index, 0) = mPicChecked
                    For Each Ci In CurrentProject.Languages
                        .CellBackColor(Index, Ci.SourceColumn) = OLECvt.ToOleColor(Color.White)
                    Next

                End If

                ' One increment per result row matches the row count used as the progress maximum
                ' in FromDbSourceCode.
                IncrementProgressBar()

                rs.MoveNext()
            End While

        End With

    End Sub


End Class

Imports System.IO
Imports System.Linq
Imports Microsoft.Win32
Imports VsHost

''' <summary>
''' The add-in as Visual Studio runs it: the stand-in host (stubs/VsHost) opens a copy of a test
''' project, loads MultiLang.Connect, and a timer answers the add-in's dialogs as a user would.
''' </summary>
Public Class HostTests
    Implements IDisposable

    Const SettingsKey As String = "Software\Solritec\MultiLang.Net"
    Private ReadOnly Seen As New Generic.List(Of String)
    Private ReadOnly Answerer As New Timer With {.Interval = 100}
    Private ReadOnly Saved As New Generic.Dictionary(Of String, Object)
    Private D As Dte
    Private Main As MainForm
    Private Tool As ctlToolWindow
    Private Dir As String
    Private ReadOnly Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
    Private ReadOnly Replies As New Generic.Dictionary(Of Type, Action(Of Form))
    Private ReadOnly Answered As New Generic.HashSet(Of Form)
    Private Popup As ImageMenuItem()
    Private Popups As Integer
    Private Failure As Exception

    Private Sub Start(ByVal name As String)
        ' The user's settings as Setup saves them: the template files shipped beside the add-in, the
        ' language and project dialogs shown.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingsKey)
        For Each n As String In key.GetValueNames() : Saved(n) = key.GetValue(n) : Next
        Dim tpl As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Templates")
        key.SetValue("PdbTemplate", Path.Combine(tpl, "MultiLang.mdb"))
        key.SetValue("VB_MlStringTemplate", Path.Combine(tpl, "MlString.vb"))
        key.SetValue("CS_MlStringTemplate", Path.Combine(tpl, "MlString.cs"))
        key.SetValue("UiLanguageMode", 2) : key.SetValue("ShowSelectDialog", 1) : key.SetValue("PropertiesDglForNewProjects", 0)
        Dir = Path.Combine(Path.GetTempPath(), "HostTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "data", name))
            File.Copy(f, Path.Combine(Dir, Path.GetFileName(f)))
        Next
        AddHandler Answerer.Tick, AddressOf Answer
        Answerer.Start()
        Open()
    End Sub

    ''' <summary>The host starts on the project in Dir and loads the add-in.</summary>
    Private Sub Open()
        D = New Dte()
        D.Solution.Open(Directory.GetFiles(Dir, "*proj")(0))
        Main = New MainForm(D)
        Main.Show()
        D.Connect(New Connect())
        Dim w As Win = D.Windows.All.First(Function(x) TypeOf x.Object Is MLUserControlHostCtl)
        Assert.True(w.Visible)
        Tool = CType(CType(w.Object, Control).Controls(0), ctlToolWindow)
        AddHandler Tool.ContextMenuChanged, Sub() AddHandler Tool.ContextMenu.Popup, AddressOf Popped
    End Sub

    ''' <summary>The host closes (saving all) and starts again on the same project.</summary>
    Private Sub Restart()
        D.SaveAll()
        Main.Close()
        Open()
    End Sub

    ''' <summary>How the user answers the add-in's next dialogs of type T.</summary>
    Private Sub Reply(Of T As Form)(ByVal a As Action(Of T))
        Replies(GetType(T)) = Sub(f As Form)
                                  Try
                                      a(CType(f, T))
                                  Catch ex As Exception
                                      Failure = ex : f.Close()
                                  End Try
                              End Sub
    End Sub

    ''' <summary>A popup menu of the tool window: its items are kept for Pick, and it closes at once.</summary>
    Private Sub Popped(ByVal sender As Object, ByVal e As EventArgs)
        Popup = CType(sender, Menu).MenuItems.OfType(Of ImageMenuItem)().ToArray()
        Popups += 1
        CType(sender, Menu).MenuItems.Clear()
    End Sub

    ''' <summary>Clicks the item of the last popup menu that the code dispatches by this key.</summary>
    Private Sub Pick(ByVal key As String)
        Popup.First(Function(i) i.Key = key).PerformClick()
    End Sub

    ''' <summary>Calls a control's protected On... method, as Windows Forms does for the user's input.</summary>
    Private Shared Sub Send(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        Try
            c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Catch ex As Reflection.TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>A click on a toolbar button of the tool window.</summary>
    Private Sub Press(ByVal b As ToolBarButton)
        Send(Tool.tbMain, "OnButtonClick", New ToolBarButtonClickEventArgs(b))
    End Sub

    ''' <summary>The mouse moves over the grid to a cell (found by the tooltip events it raises) and clicks there.</summary>
    Private Sub Click(ByVal t As AxSftTree.AxSftTree, ByVal row As Integer, ByVal col As Integer, Optional ByVal b As MouseButtons = MouseButtons.Left)
        Dim grid As Control = t.Controls(0), hit As Integer() = {-1, -1}, x As Integer = 1, y As Integer = 0
        Dim probe As AxSftTree._DSftTreeEvents_ToolTipCellEventHandler = Sub(s, e) hit = {e.itemIndex, e.colNum}
        AddHandler t.ToolTipCell, probe
        t.MakeCellVisible(row, CShort(col))
        Do Until hit(0) = row OrElse y > grid.Height : y += 2 : Send(grid, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0)) : Loop
        Do Until hit(1) = col OrElse x > grid.Width : x += 4 : Send(grid, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0)) : Loop
        RemoveHandler t.ToolTipCell, probe
        Assert.Equal({row, col}, hit)
        ' Button down and up reach the grid as the system's messages (WM_LBUTTONDOWN/UP or WM_RBUTTONDOWN/UP).
        Dim m As Integer = If(b = MouseButtons.Right, &H204, &H201), at As New IntPtr(y << 16 Or x)
        For Each msg As Message In {Message.Create(grid.Handle, m, New IntPtr(If(b = MouseButtons.Right, 2, 1)), at), Message.Create(grid.Handle, m + 1, IntPtr.Zero, at)}
            grid.GetType().GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {msg})
        Next
    End Sub

    ''' <summary>Types into the grid's open cell editor and presses a key there (Enter, then Escape to leave).</summary>
    Private Sub Type(ByVal t As AxSftTree.AxSftTree, ByVal text As String, Optional ByVal k As Keys = Keys.Enter)
        Dim ed As TextBox = t.Controls(0).Controls.OfType(Of TextBox)().First()
        ed.Text = text
        Send(ed, "OnKeyDown", New KeyEventArgs(k))
        If k = Keys.Enter Then Send(ed, "OnKeyDown", New KeyEventArgs(Keys.Escape))
    End Sub

    ''' <summary>A key on the grid itself (Space marks the selected string, Shift+Space hides it).</summary>
    Private Sub Key(ByVal t As AxSftTree.AxSftTree, ByVal k As Keys)
        Send(t.Controls(0), "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Private Function Row(ByVal text As String) As Integer
        Return Array.IndexOf(SourceTexts(), text)
    End Function

    Private Function German() As Integer
        Return CurrentProject.Languages.GetByLCID(7).SourceColumn
    End Function

    ''' <summary>No error was shown, and every answer given worked.</summary>
    Private Sub NoErrors()
        Assert.DoesNotContain("frmError", Seen)
        Assert.Null(Failure)
    End Sub

    Private Function Db(ByVal sql As String) As Object
        Return CurrentProject.Pdb.Execute(sql).Fields(0).Value
    End Function

    ''' <summary>Answers each modal dialog of the add-in the way a user does. The answer is posted, so
    ''' that a dialog it opens in turn is answered too.</summary>
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse Not f.Modal OrElse Not Answered.Add(f) Then Continue For
            Seen.Add(f.GetType().Name)
            If TypeOf f Is frmMessage Then Seen.Add(CType(f, frmMessage).lbMessage.Text)
            If TypeOf f Is frmError Then Seen.Add(CType(f, frmError).lblDescription.Text)
            Dim a As Action(Of Form) = Nothing
            If Not Replies.TryGetValue(f.GetType(), a) Then a = AddressOf Usual
            f.BeginInvoke(a, f)
        Next
    End Sub

    Private Shared Sub Usual(ByVal f As Form)
        If TypeOf f Is frmMessage Then
            CType(f, frmMessage).Button1.PerformClick()
        ElseIf TypeOf f Is frmLicenseEditor Then
            CType(f, frmLicenseEditor).btCancel.PerformClick()
        ElseIf TypeOf f Is SelectLanguage Then
            CType(f, SelectLanguage).btOK.PerformClick()
        ElseIf TypeOf f Is frmSelectProject Then
            CType(f, frmSelectProject).btOK.PerformClick()
        ElseIf TypeOf f Is frmOriginalLanguage Then
            CType(f, frmOriginalLanguage).LangList.SelectedLcId = 1033
            CType(f, frmOriginalLanguage).btOk.PerformClick()
        ElseIf TypeOf f Is frmError Then
            CType(f, frmError).btContinue.PerformClick()
        Else
            f.Close()
        End If
    End Sub

    ''' <summary>Tools menu, Multi-Language Add-In: the add-in asks for the project (answered OK) and
    ''' opens it; the dialogs are recorded from here on.</summary>
    Private Sub SelectProject()
        Seen.Clear()
        Dim tools As ToolStripMenuItem = Main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().First(Function(m) m.Text = "&Tools")
        tools.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Multi-Language Add-In").PerformClick()
    End Sub

    Private Function SourceTexts() As String()
        Return Enumerable.Range(0, Tool.stSource.ListCount).Select(Function(i) Tool.stSource.get_CellText(i, 2)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Main IsNot Nothing Then
            For Each b As Buf In D.DirtyBufs.ToList() : b.Load() : Next
            Main.Close()
        End If
        Answerer.Stop()
        Threading.Thread.CurrentThread.CurrentUICulture = Culture
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingsKey)
        For Each n As String In key.GetValueNames() : If Not Saved.ContainsKey(n) Then key.DeleteValue(n)
        Next
        For Each kv In Saved : key.SetValue(kv.Key, kv.Value) : Next
        If Dir IsNot Nothing Then Directory.Delete(Dir, True)
    End Sub

    <Fact>
    Public Sub AddIn_LoadsThroughConnect_AndMakesItsToolWindow()
        Start("VbApp")
        Assert.Equal({"frmLicenseEditor", "SelectLanguage"}, Seen.ToArray())
        Assert.Equal(1, Tool.cboProjects.Items.Count)
        Assert.Contains("Multi-Language Add-In", CType(Main.MainMenuStrip.Items(2), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
    End Sub

    <Theory, InlineData("VbApp", "MlString.vb"), InlineData("CsApp", "MlString.cs")>
    Public Sub SelectingProject_CreatesDatabase_AndAddsMlString(ByVal name As String, ByVal mlModule As String)
        Start(name)
        SelectProject()
        Dim items As EnvDTE.ProjectItems = CType(D.P, EnvDTE.DTE).Solution.Projects.Item(1).ProjectItems
        Assert.True(File.Exists(Path.Combine(Dir, name & "_ml.mdb")))
        Assert.Equal(Path.Combine(Dir, name & "_ml.mdb"), items.Item(name & "_ml.mdb").FileNames(0))
        Assert.Equal(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Templates", mlModule)), File.ReadAllText(Path.Combine(Dir, mlModule)))
        Assert.NotNull(items.Item(mlModule).FileCodeModel)
        NoErrors()
    End Sub

    <Theory, InlineData("VbApp"), InlineData("CsApp")>
    Public Sub SourceScan_ListsTheProjectsStringLiterals(ByVal name As String)
        Start(name)
        SelectProject()
        Dim texts As String() = SourceTexts()
        For Each s As String In {"Greetings", "Hello, ", "!"}
            Assert.Contains(s, texts)
        Next
        Assert.DoesNotContain("Your name:", texts)
    End Sub

    <Theory, InlineData("VbApp", "Module1.vb", "ml_string\(\d+,""Greetings""\)"), InlineData("CsApp", "Program.cs", "ml\.ml_string\(\d+, ""Greetings""\)")>
    Public Sub MarkingAString_RewritesItAsAnMlStringCall(ByVal name As String, ByVal codeFile As String, ByVal pattern As String)
        Start(name)
        SelectProject()
        Tool.stSource.ListIndex = Row("Greetings")
        Key(Tool.stSource, Keys.Space)
        CType(D.P, EnvDTE.DTE).ExecuteCommand("File.SaveAll")
        Assert.Matches(pattern, File.ReadAllText(Path.Combine(Dir, codeFile)))
        NoErrors()
    End Sub

    ''' <summary>Opens the project, marks the strings for translation and adds German.</summary>
    Private Sub Prepare(ByVal ParamArray marked As String())
        SelectProject()
        Tool.Tabber.SelectedTab = Tool.tpSource
        For Each m As String In marked
            Tool.stSource.ListIndex = Row(m)
            Key(Tool.stSource, Keys.Space)
        Next
        AddGerman()
    End Sub

    Private Sub AddGerman()
        Reply(Of frmAddLanguage)(Sub(f)
                                     f.LangList.SelectedLcId = 7
                                     f.btOk.PerformClick()
                                 End Sub)
        Press(Tool.tbAddLanguage)
    End Sub

    <Fact>
    Public Sub AddingALanguage_AddsAColumnToBothGrids()
        Start("VbApp")
        SelectProject()
        Dim c As Integer = Tool.stControls.Columns, s As Integer = Tool.stSource.Columns
        AddGerman()
        Assert.Equal({c + 1, s + 1}, {CInt(Tool.stControls.Columns), CInt(Tool.stSource.Columns)})
        Assert.Equal(7, CurrentProject.Languages.GetBySourceColumn(s).CultureInfo.LCID)
        Assert.Equal("German", Db("SELECT LanguageName FROM Languages WHERE LanguageID = 7"))
        ' The rebuilt Controls grid keeps each control's class name.
        Dim button As Integer = Enumerable.Range(0, Tool.stControls.ListCount).First(Function(i) Tool.stControls.get_CellText(i, eColumnsControls.colControl) = "Button1")
        Assert.Equal("Button", Tool.stControls.get_CellText(button, eColumnsControls.colControlType))
        NoErrors()
    End Sub

    <Fact>
    Public Sub AddLanguage_OpensWithThePreselectedCultureInView()
        Start("VbApp")
        SelectProject()
        Dim bounds As Drawing.Rectangle, list As ListView = Nothing
        Reply(Of frmAddLanguage)(Sub(f)
                                     list = CType(f.LangList.Controls(0), ListView)
                                     bounds = list.Items.Cast(Of ListViewItem)().First(Function(i) i.Selected).Bounds
                                     f.btCancel.PerformClick()
                                 End Sub)
        Press(Tool.tbAddLanguage)
        Assert.True(list.ClientRectangle.Contains(bounds.Location), bounds.ToString())
        NoErrors()
    End Sub

    <Fact>
    Public Sub ATranslationTyped_IsStored_AndSurvivesARestart()
        Start("VbApp")
        Prepare("Greetings", "Hello, ")
        Click(Tool.stSource, Row("Greetings"), German())
        Type(Tool.stSource, "Grüße", Keys.Down)
        Type(Tool.stSource, "Hallo, ")
        Assert.Equal(2, Db("SELECT COUNT(*) FROM GeneralTexts WHERE LanguageID = 7"))
        Restart()
        SelectProject()
        Assert.Equal({"Grüße", "Hallo, "}, {Text("Greetings"), Text("Hello, ")})
        NoErrors()
    End Sub

    Private Function Code() As String
        D.SaveAll()
        Return File.ReadAllText(Path.Combine(Dir, "Module1.vb"))
    End Function

    Private Function Text(ByVal s As String) As String
        Return Tool.stSource.get_CellText(Row(s), German())
    End Function

    <Fact>
    Public Sub ExcelImport_FromASheetChosenInTheList()
        Start("VbApp")
        Prepare("Greetings")
        Dim xls As String = Path.Combine(Dir, "Other.xls")
        Dim wb As Object = CreateObject("Excel.Application").Workbooks.Add(-4167), ws As Object = wb.ActiveSheet
        ws.Name = "Weather"
        ws.Cells(1, 2) = "German" : ws.Cells(2, 2) = 7
        ws.Cells(3, 1) = CInt(Tool.stSource.get_CellText(Row("Greetings"), 1)) : ws.Cells(3, 2) = "Grüße"
        wb.SaveAs(xls)
        Reply(Of frmExcel)(Sub(f)
                               f.optImport.Checked = True
                               f.btNext.PerformClick()
                               f.txtFilename.Text = xls
                               f.btNext.PerformClick()
                               f.cboWorksheet.SelectedItem = "Weather"
                               Assert.True(f.btNext.Enabled)
                               f.btNext.PerformClick()
                               f.btNext.PerformClick()
                               f.btStart.PerformClick()
                               f.btFinish.PerformClick()
                           End Sub)
        Press(Tool.tbExcel)
        NoErrors()
        Assert.Equal("Grüße", Text("Greetings"))
    End Sub

    <Fact>
    Public Sub Search_FindsAString()
        Start("VbApp")
        SelectProject()
        Reply(Of frmSearch)(Sub(f)
                                f.cboSearchText.Text = "hello"
                                f.btSearch.PerformClick()
                            End Sub)
        Press(Tool.tbSearch)
        Assert.Equal(Row("Hello, "), Tool.stSource.ListIndex)
        Assert.True(Tool.tbSearchNext.Enabled)
        NoErrors()
    End Sub

    <Fact>
    Public Sub AdvancedCopy_CopiesTheCurrentTextsIntoALanguage()
        Start("VbApp")
        Prepare("Greetings", "Hello, ")
        Reply(Of frmCopy)(Sub(f)
                              f.rbFromCurrent.Checked = True
                              f.rbToSelected.Checked = True
                              f.cbToLanguage.SelectedItem = CurrentProject.Languages.GetByLCID(7)
                              f.rbScopeProject.Checked = True
                              f.rbSourceCode.Checked = True
                              f.btCopy.PerformClick()
                          End Sub)
        Press(Tool.tbCopy)
        Assert.Equal({"Greetings", "Hello, ", ""}, {Text("Greetings"), Text("Hello, "), Text("!")})
        Assert.Equal(2, Db("SELECT COUNT(*) FROM GeneralTexts WHERE LanguageID = 7"))
        NoErrors()
    End Sub

    <Fact>
    Public Sub RightClicksInARow_EachPopExactlyTheMenuOfTheirCell()
        Start("VbApp")
        Prepare("Greetings")
        For Each c As Integer In {German(), 2, German()}
            Dim n As Integer = Popups
            Click(Tool.stSource, Row("Greetings"), c, MouseButtons.Right)
            Assert.Equal({n + 1, If(c = 2, 0, 1)}, {Popups, Popup.Count(Function(i) i.Key = "RemoveLanguage")})
        Next
        NoErrors()
    End Sub

    <Fact>
    Public Sub QuickCopy_FromAndToTheCurrentText()
        Start("VbApp")
        Prepare("Greetings")
        Click(Tool.stSource, Row("Greetings"), German(), MouseButtons.Right)
        Pick("CopyFromCurrent_Source")
        Assert.Equal("Greetings", Db("SELECT LanguageText FROM GeneralTexts WHERE LanguageID = 7"))
        Click(Tool.stSource, Row("Greetings"), German())
        Type(Tool.stSource, "Grüße")
        Click(Tool.stSource, Row("Greetings"), German(), MouseButtons.Right)
        Pick("CopyToCurrent_Source")
        Assert.Matches("ml_string\(\d+, ""Grüße""\)", Code())
        NoErrors()
    End Sub

    <Fact>
    Public Sub RemoveTranslation_DropsTheText()
        Start("VbApp")
        Prepare("Greetings")
        Click(Tool.stSource, Row("Greetings"), German())
        Type(Tool.stSource, "Grüße")
        Click(Tool.stSource, Row("Greetings"), German(), MouseButtons.Right)
        Pick("Remove_Translation")
        Assert.Equal(0, Db("SELECT COUNT(*) FROM GeneralTexts WHERE LanguageID = 7"))
        Assert.Equal("Greetings", Text("Greetings"))
        NoErrors()
    End Sub

    <Fact>
    Public Sub SelectADifferentStringId_RewritesTheCall()
        Start("VbApp")
        Prepare("Greetings", "Hello, ")
        Dim hello As String = Tool.stSource.get_CellText(Row("Hello, "), 1)
        Reply(Of frmSelectDifferentString)(Sub(f)
                                               Click(f.stStrings, f.stStrings.FindItemData(0, CInt(hello)), 1)
                                               f.btOK.PerformClick()
                                           End Sub)
        Click(Tool.stSource, Row("Greetings"), 2, MouseButtons.Right)
        Pick("Select_Different_String")
        Assert.Contains("ml_string(" & hello & ",""Greetings"")", Code())
        Assert.Equal(hello, Tool.stSource.get_CellText(Row("Greetings"), 1))
        NoErrors()
    End Sub

    <Fact>
    Public Sub RemoveAllMlStringCalls_RestoresThePlainLiterals()
        Start("VbApp")
        Prepare("Greetings", "Hello, ", "!")
        Dim before As String = File.ReadAllText(Path.Combine(Dir, "Module1.vb"))
        Assert.Equal(3, System.Text.RegularExpressions.Regex.Matches(Code(), "ml_string\(").Count)
        Press(Tool.tbToolsMenu)
        Pick("Remove_ml_string")
        Assert.Equal(before, Code())
        Assert.Equal(0, Db("SELECT COUNT(*) FROM SourceScanResults WHERE StringID IS NOT NULL"))
        NoErrors()
    End Sub

    <Fact>
    Public Sub Unlicensed_TheLimitMessageComesAtThe50thTranslation()
        Start("VbApp")
        Prepare("Greetings", "Hello, ")
        For i As Integer = 1 To 49
            Dim cmd As New ADODB.Command With {.ActiveConnection = CurrentProject.Pdb, .CommandText = "INSERT INTO GeneralTexts (StringID, LanguageID, LanguageText) VALUES (?, 7, 'x')"}
            cmd.Parameters.Append(cmd.CreateParameter("StringID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , 1000 + i))
            cmd.Execute()
        Next
        Click(Tool.stSource, Row("Greetings"), German())
        Type(Tool.stSource, "Grüße")
        Assert.DoesNotContain("Unlicensed version is limited to 50 translations", Seen)
        Click(Tool.stSource, Row("Hello, "), German())
        Type(Tool.stSource, "Hallo, ")
        Assert.Contains("Unlicensed version is limited to 50 translations", Seen)
        Assert.Equal(50, Db("SELECT COUNT(*) FROM GeneralTexts WHERE LanguageID = 7"))
        Assert.Equal({"Grüße", "Hello, "}, {Text("Greetings"), Text("Hello, ")})
        NoErrors()
    End Sub

    <Fact>
    Public Sub Setup_SavesTheTemplatePathsToTheRegistry()
        Start("VbApp")
        Dim mdb As String = Path.Combine(Dir, "Mine.mdb"), vb As String = Path.Combine(Dir, "Mine.vb")
        Reply(Of frmSetup)(Sub(f)
                               f.fnProjectDbTamplate.txtFileName.Text = mdb
                               f.fnVBMlStringTemplate.txtFileName.Text = vb
                               f.cmdOk.PerformClick()
                           End Sub)
        Press(Tool.tbSetup)
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsKey)
        Assert.Equal({mdb, vb}, {key.GetValue("PdbTemplate"), key.GetValue("VB_MlStringTemplate")})
        NoErrors()
    End Sub

    <Fact>
    Public Sub SwitchingTheAddInsLanguage_SavesTheChoice_AndRelabelsTheToolWindow()
        Start("VbApp")
        Dim heard As Integer
        Dim h As MlRuntime.MlRuntime.LanguageChangedEventHandler = Sub() heard += 1
        AddHandler MlRuntime.MlRuntime.LanguageChanged, h
        Tool.tpSource.Text = ""
        Reply(Of SelectLanguage)(Sub(f)
                                     f.rbSelected.Checked = True
                                     f.btOK.PerformClick()
                                 End Sub)
        Press(Tool.tbHelpMenu)
        Pick("Switch")
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, h
        Assert.Equal(1, heard)
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey(SettingsKey).GetValue("UiLanguageMode"))
        Assert.Equal("Source Code", Tool.tpSource.Text)
        NoErrors()
    End Sub

    <Fact>
    Public Sub ProjectProperties_SavesTheHideMarker_ThatHidingWrites()
        Start("VbApp")
        Prepare()
        Reply(Of frmProjectProperties)(Sub(f)
                                           f.PrjProps.tbMlHide.Text = "NOLOC"
                                           f.btOk.PerformClick()
                                       End Sub)
        Press(Tool.tbProjectProperties)
        Assert.Equal("NOLOC", Db("SELECT TextValue FROM GeneralAttributes WHERE Name = 'MlHideCommentString'"))
        Tool.stSource.ListIndex = Row("Greetings")
        Key(Tool.stSource, Keys.Space Or Keys.Shift)
        Assert.Matches("f.Text = ""Greetings"" +'NOLOC", Code())
        NoErrors()
    End Sub

    <Fact>
    Public Sub HidingStrings_MarksTheLines_AndHidesThem()
        Start("VbApp")
        Prepare("Greetings")
        Tool.stSource.ListIndex = Row("Greetings")
        Key(Tool.stSource, Keys.Space Or Keys.Shift)
        Click(Tool.stSource, Row("Greetings"), 2, MouseButtons.Right)
        Pick("HideNonSelectedStrings")
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(Code(), "'MLHIDE").Count)
        Press(Tool.tbHideHidden)
        Dim folder As Integer = Row("Greetings") - 1
        Assert.Equal("Hidden", Tool.stSource.get_CellText(folder, 0))
        Assert.False(Tool.stSource.get_ItemExpand(folder))
        NoErrors()
    End Sub

    <Fact>
    Public Sub ASharedStringId_AskedNo_GetsItsOwnId()
        Start("VbApp")
        Prepare("Greetings")
        Click(Tool.stSource, Row("!"), 2)
        Type(Tool.stSource, "Greetings")
        Dim marked As Integer = Array.LastIndexOf(SourceTexts(), "Greetings")
        Tool.stSource.ListIndex = marked
        Key(Tool.stSource, Keys.Space)
        Dim id As String = Tool.stSource.get_CellText(Row("Greetings"), 1)
        Assert.Equal(id, Tool.stSource.get_CellText(marked, 1))
        Reply(Of frmMultipleUsage)(Sub(f) f.btNo.PerformClick())
        Click(Tool.stSource, marked, German())
        Type(Tool.stSource, "Grüße")
        Dim own As String = Tool.stSource.get_CellText(marked, 1)
        Assert.NotEqual(id, own)
        Assert.Contains("frmMultipleUsage", Seen)
        Assert.Contains("ml_string(" & own & ",""Greetings"")", Code())
        Assert.Equal({"Greetings", "Grüße"}, {Text("Greetings"), Tool.stSource.get_CellText(marked, German())})
        NoErrors()
    End Sub

    <Fact>
    Public Sub GotoNextMissingTranslation_AndNextConflict()
        Start("VbApp")
        Prepare("Greetings", "Hello, ")
        Click(Tool.stSource, Row("Greetings"), German())
        Type(Tool.stSource, "Grüße")
        Click(Tool.stSource, 0, 2, MouseButtons.Right)
        Pick("NextMissingSourceCode")
        Assert.Equal(Row("Hello, "), Tool.stSource.ListIndex)
        Click(Tool.stSource, Row("Hello, "), 2)
        Type(Tool.stSource, "Hi, ")
        Click(Tool.stSource, 0, 2, MouseButtons.Right)
        Pick("NextConflictSourceCode")
        Assert.Equal(Row("Hi, "), Tool.stSource.ListIndex)
        NoErrors()
    End Sub

    <Fact>
    Public Sub GotoLine_SelectsTheStringUnderTheCaret()
        Start("VbApp")
        Prepare()
        Dim doc As EnvDTE.Document = CType(D.P, EnvDTE.DTE).Documents.Open(Path.Combine(Dir, "Module1.vb"), "Auto", False)
        doc.Activate()
        CType(doc.Object("TextDocument"), EnvDTE.TextDocument).Selection.MoveToLineAndOffset(10, 40)
        Assert.True(Tool.tbGotoLine.Enabled)
        Press(Tool.tbGotoLine)
        Assert.Equal(Row("!"), Tool.stSource.ListIndex)
        NoErrors()
    End Sub

    <Fact>
    Public Sub SetFont_ChangesTheLanguageColumnsFont()
        Start("VbApp")
        Prepare("Greetings")
        Dim name As String = Nothing
        Reply(Of frmSelectFont)(Sub(f)
                                    Click(f.stFonts, 1, 0)
                                    name = f.stFonts.get_CellText(1, 0)
                                    f.lbFontSize.SelectedItem = "14"
                                    f.btOK.PerformClick()
                                End Sub)
        Click(Tool.stSource, Row("Greetings"), German(), MouseButtons.Right)
        Pick("SetFont_Source")
        Dim font As Drawing.Font = Tool.stSource.get_CellFont(Row("Hello, "), German())
        Assert.Equal({name, "14"}, {font.Name, font.SizeInPoints.ToString()})
        NoErrors()
    End Sub

    <Fact>
    Public Sub RemoveLanguage_DropsItsColumnTextsAndResx()
        Start("VbApp")
        Prepare("Greetings")
        Click(Tool.stSource, Row("Greetings"), German())
        Type(Tool.stSource, "Grüße")
        File.WriteAllText(Path.Combine(Dir, "Form1.de.resx"), "<root />")
        Dim cols As Integer = Tool.stSource.Columns
        Reply(Of frmRemoveLanguage)(Sub(f) f.btYes.PerformClick())
        Click(Tool.stSource, Row("Greetings"), German(), MouseButtons.Right)
        Pick("RemoveLanguage")
        Assert.Equal(cols - 1, CInt(Tool.stSource.Columns))
        Assert.Equal(0, Db("SELECT COUNT(*) FROM GeneralTexts WHERE LanguageID = 7"))
        Assert.Equal(0, Db("SELECT COUNT(*) FROM Languages WHERE LanguageID = 7"))
        Assert.False(File.Exists(Path.Combine(Dir, "Form1.de.resx")))
        NoErrors()
    End Sub

    <Fact>
    Public Sub ChangeLanguageIdentification_MovesTheTexts()
        Start("VbApp")
        Prepare("Greetings")
        Click(Tool.stSource, Row("Greetings"), German())
        Type(Tool.stSource, "Grüße")
        Dim col As Integer = German()
        Reply(Of frmChangeLanguage)(Sub(f)
                                        f.LangList.SelectedLcId = 12
                                        f.btOk.PerformClick()
                                    End Sub)
        Click(Tool.stSource, Row("Greetings"), col, MouseButtons.Right)
        Pick("ChangeLanguage")
        Assert.Equal(12, CurrentProject.Languages.GetBySourceColumn(col).CultureInfo.LCID)
        Assert.Equal("Grüße", Db("SELECT LanguageText FROM GeneralTexts WHERE LanguageID = 12"))
        Assert.Equal(0, Db("SELECT COUNT(*) FROM Languages WHERE LanguageID = 7"))
        NoErrors()
    End Sub

    <Fact>
    Public Sub HelpMenu_Help_OpensTheHelpFileInTheViewer()
        Start("VbApp")
        ' Mono's help viewer, as a script that notes what it is asked to open.
        Dim log As String = Path.Combine(Dir, "opened.txt"), viewer As String = Path.Combine(Dir, "viewer")
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$@"" > '" & log & "'" & vbLf)
        Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("chmod", "+x " & viewer) With {.UseShellExecute = False}).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Press(Tool.tbHelpMenu)
        Pick("Help")
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        For i As Integer = 1 To 50
            If File.Exists(log) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(AddInSettings.HelpFileName.Replace("\", "/") & "::/Introducing_the_Multi-Language_Add-In_for_VisualStudio.NET.htm", File.ReadAllText(log).Trim())
        NoErrors()
    End Sub

    <Fact>
    Public Sub About_ShowsUnlicensed_AndOffersTheLicenceEditor()
        Start("VbApp")
        Dim shown As String = Nothing
        Reply(Of frmAbout)(Sub(f)
                               shown = f.lblLicensedUser.Text
                               Assert.True(f.btLicenseDialog.Visible)
                               f.btLicenseDialog.PerformClick()
                               f.btOK.PerformClick()
                           End Sub)
        Seen.Clear()
        Press(Tool.tbHelpMenu)
        Pick("About")
        Assert.Equal("Unlicensed version", shown)
        Assert.Equal({"frmAbout", "frmLicenseEditor"}, Seen.ToArray())
        NoErrors()
    End Sub
End Class

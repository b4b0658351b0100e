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
        D = New Dte()
        D.Solution.Open(Directory.GetFiles(Dir, "*proj")(0))
        Main = New MainForm(D)
        Main.Show()
        D.Connect(New Connect())
        Dim w As Win = D.Windows.All.First(Function(x) TypeOf x.Object Is MLUserControlHostCtl)
        Assert.True(w.Visible)
        Tool = CType(CType(w.Object, Control).Controls(0), ctlToolWindow)
    End Sub

    ''' <summary>Answers each modal dialog of the add-in the way a user does.</summary>
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For
            Seen.Add(f.GetType().Name)
            If TypeOf f Is frmLicenseEditor Then
                CType(f, frmLicenseEditor).btCancel.PerformClick()
            ElseIf TypeOf f Is SelectLanguage Then
                CType(f, SelectLanguage).btOK.PerformClick()
            ElseIf TypeOf f Is frmSelectProject Then
                CType(f, frmSelectProject).btOK.PerformClick()
            ElseIf TypeOf f Is frmOriginalLanguage Then
                CType(f, frmOriginalLanguage).LangList.SelectedLcId = 1033
                CType(f, frmOriginalLanguage).btOk.PerformClick()
            ElseIf TypeOf f Is frmError Then
                Seen.Add(CType(f, frmError).lblDescription.Text)
                CType(f, frmError).btContinue.PerformClick()
            Else
                f.Close()
            End If
        Next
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
        Assert.DoesNotContain("frmError", Seen)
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
        Tool.stSource.ListIndex = Array.IndexOf(SourceTexts(), "Greetings")
        ' Space on the selected row of the grid, as typed by the user.
        Dim grid As Control = Tool.stSource.Controls(0)
        grid.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New KeyEventArgs(Keys.Space)})
        CType(D.P, EnvDTE.DTE).ExecuteCommand("File.SaveAll")
        Assert.Matches(pattern, File.ReadAllText(Path.Combine(Dir, codeFile)))
        Assert.DoesNotContain("frmError", Seen)
    End Sub
End Class

Imports System.IO

''' <summary>
''' Runtime language switching support and the select-language dialog added to the VB
''' test project through the tool window, with Setup's paths at the templates shipped beside the add-in.
''' </summary>
Partial Public Class HostTests

    Private Function Templates(ByVal file As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Templates", file)
    End Function

    <Fact>
    Public Sub RuntimeSwitchingSupport_AddsTheMlRuntimeProject_AReference_AndTheHandler()
        Start("VbApp")
        AddInSettings.VB2003MLRuntimeTemplate = Templates(Path.Combine("VB_MLRuntime", "MlRuntime.vbproj"))
        Dim dte As EnvDTE.DTE = CType(D.P, EnvDTE.DTE)
        SelectProject()
        Reply(Of frmLanguageSwitching)(Sub(f)
                                           f.btAdd.PerformClick()
                                           f.btClose.PerformClick()
                                       End Sub)
        Press(Tool.tbResources)
        Pick("RuntimeSwitching")
        dte.ExecuteCommand("File.SaveAll")
        Assert.Equal(Templates(Path.Combine("VB_MLRuntime", "MlRuntime.vbproj")), dte.Solution.Projects.Item(2).FullName)
        Assert.Contains("MlRuntime.vbproj", File.ReadAllText(Path.Combine(Dir, "VbApp.vbproj")))
        Dim form As String = File.ReadAllText(Path.Combine(Dir, "Form1.vb"))
        Assert.Matches("Sub New\(\)\s+InitializeComponent\(\)\s+AddHandler MlRuntime\.MlRuntime\.LanguageChanged, AddressOf ml_UpdateControls\s+End Sub", form)
        Assert.Contains("Private Sub ml_UpdateControls()", form)
        Assert.DoesNotContain("frmError", Seen)
    End Sub

    <Fact>
    Public Sub SelectLanguageDialog_IsAdded_AndShownFromSubMain()
        Start("VbApp")
        AddInSettings.VBLangSelectTemplate = Templates("SelectLanguage.vb")
        Dim dte As EnvDTE.DTE = CType(D.P, EnvDTE.DTE)
        SelectProject()
        Reply(Of frmAddLanguageSelect)(Sub(f)
                                           f.btDoIt.PerformClick()
                                           f.btClose.PerformClick()
                                       End Sub)
        Press(Tool.tbAddDialog)
        dte.ExecuteCommand("File.SaveAll")
        Assert.Equal(File.ReadAllText(Templates("SelectLanguage.vb")), File.ReadAllText(Path.Combine(Dir, "SelectLanguage.vb")))
        Assert.Matches("Sub Main\(\)\s+'Show the language select dialog\s+Dim frmLang as New SelectLanguage\s+frmLang\.LoadSettingsAndShow\s", File.ReadAllText(Path.Combine(Dir, "Module1.vb")))
        Assert.Equal("", dte.Solution.Projects.Item(1).Properties.Item("StartupObject").Value)
        Assert.DoesNotContain("frmError", Seen)
    End Sub
End Class

Imports System.IO

''' <summary>
''' Opening a project without a database template, the languages a project gets and
''' a source text typed in the Current Text column, through the tool window.
''' </summary>
Partial Public Class HostTests

    <Fact>
    Public Sub OpeningWithoutATemplate_ClearsTheProject_AndItOpensOnceTheTemplateIsSet()
        Start("VbApp")
        Dim template As String = AddInSettings.PdbTemplate
        AddInSettings.PdbTemplate = Path.Combine(Dir, "missing.mdb")
        SelectProject()
        Assert.Contains(Seen, Function(s) s.Contains("does not exist."))
        Assert.Null(Tool.cboProjects.SelectedItem)
        Assert.Null(CurrentProject)
        AddInSettings.PdbTemplate = template
        SelectProject()
        Assert.NotNull(CurrentProject)
        NoErrors()
    End Sub

    <Fact>
    Public Sub AddingTheNeutralCultureOnly_InitialisesItFromTheCurrentTexts()
        Start("VbApp")
        Prepare("Greetings")
        Reply(Of frmAddParentCulture)(Sub(f) f.btAddNeutral.PerformClick())
        Reply(Of frmAddLanguage)(Sub(f)
                                     f.LangList.SelectedLcId = 3084
                                     f.rbInitCurrent.Checked = True
                                     f.btOk.PerformClick()
                                 End Sub)
        Press(Tool.tbAddLanguage)
        Assert.Equal("Greetings", Tool.stSource.get_CellText(Row("Greetings"), CurrentProject.Languages.GetByLCID(12).SourceColumn))
        Assert.False(CurrentProject.Languages.ExistsByLCID(3084))
        NoErrors()
    End Sub

    <Fact>
    Public Sub ChangingToALanguageAlreadyUsed_KeepsTheResx()
        Start("VbApp")
        Prepare("Greetings")
        File.WriteAllText(Path.Combine(Dir, "Form1.de.resx"), "<root />")
        Reply(Of frmChangeLanguage)(Sub(f)
                                        f.LangList.SelectedLcId = 1033
                                        f.btOk.PerformClick()
                                    End Sub)
        Click(Tool.stSource, Row("Greetings"), German(), MouseButtons.Right)
        Pick("ChangeLanguage")
        Assert.Contains("This language is already used in the project.", Seen)
        Assert.True(File.Exists(Path.Combine(Dir, "Form1.de.resx")))
        NoErrors()
    End Sub

    <Fact>
    Public Sub ACurrentTextWithQuotes_IsWrittenAsAValidLiteral()
        Start("VbApp")
        Prepare("Greetings")
        Click(Tool.stSource, Row("Greetings"), 2)
        Type(Tool.stSource, "Hi ""pal""")
        Assert.Contains(", ""Hi """"pal"""""")", Code())
        NoErrors()
    End Sub
End Class

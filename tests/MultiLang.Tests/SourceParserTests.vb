Imports System.IO
Imports System.Threading.Tasks

''' <summary>
''' The statement parser of the source scan on text that runs to the end of the file, through the
''' host's edit points on a project file.
''' </summary>
Public Class SourceParserTests

    ''' <summary>An edit point on the given line of Code.cs or Code.vb, in a new project in dir.</summary>
    Private Shared Function EditPointAt(ByVal dir As String, ByVal language As enumProgrammingLanguage, ByVal code As String, ByVal line As Integer) As EnvDTE.EditPoint
        Dim ext As String = If(language = enumProgrammingLanguage.clCSharp, "cs", "vb")
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "App." & ext & "proj"), "<Project Sdk=""Microsoft.NET.Sdk"" />")
        File.WriteAllText(Path.Combine(dir, "Code." & ext), code)
        Dim dte As New VsHost.Dte()
        dte.Solution.Open(Path.Combine(dir, "App." & ext & "proj"))
        Dim pit As EnvDTE.ProjectItem = CType(dte.P, EnvDTE.DTE).Solution.Projects.Item(1).ProjectItems.Item("Code." & ext)
        Dim ep As EnvDTE.EditPoint = pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()
        ep.MoveToLineAndOffset(line, 1)
        Return ep
    End Function

    ''' <summary>Parses the statement on the given line of Code.cs or Code.vb; a parse still running after 10 s fails.</summary>
    Private Shared Function Parse(ByVal language As enumProgrammingLanguage, ByVal code As String, ByVal line As Integer) As Integer
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mlparse" & Guid.NewGuid().ToString("N"))
        Try
            Dim ep As EnvDTE.EditPoint = EditPointAt(dir, language, code, line)
            Dim parser As New clsSourceParser2 With {.ParserLanguage = language}
            Dim run As Task(Of Integer) = Task.Run(Function() parser.Parse(ep))
            Assert.True(run.Wait(10000), "the parse does not end")
            Return run.Result
        Finally
            Directory.Delete(dir, True)
        End Try
    End Function

    <Fact>
    Public Sub AStatementRunningToTheLastLine_EndsThere()
        ' A block comment and a verbatim string left open on the last line, which has no line break.
        Assert.Equal(0, Parse(enumProgrammingLanguage.clCSharp, "class C { }" & vbLf & "/* open", 2))
        Assert.Equal(1, Parse(enumProgrammingLanguage.clCSharp, "class C { }" & vbLf & "string s = @""open", 2))
        ' A constant continued with "_" onto a blank line.
        Assert.Equal(0, Parse(enumProgrammingLanguage.clVisualBasic, "Class C" & vbLf & "End Class" & vbLf & "Const A = ""a"" _" & vbLf & vbLf & "Dim b", 3))
    End Sub

    <Fact>
    Public Sub ACppOctalEscape_TakesAtMostThreeDigits()
        ' \101 is "A" and the 4 after it a plain digit, in the scanned text and in the text exported from it.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mlparse" & Guid.NewGuid().ToString("N"))
        Try
            Dim ep As EnvDTE.EditPoint = EditPointAt(dir, enumProgrammingLanguage.clCSharp, "class C { }", 1)
            Dim s As New SubStringInfo("\1014", ep, ep, enumProgrammingLanguage.clCpp)
            Assert.Equal("\X00414", s.Text)
            Assert.Equal("A4", UnEscapeCPP(s.Text))
            Assert.Equal(ChrW(&H4E2D), UnEscapeCPP("\X4E2D"))
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class

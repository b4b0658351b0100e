Imports System.IO
Imports System.Threading.Tasks

''' <summary>
''' The statement parser of the source scan on text that runs to the end of the file, through the
''' host's edit points on a project file.
''' </summary>
Public Class SourceParserTests

    ''' <summary>Parses the statement on the given line of Code.cs or Code.vb; a parse still running after 10 s fails.</summary>
    Private Shared Function Parse(ByVal language As enumProgrammingLanguage, ByVal code As String, ByVal line As Integer) As Integer
        Dim ext As String = If(language = enumProgrammingLanguage.clCSharp, "cs", "vb")
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mlparse" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Try
            File.WriteAllText(Path.Combine(dir, "App." & ext & "proj"), "<Project Sdk=""Microsoft.NET.Sdk"" />")
            File.WriteAllText(Path.Combine(dir, "Code." & ext), code)
            Dim dte As New VsHost.Dte()
            dte.Solution.Open(Path.Combine(dir, "App." & ext & "proj"))
            Dim pit As EnvDTE.ProjectItem = CType(dte.P, EnvDTE.DTE).Solution.Projects.Item(1).ProjectItems.Item("Code." & ext)
            Dim ep As EnvDTE.EditPoint = pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()
            ep.MoveToLineAndOffset(line, 1)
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
End Class

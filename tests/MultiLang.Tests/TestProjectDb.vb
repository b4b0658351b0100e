Imports System.IO

''' <summary>
''' A project of the Visual Studio stand-in with a database copied from the shipped template, as
''' the tool window makes it for a new project; Open gives it to the add-in as CurrentProject.
''' </summary>
Friend Class TestProjectDb
    Implements IDisposable

    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "mldb" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Dte As New VsHost.Dte()

    Public Sub New()
        If AddInSettings Is Nothing Then AddInSettings = New clsAddInSettings
        Directory.CreateDirectory(Dir)
        File.WriteAllText(Path.Combine(Dir, "App.vbproj"), "<Project Sdk=""Microsoft.NET.Sdk"" />")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Templates", "MultiLang.mdb"), MdbPath)
        Dte.Solution.Open(Path.Combine(Dir, "App.vbproj"))
    End Sub

    Public ReadOnly Property MdbPath() As String
        Get
            Return Path.Combine(Dir, "App_ml.mdb")
        End Get
    End Property

    Public Function Open() As clsProject
        CurrentProject = New clsProject(CType(Dte.Solution.Item(1).P, EnvDTE.Project))
        Assert.True(CurrentProject.OpenExistingDatabase())
        Return CurrentProject
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If CurrentProject IsNot Nothing Then CurrentProject.CloseDatabase()
        CurrentProject = Nothing
        File.SetAttributes(MdbPath, FileAttributes.Normal)
        Directory.Delete(Dir, True)
    End Sub
End Class

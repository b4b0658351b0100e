Imports System.IO

''' <summary>The project database through clsProject's own code (ADODB/ADOX stand-in over SQLite).</summary>
Public Class DatabaseTests
    Implements IDisposable

    Private ReadOnly Db As New TestProjectDb()

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    <Fact>
    Public Sub TemplateDatabase_IsUpgradedToTheCurrentVersion()
        Dim prj As clsProject = Db.Open()
        ' A property stored in the old format stays selected for translation.
        Dim cmd As New ADODB.Command With {.ActiveConnection = prj.Pdb, .CommandText = "INSERT INTO Properties (Component, Name, StringID) VALUES (?, ?, ?)"}
        For Each v As Object In {"Form1", "Text", 1}
            cmd.Parameters.Append(cmd.CreateParameter(Value:=v))
        Next
        cmd.Execute()
        prj.CheckDatabaseVersion()
        Dim version As Integer
        Assert.True(prj.GetNumAttribute("DatabaseVersion", version))
        Assert.Equal(11, version)
        Assert.True(CBool(prj.Pdb.Execute("SELECT Selected FROM Properties").Fields(0).Value))
        ' Every table and column of the data model answers a query.
        For Each sql As String In {
            "SELECT Name, TextValue, NumValue FROM GeneralAttributes",
            "SELECT LanguageID, LanguageName FROM Languages",
            "SELECT StringID, DontTranslate, SourceCodeString FROM GeneralIDs",
            "SELECT StringID, LanguageID, LanguageText FROM GeneralTexts",
            "SELECT Component, Name, StringID, ResourceName, Selected, Hidden FROM Properties",
            "SELECT SourceScanID, ModuleName, LineNumber, ColumnNumber, StringID, OriginalText, IsHidden, IndexOnLine, StartOfStatement, EndOfStatement, IsVerbatim, ContainsEscape FROM SourceScanResults",
            "SELECT ControlsScanID, Component, FullName, ShortName, ClassName, CompilerName, ProgID, OriginalText, SortKey, NodeType, Expanded, ItemLevel, ArrayIndexOrCount FROM ControlsScanResults",
            "SELECT ProgID, ToolboxBitmap FROM ToolboxBitmapCache"}
            prj.Pdb.Execute(sql).Close()
        Next
        ' A second check leaves an upgraded database as it is.
        prj.CheckDatabaseVersion()
        Assert.True(prj.GetNumAttribute("DatabaseVersion", version))
        Assert.Equal(11, version)
    End Sub

    <Fact>
    Public Sub StoredTexts_AreReadBack_AndAMissLeavesEof()
        Dim prj As clsProject = Db.Open()
        prj.CheckDatabaseVersion()
        Dim id As Integer = prj.GetNewStringID(False)
        prj.StoreText(id, 1033, "Hello")
        prj.StoreText(id, 1031, "Hallo")
        prj.StoreText(id, 1031, "Servus")
        Assert.True(prj.Dirty)

        Dim rs As ADODB.Recordset = prj.Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringID = " & id)
        Assert.Equal(2, rs.RecordCount)
        MoveFirstAndFind(rs, "LanguageID = 1031")
        Assert.False(rs.EOF)
        Assert.Equal("Servus", rs.Fields("LanguageText").Value)
        MoveFirstAndFind(rs, "LanguageID = 1036")
        Assert.True(rs.EOF)
        rs.Filter = "LanguageID = 1036"
        Assert.True(rs.EOF)
        rs.Filter = ""
        Assert.Equal(2, rs.RecordCount)

        prj.DropText(id, 1031)
        Assert.Equal(1, prj.Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringID = " & id).RecordCount)
    End Sub

    <Fact>
    Public Sub ReadOnlyDatabase_RefusesWrites()
        Db.Open().CheckDatabaseVersion()
        CurrentProject.CloseDatabase()
        File.SetAttributes(Db.MdbPath, FileAttributes.ReadOnly)
        Dim prj As clsProject = Db.Open()
        Assert.True(prj.PdbReadOnly)
        Assert.Equal(11, prj.Pdb.Execute("SELECT NumValue FROM GeneralAttributes WHERE Name = 'DatabaseVersion'").Fields(0).Value)
        Assert.ThrowsAny(Of Exception)(Sub() prj.Pdb.Execute("INSERT INTO Languages (LanguageID, LanguageName) VALUES (1031, 'German')"))
        Assert.ThrowsAny(Of Exception)(Sub() prj.StoreText(1, 1033, "x"))
    End Sub
End Class

' Caches a controls count and a line count per project item in a ComponentInfoCache table, created
' on demand through ADOX. OpenControlsCountTable must run before the lookup functions: it loads
' the table into a disconnected batch recordset where edits stay local, and SaveControlsCountTable
' writes them back and clears the module state, so later lookups need another open.
Option Strict On
Option Explicit On

Imports ADOX
Imports ADODB

Module modControlsCount

    '======================================================================
    '
    '   In this module, we cache the number of components per project item.
    '
    '======================================================================

    Private Const DefaultControlsCount As Integer = 15
    Private Const DefaultLineCount As Integer = 400

    Private rsControlsCount As Recordset
    Private cn As ADODB.Connection

    Public Sub CheckForControlsCountTable(ByVal Pdb As ADODB.Connection)
        'Open the ADOX object

        Dim cat As New ADOX.Catalog
        Dim ctc As ADOX.Table

        cat.ActiveConnection = Pdb

        Try
            ctc = cat.Tables("ComponentInfoCache")
        Catch ex As Exception
            ctc = Nothing
        End Try
        If ctc Is Nothing Then
            'create the table
            ctc = New ADOX.Table
            ctc.Name = "ComponentInfoCache"
            ctc.Columns.Append("ProjectItem", ADOX.DataTypeEnum.adVarWChar, 255)
            ctc.Columns.Append("ControlsCount", ADOX.DataTypeEnum.adInteger)
            ctc.Columns.Append("LineCount", ADOX.DataTypeEnum.adInteger)
            ' ProjectItem is the primary key, so each item has at most one row.
            ctc.Keys.Append("PK_ComponentInfoCache", KeyTypeEnum.adKeyPrimary, "ProjectItem")
            cat.Tables.Append(ctc)
        End If
    End Sub

    Public Sub OpenControlsCountTable(ByVal Pdb As ADODB.Connection)

        CheckForControlsCountTable(Pdb)

        cn = Pdb

        rsControlsCount = New Recordset
        rsControlsCount.Open("SELECT * FROM ComponentInfoCache", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockBatchOptimistic)
        ' Clearing ActiveConnection detaches the recordset; AddNew and field changes are held
        ' until UpdateBatch.
        rsControlsCount.ActiveConnection = Nothing
    End Sub

    Public Sub SaveControlsCountTable()
        rsControlsCount.ActiveConnection = cn
        rsControlsCount.UpdateBatch()
        rsControlsCount = Nothing
        cn = Nothing
    End Sub

    Public Function SavedControlsCount(ByVal ProjectItemName As String) As Integer
        ' Single quotes are doubled for the Find criterion, so Form's is searched as 'Form''s'.
        MoveFirstAndFind(rsControlsCount, "ProjectItem = '" & Replace(ProjectItemName, "'", "''") & "'")
        ' A missing row or a null count falls back to the default of 15.
        If rsControlsCount.EOF OrElse IsDBNull(rsControlsCount.Fields("ControlsCount").Value) Then
            Return DefaultControlsCount
        Else
            Return CInt(rsControlsCount.Fields("ControlsCount").Value)
        End If
    End Function

    ''' <summary>
    ''' Stores CorrectValue and returns its difference from the previous count, a new row counting
    ''' as the default 15 and getting line count 400; stored 20 corrected to 23 returns 3, and an
    ''' absent item corrected to 10 returns -5.
    ''' </summary>
    Public Function CorrectControlsCount(ByVal ProjectItemName As String, ByVal CorrectValue As Integer) As Integer
        MoveFirstAndFind(rsControlsCount, "ProjectItem = '" & Replace(ProjectItemName, "'", "''") & "'")
        Dim rc As Integer
        If rsControlsCount.EOF Then
            rc = DefaultControlsCount
            rsControlsCount.AddNew()
            rsControlsCount.Fields("ProjectItem").Value = ProjectItemName
            rsControlsCount.Fields("LineCount").Value = DefaultLineCount
        Else
            rc = CInt(rsControlsCount.Fields("ControlsCount").Value)
        End If
        rsControlsCount.Fields("ControlsCount").Value = CorrectValue
        Return CorrectValue - rc
    End Function

End Module

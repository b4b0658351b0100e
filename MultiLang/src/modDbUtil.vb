Option Strict On
Option Explicit On
Imports ADODB

Module modDbUtil

    '======================================================================
    '
    '   This module contains small utilities for dealing with .mdb files
    '   in MultiLang. Not specific to a module
    '
    '   MakeConnectString returns the connect string to be used for opening a .mdb file
    '   in MultiLang
    '   MoveFirst moves a recordset to the first record
    '   MoveFirstAndFind moves a recordset to the first record, then performs a Find
    '======================================================================

    Public Function MakeConnectString(ByVal MdbFile As String) As String
        ' Share Deny None lets other connections open the same file. The read-only variant below
        ' differs only in Mode=Read.
        Return "Provider=Microsoft.Jet.OLEDB.4.0;" & _
               "Password=""""" & ";User ID=Admin;" & _
               "Data Source=" & MdbFile & _
               ";Mode=Share Deny None"
    End Function
	
	Public Function MakeReadOnlyConnectString(ByVal MdbFile As String) As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;" & _
               "Password=""""" & ";User ID=Admin;" & _
               "Data Source=" & MdbFile & _
               ";Mode=Read"
    End Function

    Public Sub MoveFirst(ByVal rs As Recordset)
        ' BOF is true on an empty recordset, where MoveFirst would raise an error.
        If Not rs.BOF Then
            rs.MoveFirst()
        End If
    End Sub
    Public Sub MoveFirstAndFind(ByVal rs As Recordset, ByVal Condition As String)
        MoveFirst(rs)
        ' Find searches forward from the current record. When nothing matches, the recordset is
        ' left at EOF, which callers test.
        rs.Find(Condition)
    End Sub

End Module

' Looks up localized strings by numeric ID through one shared ResourceManager over the executing
' assembly, whose base name is the assembly name plus ".MultiLang"; both lookup functions use the
' same key scheme.
Option Explicit On
Option Strict On
Imports System.Resources
Imports System.Reflection

Module MLString

    '======================================================================
    '
    '   This module contains the resource manager and the lookup functions
    '	used for internationalized strings.
    '
    '======================================================================

    '=======================================================================
    '
    '   ml_string
    '
    '=======================================================================

    Public ResMgr As New ResourceManager(Assembly.GetExecutingAssembly().GetName().Name & ".MultiLang", Assembly.GetExecutingAssembly())

    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
        ' The key is the ID's decimal text, so ID 42 reads resource "42" for the current UI
        ' culture; a key that is not found gives Nothing.
        Return ResMgr.GetString(StringID.ToString)
    End Function


    '=======================================================================
    '
    '   Internal string ID's
    '
    '=======================================================================
    Public Function ml_resource(ByVal StringID As Integer) As String
        Return ResMgr.GetString(StringID.ToString)
    End Function

End Module

Option Strict On
Option Explicit On
Imports System.Globalization

Module modCultureUtil

    '======================================================================
    '
    '   This module has one function which returns the CultureInfo object which
    '	has the given Lcid, or nothing if none found.
    '
    '======================================================================

    Public Function LcidToCulture(ByVal Lcid As Integer) As CultureInfo
        ' Linear scan over every culture. The first one with a matching LCID is returned, or
        ' Nothing if none matches.
        Dim aci As CultureInfo() = CultureInfo.GetCultures(CultureTypes.AllCultures)
        Dim ci As CultureInfo
        Dim i As Integer
        For i = 0 To aci.Length - 1
            ci = aci(i)
            If ci.LCID = Lcid Then
                Return ci
            End If
        Next i
        Return Nothing
    End Function
End Module

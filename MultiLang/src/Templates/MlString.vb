' ml_string(ID, text): the text of string ID in the current UI culture, from the resources the
' Multi-Language add-in exports to MultiLang.ResX and MultiLang.<culture>.ResX (key = string ID);
' the given text when there is none.
Imports System.Resources

Module MlString
    Private Const ResXName As String = "MultiLang"
    Private ResMgr As New ResourceManager(GetType(MlString).Namespace & Type.Delimiter & ResXName, GetType(MlString).Assembly)

    Public Function ml_string(ByVal StringID As Integer, ByVal Text As String) As String
        Dim s As String = Nothing
        Try
            s = ResMgr.GetString(StringID.ToString())
        Catch ex As MissingManifestResourceException
        End Try
        If s Is Nothing Then Return Text
        Return s
    End Function
End Module

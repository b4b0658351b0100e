''' <summary>
''' Holds project-kind GUID strings; prjKindCpp is matched against Project.Kind during ResX export
''' to choose C++ unescaping and file placement.
''' </summary>
Public Class PrjKind2
		'VC++
    Public Const prjKindCpp As String = "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
		'C#
    Public Const prjKindSDECSharpProject As String = "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
    Public Const prjKindSDEVBProject As String = "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
		'J#
    Public Const prjKindVJSharpProject As String = "{E6FDF86B-F3D1-11D4-8576-0002A516ECE8}"
End Class

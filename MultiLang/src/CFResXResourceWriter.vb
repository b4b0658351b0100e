Imports System.Resources
''' <summary>
''' ResX writer for Smart Device (Compact Framework) projects: the resx that ResXResourceWriter
''' makes, with the reader and writer types of the resheader naming the Compact Framework's
''' System.Windows.Forms (version 1.0.5000.0).
''' </summary>
Public Class CFResXResourceWriter
    Implements IResourceWriter, IDisposable

    Private mPath As String
    Private mBuffer As New IO.MemoryStream
    Private mWriter As ResXResourceWriter
    Private mGenerated As Boolean

    Public Sub New(ByVal fileName As String)
        mPath = fileName
        mWriter = New ResXResourceWriter(mBuffer)
    End Sub

    Public Sub AddResource(ByVal name As String, ByVal value As Object) Implements IResourceWriter.AddResource
        mWriter.AddResource(name, value)
    End Sub

    Public Sub AddResource2(ByVal name As String, ByVal value() As Byte) Implements IResourceWriter.AddResource
        mWriter.AddResource(name, value)
    End Sub

    Public Sub AddResource3(ByVal name As String, ByVal value As String) Implements IResourceWriter.AddResource
        mWriter.AddResource(name, value)
    End Sub

    Public Sub Generate() Implements IResourceWriter.Generate
        If mGenerated Then Return
        mGenerated = True
        mWriter.Generate()
        Dim doc As New Xml.XmlDocument
        mBuffer.Position = 0
        doc.Load(mBuffer)
        For Each v As Xml.XmlNode In doc.SelectNodes("/root/resheader[@name='reader' or @name='writer']/value")
            v.InnerText = Text.RegularExpressions.Regex.Replace(v.InnerText, "Version=[0-9.]+", "Version=1.0.5000.0")
        Next
        doc.Save(mPath)
    End Sub

    Public Sub Close() Implements IResourceWriter.Close
        Generate()
        mWriter.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub
End Class

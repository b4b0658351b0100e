' Wraps an existing resource writer so that each added resource is echoed to an output pane,
' tagged with the culture's English name, before being passed on unchanged. Logging happens only
' while OutputPane is set. Close, Generate and Dispose go straight to the wrapped writer.
Imports System.Resources
Public Class clsResWriterHook
    Implements IResourceWriter, IDisposable

    Private mPreviousWriter As IResourceWriter
    Private mOutputPane As EnvDTE.OutputWindowPane
    Private mInfo As System.Globalization.CultureInfo
    Public Sub New(ByVal Hookit As IResourceWriter, ByVal info As System.Globalization.CultureInfo)
        mPreviousWriter = Hookit
        mInfo = info
    End Sub

    ''' <summary>
    ''' The three AddResource overloads of the interface are bound through their Implements clauses,
    ''' so the different VB method names do not matter to callers that use IResourceWriter.
    ''' </summary>
    Public Sub AddResource(ByVal name As String, ByVal value As Object) Implements System.Resources.IResourceWriter.AddResource
        If Not mOutputPane Is Nothing Then
            If TypeOf (value) Is String Then
                ' & turns the string value into text for the log; values of other types are logged
                ' by name only.
                mOutputPane.OutputString("AddResource(" + mInfo.EnglishName + ") " + name + " (object) " & value & vbCrLf)
            Else
                mOutputPane.OutputString("AddResource(" + mInfo.EnglishName + ") " + name + " (object) " + vbCrLf)
            End If
        End If
        mPreviousWriter.AddResource(name, value)

    End Sub
    Public Sub AddResource2(ByVal name As String, ByVal value() As Byte) Implements System.Resources.IResourceWriter.AddResource
        If Not mOutputPane Is Nothing Then
            mOutputPane.OutputString("AddResource(" + mInfo.EnglishName + ") " + name + " (byte array)" + vbCrLf)
        End If
        mPreviousWriter.AddResource(name, value)

    End Sub
    Public Sub AddResource3(ByVal name As String, ByVal value As String) Implements System.Resources.IResourceWriter.AddResource
        If Not mOutputPane Is Nothing Then
            mOutputPane.OutputString("AddResource(" + mInfo.EnglishName + ") " + name + " (string)" + value + vbCrLf)
        End If
        mPreviousWriter.AddResource(name, value)

    End Sub

    Public Sub Close() Implements System.Resources.IResourceWriter.Close
        mPreviousWriter.Close()

    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        mPreviousWriter.Dispose()

    End Sub

    Public Sub Generate() Implements System.Resources.IResourceWriter.Generate
        mPreviousWriter.Generate()

    End Sub

    ''' <summary>
    ''' Setting Nothing turns logging off; resources still reach the wrapped writer.
    ''' </summary>
    Public Property OutputPane() As EnvDTE.OutputWindowPane
        Get
            Return mOutputPane
        End Get
        Set(ByVal Value As EnvDTE.OutputWindowPane)
            mOutputPane = Value
        End Set
    End Property
End Class

' Puts itself in place of the IResourceService of a designer service container, so resource reads
' and writes can be traced to an output pane. The constructor swaps this object in only when a
' previous service exists, and Dispose puts that service back. In between, readers are passed
' through and writers are wrapped in clsResWriterHook. Set OutputPane before writers are
' requested, because each hook gets the pane that is current when GetResourceWriter runs.
Imports System.Resources
Imports System.ComponentModel.Design
Imports System.Globalization

Public Class clsResourceService
    Implements IResourceService, IDisposable

    Private mPreviousService As IResourceService
    Private mServiceContainer As IServiceContainer
    Private mOutputPane As EnvDTE.OutputWindowPane
    Public Sub New(ByVal ServiceContainer As IServiceContainer)
        mServiceContainer = ServiceContainer
        mPreviousService = CType(ServiceContainer.GetService(GetType(IResourceService)), IResourceService)
        ' With no existing service nothing is registered, and Dispose later does nothing.
        If Not mPreviousService Is Nothing Then
            mServiceContainer.RemoveService(GetType(IResourceService))
            mServiceContainer.AddService(GetType(IResourceService), Me)
        End If

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mPreviousService Is Nothing Then
            mServiceContainer.RemoveService(GetType(IResourceService))
            mServiceContainer.AddService(GetType(IResourceService), mPreviousService)
            ' Clearing the previous service turns a second Dispose into a no-op.
            mPreviousService = Nothing
            mOutputPane = Nothing
            mServiceContainer = Nothing
        End If
    End Sub

#Region " IResourceService Members "

    Function GetResourceReader(ByVal info As System.Globalization.CultureInfo) As System.Resources.IResourceReader Implements System.ComponentModel.Design.IResourceService.GetResourceReader
        If Not mOutputPane Is Nothing Then
            mOutputPane.OutputString("GetResourceReader " + info.EnglishName + vbCrLf)
        End If
        Return mPreviousService.GetResourceReader(info)

    End Function

    Function GetResourceWriter(ByVal info As System.Globalization.CultureInfo) As System.Resources.IResourceWriter Implements System.ComponentModel.Design.IResourceService.GetResourceWriter
        If Not mOutputPane Is Nothing Then
            mOutputPane.OutputString("GetResourceWriter " + info.EnglishName + vbCrLf)
        End If
        Dim rw As IResourceWriter = mPreviousService.GetResourceWriter(info)
        Dim rwh As New clsResWriterHook(rw, info)
        rwh.OutputPane = mOutputPane
        Return rwh
    End Function

#End Region

    Public Property OutputPane() As EnvDTE.OutputWindowPane
        Get
            Return mOutputPane
        End Get
        Set(ByVal Value As EnvDTE.OutputWindowPane)
            mOutputPane = Value
        End Set
    End Property
End Class

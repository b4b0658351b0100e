' Swaps itself into a designer's service container in place of the current type-descriptor filter
' service. While installed, string properties marked localizable are shown as not localizable,
' except those named in a given list. Dispose puts the previous filter back, so the instance has
' to be disposed for the designer to get its old filter again. Attribute and event filtering pass
' straight to the previous filter. Property filtering first delegates and then rewrites
' descriptors in the dictionary it was given. When OutputPane is set, each property-filtering call
' writes the component's site name there.
Imports EnvDTE
Imports System
Imports System.ComponentModel.Design
Imports System.ComponentModel
Imports System.Collections

Public Class clsFilterService
    Implements ITypeDescriptorFilterService, IDisposable


    Dim mPreviousFilter As ITypeDescriptorFilterService
    Dim mServiceContainer As IServiceContainer
    Dim mSelectedProps() As String
    Dim mOutputPane As EnvDTE.OutputWindowPane

    ''' <summary>
    ''' Entries in SelectedProps are matched against names of the form SiteName.PropertyName.
    ''' </summary>
    Public Sub New(ByVal ServiceContainer As IServiceContainer, ByRef SelectedProps() As String)
        mServiceContainer = ServiceContainer
        mSelectedProps = SelectedProps
        mPreviousFilter = ServiceContainer.GetService(GetType(ITypeDescriptorFilterService))

        ' If no filter is registered, the container is left unchanged and this instance is never
        ' installed.
        If Not mPreviousFilter Is Nothing Then
            mServiceContainer.RemoveService(GetType(ITypeDescriptorFilterService))
            mServiceContainer.AddService(GetType(ITypeDescriptorFilterService), Me)
        End If

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only an instance that was installed restores the previous filter, and the fields are
        ' cleared, so a second Dispose does nothing.
        If Not mPreviousFilter Is Nothing Then
            mServiceContainer.RemoveService(GetType(ITypeDescriptorFilterService))
            mServiceContainer.AddService(GetType(ITypeDescriptorFilterService), mPreviousFilter)
            mSelectedProps = Nothing
            mPreviousFilter = Nothing
            mOutputPane = Nothing
            mServiceContainer = Nothing
        End If
    End Sub

    Public Function FilterAttributes(ByVal component As System.ComponentModel.IComponent, ByVal attributes As System.Collections.IDictionary) As Boolean Implements System.ComponentModel.Design.ITypeDescriptorFilterService.FilterAttributes
        Dim r As Boolean = mPreviousFilter.FilterAttributes(component, attributes)
        Return r
    End Function

    Public Function FilterEvents(ByVal component As System.ComponentModel.IComponent, ByVal events As System.Collections.IDictionary) As Boolean Implements System.ComponentModel.Design.ITypeDescriptorFilterService.FilterEvents
        Dim r As Boolean = mPreviousFilter.FilterEvents(component, events)
        Return r
    End Function

    Public Function FilterProperties(ByVal component As System.ComponentModel.IComponent, ByVal properties As System.Collections.IDictionary) As Boolean Implements System.ComponentModel.Design.ITypeDescriptorFilterService.FilterProperties
        ' The previous filter runs first, so its changes to the dictionary are in place before
        ' entries are rewritten here. Its return value is passed back unchanged at the end.
        Dim r As Boolean = mPreviousFilter.FilterProperties(component, properties)

        Dim el, s As String
        Dim attrib(0) As Attribute
        ' This No attribute replaces the Yes attribute on each descriptor created below.
        attrib(0) = LocalizableAttribute.No

        Dim v As System.ComponentModel.PropertyDescriptor
        Dim tmp As String

        If Not mOutputPane Is Nothing Then
            mOutputPane.OutputString("FilterProperties for " & component.Site.Name & vbCrLf)
        End If
        ' Keys are copied into an array first because entries are replaced inside the loop, which
        ' would disturb enumeration over the live key collection. An empty dictionary gives a
        ' zero-length array.
        Dim proparr(properties.Keys.Count - 1) As String
        properties.Keys.CopyTo(proparr, 0)

        For Each el In proparr
            v = CType(properties(el), System.ComponentModel.PropertyDescriptor)
            ' A component sited as Button1 with the property Text gives Button1.Text, the form
            ' used in SelectedProps.
            tmp = component.Site.Name & "." & el

            ' Only properties of type String that carry Localizable(true) are considered; every
            ' other descriptor is kept.
            If v.PropertyType Is GetType(String) _
            AndAlso v.Attributes.Contains(LocalizableAttribute.Yes) Then
                ' A listed name keeps Localizable(true). Any other match is replaced by a copy of
                ' its descriptor whose attributes include Localizable(false).
                If Array.IndexOf(mSelectedProps, tmp) <> -1 Then
                    'nothing. leave this one as is
                Else
                    'Now we can use Microsoft's function for creating a new property descriptor, pre-configured
                    'for this purpose:
                    v = TypeDescriptor.CreateProperty(v.ComponentType, v, attrib)
                    ' Writing to the same key replaces the entry in the caller's dictionary, which
                    ' is how the designer sees the change.
                    properties(el) = v
                End If
            End If
        Next el
        Return r
    End Function
    Public Property OutputPane() As OutputWindowPane
        Get
            Return mOutputPane
        End Get
        Set(ByVal Value As OutputWindowPane)
            mOutputPane = Value
        End Set
    End Property
End Class

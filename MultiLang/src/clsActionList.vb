' Queues actions and walks them with a cursor that starts before the first item. Callers fill the
' list through AddNew or its three one-field wrappers. They then call NextStep before each
' Current, and Finished turns true once NextStep has moved past the end. The public fields hold
' state for the step in progress. When WaitForLoad is set, the designer host's next LoadComplete
' is passed on once as this list's own LoadComplete event.
Imports EnvDTE
Imports System.ComponentModel.Design


Public Class clsActionList
    Inherits System.Collections.ArrayList
    Public Event LoadComplete()

    Public oPit As EnvDTE.ProjectItem
    Public Language As MyCultureInfo
    Public oDoc As EnvDTE.Document
    Public oWnd As EnvDTE.Window
    Public HasDesigner As Boolean
    Public WasOpen As Boolean
    Public CompCount As Integer
    Public WithEvents oHost As IDesignerHost
    Public WaitForLoad As Boolean = False
    ''' <summary>
    ''' Starts at -1 so that the first NextStep lands on index 0; Clear sets it back to -1.
    ''' </summary>
    Private CurrentIndex As Integer = -1

    Private Sub oHost_LoadComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles oHost.LoadComplete
        If WaitForLoad Then
            ' The flag is cleared before raising, so later host loads are ignored until a caller
            ' sets WaitForLoad again.
            WaitForLoad = False
            RaiseEvent LoadComplete()
        End If
    End Sub
    Function Add(ByVal Value As clsAction) As Integer
        Return MyBase.Add(Value)
    End Function

    ''' <summary>
    ''' The unused target fields stay Nothing; the return value is the index the new action got in
    ''' the list.
    ''' </summary>
    Function AddNew(ByVal ActionType As enumActionType, ByVal AppliesToPit As ProjectItem, ByVal Language As MyCultureInfo)
        Dim o As clsAction = New clsAction
        o.ActionType = ActionType
        o.Pit = AppliesToPit
        o.Language = Language
        Return Add(o)
    End Function

    Function AddNewAction(ByVal ActionType As enumActionType)
        Return AddNew(ActionType, Nothing, Nothing)
    End Function
    Function AddNewPitAction(ByVal ActionType As enumActionType, ByVal AppliesToPit As ProjectItem)
        Return AddNew(ActionType, AppliesToPit, Nothing)
    End Function
    Function AddNewLanguageAction(ByVal ActionType As enumActionType, ByVal Language As MyCultureInfo)
        Return AddNew(ActionType, Nothing, Language)
    End Function

    Default Overloads Property Item(ByVal Index As Integer) As clsAction
        Get
            Return MyBase.Item(Index)
        End Get
        Set(ByVal Value As clsAction)
            MyBase.Item(Index) = Value
        End Set
    End Property
    Public Overrides Sub Clear()
        MyBase.Clear()
        CurrentIndex = -1
    End Sub

    Public Function NextStep() As Boolean
        CurrentIndex += 1
        Return CurrentIndex < Count
    End Function
    Public Function PrevStep() As Boolean
        ' Stops at index 0, so PrevStep never moves the cursor back to the before-start position
        ' -1.
        If CurrentIndex > 0 Then
            CurrentIndex -= 1
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Current() As clsAction
        If CurrentIndex >= Count Then
            Return Nothing
        Else
            Return MyBase.Item(CurrentIndex)
        End If
    End Function
    Public ReadOnly Property Finished()
        Get
            Return CurrentIndex >= Count
        End Get
    End Property
End Class

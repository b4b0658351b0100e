Option Explicit On
Option Strict On

Imports AxSftTree
Imports SftTree

Module modControlsTreeUtil

    '======================================================================
    '
    '   This module builds on the AxSftTree functionality for our control tree
    '	it also has a utility function for navigating the tree.
    '
    '   The ControlsNodeInfo structure is found in ControlsInfoSupport.vb
    '
    '======================================================================

    Public stControlsGlobal As AxSftTree.AxSftTree

    Public Sub IndexForComponentInControlsTree(ByVal CompName As String, ByRef CompIndex As Integer)
        With stControlsGlobal
            ' An empty tree yields -1 at once. Otherwise each FindItemData hit is compared by
            ' ComponentName, and the search resumes one row later. -1 means no row matched,
            ' including when the end of the list is passed.
            If .ListCount = 0 Then
                CompIndex = -1
            Else
                CompIndex = 0
            End If

            Dim ci As ControlsNodeInfo
            While CompIndex <> -1
                CompIndex = .FindItemData(CompIndex, 0)
                If CompIndex <> -1 Then
                    ci = MultiLang.ControlsInfoArray.GetForIndex(CompIndex)
                    If ci.ComponentName = CompName Then Exit While
                    CompIndex = CompIndex + 1
                    If CompIndex >= .ListCount Then CompIndex = -1
                End If
            End While

        End With
    End Sub

End Module

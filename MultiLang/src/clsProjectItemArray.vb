''' <summary>
''' Flattens a project's item tree into this list. It recurses through the children of each item and
''' adds only items of the physical-file kind; folders and the other kinds are walked but not added.
''' The list holds the files found at any depth, in traversal order.
''' </summary>
Public Class clsProjectItemArray
    Inherits ArrayList
    Public Sub New(ByVal Proj As EnvDTE.Project)
        AddChildren(Proj.ProjectItems)

    End Sub
    Private Sub AddChildren(ByVal Pits As EnvDTE.ProjectItems)
        Dim pit2 As EnvDTE.ProjectItem
        For Each pit2 In Pits
            Select Case pit2.Kind
                Case EnvDTE.Constants.vsProjectItemKindPhysicalFile
                    Me.Add(pit2)
                Case EnvDTE.Constants.vsProjectItemKindPhysicalFolder, EnvDTE.Constants.vsProjectItemKindVirtualFolder
                Case "{66A2671F-8FB5-11D2-AA7E-00C04F688DDE}"
                Case "{66A26722-8FB5-11D2-AA7E-00C04F688DDE}"
                Case "{EA6618E8-6E24-4528-94BE-6889FE16485C}"
                Case EnvDTE.Constants.vsProjectItemKindVirtualFolder
                Case Else
            End Select
            ' Files are recursed into too, so items nested under a file are also collected.
            If Not pit2.ProjectItems Is Nothing Then
                AddChildren(pit2.ProjectItems)
            End If
        Next
    End Sub
End Class

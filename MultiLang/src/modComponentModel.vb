' Obtains the designer host for a project item by opening the item in a designer view and casting
' the window's object, and locates items in the Solution Explorer hierarchy so one can be selected
' first. GetFormOrControlComponent then picks the form or user control from a host's components.
Option Strict On
Option Explicit On

Imports System.Windows.Forms
Imports System.ComponentModel.Design
Imports VSLangProj
Imports EnvDTE
Module modComponentModel
    '====================================================================== 
    ' 
    '   This module contains code relating to functions with the Component Model
    ' 
    '====================================================================== 

    Public Function GetDesignerHost(ByVal Pit As ProjectItem) As IDesignerHost
        Dim dh As IDesignerHost = Nothing
        ' For this kind the item needs a code model and must be found and selected in Solution
        ' Explorer, and the designer opens only if View.ViewDesigner is available for that
        ' selection; other kinds are gated by their SubType property.
        If modGlobal.CurrentProject.Project.Kind = "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" Then
            If Not Pit.FileCodeModel Is Nothing Then
                Dim SolExp As UIHierarchyItem = MultiLang.modComponentModel.SolutionExplorerNode(Pit)
                If SolExp Is Nothing Then Return Nothing
                SolExp.Select(vsUISelectionType.vsUISelectionTypeSelect)
                If CType(oDte, EnvDTE._DTE).Commands.Item("View.ViewDesigner", -1).IsAvailable Then
                    Dim win As Window = Nothing
                    Try
                        ' A failure to open the item, or to cast the window's object later, yields
                        ' Nothing instead of an exception.
                        win = Pit.Open("{7651A702-06E5-11D1-8EBD-00A0C90F26EA}")
                    Catch
                        win = Nothing
                    End Try
                    If Not win Is Nothing Then
                        Try
                            dh = CType(win.Object, IDesignerHost)
                        Catch
                            dh = Nothing
                        End Try
                    End If
                End If
            End If
        Else
            Dim prop As String
            prop = CStr(Pit.Properties.Item("SubType").Value)
            If prop = "Form" OrElse prop = "Component" OrElse prop = "UserControl" _
               OrElse prop = "Designer" Then
                Dim win As Window = Nothing
                Try
                    win = Pit.Open("{7651A702-06E5-11D1-8EBD-00A0C90F26EA}")
                Catch
                    win = Nothing
                End Try
                If Not (win Is Nothing) Then
                    Try
                        dh = CType(win.Object, IDesignerHost)
                    Catch
                        dh = Nothing
                    End Try
                End If
            End If
        End If
        Return dh
    End Function

    Public Function SolutionExplorerNode(ByVal Pit As ProjectItem) As UIHierarchyItem
        ' Activates the hierarchy's window before searching; nodes match by name only, so the
        ' first node with that name is returned even if it belongs to another project.
        Dim Solexp As UIHierarchy = CType(CType(oDte, EnvDTE._DTE).Windows.Item("{3AE79031-E1BC-11D0-8F78-00A0C9110057}").Object, UIHierarchy)
        Solexp.Parent.Activate()
        Return SolutionExplorerNodeRecursive(Pit, Solexp.UIHierarchyItems)
    End Function

    Private Function SolutionExplorerNodeRecursive(ByVal Pit As ProjectItem, ByVal Items As UIHierarchyItems) As UIHierarchyItem
        Dim uhi As UIHierarchyItem
        ' All names at one level are checked before any child level is searched, and subtrees are
        ' then tried in order, depth-first.
        For Each uhi In Items
            If uhi.Name = Pit.Name Then
                Return uhi
            End If
        Next uhi
        For Each uhi In Items
            If Not uhi.UIHierarchyItems Is Nothing Then
                If uhi.UIHierarchyItems.Count > 0 Then
                    Dim uhi1 As UIHierarchyItem = SolutionExplorerNodeRecursive(Pit, uhi.UIHierarchyItems)
                    If Not uhi1 Is Nothing Then Return uhi1
                End If
            End If
        Next uhi
        Return Nothing
    End Function

    Public Function GetFormOrControlComponent(ByVal oHost As IDesignerHost) As System.ComponentModel.Component
        Dim comp As Object
        For Each comp In oHost.Container.Components
            ' Returns the first Form or UserControl in the container's enumeration order, or
            ' Nothing if there is none.
            If TypeOf comp Is System.Windows.Forms.Form OrElse (TypeOf comp Is System.Windows.Forms.UserControl) Then
                Return CType(comp, System.ComponentModel.Component)
            End If
        Next comp
        Return Nothing
    End Function

End Module

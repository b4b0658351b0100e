' Collects the class and using-statement elements of one project item's file, or of a whole code
' model, into a flat list. It walks the element tree depth-first, starting from the top-level
' elements. Namespaces are only descended into and are never added themselves. Other element
' kinds, such as members that are not classes, are neither added nor searched. Members are reached
' through the EnvDTE interfaces or, for C++ code, through the VCCodeModel ones, so a nested class
' appears later in the list than the class that contains it.
Imports Microsoft.VisualStudio

Imports System

Imports System.ComponentModel.Design

Imports System.Runtime.InteropServices
Imports VSLangProj


Public Class clsClassArray
    Inherits System.Collections.ArrayList
    Public Sub New(ByVal Pit As EnvDTE.ProjectItem)
        ' A project item with no file code model leaves the list empty.
        If Not Pit.FileCodeModel Is Nothing Then
            If TypeOf (Pit.FileCodeModel) Is EnvDTE.FileCodeModel Then
                Dim oCe As EnvDTE.CodeElement
                For Each oCe In Pit.FileCodeModel.CodeElements
                    AddClassesRecursive(oCe)
                Next oCe
            End If
        End If
    End Sub
    Public Sub New(ByVal cm As EnvDTE.CodeModel)
        Dim oCe As EnvDTE.CodeElement
        For Each oCe In cm.CodeElements
            AddClassesRecursive(oCe)
        Next oCe
    End Sub
    Private Sub AddClassesRecursive(ByVal ce As EnvDTE.CodeElement)
        Select Case ce.Kind
            Case EnvDTE.vsCMElement.vsCMElementClass
                ' The class is added before its members are walked, which is what puts containing
                ' classes ahead of their nested classes.
                Add(ce)
                If TypeOf (ce) Is EnvDTE.CodeClass Then
                    Dim cc As EnvDTE.CodeClass = ce
                    If Not cc.Members Is Nothing Then
                        Dim oCe As EnvDTE.CodeElement
                        For Each oCe In cc.Members
                            AddClassesRecursive(oCe)
                        Next
                    End If
                ElseIf TypeOf (ce) Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then

                    Dim cc As Microsoft.VisualStudio.VCCodeModel.VCCodeClass = ce
                    If Not cc.Members Is Nothing Then
                        Dim oCe As EnvDTE.CodeElement
                        For Each oCe In cc.Members
                            AddClassesRecursive(oCe)
                        Next
                    End If

                End If
            ' A using statement is added as is; it is descended into only if the same object also
            ' exposes CodeClass.
            Case EnvDTE.vsCMElement.vsCMElementUsingStmt
                Add(ce)
                If TypeOf (ce) Is EnvDTE.CodeClass Then
                    Dim cc As EnvDTE.CodeClass = ce
                    If Not cc.Members Is Nothing Then
                        Dim oCe As EnvDTE.CodeElement
                        For Each oCe In cc.Members
                            AddClassesRecursive(oCe)
                        Next

                    End If
                End If

            ' Namespaces are searched but not added, so the list holds only classes and using
            ' statements from any depth.
            Case EnvDTE.vsCMElement.vsCMElementNamespace
                If TypeOf (ce) Is EnvDTE.CodeNamespace Then
                    Dim cn As EnvDTE.CodeNamespace = ce
                    If Not cn.Members Is Nothing Then
                        Dim oCe As EnvDTE.CodeElement
                        For Each oCe In cn.Members
                            AddClassesRecursive(oCe)
                        Next
                    End If
                ElseIf TypeOf (ce) Is Microsoft.VisualStudio.VCCodeModel.VCCodeNamespace Then
                    Dim cn As Microsoft.VisualStudio.VCCodeModel.VCCodeNamespace = ce
                    If Not cn.Members Is Nothing Then
                        Dim oCe As EnvDTE.CodeElement
                        For Each oCe In cn.Members
                            AddClassesRecursive(oCe)
                        Next
                    End If

                End If
        End Select


    End Sub

End Class

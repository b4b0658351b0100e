' Walks Visual Studio code models to find functions and form or user control classes, and rebuilds
' an ml_UpdateControls method in each selected class that assigns localized strings to control
' properties. AddMlUpdateControlsProjectItemEx drives this: it classifies each class, asks the
' caller whether to process it, finds the component's row in the shared controls tree, deletes any
' old method found by FindFunctionRecursive2 and writes a new one in the syntax chosen by the
' project's Kind. The tree and ControlsInfoArray must already be filled, since both are read by
' the same row index.
Option Strict Off
Option Explicit On

Imports EnvDTE
Imports VSLangProj
Imports System.Text.RegularExpressions
Imports System.ComponentModel.Design

Module modCodeModel

    '======================================================================
    '
    '   This module contains code relating to Code Model Trees as 
    '	well as several generic utilities
    '
    '======================================================================

    'Searches the code element collection for the given string
    'Performs a case-insensitive compare
    'Returns the first element found with the given name.
    '  Searches recursively
    Public Function FindFunctionRecursive2(ByVal ce As CodeElement, ByVal Name As String) As CodeElement
        Dim Member As CodeElement
        Dim Item As CodeElement = Nothing

        ' Only functions can match; classes and namespaces are searched depth-first in member
        ' order and the first hit ends the loop, while other element kinds give Nothing. A
        ' namespace holding class A with method Foo finds Foo two calls deep.
        Select Case ce.Kind
            Case vsCMElement.vsCMElementFunction
                If StrComp(ce.Name, Name, CompareMethod.Text) = 0 Then
                    Item = ce
                End If
            Case vsCMElement.vsCMElementClass
                ' Option Strict Off permits this implicit narrowing from CodeElement; Members may
                ' be Nothing, hence the check.
                Dim c As CodeClass = ce
                If Not c.Members Is Nothing Then
                    For Each Member In c.Members
                        Item = FindFunctionRecursive2(Member, Name)
                        If Not Item Is Nothing Then
                            Exit For
                        End If
                    Next
                End If
            Case vsCMElement.vsCMElementNamespace
                Dim n As CodeNamespace = ce
                If Not n.Members Is Nothing Then
                    For Each Member In n.Members
                        Item = FindFunctionRecursive2(Member, Name)
                        If Not Item Is Nothing Then
                            Exit For
                        End If
                    Next
                End If
        End Select

        Return Item
    End Function

    'Finds a function within a code class
    Public Function FindFunction(ByVal Pit As ProjectItem, ByVal Name As String, _
                                     ByRef FirstLine As Integer, ByRef LastLine As Integer) As Boolean

        Dim FindFunc As Boolean = False
        Dim TopElement As CodeElement
        Dim Item As CodeElement

        ' Without a code model or a matching function it returns False and leaves FirstLine and
        ' LastLine untouched; otherwise they get the start and end lines of the first match over
        ' the top-level elements.
        If Not Pit.FileCodeModel Is Nothing Then
            For Each TopElement In Pit.FileCodeModel.CodeElements
                Item = FindFunctionRecursive2(TopElement, Name)
                If Not Item Is Nothing Then
                    FirstLine = Item.StartPoint.Line
                    LastLine = Item.EndPoint.Line
                    FindFunc = True
                    Exit For
                End If
            Next TopElement
        End If

        FindFunction = FindFunc

    End Function

    ''' <summary>
    ''' The search starts at the top of the document and, when no line matches, the directive is
    ''' inserted at that edit point. The pattern allows spaces or tabs around the words but no alias
    ''' or other text. The file needs at least one code element, because Item(1) supplies the edit
    ''' point.
    ''' </summary>
    Public Sub CheckForUsingMultiLang(ByVal Pit As ProjectItem)
        'Find the first code element
        Dim FirstName As EditPoint = Pit.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()
        Dim ns As EditPoint = FirstName.CreateEditPoint()
        ns.StartOfDocument()
        If Not ns.FindPattern("^[ \t]*using[ \t]+MultiLang[ \t]*;", _
                              vsFindOptions.vsFindOptionsRegularExpression) Then
            ns.Insert("using MultiLang;" & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Form is tested before UserControl; a class deriving from neither, or one whose base lookup
    ''' throws, is reported as Neither.
    ''' </summary>
    Public Function FormOrControl(ByVal cc As CodeClass) As enumFormOrControl
        Dim rc As enumFormOrControl
        Try
            If cc.IsDerivedFrom("System.Windows.Forms.Form") Then
                rc = enumFormOrControl.Form
            ElseIf cc.IsDerivedFrom("System.Windows.Forms.UserControl") Then
                rc = enumFormOrControl.Control
            Else
                rc = enumFormOrControl.Neither
            End If
        Catch
            rc = enumFormOrControl.Neither
        End Try
        Return rc
    End Function
    ''' <summary>
    ''' Same tests as FormOrControl reduced to a Boolean, with any exception treated as False.
    ''' </summary>
    Public Function IsFormOrControl(ByVal cc As CodeClass) As Boolean
        Dim rc As Boolean
        Try
            If cc.IsDerivedFrom("System.Windows.Forms.Form") Then
                rc = True
            ElseIf cc.IsDerivedFrom("System.Windows.Forms.UserControl") Then
                rc = True
            Else
                rc = False
            End If
        Catch
            rc = False
        End Try
        Return rc
    End Function
    ''' <summary>
    ''' Same test as IsFormOrControl, taking a VCCodeClass instead of a CodeClass.
    ''' </summary>
    Public Function IsFormOrControlVC(ByVal cc As Microsoft.VisualStudio.VCCodeModel.VCCodeClass) As Boolean
        Dim rc As Boolean
        Try
            If cc.IsDerivedFrom("System.Windows.Forms.Form") Then
                rc = True
            ElseIf cc.IsDerivedFrom("System.Windows.Forms.UserControl") Then
                rc = True
            Else
                rc = False
            End If
        Catch
            rc = False
        End Try
        Return rc
    End Function
    ''' <summary>
    ''' Dispatches on the runtime type, CodeClass first; any other element kind gives False.
    ''' </summary>
    Public Function IsCodeElementFormOrControl(ByVal ce As CodeElement) As Boolean
        If TypeOf ce Is CodeClass Then
            Return IsFormOrControl(ce)
        ElseIf TypeOf ce Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
            Return IsFormOrControlVC(ce)
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Searches forward from the element's start and accepts a match only if it begins before the
    ''' element's end, so a match found later in the document yields False.
    ''' </summary>
    Public Function FindPattern(ByVal cel As CodeElement, ByVal Pattern As String, _
                                ByVal FindOptions As vsFindOptions) As Boolean
        Dim StartEp As EditPoint = cel.StartPoint.CreateEditPoint()
        Dim ResultStart As EditPoint
        Dim TR As TextRanges = Nothing
        If StartEp.FindPattern(Pattern, FindOptions, ResultStart, TR) Then
            If ResultStart.LessThan(cel.EndPoint) Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' usUpdated is reported after a method is written, usNotProcessed when the selection callback
    ''' declines a class.
    ''' </summary>
    Public Enum enumUpdateStatus
        usUpdated
        usNotProcessed
    End Enum

    ''' <summary>
    ''' With no selection callback every form or control is processed; with no report callback the
    ''' reports are skipped.
    ''' </summary>
    Public Delegate Function IsComponentSelected(ByVal Name As String) As Boolean
    Public Delegate Sub MlUpdateControlsAdded(ByVal Name As String, ByVal Status As enumUpdateStatus)

    ''' <summary>
    ''' Only forms and user controls from clsClassArray are considered; a class whose project item
    ''' has a row in the controls tree gets its ml_UpdateControls replaced in place, or added before
    ''' its closing line when absent. Without a row the class is left as is and no callback is made.
    ''' </summary>
    Public Sub AddMlUpdateControlsProjectItemEx(ByVal Pit As ProjectItem, ByVal IsSelectedCallback As IsComponentSelected, _
                                                ByVal CallBack As MlUpdateControlsAdded)
        Dim ce As CodeElement
        Dim ElementToAddItem As CodeElement
        Dim InsertEp As EditPoint    ' points to where we're going to add the code
        Dim Indent As String
        Dim CurrentLineText As String
        Dim re As New Regex("^\s*")
        Dim ma As Match
        Dim elementName As String
        Dim SelectedElement As Boolean

        For Each ce In New clsClassArray(Pit)
            If IsCodeElementFormOrControl(ce) Then
                If TypeOf ce Is CodeClass Then
                    Dim ccbtp As CodeClass = ce
                    elementName = ccbtp.Name
                ElseIf TypeOf ce Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                    Dim cct As Microsoft.VisualStudio.VCCodeModel.VCCodeClass = ce
                    elementName = cct.Name
                End If
                If Not ( IsSelectedCallback Is Nothing ) Then
                    SelectedElement = IsSelectedCallback(elementName)
                Else
                    SelectedElement = True
                End If
                If SelectedElement = True Then
                    Dim CompToProcess As Integer
                    ' The row is found by the project item's name, not the class name; -1
                    ' suppresses deletion, insertion and the usUpdated report below.
                    IndexForComponentInControlsTree(Pit.Name, CompToProcess)
                    ElementToAddItem = FindFunctionRecursive2(ce, "ml_UpdateControls")
                    If Not ElementToAddItem Is Nothing Then
                        InsertEp = ElementToAddItem.StartPoint.CreateEditPoint()
                        ' Starting at the line's beginning makes the deletion take whole lines and
                        ' lets the line's leading whitespace serve as the new method's indent.
                        InsertEp.StartOfLine()
                        CurrentLineText = InsertEp.GetText(InsertEp.LineLength)
                        ma = re.Match(CurrentLineText)
                        Indent = ma.Value
                        Dim LastEp As EditPoint = ElementToAddItem.EndPoint.CreateEditPoint()
                        LastEp.StartOfLine()
                        ' LastEp sits at the start of the line after the method's last line, so
                        ' Delete removes the method through its closing line break and new text
                        ' goes where it stood.
                        LastEp.LineDown(1)
                        'We have the start and end points of the function...delete it.
                        If CompToProcess <> -1 Then InsertEp.Delete(LastEp)
                    Else
                        ' Without an existing method, text goes before the class's closing line,
                        ' indented two spaces deeper, so a class closing at four spaces gets six.
                        InsertEp = ce.EndPoint.CreateEditPoint()
                        InsertEp.StartOfLine()
                        CurrentLineText = InsertEp.GetText(InsertEp.LineLength)
                        ma = re.Match(CurrentLineText)
                        Indent = ma.Value & "  "
                    End If
                    If CompToProcess <> -1 Then
                        ' Project Kind picks the syntax: one pair of kinds gets a VB Sub, another
                        ' pair a C#-style method after the using directive is ensured, and the
                        ' last kind a C++-style private member.
                        Select Case modGlobal.CurrentProject.Project.Kind
                            Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                InsertEp.Insert(Indent & "Private Sub ml_UpdateControls()" & vbCrLf)
                            Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                CheckForUsingMultiLang(Pit)
                                InsertEp.Insert(Indent & "private void ml_UpdateControls()" & vbCrLf)
                                InsertEp.Insert(Indent & "{" & vbCrLf)
                            Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
                                InsertEp.Insert(Indent & "private:" & vbCrLf)
                                InsertEp.Insert(Indent & "void ml_UpdateControls()" & vbCrLf)
                                InsertEp.Insert(Indent & "{" & vbCrLf)
                        End Select
                        With modControlsTreeUtil.stControlsGlobal
                            Dim i As Integer
                            ' The rows following the component row, as many as DependentCount
                            ' reports, belong to it; only simple properties and string array
                            ' elements produce assignments.
                            For i = CompToProcess + 1 To CompToProcess + .DependentCount(CompToProcess, 1)
                                Dim NodeType As enumNodeType
                                NodeType = .ItemData(i)
                                If NodeType = enumNodeType.ntSimpleProperty _
                                   OrElse NodeType = enumNodeType.ntStringArrayElement Then
                                    Dim RawCompilerName As String
                                    ' ControlsInfoArray shares the tree's row numbering, giving
                                    ' the target expression and string ID for row i.
                                    Dim ci As ControlsNodeInfo = modGlobal.ControlsInfoArray.GetForIndex(i)
                                    RawCompilerName = ci.CompilerName
                                    Dim FirstString As String
                                    ' Only the first line of the column 3 text is embedded as
                                    ' default, cut at the first CRLF, CR or LF, so "OK" & vbCrLf &
                                    ' "Cancel" becomes "OK".
                                    FirstString = .CellText(i, 3)
                                    Dim VblPos As Integer
                                    VblPos = FirstString.IndexOf(vbCrLf)
                                    If VblPos <> -1 Then
                                        FirstString = FirstString.Substring(0, VblPos)
                                    End If
                                    VblPos = FirstString.IndexOf(ControlChars.Cr)
                                    If VblPos <> -1 Then
                                        FirstString = FirstString.Substring(0, VblPos)
                                    End If
                                    VblPos = FirstString.IndexOf(ControlChars.Lf)
                                    If VblPos <> -1 Then
                                        FirstString = FirstString.Substring(0, VblPos)
                                    End If
                                    Dim CompilerName As String
                                    Select Case modGlobal.CurrentProject.Project.Kind
                                        Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                            ' $this becomes Me, so $this.button1.Text turns into
                                            ' Me.button1.Text, and quotes are doubled for a VB
                                            ' literal: Say "hi" becomes Say ""hi"".
                                            RawCompilerName = Replace(RawCompilerName, "$this", "Me")
                                            Dim MlProperty As String
                                            MlProperty = Replace(FirstString, """", """""")
                                            InsertEp.Insert(Indent & "  " & RawCompilerName & " = ml_string(" & _
                                             ci.StringID & ", """ & MlProperty & """ )" & vbCrLf)
                                        Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                            RawCompilerName = Replace(RawCompilerName, "$this", "this")
                                            Dim MlProperty As String
                                            ' Backslashes are doubled before quotes are escaped,
                                            ' otherwise the backslash added before each quote
                                            ' would be doubled too; a\b"c becomes a\\b\"c.
                                            MlProperty = Replace(Replace(FirstString, "\", "\\"), """", "\""")
                                            InsertEp.Insert(Indent & "  " & RawCompilerName & " = ml.ml_string(" & _
                                             ci.StringID & ", """ & MlProperty & """ ) ;" & vbCrLf)
                                        Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
                                            RawCompilerName = Replace(RawCompilerName, "$this", "this")

                                            ' Member access becomes ->, so $this.button1.Text ends
                                            ' up as this->button1->Text.
                                            CompilerName = Replace(RawCompilerName, ".", "->")
                                            Dim MlProperty As String
                                            MlProperty = Replace(Replace(FirstString, "\", "\\"), """", "\""")
                                            InsertEp.Insert(Indent & "  " & CompilerName & " = ML_STRING(" & _
                                             ci.StringID & ", """ & MlProperty & """ ) ;" & vbCrLf)
                                    End Select
                                End If
                            Next i
                        End With
                        Select Case modGlobal.CurrentProject.Project.Kind
                            Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                InsertEp.Insert(Indent & "End Sub" & vbCrLf)
                            Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                InsertEp.Insert(Indent & "}" & vbCrLf)
                            Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
                                InsertEp.Insert(Indent & "}" & vbCrLf)
                        End Select

                        ' The usUpdated report comes only after the whole method text has been
                        ' written.
                        If Not ( CallBack Is Nothing ) Then
                            CallBack( elementName, enumUpdateStatus.usUpdated )
                        End If
                    End If
                Else
                    If Not ( CallBack Is Nothing ) Then
                        CallBack( elementName, enumUpdateStatus.usNotProcessed )
                    End If
                End If
            End If
        Next ce

    End Sub

End Module

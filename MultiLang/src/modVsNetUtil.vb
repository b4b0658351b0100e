Option Strict Off
Option Explicit On
Module modVSNetUtil
	'==================================================================================
	' Get a TextWindow and Document object for a given PIT
	' Used to read the source code in a code-behind file
	'====================================================================================
    Sub GetTextWindow(ByVal Pit As EnvDTE.ProjectItem, ByRef TW As EnvDTE.TextWindow, ByRef Doc As EnvDTE.Document, ByRef Wnd As EnvDTE.Window, ByRef HasText As Boolean, ByRef WasOpen As Boolean)
        Dim w As EnvDTE.Window
        Dim FileName As String

        'Is this really a "Code" file. No code, no text
        HasText = False
        ' Reset the outputs first so a non-code item comes back with HasText False and no document
        ' or text window.
        WasOpen = False
        TW = Nothing
        Doc = Nothing

        ' Only items with a code model are treated as having text; others leave every output at
        ' its reset value.
        If Not Pit.FileCodeModel Is Nothing Then
            ' A "Code" file
            HasText = True
            FileName = Pit.FileNames(0)
            Doc = Pit.Document
            If Doc Is Nothing Then
                Try
                    ' A failed lookup by file name is caught and treated the same as having no
                    ' document.
                    Doc = oDte.Documents.Item(FileName)
                Catch
                    Doc = Nothing
                End Try
            End If
            If Not Doc Is Nothing Then
                ' If it was open, we may be able to get the TextWindow directly from here
                Dim y As EnvDTE.Window
                ' If the document has several text windows, the last one enumerated is returned.
                For Each y In Doc.Windows
                    If TypeOf y.Object Is EnvDTE.TextWindow Then
                        WasOpen = True
                        Wnd = y
                        TW = Wnd.Object
                    End If
                Next
            End If
            If Not WasOpen Then
                ' The file name is wrapped in quotes so a path containing spaces reaches the
                ' command as one argument.
                oDte.ExecuteCommand("File.OpenFile """ & FileName & """", "")
                ' Document object not available until we have opened it
                Doc = oDte.Documents.Item(FileName)

                ' Try again
                For Each w In Doc.Windows
                    If TypeOf w.Object Is EnvDTE.TextWindow Then
                        Wnd = w
                        TW = Wnd.Object
                    End If
                Next
            End If
        End If
    End Sub

    ' Find a PIT by given file name.
    Function GetPit(ByVal FileName As String) As EnvDTE.ProjectItem
        GetPit = GetPitRecursive(CurrentProject.Project.ProjectItems, FileName)
    End Function

    Private Function GetPitRecursive(ByVal Pits As EnvDTE.ProjectItems, ByVal FileName As String) As EnvDTE.ProjectItem
        Dim Pit As EnvDTE.ProjectItem
        Dim Pit2 As EnvDTE.ProjectItem

        ' is it in the list?
        Try
            ' Item throws when the name is not at this level, so the exception just means "keep
            ' looking".
            Pit = Pits.Item(FileName)
        Catch
            ' no, flag as such
            Pit = Nothing
        End Try

        If Pit Is Nothing Then
            ' No it isnt. Look for nested Pits
            For Each Pit2 In Pits
                If Not Pit2.ProjectItems Is Nothing Then
                    ' Items with no children are skipped, so recursion only enters non-empty
                    ' collections.
                    If Pit2.ProjectItems.Count > 0 Then
                        Pit = GetPitRecursive(Pit2.ProjectItems, FileName)
                        If Not Pit Is Nothing Then Exit For
                    End If
                End If
            Next
        End If

        GetPitRecursive = Pit
    End Function
End Module

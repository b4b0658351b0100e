Imports ADODB
Imports System.Resources
Imports System.Windows.Forms.Design

Module modResXUtil
    Public Sub ExportToResx_AllStr_AllLang()
        ' Exports every language of the current project.
        ExportToResx_AllStr_SelLang(CurrentProject.Languages)
    End Sub

    ''' <summary>
    ''' Runs one query joining each text with its StringID entry, then reuses the recordset through
    ''' Filter: the original language goes to MultiLang.ResX, then each selected language to
    ''' MultiLang.&lt;culture name&gt;.ResX. Each row becomes a resource named by its StringID as
    ''' decimal text. Files are written next to the project file and added to the project when not
    ''' already in it.
    ''' </summary>
    Public Sub ExportToResx_AllStr_SelLang(ByVal SelectedLanguages As System.Collections.ICollection)
        Dim db As Connection
        Dim strSQL As String
        Dim rs As Recordset
        Dim sCode As String
        Dim iCodeID As Integer
        Dim vValue As String
        Dim vConverted As String
        Dim rw As IResourceWriter
        Dim pit As EnvDTE.ProjectItem  ' Project Item
        Dim oCurLang As MyCultureInfo
        Dim xPath As String
        Dim xDir As String
        Dim xFile As String
        Dim objProjectKind As String
        Dim objProjectItem As EnvDTE.ProjectItem

        db = CurrentProject.Pdb
        strSQL = "SELECT T.*, I.SourceCodeString" & _
                 "   FROM GeneralTexts T," & _
                 "                GeneralIDs   I" & _
                 "           WHERE T.StringID = I.StringID "

        ' The recordset stays open across all languages; only its Filter changes, and it is closed
        ' at the end.
        rs = db.Execute(strSQL)

        xPath = CurrentProject.Project.FullName
        xDir = System.IO.Path.GetDirectoryName(xPath)

        xFile = "MultiLang.ResX"

        ' required so that path is not part of the resourcename
        xPath = xDir & "\" & xFile
        If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Exporting to " & xPath & vbCrLf)

        ' If the original language has no rows, no neutral file is written or added, but the
        ' selected languages are still exported.
        rs.Filter = "LanguageID = " & CStr(CurrentProject.OriginalLanguageID)

        If rs.RecordCount > 0 Then

            If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Creating Resource Writer object" & vbCrLf)

            ' The writer class depends on the SmartDeviceProject flag; both are used only through
            ' IResourceWriter.
            If CurrentProject.SmartDeviceProject Then
                rw = New CFResXResourceWriter(xPath)
            Else
                rw = New ResXResourceWriter(xPath)
            End If

            If AddInSettings.ShowDebugMessages Then
                If rw Is Nothing Then
                Else
                    oOutputPane.OutputString("Resource Writer object created." & vbCrLf)
                End If
            End If

            While rs.EOF = False
                iCodeID = rs.Fields("StringID").Value
                sCode = Convert.ToString(iCodeID)

                vConverted = Convert.ToString(rs.Fields("LanguageText").Value)

                ' In C++ and C# projects, rows whose SourceCodeString field is true hold
                ' source-style escapes, which are turned into the real characters, e.g. the two
                ' characters \n become a line feed; other rows and other project kinds are stored
                ' unchanged.
                objProjectKind = CurrentProject.Project.Kind
                Select Case objProjectKind
                        Case PrjKind2.prjKindCpp
                        If rs.Fields("SourceCodeString").Value Then vValue = UnEscapeCPP(vConverted) Else vValue = vConverted
                        Case VSLangProj.PrjKind.prjKindCSharpProject
                    If rs.Fields("SourceCodeString").Value Then vValue = UnEscapeCS(vConverted) Else vValue = vConverted
                        Case Else
                        vValue = vConverted
                End Select

                rw.AddResource(sCode, vValue)

                rs.MoveNext()
            End While

            If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("About to call ResourceWriter.Generate." & vbCrLf)

            ' Generate writes the file and Close releases it, both before the file is added to the
            ' project.
            rw.Generate()
            rw.Close()

            pit = GetPit(xFile)
            ' Only a file not yet in the project is added: in C++ projects under the MlString.h
            ' item, otherwise at project level with build action EmbeddedResource so it is
            ' compiled into the assembly.
            If pit Is Nothing Then
                If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Adding resource file to project." & vbCrLf)
                If CurrentProject.Project.Kind = PrjKind2.prjKindCpp Then
                    objProjectItem = GetPit("MlString.h")
                    pit = objProjectItem.ProjectItems.AddFromFile(xPath)

                Else
                    pit = CurrentProject.Project.ProjectItems.AddFromFile(xPath)
                    pit.Properties.Item("BuildAction").Value = VSLangProj.prjBuildAction.prjBuildActionEmbeddedResource
                End If
            Else

            End If

        End If
        ' Elements of SelectedLanguages are converted to MyCultureInfo as the loop runs.
        For Each oCurLang In SelectedLanguages

            xFile = "MultiLang." & oCurLang.CultureInfo.Name & ".ResX"
            xPath = xDir & "\" & xFile

            If AddInSettings.ShowDebugMessages Then
                oOutputPane.OutputString("Exporting to " & xPath & vbCrLf)
                oOutputPane.OutputString("Creating Resource Writer object" & vbCrLf)
            End If

            If CurrentProject.SmartDeviceProject Then
                rw = New CFResXResourceWriter(xPath)
            Else
                rw = New ResXResourceWriter(xPath)
            End If

            ' Rows of a language are matched by its culture LCID in LanguageID.
            rs.Filter = "LanguageID = " & CStr(oCurLang.CultureInfo.LCID)

            ' For a language without rows nothing is generated or added to the project.
            If rs.RecordCount > 0 Then
                While rs.EOF = False
                    iCodeID = rs.Fields("StringID").Value
                    sCode = Convert.ToString(iCodeID)

                    vConverted = Convert.ToString(rs.Fields("LanguageText").Value)

                    objProjectKind = CurrentProject.Project.Kind
                    Select Case objProjectKind
                        Case PrjKind2.prjKindCpp
                            If rs.Fields("SourceCodeString").Value Then vValue = UnEscapeCPP(vConverted) Else vValue = vConverted
                    Case VSLangProj.PrjKind.prjKindCSharpProject
                        If rs.Fields("SourceCodeString").Value Then vValue = UnEscapeCS(vConverted) Else vValue = vConverted
                    Case Else
                            vValue = vConverted
                    End Select

                    rw.AddResource(sCode, vValue)

                    rs.MoveNext()
                End While

                If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("About to call ResourceWriter.Generate." & vbCrLf)

                rw.Generate()
                rw.Close()

                pit = GetPit(xFile)

                If pit Is Nothing Then
                    If AddInSettings.ShowDebugMessages Then oOutputPane.OutputString("Adding resource file to project." & vbCrLf)
                    If CurrentProject.Project.Kind = PrjKind2.prjKindCpp Then
                        objProjectItem = GetPit("MlString.h")
                        pit = objProjectItem.ProjectItems.AddFromFile(xPath)
                    Else
                        pit = CurrentProject.Project.ProjectItems.AddFromFile(xPath)
                        pit.Properties.Item("BuildAction").Value = VSLangProj.prjBuildAction.prjBuildActionEmbeddedResource
                    End If
                Else
                End If

            End If

        Next
        ' The connection comes from CurrentProject.Pdb and is left open; only the recordset is
        ' released.
        rs.Close()
        rs = Nothing
    End Sub
End Module

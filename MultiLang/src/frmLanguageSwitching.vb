Imports EnvDTE
Imports VSLangProj
Imports System.Text.RegularExpressions

''' <summary>
''' Dialog that lists the forms and controls of the current project in stComponents and the four
''' add/remove steps in stActions. The Add and Remove buttons run only the steps and components
''' whose checkbox is on, and each step writes its result into the status columns.
''' </summary>
Public Class frmLanguageSwitching

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Enumerations "

    ' Rows for stActions
    Private Enum enumActionsRows
        ''' <summary>
        ''' Each value is the row index of the step in stActions, so the order must match the
        ''' AddItem calls in InitActionList. btAdd_Click and btRemove_Click read and write the rows
        ''' by these indexes, so adding or reordering steps means changing both places.
        ''' </summary>
        rowMlUpdateControls = 0
        rowProjectMLRuntime = 1
        rowReferenceMLRuntime = 2
        rowLanguageChangedHandler = 3
    End Enum

    ' Columns for stActions and stComponents
    Private Enum enumActionsColumns
        colAction = 0
        colSelect = 1
        colDone = 2
    End Enum
    ''' <summary>
    ''' colSelect has the same value (1) as in enumActionsColumns. In both lists the selection state
    ''' is stored as CellItemData in that column: 1 means on, 0 means off.
    ''' </summary>
    Private Enum enumComponentsColumns
        colName = 0
        colSelect = 1
        colMlUpdateControls = 2
        colAddHandler = 3
    End Enum

    ' Images in ilCheckMarks
    ' IMPLEMENTATION TIP:
    ' Change the name of one member to the same name as another whenever
    ' two images are identical. That way Visual Basic will
    ' recognise editing either one as a change to both.
    Private Enum enumCheckmarkImages
        ''' <summary>
        ''' Each value is an index into ilCheckMarks.Images, so the order must match the images in
        ''' the list.
        ''' </summary>
        ciTick = 0
        ciCross = 1
        ciQuestion = 2
        ciDash = 3
    End Enum

    ' Images in ilCheckBoxes
    ' IMPLEMENTATION TIP:
    ' Change the name of one member to the same name as another whenever
    ' two images are identical. That way Visual Basic will
    ' recognise editing either one as a change to both.
    Private Enum enumCheckBoxImages
        ''' <summary>
        ''' Each value is an index into ilCheckBoxes.Images, so the order must match the images in
        ''' the list.
        ''' </summary>
        cbiChecked = 0
        cbiUnchecked = 1
    End Enum

#End Region

#Region " Declarations "

    ' mstControls is the stControls parameter passed to AddSupport
    Private mstControls As AxSftTree.AxSftTree

    ' Singleton for AddRuntimeLanguageSwitching()
    Private mMLRuntimeProject As EnvDTE.Project

    ' COM interface objects for setting action status
    Private mGreenCheck As stdole.StdPicture
    Private mRedCross As stdole.StdPicture
    Private mDash As stdole.StdPicture
    Private mChecked As stdole.StdPicture
    Private mUnchecked As stdole.StdPicture

#End Region

#Region " Subs and Functions "

    ''' <summary>
    ''' These pictures must be built before the lists are filled, because InitActionList and
    ''' InitComponentList assign mChecked, mRedCross and mGreenCheck to cells. A picture field that
    ''' has not been set yet is Nothing.
    ''' </summary>
    Public Function AddSupport(ByVal stControls As AxSftTree.AxSftTree) As DialogResult

        ' Store the stControls parameter
        mstControls = stControls

        ' Set up the COM interface objects for setting action status
        mGreenCheck = OLECvt.ToOLEPic(ilCheckMarks.Images(enumCheckmarkImages.ciTick))
        mRedCross = OLECvt.ToOLEPic(ilCheckMarks.Images(enumCheckmarkImages.ciCross))
        mDash = OLECvt.ToOLEPic(ilCheckMarks.Images(enumCheckmarkImages.ciDash))
        mChecked = OLECvt.ToOLEPic(ilCheckBoxes.Images(enumCheckBoxImages.cbiChecked))
        mUnchecked = OLECvt.ToOLEPic(ilCheckBoxes.Images(enumCheckBoxImages.cbiUnchecked))

        ' Initialise the lists
        InitActionList()
        ' Both lists start with every row selected, and the component statuses show what the code
        ' holds before anything runs.
        InitComponentList()

        ' Show the dialog
        Dim iResult As DialogResult = Me.ShowDialog
        ' ShowDialog blocks until the dialog closes, so the stored tree is released only after
        ' every button handler has finished.
        mstControls = Nothing

        Return iResult

    End Function

    ''' <summary>
    ''' Lists one row per form or control class in each item of the current project, named by the
    ''' class name. Later steps find their row by exact name. If two classes have the same name,
    ''' they all map to the first row.
    ''' </summary>
    Private Sub InitComponentList()

        ' Initialise the component list

        Dim aiTextPoint As EnvDTE.TextPoint
        Dim aid As EnvDTE.EditPoint
        Dim bid As EnvDTE.EditPoint
        Dim iEndPoint As EnvDTE.TextPoint

        Dim cEle As EnvDTE.CodeElement
        Dim cfEle As EnvDTE.CodeElement
        Dim sName As String
        Dim iIndex As Integer
        Dim oPit As EnvDTE.ProjectItem
        Dim oCodeClass As EnvDTE.CodeClass
        Dim oVCCodeClass As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim oTextRanges As EnvDTE.TextRanges
        Dim bFound As Boolean

        With stComponents

            ' BulkUpdate stays on while rows are added and is turned off at the end, so the tree
            ' is not redrawn for each row.
            .BulkUpdate = True

            ' Remove previous list
            .Clear()

            ' List all forms / controls in the current project
            For Each oPit In New clsProjectItemArray(CurrentProject.Project)
                ' One project item can hold several classes, and only those that pass
                ' IsCodeElementFormOrControl get a row.
                For Each cEle In New clsClassArray(oPit)
                    If IsCodeElementFormOrControl(cEle) = True Then

                        ' Extract component details
                        If TypeOf cEle Is EnvDTE.CodeClass Then
                            oCodeClass = CType(cEle, EnvDTE.CodeClass)
                            sName = oCodeClass.Name
                            aiTextPoint = oCodeClass.StartPoint
                            iEndPoint = oCodeClass.EndPoint
                        ElseIf TypeOf cEle Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                            oVCCodeClass = CType(cEle, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                            sName = oVCCodeClass.Name
                            aiTextPoint = oVCCodeClass.StartPoint
                            iEndPoint = oVCCodeClass.EndPoint
                        End If

                        ' Add a row to the list
                        ' The colName column contains the name of the component
                        iIndex = .AddItem(sName)
                        ' The colSelect column contains the selection checkbox and the CellItemData state to store the select state (on or off)
                        .CellPicture(iIndex, enumComponentsColumns.colSelect) = mChecked
                        .CellItemData(iIndex, enumComponentsColumns.colSelect) = 1 ' On

                        ' Search for ml_UpdateControls
                        ' The colMlUpdateControls column contains the current status of ml_UpdateControls:
                        ' green tick if ml_UpdateControls is present, red cross if not
                        cfEle = FindFunctionRecursive2(cEle, "ml_UpdateControls")
                        ' This search is by name only, so any member found by
                        ' FindFunctionRecursive2 under that name counts as present.
                        If cfEle Is Nothing Then
                            .CellText(iIndex, enumComponentsColumns.colMlUpdateControls) = "Missing"
                            .CellPicture(iIndex, enumComponentsColumns.colMlUpdateControls) = mRedCross
                        Else
                            .CellText(iIndex, enumComponentsColumns.colMlUpdateControls) = "Present"
                            .CellPicture(iIndex, enumComponentsColumns.colMlUpdateControls) = mGreenCheck
                        End If

                        ' Search for AddHandler TypeName.LanguageChanged
                        ' The colAddHandler column contains the current status of AddHandler TypeName.LanguageChanged:
                        ' green tick if AddHandler is present, red cross if not

                        ' It searches for AddHandler TypeName.LanguageChanged where TypeName is any
                        ' combination of letters, digits and underscores
                        aid = aiTextPoint.CreateEditPoint

                        Select Case CurrentProject.Project.Kind
                            Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                ' FindPattern searches forward from the start of the class. It can
                                ' match past the end of the class, in later code of the same file,
                                ' so the test below accepts a match only if its end point lies
                                ' before the class end.
                                bFound = aid.FindPattern("AddHandler.*LanguageChanged", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                            Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                bFound = aid.FindPattern("LanguageChanged.*LanguageChangedDelegate", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                            ' Managed C++ uses the same pattern as the second pair of kinds,
                            ' because both get the LanguageChanged += ...LanguageChangedDelegate
                            ' form inserted.
                            Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" ' Managed C++
                                bFound = aid.FindPattern("LanguageChanged.*LanguageChangedDelegate", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                        End Select
                        If bFound = True AndAlso bid.LessThan(iEndPoint) = True Then
                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Present"
                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mGreenCheck
                        Else
                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Missing"
                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mRedCross
                        End If

                    End If

                Next cEle
            Next oPit

            ' Resize the colName column to fit the widest entry
            .MakeColumnOptimal(-1)
            ' Fix any horizontal scroll bug
            .RecalcHorizontalExtent()

            .BulkUpdate = False

        End With

    End Sub


    ''' <summary>
    ''' Adds the four step rows in the order set by enumActionsRows and shows the present state of
    ''' the project and of the reference.
    ''' </summary>
    Private Sub InitActionList()

        ' Initialise the action list

        Dim aoProject As EnvDTE.Project
        Dim iIndex As Integer
        Dim bFound As Boolean

        With stActions

            ' Add ml_UpdateControls

            ' Add the row
            iIndex = .AddItem("Add ml_UpdateControls()")
            ' Set the select checkbox and select state of the row
            .CellPicture(iIndex, enumActionsColumns.colSelect) = mChecked
            .CellItemData(iIndex, enumActionsColumns.colSelect) = 1 ' On

            ' Add MLRuntime project

            ' Add the row
            iIndex = .AddItem("Add project MLRuntime")
            ' Set the select checkbox and select state of the row
            .CellPicture(iIndex, enumActionsColumns.colSelect) = mChecked
            .CellItemData(iIndex, enumActionsColumns.colSelect) = 1 ' On
            ' Set the current status and keep a pointer to the object
            bFound = False
            ' The match is case-insensitive and the first match wins. The project found here is
            ' kept so that the reference step can use it even if the project step is not selected.
            For Each aoProject In oDTE.Solution.Projects
                If String.Compare(aoProject.Name, "MLRuntime", True) = 0 Then
                    mMLRuntimeProject = aoProject
                    .CellText(iIndex, enumActionsColumns.colDone) = "Present"
                    bFound = True
                    Exit For
                End If
            Next aoProject
            If bFound = False Then
                .CellText(iIndex, enumActionsColumns.colDone) = "Not present"
            End If

            ' Add reference to MLRuntime

            ' Add the row
            iIndex = .AddItem("Add reference to MLRuntime")
            ' Set the select checkbox and select state of the row
            .CellPicture(iIndex, enumActionsColumns.colSelect) = mChecked
            .CellItemData(iIndex, enumActionsColumns.colSelect) = 1 ' On
            ' Set the current status
            Select Case CurrentProject.Project.Kind
                ' For any other project kind, the status cell of this row stays empty.
                Case _
                    "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", _
                    "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}", _
                    "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                    "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                    "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" ' Managed C++
                    Dim otf As VSLangProj.VSProject = TryCast(CurrentProject.Project.Object, VSLangProj.VSProject)
                    If otf Is Nothing Then Exit Select
                    Dim oai As VSLangProj.Reference
                    bFound = False
                    For Each oai In otf.References
                        If String.Compare(oai.Name, "MLRuntime", True) = 0 Then
                            .CellText(iIndex, enumActionsColumns.colDone) = "Present"
                            bFound = True
                            Exit For
                        End If
                    Next oai
                    If bFound = False Then
                        .CellText(iIndex, enumActionsColumns.colDone) = "Not present"
                    End If

            End Select

            ' Register handlers for LanguageChanged

            ' Add the row
            iIndex = .AddItem("Register handlers for LanguageChanged event")
            ' Set the select checkbox and select state of the row
            .CellPicture(iIndex, enumActionsColumns.colSelect) = mChecked
            .CellItemData(iIndex, enumActionsColumns.colSelect) = 1 ' On

        End With

    End Sub


    ''' <summary>
    ''' Toggles the checkbox picture and the stored state of one step row. Only the state in
    ''' CellItemData is read when the steps run, so both must change together.
    ''' </summary>
    Private Sub stActions_ItemClick(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ItemClickEvent) Handles stActions.ItemClick

        ' Handle item click for action list e.g. clicks in the selection checkbox in the colSelect column store the
        ' state (on or off) in the CellItemData array

        Dim iSelected As Integer
        Dim frm As frmError

        Try
            With stActions

                ' Check that the click was on a valid row, that it was on the left mouse button (1) and that it was in a cell (10)
                If e.index <> -1 AndAlso e.button = 1 AndAlso e.areaType = 10 Then

                    ' If the click was on the selection checkbox get the cell item data (state) - only click row in this column
                    ' is the select checkbox
                    If e.colNum = enumActionsColumns.colSelect Then
                        ' The test uses the stored number, so any nonzero value counts as
                        ' selected.
                        iSelected = CInt(.CellItemData(e.index, enumActionsColumns.colSelect))
                        ' Slect currently select, so turn off select
                        If iSelected Then
                            .CellPicture(e.index, enumActionsColumns.colSelect) = mUnchecked
                            ' Clear select flag
                            .CellItemData(e.index, enumActionsColumns.colSelect) = 0
                            ' Slect currently select, so turn on select
                        Else
                            .CellPicture(e.index, enumActionsColumns.colSelect) = mChecked
                            ' Set select flag
                            .CellItemData(e.index, enumActionsColumns.colSelect) = 1 ' On
                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            ' Display an error if any
            frm = New frmError
            frm.ShowError(ex, "Unhandled error")
        End Try

    End Sub


    ''' <summary>
    ''' Runs the selected steps in row order. The project step runs before the reference step
    ''' because AddReferenceMlRuntime needs mMLRuntimeProject, which AddProjectMlRuntime sets when
    ''' it finds or adds the project. The handler step runs last because the inserted statement
    ''' refers to ml_UpdateControls.
    ''' </summary>
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click

        ' Add support to a project

        Dim frm As frmError
        Dim iSelected As Integer

        Try
            Cursor = Cursors.WaitCursor

            ' Re-initialise the action status columns 

            stActions.CellPictureH(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone) = 0
            stActions.CellPictureH(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = 0
            stActions.CellPictureH(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = 0
            stActions.CellPictureH(enumActionsRows.rowLanguageChangedHandler, enumActionsColumns.colDone) = 0
            stActions.CellText(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone) = ""
            stActions.CellText(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = ""
            stActions.CellText(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = ""
            stActions.CellText(enumActionsRows.rowLanguageChangedHandler, enumActionsColumns.colDone) = ""

            ' Add ml_UpdateControls if enabled

            iSelected = CInt(stActions.CellItemData(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colSelect))
            ' If a step throws, the Catch stops all later steps. Statuses already written stay as
            ' they are.
            If iSelected <> 0 Then
                Me.AddMlUpdateControls()
            End If

            ' Add the MLRuntime project if enabled

            iSelected = CInt(stActions.CellItemData(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colSelect))
            If iSelected <> 0 Then
                Me.AddProjectMlRuntime()
            End If

            ' Add reference to MLRuntime if enabled

            iSelected = CInt(stActions.CellItemData(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colSelect))
            If iSelected <> 0 Then
                Me.AddReferenceMlRuntime()
            End If

            ' Add the AddHandler statement if enabled

            iSelected = CInt(stActions.CellItemData(enumActionsRows.rowLanguageChangedHandler, enumActionsColumns.colSelect))
            If iSelected <> 0 Then
                Me.AddAddHandlerStatement()
            End If

        Catch ex As Exception
            ' Display an error if any
            frm = New frmError
            frm.ShowError(ex, "Unhandled error")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs over every project item and leaves the per-component selection to the callbacks. The
    ''' step row gets a green tick once the loop completes, whatever each component reported.
    ''' </summary>
    Private Sub AddMlUpdateControls()

        ' Add ml_UpdateControls

        Dim oPit As EnvDTE.ProjectItem

        For Each oPit In New clsProjectItemArray(CurrentProject.Project)
            ' IsComponentSelected and ShowCheckMark are passed as callbacks, so the shared routine
            ' can read and update stComponents without knowing this form.
            AddMlUpdateControlsProjectItemEx(oPit, AddressOf IsComponentSelected, AddressOf ShowCheckMark)
        Next oPit

        ' Set status to done

        stActions.CellPicture(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone) = mGreenCheck

    End Sub

    ''' <summary>
    ''' Callback for the add routine that updates the ml_UpdateControls column of the named
    ''' component. Only usUpdated and usNotProcessed change the row, and any other status leaves the
    ''' row as it was. A name that is not in the list is ignored.
    ''' </summary>
    Private Sub ShowCheckMark(ByVal Name As String, ByVal Status As modCodeModel.enumUpdateStatus)

        ' Set the current status of a component if found

        Dim stTree = stComponents
        Dim iRow As Integer

        ' The first argument is the row to start from. Its value is 0, so the search covers the
        ' whole list.
        iRow = stTree.FindStringExact(enumActionsRows.rowMlUpdateControls, enumComponentsColumns.colName, Name)
        If iRow <> -1 Then
            Select Case Status
                Case enumUpdateStatus.usUpdated
                    stTree.CellText(iRow, enumComponentsColumns.colMlUpdateControls) = "Updated"
                    stTree.CellPicture(iRow, enumComponentsColumns.colMlUpdateControls) = mGreenCheck
                Case enumUpdateStatus.usNotProcessed
                    stTree.CellText(iRow, enumComponentsColumns.colMlUpdateControls) = "Not processed"
                    stTree.CellPicture(iRow, enumComponentsColumns.colMlUpdateControls) = mDash
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Callback that reports whether the named component is selected. A name that has no row
    ''' returns False, so that component is skipped.
    ''' </summary>
    Private Function IsComponentSelected(ByVal Name As String) As Boolean

        ' Check if a component is selected

        Dim stTree = stComponents
        Dim iRow As Integer
        Dim iSelected As Integer

        IsComponentSelected = False

        iRow = stTree.FindStringExact(enumActionsRows.rowMlUpdateControls, enumComponentsColumns.colName, Name)
        If iRow <> -1 Then
            iSelected = CInt(stTree.CellItemData(iRow, enumComponentsColumns.colSelect))
            If iSelected <> 0 Then
                IsComponentSelected = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Runs the selected remove steps in row order, in the same way as btAdd_Click. Statuses are
    ''' reset first, and an exception stops the remaining steps.
    ''' </summary>
    Private Sub btRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemove.Click

        ' Remove support from the project

        Dim frm As frmError
        Dim iSelected As Integer

        Try
            Cursor = Cursors.WaitCursor

            ' Re-initialise the action status columns 

            stActions.CellPictureH(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone) = 0
            stActions.CellPictureH(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = 0
            stActions.CellPictureH(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = 0
            stActions.CellPictureH(enumActionsRows.rowLanguageChangedHandler, enumActionsColumns.colDone) = 0
            stActions.CellText(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone) = ""
            stActions.CellText(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = ""
            stActions.CellText(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = ""
            stActions.CellText(enumActionsRows.rowLanguageChangedHandler, enumActionsColumns.colDone) = ""

            ' Remove ml_UpdateControls if enabled

            iSelected = CInt(stActions.CellItemData(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colSelect))
            If iSelected <> 0 Then
                Me.RemoveMlUpdateControls()
            End If

            ' Remove MLRuntime project if enabled

            iSelected = CInt(stActions.CellItemData(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colSelect))
            If iSelected <> 0 Then
                Me.RemoveProjectMlRuntime()
            End If

            ' Remove reference to MLRuntime if enabled

            iSelected = CInt(stActions.CellItemData(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colSelect))
            If iSelected <> 0 Then
                Me.RemoveReferenceMlRuntime()
            End If

            ' Remove AddHandler if enabled

            iSelected = CInt(stActions.CellItemData(enumActionsRows.rowLanguageChangedHandler, enumActionsColumns.colSelect))
            If iSelected <> 0 Then
                Me.RemoveAddHandlerStatement()
            End If

        Catch ex As Exception
            ' Display an error if any
            frm = New frmError
            frm.ShowError(ex, "Unhandled error")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The step row gets a green tick once every project item has been visited, whatever each
    ''' component reported.
    ''' </summary>
    Private Sub RemoveMlUpdateControls()

        ' Remove ml_UpdateControls

        Dim oPit As EnvDTE.ProjectItem

        For Each oPit In New clsProjectItemArray(CurrentProject.Project)
            RemoveMlUpdateControlsProjectItem(oPit)
        Next oPit

        ' Set status to done

        stActions.CellPicture(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone) = mGreenCheck

    End Sub

    ''' <summary>
    ''' Deletes the ml_UpdateControls member from each selected form or control, and marks
    ''' unselected ones "Not processed" with a dash.
    ''' </summary>
    Private Sub RemoveMlUpdateControlsProjectItem(ByVal Pit As EnvDTE.ProjectItem)

        ' Remove ml_UpdateControls from  one component if it is selected

        Dim cEle As EnvDTE.CodeElement
        Dim cfEle As EnvDTE.CodeElement
        Dim sName As String
        Dim iIndex As Integer
        Dim oCodeClass As EnvDTE.CodeClass
        Dim ovcCodeClass As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim ioID As Integer
        Dim aid As EnvDTE.EditPoint
        Dim cid As EnvDTE.EditPoint

        For Each cEle In New clsClassArray(Pit)
            If IsCodeElementFormOrControl(cEle) = True Then

                ' Extract component name
                If TypeOf cEle Is EnvDTE.CodeClass Then
                    oCodeClass = CType(cEle, EnvDTE.CodeClass)
                    sName = oCodeClass.Name
                ElseIf TypeOf cEle Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                    ovcCodeClass = CType(cEle, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                    sName = ovcCodeClass.Name
                End If

                With stComponents

                    ' Find the row
                    iIndex = .FindStringExact(enumActionsRows.rowMlUpdateControls, enumComponentsColumns.colName, sName)
                    If iIndex <> -1 Then

                        ' Exclude unselected rows
                        ioID = CInt(.CellItemData(iIndex, enumComponentsColumns.colSelect))
                        If ioID <> 0 Then

                            ' Find the ml_UpdateControls function and delete it
                            cfEle = FindFunctionRecursive2(cEle, "ml_UpdateControls")
                            If cfEle Is Nothing Then
                                .CellText(iIndex, enumComponentsColumns.colMlUpdateControls) = "Missing"
                                .CellPicture(iIndex, enumComponentsColumns.colMlUpdateControls) = mRedCross
                            Else
                                aid = cfEle.StartPoint.CreateEditPoint
                                aid.StartOfLine()
                                cid = cfEle.EndPoint.CreateEditPoint
                                cid.StartOfLine()
                                cid.LineDown()
                                ' Remove the text
                                aid.Delete(cid)

                                ' Mark removed
                                .CellText(iIndex, enumComponentsColumns.colMlUpdateControls) = "Removed"
                                ' A red cross here means the member is now absent, which matches
                                ' its meaning in InitComponentList.
                                .CellPicture(iIndex, enumComponentsColumns.colMlUpdateControls) = mRedCross
                            End If

                        Else
                            .CellText(iIndex, enumComponentsColumns.colMlUpdateControls) = "Not processed"
                            .CellPicture(iIndex, enumComponentsColumns.colMlUpdateControls) = mDash
                        End If

                    End If

                End With

            End If

        Next cEle

    End Sub

    ''' <summary>
    ''' Finds the project named MLRuntime in the solution or adds it from a template file. Either
    ''' way, mMLRuntimeProject then refers to it for the reference step.
    ''' </summary>
    Private Sub AddProjectMlRuntime()

        ' Add MLRuntime project

        Dim bFound As Boolean
        Dim aoProject As EnvDTE.Project
        Dim sSrc As String
        Dim sTemplateFile As String = ""

        ' Check if the MLRuntime project is present
        bFound = False
        For Each aoProject In oDTE.Solution.Projects
            If String.Compare(aoProject.Name, "MLRuntime", True) = 0 Then
                mMLRuntimeProject = aoProject
                bFound = True
                Exit For
            End If
        Next aoProject

        If bFound = True Then
            ' Set status to already present
            stActions.CellPicture(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = mGreenCheck
            stActions.CellText(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = "Already present"
        Else
            ' Add the project from file

            sSrc = CurrentProject.Project.Kind

            ' The template depends on the project kind and on the version string of the
            ' environment. Exactly "7.00" selects the 2002 setting, and any other value selects
            ' the 2003 setting. Managed C++ uses the same templates as the second pair of kinds.
            Select Case sSrc
                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                    If oDTE.Version = "7.00" Then
                        sTemplateFile = AddInSettings.VB2002MLRuntimeTemplate
                    Else
                        sTemplateFile = AddInSettings.VB2003MLRuntimeTemplate
                    End If

                Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                    If oDTE.Version = "7.00" Then
                        sTemplateFile = AddInSettings.CS2002MLRuntimeTemplate
                    Else
                        sTemplateFile = AddInSettings.CS2003MLRuntimeTemplate
                    End If

                Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" ' Managed C++
                    If oDTE.Version = "7.00" Then
                        sTemplateFile = AddInSettings.CS2002MLRuntimeTemplate
                    Else
                        sTemplateFile = AddInSettings.CS2003MLRuntimeTemplate
                    End If

            End Select

            If sTemplateFile.Length Then
                ' The second argument False adds the project to the open solution instead of
                ' closing that solution first.
                mMLRuntimeProject = oDTE.Solution.AddFromFile(sTemplateFile, False)

                ' Set status to added
                stActions.CellPicture(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = mGreenCheck
                stActions.CellText(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = "Added"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the first project named MLRuntime, compared case-insensitively, from the solution.
    ''' </summary>
    Private Sub RemoveProjectMlRuntime()

        ' Remove MLRuntime project

        Dim bFound As Boolean
        Dim aoProject As EnvDTE.Project

        ' Check if the MLRuntime project is present
        bFound = False
        For Each aoProject In oDTE.Solution.Projects
            If String.Compare(aoProject.Name, "MLRuntime", True) = 0 Then
                bFound = True
                ' The loop exits right after Remove, so the enumeration does not continue over the
                ' changed Projects collection.
                oDTE.Solution.Remove(aoProject)
                mMLRuntimeProject = Nothing
                stActions.CellPicture(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = mGreenCheck
                stActions.CellText(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = "Removed"
                Exit For
            End If
        Next aoProject

        ' A missing project also gets a green tick, because the wanted end state, no MLRuntime
        ' project, already holds.
        If bFound = False Then
            ' Set status to not present
            stActions.CellPicture(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = mGreenCheck
            stActions.CellText(enumActionsRows.rowProjectMLRuntime, enumActionsColumns.colDone) = "Not present"
        End If

    End Sub

    ''' <summary>
    ''' Adds a project reference to MLRuntime in the current project if it is not already present.
    ''' The existing-reference check compares the reference name case-insensitively.
    ''' </summary>
    Private Sub AddReferenceMlRuntime()

        ' Add reference to MLRuntime

        Dim otf As VSLangProj.VSProject
        Dim oai As VSLangProj.Reference
        Dim bFound As Boolean

        ' Check if the reference is present
        Select Case CurrentProject.Project.Kind
            Case _
                "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", _
                "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}", _
                "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" ' Managed C++

                otf = TryCast(CurrentProject.Project.Object, VSLangProj.VSProject)
                If otf Is Nothing Then Exit Select

                bFound = False
                For Each oai In otf.References
                    If String.Compare(oai.Name, "MLRuntime", True) = 0 Then
                        bFound = True
                        Exit For
                    End If
                Next oai

                If bFound = True Then

                    ' Set status to already present
                    stActions.CellPicture(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = mGreenCheck
                    stActions.CellText(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = "Already present"
                Else
                    ' mMLRuntimeProject is Nothing unless InitActionList or AddProjectMlRuntime
                    ' found or added the project. In that case no reference is added, and the row
                    ' shows text without a picture.
                    If mMLRuntimeProject Is Nothing Then

                        ' Set status to project not found
                        stActions.CellText(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = "Project not found"
                    Else
                        ' Add reference
                        otf.References.AddProject(mMLRuntimeProject)

                        ' Set status to added
                        stActions.CellPicture(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = mGreenCheck
                        stActions.CellText(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = "Added"
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Removes the first reference named MLRuntime. The row reads "Removed" even when no such
    ''' reference existed.
    ''' </summary>
    Private Sub RemoveReferenceMlRuntime()

        ' Remove reference to MLRuntime

        Dim otf As VSLangProj.VSProject
        Dim oai As VSLangProj.Reference

        Select Case CurrentProject.Project.Kind
            Case _
                "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", _
                "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}", _
                "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                "{20D4826A-C6FA-45db-90F4-C717570B9F32}", _
                "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" ' Managed C++

                otf = TryCast(CurrentProject.Project.Object, VSLangProj.VSProject)
                If otf Is Nothing Then Exit Select

                ' Remove the reference if present
                For Each oai In otf.References
                    If String.Compare(oai.Name, "MLRuntime", True) = 0 Then
                        ' The loop exits right after Remove, so the enumeration does not continue
                        ' over the changed References collection.
                        oai.Remove()
                        Exit For
                    End If
                Next oai

                ' Set status to removed
                stActions.CellPicture(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = mGreenCheck
                stActions.CellText(enumActionsRows.rowReferenceMLRuntime, enumActionsColumns.colDone) = "Removed"
        End Select

    End Sub

    ''' <summary>
    ''' The step row gets a green tick once every project item has been visited, whatever each
    ''' component reported.
    ''' </summary>
    Private Sub AddAddHandlerStatement()

        ' Add an AddHandler statement

        Dim oPit As EnvDTE.ProjectItem

        For Each oPit In New clsProjectItemArray(CurrentProject.Project)
            AddAddHandlerStatementProjectItem(oPit)
        Next oPit

        ' Set status to done
        stActions.CellPicture(enumActionsRows.rowLanguageChangedHandler, enumActionsColumns.colDone) = mGreenCheck

    End Sub

    ''' <summary>
    ''' Inserts the LanguageChanged handler registration into the constructor of each selected form
    ''' or control that does not already have one. Kinds other than the three known groups are
    ''' marked "Not supported for this project type".
    ''' </summary>
    Private Sub AddAddHandlerStatementProjectItem(ByVal Pit As EnvDTE.ProjectItem)

        ' Add an AddHander statement for a form / control if required

        Dim cEle As EnvDTE.CodeElement
        Dim cfEle As EnvDTE.CodeElement
        Dim sName As String
        Dim iIndex As Integer
        Dim oCodeClass As EnvDTE.CodeClass
        Dim ovcCodeClass As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim iStartPoint As EnvDTE.TextPoint
        Dim iEndPoint As EnvDTE.TextPoint
        Dim ioID As Integer
        Dim aid As EnvDTE.EditPoint
        Dim bid As EnvDTE.EditPoint
        Dim bFound As Boolean
        Dim sExistingCode As EnvDTE.TextRanges
        Dim sLineText As String
        Dim rxSpace As New Regex("^\s*")
        Dim mSpace As Match
        Dim sIndent As String

        For Each cEle In New clsClassArray(Pit)
            If IsCodeElementFormOrControl(cEle) = True Then

                ' Extract component name
                If TypeOf cEle Is EnvDTE.CodeClass Then
                    oCodeClass = CType(cEle, EnvDTE.CodeClass)
                    sName = oCodeClass.Name
                    iStartPoint = oCodeClass.StartPoint
                    iEndPoint = oCodeClass.EndPoint
                ElseIf TypeOf cEle Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                    ovcCodeClass = CType(cEle, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                    sName = ovcCodeClass.Name
                    iStartPoint = ovcCodeClass.StartPoint
                    iEndPoint = ovcCodeClass.EndPoint
                End If

                With stComponents

                    ' Find the row
                    iIndex = .FindStringExact(enumActionsRows.rowMlUpdateControls, enumComponentsColumns.colName, sName)
                    If iIndex <> -1 Then

                        ' Exclude unselected rows
                        ioID = CInt(.CellItemData(iIndex, enumComponentsColumns.colSelect))
                        If ioID <> 0 Then

                            ' Search for an AddHandler statement in the form

                            aid = iStartPoint.CreateEditPoint

                            Select Case CurrentProject.Project.Kind
                                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                    bFound = aid.FindPattern("AddHandler.*LanguageChanged", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                                Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                    bFound = aid.FindPattern("LanguageChanged.*LanguageChangedDelegate", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                                Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" ' Managed C++
                                    bFound = aid.FindPattern("LanguageChanged.*LanguageChangedDelegate", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                            End Select
                            ' The same search and class-end check as in InitComponentList is used,
                            ' so a registration found here is one the status column also counts as
                            ' present.
                            If bFound = True AndAlso bid.LessThan(iEndPoint) = True Then

                                ' Already had the AddHandler statement
                                .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Already present"
                                .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mGreenCheck

                            Else
                                ' Add an AddHandler statement

                                Select Case CurrentProject.Project.Kind

                                    Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"

                                        ' Find the New() method
                                        cfEle = FindFunctionRecursive2(cEle, "New")
                                        If cfEle Is Nothing Then

                                            ' The New() method was not found (should be improbable)
                                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "New() not found"
                                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mRedCross
                                        Else
                                            ' Found the New() method

                                            ' Calculate the statement indentation
                                            aid = cfEle.EndPoint.CreateEditPoint
                                            aid.StartOfLine()
                                            Do
                                                aid.LineUp()
                                                sLineText = aid.GetText(aid.LineLength)
                                                mSpace = rxSpace.Match(sLineText)
                                            Loop While mSpace.Length >= aid.LineLength

                                            ' Add the AddHandler statement
                                            sIndent = mSpace.Value
                                            ' This moves back down to the start of the End Sub
                                            ' line. Inserting there with a trailing line break
                                            ' places the statement as the last line of New and
                                            ' pushes End Sub down one line.
                                            aid.LineDown()
                                            aid.Insert(sIndent & "AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls" & vbCrLf)
                                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Added"
                                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mGreenCheck
                                        End If

                                    Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"

                                        ' Find the Form constructor
                                        cfEle = FindFunctionRecursive2(cEle, cEle.Name)
                                        If cfEle Is Nothing Then

                                            ' The Form constructor was not found (should be improbable)
                                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Constructor not found"
                                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mRedCross
                                        Else
                                            ' Found the Form constructor

                                            ' Calculate the statement indentation
                                            aid = cfEle.EndPoint.CreateEditPoint
                                            ' Here the indent comes from the line holding the end
                                            ' of the constructor, normally its closing brace, plus
                                            ' two spaces. For example, a brace at four spaces
                                            ' gives a statement at six. The text goes in at the
                                            ' start of that line, so it lands just before the
                                            ' brace.
                                            aid.StartOfLine()
                                            sLineText = aid.GetText(aid.LineLength)
                                            mSpace = rxSpace.Match(sLineText)
                                            sIndent = mSpace.Value & "  "

                                            ' Add the AddHandler statement
                                            aid.Insert(sIndent & "MLRuntime.MLRuntime.LanguageChanged += new MLRuntime.MLRuntime.LanguageChangedDelegate ( ml_UpdateControls ) ;" & vbCrLf)

                                            ' Mark Added
                                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Added"
                                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mGreenCheck

                                        End If

                                    Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" ' Managed C++

                                        ' Find the Form constructor
                                        cfEle = FindFunctionRecursive2(cEle, cEle.Name)
                                        If cfEle Is Nothing Then

                                            ' The Form constructor was not found (should be improbable)
                                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Constructor not found"
                                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mRedCross
                                        Else

                                            ' Found the Form constructor

                                            ' Calculate the statement indentation
                                            aid = cfEle.EndPoint.CreateEditPoint
                                            aid.StartOfLine()
                                            sLineText = aid.GetText(aid.LineLength)
                                            mSpace = rxSpace.Match(sLineText)
                                            sIndent = mSpace.Value & "  "

                                            ' Add the AddHandler statement
                                            aid.Insert(sIndent & "MLRuntime::MLRuntime::LanguageChanged += new MLRuntime::MLRuntime::LanguageChangedDelegate ( this, ml_UpdateControls ) ;" & vbCrLf)

                                            ' Mark Added
                                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Added"
                                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mGreenCheck

                                        End If

                                    Case Else
                                        ' Mark not implemented for this project type
                                        .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Not supported for this project type"
                                        .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mRedCross
                                End Select
                            End If

                        Else
                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Not processed"
                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mDash
                        End If

                    End If

                End With

            End If

        Next cEle

    End Sub


    Private Sub RemoveAddHandlerStatement()

        ' Remove an AddHandler statement

        Dim oPit As EnvDTE.ProjectItem

        For Each oPit In New clsProjectItemArray(CurrentProject.Project)
            RemoveAddHandlerStatementProjectItem(oPit)
        Next oPit

        ' Set status to done

        stActions.CellPicture(enumActionsRows.rowLanguageChangedHandler, enumActionsColumns.colDone) = mGreenCheck

    End Sub

    ''' <summary>
    ''' Deletes the first registration found inside each selected form or control. A class where the
    ''' pattern does not match before its end point is marked "Not found".
    ''' </summary>
    Private Sub RemoveAddHandlerStatementProjectItem(ByVal Pit As EnvDTE.ProjectItem)

        ' Remove an AddHandler statement from one Form / control

        Dim cEle As EnvDTE.CodeElement
        Dim aid As EnvDTE.EditPoint
        Dim bid As EnvDTE.EditPoint
        Dim cid As EnvDTE.EditPoint
        Dim cfEle As EnvDTE.CodeElement
        Dim sName As String
        Dim iIndex As Integer
        Dim oCodeClass As EnvDTE.CodeClass
        Dim ovcCodeClass As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim iStartPoint As EnvDTE.TextPoint
        Dim iEndPoint As EnvDTE.TextPoint
        Dim ioID As Integer
        Dim bFound As Boolean
        Dim sExistingCode As EnvDTE.TextRanges
        Dim sLineText As String
        Dim rxSpace As New Regex("^\s*")
        Dim mSpace As Match
        Dim sIndent As String

        For Each cEle In New clsClassArray(Pit)
            If IsCodeElementFormOrControl(cEle) = True Then

                ' Extract component name
                If TypeOf cEle Is EnvDTE.CodeClass Then
                    oCodeClass = CType(cEle, EnvDTE.CodeClass)
                    sName = oCodeClass.Name
                    iStartPoint = oCodeClass.StartPoint
                    iEndPoint = oCodeClass.EndPoint
                ElseIf TypeOf cEle Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                    ovcCodeClass = CType(cEle, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                    sName = ovcCodeClass.Name
                    iStartPoint = ovcCodeClass.StartPoint
                    iEndPoint = ovcCodeClass.EndPoint
                End If

                With stComponents

                    ' Find the row
                    iIndex = .FindStringExact(enumActionsRows.rowMlUpdateControls, enumComponentsColumns.colName, sName)
                    If iIndex <> -1 Then

                        ' Exclude unselected rows
                        ioID = CInt(.CellItemData(iIndex, enumComponentsColumns.colSelect))
                        If ioID <> 0 Then

                            ' Search for an AddHandler statement in the form

                            aid = iStartPoint.CreateEditPoint
                            Select Case CurrentProject.Project.Kind
                                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                    bFound = aid.FindPattern("AddHandler.*LanguageChanged", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                                Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                    bFound = aid.FindPattern("LanguageChanged.*LanguageChangedDelegate", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                                Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" ' Managed C++
                                    bFound = aid.FindPattern("LanguageChanged.*LanguageChangedDelegate", CType(vsFindOptions.vsFindOptionsRegularExpression, Integer), bid)
                            End Select
                            If bFound = True AndAlso bid.LessThan(iEndPoint) = True Then

                                ' Remove the AddHandler statement
                                ' Assume that the AddHandler statement occupies one line
                                bid.StartOfLine()
                                cid = bid.CreateEditPoint
                                cid.LineDown(1)
                                bid.Delete(cid)

                                ' Set to removed
                                .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Removed"
                                .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mRedCross
                            Else

                                ' Mark not found

                                .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Not found"
                                .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mRedCross
                            End If

                        Else
                            .CellText(iIndex, enumComponentsColumns.colAddHandler) = "Not processed"
                            .CellPicture(iIndex, enumComponentsColumns.colAddHandler) = mDash
                        End If

                    End If

                End With

            End If

        Next cEle

    End Sub

    ''' <summary>
    ''' The keyword comes from HelpProvider1 for the form itself. InitializeComponent sets it to the
    ''' page name of this dialog.
    ''' </summary>
    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click

        ' Show help topic for this dialog

        Dim frm As frmError

        Try
            Help.ShowHelp(Me, AddInSettings.HelpFileName, Me.HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            ' Display unhandled error
            frm = New frmError
            frm.ShowError(ex, "Unhandled error")
        End Try

    End Sub

#End Region

#Region " ml_UpdateControls "
    ''' <summary>
    ''' Reassigns the caption of the form and of each labelled control, replacing the text
    ''' InitializeComponent loaded from resources. Each number is paired with its English text, so
    ''' change both together.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(437, "Runtime Language Switching")
        btAdd.Text = MLString.ml_string(439, "Add Support")
        btClose.Text = MLString.ml_string(63, "Close")
        btHelp.Text = MLString.ml_string(44, "Help")
        btRemove.Text = MLString.ml_string(440, "Remove Support")
        lblActions.Text = MLString.ml_string(54, "Actions")
        lblComponents.Text = MLString.ml_string(438, "Components")
    End Sub
#End Region

    ''' <summary>
    ''' Toggles the checkbox picture and the stored state of one component row. IsComponentSelected
    ''' and the remove and handler steps read only the stored state.
    ''' </summary>
    Private Sub stComponents_ItemClick(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ItemClickEvent) Handles stComponents.ItemClick

        ' Handle item click for components list e.g. clicks in the selection checkbox in the colSelect column
        ' store the state (on or off) in the CellItemData array

        Dim iSelected As Integer
        Dim frm As frmError

        Try
            With stComponents

                ' Check that the click was on a valid row, that it was on the left mouse button (1) and that it was in a cell (10)
                If e.index <> -1 AndAlso e.button = 1 AndAlso e.areaType = 10 Then

                    ' If the click was on the selection checkbox get the cell item data (state) - only click row in this column
                    ' is the select checkbox
                    If e.colNum = enumComponentsColumns.colSelect Then
                        iSelected = CInt(.CellItemData(e.index, enumComponentsColumns.colSelect))
                        ' Slect currently select, so turn off select
                        If iSelected Then
                            .CellPicture(e.index, enumComponentsColumns.colSelect) = mUnchecked
                            ' Clear select flag
                            .CellItemData(e.index, enumComponentsColumns.colSelect) = 0
                            ' Slect currently select, so turn on select
                        Else
                            .CellPicture(e.index, enumComponentsColumns.colSelect) = mChecked
                            ' Set select flag
                            .CellItemData(e.index, enumComponentsColumns.colSelect) = 1 ' On
                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            ' Display an error if any
            frm = New frmError
            frm.ShowError(ex, "Unhandled error")
        End Try

    End Sub


    ''' <summary>
    ''' Selects every component row. With an empty list, the loop bound is -1 and nothing runs.
    ''' </summary>
    Private Sub btAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAll.Click

        ' Select all components

        Dim frm As frmError
        Dim i2 As Integer

        Try
            With stComponents

                For i2 = 0 To .ListCount - 1
                    .CellPicture(i2, enumComponentsColumns.colSelect) = mChecked
                    .CellItemData(i2, enumComponentsColumns.colSelect) = 1
                Next i2
            End With

        Catch ex As Exception
            ' Display an error if any
            frm = New frmError
            frm.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the selection of every component row, setting both the picture and the stored state.
    ''' </summary>
    Private Sub btNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNone.Click

        ' Unselect all components

        Dim frm As frmError
        Dim i2 As Integer

        Try
            With stComponents

                For i2 = 0 To .ListCount - 1
                    .CellPicture(i2, enumComponentsColumns.colSelect) = mUnchecked
                    .CellItemData(i2, enumComponentsColumns.colSelect) = 0
                Next i2
            End With

        Catch ex As Exception
            ' Display an error if any
            frm = New frmError
            frm.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Flips each row by its stored state rather than by its picture, so the two stay in step as
    ''' long as every change sets both.
    ''' </summary>
    Private Sub btInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInvert.Click

        ' Invert component selection

        Dim frm As frmError
        Dim i1 As Integer, i2 As Integer

        Try
            With stComponents

                ' Invert component list selections
                For i2 = 0 To .ListCount - 1
                    i1 = CInt(.CellItemData(i2, enumComponentsColumns.colSelect))
                    ' Slect currently select, so turn off select
                    If i1 Then
                        .CellPicture(i2, enumComponentsColumns.colSelect) = mUnchecked
                        ' Clear select flag
                        .CellItemData(i2, enumComponentsColumns.colSelect) = 0
                        ' Slect currently select, so turn on select
                    Else
                        .CellPicture(i2, enumComponentsColumns.colSelect) = mChecked
                        ' Set select flag
                        .CellItemData(i2, enumComponentsColumns.colSelect) = 1
                    End If
                Next i2

            End With

        Catch ex As Exception
            ' Display an error if any
            frm = New frmError
            frm.ShowError(ex, "Unhandled error")
        End Try

    End Sub

End Class

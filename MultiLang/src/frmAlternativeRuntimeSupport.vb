' Provides a modal dialog that checks a project's forms and controls for runtime language
' switching through an ml_UpdateControls method, and adds or removes that support. AddSupport
' stores the tree it receives, converts image-list images into OLE pictures, fills the action list
' and then the component list, and shows the dialog. InitComponentList walks each project item's
' classes through the code model and reports, for each class, whether ml_UpdateControls exists,
' whether the constructor calls it, and what the designer's Localizable value is. The Add and
' Remove buttons run each ticked action over every project item, and each per-item routine edits
' only the classes whose stComponents row is ticked, then writes a status text and picture back to
' that row. Tick state is held in the item data of the select column (1 ticked, 0 not), and every
' toggle handler and button keeps the cell picture in step with it.
Option Strict Off
Option Explicit On

Imports System.Text.RegularExpressions
Imports System.ComponentModel.Design
Imports System.ComponentModel
Imports EnvDTE

Public Class frmAlternativeRuntimeSupport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tree passed to AddSupport; it is held only while the dialog is open and set back to Nothing
    ''' once ShowDialog returns.
    ''' </summary>
    Private mstControls As AxSftTree.AxSftTree
    ''' <summary>
    ''' The tree cells take stdole pictures, so AddSupport converts each image-list image once and
    ''' every cell reuses these shared instances.
    ''' </summary>
    Private mGreenCheck As stdole.StdPicture
    Private mRedCross As stdole.StdPicture
    Private mDash As stdole.StdPicture
    Private mChecked As stdole.StdPicture
    Private mUnchecked As stdole.StdPicture
    ''' <summary>
    ''' Indices into ilCheckMarks.Images that are used when building the status pictures.
    ''' </summary>
    Private Enum enumCheckmarkImages
        ciTick = 0
        ciCross = 1
        ciQuestion = 2
        ciDash = 3
    End Enum

    ''' <summary>
    ''' Indices into ilCheckBoxes.Images that are used for the ticked and unticked select cells.
    ''' </summary>
    Private Enum enumCheckBoxImages
        cbiChecked = 0
        cbiUnchecked = 1
    End Enum

    ''' <summary>
    ''' Column positions in stComponents. colLocalizableFalse is index 4, so cutting the tree to 4
    ''' columns (indices 0 to 3) for smart device projects drops exactly that column.
    ''' </summary>
    Private Enum enumComponentsColumns
        colName = 0
        colSelect = 1
        colMlUpdateControls = 2
        colAddHandler = 3
        colLocalizableFalse = 4
    End Enum

    ''' <summary>
    ''' Column positions in stActions. colSelect is 1 here and also in enumComponentsColumns, so the
    ''' two enums address the same cell index.
    ''' </summary>
    Private Enum enumActionsColumns
        colAction = 0
        colSelect = 1
        colDone = 2
    End Enum

    ''' <summary>
    ''' Row positions in stActions. They match the order in which InitActionList adds rows, so the
    ''' handlers can address each action by a fixed index. rowLocalizableFalse exists only when the
    ''' project is not a smart device project.
    ''' </summary>
    Private Enum enumActionsRows
        rowMlUpdateControls = 0
        rowAddCall = 1
        rowExportResources = 2
        rowLocalizableFalse = 3
    End Enum

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets up the state the dialog needs and returns ShowDialog's result. The pictures must be
    ''' built before InitActionList and InitComponentList run, because both of them place these
    ''' pictures into cells.
    ''' </summary>
    Public Function AddSupport(ByVal stControls As AxSftTree.AxSftTree) As DialogResult

        mstControls = stControls
        mGreenCheck = OLECvt.ToOLEPic(ilCheckMarks.Images(enumCheckmarkImages.ciTick))
        mRedCross = OLECvt.ToOLEPic(ilCheckMarks.Images(enumCheckmarkImages.ciCross))
        mDash = OLECvt.ToOLEPic(ilCheckMarks.Images(enumCheckmarkImages.ciDash))
        mChecked = OLECvt.ToOLEPic(ilCheckBoxes.Images(enumCheckBoxImages.cbiChecked))
        mUnchecked = OLECvt.ToOLEPic(ilCheckBoxes.Images(enumCheckBoxImages.cbiUnchecked))

        ' The action list is filled first, and the component list scan then reads the project
        ' through the code model and the designer hosts.
        InitActionList()
        InitComponentList()

        With Me
            AddSupport = .ShowDialog()
        End With

        ' Released after the dialog closes so that the form does not keep the caller's tree alive.
        mstControls = Nothing

    End Function

    ''' <summary>
    ''' Rebuilds stComponents with one ticked row per form or control class found in any project
    ''' item, and fills in three diagnostic columns for each row. Later handlers find rows by exact
    ''' class name, so the names written here are the keys that every edit routine uses.
    ''' </summary>
    Private Sub InitComponentList()

        Dim cm As CodeElement
        Dim fm As CodeElement
        Dim m As Integer
        Dim Pit As EnvDTE.ProjectItem
        Dim ClassName As String
        Dim Cls As EnvDTE.CodeClass
        Dim cCls As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim c As System.ComponentModel.Component
        Dim Host As IDesignerHost
        Dim prp As PropertyDescriptor

        With stComponents
            ' BulkUpdate stays True for the whole fill and is set back to False only after the
            ' column widths are recalculated at the end.
            .BulkUpdate = True
            .Clear()
            ' Smart device projects show no Localizable column, because the designer check further
            ' down is also skipped for them.
            If CurrentProject.SmartDeviceProject Then
                .Columns = 4
            End If
            For Each Pit In New clsProjectItemArray(CurrentProject.Project)
                For Each cm In New clsClassArray(Pit)
                    ' Only classes accepted by IsCodeElementFormOrControl get a row. Any other
                    ' class in the item is skipped without a trace.
                    If IsCodeElementFormOrControl(cm) Then

                        ' Classes can come back either as general code-model classes or as VC
                        ' code-model classes, and the name is read from whichever type matches.
                        If TypeOf cm Is EnvDTE.CodeClass Then
                            Cls = CType(cm, EnvDTE.CodeClass)
                            ClassName = Cls.Name
                        ElseIf TypeOf cm Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                            cCls = CType(cm, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                            ClassName = cCls.Name
                        End If

                        ' A new row starts ticked. The picture shows the state and item data 1
                        ' records it, which is the value every action later checks.
                        m = .AddItem(ClassName)
                        .set_CellPicture(m, enumComponentsColumns.colSelect, mChecked)
                        .set_CellItemData(m, enumComponentsColumns.colSelect, 1)

                        ' ml_UpdateControls
                        fm = FindFunctionRecursive2(cm, "ml_UpdateControls")
                        ' This column shows whether the class already has a member named
                        ' ml_UpdateControls, found by FindFunctionRecursive2.
                        If fm Is Nothing Then
                            .set_CellText(m, enumComponentsColumns.colMlUpdateControls, "Missing")
                            .set_CellPicture(m, enumComponentsColumns.colMlUpdateControls, mRedCross)
                        Else
                            .set_CellText(m, enumComponentsColumns.colMlUpdateControls, "Present")
                            .set_CellPicture(m, enumComponentsColumns.colMlUpdateControls, mGreenCheck)
                        End If

                        ' Call to ml_UpdateControls
                        Select Case CurrentProject.Project.Kind
                            ' The first pair of project kinds names the constructor New, and the
                            ' second pair names it after the class.
                            ' AddCallToUpdateControlsProjectItem and
                            ' RemoveCallToUpdateControlsProjectItem make the same split.
                            Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", _
                                    "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                fm = FindFunctionRecursive2(cm, "New")

                            Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                                   "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                fm = FindFunctionRecursive2(cm, cm.Name)

                        End Select

                        ' Without a constructor there is nowhere to look for the call, so the row
                        ' reports that instead of Missing.
                        If fm Is Nothing Then
                            .set_CellText(m, enumComponentsColumns.colAddHandler, "Constructor not found")
                            .set_CellPicture(m, enumComponentsColumns.colAddHandler, mRedCross)
                        Else
                            ' The pattern matches only when ml_UpdateControls starts a line after
                            ' optional spaces or tabs. A line such as "' ml_UpdateControls()"
                            ' therefore counts as Missing, because the quote comes first.
                            If FindPattern(fm, "^[ \t]*ml_UpdateControls", EnvDTE.vsFindOptions.vsFindOptionsRegularExpression) Then
                                .set_CellText(m, enumComponentsColumns.colAddHandler, "Present")
                                .set_CellPicture(m, enumComponentsColumns.colAddHandler, mGreenCheck)
                            Else
                                .set_CellText(m, enumComponentsColumns.colAddHandler, "Missing")
                                .set_CellPicture(m, enumComponentsColumns.colAddHandler, mRedCross)
                            End If
                        End If

                        ' Localizable=False
                        If Not CurrentProject.SmartDeviceProject Then
                            ' A failure in getting the designer host, the root component or the
                            ' property marks this cell Unknown and lets the scan go on to the next
                            ' class.
                            Try
                                Host = GetDesignerHost(Pit)
                                c = GetFormOrControlComponent(Host)
                                prp = TypeDescriptor.GetProperties(c)("Localizable")
                                ' Localizable=True is shown with the red cross because the action
                                ' offered for this column sets the value to False.
                                If CBool(prp.GetValue(c)) Then
                                    .set_CellText(m, enumComponentsColumns.colLocalizableFalse, "Localizable=True")
                                    .set_CellPicture(m, enumComponentsColumns.colLocalizableFalse, mRedCross)
                                Else
                                    .set_CellText(m, enumComponentsColumns.colLocalizableFalse, "Localizable=False")
                                    .set_CellPicture(m, enumComponentsColumns.colLocalizableFalse, mGreenCheck)
                                End If
                            Catch
                                .set_CellText(m, enumComponentsColumns.colLocalizableFalse, "Unknown")
                            End Try
                        End If

                    End If
                Next
            Next
            ' Widths and the horizontal extent are recalculated once, after all rows exist, and
            ' only then is BulkUpdate switched off.
            .MakeColumnOptimal(-1)
            .RecalcHorizontalExtent()
            .BulkUpdate = False
        End With

    End Sub

    ''' <summary>
    ''' Adds the action rows in the order that enumActionsRows expects, each one ticked with item
    ''' data 1. Reordering these calls would make the row constants point at the wrong actions.
    ''' </summary>
    Private Sub InitActionList()

        Dim m As Integer
        With stActions
            m = .AddItem("Add ml_UpdateControls()")
            ' enumComponentsColumns.colSelect is 1, which is the same index as
            ' enumActionsColumns.colSelect, so this writes the select cell of the action row.
            .set_CellPicture(m, enumComponentsColumns.colSelect, mChecked)
            .set_CellItemData(m, enumComponentsColumns.colSelect, 1)

            m = .AddItem("Add call to ml_UpdateControls()")
            .set_CellPicture(m, enumComponentsColumns.colSelect, mChecked)
            .set_CellItemData(m, enumComponentsColumns.colSelect, 1)

            m = .AddItem("Export strings to ResX file")
            .set_CellPicture(m, enumComponentsColumns.colSelect, mChecked)
            .set_CellItemData(m, enumComponentsColumns.colSelect, 1)

            ' The Localizable row is added last and only for non-smart-device projects, so row 3
            ' exists only in that case.
            If Not CurrentProject.SmartDeviceProject Then
                m = .AddItem("Set Localizable=False")
                .set_CellPicture(m, enumComponentsColumns.colSelect, mChecked)
                .set_CellItemData(m, enumComponentsColumns.colSelect, 1)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Toggles an action's tick when its select cell is clicked. The item data holds the state and
    ''' the picture is changed to match it.
    ''' </summary>
    Private Sub stActions_ItemClick(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ItemClickEvent) Handles stActions.ItemClick

        ' Toggle select checkbox
        Dim mask As Integer

        Try
            With stActions
                ' Clicks with index -1 are ignored, as is any button value other than 1. Only area
                ' type 10 in the select column toggles a tick.
                If e.index <> -1 AndAlso e.button = 1 Then
                    Select Case e.areaType
                        Case 10
                            If e.colNum = enumActionsColumns.colSelect Then
                                mask = .get_CellItemData(e.index, e.colNum)
                                ' With Option Strict Off the integer is tested as a Boolean, so
                                ' any nonzero value counts as ticked and is flipped to 0.
                                If mask Then
                                    .set_CellPicture(e.index, e.colNum, mUnchecked)
                                    .set_CellItemData(e.index, e.colNum, 0)
                                Else
                                    .set_CellPicture(e.index, e.colNum, mChecked)
                                    .set_CellItemData(e.index, e.colNum, 1)
                                End If
                            End If
                    End Select
                End If
            End With
        Catch ex As Exception
            ' Errors are shown in frmError so that they do not escape from the event handler.
            Dim dlg As frmError
            dlg = New frmError
            dlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the Done column, then runs each ticked action in row order: the ml_UpdateControls
    ''' methods, then the constructor call, then the resource export, then Localizable. Each action
    ''' reads the component ticks on its own, so unticked classes are reported as Not processed.
    ''' </summary>
    Private Sub btAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btAdd.Click

        Dim Selected As Integer

        Try
            Me.Cursor = Cursors.WaitCursor
            With stActions
                ' The Done picture handle is set to 0 and the text is emptied, so only results
                ' from this run are shown.
                .set_CellPictureH(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone, 0)
                .set_CellPictureH(enumActionsRows.rowAddCall, enumActionsColumns.colDone, 0)
                .set_CellPictureH(enumActionsRows.rowExportResources, enumActionsColumns.colDone, 0)
                .set_CellText(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone, "")
                .set_CellText(enumActionsRows.rowAddCall, enumActionsColumns.colDone, "")
                .set_CellText(enumActionsRows.rowExportResources, enumActionsColumns.colDone, "")
                ' Row 3 is cleared and read only when it was created, which is in non-smart-device
                ' projects.
                If Not CurrentProject.SmartDeviceProject Then
                    .set_CellPictureH(enumActionsRows.rowLocalizableFalse, enumActionsColumns.colDone, 0)
                    .set_CellText(enumActionsRows.rowLocalizableFalse, enumActionsColumns.colDone, "")
                End If
                Selected = .get_CellItemData(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colSelect)
                If Selected Then
                    AddMlUpdateControls()
                End If
                Selected = .get_CellItemData(enumActionsRows.rowAddCall, enumActionsColumns.colSelect)
                If Selected Then
                    AddCallToUpdateControls()
                End If
                Selected = .get_CellItemData(enumActionsRows.rowExportResources, enumActionsColumns.colSelect)
                If Selected Then
                    ' The export has no wrapper in this form that marks its row, so the tick is
                    ' set here and only after the export returns without throwing.
                    ExportToResx_AllStr_AllLang()
                    .set_CellPicture(enumActionsRows.rowExportResources, enumActionsColumns.colDone, mGreenCheck)
                End If
                If Not CurrentProject.SmartDeviceProject Then
                    Selected = .get_CellItemData(enumActionsRows.rowLocalizableFalse, enumActionsColumns.colSelect)
                    If Selected Then
                        SetLocalizableFalse()
                    End If
                End If
            End With
            ' The project's Dirty flag is cleared only when every selected action finishes. Any
            ' exception jumps to the error dialog and leaves the flag as it was.
            CurrentProject.Dirty = False
        Catch ex As Exception
            Dim dlg As frmError
            dlg = New frmError
            dlg.ShowError(ex, "Unhandled error")
        Finally
            ' The wait cursor is restored in Finally, on success and on failure alike.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Hands each project item to AddMlUpdateControlsProjectItemEx along with two callbacks:
    ''' IsComponentSelected filters classes by their tick, and ShowCheckMark reports each result
    ''' into stComponents. The Done tick is set after the loop whatever the per-class outcomes were.
    ''' </summary>
    Private Sub AddMlUpdateControls()

        Dim Pit As EnvDTE.ProjectItem

        For Each Pit In New clsProjectItemArray(CurrentProject.Project)
            AddMlUpdateControlsProjectItemEx(Pit, AddressOf IsComponentSelected, AddressOf ShowCheckMark)
        Next
        stActions.set_CellPicture(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone, mGreenCheck)

    End Sub

    ''' <summary>
    ''' Callback that writes one class's ml_UpdateControls status. It finds the row by exact name in
    ''' the name column; an unknown name, or a status other than the two handled here, leaves the
    ''' grid unchanged.
    ''' </summary>
    Private Sub ShowCheckMark(ByVal Name As String, ByVal Status As enumUpdateStatus)

        Dim m As Integer

        With stComponents
            m = .FindStringExact(0, enumComponentsColumns.colName, Name)
            If m <> -1 Then
                Select Case Status
                    Case enumUpdateStatus.usUpdated
                        .set_CellText(m, enumComponentsColumns.colMlUpdateControls, "Updated")
                        .set_CellPicture(m, enumComponentsColumns.colMlUpdateControls, mGreenCheck)
                    Case enumUpdateStatus.usNotProcessed
                        .set_CellText(m, enumComponentsColumns.colMlUpdateControls, "Not processed")
                        .set_CellPicture(m, enumComponentsColumns.colMlUpdateControls, mDash)
                End Select
            End If
        End With

    End Sub

    ''' <summary>
    ''' Undoes only the first two actions, which are the ml_UpdateControls methods and the
    ''' constructor call. Exported resources and Localizable values are not reverted, and Dirty is
    ''' not touched here.
    ''' </summary>
    Private Sub btRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btRemove.Click

        Dim Selected As Integer

        Try
            Me.Cursor = Cursors.WaitCursor
            With stActions
                .set_CellPictureH(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone, 0)
                .set_CellPictureH(enumActionsRows.rowAddCall, enumActionsColumns.colDone, 0)
                .set_CellText(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone, "")
                .set_CellText(enumActionsRows.rowAddCall, enumActionsColumns.colDone, "")
                Selected = .get_CellItemData(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colSelect)
                If Selected Then
                    RemoveMlUpdateControls()
                End If
                Selected = .get_CellItemData(enumActionsRows.rowAddCall, enumActionsColumns.colSelect)
                If Selected Then
                    RemoveCallToUpdateControls()
                End If
            End With
        Catch ex As Exception
            Dim dlg As frmError
            dlg = New frmError
            dlg.ShowError(ex, "Unhandled error")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs the method removal over every project item, then ticks the Done cell of the method row.
    ''' </summary>
    Private Sub RemoveMlUpdateControls()

        Dim Pit As EnvDTE.ProjectItem

        For Each Pit In New clsProjectItemArray(CurrentProject.Project)
            RemoveMlUpdateControlsProjectItem(Pit)
        Next
        stActions.set_CellPicture(enumActionsRows.rowMlUpdateControls, enumActionsColumns.colDone, mGreenCheck)

    End Sub

    ''' <summary>
    ''' Deletes the ml_UpdateControls member from each ticked form or control class in the item, and
    ''' marks unticked classes Not processed.
    ''' </summary>
    Private Sub RemoveMlUpdateControlsProjectItem(ByVal Pit As EnvDTE.ProjectItem)

        Dim cm As CodeElement
        Dim fm As CodeElement
        Dim m As Integer
        Dim ClassName As String
        Dim Cls As EnvDTE.CodeClass
        Dim cCls As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim Selected As Integer
        Dim OpenBrace As EnvDTE.EditPoint
        Dim CloseBrace As EnvDTE.EditPoint

        For Each cm In New clsClassArray(Pit)
            If IsCodeElementFormOrControl(cm) Then

                If TypeOf cm Is EnvDTE.CodeClass Then
                    Cls = CType(cm, EnvDTE.CodeClass)
                    ClassName = Cls.Name
                ElseIf TypeOf cm Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                    cCls = CType(cm, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                    ClassName = cCls.Name
                End If

                With stComponents
                    ' FindStringExact searches from row 0, so if two classes share a name, both
                    ' use the first matching row's tick and status. A class with no row is
                    ' skipped.
                    m = .FindStringExact(0, enumComponentsColumns.colName, ClassName)
                    If m <> -1 Then
                        Selected = .get_CellItemData(m, enumComponentsColumns.colSelect)
                        If Selected Then
                            ' Remove ml_UpdateControls
                            fm = FindFunctionRecursive2(cm, "ml_UpdateControls")
                            If fm Is Nothing Then
                                .set_CellText(m, enumComponentsColumns.colMlUpdateControls, "Missing")
                                .set_CellPicture(m, enumComponentsColumns.colMlUpdateControls, mRedCross)
                            Else
                                OpenBrace = fm.StartPoint.CreateEditPoint
                                OpenBrace.StartOfLine()
                                CloseBrace = fm.EndPoint.CreateEditPoint
                                CloseBrace.StartOfLine()
                                CloseBrace.LineDown(1)
                                OpenBrace.Delete(CloseBrace)
                                .set_CellText(m, enumComponentsColumns.colMlUpdateControls, "Removed")
                                ' Removed is shown with the red cross because the method is now
                                ' absent, which matches how the scan shows Missing.
                                .set_CellPicture(m, enumComponentsColumns.colMlUpdateControls, mRedCross)
                            End If
                        Else
                            .set_CellText(m, enumComponentsColumns.colMlUpdateControls, "Not processed")
                            .set_CellPicture(m, enumComponentsColumns.colMlUpdateControls, mDash)
                        End If
                    End If
                End With

            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs the constructor-call insertion over every project item, then ticks the Done cell of the
    ''' call row.
    ''' </summary>
    Private Sub AddCallToUpdateControls()

        Dim Pit As EnvDTE.ProjectItem

        For Each Pit In New clsProjectItemArray(CurrentProject.Project)
            AddCallToUpdateControlsProjectItem(Pit)
        Next
        stActions.set_CellPicture(enumActionsRows.rowAddCall, enumActionsColumns.colDone, mGreenCheck)

    End Sub

    ''' <summary>
    ''' Inserts a call to ml_UpdateControls just before the constructor's closing line in each
    ''' ticked form or control class, matching the indentation of that line.
    ''' </summary>
    Private Sub AddCallToUpdateControlsProjectItem(ByVal Pit As EnvDTE.ProjectItem)

        Dim cm As CodeElement
        Dim EditPoint As EnvDTE.EditPoint
        Dim fm As CodeElement
        Dim Spcs As String
        Dim m As Integer
        Dim ClassName As String
        Dim Txt As String
        Dim Mtch As Match
        Dim Err As Boolean
        Dim RxIndent As Regex
        Dim Cls As EnvDTE.CodeClass
        Dim cCls As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim Selected As Integer

        ' Matches the leading whitespace of a line, which may be empty, so Match.Value is always a
        ' string that can have two spaces appended.
        RxIndent = New Regex("^\s*")

        For Each cm In New clsClassArray(Pit)
            If IsCodeElementFormOrControl(cm) Then

                If TypeOf cm Is EnvDTE.CodeClass Then
                    Cls = CType(cm, EnvDTE.CodeClass)
                    ClassName = Cls.Name
                ElseIf TypeOf cm Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                    cCls = CType(cm, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                    ClassName = cCls.Name
                End If

                With stComponents
                    m = .FindStringExact(0, enumComponentsColumns.colName, ClassName)
                    If m <> -1 Then
                        Selected = .get_CellItemData(m, enumComponentsColumns.colSelect)
                        If Selected Then
                            ' Add
                            Select Case CurrentProject.Project.Kind
                                ' Project kinds outside the two listed pairs set Err and are
                                ' reported as unsupported, instead of being searched for a
                                ' constructor.
                                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", _
                                        "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                    fm = FindFunctionRecursive2(cm, "New")
                                    Err = False

                                Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                                       "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                    fm = FindFunctionRecursive2(cm, cm.Name)
                                    Err = False

                                Case Else
                                    Err = True

                            End Select
                            If Err Then
                                .set_CellText(m, enumComponentsColumns.colAddHandler, "Not supported for this project type")
                                .set_CellPicture(m, enumComponentsColumns.colAddHandler, mRedCross)
                            Else
                                If fm Is Nothing Then
                                    .set_CellText(m, enumComponentsColumns.colAddHandler, "Constructor not found")
                                    .set_CellPicture(m, enumComponentsColumns.colAddHandler, mRedCross)
                                Else
                                    ' If the constructor already has a line that starts with the
                                    ' call, nothing is inserted, so running Add twice does not add
                                    ' a second call.
                                    If FindPattern(fm, "^[ \t]*ml_UpdateControls", EnvDTE.vsFindOptions.vsFindOptionsRegularExpression) Then
                                        .set_CellText(m, enumComponentsColumns.colAddHandler, "Already present")
                                        .set_CellPicture(m, enumComponentsColumns.colAddHandler, mGreenCheck)
                                    Else
                                        ' Moves to the start of the constructor's last line and
                                        ' copies its indentation plus two spaces. If that line
                                        ' starts with four spaces, the inserted call gets six
                                        ' spaces and goes directly above it.
                                        EditPoint = fm.EndPoint.CreateEditPoint
                                        EditPoint.StartOfLine()
                                        Txt = EditPoint.GetText(EditPoint.LineLength)
                                        Mtch = RxIndent.Match(Txt)
                                        Spcs = Mtch.Value & "  "

                                        ' Project kinds in the first pair get the call with no
                                        ' terminator, and kinds in the second pair get " ;" after
                                        ' it.
                                        Select Case CurrentProject.Project.Kind
                                            Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", _
                                                    "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                                ' ChrW(13) & ChrW(10) ends the inserted text with a
                                                ' carriage return and line feed, so the closing line
                                                ' moves down intact.
                                                EditPoint.Insert(Spcs & "ml_UpdateControls()" & ChrW(13) & ChrW(10))
                                            Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                                                    "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                                EditPoint.Insert(Spcs & "ml_UpdateControls() ;" & ChrW(13) & ChrW(10))
                                        End Select
                                        .set_CellText(m, enumComponentsColumns.colAddHandler, "Added")
                                        .set_CellPicture(m, enumComponentsColumns.colAddHandler, mGreenCheck)
                                    End If
                                End If
                            End If
                        Else
                            .set_CellText(m, enumComponentsColumns.colAddHandler, "Not processed")
                            .set_CellPicture(m, enumComponentsColumns.colAddHandler, mDash)
                        End If
                    End If
                End With

            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs the constructor-call removal over every project item, then ticks the Done cell of the
    ''' call row.
    ''' </summary>
    Private Sub RemoveCallToUpdateControls()

        Dim Pit As EnvDTE.ProjectItem

        For Each Pit In New clsProjectItemArray(CurrentProject.Project)
            RemoveCallToUpdateControlsProjectItem(Pit)
        Next
        stActions.set_CellPicture(enumActionsRows.rowAddCall, enumActionsColumns.colDone, mGreenCheck)

    End Sub

    ''' <summary>
    ''' Deletes the first line in each ticked class's constructor that starts with
    ''' ml_UpdateControls, and marks unticked classes Not processed.
    ''' </summary>
    Private Sub RemoveCallToUpdateControlsProjectItem(ByVal Pit As EnvDTE.ProjectItem)

        Dim cm As CodeElement
        Dim fm As CodeElement
        Dim m As Integer
        Dim ClassName As String
        Dim Cls As EnvDTE.CodeClass
        Dim cCls As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim Selected As Integer
        Dim YesRemove As Boolean
        Dim OpenBrace As EnvDTE.EditPoint
        Dim CloseBrace As EnvDTE.EditPoint
        Dim Pattern As EnvDTE.EditPoint
        Dim Ranges As EnvDTE.TextRanges

        For Each cm In New clsClassArray(Pit)
            If IsCodeElementFormOrControl(cm) Then

                If TypeOf cm Is EnvDTE.CodeClass Then
                    Cls = CType(cm, EnvDTE.CodeClass)
                    ClassName = Cls.Name
                ElseIf TypeOf cm Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                    cCls = CType(cm, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                    ClassName = cCls.Name
                End If

                With stComponents
                    m = .FindStringExact(0, enumComponentsColumns.colName, ClassName)
                    If m <> -1 Then
                        Selected = .get_CellItemData(m, enumComponentsColumns.colSelect)
                        If Selected Then
                            Select Case CurrentProject.Project.Kind
                                Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", _
                                        "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                                    fm = FindFunctionRecursive2(cm, "New")

                                Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", _
                                        "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                                    fm = FindFunctionRecursive2(cm, cm.Name)

                            End Select
                            If fm Is Nothing Then
                                .set_CellText(m, enumComponentsColumns.colAddHandler, "Constructor not found")
                                .set_CellPicture(m, enumComponentsColumns.colAddHandler, mRedCross)
                            Else
                                ' The search starts at the constructor's start point and can run
                                ' beyond the constructor, so the match is accepted only when it
                                ' lies before the constructor's end point. A match in a later
                                ' member is reported as Not found.
                                OpenBrace = fm.StartPoint.CreateEditPoint
                                YesRemove = OpenBrace.FindPattern("^[ \t]*ml_UpdateControls", EnvDTE.vsFindOptions.vsFindOptionsRegularExpression, Pattern, Ranges)
                                If YesRemove Then
                                    If Pattern.LessThan(fm.EndPoint) Then
                                        ' The whole matched line is deleted, from its start to the
                                        ' start of the next line. Only the first match is removed
                                        ' in each run.
                                        Pattern.StartOfLine()
                                        CloseBrace = Pattern.CreateEditPoint
                                        CloseBrace.LineDown(1)
                                        Pattern.Delete(CloseBrace)
                                        .set_CellText(m, enumComponentsColumns.colAddHandler, "Removed")
                                        .set_CellPicture(m, enumComponentsColumns.colAddHandler, mRedCross)
                                    Else
                                        .set_CellText(m, enumComponentsColumns.colAddHandler, "Not found")
                                        .set_CellPicture(m, enumComponentsColumns.colAddHandler, mRedCross)
                                    End If
                                Else
                                    .set_CellText(m, enumComponentsColumns.colAddHandler, "Not found")
                                    .set_CellPicture(m, enumComponentsColumns.colAddHandler, mRedCross)
                                End If
                            End If
                        Else
                            .set_CellText(m, enumComponentsColumns.colAddHandler, "Not processed")
                            .set_CellPicture(m, enumComponentsColumns.colAddHandler, mDash)
                        End If
                    End If
                End With

            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs the Localizable change over every project item, then ticks the Done cell of the
    ''' Localizable row.
    ''' </summary>
    Private Sub SetLocalizableFalse()

        Dim Pit As EnvDTE.ProjectItem

        For Each Pit In New clsProjectItemArray(CurrentProject.Project)
            SetLocalizableFalseProjectItem(Pit)
        Next
        stActions.set_CellPicture(enumActionsRows.rowLocalizableFalse, enumActionsColumns.colDone, mGreenCheck)

    End Sub

    ''' <summary>
    ''' Sets Localizable to False through the designer's property descriptor on the root component
    ''' of the item's designer host, for each ticked form or control class. The host and the
    ''' component are fetched per project item, so every ticked class in one item writes to the same
    ''' component.
    ''' </summary>
    Private Sub SetLocalizableFalseProjectItem(ByVal Pit As EnvDTE.ProjectItem)

        Dim cm As CodeElement
        Dim ClassName As String
        Dim Cls As EnvDTE.CodeClass
        Dim cCls As Microsoft.VisualStudio.VCCodeModel.VCCodeClass
        Dim m As Integer
        Dim Selected As Integer
        Dim c As System.ComponentModel.Component
        Dim Host As IDesignerHost
        Dim prp As PropertyDescriptor
        With stComponents
            For Each cm In New clsClassArray(Pit)
                If IsCodeElementFormOrControl(cm) Then
                    If TypeOf cm Is EnvDTE.CodeClass Then
                        Cls = CType(cm, EnvDTE.CodeClass)
                        ClassName = Cls.Name
                    ElseIf TypeOf cm Is Microsoft.VisualStudio.VCCodeModel.VCCodeClass Then
                        cCls = CType(cm, Microsoft.VisualStudio.VCCodeModel.VCCodeClass)
                        ClassName = cCls.Name
                    End If
                    m = .FindStringExact(0, enumComponentsColumns.colName, ClassName)
                    If m <> -1 Then
                        Selected = .get_CellItemData(m, enumComponentsColumns.colSelect)
                        If Selected Then
                            ' Any failure in the host, component or property lookup, or in setting
                            ' the value, marks the row Unknown with a red cross, and the loop goes
                            ' on.
                            Try
                                Host = GetDesignerHost(Pit)
                                c = GetFormOrControlComponent(Host)
                                prp = TypeDescriptor.GetProperties(c)("Localizable")
                                prp.SetValue(c, False)
                                .set_CellText(m, enumComponentsColumns.colLocalizableFalse, "Localizable=False")
                                .set_CellPicture(m, enumComponentsColumns.colLocalizableFalse, mGreenCheck)
                            Catch
                                .set_CellText(m, enumComponentsColumns.colLocalizableFalse, "Unknown")
                                .set_CellPicture(m, enumComponentsColumns.colLocalizableFalse, mRedCross)
                            End Try
                        Else
                            .set_CellText(m, enumComponentsColumns.colLocalizableFalse, "Not processed")
                            .set_CellPicture(m, enumComponentsColumns.colLocalizableFalse, mDash)
                        End If
                    End If

                End If
            Next
        End With

    End Sub

    Private Sub btHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btHelp.Click

        Try
        Catch ex As Exception
            Dim dlg As frmError
            dlg = New frmError
            dlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Filter callback for AddMlUpdateControlsProjectItemEx. It returns True only when a row with
    ''' exactly this name exists and its select item data is nonzero, and returns False for names
    ''' with no row.
    ''' </summary>
    Private Function IsComponentSelected(ByVal Name As String) As Boolean

        IsComponentSelected = False
        With stComponents
            Dim m As Integer = .FindStringExact(0, enumComponentsColumns.colName, Name)
            If m <> -1 Then
                Dim Selected As Integer = .get_CellItemData(m, enumComponentsColumns.colSelect)
                If Selected Then
                    IsComponentSelected = True
                End If
            End If
        End With

    End Function

    ''' <summary>
    ''' Sets this form's caption and control texts from ml_string, passing a numeric id and a
    ''' default text for each one.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(449, "Alternative Runtime Support")
        btAdd.Text = ml_string(439, "Add Support")
        btClose.Text = ml_string(63, "Close")
        btHelp.Text = ml_string(44, "Help")
        btRemove.Text = ml_string(440, "Remove Support")
        lblActions.Text = ml_string(54, "Actions")
        lblComponents.Text = ml_string(438, "Components")
    End Sub

    ''' <summary>
    ''' Same toggle as the action list, applied to stComponents. The literal column 1 is
    ''' enumComponentsColumns.colSelect.
    ''' </summary>
    Private Sub stComponents_ItemClick(ByVal sender As Object, ByVal e As AxSftTree._DSftTreeEvents_ItemClickEvent) Handles stComponents.ItemClick

        ' Toggle select checkbox
        Dim mask As Integer

        Try
            With stComponents
                If e.index <> -1 AndAlso e.button = 1 Then
                    Select Case e.areaType
                        Case 10
                            ' Only the select column toggles; clicks on the status columns change
                            ' nothing.
                            If e.colNum = 1 Then
                                mask = .get_CellItemData(e.index, e.colNum)
                                If mask Then
                                    .set_CellPicture(e.index, e.colNum, mUnchecked)
                                    .set_CellItemData(e.index, e.colNum, 0)
                                Else
                                    .set_CellPicture(e.index, e.colNum, mChecked)
                                    .set_CellItemData(e.index, e.colNum, 1)
                                End If
                            End If
                    End Select
                End If
            End With
        Catch ex As Exception
            Dim dlg As frmError
            dlg = New frmError
            dlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Ticks every component row. Column 1 is the select column, and item data 1 is the value the
    ''' actions test.
    ''' </summary>
    Private Sub btAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btAll.Click

        Dim m As Integer

        Try
            With stComponents
                For m = 0 To .ListCount - 1
                    .set_CellPicture(m, 1, mChecked)
                    .set_CellItemData(m, 1, 1)
                Next
            End With
        Catch ex As Exception
            Dim dlg As frmError
            dlg = New frmError
            dlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Unticks every component row, so Add or Remove would then report each class as Not processed.
    ''' </summary>
    Private Sub btNone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btNone.Click

        Dim m As Integer

        Try
            With stComponents
                For m = 0 To .ListCount - 1
                    .set_CellPicture(m, 1, mUnchecked)
                    .set_CellItemData(m, 1, 0)
                Next
            End With
        Catch ex As Exception
            Dim dlg As frmError
            dlg = New frmError
            dlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    ''' <summary>
    ''' Flips each row's tick. Any nonzero item data counts as ticked and becomes 0, and 0 becomes
    ''' 1.
    ''' </summary>
    Private Sub btInvert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btInvert.Click

        Dim m As Integer
        Dim Mask As Integer

        Try
            With stComponents
                For m = 0 To .ListCount - 1
                    Mask = .get_CellItemData(m, 1)
                    If Mask Then
                        .set_CellPicture(m, 1, mUnchecked)
                        .set_CellItemData(m, 1, 0)
                    Else
                        .set_CellPicture(m, 1, mChecked)
                        .set_CellItemData(m, 1, 1)
                    End If
                Next
            End With
        Catch ex As Exception
            Dim dlg As frmError
            dlg = New frmError
            dlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

End Class

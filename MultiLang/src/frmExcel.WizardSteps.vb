' Runs a five-step wizard that moves the current project's languages between the project and an
' Excel workbook through late-bound Excel automation. ShowExcelDialog starts Excel, suggests a
' file name, shows the form modally, and afterwards closes the workbook and quits Excel, with the
' thread culture set to en-US for the whole session. Next and Back move CurrentStep through
' GetNextStep and GetPrevStep. SetStep then brings that step's panel to the front, runs the step's
' setup and uses OkToGotoNextStep to enable the buttons. WorksheetsReadFromFile and
' InitLanguageDone keep the worksheet list and the language list from being rebuilt when a step is
' revisited, and the direction, file and sheet handlers reset them. btStart runs the import or the
' export.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Partial Public Class frmExcel
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Treats Panel1's left offset as the border width and lays Panels 2 to 5 exactly over Panel1,
	''' so only BringToFront decides which step is visible. It then sizes the client area to end one
	''' border past btFinish. Example: Panel1.Left 8 and btFinish at Left 400, Width 75, Top 300,
	''' Height 23 give a client size of 483 by 331.
	''' </summary>
	Private Sub AdjustFormSize()
		Dim EdgeSize As Integer
		
		'Get width of borders
		EdgeSize = Panel1.Left
		
		'Panels (forms in wizard)
		Panel2.SetBounds(EdgeSize, EdgeSize, Panel1.Width, Panel1.Height)
		Panel3.SetBounds(EdgeSize, EdgeSize, Panel1.Width, Panel1.Height)
		Panel4.SetBounds(EdgeSize, EdgeSize, Panel1.Width, Panel1.Height)
		Panel5.SetBounds(EdgeSize, EdgeSize, Panel1.Width, Panel1.Height)
		
		'Resize according to size of panels
		SetClientSizeCore(btFinish.Left + btFinish.Width + EdgeSize, btFinish.Top + btFinish.Height + EdgeSize)
		
	End Sub
	
	'Show the form as modal
    Public Function ShowExcelDialog(ByVal IsLicensed As Boolean, ByVal OutputPane As EnvDTE.OutputWindowPane, ByRef UsedIDs() As Boolean, ByRef LanguageAdded As Boolean) As System.Windows.Forms.DialogResult
        ' Returns Response, which stays Cancel unless an import runs without throwing. UsedIDs is
        ' held in mUsedIDs only while the dialog is open. LanguageAdded receives whatever
        ' mLangAdded holds when the dialog closes.
        Dim OldCult As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' The previous culture is restored in Finally, so it comes back even if starting Excel or
        ' the dialog throws.
        Dim CultENUS As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("en-Us")

        ' Resets all per-call state so a reused form instance starts fresh. Closing without a
        ' successful import yields Cancel.
        Response = System.Windows.Forms.DialogResult.Cancel
        mLangAdded = False
        mIsLicensed = IsLicensed
        mOutputPane = OutputPane
        mUsedIDs = UsedIDs
        NewFile = True
        ' An empty cache value never matches a file name the Next button accepts, so the first
        ' visit to the worksheet step always reads the workbook.
        WorksheetsReadFromFile = ""
        InitLanguageDone = False

        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = CultENUS
            'Start Excel
            Try
                ' Any failure here, such as Excel not being installed, is turned into Nothing so
                ' the user gets a warning instead of an exception.
                ExcelApp = VB.CreateObject("Excel.Application")
            Catch
                ExcelApp = Nothing
            End Try
            If ExcelApp Is Nothing Then
                clsMessage.ShowMessage(ml_string(324, "Unable to start Excel.") & vbCrLf & _
                    ml_string(325, "Excel must be installed to perform Excel Import or Export."), MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else
                'Generate default Filename
                Dim DefaultFilename As String
                DefaultFilename = CurrentProject.Project.FullName
                ' Example: a project at C:\Src\App\App.vbproj gives C:\Src\App\App.xls.
                DefaultFilename = System.IO.Path.GetDirectoryName(DefaultFilename) & "\" & System.IO.Path.GetFileNameWithoutExtension(DefaultFilename) & ".xls"
                txtFilename.Text = DefaultFilename

                'Start with first step
                Call SetStep(enumSteps.stepDirection)

                ' Blocks until the form closes. Cancel and Finish both just close it, so the
                ' result comes only from Response.
                Me.ShowDialog()

                ' Close(False) closes without saving changes, and Quit then ends the Excel
                ' instance this call created.
                If Not ExcelWorkbook Is Nothing Then
                    ExcelWorkbook.Close(False)
                    ExcelWorkbook = Nothing
                End If
                ExcelApp.Quit()
                ExcelApp = Nothing
            End If
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = OldCult
        End Try
        mUsedIDs = Nothing
        LanguageAdded = mLangAdded
        ShowExcelDialog = Response
    End Function
	
	Private Sub btCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btCancel.Click
		Try
			
			Me.Close()
			
		Catch Exception As Exception
			Dim ex As New frmError
			ex.ShowError(Exception, "Unhandled error")
			
		End Try
	End Sub
	
	''' <summary>
	''' Also handles btFinish. Closing keeps whatever Response btStart set.
	''' </summary>
	Private Sub btOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btFinish.Click
		Try
			
			Me.Close()
			
		Catch Exception As Exception
			Dim ex As New frmError
			ex.ShowError(Exception, "Unhandled error")
			
		End Try
	End Sub
	
	''' <summary>
	''' Moves on only if the current step validates, which guards against a stale Enabled state on
	''' the button.
	''' </summary>
	Private Sub btNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btNext.Click
		Try
			
			If OkToGotoNextStep() Then
				Call SetStep(GetNextStep)
			End If
			
		Catch Exception As Exception
			Dim ex As New frmError
			ex.ShowError(Exception, "Unhandled error")
			
		End Try
	End Sub
	
	''' <summary>
	''' No validation is needed to go back. At the first step GetPrevStep returns the same step, and
	''' SetStep disables Back there anyway.
	''' </summary>
	Private Sub btBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btBack.Click
		Try
			
			Call SetStep(GetPrevStep)
			
		Catch Exception As Exception
			Dim ex As New frmError
			ex.ShowError(Exception, "Unhandled error")
			
		End Try
	End Sub
	
    Private Sub btHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btHelp.Click
        Try
            System.Windows.Forms.Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))

        Catch Exception As Exception
            Dim ex As New frmError
            ex.ShowError(Exception, "Unhandled error")

        End Try
    End Sub

    ''' <summary>
    ''' The order is Direction, File, Worksheet, Languages, Progress. Progress maps to itself, so
    ''' Next at the end changes nothing, and an unknown value restarts at Direction.
    ''' </summary>
    Private Function GetNextStep() As enumSteps
        Select Case CurrentStep
            Case enumSteps.stepDirection
                GetNextStep = enumSteps.stepFile
            Case enumSteps.stepFile
                GetNextStep = enumSteps.stepWorksheet
            Case enumSteps.stepWorksheet
                GetNextStep = enumSteps.stepLanguages
            Case enumSteps.stepLanguages
                GetNextStep = enumSteps.stepProgress
            Case enumSteps.stepProgress
                GetNextStep = enumSteps.stepProgress
            Case Else
                GetNextStep = enumSteps.stepDirection
        End Select
    End Function
    ''' <summary>
    ''' Mirrors GetNextStep. Direction maps to itself.
    ''' </summary>
    Private Function GetPrevStep() As enumSteps
        Select Case CurrentStep
            Case enumSteps.stepDirection
                GetPrevStep = enumSteps.stepDirection
            Case enumSteps.stepFile
                GetPrevStep = enumSteps.stepDirection
            Case enumSteps.stepWorksheet
                GetPrevStep = enumSteps.stepFile
            Case enumSteps.stepLanguages
                GetPrevStep = enumSteps.stepWorksheet
            Case enumSteps.stepProgress
                GetPrevStep = enumSteps.stepLanguages
            Case Else
                GetPrevStep = enumSteps.stepDirection
        End Select
    End Function
    ''' <summary>
    ''' Checks per step whether the user may proceed. Example: with a name that does not exist on
    ''' disk, the file step fails for import but passes for export, because export may create the
    ''' file. The Progress step always returns False, so SetStep keeps Finish disabled until btStart
    ''' enables it.
    ''' </summary>
    Private Function OkToGotoNextStep() As Boolean
        Dim result As Boolean

        result = False

        Select Case CurrentStep
            Case enumSteps.stepDirection
                If optExport.Checked Or optImport.Checked Then result = True

            Case enumSteps.stepFile
                If txtFilename.Text <> "" Then
                    If optImport.Checked Then
                        'When using for import
                        'Is the selected file/database existing?
                        If System.IO.File.Exists(txtFilename.Text) Then result = True
                    Else
                        'When using for export
                        result = True
                    End If
                End If

            Case enumSteps.stepWorksheet
                result = (cboWorksheet.Text <> "")

            Case enumSteps.stepLanguages 'Is a Language selected
                With stLanguages
                    Dim i As Integer
                    For i = 0 To .ListCount - 1
                        ' Passes if any language row is ticked. Both list builders tick every row
                        ' they add, so any non-empty list passes.
                        If .get_ItemDataTag(i) = True Then
                            result = True
                            Exit For
                        End If
                    Next
                End With 'stLanguages

            Case enumSteps.stepProgress
                'No processing
        End Select

        Return result
    End Function

    Private Sub SetStep(ByVal NewStep As frmExcel.enumSteps)
        Dim Worksheet As Object

        CurrentStep = NewStep

        'Make correct panel show
        Select Case CurrentStep
            Case enumSteps.stepDirection
                Panel1.BringToFront()
            Case enumSteps.stepFile
                Panel2.BringToFront()
            Case enumSteps.stepWorksheet
                Panel3.BringToFront()
            Case enumSteps.stepLanguages
                Panel4.BringToFront()
            Case enumSteps.stepProgress
                Panel5.BringToFront()
        End Select

        ' Back is enabled for every step whose enum value is greater than stepDirection.
        btBack.Enabled = (CurrentStep > enumSteps.stepDirection)

        'Perform step initializations
        Select Case CurrentStep
            Case enumSteps.stepDirection
            Case enumSteps.stepFile
            Case enumSteps.stepWorksheet
                ' Reloads only when the file name differs from the one last read. Stepping Back
                ' and Next therefore neither reopens the workbook nor resets the chosen sheet.
                If WorksheetsReadFromFile <> txtFilename.Text Then
                    Dim CurrentProjectName As String
                    ' This local Response hides the form-level result of the same name. Here it
                    ' records whether a sheet named like the project exists.
                    Dim Response As Boolean
                    ' NewFile decides whether a workbook is opened to list its sheets.
                    If System.IO.File.Exists(txtFilename.Text) Then
                        NewFile = False
                    Else
                        NewFile = True
                    End If
                    CurrentProjectName = CurrentProject.Project.Name

                    'Close old workbook
                    If Not ExcelWorkbook Is Nothing Then
                        ExcelWorkbook.Close(False)
                        ExcelWorkbook = Nothing
                    End If

                    ' A different file means a different language list, so the languages step must
                    ' rebuild it.
                    InitLanguageDone = False

                    If optImport.Checked Then
                        ' Import may only pick an existing sheet, while export may type a new
                        ' sheet name.
                        cboWorksheet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
                    Else
                        cboWorksheet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
                    End If
                    With cboWorksheet.Items
                        .Clear()
                        If Not NewFile Then
                            ' The opened workbook stays in ExcelWorkbook until another file is
                            ' chosen or ShowExcelDialog closes it.
                            ExcelWorkbook = ExcelApp.Workbooks.Open(txtFilename.Text)
                            Response = False
                            For Each Worksheet In ExcelWorkbook.Worksheets
                                .Add(Worksheet.Name)
                                If Worksheet.Name = CurrentProjectName Then
                                    Response = True
                                End If
                            Next Worksheet
                        End If
                    End With 'cboWorksheet.Items

                    ' For import, a missing file only warns, leaving the sheet list empty so Next
                    ' stays disabled.
                    If optImport.Checked Then
                        If NewFile Then
                            clsMessage.ShowMessage(ml_string(326, "File does not exist."), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            ' The project-name shortcut is offered on import only when such a
                            ' sheet exists.
                            btUseProjectName.Enabled = Response
                            If Response Then
                                cboWorksheet.Text = CurrentProjectName
                            Else
                                clsMessage.ShowMessage(ml_string(327, "The file does not contain a worksheet with the") & vbCrLf & ml_string(328, "same name as the .NET project."), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        End If
                    Else
                        ' Export always suggests the project name, whether or not the sheet exists
                        ' yet.
                        cboWorksheet.Text = CurrentProjectName
                        btUseProjectName.Enabled = True
                    End If
                    ' Recorded after loading, so an exception above leaves the cache unset and the
                    ' next visit retries.
                    WorksheetsReadFromFile = txtFilename.Text
                End If

            Case enumSteps.stepLanguages
                ' Built once per reset of InitLanguageDone, so ticks the user changed survive Back
                ' and Next.
                If Not InitLanguageDone Then
                    If optImport.Checked Then
                        Call InitLanguageListForImport()
                    Else
                        Call InitLanguageListForExport()
                    End If
                    InitLanguageDone = True
                End If

            Case enumSteps.stepProgress
        End Select

        ' Outside Progress only Next can be enabled. At Progress, OkToGotoNextStep returns False,
        ' so Finish waits for btStart.
        If CurrentStep <> enumSteps.stepProgress Then
            btNext.Enabled = OkToGotoNextStep()
            btFinish.Enabled = False
        Else
            btNext.Enabled = False
            btFinish.Enabled = OkToGotoNextStep()
        End If

    End Sub
	
	''' <summary>
	''' Also called with Nothing arguments by ml_UpdateControls. Clearing WorksheetsReadFromFile
	''' forces the worksheet step to reload, because the dropdown style and warnings depend on the
	''' direction.
	''' </summary>
	Private Sub optExport_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optExport.CheckedChanged
        Try
            If optExport.Checked Then
                btNext.Enabled = OkToGotoNextStep()

                lblTitle2.Text = ml_string(329, "Excel Export")
                lblTitle3.Text = ml_string(329, "Excel Export")
                lblTitle4.Text = ml_string(329, "Excel Export")
                lblTitle5.Text = ml_string(329, "Excel Export")

                WorksheetsReadFromFile = ""
                Me.btStart.Text = ml_string(330, "Start Export")
            End If

        Catch Exception As Exception
            Dim ex As New frmError
            ex.ShowError(Exception, "Unhandled error")

        End Try
    End Sub
	
	Private Sub optImport_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optImport.CheckedChanged
        Try
            If optImport.Checked Then
                btNext.Enabled = OkToGotoNextStep()

                lblTitle2.Text = ml_string(331, "Excel Import")
                lblTitle3.Text = ml_string(331, "Excel Import")
                lblTitle4.Text = ml_string(331, "Excel Import")
                lblTitle5.Text = ml_string(331, "Excel Import")

                WorksheetsReadFromFile = ""
                Me.btStart.Text = ml_string(332, "Start Import")
            End If

        Catch Exception As Exception
            Dim ex As New frmError
            ex.ShowError(Exception, "Unhandled error")

        End Try
    End Sub

    Private Sub btUseProjectName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btUseProjectName.Click
        cboWorksheet.Text = CurrentProject.Project.Name
        btNext.Enabled = OkToGotoNextStep()
    End Sub

    ''' <summary>
    ''' One handler re-checks Next whenever the file name or the worksheet text or selection
    ''' changes.
    ''' </summary>
    Private Sub txtFilename_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFilename.TextChanged, cboWorksheet.TextChanged, cboWorksheet.SelectedIndexChanged
        btNext.Enabled = OkToGotoNextStep()
    End Sub

    ''' <summary>
    ''' Re-applies the localized texts for the current direction. Each handler acts only if its own
    ''' option is checked, so calling both is harmless.
    ''' </summary>
    Private Sub ml_UpdateControls()
        optExport_CheckedChanged(Nothing, Nothing)
        optImport_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub btBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btBrowse.Click
        Try

            Dim Response As System.Windows.Forms.DialogResult

            ' Import requires the picked file to exist, while export allows a new file name.
            With dlgExcelFile
                .FileName = txtFilename.Text
                If optImport.Checked Then
                    .CheckFileExists = True
                Else
                    .CheckFileExists = False
                End If
                Response = .ShowDialog()
                If Response = System.Windows.Forms.DialogResult.OK Then
                    txtFilename.Text = .FileName
                    btNext.Enabled = OkToGotoNextStep()
                End If
            End With 'dlgExcelFile

        Catch Exception As Exception
            Dim ex As New frmError
            ex.ShowError(Exception, "Unhandled error")

        End Try
    End Sub

    ''' <summary>
    ''' Lists every project language by display name, with its LCID as item data, ticked by default.
    ''' </summary>
    Private Sub InitLanguageListForExport()
        With stLanguages
            Dim index As Integer
            Dim myCulture As MyCultureInfo

            .BulkUpdate = True
            .Clear()
            For Each myCulture In CurrentProject.Languages
                index = .AddItem(myCulture.CultureInfo.DisplayName)
                .set_ItemData(index, myCulture.CultureInfo.LCID)
                .set_CellPicture(index, 0, OLECvt.ToOLEPic(ilForStWorksheet.Images(1)))
                .set_ItemDataTag(index, True)
            Next myCulture
            .BulkUpdate = False
        End With 'stLanguages
    End Sub

    ''' <summary>
    ''' Reads languages from the chosen sheet, where row 2 holds a numeric language ID and row 1
    ''' holds its name. Example: column C with row 1 "German (Germany)" and row 2 1031 becomes an
    ''' item with that name and item data 1031. Columns whose row 2 is not numeric are ignored.
    ''' </summary>
    Private Sub InitLanguageListForImport()

        Dim ColumsMax As Integer
        Dim Worksheet As Object
        Dim ColumIndex As Integer
        Dim LanguageID As Integer
        Dim LanguageName As String
        Dim Item As Integer
        Dim UsedRange As Object

        With stLanguages
            .BulkUpdate = True
            .Clear()

            For Each Worksheet In ExcelWorkbook.Worksheets
                ' Only the sheet chosen in the worksheet step is scanned. The column count comes
                ' from that sheet's used range.
                If Worksheet.Name <> cboWorksheet.Text Then Continue For
                UsedRange = Worksheet.UsedRange
                ColumsMax = UsedRange.Columns.Count
                ' Column 1 is skipped. Only the chosen worksheet is scanned.
                For ColumIndex = 2 To ColumsMax
                    'Read languagename and search for corresponding ID on next line
                    LanguageName = Worksheet.Cells(2, ColumIndex).Text
                    If IsNumeric(LanguageName) Then
                        LanguageID = Worksheet.Cells(2, ColumIndex).Value
                        LanguageName = Worksheet.Cells(1, ColumIndex).Value
                        ' An empty list is treated as not found (-1) without calling FindItemData.
                        If .ListCount = 0 Then
                            Item = -1
                        Else
                            Item = .FindItemData(0, LanguageID)
                        End If
                        ' An ID found in several columns is added once, keeping the
                        ' first name seen.
                        If Item = -1 Then
                            Item = .AddItem(LanguageName)
                            .set_ItemData(Item, LanguageID)
                            .set_CellPicture(Item, 0, OLECvt.ToOLEPic(ilForStWorksheet.Images(1)))
                            .set_ItemDataTag(Item, True)
                        End If 'not exist
                    End If 'check for string. This string = Language ID
                Next ColumIndex

            Next Worksheet

            .BulkUpdate = False
        End With 'stLanguages

    End Sub

    ''' <summary>
    ''' For import, a different sheet can hold different languages, so the list must be rebuilt. The
    ''' export list does not depend on the sheet.
    ''' </summary>
    Private Sub cboWorksheet_SheetChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboWorksheet.SelectedIndexChanged
        If optImport.Checked Then InitLanguageDone = False
    End Sub

    ''' <summary>
    ''' Only a successful import sets OK, and export leaves the result at Cancel. Finish is enabled
    ''' after either, but if the import or export throws, Finish stays disabled.
    ''' </summary>
    Private Sub btStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btStart.Click
        Try

            If optImport.Checked Then
                Call DoImport()
                Response = System.Windows.Forms.DialogResult.OK
            Else
                Call DoExport()
            End If
            btFinish.Enabled = True

        Catch Exception As Exception
            Dim ex As New frmError
            ex.ShowError(Exception, "Unhandled error")

        End Try
    End Sub

End Class

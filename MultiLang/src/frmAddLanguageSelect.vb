' Adds a language-selection dialog to the current project and makes it appear at program start.
' AddForm picks an init routine by project kind. That routine checks that the template files
' exist, then inspects the project's code model for the entry function and for calls already
' present. It records each step's state as an image index on the "req" labels. btDoIt then runs,
' in a fixed order, every step marked required and not yet done, and flags each finished step on
' its matching "done" label. The fields carry the template paths, file names, startup object and
' found entry function from the init call to the click handler.
Option Strict Off
Option Explicit On

Imports EnvDTE
Imports VSLangProj
Imports System.IO
Public Class frmAddLanguageSelect
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Full path of the main template, as chosen by the init routine. LSCompName is its bare file
	''' name, which is used to look for an existing project item and to name the added one.
	''' </summary>
	Private LSTemplate As String
	Private LSCompName As String
	' add for Visual-C
	Private LSTemplate_h As String
	Private LSCompName_h As String
	Private LSTemplate_resx As String
	Private LSCompName_resx As String

	''' <summary>
	''' Read from the project's StartupObject property. FindSubMain uses it to decide which class
	''' may hold Main, and btDoIt splits it to build the Application.Run line.
	''' </summary>
	Private StartupObject As String
	''' <summary>
	''' Edit points into this function's body are used both to detect existing calls and to insert
	''' new ones.
	''' </summary>
	Private SubMain As EnvDTE.CodeFunction
	''' <summary>
	''' Declared as Object because FindWinMainInProject returns a plain code element; StartPoint and
	''' EndPoint are reached late-bound under Option Strict Off.
	''' </summary>
	Private WinMain As Object
	

	''' <summary>
	''' Subscribes to LanguageChanged so that every caption is rebuilt when the UI language changes.
	''' </summary>
	Public Sub New()
		MyBase.New()

		InitializeComponent()
		HelpProvider1.HelpNamespace = modGlobal.AddInSettings.HelpFileName
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
	End Sub


	''' <summary>
	''' The dialog is shown only when the chosen init routine returns True. Any other project kind
	''' leaves success False, and nothing is shown.
	''' </summary>
	Public Sub AddForm()
		Dim success As Boolean
        success = False ' Initialise

        Select Case CurrentProject.Project.Kind
            ' The GUID literal beside each PrjKind constant is handled exactly like that constant.
            Case PrjKind.prjKindVBProject, "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                success = InitForVB()
            Case PrjKind.prjKindCSharpProject, "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                success = InitForCS()
            Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
                success = InitForCpp()
        End Select

        If success Then ShowDialog()
	End Sub

	''' <summary>
	''' Values follow the image order used by the labels: 0 tick, 1 cross, 2 question. An ImageIndex
	''' of -1 means no image.
	''' </summary>
	Private Enum enumCheckMarkImages
		cmTick
		cmCross
		cmQuestion
	End Enum


	''' <summary>
	''' Sets a tick on each VB step that is still needed. Example: a project whose form is missing
	''' and that has no Main ends with ticks on all five "req" labels.
	''' </summary>
	Private Function InitForVB() As Boolean
		Dim retval As Boolean = False

		' Clears every mark first, so a repeated call cannot leave stale images from an earlier
		' check.
		reqAddForm.ImageIndex = -1
		reqAddSubMain.ImageIndex = -1
		reqShowSelect.ImageIndex = -1
		reqStartupObject.ImageIndex = -1
		reqShowInitial.ImageIndex = -1

		doneAddForm.ImageIndex = -1
		doneAddSubMain.ImageIndex = -1
		doneShowSelect.ImageIndex = -1
		doneStartupObject.ImageIndex = -1
		doneShowInitial.ImageIndex = -1

		If CurrentProject.SmartDeviceProject Then
			LSTemplate = AddInSettings.SD_VBLangSelectTemplate
		Else
			LSTemplate = AddInSettings.VBLangSelectTemplate
		End If

		' A missing template is reported and False is returned, so AddForm never shows the dialog.
		If Not File.Exists(LSTemplate) Then
            clsMessage.ShowMessage(MLString.ml_string(306, "Language Select Dialog Template") & vbCrLf & LSTemplate & vbCrLf & MLString.ml_string(231, "does not exist.") & vbCrLf & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
            retval = False
		Else
			LSCompName = Path.GetFileName(LSTemplate)

			' If no item with the template's file name is found, the form must be added, and the
			' call that shows it cannot exist yet.
			Dim FormVBPit As ProjectItem = GetPit(LSCompName)
			If FormVBPit Is Nothing Then
				reqAddForm.ImageIndex = 0
				reqShowSelect.ImageIndex = 0
			Else
				reqAddForm.ImageIndex = 1
			End If

			StartupObject = ""
			' StartupObject was set to empty just above, so FindSubMain accepts a Main in any
			' class here. The real startup object is read only after the search.
			SubMain = FindSubMainInProject()
			StartupObject = CurrentProject.Project.Properties.Item("StartupObject").Value

			If SubMain Is Nothing Then
				reqAddSubMain.ImageIndex = 0
				reqShowSelect.ImageIndex = 0
				reqStartupObject.ImageIndex = 0
				reqShowInitial.ImageIndex = 0
			Else
				reqAddSubMain.ImageIndex = 1
				Dim ep As EditPoint = SubMain.StartPoint.CreateEditPoint
				' FindPattern searches forward past the function. A match that lies beyond Main's
				' last line belongs to other code, so it counts as not found.
				Dim rv As Boolean = ep.FindPattern("frmLang.LoadSettingsAndShow")
				If (Not rv) OrElse (ep.Line > SubMain.EndPoint.Line) Then
					reqShowSelect.ImageIndex = 0
				Else
					reqShowSelect.ImageIndex = 1
				End If

				' When a startup object is set, clearing it is required, and Application.Run is
				' required if absent. When none is set, a missing Application.Run gets the
				' question mark, because there is no form name to run.
				If StartupObject IsNot Nothing AndAlso StartupObject <> "" Then
					reqStartupObject.ImageIndex = 0
					ep = SubMain.StartPoint.CreateEditPoint
					rv = ep.FindPattern("Application.Run")
					If (Not rv) OrElse (ep.Line > SubMain.EndPoint.Line) Then
						reqShowInitial.ImageIndex = 0
					Else
						reqShowInitial.ImageIndex = 1
					End If
				Else
					reqStartupObject.ImageIndex = 1
					ep = SubMain.StartPoint.CreateEditPoint
					rv = ep.FindPattern("Application.Run")
					If (Not rv) OrElse (ep.Line > SubMain.EndPoint.Line) Then
						reqShowInitial.ImageIndex = 2
					Else
						reqShowInitial.ImageIndex = 1
					End If
				End If
			End If


			retval = True
		End If

		Return retval
	End Function

	''' <summary>
	''' For C#, only the add-form and show-dialog steps apply. The three Sub Main steps are greyed,
	''' get no image and are labelled VB Only.
	''' </summary>
	Private Function InitForCS() As Boolean
		Dim retval As Boolean = False

		reqAddForm.ImageIndex = -1
		reqAddSubMain.ImageIndex = -1
		reqShowSelect.ImageIndex = -1
		reqStartupObject.ImageIndex = -1
		reqShowInitial.ImageIndex = -1

		doneAddForm.ImageIndex = -1
		doneAddSubMain.ImageIndex = -1
		doneShowSelect.ImageIndex = -1
		doneStartupObject.ImageIndex = -1
		doneShowInitial.ImageIndex = -1

		lblAddSubMain.ForeColor = SystemColors.ControlDark
		lblStartupObject.ForeColor = SystemColors.ControlDark
		lblShowInitial.ForeColor = SystemColors.ControlDark

        reqAddSubMain.Text = MLString.ml_string(430, "VB Only")
        reqStartupObject.Text = MLString.ml_string(430, "VB Only")
        reqShowInitial.Text = MLString.ml_string(430, "VB Only")

		reqAddSubMain.ForeColor = SystemColors.ControlDark
		reqStartupObject.ForeColor = SystemColors.ControlDark
		reqShowInitial.ForeColor = SystemColors.ControlDark

		If CurrentProject.SmartDeviceProject Then
			LSTemplate = AddInSettings.SD_CSLangSelectTemplate
		Else
			LSTemplate = AddInSettings.CSLangSelectTemplate
		End If

		If Not File.Exists(LSTemplate) Then
			clsMessage.ShowMessage(MLString.ml_string(306, "Language Select Dialog Template") & vbCrLf & LSTemplate & vbCrLf & MLString.ml_string(231, "does not exist.") & vbCrLf & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
			retval = False
		Else
			LSCompName = Path.GetFileName(LSTemplate)

			Dim FormVBPit As ProjectItem = GetPit(LSCompName)
			If FormVBPit Is Nothing Then
				reqAddForm.ImageIndex = 0
				reqShowSelect.ImageIndex = 0
			Else
				reqAddForm.ImageIndex = 1
			End If

			' Here the startup object is read before the search. When it is set, Main is accepted
			' only from the class whose full name matches it.
			StartupObject = CurrentProject.Project.Properties.Item("StartupObject").Value
			SubMain = FindSubMainInProject()

			' A missing Main is reported but True is still returned. The dialog opens with the
			' show-dialog step marked by the question mark.
			If SubMain Is Nothing Then
                clsMessage.ShowMessage(MLString.ml_string(431, "Main function not found."), MessageBoxButtons.OK, MessageBoxIcon.Information)
                reqShowSelect.ImageIndex = 2
			Else
				Dim ep As EditPoint = SubMain.StartPoint.CreateEditPoint
				Dim rv As Boolean = ep.FindPattern("frmLang.LoadSettingsAndShow")
                If (Not rv) OrElse (ep.Line > SubMain.EndPoint.Line) Then
                    reqShowSelect.ImageIndex = 0
                Else
                    reqShowSelect.ImageIndex = 1
                End If
			End If
			retval = True
		End If

		Return retval
	End Function


	''' <summary>
	''' All three C++ templates must exist. They are checked in the order cpp, header, resx, and
	''' only the first missing one is reported.
	''' </summary>
	Private Function InitForCpp() As Boolean
		Dim retval As Boolean = False

		reqAddForm.ImageIndex = -1
		reqAddSubMain.ImageIndex = -1
		reqShowSelect.ImageIndex = -1
		reqStartupObject.ImageIndex = -1
		reqShowInitial.ImageIndex = -1

		doneAddForm.ImageIndex = -1
		doneAddSubMain.ImageIndex = -1
		doneShowSelect.ImageIndex = -1
		doneStartupObject.ImageIndex = -1
		doneShowInitial.ImageIndex = -1

		lblAddSubMain.ForeColor = SystemColors.ControlDark
		lblStartupObject.ForeColor = SystemColors.ControlDark
		lblShowInitial.ForeColor = SystemColors.ControlDark

        reqAddSubMain.Text = MLString.ml_string(430, "VB Only")
        reqStartupObject.Text = MLString.ml_string(430, "VB Only")
        reqShowInitial.Text = MLString.ml_string(430, "VB Only")

		reqAddSubMain.ForeColor = SystemColors.ControlDark
		reqStartupObject.ForeColor = SystemColors.ControlDark
		reqShowInitial.ForeColor = SystemColors.ControlDark
		' Modify for Visual-C
		LSTemplate = AddInSettings.CPPLangSelectTemplate_cpp
		LSTemplate_h = AddInSettings.CPPLangSelectTemplate_h
		LSTemplate_resx = AddInSettings.CPPLangSelectTemplate_resx

		If Not File.Exists(LSTemplate) Then
			clsMessage.ShowMessage(MLString.ml_string(306, "Language Select Dialog Template") & vbCrLf & LSTemplate & vbCrLf & MLString.ml_string(231, "does not exist.") & vbCrLf & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
            retval = False
		ElseIf Not File.Exists(LSTemplate_h) Then
            clsMessage.ShowMessage(MLString.ml_string(306, "Language Select Dialog Template") & vbCrLf & LSTemplate_h & vbCrLf & MLString.ml_string(231, "does not exist.") & vbCrLf & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
           MessageBoxButtons.OK, MessageBoxIcon.Information)
            retval = False
		ElseIf Not File.Exists(LSTemplate_resx) Then
            clsMessage.ShowMessage(MLString.ml_string(306, "Language Select Dialog Template") & vbCrLf & LSTemplate_resx & vbCrLf & MLString.ml_string(231, "does not exist.") & vbCrLf & MLString.ml_string(232, "The path to this file can be configured in the setup dialog."), _
           MessageBoxButtons.OK, MessageBoxIcon.Information)
            retval = False
		Else
			LSCompName = Path.GetFileName(LSTemplate)
			LSCompName_h = Path.GetFileName(LSTemplate_h)
			LSCompName_resx = Path.GetFileName(LSTemplate_resx)
			' The form counts as present only if all three items are found. If any one is missing,
			' both the add and show steps are required.
			If (GetPit(LSCompName) Is Nothing) OrElse (GetPit(LSCompName_h) Is Nothing) Then
				reqAddForm.ImageIndex = 0
				reqShowSelect.ImageIndex = 0
			ElseIf (GetPit(LSCompName_resx) Is Nothing) Then
				reqAddForm.ImageIndex = 0
				reqShowSelect.ImageIndex = 0
			Else
				reqAddForm.ImageIndex = 1
			End If

			' Handle _tWinMain functionality here

			WinMain = FindWinMainInProject()
			' If _tWinMain is not found, reqShowSelect keeps whatever the item check above set.
			If WinMain Is Nothing Then
                clsMessage.ShowMessage(MLString.ml_string(432, "_tWinMain function not found."), MessageBoxButtons.OK, MessageBoxIcon.Information)
			Else
				Dim ep As EditPoint = WinMain.StartPoint.CreateEditPoint
				' Same range check as the VB path, but using the C++ member-call syntax.
				Dim rv As Boolean = ep.FindPattern("frmLang->LoadSettingsAndShow")

                If (Not rv) OrElse (ep.Line > WinMain.EndPoint.Line) Then
                    reqShowSelect.ImageIndex = 0
                Else
                    reqShowSelect.ImageIndex = 1
                End If
			End If
			retval = True
		End If

		Return retval
	End Function


    ''' <summary>
    ''' Looks only at the project's top-level code elements, without descending into namespaces. It
    ''' returns the first one named exactly _tWinMain.
    ''' </summary>
    Private Function FindWinMainInProject() As Object
        Dim element As CodeElement
        Dim codeModel As EnvDTE.CodeModel

        codeModel = CurrentProject.Project.CodeModel

        For Each element In codeModel.CodeElements
            If element.Name = "_tWinMain" Then
                Return element
            End If
        Next

        Return Nothing
    End Function
	''' <summary>
	''' Depth-first search over the top-level namespaces and classes. The first Main found wins.
	''' </summary>
	Private Function FindSubMainInProject() As EnvDTE.CodeFunction
		Dim element As EnvDTE.CodeElement
		Dim codeModel As EnvDTE.CodeModel
		Dim retval As EnvDTE.CodeFunction

		codeModel = CurrentProject.Project.CodeModel
		For Each element In codeModel.CodeElements
			If TypeOf element Is EnvDTE.CodeNamespace OrElse TypeOf element Is EnvDTE.CodeClass Then
				retval = FindSubMain(element)
				If Not retval Is Nothing Then Return retval
			End If
		Next

		Return Nothing
	End Function


	''' <summary>
	''' A class is examined only if StartupObject is empty or equals the class's full name. The name
	''' match is case-insensitive, so a method named "main" also qualifies. Example: with
	''' StartupObject "App.Form1", a Main in App.Program is skipped. Nested namespaces and classes
	''' are searched next.
	''' </summary>
	Private Function FindSubMain(ByVal ct As EnvDTE.CodeElement) As EnvDTE.CodeFunction
		Dim [cobj] As EnvDTE.CodeClass
		Dim retval As EnvDTE.CodeFunction
		Dim semt As EnvDTE.CodeElement

		If TypeOf ct Is EnvDTE.CodeClass Then
			If StartupObject = "" OrElse ct.FullName = StartupObject Then
				[cobj] = ct
				For Each semt In [cobj].Members
					If TypeOf semt Is EnvDTE.CodeFunction Then
						If String.Compare(semt.Name, "Main", True) = 0 Then
							Return semt
						End If
					End If
				Next
			End If
		End If

		For Each semt In ct.Members
			If TypeOf semt Is EnvDTE.CodeNamespace OrElse TypeOf semt Is EnvDTE.CodeClass Then
				retval = FindSubMain(semt)
				If Not retval Is Nothing Then Return retval
			End If
		Next

		Return Nothing
	End Function

	''' <summary>
	''' Each block runs only when its "req" index is 0 and its "done" index is not. A second click
	''' therefore skips finished steps. The form is added before any code that references it is
	''' inserted.
	''' </summary>
	Private Sub btDoIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDoIt.Click
		Dim PitFromTempHeader_h As ProjectItem
		Dim ep As EditPoint
		Dim tp() As String
		' The split stops at the first dot. "MyApp.Form1" gives tp(1) = "Form1", and
		' "MyApp.Ui.Form1" gives tp(1) = "Ui.Form1". tp stays Nothing when no startup object is
		' set.
		If StartupObject IsNot Nothing AndAlso StartupObject.Length > 0 Then
			Dim delimit As Char() = {"."}
			tp = StartupObject.Split(delimit, 2)
		End If

		If (reqAddForm.ImageIndex = 0 AndAlso doneAddForm.ImageIndex <> 0) Then
			' On the C++ path the cpp and header files are added to the project, and the resx is
			' nested under the header item. If the header yields no item, for example after Cancel
			' in AddFromTemplate, the whole handler stops.
			If CurrentProject.Project.Kind = "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}" Then
				Dim PitFromTempFile As ProjectItem
				PitFromTempFile = AddFromTemplate(CurrentProject.Project.ProjectItems, LSTemplate)
				PitFromTempHeader_h = AddFromTemplate(CurrentProject.Project.ProjectItems, LSTemplate_h)
				If PitFromTempHeader_h Is Nothing Then Return
				AddFromTemplate(PitFromTempHeader_h.ProjectItems, LSTemplate_resx)
				' Modify the RootNamespace ( STARTED )
				Dim oProject As Object
				Dim oFiles As Object
				Dim oFile As Object
				Dim oNamespace As String
				' Late-bound access to the project object. The header is looked up among its files
				' by file name.
				oProject = CurrentProject.Project.Object
				oFiles = oProject.Files
				oFile = oFiles.Item(LSCompName_h)
				oFile.FileType = 3 'This prevents an InvalidCastException in the CodeModel
				oNamespace = oProject.RootNamespace
				' Modify the namespace in the .cpp file
				Dim sp As EditPoint = PitFromTempFile.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()
				Dim spEnd As EditPoint = sp.CreateEditPoint()
				sp.StartOfDocument()
				spEnd.EndOfDocument()
				sp.ReplacePattern(spEnd, "MultiLang", oNamespace, vsFindOptions.vsFindOptionsNone)
				' Modify the namespace in "SelectLanguage.h"
				sp = PitFromTempHeader_h.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()
				spEnd = sp.CreateEditPoint()
				sp.StartOfDocument()
				spEnd.EndOfDocument()
				sp.ReplacePattern(spEnd, "MultiLang", oNamespace, vsFindOptions.vsFindOptionsNone)
				' Modify the RootNamespace ( ENDED )
			Else
				AddFromTemplate(CurrentProject.Project.ProjectItems, LSTemplate)
			End If
			doneAddForm.ImageIndex = 0
		End If

		' Writes modMain.vb next to the project file, replacing any file of that name. The module
		' already shows the dialog and, when tp exists, runs the startup form, so the next three
		' steps are marked done and skipped below.
		If (reqAddSubMain.ImageIndex = 0 And doneAddSubMain.ImageIndex <> 0) Then
			Dim sFName As String
            sFName = Path.GetDirectoryName(CurrentProject.Project.FullName) & "\modMain.vb"

			Dim swModule As StreamWriter

			swModule = File.CreateText(sFName)
			swModule.WriteLine("Module modMain")
			swModule.WriteLine("  <STAThread()> _")
			swModule.WriteLine("  Sub main()")
			swModule.WriteLine("  ")
			swModule.WriteLine("  '" & MLString.ml_string(307, "Show the language select dialog"))
			swModule.WriteLine("  Dim frmLang as New SelectLanguage")
			swModule.WriteLine("  frmLang.LoadSettingsAndShow")
			swModule.WriteLine("  frmLang.Dispose")
			swModule.WriteLine("  frmLang = Nothing")
			swModule.WriteLine("  ")
            swModule.WriteLine(MLString.ml_string(308, "  'Now start the application"))
			If tp IsNot Nothing Then swModule.WriteLine("  Application.Run(New " & tp(1) & "())")
			swModule.WriteLine("  ")
			swModule.WriteLine("  End Sub")
			swModule.WriteLine("End Module")
			swModule.Close()
			CurrentProject.Project.ProjectItems.AddFromFile(sFName)

			'set the startup object to nothing
			CurrentProject.Project.Properties.Item("StartupObject").Value = ""

			doneAddSubMain.ImageIndex = 0
			doneShowSelect.ImageIndex = 0
			doneStartupObject.ImageIndex = 0
			doneShowInitial.ImageIndex = 0
		End If


		If (reqShowSelect.ImageIndex = 0 And doneShowSelect.ImageIndex <> 0) Then
			Select Case CurrentProject.Project.Kind
                Case PrjKind.prjKindVBProject, "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
					' The first "Main" after the function start is on its declaration line, so the
					' dialog code goes right after that line.
					ep = SubMain.StartPoint.CreateEditPoint

					ep.FindPattern("Main")

					ep.EndOfLine()
					ep.Insert(vbCrLf & vbCrLf & "  '" & MLString.ml_string(307, "Show the language select dialog") & vbCrLf & "  Dim frmLang as New SelectLanguage" & vbCrLf & "  frmLang.LoadSettingsAndShow" & vbCrLf & "  frmLang.Dispose" & vbCrLf & "  frmLang = Nothing" & vbCrLf & "  " & vbCrLf)

                Case PrjKind.prjKindCSharpProject, "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
					ep = SubMain.StartPoint.CreateEditPoint

					' In C# the code goes after the line holding the first "{" following Main's
					' start.
					ep.FindPattern("{")

					ep.EndOfLine()
					ep.Insert(vbCrLf & vbCrLf & "  //" & MLString.ml_string(307, "Show the language select dialog") & vbCrLf & "  MultiLang.SelectLanguage frmLang = new MultiLang.SelectLanguage() ;" & vbCrLf & "  frmLang.LoadSettingsAndShow() ;" & vbCrLf & "  frmLang.Dispose() ;" & vbCrLf & "  frmLang = null ;" & vbCrLf & "  " & vbCrLf)

                Case "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
					ep = WinMain.StartPoint.CreateEditPoint

					' The insertion point defaults to the line with the first brace. If an
					' ApartmentState assignment is found further on, the code goes after that line
					' instead.
					ep.FindPattern("{")
					Dim ep2 As EditPoint
					ep2 = ep.CreateEditPoint()
					If ep.FindPattern("CurrentThread->ApartmentState") Then
						ep2 = ep.CreateEditPoint()
					End If
					ep2.EndOfLine()
					ep2.Insert(vbCrLf & vbCrLf & "    //" & MLString.ml_string(307, "Show the language select dialog") & vbCrLf & "    SelectLanguage* frmLang = new SelectLanguage() ;" & vbCrLf & "    frmLang->LoadSettingsAndShow() ;" & vbCrLf & "    dynamic_cast<IDisposable*>(frmLang)->Dispose() ;" & vbCrLf & "    frmLang = NULL ;" & vbCrLf & vbCrLf)

					' Add "#include "SelectLanguage.h" to Top of Document
					ep.StartOfDocument()
					' The #include is added only if the header's name appears nowhere in the file.
					' It goes on the line after the one containing stdafx.h, or at the very top if
					' there is none.
					If (Not ep.FindPattern(LSCompName_h, vsFindOptions.vsFindOptionsMatchInHiddenText)) Then
						If (ep.FindPattern("stdafx.h", vsFindOptions.vsFindOptionsMatchInHiddenText)) Then
							ep.StartOfLine()
							ep.LineDown(1)
						Else
							ep.StartOfDocument()
						End If
						ep.Insert("#include """ & LSCompName_h & """" & vbNewLine)

					End If
					ep.StartOfDocument()
            End Select
			' do not format the file
			doneShowSelect.ImageIndex = 0
		End If

		' Clears the startup object when InitForVB found one set while a Main exists.
		If (reqStartupObject.ImageIndex = 0 And doneStartupObject.ImageIndex <> 0) Then
			CurrentProject.Project.Properties.Item("StartupObject").Value = ""
			doneStartupObject.ImageIndex = 0
		End If

		' Inserts at the start of Main's last line, so the Application.Run call lands just above
		' the line that closes the function.
		If (reqShowInitial.ImageIndex = 0 And doneShowInitial.ImageIndex <> 0) Then

			ep = SubMain.EndPoint.CreateEditPoint
			ep.StartOfLine()
			ep.Insert(vbCrLf & MLString.ml_string(308, "  'Now start the application") & vbCrLf & "  Application.Run(New " & tp(1) & "())" & vbCrLf & vbCrLf)
			doneShowInitial.ImageIndex = 0
		End If
	End Sub

	Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Help failures are shown in frmError instead of escaping the click handler.
	''' </summary>
	Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
		Try
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
		Catch ex As Exception
			Dim frm As New frmError
			frm.ShowError(ex, "Unhandled error")
		End Try
	End Sub

	''' <summary>
	''' Reuses an existing project item of the same file name. If only the file exists on disk, the
	''' user chooses: Yes adds it, No deletes it and creates it fresh from the template, and Cancel
	''' returns Nothing. The target folder is always the project directory, even when Pits belongs
	''' to another item.
	''' </summary>
	Private Function AddFromTemplate(ByVal Pits As ProjectItems, ByVal TemplName As String) As ProjectItem
		Dim FileName As String
		Dim FullFileName As String
		Dim pit As ProjectItem
		Dim res As System.Windows.Forms.DialogResult


		FileName = Path.GetFileName(TemplName)
        FullFileName = Path.GetDirectoryName(CurrentProject.Project.FullName) & "\" & FileName
		pit = GetPit(FileName)
		If pit Is Nothing Then
			If File.Exists(FullFileName) Then
                res = clsMessage.ShowMessage(FileName & MLString.ml_string(233, " already exists in your project directory.") & vbCrLf & MLString.ml_string(234, "Do you want to use this file?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
				If res = System.Windows.Forms.DialogResult.Yes Then
					pit = Pits.AddFromFile(FullFileName)
				ElseIf res = System.Windows.Forms.DialogResult.No Then
					File.Delete(FullFileName)
					pit = Pits.AddFromTemplate(TemplName, FileName)
				End If
			Else
				pit = Pits.AddFromTemplate(TemplName, FileName)
			End If
		End If
		Return pit
	End Function

	''' <summary>
	''' Each caption comes from ml_string, keyed by number with a default text, so the form follows
	''' the language set at runtime.
	''' </summary>
	Private Sub ml_UpdateControls()
		Me.Text = MLString.ml_string(52, "Add Language-Selection Dialog")
		btClose.Text = MLString.ml_string(63, "Close")
		btDoIt.Text = MLString.ml_string(62, "Add Now")
		btHelp.Text = MLString.ml_string(44, "Help")
		Label1.Text = MLString.ml_string(54, "Actions")
		Label7.Text = MLString.ml_string(60, "Required ?")
		Label8.Text = MLString.ml_string(61, "Performed ?")

		lblAddForm.Text = MLString.ml_string(55, "Add the Language-Selection Form to the project.")
		lblAddSubMain.Text = MLString.ml_string(56, "Add a Sub Main to the project.")
		lblDescription.Text = MLString.ml_string(53, "This action will add a Language-Selection form to your project and cause it to be shown when the program starts.")
		lblShowInitial.Text = MLString.ml_string(59, "Show the previous Startup Object from Sub Main.")
		lblShowSelect.Text = MLString.ml_string(57, "Show the Language-Selection Form from Sub Main.")
		lblStartupObject.Text = MLString.ml_string(58, "Make Sub Main the Startup Object.")
		lblTitle.Text = MLString.ml_string(52, "Add Language-Selection Dialog")
	End Sub

	
End Class

' Holds the state and controls of a multi-step dialog whose steps are the members of enumSteps,
' with CurrentStep tracking the active one. The constructor builds the controls, then fits the
' form to the working area, points help at the add-in's help file and subscribes to the runtime's
' LanguageChanged event. Dispose removes that subscription before the base class disposes. Option
' Strict Off lets the Object-typed fields be used through late-bound calls.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Core
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class frmExcel
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Members take the values 0 to 4 in declaration order, so the steps can be compared or stepped
	''' through numerically in this order.
	''' </summary>
	Private Enum enumSteps
		stepDirection
		stepFile
		stepWorksheet
		stepLanguages
		stepProgress
	End Enum
	''' <summary>
	''' Not initialized, so it starts at stepDirection, the member whose value is 0.
	''' </summary>
	Private CurrentStep As enumSteps
	Private Response As System.Windows.Forms.DialogResult
	Private mIsLicensed As Boolean
	Private mLangAdded As Boolean
	Private mOutputPane As EnvDTE.OutputWindowPane
	''' <summary>
	''' Declared without bounds, so it is Nothing until an array is assigned.
	''' </summary>
	Private mUsedIDs() As Boolean
	Private ExcelApp As Object
	Private ExcelWorkbook As Object
	Private NewFile As Boolean
	Private ComboString As String
	''' <summary>
	''' Starts True, unlike the other Boolean fields, which start False.
	''' </summary>
	Private ExportFallback As Boolean = True
	Private WorksheetsReadFromFile As String
	Private InitLanguageDone As Boolean

	#Region "Windows Form Designer generated code "
	''' <summary>
	''' InitializeComponent must run first, because AdjustFormSize and HelpProvider1 rely on the
	''' controls it creates.
	''' </summary>
	Public Sub New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		'adjust dialog size to working area
        AdjustFormSize()
		
		' set helpfile
        HelpProvider1.HelpNamespace = modGlobal.AddInSettings.HelpFileName
		
		' needed to get notified on language change
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

	End Sub
	' UPGRADE_WARNING: Form overrides dispose method and may not execute all necessary work. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' Unhooking ml_UpdateControls keeps the event source from holding a delegate to this form
		' after disposal, which would keep the form reachable and let the handler run on it.
		If disposing Then
			RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Called whether or not disposing is True, so the base class always releases its own
		' resources.
		MyBase.Dispose(disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents btNext As System.Windows.Forms.Button
	Friend WithEvents btBack As System.Windows.Forms.Button
	Friend WithEvents btHelp As System.Windows.Forms.Button
	Friend WithEvents btCancel As System.Windows.Forms.Button
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents btFinish As System.Windows.Forms.Button
    Friend WithEvents lblSubTitle1 As System.Windows.Forms.Label
    'UPGRADE_WARNING: Event optImport.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Friend WithEvents optImport As System.Windows.Forms.RadioButton
	Friend WithEvents optExport As System.Windows.Forms.RadioButton
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle2 As System.Windows.Forms.Label
    Friend WithEvents btBrowse As System.Windows.Forms.Button
	Friend WithEvents dlgExcelFile As System.Windows.Forms.OpenFileDialog
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle5 As System.Windows.Forms.Label
    Friend WithEvents ilForStWorksheet As System.Windows.Forms.ImageList
    Friend WithEvents stLanguages As AxSftTree.AxSftTree
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle3 As System.Windows.Forms.Label
    Friend WithEvents lblTitle4 As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle4 As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle3 As System.Windows.Forms.Label
    Friend WithEvents cboWorksheet As System.Windows.Forms.ComboBox
    Friend WithEvents spProgress As SmoothProgress
    Friend WithEvents btStart As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btUseProjectName As System.Windows.Forms.Button
#End Region
End Class

Option Strict Off
Option Explicit On

Imports EnvDTE
Imports stdole

Module modGlobal
    Public VersionString As String
	''' <summary>
	''' GetOutputWindoWPane reads this, so it must be set before that call.
	''' </summary>
	Public oDte As EnvDTE.DTE
	Public AddInSettings As clsAddInSettings
    ''' <summary>
    ''' Pane that the ResX export writes its debug messages to.
    ''' </summary>
    Public oOutputPane As EnvDTE.OutputWindowPane
	'Returns The Output Window Pane for the Specified Name
	Public Function GetOutputWindoWPane(ByVal Name As String, Optional ByVal show As Boolean = True) As EnvDTE.OutputWindowPane
        Dim oWin As EnvDTE.Window
        Dim oOW As EnvDTE.OutputWindow
        Dim owp As EnvDTE.OutputWindowPane
		
		' Select the Output Window
        oWin = oDte.Windows.Item(EnvDTE.Constants.vsWindowKindOutput)
        If show Then
            oWin.Visible = True
        End If
		oOW = oWin.Object
		
		Try 
			owp = oOW.OutputWindowPanes.Item(Name)
		Catch ex As System.Exception
			owp = oOW.OutputWindowPanes.Add(Name)
		End Try
		
		owp.Activate()
		Return owp
	End Function
	
	''' <summary>
	''' Project the export routines read from: its database, its languages and its EnvDTE project.
	''' </summary>
	Public CurrentProject As clsProject
	
	' Utility Functions for Stdole Picture Conversions
	Public Class OLECvt
        Inherits System.Windows.Forms.AxHost

        ''' <summary>
        ''' OLECvt derives from AxHost so it can call AxHost's protected shared conversion
        ''' functions; this constructor only supplies the class-id argument AxHost requires.
        ''' </summary>
        Sub New()
            MyBase.New("")
        End Sub
        ' Under Mono AxHost's conversions throw NotImplementedException; the stand-ins of stubs/SftTreeControl take their place.
        Public Shared Function ToOLEPic(ByVal i As System.Drawing.Image) As stdole.StdPicture
            Try
                Return System.Windows.Forms.AxHost.GetIPictureDispFromPicture(i)
            Catch ex As NotImplementedException
                Return New SftTreeControl.OlePicture(i)
            End Try
        End Function
        Public Shared Function ToOLEFont(ByVal f As System.Drawing.Font) As stdole.StdFont
            Try
                Return System.Windows.Forms.AxHost.GetIFontFromFont(f)
            Catch ex As NotImplementedException
                Return New SftTreeControl.OleFont(f)
            End Try
        End Function
        Public Shared Function ToOleColor(ByVal c As System.Drawing.Color) As UInteger
            Try
                Return System.Windows.Forms.AxHost.GetOleColorFromColor(c)
            Catch ex As NotImplementedException
                ' ColorTranslator.ToOle returns a signed Integer; masking with the Long
                ' &HFFFFFFFFL keeps the low 32 bits as a non-negative value, so CUInt cannot
                ' overflow.
                Return CUInt(ColorTranslator.ToOle(c) And &HFFFFFFFFL)
            End Try
        End Function
    End Class
    Public AddInToolWindow As EnvDTE.Window
	
	Public SearchInfo As typeSearchInfo
	Public CopyInfo As typeCopyInfo
	Public MultiUseInfo As typeMultipleUsageInfo
	
	Public ControlsInfoArray As ControlsNodeInfos
	Public SourceInfoArray As SourceNodeInfos
	
End Module

' Registers or unregisters an assembly for COM from a mode letter and a path, showing a usage box
' on bad arguments and an error box on any exception.
Imports System
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Module RegMultiLang
	Const UsageText As String = _
			"RegMultiLang R <full path>" + vbcrlf + _
			"  registers component (with codebase option)," + vbcrlf + _
			"  equivalent to RegAsm <full path> /codebase" + vbcrlf + _
			"RegMultiLang U <full path>" + vbcrlf + _
			"  unregisters component," + vbcrlf + _
			"  equivalent to RegAsm <full path> /unregister"

	<STAThread()> Sub Main()
		Try
			' GetCommandLineArgs puts the program itself at index 0, so three entries mean a mode
			' letter then a path, matched case-insensitively; anything else shows the usage text.
			Dim args() As String = Environment.GetCommandLineArgs
			Dim haveArg As Boolean = false
			Dim Path As String
			Dim Register As Boolean
			If args.Length = 3 Then
				Path = args(2)
				If String.Compare(args(1), "R", True) = 0 Then
					Register = True
					HaveArg = True
				ElseIf String.Compare(args(1), "U", True) = 0 Then
					Register = False
					HaveArg = True
				End If
			End If

			If HaveArg Then
				Dim Asm As Assembly = Assembly.LoadFrom(Path)
				Dim regServices As New RegistrationServices()

				If Register Then
					' SetCodeBase records the assembly's file location in the registration, so COM
					' can load it from that path.
					regServices.RegisterAssembly(Asm, AssemblyRegistrationFlags.SetCodeBase)
				Else
					regServices.UnregisterAssembly(Asm)
				End If
			Else
				MessageBox.Show(UsageText, "Usage", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Catch ex As Exception
			MessageBox.Show("Error in RegMultiLang: " + vbcrlf + ex.Message + vbcrlf + ex.StackTrace, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub
End Module

Imports System.Runtime.InteropServices

Namespace MLUserControlHostLib
    ''' <summary>
    ''' The tool window's host control: hosts a user control made from an assembly path and a type name.
    ''' </summary>
    Public Interface IMLUserControlHostCtl
        Function HostUserControl(ByVal AssemblyPath As String, ByVal TypeName As String) As Object
    End Interface
End Namespace

''' <summary>
''' The control that Visual Studio puts into the add-in's tool window (CreateToolWindow by ProgId):
''' loads the assembly, creates the user control, docks it inside itself and returns it.
''' </summary>
<ComVisible(True), ProgId("MultiLang.MLUserControlHostCtl")> _
Public Class MLUserControlHostCtl
    Inherits System.Windows.Forms.UserControl
    Implements MLUserControlHostLib.IMLUserControlHostCtl

    Public Function HostUserControl(ByVal AssemblyPath As String, ByVal TypeName As String) As Object Implements MLUserControlHostLib.IMLUserControlHostCtl.HostUserControl
        Dim ctl As Control = CType(Reflection.Assembly.LoadFrom(AssemblyPath).CreateInstance(TypeName), Control)
        ctl.Dock = DockStyle.Fill
        Controls.Add(ctl)
        Return ctl
    End Function
End Class

Imports System.Diagnostics
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Xunit

<ComVisible(True), ProgId("RegMultiLangTests.Probe"), Guid("5C0E7A51-3D2B-4E8F-9A61-2B7C4D9E0F13")>
Public Class Probe
End Class

Public Class RegMultiLangTests
    Const Clsid As String = "CLSID\{5C0E7A51-3D2B-4E8F-9A61-2B7C4D9E0F13}"

    ' Runs the built RegMultiLang.exe with R or U on this test assembly (its own path, not a shadow copy).
    Private Shared Sub Run(action As String)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RegMultiLang.exe")
        Dim args As String = """" & exe & """ " & action & " """ & New Uri(GetType(Probe).Assembly.CodeBase).LocalPath & """"
        Using p As Process = Process.Start(New ProcessStartInfo("mono", args) With {.UseShellExecute = False})
            Assert.True(p.WaitForExit(60000))
        End Using
    End Sub

    ' A value of a HKEY_CLASSES_ROOT key, or "(no key)"; the key is closed again so Mono re-reads it next time.
    Private Shared Function Value(key As String, Optional name As String = "") As Object
        Using k As RegistryKey = Registry.ClassesRoot.OpenSubKey(key)
            Return If(k Is Nothing, "(no key)", k.GetValue(name))
        End Using
    End Function

    <Fact>
    Public Sub RegistersThenUnregisters()
        Run("R")
        Assert.Equal("RegMultiLang.Tests.Probe", Value(Clsid))
        Assert.Equal("mscoree.dll", Value(Clsid & "\InprocServer32"))
        Assert.Equal(GetType(Probe).Assembly.CodeBase, Value(Clsid & "\InprocServer32", "CodeBase"))
        Assert.Equal("RegMultiLangTests.Probe", Value(Clsid & "\ProgId"))
        Assert.Equal("{5C0E7A51-3D2B-4E8F-9A61-2B7C4D9E0F13}", Value("RegMultiLangTests.Probe\CLSID"))
        Run("U")
        Assert.Equal("(no key)", Value(Clsid))
        Assert.Equal("(no key)", Value("RegMultiLangTests.Probe"))
    End Sub
End Class

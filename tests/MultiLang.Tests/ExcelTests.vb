Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices

' Excel export and import through frmExcel's wizard and its own DoExport/DoImport; Excel is the stand-in beside the add-in.
Public Class ExcelTests
    Implements IDisposable

    Private ReadOnly Db As New TestProjectDb()
    Private ReadOnly xls As String = IO.Path.Combine(Db.Dir, "App.xls")

    Public Sub New()
        Db.Open()
        CurrentProject.Languages.AddToPdb(New MyCultureInfo(New CultureInfo(1033)), CurrentProject.Pdb)
        CurrentProject.SaveAttribute("OriginalLanguage", "English", 1033)
        CurrentProject.Languages.AddToPdb(New MyCultureInfo(New CultureInfo(1031)), CurrentProject.Pdb)
        CurrentProject.InitAttributes()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    Private Shared Sub Run(frm As frmExcel, name As String, ParamArray args() As Object)
        Try
            GetType(frmExcel).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, args)
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    Private Shared Sub GoTo_(frm As frmExcel, stepName As String)
        Run(frm, "SetStep", [Enum].Parse(GetType(frmExcel).GetNestedType("enumSteps", BindingFlags.NonPublic), stepName))
    End Sub

    ' The wizard inside ShowExcelDialog (which starts Excel), step by step as Next goes, then Start's DoExport or DoImport.
    Private Function Wizard(import As Boolean, licensed As Boolean, used() As Boolean) As frmExcel
        Dim frm As New frmExcel, err As Exception = Nothing, added As Boolean
        AddHandler frm.Shown, Sub()
                                  Try
                                      If import Then frm.optImport.Checked = True Else frm.optExport.Checked = True
                                      GoTo_(frm, "stepFile")
                                      frm.txtFilename.Text = ""
                                      Assert.False(frm.btNext.Enabled)
                                      frm.txtFilename.Text = xls
                                      Assert.True(frm.btNext.Enabled)
                                      GoTo_(frm, "stepWorksheet")
                                      If Not import Then
                                          frm.cboWorksheet.Text = ""
                                          Assert.False(frm.btNext.Enabled)
                                          frm.btUseProjectName.PerformClick()
                                      End If
                                      Assert.Equal("App", frm.cboWorksheet.Text)
                                      Assert.True(frm.btNext.Enabled)
                                      GoTo_(frm, "stepLanguages")
                                      Assert.True(frm.btNext.Enabled)
                                      GoTo_(frm, "stepProgress")
                                      Run(frm, If(import, "DoImport", "DoExport"))
                                  Catch ex As Exception
                                      err = ex
                                  End Try
                                  frm.Close()
                              End Sub
        frm.ShowExcelDialog(licensed, Nothing, used, added)
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
        Return frm
    End Function

    Private Shared Function Texts(lcid As Integer) As Generic.Dictionary(Of Integer, String)
        Dim d As New Generic.Dictionary(Of Integer, String)
        Dim rs As ADODB.Recordset = CurrentProject.Pdb.Execute("SELECT StringID, LanguageID, LanguageText FROM GeneralTexts")
        Do While Not rs.EOF
            If rs.Fields("LanguageID").Value = lcid Then d(rs.Fields("StringID").Value) = rs.Fields("LanguageText").Value
            rs.MoveNext()
        Loop
        Return d
    End Function

    Private Shared Function NewIds(n As Integer, ByRef used() As Boolean) As Integer()
        Dim ids(n - 1) As Integer
        For i As Integer = 0 To n - 1
            ids(i) = CurrentProject.GetNewStringID(False)
        Next
        ReDim used(ids(n - 1))
        For Each id As Integer In ids : used(id) = True : Next
        Return ids
    End Function

    <Fact>
    Public Sub ExportThenImport_RoundTripsTwoLanguages()
        Dim en() As String = {"Hello", "=Sum", "'quoted"}, de() As String = {"Hallo", "Größe", "Grüße"}
        Dim used() As Boolean = Nothing
        Dim ids() As Integer = NewIds(3, used)
        For i As Integer = 0 To 2
            CurrentProject.StoreText(ids(i), 1033, en(i))
            CurrentProject.StoreText(ids(i), 1031, de(i))
        Next
        Assert.Equal("Export complete", Wizard(False, True, used).spProgress.Text)

        Assert.Equal(&HD0, File.ReadAllBytes(xls)(0))
        Dim app As Object = CreateObject("Excel.Application")
        Dim wb As Object = app.Workbooks.Open(xls)
        Dim ws As Object = wb.Worksheets.Item("App")
        Assert.Equal(New CultureInfo(1033).DisplayName, ws.Cells(1, 2).Value)
        Assert.Equal(New CultureInfo(1031).DisplayName, ws.Cells(1, 3).Value)
        Assert.Equal(1033.0, ws.Cells(2, 2).Value)
        Assert.Equal(1031.0, ws.Cells(2, 3).Value)
        For i As Integer = 0 To 2
            Assert.Equal(CDbl(ids(i)), ws.Cells(i + 3, 1).Value)
            Assert.Equal(en(i), ws.Cells(i + 3, 2).Text)
            Assert.Equal(de(i), ws.Cells(i + 3, 3).Text)
        Next
        ws.Cells(3, 3) = "Servus"
        wb.Save()
        wb.Close(False)
        CurrentProject.StoreText(ids(1), 1033, "changed in the project")

        Assert.Equal("Import complete", Wizard(True, True, used).spProgress.Text)
        de(0) = "Servus"
        For i As Integer = 0 To 2
            Assert.Equal(en(i), Texts(1033)(ids(i)))
            Assert.Equal(de(i), Texts(1031)(ids(i)))
        Next
    End Sub

    <Fact>
    Public Sub UnlicensedImport_StopsAfter50Strings()
        Dim used() As Boolean = Nothing
        Dim ids() As Integer = NewIds(60, used)
        Dim app As Object = CreateObject("Excel.Application")
        Dim wb As Object = app.Workbooks.Add(-4167)
        Dim ws As Object = wb.ActiveSheet
        ws.Name = "App"
        ws.Cells(1, 2) = "Deutsch"
        ws.Cells(2, 2) = 1031
        For i As Integer = 0 To 59
            ws.Cells(i + 3, 1) = ids(i)
            ws.Cells(i + 3, 2) = "Text " & i
        Next
        wb.SaveAs(xls)
        wb.Close(False)

        Assert.Equal("Limited to 50 strings in the unlicensed version", Wizard(True, False, used).spProgress.Text)
        Assert.Equal(50, Texts(1031).Count)
        Assert.Equal("Import complete", Wizard(True, True, used).spProgress.Text)
        Assert.Equal(60, Texts(1031).Count)
    End Sub
End Class

Public Class FormsTests
    ' Each form and control reads its layout from its own .resx in InitializeComponent.
    <Fact>
    Public Sub EveryFormAndControl_CanBeCreatedAndDisposed()
        If AddInSettings Is Nothing Then AddInSettings = New clsAddInSettings
        Dim failed As New Generic.List(Of String)
        Dim count As Integer
        For Each t As Type In GetType(clsAddInSettings).Assembly.GetTypes()
            If Not GetType(Control).IsAssignableFrom(t) OrElse GetType(AxHost).IsAssignableFrom(t) OrElse t.IsAbstract OrElse t.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
            count += 1
            Try
                CType(Activator.CreateInstance(t), Control).Dispose()
            Catch ex As Exception
                Dim e As Exception = If(ex.InnerException, ex)
                failed.Add(t.Name & ": " & e.GetType().Name & " " & e.Message & " " & e.StackTrace)
            End Try
        Next
        Assert.True(count >= 29, count & " types")
        Assert.True(failed.Count = 0, String.Join(vbLf, failed))
    End Sub
End Class

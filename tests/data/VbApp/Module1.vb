Module Module1
    Sub Main()
        Application.EnableVisualStyles()
        Dim f As New Form1
        f.Text = "Greetings"
        Application.Run(f)
    End Sub

    Public Function Greeting(ByVal name As String) As String
        Return "Hello, " & name & "!"
    End Function
End Module

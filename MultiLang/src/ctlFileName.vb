''' <summary>
''' Lets the user enter a file path by typing or through a browse dialog, and raises FileNameChanged
''' on every text change, however it was made. The height stays equal to the text box, and the
''' button caption is reset on each language change.
''' </summary>
Public Class ctlFileName
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#End Region

    Public Event FileNameChanged(ByVal sender As ctlFileName, ByVal e As EventArgs)

    Public Property FileName() As String
        Get
            Return Me.txtFileName.Text
        End Get
        Set(ByVal Value As String)
            Me.txtFileName.Text = Value
        End Set
    End Property

    Private Sub btBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBrowse.Click
        Try

            Dim ret As DialogResult
            With dlgFile
                ' Seeding the dialog with the typed path opens it there; on OK, writing the text
                ' back fires TextChanged, so FileNameChanged is raised.
                .FileName = txtFileName.Text
                ret = .ShowDialog()
                If ret = DialogResult.OK Then
                    txtFileName.Text = .FileName
                End If
            End With
        Catch ex As Exception
            Dim dlgErr As New frmError
            dlgErr.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Private Sub txtFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileName.TextChanged
        RaiseEvent FileNameChanged(Me, e)
    End Sub

    Private Sub ctlFileName_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Keeps the control exactly one text box high, so resizing only changes the width.
        Me.Height = txtFileName.Height
    End Sub
    Private Sub ml_UpdateControls()
        ' Runs on each LanguageChanged event, subscribed in the constructor.
        btBrowse.Text = MLString.ml_string(1, "...")
    End Sub

End Class

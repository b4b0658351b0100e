''' <summary>
''' Licence entry: owner and key ("low-high"). A key is accepted only when CalcLicenseCount
''' gives it a positive count; then it is saved and the session is licensed.
''' </summary>
Public Class frmLicenseEditor
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtOwner As New TextBox
    Friend WithEvents txtKey As New TextBox
    Friend WithEvents btOk As New Button
    Friend WithEvents btCancel As New Button
    Friend WithEvents btHelp As New Button
    Private lblOwner As New Label
    Private lblKey As New Label
    Private Response As DialogResult

    Public Sub New()
        Text = "License"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(360, 120)
        lblOwner.SetBounds(10, 14, 90, 20) : lblOwner.Text = "Licensed to:"
        txtOwner.SetBounds(100, 10, 250, 20)
        lblKey.SetBounds(10, 44, 90, 20) : lblKey.Text = "License key:"
        txtKey.SetBounds(100, 40, 250, 20)
        btOk.SetBounds(100, 82, 80, 26) : btOk.Text = "OK"
        btCancel.SetBounds(185, 82, 80, 26) : btCancel.Text = "Cancel"
        btHelp.SetBounds(270, 82, 80, 26) : btHelp.Text = "Help"
        Controls.AddRange(New Control() {lblOwner, txtOwner, lblKey, txtKey, btOk, btCancel, btHelp})
        AcceptButton = btOk
        CancelButton = btCancel
    End Sub

    Public Function ShowLicenseEditor() As DialogResult
        Response = DialogResult.Cancel
        txtOwner.Text = AddInSettings.LicenseOwner
        txtKey.Text = AddInSettings.LicenseKey
        btOk.Enabled = mChancesLeft > 0
        ShowDialog()
        Return Response
    End Function

    Private Sub btOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btOk.Click
        Dim Count As Integer = 0
        Try
            Count = CalcLicenseCount(txtOwner.Text, UnformatKey(txtKey.Text))
        Catch ex As InvalidCastException
        Catch ex As OverflowException
        End Try
        If Count <= 0 Then
            mChancesLeft -= 1
            btOk.Enabled = mChancesLeft > 0
            clsMessage.ShowMessage("The license key is not valid for this owner.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        AddInSettings.LicenseOwner = txtOwner.Text
        AddInSettings.LicenseKey = txtKey.Text
        AddInSettings.SaveToRegistry()
        mLicensedOwner = txtOwner.Text
        mLicenseCount = Count
        IsLicensed = True
        Response = DialogResult.OK
        Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btCancel.Click
        Close()
    End Sub

    Private Sub btHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btHelp.Click
        Help.ShowHelp(Me, AddInSettings.HelpFileName)
    End Sub
End Class

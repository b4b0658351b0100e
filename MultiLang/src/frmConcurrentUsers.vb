''' <summary>
''' Shows a modal dialog listing the logged-on users held in modUDP, with host, IP address, logon
''' date and time, plus the licensed owner and license count. Callers use ShowUsers, which fills the
''' list and then blocks in ShowDialog. While the form is open, ml_UpdateControls handles the
''' runtime's LanguageChanged event so its captions are re-translated.
''' </summary>
Public Class frmConcurrentUsers

#Region "Constructor"
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        HelpProvider1.HelpNamespace = modGlobal.AddInSettings.HelpFileName

        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
#End Region

#Region "ShowUsers"
    Public Sub ShowUsers()
        Dim itm As Integer

        ' Show the number of users and owner
        lblLicensedUser.Text = MLString.ml_string(297, "Licensed to ") & modLicenseCalc.mLicensedOwner
        ' A count of 1 gets an empty suffix ("1 license"), while 3 gives "3 licenses".
        lblLicenseCount.Text = modLicenseCalc.mLicenseCount & MLString.ml_string(298, " license") & IIf(modLicenseCalc.mLicenseCount > 1, MLString.ml_string(299, "s"), "")

        With stUsers
            .BulkUpdate = True
            .Clear()

            For Each usr As clsLoggedOnUser In modUDP.LoggedOnUsers

                ' AddItem returns the new row's index, and columns 1 to 3 of that row are then
                ' filled.
                itm = .AddItem(usr.HostName)
                .set_CellText(itm, 1S, usr.IpAddress)
                .set_CellText(itm, 2S, usr.LogOnDate)
                .set_CellText(itm, 3S, usr.LogOnTime)
            Next
            .RecalcHorizontalExtent()
            .BulkUpdate = False
        End With

        ' Removing before adding keeps a single subscription, even though the constructor already
        ' subscribed and ShowUsers may run again on the same form.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        Me.ShowDialog()
    End Sub

#End Region

#Region "Form Controls"
    Private Sub btClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btClose.Click
        Me.Close()
    End Sub
#End Region

    Private Sub frmConcurrentUsers_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmConcurrentUsers_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Detaches the handler so the shared runtime event no longer calls into the closed form.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(75, "Concurrent Users")
        btClose.Text = MLString.ml_string(63, "Close")
        lblUsers.Text = MLString.ml_string(76, "The Multi-Language Add-In has been detected using the same license key at the following IP addresses.")
    End Sub
End Class

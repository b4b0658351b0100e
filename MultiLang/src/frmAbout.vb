''' <summary>
''' An About dialog that shows the version string and the license state, opens the license editor or
''' the concurrent-users dialog from its buttons, and relabels its controls through ml_string. The
''' constructor subscribes ml_UpdateControls to the runtime's LanguageChanged event. ShowAboutBox
''' fills the version and license labels before showing the form modally, so callers use it rather
''' than calling ShowDialog directly.
''' </summary>
Public Class frmAbout

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName

        'Add Event Handlers MultiLang common events
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Public Sub ShowAboutBox()

        'Set version number into label
        lblVersion.Text = ml_string(296, "Version ") & VersionString

        ' Must run before ShowDialog, which blocks until the form closes; both buttons start
        ' hidden in ShowLicenseInfo and only its branches may reveal one.
        ShowLicenseInfo()

        Me.ShowDialog()
    End Sub

    Private Sub ShowLicenseInfo()

        btLicenseDialog.Visible = False
        btUsers.Visible = False

        ' A license count of zero or less is treated as unlicensed, which hides the count label
        ' and reveals the license button instead.
        If mLicenseCount > 0 Then


            'If more users logged on than permitted, show text in red
            If (LoggedOnUsers.Count > mLicenseCount) Then

                lblLicensedUser.Text = ml_string(297, "Licensed to ") & mLicensedOwner
                lblLicensedUser.ForeColor = SystemColors.ControlText
                lblLicensedUser.Visible = True

                ' The plural suffix is added only when a count exceeds one, so 3 licenses with 4
                ' logged-on users reads "3 licenses - 4 users", drawn in red.
                lblLicenseCount.Text = mLicenseCount & ml_string(298, " license") & IIf(mLicenseCount > 1, ml_string(299, "s"), "") & " - " & LoggedOnUsers.Count & ml_string(301, " user") & IIf(LoggedOnUsers.Count > 1, ml_string(299, "s"), "")
                lblLicenseCount.ForeColor = Color.Red
                lblLicenseCount.Visible = True

                btUsers.Visible = False

            Else
                lblLicensedUser.Text = ml_string(297, "Licensed to ") & mLicensedOwner
                lblLicensedUser.ForeColor = SystemColors.ControlText
                lblLicensedUser.Visible = True

                lblLicenseCount.Text = mLicenseCount & ml_string(298, " license") & IIf(mLicenseCount > 1, ml_string(299, "s"), "")
                lblLicenseCount.ForeColor = SystemColors.ControlText
                lblLicenseCount.Visible = True

            End If
        Else
            lblLicensedUser.Text = ml_string(303, "Unlicensed version")
            lblLicensedUser.ForeColor = Color.Red
            lblLicensedUser.Visible = True

            lblLicenseCount.Visible = False
            btLicenseDialog.Visible = True

        End If

    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'Pop the web site
        LinkLabel1.LinkVisited = True
        ' Process.Start with a URL hands it to the shell, which opens the default browser.
        System.Diagnostics.Process.Start("http://www.solritec.com")
    End Sub

    Private Sub btLicenseDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLicenseDialog.Click
        Dim dlg As frmLicenseEditor
        Dim err As frmError
        Try

            dlg = New frmLicenseEditor
            dlg.ShowLicenseEditor()
        Catch ex As Exception
            err = New frmError
            err.ShowError(ex, "Unhandled error")
        Finally
            ' The Finally block disposes the dialog whether or not ShowLicenseEditor raised an
            ' error.
            dlg.Dispose()
            dlg = Nothing
        End Try

    End Sub

    Private Sub btUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUsers.Click
        Dim dlg As frmConcurrentUsers
        Dim err As frmError
        Try

            dlg = New frmConcurrentUsers
            dlg.ShowUsers()

        Catch ex As Exception
            err = New frmError
            err.ShowError(ex, "Unhandled error")
        Finally
            ' As with the license editor, the users dialog is disposed once ShowUsers returns or
            ' fails.
            dlg.Dispose()
            dlg = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Handler for LanguageChanged that resets every caption; each ml_string call pairs a numeric
    ''' key with the English text written beside it.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(31, "About the Multi-Language Add-In")
        btLicenseDialog.Text = ml_string(36, "License")
        btOK.Text = ml_string(40, "OK")
        btUsers.Text = ml_string(37, "Show Users")
        Label1.Text = ml_string(34, "Multi-Language Support")
        Label2.Text = ml_string(33, "Add-In for VisualStudio.NET")
        Label4.Text = ml_string(35, "Copyright 2003, 2005 Phil Solritec")
        lblLicenseCount.Text = ml_string(38, "0 Licenses")
        lblLicensedUser.Text = ml_string(39, "Licensed to")
        lblVersion.Text = ml_string(32, "Version xxx")
        LinkLabel1.Text = ml_string(21, "www.Solritec.com")
    End Sub


End Class

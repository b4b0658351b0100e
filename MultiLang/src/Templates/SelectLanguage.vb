' The language-selection dialog the Multi-Language add-in adds to a project: Sub Main calls
' LoadSettingsAndShow before the first form opens. It offers the default language and each one the
' program has satellite resources for, unless the user turned the dialog off, and sets the UI
' culture to the choice, which is kept in the user's registry.
Public Class SelectLanguage
    Inherits System.Windows.Forms.Form

    Friend WithEvents lstCultures As New System.Windows.Forms.ListBox
    Friend WithEvents chkShow As New System.Windows.Forms.CheckBox
    Friend WithEvents btOK As New System.Windows.Forms.Button

    Public Sub New()
        Text = "Select Language"
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ClientSize = New System.Drawing.Size(240, 230)
        lstCultures.SetBounds(8, 8, 224, 160)
        lstCultures.DisplayMember = "NativeName"
        chkShow.SetBounds(8, 174, 224, 20)
        chkShow.Text = "Show this dialog at startup"
        btOK.SetBounds(157, 200, 75, 23)
        btOK.Text = "OK"
        btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        AcceptButton = btOK
        Controls.AddRange(New System.Windows.Forms.Control() {lstCultures, chkShow, btOK})
    End Sub

    Public Sub LoadSettingsAndShow()
        Dim key As Microsoft.Win32.RegistryKey = System.Windows.Forms.Application.UserAppDataRegistry
        Dim culture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentUICulture
        culture = New System.Globalization.CultureInfo(CStr(key.GetValue("UiLanguage", culture.Name)))
        chkShow.Checked = CInt(key.GetValue("ShowSelectDialog", 1)) <> 0
        If chkShow.Checked Then
            lstCultures.Items.Add(System.Threading.Thread.CurrentThread.CurrentUICulture)
            Dim satellite As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Name & ".resources.dll"
            For Each d As String In System.IO.Directory.GetDirectories(System.Windows.Forms.Application.StartupPath)
                If System.IO.File.Exists(System.IO.Path.Combine(d, satellite)) Then lstCultures.Items.Add(New System.Globalization.CultureInfo(System.IO.Path.GetFileName(d)))
            Next
            lstCultures.SelectedItem = culture
            ShowDialog()
            If lstCultures.SelectedItem IsNot Nothing Then culture = CType(lstCultures.SelectedItem, System.Globalization.CultureInfo)
            key.SetValue("UiLanguage", culture.Name)
            key.SetValue("ShowSelectDialog", If(chkShow.Checked, 1, 0))
        End If
        System.Threading.Thread.CurrentThread.CurrentUICulture = culture
    End Sub
End Class

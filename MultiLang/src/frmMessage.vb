''' <summary>
''' Summary description for frmMessage.
''' </summary>
Partial Public Class frmMessage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first because it creates HelpProvider1, which the next lines
    ''' use. The LanguageChanged handler is registered once per instance, so each new form gets its
    ''' own subscription.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName 'Set the help file
        'Load all the strings in the current language
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#Region "Display a message box"
    ''' <summary>
    ''' Each member's position is used as an index into ilIcons, so members 0 to 7 must follow the
    ''' order of the images in that list. The first four and the last four are two separate sets of
    ''' pictures.
    ''' </summary>
    Private Enum enumIcons
        iconError 'iconStop
        iconQuestion 'iconQuestion2
        iconWarning 'iconExclamation
        iconInfo    'iconInfo2
        iconStop
        iconQuestion2
        iconExclamation
        iconInfo2
    End Enum

    ''' <summary>
    ''' Both defaults are 0, which is MessageBoxButtons.OK and MessageBoxIcon.None. The form reuses
    ''' three fixed buttons and hides the ones a layout does not need. Each visible button gets a
    ''' DialogResult, so clicking it closes the modal dialog and that value is returned.
    ''' </summary>
    Public Overloads Function ShowMessage(ByVal Text As String, _
    Optional ByVal Buttons As MessageBoxButtons = 0, _
    Optional ByVal Icon As MessageBoxIcon = 0) As DialogResult
        lbMessage.Text = Text

        Select Case Buttons
            Case MessageBoxButtons.OK
                Button1.Visible = True
                Button1.Text = ml_string(40, "OK")
                Button1.DialogResult = DialogResult.OK
                Button2.Visible = False
                Button3.Visible = False
                ' With only one button, Enter and Escape both trigger OK, so closing with Escape
                ' still returns DialogResult.OK.
                Me.AcceptButton = Button1
                Me.CancelButton = Button1
            Case MessageBoxButtons.OKCancel
                Button1.Visible = True
                Button1.Text = ml_string(40, "OK")
                Button1.DialogResult = DialogResult.OK
                Button2.Visible = True
                Button2.Text = ml_string(43, "Cancel")
                Button2.DialogResult = DialogResult.Cancel
                Button3.Visible = False
                ' Enter confirms with the first button and Escape triggers Cancel.
                Me.AcceptButton = Button1
                Me.CancelButton = Button2
            Case MessageBoxButtons.RetryCancel
                Button1.Visible = True
                Button1.Text = ml_string(344, "Retry")
                Button1.DialogResult = DialogResult.Retry
                Button2.Visible = True
                Button2.Text = ml_string(43, "Cancel")
                Button2.DialogResult = DialogResult.Cancel
                Button3.Visible = False
                Me.AcceptButton = Button1
                Me.CancelButton = Button2
            Case MessageBoxButtons.YesNo
                Button1.Visible = True
                Button1.Text = ml_string(145, "Yes")
                Button1.DialogResult = DialogResult.Yes
                Button2.Visible = True
                Button2.Text = ml_string(146, "No")
                Button2.DialogResult = DialogResult.No
                Button3.Visible = False
                Me.AcceptButton = Button1
                Me.CancelButton = Button2
            Case MessageBoxButtons.YesNoCancel
                Button1.Visible = True
                Button1.Text = ml_string(145, "Yes")
                Button1.DialogResult = DialogResult.Yes
                Button2.Visible = True
                Button2.Text = ml_string(146, "No")
                Button2.DialogResult = DialogResult.No
                Button3.Visible = True
                Button3.Text = ml_string(43, "Cancel")
                Button3.DialogResult = DialogResult.Cancel
                Me.AcceptButton = Button1
                Me.CancelButton = Button3
            Case MessageBoxButtons.AbortRetryIgnore
                Button1.Visible = True
                Button1.Text = ml_string(345, "Abort")
                Button1.DialogResult = DialogResult.Abort
                Button2.Visible = True
                Button2.Text = ml_string(344, "Retry")
                Button2.DialogResult = DialogResult.Retry
                Button3.Visible = True
                Button3.Text = ml_string(346, "Ignore")
                Button3.DialogResult = DialogResult.Ignore
                ' Here Enter selects Retry and Escape selects Abort, which is why the AcceptButton
                ' is not Button1 in this case.
                Me.AcceptButton = Button2
                Me.CancelButton = Button1
        End Select

        ' The enum member is converted to an integer index into ilIcons. For example, Information
        ' picks iconInfo2, which is index 7.
        Select Case Icon
            Case MessageBoxIcon.Error 'case MessageBoxIcon.Stop is the same as MessageBoxIcon.Error
                pbIcon.Image = ilIcons.Images(enumIcons.iconError)
            Case MessageBoxIcon.Warning 'case MessageBoxIcon.Exclamation
                pbIcon.Image = ilIcons.Images(enumIcons.iconExclamation)
            Case MessageBoxIcon.Information 'case MessageBoxIcon.Info is the same as MessageBoxIcon.Information
                pbIcon.Image = ilIcons.Images(enumIcons.iconInfo2)
            Case MessageBoxIcon.Question
                pbIcon.Image = ilIcons.Images(enumIcons.iconQuestion2)
            Case MessageBoxIcon.Stop
                pbIcon.Image = ilIcons.Images(enumIcons.iconStop)
            Case MessageBoxIcon.Exclamation
                pbIcon.Image = ilIcons.Images(enumIcons.iconWarning)
            ' Clearing the image matters because the form may be shown again, and a picture from
            ' an earlier call would otherwise remain.
            Case MessageBoxIcon.None
                pbIcon.Image = Nothing
            Case Else
                pbIcon.Image = Nothing
        End Select

        ' ShowDialog blocks until a button closes the form, then returns that button's
        ' DialogResult.
        Return Me.ShowDialog()

    End Function

    ''' <summary>
    ''' This runs whenever LanguageChanged fires and sets the title, button captions and label to
    ''' generic localized defaults. ShowMessage then writes the real message and button texts each
    ''' time it is called.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(136, "Multi-Language Add-In")
        Button1.Text = ml_string(138, "Button1")
        Button2.Text = ml_string(139, "Button2")
        Button3.Text = ml_string(140, "Button3")
        lbMessage.Text = ml_string(137, "Label1")

    End Sub
#End Region

End Class

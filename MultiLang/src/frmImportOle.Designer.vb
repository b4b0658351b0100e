<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportOle
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkDoFormCaption As System.Windows.Forms.CheckBox
    Public WithEvents chkFlagsWholeForm As System.Windows.Forms.CheckBox
    Public WithEvents chkDoMenu As System.Windows.Forms.CheckBox
    Public WithEvents chkFlagsMenu As System.Windows.Forms.CheckBox
    Public WithEvents chkDontTranslateControlNames As System.Windows.Forms.CheckBox
    Public WithEvents chkDoMessageBoxes As System.Windows.Forms.CheckBox
    Public WithEvents chkFlagsMessageBoxes As System.Windows.Forms.CheckBox
    Public WithEvents txtXPosStart As System.Windows.Forms.TextBox
    Public WithEvents txtXPosStartFlags As System.Windows.Forms.TextBox
    Public WithEvents txtYPosStart As System.Windows.Forms.TextBox
    Public WithEvents txtYPosStartFlags As System.Windows.Forms.TextBox
    Public WithEvents txtWidthPlus As System.Windows.Forms.TextBox
    Public WithEvents txtWidthPlusFlags As System.Windows.Forms.TextBox
    Public WithEvents txtHeightPlus As System.Windows.Forms.TextBox
    Public WithEvents txtHeightPlusFlags As System.Windows.Forms.TextBox
    Public WithEvents txtMaxFormHeight As System.Windows.Forms.TextBox
    Public WithEvents txtMaxFormHeightFlags As System.Windows.Forms.TextBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents pctMessageBox As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportOle))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkDoFormCaption = New System.Windows.Forms.CheckBox
        Me.chkFlagsWholeForm = New System.Windows.Forms.CheckBox
        Me.chkDoMenu = New System.Windows.Forms.CheckBox
        Me.chkFlagsMenu = New System.Windows.Forms.CheckBox
        Me.chkDontTranslateControlNames = New System.Windows.Forms.CheckBox
        Me.chkDoMessageBoxes = New System.Windows.Forms.CheckBox
        Me.chkFlagsMessageBoxes = New System.Windows.Forms.CheckBox
        Me.txtXPosStart = New System.Windows.Forms.TextBox
        Me.txtXPosStartFlags = New System.Windows.Forms.TextBox
        Me.txtYPosStart = New System.Windows.Forms.TextBox
        Me.txtYPosStartFlags = New System.Windows.Forms.TextBox
        Me.txtWidthPlus = New System.Windows.Forms.TextBox
        Me.txtWidthPlusFlags = New System.Windows.Forms.TextBox
        Me.txtHeightPlus = New System.Windows.Forms.TextBox
        Me.txtHeightPlusFlags = New System.Windows.Forms.TextBox
        Me.txtMaxFormHeight = New System.Windows.Forms.TextBox
        Me.txtMaxFormHeightFlags = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pctMessageBox = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'chkDoFormCaption
        '
        Me.chkDoFormCaption.BackColor = System.Drawing.SystemColors.Control
        Me.chkDoFormCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDoFormCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDoFormCaption.Location = New System.Drawing.Point(24, 24)
        Me.chkDoFormCaption.Name = "chkDoFormCaption"
        Me.chkDoFormCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDoFormCaption.Size = New System.Drawing.Size(472, 17)
        Me.chkDoFormCaption.TabIndex = 27
        Me.chkDoFormCaption.Text = "Translate form caption of form"
        '
        'chkFlagsWholeForm
        '
        Me.chkFlagsWholeForm.BackColor = System.Drawing.SystemColors.Control
        Me.chkFlagsWholeForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFlagsWholeForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFlagsWholeForm.Location = New System.Drawing.Point(512, 16)
        Me.chkFlagsWholeForm.Name = "chkFlagsWholeForm"
        Me.chkFlagsWholeForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFlagsWholeForm.Size = New System.Drawing.Size(16, 25)
        Me.chkFlagsWholeForm.TabIndex = 26
        Me.chkFlagsWholeForm.Text = "Check3"
        Me.ToolTip1.SetToolTip(Me.chkFlagsWholeForm, "Uncheck this flag to avoid Multi-Language adding to the code.")
        '
        'chkDoMenu
        '
        Me.chkDoMenu.BackColor = System.Drawing.SystemColors.Control
        Me.chkDoMenu.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDoMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDoMenu.Location = New System.Drawing.Point(24, 64)
        Me.chkDoMenu.Name = "chkDoMenu"
        Me.chkDoMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDoMenu.Size = New System.Drawing.Size(472, 17)
        Me.chkDoMenu.TabIndex = 25
        Me.chkDoMenu.Text = "Translate menu items of form"
        '
        'chkFlagsMenu
        '
        Me.chkFlagsMenu.BackColor = System.Drawing.SystemColors.Control
        Me.chkFlagsMenu.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFlagsMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFlagsMenu.Location = New System.Drawing.Point(512, 56)
        Me.chkFlagsMenu.Name = "chkFlagsMenu"
        Me.chkFlagsMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFlagsMenu.Size = New System.Drawing.Size(16, 25)
        Me.chkFlagsMenu.TabIndex = 24
        Me.chkFlagsMenu.Text = "Check4"
        Me.ToolTip1.SetToolTip(Me.chkFlagsMenu, "Uncheck this flag to avoid Multi-Language adding to the code.")
        '
        'chkDontTranslateControlNames
        '
        Me.chkDontTranslateControlNames.BackColor = System.Drawing.SystemColors.Control
        Me.chkDontTranslateControlNames.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDontTranslateControlNames.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDontTranslateControlNames.Location = New System.Drawing.Point(24, 168)
        Me.chkDontTranslateControlNames.Name = "chkDontTranslateControlNames"
        Me.chkDontTranslateControlNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDontTranslateControlNames.Size = New System.Drawing.Size(472, 17)
        Me.chkDontTranslateControlNames.TabIndex = 23
        Me.chkDontTranslateControlNames.Text = "Don't translate names of controls that are inside the frame control"
        '
        'chkDoMessageBoxes
        '
        Me.chkDoMessageBoxes.BackColor = System.Drawing.SystemColors.Control
        Me.chkDoMessageBoxes.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDoMessageBoxes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDoMessageBoxes.Location = New System.Drawing.Point(24, 104)
        Me.chkDoMessageBoxes.Name = "chkDoMessageBoxes"
        Me.chkDoMessageBoxes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDoMessageBoxes.Size = New System.Drawing.Size(472, 17)
        Me.chkDoMessageBoxes.TabIndex = 22
        Me.chkDoMessageBoxes.Text = "Translate MessageBoxes inside the form"
        '
        'chkFlagsMessageBoxes
        '
        Me.chkFlagsMessageBoxes.BackColor = System.Drawing.SystemColors.Control
        Me.chkFlagsMessageBoxes.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFlagsMessageBoxes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFlagsMessageBoxes.Location = New System.Drawing.Point(512, 96)
        Me.chkFlagsMessageBoxes.Name = "chkFlagsMessageBoxes"
        Me.chkFlagsMessageBoxes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFlagsMessageBoxes.Size = New System.Drawing.Size(16, 25)
        Me.chkFlagsMessageBoxes.TabIndex = 21
        Me.chkFlagsMessageBoxes.Text = "Check5"
        Me.ToolTip1.SetToolTip(Me.chkFlagsMessageBoxes, "Uncheck this flag to avoid Multi-Language adding to the code.")
        '
        'txtXPosStart
        '
        Me.txtXPosStart.AcceptsReturn = True
        Me.txtXPosStart.AutoSize = False
        Me.txtXPosStart.BackColor = System.Drawing.SystemColors.Window
        Me.txtXPosStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtXPosStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtXPosStart.Location = New System.Drawing.Point(328, 312)
        Me.txtXPosStart.MaxLength = 0
        Me.txtXPosStart.Name = "txtXPosStart"
        Me.txtXPosStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtXPosStart.Size = New System.Drawing.Size(177, 19)
        Me.txtXPosStart.TabIndex = 16
        Me.txtXPosStart.Text = "Text3"
        '
        'txtXPosStartFlags
        '
        Me.txtXPosStartFlags.AcceptsReturn = True
        Me.txtXPosStartFlags.AutoSize = False
        Me.txtXPosStartFlags.BackColor = System.Drawing.SystemColors.Window
        Me.txtXPosStartFlags.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtXPosStartFlags.Enabled = False
        Me.txtXPosStartFlags.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtXPosStartFlags.Location = New System.Drawing.Point(512, 312)
        Me.txtXPosStartFlags.MaxLength = 0
        Me.txtXPosStartFlags.Name = "txtXPosStartFlags"
        Me.txtXPosStartFlags.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtXPosStartFlags.Size = New System.Drawing.Size(177, 19)
        Me.txtXPosStartFlags.TabIndex = 20
        Me.txtXPosStartFlags.Text = "Text10"
        Me.ToolTip1.SetToolTip(Me.txtXPosStartFlags, "Uncheck this flag to avoid Multi-Language adding to the code.")
        '
        'txtYPosStart
        '
        Me.txtYPosStart.AcceptsReturn = True
        Me.txtYPosStart.AutoSize = False
        Me.txtYPosStart.BackColor = System.Drawing.SystemColors.Window
        Me.txtYPosStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYPosStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYPosStart.Location = New System.Drawing.Point(328, 352)
        Me.txtYPosStart.MaxLength = 0
        Me.txtYPosStart.Name = "txtYPosStart"
        Me.txtYPosStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYPosStart.Size = New System.Drawing.Size(177, 19)
        Me.txtYPosStart.TabIndex = 15
        Me.txtYPosStart.Text = "Text2"
        '
        'txtYPosStartFlags
        '
        Me.txtYPosStartFlags.AcceptsReturn = True
        Me.txtYPosStartFlags.AutoSize = False
        Me.txtYPosStartFlags.BackColor = System.Drawing.SystemColors.Window
        Me.txtYPosStartFlags.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYPosStartFlags.Enabled = False
        Me.txtYPosStartFlags.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYPosStartFlags.Location = New System.Drawing.Point(512, 352)
        Me.txtYPosStartFlags.MaxLength = 0
        Me.txtYPosStartFlags.Name = "txtYPosStartFlags"
        Me.txtYPosStartFlags.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYPosStartFlags.Size = New System.Drawing.Size(177, 19)
        Me.txtYPosStartFlags.TabIndex = 19
        Me.txtYPosStartFlags.Text = "Text11"
        Me.ToolTip1.SetToolTip(Me.txtYPosStartFlags, "Uncheck this flag to avoid Multi-Language adding to the code.")
        '
        'txtWidthPlus
        '
        Me.txtWidthPlus.AcceptsReturn = True
        Me.txtWidthPlus.AutoSize = False
        Me.txtWidthPlus.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidthPlus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWidthPlus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWidthPlus.Location = New System.Drawing.Point(328, 400)
        Me.txtWidthPlus.MaxLength = 0
        Me.txtWidthPlus.Name = "txtWidthPlus"
        Me.txtWidthPlus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWidthPlus.Size = New System.Drawing.Size(177, 19)
        Me.txtWidthPlus.TabIndex = 14
        Me.txtWidthPlus.Text = "Text1"
        '
        'txtWidthPlusFlags
        '
        Me.txtWidthPlusFlags.AcceptsReturn = True
        Me.txtWidthPlusFlags.AutoSize = False
        Me.txtWidthPlusFlags.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidthPlusFlags.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWidthPlusFlags.Enabled = False
        Me.txtWidthPlusFlags.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWidthPlusFlags.Location = New System.Drawing.Point(512, 408)
        Me.txtWidthPlusFlags.MaxLength = 0
        Me.txtWidthPlusFlags.Name = "txtWidthPlusFlags"
        Me.txtWidthPlusFlags.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWidthPlusFlags.Size = New System.Drawing.Size(177, 19)
        Me.txtWidthPlusFlags.TabIndex = 18
        Me.txtWidthPlusFlags.Text = "Text8"
        Me.ToolTip1.SetToolTip(Me.txtWidthPlusFlags, "Uncheck this flag to avoid Multi-Language adding to the code.")
        '
        'txtHeightPlus
        '
        Me.txtHeightPlus.AcceptsReturn = True
        Me.txtHeightPlus.AutoSize = False
        Me.txtHeightPlus.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeightPlus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHeightPlus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHeightPlus.Location = New System.Drawing.Point(328, 440)
        Me.txtHeightPlus.MaxLength = 0
        Me.txtHeightPlus.Name = "txtHeightPlus"
        Me.txtHeightPlus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHeightPlus.Size = New System.Drawing.Size(177, 19)
        Me.txtHeightPlus.TabIndex = 13
        Me.txtHeightPlus.Text = "Text5"
        '
        'txtHeightPlusFlags
        '
        Me.txtHeightPlusFlags.AcceptsReturn = True
        Me.txtHeightPlusFlags.AutoSize = False
        Me.txtHeightPlusFlags.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeightPlusFlags.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHeightPlusFlags.Enabled = False
        Me.txtHeightPlusFlags.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHeightPlusFlags.Location = New System.Drawing.Point(512, 448)
        Me.txtHeightPlusFlags.MaxLength = 0
        Me.txtHeightPlusFlags.Name = "txtHeightPlusFlags"
        Me.txtHeightPlusFlags.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHeightPlusFlags.Size = New System.Drawing.Size(177, 19)
        Me.txtHeightPlusFlags.TabIndex = 17
        Me.txtHeightPlusFlags.Text = "Text9"
        Me.ToolTip1.SetToolTip(Me.txtHeightPlusFlags, "Uncheck this flag to avoid Multi-Language adding to the code.")
        '
        'txtMaxFormHeight
        '
        Me.txtMaxFormHeight.AcceptsReturn = True
        Me.txtMaxFormHeight.AutoSize = False
        Me.txtMaxFormHeight.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxFormHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxFormHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaxFormHeight.Location = New System.Drawing.Point(328, 488)
        Me.txtMaxFormHeight.MaxLength = 0
        Me.txtMaxFormHeight.Name = "txtMaxFormHeight"
        Me.txtMaxFormHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxFormHeight.Size = New System.Drawing.Size(177, 19)
        Me.txtMaxFormHeight.TabIndex = 12
        Me.txtMaxFormHeight.Text = "Text4"
        '
        'txtMaxFormHeightFlags
        '
        Me.txtMaxFormHeightFlags.AcceptsReturn = True
        Me.txtMaxFormHeightFlags.AutoSize = False
        Me.txtMaxFormHeightFlags.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxFormHeightFlags.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxFormHeightFlags.Enabled = False
        Me.txtMaxFormHeightFlags.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaxFormHeightFlags.Location = New System.Drawing.Point(512, 488)
        Me.txtMaxFormHeightFlags.MaxLength = 0
        Me.txtMaxFormHeightFlags.Name = "txtMaxFormHeightFlags"
        Me.txtMaxFormHeightFlags.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxFormHeightFlags.Size = New System.Drawing.Size(177, 19)
        Me.txtMaxFormHeightFlags.TabIndex = 11
        Me.txtMaxFormHeightFlags.Text = "Text12"
        Me.ToolTip1.SetToolTip(Me.txtMaxFormHeightFlags, "Uncheck this flag to avoid Multi-Language adding to the code.")
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(8, 560)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(121, 25)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "&OK"
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(264, 560)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(121, 25)
        Me.cmdHelp.TabIndex = 4
        Me.cmdHelp.Text = "&Help"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(136, 560)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(121, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "&Cancel"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(24, 312)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(273, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Form x position"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 352)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(273, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Form y position"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 400)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(273, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Width increment"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 440)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(273, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Height increment"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 488)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(273, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Maximum form height"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(512, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(184, 97)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "(Uncheck a flag to avoid Multi-Language adding to the code)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(504, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(185, 97)
        Me.Label1.TabIndex = 1
        Me.Label1.Visible = False
        '
        'pctMessageBox
        '
        Me.pctMessageBox.BackColor = System.Drawing.SystemColors.Control
        Me.pctMessageBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctMessageBox.Image = CType(resources.GetObject("pctMessageBox.Image"), System.Drawing.Image)
        Me.pctMessageBox.Location = New System.Drawing.Point(8, 8)
        Me.pctMessageBox.Name = "pctMessageBox"
        Me.pctMessageBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctMessageBox.Size = New System.Drawing.Size(35, 33)
        Me.pctMessageBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctMessageBox.TabIndex = 0
        Me.pctMessageBox.TabStop = False
        '
        'frmImportOle
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(694, 600)
        Me.Controls.Add(Me.chkDoFormCaption)
        Me.Controls.Add(Me.chkFlagsWholeForm)
        Me.Controls.Add(Me.chkDoMenu)
        Me.Controls.Add(Me.chkFlagsMenu)
        Me.Controls.Add(Me.chkDontTranslateControlNames)
        Me.Controls.Add(Me.chkDoMessageBoxes)
        Me.Controls.Add(Me.chkFlagsMessageBoxes)
        Me.Controls.Add(Me.txtXPosStart)
        Me.Controls.Add(Me.txtXPosStartFlags)
        Me.Controls.Add(Me.txtYPosStart)
        Me.Controls.Add(Me.txtYPosStartFlags)
        Me.Controls.Add(Me.txtWidthPlus)
        Me.Controls.Add(Me.txtWidthPlusFlags)
        Me.Controls.Add(Me.txtHeightPlus)
        Me.Controls.Add(Me.txtHeightPlusFlags)
        Me.Controls.Add(Me.txtMaxFormHeight)
        Me.Controls.Add(Me.txtMaxFormHeightFlags)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pctMessageBox)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(285, 178)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportOle"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Import OLE forms"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class

Partial Class frmError
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblProgramError As System.Windows.Forms.Label
    Friend WithEvents lblVersionCaption As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblStackCaption As System.Windows.Forms.Label
    Friend WithEvents txtStackTrace As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblDescriptionCaption As System.Windows.Forms.Label
    Friend WithEvents btContinue As System.Windows.Forms.Button
    Friend WithEvents btReport As System.Windows.Forms.Button
    Friend WithEvents btEmail As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents lblException As System.Windows.Forms.Label
    Friend WithEvents lblEceptionCaption As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmError))
        Me.lblProgramError = New System.Windows.Forms.Label()
        Me.lblVersionCaption = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblStackCaption = New System.Windows.Forms.Label()
        Me.txtStackTrace = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblDescriptionCaption = New System.Windows.Forms.Label()
        Me.btContinue = New System.Windows.Forms.Button()
        Me.btReport = New System.Windows.Forms.Button()
        Me.btEmail = New System.Windows.Forms.Button()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.lblException = New System.Windows.Forms.Label()
        Me.lblEceptionCaption = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'lblProgramError
        '
        Me.lblProgramError.AccessibleDescription = ""
        Me.lblProgramError.AccessibleName = ""
        Me.lblProgramError.Anchor = CType(resources.GetObject("lblProgramError.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgramError.AutoSize = CType(resources.GetObject("lblProgramError.AutoSize"), Boolean)
        Me.lblProgramError.Dock = CType(resources.GetObject("lblProgramError.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgramError.Enabled = CType(resources.GetObject("lblProgramError.Enabled"), Boolean)
        Me.lblProgramError.Font = CType(resources.GetObject("lblProgramError.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblProgramError, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblProgramError, CType(resources.GetObject("lblProgramError.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblProgramError, "")
        Me.lblProgramError.Image = CType(resources.GetObject("lblProgramError.Image"), System.Drawing.Image)
        Me.lblProgramError.ImageAlign = CType(resources.GetObject("lblProgramError.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgramError.ImageIndex = CType(resources.GetObject("lblProgramError.ImageIndex"), Integer)
        Me.lblProgramError.ImeMode = CType(resources.GetObject("lblProgramError.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgramError.Location = CType(resources.GetObject("lblProgramError.Location"), System.Drawing.Point)
        Me.lblProgramError.Name = "lblProgramError"
        Me.lblProgramError.RightToLeft = CType(resources.GetObject("lblProgramError.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblProgramError, CType(resources.GetObject("lblProgramError.ShowHelp"), Boolean))
        Me.lblProgramError.Size = CType(resources.GetObject("lblProgramError.Size"), System.Drawing.Size)
        Me.lblProgramError.TabIndex = CType(resources.GetObject("lblProgramError.TabIndex"), Integer)
        Me.lblProgramError.Text = resources.GetString("lblProgramError.Text")
        Me.lblProgramError.TextAlign = CType(resources.GetObject("lblProgramError.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgramError.Visible = CType(resources.GetObject("lblProgramError.Visible"), Boolean)
        '
        'lblVersionCaption
        '
        Me.lblVersionCaption.AccessibleDescription = ""
        Me.lblVersionCaption.AccessibleName = ""
        Me.lblVersionCaption.Anchor = CType(resources.GetObject("lblVersionCaption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblVersionCaption.AutoSize = CType(resources.GetObject("lblVersionCaption.AutoSize"), Boolean)
        Me.lblVersionCaption.Dock = CType(resources.GetObject("lblVersionCaption.Dock"), System.Windows.Forms.DockStyle)
        Me.lblVersionCaption.Enabled = CType(resources.GetObject("lblVersionCaption.Enabled"), Boolean)
        Me.lblVersionCaption.Font = CType(resources.GetObject("lblVersionCaption.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblVersionCaption, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblVersionCaption, CType(resources.GetObject("lblVersionCaption.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblVersionCaption, "")
        Me.lblVersionCaption.Image = CType(resources.GetObject("lblVersionCaption.Image"), System.Drawing.Image)
        Me.lblVersionCaption.ImageAlign = CType(resources.GetObject("lblVersionCaption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblVersionCaption.ImageIndex = CType(resources.GetObject("lblVersionCaption.ImageIndex"), Integer)
        Me.lblVersionCaption.ImeMode = CType(resources.GetObject("lblVersionCaption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblVersionCaption.Location = CType(resources.GetObject("lblVersionCaption.Location"), System.Drawing.Point)
        Me.lblVersionCaption.Name = "lblVersionCaption"
        Me.lblVersionCaption.RightToLeft = CType(resources.GetObject("lblVersionCaption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblVersionCaption, CType(resources.GetObject("lblVersionCaption.ShowHelp"), Boolean))
        Me.lblVersionCaption.Size = CType(resources.GetObject("lblVersionCaption.Size"), System.Drawing.Size)
        Me.lblVersionCaption.TabIndex = CType(resources.GetObject("lblVersionCaption.TabIndex"), Integer)
        Me.lblVersionCaption.Text = resources.GetString("lblVersionCaption.Text")
        Me.lblVersionCaption.TextAlign = CType(resources.GetObject("lblVersionCaption.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblVersionCaption.Visible = CType(resources.GetObject("lblVersionCaption.Visible"), Boolean)
        '
        'lblVersion
        '
        Me.lblVersion.AccessibleDescription = ""
        Me.lblVersion.AccessibleName = ""
        Me.lblVersion.Anchor = CType(resources.GetObject("lblVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.AutoSize = CType(resources.GetObject("lblVersion.AutoSize"), Boolean)
        Me.lblVersion.BackColor = System.Drawing.SystemColors.Window
        Me.lblVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVersion.Dock = CType(resources.GetObject("lblVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.lblVersion.Enabled = CType(resources.GetObject("lblVersion.Enabled"), Boolean)
        Me.lblVersion.Font = CType(resources.GetObject("lblVersion.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblVersion, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblVersion, CType(resources.GetObject("lblVersion.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblVersion, "")
        Me.lblVersion.Image = CType(resources.GetObject("lblVersion.Image"), System.Drawing.Image)
        Me.lblVersion.ImageAlign = CType(resources.GetObject("lblVersion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblVersion.ImageIndex = CType(resources.GetObject("lblVersion.ImageIndex"), Integer)
        Me.lblVersion.ImeMode = CType(resources.GetObject("lblVersion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblVersion.Location = CType(resources.GetObject("lblVersion.Location"), System.Drawing.Point)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = CType(resources.GetObject("lblVersion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblVersion, CType(resources.GetObject("lblVersion.ShowHelp"), Boolean))
        Me.lblVersion.Size = CType(resources.GetObject("lblVersion.Size"), System.Drawing.Size)
        Me.lblVersion.TabIndex = CType(resources.GetObject("lblVersion.TabIndex"), Integer)
        Me.lblVersion.Text = "???"
        Me.lblVersion.TextAlign = CType(resources.GetObject("lblVersion.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblVersion.Visible = CType(resources.GetObject("lblVersion.Visible"), Boolean)
        '
        'lblStackCaption
        '
        Me.lblStackCaption.AccessibleDescription = ""
        Me.lblStackCaption.AccessibleName = ""
        Me.lblStackCaption.Anchor = CType(resources.GetObject("lblStackCaption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStackCaption.AutoSize = CType(resources.GetObject("lblStackCaption.AutoSize"), Boolean)
        Me.lblStackCaption.Dock = CType(resources.GetObject("lblStackCaption.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStackCaption.Enabled = CType(resources.GetObject("lblStackCaption.Enabled"), Boolean)
        Me.lblStackCaption.Font = CType(resources.GetObject("lblStackCaption.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblStackCaption, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblStackCaption, CType(resources.GetObject("lblStackCaption.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblStackCaption, "")
        Me.lblStackCaption.Image = CType(resources.GetObject("lblStackCaption.Image"), System.Drawing.Image)
        Me.lblStackCaption.ImageAlign = CType(resources.GetObject("lblStackCaption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStackCaption.ImageIndex = CType(resources.GetObject("lblStackCaption.ImageIndex"), Integer)
        Me.lblStackCaption.ImeMode = CType(resources.GetObject("lblStackCaption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStackCaption.Location = CType(resources.GetObject("lblStackCaption.Location"), System.Drawing.Point)
        Me.lblStackCaption.Name = "lblStackCaption"
        Me.lblStackCaption.RightToLeft = CType(resources.GetObject("lblStackCaption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblStackCaption, CType(resources.GetObject("lblStackCaption.ShowHelp"), Boolean))
        Me.lblStackCaption.Size = CType(resources.GetObject("lblStackCaption.Size"), System.Drawing.Size)
        Me.lblStackCaption.TabIndex = CType(resources.GetObject("lblStackCaption.TabIndex"), Integer)
        Me.lblStackCaption.Text = "Stack Trace"
        Me.lblStackCaption.TextAlign = CType(resources.GetObject("lblStackCaption.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStackCaption.Visible = CType(resources.GetObject("lblStackCaption.Visible"), Boolean)
        '
        'txtStackTrace
        '
        Me.txtStackTrace.AccessibleDescription = ""
        Me.txtStackTrace.AccessibleName = ""
        Me.txtStackTrace.Anchor = CType(resources.GetObject("txtStackTrace.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtStackTrace.AutoSize = CType(resources.GetObject("txtStackTrace.AutoSize"), Boolean)
        Me.txtStackTrace.BackgroundImage = CType(resources.GetObject("txtStackTrace.BackgroundImage"), System.Drawing.Image)
        Me.txtStackTrace.Dock = CType(resources.GetObject("txtStackTrace.Dock"), System.Windows.Forms.DockStyle)
        Me.txtStackTrace.Enabled = CType(resources.GetObject("txtStackTrace.Enabled"), Boolean)
        Me.txtStackTrace.Font = CType(resources.GetObject("txtStackTrace.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.txtStackTrace, "")
        Me.HelpProvider1.SetHelpNavigator(Me.txtStackTrace, CType(resources.GetObject("txtStackTrace.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.txtStackTrace, "")
        Me.txtStackTrace.ImeMode = CType(resources.GetObject("txtStackTrace.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtStackTrace.Location = CType(resources.GetObject("txtStackTrace.Location"), System.Drawing.Point)
        Me.txtStackTrace.MaxLength = CType(resources.GetObject("txtStackTrace.MaxLength"), Integer)
        Me.txtStackTrace.Multiline = CType(resources.GetObject("txtStackTrace.Multiline"), Boolean)
        Me.txtStackTrace.Name = "txtStackTrace"
        Me.txtStackTrace.PasswordChar = CType(resources.GetObject("txtStackTrace.PasswordChar"), Char)
        Me.txtStackTrace.ReadOnly = True
        Me.txtStackTrace.RightToLeft = CType(resources.GetObject("txtStackTrace.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtStackTrace.ScrollBars = CType(resources.GetObject("txtStackTrace.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.HelpProvider1.SetShowHelp(Me.txtStackTrace, CType(resources.GetObject("txtStackTrace.ShowHelp"), Boolean))
        Me.txtStackTrace.Size = CType(resources.GetObject("txtStackTrace.Size"), System.Drawing.Size)
        Me.txtStackTrace.TabIndex = CType(resources.GetObject("txtStackTrace.TabIndex"), Integer)
        Me.txtStackTrace.TabStop = False
        Me.txtStackTrace.Text = "TextBox1"
        Me.txtStackTrace.TextAlign = CType(resources.GetObject("txtStackTrace.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtStackTrace.Visible = CType(resources.GetObject("txtStackTrace.Visible"), Boolean)
        Me.txtStackTrace.WordWrap = CType(resources.GetObject("txtStackTrace.WordWrap"), Boolean)
        '
        'lblDescription
        '
        Me.lblDescription.AccessibleDescription = ""
        Me.lblDescription.AccessibleName = ""
        Me.lblDescription.Anchor = CType(resources.GetObject("lblDescription.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.AutoSize = CType(resources.GetObject("lblDescription.AutoSize"), Boolean)
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Window
        Me.lblDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDescription.Dock = CType(resources.GetObject("lblDescription.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDescription.Enabled = CType(resources.GetObject("lblDescription.Enabled"), Boolean)
        Me.lblDescription.Font = CType(resources.GetObject("lblDescription.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblDescription, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblDescription, CType(resources.GetObject("lblDescription.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblDescription, "")
        Me.lblDescription.Image = CType(resources.GetObject("lblDescription.Image"), System.Drawing.Image)
        Me.lblDescription.ImageAlign = CType(resources.GetObject("lblDescription.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDescription.ImageIndex = CType(resources.GetObject("lblDescription.ImageIndex"), Integer)
        Me.lblDescription.ImeMode = CType(resources.GetObject("lblDescription.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDescription.Location = CType(resources.GetObject("lblDescription.Location"), System.Drawing.Point)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = CType(resources.GetObject("lblDescription.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblDescription, CType(resources.GetObject("lblDescription.ShowHelp"), Boolean))
        Me.lblDescription.Size = CType(resources.GetObject("lblDescription.Size"), System.Drawing.Size)
        Me.lblDescription.TabIndex = CType(resources.GetObject("lblDescription.TabIndex"), Integer)
        Me.lblDescription.Text = "???"
        Me.lblDescription.TextAlign = CType(resources.GetObject("lblDescription.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDescription.Visible = CType(resources.GetObject("lblDescription.Visible"), Boolean)
        '
        'lblDescriptionCaption
        '
        Me.lblDescriptionCaption.AccessibleDescription = ""
        Me.lblDescriptionCaption.AccessibleName = ""
        Me.lblDescriptionCaption.Anchor = CType(resources.GetObject("lblDescriptionCaption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDescriptionCaption.AutoSize = CType(resources.GetObject("lblDescriptionCaption.AutoSize"), Boolean)
        Me.lblDescriptionCaption.Dock = CType(resources.GetObject("lblDescriptionCaption.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDescriptionCaption.Enabled = CType(resources.GetObject("lblDescriptionCaption.Enabled"), Boolean)
        Me.lblDescriptionCaption.Font = CType(resources.GetObject("lblDescriptionCaption.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblDescriptionCaption, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblDescriptionCaption, CType(resources.GetObject("lblDescriptionCaption.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblDescriptionCaption, "")
        Me.lblDescriptionCaption.Image = CType(resources.GetObject("lblDescriptionCaption.Image"), System.Drawing.Image)
        Me.lblDescriptionCaption.ImageAlign = CType(resources.GetObject("lblDescriptionCaption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDescriptionCaption.ImageIndex = CType(resources.GetObject("lblDescriptionCaption.ImageIndex"), Integer)
        Me.lblDescriptionCaption.ImeMode = CType(resources.GetObject("lblDescriptionCaption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDescriptionCaption.Location = CType(resources.GetObject("lblDescriptionCaption.Location"), System.Drawing.Point)
        Me.lblDescriptionCaption.Name = "lblDescriptionCaption"
        Me.lblDescriptionCaption.RightToLeft = CType(resources.GetObject("lblDescriptionCaption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblDescriptionCaption, CType(resources.GetObject("lblDescriptionCaption.ShowHelp"), Boolean))
        Me.lblDescriptionCaption.Size = CType(resources.GetObject("lblDescriptionCaption.Size"), System.Drawing.Size)
        Me.lblDescriptionCaption.TabIndex = CType(resources.GetObject("lblDescriptionCaption.TabIndex"), Integer)
        Me.lblDescriptionCaption.Text = resources.GetString("lblDescriptionCaption.Text")
        Me.lblDescriptionCaption.TextAlign = CType(resources.GetObject("lblDescriptionCaption.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDescriptionCaption.Visible = CType(resources.GetObject("lblDescriptionCaption.Visible"), Boolean)
        '
        'btContinue
        '
        Me.btContinue.AccessibleDescription = ""
        Me.btContinue.AccessibleName = ""
        Me.btContinue.Anchor = CType(resources.GetObject("btContinue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btContinue.BackgroundImage = CType(resources.GetObject("btContinue.BackgroundImage"), System.Drawing.Image)
        Me.btContinue.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btContinue.Dock = CType(resources.GetObject("btContinue.Dock"), System.Windows.Forms.DockStyle)
        Me.btContinue.Enabled = CType(resources.GetObject("btContinue.Enabled"), Boolean)
        Me.btContinue.FlatStyle = CType(resources.GetObject("btContinue.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btContinue.Font = CType(resources.GetObject("btContinue.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btContinue, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btContinue, CType(resources.GetObject("btContinue.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btContinue, "")
        Me.btContinue.Image = CType(resources.GetObject("btContinue.Image"), System.Drawing.Image)
        Me.btContinue.ImageAlign = CType(resources.GetObject("btContinue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btContinue.ImageIndex = CType(resources.GetObject("btContinue.ImageIndex"), Integer)
        Me.btContinue.ImeMode = CType(resources.GetObject("btContinue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btContinue.Location = CType(resources.GetObject("btContinue.Location"), System.Drawing.Point)
        Me.btContinue.Name = "btContinue"
        Me.btContinue.RightToLeft = CType(resources.GetObject("btContinue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btContinue, CType(resources.GetObject("btContinue.ShowHelp"), Boolean))
        Me.btContinue.Size = CType(resources.GetObject("btContinue.Size"), System.Drawing.Size)
        Me.btContinue.TabIndex = CType(resources.GetObject("btContinue.TabIndex"), Integer)
        Me.btContinue.Text = resources.GetString("btContinue.Text")
        Me.btContinue.TextAlign = CType(resources.GetObject("btContinue.TextAlign"), System.Drawing.ContentAlignment)
        Me.btContinue.Visible = CType(resources.GetObject("btContinue.Visible"), Boolean)
        '
        'btReport
        '
        Me.btReport.AccessibleDescription = ""
        Me.btReport.AccessibleName = ""
        Me.btReport.Anchor = CType(resources.GetObject("btReport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btReport.BackgroundImage = CType(resources.GetObject("btReport.BackgroundImage"), System.Drawing.Image)
        Me.btReport.Dock = CType(resources.GetObject("btReport.Dock"), System.Windows.Forms.DockStyle)
        Me.btReport.Enabled = CType(resources.GetObject("btReport.Enabled"), Boolean)
        Me.btReport.FlatStyle = CType(resources.GetObject("btReport.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btReport.Font = CType(resources.GetObject("btReport.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btReport, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btReport, CType(resources.GetObject("btReport.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btReport, "")
        Me.btReport.Image = CType(resources.GetObject("btReport.Image"), System.Drawing.Image)
        Me.btReport.ImageAlign = CType(resources.GetObject("btReport.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btReport.ImageIndex = CType(resources.GetObject("btReport.ImageIndex"), Integer)
        Me.btReport.ImeMode = CType(resources.GetObject("btReport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btReport.Location = CType(resources.GetObject("btReport.Location"), System.Drawing.Point)
        Me.btReport.Name = "btReport"
        Me.btReport.RightToLeft = CType(resources.GetObject("btReport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btReport, CType(resources.GetObject("btReport.ShowHelp"), Boolean))
        Me.btReport.Size = CType(resources.GetObject("btReport.Size"), System.Drawing.Size)
        Me.btReport.TabIndex = CType(resources.GetObject("btReport.TabIndex"), Integer)
        Me.btReport.Text = resources.GetString("btReport.Text")
        Me.btReport.TextAlign = CType(resources.GetObject("btReport.TextAlign"), System.Drawing.ContentAlignment)
        Me.btReport.Visible = CType(resources.GetObject("btReport.Visible"), Boolean)
        '
        'btEmail
        '
        Me.btEmail.AccessibleDescription = ""
        Me.btEmail.AccessibleName = ""
        Me.btEmail.Anchor = CType(resources.GetObject("btEmail.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btEmail.BackgroundImage = CType(resources.GetObject("btEmail.BackgroundImage"), System.Drawing.Image)
        Me.btEmail.Dock = CType(resources.GetObject("btEmail.Dock"), System.Windows.Forms.DockStyle)
        Me.btEmail.Enabled = CType(resources.GetObject("btEmail.Enabled"), Boolean)
        Me.btEmail.FlatStyle = CType(resources.GetObject("btEmail.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btEmail.Font = CType(resources.GetObject("btEmail.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btEmail, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btEmail, CType(resources.GetObject("btEmail.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btEmail, "")
        Me.btEmail.Image = CType(resources.GetObject("btEmail.Image"), System.Drawing.Image)
        Me.btEmail.ImageAlign = CType(resources.GetObject("btEmail.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btEmail.ImageIndex = CType(resources.GetObject("btEmail.ImageIndex"), Integer)
        Me.btEmail.ImeMode = CType(resources.GetObject("btEmail.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btEmail.Location = CType(resources.GetObject("btEmail.Location"), System.Drawing.Point)
        Me.btEmail.Name = "btEmail"
        Me.btEmail.RightToLeft = CType(resources.GetObject("btEmail.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btEmail, CType(resources.GetObject("btEmail.ShowHelp"), Boolean))
        Me.btEmail.Size = CType(resources.GetObject("btEmail.Size"), System.Drawing.Size)
        Me.btEmail.TabIndex = CType(resources.GetObject("btEmail.TabIndex"), Integer)
        Me.btEmail.Text = resources.GetString("btEmail.Text")
        Me.btEmail.TextAlign = CType(resources.GetObject("btEmail.TextAlign"), System.Drawing.ContentAlignment)
        Me.btEmail.Visible = CType(resources.GetObject("btEmail.Visible"), Boolean)
        '
        'btHelp
        '
        Me.btHelp.AccessibleDescription = ""
        Me.btHelp.AccessibleName = ""
        Me.btHelp.Anchor = CType(resources.GetObject("btHelp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btHelp.BackgroundImage = CType(resources.GetObject("btHelp.BackgroundImage"), System.Drawing.Image)
        Me.btHelp.Dock = CType(resources.GetObject("btHelp.Dock"), System.Windows.Forms.DockStyle)
        Me.btHelp.Enabled = CType(resources.GetObject("btHelp.Enabled"), Boolean)
        Me.btHelp.FlatStyle = CType(resources.GetObject("btHelp.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btHelp.Font = CType(resources.GetObject("btHelp.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btHelp, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btHelp, CType(resources.GetObject("btHelp.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btHelp, "")
        Me.btHelp.Image = CType(resources.GetObject("btHelp.Image"), System.Drawing.Image)
        Me.btHelp.ImageAlign = CType(resources.GetObject("btHelp.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btHelp.ImageIndex = CType(resources.GetObject("btHelp.ImageIndex"), Integer)
        Me.btHelp.ImeMode = CType(resources.GetObject("btHelp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btHelp.Location = CType(resources.GetObject("btHelp.Location"), System.Drawing.Point)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.RightToLeft = CType(resources.GetObject("btHelp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btHelp, CType(resources.GetObject("btHelp.ShowHelp"), Boolean))
        Me.btHelp.Size = CType(resources.GetObject("btHelp.Size"), System.Drawing.Size)
        Me.btHelp.TabIndex = CType(resources.GetObject("btHelp.TabIndex"), Integer)
        Me.btHelp.Text = resources.GetString("btHelp.Text")
        Me.btHelp.TextAlign = CType(resources.GetObject("btHelp.TextAlign"), System.Drawing.ContentAlignment)
        Me.btHelp.Visible = CType(resources.GetObject("btHelp.Visible"), Boolean)
        '
        'lblException
        '
        Me.lblException.AccessibleDescription = ""
        Me.lblException.AccessibleName = ""
        Me.lblException.Anchor = CType(resources.GetObject("lblException.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblException.AutoSize = CType(resources.GetObject("lblException.AutoSize"), Boolean)
        Me.lblException.BackColor = System.Drawing.SystemColors.Window
        Me.lblException.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblException.Dock = CType(resources.GetObject("lblException.Dock"), System.Windows.Forms.DockStyle)
        Me.lblException.Enabled = CType(resources.GetObject("lblException.Enabled"), Boolean)
        Me.lblException.Font = CType(resources.GetObject("lblException.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblException, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblException, CType(resources.GetObject("lblException.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblException, "")
        Me.lblException.Image = CType(resources.GetObject("lblException.Image"), System.Drawing.Image)
        Me.lblException.ImageAlign = CType(resources.GetObject("lblException.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblException.ImageIndex = CType(resources.GetObject("lblException.ImageIndex"), Integer)
        Me.lblException.ImeMode = CType(resources.GetObject("lblException.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblException.Location = CType(resources.GetObject("lblException.Location"), System.Drawing.Point)
        Me.lblException.Name = "lblException"
        Me.lblException.RightToLeft = CType(resources.GetObject("lblException.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblException, CType(resources.GetObject("lblException.ShowHelp"), Boolean))
        Me.lblException.Size = CType(resources.GetObject("lblException.Size"), System.Drawing.Size)
        Me.lblException.TabIndex = CType(resources.GetObject("lblException.TabIndex"), Integer)
        Me.lblException.Text = "???"
        Me.lblException.TextAlign = CType(resources.GetObject("lblException.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblException.Visible = CType(resources.GetObject("lblException.Visible"), Boolean)
        '
        'lblEceptionCaption
        '
        Me.lblEceptionCaption.AccessibleDescription = ""
        Me.lblEceptionCaption.AccessibleName = ""
        Me.lblEceptionCaption.Anchor = CType(resources.GetObject("lblEceptionCaption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblEceptionCaption.AutoSize = CType(resources.GetObject("lblEceptionCaption.AutoSize"), Boolean)
        Me.lblEceptionCaption.Dock = CType(resources.GetObject("lblEceptionCaption.Dock"), System.Windows.Forms.DockStyle)
        Me.lblEceptionCaption.Enabled = CType(resources.GetObject("lblEceptionCaption.Enabled"), Boolean)
        Me.lblEceptionCaption.Font = CType(resources.GetObject("lblEceptionCaption.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblEceptionCaption, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblEceptionCaption, CType(resources.GetObject("lblEceptionCaption.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblEceptionCaption, "")
        Me.lblEceptionCaption.Image = CType(resources.GetObject("lblEceptionCaption.Image"), System.Drawing.Image)
        Me.lblEceptionCaption.ImageAlign = CType(resources.GetObject("lblEceptionCaption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblEceptionCaption.ImageIndex = CType(resources.GetObject("lblEceptionCaption.ImageIndex"), Integer)
        Me.lblEceptionCaption.ImeMode = CType(resources.GetObject("lblEceptionCaption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblEceptionCaption.Location = CType(resources.GetObject("lblEceptionCaption.Location"), System.Drawing.Point)
        Me.lblEceptionCaption.Name = "lblEceptionCaption"
        Me.lblEceptionCaption.RightToLeft = CType(resources.GetObject("lblEceptionCaption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblEceptionCaption, CType(resources.GetObject("lblEceptionCaption.ShowHelp"), Boolean))
        Me.lblEceptionCaption.Size = CType(resources.GetObject("lblEceptionCaption.Size"), System.Drawing.Size)
        Me.lblEceptionCaption.TabIndex = CType(resources.GetObject("lblEceptionCaption.TabIndex"), Integer)
        Me.lblEceptionCaption.Text = resources.GetString("lblEceptionCaption.Text")
        Me.lblEceptionCaption.TextAlign = CType(resources.GetObject("lblEceptionCaption.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblEceptionCaption.Visible = CType(resources.GetObject("lblEceptionCaption.Visible"), Boolean)
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmError
        '
        Me.AcceptButton = Me.btContinue
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btContinue
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.lblException)
        Me.Controls.Add(Me.lblEceptionCaption)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btEmail)
        Me.Controls.Add(Me.btReport)
        Me.Controls.Add(Me.btContinue)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblDescriptionCaption)
        Me.Controls.Add(Me.txtStackTrace)
        Me.Controls.Add(Me.lblStackCaption)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblVersionCaption)
        Me.Controls.Add(Me.lblProgramError)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Program_Error_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmError"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmRemoveLanguage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btYes As System.Windows.Forms.Button
    Friend WithEvents btNo As System.Windows.Forms.Button
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRemoveLanguage))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btYes = New System.Windows.Forms.Button
        Me.btNo = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = ""
        Me.Label1.AccessibleName = ""
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label1, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Label1, CType(resources.GetObject("Label1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label1, "")
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'lblLanguage
        '
        Me.lblLanguage.AccessibleDescription = ""
        Me.lblLanguage.AccessibleName = ""
        Me.lblLanguage.Anchor = CType(resources.GetObject("lblLanguage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblLanguage.AutoSize = CType(resources.GetObject("lblLanguage.AutoSize"), Boolean)
        Me.lblLanguage.Dock = CType(resources.GetObject("lblLanguage.Dock"), System.Windows.Forms.DockStyle)
        Me.lblLanguage.Enabled = CType(resources.GetObject("lblLanguage.Enabled"), Boolean)
        Me.lblLanguage.Font = CType(resources.GetObject("lblLanguage.Font"), System.Drawing.Font)
        Me.lblLanguage.ForeColor = System.Drawing.Color.Red
        Me.HelpProvider1.SetHelpKeyword(Me.lblLanguage, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblLanguage, CType(resources.GetObject("lblLanguage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblLanguage, "")
        Me.lblLanguage.Image = CType(resources.GetObject("lblLanguage.Image"), System.Drawing.Image)
        Me.lblLanguage.ImageAlign = CType(resources.GetObject("lblLanguage.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblLanguage.ImageIndex = CType(resources.GetObject("lblLanguage.ImageIndex"), Integer)
        Me.lblLanguage.ImeMode = CType(resources.GetObject("lblLanguage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblLanguage.Location = CType(resources.GetObject("lblLanguage.Location"), System.Drawing.Point)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.RightToLeft = CType(resources.GetObject("lblLanguage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblLanguage, CType(resources.GetObject("lblLanguage.ShowHelp"), Boolean))
        Me.lblLanguage.Size = CType(resources.GetObject("lblLanguage.Size"), System.Drawing.Size)
        Me.lblLanguage.TabIndex = CType(resources.GetObject("lblLanguage.TabIndex"), Integer)
        Me.lblLanguage.Text = resources.GetString("lblLanguage.Text")
        Me.lblLanguage.TextAlign = CType(resources.GetObject("lblLanguage.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblLanguage.Visible = CType(resources.GetObject("lblLanguage.Visible"), Boolean)
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = ""
        Me.PictureBox1.AccessibleName = ""
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.PictureBox1, "")
        Me.HelpProvider1.SetHelpNavigator(Me.PictureBox1, CType(resources.GetObject("PictureBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.PictureBox1, "")
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = ""
        Me.Label3.AccessibleName = ""
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label3, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Label3, CType(resources.GetObject("Label3.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label3, "")
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'btYes
        '
        Me.btYes.AccessibleDescription = ""
        Me.btYes.AccessibleName = ""
        Me.btYes.Anchor = CType(resources.GetObject("btYes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btYes.BackgroundImage = CType(resources.GetObject("btYes.BackgroundImage"), System.Drawing.Image)
        Me.btYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btYes.Dock = CType(resources.GetObject("btYes.Dock"), System.Windows.Forms.DockStyle)
        Me.btYes.Enabled = CType(resources.GetObject("btYes.Enabled"), Boolean)
        Me.btYes.FlatStyle = CType(resources.GetObject("btYes.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btYes.Font = CType(resources.GetObject("btYes.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btYes, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btYes, CType(resources.GetObject("btYes.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btYes, "")
        Me.btYes.Image = CType(resources.GetObject("btYes.Image"), System.Drawing.Image)
        Me.btYes.ImageAlign = CType(resources.GetObject("btYes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btYes.ImageIndex = CType(resources.GetObject("btYes.ImageIndex"), Integer)
        Me.btYes.ImeMode = CType(resources.GetObject("btYes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btYes.Location = CType(resources.GetObject("btYes.Location"), System.Drawing.Point)
        Me.btYes.Name = "btYes"
        Me.btYes.RightToLeft = CType(resources.GetObject("btYes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btYes, CType(resources.GetObject("btYes.ShowHelp"), Boolean))
        Me.btYes.Size = CType(resources.GetObject("btYes.Size"), System.Drawing.Size)
        Me.btYes.TabIndex = CType(resources.GetObject("btYes.TabIndex"), Integer)
        Me.btYes.Text = resources.GetString("btYes.Text")
        Me.btYes.TextAlign = CType(resources.GetObject("btYes.TextAlign"), System.Drawing.ContentAlignment)
        Me.btYes.Visible = CType(resources.GetObject("btYes.Visible"), Boolean)
        '
        'btNo
        '
        Me.btNo.AccessibleDescription = ""
        Me.btNo.AccessibleName = ""
        Me.btNo.Anchor = CType(resources.GetObject("btNo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btNo.BackgroundImage = CType(resources.GetObject("btNo.BackgroundImage"), System.Drawing.Image)
        Me.btNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btNo.Dock = CType(resources.GetObject("btNo.Dock"), System.Windows.Forms.DockStyle)
        Me.btNo.Enabled = CType(resources.GetObject("btNo.Enabled"), Boolean)
        Me.btNo.FlatStyle = CType(resources.GetObject("btNo.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btNo.Font = CType(resources.GetObject("btNo.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btNo, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btNo, CType(resources.GetObject("btNo.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btNo, "")
        Me.btNo.Image = CType(resources.GetObject("btNo.Image"), System.Drawing.Image)
        Me.btNo.ImageAlign = CType(resources.GetObject("btNo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btNo.ImageIndex = CType(resources.GetObject("btNo.ImageIndex"), Integer)
        Me.btNo.ImeMode = CType(resources.GetObject("btNo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btNo.Location = CType(resources.GetObject("btNo.Location"), System.Drawing.Point)
        Me.btNo.Name = "btNo"
        Me.btNo.RightToLeft = CType(resources.GetObject("btNo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btNo, CType(resources.GetObject("btNo.ShowHelp"), Boolean))
        Me.btNo.Size = CType(resources.GetObject("btNo.Size"), System.Drawing.Size)
        Me.btNo.TabIndex = CType(resources.GetObject("btNo.TabIndex"), Integer)
        Me.btNo.Text = resources.GetString("btNo.Text")
        Me.btNo.TextAlign = CType(resources.GetObject("btNo.TextAlign"), System.Drawing.ContentAlignment)
        Me.btNo.Visible = CType(resources.GetObject("btNo.Visible"), Boolean)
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
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmRemoveLanguage
        '
        Me.AcceptButton = Me.btYes
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btNo
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btNo)
        Me.Controls.Add(Me.btYes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Remove_Language_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmRemoveLanguage"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class

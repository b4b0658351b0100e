<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectLanguage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

    Friend WithEvents lstCultures As System.Windows.Forms.ListBox
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblStartup As System.Windows.Forms.Label
    Friend WithEvents rbShow As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelected As System.Windows.Forms.RadioButton
    Friend WithEvents rbDefault As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SelectLanguage))
        Me.lstCultures = New System.Windows.Forms.ListBox
        Me.btOK = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbDefault = New System.Windows.Forms.RadioButton
        Me.rbSelected = New System.Windows.Forms.RadioButton
        Me.rbShow = New System.Windows.Forms.RadioButton
        Me.lblStartup = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstCultures
        '
        Me.lstCultures.AccessibleDescription = ""
        Me.lstCultures.AccessibleName = ""
        Me.lstCultures.Anchor = CType(resources.GetObject("lstCultures.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstCultures.BackgroundImage = CType(resources.GetObject("lstCultures.BackgroundImage"), System.Drawing.Image)
        Me.lstCultures.ColumnWidth = CType(resources.GetObject("lstCultures.ColumnWidth"), Integer)
        Me.lstCultures.Dock = CType(resources.GetObject("lstCultures.Dock"), System.Windows.Forms.DockStyle)
        Me.lstCultures.Enabled = CType(resources.GetObject("lstCultures.Enabled"), Boolean)
        Me.lstCultures.Font = CType(resources.GetObject("lstCultures.Font"), System.Drawing.Font)
        Me.lstCultures.HorizontalExtent = CType(resources.GetObject("lstCultures.HorizontalExtent"), Integer)
        Me.lstCultures.HorizontalScrollbar = CType(resources.GetObject("lstCultures.HorizontalScrollbar"), Boolean)
        Me.lstCultures.ImeMode = CType(resources.GetObject("lstCultures.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstCultures.IntegralHeight = CType(resources.GetObject("lstCultures.IntegralHeight"), Boolean)
        Me.lstCultures.ItemHeight = CType(resources.GetObject("lstCultures.ItemHeight"), Integer)
        Me.lstCultures.Location = CType(resources.GetObject("lstCultures.Location"), System.Drawing.Point)
        Me.lstCultures.Name = "lstCultures"
        Me.lstCultures.RightToLeft = CType(resources.GetObject("lstCultures.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstCultures.ScrollAlwaysVisible = CType(resources.GetObject("lstCultures.ScrollAlwaysVisible"), Boolean)
        Me.lstCultures.Size = CType(resources.GetObject("lstCultures.Size"), System.Drawing.Size)
        Me.lstCultures.TabIndex = CType(resources.GetObject("lstCultures.TabIndex"), Integer)
        Me.lstCultures.Visible = CType(resources.GetObject("lstCultures.Visible"), Boolean)
        '
        'btOK
        '
        Me.btOK.AccessibleDescription = ""
        Me.btOK.AccessibleName = ""
        Me.btOK.Anchor = CType(resources.GetObject("btOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btOK.BackgroundImage = CType(resources.GetObject("btOK.BackgroundImage"), System.Drawing.Image)
        Me.btOK.Dock = CType(resources.GetObject("btOK.Dock"), System.Windows.Forms.DockStyle)
        Me.btOK.Enabled = CType(resources.GetObject("btOK.Enabled"), Boolean)
        Me.btOK.FlatStyle = CType(resources.GetObject("btOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btOK.Font = CType(resources.GetObject("btOK.Font"), System.Drawing.Font)
        Me.btOK.Image = CType(resources.GetObject("btOK.Image"), System.Drawing.Image)
        Me.btOK.ImageAlign = CType(resources.GetObject("btOK.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btOK.ImageIndex = CType(resources.GetObject("btOK.ImageIndex"), Integer)
        Me.btOK.ImeMode = CType(resources.GetObject("btOK.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btOK.Location = CType(resources.GetObject("btOK.Location"), System.Drawing.Point)
        Me.btOK.Name = "btOK"
        Me.btOK.RightToLeft = CType(resources.GetObject("btOK.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btOK.Size = CType(resources.GetObject("btOK.Size"), System.Drawing.Size)
        Me.btOK.TabIndex = CType(resources.GetObject("btOK.TabIndex"), Integer)
        Me.btOK.Text = resources.GetString("btOK.Text")
        Me.btOK.TextAlign = CType(resources.GetObject("btOK.TextAlign"), System.Drawing.ContentAlignment)
        Me.btOK.Visible = CType(resources.GetObject("btOK.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = ""
        Me.Panel1.AccessibleName = ""
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rbDefault)
        Me.Panel1.Controls.Add(Me.rbSelected)
        Me.Panel1.Controls.Add(Me.rbShow)
        Me.Panel1.Controls.Add(Me.lblStartup)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'rbDefault
        '
        Me.rbDefault.AccessibleDescription = resources.GetString("rbDefault.AccessibleDescription")
        Me.rbDefault.AccessibleName = resources.GetString("rbDefault.AccessibleName")
        Me.rbDefault.Anchor = CType(resources.GetObject("rbDefault.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbDefault.Appearance = CType(resources.GetObject("rbDefault.Appearance"), System.Windows.Forms.Appearance)
        Me.rbDefault.BackgroundImage = CType(resources.GetObject("rbDefault.BackgroundImage"), System.Drawing.Image)
        Me.rbDefault.CheckAlign = CType(resources.GetObject("rbDefault.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbDefault.Dock = CType(resources.GetObject("rbDefault.Dock"), System.Windows.Forms.DockStyle)
        Me.rbDefault.Enabled = CType(resources.GetObject("rbDefault.Enabled"), Boolean)
        Me.rbDefault.FlatStyle = CType(resources.GetObject("rbDefault.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbDefault.Font = CType(resources.GetObject("rbDefault.Font"), System.Drawing.Font)
        Me.rbDefault.Image = CType(resources.GetObject("rbDefault.Image"), System.Drawing.Image)
        Me.rbDefault.ImageAlign = CType(resources.GetObject("rbDefault.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbDefault.ImageIndex = CType(resources.GetObject("rbDefault.ImageIndex"), Integer)
        Me.rbDefault.ImeMode = CType(resources.GetObject("rbDefault.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbDefault.Location = CType(resources.GetObject("rbDefault.Location"), System.Drawing.Point)
        Me.rbDefault.Name = "rbDefault"
        Me.rbDefault.RightToLeft = CType(resources.GetObject("rbDefault.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rbDefault.Size = CType(resources.GetObject("rbDefault.Size"), System.Drawing.Size)
        Me.rbDefault.TabIndex = CType(resources.GetObject("rbDefault.TabIndex"), Integer)
        Me.rbDefault.Text = resources.GetString("rbDefault.Text")
        Me.rbDefault.TextAlign = CType(resources.GetObject("rbDefault.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbDefault.Visible = CType(resources.GetObject("rbDefault.Visible"), Boolean)
        '
        'rbSelected
        '
        Me.rbSelected.AccessibleDescription = resources.GetString("rbSelected.AccessibleDescription")
        Me.rbSelected.AccessibleName = resources.GetString("rbSelected.AccessibleName")
        Me.rbSelected.Anchor = CType(resources.GetObject("rbSelected.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbSelected.Appearance = CType(resources.GetObject("rbSelected.Appearance"), System.Windows.Forms.Appearance)
        Me.rbSelected.BackgroundImage = CType(resources.GetObject("rbSelected.BackgroundImage"), System.Drawing.Image)
        Me.rbSelected.CheckAlign = CType(resources.GetObject("rbSelected.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbSelected.Dock = CType(resources.GetObject("rbSelected.Dock"), System.Windows.Forms.DockStyle)
        Me.rbSelected.Enabled = CType(resources.GetObject("rbSelected.Enabled"), Boolean)
        Me.rbSelected.FlatStyle = CType(resources.GetObject("rbSelected.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbSelected.Font = CType(resources.GetObject("rbSelected.Font"), System.Drawing.Font)
        Me.rbSelected.Image = CType(resources.GetObject("rbSelected.Image"), System.Drawing.Image)
        Me.rbSelected.ImageAlign = CType(resources.GetObject("rbSelected.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbSelected.ImageIndex = CType(resources.GetObject("rbSelected.ImageIndex"), Integer)
        Me.rbSelected.ImeMode = CType(resources.GetObject("rbSelected.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbSelected.Location = CType(resources.GetObject("rbSelected.Location"), System.Drawing.Point)
        Me.rbSelected.Name = "rbSelected"
        Me.rbSelected.RightToLeft = CType(resources.GetObject("rbSelected.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rbSelected.Size = CType(resources.GetObject("rbSelected.Size"), System.Drawing.Size)
        Me.rbSelected.TabIndex = CType(resources.GetObject("rbSelected.TabIndex"), Integer)
        Me.rbSelected.Text = resources.GetString("rbSelected.Text")
        Me.rbSelected.TextAlign = CType(resources.GetObject("rbSelected.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbSelected.Visible = CType(resources.GetObject("rbSelected.Visible"), Boolean)
        '
        'rbShow
        '
        Me.rbShow.AccessibleDescription = resources.GetString("rbShow.AccessibleDescription")
        Me.rbShow.AccessibleName = resources.GetString("rbShow.AccessibleName")
        Me.rbShow.Anchor = CType(resources.GetObject("rbShow.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbShow.Appearance = CType(resources.GetObject("rbShow.Appearance"), System.Windows.Forms.Appearance)
        Me.rbShow.BackgroundImage = CType(resources.GetObject("rbShow.BackgroundImage"), System.Drawing.Image)
        Me.rbShow.CheckAlign = CType(resources.GetObject("rbShow.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbShow.Checked = True
        Me.rbShow.Dock = CType(resources.GetObject("rbShow.Dock"), System.Windows.Forms.DockStyle)
        Me.rbShow.Enabled = CType(resources.GetObject("rbShow.Enabled"), Boolean)
        Me.rbShow.FlatStyle = CType(resources.GetObject("rbShow.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbShow.Font = CType(resources.GetObject("rbShow.Font"), System.Drawing.Font)
        Me.rbShow.Image = CType(resources.GetObject("rbShow.Image"), System.Drawing.Image)
        Me.rbShow.ImageAlign = CType(resources.GetObject("rbShow.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbShow.ImageIndex = CType(resources.GetObject("rbShow.ImageIndex"), Integer)
        Me.rbShow.ImeMode = CType(resources.GetObject("rbShow.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbShow.Location = CType(resources.GetObject("rbShow.Location"), System.Drawing.Point)
        Me.rbShow.Name = "rbShow"
        Me.rbShow.RightToLeft = CType(resources.GetObject("rbShow.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rbShow.Size = CType(resources.GetObject("rbShow.Size"), System.Drawing.Size)
        Me.rbShow.TabIndex = CType(resources.GetObject("rbShow.TabIndex"), Integer)
        Me.rbShow.TabStop = True
        Me.rbShow.Text = resources.GetString("rbShow.Text")
        Me.rbShow.TextAlign = CType(resources.GetObject("rbShow.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbShow.Visible = CType(resources.GetObject("rbShow.Visible"), Boolean)
        '
        'lblStartup
        '
        Me.lblStartup.AccessibleDescription = resources.GetString("lblStartup.AccessibleDescription")
        Me.lblStartup.AccessibleName = resources.GetString("lblStartup.AccessibleName")
        Me.lblStartup.Anchor = CType(resources.GetObject("lblStartup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStartup.AutoSize = CType(resources.GetObject("lblStartup.AutoSize"), Boolean)
        Me.lblStartup.Dock = CType(resources.GetObject("lblStartup.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStartup.Enabled = CType(resources.GetObject("lblStartup.Enabled"), Boolean)
        Me.lblStartup.Font = CType(resources.GetObject("lblStartup.Font"), System.Drawing.Font)
        Me.lblStartup.Image = CType(resources.GetObject("lblStartup.Image"), System.Drawing.Image)
        Me.lblStartup.ImageAlign = CType(resources.GetObject("lblStartup.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStartup.ImageIndex = CType(resources.GetObject("lblStartup.ImageIndex"), Integer)
        Me.lblStartup.ImeMode = CType(resources.GetObject("lblStartup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStartup.Location = CType(resources.GetObject("lblStartup.Location"), System.Drawing.Point)
        Me.lblStartup.Name = "lblStartup"
        Me.lblStartup.RightToLeft = CType(resources.GetObject("lblStartup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblStartup.Size = CType(resources.GetObject("lblStartup.Size"), System.Drawing.Size)
        Me.lblStartup.TabIndex = CType(resources.GetObject("lblStartup.TabIndex"), Integer)
        Me.lblStartup.Text = resources.GetString("lblStartup.Text")
        Me.lblStartup.TextAlign = CType(resources.GetObject("lblStartup.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStartup.Visible = CType(resources.GetObject("lblStartup.Visible"), Boolean)
        '
        'SelectLanguage
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.lstCultures)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "SelectLanguage"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

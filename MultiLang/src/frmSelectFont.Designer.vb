<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectFont
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblSubtitle As System.Windows.Forms.Label
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents stFonts As AxSftTree.AxSftTree

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lbFontSize As System.Windows.Forms.ListBox
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSelectFont))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblSubtitle = New System.Windows.Forms.Label
        Me.stFonts = New AxSftTree.AxSftTree
        Me.btHelp = New System.Windows.Forms.Button
        Me.btOK = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lbFontSize = New System.Windows.Forms.ListBox
        Me.lblFontSize = New System.Windows.Forms.Label
        CType(Me.stFonts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AccessibleDescription = resources.GetString("lblTitle.AccessibleDescription")
        Me.lblTitle.AccessibleName = resources.GetString("lblTitle.AccessibleName")
        Me.lblTitle.Anchor = CType(resources.GetObject("lblTitle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoSize = CType(resources.GetObject("lblTitle.AutoSize"), Boolean)
        Me.lblTitle.Dock = CType(resources.GetObject("lblTitle.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTitle.Enabled = CType(resources.GetObject("lblTitle.Enabled"), Boolean)
        Me.lblTitle.Font = CType(resources.GetObject("lblTitle.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblTitle, resources.GetString("lblTitle.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblTitle, CType(resources.GetObject("lblTitle.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblTitle, resources.GetString("lblTitle.HelpString"))
        Me.lblTitle.Image = CType(resources.GetObject("lblTitle.Image"), System.Drawing.Image)
        Me.lblTitle.ImageAlign = CType(resources.GetObject("lblTitle.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle.ImageIndex = CType(resources.GetObject("lblTitle.ImageIndex"), Integer)
        Me.lblTitle.ImeMode = CType(resources.GetObject("lblTitle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblTitle.Location = CType(resources.GetObject("lblTitle.Location"), System.Drawing.Point)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = CType(resources.GetObject("lblTitle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblTitle, CType(resources.GetObject("lblTitle.ShowHelp"), Boolean))
        Me.lblTitle.Size = CType(resources.GetObject("lblTitle.Size"), System.Drawing.Size)
        Me.lblTitle.TabIndex = CType(resources.GetObject("lblTitle.TabIndex"), Integer)
        Me.lblTitle.Text = resources.GetString("lblTitle.Text")
        Me.lblTitle.TextAlign = CType(resources.GetObject("lblTitle.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle.Visible = CType(resources.GetObject("lblTitle.Visible"), Boolean)
        '
        'lblSubtitle
        '
        Me.lblSubtitle.AccessibleDescription = resources.GetString("lblSubtitle.AccessibleDescription")
        Me.lblSubtitle.AccessibleName = resources.GetString("lblSubtitle.AccessibleName")
        Me.lblSubtitle.Anchor = CType(resources.GetObject("lblSubtitle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSubtitle.AutoSize = CType(resources.GetObject("lblSubtitle.AutoSize"), Boolean)
        Me.lblSubtitle.Dock = CType(resources.GetObject("lblSubtitle.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSubtitle.Enabled = CType(resources.GetObject("lblSubtitle.Enabled"), Boolean)
        Me.lblSubtitle.Font = CType(resources.GetObject("lblSubtitle.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSubtitle, resources.GetString("lblSubtitle.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblSubtitle, CType(resources.GetObject("lblSubtitle.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSubtitle, resources.GetString("lblSubtitle.HelpString"))
        Me.lblSubtitle.Image = CType(resources.GetObject("lblSubtitle.Image"), System.Drawing.Image)
        Me.lblSubtitle.ImageAlign = CType(resources.GetObject("lblSubtitle.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSubtitle.ImageIndex = CType(resources.GetObject("lblSubtitle.ImageIndex"), Integer)
        Me.lblSubtitle.ImeMode = CType(resources.GetObject("lblSubtitle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSubtitle.Location = CType(resources.GetObject("lblSubtitle.Location"), System.Drawing.Point)
        Me.lblSubtitle.Name = "lblSubtitle"
        Me.lblSubtitle.RightToLeft = CType(resources.GetObject("lblSubtitle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSubtitle, CType(resources.GetObject("lblSubtitle.ShowHelp"), Boolean))
        Me.lblSubtitle.Size = CType(resources.GetObject("lblSubtitle.Size"), System.Drawing.Size)
        Me.lblSubtitle.TabIndex = CType(resources.GetObject("lblSubtitle.TabIndex"), Integer)
        Me.lblSubtitle.TextAlign = CType(resources.GetObject("lblSubtitle.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSubtitle.Visible = CType(resources.GetObject("lblSubtitle.Visible"), Boolean)
        '
        'stFonts
        '
        Me.stFonts.AccessibleDescription = resources.GetString("stFonts.AccessibleDescription")
        Me.stFonts.AccessibleName = resources.GetString("stFonts.AccessibleName")
        Me.stFonts.Anchor = CType(resources.GetObject("stFonts.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stFonts.BackgroundImage = CType(resources.GetObject("stFonts.BackgroundImage"), System.Drawing.Image)
        Me.stFonts.Dock = CType(resources.GetObject("stFonts.Dock"), System.Windows.Forms.DockStyle)
        Me.HelpProvider1.SetHelpKeyword(Me.stFonts, resources.GetString("stFonts.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.stFonts, CType(resources.GetObject("stFonts.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.stFonts, resources.GetString("stFonts.HelpString"))
        Me.stFonts.ImeMode = CType(resources.GetObject("stFonts.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stFonts.Location = CType(resources.GetObject("stFonts.Location"), System.Drawing.Point)
        Me.stFonts.Name = "stFonts"
        Me.stFonts.OcxState = CType(resources.GetObject("stFonts.OcxState"), System.Windows.Forms.AxHost.State)
        Me.stFonts.RightToLeft = CType(resources.GetObject("stFonts.RightToLeft"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.stFonts, CType(resources.GetObject("stFonts.ShowHelp"), Boolean))
        Me.stFonts.Size = CType(resources.GetObject("stFonts.Size"), System.Drawing.Size)
        Me.stFonts.TabIndex = CType(resources.GetObject("stFonts.TabIndex"), Integer)
        Me.stFonts.Text = resources.GetString("stFonts.Text")
        Me.stFonts.Visible = CType(resources.GetObject("stFonts.Visible"), Boolean)
        '
        'btHelp
        '
        Me.btHelp.AccessibleDescription = resources.GetString("btHelp.AccessibleDescription")
        Me.btHelp.AccessibleName = resources.GetString("btHelp.AccessibleName")
        Me.btHelp.Anchor = CType(resources.GetObject("btHelp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btHelp.BackgroundImage = CType(resources.GetObject("btHelp.BackgroundImage"), System.Drawing.Image)
        Me.btHelp.Dock = CType(resources.GetObject("btHelp.Dock"), System.Windows.Forms.DockStyle)
        Me.btHelp.Enabled = CType(resources.GetObject("btHelp.Enabled"), Boolean)
        Me.btHelp.FlatStyle = CType(resources.GetObject("btHelp.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btHelp.Font = CType(resources.GetObject("btHelp.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btHelp, resources.GetString("btHelp.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btHelp, CType(resources.GetObject("btHelp.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btHelp, resources.GetString("btHelp.HelpString"))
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
        'btOK
        '
        Me.btOK.AccessibleDescription = resources.GetString("btOK.AccessibleDescription")
        Me.btOK.AccessibleName = resources.GetString("btOK.AccessibleName")
        Me.btOK.Anchor = CType(resources.GetObject("btOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btOK.BackgroundImage = CType(resources.GetObject("btOK.BackgroundImage"), System.Drawing.Image)
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOK.Dock = CType(resources.GetObject("btOK.Dock"), System.Windows.Forms.DockStyle)
        Me.btOK.Enabled = CType(resources.GetObject("btOK.Enabled"), Boolean)
        Me.btOK.FlatStyle = CType(resources.GetObject("btOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btOK.Font = CType(resources.GetObject("btOK.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btOK, resources.GetString("btOK.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btOK, CType(resources.GetObject("btOK.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btOK, resources.GetString("btOK.HelpString"))
        Me.btOK.Image = CType(resources.GetObject("btOK.Image"), System.Drawing.Image)
        Me.btOK.ImageAlign = CType(resources.GetObject("btOK.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btOK.ImageIndex = CType(resources.GetObject("btOK.ImageIndex"), Integer)
        Me.btOK.ImeMode = CType(resources.GetObject("btOK.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btOK.Location = CType(resources.GetObject("btOK.Location"), System.Drawing.Point)
        Me.btOK.Name = "btOK"
        Me.btOK.RightToLeft = CType(resources.GetObject("btOK.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btOK, CType(resources.GetObject("btOK.ShowHelp"), Boolean))
        Me.btOK.Size = CType(resources.GetObject("btOK.Size"), System.Drawing.Size)
        Me.btOK.TabIndex = CType(resources.GetObject("btOK.TabIndex"), Integer)
        Me.btOK.Text = resources.GetString("btOK.Text")
        Me.btOK.TextAlign = CType(resources.GetObject("btOK.TextAlign"), System.Drawing.ContentAlignment)
        Me.btOK.Visible = CType(resources.GetObject("btOK.Visible"), Boolean)
        '
        'btCancel
        '
        Me.btCancel.AccessibleDescription = resources.GetString("btCancel.AccessibleDescription")
        Me.btCancel.AccessibleName = resources.GetString("btCancel.AccessibleName")
        Me.btCancel.Anchor = CType(resources.GetObject("btCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btCancel.BackgroundImage = CType(resources.GetObject("btCancel.BackgroundImage"), System.Drawing.Image)
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.Dock = CType(resources.GetObject("btCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btCancel.Enabled = CType(resources.GetObject("btCancel.Enabled"), Boolean)
        Me.btCancel.FlatStyle = CType(resources.GetObject("btCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btCancel.Font = CType(resources.GetObject("btCancel.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btCancel, resources.GetString("btCancel.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btCancel, CType(resources.GetObject("btCancel.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btCancel, resources.GetString("btCancel.HelpString"))
        Me.btCancel.Image = CType(resources.GetObject("btCancel.Image"), System.Drawing.Image)
        Me.btCancel.ImageAlign = CType(resources.GetObject("btCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btCancel.ImageIndex = CType(resources.GetObject("btCancel.ImageIndex"), Integer)
        Me.btCancel.ImeMode = CType(resources.GetObject("btCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btCancel.Location = CType(resources.GetObject("btCancel.Location"), System.Drawing.Point)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.RightToLeft = CType(resources.GetObject("btCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btCancel, CType(resources.GetObject("btCancel.ShowHelp"), Boolean))
        Me.btCancel.Size = CType(resources.GetObject("btCancel.Size"), System.Drawing.Size)
        Me.btCancel.TabIndex = CType(resources.GetObject("btCancel.TabIndex"), Integer)
        Me.btCancel.Text = resources.GetString("btCancel.Text")
        Me.btCancel.TextAlign = CType(resources.GetObject("btCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.btCancel.Visible = CType(resources.GetObject("btCancel.Visible"), Boolean)
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'lbFontSize
        '
        Me.lbFontSize.Anchor = CType(resources.GetObject("lbFontSize.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lbFontSize.BackgroundImage = CType(resources.GetObject("lbFontSize.BackgroundImage"), System.Drawing.Image)
        Me.lbFontSize.ColumnWidth = CType(resources.GetObject("lbFontSize.ColumnWidth"), Integer)
        Me.lbFontSize.Dock = CType(resources.GetObject("lbFontSize.Dock"), System.Windows.Forms.DockStyle)
        Me.lbFontSize.Enabled = CType(resources.GetObject("lbFontSize.Enabled"), Boolean)
        Me.lbFontSize.Font = CType(resources.GetObject("lbFontSize.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.lbFontSize, CType(resources.GetObject("lbFontSize.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lbFontSize.HorizontalExtent = CType(resources.GetObject("lbFontSize.HorizontalExtent"), Integer)
        Me.lbFontSize.HorizontalScrollbar = CType(resources.GetObject("lbFontSize.HorizontalScrollbar"), Boolean)
        Me.lbFontSize.ImeMode = CType(resources.GetObject("lbFontSize.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lbFontSize.IntegralHeight = CType(resources.GetObject("lbFontSize.IntegralHeight"), Boolean)
        Me.lbFontSize.ItemHeight = CType(resources.GetObject("lbFontSize.ItemHeight"), Integer)
        Me.lbFontSize.Location = CType(resources.GetObject("lbFontSize.Location"), System.Drawing.Point)
        Me.lbFontSize.Name = "lbFontSize"
        Me.lbFontSize.RightToLeft = CType(resources.GetObject("lbFontSize.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lbFontSize.ScrollAlwaysVisible = CType(resources.GetObject("lbFontSize.ScrollAlwaysVisible"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.lbFontSize, CType(resources.GetObject("lbFontSize.ShowHelp"), Boolean))
        Me.lbFontSize.Size = CType(resources.GetObject("lbFontSize.Size"), System.Drawing.Size)
        Me.lbFontSize.TabIndex = CType(resources.GetObject("lbFontSize.TabIndex"), Integer)
        Me.lbFontSize.Visible = CType(resources.GetObject("lbFontSize.Visible"), Boolean)
        '
        'lblFontSize
        '
        Me.lblFontSize.Anchor = CType(resources.GetObject("lblFontSize.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFontSize.AutoSize = CType(resources.GetObject("lblFontSize.AutoSize"), Boolean)
        Me.lblFontSize.Dock = CType(resources.GetObject("lblFontSize.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFontSize.Enabled = CType(resources.GetObject("lblFontSize.Enabled"), Boolean)
        Me.lblFontSize.Font = CType(resources.GetObject("lblFontSize.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.lblFontSize, CType(resources.GetObject("lblFontSize.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lblFontSize.Image = CType(resources.GetObject("lblFontSize.Image"), System.Drawing.Image)
        Me.lblFontSize.ImageAlign = CType(resources.GetObject("lblFontSize.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFontSize.ImageIndex = CType(resources.GetObject("lblFontSize.ImageIndex"), Integer)
        Me.lblFontSize.ImeMode = CType(resources.GetObject("lblFontSize.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFontSize.Location = CType(resources.GetObject("lblFontSize.Location"), System.Drawing.Point)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.RightToLeft = CType(resources.GetObject("lblFontSize.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblFontSize, CType(resources.GetObject("lblFontSize.ShowHelp"), Boolean))
        Me.lblFontSize.Size = CType(resources.GetObject("lblFontSize.Size"), System.Drawing.Size)
        Me.lblFontSize.TabIndex = CType(resources.GetObject("lblFontSize.TabIndex"), Integer)
        Me.lblFontSize.Text = resources.GetString("lblFontSize.Text")
        Me.lblFontSize.TextAlign = CType(resources.GetObject("lblFontSize.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFontSize.Visible = CType(resources.GetObject("lblFontSize.Visible"), Boolean)
        '
        'frmSelectFont
        '
        Me.AcceptButton = Me.btOK
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.lblFontSize)
        Me.Controls.Add(Me.lbFontSize)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.stFonts)
        Me.Controls.Add(Me.lblSubtitle)
        Me.Controls.Add(Me.lblTitle)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Select_Font_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmSelectFont"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.stFonts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

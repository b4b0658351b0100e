Partial Class frmOriginalLanguage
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btOk As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tpLanguage As System.Windows.Forms.TabPage
    Friend WithEvents tpOptions As System.Windows.Forms.TabPage
    Friend WithEvents LangList As MultiLang.ctlLanguageList2
    Friend WithEvents lblOriginalLanguage As System.Windows.Forms.Label
    Friend WithEvents PrjProps As MultiLang.ctlProjectProperties
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOriginalLanguage))
        Me.btHelp = New System.Windows.Forms.Button()
        Me.btOk = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.tcOptions = New System.Windows.Forms.TabControl()
        Me.tpLanguage = New System.Windows.Forms.TabPage()
        Me.LangList = New MultiLang.ctlLanguageList2()
        Me.lblOriginalLanguage = New System.Windows.Forms.Label()
        Me.tpOptions = New System.Windows.Forms.TabPage()
        Me.PrjProps = New MultiLang.ctlProjectProperties()
        Me.tcOptions.SuspendLayout()
        Me.tpLanguage.SuspendLayout()
        Me.tpOptions.SuspendLayout()
        Me.SuspendLayout()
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
        'btOk
        '
        Me.btOk.AccessibleDescription = ""
        Me.btOk.AccessibleName = ""
        Me.btOk.Anchor = CType(resources.GetObject("btOk.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btOk.BackgroundImage = CType(resources.GetObject("btOk.BackgroundImage"), System.Drawing.Image)
        Me.btOk.Dock = CType(resources.GetObject("btOk.Dock"), System.Windows.Forms.DockStyle)
        Me.btOk.Enabled = CType(resources.GetObject("btOk.Enabled"), Boolean)
        Me.btOk.FlatStyle = CType(resources.GetObject("btOk.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btOk.Font = CType(resources.GetObject("btOk.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btOk, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btOk, CType(resources.GetObject("btOk.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btOk, "")
        Me.btOk.Image = CType(resources.GetObject("btOk.Image"), System.Drawing.Image)
        Me.btOk.ImageAlign = CType(resources.GetObject("btOk.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btOk.ImageIndex = CType(resources.GetObject("btOk.ImageIndex"), Integer)
        Me.btOk.ImeMode = CType(resources.GetObject("btOk.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btOk.Location = CType(resources.GetObject("btOk.Location"), System.Drawing.Point)
        Me.btOk.Name = "btOk"
        Me.btOk.RightToLeft = CType(resources.GetObject("btOk.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btOk, CType(resources.GetObject("btOk.ShowHelp"), Boolean))
        Me.btOk.Size = CType(resources.GetObject("btOk.Size"), System.Drawing.Size)
        Me.btOk.TabIndex = CType(resources.GetObject("btOk.TabIndex"), Integer)
        Me.btOk.Text = resources.GetString("btOk.Text")
        Me.btOk.TextAlign = CType(resources.GetObject("btOk.TextAlign"), System.Drawing.ContentAlignment)
        Me.btOk.Visible = CType(resources.GetObject("btOk.Visible"), Boolean)
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'btCancel
        '
        Me.btCancel.AccessibleDescription = ""
        Me.btCancel.AccessibleName = ""
        Me.btCancel.Anchor = CType(resources.GetObject("btCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btCancel.BackgroundImage = CType(resources.GetObject("btCancel.BackgroundImage"), System.Drawing.Image)
        Me.btCancel.Dock = CType(resources.GetObject("btCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btCancel.Enabled = CType(resources.GetObject("btCancel.Enabled"), Boolean)
        Me.btCancel.FlatStyle = CType(resources.GetObject("btCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btCancel.Font = CType(resources.GetObject("btCancel.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btCancel, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btCancel, CType(resources.GetObject("btCancel.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btCancel, "")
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
        'tcOptions
        '
        Me.tcOptions.Alignment = CType(resources.GetObject("tcOptions.Alignment"), System.Windows.Forms.TabAlignment)
        Me.tcOptions.Anchor = CType(resources.GetObject("tcOptions.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tcOptions.Appearance = CType(resources.GetObject("tcOptions.Appearance"), System.Windows.Forms.TabAppearance)
        Me.tcOptions.BackgroundImage = CType(resources.GetObject("tcOptions.BackgroundImage"), System.Drawing.Image)
        Me.tcOptions.Controls.Add(Me.tpLanguage)
        Me.tcOptions.Controls.Add(Me.tpOptions)
        Me.tcOptions.Dock = CType(resources.GetObject("tcOptions.Dock"), System.Windows.Forms.DockStyle)
        Me.tcOptions.Enabled = CType(resources.GetObject("tcOptions.Enabled"), Boolean)
        Me.tcOptions.Font = CType(resources.GetObject("tcOptions.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.tcOptions, CType(resources.GetObject("tcOptions.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.tcOptions.ImeMode = CType(resources.GetObject("tcOptions.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tcOptions.ItemSize = CType(resources.GetObject("tcOptions.ItemSize"), System.Drawing.Size)
        Me.tcOptions.Location = CType(resources.GetObject("tcOptions.Location"), System.Drawing.Point)
        Me.tcOptions.Multiline = True
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.Padding = CType(resources.GetObject("tcOptions.Padding"), System.Drawing.Point)
        Me.tcOptions.RightToLeft = CType(resources.GetObject("tcOptions.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tcOptions.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.tcOptions, CType(resources.GetObject("tcOptions.ShowHelp"), Boolean))
        Me.tcOptions.ShowToolTips = CType(resources.GetObject("tcOptions.ShowToolTips"), Boolean)
        Me.tcOptions.Size = CType(resources.GetObject("tcOptions.Size"), System.Drawing.Size)
        Me.tcOptions.TabIndex = CType(resources.GetObject("tcOptions.TabIndex"), Integer)
        Me.tcOptions.Visible = CType(resources.GetObject("tcOptions.Visible"), Boolean)
        '
        'tpLanguage
        '
        Me.tpLanguage.AccessibleDescription = resources.GetString("tpLanguage.AccessibleDescription")
        Me.tpLanguage.AccessibleName = resources.GetString("tpLanguage.AccessibleName")
        Me.tpLanguage.Anchor = CType(resources.GetObject("tpLanguage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tpLanguage.AutoScroll = CType(resources.GetObject("tpLanguage.AutoScroll"), Boolean)
        Me.tpLanguage.AutoScrollMargin = CType(resources.GetObject("tpLanguage.AutoScrollMargin"), System.Drawing.Size)
        Me.tpLanguage.AutoScrollMinSize = CType(resources.GetObject("tpLanguage.AutoScrollMinSize"), System.Drawing.Size)
        Me.tpLanguage.BackgroundImage = CType(resources.GetObject("tpLanguage.BackgroundImage"), System.Drawing.Image)
        Me.tpLanguage.Controls.Add(Me.LangList)
        Me.tpLanguage.Controls.Add(Me.lblOriginalLanguage)
        Me.tpLanguage.Dock = CType(resources.GetObject("tpLanguage.Dock"), System.Windows.Forms.DockStyle)
        Me.tpLanguage.Enabled = CType(resources.GetObject("tpLanguage.Enabled"), Boolean)
        Me.tpLanguage.Font = CType(resources.GetObject("tpLanguage.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.tpLanguage, resources.GetString("tpLanguage.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tpLanguage, CType(resources.GetObject("tpLanguage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.tpLanguage, resources.GetString("tpLanguage.HelpString"))
        Me.tpLanguage.ImageIndex = CType(resources.GetObject("tpLanguage.ImageIndex"), Integer)
        Me.tpLanguage.ImeMode = CType(resources.GetObject("tpLanguage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tpLanguage.Location = CType(resources.GetObject("tpLanguage.Location"), System.Drawing.Point)
        Me.tpLanguage.Name = "tpLanguage"
        Me.tpLanguage.RightToLeft = CType(resources.GetObject("tpLanguage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.tpLanguage, CType(resources.GetObject("tpLanguage.ShowHelp"), Boolean))
        Me.tpLanguage.Size = CType(resources.GetObject("tpLanguage.Size"), System.Drawing.Size)
        Me.tpLanguage.TabIndex = CType(resources.GetObject("tpLanguage.TabIndex"), Integer)
        Me.tpLanguage.Text = resources.GetString("tpLanguage.Text")
        Me.tpLanguage.ToolTipText = resources.GetString("tpLanguage.ToolTipText")
        Me.tpLanguage.Visible = CType(resources.GetObject("tpLanguage.Visible"), Boolean)
        '
        'LangList
        '
        Me.LangList.AccessibleDescription = resources.GetString("LangList.AccessibleDescription")
        Me.LangList.AccessibleName = resources.GetString("LangList.AccessibleName")
        Me.LangList.Anchor = CType(resources.GetObject("LangList.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LangList.AutoScroll = CType(resources.GetObject("LangList.AutoScroll"), Boolean)
        Me.LangList.AutoScrollMargin = CType(resources.GetObject("LangList.AutoScrollMargin"), System.Drawing.Size)
        Me.LangList.AutoScrollMinSize = CType(resources.GetObject("LangList.AutoScrollMinSize"), System.Drawing.Size)
        Me.LangList.BackgroundImage = CType(resources.GetObject("LangList.BackgroundImage"), System.Drawing.Image)
        Me.LangList.Dock = CType(resources.GetObject("LangList.Dock"), System.Windows.Forms.DockStyle)
        Me.LangList.Enabled = CType(resources.GetObject("LangList.Enabled"), Boolean)
        Me.LangList.Font = CType(resources.GetObject("LangList.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.LangList, resources.GetString("LangList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.LangList, CType(resources.GetObject("LangList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.LangList, resources.GetString("LangList.HelpString"))
        Me.LangList.ImeMode = CType(resources.GetObject("LangList.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LangList.Location = CType(resources.GetObject("LangList.Location"), System.Drawing.Point)
        Me.LangList.Name = "LangList"
        Me.LangList.RightToLeft = CType(resources.GetObject("LangList.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LangList.SelectedLcId = 9
        Me.HelpProvider1.SetShowHelp(Me.LangList, CType(resources.GetObject("LangList.ShowHelp"), Boolean))
        Me.LangList.Size = CType(resources.GetObject("LangList.Size"), System.Drawing.Size)
        Me.LangList.TabIndex = CType(resources.GetObject("LangList.TabIndex"), Integer)
        Me.LangList.Visible = CType(resources.GetObject("LangList.Visible"), Boolean)
        '
        'lblOriginalLanguage
        '
        Me.lblOriginalLanguage.AccessibleDescription = resources.GetString("lblOriginalLanguage.AccessibleDescription")
        Me.lblOriginalLanguage.AccessibleName = resources.GetString("lblOriginalLanguage.AccessibleName")
        Me.lblOriginalLanguage.Anchor = CType(resources.GetObject("lblOriginalLanguage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblOriginalLanguage.AutoSize = CType(resources.GetObject("lblOriginalLanguage.AutoSize"), Boolean)
        Me.lblOriginalLanguage.Dock = CType(resources.GetObject("lblOriginalLanguage.Dock"), System.Windows.Forms.DockStyle)
        Me.lblOriginalLanguage.Enabled = CType(resources.GetObject("lblOriginalLanguage.Enabled"), Boolean)
        Me.lblOriginalLanguage.Font = CType(resources.GetObject("lblOriginalLanguage.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblOriginalLanguage, resources.GetString("lblOriginalLanguage.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblOriginalLanguage, CType(resources.GetObject("lblOriginalLanguage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblOriginalLanguage, resources.GetString("lblOriginalLanguage.HelpString"))
        Me.lblOriginalLanguage.Image = CType(resources.GetObject("lblOriginalLanguage.Image"), System.Drawing.Image)
        Me.lblOriginalLanguage.ImageAlign = CType(resources.GetObject("lblOriginalLanguage.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblOriginalLanguage.ImageIndex = CType(resources.GetObject("lblOriginalLanguage.ImageIndex"), Integer)
        Me.lblOriginalLanguage.ImeMode = CType(resources.GetObject("lblOriginalLanguage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblOriginalLanguage.Location = CType(resources.GetObject("lblOriginalLanguage.Location"), System.Drawing.Point)
        Me.lblOriginalLanguage.Name = "lblOriginalLanguage"
        Me.lblOriginalLanguage.RightToLeft = CType(resources.GetObject("lblOriginalLanguage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblOriginalLanguage, CType(resources.GetObject("lblOriginalLanguage.ShowHelp"), Boolean))
        Me.lblOriginalLanguage.Size = CType(resources.GetObject("lblOriginalLanguage.Size"), System.Drawing.Size)
        Me.lblOriginalLanguage.TabIndex = CType(resources.GetObject("lblOriginalLanguage.TabIndex"), Integer)
        Me.lblOriginalLanguage.Text = resources.GetString("lblOriginalLanguage.Text")
        Me.lblOriginalLanguage.TextAlign = CType(resources.GetObject("lblOriginalLanguage.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblOriginalLanguage.Visible = CType(resources.GetObject("lblOriginalLanguage.Visible"), Boolean)
        '
        'tpOptions
        '
        Me.tpOptions.AccessibleDescription = resources.GetString("tpOptions.AccessibleDescription")
        Me.tpOptions.AccessibleName = resources.GetString("tpOptions.AccessibleName")
        Me.tpOptions.Anchor = CType(resources.GetObject("tpOptions.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tpOptions.AutoScroll = CType(resources.GetObject("tpOptions.AutoScroll"), Boolean)
        Me.tpOptions.AutoScrollMargin = CType(resources.GetObject("tpOptions.AutoScrollMargin"), System.Drawing.Size)
        Me.tpOptions.AutoScrollMinSize = CType(resources.GetObject("tpOptions.AutoScrollMinSize"), System.Drawing.Size)
        Me.tpOptions.BackgroundImage = CType(resources.GetObject("tpOptions.BackgroundImage"), System.Drawing.Image)
        Me.tpOptions.Controls.Add(Me.PrjProps)
        Me.tpOptions.Dock = CType(resources.GetObject("tpOptions.Dock"), System.Windows.Forms.DockStyle)
        Me.tpOptions.Enabled = CType(resources.GetObject("tpOptions.Enabled"), Boolean)
        Me.tpOptions.Font = CType(resources.GetObject("tpOptions.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.tpOptions, resources.GetString("tpOptions.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tpOptions, CType(resources.GetObject("tpOptions.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.tpOptions, resources.GetString("tpOptions.HelpString"))
        Me.tpOptions.ImageIndex = CType(resources.GetObject("tpOptions.ImageIndex"), Integer)
        Me.tpOptions.ImeMode = CType(resources.GetObject("tpOptions.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tpOptions.Location = CType(resources.GetObject("tpOptions.Location"), System.Drawing.Point)
        Me.tpOptions.Name = "tpOptions"
        Me.tpOptions.RightToLeft = CType(resources.GetObject("tpOptions.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.tpOptions, CType(resources.GetObject("tpOptions.ShowHelp"), Boolean))
        Me.tpOptions.Size = CType(resources.GetObject("tpOptions.Size"), System.Drawing.Size)
        Me.tpOptions.TabIndex = CType(resources.GetObject("tpOptions.TabIndex"), Integer)
        Me.tpOptions.Text = resources.GetString("tpOptions.Text")
        Me.tpOptions.ToolTipText = resources.GetString("tpOptions.ToolTipText")
        Me.tpOptions.Visible = CType(resources.GetObject("tpOptions.Visible"), Boolean)
        '
        'PrjProps
        '
        Me.PrjProps.AccessibleDescription = resources.GetString("PrjProps.AccessibleDescription")
        Me.PrjProps.AccessibleName = resources.GetString("PrjProps.AccessibleName")
        Me.PrjProps.Anchor = CType(resources.GetObject("PrjProps.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PrjProps.AutoScroll = CType(resources.GetObject("PrjProps.AutoScroll"), Boolean)
        Me.PrjProps.AutoScrollMargin = CType(resources.GetObject("PrjProps.AutoScrollMargin"), System.Drawing.Size)
        Me.PrjProps.AutoScrollMinSize = CType(resources.GetObject("PrjProps.AutoScrollMinSize"), System.Drawing.Size)
        Me.PrjProps.BackgroundImage = CType(resources.GetObject("PrjProps.BackgroundImage"), System.Drawing.Image)
        Me.PrjProps.Dock = CType(resources.GetObject("PrjProps.Dock"), System.Windows.Forms.DockStyle)
        Me.PrjProps.Enabled = CType(resources.GetObject("PrjProps.Enabled"), Boolean)
        Me.PrjProps.Font = CType(resources.GetObject("PrjProps.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.PrjProps, resources.GetString("PrjProps.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.PrjProps, CType(resources.GetObject("PrjProps.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.PrjProps, resources.GetString("PrjProps.HelpString"))
        Me.PrjProps.ImeMode = CType(resources.GetObject("PrjProps.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PrjProps.Location = CType(resources.GetObject("PrjProps.Location"), System.Drawing.Point)
        Me.PrjProps.Name = "PrjProps"
        Me.PrjProps.RightToLeft = CType(resources.GetObject("PrjProps.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.PrjProps, CType(resources.GetObject("PrjProps.ShowHelp"), Boolean))
        Me.PrjProps.Size = CType(resources.GetObject("PrjProps.Size"), System.Drawing.Size)
        Me.PrjProps.TabIndex = CType(resources.GetObject("PrjProps.TabIndex"), Integer)
        Me.PrjProps.Visible = CType(resources.GetObject("PrjProps.Visible"), Boolean)
        '
        'frmOriginalLanguage
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.tcOptions)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.btHelp)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Original_Language_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmOriginalLanguage"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.tcOptions.ResumeLayout(False)
        Me.tpLanguage.ResumeLayout(False)
        Me.tpOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

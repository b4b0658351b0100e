Partial Class frmExportToResX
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmExportToResX))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.clbLanguages = New System.Windows.Forms.CheckedListBox()
        Me.btAll = New System.Windows.Forms.Button()
        Me.btNone = New System.Windows.Forms.Button()
        Me.btInvert = New System.Windows.Forms.Button()
        Me.btExport = New System.Windows.Forms.Button()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.cbQuickExport = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label1, resources.GetString("Label1.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.Label1, CType(resources.GetObject("Label1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label1, resources.GetString("Label1.HelpString"))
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
        'clbLanguages
        '
        Me.clbLanguages.AccessibleDescription = resources.GetString("clbLanguages.AccessibleDescription")
        Me.clbLanguages.AccessibleName = resources.GetString("clbLanguages.AccessibleName")
        Me.clbLanguages.Anchor = CType(resources.GetObject("clbLanguages.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbLanguages.BackgroundImage = CType(resources.GetObject("clbLanguages.BackgroundImage"), System.Drawing.Image)
        Me.clbLanguages.ColumnWidth = CType(resources.GetObject("clbLanguages.ColumnWidth"), Integer)
        Me.clbLanguages.Dock = CType(resources.GetObject("clbLanguages.Dock"), System.Windows.Forms.DockStyle)
        Me.clbLanguages.Enabled = CType(resources.GetObject("clbLanguages.Enabled"), Boolean)
        Me.clbLanguages.Font = CType(resources.GetObject("clbLanguages.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.clbLanguages, resources.GetString("clbLanguages.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.clbLanguages, CType(resources.GetObject("clbLanguages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.clbLanguages, resources.GetString("clbLanguages.HelpString"))
        Me.clbLanguages.HorizontalExtent = CType(resources.GetObject("clbLanguages.HorizontalExtent"), Integer)
        Me.clbLanguages.HorizontalScrollbar = CType(resources.GetObject("clbLanguages.HorizontalScrollbar"), Boolean)
        Me.clbLanguages.ImeMode = CType(resources.GetObject("clbLanguages.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbLanguages.IntegralHeight = CType(resources.GetObject("clbLanguages.IntegralHeight"), Boolean)
        Me.clbLanguages.Location = CType(resources.GetObject("clbLanguages.Location"), System.Drawing.Point)
        Me.clbLanguages.Name = "clbLanguages"
        Me.clbLanguages.RightToLeft = CType(resources.GetObject("clbLanguages.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbLanguages.ScrollAlwaysVisible = CType(resources.GetObject("clbLanguages.ScrollAlwaysVisible"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.clbLanguages, CType(resources.GetObject("clbLanguages.ShowHelp"), Boolean))
        Me.clbLanguages.Size = CType(resources.GetObject("clbLanguages.Size"), System.Drawing.Size)
        Me.clbLanguages.TabIndex = CType(resources.GetObject("clbLanguages.TabIndex"), Integer)
        Me.clbLanguages.Visible = CType(resources.GetObject("clbLanguages.Visible"), Boolean)
        '
        'btAll
        '
        Me.btAll.AccessibleDescription = resources.GetString("btAll.AccessibleDescription")
        Me.btAll.AccessibleName = resources.GetString("btAll.AccessibleName")
        Me.btAll.Anchor = CType(resources.GetObject("btAll.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btAll.BackgroundImage = CType(resources.GetObject("btAll.BackgroundImage"), System.Drawing.Image)
        Me.btAll.Dock = CType(resources.GetObject("btAll.Dock"), System.Windows.Forms.DockStyle)
        Me.btAll.Enabled = CType(resources.GetObject("btAll.Enabled"), Boolean)
        Me.btAll.FlatStyle = CType(resources.GetObject("btAll.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btAll.Font = CType(resources.GetObject("btAll.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btAll, resources.GetString("btAll.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btAll, CType(resources.GetObject("btAll.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btAll, resources.GetString("btAll.HelpString"))
        Me.btAll.Image = CType(resources.GetObject("btAll.Image"), System.Drawing.Image)
        Me.btAll.ImageAlign = CType(resources.GetObject("btAll.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btAll.ImageIndex = CType(resources.GetObject("btAll.ImageIndex"), Integer)
        Me.btAll.ImeMode = CType(resources.GetObject("btAll.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btAll.Location = CType(resources.GetObject("btAll.Location"), System.Drawing.Point)
        Me.btAll.Name = "btAll"
        Me.btAll.RightToLeft = CType(resources.GetObject("btAll.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btAll, CType(resources.GetObject("btAll.ShowHelp"), Boolean))
        Me.btAll.Size = CType(resources.GetObject("btAll.Size"), System.Drawing.Size)
        Me.btAll.TabIndex = CType(resources.GetObject("btAll.TabIndex"), Integer)
        Me.btAll.Text = resources.GetString("btAll.Text")
        Me.btAll.TextAlign = CType(resources.GetObject("btAll.TextAlign"), System.Drawing.ContentAlignment)
        Me.btAll.Visible = CType(resources.GetObject("btAll.Visible"), Boolean)
        '
        'btNone
        '
        Me.btNone.AccessibleDescription = resources.GetString("btNone.AccessibleDescription")
        Me.btNone.AccessibleName = resources.GetString("btNone.AccessibleName")
        Me.btNone.Anchor = CType(resources.GetObject("btNone.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btNone.BackgroundImage = CType(resources.GetObject("btNone.BackgroundImage"), System.Drawing.Image)
        Me.btNone.Dock = CType(resources.GetObject("btNone.Dock"), System.Windows.Forms.DockStyle)
        Me.btNone.Enabled = CType(resources.GetObject("btNone.Enabled"), Boolean)
        Me.btNone.FlatStyle = CType(resources.GetObject("btNone.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btNone.Font = CType(resources.GetObject("btNone.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btNone, resources.GetString("btNone.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btNone, CType(resources.GetObject("btNone.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btNone, resources.GetString("btNone.HelpString"))
        Me.btNone.Image = CType(resources.GetObject("btNone.Image"), System.Drawing.Image)
        Me.btNone.ImageAlign = CType(resources.GetObject("btNone.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btNone.ImageIndex = CType(resources.GetObject("btNone.ImageIndex"), Integer)
        Me.btNone.ImeMode = CType(resources.GetObject("btNone.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btNone.Location = CType(resources.GetObject("btNone.Location"), System.Drawing.Point)
        Me.btNone.Name = "btNone"
        Me.btNone.RightToLeft = CType(resources.GetObject("btNone.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btNone, CType(resources.GetObject("btNone.ShowHelp"), Boolean))
        Me.btNone.Size = CType(resources.GetObject("btNone.Size"), System.Drawing.Size)
        Me.btNone.TabIndex = CType(resources.GetObject("btNone.TabIndex"), Integer)
        Me.btNone.Text = resources.GetString("btNone.Text")
        Me.btNone.TextAlign = CType(resources.GetObject("btNone.TextAlign"), System.Drawing.ContentAlignment)
        Me.btNone.Visible = CType(resources.GetObject("btNone.Visible"), Boolean)
        '
        'btInvert
        '
        Me.btInvert.AccessibleDescription = resources.GetString("btInvert.AccessibleDescription")
        Me.btInvert.AccessibleName = resources.GetString("btInvert.AccessibleName")
        Me.btInvert.Anchor = CType(resources.GetObject("btInvert.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btInvert.BackgroundImage = CType(resources.GetObject("btInvert.BackgroundImage"), System.Drawing.Image)
        Me.btInvert.Dock = CType(resources.GetObject("btInvert.Dock"), System.Windows.Forms.DockStyle)
        Me.btInvert.Enabled = CType(resources.GetObject("btInvert.Enabled"), Boolean)
        Me.btInvert.FlatStyle = CType(resources.GetObject("btInvert.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btInvert.Font = CType(resources.GetObject("btInvert.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btInvert, resources.GetString("btInvert.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btInvert, CType(resources.GetObject("btInvert.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btInvert, resources.GetString("btInvert.HelpString"))
        Me.btInvert.Image = CType(resources.GetObject("btInvert.Image"), System.Drawing.Image)
        Me.btInvert.ImageAlign = CType(resources.GetObject("btInvert.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btInvert.ImageIndex = CType(resources.GetObject("btInvert.ImageIndex"), Integer)
        Me.btInvert.ImeMode = CType(resources.GetObject("btInvert.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btInvert.Location = CType(resources.GetObject("btInvert.Location"), System.Drawing.Point)
        Me.btInvert.Name = "btInvert"
        Me.btInvert.RightToLeft = CType(resources.GetObject("btInvert.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btInvert, CType(resources.GetObject("btInvert.ShowHelp"), Boolean))
        Me.btInvert.Size = CType(resources.GetObject("btInvert.Size"), System.Drawing.Size)
        Me.btInvert.TabIndex = CType(resources.GetObject("btInvert.TabIndex"), Integer)
        Me.btInvert.Text = resources.GetString("btInvert.Text")
        Me.btInvert.TextAlign = CType(resources.GetObject("btInvert.TextAlign"), System.Drawing.ContentAlignment)
        Me.btInvert.Visible = CType(resources.GetObject("btInvert.Visible"), Boolean)
        '
        'btExport
        '
        Me.btExport.AccessibleDescription = resources.GetString("btExport.AccessibleDescription")
        Me.btExport.AccessibleName = resources.GetString("btExport.AccessibleName")
        Me.btExport.Anchor = CType(resources.GetObject("btExport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btExport.BackgroundImage = CType(resources.GetObject("btExport.BackgroundImage"), System.Drawing.Image)
        Me.btExport.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btExport.Dock = CType(resources.GetObject("btExport.Dock"), System.Windows.Forms.DockStyle)
        Me.btExport.Enabled = CType(resources.GetObject("btExport.Enabled"), Boolean)
        Me.btExport.FlatStyle = CType(resources.GetObject("btExport.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btExport.Font = CType(resources.GetObject("btExport.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btExport, resources.GetString("btExport.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btExport, CType(resources.GetObject("btExport.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btExport, resources.GetString("btExport.HelpString"))
        Me.btExport.Image = CType(resources.GetObject("btExport.Image"), System.Drawing.Image)
        Me.btExport.ImageAlign = CType(resources.GetObject("btExport.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btExport.ImageIndex = CType(resources.GetObject("btExport.ImageIndex"), Integer)
        Me.btExport.ImeMode = CType(resources.GetObject("btExport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btExport.Location = CType(resources.GetObject("btExport.Location"), System.Drawing.Point)
        Me.btExport.Name = "btExport"
        Me.btExport.RightToLeft = CType(resources.GetObject("btExport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btExport, CType(resources.GetObject("btExport.ShowHelp"), Boolean))
        Me.btExport.Size = CType(resources.GetObject("btExport.Size"), System.Drawing.Size)
        Me.btExport.TabIndex = CType(resources.GetObject("btExport.TabIndex"), Integer)
        Me.btExport.Text = resources.GetString("btExport.Text")
        Me.btExport.TextAlign = CType(resources.GetObject("btExport.TextAlign"), System.Drawing.ContentAlignment)
        Me.btExport.Visible = CType(resources.GetObject("btExport.Visible"), Boolean)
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
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'cbQuickExport
        '
        Me.cbQuickExport.Anchor = CType(resources.GetObject("cbQuickExport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbQuickExport.Appearance = CType(resources.GetObject("cbQuickExport.Appearance"), System.Windows.Forms.Appearance)
        Me.cbQuickExport.BackgroundImage = CType(resources.GetObject("cbQuickExport.BackgroundImage"), System.Drawing.Image)
        Me.cbQuickExport.CheckAlign = CType(resources.GetObject("cbQuickExport.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbQuickExport.Checked = True
        Me.cbQuickExport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbQuickExport.Dock = CType(resources.GetObject("cbQuickExport.Dock"), System.Windows.Forms.DockStyle)
        Me.cbQuickExport.Enabled = CType(resources.GetObject("cbQuickExport.Enabled"), Boolean)
        Me.cbQuickExport.FlatStyle = CType(resources.GetObject("cbQuickExport.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbQuickExport.Font = CType(resources.GetObject("cbQuickExport.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.cbQuickExport, CType(resources.GetObject("cbQuickExport.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbQuickExport.Image = CType(resources.GetObject("cbQuickExport.Image"), System.Drawing.Image)
        Me.cbQuickExport.ImageAlign = CType(resources.GetObject("cbQuickExport.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbQuickExport.ImageIndex = CType(resources.GetObject("cbQuickExport.ImageIndex"), Integer)
        Me.cbQuickExport.ImeMode = CType(resources.GetObject("cbQuickExport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbQuickExport.Location = CType(resources.GetObject("cbQuickExport.Location"), System.Drawing.Point)
        Me.cbQuickExport.Name = "cbQuickExport"
        Me.cbQuickExport.RightToLeft = CType(resources.GetObject("cbQuickExport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbQuickExport, CType(resources.GetObject("cbQuickExport.ShowHelp"), Boolean))
        Me.cbQuickExport.Size = CType(resources.GetObject("cbQuickExport.Size"), System.Drawing.Size)
        Me.cbQuickExport.TabIndex = CType(resources.GetObject("cbQuickExport.TabIndex"), Integer)
        Me.cbQuickExport.Text = resources.GetString("cbQuickExport.Text")
        Me.cbQuickExport.TextAlign = CType(resources.GetObject("cbQuickExport.TextAlign"), System.Drawing.ContentAlignment)
        Me.cbQuickExport.Visible = CType(resources.GetObject("cbQuickExport.Visible"), Boolean)
        '
        'frmExportToResX
        '
        Me.AcceptButton = Me.btExport
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.cbQuickExport)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btExport)
        Me.Controls.Add(Me.btInvert)
        Me.Controls.Add(Me.btNone)
        Me.Controls.Add(Me.btAll)
        Me.Controls.Add(Me.clbLanguages)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Export_to_ResX_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmExportToResX"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clbLanguages As System.Windows.Forms.CheckedListBox
    Friend WithEvents btAll As System.Windows.Forms.Button
    Friend WithEvents btNone As System.Windows.Forms.Button
    Friend WithEvents btInvert As System.Windows.Forms.Button
    Friend WithEvents btExport As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cbQuickExport As System.Windows.Forms.CheckBox
End Class

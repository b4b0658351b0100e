<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportFromResX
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

    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btInvert As System.Windows.Forms.Button
    Friend WithEvents btNone As System.Windows.Forms.Button
    Friend WithEvents btAll As System.Windows.Forms.Button
    Friend WithEvents clbLanguages As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btImport As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportFromResX))
        Me.btHelp = New System.Windows.Forms.Button()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.btImport = New System.Windows.Forms.Button()
        Me.btInvert = New System.Windows.Forms.Button()
        Me.btNone = New System.Windows.Forms.Button()
        Me.btAll = New System.Windows.Forms.Button()
        Me.clbLanguages = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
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
        'btCancel
        '
        Me.btCancel.AccessibleDescription = ""
        Me.btCancel.AccessibleName = ""
        Me.btCancel.Anchor = CType(resources.GetObject("btCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btCancel.BackgroundImage = CType(resources.GetObject("btCancel.BackgroundImage"), System.Drawing.Image)
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'btImport
        '
        Me.btImport.AccessibleDescription = ""
        Me.btImport.AccessibleName = ""
        Me.btImport.Anchor = CType(resources.GetObject("btImport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btImport.BackgroundImage = CType(resources.GetObject("btImport.BackgroundImage"), System.Drawing.Image)
        Me.btImport.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btImport.Dock = CType(resources.GetObject("btImport.Dock"), System.Windows.Forms.DockStyle)
        Me.btImport.Enabled = CType(resources.GetObject("btImport.Enabled"), Boolean)
        Me.btImport.FlatStyle = CType(resources.GetObject("btImport.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btImport.Font = CType(resources.GetObject("btImport.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btImport, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btImport, CType(resources.GetObject("btImport.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btImport, "")
        Me.btImport.Image = CType(resources.GetObject("btImport.Image"), System.Drawing.Image)
        Me.btImport.ImageAlign = CType(resources.GetObject("btImport.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btImport.ImageIndex = CType(resources.GetObject("btImport.ImageIndex"), Integer)
        Me.btImport.ImeMode = CType(resources.GetObject("btImport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btImport.Location = CType(resources.GetObject("btImport.Location"), System.Drawing.Point)
        Me.btImport.Name = "btImport"
        Me.btImport.RightToLeft = CType(resources.GetObject("btImport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btImport, CType(resources.GetObject("btImport.ShowHelp"), Boolean))
        Me.btImport.Size = CType(resources.GetObject("btImport.Size"), System.Drawing.Size)
        Me.btImport.TabIndex = CType(resources.GetObject("btImport.TabIndex"), Integer)
        Me.btImport.Text = resources.GetString("btImport.Text")
        Me.btImport.TextAlign = CType(resources.GetObject("btImport.TextAlign"), System.Drawing.ContentAlignment)
        Me.btImport.Visible = CType(resources.GetObject("btImport.Visible"), Boolean)
        '
        'btInvert
        '
        Me.btInvert.AccessibleDescription = ""
        Me.btInvert.AccessibleName = ""
        Me.btInvert.Anchor = CType(resources.GetObject("btInvert.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btInvert.BackgroundImage = CType(resources.GetObject("btInvert.BackgroundImage"), System.Drawing.Image)
        Me.btInvert.Dock = CType(resources.GetObject("btInvert.Dock"), System.Windows.Forms.DockStyle)
        Me.btInvert.Enabled = CType(resources.GetObject("btInvert.Enabled"), Boolean)
        Me.btInvert.FlatStyle = CType(resources.GetObject("btInvert.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btInvert.Font = CType(resources.GetObject("btInvert.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btInvert, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btInvert, CType(resources.GetObject("btInvert.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btInvert, "")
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
        'btNone
        '
        Me.btNone.AccessibleDescription = ""
        Me.btNone.AccessibleName = ""
        Me.btNone.Anchor = CType(resources.GetObject("btNone.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btNone.BackgroundImage = CType(resources.GetObject("btNone.BackgroundImage"), System.Drawing.Image)
        Me.btNone.Dock = CType(resources.GetObject("btNone.Dock"), System.Windows.Forms.DockStyle)
        Me.btNone.Enabled = CType(resources.GetObject("btNone.Enabled"), Boolean)
        Me.btNone.FlatStyle = CType(resources.GetObject("btNone.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btNone.Font = CType(resources.GetObject("btNone.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btNone, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btNone, CType(resources.GetObject("btNone.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btNone, "")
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
        'btAll
        '
        Me.btAll.AccessibleDescription = ""
        Me.btAll.AccessibleName = ""
        Me.btAll.Anchor = CType(resources.GetObject("btAll.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btAll.BackgroundImage = CType(resources.GetObject("btAll.BackgroundImage"), System.Drawing.Image)
        Me.btAll.Dock = CType(resources.GetObject("btAll.Dock"), System.Windows.Forms.DockStyle)
        Me.btAll.Enabled = CType(resources.GetObject("btAll.Enabled"), Boolean)
        Me.btAll.FlatStyle = CType(resources.GetObject("btAll.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btAll.Font = CType(resources.GetObject("btAll.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btAll, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btAll, CType(resources.GetObject("btAll.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btAll, "")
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
        'clbLanguages
        '
        Me.clbLanguages.AccessibleDescription = ""
        Me.clbLanguages.AccessibleName = ""
        Me.clbLanguages.Anchor = CType(resources.GetObject("clbLanguages.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbLanguages.BackgroundImage = CType(resources.GetObject("clbLanguages.BackgroundImage"), System.Drawing.Image)
        Me.clbLanguages.ColumnWidth = CType(resources.GetObject("clbLanguages.ColumnWidth"), Integer)
        Me.clbLanguages.Dock = CType(resources.GetObject("clbLanguages.Dock"), System.Windows.Forms.DockStyle)
        Me.clbLanguages.Enabled = CType(resources.GetObject("clbLanguages.Enabled"), Boolean)
        Me.clbLanguages.Font = CType(resources.GetObject("clbLanguages.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.clbLanguages, "")
        Me.HelpProvider1.SetHelpNavigator(Me.clbLanguages, CType(resources.GetObject("clbLanguages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.clbLanguages, "")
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
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmImportFromResX
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btImport)
        Me.Controls.Add(Me.btInvert)
        Me.Controls.Add(Me.btNone)
        Me.Controls.Add(Me.btAll)
        Me.Controls.Add(Me.clbLanguages)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Import_from_ResX_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmImportFromResX"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class

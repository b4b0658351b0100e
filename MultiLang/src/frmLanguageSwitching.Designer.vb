Partial Class frmLanguageSwitching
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblActions As System.Windows.Forms.Label
    Friend WithEvents lblComponents As System.Windows.Forms.Label
    Friend WithEvents stActions As AxSftTree.AxSftTree
    Friend WithEvents stComponents As AxSftTree.AxSftTree
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btClose As System.Windows.Forms.Button
    Friend WithEvents ilCheckMarks As System.Windows.Forms.ImageList
    Friend WithEvents btAdd As System.Windows.Forms.Button
    Friend WithEvents btRemove As System.Windows.Forms.Button
    Friend WithEvents ilCheckBoxes As System.Windows.Forms.ImageList
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btInvert As System.Windows.Forms.Button
    Friend WithEvents btNone As System.Windows.Forms.Button
    Friend WithEvents btAll As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLanguageSwitching))
        Me.lblActions = New System.Windows.Forms.Label
        Me.lblComponents = New System.Windows.Forms.Label
        Me.stActions = New AxSftTree.AxSftTree
        Me.stComponents = New AxSftTree.AxSftTree
        Me.btHelp = New System.Windows.Forms.Button
        Me.btClose = New System.Windows.Forms.Button
        Me.btAdd = New System.Windows.Forms.Button
        Me.ilCheckMarks = New System.Windows.Forms.ImageList(Me.components)
        Me.btRemove = New System.Windows.Forms.Button
        Me.ilCheckBoxes = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btInvert = New System.Windows.Forms.Button
        Me.btNone = New System.Windows.Forms.Button
        Me.btAll = New System.Windows.Forms.Button
        CType(Me.stActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblActions
        '
        Me.lblActions.Anchor = CType(resources.GetObject("lblActions.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblActions.AutoSize = CType(resources.GetObject("lblActions.AutoSize"), Boolean)
        Me.lblActions.Dock = CType(resources.GetObject("lblActions.Dock"), System.Windows.Forms.DockStyle)
        Me.lblActions.Enabled = CType(resources.GetObject("lblActions.Enabled"), Boolean)
        Me.lblActions.Font = CType(resources.GetObject("lblActions.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.lblActions, CType(resources.GetObject("lblActions.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lblActions.Image = CType(resources.GetObject("lblActions.Image"), System.Drawing.Image)
        Me.lblActions.ImageAlign = CType(resources.GetObject("lblActions.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblActions.ImageIndex = CType(resources.GetObject("lblActions.ImageIndex"), Integer)
        Me.lblActions.ImeMode = CType(resources.GetObject("lblActions.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblActions.Location = CType(resources.GetObject("lblActions.Location"), System.Drawing.Point)
        Me.lblActions.Name = "lblActions"
        Me.lblActions.RightToLeft = CType(resources.GetObject("lblActions.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblActions, CType(resources.GetObject("lblActions.ShowHelp"), Boolean))
        Me.lblActions.Size = CType(resources.GetObject("lblActions.Size"), System.Drawing.Size)
        Me.lblActions.TabIndex = CType(resources.GetObject("lblActions.TabIndex"), Integer)
        Me.lblActions.Text = resources.GetString("lblActions.Text")
        Me.lblActions.TextAlign = CType(resources.GetObject("lblActions.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblActions.Visible = CType(resources.GetObject("lblActions.Visible"), Boolean)
        '
        'lblComponents
        '
        Me.lblComponents.Anchor = CType(resources.GetObject("lblComponents.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblComponents.AutoSize = CType(resources.GetObject("lblComponents.AutoSize"), Boolean)
        Me.lblComponents.Dock = CType(resources.GetObject("lblComponents.Dock"), System.Windows.Forms.DockStyle)
        Me.lblComponents.Enabled = CType(resources.GetObject("lblComponents.Enabled"), Boolean)
        Me.lblComponents.Font = CType(resources.GetObject("lblComponents.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.lblComponents, CType(resources.GetObject("lblComponents.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lblComponents.Image = CType(resources.GetObject("lblComponents.Image"), System.Drawing.Image)
        Me.lblComponents.ImageAlign = CType(resources.GetObject("lblComponents.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblComponents.ImageIndex = CType(resources.GetObject("lblComponents.ImageIndex"), Integer)
        Me.lblComponents.ImeMode = CType(resources.GetObject("lblComponents.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblComponents.Location = CType(resources.GetObject("lblComponents.Location"), System.Drawing.Point)
        Me.lblComponents.Name = "lblComponents"
        Me.lblComponents.RightToLeft = CType(resources.GetObject("lblComponents.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblComponents, CType(resources.GetObject("lblComponents.ShowHelp"), Boolean))
        Me.lblComponents.Size = CType(resources.GetObject("lblComponents.Size"), System.Drawing.Size)
        Me.lblComponents.TabIndex = CType(resources.GetObject("lblComponents.TabIndex"), Integer)
        Me.lblComponents.Text = resources.GetString("lblComponents.Text")
        Me.lblComponents.TextAlign = CType(resources.GetObject("lblComponents.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblComponents.Visible = CType(resources.GetObject("lblComponents.Visible"), Boolean)
        '
        'stActions
        '
        Me.stActions.AccessibleDescription = resources.GetString("stActions.AccessibleDescription")
        Me.stActions.AccessibleName = resources.GetString("stActions.AccessibleName")
        Me.stActions.Anchor = CType(resources.GetObject("stActions.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stActions.BackgroundImage = CType(resources.GetObject("stActions.BackgroundImage"), System.Drawing.Image)
        Me.stActions.Dock = CType(resources.GetObject("stActions.Dock"), System.Windows.Forms.DockStyle)
        Me.HelpProvider1.SetHelpKeyword(Me.stActions, resources.GetString("stActions.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.stActions, CType(resources.GetObject("stActions.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.stActions, resources.GetString("stActions.HelpString"))
        Me.stActions.ImeMode = CType(resources.GetObject("stActions.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stActions.Location = CType(resources.GetObject("stActions.Location"), System.Drawing.Point)
        Me.stActions.Name = "stActions"
        Me.stActions.OcxState = CType(resources.GetObject("stActions.OcxState"), System.Windows.Forms.AxHost.State)
        Me.stActions.RightToLeft = CType(resources.GetObject("stActions.RightToLeft"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.stActions, CType(resources.GetObject("stActions.ShowHelp"), Boolean))
        Me.stActions.Size = CType(resources.GetObject("stActions.Size"), System.Drawing.Size)
        Me.stActions.TabIndex = CType(resources.GetObject("stActions.TabIndex"), Integer)
        Me.stActions.Text = resources.GetString("stActions.Text")
        Me.stActions.Visible = CType(resources.GetObject("stActions.Visible"), Boolean)
        '
        'stComponents
        '
        Me.stComponents.AccessibleDescription = resources.GetString("stComponents.AccessibleDescription")
        Me.stComponents.AccessibleName = resources.GetString("stComponents.AccessibleName")
        Me.stComponents.Anchor = CType(resources.GetObject("stComponents.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stComponents.BackgroundImage = CType(resources.GetObject("stComponents.BackgroundImage"), System.Drawing.Image)
        Me.stComponents.Dock = CType(resources.GetObject("stComponents.Dock"), System.Windows.Forms.DockStyle)
        Me.HelpProvider1.SetHelpKeyword(Me.stComponents, resources.GetString("stComponents.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.stComponents, CType(resources.GetObject("stComponents.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.stComponents, resources.GetString("stComponents.HelpString"))
        Me.stComponents.ImeMode = CType(resources.GetObject("stComponents.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stComponents.Location = CType(resources.GetObject("stComponents.Location"), System.Drawing.Point)
        Me.stComponents.Name = "stComponents"
        Me.stComponents.OcxState = CType(resources.GetObject("stComponents.OcxState"), System.Windows.Forms.AxHost.State)
        Me.stComponents.RightToLeft = CType(resources.GetObject("stComponents.RightToLeft"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.stComponents, CType(resources.GetObject("stComponents.ShowHelp"), Boolean))
        Me.stComponents.Size = CType(resources.GetObject("stComponents.Size"), System.Drawing.Size)
        Me.stComponents.TabIndex = CType(resources.GetObject("stComponents.TabIndex"), Integer)
        Me.stComponents.Text = resources.GetString("stComponents.Text")
        Me.stComponents.Visible = CType(resources.GetObject("stComponents.Visible"), Boolean)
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
        Me.HelpProvider1.SetHelpNavigator(Me.btHelp, CType(resources.GetObject("btHelp.HelpNavigator"), System.Windows.Forms.HelpNavigator))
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
        'btClose
        '
        Me.btClose.AccessibleDescription = ""
        Me.btClose.AccessibleName = ""
        Me.btClose.Anchor = CType(resources.GetObject("btClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btClose.BackgroundImage = CType(resources.GetObject("btClose.BackgroundImage"), System.Drawing.Image)
        Me.btClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btClose.Dock = CType(resources.GetObject("btClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btClose.Enabled = CType(resources.GetObject("btClose.Enabled"), Boolean)
        Me.btClose.FlatStyle = CType(resources.GetObject("btClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btClose.Font = CType(resources.GetObject("btClose.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.btClose, CType(resources.GetObject("btClose.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.btClose.Image = CType(resources.GetObject("btClose.Image"), System.Drawing.Image)
        Me.btClose.ImageAlign = CType(resources.GetObject("btClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btClose.ImageIndex = CType(resources.GetObject("btClose.ImageIndex"), Integer)
        Me.btClose.ImeMode = CType(resources.GetObject("btClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btClose.Location = CType(resources.GetObject("btClose.Location"), System.Drawing.Point)
        Me.btClose.Name = "btClose"
        Me.btClose.RightToLeft = CType(resources.GetObject("btClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btClose, CType(resources.GetObject("btClose.ShowHelp"), Boolean))
        Me.btClose.Size = CType(resources.GetObject("btClose.Size"), System.Drawing.Size)
        Me.btClose.TabIndex = CType(resources.GetObject("btClose.TabIndex"), Integer)
        Me.btClose.Text = resources.GetString("btClose.Text")
        Me.btClose.TextAlign = CType(resources.GetObject("btClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btClose.Visible = CType(resources.GetObject("btClose.Visible"), Boolean)
        '
        'btAdd
        '
        Me.btAdd.AccessibleDescription = ""
        Me.btAdd.AccessibleName = ""
        Me.btAdd.Anchor = CType(resources.GetObject("btAdd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btAdd.BackgroundImage = CType(resources.GetObject("btAdd.BackgroundImage"), System.Drawing.Image)
        Me.btAdd.Dock = CType(resources.GetObject("btAdd.Dock"), System.Windows.Forms.DockStyle)
        Me.btAdd.Enabled = CType(resources.GetObject("btAdd.Enabled"), Boolean)
        Me.btAdd.FlatStyle = CType(resources.GetObject("btAdd.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btAdd.Font = CType(resources.GetObject("btAdd.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.btAdd, CType(resources.GetObject("btAdd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.btAdd.Image = CType(resources.GetObject("btAdd.Image"), System.Drawing.Image)
        Me.btAdd.ImageAlign = CType(resources.GetObject("btAdd.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btAdd.ImageIndex = CType(resources.GetObject("btAdd.ImageIndex"), Integer)
        Me.btAdd.ImeMode = CType(resources.GetObject("btAdd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btAdd.Location = CType(resources.GetObject("btAdd.Location"), System.Drawing.Point)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.RightToLeft = CType(resources.GetObject("btAdd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btAdd, CType(resources.GetObject("btAdd.ShowHelp"), Boolean))
        Me.btAdd.Size = CType(resources.GetObject("btAdd.Size"), System.Drawing.Size)
        Me.btAdd.TabIndex = CType(resources.GetObject("btAdd.TabIndex"), Integer)
        Me.btAdd.Text = resources.GetString("btAdd.Text")
        Me.btAdd.TextAlign = CType(resources.GetObject("btAdd.TextAlign"), System.Drawing.ContentAlignment)
        Me.btAdd.Visible = CType(resources.GetObject("btAdd.Visible"), Boolean)
        '
        'ilCheckMarks
        '
        Me.ilCheckMarks.ImageSize = CType(resources.GetObject("ilCheckMarks.ImageSize"), System.Drawing.Size)
        Me.ilCheckMarks.ImageStream = CType(resources.GetObject("ilCheckMarks.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilCheckMarks.TransparentColor = System.Drawing.Color.Silver
        '
        'btRemove
        '
        Me.btRemove.AccessibleDescription = ""
        Me.btRemove.AccessibleName = ""
        Me.btRemove.Anchor = CType(resources.GetObject("btRemove.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btRemove.BackgroundImage = CType(resources.GetObject("btRemove.BackgroundImage"), System.Drawing.Image)
        Me.btRemove.Dock = CType(resources.GetObject("btRemove.Dock"), System.Windows.Forms.DockStyle)
        Me.btRemove.Enabled = CType(resources.GetObject("btRemove.Enabled"), Boolean)
        Me.btRemove.FlatStyle = CType(resources.GetObject("btRemove.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btRemove.Font = CType(resources.GetObject("btRemove.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.btRemove, CType(resources.GetObject("btRemove.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.btRemove.Image = CType(resources.GetObject("btRemove.Image"), System.Drawing.Image)
        Me.btRemove.ImageAlign = CType(resources.GetObject("btRemove.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btRemove.ImageIndex = CType(resources.GetObject("btRemove.ImageIndex"), Integer)
        Me.btRemove.ImeMode = CType(resources.GetObject("btRemove.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btRemove.Location = CType(resources.GetObject("btRemove.Location"), System.Drawing.Point)
        Me.btRemove.Name = "btRemove"
        Me.btRemove.RightToLeft = CType(resources.GetObject("btRemove.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btRemove, CType(resources.GetObject("btRemove.ShowHelp"), Boolean))
        Me.btRemove.Size = CType(resources.GetObject("btRemove.Size"), System.Drawing.Size)
        Me.btRemove.TabIndex = CType(resources.GetObject("btRemove.TabIndex"), Integer)
        Me.btRemove.Text = resources.GetString("btRemove.Text")
        Me.btRemove.TextAlign = CType(resources.GetObject("btRemove.TextAlign"), System.Drawing.ContentAlignment)
        Me.btRemove.Visible = CType(resources.GetObject("btRemove.Visible"), Boolean)
        '
        'ilCheckBoxes
        '
        Me.ilCheckBoxes.ImageSize = CType(resources.GetObject("ilCheckBoxes.ImageSize"), System.Drawing.Size)
        Me.ilCheckBoxes.ImageStream = CType(resources.GetObject("ilCheckBoxes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilCheckBoxes.TransparentColor = System.Drawing.Color.Yellow
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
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
        'frmLanguageSwitching
        '
        Me.AcceptButton = Me.btClose
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btClose
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btInvert)
        Me.Controls.Add(Me.btNone)
        Me.Controls.Add(Me.btAll)
        Me.Controls.Add(Me.btRemove)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btAdd)
        Me.Controls.Add(Me.stComponents)
        Me.Controls.Add(Me.stActions)
        Me.Controls.Add(Me.lblComponents)
        Me.Controls.Add(Me.lblActions)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Runtime_Language_Switching_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmLanguageSwitching"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.stActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stComponents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

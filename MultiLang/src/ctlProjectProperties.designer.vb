Partial Class ctlProjectProperties
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tbCommentPrefix As System.Windows.Forms.TextBox
    Friend WithEvents tbMlHide As System.Windows.Forms.TextBox
    Friend WithEvents lblCommentTitle As System.Windows.Forms.Label
    Friend WithEvents chkAlwaysScanControls As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlwaysScanSourceCode As System.Windows.Forms.CheckBox
    Friend WithEvents gbRuntimeSupport As System.Windows.Forms.GroupBox
    Friend WithEvents rbNative As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlternative As System.Windows.Forms.RadioButton
    Friend WithEvents chkFlatList As System.Windows.Forms.CheckBox
    Friend WithEvents chkScanInitComp As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlProjectProperties))
        Me.tbCommentPrefix = New System.Windows.Forms.TextBox
        Me.tbMlHide = New System.Windows.Forms.TextBox
        Me.lblCommentTitle = New System.Windows.Forms.Label
        Me.chkAlwaysScanControls = New System.Windows.Forms.CheckBox
        Me.chkAlwaysScanSourceCode = New System.Windows.Forms.CheckBox
        Me.chkFlatList = New System.Windows.Forms.CheckBox
        Me.gbRuntimeSupport = New System.Windows.Forms.GroupBox
        Me.rbAlternative = New System.Windows.Forms.RadioButton
        Me.rbNative = New System.Windows.Forms.RadioButton
        Me.chkScanInitComp = New System.Windows.Forms.CheckBox
        Me.gbRuntimeSupport.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbCommentPrefix
        '
        Me.tbCommentPrefix.AccessibleDescription = resources.GetString("tbCommentPrefix.AccessibleDescription")
        Me.tbCommentPrefix.AccessibleName = resources.GetString("tbCommentPrefix.AccessibleName")
        Me.tbCommentPrefix.Anchor = CType(resources.GetObject("tbCommentPrefix.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tbCommentPrefix.AutoSize = CType(resources.GetObject("tbCommentPrefix.AutoSize"), Boolean)
        Me.tbCommentPrefix.BackgroundImage = CType(resources.GetObject("tbCommentPrefix.BackgroundImage"), System.Drawing.Image)
        Me.tbCommentPrefix.Dock = CType(resources.GetObject("tbCommentPrefix.Dock"), System.Windows.Forms.DockStyle)
        Me.tbCommentPrefix.Enabled = CType(resources.GetObject("tbCommentPrefix.Enabled"), Boolean)
        Me.tbCommentPrefix.Font = CType(resources.GetObject("tbCommentPrefix.Font"), System.Drawing.Font)
        Me.tbCommentPrefix.ImeMode = CType(resources.GetObject("tbCommentPrefix.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tbCommentPrefix.Location = CType(resources.GetObject("tbCommentPrefix.Location"), System.Drawing.Point)
        Me.tbCommentPrefix.MaxLength = CType(resources.GetObject("tbCommentPrefix.MaxLength"), Integer)
        Me.tbCommentPrefix.Multiline = CType(resources.GetObject("tbCommentPrefix.Multiline"), Boolean)
        Me.tbCommentPrefix.Name = "tbCommentPrefix"
        Me.tbCommentPrefix.PasswordChar = CType(resources.GetObject("tbCommentPrefix.PasswordChar"), Char)
        Me.tbCommentPrefix.ReadOnly = True
        Me.tbCommentPrefix.RightToLeft = CType(resources.GetObject("tbCommentPrefix.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tbCommentPrefix.ScrollBars = CType(resources.GetObject("tbCommentPrefix.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.tbCommentPrefix.Size = CType(resources.GetObject("tbCommentPrefix.Size"), System.Drawing.Size)
        Me.tbCommentPrefix.TabIndex = CType(resources.GetObject("tbCommentPrefix.TabIndex"), Integer)
        Me.tbCommentPrefix.Text = resources.GetString("tbCommentPrefix.Text")
        Me.tbCommentPrefix.TextAlign = CType(resources.GetObject("tbCommentPrefix.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.tbCommentPrefix.Visible = CType(resources.GetObject("tbCommentPrefix.Visible"), Boolean)
        Me.tbCommentPrefix.WordWrap = CType(resources.GetObject("tbCommentPrefix.WordWrap"), Boolean)
        '
        'tbMlHide
        '
        Me.tbMlHide.AccessibleDescription = resources.GetString("tbMlHide.AccessibleDescription")
        Me.tbMlHide.AccessibleName = resources.GetString("tbMlHide.AccessibleName")
        Me.tbMlHide.Anchor = CType(resources.GetObject("tbMlHide.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tbMlHide.AutoSize = CType(resources.GetObject("tbMlHide.AutoSize"), Boolean)
        Me.tbMlHide.BackgroundImage = CType(resources.GetObject("tbMlHide.BackgroundImage"), System.Drawing.Image)
        Me.tbMlHide.Dock = CType(resources.GetObject("tbMlHide.Dock"), System.Windows.Forms.DockStyle)
        Me.tbMlHide.Enabled = CType(resources.GetObject("tbMlHide.Enabled"), Boolean)
        Me.tbMlHide.Font = CType(resources.GetObject("tbMlHide.Font"), System.Drawing.Font)
        Me.tbMlHide.ImeMode = CType(resources.GetObject("tbMlHide.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tbMlHide.Location = CType(resources.GetObject("tbMlHide.Location"), System.Drawing.Point)
        Me.tbMlHide.MaxLength = CType(resources.GetObject("tbMlHide.MaxLength"), Integer)
        Me.tbMlHide.Multiline = CType(resources.GetObject("tbMlHide.Multiline"), Boolean)
        Me.tbMlHide.Name = "tbMlHide"
        Me.tbMlHide.PasswordChar = CType(resources.GetObject("tbMlHide.PasswordChar"), Char)
        Me.tbMlHide.RightToLeft = CType(resources.GetObject("tbMlHide.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tbMlHide.ScrollBars = CType(resources.GetObject("tbMlHide.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.tbMlHide.Size = CType(resources.GetObject("tbMlHide.Size"), System.Drawing.Size)
        Me.tbMlHide.TabIndex = CType(resources.GetObject("tbMlHide.TabIndex"), Integer)
        Me.tbMlHide.Text = resources.GetString("tbMlHide.Text")
        Me.tbMlHide.TextAlign = CType(resources.GetObject("tbMlHide.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.tbMlHide.Visible = CType(resources.GetObject("tbMlHide.Visible"), Boolean)
        Me.tbMlHide.WordWrap = CType(resources.GetObject("tbMlHide.WordWrap"), Boolean)
        '
        'lblCommentTitle
        '
        Me.lblCommentTitle.AccessibleDescription = resources.GetString("lblCommentTitle.AccessibleDescription")
        Me.lblCommentTitle.AccessibleName = resources.GetString("lblCommentTitle.AccessibleName")
        Me.lblCommentTitle.Anchor = CType(resources.GetObject("lblCommentTitle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblCommentTitle.AutoSize = CType(resources.GetObject("lblCommentTitle.AutoSize"), Boolean)
        Me.lblCommentTitle.Dock = CType(resources.GetObject("lblCommentTitle.Dock"), System.Windows.Forms.DockStyle)
        Me.lblCommentTitle.Enabled = CType(resources.GetObject("lblCommentTitle.Enabled"), Boolean)
        Me.lblCommentTitle.Font = CType(resources.GetObject("lblCommentTitle.Font"), System.Drawing.Font)
        Me.lblCommentTitle.Image = CType(resources.GetObject("lblCommentTitle.Image"), System.Drawing.Image)
        Me.lblCommentTitle.ImageAlign = CType(resources.GetObject("lblCommentTitle.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblCommentTitle.ImageIndex = CType(resources.GetObject("lblCommentTitle.ImageIndex"), Integer)
        Me.lblCommentTitle.ImeMode = CType(resources.GetObject("lblCommentTitle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblCommentTitle.Location = CType(resources.GetObject("lblCommentTitle.Location"), System.Drawing.Point)
        Me.lblCommentTitle.Name = "lblCommentTitle"
        Me.lblCommentTitle.RightToLeft = CType(resources.GetObject("lblCommentTitle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblCommentTitle.Size = CType(resources.GetObject("lblCommentTitle.Size"), System.Drawing.Size)
        Me.lblCommentTitle.TabIndex = CType(resources.GetObject("lblCommentTitle.TabIndex"), Integer)
        Me.lblCommentTitle.Text = resources.GetString("lblCommentTitle.Text")
        Me.lblCommentTitle.TextAlign = CType(resources.GetObject("lblCommentTitle.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblCommentTitle.Visible = CType(resources.GetObject("lblCommentTitle.Visible"), Boolean)
        '
        'chkAlwaysScanControls
        '
        Me.chkAlwaysScanControls.AccessibleDescription = resources.GetString("chkAlwaysScanControls.AccessibleDescription")
        Me.chkAlwaysScanControls.AccessibleName = resources.GetString("chkAlwaysScanControls.AccessibleName")
        Me.chkAlwaysScanControls.Anchor = CType(resources.GetObject("chkAlwaysScanControls.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkAlwaysScanControls.Appearance = CType(resources.GetObject("chkAlwaysScanControls.Appearance"), System.Windows.Forms.Appearance)
        Me.chkAlwaysScanControls.BackgroundImage = CType(resources.GetObject("chkAlwaysScanControls.BackgroundImage"), System.Drawing.Image)
        Me.chkAlwaysScanControls.CheckAlign = CType(resources.GetObject("chkAlwaysScanControls.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkAlwaysScanControls.Checked = True
        Me.chkAlwaysScanControls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlwaysScanControls.Dock = CType(resources.GetObject("chkAlwaysScanControls.Dock"), System.Windows.Forms.DockStyle)
        Me.chkAlwaysScanControls.Enabled = CType(resources.GetObject("chkAlwaysScanControls.Enabled"), Boolean)
        Me.chkAlwaysScanControls.FlatStyle = CType(resources.GetObject("chkAlwaysScanControls.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkAlwaysScanControls.Font = CType(resources.GetObject("chkAlwaysScanControls.Font"), System.Drawing.Font)
        Me.chkAlwaysScanControls.Image = CType(resources.GetObject("chkAlwaysScanControls.Image"), System.Drawing.Image)
        Me.chkAlwaysScanControls.ImageAlign = CType(resources.GetObject("chkAlwaysScanControls.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkAlwaysScanControls.ImageIndex = CType(resources.GetObject("chkAlwaysScanControls.ImageIndex"), Integer)
        Me.chkAlwaysScanControls.ImeMode = CType(resources.GetObject("chkAlwaysScanControls.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkAlwaysScanControls.Location = CType(resources.GetObject("chkAlwaysScanControls.Location"), System.Drawing.Point)
        Me.chkAlwaysScanControls.Name = "chkAlwaysScanControls"
        Me.chkAlwaysScanControls.RightToLeft = CType(resources.GetObject("chkAlwaysScanControls.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkAlwaysScanControls.Size = CType(resources.GetObject("chkAlwaysScanControls.Size"), System.Drawing.Size)
        Me.chkAlwaysScanControls.TabIndex = CType(resources.GetObject("chkAlwaysScanControls.TabIndex"), Integer)
        Me.chkAlwaysScanControls.Text = resources.GetString("chkAlwaysScanControls.Text")
        Me.chkAlwaysScanControls.TextAlign = CType(resources.GetObject("chkAlwaysScanControls.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkAlwaysScanControls.Visible = CType(resources.GetObject("chkAlwaysScanControls.Visible"), Boolean)
        '
        'chkAlwaysScanSourceCode
        '
        Me.chkAlwaysScanSourceCode.AccessibleDescription = resources.GetString("chkAlwaysScanSourceCode.AccessibleDescription")
        Me.chkAlwaysScanSourceCode.AccessibleName = resources.GetString("chkAlwaysScanSourceCode.AccessibleName")
        Me.chkAlwaysScanSourceCode.Anchor = CType(resources.GetObject("chkAlwaysScanSourceCode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkAlwaysScanSourceCode.Appearance = CType(resources.GetObject("chkAlwaysScanSourceCode.Appearance"), System.Windows.Forms.Appearance)
        Me.chkAlwaysScanSourceCode.BackgroundImage = CType(resources.GetObject("chkAlwaysScanSourceCode.BackgroundImage"), System.Drawing.Image)
        Me.chkAlwaysScanSourceCode.CheckAlign = CType(resources.GetObject("chkAlwaysScanSourceCode.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkAlwaysScanSourceCode.Checked = True
        Me.chkAlwaysScanSourceCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlwaysScanSourceCode.Dock = CType(resources.GetObject("chkAlwaysScanSourceCode.Dock"), System.Windows.Forms.DockStyle)
        Me.chkAlwaysScanSourceCode.Enabled = CType(resources.GetObject("chkAlwaysScanSourceCode.Enabled"), Boolean)
        Me.chkAlwaysScanSourceCode.FlatStyle = CType(resources.GetObject("chkAlwaysScanSourceCode.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkAlwaysScanSourceCode.Font = CType(resources.GetObject("chkAlwaysScanSourceCode.Font"), System.Drawing.Font)
        Me.chkAlwaysScanSourceCode.Image = CType(resources.GetObject("chkAlwaysScanSourceCode.Image"), System.Drawing.Image)
        Me.chkAlwaysScanSourceCode.ImageAlign = CType(resources.GetObject("chkAlwaysScanSourceCode.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkAlwaysScanSourceCode.ImageIndex = CType(resources.GetObject("chkAlwaysScanSourceCode.ImageIndex"), Integer)
        Me.chkAlwaysScanSourceCode.ImeMode = CType(resources.GetObject("chkAlwaysScanSourceCode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkAlwaysScanSourceCode.Location = CType(resources.GetObject("chkAlwaysScanSourceCode.Location"), System.Drawing.Point)
        Me.chkAlwaysScanSourceCode.Name = "chkAlwaysScanSourceCode"
        Me.chkAlwaysScanSourceCode.RightToLeft = CType(resources.GetObject("chkAlwaysScanSourceCode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkAlwaysScanSourceCode.Size = CType(resources.GetObject("chkAlwaysScanSourceCode.Size"), System.Drawing.Size)
        Me.chkAlwaysScanSourceCode.TabIndex = CType(resources.GetObject("chkAlwaysScanSourceCode.TabIndex"), Integer)
        Me.chkAlwaysScanSourceCode.Text = resources.GetString("chkAlwaysScanSourceCode.Text")
        Me.chkAlwaysScanSourceCode.TextAlign = CType(resources.GetObject("chkAlwaysScanSourceCode.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkAlwaysScanSourceCode.Visible = CType(resources.GetObject("chkAlwaysScanSourceCode.Visible"), Boolean)
        '
        'chkFlatList
        '
        Me.chkFlatList.AccessibleDescription = resources.GetString("chkFlatList.AccessibleDescription")
        Me.chkFlatList.AccessibleName = resources.GetString("chkFlatList.AccessibleName")
        Me.chkFlatList.Anchor = CType(resources.GetObject("chkFlatList.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkFlatList.Appearance = CType(resources.GetObject("chkFlatList.Appearance"), System.Windows.Forms.Appearance)
        Me.chkFlatList.BackgroundImage = CType(resources.GetObject("chkFlatList.BackgroundImage"), System.Drawing.Image)
        Me.chkFlatList.CheckAlign = CType(resources.GetObject("chkFlatList.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkFlatList.Checked = True
        Me.chkFlatList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFlatList.Dock = CType(resources.GetObject("chkFlatList.Dock"), System.Windows.Forms.DockStyle)
        Me.chkFlatList.Enabled = CType(resources.GetObject("chkFlatList.Enabled"), Boolean)
        Me.chkFlatList.FlatStyle = CType(resources.GetObject("chkFlatList.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkFlatList.Font = CType(resources.GetObject("chkFlatList.Font"), System.Drawing.Font)
        Me.chkFlatList.Image = CType(resources.GetObject("chkFlatList.Image"), System.Drawing.Image)
        Me.chkFlatList.ImageAlign = CType(resources.GetObject("chkFlatList.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkFlatList.ImageIndex = CType(resources.GetObject("chkFlatList.ImageIndex"), Integer)
        Me.chkFlatList.ImeMode = CType(resources.GetObject("chkFlatList.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkFlatList.Location = CType(resources.GetObject("chkFlatList.Location"), System.Drawing.Point)
        Me.chkFlatList.Name = "chkFlatList"
        Me.chkFlatList.RightToLeft = CType(resources.GetObject("chkFlatList.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkFlatList.Size = CType(resources.GetObject("chkFlatList.Size"), System.Drawing.Size)
        Me.chkFlatList.TabIndex = CType(resources.GetObject("chkFlatList.TabIndex"), Integer)
        Me.chkFlatList.Text = resources.GetString("chkFlatList.Text")
        Me.chkFlatList.TextAlign = CType(resources.GetObject("chkFlatList.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkFlatList.Visible = CType(resources.GetObject("chkFlatList.Visible"), Boolean)
        '
        'gbRuntimeSupport
        '
        Me.gbRuntimeSupport.AccessibleDescription = resources.GetString("gbRuntimeSupport.AccessibleDescription")
        Me.gbRuntimeSupport.AccessibleName = resources.GetString("gbRuntimeSupport.AccessibleName")
        Me.gbRuntimeSupport.Anchor = CType(resources.GetObject("gbRuntimeSupport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.gbRuntimeSupport.BackgroundImage = CType(resources.GetObject("gbRuntimeSupport.BackgroundImage"), System.Drawing.Image)
        Me.gbRuntimeSupport.Controls.Add(Me.rbAlternative)
        Me.gbRuntimeSupport.Controls.Add(Me.rbNative)
        Me.gbRuntimeSupport.Dock = CType(resources.GetObject("gbRuntimeSupport.Dock"), System.Windows.Forms.DockStyle)
        Me.gbRuntimeSupport.Enabled = CType(resources.GetObject("gbRuntimeSupport.Enabled"), Boolean)
        Me.gbRuntimeSupport.Font = CType(resources.GetObject("gbRuntimeSupport.Font"), System.Drawing.Font)
        Me.gbRuntimeSupport.ImeMode = CType(resources.GetObject("gbRuntimeSupport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.gbRuntimeSupport.Location = CType(resources.GetObject("gbRuntimeSupport.Location"), System.Drawing.Point)
        Me.gbRuntimeSupport.Name = "gbRuntimeSupport"
        Me.gbRuntimeSupport.RightToLeft = CType(resources.GetObject("gbRuntimeSupport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.gbRuntimeSupport.Size = CType(resources.GetObject("gbRuntimeSupport.Size"), System.Drawing.Size)
        Me.gbRuntimeSupport.TabIndex = CType(resources.GetObject("gbRuntimeSupport.TabIndex"), Integer)
        Me.gbRuntimeSupport.TabStop = False
        Me.gbRuntimeSupport.Text = resources.GetString("gbRuntimeSupport.Text")
        Me.gbRuntimeSupport.Visible = CType(resources.GetObject("gbRuntimeSupport.Visible"), Boolean)
        '
        'rbAlternative
        '
        Me.rbAlternative.AccessibleDescription = resources.GetString("rbAlternative.AccessibleDescription")
        Me.rbAlternative.AccessibleName = resources.GetString("rbAlternative.AccessibleName")
        Me.rbAlternative.Anchor = CType(resources.GetObject("rbAlternative.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbAlternative.Appearance = CType(resources.GetObject("rbAlternative.Appearance"), System.Windows.Forms.Appearance)
        Me.rbAlternative.BackgroundImage = CType(resources.GetObject("rbAlternative.BackgroundImage"), System.Drawing.Image)
        Me.rbAlternative.CheckAlign = CType(resources.GetObject("rbAlternative.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbAlternative.Dock = CType(resources.GetObject("rbAlternative.Dock"), System.Windows.Forms.DockStyle)
        Me.rbAlternative.Enabled = CType(resources.GetObject("rbAlternative.Enabled"), Boolean)
        Me.rbAlternative.FlatStyle = CType(resources.GetObject("rbAlternative.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbAlternative.Font = CType(resources.GetObject("rbAlternative.Font"), System.Drawing.Font)
        Me.rbAlternative.Image = CType(resources.GetObject("rbAlternative.Image"), System.Drawing.Image)
        Me.rbAlternative.ImageAlign = CType(resources.GetObject("rbAlternative.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbAlternative.ImageIndex = CType(resources.GetObject("rbAlternative.ImageIndex"), Integer)
        Me.rbAlternative.ImeMode = CType(resources.GetObject("rbAlternative.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbAlternative.Location = CType(resources.GetObject("rbAlternative.Location"), System.Drawing.Point)
        Me.rbAlternative.Name = "rbAlternative"
        Me.rbAlternative.RightToLeft = CType(resources.GetObject("rbAlternative.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rbAlternative.Size = CType(resources.GetObject("rbAlternative.Size"), System.Drawing.Size)
        Me.rbAlternative.TabIndex = CType(resources.GetObject("rbAlternative.TabIndex"), Integer)
        Me.rbAlternative.Text = resources.GetString("rbAlternative.Text")
        Me.rbAlternative.TextAlign = CType(resources.GetObject("rbAlternative.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbAlternative.Visible = CType(resources.GetObject("rbAlternative.Visible"), Boolean)
        '
        'rbNative
        '
        Me.rbNative.AccessibleDescription = resources.GetString("rbNative.AccessibleDescription")
        Me.rbNative.AccessibleName = resources.GetString("rbNative.AccessibleName")
        Me.rbNative.Anchor = CType(resources.GetObject("rbNative.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbNative.Appearance = CType(resources.GetObject("rbNative.Appearance"), System.Windows.Forms.Appearance)
        Me.rbNative.BackgroundImage = CType(resources.GetObject("rbNative.BackgroundImage"), System.Drawing.Image)
        Me.rbNative.CheckAlign = CType(resources.GetObject("rbNative.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbNative.Dock = CType(resources.GetObject("rbNative.Dock"), System.Windows.Forms.DockStyle)
        Me.rbNative.Enabled = CType(resources.GetObject("rbNative.Enabled"), Boolean)
        Me.rbNative.FlatStyle = CType(resources.GetObject("rbNative.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbNative.Font = CType(resources.GetObject("rbNative.Font"), System.Drawing.Font)
        Me.rbNative.Image = CType(resources.GetObject("rbNative.Image"), System.Drawing.Image)
        Me.rbNative.ImageAlign = CType(resources.GetObject("rbNative.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbNative.ImageIndex = CType(resources.GetObject("rbNative.ImageIndex"), Integer)
        Me.rbNative.ImeMode = CType(resources.GetObject("rbNative.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbNative.Location = CType(resources.GetObject("rbNative.Location"), System.Drawing.Point)
        Me.rbNative.Name = "rbNative"
        Me.rbNative.RightToLeft = CType(resources.GetObject("rbNative.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rbNative.Size = CType(resources.GetObject("rbNative.Size"), System.Drawing.Size)
        Me.rbNative.TabIndex = CType(resources.GetObject("rbNative.TabIndex"), Integer)
        Me.rbNative.Text = resources.GetString("rbNative.Text")
        Me.rbNative.TextAlign = CType(resources.GetObject("rbNative.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbNative.Visible = CType(resources.GetObject("rbNative.Visible"), Boolean)
        '
        'chkScanInitComp
        '
        Me.chkScanInitComp.AccessibleDescription = resources.GetString("chkScanInitComp.AccessibleDescription")
        Me.chkScanInitComp.AccessibleName = resources.GetString("chkScanInitComp.AccessibleName")
        Me.chkScanInitComp.Anchor = CType(resources.GetObject("chkScanInitComp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkScanInitComp.Appearance = CType(resources.GetObject("chkScanInitComp.Appearance"), System.Windows.Forms.Appearance)
        Me.chkScanInitComp.BackgroundImage = CType(resources.GetObject("chkScanInitComp.BackgroundImage"), System.Drawing.Image)
        Me.chkScanInitComp.CheckAlign = CType(resources.GetObject("chkScanInitComp.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkScanInitComp.Checked = True
        Me.chkScanInitComp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScanInitComp.Dock = CType(resources.GetObject("chkScanInitComp.Dock"), System.Windows.Forms.DockStyle)
        Me.chkScanInitComp.Enabled = CType(resources.GetObject("chkScanInitComp.Enabled"), Boolean)
        Me.chkScanInitComp.FlatStyle = CType(resources.GetObject("chkScanInitComp.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkScanInitComp.Font = CType(resources.GetObject("chkScanInitComp.Font"), System.Drawing.Font)
        Me.chkScanInitComp.Image = CType(resources.GetObject("chkScanInitComp.Image"), System.Drawing.Image)
        Me.chkScanInitComp.ImageAlign = CType(resources.GetObject("chkScanInitComp.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkScanInitComp.ImageIndex = CType(resources.GetObject("chkScanInitComp.ImageIndex"), Integer)
        Me.chkScanInitComp.ImeMode = CType(resources.GetObject("chkScanInitComp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkScanInitComp.Location = CType(resources.GetObject("chkScanInitComp.Location"), System.Drawing.Point)
        Me.chkScanInitComp.Name = "chkScanInitComp"
        Me.chkScanInitComp.RightToLeft = CType(resources.GetObject("chkScanInitComp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkScanInitComp.Size = CType(resources.GetObject("chkScanInitComp.Size"), System.Drawing.Size)
        Me.chkScanInitComp.TabIndex = CType(resources.GetObject("chkScanInitComp.TabIndex"), Integer)
        Me.chkScanInitComp.Text = resources.GetString("chkScanInitComp.Text")
        Me.chkScanInitComp.TextAlign = CType(resources.GetObject("chkScanInitComp.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkScanInitComp.Visible = CType(resources.GetObject("chkScanInitComp.Visible"), Boolean)
        '
        'ctlProjectProperties
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.chkScanInitComp)
        Me.Controls.Add(Me.gbRuntimeSupport)
        Me.Controls.Add(Me.chkFlatList)
        Me.Controls.Add(Me.tbCommentPrefix)
        Me.Controls.Add(Me.tbMlHide)
        Me.Controls.Add(Me.lblCommentTitle)
        Me.Controls.Add(Me.chkAlwaysScanControls)
        Me.Controls.Add(Me.chkAlwaysScanSourceCode)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "ctlProjectProperties"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.gbRuntimeSupport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

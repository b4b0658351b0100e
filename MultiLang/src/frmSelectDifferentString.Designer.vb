Partial Class frmSelectDifferentString
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents lblComponentCaption As System.Windows.Forms.Label
	Friend WithEvents lblPropertyCaption As System.Windows.Forms.Label
	Friend WithEvents lblStringID As System.Windows.Forms.Label
	Friend WithEvents lblProperty As System.Windows.Forms.Label
	Friend WithEvents lblComponent As System.Windows.Forms.Label
	Friend WithEvents lblStringIDCaption As System.Windows.Forms.Label
	Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents btHelp As System.Windows.Forms.Button
	Friend WithEvents btOK As System.Windows.Forms.Button
	Friend WithEvents btCancel As System.Windows.Forms.Button
	Friend WithEvents ilUpDown As System.Windows.Forms.ImageList
    Friend WithEvents stStrings As AxSftTree.AxSftTree
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSelectDifferentString))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblComponentCaption = New System.Windows.Forms.Label
        Me.lblPropertyCaption = New System.Windows.Forms.Label
        Me.lblStringID = New System.Windows.Forms.Label
        Me.lblProperty = New System.Windows.Forms.Label
        Me.lblComponent = New System.Windows.Forms.Label
        Me.lblStringIDCaption = New System.Windows.Forms.Label
        Me.lblSelect = New System.Windows.Forms.Label
        Me.stStrings = New AxSftTree.AxSftTree
        Me.btHelp = New System.Windows.Forms.Button
        Me.btOK = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.ilUpDown = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.stStrings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AccessibleDescription = ""
        Me.lblTitle.AccessibleName = ""
        Me.lblTitle.Anchor = CType(resources.GetObject("lblTitle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoSize = CType(resources.GetObject("lblTitle.AutoSize"), Boolean)
        Me.lblTitle.Dock = CType(resources.GetObject("lblTitle.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTitle.Enabled = CType(resources.GetObject("lblTitle.Enabled"), Boolean)
        Me.lblTitle.Font = CType(resources.GetObject("lblTitle.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblTitle, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblTitle, CType(resources.GetObject("lblTitle.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblTitle, "")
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
        'lblComponentCaption
        '
        Me.lblComponentCaption.AccessibleDescription = ""
        Me.lblComponentCaption.AccessibleName = ""
        Me.lblComponentCaption.Anchor = CType(resources.GetObject("lblComponentCaption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblComponentCaption.AutoSize = CType(resources.GetObject("lblComponentCaption.AutoSize"), Boolean)
        Me.lblComponentCaption.Dock = CType(resources.GetObject("lblComponentCaption.Dock"), System.Windows.Forms.DockStyle)
        Me.lblComponentCaption.Enabled = CType(resources.GetObject("lblComponentCaption.Enabled"), Boolean)
        Me.lblComponentCaption.Font = CType(resources.GetObject("lblComponentCaption.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblComponentCaption, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblComponentCaption, CType(resources.GetObject("lblComponentCaption.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblComponentCaption, "")
        Me.lblComponentCaption.Image = CType(resources.GetObject("lblComponentCaption.Image"), System.Drawing.Image)
        Me.lblComponentCaption.ImageAlign = CType(resources.GetObject("lblComponentCaption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblComponentCaption.ImageIndex = CType(resources.GetObject("lblComponentCaption.ImageIndex"), Integer)
        Me.lblComponentCaption.ImeMode = CType(resources.GetObject("lblComponentCaption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblComponentCaption.Location = CType(resources.GetObject("lblComponentCaption.Location"), System.Drawing.Point)
        Me.lblComponentCaption.Name = "lblComponentCaption"
        Me.lblComponentCaption.RightToLeft = CType(resources.GetObject("lblComponentCaption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblComponentCaption, CType(resources.GetObject("lblComponentCaption.ShowHelp"), Boolean))
        Me.lblComponentCaption.Size = CType(resources.GetObject("lblComponentCaption.Size"), System.Drawing.Size)
        Me.lblComponentCaption.TabIndex = CType(resources.GetObject("lblComponentCaption.TabIndex"), Integer)
        Me.lblComponentCaption.Text = resources.GetString("lblComponentCaption.Text")
        Me.lblComponentCaption.TextAlign = CType(resources.GetObject("lblComponentCaption.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblComponentCaption.Visible = CType(resources.GetObject("lblComponentCaption.Visible"), Boolean)
        '
        'lblPropertyCaption
        '
        Me.lblPropertyCaption.AccessibleDescription = ""
        Me.lblPropertyCaption.AccessibleName = ""
        Me.lblPropertyCaption.Anchor = CType(resources.GetObject("lblPropertyCaption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblPropertyCaption.AutoSize = CType(resources.GetObject("lblPropertyCaption.AutoSize"), Boolean)
        Me.lblPropertyCaption.Dock = CType(resources.GetObject("lblPropertyCaption.Dock"), System.Windows.Forms.DockStyle)
        Me.lblPropertyCaption.Enabled = CType(resources.GetObject("lblPropertyCaption.Enabled"), Boolean)
        Me.lblPropertyCaption.Font = CType(resources.GetObject("lblPropertyCaption.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblPropertyCaption, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblPropertyCaption, CType(resources.GetObject("lblPropertyCaption.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblPropertyCaption, "")
        Me.lblPropertyCaption.Image = CType(resources.GetObject("lblPropertyCaption.Image"), System.Drawing.Image)
        Me.lblPropertyCaption.ImageAlign = CType(resources.GetObject("lblPropertyCaption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblPropertyCaption.ImageIndex = CType(resources.GetObject("lblPropertyCaption.ImageIndex"), Integer)
        Me.lblPropertyCaption.ImeMode = CType(resources.GetObject("lblPropertyCaption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblPropertyCaption.Location = CType(resources.GetObject("lblPropertyCaption.Location"), System.Drawing.Point)
        Me.lblPropertyCaption.Name = "lblPropertyCaption"
        Me.lblPropertyCaption.RightToLeft = CType(resources.GetObject("lblPropertyCaption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblPropertyCaption, CType(resources.GetObject("lblPropertyCaption.ShowHelp"), Boolean))
        Me.lblPropertyCaption.Size = CType(resources.GetObject("lblPropertyCaption.Size"), System.Drawing.Size)
        Me.lblPropertyCaption.TabIndex = CType(resources.GetObject("lblPropertyCaption.TabIndex"), Integer)
        Me.lblPropertyCaption.Text = resources.GetString("lblPropertyCaption.Text")
        Me.lblPropertyCaption.TextAlign = CType(resources.GetObject("lblPropertyCaption.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblPropertyCaption.Visible = CType(resources.GetObject("lblPropertyCaption.Visible"), Boolean)
        '
        'lblStringID
        '
        Me.lblStringID.AccessibleDescription = ""
        Me.lblStringID.AccessibleName = ""
        Me.lblStringID.Anchor = CType(resources.GetObject("lblStringID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStringID.AutoSize = CType(resources.GetObject("lblStringID.AutoSize"), Boolean)
        Me.lblStringID.BackColor = System.Drawing.SystemColors.Window
        Me.lblStringID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStringID.Dock = CType(resources.GetObject("lblStringID.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStringID.Enabled = CType(resources.GetObject("lblStringID.Enabled"), Boolean)
        Me.lblStringID.Font = CType(resources.GetObject("lblStringID.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblStringID, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblStringID, CType(resources.GetObject("lblStringID.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblStringID, "")
        Me.lblStringID.Image = CType(resources.GetObject("lblStringID.Image"), System.Drawing.Image)
        Me.lblStringID.ImageAlign = CType(resources.GetObject("lblStringID.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStringID.ImageIndex = CType(resources.GetObject("lblStringID.ImageIndex"), Integer)
        Me.lblStringID.ImeMode = CType(resources.GetObject("lblStringID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStringID.Location = CType(resources.GetObject("lblStringID.Location"), System.Drawing.Point)
        Me.lblStringID.Name = "lblStringID"
        Me.lblStringID.RightToLeft = CType(resources.GetObject("lblStringID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblStringID, CType(resources.GetObject("lblStringID.ShowHelp"), Boolean))
        Me.lblStringID.Size = CType(resources.GetObject("lblStringID.Size"), System.Drawing.Size)
        Me.lblStringID.TabIndex = CType(resources.GetObject("lblStringID.TabIndex"), Integer)
        Me.lblStringID.TextAlign = CType(resources.GetObject("lblStringID.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStringID.Visible = CType(resources.GetObject("lblStringID.Visible"), Boolean)
        '
        'lblProperty
        '
        Me.lblProperty.AccessibleDescription = ""
        Me.lblProperty.AccessibleName = ""
        Me.lblProperty.Anchor = CType(resources.GetObject("lblProperty.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProperty.AutoSize = CType(resources.GetObject("lblProperty.AutoSize"), Boolean)
        Me.lblProperty.BackColor = System.Drawing.SystemColors.Window
        Me.lblProperty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProperty.Dock = CType(resources.GetObject("lblProperty.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProperty.Enabled = CType(resources.GetObject("lblProperty.Enabled"), Boolean)
        Me.lblProperty.Font = CType(resources.GetObject("lblProperty.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblProperty, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblProperty, CType(resources.GetObject("lblProperty.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblProperty, "")
        Me.lblProperty.Image = CType(resources.GetObject("lblProperty.Image"), System.Drawing.Image)
        Me.lblProperty.ImageAlign = CType(resources.GetObject("lblProperty.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProperty.ImageIndex = CType(resources.GetObject("lblProperty.ImageIndex"), Integer)
        Me.lblProperty.ImeMode = CType(resources.GetObject("lblProperty.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProperty.Location = CType(resources.GetObject("lblProperty.Location"), System.Drawing.Point)
        Me.lblProperty.Name = "lblProperty"
        Me.lblProperty.RightToLeft = CType(resources.GetObject("lblProperty.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblProperty, CType(resources.GetObject("lblProperty.ShowHelp"), Boolean))
        Me.lblProperty.Size = CType(resources.GetObject("lblProperty.Size"), System.Drawing.Size)
        Me.lblProperty.TabIndex = CType(resources.GetObject("lblProperty.TabIndex"), Integer)
        Me.lblProperty.TextAlign = CType(resources.GetObject("lblProperty.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProperty.Visible = CType(resources.GetObject("lblProperty.Visible"), Boolean)
        '
        'lblComponent
        '
        Me.lblComponent.AccessibleDescription = ""
        Me.lblComponent.AccessibleName = ""
        Me.lblComponent.Anchor = CType(resources.GetObject("lblComponent.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblComponent.AutoSize = CType(resources.GetObject("lblComponent.AutoSize"), Boolean)
        Me.lblComponent.BackColor = System.Drawing.SystemColors.Window
        Me.lblComponent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblComponent.Dock = CType(resources.GetObject("lblComponent.Dock"), System.Windows.Forms.DockStyle)
        Me.lblComponent.Enabled = CType(resources.GetObject("lblComponent.Enabled"), Boolean)
        Me.lblComponent.Font = CType(resources.GetObject("lblComponent.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblComponent, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblComponent, CType(resources.GetObject("lblComponent.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblComponent, "")
        Me.lblComponent.Image = CType(resources.GetObject("lblComponent.Image"), System.Drawing.Image)
        Me.lblComponent.ImageAlign = CType(resources.GetObject("lblComponent.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblComponent.ImageIndex = CType(resources.GetObject("lblComponent.ImageIndex"), Integer)
        Me.lblComponent.ImeMode = CType(resources.GetObject("lblComponent.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblComponent.Location = CType(resources.GetObject("lblComponent.Location"), System.Drawing.Point)
        Me.lblComponent.Name = "lblComponent"
        Me.lblComponent.RightToLeft = CType(resources.GetObject("lblComponent.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblComponent, CType(resources.GetObject("lblComponent.ShowHelp"), Boolean))
        Me.lblComponent.Size = CType(resources.GetObject("lblComponent.Size"), System.Drawing.Size)
        Me.lblComponent.TabIndex = CType(resources.GetObject("lblComponent.TabIndex"), Integer)
        Me.lblComponent.TextAlign = CType(resources.GetObject("lblComponent.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblComponent.Visible = CType(resources.GetObject("lblComponent.Visible"), Boolean)
        '
        'lblStringIDCaption
        '
        Me.lblStringIDCaption.AccessibleDescription = ""
        Me.lblStringIDCaption.AccessibleName = ""
        Me.lblStringIDCaption.Anchor = CType(resources.GetObject("lblStringIDCaption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStringIDCaption.AutoSize = CType(resources.GetObject("lblStringIDCaption.AutoSize"), Boolean)
        Me.lblStringIDCaption.Dock = CType(resources.GetObject("lblStringIDCaption.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStringIDCaption.Enabled = CType(resources.GetObject("lblStringIDCaption.Enabled"), Boolean)
        Me.lblStringIDCaption.Font = CType(resources.GetObject("lblStringIDCaption.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblStringIDCaption, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblStringIDCaption, CType(resources.GetObject("lblStringIDCaption.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblStringIDCaption, "")
        Me.lblStringIDCaption.Image = CType(resources.GetObject("lblStringIDCaption.Image"), System.Drawing.Image)
        Me.lblStringIDCaption.ImageAlign = CType(resources.GetObject("lblStringIDCaption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStringIDCaption.ImageIndex = CType(resources.GetObject("lblStringIDCaption.ImageIndex"), Integer)
        Me.lblStringIDCaption.ImeMode = CType(resources.GetObject("lblStringIDCaption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStringIDCaption.Location = CType(resources.GetObject("lblStringIDCaption.Location"), System.Drawing.Point)
        Me.lblStringIDCaption.Name = "lblStringIDCaption"
        Me.lblStringIDCaption.RightToLeft = CType(resources.GetObject("lblStringIDCaption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblStringIDCaption, CType(resources.GetObject("lblStringIDCaption.ShowHelp"), Boolean))
        Me.lblStringIDCaption.Size = CType(resources.GetObject("lblStringIDCaption.Size"), System.Drawing.Size)
        Me.lblStringIDCaption.TabIndex = CType(resources.GetObject("lblStringIDCaption.TabIndex"), Integer)
        Me.lblStringIDCaption.Text = resources.GetString("lblStringIDCaption.Text")
        Me.lblStringIDCaption.TextAlign = CType(resources.GetObject("lblStringIDCaption.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStringIDCaption.Visible = CType(resources.GetObject("lblStringIDCaption.Visible"), Boolean)
        '
        'lblSelect
        '
        Me.lblSelect.AccessibleDescription = ""
        Me.lblSelect.AccessibleName = ""
        Me.lblSelect.Anchor = CType(resources.GetObject("lblSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSelect.AutoSize = CType(resources.GetObject("lblSelect.AutoSize"), Boolean)
        Me.lblSelect.Dock = CType(resources.GetObject("lblSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSelect.Enabled = CType(resources.GetObject("lblSelect.Enabled"), Boolean)
        Me.lblSelect.Font = CType(resources.GetObject("lblSelect.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSelect, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblSelect, CType(resources.GetObject("lblSelect.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSelect, "")
        Me.lblSelect.Image = CType(resources.GetObject("lblSelect.Image"), System.Drawing.Image)
        Me.lblSelect.ImageAlign = CType(resources.GetObject("lblSelect.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSelect.ImageIndex = CType(resources.GetObject("lblSelect.ImageIndex"), Integer)
        Me.lblSelect.ImeMode = CType(resources.GetObject("lblSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSelect.Location = CType(resources.GetObject("lblSelect.Location"), System.Drawing.Point)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.RightToLeft = CType(resources.GetObject("lblSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSelect, CType(resources.GetObject("lblSelect.ShowHelp"), Boolean))
        Me.lblSelect.Size = CType(resources.GetObject("lblSelect.Size"), System.Drawing.Size)
        Me.lblSelect.TabIndex = CType(resources.GetObject("lblSelect.TabIndex"), Integer)
        Me.lblSelect.Text = resources.GetString("lblSelect.Text")
        Me.lblSelect.TextAlign = CType(resources.GetObject("lblSelect.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSelect.Visible = CType(resources.GetObject("lblSelect.Visible"), Boolean)
        '
        'stStrings
        '
        Me.stStrings.AccessibleDescription = resources.GetString("stStrings.AccessibleDescription")
        Me.stStrings.AccessibleName = resources.GetString("stStrings.AccessibleName")
        Me.stStrings.Anchor = CType(resources.GetObject("stStrings.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stStrings.BackgroundImage = CType(resources.GetObject("stStrings.BackgroundImage"), System.Drawing.Image)
        Me.stStrings.Dock = CType(resources.GetObject("stStrings.Dock"), System.Windows.Forms.DockStyle)
        Me.HelpProvider1.SetHelpKeyword(Me.stStrings, resources.GetString("stStrings.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.stStrings, CType(resources.GetObject("stStrings.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.stStrings, resources.GetString("stStrings.HelpString"))
        Me.stStrings.ImeMode = CType(resources.GetObject("stStrings.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stStrings.Location = CType(resources.GetObject("stStrings.Location"), System.Drawing.Point)
        Me.stStrings.Name = "stStrings"
        Me.stStrings.OcxState = CType(resources.GetObject("stStrings.OcxState"), System.Windows.Forms.AxHost.State)
        Me.stStrings.RightToLeft = CType(resources.GetObject("stStrings.RightToLeft"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.stStrings, CType(resources.GetObject("stStrings.ShowHelp"), Boolean))
        Me.stStrings.Size = CType(resources.GetObject("stStrings.Size"), System.Drawing.Size)
        Me.stStrings.TabIndex = CType(resources.GetObject("stStrings.TabIndex"), Integer)
        Me.stStrings.Text = resources.GetString("stStrings.Text")
        Me.stStrings.Visible = CType(resources.GetObject("stStrings.Visible"), Boolean)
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
        'btOK
        '
        Me.btOK.AccessibleDescription = ""
        Me.btOK.AccessibleName = ""
        Me.btOK.Anchor = CType(resources.GetObject("btOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btOK.BackgroundImage = CType(resources.GetObject("btOK.BackgroundImage"), System.Drawing.Image)
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOK.Dock = CType(resources.GetObject("btOK.Dock"), System.Windows.Forms.DockStyle)
        Me.btOK.Enabled = CType(resources.GetObject("btOK.Enabled"), Boolean)
        Me.btOK.FlatStyle = CType(resources.GetObject("btOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btOK.Font = CType(resources.GetObject("btOK.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btOK, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btOK, CType(resources.GetObject("btOK.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btOK, "")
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
        'ilUpDown
        '
        Me.ilUpDown.ImageSize = CType(resources.GetObject("ilUpDown.ImageSize"), System.Drawing.Size)
        Me.ilUpDown.ImageStream = CType(resources.GetObject("ilUpDown.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilUpDown.TransparentColor = System.Drawing.Color.Red
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmSelectDifferentString
        '
        Me.AcceptButton = Me.btOK
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.stStrings)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.lblStringID)
        Me.Controls.Add(Me.lblProperty)
        Me.Controls.Add(Me.lblComponent)
        Me.Controls.Add(Me.lblStringIDCaption)
        Me.Controls.Add(Me.lblPropertyCaption)
        Me.Controls.Add(Me.lblComponentCaption)
        Me.Controls.Add(Me.lblTitle)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Select_String_ID_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmSelectDifferentString"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.stStrings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

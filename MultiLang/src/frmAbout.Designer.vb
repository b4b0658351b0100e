Partial Class frmAbout
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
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
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents lblVersion As System.Windows.Forms.Label
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLicensedUser As System.Windows.Forms.Label
    Friend WithEvents lblLicenseCount As System.Windows.Forms.Label
    Friend WithEvents btUsers As System.Windows.Forms.Button
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents btLicenseDialog As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btLicenseDialog = New System.Windows.Forms.Button
        Me.btUsers = New System.Windows.Forms.Button
        Me.lblLicenseCount = New System.Windows.Forms.Label
        Me.lblLicensedUser = New System.Windows.Forms.Label
        Me.btOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = ""
        Me.GroupBox1.AccessibleName = ""
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.lblVersion)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.GroupBox1, "")
        Me.HelpProvider1.SetHelpNavigator(Me.GroupBox1, CType(resources.GetObject("GroupBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.GroupBox1, "")
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'lblVersion
        '
        Me.lblVersion.AccessibleDescription = resources.GetString("lblVersion.AccessibleDescription")
        Me.lblVersion.AccessibleName = resources.GetString("lblVersion.AccessibleName")
        Me.lblVersion.Anchor = CType(resources.GetObject("lblVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.AutoSize = CType(resources.GetObject("lblVersion.AutoSize"), Boolean)
        Me.lblVersion.Dock = CType(resources.GetObject("lblVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.lblVersion.Enabled = CType(resources.GetObject("lblVersion.Enabled"), Boolean)
        Me.lblVersion.Font = CType(resources.GetObject("lblVersion.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblVersion, resources.GetString("lblVersion.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblVersion, CType(resources.GetObject("lblVersion.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblVersion, resources.GetString("lblVersion.HelpString"))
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
        Me.lblVersion.Text = resources.GetString("lblVersion.Text")
        Me.lblVersion.TextAlign = CType(resources.GetObject("lblVersion.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblVersion.Visible = CType(resources.GetObject("lblVersion.Visible"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label2, resources.GetString("Label2.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.Label2, CType(resources.GetObject("Label2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label2, resources.GetString("Label2.HelpString"))
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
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
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = ""
        Me.GroupBox2.AccessibleName = ""
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
        Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.GroupBox2, "")
        Me.HelpProvider1.SetHelpNavigator(Me.GroupBox2, CType(resources.GetObject("GroupBox2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.GroupBox2, "")
        Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.GroupBox2, CType(resources.GetObject("GroupBox2.ShowHelp"), Boolean))
        Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
        Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AccessibleDescription = resources.GetString("LinkLabel1.AccessibleDescription")
        Me.LinkLabel1.AccessibleName = resources.GetString("LinkLabel1.AccessibleName")
        Me.LinkLabel1.Anchor = CType(resources.GetObject("LinkLabel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = CType(resources.GetObject("LinkLabel1.AutoSize"), Boolean)
        Me.LinkLabel1.Dock = CType(resources.GetObject("LinkLabel1.Dock"), System.Windows.Forms.DockStyle)
        Me.LinkLabel1.Enabled = CType(resources.GetObject("LinkLabel1.Enabled"), Boolean)
        Me.LinkLabel1.Font = CType(resources.GetObject("LinkLabel1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.LinkLabel1, resources.GetString("LinkLabel1.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.LinkLabel1, CType(resources.GetObject("LinkLabel1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.LinkLabel1, resources.GetString("LinkLabel1.HelpString"))
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = CType(resources.GetObject("LinkLabel1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LinkLabel1.ImageIndex = CType(resources.GetObject("LinkLabel1.ImageIndex"), Integer)
        Me.LinkLabel1.ImeMode = CType(resources.GetObject("LinkLabel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LinkLabel1.LinkArea = CType(resources.GetObject("LinkLabel1.LinkArea"), System.Windows.Forms.LinkArea)
        Me.LinkLabel1.Location = CType(resources.GetObject("LinkLabel1.Location"), System.Drawing.Point)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.RightToLeft = CType(resources.GetObject("LinkLabel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel1, CType(resources.GetObject("LinkLabel1.ShowHelp"), Boolean))
        Me.LinkLabel1.Size = CType(resources.GetObject("LinkLabel1.Size"), System.Drawing.Size)
        Me.LinkLabel1.TabIndex = CType(resources.GetObject("LinkLabel1.TabIndex"), Integer)
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = resources.GetString("LinkLabel1.Text")
        Me.LinkLabel1.TextAlign = CType(resources.GetObject("LinkLabel1.TextAlign"), System.Drawing.ContentAlignment)
        Me.LinkLabel1.Visible = CType(resources.GetObject("LinkLabel1.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label4, resources.GetString("Label4.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.Label4, CType(resources.GetObject("Label4.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label4, resources.GetString("Label4.HelpString"))
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = ""
        Me.GroupBox3.AccessibleName = ""
        Me.GroupBox3.Anchor = CType(resources.GetObject("GroupBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.btLicenseDialog)
        Me.GroupBox3.Controls.Add(Me.btUsers)
        Me.GroupBox3.Controls.Add(Me.lblLicenseCount)
        Me.GroupBox3.Controls.Add(Me.lblLicensedUser)
        Me.GroupBox3.Dock = CType(resources.GetObject("GroupBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox3.Enabled = CType(resources.GetObject("GroupBox3.Enabled"), Boolean)
        Me.GroupBox3.Font = CType(resources.GetObject("GroupBox3.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.GroupBox3, "")
        Me.HelpProvider1.SetHelpNavigator(Me.GroupBox3, CType(resources.GetObject("GroupBox3.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.GroupBox3, "")
        Me.GroupBox3.ImeMode = CType(resources.GetObject("GroupBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox3.Location = CType(resources.GetObject("GroupBox3.Location"), System.Drawing.Point)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = CType(resources.GetObject("GroupBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.GroupBox3, CType(resources.GetObject("GroupBox3.ShowHelp"), Boolean))
        Me.GroupBox3.Size = CType(resources.GetObject("GroupBox3.Size"), System.Drawing.Size)
        Me.GroupBox3.TabIndex = CType(resources.GetObject("GroupBox3.TabIndex"), Integer)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = CType(resources.GetObject("GroupBox3.Visible"), Boolean)
        '
        'btLicenseDialog
        '
        Me.btLicenseDialog.AccessibleDescription = resources.GetString("btLicenseDialog.AccessibleDescription")
        Me.btLicenseDialog.AccessibleName = resources.GetString("btLicenseDialog.AccessibleName")
        Me.btLicenseDialog.Anchor = CType(resources.GetObject("btLicenseDialog.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btLicenseDialog.BackgroundImage = CType(resources.GetObject("btLicenseDialog.BackgroundImage"), System.Drawing.Image)
        Me.btLicenseDialog.Dock = CType(resources.GetObject("btLicenseDialog.Dock"), System.Windows.Forms.DockStyle)
        Me.btLicenseDialog.Enabled = CType(resources.GetObject("btLicenseDialog.Enabled"), Boolean)
        Me.btLicenseDialog.FlatStyle = CType(resources.GetObject("btLicenseDialog.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btLicenseDialog.Font = CType(resources.GetObject("btLicenseDialog.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btLicenseDialog, resources.GetString("btLicenseDialog.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btLicenseDialog, CType(resources.GetObject("btLicenseDialog.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btLicenseDialog, resources.GetString("btLicenseDialog.HelpString"))
        Me.btLicenseDialog.Image = CType(resources.GetObject("btLicenseDialog.Image"), System.Drawing.Image)
        Me.btLicenseDialog.ImageAlign = CType(resources.GetObject("btLicenseDialog.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btLicenseDialog.ImageIndex = CType(resources.GetObject("btLicenseDialog.ImageIndex"), Integer)
        Me.btLicenseDialog.ImeMode = CType(resources.GetObject("btLicenseDialog.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btLicenseDialog.Location = CType(resources.GetObject("btLicenseDialog.Location"), System.Drawing.Point)
        Me.btLicenseDialog.Name = "btLicenseDialog"
        Me.btLicenseDialog.RightToLeft = CType(resources.GetObject("btLicenseDialog.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btLicenseDialog, CType(resources.GetObject("btLicenseDialog.ShowHelp"), Boolean))
        Me.btLicenseDialog.Size = CType(resources.GetObject("btLicenseDialog.Size"), System.Drawing.Size)
        Me.btLicenseDialog.TabIndex = CType(resources.GetObject("btLicenseDialog.TabIndex"), Integer)
        Me.btLicenseDialog.Text = resources.GetString("btLicenseDialog.Text")
        Me.btLicenseDialog.TextAlign = CType(resources.GetObject("btLicenseDialog.TextAlign"), System.Drawing.ContentAlignment)
        Me.btLicenseDialog.Visible = CType(resources.GetObject("btLicenseDialog.Visible"), Boolean)
        '
        'btUsers
        '
        Me.btUsers.AccessibleDescription = resources.GetString("btUsers.AccessibleDescription")
        Me.btUsers.AccessibleName = resources.GetString("btUsers.AccessibleName")
        Me.btUsers.Anchor = CType(resources.GetObject("btUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btUsers.BackgroundImage = CType(resources.GetObject("btUsers.BackgroundImage"), System.Drawing.Image)
        Me.btUsers.Dock = CType(resources.GetObject("btUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.btUsers.Enabled = CType(resources.GetObject("btUsers.Enabled"), Boolean)
        Me.btUsers.FlatStyle = CType(resources.GetObject("btUsers.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btUsers.Font = CType(resources.GetObject("btUsers.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btUsers, resources.GetString("btUsers.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btUsers, CType(resources.GetObject("btUsers.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btUsers, resources.GetString("btUsers.HelpString"))
        Me.btUsers.Image = CType(resources.GetObject("btUsers.Image"), System.Drawing.Image)
        Me.btUsers.ImageAlign = CType(resources.GetObject("btUsers.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btUsers.ImageIndex = CType(resources.GetObject("btUsers.ImageIndex"), Integer)
        Me.btUsers.ImeMode = CType(resources.GetObject("btUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btUsers.Location = CType(resources.GetObject("btUsers.Location"), System.Drawing.Point)
        Me.btUsers.Name = "btUsers"
        Me.btUsers.RightToLeft = CType(resources.GetObject("btUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btUsers, CType(resources.GetObject("btUsers.ShowHelp"), Boolean))
        Me.btUsers.Size = CType(resources.GetObject("btUsers.Size"), System.Drawing.Size)
        Me.btUsers.TabIndex = CType(resources.GetObject("btUsers.TabIndex"), Integer)
        Me.btUsers.Text = resources.GetString("btUsers.Text")
        Me.btUsers.TextAlign = CType(resources.GetObject("btUsers.TextAlign"), System.Drawing.ContentAlignment)
        Me.btUsers.Visible = CType(resources.GetObject("btUsers.Visible"), Boolean)
        '
        'lblLicenseCount
        '
        Me.lblLicenseCount.AccessibleDescription = resources.GetString("lblLicenseCount.AccessibleDescription")
        Me.lblLicenseCount.AccessibleName = resources.GetString("lblLicenseCount.AccessibleName")
        Me.lblLicenseCount.Anchor = CType(resources.GetObject("lblLicenseCount.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblLicenseCount.AutoSize = CType(resources.GetObject("lblLicenseCount.AutoSize"), Boolean)
        Me.lblLicenseCount.Dock = CType(resources.GetObject("lblLicenseCount.Dock"), System.Windows.Forms.DockStyle)
        Me.lblLicenseCount.Enabled = CType(resources.GetObject("lblLicenseCount.Enabled"), Boolean)
        Me.lblLicenseCount.Font = CType(resources.GetObject("lblLicenseCount.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblLicenseCount, resources.GetString("lblLicenseCount.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblLicenseCount, CType(resources.GetObject("lblLicenseCount.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblLicenseCount, resources.GetString("lblLicenseCount.HelpString"))
        Me.lblLicenseCount.Image = CType(resources.GetObject("lblLicenseCount.Image"), System.Drawing.Image)
        Me.lblLicenseCount.ImageAlign = CType(resources.GetObject("lblLicenseCount.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblLicenseCount.ImageIndex = CType(resources.GetObject("lblLicenseCount.ImageIndex"), Integer)
        Me.lblLicenseCount.ImeMode = CType(resources.GetObject("lblLicenseCount.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblLicenseCount.Location = CType(resources.GetObject("lblLicenseCount.Location"), System.Drawing.Point)
        Me.lblLicenseCount.Name = "lblLicenseCount"
        Me.lblLicenseCount.RightToLeft = CType(resources.GetObject("lblLicenseCount.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblLicenseCount, CType(resources.GetObject("lblLicenseCount.ShowHelp"), Boolean))
        Me.lblLicenseCount.Size = CType(resources.GetObject("lblLicenseCount.Size"), System.Drawing.Size)
        Me.lblLicenseCount.TabIndex = CType(resources.GetObject("lblLicenseCount.TabIndex"), Integer)
        Me.lblLicenseCount.Text = resources.GetString("lblLicenseCount.Text")
        Me.lblLicenseCount.TextAlign = CType(resources.GetObject("lblLicenseCount.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblLicenseCount.Visible = CType(resources.GetObject("lblLicenseCount.Visible"), Boolean)
        '
        'lblLicensedUser
        '
        Me.lblLicensedUser.AccessibleDescription = resources.GetString("lblLicensedUser.AccessibleDescription")
        Me.lblLicensedUser.AccessibleName = resources.GetString("lblLicensedUser.AccessibleName")
        Me.lblLicensedUser.Anchor = CType(resources.GetObject("lblLicensedUser.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblLicensedUser.AutoSize = CType(resources.GetObject("lblLicensedUser.AutoSize"), Boolean)
        Me.lblLicensedUser.Dock = CType(resources.GetObject("lblLicensedUser.Dock"), System.Windows.Forms.DockStyle)
        Me.lblLicensedUser.Enabled = CType(resources.GetObject("lblLicensedUser.Enabled"), Boolean)
        Me.lblLicensedUser.Font = CType(resources.GetObject("lblLicensedUser.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblLicensedUser, resources.GetString("lblLicensedUser.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblLicensedUser, CType(resources.GetObject("lblLicensedUser.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblLicensedUser, resources.GetString("lblLicensedUser.HelpString"))
        Me.lblLicensedUser.Image = CType(resources.GetObject("lblLicensedUser.Image"), System.Drawing.Image)
        Me.lblLicensedUser.ImageAlign = CType(resources.GetObject("lblLicensedUser.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblLicensedUser.ImageIndex = CType(resources.GetObject("lblLicensedUser.ImageIndex"), Integer)
        Me.lblLicensedUser.ImeMode = CType(resources.GetObject("lblLicensedUser.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblLicensedUser.Location = CType(resources.GetObject("lblLicensedUser.Location"), System.Drawing.Point)
        Me.lblLicensedUser.Name = "lblLicensedUser"
        Me.lblLicensedUser.RightToLeft = CType(resources.GetObject("lblLicensedUser.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblLicensedUser, CType(resources.GetObject("lblLicensedUser.ShowHelp"), Boolean))
        Me.lblLicensedUser.Size = CType(resources.GetObject("lblLicensedUser.Size"), System.Drawing.Size)
        Me.lblLicensedUser.TabIndex = CType(resources.GetObject("lblLicensedUser.TabIndex"), Integer)
        Me.lblLicensedUser.Text = resources.GetString("lblLicensedUser.Text")
        Me.lblLicensedUser.TextAlign = CType(resources.GetObject("lblLicensedUser.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblLicensedUser.Visible = CType(resources.GetObject("lblLicensedUser.Visible"), Boolean)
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
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btOK
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "Introducing_the_Multi-Language_Add-In_for_VisualStudio.NET.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmAbout"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub 
#End Region

End Class

Option Strict Off
Option Explicit On
Partial Class frmAddLanguageSelect
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddLanguageSelect))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAddForm = New System.Windows.Forms.Label
        Me.lblAddSubMain = New System.Windows.Forms.Label
        Me.lblShowSelect = New System.Windows.Forms.Label
        Me.lblStartupObject = New System.Windows.Forms.Label
        Me.lblShowInitial = New System.Windows.Forms.Label
        Me.reqShowInitial = New System.Windows.Forms.Label
        Me.ilCheckMarks = New System.Windows.Forms.ImageList(Me.components)
        Me.reqStartupObject = New System.Windows.Forms.Label
        Me.reqShowSelect = New System.Windows.Forms.Label
        Me.reqAddSubMain = New System.Windows.Forms.Label
        Me.reqAddForm = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.doneShowInitial = New System.Windows.Forms.Label
        Me.doneStartupObject = New System.Windows.Forms.Label
        Me.doneShowSelect = New System.Windows.Forms.Label
        Me.doneAddSubMain = New System.Windows.Forms.Label
        Me.doneAddForm = New System.Windows.Forms.Label
        Me.btDoIt = New System.Windows.Forms.Button
        Me.btClose = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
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
        'lblDescription
        '
        Me.lblDescription.AccessibleDescription = ""
        Me.lblDescription.AccessibleName = ""
        Me.lblDescription.Anchor = CType(resources.GetObject("lblDescription.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.AutoSize = CType(resources.GetObject("lblDescription.AutoSize"), Boolean)
        Me.lblDescription.Dock = CType(resources.GetObject("lblDescription.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDescription.Enabled = CType(resources.GetObject("lblDescription.Enabled"), Boolean)
        Me.lblDescription.Font = CType(resources.GetObject("lblDescription.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblDescription, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblDescription, CType(resources.GetObject("lblDescription.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblDescription, "")
        Me.lblDescription.Image = CType(resources.GetObject("lblDescription.Image"), System.Drawing.Image)
        Me.lblDescription.ImageAlign = CType(resources.GetObject("lblDescription.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDescription.ImageIndex = CType(resources.GetObject("lblDescription.ImageIndex"), Integer)
        Me.lblDescription.ImeMode = CType(resources.GetObject("lblDescription.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDescription.Location = CType(resources.GetObject("lblDescription.Location"), System.Drawing.Point)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = CType(resources.GetObject("lblDescription.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblDescription, CType(resources.GetObject("lblDescription.ShowHelp"), Boolean))
        Me.lblDescription.Size = CType(resources.GetObject("lblDescription.Size"), System.Drawing.Size)
        Me.lblDescription.TabIndex = CType(resources.GetObject("lblDescription.TabIndex"), Integer)
        Me.lblDescription.Text = resources.GetString("lblDescription.Text")
        Me.lblDescription.TextAlign = CType(resources.GetObject("lblDescription.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDescription.Visible = CType(resources.GetObject("lblDescription.Visible"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = ""
        Me.Label1.AccessibleName = ""
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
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
        'lblAddForm
        '
        Me.lblAddForm.AccessibleDescription = ""
        Me.lblAddForm.AccessibleName = ""
        Me.lblAddForm.Anchor = CType(resources.GetObject("lblAddForm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblAddForm.AutoSize = CType(resources.GetObject("lblAddForm.AutoSize"), Boolean)
        Me.lblAddForm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddForm.Dock = CType(resources.GetObject("lblAddForm.Dock"), System.Windows.Forms.DockStyle)
        Me.lblAddForm.Enabled = CType(resources.GetObject("lblAddForm.Enabled"), Boolean)
        Me.lblAddForm.Font = CType(resources.GetObject("lblAddForm.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblAddForm, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblAddForm, CType(resources.GetObject("lblAddForm.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblAddForm, "")
        Me.lblAddForm.Image = CType(resources.GetObject("lblAddForm.Image"), System.Drawing.Image)
        Me.lblAddForm.ImageAlign = CType(resources.GetObject("lblAddForm.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblAddForm.ImageIndex = CType(resources.GetObject("lblAddForm.ImageIndex"), Integer)
        Me.lblAddForm.ImeMode = CType(resources.GetObject("lblAddForm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblAddForm.Location = CType(resources.GetObject("lblAddForm.Location"), System.Drawing.Point)
        Me.lblAddForm.Name = "lblAddForm"
        Me.lblAddForm.RightToLeft = CType(resources.GetObject("lblAddForm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblAddForm, CType(resources.GetObject("lblAddForm.ShowHelp"), Boolean))
        Me.lblAddForm.Size = CType(resources.GetObject("lblAddForm.Size"), System.Drawing.Size)
        Me.lblAddForm.TabIndex = CType(resources.GetObject("lblAddForm.TabIndex"), Integer)
        Me.lblAddForm.Text = resources.GetString("lblAddForm.Text")
        Me.lblAddForm.TextAlign = CType(resources.GetObject("lblAddForm.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblAddForm.Visible = CType(resources.GetObject("lblAddForm.Visible"), Boolean)
        '
        'lblAddSubMain
        '
        Me.lblAddSubMain.AccessibleDescription = ""
        Me.lblAddSubMain.AccessibleName = ""
        Me.lblAddSubMain.Anchor = CType(resources.GetObject("lblAddSubMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblAddSubMain.AutoSize = CType(resources.GetObject("lblAddSubMain.AutoSize"), Boolean)
        Me.lblAddSubMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddSubMain.Dock = CType(resources.GetObject("lblAddSubMain.Dock"), System.Windows.Forms.DockStyle)
        Me.lblAddSubMain.Enabled = CType(resources.GetObject("lblAddSubMain.Enabled"), Boolean)
        Me.lblAddSubMain.Font = CType(resources.GetObject("lblAddSubMain.Font"), System.Drawing.Font)
        Me.lblAddSubMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.lblAddSubMain, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblAddSubMain, CType(resources.GetObject("lblAddSubMain.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblAddSubMain, "")
        Me.lblAddSubMain.Image = CType(resources.GetObject("lblAddSubMain.Image"), System.Drawing.Image)
        Me.lblAddSubMain.ImageAlign = CType(resources.GetObject("lblAddSubMain.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblAddSubMain.ImageIndex = CType(resources.GetObject("lblAddSubMain.ImageIndex"), Integer)
        Me.lblAddSubMain.ImeMode = CType(resources.GetObject("lblAddSubMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblAddSubMain.Location = CType(resources.GetObject("lblAddSubMain.Location"), System.Drawing.Point)
        Me.lblAddSubMain.Name = "lblAddSubMain"
        Me.lblAddSubMain.RightToLeft = CType(resources.GetObject("lblAddSubMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblAddSubMain, CType(resources.GetObject("lblAddSubMain.ShowHelp"), Boolean))
        Me.lblAddSubMain.Size = CType(resources.GetObject("lblAddSubMain.Size"), System.Drawing.Size)
        Me.lblAddSubMain.TabIndex = CType(resources.GetObject("lblAddSubMain.TabIndex"), Integer)
        Me.lblAddSubMain.Text = resources.GetString("lblAddSubMain.Text")
        Me.lblAddSubMain.TextAlign = CType(resources.GetObject("lblAddSubMain.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblAddSubMain.Visible = CType(resources.GetObject("lblAddSubMain.Visible"), Boolean)
        '
        'lblShowSelect
        '
        Me.lblShowSelect.AccessibleDescription = ""
        Me.lblShowSelect.AccessibleName = ""
        Me.lblShowSelect.Anchor = CType(resources.GetObject("lblShowSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblShowSelect.AutoSize = CType(resources.GetObject("lblShowSelect.AutoSize"), Boolean)
        Me.lblShowSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShowSelect.Dock = CType(resources.GetObject("lblShowSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.lblShowSelect.Enabled = CType(resources.GetObject("lblShowSelect.Enabled"), Boolean)
        Me.lblShowSelect.Font = CType(resources.GetObject("lblShowSelect.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblShowSelect, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblShowSelect, CType(resources.GetObject("lblShowSelect.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblShowSelect, "")
        Me.lblShowSelect.Image = CType(resources.GetObject("lblShowSelect.Image"), System.Drawing.Image)
        Me.lblShowSelect.ImageAlign = CType(resources.GetObject("lblShowSelect.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblShowSelect.ImageIndex = CType(resources.GetObject("lblShowSelect.ImageIndex"), Integer)
        Me.lblShowSelect.ImeMode = CType(resources.GetObject("lblShowSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblShowSelect.Location = CType(resources.GetObject("lblShowSelect.Location"), System.Drawing.Point)
        Me.lblShowSelect.Name = "lblShowSelect"
        Me.lblShowSelect.RightToLeft = CType(resources.GetObject("lblShowSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblShowSelect, CType(resources.GetObject("lblShowSelect.ShowHelp"), Boolean))
        Me.lblShowSelect.Size = CType(resources.GetObject("lblShowSelect.Size"), System.Drawing.Size)
        Me.lblShowSelect.TabIndex = CType(resources.GetObject("lblShowSelect.TabIndex"), Integer)
        Me.lblShowSelect.Text = resources.GetString("lblShowSelect.Text")
        Me.lblShowSelect.TextAlign = CType(resources.GetObject("lblShowSelect.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblShowSelect.Visible = CType(resources.GetObject("lblShowSelect.Visible"), Boolean)
        '
        'lblStartupObject
        '
        Me.lblStartupObject.AccessibleDescription = ""
        Me.lblStartupObject.AccessibleName = ""
        Me.lblStartupObject.Anchor = CType(resources.GetObject("lblStartupObject.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStartupObject.AutoSize = CType(resources.GetObject("lblStartupObject.AutoSize"), Boolean)
        Me.lblStartupObject.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStartupObject.Dock = CType(resources.GetObject("lblStartupObject.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStartupObject.Enabled = CType(resources.GetObject("lblStartupObject.Enabled"), Boolean)
        Me.lblStartupObject.Font = CType(resources.GetObject("lblStartupObject.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblStartupObject, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblStartupObject, CType(resources.GetObject("lblStartupObject.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblStartupObject, "")
        Me.lblStartupObject.Image = CType(resources.GetObject("lblStartupObject.Image"), System.Drawing.Image)
        Me.lblStartupObject.ImageAlign = CType(resources.GetObject("lblStartupObject.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStartupObject.ImageIndex = CType(resources.GetObject("lblStartupObject.ImageIndex"), Integer)
        Me.lblStartupObject.ImeMode = CType(resources.GetObject("lblStartupObject.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStartupObject.Location = CType(resources.GetObject("lblStartupObject.Location"), System.Drawing.Point)
        Me.lblStartupObject.Name = "lblStartupObject"
        Me.lblStartupObject.RightToLeft = CType(resources.GetObject("lblStartupObject.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblStartupObject, CType(resources.GetObject("lblStartupObject.ShowHelp"), Boolean))
        Me.lblStartupObject.Size = CType(resources.GetObject("lblStartupObject.Size"), System.Drawing.Size)
        Me.lblStartupObject.TabIndex = CType(resources.GetObject("lblStartupObject.TabIndex"), Integer)
        Me.lblStartupObject.Text = resources.GetString("lblStartupObject.Text")
        Me.lblStartupObject.TextAlign = CType(resources.GetObject("lblStartupObject.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStartupObject.Visible = CType(resources.GetObject("lblStartupObject.Visible"), Boolean)
        '
        'lblShowInitial
        '
        Me.lblShowInitial.AccessibleDescription = ""
        Me.lblShowInitial.AccessibleName = ""
        Me.lblShowInitial.Anchor = CType(resources.GetObject("lblShowInitial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblShowInitial.AutoSize = CType(resources.GetObject("lblShowInitial.AutoSize"), Boolean)
        Me.lblShowInitial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShowInitial.Dock = CType(resources.GetObject("lblShowInitial.Dock"), System.Windows.Forms.DockStyle)
        Me.lblShowInitial.Enabled = CType(resources.GetObject("lblShowInitial.Enabled"), Boolean)
        Me.lblShowInitial.Font = CType(resources.GetObject("lblShowInitial.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblShowInitial, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblShowInitial, CType(resources.GetObject("lblShowInitial.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblShowInitial, "")
        Me.lblShowInitial.Image = CType(resources.GetObject("lblShowInitial.Image"), System.Drawing.Image)
        Me.lblShowInitial.ImageAlign = CType(resources.GetObject("lblShowInitial.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblShowInitial.ImageIndex = CType(resources.GetObject("lblShowInitial.ImageIndex"), Integer)
        Me.lblShowInitial.ImeMode = CType(resources.GetObject("lblShowInitial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblShowInitial.Location = CType(resources.GetObject("lblShowInitial.Location"), System.Drawing.Point)
        Me.lblShowInitial.Name = "lblShowInitial"
        Me.lblShowInitial.RightToLeft = CType(resources.GetObject("lblShowInitial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblShowInitial, CType(resources.GetObject("lblShowInitial.ShowHelp"), Boolean))
        Me.lblShowInitial.Size = CType(resources.GetObject("lblShowInitial.Size"), System.Drawing.Size)
        Me.lblShowInitial.TabIndex = CType(resources.GetObject("lblShowInitial.TabIndex"), Integer)
        Me.lblShowInitial.Text = resources.GetString("lblShowInitial.Text")
        Me.lblShowInitial.TextAlign = CType(resources.GetObject("lblShowInitial.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblShowInitial.Visible = CType(resources.GetObject("lblShowInitial.Visible"), Boolean)
        '
        'reqShowInitial
        '
        Me.reqShowInitial.AccessibleDescription = ""
        Me.reqShowInitial.AccessibleName = ""
        Me.reqShowInitial.Anchor = CType(resources.GetObject("reqShowInitial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.reqShowInitial.AutoSize = CType(resources.GetObject("reqShowInitial.AutoSize"), Boolean)
        Me.reqShowInitial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.reqShowInitial.Dock = CType(resources.GetObject("reqShowInitial.Dock"), System.Windows.Forms.DockStyle)
        Me.reqShowInitial.Enabled = CType(resources.GetObject("reqShowInitial.Enabled"), Boolean)
        Me.reqShowInitial.Font = CType(resources.GetObject("reqShowInitial.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.reqShowInitial, "")
        Me.HelpProvider1.SetHelpNavigator(Me.reqShowInitial, CType(resources.GetObject("reqShowInitial.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.reqShowInitial, "")
        Me.reqShowInitial.Image = CType(resources.GetObject("reqShowInitial.Image"), System.Drawing.Image)
        Me.reqShowInitial.ImageAlign = CType(resources.GetObject("reqShowInitial.ImageAlign"), System.Drawing.ContentAlignment)
        Me.reqShowInitial.ImageIndex = CType(resources.GetObject("reqShowInitial.ImageIndex"), Integer)
        Me.reqShowInitial.ImageList = Me.ilCheckMarks
        Me.reqShowInitial.ImeMode = CType(resources.GetObject("reqShowInitial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.reqShowInitial.Location = CType(resources.GetObject("reqShowInitial.Location"), System.Drawing.Point)
        Me.reqShowInitial.Name = "reqShowInitial"
        Me.reqShowInitial.RightToLeft = CType(resources.GetObject("reqShowInitial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.reqShowInitial, CType(resources.GetObject("reqShowInitial.ShowHelp"), Boolean))
        Me.reqShowInitial.Size = CType(resources.GetObject("reqShowInitial.Size"), System.Drawing.Size)
        Me.reqShowInitial.TabIndex = CType(resources.GetObject("reqShowInitial.TabIndex"), Integer)
        Me.reqShowInitial.TextAlign = CType(resources.GetObject("reqShowInitial.TextAlign"), System.Drawing.ContentAlignment)
        Me.reqShowInitial.Visible = CType(resources.GetObject("reqShowInitial.Visible"), Boolean)
        '
        'ilCheckMarks
        '
        Me.ilCheckMarks.ImageSize = CType(resources.GetObject("ilCheckMarks.ImageSize"), System.Drawing.Size)
        Me.ilCheckMarks.ImageStream = CType(resources.GetObject("ilCheckMarks.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilCheckMarks.TransparentColor = System.Drawing.Color.Silver
        '
        'reqStartupObject
        '
        Me.reqStartupObject.AccessibleDescription = ""
        Me.reqStartupObject.AccessibleName = ""
        Me.reqStartupObject.Anchor = CType(resources.GetObject("reqStartupObject.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.reqStartupObject.AutoSize = CType(resources.GetObject("reqStartupObject.AutoSize"), Boolean)
        Me.reqStartupObject.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.reqStartupObject.Dock = CType(resources.GetObject("reqStartupObject.Dock"), System.Windows.Forms.DockStyle)
        Me.reqStartupObject.Enabled = CType(resources.GetObject("reqStartupObject.Enabled"), Boolean)
        Me.reqStartupObject.Font = CType(resources.GetObject("reqStartupObject.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.reqStartupObject, "")
        Me.HelpProvider1.SetHelpNavigator(Me.reqStartupObject, CType(resources.GetObject("reqStartupObject.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.reqStartupObject, "")
        Me.reqStartupObject.Image = CType(resources.GetObject("reqStartupObject.Image"), System.Drawing.Image)
        Me.reqStartupObject.ImageAlign = CType(resources.GetObject("reqStartupObject.ImageAlign"), System.Drawing.ContentAlignment)
        Me.reqStartupObject.ImageIndex = CType(resources.GetObject("reqStartupObject.ImageIndex"), Integer)
        Me.reqStartupObject.ImageList = Me.ilCheckMarks
        Me.reqStartupObject.ImeMode = CType(resources.GetObject("reqStartupObject.ImeMode"), System.Windows.Forms.ImeMode)
        Me.reqStartupObject.Location = CType(resources.GetObject("reqStartupObject.Location"), System.Drawing.Point)
        Me.reqStartupObject.Name = "reqStartupObject"
        Me.reqStartupObject.RightToLeft = CType(resources.GetObject("reqStartupObject.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.reqStartupObject, CType(resources.GetObject("reqStartupObject.ShowHelp"), Boolean))
        Me.reqStartupObject.Size = CType(resources.GetObject("reqStartupObject.Size"), System.Drawing.Size)
        Me.reqStartupObject.TabIndex = CType(resources.GetObject("reqStartupObject.TabIndex"), Integer)
        Me.reqStartupObject.TextAlign = CType(resources.GetObject("reqStartupObject.TextAlign"), System.Drawing.ContentAlignment)
        Me.reqStartupObject.Visible = CType(resources.GetObject("reqStartupObject.Visible"), Boolean)
        '
        'reqShowSelect
        '
        Me.reqShowSelect.AccessibleDescription = ""
        Me.reqShowSelect.AccessibleName = ""
        Me.reqShowSelect.Anchor = CType(resources.GetObject("reqShowSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.reqShowSelect.AutoSize = CType(resources.GetObject("reqShowSelect.AutoSize"), Boolean)
        Me.reqShowSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.reqShowSelect.Dock = CType(resources.GetObject("reqShowSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.reqShowSelect.Enabled = CType(resources.GetObject("reqShowSelect.Enabled"), Boolean)
        Me.reqShowSelect.Font = CType(resources.GetObject("reqShowSelect.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.reqShowSelect, "")
        Me.HelpProvider1.SetHelpNavigator(Me.reqShowSelect, CType(resources.GetObject("reqShowSelect.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.reqShowSelect, "")
        Me.reqShowSelect.Image = CType(resources.GetObject("reqShowSelect.Image"), System.Drawing.Image)
        Me.reqShowSelect.ImageAlign = CType(resources.GetObject("reqShowSelect.ImageAlign"), System.Drawing.ContentAlignment)
        Me.reqShowSelect.ImageIndex = CType(resources.GetObject("reqShowSelect.ImageIndex"), Integer)
        Me.reqShowSelect.ImageList = Me.ilCheckMarks
        Me.reqShowSelect.ImeMode = CType(resources.GetObject("reqShowSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.reqShowSelect.Location = CType(resources.GetObject("reqShowSelect.Location"), System.Drawing.Point)
        Me.reqShowSelect.Name = "reqShowSelect"
        Me.reqShowSelect.RightToLeft = CType(resources.GetObject("reqShowSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.reqShowSelect, CType(resources.GetObject("reqShowSelect.ShowHelp"), Boolean))
        Me.reqShowSelect.Size = CType(resources.GetObject("reqShowSelect.Size"), System.Drawing.Size)
        Me.reqShowSelect.TabIndex = CType(resources.GetObject("reqShowSelect.TabIndex"), Integer)
        Me.reqShowSelect.TextAlign = CType(resources.GetObject("reqShowSelect.TextAlign"), System.Drawing.ContentAlignment)
        Me.reqShowSelect.Visible = CType(resources.GetObject("reqShowSelect.Visible"), Boolean)
        '
        'reqAddSubMain
        '
        Me.reqAddSubMain.AccessibleDescription = ""
        Me.reqAddSubMain.AccessibleName = ""
        Me.reqAddSubMain.Anchor = CType(resources.GetObject("reqAddSubMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.reqAddSubMain.AutoSize = CType(resources.GetObject("reqAddSubMain.AutoSize"), Boolean)
        Me.reqAddSubMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.reqAddSubMain.Dock = CType(resources.GetObject("reqAddSubMain.Dock"), System.Windows.Forms.DockStyle)
        Me.reqAddSubMain.Enabled = CType(resources.GetObject("reqAddSubMain.Enabled"), Boolean)
        Me.reqAddSubMain.Font = CType(resources.GetObject("reqAddSubMain.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.reqAddSubMain, "")
        Me.HelpProvider1.SetHelpNavigator(Me.reqAddSubMain, CType(resources.GetObject("reqAddSubMain.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.reqAddSubMain, "")
        Me.reqAddSubMain.Image = CType(resources.GetObject("reqAddSubMain.Image"), System.Drawing.Image)
        Me.reqAddSubMain.ImageAlign = CType(resources.GetObject("reqAddSubMain.ImageAlign"), System.Drawing.ContentAlignment)
        Me.reqAddSubMain.ImageIndex = CType(resources.GetObject("reqAddSubMain.ImageIndex"), Integer)
        Me.reqAddSubMain.ImageList = Me.ilCheckMarks
        Me.reqAddSubMain.ImeMode = CType(resources.GetObject("reqAddSubMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.reqAddSubMain.Location = CType(resources.GetObject("reqAddSubMain.Location"), System.Drawing.Point)
        Me.reqAddSubMain.Name = "reqAddSubMain"
        Me.reqAddSubMain.RightToLeft = CType(resources.GetObject("reqAddSubMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.reqAddSubMain, CType(resources.GetObject("reqAddSubMain.ShowHelp"), Boolean))
        Me.reqAddSubMain.Size = CType(resources.GetObject("reqAddSubMain.Size"), System.Drawing.Size)
        Me.reqAddSubMain.TabIndex = CType(resources.GetObject("reqAddSubMain.TabIndex"), Integer)
        Me.reqAddSubMain.TextAlign = CType(resources.GetObject("reqAddSubMain.TextAlign"), System.Drawing.ContentAlignment)
        Me.reqAddSubMain.Visible = CType(resources.GetObject("reqAddSubMain.Visible"), Boolean)
        '
        'reqAddForm
        '
        Me.reqAddForm.AccessibleDescription = ""
        Me.reqAddForm.AccessibleName = ""
        Me.reqAddForm.Anchor = CType(resources.GetObject("reqAddForm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.reqAddForm.AutoSize = CType(resources.GetObject("reqAddForm.AutoSize"), Boolean)
        Me.reqAddForm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.reqAddForm.Dock = CType(resources.GetObject("reqAddForm.Dock"), System.Windows.Forms.DockStyle)
        Me.reqAddForm.Enabled = CType(resources.GetObject("reqAddForm.Enabled"), Boolean)
        Me.reqAddForm.Font = CType(resources.GetObject("reqAddForm.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.reqAddForm, "")
        Me.HelpProvider1.SetHelpNavigator(Me.reqAddForm, CType(resources.GetObject("reqAddForm.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.reqAddForm, "")
        Me.reqAddForm.Image = CType(resources.GetObject("reqAddForm.Image"), System.Drawing.Image)
        Me.reqAddForm.ImageAlign = CType(resources.GetObject("reqAddForm.ImageAlign"), System.Drawing.ContentAlignment)
        Me.reqAddForm.ImageIndex = CType(resources.GetObject("reqAddForm.ImageIndex"), Integer)
        Me.reqAddForm.ImageList = Me.ilCheckMarks
        Me.reqAddForm.ImeMode = CType(resources.GetObject("reqAddForm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.reqAddForm.Location = CType(resources.GetObject("reqAddForm.Location"), System.Drawing.Point)
        Me.reqAddForm.Name = "reqAddForm"
        Me.reqAddForm.RightToLeft = CType(resources.GetObject("reqAddForm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.reqAddForm, CType(resources.GetObject("reqAddForm.ShowHelp"), Boolean))
        Me.reqAddForm.Size = CType(resources.GetObject("reqAddForm.Size"), System.Drawing.Size)
        Me.reqAddForm.TabIndex = CType(resources.GetObject("reqAddForm.TabIndex"), Integer)
        Me.reqAddForm.TextAlign = CType(resources.GetObject("reqAddForm.TextAlign"), System.Drawing.ContentAlignment)
        Me.reqAddForm.Visible = CType(resources.GetObject("reqAddForm.Visible"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = ""
        Me.Label7.AccessibleName = ""
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label7, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Label7, CType(resources.GetObject("Label7.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label7, "")
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = ""
        Me.Label8.AccessibleName = ""
        Me.Label8.Anchor = CType(resources.GetObject("Label8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = CType(resources.GetObject("Label8.AutoSize"), Boolean)
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Dock = CType(resources.GetObject("Label8.Dock"), System.Windows.Forms.DockStyle)
        Me.Label8.Enabled = CType(resources.GetObject("Label8.Enabled"), Boolean)
        Me.Label8.Font = CType(resources.GetObject("Label8.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label8, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Label8, CType(resources.GetObject("Label8.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label8, "")
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.ImageAlign = CType(resources.GetObject("Label8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label8.ImageIndex = CType(resources.GetObject("Label8.ImageIndex"), Integer)
        Me.Label8.ImeMode = CType(resources.GetObject("Label8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.Point)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = CType(resources.GetObject("Label8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        Me.Label8.Size = CType(resources.GetObject("Label8.Size"), System.Drawing.Size)
        Me.Label8.TabIndex = CType(resources.GetObject("Label8.TabIndex"), Integer)
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = CType(resources.GetObject("Label8.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label8.Visible = CType(resources.GetObject("Label8.Visible"), Boolean)
        '
        'doneShowInitial
        '
        Me.doneShowInitial.AccessibleDescription = ""
        Me.doneShowInitial.AccessibleName = ""
        Me.doneShowInitial.Anchor = CType(resources.GetObject("doneShowInitial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.doneShowInitial.AutoSize = CType(resources.GetObject("doneShowInitial.AutoSize"), Boolean)
        Me.doneShowInitial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.doneShowInitial.Dock = CType(resources.GetObject("doneShowInitial.Dock"), System.Windows.Forms.DockStyle)
        Me.doneShowInitial.Enabled = CType(resources.GetObject("doneShowInitial.Enabled"), Boolean)
        Me.doneShowInitial.Font = CType(resources.GetObject("doneShowInitial.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.doneShowInitial, "")
        Me.HelpProvider1.SetHelpNavigator(Me.doneShowInitial, CType(resources.GetObject("doneShowInitial.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.doneShowInitial, "")
        Me.doneShowInitial.Image = CType(resources.GetObject("doneShowInitial.Image"), System.Drawing.Image)
        Me.doneShowInitial.ImageAlign = CType(resources.GetObject("doneShowInitial.ImageAlign"), System.Drawing.ContentAlignment)
        Me.doneShowInitial.ImageIndex = CType(resources.GetObject("doneShowInitial.ImageIndex"), Integer)
        Me.doneShowInitial.ImageList = Me.ilCheckMarks
        Me.doneShowInitial.ImeMode = CType(resources.GetObject("doneShowInitial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.doneShowInitial.Location = CType(resources.GetObject("doneShowInitial.Location"), System.Drawing.Point)
        Me.doneShowInitial.Name = "doneShowInitial"
        Me.doneShowInitial.RightToLeft = CType(resources.GetObject("doneShowInitial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.doneShowInitial, CType(resources.GetObject("doneShowInitial.ShowHelp"), Boolean))
        Me.doneShowInitial.Size = CType(resources.GetObject("doneShowInitial.Size"), System.Drawing.Size)
        Me.doneShowInitial.TabIndex = CType(resources.GetObject("doneShowInitial.TabIndex"), Integer)
        Me.doneShowInitial.TextAlign = CType(resources.GetObject("doneShowInitial.TextAlign"), System.Drawing.ContentAlignment)
        Me.doneShowInitial.Visible = CType(resources.GetObject("doneShowInitial.Visible"), Boolean)
        '
        'doneStartupObject
        '
        Me.doneStartupObject.AccessibleDescription = ""
        Me.doneStartupObject.AccessibleName = ""
        Me.doneStartupObject.Anchor = CType(resources.GetObject("doneStartupObject.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.doneStartupObject.AutoSize = CType(resources.GetObject("doneStartupObject.AutoSize"), Boolean)
        Me.doneStartupObject.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.doneStartupObject.Dock = CType(resources.GetObject("doneStartupObject.Dock"), System.Windows.Forms.DockStyle)
        Me.doneStartupObject.Enabled = CType(resources.GetObject("doneStartupObject.Enabled"), Boolean)
        Me.doneStartupObject.Font = CType(resources.GetObject("doneStartupObject.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.doneStartupObject, "")
        Me.HelpProvider1.SetHelpNavigator(Me.doneStartupObject, CType(resources.GetObject("doneStartupObject.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.doneStartupObject, "")
        Me.doneStartupObject.Image = CType(resources.GetObject("doneStartupObject.Image"), System.Drawing.Image)
        Me.doneStartupObject.ImageAlign = CType(resources.GetObject("doneStartupObject.ImageAlign"), System.Drawing.ContentAlignment)
        Me.doneStartupObject.ImageIndex = CType(resources.GetObject("doneStartupObject.ImageIndex"), Integer)
        Me.doneStartupObject.ImageList = Me.ilCheckMarks
        Me.doneStartupObject.ImeMode = CType(resources.GetObject("doneStartupObject.ImeMode"), System.Windows.Forms.ImeMode)
        Me.doneStartupObject.Location = CType(resources.GetObject("doneStartupObject.Location"), System.Drawing.Point)
        Me.doneStartupObject.Name = "doneStartupObject"
        Me.doneStartupObject.RightToLeft = CType(resources.GetObject("doneStartupObject.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.doneStartupObject, CType(resources.GetObject("doneStartupObject.ShowHelp"), Boolean))
        Me.doneStartupObject.Size = CType(resources.GetObject("doneStartupObject.Size"), System.Drawing.Size)
        Me.doneStartupObject.TabIndex = CType(resources.GetObject("doneStartupObject.TabIndex"), Integer)
        Me.doneStartupObject.TextAlign = CType(resources.GetObject("doneStartupObject.TextAlign"), System.Drawing.ContentAlignment)
        Me.doneStartupObject.Visible = CType(resources.GetObject("doneStartupObject.Visible"), Boolean)
        '
        'doneShowSelect
        '
        Me.doneShowSelect.AccessibleDescription = ""
        Me.doneShowSelect.AccessibleName = ""
        Me.doneShowSelect.Anchor = CType(resources.GetObject("doneShowSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.doneShowSelect.AutoSize = CType(resources.GetObject("doneShowSelect.AutoSize"), Boolean)
        Me.doneShowSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.doneShowSelect.Dock = CType(resources.GetObject("doneShowSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.doneShowSelect.Enabled = CType(resources.GetObject("doneShowSelect.Enabled"), Boolean)
        Me.doneShowSelect.Font = CType(resources.GetObject("doneShowSelect.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.doneShowSelect, "")
        Me.HelpProvider1.SetHelpNavigator(Me.doneShowSelect, CType(resources.GetObject("doneShowSelect.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.doneShowSelect, "")
        Me.doneShowSelect.Image = CType(resources.GetObject("doneShowSelect.Image"), System.Drawing.Image)
        Me.doneShowSelect.ImageAlign = CType(resources.GetObject("doneShowSelect.ImageAlign"), System.Drawing.ContentAlignment)
        Me.doneShowSelect.ImageIndex = CType(resources.GetObject("doneShowSelect.ImageIndex"), Integer)
        Me.doneShowSelect.ImageList = Me.ilCheckMarks
        Me.doneShowSelect.ImeMode = CType(resources.GetObject("doneShowSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.doneShowSelect.Location = CType(resources.GetObject("doneShowSelect.Location"), System.Drawing.Point)
        Me.doneShowSelect.Name = "doneShowSelect"
        Me.doneShowSelect.RightToLeft = CType(resources.GetObject("doneShowSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.doneShowSelect, CType(resources.GetObject("doneShowSelect.ShowHelp"), Boolean))
        Me.doneShowSelect.Size = CType(resources.GetObject("doneShowSelect.Size"), System.Drawing.Size)
        Me.doneShowSelect.TabIndex = CType(resources.GetObject("doneShowSelect.TabIndex"), Integer)
        Me.doneShowSelect.TextAlign = CType(resources.GetObject("doneShowSelect.TextAlign"), System.Drawing.ContentAlignment)
        Me.doneShowSelect.Visible = CType(resources.GetObject("doneShowSelect.Visible"), Boolean)
        '
        'doneAddSubMain
        '
        Me.doneAddSubMain.AccessibleDescription = ""
        Me.doneAddSubMain.AccessibleName = ""
        Me.doneAddSubMain.Anchor = CType(resources.GetObject("doneAddSubMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.doneAddSubMain.AutoSize = CType(resources.GetObject("doneAddSubMain.AutoSize"), Boolean)
        Me.doneAddSubMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.doneAddSubMain.Dock = CType(resources.GetObject("doneAddSubMain.Dock"), System.Windows.Forms.DockStyle)
        Me.doneAddSubMain.Enabled = CType(resources.GetObject("doneAddSubMain.Enabled"), Boolean)
        Me.doneAddSubMain.Font = CType(resources.GetObject("doneAddSubMain.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.doneAddSubMain, "")
        Me.HelpProvider1.SetHelpNavigator(Me.doneAddSubMain, CType(resources.GetObject("doneAddSubMain.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.doneAddSubMain, "")
        Me.doneAddSubMain.Image = CType(resources.GetObject("doneAddSubMain.Image"), System.Drawing.Image)
        Me.doneAddSubMain.ImageAlign = CType(resources.GetObject("doneAddSubMain.ImageAlign"), System.Drawing.ContentAlignment)
        Me.doneAddSubMain.ImageIndex = CType(resources.GetObject("doneAddSubMain.ImageIndex"), Integer)
        Me.doneAddSubMain.ImageList = Me.ilCheckMarks
        Me.doneAddSubMain.ImeMode = CType(resources.GetObject("doneAddSubMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.doneAddSubMain.Location = CType(resources.GetObject("doneAddSubMain.Location"), System.Drawing.Point)
        Me.doneAddSubMain.Name = "doneAddSubMain"
        Me.doneAddSubMain.RightToLeft = CType(resources.GetObject("doneAddSubMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.doneAddSubMain, CType(resources.GetObject("doneAddSubMain.ShowHelp"), Boolean))
        Me.doneAddSubMain.Size = CType(resources.GetObject("doneAddSubMain.Size"), System.Drawing.Size)
        Me.doneAddSubMain.TabIndex = CType(resources.GetObject("doneAddSubMain.TabIndex"), Integer)
        Me.doneAddSubMain.TextAlign = CType(resources.GetObject("doneAddSubMain.TextAlign"), System.Drawing.ContentAlignment)
        Me.doneAddSubMain.Visible = CType(resources.GetObject("doneAddSubMain.Visible"), Boolean)
        '
        'doneAddForm
        '
        Me.doneAddForm.AccessibleDescription = ""
        Me.doneAddForm.AccessibleName = ""
        Me.doneAddForm.Anchor = CType(resources.GetObject("doneAddForm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.doneAddForm.AutoSize = CType(resources.GetObject("doneAddForm.AutoSize"), Boolean)
        Me.doneAddForm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.doneAddForm.Dock = CType(resources.GetObject("doneAddForm.Dock"), System.Windows.Forms.DockStyle)
        Me.doneAddForm.Enabled = CType(resources.GetObject("doneAddForm.Enabled"), Boolean)
        Me.doneAddForm.Font = CType(resources.GetObject("doneAddForm.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.doneAddForm, "")
        Me.HelpProvider1.SetHelpNavigator(Me.doneAddForm, CType(resources.GetObject("doneAddForm.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.doneAddForm, "")
        Me.doneAddForm.Image = CType(resources.GetObject("doneAddForm.Image"), System.Drawing.Image)
        Me.doneAddForm.ImageAlign = CType(resources.GetObject("doneAddForm.ImageAlign"), System.Drawing.ContentAlignment)
        Me.doneAddForm.ImageIndex = CType(resources.GetObject("doneAddForm.ImageIndex"), Integer)
        Me.doneAddForm.ImageList = Me.ilCheckMarks
        Me.doneAddForm.ImeMode = CType(resources.GetObject("doneAddForm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.doneAddForm.Location = CType(resources.GetObject("doneAddForm.Location"), System.Drawing.Point)
        Me.doneAddForm.Name = "doneAddForm"
        Me.doneAddForm.RightToLeft = CType(resources.GetObject("doneAddForm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.doneAddForm, CType(resources.GetObject("doneAddForm.ShowHelp"), Boolean))
        Me.doneAddForm.Size = CType(resources.GetObject("doneAddForm.Size"), System.Drawing.Size)
        Me.doneAddForm.TabIndex = CType(resources.GetObject("doneAddForm.TabIndex"), Integer)
        Me.doneAddForm.TextAlign = CType(resources.GetObject("doneAddForm.TextAlign"), System.Drawing.ContentAlignment)
        Me.doneAddForm.Visible = CType(resources.GetObject("doneAddForm.Visible"), Boolean)
        '
        'btDoIt
        '
        Me.btDoIt.AccessibleDescription = ""
        Me.btDoIt.AccessibleName = ""
        Me.btDoIt.Anchor = CType(resources.GetObject("btDoIt.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btDoIt.BackgroundImage = CType(resources.GetObject("btDoIt.BackgroundImage"), System.Drawing.Image)
        Me.btDoIt.Dock = CType(resources.GetObject("btDoIt.Dock"), System.Windows.Forms.DockStyle)
        Me.btDoIt.Enabled = CType(resources.GetObject("btDoIt.Enabled"), Boolean)
        Me.btDoIt.FlatStyle = CType(resources.GetObject("btDoIt.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btDoIt.Font = CType(resources.GetObject("btDoIt.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btDoIt, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btDoIt, CType(resources.GetObject("btDoIt.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btDoIt, "")
        Me.btDoIt.Image = CType(resources.GetObject("btDoIt.Image"), System.Drawing.Image)
        Me.btDoIt.ImageAlign = CType(resources.GetObject("btDoIt.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btDoIt.ImageIndex = CType(resources.GetObject("btDoIt.ImageIndex"), Integer)
        Me.btDoIt.ImeMode = CType(resources.GetObject("btDoIt.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btDoIt.Location = CType(resources.GetObject("btDoIt.Location"), System.Drawing.Point)
        Me.btDoIt.Name = "btDoIt"
        Me.btDoIt.RightToLeft = CType(resources.GetObject("btDoIt.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btDoIt, CType(resources.GetObject("btDoIt.ShowHelp"), Boolean))
        Me.btDoIt.Size = CType(resources.GetObject("btDoIt.Size"), System.Drawing.Size)
        Me.btDoIt.TabIndex = CType(resources.GetObject("btDoIt.TabIndex"), Integer)
        Me.btDoIt.Text = resources.GetString("btDoIt.Text")
        Me.btDoIt.TextAlign = CType(resources.GetObject("btDoIt.TextAlign"), System.Drawing.ContentAlignment)
        Me.btDoIt.Visible = CType(resources.GetObject("btDoIt.Visible"), Boolean)
        '
        'btClose
        '
        Me.btClose.AccessibleDescription = ""
        Me.btClose.AccessibleName = ""
        Me.btClose.Anchor = CType(resources.GetObject("btClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btClose.BackgroundImage = CType(resources.GetObject("btClose.BackgroundImage"), System.Drawing.Image)
        Me.btClose.Dock = CType(resources.GetObject("btClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btClose.Enabled = CType(resources.GetObject("btClose.Enabled"), Boolean)
        Me.btClose.FlatStyle = CType(resources.GetObject("btClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btClose.Font = CType(resources.GetObject("btClose.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btClose, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btClose, CType(resources.GetObject("btClose.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btClose, "")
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
        'frmAddLanguageSelect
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
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btDoIt)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.doneShowInitial)
        Me.Controls.Add(Me.doneStartupObject)
        Me.Controls.Add(Me.doneShowSelect)
        Me.Controls.Add(Me.doneAddSubMain)
        Me.Controls.Add(Me.doneAddForm)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.reqShowInitial)
        Me.Controls.Add(Me.reqStartupObject)
        Me.Controls.Add(Me.reqShowSelect)
        Me.Controls.Add(Me.reqAddSubMain)
        Me.Controls.Add(Me.reqAddForm)
        Me.Controls.Add(Me.lblShowInitial)
        Me.Controls.Add(Me.lblStartupObject)
        Me.Controls.Add(Me.lblShowSelect)
        Me.Controls.Add(Me.lblAddSubMain)
        Me.Controls.Add(Me.lblAddForm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Add__Language-Selection_Dialog__Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmAddLanguageSelect"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAddForm As System.Windows.Forms.Label
    Friend WithEvents lblAddSubMain As System.Windows.Forms.Label
    Friend WithEvents lblShowSelect As System.Windows.Forms.Label
    Friend WithEvents lblStartupObject As System.Windows.Forms.Label
    Friend WithEvents lblShowInitial As System.Windows.Forms.Label
    Friend WithEvents reqShowInitial As System.Windows.Forms.Label
    Friend WithEvents reqStartupObject As System.Windows.Forms.Label
    Friend WithEvents reqShowSelect As System.Windows.Forms.Label
    Friend WithEvents reqAddSubMain As System.Windows.Forms.Label
    Friend WithEvents reqAddForm As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ilCheckMarks As System.Windows.Forms.ImageList
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents doneShowInitial As System.Windows.Forms.Label
    Friend WithEvents doneStartupObject As System.Windows.Forms.Label
    Friend WithEvents doneShowSelect As System.Windows.Forms.Label
    Friend WithEvents doneAddSubMain As System.Windows.Forms.Label
    Friend WithEvents doneAddForm As System.Windows.Forms.Label
#End Region 
    Friend WithEvents btDoIt As System.Windows.Forms.Button
    Friend WithEvents btClose As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class

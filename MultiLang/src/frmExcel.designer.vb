Imports System.Resources
Partial Public Class frmExcel
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmExcel))
        Me.btNext = New System.Windows.Forms.Button
        Me.btBack = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optExport = New System.Windows.Forms.RadioButton
        Me.optImport = New System.Windows.Forms.RadioButton
        Me.lblTitle1 = New System.Windows.Forms.Label
        Me.lblSubTitle1 = New System.Windows.Forms.Label
        Me.btFinish = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btBrowse = New System.Windows.Forms.Button
        Me.txtFilename = New System.Windows.Forms.TextBox
        Me.lblTitle2 = New System.Windows.Forms.Label
        Me.lblSubTitle2 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.stLanguages = New AxSftTree.AxSftTree
        Me.lblTitle4 = New System.Windows.Forms.Label
        Me.lblSubTitle4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btUseProjectName = New System.Windows.Forms.Button
        Me.cboWorksheet = New System.Windows.Forms.ComboBox
        Me.lblTitle3 = New System.Windows.Forms.Label
        Me.lblSubTitle3 = New System.Windows.Forms.Label
        Me.dlgExcelFile = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btStart = New System.Windows.Forms.Button
        Me.spProgress = New MultiLang.SmoothProgress
        Me.lblTitle5 = New System.Windows.Forms.Label
        Me.ilForStWorksheet = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.stLanguages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btNext
        '
        Me.btNext.AccessibleDescription = ""
        Me.btNext.AccessibleName = ""
        Me.btNext.Anchor = CType(resources.GetObject("btNext.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btNext.BackgroundImage = CType(resources.GetObject("btNext.BackgroundImage"), System.Drawing.Image)
        Me.btNext.Dock = CType(resources.GetObject("btNext.Dock"), System.Windows.Forms.DockStyle)
        Me.btNext.Enabled = CType(resources.GetObject("btNext.Enabled"), Boolean)
        Me.btNext.FlatStyle = CType(resources.GetObject("btNext.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btNext.Font = CType(resources.GetObject("btNext.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btNext, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btNext, CType(resources.GetObject("btNext.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btNext, "")
        Me.btNext.Image = CType(resources.GetObject("btNext.Image"), System.Drawing.Image)
        Me.btNext.ImageAlign = CType(resources.GetObject("btNext.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btNext.ImageIndex = CType(resources.GetObject("btNext.ImageIndex"), Integer)
        Me.btNext.ImeMode = CType(resources.GetObject("btNext.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btNext.Location = CType(resources.GetObject("btNext.Location"), System.Drawing.Point)
        Me.btNext.Name = "btNext"
        Me.btNext.RightToLeft = CType(resources.GetObject("btNext.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btNext, CType(resources.GetObject("btNext.ShowHelp"), Boolean))
        Me.btNext.Size = CType(resources.GetObject("btNext.Size"), System.Drawing.Size)
        Me.btNext.TabIndex = CType(resources.GetObject("btNext.TabIndex"), Integer)
        Me.btNext.Text = resources.GetString("btNext.Text")
        Me.btNext.TextAlign = CType(resources.GetObject("btNext.TextAlign"), System.Drawing.ContentAlignment)
        Me.btNext.Visible = CType(resources.GetObject("btNext.Visible"), Boolean)
        '
        'btBack
        '
        Me.btBack.AccessibleDescription = ""
        Me.btBack.AccessibleName = ""
        Me.btBack.Anchor = CType(resources.GetObject("btBack.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btBack.BackgroundImage = CType(resources.GetObject("btBack.BackgroundImage"), System.Drawing.Image)
        Me.btBack.Dock = CType(resources.GetObject("btBack.Dock"), System.Windows.Forms.DockStyle)
        Me.btBack.Enabled = CType(resources.GetObject("btBack.Enabled"), Boolean)
        Me.btBack.FlatStyle = CType(resources.GetObject("btBack.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btBack.Font = CType(resources.GetObject("btBack.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btBack, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btBack, CType(resources.GetObject("btBack.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btBack, "")
        Me.btBack.Image = CType(resources.GetObject("btBack.Image"), System.Drawing.Image)
        Me.btBack.ImageAlign = CType(resources.GetObject("btBack.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btBack.ImageIndex = CType(resources.GetObject("btBack.ImageIndex"), Integer)
        Me.btBack.ImeMode = CType(resources.GetObject("btBack.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btBack.Location = CType(resources.GetObject("btBack.Location"), System.Drawing.Point)
        Me.btBack.Name = "btBack"
        Me.btBack.RightToLeft = CType(resources.GetObject("btBack.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btBack, CType(resources.GetObject("btBack.ShowHelp"), Boolean))
        Me.btBack.Size = CType(resources.GetObject("btBack.Size"), System.Drawing.Size)
        Me.btBack.TabIndex = CType(resources.GetObject("btBack.TabIndex"), Integer)
        Me.btBack.Text = resources.GetString("btBack.Text")
        Me.btBack.TextAlign = CType(resources.GetObject("btBack.TextAlign"), System.Drawing.ContentAlignment)
        Me.btBack.Visible = CType(resources.GetObject("btBack.Visible"), Boolean)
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
        Me.Panel1.Controls.Add(Me.optExport)
        Me.Panel1.Controls.Add(Me.optImport)
        Me.Panel1.Controls.Add(Me.lblTitle1)
        Me.Panel1.Controls.Add(Me.lblSubTitle1)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Panel1, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel1, CType(resources.GetObject("Panel1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Panel1, "")
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'optExport
        '
        Me.optExport.AccessibleDescription = resources.GetString("optExport.AccessibleDescription")
        Me.optExport.AccessibleName = resources.GetString("optExport.AccessibleName")
        Me.optExport.Anchor = CType(resources.GetObject("optExport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optExport.Appearance = CType(resources.GetObject("optExport.Appearance"), System.Windows.Forms.Appearance)
        Me.optExport.BackgroundImage = CType(resources.GetObject("optExport.BackgroundImage"), System.Drawing.Image)
        Me.optExport.CheckAlign = CType(resources.GetObject("optExport.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optExport.Dock = CType(resources.GetObject("optExport.Dock"), System.Windows.Forms.DockStyle)
        Me.optExport.Enabled = CType(resources.GetObject("optExport.Enabled"), Boolean)
        Me.optExport.FlatStyle = CType(resources.GetObject("optExport.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optExport.Font = CType(resources.GetObject("optExport.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optExport, resources.GetString("optExport.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optExport, CType(resources.GetObject("optExport.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optExport, resources.GetString("optExport.HelpString"))
        Me.optExport.Image = CType(resources.GetObject("optExport.Image"), System.Drawing.Image)
        Me.optExport.ImageAlign = CType(resources.GetObject("optExport.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optExport.ImageIndex = CType(resources.GetObject("optExport.ImageIndex"), Integer)
        Me.optExport.ImeMode = CType(resources.GetObject("optExport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optExport.Location = CType(resources.GetObject("optExport.Location"), System.Drawing.Point)
        Me.optExport.Name = "optExport"
        Me.optExport.RightToLeft = CType(resources.GetObject("optExport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optExport, CType(resources.GetObject("optExport.ShowHelp"), Boolean))
        Me.optExport.Size = CType(resources.GetObject("optExport.Size"), System.Drawing.Size)
        Me.optExport.TabIndex = CType(resources.GetObject("optExport.TabIndex"), Integer)
        Me.optExport.Text = resources.GetString("optExport.Text")
        Me.optExport.TextAlign = CType(resources.GetObject("optExport.TextAlign"), System.Drawing.ContentAlignment)
        Me.optExport.Visible = CType(resources.GetObject("optExport.Visible"), Boolean)
        '
        'optImport
        '
        Me.optImport.AccessibleDescription = resources.GetString("optImport.AccessibleDescription")
        Me.optImport.AccessibleName = resources.GetString("optImport.AccessibleName")
        Me.optImport.Anchor = CType(resources.GetObject("optImport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optImport.Appearance = CType(resources.GetObject("optImport.Appearance"), System.Windows.Forms.Appearance)
        Me.optImport.BackgroundImage = CType(resources.GetObject("optImport.BackgroundImage"), System.Drawing.Image)
        Me.optImport.CheckAlign = CType(resources.GetObject("optImport.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optImport.Dock = CType(resources.GetObject("optImport.Dock"), System.Windows.Forms.DockStyle)
        Me.optImport.Enabled = CType(resources.GetObject("optImport.Enabled"), Boolean)
        Me.optImport.FlatStyle = CType(resources.GetObject("optImport.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optImport.Font = CType(resources.GetObject("optImport.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optImport, resources.GetString("optImport.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optImport, CType(resources.GetObject("optImport.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optImport, resources.GetString("optImport.HelpString"))
        Me.optImport.Image = CType(resources.GetObject("optImport.Image"), System.Drawing.Image)
        Me.optImport.ImageAlign = CType(resources.GetObject("optImport.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optImport.ImageIndex = CType(resources.GetObject("optImport.ImageIndex"), Integer)
        Me.optImport.ImeMode = CType(resources.GetObject("optImport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optImport.Location = CType(resources.GetObject("optImport.Location"), System.Drawing.Point)
        Me.optImport.Name = "optImport"
        Me.optImport.RightToLeft = CType(resources.GetObject("optImport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optImport, CType(resources.GetObject("optImport.ShowHelp"), Boolean))
        Me.optImport.Size = CType(resources.GetObject("optImport.Size"), System.Drawing.Size)
        Me.optImport.TabIndex = CType(resources.GetObject("optImport.TabIndex"), Integer)
        Me.optImport.Text = resources.GetString("optImport.Text")
        Me.optImport.TextAlign = CType(resources.GetObject("optImport.TextAlign"), System.Drawing.ContentAlignment)
        Me.optImport.Visible = CType(resources.GetObject("optImport.Visible"), Boolean)
        '
        'lblTitle1
        '
        Me.lblTitle1.AccessibleDescription = resources.GetString("lblTitle1.AccessibleDescription")
        Me.lblTitle1.AccessibleName = resources.GetString("lblTitle1.AccessibleName")
        Me.lblTitle1.Anchor = CType(resources.GetObject("lblTitle1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoSize = CType(resources.GetObject("lblTitle1.AutoSize"), Boolean)
        Me.lblTitle1.Dock = CType(resources.GetObject("lblTitle1.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTitle1.Enabled = CType(resources.GetObject("lblTitle1.Enabled"), Boolean)
        Me.lblTitle1.Font = CType(resources.GetObject("lblTitle1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblTitle1, resources.GetString("lblTitle1.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblTitle1, CType(resources.GetObject("lblTitle1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblTitle1, resources.GetString("lblTitle1.HelpString"))
        Me.lblTitle1.Image = CType(resources.GetObject("lblTitle1.Image"), System.Drawing.Image)
        Me.lblTitle1.ImageAlign = CType(resources.GetObject("lblTitle1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle1.ImageIndex = CType(resources.GetObject("lblTitle1.ImageIndex"), Integer)
        Me.lblTitle1.ImeMode = CType(resources.GetObject("lblTitle1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblTitle1.Location = CType(resources.GetObject("lblTitle1.Location"), System.Drawing.Point)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.RightToLeft = CType(resources.GetObject("lblTitle1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblTitle1, CType(resources.GetObject("lblTitle1.ShowHelp"), Boolean))
        Me.lblTitle1.Size = CType(resources.GetObject("lblTitle1.Size"), System.Drawing.Size)
        Me.lblTitle1.TabIndex = CType(resources.GetObject("lblTitle1.TabIndex"), Integer)
        Me.lblTitle1.Text = resources.GetString("lblTitle1.Text")
        Me.lblTitle1.TextAlign = CType(resources.GetObject("lblTitle1.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle1.Visible = CType(resources.GetObject("lblTitle1.Visible"), Boolean)
        '
        'lblSubTitle1
        '
        Me.lblSubTitle1.AccessibleDescription = resources.GetString("lblSubTitle1.AccessibleDescription")
        Me.lblSubTitle1.AccessibleName = resources.GetString("lblSubTitle1.AccessibleName")
        Me.lblSubTitle1.Anchor = CType(resources.GetObject("lblSubTitle1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSubTitle1.AutoSize = CType(resources.GetObject("lblSubTitle1.AutoSize"), Boolean)
        Me.lblSubTitle1.Dock = CType(resources.GetObject("lblSubTitle1.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSubTitle1.Enabled = CType(resources.GetObject("lblSubTitle1.Enabled"), Boolean)
        Me.lblSubTitle1.Font = CType(resources.GetObject("lblSubTitle1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSubTitle1, resources.GetString("lblSubTitle1.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblSubTitle1, CType(resources.GetObject("lblSubTitle1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSubTitle1, resources.GetString("lblSubTitle1.HelpString"))
        Me.lblSubTitle1.Image = CType(resources.GetObject("lblSubTitle1.Image"), System.Drawing.Image)
        Me.lblSubTitle1.ImageAlign = CType(resources.GetObject("lblSubTitle1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSubTitle1.ImageIndex = CType(resources.GetObject("lblSubTitle1.ImageIndex"), Integer)
        Me.lblSubTitle1.ImeMode = CType(resources.GetObject("lblSubTitle1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSubTitle1.Location = CType(resources.GetObject("lblSubTitle1.Location"), System.Drawing.Point)
        Me.lblSubTitle1.Name = "lblSubTitle1"
        Me.lblSubTitle1.RightToLeft = CType(resources.GetObject("lblSubTitle1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSubTitle1, CType(resources.GetObject("lblSubTitle1.ShowHelp"), Boolean))
        Me.lblSubTitle1.Size = CType(resources.GetObject("lblSubTitle1.Size"), System.Drawing.Size)
        Me.lblSubTitle1.TabIndex = CType(resources.GetObject("lblSubTitle1.TabIndex"), Integer)
        Me.lblSubTitle1.Text = resources.GetString("lblSubTitle1.Text")
        Me.lblSubTitle1.TextAlign = CType(resources.GetObject("lblSubTitle1.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSubTitle1.Visible = CType(resources.GetObject("lblSubTitle1.Visible"), Boolean)
        '
        'btFinish
        '
        Me.btFinish.AccessibleDescription = ""
        Me.btFinish.AccessibleName = ""
        Me.btFinish.Anchor = CType(resources.GetObject("btFinish.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btFinish.BackgroundImage = CType(resources.GetObject("btFinish.BackgroundImage"), System.Drawing.Image)
        Me.btFinish.Dock = CType(resources.GetObject("btFinish.Dock"), System.Windows.Forms.DockStyle)
        Me.btFinish.Enabled = CType(resources.GetObject("btFinish.Enabled"), Boolean)
        Me.btFinish.FlatStyle = CType(resources.GetObject("btFinish.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btFinish.Font = CType(resources.GetObject("btFinish.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btFinish, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btFinish, CType(resources.GetObject("btFinish.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btFinish, "")
        Me.btFinish.Image = CType(resources.GetObject("btFinish.Image"), System.Drawing.Image)
        Me.btFinish.ImageAlign = CType(resources.GetObject("btFinish.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btFinish.ImageIndex = CType(resources.GetObject("btFinish.ImageIndex"), Integer)
        Me.btFinish.ImeMode = CType(resources.GetObject("btFinish.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btFinish.Location = CType(resources.GetObject("btFinish.Location"), System.Drawing.Point)
        Me.btFinish.Name = "btFinish"
        Me.btFinish.RightToLeft = CType(resources.GetObject("btFinish.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btFinish, CType(resources.GetObject("btFinish.ShowHelp"), Boolean))
        Me.btFinish.Size = CType(resources.GetObject("btFinish.Size"), System.Drawing.Size)
        Me.btFinish.TabIndex = CType(resources.GetObject("btFinish.TabIndex"), Integer)
        Me.btFinish.Text = resources.GetString("btFinish.Text")
        Me.btFinish.TextAlign = CType(resources.GetObject("btFinish.TextAlign"), System.Drawing.ContentAlignment)
        Me.btFinish.Visible = CType(resources.GetObject("btFinish.Visible"), Boolean)
        '
        'Panel2
        '
        Me.Panel2.AccessibleDescription = ""
        Me.Panel2.AccessibleName = ""
        Me.Panel2.Anchor = CType(resources.GetObject("Panel2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = CType(resources.GetObject("Panel2.AutoScroll"), Boolean)
        Me.Panel2.AutoScrollMargin = CType(resources.GetObject("Panel2.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel2.AutoScrollMinSize = CType(resources.GetObject("Panel2.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.btBrowse)
        Me.Panel2.Controls.Add(Me.txtFilename)
        Me.Panel2.Controls.Add(Me.lblTitle2)
        Me.Panel2.Controls.Add(Me.lblSubTitle2)
        Me.Panel2.Dock = CType(resources.GetObject("Panel2.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel2.Enabled = CType(resources.GetObject("Panel2.Enabled"), Boolean)
        Me.Panel2.Font = CType(resources.GetObject("Panel2.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Panel2, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel2, CType(resources.GetObject("Panel2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Panel2, "")
        Me.Panel2.ImeMode = CType(resources.GetObject("Panel2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel2.Location = CType(resources.GetObject("Panel2.Location"), System.Drawing.Point)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.RightToLeft = CType(resources.GetObject("Panel2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        Me.Panel2.Size = CType(resources.GetObject("Panel2.Size"), System.Drawing.Size)
        Me.Panel2.TabIndex = CType(resources.GetObject("Panel2.TabIndex"), Integer)
        Me.Panel2.Visible = CType(resources.GetObject("Panel2.Visible"), Boolean)
        '
        'btBrowse
        '
        Me.btBrowse.AccessibleDescription = resources.GetString("btBrowse.AccessibleDescription")
        Me.btBrowse.AccessibleName = resources.GetString("btBrowse.AccessibleName")
        Me.btBrowse.Anchor = CType(resources.GetObject("btBrowse.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btBrowse.BackgroundImage = CType(resources.GetObject("btBrowse.BackgroundImage"), System.Drawing.Image)
        Me.btBrowse.Dock = CType(resources.GetObject("btBrowse.Dock"), System.Windows.Forms.DockStyle)
        Me.btBrowse.Enabled = CType(resources.GetObject("btBrowse.Enabled"), Boolean)
        Me.btBrowse.FlatStyle = CType(resources.GetObject("btBrowse.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btBrowse.Font = CType(resources.GetObject("btBrowse.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btBrowse, resources.GetString("btBrowse.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btBrowse, CType(resources.GetObject("btBrowse.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btBrowse, resources.GetString("btBrowse.HelpString"))
        Me.btBrowse.Image = CType(resources.GetObject("btBrowse.Image"), System.Drawing.Image)
        Me.btBrowse.ImageAlign = CType(resources.GetObject("btBrowse.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btBrowse.ImageIndex = CType(resources.GetObject("btBrowse.ImageIndex"), Integer)
        Me.btBrowse.ImeMode = CType(resources.GetObject("btBrowse.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btBrowse.Location = CType(resources.GetObject("btBrowse.Location"), System.Drawing.Point)
        Me.btBrowse.Name = "btBrowse"
        Me.btBrowse.RightToLeft = CType(resources.GetObject("btBrowse.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btBrowse, CType(resources.GetObject("btBrowse.ShowHelp"), Boolean))
        Me.btBrowse.Size = CType(resources.GetObject("btBrowse.Size"), System.Drawing.Size)
        Me.btBrowse.TabIndex = CType(resources.GetObject("btBrowse.TabIndex"), Integer)
        Me.btBrowse.Text = resources.GetString("btBrowse.Text")
        Me.btBrowse.TextAlign = CType(resources.GetObject("btBrowse.TextAlign"), System.Drawing.ContentAlignment)
        Me.btBrowse.Visible = CType(resources.GetObject("btBrowse.Visible"), Boolean)
        '
        'txtFilename
        '
        Me.txtFilename.AccessibleDescription = resources.GetString("txtFilename.AccessibleDescription")
        Me.txtFilename.AccessibleName = resources.GetString("txtFilename.AccessibleName")
        Me.txtFilename.Anchor = CType(resources.GetObject("txtFilename.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtFilename.AutoSize = CType(resources.GetObject("txtFilename.AutoSize"), Boolean)
        Me.txtFilename.BackgroundImage = CType(resources.GetObject("txtFilename.BackgroundImage"), System.Drawing.Image)
        Me.txtFilename.Dock = CType(resources.GetObject("txtFilename.Dock"), System.Windows.Forms.DockStyle)
        Me.txtFilename.Enabled = CType(resources.GetObject("txtFilename.Enabled"), Boolean)
        Me.txtFilename.Font = CType(resources.GetObject("txtFilename.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.txtFilename, resources.GetString("txtFilename.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtFilename, CType(resources.GetObject("txtFilename.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.txtFilename, resources.GetString("txtFilename.HelpString"))
        Me.txtFilename.ImeMode = CType(resources.GetObject("txtFilename.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtFilename.Location = CType(resources.GetObject("txtFilename.Location"), System.Drawing.Point)
        Me.txtFilename.MaxLength = CType(resources.GetObject("txtFilename.MaxLength"), Integer)
        Me.txtFilename.Multiline = CType(resources.GetObject("txtFilename.Multiline"), Boolean)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.PasswordChar = CType(resources.GetObject("txtFilename.PasswordChar"), Char)
        Me.txtFilename.RightToLeft = CType(resources.GetObject("txtFilename.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtFilename.ScrollBars = CType(resources.GetObject("txtFilename.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.HelpProvider1.SetShowHelp(Me.txtFilename, CType(resources.GetObject("txtFilename.ShowHelp"), Boolean))
        Me.txtFilename.Size = CType(resources.GetObject("txtFilename.Size"), System.Drawing.Size)
        Me.txtFilename.TabIndex = CType(resources.GetObject("txtFilename.TabIndex"), Integer)
        Me.txtFilename.Text = resources.GetString("txtFilename.Text")
        Me.txtFilename.TextAlign = CType(resources.GetObject("txtFilename.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtFilename.Visible = CType(resources.GetObject("txtFilename.Visible"), Boolean)
        Me.txtFilename.WordWrap = CType(resources.GetObject("txtFilename.WordWrap"), Boolean)
        '
        'lblTitle2
        '
        Me.lblTitle2.AccessibleDescription = resources.GetString("lblTitle2.AccessibleDescription")
        Me.lblTitle2.AccessibleName = resources.GetString("lblTitle2.AccessibleName")
        Me.lblTitle2.Anchor = CType(resources.GetObject("lblTitle2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoSize = CType(resources.GetObject("lblTitle2.AutoSize"), Boolean)
        Me.lblTitle2.Dock = CType(resources.GetObject("lblTitle2.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTitle2.Enabled = CType(resources.GetObject("lblTitle2.Enabled"), Boolean)
        Me.lblTitle2.Font = CType(resources.GetObject("lblTitle2.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblTitle2, resources.GetString("lblTitle2.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblTitle2, CType(resources.GetObject("lblTitle2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblTitle2, resources.GetString("lblTitle2.HelpString"))
        Me.lblTitle2.Image = CType(resources.GetObject("lblTitle2.Image"), System.Drawing.Image)
        Me.lblTitle2.ImageAlign = CType(resources.GetObject("lblTitle2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle2.ImageIndex = CType(resources.GetObject("lblTitle2.ImageIndex"), Integer)
        Me.lblTitle2.ImeMode = CType(resources.GetObject("lblTitle2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblTitle2.Location = CType(resources.GetObject("lblTitle2.Location"), System.Drawing.Point)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.RightToLeft = CType(resources.GetObject("lblTitle2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblTitle2, CType(resources.GetObject("lblTitle2.ShowHelp"), Boolean))
        Me.lblTitle2.Size = CType(resources.GetObject("lblTitle2.Size"), System.Drawing.Size)
        Me.lblTitle2.TabIndex = CType(resources.GetObject("lblTitle2.TabIndex"), Integer)
        Me.lblTitle2.Text = resources.GetString("lblTitle2.Text")
        Me.lblTitle2.TextAlign = CType(resources.GetObject("lblTitle2.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle2.Visible = CType(resources.GetObject("lblTitle2.Visible"), Boolean)
        '
        'lblSubTitle2
        '
        Me.lblSubTitle2.AccessibleDescription = resources.GetString("lblSubTitle2.AccessibleDescription")
        Me.lblSubTitle2.AccessibleName = resources.GetString("lblSubTitle2.AccessibleName")
        Me.lblSubTitle2.Anchor = CType(resources.GetObject("lblSubTitle2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSubTitle2.AutoSize = CType(resources.GetObject("lblSubTitle2.AutoSize"), Boolean)
        Me.lblSubTitle2.Dock = CType(resources.GetObject("lblSubTitle2.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSubTitle2.Enabled = CType(resources.GetObject("lblSubTitle2.Enabled"), Boolean)
        Me.lblSubTitle2.Font = CType(resources.GetObject("lblSubTitle2.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSubTitle2, resources.GetString("lblSubTitle2.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblSubTitle2, CType(resources.GetObject("lblSubTitle2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSubTitle2, resources.GetString("lblSubTitle2.HelpString"))
        Me.lblSubTitle2.Image = CType(resources.GetObject("lblSubTitle2.Image"), System.Drawing.Image)
        Me.lblSubTitle2.ImageAlign = CType(resources.GetObject("lblSubTitle2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSubTitle2.ImageIndex = CType(resources.GetObject("lblSubTitle2.ImageIndex"), Integer)
        Me.lblSubTitle2.ImeMode = CType(resources.GetObject("lblSubTitle2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSubTitle2.Location = CType(resources.GetObject("lblSubTitle2.Location"), System.Drawing.Point)
        Me.lblSubTitle2.Name = "lblSubTitle2"
        Me.lblSubTitle2.RightToLeft = CType(resources.GetObject("lblSubTitle2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSubTitle2, CType(resources.GetObject("lblSubTitle2.ShowHelp"), Boolean))
        Me.lblSubTitle2.Size = CType(resources.GetObject("lblSubTitle2.Size"), System.Drawing.Size)
        Me.lblSubTitle2.TabIndex = CType(resources.GetObject("lblSubTitle2.TabIndex"), Integer)
        Me.lblSubTitle2.Text = resources.GetString("lblSubTitle2.Text")
        Me.lblSubTitle2.TextAlign = CType(resources.GetObject("lblSubTitle2.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSubTitle2.Visible = CType(resources.GetObject("lblSubTitle2.Visible"), Boolean)
        '
        'Panel4
        '
        Me.Panel4.AccessibleDescription = ""
        Me.Panel4.AccessibleName = ""
        Me.Panel4.Anchor = CType(resources.GetObject("Panel4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel4.AutoScroll = CType(resources.GetObject("Panel4.AutoScroll"), Boolean)
        Me.Panel4.AutoScrollMargin = CType(resources.GetObject("Panel4.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel4.AutoScrollMinSize = CType(resources.GetObject("Panel4.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.Controls.Add(Me.stLanguages)
        Me.Panel4.Controls.Add(Me.lblTitle4)
        Me.Panel4.Controls.Add(Me.lblSubTitle4)
        Me.Panel4.Dock = CType(resources.GetObject("Panel4.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel4.Enabled = CType(resources.GetObject("Panel4.Enabled"), Boolean)
        Me.Panel4.Font = CType(resources.GetObject("Panel4.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Panel4, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel4, CType(resources.GetObject("Panel4.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Panel4, "")
        Me.Panel4.ImeMode = CType(resources.GetObject("Panel4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel4.Location = CType(resources.GetObject("Panel4.Location"), System.Drawing.Point)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.RightToLeft = CType(resources.GetObject("Panel4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Panel4, CType(resources.GetObject("Panel4.ShowHelp"), Boolean))
        Me.Panel4.Size = CType(resources.GetObject("Panel4.Size"), System.Drawing.Size)
        Me.Panel4.TabIndex = CType(resources.GetObject("Panel4.TabIndex"), Integer)
        Me.Panel4.Visible = CType(resources.GetObject("Panel4.Visible"), Boolean)
        '
        'stLanguages
        '
        Me.stLanguages.AccessibleDescription = resources.GetString("stLanguages.AccessibleDescription")
        Me.stLanguages.AccessibleName = resources.GetString("stLanguages.AccessibleName")
        Me.stLanguages.Anchor = CType(resources.GetObject("stLanguages.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stLanguages.BackgroundImage = CType(resources.GetObject("stLanguages.BackgroundImage"), System.Drawing.Image)
        Me.stLanguages.ContainingControl = Me
        Me.stLanguages.Dock = CType(resources.GetObject("stLanguages.Dock"), System.Windows.Forms.DockStyle)
        Me.HelpProvider1.SetHelpKeyword(Me.stLanguages, resources.GetString("stLanguages.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.stLanguages, CType(resources.GetObject("stLanguages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.stLanguages, resources.GetString("stLanguages.HelpString"))
        Me.stLanguages.ImeMode = CType(resources.GetObject("stLanguages.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stLanguages.Location = CType(resources.GetObject("stLanguages.Location"), System.Drawing.Point)
        Me.stLanguages.Name = "stLanguages"
        Me.stLanguages.OcxState = CType(resources.GetObject("stLanguages.OcxState"), System.Windows.Forms.AxHost.State)
        Me.stLanguages.RightToLeft = CType(resources.GetObject("stLanguages.RightToLeft"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.stLanguages, CType(resources.GetObject("stLanguages.ShowHelp"), Boolean))
        Me.stLanguages.Size = CType(resources.GetObject("stLanguages.Size"), System.Drawing.Size)
        Me.stLanguages.TabIndex = CType(resources.GetObject("stLanguages.TabIndex"), Integer)
        Me.stLanguages.Text = resources.GetString("stLanguages.Text")
        Me.stLanguages.Visible = CType(resources.GetObject("stLanguages.Visible"), Boolean)
        '
        'lblTitle4
        '
        Me.lblTitle4.AccessibleDescription = resources.GetString("lblTitle4.AccessibleDescription")
        Me.lblTitle4.AccessibleName = resources.GetString("lblTitle4.AccessibleName")
        Me.lblTitle4.Anchor = CType(resources.GetObject("lblTitle4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTitle4.AutoSize = CType(resources.GetObject("lblTitle4.AutoSize"), Boolean)
        Me.lblTitle4.Dock = CType(resources.GetObject("lblTitle4.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTitle4.Enabled = CType(resources.GetObject("lblTitle4.Enabled"), Boolean)
        Me.lblTitle4.Font = CType(resources.GetObject("lblTitle4.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblTitle4, resources.GetString("lblTitle4.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblTitle4, CType(resources.GetObject("lblTitle4.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblTitle4, resources.GetString("lblTitle4.HelpString"))
        Me.lblTitle4.Image = CType(resources.GetObject("lblTitle4.Image"), System.Drawing.Image)
        Me.lblTitle4.ImageAlign = CType(resources.GetObject("lblTitle4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle4.ImageIndex = CType(resources.GetObject("lblTitle4.ImageIndex"), Integer)
        Me.lblTitle4.ImeMode = CType(resources.GetObject("lblTitle4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblTitle4.Location = CType(resources.GetObject("lblTitle4.Location"), System.Drawing.Point)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.RightToLeft = CType(resources.GetObject("lblTitle4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblTitle4, CType(resources.GetObject("lblTitle4.ShowHelp"), Boolean))
        Me.lblTitle4.Size = CType(resources.GetObject("lblTitle4.Size"), System.Drawing.Size)
        Me.lblTitle4.TabIndex = CType(resources.GetObject("lblTitle4.TabIndex"), Integer)
        Me.lblTitle4.Text = resources.GetString("lblTitle4.Text")
        Me.lblTitle4.TextAlign = CType(resources.GetObject("lblTitle4.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle4.Visible = CType(resources.GetObject("lblTitle4.Visible"), Boolean)
        '
        'lblSubTitle4
        '
        Me.lblSubTitle4.AccessibleDescription = resources.GetString("lblSubTitle4.AccessibleDescription")
        Me.lblSubTitle4.AccessibleName = resources.GetString("lblSubTitle4.AccessibleName")
        Me.lblSubTitle4.Anchor = CType(resources.GetObject("lblSubTitle4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSubTitle4.AutoSize = CType(resources.GetObject("lblSubTitle4.AutoSize"), Boolean)
        Me.lblSubTitle4.Dock = CType(resources.GetObject("lblSubTitle4.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSubTitle4.Enabled = CType(resources.GetObject("lblSubTitle4.Enabled"), Boolean)
        Me.lblSubTitle4.Font = CType(resources.GetObject("lblSubTitle4.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSubTitle4, resources.GetString("lblSubTitle4.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblSubTitle4, CType(resources.GetObject("lblSubTitle4.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSubTitle4, resources.GetString("lblSubTitle4.HelpString"))
        Me.lblSubTitle4.Image = CType(resources.GetObject("lblSubTitle4.Image"), System.Drawing.Image)
        Me.lblSubTitle4.ImageAlign = CType(resources.GetObject("lblSubTitle4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSubTitle4.ImageIndex = CType(resources.GetObject("lblSubTitle4.ImageIndex"), Integer)
        Me.lblSubTitle4.ImeMode = CType(resources.GetObject("lblSubTitle4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSubTitle4.Location = CType(resources.GetObject("lblSubTitle4.Location"), System.Drawing.Point)
        Me.lblSubTitle4.Name = "lblSubTitle4"
        Me.lblSubTitle4.RightToLeft = CType(resources.GetObject("lblSubTitle4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSubTitle4, CType(resources.GetObject("lblSubTitle4.ShowHelp"), Boolean))
        Me.lblSubTitle4.Size = CType(resources.GetObject("lblSubTitle4.Size"), System.Drawing.Size)
        Me.lblSubTitle4.TabIndex = CType(resources.GetObject("lblSubTitle4.TabIndex"), Integer)
        Me.lblSubTitle4.Text = resources.GetString("lblSubTitle4.Text")
        Me.lblSubTitle4.TextAlign = CType(resources.GetObject("lblSubTitle4.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSubTitle4.Visible = CType(resources.GetObject("lblSubTitle4.Visible"), Boolean)
        '
        'Panel3
        '
        Me.Panel3.AccessibleDescription = ""
        Me.Panel3.AccessibleName = ""
        Me.Panel3.Anchor = CType(resources.GetObject("Panel3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoScroll = CType(resources.GetObject("Panel3.AutoScroll"), Boolean)
        Me.Panel3.AutoScrollMargin = CType(resources.GetObject("Panel3.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel3.AutoScrollMinSize = CType(resources.GetObject("Panel3.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.Controls.Add(Me.btUseProjectName)
        Me.Panel3.Controls.Add(Me.cboWorksheet)
        Me.Panel3.Controls.Add(Me.lblTitle3)
        Me.Panel3.Controls.Add(Me.lblSubTitle3)
        Me.Panel3.Dock = CType(resources.GetObject("Panel3.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel3.Enabled = CType(resources.GetObject("Panel3.Enabled"), Boolean)
        Me.Panel3.Font = CType(resources.GetObject("Panel3.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Panel3, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel3, CType(resources.GetObject("Panel3.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Panel3, "")
        Me.Panel3.ImeMode = CType(resources.GetObject("Panel3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel3.Location = CType(resources.GetObject("Panel3.Location"), System.Drawing.Point)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = CType(resources.GetObject("Panel3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Panel3, CType(resources.GetObject("Panel3.ShowHelp"), Boolean))
        Me.Panel3.Size = CType(resources.GetObject("Panel3.Size"), System.Drawing.Size)
        Me.Panel3.TabIndex = CType(resources.GetObject("Panel3.TabIndex"), Integer)
        Me.Panel3.Visible = CType(resources.GetObject("Panel3.Visible"), Boolean)
        '
        'btUseProjectName
        '
        Me.btUseProjectName.AccessibleDescription = resources.GetString("btUseProjectName.AccessibleDescription")
        Me.btUseProjectName.AccessibleName = resources.GetString("btUseProjectName.AccessibleName")
        Me.btUseProjectName.Anchor = CType(resources.GetObject("btUseProjectName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btUseProjectName.BackgroundImage = CType(resources.GetObject("btUseProjectName.BackgroundImage"), System.Drawing.Image)
        Me.btUseProjectName.Dock = CType(resources.GetObject("btUseProjectName.Dock"), System.Windows.Forms.DockStyle)
        Me.btUseProjectName.Enabled = CType(resources.GetObject("btUseProjectName.Enabled"), Boolean)
        Me.btUseProjectName.FlatStyle = CType(resources.GetObject("btUseProjectName.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btUseProjectName.Font = CType(resources.GetObject("btUseProjectName.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btUseProjectName, resources.GetString("btUseProjectName.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btUseProjectName, CType(resources.GetObject("btUseProjectName.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btUseProjectName, resources.GetString("btUseProjectName.HelpString"))
        Me.btUseProjectName.Image = CType(resources.GetObject("btUseProjectName.Image"), System.Drawing.Image)
        Me.btUseProjectName.ImageAlign = CType(resources.GetObject("btUseProjectName.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btUseProjectName.ImageIndex = CType(resources.GetObject("btUseProjectName.ImageIndex"), Integer)
        Me.btUseProjectName.ImeMode = CType(resources.GetObject("btUseProjectName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btUseProjectName.Location = CType(resources.GetObject("btUseProjectName.Location"), System.Drawing.Point)
        Me.btUseProjectName.Name = "btUseProjectName"
        Me.btUseProjectName.RightToLeft = CType(resources.GetObject("btUseProjectName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btUseProjectName, CType(resources.GetObject("btUseProjectName.ShowHelp"), Boolean))
        Me.btUseProjectName.Size = CType(resources.GetObject("btUseProjectName.Size"), System.Drawing.Size)
        Me.btUseProjectName.TabIndex = CType(resources.GetObject("btUseProjectName.TabIndex"), Integer)
        Me.btUseProjectName.Text = resources.GetString("btUseProjectName.Text")
        Me.btUseProjectName.TextAlign = CType(resources.GetObject("btUseProjectName.TextAlign"), System.Drawing.ContentAlignment)
        Me.btUseProjectName.Visible = CType(resources.GetObject("btUseProjectName.Visible"), Boolean)
        '
        'cboWorksheet
        '
        Me.cboWorksheet.AccessibleDescription = resources.GetString("cboWorksheet.AccessibleDescription")
        Me.cboWorksheet.AccessibleName = resources.GetString("cboWorksheet.AccessibleName")
        Me.cboWorksheet.Anchor = CType(resources.GetObject("cboWorksheet.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboWorksheet.BackgroundImage = CType(resources.GetObject("cboWorksheet.BackgroundImage"), System.Drawing.Image)
        Me.cboWorksheet.Dock = CType(resources.GetObject("cboWorksheet.Dock"), System.Windows.Forms.DockStyle)
        Me.cboWorksheet.Enabled = CType(resources.GetObject("cboWorksheet.Enabled"), Boolean)
        Me.cboWorksheet.Font = CType(resources.GetObject("cboWorksheet.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cboWorksheet, resources.GetString("cboWorksheet.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cboWorksheet, CType(resources.GetObject("cboWorksheet.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cboWorksheet, resources.GetString("cboWorksheet.HelpString"))
        Me.cboWorksheet.ImeMode = CType(resources.GetObject("cboWorksheet.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboWorksheet.IntegralHeight = CType(resources.GetObject("cboWorksheet.IntegralHeight"), Boolean)
        Me.cboWorksheet.ItemHeight = CType(resources.GetObject("cboWorksheet.ItemHeight"), Integer)
        Me.cboWorksheet.Location = CType(resources.GetObject("cboWorksheet.Location"), System.Drawing.Point)
        Me.cboWorksheet.MaxDropDownItems = CType(resources.GetObject("cboWorksheet.MaxDropDownItems"), Integer)
        Me.cboWorksheet.MaxLength = CType(resources.GetObject("cboWorksheet.MaxLength"), Integer)
        Me.cboWorksheet.Name = "cboWorksheet"
        Me.cboWorksheet.RightToLeft = CType(resources.GetObject("cboWorksheet.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cboWorksheet, CType(resources.GetObject("cboWorksheet.ShowHelp"), Boolean))
        Me.cboWorksheet.Size = CType(resources.GetObject("cboWorksheet.Size"), System.Drawing.Size)
        Me.cboWorksheet.TabIndex = CType(resources.GetObject("cboWorksheet.TabIndex"), Integer)
        Me.cboWorksheet.Text = resources.GetString("cboWorksheet.Text")
        Me.cboWorksheet.Visible = CType(resources.GetObject("cboWorksheet.Visible"), Boolean)
        '
        'lblTitle3
        '
        Me.lblTitle3.AccessibleDescription = resources.GetString("lblTitle3.AccessibleDescription")
        Me.lblTitle3.AccessibleName = resources.GetString("lblTitle3.AccessibleName")
        Me.lblTitle3.Anchor = CType(resources.GetObject("lblTitle3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTitle3.AutoSize = CType(resources.GetObject("lblTitle3.AutoSize"), Boolean)
        Me.lblTitle3.Dock = CType(resources.GetObject("lblTitle3.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTitle3.Enabled = CType(resources.GetObject("lblTitle3.Enabled"), Boolean)
        Me.lblTitle3.Font = CType(resources.GetObject("lblTitle3.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblTitle3, resources.GetString("lblTitle3.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblTitle3, CType(resources.GetObject("lblTitle3.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblTitle3, resources.GetString("lblTitle3.HelpString"))
        Me.lblTitle3.Image = CType(resources.GetObject("lblTitle3.Image"), System.Drawing.Image)
        Me.lblTitle3.ImageAlign = CType(resources.GetObject("lblTitle3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle3.ImageIndex = CType(resources.GetObject("lblTitle3.ImageIndex"), Integer)
        Me.lblTitle3.ImeMode = CType(resources.GetObject("lblTitle3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblTitle3.Location = CType(resources.GetObject("lblTitle3.Location"), System.Drawing.Point)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.RightToLeft = CType(resources.GetObject("lblTitle3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblTitle3, CType(resources.GetObject("lblTitle3.ShowHelp"), Boolean))
        Me.lblTitle3.Size = CType(resources.GetObject("lblTitle3.Size"), System.Drawing.Size)
        Me.lblTitle3.TabIndex = CType(resources.GetObject("lblTitle3.TabIndex"), Integer)
        Me.lblTitle3.Text = resources.GetString("lblTitle3.Text")
        Me.lblTitle3.TextAlign = CType(resources.GetObject("lblTitle3.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle3.Visible = CType(resources.GetObject("lblTitle3.Visible"), Boolean)
        '
        'lblSubTitle3
        '
        Me.lblSubTitle3.AccessibleDescription = resources.GetString("lblSubTitle3.AccessibleDescription")
        Me.lblSubTitle3.AccessibleName = resources.GetString("lblSubTitle3.AccessibleName")
        Me.lblSubTitle3.Anchor = CType(resources.GetObject("lblSubTitle3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSubTitle3.AutoSize = CType(resources.GetObject("lblSubTitle3.AutoSize"), Boolean)
        Me.lblSubTitle3.Dock = CType(resources.GetObject("lblSubTitle3.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSubTitle3.Enabled = CType(resources.GetObject("lblSubTitle3.Enabled"), Boolean)
        Me.lblSubTitle3.Font = CType(resources.GetObject("lblSubTitle3.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSubTitle3, resources.GetString("lblSubTitle3.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblSubTitle3, CType(resources.GetObject("lblSubTitle3.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSubTitle3, resources.GetString("lblSubTitle3.HelpString"))
        Me.lblSubTitle3.Image = CType(resources.GetObject("lblSubTitle3.Image"), System.Drawing.Image)
        Me.lblSubTitle3.ImageAlign = CType(resources.GetObject("lblSubTitle3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSubTitle3.ImageIndex = CType(resources.GetObject("lblSubTitle3.ImageIndex"), Integer)
        Me.lblSubTitle3.ImeMode = CType(resources.GetObject("lblSubTitle3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSubTitle3.Location = CType(resources.GetObject("lblSubTitle3.Location"), System.Drawing.Point)
        Me.lblSubTitle3.Name = "lblSubTitle3"
        Me.lblSubTitle3.RightToLeft = CType(resources.GetObject("lblSubTitle3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSubTitle3, CType(resources.GetObject("lblSubTitle3.ShowHelp"), Boolean))
        Me.lblSubTitle3.Size = CType(resources.GetObject("lblSubTitle3.Size"), System.Drawing.Size)
        Me.lblSubTitle3.TabIndex = CType(resources.GetObject("lblSubTitle3.TabIndex"), Integer)
        Me.lblSubTitle3.Text = resources.GetString("lblSubTitle3.Text")
        Me.lblSubTitle3.TextAlign = CType(resources.GetObject("lblSubTitle3.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSubTitle3.Visible = CType(resources.GetObject("lblSubTitle3.Visible"), Boolean)
        '
        'dlgExcelFile
        '
        Me.dlgExcelFile.DefaultExt = "xls"
        Me.dlgExcelFile.Filter = resources.GetString("dlgExcelFile.Filter")
        Me.dlgExcelFile.Title = resources.GetString("dlgExcelFile.Title")
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'Panel5
        '
        Me.Panel5.AccessibleDescription = ""
        Me.Panel5.AccessibleName = ""
        Me.Panel5.Anchor = CType(resources.GetObject("Panel5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel5.AutoScroll = CType(resources.GetObject("Panel5.AutoScroll"), Boolean)
        Me.Panel5.AutoScrollMargin = CType(resources.GetObject("Panel5.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel5.AutoScrollMinSize = CType(resources.GetObject("Panel5.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.Controls.Add(Me.btStart)
        Me.Panel5.Controls.Add(Me.spProgress)
        Me.Panel5.Controls.Add(Me.lblTitle5)
        Me.Panel5.Dock = CType(resources.GetObject("Panel5.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel5.Enabled = CType(resources.GetObject("Panel5.Enabled"), Boolean)
        Me.Panel5.Font = CType(resources.GetObject("Panel5.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Panel5, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel5, CType(resources.GetObject("Panel5.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Panel5, "")
        Me.Panel5.ImeMode = CType(resources.GetObject("Panel5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel5.Location = CType(resources.GetObject("Panel5.Location"), System.Drawing.Point)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.RightToLeft = CType(resources.GetObject("Panel5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Panel5, CType(resources.GetObject("Panel5.ShowHelp"), Boolean))
        Me.Panel5.Size = CType(resources.GetObject("Panel5.Size"), System.Drawing.Size)
        Me.Panel5.TabIndex = CType(resources.GetObject("Panel5.TabIndex"), Integer)
        Me.Panel5.Visible = CType(resources.GetObject("Panel5.Visible"), Boolean)
        '
        'btStart
        '
        Me.btStart.AccessibleDescription = resources.GetString("btStart.AccessibleDescription")
        Me.btStart.AccessibleName = resources.GetString("btStart.AccessibleName")
        Me.btStart.Anchor = CType(resources.GetObject("btStart.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btStart.BackgroundImage = CType(resources.GetObject("btStart.BackgroundImage"), System.Drawing.Image)
        Me.btStart.Dock = CType(resources.GetObject("btStart.Dock"), System.Windows.Forms.DockStyle)
        Me.btStart.Enabled = CType(resources.GetObject("btStart.Enabled"), Boolean)
        Me.btStart.FlatStyle = CType(resources.GetObject("btStart.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btStart.Font = CType(resources.GetObject("btStart.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btStart, resources.GetString("btStart.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.btStart, CType(resources.GetObject("btStart.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btStart, resources.GetString("btStart.HelpString"))
        Me.btStart.Image = CType(resources.GetObject("btStart.Image"), System.Drawing.Image)
        Me.btStart.ImageAlign = CType(resources.GetObject("btStart.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btStart.ImageIndex = CType(resources.GetObject("btStart.ImageIndex"), Integer)
        Me.btStart.ImeMode = CType(resources.GetObject("btStart.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btStart.Location = CType(resources.GetObject("btStart.Location"), System.Drawing.Point)
        Me.btStart.Name = "btStart"
        Me.btStart.RightToLeft = CType(resources.GetObject("btStart.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btStart, CType(resources.GetObject("btStart.ShowHelp"), Boolean))
        Me.btStart.Size = CType(resources.GetObject("btStart.Size"), System.Drawing.Size)
        Me.btStart.TabIndex = CType(resources.GetObject("btStart.TabIndex"), Integer)
        Me.btStart.Text = resources.GetString("btStart.Text")
        Me.btStart.TextAlign = CType(resources.GetObject("btStart.TextAlign"), System.Drawing.ContentAlignment)
        Me.btStart.Visible = CType(resources.GetObject("btStart.Visible"), Boolean)
        '
        'spProgress
        '
        Me.spProgress.AccessibleDescription = resources.GetString("spProgress.AccessibleDescription")
        Me.spProgress.AccessibleName = resources.GetString("spProgress.AccessibleName")
        Me.spProgress.Anchor = CType(resources.GetObject("spProgress.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.spProgress.AutoScroll = CType(resources.GetObject("spProgress.AutoScroll"), Boolean)
        Me.spProgress.AutoScrollMargin = CType(resources.GetObject("spProgress.AutoScrollMargin"), System.Drawing.Size)
        Me.spProgress.AutoScrollMinSize = CType(resources.GetObject("spProgress.AutoScrollMinSize"), System.Drawing.Size)
        Me.spProgress.BackgroundImage = CType(resources.GetObject("spProgress.BackgroundImage"), System.Drawing.Image)
        Me.spProgress.Dock = CType(resources.GetObject("spProgress.Dock"), System.Windows.Forms.DockStyle)
        Me.spProgress.Enabled = CType(resources.GetObject("spProgress.Enabled"), Boolean)
        Me.spProgress.Font = CType(resources.GetObject("spProgress.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.spProgress, resources.GetString("spProgress.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.spProgress, CType(resources.GetObject("spProgress.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.spProgress, resources.GetString("spProgress.HelpString"))
        Me.spProgress.ImeMode = CType(resources.GetObject("spProgress.ImeMode"), System.Windows.Forms.ImeMode)
        Me.spProgress.Location = CType(resources.GetObject("spProgress.Location"), System.Drawing.Point)
        Me.spProgress.Maximum = 100
        Me.spProgress.Minimum = 0
        Me.spProgress.Name = "spProgress"
        Me.spProgress.ProgressBarColor = System.Drawing.SystemColors.Highlight
        Me.spProgress.RightToLeft = CType(resources.GetObject("spProgress.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.spProgress, CType(resources.GetObject("spProgress.ShowHelp"), Boolean))
        Me.spProgress.Size = CType(resources.GetObject("spProgress.Size"), System.Drawing.Size)
        Me.spProgress.TabIndex = CType(resources.GetObject("spProgress.TabIndex"), Integer)
        Me.spProgress.Value = 0
        Me.spProgress.Visible = CType(resources.GetObject("spProgress.Visible"), Boolean)
        '
        'lblTitle5
        '
        Me.lblTitle5.AccessibleDescription = resources.GetString("lblTitle5.AccessibleDescription")
        Me.lblTitle5.AccessibleName = resources.GetString("lblTitle5.AccessibleName")
        Me.lblTitle5.Anchor = CType(resources.GetObject("lblTitle5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTitle5.AutoSize = CType(resources.GetObject("lblTitle5.AutoSize"), Boolean)
        Me.lblTitle5.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle5.Dock = CType(resources.GetObject("lblTitle5.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTitle5.Enabled = CType(resources.GetObject("lblTitle5.Enabled"), Boolean)
        Me.lblTitle5.Font = CType(resources.GetObject("lblTitle5.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblTitle5, resources.GetString("lblTitle5.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblTitle5, CType(resources.GetObject("lblTitle5.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblTitle5, resources.GetString("lblTitle5.HelpString"))
        Me.lblTitle5.Image = CType(resources.GetObject("lblTitle5.Image"), System.Drawing.Image)
        Me.lblTitle5.ImageAlign = CType(resources.GetObject("lblTitle5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle5.ImageIndex = CType(resources.GetObject("lblTitle5.ImageIndex"), Integer)
        Me.lblTitle5.ImeMode = CType(resources.GetObject("lblTitle5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblTitle5.Location = CType(resources.GetObject("lblTitle5.Location"), System.Drawing.Point)
        Me.lblTitle5.Name = "lblTitle5"
        Me.lblTitle5.RightToLeft = CType(resources.GetObject("lblTitle5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblTitle5, CType(resources.GetObject("lblTitle5.ShowHelp"), Boolean))
        Me.lblTitle5.Size = CType(resources.GetObject("lblTitle5.Size"), System.Drawing.Size)
        Me.lblTitle5.TabIndex = CType(resources.GetObject("lblTitle5.TabIndex"), Integer)
        Me.lblTitle5.Text = resources.GetString("lblTitle5.Text")
        Me.lblTitle5.TextAlign = CType(resources.GetObject("lblTitle5.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblTitle5.Visible = CType(resources.GetObject("lblTitle5.Visible"), Boolean)
        '
        'ilForStWorksheet
        '
        Me.ilForStWorksheet.ImageSize = CType(resources.GetObject("ilForStWorksheet.ImageSize"), System.Drawing.Size)
        Me.ilForStWorksheet.ImageStream = CType(resources.GetObject("ilForStWorksheet.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilForStWorksheet.TransparentColor = System.Drawing.Color.Silver
        '
        'frmExcel
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.btBack)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btFinish)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Excel_Import_Export_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmExcel"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.stLanguages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

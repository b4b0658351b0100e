Option Strict Off
Option Explicit On
Partial Class frmSetup
    Inherits System.Windows.Forms.Form
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetup))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.lblCSSDLangSelectTemplate = New System.Windows.Forms.TabControl
        Me.Options = New System.Windows.Forms.TabPage
        Me.cbFlatPropertiesList = New System.Windows.Forms.CheckBox
        Me.cbShowCheckBoxInControlTab = New System.Windows.Forms.CheckBox
        Me.cbNewProjectProperties = New System.Windows.Forms.CheckBox
        Me.cbLeaveWindowsOpen = New System.Windows.Forms.CheckBox
        Me.cbDebugMessages = New System.Windows.Forms.CheckBox
        Me.cbDetailedProgress = New System.Windows.Forms.CheckBox
        Me.cbShowIDsInControlsTab = New System.Windows.Forms.CheckBox
        Me.cbShowSelectDialog = New System.Windows.Forms.CheckBox
        Me.cbShowRescanDialog = New System.Windows.Forms.CheckBox
        Me.lblOnMenuSelection = New System.Windows.Forms.Label
        Me.CSTemplates = New System.Windows.Forms.TabPage
        Me.fnCS2003MlRuntimeProjTemplate = New MultiLang.ctlFileName
        Me.lblCS2003MlRuntimeProjTemplate = New System.Windows.Forms.Label
        Me.fnCS2002MlRuntimeProjTemplate = New MultiLang.ctlFileName
        Me.lblCS2002MlRuntimeProjTemplate = New System.Windows.Forms.Label
        Me.fnCSLangSelectTemplate = New MultiLang.ctlFileName
        Me.lblCSLangSelectTemplate = New System.Windows.Forms.Label
        Me.fnCSMlStringTemplate = New MultiLang.ctlFileName
        Me.lblCSMlStringTemplate = New System.Windows.Forms.Label
        Me.VBSDTemplates = New System.Windows.Forms.TabPage
        Me.fnVBSDLangSelectTemplate = New MultiLang.ctlFileName
        Me.lblVBCSLangSelectTemplate = New System.Windows.Forms.Label
        Me.fnVBSDMlStringTemplate = New MultiLang.ctlFileName
        Me.lblVBSDMlStringTemplate = New System.Windows.Forms.Label
        Me.Templates = New System.Windows.Forms.TabPage
        Me.fnProjectDbTamplate = New MultiLang.ctlFileName
        Me.lblProjectDbTemplate = New System.Windows.Forms.Label
        Me.VBTemplates = New System.Windows.Forms.TabPage
        Me.fnVB2003MlRuntimeProjTemplate = New MultiLang.ctlFileName
        Me.lblVB2003MlRuntimeProjTemplate = New System.Windows.Forms.Label
        Me.fnVB2002MlRuntimeProjTemplate = New MultiLang.ctlFileName
        Me.lblVB2002MlRuntimeProjTemplate = New System.Windows.Forms.Label
        Me.fnVBLangSelectTemplate = New MultiLang.ctlFileName
        Me.lblVBLangSelectTemplate = New System.Windows.Forms.Label
        Me.fnVBMlStringTemplate = New MultiLang.ctlFileName
        Me.lblVBMlStringTemplate = New System.Windows.Forms.Label
        Me.CppTemplates = New System.Windows.Forms.TabPage
        Me.fnCppLangSelectTemplate_resx = New MultiLang.ctlFileName
        Me.Label5 = New System.Windows.Forms.Label
        Me.fnCppLangSelectTemplate_h = New MultiLang.ctlFileName
        Me.fnCppLangSelectTemplate_cpp = New MultiLang.ctlFileName
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbCpp = New System.Windows.Forms.Label
        Me.fnCppMlStringTemplate_h = New MultiLang.ctlFileName
        Me.fnCppMlStringTemplate_cpp = New MultiLang.ctlFileName
        Me.lblCppMlStringTemplate = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CSSDTemplates = New System.Windows.Forms.TabPage
        Me.fnCSSDLangSelectTemplate = New MultiLang.ctlFileName
        Me.Label6 = New System.Windows.Forms.Label
        Me.fnCSSDMlStringTemplate = New MultiLang.ctlFileName
        Me.lblCSSDMlStringTemplate = New System.Windows.Forms.Label
        Me.dlgMdbFile = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.lblCSSDLangSelectTemplate.SuspendLayout()
        Me.Options.SuspendLayout()
        Me.CSTemplates.SuspendLayout()
        Me.VBSDTemplates.SuspendLayout()
        Me.Templates.SuspendLayout()
        Me.VBTemplates.SuspendLayout()
        Me.CppTemplates.SuspendLayout()
        Me.CSSDTemplates.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = ""
        Me.Panel1.AccessibleName = ""
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.btHelp)
        Me.Panel1.Controls.Add(Me.cmdOk)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Panel1, "The_Setup_Dialog.htm")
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
        'cmdCancel
        '
        Me.cmdCancel.AccessibleDescription = resources.GetString("cmdCancel.AccessibleDescription")
        Me.cmdCancel.AccessibleName = resources.GetString("cmdCancel.AccessibleName")
        Me.cmdCancel.Anchor = CType(resources.GetObject("cmdCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackgroundImage = CType(resources.GetObject("cmdCancel.BackgroundImage"), System.Drawing.Image)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Dock = CType(resources.GetObject("cmdCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdCancel.Enabled = CType(resources.GetObject("cmdCancel.Enabled"), Boolean)
        Me.cmdCancel.FlatStyle = CType(resources.GetObject("cmdCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdCancel.Font = CType(resources.GetObject("cmdCancel.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cmdCancel, resources.GetString("cmdCancel.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cmdCancel, CType(resources.GetObject("cmdCancel.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cmdCancel, resources.GetString("cmdCancel.HelpString"))
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = CType(resources.GetObject("cmdCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdCancel.ImageIndex = CType(resources.GetObject("cmdCancel.ImageIndex"), Integer)
        Me.cmdCancel.ImeMode = CType(resources.GetObject("cmdCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdCancel.Location = CType(resources.GetObject("cmdCancel.Location"), System.Drawing.Point)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = CType(resources.GetObject("cmdCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cmdCancel, CType(resources.GetObject("cmdCancel.ShowHelp"), Boolean))
        Me.cmdCancel.Size = CType(resources.GetObject("cmdCancel.Size"), System.Drawing.Size)
        Me.cmdCancel.TabIndex = CType(resources.GetObject("cmdCancel.TabIndex"), Integer)
        Me.cmdCancel.Text = resources.GetString("cmdCancel.Text")
        Me.cmdCancel.TextAlign = CType(resources.GetObject("cmdCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdCancel.Visible = CType(resources.GetObject("cmdCancel.Visible"), Boolean)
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
        'cmdOk
        '
        Me.cmdOk.AccessibleDescription = resources.GetString("cmdOk.AccessibleDescription")
        Me.cmdOk.AccessibleName = resources.GetString("cmdOk.AccessibleName")
        Me.cmdOk.Anchor = CType(resources.GetObject("cmdOk.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackgroundImage = CType(resources.GetObject("cmdOk.BackgroundImage"), System.Drawing.Image)
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Dock = CType(resources.GetObject("cmdOk.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdOk.Enabled = CType(resources.GetObject("cmdOk.Enabled"), Boolean)
        Me.cmdOk.FlatStyle = CType(resources.GetObject("cmdOk.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdOk.Font = CType(resources.GetObject("cmdOk.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cmdOk, resources.GetString("cmdOk.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cmdOk, CType(resources.GetObject("cmdOk.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cmdOk, resources.GetString("cmdOk.HelpString"))
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.ImageAlign = CType(resources.GetObject("cmdOk.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdOk.ImageIndex = CType(resources.GetObject("cmdOk.ImageIndex"), Integer)
        Me.cmdOk.ImeMode = CType(resources.GetObject("cmdOk.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdOk.Location = CType(resources.GetObject("cmdOk.Location"), System.Drawing.Point)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = CType(resources.GetObject("cmdOk.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cmdOk, CType(resources.GetObject("cmdOk.ShowHelp"), Boolean))
        Me.cmdOk.Size = CType(resources.GetObject("cmdOk.Size"), System.Drawing.Size)
        Me.cmdOk.TabIndex = CType(resources.GetObject("cmdOk.TabIndex"), Integer)
        Me.cmdOk.Text = resources.GetString("cmdOk.Text")
        Me.cmdOk.TextAlign = CType(resources.GetObject("cmdOk.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdOk.Visible = CType(resources.GetObject("cmdOk.Visible"), Boolean)
        '
        'lblCSSDLangSelectTemplate
        '
        Me.lblCSSDLangSelectTemplate.AccessibleDescription = ""
        Me.lblCSSDLangSelectTemplate.AccessibleName = ""
        Me.lblCSSDLangSelectTemplate.Alignment = CType(resources.GetObject("lblCSSDLangSelectTemplate.Alignment"), System.Windows.Forms.TabAlignment)
        Me.lblCSSDLangSelectTemplate.Anchor = CType(resources.GetObject("lblCSSDLangSelectTemplate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblCSSDLangSelectTemplate.Appearance = CType(resources.GetObject("lblCSSDLangSelectTemplate.Appearance"), System.Windows.Forms.TabAppearance)
        Me.lblCSSDLangSelectTemplate.BackgroundImage = CType(resources.GetObject("lblCSSDLangSelectTemplate.BackgroundImage"), System.Drawing.Image)
        Me.lblCSSDLangSelectTemplate.Controls.Add(Me.Options)
        Me.lblCSSDLangSelectTemplate.Controls.Add(Me.CSTemplates)
        Me.lblCSSDLangSelectTemplate.Controls.Add(Me.VBSDTemplates)
        Me.lblCSSDLangSelectTemplate.Controls.Add(Me.Templates)
        Me.lblCSSDLangSelectTemplate.Controls.Add(Me.VBTemplates)
        Me.lblCSSDLangSelectTemplate.Controls.Add(Me.CppTemplates)
        Me.lblCSSDLangSelectTemplate.Controls.Add(Me.CSSDTemplates)
        Me.lblCSSDLangSelectTemplate.Dock = CType(resources.GetObject("lblCSSDLangSelectTemplate.Dock"), System.Windows.Forms.DockStyle)
        Me.lblCSSDLangSelectTemplate.Enabled = CType(resources.GetObject("lblCSSDLangSelectTemplate.Enabled"), Boolean)
        Me.lblCSSDLangSelectTemplate.Font = CType(resources.GetObject("lblCSSDLangSelectTemplate.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblCSSDLangSelectTemplate, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblCSSDLangSelectTemplate, CType(resources.GetObject("lblCSSDLangSelectTemplate.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblCSSDLangSelectTemplate, "")
        Me.lblCSSDLangSelectTemplate.ImeMode = CType(resources.GetObject("lblCSSDLangSelectTemplate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblCSSDLangSelectTemplate.ItemSize = CType(resources.GetObject("lblCSSDLangSelectTemplate.ItemSize"), System.Drawing.Size)
        Me.lblCSSDLangSelectTemplate.Location = CType(resources.GetObject("lblCSSDLangSelectTemplate.Location"), System.Drawing.Point)
        Me.lblCSSDLangSelectTemplate.Multiline = True
        Me.lblCSSDLangSelectTemplate.Name = "lblCSSDLangSelectTemplate"
        Me.lblCSSDLangSelectTemplate.Padding = CType(resources.GetObject("lblCSSDLangSelectTemplate.Padding"), System.Drawing.Point)
        Me.lblCSSDLangSelectTemplate.RightToLeft = CType(resources.GetObject("lblCSSDLangSelectTemplate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblCSSDLangSelectTemplate.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.lblCSSDLangSelectTemplate, CType(resources.GetObject("lblCSSDLangSelectTemplate.ShowHelp"), Boolean))
        Me.lblCSSDLangSelectTemplate.ShowToolTips = CType(resources.GetObject("lblCSSDLangSelectTemplate.ShowToolTips"), Boolean)
        Me.lblCSSDLangSelectTemplate.Size = CType(resources.GetObject("lblCSSDLangSelectTemplate.Size"), System.Drawing.Size)
        Me.lblCSSDLangSelectTemplate.TabIndex = CType(resources.GetObject("lblCSSDLangSelectTemplate.TabIndex"), Integer)
        Me.lblCSSDLangSelectTemplate.Visible = CType(resources.GetObject("lblCSSDLangSelectTemplate.Visible"), Boolean)
        '
        'Options
        '
        Me.Options.AccessibleDescription = resources.GetString("Options.AccessibleDescription")
        Me.Options.AccessibleName = resources.GetString("Options.AccessibleName")
        Me.Options.Anchor = CType(resources.GetObject("Options.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Options.AutoScroll = CType(resources.GetObject("Options.AutoScroll"), Boolean)
        Me.Options.AutoScrollMargin = CType(resources.GetObject("Options.AutoScrollMargin"), System.Drawing.Size)
        Me.Options.AutoScrollMinSize = CType(resources.GetObject("Options.AutoScrollMinSize"), System.Drawing.Size)
        Me.Options.BackgroundImage = CType(resources.GetObject("Options.BackgroundImage"), System.Drawing.Image)
        Me.Options.Controls.Add(Me.cbFlatPropertiesList)
        Me.Options.Controls.Add(Me.cbShowCheckBoxInControlTab)
        Me.Options.Controls.Add(Me.cbNewProjectProperties)
        Me.Options.Controls.Add(Me.cbLeaveWindowsOpen)
        Me.Options.Controls.Add(Me.cbDebugMessages)
        Me.Options.Controls.Add(Me.cbDetailedProgress)
        Me.Options.Controls.Add(Me.cbShowIDsInControlsTab)
        Me.Options.Controls.Add(Me.cbShowSelectDialog)
        Me.Options.Controls.Add(Me.cbShowRescanDialog)
        Me.Options.Controls.Add(Me.lblOnMenuSelection)
        Me.Options.Dock = CType(resources.GetObject("Options.Dock"), System.Windows.Forms.DockStyle)
        Me.Options.Enabled = CType(resources.GetObject("Options.Enabled"), Boolean)
        Me.Options.Font = CType(resources.GetObject("Options.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Options, resources.GetString("Options.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.Options, CType(resources.GetObject("Options.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Options, resources.GetString("Options.HelpString"))
        Me.Options.ImageIndex = CType(resources.GetObject("Options.ImageIndex"), Integer)
        Me.Options.ImeMode = CType(resources.GetObject("Options.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Options.Location = CType(resources.GetObject("Options.Location"), System.Drawing.Point)
        Me.Options.Name = "Options"
        Me.Options.RightToLeft = CType(resources.GetObject("Options.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Options, CType(resources.GetObject("Options.ShowHelp"), Boolean))
        Me.Options.Size = CType(resources.GetObject("Options.Size"), System.Drawing.Size)
        Me.Options.TabIndex = CType(resources.GetObject("Options.TabIndex"), Integer)
        Me.Options.Text = resources.GetString("Options.Text")
        Me.Options.ToolTipText = resources.GetString("Options.ToolTipText")
        Me.Options.Visible = CType(resources.GetObject("Options.Visible"), Boolean)
        '
        'cbFlatPropertiesList
        '
        Me.cbFlatPropertiesList.AccessibleDescription = resources.GetString("cbFlatPropertiesList.AccessibleDescription")
        Me.cbFlatPropertiesList.AccessibleName = resources.GetString("cbFlatPropertiesList.AccessibleName")
        Me.cbFlatPropertiesList.Anchor = CType(resources.GetObject("cbFlatPropertiesList.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbFlatPropertiesList.Appearance = CType(resources.GetObject("cbFlatPropertiesList.Appearance"), System.Windows.Forms.Appearance)
        Me.cbFlatPropertiesList.BackgroundImage = CType(resources.GetObject("cbFlatPropertiesList.BackgroundImage"), System.Drawing.Image)
        Me.cbFlatPropertiesList.CheckAlign = CType(resources.GetObject("cbFlatPropertiesList.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbFlatPropertiesList.Dock = CType(resources.GetObject("cbFlatPropertiesList.Dock"), System.Windows.Forms.DockStyle)
        Me.cbFlatPropertiesList.Enabled = CType(resources.GetObject("cbFlatPropertiesList.Enabled"), Boolean)
        Me.cbFlatPropertiesList.FlatStyle = CType(resources.GetObject("cbFlatPropertiesList.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbFlatPropertiesList.Font = CType(resources.GetObject("cbFlatPropertiesList.Font"), System.Drawing.Font)
        Me.cbFlatPropertiesList.ForeColor = System.Drawing.Color.Olive
        Me.HelpProvider1.SetHelpKeyword(Me.cbFlatPropertiesList, resources.GetString("cbFlatPropertiesList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbFlatPropertiesList, CType(resources.GetObject("cbFlatPropertiesList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbFlatPropertiesList, resources.GetString("cbFlatPropertiesList.HelpString"))
        Me.cbFlatPropertiesList.Image = CType(resources.GetObject("cbFlatPropertiesList.Image"), System.Drawing.Image)
        Me.cbFlatPropertiesList.ImageAlign = CType(resources.GetObject("cbFlatPropertiesList.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbFlatPropertiesList.ImageIndex = CType(resources.GetObject("cbFlatPropertiesList.ImageIndex"), Integer)
        Me.cbFlatPropertiesList.ImeMode = CType(resources.GetObject("cbFlatPropertiesList.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbFlatPropertiesList.Location = CType(resources.GetObject("cbFlatPropertiesList.Location"), System.Drawing.Point)
        Me.cbFlatPropertiesList.Name = "cbFlatPropertiesList"
        Me.cbFlatPropertiesList.RightToLeft = CType(resources.GetObject("cbFlatPropertiesList.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbFlatPropertiesList, CType(resources.GetObject("cbFlatPropertiesList.ShowHelp"), Boolean))
        Me.cbFlatPropertiesList.Size = CType(resources.GetObject("cbFlatPropertiesList.Size"), System.Drawing.Size)
        Me.cbFlatPropertiesList.TabIndex = CType(resources.GetObject("cbFlatPropertiesList.TabIndex"), Integer)
        Me.cbFlatPropertiesList.Text = resources.GetString("cbFlatPropertiesList.Text")
        Me.cbFlatPropertiesList.TextAlign = CType(resources.GetObject("cbFlatPropertiesList.TextAlign"), System.Drawing.ContentAlignment)
        Me.cbFlatPropertiesList.Visible = CType(resources.GetObject("cbFlatPropertiesList.Visible"), Boolean)
        '
        'cbShowCheckBoxInControlTab
        '
        Me.cbShowCheckBoxInControlTab.AccessibleDescription = resources.GetString("cbShowCheckBoxInControlTab.AccessibleDescription")
        Me.cbShowCheckBoxInControlTab.AccessibleName = resources.GetString("cbShowCheckBoxInControlTab.AccessibleName")
        Me.cbShowCheckBoxInControlTab.Anchor = CType(resources.GetObject("cbShowCheckBoxInControlTab.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbShowCheckBoxInControlTab.Appearance = CType(resources.GetObject("cbShowCheckBoxInControlTab.Appearance"), System.Windows.Forms.Appearance)
        Me.cbShowCheckBoxInControlTab.BackgroundImage = CType(resources.GetObject("cbShowCheckBoxInControlTab.BackgroundImage"), System.Drawing.Image)
        Me.cbShowCheckBoxInControlTab.CheckAlign = CType(resources.GetObject("cbShowCheckBoxInControlTab.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbShowCheckBoxInControlTab.Dock = CType(resources.GetObject("cbShowCheckBoxInControlTab.Dock"), System.Windows.Forms.DockStyle)
        Me.cbShowCheckBoxInControlTab.Enabled = CType(resources.GetObject("cbShowCheckBoxInControlTab.Enabled"), Boolean)
        Me.cbShowCheckBoxInControlTab.FlatStyle = CType(resources.GetObject("cbShowCheckBoxInControlTab.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbShowCheckBoxInControlTab.Font = CType(resources.GetObject("cbShowCheckBoxInControlTab.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cbShowCheckBoxInControlTab, resources.GetString("cbShowCheckBoxInControlTab.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbShowCheckBoxInControlTab, CType(resources.GetObject("cbShowCheckBoxInControlTab.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbShowCheckBoxInControlTab, resources.GetString("cbShowCheckBoxInControlTab.HelpString"))
        Me.cbShowCheckBoxInControlTab.Image = CType(resources.GetObject("cbShowCheckBoxInControlTab.Image"), System.Drawing.Image)
        Me.cbShowCheckBoxInControlTab.ImageAlign = CType(resources.GetObject("cbShowCheckBoxInControlTab.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbShowCheckBoxInControlTab.ImageIndex = CType(resources.GetObject("cbShowCheckBoxInControlTab.ImageIndex"), Integer)
        Me.cbShowCheckBoxInControlTab.ImeMode = CType(resources.GetObject("cbShowCheckBoxInControlTab.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbShowCheckBoxInControlTab.Location = CType(resources.GetObject("cbShowCheckBoxInControlTab.Location"), System.Drawing.Point)
        Me.cbShowCheckBoxInControlTab.Name = "cbShowCheckBoxInControlTab"
        Me.cbShowCheckBoxInControlTab.RightToLeft = CType(resources.GetObject("cbShowCheckBoxInControlTab.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbShowCheckBoxInControlTab, CType(resources.GetObject("cbShowCheckBoxInControlTab.ShowHelp"), Boolean))
        Me.cbShowCheckBoxInControlTab.Size = CType(resources.GetObject("cbShowCheckBoxInControlTab.Size"), System.Drawing.Size)
        Me.cbShowCheckBoxInControlTab.TabIndex = CType(resources.GetObject("cbShowCheckBoxInControlTab.TabIndex"), Integer)
        Me.cbShowCheckBoxInControlTab.Text = resources.GetString("cbShowCheckBoxInControlTab.Text")
        Me.cbShowCheckBoxInControlTab.TextAlign = CType(resources.GetObject("cbShowCheckBoxInControlTab.TextAlign"), System.Drawing.ContentAlignment)
        Me.cbShowCheckBoxInControlTab.Visible = CType(resources.GetObject("cbShowCheckBoxInControlTab.Visible"), Boolean)
        '
        'cbNewProjectProperties
        '
        Me.cbNewProjectProperties.AccessibleDescription = resources.GetString("cbNewProjectProperties.AccessibleDescription")
        Me.cbNewProjectProperties.AccessibleName = resources.GetString("cbNewProjectProperties.AccessibleName")
        Me.cbNewProjectProperties.Anchor = CType(resources.GetObject("cbNewProjectProperties.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbNewProjectProperties.Appearance = CType(resources.GetObject("cbNewProjectProperties.Appearance"), System.Windows.Forms.Appearance)
        Me.cbNewProjectProperties.BackgroundImage = CType(resources.GetObject("cbNewProjectProperties.BackgroundImage"), System.Drawing.Image)
        Me.cbNewProjectProperties.CheckAlign = CType(resources.GetObject("cbNewProjectProperties.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbNewProjectProperties.Dock = CType(resources.GetObject("cbNewProjectProperties.Dock"), System.Windows.Forms.DockStyle)
        Me.cbNewProjectProperties.Enabled = CType(resources.GetObject("cbNewProjectProperties.Enabled"), Boolean)
        Me.cbNewProjectProperties.FlatStyle = CType(resources.GetObject("cbNewProjectProperties.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbNewProjectProperties.Font = CType(resources.GetObject("cbNewProjectProperties.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cbNewProjectProperties, resources.GetString("cbNewProjectProperties.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbNewProjectProperties, CType(resources.GetObject("cbNewProjectProperties.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbNewProjectProperties, resources.GetString("cbNewProjectProperties.HelpString"))
        Me.cbNewProjectProperties.Image = CType(resources.GetObject("cbNewProjectProperties.Image"), System.Drawing.Image)
        Me.cbNewProjectProperties.ImageAlign = CType(resources.GetObject("cbNewProjectProperties.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbNewProjectProperties.ImageIndex = CType(resources.GetObject("cbNewProjectProperties.ImageIndex"), Integer)
        Me.cbNewProjectProperties.ImeMode = CType(resources.GetObject("cbNewProjectProperties.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbNewProjectProperties.Location = CType(resources.GetObject("cbNewProjectProperties.Location"), System.Drawing.Point)
        Me.cbNewProjectProperties.Name = "cbNewProjectProperties"
        Me.cbNewProjectProperties.RightToLeft = CType(resources.GetObject("cbNewProjectProperties.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbNewProjectProperties, CType(resources.GetObject("cbNewProjectProperties.ShowHelp"), Boolean))
        Me.cbNewProjectProperties.Size = CType(resources.GetObject("cbNewProjectProperties.Size"), System.Drawing.Size)
        Me.cbNewProjectProperties.TabIndex = CType(resources.GetObject("cbNewProjectProperties.TabIndex"), Integer)
        Me.cbNewProjectProperties.Text = resources.GetString("cbNewProjectProperties.Text")
        Me.cbNewProjectProperties.TextAlign = CType(resources.GetObject("cbNewProjectProperties.TextAlign"), System.Drawing.ContentAlignment)
        Me.cbNewProjectProperties.Visible = CType(resources.GetObject("cbNewProjectProperties.Visible"), Boolean)
        '
        'cbLeaveWindowsOpen
        '
        Me.cbLeaveWindowsOpen.AccessibleDescription = resources.GetString("cbLeaveWindowsOpen.AccessibleDescription")
        Me.cbLeaveWindowsOpen.AccessibleName = resources.GetString("cbLeaveWindowsOpen.AccessibleName")
        Me.cbLeaveWindowsOpen.Anchor = CType(resources.GetObject("cbLeaveWindowsOpen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbLeaveWindowsOpen.Appearance = CType(resources.GetObject("cbLeaveWindowsOpen.Appearance"), System.Windows.Forms.Appearance)
        Me.cbLeaveWindowsOpen.BackgroundImage = CType(resources.GetObject("cbLeaveWindowsOpen.BackgroundImage"), System.Drawing.Image)
        Me.cbLeaveWindowsOpen.CheckAlign = CType(resources.GetObject("cbLeaveWindowsOpen.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbLeaveWindowsOpen.Dock = CType(resources.GetObject("cbLeaveWindowsOpen.Dock"), System.Windows.Forms.DockStyle)
        Me.cbLeaveWindowsOpen.Enabled = CType(resources.GetObject("cbLeaveWindowsOpen.Enabled"), Boolean)
        Me.cbLeaveWindowsOpen.FlatStyle = CType(resources.GetObject("cbLeaveWindowsOpen.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbLeaveWindowsOpen.Font = CType(resources.GetObject("cbLeaveWindowsOpen.Font"), System.Drawing.Font)
        Me.cbLeaveWindowsOpen.ForeColor = System.Drawing.Color.Olive
        Me.HelpProvider1.SetHelpKeyword(Me.cbLeaveWindowsOpen, resources.GetString("cbLeaveWindowsOpen.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbLeaveWindowsOpen, CType(resources.GetObject("cbLeaveWindowsOpen.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbLeaveWindowsOpen, resources.GetString("cbLeaveWindowsOpen.HelpString"))
        Me.cbLeaveWindowsOpen.Image = CType(resources.GetObject("cbLeaveWindowsOpen.Image"), System.Drawing.Image)
        Me.cbLeaveWindowsOpen.ImageAlign = CType(resources.GetObject("cbLeaveWindowsOpen.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbLeaveWindowsOpen.ImageIndex = CType(resources.GetObject("cbLeaveWindowsOpen.ImageIndex"), Integer)
        Me.cbLeaveWindowsOpen.ImeMode = CType(resources.GetObject("cbLeaveWindowsOpen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbLeaveWindowsOpen.Location = CType(resources.GetObject("cbLeaveWindowsOpen.Location"), System.Drawing.Point)
        Me.cbLeaveWindowsOpen.Name = "cbLeaveWindowsOpen"
        Me.cbLeaveWindowsOpen.RightToLeft = CType(resources.GetObject("cbLeaveWindowsOpen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbLeaveWindowsOpen, CType(resources.GetObject("cbLeaveWindowsOpen.ShowHelp"), Boolean))
        Me.cbLeaveWindowsOpen.Size = CType(resources.GetObject("cbLeaveWindowsOpen.Size"), System.Drawing.Size)
        Me.cbLeaveWindowsOpen.TabIndex = CType(resources.GetObject("cbLeaveWindowsOpen.TabIndex"), Integer)
        Me.cbLeaveWindowsOpen.Text = resources.GetString("cbLeaveWindowsOpen.Text")
        Me.cbLeaveWindowsOpen.TextAlign = CType(resources.GetObject("cbLeaveWindowsOpen.TextAlign"), System.Drawing.ContentAlignment)
        Me.cbLeaveWindowsOpen.Visible = CType(resources.GetObject("cbLeaveWindowsOpen.Visible"), Boolean)
        '
        'cbDebugMessages
        '
        Me.cbDebugMessages.AccessibleDescription = resources.GetString("cbDebugMessages.AccessibleDescription")
        Me.cbDebugMessages.AccessibleName = resources.GetString("cbDebugMessages.AccessibleName")
        Me.cbDebugMessages.Anchor = CType(resources.GetObject("cbDebugMessages.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbDebugMessages.Appearance = CType(resources.GetObject("cbDebugMessages.Appearance"), System.Windows.Forms.Appearance)
        Me.cbDebugMessages.BackgroundImage = CType(resources.GetObject("cbDebugMessages.BackgroundImage"), System.Drawing.Image)
        Me.cbDebugMessages.CheckAlign = CType(resources.GetObject("cbDebugMessages.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbDebugMessages.Dock = CType(resources.GetObject("cbDebugMessages.Dock"), System.Windows.Forms.DockStyle)
        Me.cbDebugMessages.Enabled = CType(resources.GetObject("cbDebugMessages.Enabled"), Boolean)
        Me.cbDebugMessages.FlatStyle = CType(resources.GetObject("cbDebugMessages.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbDebugMessages.Font = CType(resources.GetObject("cbDebugMessages.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cbDebugMessages, resources.GetString("cbDebugMessages.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbDebugMessages, CType(resources.GetObject("cbDebugMessages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbDebugMessages, resources.GetString("cbDebugMessages.HelpString"))
        Me.cbDebugMessages.Image = CType(resources.GetObject("cbDebugMessages.Image"), System.Drawing.Image)
        Me.cbDebugMessages.ImageAlign = CType(resources.GetObject("cbDebugMessages.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbDebugMessages.ImageIndex = CType(resources.GetObject("cbDebugMessages.ImageIndex"), Integer)
        Me.cbDebugMessages.ImeMode = CType(resources.GetObject("cbDebugMessages.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbDebugMessages.Location = CType(resources.GetObject("cbDebugMessages.Location"), System.Drawing.Point)
        Me.cbDebugMessages.Name = "cbDebugMessages"
        Me.cbDebugMessages.RightToLeft = CType(resources.GetObject("cbDebugMessages.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbDebugMessages, CType(resources.GetObject("cbDebugMessages.ShowHelp"), Boolean))
        Me.cbDebugMessages.Size = CType(resources.GetObject("cbDebugMessages.Size"), System.Drawing.Size)
        Me.cbDebugMessages.TabIndex = CType(resources.GetObject("cbDebugMessages.TabIndex"), Integer)
        Me.cbDebugMessages.Text = resources.GetString("cbDebugMessages.Text")
        Me.cbDebugMessages.TextAlign = CType(resources.GetObject("cbDebugMessages.TextAlign"), System.Drawing.ContentAlignment)
        Me.cbDebugMessages.Visible = CType(resources.GetObject("cbDebugMessages.Visible"), Boolean)
        '
        'cbDetailedProgress
        '
        Me.cbDetailedProgress.AccessibleDescription = resources.GetString("cbDetailedProgress.AccessibleDescription")
        Me.cbDetailedProgress.AccessibleName = resources.GetString("cbDetailedProgress.AccessibleName")
        Me.cbDetailedProgress.Anchor = CType(resources.GetObject("cbDetailedProgress.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbDetailedProgress.Appearance = CType(resources.GetObject("cbDetailedProgress.Appearance"), System.Windows.Forms.Appearance)
        Me.cbDetailedProgress.BackgroundImage = CType(resources.GetObject("cbDetailedProgress.BackgroundImage"), System.Drawing.Image)
        Me.cbDetailedProgress.CheckAlign = CType(resources.GetObject("cbDetailedProgress.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbDetailedProgress.Dock = CType(resources.GetObject("cbDetailedProgress.Dock"), System.Windows.Forms.DockStyle)
        Me.cbDetailedProgress.Enabled = CType(resources.GetObject("cbDetailedProgress.Enabled"), Boolean)
        Me.cbDetailedProgress.FlatStyle = CType(resources.GetObject("cbDetailedProgress.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbDetailedProgress.Font = CType(resources.GetObject("cbDetailedProgress.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cbDetailedProgress, resources.GetString("cbDetailedProgress.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbDetailedProgress, CType(resources.GetObject("cbDetailedProgress.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbDetailedProgress, resources.GetString("cbDetailedProgress.HelpString"))
        Me.cbDetailedProgress.Image = CType(resources.GetObject("cbDetailedProgress.Image"), System.Drawing.Image)
        Me.cbDetailedProgress.ImageAlign = CType(resources.GetObject("cbDetailedProgress.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbDetailedProgress.ImageIndex = CType(resources.GetObject("cbDetailedProgress.ImageIndex"), Integer)
        Me.cbDetailedProgress.ImeMode = CType(resources.GetObject("cbDetailedProgress.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbDetailedProgress.Location = CType(resources.GetObject("cbDetailedProgress.Location"), System.Drawing.Point)
        Me.cbDetailedProgress.Name = "cbDetailedProgress"
        Me.cbDetailedProgress.RightToLeft = CType(resources.GetObject("cbDetailedProgress.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()

    End Sub

End Class

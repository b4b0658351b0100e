Partial Class frmCopy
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbFrom As System.Windows.Forms.GroupBox
    Friend WithEvents rbFromCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents rbFromSelected As System.Windows.Forms.RadioButton
    Friend WithEvents rbFromResources As System.Windows.Forms.RadioButton
    Friend WithEvents cbFromLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents gbTo As System.Windows.Forms.GroupBox
    Friend WithEvents cbToLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents rbToSelected As System.Windows.Forms.RadioButton
    Friend WithEvents rbToCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents rbToAll As System.Windows.Forms.RadioButton
    Friend WithEvents gbScope As System.Windows.Forms.GroupBox
    Friend WithEvents rbScopeComponent As System.Windows.Forms.RadioButton
    Friend WithEvents rbScopeProject As System.Windows.Forms.RadioButton
    Friend WithEvents rbScopeSingle As System.Windows.Forms.RadioButton
    Friend WithEvents gbMode As System.Windows.Forms.GroupBox
    Friend WithEvents rbSourceCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbBoth As System.Windows.Forms.RadioButton
    Friend WithEvents rbControls As System.Windows.Forms.RadioButton
    Friend WithEvents btCopy As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents lblSelectedText As System.Windows.Forms.Label
    Friend WithEvents lblComponent As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCopy))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbFrom = New System.Windows.Forms.GroupBox()
        Me.cbFromLanguage = New System.Windows.Forms.ComboBox()
        Me.rbFromResources = New System.Windows.Forms.RadioButton()
        Me.rbFromSelected = New System.Windows.Forms.RadioButton()
        Me.rbFromCurrent = New System.Windows.Forms.RadioButton()
        Me.gbTo = New System.Windows.Forms.GroupBox()
        Me.rbToAll = New System.Windows.Forms.RadioButton()
        Me.cbToLanguage = New System.Windows.Forms.ComboBox()
        Me.rbToSelected = New System.Windows.Forms.RadioButton()
        Me.rbToCurrent = New System.Windows.Forms.RadioButton()
        Me.gbScope = New System.Windows.Forms.GroupBox()
        Me.lblComponent = New System.Windows.Forms.Label()
        Me.lblSelectedText = New System.Windows.Forms.Label()
        Me.rbScopeComponent = New System.Windows.Forms.RadioButton()
        Me.rbScopeProject = New System.Windows.Forms.RadioButton()
        Me.rbScopeSingle = New System.Windows.Forms.RadioButton()
        Me.gbMode = New System.Windows.Forms.GroupBox()
        Me.rbSourceCode = New System.Windows.Forms.RadioButton()
        Me.rbBoth = New System.Windows.Forms.RadioButton()
        Me.rbControls = New System.Windows.Forms.RadioButton()
        Me.btCopy = New System.Windows.Forms.Button()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.gbFrom.SuspendLayout()
        Me.gbTo.SuspendLayout()
        Me.gbScope.SuspendLayout()
        Me.gbMode.SuspendLayout()
        Me.SuspendLayout()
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
        'gbFrom
        '
        Me.gbFrom.AccessibleDescription = ""
        Me.gbFrom.AccessibleName = ""
        Me.gbFrom.Anchor = CType(resources.GetObject("gbFrom.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.gbFrom.BackgroundImage = CType(resources.GetObject("gbFrom.BackgroundImage"), System.Drawing.Image)
        Me.gbFrom.Controls.Add(Me.cbFromLanguage)
        Me.gbFrom.Controls.Add(Me.rbFromResources)
        Me.gbFrom.Controls.Add(Me.rbFromSelected)
        Me.gbFrom.Controls.Add(Me.rbFromCurrent)
        Me.gbFrom.Dock = CType(resources.GetObject("gbFrom.Dock"), System.Windows.Forms.DockStyle)
        Me.gbFrom.Enabled = CType(resources.GetObject("gbFrom.Enabled"), Boolean)
        Me.gbFrom.Font = CType(resources.GetObject("gbFrom.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.gbFrom, "")
        Me.HelpProvider1.SetHelpNavigator(Me.gbFrom, CType(resources.GetObject("gbFrom.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.gbFrom, "")
        Me.gbFrom.ImeMode = CType(resources.GetObject("gbFrom.ImeMode"), System.Windows.Forms.ImeMode)
        Me.gbFrom.Location = CType(resources.GetObject("gbFrom.Location"), System.Drawing.Point)
        Me.gbFrom.Name = "gbFrom"
        Me.gbFrom.RightToLeft = CType(resources.GetObject("gbFrom.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.gbFrom, CType(resources.GetObject("gbFrom.ShowHelp"), Boolean))
        Me.gbFrom.Size = CType(resources.GetObject("gbFrom.Size"), System.Drawing.Size)
        Me.gbFrom.TabIndex = CType(resources.GetObject("gbFrom.TabIndex"), Integer)
        Me.gbFrom.TabStop = False
        Me.gbFrom.Text = resources.GetString("gbFrom.Text")
        Me.gbFrom.Visible = CType(resources.GetObject("gbFrom.Visible"), Boolean)
        '
        'cbFromLanguage
        '
        Me.cbFromLanguage.AccessibleDescription = resources.GetString("cbFromLanguage.AccessibleDescription")
        Me.cbFromLanguage.AccessibleName = resources.GetString("cbFromLanguage.AccessibleName")
        Me.cbFromLanguage.Anchor = CType(resources.GetObject("cbFromLanguage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbFromLanguage.BackgroundImage = CType(resources.GetObject("cbFromLanguage.BackgroundImage"), System.Drawing.Image)
        Me.cbFromLanguage.Dock = CType(resources.GetObject("cbFromLanguage.Dock"), System.Windows.Forms.DockStyle)
        Me.cbFromLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFromLanguage.Enabled = CType(resources.GetObject("cbFromLanguage.Enabled"), Boolean)
        Me.cbFromLanguage.Font = CType(resources.GetObject("cbFromLanguage.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cbFromLanguage, resources.GetString("cbFromLanguage.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbFromLanguage, CType(resources.GetObject("cbFromLanguage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbFromLanguage, resources.GetString("cbFromLanguage.HelpString"))
        Me.cbFromLanguage.ImeMode = CType(resources.GetObject("cbFromLanguage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbFromLanguage.IntegralHeight = CType(resources.GetObject("cbFromLanguage.IntegralHeight"), Boolean)
        Me.cbFromLanguage.ItemHeight = CType(resources.GetObject("cbFromLanguage.ItemHeight"), Integer)
        Me.cbFromLanguage.Location = CType(resources.GetObject("cbFromLanguage.Location"), System.Drawing.Point)
        Me.cbFromLanguage.MaxDropDownItems = CType(resources.GetObject("cbFromLanguage.MaxDropDownItems"), Integer)
        Me.cbFromLanguage.MaxLength = CType(resources.GetObject("cbFromLanguage.MaxLength"), Integer)
        Me.cbFromLanguage.Name = "cbFromLanguage"
        Me.cbFromLanguage.RightToLeft = CType(resources.GetObject("cbFromLanguage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbFromLanguage, CType(resources.GetObject("cbFromLanguage.ShowHelp"), Boolean))
        Me.cbFromLanguage.Size = CType(resources.GetObject("cbFromLanguage.Size"), System.Drawing.Size)
        Me.cbFromLanguage.TabIndex = CType(resources.GetObject("cbFromLanguage.TabIndex"), Integer)
        Me.cbFromLanguage.Text = resources.GetString("cbFromLanguage.Text")
        Me.cbFromLanguage.Visible = CType(resources.GetObject("cbFromLanguage.Visible"), Boolean)
        '
        'rbFromResources
        '
        Me.rbFromResources.AccessibleDescription = resources.GetString("rbFromResources.AccessibleDescription")
        Me.rbFromResources.AccessibleName = resources.GetString("rbFromResources.AccessibleName")
        Me.rbFromResources.Anchor = CType(resources.GetObject("rbFromResources.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbFromResources.Appearance = CType(resources.GetObject("rbFromResources.Appearance"), System.Windows.Forms.Appearance)
        Me.rbFromResources.BackgroundImage = CType(resources.GetObject("rbFromResources.BackgroundImage"), System.Drawing.Image)
        Me.rbFromResources.CheckAlign = CType(resources.GetObject("rbFromResources.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbFromResources.Dock = CType(resources.GetObject("rbFromResources.Dock"), System.Windows.Forms.DockStyle)
        Me.rbFromResources.Enabled = CType(resources.GetObject("rbFromResources.Enabled"), Boolean)
        Me.rbFromResources.FlatStyle = CType(resources.GetObject("rbFromResources.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbFromResources.Font = CType(resources.GetObject("rbFromResources.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbFromResources, resources.GetString("rbFromResources.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbFromResources, CType(resources.GetObject("rbFromResources.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbFromResources, resources.GetString("rbFromResources.HelpString"))
        Me.rbFromResources.Image = CType(resources.GetObject("rbFromResources.Image"), System.Drawing.Image)
        Me.rbFromResources.ImageAlign = CType(resources.GetObject("rbFromResources.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbFromResources.ImageIndex = CType(resources.GetObject("rbFromResources.ImageIndex"), Integer)
        Me.rbFromResources.ImeMode = CType(resources.GetObject("rbFromResources.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbFromResources.Location = CType(resources.GetObject("rbFromResources.Location"), System.Drawing.Point)
        Me.rbFromResources.Name = "rbFromResources"
        Me.rbFromResources.RightToLeft = CType(resources.GetObject("rbFromResources.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbFromResources, CType(resources.GetObject("rbFromResources.ShowHelp"), Boolean))
        Me.rbFromResources.Size = CType(resources.GetObject("rbFromResources.Size"), System.Drawing.Size)
        Me.rbFromResources.TabIndex = CType(resources.GetObject("rbFromResources.TabIndex"), Integer)
        Me.rbFromResources.Text = resources.GetString("rbFromResources.Text")
        Me.rbFromResources.TextAlign = CType(resources.GetObject("rbFromResources.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbFromResources.Visible = CType(resources.GetObject("rbFromResources.Visible"), Boolean)
        '
        'rbFromSelected
        '
        Me.rbFromSelected.AccessibleDescription = resources.GetString("rbFromSelected.AccessibleDescription")
        Me.rbFromSelected.AccessibleName = resources.GetString("rbFromSelected.AccessibleName")
        Me.rbFromSelected.Anchor = CType(resources.GetObject("rbFromSelected.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbFromSelected.Appearance = CType(resources.GetObject("rbFromSelected.Appearance"), System.Windows.Forms.Appearance)
        Me.rbFromSelected.BackgroundImage = CType(resources.GetObject("rbFromSelected.BackgroundImage"), System.Drawing.Image)
        Me.rbFromSelected.CheckAlign = CType(resources.GetObject("rbFromSelected.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbFromSelected.Dock = CType(resources.GetObject("rbFromSelected.Dock"), System.Windows.Forms.DockStyle)
        Me.rbFromSelected.Enabled = CType(resources.GetObject("rbFromSelected.Enabled"), Boolean)
        Me.rbFromSelected.FlatStyle = CType(resources.GetObject("rbFromSelected.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbFromSelected.Font = CType(resources.GetObject("rbFromSelected.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbFromSelected, resources.GetString("rbFromSelected.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbFromSelected, CType(resources.GetObject("rbFromSelected.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbFromSelected, resources.GetString("rbFromSelected.HelpString"))
        Me.rbFromSelected.Image = CType(resources.GetObject("rbFromSelected.Image"), System.Drawing.Image)
        Me.rbFromSelected.ImageAlign = CType(resources.GetObject("rbFromSelected.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbFromSelected.ImageIndex = CType(resources.GetObject("rbFromSelected.ImageIndex"), Integer)
        Me.rbFromSelected.ImeMode = CType(resources.GetObject("rbFromSelected.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbFromSelected.Location = CType(resources.GetObject("rbFromSelected.Location"), System.Drawing.Point)
        Me.rbFromSelected.Name = "rbFromSelected"
        Me.rbFromSelected.RightToLeft = CType(resources.GetObject("rbFromSelected.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbFromSelected, CType(resources.GetObject("rbFromSelected.ShowHelp"), Boolean))
        Me.rbFromSelected.Size = CType(resources.GetObject("rbFromSelected.Size"), System.Drawing.Size)
        Me.rbFromSelected.TabIndex = CType(resources.GetObject("rbFromSelected.TabIndex"), Integer)
        Me.rbFromSelected.Text = resources.GetString("rbFromSelected.Text")
        Me.rbFromSelected.TextAlign = CType(resources.GetObject("rbFromSelected.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbFromSelected.Visible = CType(resources.GetObject("rbFromSelected.Visible"), Boolean)
        '
        'rbFromCurrent
        '
        Me.rbFromCurrent.AccessibleDescription = resources.GetString("rbFromCurrent.AccessibleDescription")
        Me.rbFromCurrent.AccessibleName = resources.GetString("rbFromCurrent.AccessibleName")
        Me.rbFromCurrent.Anchor = CType(resources.GetObject("rbFromCurrent.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbFromCurrent.Appearance = CType(resources.GetObject("rbFromCurrent.Appearance"), System.Windows.Forms.Appearance)
        Me.rbFromCurrent.BackgroundImage = CType(resources.GetObject("rbFromCurrent.BackgroundImage"), System.Drawing.Image)
        Me.rbFromCurrent.CheckAlign = CType(resources.GetObject("rbFromCurrent.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbFromCurrent.Dock = CType(resources.GetObject("rbFromCurrent.Dock"), System.Windows.Forms.DockStyle)
        Me.rbFromCurrent.Enabled = CType(resources.GetObject("rbFromCurrent.Enabled"), Boolean)
        Me.rbFromCurrent.FlatStyle = CType(resources.GetObject("rbFromCurrent.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbFromCurrent.Font = CType(resources.GetObject("rbFromCurrent.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbFromCurrent, resources.GetString("rbFromCurrent.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbFromCurrent, CType(resources.GetObject("rbFromCurrent.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbFromCurrent, resources.GetString("rbFromCurrent.HelpString"))
        Me.rbFromCurrent.Image = CType(resources.GetObject("rbFromCurrent.Image"), System.Drawing.Image)
        Me.rbFromCurrent.ImageAlign = CType(resources.GetObject("rbFromCurrent.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbFromCurrent.ImageIndex = CType(resources.GetObject("rbFromCurrent.ImageIndex"), Integer)
        Me.rbFromCurrent.ImeMode = CType(resources.GetObject("rbFromCurrent.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbFromCurrent.Location = CType(resources.GetObject("rbFromCurrent.Location"), System.Drawing.Point)
        Me.rbFromCurrent.Name = "rbFromCurrent"
        Me.rbFromCurrent.RightToLeft = CType(resources.GetObject("rbFromCurrent.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbFromCurrent, CType(resources.GetObject("rbFromCurrent.ShowHelp"), Boolean))
        Me.rbFromCurrent.Size = CType(resources.GetObject("rbFromCurrent.Size"), System.Drawing.Size)
        Me.rbFromCurrent.TabIndex = CType(resources.GetObject("rbFromCurrent.TabIndex"), Integer)
        Me.rbFromCurrent.Text = resources.GetString("rbFromCurrent.Text")
        Me.rbFromCurrent.TextAlign = CType(resources.GetObject("rbFromCurrent.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbFromCurrent.Visible = CType(resources.GetObject("rbFromCurrent.Visible"), Boolean)
        '
        'gbTo
        '
        Me.gbTo.AccessibleDescription = ""
        Me.gbTo.AccessibleName = ""
        Me.gbTo.Anchor = CType(resources.GetObject("gbTo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.gbTo.BackgroundImage = CType(resources.GetObject("gbTo.BackgroundImage"), System.Drawing.Image)
        Me.gbTo.Controls.Add(Me.rbToAll)
        Me.gbTo.Controls.Add(Me.cbToLanguage)
        Me.gbTo.Controls.Add(Me.rbToSelected)
        Me.gbTo.Controls.Add(Me.rbToCurrent)
        Me.gbTo.Dock = CType(resources.GetObject("gbTo.Dock"), System.Windows.Forms.DockStyle)
        Me.gbTo.Enabled = CType(resources.GetObject("gbTo.Enabled"), Boolean)
        Me.gbTo.Font = CType(resources.GetObject("gbTo.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.gbTo, "")
        Me.HelpProvider1.SetHelpNavigator(Me.gbTo, CType(resources.GetObject("gbTo.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.gbTo, "")
        Me.gbTo.ImeMode = CType(resources.GetObject("gbTo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.gbTo.Location = CType(resources.GetObject("gbTo.Location"), System.Drawing.Point)
        Me.gbTo.Name = "gbTo"
        Me.gbTo.RightToLeft = CType(resources.GetObject("gbTo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.gbTo, CType(resources.GetObject("gbTo.ShowHelp"), Boolean))
        Me.gbTo.Size = CType(resources.GetObject("gbTo.Size"), System.Drawing.Size)
        Me.gbTo.TabIndex = CType(resources.GetObject("gbTo.TabIndex"), Integer)
        Me.gbTo.TabStop = False
        Me.gbTo.Text = resources.GetString("gbTo.Text")
        Me.gbTo.Visible = CType(resources.GetObject("gbTo.Visible"), Boolean)
        '
        'rbToAll
        '
        Me.rbToAll.AccessibleDescription = resources.GetString("rbToAll.AccessibleDescription")
        Me.rbToAll.AccessibleName = resources.GetString("rbToAll.AccessibleName")
        Me.rbToAll.Anchor = CType(resources.GetObject("rbToAll.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbToAll.Appearance = CType(resources.GetObject("rbToAll.Appearance"), System.Windows.Forms.Appearance)
        Me.rbToAll.BackgroundImage = CType(resources.GetObject("rbToAll.BackgroundImage"), System.Drawing.Image)
        Me.rbToAll.CheckAlign = CType(resources.GetObject("rbToAll.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbToAll.Dock = CType(resources.GetObject("rbToAll.Dock"), System.Windows.Forms.DockStyle)
        Me.rbToAll.Enabled = CType(resources.GetObject("rbToAll.Enabled"), Boolean)
        Me.rbToAll.FlatStyle = CType(resources.GetObject("rbToAll.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbToAll.Font = CType(resources.GetObject("rbToAll.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbToAll, resources.GetString("rbToAll.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbToAll, CType(resources.GetObject("rbToAll.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbToAll, resources.GetString("rbToAll.HelpString"))
        Me.rbToAll.Image = CType(resources.GetObject("rbToAll.Image"), System.Drawing.Image)
        Me.rbToAll.ImageAlign = CType(resources.GetObject("rbToAll.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbToAll.ImageIndex = CType(resources.GetObject("rbToAll.ImageIndex"), Integer)
        Me.rbToAll.ImeMode = CType(resources.GetObject("rbToAll.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbToAll.Location = CType(resources.GetObject("rbToAll.Location"), System.Drawing.Point)
        Me.rbToAll.Name = "rbToAll"
        Me.rbToAll.RightToLeft = CType(resources.GetObject("rbToAll.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbToAll, CType(resources.GetObject("rbToAll.ShowHelp"), Boolean))
        Me.rbToAll.Size = CType(resources.GetObject("rbToAll.Size"), System.Drawing.Size)
        Me.rbToAll.TabIndex = CType(resources.GetObject("rbToAll.TabIndex"), Integer)
        Me.rbToAll.Text = resources.GetString("rbToAll.Text")
        Me.rbToAll.TextAlign = CType(resources.GetObject("rbToAll.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbToAll.Visible = CType(resources.GetObject("rbToAll.Visible"), Boolean)
        '
        'cbToLanguage
        '
        Me.cbToLanguage.AccessibleDescription = resources.GetString("cbToLanguage.AccessibleDescription")
        Me.cbToLanguage.AccessibleName = resources.GetString("cbToLanguage.AccessibleName")
        Me.cbToLanguage.Anchor = CType(resources.GetObject("cbToLanguage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbToLanguage.BackgroundImage = CType(resources.GetObject("cbToLanguage.BackgroundImage"), System.Drawing.Image)
        Me.cbToLanguage.Dock = CType(resources.GetObject("cbToLanguage.Dock"), System.Windows.Forms.DockStyle)
        Me.cbToLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbToLanguage.Enabled = CType(resources.GetObject("cbToLanguage.Enabled"), Boolean)
        Me.cbToLanguage.Font = CType(resources.GetObject("cbToLanguage.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cbToLanguage, resources.GetString("cbToLanguage.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbToLanguage, CType(resources.GetObject("cbToLanguage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbToLanguage, resources.GetString("cbToLanguage.HelpString"))
        Me.cbToLanguage.ImeMode = CType(resources.GetObject("cbToLanguage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbToLanguage.IntegralHeight = CType(resources.GetObject("cbToLanguage.IntegralHeight"), Boolean)
        Me.cbToLanguage.ItemHeight = CType(resources.GetObject("cbToLanguage.ItemHeight"), Integer)
        Me.cbToLanguage.Location = CType(resources.GetObject("cbToLanguage.Location"), System.Drawing.Point)
        Me.cbToLanguage.MaxDropDownItems = CType(resources.GetObject("cbToLanguage.MaxDropDownItems"), Integer)
        Me.cbToLanguage.MaxLength = CType(resources.GetObject("cbToLanguage.MaxLength"), Integer)
        Me.cbToLanguage.Name = "cbToLanguage"
        Me.cbToLanguage.RightToLeft = CType(resources.GetObject("cbToLanguage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbToLanguage, CType(resources.GetObject("cbToLanguage.ShowHelp"), Boolean))
        Me.cbToLanguage.Size = CType(resources.GetObject("cbToLanguage.Size"), System.Drawing.Size)
        Me.cbToLanguage.TabIndex = CType(resources.GetObject("cbToLanguage.TabIndex"), Integer)
        Me.cbToLanguage.Text = resources.GetString("cbToLanguage.Text")
        Me.cbToLanguage.Visible = CType(resources.GetObject("cbToLanguage.Visible"), Boolean)
        '
        'rbToSelected
        '
        Me.rbToSelected.AccessibleDescription = resources.GetString("rbToSelected.AccessibleDescription")
        Me.rbToSelected.AccessibleName = resources.GetString("rbToSelected.AccessibleName")
        Me.rbToSelected.Anchor = CType(resources.GetObject("rbToSelected.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbToSelected.Appearance = CType(resources.GetObject("rbToSelected.Appearance"), System.Windows.Forms.Appearance)
        Me.rbToSelected.BackgroundImage = CType(resources.GetObject("rbToSelected.BackgroundImage"), System.Drawing.Image)
        Me.rbToSelected.CheckAlign = CType(resources.GetObject("rbToSelected.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbToSelected.Dock = CType(resources.GetObject("rbToSelected.Dock"), System.Windows.Forms.DockStyle)
        Me.rbToSelected.Enabled = CType(resources.GetObject("rbToSelected.Enabled"), Boolean)
        Me.rbToSelected.FlatStyle = CType(resources.GetObject("rbToSelected.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbToSelected.Font = CType(resources.GetObject("rbToSelected.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbToSelected, resources.GetString("rbToSelected.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbToSelected, CType(resources.GetObject("rbToSelected.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbToSelected, resources.GetString("rbToSelected.HelpString"))
        Me.rbToSelected.Image = CType(resources.GetObject("rbToSelected.Image"), System.Drawing.Image)
        Me.rbToSelected.ImageAlign = CType(resources.GetObject("rbToSelected.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbToSelected.ImageIndex = CType(resources.GetObject("rbToSelected.ImageIndex"), Integer)
        Me.rbToSelected.ImeMode = CType(resources.GetObject("rbToSelected.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbToSelected.Location = CType(resources.GetObject("rbToSelected.Location"), System.Drawing.Point)
        Me.rbToSelected.Name = "rbToSelected"
        Me.rbToSelected.RightToLeft = CType(resources.GetObject("rbToSelected.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbToSelected, CType(resources.GetObject("rbToSelected.ShowHelp"), Boolean))
        Me.rbToSelected.Size = CType(resources.GetObject("rbToSelected.Size"), System.Drawing.Size)
        Me.rbToSelected.TabIndex = CType(resources.GetObject("rbToSelected.TabIndex"), Integer)
        Me.rbToSelected.Text = resources.GetString("rbToSelected.Text")
        Me.rbToSelected.TextAlign = CType(resources.GetObject("rbToSelected.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbToSelected.Visible = CType(resources.GetObject("rbToSelected.Visible"), Boolean)
        '
        'rbToCurrent
        '
        Me.rbToCurrent.AccessibleDescription = resources.GetString("rbToCurrent.AccessibleDescription")
        Me.rbToCurrent.AccessibleName = resources.GetString("rbToCurrent.AccessibleName")
        Me.rbToCurrent.Anchor = CType(resources.GetObject("rbToCurrent.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbToCurrent.Appearance = CType(resources.GetObject("rbToCurrent.Appearance"), System.Windows.Forms.Appearance)
        Me.rbToCurrent.BackgroundImage = CType(resources.GetObject("rbToCurrent.BackgroundImage"), System.Drawing.Image)
        Me.rbToCurrent.CheckAlign = CType(resources.GetObject("rbToCurrent.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbToCurrent.Dock = CType(resources.GetObject("rbToCurrent.Dock"), System.Windows.Forms.DockStyle)
        Me.rbToCurrent.Enabled = CType(resources.GetObject("rbToCurrent.Enabled"), Boolean)
        Me.rbToCurrent.FlatStyle = CType(resources.GetObject("rbToCurrent.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbToCurrent.Font = CType(resources.GetObject("rbToCurrent.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbToCurrent, resources.GetString("rbToCurrent.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbToCurrent, CType(resources.GetObject("rbToCurrent.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbToCurrent, resources.GetString("rbToCurrent.HelpString"))
        Me.rbToCurrent.Image = CType(resources.GetObject("rbToCurrent.Image"), System.Drawing.Image)
        Me.rbToCurrent.ImageAlign = CType(resources.GetObject("rbToCurrent.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbToCurrent.ImageIndex = CType(resources.GetObject("rbToCurrent.ImageIndex"), Integer)
        Me.rbToCurrent.ImeMode = CType(resources.GetObject("rbToCurrent.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbToCurrent.Location = CType(resources.GetObject("rbToCurrent.Location"), System.Drawing.Point)
        Me.rbToCurrent.Name = "rbToCurrent"
        Me.rbToCurrent.RightToLeft = CType(resources.GetObject("rbToCurrent.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbToCurrent, CType(resources.GetObject("rbToCurrent.ShowHelp"), Boolean))
        Me.rbToCurrent.Size = CType(resources.GetObject("rbToCurrent.Size"), System.Drawing.Size)
        Me.rbToCurrent.TabIndex = CType(resources.GetObject("rbToCurrent.TabIndex"), Integer)
        Me.rbToCurrent.Text = resources.GetString("rbToCurrent.Text")
        Me.rbToCurrent.TextAlign = CType(resources.GetObject("rbToCurrent.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbToCurrent.Visible = CType(resources.GetObject("rbToCurrent.Visible"), Boolean)
        '
        'gbScope
        '
        Me.gbScope.AccessibleDescription = ""
        Me.gbScope.AccessibleName = ""
        Me.gbScope.Anchor = CType(resources.GetObject("gbScope.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.gbScope.BackgroundImage = CType(resources.GetObject("gbScope.BackgroundImage"), System.Drawing.Image)
        Me.gbScope.Controls.Add(Me.lblComponent)
        Me.gbScope.Controls.Add(Me.lblSelectedText)
        Me.gbScope.Controls.Add(Me.rbScopeComponent)
        Me.gbScope.Controls.Add(Me.rbScopeProject)
        Me.gbScope.Controls.Add(Me.rbScopeSingle)
        Me.gbScope.Dock = CType(resources.GetObject("gbScope.Dock"), System.Windows.Forms.DockStyle)
        Me.gbScope.Enabled = CType(resources.GetObject("gbScope.Enabled"), Boolean)
        Me.gbScope.Font = CType(resources.GetObject("gbScope.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.gbScope, "")
        Me.HelpProvider1.SetHelpNavigator(Me.gbScope, CType(resources.GetObject("gbScope.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.gbScope, "")
        Me.gbScope.ImeMode = CType(resources.GetObject("gbScope.ImeMode"), System.Windows.Forms.ImeMode)
        Me.gbScope.Location = CType(resources.GetObject("gbScope.Location"), System.Drawing.Point)
        Me.gbScope.Name = "gbScope"
        Me.gbScope.RightToLeft = CType(resources.GetObject("gbScope.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.gbScope, CType(resources.GetObject("gbScope.ShowHelp"), Boolean))
        Me.gbScope.Size = CType(resources.GetObject("gbScope.Size"), System.Drawing.Size)
        Me.gbScope.TabIndex = CType(resources.GetObject("gbScope.TabIndex"), Integer)
        Me.gbScope.TabStop = False
        Me.gbScope.Text = resources.GetString("gbScope.Text")
        Me.gbScope.Visible = CType(resources.GetObject("gbScope.Visible"), Boolean)
        '
        'lblComponent
        '
        Me.lblComponent.AccessibleDescription = resources.GetString("lblComponent.AccessibleDescription")
        Me.lblComponent.AccessibleName = resources.GetString("lblComponent.AccessibleName")
        Me.lblComponent.Anchor = CType(resources.GetObject("lblComponent.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblComponent.AutoSize = CType(resources.GetObject("lblComponent.AutoSize"), Boolean)
        Me.lblComponent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblComponent.Dock = CType(resources.GetObject("lblComponent.Dock"), System.Windows.Forms.DockStyle)
        Me.lblComponent.Enabled = CType(resources.GetObject("lblComponent.Enabled"), Boolean)
        Me.lblComponent.Font = CType(resources.GetObject("lblComponent.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblComponent, resources.GetString("lblComponent.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblComponent, CType(resources.GetObject("lblComponent.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblComponent, resources.GetString("lblComponent.HelpString"))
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
        Me.lblComponent.Text = resources.GetString("lblComponent.Text")
        Me.lblComponent.TextAlign = CType(resources.GetObject("lblComponent.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblComponent.Visible = CType(resources.GetObject("lblComponent.Visible"), Boolean)
        '
        'lblSelectedText
        '
        Me.lblSelectedText.AccessibleDescription = resources.GetString("lblSelectedText.AccessibleDescription")
        Me.lblSelectedText.AccessibleName = resources.GetString("lblSelectedText.AccessibleName")
        Me.lblSelectedText.Anchor = CType(resources.GetObject("lblSelectedText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSelectedText.AutoSize = CType(resources.GetObject("lblSelectedText.AutoSize"), Boolean)
        Me.lblSelectedText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSelectedText.Dock = CType(resources.GetObject("lblSelectedText.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSelectedText.Enabled = CType(resources.GetObject("lblSelectedText.Enabled"), Boolean)
        Me.lblSelectedText.Font = CType(resources.GetObject("lblSelectedText.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSelectedText, resources.GetString("lblSelectedText.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblSelectedText, CType(resources.GetObject("lblSelectedText.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSelectedText, resources.GetString("lblSelectedText.HelpString"))
        Me.lblSelectedText.Image = CType(resources.GetObject("lblSelectedText.Image"), System.Drawing.Image)
        Me.lblSelectedText.ImageAlign = CType(resources.GetObject("lblSelectedText.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSelectedText.ImageIndex = CType(resources.GetObject("lblSelectedText.ImageIndex"), Integer)
        Me.lblSelectedText.ImeMode = CType(resources.GetObject("lblSelectedText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSelectedText.Location = CType(resources.GetObject("lblSelectedText.Location"), System.Drawing.Point)
        Me.lblSelectedText.Name = "lblSelectedText"
        Me.lblSelectedText.RightToLeft = CType(resources.GetObject("lblSelectedText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSelectedText, CType(resources.GetObject("lblSelectedText.ShowHelp"), Boolean))
        Me.lblSelectedText.Size = CType(resources.GetObject("lblSelectedText.Size"), System.Drawing.Size)
        Me.lblSelectedText.TabIndex = CType(resources.GetObject("lblSelectedText.TabIndex"), Integer)
        Me.lblSelectedText.Text = resources.GetString("lblSelectedText.Text")
        Me.lblSelectedText.TextAlign = CType(resources.GetObject("lblSelectedText.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSelectedText.Visible = CType(resources.GetObject("lblSelectedText.Visible"), Boolean)
        '
        'rbScopeComponent
        '
        Me.rbScopeComponent.AccessibleDescription = resources.GetString("rbScopeComponent.AccessibleDescription")
        Me.rbScopeComponent.AccessibleName = resources.GetString("rbScopeComponent.AccessibleName")
        Me.rbScopeComponent.Anchor = CType(resources.GetObject("rbScopeComponent.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbScopeComponent.Appearance = CType(resources.GetObject("rbScopeComponent.Appearance"), System.Windows.Forms.Appearance)
        Me.rbScopeComponent.BackgroundImage = CType(resources.GetObject("rbScopeComponent.BackgroundImage"), System.Drawing.Image)
        Me.rbScopeComponent.CheckAlign = CType(resources.GetObject("rbScopeComponent.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeComponent.Dock = CType(resources.GetObject("rbScopeComponent.Dock"), System.Windows.Forms.DockStyle)
        Me.rbScopeComponent.Enabled = CType(resources.GetObject("rbScopeComponent.Enabled"), Boolean)
        Me.rbScopeComponent.FlatStyle = CType(resources.GetObject("rbScopeComponent.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbScopeComponent.Font = CType(resources.GetObject("rbScopeComponent.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbScopeComponent, resources.GetString("rbScopeComponent.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbScopeComponent, CType(resources.GetObject("rbScopeComponent.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbScopeComponent, resources.GetString("rbScopeComponent.HelpString"))
        Me.rbScopeComponent.Image = CType(resources.GetObject("rbScopeComponent.Image"), System.Drawing.Image)
        Me.rbScopeComponent.ImageAlign = CType(resources.GetObject("rbScopeComponent.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeComponent.ImageIndex = CType(resources.GetObject("rbScopeComponent.ImageIndex"), Integer)
        Me.rbScopeComponent.ImeMode = CType(resources.GetObject("rbScopeComponent.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbScopeComponent.Location = CType(resources.GetObject("rbScopeComponent.Location"), System.Drawing.Point)
        Me.rbScopeComponent.Name = "rbScopeComponent"
        Me.rbScopeComponent.RightToLeft = CType(resources.GetObject("rbScopeComponent.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbScopeComponent, CType(resources.GetObject("rbScopeComponent.ShowHelp"), Boolean))
        Me.rbScopeComponent.Size = CType(resources.GetObject("rbScopeComponent.Size"), System.Drawing.Size)
        Me.rbScopeComponent.TabIndex = CType(resources.GetObject("rbScopeComponent.TabIndex"), Integer)
        Me.rbScopeComponent.Text = resources.GetString("rbScopeComponent.Text")
        Me.rbScopeComponent.TextAlign = CType(resources.GetObject("rbScopeComponent.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeComponent.Visible = CType(resources.GetObject("rbScopeComponent.Visible"), Boolean)
        '
        'rbScopeProject
        '
        Me.rbScopeProject.AccessibleDescription = resources.GetString("rbScopeProject.AccessibleDescription")
        Me.rbScopeProject.AccessibleName = resources.GetString("rbScopeProject.AccessibleName")
        Me.rbScopeProject.Anchor = CType(resources.GetObject("rbScopeProject.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbScopeProject.Appearance = CType(resources.GetObject("rbScopeProject.Appearance"), System.Windows.Forms.Appearance)
        Me.rbScopeProject.BackgroundImage = CType(resources.GetObject("rbScopeProject.BackgroundImage"), System.Drawing.Image)
        Me.rbScopeProject.CheckAlign = CType(resources.GetObject("rbScopeProject.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeProject.Dock = CType(resources.GetObject("rbScopeProject.Dock"), System.Windows.Forms.DockStyle)
        Me.rbScopeProject.Enabled = CType(resources.GetObject("rbScopeProject.Enabled"), Boolean)
        Me.rbScopeProject.FlatStyle = CType(resources.GetObject("rbScopeProject.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbScopeProject.Font = CType(resources.GetObject("rbScopeProject.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbScopeProject, resources.GetString("rbScopeProject.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbScopeProject, CType(resources.GetObject("rbScopeProject.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbScopeProject, resources.GetString("rbScopeProject.HelpString"))
        Me.rbScopeProject.Image = CType(resources.GetObject("rbScopeProject.Image"), System.Drawing.Image)
        Me.rbScopeProject.ImageAlign = CType(resources.GetObject("rbScopeProject.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeProject.ImageIndex = CType(resources.GetObject("rbScopeProject.ImageIndex"), Integer)
        Me.rbScopeProject.ImeMode = CType(resources.GetObject("rbScopeProject.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbScopeProject.Location = CType(resources.GetObject("rbScopeProject.Location"), System.Drawing.Point)
        Me.rbScopeProject.Name = "rbScopeProject"
        Me.rbScopeProject.RightToLeft = CType(resources.GetObject("rbScopeProject.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbScopeProject, CType(resources.GetObject("rbScopeProject.ShowHelp"), Boolean))
        Me.rbScopeProject.Size = CType(resources.GetObject("rbScopeProject.Size"), System.Drawing.Size)
        Me.rbScopeProject.TabIndex = CType(resources.GetObject("rbScopeProject.TabIndex"), Integer)
        Me.rbScopeProject.Text = resources.GetString("rbScopeProject.Text")
        Me.rbScopeProject.TextAlign = CType(resources.GetObject("rbScopeProject.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeProject.Visible = CType(resources.GetObject("rbScopeProject.Visible"), Boolean)
        '
        'rbScopeSingle
        '
        Me.rbScopeSingle.AccessibleDescription = resources.GetString("rbScopeSingle.AccessibleDescription")
        Me.rbScopeSingle.AccessibleName = resources.GetString("rbScopeSingle.AccessibleName")
        Me.rbScopeSingle.Anchor = CType(resources.GetObject("rbScopeSingle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbScopeSingle.Appearance = CType(resources.GetObject("rbScopeSingle.Appearance"), System.Windows.Forms.Appearance)
        Me.rbScopeSingle.BackgroundImage = CType(resources.GetObject("rbScopeSingle.BackgroundImage"), System.Drawing.Image)
        Me.rbScopeSingle.CheckAlign = CType(resources.GetObject("rbScopeSingle.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeSingle.Dock = CType(resources.GetObject("rbScopeSingle.Dock"), System.Windows.Forms.DockStyle)
        Me.rbScopeSingle.Enabled = CType(resources.GetObject("rbScopeSingle.Enabled"), Boolean)
        Me.rbScopeSingle.FlatStyle = CType(resources.GetObject("rbScopeSingle.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbScopeSingle.Font = CType(resources.GetObject("rbScopeSingle.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbScopeSingle, resources.GetString("rbScopeSingle.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbScopeSingle, CType(resources.GetObject("rbScopeSingle.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbScopeSingle, resources.GetString("rbScopeSingle.HelpString"))
        Me.rbScopeSingle.Image = CType(resources.GetObject("rbScopeSingle.Image"), System.Drawing.Image)
        Me.rbScopeSingle.ImageAlign = CType(resources.GetObject("rbScopeSingle.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeSingle.ImageIndex = CType(resources.GetObject("rbScopeSingle.ImageIndex"), Integer)
        Me.rbScopeSingle.ImeMode = CType(resources.GetObject("rbScopeSingle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbScopeSingle.Location = CType(resources.GetObject("rbScopeSingle.Location"), System.Drawing.Point)
        Me.rbScopeSingle.Name = "rbScopeSingle"
        Me.rbScopeSingle.RightToLeft = CType(resources.GetObject("rbScopeSingle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbScopeSingle, CType(resources.GetObject("rbScopeSingle.ShowHelp"), Boolean))
        Me.rbScopeSingle.Size = CType(resources.GetObject("rbScopeSingle.Size"), System.Drawing.Size)
        Me.rbScopeSingle.TabIndex = CType(resources.GetObject("rbScopeSingle.TabIndex"), Integer)
        Me.rbScopeSingle.Text = resources.GetString("rbScopeSingle.Text")
        Me.rbScopeSingle.TextAlign = CType(resources.GetObject("rbScopeSingle.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbScopeSingle.Visible = CType(resources.GetObject("rbScopeSingle.Visible"), Boolean)
        '
        'gbMode
        '
        Me.gbMode.AccessibleDescription = ""
        Me.gbMode.AccessibleName = ""
        Me.gbMode.Anchor = CType(resources.GetObject("gbMode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.gbMode.BackgroundImage = CType(resources.GetObject("gbMode.BackgroundImage"), System.Drawing.Image)
        Me.gbMode.Controls.Add(Me.rbSourceCode)
        Me.gbMode.Controls.Add(Me.rbBoth)
        Me.gbMode.Controls.Add(Me.rbControls)
        Me.gbMode.Dock = CType(resources.GetObject("gbMode.Dock"), System.Windows.Forms.DockStyle)
        Me.gbMode.Enabled = CType(resources.GetObject("gbMode.Enabled"), Boolean)
        Me.gbMode.Font = CType(resources.GetObject("gbMode.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.gbMode, "")
        Me.HelpProvider1.SetHelpNavigator(Me.gbMode, CType(resources.GetObject("gbMode.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.gbMode, "")
        Me.gbMode.ImeMode = CType(resources.GetObject("gbMode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.gbMode.Location = CType(resources.GetObject("gbMode.Location"), System.Drawing.Point)
        Me.gbMode.Name = "gbMode"
        Me.gbMode.RightToLeft = CType(resources.GetObject("gbMode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.gbMode, CType(resources.GetObject("gbMode.ShowHelp"), Boolean))
        Me.gbMode.Size = CType(resources.GetObject("gbMode.Size"), System.Drawing.Size)
        Me.gbMode.TabIndex = CType(resources.GetObject("gbMode.TabIndex"), Integer)
        Me.gbMode.TabStop = False
        Me.gbMode.Text = resources.GetString("gbMode.Text")
        Me.gbMode.Visible = CType(resources.GetObject("gbMode.Visible"), Boolean)
        '
        'rbSourceCode
        '
        Me.rbSourceCode.AccessibleDescription = resources.GetString("rbSourceCode.AccessibleDescription")
        Me.rbSourceCode.AccessibleName = resources.GetString("rbSourceCode.AccessibleName")
        Me.rbSourceCode.Anchor = CType(resources.GetObject("rbSourceCode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbSourceCode.Appearance = CType(resources.GetObject("rbSourceCode.Appearance"), System.Windows.Forms.Appearance)
        Me.rbSourceCode.BackgroundImage = CType(resources.GetObject("rbSourceCode.BackgroundImage"), System.Drawing.Image)
        Me.rbSourceCode.CheckAlign = CType(resources.GetObject("rbSourceCode.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbSourceCode.Dock = CType(resources.GetObject("rbSourceCode.Dock"), System.Windows.Forms.DockStyle)
        Me.rbSourceCode.Enabled = CType(resources.GetObject("rbSourceCode.Enabled"), Boolean)
        Me.rbSourceCode.FlatStyle = CType(resources.GetObject("rbSourceCode.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbSourceCode.Font = CType(resources.GetObject("rbSourceCode.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbSourceCode, resources.GetString("rbSourceCode.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbSourceCode, CType(resources.GetObject("rbSourceCode.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbSourceCode, resources.GetString("rbSourceCode.HelpString"))
        Me.rbSourceCode.Image = CType(resources.GetObject("rbSourceCode.Image"), System.Drawing.Image)
        Me.rbSourceCode.ImageAlign = CType(resources.GetObject("rbSourceCode.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbSourceCode.ImageIndex = CType(resources.GetObject("rbSourceCode.ImageIndex"), Integer)
        Me.rbSourceCode.ImeMode = CType(resources.GetObject("rbSourceCode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbSourceCode.Location = CType(resources.GetObject("rbSourceCode.Location"), System.Drawing.Point)
        Me.rbSourceCode.Name = "rbSourceCode"
        Me.rbSourceCode.RightToLeft = CType(resources.GetObject("rbSourceCode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbSourceCode, CType(resources.GetObject("rbSourceCode.ShowHelp"), Boolean))
        Me.rbSourceCode.Size = CType(resources.GetObject("rbSourceCode.Size"), System.Drawing.Size)
        Me.rbSourceCode.TabIndex = CType(resources.GetObject("rbSourceCode.TabIndex"), Integer)
        Me.rbSourceCode.Text = resources.GetString("rbSourceCode.Text")
        Me.rbSourceCode.TextAlign = CType(resources.GetObject("rbSourceCode.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbSourceCode.Visible = CType(resources.GetObject("rbSourceCode.Visible"), Boolean)
        '
        'rbBoth
        '
        Me.rbBoth.AccessibleDescription = resources.GetString("rbBoth.AccessibleDescription")
        Me.rbBoth.AccessibleName = resources.GetString("rbBoth.AccessibleName")
        Me.rbBoth.Anchor = CType(resources.GetObject("rbBoth.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbBoth.Appearance = CType(resources.GetObject("rbBoth.Appearance"), System.Windows.Forms.Appearance)
        Me.rbBoth.BackgroundImage = CType(resources.GetObject("rbBoth.BackgroundImage"), System.Drawing.Image)
        Me.rbBoth.CheckAlign = CType(resources.GetObject("rbBoth.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbBoth.Dock = CType(resources.GetObject("rbBoth.Dock"), System.Windows.Forms.DockStyle)
        Me.rbBoth.Enabled = CType(resources.GetObject("rbBoth.Enabled"), Boolean)
        Me.rbBoth.FlatStyle = CType(resources.GetObject("rbBoth.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbBoth.Font = CType(resources.GetObject("rbBoth.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbBoth, resources.GetString("rbBoth.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbBoth, CType(resources.GetObject("rbBoth.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbBoth, resources.GetString("rbBoth.HelpString"))
        Me.rbBoth.Image = CType(resources.GetObject("rbBoth.Image"), System.Drawing.Image)
        Me.rbBoth.ImageAlign = CType(resources.GetObject("rbBoth.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbBoth.ImageIndex = CType(resources.GetObject("rbBoth.ImageIndex"), Integer)
        Me.rbBoth.ImeMode = CType(resources.GetObject("rbBoth.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbBoth.Location = CType(resources.GetObject("rbBoth.Location"), System.Drawing.Point)
        Me.rbBoth.Name = "rbBoth"
        Me.rbBoth.RightToLeft = CType(resources.GetObject("rbBoth.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbBoth, CType(resources.GetObject("rbBoth.ShowHelp"), Boolean))
        Me.rbBoth.Size = CType(resources.GetObject("rbBoth.Size"), System.Drawing.Size)
        Me.rbBoth.TabIndex = CType(resources.GetObject("rbBoth.TabIndex"), Integer)
        Me.rbBoth.Text = resources.GetString("rbBoth.Text")
        Me.rbBoth.TextAlign = CType(resources.GetObject("rbBoth.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbBoth.Visible = CType(resources.GetObject("rbBoth.Visible"), Boolean)
        '
        'rbControls
        '
        Me.rbControls.AccessibleDescription = resources.GetString("rbControls.AccessibleDescription")
        Me.rbControls.AccessibleName = resources.GetString("rbControls.AccessibleName")
        Me.rbControls.Anchor = CType(resources.GetObject("rbControls.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rbControls.Appearance = CType(resources.GetObject("rbControls.Appearance"), System.Windows.Forms.Appearance)
        Me.rbControls.BackgroundImage = CType(resources.GetObject("rbControls.BackgroundImage"), System.Drawing.Image)
        Me.rbControls.CheckAlign = CType(resources.GetObject("rbControls.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rbControls.Dock = CType(resources.GetObject("rbControls.Dock"), System.Windows.Forms.DockStyle)
        Me.rbControls.Enabled = CType(resources.GetObject("rbControls.Enabled"), Boolean)
        Me.rbControls.FlatStyle = CType(resources.GetObject("rbControls.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rbControls.Font = CType(resources.GetObject("rbControls.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.rbControls, resources.GetString("rbControls.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbControls, CType(resources.GetObject("rbControls.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.rbControls, resources.GetString("rbControls.HelpString"))
        Me.rbControls.Image = CType(resources.GetObject("rbControls.Image"), System.Drawing.Image)
        Me.rbControls.ImageAlign = CType(resources.GetObject("rbControls.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rbControls.ImageIndex = CType(resources.GetObject("rbControls.ImageIndex"), Integer)
        Me.rbControls.ImeMode = CType(resources.GetObject("rbControls.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rbControls.Location = CType(resources.GetObject("rbControls.Location"), System.Drawing.Point)
        Me.rbControls.Name = "rbControls"
        Me.rbControls.RightToLeft = CType(resources.GetObject("rbControls.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.rbControls, CType(resources.GetObject("rbControls.ShowHelp"), Boolean))
        Me.rbControls.Size = CType(resources.GetObject("rbControls.Size"), System.Drawing.Size)
        Me.rbControls.TabIndex = CType(resources.GetObject("rbControls.TabIndex"), Integer)
        Me.rbControls.Text = resources.GetString("rbControls.Text")
        Me.rbControls.TextAlign = CType(resources.GetObject("rbControls.TextAlign"), System.Drawing.ContentAlignment)
        Me.rbControls.Visible = CType(resources.GetObject("rbControls.Visible"), Boolean)
        '
        'btCopy
        '
        Me.btCopy.AccessibleDescription = ""
        Me.btCopy.AccessibleName = ""
        Me.btCopy.Anchor = CType(resources.GetObject("btCopy.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btCopy.BackgroundImage = CType(resources.GetObject("btCopy.BackgroundImage"), System.Drawing.Image)
        Me.btCopy.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btCopy.Dock = CType(resources.GetObject("btCopy.Dock"), System.Windows.Forms.DockStyle)
        Me.btCopy.Enabled = CType(resources.GetObject("btCopy.Enabled"), Boolean)
        Me.btCopy.FlatStyle = CType(resources.GetObject("btCopy.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btCopy.Font = CType(resources.GetObject("btCopy.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btCopy, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btCopy, CType(resources.GetObject("btCopy.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btCopy, "")
        Me.btCopy.Image = CType(resources.GetObject("btCopy.Image"), System.Drawing.Image)
        Me.btCopy.ImageAlign = CType(resources.GetObject("btCopy.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btCopy.ImageIndex = CType(resources.GetObject("btCopy.ImageIndex"), Integer)
        Me.btCopy.ImeMode = CType(resources.GetObject("btCopy.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btCopy.Location = CType(resources.GetObject("btCopy.Location"), System.Drawing.Point)
        Me.btCopy.Name = "btCopy"
        Me.btCopy.RightToLeft = CType(resources.GetObject("btCopy.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btCopy, CType(resources.GetObject("btCopy.ShowHelp"), Boolean))
        Me.btCopy.Size = CType(resources.GetObject("btCopy.Size"), System.Drawing.Size)
        Me.btCopy.TabIndex = CType(resources.GetObject("btCopy.TabIndex"), Integer)
        Me.btCopy.Text = resources.GetString("btCopy.Text")
        Me.btCopy.TextAlign = CType(resources.GetObject("btCopy.TextAlign"), System.Drawing.ContentAlignment)
        Me.btCopy.Visible = CType(resources.GetObject("btCopy.Visible"), Boolean)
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
        'frmCopy
        '
        Me.AcceptButton = Me.btCopy
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btCopy)
        Me.Controls.Add(Me.gbMode)
        Me.Controls.Add(Me.gbScope)
        Me.Controls.Add(Me.gbTo)
        Me.Controls.Add(Me.gbFrom)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Advanced_Copy_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmCopy"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.gbFrom.ResumeLayout(False)
        Me.gbTo.ResumeLayout(False)
        Me.gbScope.ResumeLayout(False)
        Me.gbMode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmSearch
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

    Friend WithEvents lblSearchDialog As System.Windows.Forms.Label
    Friend WithEvents lblSearchFor As System.Windows.Forms.Label
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents frameWhere As System.Windows.Forms.GroupBox
    Friend WithEvents frameDirection As System.Windows.Forms.GroupBox
    Friend WithEvents frameLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents optControls As System.Windows.Forms.RadioButton
    Friend WithEvents optSourceCode As System.Windows.Forms.RadioButton
    Friend WithEvents optBoth As System.Windows.Forms.RadioButton
    Friend WithEvents optDown As System.Windows.Forms.RadioButton
    Friend WithEvents optUp As System.Windows.Forms.RadioButton
    Friend WithEvents optCurrentText As System.Windows.Forms.RadioButton
    Friend WithEvents optAllLanguages As System.Windows.Forms.RadioButton
    Friend WithEvents optAllLangsAndCurrentText As System.Windows.Forms.RadioButton
    Friend WithEvents optSelectedLanguage As System.Windows.Forms.RadioButton
    Friend WithEvents cboLanguages As System.Windows.Forms.ComboBox
    Friend WithEvents chkCaseSensitive As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchHidden As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnoreAnd As System.Windows.Forms.CheckBox
    Friend WithEvents chkFullString As System.Windows.Forms.CheckBox
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btSearch As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSearch))
        Me.lblSearchDialog = New System.Windows.Forms.Label
        Me.lblSearchFor = New System.Windows.Forms.Label
        Me.cboSearchText = New System.Windows.Forms.ComboBox
        Me.frameWhere = New System.Windows.Forms.GroupBox
        Me.optBoth = New System.Windows.Forms.RadioButton
        Me.optSourceCode = New System.Windows.Forms.RadioButton
        Me.optControls = New System.Windows.Forms.RadioButton
        Me.frameDirection = New System.Windows.Forms.GroupBox
        Me.optUp = New System.Windows.Forms.RadioButton
        Me.optDown = New System.Windows.Forms.RadioButton
        Me.frameLanguage = New System.Windows.Forms.GroupBox
        Me.cboLanguages = New System.Windows.Forms.ComboBox
        Me.optSelectedLanguage = New System.Windows.Forms.RadioButton
        Me.optAllLangsAndCurrentText = New System.Windows.Forms.RadioButton
        Me.optAllLanguages = New System.Windows.Forms.RadioButton
        Me.optCurrentText = New System.Windows.Forms.RadioButton
        Me.chkCaseSensitive = New System.Windows.Forms.CheckBox
        Me.chkSearchHidden = New System.Windows.Forms.CheckBox
        Me.chkIgnoreAnd = New System.Windows.Forms.CheckBox
        Me.chkFullString = New System.Windows.Forms.CheckBox
        Me.btHelp = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.btSearch = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.frameWhere.SuspendLayout()
        Me.frameDirection.SuspendLayout()
        Me.frameLanguage.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSearchDialog
        '
        Me.lblSearchDialog.AccessibleDescription = ""
        Me.lblSearchDialog.AccessibleName = ""
        Me.lblSearchDialog.Anchor = CType(resources.GetObject("lblSearchDialog.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSearchDialog.AutoSize = CType(resources.GetObject("lblSearchDialog.AutoSize"), Boolean)
        Me.lblSearchDialog.Dock = CType(resources.GetObject("lblSearchDialog.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSearchDialog.Enabled = CType(resources.GetObject("lblSearchDialog.Enabled"), Boolean)
        Me.lblSearchDialog.Font = CType(resources.GetObject("lblSearchDialog.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSearchDialog, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblSearchDialog, CType(resources.GetObject("lblSearchDialog.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSearchDialog, "")
        Me.lblSearchDialog.Image = CType(resources.GetObject("lblSearchDialog.Image"), System.Drawing.Image)
        Me.lblSearchDialog.ImageAlign = CType(resources.GetObject("lblSearchDialog.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSearchDialog.ImageIndex = CType(resources.GetObject("lblSearchDialog.ImageIndex"), Integer)
        Me.lblSearchDialog.ImeMode = CType(resources.GetObject("lblSearchDialog.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSearchDialog.Location = CType(resources.GetObject("lblSearchDialog.Location"), System.Drawing.Point)
        Me.lblSearchDialog.Name = "lblSearchDialog"
        Me.lblSearchDialog.RightToLeft = CType(resources.GetObject("lblSearchDialog.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSearchDialog, CType(resources.GetObject("lblSearchDialog.ShowHelp"), Boolean))
        Me.lblSearchDialog.Size = CType(resources.GetObject("lblSearchDialog.Size"), System.Drawing.Size)
        Me.lblSearchDialog.TabIndex = CType(resources.GetObject("lblSearchDialog.TabIndex"), Integer)
        Me.lblSearchDialog.Text = resources.GetString("lblSearchDialog.Text")
        Me.lblSearchDialog.TextAlign = CType(resources.GetObject("lblSearchDialog.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSearchDialog.Visible = CType(resources.GetObject("lblSearchDialog.Visible"), Boolean)
        '
        'lblSearchFor
        '
        Me.lblSearchFor.AccessibleDescription = ""
        Me.lblSearchFor.AccessibleName = ""
        Me.lblSearchFor.Anchor = CType(resources.GetObject("lblSearchFor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSearchFor.AutoSize = CType(resources.GetObject("lblSearchFor.AutoSize"), Boolean)
        Me.lblSearchFor.Dock = CType(resources.GetObject("lblSearchFor.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSearchFor.Enabled = CType(resources.GetObject("lblSearchFor.Enabled"), Boolean)
        Me.lblSearchFor.Font = CType(resources.GetObject("lblSearchFor.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblSearchFor, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblSearchFor, CType(resources.GetObject("lblSearchFor.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblSearchFor, "")
        Me.lblSearchFor.Image = CType(resources.GetObject("lblSearchFor.Image"), System.Drawing.Image)
        Me.lblSearchFor.ImageAlign = CType(resources.GetObject("lblSearchFor.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSearchFor.ImageIndex = CType(resources.GetObject("lblSearchFor.ImageIndex"), Integer)
        Me.lblSearchFor.ImeMode = CType(resources.GetObject("lblSearchFor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSearchFor.Location = CType(resources.GetObject("lblSearchFor.Location"), System.Drawing.Point)
        Me.lblSearchFor.Name = "lblSearchFor"
        Me.lblSearchFor.RightToLeft = CType(resources.GetObject("lblSearchFor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblSearchFor, CType(resources.GetObject("lblSearchFor.ShowHelp"), Boolean))
        Me.lblSearchFor.Size = CType(resources.GetObject("lblSearchFor.Size"), System.Drawing.Size)
        Me.lblSearchFor.TabIndex = CType(resources.GetObject("lblSearchFor.TabIndex"), Integer)
        Me.lblSearchFor.Text = resources.GetString("lblSearchFor.Text")
        Me.lblSearchFor.TextAlign = CType(resources.GetObject("lblSearchFor.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSearchFor.Visible = CType(resources.GetObject("lblSearchFor.Visible"), Boolean)
        '
        'cboSearchText
        '
        Me.cboSearchText.AccessibleDescription = ""
        Me.cboSearchText.AccessibleName = ""
        Me.cboSearchText.Anchor = CType(resources.GetObject("cboSearchText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboSearchText.BackgroundImage = CType(resources.GetObject("cboSearchText.BackgroundImage"), System.Drawing.Image)
        Me.cboSearchText.Dock = CType(resources.GetObject("cboSearchText.Dock"), System.Windows.Forms.DockStyle)
        Me.cboSearchText.Enabled = CType(resources.GetObject("cboSearchText.Enabled"), Boolean)
        Me.cboSearchText.Font = CType(resources.GetObject("cboSearchText.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cboSearchText, "")
        Me.HelpProvider1.SetHelpNavigator(Me.cboSearchText, CType(resources.GetObject("cboSearchText.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cboSearchText, "")
        Me.cboSearchText.ImeMode = CType(resources.GetObject("cboSearchText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboSearchText.IntegralHeight = CType(resources.GetObject("cboSearchText.IntegralHeight"), Boolean)
        Me.cboSearchText.ItemHeight = CType(resources.GetObject("cboSearchText.ItemHeight"), Integer)
        Me.cboSearchText.Location = CType(resources.GetObject("cboSearchText.Location"), System.Drawing.Point)
        Me.cboSearchText.MaxDropDownItems = CType(resources.GetObject("cboSearchText.MaxDropDownItems"), Integer)
        Me.cboSearchText.MaxLength = CType(resources.GetObject("cboSearchText.MaxLength"), Integer)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.RightToLeft = CType(resources.GetObject("cboSearchText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cboSearchText, CType(resources.GetObject("cboSearchText.ShowHelp"), Boolean))
        Me.cboSearchText.Size = CType(resources.GetObject("cboSearchText.Size"), System.Drawing.Size)
        Me.cboSearchText.TabIndex = CType(resources.GetObject("cboSearchText.TabIndex"), Integer)
        Me.cboSearchText.Visible = CType(resources.GetObject("cboSearchText.Visible"), Boolean)
        '
        'frameWhere
        '
        Me.frameWhere.AccessibleDescription = ""
        Me.frameWhere.AccessibleName = ""
        Me.frameWhere.Anchor = CType(resources.GetObject("frameWhere.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.frameWhere.BackgroundImage = CType(resources.GetObject("frameWhere.BackgroundImage"), System.Drawing.Image)
        Me.frameWhere.Controls.Add(Me.optBoth)
        Me.frameWhere.Controls.Add(Me.optSourceCode)
        Me.frameWhere.Controls.Add(Me.optControls)
        Me.frameWhere.Dock = CType(resources.GetObject("frameWhere.Dock"), System.Windows.Forms.DockStyle)
        Me.frameWhere.Enabled = CType(resources.GetObject("frameWhere.Enabled"), Boolean)
        Me.frameWhere.Font = CType(resources.GetObject("frameWhere.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.frameWhere, "")
        Me.HelpProvider1.SetHelpNavigator(Me.frameWhere, CType(resources.GetObject("frameWhere.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.frameWhere, "")
        Me.frameWhere.ImeMode = CType(resources.GetObject("frameWhere.ImeMode"), System.Windows.Forms.ImeMode)
        Me.frameWhere.Location = CType(resources.GetObject("frameWhere.Location"), System.Drawing.Point)
        Me.frameWhere.Name = "frameWhere"
        Me.frameWhere.RightToLeft = CType(resources.GetObject("frameWhere.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.frameWhere, CType(resources.GetObject("frameWhere.ShowHelp"), Boolean))
        Me.frameWhere.Size = CType(resources.GetObject("frameWhere.Size"), System.Drawing.Size)
        Me.frameWhere.TabIndex = CType(resources.GetObject("frameWhere.TabIndex"), Integer)
        Me.frameWhere.TabStop = False
        Me.frameWhere.Text = resources.GetString("frameWhere.Text")
        Me.frameWhere.Visible = CType(resources.GetObject("frameWhere.Visible"), Boolean)
        '
        'optBoth
        '
        Me.optBoth.AccessibleDescription = resources.GetString("optBoth.AccessibleDescription")
        Me.optBoth.AccessibleName = resources.GetString("optBoth.AccessibleName")
        Me.optBoth.Anchor = CType(resources.GetObject("optBoth.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optBoth.Appearance = CType(resources.GetObject("optBoth.Appearance"), System.Windows.Forms.Appearance)
        Me.optBoth.BackgroundImage = CType(resources.GetObject("optBoth.BackgroundImage"), System.Drawing.Image)
        Me.optBoth.CheckAlign = CType(resources.GetObject("optBoth.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optBoth.Dock = CType(resources.GetObject("optBoth.Dock"), System.Windows.Forms.DockStyle)
        Me.optBoth.Enabled = CType(resources.GetObject("optBoth.Enabled"), Boolean)
        Me.optBoth.FlatStyle = CType(resources.GetObject("optBoth.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optBoth.Font = CType(resources.GetObject("optBoth.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optBoth, resources.GetString("optBoth.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optBoth, CType(resources.GetObject("optBoth.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optBoth, resources.GetString("optBoth.HelpString"))
        Me.optBoth.Image = CType(resources.GetObject("optBoth.Image"), System.Drawing.Image)
        Me.optBoth.ImageAlign = CType(resources.GetObject("optBoth.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optBoth.ImageIndex = CType(resources.GetObject("optBoth.ImageIndex"), Integer)
        Me.optBoth.ImeMode = CType(resources.GetObject("optBoth.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optBoth.Location = CType(resources.GetObject("optBoth.Location"), System.Drawing.Point)
        Me.optBoth.Name = "optBoth"
        Me.optBoth.RightToLeft = CType(resources.GetObject("optBoth.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optBoth, CType(resources.GetObject("optBoth.ShowHelp"), Boolean))
        Me.optBoth.Size = CType(resources.GetObject("optBoth.Size"), System.Drawing.Size)
        Me.optBoth.TabIndex = CType(resources.GetObject("optBoth.TabIndex"), Integer)
        Me.optBoth.Text = resources.GetString("optBoth.Text")
        Me.optBoth.TextAlign = CType(resources.GetObject("optBoth.TextAlign"), System.Drawing.ContentAlignment)
        Me.optBoth.Visible = CType(resources.GetObject("optBoth.Visible"), Boolean)
        '
        'optSourceCode
        '
        Me.optSourceCode.AccessibleDescription = resources.GetString("optSourceCode.AccessibleDescription")
        Me.optSourceCode.AccessibleName = resources.GetString("optSourceCode.AccessibleName")
        Me.optSourceCode.Anchor = CType(resources.GetObject("optSourceCode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSourceCode.Appearance = CType(resources.GetObject("optSourceCode.Appearance"), System.Windows.Forms.Appearance)
        Me.optSourceCode.BackgroundImage = CType(resources.GetObject("optSourceCode.BackgroundImage"), System.Drawing.Image)
        Me.optSourceCode.CheckAlign = CType(resources.GetObject("optSourceCode.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSourceCode.Dock = CType(resources.GetObject("optSourceCode.Dock"), System.Windows.Forms.DockStyle)
        Me.optSourceCode.Enabled = CType(resources.GetObject("optSourceCode.Enabled"), Boolean)
        Me.optSourceCode.FlatStyle = CType(resources.GetObject("optSourceCode.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSourceCode.Font = CType(resources.GetObject("optSourceCode.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optSourceCode, resources.GetString("optSourceCode.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optSourceCode, CType(resources.GetObject("optSourceCode.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optSourceCode, resources.GetString("optSourceCode.HelpString"))
        Me.optSourceCode.Image = CType(resources.GetObject("optSourceCode.Image"), System.Drawing.Image)
        Me.optSourceCode.ImageAlign = CType(resources.GetObject("optSourceCode.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSourceCode.ImageIndex = CType(resources.GetObject("optSourceCode.ImageIndex"), Integer)
        Me.optSourceCode.ImeMode = CType(resources.GetObject("optSourceCode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSourceCode.Location = CType(resources.GetObject("optSourceCode.Location"), System.Drawing.Point)
        Me.optSourceCode.Name = "optSourceCode"
        Me.optSourceCode.RightToLeft = CType(resources.GetObject("optSourceCode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optSourceCode, CType(resources.GetObject("optSourceCode.ShowHelp"), Boolean))
        Me.optSourceCode.Size = CType(resources.GetObject("optSourceCode.Size"), System.Drawing.Size)
        Me.optSourceCode.TabIndex = CType(resources.GetObject("optSourceCode.TabIndex"), Integer)
        Me.optSourceCode.Text = resources.GetString("optSourceCode.Text")
        Me.optSourceCode.TextAlign = CType(resources.GetObject("optSourceCode.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSourceCode.Visible = CType(resources.GetObject("optSourceCode.Visible"), Boolean)
        '
        'optControls
        '
        Me.optControls.AccessibleDescription = resources.GetString("optControls.AccessibleDescription")
        Me.optControls.AccessibleName = resources.GetString("optControls.AccessibleName")
        Me.optControls.Anchor = CType(resources.GetObject("optControls.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optControls.Appearance = CType(resources.GetObject("optControls.Appearance"), System.Windows.Forms.Appearance)
        Me.optControls.BackgroundImage = CType(resources.GetObject("optControls.BackgroundImage"), System.Drawing.Image)
        Me.optControls.CheckAlign = CType(resources.GetObject("optControls.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optControls.Dock = CType(resources.GetObject("optControls.Dock"), System.Windows.Forms.DockStyle)
        Me.optControls.Enabled = CType(resources.GetObject("optControls.Enabled"), Boolean)
        Me.optControls.FlatStyle = CType(resources.GetObject("optControls.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optControls.Font = CType(resources.GetObject("optControls.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optControls, resources.GetString("optControls.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optControls, CType(resources.GetObject("optControls.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optControls, resources.GetString("optControls.HelpString"))
        Me.optControls.Image = CType(resources.GetObject("optControls.Image"), System.Drawing.Image)
        Me.optControls.ImageAlign = CType(resources.GetObject("optControls.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optControls.ImageIndex = CType(resources.GetObject("optControls.ImageIndex"), Integer)
        Me.optControls.ImeMode = CType(resources.GetObject("optControls.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optControls.Location = CType(resources.GetObject("optControls.Location"), System.Drawing.Point)
        Me.optControls.Name = "optControls"
        Me.optControls.RightToLeft = CType(resources.GetObject("optControls.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optControls, CType(resources.GetObject("optControls.ShowHelp"), Boolean))
        Me.optControls.Size = CType(resources.GetObject("optControls.Size"), System.Drawing.Size)
        Me.optControls.TabIndex = CType(resources.GetObject("optControls.TabIndex"), Integer)
        Me.optControls.Text = resources.GetString("optControls.Text")
        Me.optControls.TextAlign = CType(resources.GetObject("optControls.TextAlign"), System.Drawing.ContentAlignment)
        Me.optControls.Visible = CType(resources.GetObject("optControls.Visible"), Boolean)
        '
        'frameDirection
        '
        Me.frameDirection.AccessibleDescription = ""
        Me.frameDirection.AccessibleName = ""
        Me.frameDirection.Anchor = CType(resources.GetObject("frameDirection.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.frameDirection.BackgroundImage = CType(resources.GetObject("frameDirection.BackgroundImage"), System.Drawing.Image)
        Me.frameDirection.Controls.Add(Me.optUp)
        Me.frameDirection.Controls.Add(Me.optDown)
        Me.frameDirection.Dock = CType(resources.GetObject("frameDirection.Dock"), System.Windows.Forms.DockStyle)
        Me.frameDirection.Enabled = CType(resources.GetObject("frameDirection.Enabled"), Boolean)
        Me.frameDirection.Font = CType(resources.GetObject("frameDirection.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.frameDirection, "")
        Me.HelpProvider1.SetHelpNavigator(Me.frameDirection, CType(resources.GetObject("frameDirection.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.frameDirection, "")
        Me.frameDirection.ImeMode = CType(resources.GetObject("frameDirection.ImeMode"), System.Windows.Forms.ImeMode)
        Me.frameDirection.Location = CType(resources.GetObject("frameDirection.Location"), System.Drawing.Point)
        Me.frameDirection.Name = "frameDirection"
        Me.frameDirection.RightToLeft = CType(resources.GetObject("frameDirection.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.frameDirection, CType(resources.GetObject("frameDirection.ShowHelp"), Boolean))
        Me.frameDirection.Size = CType(resources.GetObject("frameDirection.Size"), System.Drawing.Size)
        Me.frameDirection.TabIndex = CType(resources.GetObject("frameDirection.TabIndex"), Integer)
        Me.frameDirection.TabStop = False
        Me.frameDirection.Text = resources.GetString("frameDirection.Text")
        Me.frameDirection.Visible = CType(resources.GetObject("frameDirection.Visible"), Boolean)
        '
        'optUp
        '
        Me.optUp.AccessibleDescription = resources.GetString("optUp.AccessibleDescription")
        Me.optUp.AccessibleName = resources.GetString("optUp.AccessibleName")
        Me.optUp.Anchor = CType(resources.GetObject("optUp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optUp.Appearance = CType(resources.GetObject("optUp.Appearance"), System.Windows.Forms.Appearance)
        Me.optUp.BackgroundImage = CType(resources.GetObject("optUp.BackgroundImage"), System.Drawing.Image)
        Me.optUp.CheckAlign = CType(resources.GetObject("optUp.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optUp.Dock = CType(resources.GetObject("optUp.Dock"), System.Windows.Forms.DockStyle)
        Me.optUp.Enabled = CType(resources.GetObject("optUp.Enabled"), Boolean)
        Me.optUp.FlatStyle = CType(resources.GetObject("optUp.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optUp.Font = CType(resources.GetObject("optUp.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optUp, resources.GetString("optUp.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optUp, CType(resources.GetObject("optUp.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optUp, resources.GetString("optUp.HelpString"))
        Me.optUp.Image = CType(resources.GetObject("optUp.Image"), System.Drawing.Image)
        Me.optUp.ImageAlign = CType(resources.GetObject("optUp.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optUp.ImageIndex = CType(resources.GetObject("optUp.ImageIndex"), Integer)
        Me.optUp.ImeMode = CType(resources.GetObject("optUp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optUp.Location = CType(resources.GetObject("optUp.Location"), System.Drawing.Point)
        Me.optUp.Name = "optUp"
        Me.optUp.RightToLeft = CType(resources.GetObject("optUp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optUp, CType(resources.GetObject("optUp.ShowHelp"), Boolean))
        Me.optUp.Size = CType(resources.GetObject("optUp.Size"), System.Drawing.Size)
        Me.optUp.TabIndex = CType(resources.GetObject("optUp.TabIndex"), Integer)
        Me.optUp.Text = resources.GetString("optUp.Text")
        Me.optUp.TextAlign = CType(resources.GetObject("optUp.TextAlign"), System.Drawing.ContentAlignment)
        Me.optUp.Visible = CType(resources.GetObject("optUp.Visible"), Boolean)
        '
        'optDown
        '
        Me.optDown.AccessibleDescription = resources.GetString("optDown.AccessibleDescription")
        Me.optDown.AccessibleName = resources.GetString("optDown.AccessibleName")
        Me.optDown.Anchor = CType(resources.GetObject("optDown.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optDown.Appearance = CType(resources.GetObject("optDown.Appearance"), System.Windows.Forms.Appearance)
        Me.optDown.BackgroundImage = CType(resources.GetObject("optDown.BackgroundImage"), System.Drawing.Image)
        Me.optDown.CheckAlign = CType(resources.GetObject("optDown.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optDown.Dock = CType(resources.GetObject("optDown.Dock"), System.Windows.Forms.DockStyle)
        Me.optDown.Enabled = CType(resources.GetObject("optDown.Enabled"), Boolean)
        Me.optDown.FlatStyle = CType(resources.GetObject("optDown.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optDown.Font = CType(resources.GetObject("optDown.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optDown, resources.GetString("optDown.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optDown, CType(resources.GetObject("optDown.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optDown, resources.GetString("optDown.HelpString"))
        Me.optDown.Image = CType(resources.GetObject("optDown.Image"), System.Drawing.Image)
        Me.optDown.ImageAlign = CType(resources.GetObject("optDown.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optDown.ImageIndex = CType(resources.GetObject("optDown.ImageIndex"), Integer)
        Me.optDown.ImeMode = CType(resources.GetObject("optDown.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optDown.Location = CType(resources.GetObject("optDown.Location"), System.Drawing.Point)
        Me.optDown.Name = "optDown"
        Me.optDown.RightToLeft = CType(resources.GetObject("optDown.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optDown, CType(resources.GetObject("optDown.ShowHelp"), Boolean))
        Me.optDown.Size = CType(resources.GetObject("optDown.Size"), System.Drawing.Size)
        Me.optDown.TabIndex = CType(resources.GetObject("optDown.TabIndex"), Integer)
        Me.optDown.Text = resources.GetString("optDown.Text")
        Me.optDown.TextAlign = CType(resources.GetObject("optDown.TextAlign"), System.Drawing.ContentAlignment)
        Me.optDown.Visible = CType(resources.GetObject("optDown.Visible"), Boolean)
        '
        'frameLanguage
        '
        Me.frameLanguage.AccessibleDescription = ""
        Me.frameLanguage.AccessibleName = ""
        Me.frameLanguage.Anchor = CType(resources.GetObject("frameLanguage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.frameLanguage.BackgroundImage = CType(resources.GetObject("frameLanguage.BackgroundImage"), System.Drawing.Image)
        Me.frameLanguage.Controls.Add(Me.cboLanguages)
        Me.frameLanguage.Controls.Add(Me.optSelectedLanguage)
        Me.frameLanguage.Controls.Add(Me.optAllLangsAndCurrentText)
        Me.frameLanguage.Controls.Add(Me.optAllLanguages)
        Me.frameLanguage.Controls.Add(Me.optCurrentText)
        Me.frameLanguage.Dock = CType(resources.GetObject("frameLanguage.Dock"), System.Windows.Forms.DockStyle)
        Me.frameLanguage.Enabled = CType(resources.GetObject("frameLanguage.Enabled"), Boolean)
        Me.frameLanguage.Font = CType(resources.GetObject("frameLanguage.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.frameLanguage, "")
        Me.HelpProvider1.SetHelpNavigator(Me.frameLanguage, CType(resources.GetObject("frameLanguage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.frameLanguage, "")
        Me.frameLanguage.ImeMode = CType(resources.GetObject("frameLanguage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.frameLanguage.Location = CType(resources.GetObject("frameLanguage.Location"), System.Drawing.Point)
        Me.frameLanguage.Name = "frameLanguage"
        Me.frameLanguage.RightToLeft = CType(resources.GetObject("frameLanguage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.frameLanguage, CType(resources.GetObject("frameLanguage.ShowHelp"), Boolean))
        Me.frameLanguage.Size = CType(resources.GetObject("frameLanguage.Size"), System.Drawing.Size)
        Me.frameLanguage.TabIndex = CType(resources.GetObject("frameLanguage.TabIndex"), Integer)
        Me.frameLanguage.TabStop = False
        Me.frameLanguage.Text = resources.GetString("frameLanguage.Text")
        Me.frameLanguage.Visible = CType(resources.GetObject("frameLanguage.Visible"), Boolean)
        '
        'cboLanguages
        '
        Me.cboLanguages.AccessibleDescription = resources.GetString("cboLanguages.AccessibleDescription")
        Me.cboLanguages.AccessibleName = resources.GetString("cboLanguages.AccessibleName")
        Me.cboLanguages.Anchor = CType(resources.GetObject("cboLanguages.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboLanguages.BackgroundImage = CType(resources.GetObject("cboLanguages.BackgroundImage"), System.Drawing.Image)
        Me.cboLanguages.Dock = CType(resources.GetObject("cboLanguages.Dock"), System.Windows.Forms.DockStyle)
        Me.cboLanguages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguages.Enabled = CType(resources.GetObject("cboLanguages.Enabled"), Boolean)
        Me.cboLanguages.Font = CType(resources.GetObject("cboLanguages.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cboLanguages, resources.GetString("cboLanguages.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cboLanguages, CType(resources.GetObject("cboLanguages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cboLanguages, resources.GetString("cboLanguages.HelpString"))
        Me.cboLanguages.ImeMode = CType(resources.GetObject("cboLanguages.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboLanguages.IntegralHeight = CType(resources.GetObject("cboLanguages.IntegralHeight"), Boolean)
        Me.cboLanguages.ItemHeight = CType(resources.GetObject("cboLanguages.ItemHeight"), Integer)
        Me.cboLanguages.Location = CType(resources.GetObject("cboLanguages.Location"), System.Drawing.Point)
        Me.cboLanguages.MaxDropDownItems = CType(resources.GetObject("cboLanguages.MaxDropDownItems"), Integer)
        Me.cboLanguages.MaxLength = CType(resources.GetObject("cboLanguages.MaxLength"), Integer)
        Me.cboLanguages.Name = "cboLanguages"
        Me.cboLanguages.RightToLeft = CType(resources.GetObject("cboLanguages.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cboLanguages, CType(resources.GetObject("cboLanguages.ShowHelp"), Boolean))
        Me.cboLanguages.Size = CType(resources.GetObject("cboLanguages.Size"), System.Drawing.Size)
        Me.cboLanguages.TabIndex = CType(resources.GetObject("cboLanguages.TabIndex"), Integer)
        Me.cboLanguages.Text = resources.GetString("cboLanguages.Text")
        Me.cboLanguages.Visible = CType(resources.GetObject("cboLanguages.Visible"), Boolean)
        '
        'optSelectedLanguage
        '
        Me.optSelectedLanguage.AccessibleDescription = resources.GetString("optSelectedLanguage.AccessibleDescription")
        Me.optSelectedLanguage.AccessibleName = resources.GetString("optSelectedLanguage.AccessibleName")
        Me.optSelectedLanguage.Anchor = CType(resources.GetObject("optSelectedLanguage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSelectedLanguage.Appearance = CType(resources.GetObject("optSelectedLanguage.Appearance"), System.Windows.Forms.Appearance)
        Me.optSelectedLanguage.BackgroundImage = CType(resources.GetObject("optSelectedLanguage.BackgroundImage"), System.Drawing.Image)
        Me.optSelectedLanguage.CheckAlign = CType(resources.GetObject("optSelectedLanguage.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSelectedLanguage.Dock = CType(resources.GetObject("optSelectedLanguage.Dock"), System.Windows.Forms.DockStyle)
        Me.optSelectedLanguage.Enabled = CType(resources.GetObject("optSelectedLanguage.Enabled"), Boolean)
        Me.optSelectedLanguage.FlatStyle = CType(resources.GetObject("optSelectedLanguage.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSelectedLanguage.Font = CType(resources.GetObject("optSelectedLanguage.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optSelectedLanguage, resources.GetString("optSelectedLanguage.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optSelectedLanguage, CType(resources.GetObject("optSelectedLanguage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optSelectedLanguage, resources.GetString("optSelectedLanguage.HelpString"))
        Me.optSelectedLanguage.Image = CType(resources.GetObject("optSelectedLanguage.Image"), System.Drawing.Image)
        Me.optSelectedLanguage.ImageAlign = CType(resources.GetObject("optSelectedLanguage.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSelectedLanguage.ImageIndex = CType(resources.GetObject("optSelectedLanguage.ImageIndex"), Integer)
        Me.optSelectedLanguage.ImeMode = CType(resources.GetObject("optSelectedLanguage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSelectedLanguage.Location = CType(resources.GetObject("optSelectedLanguage.Location"), System.Drawing.Point)
        Me.optSelectedLanguage.Name = "optSelectedLanguage"
        Me.optSelectedLanguage.RightToLeft = CType(resources.GetObject("optSelectedLanguage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optSelectedLanguage, CType(resources.GetObject("optSelectedLanguage.ShowHelp"), Boolean))
        Me.optSelectedLanguage.Size = CType(resources.GetObject("optSelectedLanguage.Size"), System.Drawing.Size)
        Me.optSelectedLanguage.TabIndex = CType(resources.GetObject("optSelectedLanguage.TabIndex"), Integer)
        Me.optSelectedLanguage.Text = resources.GetString("optSelectedLanguage.Text")
        Me.optSelectedLanguage.TextAlign = CType(resources.GetObject("optSelectedLanguage.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSelectedLanguage.Visible = CType(resources.GetObject("optSelectedLanguage.Visible"), Boolean)
        '
        'optAllLangsAndCurrentText
        '
        Me.optAllLangsAndCurrentText.AccessibleDescription = resources.GetString("optAllLangsAndCurrentText.AccessibleDescription")
        Me.optAllLangsAndCurrentText.AccessibleName = resources.GetString("optAllLangsAndCurrentText.AccessibleName")
        Me.optAllLangsAndCurrentText.Anchor = CType(resources.GetObject("optAllLangsAndCurrentText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optAllLangsAndCurrentText.Appearance = CType(resources.GetObject("optAllLangsAndCurrentText.Appearance"), System.Windows.Forms.Appearance)
        Me.optAllLangsAndCurrentText.BackgroundImage = CType(resources.GetObject("optAllLangsAndCurrentText.BackgroundImage"), System.Drawing.Image)
        Me.optAllLangsAndCurrentText.CheckAlign = CType(resources.GetObject("optAllLangsAndCurrentText.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optAllLangsAndCurrentText.Dock = CType(resources.GetObject("optAllLangsAndCurrentText.Dock"), System.Windows.Forms.DockStyle)
        Me.optAllLangsAndCurrentText.Enabled = CType(resources.GetObject("optAllLangsAndCurrentText.Enabled"), Boolean)
        Me.optAllLangsAndCurrentText.FlatStyle = CType(resources.GetObject("optAllLangsAndCurrentText.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optAllLangsAndCurrentText.Font = CType(resources.GetObject("optAllLangsAndCurrentText.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optAllLangsAndCurrentText, resources.GetString("optAllLangsAndCurrentText.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optAllLangsAndCurrentText, CType(resources.GetObject("optAllLangsAndCurrentText.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optAllLangsAndCurrentText, resources.GetString("optAllLangsAndCurrentText.HelpString"))
        Me.optAllLangsAndCurrentText.Image = CType(resources.GetObject("optAllLangsAndCurrentText.Image"), System.Drawing.Image)
        Me.optAllLangsAndCurrentText.ImageAlign = CType(resources.GetObject("optAllLangsAndCurrentText.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optAllLangsAndCurrentText.ImageIndex = CType(resources.GetObject("optAllLangsAndCurrentText.ImageIndex"), Integer)
        Me.optAllLangsAndCurrentText.ImeMode = CType(resources.GetObject("optAllLangsAndCurrentText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optAllLangsAndCurrentText.Location = CType(resources.GetObject("optAllLangsAndCurrentText.Location"), System.Drawing.Point)
        Me.optAllLangsAndCurrentText.Name = "optAllLangsAndCurrentText"
        Me.optAllLangsAndCurrentText.RightToLeft = CType(resources.GetObject("optAllLangsAndCurrentText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optAllLangsAndCurrentText, CType(resources.GetObject("optAllLangsAndCurrentText.ShowHelp"), Boolean))
        Me.optAllLangsAndCurrentText.Size = CType(resources.GetObject("optAllLangsAndCurrentText.Size"), System.Drawing.Size)
        Me.optAllLangsAndCurrentText.TabIndex = CType(resources.GetObject("optAllLangsAndCurrentText.TabIndex"), Integer)
        Me.optAllLangsAndCurrentText.Text = resources.GetString("optAllLangsAndCurrentText.Text")
        Me.optAllLangsAndCurrentText.TextAlign = CType(resources.GetObject("optAllLangsAndCurrentText.TextAlign"), System.Drawing.ContentAlignment)
        Me.optAllLangsAndCurrentText.Visible = CType(resources.GetObject("optAllLangsAndCurrentText.Visible"), Boolean)
        '
        'optAllLanguages
        '
        Me.optAllLanguages.AccessibleDescription = resources.GetString("optAllLanguages.AccessibleDescription")
        Me.optAllLanguages.AccessibleName = resources.GetString("optAllLanguages.AccessibleName")
        Me.optAllLanguages.Anchor = CType(resources.GetObject("optAllLanguages.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optAllLanguages.Appearance = CType(resources.GetObject("optAllLanguages.Appearance"), System.Windows.Forms.Appearance)
        Me.optAllLanguages.BackgroundImage = CType(resources.GetObject("optAllLanguages.BackgroundImage"), System.Drawing.Image)
        Me.optAllLanguages.CheckAlign = CType(resources.GetObject("optAllLanguages.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optAllLanguages.Dock = CType(resources.GetObject("optAllLanguages.Dock"), System.Windows.Forms.DockStyle)
        Me.optAllLanguages.Enabled = CType(resources.GetObject("optAllLanguages.Enabled"), Boolean)
        Me.optAllLanguages.FlatStyle = CType(resources.GetObject("optAllLanguages.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optAllLanguages.Font = CType(resources.GetObject("optAllLanguages.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optAllLanguages, resources.GetString("optAllLanguages.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optAllLanguages, CType(resources.GetObject("optAllLanguages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optAllLanguages, resources.GetString("optAllLanguages.HelpString"))
        Me.optAllLanguages.Image = CType(resources.GetObject("optAllLanguages.Image"), System.Drawing.Image)
        Me.optAllLanguages.ImageAlign = CType(resources.GetObject("optAllLanguages.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optAllLanguages.ImageIndex = CType(resources.GetObject("optAllLanguages.ImageIndex"), Integer)
        Me.optAllLanguages.ImeMode = CType(resources.GetObject("optAllLanguages.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optAllLanguages.Location = CType(resources.GetObject("optAllLanguages.Location"), System.Drawing.Point)
        Me.optAllLanguages.Name = "optAllLanguages"
        Me.optAllLanguages.RightToLeft = CType(resources.GetObject("optAllLanguages.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optAllLanguages, CType(resources.GetObject("optAllLanguages.ShowHelp"), Boolean))
        Me.optAllLanguages.Size = CType(resources.GetObject("optAllLanguages.Size"), System.Drawing.Size)
        Me.optAllLanguages.TabIndex = CType(resources.GetObject("optAllLanguages.TabIndex"), Integer)
        Me.optAllLanguages.Text = resources.GetString("optAllLanguages.Text")
        Me.optAllLanguages.TextAlign = CType(resources.GetObject("optAllLanguages.TextAlign"), System.Drawing.ContentAlignment)
        Me.optAllLanguages.Visible = CType(resources.GetObject("optAllLanguages.Visible"), Boolean)
        '
        'optCurrentText
        '
        Me.optCurrentText.AccessibleDescription = resources.GetString("optCurrentText.AccessibleDescription")
        Me.optCurrentText.AccessibleName = resources.GetString("optCurrentText.AccessibleName")
        Me.optCurrentText.Anchor = CType(resources.GetObject("optCurrentText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optCurrentText.Appearance = CType(resources.GetObject("optCurrentText.Appearance"), System.Windows.Forms.Appearance)
        Me.optCurrentText.BackgroundImage = CType(resources.GetObject("optCurrentText.BackgroundImage"), System.Drawing.Image)
        Me.optCurrentText.CheckAlign = CType(resources.GetObject("optCurrentText.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optCurrentText.Dock = CType(resources.GetObject("optCurrentText.Dock"), System.Windows.Forms.DockStyle)
        Me.optCurrentText.Enabled = CType(resources.GetObject("optCurrentText.Enabled"), Boolean)
        Me.optCurrentText.FlatStyle = CType(resources.GetObject("optCurrentText.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optCurrentText.Font = CType(resources.GetObject("optCurrentText.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.optCurrentText, resources.GetString("optCurrentText.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.optCurrentText, CType(resources.GetObject("optCurrentText.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.optCurrentText, resources.GetString("optCurrentText.HelpString"))
        Me.optCurrentText.Image = CType(resources.GetObject("optCurrentText.Image"), System.Drawing.Image)
        Me.optCurrentText.ImageAlign = CType(resources.GetObject("optCurrentText.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optCurrentText.ImageIndex = CType(resources.GetObject("optCurrentText.ImageIndex"), Integer)
        Me.optCurrentText.ImeMode = CType(resources.GetObject("optCurrentText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optCurrentText.Location = CType(resources.GetObject("optCurrentText.Location"), System.Drawing.Point)
        Me.optCurrentText.Name = "optCurrentText"
        Me.optCurrentText.RightToLeft = CType(resources.GetObject("optCurrentText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.optCurrentText, CType(resources.GetObject("optCurrentText.ShowHelp"), Boolean))
        Me.optCurrentText.Size = CType(resources.GetObject("optCurrentText.Size"), System.Drawing.Size)
        Me.optCurrentText.TabIndex = CType(resources.GetObject("optCurrentText.TabIndex"), Integer)
        Me.optCurrentText.Text = resources.GetString("optCurrentText.Text")
        Me.optCurrentText.TextAlign = CType(resources.GetObject("optCurrentText.TextAlign"), System.Drawing.ContentAlignment)
        Me.optCurrentText.Visible = CType(resources.GetObject("optCurrentText.Visible"), Boolean)
        '
        'chkCaseSensitive
        '
        Me.chkCaseSensitive.AccessibleDescription = ""
        Me.chkCaseSensitive.AccessibleName = ""
        Me.chkCaseSensitive.Anchor = CType(resources.GetObject("chkCaseSensitive.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkCaseSensitive.Appearance = CType(resources.GetObject("chkCaseSensitive.Appearance"), System.Windows.Forms.Appearance)
        Me.chkCaseSensitive.BackgroundImage = CType(resources.GetObject("chkCaseSensitive.BackgroundImage"), System.Drawing.Image)
        Me.chkCaseSensitive.CheckAlign = CType(resources.GetObject("chkCaseSensitive.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkCaseSensitive.Dock = CType(resources.GetObject("chkCaseSensitive.Dock"), System.Windows.Forms.DockStyle)
        Me.chkCaseSensitive.Enabled = CType(resources.GetObject("chkCaseSensitive.Enabled"), Boolean)
        Me.chkCaseSensitive.FlatStyle = CType(resources.GetObject("chkCaseSensitive.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkCaseSensitive.Font = CType(resources.GetObject("chkCaseSensitive.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.chkCaseSensitive, "")
        Me.HelpProvider1.SetHelpNavigator(Me.chkCaseSensitive, CType(resources.GetObject("chkCaseSensitive.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.chkCaseSensitive, "")
        Me.chkCaseSensitive.Image = CType(resources.GetObject("chkCaseSensitive.Image"), System.Drawing.Image)
        Me.chkCaseSensitive.ImageAlign = CType(resources.GetObject("chkCaseSensitive.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkCaseSensitive.ImageIndex = CType(resources.GetObject("chkCaseSensitive.ImageIndex"), Integer)
        Me.chkCaseSensitive.ImeMode = CType(resources.GetObject("chkCaseSensitive.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkCaseSensitive.Location = CType(resources.GetObject("chkCaseSensitive.Location"), System.Drawing.Point)
        Me.chkCaseSensitive.Name = "chkCaseSensitive"
        Me.chkCaseSensitive.RightToLeft = CType(resources.GetObject("chkCaseSensitive.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.chkCaseSensitive, CType(resources.GetObject("chkCaseSensitive.ShowHelp"), Boolean))
        Me.chkCaseSensitive.Size = CType(resources.GetObject("chkCaseSensitive.Size"), System.Drawing.Size)
        Me.chkCaseSensitive.TabIndex = CType(resources.GetObject("chkCaseSensitive.TabIndex"), Integer)
        Me.chkCaseSensitive.Text = resources.GetString("chkCaseSensitive.Text")
        Me.chkCaseSensitive.TextAlign = CType(resources.GetObject("chkCaseSensitive.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkCaseSensitive.Visible = CType(resources.GetObject("chkCaseSensitive.Visible"), Boolean)
        '
        'chkSearchHidden
        '
        Me.chkSearchHidden.AccessibleDescription = ""
        Me.chkSearchHidden.AccessibleName = ""
        Me.chkSearchHidden.Anchor = CType(resources.GetObject("chkSearchHidden.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkSearchHidden.Appearance = CType(resources.GetObject("chkSearchHidden.Appearance"), System.Windows.Forms.Appearance)
        Me.chkSearchHidden.BackgroundImage = CType(resources.GetObject("chkSearchHidden.BackgroundImage"), System.Drawing.Image)
        Me.chkSearchHidden.CheckAlign = CType(resources.GetObject("chkSearchHidden.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkSearchHidden.Dock = CType(resources.GetObject("chkSearchHidden.Dock"), System.Windows.Forms.DockStyle)
        Me.chkSearchHidden.Enabled = CType(resources.GetObject("chkSearchHidden.Enabled"), Boolean)
        Me.chkSearchHidden.FlatStyle = CType(resources.GetObject("chkSearchHidden.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkSearchHidden.Font = CType(resources.GetObject("chkSearchHidden.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.chkSearchHidden, "")
        Me.HelpProvider1.SetHelpNavigator(Me.chkSearchHidden, CType(resources.GetObject("chkSearchHidden.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.chkSearchHidden, "")
        Me.chkSearchHidden.Image = CType(resources.GetObject("chkSearchHidden.Image"), System.Drawing.Image)
        Me.chkSearchHidden.ImageAlign = CType(resources.GetObject("chkSearchHidden.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkSearchHidden.ImageIndex = CType(resources.GetObject("chkSearchHidden.ImageIndex"), Integer)
        Me.chkSearchHidden.ImeMode = CType(resources.GetObject("chkSearchHidden.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkSearchHidden.Location = CType(resources.GetObject("chkSearchHidden.Location"), System.Drawing.Point)
        Me.chkSearchHidden.Name = "chkSearchHidden"
        Me.chkSearchHidden.RightToLeft = CType(resources.GetObject("chkSearchHidden.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.chkSearchHidden, CType(resources.GetObject("chkSearchHidden.ShowHelp"), Boolean))
        Me.chkSearchHidden.Size = CType(resources.GetObject("chkSearchHidden.Size"), System.Drawing.Size)
        Me.chkSearchHidden.TabIndex = CType(resources.GetObject("chkSearchHidden.TabIndex"), Integer)
        Me.chkSearchHidden.Text = resources.GetString("chkSearchHidden.Text")
        Me.chkSearchHidden.TextAlign = CType(resources.GetObject("chkSearchHidden.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkSearchHidden.Visible = CType(resources.GetObject("chkSearchHidden.Visible"), Boolean)
        '
        'chkIgnoreAnd
        '
        Me.chkIgnoreAnd.AccessibleDescription = ""
        Me.chkIgnoreAnd.AccessibleName = ""
        Me.chkIgnoreAnd.Anchor = CType(resources.GetObject("chkIgnoreAnd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkIgnoreAnd.Appearance = CType(resources.GetObject("chkIgnoreAnd.Appearance"), System.Windows.Forms.Appearance)
        Me.chkIgnoreAnd.BackgroundImage = CType(resources.GetObject("chkIgnoreAnd.BackgroundImage"), System.Drawing.Image)
        Me.chkIgnoreAnd.CheckAlign = CType(resources.GetObject("chkIgnoreAnd.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkIgnoreAnd.Dock = CType(resources.GetObject("chkIgnoreAnd.Dock"), System.Windows.Forms.DockStyle)
        Me.chkIgnoreAnd.Enabled = CType(resources.GetObject("chkIgnoreAnd.Enabled"), Boolean)
        Me.chkIgnoreAnd.FlatStyle = CType(resources.GetObject("chkIgnoreAnd.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkIgnoreAnd.Font = CType(resources.GetObject("chkIgnoreAnd.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.chkIgnoreAnd, "")
        Me.HelpProvider1.SetHelpNavigator(Me.chkIgnoreAnd, CType(resources.GetObject("chkIgnoreAnd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.chkIgnoreAnd, "")
        Me.chkIgnoreAnd.Image = CType(resources.GetObject("chkIgnoreAnd.Image"), System.Drawing.Image)
        Me.chkIgnoreAnd.ImageAlign = CType(resources.GetObject("chkIgnoreAnd.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkIgnoreAnd.ImageIndex = CType(resources.GetObject("chkIgnoreAnd.ImageIndex"), Integer)
        Me.chkIgnoreAnd.ImeMode = CType(resources.GetObject("chkIgnoreAnd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkIgnoreAnd.Location = CType(resources.GetObject("chkIgnoreAnd.Location"), System.Drawing.Point)
        Me.chkIgnoreAnd.Name = "chkIgnoreAnd"
        Me.chkIgnoreAnd.RightToLeft = CType(resources.GetObject("chkIgnoreAnd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.chkIgnoreAnd, CType(resources.GetObject("chkIgnoreAnd.ShowHelp"), Boolean))
        Me.chkIgnoreAnd.Size = CType(resources.GetObject("chkIgnoreAnd.Size"), System.Drawing.Size)
        Me.chkIgnoreAnd.TabIndex = CType(resources.GetObject("chkIgnoreAnd.TabIndex"), Integer)
        Me.chkIgnoreAnd.Text = resources.GetString("chkIgnoreAnd.Text")
        Me.chkIgnoreAnd.TextAlign = CType(resources.GetObject("chkIgnoreAnd.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkIgnoreAnd.Visible = CType(resources.GetObject("chkIgnoreAnd.Visible"), Boolean)
        '
        'chkFullString
        '
        Me.chkFullString.AccessibleDescription = ""
        Me.chkFullString.AccessibleName = ""
        Me.chkFullString.Anchor = CType(resources.GetObject("chkFullString.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkFullString.Appearance = CType(resources.GetObject("chkFullString.Appearance"), System.Windows.Forms.Appearance)
        Me.chkFullString.BackgroundImage = CType(resources.GetObject("chkFullString.BackgroundImage"), System.Drawing.Image)
        Me.chkFullString.CheckAlign = CType(resources.GetObject("chkFullString.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkFullString.Dock = CType(resources.GetObject("chkFullString.Dock"), System.Windows.Forms.DockStyle)
        Me.chkFullString.Enabled = CType(resources.GetObject("chkFullString.Enabled"), Boolean)
        Me.chkFullString.FlatStyle = CType(resources.GetObject("chkFullString.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkFullString.Font = CType(resources.GetObject("chkFullString.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.chkFullString, "")
        Me.HelpProvider1.SetHelpNavigator(Me.chkFullString, CType(resources.GetObject("chkFullString.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.chkFullString, "")
        Me.chkFullString.Image = CType(resources.GetObject("chkFullString.Image"), System.Drawing.Image)
        Me.chkFullString.ImageAlign = CType(resources.GetObject("chkFullString.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkFullString.ImageIndex = CType(resources.GetObject("chkFullString.ImageIndex"), Integer)
        Me.chkFullString.ImeMode = CType(resources.GetObject("chkFullString.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkFullString.Location = CType(resources.GetObject("chkFullString.Location"), System.Drawing.Point)
        Me.chkFullString.Name = "chkFullString"
        Me.chkFullString.RightToLeft = CType(resources.GetObject("chkFullString.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.chkFullString, CType(resources.GetObject("chkFullString.ShowHelp"), Boolean))
        Me.chkFullString.Size = CType(resources.GetObject("chkFullString.Size"), System.Drawing.Size)
        Me.chkFullString.TabIndex = CType(resources.GetObject("chkFullString.TabIndex"), Integer)
        Me.chkFullString.Text = resources.GetString("chkFullString.Text")
        Me.chkFullString.TextAlign = CType(resources.GetObject("chkFullString.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkFullString.Visible = CType(resources.GetObject("chkFullString.Visible"), Boolean)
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
        'btSearch
        '
        Me.btSearch.AccessibleDescription = ""
        Me.btSearch.AccessibleName = ""
        Me.btSearch.Anchor = CType(resources.GetObject("btSearch.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btSearch.BackgroundImage = CType(resources.GetObject("btSearch.BackgroundImage"), System.Drawing.Image)
        Me.btSearch.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btSearch.Dock = CType(resources.GetObject("btSearch.Dock"), System.Windows.Forms.DockStyle)
        Me.btSearch.Enabled = CType(resources.GetObject("btSearch.Enabled"), Boolean)
        Me.btSearch.FlatStyle = CType(resources.GetObject("btSearch.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btSearch.Font = CType(resources.GetObject("btSearch.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btSearch, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btSearch, CType(resources.GetObject("btSearch.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btSearch, "")
        Me.btSearch.Image = CType(resources.GetObject("btSearch.Image"), System.Drawing.Image)
        Me.btSearch.ImageAlign = CType(resources.GetObject("btSearch.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btSearch.ImageIndex = CType(resources.GetObject("btSearch.ImageIndex"), Integer)
        Me.btSearch.ImeMode = CType(resources.GetObject("btSearch.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btSearch.Location = CType(resources.GetObject("btSearch.Location"), System.Drawing.Point)
        Me.btSearch.Name = "btSearch"
        Me.btSearch.RightToLeft = CType(resources.GetObject("btSearch.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btSearch, CType(resources.GetObject("btSearch.ShowHelp"), Boolean))
        Me.btSearch.Size = CType(resources.GetObject("btSearch.Size"), System.Drawing.Size)
        Me.btSearch.TabIndex = CType(resources.GetObject("btSearch.TabIndex"), Integer)
        Me.btSearch.Text = resources.GetString("btSearch.Text")
        Me.btSearch.TextAlign = CType(resources.GetObject("btSearch.TextAlign"), System.Drawing.ContentAlignment)
        Me.btSearch.Visible = CType(resources.GetObject("btSearch.Visible"), Boolean)
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmSearch
        '
        Me.AcceptButton = Me.btSearch
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btSearch)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.chkFullString)
        Me.Controls.Add(Me.chkIgnoreAnd)
        Me.Controls.Add(Me.chkSearchHidden)
        Me.Controls.Add(Me.chkCaseSensitive)
        Me.Controls.Add(Me.frameLanguage)
        Me.Controls.Add(Me.frameDirection)
        Me.Controls.Add(Me.frameWhere)
        Me.Controls.Add(Me.cboSearchText)
        Me.Controls.Add(Me.lblSearchFor)
        Me.Controls.Add(Me.lblSearchDialog)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Search_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmSearch"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.frameWhere.ResumeLayout(False)
        Me.frameDirection.ResumeLayout(False)
        Me.frameLanguage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

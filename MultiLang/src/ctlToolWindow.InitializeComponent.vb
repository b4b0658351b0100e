Imports EnvDTE
Imports System.ComponentModel.Design
Imports System.Data.OleDb
Imports MultiLanguageKnowledge
Imports System.Threading
Imports System.Threading.Thread
Imports System.ComponentModel

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlToolWindow))
        Me.tbMain = New System.Windows.Forms.ToolBar()
        Me.tbRefresh = New System.Windows.Forms.ToolBarButton()
        Me.tbAddLanguage = New System.Windows.Forms.ToolBarButton()
        Me.Sep1 = New System.Windows.Forms.ToolBarButton()
        Me.tbResources = New System.Windows.Forms.ToolBarButton()
        Me.tbAddDialog = New System.Windows.Forms.ToolBarButton()
        Me.tbExcel = New System.Windows.Forms.ToolBarButton()
        Me.tbProjectProperties = New System.Windows.Forms.ToolBarButton()
        Me.sep3 = New System.Windows.Forms.ToolBarButton()
        Me.tbPlusMinus = New System.Windows.Forms.ToolBarButton()
        Me.tbGotoLine = New System.Windows.Forms.ToolBarButton()
        Me.tbHideHidden = New System.Windows.Forms.ToolBarButton()
        Me.Sep4 = New System.Windows.Forms.ToolBarButton()
        Me.tbSearch = New System.Windows.Forms.ToolBarButton()
        Me.tbSearchNext = New System.Windows.Forms.ToolBarButton()
        Me.tbSearchPrev = New System.Windows.Forms.ToolBarButton()
        Me.Sep5 = New System.Windows.Forms.ToolBarButton()
        Me.tbCopy = New System.Windows.Forms.ToolBarButton()
        Me.Sep6 = New System.Windows.Forms.ToolBarButton()
        Me.tbSetup = New System.Windows.Forms.ToolBarButton()
        Me.tbToolsMenu = New System.Windows.Forms.ToolBarButton()
        Me.tbHelpMenu = New System.Windows.Forms.ToolBarButton()
        Me.PlaceHolderStart = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.PlaceHolderEnd = New System.Windows.Forms.ToolBarButton()
        Me.tbAllNeutral = New System.Windows.Forms.ToolBarButton()
        Me.ilToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.cboProjects = New System.Windows.Forms.ComboBox()
        Me.spProgress = New MultiLang.SmoothProgress()
        Me.ilComponentTypes = New System.Windows.Forms.ImageList(Me.components)
        Me.stSource = New AxSftTree.AxSftTree()
        Me.stControls = New AxSftTree.AxSftTree()
        Me.Tabber = New System.Windows.Forms.TabControl()
        Me.tpControls = New System.Windows.Forms.TabPage()
        Me.tpSource = New System.Windows.Forms.TabPage()
        Me.cboLangauges = New System.Windows.Forms.ComboBox()
        Me.ilCheckBoxes = New System.Windows.Forms.ImageList(Me.components)
        Me.ilHidden = New System.Windows.Forms.ImageList(Me.components)
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.ActionTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.stSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabber.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbMain
        '
        Me.tbMain.AccessibleDescription = resources.GetString("tbMain.AccessibleDescription")
        Me.tbMain.AccessibleName = resources.GetString("tbMain.AccessibleName")
        Me.tbMain.Anchor = CType(resources.GetObject("tbMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tbMain.Appearance = CType(resources.GetObject("tbMain.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.tbMain.AutoSize = CType(resources.GetObject("tbMain.AutoSize"), Boolean)
        Me.tbMain.BackgroundImage = CType(resources.GetObject("tbMain.BackgroundImage"), System.Drawing.Image)
        Me.tbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbRefresh, Me.tbAddLanguage, Me.Sep1, Me.tbResources, Me.tbAddDialog, Me.tbExcel, Me.tbProjectProperties, Me.sep3, Me.tbPlusMinus, Me.tbGotoLine, Me.tbHideHidden, Me.Sep4, Me.tbSearch, Me.tbSearchNext, Me.tbSearchPrev, Me.Sep5, Me.tbCopy, Me.Sep6, Me.tbSetup, Me.tbToolsMenu, Me.tbHelpMenu, Me.PlaceHolderStart, Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.PlaceHolderEnd, Me.tbAllNeutral})
        Me.tbMain.ButtonSize = CType(resources.GetObject("tbMain.ButtonSize"), System.Drawing.Size)
        Me.tbMain.Dock = CType(resources.GetObject("tbMain.Dock"), System.Windows.Forms.DockStyle)
        Me.tbMain.DropDownArrows = CType(resources.GetObject("tbMain.DropDownArrows"), Boolean)
        Me.tbMain.Enabled = CType(resources.GetObject("tbMain.Enabled"), Boolean)
        Me.tbMain.Font = CType(resources.GetObject("tbMain.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.tbMain, resources.GetString("tbMain.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tbMain, CType(resources.GetObject("tbMain.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.tbMain, resources.GetString("tbMain.HelpString"))
        Me.tbMain.ImageList = Me.ilToolbar
        Me.tbMain.ImeMode = CType(resources.GetObject("tbMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tbMain.Location = CType(resources.GetObject("tbMain.Location"), System.Drawing.Point)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.RightToLeft = CType(resources.GetObject("tbMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.tbMain, CType(resources.GetObject("tbMain.ShowHelp"), Boolean))
        Me.tbMain.ShowToolTips = CType(resources.GetObject("tbMain.ShowToolTips"), Boolean)
        Me.tbMain.Size = CType(resources.GetObject("tbMain.Size"), System.Drawing.Size)
        Me.tbMain.TabIndex = CType(resources.GetObject("tbMain.TabIndex"), Integer)
        Me.tbMain.TextAlign = CType(resources.GetObject("tbMain.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.TT.SetToolTip(Me.tbMain, resources.GetString("tbMain.ToolTip"))
        Me.tbMain.Visible = CType(resources.GetObject("tbMain.Visible"), Boolean)
        Me.tbMain.Wrappable = CType(resources.GetObject("tbMain.Wrappable"), Boolean)
        '
        'tbRefresh
        '
        Me.tbRefresh.Enabled = CType(resources.GetObject("tbRefresh.Enabled"), Boolean)
        Me.tbRefresh.ImageIndex = CType(resources.GetObject("tbRefresh.ImageIndex"), Integer)
        Me.tbRefresh.Text = resources.GetString("tbRefresh.Text")
        Me.tbRefresh.ToolTipText = resources.GetString("tbRefresh.ToolTipText")
        Me.tbRefresh.Visible = CType(resources.GetObject("tbRefresh.Visible"), Boolean)
        '
        'tbAddLanguage
        '
        Me.tbAddLanguage.Enabled = CType(resources.GetObject("tbAddLanguage.Enabled"), Boolean)
        Me.tbAddLanguage.ImageIndex = CType(resources.GetObject("tbAddLanguage.ImageIndex"), Integer)
        Me.tbAddLanguage.Text = resources.GetString("tbAddLanguage.Text")
        Me.tbAddLanguage.ToolTipText = resources.GetString("tbAddLanguage.ToolTipText")
        Me.tbAddLanguage.Visible = CType(resources.GetObject("tbAddLanguage.Visible"), Boolean)
        '
        'Sep1
        '
        Me.Sep1.Enabled = CType(resources.GetObject("Sep1.Enabled"), Boolean)
        Me.Sep1.ImageIndex = CType(resources.GetObject("Sep1.ImageIndex"), Integer)
        Me.Sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.Sep1.Text = resources.GetString("Sep1.Text")
        Me.Sep1.ToolTipText = resources.GetString("Sep1.ToolTipText")
        Me.Sep1.Visible = CType(resources.GetObject("Sep1.Visible"), Boolean)
        '
        'tbResources
        '
        Me.tbResources.Enabled = CType(resources.GetObject("tbResources.Enabled"), Boolean)
        Me.tbResources.ImageIndex = CType(resources.GetObject("tbResources.ImageIndex"), Integer)
        Me.tbResources.Text = resources.GetString("tbResources.Text")
        Me.tbResources.ToolTipText = resources.GetString("tbResources.ToolTipText")
        Me.tbResources.Visible = CType(resources.GetObject("tbResources.Visible"), Boolean)
        '
        'tbAddDialog
        '
        Me.tbAddDialog.Enabled = CType(resources.GetObject("tbAddDialog.Enabled"), Boolean)
        Me.tbAddDialog.ImageIndex = CType(resources.GetObject("tbAddDialog.ImageIndex"), Integer)
        Me.tbAddDialog.Text = resources.GetString("tbAddDialog.Text")
        Me.tbAddDialog.ToolTipText = resources.GetString("tbAddDialog.ToolTipText")
        Me.tbAddDialog.Visible = CType(resources.GetObject("tbAddDialog.Visible"), Boolean)
        '
        'tbExcel
        '
        Me.tbExcel.Enabled = CType(resources.GetObject("tbExcel.Enabled"), Boolean)
        Me.tbExcel.ImageIndex = CType(resources.GetObject("tbExcel.ImageIndex"), Integer)
        Me.tbExcel.Text = resources.GetString("tbExcel.Text")
        Me.tbExcel.ToolTipText = resources.GetString("tbExcel.ToolTipText")
        Me.tbExcel.Visible = CType(resources.GetObject("tbExcel.Visible"), Boolean)
        '
        'tbProjectProperties
        '
        Me.tbProjectProperties.Enabled = CType(resources.GetObject("tbProjectProperties.Enabled"), Boolean)
        Me.tbProjectProperties.ImageIndex = CType(resources.GetObject("tbProjectProperties.ImageIndex"), Integer)
        Me.tbProjectProperties.Text = resources.GetString("tbProjectProperties.Text")
        Me.tbProjectProperties.ToolTipText = resources.GetString("tbProjectProperties.ToolTipText")
        Me.tbProjectProperties.Visible = CType(resources.GetObject("tbProjectProperties.Visible"), Boolean)
        '
        'sep3
        '
        Me.sep3.Enabled = CType(resources.GetObject("sep3.Enabled"), Boolean)
        Me.sep3.ImageIndex = CType(resources.GetObject("sep3.ImageIndex"), Integer)
        Me.sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.sep3.Text = resources.GetString("sep3.Text")
        Me.sep3.ToolTipText = resources.GetString("sep3.ToolTipText")
        Me.sep3.Visible = CType(resources.GetObject("sep3.Visible"), Boolean)
        '
        'tbPlusMinus
        '
        Me.tbPlusMinus.Enabled = CType(resources.GetObject("tbPlusMinus.Enabled"), Boolean)
        Me.tbPlusMinus.ImageIndex = CType(resources.GetObject("tbPlusMinus.ImageIndex"), Integer)
        Me.tbPlusMinus.Text = resources.GetString("tbPlusMinus.Text")
        Me.tbPlusMinus.ToolTipText = resources.GetString("tbPlusMinus.ToolTipText")
        Me.tbPlusMinus.Visible = CType(resources.GetObject("tbPlusMinus.Visible"), Boolean)
        '
        'tbGotoLine
        '
        Me.tbGotoLine.Enabled = CType(resources.GetObject("tbGotoLine.Enabled"), Boolean)
        Me.tbGotoLine.ImageIndex = CType(resources.GetObject("tbGotoLine.ImageIndex"), Integer)
        Me.tbGotoLine.Text = resources.GetString("tbGotoLine.Text")
        Me.tbGotoLine.ToolTipText = resources.GetString("tbGotoLine.ToolTipText")
        Me.tbGotoLine.Visible = CType(resources.GetObject("tbGotoLine.Visible"), Boolean)
        '
        'tbHideHidden
        '
        Me.tbHideHidden.Enabled = CType(resources.GetObject("tbHideHidden.Enabled"), Boolean)
        Me.tbHideHidden.ImageIndex = CType(resources.GetObject("tbHideHidden.ImageIndex"), Integer)
        Me.tbHideHidden.Text = resources.GetString("tbHideHidden.Text")
        Me.tbHideHidden.ToolTipText = resources.GetString("tbHideHidden.ToolTipText")
        Me.tbHideHidden.Visible = CType(resources.GetObject("tbHideHidden.Visible"), Boolean)
        '
        'Sep4
        '
        Me.Sep4.Enabled = CType(resources.GetObject("Sep4.Enabled"), Boolean)
        Me.Sep4.ImageIndex = CType(resources.GetObject("Sep4.ImageIndex"), Integer)
        Me.Sep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.Sep4.Text = resources.GetString("Sep4.Text")
        Me.Sep4.ToolTipText = resources.GetString("Sep4.ToolTipText")
        Me.Sep4.Visible = CType(resources.GetObject("Sep4.Visible"), Boolean)
        '
        'tbSearch
        '
        Me.tbSearch.Enabled = CType(resources.GetObject("tbSearch.Enabled"), Boolean)
        Me.tbSearch.ImageIndex = CType(resources.GetObject("tbSearch.ImageIndex"), Integer)
        Me.tbSearch.Text = resources.GetString("tbSearch.Text")
        Me.tbSearch.ToolTipText = resources.GetString("tbSearch.ToolTipText")
        Me.tbSearch.Visible = CType(resources.GetObject("tbSearch.Visible"), Boolean)
        '
        'tbSearchNext
        '
        Me.tbSearchNext.Enabled = CType(resources.GetObject("tbSearchNext.Enabled"), Boolean)
        Me.tbSearchNext.ImageIndex = CType(resources.GetObject("tbSearchNext.ImageIndex"), Integer)
        Me.tbSearchNext.Text = resources.GetString("tbSearchNext.Text")
        Me.tbSearchNext.ToolTipText = resources.GetString("tbSearchNext.ToolTipText")
        Me.tbSearchNext.Visible = CType(resources.GetObject("tbSearchNext.Visible"), Boolean)
        '
        'tbSearchPrev
        '
        Me.tbSearchPrev.Enabled = CType(resources.GetObject("tbSearchPrev.Enabled"), Boolean)
        Me.tbSearchPrev.ImageIndex = CType(resources.GetObject("tbSearchPrev.ImageIndex"), Integer)
        Me.tbSearchPrev.Text = resources.GetString("tbSearchPrev.Text")
        Me.tbSearchPrev.ToolTipText = resources.GetString("tbSearchPrev.ToolTipText")
        Me.tbSearchPrev.Visible = CType(resources.GetObject("tbSearchPrev.Visible"), Boolean)
        '
        'Sep5
        '
        Me.Sep5.Enabled = CType(resources.GetObject("Sep5.Enabled"), Boolean)
        Me.Sep5.ImageIndex = CType(resources.GetObject("Sep5.ImageIndex"), Integer)
        Me.Sep5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.Sep5.Text = resources.GetString("Sep5.Text")
        Me.Sep5.ToolTipText = resources.GetString("Sep5.ToolTipText")
        Me.Sep5.Visible = CType(resources.GetObject("Sep5.Visible"), Boolean)
        '
        'tbCopy
        '
        Me.tbCopy.Enabled = CType(resources.GetObject("tbCopy.Enabled"), Boolean)
        Me.tbCopy.ImageIndex = CType(resources.GetObject("tbCopy.ImageIndex"), Integer)
        Me.tbCopy.Text = resources.GetString("tbCopy.Text")
        Me.tbCopy.ToolTipText = resources.GetString("tbCopy.ToolTipText")
        Me.tbCopy.Visible = CType(resources.GetObject("tbCopy.Visible"), Boolean)
        '
        'Sep6
        '
        Me.Sep6.Enabled = CType(resources.GetObject("Sep6.Enabled"), Boolean)
        Me.Sep6.ImageIndex = CType(resources.GetObject("Sep6.ImageIndex"), Integer)
        Me.Sep6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.Sep6.Text = resources.GetString("Sep6.Text")
        Me.Sep6.ToolTipText = resources.GetString("Sep6.ToolTipText")
        Me.Sep6.Visible = CType(resources.GetObject("Sep6.Visible"), Boolean)
        '
        'tbSetup
        '
        Me.tbSetup.Enabled = CType(resources.GetObject("tbSetup.Enabled"), Boolean)
        Me.tbSetup.ImageIndex = CType(resources.GetObject("tbSetup.ImageIndex"), Integer)
        Me.tbSetup.Text = resources.GetString("tbSetup.Text")
        Me.tbSetup.ToolTipText = resources.GetString("tbSetup.ToolTipText")
        Me.tbSetup.Visible = CType(resources.GetObject("tbSetup.Visible"), Boolean)
        '
        'tbToolsMenu
        '
        Me.tbToolsMenu.Enabled = CType(resources.GetObject("tbToolsMenu.Enabled"), Boolean)
        Me.tbToolsMenu.ImageIndex = CType(resources.GetObject("tbToolsMenu.ImageIndex"), Integer)
        Me.tbToolsMenu.Text = resources.GetString("tbToolsMenu.Text")
        Me.tbToolsMenu.ToolTipText = resources.GetString("tbToolsMenu.ToolTipText")
        Me.tbToolsMenu.Visible = CType(resources.GetObject("tbToolsMenu.Visible"), Boolean)
        '
        'tbHelpMenu
        '
        Me.tbHelpMenu.Enabled = CType(resources.GetObject("tbHelpMenu.Enabled"), Boolean)
        Me.tbHelpMenu.ImageIndex = CType(resources.GetObject("tbHelpMenu.ImageIndex"), Integer)
        Me.tbHelpMenu.Text = resources.GetString("tbHelpMenu.Text")
        Me.tbHelpMenu.ToolTipText = resources.GetString("tbHelpMenu.ToolTipText")
        Me.tbHelpMenu.Visible = CType(resources.GetObject("tbHelpMenu.Visible"), Boolean)
        '
        'PlaceHolderStart
        '
        Me.PlaceHolderStart.Enabled = CType(resources.GetObject("PlaceHolderStart.Enabled"), Boolean)
        Me.PlaceHolderStart.ImageIndex = CType(resources.GetObject("PlaceHolderStart.ImageIndex"), Integer)
        Me.PlaceHolderStart.Text = resources.GetString("PlaceHolderStart.Text")
        Me.PlaceHolderStart.ToolTipText = resources.GetString("PlaceHolderStart.ToolTipText")
        Me.PlaceHolderStart.Visible = CType(resources.GetObject("PlaceHolderStart.Visible"), Boolean)
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Enabled = CType(resources.GetObject("ToolBarButton1.Enabled"), Boolean)
        Me.ToolBarButton1.ImageIndex = CType(resources.GetObject("ToolBarButton1.ImageIndex"), Integer)
        Me.ToolBarButton1.Text = resources.GetString("ToolBarButton1.Text")
        Me.ToolBarButton1.ToolTipText = resources.GetString("ToolBarButton1.ToolTipText")
        Me.ToolBarButton1.Visible = CType(resources.GetObject("ToolBarButton1.Visible"), Boolean)
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Enabled = CType(resources.GetObject("ToolBarButton2.Enabled"), Boolean)
        Me.ToolBarButton2.ImageIndex = CType(resources.GetObject("ToolBarButton2.ImageIndex"), Integer)
        Me.ToolBarButton2.Text = resources.GetString("ToolBarButton2.Text")
        Me.ToolBarButton2.ToolTipText = resources.GetString("ToolBarButton2.ToolTipText")
        Me.ToolBarButton2.Visible = CType(resources.GetObject("ToolBarButton2.Visible"), Boolean)
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = CType(resources.GetObject("ToolBarButton3.Enabled"), Boolean)
        Me.ToolBarButton3.ImageIndex = CType(resources.GetObject("ToolBarButton3.ImageIndex"), Integer)
        Me.ToolBarButton3.Text = resources.GetString("ToolBarButton3.Text")
        Me.ToolBarButton3.ToolTipText = resources.GetString("ToolBarButton3.ToolTipText")
        Me.ToolBarButton3.Visible = CType(resources.GetObject("ToolBarButton3.Visible"), Boolean)
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = CType(resources.GetObject("ToolBarButton4.Enabled"), Boolean)
        Me.ToolBarButton4.ImageIndex = CType(resources.GetObject("ToolBarButton4.ImageIndex"), Integer)
        Me.ToolBarButton4.Text = resources.GetString("ToolBarButton4.Text")
        Me.ToolBarButton4.ToolTipText = resources.GetString("ToolBarButton4.ToolTipText")
        Me.ToolBarButton4.Visible = CType(resources.GetObject("ToolBarButton4.Visible"), Boolean)
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Enabled = CType(resources.GetObject("ToolBarButton5.Enabled"), Boolean)
        Me.ToolBarButton5.ImageIndex = CType(resources.GetObject("ToolBarButton5.ImageIndex"), Integer)
        Me.ToolBarButton5.Text = resources.GetString("ToolBarButton5.Text")
        Me.ToolBarButton5.ToolTipText = resources.GetString("ToolBarButton5.ToolTipText")
        Me.ToolBarButton5.Visible = CType(resources.GetObject("ToolBarButton5.Visible"), Boolean)
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Enabled = CType(resources.GetObject("ToolBarButton6.Enabled"), Boolean)
        Me.ToolBarButton6.ImageIndex = CType(resources.GetObject("ToolBarButton6.ImageIndex"), Integer)
        Me.ToolBarButton6.Text = resources.GetString("ToolBarButton6.Text")
        Me.ToolBarButton6.ToolTipText = resources.GetString("ToolBarButton6.ToolTipText")
        Me.ToolBarButton6.Visible = CType(resources.GetObject("ToolBarButton6.Visible"), Boolean)
        '
        'PlaceHolderEnd
        '
        Me.PlaceHolderEnd.Enabled = CType(resources.GetObject("PlaceHolderEnd.Enabled"), Boolean)
        Me.PlaceHolderEnd.ImageIndex = CType(resources.GetObject("PlaceHolderEnd.ImageIndex"), Integer)
        Me.PlaceHolderEnd.Text = resources.GetString("PlaceHolderEnd.Text")
        Me.PlaceHolderEnd.ToolTipText = resources.GetString("PlaceHolderEnd.ToolTipText")
        Me.PlaceHolderEnd.Visible = CType(resources.GetObject("PlaceHolderEnd.Visible"), Boolean)
        '
        'tbAllNeutral
        '
        Me.tbAllNeutral.Enabled = CType(resources.GetObject("tbAllNeutral.Enabled"), Boolean)
        Me.tbAllNeutral.ImageIndex = CType(resources.GetObject("tbAllNeutral.ImageIndex"), Integer)
        Me.tbAllNeutral.Text = resources.GetString("tbAllNeutral.Text")
        Me.tbAllNeutral.ToolTipText = resources.GetString("tbAllNeutral.ToolTipText")
        Me.tbAllNeutral.Visible = CType(resources.GetObject("tbAllNeutral.Visible"), Boolean)
        '
        'ilToolbar
        '
        Me.ilToolbar.ImageSize = CType(resources.GetObject("ilToolbar.ImageSize"), System.Drawing.Size)
        Me.ilToolbar.ImageStream = CType(resources.GetObject("ilToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilToolbar.TransparentColor = System.Drawing.Color.Silver
        '
        'cboProjects
        '
        Me.cboProjects.AccessibleDescription = resources.GetString("cboProjects.AccessibleDescription")
        Me.cboProjects.AccessibleName = resources.GetString("cboProjects.AccessibleName")
        Me.cboProjects.Anchor = CType(resources.GetObject("cboProjects.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboProjects.BackgroundImage = CType(resources.GetObject("cboProjects.BackgroundImage"), System.Drawing.Image)
        Me.cboProjects.Dock = CType(resources.GetObject("cboProjects.Dock"), System.Windows.Forms.DockStyle)
        Me.cboProjects.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProjects.Enabled = CType(resources.GetObject("cboProjects.Enabled"), Boolean)
        Me.cboProjects.Font = CType(resources.GetObject("cboProjects.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cboProjects, resources.GetString("cboProjects.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cboProjects, CType(resources.GetObject("cboProjects.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cboProjects, resources.GetString("cboProjects.HelpString"))
        Me.cboProjects.ImeMode = CType(resources.GetObject("cboProjects.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboProjects.IntegralHeight = CType(resources.GetObject("cboProjects.IntegralHeight"), Boolean)
        Me.cboProjects.ItemHeight = CType(resources.GetObject("cboProjects.ItemHeight"), Integer)
        Me.cboProjects.Location = CType(resources.GetObject("cboProjects.Location"), System.Drawing.Point)
        Me.cboProjects.MaxDropDownItems = CType(resources.GetObject("cboProjects.MaxDropDownItems"), Integer)
        Me.cboProjects.MaxLength = CType(resources.GetObject("cboProjects.MaxLength"), Integer)
        Me.cboProjects.Name = "cboProjects"
        Me.cboProjects.RightToLeft = CType(resources.GetObject("cboProjects.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cboProjects, CType(resources.GetObject("cboProjects.ShowHelp"), Boolean))
        Me.cboProjects.Size = CType(resources.GetObject("cboProjects.Size"), System.Drawing.Size)
        Me.cboProjects.TabIndex = CType(resources.GetObject("cboProjects.TabIndex"), Integer)
        Me.cboProjects.Text = resources.GetString("cboProjects.Text")
        Me.TT.SetToolTip(Me.cboProjects, resources.GetString("cboProjects.ToolTip"))
        Me.cboProjects.Visible = CType(resources.GetObject("cboProjects.Visible"), Boolean)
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
        Me.TT.SetToolTip(Me.spProgress, resources.GetString("spProgress.ToolTip"))
        Me.spProgress.Value = 0
        Me.spProgress.Visible = CType(resources.GetObject("spProgress.Visible"), Boolean)
        '
        'ilComponentTypes
        '
        Me.ilComponentTypes.ImageSize = CType(resources.GetObject("ilComponentTypes.ImageSize"), System.Drawing.Size)
        Me.ilComponentTypes.ImageStream = CType(resources.GetObject("ilComponentTypes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilComponentTypes.TransparentColor = System.Drawing.Color.White
        '
        'stSource
        '
        Me.stSource.AccessibleDescription = resources.GetString("stSource.AccessibleDescription")
        Me.stSource.AccessibleName = resources.GetString("stSource.AccessibleName")
        Me.stSource.Anchor = CType(resources.GetObject("stSource.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stSource.BackgroundImage = CType(resources.GetObject("stSource.BackgroundImage"), System.Drawing.Image)
        Me.stSource.Dock = CType(resources.GetObject("stSource.Dock"), System.Windows.Forms.DockStyle)
        Me.HelpProvider1.SetHelpKeyword(Me.stSource, resources.GetString("stSource.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.stSource, CType(resources.GetObject("stSource.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.stSource, resources.GetString("stSource.HelpString"))
        Me.stSource.ImeMode = CType(resources.GetObject("stSource.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stSource.Location = CType(resources.GetObject("stSource.Location"), System.Drawing.Point)
        Me.stSource.Name = "stSource"
        Me.stSource.OcxState = CType(resources.GetObject("stSource.OcxState"), System.Windows.Forms.AxHost.State)
        Me.stSource.RightToLeft = CType(resources.GetObject("stSource.RightToLeft"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.stSource, CType(resources.GetObject("stSource.ShowHelp"), Boolean))
        Me.stSource.Size = CType(resources.GetObject("stSource.Size"), System.Drawing.Size)
        Me.stSource.TabIndex = CType(resources.GetObject("stSource.TabIndex"), Integer)
        Me.stSource.Text = resources.GetString("stSource.Text")
        Me.TT.SetToolTip(Me.stSource, resources.GetString("stSource.ToolTip"))
        Me.stSource.Visible = CType(resources.GetObject("stSource.Visible"), Boolean)
        '
        'stControls
        '
        Me.stControls.AccessibleDescription = resources.GetString("stControls.AccessibleDescription")
        Me.stControls.AccessibleName = resources.GetString("stControls.AccessibleName")
        Me.stControls.Anchor = CType(resources.GetObject("stControls.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stControls.BackgroundImage = CType(resources.GetObject("stControls.BackgroundImage"), System.Drawing.Image)
        Me.stControls.Dock = CType(resources.GetObject("stControls.Dock"), System.Windows.Forms.DockStyle)
        Me.HelpProvider1.SetHelpKeyword(Me.stControls, resources.GetString("stControls.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.stControls, CType(resources.GetObject("stControls.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.stControls, resources.GetString("stControls.HelpString"))
        Me.stControls.ImeMode = CType(resources.GetObject("stControls.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stControls.Location = CType(resources.GetObject("stControls.Location"), System.Drawing.Point)
        Me.stControls.Name = "stControls"
        Me.stControls.OcxState = CType(resources.GetObject("stControls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.stControls.RightToLeft = CType(resources.GetObject("stControls.RightToLeft"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.stControls, CType(resources.GetObject("stControls.ShowHelp"), Boolean))
        Me.stControls.Size = CType(resources.GetObject("stControls.Size"), System.Drawing.Size)
        Me.stControls.TabIndex = CType(resources.GetObject("stControls.TabIndex"), Integer)
        Me.stControls.Text = resources.GetString("stControls.Text")
        Me.TT.SetToolTip(Me.stControls, resources.GetString("stControls.ToolTip"))
        Me.stControls.Visible = CType(resources.GetObject("stControls.Visible"), Boolean)
        '
        'Tabber
        '
        Me.Tabber.AccessibleDescription = resources.GetString("Tabber.AccessibleDescription")
        Me.Tabber.AccessibleName = resources.GetString("Tabber.AccessibleName")
        Me.Tabber.Alignment = CType(resources.GetObject("Tabber.Alignment"), System.Windows.Forms.TabAlignment)
        Me.Tabber.Anchor = CType(resources.GetObject("Tabber.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tabber.Appearance = CType(resources.GetObject("Tabber.Appearance"), System.Windows.Forms.TabAppearance)
        Me.Tabber.BackgroundImage = CType(resources.GetObject("Tabber.BackgroundImage"), System.Drawing.Image)
        Me.Tabber.Controls.Add(Me.tpControls)
        Me.Tabber.Controls.Add(Me.tpSource)
        Me.Tabber.Dock = CType(resources.GetObject("Tabber.Dock"), System.Windows.Forms.DockStyle)
        Me.Tabber.Enabled = CType(resources.GetObject("Tabber.Enabled"), Boolean)
        Me.Tabber.Font = CType(resources.GetObject("Tabber.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Tabber, resources.GetString("Tabber.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.Tabber, CType(resources.GetObject("Tabber.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Tabber, resources.GetString("Tabber.HelpString"))
        Me.Tabber.ImeMode = CType(resources.GetObject("Tabber.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tabber.ItemSize = CType(resources.GetObject("Tabber.ItemSize"), System.Drawing.Size)
        Me.Tabber.Location = CType(resources.GetObject("Tabber.Location"), System.Drawing.Point)
        Me.Tabber.Name = "Tabber"
        Me.Tabber.Padding = CType(resources.GetObject("Tabber.Padding"), System.Drawing.Point)
        Me.Tabber.RightToLeft = CType(resources.GetObject("Tabber.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tabber.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.Tabber, CType(resources.GetObject("Tabber.ShowHelp"), Boolean))
        Me.Tabber.ShowToolTips = CType(resources.GetObject("Tabber.ShowToolTips"), Boolean)
        Me.Tabber.Size = CType(resources.GetObject("Tabber.Size"), System.Drawing.Size)
        Me.Tabber.TabIndex = CType(resources.GetObject("Tabber.TabIndex"), Integer)
        Me.Tabber.Text = resources.GetString("Tabber.Text")
        Me.TT.SetToolTip(Me.Tabber, resources.GetString("Tabber.ToolTip"))
        Me.Tabber.Visible = CType(resources.GetObject("Tabber.Visible"), Boolean)
        '
        'tpControls
        '
        Me.tpControls.AccessibleDescription = resources.GetString("tpControls.AccessibleDescription")
        Me.tpControls.AccessibleName = resources.GetString("tpControls.AccessibleName")
        Me.tpControls.Anchor = CType(resources.GetObject("tpControls.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tpControls.AutoScroll = CType(resources.GetObject("tpControls.AutoScroll"), Boolean)
        Me.tpControls.AutoScrollMargin = CType(resources.GetObject("tpControls.AutoScrollMargin"), System.Drawing.Size)
        Me.tpControls.AutoScrollMinSize = CType(resources.GetObject("tpControls.AutoScrollMinSize"), System.Drawing.Size)
        Me.tpControls.BackgroundImage = CType(resources.GetObject("tpControls.BackgroundImage"), System.Drawing.Image)
        Me.tpControls.Dock = CType(resources.GetObject("tpControls.Dock"), System.Windows.Forms.DockStyle)
        Me.tpControls.Enabled = CType(resources.GetObject("tpControls.Enabled"), Boolean)
        Me.tpControls.Font = CType(resources.GetObject("tpControls.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.tpControls, resources.GetString("tpControls.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tpControls, CType(resources.GetObject("tpControls.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.tpControls, resources.GetString("tpControls.HelpString"))
        Me.tpControls.ImageIndex = CType(resources.GetObject("tpControls.ImageIndex"), Integer)
        Me.tpControls.ImeMode = CType(resources.GetObject("tpControls.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tpControls.Location = CType(resources.GetObject("tpControls.Location"), System.Drawing.Point)
        Me.tpControls.Name = "tpControls"
        Me.tpControls.RightToLeft = CType(resources.GetObject("tpControls.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.tpControls, CType(resources.GetObject("tpControls.ShowHelp"), Boolean))
        Me.tpControls.Size = CType(resources.GetObject("tpControls.Size"), System.Drawing.Size)
        Me.tpControls.TabIndex = CType(resources.GetObject("tpControls.TabIndex"), Integer)
        Me.tpControls.Text = resources.GetString("tpControls.Text")
        Me.TT.SetToolTip(Me.tpControls, resources.GetString("tpControls.ToolTip"))
        Me.tpControls.ToolTipText = resources.GetString("tpControls.ToolTipText")
        Me.tpControls.Visible = CType(resources.GetObject("tpControls.Visible"), Boolean)
        '
        'tpSource
        '
        Me.tpSource.AccessibleDescription = resources.GetString("tpSource.AccessibleDescription")
        Me.tpSource.AccessibleName = resources.GetString("tpSource.AccessibleName")
        Me.tpSource.Anchor = CType(resources.GetObject("tpSource.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tpSource.AutoScroll = CType(resources.GetObject("tpSource.AutoScroll"), Boolean)
        Me.tpSource.AutoScrollMargin = CType(resources.GetObject("tpSource.AutoScrollMargin"), System.Drawing.Size)
        Me.tpSource.AutoScrollMinSize = CType(resources.GetObject("tpSource.AutoScrollMinSize"), System.Drawing.Size)
        Me.tpSource.BackgroundImage = CType(resources.GetObject("tpSource.BackgroundImage"), System.Drawing.Image)
        Me.tpSource.Dock = CType(resources.GetObject("tpSource.Dock"), System.Windows.Forms.DockStyle)
        Me.tpSource.Enabled = CType(resources.GetObject("tpSource.Enabled"), Boolean)
        Me.tpSource.Font = CType(resources.GetObject("tpSource.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.tpSource, resources.GetString("tpSource.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tpSource, CType(resources.GetObject("tpSource.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.tpSource, resources.GetString("tpSource.HelpString"))
        Me.tpSource.ImageIndex = CType(resources.GetObject("tpSource.ImageIndex"), Integer)
        Me.tpSource.ImeMode = CType(resources.GetObject("tpSource.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tpSource.Location = CType(resources.GetObject("tpSource.Location"), System.Drawing.Point)
        Me.tpSource.Name = "tpSource"
        Me.tpSource.RightToLeft = CType(resources.GetObject("tpSource.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.tpSource, CType(resources.GetObject("tpSource.ShowHelp"), Boolean))
        Me.tpSource.Size = CType(resources.GetObject("tpSource.Size"), System.Drawing.Size)
        Me.tpSource.TabIndex = CType(resources.GetObject("tpSource.TabIndex"), Integer)
        Me.tpSource.Text = resources.GetString("tpSource.Text")
        Me.TT.SetToolTip(Me.tpSource, resources.GetString("tpSource.ToolTip"))
        Me.tpSource.ToolTipText = resources.GetString("tpSource.ToolTipText")
        Me.tpSource.Visible = CType(resources.GetObject("tpSource.Visible"), Boolean)
        '
        'cboLangauges
        '
        Me.cboLangauges.AccessibleDescription = resources.GetString("cboLangauges.AccessibleDescription")
        Me.cboLangauges.AccessibleName = resources.GetString("cboLangauges.AccessibleName")
        Me.cboLangauges.Anchor = CType(resources.GetObject("cboLangauges.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboLangauges.BackgroundImage = CType(resources.GetObject("cboLangauges.BackgroundImage"), System.Drawing.Image)
        Me.cboLangauges.Dock = CType(resources.GetObject("cboLangauges.Dock"), System.Windows.Forms.DockStyle)
        Me.cboLangauges.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLangauges.Enabled = CType(resources.GetObject("cboLangauges.Enabled"), Boolean)
        Me.cboLangauges.Font = CType(resources.GetObject("cboLangauges.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cboLangauges, resources.GetString("cboLangauges.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cboLangauges, CType(resources.GetObject("cboLangauges.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cboLangauges, resources.GetString("cboLangauges.HelpString"))
        Me.cboLangauges.ImeMode = CType(resources.GetObject("cboLangauges.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboLangauges.IntegralHeight = CType(resources.GetObject("cboLangauges.IntegralHeight"), Boolean)
        Me.cboLangauges.ItemHeight = CType(resources.GetObject("cboLangauges.ItemHeight"), Integer)
        Me.cboLangauges.Location = CType(resources.GetObject("cboLangauges.Location"), System.Drawing.Point)
        Me.cboLangauges.MaxDropDownItems = CType(resources.GetObject("cboLangauges.MaxDropDownItems"), Integer)
        Me.cboLangauges.MaxLength = CType(resources.GetObject("cboLangauges.MaxLength"), Integer)
        Me.cboLangauges.Name = "cboLangauges"
        Me.cboLangauges.RightToLeft = CType(resources.GetObject("cboLangauges.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cboLangauges, CType(resources.GetObject("cboLangauges.ShowHelp"), Boolean))
        Me.cboLangauges.Size = CType(resources.GetObject("cboLangauges.Size"), System.Drawing.Size)
        Me.cboLangauges.TabIndex = CType(resources.GetObject("cboLangauges.TabIndex"), Integer)
        Me.cboLangauges.Text = resources.GetString("cboLangauges.Text")
        Me.TT.SetToolTip(Me.cboLangauges, resources.GetString("cboLangauges.ToolTip"))
        Me.cboLangauges.Visible = CType(resources.GetObject("cboLangauges.Visible"), Boolean)
        '
        'ilCheckBoxes
        '
        Me.ilCheckBoxes.ImageSize = CType(resources.GetObject("ilCheckBoxes.ImageSize"), System.Drawing.Size)
        Me.ilCheckBoxes.ImageStream = CType(resources.GetObject("ilCheckBoxes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilCheckBoxes.TransparentColor = System.Drawing.Color.Yellow
        '
        'ilHidden
        '
        Me.ilHidden.ImageSize = CType(resources.GetObject("ilHidden.ImageSize"), System.Drawing.Size)
        Me.ilHidden.ImageStream = CType(resources.GetObject("ilHidden.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilHidden.TransparentColor = System.Drawing.Color.Transparent
        '
        'ActionTimer
        '
        Me.ActionTimer.Interval = 50
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'ctlToolWindow
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.cboLangauges)
        Me.Controls.Add(Me.stControls)
        Me.Controls.Add(Me.stSource)
        Me.Controls.Add(Me.Tabber)
        Me.Controls.Add(Me.spProgress)
        Me.Controls.Add(Me.cboProjects)
        Me.Controls.Add(Me.tbMain)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "ctlToolWindow"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.TT.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        CType(Me.stSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabber.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class

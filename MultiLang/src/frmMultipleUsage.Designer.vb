<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultipleUsage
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents byYes As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btNo As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents stUsage As AxSftTree.AxSftTree
    Friend WithEvents cbApplyToAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblNewText As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTranslationDeleted As System.Windows.Forms.Label
    Friend WithEvents pbWarning As System.Windows.Forms.PictureBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMultipleUsage))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.byYes = New System.Windows.Forms.Button
        Me.btNo = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.stUsage = New AxSftTree.AxSftTree
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbApplyToAll = New System.Windows.Forms.CheckBox
        Me.lblNewText = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.pbWarning = New System.Windows.Forms.PictureBox
        Me.lblTranslationDeleted = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.stUsage, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label2
        '
        Me.Label2.AccessibleDescription = ""
        Me.Label2.AccessibleName = ""
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label2, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Label2, CType(resources.GetObject("Label2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label2, "")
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
        'Label3
        '
        Me.Label3.AccessibleDescription = ""
        Me.Label3.AccessibleName = ""
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label3, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Label3, CType(resources.GetObject("Label3.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label3, "")
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'byYes
        '
        Me.byYes.AccessibleDescription = ""
        Me.byYes.AccessibleName = ""
        Me.byYes.Anchor = CType(resources.GetObject("byYes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.byYes.BackgroundImage = CType(resources.GetObject("byYes.BackgroundImage"), System.Drawing.Image)
        Me.byYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.byYes.Dock = CType(resources.GetObject("byYes.Dock"), System.Windows.Forms.DockStyle)
        Me.byYes.Enabled = CType(resources.GetObject("byYes.Enabled"), Boolean)
        Me.byYes.FlatStyle = CType(resources.GetObject("byYes.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.byYes.Font = CType(resources.GetObject("byYes.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.byYes, "")
        Me.HelpProvider1.SetHelpNavigator(Me.byYes, CType(resources.GetObject("byYes.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.byYes, "")
        Me.byYes.Image = CType(resources.GetObject("byYes.Image"), System.Drawing.Image)
        Me.byYes.ImageAlign = CType(resources.GetObject("byYes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.byYes.ImageIndex = CType(resources.GetObject("byYes.ImageIndex"), Integer)
        Me.byYes.ImeMode = CType(resources.GetObject("byYes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.byYes.Location = CType(resources.GetObject("byYes.Location"), System.Drawing.Point)
        Me.byYes.Name = "byYes"
        Me.byYes.RightToLeft = CType(resources.GetObject("byYes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.byYes, CType(resources.GetObject("byYes.ShowHelp"), Boolean))
        Me.byYes.Size = CType(resources.GetObject("byYes.Size"), System.Drawing.Size)
        Me.byYes.TabIndex = CType(resources.GetObject("byYes.TabIndex"), Integer)
        Me.byYes.Text = resources.GetString("byYes.Text")
        Me.byYes.TextAlign = CType(resources.GetObject("byYes.TextAlign"), System.Drawing.ContentAlignment)
        Me.byYes.Visible = CType(resources.GetObject("byYes.Visible"), Boolean)
        '
        'btNo
        '
        Me.btNo.AccessibleDescription = ""
        Me.btNo.AccessibleName = ""
        Me.btNo.Anchor = CType(resources.GetObject("btNo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btNo.BackgroundImage = CType(resources.GetObject("btNo.BackgroundImage"), System.Drawing.Image)
        Me.btNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btNo.Dock = CType(resources.GetObject("btNo.Dock"), System.Windows.Forms.DockStyle)
        Me.btNo.Enabled = CType(resources.GetObject("btNo.Enabled"), Boolean)
        Me.btNo.FlatStyle = CType(resources.GetObject("btNo.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btNo.Font = CType(resources.GetObject("btNo.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btNo, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btNo, CType(resources.GetObject("btNo.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btNo, "")
        Me.btNo.Image = CType(resources.GetObject("btNo.Image"), System.Drawing.Image)
        Me.btNo.ImageAlign = CType(resources.GetObject("btNo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btNo.ImageIndex = CType(resources.GetObject("btNo.ImageIndex"), Integer)
        Me.btNo.ImeMode = CType(resources.GetObject("btNo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btNo.Location = CType(resources.GetObject("btNo.Location"), System.Drawing.Point)
        Me.btNo.Name = "btNo"
        Me.btNo.RightToLeft = CType(resources.GetObject("btNo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btNo, CType(resources.GetObject("btNo.ShowHelp"), Boolean))
        Me.btNo.Size = CType(resources.GetObject("btNo.Size"), System.Drawing.Size)
        Me.btNo.TabIndex = CType(resources.GetObject("btNo.TabIndex"), Integer)
        Me.btNo.Text = resources.GetString("btNo.Text")
        Me.btNo.TextAlign = CType(resources.GetObject("btNo.TextAlign"), System.Drawing.ContentAlignment)
        Me.btNo.Visible = CType(resources.GetObject("btNo.Visible"), Boolean)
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
        'stUsage
        '
        Me.stUsage.AccessibleDescription = resources.GetString("stUsage.AccessibleDescription")
        Me.stUsage.AccessibleName = resources.GetString("stUsage.AccessibleName")
        Me.stUsage.Anchor = CType(resources.GetObject("stUsage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stUsage.BackgroundImage = CType(resources.GetObject("stUsage.BackgroundImage"), System.Drawing.Image)
        Me.stUsage.Dock = CType(resources.GetObject("stUsage.Dock"), System.Windows.Forms.DockStyle)
        Me.HelpProvider1.SetHelpKeyword(Me.stUsage, resources.GetString("stUsage.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.stUsage, CType(resources.GetObject("stUsage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.stUsage, resources.GetString("stUsage.HelpString"))
        Me.stUsage.ImeMode = CType(resources.GetObject("stUsage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stUsage.Location = CType(resources.GetObject("stUsage.Location"), System.Drawing.Point)
        Me.stUsage.Name = "stUsage"
        Me.stUsage.OcxState = CType(resources.GetObject("stUsage.OcxState"), System.Windows.Forms.AxHost.State)
        Me.stUsage.RightToLeft = CType(resources.GetObject("stUsage.RightToLeft"), Boolean)
        Me.HelpProvider1.SetShowHelp(Me.stUsage, CType(resources.GetObject("stUsage.ShowHelp"), Boolean))
        Me.stUsage.Size = CType(resources.GetObject("stUsage.Size"), System.Drawing.Size)
        Me.stUsage.TabIndex = CType(resources.GetObject("stUsage.TabIndex"), Integer)
        Me.stUsage.Text = resources.GetString("stUsage.Text")
        Me.stUsage.Visible = CType(resources.GetObject("stUsage.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = ""
        Me.Label4.AccessibleName = ""
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label4, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Label4, CType(resources.GetObject("Label4.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label4, "")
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
        'cbApplyToAll
        '
        Me.cbApplyToAll.AccessibleDescription = ""
        Me.cbApplyToAll.AccessibleName = ""
        Me.cbApplyToAll.Anchor = CType(resources.GetObject("cbApplyToAll.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbApplyToAll.Appearance = CType(resources.GetObject("cbApplyToAll.Appearance"), System.Windows.Forms.Appearance)
        Me.cbApplyToAll.BackgroundImage = CType(resources.GetObject("cbApplyToAll.BackgroundImage"), System.Drawing.Image)
        Me.cbApplyToAll.CheckAlign = CType(resources.GetObject("cbApplyToAll.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbApplyToAll.Dock = CType(resources.GetObject("cbApplyToAll.Dock"), System.Windows.Forms.DockStyle)
        Me.cbApplyToAll.Enabled = CType(resources.GetObject("cbApplyToAll.Enabled"), Boolean)
        Me.cbApplyToAll.FlatStyle = CType(resources.GetObject("cbApplyToAll.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbApplyToAll.Font = CType(resources.GetObject("cbApplyToAll.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cbApplyToAll, "")
        Me.HelpProvider1.SetHelpNavigator(Me.cbApplyToAll, CType(resources.GetObject("cbApplyToAll.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbApplyToAll, "")
        Me.cbApplyToAll.Image = CType(resources.GetObject("cbApplyToAll.Image"), System.Drawing.Image)
        Me.cbApplyToAll.ImageAlign = CType(resources.GetObject("cbApplyToAll.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbApplyToAll.ImageIndex = CType(resources.GetObject("cbApplyToAll.ImageIndex"), Integer)
        Me.cbApplyToAll.ImeMode = CType(resources.GetObject("cbApplyToAll.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbApplyToAll.Location = CType(resources.GetObject("cbApplyToAll.Location"), System.Drawing.Point)
        Me.cbApplyToAll.Name = "cbApplyToAll"
        Me.cbApplyToAll.RightToLeft = CType(resources.GetObject("cbApplyToAll.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbApplyToAll, CType(resources.GetObject("cbApplyToAll.ShowHelp"), Boolean))
        Me.cbApplyToAll.Size = CType(resources.GetObject("cbApplyToAll.Size"), System.Drawing.Size)
        Me.cbApplyToAll.TabIndex = CType(resources.GetObject("cbApplyToAll.TabIndex"), Integer)
        Me.cbApplyToAll.Text = resources.GetString("cbApplyToAll.Text")
        Me.cbApplyToAll.TextAlign = CType(resources.GetObject("cbApplyToAll.TextAlign"), System.Drawing.ContentAlignment)
        Me.cbApplyToAll.Visible = CType(resources.GetObject("cbApplyToAll.Visible"), Boolean)
        '
        'lblNewText
        '
        Me.lblNewText.AccessibleDescription = ""
        Me.lblNewText.AccessibleName = ""
        Me.lblNewText.Anchor = CType(resources.GetObject("lblNewText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblNewText.AutoSize = CType(resources.GetObject("lblNewText.AutoSize"), Boolean)
        Me.lblNewText.BackColor = System.Drawing.SystemColors.Info
        Me.lblNewText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNewText.Dock = CType(resources.GetObject("lblNewText.Dock"), System.Windows.Forms.DockStyle)
        Me.lblNewText.Enabled = CType(resources.GetObject("lblNewText.Enabled"), Boolean)
        Me.lblNewText.Font = CType(resources.GetObject("lblNewText.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblNewText, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblNewText, CType(resources.GetObject("lblNewText.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblNewText, "")
        Me.lblNewText.Image = CType(resources.GetObject("lblNewText.Image"), System.Drawing.Image)
        Me.lblNewText.ImageAlign = CType(resources.GetObject("lblNewText.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblNewText.ImageIndex = CType(resources.GetObject("lblNewText.ImageIndex"), Integer)
        Me.lblNewText.ImeMode = CType(resources.GetObject("lblNewText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblNewText.Location = CType(resources.GetObject("lblNewText.Location"), System.Drawing.Point)
        Me.lblNewText.Name = "lblNewText"
        Me.lblNewText.RightToLeft = CType(resources.GetObject("lblNewText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblNewText, CType(resources.GetObject("lblNewText.ShowHelp"), Boolean))
        Me.lblNewText.Size = CType(resources.GetObject("lblNewText.Size"), System.Drawing.Size)
        Me.lblNewText.TabIndex = CType(resources.GetObject("lblNewText.TabIndex"), Integer)
        Me.lblNewText.TextAlign = CType(resources.GetObject("lblNewText.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblNewText.Visible = CType(resources.GetObject("lblNewText.Visible"), Boolean)
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = ""
        Me.Label5.AccessibleName = ""
        Me.Label5.Anchor = CType(resources.GetObject("Label5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = CType(resources.GetObject("Label5.AutoSize"), Boolean)
        Me.Label5.Dock = CType(resources.GetObject("Label5.Dock"), System.Windows.Forms.DockStyle)
        Me.Label5.Enabled = CType(resources.GetObject("Label5.Enabled"), Boolean)
        Me.Label5.Font = CType(resources.GetObject("Label5.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label5, "")
        Me.HelpProvider1.SetHelpNavigator(Me.Label5, CType(resources.GetObject("Label5.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label5, "")
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = CType(resources.GetObject("Label5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label5.ImageIndex = CType(resources.GetObject("Label5.ImageIndex"), Integer)
        Me.Label5.ImeMode = CType(resources.GetObject("Label5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.Point)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = CType(resources.GetObject("Label5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        Me.Label5.Size = CType(resources.GetObject("Label5.Size"), System.Drawing.Size)
        Me.Label5.TabIndex = CType(resources.GetObject("Label5.TabIndex"), Integer)
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = CType(resources.GetObject("Label5.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label5.Visible = CType(resources.GetObject("Label5.Visible"), Boolean)
        '
        'pbWarning
        '
        Me.pbWarning.AccessibleDescription = ""
        Me.pbWarning.AccessibleName = ""
        Me.pbWarning.Anchor = CType(resources.GetObject("pbWarning.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pbWarning.BackgroundImage = CType(resources.GetObject("pbWarning.BackgroundImage"), System.Drawing.Image)
        Me.pbWarning.Dock = CType(resources.GetObject("pbWarning.Dock"), System.Windows.Forms.DockStyle)
        Me.pbWarning.Enabled = CType(resources.GetObject("pbWarning.Enabled"), Boolean)
        Me.pbWarning.Font = CType(resources.GetObject("pbWarning.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.pbWarning, "")
        Me.HelpProvider1.SetHelpNavigator(Me.pbWarning, CType(resources.GetObject("pbWarning.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.pbWarning, "")
        Me.pbWarning.Image = CType(resources.GetObject("pbWarning.Image"), System.Drawing.Image)
        Me.pbWarning.ImeMode = CType(resources.GetObject("pbWarning.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pbWarning.Location = CType(resources.GetObject("pbWarning.Location"), System.Drawing.Point)
        Me.pbWarning.Name = "pbWarning"
        Me.pbWarning.RightToLeft = CType(resources.GetObject("pbWarning.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.pbWarning, CType(resources.GetObject("pbWarning.ShowHelp"), Boolean))
        Me.pbWarning.Size = CType(resources.GetObject("pbWarning.Size"), System.Drawing.Size)
        Me.pbWarning.SizeMode = CType(resources.GetObject("pbWarning.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.pbWarning.TabIndex = CType(resources.GetObject("pbWarning.TabIndex"), Integer)
        Me.pbWarning.TabStop = False
        Me.pbWarning.Visible = CType(resources.GetObject("pbWarning.Visible"), Boolean)
        '
        'lblTranslationDeleted
        '
        Me.lblTranslationDeleted.AccessibleDescription = ""
        Me.lblTranslationDeleted.AccessibleName = ""
        Me.lblTranslationDeleted.Anchor = CType(resources.GetObject("lblTranslationDeleted.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTranslationDeleted.AutoSize = CType(resources.GetObject("lblTranslationDeleted.AutoSize"), Boolean)
        Me.lblTranslationDeleted.Dock = CType(resources.GetObject("lblTranslationDeleted.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTranslationDeleted.Enabled = CType(resources.GetObject("lblTranslationDeleted.Enabled"), Boolean)
        Me.lblTranslationDeleted.Font = CType(resources.GetObject("lblTranslationDeleted.Font"), System.Drawing.Font)
        Me.lblTranslationDeleted.ForeColor = System.Drawing.Color.Red
        Me.HelpProvider1.SetHelpKeyword(Me.lblTranslationDeleted, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblTranslationDeleted, CType(resources.GetObject("lblTranslationDeleted.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblTranslationDeleted, "")
        Me.lblTranslationDeleted.Image = CType(resources.GetObject("lblTranslationDeleted.Image"), System.Drawing.Image)
        Me.lblTranslationDeleted.ImageAlign = CType(resources.GetObject("lblTranslationDeleted.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblTranslationDeleted.ImageIndex = CType(resources.GetObject("lblTranslationDeleted.ImageIndex"), Integer)
        Me.lblTranslationDeleted.ImeMode = CType(resources.GetObject("lblTranslationDeleted.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblTranslationDeleted.Location = CType(resources.GetObject("lblTranslationDeleted.Location"), System.Drawing.Point)
        Me.lblTranslationDeleted.Name = "lblTranslationDeleted"
        Me.lblTranslationDeleted.RightToLeft = CType(resources.GetObject("lblTranslationDeleted.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblTranslationDeleted, CType(resources.GetObject("lblTranslationDeleted.ShowHelp"), Boolean))
        Me.lblTranslationDeleted.Size = CType(resources.GetObject("lblTranslationDeleted.Size"), System.Drawing.Size)
        Me.lblTranslationDeleted.TabIndex = CType(resources.GetObject("lblTranslationDeleted.TabIndex"), Integer)
        Me.lblTranslationDeleted.Text = resources.GetString("lblTranslationDeleted.Text")
        Me.lblTranslationDeleted.TextAlign = CType(resources.GetObject("lblTranslationDeleted.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblTranslationDeleted.Visible = CType(resources.GetObject("lblTranslationDeleted.Visible"), Boolean)
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmMultipleUsage
        '
        Me.AcceptButton = Me.byYes
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.lblTranslationDeleted)
        Me.Controls.Add(Me.pbWarning)
        Me.Controls.Add(Me.lblNewText)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbApplyToAll)
        Me.Controls.Add(Me.stUsage)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btNo)
        Me.Controls.Add(Me.byYes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Multiple_Usage_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmMultipleUsage"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.stUsage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

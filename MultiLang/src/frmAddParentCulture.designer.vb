Partial Class frmAddParentCulture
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
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btAddNeutral As System.Windows.Forms.Button
    Friend WithEvents btAddBoth As System.Windows.Forms.Button
    Friend WithEvents lblNeutralCulture As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents lblNewCulture As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddParentCulture))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNewCulture = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblNeutralCulture = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btAddBoth = New System.Windows.Forms.Button
        Me.btAddNeutral = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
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
        'lblNewCulture
        '
        Me.lblNewCulture.AccessibleDescription = ""
        Me.lblNewCulture.AccessibleName = ""
        Me.lblNewCulture.Anchor = CType(resources.GetObject("lblNewCulture.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblNewCulture.AutoSize = CType(resources.GetObject("lblNewCulture.AutoSize"), Boolean)
        Me.lblNewCulture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewCulture.Dock = CType(resources.GetObject("lblNewCulture.Dock"), System.Windows.Forms.DockStyle)
        Me.lblNewCulture.Enabled = CType(resources.GetObject("lblNewCulture.Enabled"), Boolean)
        Me.lblNewCulture.Font = CType(resources.GetObject("lblNewCulture.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblNewCulture, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblNewCulture, CType(resources.GetObject("lblNewCulture.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblNewCulture, "")
        Me.lblNewCulture.Image = CType(resources.GetObject("lblNewCulture.Image"), System.Drawing.Image)
        Me.lblNewCulture.ImageAlign = CType(resources.GetObject("lblNewCulture.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblNewCulture.ImageIndex = CType(resources.GetObject("lblNewCulture.ImageIndex"), Integer)
        Me.lblNewCulture.ImeMode = CType(resources.GetObject("lblNewCulture.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblNewCulture.Location = CType(resources.GetObject("lblNewCulture.Location"), System.Drawing.Point)
        Me.lblNewCulture.Name = "lblNewCulture"
        Me.lblNewCulture.RightToLeft = CType(resources.GetObject("lblNewCulture.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblNewCulture, CType(resources.GetObject("lblNewCulture.ShowHelp"), Boolean))
        Me.lblNewCulture.Size = CType(resources.GetObject("lblNewCulture.Size"), System.Drawing.Size)
        Me.lblNewCulture.TabIndex = CType(resources.GetObject("lblNewCulture.TabIndex"), Integer)
        Me.lblNewCulture.TextAlign = CType(resources.GetObject("lblNewCulture.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblNewCulture.Visible = CType(resources.GetObject("lblNewCulture.Visible"), Boolean)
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
        'lblNeutralCulture
        '
        Me.lblNeutralCulture.AccessibleDescription = ""
        Me.lblNeutralCulture.AccessibleName = ""
        Me.lblNeutralCulture.Anchor = CType(resources.GetObject("lblNeutralCulture.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblNeutralCulture.AutoSize = CType(resources.GetObject("lblNeutralCulture.AutoSize"), Boolean)
        Me.lblNeutralCulture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNeutralCulture.Dock = CType(resources.GetObject("lblNeutralCulture.Dock"), System.Windows.Forms.DockStyle)
        Me.lblNeutralCulture.Enabled = CType(resources.GetObject("lblNeutralCulture.Enabled"), Boolean)
        Me.lblNeutralCulture.Font = CType(resources.GetObject("lblNeutralCulture.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblNeutralCulture, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblNeutralCulture, CType(resources.GetObject("lblNeutralCulture.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblNeutralCulture, "")
        Me.lblNeutralCulture.Image = CType(resources.GetObject("lblNeutralCulture.Image"), System.Drawing.Image)
        Me.lblNeutralCulture.ImageAlign = CType(resources.GetObject("lblNeutralCulture.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblNeutralCulture.ImageIndex = CType(resources.GetObject("lblNeutralCulture.ImageIndex"), Integer)
        Me.lblNeutralCulture.ImeMode = CType(resources.GetObject("lblNeutralCulture.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblNeutralCulture.Location = CType(resources.GetObject("lblNeutralCulture.Location"), System.Drawing.Point)
        Me.lblNeutralCulture.Name = "lblNeutralCulture"
        Me.lblNeutralCulture.RightToLeft = CType(resources.GetObject("lblNeutralCulture.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblNeutralCulture, CType(resources.GetObject("lblNeutralCulture.ShowHelp"), Boolean))
        Me.lblNeutralCulture.Size = CType(resources.GetObject("lblNeutralCulture.Size"), System.Drawing.Size)
        Me.lblNeutralCulture.TabIndex = CType(resources.GetObject("lblNeutralCulture.TabIndex"), Integer)
        Me.lblNeutralCulture.TextAlign = CType(resources.GetObject("lblNeutralCulture.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblNeutralCulture.Visible = CType(resources.GetObject("lblNeutralCulture.Visible"), Boolean)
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
        'btAddBoth
        '
        Me.btAddBoth.AccessibleDescription = ""
        Me.btAddBoth.AccessibleName = ""
        Me.btAddBoth.Anchor = CType(resources.GetObject("btAddBoth.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btAddBoth.BackgroundImage = CType(resources.GetObject("btAddBoth.BackgroundImage"), System.Drawing.Image)
        Me.btAddBoth.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btAddBoth.Dock = CType(resources.GetObject("btAddBoth.Dock"), System.Windows.Forms.DockStyle)
        Me.btAddBoth.Enabled = CType(resources.GetObject("btAddBoth.Enabled"), Boolean)
        Me.btAddBoth.FlatStyle = CType(resources.GetObject("btAddBoth.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btAddBoth.Font = CType(resources.GetObject("btAddBoth.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btAddBoth, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btAddBoth, CType(resources.GetObject("btAddBoth.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btAddBoth, "")
        Me.btAddBoth.Image = CType(resources.GetObject("btAddBoth.Image"), System.Drawing.Image)
        Me.btAddBoth.ImageAlign = CType(resources.GetObject("btAddBoth.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btAddBoth.ImageIndex = CType(resources.GetObject("btAddBoth.ImageIndex"), Integer)
        Me.btAddBoth.ImeMode = CType(resources.GetObject("btAddBoth.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btAddBoth.Location = CType(resources.GetObject("btAddBoth.Location"), System.Drawing.Point)
        Me.btAddBoth.Name = "btAddBoth"
        Me.btAddBoth.RightToLeft = CType(resources.GetObject("btAddBoth.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btAddBoth, CType(resources.GetObject("btAddBoth.ShowHelp"), Boolean))
        Me.btAddBoth.Size = CType(resources.GetObject("btAddBoth.Size"), System.Drawing.Size)
        Me.btAddBoth.TabIndex = CType(resources.GetObject("btAddBoth.TabIndex"), Integer)
        Me.btAddBoth.Text = resources.GetString("btAddBoth.Text")
        Me.btAddBoth.TextAlign = CType(resources.GetObject("btAddBoth.TextAlign"), System.Drawing.ContentAlignment)
        Me.btAddBoth.Visible = CType(resources.GetObject("btAddBoth.Visible"), Boolean)
        '
        'btAddNeutral
        '
        Me.btAddNeutral.AccessibleDescription = ""
        Me.btAddNeutral.AccessibleName = ""
        Me.btAddNeutral.Anchor = CType(resources.GetObject("btAddNeutral.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btAddNeutral.BackgroundImage = CType(resources.GetObject("btAddNeutral.BackgroundImage"), System.Drawing.Image)
        Me.btAddNeutral.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btAddNeutral.Dock = CType(resources.GetObject("btAddNeutral.Dock"), System.Windows.Forms.DockStyle)
        Me.btAddNeutral.Enabled = CType(resources.GetObject("btAddNeutral.Enabled"), Boolean)
        Me.btAddNeutral.FlatStyle = CType(resources.GetObject("btAddNeutral.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btAddNeutral.Font = CType(resources.GetObject("btAddNeutral.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btAddNeutral, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btAddNeutral, CType(resources.GetObject("btAddNeutral.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btAddNeutral, "")
        Me.btAddNeutral.Image = CType(resources.GetObject("btAddNeutral.Image"), System.Drawing.Image)
        Me.btAddNeutral.ImageAlign = CType(resources.GetObject("btAddNeutral.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btAddNeutral.ImageIndex = CType(resources.GetObject("btAddNeutral.ImageIndex"), Integer)
        Me.btAddNeutral.ImeMode = CType(resources.GetObject("btAddNeutral.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btAddNeutral.Location = CType(resources.GetObject("btAddNeutral.Location"), System.Drawing.Point)
        Me.btAddNeutral.Name = "btAddNeutral"
        Me.btAddNeutral.RightToLeft = CType(resources.GetObject("btAddNeutral.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btAddNeutral, CType(resources.GetObject("btAddNeutral.ShowHelp"), Boolean))
        Me.btAddNeutral.Size = CType(resources.GetObject("btAddNeutral.Size"), System.Drawing.Size)
        Me.btAddNeutral.TabIndex = CType(resources.GetObject("btAddNeutral.TabIndex"), Integer)
        Me.btAddNeutral.Text = resources.GetString("btAddNeutral.Text")
        Me.btAddNeutral.TextAlign = CType(resources.GetObject("btAddNeutral.TextAlign"), System.Drawing.ContentAlignment)
        Me.btAddNeutral.Visible = CType(resources.GetObject("btAddNeutral.Visible"), Boolean)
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
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmAddParentCulture
        '
        Me.AcceptButton = Me.btAddBoth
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
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btAddNeutral)
        Me.Controls.Add(Me.btAddBoth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblNeutralCulture)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblNewCulture)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Add_Neutral_Culture_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmAddParentCulture"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub
End Class

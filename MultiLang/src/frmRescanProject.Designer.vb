Partial Class frmRescanProject
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cbDontShowInFuture As System.Windows.Forms.CheckBox
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btClose As System.Windows.Forms.Button


    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btRescan As System.Windows.Forms.Button
    Friend WithEvents btChangeProject As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRescanProject))
        Me.cbDontShowInFuture = New System.Windows.Forms.CheckBox
        Me.btClose = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblProjectName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btRescan = New System.Windows.Forms.Button
        Me.btChangeProject = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbDontShowInFuture
        '
        Me.cbDontShowInFuture.AccessibleDescription = ""
        Me.cbDontShowInFuture.AccessibleName = ""
        Me.cbDontShowInFuture.Anchor = CType(resources.GetObject("cbDontShowInFuture.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbDontShowInFuture.Appearance = CType(resources.GetObject("cbDontShowInFuture.Appearance"), System.Windows.Forms.Appearance)
        Me.cbDontShowInFuture.BackgroundImage = CType(resources.GetObject("cbDontShowInFuture.BackgroundImage"), System.Drawing.Image)
        Me.cbDontShowInFuture.CheckAlign = CType(resources.GetObject("cbDontShowInFuture.CheckAlign"), System.Drawing.ContentAlignment)
        Me.cbDontShowInFuture.Dock = CType(resources.GetObject("cbDontShowInFuture.Dock"), System.Windows.Forms.DockStyle)
        Me.cbDontShowInFuture.Enabled = CType(resources.GetObject("cbDontShowInFuture.Enabled"), Boolean)
        Me.cbDontShowInFuture.FlatStyle = CType(resources.GetObject("cbDontShowInFuture.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cbDontShowInFuture.Font = CType(resources.GetObject("cbDontShowInFuture.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.cbDontShowInFuture, "")
        Me.HelpProvider1.SetHelpNavigator(Me.cbDontShowInFuture, CType(resources.GetObject("cbDontShowInFuture.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.cbDontShowInFuture, "")
        Me.cbDontShowInFuture.Image = CType(resources.GetObject("cbDontShowInFuture.Image"), System.Drawing.Image)
        Me.cbDontShowInFuture.ImageAlign = CType(resources.GetObject("cbDontShowInFuture.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cbDontShowInFuture.ImageIndex = CType(resources.GetObject("cbDontShowInFuture.ImageIndex"), Integer)
        Me.cbDontShowInFuture.ImeMode = CType(resources.GetObject("cbDontShowInFuture.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbDontShowInFuture.Location = CType(resources.GetObject("cbDontShowInFuture.Location"), System.Drawing.Point)
        Me.cbDontShowInFuture.Name = "cbDontShowInFuture"
        Me.cbDontShowInFuture.RightToLeft = CType(resources.GetObject("cbDontShowInFuture.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.cbDontShowInFuture, CType(resources.GetObject("cbDontShowInFuture.ShowHelp"), Boolean))
        Me.cbDontShowInFuture.Size = CType(resources.GetObject("cbDontShowInFuture.Size"), System.Drawing.Size)
        Me.cbDontShowInFuture.TabIndex = CType(resources.GetObject("cbDontShowInFuture.TabIndex"), Integer)
        Me.cbDontShowInFuture.Text = resources.GetString("cbDontShowInFuture.Text")
        Me.cbDontShowInFuture.TextAlign = CType(resources.GetObject("cbDontShowInFuture.TextAlign"), System.Drawing.ContentAlignment)
        Me.cbDontShowInFuture.Visible = CType(resources.GetObject("cbDontShowInFuture.Visible"), Boolean)
        '
        'btClose
        '
        Me.btClose.AccessibleDescription = ""
        Me.btClose.AccessibleName = ""
        Me.btClose.Anchor = CType(resources.GetObject("btClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btClose.BackgroundImage = CType(resources.GetObject("btClose.BackgroundImage"), System.Drawing.Image)
        Me.btClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'Panel1
        '
        Me.Panel1.AccessibleDescription = ""
        Me.Panel1.AccessibleName = ""
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblProjectName)
        Me.Panel1.Controls.Add(Me.Label1)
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
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
        Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.PictureBox1, resources.GetString("PictureBox1.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.PictureBox1, CType(resources.GetObject("PictureBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.PictureBox1, resources.GetString("PictureBox1.HelpString"))
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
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
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.Label3, resources.GetString("Label3.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.Label3, CType(resources.GetObject("Label3.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.Label3, resources.GetString("Label3.HelpString"))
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
        'lblProjectName
        '
        Me.lblProjectName.AccessibleDescription = resources.GetString("lblProjectName.AccessibleDescription")
        Me.lblProjectName.AccessibleName = resources.GetString("lblProjectName.AccessibleName")
        Me.lblProjectName.Anchor = CType(resources.GetObject("lblProjectName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProjectName.AutoSize = CType(resources.GetObject("lblProjectName.AutoSize"), Boolean)
        Me.lblProjectName.Dock = CType(resources.GetObject("lblProjectName.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProjectName.Enabled = CType(resources.GetObject("lblProjectName.Enabled"), Boolean)
        Me.lblProjectName.Font = CType(resources.GetObject("lblProjectName.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblProjectName, resources.GetString("lblProjectName.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lblProjectName, CType(resources.GetObject("lblProjectName.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblProjectName, resources.GetString("lblProjectName.HelpString"))
        Me.lblProjectName.Image = CType(resources.GetObject("lblProjectName.Image"), System.Drawing.Image)
        Me.lblProjectName.ImageAlign = CType(resources.GetObject("lblProjectName.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProjectName.ImageIndex = CType(resources.GetObject("lblProjectName.ImageIndex"), Integer)
        Me.lblProjectName.ImeMode = CType(resources.GetObject("lblProjectName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProjectName.Location = CType(resources.GetObject("lblProjectName.Location"), System.Drawing.Point)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.RightToLeft = CType(resources.GetObject("lblProjectName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblProjectName, CType(resources.GetObject("lblProjectName.ShowHelp"), Boolean))
        Me.lblProjectName.Size = CType(resources.GetObject("lblProjectName.Size"), System.Drawing.Size)
        Me.lblProjectName.TabIndex = CType(resources.GetObject("lblProjectName.TabIndex"), Integer)
        Me.lblProjectName.Text = resources.GetString("lblProjectName.Text")
        Me.lblProjectName.TextAlign = CType(resources.GetObject("lblProjectName.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProjectName.Visible = CType(resources.GetObject("lblProjectName.Visible"), Boolean)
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
        'btRescan
        '
        Me.btRescan.AccessibleDescription = ""
        Me.btRescan.AccessibleName = ""
        Me.btRescan.Anchor = CType(resources.GetObject("btRescan.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btRescan.BackgroundImage = CType(resources.GetObject("btRescan.BackgroundImage"), System.Drawing.Image)
        Me.btRescan.Dock = CType(resources.GetObject("btRescan.Dock"), System.Windows.Forms.DockStyle)
        Me.btRescan.Enabled = CType(resources.GetObject("btRescan.Enabled"), Boolean)
        Me.btRescan.FlatStyle = CType(resources.GetObject("btRescan.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btRescan.Font = CType(resources.GetObject("btRescan.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btRescan, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btRescan, CType(resources.GetObject("btRescan.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btRescan, "")
        Me.btRescan.Image = CType(resources.GetObject("btRescan.Image"), System.Drawing.Image)
        Me.btRescan.ImageAlign = CType(resources.GetObject("btRescan.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btRescan.ImageIndex = CType(resources.GetObject("btRescan.ImageIndex"), Integer)
        Me.btRescan.ImeMode = CType(resources.GetObject("btRescan.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btRescan.Location = CType(resources.GetObject("btRescan.Location"), System.Drawing.Point)
        Me.btRescan.Name = "btRescan"
        Me.btRescan.RightToLeft = CType(resources.GetObject("btRescan.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btRescan, CType(resources.GetObject("btRescan.ShowHelp"), Boolean))
        Me.btRescan.Size = CType(resources.GetObject("btRescan.Size"), System.Drawing.Size)
        Me.btRescan.TabIndex = CType(resources.GetObject("btRescan.TabIndex"), Integer)
        Me.btRescan.Text = resources.GetString("btRescan.Text")
        Me.btRescan.TextAlign = CType(resources.GetObject("btRescan.TextAlign"), System.Drawing.ContentAlignment)
        Me.btRescan.Visible = CType(resources.GetObject("btRescan.Visible"), Boolean)
        '
        'btChangeProject
        '
        Me.btChangeProject.AccessibleDescription = ""
        Me.btChangeProject.AccessibleName = ""
        Me.btChangeProject.Anchor = CType(resources.GetObject("btChangeProject.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btChangeProject.BackgroundImage = CType(resources.GetObject("btChangeProject.BackgroundImage"), System.Drawing.Image)
        Me.btChangeProject.Dock = CType(resources.GetObject("btChangeProject.Dock"), System.Windows.Forms.DockStyle)
        Me.btChangeProject.Enabled = CType(resources.GetObject("btChangeProject.Enabled"), Boolean)
        Me.btChangeProject.FlatStyle = CType(resources.GetObject("btChangeProject.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btChangeProject.Font = CType(resources.GetObject("btChangeProject.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btChangeProject, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btChangeProject, CType(resources.GetObject("btChangeProject.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btChangeProject, "")
        Me.btChangeProject.Image = CType(resources.GetObject("btChangeProject.Image"), System.Drawing.Image)
        Me.btChangeProject.ImageAlign = CType(resources.GetObject("btChangeProject.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btChangeProject.ImageIndex = CType(resources.GetObject("btChangeProject.ImageIndex"), Integer)
        Me.btChangeProject.ImeMode = CType(resources.GetObject("btChangeProject.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btChangeProject.Location = CType(resources.GetObject("btChangeProject.Location"), System.Drawing.Point)
        Me.btChangeProject.Name = "btChangeProject"
        Me.btChangeProject.RightToLeft = CType(resources.GetObject("btChangeProject.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btChangeProject, CType(resources.GetObject("btChangeProject.ShowHelp"), Boolean))
        Me.btChangeProject.Size = CType(resources.GetObject("btChangeProject.Size"), System.Drawing.Size)
        Me.btChangeProject.TabIndex = CType(resources.GetObject("btChangeProject.TabIndex"), Integer)
        Me.btChangeProject.Text = resources.GetString("btChangeProject.Text")
        Me.btChangeProject.TextAlign = CType(resources.GetObject("btChangeProject.TextAlign"), System.Drawing.ContentAlignment)
        Me.btChangeProject.Visible = CType(resources.GetObject("btChangeProject.Visible"), Boolean)
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'frmRescanProject
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btChangeProject)
        Me.Controls.Add(Me.btRescan)
        Me.Controls.Add(Me.cbDontShowInFuture)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitle)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Rescan_Project_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmRescanProject"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class

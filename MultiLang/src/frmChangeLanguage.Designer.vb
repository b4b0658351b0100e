Partial Class frmChangeLanguage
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
    Friend WithEvents lblChangeLangName As System.Windows.Forms.Label
    Friend WithEvents LangList As ctlLanguageList2
    Friend WithEvents btOk As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChangeLanguage))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblChangeLangName = New System.Windows.Forms.Label
        Me.LangList = New MultiLang.ctlLanguageList2
        Me.btOk = New System.Windows.Forms.Button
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
        'lblChangeLangName
        '
        Me.lblChangeLangName.AccessibleDescription = ""
        Me.lblChangeLangName.AccessibleName = ""
        Me.lblChangeLangName.Anchor = CType(resources.GetObject("lblChangeLangName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblChangeLangName.AutoSize = CType(resources.GetObject("lblChangeLangName.AutoSize"), Boolean)
        Me.lblChangeLangName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChangeLangName.Dock = CType(resources.GetObject("lblChangeLangName.Dock"), System.Windows.Forms.DockStyle)
        Me.lblChangeLangName.Enabled = CType(resources.GetObject("lblChangeLangName.Enabled"), Boolean)
        Me.lblChangeLangName.Font = CType(resources.GetObject("lblChangeLangName.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.lblChangeLangName, "")
        Me.HelpProvider1.SetHelpNavigator(Me.lblChangeLangName, CType(resources.GetObject("lblChangeLangName.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.lblChangeLangName, "")
        Me.lblChangeLangName.Image = CType(resources.GetObject("lblChangeLangName.Image"), System.Drawing.Image)
        Me.lblChangeLangName.ImageAlign = CType(resources.GetObject("lblChangeLangName.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblChangeLangName.ImageIndex = CType(resources.GetObject("lblChangeLangName.ImageIndex"), Integer)
        Me.lblChangeLangName.ImeMode = CType(resources.GetObject("lblChangeLangName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblChangeLangName.Location = CType(resources.GetObject("lblChangeLangName.Location"), System.Drawing.Point)
        Me.lblChangeLangName.Name = "lblChangeLangName"
        Me.lblChangeLangName.RightToLeft = CType(resources.GetObject("lblChangeLangName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.lblChangeLangName, CType(resources.GetObject("lblChangeLangName.ShowHelp"), Boolean))
        Me.lblChangeLangName.Size = CType(resources.GetObject("lblChangeLangName.Size"), System.Drawing.Size)
        Me.lblChangeLangName.TabIndex = CType(resources.GetObject("lblChangeLangName.TabIndex"), Integer)
        Me.lblChangeLangName.TextAlign = CType(resources.GetObject("lblChangeLangName.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblChangeLangName.Visible = CType(resources.GetObject("lblChangeLangName.Visible"), Boolean)
        '
        'LangList
        '
        Me.LangList.AccessibleDescription = ""
        Me.LangList.AccessibleName = ""
        Me.LangList.Anchor = CType(resources.GetObject("LangList.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LangList.AutoScroll = CType(resources.GetObject("LangList.AutoScroll"), Boolean)
        Me.LangList.AutoScrollMargin = CType(resources.GetObject("LangList.AutoScrollMargin"), System.Drawing.Size)
        Me.LangList.AutoScrollMinSize = CType(resources.GetObject("LangList.AutoScrollMinSize"), System.Drawing.Size)
        Me.LangList.BackgroundImage = CType(resources.GetObject("LangList.BackgroundImage"), System.Drawing.Image)
        Me.LangList.Dock = CType(resources.GetObject("LangList.Dock"), System.Windows.Forms.DockStyle)
        Me.LangList.Enabled = CType(resources.GetObject("LangList.Enabled"), Boolean)
        Me.LangList.Font = CType(resources.GetObject("LangList.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.LangList, "")
        Me.HelpProvider1.SetHelpNavigator(Me.LangList, CType(resources.GetObject("LangList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.LangList, "")
        Me.LangList.ImeMode = CType(resources.GetObject("LangList.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LangList.Location = CType(resources.GetObject("LangList.Location"), System.Drawing.Point)
        Me.LangList.Name = "LangList"
        Me.LangList.RightToLeft = CType(resources.GetObject("LangList.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LangList.SelectedLcId = 1033
        Me.HelpProvider1.SetShowHelp(Me.LangList, CType(resources.GetObject("LangList.ShowHelp"), Boolean))
        Me.LangList.Size = CType(resources.GetObject("LangList.Size"), System.Drawing.Size)
        Me.LangList.TabIndex = CType(resources.GetObject("LangList.TabIndex"), Integer)
        Me.LangList.Visible = CType(resources.GetObject("LangList.Visible"), Boolean)
        '
        'btOk
        '
        Me.btOk.AccessibleDescription = ""
        Me.btOk.AccessibleName = ""
        Me.btOk.Anchor = CType(resources.GetObject("btOk.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btOk.BackgroundImage = CType(resources.GetObject("btOk.BackgroundImage"), System.Drawing.Image)
        Me.btOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOk.Dock = CType(resources.GetObject("btOk.Dock"), System.Windows.Forms.DockStyle)
        Me.btOk.Enabled = CType(resources.GetObject("btOk.Enabled"), Boolean)
        Me.btOk.FlatStyle = CType(resources.GetObject("btOk.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btOk.Font = CType(resources.GetObject("btOk.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me.btOk, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btOk, CType(resources.GetObject("btOk.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.btOk, "")
        Me.btOk.Image = CType(resources.GetObject("btOk.Image"), System.Drawing.Image)
        Me.btOk.ImageAlign = CType(resources.GetObject("btOk.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btOk.ImageIndex = CType(resources.GetObject("btOk.ImageIndex"), Integer)
        Me.btOk.ImeMode = CType(resources.GetObject("btOk.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btOk.Location = CType(resources.GetObject("btOk.Location"), System.Drawing.Point)
        Me.btOk.Name = "btOk"
        Me.btOk.RightToLeft = CType(resources.GetObject("btOk.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.btOk, CType(resources.GetObject("btOk.ShowHelp"), Boolean))
        Me.btOk.Size = CType(resources.GetObject("btOk.Size"), System.Drawing.Size)
        Me.btOk.TabIndex = CType(resources.GetObject("btOk.TabIndex"), Integer)
        Me.btOk.Text = resources.GetString("btOk.Text")
        Me.btOk.TextAlign = CType(resources.GetObject("btOk.TextAlign"), System.Drawing.ContentAlignment)
        Me.btOk.Visible = CType(resources.GetObject("btOk.Visible"), Boolean)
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
        'frmChangeLanguage
        '
        Me.AcceptButton = Me.btOk
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.LangList)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.lblChangeLangName)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Change_Language_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmChangeLanguage"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class

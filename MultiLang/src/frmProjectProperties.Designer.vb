Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class frmProjectProperties
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
			If Not components Is Nothing Then
                components.Dispose()
            End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btOk As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PrjProps As ctlProjectProperties
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProjectProperties))
        Me.btCancel = New System.Windows.Forms.Button
        Me.btOk = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.PrjProps = New MultiLang.ctlProjectProperties
        Me.SuspendLayout()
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
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = resources.GetString("HelpProvider1.HelpNamespace")
        '
        'PrjProps
        '
        Me.PrjProps.AccessibleDescription = ""
        Me.PrjProps.AccessibleName = ""
        Me.PrjProps.Anchor = CType(resources.GetObject("PrjProps.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PrjProps.AutoScroll = CType(resources.GetObject("PrjProps.AutoScroll"), Boolean)
        Me.PrjProps.AutoScrollMargin = CType(resources.GetObject("PrjProps.AutoScrollMargin"), System.Drawing.Size)
        Me.PrjProps.AutoScrollMinSize = CType(resources.GetObject("PrjProps.AutoScrollMinSize"), System.Drawing.Size)
        Me.PrjProps.BackgroundImage = CType(resources.GetObject("PrjProps.BackgroundImage"), System.Drawing.Image)
        Me.PrjProps.Dock = CType(resources.GetObject("PrjProps.Dock"), System.Windows.Forms.DockStyle)
        Me.PrjProps.Enabled = CType(resources.GetObject("PrjProps.Enabled"), Boolean)
        Me.PrjProps.Font = CType(resources.GetObject("PrjProps.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpNavigator(Me.PrjProps, CType(resources.GetObject("PrjProps.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.PrjProps.ImeMode = CType(resources.GetObject("PrjProps.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PrjProps.Location = CType(resources.GetObject("PrjProps.Location"), System.Drawing.Point)
        Me.PrjProps.Name = "PrjProps"
        Me.PrjProps.RightToLeft = CType(resources.GetObject("PrjProps.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me.PrjProps, CType(resources.GetObject("PrjProps.ShowHelp"), Boolean))
        Me.PrjProps.Size = CType(resources.GetObject("PrjProps.Size"), System.Drawing.Size)
        Me.PrjProps.TabIndex = CType(resources.GetObject("PrjProps.TabIndex"), Integer)
        Me.PrjProps.Visible = CType(resources.GetObject("PrjProps.Visible"), Boolean)
        '
        'frmProjectProperties
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.PrjProps)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.btHelp)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.HelpProvider1.SetHelpKeyword(Me, "The_Project_Properties_Dialog.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmProjectProperties"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class ctlFileName
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents btBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlFileName))
        Me.btBrowse = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.dlgFile = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'btBrowse
        '
        Me.btBrowse.AccessibleDescription = ""
        Me.btBrowse.AccessibleName = ""
        Me.btBrowse.Anchor = CType(resources.GetObject("btBrowse.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btBrowse.BackgroundImage = CType(resources.GetObject("btBrowse.BackgroundImage"), System.Drawing.Image)
        Me.btBrowse.Dock = CType(resources.GetObject("btBrowse.Dock"), System.Windows.Forms.DockStyle)
        Me.btBrowse.Enabled = CType(resources.GetObject("btBrowse.Enabled"), Boolean)
        Me.btBrowse.FlatStyle = CType(resources.GetObject("btBrowse.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btBrowse.Font = CType(resources.GetObject("btBrowse.Font"), System.Drawing.Font)
        Me.btBrowse.Image = CType(resources.GetObject("btBrowse.Image"), System.Drawing.Image)
        Me.btBrowse.ImageAlign = CType(resources.GetObject("btBrowse.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btBrowse.ImageIndex = CType(resources.GetObject("btBrowse.ImageIndex"), Integer)
        Me.btBrowse.ImeMode = CType(resources.GetObject("btBrowse.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btBrowse.Location = CType(resources.GetObject("btBrowse.Location"), System.Drawing.Point)
        Me.btBrowse.Name = "btBrowse"
        Me.btBrowse.RightToLeft = CType(resources.GetObject("btBrowse.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btBrowse.Size = CType(resources.GetObject("btBrowse.Size"), System.Drawing.Size)
        Me.btBrowse.TabIndex = CType(resources.GetObject("btBrowse.TabIndex"), Integer)
        Me.btBrowse.Text = resources.GetString("btBrowse.Text")
        Me.btBrowse.TextAlign = CType(resources.GetObject("btBrowse.TextAlign"), System.Drawing.ContentAlignment)
        Me.btBrowse.Visible = CType(resources.GetObject("btBrowse.Visible"), Boolean)
        '
        'txtFileName
        '
        Me.txtFileName.AccessibleDescription = ""
        Me.txtFileName.AccessibleName = ""
        Me.txtFileName.Anchor = CType(resources.GetObject("txtFileName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtFileName.AutoSize = CType(resources.GetObject("txtFileName.AutoSize"), Boolean)
        Me.txtFileName.BackgroundImage = CType(resources.GetObject("txtFileName.BackgroundImage"), System.Drawing.Image)
        Me.txtFileName.Dock = CType(resources.GetObject("txtFileName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtFileName.Enabled = CType(resources.GetObject("txtFileName.Enabled"), Boolean)
        Me.txtFileName.Font = CType(resources.GetObject("txtFileName.Font"), System.Drawing.Font)
        Me.txtFileName.ImeMode = CType(resources.GetObject("txtFileName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtFileName.Location = CType(resources.GetObject("txtFileName.Location"), System.Drawing.Point)
        Me.txtFileName.MaxLength = CType(resources.GetObject("txtFileName.MaxLength"), Integer)
        Me.txtFileName.Multiline = CType(resources.GetObject("txtFileName.Multiline"), Boolean)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.PasswordChar = CType(resources.GetObject("txtFileName.PasswordChar"), Char)
        Me.txtFileName.RightToLeft = CType(resources.GetObject("txtFileName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtFileName.ScrollBars = CType(resources.GetObject("txtFileName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtFileName.Size = CType(resources.GetObject("txtFileName.Size"), System.Drawing.Size)
        Me.txtFileName.TabIndex = CType(resources.GetObject("txtFileName.TabIndex"), Integer)
        Me.txtFileName.Text = ""
        Me.txtFileName.TextAlign = CType(resources.GetObject("txtFileName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtFileName.Visible = CType(resources.GetObject("txtFileName.Visible"), Boolean)
        Me.txtFileName.WordWrap = CType(resources.GetObject("txtFileName.WordWrap"), Boolean)
        '
        'dlgFile
        '
        Me.dlgFile.Filter = resources.GetString("dlgFile.Filter")
        Me.dlgFile.Title = resources.GetString("dlgFile.Title")
        '
        'ctlFileName
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.btBrowse)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "ctlFileName"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dlgFile As System.Windows.Forms.OpenFileDialog

End Class

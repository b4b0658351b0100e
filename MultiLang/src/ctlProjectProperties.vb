''' <summary>
''' A settings panel that loads the current project's scan, list and multi-language support options
''' into check boxes, radio buttons and text boxes, and writes them back. Init fills the controls
''' from CurrentProject and must run before Save, because Save reads only the controls. For smart
''' device projects both methods force alternative support and component scanning regardless of user
''' input. The constructor subscribes ml_UpdateControls to the runtime's LanguageChanged event so
''' captions follow the chosen language.
''' </summary>
Public Class ctlProjectProperties
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#End Region

    Public Sub Init()
        ' IIf maps each stored Boolean to Checked or Unchecked, so these boxes never show
        ' Indeterminate.
        chkAlwaysScanSourceCode.CheckState = IIf(CurrentProject.AlwaysRescanSource, CheckState.Checked, CheckState.Unchecked)
        chkAlwaysScanControls.CheckState = IIf(CurrentProject.AlwaysRescanControls, CheckState.Checked, CheckState.Unchecked)
        chkFlatList.CheckState = IIf(CurrentProject.FlatPropertiesList, CheckState.Checked, CheckState.Unchecked)

        ' set/set not (multilanged manager of this project?)
        If CurrentProject.SmartDeviceProject Then
            ' Smart device projects lock the choice to alternative support with component scanning
            ' on, matching what Save later writes.
            rbNative.Checked = False
            rbAlternative.Checked = True
            rbNative.Enabled = False
            rbAlternative.Enabled = False
            chkScanInitComp.CheckState = CheckState.Checked
            chkScanInitComp.Enabled = False
        Else
            rbNative.Checked = Not CurrentProject.AlternativeSupport
            rbAlternative.Checked = CurrentProject.AlternativeSupport
            rbNative.Enabled = True
            rbAlternative.Enabled = True
            chkScanInitComp.CheckState = IIf(CurrentProject.ScanInitializeComponents, CheckState.Checked, CheckState.Unchecked)
            chkScanInitComp.Enabled = True
        End If


        ' The first two kinds get an apostrophe prefix; the three listed kinds and any other kind
        ' all get "//".
        Select Case CurrentProject.Project.Kind
            Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                tbCommentPrefix.Text = "'"
            Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}"
                tbCommentPrefix.Text = "//"
            Case Else
                tbCommentPrefix.Text = "//"
        End Select

        tbCommentPrefix.BackColor = System.Drawing.SystemColors.Window
        tbMlHide.Text = CurrentProject.MlHideCommentString
    End Sub

    Public Sub Save()
        ' The first = assigns and the second compares, so the property becomes True only for
        ' Checked.
        CurrentProject.AlwaysRescanSource = chkAlwaysScanSourceCode.CheckState = CheckState.Checked
        CurrentProject.AlwaysRescanControls = chkAlwaysScanControls.CheckState = CheckState.Checked
        CurrentProject.FlatPropertiesList = chkFlatList.CheckState = CheckState.Checked
        CurrentProject.ScanInitializeComponents = (chkScanInitComp.CheckState = CheckState.Checked)

        ' Ignores the radio buttons here, since Init disabled them for smart device projects.
        If CurrentProject.SmartDeviceProject Then
            CurrentProject.AlternativeSupport = True
        Else
            CurrentProject.AlternativeSupport = rbAlternative.Checked
        End If

        CurrentProject.MlHideCommentString = tbMlHide.Text
    End Sub

    Private Sub ml_UpdateControls()
        ' Each caption comes from ml_string with a numeric id plus English fallback text.
        chkAlwaysScanControls.Text = ml_string(397, "Always rescan controls")
        chkAlwaysScanSourceCode.Text = ml_string(388, "Always rescan source code")
        lblCommentTitle.Text = ml_string(444, "Comment for hidden lines")
    End Sub
End Class

' Holds the control fields and lifetime code for a setup form whose tab pages group template
' file-name fields for VB, C#, C++ and SD variants alongside a set of option check boxes. The
' constructor builds the controls, points the help provider at the add-in's help file and
' subscribes ml_UpdateControls to the shared MlRuntime.LanguageChanged event. Dispose removes that
' subscription before releasing the designer's components, so the two must stay paired.
#Region " Imports "

Imports MlRuntime

#End Region

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base form must be constructed before InitializeComponent creates the child controls.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' This has to follow InitializeComponent, because HelpProvider1 is only created there;
        ' before that call the field is Nothing.
        HelpProvider1.HelpNamespace = modGlobal.AddInSettings.HelpFileName
        ' LanguageChanged is raised from the MlRuntime type itself, not from an instance, so the
        ' event holds a reference to this form until the handler is removed in Dispose.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed cleanup runs only on an explicit Dispose; when disposing is False, other managed
        ' objects must not be touched.
        If disposing Then
            ' Without this, the shared event would keep the disposed form alive and still call
            ' ml_UpdateControls on it after every language change.
            RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
            ' The container is Nothing when the designer added no components that need disposing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on every path, whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Designer-owned container; Dispose releases it together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents Templates As System.Windows.Forms.TabPage
    Friend WithEvents Options As System.Windows.Forms.TabPage
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The OpenFileDialog instance, declared WithEvents so the form can handle its events.
    ''' </summary>
    Friend WithEvents dlgMdbFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblProjectDbTemplate As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each ctlFileName field is paired with a label on the same tab page, one pair per template
    ''' file.
    ''' </summary>
    Friend WithEvents fnProjectDbTamplate As MultiLang.ctlFileName


    ''' <summary>
    ''' The options check boxes below hold the add-in's on/off settings shown on the Options page.
    ''' </summary>
    Friend WithEvents lblOnMenuSelection As System.Windows.Forms.Label
    Friend WithEvents cbShowRescanDialog As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowSelectDialog As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowIDsInControlsTab As System.Windows.Forms.CheckBox
    Friend WithEvents cbFlatPropertiesList As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each TabPage groups the template files for one target language.
    ''' </summary>
    Friend WithEvents VBTemplates As System.Windows.Forms.TabPage
    Friend WithEvents CSTemplates As System.Windows.Forms.TabPage
    Friend WithEvents fnVBMlStringTemplate As MultiLang.ctlFileName
    Friend WithEvents lblVBMlStringTemplate As System.Windows.Forms.Label
    Friend WithEvents fnVBLangSelectTemplate As MultiLang.ctlFileName
    Friend WithEvents lblVBLangSelectTemplate As System.Windows.Forms.Label
    Friend WithEvents fnCSLangSelectTemplate As MultiLang.ctlFileName
    Friend WithEvents lblCSLangSelectTemplate As System.Windows.Forms.Label
    Friend WithEvents fnCSMlStringTemplate As MultiLang.ctlFileName
    Friend WithEvents lblCSMlStringTemplate As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents CppTemplates As System.Windows.Forms.TabPage
    Friend WithEvents lblCppMlStringTemplate As System.Windows.Forms.Label
    ''' <summary>
    ''' C++ templates come as separate .cpp and .h files, and the language selector also has a .resx
    ''' file, so each part gets its own field.
    ''' </summary>
    Friend WithEvents fnCppMlStringTemplate_cpp As MultiLang.ctlFileName
    Friend WithEvents fnCppMlStringTemplate_h As MultiLang.ctlFileName
    Friend WithEvents lbCpp As System.Windows.Forms.Label
    Friend WithEvents fnCppLangSelectTemplate_cpp As MultiLang.ctlFileName
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fnCppLangSelectTemplate_h As MultiLang.ctlFileName
    Friend WithEvents cbDetailedProgress As System.Windows.Forms.CheckBox
    Friend WithEvents fnCppLangSelectTemplate_resx As MultiLang.ctlFileName
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbDebugMessages As System.Windows.Forms.CheckBox
    Friend WithEvents cbLeaveWindowsOpen As System.Windows.Forms.CheckBox
    Friend WithEvents cbNewProjectProperties As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowCheckBoxInControlTab As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Runtime project templates are kept separately for the 2002 and 2003 variants of each
    ''' language.
    ''' </summary>
    Friend WithEvents fnVB2002MlRuntimeProjTemplate As MultiLang.ctlFileName
    Friend WithEvents fnVB2003MlRuntimeProjTemplate As MultiLang.ctlFileName
    Friend WithEvents lblVB2003MlRuntimeProjTemplate As System.Windows.Forms.Label
    Friend WithEvents lblVB2002MlRuntimeProjTemplate As System.Windows.Forms.Label
    Friend WithEvents fnCS2003MlRuntimeProjTemplate As MultiLang.ctlFileName
    Friend WithEvents lblCS2003MlRuntimeProjTemplate As System.Windows.Forms.Label
    Friend WithEvents fnCS2002MlRuntimeProjTemplate As MultiLang.ctlFileName
    Friend WithEvents lblCS2002MlRuntimeProjTemplate As System.Windows.Forms.Label
    Friend WithEvents VBSDTemplates As System.Windows.Forms.TabPage
    Friend WithEvents CSSDTemplates As System.Windows.Forms.TabPage
    Friend WithEvents fnVBSDLangSelectTemplate As MultiLang.ctlFileName
    Friend WithEvents lblVBCSLangSelectTemplate As System.Windows.Forms.Label
    Friend WithEvents fnVBSDMlStringTemplate As MultiLang.ctlFileName
    Friend WithEvents lblVBSDMlStringTemplate As System.Windows.Forms.Label
    Friend WithEvents lblCSSDLangSelectTemplate As System.Windows.Forms.TabControl
    Friend WithEvents fnCSSDLangSelectTemplate As MultiLang.ctlFileName
    Friend WithEvents lblCSSDMlStringTemplate As System.Windows.Forms.Label
    Friend WithEvents fnCSSDMlStringTemplate As MultiLang.ctlFileName
#End Region
    End Class

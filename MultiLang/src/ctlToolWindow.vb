' A Windows Forms user control that holds the toolbar, tab pages, tree controls, combo boxes and
' image lists, along with state fields for recordsets, mouse clicks, progress counters and
' designer-code regular expressions. The constructor builds the designer layout, creates a 17x16
' bitmap with a Graphics object that draws on it, sets the z-order of three controls, and
' subscribes to the shared LanguageChanged event. Dispose undoes that setup: it unsubscribes the
' handler and releases the Graphics object and the bitmap, so the two methods must stay paired.
Imports System.Text.RegularExpressions
Imports System.Threading

Partial Public Class ctlToolWindow
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            ' The event is reached through the type rather than an instance, so its delegate keeps
            ' a reference to this control; removing the handler lets a disposed control stop
            ' receiving language changes.
            RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf LanguageChangedHandler
            ' The Graphics object was created from Bmp1716, so it is released before the bitmap it
            ' draws on; the null checks cover a control disposed before the constructor assigned
            ' them.
            If Not (Grap Is Nothing) Then Grap.Dispose()
            If Not (Bmp1716 Is Nothing) Then Bmp1716.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ilToolbar As System.Windows.Forms.ImageList
    Friend WithEvents cboProjects As System.Windows.Forms.ComboBox
    Friend WithEvents tbMain As System.Windows.Forms.ToolBar
    Friend WithEvents spProgress As MultiLang.SmoothProgress
    Friend WithEvents ilComponentTypes As System.Windows.Forms.ImageList
    Friend WithEvents stSource As AxSftTree.AxSftTree
    Friend WithEvents stControls As AxSftTree.AxSftTree
    Friend WithEvents Tabber As System.Windows.Forms.TabControl
    Friend WithEvents tpControls As System.Windows.Forms.TabPage
    Friend WithEvents Sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tpSource As System.Windows.Forms.TabPage
    Friend WithEvents tbAddLanguage As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbResources As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSetup As System.Windows.Forms.ToolBarButton
    Friend WithEvents ilCheckBoxes As System.Windows.Forms.ImageList
    Friend WithEvents ilHidden As System.Windows.Forms.ImageList
    Friend WithEvents Sep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbHideHidden As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbGotoLine As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSearchNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSearchPrev As System.Windows.Forms.ToolBarButton
    Friend WithEvents Sep5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbAddDialog As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbExcel As System.Windows.Forms.ToolBarButton
    Friend WithEvents Sep6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbCopy As System.Windows.Forms.ToolBarButton
    Friend WithEvents cboLangauges As System.Windows.Forms.ComboBox
    Friend WithEvents PlaceHolderStart As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PlaceHolderEnd As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton

#Region "Declarations"
    Private rsProjProps As ADODB.Recordset
    Private rsTexts As ADODB.Recordset
    Private rsIDs As ADODB.Recordset
    Private SelectedLanguages As System.Windows.Forms.CheckedListBox.CheckedItemCollection
    Private MouseClickColumn As Integer
    Private MouseClickIndex As Integer
    Private MouseClickLang As MyCultureInfo
    Private MouseClickPoint As System.Drawing.Point
    Private MouseClickMenuShown As Boolean
    Private Bmp1716 As System.Drawing.Bitmap
    Private Grap As System.Drawing.Graphics

    Private ControlsReinitArray() As ControlsNodeReinitInfo
    Private SourceReinitArray() As SourceNodeReinitInfo

    Private Parser2 As New clsSourceParser2

    ''' <summary>
    ''' Case-insensitive match for a region directive that names Windows or Component anywhere after
    ''' Region, e.g. "  # Region ""Windows Form Designer generated code""".
    ''' </summary>
    Private RegExStartWinRegion As New Regex("^\s*\#\s*Region.*(Windows|Component)", RegexOptions.IgnoreCase)
    ''' <summary>
    ''' Because \s* allows zero spaces, both "#End Region" and "#EndRegion" match.
    ''' </summary>
    Private RegExEndWinRegion As New Regex("^\s*\#\s*End\s*Region", RegexOptions.IgnoreCase)
    ''' <summary>
    ''' Matches the header "void InitializeComponent(void)" with optional spaces around each token.
    ''' </summary>
    Private RegExStartInitComp As New Regex("^\s*void\s*InitializeComponent\s*\(\s*void\s*\)", RegexOptions.IgnoreCase)
    ''' <summary>
    ''' Matches any line whose first non-blank character is a closing brace.
    ''' </summary>
    Private RegExEndInitComp As New Regex("^\s*}", RegexOptions.IgnoreCase)

    Private CompareToResXMode As Boolean
    ''' <summary>
    ''' Defaults to False; the name suggests a guard set during updates made by the control itself.
    ''' </summary>
    Private bInternalUpdate As Boolean = False

    Private iCCS As System.ComponentModel.Design.IComponentChangeService
    Private iActiveDesigner As System.ComponentModel.Design.IDesignerHost

    Private DelimiterDot() As Char = {"."c}
    Private Brackets As String = "()"
    ''' <summary>
    ''' Built from Brackets, so it holds the two characters '(' and ')'.
    ''' </summary>
    Private DelimiterBrackets() As Char = Brackets.ToCharArray
    Private mUIEnabled As Boolean
    Private mPicSun As stdole.StdPicture
    Private mPicMoon As stdole.StdPicture
    Private mPicChecked As stdole.StdPicture
    Private mPicUnchecked As stdole.StdPicture
    Private mPicForm As stdole.StdPicture
    Private mPicControl As stdole.StdPicture
    Private mPicVerbatim As stdole.StdPicture
    Private mPicEscape As stdole.StdPicture

    Private mFilterService As clsFilterService

    ''' <summary>
    ''' The four progress counters start at zero, as Integer fields.
    ''' </summary>
    Private ProgressVisible As Integer
    Private ProgressInternal As Integer
    Private ProgressMax As Integer
    Private ProgressStep As Integer
#End Region

#Region "Variables"

#Region "Internal"
    Private TestMode As Boolean = False
#End Region

#End Region

#Region "Initialize/Terminate"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Bmp1716 = New Drawing.Bitmap(17, 16)
        Grap = Graphics.FromImage(Bmp1716)

        ' Each SendToBack moves its control behind all siblings, so order matters: after the three
        ' calls, tbMain is furthest back, cboProjects is in front of it, and spProgress is in
        ' front of both.
        spProgress.SendToBack()
        cboProjects.SendToBack()
        tbMain.SendToBack()

        ' Subscribed once per instance and removed in Dispose; subscribing again elsewhere would
        ' make the handler run twice per event.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf LanguageChangedHandler

    End Sub

#End Region

End Class

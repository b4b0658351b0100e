' Shows a menu entry as an owner-drawn item with an optional picture on its left and the caption
' on its right. The menu measures it first and then draws it. Both steps build their text with
' GetRealText, which adds a tab and the shortcut name to the caption. Both also use the same
' string format, so the width from OnMeasureItem fits the text that OnDrawItem paints.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel

Public Class ImageMenuItem
    Inherits MenuItem

#Region "Members"
    Private m_Image As Image
    Private m_Font As Font
    Private m_Key As String
#End Region

#Region "Ctor"
    Public Sub New()
        ' CType(Nothing, Shortcut) is Shortcut.None, so GetRealText adds no shortcut text to an
        ' item made this way.
        Me.New("", Nothing, Nothing, CType(Nothing, Shortcut))
    End Sub 'New
    Public Sub New(ByVal text As String, ByVal Img As Image, ByVal onClick As EventHandler, ByVal shortcut As Shortcut)
        MyBase.New(text, onClick, shortcut)
        ' With OwnerDraw set, Windows Forms raises MeasureItem and DrawItem for this item and
        ' sends them to the overrides below. The font is read once here and used for both
        ' measuring and drawing.
        Me.OwnerDraw = True
        m_Font = SystemInformation.MenuFont
        m_Image = Img
    End Sub 'New
#End Region

#Region "Properties"
    Public Property Image() As Image
        Get
            Return m_Image
        End Get
        Set(ByVal Value As Image)
            m_Image = Value
        End Set
    End Property 'Image
    Public Property Key() As String
        Get
            Return m_Key
        End Get
        Set(ByVal Value As String)
            m_Key = Value
        End Set
    End Property 'Key
#End Region

#Region "Overriden methods"
  
    Protected Overrides Sub OnMeasureItem(ByVal e As MeasureItemEventArgs)
        MyBase.OnMeasureItem(e)
        Dim sf As New StringFormat()
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show
        ' The hotkey prefix and tab stops must match OnDrawItem so the measured size fits the
        ' drawn text.
        sf.SetTabStops(60, New Single() {0})
        ' Height is the taller of the picture and the font, plus 6. For example, a 16 px picture
        ' with a 13 px font gives 22, and no picture with the same font gives 19.
        e.ItemHeight = (Math.Max(If(m_Image Is Nothing, 0, m_Image.Height), m_Font.Height) + 6)
        e.ItemWidth = CInt(e.Graphics.MeasureString(GetRealText(), m_Font, 1000, sf).Width) + If(m_Image Is Nothing, 0, m_Image.Width) + 5
        sf.Dispose()
        sf = Nothing
    End Sub 'OnMeasureItem

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        MyBase.OnDrawItem(e)
        Dim iImageWidth As Integer = 0
        If Not m_Image Is Nothing Then
            e.Graphics.DrawImage(m_Image, e.Bounds.Left + 3, e.Bounds.Top + 3)
            iImageWidth = m_Image.Width
        End If
        Dim Bounds As Rectangle = e.Bounds
        ' The background is filled only to the right of the picture plus a 6 px gap, so the
        ' picture drawn above stays visible.
        Bounds.X += iImageWidth + 6
        Dim Br As Brush
        Dim GrBrush As Boolean = False
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            Br = New System.Drawing.Drawing2D.LinearGradientBrush(Bounds, SystemColors.Highlight, SystemColors.Control, Drawing.Drawing2D.LinearGradientMode.Horizontal)
            GrBrush = True
        Else
            Br = SystemBrushes.Control
        End If
        e.Graphics.FillRectangle(Br, Bounds)
        ' Only the gradient brush belongs to this method. SystemBrushes.Control is a shared system
        ' brush and must not be disposed.
        If GrBrush Then Br.Dispose()
        Br = Nothing
        Dim sf As New StringFormat()
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show
        sf.SetTabStops(60, New Single() {0})
        Br = New SolidBrush(e.ForeColor)
        ' The text starts 4 px past the edge of the filled area and uses the same layout as
        ' OnMeasureItem.
        e.Graphics.DrawString(GetRealText(), m_Font, Br, e.Bounds.Left + iImageWidth + 10, e.Bounds.Top + 2, sf)
        Br.Dispose()
        Br = Nothing
        sf.Dispose()
        sf = Nothing
    End Sub 'OnDrawItem

    Private Function GetRealText() As String
        Dim value As String = Me.Text
        ' The shortcut goes after a tab so the tab stop lines it up. For example, "Open" with
        ' Ctrl+O becomes "Open", a tab, and then the converter's name for that key combination.
        If Me.ShowShortcut And (Me.Shortcut <> Shortcut.None) Then
            Dim k As Keys = CType(Me.Shortcut, Keys)
            value = value & Convert.ToChar(9) & TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(k)
        End If
        Return value
    End Function 'GetRealText
#End Region

#Region " Windows Form Designer generated code "

    Private Sub InitializeComponent()
    End Sub

#End Region

End Class

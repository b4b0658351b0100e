''' <summary>
''' Flat progress bar: fills (Value - Minimum) / (Maximum - Minimum) of its width in
''' ProgressBarColor and shows its Text centred.
''' </summary>
Public Class SmoothProgress
    Inherits System.Windows.Forms.UserControl

    Private mMinimum As Integer = 0
    Private mMaximum As Integer = 100
    Private mValue As Integer = 0
    Private mProgressBarColor As Color = SystemColors.Highlight

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property Minimum() As Integer
        Get
            Return mMinimum
        End Get
        Set(ByVal Value As Integer)
            mMinimum = Value
            If mMaximum < mMinimum Then mMaximum = mMinimum
            Me.Value = mValue
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return mMaximum
        End Get
        Set(ByVal Value As Integer)
            mMaximum = Value
            If mMinimum > mMaximum Then mMinimum = mMaximum
            Me.Value = mValue
        End Set
    End Property

    Public Property Value() As Integer
        Get
            Return mValue
        End Get
        Set(ByVal Value As Integer)
            mValue = Math.Min(Math.Max(Value, mMinimum), mMaximum)
            Invalidate()
        End Set
    End Property

    Public Property ProgressBarColor() As Color
        Get
            Return mProgressBarColor
        End Get
        Set(ByVal Value As Color)
            mProgressBarColor = Value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.Clear(BackColor)
        If mMaximum > mMinimum Then
            Dim w As Integer = CInt(CLng(ClientSize.Width) * (mValue - mMinimum) \ (mMaximum - mMinimum))
            Using b As New SolidBrush(mProgressBarColor)
                e.Graphics.FillRectangle(b, 0, 0, w, ClientSize.Height)
            End Using
        End If
        TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
    End Sub
End Class

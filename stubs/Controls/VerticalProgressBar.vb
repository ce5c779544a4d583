' Stand-in for the outside control VerticalProgressBar.VerticalProgressBar: written from Form1's calls, not the original.
' It fills from the bottom up in Color, as far as Value stands between Minimum and Maximum.
Namespace VerticalProgressBar

    Public Enum BorderStyles
        None
        [Single]
    End Enum

    Public Enum Styles
        Normal
        BarWithCaption
    End Enum

    Public Class VerticalProgressBar
        Inherits Control

        Private _value As Integer
        Private _color As Color = Color.Blue

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Shadows Property BorderStyle As BorderStyles = BorderStyles.Single
        Public Property Minimum As Integer = 0
        Public Property Maximum As Integer = 100
        Public Property [Step] As Integer = 10
        Public Property Style As Styles

        ''' <summary>Kept between Minimum and Maximum.</summary>
        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(ByVal v As Integer)
                _value = Math.Max(Minimum, Math.Min(Maximum, v))
                Invalidate()
            End Set
        End Property

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(ByVal v As Color)
                _color = v
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim span As Integer = Math.Max(1, Maximum - Minimum)
            Dim h As Integer = CInt(Height * (_value - Minimum) / span)
            Using b As New SolidBrush(_color)
                e.Graphics.FillRectangle(b, 0, Height - h, Width, h)
            End Using
            If BorderStyle = BorderStyles.Single Then
                e.Graphics.DrawRectangle(Pens.Black, 0, 0, Width - 1, Height - 1)
            End If
        End Sub
    End Class
End Namespace

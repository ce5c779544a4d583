' Stand-in for the outside progress bar control ProgBar.ProgBarPlus: written from Form1's calls, not the original.
' It draws Value (0 to 100) as a bar with its text; while CylonRun is True a short bar glides to and fro.
Namespace ProgBar

    Public Class cBlendItems
        Public Property iColor As Color()
        Public Property iPoint As Single()
    End Class

    Public Class cFocalPoints
        Public Property CenterPoint As PointF
        Public Property FocusScales As PointF
    End Class

    Public Class Corners
        Public Property All As Short
        Public Property LowerLeft As Short
        Public Property LowerRight As Short
        Public Property UpperLeft As Short
        Public Property UpperRight As Short
    End Class

    Public Class ProgBarPlus
        Inherits Control

        ''' <summary>Normal, Bar and eBarType_Bar are one plain bar; CylonGlider is the gliding bar.</summary>
        Public Enum eBarType
            eBarType_Bar = 0
            Bar = 0
            Normal = 0
            CylonGlider = 1
            barRoundEndCap = 2
            eBarType_Text = 3
        End Enum

        ''' <summary>eTextShowValue and eTextShow_Always show the value; Percent and Percentage show it through TextFormat.</summary>
        Public Enum eTextShow
            None = 0
            eTextShowValue = 1
            eTextShow_Always = 1
            Percent = 2
            Percentage = 2
        End Enum

        Public Enum eBarLength
            eBarLength_Static
        End Enum

        Public Enum eBarStyle
            eBarStyle_Solid
        End Enum

        Public Enum eCornersApply
            eCornersApply_None
        End Enum

        Public Enum eFillDirection
            eFillDirection_Left2Right
        End Enum

        Public Enum eOrientation
            eOrientation_Horizontal
        End Enum

        Public Enum eShape
            eShape_Rectangle
        End Enum

        Public Enum eRotateText
            eRotateText_None
        End Enum

        Public Enum eTextPlacement
            eTextPlacement_Under
        End Enum

        Private _value As Integer
        Private _barType As eBarType
        Private _textShow As eTextShow
        Private _cylonPos As Single
        Private _cylonStep As Single = 1
        Private WithEvents _cylonTimer As New Timer With {.Interval = 40}

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property BarColorBlend As cBlendItems
        Public Property BarColorSolid As Color = Color.LightGreen
        Public Property BarColorSolidB As Color = Color.White
        Public Property BarLength As eBarLength
        Public Property BarLengthValue As Short = 25
        Public Property BarPadding As Padding
        Public Property BarStyleFill As eBarStyle
        Public Property BarStyleHatch As HatchStyle
        Public Property BarStyleLinear As LinearGradientMode
        Public Property BarStyleTexture As Image
        Public Property BarStyleWrapMode As WrapMode
        Public Property Border As Boolean = True
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Short = 1
        Public ReadOnly Property Corners As New Global.ProgBar.Corners
        Public Property CornersApply As eCornersApply
        Public Property CylonInterval As Short = 1
        Public Property CylonMove As Single = 5
        Public Property FillDirection As eFillDirection
        Public Property FocalPoints As cFocalPoints
        Public Property Orientation As eOrientation
        Public Property Shape As eShape
        Public Property ShapeTextFont As Font
        Public Property ShapeTextRotate As eRotateText
        Public Property ShowDesignBorder As Boolean
        Public Property TextAlignment As StringAlignment = StringAlignment.Center
        Public Property TextAlignmentVert As StringAlignment = StringAlignment.Center
        Public Property TextFormat As String = "{0}%"
        Public Property TextPlacement As eTextPlacement
        Public Property TextRotate As eRotateText
        Public Property TextShadow As Boolean

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(ByVal v As Integer)
                _value = Math.Max(0, Math.Min(100, v))
                Invalidate()
            End Set
        End Property

        Public Property BarType As eBarType
            Get
                Return _barType
            End Get
            Set(ByVal v As eBarType)
                _barType = v
                Invalidate()
            End Set
        End Property

        Public Property TextShow As eTextShow
            Get
                Return _textShow
            End Get
            Set(ByVal v As eTextShow)
                _textShow = v
                Invalidate()
            End Set
        End Property

        Public Property CylonRun As Boolean
            Get
                Return _cylonTimer.Enabled
            End Get
            Set(ByVal v As Boolean)
                _cylonTimer.Interval = Math.Max(1, CInt(CylonInterval)) * 40
                _cylonTimer.Enabled = v
                Invalidate()
            End Set
        End Property

        ''' <summary>The text the bar shows now, from TextShow, Value and TextFormat.</summary>
        Public ReadOnly Property DisplayText As String
            Get
                Select Case _textShow
                    Case eTextShow.eTextShowValue
                        Return _value.ToString()
                    Case eTextShow.Percentage
                        Return String.Format(TextFormat, _value)
                    Case Else
                        Return ""
                End Select
            End Get
        End Property

        Private Sub _cylonTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _cylonTimer.Tick
            Dim room As Single = Math.Max(0, Width - Width * BarLengthValue / 100.0F)
            _cylonPos += _cylonStep * CylonMove
            If _cylonPos >= room OrElse _cylonPos <= 0 Then
                _cylonPos = Math.Max(0, Math.Min(room, _cylonPos))
                _cylonStep = -_cylonStep
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim inner As Rectangle = Rectangle.Inflate(ClientRectangle, -Padding.Left, -Padding.Top)
            Using b As New SolidBrush(BarColorSolid)
                If CylonRun OrElse _barType = eBarType.CylonGlider Then
                    If CylonRun Then g.FillRectangle(b, inner.X + _cylonPos, inner.Y, inner.Width * BarLengthValue / 100.0F, inner.Height)
                ElseIf _barType = eBarType.barRoundEndCap Then
                    Dim w As Single = inner.Width * _value / 100.0F
                    If w > 0 Then
                        Using path As New GraphicsPath()
                            Dim d As Single = Math.Min(inner.Height, w)
                            path.AddArc(inner.X, inner.Y, d, inner.Height, 90, 180)
                            path.AddArc(inner.X + w - d, inner.Y, d, inner.Height, 270, 180)
                            path.CloseFigure()
                            g.FillPath(b, path)
                        End Using
                    End If
                ElseIf _barType <> eBarType.eBarType_Text Then
                    g.FillRectangle(b, inner.X, inner.Y, inner.Width * _value / 100.0F, inner.Height)
                End If
            End Using
            If Border AndAlso BorderWidth > 0 Then
                Using p As New Pen(BorderColor, BorderWidth)
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
                End Using
            End If
            Dim text As String = DisplayText
            If text <> "" Then
                Using sf As New StringFormat With {.Alignment = TextAlignment, .LineAlignment = TextAlignmentVert}
                    If TextShadow Then g.DrawString(text, Font, Brushes.Gray, New RectangleF(1, 1, Width, Height), sf)
                    Using fb As New SolidBrush(ForeColor)
                        g.DrawString(text, Font, fb, New RectangleF(0, 0, Width, Height), sf)
                    End Using
                End Using
            End If
        End Sub
    End Class
End Namespace

' Stand-in for the outside chart control SpPerfChart.PerfChart: written from Form1's calls, not the original.
' AddValue adds a value and draws the values as a line over time, newest at the right.
Namespace SpPerfChart

    Public Enum ScaleMode
        Absolute
    End Enum

    Public Enum TimerMode
        Disabled
    End Enum

    Public Class ChartPen
        Public Property Color As Color = Color.Black
        Public Property DashStyle As DashStyle = DashStyle.Solid
        Public Property Width As Single = 1.0F

        Public Function MakePen() As Pen
            Return New Pen(Color, Width) With {.DashStyle = DashStyle}
        End Function
    End Class

    Public Class PerfChartStyle
        Public Property AntiAliasing As Boolean = True
        Public Property AvgLinePen As New ChartPen
        Public Property BackgroundColorTop As Color = Color.DarkGreen
        Public Property BackgroundColorBottom As Color = Color.DarkGreen
        Public Property ChartLinePen As New ChartPen
        Public Property HorizontalGridPen As New ChartPen
        Public Property VerticalGridPen As New ChartPen
        Public Property ShowAverageLine As Boolean
        Public Property ShowHorizontalGridLines As Boolean
        Public Property ShowVerticalGridLines As Boolean
    End Class

    Public Class PerfChart
        Inherits Control

        Private Const ValueSpacing As Integer = 5
        Private Const GridSpacing As Integer = 15
        Private ReadOnly _values As New List(Of Double)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property PerfChartStyle As New PerfChartStyle
        ''' <summary>Absolute: values are drawn on a fixed scale from 0 to 100.</summary>
        Public Property ScaleMode As ScaleMode = ScaleMode.Absolute
        Public Property TimerMode As TimerMode = TimerMode.Disabled
        Public Property TimerInterval As Integer = 1000

        ''' <summary>The values in the chart, oldest first.</summary>
        Public ReadOnly Property Values As IList(Of Double)
            Get
                Return _values.AsReadOnly()
            End Get
        End Property

        Public Sub AddValue(ByVal value As Double)
            _values.Add(value)
            Dim keep As Integer = Math.Max(2, Width \ ValueSpacing + 2)
            If _values.Count > keep Then _values.RemoveRange(0, _values.Count - keep)
            Invalidate()
        End Sub

        Public Sub Clear()
            _values.Clear()
            Invalidate()
        End Sub

        Private Function Y(ByVal value As Double) As Single
            Return CSng(Height - 1 - Math.Max(0, Math.Min(100, value)) / 100 * (Height - 2))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim s As PerfChartStyle = PerfChartStyle
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = If(s.AntiAliasing, SmoothingMode.AntiAlias, SmoothingMode.None)
            If Width < 1 OrElse Height < 1 Then Return
            Using bg As New LinearGradientBrush(ClientRectangle, s.BackgroundColorTop, s.BackgroundColorBottom, LinearGradientMode.Vertical)
                g.FillRectangle(bg, ClientRectangle)
            End Using
            If s.ShowVerticalGridLines Then
                Using p As Pen = s.VerticalGridPen.MakePen()
                    For x As Integer = Width - 1 To 0 Step -GridSpacing
                        g.DrawLine(p, x, 0, x, Height)
                    Next
                End Using
            End If
            If s.ShowHorizontalGridLines Then
                Using p As Pen = s.HorizontalGridPen.MakePen()
                    For yy As Integer = 0 To Height Step GridSpacing
                        g.DrawLine(p, 0, yy, Width, yy)
                    Next
                End Using
            End If
            If _values.Count > 1 Then
                Dim pts As New List(Of PointF)
                For i As Integer = 0 To _values.Count - 1
                    pts.Add(New PointF(Width - 1 - (_values.Count - 1 - i) * ValueSpacing, Y(_values(i))))
                Next
                Using p As Pen = s.ChartLinePen.MakePen()
                    g.DrawLines(p, pts.ToArray())
                End Using
            End If
            If s.ShowAverageLine AndAlso _values.Count > 0 Then
                Using p As Pen = s.AvgLinePen.MakePen()
                    Dim avg As Single = Y(_values.Average())
                    g.DrawLine(p, 0, avg, Width, avg)
                End Using
            End If
        End Sub
    End Class
End Namespace

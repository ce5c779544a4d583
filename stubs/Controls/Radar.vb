' Stand-in for the outside skyplot control Blaney.Radar: written from Form1's calls, not the original.
' It draws a polar sky view as an image and raises ImageUpdate each time the image changes.
Namespace Blaney

    Public Class ImageUpdateEventArgs
        Inherits EventArgs

        Public Sub New(ByVal img As Image)
            Image = img
        End Sub

        Public ReadOnly Property Image As Image
    End Class

    ''' <summary>One mark on the radar, placed by azimuth (degrees clockwise from north) and elevation.</summary>
    Public MustInherit Class RadarItem
        Public Property ID As Integer
        Public Property Azimuth As Double
        Public Property Elevation As Double

        Public MustOverride Sub Draw(ByVal g As Graphics, ByVal center As PointF)
    End Class

    Public Class CircleRadarItem
        Inherits RadarItem

        Private ReadOnly _size As Integer
        Private ReadOnly _fill As Brush
        Private ReadOnly _textBrush As Brush
        Private ReadOnly _text As String

        Public Sub New(ByVal id As Integer, ByVal size As Integer, ByVal azimuth As Double, ByVal elevation As Double, ByVal fill As Brush, ByVal textBrush As Brush, ByVal text As String)
            Me.ID = id
            Me.Azimuth = azimuth
            Me.Elevation = elevation
            _size = size
            _fill = fill
            _textBrush = textBrush
            _text = text
        End Sub

        ''' <summary>A filled circle of the item's size with its ID inside and its text below.</summary>
        Public Overrides Sub Draw(ByVal g As Graphics, ByVal center As PointF)
            Dim r As New RectangleF(center.X - _size / 2.0F, center.Y - _size / 2.0F, _size, _size)
            g.FillEllipse(_fill, r)
            g.DrawEllipse(Pens.White, r)
            Using f As New Font("Arial", 7.5F, FontStyle.Bold), sf As New StringFormat()
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                g.DrawString(ID.ToString(), f, _textBrush, r, sf)
                g.DrawString(_text, f, Brushes.White, New RectangleF(r.X - 10, r.Bottom, r.Width + 20, 12), sf)
            End Using
        End Sub
    End Class

    Public Class Radar
        Private ReadOnly _size As Integer
        Private ReadOnly _items As New List(Of RadarItem)

        Public Event ImageUpdate(ByVal sender As Object, ByVal e As ImageUpdateEventArgs)

        Public Property CustomGradientColorTop As Color = Color.RoyalBlue
        Public Property CustomGradientColorBottom As Color = Color.Navy
        Public Property CustomLineColor As Color = Color.White
        Public ReadOnly Property Image As Image

        Public Sub New(ByVal size As Integer)
            _size = size
            Image = Render()
        End Sub

        ''' <summary>Puts the item on the radar; an item with the same ID is replaced.</summary>
        Public Sub AddItem(ByVal item As RadarItem)
            _items.RemoveAll(Function(x) x.ID = item.ID)
            _items.Add(item)
            Update()
        End Sub

        Public Sub ClearItem()
            _items.Clear()
            Update()
        End Sub

        ''' <summary>Where an item at this azimuth and elevation stands: 90 at the centre, 0 at the rim.</summary>
        Private Function Locate(ByVal azimuth As Double, ByVal elevation As Double) As PointF
            Dim c As Single = _size / 2.0F
            Dim r As Double = (c - 15) * (90 - Math.Max(0, Math.Min(90, elevation))) / 90
            Dim a As Double = azimuth * Math.PI / 180
            Return New PointF(CSng(c + r * Math.Sin(a)), CSng(c - r * Math.Cos(a)))
        End Function

        ''' <summary>The items now on the radar, in the order they were added.</summary>
        Public ReadOnly Property Items As IList(Of RadarItem)
            Get
                Return _items.AsReadOnly()
            End Get
        End Property

        Private Sub Update()
            _Image = Render()
            RaiseEvent ImageUpdate(Me, New ImageUpdateEventArgs(_Image))
        End Sub

        Private Function Render() As Image
            Dim bmp As New Bitmap(_size, _size)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.SmoothingMode = SmoothingMode.AntiAlias
                Using bg As New LinearGradientBrush(New Rectangle(0, 0, _size, _size), CustomGradientColorTop, CustomGradientColorBottom, LinearGradientMode.Vertical)
                    g.FillRectangle(bg, 0, 0, _size, _size)
                End Using
                Dim c As Single = _size / 2.0F
                Dim rim As Single = c - 15
                Using p As New Pen(CustomLineColor)
                    For Each el As Integer In New Integer() {0, 30, 60}
                        Dim r As Single = rim * (90 - el) / 90
                        g.DrawEllipse(p, c - r, c - r, 2 * r, 2 * r)
                    Next
                    g.DrawLine(p, c, c - rim, c, c + rim)
                    g.DrawLine(p, c - rim, c, c + rim, c)
                End Using
                For Each item As RadarItem In _items
                    item.Draw(g, Locate(item.Azimuth, item.Elevation))
                Next
            End Using
            Return bmp
        End Function
    End Class
End Namespace

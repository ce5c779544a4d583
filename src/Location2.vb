''' <summary>
''' One point of a logged track, in degrees.
''' </summary>
Public Class Location2
    Public Property Lat As Double
    Public Property Lon As Double

    Public Sub New(ByVal gLat As Double, ByVal gLon As Double)
        Lat = gLat
        Lon = gLon
    End Sub
End Class

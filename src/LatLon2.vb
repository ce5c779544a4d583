''' <summary>
''' Holds a list of Location2 points, and adds an overload that builds each point from a latitude
''' and a longitude.
''' </summary>
Public Class LatLon2
    Inherits List(Of Location2)

    Public Overloads Sub Add(ByVal gLat As Double, ByVal gLon As Double)
        Dim tmp As New Location2(gLat, gLon)
        ' Sets Lat and Lon explicitly on the new point before it is appended.
        tmp.Lat = gLat
        tmp.Lon = gLon
        MyBase.Add(tmp)
    End Sub
End Class

Imports System.Text

''' <summary>
''' Encodes a list of points as encoded-polyline text: degrees times 1e5, rounded; each point as
''' the difference from the one before; the sign folded into the low bit; then 5-bit groups, each
''' plus 63, with 0x20 set on every group of a value but its last.
''' </summary>
Public Class ClassEncodePolyline

    Public Function EncodeLatLong(ByVal points As LatLon2) As String
        Dim sb As New StringBuilder
        Dim prevLat As Long = 0
        Dim prevLon As Long = 0
        For Each p As Location2 In points
            Dim lat As Long = CLng(Math.Round(p.Lat * 100000.0, MidpointRounding.AwayFromZero))
            Dim lon As Long = CLng(Math.Round(p.Lon * 100000.0, MidpointRounding.AwayFromZero))
            EncodeValue(lat - prevLat, sb)
            EncodeValue(lon - prevLon, sb)
            prevLat = lat
            prevLon = lon
        Next
        Return sb.ToString()
    End Function

    Private Sub EncodeValue(ByVal value As Long, ByVal sb As StringBuilder)
        Dim v As Long = value << 1
        If value < 0 Then v = Not v
        While v >= &H20
            sb.Append(ChrW(CInt((&H20 Or (v And &H1F)) + 63)))
            v >>= 5
        End While
        sb.Append(ChrW(CInt(v + 63)))
    End Sub
End Class

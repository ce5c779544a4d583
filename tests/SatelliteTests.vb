Public Class SatelliteTests

    <Fact>
    Public Sub PhraseNMEA_PutsEachSatelliteIntoTheCnoPanelAndOntoTheRadar()
        Using rig As New Rig(receiver:=False)
            Dim f = rig.Form
            ' Each sentence ends with Form1's own CheckSum of its body, so its checksum matches
            ' what the form computes.
            Dim s As Func(Of String, String) = Function(body) "$" & body & "*" & f.CheckSum(body) & vbCrLf
            Dim chunk As String =
                s("GPGGA,053000.000,2501.9800,N,12133.9000,E,1,03,0.90,45.0,M,15.0,M,,") &
                s("GPGSA,A,3,05,12,15,,,,,,,,,,1.30,0.90,0.94") &
                s("GPGSV,2,1,05,05,72,040,40,12,55,130,30,15,40,250,20,24,15,190,10") &
                s("GPGSV,2,2,05,31,10,020,") &
                s("GPRMC,053000.000,A,2501.9800,N,12133.9000,E,10.00,45.00,151226,,,A")
            f.Disp_Sat_Num = 0
            f.PhraseNMEA(chunk)

            ' Satellite 31 has no C/N0 field, so only four slots fill and the fifth stays blank.
            Assert.Equal({"05", "12", "15", "24", ""}, Enumerable.Range(1, 5).Select(Function(i) f.GroupBox2.Controls("lbsn" & i).Text).ToArray())
            Assert.Equal({"40", "30", "20", "10", ""}, Enumerable.Range(1, 5).Select(Function(i) f.GroupBox2.Controls("lbcn" & i).Text).ToArray())
            ' Bars are expected at 1.7 times C/N0: 40 gives 68 and 10 gives 17.
            Assert.Equal({68, 51, 34, 17, 0}, Enumerable.Range(1, 5).Select(Function(i) rig.Find(Of VerticalProgressBar.VerticalProgressBar)(f, "VerticalProgressBar" & i).Value).ToArray())
            ' Satellites in the GSA list (05, 12, 15) are expected blue; 24, absent from it, light
            ' steel blue.
            Assert.Equal(Color.Blue, f.VerticalProgressBar1.Color)
            Assert.Equal(Color.Blue, f.lbcn3.ForeColor)
            Assert.Equal(Color.LightSteelBlue, f.VerticalProgressBar4.Color)
            Assert.Equal(Color.Red, f.lbsn5.ForeColor)

            Dim items = f._radar.Items
            Assert.Equal({5, 12, 15, 24}, items.Select(Function(x) x.ID).ToArray())
            Assert.Equal(40.0, items(0).Azimuth)
            Assert.Equal(72.0, items(0).Elevation)
            Assert.Same(f._radar.Image, f.PictureBox1.Image)
            ' 2501.9800 is 25° and 1.98 minutes, and 1.98 / 60 = 0.033, giving 25.033000.
            Assert.Equal("N 25.033000°", f.lbLat.Text)
        End Using
    End Sub
End Class

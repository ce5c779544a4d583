''' <summary>
''' Checks a fresh Form1's title, tab order, COM1 to COM100 port list and 9600 baud choice. It then
''' picks COM3 and 9600 and expects a second, new rig to show them again.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_ShowsTabsAndPorts_AndBringsBackTheSavedPort()
        Using rig As New Rig(receiver:=False)
            Dim f = rig.Form
            Assert.Equal("MT3339 PC Tool v1.2", f.Text)
            Assert.Equal({"Skyplot", "NMEA", "Standby Mode", "Periodic Mode", "AlwaysLocate", "EPO", "AIC", "LOCUS", "EASY"},
                         f.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text).ToArray())
            Assert.Equal(100, f.CbBComPort.Items.Count)
            Assert.Equal("COM1", f.CbBComPort.Items(0))
            Assert.Equal("COM100", f.CbBComPort.Items(99))
            Assert.Contains("9600", f.CbBBaudrate.Items.Cast(Of String)())
            f.CbBComPort.Text = "COM3"
            f.CbBBaudrate.Text = "9600"
        End Using
        ' The second rig works in a new temporary folder, so the choice is not carried over
        ' through the first one's folder.
        Using rig As New Rig(receiver:=False)
            Assert.Equal("COM3", rig.Form.CbBComPort.Text)
            Assert.Equal("9600", rig.Form.CbBBaudrate.Text)
        End Using
    End Sub
End Class

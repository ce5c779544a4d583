Imports System.Globalization

''' <summary>The jobs that talk to the receiver, through Form1's own handlers against the stand-in.</summary>
Public Class ReceiverTests

    <Fact>
    Public Sub Open_ShowsPositionLocalTimeAndRawNmea_AndCloseClearsThem()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            Assert.StartsWith("N 25.03", f.lbLat.Text)
            Assert.StartsWith("E 121.56", f.lbLon.Text)
            Assert.Equal(Color.Green, f.lbFixtype.ForeColor)
            Dim shown As TimeSpan = TimeSpan.ParseExact(f.lbTime.Text, "hh\:mm\:ss", CultureInfo.InvariantCulture)
            Dim late As Double = (DateTime.Now.TimeOfDay - shown).TotalSeconds
            ' Adding a day before Mod keeps the lag between 0 and 5 when midnight falls between
            ' the shown time and now. For example, shown 23:59:59 and now 00:00:02 give -86397,
            ' which becomes 3.
            Assert.InRange((late + 86400) Mod 86400, 0, 5)
            ' The date label carries a leading space, as the RMC test's expected values show,
            ' hence the Trim.
            Assert.Equal(DateTime.Now.AddSeconds(-late).ToString("yyyy/MM/dd"), f.lbDate.Text.Trim())
            ' Raw sentences are echoed into RichTextBox1 as they arrive, so the test waits for the
            ' GSV line rather than checking at once.
            Assert.True(Rig.Until(Function() f.RichTextBox1.Text.Contains("$GPGSV,3,1,09,05,72,040,45"), 3))

            ' Cancel closes the port, clears the position labels and enables Connect again.
            rig.Click(f.btnCancel)
            Assert.False(f.SerialPort1.IsOpen)
            Assert.Equal("", f.lbLat.Text)
            Assert.True(f.btnConnect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Rmc_ShowsTheLocalDate_TheDayBeforeWestOfUtc_AndAcrossMonthAndYearEnds()
        Using rig As New Rig(receiver:=False)
            Dim f = rig.Form
            Dim s As Func(Of String, String) = Function(body) "$" & body & "*" & f.CheckSum(body) & vbCrLf
            ' Sentences go straight into PhraseNMEA, checksummed with the form's own CheckSum, and
            ' tzi.bias is taken off UTC in minutes. Bias 300 takes 02:30 UTC back to 21:30 on the
            ' previous day across a year end. Bias -480 takes 20:30 UTC forward to 04:30 the next
            ' day across a month and year end.
            For Each c In {New With {.Bias = 300, .Utc = "023000.000", .Ddmmyy = "010126", .Time = "21:30:00", .Day = " 2025/12/31"},
                           New With {.Bias = -480, .Utc = "203000.000", .Ddmmyy = "311226", .Time = "04:30:00", .Day = " 2027/01/01"}}
                f.tzi.bias = c.Bias
                f.PhraseNMEA(s("GPGGA," & c.Utc & ",2501.9800,N,12133.9000,E,1,08,0.90,45.0,M,15.0,M,,") &
                             s("GPRMC," & c.Utc & ",A,2501.9800,N,12133.9000,E,10.00,45.00," & c.Ddmmyy & ",,,A"))
                Assert.Equal(c.Time, f.lbTime.Text)
                Assert.Equal(c.Day, f.lbDate.Text)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The open on COM5 fails in the rig. The error is recorded as a message box, the port stays
    ''' closed and Connect stays enabled.
    ''' </summary>
    <Fact>
    Public Sub Open_OnAPortWithNothingBehind_SaysOpenPortError()
        Using rig As New Rig()
            rig.Connect("COM5")
            Assert.True(Rig.Until(Function() rig.Messages.Contains("Open Port Error !"), 5))
            Assert.False(rig.Form.SerialPort1.IsOpen)
            Assert.True(rig.Form.btnConnect.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Connecting queries the firmware, update rate and NMEA output. HZtimer and NMATimer are off
    ''' once those replies are handled, and the firmware string is appended to the window title.
    ''' </summary>
    <Fact>
    Public Sub Open_AsksFirmwareUpdateRateAndNmeaSettings()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            Assert.True(Rig.Until(Function() Not f.HZtimer.Enabled AndAlso Not f.NMATimer.Enabled AndAlso f.Text.Contains("FW"), 5))
            Assert.Equal("MT3339 PC Tool v1.2 - FW: STUB_1.0_3339_0001 0001", f.Text)
            ' Timer1 at 100 ms and Timer2 at 1000 ms, with the GSA and GGA flags set, are the
            ' state the form holds once the rate and NMEA queries are answered.
            Assert.Equal(100, f.Timer1.Interval)
            Assert.Equal(1000, f.Timer2.Interval)
            Assert.True(f.flagGSA)
            Assert.True(f.flagGGA)
        End Using
    End Sub

    <Fact>
    Public Sub LogNmea_WritesWhatArrivesToTheFile()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            ' FileAnswer names the file before the click because the click asks for it through the
            ' save dialog. The caption shows whether logging is on, and the file keeps the
            ' sentences received in between.
            rig.FileAnswer = Path.Combine(rig.Dir, "nmea.txt")
            rig.Click(f.btnLog)
            Assert.Equal("Logging...", f.btnLog.Text)
            Rig.Pump(2.5)
            rig.Click(f.btnLog)
            Assert.Equal("Log NMEA", f.btnLog.Text)
            Dim text As String = File.ReadAllText(rig.FileAnswer)
            Assert.Contains("$GPRMC", text)
            Assert.Contains("$GPGSA", text)
        End Using
    End Sub

    <Fact>
    Public Sub Standby_StopsOutputUntilAByteArrives()
        Using rig As New Rig()
            Dim f = rig.Form
            Dim chart = rig.Find(Of SpPerfChart.PerfChart)(f, "PerfChart1")
            rig.Connect()
            rig.AwaitStartupQueries()
            rig.Click(f.btnStandby)
            Assert.Equal("Standby Mode Cmd: $PMTK161,0*28", f.lbCmd1.Text)
            Rig.Until(Function() chart.Values.Count >= 5, 8)
            Assert.Equal({10.0, 10.0, 10.0}, chart.Values.Skip(2).Take(3).ToArray())
            Assert.Equal("", f.lbFixtype.Text)

            ' Sending any byte wakes the receiver, so the LOCUS query restarts output and the fix
            ' returns to 3D. The failure message shows the label and the last raw data.
            rig.Click(f.btnLOXQuery)
            Assert.True(Rig.Until(Function() f.lbFixtype.Text = "3D", 4), f.lbFixtype.Text & "/" & f.strdata)
        End Using
    End Sub

    <Fact>
    Public Sub Periodic_TurnsOutputOnAndOffByRunAndSleep()
        Using rig As New Rig()
            Dim f = rig.Form
            Dim chart = rig.Find(Of SpPerfChart.PerfChart)(f, "PerfChart2")
            rig.Connect()
            rig.AwaitStartupQueries()
            rig.Find(Of NumericUpDown)(f, "num1").Value = 2000
            rig.Find(Of NumericUpDown)(f, "num2").Value = 3000
            rig.Click(f.btnPeriodicSet)
            ' The two numbers after the 1 come from num1 and num2. The trailing 18000 and 72000
            ' come from the form, not from these controls.
            Dim body As String = "PMTK225,1,2000,3000,18000,72000"
            Assert.Equal("Periodic Mode Cmd: $" & body & "*" & f.CheckSum(body), f.lbCmd2.Text)
            ' Samples of 80 become o and anything else _. Seeing both o_ and _o means the chart
            ' caught output stopping and starting again within the wait.
            Dim pattern As Func(Of Boolean) = Function()
                                                   Dim v = String.Join("", chart.Values.Select(Function(x) If(x = 80, "o", "_")))
                                                   Return v.Contains("o_") AndAlso v.Contains("_o")
                                               End Function
            Assert.True(Rig.Until(pattern, 12), "the chart shows no run after a sleep")
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysLocate_OnAndBack_AreTakenAndCharted()
        Using rig As New Rig()
            Dim f = rig.Form
            Dim chart = rig.Find(Of SpPerfChart.PerfChart)(f, "PerfChart3")
            rig.Connect()
            rig.AwaitStartupQueries()
            ' RadioButton3 selects AlwaysLocate on and RadioButton4 off for the same set button.
            ' The $PMTK001,225,3 acknowledgement is echoed in the raw text, and every chart sample
            ' so far reads 80.
            f.RadioButton3.Checked = True
            rig.Click(f.btnALSet)
            Assert.Equal("AlwaysLocate Mode On Cmd: $PMTK225,8*23", f.lbCmd3.Text)
            Assert.True(Rig.Until(Function() f.RichTextBox1.Text.Contains("$PMTK001,225,3") AndAlso chart.Values.Count >= 2, 4))
            Assert.True(chart.Values.All(Function(v) v = 80))
            f.RadioButton4.Checked = True
            rig.Click(f.btnALSet)
            Assert.Equal("AlwaysLocate Mode Off Cmd: $PMTK225,0*2B", f.lbCmd3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PeriodicAndAlwaysLocate_TheirSetControlsTakeTheMouse()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            ' MouseClick goes through mouse input rather than Click, so this checks that these
            ' controls answer a mouse press as well as a programmatic click.
            rig.MouseClick(f.btnPeriodicEPH)
            Assert.StartsWith("Periodic EPH Receiver Cmd: $PMTK223,1,", f.lbCmd2.Text)
            rig.MouseClick(f.btnPeriodicSet)
            Assert.StartsWith("Periodic Mode Cmd: $PMTK225,1,", f.lbCmd2.Text)
            rig.MouseClick(f.RadioButton4)
            Assert.True(f.RadioButton4.Checked)
            rig.MouseClick(f.btnALSet)
            Assert.Equal("AlwaysLocate Mode Off Cmd: $PMTK225,0*2B", f.lbCmd3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Aic_Enable_IsTakenAndChartsTheFix()
        Using rig As New Rig()
            Dim f = rig.Form
            Dim chart = rig.Find(Of SpPerfChart.PerfChart)(f, "PerfChart4")
            rig.Connect()
            rig.AwaitStartupQueries()
            ' RadioButton5 enables AIC and RadioButton6 disables it. After enabling, the
            ' acknowledgement appears and the chart records an 80.
            f.RadioButton5.Checked = True
            rig.Click(f.btnAIC)
            Assert.Equal("Enable AIC function Cmd: $PMTK286,1*23", f.lbCmd4.Text)
            Assert.True(Rig.Until(Function() f.RichTextBox1.Text.Contains("$PMTK001,286,3") AndAlso chart.Values.Contains(80), 4))
            f.RadioButton6.Checked = True
            rig.Click(f.btnAIC)
            Assert.Equal("Disable AIC function Cmd: $PMTK286,0*22", f.lbCmd4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Easy_DisableAndEnable_LightTheirLamps()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            f.RadioButton8.Checked = True
            rig.Click(f.btnEASY)
            Assert.Equal("Disable EASY function Cmd: $PMTK869,1,0*34", f.lbCmd6.Text)
            Rig.Pump(0.5)
            rig.Click(f.btnEASYQuery)
            Assert.True(Rig.Until(Function() f.lbJ3.Enabled AndAlso f.lbJ4.Enabled AndAlso Not f.lbJ1.Enabled, 4))

            f.RadioButton7.Checked = True
            rig.Click(f.btnEASY)
            Rig.Pump(0.5)
            rig.Click(f.btnEASYQuery)
            Assert.True(Rig.Until(Function() f.lbJ1.Enabled AndAlso f.lbJ2.Enabled AndAlso Not f.lbJ3.Enabled, 4))
        End Using
    End Sub

    <Fact>
    Public Sub ColdStart_SendsItsCommandAndCountsUntilTheFix()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            ' Cold Start makes lbSec show a count while the fix drops to No Fix. Once 3D returns,
            ' CountSecTimer stops with the elapsed seconds left on lbSec's second line.
            rig.Click(f.btnCold)
            Assert.True(Rig.Until(Function() f.lbSec.Text.StartsWith("Cold Start:"), 4), "no count after Cold Start")
            Assert.True(Rig.Until(Function() f.lbFixtype.Text = "No Fix", 3))
            Assert.True(Rig.Until(Function() Not f.CountSecTimer.Enabled AndAlso f.lbFixtype.Text = "3D", 15), "the count did not stop at the fix")
            ' lbSec holds a caption line and then the seconds, so the second piece after splitting
            ' on vbCrLf is read with Val. For example, "Cold Start:" then "7" gives 7.
            Dim seconds As Double = Val(f.lbSec.Text.Split(New String() {vbCrLf}, StringSplitOptions.None)(1))
            Assert.InRange(seconds, 3, 12)
        End Using
    End Sub

    <Fact>
    Public Sub GetACKTimer_ShowsLastEpoSetPlusSixHours_GreenAheadRedPast()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            ' The startup run of GetACKTimer must finish first, and Timer1 and Timer2 are stopped
            ' while the planted strdata is read.
            Assert.True(Rig.Until(Function() Not f.GetACKTimer.Enabled, 5))
            f.Timer1.Enabled = False
            f.Timer2.Enabled = False
            ' The fifth field counts seconds. 100800 is 28 hours, so 04:00 of the next day plus
            ' six hours gives 10:00:00, and 3600 plus six hours gives 07:00:00. The first expiry
            ' is already past and the second still ahead.
            For Each c In {New With {.Reply = "PMTK707,28,1999,0,2000,100800,0,0,0,0", .Expect = "2018-05-07 10:00:00", .Color = Color.Red},
                           New With {.Reply = "PMTK707,28,2599,0,2600,3600,0,0,0,0", .Expect = "2029-11-04 07:00:00", .Color = Color.Green}}
                f.strdata = "$" & c.Reply & "*" & f.CheckSum(c.Reply) & vbCrLf
                ' Black is set before each run as a marker, so a colour change shows the timer has
                ' handled this reply.
                f.lblExpDate.ForeColor = Color.Black
                f.GetACKTimer.Enabled = True
                Assert.True(Rig.Until(Function() f.lblExpDate.ForeColor <> Color.Black, 3))
                Assert.Equal("Expire Date : " & c.Expect, f.lblExpDate.Text)
                Assert.Equal(c.Color, f.lblExpDate.ForeColor)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub EpoDownload_FetchesUploadsAndShowsTheExpiryInGreen()
        ' With ftp on, the rig serves EPO data. Download fetches it, uploads it packet by packet
        ' while Timer3 runs, and finally reads back the new expiry.
        Using rig As New Rig(ftp:=True)
            Dim f = rig.Form
            rig.Connect()
            Assert.True(Rig.Until(Function() Not f.GetACKTimer.Enabled, 5))
            Rig.Pump(3)
            ' firstHour is the current time in hours since the epoch below, rounded down to a
            ' multiple of six; for example, 10.8 six-hour blocks give 60. The expected expiry is
            ' seven days after it.
            Dim firstHour As Integer = CInt(Math.Floor((DateTime.UtcNow - New DateTime(1980, 1, 6)).TotalHours / 6)) * 6
            rig.Click(f.btnDownload)
            ' The first packet's acknowledgement reaches the tool in two pieces, cut inside its header.
            Assert.True(Rig.Until(Function() f.Timer3.Enabled, 30), "upload did not start: " & f.lblInfo.Text)
            f.Timer3.Enabled = False
            Dim got As New List(Of Byte)
            Assert.True(Rig.Until(Function()
                                      While f.SerialPort1.BytesToRead > 0
                                          got.Add(CByte(f.SerialPort1.ReadByte()))
                                      End While
                                      Return got.Count >= 12 AndAlso got(got.Count - 12) = 4 AndAlso got(got.Count - 11) = &H24 AndAlso got(got.Count - 1) = 10
                                  End Function, 3), "no acknowledgement")
            ' The acknowledgement is fed in two pieces, all but its last nine bytes and then those
            ' nine, so the cut falls three bytes into the 12-byte reply. EPOcnt reaching 2 shows
            ' ParseACK handled the split reply.
            f.ParseACK(got.Take(got.Count - 9).ToArray())
            f.ParseACK(got.Skip(got.Count - 9).ToArray())
            Assert.Equal(2, f.EPOcnt)
            ' The rest of the upload must then complete with no message box shown.
            Assert.True(Rig.Until(Function() f.lblInfo.Text = "Update EPO data complete", 150), "upload did not end: " & f.lblInfo.Text)
            Assert.True(Rig.Until(Function() f.lblExpDate.ForeColor = Color.Green, 10), f.lblExpDate.Text)
            Assert.Equal("Expire Date : " & New DateTime(1980, 1, 6).AddHours(firstHour + 7 * 24).ToString("yyyy-MM-dd HH:mm:ss"), f.lblExpDate.Text)
            Assert.Empty(rig.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub EpoDownload_WithNoServer_SaysSo_AndLetsTheUserTryAgain()
        ' Without ftp there is no server, so the download fails with a single message. Download is
        ' enabled again, and the time label changing shows NMEA output has resumed.
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            rig.AwaitStartupQueries()
            rig.Click(f.btnDownload)
            Assert.True(Rig.Until(Function() rig.Messages.Count > 0, 30), "no message: " & f.lblInfo.Text)
            Assert.Equal("Download EPO data failed! Please try again!", rig.Messages.Single())
            Assert.True(f.btnDownload.Enabled)
            Dim shown As String = f.lbTime.Text
            Assert.True(Rig.Until(Function() f.lbTime.Text <> shown, 3), "the NMEA stays stopped")
        End Using
    End Sub
End Class

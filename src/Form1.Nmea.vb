' Polls a GPS receiver over SerialPort1 and shows its state on the form. Each Timer2 tick can send
' two query commands and plots a high or low point on the chart for the current mode. It then
' reads any PMTKLOG logger status and PMTK869 reply found in the shared text buffer strdata.
' Finally it cuts strdata up to the end of the first complete $GPRMC line and passes that block to
' PhraseNMEA, which sends each sentence to its own parser. The parsers talk through form fields:
' PhraseGGA sets Act_Sat_Num, and PhraseGSA reads it later in the same block. Any exception in a
' tick restarts the port through InitCommand, which also empties strdata.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub InitCommand()
        ' Both timers stop before the port closes so that no tick runs against a closed port. If
        ' the port was not open they stay off, and the link stays down until other code starts it.
        Timer1.Enabled = False
        Timer2.Enabled = False
        Try
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
                ' Any partial text received before the restart is dropped, so parsing starts fresh
                ' on the reopened port.
                strdata = ""
                SerialPort1.Open()
                Timer1.Enabled = True
                Timer2.Enabled = True
            End If
        Catch ex As Exception
            ' If closing or reopening throws, the port is disposed and both timers stay disabled.
            SerialPort1.Dispose()
        End Try
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If SerialPort1.IsOpen = True Then
            Dim starLoc As Integer
            Dim strtime As Integer
            Dim Commastr() As String
            Dim tempData As String = ""
            Dim InitLoc As Integer
            Try
                ' Timer1 is held off while this tick works. Only the success path turns it back
                ' on. On failure, InitCommand decides whether it restarts.
                Timer1.Enabled = False

                Application.DoEvents()

                ' Only a negative PowerSavingMode sends the two queries, and it sends them again
                ' on every tick.
                If PowerSavingMode < 0 Then
                    SerialPort1.WriteLine(CmdLOXQuery_status & vbCrLf)
                    SerialPort1.WriteLine(CmdEASyQuery & vbCrLf)
                End If

                ' Modes 1 to 3 each feed their own chart: 80 when flagConn is True and 10
                ' otherwise, which gives a two-level trace. Any other mode value plots nothing.
                Select Case PowerSavingMode
                    Case 1
                        If flagConn = True Then
                            PerfChart1.AddValue(80)
                        Else
                            PerfChart1.AddValue(10)
                        End If
                    Case 2
                        If flagConn = True Then
                            PerfChart2.AddValue(80)
                        Else
                            PerfChart2.AddValue(10)
                        End If
                    Case 3
                        If flagConn = True Then
                            PerfChart3.AddValue(80)
                        Else
                            PerfChart3.AddValue(10)
                        End If
                End Select

                'Advnave Status Message
                If InStr(strdata, "PMTKLOG") <> 0 Then
                    ' This block never shortens strdata. A PMTKLOG line is parsed again on each
                    ' tick until the NMEA branch below cuts the buffer past it.
                    starLoc = InStr(strdata, "PMTKLOG")
                    If InStr(starLoc, strdata, "*", vbBinaryCompare) <> 0 Then
                        strtime = InStr(starLoc, strdata, "*", vbBinaryCompare)
                        ' Split gives one element a received field. With fewer than 11 fields an
                        ' index below throws, and the Catch then restarts the port through
                        ' InitCommand.
                        ' InStr positions are 1-based while Substring is 0-based, so starting at
                        ' starLoc skips the "P" and the slice stops just before the "*". For
                        ' "$PMTKLOG,1,..." starLoc is 2 and the slice begins "MTKLOG,", so field 0
                        ' is the tag and data starts at field 1.
                        Commastr = Split(strdata.Substring(starLoc, strtime - starLoc), ",")

                        lbSerial.Text = Commastr(1)

                        ' VB converts the text field to a number for this comparison. "0" gives
                        ' Overlap, any other number gives FullStop, and non-numeric text throws
                        ' into the Catch.
                        If Commastr(2) = 0 Then
                            lbType.Text = "Overlap"
                        Else
                            lbType.Text = "FullStop"
                        End If

                        ' Field 3 is read as hexadecimal, and each bit drives one checkbox. For
                        ' example, "1C" is 28 = 4+8+16, which checks cbNormal, cbInterval and
                        ' cbDistance and clears cbAL, cbFix and cbSpeed.
                        If Convert.ToInt32(Commastr(3), 16) And 1 Then
                            cbAL.Checked = True
                        Else
                            cbAL.Checked = False
                        End If

                        If Convert.ToInt32(Commastr(3), 16) And 2 Then
                            cbFix.Checked = True
                        Else
                            cbFix.Checked = False
                        End If

                        If Convert.ToInt32(Commastr(3), 16) And 4 Then
                            cbNormal.Checked = True
                        Else
                            cbNormal.Checked = False
                        End If

                        ' When a bit is clear, its label shows zero and the matching field (5, 6
                        ' or 7) is not read.
                        If Convert.ToInt32(Commastr(3), 16) And 8 Then
                            cbInterval.Checked = True
                            lbInterval.Text = Commastr(5) & " sec(s)"
                        Else
                            cbInterval.Checked = False
                            lbInterval.Text = "0 sec(s)"

                        End If

                        If Convert.ToInt32(Commastr(3), 16) And 16 Then
                            cbDistance.Checked = True
                            lbDistance.Text = Commastr(6) & " meter(s)"

                        Else
                            cbDistance.Checked = False
                            lbDistance.Text = "0 meter(s)"

                        End If

                        If Convert.ToInt32(Commastr(3), 16) And 32 Then
                            cbSpeed.Checked = True
                            lbSpeed.Text = Commastr(7) & " m/s"


                        Else
                            cbSpeed.Checked = False
                            lbSpeed.Text = "0 m/s"

                        End If

                        ' Field 4 is decimal through Val. A value of -1 checks all nine content
                        ' boxes without looking at bits.
                        If Val(Commastr(4)) = -1 Then
                            lbContent.Text = "All"
                            cbUTC.Checked = True
                            cbValid.Checked = True
                            cbLAT.Checked = True
                            cbLON.Checked = True
                            cbHGT.Checked = True
                            cbSPD.Checked = True
                            cbTRK.Checked = True
                            cbHDOP.Checked = True
                            cbNSAT.Checked = True

                        Else

                            ' A preset name is shown only for an exact match. Any other mask shows
                            ' "Unknown", but the boxes below are still set from its bits.
                            Select Case Val(Commastr(4))
                                Case 31
                                    lbContent.Text = "Basic"
                                Case 127
                                    lbContent.Text = "Racing"
                                Case 5151
                                    lbContent.Text = "Search"
                                Case 13
                                    lbContent.Text = "Saving"
                                Case Else
                                    lbContent.Text = "Unknown"
                            End Select

                            ' The bits used are 1 to 64, 1024 and 4096; 128, 256, 512 and 2048
                            ' have no box. For example, 5151 = 4096+1024+16+8+4+2+1 checks every
                            ' box except SPD and TRK. 13 = 8+4+1 checks only UTC, LAT and LON.
                            If CLng(Val(Commastr(4))) And 1 Then
                                cbUTC.Checked = True
                            Else
                                cbUTC.Checked = False
                            End If

                            If CLng(Val(Commastr(4))) And 2 Then
                                cbValid.Checked = True
                            Else
                                cbValid.Checked = False
                            End If

                            If CLng(Val(Commastr(4))) And 4 Then
                                cbLAT.Checked = True
                            Else
                                cbLAT.Checked = False
                            End If

                            If CLng(Val(Commastr(4))) And 8 Then
                                cbLON.Checked = True
                            Else
                                cbLON.Checked = False
                            End If

                            If CLng(Val(Commastr(4))) And 16 Then
                                cbHGT.Checked = True
                            Else
                                cbHGT.Checked = False
                            End If

                            If CLng(Val(Commastr(4))) And 32 Then
                                cbSPD.Checked = True
                            Else
                                cbSPD.Checked = False
                            End If

                            If CLng(Val(Commastr(4))) And 64 Then
                                cbTRK.Checked = True
                            Else
                                cbTRK.Checked = False
                            End If


                            If CLng(Val(Commastr(4))) And 1024 Then
                                cbHDOP.Checked = True
                            Else
                                cbHDOP.Checked = False
                            End If

                            If CLng(Val(Commastr(4))) And 4096 Then
                                cbNSAT.Checked = True
                            Else
                                cbNSAT.Checked = False
                            End If

                        End If


                        ' A field 8 of 1 means the log is stopped, so the button offers to start
                        ' it. Any other numeric value is shown as running.
                        If Commastr(8) = 1 Then
                            lbStatus.Text = "Stop"
                            btnLOXStatus.Text = "Start Log"
                            btnLOXStatus.Enabled = True
                        Else
                            lbStatus.Text = "Start"
                            btnLOXStatus.Text = "Stop Log"
                            btnLOXStatus.Enabled = True
                        End If

                        lbNumber.Text = Commastr(9)

                        Pbar2.BarType = ProgBar.ProgBarPlus.eBarType.barRoundEndCap
                        ' Val reads the field, so empty or non-numeric text gives a bar value of
                        ' 0.
                        Pbar2.Value = CInt(Val(Commastr(10)))
                        Pbar2.TextShow = ProgBar.ProgBarPlus.eTextShow.Percentage


                    End If
                End If

                'Advnave Status Message
                If InStr(strdata, "PMTK869,2") <> 0 Then
                    ' If both replies are in the buffer, the ",0" check runs second and its
                    ' settings win.
                    If InStr(strdata, "PMTK869,2,1") <> 0 Then
                        lbJ1.Enabled = True
                        lbJ2.Enabled = True
                        lbJ3.Enabled = False
                        lbJ4.Enabled = False
                    End If

                    If InStr(strdata, "PMTK869,2,0") <> 0 Then
                        lbJ1.Enabled = False
                        lbJ2.Enabled = False
                        lbJ3.Enabled = True
                        lbJ4.Enabled = True
                    End If

                End If

                'NMEA
                If InStr(strdata, "$GP") > 0 Then
                    ' A block runs from the first "$GP" through the end of the first $GPRMC line
                    ' after it. Without such an RMC line, or without a CRLF after it, strdata is
                    ' kept whole for a later tick.
                    starLoc = InStr(strdata, "$GP")

                    If InStr(starLoc, strdata, "$GPRMC") > 0 Then
                        strtime = InStr(starLoc, strdata, "$GPRMC")

                        If InStr(strtime, strdata, vbCrLf) > 0 Then

                            InitLoc = InStr(strtime, strdata, vbCrLf)
                            ' For "$GPGGA..\r\n$GPRMC..*1A\r\n$GPG", tempData is
                            ' "$GPGGA..\r\n$GPRMC..*1A" plus a CRLF added back.
                            tempData = Mid(strdata, starLoc, InitLoc - starLoc) + vbCrLf
                            ' InitLoc is the position of the CR, so the remainder starts at the LF
                            ' ("\n$GPG" above). All text before the first "$GP" is discarded with
                            ' the block, including any PMTK reply found there.
                            strdata = Mid(strdata, InitLoc + 1)
                            If InStr(tempData, "$GPGSV") <> 0 Then Disp_Sat_Num = 0
                            PhraseNMEA(tempData)
                        End If
                    End If
                End If

                Timer1.Enabled = True


            Catch ex As Exception
                ' Any exception restarts the port. That empties strdata and turns the timers back
                ' on only if the port reopens.
                InitCommand()
            End Try
        End If
    End Sub

    Public Sub PhraseNMEA(strNMEA As String)
        Dim temp As Object
        Dim tempData As String = ""
        ' temp holds the 1-based position of the next CR. A block without a CR never enters the
        ' loop.
        temp = InStr(1, strNMEA, Chr(13))
        While temp > 0
            Application.DoEvents()
            tempData = Strings.Left(strNMEA, temp - 1)

            ' A line without RMC is removed together with its CR and LF (temp + 2). An RMC line
            ' sets temp to 0, so it is the last line handled, and any text after it is ignored.
            If InStr(tempData, "$GPRMC") = 0 Then
                strNMEA = Mid(strNMEA, temp + 2)
                temp = InStr(1, strNMEA, Chr(13))
            Else
                temp = 0
            End If


            If InStr(tempData, "$GPGGA") <> 0 Then
                Dim starLoc As Object
                starLoc = InStr(tempData, "$GPGGA")
                ' The If branch is empty on purpose: a sentence with "?" after its tag is skipped.
                ' Otherwise it is parsed only if a "*" follows the tag.
                If InStr(starLoc, tempData, "?", vbBinaryCompare) <> 0 Then
                ElseIf InStr(starLoc, tempData, "*", vbBinaryCompare) <> 0 Then
                    PhraseGGA(tempData)
                End If
            End If

            If InStr(tempData, "$GPGSA") <> 0 Then
                Dim starLoc As Object
                starLoc = InStr(tempData, "$GPGSA")
                If InStr(starLoc, tempData, "?", vbBinaryCompare) <> 0 Then
                ElseIf InStr(starLoc, tempData, "*", vbBinaryCompare) <> 0 Then
                    PhraseGSA(tempData)
                End If
            End If

            If InStr(tempData, "$GPGSV") <> 0 Then
                Dim starLoc As Object
                starLoc = InStr(tempData, "$GPGSV")
                If InStr(starLoc, tempData, "?", vbBinaryCompare) <> 0 Then
                ElseIf InStr(starLoc, tempData, "*", vbBinaryCompare) <> 0 Then
                    PhraseGSV(tempData)
                End If
            End If

            If InStr(tempData, "$GPRMC") <> 0 Then
                Dim starLoc As Object
                starLoc = InStr(tempData, "$GPRMC")
                If InStr(starLoc, tempData, "?", vbBinaryCompare) <> 0 Then
                ElseIf InStr(starLoc, tempData, "*", vbBinaryCompare) <> 0 Then
                    PhraseRMC(tempData)
                End If
            End If

        End While
    End Sub

    Public Sub PhraseGGA(strGGA)
        Dim arrNMEA As Array
        Try


            arrNMEA = Split(strGGA, ",")
            ' A sentence that does not split into exactly 15 fields leaves every display and
            ' Act_Sat_Num unchanged.
            If arrNMEA.Length <> 15 Then Exit Sub

            ' PhraseGSA reads this count. GGA comes before GSA in the block, so GSA uses the value
            ' from the same fix.
            Act_Sat_Num = arrNMEA(7)
            ' The UTC hour is shifted by tzi.bias taken as minutes and wrapped into the range 0 to
            ' 23. For example, hour 02 with bias 300 gives 2-5 = -3, then (-3 Mod 24 + 24) Mod 24
            ' = 21, shown as "21".
            lbTime.Text = Format(((Val(Strings.Left(arrNMEA(1), 2)) - (tzi.bias / 60)) Mod 24 + 24) Mod 24, "#00") & ":" + Mid$(arrNMEA(1), 3, 2) + ":" + Mid$(arrNMEA(1), 5, 2)

            ' A forward roll past midnight sets 1. A negative result, meaning the previous day,
            ' sets -1.
            If (Val(Strings.Left(arrNMEA(1), 2)) - (tzi.bias / 60)) \ 24 > 0 Then
                Date_Acc = 1
            ElseIf Val(Strings.Left(arrNMEA(1), 2)) - (tzi.bias / 60) < 0 Then
                Date_Acc = -1
            Else
                Date_Acc = 0
            End If

            ' Latitude ddmm.mmmm becomes decimal degrees: "2503.7120" gives 25 + 3.712/60, shown
            ' as "N 25.061867°". An empty or zero field shows "0.0°".
            If Val(arrNMEA(2)) > 0 Then
                lbLat.Text = arrNMEA(3) + " " + Format(Val(Strings.Left(arrNMEA(2), 2)) + Val(Mid$(arrNMEA(2), 3)) / 60, "#0.000000") + "°"
            Else
                lbLat.Text = Format(0, "0.0°")
            End If

            If Val(arrNMEA(4)) > 0 Then
                ' Longitude has three degree digits, so "12136.5680" gives 121 + 36.568/60 =
                ' 121.609467.
                lbLon.Text = arrNMEA(5) + " " + Format(Val(Strings.Left(arrNMEA(4), 3)) + Val(Mid$(arrNMEA(4), 4)) / 60, "##0.000000") + "°"
            Else
                lbLon.Text = Format(0, "0.0°")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub PhraseGSA(strGSA)
        Dim arrNMEA As Array
        Try
            ' The list is cleared first, so each GSA sentence rebuilds it from scratch.
            strActSat = ""
            arrNMEA = Split(strGSA, ",")
            ' Field 2 is the fix mode. An unexpected value clears blFix but leaves the label and
            ' FixType as they were.
            Select Case Val(arrNMEA(2))
                Case 1
                    lbFixtype.ForeColor = Color.Red
                    lbFixtype.Text = "No Fix"
                    FixType = 1
                    blFix = False
                Case 2
                    lbFixtype.ForeColor = Color.Green
                    lbFixtype.Text = "2D"
                    FixType = 2
                    blFix = True
                Case 3
                    lbFixtype.ForeColor = Color.Green
                    lbFixtype.Text = "3D"
                    FixType = 3
                    blFix = True
                Case Else
                    blFix = False
            End Select

            ' When AICMode is positive, fix state is plotted at the same two levels as the mode
            ' charts.
            If AICMode > 0 Then
                If blFix = True Then
                    PerfChart4.AddValue(80)
                Else
                    PerfChart4.AddValue(10)
                End If
            End If

            ' Act_Sat_Num satellite IDs are taken from field 3 onward, each followed by a comma.
            ' With a count of 4 and fields "12,05,24,17", strActSat becomes "12,05,24,17,".
            If Act_Sat_Num > 0 Then
                For i As Single = 0 To Act_Sat_Num - 1
                    strActSat = strActSat + arrNMEA(i + 3) + ","
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class

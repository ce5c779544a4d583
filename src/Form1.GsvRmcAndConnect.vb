' Turns NMEA GSV and RMC sentences into the form's satellite, time and position displays, and
' opens or closes the serial port. PhraseGSV splits a GSV sentence into four-field satellite
' groups and fills the next numbered label and bar slots, counted by the shared Disp_Sat_Num. It
' also adds each satellite with a signal to the radar, coloured by whether its number appears in
' strActSat. PhraseRMC shows local time, latitude, longitude and date, shifting the hour by
' tzi.bias and carrying any day change through Date_Acc; it sets the fix type only while flagGSA
' is False. Both parsers swallow every exception, so a malformed sentence stops the display update
' partway without any message.
Option Strict Off
Imports Blaney

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field 1 is the message count, field 2 the message number and field 3 the satellites in view;
    ''' each later group of four holds number, elevation, azimuth and signal, so group i starts at
    ''' index i*4.
    ''' </summary>
    Public Sub PhraseGSV(ByVal strGSV)
        Try
            Dim strPart As Array
            Dim i As Single
            strPart = Split(strGSV, ",")
            ' Zero satellites in view, or a non-numeric field, draws nothing and leaves
            ' Disp_Sat_Num unchanged.
            If Val(strPart(3)) = 0 Then
                Exit Sub
            End If
            ' True when this message carries a full four groups, e.g. message 2 of a 10-satellite
            ' set gives 8 <= 10.
            If Val(strPart(2)) * 4 <= Val(strPart(3)) Then
                For i = 1 To 4
                    ' Only an entry with a nonzero signal value gets a number, a signal bar and a
                    ' radar point.
                    If Not (Val(strPart(i * 4 + 3)) = 0 And Val(strPart(i * 4 + 3)) = 0) Then
                        ' This branch stops once the counter passes 12, so it writes to slots 1
                        ' through 13 at most.
                        If Disp_Sat_Num > 12 Then Exit For
                        If strPart(i * 4) = "193" Then
                            Me.GroupBox2.Controls("lbsn" & Disp_Sat_Num + 1).Text = "93"
                        Else
                            Me.GroupBox2.Controls("lbsn" & Disp_Sat_Num + 1).Text = strPart(i * 4)
                        End If
                        Me.GroupBox2.Controls("lbsn" & Disp_Sat_Num + 1).ForeColor = Color.Black
                        Me.GroupBox2.Controls("lbcn" & Disp_Sat_Num + 1).Text = Format(Val(strPart(i * 4 + 3)), "##")
                        ' The bar scales the signal by 1.7, so a signal of 40 gives a bar value of
                        ' 68.
                        CType(Me.GroupBox2.Controls("VerticalProgressBar" & Disp_Sat_Num + 1), VerticalProgressBar.VerticalProgressBar).Value = Val(strPart(i * 4 + 3)) * 1.7
                        ' A satellite counts as active when its number text appears anywhere
                        ' inside strActSat.
                        If InStr(strActSat, strPart(i * 4)) > 0 Then
                            Dim _Item As Blaney.RadarItem
                            ' The radar item takes the azimuth field before the elevation field,
                            ' then the fill and text brushes and the formatted signal as its
                            ' label.
                            _Item = New Blaney.CircleRadarItem(strPart(i * 4), 27, Val(strPart(i * 4 + 2)), Val(strPart(i * 4 + 1)), Brushes.Green, Brushes.Yellow, Format(Val(strPart(i * 4 + 3)), "##"))
                            _radar.AddItem(_Item)
                            Me.GroupBox2.Controls("lbcn" & Disp_Sat_Num + 1).ForeColor = Color.Blue
                            CType(Me.GroupBox2.Controls("VerticalProgressBar" & Disp_Sat_Num + 1), VerticalProgressBar.VerticalProgressBar).Color = Color.Blue
                        Else
                            Dim _Item As Blaney.RadarItem
                            _Item = New Blaney.CircleRadarItem(strPart(i * 4), 27, Val(strPart(i * 4 + 2)), Val(strPart(i * 4 + 1)), Brushes.Black, Brushes.LightSteelBlue, Format(Val(strPart(i * 4 + 3)), "##"))
                            _radar.AddItem(_Item)
                            CType(Me.GroupBox2.Controls("VerticalProgressBar" & Disp_Sat_Num + 1), VerticalProgressBar.VerticalProgressBar).Color = Color.LightSteelBlue
                            Me.GroupBox2.Controls("lbcn" & Disp_Sat_Num + 1).ForeColor = Color.Black
                        End If
                    Else
                        ' A zero signal clears the value label, marks the number red and empties
                        ' the bar.
                        Me.GroupBox2.Controls("lbcn" & Disp_Sat_Num + 1).Text = ""
                        Me.GroupBox2.Controls("lbsn" & Disp_Sat_Num + 1).ForeColor = Color.Red
                        CType(Me.GroupBox2.Controls("VerticalProgressBar" & Disp_Sat_Num + 1), VerticalProgressBar.VerticalProgressBar).Value = 0
                    End If
                    ' The slot advances for every entry, with or without a signal, so the next GSV
                    ' message continues in the following slots.
                    Disp_Sat_Num = Disp_Sat_Num + 1
                Next
            Else
                Dim k As Single
                ' Counts the groups in the last, partial message: with 10 satellites, message 3
                ' gives 4 - (12 - 10) = 2.
                k = 4 - (4 * Val(strPart(2)) - Val(strPart(3)))
                For i = 1 To k
                    If Not (Val(strPart(i * 4 + 3)) = 0 And Val(strPart(i * 4 + 3)) = 0) Then
                        If strPart(i * 4) = "193" Then
                            Me.GroupBox2.Controls("lbsn" & Disp_Sat_Num + 1).Text = "93"
                        Else
                            Me.GroupBox2.Controls("lbsn" & Disp_Sat_Num + 1).Text = strPart(i * 4)
                        End If
                        Me.GroupBox2.Controls("lbsn" & Disp_Sat_Num + 1).ForeColor = Color.Black
                        Me.GroupBox2.Controls("lbcn" & Disp_Sat_Num + 1).Text = Format(Val(strPart(i * 4 + 3)), "##")
                        CType(Me.GroupBox2.Controls("VerticalProgressBar" & Disp_Sat_Num + 1), VerticalProgressBar.VerticalProgressBar).Value = Val(strPart(i * 4 + 3)) * 1.7
                        If InStr(strActSat, strPart(i * 4)) > 0 Then
                            Dim _Item As Blaney.RadarItem
                            _Item = New Blaney.CircleRadarItem(strPart(i * 4), 27, Val(strPart(i * 4 + 2)), Val(strPart(i * 4 + 1)), Brushes.Green, Brushes.Yellow, Format(Val(strPart(i * 4 + 3)), "##"))
                            _radar.AddItem(_Item)
                            CType(Me.GroupBox2.Controls("VerticalProgressBar" & Disp_Sat_Num + 1), VerticalProgressBar.VerticalProgressBar).Color = Color.Blue
                            Me.GroupBox2.Controls("lbcn" & Disp_Sat_Num + 1).ForeColor = Color.Blue
                        Else
                            Dim _Item As Blaney.RadarItem
                            _Item = New Blaney.CircleRadarItem(strPart(i * 4), 27, Val(strPart(i * 4 + 2)), Val(strPart(i * 4 + 1)), Brushes.Black, Brushes.LightSteelBlue, Format(Val(strPart(i * 4 + 3)), "##"))
                            _radar.AddItem(_Item)
                            CType(Me.GroupBox2.Controls("VerticalProgressBar" & Disp_Sat_Num + 1), VerticalProgressBar.VerticalProgressBar).Color = Color.LightSteelBlue
                            Me.GroupBox2.Controls("lbcn" & Disp_Sat_Num + 1).ForeColor = Color.Black
                        End If
                    Else
                        Me.GroupBox2.Controls("lbcn" & Disp_Sat_Num + 1).Text = ""
                        Me.GroupBox2.Controls("lbsn" & Disp_Sat_Num + 1).ForeColor = Color.Red
                        CType(Me.GroupBox2.Controls("VerticalProgressBar" & Disp_Sat_Num + 1), VerticalProgressBar.VerticalProgressBar).Value = 0
                    End If
                    Disp_Sat_Num = Disp_Sat_Num + 1
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub
    Public Sub PhraseRMC(ByVal strRMC)
        Try
            Dim strPart As Array
            strPart = Split(strRMC, ",")
            If flagGSA = False Then

                ' Status V gives No Fix and A gives 2D. Any other value sets FixType 1 and leaves
                ' the label as it was.
                Select Case strPart(2)
                    Case "V"
                        lbFixtype.ForeColor = Color.Red
                        lbFixtype.Text = "No Fix"
                        FixType = 1
                        blFix = 0
                    Case "A"
                        lbFixtype.ForeColor = Color.Green
                        lbFixtype.Text = "2D"
                        FixType = 2
                        blFix = 0
                    Case Else
                        FixType = 1
                        blFix = 0
                End Select
            End If

            ' Local hour is the UTC hour minus tzi.bias/60, wrapped to 0–23. For example, UTC
            ' "231545" with a bias of -480 gives 23 + 8 = 31, then (31 Mod 24 + 24) Mod 24 = 7,
            ' shown as 07:15:45. The +24 handles negatives, since VB's Mod keeps the sign.
            lbTime.Text = Format(((Val(Strings.Left(strPart(1), 2)) - tzi.bias / 60) Mod 24 + 24) Mod 24, "#00") & ":" & Mid(strPart(1), 3, 2) & ":" & Mid(strPart(1), 5, 2)
            ' The same example gives 31 \ 24 = 1, so the day shown is one more than the UTC day. A
            ' negative result, west of UTC, shows the day before.
            If (Val(Strings.Left(strPart(1), 2)) - tzi.bias / 60) \ 24 > 0 Then
                Date_Acc = 1
            ElseIf Val(Strings.Left(strPart(1), 2)) - tzi.bias / 60 < 0 Then
                Date_Acc = -1
            Else
                Date_Acc = 0
            End If
            If Val(strPart(3)) > 0 Then
                ' Latitude ddmm.mmmm becomes degrees: "3723.2475" gives 37 + 23.2475/60 =
                ' 37.387458, prefixed by the hemisphere letter.
                lbLat.Text = strPart(4) + " " + Format(Val(Strings.Left(strPart(3), 2)) + Val(Mid(strPart(3), 3)) / 60, "#0.000000") + "°"
            Else
                lbLat.Text = Format(0, "0.0°")
            End If
            If Val(strPart(5)) > 0 Then
                ' Longitude uses three degree digits: "12158.3416" gives 121 + 58.3416/60 =
                ' 121.972360.
                lbLon.Text = strPart(6) + " " + Format(Val(Strings.Left(strPart(5), 3)) + Val(Mid(strPart(5), 4)) / 60, "##0.000000") + "°"
            Else
                lbLon.Text = Format(0, "0.0°")
            End If
            ' Shown as year/month/day; DateSerial carries a moved day across the month and year.
            ' Str puts a leading space before the year.
            Dim dtLocal As Date = DateSerial(2000 + Val(Strings.Right(strPart(9), 2)), Val(Mid(strPart(9), 3, 2)), Val(Strings.Left(strPart(9), 2)) + Date_Acc)
            lbDate.Text = Str(Year(dtLocal)) & "/" & Format(Month(dtLocal), "#00") & "/" & Format(DateAndTime.Day(dtLocal), "#00")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        ' The button is disabled first so a second click can't start another open while this one
        ' runs.
        btnConnect.Enabled = False
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        Else
            ' A failure in any of the three steps, including CInt on non-numeric baud text, jumps
            ' to e1, which re-enables the button and reports the error.
            On Error GoTo e1
            SerialPort1.PortName = CbBComPort.Text
            On Error GoTo e1
            SerialPort1.BaudRate = CInt(CbBBaudrate.Text)
            On Error GoTo e1
            SerialPort1.Open()
            ' Skips the error handler after a successful open.
            GoTo go
e1:
            btnConnect.Enabled = True
            SerialPort1.Close()
            MsgBox("Open Port Error !", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
go:
        ' modeNMEA runs before the timers start, and the port combo boxes stay locked while
        ' connected.
        modeNMEA()
        HZtimer.Enabled = True
        Timer1.Enabled = True
        Timer2.Enabled = True
        GetACKTimer.Enabled = True
        NMATimer.Enabled = True
        CbBComPort.Enabled = False
        CbBBaudrate.Enabled = False
        btnCancel.Enabled = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only Timer1 and Timer2 are stopped here; this method does not touch the other timers
        ' that connect started.
        Timer1.Stop()
        Timer2.Stop()
        disconnect()
        btnConnect.Enabled = True
        CbBComPort.Enabled = True
        CbBBaudrate.Enabled = True
        btnCancel.Enabled = False
    End Sub

End Class

Imports System.IO
Imports System.Threading
Imports System.ComponentModel
Imports ProgBar.ProgBarPlus
Imports SpPerfChart.PerfChart

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the live fix display and sets the elapsed count to zero. The loop finds its controls
    ''' by name. GroupBox2 must hold VerticalProgressBar1 to VerticalProgressBar12 and the matching
    ''' lbcn and lbsn labels for 1 to 12, or the lookup returns Nothing.
    ''' </summary>
    Public Sub InitSNR()

        strdata = ""
        lbFixtype.Text = ""
        lbTime.Text = ""
        lbDate.Text = ""
        lbLat.Text = ""
        lbLon.Text = ""

        DisSec = 0
        For i = 1 To 12
            CType(Me.GroupBox2.Controls("VerticalProgressBar" + i.ToString), VerticalProgressBar.VerticalProgressBar).Value = 0
            GroupBox2.Controls("lbcn" + i.ToString).Text = ""
            GroupBox2.Controls("lbsn" + i.ToString).Text = ""
        Next
    End Sub

    Private Sub disconnect()
        strdata = ""
        _radar.ClearItem()
        lbSec.Text = ""
        lbSerial.Text = "Unknown"

        lbType.Text = "Unknown"
        lbInterval.Text = "Unknown"
        lbDistance.Text = "Unknown"
        lbSpeed.Text = "Unknown"
        lbStatus.Text = "Unknown"
        lbNumber.Text = "Unknown"
        btnLOXStatus.Text = "Status"

        cbAL.Checked = False
        cbFix.Checked = False
        cbNormal.Checked = False
        cbInterval.Checked = False
        cbDistance.Checked = False
        cbSpeed.Checked = False
        cbUTC.Checked = False
        cbValid.Checked = False
        cbLAT.Checked = False
        cbLON.Checked = False
        cbHGT.Checked = False
        cbSPD.Checked = False
        cbTRK.Checked = False
        cbHDOP.Checked = False
        cbNSAT.Checked = False

        Pbar2.TextShow = eTextShow.None
        Pbar2.Value = 0
        Pbar2.BarType = eBarType.CylonGlider
        ' modeNMEA writes to SerialPort1, so it must run before the port is closed at the end of
        ' this method. It also sets gpsmode to 0, so Timer3 stops reading acknowledgements.
        modeNMEA()
        PBar1.Value = 0
        PBar1.BarType = eBarType.CylonGlider
        PBar1.TextShow = eTextShow.None
        lblExpDate.ForeColor = Color.Black
        lblExpDate.Text = "Expire Date"
        lblInfo.Text = "Information"
        btnDownload.Enabled = True
        PerfChart1.Clear()
        PerfChart2.Clear()
        PerfChart3.Clear()
        ' -1 is outside the 1 to 3 range the power mode handlers set, so it marks no mode chosen.
        ' AICMode below uses -1 the same way against its 1 and 2.
        PowerSavingMode = -1
        PerfChart4.Clear()
        AICMode = -1
        lbJ1.Enabled = False
        lbJ2.Enabled = False
        lbJ3.Enabled = False
        lbJ4.Enabled = False
        Me.Text = "MT3339 PC Tool v1.2"
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        GetACKTimer.Enabled = False
        CountSecTimer.Enabled = False
        CheckTimer.Enabled = False
        Call InitSNR()
        ' Form2 is closed and any EPO file left open by an interrupted update is released before
        ' the port is closed.
        Form2.Close()
        If binFile IsNot Nothing Then binFile.Close()
        SerialPort1.Close()
    End Sub


    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        RichTextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker thread and touches no controls. A failure is reported only
    ''' through ErrMode = 1, which bkWork_RunWorkerCompleted reads on the UI thread. DownloadEPO
    ''' removes any earlier file at strTempPath before this starts.
    ''' </summary>
    Private Sub bkWork_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bkWork.DoWork
        Try
            My.Computer.Network.DownloadFile("ftp://" & strFTPPath, strTempPath, strName, strPWD)
        Catch ex As Exception
            ErrMode = 1
        End Try
    End Sub

    ''' <summary>
    ''' On failure it undoes what btnDownload_Click changed: the button is enabled again and Timer1
    ''' and Timer2 are restarted. ErrMode is reset for the next try. On success it goes straight on
    ''' to writing the file to the receiver.
    ''' </summary>
    Private Sub bkWork_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkWork.RunWorkerCompleted
        If (ErrMode = 1) Then
            PBar1.CylonRun = False
            PBar1.BarType = eBarType.Bar
            ErrMode = 0
            lblInfo.Visible = False
            lblInfo.Text = ""
            btnDownload.Enabled = True
            Timer1.Enabled = True
            Timer2.Enabled = True
            MessageBox.Show("Download EPO data failed! Please try again!")
        Else
            PBar1.CylonRun = False
            UpdateEPO()
        End If
    End Sub

    ''' <summary>
    ''' Reads the port only while an EPO upload runs, that is while UpdateEPO has set gpsmode to 1.
    ''' It turns itself off before ParseACK so no tick lands during parsing, and ParseACK turns it
    ''' back on. With gpsmode 0 the waiting bytes stay in the port buffer.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        If SerialPort1.IsOpen Then
            Dim numBytes As Integer
            Dim Chip_Byte As Byte()
            If SerialPort1.BytesToRead > 0 Then
                numBytes = SerialPort1.BytesToRead
                ReDim Chip_Byte(numBytes - 1)
                If gpsmode = 1 Then
                    SerialPort1.Read(Chip_Byte, 0, numBytes)
                    Timer3.Enabled = False
                    ParseACK(Chip_Byte)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Timer1 and Timer2 stay stopped during the download and upload. They restart after a failed
    ''' download, when no network is found, or in sendEPO after the last packet is acknowledged.
    ''' Disabling the button keeps a second download from starting while bkWork is busy.
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        If SerialPort1.IsOpen Then
            CountSecTimer.Enabled = False
            PowerSavingMode = -1
            Timer1.Enabled = False
            Timer2.Enabled = False
            btnDownload.Enabled = False
            DownloadEPO()
        End If
    End Sub

    ''' <summary>
    ''' Both branches start the same download. The first branch only removes a file left at
    ''' strTempPath by an earlier run. An exception from the delete or from starting the worker
    ''' lands in the Catch, which stops the bar animation.
    ''' </summary>
    Public Sub DownloadEPO()
        PBar1.BarType = eBarType.CylonGlider
        PBar1.CylonRun = True
        Try
            If My.Computer.Network.IsAvailable Then
                If My.Computer.FileSystem.FileExists(strTempPath) Then
                    My.Computer.FileSystem.DeleteFile(strTempPath)
                    lblInfo.Visible = True
                    lblInfo.Text = "Download EPO data..."
                    bkWork.RunWorkerAsync()
                Else
                    lblInfo.Visible = True
                    lblInfo.Text = "Download EPO data..."
                    bkWork.RunWorkerAsync()
                End If
            Else
                MsgBox("Network is not available!")
                PBar1.CylonRun = False
                btnDownload.Enabled = True
                Timer1.Enabled = True
                Timer2.Enabled = True
            End If
        Catch ex As Exception
            PBar1.CylonRun = False
            lblInfo.Visible = False
            lblInfo.Text = ""
            MessageBox.Show("DownloadEPO: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the receiver into binary mode and sends the first packet. Each later packet is sent
    ''' from ParseACK once the previous one is acknowledged, and Timer3 feeds it the reply bytes.
    ''' </summary>
    Public Sub UpdateEPO()
        lblInfo.Text = "Writing EPO data to device..."
        PBar1.BarType = eBarType.Bar
        binFile = New BinaryReader(File.Open(strTempPath, FileMode.Open))
        Try
            gpsmode = 1
            lenfile = FileLen(strTempPath)
            ' A file whose length is not a multiple of 1920 bytes is rejected before anything is
            ' sent to the receiver.
            If ((lenfile Mod 1920) <> 0) Then
                binFile.Close()
                MessageBox.Show("Invalid EPO data")
                lblInfo.Text = ""
                lblInfo.Visible = False
                Exit Sub
            End If

            ' Counts full 180-byte chunks only. For a 1920-byte file, 1920 / 180 = 10.67, so
            ' totEPOcnt is 10 and the last 120 bytes go in one shorter packet.
            totEPOcnt = Fix(lenfile / 180)

            flagFinal = False
            EPOcnt = 0
            ' The empty buffer means ParseACK starts this upload with no bytes left over from a
            ' previous one.
            EPOtemp = New Byte() {}

            Timer1.Enabled = False
            Timer2.Enabled = False

            ' The baud rate text picks the PMTK253 sentence. If the text matches none of the
            ' listed rates, Binary_Mode keeps whatever it held before.
            changeBinaryMode(CbBBaudrate.Text)
            SerialPort1.Write(Binary_Mode + vbCrLf)
            ' Blocks the UI thread for 1.5 s so the receiver can switch modes before the first
            ' binary packet arrives.
            Thread.Sleep(1500)
            sendEPO()
            Timer3.Enabled = True

        Catch ex As Exception
            Timer3.Enabled = False
            binFile.Close()
            MessageBox.Show("UpdateEPO: " + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sends one packet per call and moves through three states. First come full 180-byte chunks
    ''' while EPOcnt &lt; totEPOcnt, then the shorter remainder if there is one, then the end packet
    ''' from genFinalEPO. The call after the end packet is acknowledged finds flagStop set and
    ''' closes the upload.
    ''' </summary>
    Public Sub sendEPO()
        If flagStop Then
            flagFinal = False
            flagStop = False
            modeNMEA()
            Timer3.Enabled = False
            binFile.Close()
            Thread.Sleep(2000)
            SerialPort1.Write(ChkEPO & vbCrLf)
            Timer1.Enabled = True
            Timer2.Enabled = True
            Return
        End If

        If flagFinal Then
            genFinalEPO()
            ' The 191 bytes are bytes 0 to 5, which this code does not change, two sequence bytes
            ' at 6 and 7, 180 payload bytes from 8 to 0xBB, the checksum at 0xBC, and CR LF.
            SerialPort1.Write(EPOpacket, 0, 191)
            PBar1.TextShow = eTextShow.Percent
            ' Progress is EPOcnt divided by totEPOcnt + 1. With totEPOcnt 10 and a remainder
            ' packet, EPOcnt is 11 when the end packet goes, so the bar reads 11 / 11 = 100
            ' percent.
            PBar1.Value = Int((EPOcnt / (totEPOcnt + 1)) * 100)
            flagStop = True
            ' 65536 makes EPOcnt - 1 equal 65535, the 0xFFFF sequence that genFinalEPO writes, so
            ' ParseACK accepts the end packet's acknowledgement.
            EPOcnt = 65536
            ' Once the end packet is out, GetACKTimer starts querying the EPO status and firmware
            ' version, which fills in the expiry date.
            GetACKTimer.Enabled = True
            lblInfo.Text = "Update EPO data complete"
            btnDownload.Enabled = True
        Else
            If EPOcnt < totEPOcnt Then
                genEPO(180)
                SerialPort1.Write(EPOpacket, 0, 191)
                PBar1.TextShow = eTextShow.Percent
                PBar1.Value = Int((EPOcnt / (totEPOcnt + 1)) * 100)
                EPOcnt = EPOcnt + 1
            Else
                If (lenfile Mod 180) <> 0 Then
                    ' The same value as lenfile Mod 180. For 1920 bytes it is 1920 - 10 * 180 =
                    ' 120.
                    Dim chunksize As Integer = lenfile - Fix(lenfile / 180) * 180
                    genEPO(chunksize)
                    SerialPort1.Write(EPOpacket, 0, 191)
                    PBar1.TextShow = eTextShow.Percent
                    PBar1.Value = Int((EPOcnt / (totEPOcnt + 1)) * 100)
                    EPOcnt = EPOcnt + 1
                End If
                flagFinal = True
                ' With no partial packet there is no acknowledgement to wait for: the final packet goes now.
                If (lenfile Mod 180) = 0 Then sendEPO()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds and sends the 14-byte binary packet that returns the receiver to NMEA output at
    ''' intBaudrate. Setting gpsmode to 0 first makes Timer3 ignore incoming bytes.
    ''' </summary>
    Public Sub modeNMEA()
        Dim str(13) As Byte
        Dim i As Integer
        Dim ba As Long
        gpsmode = 0
        str(0) = &H4
        str(1) = &H24
        str(2) = &HE
        str(3) = &H0
        str(4) = &HFD
        str(5) = &H0
        str(6) = &H0
        ba = intBaudrate
        ' The baud rate goes into bytes 7 to 10, low byte first. For 115200 = 0x0001C200 the bytes
        ' are 00, C2, 01, 00.
        str(7) = (ba And &HFF)
        For i = 8 To 10
            ba = Fix(ba / &H100)
            str(i) = ba And &HFF
        Next
        str(11) = &H0
        str(12) = &HD
        str(13) = &HA
        ' Byte 11 lies outside the range Gchksum reads, so clearing it first does not change the
        ' sum.
        str(11) = Gchksum(str)

        Try
            SerialPort1.Write(str, 0, 14)
        Catch ex As Exception
            MessageBox.Show("modeNMEA: " + ex.ToString)
            Timer3.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' XOR of every byte from index 2 up to UBound - 3. This leaves out the two leading bytes, the
    ''' checksum slot at UBound - 2 and the closing CR LF. For the 14-byte modeNMEA packet the range
    ''' is bytes 2 to 10. The result also stays in the prechr field.
    ''' </summary>
    Public Function Gchksum(ByVal cmd As Byte()) As Byte
        Dim index As Integer
        prechr = cmd(2)
        index = 3

        While index <= (UBound(cmd) - 3)
            prechr = prechr Xor cmd(index)
            index = index + 1
        End While
        Return prechr
    End Function

    Private Sub genEPO(ByVal cntMax As Long)
        Dim indx As Integer
        Dim hbyte As Integer
        Dim pkti As Integer
        Dim binPkt As Byte()

        Try
            ' The payload is zeroed first, so a short last chunk is padded with zeros to the full
            ' 180 bytes.
            For indx = &H8 To &HBB
                EPOpacket(indx) = &H0
            Next

            ' The sequence number is written low byte first. EPOcnt 300 = 0x012C gives 0x2C at 6
            ' and 0x01 at 7, and ParseACK reads it back the same way.
            EPOpacket(6) = EPOcnt And &HFF
            hbyte = Fix(EPOcnt / &H100)
            EPOpacket(7) = hbyte And &HFF
            EPOpacket(&HBC) = &H0
            EPOpacket(&HBD) = &HD
            EPOpacket(&HBE) = &HA 'end of sentence

            pkti = 8
            ' ReadBytes continues from where the last call stopped, so packets must be built in
            ' file order. cntMax is 180, or the remainder for the last chunk.
            binPkt = binFile.ReadBytes(cntMax)

            For indx = 0 To (cntMax - 1)
                EPOpacket(pkti) = binPkt(indx)
                pkti = pkti + 1
            Next
            EPOpacket(&HBC) = Gchksum(EPOpacket)

        Catch ex As Exception
            MessageBox.Show("genEPO: " + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The end packet carries sequence 0xFFFF and an all-zero payload.
    ''' </summary>
    Public Sub genFinalEPO()
        Dim indx As Integer
        flagFinal = True
        For indx = &H8 To &HBB
            EPOpacket(indx) = &H0
        Next
        EPOpacket(&H6) = &HFF
        EPOpacket(&H7) = &HFF
        EPOpacket(&HBC) = &H0
        EPOpacket(&HBD) = &HD
        EPOpacket(&HBE) = &HA 'end of sentence
        EPOpacket(&HBC) = Gchksum(EPOpacket)
    End Sub

    ''' <summary>
    ''' Reads the receiver's acknowledgement from the bytes Timer3 collects. A matching
    ''' acknowledgement sends the next packet. The upload stops on a wrong sequence, a rejected
    ''' packet, or 12 ticks in a row without an acknowledgement.
    ''' </summary>
    Public Sub ParseACK(ByVal strIn As Byte())
        Dim accuCount As Integer
        Dim pktPreCnt As Integer
        Dim indx As Integer
        Dim parseIn As Byte()
        ' The bytes of the ticks before come first, so an acknowledgement split across ticks is read whole.
        parseIn = EPOtemp.Concat(strIn).ToArray()
        EPOtemp = parseIn
        Dim Raw_msg As String = ""
        Dim ackHex As String
        Try
            ' Each byte becomes two hex digits so that a byte pattern can be found with InStr.
            ' Character positions are therefore twice the byte positions.
            For indx = 0 To UBound(parseIn)
                Raw_msg = Raw_msg & String.Format("{0:X2}", parseIn(indx))
            Next
            ' The acknowledgement is 12 bytes, or 24 hex digits, counted from the header. InStr is
            ' 1-based, so Len - idxheader >= 23 means at least 24 characters remain, and Substring
            ' uses idxheader - 1 as its 0-based start.
            Dim idxheader As Integer = InStr(Raw_msg, "04240C000200")
            If idxheader > 0 AndAlso Len(Raw_msg) - idxheader >= 23 Then
                ' Once an acknowledgement is found the buffer is emptied, so any bytes after it in
                ' the same read are dropped too.
                EPOtemp = New Byte() {}
                FailCount = 0
                ackHex = Raw_msg.Substring(idxheader - 1, 24)
                ' Bytes 6 and 7 of the acknowledgement give the sequence it answers, low byte
                ' first. Hex "0A00" gives 10.
                accuCount = Val("&H" & ackHex.Substring(12, 2)) + (Val("&H" & ackHex.Substring(14, 2)) * 256)
                ' Byte 8 is read without "&H", so its two hex digits are taken as decimal. "01"
                ' gives 1, the only value that lets the upload go on.
                pktPreCnt = Val(ackHex.Substring(16, 2))
                ' sendEPO raises EPOcnt after each packet, so the acknowledged sequence must be
                ' EPOcnt - 1. After the first packet EPOcnt is 1, and the expected sequence is 0.
                If accuCount = EPOcnt - 1 Then
                    If (pktPreCnt = 1) Then
                        sendEPO()
                    Else
                        Timer3.Enabled = False
                        binFile.Close()
                        modeNMEA()
                        MessageBox.Show("1Update error! Please try again!")
                        Exit Sub
                    End If
                Else
                    Timer3.Enabled = False
                    binFile.Close()
                    MessageBox.Show("2Update error! Please try again!")
                    Exit Sub
                End If
            Else
                ' FailCount is reset by every acknowledgement found, so reaching 12 counts only
                ' ticks in a row without one.
                FailCount = FailCount + 1
            End If
            ' Turned back on here because Timer3_Tick turned it off before calling this method.
            Timer3.Enabled = True
            If (FailCount = 12) Then
                modeNMEA()
                Timer3.Enabled = False
                binFile.Close()
                MessageBox.Show("3Update error! Please try again!")
            End If
        Catch ex As Exception
            Timer3.Enabled = False
            lblInfo.Text = ""
            modeNMEA()
            binFile.Close()
            MessageBox.Show("ParseACK: " + ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Converts the week and time of week held in intGPSWeek and intGPSTow into a date by adding
    ''' the total seconds to tDate. The label turns green if that date is still ahead and red if it
    ''' has passed.
    ''' </summary>
    Public Sub GPStoUTC(ByVal GPSWeek, ByVal GPSTow)
        Dim Y As Integer = 0
        Dim M As Integer = 0
        Dim D As Integer = 0
        Dim h As Integer = 0
        Dim n As Integer = 0
        Dim s As Integer = 0

        intGPSsecond = intGPSWeek * intSecsInWeek + intGPSTow - intUTCcor + intDiff_GPS_C_time

        Y = Year(tDate.AddSeconds(intGPSsecond))
        M = Month(tDate.AddSeconds(intGPSsecond))
        D = DateAndTime.Day(tDate.AddSeconds(intGPSsecond))
        h = Hour(tDate.AddSeconds(intGPSsecond))
        n = Minute(tDate.AddSeconds(intGPSsecond))
        s = Second(tDate.AddSeconds(intGPSsecond))

        ' A date exactly equal to now leaves the label colour unchanged.
        If tDate.AddSeconds(intGPSsecond) > Date.Now Then
            lblExpDate.ForeColor = Color.Green
        ElseIf tDate.AddSeconds(intGPSsecond) < Date.Now Then
            lblExpDate.ForeColor = Color.Red
        End If

        lblExpDate.Text = "Expire Date : " & Y.ToString & "-" & Format(M, "#00") & "-" & Format(D, "#00") & " " & Format(h, "#00") & ":" & Format(n, "#00") & ":" & Format(s, "#00")
    End Sub

    ''' <summary>
    ''' Each string is a full sentence with its own checksum after "*". The parameter is untyped, so
    ''' the combo box text is compared with the numbers by value, and "9600" matches 9600.
    ''' </summary>
    Private Sub changeBinaryMode(ByVal Baudrate)
        Select Case Baudrate
            Case 4800
                Binary_Mode = "$PMTK253,1,4800*0B"
            Case 9600
                Binary_Mode = "$PMTK253,1,9600*08"
            Case 14400
                Binary_Mode = "$PMTK253,1,14400*36"
            Case 19200
                Binary_Mode = "$PMTK253,1,19200*3D"
            Case 38400
                Binary_Mode = "$PMTK253,1,38400*38"
            Case 57600
                Binary_Mode = "$PMTK253,1,57600*33"
            Case 115200
                Binary_Mode = "$PMTK253,1,115200*00"
        End Select
    End Sub

    ''' <summary>
    ''' Both radio handlers decide by RadioButton1 alone, so they set the same values whichever one
    ''' fires. strTempPath is the file that DownloadEPO deletes, bkWork writes and UpdateEPO reads.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            strFTPPath = "assist.example/MTK7d.EPO"
            strTempPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\MTK7d.EPO"
        Else
            strFTPPath = "assist.example/MTK14.EPO"
            strTempPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\MTK14.EPO"
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton1.Checked = True Then
            strFTPPath = "assist.example/MTK7d.EPO"
            strTempPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\MTK7d.EPO"
        Else
            strFTPPath = "assist.example/MTK14.EPO"
            strTempPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\MTK14.EPO"
        End If
    End Sub

    ''' <summary>
    ''' Runs after the end EPO packet. Each tick sends the EPO status and firmware version queries
    ''' again and reads any replies already in strdata.
    ''' </summary>
    Private Sub GetACKTimer_Tick(sender As Object, e As EventArgs) Handles GetACKTimer.Tick
        Dim ptr1, ptr2 As Integer
        Dim msg As String = ""
        Dim ACK() As String
        Dim TmpAck As String
        Dim ack_message() As String
        If (SerialPort1.IsOpen) Then
            SerialPort1.Write(ChkEPO + vbCrLf)
            SerialPort1.WriteLine(CmdQueryFWversion + vbCrLf)
            If InStr(strdata, "PMTK707") <> 0 Then
                ReDim ACK(10)
                ExpireFlag = False
                ' As in HZtimer_Tick, the 1-based InStr result used as a 0-based index makes field
                ' 0 "MTK707". ACK(4) and ACK(5) are therefore the fourth and fifth values after
                ' the name.
                ptr1 = InStr(strdata, "PMTK707")
                If strdata.IndexOf("*", ptr1) > 0 Then
                    ptr2 = strdata.IndexOf("*", ptr1)
                    TmpAck = strdata.Substring(ptr1, ptr2 - ptr1)
                    ACK = Split(TmpAck, ",")
                End If
                intGPSWeek = ACK(4)
                intGPSTow = ACK(5)
                ' Adds 6 * 60 * 60 = 21600 seconds to the time of week before the conversion.
                intGPSTow = intGPSTow + (6 * 60 * 60)
                GPStoUTC(intGPSWeek, intGPSTow)
                lblExpDate.Visible = True
                PBar1.CylonRun = False

            End If

            If InStr(strdata, "PMTK705") <> 0 Then
                ptr1 = InStr(strdata, "PMTK705")

                If strdata.IndexOf("*", ptr1) > 0 Then
                    ptr2 = strdata.IndexOf("*", ptr1)
                    ack_message = Split(strdata.Substring(ptr1, ptr2 - ptr1), ",")
                    ' Fields 1 and 2 of the PMTK705 reply, joined by a space, go into the title
                    ' bar.
                    msg = ack_message(1) & " " & ack_message(2)
                    Me.Text = "MT3339 PC Tool v1.2 - FW: " & msg
                End If
            End If

            ' The timer stops only when this tick found a version containing "3339" and GPStoUTC
            ' has coloured the expiry label. disconnect sets the label back to black, so the next
            ' connection checks again.
            If InStr(msg, "3339") And lblExpDate.ForeColor <> Color.Black Then
                GetACKTimer.Enabled = False
            End If

        End If
    End Sub


    ''' <summary>
    ''' strdata is cleared so the reply search sees only text that arrives after this query.
    ''' </summary>
    Private Sub btnLOXQuery_Click(sender As Object, e As EventArgs) Handles btnLOXQuery.Click
        If (SerialPort1.IsOpen) Then
            PowerSavingMode = -1
            strdata = ""
            lbCmd5.Text = "Query Status Cmd: " & CmdLOXQuery_status
            SerialPort1.WriteLine(CmdLOXQuery_status + vbCrLf)
        End If
    End Sub

    Private Sub btnLOXErase_Click(sender As Object, e As EventArgs) Handles btnLOXErase.Click
        If (SerialPort1.IsOpen) Then
            ' Erasing happens only after the user confirms with Yes.
            If MsgBox("Are you sure to Erase?", vbExclamation Or vbYesNo, "3339 PC Tool") = vbYes Then
                PowerSavingMode = -1
                lbCmd5.Text = "EraseFlash Cmd: " & CmdLOXEraseFlash
                SerialPort1.WriteLine(CmdLOXEraseFlash + vbCrLf)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button text chooses the command. Any other text, such as "Status" set by disconnect,
    ''' sends nothing but still clears strdata. The button stays disabled after a command is sent.
    ''' </summary>
    Private Sub btnLOXStatus_Click(sender As Object, e As EventArgs) Handles btnLOXStatus.Click
        If (SerialPort1.IsOpen) Then
            PowerSavingMode = -1
            strdata = ""
            If btnLOXStatus.Text = "Start Log" Then
                lbCmd5.Text = "Start Log Cmd: " & CmdLOXStartLogger
                SerialPort1.WriteLine(CmdLOXStartLogger + vbCrLf)
                btnLOXStatus.Enabled = False
            End If
            If btnLOXStatus.Text = "Stop Log" Then
                lbCmd5.Text = "Stop Log Cmd: " & CmdLOXStopLogger
                SerialPort1.WriteLine(CmdLOXStopLogger + vbCrLf)
                btnLOXStatus.Enabled = False
            End If
        End If
    End Sub


    Private Sub btnLOXSave_Click(sender As Object, e As EventArgs) Handles btnLOXSave.Click
        If (SerialPort1.IsOpen) Then
            CountSecTimer.Enabled = False
            Form2.Show()
        End If
    End Sub


    ''' <summary>
    ''' Unlike the other LOCUS buttons, this one needs no open port. It only passes the chosen file
    ''' to Form2.
    ''' </summary>
    Private Sub btnLOXParse_Click(sender As Object, e As EventArgs) Handles btnLOXParse.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form2.Locus_Parser_Start(OpenFileDialog1.FileName)
        End If
    End Sub

End Class

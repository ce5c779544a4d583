' Handles startup, shutdown and serial polling for a GPS receiver monitor form. Form1_Load fills
' the command strings, resets the flags and counters the rest of the class reads, and builds the
' tab titles, port list and radar image. It then restores the saved port and baud rate, which
' FormClosing writes back. Timer1_Tick polls the open SerialPort1, echoes incoming text to the
' console box and an optional log, and appends it to the shared strdata buffer. It uses ReadSec to
' clear the display once more than ten ticks pass without data; CheckSum computes an XOR checksum
' over a string.
Imports System.Math
Imports System
Imports System.IO.Ports
Imports System.Threading
Imports System.Timers
Imports System.Media
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private WithEvents Label32 As System.Windows.Forms.Label
    Private WithEvents num4 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents Label33 As System.Windows.Forms.Label
    Private WithEvents Label37 As System.Windows.Forms.Label
    Private WithEvents Label38 As System.Windows.Forms.Label
    Private WithEvents num8 As System.Windows.Forms.NumericUpDown
    Private WithEvents num7 As System.Windows.Forms.NumericUpDown
    Private WithEvents num5 As System.Windows.Forms.NumericUpDown
    Private WithEvents num6 As System.Windows.Forms.NumericUpDown
    Private WithEvents PerfChart1 As SpPerfChart.PerfChart
    Private WithEvents PerfChart3 As SpPerfChart.PerfChart
    Private WithEvents PerfChart4 As SpPerfChart.PerfChart

    ''' <summary>
    ''' XORs the character codes of every character passed in, including any leading "$", so the
    ''' caller must pass only the part to be covered. For "AB", 65 Xor 66 = 3, giving "3". On an
    ''' empty string Asc raises an error that On Error Resume Next skips, so the result is "0".
    ''' </summary>
    Function CheckSum(ByVal command As String) As String
        On Error Resume Next
        Dim i As Long, checksumDec As Long

        ' Seeds the running value with the first character so the loop can start at position 2.
        checksumDec = Asc(Mid(command, 1, 1))

        For i = 2 To Len(command)
            checksumDec = checksumDec Xor Asc(Mid(command, i, 1))
        Next i

        ' Hex does not pad, so results below 16 come back as a single digit.
        CheckSum = Hex(checksumDec)
    End Function
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer, j As Integer

        ' Each command string already carries its checksum, so these are sent as they stand rather
        ' than built through CheckSum.
        CmdHotStart = "$PMTK101*32"
        CmdWarmStart = "$PMTK102*31"
        CmdColdStart = "$PMTK103*30"
        CmdFactoryReset = "$PMTK104*37"
        CmdQueryFWversion = "$PMTK605*31"
        Cmd400 = "$PMTK400*36"
        CmdQueryNMAformat = "$PMTK414*33"
        CmdStandbyMode = "$PMTK161,0*28"
        CmdALModeStandby = "$PMTK225,8*23"
        CmdALModeGoback = "$PMTK225,0*2B"
        CmdAICEnable = "$PMTK286,1*23"
        CmdAICDisable = "$PMTK286,0*22"
        CmdEASyQuery = "$PMTK869,0*29"
        CmdEASyEnable = "$PMTK869,1,1*35"
        CmdEASyDisable = "$PMTK869,1,0*34"
        CmdLOXQuery_status = "$PMTK183*38"
        CmdLOXEraseFlash = "$PMTK184,1*22"
        CmdLOXStartLogger = "$PMTK185,0*22"
        CmdLOXStopLogger = "$PMTK185,1*23"
        CmdLOXDonwloadFullData = "$PMTK622,0*28"
        CmdLOXDonwloadData = "$PMTK622,1*29"
        ChkEPO = "$PMTK607*33"
        ' Bias in minutes of UTC less local time, as GGA and RMC read it (-480 for UTC+8).
        tzi.bias = -TimeZoneInfo.Local.GetUtcOffset(Date.Now).TotalMinutes

        lbCmd1.Text = ""
        lbCmd2.Text = ""
        lbCmd2.Text = ""
        lbCmd3.Text = ""
        lbCmd4.Text = ""
        lbCmd5.Text = ""
        lbCmd6.Text = ""
        lbSec.Text = ""
        Pbar2.Value = 0
        Pbar2.BarType = ProgBar.ProgBarPlus.eBarType.Normal
        '----------------------------------------------------------------------------
        ReDim EPOpacket(190)
        ' Only the fixed leading bytes 0 to 5 and trailing bytes 188 to 190 are set here; indices
        ' 6 to 187 stay zero after ReDim until filled elsewhere.
        EPOpacket(0) = 4
        EPOpacket(1) = 36
        EPOpacket(2) = &HBF
        EPOpacket(3) = 0
        EPOpacket(4) = &HD2
        EPOpacket(5) = 2
        EPOpacket(188) = 0
        EPOpacket(189) = 13
        EPOpacket(190) = 10
        ' Counters and flags start cleared so the first poll and any EPO transfer begin from a
        ' known state.
        EPOcnt = 0
        ScanCount = 0
        ErrMode = 0
        flagAGPS = False
        flagFinal = False
        flagStop = False
        lblInfo.Text = "Information"
        GroupBox3.Text = ""
        PBar1.Value = 0
        PBar1.BarType = ProgBar.ProgBarPlus.eBarType.Normal
        PBar1.TextShow = ProgBar.ProgBarPlus.eTextShow.None
        Pbar2.TextShow = ProgBar.ProgBarPlus.eTextShow.None
        RadioButton1.Checked = True
        'SkyPlot初始化
        InitSNR()
        '----------
        flagStop = False
        ' Assumes TabControl1 has at least nine pages; fewer would throw here and abort the rest
        ' of Load.
        For i = 0 To 8
            TabControl1.TabPages(i).BackColor = Color.Transparent
        Next

        TabControl1.TabPages(0).Text = "Skyplot"
        TabControl1.TabPages(1).Text = "NMEA"
        TabControl1.TabPages(2).Text = "Standby Mode"
        TabControl1.TabPages(3).Text = "Periodic Mode"
        TabControl1.TabPages(4).Text = "AlwaysLocate"
        TabControl1.TabPages(5).Text = "EPO"
        TabControl1.TabPages(6).Text = "AIC"
        TabControl1.TabPages(7).Text = "LOCUS"
        TabControl1.TabPages(8).Text = "EASY"

        btnCancel.Enabled = False
        CbBComPort.Items.Clear()

        ' Lists COM1 through COM100 whether or not those ports exist.
        For j = 1 To 100
            CbBComPort.Items.Add("COM" & j)
        Next

        '--------------------------------------------------------------------------------------

        _radar = New Blaney.Radar(PictureBox1.Width)

        ' Set the RGB gradient values
        _radar.CustomGradientColorTop = Color.FromArgb(Color.RoyalBlue.ToArgb())
        _radar.CustomGradientColorBottom = Color.FromArgb(0, 0, 64)

        ' SET the radars line color
        _radar.CustomLineColor = Color.FromArgb(255, 255, 255)
        ' Load the the default picturebox with the objects initial image
        PictureBox1.Image = _radar.Image

        ' Add a handler to the event
        AddHandler _radar.ImageUpdate, AddressOf _radar_ImageUpdate

        ' Runs after the port list is filled, so a saved port name matches an existing item.
        CbBComPort.Text = My.Settings.MyComport
        CbBBaudrate.Text = My.Settings.MyBR

    End Sub
    Private Sub _radar_ImageUpdate(ByVal sender As System.Object, ByVal e As Blaney.ImageUpdateEventArgs)
        PictureBox1.Image = e.Image
    End Sub
    ''' <summary>
    ''' Saves whatever text the combo boxes hold, even if it was typed rather than picked, for Load
    ''' to restore next time.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Save Com Port Setting
        My.Settings.MyComport = CbBComPort.Text
        My.Settings.MyBR = CbBBaudrate.Text

        My.Settings.Save()

    End Sub
    ''' <summary>
    ''' Polls the port on each tick instead of using DataReceived, so all reads and UI updates stay
    ''' on the form's thread.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim strmessak
        Dim j As Integer

        If SerialPort1.IsOpen = False Then
            Exit Sub
        End If


        Try

            ' A tick with data but no "$GP" in the buffer neither resets nor advances ReadSec.
            If SerialPort1.BytesToRead > 0 Then
                Application.DoEvents()

                strmessak = SerialPort1.ReadExisting

                '----------------------------------------------------------------------------------------------------
                strdata = strdata + strmessak
                ' Only the new chunk goes to the box, while strdata keeps growing until the
                ' timeout clears it.
                RichTextBox1.AppendText(strmessak)
                RichTextBox1.Focus()
                RichTextBox1.SelectionStart = RichTextBox1.TextLength

                ' Wipes the box once it passes 5000 characters to keep it bounded.
                If RichTextBox1.Text.Length > 5000 Then RichTextBox1.Text = ""

                If blLogNEMA = True Then
                    LogNMEA(strmessak, strFilePath)
                End If

                ' Searches the whole accumulated buffer, so after one "$GP" arrives, every later
                ' tick with data resets ReadSec.
                If InStr(strdata, "$GP") > 0 Then
                    ReadSec = 0
                    flagConn = True
                End If
            Else
                ' Counts idle ticks, not seconds; the eleventh consecutive idle tick (ReadSec =
                ' 11) triggers the reset below.
                ReadSec = ReadSec + 1
                If ReadSec > 10 Then
                    strdata = ""
                    lbFixtype.Text = ""
                    lbTime.Text = ""
                    lbDate.Text = ""
                    lbLat.Text = ""
                    lbLon.Text = ""
                    '搜尋到的衛星數量、衛星編號、衛星SNR歸零
                    For j = 1 To 12
                        ' Finds slots 1 to 12 by control name, so each named control must exist in
                        ' GroupBox2. A missing one yields Nothing, and the exception falls through
                        ' to the Catch.
                        DirectCast(GroupBox2.Controls("VerticalProgressBar" & j.ToString), VerticalProgressBar.VerticalProgressBar).Value = 0
                        GroupBox2.Controls("lbcn" & j.ToString).Text = ""
                        GroupBox2.Controls("lbsn" & j.ToString).Text = ""
                    Next

                    _radar.ClearItem()


                    flagConn = False
                End If
            End If

        Catch ex As Exception

            ' Any exception in the poll, including a port read failure, calls InitCommand and
            ' skips the rest of this tick.
            InitCommand()

            Exit Sub

        End Try


    End Sub
End Class

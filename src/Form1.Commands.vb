' Handles the form's receiver commands and timers. Buttons write fixed or checksummed command text
' to SerialPort1, while other code fills strdata with what comes back and sets flags such as
' blFix. Restart buttons clear strdata, send a command, record the start type in intTTFF and
' enable CheckTimer. CheckTimer then hands over to CountSecTimer, which counts elapsed seconds in
' DisSec until blFix turns True. HZtimer and NMATimer resend a query on every tick until they can
' parse the matching reply out of strdata. A separate button turns a saved XML log into an HTML
' map page and opens it.
Imports System.Text
Imports System.IO
Imports System.Net.Mail
Imports System.Math
Imports System.Threading
Imports Blaney.Radar
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Structure TimeZoneInformation
        Public bias As Long
        Public StandardName As Byte
        Public StandardDate As Date
        Public StandardBias As Long
        Public DaylightName As Byte
        Public DaylightDate As Date
        Public DaylightBias As Long
    End Structure

    ''' <summary>
    ''' Reads the chosen XML log into a DataSet and uses only its first table. Each row's Lat and
    ''' Lon become one entry in a JavaScript array, and the polyline drawn through that array forms
    ''' the map. The page is written to Web\DataLogger.html under the current directory and passed
    ''' to Process.Start. No Try surrounds this, so a file that cannot be read as XML, or that
    ''' yields no table, raises out of the click handler.
    ''' </summary>
    Private Sub btnLOXShowLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLOXShowLog.Click
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then

            Dim LL As New LatLon2
            Dim logP As String = ""
            Dim TempLat As String = ""
            Dim TempLon As String = ""
            Dim strVal As String = ""
            Dim HtmlMap As String = ""

            Dim ds As New System.Data.DataSet
            Dim dt As System.Data.DataTable


            ds.ReadXml(OpenFileDialog2.FileName)

            dt = ds.Tables(0)


            HtmlMap = HtmlMap & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Strict//EN""  ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-strict.dtd"">" & vbCrLf
            HtmlMap = HtmlMap & "<html xmlns=""http://www.w3.org/1999/xhtml"" xmlns:v=""urn:schemas-microsoft-com:vml"">" & vbCrLf
            HtmlMap = HtmlMap & "<head>" & vbCrLf
            HtmlMap = HtmlMap & "<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8""/>" & vbCrLf
            HtmlMap = HtmlMap & "<style type=""text/css"">" & vbCrLf
            HtmlMap = HtmlMap & "   @import url(""http://www.google.com/uds/css/gsearch.css"");" & vbCrLf
            HtmlMap = HtmlMap & "   @import url(""http://www.google.com/uds/solutions/localsearch/gmlocalsearch.css"");" & vbCrLf
            HtmlMap = HtmlMap & "   v\:* {behavior:url(#default#VML);}" & vbCrLf
            HtmlMap = HtmlMap & "</style>" & vbCrLf
            HtmlMap = HtmlMap & "<title></title>" & vbCrLf
            HtmlMap = HtmlMap & "<script type=""text/javascript"" src=""http://maps.google.com/maps?file=api&amp;v=2""></script>" & vbCrLf
            HtmlMap = HtmlMap & "<script src=""http://www.google.com/uds/api?file=uds.js&amp;v=1.0"" type=""text/javascript""></script>" & vbCrLf
            HtmlMap = HtmlMap & "<script src=""http://www.google.com/uds/solutions/localsearch/gmlocalsearch.js"" type=""text/javascript""></script>" & vbCrLf
            HtmlMap = HtmlMap & "<script type=""text/javascript"">" & vbCrLf & vbCrLf
            HtmlMap = HtmlMap & "//****************************************************************************" & vbCrLf
            HtmlMap = HtmlMap & "//[Revision Date] * 2011-09-07" & vbCrLf
            HtmlMap = HtmlMap & "//[Description] * GoogleMap display" & vbCrLf
            HtmlMap = HtmlMap & "//****************************************************************************" & vbCrLf & vbCrLf & vbCrLf
            HtmlMap = HtmlMap & "    var map,divtag;" & vbCrLf
            HtmlMap = HtmlMap & "    var pts=[];" & vbCrLf
            HtmlMap = HtmlMap & "    function load() {" & vbCrLf
            HtmlMap = HtmlMap & "      if (GBrowserIsCompatible())  {" & vbCrLf
            HtmlMap = HtmlMap & vbTab & "    var mapOptions = {googleBarOptions : {style : ""new""}}" & vbCrLf
            HtmlMap = HtmlMap & "        divtag = document.getElementById(""map"");" & vbCrLf
            HtmlMap = HtmlMap & "        divtag.style.height = document.body.clientHeight-40;" & vbCrLf
            HtmlMap = HtmlMap & "        divtag.style.width = document.body.clientWidth-30;" & vbCrLf
            HtmlMap = HtmlMap & "        map = new GMap2(divtag,mapOptions);" & vbCrLf
            HtmlMap = HtmlMap & " " & vbTab & vbTab & "map.addControl(new GLargeMapControl());" & vbCrLf
            HtmlMap = HtmlMap & "        map.addControl(new GMapTypeControl());" & vbCrLf
            ' This fixed centre stays in place unless a row with index 1 carries a position, in
            ' which case loadData recentres the map on it.
            HtmlMap = HtmlMap & "        map.setCenter(new GLatLng(23.118708,120.274017), 15);" & vbCrLf
            HtmlMap = HtmlMap & "        loadData();" & vbCrLf
            HtmlMap = HtmlMap & "      }" & vbCrLf
            HtmlMap = HtmlMap & "    }" & vbCrLf & vbCrLf & vbCrLf

            HtmlMap = HtmlMap & vbTab & "function loadData() {" & vbCrLf

            Dim j As Integer = 0
            ' With an empty table jMax is -1, so the loop never runs and loadData only adds a
            ' polyline over an empty pts array.
            Dim jMax As Integer = dt.Rows.Count - 1
            Dim i As Integer = 0
            Dim ColumnsName As String = ""

            For j = 0 To jMax
                ' Keeps the window painting and responding during a long log, but it also lets
                ' other events, including another click, run in the middle of this loop.
                Application.DoEvents()

                logP = logP & "Count: [<b>" & j + 1 & "</b>]<br><br>"
                ' The upper bound stops one short of the last column, so the last column of the
                ' table is never examined.
                For i = 0 To dt.Columns.Count - 2
                    ColumnsName = dt.Columns(i).ColumnName
                    ' Every named branch appends the same "Name: value<br>" text; only Lat and Lon
                    ' also capture the value. Columns with any other name are passed over.
                    If ColumnsName = "UTC" Then
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    ElseIf ColumnsName = "FixType" Then
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    ElseIf ColumnsName = "Lat" Then
                        TempLat = dt.Rows(j)(i).ToString
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    ElseIf ColumnsName = "Lon" Then
                        TempLon = dt.Rows(j)(i).ToString
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    ElseIf ColumnsName = "HGT" Then
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    ElseIf ColumnsName = "Speed" Then
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    ElseIf ColumnsName = "Track" Then
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    ElseIf ColumnsName = "HDOP" Then
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    ElseIf ColumnsName = "SVinUsed" Then
                        logP = logP & dt.Columns(i).ColumnName & ": " & dt.Rows(j)(i).ToString & "<br>"
                    End If
                Next

                ' TempLat and TempLon are not cleared between rows, so a row without its own Lat
                ' or Lon reuses the last captured values. For j = 3 with Lat "22.99" and Lon
                ' "120.21", the line emitted is pts[3] = new GLatLng(22.99, 120.21);. The array
                ' index follows j, so rows before the first position leave empty slots.
                If (TempLat.Length > 0 And TempLon.Length > 0) Then

                    If j = 1 Then
                        HtmlMap = HtmlMap & "        map.setCenter(new GLatLng(" & TempLat & ", " & TempLon & "), 15); " & vbCrLf
                    End If
                    HtmlMap = HtmlMap & "        pts[" & j & "] = new GLatLng(" & TempLat & ", " & TempLon & ");" & vbCrLf
                End If

            Next


            Dim g As Integer = 0
            Dim encoder As New ClassEncodePolyline
            strVal = encoder.EncodeLatLong(LL)
            While True

                If strVal.IndexOf("\", g) > 0 Then
                    g = strVal.IndexOf("\", g)
                    strVal = strVal.Insert(g, "\")
                    g = g + 2
                Else
                    Exit While
                End If
            End While

            ' Closes loadData by drawing a 4-pixel green line through every point collected above.
            HtmlMap = HtmlMap & vbTab & "    map.addOverlay(new GPolyline(pts,""#00FF00"",4));" & vbCrLf
            HtmlMap = HtmlMap & "    }" & vbCrLf & vbCrLf & vbCrLf
            HtmlMap = HtmlMap & vbTab & "function createMarker(point,valueNSAT) {" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "var myIcon = new GIcon(G_DEFAULT_ICON); " & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "myIcon.iconSize = new GSize(20, 20); " & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "myIcon.shadowSize = new GSize(20, 20); " & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "myIcon.image = ""http://maps.google.com/mapfiles/kml/pal4/icon62.png""" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "markerOptions = { icon:myIcon };" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "var marker = new GMarker(point, markerOptions); " & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "GEvent.addListener(marker, ""click"", function() {" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "if (valueNSAT > 10){" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & vbTab & "var tabs = [new GInfoWindowTab(""Info"", ""<div style='width:1000px'>"" + html + ""</div>"")]; }" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "else if (valueNSAT > 8){" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & vbTab & "var tabs = [new GInfoWindowTab(""Info"", ""<div style='width:700px'>"" + html + ""</div>"")]; }" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "else {" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & vbTab & "var tabs = [new GInfoWindowTab(""Info"", ""<div style='width:500px'>"" + html + ""</div>"")]; }" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "marker.openInfoWindowHtml(tabs);" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "});" & vbCrLf
            HtmlMap = HtmlMap & vbTab & vbTab & "return marker; }" & vbCrLf & vbCrLf & vbCrLf
            HtmlMap = HtmlMap & vbTab & "function addEncodedPolyline(xencoded,xlevel) {" & vbCrLf
            HtmlMap = HtmlMap & "        " & vbTab & "polyline = new GPolyline.fromEncoded(" & vbCrLf
            HtmlMap = HtmlMap & "            {" & vbCrLf
            HtmlMap = HtmlMap & "                color:""#9900FF""," & vbCrLf
            HtmlMap = HtmlMap & "                opacity: 0.6," & vbCrLf
            HtmlMap = HtmlMap & "                weight: 6," & vbCrLf
            HtmlMap = HtmlMap & "                points: xencoded," & vbCrLf
            HtmlMap = HtmlMap & "                levels: xlevel," & vbCrLf
            HtmlMap = HtmlMap & "                zoomFactor: 32," & vbCrLf
            HtmlMap = HtmlMap & "                numLevels: 4" & vbCrLf
            HtmlMap = HtmlMap & "            });" & vbCrLf
            HtmlMap = HtmlMap & "            map.addOverlay(polyline);" & vbCrLf
            HtmlMap = HtmlMap & "    }" & vbCrLf
            HtmlMap = HtmlMap & vbTab & "function resize() {" & vbCrLf
            HtmlMap = HtmlMap & "        divtag.style.height = document.body.clientHeight;" & vbCrLf
            HtmlMap = HtmlMap & "        divtag.style.width = document.body.clientWidth-50;" & vbCrLf
            HtmlMap = HtmlMap & "    }" & vbCrLf
            HtmlMap = HtmlMap & "      //]]>" & vbCrLf
            HtmlMap = HtmlMap & "    </script>" & vbCrLf
            HtmlMap = HtmlMap & "  </head>" & vbCrLf
            ' load() runs when the page opens, GUnload when it closes, and resize() whenever the
            ' browser window changes size, which refits the map div to the window.
            HtmlMap = HtmlMap & "  <body onload=""load()"" onunload=""GUnload()"" onresize = ""resize()"" style=""font-family: Arial;border: 0 none;"">" & vbCrLf
            HtmlMap = HtmlMap & "    <div id=""map"" style=""width: 1000px; height: 630px""></div>" & vbCrLf
            HtmlMap = HtmlMap & "      </body>" & vbCrLf
            HtmlMap = HtmlMap & "</html>" & vbTab & vbCrLf
            HtmlMap = HtmlMap & vbCrLf

            ' CreateDirectory does not fail when Web already exists, so repeated runs reuse the
            ' folder.
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.CurrentDirectory & "\Web")

            ' Passing False overwrites the page, so each run replaces the previous map.
            My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.CurrentDirectory & "\Web\DataLogger.html", HtmlMap, False)

            System.Diagnostics.Process.Start(My.Computer.FileSystem.CurrentDirectory & "\Web\DataLogger.html")


        End If
    End Sub

    ''' <summary>
    ''' Stops the first-fix counter before changing power mode. WriteLine also appends the port's
    ''' NewLine after the explicit vbCrLf, so the receiver sees that extra terminator too.
    ''' </summary>
    Private Sub btnStandby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandby.Click
        If SerialPort1.IsOpen Then
            CountSecTimer.Enabled = False
            PowerSavingMode = 1
            lbCmd1.Text = "Standby Mode Cmd: " & CmdStandbyMode
            SerialPort1.WriteLine(CmdStandbyMode & vbCrLf)
        End If
    End Sub


    Private Sub btnPeriodicSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodicSet.Click
        If SerialPort1.IsOpen Then
            CountSecTimer.Enabled = False
            PowerSavingMode = 2
            Dim CmdCMDTRX As String = ""
            ' Builds the sentence body from the four number boxes. With values 1, 2, 3 and 4 this
            ' gives "PMTK225,1,1,2,3,4", which the next line wraps as "$" + body + "*" +
            ' CheckSum(body).
            CmdCMDTRX = "PMTK225,1," & num1.Value.ToString & "," & num2.Value.ToString & "," & num3.Value.ToString & "," & num4.Value.ToString
            CmdCMDTRX = "$" & CmdCMDTRX & "*" & CheckSum(CmdCMDTRX)

            lbCmd2.Text = "Periodic Mode Cmd: " & CmdCMDTRX

            SerialPort1.WriteLine(CmdCMDTRX & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as btnPeriodicSet_Click, using num5 to num8, but leaves
    ''' PowerSavingMode unchanged and writes to the same lbCmd2 label.
    ''' </summary>
    Private Sub btnPeriodicEPH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodicEPH.Click
        If SerialPort1.IsOpen Then
            CountSecTimer.Enabled = False
            Dim CmdCMDTRX As String = ""
            CmdCMDTRX = "PMTK223,1," & num5.Value.ToString & "," & num6.Value.ToString & "," & num7.Value.ToString & "," & num8.Value.ToString
            CmdCMDTRX = "$" & CmdCMDTRX & "*" & CheckSum(CmdCMDTRX)

            lbCmd2.Text = "Periodic EPH Receiver Cmd: " & CmdCMDTRX

            SerialPort1.WriteLine(CmdCMDTRX & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' PowerSavingMode becomes 3 even when neither RadioButton3 nor RadioButton4 is checked; in
    ''' that case nothing is sent.
    ''' </summary>
    Private Sub btnALSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnALSet.Click
        If (SerialPort1.IsOpen) Then
            CountSecTimer.Enabled = False
            PowerSavingMode = 3
            If RadioButton3.Checked = True Then
                lbCmd3.Text = "AlwaysLocate Mode On Cmd: " & CmdALModeStandby
                SerialPort1.WriteLine(CmdALModeStandby & vbCrLf)
            ElseIf RadioButton4.Checked = True Then
                lbCmd3.Text = "AlwaysLocate Mode Off Cmd: " & CmdALModeGoback
                SerialPort1.WriteLine(CmdALModeGoback & vbCrLf)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds 0.1 to DisSec on each tick, so the shown value tracks real seconds only when the
    ''' interval is 100 ms. After 25 ticks of a hot start the label reads "Hot Start:" followed by
    ''' "2.5 sec(s)", because "##0.0" keeps one decimal. An intTTFF outside 1 to 4 leaves the prefix
    ''' empty. Once DisSec passes 1000 the timer is disabled, but that tick still adds and displays.
    ''' </summary>
    Private Sub CountSecTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CountSecTimer.Tick
        If (SerialPort1.IsOpen) Then
            Dim msg As String = ""
            If DisSec > 1000 Then
                CountSecTimer.Enabled = False
            End If
            If blFix = False Then
                Select Case intTTFF
                    Case 1
                        msg = "Cold Start: " & vbCrLf & "    "
                    Case 2
                        msg = "Warm Start: " & vbCrLf & "    "
                    Case 3
                        msg = "Hot Start: " & vbCrLf & "    "
                    Case 4
                        msg = "Factory Reset: " & vbCrLf & "    "
                End Select
                DisSec += 0.1
                lbSec.Text = msg & Format(DisSec, "##0.0") & " sec(s)"
            Else
                CountSecTimer.Enabled = False
                DisSec = 0
            End If

        End If
    End Sub


    ''' <summary>
    ''' Clears strdata so that no text from before the restart is matched. intTTFF picks the label
    ''' CountSecTimer shows, and CheckTimer starts the count.
    ''' </summary>
    Private Sub btnCold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCold.Click
        If SerialPort1.IsOpen Then
            CountSecTimer.Enabled = False
            strdata = ""
            SerialPort1.WriteLine(CmdColdStart & vbCrLf)
            intTTFF = 1
            CheckTimer.Enabled = True
        End If
    End Sub

    Private Sub btnWarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarm.Click
        If SerialPort1.IsOpen Then
            CountSecTimer.Enabled = False
            strdata = ""
            SerialPort1.WriteLine(CmdWarmStart & vbCrLf)
            intTTFF = 2
            CheckTimer.Enabled = True
        End If
    End Sub

    Private Sub btnHot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHot.Click
        If SerialPort1.IsOpen Then
            CountSecTimer.Enabled = False
            strdata = ""
            SerialPort1.WriteLine(CmdHotStart & vbCrLf)
            ' Only the hot start clears blFix here. For the cold, warm and factory paths,
            ' CheckTimer starts the count only if blFix is already False.
            blFix = False
            intTTFF = 3
            CheckTimer.Enabled = True
        End If
    End Sub

    Private Sub btnFR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFR.Click
        If SerialPort1.IsOpen Then
            CountSecTimer.Enabled = False
            strdata = ""
            SerialPort1.WriteLine(CmdFactoryReset & vbCrLf)
            intTTFF = 4
            CheckTimer.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' AICMode records which command was last sent (1 enable, 2 disable). With neither radio button
    ''' checked, only strdata is cleared.
    ''' </summary>
    Private Sub btnAIC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAIC.Click
        If (SerialPort1.IsOpen) Then
            strdata = ""
            If RadioButton5.Checked = True Then
                lbCmd4.Text = "Enable AIC function Cmd: " & CmdAICEnable
                SerialPort1.WriteLine(CmdAICEnable & vbCrLf)
                AICMode = 1
            ElseIf RadioButton6.Checked = True Then
                lbCmd4.Text = "Disable AIC function Cmd: " & CmdAICDisable
                SerialPort1.WriteLine(CmdAICDisable & vbCrLf)
                AICMode = 2
            End If
        End If
    End Sub

    Private Sub btnEASY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEASY.Click
        If (SerialPort1.IsOpen) Then
            strdata = ""
            If RadioButton7.Checked = True Then
                lbCmd6.Text = "Enable EASY function Cmd: " & CmdEASyEnable
                SerialPort1.WriteLine(CmdEASyEnable & vbCrLf)
            ElseIf RadioButton8.Checked = True Then
                lbCmd6.Text = "Disable EASY function Cmd: " & CmdEASyDisable
                SerialPort1.WriteLine(CmdEASyDisable & vbCrLf)
            End If
        End If
    End Sub

    Private Sub btnEASYQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEASYQuery.Click
        If SerialPort1.IsOpen Then
            strdata = ""
            ' These labels are disabled before the query goes out; nothing in this handler turns
            ' them back on.
            lbJ1.Enabled = False
            lbJ2.Enabled = False
            lbJ3.Enabled = False
            lbJ4.Enabled = False
            lbCmd6.Text = "Query EASY Status Cmd: " & CmdEASyQuery
            SerialPort1.WriteLine(CmdEASyQuery & vbCrLf)
        End If
    End Sub


    ''' <summary>
    ''' The button toggles between states. The first click asks for a path and creates an empty file
    ''' there, truncating any existing one, so LogNMEA can append to it. The second click clears
    ''' blLogNEMA and the path. Cancelling the dialog leaves logging off.
    ''' </summary>
    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click
        If SerialPort1.IsOpen Then
            If blLogNEMA = False Then
                If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
                    btnLog.Text = "Logging..."
                    btnLog.ForeColor = Color.Red
                    blLogNEMA = True
                    strFilePath = SaveFileDialog1.FileName
                    logFile = File.Create(strFilePath)
                    logFile.Close() 'Close the File Once its Created.
                End If
            Else
                btnLog.Text = "Log NMEA"
                btnLog.ForeColor = Color.Black
                blLogNEMA = False
                strFilePath = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the file in append mode, writes one line, then flushes and closes it. Because each
    ''' call reopens the file, every message reaches the disk before the call returns.
    ''' </summary>
    Private Sub LogNMEA(ByVal Msg As String, ByVal FilePath As String)
        Dim objStreamWriter As StreamWriter
        objStreamWriter = New StreamWriter(FilePath, True)
        objStreamWriter.WriteLine(Msg)
        objStreamWriter.Flush()
        objStreamWriter.Close()
    End Sub

    ''' <summary>
    ''' Runs once per restart while blFix is False. It clears the satellite display and DisSec, then
    ''' disables itself and enables CountSecTimer. If blFix is True, it stays enabled and checks
    ''' again on its next tick.
    ''' </summary>
    Private Sub CheckTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckTimer.Tick
        If SerialPort1.IsOpen Then
            If blFix = False Then
                lbSec.Text = ""
                InitSNR()
                _radar.ClearItem()
                DisSec = 0
                CheckTimer.Enabled = False
                CountSecTimer.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends Cmd400 on every tick until a "PMTK500" reply with a "*" appears in strdata. InStr is
    ''' 1-based, so using its result as a 0-based start skips the leading "P". Once a reply is
    ''' parsed the timer turns itself off.
    ''' </summary>
    Private Sub HZtimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HZtimer.Tick

        Dim StartPST As Integer
        Dim EndPST As Integer

        Dim Fields() As String

        Try
            If SerialPort1.IsOpen Then

                SerialPort1.WriteLine(Cmd400 & vbCrLf)

                If InStr(strdata, "PMTK500") > 0 Then

                    StartPST = InStr(strdata, "PMTK500")
                    If strdata.IndexOf("*", StartPST) > 0 Then
                        EndPST = strdata.IndexOf("*", StartPST)
                        ' For a reply "$PMTK500,1000,0,0,0,0*..." the text between the start and
                        ' "*" is "MTK500,1000,0,0,0,0". Split gives
                        ' {"MTK500","1000","0","0","0","0"}, so Fields(1) is 1000. A reply with no
                        ' comma has no element 1 and ends up in the Catch.
                        Fields = Split(strdata.Substring(StartPST, EndPST - StartPST), ",")

                        ' Val("1000") is 1000. Any value other than 1000 or 100 leaves both
                        ' intervals unchanged, but the timer is still disabled below.
                        If Val(Fields(1)) = 1000 Then ' 1Hz
                            Timer1.Interval = 100   '1HZ
                            Timer2.Interval = 1000  '1HZ
                        ElseIf Val(Fields(1)) = 100 Then '10Hz
                            Timer1.Interval = 50   '10HZ
                            Timer2.Interval = 100  '10HZ
                        End If
                        HZtimer.Enabled = False
                    End If

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Uses the same resend-and-parse loop as HZtimer_Tick, this time for a "PMTK514" reply. Any
    ''' exception, including one thrown by a reply with too few fields, is discarded, and the next
    ''' tick tries again.
    ''' </summary>
    Private Sub NMATimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NMATimer.Tick

        Dim StartPST As Integer
        Dim EndPST As Integer

        Dim Fields() As String

        Try
            If SerialPort1.IsOpen Then

                SerialPort1.WriteLine(CmdQueryNMAformat & vbCrLf)
                If InStr(strdata, "PMTK514") > 0 Then

                    StartPST = InStr(strdata, "PMTK514")
                    If strdata.IndexOf("*", StartPST) > 0 Then
                        EndPST = strdata.IndexOf("*", StartPST)
                        ' For strdata holding "$PMTK514,0,1,1,1,1,5*..." the split is
                        ' {"MTK514","0","1","1","1","1","5"}, so Fields(4) and Fields(5) are both
                        ' "1" and both flags become True. Non-numeric or empty text gives Val 0,
                        ' which sets a flag to False.
                        Fields = Split(strdata.Substring(StartPST, EndPST - StartPST), ",")

                        If Val(Fields(5)) = 0 Then
                            flagGSA = False
                        Else
                            flagGSA = True
                        End If

                        If Val(Fields(4)) = 0 Then
                            flagGGA = False
                        Else
                            flagGGA = True
                        End If

                        NMATimer.Enabled = False
                    End If

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class

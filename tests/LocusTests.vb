Imports System.Data

''' <summary>The LOCUS tab: status, start, stop and erase against the receiver stand-in; Save, Parse and Map.</summary>
Public Class LocusTests

    <Fact>
    Public Sub Query_FillsTheLoggerStatus()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            rig.Click(f.btnLOXQuery)
            Assert.Equal("Query Status Cmd: $PMTK183*38", f.lbCmd5.Text)
            Assert.True(Rig.Until(Function() f.lbSerial.Text = "1", 4))
            Assert.Equal("Overlap", f.lbType.Text)
            Assert.True(f.cbFix.Checked AndAlso f.cbInterval.Checked AndAlso Not f.cbAL.Checked AndAlso Not f.cbDistance.Checked)
            Assert.Equal("1 sec(s)", f.lbInterval.Text)
            Assert.Equal("Racing", f.lbContent.Text)
            Assert.True(f.cbTRK.Checked AndAlso Not f.cbHDOP.Checked AndAlso Not f.cbNSAT.Checked)
            Assert.Equal("Stop", f.lbStatus.Text)
            Assert.Equal("Start Log", f.btnLOXStatus.Text)
            Assert.Equal("0", f.lbNumber.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The query comes first so the toggle button has a known Start Log caption before it is
    ''' clicked, because the same button sends either the start or the stop command.
    ''' </summary>
    <Fact>
    Public Sub StartStopAndErase_ChangeWhatTheLoggerHolds()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            rig.Click(f.btnLOXQuery)
            Assert.True(Rig.Until(Function() f.btnLOXStatus.Text = "Start Log", 4))
            rig.Click(f.btnLOXStatus)
            Assert.Equal("Start Log Cmd: $PMTK185,0*22", f.lbCmd5.Text)
            Assert.True(Rig.Until(Function() f.lbStatus.Text = "Start" AndAlso Val(f.lbNumber.Text) >= 2, 6))
            rig.Click(f.btnLOXStatus)
            Assert.Equal("Stop Log Cmd: $PMTK185,1*23", f.lbCmd5.Text)
            Assert.True(Rig.Until(Function() f.lbStatus.Text = "Stop", 4))
            ' The count is taken after Stop, and two more seconds are pumped, to check that the
            ' record count no longer grows.
            Dim logged As String = f.lbNumber.Text
            Rig.Pump(2)
            Assert.Equal(logged, f.lbNumber.Text)

            ' Erase first asks for confirmation through a message box that the rig records and
            ' answers. The erase command appearing right after shows the answer let it go ahead,
            ' and the count then falls to 0.
            rig.Click(f.btnLOXErase)
            Assert.Contains("Are you sure to Erase?", rig.Messages)
            Assert.Equal("EraseFlash Cmd: $PMTK184,1*22", f.lbCmd5.Text)
            Assert.True(Rig.Until(Function() f.lbNumber.Text = "0", 4))
        End Using
    End Sub

    ''' <summary>
    ''' Save opens Form2 and downloads the logger's flash into a bin file, with FileAnswer answering
    ''' the save dialog. The file is then parsed so its rows can be matched against the count the
    ''' form showed.
    ''' </summary>
    <Fact>
    Public Sub Save_DownloadsTheLoggedRecordsIntoABinFile()
        Using rig As New Rig()
            Dim f = rig.Form
            rig.Connect()
            rig.Click(f.btnLOXQuery)
            Assert.True(Rig.Until(Function() f.btnLOXStatus.Text = "Start Log", 4))
            rig.Click(f.btnLOXStatus)
            ' At least three records are logged so the parsed file has more than one row to count.
            Assert.True(Rig.Until(Function() Val(f.lbNumber.Text) >= 3, 8))
            rig.Click(f.btnLOXStatus)
            Assert.True(Rig.Until(Function() f.lbStatus.Text = "Stop", 4))
            Dim logged As Integer = CInt(f.lbNumber.Text)

            rig.Click(f.btnLOXSave)
            Assert.True(rig.Form2.Visible)
            ' FileAnswer is set only after Form2 appears and before Download, since it is the path
            ' the download's save dialog returns.
            rig.FileAnswer = Path.Combine(rig.Dir, "LOCUS_DataLogger.bin")
            rig.Form2.btnDownload.PerformClick()
            Dim bin() As Byte = File.ReadAllBytes(rig.FileAnswer)
            Assert.Equal(4096, bin.Length)
            Assert.Equal(127UI, BitConverter.ToUInt32(bin, 2))
            Assert.True(f.Timer1.Enabled AndAlso f.Timer2.Enabled)

            rig.Form2.Locus_Parser_Start(rig.FileAnswer)
            Dim rows = ReadRows(Path.Combine(rig.Dir, "LOCUS_DataLogger.xml"))
            Assert.Equal(logged, rows.Count)
            Assert.StartsWith("25.03", CStr(rows(0)("Lat")))
        End Using
    End Sub

    ''' <summary>
    ''' Parse is driven through btnLOXParse with no receiver, and FileAnswer supplies the file it
    ''' opens. Two Racing records give two rows.
    ''' </summary>
    <Fact>
    Public Sub Parse_WritesAnXmlRowForEachRecord()
        Using rig As New Rig(receiver:=False)
            Dim bin As String = Path.Combine(rig.Dir, "log.bin")
            File.WriteAllBytes(bin, Sector(127, Record127(1765800000, 25.5F, 121.25F, 45, 18, 90), Record127(1765800001, -33.75F, -70.5F, -3, 0, 359)))
            rig.FileAnswer = bin
            rig.Click(rig.Form.btnLOXParse)
            Dim rows = ReadRows(Path.Combine(rig.Dir, "LOCUS_DataLogger.xml"))
            Assert.Equal(2, rows.Count)
            ' Columns keep this fixed order whatever the content bits. A field missing from the
            ' record stays empty, as HDOP and SVinUsed do in items 8 and 9 of the next check.
            Assert.Equal({"UTC", "FixType", "Lat", "Lon", "HGT", "Speed", "Track", "HDOP", "SVinUsed", "Checksum"}, rows(0).Table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
            ' UTC seconds are shown as yyyy/MM/dd HH:mm:ss, latitude and longitude with six
            ' decimals, and height, speed and track as whole numbers, negative values included.
            Assert.Equal({"2025/12/15 12:00:00", "1", "25.500000", "121.250000", "45", "18", "90", "", ""}, rows(0).ItemArray.Take(9).Select(Function(v) CStr(v)).ToArray())
            Assert.Equal({"2025/12/15 12:00:01", "1", "-33.750000", "-70.500000", "-3", "0", "359"}, rows(1).ItemArray.Take(7).Select(Function(v) CStr(v)).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' The Racing sector holds a good record, one with a broken checksum, another good one, 20
    ''' erased bytes and a record after them, and a Search sector follows. Only the two good Racing
    ''' records and the Search record are expected, so a bad checksum drops one record and blank
    ''' flash ends the sector.
    ''' </summary>
    <Fact>
    Public Sub Parser_SkipsBadChecksums_EndsASectorAtBlankFlash_AndReadsTheFieldsOfTheContentBits()
        Using rig As New Rig(receiver:=False)
            Dim bad() As Byte = Record127(1765800001, 1, 2, 3, 4, 5)
            ' Flipping the lowest bit of the trailing checksum byte breaks the XOR without
            ' changing the record's length, so the records after it keep their offsets.
            bad(bad.Length - 1) = bad(bad.Length - 1) Xor CByte(1)
            ' Twenty 0xFF bytes are exactly as long as one Racing record: 19 field bytes plus the
            ' checksum.
            Dim blank() As Byte = Enumerable.Repeat(CByte(&HFF), 20).ToArray()
            ' Search (5151): UTC, VALID, LAT, LON, HGT, HDOP, NSAT
            Dim search() As Byte = WithChecksum(BitConverter.GetBytes(1765800100UI), {CByte(2)}, BitConverter.GetBytes(10.0F), BitConverter.GetBytes(20.0F), BitConverter.GetBytes(CShort(7)), BitConverter.GetBytes(CUShort(125)), {CByte(9)})
            Dim bin As String = Path.Combine(rig.Dir, "rules.bin")
            File.WriteAllBytes(bin, Sector(127, Record127(1765800000, 1, 2, 3, 4, 5), bad, Record127(1765800002, 1, 2, 3, 4, 5), blank, Record127(1765800003, 1, 2, 3, 4, 5)).
                                    Concat(Sector(5151, search)).ToArray())
            rig.Form2.Locus_Parser_Start(bin)
            Dim rows = ReadRows(Path.Combine(rig.Dir, "LOCUS_DataLogger.xml"))
            ' The Search record's UTC 1765800100 is 100 seconds after the first record's
            ' 1765800000, hence 12:01:40 against 12:00:00.
            Assert.Equal({"2025/12/15 12:00:00", "2025/12/15 12:00:02", "2025/12/15 12:01:40"}, rows.Select(Function(r) CStr(r("UTC"))).ToArray())
            ' Under the Search bits, Speed and Track stay empty, the stored HDOP of 125 is shown
            ' as 1.25, and SVinUsed as 9.
            Assert.Equal({"2025/12/15 12:01:40", "2", "10.000000", "20.000000", "7", "", "", "1.25", "9"}, rows(2).ItemArray.Take(9).Select(Function(v) CStr(v)).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' A bin is parsed first. btnLOXShowLog then reads the XML named by FileAnswer, writes
    ''' Web/DataLogger.html under rig.Dir and opens it through Process.Start.
    ''' </summary>
    <Fact>
    Public Sub Map_WritesAPointForEachRecordIntoDataLoggerHtml()
        Using rig As New Rig(receiver:=False)
            Dim bin As String = Path.Combine(rig.Dir, "log.bin")
            File.WriteAllBytes(bin, Sector(127, Record127(1765800000, 25.5F, 121.25F, 45, 18, 90), Record127(1765800001, 25.75F, 121.5F, 45, 18, 90)))
            rig.Form2.Locus_Parser_Start(bin)
            rig.FileAnswer = Path.Combine(rig.Dir, "LOCUS_DataLogger.xml")
            ' The page is opened with Process.Start: an xdg-open of the test's own, first on PATH, records what it is given.
            Dim opener As String = Path.Combine(rig.Dir, "xdg-open")
            ' The stub writes its first argument and a newline to a text file beside itself. It
            ' has to be executable for the PATH lookup to run it, hence chmod.
            File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opener & ".txt""" & vbLf)
            Process.Start("chmod", "+x " & opener).WaitForExit()
            Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
            ' Putting rig.Dir first places the stub ahead of any system xdg-open. The Finally
            ' block restores PATH even if the click throws, so later tests see the normal search
            ' path.
            Environment.SetEnvironmentVariable("PATH", rig.Dir & ":" & oldPath)
            Try
                rig.Click(rig.Form.btnLOXShowLog)
            Finally
                Environment.SetEnvironmentVariable("PATH", oldPath)
            End Try
            ' The page may be opened after the click returns, so the test waits until the text
            ' file ends with the newline echo writes, which means the whole path is there.
            Assert.True(Rig.Until(Function() File.Exists(opener & ".txt") AndAlso File.ReadAllText(opener & ".txt").EndsWith(vbLf), 5), "the page never reached xdg-open")
            Assert.Equal(Path.Combine(rig.Dir, "Web", "DataLogger.html"), File.ReadAllText(opener & ".txt").Trim())
            Dim html As String = File.ReadAllText(Path.Combine(rig.Dir, "Web", "DataLogger.html"))
            ' Each record becomes one pts entry with six-decimal coordinates. The absence of
            ' pts[2] shows that no point is added beyond the two records.
            Assert.Contains("pts[0] = new GLatLng(25.500000, 121.250000);", html)
            Assert.Contains("pts[1] = new GLatLng(25.750000, 121.500000);", html)
            Assert.DoesNotContain("pts[2]", html)
        End Using
    End Sub

    ''' <summary>
    ''' EncodeLatLong turns the points, in the order they were added, into one polyline string, and
    ''' this checks its output for three fixed points.
    ''' </summary>
    <Fact>
    Public Sub EncodeLatLong_GivesTheEncodedPolylineText()
        Dim points As New _3339_Tool.LatLon2
        points.Add(38.5, -120.2)
        points.Add(40.7, -120.95)
        points.Add(43.252, -126.453)
        Assert.Equal("_p~iF~ps|U_ulLnnqC_mqNvxq`@", New _3339_Tool.ClassEncodePolyline().EncodeLatLong(points))
    End Sub

    ''' <summary>
    ''' Reads the parser's XML into a DataSet and returns the first table's rows as a list, so tests
    ''' can count and index them.
    ''' </summary>
    Private Shared Function ReadRows(ByVal xml As String) As List(Of DataRow)
        Dim ds As New DataSet
        ds.ReadXml(xml)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ''' <summary>A 4096-byte flash sector: its header for these content bits, the records, then erased flash.</summary>
    Private Shared Function Sector(ByVal content As UInteger, ByVal ParamArray records()() As Byte) As Byte()
        ' Starts from 4096 bytes of 0xFF, standing for erased flash, then writes the two header
        ' bytes and the content bits at offset 2 in the machine's byte order. Records are copied
        ' back to back from offset 64, and records running past 4096 bytes make CopyTo throw.
        Dim s() As Byte = Enumerable.Repeat(CByte(&HFF), 4096).ToArray()
        s(0) = 0
        s(1) = &HA
        BitConverter.GetBytes(content).CopyTo(s, 2)
        Dim at As Integer = 64
        For Each r In records
            r.CopyTo(s, at)
            at += r.Length
        Next
        Return s
    End Function

    ''' <summary>A Racing (127) record: UTC, VALID 1, LAT, LON, HGT, SPD, TRK, with its checksum.</summary>
    Private Shared Function Record127(ByVal utc As UInteger, ByVal lat As Single, ByVal lon As Single, ByVal hgt As Short, ByVal spd As UShort, ByVal trk As UShort) As Byte()
        ' Packs the fields with BitConverter in the order UTC, VALID, LAT, LON, HGT, SPD, TRK, 19
        ' bytes in all; WithChecksum then adds one byte, making 20.
        Return WithChecksum(BitConverter.GetBytes(utc), {CByte(1)}, BitConverter.GetBytes(lat), BitConverter.GetBytes(lon), BitConverter.GetBytes(hgt), BitConverter.GetBytes(spd), BitConverter.GetBytes(trk))
    End Function

    ''' <summary>
    ''' Concatenates the parts and appends the XOR of all their bytes, so the XOR over the whole
    ''' result, checksum included, is 0. With no bytes at all, the checksum byte is 0.
    ''' </summary>
    Private Shared Function WithChecksum(ByVal ParamArray parts()() As Byte) As Byte()
        Dim bytes As List(Of Byte) = parts.SelectMany(Function(p) p).ToList()
        bytes.Add(bytes.Aggregate(CByte(0), Function(a, b) a Xor b))
        Return bytes.ToArray()
    End Function
End Class

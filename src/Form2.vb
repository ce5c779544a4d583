Imports System.Globalization
Imports System.IO

''' <summary>
''' The LOCUS download window: reads the logger's flash from the receiver over Form1's port into a
''' .bin file, and turns such a file into LOCUS_DataLogger.xml.
''' </summary>
Public Class Form2

    ' LOCUS record fields in flash order: content bit, size in bytes, column name.
    Private Shared ReadOnly FieldBits() As Integer = {1, 2, 4, 8, 16, 32, 64, 1024, 4096}
    ''' <summary>
    ''' With every content bit set a record holds 4+1+4+4+2+2+2+2+1 = 22 bytes of fields, plus the
    ''' trailing checksum byte.
    ''' </summary>
    Private Shared ReadOnly FieldSizes() As Integer = {4, 1, 4, 4, 2, 2, 2, 2, 1}
    Private Shared ReadOnly FieldNames() As String = {"UTC", "FixType", "Lat", "Lon", "HGT", "Speed", "Track", "HDOP", "SVinUsed"}
    Private Const SectorSize As Integer = 4096
    ''' <summary>
    ''' Each sector starts with this many header bytes. The content bits are read from that header,
    ''' and records begin right after it.
    ''' </summary>
    Private Const HeaderSize As Integer = 64

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        If Not Form1.SerialPort1.IsOpen Then Exit Sub
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        btnDownload.Enabled = False
        ' RadioButton2 selects the full-data command. Either way the bytes come back through the
        ' same $PMTKLOX line format.
        Dim flash() As Byte = DownloadFlash(If(RadioButton2.Checked, Form1.CmdLOXDonwloadFullData, Form1.CmdLOXDonwloadData))
        ' On any failure DownloadFlash returns Nothing and has already put the reason in lblInfo,
        ' so no file is written.
        If flash IsNot Nothing Then
            File.WriteAllBytes(SaveFileDialog1.FileName, flash)
            lblInfo.Text = "Saved " & flash.Length & " bytes to " & Path.GetFileName(SaveFileDialog1.FileName)
        End If
        btnDownload.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the dump command and collects the $PMTKLOX data lines up to $PMTKLOX,2. Form1's
    ''' timers stay paused meanwhile, so that this window alone reads the port.
    ''' </summary>
    Private Function DownloadFlash(ByVal command As String) As Byte()
        Dim port As System.IO.Ports.SerialPort = Form1.SerialPort1
        Dim oldTimeout As Integer = port.ReadTimeout
        Dim flash As New MemoryStream
        Dim total As Integer = 0
        Dim received As Integer = 0

        ' If Timer2 kept running, it would read and parse from the same port, and its own commands
        ' would mix with the dump.
        Form1.Timer1.Enabled = False
        Form1.Timer2.Enabled = False
        Try
            lblInfo.Text = "Reading LOCUS data..."
            PBar1.Value = 0
            port.ReadTimeout = 5000
            ' Dropping buffered NMEA text first means ReadLine starts on fresh output. A gap
            ' longer than the 5 s timeout makes ReadLine throw, and the Catch ends the download.
            port.DiscardInBuffer()
            port.WriteLine(command & vbCrLf)
            Do
                Dim line As String = port.ReadLine().Trim()
                Dim star As Integer = line.LastIndexOf("*"c)
                ' NMEA sentences can arrive during the dump. They and any line without a "*" are
                ' passed over.
                If Not line.StartsWith("$PMTKLOX,") OrElse star < 0 Then Continue Do
                ' body lies between "$" and "*", the span the checksum covers. Both sides are
                ' parsed as hex numbers, so letter case does not matter.
                Dim body As String = line.Substring(1, star - 1)
                If Convert.ToInt32(line.Substring(star + 1), 16) <> Convert.ToInt32(Form1.CheckSum(body), 16) Then Continue Do

                Dim fields() As String = body.Split(","c)
                ' Type 0 gives the line count, type 1 carries data and type 2 ends the dump.
                Select Case fields(1)
                    Case "0"
                        total = CInt(fields(2))
                    Case "1"
                        ' A data line holds 24 words of 8 hex digits, which is 96 bytes, at slot
                        ' fields(2). Slot 5 therefore lands at byte 480. Lines can come in any
                        ' order, and an unfilled gap below the end reads as zero.
                        flash.Position = CLng(fields(2)) * 96
                        For i As Integer = 3 To fields.Length - 1
                            For b As Integer = 0 To 3
                                flash.WriteByte(Convert.ToByte(fields(i).Substring(b * 2, 2), 16))
                            Next
                        Next
                        received += 1
                        ' 30 of 120 lines gives 25. Without a type 0 line, total stays 0 and the
                        ' bar is left alone.
                        If total > 0 Then PBar1.Value = received * 100 \ total
                        Application.DoEvents()
                    Case "2"
                        Exit Do
                End Select
            Loop
            ' A line dropped for its checksum leaves received short, and the whole download is
            ' refused. When total is 0 this check always passes.
            If received < total Then
                lblInfo.Text = "Download error: " & received & " of " & total & " lines"
                Return Nothing
            End If
            PBar1.Value = 100
            Return flash.ToArray()
        Catch ex As Exception
            lblInfo.Text = "Download error: " & ex.Message
            Return Nothing
        Finally
            port.ReadTimeout = oldTimeout
            Form1.Timer1.Enabled = True
            Form1.Timer2.Enabled = True
        End Try
    End Function

    ''' <summary>
    ''' Decodes a LOCUS .bin sector by sector and writes its records to LOCUS_DataLogger.xml beside
    ''' it, a row a record. A record whose checksum fails is skipped; a record of all 0xFF ends its
    ''' sector. The fields come from the sector's content bits; a field that they lack stays empty.
    ''' </summary>
    Public Sub Locus_Parser_Start(ByVal binPath As String)
        Dim data() As Byte = File.ReadAllBytes(binPath)
        Dim ds As New DataSet("LOCUS")
        Dim dt As DataTable = ds.Tables.Add("Record")
        For Each name As String In FieldNames
            dt.Columns.Add(name, GetType(String))
        Next
        dt.Columns.Add("Checksum", GetType(String))

        ' Only whole sectors are read. An 8192-byte file gives sectors at 0 and 4096, and trailing
        ' bytes short of a full sector are ignored.
        For sector As Integer = 0 To data.Length - SectorSize Step SectorSize
            ' A first byte of 0xFF marks an erased sector.
            If data(sector) = &HFF Then Continue For
            Dim content As UInteger = BitConverter.ToUInt32(data, sector + 2)
            ' size starts at 1 for the checksum byte. Content 31 gives 4+1+4+4+2+1 = 16 bytes a
            ' record.
            Dim size As Integer = 1
            For f As Integer = 0 To FieldBits.Length - 1
                If (content And FieldBits(f)) <> 0 Then size += FieldSizes(f)
            Next

            ' With 16-byte records this steps from 64 to 4080, keeping every record inside the
            ' sector.
            For rec As Integer = sector + HeaderSize To sector + SectorSize - size Step size
                Dim sum As Byte = 0
                Dim blank As Boolean = True
                For i As Integer = rec To rec + size - 1
                    If data(i) <> &HFF Then blank = False
                    ' The checksum byte is the XOR of all the record's other bytes.
                    If i < rec + size - 1 Then sum = sum Xor data(i)
                Next
                ' The first blank record ends this sector, and records after it are never read.
                If blank Then Exit For
                If sum <> data(rec + size - 1) Then Continue For

                Dim row As DataRow = dt.NewRow()
                Dim pos As Integer = rec
                For f As Integer = 0 To FieldBits.Length - 1
                    row(f) = ""
                    ' Present fields are packed in FieldBits order with no gaps, so pos advances
                    ' only past fields the content bits include.
                    If (content And FieldBits(f)) = 0 Then Continue For
                    row(f) = FieldText(f, data, pos)
                    pos += FieldSizes(f)
                Next
                row("Checksum") = data(rec + size - 1).ToString()
                dt.Rows.Add(row)
            Next
        Next

        ' The XML goes beside the .bin file and replaces any earlier one there.
        ds.WriteXml(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(binPath)), "LOCUS_DataLogger.xml"))
        lblInfo.Text = dt.Rows.Count & " records parsed"
    End Sub

    Private Shared Function FieldText(ByVal f As Integer, ByVal data() As Byte, ByVal pos As Integer) As String
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        Select Case FieldNames(f)
            Case "UTC"
                ' The four bytes count seconds from 1970-01-01. The invariant culture keeps "/" as
                ' a literal slash.
                Return New DateTime(1970, 1, 1).AddSeconds(BitConverter.ToUInt32(data, pos)).ToString("yyyy/MM/dd HH:mm:ss", inv)
            Case "FixType", "SVinUsed"
                Return data(pos).ToString(inv)
            Case "Lat", "Lon"
                Return CDbl(BitConverter.ToSingle(data, pos)).ToString("0.000000", inv)
            Case "HGT"
                Return BitConverter.ToInt16(data, pos).ToString(inv)
            Case "HDOP"
                ' HDOP is stored in hundredths, so 125 shows as "1.25".
                Return (BitConverter.ToUInt16(data, pos) / 100).ToString("0.00", inv)
            Case Else
                ' Speed and Track land here as unsigned 16-bit values.
                Return BitConverter.ToUInt16(data, pos).ToString(inv)
        End Select
    End Function
End Class

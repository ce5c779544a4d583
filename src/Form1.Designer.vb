Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim PerfChartPen51 As New SpPerfChart.ChartPen
        Dim PerfChartPen6 As SpPerfChart.ChartPen
        Dim PerfChartPen7 As SpPerfChart.ChartPen
        Dim PerfChartPen8 As SpPerfChart.ChartPen
        Dim PerfChartPen12 As New SpPerfChart.ChartPen
        Dim PerfChartPen13 As New SpPerfChart.ChartPen
        Dim PerfChartPen14 As New SpPerfChart.ChartPen
        Dim PerfChartPen15 As New SpPerfChart.ChartPen
        Dim PerfChartPen16 As New SpPerfChart.ChartPen
        Dim PerfChartPen17 As New SpPerfChart.ChartPen
        Dim PerfChartPen18 As New SpPerfChart.ChartPen
        Dim PerfChartPen19 As New SpPerfChart.ChartPen
        PerfChartPen6 = New SpPerfChart.ChartPen
        PerfChartPen7 = New SpPerfChart.ChartPen
        PerfChartPen8 = New SpPerfChart.ChartPen
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim CBlendItems1 As ProgBar.cBlendItems = New ProgBar.cBlendItems
        Dim CFocalPoints1 As ProgBar.cFocalPoints = New ProgBar.cFocalPoints
        Dim PerfChartPen23 As New SpPerfChart.ChartPen
        Dim PerfChartPen24 As New SpPerfChart.ChartPen
        Dim PerfChartPen25 As New SpPerfChart.ChartPen
        Dim PerfChartPen26 As New SpPerfChart.ChartPen
        Dim CBlendItems2 As ProgBar.cBlendItems = New ProgBar.cBlendItems
        Dim CFocalPoints2 As ProgBar.cFocalPoints = New ProgBar.cFocalPoints
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.lbSec = New System.Windows.Forms.Label
        Me.btnFR = New System.Windows.Forms.Button
        Me.btnHot = New System.Windows.Forms.Button
        Me.btnWarm = New System.Windows.Forms.Button
        Me.btnCold = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnLog = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.PerfChart1 = New SpPerfChart.PerfChart
        Me.btnStandby = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.lbCmd1 = New System.Windows.Forms.Label
        Me.lbStandyMode = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.num8 = New System.Windows.Forms.NumericUpDown
        Me.num7 = New System.Windows.Forms.NumericUpDown
        Me.num5 = New System.Windows.Forms.NumericUpDown
        Me.num6 = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.num4 = New System.Windows.Forms.NumericUpDown
        Me.Label28 = New System.Windows.Forms.Label
        Me.num3 = New System.Windows.Forms.NumericUpDown
        Me.btnPeriodicEPH = New System.Windows.Forms.Button
        Me.btnPeriodicSet = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.num1 = New System.Windows.Forms.NumericUpDown
        Me.num2 = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.PerfChart2 = New SpPerfChart.PerfChart
        Me.lbCmd2 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnALSet = New System.Windows.Forms.Button
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.PerfChart3 = New SpPerfChart.PerfChart
        Me.lbCmd3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.PBar1 = New ProgBar.ProgBarPlus
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lblExpDate = New System.Windows.Forms.Label
        Me.btnDownload = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.btnAIC = New System.Windows.Forms.Button
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.PerfChart4 = New SpPerfChart.PerfChart
        Me.Button7 = New System.Windows.Forms.Button
        Me.lbCmd4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lbContent = New System.Windows.Forms.Label
        Me.Pbar2 = New ProgBar.ProgBarPlus
        Me.cbNSAT = New System.Windows.Forms.CheckBox
        Me.cbHDOP = New System.Windows.Forms.CheckBox
        Me.cbTRK = New System.Windows.Forms.CheckBox
        Me.cbSPD = New System.Windows.Forms.CheckBox
        Me.cbHGT = New System.Windows.Forms.CheckBox
        Me.cbLON = New System.Windows.Forms.CheckBox
        Me.cbLAT = New System.Windows.Forms.CheckBox
        Me.cbValid = New System.Windows.Forms.CheckBox
        Me.cbUTC = New System.Windows.Forms.CheckBox
        Me.cbSpeed = New System.Windows.Forms.CheckBox
        Me.cbDistance = New System.Windows.Forms.CheckBox
        Me.cbInterval = New System.Windows.Forms.CheckBox
        Me.cbNormal = New System.Windows.Forms.CheckBox
        Me.cbFix = New System.Windows.Forms.CheckBox
        Me.cbAL = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbSpeed = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.lbDistance = New System.Windows.Forms.Label
        Me.lbType = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lbNumber = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbStatus = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lbSerial = New System.Windows.Forms.Label
        Me.lbInterval = New System.Windows.Forms.Label
        Me.lbCmd5 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnLOXQuery = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnLOXSave = New System.Windows.Forms.Button
        Me.btnLOXShowLog = New System.Windows.Forms.Button
        Me.btnLOXParse = New System.Windows.Forms.Button
        Me.btnLOXStatus = New System.Windows.Forms.Button
        Me.btnLOXErase = New System.Windows.Forms.Button
        Me.btnConnectComport = New System.Windows.Forms.Button
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.lbJ4 = New System.Windows.Forms.Label
        Me.lbJ3 = New System.Windows.Forms.Label
        Me.btnEASYQuery = New System.Windows.Forms.Button
        Me.btnEASY = New System.Windows.Forms.Button
        Me.lbJ2 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.lbJ1 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.lbCmd6 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbLon = New System.Windows.Forms.Label
        Me.lbLat = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbFixtype = New System.Windows.Forms.Label
        Me.lbTime = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbDate = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnConnect = New System.Windows.Forms.Button
        Me.lbbrate = New System.Windows.Forms.Label
        Me.lbcomport = New System.Windows.Forms.Label
        Me.CbBComPort = New System.Windows.Forms.ComboBox
        Me.CbBBaudrate = New System.Windows.Forms.ComboBox
        Me.VerticalProgressBar1 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar2 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar3 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar4 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar5 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar6 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar7 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar8 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar9 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar10 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar11 = New VerticalProgressBar.VerticalProgressBar
        Me.VerticalProgressBar12 = New VerticalProgressBar.VerticalProgressBar
        Me.lbcn7 = New System.Windows.Forms.Label
        Me.lbsn8 = New System.Windows.Forms.Label
        Me.lbcn6 = New System.Windows.Forms.Label
        Me.lbsn9 = New System.Windows.Forms.Label
        Me.lbcn5 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.lbcn8 = New System.Windows.Forms.Label
        Me.lbsn3 = New System.Windows.Forms.Label
        Me.lbcn4 = New System.Windows.Forms.Label
        Me.lbsn4 = New System.Windows.Forms.Label
        Me.lbcn3 = New System.Windows.Forms.Label
        Me.lbsn7 = New System.Windows.Forms.Label
        Me.lbcn9 = New System.Windows.Forms.Label
        Me.lbsn12 = New System.Windows.Forms.Label
        Me.lbcn2 = New System.Windows.Forms.Label
        Me.lbcn1 = New System.Windows.Forms.Label
        Me.lbsn10 = New System.Windows.Forms.Label
        Me.lbcn10 = New System.Windows.Forms.Label
        Me.lbsn5 = New System.Windows.Forms.Label
        Me.lbsn6 = New System.Windows.Forms.Label
        Me.lbcn11 = New System.Windows.Forms.Label
        Me.lbsn2 = New System.Windows.Forms.Label
        Me.lbsn11 = New System.Windows.Forms.Label
        Me.lbcn12 = New System.Windows.Forms.Label
        Me.lbsn1 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.VPB = New VerticalProgressBar.VerticalProgressBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.bkWork = New System.ComponentModel.BackgroundWorker
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.GetACKTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.CountSecTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.CheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HZtimer = New System.Windows.Forms.Timer(Me.components)
        Me.NMATimer = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.num8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(1, 127)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(628, 336)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.lbSec)
        Me.TabPage9.Controls.Add(Me.btnFR)
        Me.TabPage9.Controls.Add(Me.btnHot)
        Me.TabPage9.Controls.Add(Me.btnWarm)
        Me.TabPage9.Controls.Add(Me.btnCold)
        Me.TabPage9.Controls.Add(Me.Button5)
        Me.TabPage9.Controls.Add(Me.PictureBox1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 24)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(620, 308)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'lbSec
        '
        Me.lbSec.AutoSize = True
        Me.lbSec.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbSec.Font = New System.Drawing.Font("Calibri", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbSec.Location = New System.Drawing.Point(77, 195)
        Me.lbSec.Name = "lbSec"
        Me.lbSec.Size = New System.Drawing.Size(91, 29)
        Me.lbSec.TabIndex = 46
        Me.lbSec.Text = "Label39"
        Me.lbSec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFR
        '
        Me.btnFR.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnFR.Location = New System.Drawing.Point(150, 108)
        Me.btnFR.Name = "btnFR"
        Me.btnFR.Size = New System.Drawing.Size(115, 37)
        Me.btnFR.TabIndex = 45
        Me.btnFR.Text = "Factory Reset"
        Me.btnFR.UseVisualStyleBackColor = True
        '
        'btnHot
        '
        Me.btnHot.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnHot.Location = New System.Drawing.Point(30, 108)
        Me.btnHot.Name = "btnHot"
        Me.btnHot.Size = New System.Drawing.Size(115, 37)
        Me.btnHot.TabIndex = 45
        Me.btnHot.Text = "Hot Start"
        Me.btnHot.UseVisualStyleBackColor = True
        '
        'btnWarm
        '
        Me.btnWarm.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnWarm.Location = New System.Drawing.Point(150, 65)
        Me.btnWarm.Name = "btnWarm"
        Me.btnWarm.Size = New System.Drawing.Size(115, 37)
        Me.btnWarm.TabIndex = 45
        Me.btnWarm.Text = "Warm Start"
        Me.btnWarm.UseVisualStyleBackColor = True
        '
        'btnCold
        '
        Me.btnCold.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnCold.Location = New System.Drawing.Point(29, 65)
        Me.btnCold.Name = "btnCold"
        Me.btnCold.Size = New System.Drawing.Size(115, 37)
        Me.btnCold.TabIndex = 45
        Me.btnCold.Text = "Cold Start"
        Me.btnCold.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button5.Enabled = False
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button5.Location = New System.Drawing.Point(3, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(291, 300)
        Me.Button5.TabIndex = 44
        Me.Button5.Text = "TTFF"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(305, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 300)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.btnLog)
        Me.TabPage1.Controls.Add(Me.btnClear)
        Me.TabPage1.Controls.Add(Me.RichTextBox1)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(620, 308)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnLog
        '
        Me.btnLog.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnLog.Location = New System.Drawing.Point(309, 270)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(300, 27)
        Me.btnLog.TabIndex = 5
        Me.btnLog.Text = "Log NMEA"
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnClear.Location = New System.Drawing.Point(7, 270)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(300, 27)
        Me.btnClear.TabIndex = 5
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(-1, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(618, 260)
        Me.RichTextBox1.TabIndex = 4
        Me.RichTextBox1.Text = ""
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button6.Enabled = False
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button6.Location = New System.Drawing.Point(0, 266)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(617, 36)
        Me.Button6.TabIndex = 45
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.btnStandby)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.lbCmd1)
        Me.TabPage2.Controls.Add(Me.lbStandyMode)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(620, 308)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PerfChart1)
        Me.GroupBox6.Location = New System.Drawing.Point(0, 180)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(614, 82)
        Me.GroupBox6.TabIndex = 47
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Power"
        '
        'PerfChart1
        '
        Me.PerfChart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PerfChart1.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.PerfChart1.Location = New System.Drawing.Point(3, 19)
        Me.PerfChart1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PerfChart1.Name = "PerfChart1"
        Me.PerfChart1.PerfChartStyle.AntiAliasing = True

        PerfChartPen51.Color = System.Drawing.Color.LightGreen
        PerfChartPen51.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        PerfChartPen51.Width = 1.0!
        Me.PerfChart1.PerfChartStyle.AvgLinePen = PerfChartPen51
        Me.PerfChart1.PerfChartStyle.BackgroundColorBottom = System.Drawing.Color.DarkOliveGreen
        Me.PerfChart1.PerfChartStyle.BackgroundColorTop = System.Drawing.Color.YellowGreen

        PerfChartPen12.Color = System.Drawing.Color.Gold
        PerfChartPen12.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        PerfChartPen12.Width = 2.0!
        Me.PerfChart1.PerfChartStyle.ChartLinePen = PerfChartPen12

        PerfChartPen13.Color = System.Drawing.Color.DarkOliveGreen
        PerfChartPen13.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        PerfChartPen13.Width = 1.0!
        Me.PerfChart1.PerfChartStyle.HorizontalGridPen = PerfChartPen13
        Me.PerfChart1.PerfChartStyle.ShowAverageLine = False
        Me.PerfChart1.PerfChartStyle.ShowHorizontalGridLines = True
        Me.PerfChart1.PerfChartStyle.ShowVerticalGridLines = True

        PerfChartPen14.Color = System.Drawing.Color.DarkOliveGreen
        PerfChartPen14.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        PerfChartPen14.Width = 1.0!
        Me.PerfChart1.PerfChartStyle.VerticalGridPen = PerfChartPen14
        Me.PerfChart1.ScaleMode = SpPerfChart.ScaleMode.Absolute
        Me.PerfChart1.Size = New System.Drawing.Size(608, 60)
        Me.PerfChart1.TabIndex = 1
        Me.PerfChart1.TimerInterval = 1000
        Me.PerfChart1.TimerMode = SpPerfChart.TimerMode.Disabled
        '
        'btnStandby
        '
        Me.btnStandby.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStandby.Location = New System.Drawing.Point(242, 272)
        Me.btnStandby.Name = "btnStandby"
        Me.btnStandby.Size = New System.Drawing.Size(146, 26)
        Me.btnStandby.TabIndex = 45
        Me.btnStandby.Text = "Set Standby Mode"
        Me.btnStandby.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.Enabled = False
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(0, 266)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(614, 41)
        Me.Button4.TabIndex = 46
        Me.Button4.UseVisualStyleBackColor = False
        '
        'lbCmd1
        '
        Me.lbCmd1.AutoSize = True
        Me.lbCmd1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCmd1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbCmd1.Location = New System.Drawing.Point(135, 112)
        Me.lbCmd1.Name = "lbCmd1"
        Me.lbCmd1.Size = New System.Drawing.Size(38, 19)
        Me.lbCmd1.TabIndex = 6
        Me.lbCmd1.Text = "Cmd"
        '
        'lbStandyMode
        '
        Me.lbStandyMode.AutoSize = True
        Me.lbStandyMode.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStandyMode.ForeColor = System.Drawing.Color.Blue
        Me.lbStandyMode.Location = New System.Drawing.Point(135, 8)
        Me.lbStandyMode.Name = "lbStandyMode"
        Me.lbStandyMode.Size = New System.Drawing.Size(235, 92)
        Me.lbStandyMode.TabIndex = 0
        Me.lbStandyMode.Text = "MT3339 power saving mode." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send any byte" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wake up from standby mode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Description:"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.num8)
        Me.TabPage3.Controls.Add(Me.num7)
        Me.TabPage3.Controls.Add(Me.num5)
        Me.TabPage3.Controls.Add(Me.num6)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.num4)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.num3)
        Me.TabPage3.Controls.Add(Me.btnPeriodicEPH)
        Me.TabPage3.Controls.Add(Me.btnPeriodicSet)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.num1)
        Me.TabPage3.Controls.Add(Me.num2)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.lbCmd2)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(620, 308)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'num8
        '
        Me.num8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.num8.Location = New System.Drawing.Point(457, 243)
        Me.num8.Maximum = New Decimal(New Integer() {518400000, 0, 0, 0})
        Me.num8.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.num8.Name = "num8"
        Me.num8.Size = New System.Drawing.Size(65, 21)
        Me.num8.TabIndex = 52
        Me.num8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num8.Value = New Decimal(New Integer() {60000, 0, 0, 0})
        '
        'num7
        '
        Me.num7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.num7.Location = New System.Drawing.Point(457, 216)
        Me.num7.Maximum = New Decimal(New Integer() {518400000, 0, 0, 0})
        Me.num7.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.num7.Name = "num7"
        Me.num7.Size = New System.Drawing.Size(65, 21)
        Me.num7.TabIndex = 51
        Me.num7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num7.Value = New Decimal(New Integer() {180000, 0, 0, 0})
        '
        'num5
        '
        Me.num5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.num5.Location = New System.Drawing.Point(457, 165)
        Me.num5.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.num5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num5.Name = "num5"
        Me.num5.Size = New System.Drawing.Size(65, 21)
        Me.num5.TabIndex = 50
        Me.num5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'num6
        '
        Me.num6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.num6.Location = New System.Drawing.Point(457, 189)
        Me.num6.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.num6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num6.Name = "num6"
        Me.num6.Size = New System.Drawing.Size(65, 21)
        Me.num6.TabIndex = 49
        Me.num6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num6.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(353, 245)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(98, 18)
        Me.Label33.TabIndex = 48
        Me.Label33.Text = "Extension gap:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(424, 165)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 18)
        Me.Label34.TabIndex = 47
        Me.Label34.Text = "SV:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(315, 216)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(136, 18)
        Me.Label37.TabIndex = 45
        Me.Label37.Text = "Extension threshold:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(415, 191)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(37, 18)
        Me.Label38.TabIndex = 46
        Me.Label38.Text = "SNR:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'num4
        '
        Me.num4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.num4.Location = New System.Drawing.Point(192, 243)
        Me.num4.Maximum = New Decimal(New Integer() {518400000, 0, 0, 0})
        Me.num4.Name = "num4"
        Me.num4.Size = New System.Drawing.Size(65, 21)
        Me.num4.TabIndex = 21
        Me.num4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num4.Value = New Decimal(New Integer() {72000, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(61, 245)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(125, 18)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Second sleep time:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'num3
        '
        Me.num3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.num3.Location = New System.Drawing.Point(192, 216)
        Me.num3.Maximum = New Decimal(New Integer() {518400000, 0, 0, 0})
        Me.num3.Name = "num3"
        Me.num3.Size = New System.Drawing.Size(65, 21)
        Me.num3.TabIndex = 19
        Me.num3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num3.Value = New Decimal(New Integer() {18000, 0, 0, 0})
        '
        'btnPeriodicEPH
        '
        Me.btnPeriodicEPH.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPeriodicEPH.Location = New System.Drawing.Point(318, 274)
        Me.btnPeriodicEPH.Name = "btnPeriodicEPH"
        Me.btnPeriodicEPH.Size = New System.Drawing.Size(204, 26)
        Me.btnPeriodicEPH.TabIndex = 13
        Me.btnPeriodicEPH.Text = "Set EPH Receiver "
        Me.btnPeriodicEPH.UseVisualStyleBackColor = True
        '
        'btnPeriodicSet
        '
        Me.btnPeriodicSet.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPeriodicSet.Location = New System.Drawing.Point(64, 274)
        Me.btnPeriodicSet.Name = "btnPeriodicSet"
        Me.btnPeriodicSet.Size = New System.Drawing.Size(193, 26)
        Me.btnPeriodicSet.TabIndex = 13
        Me.btnPeriodicSet.Text = "Set Periodic Mode"
        Me.btnPeriodicSet.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(119, 165)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 18)
        Me.Label31.TabIndex = 18
        Me.Label31.Text = "Run time:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'num1
        '
        Me.num1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.num1.Location = New System.Drawing.Point(192, 165)
        Me.num1.Maximum = New Decimal(New Integer() {518400000, 0, 0, 0})
        Me.num1.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.num1.Name = "num1"
        Me.num1.Size = New System.Drawing.Size(65, 21)
        Me.num1.TabIndex = 16
        Me.num1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num1.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'num2
        '
        Me.num2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.num2.Location = New System.Drawing.Point(192, 189)
        Me.num2.Maximum = New Decimal(New Integer() {518400000, 0, 0, 0})
        Me.num2.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num2.Name = "num2"
        Me.num2.Size = New System.Drawing.Size(65, 21)
        Me.num2.TabIndex = 15
        Me.num2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num2.Value = New Decimal(New Integer() {3000, 0, 0, 0})
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(74, 216)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(112, 18)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "Second run time:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(108, 189)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 18)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "Sleep time:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PerfChart2)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 81)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(614, 82)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Power"
        '
        'PerfChart2
        '
        Me.PerfChart2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PerfChart2.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.PerfChart2.Location = New System.Drawing.Point(3, 19)
        Me.PerfChart2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PerfChart2.Name = "PerfChart2"
        Me.PerfChart2.PerfChartStyle.AntiAliasing = True

        PerfChartPen15.Color = System.Drawing.Color.LightGreen
        PerfChartPen15.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        PerfChartPen15.Width = 1.0!
        Me.PerfChart2.PerfChartStyle.AvgLinePen = PerfChartPen15
        Me.PerfChart2.PerfChartStyle.BackgroundColorBottom = System.Drawing.Color.DarkOliveGreen
        Me.PerfChart2.PerfChartStyle.BackgroundColorTop = System.Drawing.Color.YellowGreen

        PerfChartPen16.Color = System.Drawing.Color.Gold
        PerfChartPen16.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        PerfChartPen16.Width = 2.0!
        Me.PerfChart2.PerfChartStyle.ChartLinePen = PerfChartPen16

        PerfChartPen17.Color = System.Drawing.Color.DarkOliveGreen
        PerfChartPen17.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        PerfChartPen17.Width = 1.0!
        Me.PerfChart2.PerfChartStyle.HorizontalGridPen = PerfChartPen17
        Me.PerfChart2.PerfChartStyle.ShowAverageLine = False
        Me.PerfChart2.PerfChartStyle.ShowHorizontalGridLines = True
        Me.PerfChart2.PerfChartStyle.ShowVerticalGridLines = True

        PerfChartPen18.Color = System.Drawing.Color.DarkOliveGreen
        PerfChartPen18.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        PerfChartPen18.Width = 1.0!
        Me.PerfChart2.PerfChartStyle.VerticalGridPen = PerfChartPen18
        Me.PerfChart2.ScaleMode = SpPerfChart.ScaleMode.Absolute
        Me.PerfChart2.Size = New System.Drawing.Size(608, 60)
        Me.PerfChart2.TabIndex = 1
        Me.PerfChart2.TimerInterval = 1000
        Me.PerfChart2.TimerMode = SpPerfChart.TimerMode.Disabled
        '
        'lbCmd2
        '
        Me.lbCmd2.AutoSize = True
        Me.lbCmd2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCmd2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbCmd2.Location = New System.Drawing.Point(135, 60)
        Me.lbCmd2.Name = "lbCmd2"
        Me.lbCmd2.Size = New System.Drawing.Size(38, 19)
        Me.lbCmd2.TabIndex = 7
        Me.lbCmd2.Text = "Cmd"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(135, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(373, 46)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Periodic control power on/off of GPS to reduce " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "power consumption."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Description:"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Enabled = False
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(3, 268)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(614, 39)
        Me.Button2.TabIndex = 53
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.btnALSet)
        Me.TabPage4.Controls.Add(Me.RadioButton4)
        Me.TabPage4.Controls.Add(Me.RadioButton3)
        Me.TabPage4.Controls.Add(Me.Button3)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.lbCmd3)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(620, 308)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnALSet
        '
        Me.btnALSet.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnALSet.Location = New System.Drawing.Point(266, 268)
        Me.btnALSet.Name = "btnALSet"
        Me.btnALSet.Size = New System.Drawing.Size(179, 26)
        Me.btnALSet.TabIndex = 52
        Me.btnALSet.Text = "Set AlwaysLocate Mode"
        Me.btnALSet.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButton4.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton4.Location = New System.Drawing.Point(213, 270)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(47, 23)
        Me.RadioButton4.TabIndex = 51
        Me.RadioButton4.Text = "Off"
        Me.RadioButton4.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton3.Location = New System.Drawing.Point(161, 270)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(46, 23)
        Me.RadioButton3.TabIndex = 50
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "On"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.PerfChart3)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 180)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(614, 82)
        Me.GroupBox7.TabIndex = 48
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Power"
        '
        'PerfChart3
        '
        Me.PerfChart3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PerfChart3.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.PerfChart3.Location = New System.Drawing.Point(3, 19)
        Me.PerfChart3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PerfChart3.Name = "PerfChart3"
        Me.PerfChart3.PerfChartStyle.AntiAliasing = True

        PerfChartPen19.Color = System.Drawing.Color.LightGreen
        PerfChartPen19.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        PerfChartPen19.Width = 1.0!
        Me.PerfChart3.PerfChartStyle.AvgLinePen = PerfChartPen19
        Me.PerfChart3.PerfChartStyle.BackgroundColorBottom = System.Drawing.Color.DarkOliveGreen
        Me.PerfChart3.PerfChartStyle.BackgroundColorTop = System.Drawing.Color.YellowGreen

        PerfChartPen6.Color = System.Drawing.Color.Gold
        PerfChartPen6.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        PerfChartPen6.Width = 2.0!
        Me.PerfChart3.PerfChartStyle.ChartLinePen = PerfChartPen6

        PerfChartPen7.Color = System.Drawing.Color.DarkOliveGreen
        PerfChartPen7.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        PerfChartPen7.Width = 1.0!
        Me.PerfChart3.PerfChartStyle.HorizontalGridPen = PerfChartPen7
        Me.PerfChart3.PerfChartStyle.ShowAverageLine = False
        Me.PerfChart3.PerfChartStyle.ShowHorizontalGridLines = True
        Me.PerfChart3.PerfChartStyle.ShowVerticalGridLines = True

        PerfChartPen8.Color = System.Drawing.Color.DarkOliveGreen
        PerfChartPen8.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        PerfChartPen8.Width = 1.0!
        Me.PerfChart3.PerfChartStyle.VerticalGridPen = PerfChartPen8
        Me.PerfChart3.ScaleMode = SpPerfChart.ScaleMode.Absolute
        Me.PerfChart3.Size = New System.Drawing.Size(608, 60)
        Me.PerfChart3.TabIndex = 1
        Me.PerfChart3.TimerInterval = 1000
        Me.PerfChart3.TimerMode = SpPerfChart.TimerMode.Disabled
        '
        'lbCmd3
        '
        Me.lbCmd3.AutoSize = True
        Me.lbCmd3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCmd3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbCmd3.Location = New System.Drawing.Point(135, 133)
        Me.lbCmd3.Name = "lbCmd3"
        Me.lbCmd3.Size = New System.Drawing.Size(38, 19)
        Me.lbCmd3.TabIndex = 7
        Me.lbCmd3.Text = "Cmd"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(135, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(412, 115)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 23)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Description:"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.Enabled = False
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(6, 262)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(611, 41)
        Me.Button3.TabIndex = 53
        Me.Button3.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(620, 308)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.PBar1)
        Me.GroupBox3.Controls.Add(Me.lblInfo)
        Me.GroupBox3.Controls.Add(Me.lblExpDate)
        Me.GroupBox3.Controls.Add(Me.btnDownload)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 155)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(614, 150)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButton2.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton2.Location = New System.Drawing.Point(240, 103)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(73, 23)
        Me.RadioButton2.TabIndex = 15
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "14days"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButton1.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton1.Location = New System.Drawing.Point(169, 103)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(65, 23)
        Me.RadioButton1.TabIndex = 15
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "7days"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'PBar1
        '
        CBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.White}
        CBlendItems1.iPoint = New Single() {0.0!, 1.0!}
        Me.PBar1.BarColorBlend = CBlendItems1
        Me.PBar1.BarColorSolid = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PBar1.BarColorSolidB = System.Drawing.Color.White
        Me.PBar1.BarLength = ProgBar.ProgBarPlus.eBarLength.eBarLength_Static
        Me.PBar1.BarLengthValue = CType(25, Short)
        Me.PBar1.BarPadding = New System.Windows.Forms.Padding(0)
        Me.PBar1.BarStyleFill = ProgBar.ProgBarPlus.eBarStyle.eBarStyle_Solid
        Me.PBar1.BarStyleHatch = System.Drawing.Drawing2D.HatchStyle.Vertical
        Me.PBar1.BarStyleLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.PBar1.BarStyleTexture = Nothing
        Me.PBar1.BarStyleWrapMode = System.Drawing.Drawing2D.WrapMode.Clamp
        Me.PBar1.BarType = ProgBar.ProgBarPlus.eBarType.eBarType_Bar
        Me.PBar1.Border = True
        Me.PBar1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PBar1.BorderWidth = CType(1, Short)
        Me.PBar1.Corners.All = CType(0, Short)
        Me.PBar1.Corners.LowerLeft = CType(0, Short)
        Me.PBar1.Corners.LowerRight = CType(0, Short)
        Me.PBar1.Corners.UpperLeft = CType(0, Short)
        Me.PBar1.Corners.UpperRight = CType(0, Short)
        Me.PBar1.CornersApply = ProgBar.ProgBarPlus.eCornersApply.eCornersApply_None
        Me.PBar1.CylonInterval = CType(1, Short)
        Me.PBar1.CylonMove = 5.0!
        Me.PBar1.FillDirection = ProgBar.ProgBarPlus.eFillDirection.eFillDirection_Left2Right
        CFocalPoints1.CenterPoint = CType(resources.GetObject("CFocalPoints1.CenterPoint"), System.Drawing.PointF)
        CFocalPoints1.FocusScales = CType(resources.GetObject("CFocalPoints1.FocusScales"), System.Drawing.PointF)
        Me.PBar1.FocalPoints = CFocalPoints1
        Me.PBar1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PBar1.ForeColor = System.Drawing.Color.Red
        Me.PBar1.Location = New System.Drawing.Point(-2, 41)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Orientation = ProgBar.ProgBarPlus.eOrientation.eOrientation_Horizontal
        Me.PBar1.Padding = New System.Windows.Forms.Padding(2)
        Me.PBar1.Shape = ProgBar.ProgBarPlus.eShape.eShape_Rectangle
        Me.PBar1.ShapeTextFont = New System.Drawing.Font("Arial Black", 30.0!)
        Me.PBar1.ShapeTextRotate = ProgBar.ProgBarPlus.eRotateText.eRotateText_None
        Me.PBar1.ShowDesignBorder = False
        Me.PBar1.Size = New System.Drawing.Size(615, 29)
        Me.PBar1.TabIndex = 14
        Me.PBar1.TextAlignment = System.Drawing.StringAlignment.Center
        Me.PBar1.TextAlignmentVert = System.Drawing.StringAlignment.Center
        Me.PBar1.TextPlacement = ProgBar.ProgBarPlus.eTextPlacement.eTextPlacement_Under
        Me.PBar1.TextRotate = ProgBar.ProgBarPlus.eRotateText.eRotateText_None
        Me.PBar1.TextShow = ProgBar.ProgBarPlus.eTextShow.eTextShow_Always
        Me.PBar1.Value = 50
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(6, 72)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(50, 19)
        Me.lblInfo.TabIndex = 13
        Me.lblInfo.Text = "lblInfo"
        '
        'lblExpDate
        '
        Me.lblExpDate.AutoSize = True
        Me.lblExpDate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpDate.ForeColor = System.Drawing.Color.Black
        Me.lblExpDate.Location = New System.Drawing.Point(6, 19)
        Me.lblExpDate.Name = "lblExpDate"
        Me.lblExpDate.Size = New System.Drawing.Size(87, 19)
        Me.lblExpDate.TabIndex = 12
        Me.lblExpDate.Text = "Expire Date"
        '
        'btnDownload
        '
        Me.btnDownload.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.Location = New System.Drawing.Point(320, 101)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(92, 26)
        Me.btnDownload.TabIndex = 11
        Me.btnDownload.Text = "Download"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Enabled = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(0, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(611, 41)
        Me.Button1.TabIndex = 47
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(135, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(404, 69)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "EPO (Extended Prediction Orbit) data service" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "World leading technology for supporting 7/14-days" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "orbit predictions " & _
            "to customers."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 23)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Description:"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Transparent
        Me.TabPage6.Controls.Add(Me.btnAIC)
        Me.TabPage6.Controls.Add(Me.RadioButton6)
        Me.TabPage6.Controls.Add(Me.RadioButton5)
        Me.TabPage6.Controls.Add(Me.GroupBox8)
        Me.TabPage6.Controls.Add(Me.Button7)
        Me.TabPage6.Controls.Add(Me.lbCmd4)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(620, 308)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'btnAIC
        '
        Me.btnAIC.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAIC.Location = New System.Drawing.Point(327, 268)
        Me.btnAIC.Name = "btnAIC"
        Me.btnAIC.Size = New System.Drawing.Size(125, 26)
        Me.btnAIC.TabIndex = 57
        Me.btnAIC.Text = "Set AIC"
        Me.btnAIC.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButton6.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton6.Location = New System.Drawing.Point(245, 270)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(76, 23)
        Me.RadioButton6.TabIndex = 56
        Me.RadioButton6.Text = "Disable"
        Me.RadioButton6.UseVisualStyleBackColor = False
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton5.Location = New System.Drawing.Point(168, 270)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(71, 23)
        Me.RadioButton5.TabIndex = 55
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Enable"
        Me.RadioButton5.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.PerfChart4)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 180)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(614, 82)
        Me.GroupBox8.TabIndex = 54
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Fix"
        '
        'PerfChart4
        '
        Me.PerfChart4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PerfChart4.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.PerfChart4.Location = New System.Drawing.Point(3, 19)
        Me.PerfChart4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PerfChart4.Name = "PerfChart4"
        Me.PerfChart4.PerfChartStyle.AntiAliasing = True

        PerfChartPen23.Color = System.Drawing.Color.LightGreen
        PerfChartPen23.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        PerfChartPen23.Width = 1.0!
        Me.PerfChart4.PerfChartStyle.AvgLinePen = PerfChartPen23
        Me.PerfChart4.PerfChartStyle.BackgroundColorBottom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PerfChart4.PerfChartStyle.BackgroundColorTop = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))

        PerfChartPen24.Color = System.Drawing.Color.Green
        PerfChartPen24.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        PerfChartPen24.Width = 2.0!
        Me.PerfChart4.PerfChartStyle.ChartLinePen = PerfChartPen24

        PerfChartPen25.Color = System.Drawing.Color.DarkOliveGreen
        PerfChartPen25.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        PerfChartPen25.Width = 1.0!
        Me.PerfChart4.PerfChartStyle.HorizontalGridPen = PerfChartPen25
        Me.PerfChart4.PerfChartStyle.ShowAverageLine = False
        Me.PerfChart4.PerfChartStyle.ShowHorizontalGridLines = True
        Me.PerfChart4.PerfChartStyle.ShowVerticalGridLines = True

        PerfChartPen26.Color = System.Drawing.Color.DarkOliveGreen
        PerfChartPen26.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        PerfChartPen26.Width = 1.0!
        Me.PerfChart4.PerfChartStyle.VerticalGridPen = PerfChartPen26
        Me.PerfChart4.ScaleMode = SpPerfChart.ScaleMode.Absolute
        Me.PerfChart4.Size = New System.Drawing.Size(608, 60)
        Me.PerfChart4.TabIndex = 1
        Me.PerfChart4.TimerInterval = 1000
        Me.PerfChart4.TimerMode = SpPerfChart.TimerMode.Disabled
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button7.Enabled = False
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(6, 262)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(611, 41)
        Me.Button7.TabIndex = 58
        Me.Button7.UseVisualStyleBackColor = False
        '
        'lbCmd4
        '
        Me.lbCmd4.AutoSize = True
        Me.lbCmd4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCmd4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbCmd4.Location = New System.Drawing.Point(135, 114)
        Me.lbCmd4.Name = "lbCmd4"
        Me.lbCmd4.Size = New System.Drawing.Size(38, 19)
        Me.lbCmd4.TabIndex = 7
        Me.lbCmd4.Text = "Cmd"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(135, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(479, 92)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 23)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Description:"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Transparent
        Me.TabPage7.Controls.Add(Me.GroupBox4)
        Me.TabPage7.Controls.Add(Me.lbCmd5)
        Me.TabPage7.Controls.Add(Me.Label18)
        Me.TabPage7.Controls.Add(Me.btnLOXQuery)
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.btnLOXSave)
        Me.TabPage7.Controls.Add(Me.btnLOXShowLog)
        Me.TabPage7.Controls.Add(Me.btnLOXParse)
        Me.TabPage7.Controls.Add(Me.btnLOXStatus)
        Me.TabPage7.Controls.Add(Me.btnLOXErase)
        Me.TabPage7.Controls.Add(Me.btnConnectComport)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(620, 308)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbContent)
        Me.GroupBox4.Controls.Add(Me.Pbar2)
        Me.GroupBox4.Controls.Add(Me.cbNSAT)
        Me.GroupBox4.Controls.Add(Me.cbHDOP)
        Me.GroupBox4.Controls.Add(Me.cbTRK)
        Me.GroupBox4.Controls.Add(Me.cbSPD)
        Me.GroupBox4.Controls.Add(Me.cbHGT)
        Me.GroupBox4.Controls.Add(Me.cbLON)
        Me.GroupBox4.Controls.Add(Me.cbLAT)
        Me.GroupBox4.Controls.Add(Me.cbValid)
        Me.GroupBox4.Controls.Add(Me.cbUTC)
        Me.GroupBox4.Controls.Add(Me.cbSpeed)
        Me.GroupBox4.Controls.Add(Me.cbDistance)
        Me.GroupBox4.Controls.Add(Me.cbInterval)
        Me.GroupBox4.Controls.Add(Me.cbNormal)
        Me.GroupBox4.Controls.Add(Me.cbFix)
        Me.GroupBox4.Controls.Add(Me.cbAL)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.lbSpeed)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.lbDistance)
        Me.GroupBox4.Controls.Add(Me.lbType)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.lbNumber)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.lbStatus)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.lbSerial)
        Me.GroupBox4.Controls.Add(Me.lbInterval)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 49)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(614, 206)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Info."
        '
        'lbContent
        '
        Me.lbContent.AutoSize = True
        Me.lbContent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbContent.Location = New System.Drawing.Point(489, 17)
        Me.lbContent.Name = "lbContent"
        Me.lbContent.Size = New System.Drawing.Size(59, 15)
        Me.lbContent.TabIndex = 45
        Me.lbContent.Text = "Unknown"
        Me.lbContent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pbar2
        '
        CBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.White}
        CBlendItems2.iPoint = New Single() {0.0!, 1.0!}
        Me.Pbar2.BarColorBlend = CBlendItems2
        Me.Pbar2.BarColorSolid = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Pbar2.BarColorSolidB = System.Drawing.Color.White
        Me.Pbar2.BarLength = ProgBar.ProgBarPlus.eBarLength.eBarLength_Static
        Me.Pbar2.BarLengthValue = CType(25, Short)
        Me.Pbar2.BarPadding = New System.Windows.Forms.Padding(0)
        Me.Pbar2.BarStyleFill = ProgBar.ProgBarPlus.eBarStyle.eBarStyle_Solid
        Me.Pbar2.BarStyleHatch = System.Drawing.Drawing2D.HatchStyle.Vertical
        Me.Pbar2.BarStyleLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.Pbar2.BarStyleTexture = Nothing
        Me.Pbar2.BarStyleWrapMode = System.Drawing.Drawing2D.WrapMode.Clamp
        Me.Pbar2.BarType = ProgBar.ProgBarPlus.eBarType.eBarType_Text
        Me.Pbar2.Border = True
        Me.Pbar2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Pbar2.BorderWidth = CType(1, Short)
        Me.Pbar2.Corners.All = CType(0, Short)
        Me.Pbar2.Corners.LowerLeft = CType(0, Short)
        Me.Pbar2.Corners.LowerRight = CType(0, Short)
        Me.Pbar2.Corners.UpperLeft = CType(0, Short)
        Me.Pbar2.Corners.UpperRight = CType(0, Short)
        Me.Pbar2.CornersApply = ProgBar.ProgBarPlus.eCornersApply.eCornersApply_None
        Me.Pbar2.CylonInterval = CType(1, Short)
        Me.Pbar2.CylonMove = 5.0!
        Me.Pbar2.FillDirection = ProgBar.ProgBarPlus.eFillDirection.eFillDirection_Left2Right
        CFocalPoints2.CenterPoint = CType(resources.GetObject("CFocalPoints2.CenterPoint"), System.Drawing.PointF)
        CFocalPoints2.FocusScales = CType(resources.GetObject("CFocalPoints2.FocusScales"), System.Drawing.PointF)
        Me.Pbar2.FocalPoints = CFocalPoints2
        Me.Pbar2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pbar2.ForeColor = System.Drawing.Color.Blue
        Me.Pbar2.Location = New System.Drawing.Point(-2, 173)
        Me.Pbar2.Name = "Pbar2"
        Me.Pbar2.Orientation = ProgBar.ProgBarPlus.eOrientation.eOrientation_Horizontal
        Me.Pbar2.Padding = New System.Windows.Forms.Padding(2)
        Me.Pbar2.Shape = ProgBar.ProgBarPlus.eShape.eShape_Rectangle
        Me.Pbar2.ShapeTextFont = New System.Drawing.Font("Arial Black", 30.0!)
        Me.Pbar2.ShapeTextRotate = ProgBar.ProgBarPlus.eRotateText.eRotateText_None
        Me.Pbar2.ShowDesignBorder = False
        Me.Pbar2.Size = New System.Drawing.Size(618, 35)
        Me.Pbar2.TabIndex = 44
        Me.Pbar2.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Pbar2.TextAlignmentVert = System.Drawing.StringAlignment.Center
        Me.Pbar2.TextFormat = "Logging used {0}%"
        Me.Pbar2.TextPlacement = ProgBar.ProgBarPlus.eTextPlacement.eTextPlacement_Under
        Me.Pbar2.TextRotate = ProgBar.ProgBarPlus.eRotateText.eRotateText_None
        Me.Pbar2.TextShadow = True
        Me.Pbar2.TextShow = ProgBar.ProgBarPlus.eTextShow.eTextShowValue
        Me.Pbar2.Value = 50
        '
        'cbNSAT
        '
        Me.cbNSAT.AutoSize = True
        Me.cbNSAT.Location = New System.Drawing.Point(492, 141)
        Me.cbNSAT.Name = "cbNSAT"
        Me.cbNSAT.Size = New System.Drawing.Size(56, 19)
        Me.cbNSAT.TabIndex = 42
        Me.cbNSAT.Text = "NSAT"
        Me.cbNSAT.UseVisualStyleBackColor = True
        '
        'cbHDOP
        '
        Me.cbHDOP.AutoSize = True
        Me.cbHDOP.Location = New System.Drawing.Point(549, 116)
        Me.cbHDOP.Name = "cbHDOP"
        Me.cbHDOP.Size = New System.Drawing.Size(61, 19)
        Me.cbHDOP.TabIndex = 38
        Me.cbHDOP.Text = "HDOP"
        Me.cbHDOP.UseVisualStyleBackColor = True
        '
        'cbTRK
        '
        Me.cbTRK.AutoSize = True
        Me.cbTRK.Location = New System.Drawing.Point(492, 116)
        Me.cbTRK.Name = "cbTRK"
        Me.cbTRK.Size = New System.Drawing.Size(50, 19)
        Me.cbTRK.TabIndex = 40
        Me.cbTRK.Text = "TRK"
        Me.cbTRK.UseVisualStyleBackColor = True
        '
        'cbSPD
        '
        Me.cbSPD.AutoSize = True
        Me.cbSPD.Location = New System.Drawing.Point(549, 91)
        Me.cbSPD.Name = "cbSPD"
        Me.cbSPD.Size = New System.Drawing.Size(51, 19)
        Me.cbSPD.TabIndex = 35
        Me.cbSPD.Text = "SPD"
        Me.cbSPD.UseVisualStyleBackColor = True
        '
        'cbHGT
        '
        Me.cbHGT.AutoSize = True
        Me.cbHGT.Location = New System.Drawing.Point(492, 91)
        Me.cbHGT.Name = "cbHGT"
        Me.cbHGT.Size = New System.Drawing.Size(51, 19)
        Me.cbHGT.TabIndex = 36
        Me.cbHGT.Text = "HGT"
        Me.cbHGT.UseVisualStyleBackColor = True
        '
        'cbLON
        '
        Me.cbLON.AutoSize = True
        Me.cbLON.Location = New System.Drawing.Point(549, 66)
        Me.cbLON.Name = "cbLON"
        Me.cbLON.Size = New System.Drawing.Size(51, 19)
        Me.cbLON.TabIndex = 37
        Me.cbLON.Text = "LON"
        Me.cbLON.UseVisualStyleBackColor = True
        '
        'cbLAT
        '
        Me.cbLAT.AutoSize = True
        Me.cbLAT.Location = New System.Drawing.Point(492, 66)
        Me.cbLAT.Name = "cbLAT"
        Me.cbLAT.Size = New System.Drawing.Size(46, 19)
        Me.cbLAT.TabIndex = 32
        Me.cbLAT.Text = "LAT"
        Me.cbLAT.UseVisualStyleBackColor = True
        '
        'cbValid
        '
        Me.cbValid.AutoSize = True
        Me.cbValid.Location = New System.Drawing.Point(549, 41)
        Me.cbValid.Name = "cbValid"
        Me.cbValid.Size = New System.Drawing.Size(58, 19)
        Me.cbValid.TabIndex = 33
        Me.cbValid.Text = "VALID"
        Me.cbValid.UseVisualStyleBackColor = True
        '
        'cbUTC
        '
        Me.cbUTC.AutoSize = True
        Me.cbUTC.Location = New System.Drawing.Point(492, 41)
        Me.cbUTC.Name = "cbUTC"
        Me.cbUTC.Size = New System.Drawing.Size(51, 19)
        Me.cbUTC.TabIndex = 34
        Me.cbUTC.Text = "UTC"
        Me.cbUTC.UseVisualStyleBackColor = True
        '
        'cbSpeed
        '
        Me.cbSpeed.AutoSize = True
        Me.cbSpeed.Location = New System.Drawing.Point(235, 141)
        Me.cbSpeed.Name = "cbSpeed"
        Me.cbSpeed.Size = New System.Drawing.Size(97, 19)
        Me.cbSpeed.TabIndex = 31
        Me.cbSpeed.Text = "Speed mode"
        Me.cbSpeed.UseVisualStyleBackColor = True
        '
        'cbDistance
        '
        Me.cbDistance.AutoSize = True
        Me.cbDistance.Location = New System.Drawing.Point(235, 116)
        Me.cbDistance.Name = "cbDistance"
        Me.cbDistance.Size = New System.Drawing.Size(110, 19)
        Me.cbDistance.TabIndex = 31
        Me.cbDistance.Text = "Distance mode"
        Me.cbDistance.UseVisualStyleBackColor = True
        '
        'cbInterval
        '
        Me.cbInterval.AutoSize = True
        Me.cbInterval.Location = New System.Drawing.Point(235, 91)
        Me.cbInterval.Name = "cbInterval"
        Me.cbInterval.Size = New System.Drawing.Size(100, 19)
        Me.cbInterval.TabIndex = 31
        Me.cbInterval.Text = "Interval mode"
        Me.cbInterval.UseVisualStyleBackColor = True
        '
        'cbNormal
        '
        Me.cbNormal.AutoSize = True
        Me.cbNormal.Location = New System.Drawing.Point(235, 66)
        Me.cbNormal.Name = "cbNormal"
        Me.cbNormal.Size = New System.Drawing.Size(102, 19)
        Me.cbNormal.TabIndex = 31
        Me.cbNormal.Text = "Normal mode"
        Me.cbNormal.UseVisualStyleBackColor = True
        '
        'cbFix
        '
        Me.cbFix.AutoSize = True
        Me.cbFix.Location = New System.Drawing.Point(235, 41)
        Me.cbFix.Name = "cbFix"
        Me.cbFix.Size = New System.Drawing.Size(101, 19)
        Me.cbFix.TabIndex = 31
        Me.cbFix.Text = "Fix only mode"
        Me.cbFix.UseVisualStyleBackColor = True
        '
        'cbAL
        '
        Me.cbAL.AutoSize = True
        Me.cbAL.Location = New System.Drawing.Point(235, 16)
        Me.cbAL.Name = "cbAL"
        Me.cbAL.Size = New System.Drawing.Size(152, 19)
        Me.cbAL.TabIndex = 31
        Me.cbAL.Text = "AlwaysLocateTM mode"
        Me.cbAL.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(17, 109)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 15)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Speed："
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSpeed
        '
        Me.lbSpeed.AutoSize = True
        Me.lbSpeed.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSpeed.Location = New System.Drawing.Point(79, 109)
        Me.lbSpeed.Name = "lbSpeed"
        Me.lbSpeed.Size = New System.Drawing.Size(59, 15)
        Me.lbSpeed.TabIndex = 30
        Me.lbSpeed.Text = "Unknown"
        Me.lbSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 86)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 15)
        Me.Label29.TabIndex = 27
        Me.Label29.Text = "Distance："
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDistance
        '
        Me.lbDistance.AutoSize = True
        Me.lbDistance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDistance.Location = New System.Drawing.Point(79, 86)
        Me.lbDistance.Name = "lbDistance"
        Me.lbDistance.Size = New System.Drawing.Size(59, 15)
        Me.lbDistance.TabIndex = 28
        Me.lbDistance.Text = "Unknown"
        Me.lbDistance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbType
        '
        Me.lbType.AutoSize = True
        Me.lbType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbType.Location = New System.Drawing.Point(79, 40)
        Me.lbType.Name = "lbType"
        Me.lbType.Size = New System.Drawing.Size(59, 15)
        Me.lbType.TabIndex = 25
        Me.lbType.Text = "Unknown"
        Me.lbType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(27, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 15)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "Type："
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 155)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 15)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Number："
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbNumber
        '
        Me.lbNumber.AutoSize = True
        Me.lbNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNumber.Location = New System.Drawing.Point(79, 155)
        Me.lbNumber.Name = "lbNumber"
        Me.lbNumber.Size = New System.Drawing.Size(59, 15)
        Me.lbNumber.TabIndex = 20
        Me.lbNumber.Text = "Unknown"
        Me.lbNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(16, 132)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 15)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "Status："
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus.Location = New System.Drawing.Point(79, 132)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(59, 15)
        Me.lbStatus.TabIndex = 18
        Me.lbStatus.Text = "Unknown"
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(13, 17)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 15)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Serial#："
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(11, 63)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 15)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Interval："
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(419, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 15)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "Content："
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(178, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 15)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "Mode："
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSerial
        '
        Me.lbSerial.AutoSize = True
        Me.lbSerial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSerial.Location = New System.Drawing.Point(79, 17)
        Me.lbSerial.Name = "lbSerial"
        Me.lbSerial.Size = New System.Drawing.Size(59, 15)
        Me.lbSerial.TabIndex = 12
        Me.lbSerial.Text = "Unknown"
        Me.lbSerial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbInterval
        '
        Me.lbInterval.AutoSize = True
        Me.lbInterval.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInterval.Location = New System.Drawing.Point(79, 63)
        Me.lbInterval.Name = "lbInterval"
        Me.lbInterval.Size = New System.Drawing.Size(59, 15)
        Me.lbInterval.TabIndex = 10
        Me.lbInterval.Text = "Unknown"
        Me.lbInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbCmd5
        '
        Me.lbCmd5.AutoSize = True
        Me.lbCmd5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCmd5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbCmd5.Location = New System.Drawing.Point(135, 33)
        Me.lbCmd5.Name = "lbCmd5"
        Me.lbCmd5.Size = New System.Drawing.Size(38, 19)
        Me.lbCmd5.TabIndex = 5
        Me.lbCmd5.Text = "Cmd"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(135, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(419, 23)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "LOCUS is the name of MT3339 innate logger solution."
        '
        'btnLOXQuery
        '
        Me.btnLOXQuery.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnLOXQuery.Location = New System.Drawing.Point(126, 261)
        Me.btnLOXQuery.Name = "btnLOXQuery"
        Me.btnLOXQuery.Size = New System.Drawing.Size(85, 37)
        Me.btnLOXQuery.TabIndex = 26
        Me.btnLOXQuery.Text = "Query"
        Me.btnLOXQuery.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(25, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 23)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Description:"
        '
        'btnLOXSave
        '
        Me.btnLOXSave.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnLOXSave.Location = New System.Drawing.Point(217, 261)
        Me.btnLOXSave.Name = "btnLOXSave"
        Me.btnLOXSave.Size = New System.Drawing.Size(85, 37)
        Me.btnLOXSave.TabIndex = 26
        Me.btnLOXSave.Text = "Save"
        Me.btnLOXSave.UseVisualStyleBackColor = True
        '
        'btnLOXShowLog
        '
        Me.btnLOXShowLog.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnLOXShowLog.Location = New System.Drawing.Point(490, 261)
        Me.btnLOXShowLog.Name = "btnLOXShowLog"
        Me.btnLOXShowLog.Size = New System.Drawing.Size(85, 37)
        Me.btnLOXShowLog.TabIndex = 26
        Me.btnLOXShowLog.Text = "Map"
        Me.btnLOXShowLog.UseVisualStyleBackColor = True
        '
        'btnLOXParse
        '
        Me.btnLOXParse.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnLOXParse.Location = New System.Drawing.Point(308, 261)
        Me.btnLOXParse.Name = "btnLOXParse"
        Me.btnLOXParse.Size = New System.Drawing.Size(85, 37)
        Me.btnLOXParse.TabIndex = 26
        Me.btnLOXParse.Text = "Parse"
        Me.btnLOXParse.UseVisualStyleBackColor = True
        '
        'btnLOXStatus
        '
        Me.btnLOXStatus.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnLOXStatus.Location = New System.Drawing.Point(35, 261)
        Me.btnLOXStatus.Name = "btnLOXStatus"
        Me.btnLOXStatus.Size = New System.Drawing.Size(85, 37)
        Me.btnLOXStatus.TabIndex = 26
        Me.btnLOXStatus.Text = "Status"
        Me.btnLOXStatus.UseVisualStyleBackColor = True
        '
        'btnLOXErase
        '
        Me.btnLOXErase.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnLOXErase.Location = New System.Drawing.Point(399, 261)
        Me.btnLOXErase.Name = "btnLOXErase"
        Me.btnLOXErase.Size = New System.Drawing.Size(85, 37)
        Me.btnLOXErase.TabIndex = 26
        Me.btnLOXErase.Text = "Erase"
        Me.btnLOXErase.UseVisualStyleBackColor = True
        '
        'btnConnectComport
        '
        Me.btnConnectComport.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnConnectComport.Enabled = False
        Me.btnConnectComport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConnectComport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnectComport.Location = New System.Drawing.Point(3, 256)
        Me.btnConnectComport.Name = "btnConnectComport"
        Me.btnConnectComport.Size = New System.Drawing.Size(614, 49)
        Me.btnConnectComport.TabIndex = 43
        Me.btnConnectComport.UseVisualStyleBackColor = False
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Transparent
        Me.TabPage8.Controls.Add(Me.GroupBox9)
        Me.TabPage8.Controls.Add(Me.lbCmd6)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.Label14)
        Me.TabPage8.Location = New System.Drawing.Point(4, 24)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(620, 308)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RadioButton8)
        Me.GroupBox9.Controls.Add(Me.RadioButton7)
        Me.GroupBox9.Controls.Add(Me.lbJ4)
        Me.GroupBox9.Controls.Add(Me.lbJ3)
        Me.GroupBox9.Controls.Add(Me.btnEASYQuery)
        Me.GroupBox9.Controls.Add(Me.btnEASY)
        Me.GroupBox9.Controls.Add(Me.lbJ2)
        Me.GroupBox9.Controls.Add(Me.Button8)
        Me.GroupBox9.Controls.Add(Me.lbJ1)
        Me.GroupBox9.Controls.Add(Me.Label39)
        Me.GroupBox9.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 193)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(614, 112)
        Me.GroupBox9.TabIndex = 18
        Me.GroupBox9.TabStop = False
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButton8.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton8.Location = New System.Drawing.Point(213, 76)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(76, 23)
        Me.RadioButton8.TabIndex = 58
        Me.RadioButton8.Text = "Disable"
        Me.RadioButton8.UseVisualStyleBackColor = False
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButton7.Checked = True
        Me.RadioButton7.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton7.Location = New System.Drawing.Point(136, 76)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(71, 23)
        Me.RadioButton7.TabIndex = 57
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Enable"
        Me.RadioButton7.UseVisualStyleBackColor = False
        '
        'lbJ4
        '
        Me.lbJ4.AutoSize = True
        Me.lbJ4.Enabled = False
        Me.lbJ4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJ4.ForeColor = System.Drawing.Color.Black
        Me.lbJ4.Location = New System.Drawing.Point(383, 31)
        Me.lbJ4.Name = "lbJ4"
        Me.lbJ4.Size = New System.Drawing.Size(57, 15)
        Me.lbJ4.TabIndex = 17
        Me.lbJ4.Text = "Disabled"
        '
        'lbJ3
        '
        Me.lbJ3.AutoSize = True
        Me.lbJ3.Enabled = False
        Me.lbJ3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJ3.ForeColor = System.Drawing.Color.Green
        Me.lbJ3.Location = New System.Drawing.Point(368, 28)
        Me.lbJ3.Name = "lbJ3"
        Me.lbJ3.Size = New System.Drawing.Size(18, 18)
        Me.lbJ3.TabIndex = 16
        Me.lbJ3.Text = "●"
        '
        'btnEASYQuery
        '
        Me.btnEASYQuery.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEASYQuery.Location = New System.Drawing.Point(401, 74)
        Me.btnEASYQuery.Name = "btnEASYQuery"
        Me.btnEASYQuery.Size = New System.Drawing.Size(92, 26)
        Me.btnEASYQuery.TabIndex = 11
        Me.btnEASYQuery.Text = "Query"
        Me.btnEASYQuery.UseVisualStyleBackColor = True
        '
        'btnEASY
        '
        Me.btnEASY.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEASY.Location = New System.Drawing.Point(303, 74)
        Me.btnEASY.Name = "btnEASY"
        Me.btnEASY.Size = New System.Drawing.Size(92, 26)
        Me.btnEASY.TabIndex = 11
        Me.btnEASY.Text = "Set EASY"
        Me.btnEASY.UseVisualStyleBackColor = True
        '
        'lbJ2
        '
        Me.lbJ2.AutoSize = True
        Me.lbJ2.Enabled = False
        Me.lbJ2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJ2.ForeColor = System.Drawing.Color.Black
        Me.lbJ2.Location = New System.Drawing.Point(310, 31)
        Me.lbJ2.Name = "lbJ2"
        Me.lbJ2.Size = New System.Drawing.Size(53, 15)
        Me.lbJ2.TabIndex = 15
        Me.lbJ2.Text = "Enabled"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button8.Enabled = False
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(0, 68)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(610, 41)
        Me.Button8.TabIndex = 47
        Me.Button8.UseVisualStyleBackColor = False
        '
        'lbJ1
        '
        Me.lbJ1.AutoSize = True
        Me.lbJ1.Enabled = False
        Me.lbJ1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJ1.ForeColor = System.Drawing.Color.Red
        Me.lbJ1.Location = New System.Drawing.Point(295, 28)
        Me.lbJ1.Name = "lbJ1"
        Me.lbJ1.Size = New System.Drawing.Size(18, 18)
        Me.lbJ1.TabIndex = 14
        Me.lbJ1.Text = "●"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(199, 31)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(90, 15)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "EASY Status："
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbCmd6
        '
        Me.lbCmd6.AutoSize = True
        Me.lbCmd6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCmd6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbCmd6.Location = New System.Drawing.Point(135, 135)
        Me.lbCmd6.Name = "lbCmd6"
        Me.lbCmd6.Size = New System.Drawing.Size(38, 19)
        Me.lbCmd6.TabIndex = 7
        Me.lbCmd6.Text = "Cmd"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(135, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(415, 115)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "EASY is the abbreviation of Embedded Assist System." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "● EASY to TTFF." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "● EASY " & _
            "to calculate." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "● EASY to design-in."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(25, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 23)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Description:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lbLon)
        Me.GroupBox1.Controls.Add(Me.lbLat)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lbFixtype)
        Me.GroupBox1.Controls.Add(Me.lbTime)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.lbDate)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnConnect)
        Me.GroupBox1.Controls.Add(Me.lbbrate)
        Me.GroupBox1.Controls.Add(Me.lbcomport)
        Me.GroupBox1.Controls.Add(Me.CbBComPort)
        Me.GroupBox1.Controls.Add(Me.CbBBaudrate)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(346, 125)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Com Port Setting"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(193, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 15)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Lon:"
        '
        'lbLon
        '
        Me.lbLon.AutoSize = True
        Me.lbLon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLon.Location = New System.Drawing.Point(224, 76)
        Me.lbLon.Name = "lbLon"
        Me.lbLon.Size = New System.Drawing.Size(28, 15)
        Me.lbLon.TabIndex = 34
        Me.lbLon.Text = "Lon"
        '
        'lbLat
        '
        Me.lbLat.AutoSize = True
        Me.lbLat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLat.Location = New System.Drawing.Point(224, 61)
        Me.lbLat.Name = "lbLat"
        Me.lbLat.Size = New System.Drawing.Size(24, 15)
        Me.lbLat.TabIndex = 33
        Me.lbLat.Text = "Lat"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(194, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 15)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Lat:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(193, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 15)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "Fix Type:"
        '
        'lbFixtype
        '
        Me.lbFixtype.AutoSize = True
        Me.lbFixtype.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFixtype.Location = New System.Drawing.Point(246, 94)
        Me.lbFixtype.Name = "lbFixtype"
        Me.lbFixtype.Size = New System.Drawing.Size(52, 15)
        Me.lbFixtype.TabIndex = 29
        Me.lbFixtype.Text = "Label28"
        '
        'lbTime
        '
        Me.lbTime.AutoSize = True
        Me.lbTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTime.Location = New System.Drawing.Point(247, 35)
        Me.lbTime.Name = "lbTime"
        Me.lbTime.Size = New System.Drawing.Size(52, 15)
        Me.lbTime.TabIndex = 28
        Me.lbTime.Text = "Label29"
        Me.lbTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(193, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 15)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Time:"
        '
        'lbDate
        '
        Me.lbDate.AutoSize = True
        Me.lbDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDate.Location = New System.Drawing.Point(232, 17)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(52, 15)
        Me.lbDate.TabIndex = 27
        Me.lbDate.Text = "Label30"
        Me.lbDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(194, 17)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 15)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Date:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(185, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 15)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "_____________________"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(100, 87)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(62, 25)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(32, 87)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(62, 25)
        Me.btnConnect.TabIndex = 6
        Me.btnConnect.Text = "Open"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'lbbrate
        '
        Me.lbbrate.AutoSize = True
        Me.lbbrate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbrate.Location = New System.Drawing.Point(30, 52)
        Me.lbbrate.Name = "lbbrate"
        Me.lbbrate.Size = New System.Drawing.Size(68, 16)
        Me.lbbrate.TabIndex = 5
        Me.lbbrate.Text = "Baudrate :"
        '
        'lbcomport
        '
        Me.lbcomport.AutoSize = True
        Me.lbcomport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcomport.Location = New System.Drawing.Point(31, 23)
        Me.lbcomport.Name = "lbcomport"
        Me.lbcomport.Size = New System.Drawing.Size(65, 16)
        Me.lbcomport.TabIndex = 4
        Me.lbcomport.Text = "Comport :"
        '
        'CbBComPort
        '
        Me.CbBComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBComPort.FormattingEnabled = True
        Me.CbBComPort.Location = New System.Drawing.Point(100, 21)
        Me.CbBComPort.Name = "CbBComPort"
        Me.CbBComPort.Size = New System.Drawing.Size(72, 23)
        Me.CbBComPort.TabIndex = 2
        '
        'CbBBaudrate
        '
        Me.CbBBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBBaudrate.FormattingEnabled = True
        Me.CbBBaudrate.Items.AddRange(New Object() {"4800", "9600", "19200", "38400", "57600", "115200"})
        Me.CbBBaudrate.Location = New System.Drawing.Point(100, 50)
        Me.CbBBaudrate.Name = "CbBBaudrate"
        Me.CbBBaudrate.Size = New System.Drawing.Size(72, 23)
        Me.CbBBaudrate.TabIndex = 3
        '
        'VerticalProgressBar1
        '
        Me.VerticalProgressBar1.AccessibleDescription = ""
        Me.VerticalProgressBar1.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar1.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar1.Location = New System.Drawing.Point(41, 41)
        Me.VerticalProgressBar1.Maximum = 100
        Me.VerticalProgressBar1.Minimum = 0
        Me.VerticalProgressBar1.Name = "VerticalProgressBar1"
        Me.VerticalProgressBar1.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar1.Step = 10
        Me.VerticalProgressBar1.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar1.TabIndex = 11
        Me.VerticalProgressBar1.Tag = "1"
        Me.VerticalProgressBar1.Value = 100
        '
        'VerticalProgressBar2
        '
        Me.VerticalProgressBar2.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar2.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar2.Location = New System.Drawing.Point(60, 41)
        Me.VerticalProgressBar2.Maximum = 100
        Me.VerticalProgressBar2.Minimum = 0
        Me.VerticalProgressBar2.Name = "VerticalProgressBar2"
        Me.VerticalProgressBar2.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar2.Step = 10
        Me.VerticalProgressBar2.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar2.TabIndex = 11
        Me.VerticalProgressBar2.Value = 100
        '
        'VerticalProgressBar3
        '
        Me.VerticalProgressBar3.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar3.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar3.Location = New System.Drawing.Point(79, 41)
        Me.VerticalProgressBar3.Maximum = 100
        Me.VerticalProgressBar3.Minimum = 0
        Me.VerticalProgressBar3.Name = "VerticalProgressBar3"
        Me.VerticalProgressBar3.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar3.Step = 10
        Me.VerticalProgressBar3.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar3.TabIndex = 11
        Me.VerticalProgressBar3.Value = 100
        '
        'VerticalProgressBar4
        '
        Me.VerticalProgressBar4.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar4.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar4.Location = New System.Drawing.Point(98, 41)
        Me.VerticalProgressBar4.Maximum = 100
        Me.VerticalProgressBar4.Minimum = 0
        Me.VerticalProgressBar4.Name = "VerticalProgressBar4"
        Me.VerticalProgressBar4.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar4.Step = 10
        Me.VerticalProgressBar4.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar4.TabIndex = 11
        Me.VerticalProgressBar4.Value = 100
        '
        'VerticalProgressBar5
        '
        Me.VerticalProgressBar5.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar5.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar5.Location = New System.Drawing.Point(117, 41)
        Me.VerticalProgressBar5.Maximum = 100
        Me.VerticalProgressBar5.Minimum = 0
        Me.VerticalProgressBar5.Name = "VerticalProgressBar5"
        Me.VerticalProgressBar5.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar5.Step = 10
        Me.VerticalProgressBar5.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar5.TabIndex = 11
        Me.VerticalProgressBar5.Value = 100
        '
        'VerticalProgressBar6
        '
        Me.VerticalProgressBar6.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar6.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar6.Location = New System.Drawing.Point(136, 41)
        Me.VerticalProgressBar6.Maximum = 100
        Me.VerticalProgressBar6.Minimum = 0
        Me.VerticalProgressBar6.Name = "VerticalProgressBar6"
        Me.VerticalProgressBar6.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar6.Step = 10
        Me.VerticalProgressBar6.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar6.TabIndex = 11
        Me.VerticalProgressBar6.Value = 100
        '
        'VerticalProgressBar7
        '
        Me.VerticalProgressBar7.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar7.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar7.Location = New System.Drawing.Point(155, 41)
        Me.VerticalProgressBar7.Maximum = 100
        Me.VerticalProgressBar7.Minimum = 0
        Me.VerticalProgressBar7.Name = "VerticalProgressBar7"
        Me.VerticalProgressBar7.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar7.Step = 10
        Me.VerticalProgressBar7.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar7.TabIndex = 11
        Me.VerticalProgressBar7.Value = 100
        '
        'VerticalProgressBar8
        '
        Me.VerticalProgressBar8.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar8.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar8.Location = New System.Drawing.Point(174, 41)
        Me.VerticalProgressBar8.Maximum = 100
        Me.VerticalProgressBar8.Minimum = 0
        Me.VerticalProgressBar8.Name = "VerticalProgressBar8"
        Me.VerticalProgressBar8.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar8.Step = 10
        Me.VerticalProgressBar8.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar8.TabIndex = 11
        Me.VerticalProgressBar8.Value = 100
        '
        'VerticalProgressBar9
        '
        Me.VerticalProgressBar9.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar9.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar9.Location = New System.Drawing.Point(193, 41)
        Me.VerticalProgressBar9.Maximum = 100
        Me.VerticalProgressBar9.Minimum = 0
        Me.VerticalProgressBar9.Name = "VerticalProgressBar9"
        Me.VerticalProgressBar9.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar9.Step = 10
        Me.VerticalProgressBar9.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar9.TabIndex = 11
        Me.VerticalProgressBar9.Value = 100
        '
        'VerticalProgressBar10
        '
        Me.VerticalProgressBar10.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar10.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar10.Location = New System.Drawing.Point(212, 41)
        Me.VerticalProgressBar10.Maximum = 100
        Me.VerticalProgressBar10.Minimum = 0
        Me.VerticalProgressBar10.Name = "VerticalProgressBar10"
        Me.VerticalProgressBar10.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar10.Step = 10
        Me.VerticalProgressBar10.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar10.TabIndex = 11
        Me.VerticalProgressBar10.Value = 100
        '
        'VerticalProgressBar11
        '
        Me.VerticalProgressBar11.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar11.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar11.Location = New System.Drawing.Point(231, 41)
        Me.VerticalProgressBar11.Maximum = 100
        Me.VerticalProgressBar11.Minimum = 0
        Me.VerticalProgressBar11.Name = "VerticalProgressBar11"
        Me.VerticalProgressBar11.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar11.Step = 10
        Me.VerticalProgressBar11.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar11.TabIndex = 11
        Me.VerticalProgressBar11.Value = 100
        '
        'VerticalProgressBar12
        '
        Me.VerticalProgressBar12.BackColor = System.Drawing.SystemColors.Control
        Me.VerticalProgressBar12.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VerticalProgressBar12.Color = System.Drawing.Color.Blue
        Me.VerticalProgressBar12.Location = New System.Drawing.Point(250, 41)
        Me.VerticalProgressBar12.Maximum = 100
        Me.VerticalProgressBar12.Minimum = 0
        Me.VerticalProgressBar12.Name = "VerticalProgressBar12"
        Me.VerticalProgressBar12.Size = New System.Drawing.Size(13, 50)
        Me.VerticalProgressBar12.Step = 10
        Me.VerticalProgressBar12.Style = VerticalProgressBar.Styles.BarWithCaption
        Me.VerticalProgressBar12.TabIndex = 11
        Me.VerticalProgressBar12.Value = 100
        '
        'lbcn7
        '
        Me.lbcn7.AutoSize = True
        Me.lbcn7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn7.Location = New System.Drawing.Point(151, 22)
        Me.lbcn7.Name = "lbcn7"
        Me.lbcn7.Size = New System.Drawing.Size(22, 16)
        Me.lbcn7.TabIndex = 13
        Me.lbcn7.Text = "20"
        '
        'lbsn8
        '
        Me.lbsn8.AutoSize = True
        Me.lbsn8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn8.Location = New System.Drawing.Point(170, 92)
        Me.lbsn8.Name = "lbsn8"
        Me.lbsn8.Size = New System.Drawing.Size(22, 16)
        Me.lbsn8.TabIndex = 16
        Me.lbsn8.Text = "20"
        '
        'lbcn6
        '
        Me.lbcn6.AutoSize = True
        Me.lbcn6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn6.Location = New System.Drawing.Point(132, 22)
        Me.lbcn6.Name = "lbcn6"
        Me.lbcn6.Size = New System.Drawing.Size(22, 16)
        Me.lbcn6.TabIndex = 13
        Me.lbcn6.Text = "20"
        '
        'lbsn9
        '
        Me.lbsn9.AutoSize = True
        Me.lbsn9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn9.Location = New System.Drawing.Point(189, 92)
        Me.lbsn9.Name = "lbsn9"
        Me.lbsn9.Size = New System.Drawing.Size(22, 16)
        Me.lbsn9.TabIndex = 27
        Me.lbsn9.Text = "20"
        '
        'lbcn5
        '
        Me.lbcn5.AutoSize = True
        Me.lbcn5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn5.Location = New System.Drawing.Point(113, 22)
        Me.lbcn5.Name = "lbcn5"
        Me.lbcn5.Size = New System.Drawing.Size(22, 16)
        Me.lbcn5.TabIndex = 13
        Me.lbcn5.Text = "20"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(33, 15)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "C/No"
        '
        'lbcn8
        '
        Me.lbcn8.AutoSize = True
        Me.lbcn8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn8.Location = New System.Drawing.Point(170, 22)
        Me.lbcn8.Name = "lbcn8"
        Me.lbcn8.Size = New System.Drawing.Size(22, 16)
        Me.lbcn8.TabIndex = 13
        Me.lbcn8.Text = "20"
        '
        'lbsn3
        '
        Me.lbsn3.AutoSize = True
        Me.lbsn3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn3.Location = New System.Drawing.Point(75, 92)
        Me.lbsn3.Name = "lbsn3"
        Me.lbsn3.Size = New System.Drawing.Size(22, 16)
        Me.lbsn3.TabIndex = 21
        Me.lbsn3.Text = "20"
        '
        'lbcn4
        '
        Me.lbcn4.AutoSize = True
        Me.lbcn4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn4.Location = New System.Drawing.Point(94, 22)
        Me.lbcn4.Name = "lbcn4"
        Me.lbcn4.Size = New System.Drawing.Size(22, 16)
        Me.lbcn4.TabIndex = 13
        Me.lbcn4.Text = "20"
        '
        'lbsn4
        '
        Me.lbsn4.AutoSize = True
        Me.lbsn4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn4.Location = New System.Drawing.Point(94, 92)
        Me.lbsn4.Name = "lbsn4"
        Me.lbsn4.Size = New System.Drawing.Size(22, 16)
        Me.lbsn4.TabIndex = 20
        Me.lbsn4.Text = "20"
        '
        'lbcn3
        '
        Me.lbcn3.AutoSize = True
        Me.lbcn3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn3.Location = New System.Drawing.Point(75, 22)
        Me.lbcn3.Name = "lbcn3"
        Me.lbcn3.Size = New System.Drawing.Size(22, 16)
        Me.lbcn3.TabIndex = 13
        Me.lbcn3.Text = "20"
        '
        'lbsn7
        '
        Me.lbsn7.AutoSize = True
        Me.lbsn7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn7.Location = New System.Drawing.Point(151, 92)
        Me.lbsn7.Name = "lbsn7"
        Me.lbsn7.Size = New System.Drawing.Size(22, 16)
        Me.lbsn7.TabIndex = 17
        Me.lbsn7.Text = "20"
        '
        'lbcn9
        '
        Me.lbcn9.AutoSize = True
        Me.lbcn9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn9.Location = New System.Drawing.Point(189, 22)
        Me.lbcn9.Name = "lbcn9"
        Me.lbcn9.Size = New System.Drawing.Size(22, 16)
        Me.lbcn9.TabIndex = 13
        Me.lbcn9.Text = "20"
        '
        'lbsn12
        '
        Me.lbsn12.AutoSize = True
        Me.lbsn12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn12.Location = New System.Drawing.Point(246, 92)
        Me.lbsn12.Name = "lbsn12"
        Me.lbsn12.Size = New System.Drawing.Size(22, 16)
        Me.lbsn12.TabIndex = 28
        Me.lbsn12.Text = "20"
        '
        'lbcn2
        '
        Me.lbcn2.AutoSize = True
        Me.lbcn2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn2.Location = New System.Drawing.Point(56, 22)
        Me.lbcn2.Name = "lbcn2"
        Me.lbcn2.Size = New System.Drawing.Size(22, 16)
        Me.lbcn2.TabIndex = 13
        Me.lbcn2.Text = "20"
        '
        'lbcn1
        '
        Me.lbcn1.AutoSize = True
        Me.lbcn1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn1.Location = New System.Drawing.Point(37, 22)
        Me.lbcn1.Name = "lbcn1"
        Me.lbcn1.Size = New System.Drawing.Size(22, 16)
        Me.lbcn1.TabIndex = 13
        Me.lbcn1.Text = "20"
        '
        'lbsn10
        '
        Me.lbsn10.AutoSize = True
        Me.lbsn10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn10.Location = New System.Drawing.Point(208, 92)
        Me.lbsn10.Name = "lbsn10"
        Me.lbsn10.Size = New System.Drawing.Size(22, 16)
        Me.lbsn10.TabIndex = 26
        Me.lbsn10.Text = "20"
        '
        'lbcn10
        '
        Me.lbcn10.AutoSize = True
        Me.lbcn10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn10.Location = New System.Drawing.Point(208, 22)
        Me.lbcn10.Name = "lbcn10"
        Me.lbcn10.Size = New System.Drawing.Size(22, 16)
        Me.lbcn10.TabIndex = 13
        Me.lbcn10.Text = "20"
        '
        'lbsn5
        '
        Me.lbsn5.AutoSize = True
        Me.lbsn5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn5.Location = New System.Drawing.Point(113, 92)
        Me.lbsn5.Name = "lbsn5"
        Me.lbsn5.Size = New System.Drawing.Size(22, 16)
        Me.lbsn5.TabIndex = 15
        Me.lbsn5.Text = "20"
        '
        'lbsn6
        '
        Me.lbsn6.AutoSize = True
        Me.lbsn6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn6.Location = New System.Drawing.Point(132, 92)
        Me.lbsn6.Name = "lbsn6"
        Me.lbsn6.Size = New System.Drawing.Size(22, 16)
        Me.lbsn6.TabIndex = 14
        Me.lbsn6.Text = "20"
        '
        'lbcn11
        '
        Me.lbcn11.AutoSize = True
        Me.lbcn11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn11.Location = New System.Drawing.Point(227, 22)
        Me.lbcn11.Name = "lbcn11"
        Me.lbcn11.Size = New System.Drawing.Size(22, 16)
        Me.lbcn11.TabIndex = 13
        Me.lbcn11.Text = "20"
        '
        'lbsn2
        '
        Me.lbsn2.AutoSize = True
        Me.lbsn2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn2.Location = New System.Drawing.Point(56, 92)
        Me.lbsn2.Name = "lbsn2"
        Me.lbsn2.Size = New System.Drawing.Size(22, 16)
        Me.lbsn2.TabIndex = 18
        Me.lbsn2.Text = "20"
        '
        'lbsn11
        '
        Me.lbsn11.AutoSize = True
        Me.lbsn11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn11.Location = New System.Drawing.Point(227, 92)
        Me.lbsn11.Name = "lbsn11"
        Me.lbsn11.Size = New System.Drawing.Size(22, 16)
        Me.lbsn11.TabIndex = 29
        Me.lbsn11.Text = "20"
        '
        'lbcn12
        '
        Me.lbcn12.AutoSize = True
        Me.lbcn12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcn12.Location = New System.Drawing.Point(246, 22)
        Me.lbcn12.Name = "lbcn12"
        Me.lbcn12.Size = New System.Drawing.Size(22, 16)
        Me.lbcn12.TabIndex = 13
        Me.lbcn12.Text = "20"
        '
        'lbsn1
        '
        Me.lbsn1.AutoSize = True
        Me.lbsn1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsn1.Location = New System.Drawing.Point(37, 92)
        Me.lbsn1.Name = "lbsn1"
        Me.lbsn1.Size = New System.Drawing.Size(22, 16)
        Me.lbsn1.TabIndex = 19
        Me.lbsn1.Text = "20"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(6, 92)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(31, 15)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "PRN"
        '
        'VPB
        '
        Me.VPB.BorderStyle = VerticalProgressBar.BorderStyles.Single
        Me.VPB.Color = System.Drawing.Color.Gray
        Me.VPB.Location = New System.Drawing.Point(15, 41)
        Me.VPB.Maximum = 100
        Me.VPB.Minimum = 0
        Me.VPB.Name = "VPB"
        Me.VPB.Size = New System.Drawing.Size(13, 50)
        Me.VPB.Step = 10
        Me.VPB.Style = VerticalProgressBar.Styles.Normal
        Me.VPB.TabIndex = 13
        Me.VPB.Value = 100
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.VPB)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.lbsn1)
        Me.GroupBox2.Controls.Add(Me.lbcn12)
        Me.GroupBox2.Controls.Add(Me.lbsn11)
        Me.GroupBox2.Controls.Add(Me.lbsn2)
        Me.GroupBox2.Controls.Add(Me.lbcn11)
        Me.GroupBox2.Controls.Add(Me.lbsn6)
        Me.GroupBox2.Controls.Add(Me.lbsn5)
        Me.GroupBox2.Controls.Add(Me.lbcn10)
        Me.GroupBox2.Controls.Add(Me.lbsn10)
        Me.GroupBox2.Controls.Add(Me.lbcn1)
        Me.GroupBox2.Controls.Add(Me.lbcn2)
        Me.GroupBox2.Controls.Add(Me.lbsn12)
        Me.GroupBox2.Controls.Add(Me.lbcn9)
        Me.GroupBox2.Controls.Add(Me.lbsn7)
        Me.GroupBox2.Controls.Add(Me.lbcn3)
        Me.GroupBox2.Controls.Add(Me.lbsn4)
        Me.GroupBox2.Controls.Add(Me.lbcn4)
        Me.GroupBox2.Controls.Add(Me.lbsn3)
        Me.GroupBox2.Controls.Add(Me.lbcn8)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.lbcn5)
        Me.GroupBox2.Controls.Add(Me.lbsn9)
        Me.GroupBox2.Controls.Add(Me.lbcn6)
        Me.GroupBox2.Controls.Add(Me.lbsn8)
        Me.GroupBox2.Controls.Add(Me.lbcn7)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar12)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar11)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar10)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar9)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar8)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar7)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar6)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar5)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar4)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar3)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar2)
        Me.GroupBox2.Controls.Add(Me.VerticalProgressBar1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(346, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(276, 125)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CNR"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'bkWork
        '
        Me.bkWork.WorkerReportsProgress = True
        '
        'Timer3
        '
        Me.Timer3.Interval = 250
        '
        'GetACKTimer
        '
        Me.GetACKTimer.Interval = 500
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "LOCUS_DataLogger"
        Me.OpenFileDialog1.Filter = "(*.bin)|*.bin"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "LOCUS_DataLogger"
        Me.OpenFileDialog2.Filter = "(*.xml)|*.xml"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "LogNEMA"
        Me.SaveFileDialog1.Filter = "(*.txt)|*.txt"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._3339_21
        Me.ClientSize = New System.Drawing.Size(624, 620)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MT3339 PC Tool v1.2"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.num8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

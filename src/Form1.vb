' Declares the controls and shared state of a Windows Forms window, as fields the rest of this
' partial class reads and writes. Each control field is WithEvents, so its events are wired to
' methods through Handles clauses. Four timers drive periodic work on the UI thread. The other
' fields hold port and baud-rate settings, counters, flags, command strings, byte buffers, a log
' stream, and GPS week, time-of-week and offset values for time conversion.
#Region " Imported Namespaces "
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Math
Imports System.ComponentModel
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, a Handles clause stays bound to whichever control the
    ''' field currently refers to, so assigning a new control moves the handler with it.
    ''' </summary>
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btnPeriodicEPH As System.Windows.Forms.Button
    Friend WithEvents btnStandby As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents btnALSet As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnFR As System.Windows.Forms.Button
    Friend WithEvents btnHot As System.Windows.Forms.Button
    Friend WithEvents btnWarm As System.Windows.Forms.Button
    Friend WithEvents btnCold As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may update labels such as
    ''' lbSec directly, but a long handler freezes the window until it returns.
    ''' </summary>
    Friend WithEvents CountSecTimer As System.Windows.Forms.Timer
    Friend WithEvents lbSec As System.Windows.Forms.Label
    Friend WithEvents btnAIC As System.Windows.Forms.Button
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents lbJ4 As System.Windows.Forms.Label
    Friend WithEvents lbJ3 As System.Windows.Forms.Label
    Friend WithEvents btnEASY As System.Windows.Forms.Button
    Friend WithEvents lbJ2 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents lbJ1 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents btnEASYQuery As System.Windows.Forms.Button
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents lbContent As System.Windows.Forms.Label
    Friend WithEvents CheckTimer As System.Windows.Forms.Timer
    Friend WithEvents HZtimer As System.Windows.Forms.Timer
    Friend WithEvents NMATimer As System.Windows.Forms.Timer

    Public strComport As String
    Public intBaudrate As Integer

    ''' <summary>
    ''' Integer fields start at 0 and Boolean fields at False until other code assigns them.
    ''' </summary>
    Public FailCount As Integer
    Public AckCount As Integer
    Public CountFlag As Boolean

    Public lenfile As Integer
    ''' <summary>
    ''' Declared without an As clause, so the field is typed Object; using it as a number depends on
    ''' late-bound conversion, which Option Strict On would reject.
    ''' </summary>
    Public Binary_Mode
    ''' <summary>
    ''' These arrays have no size and stay Nothing until they are allocated with ReDim or assigned,
    ''' so indexing them earlier throws NullReferenceException.
    ''' </summary>
    Public EPOpacket() As Byte
    Public EPOtemp() As Byte
    Public EPOcnt As Integer
    Public totEPOcnt As Integer
    Public gpsmode As Integer
    Public flagAGPS As Boolean
    Public flagFinal As Boolean
    Public flagStop As Boolean
    Public prechr As Byte
    Public strName As String
    Public strPWD As String
    Public strFTPPath As String
    Public strTempPath As String
    ''' <summary>
    ''' A BinaryReader keeps its underlying stream open until it is closed, and reading past the end
    ''' throws EndOfStreamException.
    ''' </summary>
    Public binFile As BinaryReader
    Public intComIndex As Integer
    Public intBaudrateindex As Integer
    Public aryComPorts() As String
    Public ScanCount As Integer
    ''' <summary>
    ''' The start of the count of seconds that GPStoUTC adds: 1970-01-01 00:00.
    ''' </summary>
    Public tDate As DateTime = #1/1/1970#
    Public intGPSWeek As Integer
    Public intGPSTow As Integer
    Public intUTCcor As Integer
    ''' <summary>
    ''' 7 × 24 × 3600 = 604800 seconds in one week, so whole weeks convert to seconds by
    ''' multiplying, e.g. 2 weeks = 1209600.
    ''' </summary>
    Private Const intSecsInWeek As Integer = 604800
    ''' <summary>
    ''' The offset in the constant below equals 3657 days × 86400 s = 315964800: 1970-01-06 to
    ''' 1980-01-06 is 3652 days because 1972 and 1976 are leap years, plus the five days from
    ''' January 1 to January 6.
    ''' </summary>
    Public intGPSsecond As Integer

    ' 1980/1/6 = 315964800(sec)  = UTC
    ' 1970/1/1 = 0(sec)
    Private Const intDiff_GPS_C_time As Integer = 315964800

    Public ExpireFlag As Boolean
    Public ChkEPO As String

    Public ErrMode As Integer
    Public AutoScan As Integer

    Public strdata As String
    Public Act_Sat_Num As Integer
    Public Disp_Sat_Num As Integer
    Public FixType As Integer
    Public Date_Acc As Integer
    Public DisSec As Single

    Public strActSat As String

    ''' <summary>
    ''' These command strings are Nothing until assigned, so each must be set before it is sent or
    ''' compared.
    ''' </summary>
    Public CmdColdStart As String
    Public CmdHotStart As String
    Public CmdWarmStart As String
    Public CmdFactoryReset As String
    Public CmdQueryFWversion As String
    Public CmdQueryNMAformat As String
    Public CmdHZ As String
    Public Cmd400 As String
    Public CmdSet1Hz As String
    Public CmdSetNMADeafault As String
    Public flagConn As Boolean
    Public disConnSec As Integer
    Public ReadSec As Integer
    Public tempCNsec As Integer
    Public flagWait As Boolean
    Public intWaitSec As Integer
    Public CaseMsg As Integer
    Public blFix As Boolean

    Public tempversion As String
    Public intWaitFixType As Integer
    Public intTTFF As Integer
    Public CmdStandbyMode As String
    Public CmdLOXQuery_status As String
    Public CmdLOXEraseFlash As String
    Public CmdLOXStopLogger As String
    Public CmdLOXStartLogger As String
    Public CmdLOXLogNow As String
    Public CmdLOXDonwloadFullData As String
    Public CmdLOXDonwloadData As String
    Public CmdALModeGoback As String
    Public CmdALModeStandby As String
    Public CmdAICEnable As String
    Public CmdAICDisable As String
    Public CmdEASyQuery As String
    Public CmdEASyEnable As String
    Public CmdEASyDisable As String
    Public PowerSavingMode As Integer
    Public AICMode As Integer
    Public _radar As Blaney.Radar

    Public blLogNEMA As Boolean
    Public strFilePath As String
    ''' <summary>
    ''' A FileStream keeps its file handle until Close or Dispose, so the log file stays locked to
    ''' other writers while this field holds an open stream.
    ''' </summary>
    Public logFile As FileStream

    Public flagGSA As Boolean
    Public flagGGA As Boolean

    Public tzi As TimeZoneInformation

End Class

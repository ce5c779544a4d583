Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: Form1 as the program makes it (My.Forms' default instance), in a fresh folder that
''' holds COM3, one end of a socat pseudo-terminal pair whose other end the receiver stand-in holds.
''' It answers the tool's message boxes (Yes) and file dialogs (FileAnswer) while they are open.
''' </summary>
Public NotInheritable Class Rig
    Implements IDisposable

    Public Shared ReadOnly Root As String = FindRoot()
    Public ReadOnly Dir As String
    Public ReadOnly Messages As New List(Of String)
    Public FileAnswer As String
    Private ReadOnly _procs As New List(Of Process)
    Private ReadOnly _oldDir As String = Environment.CurrentDirectory
    Private WithEvents DialogTimer As New System.Windows.Forms.Timer With {.Interval = 200, .Enabled = True}

    Public Sub New(Optional receiver As Boolean = True, Optional ftp As Boolean = False)
        Dir = Path.Combine(Path.GetTempPath(), "rig-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        ' Mono's file dialogs open on the desktop folder and complain when it is missing.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        Environment.CurrentDirectory = Dir
        If receiver Then
            Start("socat", "pty,raw,echo=0,link=COM3 pty,raw,echo=0,link=receiver.pty")
            Until(Function() File.Exists("receiver.pty"), 5)
            Start("mono", Quote(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Receiver.exe")) & " receiver.pty COM3 " & Quote(Path.Combine(Root, "stubs", "scenario.txt")) & " .")
        End If
        If ftp Then Start("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21 -d " & Quote(Dir))
        Form.Show()
        Pump(0.3)
    End Sub

    Public ReadOnly Property Form As _3339_Tool.Form1
        Get
            Return _3339_Tool.My.MyProject.Forms.Form1
        End Get
    End Property

    Public ReadOnly Property Form2 As _3339_Tool.Form2
        Get
            Return _3339_Tool.My.MyProject.Forms.Form2
        End Get
    End Property

    ''' <summary>Picks a port and 9600 and clicks Open, as a user does; waits for the receiver's fix when the port is COM3.</summary>
    Public Sub Connect(Optional port As String = "COM3")
        Form.CbBComPort.Text = port
        Form.CbBBaudrate.Text = "9600"
        Form.btnConnect.PerformClick()
        If port = "COM3" Then Assert.True(Until(Function() Form.lbFixtype.Text = "3D", 10), "no fix from the receiver stand-in")
    End Sub

    ''' <summary>
    ''' Waits until Form1's start-up queries (update rate, NMEA settings, EPO and firmware) are answered
    ''' and no longer sent: each byte they send wakes a receiver in standby.
    ''' </summary>
    Public Sub AwaitStartupQueries()
        Assert.True(Until(Function() Not Form.HZtimer.Enabled AndAlso Not Form.NMATimer.Enabled AndAlso Not Form.GetACKTimer.Enabled, 5), "start-up queries unanswered")
    End Sub

    ''' <summary>Clicks a button as a user does: its tab page is brought to the front first.</summary>
    Public Sub Click(ByVal button As Button)
        BringForward(button)
        button.PerformClick()
    End Sub

    ''' <summary>Clicks a control with the mouse, through the X server (xdotool), once its tab page is in front.</summary>
    Public Sub MouseClick(ByVal target As Control)
        BringForward(target)
        Dim p As Point = target.PointToScreen(New Point(target.Width \ 2, target.Height \ 2))
        Process.Start(New ProcessStartInfo("xdotool", "mousemove " & p.X & " " & p.Y & " click 1") With {.UseShellExecute = False}).WaitForExit()
        Pump(0.3)
    End Sub

    Private Shared Sub BringForward(ByVal target As Control)
        Dim c As Control = target
        While c IsNot Nothing
            If TypeOf c Is TabPage Then DirectCast(c.Parent, TabControl).SelectedTab = DirectCast(c, TabPage)
            c = c.Parent
        End While
        Pump(0.05)
    End Sub

    ''' <summary>A control of Form1 or Form2 by name, for those the form keeps private.</summary>
    Public Function Find(Of T As Control)(ByVal owner As Control, ByVal name As String) As T
        Return DirectCast(owner.Controls.Find(name, True).Single(), T)
    End Function

    Public Shared Sub Pump(ByVal seconds As Double)
        Until(Function() False, seconds)
    End Sub

    ''' <summary>Runs the message loop until the condition holds or the time is up; returns the condition.</summary>
    Public Shared Function Until(ByVal condition As Func(Of Boolean), ByVal seconds As Double) As Boolean
        Dim deadline As DateTime = DateTime.UtcNow.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While DateTime.UtcNow < deadline
        Return condition()
    End Function

    Private Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            Dim t As Type = f.GetType()
            If t.FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                Messages.Add(CStr(t.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = DialogResult.Yes
            ElseIf t.FullName = "System.Windows.Forms.CommonDialog+DialogForm" AndAlso FileAnswer IsNot Nothing Then
                Dim all As List(Of Control) = Descendants(f)
                all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList AndAlso c.GetType() Is GetType(ComboBox)).Text = FileAnswer
                all.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
            Else
                Continue For
            End If
            Exit For
        Next
    End Sub

    Private Shared Function Descendants(ByVal c As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each k As Control In c.Controls
            list.Add(k)
            list.AddRange(Descendants(k))
        Next
        Return list
    End Function

    Private Sub Start(ByVal file As String, ByVal args As String)
        Dim p As New Process With {.StartInfo = New ProcessStartInfo(file, args) With {.UseShellExecute = False, .WorkingDirectory = Dir}}
        p.StartInfo.EnvironmentVariables.Remove("LD_PRELOAD")
        p.Start()
        _procs.Add(p)
    End Sub

    Private Shared Function Quote(ByVal s As String) As String
        Return """" & s & """"
    End Function

    Private Shared Function FindRoot() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        While Not System.IO.File.Exists(Path.Combine(d, "stubs", "scenario.txt"))
            d = Path.GetDirectoryName(d.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return d
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        DialogTimer.Enabled = False
        If Form.SerialPort1.IsOpen Then Form.btnCancel.PerformClick()
        Form.Close()
        Pump(0.2)
        For Each p As Process In _procs
            Try
                p.Kill()
            Catch ex As Exception
            End Try
            p.WaitForExit()
        Next
        Environment.CurrentDirectory = _oldDir
        Try
            Directory.Delete(Dir, True)
        Catch ex As IOException
        End Try
    End Sub
End Class

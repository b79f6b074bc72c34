Imports Microsoft.Win32
Imports 剑儿服务器木马监控器

' The server tools tab. Each test starts with an empty record of the stand-ins' calls.
<Collection("Program")>
Public Class ServerToolsTests
    Public Sub New()
        ' Each test's expected calls then include only the calls that test made.
        ClearCalls()
    End Sub

    ' Clicks and answers the message that the click shows.
    Private Sub ClickWithMessage(ByVal target As Object)
        Post(Sub() Click(target))
        Dim d As Form = Dialog()
        Assert.NotNull(d)
        CloseDialog(d, DialogResult.OK)
    End Sub

    ' Mono's registry keys hold what they read when opened, so each read opens the key afresh.
    Private Function Reg(ByVal key As String, ByVal name As String) As Object
        ' CreateSubKey opens the key and creates it if absent, so a missing value reads as Nothing
        ' instead of failing.
        Using k As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\" & key)
            Return k.GetValue(name)
        End Using
    End Function

    <Fact>
    Public Sub PortGoesIntoBothRemoteDesktopValuesAndBadPortIsRefused()
        Dim f As Form1 = Harness.Main
        ' Both registry keys where the remote desktop port is kept.
        Dim keys As String() = {"Control\Terminal Server\Wds\rdpwd\Tds\tcp", "Control\Terminal Server\WinStations\RDP-Tcp"}
        ' The old values, Nothing where unset, are written back in Finally.
        Dim old = keys.Select(Function(x) Reg(x, "PortNumber")).ToArray()
        Try
            UI(Sub() f.TextBox_其它安全工具_3389端口.Text = "13389")
            ClickWithMessage(f.Button_其它安全工具_确定修改3389)
            ' The port is stored as a number, so it equals the Integer 13389.
            Assert.All(keys, Sub(x) Assert.Equal(13389, Reg(x, "PortNumber")))
            ' 70000 is above the largest TCP port, 65535, so it is refused and both values keep
            ' 13389.
            UI(Sub() f.TextBox_其它安全工具_3389端口.Text = "70000")
            ClickWithMessage(f.Button_其它安全工具_确定修改3389)
            Assert.All(keys, Sub(x) Assert.Equal(13389, Reg(x, "PortNumber")))
        Finally
            For i As Integer = 0 To 1
                Using k As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\" & keys(i))
                    ' A value that was absent is deleted again instead of keeping the test's port.
                    If old(i) Is Nothing Then k.DeleteValue("PortNumber", False) Else k.SetValue("PortNumber", old(i))
                End Using
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ScheduledRestartRunsShutdownOnceAtTheSetMinute()
        Dim f As Form1 = Harness.Main
        Dim t As Timer = CType(Field("Timer每天时间"), Timer)
        Try
            UI(Sub()
                   ' The hour list's index equals the hour, so index 0 is hour 0.
                   f.ComboBox其它安全工具_定时重启服务器时.SelectedIndex = Now.Hour
                   f.ComboBox其它安全工具_定时重启服务器分.Text = Now.Minute.ToString()
               End Sub)
            ' Ticking the box starts Timer每天时间.
            Click(f.CheckBox其它安全工具_定时重启系统)
            Assert.True(UI(Function() t.Enabled))
            Tick(t)
            ' A second tick within the same minute must not add a second call.
            Tick(t)
            ' /r restarts the machine and /t 0 sets no delay.
            Assert.Equal({"shutdown.exe /r /t 0"}, Calls())
        Finally
            ' Clicking again unticks the box, which must stop the timer.
            Click(f.CheckBox其它安全工具_定时重启系统)
        End Try
        Assert.False(UI(Function() t.Enabled))
    End Sub

    <Fact>
    Public Sub ScheduleWithBadHourIsRefused()
        Dim f As Form1 = Harness.Main
        ' 24 is outside the hours 0 to 23.
        UI(Sub() f.ComboBox其它安全工具_定时重启服务器时.Text = "24")
        UI(Sub() f.ComboBox其它安全工具_定时重启服务器分.SelectedIndex = 2)
        ' The click shows a message, and the box does not stay ticked.
        ClickWithMessage(f.CheckBox其它安全工具_定时重启系统)
        Assert.False(UI(Function() f.CheckBox其它安全工具_定时重启系统.Checked))
        Assert.False(UI(Function() CType(Field("Timer每天时间"), Timer).Enabled))
    End Sub

    <Fact>
    Public Sub ScriptComponentBoxesUnregisterAndRegisterBack()
        Dim f As Form1 = Harness.Main
        ' Each box is ticked and then unticked, giving one unregister call and one register call
        ' for its DLL.
        For Each box In {f.CheckBox_关闭shellapplication, f.CheckBox_关闭WscriptShell, f.CheckBox_防止ASP加密的木马运行}
            Click(box)
            Click(box)
        Next
        Assert.True(WaitFor(Function() Calls().Length = 6))
        ' Six distinct calls: each of the three DLLs once with /u and once without.
        Assert.Equal(6, Calls().Distinct().Count())
        For Each dll In {"shell32.dll", "wshom.ocx", "scrrun.dll"}
            Assert.Contains("regsvr32.exe /u C:\Windows\system32\" & dll, Calls())
            Assert.Contains("regsvr32.exe C:\Windows\system32\" & dll, Calls())
        Next
    End Sub

    <Fact>
    Public Sub SynFloodBoxSetsAndRemovesTcpipValues()
        Dim f As Form1 = Harness.Main
        Click(f.CheckBox防止SYN洪水攻击)
        ' Ticking sets SynAttackProtect to 2; unticking deletes the value.
        Assert.Equal(2, Reg("Services\Tcpip\Parameters", "SynAttackProtect"))
        Click(f.CheckBox防止SYN洪水攻击)
        Assert.Null(Reg("Services\Tcpip\Parameters", "SynAttackProtect"))
    End Sub

    <Fact>
    Public Sub MemoryAndCpuFillLabelsAndBars()
        Dim f As Form1 = Harness.Main
        Click(f.Button_其它安全工具_获取内存及CPU)
        ' Memory use is shown as a percentage from 1 to 100.
        Assert.InRange(UI(Function() f.ProgressBar内存管理.Value), 1, 100)
        Assert.StartsWith("内存使用 ", UI(Function() f.Label内存管理.Text))
        Dim cores As Integer = CInt(Field("CpuCoreCount"))
        Assert.InRange(cores, 1, 1024)
        ' There is one CPU counter per core.
        Assert.Equal(cores, CType(Field("CpuCounters"), Array).Length)
        Assert.Contains(cores & " 核", UI(Function() f.LabelCPU管理.Text))
    End Sub

    <Fact>
    Public Sub IisButtonsShowTheStateIisresetReports()
        Dim f As Form1 = Harness.Main
        Click(f.Button停止IIS)
        ' After each iisreset command the status is read and shown in the label.
        Assert.True(WaitFor(Function() f.Label_其它安全工具_IIS状态.Text = "IIS状态：Stopped"))
        Click(f.Button启动IIS)
        Assert.True(WaitFor(Function() f.Label_其它安全工具_IIS状态.Text = "IIS状态：Running"))
        Click(f.Button重启IIS)
        Assert.True(WaitFor(Function() Calls().Length = 6))
        ' The second word of each call is the iisreset switch; every command is followed by
        ' /status.
        Assert.Equal({"/stop", "/status", "/start", "/status", "/restart", "/status"}, Calls().Select(Function(x) x.Split(" "c)(1)))
    End Sub

    <Fact>
    Public Sub ScheduledIisRestartRunsOnceAtTheSetMinute()
        Dim f As Form1 = Harness.Main
        Dim t As Timer = CType(Field("Timer_每分"), Timer)
        Try
            UI(Sub()
                   ' The hour is set by text here, unlike the restart schedule above, which uses
                   ' the index.
                   f.ComboBox_其它安全工具_定时重启iis时.Text = Now.Hour.ToString()
                   f.ComboBox_其它安全工具_定时重启iis分.Text = Now.Minute.ToString()
               End Sub)
            Click(f.CheckBox_其它安全工具_定时重启iis)
            Assert.True(UI(Function() t.Enabled))
            Tick(t)
            Tick(t)
            ' The restart and status calls are awaited, since the check waits for them to appear.
            Assert.True(WaitFor(Function() Calls().Length = 2))
            ' The pause gives a second trigger time to add calls, which the exact list below would
            ' show.
            Threading.Thread.Sleep(300)
            Assert.Equal({"iisreset.exe /restart", "iisreset.exe /status"}, Calls())
        Finally
            Click(f.CheckBox_其它安全工具_定时重启iis)
        End Try
        Assert.False(UI(Function() t.Enabled))
    End Sub
End Class

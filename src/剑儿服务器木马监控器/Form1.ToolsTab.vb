Imports System.Threading
Imports Microsoft.Win32

Namespace 剑儿服务器木马监控器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' The set hour and minute of the two schedules, and the day each last fired.
    Dim 重启系统时, 重启系统分, 重启IIS时, 重启IIS分 As Integer
    Dim 重启系统日, 重启IIS日 As Date

    ''' <summary>
    ''' Writes the typed port (1 to 65535) into both remote desktop PortNumber values.
    ''' </summary>
    Private Sub Button_其它安全工具_确定修改3389_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_其它安全工具_确定修改3389.Click
        Dim port As Integer
        If Not Integer.TryParse(TextBox_其它安全工具_3389端口.Text.Trim(), port) OrElse port < 1 OrElse port > 65535 Then
            MsgBox("端口须是 1 到 65535 之间的数字")
            Exit Sub
        End If
        Try
            For Each key As String In {"Wds\rdpwd\Tds\tcp", "WinStations\RDP-Tcp"}
                Using k As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Terminal Server\" & key)
                    k.SetValue("PortNumber", port, RegistryValueKind.DWord)
                End Using
            Next
            MsgBox("远程桌面端口已改为 " & port & "，重启后生效")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox其它安全工具_定时重启系统_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox其它安全工具_定时重启系统.Click
        Timer每天时间.Enabled = 定时(CheckBox其它安全工具_定时重启系统, ComboBox其它安全工具_定时重启服务器时, ComboBox其它安全工具_定时重启服务器分, 重启系统时, 重启系统分, 重启系统日)
    End Sub

    Private Sub Timer每天时间_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer每天时间.Tick
        Try
            If 到点(重启系统时, 重启系统分, 重启系统日) Then 运行("shutdown.exe", "/r /t 0")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBox_其它安全工具_定时重启iis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_其它安全工具_定时重启iis.Click
        Timer_每分.Enabled = 定时(CheckBox_其它安全工具_定时重启iis, ComboBox_其它安全工具_定时重启iis时, ComboBox_其它安全工具_定时重启iis分, 重启IIS时, 重启IIS分, 重启IIS日)
    End Sub

    Private Sub Timer_每分_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_每分.Tick
        If 到点(重启IIS时, 重启IIS分, 重启IIS日) Then IIS操作("/restart")
    End Sub

    ''' <summary>
    ''' Takes the schedule's hour and minute when its box is checked; refuses bad values with a
    ''' message and clears the box. True when the schedule is on.
    ''' </summary>
    Private Function 定时(ByVal box As CheckBox, ByVal 时框 As ComboBox, ByVal 分框 As ComboBox, ByRef 时 As Integer, ByRef 分 As Integer, ByRef 上次 As Date) As Boolean
        If Not box.Checked Then Return False
        时 = 时间值(时框, 1, 23)
        分 = 时间值(分框, 5, 59)
        If 时 < 0 OrElse 分 < 0 Then
            box.Checked = False
            MsgBox("请选择或输入时（0-23）和分（0-59）")
            Return False
        End If
        上次 = Date.MinValue
        Return True
    End Function

    ''' <summary>
    ''' The items are hidden strings, so a chosen item counts by its place: the hours list is 0 to
    ''' 23 and the 11 minutes 0, 5, ... 50. Typed text is read as the number itself. -1 when bad.
    ''' </summary>
    Private Function 时间值(ByVal box As ComboBox, ByVal 步长 As Integer, ByVal 最大 As Integer) As Integer
        Dim v As Integer
        If box.SelectedIndex >= 0 AndAlso box.Text = CStr(box.SelectedItem) Then Return box.SelectedIndex * 步长
        If Integer.TryParse(box.Text.Trim(), v) AndAlso v >= 0 AndAlso v <= 最大 Then Return v
        Return -1
    End Function

    ''' <summary>
    ''' True once a day, at the set local time or up to a minute after it (a late timer tick may
    ''' step over the minute itself). GetSystemTime gives UTC.
    ''' </summary>
    Private Function 到点(ByVal 时 As Integer, ByVal 分 As Integer, ByRef 上次 As Date) As Boolean
        Dim st As SYSTEMTIME_INFO
        GetSystemTime(st)
        Dim 现在 As Date = New Date(st.wYear, st.wMonth, st.wDay, st.wHour, st.wMinute, st.wSecond, DateTimeKind.Utc).ToLocalTime()
        Dim 秒 As Double = (现在 - 现在.Date.AddHours(时).AddMinutes(分)).TotalSeconds
        If 秒 < 0 OrElse 秒 >= 120 OrElse 上次 = 现在.Date Then Return False
        上次 = 现在.Date
        Return True
    End Function

    ''' <summary>
    ''' Starts a program by its .exe name found on PATH; waits for it and returns its output,
    ''' or returns at once when told not to wait.
    ''' </summary>
    Private Function 运行(ByVal exe As String, ByVal args As String, Optional ByVal 等待 As Boolean = True) As String
        Using p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = 等待, .CreateNoWindow = True})
            If Not 等待 Then Return ""
            Dim s As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s
        End Using
    End Function

    Private Sub CheckBox_关闭shellapplication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_关闭shellapplication.Click
        脚本组件(CheckBox_关闭shellapplication, "shell32.dll")
    End Sub

    Private Sub CheckBox_关闭WscriptShell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_关闭WscriptShell.Click
        脚本组件(CheckBox_关闭WscriptShell, "wshom.ocx")
    End Sub

    ' scrrun.dll holds the script encoder object and the file system object that encoded ASP
    ' backdoors work through.
    Private Sub CheckBox_防止ASP加密的木马运行_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_防止ASP加密的木马运行.Click
        脚本组件(CheckBox_防止ASP加密的木马运行, "scrrun.dll")
    End Sub

    ''' <summary>
    ''' Unregisters the component in the system folder when the box is checked, registers it back
    ''' when cleared; regsvr32 reports its own result.
    ''' </summary>
    Private Sub 脚本组件(ByVal box As CheckBox, ByVal file As String)
        Dim sysDir As New System.Text.StringBuilder(260)
        GetSystemDirectory(sysDir, sysDir.Capacity)
        Try
            运行("regsvr32.exe", If(box.Checked, "/u ", "") & """" & sysDir.ToString() & "\" & file & """", False)
        Catch ex As Exception
            box.Checked = Not box.Checked
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox防止SYN洪水攻击_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox防止SYN洪水攻击.Click
        Dim names() As String = {"SynAttackProtect", "TcpMaxHalfOpen", "TcpMaxHalfOpenRetried"}
        Dim values() As Integer = {2, 500, 400}
        Try
            Using k As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters")
                For i As Integer = 0 To names.Length - 1
                    If CheckBox防止SYN洪水攻击.Checked Then k.SetValue(names(i), values(i), RegistryValueKind.DWord) Else k.DeleteValue(names(i), False)
                Next
            End Using
        Catch ex As Exception
            CheckBox防止SYN洪水攻击.Checked = Not CheckBox防止SYN洪水攻击.Checked
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the memory load (not the sizes: GlobalMemoryStatus caps them at 4 GB) and the
    ''' processor use, the mean of one counter per core. The counters are made and sampled once
    ''' on the first click, since a counter's first value is 0.
    ''' </summary>
    Private Sub Button_其它安全工具_获取内存及CPU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_其它安全工具_获取内存及CPU.Click
        Try
            GlobalMemoryStatus(MemoryInfo)
            ProgressBar内存管理.Value = Math.Min(100, CInt(MemoryInfo.dwMemoryLoad))
            Label内存管理.Text = "内存使用 " & MemoryInfo.dwMemoryLoad & "%"
            If CpuCounters Is Nothing Then
                Dim info As CPU_INFO
                GetSystemInfo(info)
                CpuCoreCount = Math.Max(1, CInt(info.dwNumberOfProcessors))
                ReDim CpuCounters(CpuCoreCount - 1)
                For i As Integer = 0 To CpuCoreCount - 1
                    CpuCounters(i) = New PerformanceCounter("Processor", "% Processor Time", i.ToString)
                    CpuCounters(i).NextValue()
                Next
                Thread.Sleep(500)
            End If
            ' Mono's counters may give a value a little below 0.
            CpuUsagePercent = Math.Max(0, Math.Min(100, CInt(CpuCounters.Average(Function(c) c.NextValue()))))
            ProgressBarCPU管理.Value = CpuUsagePercent
            LabelCPU管理.Text = "CPU " & CpuUsagePercent & "%（" & CpuCoreCount & " 核）"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button启动IIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button启动IIS.Click
        IIS操作("/start")
    End Sub

    Private Sub Button停止IIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button停止IIS.Click
        IIS操作("/stop")
    End Sub

    Private Sub Button重启IIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button重启IIS.Click
        IIS操作("/restart")
    End Sub

    ''' <summary>
    ''' Runs iisreset with the given switch, then iisreset /status, on IisWatchThread, and shows
    ''' the web service's state (W3SVC line) in Label_其它安全工具_IIS状态.
    ''' </summary>
    Private Sub IIS操作(ByVal args As String)
        Label_其它安全工具_IIS状态.Text = "IIS状态：…"
        IisWatchThread = New Thread(Sub()
                                        Try
                                            运行("iisreset.exe", args)
                                            Dim line As String = 运行("iisreset.exe", "/status").Split(vbLf).FirstOrDefault(Function(x) x.Contains("W3SVC"))
                                            IisStatus = If(line Is Nothing, "未知", line.Substring(line.LastIndexOf(":") + 1).Trim())
                                        Catch ex As Exception
                                            IisStatus = ex.Message
                                        End Try
                                        Label_其它安全工具_IIS状态.BeginInvoke(New Action(Sub() Label_其它安全工具_IIS状态.Text = "IIS状态：" & IisStatus))
                                    End Sub)
        IisWatchThread.IsBackground = True
        IisWatchThread.Start()
    End Sub

End Class
End Namespace

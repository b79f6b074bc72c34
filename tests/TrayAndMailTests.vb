Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Threading.Tasks
Imports Microsoft.Win32
Imports 剑儿服务器木马监控器

' The tray, the folder and row menus, the check boxes, the mail settings and the kept log.
<Collection("Program")>
Public Class TrayAndMailTests
    ''' <summary>
    ''' Each test starts with an empty call record, so the later Calls() checks see only what that
    ''' test set off.
    ''' </summary>
    Public Sub New()
        ClearCalls()
    End Sub

    ''' <summary>
    ''' Reads the settings file at the path in Form1's ConfigFilePath field, so the tests check what
    ''' was written to disk and not just the values held in memory.
    ''' </summary>
    Private Shared Function Ini() As String
        Return File.ReadAllText(CStr(Field("ConfigFilePath")))
    End Function

    ' The day's log file, which the save timer writes.
    Private Shared Function DayLog() As String
        ' The name is today's date in yyyy-MM-dd form plus .log, so a test that runs across
        ' midnight looks in the next day's file.
        Return LogFile(Now.ToString("yyyy-MM-dd") & ".log")
    End Function

    <Fact>
    Public Sub TrayMenuStartsStopsAddsAndOpensSettings()
        Dim f As Form1 = Harness.Main
        UI(Sub()
               ' Leaving exactly one new folder in the list gives the tray start item something to
               ' watch, whatever earlier tests left behind.
               f.ListBox监控目录.Items.Clear()
               f.ListBox监控目录.Items.Add(NewFolder())
           End Sub)
        Click(f.开始监控ToolStripMenuItem)
        Assert.True(UI(Function() f.Button停止监控.Enabled AndAlso f.停止监控ToolStripMenuItem.Enabled))
        Click(f.停止监控ToolStripMenuItem)
        Assert.True(UI(Function() f.Button开始监控.Enabled AndAlso Not f.Button停止监控.Enabled))
        ' The add-folder item opens a modal dialog, so its click is posted and not run in place;
        ' the next line finds that dialog and cancels it.
        Post(Sub() Click(f.添加目录ToolStripMenuItem))
        CloseDialog(Dialog(), DialogResult.Cancel)
        Click(f.监控设置ToolStripMenuItem)
        ' FirstOrDefault gives Nothing when no settings window opened, and the NotNull check then
        ' fails.
        Dim w As Form2 = UI(Function() Application.OpenForms.OfType(Of Form2).FirstOrDefault())
        Assert.NotNull(w)
        UI(Sub() w.Close())
    End Sub

    <Fact>
    Public Sub TrayShowsTheWindowAndTheLogTabAndCloseGoesThroughClosing()
        Dim f As Form1 = Harness.Main
        ' Hiding the window first means the Visible check proves that the tray click showed it
        ' again.
        UI(Sub() f.Hide())
        Click(f.NotifyIcon1)
        Assert.True(UI(Function() f.Visible))
        UI(Sub() f.Hide())
        Click(f.日志中心ToolStripMenuItem)
        Assert.True(UI(Function() f.Visible AndAlso f.TabControl1.SelectedTab Is f.监控日志中心))
        UI(Sub() f.TabControl1.SelectedIndex = 0)
        Dim closing As Boolean
        ' The handler notes that FormClosing fired and cancels it, so the close item runs the
        ' closing path without closing the shared main form that other tests still use.
        Dim keep As FormClosingEventHandler = Sub(s, e)
                                                  closing = True
                                                  e.Cancel = True
                                              End Sub
        UI(Sub() AddHandler f.FormClosing, keep)
        ' A new GUID makes the row unique, so the log-file check can't match a row written by an
        ' earlier run.
        Dim row As String = "/site/" & Guid.NewGuid().ToString("N") & ".txt"
        Try
            UI(Sub() f.添加("文件创建", row, ""))
            Click(f.关闭程序ToolStripMenuItem)
            Assert.True(closing)
            ' What follows a close: the row just logged is kept, and the tray icon is down.
            UI(Sub()
                   ' OnFormClosed is protected on Form, so reflection is used to run the form's
                   ' closed handling after the close was cancelled.
                   GetType(Form).GetMethod("OnFormClosed", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, New Object() {New FormClosedEventArgs(CloseReason.UserClosing)})
               End Sub)
            Assert.Contains(File.ReadAllLines(DayLog()), Function(l) l.StartsWith("文件创建" & vbTab & row & vbTab))
            Assert.False(UI(Function() f.NotifyIcon1.Visible))
        Finally
            ' This runs in Finally so that later tests get a normal form even if an assertion
            ' failed: the cancelling handler is removed and the tray icon is shown again.
            UI(Sub()
                   RemoveHandler f.FormClosing, keep
                   f.NotifyIcon1.Visible = True
               End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub FolderMenuOpensAndRemovesTheSelectedFolder()
        Dim f As Form1 = Harness.Main
        Dim dir As String = NewFolder()
        UI(Sub()
               f.ListBox监控目录.Items.Clear()
               f.ListBox监控目录.Items.Add(dir)
               ' Selecting the only folder gives the open and remove items a target.
               f.ListBox监控目录.SelectedIndex = 0
           End Sub)
        Click(f.ToolStripMenuItem4)
        Assert.True(WaitFor(Function() Calls().Contains("explorer.exe " & dir)))
        Click(f.ToolStripMenuItem5)
        Assert.Equal(0, UI(Function() f.ListBox监控目录.Items.Count))
    End Sub

    <Fact>
    Public Sub RowMenuShowsOpensAndDeletesTheSelectedRows()
        Dim f As Form1 = Harness.Main
        Dim dir As String = NewFolder()
        Dim file1 As String = Path.Combine(dir, "new.asp")
        File.WriteAllText(file1, "row text")
        UI(Sub()
               f.LogListView.Items.Clear()
               ' Clicking every row-menu item while the list is still empty checks that none of
               ' them fails when no row is selected.
               For Each item As ToolStripItem In f.ContextMenuStrip1.Items
                   item.PerformClick()
               Next
               ' A rename row holds the old path, then 更名为:, then the new path; the view and
               ' open-folder checks below expect the new path, file1, its text and its folder.
               f.添加("目录更名", Path.Combine(dir, "old.asp") & "更名为:" & file1, "")
               f.LogListView.Items(0).Selected = True
           End Sub)
        Post(Sub() Click(f.查看内容ToolStripMenuItem))
        Dim d As Form = Dialog()
        Assert.Equal("row text", UI(Function() d.Controls(0).Text))
        CloseDialog(d, DialogResult.Cancel)
        Click(f.打开目录ToolStripMenuItem)
        Assert.True(WaitFor(Function() Calls().Contains("explorer.exe " & dir)))
        Click(f.删除选中ToolStripMenuItem)
        Assert.Equal(0, UI(Function() f.LogListView.Items.Count))
        f.添加("文件创建", file1, "")
        ' The clear button must empty the list even when the row in it is not selected.
        Click(f.Button清空记录)
        Assert.Equal(0, UI(Function() f.LogListView.Items.Count))
    End Sub

    <Fact>
    Public Sub CheckBoxesAreKeptInTheSettingsAndTheRunKey()
        Dim f As Form1 = Harness.Main
        ' Each click flips the box, so the Finally click sets it back, and the check after it
        ' shows the off state is saved as 0.
        Click(f.CheckBox改名保护)
        Try
            Assert.Contains("RenameProtect=1", Ini())
            UI(Sub()
                   f.CheckBox改名保护.Checked = False
                   ' Unchecking only in memory and then reloading shows that the box's state comes
                   ' back from the saved file.
                   f.读取设置()
               End Sub)
            Assert.True(UI(Function() f.CheckBox改名保护.Checked))
        Finally
            Click(f.CheckBox改名保护)
        End Try
        Assert.Contains("RenameProtect=0", Ini())

        Dim name As String = UI(Function() Application.ProductName)
        Dim runValue = Function()
                           ' CreateSubKey opens the per-user Run key, creating it if it is
                           ' missing; GetValue gives Nothing once the value is removed.
                           Using k As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                               Return k.GetValue(name)
                           End Using
                       End Function
        Click(f.CheckBox开机运行)
        Assert.Equal("""" & UI(Function() Application.ExecutablePath) & """", runValue())
        Click(f.CheckBox开机运行)
        Assert.Null(runValue())
    End Sub

    <Fact>
    Public Sub MailSettingsRefuseABadPortAndKeepTheRest()
        Dim f As Form1 = Harness.Main
        ' The original settings text is kept so that Finally can write it back unchanged.
        Dim before As String = Ini()
        Click(f.Button发送Email设置)
        Dim w As Form3 = UI(Function() Application.OpenForms.OfType(Of Form3).First())
        Try
            UI(Sub()
                   ' 70000 is above 65535, the largest TCP port, so saving must be refused: a
                   ' message box opens (closed with OK), Form3 stays open and the recipient is not
                   ' applied.
                   w.TextBox端口.Text = "70000"
                   w.TextBox收件人.Text = "ops@example.com"
               End Sub)
            Post(Sub() w.Button保存.PerformClick())
            CloseDialog(Dialog(), DialogResult.OK)
            Assert.True(UI(Function() w.Visible))
            Assert.Equal("", UI(Function() f.收件人))
            UI(Sub()
                   w.TextBox端口.Text = "2525"
                   w.CheckBox邮件状态.Checked = True
                   w.ComboBox邮件方式.SelectedIndex = 1
                   w.TextBox时.Text = "7"
                   w.Button保存.PerformClick()
               End Sub)
            ' The expected order is port, recipient, the enabled state as "1", the mail method
            ' index "1", and hour "7".
            Assert.Equal({"2525", "ops@example.com", "1", "1", "7"}, UI(Function() {f.smtpPort, f.收件人, f.邮件状态, f.邮件方式, f.邮件时}))
            Assert.Contains("Recipient=ops@example.com", Ini())
        Finally
            File.WriteAllText(CStr(Field("ConfigFilePath")), before)
            UI(Sub() f.读取设置())
        End Try
    End Sub

    <Fact>
    Public Sub ScheduledReportIsMailedWhenDue()
        Dim f As Form1 = Harness.Main
        ' Port 0 lets the system choose a free port, which is read back from LocalEndpoint for
        ' smtpPort.
        Dim smtp As New TcpListener(IPAddress.Loopback, 0)
        smtp.Start()
        Dim mail As Task(Of String) = Task.Run(Function() MonitorTests.ServeOneMail(smtp))
        Dim lastSent As Reflection.FieldInfo = GetType(Form1).GetField("LastMailTime", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Try
            UI(Sub()
                   f.smtpurl = "127.0.0.1"
                   f.smtpPort = CType(smtp.LocalEndpoint, IPEndPoint).Port.ToString()
                   f.收件人 = "ops@example.com"
                   f.邮件方式 = "0"
                   f.邮件每隔 = "10"
                   f.邮件状态 = "1"
                   f.添加("文件创建", "/site/report-row.txt", "")
                   ' LastMailTime is stored as a string of ticks; setting it to now means the 10
                   ' interval has not passed, so the first tick must send nothing within the 500
                   ' ms wait.
                   lastSent.SetValue(f, Now.Ticks.ToString())
               End Sub)
            Tick(f.Timer发送邮件)
            Thread.Sleep(500)
            Assert.False(mail.IsCompleted)
            ' Moving the last send 11 minutes back puts it past the 10-minute interval, so the
            ' next tick should send the report.
            UI(Sub() lastSent.SetValue(f, Now.AddMinutes(-11).Ticks.ToString()))
            Tick(f.Timer发送邮件)
            Assert.True(mail.Wait(20000))
            Dim received As String = mail.Result
            Assert.Contains("ops@example.com", received)
        Finally
            smtp.Stop()
            ' The SMTP values were set directly in memory, so reloading the unchanged settings
            ' file undoes them.
            UI(Sub() f.读取设置())
        End Try
    End Sub

    <Fact>
    Public Sub LogTimerWritesNewRowsOnceToTheDaysFile()
        Dim f As Form1 = Harness.Main
        Dim row As String = "/site/" & Guid.NewGuid().ToString("N") & ".txt"
        UI(Sub() f.添加("文件创建", row, ""))
        ' There are two ticks with no new row in between; Assert.Single proves the second tick
        ' does not write the same row again.
        Tick(f.Timer每隔5分钟保全日志)
        Tick(f.Timer每隔5分钟保全日志)
        Assert.Single(File.ReadAllLines(DayLog()).Where(Function(l) l.StartsWith("文件创建" & vbTab & row & vbTab)))
    End Sub
End Class

Imports System.IO
Imports System.Threading
Imports Microsoft.Win32

Namespace 剑儿服务器木马监控器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates what the fields need and reads the settings file kept beside the program.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Watchers = New ArrayList
        ConfigFilePath = Path.Combine(Application.StartupPath, "config.ini")
        LogDirectory = Path.Combine(Application.StartupPath, "log")
        MailBody = ""
        LastMailTime = Now.Ticks.ToString()
        读取设置()
        Using run As RegistryKey = 开机运行项()
            CheckBox开机运行.Checked = run.GetValue(Application.ProductName) IsNot Nothing
        End Using
        Timer发送邮件.Enabled = True
    End Sub

    Friend Function 读配置(ByVal key As String, ByVal def As String) As String
        Dim buf As String = Space(4096)
        GetPrivateProfileStringA("Settings", key, def, buf, buf.Length, ConfigFilePath)
        Return buf.Split(Chr(0))(0).Trim()
    End Function

    Friend Sub 写配置(ByVal key As String, ByVal value As String)
        Try
            WritePrivateProfileStringA("Settings", key, value, ConfigFilePath)
        Catch ex As ArgumentException
            ' Mono copies ByVal String arguments back by their character count, which cuts a
            ' value holding non-ASCII text; the value was already written when this is raised.
        End Try
    End Sub

    Friend Sub 读取设置()
        新建 = 读配置("New", "1") = "1"
        编辑 = 读配置("Edit", "1") = "1"
        删除 = 读配置("Delete", "1") = "1"
        重命名 = 读配置("Rename", "1") = "1"
        过虑列表 = 读配置("Include", "")
        过虑列表no = 读配置("Exclude", "")
        木马监控后缀 = 读配置("ScriptSuffixes", "")
        特征码 = 读配置("Signatures", "")
        CheckBox包含子目录.Checked = 读配置("Subdirs", "1") = "1"
        CheckBox改名保护.Checked = 读配置("RenameProtect", "0") = "1"
        CheckBox木马特征.Checked = 读配置("MailOnTrojan", "0") = "1"
        smtpurl = 读配置("smtpurl", "")
        smtpPort = 读配置("smtpPort", "25")
        mailuser = 读配置("mailuser", "")
        maipass = 读配置("maipass", "")
        收件人 = 读配置("Recipient", "")
        邮件状态 = 读配置("MailState", "0")
        邮件方式 = 读配置("MailMode", "0")
        邮件每隔 = 读配置("MailEvery", "60")
        邮件时 = 读配置("MailHour", "8")
        邮件分 = 读配置("MailMinute", "0")
    End Sub

    ''' <summary>
    ''' Adds a row (kind, path, time, note) to LogListView and keeps it for the next mail. The
    ''' watchers call this from their own threads, so the row is added on the UI thread.
    ''' </summary>
    Public Sub 添加(ByVal kind As String, ByVal path As String, ByVal note As String)
        If LogListView.InvokeRequired Then
            LogListView.Invoke(New Action(Of String, String, String)(AddressOf 添加), kind, path, note)
            Return
        End If
        Dim time As String = Now.ToString("yyyy-MM-dd HH:mm:ss")
        Dim item As New ListViewItem(kind)
        item.SubItems.Add(path)
        item.SubItems.Add(time)
        item.SubItems.Add(note)
        LogListView.Items.Add(item)
        SyncLock Me
            MailBody = MailBody & kind & "  " & path & "  " & time & "  " & note & vbCrLf
        End SyncLock
    End Sub

    ''' <summary>
    ''' Handles a deleted file with the same exclude and include lists as the other events.
    ''' </summary>
    Public Sub 删除文件(ByVal source As Object, ByVal e As System.IO.FileSystemEventArgs)
        Try
            Dim fullPath As String = e.FullPath
            For Each 过虑目录 As String In 过虑列表no.Split("|")
                If 过虑目录 <> "" AndAlso fullPath.LastIndexOf(过虑目录) > 0 Then Exit Sub
            Next
            If 过虑列表 <> "" Then
                For Each 过虑名称 As String In 过虑列表.Split("|")
                    If 过虑名称 <> "" AndAlso fullPath.LastIndexOf(过虑名称) > 0 Then
                        添加("文件删除", fullPath, "")
                        Exit Sub
                    End If
                Next
            Else
                添加("文件删除", fullPath, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub AddDirectoryClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button添加目录.Click, 添加目录ToolStripMenuItem.Click
        添加目录到(ListBox监控目录)
    End Sub

    ' Adds the folder chosen in folderBrowserDialog1 to the list, once.
    Private Sub 添加目录到(ByVal list As ListBox)
        If folderBrowserDialog1.ShowDialog() = DialogResult.OK AndAlso folderBrowserDialog1.SelectedPath <> "" Then
            If Not list.Items.Contains(folderBrowserDialog1.SelectedPath) Then
                list.Items.Add(folderBrowserDialog1.SelectedPath)
            End If
        End If
    End Sub

    Private Sub 在资源管理器中打开(ByVal folder As String)
        Process.Start("explorer.exe", """" & folder & """")
    End Sub

    Private Sub Button删除选中_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button删除选中.Click, ToolStripMenuItem5.Click
        If ListBox监控目录.SelectedIndex >= 0 Then ListBox监控目录.Items.RemoveAt(ListBox监控目录.SelectedIndex)
    End Sub

    Private Sub Button清空目录_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button清空目录.Click
        ListBox监控目录.Items.Clear()
    End Sub

    ''' <summary>
    ''' Mails the rows gathered since the last mail to 收件人 through the SMTP server in the
    ''' settings. Runs on its own thread; a port outside 1 to 65535 sends nothing.
    ''' </summary>
    Public Sub 发送邮件()
        Try
            Dim port As Integer
            If Not Integer.TryParse(smtpPort, port) OrElse port < 1 OrElse port > 65535 Then Exit Sub
            Dim body As String
            SyncLock Me
                body = MailBody
            End SyncLock
            Dim msg As New jmail.Message
            msg.From = If(mailuser.Contains("@"), mailuser, 收件人)
            msg.MailServerUserName = mailuser
            msg.MailServerPassWord = maipass
            msg.AddRecipient(收件人)
            msg.Subject = "木马监控报告 " & Now.ToString("yyyy-MM-dd HH:mm")
            msg.Body = body
            If msg.Send(smtpurl & ":" & port) Then
                SyncLock Me
                    MailBody = MailBody.Substring(body.Length)
                End SyncLock
                MailSendCount += 1
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' Ends the 10-minute pause between backdoor mails.
    Private Sub Timer木马特征_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer木马特征.Tick
        Timer木马特征.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes the rows not yet written to the day's log file (yyyy-MM-dd.log in the log folder),
    ''' one row a line: kind, path, time and note separated by tabs.
    ''' </summary>
    Private Sub Timer每隔5分钟保全日志_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer每隔5分钟保全日志.Tick
        Try
            Directory.CreateDirectory(LogDirectory)
            Dim file As String = Path.Combine(LogDirectory, Now.ToString("yyyy-MM-dd") & ".log")
            Using sw As New StreamWriter(file, True, System.Text.Encoding.UTF8)
                For Each item As ListViewItem In LogListView.Items
                    If item.Tag Is Nothing Then
                        sw.WriteLine(String.Join(vbTab, item.Text, item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text))
                        item.Tag = file
                    End If
                Next
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ' Once the form has closed (SaveLogAndExit did not end the process), the rows not yet written
    ' go to the day's log, and the tray icon comes down while the window system is still there.
    Private Sub 关闭后保全日志(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Timer每隔5分钟保全日志_Tick(sender, e)
        NotifyIcon1.Visible = False
    End Sub

    ' The tray icon and its menu show the window again.
    Private Sub 显示窗口(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click, 显示窗口ToolStripMenuItem.Click
        Me.Show()
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub 日志中心ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 日志中心ToolStripMenuItem.Click
        显示窗口(sender, e)
        TabControl1.SelectedTab = 监控日志中心
    End Sub

    ' Closes through the form's closing, so the log is kept.
    Private Sub 关闭程序ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关闭程序ToolStripMenuItem.Click
        Me.Close()
    End Sub

    ' The folder list's menu: open the selected folder (the other item removes it).
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If ListBox监控目录.SelectedIndex >= 0 Then 在资源管理器中打开(ListBox监控目录.SelectedItem.ToString())
    End Sub

    ' The file the selected row names; a rename row holds "old更名为:new", and new is the file now.
    Private Function 选中文件() As String
        If LogListView.SelectedItems.Count = 0 Then Return ""
        Dim p As String = LogListView.SelectedItems(0).SubItems(1).Text
        Dim i As Integer = p.LastIndexOf("更名为:")
        If i >= 0 Then p = p.Substring(i + 4)
        Return p
    End Function

    Private Sub 查看内容ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看内容ToolStripMenuItem.Click
        Dim file As String = 选中文件()
        If file <> "" Then 查看文件(file)
    End Sub

    Private Sub 打开目录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开目录ToolStripMenuItem.Click
        Dim file As String = 选中文件()
        If file <> "" Then 在资源管理器中打开(Path.GetDirectoryName(file))
    End Sub

    Private Sub 删除选中ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除选中ToolStripMenuItem.Click
        For Each item As ListViewItem In LogListView.SelectedItems.Cast(Of ListViewItem).ToList()
            LogListView.Items.Remove(item)
        Next
    End Sub

    ' The monitor options are kept in the settings and read back at start.
    Private Sub 保存选项(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox包含子目录.Click, CheckBox改名保护.Click, CheckBox木马特征.Click
        写配置("Subdirs", IIf(CheckBox包含子目录.Checked, "1", "0"))
        写配置("RenameProtect", IIf(CheckBox改名保护.Checked, "1", "0"))
        写配置("MailOnTrojan", IIf(CheckBox木马特征.Checked, "1", "0"))
    End Sub

    Private Function 开机运行项() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
    End Function

    ' Adds the program to, or removes it from, the programs Windows runs at logon.
    Private Sub CheckBox开机运行_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox开机运行.Click
        Using run As RegistryKey = 开机运行项()
            If CheckBox开机运行.Checked Then
                run.SetValue(Application.ProductName, """" & Application.ExecutablePath & """")
            Else
                run.DeleteValue(Application.ProductName, False)
            End If
        End Using
    End Sub

    Private Sub Button发送Email设置_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button发送Email设置.Click
        Dim mailForm As New Form3()
        mailForm.Show()
    End Sub

    ''' <summary>
    ''' Mails the rows gathered since the last mail when the schedule says so: 邮件方式 "0" every
    ''' 邮件每隔 minutes, "1" once a day at 邮件时:邮件分. With no new rows nothing is sent.
    ''' </summary>
    Private Sub Timer发送邮件_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer发送邮件.Tick
        If 邮件状态 <> "1" OrElse 收件人 = "" OrElse MailBody = "" Then Exit Sub
        Dim last As New Date(CLng(LastMailTime))
        Dim due As Date = last.AddMinutes(Val(邮件每隔))
        If 邮件方式 = "1" Then due = Today.AddHours(Val(邮件时)).AddMinutes(Val(邮件分))
        If Now >= due AndAlso last < due Then
            LastMailTime = Now.Ticks.ToString()
            Dim thread1 As New Thread(New ThreadStart(AddressOf 发送邮件))
            thread1.Start()
        End If
    End Sub

End Class
End Namespace

Imports System.Collections.Specialized
Imports System.Management
Imports System.Net

Namespace 剑儿服务器木马监控器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing given starts the update check, so it is started here: first a few seconds after
    ''' the window opens (by then Form1_Load has read the settings), then every hour.
    ''' </summary>
    Private Sub 启动版本检测(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer定时检测版本.Interval = 5000
        Timer定时检测版本.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads the update page (UpdateUrl) off the UI thread. The page holds
    ''' &lt;version&gt;1.1.0&lt;/version&gt; and &lt;notice&gt;text&lt;/notice&gt;: the notice goes to 软件公告,
    ''' and 版本 shows when the version is newer than this program's. A page that cannot be read
    ''' changes nothing.
    ''' </summary>
    Private Async Sub Timer定时检测版本_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer定时检测版本.Tick
        Timer定时检测版本.Interval = 3600000
        Try
            Dim page As String
            Using wc As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
                page = Await wc.DownloadStringTaskAsync(读配置("UpdateUrl", ""))
            End Using
            Dim notice As String = strCut(page, "<notice>", "</notice>", 2)
            If notice <> "" Then 软件公告.Text = notice
            ' The assembly's own version: My.Application.Info reads the entry assembly, which is
            ' not this program when it is hosted (as in the tests).
            Dim ver As Version = Nothing
            If Version.TryParse(strCut(page, "<version>", "</version>", 2), ver) AndAlso ver > GetType(Form1).Assembly.GetName().Version Then
                版本.Text = "新版本 " & ver.ToString()
                版本.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sends the QQ number and the feedback text to FeedbackUrl as a form post (qq, content).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox反馈内容.Text.Trim() = "" Then
            MsgBox("请先填写反馈内容。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            Using wc As New WebClient
                wc.UploadValues(读配置("FeedbackUrl", ""), New NameValueCollection From {{"qq", QQ.Text}, {"content", TextBox反馈内容.Text}})
            End Using
            TextBox反馈内容.Text = ""
            MsgBox("反馈已发送，谢谢！", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("反馈发送失败：" & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the home page (HomeUrl) in the browser. Mono 6.8 starts no browser for an address
    ''' (Process.Start throws Win32Exception even with xdg-open present), so the address is shown.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        Dim url As String = 读配置("HomeUrl", "")
        Try
            Process.Start(url)
        Catch ex As Exception
            MsgBox("无法打开浏览器，请访问：" & url, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the first disk's serial number, read through WMI. Mono has no WMI: its
    ''' ManagementObjectSearcher.Get throws NotImplementedException.
    ''' </summary>
    Private Sub ToolStripStatusLabel硬盘号_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel硬盘号.Click
        Try
            Using searcher As New ManagementObjectSearcher("SELECT SerialNumber FROM Win32_DiskDrive")
                For Each disk As ManagementObject In searcher.Get()
                    ToolStripStatusLabel硬盘号.Text = "硬盘号：" & Trim(disk("SerialNumber"))
                    Exit For
                Next
            End Using
        Catch ex As NotImplementedException
            ToolStripStatusLabel硬盘号.Text = "硬盘号：本系统不支持 WMI，无法读取"
        Catch ex As Exception
            ToolStripStatusLabel硬盘号.Text = "硬盘号：读取失败 " & ex.Message
        End Try
    End Sub

    ' Pauses monitoring once, as the stop button does, and stops itself. Nothing starts it.
    Private Sub Timer暂停软件_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer暂停软件.Tick
        Timer暂停软件.Enabled = False
        If Button停止监控.Enabled Then StopButtonClick(sender, e)
    End Sub

End Class
End Namespace

Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports 剑儿服务器木马监控器

''' <summary>
''' Collection("Program") places these tests in the shared collection, so they run one at a time
''' against the single Form1 that Harness starts.
''' </summary>
<Collection("Program")>
Public Class FeedbackTests
    ''' <summary>A server on a free 127.0.0.1 port: answers every request with page, keeps POST bodies.</summary>
    Private Shared Function Serve(ByVal page As String, ByVal posts As List(Of String)) As HttpListener
        ' Binding to port 0 lets the system choose a free loopback port; the probe is stopped at
        ' once so the HttpListener can take that port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim h As New HttpListener()
        h.Prefixes.Add("http://127.0.0.1:" & port & "/")
        h.Start()
        ' The loop serves requests until h.Close makes GetContext throw, and the empty Catch then
        ' ends the thread quietly.
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Dim c As HttpListenerContext = h.GetContext()
                                        Using r As New StreamReader(c.Request.InputStream)
                                            ' A form post encodes spaces as plus signs, so they
                                            ' are turned back before unescaping, and the body can
                                            ' be compared as readable text. The SyncLock guards
                                            ' the list, which the test thread also reads.
                                            If c.Request.HttpMethod = "POST" Then SyncLock posts : posts.Add(Uri.UnescapeDataString(r.ReadToEnd().Replace("+", " "))) : End SyncLock
                                        End Using
                                        Dim b As Byte() = Text.Encoding.UTF8.GetBytes(page)
                                        c.Response.OutputStream.Write(b, 0, b.Length)
                                        c.Response.Close()
                                    Loop
                                Catch
                                End Try
                            End Sub)
        ' As a background thread it cannot keep the test runner alive if the listener is left
        ' open.
        t.IsBackground = True
        t.Start()
        Return h
    End Function

    <Fact>
    Public Sub FeedbackRefusesEmptyTextThenSendsQQAndText()
        Dim f As Form1 = Harness.Main
        Dim posts As New List(Of String)
        Dim h As HttpListener = Serve("OK", posts)
        ' The configured address is kept so that the Finally block can restore it for the tests
        ' that follow.
        Dim old As String = UI(Function() f.读配置("FeedbackUrl", ""))
        Try
            UI(Sub()
                   f.写配置("FeedbackUrl", h.Prefixes.First() & "feedback")
                   f.QQ.Text = "12345"
                   ' Text of spaces only trims to "", so Button1_Click should warn and post
                   ' nothing.
                   f.TextBox反馈内容.Text = "  "
               End Sub)
            ' The click opens a modal message box, so it is posted rather than run through UI,
            ' which would wait on the box until it timed out.
            Post(Sub() Click(f.Button1))
            Dim d As Form = Dialog()
            Assert.NotNull(d)
            CloseDialog(d, DialogResult.OK)
            Assert.Empty(posts)

            UI(Sub() f.TextBox反馈内容.Text = "升级后 监控正常&好用")
            Post(Sub() Click(f.Button1))
            d = Dialog()
            ' The second box must be the thank-you message, not the failure message.
            Assert.DoesNotContain("失败", UI(Function() BoxText(d)))
            CloseDialog(d, DialogResult.OK)
            ' Assert.Single also proves that the empty attempt sent nothing and that this click
            ' sent exactly one post.
            Assert.Equal("qq=12345&content=升级后 监控正常&好用", Assert.Single(posts))
        Finally
            UI(Sub()
                   f.写配置("FeedbackUrl", old)
                   f.QQ.Text = ""
               End Sub)
            h.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckShowsNoticeAndNewerVersion()
        Dim f As Form1 = Harness.Main
        Dim h As HttpListener = Serve("<html><version>99.1</version><notice>公告：新版发布</notice></html>", New List(Of String))
        Dim same As HttpListener = Serve("<html><version>1.2.5</version><notice>公告：同一版本</notice></html>", New List(Of String))
        Dim old As String = UI(Function() f.读配置("UpdateUrl", ""))
        Dim oldTexts As String() = UI(Function() New String() {f.软件公告.Text, f.版本.Text})
        Dim timer As System.Windows.Forms.Timer = f.Timer定时检测版本
        Try
            ' The Load handler enabled this timer with a first interval of 5000 ms.
            Assert.True(UI(Function() timer.Enabled))
            ' The program's own version, 1.2.5, is not newer: only the notice shows.
            UI(Sub()
                   f.写配置("UpdateUrl", same.Prefixes.First() & "update.htm")
                   timer.Interval = 100
               End Sub)
            ' WaitFor polls because the download is awaited, and the labels change only after it
            ' returns.
            Assert.True(WaitFor(Function() f.软件公告.Text = "公告：同一版本"))
            Assert.False(UI(Function() f.版本.Visible))
            UI(Sub() f.写配置("UpdateUrl", h.Prefixes.First() & "update.htm"))
            ' Tick raises the event at once, so the test need not wait out the hour-long interval.
            Tick(timer)
            Assert.True(WaitFor(Function() f.版本.Visible))
            Assert.Equal("公告：新版发布", UI(Function() f.软件公告.Text))
            Assert.Contains("99.1", UI(Function() f.版本.Text))
            Assert.Equal(3600000, UI(Function() timer.Interval))
        Finally
            UI(Sub()
                   f.写配置("UpdateUrl", old)
                   f.软件公告.Text = oldTexts(0)
                   f.版本.Text = oldTexts(1)
                   f.版本.Visible = False
               End Sub)
            h.Close()
            same.Close()
        End Try
    End Sub

    <Fact>
    Public Sub HomePageShowsItsAddressWhenNoBrowserStarts()
        ' Mono starts no browser for an address, so the program names the address instead.
        Dim f As Form1 = Harness.Main
        Post(Sub() Click(f.ToolStripStatusLabel1))
        Dim d As Form = Dialog()
        ' The message box must contain the HomeUrl address that was read from the settings.
        Assert.Contains(UI(Function() f.读配置("HomeUrl", "")), UI(Function() BoxText(d)))
        CloseDialog(d, DialogResult.OK)
    End Sub

    <Fact>
    Public Sub DiskSerialSaysWmiIsMissingUnderMono()
        Dim f As Form1 = Harness.Main
        Dim old As String = UI(Function() f.ToolStripStatusLabel硬盘号.Text)
        ' No message box opens on this path, so the click can run through UI and wait for its
        ' result.
        Click(f.ToolStripStatusLabel硬盘号)
        Assert.Contains("WMI", UI(Function() f.ToolStripStatusLabel硬盘号.Text))
        UI(Sub() f.ToolStripStatusLabel硬盘号.Text = old)
    End Sub

    <Fact>
    Public Sub PauseTimerStopsMonitoringAndItself()
        Dim f As Form1 = Harness.Main
        Dim timer As System.Windows.Forms.Timer = f.Timer暂停软件
        ' The state StartButtonClick leaves; no folder is watched, since the given stop cannot
        ' release watchers while the member name it calls is a hidden string.
        UI(Sub()
               f.Button开始监控.Enabled = False
               f.Button停止监控.Enabled = True
               timer.Enabled = True
           End Sub)
        ' The handler switches its own timer off on its first tick.
        Assert.True(WaitFor(Function() Not timer.Enabled))
        ' The stop path is expected to leave start enabled and stop disabled.
        Assert.True(UI(Function() f.Button开始监控.Enabled AndAlso Not f.Button停止监控.Enabled))
    End Sub
End Class

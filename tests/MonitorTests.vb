Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Threading.Tasks
Imports 剑儿服务器木马监控器

<Collection("Program")>
Public Class MonitorTests
    <Fact>
    Public Sub ProgramStartsWithSplashThenForm1WithSettingsRead()
        Dim f As Form1 = Harness.Main
        ' The splash window must have been shown before the main form.
        Assert.True(Harness.SplashSeen)
        ' A non-null Watchers field shows startup got as far as building the watcher list.
        Assert.NotNull(Field("Watchers"))
        ' .asp must be among the monitored suffixes read from the settings.
        Assert.Contains(".asp", UI(Function() f.木马监控后缀))
    End Sub

    <Fact>
    Public Sub AddRemoveAndClearFolders()
        Dim f As Form1 = Harness.Main
        Dim a As String = NewFolder(), b As String = NewFolder()
        ' The form's own folder dialog is fetched so its path can be preset; the test then only
        ' presses OK.
        Dim dlg As FolderBrowserDialog = CType(Field("folderBrowserDialog1"), FolderBrowserDialog)
        For Each d As String In {a, b}
            UI(Sub() dlg.SelectedPath = d)
            ' Post leaves the UI thread free for the modal dialog; Dialog returns it and OK adds
            ' the preset path.
            Post(Sub() f.Button添加目录.PerformClick())
            CloseDialog(Dialog(), DialogResult.OK)
        Next
        ' b is added after a, so waiting for b covers both.
        Assert.True(WaitFor(Function() f.ListBox监控目录.Items.Contains(b)))
        UI(Sub() f.ListBox监控目录.SelectedItem = a)
        ' Removes only the selected folder.
        Click(f.Button删除选中)
        Assert.False(UI(Function() f.ListBox监控目录.Items.Contains(a)))
        Assert.True(UI(Function() f.ListBox监控目录.Items.Contains(b)))
        Click(f.Button清空目录)
        Assert.Equal(0, UI(Function() f.ListBox监控目录.Items.Count))
    End Sub

    <Fact>
    Public Sub StartWithNoFolderPromptsAndOpensTheFolderDialog()
        Dim f As Form1 = Harness.Main
        UI(Sub() f.ListBox监控目录.Items.Clear())
        Post(Sub() f.Button开始监控.PerformClick())
        ' With no folder listed, a message box comes first.
        Dim box As Form = Dialog()
        CloseDialog(box, DialogResult.OK)
        ' Answering it opens the folder dialog, a second and different window.
        Dim folderDialog As Form = Dialog()
        Assert.NotSame(box, folderDialog)
        CloseDialog(folderDialog, DialogResult.Cancel)
        ' Cancelling the folder dialog leaves monitoring off, so the stop button stays disabled.
        Assert.False(UI(Function() f.Button停止监控.Enabled))
    End Sub

    ''' <summary>
    ''' Returns a new folder made the only monitored folder through a start click and a stop click;
    ''' the tests that call it still expect file events from that folder.
    ''' </summary>
    Private Shared Function Watch(ByVal f As Form1) As String
        Dim dir As String = NewFolder()
        UI(Sub()
               f.ListBox监控目录.Items.Clear()
               f.ListBox监控目录.Items.Add(dir)
               f.Button开始监控.PerformClick()
           End Sub)
        UI(Sub() f.Button停止监控.PerformClick())
        Return dir
    End Function

    Private Shared Function Dump(ByVal f As Form1) As String
        ' Joins each row's kind and path into one line, used as the failure message when a wait
        ' runs out.
        Return UI(Function() String.Join("; ", f.LogListView.Items.Cast(Of ListViewItem).Select(Function(r) r.Text & " " & r.SubItems(1).Text)))
    End Function

    Private Shared Function Rows(ByVal f As Form1, ByVal kind As String, ByVal pathPart As String) As Integer
        ' Counts rows whose first column equals the kind exactly and whose path column contains
        ' the given part.
        Return UI(Function() f.LogListView.Items.Cast(Of ListViewItem).Count(Function(r) r.Text = kind AndAlso r.SubItems(1).Text.Contains(pathPart)))
    End Function

    <Fact>
    Public Sub FileEventsInAWatchedFolderGiveRowsHonouringIncludeAndExcludeLists()
        Dim f As Form1 = Harness.Main
        Dim dir As String = Watch(f)
        ' 过虑列表no acts as an exclude list: paths containing skip must not be logged.
        UI(Sub() f.过虑列表no = "skip")
        Try
            ' Written first, so by the time later events have shown up its row would already be
            ' there if it were logged.
            File.WriteAllText(Path.Combine(dir, "skip.txt"), "x")
            Dim file1 As String = Path.Combine(dir, "a.txt")
            File.WriteAllText(file1, "x")
            Assert.True(WaitFor(Function() Rows(f, "文件创建", "a.txt") = 1), Dump(f))
            ' The pause keeps the append apart from the creation events.
            Thread.Sleep(300)
            File.AppendAllText(file1, "more")
            ' At least one row, because a single append may raise more than one change event.
            Assert.True(WaitFor(Function() Rows(f, "文件修改", "a.txt") >= 1), Dump(f))
            ' Mono's watcher reports a move as a deletion and a creation, so the rename handler is
            ' given the event the way Windows raises it.
            File.Move(file1, Path.Combine(dir, "b.txt"))
            ' The handler is called directly with new name b.txt and old name a.txt; a rename is
            ' logged under 目录更名 even for a file.
            f.更名文件(Nothing, New RenamedEventArgs(WatcherChangeTypes.Renamed, dir, "b.txt", "a.txt"))
            Assert.True(WaitFor(Function() Rows(f, "目录更名", "b.txt") = 1), Dump(f))
            File.Delete(Path.Combine(dir, "b.txt"))
            Assert.True(WaitFor(Function() Rows(f, "文件删除", "b.txt") = 1), Dump(f))
            ' Several later events were logged by now, so skip.txt had time to appear and did not.
            Assert.Equal(0, UI(Function() f.LogListView.Items.Cast(Of ListViewItem).Count(Function(r) r.SubItems(1).Text.Contains("skip.txt"))))

            UI(Sub()
                   f.过虑列表no = ""
                   ' 过虑列表 acts as an include list: with it set, only paths containing keep are
                   ' logged.
                   f.过虑列表 = "keep"
               End Sub)
            File.WriteAllText(Path.Combine(dir, "other.txt"), "x")
            File.WriteAllText(Path.Combine(dir, "keep.txt"), "x")
            Assert.True(WaitFor(Function() Rows(f, "文件创建", "keep.txt") = 1), Dump(f))
            ' other.txt was written before keep.txt, so a row for it would already be present.
            Assert.Equal(0, Rows(f, "文件创建", "other.txt"))
        Finally
            ' Both lists are emptied again for the other tests sharing the form.
            UI(Sub()
                   f.过虑列表no = ""
                   f.过虑列表 = ""
               End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub BackdoorIsCaughtRenamedAndMailed()
        Dim f As Form1 = Harness.Main
        Dim dir As String = Watch(f)
        ' Port 0 lets the system choose a free port, read back below from LocalEndpoint.
        Dim smtp As New TcpListener(IPAddress.Loopback, 0)
        smtp.Start()
        ' AcceptTcpClient blocks until the form connects, so the server runs as a task.
        Dim mail As Task(Of String) = Task.Run(Function() ServeOneMail(smtp))
        Dim held As String = Nothing
        UI(Sub()
               ' With these two boxes ticked, a script carrying a signature is expected to be
               ' moved aside and mailed, as the waits below check.
               f.CheckBox改名保护.Checked = True
               f.CheckBox木马特征.Checked = True
               f.收件人 = "admin@example.com"
               f.smtpurl = "127.0.0.1"
               f.smtpPort = CType(smtp.LocalEndpoint, IPEndPoint).Port.ToString()
           End Sub)
        Try
            Dim script As String = Path.Combine(dir, "shell.asp")
            ' The file has a monitored suffix and contains a signature the settings are expected
            ' to include.
            File.WriteAllText(script, "<% EVAL(request(""x"")) %>")
            Assert.True(WaitFor(Function() Rows(f, "木马文件", "shell.asp") >= 1), Dump(f))
            ' The script must be gone from its name, with exactly one file starting with
            ' shell.asp_ left in the folder.
            Assert.True(WaitFor(Function() Not File.Exists(script) AndAlso Directory.GetFiles(dir, "shell.asp_*").Length = 1))
            ' Allows up to 20 seconds for the form to deliver the message.
            Assert.True(mail.Wait(20000))
            Dim received As String = mail.Result
            Assert.Contains("admin@example.com", received)
            ' The timer is left running after the mail is sent.
            Assert.True(UI(Function() f.Timer木马特征.Enabled))
            ' The script suffix is matched in any letter case (the mail pause is still on).
            Dim upper As String = Path.Combine(dir, "UP.ASP")
            File.WriteAllText(upper, "<% EVAL(request(""x"")) %>")
            ' UP.ASP must be logged and moved away like shell.asp.
            Assert.True(WaitFor(Function() Rows(f, "木马文件", "UP.ASP") >= 1 AndAlso Not File.Exists(upper)), Dump(f))
            ' One tick ends the pause and turns the timer off.
            Tick(f.Timer木马特征)
            Assert.False(UI(Function() f.Timer木马特征.Enabled))
            ' The body starts after the first blank line, which ends the headers; for example, a
            ' pair of line feeds at index 100 gives start 102.
            Dim start As Integer = received.IndexOf(vbLf & vbLf) + 2
            ' The body runs up to the line holding a single dot; line feeds are dropped so its
            ' lines join into one base64 string, and on Linux AppendLine ends lines with vbLf.
            Dim body As String = received.Substring(start, received.IndexOf(vbLf & "." & vbLf) - start).Replace(vbLf, "")
            ' The decoded body must name the first caught file.
            Assert.Contains("shell.asp", Text.Encoding.UTF8.GetString(Convert.FromBase64String(body)))

            ' A backdoor that may not be moved keeps its name, is noted and mailed, and is not
            ' logged again as an ordinary rename.
            held = Path.Combine(NewFolder(), "held.asp")
            File.WriteAllText(held, "<% EVAL(request(""x"")) %>")
            ' With the immutable flag set, the attempt to move the file aside fails.
            Chattr("+i", held)
            ' A new server task on the same listener takes the second mail.
            mail = Task.Run(Function() ServeOneMail(smtp))
            ' Run through UI, the handler has finished before the row counts below are taken.
            UI(Sub() f.更名文件(Nothing, New RenamedEventArgs(WatcherChangeTypes.Renamed, Path.GetDirectoryName(held), "held.asp", "old.txt")))
            Assert.Equal(0, Rows(f, "目录更名", "held.asp"))
            ' Exactly two 木马文件 rows are expected for held.asp, and no rename row.
            Assert.Equal(2, Rows(f, "木马文件", "held.asp"))
            Assert.True(File.Exists(held))
            Assert.True(mail.Wait(20000))
        Finally
            ' The flag is cleared first, otherwise the file could not be removed later.
            If held IsNot Nothing Then Chattr("-i", held)
            smtp.Stop()
            UI(Sub()
                   f.CheckBox改名保护.Checked = False
                   f.CheckBox木马特征.Checked = False
                   f.收件人 = ""
                   f.Timer木马特征.Enabled = False
               End Sub)
        End Try
    End Sub

    ' Sets or clears a file attribute: an immutable file may not be moved, even by root.
    Private Shared Sub Chattr(ByVal flag As String, ByVal file As String)
        ' chattr runs without a shell; the path is quoted so spaces survive, and the call waits
        ' until it exits.
        Process.Start(New ProcessStartInfo("chattr", flag & " """ & file & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ''' <summary>A minimal SMTP server: takes one message and returns what was sent.</summary>
    Friend Shared Function ServeOneMail(ByVal listener As TcpListener) As String
        ' Serves exactly one connection; Using closes it after QUIT or when the client closes the
        ' stream.
        Using client As TcpClient = listener.AcceptTcpClient()
            Dim s As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(s)
            ' SMTP lines end in CRLF, and AutoFlush sends each reply at once so the client is
            ' never left waiting.
            Dim writer As New StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
            Dim all As New Text.StringBuilder
            ' The server speaks first with a 220 greeting.
            writer.WriteLine("220 test")
            Do
                Dim line As String = reader.ReadLine()
                ' Nothing means the client closed the connection.
                If line Is Nothing Then Exit Do
                all.AppendLine(line)
                ' After DATA, every line up to the single dot is message text and is recorded
                ' without any reply; a single 250 then accepts the message.
                If line.StartsWith("DATA", StringComparison.OrdinalIgnoreCase) Then
                    writer.WriteLine("354 go")
                    Do
                        line = reader.ReadLine()
                        all.AppendLine(line)
                    Loop Until line Is Nothing OrElse line = "."
                    writer.WriteLine("250 ok")
                ElseIf line.StartsWith("QUIT", StringComparison.OrdinalIgnoreCase) Then
                    writer.WriteLine("221 bye")
                    Exit Do
                Else
                    ' Every other command, such as EHLO, MAIL or RCPT, gets 250.
                    writer.WriteLine("250 ok")
                End If
            Loop
            ' The transcript holds the commands and the message text, one line each.
            Return all.ToString()
        End Using
    End Function

    <Fact>
    Public Sub MonitorSettingsWindowSavesToForm1AndTheSettingsFile()
        Dim f As Form1 = Harness.Main
        Dim before As String = UI(Function() f.特征码)
        ' The click opens the settings window Form2, which is then found among the open forms.
        Click(f.Button监控后缀)
        Dim w As Form2 = UI(Function() Application.OpenForms.OfType(Of Form2).First())
        Try
            UI(Sub()
                   ' Appends a new signature after a bar, and the check below expects it at the
                   ' end of the form's list.
                   w.TextBox特征码.Text = before & "|NewSignature1"
                   w.CheckBox删除.Checked = False
                   w.Button保存.PerformClick()
               End Sub)
            Assert.EndsWith("|NewSignature1", UI(Function() f.特征码))
            Assert.False(UI(Function() f.删除))
            ' ConfigFilePath names the settings file, and both changes must have been written
            ' there.
            Dim ini As String = File.ReadAllText(CStr(Field("ConfigFilePath")))
            Assert.Contains("|NewSignature1", ini)
            ' The unticked box is saved as Delete=0.
            Assert.Contains("Delete=0", ini)
        Finally
            UI(Sub()
                   ' Writes the old values back to the file and reloads them into the form, so
                   ' later tests see the original settings.
                   f.写配置("Signatures", before)
                   f.写配置("Delete", "1")
                   f.读取设置()
               End Sub)
        End Try
    End Sub
End Class

' Handles file-system watcher events for renamed, created and changed files. It checks watched
' script files for backdoor signatures and logs the other events that pass the path lists. Each
' handler takes the same path: an extension found in 木马监控后缀 leads to a wait until the file is
' free, a read with its detected encoding and a test against 特征码. A hit shows a tray balloon, logs
' a 木马文件 row, can rename the file through 改名保护 and can start a mail thread, then returns. Any
' other event is checked against the exclusion list 过虑列表no and then the inclusion list 过虑列表 before
' a plain row is logged. Every handler starts Timer1 and sets AlertRaised after it logs, but only
' 修改文件 reads AlertRaised and ChangeCount.
Imports System.Management
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.VisualBasic.FileIO
Imports jmail.Message
Imports jmail
Imports Microsoft.Win32
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Sunisoft.IrisSkin '导入核心dll

Namespace 剑儿服务器木马监控器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rename handler: the signature scan looks only at the new path, while the plain log row
    ''' records both the old and the new path.
    ''' </summary>
    Public Sub 更名文件(ByVal source As Object, ByVal e As System.IO.RenamedEventArgs)
        Try
            Dim excluded As Integer = 0
            Dim fullPath As String = e.FullPath
            Dim note As String = ""
            ' Any failure during the scan, such as a deleted or unreadable file, is swallowed
            ' here. The event then falls through to the list checks, so such a script file is
            ' still logged as an ordinary rename.
            Try
                Dim scriptType, extension As String
                extension = Path.GetExtension(fullPath)
                scriptType = ""
                ' 木马监控后缀 is a "|"-separated list. A match is any substring of the extension, in
                ' any letter case, so ".asp" also matches ".aspx" and ".ASP". Empty entries are skipped
                ' because an empty string would match every extension.
                For a As Integer = 0 To 木马监控后缀.Split("|").Length - 1
                    If extension.LastIndexOf(木马监控后缀.Split("|")(a), StringComparison.OrdinalIgnoreCase) >= 0 And 木马监控后缀.Split("|")(a) <> "" Then
                        scriptType = "文件"
                        Exit For
                    End If
                Next
                If scriptType = "文件" Then
                    Dim trycount = 0
                    ' Polls every 2 seconds and gives up once trycount reaches 61, about two
                    ' minutes, while blocking the calling thread. The read below still runs even
                    ' if the file is still held, and a failure there lands in the inner Catch.
                    Do While FileTools.FileHelper.IsFileInUse(fullPath)
                        Thread.Sleep(2000)
                        trycount += 1
                        If trycount > 60 Then
                            Exit Do
                        End If
                    Loop
                    '特征码

                    Dim txt As String = ""
                    Dim encode As System.Text.Encoding

                    ' When no encoding can be detected, the system ANSI code page is used, so text
                    ' without a byte-order mark is read with the machine's default encoding.
                    encode = FileTools.FileHelper.GetFileEncoding(fullPath)
                    If encode Is Nothing Then
                        encode = System.Text.Encoding.Default
                    End If
                    txt = FileIO.FileSystem.ReadAllText(fullPath, encode)

                    ' MatchSignature returns a non-empty string when the text contains an entry of
                    ' 特征码, and an empty string marks no match.
                    If FileTools.FileHelper.MatchSignature(txt, 特征码) <> "" Then
                        Me.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error '弹窗信息的图标
                        Me.NotifyIcon1.BalloonTipTitle = "剑儿木马监控 警告！"
                        Me.NotifyIcon1.BalloonTipText = "发现木马后门文件！" & fullPath
                        Me.NotifyIcon1.ShowBalloonTip(2000)
                        note = "木马大盾发现木马文件改变已经系统文件保护还原功能"
                        添加("木马文件", fullPath, note)
                        Timer1.Enabled = True
                        AlertRaised = 1
                        If CheckBox改名保护.Checked = True Then
                            改名保护(fullPath)
                        End If
                        ' Mail is sent only while Timer木马特征 is off, and it is switched on right
                        ' after the thread starts. A burst of detections therefore starts one mail
                        ' thread, not one per file. 发送邮件 runs off the event thread, so a slow send
                        ' does not hold up the handler.
                        If CheckBox木马特征.Checked = True And 收件人 <> "" And Timer木马特征.Enabled = False Then
                            Dim thread1 As New Thread(New ThreadStart(AddressOf 发送邮件))
                            thread1.Start()
                            Timer木马特征.Enabled = True
                        End If
                        ' Returning here keeps a detected file from also being logged as a plain
                        ' rename row.
                        Exit Sub
                    End If
                End If
            Catch ex As Exception

            End Try
            Dim 过虑名称() = 过虑列表.Split("|")
            Dim 过虑目录() = 过虑列表no.Split("|")
            ' Exclusion check: an entry excludes the event when it occurs anywhere in the path
            ' after the first character, with case-sensitive matching. For example, "\cache\" in
            ' "D:\web\cache\a.txt" is found at index 6, so the event is dropped without any log.
            ' An entry found only at index 0 does not count, and empty entries never exclude.
            If 过虑列表no <> "" Then

                For b As Integer = 0 To 过虑目录.Length - 1
                    If (e.FullPath.LastIndexOf(过虑目录(b))) > 0 And 过虑目录(b) <> "" Then
                        excluded = 1
                        Exit Sub
                    End If
                Next
            End If
            If excluded = 1 Then
                Exit Sub
            End If
            ' 过虑列表 acts as an inclusion list. When it is non-empty, only paths containing one of
            ' its entries are logged, using the same rule of any index above 0. When it is empty,
            ' every event not excluded above is logged.
            If 过虑列表 <> "" And excluded = 0 Then
                For I As Integer = 0 To 过虑名称.Length - 1
                    If 过虑名称(I) <> "" Then
                        If e.FullPath.LastIndexOf(过虑名称(I)) > 0 Then
                            添加("目录更名", e.OldFullPath & "更名为:" & e.FullPath, note)
                            Timer1.Enabled = True
                            AlertRaised = 1
                            Exit Sub
                        End If
                    End If
                Next
            Else
                添加("目录更名", e.OldFullPath & "更名为:" & e.FullPath, note)
                Timer1.Enabled = True
                AlertRaised = 1
            End If

        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Create handler: same flow as the rename handler, but the in-use wait polls every second,
    ''' giving up after about one minute. It also skips some well-known system folders when it logs
    ''' a plain creation.
    ''' </summary>
    Public Sub 新建文件(ByVal source As Object, ByVal e As System.IO.FileSystemEventArgs)
        Try
            Dim excluded As Integer = 0
            Dim fullPath As String = e.FullPath
            Dim note As String = ""
            Try
                Dim scriptType, extension As String
                extension = Path.GetExtension(fullPath)
                scriptType = ""
                For a As Integer = 0 To 木马监控后缀.Split("|").Length - 1
                    If extension.LastIndexOf(木马监控后缀.Split("|")(a), StringComparison.OrdinalIgnoreCase) >= 0 And 木马监控后缀.Split("|")(a) <> "" Then
                        scriptType = "文件"
                        Exit For
                    End If
                Next
                If scriptType = "文件" Then
                    Dim trycount As Integer = 0
                    Do While FileTools.FileHelper.IsFileInUse(fullPath)

                        Thread.Sleep(1000)
                        trycount += 1
                        If trycount > 60 Then Exit Do
                    Loop
                    '特征码
                    Dim txt As String = ""

                    Dim encode As System.Text.Encoding

                    encode = FileTools.FileHelper.GetFileEncoding(fullPath)
                    If encode Is Nothing Then
                        encode = System.Text.Encoding.Default
                    End If
                    txt = FileIO.FileSystem.ReadAllText(fullPath, encode)

                    If FileTools.FileHelper.MatchSignature(txt, 特征码) <> "" Then
                        Me.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                        Me.NotifyIcon1.BalloonTipTitle = "剑儿木马监控 警告！"
                        Me.NotifyIcon1.BalloonTipText = "发现木马后门文件！" & fullPath
                        Me.NotifyIcon1.ShowBalloonTip(1000)
                        note = "木马大盾发现木马文件改变已经系统文件保护还原功能"
                        添加("木马文件", fullPath, note)
                        Timer1.Enabled = True
                        AlertRaised = 1
                        If CheckBox改名保护.Checked = True Then
                            改名保护(fullPath)
                        End If
                        If CheckBox木马特征.Checked = True And 收件人 <> "" And Timer木马特征.Enabled = False Then
                            Dim thread1 As New Thread(New ThreadStart(AddressOf 发送邮件))
                            thread1.Start()
                            Timer木马特征.Enabled = True
                        End If

                        Exit Sub
                    End If
                End If
            Catch

            End Try
            Dim 过虑名称() = 过虑列表.Split("|")
            Dim 过虑目录() = 过虑列表no.Split("|")

            If 过虑列表no <> "" Then

                For b As Integer = 0 To 过虑目录.Length - 1
                    If e.FullPath.LastIndexOf(过虑目录(b)) > 0 And 过虑目录(b) <> "" Then
                        excluded = 1
                        Exit Sub
                    End If
                Next
            End If
            If excluded = 1 Then
                Exit Sub
            End If
            If 过虑列表 <> "" And excluded = 0 Then
                For I As Integer = 0 To 过虑名称.Length - 1
                    If 过虑名称(I) <> "" Then
                        If e.FullPath.LastIndexOf(过虑名称(I)) > 0 Then
                            ' Paths under "Temporary Internet Files" or "Program Files" are
                            ' skipped only inside this inclusion branch. With an empty 过虑列表 they
                            ' are still logged by the Else branch below.
                            If e.FullPath.LastIndexOf("Temporary Internet Files") > 0 Or e.FullPath.LastIndexOf("Program Files") > 0 Then
                            Else
                                添加("文件创建", e.FullPath, note)
                                Timer1.Enabled = True
                                AlertRaised = 1
                                Exit Sub

                            End If
                        End If
                    End If
                Next
            Else
                添加("文件创建", e.FullPath, note)
                Timer1.Enabled = True
                AlertRaised = 1
            End If

        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Change handler: ChangeCount and AlertRaised together skip some of the change events that
    ''' arrive after a logged event, since a single write can raise more than one change event.
    ''' </summary>
    Public Sub 修改文件(ByVal source As Object, ByVal e As System.IO.FileSystemEventArgs)
        Dim fullPath As String = e.FullPath
        Try
            ChangeCount += 1
            ' Trace, starting with ChangeCount 0 and AlertRaised 1 set by any handler: the next
            ' change raises the count to 1 and is skipped. The one after raises it to 2, resets
            ' both to 0 and is checked. AlertRaised stays 0 until something is logged again.
            If ChangeCount > 1 Then
                ChangeCount = 0
                AlertRaised = 0
            End If
            Dim excluded As Integer = 0
            If AlertRaised = 0 Then
                Dim note As String = ""
                Try
                    Dim scriptType, extension As String
                    extension = Path.GetExtension(fullPath)
                    scriptType = ""
                    For a As Integer = 0 To 木马监控后缀.Split("|").Length - 1
                        If extension.LastIndexOf(木马监控后缀.Split("|")(a), StringComparison.OrdinalIgnoreCase) >= 0 And 木马监控后缀.Split("|")(a) <> "" Then
                            scriptType = "文件"
                            Exit For
                        End If
                    Next
                    If scriptType = "文件" Then
                        Dim trycount As Integer = 0
                        Do While FileTools.FileHelper.IsFileInUse(fullPath)
                            Thread.Sleep(2000)
                            trycount += 1
                            If trycount > 60 Then
                                Exit Do
                            End If
                        Loop
                        '特征码
                        Dim txt As String = ""
                        Dim encode As System.Text.Encoding

                        encode = FileTools.FileHelper.GetFileEncoding(fullPath)
                        If encode Is Nothing Then
                            encode = System.Text.Encoding.Default
                        End If
                        txt = FileIO.FileSystem.ReadAllText(fullPath, encode)

                        If FileTools.FileHelper.MatchSignature(txt, 特征码) <> "" Then
                            Me.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                            Me.NotifyIcon1.BalloonTipTitle = "剑儿木马监控 警告！"
                            Me.NotifyIcon1.BalloonTipText = "发现木马后门文件！" & fullPath
                            Me.NotifyIcon1.ShowBalloonTip(2000)
                            note = "木马大盾发现木马文件改变已经系统文件保护还原功能"
                            添加("木马文件", fullPath, note)
                            Timer1.Enabled = True
                            AlertRaised = 1
                            If CheckBox改名保护.Checked = True Then
                                改名保护(fullPath)
                            End If
                            If CheckBox木马特征.Checked = True And 收件人 <> "" And Timer木马特征.Enabled = False Then
                                Dim thread1 As New Thread(New ThreadStart(AddressOf 发送邮件))
                                thread1.Start()
                                Timer木马特征.Enabled = True
                            End If
                            Exit Sub
                        End If
                    End If
                Catch

                End Try
                Dim 过虑名称() = 过虑列表.Split("|")
                Dim 过虑目录() = 过虑列表no.Split("|")

                If 过虑列表no <> "" Then

                    For b As Integer = 0 To 过虑目录.Length - 1
                        If e.FullPath.LastIndexOf(过虑目录(b)) > 0 And 过虑目录(b) <> "" Then
                            excluded = 1
                            Exit Sub
                        End If
                    Next
                End If
                If excluded = 1 Then
                    Exit Sub
                End If
                ' Unlike the rename and create handlers, this branch has no excluded test. It is
                ' reached only when no exclusion entry matched, because a match returns above.
                If 过虑列表 <> "" Then
                    For I As Integer = 0 To 过虑名称.Length - 1
                        If 过虑名称(I) <> "" Then
                            If e.FullPath.LastIndexOf(过虑名称(I)) > 0 Then
                                添加("文件修改", fullPath, note)
                                Timer1.Enabled = True
                                AlertRaised = 1
                                Exit Sub
                            End If
                        End If
                    Next
                Else
                    添加("文件修改", fullPath, note)
                    Timer1.Enabled = True
                    AlertRaised = 1
                End If

            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Moves a detected backdoor to a new name that the server does not run as a script. A
    ''' refused move (the file is held or protected) is noted as a row of its own, and the caller
    ''' goes on to the mail.
    ''' </summary>
    Private Sub 改名保护(ByRef fullPath As String)
        ' The new name appends "_", then the year, hour, minute, second and millisecond digits,
        ' then ".剑儿木马". The file then no longer ends in its script extension. A move that fails,
        ' because the file is held or the target exists, throws into the Catch below.
        Try
            System.IO.File.Move(fullPath, fullPath & "_" & Now.Year.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & Now.Millisecond.ToString & ".剑儿木马")
            fullPath = fullPath & "_" & Now.Year.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & Now.Millisecond.ToString & "_.剑儿木马"
        Catch ex As Exception
            添加("木马文件", fullPath, ex.Message)
        End Try
    End Sub
End Class
End Namespace

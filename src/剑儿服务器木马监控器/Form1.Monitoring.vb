' Watches chosen directories for file changes and runs the form's start, stop and close steps. The
' start handler counts nonblank directory entries, checks that each path exists, appends it to
' MonitorDirectories and passes it to 监控. 监控 builds one FileSystemWatcher per path, adding it to
' Watchers and WatcherCount together and attaching handlers according to the 新建, 重命名, 编辑 and 删除
' flags. 停止监控 calls a method by name on every watcher and then resets both. On closing, qualifying
' LogListView rows are added to a dated file in the startup folder before the process is killed.
Imports System.IO

Namespace 剑儿服务器木马监控器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Late-bound helper: creates a COM object from a table name and drives it through CallByName
    ''' in a fixed order. It sets two properties, calls a method, passes body to another method,
    ''' then sets three more properties. The return value is a property read back from the same
    ''' object before a final method call and release. Without As, the return type is Object.
    ''' </summary>
    Public Function bytestobstr(ByVal body)
        Dim Stream_UTF8

        Stream_UTF8 = CreateObject(Lookup.StringTable.ch(8572))
        CallByName(Stream_UTF8, Lookup.StringTable.ch(8600), CallType.Let, 1)
        CallByName(Stream_UTF8, Lookup.StringTable.ch(8612), CallType.Let, 3)
        CallByName(Stream_UTF8, Lookup.StringTable.ch(8624), CallType.Method)
        CallByName(Stream_UTF8, Lookup.StringTable.ch(8636), CallType.Method, body)
        CallByName(Stream_UTF8, Lookup.StringTable.ch(8650), CallType.Let, 0)
        CallByName(Stream_UTF8, Lookup.StringTable.ch(8670), CallType.Let, 2)
        CallByName(Stream_UTF8, Lookup.StringTable.ch(8682), CallType.Let, Lookup.StringTable.ch(8700))
        bytestobstr = CallByName(Stream_UTF8, Lookup.StringTable.ch(8716), CallType.Get)
        CallByName(Stream_UTF8, Lookup.StringTable.ch(8736), CallType.Method)
        Stream_UTF8 = Nothing
    End Function

    ''' <summary>
    ''' CutType 1 keeps both markers and 2 drops them. For "a[xy]b" with "[" and "]", case 1 gives
    ''' start 2 and end 5+1=6, so Mid(s,2,4) is "[xy]". Case 2 gives start 3 and end 5, so
    ''' Mid(s,3,2) is "xy".
    ''' </summary>
    Public Function strCut(ByVal strContent, ByVal StartStr, ByVal EndStr, ByVal CutType) As String
        Dim strTemp, tempStart, tempEnd
        strTemp = ""
        tempStart = ""
        tempEnd = ""
        strTemp = strContent

        ' Errors are skipped statement by statement. For example, in case 1 a missing StartStr
        ' makes InStr return 0, which is an invalid start for the second InStr. A failing Mid then
        ' leaves strCut at its default value.
        On Error Resume Next
        Select Case CutType
            Case 1
                tempStart = InStr(strTemp, StartStr)
                tempEnd = InStr(tempStart, strTemp, EndStr) + Len(EndStr)
            Case 2
                tempStart = InStr(strTemp, StartStr) + Len(StartStr)
                tempEnd = InStr(tempStart, strTemp, EndStr)
        End Select

        strCut = Mid(strTemp, tempStart, tempEnd - tempStart)
    End Function

    ''' <summary>
    ''' Runs on FormClosing. It clears the other two lists, leaving LogListView because that is the
    ''' list it saves. It waits 200 ms and then writes the file. If any step throws, Kill is skipped
    ''' and the form closes normally.
    ''' </summary>
    Private Sub SaveLogAndExit(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            Dim path As String

            ListBox日志列表.Items.Clear()
            LogListView2.Items.Clear()

            Threading.Thread.Sleep(200)
            ' The path is the startup folder plus table text, the current date and table text, so
            ' each day gets its own file.
            path = Application.StartupPath & Lookup.StringTable.ch(8778) & Now.Date & Lookup.StringTable.ch(8792)

            If Not FileIO.FileSystem.FileExists(path) Then '判断文件是否存在
                Dim file1 As New FileInfo(path)
                Dim sw As StreamWriter
                Dim intLoop As Integer
                sw = file1.CreateText
                For intLoop = 0 To LogListView.Items.Count - 1
                    ' A row is written only if subitems 1 to 3 are nonempty; the item text itself
                    ' may be blank. Each of the first three parts gets a table separator appended
                    ' before the format string joins them.
                    If LogListView.Items.Item(intLoop).SubItems(1).Text <> "" And LogListView.Items.Item(intLoop).SubItems(2).Text <> "" And LogListView.Items.Item(intLoop).SubItems(3).Text <> "" Then
                        sw.WriteLine(String.Format(Lookup.StringTable.ch(8804), LogListView.Items.Item(intLoop).Text & Lookup.StringTable.ch(8838), LogListView.Items.Item(intLoop).SubItems(1).Text & Lookup.StringTable.ch(8844), LogListView.Items.Item(intLoop).SubItems(2).Text & Lookup.StringTable.ch(8850), LogListView.Items.Item(intLoop).SubItems(3).Text))
                    End If
                Next
                sw.Close()
            Else
                Dim txtcopy As String
                Dim file1 As FileInfo
                Dim sw As StreamWriter
                Dim intLoop As Integer
                ' CreateText truncates the file, so the old content is read first and written back
                ' ahead of the new rows. WriteLine adds a line break after that old content.
                txtcopy = FileIO.FileSystem.ReadAllText(path)
                file1 = New FileInfo(path)
                sw = file1.CreateText
                sw.WriteLine(txtcopy)
                For intLoop = 0 To LogListView.Items.Count - 1
                    If LogListView.Items.Item(intLoop).SubItems(1).Text <> "" And LogListView.Items.Item(intLoop).SubItems(2).Text <> "" And LogListView.Items.Item(intLoop).SubItems(3).Text <> "" Then
                        sw.WriteLine(String.Format(Lookup.StringTable.ch(8856), LogListView.Items.Item(intLoop).Text & Lookup.StringTable.ch(8890), LogListView.Items.Item(intLoop).SubItems(1).Text & Lookup.StringTable.ch(8896), LogListView.Items.Item(intLoop).SubItems(2).Text & Lookup.StringTable.ch(8902), LogListView.Items.Item(intLoop).SubItems(3).Text))
                    End If
                Next
                sw.Close()
            End If

            ' Ends the process at once. It is reached only after the log file was closed without
            ' error.
            Process.GetCurrentProcess.Kill()

        Catch ex As Exception

        End Try
        Try
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each click opens a new, non-modal Form2, so several can be open at once.
    ''' </summary>
    Private Sub ShowSecondaryForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button监控后缀.Click, 监控设置ToolStripMenuItem.Click
        Dim secondForm As New Form2()
        secondForm.Show()
    End Sub

    ''' <summary>
    ''' Clears only LogListView, which means those rows are not saved when the form closes.
    ''' </summary>
    Private Sub ClearResultList(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button清空记录.Click

        Try
            LogListView.Items.Clear()
        Catch ew As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Switches the buttons and menu items back to the idle state before the watchers are stopped.
    ''' </summary>
    Private Sub StopButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button停止监控.Click, 停止监控ToolStripMenuItem.Click
        Try
            Button开始监控.Enabled = True
            开始监控ToolStripMenuItem.Enabled = True
            停止监控ToolStripMenuItem.Enabled = False
            Button停止监控.Enabled = False
            MonitorStatus = Lookup.StringTable.ch(8908)
            停止监控()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears AlertRaised and disables the timer, so each enabling produces a single reset.
    ''' </summary>
    Private Sub OnResetTimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Try
            AlertRaised = 0
            Timer1.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub StartButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button开始监控.Click, 开始监控ToolStripMenuItem.Click
        Dim count As Integer
        Try

            count = 0
            For i As Integer = 0 To ListBox监控目录.Items.Count - 1
                If ListBox监控目录.Items(i).ToString <> "" Then
                    count = count + 1
                End If
            Next i
            ' With no nonblank entries, the add-directory handler is invoked directly and the
            ' method returns, leaving the buttons unchanged.
            If count = 0 Then
                MsgBox(Lookup.StringTable.ch(8920))
                AddDirectoryClick(Nothing, Nothing)
                Exit Sub
            Else

                ' The buttons switch before any path is checked, so they switch even when every
                ' path is missing.
                Button停止监控.Enabled = True
                Button开始监控.Enabled = False
                停止监控ToolStripMenuItem.Enabled = True
                开始监控ToolStripMenuItem.Enabled = False
                MonitorStatus = Lookup.StringTable.ch(8952)
                For j As Integer = 0 To ListBox监控目录.Items.Count - 1
                    If ListBox监控目录.Items(j).ToString <> "" Then
                        If Not Directory.Exists(ListBox监控目录.Items(j).ToString) Then
                            MessageBox.Show(Lookup.StringTable.ch(8964), Lookup.StringTable.ch(8988), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            MonitorDirectories = MonitorDirectories + ListBox监控目录.Items(j).ToString & Lookup.StringTable.ch(9000)
                            监控(ListBox监控目录.Items(j).ToString)
                        End If

                    End If
                Next j
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub 停止监控()
        Try

            ' This loop relies on WatcherCount matching the number of items in
            ' Watchers. 监控 adds to both together, and both are reset together below.
            For i As Integer = 0 To WatcherCount - 1
                Dim d As Object = Watchers.Item(i)
                CallByName(d, Lookup.StringTable.ch(9006), CallType.Method)

            Next i

            ' The status text shows the number of list entries, not the number of watchers that
            ' were stopped.
            ToolStripStatusLabel监控状态.Text = Lookup.StringTable.ch(9024) & ListBox监控目录.Items.Count & Lookup.StringTable.ch(9056)
            WatcherCount = 0
            Watchers.Clear()
            雷达效果1.Visible = False
            雷达效果.Visible = False

        Catch ex As Exception

        End Try
    End Sub

    Public Sub 监控(ByVal path As String)
        Try
            Dim fsw As New FileSystemWatcher()    '实例化FileSystemWatcher对象
            ' Path is assigned before the watcher is added or counted. If assigning it throws,
            ' neither Watchers nor WatcherCount changes.
            fsw.Path = path
            fsw.SynchronizingObject = Me   ' the handlers touch the form, so they run on its thread
            Watchers.Add(fsw)
            WatcherCount = WatcherCount + 1
            ToolStripStatusLabel监控状态.Text = Lookup.StringTable.ch(9064) & WatcherCount & Lookup.StringTable.ch(9094)

            If Me.CheckBox包含子目录.Checked Then
                fsw.IncludeSubdirectories = True
            Else
                fsw.IncludeSubdirectories = False
            End If

            ' The flags are read only when the watcher is built, so later changes apply only after
            ' monitoring restarts.
            If 新建 Then  '获取文件创建通知
                AddHandler fsw.Created, AddressOf 新建文件
            End If
            If 重命名 Then  '获取文件重命名通知
                AddHandler fsw.Renamed, AddressOf 更名文件
            End If
            If 编辑 Then  '获取文件更改通知
                AddHandler fsw.Changed, AddressOf 修改文件
            End If
            If 删除 Then  '获取文件删除通知
                AddHandler fsw.Deleted, AddressOf 删除文件
            End If

            雷达效果1.Visible = True
            雷达效果.Visible = True

            ' Events are enabled last, after the subdirectory option and handlers are set, so no
            ' notification arrives before a handler is attached.
            fsw.EnableRaisingEvents = True
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace

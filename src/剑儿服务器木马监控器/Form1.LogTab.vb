Imports System.IO
Imports System.Threading

Namespace 剑儿服务器木马监控器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lines read by LogLoadThread and not yet shown; it is also the lock for LogLoadThread, which
    ''' the stop sets to Nothing to end the load.
    ''' </summary>
    Private 日志新行 As New List(Of String)

    ''' <summary>
    ''' Lists the log files, newest first, once the form is shown (after Form1_Load has set
    ''' LogDirectory) and whenever the log tab is shown. LogListView2, which carries the log menu,
    ''' stays hidden, so the list carries it.
    ''' </summary>
    Private Sub ListBox日志列表_填充(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown, TabControl1.SelectedIndexChanged
        If sender Is TabControl1 AndAlso TabControl1.SelectedTab IsNot 监控日志中心 Then Exit Sub
        ListBox日志列表.ContextMenuStrip = ContextMenuStrip日志
        Dim chosen As Object = ListBox日志列表.SelectedItem
        ListBox日志列表.Items.Clear()
        If Directory.Exists(LogDirectory) Then
            ListBox日志列表.Items.AddRange(Directory.GetFiles(LogDirectory, "*.log").Select(Function(f) Path.GetFileName(f)).OrderByDescending(Function(f) f).ToArray())
        End If
        ListBox日志列表.SelectedItem = chosen
    End Sub

    ' The chosen log file's path, or Nothing when none is chosen.
    Private Function 日志文件() As String
        If ListBox日志列表.SelectedIndex < 0 Then Return Nothing
        Return Path.Combine(LogDirectory, ListBox日志列表.SelectedItem.ToString())
    End Function

    Private Sub ListBox日志列表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox日志列表.Click
        If 日志文件() Is Nothing Then Exit Sub
        ' Cleared first, so that stopping a load still running copies nothing into LogListView2.
        TB_日志_读取日志.Clear()
        BT_日志_停止加载日志_Click(Nothing, Nothing)
        LogListView2.Items.Clear()
        ProgressValue = 0
        LogLineCount = 0
        Label日志加载中.Visible = True
        Label日志加载中.BringToFront() ' it lies under TB_日志_读取日志
        BT_日志_停止加载日志.Visible = True
        底部进度条.Visible = True
        LogLoadThread = New Thread(AddressOf 加载日志)
        LogLoadThread.IsBackground = True
        LogLoadThread.Start(日志文件())
        Timer打开日志.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on LogLoadThread: reads the file line by line into 日志新行 and keeps ProgressValue
    ''' (percent read). It touches no control; Timer打开日志 shows what it reads.
    ''' </summary>
    Private Sub 加载日志(ByVal file As Object)
        Try
            Using sr As New StreamReader(New FileStream(CStr(file), FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
                Do While sr.Peek() >= 0
                    Dim line As String = sr.ReadLine()
                    SyncLock 日志新行
                        If LogLoadThread IsNot Thread.CurrentThread Then Exit Do
                        日志新行.Add(line)
                    End SyncLock
                    ProgressValue = CInt(sr.BaseStream.Position * 100 \ Math.Max(1, sr.BaseStream.Length))
                Loop
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ' Shows up to 200 of the lines read in TB_日志_读取日志 a tick, so the window stays usable, and
    ' the progress (part read times part shown) in the status bar; ends the load when all is shown.
    Private Sub Timer打开日志_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer打开日志.Tick
        Dim done As Boolean = LogLoadThread Is Nothing OrElse Not LogLoadThread.IsAlive
        Dim lines() As String
        SyncLock 日志新行
            lines = 日志新行.Take(200).ToArray()
            日志新行.RemoveRange(0, lines.Length)
            LogLineCount += lines.Length
            done = done AndAlso 日志新行.Count = 0
            底部进度条.Value = ProgressValue * LogLineCount \ Math.Max(1, LogLineCount + 日志新行.Count)
        End SyncLock
        If lines.Length > 0 Then TB_日志_读取日志.AppendText(String.Join(vbLf, lines) & vbLf)
        If done Then BT_日志_停止加载日志_Click(Nothing, Nothing)
    End Sub

    ' Ends a load: what is shown stays and goes into LogListView2 in one go (row by row it is slow
    ' under Mono), the rest is not read.
    Private Sub BT_日志_停止加载日志_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_日志_停止加载日志.Click
        SyncLock 日志新行
            LogLoadThread = Nothing
            日志新行.Clear()
        End SyncLock
        If Timer打开日志.Enabled Then LogListView2.Items.AddRange(TB_日志_读取日志.Lines.Where(Function(l) l <> "").Select(Function(l) New ListViewItem(l.Split(vbTab))).ToArray())
        Timer打开日志.Enabled = False
        Label日志加载中.Visible = False
        BT_日志_停止加载日志.Visible = False
        底部进度条.Visible = False
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Dim file As String = 日志文件()
        If file Is Nothing Then Exit Sub
        SaveFileDialog1.FileName = Path.GetFileName(file)
        Try
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then System.IO.File.Copy(file, SaveFileDialog1.FileName, True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub 用记事本打开日志(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click, Button_用记事本打开.Click
        Dim file As String = 日志文件()
        If file IsNot Nothing Then Process.Start("notepad.exe", """" & file & """")
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim file As String = 日志文件()
        If file Is Nothing Then Exit Sub
        BT_日志_停止加载日志_Click(Nothing, Nothing)
        Try
            System.IO.File.Delete(file)
            ListBox日志列表.Items.RemoveAt(ListBox日志列表.SelectedIndex)
            LogListView2.Items.Clear()
            TB_日志_读取日志.Clear()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button_日志详细颜色_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_日志详细颜色.Click
        ColorDialog1.Color = TB_日志_读取日志.ForeColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then TB_日志_读取日志.ForeColor = ColorDialog1.Color
    End Sub

    Private Sub ToolStripMenuItem_复制_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_复制.Click
        If TB_日志_读取日志.SelectionLength > 0 Then TB_日志_读取日志.Copy()
    End Sub

End Class
End Namespace

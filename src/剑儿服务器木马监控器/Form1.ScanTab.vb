Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace 剑儿服务器木马监控器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The files of the running site scan, set by ScanThread once they are listed; ProgressValue
    ''' of them are done.
    ''' </summary>
    Dim 待查杀文件 As List(Of String)

    Private Sub BT_查杀_添加目录_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_查杀_添加目录.Click
        添加目录到(LB_查杀_目录)
    End Sub

    Private Sub BT_查杀_清空目录_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_查杀_清空目录.Click
        LB_查杀_目录.Items.Clear()
    End Sub

    ''' <summary>
    ''' Scans, on ScanThread, the files under the listed folders whose type is one of those typed
    ''' (separated by "|", ",", ";" or spaces, e.g. "asp|php" or ".asp, *.php") for the lines of
    ''' the trojan content, ignoring case. Timer开始查杀木马 shows the progress.
    ''' </summary>
    Private Sub BT_查杀_开始查杀_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_查杀_开始查杀.Click
        Dim types() As String = TB_查杀_文件类型.Text.ToLower().Split(New Char() {"|"c, ","c, ";"c, " "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) "." & t.TrimStart("*"c, "."c)).ToArray()
        Dim lines() As String = TB_查杀_木马内容.Lines.Where(Function(s) s.Trim() <> "").ToArray()
        If LB_查杀_目录.Items.Count = 0 Then
            MsgBox("请先添加要查杀的目录。")
        ElseIf types.Length = 0 Then
            MsgBox("请填写要查杀的文件类型，例如 asp|php。")
        ElseIf lines.Length = 0 OrElse Not (CB_查杀_查找木马.Checked OrElse CB_查杀_替换木马.Checked) Then
            MsgBox("请填写木马内容（每行一条），并勾选查找或替换木马。")
        Else
            Dim dirs() As String = LB_查杀_目录.Items.Cast(Of String)().ToArray()
            Dim replaceWith As String = If(CB_查杀_替换木马.Checked, TB_查杀_替换内容.Text, Nothing)
            LB_查杀_结果.Items.Clear()
            待查杀文件 = Nothing
            ProgressValue = 0
            FoundTrojanCount = 0
            BT_查杀_开始查杀.Enabled = False
            PB_查杀_查杀放大镜.Visible = True
            LB_查杀_状况.Visible = True
            LB_查杀_等待查杀.Visible = True
            LB_查杀_代查杀文件.Visible = True
            LB_查杀_发现木马.Visible = True
            ScanThread = New Thread(Sub() 查杀木马(dirs, types, lines, replaceWith))
            ScanThread.IsBackground = True
            ScanThread.Start()
            Timer开始查杀木马.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on ScanThread. A file holding any of the lines is a hit: it goes to LB_查杀_结果 and
    ''' counts in FoundTrojanCount; when replaceWith is not Nothing the matched text is replaced by
    ''' it and the file written back in the encoding it was read in.
    ''' </summary>
    Private Sub 查杀木马(ByVal dirs() As String, ByVal types() As String, ByVal lines() As String, ByVal replaceWith As String)
        Dim files As New List(Of String)
        For Each d As String In dirs
            Try
                files.AddRange(Directory.GetFiles(d, "*", SearchOption.AllDirectories).Where(Function(x) types.Contains(Path.GetExtension(x).ToLower())))
            Catch ex As Exception
            End Try
        Next
        ' A folder listed inside another would be scanned twice.
        待查杀文件 = files.Distinct().ToList()
        For Each f As String In 待查杀文件
            Try
                Dim enc As Encoding = If(FileTools.FileHelper.GetFileEncoding(f), Encoding.Default)
                Dim txt As String = enc.GetString(File.ReadAllBytes(f))
                Dim found() As String = lines.Where(Function(s) txt.IndexOf(s, StringComparison.OrdinalIgnoreCase) >= 0).ToArray()
                If found.Length > 0 Then
                    If replaceWith IsNot Nothing Then
                        For Each s As String In found
                            txt = Regex.Replace(txt, Regex.Escape(s), Function(m As Match) replaceWith, RegexOptions.IgnoreCase)
                        Next
                        File.WriteAllBytes(f, enc.GetBytes(txt))
                    End If
                    FoundTrojanCount += 1
                    LB_查杀_结果.Invoke(New MethodInvoker(Sub() LB_查杀_结果.Items.Add(f)))
                End If
            Catch ex As Exception
            End Try
            ProgressValue += 1
        Next
    End Sub

    ''' <summary>
    ''' Shows the scan's progress on the UI thread, and stops once ScanThread has ended.
    ''' </summary>
    Private Sub Timer开始查杀木马_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer开始查杀木马.Tick
        Dim ended As Boolean = ScanThread Is Nothing OrElse Not ScanThread.IsAlive
        Dim files As List(Of String) = 待查杀文件
        Dim total As Integer = If(files Is Nothing, 0, files.Count)
        Dim done As Integer = ProgressValue
        PB_查杀_进度.Maximum = Math.Max(total, 1)
        PB_查杀_进度.Value = Math.Min(done, PB_查杀_进度.Maximum)
        LB_查杀_等待查杀.Text = "等待查杀：" & (total - done) & " 个文件"
        LB_查杀_代查杀文件.Items.Clear()
        If done < total Then LB_查杀_代查杀文件.Items.Add(files(done))
        LB_查杀_状况.Text = If(ended, "查杀完成：", "正在查杀：") & done & "/" & total
        LB_查杀_发现木马.Text = "发现木马：" & FoundTrojanCount
        If ended Then
            Timer开始查杀木马.Enabled = False
            PB_查杀_查杀放大镜.Visible = False
            BT_查杀_开始查杀.Enabled = True
        End If
    End Sub

    ' Shows the selected hit's text in a window of its own.
    Private Sub TSM_查杀_查看内容右键_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_查杀_查看内容右键.Click
        If LB_查杀_结果.SelectedIndex >= 0 Then 查看文件(LB_查杀_结果.SelectedItem.ToString())
    End Sub

    ' Shows a file's text in a window of its own, or why it cannot be read.
    Private Sub 查看文件(ByVal f As String)
        Try
            Using w As New Form With {.Text = f, .Size = New Size(640, 480), .StartPosition = FormStartPosition.CenterParent}
                w.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = File.ReadAllText(f, If(FileTools.FileHelper.GetFileEncoding(f), Encoding.Default))})
                w.ShowDialog(Me)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TSM_查杀_打开目录右键_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_查杀_打开目录右键.Click
        If LB_查杀_结果.SelectedIndex >= 0 Then 在资源管理器中打开(Path.GetDirectoryName(LB_查杀_结果.SelectedItem.ToString()))
    End Sub

End Class
End Namespace

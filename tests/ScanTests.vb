Imports 剑儿服务器木马监控器

<Collection("Program")>
Public Class ScanTests
    <Fact>
    Public Sub AddAndClearScanFolders()
        Dim f As Form1 = Harness.Main
        Dim dir As String = NewFolder()
        ' The form's folder dialog is preset, so pressing OK adds dir.
        Dim dlg As FolderBrowserDialog = CType(Field("folderBrowserDialog1"), FolderBrowserDialog)
        UI(Sub() dlg.SelectedPath = dir)
        Post(Sub() Click(f.BT_查杀_添加目录))
        CloseDialog(Dialog(), DialogResult.OK)
        Assert.True(WaitFor(Function() f.LB_查杀_目录.Items.Contains(dir)))
        Click(f.BT_查杀_清空目录)
        Assert.Equal(0, UI(Function() f.LB_查杀_目录.Items.Count))
    End Sub

    ''' <summary>Types, folder and content as a user fills them in; the old values come back after.</summary>
    Private Function Fill(ByVal f As Form1, ByVal dir As String, ByVal types As String, ByVal content As String) As String()
        ' Adds the folder and fills types and content, returning the three boxes' old text in the
        ' order types, content, replacement for Restore.
        Return UI(Function()
                      Dim old() As String = {f.TB_查杀_文件类型.Text, f.TB_查杀_木马内容.Text, f.TB_查杀_替换内容.Text}
                      f.LB_查杀_目录.Items.Add(dir)
                      f.TB_查杀_文件类型.Text = types
                      f.TB_查杀_木马内容.Text = content
                      Return old
                  End Function)
    End Function

    ''' <summary>
    ''' Puts the three boxes back in the order Fill stored them, empties both lists and unticks
    ''' replacement.
    ''' </summary>
    Private Sub Restore(ByVal f As Form1, ByVal old() As String)
        UI(Sub()
               f.LB_查杀_目录.Items.Clear()
               f.LB_查杀_结果.Items.Clear()
               f.TB_查杀_文件类型.Text = old(0)
               f.TB_查杀_木马内容.Text = old(1)
               f.TB_查杀_替换内容.Text = old(2)
               f.CB_查杀_替换木马.Checked = False
           End Sub)
    End Sub

    Private Sub Scan(ByVal f As Form1)
        Click(f.BT_查杀_开始查杀)
        ' The scan runs on Timer开始查杀木马; it is over once that timer is off and the start button is
        ' enabled again.
        Assert.True(WaitFor(Function() f.BT_查杀_开始查杀.Enabled AndAlso Not f.Timer开始查杀木马.Enabled))
    End Sub

    <Fact>
    Public Sub ScanListsExactlyTheInfectedFilesAndReplacesWhenAsked()
        Dim f As Form1 = Harness.Main
        Dim dir As String = NewFolder()
        Dim bad As String = "<%eval request(""x"")%>"
        ' b.PHP sits in a subfolder and has an upper-case suffix, so the scan must look inside
        ' folders and match suffixes in any case.
        Dim asp As String = Path.Combine(dir, "a.asp"), php As String = Path.Combine(dir, "sub", "b.PHP")
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        File.WriteAllText(asp, "<p>" & bad & "</p>")
        File.WriteAllText(php, "<?php EVAL($_POST[1]); ?>")
        ' clean.asp contains only the word eval and not a whole signature, so it must not be
        ' listed.
        File.WriteAllText(Path.Combine(dir, "clean.asp"), "<p>eval</p>")
        ' c.txt and d.aspx contain the signature but their types are not listed; d.aspx shows that
        ' asp does not match aspx.
        File.WriteAllText(Path.Combine(dir, "c.txt"), bad)
        File.WriteAllText(Path.Combine(dir, "d.aspx"), bad)
        ' Types are given with and without *., separated by a comma and a space; the blank line
        ' between the two signatures must not count as a signature, or clean.asp would match.
        Dim old() As String = Fill(f, dir, "asp, *.php", bad & vbCrLf & vbCrLf & "eval($_POST[1])")
        Try
            Scan(f)
            ' Sorting ordinally puts the hits in a fixed order for the comparison.
            Assert.Equal({asp, php}, UI(Function() f.LB_查杀_结果.Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()))
            Assert.Equal(2, CInt(Field("FoundTrojanCount")))
            ' Progress ends at 3, the count of files of the listed types: a.asp, clean.asp and
            ' b.PHP.
            Assert.Equal(3, UI(Function() f.PB_查杀_进度.Value))
            ' Without replacement the file is left untouched.
            Assert.Equal("<p>" & bad & "</p>", File.ReadAllText(asp))

            UI(Sub()
                   f.CB_查杀_替换木马.Checked = True
                   ' The results below show that $0 is written as plain text, not taken as a
                   ' reference to the match.
                   f.TB_查杀_替换内容.Text = "/*$0*/"
               End Sub)
            Scan(f)
            Assert.Equal(2, UI(Function() f.LB_查杀_结果.Items.Count))
            Assert.Equal("<p>/*$0*/</p>", File.ReadAllText(asp))
            ' EVAL($_POST[1]) matches the listed eval($_POST[1]) regardless of case and is
            ' replaced.
            Assert.Equal("<?php /*$0*/; ?>", File.ReadAllText(php))
            Assert.Equal(bad, File.ReadAllText(Path.Combine(dir, "c.txt")))
        Finally
            Restore(f, old)
        End Try
    End Sub

    <Fact>
    Public Sub ScanWithoutFileTypesIsRefused()
        Dim f As Form1 = Harness.Main
        ' A types box holding only a space, a bar and a space names no type.
        Dim old() As String = Fill(f, NewFolder(), " | ", "eval")
        Try
            Post(Sub() Click(f.BT_查杀_开始查杀))
            ' The scan is refused with a message.
            Dim d As Form = Dialog()
            Assert.NotNull(d)
            CloseDialog(d, DialogResult.OK)
            ' The start button is still enabled and no scan timer is running.
            Assert.True(UI(Function() f.BT_查杀_开始查杀.Enabled AndAlso Not f.Timer开始查杀木马.Enabled))
        Finally
            Restore(f, old)
        End Try
    End Sub

    <Fact>
    Public Sub HitMenuShowsTheTextAndOpensTheFolder()
        Dim f As Form1 = Harness.Main
        Dim dir As String = NewFolder()
        Dim hit As String = Path.Combine(dir, "x.asp")
        File.WriteAllText(hit, "<%eval%>")
        UI(Sub()
               f.LB_查杀_结果.Items.Add(hit)
               f.LB_查杀_结果.SelectedItem = hit
           End Sub)
        Try
            Post(Sub() Click(f.TSM_查杀_查看内容右键))
            Dim d As Form = Dialog()
            ' The first control of the message form holds the file's text.
            Assert.Equal("<%eval%>", UI(Function() d.Controls(0).Text))
            CloseDialog(d, DialogResult.Cancel)
            Click(f.TSM_查杀_打开目录右键)
            ' The folder is opened with explorer.exe and the hit's folder path.
            Assert.True(WaitFor(Function() Calls().Contains("explorer.exe " & dir)))
        Finally
            UI(Sub() f.LB_查杀_结果.Items.Clear())
        End Try
    End Sub
End Class

Imports 剑儿服务器木马监控器

Public Class MonitorTests
    <Fact>
    Public Sub ProgramStartsWithSplashThenForm1WithSettingsRead()
        Dim f As Form1 = Harness.Main
        Assert.True(Harness.SplashSeen)
        Assert.NotNull(Field("MonitoredPaths"))
        Assert.Contains(".asp", UI(Function() f.木马监控后缀))
    End Sub

    <Fact>
    Public Sub AddFolderThroughDialog()
        Dim f As Form1 = Harness.Main
        Dim dir As String = NewFolder()
        Dim dlg As FolderBrowserDialog = CType(Field("folderBrowserDialog1"), FolderBrowserDialog)
        UI(Sub() dlg.SelectedPath = dir)
        Post(Sub() f.Button添加目录.PerformClick())
        Dim d As Form = Dialog()
        Assert.NotNull(d)
        CloseDialog(d, DialogResult.OK)
        Assert.True(WaitFor(Function() f.ListBox监控目录.Items.Contains(dir)))
    End Sub
End Class

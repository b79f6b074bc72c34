Imports System.Drawing
Imports 剑儿服务器木马监控器

' The log tab on log files the program writes itself (the save timer's Tick).
<Collection("Program")>
Public Class LogTabTests
    Implements IDisposable

    ''' <summary>
    ''' The single main form shared by every test in the Program collection, so each test must leave
    ''' its lists, tabs, rows and colours as it found them.
    ''' </summary>
    Private ReadOnly f As Form1 = Harness.Main
    ''' <summary>
    ''' A path unique to this test instance, so the row it adds can be told apart from rows added by
    ''' other tests and found again in Dispose and in the loaded log.
    ''' </summary>
    Private ReadOnly row As String = "/tmp/logtab-" & Guid.NewGuid().ToString("N")
    ''' <summary>
    ''' The name the log list shows for the day's log: the date as yyyy-MM-dd followed by .log,
    ''' matching the file the save timer writes.
    ''' </summary>
    Private ReadOnly today As String = Now.ToString("yyyy-MM-dd") & ".log"

    ' Adds a row, lets the save timer write it to the day's log and shows the log tab.
    Public Sub New()
        ClearCalls()
        ' The three arguments fill the kind, path and note columns; the tests later read the path
        ' from SubItems(1) and the note from SubItems(3) of the loaded rows.
        f.添加("kind", row, "note")
        ' Firing the timer at once writes the log now instead of after its interval, so the file
        ' exists before the tab is opened.
        Tick(f.Timer每隔5分钟保全日志)
        ' Opening the log tab is what fills ListBox日志列表, and the wait below needs the day's log to
        ' be listed.
        UI(Sub() f.TabControl1.SelectedTab = f.监控日志中心)
        Assert.True(WaitFor(Function() f.ListBox日志列表.Items.Contains(today)))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI(Sub()
               ' Removes only the last row carrying this instance's path, leaving the other rows
               ' of the shared form in place; Last throws if that row is gone, which fails the
               ' test.
               f.LogListView.Items.Remove(f.LogListView.Items.Cast(Of ListViewItem).Last(Function(i) i.SubItems(1).Text = row))
               ' Going back to the first tab makes the next constructor's switch to the log tab a
               ' real change, so the list is filled again.
               f.TabControl1.SelectedIndex = 0
           End Sub)
    End Sub

    ' Chooses a log as the user does: selects it and clicks; waits until it is loaded.
    Private Sub Choose(ByVal name As String)
        UI(Sub() f.ListBox日志列表.SelectedItem = name)
        Click(f.ListBox日志列表)
        ' The stop button is hidden once loading ends, so its being hidden marks the chosen log as
        ' fully loaded.
        Assert.True(WaitFor(Function() Not f.BT_日志_停止加载日志.Visible))
    End Sub

    <Fact>
    Public Sub ClickLoadsTheChosenLogShowingProgress()
        ' Clicked and looked at in one go on the UI thread, before any tick can end the load.
        Dim loading As Boolean = UI(Function()
                                        f.ListBox日志列表.SelectedItem = today
                                        Click(f.ListBox日志列表)
                                        ' Timer打开日志 being enabled shows the load is carried out in
                                        ' steps by that timer, which is why a later tick could end
                                        ' it.
                                        Return f.Label日志加载中.Visible AndAlso f.BT_日志_停止加载日志.Visible AndAlso f.Timer打开日志.Enabled
                                    End Function)
        Assert.True(loading)
        Assert.True(WaitFor(Function() Not f.Label日志加载中.Visible AndAlso Not f.BT_日志_停止加载日志.Visible))
        ' Each row appears in the text view as its path followed by a tab, so the tab keeps a
        ' longer path that starts with this one from matching.
        Assert.Contains(row & vbTab, UI(Function() f.TB_日志_读取日志.Text))
        ' LogListView2 holds the loaded log as a table; its fourth column must carry the note
        ' given to 添加.
        Assert.Equal("note", UI(Function() f.LogListView2.Items.Cast(Of ListViewItem).Last(Function(i) i.SubItems(1).Text = row).SubItems(3).Text))
        ' After a complete load the bottom progress bar stands at 100.
        Assert.Equal(100, UI(Function() f.底部进度条.Value))
    End Sub

    <Fact>
    Public Sub StopEndsTheLoad()
        UI(Sub()
               f.ListBox日志列表.SelectedItem = today
               Click(f.ListBox日志列表)
               ' Stop is pressed in the same UI call as the click, before any tick can add rows.
               f.BT_日志_停止加载日志.PerformClick()
           End Sub)
        ' Leaves time for queued ticks to run, so a load that kept going would show in the checks
        ' below.
        Threading.Thread.Sleep(500)
        Assert.False(UI(Function() f.Label日志加载中.Visible OrElse f.BT_日志_停止加载日志.Visible OrElse f.Timer打开日志.Enabled))
        Assert.Null(Field("LogLoadThread"))
        ' Stopping before the first tick leaves the table with no rows.
        Assert.Equal(0, UI(Function() f.LogListView2.Items.Count))
    End Sub

    Private Shared Function AllIn(ByVal c As Control) As IEnumerable(Of Control)
        ' Walks the whole control tree, each control followed by its children, because the
        ' dialog's name box sits nested inside other controls.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllIn(x)))
    End Function

    <Fact>
    Public Sub SaveAsCopiesTheChosenLog()
        Choose(today)
        Dim target As String = Path.Combine(NewFolder(), "copy.log")
        ' Post queues the click without waiting, since the save dialog is modal and would block a
        ' call that waits on the UI thread.
        Post(Sub() Click(f.ToolStripMenuItem8))
        Dim d As Form = Dialog()
        ' Types the new name over the offered one (the log's) and presses Enter, as a user does.
        UI(Sub()
               ' Single picks the one combo box showing the offered name, which is the chosen
               ' log's name.
               AllIn(d).OfType(Of ComboBox).Single(Function(c) c.Text = today).Text = target
               CType(d.AcceptButton, Button).PerformClick()
           End Sub)
        Assert.True(WaitFor(Function() File.Exists(target)))
        ' The copy must hold the same text as the log.
        Assert.Equal(File.ReadAllText(LogFile(today)), File.ReadAllText(target))
    End Sub

    <Fact>
    Public Sub NotepadOpensTheChosenLog()
        Choose(today)
        Click(f.Button_用记事本打开)
        ' The button and the menu item both open the chosen log, so two identical calls are
        ' expected.
        Click(f.ToolStripMenuItem7)
        Assert.True(WaitFor(Function() Calls().Length = 2))
        Assert.All(Calls(), Sub(l) Assert.Equal("notepad.exe " & LogFile(today), l))
    End Sub

    <Fact>
    Public Sub DeleteRemovesFileAndEntry()
        ' A name with a past date, so it cannot clash with the day's log written by the save
        ' timer.
        Dim name As String = "2000-01-01.log"
        File.Copy(LogFile(today), LogFile(name), True)
        ' Leaving the tab and coming back refreshes the list so the copied file is listed.
        UI(Sub() f.TabControl1.SelectedIndex = 0)
        UI(Sub() f.TabControl1.SelectedTab = f.监控日志中心)
        Choose(name)
        Click(f.ToolStripMenuItem6)
        ' The file is gone as soon as the click returns, with no wait.
        Assert.False(File.Exists(LogFile(name)))
        Assert.False(UI(Function() f.ListBox日志列表.Items.Contains(name)))
        ' The text view is emptied along with the list entry.
        Assert.Equal("", UI(Function() f.TB_日志_读取日志.Text))
    End Sub

    <Fact>
    Public Sub ColourButtonSetsTextColour()
        Dim old As Color = UI(Function() f.TB_日志_读取日志.ForeColor)
        Post(Sub() Click(f.Button_日志详细颜色))
        Dim d As Form = Dialog()
        ' The colour a user would pick is set on the dialog while it is open; closing with OK then
        ' applies it to the text view.
        UI(Sub() f.ColorDialog1.Color = Color.Red)
        CloseDialog(d, DialogResult.OK)
        Assert.True(WaitFor(Function() f.TB_日志_读取日志.ForeColor.ToArgb() = Color.Red.ToArgb()))
        ' Puts the shared form's colour back for later tests.
        UI(Sub() f.TB_日志_读取日志.ForeColor = old)
    End Sub

    <Fact>
    Public Sub CopyPutsTheSelectionOnTheClipboard()
        Choose(today)
        ' Selects exactly the characters of the row's path inside the loaded text.
        UI(Sub() f.TB_日志_读取日志.Select(f.TB_日志_读取日志.Text.IndexOf(row), row.Length))
        Click(f.ToolStripMenuItem_复制)
        Assert.Equal(row, UI(Function() Clipboard.GetText()))
    End Sub

    <Fact>
    Public Sub NothingChosenDoesNothing()
        ' Index -1 clears the choice, the case each handler below must ignore.
        UI(Sub() f.ListBox日志列表.SelectedIndex = -1)
        Dim count As Integer = UI(Function() f.ListBox日志列表.Items.Count)
        For Each c As Object In New Object() {f.ListBox日志列表, f.ToolStripMenuItem8, f.ToolStripMenuItem7, f.ToolStripMenuItem6, f.Button_用记事本打开}
            Click(c)
        Next
        ' No load has started and no modal dialog is open.
        Assert.False(UI(Function() f.BT_日志_停止加载日志.Visible OrElse Application.OpenForms.Cast(Of Form).Any(Function(x) x.Modal)))
        Assert.Equal(count, UI(Function() f.ListBox日志列表.Items.Count))
        ' No outside program was launched.
        Assert.Empty(Calls())
    End Sub
End Class

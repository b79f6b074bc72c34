Imports System.Reflection
Imports System.Threading
Imports System.Windows
Imports 剑儿服务器木马监控器

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' All tests share the running program; after the last one its window is disposed on its own
''' thread, so that no finalizer reaches a closed X connection when the runner exits.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramCollection), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Harness.Started Then Return
        UI(Sub() Harness.Main.Dispose())
        ' Mono's disposed tray icon would still be finalized, and reach X.
        GC.SuppressFinalize(Harness.Main.NotifyIcon1)
    End Sub
End Class

''' <summary>
''' Starts the program once, as its own entry point does, on a UI thread of its own, and lets
''' the tests act on Form1 there.
''' </summary>
Public Module Harness
    Private _form As Form1
    ' The stand-in programs of this run record their calls here.
    Private ReadOnly Stubs As String = StubFolder()

    Private Function StubFolder() As String
        Dim d As String = NewFolder()
        Environment.SetEnvironmentVariable("GUARD_STUBS", d)
        Return d
    End Function
    Public SplashSeen As Boolean

    Public ReadOnly Property Started As Boolean
        Get
            Return _form IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property Main As Form1
        Get
            If _form Is Nothing Then Start()
            Return _form
        End Get
    End Property

    Private Sub Start()
        Dim t As New Thread(Sub() GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Dim until As Date = Now.AddSeconds(60)
        Do While Now < until
            Dim forms As Form() = OpenForms()
            If forms.OfType(Of 启动窗口).Any() Then SplashSeen = True
            Dim f As Form1 = forms.OfType(Of Form1).FirstOrDefault()
            If f IsNot Nothing AndAlso f.IsHandleCreated AndAlso f.Visible AndAlso f.InvokeRequired Then _form = f : Exit Do
            Thread.Sleep(50)
        Loop
        Assert.NotNull(_form)
    End Sub

    Private Function OpenForms() As Form()
        Try
            Return Application.OpenForms.Cast(Of Form).ToArray()
        Catch ex As InvalidOperationException
            Return New Form() {}
        End Try
    End Function

    ' The calls are run by a timer on the UI thread, in that thread's own context as a user's
    ' clicks are (Control.Invoke would run them in another, where My.Forms is not the program's).
    Private ReadOnly Work As New Concurrent.ConcurrentQueue(Of Action)
    Private Pump As Windows.Forms.Timer

    Private Sub RunQueued(ByVal sender As Object, ByVal e As EventArgs)
        Dim a As Action = Nothing
        Do While Work.TryDequeue(a)
            a()
        Loop
    End Sub

    Private Function Run(ByVal d As [Delegate], ByVal wait As Boolean) As Object
        If Not Main.InvokeRequired Then Return d.DynamicInvoke()
        If Pump Is Nothing Then
            Main.Invoke(New Action(Sub()
                                       Pump = New Windows.Forms.Timer With {.Interval = 20}
                                       AddHandler Pump.Tick, AddressOf RunQueued
                                       Pump.Start()
                                   End Sub))
        End If
        Dim result As Object = Nothing, failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        Work.Enqueue(Sub()
                         Try
                             result = d.DynamicInvoke()
                         Catch ex As TargetInvocationException
                             failure = ex.InnerException
                         End Try
                         done.Set()
                     End Sub)
        If Not wait Then Return Nothing
        If Not done.WaitOne(TimeSpan.FromSeconds(60)) Then
            ' A window nobody expected (a message box) holds the call: close it, and fail.
            Throw New TimeoutException("No answer from the UI thread; open: " & CStr(Main.Invoke(New Func(Of String)(AddressOf CloseModals))))
        End If
        If failure IsNot Nothing Then Throw failure
        Return result
    End Function

    ''' <summary>The text of a message box (Mono's MessageBoxForm keeps it in msgbox_text), else "". On the UI thread.</summary>
    Public Function BoxText(ByVal d As Form) As String
        Dim text As FieldInfo = d.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(text Is Nothing, "", CStr(text.GetValue(d)))
    End Function

    Private Function CloseModals() As String
        Dim shown As New List(Of String)
        For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray()
            shown.Add(d.Text & " " & BoxText(d))
            d.DialogResult = DialogResult.Cancel
        Next
        Return String.Join("; ", shown)
    End Function

    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Run(f, True), T)
    End Function

    Public Sub UI(ByVal a As Action)
        Run(a, True)
    End Sub

    ''' <summary>Runs an action that opens a modal window, without waiting for it.</summary>
    Public Sub Post(ByVal a As Action)
        ' Handed on from the timer, so the timer goes on running calls while the window is open.
        Run(New Action(Sub() Main.BeginInvoke(a)), False)
    End Sub

    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            If UI(cond) Then Return True
            Thread.Sleep(100)
        Loop While Now < until
        Return False
    End Function

    ''' <summary>The modal window now open (a message box or a dialog), waited for.</summary>
    Public Function Dialog(Optional ByVal seconds As Integer = 20) As Form
        Dim found As Form = Nothing
        WaitFor(Function()
                    found = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
                    Return found IsNot Nothing
                End Function, seconds)
        Return found
    End Function

    Public Sub CloseDialog(ByVal d As Form, ByVal result As DialogResult)
        UI(Sub() d.DialogResult = result)
        WaitFor(Function() Not d.Visible)
    End Sub

    ''' <summary>Clicks a check box, a button or a menu item as the user does.</summary>
    Public Sub Click(ByVal target As Object)
        UI(Sub() target.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {EventArgs.Empty}))
    End Sub

    Public Function Field(ByVal name As String) As Object
        ' A WithEvents field is stored under its name with a leading underscore.
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim fi As FieldInfo = If(GetType(Form1).GetField(name, flags), GetType(Form1).GetField("_" & name, flags))
        Return UI(Function() fi.GetValue(Main))
    End Function

    ''' <summary>A file of that name in the program's log folder.</summary>
    Public Function LogFile(ByVal name As String) As String
        Return Path.Combine(CStr(Field("LogDirectory")), name)
    End Function

    ''' <summary>What the stand-in programs were asked since the last ClearCalls.</summary>
    Public Function Calls() As String()
        Dim log As String = Path.Combine(Stubs, "calls.log")
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    Public Sub ClearCalls()
        File.Delete(Path.Combine(Stubs, "calls.log"))
    End Sub

    Public Sub Tick(ByVal t As Windows.Forms.Timer)
        UI(Sub() GetType(Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, New Object() {EventArgs.Empty}))
    End Sub

    Public Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "guard-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(d)
        Return d
    End Function
End Module

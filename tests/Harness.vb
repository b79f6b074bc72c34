Imports System.Reflection
Imports System.Threading
Imports 剑儿服务器木马监控器

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, as its own entry point does, on a UI thread of its own, and lets
''' the tests act on Form1 there.
''' </summary>
Public Module Harness
    Private _form As Form1
    Public SplashSeen As Boolean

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
            If f IsNot Nothing AndAlso f.IsHandleCreated AndAlso f.Visible Then _form = f : Exit Do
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

    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Public Sub UI(ByVal a As Action)
        Main.Invoke(a)
    End Sub

    ''' <summary>Runs an action that opens a modal window, without waiting for it.</summary>
    Public Sub Post(ByVal a As Action)
        Main.BeginInvoke(a)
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

    Public Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "guard-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(d)
        Return d
    End Function
End Module

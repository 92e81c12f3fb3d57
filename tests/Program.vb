Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The stand-in, started once for all the tests as its own process, as users run it (drawing in
''' the test process beside Windows Forms can crash Mono's GDI+), with the default proxy pointed at it.
''' </summary>
Public Class StandInProcess
    Implements IDisposable
    Private ReadOnly proxy As Process

    Public Sub New()
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, Program.Forecast)
        proxy = Process.Start(New ProcessStartInfo("mono", """" & GetType(StandIn.Server).Assembly.Location & """ 0 """ & file & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim listening As New Threading.Tasks.TaskCompletionSource(Of String)
        AddHandler proxy.OutputDataReceived, Sub(sender, e) listening.TrySetResult(e.Data)
        proxy.BeginOutputReadLine()
        Assert.True(listening.Task.Wait(20000), "the stand-in did not start")
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://" & listening.Task.Result.Substring(listening.Task.Result.LastIndexOf(" ") + 1))
        ' A picture still loading when a test's application ends never completes (its form is
        ' gone) and keeps its connection to the proxy: more connections are allowed.
        Net.ServicePointManager.DefaultConnectionLimit = 1000
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        proxy.Kill()
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of StandInProcess)
End Class

''' <summary>
''' Starts the program as its users do, through My.MyApplication, on a UI thread, and runs test
''' code on that thread, where the default instances (FormWeather) live. Every start goes
''' through the stand-in, which serves the forecast that the tests write.
''' </summary>
Friend Class Program
    Implements IDisposable
    Public Const Forecast As String = "[today]
-
-
晴れ 12.5 0 北西 3
曇り 19 1.5 北 5
-
-
-
-
[tomorrow]
雨 -1 0 南 9
雪 0 0 南 1
晴れ 31 0 東 7
-
-
-
-
-
[week]
晴れ 15 3 10
曇り 12 4 30
雨 9 5 80
雪 3 -2 60
晴れ 14 2 0
曇り 11 1 40
晴れ 16 5 20
"
    Public ReadOnly Main As FormIkedaMonitor
    Private ReadOnly ended As New ManualResetEvent(False)
    ''' <summary>
    ''' One UI thread runs every start: under Mono only the first UI thread receives the
    ''' completions of PictureBox.LoadAsync (WindowsFormsSynchronizationContext posts there).
    ''' </summary>
    Private Shared uiThread As Thread
    Private Shared ReadOnly starts As New System.Collections.Concurrent.BlockingCollection(Of Action)

    Public Sub New()
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      For Each start In starts.GetConsumingEnumerable()
                                          start()
                                      Next
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            Using ExecutionContext.SuppressFlow()
                uiThread.Start()
            End Using
        End If
        Dim form As FormIkedaMonitor = Nothing
        Dim shown As New ManualResetEvent(False)
        starts.Add(Sub()
                       ' The default instance, which the program's OnCreateMainForm takes as its main
                       ' form: Shown comes after Load.
                       form = FormIkedaMonitor
                       AddHandler form.Shown, Sub() shown.Set()
                       ' What the program's Main does, with a new application each time, as a new
                       ' process would have.
                       Call New My.MyApplication().Run(New String() {})
                       ' The quit that Application.Exit posts is read here, not by the next start.
                       Application.DoEvents()
                       ended.Set()
                   End Sub)
        If shown.WaitOne(20000) Then Main = form
        Assert.True(Main IsNot Nothing, "the main form did not come up")
    End Sub

    ''' <summary>
    ''' Runs action on the UI thread and waits for it. The test thread's context does not flow
    ''' along: under Mono it would carry the test thread's default instances (My.Forms).
    ''' </summary>
    Public Sub Ui(ByVal action As Action)
        Using ExecutionContext.SuppressFlow()
            Main.Invoke(action)
        End Using
    End Sub

    ''' <summary>
    ''' Waits until the condition, checked on the UI thread, holds.
    ''' </summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do
            Dim ok = False
            Ui(Sub() ok = condition())
            If ok Then Return True
            Thread.Sleep(50)
        Loop While Date.Now < deadline
        Return False
    End Function

    ''' <summary>
    ''' Quits with 終わる and waits until the application has ended.
    ''' </summary>
    Public Sub Quit()
        Using ExecutionContext.SuppressFlow()
            Main.BeginInvoke(Sub() Main.MenuQuit.PerformClick())
        End Using
        Assert.True(ended.WaitOne(20000), "the application did not end")
    End Sub

    ''' <summary>
    ''' Quits, if the test has not, so that the next start gets the UI thread.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Main IsNot Nothing AndAlso Not ended.WaitOne(0) Then Quit()
    End Sub

    ''' <summary>
    ''' Raises a mouse event (MouseDown, MouseMove, MouseClick, MouseDoubleClick) of a control as
    ''' the control itself does; called on the UI thread.
    ''' </summary>
    Public Shared Sub Mouse(ByVal control As Control, ByVal name As String, ByVal x As Integer, ByVal y As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left)
        GetType(Control).GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub
End Class

Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports TimeTip

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread with a message loop of its own, as the program does, and
''' starts the program afresh for each test from a config.ini of the test's own.
''' </summary>
Friend Module Program
    Private host As Control
    Private context As ApplicationContext
    Private ReadOnly ready As New ManualResetEvent(False)
    Private finished As Boolean
    ''' <summary>How many times the message loop has ended (Application.Exit ends it; it is then run again).</summary>
    Public LoopEnds As Integer

    Public ReadOnly Property Forms As TimeTip.My.MyProject.MyForms
        Get
            Return TimeTip.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Dir As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>
    ''' The message loop of the process's main thread, where the program's forms live as when it is
    ''' started; the tests run on other threads and reach it through Ui.
    ''' </summary>
    Public Sub RunUi()
        host = New Control()
        Dim h = host.Handle
        ready.Set()
        ' The program's own context, as its start runs it.
        context = TimeTip.My.MyProject.Application.ApplicationContext
        Do
            Application.Run(context)
            LoopEnds += 1
        Loop Until finished
    End Sub

    ''' <summary>Ends the message loop when the tests are done.</summary>
    Public Sub StopUi()
        finished = True
        Ui(Sub()
               CloseAll()
               Application.ExitThread()
           End Sub)
    End Sub

    ''' <summary>Runs the action on the UI thread; its exceptions reach the test.</summary>
    Public Sub Ui(ByVal action As Action)
        ready.WaitOne()
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Starts the action on the UI thread and returns at once, as a click that opens a modal window.</summary>
    Public Sub UiAsync(ByVal action As Action)
        Ui(Sub() host.BeginInvoke(action))
    End Sub

    ''' <summary>Waits, letting the UI thread run its timers, until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            Dim ok As Boolean
            Ui(Sub() ok = condition())
            If ok Then Return True
            Thread.Sleep(100)
        Loop While Date.Now < until
        Return False
    End Function

    ''' <summary>Clears the program's files, writes config.ini with the given [Data] lines and starts the program.</summary>
    Public Sub Start(ParamArray data As String())
        Ui(AddressOf CloseAll)
        File.Delete(Path.Combine(Dir, "lst.dat"))
        If Directory.Exists(Path.Combine(Dir, "Msgfiles")) Then Directory.Delete(Path.Combine(Dir, "Msgfiles"), True)
        ' No network here: unless the test names one, the time source is a port of this machine that refuses.
        File.WriteAllLines(Path.Combine(Dir, "config.ini"), {"[Data]"}.Concat(data).Concat({"NetTimeUrl=http://127.0.0.1:9/"}))
        Restart()
    End Sub

    ''' <summary>
    ''' Ends the running program as a new process finds it (windows and memory gone, files kept) and
    ''' shows its host form as the program's start does.
    ''' </summary>
    Public Sub Restart()
        Ui(Sub()
               CloseAll()
               ' The shared module's fields take their first values again, as in a new process.
               GetType(Globals).TypeInitializer.Invoke(Nothing, Nothing)
               DingS = False : JianGeTiXing = False : ZBrunning = False : zhengdian = False : bandian = False
               startZhengBan = False : MsgTxtBVisible = False : backpicture = Nothing : isStop = False
               ' As the program's start: ClockFrm is the main form, and the program ends when it closes.
               context.MainForm = Forms.ClockFrm
               Forms.ClockFrm.Show()
           End Sub)
    End Sub

    Private Sub CloseAll()
        context.MainForm = Nothing
        ' As when the process ends: the tray icon goes (Mono's NotifyIcon is not disposed with its container),
        ' and the forms' own timers stop with them.
        For Each clock In Application.OpenForms.OfType(Of ClockFrm).ToList()
            clock.NotifyIcon1.Dispose()
        Next
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            For Each timerField In f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(Windows.Forms.Timer))
                CType(timerField.GetValue(f), Windows.Forms.Timer)?.Stop()
            Next
            f.Dispose()
        Next
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>Waits for a message box with the given caption (shown by a thread of the program) and answers it.</summary>
    Public Function Answer(ByVal caption As String, ByVal result As DialogResult) As Form
        Dim box As Form = Nothing
        Assert.True(WaitFor(Function()
                                box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = caption)
                                Return box IsNot Nothing
                            End Function))
        box.Invoke(Sub() box.DialogResult = result)
        Return box
    End Function

    Public Function Ini(ByVal key As String) As String
        Return BSAPI.ReadStrFromINI("Data", key, "config.ini")
    End Function

    ''' <summary>Raises a control's Click as a mouse click does.</summary>
    Public Sub Click(ByVal c As Control)
        CallPrivate(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Clicks a button as the mouse does: button down and up reach its window as messages of the loop
    ''' that is running (Mono's XplatUI.PostMessage), not as a call made from outside it.
    ''' </summary>
    Public Sub MouseClick(ByVal c As Control)
        Dim xplat As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim post = xplat.GetMethods(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).First(Function(m) m.Name = "PostMessage" AndAlso m.GetParameters().Length = 4)
        Dim msg As Type = post.GetParameters()(1).ParameterType
        Dim at As New IntPtr(5 << 16 Or 5)
        post.Invoke(Nothing, {c.Handle, [Enum].ToObject(msg, &H201), New IntPtr(1), at})
        post.Invoke(Nothing, {c.Handle, [Enum].ToObject(msg, &H202), IntPtr.Zero, at})
    End Sub

    ''' <summary>Calls a private member of one of the program's objects.</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args As Object()) As Object
        Dim t As Type = target.GetType()
        Do While t.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) Is Nothing
            t = t.BaseType
        Loop
        Return t.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>A time source on this machine: answers the given number of requests with the given Date header, then refuses.</summary>
    Public Function TimeServer(ByVal answer As Date, Optional ByVal answers As Integer = Integer.MaxValue) As String
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim t As New Thread(Sub()
                                For i As Integer = 1 To answers
                                    Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                                        Dim buffer(4095) As Byte
                                        stream.Read(buffer, 0, buffer.Length)
                                        Dim reply = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Date: " & answer.ToUniversalTime().ToString("r") & vbCrLf & "Content-Length: 0" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                                        stream.Write(reply, 0, reply.Length)
                                    End Using
                                Next
                                listener.Stop()
                            End Sub) With {.IsBackground = True}
        t.Start()
        Return "http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port & "/"
    End Function
End Module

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
    Private context As New ApplicationContext()
    Private loopThread As Thread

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

    ''' <summary>Runs the action on the UI thread; its exceptions reach the test.</summary>
    Public Sub Ui(ByVal action As Action)
        If loopThread Is Nothing OrElse Not loopThread.IsAlive Then
            Dim ready As New ManualResetEvent(False)
            loopThread = New Thread(Sub()
                                        host = New Control()
                                        Dim h = host.Handle
                                        ready.Set()
                                        context = New ApplicationContext()
                                        Application.Run(context)
                                    End Sub) With {.IsBackground = True}
            loopThread.SetApartmentState(ApartmentState.STA)
            loopThread.Start()
            ready.WaitOne()
        End If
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
            If Ended Then Return condition()
            Ui(Sub() ok = condition())
            If ok Then Return True
            Thread.Sleep(100)
        Loop While Date.Now < until
        Return False
    End Function

    ''' <summary>True once the UI thread's message loop has ended (Application.Exit).</summary>
    Public ReadOnly Property Ended As Boolean
        Get
            Return loopThread IsNot Nothing AndAlso Not loopThread.IsAlive
        End Get
    End Property

    ''' <summary>Ends the UI thread when the tests are done.</summary>
    Public Sub StopUi()
        If loopThread IsNot Nothing AndAlso loopThread.IsAlive Then
            ' Mono's NotifyIcon finalizer needs the UI thread's X connection still open.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            host.Invoke(Sub() Application.ExitThread())
            loopThread.Join(5000)
        End If
    End Sub

    ''' <summary>Clears the program's files, writes config.ini with the given [Data] lines and starts the program.</summary>
    Public Sub Start(ParamArray data As String())
        Ui(AddressOf CloseAll)
        File.Delete(Path.Combine(Dir, "lst.dat"))
        If Directory.Exists(Path.Combine(Dir, "Msgfiles")) Then Directory.Delete(Path.Combine(Dir, "Msgfiles"), True)
        ' No network here: the time source is this machine, a port that refuses.
        File.WriteAllLines(Path.Combine(Dir, "config.ini"), {"[Data]", "NetTimeUrl=http://127.0.0.1:9/"}.Concat(data))
        Restart()
    End Sub

    ''' <summary>
    ''' Ends the running program as a new process finds it (windows and memory gone, files kept) and
    ''' shows its host form as the program's start does.
    ''' </summary>
    Public Sub Restart()
        Ui(Sub()
               CloseAll()
               SetTime.Clear() : Choice.Clear() : timeList.Clear()
               DingS = False : JianGeTiXing = False : ZBrunning = False : zhengdian = False : bandian = False
               startZhengBan = False : MsgTxtBVisible = False : backpicture = Nothing : isStop = False
               ' As the program's start: ClockFrm is the main form, and the program ends when it closes.
               context.MainForm = Forms.ClockFrm
               Forms.ClockFrm.Show()
           End Sub)
    End Sub

    Private Sub CloseAll()
        context.MainForm = Nothing
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
    End Function

    Public Function Ini(ByVal key As String) As String
        Return BSAPI.ReadStrFromINI("Data", key, "config.ini")
    End Function

    ''' <summary>Raises a control's Click as a mouse click does.</summary>
    Public Sub Click(ByVal c As Control)
        CallPrivate(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Calls a private member of one of the program's objects.</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args As Object()) As Object
        Dim t As Type = target.GetType()
        Do While t.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) Is Nothing
            t = t.BaseType
        Loop
        Return t.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>A time source on this machine: answers every request with the given Date header.</summary>
    Public Function TimeServer(ByVal answer As Date) As String
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim t As New Thread(Sub()
                                Do
                                    Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                                        Dim buffer(4095) As Byte
                                        stream.Read(buffer, 0, buffer.Length)
                                        Dim reply = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Date: " & answer.ToUniversalTime().ToString("r") & vbCrLf & "Content-Length: 0" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                                        stream.Write(reply, 0, reply.Length)
                                    End Using
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
        Return "http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port & "/"
    End Function
End Module

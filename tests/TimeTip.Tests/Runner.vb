Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' Runs this assembly's tests in its own process, so that the program finds its files (Sounds,
''' config.ini, the stand-ins) beside it as when it is started; prints "N passed, N failed".
''' </summary>
Public Module Runner
    Public Function Main() As Integer
        Dim passed, failed As Integer
        Dim done As New ManualResetEvent(False)
        Using tests = AssemblyRunner.WithoutAppDomain(GetType(Runner).Assembly.Location)
            tests.OnTestPassed = Sub(info) passed += 1
            tests.OnTestFailed = Sub(info)
                                                failed += 1
                                                Console.WriteLine("[FAIL] " & info.TestDisplayName & ": " & info.ExceptionMessage & vbLf & info.ExceptionStackTrace)
                                            End Sub
            tests.OnExecutionComplete = Sub(info) done.Set()
            tests.Start(parallel:=False)
            done.WaitOne()
            Do While tests.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(50)
            Loop
        End Using
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function
End Module

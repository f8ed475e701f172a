Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' Runs this assembly's tests in its own process, so that the program finds its files (Sounds,
''' config.ini, the stand-ins) beside it as when it is started; prints "N passed, N failed".
''' </summary>
Public Module Runner
    <STAThread>
    Public Sub Main()
        Dim passed, failed As Integer
        Using tests = AssemblyRunner.WithoutAppDomain(GetType(Runner).Assembly.Location)
            tests.OnTestPassed = Sub(info) passed += 1
            tests.OnTestFailed = Sub(info)
                                     failed += 1
                                     Console.WriteLine("[FAIL] " & info.TestDisplayName & ": " & info.ExceptionMessage & vbLf & info.ExceptionStackTrace)
                                 End Sub
            tests.OnExecutionComplete = Sub(info) Program.StopUi()
            tests.Start(parallel:=False)
            Program.RunUi()
            Do While tests.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(50)
            Loop
        End Using
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Environment.Exit(If(failed = 0 AndAlso passed > 0, 0, 1))
    End Sub
End Module

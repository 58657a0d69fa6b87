Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' Runs this assembly's tests one at a time in this process, so that the program under test sees
''' an empty command line, and ends with the line "N passed, N failed".
''' </summary>
Friend Module TestRunner
    Friend Function Main() As Integer
        Dim passed, failed As Integer
        Dim finished As New ManualResetEvent(False)
        Using runner = AssemblyRunner.WithoutAppDomain(GetType(TestRunner).Assembly.Location)
            runner.OnTestPassed = Sub(info) passed += 1
            runner.OnTestFailed = Sub(info)
                                      failed += 1
                                      Console.WriteLine("FAIL " & info.TestDisplayName & ": " & info.ExceptionMessage & vbLf & info.ExceptionStackTrace)
                                  End Sub
            runner.OnExecutionComplete = Sub(info) finished.Set()
            runner.Start(parallel:=False)
            If Not finished.WaitOne(TimeSpan.FromMinutes(10)) Then
                Console.WriteLine("Tests stopped after 10 minutes: " & passed & " passed, " & failed & " failed")
                Environment.Exit(1)
            End If
            While runner.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(50)
            End While
        End Using
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function
End Module

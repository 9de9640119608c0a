Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' Runs this assembly's tests one at a time in this process, so that the program's settings come from
''' this process's config (RC32.Tests.exe.config), and ends with "N passed, N failed". An argument
''' names the one test class to run.
''' </summary>
Public Module Runner
    Public Function Main(ByVal args() As String) As Integer
        Dim done As New ManualResetEvent(False)
        Dim passed, failed As Integer
        Using tests As AssemblyRunner = AssemblyRunner.WithoutAppDomain(GetType(Runner).Assembly.Location)
            tests.OnTestPassed = Sub(info)
                                     passed += 1
                                     Console.WriteLine("[PASS] {0} ({1:0.0} s)", info.TestDisplayName, info.ExecutionTime)
                                 End Sub
            tests.OnTestFailed = Sub(info)
                                     failed += 1
                                     Console.WriteLine("[FAIL] {0}: {1}{2}{3}", info.TestDisplayName, info.ExceptionMessage, vbNewLine, info.ExceptionStackTrace)
                                 End Sub
            tests.OnExecutionComplete = Sub(info) done.Set()
            tests.Start(typeName:=args.FirstOrDefault(), parallel:=False)
            done.WaitOne()
            While tests.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(100)
            End While
        End Using
        UI.Quit()
        Console.WriteLine("{0} passed, {1} failed", passed, failed)
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function
End Module

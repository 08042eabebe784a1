' Runs the xunit tests of this assembly one by one on one STA thread (the forms under test need it)
' and ends with the line "N passed, N failed".
Imports Xunit.Runners

Public Module Runner
    Private passed As Integer
    Private failed As Integer
    Private ReadOnly finished As New Threading.ManualResetEvent(False)

    Public Function Main(args As String()) As Integer
        Dim t As New Threading.Thread(Sub() Run(args))
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        Support.StopStandIns()
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function

    Private Sub Run(args As String())
        Using r = AssemblyRunner.WithoutAppDomain(GetType(Runner).Assembly.Location)
            r.OnTestPassed = Sub(i)
                                           Threading.Interlocked.Increment(passed)
                                           Console.WriteLine("PASS " & i.TestDisplayName)
                                       End Sub
            r.OnTestFailed = Sub(i)
                                           Threading.Interlocked.Increment(failed)
                                           Console.WriteLine("FAIL " & i.TestDisplayName & ": " & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
                                       End Sub
            r.OnExecutionComplete = Sub(i) finished.Set()
            r.Start(If(args.Length > 0, args(0), Nothing), parallel:=False)
            finished.WaitOne()
            Do While r.Status <> AssemblyRunnerStatus.Idle
                Threading.Thread.Sleep(50)
            Loop
        End Using
    End Sub
End Module

' Runs the xunit tests of this assembly one by one on one STA thread (the forms under test need it)
' and ends with the line "N passed, N failed". A dialog still open a minute into a test is closed, so that a
' test waiting on it fails instead of hanging the run.
Imports Xunit.Runners

''' <summary>
''' Runs on a thread of its own and shares passed, failed and testStarted with the watchdog and with
''' xunit's callbacks.
''' </summary>
Public Module Runner
    ''' <summary>
    ''' Updated through Interlocked, because xunit may call its callbacks from threads other than
    ''' the STA one.
    ''' </summary>
    Private passed As Integer
    Private failed As Integer
    Private ReadOnly finished As New Threading.ManualResetEvent(False)
    ''' <summary>
    ''' MaxValue means no test is running, and the watchdog does nothing then.
    ''' </summary>
    Private testStarted As DateTime = DateTime.MaxValue

    Public Function Main(args As String()) As Integer
        Dim t As New Threading.Thread(Sub() Run(args))
        ' The apartment state must be set before Start.
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        ' A background thread, so the endless watchdog loop does not keep the process alive once
        ' Main returns.
        Dim watchdog As New Threading.Thread(AddressOf CloseStuckDialogs) With {.IsBackground = True}
        watchdog.Start()
        t.Join()
        Support.StopStandIns()
        Console.WriteLine(passed & " passed, " & failed & " failed")
        ' Exit code 0 only when nothing failed and at least one test passed; a filter that matches
        ' no test gives 1.
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function

    Private Sub CloseStuckDialogs()
        Do
            Threading.Thread.Sleep(5000)
            If testStarted = DateTime.MaxValue OrElse DateTime.Now - testStarted < TimeSpan.FromSeconds(60) Then Continue Do
            ' Resetting the start time gives the same test another minute before dialogs are
            ' closed again.
            testStarted = DateTime.Now
            Try
                For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    Console.WriteLine("closing the stuck dialog " & f.GetType().Name)
                    ' BeginInvoke makes Close run on the thread that owns the dialog rather than
                    ' on the watchdog thread.
                    f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                Next
            Catch ex As Exception
                Console.WriteLine("watchdog: " & ex.Message)
            End Try
        Loop
    End Sub

    Private Sub Run(args As String())
        Using r = AssemblyRunner.WithoutAppDomain(GetType(Runner).Assembly.Location)
            r.OnTestStarting = Sub(i)
                                   Console.WriteLine("START " & i.TestDisplayName)
                                   testStarted = DateTime.Now
                               End Sub
            r.OnTestFinished = Sub(i) testStarted = DateTime.MaxValue
            r.OnTestPassed = Sub(i)
                                           Threading.Interlocked.Increment(passed)
                                           Console.WriteLine("PASS " & i.TestDisplayName)
                                       End Sub
            r.OnTestFailed = Sub(i)
                                           Threading.Interlocked.Increment(failed)
                                           Console.WriteLine("FAIL " & i.TestDisplayName & ": " & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
                                       End Sub
            r.OnExecutionComplete = Sub(i) finished.Set()
            ' The first argument, if given, limits the run to that test class; parallel:=False
            ' keeps every test on this one STA thread, one after another.
            r.Start(If(args.Length > 0, args(0), Nothing), parallel:=False)
            finished.WaitOne()
            ' The runner is disposed only once it is idle, since disposing an AssemblyRunner that
            ' is still busy throws.
            Do While r.Status <> AssemblyRunnerStatus.Idle
                Threading.Thread.Sleep(50)
            Loop
        End Using
    End Sub
End Module

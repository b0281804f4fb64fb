' Tests Logic.ThreadPool, built around a bare Windows Forms Control. Tasks queued with Enqueue
' wait until StartAll, failures go to onError, and Abort stops running tasks without reporting
' them. onNotBusy fires when the pool drains, and each test waits for that through a
' ManualResetEventSlim with a five-second bound.
Imports System.Threading
Imports Xunit

Public Class ThreadPoolTests

    <Fact>
    Public Sub QueuedTasksRunOnStartAllAndNotBusyFollowsTheLast()
        Dim pool As New Logic.ThreadPool(New Windows.Forms.Control())
        Dim ran As Integer
        Dim done As New ManualResetEventSlim(False)
        Dim notBusyCalls As Integer
        pool.onNotBusy = Sub()
                             Interlocked.Increment(notBusyCalls)
                             done.Set()
                         End Sub
        pool.Enqueue(Sub() Interlocked.Increment(ran))
        ' The second task calls WaitOnOtherThreads first, so it is expected to see the first
        ' task's increment before adding its own.
        pool.Enqueue(Sub()
                         pool.WaitOnOtherThreads()
                         Assert.Equal(1, ran)
                         Interlocked.Increment(ran)
                     End Sub)
        ' The pause gives a task time to run if Enqueue had started it, so ran still being 0 shows
        ' that only StartAll starts queued work.
        Thread.Sleep(50)
        Assert.Equal(0, ran)
        pool.StartAll()
        Assert.True(done.Wait(5000))
        Assert.Equal(2, ran)
        Assert.Equal(1, notBusyCalls)
        Assert.False(pool.IsBusy())
    End Sub

    <Fact>
    Public Sub TaskFailureGoesToOnError()
        Dim pool As New Logic.ThreadPool(New Windows.Forms.Control())
        Dim caught As Exception = Nothing
        Dim done As New ManualResetEventSlim(False)
        pool.onError = Sub(ex) caught = ex
        pool.onNotBusy = Sub() done.Set()
        pool.Start(Sub() Throw New InvalidOperationException("boom"))
        Assert.True(done.Wait(5000))
        Assert.IsType(Of InvalidOperationException)(caught)
    End Sub

    <Fact>
    Public Sub AbortStopsRunningTasksWithoutReportingAnError()
        Dim pool As New Logic.ThreadPool(New Windows.Forms.Control())
        Dim started As New ManualResetEventSlim(False), done As New ManualResetEventSlim(False)
        Dim errors As Integer, finished As Boolean
        pool.onError = Sub(ex) Interlocked.Increment(errors)
        pool.onNotBusy = Sub() done.Set()
        pool.Enqueue(Sub()
                         started.Set()
                         Thread.Sleep(30000)
                         finished = True
                     End Sub)
        pool.Enqueue(Sub() Thread.Sleep(30000))
        pool.StartAll()
        Assert.True(started.Wait(5000))
        ' Both tasks sleep 30 seconds, far beyond the 5-second wait. So onNotBusy arriving in time
        ' with finished still False shows Abort cut them short, and errors staying 0 shows the
        ' abort was not passed to onError.
        pool.Abort()
        Assert.True(done.Wait(5000))
        Assert.False(finished)
        Assert.Equal(0, errors)
        Assert.False(pool.IsBusy())
    End Sub
End Class

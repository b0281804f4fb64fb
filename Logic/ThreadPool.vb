Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Background work for a form. Enqueue collects tasks and StartAll runs each on its own thread; Start runs
''' one task at once. onBusy runs when work starts, onNotBusy when the last task has finished, onError for
''' a task's exception; all three run on the worker thread, but after Abort onNotBusy runs on Abort's caller.
''' The defaults show and reset the form's wait cursor.
''' </summary>
Public Class ThreadPool
    Public Delegate Sub TaskDelegate()

    Public onBusy As Action
    Public onNotBusy As Action
    Public onError As Action(Of Exception)

    Private _owner As Control
    Private ReadOnly _queue As New List(Of TaskDelegate)
    Private ReadOnly _running As New List(Of Thread)
    Private ReadOnly _lock As New Object
    Private _progressIntervals As Integer
    Private _progressSteps As Integer

    Public Sub New(owner As Control)
        _owner = owner
        onBusy = AddressOf onBusy_Default
        onNotBusy = AddressOf onNotBusy_Default
        onError = AddressOf onError_Default
    End Sub

    Public Sub onBusy_Default()
        _SetCursor(Cursors.WaitCursor)
    End Sub

    Public Sub onNotBusy_Default()
        _SetCursor(Cursors.Default)
    End Sub

    Public Sub onError_Default(ex As Exception)
        [Error].Log(ex)
        Dim owner = _owner
        If owner IsNot Nothing AndAlso owner.IsHandleCreated AndAlso Not owner.IsDisposed Then
            owner.BeginInvoke(New Action(Sub() MessageBox.Show(owner, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)))
        End If
    End Sub

    Private Sub _SetCursor(cursor As Cursor)
        Dim owner = _owner
        If owner Is Nothing OrElse owner.IsDisposed OrElse Not owner.IsHandleCreated Then Return
        owner.BeginInvoke(New Action(Sub() owner.Cursor = cursor))
    End Sub

    ''' <summary>Adds a task; nothing runs until StartAll.</summary>
    Public Sub Enqueue(task As TaskDelegate)
        SyncLock _lock
            _queue.Add(task)
        End SyncLock
    End Sub

    ''' <summary>Runs every queued task, each on its own thread (all count as running before the first starts).</summary>
    Public Sub StartAll()
        Dim tasks As List(Of TaskDelegate)
        SyncLock _lock
            tasks = New List(Of TaskDelegate)(_queue)
            _queue.Clear()
        End SyncLock
        _StartThreads(tasks)
    End Sub

    ''' <summary>Runs one task now on its own thread.</summary>
    Public Sub Start(task As TaskDelegate)
        _StartThreads({task})
    End Sub

    Private Sub _StartThreads(tasks As IEnumerable(Of TaskDelegate))
        Dim threads = tasks.Select(Function(task) New Thread(Sub() _Run(task)) With {.IsBackground = True}).ToList()
        If threads.Count = 0 Then Return
        Dim becameBusy As Boolean
        SyncLock _lock
            becameBusy = _running.Count = 0
            _running.AddRange(threads)
        End SyncLock
        If becameBusy Then onBusy?.Invoke()
        For Each thread In threads
            thread.Start()
        Next
    End Sub

    Private Sub _Run(task As TaskDelegate)
        Try
            task()
        Catch ex As ThreadAbortException
            Thread.ResetAbort()
        Catch ex As Exception
            onError?.Invoke(ex)
        Finally
            Dim nowIdle As Boolean
            SyncLock _lock
                nowIdle = _running.Remove(Thread.CurrentThread) AndAlso _running.Count = 0
            End SyncLock
            If nowIdle Then onNotBusy?.Invoke()
        End Try
    End Sub

    Public Function IsBusy() As Boolean
        SyncLock _lock
            Return _running.Count > 0
        End SyncLock
    End Function

    ''' <summary>Blocks the calling task until every other running task has finished.</summary>
    Public Sub WaitOnOtherThreads()
        Do
            Dim others As List(Of Thread)
            SyncLock _lock
                others = _running.Where(Function(t) t IsNot Thread.CurrentThread).ToList()
            End SyncLock
            If others.Count = 0 Then Return
            For Each other In others
                other.Join()
            Next
        Loop
    End Sub

    ''' <summary>Stops the running tasks and drops the queued ones.</summary>
    Public Sub Abort()
        Dim threads As List(Of Thread)
        Dim nowIdle As Boolean
        SyncLock _lock
            _queue.Clear()
            threads = _running.Where(Function(t) t IsNot Thread.CurrentThread).ToList()
            ' A thread aborted before its task begins never reaches _Run's Finally, so it stops counting here.
            _running.RemoveAll(Function(t) threads.Contains(t))
            nowIdle = threads.Count > 0 AndAlso _running.Count = 0
        End SyncLock
        For Each thread In threads
            thread.Abort()
        Next
        If nowIdle Then onNotBusy?.Invoke()
    End Sub

    ''' <summary>
    ''' Lets the running tasks finish after the form has closed: the form's callbacks are dropped and a
    ''' later failure is only written to the error log under the given name.
    ''' </summary>
    Public Sub Detach(name As String)
        _owner = Nothing
        onBusy = Nothing
        onNotBusy = Nothing
        onError = Sub(ex) [Error].Log(New Exception(name & ": " & ex.Message, ex))
    End Sub

    ''' <summary>How many steps the running work has; resets the step count.</summary>
    Public Property ProgressIntervals As Integer
        Get
            Return _progressIntervals
        End Get
        Set(value As Integer)
            _progressIntervals = value
            Interlocked.Exchange(_progressSteps, 0)
        End Set
    End Property

    ''' <summary>Counts one finished step.</summary>
    Public Sub IndicateStep()
        Interlocked.Increment(_progressSteps)
    End Sub

    ''' <summary>Finished share of ProgressIntervals, 0 to 1.</summary>
    Public ReadOnly Property Progress As Double
        Get
            If _progressIntervals <= 0 Then Return 0
            Return Math.Min(1.0, _progressSteps / _progressIntervals)
        End Get
    End Property
End Class

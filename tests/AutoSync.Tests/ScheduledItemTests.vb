' Drives ScheduledItem with a job that fails on demand, to check the retry delays after failures
' and the reset after a success.
Imports Xunit

Public Class ScheduledItemTests

    Private Class FailingJob : Inherits AutoSync.ServiceBase
        Public Fail As Boolean = True
        Public Overrides Sub Initialize()
        End Sub
        Public Overrides Function GetSyncDelay() As Integer
            Return 600
        End Function
        Public Overrides Function Run() As String
            If Fail Then Throw New InvalidOperationException("down")
            Return "ok"
        End Function
    End Class

    <Fact>
    Public Sub FailuresBackOffByDoublingHalfHoursAndSuccessResets()
        Dim job As New FailingJob
        Dim item As New AutoSync.ScheduledItem("Job", job)

        ' One failure sets the next run 30 minutes out; a second adds 30 more, 60 in all, and is
        ' compared exactly, not within a range.
        Assert.Throws(Of InvalidOperationException)(Function() item.Run())
        Dim firstRetry = item.GetNextSyncTime()
        Assert.InRange((firstRetry - Now).TotalMinutes, 29.9, 30.1)
        Assert.False(item.IsTimeToRun())

        Assert.Throws(Of InvalidOperationException)(Function() item.Run())
        Assert.Equal(firstRetry.AddMinutes(30), item.GetNextSyncTime())

        job.Fail = False
        Assert.Equal("ok", item.Run())
        Assert.Equal(0, item.ErrorCount)
        ' After a success the delay is GetSyncDelay's 600, read as seconds.
        Assert.InRange((item.GetNextSyncTime() - Now).TotalSeconds, 599, 601)
    End Sub

End Class

' Pairs a service with a name and timing state, deciding when it is due and lengthening the wait
' after consecutive failures.
Option Strict On

Imports System.Web

Public Class ScheduledItem
    Public Property Name As String
    Public Property Service As ServiceBase
    ''' <summary>
    ''' Starts at construction time, so the first run waits one full delay.
    ''' </summary>
    Public Property LastSyncTime As Date = Now
    Public Property ErrorCount As Integer = 0

    Public Sub New(name As String, service As ServiceBase)
        Me.Name = name
        Me.Service = service
    End Sub

    Public Sub Initialize()
        Service.Initialize()
    End Sub

    Public Function IsTimeToRun() As Boolean
        Return GetNextSyncTime() < Now()
    End Function

    Public Function GetNextSyncTime() As Date
        Dim result As Date = LastSyncTime.AddSeconds(Service.GetSyncDelay())
        If ErrorCount > 0 Then
            ' With a 300-second delay and ErrorCount 3, the item is due LastSyncTime plus 300
            ' seconds plus 120 minutes.
            Return result.AddMinutes(30 * 2 ^ (ErrorCount - 1))
        Else
            Return result
        End If
    End Function

    Public Function Run() As String
        Try
            Dim retval As String = Service.Run()
            LastSyncTime = Now()
            ErrorCount = 0
            Return retval
        Catch ex As Exception
            ' Only the first failure moves the base to now, so retries follow 30, 60, then 120
            ' minutes after it.
            If ErrorCount = 0 Then LastSyncTime = Now().AddSeconds(-1 * Service.GetSyncDelay())
            ErrorCount += 1
            Throw
        End Try
    End Function

    Public Sub Shutdown()
        Service.Shutdown()
    End Sub
End Class

' Deletes ReportBuilder rows whose ReportDate is more than NumberDays days old. GetSyncDelay
' checks whether any such rows exist and returns 0 so Run is due at once, or 600 seconds when
' there are none or the check fails. Run counts the matching rows and then deletes them with the
' same date filter, returning a message with that count, or the exception text if anything throws.
Imports System.Data.SqlClient

Public Class DeleteReportBuilderReports : Inherits ServiceBase

    ''' <summary>
    ''' DATEDIFF(DAY, ...) counts calendar-day boundaries, so with 3 a report dated four days before
    ''' today is deleted and one dated three days before is kept.
    ''' </summary>
    Private NumberDays As Int16 = 3

    Public Overrides Sub Initialize()

    End Sub

    Public Overrides Function GetSyncDelay() As Integer
        Try
            Using connection As New SqlConnection(My.Settings.ConnectionString)
                connection.Open()
                Dim checker As New SqlCommand("SELECT COUNT(*) FROM ReportBuilder WHERE DATEDIFF(DAY,ReportDate,GETDATE())>" & NumberDays, connection)
                If checker.ExecuteScalar > 0 Then Return 0
            End Using
            Return 10 * 60
        Catch ex As Exception
            Return 10 * 60
        End Try
    End Function

    Public Overrides Function Run() As String

        Dim cmd As New SqlCommand()
        Dim conn As New SqlConnection(My.Settings.ConnectionString)
        Dim RecCount As Long = 0
        Try

            Cursor.Current = Cursors.WaitCursor

            conn.Open()
            cmd.Connection = conn
            cmd.CommandTimeout = 60

            ' The count uses the same WHERE clause as the DELETE below, so the reported number is
            ' the set of rows the delete targets.
            cmd.CommandText = "SELECT ISNULL(COUNT(*),0) AS RecCount FROM ReportBuilder WHERE DATEDIFF(DAY,ReportDate,GETDATE())>" & NumberDays
            RecCount = cmd.ExecuteScalar

            cmd.CommandText = "DELETE FROM ReportBuilder WHERE DATEDIFF(DAY,ReportDate,GETDATE())>" & NumberDays
            cmd.ExecuteScalar()

            Run = String.Format("Report Builder Reports Delete Complete. Count: " & RecCount)
        Catch ex As Exception
            Run = ex.ToString()
        Finally
            conn.Close()
        End Try
    End Function

End Class

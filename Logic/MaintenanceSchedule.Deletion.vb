' Deletes a maintenance schedule and its dependent rows in one transaction, children first:
' service-task links, then vehicle assignments, then the schedule itself. Each statement runs as
' its own command with the same id. A failure in any of them leaves all three tables unchanged.
Imports System.Data.SqlClient

Partial Public Class MaintenanceSchedule
    ''' <summary>Deletes the schedule with its links to vehicles and to the service records done for it.</summary>
    Public Shared Sub Delete(id As Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                For Each statement In {"DELETE FROM VehicleServiceItemTasks WHERE ServiceTaskID=@id",
                                 "DELETE FROM VehicleMaintenanceSchedules WHERE scheduleId=@id",
                                 "DELETE FROM MaintenanceSchedules WHERE ID=@id"}
                    Using command As New SqlCommand(statement, connection, transaction)
                        command.Parameters.AddWithValue("id", id)
                        command.ExecuteNonQuery()
                    End Using
                Next
                transaction.Commit()
            End Using
        End Using
    End Sub
End Class

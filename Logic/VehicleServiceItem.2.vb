Imports System.Data.SqlClient

Partial Public Class VehicleServiceItem
    ''' <summary>Deletes the service record with its schedule links and its maintenance e-mail log.</summary>
    Public Shared Sub Delete(id As Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                For Each statement In {"DELETE FROM VehicleServiceItemTasks WHERE ServiceItemID=@id",
                                 "DELETE FROM VehicleMaintenanceEmailLog WHERE VehicleServiceItemsID=@id",
                                 "DELETE FROM VehicleServiceItems WHERE id=@id"}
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

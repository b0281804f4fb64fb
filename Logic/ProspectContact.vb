' Removes one ProspectContact row by id through plain SQL, on its own connection and without
' loading a record; an id that matches no row changes nothing.
Imports System.Data.SqlClient

''' <summary>A contact with a prospect (ProspectContact).</summary>
Public Class ProspectContact
    Public Shared Sub Delete(id As Long)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("DELETE FROM ProspectContact WHERE ID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class

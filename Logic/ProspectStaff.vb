' Removes one ProspectStaff row by id through plain SQL, on its own connection and without loading
' a record; an unknown id deletes nothing.
Imports System.Data.SqlClient

''' <summary>A contact person of a prospect (ProspectStaff).</summary>
Public Class ProspectStaff
    Public Shared Sub Delete(id As Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("DELETE FROM ProspectStaff WHERE ID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class

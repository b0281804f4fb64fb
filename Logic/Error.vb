' Records an exception in ErrorLog with the logged-in user's name, or the process's user name when
' no one is logged in, and returns the identity of the inserted row. Any failure while logging
' goes to trace output and returns 0, so callers inside error handlers get no second exception
' from here.
Imports System.Data.SqlClient

''' <summary>Writes an exception to the ErrorLog table and returns the new row's id (0 when it can't be written).</summary>
Public Module [Error]

    Public Function Log(ex As Exception) As Integer
        Return Log(Database.ConnectionString, ex)
    End Function

    Public Function Log(connectionString As String, ex As Exception) As Integer
        Try
            Dim username As String = If(User.current IsNot Nothing, User.current.username, Environment.UserName)
            Using connection As New SqlConnection(connectionString)
                connection.Open()
                Using command As New SqlCommand("INSERT INTO ErrorLog (dateLogged, source, message, username) VALUES (GETDATE(), @source, @message, @username); SELECT CAST(SCOPE_IDENTITY() AS INT)", connection)
                    command.Parameters.AddWithValue("source", If(If(ex?.Source, AppDomain.CurrentDomain.FriendlyName), ""))
                    command.Parameters.AddWithValue("message", If(ex?.ToString(), ""))
                    command.Parameters.AddWithValue("username", If(username, ""))
                    ' SCOPE_IDENTITY is read in the same batch, so it is the id of this insert and
                    ' not of another session's insert.
                    Return Conversion.ToInteger(command.ExecuteScalar())
                End Using
            End Using
        Catch logEx As Exception
            Diagnostics.Trace.WriteLine("Error.Log failed: " & logEx.Message & Environment.NewLine & If(ex?.ToString(), ""))
            Return 0
        End Try
    End Function
End Module

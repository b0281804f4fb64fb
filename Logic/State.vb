' Reads every value in the State table, ordered by State, into a list of strings on a new
' connection.
Imports System.Data.SqlClient

''' <summary>The US state codes (State table).</summary>
Public Class State
    ''' <summary>
    ''' An empty table gives an empty list rather than Nothing.
    ''' </summary>
    Public Shared Function List() As List(Of String)
        Dim result As New List(Of String)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT State FROM State ORDER BY State", connection)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        result.Add(Conversion.ToString(reader(0)))
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function
End Class

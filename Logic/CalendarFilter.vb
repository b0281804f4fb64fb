' Reads and replaces the current user's saved calendar filter ids of one filter type in table
' CalendarFilter. ListIdsForCurrentUser returns the stored ItemIDs. SaveIdsForCurrentUser deletes
' every row of that type and inserts the given ids within one transaction. Both read
' User.current.id, so a user must be current before either is called.
Imports System.Data.SqlClient

''' <summary>The current user's calendar filters (CalendarFilter: EmployeeID, FilterType, ItemID).</summary>
Public Class CalendarFilter
    Public Shared Function ListIdsForCurrentUser(filterType As String) As List(Of Integer)
        Dim result As New List(Of Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT ItemID FROM CalendarFilter WHERE EmployeeID=@userId AND FilterType=@type", connection)
                command.Parameters.AddWithValue("userId", User.current.id)
                command.Parameters.AddWithValue("type", filterType)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        result.Add(Conversion.ToInteger(reader(0)))
                    End While
                End Using
            End Using
        End Using
        ' No matching rows gives an empty list, not Nothing.
        Return result
    End Function

    Public Shared Sub SaveIdsForCurrentUser(filterType As String, ids As IEnumerable(Of Integer))
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' The delete and the inserts share this transaction. If an insert throws, Commit is
            ' never reached and the previous filters remain.
            Using transaction = connection.BeginTransaction()
                Using command As New SqlCommand("DELETE FROM CalendarFilter WHERE EmployeeID=@userId AND FilterType=@type", connection, transaction)
                    command.Parameters.AddWithValue("userId", User.current.id)
                    command.Parameters.AddWithValue("type", filterType)
                    command.ExecuteNonQuery()
                End Using
                ' Distinct drops repeated ids, e.g. {3, 5, 3} inserts only 3 and 5; an empty
                ' sequence simply clears the type.
                For Each itemId In ids.Distinct()
                    Using command As New SqlCommand("INSERT INTO CalendarFilter (EmployeeID, FilterType, ItemID) VALUES (@userId, @type, @item)", connection, transaction)
                        command.Parameters.AddWithValue("userId", User.current.id)
                        command.Parameters.AddWithValue("type", filterType)
                        command.Parameters.AddWithValue("item", itemId)
                        command.ExecuteNonQuery()
                    End Using
                Next
                transaction.Commit()
            End Using
        End Using
    End Sub
End Class

' Holds one price row, and reads or replaces all of a client's by-state prices at once. List
' returns the rows sorted by task, state and MVR type, turning empty database values into 0 or "".
' Save removes the client's stored rows and inserts the given ones inside one transaction, so the
' table holds either the old set or the new one.
Imports System.Data.SqlClient

''' <summary>A client's prices per task, state and MVR type (CustomerPricingByState), read and written as one set per client.</summary>
Public Class CustomerPricingByState
    Public Property taskID As Integer
    Public Property state As String = ""
    Public Property mvrType As String = ""
    Public Property price As Double

    ''' <summary>The client's rows, by task, state and MVR type.</summary>
    Public Shared Function List(customerId As Integer) As List(Of CustomerPricingByState)
        Dim result As New List(Of CustomerPricingByState)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' The ORDER BY sorts by task, then state, then MVR type. For example, the rows for
            ' task 3 come before those for task 5, whatever order they were inserted in.
            Using command As New SqlCommand("SELECT TaskID, state, mvrType, Price FROM CustomerPricingByState WHERE CustomerID=@id ORDER BY TaskID, state, mvrType", connection)
                command.Parameters.AddWithValue("id", customerId)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        result.Add(New CustomerPricingByState With {.taskID = Conversion.ToInteger(reader("TaskID")), .state = Conversion.ToString(reader("state")),
                                   .mvrType = Conversion.ToString(reader("mvrType")), .price = Conversion.ToDouble(reader("Price"))})
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Replaces the client's rows with these.</summary>
    Public Shared Sub Save(customerId As Integer, prices As IEnumerable(Of CustomerPricingByState))
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Every command below joins this transaction. If an insert throws, Commit is never
            ' reached, and disposing the uncommitted transaction rolls back the delete as well, so
            ' the old prices remain.
            Using transaction = connection.BeginTransaction()
                Using command As New SqlCommand("DELETE FROM CustomerPricingByState WHERE CustomerID=@id", connection, transaction)
                    command.Parameters.AddWithValue("id", customerId)
                    command.ExecuteNonQuery()
                End Using
                ' An empty sequence leaves the client with no by-state prices after the commit.
                For Each row In prices
                    Using command As New SqlCommand("INSERT INTO CustomerPricingByState (CustomerID, TaskID, state, mvrType, Price) VALUES (@id, @taskId, @state, @mvrType, @price)", connection, transaction)
                        command.Parameters.AddWithValue("id", customerId)
                        command.Parameters.AddWithValue("taskId", row.taskID)
                        command.Parameters.AddWithValue("state", row.state)
                        command.Parameters.AddWithValue("mvrType", row.mvrType)
                        command.Parameters.AddWithValue("price", row.price)
                        command.ExecuteNonQuery()
                    End Using
                Next
                transaction.Commit()
            End Using
        End Using
    End Sub
End Class

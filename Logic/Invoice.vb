' Deletes an invoice in one transaction, removing its InvoiceItems rows before the Invoice row. If
' either statement fails, nothing is committed.
Imports System.Data.SqlClient

''' <summary>Invoices (Invoice with its InvoiceItems).</summary>
Public Class Invoice
    ''' <summary>Deletes the invoice and its items.</summary>
    Public Shared Sub Delete(id As Long)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                Using command As New SqlCommand("DELETE FROM InvoiceItems WHERE InvoiceID=@id; DELETE FROM Invoice WHERE ID=@id", connection, transaction)
                    command.Parameters.AddWithValue("id", id)
                    command.ExecuteNonQuery()
                End Using
                transaction.Commit()
            End Using
        End Using
    End Sub
End Class

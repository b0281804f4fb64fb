' Moves one row to another contract. It reads the current ContractID, then, inside a transaction,
' updates the row and, when asked, its documents. Only after the commit does it record the change
' in EditLog. The log entry goes through EditLogger's own connection, so a failure while logging
' leaves the move in place.
Imports System.Data.SqlClient

''' <summary>Moves a row of a contract's table (Accident, RoadsideInspection, SafetyScore, Vehicle) to another contract.</summary>
Friend Module MoveRecord

    ''' <summary>
    ''' Sets the row's ContractID, logs the change to EditLog and, with moveDocuments, moves the item's documents
    ''' (DocumentsNew of the category) along.
    ''' </summary>
    Friend Sub Move(table As String, id As Integer, toContractId As Integer, editBy As Object, moveDocuments As Boolean, documentCategory As Integer)
        Dim fromContractId As Integer
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT ContractID FROM " & table & " WHERE ID=@id", cn)
                cmd.Parameters.AddWithValue("id", id)
                fromContractId = Conversion.ToInteger(cmd.ExecuteScalar())
            End Using
            Using tx = cn.BeginTransaction()
                ' EditedBy and EditedDate are set only when the table has those columns, so one
                ' statement serves tables with and without them.
                Dim columns = Record.Columns(cn, table, tx)
                Dim sql = "UPDATE " & table & " SET ContractID=@to" &
                    If(columns.Contains("EditedBy"), ", EditedBy=@by", "") & If(columns.Contains("EditedDate"), ", EditedDate=GETDATE()", "") & " WHERE ID=@id"
                Using cmd As New SqlCommand(sql, cn, tx)
                    cmd.Parameters.AddWithValue("to", toContractId)
                    cmd.Parameters.AddWithValue("by", Conversion.ToString(editBy))
                    cmd.Parameters.AddWithValue("id", id)
                    cmd.ExecuteNonQuery()
                End Using
                ' Documents move only when asked and when a category above zero is given; they are
                ' matched by both category and item id.
                If moveDocuments AndAlso documentCategory > 0 Then
                    Using cmd As New SqlCommand("UPDATE DocumentsNew SET ContractId=@to WHERE CategoryID=@category AND ItemID=@id", cn, tx)
                        cmd.Parameters.AddWithValue("to", toContractId)
                        cmd.Parameters.AddWithValue("category", documentCategory)
                        cmd.Parameters.AddWithValue("id", id)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
                tx.Commit()
            End Using
        End Using
        Using logger As New EditLogger(Conversion.ToString(editBy), table, id)
            ' No log row is written when the row was already on the target contract.
            logger.LogIfChanged("ContractID", fromContractId, toContractId)
        End Using
    End Sub
End Module

' Reads and replaces the per-specialist time figures of one contract. ListFor returns each
' ContractLoad row of a contract as a plain object; SaveFor deletes all of them and inserts the
' given list in one transaction, so a caller edits the list and hands the whole of it back.
Imports System.Data.SqlClient

''' <summary>
''' The time a contract specialist spends on a contract (table ContractLoad: load, overnight and travel per specialist);
''' the specialists are the contract's ServiceContractSpecialist rows.
''' </summary>
Public Class ContractLoad
    Public Property specialistId As Integer
    Public Property load As Double
    Public Property overnight As Double
    Public Property travel As Double

    ''' <summary>
    ''' Returns an empty list when the contract has no rows.
    ''' </summary>
    Public Shared Function ListFor(contractId As Long) As List(Of ContractLoad)
        Dim result As New List(Of ContractLoad)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT ContractSpecialistID, ContractLoad, ContractOverNight, TravelLoad FROM ContractLoad WHERE ContractID=@id", connection)
                command.Parameters.AddWithValue("id", contractId)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        ' Columns are read by position, so the SELECT order must stay specialist,
                        ' load, overnight, travel.
                        result.Add(New ContractLoad With {.specialistId = Conversion.ToInteger(reader(0)), .load = Conversion.ToDouble(reader(1)),
                                   .overnight = Conversion.ToDouble(reader(2)), .travel = Conversion.ToDouble(reader(3))})
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Replaces the contract's rows with the given ones (the specialists are saved with the contract).</summary>
    Public Shared Sub SaveFor(contractId As Long, loads As IEnumerable(Of ContractLoad))
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' The delete and the inserts commit together; if any insert throws, the transaction is
            ' disposed without Commit and the old rows stay.
            Using transaction = connection.BeginTransaction()
                Using command As New SqlCommand("DELETE FROM ContractLoad WHERE ContractID=@id", connection, transaction)
                    command.Parameters.AddWithValue("id", contractId)
                    command.ExecuteNonQuery()
                End Using
                ' An empty sequence just removes all of the contract's rows.
                For Each item In loads
                    Using command As New SqlCommand("INSERT INTO ContractLoad (ContractID, ContractSpecialistID, ContractLoad, ContractOverNight, TravelLoad) VALUES (@id, @specialist, @load, @overnight, @travel)", connection, transaction)
                        command.Parameters.AddWithValue("id", contractId)
                        command.Parameters.AddWithValue("specialist", item.specialistId)
                        ' The three figures are sent as text from Double.ToString, which follows
                        ' the current culture, and SQL Server converts them to the column type;
                        ' for example, 1.5 is sent as "1.5" under an English culture.
                        command.Parameters.AddWithValue("load", item.load.ToString())
                        command.Parameters.AddWithValue("overnight", item.overnight.ToString())
                        command.Parameters.AddWithValue("travel", item.travel.ToString())
                        command.ExecuteNonQuery()
                    End Using
                Next
                transaction.Commit()
            End Using
        End Using
    End Sub
End Class

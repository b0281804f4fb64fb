Imports System.Data.SqlClient
Imports System.Text

''' <summary>
''' The ten log book (hours of service) errors that DriverLogBook.Error1..Error10 record; their names are the
''' HOSError rows 1..10.
''' </summary>
Public Class HOSError
    ''' <summary>Error number (1..10) -> name.</summary>
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM HOSError WHERE ID BETWEEN 1 AND 10 ORDER BY ID")
    End Function

    ''' <summary>
    ''' A text summary of the log books checked in the date range (one contract, or all with 0): the number of
    ''' logs, how many were good, and for each error how many logs had it, with percentages.
    ''' </summary>
    Public Shared Function GetHOS(startDate As Date, endDate As Date, contractId As Integer) As String
        Dim errors = List()
        Dim sums = String.Join(", ", Enumerable.Range(1, 10).Select(Function(i) $"SUM(CASE WHEN ISNULL(L.Error{i},0)=1 THEN 1 ELSE 0 END)"))
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT COUNT(*), SUM(CASE WHEN ISNULL(L.Good,0)=1 THEN 1 ELSE 0 END), " & sums &
                " FROM DriverLogBook L JOIN Driver D ON L.DriverID=D.ID WHERE L.LogDate>=@start AND L.LogDate<@end AND (@contractId=0 OR D.ContractID=@contractId)", connection)
                command.Parameters.AddWithValue("start", startDate.Date)
                command.Parameters.AddWithValue("end", endDate.Date.AddDays(1))
                command.Parameters.AddWithValue("contractId", contractId)
                Using reader = command.ExecuteReader()
                    reader.Read()
                    Dim total = Conversion.ToInteger(reader(0))
                    Dim percent = Function(count As Integer) If(total = 0, "0%", (count / total).ToString("0.0%"))
                    Dim text As New StringBuilder()
                    text.AppendLine($"Logs reviewed: {total}")
                    text.AppendLine($"Good: {Conversion.ToInteger(reader(1))} ({percent(Conversion.ToInteger(reader(1)))})")
                    For i = 1 To 10
                        Dim count = Conversion.ToInteger(reader(1 + i))
                        Dim name = If(errors.ContainsKey(i), errors(i), "Error " & i)
                        text.AppendLine($"{name}: {count} ({percent(count)})")
                    Next
                    Return text.ToString()
                End Using
            End Using
        End Using
    End Function
End Class

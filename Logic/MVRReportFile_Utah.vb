' Holds one Utah MVR response together with the request details that identify it, and Save inserts
' it as a new row in MVRReportFile_Utah. Each call to Save adds another row, because nothing is
' updated or checked for duplicates. The request date comes from the database server's clock, not
' from this object.
Imports System.Data.SqlClient

''' <summary>A Utah MVR response as received (kept in MVRReportFile_Utah with what identifies the request).</summary>
Public Class MVRReportFile_Utah
    Public Property ReportData As String
    Public Property key As String = ""
    Public Property transactionID As String = ""
    Public Property LicenseNumber As String = ""
    Public Property LicenseState As String = ""
    Public Property recordType As String = ""
    Public Property RequestedBy As String = ""

    Public Sub New(reportData As String)
        Me.ReportData = reportData
    End Sub

    Public Sub Save()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Key is bracketed because KEY is a reserved word in T-SQL.
            Using command As New SqlCommand("INSERT INTO MVRReportFile_Utah (ReportData, [Key], TransactionID, LicenseNumber, LicenseState, RecordType, RequestedBy, RequestedDate) " &
                "VALUES (@data, @key, @transactionId, @license, @state, @recordType, @by, GETDATE())", connection)
                ' Any property left as Nothing is written as an empty string, so these columns
                ' never receive NULL from this code.
                command.Parameters.AddWithValue("data", If(ReportData, ""))
                command.Parameters.AddWithValue("key", If(key, ""))
                command.Parameters.AddWithValue("transactionId", If(transactionID, ""))
                command.Parameters.AddWithValue("license", If(LicenseNumber, ""))
                command.Parameters.AddWithValue("state", If(LicenseState, ""))
                command.Parameters.AddWithValue("recordType", If(recordType, ""))
                command.Parameters.AddWithValue("by", If(RequestedBy, ""))
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class

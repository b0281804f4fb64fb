' Reads the PartnerAgreement table: List gives the id-to-name list through Record's query helper,
' and GetMinTerm gives one agreement's MinTerm text.
Imports System.Data.SqlClient

''' <summary>Partner agreements (PartnerAgreement) and the minimum term each sets ('None', '1 Year', '2 Years', '3 Years').</summary>
Public Class PartnerAgreement
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM PartnerAgreement ORDER BY Name")
    End Function

    Public Shared Function GetMinTerm(id As Integer) As String
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT MinTerm FROM PartnerAgreement WHERE ID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                ' ExecuteScalar yields Nothing when no agreement has the id, and that value goes
                ' to Conversion.ToString just as a NULL column would.
                Return Conversion.ToString(command.ExecuteScalar())
            End Using
        End Using
    End Function
End Class

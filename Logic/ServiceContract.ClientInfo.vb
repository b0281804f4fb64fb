' Extends the contract with more client-info properties and two queries over its documents in
' DocumentsNew. The properties hold values under their own names and carry no logic.
' CountDocsToReview and MarkAllDocsReviewed each run through _Execute on a new connection. The
' count and the marking are therefore separate statements, and documents added between them are
' marked without having been counted.
Imports System.Data.SqlClient

''' <summary>The contract's columns the client info tab shows beside those of ServiceContract.vb, and its documents' review.</summary>
Partial Public Class ServiceContract
    Public Property dbaName As String = ""
    Public Property safetyRating As String = ""
    Public Property isEmploymentAgency As Boolean
    Public Property FMCSAAutoEnabled As Boolean
    Public Property FMCSAStartDate As Date = DateExtensions.NullDate
    Public Property TCSFMCSAUserName As String = ""
    Public Property TCSFMCSAPassword As String = ""
    Public Property phone1Type As String = ""
    Public Property phone2Type As String = ""
    Public Property phone3Type As String = ""
    Public Property primaryContactTitle As String = ""
    Public Property primaryContactEmail As String = ""
    Public Property primaryContactPhone1 As String = ""
    Public Property primaryContactPhone2 As String = ""
    Public Property primaryContactPhone1Type As String = ""
    Public Property primaryContactPhone2Type As String = ""
    Public Property secondaryContactTitle As String = ""
    Public Property secondaryContactEmail As String = ""
    Public Property secondaryContactAddress As String = ""
    Public Property secondaryContactCity As String = ""
    Public Property secondaryContactState As String = ""
    Public Property secondaryContactZip As String = ""
    Public Property secondaryContactPhone1 As String = ""
    Public Property secondaryContactPhone2 As String = ""
    Public Property secondaryContactPhone1Type As String = ""
    Public Property secondaryContactPhone2Type As String = ""
    Public Property MCNumber As String = ""
    Public Property EIN As String = ""
    Public Property USDOTPIN As String = ""
    Public Property FMCSAUserName As String = ""
    Public Property FMCSAPassword As String = ""
    Public Property activeDrivers As Integer
    Public Property activeVehiclesTrucks As Integer
    Public Property activeVehiclesTrailers As Integer
    Public Property grossRevenue As Double
    Public Property grossRevenueDate As Date = DateExtensions.NullDate
    Public Property annualMileage As Double
    Public Property annualMileageDate As Date = DateExtensions.NullDate
    Public Property mileageBillFrom As String = ""
    Public Property splitMileageWith As String = ""
    Public Property carrierOperation As String = ""
    Public Property householdGoods As Boolean
    Public Property commoditiesHauledOther As String = ""
    Public Property operationClassificationOther As String = ""
    Public Property reviewPortalDocs As Boolean

    Private Function _Execute(sql As String, by As String) As Integer
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("id", id)
                command.Parameters.AddWithValue("by", by)
                Return Conversion.ToInteger(command.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>How many of the contract's documents (DocumentsNew) nobody has reviewed yet.</summary>
    Public Function CountDocsToReview() As Integer
        ' ISNULL counts a NULL flag as 0, so documents never flagged count as unreviewed and not
        ' deleted; by is "" because this query does not use it.
        Return _Execute("SELECT COUNT(*) FROM DocumentsNew WHERE ContractID=@id AND ISNULL(DocReviewed,0)=0 AND ISNULL(Deleted,0)=0", "")
    End Function

    ''' <summary>Marks the contract's unreviewed documents reviewed by the given user, now.</summary>
    Public Sub MarkAllDocsReviewed(by As String)
        ' Unlike the count, this does not check Deleted, so deleted unreviewed documents are
        ' marked too; the scalar result of the UPDATE is not used.
        _Execute("UPDATE DocumentsNew SET DocReviewed=1, DocReviewedBy=@by, DocReviewedDate=GETDATE() WHERE ContractID=@id AND ISNULL(DocReviewed,0)=0", by)
    End Sub
End Class

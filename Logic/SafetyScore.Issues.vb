Imports System.Data.SqlClient

''' <summary>
''' More of SafetyScore for the desktop: scores 9 to 12, the contract's client, and the issues opened for scores at or
''' over the client's threshold (passenger carrier, hazmat or general thresholds of the company's score setup).
''' </summary>
Partial Public Class SafetyScore
    Public Property score9 As Double
    Public Property score10 As Double
    Public Property score11 As Double
    Public Property score12 As Double

    ''' <summary>The client of the score's contract.</summary>
    Public ReadOnly Property customer As Customer
        Get
            Return New ServiceContract(contractId).customer
        End Get
    End Property

    ''' <summary>The scores 1..12 in order.</summary>
    Private Function _Scores() As Double()
        Return {score1, score2, score3, score4, score5, score6, score7, score8, score9, score10, score11, score12}
    End Function

    ''' <summary>Opens a 'Safety Score' issue for each score at or over the client's threshold that has no open issue yet.</summary>
    Public Sub AddIssues(customer As Customer)
        Dim setup = CompanySettings.LoadCached().scores
        Dim values = _Scores()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            For i = 0 To 11
                Dim threshold = If(customer.passengerCarrier, setup(i).passenger, If(customer.hasmat, setup(i).hazmat, setup(i).general))
                If threshold <= 0 OrElse values(i) < threshold Then Continue For
                Dim item = setup(i).name
                Using command As New SqlCommand("SELECT COUNT(*) FROM Issues WHERE Category='Safety Score' AND ItemID=@idText AND AUTO_Item=@item AND (Status='Open' OR Status='Non-Resolvable')", connection)
                    command.Parameters.AddWithValue("idText", id.ToString())
                    command.Parameters.AddWithValue("item", item)
                    If Conversion.ToInteger(command.ExecuteScalar()) > 0 Then Continue For
                End Using
                Using command As New SqlCommand("INSERT INTO Issues (ContractID, Category, ItemID, ItemDesc, IssueDate, DueDate, Description, Status, Priority, EnteredBy, EnteredDate, EditedBy, EditedDate, AUTO_Item) " &
                    "VALUES (@contractId, 'Safety Score', @idText, @desc, CONVERT(DATE, GETDATE()), CONVERT(DATE, GETDATE()), @text, 'Open', 'Medium', @by, GETDATE(), @by, GETDATE(), @item)", connection)
                    command.Parameters.AddWithValue("contractId", contractId)
                    command.Parameters.AddWithValue("idText", id.ToString())
                    command.Parameters.AddWithValue("desc", "Safety Score: " & scoreDate.ToString("MM/dd/yyyy"))
                    command.Parameters.AddWithValue("text", $"{item}: {values(i)} (threshold {threshold})")
                    command.Parameters.AddWithValue("by", If(User.current?.username, "AUTO SERVER"))
                    command.Parameters.AddWithValue("item", item)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub
End Class

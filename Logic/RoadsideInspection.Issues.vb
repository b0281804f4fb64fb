Imports System.Data.SqlClient

''' <summary>More of RoadsideInspection for the desktop: the issues an inspection leaves open.</summary>
Partial Public Class RoadsideInspection

    ''' <summary>
    ''' Opens 'Roadside Inspection' issues: "No Copy of Roadside Inspection" when no copy is on file and "No Evidence
    ''' of Corrective Action" when a violation was found without evidence of repair (each once while open).
    ''' </summary>
    Public Sub AddIssue()
        Dim items As New List(Of String)
        If Not haveCopy Then items.Add("No Copy of Roadside Inspection")
        If violationDiscovered AndAlso Not evidenceOfRepair Then items.Add("No Evidence of Corrective Action")
        If items.Count = 0 Then Return
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            For Each item In items
                Using command As New SqlCommand("SELECT COUNT(*) FROM Issues WHERE Category='Roadside Inspection' AND ItemID=@idText AND AUTO_Item=@item AND (Status='Open' OR Status='Non-Resolvable')", connection)
                    command.Parameters.AddWithValue("idText", id.ToString())
                    command.Parameters.AddWithValue("item", item)
                    If Conversion.ToInteger(command.ExecuteScalar()) > 0 Then Continue For
                End Using
                Using command As New SqlCommand("INSERT INTO Issues (ContractID, Category, ItemID, ItemDesc, IssueDate, DueDate, Description, Status, Priority, EnteredBy, EnteredDate, EditedBy, EditedDate, AUTO_Item) " &
                    "VALUES (@contractId, 'Roadside Inspection', @idText, @desc, CONVERT(DATE, GETDATE()), CONVERT(DATE, GETDATE()), @item, 'Open', 'Medium', @by, GETDATE(), @by, GETDATE(), @item)", connection)
                    command.Parameters.AddWithValue("contractId", contractID)
                    command.Parameters.AddWithValue("idText", id.ToString())
                    command.Parameters.AddWithValue("desc", "Roadside Inspection: " & inspectionDate.ToString("MM/dd/yyyy") & " " & driverName)
                    command.Parameters.AddWithValue("by", If(User.current?.username, "AUTO SERVER"))
                    command.Parameters.AddWithValue("item", item)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub
End Class

' Shows one vehicle service item for confirmation and, on delete, removes its row before returning
' to the vehicle list of its contract. Page_Load runs on every request. It resolves the item's
' contract either through the item's vehicle or from the item row itself, then checks contract
' access and the edit permission. The click handlers rely on the itemId and contractId set there.
' _FillData loads the display fields only on the first, non-postback request.
Imports System.Data.SqlClient
Imports Logic

Public Class RemoveServiceItem
    Inherits System.Web.UI.Page

    Public Property contractId As Integer
    Public Property vehicleId As Integer
    Public Property itemId As Integer
    Private Sub Page_Load() Handles Me.Load
        Try
            itemId = Conversion.ToInteger(Request.Params("id"))

            Using db As New SqlConnection(Database.ConnectionString)
                db.Open()
                Dim cmd As New SqlCommand("", db)
                cmd.CommandText = "SELECT vehicleId FROM VehicleServiceItems WHERE id=@itemId"
                cmd.Parameters.AddWithValue("itemId", itemId)
                ' An item with vehicleId 0 (shown as "(All)" in _FillData) or a missing item gives
                ' 0. In that case the contract is read from the item row instead of the Vehicle
                ' table.
                vehicleId = Conversion.ToInteger(cmd.ExecuteScalar)
                If vehicleId > 0 Then
                    cmd.CommandText = "SELECT contractId FROM Vehicle WHERE ID=@vehicleId"
                    ' The command still holds the earlier @itemId parameter, so both parameters
                    ' are sent, but this query uses only @vehicleId.
                    cmd.Parameters.AddWithValue("vehicleId", vehicleId)
                    contractId = Conversion.ToInteger(cmd.ExecuteScalar)
                Else
                    ' This query reuses the @itemId parameter already on the command. For example,
                    ' item 7 with vehicleId 0 reads contractId straight from item row 7.
                    cmd.CommandText = "SELECT contractId FROM VehicleServiceItems WHERE id=@itemId"
                    contractId = Conversion.ToInteger(cmd.ExecuteScalar)
                End If
            End Using
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If Not permissions.Contains("Edit Vehicle Service Items") Then Throw New System.Web.HttpException(403, "Forbidden")

            If Not Page.IsPostBack Then
                Master.SetParentPage("Vehicles.aspx")
                _FillData(itemId)
            End If
        Catch ex As Threading.ThreadAbortException
            ' Redirects end the request with ThreadAbortException, so rethrowing it keeps them out
            ' of the error logging below.
            Throw
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("Vehicles.aspx?cid=" & contractId)
    End Sub

    Private Sub btnDelete_Click() Handles btnDelete.Click
        If Not Page.IsValid Then Exit Sub
        Try
            Using db As New SqlConnection(Database.ConnectionString)
                db.Open()
                Dim cmd As New SqlCommand("DELETE FROM VehicleServiceItems WHERE id=@itemId", db)
                cmd.Parameters.AddWithValue("itemId", itemId)
                ' Removes the row outright rather than clearing a flag.
                cmd.ExecuteScalar()
            End Using
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
        Response.Redirect("Vehicles.aspx?cid=" & contractId)
    End Sub

    Private Sub _FillData(itemId As Integer)
        Using db As New SqlConnection(Database.ConnectionString)
            db.Open()
            ' The LEFT JOIN still returns items that have no vehicle, with their unit and vin
            ' coming back as null.
            Dim cmd As New SqlCommand("SELECT items.id, items.vehicleId, items.label, items.serviceDate, items.vehicleId, v.unit, v.vin
                FROM VehicleServiceItems items LEFT JOIN Vehicle v ON items.vehicleId=v.ID
                WHERE items.id=@itemId", db)
            cmd.Parameters.AddWithValue("itemId", itemId)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            dr.Read()
            txtId.Text = dr("id")
            txtServiceType.Text = dr("label")
            dtService.Text = Conversion.ToDate(dr("serviceDate")).FormatForHtml5()
            txtVehicle.Text = "unit:" & dr("unit") & " - vin:" & dr("vin") & " - id:" & dr("vehicleId")
            ' For items tied to no vehicle, the description built above is replaced with "(All)".
            If Conversion.ToInteger(dr("vehicleId")) = 0 Then txtVehicle.Text = "(All)"
        End Using
    End Sub
End Class

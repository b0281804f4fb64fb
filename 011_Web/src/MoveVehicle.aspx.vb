' Lets a signed-in client move one vehicle from its current service contract to a related active
' contract. On each request Page_Load resolves vehicleID and its contractId from the request, then
' verifies contract access and the "Edit Subcontract" permission. The first load fills the target
' drop-down and the name fields through _FillData. A valid click calls Vehicle.Move with the
' selected contract and a "[Web: user]" tag, then redirects to the vehicle list of the source
' contract.
Imports System.Data.SqlClient
Imports System.Security.Policy
Imports System.Web.UI.WebControls
Imports Logic

Public Class MoveVehicle
    Inherits System.Web.UI.Page

    Property vehicleID As Integer

    Property contractId As Integer

    Protected Sub Page_Load() Handles Me.Load
        Try
            vehicleID = Logic.Conversion.ToInteger(Request.Params("id"))
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cm As New SqlCommand("SELECT ContractID FROM Vehicle WHERE ID=@vehicleID", cn)
                cm.Parameters.AddWithValue("vehicleID", vehicleID)
                ' contractId stays set across postbacks only because this lookup repeats on every
                ' request.
                contractId = cm.ExecuteScalar()
            End Using

            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            ' The permission is checked after contract access, so a caller lacking either never
            ' reaches _FillData or the move.
            If Not permissions.Contains("Edit Subcontract") Then
                Throw New System.Web.HttpException(403, "Forbidden")
            End If

            If (Not Page.IsPostBack) Then
                Master.SetParentPage("Vehicles.aspx?cid=" & contractId)
                _FillData()
            End If

        Catch ex As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    Private Sub btnMove_Click() Handles btnMove.Click
        If (Not Page.IsValid) Then Return
        Try
            Dim toContractId As Integer = CInt(ddlToContract.SelectedValue)
            ' The username is wrapped as "[Web: name]" so the move records which web user made it.
            Vehicle.Move(vehicleID, toContractId, "[Web: " & Master.CurrentClient.username & "]")
            Response.Redirect("Vehicles.aspx?cid=" & contractId)

        Catch ex As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    Private Sub _FillData()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cm As New SqlCommand("", cn)
            cm.Parameters.AddWithValue("vehicleID", vehicleID)
            cm.Parameters.AddWithValue("contractId", contractId)
            cm.Parameters.AddWithValue("accountId", Master.CurrentClient.id)

            ' For contract 12, the list holds 12, its children, its parents, the other children of
            ' those parents, and any contract whose customer names 12 as owner, all limited to
            ' active contracts in this client's map.
            cm.CommandText = "SELECT sc.ID,c.Name
                FROM ServiceContract sc LEFT JOIN Customer c ON c.ID=sc.CustomerID
                WHERE sc.Status='Active' AND sc.ID IN (Select contractId FROM web_ClientContractsMap WHERE clientId=@accountId)
				AND (c.OwnerContractId=@contractId OR sc.ID IN (SELECT @ContractID 
UNION 
SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId
UNION 
SELECT ParentID FROM ServiceContractParentChildMap WHERE ChildID=@contractid
UNION
SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID IN (SELECT ParentID FROM ServiceContractParentChildMap WHERE ChildID=@contractid)))
                ORDER BY c.Name,sc.ID"
            Using rd As SqlDataReader = cm.ExecuteReader
                ddlToContract.Items.Clear()
                ' A value of 0 marks the empty choice at the top of the list.
                ddlToContract.Items.Add(New ListItem("", 0))
                Do While rd.Read
                    ' Dropping the vehicle's own contract keeps a move onto the same contract off
                    ' the list.
                    If (rd(0) = contractId) Then Continue Do
                    ddlToContract.Items.Add(New ListItem(rd(1), rd(0)))
                Loop
            End Using

            cm.CommandText = "SELECT Unit AS UnitName, cust.Name contractName
                FROM Vehicle V LEFT JOIN ServiceContract sc ON sc.ID=V.ContractID LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                WHERE V.ID=@vehicleID"

            ' If the vehicle row is gone, the 404 travels up to Page_Load, where it is logged and
            ' sent to the error page.
            Using rd As SqlDataReader = cm.ExecuteReader
                If Not rd.Read Then Throw New System.Web.HttpException(404, "Not Found")
                txtVehicleName.Text = rd("UnitName")
                txtFromContract.Text = rd("contractName")
            End Using

        End Using
    End Sub

End Class

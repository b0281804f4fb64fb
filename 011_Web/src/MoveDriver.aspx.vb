' Page for moving a driver from its current service contract to another active contract the
' signed-in client can reach. Page_Load takes the driver from the "id" request parameter, looks up
' its contract, and checks contract access and the "Edit Subcontract" permission on every request.
' On first load it also fills the form. btnMove_Click hands the move to Logic.Driver.Move and
' returns to the driver list. Any error other than ThreadAbortException is logged and sent to the
' error page.
Imports System.Threading
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class MoveDriver : Inherits Page
    Public Property driverId As Integer
    Public Property contractId As Integer

    Protected Sub Page_Load() Handles Me.Load
        Try
            driverId = Logic.Conversion.ToInteger(Request.Params("id"))

            Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                cn.Open()
                Dim cm As New SqlClient.SqlCommand("SELECT ContractID FROM Driver WHERE ID=@driverId", cn)
                cm.Parameters.AddWithValue("driverId", driverId)
                ' If no driver row exists, ExecuteScalar returns Nothing, which CInt turns into 0.
                contractId = CInt(cm.ExecuteScalar)
            End Using

            ' The checks run on postbacks too, because driverId and contractId are recomputed on
            ' each request and btnMove_Click, which runs after Load, depends on them.
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim perms = Master.CurrentClient.Permissions
            If Not perms.Contains("Edit Subcontract") Then Throw New HttpException(403, "Forbidden")

            If Not Page.IsPostBack Then
                Master.SetParentPage("Drivers.aspx?cid=" & contractId)
                _FillData()
            End If

        Catch ex As ThreadAbortException
            ' Response.Redirect ends the request by raising ThreadAbortException, so it is
            ' rethrown rather than logged as an error.
            Throw
        Catch ex As Exception
            Dim errId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    Private Sub btnMove_Click() Handles btnMove.Click
        If Not Page.IsValid Then Return

        Try
            Logic.Driver.Move(driverId, ddlToContract.SelectedValue, "[Web: " & Master.CurrentClient.username & "]", True)
            Response.Redirect("Drivers.aspx?cid=" & contractId)

        Catch ex As ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    Private Sub _FillData()
        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()

            Dim cm As New SqlClient.SqlCommand("", cn)
            cm.Parameters.AddWithValue("driverId", driverId)
            cm.Parameters.AddWithValue("contractId", contractId)
            cm.Parameters.AddWithValue("accountId", Master.CurrentClient.id)

            'Fill contract dropdown
            cm.CommandText = "SELECT sc.ID,c.Name
                FROM ServiceContract sc LEFT JOIN Customer c ON c.ID=sc.CustomerID
                WHERE c.OwnerContractId=@contractId AND sc.Status='Active'
                  AND sc.ID IN (Select contractId FROM web_ClientContractsMap WHERE clientId=@accountId)
                ORDER BY c.Name,sc.ID"
            Using dr = cm.ExecuteReader
                ddlToContract.Items.Clear()
                ' The blank item with value 0 sits first, so no target contract is chosen by
                ' default.
                ddlToContract.Items.Add(New ListItem("", 0))
                Do While dr.Read
                    ' The driver's current contract is left out, so the driver cannot be "moved"
                    ' to the contract it is already on.
                    If dr(0) = contractId Then Continue Do
                    ddlToContract.Items.Add(New ListItem(dr(1), dr(0)))
                Loop
            End Using

            'Get driver, contracts
            cm.CommandText = "SELECT d.LastName+', '+d.FirstName+' '+' '+ISNULL(d.MiddleName,'')+' '+ISNULL(d.Suffix,'') driverName, cust.Name contractName
                FROM Driver d LEFT JOIN ServiceContract sc ON sc.ID=d.ContractID LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                WHERE d.ID=@driverId"
            Using dr = cm.ExecuteReader
                ' This 404 is caught by Page_Load's handler, which logs it and redirects to the
                ' error page.
                If Not dr.Read Then Throw New HttpException(404, "Not Found")
                txtDriverName.Text = dr("driverName")
                txtFromContract.Text = dr("contractName")
            End Using
        End Using
    End Sub
End Class

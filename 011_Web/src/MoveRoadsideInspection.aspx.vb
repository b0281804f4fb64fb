' Moves one roadside inspection to a related contract. Page_Load finds the inspection's contract
' and verifies access and the "Edit Subcontract" permission. On the first load, _FillData builds
' the target list and the read-only summary. btnMove_Click hands the selection to
' RoadsideInspection.Move and goes back to the inspection list. InspectionID and contractId aren't
' persisted, so Page_Load sets them again before every click handler runs.
Imports Logic
Imports System.Data.SqlClient

Public Class MoveRoadsideInspection
    Inherits System.Web.UI.Page

    Public ReadOnly Property Master() As ClientMaster
        Get
            Return DirectCast(MyBase.Master, ClientMaster)
        End Get
    End Property

    Public Property InspectionID As Integer

    Public Property contractId As Integer

    Protected Sub Page_Load() Handles Me.Load

        Try

            InspectionID = Conversion.ToInteger(Request.Params("id"))

            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cm As New SqlCommand("SELECT ContractID FROM RoadsideInspection WHERE ID=@InspectionID", cn)
                cm.Parameters.AddWithValue("InspectionID", InspectionID)
                ' When no inspection has this ID, ExecuteScalar gives Nothing and CInt converts it
                ' to 0. VerifyContractAccess then receives 0.
                contractId = CInt(cm.ExecuteScalar)
            End Using

            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions = Master.CurrentClient.Permissions
            If Not permissions.Contains("Edit Subcontract") Then
                Throw New HttpException(403, "Forbidden")
            End If

            If Not Page.IsPostBack Then
                Master.SetParentPage("RoadsideInspections.aspx?cid=" & contractId)
                _FillData()
            End If


        Catch tx As Threading.ThreadAbortException
            'do not log
            Throw

        Catch ex As Exception
            ' Catches the 403 above, the 404 from _FillData, and any database error, then
            ' redirects with the logged id.
            Dim id = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try

    End Sub

    Private Sub btnMove_Click() Handles btnMove.Click
        If Not Page.IsValid Then
            Exit Sub
        End If
        ' Response.Redirect throws ThreadAbortException to end the response. Rethrowing it keeps a
        ' successful move from being logged and redirected to the error page.
        Try
            ' The empty placeholder item carries the value 0, so that selection reaches Move as 0.
            RoadsideInspection.Move(InspectionID, CInt(ddlToContract.SelectedValue), "[Web: " & Master.CurrentClient.username & "]", True)
            Response.Redirect("RoadsideInspections.aspx?cid=" & contractId)
        Catch tx As Threading.ThreadAbortException
            'do not log
            Throw
        Catch ex As Exception
            Dim id = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub


    Private Sub _FillData()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' The same command runs both queries, so the parameters are added once and kept when
            ' CommandText changes.
            Dim cmd As New SqlCommand("", cn)
            cmd.Parameters.AddWithValue("InspectionID", InspectionID)
            cmd.Parameters.AddWithValue("contractId", contractId)
            cmd.Parameters.AddWithValue("accountId", Master.CurrentClient.ID)
            ' Candidates must be active and mapped to this client. They must also have a customer
            ' whose owner contract is the current one, or be the current contract, a child, a
            ' parent, or a sibling under a shared parent. For example, if parent 5 has children 10
            ' and 11 and the current contract is 11, the rows are 5, 10 and 11.
            cmd.CommandText = "SELECT sc.ID,c.Name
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
            Using rdr = cmd.ExecuteReader
                ddlToContract.Items.Clear()
                ddlToContract.Items.Add(New ListItem("", 0))
                While rdr.Read
                    ' The current contract always comes back from the query, so it is left out of
                    ' the targets.
                    If rdr(0) = contractId Then
                        Continue While
                    End If
                    ddlToContract.Items.Add(New ListItem(CStr(rdr(1)), CStr(rdr(0))))
                End While
            End Using

            cmd.CommandText = "SELECT CAST(InspectionDate AS DATE) AS InspectionDate, ISNULL(DriverName,'') AS DriverName, cust.Name contractName
                FROM RoadsideInspection R LEFT JOIN ServiceContract sc ON sc.ID=R.ContractID LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                WHERE R.ID=@InspectionID"

            Using rdr = cmd.ExecuteReader
                ' An unknown inspection stops the fill with a 404, which the Catch in Page_Load
                ' handles.
                If Not rdr.Read Then
                    Throw New HttpException(404, "Not Found")
                End If
                txtInspectionName.Text = rdr("InspectionDate") & " - " & rdr("DriverName")
                txtFromContract.Text = rdr("contractName")
            End Using
        End Using

    End Sub

End Class

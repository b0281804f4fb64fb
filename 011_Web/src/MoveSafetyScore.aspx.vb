' Lets a signed-in client move one safety score record from its current service contract to a
' related active contract. Page_Load reads the score id from the request, looks up its contract,
' checks contract access and the "Edit Subcontract" permission, and on first load calls _FillData
' to fill the target list and the read-only fields. btnMove_Click passes the chosen contract to
' SafetyScore.Move and returns to the score list of the original contract. scoreID and contractId
' are reloaded on every request, postbacks included, so the click handler depends on Page_Load
' having run first.
Imports System.Data.SqlClient
Imports System.Security.Policy
Imports System.Web.UI.WebControls
Imports Logic

Public Class MoveSafetyScore
    Inherits System.Web.UI.Page

    Property scoreID As Integer

    Property contractId As Integer

    Protected Sub Page_Load() Handles Me.Load
        Try
            scoreID = Logic.Conversion.ToInteger(Request.Params("id"))
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cm As New SqlCommand("SELECT ContractID FROM SafetyScore WHERE ID=@scoreID", cn)
                cm.Parameters.AddWithValue("scoreID", scoreID)
                ' ExecuteScalar yields the ContractID of the first matching row, which is
                ' converted to Integer by implicit conversion.
                contractId = cm.ExecuteScalar()
            End Using

            ' Both checks run before the postback test, so a posted move is guarded the same way
            ' as the first view.
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If Not permissions.Contains("Edit Subcontract") Then
                Throw New System.Web.HttpException(403, "Forbidden")
            End If

            If (Not Page.IsPostBack) Then
                Master.SetParentPage("SafetyScores.aspx?cid=" & contractId)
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
            ' The blank first item added by _FillData carries the value 0.
            Dim toContractId As Integer = CInt(ddlToContract.SelectedValue)
            SafetyScore.Move(scoreID, toContractId, "[Web: " & Master.CurrentClient.username & "]", True)
            ' Returns to the list for the contract the score came from, not the one it was moved
            ' to.
            Response.Redirect("SafetyScores.aspx?cid=" & contractId)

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
            cm.Parameters.AddWithValue("scoreID", scoreID)
            cm.Parameters.AddWithValue("contractId", contractId)
            cm.Parameters.AddWithValue("accountId", Master.CurrentClient.id)

            ' Offers active contracts mapped to this client that are owned by the current contract
            ' or related to it: the contract itself, its children, its parents and its siblings
            ' (other children of its parents).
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
                ddlToContract.Items.Add(New ListItem("", 0))
                Do While rd.Read
                    ' The contract the score already belongs to comes back through the SELECT
                    ' @ContractID branch and is skipped here.
                    If (rd(0) = contractId) Then Continue Do
                    ddlToContract.Items.Add(New ListItem(rd(1), rd(0)))
                Loop
            End Using

            ' The same command and parameters are reused; the first reader has already been closed
            ' by its Using block, which a second ExecuteReader on this connection needs.
            cm.CommandText = "SELECT CAST(ScoreDate AS DATE) AS ScoreDate, cust.Name contractName
                FROM SafetyScore S LEFT JOIN ServiceContract sc ON sc.ID=s.ContractID LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                WHERE s.ID=@scoreID"

            Using rd As SqlDataReader = cm.ExecuteReader
                ' A missing score raises 404 here, which Page_Load catches, logs and turns into a
                ' redirect to the error page.
                If Not rd.Read Then Throw New System.Web.HttpException(404, "Not Found")
                txtScoreName.Text = rd("ScoreDate")
                txtFromContract.Text = rd("contractName")
            End Using

        End Using
    End Sub

End Class

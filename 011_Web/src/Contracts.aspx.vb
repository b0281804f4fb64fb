' Lists the subcontracts under the contract given by cid, after the client's access to that
' contract and the View Subcontracts permission are checked. Any failure is logged and sends the
' user to the error page. Each grid row carries a link for editing it, and the add button opens
' EditContract for the same parent contract.
Imports Logic
Imports System.Web
Imports System.Web.UI.WebControls

Public Class Contracts
    Inherits System.Web.UI.Page
    Public ReadOnly Property Master() As ClientMaster
        Get
            Return DirectCast(MyBase.Master, ClientMaster)
        End Get
    End Property

    Public Property contractId As Integer
    Protected Sub Page_Load() Handles Me.Load
        Try
            contractId = ToInteger(Request.Params("cid"))
            Master.CurrentClient.VerifyContractAccess(contractId)

            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If Not permissions.Contains("View Subcontracts") Then
                ' Thrown inside the Try, so it is logged and redirected like any other error.
                Throw New HttpException(403, "Forbidden")
            End If


            dsContracts.ConnectionString = Database.ConnectionString
            dsContracts.SelectParameters("contractId").DefaultValue = contractId

        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Page_Load runs before click events, so contractId already holds the current cid here.
        Response.Redirect("EditContract.aspx?cid=" & contractId)
    End Sub

    Private Sub gvContracts_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvContracts.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim drv As DataRowView = e.Row.DataItem
            ' A row with id 7 and parentId 3 gets "EditContract.aspx?id=7&cid=3", stored on the
            ' row element as data-href.
            Dim rowUrl As String = String.Format("EditContract.aspx?id={0}&cid={1}", drv("id"), drv("parentId"))
            e.Row.Attributes.Add("data-href", rowUrl)
        End If
    End Sub
End Class

' Shows the training records of one contract and links each record to its edit page. Page_Load
' reads the contract id from the request, checks the client's access to that contract and the
' training-view permission, then points the data source at that contract. Any failure is logged
' and sent to the error page. The add button and each bound row lead to EditTraining.aspx.
Imports Logic
Imports System.Web.UI.WebControls

Public Class Training
    Inherits System.Web.UI.Page

    Public Property contractId As Integer

    Protected Sub Page_Load() Handles Me.Load
        Try
            ' Set on every load, postbacks included, so btnAdd_Click, which runs after Load, has
            ' the id.
            contractId = ToInteger(Request.Params("cid"))
            Master.CurrentClient.VerifyContractAccess(contractId)

            Dim userPermissions = Master.CurrentClient.Permissions
            If Not userPermissions.Contains("View Training Page") Then
                ' This is caught below, so a missing permission ends at the error page rather than
                ' a 403 response.
                Throw New System.Web.HttpException(403, "Forbidden")
            End If

            dsTraining.ConnectionString = ConnectionString
            dsTraining.SelectParameters("contractId").DefaultValue = CStr(contractId)

            If Not Page.IsPostBack Then
                Master.SetParentPage("Training.aspx?cid=" & contractId)
            End If
        Catch ex As Exception
            Dim errorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' No record id is passed, only the contract.
        Response.Redirect("EditTraining.aspx?cid=" & contractId)
    End Sub

    Private Sub gvTraining_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvTraining.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim row As System.Data.DataRowView = CType(e.Row.DataItem, System.Data.DataRowView)
            Dim href As String = String.Format("EditTraining.aspx?id={0}&cid={1}",
                                               row.Item("id"), row.Item("ContractID"))
            ' Each data row carries its edit URL, built from that row's id and ContractID.
            e.Row.Attributes.Add("data-href", href)
        End If
    End Sub

End Class

''' <summary>
''' Lists roadside inspections for one contract through the dsInspections data source and links each
''' row and the add button to EditRoadsideInspection.aspx. Page_Load checks contract access and the
''' "View Roadside Inspections Page" permission. It then binds the contract id into the data
''' source's select parameter on every request, so the grid queries the requested contract on
''' postbacks too.
''' </summary>
Public Class RoadsideInspections
    Inherits System.Web.UI.Page

    Public Property contractId As Integer

    Protected Sub Page_Load() Handles Me.Load
        Try
            ' Ensure contract access
            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
            Master.CurrentClient.VerifyContractAccess(contractId)

            ' Ensure correct permissions
            Dim perms As List(Of String) = Master.CurrentClient.Permissions
            If perms.Contains("View Roadside Inspections Page") = False Then
                Throw New HttpException(403, "Forbidden")
            End If

            ' Set connection string
            dsInspections.ConnectionString = Logic.Database.ConnectionString
            dsInspections.SelectParameters("contractId").DefaultValue = contractId

            If Page.IsPostBack = False Then
                Master.SetParentPage("RoadsideInspections.aspx?cid=" & contractId)
            End If
        Catch ex As Exception
            Dim id = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Response.Redirect("EditRoadsideInspection.aspx?cid=" & contractId)
    End Sub

    Private Sub gvInspections_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvInspections.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim rv As DataRowView = e.Row.DataItem
            ' The edit link uses the inspection row's own ContractID rather than the page's cid,
            ' and adds no data-target, so it opens in the same window.
            Dim url As String = $"EditRoadsideInspection.aspx?id={rv("id")}&cid={rv("ContractID")}"
            e.Row.Attributes.Add("data-href", url)
        End If
    End Sub
End Class

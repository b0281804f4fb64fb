' Shows the issue list for one contract to the signed-in client. Page_Load reads the contract id
' and category from the request, checks contract access and the "View Issues Page" permission, and
' then loads contract, client and category into the dsIssues select parameters. Any exception,
' including the 403, is logged and redirected to the error page with the log id.
Imports Logic

Public Class Issues
    Inherits System.Web.UI.Page

    Public ReadOnly Property Master() As ClientMaster
        Get
            Return DirectCast(MyBase.Master, ClientMaster)
        End Get
    End Property

    Public Property contractId As Integer

    Public Property cat As String
    Protected Sub Page_Load() Handles Me.Load

        Try

            contractId = Conversion.ToInteger(Request.Params("cid"))
            cat = Request.Params("cat")
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions = Master.CurrentClient.Permissions
            If Not permissions.Contains("View Issues Page") Then
                Throw New HttpException(403, "Forbidden")
            End If
            dsIssues.ConnectionString = Database.ConnectionString
            dsIssues.SelectParameters("contractId").DefaultValue = contractId
            dsIssues.SelectParameters("clientId").DefaultValue = Master.CurrentClient.ID
            ' The short value "roadside" becomes the stored category name. Any other value,
            ' including a missing one, is passed through unchanged.
            If cat = "roadside" Then
                dsIssues.SelectParameters("category").DefaultValue = "Roadside Inspection"
            Else
                dsIssues.SelectParameters("category").DefaultValue = cat
            End If
            If Not Page.IsPostBack Then
                ' The parent link carries only cid, so the category is not kept when navigating
                ' back.
                Master.SetParentPage("Issues.aspx?cid=" & contractId)
            End If
        Catch ex As Exception
            Dim id = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

End Class

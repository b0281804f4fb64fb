''' <summary>
''' Shows one driver's identity details and a grid of document pages for a contract, and sends the
''' user on to GetDriver.aspx for that driver. Page_Load reads the contract and driver ids from the
''' query string and the agency id from a hidden field. It then checks contract access and the "View
''' Qualified Drivers" permission, and on the first request calls _LoadData. _LoadData stores the
''' driver's agency id in that hidden field, so on a postback such as the btnGet click the agency id
''' is read back before the handler builds its redirect.
''' </summary>
Public Class ReviewDriver
    Inherits System.Web.UI.Page

    Public Property contractId As Integer
    Public Property agencyId As Integer
    Public Property driverId As Integer
    Protected Sub Page_Load() Handles Me.Load
        contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
        driverId = Logic.Conversion.ToInteger(Request.Params("id"))
        ' On the first request this runs before _LoadData has filled the field, so _LoadData also
        ' sets agencyId directly.
        agencyId = Logic.Conversion.ToInteger(hidAgencyId.Value)

        ' Response.Redirect ends the request by raising ThreadAbortException, so that exception is
        ' rethrown untouched and not logged by the general handler below.
        Try
            ' Verify contract access
            Master.CurrentClient.VerifyContractAccess(contractId)

            ' Verify permission to see page
            Dim perms = Master.CurrentClient.Permissions
            If perms.Contains("View Qualified Drivers") = False Then
                Throw New HttpException(403, "Forbidden")
            End If

            ' Configure select command
            dsDocs.ConnectionString = Logic.Database.ConnectionString

            ' First time load
            If Page.IsPostBack = False Then
                Master.SetParentPage("Recruiting.aspx?cid=" & contractId)
                _LoadData()
            End If
        Catch er As Threading.ThreadAbortException
            ' Ignore
            Throw
        Catch ex As Exception
            Dim id = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try

    End Sub

    Private Sub btnGet_Click() Handles btnGet.Click
        ' Page_Load has already run for this postback, so all three ids are set, with agencyId
        ' coming from the hidden field.
        Response.Redirect($"GetDriver.aspx?cid={contractId}&contractId={contractId}&agencyId={agencyId}&driverId={driverId}")
    End Sub

    Private Sub gvDocs_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvDocs.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim rv As DataRowView = e.Row.DataItem
            ' Each document row carries its pageUrl and a new-window target as data attributes on
            ' the rendered row.
            e.Row.Attributes.Add("data-href", rv("pageUrl"))
            e.Row.Attributes.Add("data-target", "_blank")
        End If
    End Sub

    Private Sub _LoadData()
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' The driver is returned only if its ContractID is one of the agency ids mapped to the
            ' requested contract, so a driver id from another contract yields no row.
            Dim cmd As New SqlClient.SqlCommand("SELECT ContractID,WebAppId,FirstName,MiddleName,LastName,Suffix,SSN,DOB
                FROM Driver WHERE ID=@driverId
                AND ContractID IN (SELECT agencyId FROM ContractAgencyMap WHERE contractId=@contractId)", connection)
            cmd.Parameters.AddWithValue("driverId", driverId)
            cmd.Parameters.AddWithValue("contractId", contractId)

            Dim dr = cmd.ExecuteReader
            ' No matching row means the driver is outside this contract, and the 403 is logged by
            ' Page_Load's general handler.
            If dr.Read = False Then Throw New HttpException(403, "Forbidden")
            hidAgencyId.Value = dr("ContractID")
            Dim appId = Logic.Conversion.ToInteger(dr("WebAppId"))
            txtFirstName.Text = dr("FirstName")
            ' ToString turns a database null in these optional columns into an empty string.
            txtMiddleName.Text = dr("MiddleName").ToString()
            txtLastName.Text = dr("LastName")
            txtNameSuffix.Text = dr("Suffix").ToString()
            txtSocial.Value = dr("SSN").ToString()
            dtBirth.Text = Logic.Conversion.ToNullableDate(dr("DOB")).FormatForHtml
            agencyId = dr("ContractID")

            ' With appId 0 the documents query is replaced by one with the same four columns that
            ' returns no rows, so the grid binds empty.
            dsDocs.SelectParameters("appId").DefaultValue = appId
            If appId = 0 Then
                dsDocs.SelectCommand = "SELECT 0 id,'' pageFileName, '' pageTitle, '' pageUrl
                WHERE 0=1"
            End If

        End Using

    End Sub

End Class

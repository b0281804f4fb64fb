''' <summary>
''' Deletes a driver application after checking access. Load looks up the client that owns the
''' application, verifies the current user's access to it and the applications permission, then
''' either shows a confirmation form or, when a return address is given, deletes at once and
''' redirects. In the confirmation path the id is kept in litId so the Okay button can delete it on
''' postback.
''' </summary>
Public Class DeleteApplication
    Inherits System.Web.UI.Page

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Compute the ID from the DB and verify the user has access to it
        Dim appId As Integer = Logic.Conversion.ToInteger(Request.Params("id"))
        Dim clientId As Integer = 0

        Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand("SELECT ClientId FROM web_DriverApplication WHERE id=@appId", conn)
            cmd.Parameters.AddWithValue("appId", appId)

            ' If no application has that id, ExecuteScalar returns Nothing and CType yields 0,
            ' which is then passed to the access check.
            clientId = CType(cmd.ExecuteScalar, Integer)
        End Using

        ' Access is checked against the owner read from the database rather than a client id taken
        ' from the request.
        Master.Master.CurrentClient.VerifyContractAccess(clientId)

        Dim permissions As List(Of String) = Master.Master.CurrentClient.Permissions
        If Not permissions.Contains("View Applications Page") Then Throw New System.Web.HttpException(403, "Forbidden")

        Dim destination As String = Request.Params("return")

        ' Without a return value the details are shown for confirmation; with one, the application
        ' is deleted without confirmation.
        If String.IsNullOrEmpty(destination) Then
            _LoadForm(appId)
            Master.SetParentPage("Applications.aspx")
        Else
            _Delete(appId)
            _SafeRedirect(destination)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Applications.aspx")
    End Sub

    Private Sub btnOkay_Click(sender As Object, e As EventArgs) Handles btnOkay.Click
        _Delete(litId.Text)
        Response.Redirect("Applications.aspx")
    End Sub

    Private Sub _Delete(appId As Integer)
        Try
            Dim app As New Logic.DriverApplicationSummary(appId)
            app.Delete("[Client]")
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    Private Sub _LoadForm(appId As Integer)
        Try
            Dim app As New Logic.DriverApplicationSummary(appId)
            litId.Text = app.id
            litTitle.Text = Server.HtmlEncode(app.applicantName)
            litSubmitted.Text = app.dateSubmitted.Value
            app = Nothing
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    Private Sub _SafeRedirect(destination As String)
        ' Resolves other against the current URL, so a relative path like Applications.aspx counts
        ' as the same host, while an absolute URL to another host does not; only scheme, host and
        ' port are compared.
        Dim isSameHost As Func(Of String, Boolean) = Function(other As String) (0 = Uri.Compare(Request.Url, New Uri(Request.Url, other), UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal))

        If destination.Length > 0 AndAlso isSameHost.Invoke(destination) Then Response.Redirect(destination)
        ' Reached only when the first redirect was skipped, since Response.Redirect ends the
        ' response.
        Response.Redirect("Applications.aspx")
    End Sub
End Class

Public Class CreateAccount2
    Inherits System.Web.UI.Page

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Default.aspx")
    End Sub

    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        If Not Page.IsValid Then Return
        ' Each required field is tested on its own, so the incomplete message shows when any
        ' one of the five is blank.
        If String.IsNullOrWhiteSpace(txtEmail.Text) OrElse String.IsNullOrWhiteSpace(txtPassword.Text) OrElse String.IsNullOrWhiteSpace(txtNameFirst.Text) OrElse String.IsNullOrWhiteSpace(txtNameLast.Text) OrElse String.IsNullOrWhiteSpace(txtPhone.Text) Then
            phIncomplete.Visible = True
            Exit Sub
        End If

        Try

            '******************** add new driver account and redirect ********************
            Dim account As New Logic.DriverAccount
            With account
                .email = txtEmail.Text
                .phone = txtPhone.Text
                .nameFirst = txtNameFirst.Text
                .nameMiddle = txtNameMiddle.Text
                .nameLast = txtNameLast.Text
                .nameSuffix = txtNameSuffix.Text
            End With
            account.Create()
            account.ChangePassword(txtPassword.Text)
            ' The driver is kept in the session only after both Create and ChangePassword succeed.
            SessionVars.DriverId(Session) = account.id

            'if an application client is set: redirect to 'StartApplication2', otherwise to 'Dashboard2'
            If SessionVars.AppClientId(Session) > 0 Then Response.Redirect($"/Driver2/StartApplication2.aspx?Clientid={SessionVars.AppClientId(Session)}", False) Else Response.Redirect("/Driver2/Dashboard2.aspx", False)

        Catch ex2 As InvalidOperationException
            ' Only this exact message text counts as an existing user; any other
            ' InvalidOperationException is logged and sent to the error page.
            If ex2.Message = "The user already exists." Then phUserExists.Visible = True Else Response.Redirect($"/Error.aspx?id={Logic.Error.Log(ex2)}")
        Catch ex As Exception
            Response.Redirect($"/Error.aspx?id={Logic.Error.Log(ex)}")
        End Try
    End Sub

End Class

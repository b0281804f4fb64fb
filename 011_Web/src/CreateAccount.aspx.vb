' Handles the sign-up form. After validation and a blank-field check, it builds a DriverAccount
' from the text boxes, creates the account, sets its password, stores its id in the session and
' moves on to the success page. A duplicate user gets an inline message, and any other error is
' logged and redirected to the error page.
Imports Logic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class CreateAccount
    Inherits Page

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Default.aspx")
    End Sub

    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        If Not Page.IsValid Then Exit Sub

        '-- Test for empty fields.
        ' The test is on each field, so it fires when any of the five fields is blank.
        If String.IsNullOrWhiteSpace(txtEmail.Text) OrElse String.IsNullOrWhiteSpace(txtPassword.Text) OrElse
           String.IsNullOrWhiteSpace(txtNameFirst.Text) OrElse String.IsNullOrWhiteSpace(txtNameLast.Text) OrElse
           String.IsNullOrWhiteSpace(txtPhone.Text) Then
            phIncomplete.Visible = True
            Exit Sub
        End If

        '-- Create account
        Try
            Dim driver As New DriverAccount
            With driver
                .email = txtEmail.Text
                .phone = txtPhone.Text
                .nameFirst = txtNameFirst.Text
                .nameMiddle = txtNameMiddle.Text
                .nameLast = txtNameLast.Text
                .nameSuffix = txtNameSuffix.Text
            End With
            driver.Create()
            ' The password is set only after Create succeeds. The new id then goes into the
            ' session so the success page sees a signed-in driver.
            driver.ChangePassword(txtPassword.Text)
            SessionVars.DriverId(Session) = driver.id
            Response.Redirect("CreateAccount_Success.aspx")

        Catch x As Threading.ThreadAbortException
            ' Response.Redirect ends the request by throwing this exception, so it is rethrown
            ' rather than logged as an error.
            Throw

        Catch x As InvalidOperationException
            ' A duplicate account is recognised only by this exact message text.
            If x.Message = "The user already exists." Then
                phUserExists.Visible = True
            Else
                Dim eid As Integer = Logic.Error.Log(x)
                Response.Redirect("/Error.aspx?id=" & eid)
            End If

        Catch ex As Exception
            Dim eid As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & eid)

        End Try
    End Sub
End Class

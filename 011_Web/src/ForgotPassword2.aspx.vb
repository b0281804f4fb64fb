' Handles a driver's forgotten-password request: the submitted email loads the account, a
' PasswordReset is created for it, and its code is mailed as an HTML link to the reset page. An
' ArgumentOutOfRangeException is swallowed, so that case still reaches the success page, while
' other errors are logged and sent to the error page.
Imports Logic
Imports System.Web
Imports System.Net.Mail

Public Class ForgotPassword2
    Inherits System.Web.UI.Page

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Login2.aspx")
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click, btnDefault.Click
        Try
            Dim email As String = txtEmail.Text
            Dim account As New DriverAccount(email)
            Dim reset As New PasswordReset(account)
            reset.Create()
            ' The code is read only after Create has run.
            _SendEmail(account, reset.code)
        Catch ex As ArgumentOutOfRangeException
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            ' The default Redirect ends the response, so the success redirect below is not reached
            ' after this.
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
        Response.Redirect("ForgotPassword_Success2.aspx", False)
    End Sub

    Private Sub _SendEmail(account As DriverAccount, code As String)
        ' baseUrl is joined directly to the path, so it must end with a slash.
        Dim base = My.Settings.baseUrl & "Driver2/ResetPassword2.aspx?code="
        ' The name is HTML-encoded because the body is HTML, and the code is URL-encoded because
        ' it goes into a query string.
        Dim name = HttpUtility.HtmlEncode(account.nameFull)
        Dim encodedCode = HttpUtility.UrlEncode(code)
        Dim body = "
            Dear %%NAME%%,%%CRLF2%%

            A password reset has been requested for your OBDAVIO Online Portal account.%%CRLF2%%

            To change your password, please visit 
            <a href='%%BASE%%%%CODE%%'>%%BASE%%%%CODE%%</a>.%%CRLF2%%

            This code will expire in 24 hours.%%CRLF2%%

            Sincerely,%%CRLF%%
            OBDAVIO
            "
        Dim replacements As New Dictionary(Of String, String)
        With replacements
            .Add("CRLF", "<br/>")
            .Add("CRLF2", "<br/><br/>")
            .Add("BASE", base)
            .Add("CODE", encodedCode)
            .Add("NAME", name)
        End With
        ' Each key is wrapped as %%KEY%%, so %%CRLF%% cannot match inside %%CRLF2%% (the next
        ' character there is 2, not %), and the order of replacement does not matter.
        For Each kv In replacements
            Dim key = "%%" & kv.Key & "%%"
            Dim value = kv.Value
            body = body.Replace(key, value)
        Next
        Using email = New MailMessage(My.Settings.emailForgotPassword, account.email)
        With email
            .Subject = "OBDAVIO Online Portal Password Reset"
            .Body = body
            .IsBodyHtml = True
        End With
        ' With no arguments, SmtpClient takes its host and credentials from the application
        ' configuration.
        Using client = New System.Net.Mail.SmtpClient
        client.Send(email)
        End Using
        End Using
    End Sub

End Class

' Handles the forgot-password form. It looks up the client accounts registered to the entered
' email address, creates a reset record for each one, and mails that record's code as a link. An
' ArgumentOutOfRangeException from the lookup counts as "no match", and the user still lands on
' the success page. Other failures are logged and sent to the error page. _SendEmail fills an HTML
' template by swapping %%KEY%% placeholders, then sends it through an SmtpClient built with its
' default configuration.
Imports System.Net.Mail
Imports System.Web
Imports Logic

Public Class ForgotPassword1
    Inherits System.Web.UI.Page

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Login.aspx")
    End Sub

    ''' <summary>
    ''' Both the default (Enter-key) button and the Submit button run this handler.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnDefault.Click, btnSubmit.Click
        Dim email As String
        Dim accounts As List(Of ClientAccount)
        Dim account As ClientAccount
        Dim reset As PasswordReset

        Try
            email = txtEmail.Text
            accounts = ClientAccount.ListForEmail(email)

            ' Each matching account gets its own reset record and its own email, so an address
            ' shared by three accounts receives three separate codes.
            For Each account In accounts
                reset = New PasswordReset(account)
                reset.Create()

                _SendEmail(account, reset.code)
            Next
        Catch exAOOR As ArgumentOutOfRangeException
            'No match for email address
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try

        Response.Redirect("ForgotPassword_Success.aspx")
    End Sub

    Private Sub _SendEmail(account As ClientAccount, code As String)
        ' The setting is joined with no separator, so it must end in a slash: a base of
        ' ".../portal/" gives ".../portal/Client/ResetPassword.aspx?code=".
        Dim baseUrl As String = My.Settings.baseUrl & "Client/ResetPassword.aspx?code="

        ' The name is HTML-encoded because the body is sent with IsBodyHtml set.
        Dim nameFull = HttpUtility.HtmlEncode(account.nameFull)

        ' URL-encoding keeps characters such as "+" or "&" in the code from breaking the query
        ' string of the link.
        Dim encCode As String = HttpUtility.UrlEncode(code)

        Dim body As String = "
            Dear %%NAME%%,%%CRLF2%%

            A password reset has been requested for your OBDAVIO Online Portal account with the username %%USERNAME%%.%%CRLF2%%

            To change your password, please visit 
            <a href='%%BASE%%%%CODE%%'>%%BASE%%%%CODE%%</a>.%%CRLF2%%

            This code will expire in 24 hours.%%CRLF2%%

            Sincerely,%%CRLF%%
            OBDAVIO
            "

        Dim replacements As New Dictionary(Of String, String)
        With replacements
            .Add("BASE", baseUrl)
            .Add("CODE", encCode)
            .Add("CRLF", "<br/>")
            .Add("CRLF2", "<br/><br/>")
            .Add("NAME", nameFull)
            .Add("USERNAME", account.username)
        End With
        ' Each key is matched together with its surrounding "%%", so "%%CRLF%%" never matches
        ' inside "%%CRLF2%%". Replacement order therefore does not matter.
        For Each replacement In replacements
            Dim placeholder As String = "%%" & replacement.Key & "%%"
            Dim value As String = replacement.Value

            body = body.Replace(placeholder, value)
        Next


        Using msg As New MailMessage(My.Settings.emailForgotPassword, account.email)
            With msg
                .Subject = "OBDAVIO Online Portal Password Reset"
                .Body = body
                .IsBodyHtml = True
            End With

            ' A parameterless SmtpClient takes its host and credentials from the application's
            ' mail settings configuration.
            Using smtp As New SmtpClient
                smtp.Send(msg)
            End Using
        End Using
    End Sub

End Class

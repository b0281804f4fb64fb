''' <summary>
''' Handles a driver's forgotten-password form: submit looks up the account by email, creates a
''' reset record and mails an HTML message linking to the reset page with its code. A failed lookup
''' raised as ArgumentOutOfRangeException is swallowed, so the success page appears whether or not
''' the email exists. Other errors are logged and sent to the error page, and cancel returns to
''' login.
''' </summary>
Public Class ForgotPassword
    Inherits System.Web.UI.Page

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Login.aspx")
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click, btnDefault.Click
        Try
            Dim email As String = txtEmail.Text
            Dim account As New Logic.DriverAccount(email)
            Dim reset As New Logic.PasswordReset(account)
            reset.Create()
            _SendEmail(account, reset.code)
        Catch eArg As ArgumentOutOfRangeException
            ' do nothing; just go to the success page (security reasons)
        Catch eGen As Exception
            Dim id As Integer = Logic.Error.Log(eGen)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
        ' Reached after a sent email or a swallowed lookup failure, so both outcomes look the same
        ' to the visitor.
        Response.Redirect("ForgotPassword_Success.aspx")
    End Sub

    Private Sub _SendEmail(account As Logic.DriverAccount, code As String)
        ' do not catch errors in this subroutine; let them percolate up a level
        Dim resetUrl As String = My.Settings.baseUrl & "Driver/ResetPassword.aspx?code="
        ' The name is HTML-encoded because the body is sent with IsBodyHtml set.
        Dim name As String = System.Web.HttpUtility.HtmlEncode(account.nameFull)

        ' build the email body
        Dim encodedCode As String = System.Web.HttpUtility.UrlEncode(code)
        Dim body As String = "
            Dear %%NAME%%,%%CRLF2%%

            A password reset has been requested for your OBDAVIO Online Portal account.%%CRLF2%%

            To change your password, please visit 
            <a href='%%BASE%%%%CODE%%'>%%BASE%%%%CODE%%</a>.%%CRLF2%%

            This code will expire in 24 hours.%%CRLF2%%

            Sincerely,%%CRLF%%
            OBDAVIO
            "
        Dim dict As New Dictionary(Of String, String) 'key 1 is replaced with value 2
        With dict
            .Add("CRLF", "<br/>")
            .Add("CRLF2", "<br/><br/>")
            .Add("BASE", resetUrl)
            ' BASE is always followed by CODE in the template, so the link becomes the reset page
            ' URL ending in code= and the URL-encoded code.
            .Add("CODE", encodedCode)
            .Add("NAME", name)
        End With
        ' The %% delimiters keep keys distinct, so %%CRLF%% never matches inside %%CRLF2%% and the
        ' order of replacement does not matter.
        For Each item As KeyValuePair(Of String, String) In dict
            Dim key As String = "%%" & item.Key & "%%"
            Dim value As String = item.Value
            body = body.Replace(key, value)
        Next item

        ' prepare an email message
        Using mm As New System.Net.Mail.MailMessage(My.Settings.emailForgotPassword, account.email)
        With mm
            .Subject = "OBDAVIO Online Portal Password Reset"
            .Body = body
            .IsBodyHtml = True
        End With

        ' send it!
        Using smtp As New System.Net.Mail.SmtpClient
        smtp.Send(mm)
        End Using
        End Using

    End Sub

End Class

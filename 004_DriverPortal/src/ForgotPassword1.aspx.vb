' Starts a password reset for a driver from the entered email address and queues an email with the
' reset link. The submit handler builds the account and reset objects, then passes the reset code
' to _SendEmail inside one SQL transaction. The transaction commits only if the email row is
' created. Known and unknown addresses both end on the same success page.
Imports System.Web
Imports System.Data.SqlClient
Imports Logic

Public Class ForgotPassword1
	Inherits System.Web.UI.Page

	Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
		Response.Redirect("Login2.aspx")
	End Sub

	Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnDefault.Click, btnSubmit.Click
		Try
			Dim email As String = txtEmail.Text
			Dim account As New DriverAccount(email, True)
			Dim reset As New PasswordReset(account)
			' Runs before the connection and transaction below are opened; only the email row
			' creation receives the transaction.
			reset.Create()
			Using connection As New SqlConnection(Database.ConnectionString)
				connection.Open()
				Using transaction As SqlTransaction = connection.BeginTransaction()
					_SendEmail(account, reset.code, connection, transaction)
					transaction.Commit()
				End Using
			End Using
		Catch oor As ArgumentOutOfRangeException
			' email does not exist. silently fail in this case, to prevent email sniffing.
		Catch ex As Exception
			Dim errId As Integer = Logic.Error.Log(ex)
			Response.Redirect("/Error.aspx?id=" & errId)
		End Try
		' Reached after a normal send and after the swallowed unknown-address case, so the page
		' gives the same answer either way.
		Response.Redirect("ForgotPassword_Success.aspx")
	End Sub

	''' <summary>
	''' Fills the email template by plain string replacement and writes it through the caller's
	''' connection and transaction. The caller commits.
	''' </summary>
	Private Sub _SendEmail(account As DriverAccount, code As String, connection As SqlConnection, transaction As SqlTransaction)
		Dim baseUrl = My.Settings.baseUrl & "ResetPassword.aspx?code="
		' The name goes into HTML, so it is HTML-encoded: "A & B" becomes "A &amp; B".
		Dim encodedName As String = HttpUtility.HtmlEncode(account.nameFull)
		' The code goes into a query string, so it is URL-encoded: "a+b/c" becomes "a%2bb%2fc".
		Dim encodedCode As String = HttpUtility.UrlEncode(code)
		Dim emailBody As String = _
			"
            Dear %%NAME%%,

            A password reset has been requested for your OBDAVIO Driver Portal account.

            To change your password, please visit 
            %%BASE%%%%CODE%%.

            This code will expire in 24 hours.

            Sincerely,
            OBDAVIO
            "

		Dim subs As New Dictionary(Of String, String)
		With subs
			.Add("CRLF", "<br/>")
			.Add("CRLF2", "<br/><br/>")
			.Add("BASE", baseUrl)
			.Add("CODE", encodedCode)
			.Add("NAME", encodedName)
		End With
		' Each key K replaces every "%%K%%" in the body. "%%BASE%%%%CODE%%" therefore becomes
		' baseUrl followed by the encoded code.
		For Each kvp As KeyValuePair(Of String, String) In subs
			Dim pattern As String = "%%" & kvp.Key & "%%"
			Dim value As String = kvp.Value
			emailBody = emailBody.Replace(pattern, value)
		Next

		Dim email As New AutomationServer_EmailsSent()
		With email
			.EmailFromId = 5
			.EmailTo = account.email
			.EmailSubject = "OBDAVIO Driver Portal Password Reset"
			.EmailBody = emailBody
		End With

		email.Create(connection, transaction)
	End Sub
End Class

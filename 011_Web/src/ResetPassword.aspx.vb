' The save checks the two password boxes, then looks up an unexpired reset code. It changes the
' password of the account the code names and then deletes the code. Placeholders choose what
' shows: the form, the invalid-code message, the mismatch message or the done message. Any
' exception is logged, and the browser is sent to the error page with the log id.
Imports System.Data.SqlClient

''' <summary>
''' Sets a new password from the link a forgot-password page mailed: the code (web_PasswordReset) names the client or
''' driver account and is good once, until it expires.
''' </summary>
Public Class ResetPassword
    Inherits System.Web.UI.Page

    Protected WithEvents phForm As Global.System.Web.UI.WebControls.PlaceHolder
    Protected WithEvents phInvalid As Global.System.Web.UI.WebControls.PlaceHolder
    Protected WithEvents phMismatch As Global.System.Web.UI.WebControls.PlaceHolder
    Protected WithEvents phDone As Global.System.Web.UI.WebControls.PlaceHolder
    Protected WithEvents txtPassword As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtPassword2 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnSave As Global.System.Web.UI.WebControls.Button

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' An empty password, or two entries that differ, stops here and leaves the form shown with
        ' the mismatch message.
        If txtPassword.Text = "" OrElse txtPassword.Text <> txtPassword2.Text Then
            phMismatch.Visible = True
            Return
        End If
        Try
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                ' Expiry is compared with the database server's clock, so an expired code returns
                ' no row, just like an unknown one.
                Dim cmd As New SqlCommand("SELECT accountType, accountId FROM web_PasswordReset WHERE code=@code AND expires>GETDATE()", cn)
                cmd.Parameters.AddWithValue("code", Logic.Conversion.ToString(Request.Params("code")))
                Dim accountType As String, accountId As Integer
                Using reader = cmd.ExecuteReader()
                    If Not reader.Read() Then
                        phInvalid.Visible = True
                        phForm.Visible = False
                        Return
                    End If
                    accountType = Logic.Conversion.ToString(reader("accountType"))
                    accountId = Logic.Conversion.ToInteger(reader("accountId"))
                End Using
                ' Any accountType other than "client" is treated as a driver account.
                If accountType = "client" Then
                    Call New ClientAccount(accountId).ChangePassword(txtPassword.Text)
                Else
                    Call New DriverAccount(accountId).ChangePassword(txtPassword.Text)
                End If
                ' The command and its code parameter are reused, and the delete runs only after
                ' ChangePassword has returned.
                cmd.CommandText = "DELETE FROM web_PasswordReset WHERE code=@code"
                cmd.ExecuteNonQuery()
            End Using
            phForm.Visible = False
            phDone.Visible = True
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub
End Class

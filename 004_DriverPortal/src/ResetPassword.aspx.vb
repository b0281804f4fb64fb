Imports System.Data.SqlClient
Imports Logic

''' <summary>
''' The link of the forgot-password mail (ResetPassword.aspx?code=): a driver's unexpired PasswordReset code (web_PasswordReset)
''' lets the driver set a new password once; an unknown or expired code is refused.
''' </summary>
Public Class ResetPassword
    Inherits System.Web.UI.Page

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If _AccountId() = 0 Then
                phInvalid.Visible = True
                phReset.Visible = False
            End If
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        Dim accountId As Integer = _AccountId()
        If accountId = 0 OrElse Not Page.IsValid OrElse txtPassword.Text.Length = 0 Then Exit Sub
        Try
            Dim account As New DriverAccount(accountId)
            account.ChangePassword(txtPassword.Text)
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Using cmd As New SqlCommand("DELETE FROM web_PasswordReset WHERE code=@code", cn)
                    cmd.Parameters.AddWithValue("code", Logic.Conversion.ToString(Request.Params("code")))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
        Response.Redirect("/Login2.aspx")
    End Sub

    ' The driver account of the page's code while it has not expired, else 0.
    Private Function _AccountId() As Integer
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT accountId FROM web_PasswordReset WHERE code=@code AND accountType='driver' AND expires>@now", cn)
                cmd.Parameters.AddWithValue("code", Logic.Conversion.ToString(Request.Params("code")))
                cmd.Parameters.AddWithValue("now", Date.Now)
                Return Logic.Conversion.ToInteger(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

End Class

' Login page. Init clears any signed-in client or driver and stores an optional return URL from
' "r". On login, a ClientAccount built from the credentials sets the session client id. An
' ArgumentOutOfRangeException means the credentials were rejected. On success the user goes to the
' stored URL only if it resolves to the current scheme and host; otherwise to Default.aspx.
Imports Logic

Public Class Login1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Init runs on every request, postbacks included, so opening this page drops both session
    ''' identities.
    ''' </summary>
    Private Sub Me_Init(sender As Object, e As EventArgs) Handles Me.Init
        SessionVars.ClientId(Session) = 0
        SessionVars.DriverId(Session) = 0

        Dim url As String = Logic.Conversion.ToString(Request.Params("r"))
        ' A non-zero length converts to True, so an empty "r" keeps any URL stored earlier.
        If url.Length Then
            SessionVars.PostLoginUrl(Session) = url
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SessionVars.PostLoginUrl(Session) = Nothing

        Response.Redirect("../")
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnDefault.Click, btnLogin.Click
        Dim success As Boolean = True

        Try
            Dim account As New ClientAccount(txtUsername.Text, txtPassword.Text)
            SessionVars.ClientId(Session) = account.id
        Catch _
        exAOOR As ArgumentOutOfRangeException
            phInvalid.Visible = True
            txtPassword.Focus()

            success = False
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            success = False
            Response.Redirect("/Error.aspx?id=" & id)
        Finally
            If success Then
                Response.Redirect(_GetRedirectTarget())
            End If
        End Try
    End Sub

    Private Function _GetRedirectTarget() As String
        Dim sameHost As Func(Of String, Boolean) =
            Function(other As String)
                Return Uri.Compare(Request.Url, New Uri(Request.Url, other), UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal) = 0
            End Function

        Dim url As String = SessionVars.PostLoginUrl(Session)

        ' Cleared before use, so the stored target is used for one login only.
        SessionVars.PostLoginUrl(Session) = ""

        If url.Length AndAlso sameHost(url) Then
            Return url
        End If

        Return "Default.aspx"
    End Function

End Class

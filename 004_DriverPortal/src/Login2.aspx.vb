' Driver login page that clears the client and driver session ids, keeps an optional "r" return
' URL in the session, and checks email and password through DriverAccount. Success stores the
' account's id and DriverID in session. It then redirects to the saved URL when its scheme and
' host match the current request, and to Dashboard2.aspx otherwise. A wrong password shows an
' inline message; other errors are logged and sent to the error page.
Imports Logic
Public Class Login2
    Inherits System.Web.UI.Page

    Private Sub Me_Init(sender As Object, e As EventArgs) Handles Me.Init
        SessionVars.ClientId(Session) = 0 'clear submitters portal session variables because they cannot be logged in while the submitters portal is open
        SessionVars.DriverId(Session) = 0
        Dim url As String = Logic.Conversion.ToString(Request.Params("r"))
        ' No redirect follows here, so the return URL stays in session until a login or a button
        ' clears it.
        If url.Length Then SessionVars.PostLoginUrl(Session) = url
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SessionVars.PostLoginUrl(Session) = Nothing
        Response.Redirect("/default.aspx")
    End Sub
    Private Sub btnCreateAccount_Click(sender As Object, e As EventArgs) Handles btnCreateAccount.Click
        SessionVars.PostLoginUrl(Session) = Nothing
        Dim clientID As Long = 0
        ' Only a positive clientId is passed on in the query string.
        clientID = Logic.Conversion.ToInteger(Request.Params("clientId"))
        If clientID > 0 Then
            Response.Redirect("/CreateAccount.aspx?clientid=" & clientID)
        Else
            Response.Redirect("/CreateAccount.aspx")
        End If
    End Sub
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Dim login As Boolean = True
        Try
            Dim acct As New DriverAccount(txtEmail.Text, txtPassword.Text)
            SessionVars.DriverId(Session) = acct.id
            SessionVars.CAMSDriverID(Session) = acct.DriverID
        Catch ex As ArgumentOutOfRangeException
            phInvalid.Visible = True
            txtPassword.Focus()
            login = False
        Catch ex As Exception
            ' Setting login to False here keeps Finally from issuing a second redirect over the
            ' one to the error page.
            login = False
            Dim id As Integer = Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        Finally
            If login Then Response.Redirect(_GetRedirectTarget())
        End Try
    End Sub

    Private Function _GetRedirectTarget() As String

        Dim isValidTarget As Func(Of String, Boolean) =
                Function(other As String) As Boolean
                    Dim parsed As Uri = Nothing
                    ' A target that cannot be parsed is rejected, so the dashboard is used instead
                    ' of an exception being raised.
                    If Not Uri.TryCreate(other, UriKind.RelativeOrAbsolute, parsed) Then Return False
                    If Not parsed.IsAbsoluteUri Then
                        other = My.Settings.baseUrl & other
                    End If

                    Dim absolute As Uri = Nothing
                    ' After baseUrl is prepended, the string must form an absolute URI; if the
                    ' configured baseUrl lacks a scheme, this fails and the target is rejected.
                    If Not Uri.TryCreate(other, UriKind.Absolute, absolute) Then Return False
                    ' Compares only scheme, host and port, ordinally; the target itself is
                    ' returned unchanged, still relative if it started that way.
                    Return Uri.Compare(Request.Url, absolute, UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal) = 0
                End Function

        Dim target As String = SessionVars.PostLoginUrl(Session)
        ' Blanking the value makes each stored target single-use.
        SessionVars.PostLoginUrl(Session) = ""

        If target.Length AndAlso isValidTarget(target) Then Return target

        Return "Dashboard2.aspx"

    End Function

    Private Sub Login1_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
        ' Any non-HTTPS request to a host whose name lacks "localhost" is redirected to the https
        ' form of the same URL.
        If Not Request.IsSecureConnection And Not Request.Url.Host.Contains("localhost") Then
            Response.Redirect(Request.Url.AbsoluteUri.Replace("http://", "https://"))
        End If
    End Sub

End Class

' Signs drivers in. Init clears the client and driver ids in session, so opening the page signs
' the driver out, and stores an optional r parameter as the post-login target. On submit, valid
' credentials put the account id into session, and the driver is sent to the application start
' page when an application client id is in session, or else to the dashboard. Invalid credentials
' show a message instead.
Imports Logic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class Login2
    Inherits System.Web.UI.Page

    Private Sub Me_Init(sender As Object, e As EventArgs) Handles Me.Init
        SessionVars.ClientId(Me.Session) = 0
        SessionVars.DriverId(Me.Session) = 0
        Dim r As String = Logic.Conversion.ToString(Request.Params("r"))
        ' A non-empty r replaces any stored target; an empty one leaves it as it was.
        If r.Length Then SessionVars.PostLoginUrl(Me.Session) = r
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Clearing the target stops a later login from returning to the page the driver abandoned.
        SessionVars.PostLoginUrl(Me.Session) = Nothing
        Response.Redirect("../")
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click, btnDefault.Click
        Dim success As Boolean = True
        Try
            Dim account As New DriverAccount(txtEmail.Text, txtPassword.Text)
            SessionVars.DriverId(Me.Session) = account.id
        Catch ex As ArgumentOutOfRangeException
            phInvalid.Visible = True
            txtPassword.Focus()
            success = False
        Catch ex As Exception
            success = False
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        Finally
            ' success stays True only when neither Catch ran, so the redirect happens only after
            ' the driver id has been stored.
            If success Then
                If SessionVars.AppClientId(Me.Session) > 0 Then
                    Response.Redirect("/Driver2/StartApplication2.aspx?Clientid=" & SessionVars.AppClientId(Me.Session), False)
                Else
                    Response.Redirect("/Driver2/Dashboard2.aspx", False)
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored post-login URL only if it has the same scheme and host as the current
    ''' request. The stored value is cleared either way, so it is used at most once.
    ''' </summary>
    Private Function _GetRedirectTarget() As String
        Dim IsReturnValid = Function(other As String) As Boolean
                                Dim otherUriCheck As New Uri(other, UriKind.RelativeOrAbsolute)
                                If Not otherUriCheck.IsAbsoluteUri Then
                                    ' A relative target such as /Driver2/X.aspx is prefixed with
                                    ' baseUrl before the comparison.
                                    other = My.Settings.baseUrl & other
                                End If
                                Return Uri.Compare(Request.Url, New Uri(other), UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal) = 0
                            End Function
        Dim returnUri As String = SessionVars.PostLoginUrl(Me.Session)
        SessionVars.PostLoginUrl(Me.Session) = ""

        If returnUri.Length AndAlso IsReturnValid(returnUri) Then
            Return returnUri
        Else
            ' This is the fallback when there is no stored target or it points elsewhere.
            Return "Default.aspx"
        End If
    End Function

End Class

' After sign-up, sends a signed-in driver on to the stored post-login URL. This happens only once,
' and only when the URL has the same scheme, host and port as the current request.
Imports Logic
Imports System.Web.UI
Imports System.Uri

Public Class CreateAccount_Success
    Inherits Page

    Protected Sub Page_Load() Handles Me.Load
        If SessionVars.DriverId(Session) = Nothing Then Exit Sub

        Dim postLoginUrl As String = SessionVars.PostLoginUrl(Session)
        ' The stored URL is cleared before the checks, so it is used at most once.
        SessionVars.PostLoginUrl(Session) = ""

        If postLoginUrl.Length = 0 Then Exit Sub
        If Not _IsSameOrigin(postLoginUrl) Then Exit Sub

        '-- Redirect
        Response.Redirect(postLoginUrl)
    End Sub

    Private Function _IsSameOrigin(other As String) As Boolean
        Dim url As Uri = Nothing
        If Not Uri.TryCreate(other, UriKind.RelativeOrAbsolute, url) Then Return False
        ' A relative target is resolved against baseUrl. SchemeAndServer compares scheme, host and
        ' port, so an http target fails against an https request.
        If Not url.IsAbsoluteUri Then other = My.Settings.baseUrl & other
        If Not Uri.TryCreate(other, UriKind.Absolute, url) Then Return False
        Return (Compare(Request.Url, url, UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal) = 0)
    End Function
End Class

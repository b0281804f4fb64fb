' Master page for the mobile layout that ties each request to an anti-XSRF token and to the
' logged-in driver. Page_Init reuses or issues the token cookie, sets it as the page's
' ViewStateUserKey, optionally forces HTTPS, then loads CurrentDriver from the session or sends
' the visitor to the login page. It then hooks master_Page_PreLoad, which stores the token and
' user name in ViewState on a first request and checks them on each postback, so Page_Init must
' run first to set _antiXsrfTokenValue.
Imports System
Imports System.IO
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports Logic
Public Class Site_Mobile : Inherits MasterPage

    Private Const AntiXsrfTokenKey As String = "__AntiXsrfToken"
    Private Const AntiXsrfUserNameKey As String = "__AntiXsrfUserName"
    ''' <summary>
    ''' Token for this request, set in Page_Init and compared in the PreLoad check against the value
    ''' that comes back in ViewState.
    ''' </summary>
    Private _antiXsrfTokenValue As String
    Public Property CurrentDriver As DriverAccount
    Public Property CurrentPage As String

    Protected Sub Page_Init(ByVal sender As Object, ByVal e As EventArgs)
        ' The code below helps to protect against XSRF attacks
        Dim requestCookie = Request.Cookies(AntiXsrfTokenKey)
        Dim requestCookieGuidValue As Guid
        ' Only a cookie holding a parseable GUID is reused; a missing or malformed cookie falls
        ' through to issuing a fresh token.
        If requestCookie IsNot Nothing AndAlso Guid.TryParse(requestCookie.Value, requestCookieGuidValue) Then
            ' Use the Anti-XSRF token from the cookie
            _antiXsrfTokenValue = requestCookie.Value
            Page.ViewStateUserKey = _antiXsrfTokenValue
        Else
            ' Generate a new Anti-XSRF token and save to the cookie
            _antiXsrfTokenValue = Guid.NewGuid().ToString("N")
            Page.ViewStateUserKey = _antiXsrfTokenValue

            Dim responseCookie As New HttpCookie(AntiXsrfTokenKey) With {
                .HttpOnly = True,
                .Value = _antiXsrfTokenValue
            }
            ' The cookie is marked Secure only when forms authentication demands SSL and this
            ' request already arrived over HTTPS.
            If FormsAuthentication.RequireSSL AndAlso Request.IsSecureConnection Then
                responseCookie.Secure = True
            End If
            Response.Cookies.Set(responseCookie)
        End If

        Try
            If My.Settings.httpsOnly Then
                _SecurePage()
            End If

            Dim url As Uri = New Uri(Request.Url.AbsoluteUri)
            ' Lowercased last segment of the path, extension included; only a segment exactly
            ' equal to "login" skips the driver check.
            CurrentPage = Path.GetFileName(url.LocalPath).ToLower()
            If CurrentPage <> "login" Then
                Dim driverId = SessionVars.DriverId(Session)

                If driverId > 0 Then
                    CurrentDriver = New DriverAccount(driverId)
                Else
                    ' Only the first unauthenticated URL is remembered, so later redirects do not
                    ' overwrite where login should return to.
                    If String.IsNullOrEmpty(SessionVars.PostLoginUrl(Session)) Then
                        SessionVars.PostLoginUrl(Session) = Request.Url.ToString
                    End If

                    ' Passing False keeps the response running instead of aborting the thread, so
                    ' execution continues and the PreLoad handler is still attached.
                    Response.Redirect("/Login2.aspx", False)
                End If

            End If
        Catch ex As Threading.ThreadAbortException
            ' The redirect to HTTPS ends the response
        Catch ex As Exception
            ' Other failures are logged, and the visitor is sent to the error page with the id the
            ' log call returned.
            Dim errId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try

        AddHandler Page.PreLoad, AddressOf master_Page_PreLoad
    End Sub

    Protected Sub master_Page_PreLoad(ByVal sender As Object, ByVal e As EventArgs)
        ' On a first GET the token and current user name are written into ViewState so the next
        ' postback carries them back.
        If Not IsPostBack Then
            ' Set Anti-XSRF token
            ViewState(AntiXsrfTokenKey) = Page.ViewStateUserKey
            ViewState(AntiXsrfUserNameKey) = If(Context.User.Identity.Name, String.Empty)
        Else
            ' Validate the Anti-XSRF token
            If DirectCast(ViewState(AntiXsrfTokenKey), String) <> _antiXsrfTokenValue OrElse DirectCast(ViewState(AntiXsrfUserNameKey), String) <> If(Context.User.Identity.Name, String.Empty) Then
                ' Raised when the posted ViewState token differs from this request's token, or
                ' when the signed-in user name has changed since the page was rendered.
                Throw New InvalidOperationException("Validation of Anti-XSRF token failed.")
            End If
        End If
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load


    End Sub

    ''' <summary>
    ''' Keeps the path and query string of the request and swaps only the scheme to https; the
    ''' redirect ends the response.
    ''' </summary>
    Private Sub _SecurePage()
        Dim serverName As String = Server.UrlEncode(Request.ServerVariables("SERVER_NAME"))
        Dim requestedUrl As String = Request.Url.PathAndQuery

        If (Not Request.IsSecureConnection) Then
            Response.Redirect("https://" + serverName + requestedUrl)
        End If
    End Sub


End Class

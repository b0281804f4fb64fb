' Guards the pages that use this master: on Init it can force HTTPS, records the lowercase file
' name of the request, and loads the driver account whose id is held in session. With no driver
' signed in, it remembers the requested URL as the post-login target and sends the browser to the
' login page. Other failures are logged and shown through the error page by id.
Imports Logic

Public Class DriverMaster2
    Inherits System.Web.UI.MasterPage

    Public Property CurrentDriver As DriverAccount
    Public Property CurrentPage As String
    Public Property CurrentClient As String

    Protected Sub Page_Init(sender As Object, e As System.EventArgs) Handles Me.Init
        Try
            ' Runs before the session lookup, so an insecure request is redirected before any
            ' account is loaded.
            If My.Settings.httpsOnly Then _SecurePage()
            Dim currenturi = New Uri(Request.Url.AbsoluteUri)
            ' For example, /Driver2/Dashboard2.aspx?x=1 gives dashboard2.aspx.
            Me.CurrentPage = IO.Path.GetFileName(currenturi.LocalPath).ToLower
            Dim driverId As Integer = SessionVars.DriverId(Session)
            ' A zero or negative id means no driver is signed in.
            If driverId > 0 Then
                Me.CurrentDriver = New DriverAccount(driverId)
            Else
                ' An existing target is kept, so visiting a second protected page does not
                ' overwrite where the driver first wanted to go.
                If String.IsNullOrEmpty(SessionVars.PostLoginUrl(Session)) Then
                    SessionVars.PostLoginUrl(Session) = Request.Url.ToString
                End If
                ' True ends the response here so the rest of the page lifecycle does not run.
                Response.Redirect("/Driver2/Login2.aspx", True)
            End If
        Catch ex As Threading.ThreadAbortException
            ' Redirects that end the response raise this exception; rethrowing it keeps it out of
            ' the error log below.
            Throw
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id, False)
        End Try
    End Sub

    Public Function GetClient() As String
        Return Me.CurrentClient
    End Function

    Private Sub btnDashboard_Click() Handles btnDashboard.Click
        Response.Redirect("/Driver2/Dashboard2.aspx", False)
    End Sub

    Private Sub btnLogout_Click() Handles btnLogout.Click
        Response.Redirect("/Driver2/Logout2.aspx", False)
    End Sub

    Private Sub _SecurePage()
        Dim serverName As String = Server.UrlEncode(Request.ServerVariables("SERVER_NAME"))
        Dim scriptName As String = Request.Url.PathAndQuery
        If Not Request.IsSecureConnection Then
            Response.Redirect("https://" & serverName & scriptName)
        End If
    End Sub

    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

End Class

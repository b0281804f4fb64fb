Option Strict On
Option Explicit On

Imports System.IO
Imports System.Security.Principal

Public Class DriverMaster
    Inherits System.Web.UI.MasterPage

    Public Property CurrentDriver As Logic.DriverAccount
    Public Property CurrentPage As String

    '' SESSION MANAGEMENT START
    Protected Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' Response.Redirect ends the request by throwing ThreadAbortException, so every redirect
        ' in this block lands in the catches below.
        Try
            ' VALIDATE SESSION VARIABLES STORED IN WEB SERVER MEMORY
            ' validate the request is coming in on HTTPS connection if required
            If My.Settings.httpsOnly = True Then
                ' This runs before the session check, so a driver without a session is moved to
                ' HTTPS first and the captured return URL is the HTTPS one.
                _SecurePage()
            End If
            ' save the current page for the benefit of the tab locations
            Dim url As System.Uri = New System.Uri(Request.Url.AbsoluteUri)
            ' For example, "/Driver/Dashboard.aspx?x=1" becomes "dashboard.aspx", lowercased so
            ' tab comparisons ignore case.
            CurrentPage = Path.GetFileName(url.LocalPath).ToLower
            ' driver login check
            Dim DriverId As Integer = SessionVars.DriverId(Session)
            If DriverId > 0 Then
                ' the driver id has been set during login processing
                CurrentDriver = New Logic.DriverAccount(DriverId)
            Else
                ' capture page for the post login redirect
                If String.IsNullOrEmpty(SessionVars.PostLoginUrl(Session)) Then
                    ' Set only when empty, so the first protected page requested is kept.
                    SessionVars.PostLoginUrl(Session) = Request.Url.ToString
                End If
                Response.Redirect("/Driver/CreateAccount.aspx")
            End If
        Catch eThread As System.Threading.ThreadAbortException
            ' A redirect is not an error, so it is not logged; the abort is raised again at the
            ' end of this catch.
        Catch eGen As Exception
            Dim logRecID = Logic.Error.Log(eGen)
            Response.Redirect("/Error.aspx?id=" & logRecID)
        End Try
    End Sub

    Private Sub btnDashboard_Click() Handles btnDashboard.Click
        Response.Redirect("/Driver/Dashboard.aspx")
    End Sub

    Private Sub btnLogout_Click() Handles btnLogout.Click
        Response.Redirect("/Driver/Logout.aspx")
    End Sub

    Private Sub _SecurePage()
        Dim Server As String = Me.Server.UrlEncode(Request.ServerVariables("SERVER_NAME"))
        Dim Context As String = Request.Url.PathAndQuery

        If Not Request.IsSecureConnection Then
            ' The port is not carried over, so the redirect goes to the default HTTPS port; the
            ' path and query are kept.
            Response.Redirect("https://" & Server & Context)
        End If

    End Sub
    '' SESSION MANAGEMENT END

End Class

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class Login
    Inherits System.Web.UI.Page


    Private Sub Me_Init(sender As Object, e As EventArgs) Handles Me.Init
        SessionVars.ClientId(Session) = 0
        ' Both ids are cleared on every request to this page, including postbacks, so opening it
        ' logs the driver out.
        SessionVars.DriverId(Session) = 0
        ' capture the referer before losing the variables...
        Dim referer = Logic.Conversion.ToString(Request.Params("r"))
        ' The stored target is replaced only when an r parameter is supplied.
        If referer.Length Then SessionVars.PostLoginUrl(Session) = referer
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SessionVars.PostLoginUrl(Session) = Nothing
        Response.Redirect("../")
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click, btnDefault.Click
        Dim success As Boolean = True
        Try
            Dim account As New Logic.DriverAccount(txtEmail.Text, txtPassword.Text)
            SessionVars.DriverId(Session) = account.id
        Catch eArg As ArgumentOutOfRangeException
            phInvalid.Visible = True
            txtPassword.Focus()
            success = False
        Catch eGen As Exception
            Dim id As Integer = Logic.Error.Log(eGen)
            success = False
            Response.Redirect("/Error.aspx?id=" & id)
        Finally
            ' A failed credential check clears success, which keeps the driver on this page
            ' with the message shown; an unexpected error also clears it and goes to the error page.
            If success Then Response.Redirect(_GetRedirectTarget())
        End Try
    End Sub

    Private Function _GetRedirectTarget() As String
        Dim canRedirect As Func(Of String, Boolean) = Function(other)
                                                          ' not all browsers use a fully qualified HTTP(S) reference for the r parameter
                                                          If Not New Uri(other, UriKind.RelativeOrAbsolute).IsAbsoluteUri Then other = My.Settings.baseUrl & other
                                                          ' Only the scheme, host and port are compared. A
                                                          ' target on http fails when the request came in on
                                                          ' https.
                                                          Return Uri.Compare(Request.Url, New Uri(other), UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal) = 0
                                                      End Function
        ' return the value from the session variable or go to the default location
        Dim target As String = SessionVars.PostLoginUrl(Session)
        ' The target is cleared before it is used, so it applies to one login only.
        SessionVars.PostLoginUrl(Session) = ""
        If target.Length AndAlso canRedirect(target) Then
            Return target
        Else
            Return "Default.aspx"
        End If
    End Function

End Class

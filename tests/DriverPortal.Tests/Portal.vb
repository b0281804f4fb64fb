' Binds Browser to the driver portal and adds a sign-in step, so tests can open sessions on
' protected pages.
Imports System.Net

''' <summary>A browser session on the driver portal (http://localhost:8082, started by .ci/services.d/51-portal.sh).</summary>
Public Class Portal
    Inherits Browser
    Public Const BaseUrl As String = "http://localhost:8082"

    Public Sub New()
        MyBase.New(BaseUrl)
    End Sub

    ''' <summary>
    ''' Loads the login page before posting. A successful sign-in answers with a redirect; anything
    ''' else throws with the returned HTML.
    ''' </summary>
    Public Sub SignIn(email As String, password As String)
        [Get]("/Login2.aspx")
        Dim r = PostBack("/Login2.aspx", "btnLogin", {"txtEmail", email}, {"txtPassword", password})
        If r.StatusCode <> HttpStatusCode.Found Then Throw New InvalidOperationException("sign-in failed: " & Html)
    End Sub
End Class

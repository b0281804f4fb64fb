Imports System.Net

''' <summary>A browser session on the Web site (http://127.0.0.1:8081, started by .ci/services.d/50-web.sh).</summary>
Public Class Site
    Inherits Browser
    Public Const BaseUrl As String = "http://127.0.0.1:8081"

    Public Sub New()
        MyBase.New(BaseUrl)
    End Sub

    ''' <summary>Signs in at the client portal.</summary>
    Public Sub SignInClient(username As String, password As String)
        [Get]("/Client/Login.aspx")
        Dim r = PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", username}, {"txtPassword", password})
        If r.StatusCode <> HttpStatusCode.Found Then Throw New InvalidOperationException("sign-in failed: " & Html)
    End Sub
End Class

Imports System.Configuration

''' <summary>
''' An OAuth 2 provider (endpoints, client and the tokens it has handed out). The Google provider's
''' endpoints sit under the setting GoogleOAuthBaseUrl (default: the Google stand-in on 127.0.0.1:8093),
''' the client under GoogleOAuthClientId / GoogleOAuthClientSecret.
''' </summary>
Public Class OauthProvider
    Public Property AuthUri As String
    Public Property TokenUri As String
    Public Property UserInfoUri As String
    Public Property ClientId As String
    Public Property ClientSecret As String
    Public Property Scope As String
    Public Property RedirectUri As String = "http://127.0.0.1/oauth"
    Public Property AuthorizationCode As String
    Public Property AccessToken As String = ""
    Public Property RefreshToken As String = ""
    Public Property UserEmail As String = ""
    Public Property ExpiresAt As Date

    ''' <summary>Google sign-in for sending mail over SMTP (XOAUTH2).</summary>
    Public Shared Function CreateGoogleSmtpProvider() As OauthProvider
        Dim baseUrl = If(ConfigurationManager.AppSettings("GoogleOAuthBaseUrl"), "http://127.0.0.1:8093").TrimEnd("/"c)
        Return New OauthProvider With {
            .AuthUri = baseUrl & "/o/oauth2/v2/auth",
            .TokenUri = baseUrl & "/token",
            .UserInfoUri = baseUrl & "/oauth2/v3/userinfo",
            .ClientId = If(ConfigurationManager.AppSettings("GoogleOAuthClientId"), "local-client"),
            .ClientSecret = If(ConfigurationManager.AppSettings("GoogleOAuthClientSecret"), "local-secret"),
            .Scope = "https://mail.google.com/ email"}
    End Function
End Class

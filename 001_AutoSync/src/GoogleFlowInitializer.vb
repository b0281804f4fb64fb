Imports Google.Apis.Auth.OAuth2.Flows

'Google's sign-in flow with its servers taken from the settings (GoogleAuthUrl, GoogleTokenUrl, GoogleRevokeUrl).
Public Class GoogleFlowInitializer
    Inherits GoogleAuthorizationCodeFlow.Initializer

    Public Sub New()
        MyBase.New(My.Settings.GoogleAuthUrl, My.Settings.GoogleTokenUrl, My.Settings.GoogleRevokeUrl)
    End Sub
End Class

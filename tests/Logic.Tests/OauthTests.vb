Imports System.Net
Imports Xunit

''' <summary>The desktop OAuth flow against the Google stand-in on 127.0.0.1:8093.</summary>
Public Class OauthTests

    <Fact>
    Public Sub SignInGivesTokensThatAreCachedAndRefreshed()
        Dim user = "oauth" & Guid.NewGuid().ToString("N").Substring(0, 6) & "@example.test"
        Dim wrapper As New Logic.OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        wrapper.LoadTokenCache(user)
        Assert.True(wrapper.IsAccessTokenExpired)

        ' the sign-in page answers with a redirect carrying the authorization code
        Dim request = CType(WebRequest.Create(wrapper.GetFullAuthUri()), HttpWebRequest)
        request.AllowAutoRedirect = False
        Dim location As String
        Using response = CType(request.GetResponse(), HttpWebResponse)
            location = response.Headers("Location")
        End Using
        wrapper.Provider.AuthorizationCode = Web.HttpUtility.ParseQueryString(New Uri(location).Query)("code")
        wrapper.RequestAccessTokenAndUserEmail()
        Assert.Equal(user, wrapper.Provider.UserEmail)
        Assert.False(wrapper.IsAccessTokenExpired)
        Dim first = wrapper.Provider.AccessToken

        ' a second program run finds the tokens in the cache and renews the access token with the refresh token
        Dim later As New Logic.OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        later.LoadTokenCache(user)
        Assert.Equal(first, later.Provider.AccessToken)
        later.RefreshAccessToken()
        Assert.NotEqual(first, later.Provider.AccessToken)
        Assert.False(String.IsNullOrEmpty(later.Provider.RefreshToken))
    End Sub
End Class

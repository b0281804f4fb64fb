''' <summary>A mail sender's Google sign-in, done once through the sign-in stand-in and cached where SendAllEmails loads it
''' (linked into the test projects that run SendAllEmails).</summary>
Public Module SenderSignIn

    Public Sub SignIn(address As String)
        Dim wrapper As New Logic.OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        wrapper.Provider.UserEmail = address
        Dim request = CType(Net.WebRequest.Create(wrapper.GetFullAuthUri()), Net.HttpWebRequest)
        request.AllowAutoRedirect = False
        Using response = request.GetResponse()
            wrapper.Provider.AuthorizationCode = Uri.UnescapeDataString(Text.RegularExpressions.Regex.Match(response.Headers("Location"), "[?&]code=([^&]*)").Groups(1).Value)
        End Using
        wrapper.LoadTokenCache(address)
        wrapper.RequestAccessTokenAndUserEmail()
    End Sub

End Module

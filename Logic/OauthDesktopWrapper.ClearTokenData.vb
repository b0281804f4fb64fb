Partial Public Class OauthDesktopWrapper
    ''' <summary>Forgets the tokens of the loaded key: the provider's and the cache file's, so the next use signs in again.</summary>
    Public Sub ClearTokenData()
        Provider.AccessToken = ""
        Provider.RefreshToken = ""
        Provider.ExpiresAt = Nothing
        Dim key = If(String.IsNullOrEmpty(_cacheKey), Provider.UserEmail, _cacheKey)
        If Not String.IsNullOrEmpty(key) Then IO.File.Delete(_CachePath(key))
    End Sub
End Class

' Runs the token side of an OAuth 2 sign-in against the endpoints held by an OauthProvider, and
' stores the resulting tokens as JSON files. A caller loads the cache for a key and checks
' IsAccessTokenExpired. From there it either refreshes, or sends the user to GetFullAuthUri, sets
' the provider's AuthorizationCode, and exchanges that code with RequestAccessTokenAndUserEmail.
' Both token calls go through _RequestToken, which posts to the token endpoint, copies the answer
' into the provider, and rewrites the cache file. The provider object is the shared state, and
' _cacheKey picks the file, falling back to the user's address.
Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json
Imports System.Text

''' <summary>
''' Runs a provider's OAuth 2 flow for a desktop program and keeps its tokens between runs in a cache file
''' per key (the sender address) under the local application data folder.
''' </summary>
Public Class OauthDesktopWrapper
    Public ReadOnly Property Provider As OauthProvider
    ''' <summary>
    ''' Set by LoadTokenCache and by a completed sign-in. While it is empty, saves go under
    ''' Provider.UserEmail.
    ''' </summary>
    Private _cacheKey As String

    ''' <summary>
    ''' Used for both the token endpoint's answer and the user-info answer. Only email is read from
    ''' the user-info answer.
    ''' </summary>
    <DataContract>
    Private Class TokenResponse
        <DataMember(Name:="access_token")> Public access_token As String
        <DataMember(Name:="refresh_token")> Public refresh_token As String
        <DataMember(Name:="expires_in")> Public expires_in As Integer
        <DataMember(Name:="email")> Public email As String
    End Class

    ''' <summary>
    ''' The layout of the cache file. ExpiresAt is kept so that a reloaded access token counts as
    ''' valid only until its original expiry.
    ''' </summary>
    <DataContract>
    Private Class TokenCache
        <DataMember> Public AccessToken As String
        <DataMember> Public RefreshToken As String
        <DataMember> Public UserEmail As String
        <DataMember> Public ExpiresAt As Date
    End Class

    Public Sub New(provider As OauthProvider)
        Me.Provider = provider
    End Sub

    Private Function _CachePath(key As String) As String
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "OBDAVIO", "oauth")
        ' CreateDirectory does nothing when the folder already exists, so every path lookup also
        ' ensures the folder is there.
        Directory.CreateDirectory(folder)
        ' Each character that is invalid in a file name becomes an underscore, e.g. key "a/b"
        ' gives "a_b.json".
        Return Path.Combine(folder, String.Concat(key.Select(Function(c) If(Path.GetInvalidFileNameChars().Contains(c), "_"c, c))) & ".json")
    End Function

    ''' <summary>Loads the tokens saved for the key, if any.</summary>
    Public Sub LoadTokenCache(key As String)
        _cacheKey = key
        ' Uses the key as the address only when the provider has none, so a login_hint can be sent
        ' even without a cache file.
        If String.IsNullOrEmpty(Provider.UserEmail) Then Provider.UserEmail = key
        Dim file = _CachePath(key)
        ' With no file, the provider keeps its current tokens, and an ExpiresAt left at the Date
        ' default reads as expired.
        If Not IO.File.Exists(file) Then Return
        Dim cache = _Read(Of TokenCache)(IO.File.ReadAllBytes(file))
        Provider.AccessToken = If(cache.AccessToken, "")
        Provider.RefreshToken = If(cache.RefreshToken, "")
        ' The cached address takes precedence over the key, and a missing one falls back to the
        ' key.
        Provider.UserEmail = If(cache.UserEmail, key)
        Provider.ExpiresAt = cache.ExpiresAt
    End Sub

    Private Sub _SaveTokenCache()
        Dim key = If(String.IsNullOrEmpty(_cacheKey), Provider.UserEmail, _cacheKey)
        ' With neither a key nor an address there is no file name, so nothing is saved.
        If String.IsNullOrEmpty(key) Then Return
        Dim cache As New TokenCache With {.AccessToken = Provider.AccessToken, .RefreshToken = Provider.RefreshToken, .UserEmail = Provider.UserEmail, .ExpiresAt = Provider.ExpiresAt}
        Using stream As New MemoryStream()
            Dim serializer As New DataContractJsonSerializer(GetType(TokenCache))
            serializer.WriteObject(stream, cache)
            IO.File.WriteAllBytes(_CachePath(key), stream.ToArray())
        End Using
    End Sub

    Public ReadOnly Property IsAccessTokenExpired As Boolean
        Get
            ' Counts as expired exactly at ExpiresAt, with no margin.
            Return Date.Now >= Provider.ExpiresAt
        End Get
    End Property

    ''' <summary>The address of the provider's sign-in page for this client.</summary>
    Public Function GetFullAuthUri() As String
        ' Asks for offline access so the token answer can carry a refresh token. login_hint is
        ' added only when an address is known.
        Return Provider.AuthUri & "?response_type=code&access_type=offline" &
            "&client_id=" & Uri.EscapeDataString(Provider.ClientId) &
            "&redirect_uri=" & Uri.EscapeDataString(Provider.RedirectUri) &
            "&scope=" & Uri.EscapeDataString(Provider.Scope) &
            If(String.IsNullOrEmpty(Provider.UserEmail), "", "&login_hint=" & Uri.EscapeDataString(Provider.UserEmail))
    End Function

    ''' <summary>Gets a new access token with the refresh token.</summary>
    Public Sub RefreshAccessToken()
        _RequestToken(New NameValueCollection From {
            {"grant_type", "refresh_token"}, {"refresh_token", Provider.RefreshToken}})
    End Sub

    ''' <summary>Trades the authorization code from the sign-in page for tokens and reads the user's address.</summary>
    Public Sub RequestAccessTokenAndUserEmail()
        ' The code and redirect_uri must match what the sign-in page from GetFullAuthUri used.
        _RequestToken(New NameValueCollection From {
            {"grant_type", "authorization_code"}, {"code", Provider.AuthorizationCode}, {"redirect_uri", Provider.RedirectUri}})
        Using client As New WebClient()
            ' Calls the user-info endpoint with the access token that was just obtained.
            client.Headers(HttpRequestHeader.Authorization) = "Bearer " & Provider.AccessToken
            Dim info = _Read(Of TokenResponse)(client.DownloadData(Provider.UserInfoUri))
            If Not String.IsNullOrEmpty(info.email) Then Provider.UserEmail = info.email
        End Using
        _cacheKey = Provider.UserEmail ' the signed-in account's tokens, where a sender's are loaded (SendAllEmails)
        ' A second save, now under the account's address. The save inside _RequestToken went to
        ' whatever key was set before.
        _SaveTokenCache()
    End Sub

    Private Sub _RequestToken(values As NameValueCollection)
        ' Appends the client credentials to the caller's collection, which is changed in place.
        values.Add("client_id", Provider.ClientId)
        values.Add("client_secret", Provider.ClientSecret)
        Using client As New WebClient()
            ' WebClient throws on an error status before anything is assigned, so the provider and
            ' the cache stay as they were.
            Dim response = _Read(Of TokenResponse)(client.UploadValues(Provider.TokenUri, "POST", values))
            Provider.AccessToken = If(response.access_token, "")
            ' A refresh answer often has no new refresh token, so the old one is kept.
            If Not String.IsNullOrEmpty(response.refresh_token) Then Provider.RefreshToken = response.refresh_token
            ' For example, expires_in 3600 received at 10:00 gives 11:00. A missing value reads as
            ' 0 and makes the token expire at once.
            Provider.ExpiresAt = Date.Now.AddSeconds(response.expires_in)
        End Using
        _SaveTokenCache()
    End Sub

    ''' <summary>
    ''' Deserializes JSON bytes into T by data contract. Members absent from the JSON keep their
    ''' defaults.
    ''' </summary>
    Private Shared Function _Read(Of T)(data As Byte()) As T
        Using stream As New MemoryStream(data)
            Return CType(New DataContractJsonSerializer(GetType(T)).ReadObject(stream), T)
        End Using
    End Function
End Class

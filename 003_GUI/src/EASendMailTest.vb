' A Windows Forms test screen sends a one-line test message through an SMTP server, authenticating
' with OAuth XOAUTH2 as one of several fixed accounts. Each send button creates a fresh
' OauthDesktopWrapper for a Google SMTP provider, loads that account's token cache, and calls
' _doOauth so a usable access token exists. Only then do _createSmtpServer and _createMail read
' the token and user email from the wrapper's provider. The matching clear buttons load the same
' account's cache and call ClearTokenData, so the next send for that account goes through the
' interactive login. Every helper reads the shared _oauthWrapper field, so a handler must replace
' it before calling them.
Imports EASendMail
Imports Logic


Public Class EASendMailTest
    ''' <summary>
    ''' Reassigned on every button click; _doOauth, _createSmtpServer and _createMail all read it
    ''' without checking for Nothing.
    ''' </summary>
    Private _oauthWrapper As OauthDesktopWrapper = Nothing
    ''' <summary>
    ''' AppSettings returns Nothing for a missing key, and the two-argument If then falls back to
    ''' the loopback address.
    ''' </summary>
    Private ServerHost As String = If(Configuration.ConfigurationManager.AppSettings("GmailSmtpServer"), "127.0.0.1")

    ''' <summary>
    ''' Sends as one fixed account; any exception from token loading, login or sending is caught
    ''' below and shown in a message box instead of propagating.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            Dim UserEmail = "support@company.example"
            _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
            _oauthWrapper.LoadTokenCache(UserEmail)

            ' Must run before _createSmtpServer, which copies the provider's access token and user
            ' email into the server credentials.
            _doOauth()

            ' Start to send email via Gmail SMTP service
            Dim oSmtp As New SmtpClient()
            Dim oServer As SmtpServer = _createSmtpServer()
            Dim oMail As SmtpMail = _createMail(UserEmail)

            oSmtp.SendMail(oServer, oMail)
            ' CurrentSmtpServer names the server the client used for this send.
            MessageBox.Show(String.Format("The message was sent to {0} successfully!", oSmtp.CurrentSmtpServer.Server))
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Has three outcomes: a cached, unexpired token is kept as is; an expired one is refreshed;
    ''' with no token, or a failed refresh, the login dialog runs and a new token and user email are
    ''' requested.
    ''' </summary>
    Private Sub _doOauth()
        ' There is an access token in the cache 
        If (Not String.IsNullOrEmpty(_oauthWrapper.Provider.AccessToken)) Then
            ' The access token is not expired, use the exist access token
            If (Not _oauthWrapper.IsAccessTokenExpired And _oauthWrapper.Provider.AccessToken <> "") Then
                Return
            End If

            ' A refresh that throws is only reported; control then leaves this If and falls
            ' through to the interactive login below.
            Try
                ' The access token is expired, use the refresh token to request one
                _oauthWrapper.RefreshAccessToken()
                Return
            Catch ex As System.Exception
                ' Failed to refresh access token, get a new access token 
                MessageBox.Show("Failed to refresh access token, try to get a new access token ...")
            End Try
        End If

        'We need to get access token, try to oauth without login hint to type a new user email address
        Using oauthForm As FormOauth = New FormOauth()
            ' The dialog gets the same wrapper instance, so the login it completes applies to the
            ' token request that follows.
            oauthForm.OauthWrapper = _oauthWrapper
            oauthForm.StartPosition = FormStartPosition.CenterParent
            oauthForm.ShowDialog()

            ' Once the modal dialog has closed, this process's main window handle is passed to
            ' BrowserUi.SetForegroundWindow.
            Dim thisProc As Process = Process.GetCurrentProcess()
            Dim hWnd As IntPtr = thisProc.MainWindowHandle
            BrowserUi.SetForegroundWindow(hWnd)
        End Using

        ' request access token and user email
        _oauthWrapper.RequestAccessTokenAndUserEmail()
    End Sub

    ''' <summary>
    ''' Builds the SMTP server settings from app settings plus the token and user email that
    ''' _doOauth left on the provider.
    ''' </summary>
    Private Function _createSmtpServer() As SmtpServer

        Dim oServer As New SmtpServer(ServerHost)

        ' You can change the server or create your own server if you know the server address
        If (oServer.Server.Length = 0) Then
            oServer.Server = ServerHost
        End If

        ' The port defaults to 2525 when the key is missing; CInt throws on a non-numeric value,
        ' and the calling handler's Catch reports it.
        oServer.Port = CInt(If(Configuration.ConfigurationManager.AppSettings("GmailSmtpPort"), "2525"))
        oServer.ConnectType = EASendMail.SmtpConnectType.ConnectSSLAuto
        ' With XOAUTH2 the access token is sent in place of a password, which is why Password
        ' holds the token below.
        oServer.AuthType = EASendMail.SmtpAuthType.AuthXOAUTH2
        oServer.Protocol = EASendMail.ServerProtocol.Smtp

        ' Gmail OAUTH user must be full email address
        oServer.User = _oauthWrapper.Provider.UserEmail

        ' Set replaced access token for SMTP AUTH XOAUTH2 authentication
        oServer.Password = _oauthWrapper.Provider.AccessToken

        Return (oServer)
    End Function

    ''' <summary>
    ''' Builds the message. The SMTP login is the provider's user email, so that address must be the
    ''' sender.
    ''' </summary>
    Private Function _createMail(EmailFrom As String) As SmtpMail

        Dim oMail As New SmtpMail("YOUR-EASENDMAIL-LICENSE-CODE")
        Dim MailBody As String = "test"

        oMail.From = EmailFrom

        ' Compared case-insensitively: if the requested sender and the authenticated user differ,
        ' the requested address moves to Reply-To and the authenticated one becomes From; if they
        ' match apart from case, nothing changes.
        If (String.Compare(oMail.From.Address, _oauthWrapper.Provider.UserEmail, True) <> 0) Then

            oMail.ReplyTo = oMail.From
            oMail.From = _oauthWrapper.Provider.UserEmail
        End If

        oMail.To = "recipient@sample.example"

        oMail.Subject = "test"

        ' The body is imported as HTML, with the executable's path as the base for resolving local
        ' pictures.
        oMail.ImportHtml(MailBody, Application.ExecutablePath, ImportHtmlBodyOptions.ImportLocalPictures)

        Return (oMail)
    End Function

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try
            Dim UserEmail = "alerts@company.example"
            _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
            _oauthWrapper.LoadTokenCache(UserEmail)

            _doOauth()

            ' Start to send email via Gmail SMTP service
            Dim oSmtp As New SmtpClient()
            Dim oServer As SmtpServer = _createSmtpServer()
            Dim oMail As SmtpMail = _createMail(UserEmail)

            oSmtp.SendMail(oServer, oMail)
            MessageBox.Show(String.Format("The message was sent to {0} successfully!", oSmtp.CurrentSmtpServer.Server))
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            Dim UserEmail = "garvinex@company.example"
            _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
            _oauthWrapper.LoadTokenCache(UserEmail)

            _doOauth()

            ' Start to send email via Gmail SMTP service
            Dim oSmtp As New SmtpClient()
            Dim oServer As SmtpServer = _createSmtpServer()
            Dim oMail As SmtpMail = _createMail(UserEmail)

            oSmtp.SendMail(oServer, oMail)
            MessageBox.Show(String.Format("The message was sent to {0} successfully!", oSmtp.CurrentSmtpServer.Server))
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears one account's cached tokens; loading the cache first makes ClearTokenData act on that
    ''' account's data.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim UserEmail = "alerts@company.example"
        _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        _oauthWrapper.LoadTokenCache(UserEmail)
        _oauthWrapper.ClearTokenData()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim UserEmail = "support@company.example"
        _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        _oauthWrapper.LoadTokenCache(UserEmail)
        _oauthWrapper.ClearTokenData()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim UserEmail = "garvinex@company.example"
        _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        _oauthWrapper.LoadTokenCache(UserEmail)
        _oauthWrapper.ClearTokenData()
    End Sub

    ''' <summary>
    ''' Follows the same send flow as the other send buttons, only with a different fixed account.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Dim UserEmail = "employmentverifications@company.example"
            _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
            _oauthWrapper.LoadTokenCache(UserEmail)

            _doOauth()

            ' Start to send email via Gmail SMTP service
            Dim oSmtp As New SmtpClient()
            Dim oServer As SmtpServer = _createSmtpServer()
            Dim oMail As SmtpMail = _createMail(UserEmail)

            oSmtp.SendMail(oServer, oMail)
            MessageBox.Show(String.Format("The message was sent to {0} successfully!", oSmtp.CurrentSmtpServer.Server))
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim UserEmail = "employmentverifications@company.example"
        _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        _oauthWrapper.LoadTokenCache(UserEmail)
        _oauthWrapper.ClearTokenData()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Try
            Dim UserEmail = "alerts2@company.example"
            _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
            _oauthWrapper.LoadTokenCache(UserEmail)

            _doOauth()

            ' Start to send email via Gmail SMTP service
            Dim oSmtp As New SmtpClient()
            Dim oServer As SmtpServer = _createSmtpServer()
            Dim oMail As SmtpMail = _createMail(UserEmail)

            oSmtp.SendMail(oServer, oMail)
            MessageBox.Show(String.Format("The message was sent to {0} successfully!", oSmtp.CurrentSmtpServer.Server))
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim UserEmail = "alerts2@company.example"
        _oauthWrapper = New OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        _oauthWrapper.LoadTokenCache(UserEmail)
        _oauthWrapper.ClearTokenData()
    End Sub

    ''' <summary>
    ''' The designer call must run first so the buttons these handlers are wired to exist.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
End Class

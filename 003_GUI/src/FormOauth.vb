Imports System.Net
Imports Logic

''' <summary>
''' The sign-in window of the OAuth flow: the user names the account, the provider's sign-in page is asked for it, and the
''' authorization code that the page sends back to the redirect address is kept on the provider (OK); Cancel leaves it.
''' </summary>
Public Class FormOauth
    Inherits Form

    Public Property OauthWrapper As OauthDesktopWrapper
    Friend txtEmail As New TextBox With {.Location = New Point(110, 12), .Width = 250}
    Friend WithEvents btnSignIn As New Button With {.Text = "Sign In", .Location = New Point(204, 44)}
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .Location = New Point(285, 44)}

    Public Sub New()
        Text = "Sign In"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(374, 80)
        Controls.Add(New Label With {.Text = "Account email:", .AutoSize = True, .Location = New Point(12, 15)})
        Controls.AddRange({txtEmail, btnSignIn, btnCancel})
        AcceptButton = btnSignIn
        CancelButton = btnCancel
    End Sub

    Private Sub FormOauth_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtEmail.Text = OauthWrapper.Provider.UserEmail
    End Sub

    Private Sub btnSignIn_Click(sender As Object, e As EventArgs) Handles btnSignIn.Click
        Try
            OauthWrapper.Provider.UserEmail = txtEmail.Text.Trim()
            Dim request = CType(WebRequest.Create(OauthWrapper.GetFullAuthUri()), HttpWebRequest)
            request.AllowAutoRedirect = False
            Using response = CType(request.GetResponse(), HttpWebResponse)
                Dim location = response.Headers(HttpResponseHeader.Location)
                If location Is Nothing OrElse Not location.StartsWith(OauthWrapper.Provider.RedirectUri) Then Throw New WebException("The sign-in page did not send the user back.")
                Dim query = Web.HttpUtility.ParseQueryString(New Uri(location).Query)
                If String.IsNullOrEmpty(query("code")) Then Throw New WebException("Sign-in refused: " & query("error"))
                OauthWrapper.Provider.AuthorizationCode = query("code")
            End Using
            DialogResult = DialogResult.OK
        Catch ex As WebException
            MessageBox.Show(ex.Message, "Sign In")
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub
End Class

''' <summary>The maker's browser helper: brings the program's window that a handle names to the front.</summary>
Public Class BrowserUi
    Public Shared Function SetForegroundWindow(hWnd As IntPtr) As Boolean
        Dim frm = TryCast(Control.FromHandle(hWnd), Form)
        If frm Is Nothing Then Return False
        frm.Activate()
        Return True
    End Function
End Class

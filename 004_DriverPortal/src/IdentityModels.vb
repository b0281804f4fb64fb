' Sets up ASP.NET Identity over Entity Framework. The user type builds cookie claims identities
' through the user manager. The context binds Identity's tables to the "DefaultConnection"
' connection string. A helper class reads account-flow values from query strings, builds absolute
' confirmation and reset links, and replaces any non-local returnUrl with the site root.
Imports System.Security
Imports System.Web
Imports Microsoft.AspNet.Identity
Imports Microsoft.AspNet.Identity.EntityFramework
Public Class ApplicationUser
    Inherits IdentityUser

    Public Function GenerateUserIdentity(ByVal manager As ApplicationUserManager) As Claims.ClaimsIdentity
        ' Note the authenticationType must match the one defined in ConfigureAuth
        Return manager.CreateIdentity(Me, "ApplicationCookie")
    End Function

    ''' <summary>
    ''' Shadows hides the base member of the same name; the identity is built synchronously and
    ''' wrapped in an already completed Task.
    ''' </summary>
    Public Shadows Function GenerateUserIdentityAsync(ByVal manager As ApplicationUserManager) As Task(Of Claims.ClaimsIdentity)
        Return Task.FromResult(GenerateUserIdentity(manager))
    End Function

End Class

Public Class ApplicationDbContext
    Inherits IdentityDbContext(Of ApplicationUser)
    Public Sub New()
        ' Passing throwIfV1Schema as False skips the check that fails on a database still laid out
        ' in the Identity 1.0 schema.
        MyBase.New("DefaultConnection", throwIfV1Schema:=False)
    End Sub

    ''' <summary>
    ''' Each call returns a fresh context that the caller must dispose.
    ''' </summary>
    Public Shared Function Create() As ApplicationDbContext
        Return New ApplicationDbContext()
    End Function
End Class

Public Class IdentityHelper
    ' Used for XSRF when linking external logins
    Public Const XsrfKey As String = "xsrfKey"

    Public Const ProviderNameKey As String = "providerName"
    Public Shared Function GetProviderNameFromRequest(request As HttpRequest) As String
        Return request.QueryString(ProviderNameKey)
    End Function

    Public Const CodeKey As String = "code"
    Public Shared Function GetCodeFromRequest(request As HttpRequest) As String
        Return request.QueryString(CodeKey)
    End Function

    Public Const UserIdKey As String = "userId"
    Public Shared Function GetUserIdFromRequest(request As HttpRequest) As String
        ' QueryString has already decoded the value once, so this is a second decode: a raw
        ' "%2540" arrives as "%40" and ends up as "@".
        Return HttpUtility.UrlDecode(request.QueryString(UserIdKey))
    End Function

    Public Shared Function GetResetPasswordRedirectUrl(code As String, request As HttpRequest) As String
        ' UrlEncode turns "+" in the code into "%2b" so it survives the query string. The path is
        ' resolved against the current request URL, so the link keeps that request's scheme, host
        ' and port.
        Dim absoluteUri = "/Account/ResetPassword?code=" & HttpUtility.UrlEncode(code)
        Return New Uri(request.Url, absoluteUri).AbsoluteUri.ToString()
    End Function

    Public Shared Function GetUserConfirmationRedirectUrl(code As String, userId As String, request As HttpRequest) As String
        Dim absoluteUri = "/Account/Confirm?code=" & HttpUtility.UrlEncode(code) & "&userId=" & HttpUtility.UrlEncode(userId)
        Return New Uri(request.Url, absoluteUri).AbsoluteUri.ToString()
    End Function

    Private Shared Function IsLocalUrl(url As String) As Boolean
        Return Not String.IsNullOrEmpty(url) AndAlso ((url(0) = "/"c AndAlso (url.Length = 1 OrElse (url(1) <> "/"c AndAlso url(1) <> "\"c))) OrElse (url.Length > 1 AndAlso url(0) = "~"c AndAlso url(1) = "/"c))
    End Function

    Public Shared Sub RedirectToReturnUrl(returnUrl As String, response As HttpResponse)
        ' Either an empty value or a non-local one sends the browser to the application root.
        If Not String.IsNullOrEmpty(returnUrl) AndAlso IsLocalUrl(returnUrl) Then
            response.Redirect(returnUrl)
        Else
            response.Redirect("~/")
        End If
    End Sub
End Class

Public Class CreateAccount_Success
    Inherits System.Web.UI.Page

    Protected Sub Page_Load() Handles Me.Load

        If SessionVars.DriverId(Session) = 0 Then
            Exit Sub
        End If

        Dim sUrl As String = SessionVars.PostLoginUrl(Session)

        ' PostLoginUrl is only valid once.
        SessionVars.PostLoginUrl(Session) = ""

        If sUrl.Length Then
            If _IsSameOrigin(sUrl) Then
                Response.Redirect(sUrl)
            End If
            ' If post url is from another host, then don't use it.
        End If
    End Sub

    ' Helper - same origin check for two urls.
    Private Function _IsSameOrigin(other As String) As Boolean
        Dim u As Uri = Nothing
        If Not Uri.TryCreate(other, UriKind.RelativeOrAbsolute, u) Then Return False
        If Not u.IsAbsoluteUri Then
            ' Uri class is super-picky. No way to define a relative Uri for
            ' purposes of comparisons. Prepending a well-known site for this purpose.
            other = My.Settings.baseUrl & other
            If Not Uri.TryCreate(other, UriKind.Absolute, u) Then Return False
        End If
        Return Uri.Compare(Request.Url, u, UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal) = 0
    End Function
End Class

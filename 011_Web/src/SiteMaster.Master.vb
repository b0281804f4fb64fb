' Records the requested page's file name in lower case for the pages that use this master, after
' optionally forcing HTTPS.
Partial Public Class SiteMaster
	Inherits System.Web.UI.MasterPage
    Public Property CurrentPage As String
	Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
		Try
			If My.Settings.httpsOnly Then _SecurePage()
			Dim u As Uri = New Uri(Request.Url.AbsoluteUri)
			CurrentPage = System.IO.Path.GetFileName(u.LocalPath).ToLower()
		Catch ex As Threading.ThreadAbortException
		Catch ex As Exception
			Dim id As Integer = Logic.Error.Log(ex)
			Response.Redirect("/Error.aspx?id=" & id)
		End Try
	End Sub

	Private Sub _SecurePage()
		Dim url As String = Server.UrlEncode(Request.ServerVariables("SERVER_NAME"))
		Dim path As String = Request.Url.PathAndQuery
		' Plain HTTP requests are redirected to the same host, path and query over https; the port
		' is not carried over.
		If Not Request.IsSecureConnection Then
			Response.Redirect("https://" & url & path)
		End If
	End Sub
End Class

' Stands in for Microsoft.AspNet.FriendlyUrls (NuGet, not served here): the mobile/desktop view switch only.
' EnableFriendlyUrls maps the switch route "AspNet.FriendlyUrls.SwitchView"; the chosen view is kept in a cookie
' and IsMobileView reads it, else the browser's own capability. Extension-less page URLs are not mapped.
Imports System.Web
Imports System.Web.Routing

Namespace Microsoft.AspNet.FriendlyUrls

    Public Enum RedirectMode
        Off
        Temporary
        Permanent
    End Enum

    Public Class FriendlyUrlSettings
        Public Property AutoRedirectMode As RedirectMode = RedirectMode.Off
    End Class

    Public Module FriendlyUrlsRouteCollectionExtensions
        Friend Const ViewCookie As String = "__FriendlyUrls_View"

        <System.Runtime.CompilerServices.Extension()>
        Public Sub EnableFriendlyUrls(routes As RouteCollection, settings As FriendlyUrlSettings)
            routes.Add("AspNet.FriendlyUrls.SwitchView", New Route("__FriendlyUrls_SwitchView/{view}", New SwitchViewRouteHandler()))
        End Sub
    End Module

    ''' <summary>Keeps the requested view ("Mobile"/"Desktop") and goes back to ReturnUrl.</summary>
    Friend Class SwitchViewRouteHandler
        Implements IRouteHandler, IHttpHandler

        Private _view As String

        Public Function GetHttpHandler(requestContext As RequestContext) As IHttpHandler Implements IRouteHandler.GetHttpHandler
            Return New SwitchViewRouteHandler() With {._view = CStr(requestContext.RouteData.Values("view"))}
        End Function

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return False
            End Get
        End Property

        Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            context.Response.Cookies.Set(New HttpCookie(FriendlyUrlsRouteCollectionExtensions.ViewCookie, _view))
            Dim back = context.Request.QueryString("ReturnUrl")
            context.Response.Redirect(If(String.IsNullOrEmpty(back) OrElse Not back.StartsWith("/"), "/", back), False)
        End Sub
    End Class
End Namespace

Namespace Microsoft.AspNet.FriendlyUrls.Resolvers

    Public Class WebFormsFriendlyUrlResolver
        Public Shared Function IsMobileView(httpContext As HttpContextBase) As Boolean
            Dim chosen = httpContext.Request.Cookies(FriendlyUrlsRouteCollectionExtensions.ViewCookie)
            If chosen IsNot Nothing Then Return String.Equals(chosen.Value, "Mobile", StringComparison.OrdinalIgnoreCase)
            Return httpContext.Request.Browser IsNot Nothing AndAlso httpContext.Request.Browser.IsMobileDevice
        End Function
    End Class
End Namespace

' Works out whether the current request is served the mobile or desktop view and builds a link
' that switches to the other one. Page_Load fills the three properties once per request. The link
' uses the FriendlyUrls SwitchView route and carries the current raw URL so the switch can return
' the visitor to the same page.
Imports System
Imports System.Web
Imports System.Web.UI
Imports Microsoft.AspNet.FriendlyUrls
Imports Microsoft.AspNet.FriendlyUrls.Resolvers


Public Class ViewSwitcher
    Inherits UserControl

    Private m_CurrentView As String
    Private m_AlternateView As String
    Private m_SwitchUrl As String

    ''' <summary>
    ''' Setters are private, so these values change only in Page_Load.
    ''' </summary>
    Protected Property CurrentView() As String
        Get
            Return m_CurrentView
        End Get
        Private Set(value As String)
            m_CurrentView = value
        End Set
    End Property

    Protected Property AlternateView() As String
        Get
            Return m_AlternateView
        End Get
        Private Set(value As String)
            m_AlternateView = value
        End Set
    End Property

    Protected Property SwitchUrl() As String
        Get
            Return m_SwitchUrl
        End Get
        Private Set(value As String)
            m_SwitchUrl = value
        End Set
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        Dim isMobileView As Boolean = WebFormsFriendlyUrlResolver.IsMobileView(New HttpContextWrapper(Me.Context))
        CurrentView = If(isMobileView, "Mobile", "Desktop")
        AlternateView = If(isMobileView, "Desktop", "Mobile")

        ' On a desktop request AlternateView is "Mobile", so the route gets view=Mobile. The raw
        ' URL is then encoded, with slashes turned into %2f, and appended as ReturnUrl.
        Dim url As String = Me.GetRouteUrl("AspNet.FriendlyUrls.SwitchView", New With {.view = AlternateView})
        url += "?ReturnUrl=" + HttpUtility.UrlEncode(Request.RawUrl)
        SwitchUrl = url
    End Sub
End Class

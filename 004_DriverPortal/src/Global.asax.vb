' Runs once at application start. It registers the Web API and page routes, then chooses the
' shared database connection string from a setting.
Imports System.Web
Imports System.Web.Http
Imports System.Web.Optimization
Imports System.Web.Routing
Imports Logic

Public Class Global_asax
	Inherits HttpApplication

	''' <summary>Executes once, the first time a user accesses an ASPX page.</summary>
	Sub Application_Start(sender As Object, e As EventArgs)
		GlobalConfiguration.Configure(AddressOf WebApiConfig.Register)
		' Matches "api/drivers" as well as "api/drivers/7", because id is optional.
		RouteTable.Routes.MapHttpRoute("DefaultApi2", "api/{controller}/{id}", New With {.id = RouteParameter.Optional})
		RouteConfig.RegisterRoutes(RouteTable.Routes)
		' An exact, case-sensitive string match, so "true" or any other value selects the live
		' database.
		If My.Settings.IsTestDB = "True" Then
			Database.IsTestDB = True
			Database.ConnectionString = Database.CSTest
		Else
			Database.IsTestDB = False
			Database.ConnectionString = Database.CSLive
		End If
	End Sub

End Class

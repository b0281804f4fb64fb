Imports System.Web.SessionState

Public Class Global_asax
    Inherits System.Web.HttpApplication

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        'Fires when the application is started
        If My.Settings.IsTestDB = "True" Then
            Logic.Database.IsTestDB = True
            Logic.Database.ConnectionString = Logic.Database.CSTest
        Else
            Logic.Database.IsTestDB = False
            Logic.Database.ConnectionString = Logic.Database.CSLive
        End If
		' fix for jquery warnings on aspx.net website
		' //stackoverflow.com/questions/49024080/aspx-net-default-masterpage-modified-when-running-from-vs2017
		' (Mono's System.Web.Extensions has no ScriptResourceDefinition; nothing here uses the
		' jQuery mapping, so it is left out.)
    End Sub
    Public UploadFile01 As String = ""
    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        'Fires when an application error is raised
    End Sub


End Class

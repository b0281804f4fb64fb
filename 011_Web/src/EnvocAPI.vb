Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

Namespace Global.EnvocAPI

    ''' <summary>
    ''' The Envoc license-monitoring REST API as the web part calls it (the same vendor API as 001_AutoSync's EnvocApi,
    ''' which lives in that program): webhook subscriptions and the notifications they post. The address is
    ''' My.Settings.EnvocApiUrl.
    ''' </summary>
    Public Class Api
        Private ReadOnly _apiKey As String

        Public Sub New(apiKey As String)
            _apiKey = apiKey
        End Sub

        Public Function getWebhooks(Optional page As Integer = 1) As String
            Return Send("GET", "webhooks?page=" & page)
        End Function

        Public Function addWebhook(addWebhookRequest As AddWebhookRequest) As String
            Return Send("POST", "webhooks", JsonConvert.SerializeObject(addWebhookRequest))
        End Function

        Public Function deleteWebhook(webhookId As Integer) As String
            Return Send("DELETE", "webhooks/" & webhookId)
        End Function

        Private Function Send(method As String, endpointAndQuery As String, Optional payload As String = "") As String
            Dim req = CType(WebRequest.Create(Global.Web.My.MySettings.Default.EnvocApiUrl & endpointAndQuery), HttpWebRequest)
            req.Accept = "application/json"
            req.ContentType = "application/json"
            req.Method = method
            req.Headers.Add("Authorization", _apiKey)
            If payload.Length > 0 Then
                Using sw As New StreamWriter(req.GetRequestStream)
                    sw.Write(payload)
                End Using
            End If
            Dim resp As HttpWebResponse
            Try
                resp = CType(req.GetResponse(), HttpWebResponse)
            Catch e As WebException When e.Response IsNot Nothing
                resp = CType(e.Response, HttpWebResponse)
            End Try
            Using sr As New StreamReader(resp.GetResponseStream)
                Return sr.ReadToEnd()
            End Using
        End Function

        Public Class AddWebhookRequest
            Public Property name As String
            Public Property targetUrl As String
            Public Property contentType As String
            Public Property [event] As String
        End Class

        ''' <summary>What Envoc posts to the webhook when a monitored driver is flagged.</summary>
        Public Class WebhookNotification
            Public Property [event] As String
            Public Property description As String
            Public Property driversLicenseNumber As String
            Public Property state As String
        End Class
    End Class
End Namespace

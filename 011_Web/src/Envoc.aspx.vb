' Serves both as the endpoint that receives webhook notifications from the external
' driver-monitoring API and as a session-protected proxy for managing those webhooks through
' EnvocApi. Requests without a command are treated as notifications: the raw body is logged to
' EnvocLog, parsed, matched to drivers by license number and turned into a queued support email.
' Requests with a command require a client id in the session, then list, register or delete
' webhooks and write the API's reply as the response text.
Imports Newtonsoft.Json
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports Logic
Imports System.Data.SqlClient

Public Class Envoc
    Inherits System.Web.UI.Page

    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' With no declared return type this returns Object, either the raw query-string text or def,
    ''' and callers rely on late-bound conversion: page=3 yields "3", converted to Integer 3 for
    ''' GetWebhooks, while page=abc fails to convert.
    ''' </summary>
    Private Function _get(Of T)(name As String, def As T)
        If Request.QueryString(name) Is Nothing Then
            Return def
        Else
             Return Request.QueryString(name)
        End If
    End Function

    Protected Sub Page_Load() Handles Me.Load
        ' This setting is process-wide, so the EnvocApi calls below negotiate TLS 1.2.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim responseText As String

        ' VB compares Nothing as an empty string here, so both a missing command and "command="
        ' skip the session check and fall through to notification parsing.
        If Request.QueryString("command") <> Nothing AndAlso SessionVars.ClientId(Session) = 0 Then
            Throw New HttpException(401, "Unauthorized")
        End If

        Select Case Request.QueryString("command")
            Case "get_webhooks"
                responseText = GetWebhooks(_get("page", 1))

            Case "add_webhook"
                responseText = AddWebhook(_get("name", ""),_get("event",""))

            Case "delete_webhook"
                responseText = DeleteWebhook(_get("webhookId",0))

            Case Else
                If (Request.QueryString("command") = Nothing) Then
                    ' Notifications are posted by the remote service and carry no session, which
                    ' is why this branch is reached without a client id.
                    responseText = ParseNotification()
                Else
                    Throw New HttpException(400, "Bad Request")
                End If


        End Select

        Response.Clear()
        Response.Write(responseText)
        ' Response.End stops the page, so only the text written above reaches the caller.
        Response.End()
    End Sub

    Private Function GetWebhooks(page As Integer) As String
        Dim api As New EnvocApi
        Return api.getWebhooks(page)
    End Function

    Private Function AddWebhook(name As String, ByVal [event] As String) As String
        Dim api As New EnvocApi
        Return api.addWebhook(New EnvocApi.AddWebhookRequest() With {
            .name = name,
            .targetUrl = My.MySettings.Default.baseUrl & "Services/Envoc.aspx",
            .contentType = "application/json",
            .event = [event]
        })
    End Function

    Private Function DeleteWebhook(webhookId As Integer) As String
        Dim api As New EnvocApi
        Return api.deleteWebhook(webhookId)
    End Function

    Private Function ParseNotification() As String
        Dim ReqBody As String
        Dim Notification As EnvocApi.GetWebhookRequestsResponse.Data_.WebhookRequest.Payload_

        Using inStream As Stream = Request.InputStream
            Using reader As StreamReader = New StreamReader(inStream)
                ' The body is read in full first so that it can be logged exactly as received.
                ReqBody = reader.ReadToEnd()
            End Using
        End Using

        Using cn As New SqlConnection(Database.ConnectionString)
            Call cn.Open()
            ' Logging happens before deserializing, so a payload that fails to parse is still kept
            ' in EnvocLog.
            Dim cmd As New SqlCommand("INSERT INTO EnvocLog(dateCreated,source,data) VALUES (GETDATE(),'Webhook',@data)", cn)
            Call cmd.Parameters.AddWithValue("data", ReqBody)
            Call cmd.ExecuteNonQuery()
        End Using

        Notification = JsonConvert.DeserializeObject(Of EnvocApi.GetWebhookRequestsResponse.Data_.WebhookRequest.Payload_)(ReqBody)

        Dim EmailBody As New StringBuilder

        Using cn As New SqlConnection(Database.ConnectionString)
            Call cn.Open()
            Dim cmd As New SqlCommand("", cn)
            Call EmailBody.AppendLine("A driver monitored by Envoc has been flagged.")
            Call EmailBody.AppendLine()
            Call EmailBody.AppendLine("Message " & Notification.description)
            Call EmailBody.AppendLine()

            cmd.CommandText = "SELECT d.FirstName,d.MiddleName,d.LastName,d.ContractID, cust.Name
                FROM Driver d
                LEFT JOIN ServiceContract sc ON sc.ID=d.ContractID
                LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                WHERE d.DLNumber=@dlNumber"
            cmd.Parameters.AddWithValue("dlNumber", Notification.driversLicenseNumber)
            ' Several drivers can share one license number, and each adds a Driver line and a
            ' Contract line; with no match only the license and description lines follow.
            Using data As SqlDataReader = cmd.ExecuteReader
                Do While data.Read()
                    Call EmailBody.AppendFormat("Driver: {0} {1} {2}{3}", data(0), data(1), data(2), vbCrLf)
                    ' The customer name comes first and the contract id second, e.g. "Contract:
                    ' Acme - 42".
                    Call EmailBody.AppendFormat("Contract: {0} - {1}{2}", data(4), data(3), vbCrLf)
                Loop                    
            End Using

            Call EmailBody.AppendLine("License Number: " & Notification.driversLicenseNumber)
            Call EmailBody.AppendLine("Decription: " & Notification.description)

            ' The sender columns come from Company, so the INSERT...SELECT queues one row per
            ' Company row, each with EmailSent set to 0.
            cmd.CommandText = "INSERT INTO AutomationServer_EmailsSent (EmailFrom,EmailFromName,EmailTo,EmailSubject,EmailBody,EmailSent)
                SELECT AutomationServerEmailUser,AutomationServerEmailUser,@emailTo,@emailSubject,@emailBody,0
                FROM Company"
            cmd.Parameters.AddWithValue("emailTo", "support@minemex.com")
            cmd.Parameters.AddWithValue("emailSubject", "Envoc Driver Flagged")
            cmd.Parameters.AddWithValue("emailBody", EmailBody.ToString())
            cmd.ExecuteNonQuery()
        End Using

        ' An empty body is written back to the notifying service.
        Return ""
    End Function



End Class

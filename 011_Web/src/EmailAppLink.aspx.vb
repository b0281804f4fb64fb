' Handles a posted request to email a driver a link for starting an application under a service
' contract. Page_Load reads contractId, driverName and driverEmail from the form, checks that the
' signed-in client may use that contract, then SendEmail fills the company-wide template and hands
' the message to AutomationServer_EmailsSent. The result is written back as success or as a logged
' error through the base class responders.
Imports System.Data.SqlClient

Public Class EmailAppLink
    Inherits InternalAPIBase

    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected Sub Page_Load() Handles Me.Load
        Try
            ' The form value is converted to Integer implicitly, so a missing or non-numeric
            ' contractId throws here and ends in RespondError.
            Dim contractId As Integer = Request.Form("contractId")
            Dim driverName = Request.Form("driverName")
            Dim driverEmail = Request.Form("driverEmail")

            ' When access is refused, Respond ends the response, so SendEmail never runs for that
            ' contract.
            VerifyContractAccess(contractId)
            SendEmail(contractId, driverName, driverEmail)
            ' Respond ends the request by raising ThreadAbortException, and the empty catch below
            ' keeps that from being logged as an error.
            RespondSuccess()
        Catch szex As System.Threading.ThreadAbortException
        Catch ex As Exception
            RespondError(ex)
        End Try
    End Sub

    Private Sub SendEmail(contractId, driverName, driverEmail)
        Dim EmailFromId As Integer
        Dim EmailSubject As String
        Dim EmailBody As String
        Dim CustomerName As String

        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand("", cn)

            'get company information
            cmd.CommandText = "SELECT emailDriverAppLinkFromId, emailDriverAppLinkSubject, emailDriverAppLinkBody FROM Company"
            Using dr As SqlDataReader = cmd.ExecuteReader
                ' Only the first row returned from Company is read, and its three columns supply
                ' the sender id, the subject and the body template.
                dr.Read()
                EmailFromId = dr("emailDriverAppLinkFromId")
                EmailSubject = dr("emailDriverAppLinkSubject")
                EmailBody = dr("emailDriverAppLinkBody")
            End Using

            'get contract information
            cmd.CommandText = "SELECT cust.Name 
                FROM ServiceContract sc LEFT JOIN Customer cust on SC.CustomerID=cust.ID 
                WHERE sc.ID=@contractId"
            cmd.Parameters.AddWithValue("contractId", contractId)
            ' Convert.ToString turns both a missing contract (Nothing) and a contract without a
            ' customer (DBNull) into an empty customer name.
            CustomerName = Convert.ToString(cmd.ExecuteScalar())
        End Using

        Dim dictionary As New Dictionary(Of String, String) From {
            {"CONTRACTID", contractId},
            {"CUSTOMERNAME", CustomerName},
            {"DRIVERNAME", driverName},
            {"STARTURL", My.MySettings.Default.baseUrl & "Driver/StartApplication.aspx?clientId=" & contractId}
        }

        ' Each #KEY# placeholder is replaced everywhere it occurs; for contract 42, #STARTURL#
        ' becomes baseUrl followed by "Driver/StartApplication.aspx?clientId=42".
        For Each kvp As KeyValuePair(Of String, String) In dictionary
            EmailBody = EmailBody.Replace("#" & kvp.Key & "#", kvp.Value)
        Next

        ' This runs after substitution, so apostrophes in the customer or driver name are removed
        ' as well.
        EmailBody = EmailBody.Replace("'", "")

        Dim queuedEmail As New Logic.AutomationServer_EmailsSent With {
            .EmailFromId = EmailFromId,
            .EmailTo = driverEmail,
            .EmailSubject = EmailSubject,
            .EmailBody = EmailBody,
            .KeepSubject = True
        }
        ' Create is handed the finished message, and nothing in this method sends it directly.
        Call queuedEmail.Create()
    End Sub       
End Class

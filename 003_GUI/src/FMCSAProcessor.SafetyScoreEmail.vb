' Builds and queues a notification email when a safety score is posted for a contract. It reads
' the sender, subject, body and HTML flag from the company's settings, then the score row with the
' customer's name and a threshold for each score. It then collects the recipients from the
' contract's staff. Finally it fills the #CUSTOMERNAME#, #SSDATA# and #CONTRACTID# placeholders
' and hands the result to AutomationServer_EmailsSent.Create. Every query runs on the open
' connection passed in by the caller.
Imports System.Data.SqlClient
Imports EASendMail
Imports Google.Apis.Gmail.v1.Data
Imports Logic
Imports Microsoft.Web.WebView2.WinForms

Partial Public Class FMCSAProcessor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The connection must already be open. Each reader is closed by its Using block before the
    ''' next command runs, because one SqlConnection cannot serve two open readers at once without
    ''' MARS. The method returns without creating anything when there is no sender address or no
    ''' dated score row.
    ''' </summary>
    Private Sub SendEmailSS(ByRef connection As SqlClient.SqlConnection, ByVal SSID As Long, ByVal ContractID As Long)
        Dim connectionOther As New SqlClient.SqlConnection(Database.ConnectionString)
        Dim command As New SqlClient.SqlCommand
        Dim EmailFrom As String
        Dim EmailSubjectFMCSASSPosted As String
        Dim EmailBodyFMCSASSPosted As String
        Dim EmailFMCSASSPostedisHTML As Boolean
        ' Only the first Company row is read. The LEFT JOIN yields a null Address when no sender
        ' is linked, which the check below treats as nothing to send.
        Dim commandEmails As New SqlClient.SqlCommand("SELECT e.Address,c.emailFMCSASSPostedSubject,emailFMCSASSPostedBody,emailFMCSASSPostedisHTML
             FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailFMCSASSPostedFromId", connection)
        Using reader As SqlClient.SqlDataReader = commandEmails.ExecuteReader()
            If reader.Read() AndAlso Not IsDBNull(reader(0)) AndAlso Not String.IsNullOrEmpty(reader(0)) Then
                EmailFrom = reader(0)
                EmailSubjectFMCSASSPosted = reader(1)
                EmailBodyFMCSASSPosted = reader(2)
                EmailFMCSASSPostedisHTML = reader(3)
            Else
                'we do not have email to send, skip method
                Exit Sub
            End If
        End Using
        Dim SSData As String = ""
        Dim CustomerName As String = ""
        ' The comma join to SafetyScoreSetup is a cross join, and only the first row returned is
        ' read. Each CASE picks the passenger threshold first, then the hazmat threshold, then the
        ' general one. For example, a customer flagged as both a passenger carrier and hazmat gets
        ' the passenger value.
        Dim commandSS As New SqlClient.SqlCommand("SELECT SafetyScore.ID AS SSID,SafetyScore.ScoreDate,sss.Score1Name,sss.Score2Name,sss.Score3Name,sss.Score4Name,sss.Score5Name,sss.Score6Name,sss.Score7Name,sss.Score8Name,sss.Score9Name,sss.Score10Name,sss.Score11Name,sss.Score12Name,
SafetyScore.Score1,SafetyScore.Score2,SafetyScore.Score3,SafetyScore.Score4,SafetyScore.Score5,SafetyScore.Score6,SafetyScore.Score7,SafetyScore.Score8,SafetyScore.Score9,SafetyScore.Score10,SafetyScore.Score11,SafetyScore.Score12,
SafetyScore.Notes,Customer.Name AS CustomerName
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score1Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score1Hazmat ELSE SSS.Score1 END AS ScoreThreshold01
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score2Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score2Hazmat ELSE SSS.Score2 END AS ScoreThreshold02
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score3Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score3Hazmat ELSE SSS.Score3 END AS ScoreThreshold03
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score4Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score4Hazmat ELSE SSS.Score4 END AS ScoreThreshold04
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score5Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score5Hazmat ELSE SSS.Score5 END AS ScoreThreshold05
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score6Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score6Hazmat ELSE SSS.Score6 END AS ScoreThreshold06
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score7Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score7Hazmat ELSE SSS.Score7 END AS ScoreThreshold07
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score8Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score8Hazmat ELSE SSS.Score8 END AS ScoreThreshold08
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score9Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score9Hazmat ELSE SSS.Score9 END AS ScoreThreshold09
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score10Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score10Hazmat ELSE SSS.Score10 END AS ScoreThreshold10
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score11Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score11Hazmat ELSE SSS.Score11 END AS ScoreThreshold11
,CASE WHEN ISNULL(Customer.PassengerCarrier,0)=1 THEN SSS.Score12Passenger WHEN ISNULL(Customer.HASMAT,0)=1 THEN sss.Score12Hazmat ELSE SSS.Score12 END AS ScoreThreshold12
FROM SafetyScore LEFT JOIN ServiceContract ON SafetyScore.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID,SafetyScoreSetup SSS
WHERE SafetyScore.ID=@ID", connection)
        commandSS.Parameters.AddWithValue("ID", SSID)
        Using reader As SqlClient.SqlDataReader = commandSS.ExecuteReader()
            ' A missing ScoreDate also ends the method with no email.
            If reader.Read() AndAlso Not IsDBNull(reader(1)) Then
                ' Lines are joined with <BR/> whatever the template's isHTML flag says.
                SSData = "Score Date: " & Format(reader("ScoreDate"), "MM/dd/yyyy") & "<BR/>"
                ' The scores are listed in a fixed order: 1, 7, 2, 5, 4, 6, 3, 12 and 8, then 9,
                ' 10 and 11.
                SSData += reader("Score1Name") & " (Intervention Threshold [" & reader("ScoreThreshold01") & "]): " & reader("Score1") & "<BR/>"
                SSData += reader("Score7Name") & " (Intervention Threshold [" & reader("ScoreThreshold07") & "]): " & reader("Score7") & "<BR/>"
                SSData += reader("Score2Name") & " (Intervention Threshold [" & reader("ScoreThreshold02") & "]): " & reader("Score2") & "<BR/>"
                SSData += reader("Score5Name") & " (Intervention Threshold [" & reader("ScoreThreshold05") & "]): " & reader("Score5") & "<BR/>"
                SSData += reader("Score4Name") & " (Intervention Threshold [" & reader("ScoreThreshold04") & "]): " & reader("Score4") & "<BR/>"
                SSData += reader("Score6Name") & " (Intervention Threshold [" & reader("ScoreThreshold06") & "]): " & reader("Score6") & "<BR/>"
                SSData += reader("Score3Name") & " (Intervention Threshold [" & reader("ScoreThreshold03") & "]): " & reader("Score3") & "<BR/>"
                SSData += reader("Score12Name") & " (Intervention Threshold [" & reader("ScoreThreshold12") & "]): " & reader("Score12") & "<BR/>"
                SSData += reader("Score8Name") & " (Intervention Threshold [" & reader("ScoreThreshold08") & "]): " & reader("Score8") & "<BR/>"
                ' Scores 9 to 11 are rounded to one decimal place, so 12.34 is shown as 12.3.
                SSData += reader("Score9Name") & " (Intervention Threshold [" & reader("ScoreThreshold09") & "]): " & Math.Round(JR.GetValue(reader("Score9")), 1) & "<BR/>"
                SSData += reader("Score10Name") & " (Intervention Threshold [" & reader("ScoreThreshold10") & "]): " & Math.Round(JR.GetValue(reader("Score10")), 1) & "<BR/>"
                SSData += reader("Score11Name") & " (Intervention Threshold [" & reader("ScoreThreshold11") & "]): " & Math.Round(JR.GetValue(reader("Score11")), 1) & "<BR/>"
                ' Only the subject's placeholder is filled here. The body gets the customer name
                ' along with the other placeholders further down.
                EmailSubjectFMCSASSPosted = EmailSubjectFMCSASSPosted.Replace("#CUSTOMERNAME#", reader("CustomerName").ToString())
                CustomerName = reader("CustomerName").ToString()
            Else
                'we do not have SS data, skip method
                Exit Sub
            End If
        End Using
        Dim EmailTo As String = ""
        ' Only staff on this contract who are flagged ENFMCSASS and have a non-blank address are
        ' included.
        Dim commandStaffMembers As New SqlClient.SqlCommand("SELECT Email FROM ClientStaff WHERE ContractID=@ContractID AND ISNULL(ENFMCSASS,0)=1 AND ISNULL(Email,'')<>''", connection)
        commandStaffMembers.Parameters.AddWithValue("ContractID", ContractID)
        Using reader As SqlClient.SqlDataReader = commandStaffMembers.ExecuteReader()
            While reader.Read()
                EmailTo += reader("Email") & ";"
            End While
        End Using

        ' The body's placeholders are replaced in this order. #CONTRACTID# receives the contract
        ' id as text, e.g. 57 becomes "57".
        EmailBodyFMCSASSPosted = EmailBodyFMCSASSPosted.Replace("#SSDATA#", SSData).Replace("#CUSTOMERNAME#", CustomerName).Replace("#CONTRACTID#", ContractID)
        ' The sender's address doubles as the display name. KeepSubject is set to True.
        Dim EmailClass As New AutomationServer_EmailsSent() With {.EmailTo = EmailTo, .EmailSubject = EmailSubjectFMCSASSPosted, .EmailFrom = EmailFrom, .EmailFromName = EmailFrom, .EmailBody = EmailBodyFMCSASSPosted, .KeepSubject = True, .isHTML = EmailFMCSASSPostedisHTML}
        ' The email record is created on the caller's connection.
        EmailClass.Create(connection)
    End Sub
End Class

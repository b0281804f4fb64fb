' Wraps an error message and an optional raw payload string in an exception that can write itself
' out as a notification email record. Both public SendNotification overloads only build body text
' and pass it to _SendNotification, which fills a Logic.AutomationServer_EmailsSent record and
' calls Create on it with the connection the caller supplies. The shared Recipient is read at send
' time, so changing it affects every instance sent afterwards. The payload goes out as an
' attachment, so the body carries only a summary.
Imports Logic

Public Class EmailedError
    Inherits Exception

    '' Who will we send this error message to?
    Public Shared Property Recipient As String = "results@company.example"

    ''' <summary>
    ''' Raw data tied to the error; _SendNotification attaches it only when it is neither Nothing
    ''' nor empty.
    ''' </summary>
    Public Property payload As String

    Public Sub New(message As String, payload As String)
        MyBase.New(message)

        ' Writes the auto-property's backing field directly, which has the same effect as setting
        ' payload.
        _payload = payload
    End Sub

    Public Sub SendNotification(connection As SqlClient.SqlConnection)
        ' Short form whose body carries only the exception Message; the payload attachment still
        ' follows the same rule as the detailed form.
        _SendNotification("Error noticed was: " + Message, connection)
    End Sub

    ''' <summary>
    ''' Detailed form that adds the matched ids and every parsed field of report; report and its
    ''' TestResults and Documentation collections are read without null checks, so they must be
    ''' present.
    ''' </summary>
    Public Sub SendNotification(report As BackgroundReportUpdate, contractId As Integer, collectionFacilityId As Integer, ourTestId As Integer, connection As SqlClient.SqlConnection)
        Dim body As New Text.StringBuilder

        body.AppendLine("Error noticed was: " + Message)
        body.AppendLine()
        body.AppendLine("-- Matched Up --")
        ' Ids that are zero or negative print as "?", so contractId 0 gives "contract id: ?" and
        ' 15 gives "contract id: 15"; the same rule applies to the clinic and test ids.
        body.AppendLine("contract id: " & If(contractId > 0, contractId, "?"))
        body.AppendLine("clinic id: " & If(collectionFacilityId > 0, collectionFacilityId, "?"))
        body.AppendLine("test id: " & If(ourTestId > 0, ourTestId, "?"))
        body.AppendLine()
        body.AppendLine("-- Data Parsed --")
        body.AppendLine("CustomerOrgId: " & report.CustomerOrgId)
        body.AppendLine("ProviderReferenceId: " & report.ProviderReferenceId)
        body.AppendLine("ClientReferenceId: " & report.ClientReferenceId)
        body.AppendLine("LocationReferenceId: " & report.LocationReferenceId)
        body.AppendLine("LabAccount: " & report.LabAccount)
        body.AppendLine("Laboratory: " & report.Laboratory)
        body.AppendLine("ScreeningOrderStatus: " & report.ScreeningOrderStatus)
        body.AppendLine("ApplicantFirstName: " & report.ApplicantFirstName)
        body.AppendLine("ApplicantMiddleName: " & report.ApplicantMiddleName)
        body.AppendLine("ApplicantLastName: " & report.ApplicantLastName)
        body.AppendLine("ApplicantSSN: " & report.ApplicantSSN)
        body.AppendLine("ApplicantId: " & report.ApplicantId)
        body.AppendLine("TestType: " & report.TestType)
        body.AppendLine("PackageCode: " & report.PackageCode)
        body.AppendLine("ReasonForTest: " & report.ReasonForTest)
        ' IsDot is nullable, so a missing value prints as an empty string after the label rather
        ' than failing on .Value.
        body.AppendLine("IsDot: " & If(report.IsDot.HasValue, report.IsDot.Value, ""))
        body.AppendLine("SpecimenIdNumber: " & report.SpecimenIdNumber)
        body.AppendLine("SpecimenCollectionDate: " & report.SpecimenCollectionDate)
        body.AppendLine("CollectionSiteName: " & report.CollectionSiteName)
        body.AppendLine("CollectorPhone: " & report.CollectorPhone)
        ' A count line is followed by one indented line per result, so three results produce four
        ' lines.
        body.AppendLine("TestResults: (" & report.TestResults.Count & " items)")
        For Each result In report.TestResults
            body.AppendFormat("    Substance: {0}, Results: {1}", result.Substance, result.Result)
            body.AppendLine()
        Next
        body.AppendLine("TestResult: " & report.TestResult)
        body.AppendLine("Documentation: (" & report.Documentation.Count & " items)")
        For Each doc In report.Documentation
            ' Only the byte length of each document's data is written, e.g. "Data: 2048 bytes";
            ' the content itself is not included.
            body.AppendFormat("    MediaType: {0}, Type: {1}, FileName: {2}, Data: {3} bytes",
                              doc.mediaType, doc.type, doc.filename, doc.data.Length)
            body.AppendLine()
        Next
        body.AppendLine()
        body.AppendLine("See attached payload for the raw data received and additional details.")

        _SendNotification(body.ToString, connection)
    End Sub


    ''' <summary>
    ''' Common sink for both overloads: subject and recipient are fixed here, so only the body
    ''' differs between callers.
    ''' </summary>
    Private Sub _SendNotification(body As String, connection As SqlClient.SqlConnection)
        Dim record As New Logic.AutomationServer_EmailsSent With
            {
                .EmailTo = Recipient,
                .EmailSubject = "obviVio Notification",
                .EmailBody = body
            }

        If Not String.IsNullOrEmpty(payload) Then
            ' The payload text is turned into bytes by the ToBytes extension and stored as the
            ' attachment data.
            record.EmailAttachmentData = payload.ToBytes
            ' The recorded length is taken from the converted byte array, so it counts bytes, not
            ' characters of payload.
            record.EmailAttachmentLength = record.EmailAttachmentData.Length
            record.EmailAttachmentName = "payload"
        End If

        ' Persists through the caller's connection; this class neither opens nor closes it, so the
        ' caller owns its state.
        record.Create(connection)
    End Sub


End Class

' On the first, non-postback load, this page finalizes a driver move for the current application,
' inside a single SQL transaction. It re-renders each signed application form as a Crystal report
' and stores the bytes over the application's existing PDF rows. It then sets the application to
' 'in review', stamps the transfer's completion date and queues notification emails. The steps
' share one connection and transaction, so nothing is kept unless every step succeeds. Any
' exception is logged and the user is redirected to the error page with the log id.
Imports Logic
Imports System.Data.SqlClient
Imports System.Drawing
Imports ReportingClass

Public Class Submit1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Summary of the application, loaded in Page_Load before the transaction opens; _EmailUpdate
    ''' reads the applicant name from it. It is assigned only on the first load, so on a postback it
    ''' stays Nothing.
    ''' </summary>
    Private _application As DriverApplicationSummary

    Protected Sub Page_Load() Handles Me.Load
        ' Carry company names on from the previous page(s) in the navigation
        lblCompany1.Text = Me.Master.transfer.sourceName
        ' These labels are set before the postback check, so they are refilled on every request,
        ' including postbacks.
        lblCompany2.Text = Me.Master.transfer.targetName

        ' All saving and emailing happens only on the initial request. Without this return, each
        ' postback would rewrite the documents and queue the emails again.
        If Me.Page.IsPostBack Then
            Return
        End If

        Try
            _application = New DriverApplicationSummary(Me.Master.transfer.appId)

            ' Every helper gets the same connection and transaction, so each read and write below
            ' runs as one unit. If any step throws, the Using blocks dispose the uncommitted
            ' transaction, which rolls it back, and the Catch sends the user to the error page.
            Using connection As New SqlConnection(Database.ConnectionString)
                connection.Open()
                Using transaction = connection.BeginTransaction
                    ' Order of work: regenerate the documents, mark the application, stamp the
                    ' transfer, then queue the emails. Commit runs only after all four have
                    ' returned without an exception.
                    _UpdateDocuments(connection, transaction)
                    _UpdateApplication(connection, transaction)
                    _UpdateTransfer(connection, transaction)
                    _EmailUpdate(connection, transaction)

                    transaction.Commit()
                End Using
            End Using
        Catch ex As Exception
            ' The id returned by the logger is passed in the query string so the error page can
            ' refer to this logged exception.
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Finds the application through the transfer row's appId and sets its status to 'in review'.
    ''' The parameter is the transfer id, not the application id.
    ''' </summary>
    Private Sub _UpdateApplication(connection As SqlConnection, transaction As SqlTransaction)
        Dim command As New SqlCommand(
            "UPDATE app SET app.status='in review'
            FROM web_DriverMoveApplication xfer
            LEFT JOIN web_DriverApplication app ON app.id=xfer.appId
            WHERE xfer.id=@xferId", connection, transaction
        )
        command.Parameters.AddWithValue("xferId", Me.Master.transfer.id)
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Stamps the transfer row with the database server's current time (GETDATE), not the web
    ''' server's clock.
    ''' </summary>
    Private Sub _UpdateTransfer(connection As SqlConnection, transaction As SqlTransaction)
        Dim command As New SqlCommand(
            "UPDATE web_DriverMoveApplication 
            SET transferCompleteDate=GETDATE()
            WHERE id=@xferId", connection, transaction
        )
        command.Parameters.AddWithValue("xferId", Me.Master.transfer.id)
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Reads up to three recipient addresses and the company's reassignment email template, then
    ''' fills placeholders in the body. It inserts one unsent row per recipient into
    ''' AutomationServer_EmailsSent, and the outgoing mail is built from those rows. One command
    ''' object is reused for every statement, so its parameter collection grows as the method
    ''' proceeds.
    ''' </summary>
    Private Sub _EmailUpdate(connection As SqlConnection, transaction As SqlTransaction)
        Dim command As New SqlCommand(
            "", connection, transaction
        )
        command.Parameters.AddWithValue("xferId", Me.Master.transfer.id)

        ' Get the email address to notify of the switch
        Dim emails As New List(Of String)
        ' Column order gives the recipients: the old contract's driver email, the new contract's
        ' driver email, then the company email. ON 1=1 pairs the transfer row with Company rows,
        ' and only the first result row is read below.
        command.CommandText =
            "SELECT ISNULL(sc1.EmailDriver,''), ISNULL(sc2.EmailDriver,''), c.Email
            FROM web_DriverMoveApplication xfer
            LEFT JOIN web_DriverApplication app ON app.id=xfer.appId
            LEFT JOIN ServiceContract sc1 ON sc1.id=xfer.previousContractId
            LEFT JOIN ServiceContract sc2 ON sc2.id=app.clientId
            LEFT JOIN Company c ON 1=1
            WHERE xfer.id=@xferId"
        Using reader As SqlDataReader = command.ExecuteReader()
            reader.Read()
            For i As Integer = 0 To 2
                ' ISNULL turns a missing contract email into an empty string, so the first two
                ' columns are never DBNull.
                emails.Add(reader(i))
            Next
        End Using

        Dim emailFrom As String = ""
        Dim emailSubject As String = ""
        Dim emailBody As String = ""
        ' TOP 1 takes a single Company row; its from-address comes from CompanyEmails via
        ' EmailReassignedDriverFromId. The trailing constant 0 column is never read.
        command.CommandText =
            "SELECT TOP 1 e.Address,c.EmailReassignedDriverSubject,c.EmailReassignedDriverBody,0
            FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.EmailReassignedDriverFromId"
        Using reader As SqlDataReader = command.ExecuteReader()
            reader.Read()
            emailFrom = reader(0)
            emailSubject = reader(1)
            emailBody = reader(2)
        End Using

        ' Replace fields in the email with their values
        Dim fields As New Dictionary(Of String, String) From {
            {"OLD_CUSTOMERNAME", Me.Master.transfer.sourceName},
            {"NEW_CUSTOMERNAME", Me.Master.transfer.targetName},
            {"DRIVERNAME", _application.applicantName}
        }
        ' Placeholders use the form #KEY#, and Replace swaps every occurrence. For example, "Dear
        ' #DRIVERNAME#" becomes "Dear " followed by the applicant name. Only the body is
        ' substituted; the subject is stored exactly as read.
        For Each field As KeyValuePair(Of String, String) In fields
            emailBody = emailBody.Replace("#" & field.Key & "#", field.Value)
        Next

        ' Save an email to go out later to the designated email
        command.CommandText =
            "INSERT INTO AutomationServer_EmailsSent (EmailFrom,EmailFromName,EmailTo,EmailSubject,EmailBody,EmailSent)
            VALUES (@emailFrom,@emailFrom,@emailTo,@emailSubject,@emailBody,0)"
        ' The from-address fills both the EmailFrom and EmailFromName columns. emailTo is created
        ' once with an empty value and then overwritten for each recipient in the loop.
        command.Parameters.AddWithValue("emailFrom", emailFrom)
        command.Parameters.AddWithValue("emailTo", "")
        command.Parameters.AddWithValue("emailSubject", emailSubject)
        command.Parameters.AddWithValue("emailBody", emailBody)
        ' Three addresses were collected, so three rows are inserted, one per recipient, each with
        ' EmailSent = 0.
        For Each email As String In emails
            command.Parameters("emailTo").Value = email
            command.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' Each section follows the same steps. It creates a report, fills its typed dataset through a
    ''' table adapter bound to this connection and transaction, and binds the data. It then sets any
    ''' signature pictures, renders the report to bytes and hands them to _UpdateDocument under a
    ''' fixed title and page file name. Because the adapters join the open transaction, they use
    ''' this connection instead of opening a separate one.
    ''' </summary>
    Private Sub _UpdateDocuments(connection As SqlConnection, transaction As SqlTransaction)
        Dim command As New SqlCommand("", connection, transaction)
        ' The shared command's appId parameter serves the violations count, the license lookup and
        ' the medical card lookup below.
        command.Parameters.AddWithValue("appId", Me.Master.app.id)

        ' General Questions
        Using doc = New crptAppGeneralQuestions()
            Dim dataSet = New dsAppGeneralQuestions()
            Dim transactional = New TransactionalAppGeneralQuestionsTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppGeneralQuestionsDataTable, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            ' The page file name is the key that _UpdateDocument uses to find the stored PDF row
            ' to overwrite.
            _UpdateDocument("General Questions", "GeneralQuestions.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' Driving Experience
        Using doc = New crptAppDrivingExperience()
            Dim dataSet = New dsAppDrivingExperience()
            Dim transactional = New TransactionalAppDrivingExperienceTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppDrivingExperienceDataTable, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            _UpdateDocument("Driving Experience", "DrivingExperience.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' Employment History
        Using doc = New crptAppEmploymentHistory()
            Dim dataSet = New dsAppEmploymentHistory()
            Dim transactional = New TransactionalAppEmploymentHistoryTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppEmploymentHistoryDataTable, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            _UpdateDocument("Employment History", "EmploymentHistory.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' Notification of Rights
        Using doc = New crptAppNotificationRights()
            Dim dataSet = New dsAppGeneric()
            Dim transactional = New TransactionalAppGenericTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppGenericDataTable, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            _UpdateDocument("Notification of Rights Regarding Safety Performance History Investigations", "NotificationRights.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' Certificate of Violations/No Violations
        command.CommandText = "SELECT COUNT(*) FROM web_DriverApplicationViolations WHERE AppId=@appId"
        ' The violation count decides which certificate is built: any count above 0 gives the full
        ' certificate, and 0 gives the empty version. Both are stored under
        ' ViolationsCertificate.aspx, so either one replaces the same row.
        Dim violationsCount As Integer = CInt(command.ExecuteScalar)
        If violationsCount > 0 Then
            Using doc = New crptAppViolationsCertificate()
                Dim dataSet = New dsAppViolationsCertificate()
                Dim transactional = New TransactionalAppViolationsCertificateTableAdapter()
                transactional.SetConnection(connection, transaction)
                transactional.Fill(dataSet.AppViolationsCertificateDataTable, Me.Master.app.id)
                doc.SetDataSource(dataSet)
                ' Rows(0) requires the adapter to return at least one row. With no row this
                ' throws, and the whole transaction is rolled back. The same rule holds for every
                ' signature lookup below.
                Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.AppViolationsCertificateDataTable.Rows(0)("sigId")), 5600)
                _UpdateDocument("Certificate of Violations", "ViolationsCertificate.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
            End Using
        Else
            ' The empty variant uses the same dataset class but fills its
            ' AppNoViolationsCertificateDataTable through a different adapter.
            Using doc = New crptAppViolationsCertificate_Empty()
                Dim dataSet = New dsAppViolationsCertificate()
                Dim transactional = New TransactionalAppNoViolationsCertificateTableAdapter()
                transactional.SetConnection(connection, transaction)
                transactional.Fill(dataSet.AppNoViolationsCertificateDataTable, Me.Master.app.id)
                doc.SetDataSource(dataSet)
                Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.AppNoViolationsCertificateDataTable.Rows(0)("sigId")), 5600)
                _UpdateDocument("Certificate of Violations", "ViolationsCertificate.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
            End Using
        End If

        ' Compliance Certificate
        Using doc = New crptAppComplianceCertificate()
            Dim dataSet = New dsAppComplianceCertificate()
            Dim transactional = New TransactionalAppComplianceCertificateTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppComplianceCertificateDataTable, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.AppComplianceCertificateDataTable.Rows(0)("sigId")), 5600)
            _UpdateDocument("Certificate of Compliance with Driver License Requirements", "ComplianceCertificate.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' On Duty Hours
        Using doc = New crptAppOnDutyHours()
            Dim dataSet = New dsAppOnDutyHours()
            Dim transactional = New TransactionalAppOnDutyHoursTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppOnDutyHours, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            ' This form carries two separate signatures, each with its own picture object, formula
            ' field and signature id column.
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSigOnDutyHours"), doc.DataDefinition.FormulaFields("pathSigOnDutyHours"), Logic.Conversion.ToInteger(dataSet.AppOnDutyHours.Rows(0)("sigOnDutyHoursId")), 5600)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSigCompensatedWork"), doc.DataDefinition.FormulaFields("pathSigCompensatedWork"), Logic.Conversion.ToInteger(dataSet.AppOnDutyHours.Rows(0)("sigCompensatedWorkId")), 5600)
            _UpdateDocument("Driver Statement of On-Duty Hours", "OnDutyHours.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' Controlled Substances
        Using doc = New crptAppControlledSubstances()
            Dim dataSet = New dsAppControlledSubstances()
            Dim transactional = New TransactionalAppControlledSubstancesTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.ControlledSubstances, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.ControlledSubstances.Rows(0)("sigId")), 5600)
            _UpdateDocument("Previous Pre-Employment Controlled Substances or Alcohol Test Disclosure", "ControlledSubstances.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' Controlled Substances Consent
        Using doc = New crptAppControlledSubstancesTestConsent()
            Dim dataSet = New dsAppControlledSubstancesTestConsent()
            Dim transactional = New TransactionalControlledSubstancesTestConsentTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.ControlledSubstancesTestConsent, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig1"), doc.DataDefinition.FormulaFields("pathSig1"), Logic.Conversion.ToInteger(dataSet.ControlledSubstancesTestConsent.Rows(0)("TestingConsentSignatureId")), 5600)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig2"), doc.DataDefinition.FormulaFields("pathSig2"), Logic.Conversion.ToInteger(dataSet.ControlledSubstancesTestConsent.Rows(0)("TestingPolicyReceivedSignatureId")), 5600)
            _UpdateDocument("Controlled Substances & Alcohol Testing Consent Form and Application Certification", "ControlledSubstancesTestConsent.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' Disclosure
        Using doc = New crptAppDisclosure()
            Dim dataSet = New dsAppDisclosure()
            Dim transactional = New TransactionalAppDisclosureTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.Disclosure, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            Reporting.SetPictureToSignature(doc.ReportDefinition.ReportObjects("picSig"), doc.DataDefinition.FormulaFields("pathSig"), Logic.Conversion.ToInteger(dataSet.Disclosure.Rows(0)("sigId")), 5600)
            _UpdateDocument("Important Disclosure Regarding Background Reports from the PSP Online Service", "Disclosure.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using

        ' Current Driver's License
        Using doc = New crptAppCurrentLicense()
            Dim frontData As Byte() = Nothing
            Dim backData As Byte() = Nothing
            ' Loads the raw front and back license images. If there is no row, or a column is
            ' DBNull, that side's array stays Nothing, and Nothing is passed to
            ' SetPictureFromData.
            command.CommandText = "SELECT CurrentLicenseFront,CurrentLicenseBack FROM web_DriverApplication WHERE Id=@appId"
            Using reader = command.ExecuteReader
                If reader.Read Then
                    ' TryCast to DBNull yields Nothing for any real value, so the Byte() cast runs
                    ' only when the column holds data.
                    If TryCast(reader(0), DBNull) Is Nothing Then
                        frontData = CType(reader(0), Byte())
                    End If
                    If TryCast(reader(1), DBNull) Is Nothing Then
                        backData = CType(reader(1), Byte())
                    End If
                End If
            End Using

            Dim dataSet = New dsAppGeneric()
            Dim transactional = New TransactionalAppGenericTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.AppGenericDataTable, Me.Master.app.id)
            doc.SetDataSource(dataSet)

            Dim po As CrystalDecisions.CrystalReports.Engine.PictureObject
            Dim fd As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition
            Dim frontpath, backpath As String

            ' Current License Front
            po = CType(doc.ReportDefinition.ReportObjects("picFront"), CrystalDecisions.CrystalReports.Engine.PictureObject)
            fd = doc.DataDefinition.FormulaFields("pathFront")
            ' SetPictureFromData returns a path, which is kept so the file can be removed once the
            ' report has been rendered.
            frontpath = Reporting.SetPictureFromData(po, fd, frontData, New Size(11224, 4800))

            ' Current License Back
            po = CType(doc.ReportDefinition.ReportObjects("picBack"), CrystalDecisions.CrystalReports.Engine.PictureObject)
            fd = doc.DataDefinition.FormulaFields("pathBack")
            backpath = Reporting.SetPictureFromData(po, fd, backData, New Size(11224, 4800))

            ' The report is streamed to bytes first, and only then are the returned image files
            ' deleted. A side with no returned path has nothing to delete.
            _UpdateDocument("Current Driver's License", "CurrentLicense.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
            If frontpath IsNot Nothing Then System.IO.File.Delete(frontpath)
            If backpath IsNot Nothing Then System.IO.File.Delete(backpath)
        End Using

        ' Medical Certificate
        Using doc = New crptAppMedicalCard()
            Dim cardData As Byte() = Nothing
            command.CommandText = "SELECT MedicalRegistryCard FROM web_DriverApplication WHERE ID=@appId"
            Using reader = command.ExecuteReader
                If reader.Read Then
                    If TryCast(reader(0), DBNull) Is Nothing Then
                        cardData = CType(reader(0), Byte())
                    End If
                End If
            End Using

            ' With no stored medical card, no report is rendered and the existing
            ' MedicalRegistry.aspx PDF row is left unchanged.
            If cardData IsNot Nothing Then
                Dim dataSet = New dsAppMedicalCard()
                Dim transactional = New TransactionalAppMedicalCardTableAdapter()
                transactional.SetConnection(connection, transaction)
                transactional.Fill(dataSet.MedicalCard, Me.Master.app.id)
                doc.SetDataSource(dataSet)

                Dim po = CType(doc.ReportDefinition.ReportObjects("picCard"), CrystalDecisions.CrystalReports.Engine.PictureObject)
                Dim fd = doc.DataDefinition.FormulaFields("pathCard")
                Dim path As String = Reporting.SetPictureFromData(po, fd, cardData, New Size(11224, 4800))

                _UpdateDocument("Current Medical Certificate", "MedicalRegistry.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
                ' The temporary image path is deleted only after StreamToByteArray has produced
                ' the bytes.
                If path IsNot Nothing Then System.IO.File.Delete(path)
            End If
        End Using

        ' Application Certification
        Using doc = New crptAppApplicationCertification()
            Dim dataSet = New dsAppApplicationCertification()
            Dim transactional = New TransactionalAppApplicationCertificationTableAdapter()
            transactional.SetConnection(connection, transaction)
            transactional.Fill(dataSet.ApplicationCertification, Me.Master.app.id)
            doc.SetDataSource(dataSet)
            Dim po As CrystalDecisions.CrystalReports.Engine.PictureObject = CType(doc.ReportDefinition.ReportObjects("picSig"), CrystalDecisions.CrystalReports.Engine.PictureObject)
            Dim fd As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition = doc.DataDefinition.FormulaFields("pathSig")
            ' Same signature pattern as above, but this form passes 6222 to SetPictureToSignature
            ' where the other forms pass 5600.
            Dim signatureId As Integer = Logic.Conversion.ToInteger(dataSet.ApplicationCertification.Rows(0)("ApplicationCertificationSignatureId"))
            Reporting.SetPictureToSignature(po, fd, signatureId, 6222)
            _UpdateDocument("Application Certification", "ApplicationCertification.aspx", Reporting.StreamToByteArray(doc), connection, transaction)
        End Using
    End Sub

    ''' <summary>
    ''' Overwrites the title, bytes and size of an existing PDF row matched on application id and
    ''' page file name. It only updates and never inserts: if no row matches, nothing is stored and
    ''' no error is raised, since the affected-row count is ignored.
    ''' </summary>
    Private Sub _UpdateDocument(title As String, filename As String, data As Byte(), connection As SqlConnection, transaction As SqlTransaction)
        Dim command As New SqlCommand(
            "UPDATE web_DriverApplicationPdf SET pageTitle=@pageTitle, pdfData=@pdfData, pdfDataSize=@pdfDataSize
            WHERE appId=@appId AND pageFileName=@pageFileName;", connection, transaction
        )
        command.Parameters.AddWithValue("appId", Me.Master.app.id)
        command.Parameters.AddWithValue("pageTitle", title)
        command.Parameters.AddWithValue("pageFileName", filename)
        command.Parameters.AddWithValue("pdfData", data)
        ' pdfDataSize records the byte count of the rendered report, so data must not be Nothing
        ' here.
        command.Parameters.AddWithValue("pdfDataSize", data.Length)
        command.ExecuteNonQuery()
    End Sub
End Class

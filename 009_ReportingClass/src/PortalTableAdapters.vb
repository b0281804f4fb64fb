' The Web's and DriverPortal's transactional adapters (no source in the repository): each fills its table for one driver
' application inside the caller's connection and transaction (SetConnection). The ones whose generated adapter exists
' join it; the rest read the application, its client and its signature: the section's own column where the code names
' one (ApplicationCertification-, TestingConsent-, TestingPolicyReceivedSignatureId), else or while it is empty
' web_DriverApplication.defaultSignatureId.
Imports System.Data.SqlClient

''' <summary>
''' Fills the application-certification table for one application id and is the only adapter here
''' whose Fill changes the rows after reading them. The LEFT JOINs keep the application row when it
''' has no contract, customer or signature; those columns then come back as DBNull.
''' </summary>
Public Class TransactionalAppApplicationCertificationTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' The applicantName expression yields "Last, First Middle", or "Last, First" when the
        ' middle name is NULL. That works because ' ' + NULL is NULL, so ISNULL falls back to ''.
        ' For example, Doe, Jane and Q give "Doe, Jane Q". If either the first or last name is
        ' NULL, the whole applicantName is NULL. The signature row is found through the section's
        ' own id, or through defaultSignatureId while that id is NULL.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, app.*, sig.dateSigned FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = ISNULL(app.ApplicationCertificationSignatureId, app.defaultSignatureId) WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppApplicationCertification.ApplicationCertificationDataTable, appId As Object) As Integer
        ' count is whatever FillTable returns for the query. The patching loop below does not
        ' change it.
        Dim count = FillTable(dataTable, appId)
        For Each row As DataRow In dataTable.Rows
            ' app.* returns the raw ApplicationCertificationSignatureId, which can be NULL even
            ' though the join used the default. Copying defaultSignatureId into it makes the row
            ' carry the same id that produced dateSigned. When both are NULL, DBNull is written
            ' back, so nothing changes.
            If IsDBNull(row("ApplicationCertificationSignatureId")) Then row("ApplicationCertificationSignatureId") = row("defaultSignatureId")
        Next
        Return count
    End Function
End Class

Public Class TransactionalAppComplianceCertificateTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' Both sigId and the joined dateSigned come only from defaultSignatureId. This section has
        ' no signature column of its own to prefer. The license1 columns are passed through
        ' unchanged.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, app.license1Number, app.license1State, app.license1Class, app.license1Expiration, app.defaultSignatureId AS sigId, sig.dateSigned FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = app.defaultSignatureId WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppComplianceCertificate.AppComplianceCertificateDataTableDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalAppControlledSubstancesTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' Its query matches the disclosure adapter's column for column. Only the target data table
        ' type differs.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, app.defaultSignatureId AS sigId, sig.dateSigned FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = app.defaultSignatureId WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppControlledSubstances.ControlledSubstancesDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalAppDisclosureTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, app.defaultSignatureId AS sigId, sig.dateSigned FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = app.defaultSignatureId WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppDisclosure.DisclosureDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalAppDrivingExperienceTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' There is one result row per web_DriverApplicationVehicles row for the application, with
        ' the client and applicant columns repeated on each. With no vehicles the LEFT JOIN still
        ' gives one row, whose veh.* columns are DBNull.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, veh.* FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplicationVehicles veh ON veh.AppId = app.id WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppDrivingExperience.AppDrivingExperienceDataTableDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalAppEmploymentHistoryTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' Employment rows come newest EmployedFrom first. SQL Server sorts NULL as the lowest
        ' value, so rows without EmployedFrom fall to the end. An application with no history
        ' still yields one row with DBNull employment columns.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, emp.* FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplicationEmploymentHistory emp ON emp.AppId = app.id WHERE app.id = @appId ORDER BY emp.EmployedFrom DESC", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppEmploymentHistory.AppEmploymentHistoryDataTableDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalAppGeneralQuestionsTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' The query is identical to the generic adapter's. Both return app.* beside the computed
        ' client and applicant columns; only the data table they fill differs.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, app.* FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppGeneralQuestions.AppGeneralQuestionsDataTableDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalAppGenericTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, app.* FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppGeneric.AppGenericDataTableDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalAppMedicalCardTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' Of the application's own fields, only the medical examiner expiration and the registry
        ' card are selected.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, app.MedicalExaminerExpiration, app.MedicalRegistryCard FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppMedicalCard.MedicalCardDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalAppOnDutyHoursTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' license1 fields are renamed with the OnDutyHours prefix to match the table's columns.
        ' The one default signature is exposed twice, as the on-duty-hours pair and the
        ' compensated-work pair, so both signature slots show the same id and date.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, app.license1Number AS OnDutyHoursLicenseNumber, app.license1State AS OnDutyHoursLicenseState, app.license1Class AS OnDutyHoursLicenseClass, app.license1Endorsements AS OnDutyHoursLicenseEndorsements, app.license1Restrictions AS OnDutyHoursLicenseRestrictions, app.defaultSignatureId AS sigOnDutyHoursId, app.defaultSignatureId AS sigCompensatedWorkId, sig.dateSigned AS dateSignedOnDutyHours, sig.dateSigned AS dateSignedCompensatedWork FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = app.defaultSignatureId WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppOnDutyHours.AppOnDutyHoursDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

Public Class TransactionalControlledSubstancesTestConsentTableAdapter
    Inherits ReportTableAdapter
    Public Sub New()
        ' Each of the two signature ids falls back to defaultSignatureId on its own. dateSigned is
        ' joined only through the testing-consent choice. So when the two ids differ, dateSigned
        ' belongs to the consent signature, not the policy-received one.
        MyBase.New("SELECT cust.Name, cust.Address1, cust.City, cust.State, cust.Zip, cust.DOTNumber, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.applicantNameFirst, app.applicantNameLast, dbo.MaskSocial(app.applicantSocial) AS applicantSocial, ISNULL(app.TestingConsentSignatureId, app.defaultSignatureId) AS TestingConsentSignatureId, ISNULL(app.TestingPolicyReceivedSignatureId, app.defaultSignatureId) AS TestingPolicyReceivedSignatureId, sig.dateSigned FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = ISNULL(app.TestingConsentSignatureId, app.defaultSignatureId) WHERE app.id = @appId", "appId")
    End Sub
    Public Function Fill(dataTable As dsAppControlledSubstancesTestConsent.ControlledSubstancesTestConsentDataTable, appId As Object) As Integer
        Return FillTable(dataTable, appId)
    End Function
End Class

''' <summary>
''' One adapter serves two query shapes over the same request table. Both use the parameter name
''' requestId, so the single parameter set up by the constructor fits either text.
''' </summary>
Public Class TransactionalAppSendApplicationTableAdapter
    Inherits ReportTableAdapter
    ' Both callers pass the web_SupportServicesRequest id they just saved; the request names the driver
    ' application (SendApplication) or the pre-employment MVR (SendPreEmploymentMVR) and holds the requestor's signature.
    Private Const SqlByApplication As String = "SELECT req.*, cust.Name AS ClientName, app.applicantNameLast + ', ' + app.applicantNameFirst + ISNULL(' ' + app.applicantNameMiddle, '') AS applicantName, app.dateSubmitted, sig.dateSigned FROM web_SupportServicesRequest req LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplication app ON app.id = req.applicationId LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = req.requestorSignatureId WHERE req.id = @requestId"
    ''' <summary>
    ''' Here req.applicationId is matched against DriverPreEmploymentMVR.id rather than a driver
    ''' application, and the client comes through that record's ContractID. applicantName is "First
    ''' Last", and it is NULL if either part is NULL. This text selects no dateSubmitted column.
    ''' </summary>
    Private Const SqlByPreEmpMVR As String = "SELECT req.*, c.Name AS ClientName, m.FirstName + ' ' + m.LastName AS applicantName, sig.dateSigned FROM web_SupportServicesRequest req LEFT JOIN DriverPreEmploymentMVR m ON m.id = req.applicationId LEFT JOIN ServiceContract sc ON sc.ID = m.ContractID LEFT JOIN Customer c ON c.ID = sc.CustomerID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature sig ON sig.id = req.requestorSignatureId WHERE req.id = @requestId"
    ''' <summary>
    ''' The base is built with the by-application text, so a fresh adapter starts in that mode.
    ''' </summary>
    Public Sub New()
        MyBase.New(SqlByApplication, "requestId")
    End Sub
    Public Function Fill(dataTable As dsAppSendApplication.AppSendApplicationDataTable, requestId As Object) As Integer
        ' The text is set again on every call because FillByPreEmpMVR overwrites the shared
        ' SelectCommand. Without this line, a Fill after an MVR fill would run the MVR query.
        Adapter.SelectCommand.CommandText = SqlByApplication
        Return FillTable(dataTable, requestId)
    End Function
    Public Function FillByPreEmpMVR(dataTable As dsAppSendApplication.AppSendApplicationDataTable, requestId As Object) As Integer
        ' This leaves the command holding the MVR text. Fill restores the by-application text
        ' itself, so later Fill calls are unaffected.
        Adapter.SelectCommand.CommandText = SqlByPreEmpMVR
        Return FillTable(dataTable, requestId)
    End Function
End Class

''' <summary>
''' It extends the designer-generated adapter only to accept an outside connection and transaction.
''' The queries and Fill methods are inherited unchanged.
''' </summary>
Public Class TransactionalAppViolationsCertificateTableAdapter
    Inherits dsAppViolationsCertificateTableAdapters.AppViolationsCertificateDataTableTableAdapter
    ''' <summary>
    ''' Call this before Fill so the inherited command runs on the caller's open connection and
    ''' inside its transaction. The connection is assigned before the transaction.
    ''' </summary>
    Public Sub SetConnection(connection As SqlConnection, transaction As SqlTransaction)
        Me.Connection = connection
        Me.Transaction = transaction
    End Sub
End Class

Public Class TransactionalAppNoViolationsCertificateTableAdapter
    Inherits dsAppViolationsCertificateTableAdapters.AppNoViolationsCertificateDataTableTableAdapter
    Public Sub SetConnection(connection As SqlConnection, transaction As SqlTransaction)
        Me.Connection = connection
        Me.Transaction = transaction
    End Sub
End Class

''' <summary>
''' Like the violations adapters, it adds only SetConnection to a generated employment adapter. The
''' unemployment adapter below does the same for its own generated base.
''' </summary>
Public Class TransactionalDPEmploymentTableAdapter
    Inherits dsDPEmploymentHistoryTableAdapters.DPEmploymentTableAdapter
    Public Sub SetConnection(connection As SqlConnection, transaction As SqlTransaction)
        Me.Connection = connection
        Me.Transaction = transaction
    End Sub
End Class

Public Class TransactionalDPUnemploymentTableAdapter
    Inherits dsDPEmploymentHistoryTableAdapters.DPUnemploymentTableAdapter
    Public Sub SetConnection(connection As SqlConnection, transaction As SqlTransaction)
        Me.Connection = connection
        Me.Transaction = transaction
    End Sub
End Class
Namespace dsCBCReleaseTableAdapters
    ''' <summary>
    ''' Reads the CBC release header for one application. Consent and background dates each come
    ''' from their own signature join, and each is DBNull when its id is NULL or unmatched.
    ''' </summary>
    Public Class ApplicationTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            ' AddressCount and NameCount are correlated COUNT(*) subqueries, so they are 0, never
            ' NULL, when no rows exist. Inside the same transaction they equal the number of rows
            ' the address and name adapters return for this appId, since both use the same appid
            ' filter. CBCSocial passes through dbo.MaskSocial like applicantSocial elsewhere.
            MyBase.New("SELECT app.id, cust.DOTNumber, cust.Name AS CustName, dbo.MaskSocial(app.CBCSocial) AS CBCSocial, app.CBCBirth, app.CBCGender, app.CBCLicenseNumber, app.CBCLicenseState, " &
                "app.applicantNameLast, app.applicantNameFirst, app.applicantNameMiddle, consent.dateSigned AS sigConsentDate, background.dateSigned AS sigBackgroundDate, " &
                "(SELECT COUNT(*) FROM OBDAVIO_DriverPortal.dbo.web_driverApplicationCBCAddresses a WHERE a.appid = app.id) AS AddressCount, " &
                "(SELECT COUNT(*) FROM OBDAVIO_DriverPortal.dbo.web_DriverApplicationCBCNames n WHERE n.appid = app.id) AS NameCount " &
                "FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication app LEFT JOIN ServiceContract contract ON contract.ID = app.clientId LEFT JOIN Customer cust ON cust.ID = contract.CustomerID " &
                "LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature consent ON consent.id = app.CBCSigConsentId LEFT JOIN OBDAVIO_DriverPortal.dbo.web_Signature background ON background.id = app.CBCSigBackgroundId " &
                "WHERE app.id = @appId", "appId")
        End Sub
        Public Function Fill(dataTable As dsCBCRelease.ApplicationDataTable, appId As Object) As Integer
            Return FillTable(dataTable, appId)
        End Function
    End Class

    Public Class web_driverApplicationCBCAddressesTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            ' Addresses are listed newest dateUntil first. Rows with a NULL dateUntil sort last,
            ' because SQL Server orders NULL as the lowest value.
            MyBase.New("SELECT id, appid, address, city, state, zip, dateUntil FROM OBDAVIO_DriverPortal.dbo.web_driverApplicationCBCAddresses WHERE appid = @appId ORDER BY dateUntil DESC", "appId")
        End Sub
        Public Function Fill(dataTable As dsCBCRelease.web_driverApplicationCBCAddressesDataTable, appId As Object) As Integer
            Return FillTable(dataTable, appId)
        End Function
    End Class

    Public Class web_DriverApplicationCBCNamesTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            ' Prior names are listed newest dateChanged first, with NULL dates last.
            MyBase.New("SELECT id, appid, name, dateChanged FROM OBDAVIO_DriverPortal.dbo.web_DriverApplicationCBCNames WHERE appid = @appId ORDER BY dateChanged DESC", "appId")
        End Sub
        Public Function Fill(dataTable As dsCBCRelease.web_DriverApplicationCBCNamesDataTable, appId As Object) As Integer
            Return FillTable(dataTable, appId)
        End Function
    End Class
End Namespace

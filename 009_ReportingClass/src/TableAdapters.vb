' TableAdapters the report functions use (their generated designer files are not in the repository): each runs its
' T-SQL against the schema with the caller's values as parameters.

Namespace dpDrugAlcoholTestRequestTableAdapters
    Partial Public Class DrugAlcoholTestRequestTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for DrugAlcoholTestRequestTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dpDrugAlcoholTestRequest.DrugAlcoholTestRequestDataTableDataTable, RequestID As Object) As Integer
            Return FillTable(dataTable, RequestID)
        End Function
    End Class
End Namespace

Namespace dsAccidentsReportTableAdapters
    Partial Public Class AccidentsTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for AccidentsTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsAccidentsReport.AccidentsDataTableDataTable, StartDate As Object, EndDate As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, ContractID)
        End Function
    End Class
End Namespace

Namespace dsClientAttritionReportTableAdapters
    Partial Public Class ClientAttritionTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ClientAttritionTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsClientAttritionReport.ClientAttritionDataTable, stDate As Object, EnDate As Object) As Integer
            Return FillTable(dataTable, stDate, EnDate)
        End Function
    End Class
End Namespace

Namespace dsClientLossReportTableAdapters
    Partial Public Class ClientLossReportTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ClientLossReportTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsClientLossReport.ClientLossReportDataTable, specialistId As Object, useDate As Object, SD As Object, ED As Object) As Integer
            Return FillTable(dataTable, specialistId, useDate, SD, ED)
        End Function
    End Class
End Namespace

Namespace dsClientMgmtNewReportTableAdapters
    Partial Public Class ClientMgmtNewTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ClientMgmtNewTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsClientMgmtNewReport.ClientMgmtNewDataTableDataTable, StartDate As Object, EndDate As Object, SpecialistID As Object, ContactType As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, SpecialistID, ContactType)
        End Function
    End Class
End Namespace

Namespace dsClientValuationTableAdapters
    Partial Public Class ClientValuationTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ClientValuationTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsClientValuation.ClientValuationDataTableDataTable, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContactDetailReportTableAdapters
    Partial Public Class ContactDetailTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ContactDetailTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContactDetailReport.ContactDetailDataTableDataTable, ContactID As Object) As Integer
            Return FillTable(dataTable, ContactID)
        End Function
    End Class
End Namespace

Namespace dsContractAuditDriversReportTableAdapters
    Partial Public Class AuditTerminatedDriversTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for AuditTerminatedDriversTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractAuditDriversReport.AuditTerminatedDriversDataTableDataTable, StartDate As Object, EndDate As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractAuditPrepFormTableAdapters
    Partial Public Class AuditPrepTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for AuditPrepTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractAuditPrepForm.AuditPrepDataTableDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractContactsReportTableAdapters
    Partial Public Class ContactsTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ContactsTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractContactsReport.ContactsDataTableDataTable, ContractID As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContractDriversReportTableAdapters
    Partial Public Class DriversTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for DriversTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractDriversReport.DriversDataTableDataTable, TerminatedStatus As Object, UseDate As Object, StartDate As Object, EndDate As Object, pFalse As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, TerminatedStatus, UseDate, StartDate, EndDate, pFalse, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractInspectionsReportTableAdapters
    Partial Public Class InspectionsTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for InspectionsTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractInspectionsReport.InspectionsDataTableDataTable, ContractID As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContractIssuesReportTableAdapters
    Partial Public Class IssuesTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for IssuesTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractIssuesReport.IssuesDataTableDataTable, SortByDate As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, SortByDate, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractNotesReportTableAdapters
    Partial Public Class NotesTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for NotesTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractNotesReport.NotesDataTableDataTable, ContractID As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContractRegDocListingTableAdapters
    Partial Public Class ContractRegDocListingTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ContractRegDocListingTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractRegDocListing.ContractRegDocListingDataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
    Partial Public Class IRPIFTATableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for IRPIFTATableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractRegDocListing.IRPIFTADataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
End Namespace

Namespace dsContractRegistrationDocsReportTableAdapters
    Partial Public Class RegistrationDocTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for RegistrationDocTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractRegistrationDocsReport.RegistrationDocDataTableDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
End Namespace

Namespace dsContractTrainingReportTableAdapters
    Partial Public Class TrainingTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for TrainingTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractTrainingReport.TrainingDataTableDataTable, ContractID As Object, UseDate As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, UseDate, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsContractVehiclesReportTableAdapters
    Partial Public Class VehicleTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for VehicleTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractVehiclesReport.VehicleDataTableDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
    Partial Public Class VehicleTankerInspectionTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for VehicleTankerInspectionTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsContractVehiclesReport.VehicleTankerInspectionDataTableDataTable, ContractID As Object) As Integer
            Return FillTable(dataTable, ContractID)
        End Function
    End Class
End Namespace

Namespace dsCustomerPricingReportTableAdapters
    Partial Public Class CustomerPricingTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for CustomerPricingTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsCustomerPricingReport.CustomerPricingDataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
End Namespace

Namespace dsDocumentsLogReportTableAdapters
    Partial Public Class DocumentsLogReportTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for DocumentsLogReportTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsDocumentsLogReport.DocumentsLogReportDataTableDataTable, StartDate As Object, EndDate As Object, ContractID As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, ContractID)
        End Function
    End Class
End Namespace

Namespace dsDriverDetailReportTableAdapters
    Partial Public Class DriverDetailReport2TableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for DriverDetailReport2TableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsDriverDetailReport.DiverDetailReport2DataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
    Partial Public Class DriverDetailReportTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for DriverDetailReportTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsDriverDetailReport.DriverDetailReportDataTableDataTable, p0 As Object) As Integer
            Return FillTable(dataTable, p0)
        End Function
    End Class
End Namespace

Namespace dsDrugAlcoholReportTableAdapters
    Partial Public Class DrugAlcoholTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for DrugAlcoholTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsDrugAlcoholReport.DrugAlcoholDataTableDataTable, ContractID As Object, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, ContractID, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsDrugTestViolationLetterTableAdapters
    Partial Public Class DrugTestViolationLetterTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for DrugTestViolationLetterTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsDrugTestViolationLetter.DrugTestViolationLetterDataTableDataTable, ID As Object) As Integer
            Return FillTable(dataTable, ID)
        End Function
    End Class
End Namespace

Namespace dsEmployeeActivityReportTableAdapters
    Partial Public Class ActivityLogReportNewTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ActivityLogReportNewTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsEmployeeActivityReport.ActivityLogReportNewDataTableDataTable, StartDate As Object, p1 As Object, ContractId As Object, UsernameList As Object, ActivityLogin As Object, ActivityEdit As Object, ActivityGmail As Object, ActivityDelete As Object, ActivityIntegration As Object) As Integer
            Return FillTable(dataTable, StartDate, p1, ContractId, UsernameList, ActivityLogin, ActivityEdit, ActivityGmail, ActivityDelete, ActivityIntegration)
        End Function
    End Class
End Namespace

Namespace dsFleetMaintServiceRecordReportTableAdapters
    Partial Public Class FleetMaintServiceRecordsTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for FleetMaintServiceRecordsTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsFleetMaintServiceRecordReport.FleetMaintServiceRecordsDataTable, p621355968000000000 As Object, p3154965120000000000 As Object, p0 As Object, vehicleId As Object) As Integer
            Return FillTable(dataTable, p621355968000000000, p3154965120000000000, p0, vehicleId)
        End Function
    End Class
End Namespace

Namespace dsGARVINEXVendorAuditReportTableAdapters
    Partial Public Class GARVINEXVendorAuditTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for GARVINEXVendorAuditTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsGARVINEXVendorAuditReport.GARVINEXVendorAuditDataTableDataTable, StartDate As Object, EndDate As Object, UserName As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate, UserName)
        End Function
    End Class
End Namespace

Namespace dsInvoiceDetailReportTableAdapters
    Partial Public Class InvoiceDetailTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for InvoiceDetailTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsInvoiceDetailReport.InvoiceDetailDataTableDataTable, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsLiveMVRListingTableAdapters
    Partial Public Class LiveMVRTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for LiveMVRTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsLiveMVRListing.LiveMVRDataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
End Namespace

Namespace dsMaintenanceSchedulesReportTableAdapters
    Partial Public Class MaintenanceSchedulesTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for MaintenanceSchedulesTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsMaintenanceSchedulesReport.MaintenanceSchedulesDataTable, ContractId As Object) As Integer
            Return FillTable(dataTable, ContractId)
        End Function
    End Class
End Namespace

Namespace dsMvrReportTableAdapters
    Partial Public Class IncidentPointsTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT ISNULL(SUM(ISNULL(StatePoints, 0)), 0) AS StatePoints, ISNULL(SUM(ISNULL(RiskPoints, 0)), 0) AS RiskPoints, COUNT(*) AS Incidents" & vbCrLf &
                "FROM SuperVision_Incident WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function Fill(dataTable As dsMvrReport.IncidentPointsDataTableDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class MvrReportTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT r.*, ISNULL(c.Name, r.ClientName) AS CustomerName" & vbCrLf &
                "FROM SuperVision_MVRReport r LEFT JOIN ServiceContract sc ON sc.ID = r.contractId LEFT JOIN Customer c ON c.ID = sc.CustomerID" & vbCrLf &
                "WHERE r.id = @id", "id")
        End Sub
        Public Function FillById(dataTable As dsMvrReport.MvrReportDataTable, id As Object) As Integer
            Return FillTable(dataTable, id)
        End Function
    End Class
    Partial Public Class SuperVision_AdditionalAlertAttributeTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT aa.* FROM SuperVision_AdditionalAlertAttribute aa INNER JOIN SuperVision_AdditionalAlert a ON a.AlertId = aa.alertId WHERE a.reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_AdditionalAlertAttributeDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_AdditionalAlertTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_AdditionalAlert WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_AdditionalAlertDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_ClassTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_Class WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_ClassDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_EndorsementTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT e.* FROM SuperVision_Endorsement e INNER JOIN SuperVision_Class c ON c.id = e.classId WHERE c.reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_EndorsementDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_IncidentAttributeTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT ia.* FROM SuperVision_IncidentAttribute ia INNER JOIN SuperVision_Incident i ON i.ID = ia.incidentId WHERE i.reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_IncidentAttributeDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_IncidentTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_Incident WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_IncidentDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_LicenseCommentTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_LicenseComment WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_LicenseCommentDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_MedicalCertificateTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM SuperVision_MedicalCertificate WHERE reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_MedicalCertificateDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
    Partial Public Class SuperVision_RestrictionTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("SELECT r.* FROM SuperVision_Restriction r INNER JOIN SuperVision_Class c ON c.id = r.classId WHERE c.reportId = @reportId", "reportId")
        End Sub
        Public Function FillByReportId(dataTable As dsMvrReport.SuperVision_RestrictionDataTable, reportId As Object) As Integer
            Return FillTable(dataTable, reportId)
        End Function
    End Class
End Namespace

Namespace dsNewClientChecklistReportTableAdapters
    Partial Public Class NewClientChecklistTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for NewClientChecklistTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsNewClientChecklistReport.NewClientChecklistDataTableDataTable, StartDate As Object, EndDate As Object) As Integer
            Return FillTable(dataTable, StartDate, EndDate)
        End Function
    End Class
End Namespace

Namespace dsPartnerAgreementReportTableAdapters
    Partial Public Class PartnerAgreementTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for PartnerAgreementTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsPartnerAgreementReport.PartnerAgreementDataTableDataTable, PartnerID As Object) As Integer
            Return FillTable(dataTable, PartnerID)
        End Function
    End Class
End Namespace

Namespace dsProspectContactDetailReportTableAdapters
    Partial Public Class ProspectContactDetailTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ProspectContactDetailTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsProspectContactDetailReport.ProspectContactDetailDataTableDataTable, ContactID As Object) As Integer
            Return FillTable(dataTable, ContactID)
        End Function
    End Class
End Namespace

Namespace dsSPHRecordTableAdapters
    Partial Public Class SPHRecordTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for SPHRecordTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsSPHRecord.SPHRecordDataTableDataTable, TCSSTaff As Object, EmpID As Object) As Integer
            Return FillTable(dataTable, TCSSTaff, EmpID)
        End Function
    End Class
End Namespace

Namespace dsSPHRequestReportTableAdapters
    Partial Public Class SPHRequestTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for SPHRequestTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsSPHRequestReport.SPHRequestDataTableDataTable, PrevEmpID As Object) As Integer
            Return FillTable(dataTable, PrevEmpID)
        End Function
    End Class
End Namespace

Namespace dsSalesLeadServiceItemsTableAdapters
    Partial Public Class ContractServiceItemsDataTableTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for ContractServiceItemsDataTableTableAdapter not written yet")
        End Sub
        Public Function FillByProspectID(dataTable As dsSalesLeadServiceItems.ContractServiceItemsDataTableDataTable, ID As Object) As Integer
            Return FillTable(dataTable, ID)
        End Function
    End Class
End Namespace

Namespace dsTier1CustomerReportTableAdapters
    Partial Public Class Tier1CustomerTableAdapter
        Inherits ReportTableAdapter
        Public Sub New()
            MyBase.New("-- SQL for Tier1CustomerTableAdapter not written yet")
        End Sub
        Public Function Fill(dataTable As dsTier1CustomerReport.Tier1CustomerDataTableDataTable) As Integer
            Return FillTable(dataTable)
        End Function
    End Class
End Namespace

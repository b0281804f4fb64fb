Partial Class MDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents optReports_ManagementReports_ClientContactExportReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractLoadReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_HAZMATExpiringReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_VendorExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_Prospects_ListingActive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_Prospects_ListingAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DrugAlcoholRandomizer_PositiveTestReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DriverReports_DriverPreQualStatusReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DriverReports_NewDriverPrequalReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_NewClientChecklist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_EmployeeReports_EmployeeActivityReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DriverReports_DriverPreQualStatusReportExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractStatusReport_ByClientExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractStatusReport_ByDateExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractStatusReport_ByStatusExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_PartnerAgreementEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_Web_ClientWebAccountEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_Web_MessagesToClientsEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optVendorNetwork_ProcessI3Bill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceAgreementTemplateEntryEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAutoServStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents clkAutoServUpdate As System.Windows.Forms.Timer
    Friend WithEvents ClientLossReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientResidualServicesReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DPQNavigatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_UnmatchedMVRs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ClientAttritionReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MVRDACHNavigatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optDocumentManagerOld As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optDocumentManagerNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_DocSubCatEntryEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optDocMgrLogReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_EmployerEntryEdit As System.Windows.Forms.ToolStripMenuItem
End Class

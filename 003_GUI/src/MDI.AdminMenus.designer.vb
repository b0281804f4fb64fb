Partial Class MDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents optAdministrative_ContractEndReasonEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_DrugAlcoholTestTypeEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_UserEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_OnsiteContractReportTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_ProspectActionEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_RegistrationDocumentTypeEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_TrainingTopicEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_UserPermissionTemplateEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_VehicleMakeEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_VehicleTireSizeEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_VehicleTypeEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_FinancialReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_EmployeeReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_Prospects As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_AuditReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DrugAlcoholRandomizer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DriverReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_CalendarReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optHelp_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clkTimeUpdate As System.Windows.Forms.Timer
    Friend WithEvents optAdministrative_EmployTimeTypeEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_ProspectSourceEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_Financial_CustomerPricing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_Financial_InvoiceDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_EmployeeReports_TimeReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_EmployeeReports_PermissionsDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ClientManagementReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractManagerRevenueReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ClientContactReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ClientServicesReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractStatusReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractStatusReport_ByClient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractStatusReport_ByDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_ManagementReports_ContractStatusReport_ByStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_AuditReports_DriverDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_AuditReports_VehicleDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DrugAlcoholRandomizer_RandomCompliance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DrugAlcoholRandomizer_ParticipationSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DriverReports_DriverPrequal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_DriverReports_DriverCDLSuspendedReport As ToolStripMenuItem
End Class

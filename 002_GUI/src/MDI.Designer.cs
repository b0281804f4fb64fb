using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class MDI : global::System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && (components is object))
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;
        public global::System.Windows.Forms.MenuStrip mainMenu;
        public global::System.Windows.Forms.ToolStripMenuItem EmployeeTimeToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optEmployeeTime_Navigator;
        public global::System.Windows.Forms.ToolStripMenuItem optEmployeeTime_Entry;
        public global::System.Windows.Forms.ToolStripMenuItem optSC_DACHQueryFileImport;
        public global::System.Windows.Forms.ToolStripMenuItem FinancialToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optFinancial_BillingNavigator;
        public global::System.Windows.Forms.ToolStripMenuItem optFinancial_QBSync;
        public global::System.Windows.Forms.ToolStripMenuItem optFinancial_CreateEarlyPayCredits;
        public global::System.Windows.Forms.ToolStripMenuItem optFinancial_BillingNavigatorLiveMVR;
        public global::System.Windows.Forms.ToolStripMenuItem AdministrativeToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem WebToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_Web_ClientWebAccountEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_Web_MessagesToClientsEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ClientCarrierTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ClientContactTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ClientContactTaskTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ClientEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ClientServiceTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ClientTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_CommodityHauledEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ContractEndReasonEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_DocSubCatEntryEdit;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_DrugAlcoholTestTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_EmployTimeTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_EmployerEntryEdit;
        public global::System.Windows.Forms.ToolStripMenuItem optFMCSAImport;
        public global::System.Windows.Forms.ToolStripMenuItem GoogleAPISetupToolStripMenuItem1;
        public global::System.Windows.Forms.ToolStripMenuItem GoogleAPISyncToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_OnsiteContractReportTemplate;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_OperationClassification;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_PartnerAgreementEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ProspectActionEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_ProspectSourceEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_RegistrationDocumentTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem ServiceAgreementTemplateEntryEditToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_TrainingTopicEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_UnmatchedMVRs;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_UserEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_UserPermissionTemplateEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_VehicleFuelTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_VehicleMakeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_VehicleTireSizeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optAdministrative_VehicleTypeEntry;
        public global::System.Windows.Forms.ToolStripMenuItem ReportsToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_FinancialReports;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_Financial_CustomerPricing;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_Financial_InvoiceDetail;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_EmployeeReports;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_EmployeeReports_EmployeeActivityReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_EmployeeReports_TimeReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_EmployeeReports_PermissionsDetail;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ClientManagementReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ClientManagementNewReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractManagerRevenueReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ClientContactReport;
        public global::System.Windows.Forms.ToolStripMenuItem ClientLossReportToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem ClientResidualServicesReportToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ClientServicesReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ClientValuation;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractStatusReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractStatusReport_ByClient;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractStatusReport_ByClientExport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractStatusReport_ByDate;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractStatusReport_ByDateExport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractStatusReport_ByStatus;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractStatusReport_ByStatusExport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ClientContactExportReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_ContractLoadReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_HAZMATExpiringReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ManagementReports_VendorExport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_Prospects;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_Prospects_ListingActive;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_Prospects_ListingAll;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_AuditReports;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_AuditReports_DriverDetail;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_AuditReports_VehicleDetail;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DrugAlcoholRandomizer;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DrugAlcoholRandomizer_RandomCompliance;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DrugAlcoholRandomizer_ParticipationSummary;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DrugAlcoholRandomizer_PositiveTestReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DriverReports;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DriverReports_DriverPrequal;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DriverReports_DriverCDLSuspendedReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DriverReports_DriverPreQualStatusReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DriverReports_DriverPreQualStatusReportExport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_DriverReports_NewDriverPrequalReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_CalendarReport;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_NewClientChecklist;
        public global::System.Windows.Forms.ToolStripMenuItem optReports_ClientAttritionReport;
        public global::System.Windows.Forms.ToolStripMenuItem DocumentManagerToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optDocMgrLogReport;
        public global::System.Windows.Forms.ToolStripMenuItem HelpToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem ChangeLogToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optHelp_About;
        public global::System.Windows.Forms.ToolStripMenuItem GmailAPITestToolStripMenuItem1;
        public global::System.Windows.Forms.ToolStripMenuItem optDev;
        public global::System.Windows.Forms.ToolStripMenuItem TestsToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem DrugSelectionToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem TempToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optDev_PathGetTempPath;
        public global::System.Windows.Forms.ToolStripMenuItem EntryToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem ChangeLogEntryToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem ObviVioBackgroundReportUpdateEntryToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem DocMigrationToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem AppEmploymentHistoryImportToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optClientStaffImport;
        public global::System.Windows.Forms.ToolStripMenuItem MapTestToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem EmailTestToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem MapBuilderToolStripMenuItem;
        public global::System.Windows.Forms.StatusStrip mainStatusStrip;
        public global::System.Windows.Forms.ToolStripStatusLabel lblUsername;
        public global::System.Windows.Forms.ToolStripStatusLabel lblStatus;
        public global::System.Windows.Forms.ToolStripStatusLabel lblAutoFMCSAStatus;
        public global::System.Windows.Forms.ToolStripStatusLabel lblAutoServStatus;
        public global::System.Windows.Forms.ToolStripStatusLabel lblTime;
        public global::System.Windows.Forms.ToolStripStatusLabel lblDate;
        public global::System.Windows.Forms.Timer clkTimeUpdate;
        public global::System.Windows.Forms.Timer clkAutoServUpdate;
        public global::System.Windows.Forms.ToolStripMenuItem ServiceContractsToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optServiceContracts_Entry;
        public global::System.Windows.Forms.ToolStripMenuItem optServiceContracts_Navigator;
        public global::System.Windows.Forms.ToolStripMenuItem optServiceContracts_HoursOfService;
        public global::System.Windows.Forms.ToolStripMenuItem optServiceContracts_HOSMassUpdate;
        public global::System.Windows.Forms.ToolStripMenuItem optServiceContracts_TrainingMassEntry;
        public global::System.Windows.Forms.ToolStripMenuItem DPQNavigatorToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem MVRDACHNavigatorToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optSCMapBuilder;
        public global::System.Windows.Forms.ToolStripMenuItem FollowUpTestingNavigatorToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optDocumentManager;
        public global::System.Windows.Forms.ToolStripMenuItem optDocumentManagerOld;
        public global::System.Windows.Forms.ToolStripMenuItem optDocumentManagerNew;
        public global::System.Windows.Forms.ToolStripMenuItem optAdmin_TaskAssignment;
        public global::System.Windows.Forms.ToolStripMenuItem CalendarToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optCalendar_Navigator;
        public global::System.Windows.Forms.ToolStripMenuItem optCalendar_EventEntry;
        public global::System.Windows.Forms.ToolStripMenuItem DrugAlcoholRandomizerToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optDrugRandomizer_ProfileEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optDrugRandomizer_Selection;
        public global::System.Windows.Forms.ToolStripMenuItem optDrugRandomizer_MultipleSelection;
        public global::System.Windows.Forms.ToolStripMenuItem optDrugRandomizer_Navigator;
        public global::System.Windows.Forms.ToolStripMenuItem optVendorNetwork;
        public global::System.Windows.Forms.ToolStripMenuItem optVendorNetwork_VendorEntry;
        public global::System.Windows.Forms.ToolStripMenuItem optVendorNetwork_ProcessVendorBill;
        public global::System.Windows.Forms.ToolStripMenuItem optVendorNetwork_ProcessI3Bill;
        public global::System.Windows.Forms.ToolStripMenuItem optVendorNetwork_CollectionSiteSearch;
        public global::System.Windows.Forms.ToolStripMenuItem optVendorNetwork_CollectionSiteSearchNew;
        public global::System.Windows.Forms.ToolStripMenuItem optProspects;
        public global::System.Windows.Forms.ToolStripMenuItem optProspects_Entry;
        public global::System.Windows.Forms.ToolStripMenuItem FileToolStripMenuItem;
        public global::System.Windows.Forms.ToolStripMenuItem optFile_CompanySettings;
        public global::System.Windows.Forms.ToolStripMenuItem optFile_AutomationServerSettings;
        public global::System.Windows.Forms.ToolStripMenuItem optFile_Exit;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(MDI));
            mainMenu = new System.Windows.Forms.MenuStrip();
            FileToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optFile_CompanySettings = new System.Windows.Forms.ToolStripMenuItem();
            optFile_AutomationServerSettings = new System.Windows.Forms.ToolStripMenuItem();
            optFile_Exit = new System.Windows.Forms.ToolStripMenuItem();
            ServiceContractsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optServiceContracts_Entry = new System.Windows.Forms.ToolStripMenuItem();
            optServiceContracts_Navigator = new System.Windows.Forms.ToolStripMenuItem();
            optServiceContracts_HoursOfService = new System.Windows.Forms.ToolStripMenuItem();
            optServiceContracts_HOSMassUpdate = new System.Windows.Forms.ToolStripMenuItem();
            optServiceContracts_TrainingMassEntry = new System.Windows.Forms.ToolStripMenuItem();
            DPQNavigatorToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            MVRDACHNavigatorToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optSCMapBuilder = new System.Windows.Forms.ToolStripMenuItem();
            FollowUpTestingNavigatorToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optSC_DACHQueryFileImport = new System.Windows.Forms.ToolStripMenuItem();
            optDocumentManager = new System.Windows.Forms.ToolStripMenuItem();
            optDocumentManagerOld = new System.Windows.Forms.ToolStripMenuItem();
            optDocumentManagerNew = new System.Windows.Forms.ToolStripMenuItem();
            CalendarToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optCalendar_Navigator = new System.Windows.Forms.ToolStripMenuItem();
            optCalendar_EventEntry = new System.Windows.Forms.ToolStripMenuItem();
            DrugAlcoholRandomizerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optDrugRandomizer_ProfileEntry = new System.Windows.Forms.ToolStripMenuItem();
            optDrugRandomizer_Selection = new System.Windows.Forms.ToolStripMenuItem();
            optDrugRandomizer_MultipleSelection = new System.Windows.Forms.ToolStripMenuItem();
            optDrugRandomizer_Navigator = new System.Windows.Forms.ToolStripMenuItem();
            optVendorNetwork = new System.Windows.Forms.ToolStripMenuItem();
            optVendorNetwork_VendorEntry = new System.Windows.Forms.ToolStripMenuItem();
            optVendorNetwork_ProcessVendorBill = new System.Windows.Forms.ToolStripMenuItem();
            optVendorNetwork_ProcessI3Bill = new System.Windows.Forms.ToolStripMenuItem();
            optVendorNetwork_CollectionSiteSearch = new System.Windows.Forms.ToolStripMenuItem();
            optVendorNetwork_CollectionSiteSearchNew = new System.Windows.Forms.ToolStripMenuItem();
            optProspects = new System.Windows.Forms.ToolStripMenuItem();
            optProspects_Entry = new System.Windows.Forms.ToolStripMenuItem();
            EmployeeTimeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optEmployeeTime_Navigator = new System.Windows.Forms.ToolStripMenuItem();
            optEmployeeTime_Entry = new System.Windows.Forms.ToolStripMenuItem();
            FinancialToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optFinancial_BillingNavigator = new System.Windows.Forms.ToolStripMenuItem();
            optFinancial_QBSync = new System.Windows.Forms.ToolStripMenuItem();
            optFinancial_CreateEarlyPayCredits = new System.Windows.Forms.ToolStripMenuItem();
            optFinancial_BillingNavigatorLiveMVR = new System.Windows.Forms.ToolStripMenuItem();
            AdministrativeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            WebToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_Web_ClientWebAccountEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_Web_MessagesToClientsEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ClientCarrierTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ClientContactTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ClientContactTaskTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ClientEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ClientServiceTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ClientTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_CommodityHauledEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ContractEndReasonEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_DocSubCatEntryEdit = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_DrugAlcoholTestTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_EmployTimeTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_EmployerEntryEdit = new System.Windows.Forms.ToolStripMenuItem();
            optFMCSAImport = new System.Windows.Forms.ToolStripMenuItem();
            GoogleAPISetupToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            GoogleAPISyncToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_OnsiteContractReportTemplate = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_OperationClassification = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_PartnerAgreementEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ProspectActionEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_ProspectSourceEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_RegistrationDocumentTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            ServiceAgreementTemplateEntryEditToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optAdmin_TaskAssignment = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_TrainingTopicEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_UnmatchedMVRs = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_UserEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_UserPermissionTemplateEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_VehicleFuelTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_VehicleMakeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_VehicleTireSizeEntry = new System.Windows.Forms.ToolStripMenuItem();
            optAdministrative_VehicleTypeEntry = new System.Windows.Forms.ToolStripMenuItem();
            ReportsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optReports_FinancialReports = new System.Windows.Forms.ToolStripMenuItem();
            optReports_Financial_CustomerPricing = new System.Windows.Forms.ToolStripMenuItem();
            optReports_Financial_InvoiceDetail = new System.Windows.Forms.ToolStripMenuItem();
            optReports_EmployeeReports = new System.Windows.Forms.ToolStripMenuItem();
            optReports_EmployeeReports_EmployeeActivityReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_EmployeeReports_TimeReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_EmployeeReports_PermissionsDetail = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ClientManagementReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ClientManagementNewReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractManagerRevenueReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ClientContactReport = new System.Windows.Forms.ToolStripMenuItem();
            ClientLossReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            ClientResidualServicesReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ClientServicesReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ClientValuation = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractStatusReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractStatusReport_ByClient = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractStatusReport_ByClientExport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractStatusReport_ByDate = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractStatusReport_ByDateExport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractStatusReport_ByStatus = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractStatusReport_ByStatusExport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ClientContactExportReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_ContractLoadReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_HAZMATExpiringReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ManagementReports_VendorExport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_Prospects = new System.Windows.Forms.ToolStripMenuItem();
            optReports_Prospects_ListingActive = new System.Windows.Forms.ToolStripMenuItem();
            optReports_Prospects_ListingAll = new System.Windows.Forms.ToolStripMenuItem();
            optReports_AuditReports = new System.Windows.Forms.ToolStripMenuItem();
            optReports_AuditReports_DriverDetail = new System.Windows.Forms.ToolStripMenuItem();
            optReports_AuditReports_VehicleDetail = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DrugAlcoholRandomizer = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DrugAlcoholRandomizer_RandomCompliance = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DrugAlcoholRandomizer_ParticipationSummary = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DrugAlcoholRandomizer_PositiveTestReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DriverReports = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DriverReports_DriverPrequal = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DriverReports_DriverCDLSuspendedReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DriverReports_DriverPreQualStatusReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DriverReports_DriverPreQualStatusReportExport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_DriverReports_NewDriverPrequalReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_CalendarReport = new System.Windows.Forms.ToolStripMenuItem();
            optReports_NewClientChecklist = new System.Windows.Forms.ToolStripMenuItem();
            optReports_ClientAttritionReport = new System.Windows.Forms.ToolStripMenuItem();
            DocumentManagerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optDocMgrLogReport = new System.Windows.Forms.ToolStripMenuItem();
            HelpToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            ChangeLogToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optHelp_About = new System.Windows.Forms.ToolStripMenuItem();
            GmailAPITestToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            optDev = new System.Windows.Forms.ToolStripMenuItem();
            TestsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            DrugSelectionToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            TempToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optDev_PathGetTempPath = new System.Windows.Forms.ToolStripMenuItem();
            EntryToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            ChangeLogEntryToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            ObviVioBackgroundReportUpdateEntryToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            DocMigrationToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            AppEmploymentHistoryImportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            optClientStaffImport = new System.Windows.Forms.ToolStripMenuItem();
            MapTestToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            EmailTestToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            MapBuilderToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            mainStatusStrip = new System.Windows.Forms.StatusStrip();
            lblUsername = new System.Windows.Forms.ToolStripStatusLabel();
            lblStatus = new System.Windows.Forms.ToolStripStatusLabel();
            lblAutoFMCSAStatus = new System.Windows.Forms.ToolStripStatusLabel();
            lblAutoServStatus = new System.Windows.Forms.ToolStripStatusLabel();
            lblTime = new System.Windows.Forms.ToolStripStatusLabel();
            lblDate = new System.Windows.Forms.ToolStripStatusLabel();
            clkTimeUpdate = new System.Windows.Forms.Timer(components);
            clkAutoServUpdate = new System.Windows.Forms.Timer(components);
            mainMenu.SuspendLayout();
            mainStatusStrip.SuspendLayout();
            SuspendLayout();
            // 
            // mainMenu
            // 
            mainMenu.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { FileToolStripMenuItem, ServiceContractsToolStripMenuItem, optDocumentManager, CalendarToolStripMenuItem, DrugAlcoholRandomizerToolStripMenuItem, optVendorNetwork, optProspects, EmployeeTimeToolStripMenuItem, FinancialToolStripMenuItem, AdministrativeToolStripMenuItem, ReportsToolStripMenuItem, HelpToolStripMenuItem, optDev });
            mainMenu.Location = new System.Drawing.Point(0, 0);
            mainMenu.Name = "mainMenu";
            mainMenu.Size = new System.Drawing.Size(1327, 24);
            mainMenu.TabIndex = 0;
            mainMenu.Text = "mainMenu";
            mainMenu.Visible = false;
            // 
            // FileToolStripMenuItem
            // 
            FileToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optFile_CompanySettings, optFile_AutomationServerSettings, optFile_Exit });
            FileToolStripMenuItem.Name = "FileToolStripMenuItem";
            FileToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            FileToolStripMenuItem.Size = new System.Drawing.Size(37, 20);
            FileToolStripMenuItem.Text = "File";
            // 
            // optFile_CompanySettings
            // 
            optFile_CompanySettings.Name = "optFile_CompanySettings";
            optFile_CompanySettings.Size = new System.Drawing.Size(218, 22);
            optFile_CompanySettings.Text = "Company Settings";
            // 
            // optFile_AutomationServerSettings
            // 
            optFile_AutomationServerSettings.Name = "optFile_AutomationServerSettings";
            optFile_AutomationServerSettings.Size = new System.Drawing.Size(218, 22);
            optFile_AutomationServerSettings.Text = "Automation Server Settings";
            // 
            // optFile_Exit
            // 
            optFile_Exit.Name = "optFile_Exit";
            optFile_Exit.Size = new System.Drawing.Size(218, 22);
            optFile_Exit.Text = "Exit";
            // 
            // ServiceContractsToolStripMenuItem
            // 
            ServiceContractsToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optServiceContracts_Entry, optServiceContracts_Navigator, optServiceContracts_HoursOfService, optServiceContracts_HOSMassUpdate, optServiceContracts_TrainingMassEntry, DPQNavigatorToolStripMenuItem, MVRDACHNavigatorToolStripMenuItem, optSCMapBuilder, FollowUpTestingNavigatorToolStripMenuItem, optSC_DACHQueryFileImport });
            ServiceContractsToolStripMenuItem.Name = "ServiceContractsToolStripMenuItem";
            ServiceContractsToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            ServiceContractsToolStripMenuItem.Size = new System.Drawing.Size(110, 20);
            ServiceContractsToolStripMenuItem.Text = "Service Contracts";
            // 
            // optServiceContracts_Entry
            // 
            optServiceContracts_Entry.Name = "optServiceContracts_Entry";
            optServiceContracts_Entry.Size = new System.Drawing.Size(224, 22);
            optServiceContracts_Entry.Text = "Service Contract Entry/Edit";
            // 
            // optServiceContracts_Navigator
            // 
            optServiceContracts_Navigator.Name = "optServiceContracts_Navigator";
            optServiceContracts_Navigator.Size = new System.Drawing.Size(224, 22);
            optServiceContracts_Navigator.Text = "Search Navigator";
            // 
            // optServiceContracts_HoursOfService
            // 
            optServiceContracts_HoursOfService.Name = "optServiceContracts_HoursOfService";
            optServiceContracts_HoursOfService.Size = new System.Drawing.Size(224, 22);
            optServiceContracts_HoursOfService.Text = "Hours of Service";
            // 
            // optServiceContracts_HOSMassUpdate
            // 
            optServiceContracts_HOSMassUpdate.Name = "optServiceContracts_HOSMassUpdate";
            optServiceContracts_HOSMassUpdate.Size = new System.Drawing.Size(224, 22);
            optServiceContracts_HOSMassUpdate.Text = "HOS Mass Update";
            // 
            // optServiceContracts_TrainingMassEntry
            // 
            optServiceContracts_TrainingMassEntry.Name = "optServiceContracts_TrainingMassEntry";
            optServiceContracts_TrainingMassEntry.Size = new System.Drawing.Size(224, 22);
            optServiceContracts_TrainingMassEntry.Text = "Training Mass Entry";
            // 
            // DPQNavigatorToolStripMenuItem
            // 
            DPQNavigatorToolStripMenuItem.Name = "DPQNavigatorToolStripMenuItem";
            DPQNavigatorToolStripMenuItem.Size = new System.Drawing.Size(224, 22);
            DPQNavigatorToolStripMenuItem.Text = "DPQ Navigator";
            // 
            // MVRDACHNavigatorToolStripMenuItem
            // 
            MVRDACHNavigatorToolStripMenuItem.Name = "MVRDACHNavigatorToolStripMenuItem";
            MVRDACHNavigatorToolStripMenuItem.Size = new System.Drawing.Size(224, 22);
            MVRDACHNavigatorToolStripMenuItem.Text = "MVR/DACH Navigator";
            // 
            // optSCMapBuilder
            // 
            optSCMapBuilder.Name = "optSCMapBuilder";
            optSCMapBuilder.Size = new System.Drawing.Size(224, 22);
            optSCMapBuilder.Text = "Google Map Builder";
            // 
            // FollowUpTestingNavigatorToolStripMenuItem
            // 
            FollowUpTestingNavigatorToolStripMenuItem.Name = "FollowUpTestingNavigatorToolStripMenuItem";
            FollowUpTestingNavigatorToolStripMenuItem.Size = new System.Drawing.Size(224, 22);
            FollowUpTestingNavigatorToolStripMenuItem.Text = "Follow-Up Testing Navigator";
            // 
            // optSC_DACHQueryFileImport
            // 
            optSC_DACHQueryFileImport.Name = "optSC_DACHQueryFileImport";
            optSC_DACHQueryFileImport.Size = new System.Drawing.Size(224, 22);
            optSC_DACHQueryFileImport.Text = "DACH Query File Import";
            // 
            // optDocumentManager
            // 
            optDocumentManager.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optDocumentManagerOld, optDocumentManagerNew });
            optDocumentManager.Name = "optDocumentManager";
            optDocumentManager.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            optDocumentManager.Size = new System.Drawing.Size(125, 20);
            optDocumentManager.Text = "Document Manager";
            // 
            // optDocumentManagerOld
            // 
            optDocumentManagerOld.Enabled = false;
            optDocumentManagerOld.Name = "optDocumentManagerOld";
            optDocumentManagerOld.Size = new System.Drawing.Size(210, 22);
            optDocumentManagerOld.Text = "Document Manager - Old";
            optDocumentManagerOld.Visible = false;
            // 
            // optDocumentManagerNew
            // 
            optDocumentManagerNew.Name = "optDocumentManagerNew";
            optDocumentManagerNew.Size = new System.Drawing.Size(210, 22);
            optDocumentManagerNew.Text = "Document Manager";
            // 
            // CalendarToolStripMenuItem
            // 
            CalendarToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optCalendar_Navigator, optCalendar_EventEntry });
            CalendarToolStripMenuItem.Name = "CalendarToolStripMenuItem";
            CalendarToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            CalendarToolStripMenuItem.Size = new System.Drawing.Size(66, 20);
            CalendarToolStripMenuItem.Text = "Calendar";
            // 
            // optCalendar_Navigator
            // 
            optCalendar_Navigator.Name = "optCalendar_Navigator";
            optCalendar_Navigator.Size = new System.Drawing.Size(176, 22);
            optCalendar_Navigator.Text = "Calendar Navigator";
            // 
            // optCalendar_EventEntry
            // 
            optCalendar_EventEntry.Name = "optCalendar_EventEntry";
            optCalendar_EventEntry.Size = new System.Drawing.Size(176, 22);
            optCalendar_EventEntry.Text = "Event Entry";
            // 
            // DrugAlcoholRandomizerToolStripMenuItem
            // 
            DrugAlcoholRandomizerToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optDrugRandomizer_ProfileEntry, optDrugRandomizer_Selection, optDrugRandomizer_MultipleSelection, optDrugRandomizer_Navigator });
            DrugAlcoholRandomizerToolStripMenuItem.Name = "DrugAlcoholRandomizerToolStripMenuItem";
            DrugAlcoholRandomizerToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            DrugAlcoholRandomizerToolStripMenuItem.Size = new System.Drawing.Size(168, 20);
            DrugAlcoholRandomizerToolStripMenuItem.Text = "Drug && Alcohol Randomizer";
            // 
            // optDrugRandomizer_ProfileEntry
            // 
            optDrugRandomizer_ProfileEntry.Name = "optDrugRandomizer_ProfileEntry";
            optDrugRandomizer_ProfileEntry.Size = new System.Drawing.Size(264, 22);
            optDrugRandomizer_ProfileEntry.Text = "Profile Entry/Edit";
            // 
            // optDrugRandomizer_Selection
            // 
            optDrugRandomizer_Selection.Name = "optDrugRandomizer_Selection";
            optDrugRandomizer_Selection.Size = new System.Drawing.Size(264, 22);
            optDrugRandomizer_Selection.Text = "Drug Randomizer Selection";
            // 
            // optDrugRandomizer_MultipleSelection
            // 
            optDrugRandomizer_MultipleSelection.Name = "optDrugRandomizer_MultipleSelection";
            optDrugRandomizer_MultipleSelection.Size = new System.Drawing.Size(264, 22);
            optDrugRandomizer_MultipleSelection.Text = "Drug Randomizer Multiple Selection";
            // 
            // optDrugRandomizer_Navigator
            // 
            optDrugRandomizer_Navigator.Name = "optDrugRandomizer_Navigator";
            optDrugRandomizer_Navigator.Size = new System.Drawing.Size(264, 22);
            optDrugRandomizer_Navigator.Text = "Drug Randomizer Navigator";
            // 
            // optVendorNetwork
            // 
            optVendorNetwork.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optVendorNetwork_VendorEntry, optVendorNetwork_ProcessVendorBill, optVendorNetwork_ProcessI3Bill, optVendorNetwork_CollectionSiteSearch, optVendorNetwork_CollectionSiteSearchNew });
            optVendorNetwork.Name = "optVendorNetwork";
            optVendorNetwork.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            optVendorNetwork.Size = new System.Drawing.Size(133, 20);
            optVendorNetwork.Text = "D&&A Vendor Network";
            // 
            // optVendorNetwork_VendorEntry
            // 
            optVendorNetwork_VendorEntry.Name = "optVendorNetwork_VendorEntry";
            optVendorNetwork_VendorEntry.Size = new System.Drawing.Size(223, 22);
            optVendorNetwork_VendorEntry.Text = "Vendor Entry/Edit";
            // 
            // optVendorNetwork_ProcessVendorBill
            // 
            optVendorNetwork_ProcessVendorBill.Name = "optVendorNetwork_ProcessVendorBill";
            optVendorNetwork_ProcessVendorBill.Size = new System.Drawing.Size(223, 22);
            optVendorNetwork_ProcessVendorBill.Text = "Process Bill From Vendor";
            // 
            // optVendorNetwork_ProcessI3Bill
            // 
            optVendorNetwork_ProcessI3Bill.Name = "optVendorNetwork_ProcessI3Bill";
            optVendorNetwork_ProcessI3Bill.Size = new System.Drawing.Size(223, 22);
            optVendorNetwork_ProcessI3Bill.Text = "Process Bill From obviVio";
            // 
            // optVendorNetwork_CollectionSiteSearch
            // 
            optVendorNetwork_CollectionSiteSearch.Name = "optVendorNetwork_CollectionSiteSearch";
            optVendorNetwork_CollectionSiteSearch.Size = new System.Drawing.Size(223, 22);
            optVendorNetwork_CollectionSiteSearch.Text = "Collection Site Search";
            // 
            // optVendorNetwork_CollectionSiteSearchNew
            // 
            optVendorNetwork_CollectionSiteSearchNew.Name = "optVendorNetwork_CollectionSiteSearchNew";
            optVendorNetwork_CollectionSiteSearchNew.Size = new System.Drawing.Size(223, 22);
            optVendorNetwork_CollectionSiteSearchNew.Text = "Collection Site Search - New";
            // 
            // optProspects
            // 
            optProspects.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optProspects_Entry });
            optProspects.Name = "optProspects";
            optProspects.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            optProspects.Size = new System.Drawing.Size(70, 20);
            optProspects.Text = "Prospects";
            // 
            // optProspects_Entry
            // 
            optProspects_Entry.Name = "optProspects_Entry";
            optProspects_Entry.Size = new System.Drawing.Size(175, 22);
            optProspects_Entry.Text = "Prospect Entry/Edit";
            // 
            // EmployeeTimeToolStripMenuItem
            // 
            EmployeeTimeToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optEmployeeTime_Navigator, optEmployeeTime_Entry });
            EmployeeTimeToolStripMenuItem.Name = "EmployeeTimeToolStripMenuItem";
            EmployeeTimeToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            EmployeeTimeToolStripMenuItem.Size = new System.Drawing.Size(100, 20);
            EmployeeTimeToolStripMenuItem.Text = "Employee Time";
            // 
            // optEmployeeTime_Navigator
            // 
            optEmployeeTime_Navigator.Name = "optEmployeeTime_Navigator";
            optEmployeeTime_Navigator.Size = new System.Drawing.Size(155, 22);
            optEmployeeTime_Navigator.Text = "Time Navigator";
            // 
            // optEmployeeTime_Entry
            // 
            optEmployeeTime_Entry.Name = "optEmployeeTime_Entry";
            optEmployeeTime_Entry.Size = new System.Drawing.Size(155, 22);
            optEmployeeTime_Entry.Text = "Time Entry/Edit";
            // 
            // FinancialToolStripMenuItem
            // 
            FinancialToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optFinancial_BillingNavigator, optFinancial_QBSync, optFinancial_CreateEarlyPayCredits, optFinancial_BillingNavigatorLiveMVR });
            FinancialToolStripMenuItem.Name = "FinancialToolStripMenuItem";
            FinancialToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            FinancialToolStripMenuItem.Size = new System.Drawing.Size(66, 20);
            FinancialToolStripMenuItem.Text = "Financial";
            // 
            // optFinancial_BillingNavigator
            // 
            optFinancial_BillingNavigator.Name = "optFinancial_BillingNavigator";
            optFinancial_BillingNavigator.Size = new System.Drawing.Size(335, 22);
            optFinancial_BillingNavigator.Text = "Billing Navigator";
            // 
            // optFinancial_QBSync
            // 
            optFinancial_QBSync.Name = "optFinancial_QBSync";
            optFinancial_QBSync.Size = new System.Drawing.Size(335, 22);
            optFinancial_QBSync.Text = "QB Sync";
            // 
            // optFinancial_CreateEarlyPayCredits
            // 
            optFinancial_CreateEarlyPayCredits.Name = "optFinancial_CreateEarlyPayCredits";
            optFinancial_CreateEarlyPayCredits.Size = new System.Drawing.Size(335, 22);
            optFinancial_CreateEarlyPayCredits.Text = "Create Early Pay Credits";
            // 
            // optFinancial_BillingNavigatorLiveMVR
            // 
            optFinancial_BillingNavigatorLiveMVR.Name = "optFinancial_BillingNavigatorLiveMVR";
            optFinancial_BillingNavigatorLiveMVR.Size = new System.Drawing.Size(335, 22);
            optFinancial_BillingNavigatorLiveMVR.Text = "LiveMVR Monitoring Enrollment Billing Navigator";
            // 
            // AdministrativeToolStripMenuItem
            // 
            AdministrativeToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { WebToolStripMenuItem, optAdministrative_ClientCarrierTypeEntry, optAdministrative_ClientContactTypeEntry, optAdministrative_ClientContactTaskTypeEntry, optAdministrative_ClientEntry, optAdministrative_ClientServiceTypeEntry, optAdministrative_ClientTypeEntry, optAdministrative_CommodityHauledEntry, optAdministrative_ContractEndReasonEntry, optAdministrative_DocSubCatEntryEdit, optAdministrative_DrugAlcoholTestTypeEntry, optAdministrative_EmployTimeTypeEntry, optAdministrative_EmployerEntryEdit, optFMCSAImport, GoogleAPISetupToolStripMenuItem1, GoogleAPISyncToolStripMenuItem, optAdministrative_OnsiteContractReportTemplate, optAdministrative_OperationClassification, optAdministrative_PartnerAgreementEntry, optAdministrative_ProspectActionEntry, optAdministrative_ProspectSourceEntry, optAdministrative_RegistrationDocumentTypeEntry, ServiceAgreementTemplateEntryEditToolStripMenuItem, optAdmin_TaskAssignment, optAdministrative_TrainingTopicEntry, optAdministrative_UnmatchedMVRs, optAdministrative_UserEntry, optAdministrative_UserPermissionTemplateEntry, optAdministrative_VehicleFuelTypeEntry, optAdministrative_VehicleMakeEntry, optAdministrative_VehicleTireSizeEntry, optAdministrative_VehicleTypeEntry });
            AdministrativeToolStripMenuItem.Name = "AdministrativeToolStripMenuItem";
            AdministrativeToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            AdministrativeToolStripMenuItem.Size = new System.Drawing.Size(96, 20);
            AdministrativeToolStripMenuItem.Text = "Administrative";
            // 
            // WebToolStripMenuItem
            // 
            WebToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optAdministrative_Web_ClientWebAccountEntry, optAdministrative_Web_MessagesToClientsEntry });
            WebToolStripMenuItem.Name = "WebToolStripMenuItem";
            WebToolStripMenuItem.Size = new System.Drawing.Size(279, 22);
            WebToolStripMenuItem.Text = "Web Portal";
            // 
            // optAdministrative_Web_ClientWebAccountEntry
            // 
            optAdministrative_Web_ClientWebAccountEntry.Name = "optAdministrative_Web_ClientWebAccountEntry";
            optAdministrative_Web_ClientWebAccountEntry.Size = new System.Drawing.Size(210, 22);
            optAdministrative_Web_ClientWebAccountEntry.Text = "Client Web Account Entry";
            // 
            // optAdministrative_Web_MessagesToClientsEntry
            // 
            optAdministrative_Web_MessagesToClientsEntry.Name = "optAdministrative_Web_MessagesToClientsEntry";
            optAdministrative_Web_MessagesToClientsEntry.Size = new System.Drawing.Size(210, 22);
            optAdministrative_Web_MessagesToClientsEntry.Text = "Messages to Clients Entry";
            // 
            // optAdministrative_ClientCarrierTypeEntry
            // 
            optAdministrative_ClientCarrierTypeEntry.Name = "optAdministrative_ClientCarrierTypeEntry";
            optAdministrative_ClientCarrierTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ClientCarrierTypeEntry.Text = "Client Carrier Type Entry/Edit";
            // 
            // optAdministrative_ClientContactTypeEntry
            // 
            optAdministrative_ClientContactTypeEntry.Name = "optAdministrative_ClientContactTypeEntry";
            optAdministrative_ClientContactTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ClientContactTypeEntry.Text = "Client Contact Type Entry/Edit";
            // 
            // optAdministrative_ClientContactTaskTypeEntry
            // 
            optAdministrative_ClientContactTaskTypeEntry.Name = "optAdministrative_ClientContactTaskTypeEntry";
            optAdministrative_ClientContactTaskTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ClientContactTaskTypeEntry.Text = "Client Contact Task Type Entry/Edit";
            // 
            // optAdministrative_ClientEntry
            // 
            optAdministrative_ClientEntry.Name = "optAdministrative_ClientEntry";
            optAdministrative_ClientEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ClientEntry.Text = "Client Entry/Edit";
            // 
            // optAdministrative_ClientServiceTypeEntry
            // 
            optAdministrative_ClientServiceTypeEntry.Name = "optAdministrative_ClientServiceTypeEntry";
            optAdministrative_ClientServiceTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ClientServiceTypeEntry.Text = "Client Service Type Entry/Edit";
            // 
            // optAdministrative_ClientTypeEntry
            // 
            optAdministrative_ClientTypeEntry.Name = "optAdministrative_ClientTypeEntry";
            optAdministrative_ClientTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ClientTypeEntry.Text = "Client Type Entry/Edit";
            // 
            // optAdministrative_CommodityHauledEntry
            // 
            optAdministrative_CommodityHauledEntry.Name = "optAdministrative_CommodityHauledEntry";
            optAdministrative_CommodityHauledEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_CommodityHauledEntry.Text = "Commodity Hauled Entry/Edit";
            // 
            // optAdministrative_ContractEndReasonEntry
            // 
            optAdministrative_ContractEndReasonEntry.Name = "optAdministrative_ContractEndReasonEntry";
            optAdministrative_ContractEndReasonEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ContractEndReasonEntry.Text = "Contract End Reason Entry/Edit";
            // 
            // optAdministrative_DocSubCatEntryEdit
            // 
            optAdministrative_DocSubCatEntryEdit.Name = "optAdministrative_DocSubCatEntryEdit";
            optAdministrative_DocSubCatEntryEdit.Size = new System.Drawing.Size(279, 22);
            optAdministrative_DocSubCatEntryEdit.Text = "Document Subcategory Entry/Edit";
            // 
            // optAdministrative_DrugAlcoholTestTypeEntry
            // 
            optAdministrative_DrugAlcoholTestTypeEntry.Name = "optAdministrative_DrugAlcoholTestTypeEntry";
            optAdministrative_DrugAlcoholTestTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_DrugAlcoholTestTypeEntry.Text = "Drug Alcohol Test Type Entry/Edit";
            // 
            // optAdministrative_EmployTimeTypeEntry
            // 
            optAdministrative_EmployTimeTypeEntry.Name = "optAdministrative_EmployTimeTypeEntry";
            optAdministrative_EmployTimeTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_EmployTimeTypeEntry.Text = "Employee Time Type Entry/Edit";
            // 
            // optAdministrative_EmployerEntryEdit
            // 
            optAdministrative_EmployerEntryEdit.Name = "optAdministrative_EmployerEntryEdit";
            optAdministrative_EmployerEntryEdit.Size = new System.Drawing.Size(279, 22);
            optAdministrative_EmployerEntryEdit.Text = "Employer Entry/Edit";
            // 
            // optFMCSAImport
            // 
            optFMCSAImport.Name = "optFMCSAImport";
            optFMCSAImport.Size = new System.Drawing.Size(279, 22);
            optFMCSAImport.Text = "FMCSA Import";
            // 
            // GoogleAPISetupToolStripMenuItem1
            // 
            GoogleAPISetupToolStripMenuItem1.Name = "GoogleAPISetupToolStripMenuItem1";
            GoogleAPISetupToolStripMenuItem1.Size = new System.Drawing.Size(279, 22);
            GoogleAPISetupToolStripMenuItem1.Text = "Google API Setup";
            // 
            // GoogleAPISyncToolStripMenuItem
            // 
            GoogleAPISyncToolStripMenuItem.Name = "GoogleAPISyncToolStripMenuItem";
            GoogleAPISyncToolStripMenuItem.Size = new System.Drawing.Size(279, 22);
            GoogleAPISyncToolStripMenuItem.Text = "Google API Sync";
            // 
            // optAdministrative_OnsiteContractReportTemplate
            // 
            optAdministrative_OnsiteContractReportTemplate.Name = "optAdministrative_OnsiteContractReportTemplate";
            optAdministrative_OnsiteContractReportTemplate.Size = new System.Drawing.Size(279, 22);
            optAdministrative_OnsiteContractReportTemplate.Text = "Onsite Contract Report Template";
            // 
            // optAdministrative_OperationClassification
            // 
            optAdministrative_OperationClassification.Name = "optAdministrative_OperationClassification";
            optAdministrative_OperationClassification.Size = new System.Drawing.Size(279, 22);
            optAdministrative_OperationClassification.Text = "Operation Classification Entry/Edit";
            // 
            // optAdministrative_PartnerAgreementEntry
            // 
            optAdministrative_PartnerAgreementEntry.Name = "optAdministrative_PartnerAgreementEntry";
            optAdministrative_PartnerAgreementEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_PartnerAgreementEntry.Text = "Partner Agreement Entry/Edit";
            // 
            // optAdministrative_ProspectActionEntry
            // 
            optAdministrative_ProspectActionEntry.Name = "optAdministrative_ProspectActionEntry";
            optAdministrative_ProspectActionEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ProspectActionEntry.Text = "Prospect Action Entry/Edit";
            // 
            // optAdministrative_ProspectSourceEntry
            // 
            optAdministrative_ProspectSourceEntry.Name = "optAdministrative_ProspectSourceEntry";
            optAdministrative_ProspectSourceEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_ProspectSourceEntry.Text = "Prospect Source Entry/Edit";
            // 
            // optAdministrative_RegistrationDocumentTypeEntry
            // 
            optAdministrative_RegistrationDocumentTypeEntry.Name = "optAdministrative_RegistrationDocumentTypeEntry";
            optAdministrative_RegistrationDocumentTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_RegistrationDocumentTypeEntry.Text = "Registration Document Type Entry/Edit";
            // 
            // ServiceAgreementTemplateEntryEditToolStripMenuItem
            // 
            ServiceAgreementTemplateEntryEditToolStripMenuItem.Name = "ServiceAgreementTemplateEntryEditToolStripMenuItem";
            ServiceAgreementTemplateEntryEditToolStripMenuItem.Size = new System.Drawing.Size(279, 22);
            ServiceAgreementTemplateEntryEditToolStripMenuItem.Text = "Service Agreement Template Entry/Edit";
            // 
            // optAdmin_TaskAssignment
            // 
            optAdmin_TaskAssignment.Name = "optAdmin_TaskAssignment";
            optAdmin_TaskAssignment.Size = new System.Drawing.Size(279, 22);
            optAdmin_TaskAssignment.Text = "Task Assignment Entry";
            // 
            // optAdministrative_TrainingTopicEntry
            // 
            optAdministrative_TrainingTopicEntry.Name = "optAdministrative_TrainingTopicEntry";
            optAdministrative_TrainingTopicEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_TrainingTopicEntry.Text = "Training Topic Entry/Edit";
            // 
            // optAdministrative_UnmatchedMVRs
            // 
            optAdministrative_UnmatchedMVRs.Name = "optAdministrative_UnmatchedMVRs";
            optAdministrative_UnmatchedMVRs.Size = new System.Drawing.Size(279, 22);
            optAdministrative_UnmatchedMVRs.Text = "Unmatched MVRs";
            // 
            // optAdministrative_UserEntry
            // 
            optAdministrative_UserEntry.Name = "optAdministrative_UserEntry";
            optAdministrative_UserEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_UserEntry.Text = "User Entry/Edit";
            // 
            // optAdministrative_UserPermissionTemplateEntry
            // 
            optAdministrative_UserPermissionTemplateEntry.Name = "optAdministrative_UserPermissionTemplateEntry";
            optAdministrative_UserPermissionTemplateEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_UserPermissionTemplateEntry.Text = "User Permission Template Entry/Edit";
            // 
            // optAdministrative_VehicleFuelTypeEntry
            // 
            optAdministrative_VehicleFuelTypeEntry.Name = "optAdministrative_VehicleFuelTypeEntry";
            optAdministrative_VehicleFuelTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_VehicleFuelTypeEntry.Text = "Vehicle Fuel Type Entry/Edit";
            // 
            // optAdministrative_VehicleMakeEntry
            // 
            optAdministrative_VehicleMakeEntry.Name = "optAdministrative_VehicleMakeEntry";
            optAdministrative_VehicleMakeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_VehicleMakeEntry.Text = "Vehicle Make Entry/Edit";
            // 
            // optAdministrative_VehicleTireSizeEntry
            // 
            optAdministrative_VehicleTireSizeEntry.Name = "optAdministrative_VehicleTireSizeEntry";
            optAdministrative_VehicleTireSizeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_VehicleTireSizeEntry.Text = "Vehicle Tire Size Entry/Edit";
            // 
            // optAdministrative_VehicleTypeEntry
            // 
            optAdministrative_VehicleTypeEntry.Name = "optAdministrative_VehicleTypeEntry";
            optAdministrative_VehicleTypeEntry.Size = new System.Drawing.Size(279, 22);
            optAdministrative_VehicleTypeEntry.Text = "Vehicle Type Entry/Edit";
            // 
            // ReportsToolStripMenuItem
            // 
            ReportsToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_FinancialReports, optReports_EmployeeReports, optReports_ManagementReports, optReports_Prospects, optReports_AuditReports, optReports_DrugAlcoholRandomizer, optReports_DriverReports, optReports_CalendarReport, optReports_NewClientChecklist, optReports_ClientAttritionReport, DocumentManagerToolStripMenuItem });
            ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem";
            ReportsToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            ReportsToolStripMenuItem.Size = new System.Drawing.Size(59, 20);
            ReportsToolStripMenuItem.Text = "Reports";
            // 
            // optReports_FinancialReports
            // 
            optReports_FinancialReports.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_Financial_CustomerPricing, optReports_Financial_InvoiceDetail });
            optReports_FinancialReports.Name = "optReports_FinancialReports";
            optReports_FinancialReports.Size = new System.Drawing.Size(223, 22);
            optReports_FinancialReports.Text = "Financial Reports";
            // 
            // optReports_Financial_CustomerPricing
            // 
            optReports_Financial_CustomerPricing.Name = "optReports_Financial_CustomerPricing";
            optReports_Financial_CustomerPricing.Size = new System.Drawing.Size(204, 22);
            optReports_Financial_CustomerPricing.Text = "Customer Pricing Report";
            // 
            // optReports_Financial_InvoiceDetail
            // 
            optReports_Financial_InvoiceDetail.Name = "optReports_Financial_InvoiceDetail";
            optReports_Financial_InvoiceDetail.Size = new System.Drawing.Size(204, 22);
            optReports_Financial_InvoiceDetail.Text = "Invoice Detail Report";
            // 
            // optReports_EmployeeReports
            // 
            optReports_EmployeeReports.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_EmployeeReports_EmployeeActivityReport, optReports_EmployeeReports_TimeReport, optReports_EmployeeReports_PermissionsDetail });
            optReports_EmployeeReports.Name = "optReports_EmployeeReports";
            optReports_EmployeeReports.Size = new System.Drawing.Size(223, 22);
            optReports_EmployeeReports.Text = "Employee Reports";
            // 
            // optReports_EmployeeReports_EmployeeActivityReport
            // 
            optReports_EmployeeReports_EmployeeActivityReport.Name = "optReports_EmployeeReports_EmployeeActivityReport";
            optReports_EmployeeReports_EmployeeActivityReport.Size = new System.Drawing.Size(225, 22);
            optReports_EmployeeReports_EmployeeActivityReport.Text = "Employee Activity Report";
            // 
            // optReports_EmployeeReports_TimeReport
            // 
            optReports_EmployeeReports_TimeReport.Name = "optReports_EmployeeReports_TimeReport";
            optReports_EmployeeReports_TimeReport.Size = new System.Drawing.Size(225, 22);
            optReports_EmployeeReports_TimeReport.Text = "Employee Time Report";
            // 
            // optReports_EmployeeReports_PermissionsDetail
            // 
            optReports_EmployeeReports_PermissionsDetail.Name = "optReports_EmployeeReports_PermissionsDetail";
            optReports_EmployeeReports_PermissionsDetail.Size = new System.Drawing.Size(225, 22);
            optReports_EmployeeReports_PermissionsDetail.Text = "Employee Permissions Detail";
            // 
            // optReports_ManagementReports
            // 
            optReports_ManagementReports.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_ManagementReports_ClientManagementReport, optReports_ManagementReports_ClientManagementNewReport, optReports_ManagementReports_ContractManagerRevenueReport, optReports_ManagementReports_ClientContactReport, ClientLossReportToolStripMenuItem, ClientResidualServicesReportToolStripMenuItem, optReports_ManagementReports_ClientServicesReport, optReports_ClientValuation, optReports_ManagementReports_ContractStatusReport, optReports_ManagementReports_ClientContactExportReport, optReports_ManagementReports_ContractLoadReport, optReports_ManagementReports_HAZMATExpiringReport, optReports_ManagementReports_VendorExport });
            optReports_ManagementReports.Name = "optReports_ManagementReports";
            optReports_ManagementReports.Size = new System.Drawing.Size(223, 22);
            optReports_ManagementReports.Text = "Management Reports";
            // 
            // optReports_ManagementReports_ClientManagementReport
            // 
            optReports_ManagementReports_ClientManagementReport.Name = "optReports_ManagementReports_ClientManagementReport";
            optReports_ManagementReports_ClientManagementReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_ClientManagementReport.Text = "Client Management Report";
            // 
            // optReports_ManagementReports_ClientManagementNewReport
            // 
            optReports_ManagementReports_ClientManagementNewReport.Name = "optReports_ManagementReports_ClientManagementNewReport";
            optReports_ManagementReports_ClientManagementNewReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_ClientManagementNewReport.Text = "Client Management Report - New";
            // 
            // optReports_ManagementReports_ContractManagerRevenueReport
            // 
            optReports_ManagementReports_ContractManagerRevenueReport.Name = "optReports_ManagementReports_ContractManagerRevenueReport";
            optReports_ManagementReports_ContractManagerRevenueReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_ContractManagerRevenueReport.Text = "Contract Manager Revenue Report";
            // 
            // optReports_ManagementReports_ClientContactReport
            // 
            optReports_ManagementReports_ClientContactReport.Name = "optReports_ManagementReports_ClientContactReport";
            optReports_ManagementReports_ClientContactReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_ClientContactReport.Text = "Client Contact Report";
            // 
            // ClientLossReportToolStripMenuItem
            // 
            ClientLossReportToolStripMenuItem.Name = "ClientLossReportToolStripMenuItem";
            ClientLossReportToolStripMenuItem.Size = new System.Drawing.Size(280, 22);
            ClientLossReportToolStripMenuItem.Text = "Client Loss Report - Export";
            // 
            // ClientResidualServicesReportToolStripMenuItem
            // 
            ClientResidualServicesReportToolStripMenuItem.Name = "ClientResidualServicesReportToolStripMenuItem";
            ClientResidualServicesReportToolStripMenuItem.Size = new System.Drawing.Size(280, 22);
            ClientResidualServicesReportToolStripMenuItem.Text = "Client Residual Services Report - Export";
            // 
            // optReports_ManagementReports_ClientServicesReport
            // 
            optReports_ManagementReports_ClientServicesReport.Name = "optReports_ManagementReports_ClientServicesReport";
            optReports_ManagementReports_ClientServicesReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_ClientServicesReport.Text = "Client Services Report";
            // 
            // optReports_ClientValuation
            // 
            optReports_ClientValuation.Name = "optReports_ClientValuation";
            optReports_ClientValuation.Size = new System.Drawing.Size(280, 22);
            optReports_ClientValuation.Text = "Client Valuation Report";
            // 
            // optReports_ManagementReports_ContractStatusReport
            // 
            optReports_ManagementReports_ContractStatusReport.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_ManagementReports_ContractStatusReport_ByClient, optReports_ManagementReports_ContractStatusReport_ByClientExport, optReports_ManagementReports_ContractStatusReport_ByDate, optReports_ManagementReports_ContractStatusReport_ByDateExport, optReports_ManagementReports_ContractStatusReport_ByStatus, optReports_ManagementReports_ContractStatusReport_ByStatusExport });
            optReports_ManagementReports_ContractStatusReport.Name = "optReports_ManagementReports_ContractStatusReport";
            optReports_ManagementReports_ContractStatusReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_ContractStatusReport.Text = "Contract Status Report";
            // 
            // optReports_ManagementReports_ContractStatusReport_ByClient
            // 
            optReports_ManagementReports_ContractStatusReport_ByClient.Name = "optReports_ManagementReports_ContractStatusReport_ByClient";
            optReports_ManagementReports_ContractStatusReport_ByClient.Size = new System.Drawing.Size(167, 22);
            optReports_ManagementReports_ContractStatusReport_ByClient.Text = "By Client";
            // 
            // optReports_ManagementReports_ContractStatusReport_ByClientExport
            // 
            optReports_ManagementReports_ContractStatusReport_ByClientExport.Name = "optReports_ManagementReports_ContractStatusReport_ByClientExport";
            optReports_ManagementReports_ContractStatusReport_ByClientExport.Size = new System.Drawing.Size(167, 22);
            optReports_ManagementReports_ContractStatusReport_ByClientExport.Text = "By Client - Export";
            // 
            // optReports_ManagementReports_ContractStatusReport_ByDate
            // 
            optReports_ManagementReports_ContractStatusReport_ByDate.Name = "optReports_ManagementReports_ContractStatusReport_ByDate";
            optReports_ManagementReports_ContractStatusReport_ByDate.Size = new System.Drawing.Size(167, 22);
            optReports_ManagementReports_ContractStatusReport_ByDate.Text = "By Date";
            // 
            // optReports_ManagementReports_ContractStatusReport_ByDateExport
            // 
            optReports_ManagementReports_ContractStatusReport_ByDateExport.Name = "optReports_ManagementReports_ContractStatusReport_ByDateExport";
            optReports_ManagementReports_ContractStatusReport_ByDateExport.Size = new System.Drawing.Size(167, 22);
            optReports_ManagementReports_ContractStatusReport_ByDateExport.Text = "By Date - Export";
            // 
            // optReports_ManagementReports_ContractStatusReport_ByStatus
            // 
            optReports_ManagementReports_ContractStatusReport_ByStatus.Name = "optReports_ManagementReports_ContractStatusReport_ByStatus";
            optReports_ManagementReports_ContractStatusReport_ByStatus.Size = new System.Drawing.Size(167, 22);
            optReports_ManagementReports_ContractStatusReport_ByStatus.Text = "By Status";
            // 
            // optReports_ManagementReports_ContractStatusReport_ByStatusExport
            // 
            optReports_ManagementReports_ContractStatusReport_ByStatusExport.Name = "optReports_ManagementReports_ContractStatusReport_ByStatusExport";
            optReports_ManagementReports_ContractStatusReport_ByStatusExport.Size = new System.Drawing.Size(167, 22);
            optReports_ManagementReports_ContractStatusReport_ByStatusExport.Text = "By Status - Export";
            // 
            // optReports_ManagementReports_ClientContactExportReport
            // 
            optReports_ManagementReports_ClientContactExportReport.Name = "optReports_ManagementReports_ClientContactExportReport";
            optReports_ManagementReports_ClientContactExportReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_ClientContactExportReport.Text = "Client Contact Export Report";
            // 
            // optReports_ManagementReports_ContractLoadReport
            // 
            optReports_ManagementReports_ContractLoadReport.Name = "optReports_ManagementReports_ContractLoadReport";
            optReports_ManagementReports_ContractLoadReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_ContractLoadReport.Text = "Contract Load Report";
            // 
            // optReports_ManagementReports_HAZMATExpiringReport
            // 
            optReports_ManagementReports_HAZMATExpiringReport.Name = "optReports_ManagementReports_HAZMATExpiringReport";
            optReports_ManagementReports_HAZMATExpiringReport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_HAZMATExpiringReport.Text = "HAZMAT Expiring Report";
            // 
            // optReports_ManagementReports_VendorExport
            // 
            optReports_ManagementReports_VendorExport.Name = "optReports_ManagementReports_VendorExport";
            optReports_ManagementReports_VendorExport.Size = new System.Drawing.Size(280, 22);
            optReports_ManagementReports_VendorExport.Text = "Vendor Export";
            // 
            // optReports_Prospects
            // 
            optReports_Prospects.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_Prospects_ListingActive, optReports_Prospects_ListingAll });
            optReports_Prospects.Name = "optReports_Prospects";
            optReports_Prospects.Size = new System.Drawing.Size(223, 22);
            optReports_Prospects.Text = "Prospects";
            // 
            // optReports_Prospects_ListingActive
            // 
            optReports_Prospects_ListingActive.Name = "optReports_Prospects_ListingActive";
            optReports_Prospects_ListingActive.Size = new System.Drawing.Size(268, 22);
            optReports_Prospects_ListingActive.Text = "Prospect Listing Report - Active Only";
            // 
            // optReports_Prospects_ListingAll
            // 
            optReports_Prospects_ListingAll.Name = "optReports_Prospects_ListingAll";
            optReports_Prospects_ListingAll.Size = new System.Drawing.Size(268, 22);
            optReports_Prospects_ListingAll.Text = "Prospect Listing Report - All";
            // 
            // optReports_AuditReports
            // 
            optReports_AuditReports.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_AuditReports_DriverDetail, optReports_AuditReports_VehicleDetail });
            optReports_AuditReports.Name = "optReports_AuditReports";
            optReports_AuditReports.Size = new System.Drawing.Size(223, 22);
            optReports_AuditReports.Text = "Audit Reports";
            // 
            // optReports_AuditReports_DriverDetail
            // 
            optReports_AuditReports_DriverDetail.Name = "optReports_AuditReports_DriverDetail";
            optReports_AuditReports_DriverDetail.Size = new System.Drawing.Size(182, 22);
            optReports_AuditReports_DriverDetail.Text = "Driver Detail Report";
            // 
            // optReports_AuditReports_VehicleDetail
            // 
            optReports_AuditReports_VehicleDetail.Name = "optReports_AuditReports_VehicleDetail";
            optReports_AuditReports_VehicleDetail.Size = new System.Drawing.Size(182, 22);
            optReports_AuditReports_VehicleDetail.Text = "Vehicle Detail Report";
            // 
            // optReports_DrugAlcoholRandomizer
            // 
            optReports_DrugAlcoholRandomizer.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_DrugAlcoholRandomizer_RandomCompliance, optReports_DrugAlcoholRandomizer_ParticipationSummary, optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile, optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport, optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport, optReports_DrugAlcoholRandomizer_PositiveTestReport });
            optReports_DrugAlcoholRandomizer.Name = "optReports_DrugAlcoholRandomizer";
            optReports_DrugAlcoholRandomizer.Size = new System.Drawing.Size(223, 22);
            optReports_DrugAlcoholRandomizer.Text = "Drug && Alcohol Randomizer";
            // 
            // optReports_DrugAlcoholRandomizer_RandomCompliance
            // 
            optReports_DrugAlcoholRandomizer_RandomCompliance.Name = "optReports_DrugAlcoholRandomizer_RandomCompliance";
            optReports_DrugAlcoholRandomizer_RandomCompliance.Size = new System.Drawing.Size(294, 22);
            optReports_DrugAlcoholRandomizer_RandomCompliance.Text = "Random Selection Program Compliance";
            // 
            // optReports_DrugAlcoholRandomizer_ParticipationSummary
            // 
            optReports_DrugAlcoholRandomizer_ParticipationSummary.Name = "optReports_DrugAlcoholRandomizer_ParticipationSummary";
            optReports_DrugAlcoholRandomizer_ParticipationSummary.Size = new System.Drawing.Size(294, 22);
            optReports_DrugAlcoholRandomizer_ParticipationSummary.Text = "Participation Summary Report";
            // 
            // optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile
            // 
            optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile.Name = "optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile";
            optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile.Size = new System.Drawing.Size(294, 22);
            optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile.Text = "Participation Summary Report - By Profile";
            // 
            // optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport
            // 
            optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport.Name = "optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport";
            optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport.Size = new System.Drawing.Size(294, 22);
            optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport.Text = "Drug Pool Profile Listing Report";
            // 
            // optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport
            // 
            optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport.Name = "optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport";
            optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport.Size = new System.Drawing.Size(294, 22);
            optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport.Text = "Drug Pool Eligibility Report";
            // 
            // optReports_DrugAlcoholRandomizer_PositiveTestReport
            // 
            optReports_DrugAlcoholRandomizer_PositiveTestReport.Name = "optReports_DrugAlcoholRandomizer_PositiveTestReport";
            optReports_DrugAlcoholRandomizer_PositiveTestReport.Size = new System.Drawing.Size(294, 22);
            optReports_DrugAlcoholRandomizer_PositiveTestReport.Text = "Positive Drug Test Report";
            // 
            // optReports_DriverReports
            // 
            optReports_DriverReports.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optReports_DriverReports_DriverPrequal, optReports_DriverReports_DriverCDLSuspendedReport, optReports_DriverReports_DriverPreQualStatusReport, optReports_DriverReports_DriverPreQualStatusReportExport, optReports_DriverReports_NewDriverPrequalReport });
            optReports_DriverReports.Name = "optReports_DriverReports";
            optReports_DriverReports.Size = new System.Drawing.Size(223, 22);
            optReports_DriverReports.Text = "Driver Reports";
            // 
            // optReports_DriverReports_DriverPrequal
            // 
            optReports_DriverReports_DriverPrequal.Name = "optReports_DriverReports_DriverPrequal";
            optReports_DriverReports_DriverPrequal.Size = new System.Drawing.Size(268, 22);
            optReports_DriverReports_DriverPrequal.Text = "Driver Prequalification Report";
            // 
            // optReports_DriverReports_DriverCDLSuspendedReport
            // 
            optReports_DriverReports_DriverCDLSuspendedReport.Name = "optReports_DriverReports_DriverCDLSuspendedReport";
            optReports_DriverReports_DriverCDLSuspendedReport.Size = new System.Drawing.Size(268, 22);
            optReports_DriverReports_DriverCDLSuspendedReport.Text = "Driver CDL Suspended Report";
            // 
            // optReports_DriverReports_DriverPreQualStatusReport
            // 
            optReports_DriverReports_DriverPreQualStatusReport.Name = "optReports_DriverReports_DriverPreQualStatusReport";
            optReports_DriverReports_DriverPreQualStatusReport.Size = new System.Drawing.Size(268, 22);
            optReports_DriverReports_DriverPreQualStatusReport.Text = "Driver PreQual Status Report";
            // 
            // optReports_DriverReports_DriverPreQualStatusReportExport
            // 
            optReports_DriverReports_DriverPreQualStatusReportExport.Name = "optReports_DriverReports_DriverPreQualStatusReportExport";
            optReports_DriverReports_DriverPreQualStatusReportExport.Size = new System.Drawing.Size(268, 22);
            optReports_DriverReports_DriverPreQualStatusReportExport.Text = "Driver PreQual Status Report - Export";
            // 
            // optReports_DriverReports_NewDriverPrequalReport
            // 
            optReports_DriverReports_NewDriverPrequalReport.Name = "optReports_DriverReports_NewDriverPrequalReport";
            optReports_DriverReports_NewDriverPrequalReport.Size = new System.Drawing.Size(268, 22);
            optReports_DriverReports_NewDriverPrequalReport.Text = "New Driver PreQualification Report";
            // 
            // optReports_CalendarReport
            // 
            optReports_CalendarReport.Name = "optReports_CalendarReport";
            optReports_CalendarReport.Size = new System.Drawing.Size(223, 22);
            optReports_CalendarReport.Text = "Calendar Report";
            // 
            // optReports_NewClientChecklist
            // 
            optReports_NewClientChecklist.Name = "optReports_NewClientChecklist";
            optReports_NewClientChecklist.Size = new System.Drawing.Size(223, 22);
            optReports_NewClientChecklist.Text = "New Client Checklist";
            // 
            // optReports_ClientAttritionReport
            // 
            optReports_ClientAttritionReport.Name = "optReports_ClientAttritionReport";
            optReports_ClientAttritionReport.Size = new System.Drawing.Size(223, 22);
            optReports_ClientAttritionReport.Text = "Client Attrition Report";
            // 
            // DocumentManagerToolStripMenuItem
            // 
            DocumentManagerToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optDocMgrLogReport });
            DocumentManagerToolStripMenuItem.Name = "DocumentManagerToolStripMenuItem";
            DocumentManagerToolStripMenuItem.Size = new System.Drawing.Size(223, 22);
            DocumentManagerToolStripMenuItem.Text = "Document Manager";
            // 
            // optDocMgrLogReport
            // 
            optDocMgrLogReport.Name = "optDocMgrLogReport";
            optDocMgrLogReport.Size = new System.Drawing.Size(241, 22);
            optDocMgrLogReport.Text = "Document Manager Log Report";
            // 
            // HelpToolStripMenuItem
            // 
            HelpToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { ChangeLogToolStripMenuItem, optHelp_About, GmailAPITestToolStripMenuItem1 });
            HelpToolStripMenuItem.Name = "HelpToolStripMenuItem";
            HelpToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded;
            HelpToolStripMenuItem.Size = new System.Drawing.Size(44, 20);
            HelpToolStripMenuItem.Text = "Help";
            // 
            // ChangeLogToolStripMenuItem
            // 
            ChangeLogToolStripMenuItem.Name = "ChangeLogToolStripMenuItem";
            ChangeLogToolStripMenuItem.Size = new System.Drawing.Size(149, 22);
            ChangeLogToolStripMenuItem.Text = "Change Log";
            // 
            // optHelp_About
            // 
            optHelp_About.Name = "optHelp_About";
            optHelp_About.Size = new System.Drawing.Size(149, 22);
            optHelp_About.Text = "About";
            // 
            // GmailAPITestToolStripMenuItem1
            // 
            GmailAPITestToolStripMenuItem1.Name = "GmailAPITestToolStripMenuItem1";
            GmailAPITestToolStripMenuItem1.Size = new System.Drawing.Size(149, 22);
            GmailAPITestToolStripMenuItem1.Text = "Gmail API Test";
            // 
            // optDev
            // 
            optDev.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { TestsToolStripMenuItem, TempToolStripMenuItem, EntryToolStripMenuItem, DocMigrationToolStripMenuItem, AppEmploymentHistoryImportToolStripMenuItem, optClientStaffImport, MapTestToolStripMenuItem, EmailTestToolStripMenuItem, MapBuilderToolStripMenuItem });
            optDev.Name = "optDev";
            optDev.Size = new System.Drawing.Size(39, 20);
            optDev.Text = "Dev";
            optDev.Visible = false;
            // 
            // TestsToolStripMenuItem
            // 
            TestsToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { DrugSelectionToolStripMenuItem });
            TestsToolStripMenuItem.Name = "TestsToolStripMenuItem";
            TestsToolStripMenuItem.Size = new System.Drawing.Size(247, 22);
            TestsToolStripMenuItem.Text = "Tests";
            // 
            // DrugSelectionToolStripMenuItem
            // 
            DrugSelectionToolStripMenuItem.Name = "DrugSelectionToolStripMenuItem";
            DrugSelectionToolStripMenuItem.Size = new System.Drawing.Size(151, 22);
            DrugSelectionToolStripMenuItem.Text = "Drug Selection";
            // 
            // TempToolStripMenuItem
            // 
            TempToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { optDev_PathGetTempPath });
            TempToolStripMenuItem.Name = "TempToolStripMenuItem";
            TempToolStripMenuItem.Size = new System.Drawing.Size(247, 22);
            TempToolStripMenuItem.Text = "Values";
            // 
            // optDev_PathGetTempPath
            // 
            optDev_PathGetTempPath.Name = "optDev_PathGetTempPath";
            optDev_PathGetTempPath.Size = new System.Drawing.Size(180, 22);
            optDev_PathGetTempPath.Text = "Path.GetTempPath()";
            // 
            // EntryToolStripMenuItem
            // 
            EntryToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { ChangeLogEntryToolStripMenuItem, ObviVioBackgroundReportUpdateEntryToolStripMenuItem });
            EntryToolStripMenuItem.Name = "EntryToolStripMenuItem";
            EntryToolStripMenuItem.Size = new System.Drawing.Size(247, 22);
            EntryToolStripMenuItem.Text = "Entry";
            // 
            // ChangeLogEntryToolStripMenuItem
            // 
            ChangeLogEntryToolStripMenuItem.Name = "ChangeLogEntryToolStripMenuItem";
            ChangeLogEntryToolStripMenuItem.Size = new System.Drawing.Size(288, 22);
            ChangeLogEntryToolStripMenuItem.Text = "Change Log Entry";
            // 
            // ObviVioBackgroundReportUpdateEntryToolStripMenuItem
            // 
            ObviVioBackgroundReportUpdateEntryToolStripMenuItem.Name = "ObviVioBackgroundReportUpdateEntryToolStripMenuItem";
            ObviVioBackgroundReportUpdateEntryToolStripMenuItem.Size = new System.Drawing.Size(288, 22);
            ObviVioBackgroundReportUpdateEntryToolStripMenuItem.Text = "obviVio BackgroundReportUpdate Entry";
            // 
            // DocMigrationToolStripMenuItem
            // 
            DocMigrationToolStripMenuItem.Name = "DocMigrationToolStripMenuItem";
            DocMigrationToolStripMenuItem.Size = new System.Drawing.Size(247, 22);
            DocMigrationToolStripMenuItem.Text = "Doc Migration";
            // 
            // AppEmploymentHistoryImportToolStripMenuItem
            // 
            AppEmploymentHistoryImportToolStripMenuItem.Name = "AppEmploymentHistoryImportToolStripMenuItem";
            AppEmploymentHistoryImportToolStripMenuItem.Size = new System.Drawing.Size(247, 22);
            AppEmploymentHistoryImportToolStripMenuItem.Text = "App Employment History Import";
            // 
            // optClientStaffImport
            // 
            optClientStaffImport.Name = "optClientStaffImport";
            optClientStaffImport.Size = new System.Drawing.Size(247, 22);
            optClientStaffImport.Text = "CLient Staff Import";
            // 
            // MapTestToolStripMenuItem
            // 
            MapTestToolStripMenuItem.Name = "MapTestToolStripMenuItem";
            MapTestToolStripMenuItem.Size = new System.Drawing.Size(247, 22);
            MapTestToolStripMenuItem.Text = "Map test";
            // 
            // EmailTestToolStripMenuItem
            // 
            EmailTestToolStripMenuItem.Name = "EmailTestToolStripMenuItem";
            EmailTestToolStripMenuItem.Size = new System.Drawing.Size(247, 22);
            EmailTestToolStripMenuItem.Text = "Email Test";
            // 
            // MapBuilderToolStripMenuItem
            // 
            MapBuilderToolStripMenuItem.Name = "MapBuilderToolStripMenuItem";
            MapBuilderToolStripMenuItem.Size = new System.Drawing.Size(247, 22);
            MapBuilderToolStripMenuItem.Text = "Map Builder";
            // 
            // mainStatusStrip
            // 
            mainStatusStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { lblUsername, lblStatus, lblAutoFMCSAStatus, lblAutoServStatus, lblTime, lblDate });
            mainStatusStrip.Location = new System.Drawing.Point(0, 691);
            mainStatusStrip.Name = "mainStatusStrip";
            mainStatusStrip.Size = new System.Drawing.Size(1327, 24);
            mainStatusStrip.TabIndex = 1;
            mainStatusStrip.Text = "mainStatusStrip";
            // 
            // lblUsername
            // 
            lblUsername.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All;
            lblUsername.Name = "lblUsername";
            lblUsername.Size = new System.Drawing.Size(4, 19);
            // 
            // lblStatus
            // 
            lblStatus.ForeColor = System.Drawing.SystemColors.ControlText;
            lblStatus.Name = "lblStatus";
            lblStatus.Size = new System.Drawing.Size(1069, 19);
            lblStatus.Spring = true;
            // 
            // lblAutoFMCSAStatus
            // 
            lblAutoFMCSAStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All;
            lblAutoFMCSAStatus.Name = "lblAutoFMCSAStatus";
            lblAutoFMCSAStatus.Size = new System.Drawing.Size(66, 19);
            lblAutoFMCSAStatus.Text = "FMCSA: --";
            // 
            // lblAutoServStatus
            // 
            lblAutoServStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All;
            lblAutoServStatus.Name = "lblAutoServStatus";
            lblAutoServStatus.Size = new System.Drawing.Size(75, 19);
            lblAutoServStatus.Text = "AutoServ: --";
            // 
            // lblTime
            // 
            lblTime.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All;
            lblTime.Name = "lblTime";
            lblTime.Size = new System.Drawing.Size(47, 19);
            lblTime.Text = "--:-- --";
            // 
            // lblDate
            // 
            lblDate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All;
            lblDate.Name = "lblDate";
            lblDate.Size = new System.Drawing.Size(51, 19);
            lblDate.Text = "-/-/----";
            // 
            // clkTimeUpdate
            // 
            clkTimeUpdate.Interval = 500;
            // 
            // clkAutoServUpdate
            // 
            clkAutoServUpdate.Interval = 150000;
            // 
            // MDI
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(1327, 715);
            Controls.Add(mainStatusStrip);
            Controls.Add(mainMenu);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            IsMdiContainer = true;
            MainMenuStrip = mainMenu;
            MinimumSize = new System.Drawing.Size(1188, 754);
            Name = "MDI";
            Text = "C.A.M.S.";
            mainMenu.ResumeLayout(false);
            mainMenu.PerformLayout();
            mainStatusStrip.ResumeLayout(false);
            mainStatusStrip.PerformLayout();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}

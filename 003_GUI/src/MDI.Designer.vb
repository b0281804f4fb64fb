Partial Class MDI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Me.mainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFile_CompanySettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFile_AutomationServerSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceContractsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optServiceContracts_Entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optServiceContracts_Navigator = New System.Windows.Forms.ToolStripMenuItem()
        Me.optServiceContracts_HoursOfService = New System.Windows.Forms.ToolStripMenuItem()
        Me.optServiceContracts_HOSMassUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.optServiceContracts_TrainingMassEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.DPQNavigatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MVRDACHNavigatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSCMapBuilder = New System.Windows.Forms.ToolStripMenuItem()
        Me.FollowUpTestingNavigatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSC_DACHQueryFileImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optIncidentCodePointByContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDocumentManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDocumentManagerOld = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDocumentManagerNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optCalendar_Navigator = New System.Windows.Forms.ToolStripMenuItem()
        Me.optCalendar_EventEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrugAlcoholRandomizerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDrugRandomizer_ProfileEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDrugRandomizer_Selection = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDrugRandomizer_MultipleSelection = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDrugRandomizer_Navigator = New System.Windows.Forms.ToolStripMenuItem()
        Me.optVendorNetwork = New System.Windows.Forms.ToolStripMenuItem()
        Me.optVendorNetwork_VendorEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optVendorNetwork_ProcessVendorBill = New System.Windows.Forms.ToolStripMenuItem()
        Me.optVendorNetwork_ProcessI3Bill = New System.Windows.Forms.ToolStripMenuItem()
        Me.optVendorNetwork_ProcessSuperVision = New System.Windows.Forms.ToolStripMenuItem()
        Me.optVendorNetwork_CollectionSiteSearchNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.optVendorDA_UpdateLatLong = New System.Windows.Forms.ToolStripMenuItem()
        Me.optProspects = New System.Windows.Forms.ToolStripMenuItem()
        Me.optProspects_Entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSalesNavigator = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmployeeTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optEmployeeTime_Navigator = New System.Windows.Forms.ToolStripMenuItem()
        Me.optEmployeeTime_Entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinancialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFinancial_BillingNavigator = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFinancial_QBSync = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFinancial_CreateEarlyPayCredits = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFinancial_BillingNavigatorLiveMVR = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministrativeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_Web_ClientWebAccountEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_Web_DriverWebAccountEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_Web_MessagesToClientsEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_OnsiteContractReportTemplate = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ClientCarrierTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ClientContactTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ClientContactTaskTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ClientEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ClientServiceTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ClientTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_CommodityHauledEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ContractEndReasonEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_DocSubCatEntryEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_DrugAlcoholTestTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdminEDLEntryEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdmin_EmailsSent = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailServerGoogleCredentialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_EmployTimeTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_EmployerEntryEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErrorCodeLookupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFMCSAImportManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFMCSAImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleAPISetupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleAPISyncToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdmin_Import = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdmin_ImportDrivers = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdmin_ImportVehicles = New System.Windows.Forms.ToolStripMenuItem()
        Me.optIncidentCodePointEntryEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_OperationClassification = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_PartnerAgreementEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ProspectActionEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_ProspectSourceEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_RegistrationDocumentTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceAgreementTemplateEntryEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceAgreementTemplateEntryEditNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdminServiceContractParentChildSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSuperVisionMVRTypeEntryEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdmin_TaskAssignment = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_TrainingTopicEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_UnmatchedMVRs = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_UserEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_UserPermissionTemplateEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_VehicleFuelTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_VehicleMakeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_VehicleTireSizeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.optAdministrative_VehicleTypeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_FinancialReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_Financial_CustomerPricing = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_Financial_InvoiceDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_EmployeeReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_EmployeeReports_EmployeeActivityReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_EmployeeReports_TimeReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_EmployeeReports_PermissionsDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ClientManagementReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ClientManagementNewReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractManagerRevenueReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ClientContactReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientLossReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientResidualServicesReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ClientServicesReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ClientValuation = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractStatusReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractStatusReport_ByClient = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractStatusReport_ByClientExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractStatusReport_ByDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractStatusReport_ByDateExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractStatusReport_ByStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractStatusReport_ByStatusExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ClientContactExportReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_ContractLoadReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_HAZMATExpiringReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ManagementReports_VendorExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReport_LiveMVR = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_PartnerAgreementReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optTier1CustomerReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_Prospects = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_Prospects_ListingActive = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_Prospects_ListingAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_AuditReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_AuditReports_DriverDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_AuditReports_VehicleDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DrugAlcoholRandomizer = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DrugAlcoholRandomizer_RandomCompliance = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DrugAlcoholRandomizer_ParticipationSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DrugAlcoholRandomizer_PositiveTestReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optGARVINEXVendorAuditReport2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DriverReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DriverReports_DriverPrequal = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DriverReports_DriverCDLSuspendedReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DriverReports_DriverPreQualStatusReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DriverReports_DriverPreQualStatusReportExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_DriverReports_NewDriverPrequalReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_CAMSDriverDataReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_CalendarReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_NewClientChecklist = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReports_ClientAttritionReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDocMgrLogReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicensingPermitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReport_ClientRegistrationDocumentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optReport_ClientIRPIFTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optHelp_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.GmailAPITestToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDev = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrugSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TempToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optDev_PathGetTempPath = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeLogEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObviVioBackgroundReportUpdateEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocMigrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppEmploymentHistoryImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optClientStaffImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapBuilderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.I3APITestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DriverSaveTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoServerTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EASendMialTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MVRByStateTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mainStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lblUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAutoFMCSAStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAutoServGoogleStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAutoServStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.clkTimeUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.clkAutoServUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.optFinancial_ProcessCustomerCCFees = New System.Windows.Forms.ToolStripMenuItem()
        Me.mainMenu.SuspendLayout()
        Me.mainStatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu
        '
        Me.mainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ServiceContractsToolStripMenuItem, Me.optDocumentManager, Me.CalendarToolStripMenuItem, Me.DrugAlcoholRandomizerToolStripMenuItem, Me.optVendorNetwork, Me.optProspects, Me.EmployeeTimeToolStripMenuItem, Me.FinancialToolStripMenuItem, Me.AdministrativeToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.optDev})
        Me.mainMenu.Location = New System.Drawing.Point(0, 0)
        Me.mainMenu.Name = "mainMenu"
        Me.mainMenu.Size = New System.Drawing.Size(1327, 24)
        Me.mainMenu.TabIndex = 0
        Me.mainMenu.Text = "mainMenu"
        Me.mainMenu.Visible = False
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optFile_CompanySettings, Me.optFile_AutomationServerSettings, Me.optFile_Exit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'optFile_CompanySettings
        '
        Me.optFile_CompanySettings.Name = "optFile_CompanySettings"
        Me.optFile_CompanySettings.Size = New System.Drawing.Size(218, 22)
        Me.optFile_CompanySettings.Text = "Company Settings"
        '
        'optFile_AutomationServerSettings
        '
        Me.optFile_AutomationServerSettings.Name = "optFile_AutomationServerSettings"
        Me.optFile_AutomationServerSettings.Size = New System.Drawing.Size(218, 22)
        Me.optFile_AutomationServerSettings.Text = "Automation Server Settings"
        '
        'optFile_Exit
        '
        Me.optFile_Exit.Name = "optFile_Exit"
        Me.optFile_Exit.Size = New System.Drawing.Size(218, 22)
        Me.optFile_Exit.Text = "Exit"
        '
        'ServiceContractsToolStripMenuItem
        '
        Me.ServiceContractsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optServiceContracts_Entry, Me.optServiceContracts_Navigator, Me.optServiceContracts_HoursOfService, Me.optServiceContracts_HOSMassUpdate, Me.optServiceContracts_TrainingMassEntry, Me.DPQNavigatorToolStripMenuItem, Me.MVRDACHNavigatorToolStripMenuItem, Me.optSCMapBuilder, Me.FollowUpTestingNavigatorToolStripMenuItem, Me.optSC_DACHQueryFileImport, Me.optIncidentCodePointByContract})
        Me.ServiceContractsToolStripMenuItem.Name = "ServiceContractsToolStripMenuItem"
        Me.ServiceContractsToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.ServiceContractsToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.ServiceContractsToolStripMenuItem.Text = "Service Contracts"
        '
        'optServiceContracts_Entry
        '
        Me.optServiceContracts_Entry.Name = "optServiceContracts_Entry"
        Me.optServiceContracts_Entry.Size = New System.Drawing.Size(249, 22)
        Me.optServiceContracts_Entry.Text = "Service Contract Entry/Edit"
        '
        'optServiceContracts_Navigator
        '
        Me.optServiceContracts_Navigator.Name = "optServiceContracts_Navigator"
        Me.optServiceContracts_Navigator.Size = New System.Drawing.Size(249, 22)
        Me.optServiceContracts_Navigator.Text = "Search Navigator"
        '
        'optServiceContracts_HoursOfService
        '
        Me.optServiceContracts_HoursOfService.Name = "optServiceContracts_HoursOfService"
        Me.optServiceContracts_HoursOfService.Size = New System.Drawing.Size(249, 22)
        Me.optServiceContracts_HoursOfService.Text = "Hours of Service"
        '
        'optServiceContracts_HOSMassUpdate
        '
        Me.optServiceContracts_HOSMassUpdate.Name = "optServiceContracts_HOSMassUpdate"
        Me.optServiceContracts_HOSMassUpdate.Size = New System.Drawing.Size(249, 22)
        Me.optServiceContracts_HOSMassUpdate.Text = "HOS Mass Update"
        '
        'optServiceContracts_TrainingMassEntry
        '
        Me.optServiceContracts_TrainingMassEntry.Name = "optServiceContracts_TrainingMassEntry"
        Me.optServiceContracts_TrainingMassEntry.Size = New System.Drawing.Size(249, 22)
        Me.optServiceContracts_TrainingMassEntry.Text = "Training Mass Entry"
        '
        'DPQNavigatorToolStripMenuItem
        '
        Me.DPQNavigatorToolStripMenuItem.Name = "DPQNavigatorToolStripMenuItem"
        Me.DPQNavigatorToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.DPQNavigatorToolStripMenuItem.Text = "DPQ Navigator"
        '
        'MVRDACHNavigatorToolStripMenuItem
        '
        Me.MVRDACHNavigatorToolStripMenuItem.Name = "MVRDACHNavigatorToolStripMenuItem"
        Me.MVRDACHNavigatorToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.MVRDACHNavigatorToolStripMenuItem.Text = "MVR/DACH Navigator"
        '
        'optSCMapBuilder
        '
        Me.optSCMapBuilder.Name = "optSCMapBuilder"
        Me.optSCMapBuilder.Size = New System.Drawing.Size(249, 22)
        Me.optSCMapBuilder.Text = "Google Map Builder"
        '
        'FollowUpTestingNavigatorToolStripMenuItem
        '
        Me.FollowUpTestingNavigatorToolStripMenuItem.Name = "FollowUpTestingNavigatorToolStripMenuItem"
        Me.FollowUpTestingNavigatorToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.FollowUpTestingNavigatorToolStripMenuItem.Text = "Follow-Up Testing Navigator"
        '
        'optSC_DACHQueryFileImport
        '
        Me.optSC_DACHQueryFileImport.Name = "optSC_DACHQueryFileImport"
        Me.optSC_DACHQueryFileImport.Size = New System.Drawing.Size(249, 22)
        Me.optSC_DACHQueryFileImport.Text = "DACH Query File Import"
        '
        'optIncidentCodePointByContract
        '
        Me.optIncidentCodePointByContract.Name = "optIncidentCodePointByContract"
        Me.optIncidentCodePointByContract.Size = New System.Drawing.Size(249, 22)
        Me.optIncidentCodePointByContract.Text = "Incident Code Points By Contract"
        '
        'optDocumentManager
        '
        Me.optDocumentManager.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optDocumentManagerOld, Me.optDocumentManagerNew})
        Me.optDocumentManager.Name = "optDocumentManager"
        Me.optDocumentManager.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.optDocumentManager.Size = New System.Drawing.Size(125, 20)
        Me.optDocumentManager.Text = "Document Manager"
        '
        'optDocumentManagerOld
        '
        Me.optDocumentManagerOld.Enabled = False
        Me.optDocumentManagerOld.Name = "optDocumentManagerOld"
        Me.optDocumentManagerOld.Size = New System.Drawing.Size(210, 22)
        Me.optDocumentManagerOld.Text = "Document Manager - Old"
        Me.optDocumentManagerOld.Visible = False
        '
        'optDocumentManagerNew
        '
        Me.optDocumentManagerNew.Name = "optDocumentManagerNew"
        Me.optDocumentManagerNew.Size = New System.Drawing.Size(210, 22)
        Me.optDocumentManagerNew.Text = "Document Manager"
        '
        'CalendarToolStripMenuItem
        '
        Me.CalendarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optCalendar_Navigator, Me.optCalendar_EventEntry})
        Me.CalendarToolStripMenuItem.Name = "CalendarToolStripMenuItem"
        Me.CalendarToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.CalendarToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.CalendarToolStripMenuItem.Text = "Calendar"
        '
        'optCalendar_Navigator
        '
        Me.optCalendar_Navigator.Name = "optCalendar_Navigator"
        Me.optCalendar_Navigator.Size = New System.Drawing.Size(176, 22)
        Me.optCalendar_Navigator.Text = "Calendar Navigator"
        '
        'optCalendar_EventEntry
        '
        Me.optCalendar_EventEntry.Name = "optCalendar_EventEntry"
        Me.optCalendar_EventEntry.Size = New System.Drawing.Size(176, 22)
        Me.optCalendar_EventEntry.Text = "Event Entry"
        '
        'DrugAlcoholRandomizerToolStripMenuItem
        '
        Me.DrugAlcoholRandomizerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optDrugRandomizer_ProfileEntry, Me.optDrugRandomizer_Selection, Me.optDrugRandomizer_MultipleSelection, Me.optDrugRandomizer_Navigator})
        Me.DrugAlcoholRandomizerToolStripMenuItem.Name = "DrugAlcoholRandomizerToolStripMenuItem"
        Me.DrugAlcoholRandomizerToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.DrugAlcoholRandomizerToolStripMenuItem.Size = New System.Drawing.Size(168, 20)
        Me.DrugAlcoholRandomizerToolStripMenuItem.Text = "Drug && Alcohol Randomizer"
        '
        'optDrugRandomizer_ProfileEntry
        '
        Me.optDrugRandomizer_ProfileEntry.Name = "optDrugRandomizer_ProfileEntry"
        Me.optDrugRandomizer_ProfileEntry.Size = New System.Drawing.Size(264, 22)
        Me.optDrugRandomizer_ProfileEntry.Text = "Profile Entry/Edit"
        '
        'optDrugRandomizer_Selection
        '
        Me.optDrugRandomizer_Selection.Name = "optDrugRandomizer_Selection"
        Me.optDrugRandomizer_Selection.Size = New System.Drawing.Size(264, 22)
        Me.optDrugRandomizer_Selection.Text = "Drug Randomizer Selection"
        '
        'optDrugRandomizer_MultipleSelection
        '
        Me.optDrugRandomizer_MultipleSelection.Name = "optDrugRandomizer_MultipleSelection"
        Me.optDrugRandomizer_MultipleSelection.Size = New System.Drawing.Size(264, 22)
        Me.optDrugRandomizer_MultipleSelection.Text = "Drug Randomizer Multiple Selection"
        '
        'optDrugRandomizer_Navigator
        '
        Me.optDrugRandomizer_Navigator.Name = "optDrugRandomizer_Navigator"
        Me.optDrugRandomizer_Navigator.Size = New System.Drawing.Size(264, 22)
        Me.optDrugRandomizer_Navigator.Text = "Drug Randomizer Navigator"
        '
        'optVendorNetwork
        '
        Me.optVendorNetwork.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optVendorNetwork_VendorEntry, Me.optVendorNetwork_ProcessVendorBill, Me.optVendorNetwork_ProcessI3Bill, Me.optVendorNetwork_ProcessSuperVision, Me.optVendorNetwork_CollectionSiteSearchNew, Me.optVendorDA_UpdateLatLong})
        Me.optVendorNetwork.Name = "optVendorNetwork"
        Me.optVendorNetwork.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.optVendorNetwork.Size = New System.Drawing.Size(133, 20)
        Me.optVendorNetwork.Text = "D&&A Vendor Network"
        '
        'optVendorNetwork_VendorEntry
        '
        Me.optVendorNetwork_VendorEntry.Name = "optVendorNetwork_VendorEntry"
        Me.optVendorNetwork_VendorEntry.Size = New System.Drawing.Size(228, 22)
        Me.optVendorNetwork_VendorEntry.Text = "Vendor Entry/Edit"
        '
        'optVendorNetwork_ProcessVendorBill
        '
        Me.optVendorNetwork_ProcessVendorBill.Name = "optVendorNetwork_ProcessVendorBill"
        Me.optVendorNetwork_ProcessVendorBill.Size = New System.Drawing.Size(228, 22)
        Me.optVendorNetwork_ProcessVendorBill.Text = "Process Bill From Vendor"
        '
        'optVendorNetwork_ProcessI3Bill
        '
        Me.optVendorNetwork_ProcessI3Bill.Name = "optVendorNetwork_ProcessI3Bill"
        Me.optVendorNetwork_ProcessI3Bill.Size = New System.Drawing.Size(228, 22)
        Me.optVendorNetwork_ProcessI3Bill.Text = "Process Bill From obviVio"
        '
        'optVendorNetwork_ProcessSuperVision
        '
        Me.optVendorNetwork_ProcessSuperVision.Name = "optVendorNetwork_ProcessSuperVision"
        Me.optVendorNetwork_ProcessSuperVision.Size = New System.Drawing.Size(228, 22)
        Me.optVendorNetwork_ProcessSuperVision.Text = "Process Bill From Supervision"
        '
        'optVendorNetwork_CollectionSiteSearchNew
        '
        Me.optVendorNetwork_CollectionSiteSearchNew.Name = "optVendorNetwork_CollectionSiteSearchNew"
        Me.optVendorNetwork_CollectionSiteSearchNew.Size = New System.Drawing.Size(228, 22)
        Me.optVendorNetwork_CollectionSiteSearchNew.Text = "Collection Site Search"
        '
        'optVendorDA_UpdateLatLong
        '
        Me.optVendorDA_UpdateLatLong.Name = "optVendorDA_UpdateLatLong"
        Me.optVendorDA_UpdateLatLong.Size = New System.Drawing.Size(228, 22)
        Me.optVendorDA_UpdateLatLong.Text = "Update Vendor Lat/Long"
        '
        'optProspects
        '
        Me.optProspects.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optProspects_Entry, Me.optSalesNavigator})
        Me.optProspects.Name = "optProspects"
        Me.optProspects.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.optProspects.Size = New System.Drawing.Size(45, 20)
        Me.optProspects.Text = "Sales"
        '
        'optProspects_Entry
        '
        Me.optProspects_Entry.Name = "optProspects_Entry"
        Me.optProspects_Entry.Size = New System.Drawing.Size(183, 22)
        Me.optProspects_Entry.Text = "Sales Lead Entry/Edit"
        '
        'optSalesNavigator
        '
        Me.optSalesNavigator.Name = "optSalesNavigator"
        Me.optSalesNavigator.Size = New System.Drawing.Size(183, 22)
        Me.optSalesNavigator.Text = "Sales Navigator"
        '
        'EmployeeTimeToolStripMenuItem
        '
        Me.EmployeeTimeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optEmployeeTime_Navigator, Me.optEmployeeTime_Entry})
        Me.EmployeeTimeToolStripMenuItem.Name = "EmployeeTimeToolStripMenuItem"
        Me.EmployeeTimeToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.EmployeeTimeToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.EmployeeTimeToolStripMenuItem.Text = "Employee Time"
        '
        'optEmployeeTime_Navigator
        '
        Me.optEmployeeTime_Navigator.Name = "optEmployeeTime_Navigator"
        Me.optEmployeeTime_Navigator.Size = New System.Drawing.Size(155, 22)
        Me.optEmployeeTime_Navigator.Text = "Time Navigator"
        '
        'optEmployeeTime_Entry
        '
        Me.optEmployeeTime_Entry.Name = "optEmployeeTime_Entry"
        Me.optEmployeeTime_Entry.Size = New System.Drawing.Size(155, 22)
        Me.optEmployeeTime_Entry.Text = "Time Entry/Edit"
        '
        'FinancialToolStripMenuItem
        '
        Me.FinancialToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optFinancial_BillingNavigator, Me.optFinancial_QBSync, Me.optFinancial_CreateEarlyPayCredits, Me.optFinancial_BillingNavigatorLiveMVR, Me.optFinancial_ProcessCustomerCCFees})
        Me.FinancialToolStripMenuItem.Name = "FinancialToolStripMenuItem"
        Me.FinancialToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.FinancialToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.FinancialToolStripMenuItem.Text = "Financial"
        '
        'optFinancial_BillingNavigator
        '
        Me.optFinancial_BillingNavigator.Name = "optFinancial_BillingNavigator"
        Me.optFinancial_BillingNavigator.Size = New System.Drawing.Size(335, 22)
        Me.optFinancial_BillingNavigator.Text = "Billing Navigator"
        '
        'optFinancial_QBSync
        '
        Me.optFinancial_QBSync.Name = "optFinancial_QBSync"
        Me.optFinancial_QBSync.Size = New System.Drawing.Size(335, 22)
        Me.optFinancial_QBSync.Text = "QB Sync"
        '
        'optFinancial_CreateEarlyPayCredits
        '
        Me.optFinancial_CreateEarlyPayCredits.Name = "optFinancial_CreateEarlyPayCredits"
        Me.optFinancial_CreateEarlyPayCredits.Size = New System.Drawing.Size(335, 22)
        Me.optFinancial_CreateEarlyPayCredits.Text = "Create Early Pay Credits"
        '
        'optFinancial_BillingNavigatorLiveMVR
        '
        Me.optFinancial_BillingNavigatorLiveMVR.Name = "optFinancial_BillingNavigatorLiveMVR"
        Me.optFinancial_BillingNavigatorLiveMVR.Size = New System.Drawing.Size(335, 22)
        Me.optFinancial_BillingNavigatorLiveMVR.Text = "LiveMVR Monitoring Enrollment Billing Navigator"
        '
        'AdministrativeToolStripMenuItem
        '
        Me.AdministrativeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebToolStripMenuItem, Me.optAdministrative_OnsiteContractReportTemplate, Me.optAdministrative_ClientCarrierTypeEntry, Me.optAdministrative_ClientContactTypeEntry, Me.optAdministrative_ClientContactTaskTypeEntry, Me.optAdministrative_ClientEntry, Me.optAdministrative_ClientServiceTypeEntry, Me.optAdministrative_ClientTypeEntry, Me.optAdministrative_CommodityHauledEntry, Me.optAdministrative_ContractEndReasonEntry, Me.optAdministrative_DocSubCatEntryEdit, Me.optAdministrative_DrugAlcoholTestTypeEntry, Me.optAdminEDLEntryEdit, Me.optAdmin_EmailsSent, Me.EmailServerGoogleCredentialsToolStripMenuItem, Me.optAdministrative_EmployTimeTypeEntry, Me.optAdministrative_EmployerEntryEdit, Me.ErrorCodeLookupToolStripMenuItem, Me.optFMCSAImportManual, Me.optFMCSAImport, Me.GoogleAPISetupToolStripMenuItem1, Me.GoogleAPISyncToolStripMenuItem, Me.optAdmin_Import, Me.optIncidentCodePointEntryEdit, Me.optAdministrative_OperationClassification, Me.optAdministrative_PartnerAgreementEntry, Me.optAdministrative_ProspectActionEntry, Me.optAdministrative_ProspectSourceEntry, Me.optAdministrative_RegistrationDocumentTypeEntry, Me.ServiceAgreementTemplateEntryEditToolStripMenuItem, Me.ServiceAgreementTemplateEntryEditNewToolStripMenuItem, Me.optAdminServiceContractParentChildSetupToolStripMenuItem, Me.optSuperVisionMVRTypeEntryEdit, Me.optAdmin_TaskAssignment, Me.optAdministrative_TrainingTopicEntry, Me.optAdministrative_UnmatchedMVRs, Me.optAdministrative_UserEntry, Me.optAdministrative_UserPermissionTemplateEntry, Me.optAdministrative_VehicleFuelTypeEntry, Me.optAdministrative_VehicleMakeEntry, Me.optAdministrative_VehicleTireSizeEntry, Me.optAdministrative_VehicleTypeEntry})
        Me.AdministrativeToolStripMenuItem.Name = "AdministrativeToolStripMenuItem"
        Me.AdministrativeToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.AdministrativeToolStripMenuItem.Size = New System.Drawing.Size(96, 20)
        Me.AdministrativeToolStripMenuItem.Text = "Administrative"
        '
        'WebToolStripMenuItem
        '
        Me.WebToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optAdministrative_Web_ClientWebAccountEntry, Me.optAdministrative_Web_DriverWebAccountEntry, Me.optAdministrative_Web_MessagesToClientsEntry})
        Me.WebToolStripMenuItem.Name = "WebToolStripMenuItem"
        Me.WebToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.WebToolStripMenuItem.Text = "Web Portal"
        '
        'optAdministrative_Web_ClientWebAccountEntry
        '
        Me.optAdministrative_Web_ClientWebAccountEntry.Name = "optAdministrative_Web_ClientWebAccountEntry"
        Me.optAdministrative_Web_ClientWebAccountEntry.Size = New System.Drawing.Size(210, 22)
        Me.optAdministrative_Web_ClientWebAccountEntry.Text = "Client Web Account Entry"
        '
        'optAdministrative_Web_DriverWebAccountEntry
        '
        Me.optAdministrative_Web_DriverWebAccountEntry.Name = "optAdministrative_Web_DriverWebAccountEntry"
        Me.optAdministrative_Web_DriverWebAccountEntry.Size = New System.Drawing.Size(210, 22)
        Me.optAdministrative_Web_DriverWebAccountEntry.Text = "Driver Web Account Entry"
        '
        'optAdministrative_Web_MessagesToClientsEntry
        '
        Me.optAdministrative_Web_MessagesToClientsEntry.Name = "optAdministrative_Web_MessagesToClientsEntry"
        Me.optAdministrative_Web_MessagesToClientsEntry.Size = New System.Drawing.Size(210, 22)
        Me.optAdministrative_Web_MessagesToClientsEntry.Text = "Messages to Clients Entry"
        '
        'optAdministrative_OnsiteContractReportTemplate
        '
        Me.optAdministrative_OnsiteContractReportTemplate.Name = "optAdministrative_OnsiteContractReportTemplate"
        Me.optAdministrative_OnsiteContractReportTemplate.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_OnsiteContractReportTemplate.Text = "Audit Report Template"
        '
        'optAdministrative_ClientCarrierTypeEntry
        '
        Me.optAdministrative_ClientCarrierTypeEntry.Name = "optAdministrative_ClientCarrierTypeEntry"
        Me.optAdministrative_ClientCarrierTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ClientCarrierTypeEntry.Text = "Client Carrier Type Entry/Edit"
        '
        'optAdministrative_ClientContactTypeEntry
        '
        Me.optAdministrative_ClientContactTypeEntry.Name = "optAdministrative_ClientContactTypeEntry"
        Me.optAdministrative_ClientContactTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ClientContactTypeEntry.Text = "Client Contact Type Entry/Edit"
        '
        'optAdministrative_ClientContactTaskTypeEntry
        '
        Me.optAdministrative_ClientContactTaskTypeEntry.Name = "optAdministrative_ClientContactTaskTypeEntry"
        Me.optAdministrative_ClientContactTaskTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ClientContactTaskTypeEntry.Text = "Client Contact Task Type Entry/Edit"
        '
        'optAdministrative_ClientEntry
        '
        Me.optAdministrative_ClientEntry.Name = "optAdministrative_ClientEntry"
        Me.optAdministrative_ClientEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ClientEntry.Text = "Client Entry/Edit"
        '
        'optAdministrative_ClientServiceTypeEntry
        '
        Me.optAdministrative_ClientServiceTypeEntry.Name = "optAdministrative_ClientServiceTypeEntry"
        Me.optAdministrative_ClientServiceTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ClientServiceTypeEntry.Text = "Client Service Type Entry/Edit"
        '
        'optAdministrative_ClientTypeEntry
        '
        Me.optAdministrative_ClientTypeEntry.Name = "optAdministrative_ClientTypeEntry"
        Me.optAdministrative_ClientTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ClientTypeEntry.Text = "Client Type Entry/Edit"
        '
        'optAdministrative_CommodityHauledEntry
        '
        Me.optAdministrative_CommodityHauledEntry.Name = "optAdministrative_CommodityHauledEntry"
        Me.optAdministrative_CommodityHauledEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_CommodityHauledEntry.Text = "Commodity Hauled Entry/Edit"
        '
        'optAdministrative_ContractEndReasonEntry
        '
        Me.optAdministrative_ContractEndReasonEntry.Name = "optAdministrative_ContractEndReasonEntry"
        Me.optAdministrative_ContractEndReasonEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ContractEndReasonEntry.Text = "Contract End Reason Entry/Edit"
        '
        'optAdministrative_DocSubCatEntryEdit
        '
        Me.optAdministrative_DocSubCatEntryEdit.Name = "optAdministrative_DocSubCatEntryEdit"
        Me.optAdministrative_DocSubCatEntryEdit.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_DocSubCatEntryEdit.Text = "Document Subcategory Entry/Edit"
        '
        'optAdministrative_DrugAlcoholTestTypeEntry
        '
        Me.optAdministrative_DrugAlcoholTestTypeEntry.Name = "optAdministrative_DrugAlcoholTestTypeEntry"
        Me.optAdministrative_DrugAlcoholTestTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_DrugAlcoholTestTypeEntry.Text = "Drug Alcohol Test Type Entry/Edit"
        '
        'optAdminEDLEntryEdit
        '
        Me.optAdminEDLEntryEdit.Name = "optAdminEDLEntryEdit"
        Me.optAdminEDLEntryEdit.Size = New System.Drawing.Size(279, 22)
        Me.optAdminEDLEntryEdit.Text = "ELD Entry/Edit"
        '
        'optAdmin_EmailsSent
        '
        Me.optAdmin_EmailsSent.Name = "optAdmin_EmailsSent"
        Me.optAdmin_EmailsSent.Size = New System.Drawing.Size(279, 22)
        Me.optAdmin_EmailsSent.Text = "Emails Sent - Automaton Server"
        '
        'EmailServerGoogleCredentialsToolStripMenuItem
        '
        Me.EmailServerGoogleCredentialsToolStripMenuItem.Name = "EmailServerGoogleCredentialsToolStripMenuItem"
        Me.EmailServerGoogleCredentialsToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.EmailServerGoogleCredentialsToolStripMenuItem.Text = "Email Server Google Credentials"
        '
        'optAdministrative_EmployTimeTypeEntry
        '
        Me.optAdministrative_EmployTimeTypeEntry.Name = "optAdministrative_EmployTimeTypeEntry"
        Me.optAdministrative_EmployTimeTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_EmployTimeTypeEntry.Text = "Employee Time Type Entry/Edit"
        '
        'optAdministrative_EmployerEntryEdit
        '
        Me.optAdministrative_EmployerEntryEdit.Name = "optAdministrative_EmployerEntryEdit"
        Me.optAdministrative_EmployerEntryEdit.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_EmployerEntryEdit.Text = "Employer Entry/Edit"
        '
        'ErrorCodeLookupToolStripMenuItem
        '
        Me.ErrorCodeLookupToolStripMenuItem.Name = "ErrorCodeLookupToolStripMenuItem"
        Me.ErrorCodeLookupToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ErrorCodeLookupToolStripMenuItem.Text = "Error Code Lookup"
        '
        'optFMCSAImportManual
        '
        Me.optFMCSAImportManual.Name = "optFMCSAImportManual"
        Me.optFMCSAImportManual.Size = New System.Drawing.Size(279, 22)
        Me.optFMCSAImportManual.Text = "FMCSA Manual Import"
        '
        'optFMCSAImport
        '
        Me.optFMCSAImport.Name = "optFMCSAImport"
        Me.optFMCSAImport.Size = New System.Drawing.Size(279, 22)
        Me.optFMCSAImport.Text = "FMCSA Auto Import"
        '
        'GoogleAPISetupToolStripMenuItem1
        '
        Me.GoogleAPISetupToolStripMenuItem1.Name = "GoogleAPISetupToolStripMenuItem1"
        Me.GoogleAPISetupToolStripMenuItem1.Size = New System.Drawing.Size(279, 22)
        Me.GoogleAPISetupToolStripMenuItem1.Text = "Google API Setup"
        '
        'GoogleAPISyncToolStripMenuItem
        '
        Me.GoogleAPISyncToolStripMenuItem.Name = "GoogleAPISyncToolStripMenuItem"
        Me.GoogleAPISyncToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.GoogleAPISyncToolStripMenuItem.Text = "Google API Sync"
        '
        'optAdmin_Import
        '
        Me.optAdmin_Import.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optAdmin_ImportDrivers, Me.optAdmin_ImportVehicles})
        Me.optAdmin_Import.Name = "optAdmin_Import"
        Me.optAdmin_Import.Size = New System.Drawing.Size(279, 22)
        Me.optAdmin_Import.Text = "Import XLSX"
        '
        'optAdmin_ImportDrivers
        '
        Me.optAdmin_ImportDrivers.Name = "optAdmin_ImportDrivers"
        Me.optAdmin_ImportDrivers.Size = New System.Drawing.Size(116, 22)
        Me.optAdmin_ImportDrivers.Text = "Drivers"
        '
        'optAdmin_ImportVehicles
        '
        Me.optAdmin_ImportVehicles.Name = "optAdmin_ImportVehicles"
        Me.optAdmin_ImportVehicles.Size = New System.Drawing.Size(116, 22)
        Me.optAdmin_ImportVehicles.Text = "Vehicles"
        '
        'optIncidentCodePointEntryEdit
        '
        Me.optIncidentCodePointEntryEdit.Name = "optIncidentCodePointEntryEdit"
        Me.optIncidentCodePointEntryEdit.Size = New System.Drawing.Size(279, 22)
        Me.optIncidentCodePointEntryEdit.Text = "Incident Code Point Entry/Edit"
        '
        'optAdministrative_OperationClassification
        '
        Me.optAdministrative_OperationClassification.Name = "optAdministrative_OperationClassification"
        Me.optAdministrative_OperationClassification.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_OperationClassification.Text = "Operation Classification Entry/Edit"
        '
        'optAdministrative_PartnerAgreementEntry
        '
        Me.optAdministrative_PartnerAgreementEntry.Name = "optAdministrative_PartnerAgreementEntry"
        Me.optAdministrative_PartnerAgreementEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_PartnerAgreementEntry.Text = "Partner Entry/Edit"
        '
        'optAdministrative_ProspectActionEntry
        '
        Me.optAdministrative_ProspectActionEntry.Name = "optAdministrative_ProspectActionEntry"
        Me.optAdministrative_ProspectActionEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ProspectActionEntry.Text = "Sales Lead Action Entry/Edit"
        '
        'optAdministrative_ProspectSourceEntry
        '
        Me.optAdministrative_ProspectSourceEntry.Name = "optAdministrative_ProspectSourceEntry"
        Me.optAdministrative_ProspectSourceEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_ProspectSourceEntry.Text = "Sales Lead Source Entry/Edit"
        '
        'optAdministrative_RegistrationDocumentTypeEntry
        '
        Me.optAdministrative_RegistrationDocumentTypeEntry.Name = "optAdministrative_RegistrationDocumentTypeEntry"
        Me.optAdministrative_RegistrationDocumentTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_RegistrationDocumentTypeEntry.Text = "Registration Document Type Entry/Edit"
        '
        'ServiceAgreementTemplateEntryEditToolStripMenuItem
        '
        Me.ServiceAgreementTemplateEntryEditToolStripMenuItem.Name = "ServiceAgreementTemplateEntryEditToolStripMenuItem"
        Me.ServiceAgreementTemplateEntryEditToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ServiceAgreementTemplateEntryEditToolStripMenuItem.Text = "Service Agreement Template Entry/Edit"
        Me.ServiceAgreementTemplateEntryEditToolStripMenuItem.Visible = False
        '
        'ServiceAgreementTemplateEntryEditNewToolStripMenuItem
        '
        Me.ServiceAgreementTemplateEntryEditNewToolStripMenuItem.Name = "ServiceAgreementTemplateEntryEditNewToolStripMenuItem"
        Me.ServiceAgreementTemplateEntryEditNewToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ServiceAgreementTemplateEntryEditNewToolStripMenuItem.Text = "Service Agreement Template Entry/Edit"
        '
        'optAdminServiceContractParentChildSetupToolStripMenuItem
        '
        Me.optAdminServiceContractParentChildSetupToolStripMenuItem.Name = "optAdminServiceContractParentChildSetupToolStripMenuItem"
        Me.optAdminServiceContractParentChildSetupToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.optAdminServiceContractParentChildSetupToolStripMenuItem.Text = "Service Contract Parent/Child Setup"
        '
        'optSuperVisionMVRTypeEntryEdit
        '
        Me.optSuperVisionMVRTypeEntryEdit.Name = "optSuperVisionMVRTypeEntryEdit"
        Me.optSuperVisionMVRTypeEntryEdit.Size = New System.Drawing.Size(279, 22)
        Me.optSuperVisionMVRTypeEntryEdit.Text = "SuperVision MVR Type Entry/Edit"
        '
        'optAdmin_TaskAssignment
        '
        Me.optAdmin_TaskAssignment.Name = "optAdmin_TaskAssignment"
        Me.optAdmin_TaskAssignment.Size = New System.Drawing.Size(279, 22)
        Me.optAdmin_TaskAssignment.Text = "Task Assignment Entry"
        '
        'optAdministrative_TrainingTopicEntry
        '
        Me.optAdministrative_TrainingTopicEntry.Name = "optAdministrative_TrainingTopicEntry"
        Me.optAdministrative_TrainingTopicEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_TrainingTopicEntry.Text = "Training Topic Entry/Edit"
        '
        'optAdministrative_UnmatchedMVRs
        '
        Me.optAdministrative_UnmatchedMVRs.Name = "optAdministrative_UnmatchedMVRs"
        Me.optAdministrative_UnmatchedMVRs.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_UnmatchedMVRs.Text = "Unmatched MVRs"
        '
        'optAdministrative_UserEntry
        '
        Me.optAdministrative_UserEntry.Name = "optAdministrative_UserEntry"
        Me.optAdministrative_UserEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_UserEntry.Text = "User Entry/Edit"
        '
        'optAdministrative_UserPermissionTemplateEntry
        '
        Me.optAdministrative_UserPermissionTemplateEntry.Name = "optAdministrative_UserPermissionTemplateEntry"
        Me.optAdministrative_UserPermissionTemplateEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_UserPermissionTemplateEntry.Text = "User Permission Template Entry/Edit"
        '
        'optAdministrative_VehicleFuelTypeEntry
        '
        Me.optAdministrative_VehicleFuelTypeEntry.Name = "optAdministrative_VehicleFuelTypeEntry"
        Me.optAdministrative_VehicleFuelTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_VehicleFuelTypeEntry.Text = "Vehicle Fuel Type Entry/Edit"
        '
        'optAdministrative_VehicleMakeEntry
        '
        Me.optAdministrative_VehicleMakeEntry.Name = "optAdministrative_VehicleMakeEntry"
        Me.optAdministrative_VehicleMakeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_VehicleMakeEntry.Text = "Vehicle Make Entry/Edit"
        '
        'optAdministrative_VehicleTireSizeEntry
        '
        Me.optAdministrative_VehicleTireSizeEntry.Name = "optAdministrative_VehicleTireSizeEntry"
        Me.optAdministrative_VehicleTireSizeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_VehicleTireSizeEntry.Text = "Vehicle Tire Size Entry/Edit"
        '
        'optAdministrative_VehicleTypeEntry
        '
        Me.optAdministrative_VehicleTypeEntry.Name = "optAdministrative_VehicleTypeEntry"
        Me.optAdministrative_VehicleTypeEntry.Size = New System.Drawing.Size(279, 22)
        Me.optAdministrative_VehicleTypeEntry.Text = "Vehicle Type Entry/Edit"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_FinancialReports, Me.optReports_EmployeeReports, Me.optReports_ManagementReports, Me.optReports_Prospects, Me.optReports_AuditReports, Me.optReports_DrugAlcoholRandomizer, Me.optReports_DriverReports, Me.optReports_CalendarReport, Me.optReports_NewClientChecklist, Me.optReports_ClientAttritionReport, Me.DocumentManagerToolStripMenuItem, Me.LicensingPermitsToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'optReports_FinancialReports
        '
        Me.optReports_FinancialReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_Financial_CustomerPricing, Me.optReports_Financial_InvoiceDetail})
        Me.optReports_FinancialReports.Name = "optReports_FinancialReports"
        Me.optReports_FinancialReports.Size = New System.Drawing.Size(223, 22)
        Me.optReports_FinancialReports.Text = "Financial Reports"
        '
        'optReports_Financial_CustomerPricing
        '
        Me.optReports_Financial_CustomerPricing.Name = "optReports_Financial_CustomerPricing"
        Me.optReports_Financial_CustomerPricing.Size = New System.Drawing.Size(204, 22)
        Me.optReports_Financial_CustomerPricing.Text = "Customer Pricing Report"
        '
        'optReports_Financial_InvoiceDetail
        '
        Me.optReports_Financial_InvoiceDetail.Name = "optReports_Financial_InvoiceDetail"
        Me.optReports_Financial_InvoiceDetail.Size = New System.Drawing.Size(204, 22)
        Me.optReports_Financial_InvoiceDetail.Text = "Invoice Detail Report"
        '
        'optReports_EmployeeReports
        '
        Me.optReports_EmployeeReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_EmployeeReports_EmployeeActivityReport, Me.optReports_EmployeeReports_TimeReport, Me.optReports_EmployeeReports_PermissionsDetail})
        Me.optReports_EmployeeReports.Name = "optReports_EmployeeReports"
        Me.optReports_EmployeeReports.Size = New System.Drawing.Size(223, 22)
        Me.optReports_EmployeeReports.Text = "Employee Reports"
        '
        'optReports_EmployeeReports_EmployeeActivityReport
        '
        Me.optReports_EmployeeReports_EmployeeActivityReport.Name = "optReports_EmployeeReports_EmployeeActivityReport"
        Me.optReports_EmployeeReports_EmployeeActivityReport.Size = New System.Drawing.Size(225, 22)
        Me.optReports_EmployeeReports_EmployeeActivityReport.Text = "Employee Activity Report"
        '
        'optReports_EmployeeReports_TimeReport
        '
        Me.optReports_EmployeeReports_TimeReport.Name = "optReports_EmployeeReports_TimeReport"
        Me.optReports_EmployeeReports_TimeReport.Size = New System.Drawing.Size(225, 22)
        Me.optReports_EmployeeReports_TimeReport.Text = "Employee Time Report"
        '
        'optReports_EmployeeReports_PermissionsDetail
        '
        Me.optReports_EmployeeReports_PermissionsDetail.Name = "optReports_EmployeeReports_PermissionsDetail"
        Me.optReports_EmployeeReports_PermissionsDetail.Size = New System.Drawing.Size(225, 22)
        Me.optReports_EmployeeReports_PermissionsDetail.Text = "Employee Permissions Detail"
        '
        'optReports_ManagementReports
        '
        Me.optReports_ManagementReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_ManagementReports_ClientManagementReport, Me.optReports_ManagementReports_ClientManagementNewReport, Me.optReports_ManagementReports_ContractManagerRevenueReport, Me.optReports_ManagementReports_ClientContactReport, Me.ClientLossReportToolStripMenuItem, Me.ClientResidualServicesReportToolStripMenuItem, Me.optReports_ManagementReports_ClientServicesReport, Me.optReports_ClientValuation, Me.optReports_ManagementReports_ContractStatusReport, Me.optReports_ManagementReports_ClientContactExportReport, Me.optReports_ManagementReports_ContractLoadReport, Me.optReports_ManagementReports_HAZMATExpiringReport, Me.optReports_ManagementReports_VendorExport, Me.optReport_LiveMVR, Me.optReports_PartnerAgreementReport, Me.optTier1CustomerReport})
        Me.optReports_ManagementReports.Name = "optReports_ManagementReports"
        Me.optReports_ManagementReports.Size = New System.Drawing.Size(223, 22)
        Me.optReports_ManagementReports.Text = "Management Reports"
        '
        'optReports_ManagementReports_ClientManagementReport
        '
        Me.optReports_ManagementReports_ClientManagementReport.Name = "optReports_ManagementReports_ClientManagementReport"
        Me.optReports_ManagementReports_ClientManagementReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_ClientManagementReport.Text = "Client Management Report"
        '
        'optReports_ManagementReports_ClientManagementNewReport
        '
        Me.optReports_ManagementReports_ClientManagementNewReport.Name = "optReports_ManagementReports_ClientManagementNewReport"
        Me.optReports_ManagementReports_ClientManagementNewReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_ClientManagementNewReport.Text = "Client Management Report - New"
        '
        'optReports_ManagementReports_ContractManagerRevenueReport
        '
        Me.optReports_ManagementReports_ContractManagerRevenueReport.Name = "optReports_ManagementReports_ContractManagerRevenueReport"
        Me.optReports_ManagementReports_ContractManagerRevenueReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_ContractManagerRevenueReport.Text = "Contract Manager Revenue Report"
        '
        'optReports_ManagementReports_ClientContactReport
        '
        Me.optReports_ManagementReports_ClientContactReport.Name = "optReports_ManagementReports_ClientContactReport"
        Me.optReports_ManagementReports_ClientContactReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_ClientContactReport.Text = "Client Contact Report"
        '
        'ClientLossReportToolStripMenuItem
        '
        Me.ClientLossReportToolStripMenuItem.Name = "ClientLossReportToolStripMenuItem"
        Me.ClientLossReportToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ClientLossReportToolStripMenuItem.Text = "Client Loss Report - Export"
        '
        'ClientResidualServicesReportToolStripMenuItem
        '
        Me.ClientResidualServicesReportToolStripMenuItem.Name = "ClientResidualServicesReportToolStripMenuItem"
        Me.ClientResidualServicesReportToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ClientResidualServicesReportToolStripMenuItem.Text = "Client Residual Services Report - Export"
        '
        'optReports_ManagementReports_ClientServicesReport
        '
        Me.optReports_ManagementReports_ClientServicesReport.Name = "optReports_ManagementReports_ClientServicesReport"
        Me.optReports_ManagementReports_ClientServicesReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_ClientServicesReport.Text = "Client Services Report"
        '
        'optReports_ClientValuation
        '
        Me.optReports_ClientValuation.Name = "optReports_ClientValuation"
        Me.optReports_ClientValuation.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ClientValuation.Text = "Client Valuation Report"
        '
        'optReports_ManagementReports_ContractStatusReport
        '
        Me.optReports_ManagementReports_ContractStatusReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_ManagementReports_ContractStatusReport_ByClient, Me.optReports_ManagementReports_ContractStatusReport_ByClientExport, Me.optReports_ManagementReports_ContractStatusReport_ByDate, Me.optReports_ManagementReports_ContractStatusReport_ByDateExport, Me.optReports_ManagementReports_ContractStatusReport_ByStatus, Me.optReports_ManagementReports_ContractStatusReport_ByStatusExport})
        Me.optReports_ManagementReports_ContractStatusReport.Name = "optReports_ManagementReports_ContractStatusReport"
        Me.optReports_ManagementReports_ContractStatusReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_ContractStatusReport.Text = "Contract Status Report"
        '
        'optReports_ManagementReports_ContractStatusReport_ByClient
        '
        Me.optReports_ManagementReports_ContractStatusReport_ByClient.Name = "optReports_ManagementReports_ContractStatusReport_ByClient"
        Me.optReports_ManagementReports_ContractStatusReport_ByClient.Size = New System.Drawing.Size(167, 22)
        Me.optReports_ManagementReports_ContractStatusReport_ByClient.Text = "By Client"
        '
        'optReports_ManagementReports_ContractStatusReport_ByClientExport
        '
        Me.optReports_ManagementReports_ContractStatusReport_ByClientExport.Name = "optReports_ManagementReports_ContractStatusReport_ByClientExport"
        Me.optReports_ManagementReports_ContractStatusReport_ByClientExport.Size = New System.Drawing.Size(167, 22)
        Me.optReports_ManagementReports_ContractStatusReport_ByClientExport.Text = "By Client - Export"
        '
        'optReports_ManagementReports_ContractStatusReport_ByDate
        '
        Me.optReports_ManagementReports_ContractStatusReport_ByDate.Name = "optReports_ManagementReports_ContractStatusReport_ByDate"
        Me.optReports_ManagementReports_ContractStatusReport_ByDate.Size = New System.Drawing.Size(167, 22)
        Me.optReports_ManagementReports_ContractStatusReport_ByDate.Text = "By Date"
        '
        'optReports_ManagementReports_ContractStatusReport_ByDateExport
        '
        Me.optReports_ManagementReports_ContractStatusReport_ByDateExport.Name = "optReports_ManagementReports_ContractStatusReport_ByDateExport"
        Me.optReports_ManagementReports_ContractStatusReport_ByDateExport.Size = New System.Drawing.Size(167, 22)
        Me.optReports_ManagementReports_ContractStatusReport_ByDateExport.Text = "By Date - Export"
        '
        'optReports_ManagementReports_ContractStatusReport_ByStatus
        '
        Me.optReports_ManagementReports_ContractStatusReport_ByStatus.Name = "optReports_ManagementReports_ContractStatusReport_ByStatus"
        Me.optReports_ManagementReports_ContractStatusReport_ByStatus.Size = New System.Drawing.Size(167, 22)
        Me.optReports_ManagementReports_ContractStatusReport_ByStatus.Text = "By Status"
        '
        'optReports_ManagementReports_ContractStatusReport_ByStatusExport
        '
        Me.optReports_ManagementReports_ContractStatusReport_ByStatusExport.Name = "optReports_ManagementReports_ContractStatusReport_ByStatusExport"
        Me.optReports_ManagementReports_ContractStatusReport_ByStatusExport.Size = New System.Drawing.Size(167, 22)
        Me.optReports_ManagementReports_ContractStatusReport_ByStatusExport.Text = "By Status - Export"
        '
        'optReports_ManagementReports_ClientContactExportReport
        '
        Me.optReports_ManagementReports_ClientContactExportReport.Name = "optReports_ManagementReports_ClientContactExportReport"
        Me.optReports_ManagementReports_ClientContactExportReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_ClientContactExportReport.Text = "Client Contact Export Report"
        '
        'optReports_ManagementReports_ContractLoadReport
        '
        Me.optReports_ManagementReports_ContractLoadReport.Name = "optReports_ManagementReports_ContractLoadReport"
        Me.optReports_ManagementReports_ContractLoadReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_ContractLoadReport.Text = "Contract Load Report"
        '
        'optReports_ManagementReports_HAZMATExpiringReport
        '
        Me.optReports_ManagementReports_HAZMATExpiringReport.Name = "optReports_ManagementReports_HAZMATExpiringReport"
        Me.optReports_ManagementReports_HAZMATExpiringReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_HAZMATExpiringReport.Text = "HAZMAT Expiring Report"
        '
        'optReports_ManagementReports_VendorExport
        '
        Me.optReports_ManagementReports_VendorExport.Name = "optReports_ManagementReports_VendorExport"
        Me.optReports_ManagementReports_VendorExport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_ManagementReports_VendorExport.Text = "Vendor Export"
        '
        'optReport_LiveMVR
        '
        Me.optReport_LiveMVR.Name = "optReport_LiveMVR"
        Me.optReport_LiveMVR.Size = New System.Drawing.Size(280, 22)
        Me.optReport_LiveMVR.Text = "LiveMVR Listing Report"
        '
        'optReports_PartnerAgreementReport
        '
        Me.optReports_PartnerAgreementReport.Name = "optReports_PartnerAgreementReport"
        Me.optReports_PartnerAgreementReport.Size = New System.Drawing.Size(280, 22)
        Me.optReports_PartnerAgreementReport.Text = "Partner Report"
        '
        'optTier1CustomerReport
        '
        Me.optTier1CustomerReport.Name = "optTier1CustomerReport"
        Me.optTier1CustomerReport.Size = New System.Drawing.Size(280, 22)
        Me.optTier1CustomerReport.Text = "Tier 1 Customer Report"
        '
        'optReports_Prospects
        '
        Me.optReports_Prospects.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_Prospects_ListingActive, Me.optReports_Prospects_ListingAll})
        Me.optReports_Prospects.Name = "optReports_Prospects"
        Me.optReports_Prospects.Size = New System.Drawing.Size(223, 22)
        Me.optReports_Prospects.Text = "Sales"
        '
        'optReports_Prospects_ListingActive
        '
        Me.optReports_Prospects_ListingActive.Name = "optReports_Prospects_ListingActive"
        Me.optReports_Prospects_ListingActive.Size = New System.Drawing.Size(243, 22)
        Me.optReports_Prospects_ListingActive.Text = "Sales Leads Report - Active Only"
        '
        'optReports_Prospects_ListingAll
        '
        Me.optReports_Prospects_ListingAll.Name = "optReports_Prospects_ListingAll"
        Me.optReports_Prospects_ListingAll.Size = New System.Drawing.Size(243, 22)
        Me.optReports_Prospects_ListingAll.Text = "Sales Leads Report - All"
        '
        'optReports_AuditReports
        '
        Me.optReports_AuditReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_AuditReports_DriverDetail, Me.optReports_AuditReports_VehicleDetail})
        Me.optReports_AuditReports.Name = "optReports_AuditReports"
        Me.optReports_AuditReports.Size = New System.Drawing.Size(223, 22)
        Me.optReports_AuditReports.Text = "Audit Reports"
        '
        'optReports_AuditReports_DriverDetail
        '
        Me.optReports_AuditReports_DriverDetail.Name = "optReports_AuditReports_DriverDetail"
        Me.optReports_AuditReports_DriverDetail.Size = New System.Drawing.Size(182, 22)
        Me.optReports_AuditReports_DriverDetail.Text = "Driver Detail Report"
        '
        'optReports_AuditReports_VehicleDetail
        '
        Me.optReports_AuditReports_VehicleDetail.Name = "optReports_AuditReports_VehicleDetail"
        Me.optReports_AuditReports_VehicleDetail.Size = New System.Drawing.Size(182, 22)
        Me.optReports_AuditReports_VehicleDetail.Text = "Vehicle Detail Report"
        '
        'optReports_DrugAlcoholRandomizer
        '
        Me.optReports_DrugAlcoholRandomizer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_DrugAlcoholRandomizer_RandomCompliance, Me.optReports_DrugAlcoholRandomizer_ParticipationSummary, Me.optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile, Me.optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport, Me.optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport, Me.optReports_DrugAlcoholRandomizer_PositiveTestReport, Me.optGARVINEXVendorAuditReport2})
        Me.optReports_DrugAlcoholRandomizer.Name = "optReports_DrugAlcoholRandomizer"
        Me.optReports_DrugAlcoholRandomizer.Size = New System.Drawing.Size(223, 22)
        Me.optReports_DrugAlcoholRandomizer.Text = "Drug && Alcohol Randomizer"
        '
        'optReports_DrugAlcoholRandomizer_RandomCompliance
        '
        Me.optReports_DrugAlcoholRandomizer_RandomCompliance.Name = "optReports_DrugAlcoholRandomizer_RandomCompliance"
        Me.optReports_DrugAlcoholRandomizer_RandomCompliance.Size = New System.Drawing.Size(294, 22)
        Me.optReports_DrugAlcoholRandomizer_RandomCompliance.Text = "Random Selection Program Compliance"
        '
        'optReports_DrugAlcoholRandomizer_ParticipationSummary
        '
        Me.optReports_DrugAlcoholRandomizer_ParticipationSummary.Name = "optReports_DrugAlcoholRandomizer_ParticipationSummary"
        Me.optReports_DrugAlcoholRandomizer_ParticipationSummary.Size = New System.Drawing.Size(294, 22)
        Me.optReports_DrugAlcoholRandomizer_ParticipationSummary.Text = "Participation Summary Report"
        '
        'optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile
        '
        Me.optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile.Name = "optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile"
        Me.optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile.Size = New System.Drawing.Size(294, 22)
        Me.optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile.Text = "Participation Summary Report - By Profile"
        '
        'optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport
        '
        Me.optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport.Name = "optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport"
        Me.optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport.Size = New System.Drawing.Size(294, 22)
        Me.optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport.Text = "Drug Pool Profile Listing Report"
        '
        'optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport
        '
        Me.optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport.Name = "optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport"
        Me.optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport.Size = New System.Drawing.Size(294, 22)
        Me.optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport.Text = "Drug Pool Eligibility Report"
        '
        'optReports_DrugAlcoholRandomizer_PositiveTestReport
        '
        Me.optReports_DrugAlcoholRandomizer_PositiveTestReport.Name = "optReports_DrugAlcoholRandomizer_PositiveTestReport"
        Me.optReports_DrugAlcoholRandomizer_PositiveTestReport.Size = New System.Drawing.Size(294, 22)
        Me.optReports_DrugAlcoholRandomizer_PositiveTestReport.Text = "Positive Drug Test Report"
        '
        'optGARVINEXVendorAuditReport2
        '
        Me.optGARVINEXVendorAuditReport2.Name = "optGARVINEXVendorAuditReport2"
        Me.optGARVINEXVendorAuditReport2.Size = New System.Drawing.Size(294, 22)
        Me.optGARVINEXVendorAuditReport2.Text = "GARVINEX Vendor Audit Report"
        '
        'optReports_DriverReports
        '
        Me.optReports_DriverReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReports_DriverReports_DriverPrequal, Me.optReports_DriverReports_DriverCDLSuspendedReport, Me.optReports_DriverReports_DriverPreQualStatusReport, Me.optReports_DriverReports_DriverPreQualStatusReportExport, Me.optReports_DriverReports_NewDriverPrequalReport, Me.optReports_CAMSDriverDataReport})
        Me.optReports_DriverReports.Name = "optReports_DriverReports"
        Me.optReports_DriverReports.Size = New System.Drawing.Size(223, 22)
        Me.optReports_DriverReports.Text = "Driver Reports"
        '
        'optReports_DriverReports_DriverPrequal
        '
        Me.optReports_DriverReports_DriverPrequal.Name = "optReports_DriverReports_DriverPrequal"
        Me.optReports_DriverReports_DriverPrequal.Size = New System.Drawing.Size(268, 22)
        Me.optReports_DriverReports_DriverPrequal.Text = "Driver Prequalification Report"
        '
        'optReports_DriverReports_DriverCDLSuspendedReport
        '
        Me.optReports_DriverReports_DriverCDLSuspendedReport.Name = "optReports_DriverReports_DriverCDLSuspendedReport"
        Me.optReports_DriverReports_DriverCDLSuspendedReport.Size = New System.Drawing.Size(268, 22)
        Me.optReports_DriverReports_DriverCDLSuspendedReport.Text = "Driver CDL Suspended Report"
        '
        'optReports_DriverReports_DriverPreQualStatusReport
        '
        Me.optReports_DriverReports_DriverPreQualStatusReport.Name = "optReports_DriverReports_DriverPreQualStatusReport"
        Me.optReports_DriverReports_DriverPreQualStatusReport.Size = New System.Drawing.Size(268, 22)
        Me.optReports_DriverReports_DriverPreQualStatusReport.Text = "Driver PreQual Status Report"
        '
        'optReports_DriverReports_DriverPreQualStatusReportExport
        '
        Me.optReports_DriverReports_DriverPreQualStatusReportExport.Name = "optReports_DriverReports_DriverPreQualStatusReportExport"
        Me.optReports_DriverReports_DriverPreQualStatusReportExport.Size = New System.Drawing.Size(268, 22)
        Me.optReports_DriverReports_DriverPreQualStatusReportExport.Text = "Driver PreQual Status Report - Export"
        '
        'optReports_DriverReports_NewDriverPrequalReport
        '
        Me.optReports_DriverReports_NewDriverPrequalReport.Name = "optReports_DriverReports_NewDriverPrequalReport"
        Me.optReports_DriverReports_NewDriverPrequalReport.Size = New System.Drawing.Size(268, 22)
        Me.optReports_DriverReports_NewDriverPrequalReport.Text = "New Driver PreQualification Report"
        '
        'optReports_CAMSDriverDataReport
        '
        Me.optReports_CAMSDriverDataReport.Name = "optReports_CAMSDriverDataReport"
        Me.optReports_CAMSDriverDataReport.Size = New System.Drawing.Size(268, 22)
        Me.optReports_CAMSDriverDataReport.Text = "CAMS Driver Data Report"
        '
        'optReports_CalendarReport
        '
        Me.optReports_CalendarReport.Name = "optReports_CalendarReport"
        Me.optReports_CalendarReport.Size = New System.Drawing.Size(223, 22)
        Me.optReports_CalendarReport.Text = "Calendar Report"
        '
        'optReports_NewClientChecklist
        '
        Me.optReports_NewClientChecklist.Name = "optReports_NewClientChecklist"
        Me.optReports_NewClientChecklist.Size = New System.Drawing.Size(223, 22)
        Me.optReports_NewClientChecklist.Text = "New Client Checklist"
        '
        'optReports_ClientAttritionReport
        '
        Me.optReports_ClientAttritionReport.Name = "optReports_ClientAttritionReport"
        Me.optReports_ClientAttritionReport.Size = New System.Drawing.Size(223, 22)
        Me.optReports_ClientAttritionReport.Text = "Client Attrition Report"
        '
        'DocumentManagerToolStripMenuItem
        '
        Me.DocumentManagerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optDocMgrLogReport})
        Me.DocumentManagerToolStripMenuItem.Name = "DocumentManagerToolStripMenuItem"
        Me.DocumentManagerToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.DocumentManagerToolStripMenuItem.Text = "Document Manager"
        '
        'optDocMgrLogReport
        '
        Me.optDocMgrLogReport.Name = "optDocMgrLogReport"
        Me.optDocMgrLogReport.Size = New System.Drawing.Size(241, 22)
        Me.optDocMgrLogReport.Text = "Document Manager Log Report"
        '
        'LicensingPermitsToolStripMenuItem
        '
        Me.LicensingPermitsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optReport_ClientRegistrationDocumentsToolStripMenuItem, Me.optReport_ClientIRPIFTAToolStripMenuItem})
        Me.LicensingPermitsToolStripMenuItem.Name = "LicensingPermitsToolStripMenuItem"
        Me.LicensingPermitsToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.LicensingPermitsToolStripMenuItem.Text = "Licensing && Permits"
        '
        'optReport_ClientRegistrationDocumentsToolStripMenuItem
        '
        Me.optReport_ClientRegistrationDocumentsToolStripMenuItem.Name = "optReport_ClientRegistrationDocumentsToolStripMenuItem"
        Me.optReport_ClientRegistrationDocumentsToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.optReport_ClientRegistrationDocumentsToolStripMenuItem.Text = "Client Registration Documents"
        '
        'optReport_ClientIRPIFTAToolStripMenuItem
        '
        Me.optReport_ClientIRPIFTAToolStripMenuItem.Name = "optReport_ClientIRPIFTAToolStripMenuItem"
        Me.optReport_ClientIRPIFTAToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.optReport_ClientIRPIFTAToolStripMenuItem.Text = "Client IRP/IFTA"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeLogToolStripMenuItem, Me.optHelp_About, Me.GmailAPITestToolStripMenuItem1})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ChangeLogToolStripMenuItem
        '
        Me.ChangeLogToolStripMenuItem.Name = "ChangeLogToolStripMenuItem"
        Me.ChangeLogToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ChangeLogToolStripMenuItem.Text = "Change Log"
        '
        'optHelp_About
        '
        Me.optHelp_About.Name = "optHelp_About"
        Me.optHelp_About.Size = New System.Drawing.Size(149, 22)
        Me.optHelp_About.Text = "About"
        '
        'GmailAPITestToolStripMenuItem1
        '
        Me.GmailAPITestToolStripMenuItem1.Name = "GmailAPITestToolStripMenuItem1"
        Me.GmailAPITestToolStripMenuItem1.Size = New System.Drawing.Size(149, 22)
        Me.GmailAPITestToolStripMenuItem1.Text = "Gmail API Test"
        '
        'optDev
        '
        Me.optDev.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestsToolStripMenuItem, Me.TempToolStripMenuItem, Me.EntryToolStripMenuItem, Me.DocMigrationToolStripMenuItem, Me.AppEmploymentHistoryImportToolStripMenuItem, Me.optClientStaffImport, Me.MapTestToolStripMenuItem, Me.EmailTestToolStripMenuItem, Me.MapBuilderToolStripMenuItem, Me.I3APITestToolStripMenuItem, Me.DriverSaveTestToolStripMenuItem, Me.AutoServerTestToolStripMenuItem, Me.EASendMialTestToolStripMenuItem, Me.MVRByStateTestToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.optDev.Name = "optDev"
        Me.optDev.Size = New System.Drawing.Size(39, 20)
        Me.optDev.Text = "Dev"
        Me.optDev.Visible = False
        '
        'TestsToolStripMenuItem
        '
        Me.TestsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DrugSelectionToolStripMenuItem})
        Me.TestsToolStripMenuItem.Name = "TestsToolStripMenuItem"
        Me.TestsToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.TestsToolStripMenuItem.Text = "Tests"
        '
        'DrugSelectionToolStripMenuItem
        '
        Me.DrugSelectionToolStripMenuItem.Name = "DrugSelectionToolStripMenuItem"
        Me.DrugSelectionToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DrugSelectionToolStripMenuItem.Text = "Drug Selection"
        '
        'TempToolStripMenuItem
        '
        Me.TempToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optDev_PathGetTempPath})
        Me.TempToolStripMenuItem.Name = "TempToolStripMenuItem"
        Me.TempToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.TempToolStripMenuItem.Text = "Values"
        '
        'optDev_PathGetTempPath
        '
        Me.optDev_PathGetTempPath.Name = "optDev_PathGetTempPath"
        Me.optDev_PathGetTempPath.Size = New System.Drawing.Size(180, 22)
        Me.optDev_PathGetTempPath.Text = "Path.GetTempPath()"
        '
        'EntryToolStripMenuItem
        '
        Me.EntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeLogEntryToolStripMenuItem, Me.ObviVioBackgroundReportUpdateEntryToolStripMenuItem})
        Me.EntryToolStripMenuItem.Name = "EntryToolStripMenuItem"
        Me.EntryToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.EntryToolStripMenuItem.Text = "Entry"
        '
        'ChangeLogEntryToolStripMenuItem
        '
        Me.ChangeLogEntryToolStripMenuItem.Name = "ChangeLogEntryToolStripMenuItem"
        Me.ChangeLogEntryToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.ChangeLogEntryToolStripMenuItem.Text = "Change Log Entry"
        '
        'ObviVioBackgroundReportUpdateEntryToolStripMenuItem
        '
        Me.ObviVioBackgroundReportUpdateEntryToolStripMenuItem.Name = "ObviVioBackgroundReportUpdateEntryToolStripMenuItem"
        Me.ObviVioBackgroundReportUpdateEntryToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.ObviVioBackgroundReportUpdateEntryToolStripMenuItem.Text = "obviVio BackgroundReportUpdate Entry"
        '
        'DocMigrationToolStripMenuItem
        '
        Me.DocMigrationToolStripMenuItem.Name = "DocMigrationToolStripMenuItem"
        Me.DocMigrationToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.DocMigrationToolStripMenuItem.Text = "Doc Migration"
        '
        'AppEmploymentHistoryImportToolStripMenuItem
        '
        Me.AppEmploymentHistoryImportToolStripMenuItem.Name = "AppEmploymentHistoryImportToolStripMenuItem"
        Me.AppEmploymentHistoryImportToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.AppEmploymentHistoryImportToolStripMenuItem.Text = "App Employment History Import"
        '
        'optClientStaffImport
        '
        Me.optClientStaffImport.Name = "optClientStaffImport"
        Me.optClientStaffImport.Size = New System.Drawing.Size(247, 22)
        Me.optClientStaffImport.Text = "CLient Staff Import"
        '
        'MapTestToolStripMenuItem
        '
        Me.MapTestToolStripMenuItem.Name = "MapTestToolStripMenuItem"
        Me.MapTestToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.MapTestToolStripMenuItem.Text = "Map test"
        '
        'EmailTestToolStripMenuItem
        '
        Me.EmailTestToolStripMenuItem.Name = "EmailTestToolStripMenuItem"
        Me.EmailTestToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.EmailTestToolStripMenuItem.Text = "Email Test"
        '
        'MapBuilderToolStripMenuItem
        '
        Me.MapBuilderToolStripMenuItem.Name = "MapBuilderToolStripMenuItem"
        Me.MapBuilderToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.MapBuilderToolStripMenuItem.Text = "Map Builder"
        '
        'I3APITestToolStripMenuItem
        '
        Me.I3APITestToolStripMenuItem.Name = "I3APITestToolStripMenuItem"
        Me.I3APITestToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.I3APITestToolStripMenuItem.Text = "i3 API Test"
        '
        'DriverSaveTestToolStripMenuItem
        '
        Me.DriverSaveTestToolStripMenuItem.Name = "DriverSaveTestToolStripMenuItem"
        Me.DriverSaveTestToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.DriverSaveTestToolStripMenuItem.Text = "Driver Save Test"
        '
        'AutoServerTestToolStripMenuItem
        '
        Me.AutoServerTestToolStripMenuItem.Name = "AutoServerTestToolStripMenuItem"
        Me.AutoServerTestToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.AutoServerTestToolStripMenuItem.Text = "Auto Server Test"
        '
        'EASendMialTestToolStripMenuItem
        '
        Me.EASendMialTestToolStripMenuItem.Name = "EASendMialTestToolStripMenuItem"
        Me.EASendMialTestToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.EASendMialTestToolStripMenuItem.Text = "EASendMial Test"
        '
        'MVRByStateTestToolStripMenuItem
        '
        Me.MVRByStateTestToolStripMenuItem.Name = "MVRByStateTestToolStripMenuItem"
        Me.MVRByStateTestToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.MVRByStateTestToolStripMenuItem.Text = "MVR By State Test"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(247, 22)
        Me.ToolStripMenuItem1.Text = "Encrypt Driver Table"
        '
        'mainStatusStrip
        '
        Me.mainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblUsername, Me.lblStatus, Me.lblAutoFMCSAStatus, Me.lblAutoServGoogleStatus, Me.lblAutoServStatus, Me.lblTime, Me.lblDate})
        Me.mainStatusStrip.Location = New System.Drawing.Point(0, 691)
        Me.mainStatusStrip.Name = "mainStatusStrip"
        Me.mainStatusStrip.Size = New System.Drawing.Size(1327, 24)
        Me.mainStatusStrip.TabIndex = 1
        Me.mainStatusStrip.Text = "mainStatusStrip"
        '
        'lblUsername
        '
        Me.lblUsername.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(4, 19)
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(1042, 19)
        Me.lblStatus.Spring = True
        '
        'lblAutoFMCSAStatus
        '
        Me.lblAutoFMCSAStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblAutoFMCSAStatus.Name = "lblAutoFMCSAStatus"
        Me.lblAutoFMCSAStatus.Size = New System.Drawing.Size(66, 19)
        Me.lblAutoFMCSAStatus.Text = "FMCSA: --"
        Me.lblAutoFMCSAStatus.Visible = False
        '
        'lblAutoServGoogleStatus
        '
        Me.lblAutoServGoogleStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblAutoServGoogleStatus.Name = "lblAutoServGoogleStatus"
        Me.lblAutoServGoogleStatus.Size = New System.Drawing.Size(93, 19)
        Me.lblAutoServGoogleStatus.Text = "Google Sync: --"
        '
        'lblAutoServStatus
        '
        Me.lblAutoServStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblAutoServStatus.Name = "lblAutoServStatus"
        Me.lblAutoServStatus.Size = New System.Drawing.Size(75, 19)
        Me.lblAutoServStatus.Text = "AutoServ: --"
        '
        'lblTime
        '
        Me.lblTime.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(47, 19)
        Me.lblTime.Text = "--:-- --"
        '
        'lblDate
        '
        Me.lblDate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(51, 19)
        Me.lblDate.Text = "-/-/----"
        '
        'clkTimeUpdate
        '
        Me.clkTimeUpdate.Interval = 500
        '
        'clkAutoServUpdate
        '
        Me.clkAutoServUpdate.Interval = 150000
        '
        'optFinancial_ProcessCustomerCCFees
        '
        Me.optFinancial_ProcessCustomerCCFees.Name = "optFinancial_ProcessCustomerCCFees"
        Me.optFinancial_ProcessCustomerCCFees.Size = New System.Drawing.Size(335, 22)
        Me.optFinancial_ProcessCustomerCCFees.Text = "Process Customer CC Fees"
        '
        'MDI
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1327, 715)
        Me.Controls.Add(Me.mainStatusStrip)
        Me.Controls.Add(Me.mainMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mainMenu
        Me.MinimumSize = New System.Drawing.Size(1188, 754)
        Me.Name = "MDI"
        Me.Text = "C.A.M.S."
        Me.mainMenu.ResumeLayout(False)
        Me.mainMenu.PerformLayout()
        Me.mainStatusStrip.ResumeLayout(False)
        Me.mainStatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

-- Schema of the suite's databases (T-SQL, SQL Server). Every table and column the code reads or writes;
-- keys are ID bigint IDENTITY. The web_* tables of OBDAVIO_DriverPortal and the main database are the same tables.
-- The document stores (OBDAVIODocumentsDriver, OBDAVIODocumentsOther) each hold one Documents table.

CREATE TABLE dbo.[Accident] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AccidentDate] datetime NULL,
    [AccidentReport] bit NULL DEFAULT 0,
    [Cited] bit NULL DEFAULT 0,
    [CityState] varchar(255) NULL,
    [ContractID] bigint NULL,
    [CrashCounty] varchar(255) NULL,
    [CrashLocation] varchar(255) NULL,
    [CrashReportNo] varchar(255) NULL,
    [CrashReportSeqNo] varchar(255) NULL,
    [CrashTime] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [DriverDOB] varchar(255) NULL,
    [DriverID] bigint NULL,
    [DriverLicense] varchar(255) NULL,
    [DriverName] varchar(255) NULL,
    [DriverState] varchar(255) NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [FMCSAID] varchar(255) NULL,
    [HazMatRelease] bit NULL DEFAULT 0,
    [NumberFatal] int NULL,
    [NumberInjured] int NULL,
    [PostAccidentDocumentation] bit NULL DEFAULT 0,
    [Recordable] bit NULL DEFAULT 0,
    [Vehicle2Desc] varchar(max) NULL,
    [Vehicle2ID] bigint NULL,
    [Vehicle3Desc] varchar(max) NULL,
    [Vehicle3ID] bigint NULL,
    [VehicleDesc] varchar(max) NULL,
    [VehicleID] bigint NULL,
    [VehicleTowed] bit NULL DEFAULT 0
);
GO

CREATE TABLE dbo.[AutomationServer_Alert2] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AUTO_Item] varchar(255) NULL,
    [AutoCloseIssue] bit NULL DEFAULT 0,
    [Category] varchar(255) NULL,
    [ContractID] bigint NULL,
    [CreateIssue] bit NULL DEFAULT 0,
    [CreateIssueDaysInAdvance] int NULL,
    [DaysInAdvance] int NULL,
    [EmailBody] varchar(max) NULL,
    [EmailClient] bit NULL DEFAULT 0,
    [EmailContractSpecialist] bit NULL DEFAULT 0,
    [EmailDriver] bit NULL DEFAULT 0,
    [EmailSubject] varchar(255) NULL,
    [IssuePriority] varchar(255) NULL,
    [Item] varchar(255) NULL,
    [LastEditedBy] varchar(255) NULL,
    [LastEditedDate] datetime NULL,
    [Notes] varchar(max) NULL,
    [TestReasonID] bigint NULL,
    [TestTypeID] bigint NULL
);
GO

CREATE TABLE dbo.[AutomationServer_DocIssues] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Category] varchar(255) NULL,
    [DueDays] bigint NULL,
    [Item] varchar(255) NULL
);
GO

CREATE TABLE dbo.[AutomationServer_Emails] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Category] varchar(255) NULL,
    [Client] bit NULL DEFAULT 0,
    [ContractID] bigint NULL,
    [ContractManager] int NULL,
    [ContractSpecialist] bit NULL DEFAULT 0,
    [Driver] bit NULL DEFAULT 0,
    [EmailDate] datetime NULL,
    [Item] varchar(255) NULL,
    [ItemID] bigint NULL,
    [ItemKey] varchar(255) NULL
);
GO

CREATE TABLE dbo.[AutomationServer_EmailsSent] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AttachmentData] varbinary(max) NULL,
    [AttachmentData2] varbinary(max) NULL,
    [AttachmentData3] varbinary(max) NULL,
    [AttachmentData4] varbinary(max) NULL,
    [AttachmentData5] varbinary(max) NULL,
    [AttachmentLength] bigint NULL,
    [AttachmentLength2] bigint NULL,
    [AttachmentLength3] bigint NULL,
    [AttachmentLength4] bigint NULL,
    [AttachmentLength5] bigint NULL,
    [AttachmentName] varchar(255) NULL,
    [AttachmentName2] varchar(255) NULL,
    [AttachmentName3] varchar(255) NULL,
    [AttachmentName4] varchar(255) NULL,
    [AttachmentName5] varchar(255) NULL,
    [ContractID] bigint NULL,
    [DateSent] datetime NULL,
    [EmailBody] varchar(max) NULL,
    [EmailFrom] varchar(255) NULL,
    [EmailFromName] varchar(255) NULL,
    [EmailSent] bit NULL DEFAULT 0,
    [EmailSubject] varchar(255) NULL,
    [EmailTo] varchar(255) NULL,
    [ErrorMessage] varchar(max) NULL,
    [isHTML] bit NULL DEFAULT 0,
    [KeepSubject] int NULL
);
GO

CREATE TABLE dbo.[AutomationServer_EmailsSent_delete] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AttachmentData] varbinary(max) NULL,
    [AttachmentLength] bigint NULL,
    [AttachmentName] varchar(255) NULL,
    [DateSent] datetime NULL,
    [EmailBody] varchar(max) NULL,
    [EmailFrom] varchar(255) NULL,
    [EmailFromName] varchar(255) NULL,
    [EmailSent] bit NULL DEFAULT 0,
    [EmailSubject] varchar(255) NULL,
    [EmailTo] varchar(255) NULL,
    [ErrorMessage] varchar(max) NULL,
    [KeepSubject] int NULL
);
GO

CREATE TABLE dbo.[AutomationServer_Log] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CountEmails] varchar(255) NULL,
    [CountIssues] varchar(255) NULL,
    [CountIssuesClose] varchar(255) NULL,
    [LogDate] datetime NULL
);
GO

CREATE TABLE dbo.[CalendarEvents] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Description] varchar(max) NULL,
    [EventDateEnd] datetime NULL,
    [EventDateStart] datetime NULL
);
GO

CREATE TABLE dbo.[CalendarFilter] (
    [EmployeeID] bigint NULL,
    [FilterType] varchar(255) NULL,
    [ItemID] bigint NULL
);
GO

CREATE TABLE dbo.[ClientStaff] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address] varchar(300) NULL,
    [CategoryID] bigint NULL,
    [City] varchar(100) NULL,
    [ContractID] bigint NULL,
    [EditedBy] varchar(50) NULL,
    [EditedDate] datetime NULL,
    [Email] varchar(500) NULL,
    [ENBilling] bit NULL DEFAULT 0,
    [ENDARandom] bit NULL DEFAULT 0,
    [ENDER] int NULL,
    [ENDriverApp] bit NULL DEFAULT 0,
    [ENFMCSAAccident] bit NULL DEFAULT 0,
    [ENFMCSARoadsideInsp] bit NULL DEFAULT 0,
    [ENFMCSASS] bit NULL DEFAULT 0,
    [ENFMCSAViolation] bit NULL DEFAULT 0,
    [ENIssueAccident] bit NULL DEFAULT 0,
    [ENIssueDA] bit NULL DEFAULT 0,
    [ENIssueDACH] int NULL,
    [ENIssueDriver] bit NULL DEFAULT 0,
    [ENIssueHazmat] bit NULL DEFAULT 0,
    [ENIssueMVR] bit NULL DEFAULT 0,
    [ENIssueNRCME] int NULL,
    [ENIssueRegDoc] bit NULL DEFAULT 0,
    [ENIssueRoadsideInsp] bit NULL DEFAULT 0,
    [ENIssueSS] bit NULL DEFAULT 0,
    [ENIssueTraining] bit NULL DEFAULT 0,
    [ENIssueVehicle] bit NULL DEFAULT 0,
    [ENLiveMVR] bit NULL DEFAULT 0,
    [ENNewDriver] bit NULL DEFAULT 0,
    [ENServiceItem] bit NULL DEFAULT 0,
    [ENSPH] bit NULL DEFAULT 0,
    [EnteredBy] varchar(50) NULL,
    [EnteredDate] datetime NULL,
    [Name] varchar(300) NULL,
    [Notes] varchar(500) NULL,
    [Phone1] varchar(300) NULL,
    [Phone2] varchar(300) NULL,
    [Phone3] varchar(300) NULL,
    [PhoneType1] varchar(50) NULL,
    [PhoneType2] varchar(50) NULL,
    [PhoneType3] varchar(50) NULL,
    [State] varchar(50) NULL,
    [Title] varchar(300) NULL,
    [Zip] varchar(50) NULL
);
GO

CREATE TABLE dbo.[ClientStaffCategory] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(150) NULL
);
GO

CREATE TABLE dbo.[Company] (
    [address1] varchar(255) NULL,
    [AutomationServerEmailFooter] varchar(255) NULL,
    [AutomationServerEmailFrom] varchar(255) NULL,
    [AutomationServerEmailServer] varchar(255) NULL,
    [AutomationServerEmailServerPort] varchar(255) NULL,
    [AutomationServerEmailUser] varchar(255) NULL,
    [city] varchar(255) NULL,
    [dpqCompleteEmailBody] varchar(max) NULL,
    [dpqCompleteEmailFromId] bigint NULL,
    [dpqCompleteEmailisHTML] bit NULL DEFAULT 0,
    [DPQCompleteEmailSubject] varchar(255) NULL,
    [dpqCompleteSendEmail] bit NULL DEFAULT 0,
    [DriverAppInstructions] varchar(max) NULL,
    [DriverPortalBaseUrl] varchar(255) NULL,
    [drugTestChangedEmailBody] varchar(max) NULL,
    [drugTestChangedEmailBodyNONDOT] varchar(255) NULL,
    [drugTestChangedEmailFromId] bigint NULL,
    [drugTestChangedEmailFromIDNONDOT] varchar(255) NULL,
    [drugTestChangedEmailisHTML] bit NULL DEFAULT 0,
    [drugTestChangedEmailisHTMLNONDOT] varchar(255) NULL,
    [drugTestChangedEmailSubject] varchar(255) NULL,
    [drugTestChangedEmailSubjectNONDOT] varchar(255) NULL,
    [drugTestChangedSendEmail] bit NULL DEFAULT 0,
    [drugTestChangedSendEmailNONDOT] bit NULL DEFAULT 0,
    [DrugTestPositiveEmailAttachmentPDFData] varbinary(max) NULL,
    [DrugTestPositiveEmailAttachmentPDFName] varchar(255) NULL,
    [DrugTestPositiveEmailAttachmentPDFSize] int NULL,
    [Email] varchar(255) NULL,
    [emailClientPortalInviteBody] varchar(max) NULL,
    [emailClientPortalInviteFromID] bigint NULL,
    [emailClientPortalInviteisHTML] bit NULL DEFAULT 0,
    [emailClientPortalInviteSubject] varchar(255) NULL,
    [emailContractServicesChangedBMSDecreaseBody] varchar(max) NULL,
    [emailContractServicesChangedBMSDecreaseFromID] bigint NULL,
    [emailContractServicesChangedBMSDecreaseisHTML] bit NULL DEFAULT 0,
    [emailContractServicesChangedBMSDecreaseSubject] varchar(255) NULL,
    [emailContractServicesChangedBMSIncreaseBody] varchar(max) NULL,
    [emailContractServicesChangedBMSIncreaseFromID] bigint NULL,
    [emailContractServicesChangedBMSIncreaseisHTML] bit NULL DEFAULT 0,
    [emailContractServicesChangedBMSIncreaseSubject] varchar(255) NULL,
    [emailContractServicesChangedBody] varchar(max) NULL,
    [emailContractServicesChangedFromId] bigint NULL,
    [emailContractServicesChangedisHTML] bit NULL DEFAULT 0,
    [emailContractServicesChangedSubject] varchar(255) NULL,
    [emailDACHEConsentRequestedBody] varchar(max) NULL,
    [emailDACHEConsentRequestedFromID] bigint NULL,
    [emailDACHEConsentRequestedisHTML] bit NULL DEFAULT 0,
    [emailDACHEConsentRequestedSubject] varchar(255) NULL,
    [emailDACHProhibitedBody] varchar(max) NULL,
    [emailDACHProhibitedFromId] bigint NULL,
    [emailDACHProhibitedisHTML] bit NULL DEFAULT 0,
    [emailDACHProhibitedSubject] varchar(255) NULL,
    [emailDPQStatusBody] varchar(max) NULL,
    [emailDPQStatusFromID] bigint NULL,
    [emailDPQStatusisHTML] bit NULL DEFAULT 0,
    [emailDPQStatusSubject] varchar(255) NULL,
    [emailDriverAppLinkBody] varchar(max) NULL,
    [emailDriverAppLinkFromId] bigint NULL,
    [emailDriverAppLinkisHTML] bit NULL DEFAULT 0,
    [emailDriverAppLinkSubject] varchar(255) NULL,
    [emailDriverTrainingAssignedBody] varchar(max) NULL,
    [emailDriverTrainingAssignedFromID] bigint NULL,
    [emailDriverTrainingAssignedisHTML] bit NULL DEFAULT 0,
    [emailDriverTrainingAssignedSubject] varchar(255) NULL,
    [emailDriverTrainingCompletedBody] varchar(max) NULL,
    [emailDriverTrainingCompletedFromID] bigint NULL,
    [emailDriverTrainingCompletedisHTML] bit NULL DEFAULT 0,
    [emailDriverTrainingCompletedSubject] varchar(255) NULL,
    [emailDrugSelectionDetailsBody] varchar(max) NULL,
    [emailDrugSelectionDetailsFromId] bigint NULL,
    [emailDrugSelectionDetailsisHTML] bit NULL DEFAULT 0,
    [emailDrugSelectionDetailsSubject] varchar(255) NULL,
    [emailDrugSelectionSummaryBody] varchar(max) NULL,
    [emailDrugSelectionSummaryFromId] bigint NULL,
    [emailDrugSelectionSummaryisHTML] bit NULL DEFAULT 0,
    [emailDrugSelectionSummarySubject] varchar(255) NULL,
    [emailDrugTestScheduledBody] varchar(max) NULL,
    [emailDrugTestScheduledFromId] bigint NULL,
    [emailDrugTestScheduledisHTML] bit NULL DEFAULT 0,
    [emailDrugTestScheduledSubject] varchar(255) NULL,
    [emailFMCSAAccidentPostedBody] varchar(max) NULL,
    [emailFMCSAAccidentPostedFromId] bigint NULL,
    [emailFMCSAAccidentPostedisHTML] bit NULL DEFAULT 0,
    [emailFMCSAAccidentPostedSubject] varchar(255) NULL,
    [emailFMCSARoadsideInspPostedBody] varchar(max) NULL,
    [emailFMCSARoadsideInspPostedFromId] bigint NULL,
    [emailFMCSARoadsideInspPostedisHTML] bit NULL DEFAULT 0,
    [emailFMCSARoadsideInspPostedSubject] varchar(255) NULL,
    [emailFMCSASSPostedBody] varchar(max) NULL,
    [emailFMCSASSPostedFromId] bigint NULL,
    [emailFMCSASSPostedisHTML] bit NULL DEFAULT 0,
    [emailFMCSASSPostedSubject] varchar(255) NULL,
    [emailHTMLEditorTestBody] varchar(max) NULL,
    [emailHTMLEditorTestFromID] bigint NULL,
    [emailHTMLEditorTestisHTML] bit NULL DEFAULT 0,
    [emailHTMLEditorTestSubject] varchar(255) NULL,
    [emailNewDriverBody] varchar(max) NULL,
    [emailNewDriverFromId] bigint NULL,
    [emailNewDriverisHTML] bit NULL DEFAULT 0,
    [emailNewDriverSubject] varchar(255) NULL,
    [emailReassignDriverBody] varchar(max) NULL,
    [emailReassignDriverFromId] bigint NULL,
    [emailReassignDriverisHTML] bit NULL DEFAULT 0,
    [emailReassignDriverSubject] varchar(255) NULL,
    [EmailReassignedDriverBody] varchar(max) NULL,
    [EmailReassignedDriverFromId] bigint NULL,
    [emailReassignedDriverisHTML] bit NULL DEFAULT 0,
    [EmailReassignedDriverSubject] varchar(255) NULL,
    [emailSPHRequestBody] varchar(max) NULL,
    [emailSPHRequestFromId] bigint NULL,
    [emailSPHRequestisHTML] bit NULL DEFAULT 0,
    [emailSPHRequestSubject] varchar(255) NULL,
    [emailSPHResponseReviewBody] varchar(max) NULL,
    [emailSPHResponseReviewFromId] bigint NULL,
    [emailSPHResponseReviewisHTML] bit NULL DEFAULT 0,
    [emailSPHResponseReviewSubject] varchar(255) NULL,
    [emailVehicleMaintenanceBody] varchar(max) NULL,
    [emailVehicleMaintenanceFromId] bigint NULL,
    [emailVehicleMaintenanceisHTML] bit NULL DEFAULT 0,
    [emailVehicleMaintenanceSubject] varchar(255) NULL,
    [emailWebAppSubmittedBody] varchar(max) NULL,
    [emailWebAppSubmittedFromId] bigint NULL,
    [emailWebAppSubmittedisHTML] bit NULL DEFAULT 0,
    [emailWebAppSubmittedSubject] varchar(255) NULL,
    [fax] varchar(255) NULL,
    [isOBDAVIO] bit NULL DEFAULT 0,
    [logo] varbinary(max) NULL,
    [logoFilePath] varchar(255) NULL,
    [name] varchar(255) NULL,
    [phone] varchar(255) NULL,
    [serverTimeDifference] varchar(255) NULL,
    [ServiceAgreementTemplate] varchar(max) NULL,
    [state] varchar(255) NULL,
    [SupervisionAccountNumber] varchar(255) NULL,
    [SuperVisionHost] varchar(255) NULL,
    [SuperVisionPassword] varchar(255) NULL,
    [SuperVisionSyncCleanDays] int NULL,
    [SuperVisionSyncCleanDelay] varchar(255) NULL,
    [SuperVisionSyncFromDelay] varchar(255) NULL,
    [SuperVisionSyncFromTime] datetime NULL,
    [SuperVisionSyncMvrFromDelay] varchar(255) NULL,
    [SuperVisionSyncMvrToDelay] int NULL,
    [SuperVisionSyncToDelay] varchar(255) NULL,
    [SuperVisionSyncToTime] datetime NULL,
    [SuperVisionUsername] varchar(255) NULL,
    [SuperVisionWebDestination] varchar(255) NULL,
    [SuperVisionWebLogin] varchar(255) NULL,
    [SuperVisionWebPassword] varchar(255) NULL,
    [WebAppBaseUrl] varchar(255) NULL,
    [WebClientMessage] varchar(max) NULL,
    [WebClientMessageEditBy] varchar(255) NULL,
    [WebClientMessageEditDate] datetime NULL,
    [website] varchar(255) NULL,
    [zip] varchar(255) NULL,
    [automationServerPoll] int NULL,
    [automationServerEmailPassword] varchar(255) NULL,
    [automationServerEmailUseSSLTLS] bit NULL DEFAULT 0,
    [keypressDelay] int NULL,
    [filePreviewMaxSize] int NULL,
    [taxRate] float NULL,
    [QBConnectionStringURL] varchar(255) NULL,
    [QBConnectionStringUser] varchar(255) NULL,
    [QBConnectionStringPW] varchar(255) NULL
);
GO

CREATE TABLE dbo.[CompanyEmails] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address] varchar(255) NULL,
    [Password] varchar(255) NULL,
    [User] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ContactTaskType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [BillableAmount] int NULL,
    [Description] varchar(max) NULL,
    [DriverPreQual] bit NULL DEFAULT 0,
    [LiveMVR] int NULL,
    [Name] varchar(255) NULL,
    [QBItemName] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ContractAgencyMap] (
    [agencyId] bigint NULL,
    [contractId] bigint NULL
);
GO

CREATE TABLE dbo.[ContractCancelChecklist] (
    [CancelEffectiveDate] datetime NULL,
    [CancelNotification] int NULL,
    [CancelReason] varchar(max) NULL,
    [ContractId] bigint NULL
);
GO

CREATE TABLE dbo.[ContractEndReason] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ContractLoad] (
    [ContractID] bigint NULL,
    [ContractLoad] varchar(255) NULL,
    [ContractOverNight] varchar(255) NULL,
    [ContractSpecialistID] bigint NULL,
    [TravelLoad] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ContractNote] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContractID] bigint NULL,
    [Note] varchar(max) NULL,
    [NoteDate] datetime NULL
);
GO

CREATE TABLE dbo.[ContractProfileMap] (
    [contractId] bigint NULL,
    [profileId] bigint NULL
);
GO

CREATE TABLE dbo.[ContractServiceItems] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CategoryId] bigint NULL,
    [InternalCode] varchar(255) NULL,
    [Name] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [FrequencyInDays] int NULL,
    [OrderBy] int NULL,
    [BillableMileageItem] bit NULL DEFAULT 0,
    [HideOnReport] bit NULL DEFAULT 0,
    [CustomerContactTypeId] bigint NULL
);
GO

CREATE TABLE dbo.[ContractServiceMap] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Checked] bit NULL DEFAULT 0,
    [ServiceContractID] bigint NULL,
    [ServiceItemID] bigint NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL
);
GO

CREATE TABLE dbo.[Customer] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address1] varchar(100) NULL,
    [Address2] varchar(255) NULL,
    [City] varchar(100) NULL,
    [ClientTypeID] bigint NULL,
    [DOTNumber] varchar(50) NULL,
    [editedBy] varchar(255) NULL,
    [editedDate] datetime NULL,
    [Email] varchar(255) NULL,
    [enteredBy] varchar(255) NULL,
    [enteredDate] datetime NULL,
    [Fax] varchar(255) NULL,
    [HASMAT] bit NULL DEFAULT 0,
    [IFTAApplicable] int NULL,
    [InActive] bit NULL DEFAULT 0,
    [Name] varchar(200) NULL,
    [Notes] varchar(max) NULL,
    [OwnerContractId] bigint NULL,
    [PassengerCarrier] int NULL,
    [Phone1] varchar(255) NULL,
    [Phone2] varchar(255) NULL,
    [PrimaryContact] varchar(255) NULL,
    [primaryContactAddress] varchar(255) NULL,
    [primaryContactCity] varchar(255) NULL,
    [primaryContactEmail] varchar(255) NULL,
    [primaryContactFax] varchar(255) NULL,
    [primaryContactPhone1] varchar(255) NULL,
    [primaryContactPhone2] varchar(255) NULL,
    [primaryContactState] varchar(255) NULL,
    [primaryContactZip] varchar(255) NULL,
    [secondaryContact] varchar(255) NULL,
    [secondaryContactAddress] varchar(255) NULL,
    [secondaryContactCity] varchar(255) NULL,
    [secondaryContactEmail] varchar(255) NULL,
    [secondaryContactFax] varchar(255) NULL,
    [secondaryContactPhone1] varchar(255) NULL,
    [secondaryContactPhone2] varchar(255) NULL,
    [secondaryContactState] varchar(255) NULL,
    [secondaryContactZip] varchar(255) NULL,
    [State] varchar(50) NULL,
    [Tanker] bit NULL DEFAULT 0,
    [TypeID] bigint NULL,
    [Website] varchar(200) NULL,
    [Zip] varchar(50) NULL,
    [Notification] varchar(max) NULL,
    [NotificationActive] bit NULL DEFAULT 0
);
GO

CREATE TABLE dbo.[CustomerClientType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL,
    [MinTermExpire] varchar(255) NULL
);
GO

CREATE TABLE dbo.[CustomerContact] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContactTypeID] bigint NULL,
    [ContractID] bigint NULL,
    [Description] varchar(max) NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EmployeeID] bigint NULL,
    [EndTime] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [GoogleCalendarID] varchar(255) NULL,
    [GoogleMailID] varchar(255) NULL,
    [Location] varchar(255) NULL,
    [SendReceive] varchar(255) NULL,
    [ShortDescription] varchar(max) NULL,
    [Source] varchar(255) NULL,
    [StartTime] datetime NULL,
    [Status] varchar(255) NULL,
    [TravelTime] float NULL
);
GO

CREATE TABLE dbo.[CustomerContactTask] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Category] varchar(255) NULL,
    [Complete] bit NULL DEFAULT 0,
    [ContactID] bigint NULL,
    [InvoiceID] bigint NULL,
    [ItemDesc] varchar(max) NULL,
    [ItemID] bigint NULL,
    [MVRState] varchar(255) NULL,
    [MVRStateType] varchar(255) NULL,
    [Notes] varchar(max) NULL,
    [Price] money NULL,
    [Qty] int NULL,
    [RevenueAssignment] varchar(255) NULL,
    [RevenueAssignmentID] bigint NULL,
    [TaskID] bigint NULL
);
GO

CREATE TABLE dbo.[CustomerContactTaskPricingByState] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [isDefault] int NULL,
    [Price] int NULL,
    [State] varchar(255) NULL,
    [stateType] varchar(255) NULL,
    [TaskID] bigint NULL
);
GO

CREATE TABLE dbo.[CustomerContactType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [MgmtReport] int NULL,
    [Name] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [MileageTaskTypeId] bigint NULL,
    [QuickEmailTask] bit NULL DEFAULT 0,
    [QuickPhoneTask] bit NULL DEFAULT 0,
    [QuickMvrTask] bit NULL DEFAULT 0,
    [QuickComplianceCheckTask] bit NULL DEFAULT 0
);
GO

CREATE TABLE dbo.[CustomerPricing] (
    [CustomerID] bigint NULL,
    [Price] int NULL,
    [TaskID] bigint NULL
);
GO

CREATE TABLE dbo.[CustomerPricingByState] (
    [CustomerID] bigint NULL,
    [mvrType] varchar(255) NULL,
    [Price] int NULL,
    [state] varchar(255) NULL,
    [TaskID] bigint NULL
);
GO

CREATE TABLE dbo.[CustomerType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DateRange] (
    [DateField] datetime NULL
);
GO

CREATE TABLE dbo.[DocumentCatagoriesNew] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DocumentMap] (
    [ImageID] bigint NULL,
    [MapID] bigint NULL,
    [MapType] varchar(255) NULL
);
GO

CREATE TABLE dbo.[documents] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DocBlob] varbinary(max) NULL,
    [DocSize] int NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [FileType] varchar(255) NULL,
    [moved] int NULL,
    [moveddate] datetime NULL,
    [name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DocumentsNew] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [aspx] varchar(255) NULL,
    [CategoryID] bigint NULL,
    [ContractID] bigint NULL,
    [DocName] varchar(255) NULL,
    [DocReviewed] bit NULL DEFAULT 0,
    [DocReviewedBy] varchar(255) NULL,
    [DocReviewedDate] datetime NULL,
    [DocSize] bigint NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [FileType] varchar(255) NULL,
    [ItemID] bigint NULL,
    [SubCategoryID] bigint NULL,
    [UploadNotes] varchar(max) NULL,
    [Deleted] bit NULL DEFAULT 0
);
GO

CREATE TABLE dbo.[DocumentsNewLog] (
    [ContractId] bigint NULL,
    [DocumentID] bigint NULL,
    [EditAction] varchar(255) NULL,
    [EditBy] varchar(255) NULL,
    [EditDate] datetime NULL,
    [EditSource] varchar(255) NULL,
    [OrigCategory] varchar(255) NULL,
    [OrigDocName] varchar(255) NULL,
    [OrigItem] varchar(255) NULL,
    [OrigNotes] varchar(max) NULL,
    [OrigSubCategory] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DocumentsSubCategory] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CategoryId] bigint NULL,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[Driver] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address1] varchar(250) NULL,
    [Address2] varchar(250) NULL,
    [AnnualDashExpire] datetime NULL,
    [ApplicantOnly] bit NULL DEFAULT 0,
    [CDL] bit NULL DEFAULT 0,
    [CDLExperience] float NULL,
    [CDLMedicalCertification] varchar(255) NULL,
    [CDLSuspended] bit NULL DEFAULT 0,
    [City] varchar(50) NULL,
    [ContractID] bigint NULL,
    [COVExpire] datetime NULL,
    [DACHReleaseForm] varchar(255) NULL,
    [DAOnly] bit NULL DEFAULT 0,
    [DepartmentGroup] varchar(255) NULL,
    [DLClass] varchar(50) NULL,
    [DLExpire] datetime NULL,
    [DLNumber] varchar(50) NULL,
    [DLNumberCrypt] varchar(150) NULL,
    [DLState] varchar(50) NULL,
    [DOB] datetime NULL,
    [DocAnnualMVR] bit NULL DEFAULT 0,
    [DocApplication] bit NULL DEFAULT 0,
    [DocCCF] bit NULL DEFAULT 0,
    [DocCellPhonePolicy] bit NULL DEFAULT 0,
    [DocComplianceWCDLRequirements] bit NULL DEFAULT 0,
    [DocCopyOfDL] bit NULL DEFAULT 0,
    [DocCOV] bit NULL DEFAULT 0,
    [DocDAPolicyReceipt] bit NULL DEFAULT 0,
    [DocDAPrevDisclosure] bit NULL DEFAULT 0,
    [DocEntryLevelTraining] bit NULL DEFAULT 0,
    [DocHOSPolicy] bit NULL DEFAULT 0,
    [DocMedCard] bit NULL DEFAULT 0,
    [DocMVR] bit NULL DEFAULT 0,
    [DocMVRReleaseForm] bit NULL DEFAULT 0,
    [DocName] varchar(255) NULL,
    [DocNRCME] bit NULL DEFAULT 0,
    [docPreEmpDachQuery] int NULL,
    [DocPreEmployDrugTestResults] bit NULL DEFAULT 0,
    [DocPrevEmployerRequest] bit NULL DEFAULT 0,
    [DocRoadTest] bit NULL DEFAULT 0,
    [DocStatementOnDutyHours] bit NULL DEFAULT 0,
    [DPQCBCNote] varchar(max) NULL,
    [DPQCBCStatus] varchar(255) NULL,
    [DPQComplete] bit NULL DEFAULT 0,
    [DPQComplete_NoEmail] int NULL,
    [DPQCompleteBy] varchar(250) NULL,
    [DPQCompleteDate] datetime NULL,
    [DPQCompleteStatus] varchar(255) NULL,
    [DPQCriminalBackgroundCheckCompleted] bit NULL DEFAULT 0,
    [DPQCriminalBackgroundCheckCompletedBy] varchar(250) NULL,
    [DPQCriminalBackgroundCheckCompletedDate] datetime NULL,
    [DPQDACHBy] varchar(255) NULL,
    [DPQDACHDate] datetime NULL,
    [DPQDACHNote] varchar(max) NULL,
    [DPQDACHStatus] varchar(255) NULL,
    [DPQDrugTestNote] varchar(max) NULL,
    [DPQDrugTestResultsReceived] bit NULL DEFAULT 0,
    [DPQDrugTestResultsReceivedBy] varchar(250) NULL,
    [DPQDrugTestResultsReceivedDate] datetime NULL,
    [DPQDrugTestStatus] varchar(255) NULL,
    [DPQHired] bit NULL DEFAULT 0,
    [DPQHireDate] datetime NULL,
    [DPQInitialReviewNote] varchar(max) NULL,
    [DPQInitialReviewSent] bit NULL DEFAULT 0,
    [DPQInitialReviewSentBy] varchar(250) NULL,
    [DPQInitialReviewSentDate] datetime NULL,
    [DPQInitialReviewStatus] varchar(255) NULL,
    [DPQMVRCompleted] bit NULL DEFAULT 0,
    [DPQMVRCompletedBy] varchar(250) NULL,
    [DPQMVRCompletedDate] datetime NULL,
    [DPQMVRNote] varchar(max) NULL,
    [DPQMVRStatus] varchar(255) NULL,
    [DPQNotHired] bit NULL DEFAULT 0,
    [DPQPSPCompleted] bit NULL DEFAULT 0,
    [DPQPSPCompletedBy] varchar(250) NULL,
    [DPQPSPCompletedDate] datetime NULL,
    [DPQPSPNote] varchar(max) NULL,
    [DPQPSPStatus] varchar(255) NULL,
    [DPQRequestMade] datetime NULL,
    [DPQShareFile] bit NULL DEFAULT 0,
    [DPQShareFileBy] varchar(250) NULL,
    [DPQShareFileDate] datetime NULL,
    [DPQSPH1] bit NULL DEFAULT 0,
    [DPQSPH2] bit NULL DEFAULT 0,
    [DPQSPH3] bit NULL DEFAULT 0,
    [DPQSPHBy1] varchar(250) NULL,
    [DPQSPHBy2] varchar(250) NULL,
    [DPQSPHBy3] varchar(250) NULL,
    [DPQSPHDate1] datetime NULL,
    [DPQSPHDate2] datetime NULL,
    [DPQSPHDate3] datetime NULL,
    [DPQSPHNote3] varchar(255) NULL,
    [DPQSPHStatus3] varchar(255) NULL,
    [driveraccountid] bigint NULL,
    [EditedBy] varchar(250) NULL,
    [EditedDate] datetime NULL,
    [Email] varchar(250) NULL,
    [EmployeeNo] varchar(255) NULL,
    [EnteredBy] varchar(250) NULL,
    [EnteredDate] datetime NULL,
    [FirstName] varchar(250) NULL,
    [FollowUpTestingProgram] int NULL,
    [H] bit NULL DEFAULT 0,
    [HazmatTrainingExpiration] datetime NULL,
    [HireDate] datetime NULL,
    [HMEExpirationDate] datetime NULL,
    [HOSRequired] bit NULL DEFAULT 0,
    [ImageBlob] varbinary(max) NULL,
    [IntraInter] varchar(50) NULL,
    [JobTitle] varchar(255) NULL,
    [LastName] varchar(250) NULL,
    [LiveMVR] int NULL,
    [Location] varchar(250) NULL,
    [LogRequired] bit NULL DEFAULT 0,
    [MCExpire] datetime NULL,
    [MCMVRExpire] datetime NULL,
    [MiddleName] varchar(250) NULL,
    [MVRExpire] datetime NULL,
    [N] bit NULL DEFAULT 0,
    [Notes] varchar(500) NULL,
    [OtherDate] datetime NULL,
    [OtherDateDesc] varchar(50) NULL,
    [OtherDateEnabled] bit NULL DEFAULT 0,
    [P] bit NULL DEFAULT 0,
    [PassportExpiration] datetime NULL,
    [PassportExpire] bit NULL DEFAULT 0,
    [PassportNo] varchar(50) NULL,
    [Phone1] varchar(50) NULL,
    [Phone2] varchar(50) NULL,
    [Phone3] varchar(50) NULL,
    [PreEmp] bit NULL DEFAULT 0,
    [PreEmploymentMVRID] bigint NULL,
    [PreQual] bit NULL DEFAULT 0,
    [Restrictions] varchar(250) NULL,
    [S] bit NULL DEFAULT 0,
    [SSN] varchar(50) NULL,
    [SSNCrypt] varchar(150) NULL,
    [State] varchar(50) NULL,
    [Suffix] varchar(50) NULL,
    [Suspended] bit NULL DEFAULT 0,
    [T] bit NULL DEFAULT 0,
    [TermDate] datetime NULL,
    [Terminated] bit NULL DEFAULT 0,
    [TerminatedReason] varchar(250) NULL,
    [TWIC] bit NULL DEFAULT 0,
    [TWICExpiration] datetime NULL,
    [Unregulated] bit NULL DEFAULT 0,
    [WebAppId] bigint NULL,
    [within100AirMiles] bit NULL DEFAULT 0,
    [X] bit NULL DEFAULT 0,
    [Zip] varchar(50) NULL
);
GO

CREATE TABLE dbo.[DriverAnnualReview] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [chkDQ] bit NULL DEFAULT 0,
    [chkMeet] bit NULL DEFAULT 0,
    [chkNotSafe] bit NULL DEFAULT 0,
    [ContractID] bigint NULL,
    [DriverID] bigint NULL,
    [DriverName] varchar(255) NULL,
    [ReportID] bigint NULL,
    [ReviewBy] varchar(255) NULL,
    [ReviewByName] varchar(255) NULL,
    [ReviewByTitle] varchar(255) NULL,
    [ReviewDate] datetime NULL
);
GO

CREATE TABLE dbo.[DriverDACHQuery] (
    [ConductedBy] varchar(255) NULL,
    [Country] varchar(255) NULL,
    [DBA] varchar(255) NULL,
    [DOT] varchar(255) NULL,
    [DriverID] bigint NULL,
    [EConsentEmailSent] bit NULL DEFAULT 0,
    [EConsentEmailSentDate] datetime NULL,
    [EditedDate] datetime NULL,
    [Employer] varchar(255) NULL,
    [FirstName] varchar(255) NULL,
    [LastName] varchar(255) NULL,
    [Number] varchar(255) NULL,
    [ProhibitedEmailSent] bit NULL DEFAULT 0,
    [ProhibitedEmailSentDate] datetime NULL,
    [QueryCompleted] varchar(255) NULL,
    [QueryKey] varchar(255) NULL,
    [QueryResult] varchar(255) NULL,
    [QueryStatus] varchar(255) NULL,
    [QuerySubmitted] varchar(255) NULL,
    [QueryType] varchar(255) NULL,
    [State] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DriverEmploymentHistory] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address] varchar(255) NULL,
    [AddressOrig] varchar(255) NULL,
    [City] varchar(255) NULL,
    [CityOrig] varchar(255) NULL,
    [CompanyName] varchar(255) NULL,
    [CompanyNameOrig] varchar(255) NULL,
    [ContactName] varchar(255) NULL,
    [ContactNameOrig] varchar(255) NULL,
    [docSafetyHistoryReleaseID] bigint NULL,
    [DriverID] bigint NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EmployedFrom] datetime NULL,
    [EmployedTo] datetime NULL,
    [EmployerID] bigint NULL,
    [enteredby] varchar(255) NULL,
    [entereddate] datetime NULL,
    [Fax] varchar(255) NULL,
    [FaxOrig] varchar(255) NULL,
    [FinalAttemptDate] datetime NULL,
    [FinalAttemptMade] bit NULL DEFAULT 0,
    [FinalAttemptMethod] varchar(255) NULL,
    [FinalAttemptMethodOther] varchar(255) NULL,
    [FinalAttemptRemarks] varchar(max) NULL,
    [FirstAttemptDate] datetime NULL,
    [FirstAttemptMade] bit NULL DEFAULT 0,
    [FirstAttemptMethod] varchar(255) NULL,
    [FirstAttemptMethodOther] varchar(255) NULL,
    [FirstAttemptRemarks] varchar(max) NULL,
    [LeavingExplanation] varchar(max) NULL,
    [Phone] varchar(255) NULL,
    [PhoneOrig] varchar(255) NULL,
    [PositionHeld] varchar(255) NULL,
    [ReasonForLeaving] varchar(255) NULL,
    [recSource] varchar(255) NULL,
    [ResultAccidents] varchar(255) NULL,
    [ResultAlcohol] varchar(255) NULL,
    [ResultComments] varchar(max) NULL,
    [ResultDateComment] varchar(max) NULL,
    [ResultDateCorrect] varchar(255) NULL,
    [ResultDriverCommercialVehicle] varchar(255) NULL,
    [ResultName] varchar(255) NULL,
    [ResultPositiveControlledSubstance] varchar(255) NULL,
    [ResultReasonLeaving] varchar(255) NULL,
    [ResultReceived] bit NULL DEFAULT 0,
    [ResultReceivedDate] datetime NULL,
    [ResultReceivedMethod] varchar(255) NULL,
    [ResultRefusedTest] varchar(255) NULL,
    [ResultRehab] varchar(255) NULL,
    [ResultTitle] varchar(255) NULL,
    [ResultViolatePolicy] varchar(255) NULL,
    [ResultWasSafe] varchar(255) NULL,
    [SecondAttemptDate] datetime NULL,
    [SecondAttemptMade] bit NULL DEFAULT 0,
    [SecondAttemptMethod] varchar(255) NULL,
    [SecondAttemptMethodOther] varchar(255) NULL,
    [SecondAttemptRemarks] varchar(max) NULL,
    [SPHRecordDocID] bigint NULL,
    [State] varchar(255) NULL,
    [StateOrig] varchar(255) NULL,
    [TotalMonths] int NULL,
    [WasSafetySensitive] bit NULL DEFAULT 0,
    [WasSubjectToFMCSR] bit NULL DEFAULT 0,
    [webAppEmpHistoryID] bigint NULL,
    [webAppSafetyHistoryReleaseID] bigint NULL,
    [webAppSafetyHistoryReleaseSignatureID] bigint NULL,
    [Zip] varchar(255) NULL,
    [ZipOrig] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DriverEmploymentHistoryWebLinkLog] (
    [DriverEmploymentHistoryID] bigint NULL,
    [SubmitBy] varchar(255) NULL,
    [SubmitDate] datetime NULL,
    [SubmitIP] varchar(255) NULL,
    [SubmitTitle] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DriverFollowUpTest] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DriverID] bigint NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [FollowUpAlcohol] varchar(255) NULL,
    [FollowUpCompDate] datetime NULL,
    [FollowUpComplete] bit NULL DEFAULT 0,
    [FollowUpDrug] varchar(255) NULL,
    [PositiveTestDate] datetime NULL,
    [ReturnToDutyTestDate] datetime NULL,
    [SAP] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DriverLogBook] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DriverID] bigint NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [Error1] bit NULL DEFAULT 0,
    [Error10] bit NULL DEFAULT 0,
    [Error2] bit NULL DEFAULT 0,
    [Error3] bit NULL DEFAULT 0,
    [Error4] bit NULL DEFAULT 0,
    [Error5] bit NULL DEFAULT 0,
    [Error6] bit NULL DEFAULT 0,
    [Error7] bit NULL DEFAULT 0,
    [Error8] bit NULL DEFAULT 0,
    [Error9] bit NULL DEFAULT 0,
    [Good] bit NULL DEFAULT 0,
    [Location] varchar(255) NULL,
    [LogDate] datetime NULL
);
GO

CREATE TABLE dbo.[DriverNote] (
    [DriverID] bigint NULL,
    [ServiceContractID] bigint NULL
);
GO

CREATE TABLE dbo.[DriverPreEmploymentMVR] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CDL] bit NULL DEFAULT 0,
    [Class] varchar(255) NULL,
    [ConsentDocData] varbinary(max) NULL,
    [ConsentDocFileName] varchar(255) NULL,
    [ConsentDocFileType] varchar(255) NULL,
    [ContractID] bigint NULL,
    [DLNumber] varchar(255) NULL,
    [DLState] varchar(255) NULL,
    [DOB] datetime NULL,
    [FIrstName] varchar(255) NULL,
    [lastName] varchar(255) NULL,
    [MVRRequestID] bigint NULL,
    [Rejected] int NULL,
    [RejectedBy] varchar(255) NULL,
    [RejectedDate] datetime NULL,
    [RequestedBy] varchar(255) NULL,
    [requesteddate] datetime NULL,
    [Submitted] int NULL,
    [SubmittedBy] varchar(255) NULL,
    [SubmittedDate] datetime NULL
);
GO

CREATE TABLE dbo.[DriverProfileMap] (
    [driverId] bigint NULL,
    [profileId] bigint NULL
);
GO

CREATE TABLE dbo.[DrugAlcoholTest] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Billable] int NULL,
    [CCF] varchar(255) NULL,
    [CollectionFacilityID] bigint NULL,
    [Completed] bit NULL DEFAULT 0,
    [CompletedDate] datetime NULL,
    [ContractID] bigint NULL,
    [DLNumber] varchar(255) NULL,
    [DLState] varchar(255) NULL,
    [DPQ] int NULL,
    [DriverID] bigint NULL,
    [DriverName] varchar(255) NULL,
    [DueDate] datetime NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [InvoiceID] bigint NULL,
    [Notes] varchar(max) NULL,
    [obviVioId] bigint NULL,
    [OverageFee] int NULL,
    [Result1] varchar(255) NULL,
    [Result2] varchar(255) NULL,
    [Result3] varchar(255) NULL,
    [Result4] varchar(255) NULL,
    [Result5] varchar(255) NULL,
    [Result6] varchar(255) NULL,
    [Results] varchar(255) NULL,
    [RevenueAssignmentID] bigint NULL,
    [SpecimenID] varchar(255) NULL,
    [SSN] varchar(255) NULL,
    [Status] varchar(255) NULL,
    [TestDate] datetime NULL,
    [TestPositive] int NULL,
    [TestReasonID] bigint NULL,
    [TestResultID] bigint NULL,
    [TestStatusID] bigint NULL,
    [TestTypeID] bigint NULL,
    [Test1] varchar(255) NULL,
    [Test2] varchar(255) NULL,
    [Test3] varchar(255) NULL,
    [Test4] varchar(255) NULL,
    [Test5] varchar(255) NULL,
    [Test6] varchar(255) NULL,
    [Laboratory] varchar(255) NULL,
    [LabID] bigint NULL,
    [MROID] bigint NULL,
    [CCFDate] datetime NULL,
    [ResultsDate] datetime NULL,
    [CCFDateBy] varchar(255) NULL,
    [CompletedDateBy] varchar(255) NULL,
    [ResultsDateBy] varchar(255) NULL,
    [IsDOT] bit NULL,
    [AdministeredBy] varchar(255) NULL,
    [OverageFeeNote] varchar(max) NULL,
    [obviVioingOrderStatus] varchar(255) NULL,
    [TestTypeFromI3] varchar(255) NULL,
    [PackageCodeFromI3] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DrugAlcoholTestReason] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [i3Name] varchar(255) NULL,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DrugAlcoholTestRequest] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AlcoholTestType] varchar(255) NULL,
    [ClinicAddress] varchar(255) NULL,
    [ClinicECCF] varchar(255) NULL,
    [ClinicName] varchar(255) NULL,
    [ClinicPhone] varchar(255) NULL,
    [ContractID] bigint NULL,
    [DriverAddress1] varchar(255) NULL,
    [DriverAddress2] varchar(255) NULL,
    [DriverCity] varchar(255) NULL,
    [DriverDLNumber] varchar(255) NULL,
    [DriverDLState] varchar(255) NULL,
    [DriverDOB] varchar(255) NULL,
    [DriverEmail1] varchar(255) NULL,
    [DriverEmail2] varchar(255) NULL,
    [DriverFName] varchar(255) NULL,
    [DriverLName] varchar(255) NULL,
    [DriverMName] varchar(255) NULL,
    [DriverPhone1] varchar(255) NULL,
    [DriverPhone2] varchar(255) NULL,
    [DriverState] varchar(255) NULL,
    [DriverZip] varchar(255) NULL,
    [DrugTestType] varchar(255) NULL,
    [FederalAgency] varchar(255) NULL,
    [i3CollectionSiteLinkID] bigint NULL,
    [i3TestIDClient] varchar(255) NULL,
    [i3TestIDProvider] varchar(255) NULL,
    [i3TestSchedUrl] varchar(255) NULL,
    [Notes] varchar(max) NULL,
    [Observed] varchar(255) NULL,
    [RequestBy] varchar(255) NULL,
    [RequestDate] datetime NULL,
    [RequestDateUpdate] datetime NULL,
    [Result] varchar(255) NULL,
    [TestExpireDate] varchar(255) NULL,
    [TestReason] varchar(max) NULL,
    [VendorID] bigint NULL
);
GO

CREATE TABLE dbo.[DrugAlcoholTestRequestSites] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Clinic24] varchar(255) NULL,
    [ClinicAddress] varchar(255) NULL,
    [ClinicCity] varchar(255) NULL,
    [ClinicClose] varchar(255) NULL,
    [ClinicElectronic] bit NULL DEFAULT 0,
    [ClinicFax] varchar(255) NULL,
    [ClinicID] bigint NULL,
    [ClinicMiles] int NULL,
    [ClinicName] varchar(255) NULL,
    [ClinicOpen] varchar(255) NULL,
    [ClinicPhone] varchar(255) NULL,
    [ClinicPhone2] varchar(255) NULL,
    [ClinicSiteLinkID] bigint NULL,
    [ClinicState] varchar(255) NULL,
    [ClinicZip] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [RequestID] bigint NULL
);
GO

CREATE TABLE dbo.[DrugAlcoholTestResult] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY
);
GO

CREATE TABLE dbo.[DrugAlcoholTestStatus] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DrugAlcoholTestType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContactTaskTypeID] bigint NULL,
    [i3Name] varchar(255) NULL,
    [IsDrugTest] bit NULL DEFAULT 0,
    [IsTestDOT] bit NULL DEFAULT 0,
    [Name] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL
);
GO

CREATE TABLE dbo.[DrugRandomizerProfile] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AlcoholAlternates] varchar(255) NULL,
    [AlcoholSelectionRate] money NULL,
    [AlcoholTestTypeID] bigint NULL,
    [DrugAlternates] varchar(255) NULL,
    [DrugSelectionRate] money NULL,
    [DrugTestTypeID] bigint NULL,
    [Inactive] bit NULL DEFAULT 0,
    [Name] varchar(250) NULL,
    [NextOccurence] varchar(255) NULL,
    [Occurence] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DrugRandomizerTest] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AlcoholAlternateSelected] float NULL,
    [AlcoholPoolSize] float NULL,
    [AlcoholSelected] float NULL,
    [DrugAlternateSelected] float NULL,
    [DrugPoolSize] float NULL,
    [DrugSelected] float NULL,
    [DueDate] datetime NULL,
    [EnteredBy] varchar(50) NULL,
    [EnteredDate] datetime NULL,
    [Occurence] varchar(255) NULL,
    [ProfileID] bigint NULL,
    [ProfileName] varchar(255) NULL,
    [TestDate] datetime NULL
);
GO

CREATE TABLE dbo.[DrugRandomizerTestDetail] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AlcoholAlternate] int NULL,
    [alcoholSelection] bit NULL DEFAULT 0,
    [ContractID] bigint NULL,
    [DriverID] bigint NULL,
    [DriverName] varchar(255) NULL,
    [DrugAlcoholTestID] bigint NULL,
    [DrugAlternate] int NULL,
    [DrugSelection] bit NULL DEFAULT 0,
    [TestID] bigint NULL,
    [TestName] varchar(255) NULL
);
GO

CREATE TABLE dbo.[DrugRandomizerTestReportDetail] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AlcoholAlternateSelected] float NULL,
    [AlcoholAlternateSelectedContract] float NULL,
    [AlcoholPoolSize] float NULL,
    [AlcoholPoolSizeContract] float NULL,
    [AlcoholSelected] float NULL,
    [AlcoholSelectedContract] float NULL,
    [AlcoholSelection] bit NULL DEFAULT 0,
    [ContractID] bigint NULL,
    [DLNumber] varchar(50) NULL,
    [DLNumberCrypt] varchar(255) NULL,
    [DLState] varchar(50) NULL,
    [DriverID] bigint NULL,
    [DriverLocation] varchar(250) NULL,
    [DriverName] varchar(150) NULL,
    [DriverSSN] varchar(255) NULL,
    [DrugAlternateSelected] float NULL,
    [DrugAlternateSelectedContract] float NULL,
    [DrugPoolSize] float NULL,
    [DrugPoolSizeContract] float NULL,
    [DrugSelected] float NULL,
    [DrugSelectedContract] float NULL,
    [DrugSelection] bit NULL DEFAULT 0,
    [GroupName] varchar(250) NULL,
    [GroupOrder] bigint NULL,
    [PoolName] varchar(250) NULL,
    [SSNCrypt] varchar(255) NULL,
    [TestID] bigint NULL,
    [TestNameAlcohol] varchar(150) NULL,
    [TestNameDrug] varchar(150) NULL
);
GO

CREATE TABLE dbo.[EditLog] (
    [EditBy] varchar(255) NULL,
    [EditDate] datetime NULL,
    [FieldName] varchar(255) NULL,
    [Item] varchar(255) NULL,
    [ItemID] bigint NULL,
    [NewValue] varchar(255) NULL,
    [OldValue] varchar(255) NULL
);
GO

CREATE TABLE dbo.[Employee] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address1] varchar(255) NULL,
    [Address2] varchar(255) NULL,
    [City] varchar(255) NULL,
    [ContractManager] bit NULL DEFAULT 0,
    [ContractSpecialist] bit NULL DEFAULT 0,
    [DOB] datetime NULL,
    [Email] varchar(255) NULL,
    [EmailProgramPath] varchar(255) NULL,
    [FirstName] varchar(255) NULL,
    [GoogleAPICredentials] varchar(255) NULL,
    [GoogleAPILastCalendarSync] datetime NULL,
    [GoogleAPILastEmailSync] datetime NULL,
    [Inactive] bit NULL DEFAULT 0,
    [JobTitle] varchar(255) NULL,
    [LastName] varchar(255) NULL,
    [OBDAVIOEmployee] int NULL,
    [Phone1] varchar(255) NULL,
    [State] varchar(255) NULL,
    [UserName] varchar(255) NULL,
    [UserTypeID] bigint NULL,
    [Zip] varchar(255) NULL,
    [Password] varchar(64) NULL
);
GO

CREATE TABLE dbo.[EmployeeTime] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Description] varchar(max) NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EmployeeID] bigint NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [Hours] float NULL,
    [TranDate] datetime NULL,
    [TypeID] bigint NULL
);
GO

CREATE TABLE dbo.[EmployeeTimeType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[EmployeeType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[Employer] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address1] varchar(255) NULL,
    [Address2] varchar(255) NULL,
    [City] varchar(255) NULL,
    [DBAName] varchar(255) NULL,
    [Email] varchar(255) NULL,
    [Fax] varchar(255) NULL,
    [Fax2] varchar(255) NULL,
    [LegalName] varchar(255) NULL,
    [Phone1] varchar(255) NULL,
    [Phone2] varchar(255) NULL,
    [PreferredContactMethod] varchar(255) NULL,
    [PrimaryContact] varchar(255) NULL,
    [State] varchar(255) NULL,
    [ThirdPartyProviderSource] varchar(255) NULL,
    [Title] varchar(255) NULL,
    [Website] varchar(255) NULL,
    [Zip] varchar(255) NULL
);
GO

CREATE TABLE dbo.[EnvocLog] (
    [data] varchar(max) NULL,
    [dateCreated] datetime NULL,
    [source] varchar(255) NULL
);
GO

CREATE TABLE dbo.[EnvocRoster] (
    [dlNumber] varchar(255) NULL,
    [dob] datetime NULL,
    [envocDriverId] bigint NULL,
    [ourDriverId] bigint NULL
);
GO

CREATE TABLE dbo.[ErrorLog] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [dateLogged] datetime NULL,
    [message] varchar(max) NULL,
    [source] varchar(255) NULL,
    [username] varchar(255) NULL
);
GO

CREATE TABLE dbo.[FMCSALog] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContractID] varchar(255) NULL,
    [DOTNumber] varchar(255) NULL,
    [ExecutionTime] varchar(255) NULL,
    [Process] varchar(255) NULL,
    [ProcessDate] datetime NULL,
    [Result] varchar(255) NULL
);
GO

CREATE TABLE dbo.[GmailData] (
    [DateEntered] datetime NULL,
    [EmailBody] bit NULL DEFAULT 0,
    [EmailDate] datetime NULL,
    [EmailFrom] bit NULL DEFAULT 0,
    [EmailSubject] bit NULL DEFAULT 0,
    [EmailTo] bit NULL DEFAULT 0,
    [GoogleID] bigint NULL,
    [SentReceived] varchar(255) NULL
);
GO

CREATE TABLE dbo.[GmailDataSCLink] (
    [EnteredDate] datetime NULL,
    [GmailDataID] bigint NULL,
    [ServiceContractID] bigint NULL
);
GO

CREATE TABLE dbo.[GoogleAPISyncLog] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ErrorText] varchar(max) NULL,
    [LogDate] datetime NULL,
    [Result] varchar(255) NULL
);
GO

CREATE TABLE dbo.[IncidentCodePoint] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CodeName] varchar(255) NULL,
    [DefaultPoints] int NULL
);
GO

CREATE TABLE dbo.[IncidentCodePointByContract] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AssignedPoints] int NULL,
    [ContractID] bigint NULL,
    [IncidentID] bigint NULL
);
GO

CREATE TABLE dbo.[Invoice] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContractID] bigint NULL,
    [CustomerID] bigint NULL,
    [DueDate] datetime NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [InvoiceDate] datetime NULL,
    [NeedsUpdated] varchar(255) NULL,
    [Paid] bit NULL DEFAULT 0,
    [PONumber] varchar(255) NULL,
    [QBID] varchar(255) NULL,
    [QBTaxItemName] varchar(255) NULL,
    [Subtotal] int NULL,
    [Tax] money NULL,
    [Total] money NULL
);
GO

CREATE TABLE dbo.[InvoiceItems] (
    [BillPeriod] varchar(255) NULL,
    [ContractID] bigint NULL,
    [Description] varchar(max) NULL,
    [InvoiceID] bigint NULL,
    [ItemID] bigint NULL,
    [ItemType] varchar(255) NULL,
    [PriceEach] float NULL,
    [PriceExt] float NULL,
    [QBItemName] varchar(255) NULL,
    [Qty] float NULL,
    [Row] int NULL
);
GO

CREATE TABLE dbo.[Issues] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [aspx] varchar(255) NULL,
    [Auto_Date] varchar(255) NULL,
    [AUTO_Item] varchar(255) NULL,
    [Category] varchar(255) NULL,
    [ContractID] bigint NULL,
    [Description] varchar(max) NULL,
    [DueDate] datetime NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [IssueDate] datetime NULL,
    [ItemDesc] varchar(max) NULL,
    [ItemID] varchar(255) NULL,
    [Priority] varchar(255) NULL,
    [Status] varchar(255) NULL
);
GO

CREATE TABLE dbo.[LogInOff] (
    [DateStamp] datetime NULL,
    [LogAction] varchar(50) NULL,
    [UserID] bigint NULL
);
GO

CREATE TABLE dbo.[MaintenanceSchedules] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [contractId] bigint NULL,
    [daySchedule] int NULL,
    [description] varchar(max) NULL,
    [editedBy] varchar(255) NULL,
    [editedDate] datetime NULL,
    [enteredBy] varchar(255) NULL,
    [enteredDate] datetime NULL,
    [isActive] bit NULL DEFAULT 0,
    [label] varchar(255) NULL,
    [mileageSchedule] int NULL
);
GO

CREATE TABLE dbo.[MVRByState] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [aamvaCommercialLicenseStatus] varchar(255) NULL,
    [aamvaLicenseStatus] varchar(255) NULL,
    [APIKey] varchar(255) NULL,
    [City] varchar(255) NULL,
    [ClientName] varchar(255) NULL,
    [CommercialLicenseStatusCode] varchar(255) NULL,
    [CommercialLicenseStatusDesc] varchar(max) NULL,
    [ContractID] bigint NULL,
    [DLNumber] varchar(255) NULL,
    [DLState] varchar(255) NULL,
    [DOB] date NULL,
    [DriverID] bigint NULL,
    [EnteredDate] datetime NULL,
    [ExpirationDate] date NULL,
    [ExpirationExemptionCode] varchar(255) NULL,
    [ExpirationExemptionDesc] varchar(max) NULL,
    [FirstName] varchar(255) NULL,
    [IssueDate] date NULL,
    [JsonData] varchar(max) NULL,
    [LastName] varchar(255) NULL,
    [LicenseClass] varchar(255) NULL,
    [LicenseStatusCode] varchar(255) NULL,
    [LicenseStatusDesc] varchar(max) NULL,
    [LicenseTypeCode] varchar(255) NULL,
    [LicenseTypeDesc] varchar(max) NULL,
    [MCCertifyDate] date NULL,
    [MCDrivingType] varchar(255) NULL,
    [MCExaminationDate] date NULL,
    [MCExaminerCertificateJurisdiction] varchar(255) NULL,
    [MCExaminerCertificateNumber] varchar(255) NULL,
    [MCExaminerFirstName] varchar(255) NULL,
    [MCExaminerLastName] varchar(255) NULL,
    [MCExaminerMiddleName] varchar(255) NULL,
    [MCExaminerPhoneNumber] varchar(255) NULL,
    [MCExaminerRegistrationNumber] varchar(255) NULL,
    [MCExaminerSuffixName] varchar(255) NULL,
    [MCExpirationDate] date NULL,
    [MCPerformanceEvaluationEffectiveDate] date NULL,
    [MCPerformanceEvaluationExpirationDate] date NULL,
    [MCRestrictions] varchar(255) NULL,
    [MCUnder21] bit NULL DEFAULT 0,
    [MCValid] bit NULL DEFAULT 0,
    [MCVarianceEffectiveDate] date NULL,
    [MCVarianceExpirationDate] date NULL,
    [MCVarianceExpirationDuration] varchar(255) NULL,
    [MCWaiverEffectiveDate] date NULL,
    [MCWaiverExpirationDate] date NULL,
    [MedicalCerifyDate] date NULL,
    [MedicalCertificationDrivingType] varchar(255) NULL,
    [MiddleName] varchar(255) NULL,
    [MIlitaryCode] varchar(255) NULL,
    [OrderNumber] varchar(255) NULL,
    [OriginalIssueDate] date NULL,
    [PriorLicenseNumber] varchar(255) NULL,
    [RecordType] varchar(255) NULL,
    [RequestedBy] varchar(255) NULL,
    [ResponseCode] varchar(255) NULL,
    [ResponseMessage] varchar(max) NULL,
    [Restrictions] varchar(255) NULL,
    [State] varchar(255) NULL,
    [Street] varchar(255) NULL,
    [TranID] bigint NULL,
    [Zip] varchar(255) NULL
);
GO

CREATE TABLE dbo.[obviVioLog] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [direction] varchar(255) NULL,
    [method] varchar(255) NULL,
    [payload] varchar(max) NULL,
    [response] varchar(max) NULL,
    [timestamp] datetime NULL
);
GO

CREATE TABLE dbo.[PartnerAgreement] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DiscPercent] int NULL,
    [DiscPercentEnable] int NULL,
    [Name] varchar(255) NULL,
    [MinTerm] varchar(255) NULL
);
GO

CREATE TABLE dbo.[Permission] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[Prospect] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ActionDate] datetime NULL,
    [Address1] varchar(255) NULL,
    [AssignedToID] bigint NULL,
    [City] varchar(255) NULL,
    [Drivers] int NULL,
    [DriversNonCDL] int NULL DEFAULT 0,
    [Email] varchar(255) NULL,
    [Name] varchar(255) NULL,
    [NextActionID] bigint NULL,
    [Phone1] varchar(255) NULL,
    [PrimaryContact] varchar(255) NULL,
    [Reference] varchar(255) NULL,
    [SecondaryContact] varchar(255) NULL,
    [State] varchar(255) NULL,
    [Status] varchar(255) NULL,
    [Trailers] int NULL,
    [Trucks] int NULL,
    [TrucksNonCDL] int NULL DEFAULT 0,
    [Zip] varchar(255) NULL,
    [TypeID] bigint NULL,
    [ClientTypeID] bigint NULL,
    [SourceID] bigint NULL,
    [PartnerAgreementID] bigint NULL,
    [SoldByID] bigint NULL,
    [BillPeriodID] bigint NULL,
    [BmsFee] float NULL,
    [HourlyRate] float NULL,
    [PaidAmountAtSigning] float NULL,
    [ProjectedMilesPerVisit] float NULL,
    [BillingStartDate] datetime NULL,
    [MinTermExpire] datetime NULL,
    [CreditCardAuth] varchar(255) NULL,
    [MileageBillFrom] varchar(255) NULL,
    [SplitMileageWith] varchar(255) NULL,
    [BillingPOC] varchar(255) NULL,
    [DerName] varchar(255) NULL,
    [DerEmail] varchar(255) NULL,
    [DerTitle] varchar(255) NULL,
    [DerPhone] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ProspectAction] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ProspectContact] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContactTypeID] bigint NULL,
    [Description] varchar(max) NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EmployeeID] bigint NULL,
    [EndTime] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [GoogleMailID] varchar(255) NULL,
    [Location] varchar(255) NULL,
    [ProspectID] bigint NULL,
    [SendReceive] varchar(255) NULL,
    [ShortDescription] varchar(max) NULL,
    [Source] varchar(255) NULL,
    [StartTime] datetime NULL,
    [Status] varchar(255) NULL,
    [TravelTime] float NULL
);
GO

CREATE TABLE dbo.[ProspectSource] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ProspectStaff] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address] varchar(128) NULL,
    [CategoryID] bigint NULL,
    [City] varchar(50) NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [Email] varchar(255) NULL,
    [ENBilling] bit NULL DEFAULT 0,
    [ENDARandom] bit NULL DEFAULT 0,
    [ENDriverApp] bit NULL DEFAULT 0,
    [ENFMCSAAccident] bit NULL DEFAULT 0,
    [ENFMCSARoadsideInsp] bit NULL DEFAULT 0,
    [ENFMCSASS] bit NULL DEFAULT 0,
    [ENFMCSAViolation] bit NULL DEFAULT 0,
    [ENIssueAccident] bit NULL DEFAULT 0,
    [ENIssueDA] bit NULL DEFAULT 0,
    [ENIssueDriver] bit NULL DEFAULT 0,
    [ENIssueHazmat] bit NULL DEFAULT 0,
    [ENIssueMVR] bit NULL DEFAULT 0,
    [ENIssueRegDoc] bit NULL DEFAULT 0,
    [ENIssueRoadsideInsp] bit NULL DEFAULT 0,
    [ENIssueSS] bit NULL DEFAULT 0,
    [ENIssueTraining] bit NULL DEFAULT 0,
    [ENIssueVehicle] bit NULL DEFAULT 0,
    [ENLiveMVR] bit NULL DEFAULT 0,
    [ENNewDriver] bit NULL DEFAULT 0,
    [ENServiceItem] bit NULL DEFAULT 0,
    [ENSPH] bit NULL DEFAULT 0,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [Name] varchar(255) NULL,
    [Notes] varchar(max) NULL,
    [Phone1] varchar(255) NULL,
    [Phone2] varchar(255) NULL,
    [Phone3] varchar(255) NULL,
    [PhoneType1] varchar(255) NULL,
    [PhoneType2] varchar(255) NULL,
    [PhoneType3] varchar(255) NULL,
    [ProspectID] bigint NULL,
    [State] varchar(50) NULL,
    [Title] varchar(255) NULL,
    [Zip] varchar(50) NULL
);
GO

CREATE TABLE dbo.[QBInvoicesToBeDeleted] (
    [InvoiceID] bigint NULL,
    [QBID] bigint NULL
);
GO

CREATE TABLE dbo.[RegistrationDoc] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Archive] varchar(255) NULL,
    [ContractID] bigint NULL,
    [ExpDate] datetime NULL,
    [Notes] varchar(max) NULL,
    [TypeID] bigint NULL,
    [EnteredBy] varchar(255) NULL,
    [EditedBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [EditedDate] datetime NULL
);
GO

CREATE TABLE dbo.[RegistrationDocType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL,
    [Description] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ReportBuilder] (
    [ReportDate] datetime NULL
);
GO

CREATE TABLE dbo.[RoadsideInspection] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContractID] bigint NULL,
    [DriverID] bigint NULL,
    [DriverName] varchar(255) NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [EvidenceOfRepair] bit NULL DEFAULT 0,
    [FMCSAID] bigint NULL,
    [FMCSAID2] varchar(255) NULL,
    [HaveCopy] bit NULL DEFAULT 0,
    [InspectionCounty] varchar(255) NULL,
    [InspectionDate] datetime NULL,
    [InspectionDesc] varchar(max) NULL,
    [InspectionDriverDOB] varchar(255) NULL,
    [InspectionDriverLicense] varchar(255) NULL,
    [InspectionDriverState] varchar(255) NULL,
    [InspectionHM] varchar(255) NULL,
    [InspectionLocation] varchar(255) NULL,
    [InspectionOOSCount] varchar(255) NULL,
    [InspectionReportNo] varchar(255) NULL,
    [InspectionState] varchar(255) NULL,
    [InspectionTime] varchar(255) NULL,
    [InspectionVehicleLicense1] varchar(255) NULL,
    [InspectionVehicleLicense2] varchar(255) NULL,
    [InspectionVehicleLicense3] varchar(255) NULL,
    [InspectionVehicleLicense4] varchar(255) NULL,
    [InspectionVehicleType1] varchar(255) NULL,
    [InspectionVehicleType2] varchar(255) NULL,
    [InspectionVehicleType3] varchar(255) NULL,
    [InspectionVehicleType4] varchar(255) NULL,
    [InspectionVehicleUnit1] varchar(255) NULL,
    [InspectionVehicleUnit2] varchar(255) NULL,
    [InspectionVehicleUnit3] varchar(255) NULL,
    [InspectionVehicleUnit4] varchar(255) NULL,
    [InspectionVehicleVIN1] varchar(255) NULL,
    [InspectionVehicleVIN2] varchar(255) NULL,
    [InspectionVehicleVIN3] varchar(255) NULL,
    [InspectionVehicleVIN4] varchar(255) NULL,
    [InspectionViolationCount] varchar(255) NULL,
    [Jurisdiction] varchar(255) NULL,
    [LevelOfInspection] varchar(255) NULL,
    [NoViolations] bit NULL DEFAULT 0,
    [Vehicle1Desc] varchar(max) NULL,
    [Vehicle1ID] bigint NULL,
    [Vehicle2Desc] varchar(max) NULL,
    [Vehicle2ID] bigint NULL,
    [Vehicle3Desc] varchar(max) NULL,
    [Vehicle3ID] bigint NULL,
    [ViolationDiscovered] bit NULL DEFAULT 0
);
GO

CREATE TABLE dbo.[SafetyScore] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContractID] bigint NULL,
    [EditedBy] varchar(50) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(50) NULL,
    [EnteredDate] datetime NULL,
    [Notes] varchar(max) NULL,
    [Score1] varchar(255) NULL,
    [Score10] varchar(255) NULL,
    [Score11] varchar(255) NULL,
    [Score12] varchar(255) NULL,
    [Score2] varchar(255) NULL,
    [Score3] varchar(255) NULL,
    [Score4] varchar(255) NULL,
    [Score5] varchar(255) NULL,
    [Score6] varchar(255) NULL,
    [Score7] varchar(255) NULL,
    [Score8] varchar(255) NULL,
    [Score9] varchar(255) NULL,
    [ScoreDate] datetime NULL
);
GO

CREATE TABLE dbo.[SafetyScoreSetup] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Score1] float NULL,
    [Score10] float NULL,
    [Score10Hazmat] float NULL,
    [Score10Name] varchar(255) NULL,
    [Score10Passenger] float NULL,
    [Score11] float NULL,
    [Score11Hazmat] float NULL,
    [Score11Name] varchar(255) NULL,
    [Score11Passenger] float NULL,
    [Score12] float NULL,
    [Score12Hazmat] float NULL,
    [Score12Name] varchar(255) NULL,
    [Score12Passenger] float NULL,
    [Score1Hazmat] float NULL,
    [Score1Name] varchar(255) NULL,
    [Score1Passenger] float NULL,
    [Score2] float NULL,
    [Score2Hazmat] float NULL,
    [Score2Name] varchar(255) NULL,
    [Score2Passenger] float NULL,
    [Score3] float NULL,
    [Score3Hazmat] float NULL,
    [Score3Name] varchar(255) NULL,
    [Score3Passenger] float NULL,
    [Score4] float NULL,
    [Score4Hazmat] float NULL,
    [Score4Name] varchar(255) NULL,
    [Score4Passenger] float NULL,
    [Score5] float NULL,
    [Score5Hazmat] float NULL,
    [Score5Name] varchar(255) NULL,
    [Score5Passenger] float NULL,
    [Score6] float NULL,
    [Score6Hazmat] float NULL,
    [Score6Name] varchar(255) NULL,
    [Score6Passenger] float NULL,
    [Score7] float NULL,
    [Score7Hazmat] float NULL,
    [Score7Name] varchar(255) NULL,
    [Score7Passenger] float NULL,
    [Score8] float NULL,
    [Score8Hazmat] float NULL,
    [Score8Name] varchar(255) NULL,
    [Score8Passenger] float NULL,
    [Score9] float NULL,
    [Score9Hazmat] float NULL,
    [Score9Name] varchar(255) NULL,
    [Score9Passenger] float NULL,
    [Score1Warning] float NULL,
    [Score1WarningHazmat] float NULL,
    [Score1WarningPassenger] float NULL,
    [Score2Warning] float NULL,
    [Score2WarningHazmat] float NULL,
    [Score2WarningPassenger] float NULL,
    [Score3Warning] float NULL,
    [Score3WarningHazmat] float NULL,
    [Score3WarningPassenger] float NULL,
    [Score4Warning] float NULL,
    [Score4WarningHazmat] float NULL,
    [Score4WarningPassenger] float NULL,
    [Score5Warning] float NULL,
    [Score5WarningHazmat] float NULL,
    [Score5WarningPassenger] float NULL,
    [Score6Warning] float NULL,
    [Score6WarningHazmat] float NULL,
    [Score6WarningPassenger] float NULL,
    [Score7Warning] float NULL,
    [Score7WarningHazmat] float NULL,
    [Score7WarningPassenger] float NULL,
    [Score8Warning] float NULL,
    [Score8WarningHazmat] float NULL,
    [Score8WarningPassenger] float NULL,
    [Score9Warning] float NULL,
    [Score9WarningHazmat] float NULL,
    [Score9WarningPassenger] float NULL,
    [Score10Warning] float NULL,
    [Score10WarningHazmat] float NULL,
    [Score10WarningPassenger] float NULL,
    [Score11Warning] float NULL,
    [Score11WarningHazmat] float NULL,
    [Score11WarningPassenger] float NULL,
    [Score12Warning] float NULL,
    [Score12WarningHazmat] float NULL,
    [Score12WarningPassenger] float NULL
);
GO

CREATE TABLE dbo.[ServiceContract] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address1] varchar(100) NULL,
    [Address2] varchar(100) NULL,
    [ApplicationSubmissionEmail] varchar(255) NULL,
    [BillAmount] money NULL,
    [BillPeriodID] bigint NULL,
    [BillTo] varchar(255) NULL,
    [BillToContractID] bigint NULL,
    [City] varchar(100) NULL,
    [ClientDoesnotPayOutOfNetworkFees] int NULL,
    [ClinicName] varchar(255) NULL,
    [Contact] varchar(255) NULL,
    [ContractDate] datetime NULL,
    [ContractLoad] int NULL,
    [ContractManagerID] bigint NULL,
    [ContractOverNight] int NULL,
    [CustomerID] bigint NULL,
    [DbaName] varchar(255) NULL,
    [DEREmail] varchar(255) NULL,
    [DERFax] varchar(255) NULL,
    [dername] varchar(255) NULL,
    [derphone] varchar(255) NULL,
    [DERTitle] varchar(255) NULL,
    [DisableEmailNotifications] bit NULL DEFAULT 0,
    [DisableEmailNotifications24Hour] bit NULL DEFAULT 0,
    [DisableEmailNotifications24HourTimeStamp] datetime NULL,
    [editedBy] varchar(255) NULL,
    [editedDate] datetime NULL,
    [Email] varchar(50) NULL,
    [EmailAccident] varchar(255) NULL,
    [EmailContract] varchar(255) NULL,
    [EmailDriver] varchar(255) NULL,
    [EmailDrugAlcohol] varchar(255) NULL,
    [emailLiveMvrEmail] varchar(255) NULL,
    [emailNewDriverEmail] varchar(255) NULL,
    [EmailRegistrationDoc] varchar(255) NULL,
    [EmailRoadsideInspection] varchar(255) NULL,
    [EmailSafetyScore] varchar(255) NULL,
    [emailSPHResponsesEmail] varchar(255) NULL,
    [emailSPHResponsesName] varchar(255) NULL,
    [emailTraining] varchar(255) NULL,
    [EmailVehicle] varchar(255) NULL,
    [EnableDirectDriverNotificationEmails] bit NULL DEFAULT 0,
    [enteredBy] varchar(255) NULL,
    [enteredDate] datetime NULL,
    [Fax] varchar(50) NULL,
    [FMCSAAutoEnabled] bit NULL DEFAULT 0,
    [FMCSAStartDate] datetime NULL,
    [GoogleAnalyticsTag] varchar(255) NULL,
    [HazmatExpirationDate] datetime NULL,
    [i310PanelDrugTestOption] int NULL,
    [IsEmploymentAgency] bit NULL DEFAULT 0,
    [LabAccountNumber] varchar(255) NULL,
    [LocationOnInvoice] int NULL,
    [obviVioLocationCode] varchar(255) NULL,
    [obviVioOrgId] varchar(255) NULL,
    [PartnerAgreementID] bigint NULL,
    [PercentDiscountEarlyPay] float NULL,
    [Phone1] varchar(50) NULL,
    [Phone1Type] varchar(255) NULL,
    [Phone2] varchar(50) NULL,
    [Phone2Type] varchar(255) NULL,
    [Phone3Type] varchar(255) NULL,
    [PrimaryContact] varchar(100) NULL,
    [PrimaryContactAddress] varchar(100) NULL,
    [PrimaryContactCity] varchar(100) NULL,
    [PrimaryContactEmail] varchar(100) NULL,
    [PrimaryContactFax] varchar(100) NULL,
    [PrimaryContactPhone1] varchar(100) NULL,
    [PrimaryContactPhone1Type] varchar(255) NULL,
    [PrimaryContactPhone2] varchar(100) NULL,
    [PrimaryContactPhone2Type] varchar(255) NULL,
    [PrimaryContactPhone3Type] varchar(255) NULL,
    [PrimaryContactState] varchar(50) NULL,
    [PrimaryContactTitle] varchar(255) NULL,
    [PrimaryContactZip] varchar(50) NULL,
    [QBClass] varchar(50) NULL,
    [RandomDrugPoolProfileID] bigint NULL,
    [ReferredBy] varchar(255) NULL,
    [SafetyRating] varchar(255) NULL,
    [SecondaryContact] varchar(255) NULL,
    [SecondaryContactAddress] varchar(255) NULL,
    [SecondaryContactCity] varchar(255) NULL,
    [SecondaryContactEmail] varchar(255) NULL,
    [SecondaryContactFax] varchar(255) NULL,
    [SecondaryContactPhone1] varchar(255) NULL,
    [SecondaryContactPhone1Type] varchar(255) NULL,
    [SecondaryContactPhone2] varchar(255) NULL,
    [SecondaryContactPhone2Type] varchar(255) NULL,
    [SecondaryContactPhone3Type] varchar(255) NULL,
    [secondaryContactState] varchar(255) NULL,
    [SecondaryContactTitle] varchar(255) NULL,
    [secondaryContactZip] varchar(255) NULL,
    [SoldByID] bigint NULL,
    [SourceID] bigint NULL,
    [State] varchar(50) NULL,
    [Status] varchar(255) NULL,
    [SuperVisionClientId] bigint NULL,
    [TCSFMCSAPassword] varchar(255) NULL,
    [TCSFMCSAUserName] varchar(255) NULL,
    [UsesDPQ] bit NULL DEFAULT 0,
    [Zip] varchar(50) NULL,
    [TabNotification_Accidents] varchar(max) NULL,
    [TabNotification_Billing] varchar(max) NULL,
    [TabNotification_ClientContacts] varchar(max) NULL,
    [TabNotification_ClientInfo] varchar(max) NULL,
    [TabNotification_Drivers] varchar(max) NULL,
    [TabNotification_DrugAlcohol] varchar(max) NULL,
    [TabNotification_Issues] varchar(max) NULL,
    [TabNotification_Notes] varchar(max) NULL,
    [TabNotification_Notifications] varchar(max) NULL,
    [TabNotification_RegistrationDocs] varchar(max) NULL,
    [TabNotification_Reports] varchar(max) NULL,
    [TabNotification_RoadsideInspections] varchar(max) NULL,
    [TabNotification_SafetyScores] varchar(max) NULL,
    [TabNotification_ServiceItems] varchar(max) NULL,
    [TabNotification_Training] varchar(max) NULL,
    [TabNotification_Vehicles] varchar(max) NULL,
    [OvernightNeeded] varchar(255) NULL,
    [OvernightBillable] varchar(255) NULL,
    [OnboardingLink] varchar(255) NULL,
    [ContractEndReason] varchar(255) NULL,
    [UsesCBC] bit NULL DEFAULT 0,
    [AppIncludePSP] bit NULL DEFAULT 0,
    [OnboardingLinkEnabled] bit NULL DEFAULT 0,
    [ContractEndReasonID] bigint NULL,
    [ContractEndDate] datetime NULL,
    [ProjectedMileage] float NULL
);
GO

CREATE TABLE dbo.[ServiceContractBillPeriod] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [InvoiceDesc] varchar(max) NULL,
    [Name] varchar(255) NULL,
    [QBItemName] varchar(255) NULL
);
GO

CREATE TABLE dbo.[ServiceContractDriverAppData] (
    [ApplicationAddress] varchar(255) NULL,
    [ApplicationCity] varchar(255) NULL,
    [ApplicationName] varchar(255) NULL,
    [ApplicationState] varchar(255) NULL,
    [ApplicationZip] varchar(255) NULL,
    [ClientAppRequirements] varchar(255) NULL,
    [ClientLogo] varbinary(max) NULL,
    [ServiceContractID] bigint NULL
);
GO

CREATE TABLE dbo.[ServiceContractParentChildMap] (
    [ChildID] bigint NULL,
    [ParentID] bigint NULL
);
GO

CREATE TABLE dbo.[ServiceContractSpecialist] (
    [EmployeeID] bigint NULL,
    [ServiceContractID] bigint NULL
);
GO

CREATE TABLE dbo.[ServiceContractVendors] (
    [ContractId] bigint NULL,
    [VendorId] bigint NULL
);
GO

CREATE TABLE dbo.[State] (
    [State] varchar(255) NULL
);
GO

CREATE TABLE dbo.[SuperVision_AdditionalAlert] (
    [AcknowledgedByFirstName] varchar(255) NULL,
    [AcknowledgedByLastName] varchar(255) NULL,
    [AcknowledgementDate] date NULL,
    [AcknowledgementStatus] varchar(255) NULL,
    [AlertId] bigint NULL,
    [Date] date NULL,
    [Description] varchar(max) NULL,
    [reportId] bigint NULL,
    [RiskPoints] int NULL
);
GO

CREATE TABLE dbo.[SuperVision_AdditionalAlertAttribute] (
    [alertId] bigint NULL,
    [Text] varchar(max) NULL,
    [Type] varchar(255) NULL
);
GO

CREATE TABLE dbo.[SuperVision_Class] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Code] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [ExpirationDate] date NULL,
    [IssueDate] date NULL,
    [OriginalIssueDate] date NULL,
    [reportId] bigint NULL,
    [Status] varchar(255) NULL,
    [Type] varchar(255) NULL
);
GO

CREATE TABLE dbo.[SuperVision_Endorsement] (
    [classId] bigint NULL,
    [Text] varchar(max) NULL
);
GO

CREATE TABLE dbo.[SuperVision_Incident] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AcknowledgedByFirstName] varchar(255) NULL,
    [AcknowledgedByLastName] varchar(255) NULL,
    [AcknowledgementDate] date NULL,
    [AcknowledgementStatus] varchar(255) NULL,
    [AlertId] bigint NULL,
    [ArrestCity] varchar(255) NULL,
    [ArrestParish] varchar(255) NULL,
    [CommercialIncident] bit NULL DEFAULT 0,
    [ConvReinsDate] date NULL,
    [Disposition] varchar(255) NULL,
    [HardshipIssueDate] date NULL,
    [HazardousMaterialIndicator] varchar(255) NULL,
    [InterlockBeginDate] date NULL,
    [InterlockEndDate] date NULL,
    [IssuingAgency] varchar(255) NULL,
    [PendingFeeLiteral] varchar(255) NULL,
    [reportId] bigint NULL,
    [RiskPoints] int NULL,
    [SR22Compliance] varchar(255) NULL,
    [StateDescription] varchar(max) NULL,
    [StatePoints] int NULL,
    [Type] varchar(255) NULL,
    [ViolSusDate] date NULL
);
GO

CREATE TABLE dbo.[SuperVision_IncidentAttribute] (
    [incidentId] bigint NULL,
    [Text] varchar(max) NULL,
    [Type] varchar(255) NULL
);
GO

CREATE TABLE dbo.[SuperVision_LicenseComment] (
    [reportId] bigint NULL,
    [Text] varchar(max) NULL
);
GO

CREATE TABLE dbo.[SuperVision_MedicalCertificate] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CommercialType] varchar(255) NULL,
    [DateOnRecord] date NULL,
    [Description] varchar(max) NULL,
    [ExaminerFirstName] varchar(255) NULL,
    [ExaminerLastName] varchar(255) NULL,
    [ExaminerMDLicenseNo] varchar(255) NULL,
    [ExaminerMDLicJurisd] varchar(255) NULL,
    [ExaminerMDRegistryNo] varchar(255) NULL,
    [ExaminerMiddleName] varchar(255) NULL,
    [ExaminerPhoneNo] varchar(255) NULL,
    [ExaminerSpecialty] varchar(255) NULL,
    [ExaminerSuffix] varchar(255) NULL,
    [ExpirationDate] date NULL,
    [IssueDate] date NULL,
    [Location] varchar(255) NULL,
    [MedicalCertificateSourceID] varchar(255) NULL,
    [Miscellaneous] varchar(255) NULL,
    [reportId] bigint NULL,
    [Restrictions] varchar(255) NULL,
    [SelfCertifDate] date NULL,
    [SelfCertificate] varchar(255) NULL,
    [SkillPerfEvalExpDate] date NULL,
    [SkillPerfEvalIssueDate] date NULL,
    [Status] varchar(255) NULL,
    [VarianceExpDate] date NULL,
    [VarianceIssueDate] date NULL,
    [VarianceRescindedDate] date NULL,
    [WaiverExpDate] date NULL,
    [WaiverIssueDate] date NULL
);
GO

CREATE TABLE dbo.[SuperVision_MVRReport] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AbstractDate] date NULL,
    [BirthDate] date NULL,
    [City] varchar(255) NULL,
    [ClientId] varchar(255) NULL,
    [ClientName] varchar(255) NULL,
    [ClientRiskCategory] varchar(255) NULL,
    [ClientRiskPoints] float NULL,
    [contractId] bigint NULL,
    [DivisionName] varchar(255) NULL,
    [DoNotBill] bit NULL DEFAULT 0,
    [driverId] bigint NULL,
    [DriverReferenceNumber] varchar(255) NULL,
    [EnvocUnparseOrderData] varchar(max) NULL,
    [ErrorCode] varchar(255) NULL,
    [ErrorDescription] varchar(max) NULL,
    [ExternalReference] varchar(255) NULL,
    [EyeColor] varchar(255) NULL,
    [FirstName] varchar(255) NULL,
    [Gender] varchar(255) NULL,
    [Height] varchar(255) NULL,
    [LastName] varchar(255) NULL,
    [LicenseNumber] varchar(255) NULL,
    [LicenseState] varchar(255) NULL,
    [MiddleName] varchar(255) NULL,
    [NeedsBilled] bit NULL DEFAULT 0,
    [NeedsDriverDoc] bit NULL DEFAULT 0,
    [NeedsNotificationEmail] bit NULL,
    [NeedsReportEmail] bit NULL DEFAULT 0,
    [PostalCode] varchar(255) NULL,
    [preEmpID] bigint NULL,
    [receivedDate] datetime NULL,
    [reportId] bigint NULL,
    [ReportSource] varchar(255) NULL,
    [RequestedBy] varchar(255) NULL,
    [State] varchar(255) NULL,
    [StreetAddress] varchar(255) NULL,
    [Weight] varchar(255) NULL
);
GO

CREATE TABLE dbo.[SuperVision_MVRRequest] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [dateSent] datetime NULL,
    [DoNotBill] int NULL,
    [driverId] bigint NULL,
    [emailAfterReceipt] varchar(255) NULL,
    [ExternalReference] varchar(255) NULL,
    [QuoteBack] varchar(255) NULL,
    [rCDL] bit NULL DEFAULT 0,
    [rContractId] bigint NULL,
    [rDLClass] varchar(255) NULL,
    [rDLNumber] varchar(255) NULL,
    [rDLState] varchar(255) NULL,
    [rDOB] datetime NULL,
    [reportId] bigint NULL,
    [ReportType] varchar(255) NULL,
    [RequestStatus] varchar(255) NULL,
    [ResponseErrors] varchar(255) NULL,
    [rFirstName] varchar(255) NULL,
    [rLastName] varchar(255) NULL,
    [sentBy] varchar(255) NULL,
    [sentById] bigint NULL,
    [TimeStamp] datetime NULL
);
GO

CREATE TABLE dbo.[SuperVision_Restriction] (
    [classId] bigint NULL,
    [Text] varchar(max) NULL
);
GO

CREATE TABLE dbo.[SuperVision_RosterLog] (
    [RosterData] varchar(max) NULL,
    [RosterDate] datetime NULL
);
GO

CREATE TABLE dbo.[SuperVision_StateMvrTypes] (
    [mvrDesc] varchar(max) NULL,
    [mvrType] varchar(255) NULL,
    [priority] varchar(255) NULL,
    [state] varchar(255) NULL
);
GO

CREATE TABLE dbo.[tmpBilling] (
    [BillPeriod] varchar(255) NULL,
    [BillToContractID] bigint NULL,
    [BillToCustomer] varchar(255) NULL,
    [BillToCustomerID] bigint NULL,
    [Category] varchar(255) NULL,
    [ContactID] bigint NULL,
    [ContractID] bigint NULL,
    [CustomerID] bigint NULL,
    [CustomerName] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [ItemDate] datetime NULL,
    [ItemID] bigint NULL,
    [ItemType] varchar(255) NULL,
    [Location] varchar(255) NULL,
    [PriceEach] float NULL,
    [PriceExt] float NULL,
    [QBItemName] varchar(255) NULL,
    [Qty] int NULL,
    [Source] varchar(255) NULL,
    [UserName] varchar(255) NULL
);
GO

CREATE TABLE dbo.[tmpBillingReport] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [BillPeriod] varchar(255) NULL,
    [ContractID] bigint NULL,
    [CustomerID] bigint NULL,
    [CustomerName] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [ItemID] bigint NULL,
    [ItemType] varchar(255) NULL,
    [PriceEach] float NULL,
    [PriceExt] float NULL,
    [QBItemName] varchar(255) NULL,
    [Qty] float NULL
);
GO

CREATE TABLE dbo.[tmpI3Log] (
    [ApplicantSSN] varchar(255) NULL,
    [ContractID] varchar(255) NULL,
    [DPQ] varchar(255) NULL,
    [DPQStatus] varchar(255) NULL,
    [DriverID] varchar(255) NULL,
    [IsDrug] bit NULL DEFAULT 0,
    [TestID] varchar(255) NULL,
    [TestReason] varchar(max) NULL,
    [TestType] varchar(255) NULL,
    [TimeStamp] datetime NULL
);
GO

CREATE TABLE dbo.[tmpI3Log2] (
    [collectionsitename] varchar(255) NULL,
    [collectorphone] varchar(255) NULL,
    [ContractID] varchar(255) NULL,
    [custorgid] varchar(255) NULL,
    [fname] varchar(255) NULL,
    [lname] varchar(255) NULL,
    [payload] text NULL,
    [reasonfortest] varchar(255) NULL,
    [refid] varchar(255) NULL,
    [ssn] varchar(255) NULL,
    [TestID] varchar(255) NULL,
    [testtype] varchar(255) NULL,
    [TimeStamp] datetime NULL
);
GO

CREATE TABLE dbo.[tmpI3Log3] (
    [payload] text NULL,
    [TimeStamp] datetime NULL
);
GO

CREATE TABLE dbo.[Training] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [aspx] varchar(255) NULL,
    [ContractID] bigint NULL,
    [DriverID] bigint NULL,
    [DriverName] varchar(255) NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [ExpireDate] datetime NULL,
    [Expires] bit NULL DEFAULT 0,
    [Notes] varchar(max) NULL,
    [SpecificTopic] varchar(255) NULL,
    [TopicID] bigint NULL,
    [TrainingAssignedBy] varchar(255) NULL,
    [TrainingAssignedByEmail] varchar(255) NULL,
    [TrainingAssignedDate] datetime NULL,
    [TrainingCurrentQuestion] int NULL,
    [TrainingDate] datetime NULL,
    [TrainingQuestionCorrect] int NULL,
    [TrainingQuestionCount] int NULL,
    [TrainingQuiz] bit NULL DEFAULT 0,
    [TrainingQuizAttempts] int NULL,
    [TrainingQuizDate] datetime NULL,
    [TrainingQuizResult] varchar(255) NULL,
    [TrainingScore] varchar(255) NULL,
    [TrainingStatus] varchar(255) NULL
);
GO

CREATE TABLE dbo.[TrainingQuestion] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [OrderBy] int NULL,
    [QuestionText] varchar(max) NULL,
    [TrainingID] bigint NULL
);
GO

CREATE TABLE dbo.[TrainingQuestionAnswer] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AnswerText] varchar(max) NULL,
    [Correct] bit NULL DEFAULT 0,
    [InActive] bit NULL DEFAULT 0,
    [OrderBy] int NULL,
    [QuestionID] bigint NULL
);
GO

CREATE TABLE dbo.[TrainingQuizLog] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AnswerCorrect] bit NULL DEFAULT 0,
    [AnswerDate] datetime NULL,
    [AnswerID] bigint NULL,
    [DriverID] bigint NULL,
    [QuestionID] bigint NULL,
    [TopicID] bigint NULL,
    [TrainingID] bigint NULL
);
GO

CREATE TABLE dbo.[TrainingTopic] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [LMS] int NULL,
    [Name] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [VideoName] varchar(255) NULL,
    [QuizPassPercent] float NULL
);
GO

CREATE TABLE dbo.[UserPermission] (
    [PermissionID] bigint NULL,
    [UserID] bigint NULL
);
GO

CREATE TABLE dbo.[Vehicle] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContractID] bigint NULL,
    [CTC] varchar(255) NULL,
    [CTCDate] datetime NULL,
    [DedicatedDriverID] bigint NULL,
    [DOCCabCard] varchar(255) NULL,
    [DOCLeaseAgreement] varchar(255) NULL,
    [DocPAI] bit NULL DEFAULT 0,
    [DocPreventativeMaintSchedule] varchar(255) NULL,
    [DocVehRegistration] varchar(255) NULL,
    [ELD] varchar(255) NULL,
    [ELDCompanyName] varchar(250) NULL,
    [ELDDeviceName] varchar(250) NULL,
    [ELDSN] varchar(255) NULL,
    [ELDYear] varchar(50) NULL,
    [EnteredDate] datetime NULL,
    [FuelTypeID] bigint NULL,
    [gvwr] float NULL,
    [IRP] varchar(255) NULL,
    [Location] varchar(200) NULL,
    [LPIFTA] varchar(255) NULL,
    [Make] varchar(200) NULL,
    [Model] varchar(200) NULL,
    [Notes] varchar(max) NULL,
    [NotInService] bit NULL DEFAULT 0,
    [NotInServiceDate] datetime NULL,
    [OtherDate] datetime NULL,
    [OtherDateDesc] varchar(max) NULL,
    [OtherDateEnabled] bit NULL DEFAULT 0,
    [OwnedLeased] varchar(50) NULL,
    [PAIDue] datetime NULL,
    [Passengers] varchar(255) NULL,
    [Suspended] bit NULL DEFAULT 0,
    [SuspendedDate] datetime NULL,
    [TagExpiration] datetime NULL,
    [TagNumber] varchar(200) NULL,
    [TagPermanent] int NULL,
    [TagState] varchar(50) NULL,
    [TankerEExpire] bit NULL DEFAULT 0,
    [TankerEExpireDate] datetime NULL,
    [TankerIExpire] bit NULL DEFAULT 0,
    [TankerIExpireDate] datetime NULL,
    [TankerKExpire] bit NULL DEFAULT 0,
    [TankerKExpireDate] datetime NULL,
    [TankerPExpire] bit NULL DEFAULT 0,
    [TankerPExpireDate] datetime NULL,
    [TankerVExpire] bit NULL DEFAULT 0,
    [TankerVExpireDate] datetime NULL,
    [TireSize] varchar(200) NULL,
    [TypeID] bigint NULL,
    [Unit] varchar(200) NULL,
    [UnitYear] varchar(200) NULL,
    [VIN] varchar(200) NULL
);
GO

CREATE TABLE dbo.[VehicleFuelType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[VehicleMaintenanceEmailLog] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EmailDate] datetime NULL,
    [EmailID] bigint NULL,
    [VehicleServiceItemsID] bigint NULL
);
GO

CREATE TABLE dbo.[VehicleMaintenanceSchedules] (
    [scheduleId] bigint NULL,
    [vehicleId] bigint NULL
);
GO

CREATE TABLE dbo.[VehicleServiceItems] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [contractId] bigint NULL,
    [cost] money NULL,
    [description] varchar(max) NULL,
    [editedBy] varchar(255) NULL,
    [editedDate] datetime NULL,
    [enteredBy] varchar(255) NULL,
    [enteredDate] datetime NULL,
    [label] varchar(255) NULL,
    [mechanic] varchar(255) NULL,
    [miles] int NULL,
    [nextServiceDate] datetime NULL,
    [serviceDate] datetime NULL,
    [vehicleId] bigint NULL,
    [scheduleId] bigint NULL
);
GO

CREATE TABLE dbo.[VehicleServiceItemTasks] (
    [ServiceItemID] bigint NULL,
    [ServiceTaskID] bigint NULL
);
GO

CREATE TABLE dbo.[VehicleType] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[Vendor] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address1] varchar(255) NULL,
    [Address2] varchar(255) NULL,
    [AfterHoursTesting] int NULL,
    [AlcoholCollectionFee] money NULL,
    [AlcoholOverageFee] money NULL,
    [BreathAlcoholTesting] int NULL,
    [City] varchar(255) NULL,
    [Contact] varchar(255) NULL,
    [ContactAddress] varchar(255) NULL,
    [ContactCity] varchar(255) NULL,
    [ContactEmail] varchar(255) NULL,
    [ContactFax] varchar(255) NULL,
    [ContactPhone1] varchar(255) NULL,
    [ContactPhone2] varchar(255) NULL,
    [ContactState] varchar(255) NULL,
    [ContactZip] varchar(255) NULL,
    [DOTDrugTest] int NULL,
    [DOTDrugTestNetwork] varchar(255) NULL,
    [DotPhysicalExams] int NULL,
    [DrugCollectionFee] money NULL,
    [DrugOverageFee] money NULL,
    [ECCF] int NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [Email] varchar(255) NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [ExcludeFromSearch] int NULL,
    [Fax] varchar(255) NULL,
    [Fee] money NULL,
    [FormBox] int NULL,
    [i3CollectionSiteLinkID] varchar(255) NULL,
    [InActive] bit NULL DEFAULT 0,
    [Latitude] float NULL,
    [Longitude] float NULL,
    [Name] varchar(255) NULL,
    [NONBreathAlcoholTest] int NULL,
    [NONBreathAlcoholTestOverageFee] int NULL,
    [NONDrug10Panel] int NULL,
    [NONDrug10PanelTestOveageFee] int NULL,
    [NONDrug5Panel] int NULL,
    [NONDrug5PanelTestOveageFee] int NULL,
    [NONDrugHair] int NULL,
    [NONDrugHairTestOveageFee] int NULL,
    [NONDrugInstant] int NULL,
    [NONDrugInstantTestOveageFee] int NULL,
    [NONDrugOral] int NULL,
    [NONDrugOralTestOveageFee] int NULL,
    [Notes] text NULL,
    [obviVioId] varchar(255) NULL,
    [OnSiteTesting] int NULL,
    [Phone1] varchar(255) NULL,
    [Phone2] varchar(255) NULL,
    [State] varchar(255) NULL,
    [TimeClosed] varchar(255) NULL,
    [TimeOpen] varchar(255) NULL,
    [TruckTrailerParkingAvailable] int NULL,
    [Type] varchar(255) NULL,
    [Type2] varchar(255) NULL,
    [Type3] varchar(255) NULL,
    [Website] varchar(255) NULL,
    [Zip] varchar(255) NULL
);
GO

CREATE TABLE dbo.[VendorClient] (
    [AccountNumber] varchar(255) NULL,
    [ContractID] bigint NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [Notes] varchar(max) NULL,
    [OverageFee] int NULL,
    [VendorID] bigint NULL
);
GO

CREATE TABLE dbo.[ViolationCodes] (
    [Code] varchar(255) NULL,
    [Description] varchar(max) NULL
);
GO

CREATE TABLE dbo.[Violations] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [BasicDesc] varchar(max) NULL,
    [Category] varchar(255) NULL,
    [ContractID] bigint NULL,
    [Crash] varchar(255) NULL,
    [DriverID] bigint NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [GroupDesc] varchar(max) NULL,
    [OOS] varchar(255) NULL,
    [RoadsideInspectionID] bigint NULL,
    [SectionDesc] varchar(max) NULL,
    [Unit] varchar(255) NULL,
    [VehicleID] bigint NULL
);
GO

CREATE TABLE dbo.[web_ClientAccount] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [dateLastLogin] datetime NULL,
    [email] varchar(255) NULL,
    [nameFirst] varchar(255) NULL,
    [nameLast] varchar(255) NULL,
    [username] varchar(255) NULL,
    [password] varchar(200) NULL,
    [nameMiddle] varchar(255) NULL,
    [nameSuffix] varchar(50) NULL,
    [phone] varchar(50) NULL,
    [AccessSuspended] bit NULL DEFAULT 0,
    [CAMSLoginID] bigint NULL,
    [primaryContractId] bigint NULL
);
GO

CREATE TABLE dbo.[web_ClientContractsMap] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [clientId] bigint NULL,
    [contractId] bigint NULL
);
GO

CREATE TABLE dbo.[web_ClientMessages] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [contractId] bigint NULL,
    [endTime] datetime NULL,
    [isActive] bit NULL DEFAULT 0,
    [message] varchar(max) NULL,
    [startTime] datetime NULL,
    [type] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_ClientPerms] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_ClientPermsMap] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [clientId] bigint NULL,
    [permId] bigint NULL
);
GO

CREATE TABLE dbo.[web_DriverAccount] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [email] varchar(255) NULL,
    [nameFirst] varchar(255) NULL,
    [nameLast] varchar(255) NULL,
    [nameMiddle] varchar(255) NULL,
    [nameSuffix] varchar(255) NULL,
    [password] varchar(200) NULL,
    [phone] varchar(50) NULL,
    [namePreferredFirst] varchar(255) NULL,
    [dateLastLogin] datetime NULL
);
GO

CREATE TABLE dbo.[web_DriverApplication] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Agreement_CBC1] bit NULL DEFAULT 0,
    [Agreement_CBC2] bit NULL DEFAULT 0,
    [Agreement_DACH] int NULL,
    [Agreement_DrivingRecord] int NULL,
    [applicantAddress] varchar(255) NULL,
    [applicantCity] varchar(255) NULL,
    [applicantDob] datetime NULL,
    [applicantEmail] varchar(255) NULL,
    [applicantNameFirst] varchar(50) NULL,
    [applicantNameLast] varchar(50) NULL,
    [applicantNameMiddle] varchar(50) NULL,
    [applicantNameSuffix] varchar(255) NULL,
    [applicantPhone] varchar(255) NULL,
    [applicantSocial] varchar(255) NULL,
    [applicantState] varchar(255) NULL,
    [applicantZip] varchar(255) NULL,
    [canDriverEdit] bit NULL DEFAULT 0,
    [CBCBirth] datetime NULL,
    [CBCGender] varchar(50) NULL,
    [CBCLicenseNumber] varchar(128) NULL,
    [CBCLicenseState] varchar(50) NULL,
    [CBCSigBackgroundId] bigint NULL,
    [CBCSigConsentId] bigint NULL,
    [CBCSocial] varchar(50) NULL,
    [CheckDrivingRecordSignatureId] bigint NULL,
    [clientId] bigint NULL,
    [CurrentLicenseBack] varchar(255) NULL,
    [CurrentLicenseFront] varchar(255) NULL,
    [CurrentTWIC] bit NULL DEFAULT 0,
    [currentFile] varchar(255) NULL,
    [DachConsentSignatureId] bigint NULL,
    [dateSubmitted] datetime NULL,
    [ApplicationCertificationSignatureId] bigint NULL,
    [TestingConsentSignatureId] bigint NULL,
    [TestingPolicyReceivedSignatureId] bigint NULL,
    [defaultSignatureId] bigint NULL,
    [driverAccountId] bigint NULL,
    [license1Class] varchar(255) NULL,
    [license1Endorsements] varchar(255) NULL,
    [license1Expiration] datetime NULL,
    [license1Number] varchar(255) NULL,
    [license1Restrictions] varchar(255) NULL,
    [license1State] varchar(255) NULL,
    [MedicalExaminerExpiration] datetime NULL,
    [MedicalRegistryCard] varchar(255) NULL,
    [status] varchar(255) NULL,
    [TWICExpire] datetime NULL,
    [agreement_clientpolicies] int NULL,
    [ViolationsCertHasViolations] bit NULL DEFAULT 0,
    [ViolationsCertLicenseNumber] varchar(255) NULL,
    [ViolationsCertLicenseState] varchar(255) NULL,
    [ViolationsCertSignatureId] bigint NULL
);
GO

CREATE TABLE dbo.[web_driverApplicationCBCAddresses] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [address] varchar(255) NULL,
    [appId] bigint NULL,
    [city] varchar(255) NULL,
    [dateUntil] datetime NULL,
    [state] varchar(255) NULL,
    [zip] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_driverApplicationCBCNames] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [appId] bigint NULL,
    [dateChanged] datetime NULL,
    [name] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_DriverApplicationConvictions] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AppId] bigint NULL,
    [Charge] varchar(255) NULL,
    [Date] datetime NULL,
    [Penalty] varchar(255) NULL,
    [State] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_DriverApplicationEmploymentHistory] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Address] varchar(128) NULL,
    [AppId] bigint NULL,
    [City] varchar(50) NULL,
    [CompanyName] varchar(255) NULL,
    [ContactName] varchar(255) NULL,
    [EmployedFrom] datetime NULL,
    [EmployedTo] datetime NULL,
    [Fax] varchar(255) NULL,
    [LeavingExplanation] varchar(max) NULL,
    [Phone] varchar(255) NULL,
    [PositionHeld] varchar(255) NULL,
    [ReasonForLeaving] varchar(255) NULL,
    [State] varchar(50) NULL,
    [TotalMonths] varchar(255) NULL,
    [WasSafetySensitive] varchar(255) NULL,
    [WasSubjectToFMCSR] int NULL,
    [Zip] varchar(50) NULL
);
GO

CREATE TABLE dbo.[web_DriverApplicationLicenses] (
    [AppId] bigint NULL,
    [Number] varchar(255) NULL,
    [State] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_DriverApplicationPdf] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [appId] bigint NULL,
    [pageFileName] varchar(255) NULL,
    [pageOrder] int NULL,
    [pageTitle] varchar(255) NULL,
    [pdfData] varbinary(max) NULL,
    [pdfDataSize] int NULL
);
GO

CREATE TABLE dbo.[web_DriverApplicationSafetyHistory] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AppId] bigint NULL,
    [Company] varchar(255) NULL,
    [SignatureId] bigint NULL,
    [Address] varchar(128) NULL,
    [City] varchar(255) NULL,
    [EmploymentEnd] datetime NULL,
    [EmploymentStart] datetime NULL,
    [Fax] varchar(50) NULL,
    [Phone] varchar(50) NULL,
    [State] varchar(255) NULL,
    [Zip] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_DriverApplicationUnemployment] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AppID] bigint NULL,
    [Comments] varchar(max) NULL,
    [EndDate] datetime NULL,
    [StartDate] datetime NULL
);
GO

CREATE TABLE dbo.[web_DriverApplicationVehicles] (
    [AppId] bigint NULL,
    [RequiredCDL] bit NULL DEFAULT 0,
    [Years] float NULL
);
GO

CREATE TABLE dbo.[web_DriverApplicationViolations] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AppId] bigint NULL,
    [Location] varchar(50) NULL,
    [Offense] varchar(256) NULL,
    [VehicleType] varchar(50) NULL,
    [ViolationDate] datetime NULL
);
GO

CREATE TABLE dbo.[web_DriverEmploymentSummary] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AppID] bigint NULL,
    [EndDate] datetime NULL,
    [Note] varchar(max) NULL,
    [RefID] bigint NULL,
    [StartDate] datetime NULL,
    [Status] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_DriverMoveApplication] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [appId] bigint NULL,
    [currentPage] varchar(255) NULL,
    [driverId] bigint NULL,
    [previousContractId] bigint NULL,
    [previousStatus] varchar(255) NULL,
    [transferCompleteDate] datetime NULL,
    [transferStartDate] datetime NULL
);
GO

CREATE TABLE dbo.[web_Logins] (
    [accountId] bigint NULL,
    [dateLogged] datetime NULL,
    [type] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_PasswordReset] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [code] varchar(64) NULL,
    [accountType] varchar(20) NULL,
    [accountId] bigint NULL,
    [expires] datetime NULL
);
GO

CREATE TABLE dbo.[web_Signature] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [context] varchar(max) NULL,
    [data] varchar(max) NULL,
    [dateSigned] datetime NULL,
    [previousId] bigint NULL,
    [signerIp] varchar(255) NULL
);
GO

CREATE TABLE dbo.[web_SupportServicesRequest] (
    [id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [applicationId] bigint NULL,
    [ClientAccountId] bigint NULL,
    [RequestorName] varchar(255) NULL,
    [RequestorTitle] varchar(255) NULL,
    [requestorSignatureId] bigint NULL,
    [optionBundle1] bit NULL,
    [optionBundle2] bit NULL,
    [optionBundle3] bit NULL,
    [optionBundle4] bit NULL,
    [optionBundle5] bit NULL,
    [optionBundle6] bit NULL,
    [optionAppReview] bit NULL,
    [optionSPH] bit NULL,
    [optionMVR] bit NULL,
    [optionSubstanceTest] bit NULL,
    [optionPSP] bit NULL,
    [optionCriminalBackgroundDatabase] bit NULL,
    [optionDACH] bit NULL,
    [optionNoServices] bit NULL,
    [PreEmploymentMVR] bit NULL,
    [ApplicantCDL] bit NULL,
    [ApplicantNote] varchar(max) NULL,
    [ApplicantHireDate] datetime NULL
);
GO

CREATE TABLE OBDAVIODocumentsDriver.dbo.[Documents] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DocBlob] varbinary(max) NULL,
    [DocSize] bigint NULL,
    [DocumentID] bigint NULL,
    [FileType] varchar(255) NULL,
    [InspectionId] bigint NULL
);
GO

CREATE TABLE OBDAVIODocumentsOther.dbo.[Documents] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DocBlob] varbinary(max) NULL,
    [DocSize] bigint NULL,
    [DocumentID] bigint NULL,
    [FileType] varchar(255) NULL,
    [InspectionId] bigint NULL
);
GO

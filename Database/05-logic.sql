-- Tables that only the Logic library reads and writes (loaded after 01-04). The columns Logic adds to existing
-- tables are listed in Logic/README.md for 01-schema.sql (the stand-in translates types only in CREATE TABLE).

CREATE TABLE dbo.[HOSError] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO
CREATE TABLE dbo.[CommodityHauled] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL
);
GO
CREATE TABLE dbo.[OperationClassification] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL
);
GO
CREATE TABLE dbo.[NewClientSetupCheckList] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContractID] bigint NULL,
    [isSharefileAccountCreated] bit NULL,
    [dateSharefileAccountCreated] datetime NULL,
    [bySharefileAccountCreated] varchar(255) NULL,
    [isServiceItemsChecked] bit NULL,
    [dateServiceItemsChecked] datetime NULL,
    [byServiceItemsChecked] varchar(255) NULL,
    [isMCS150_OnFile] bit NULL,
    [dateMCS150_OnFile] datetime NULL,
    [byMCS150_OnFile] varchar(255) NULL,
    [isMCS90_OnFile] bit NULL,
    [dateMCS90_OnFile] datetime NULL,
    [byMCS90_OnFile] varchar(255) NULL,
    [isFmcsaPortalAccess] bit NULL,
    [dateFmcsaPortalAccess] datetime NULL,
    [byFmcsaPortalAccess] varchar(255) NULL,
    [isDriversEntered] bit NULL,
    [dateDriversEntered] datetime NULL,
    [byDriversEntered] varchar(255) NULL,
    [isDriverFoldersCreated] bit NULL,
    [dateDriverFoldersCreated] datetime NULL,
    [byDriverFoldersCreated] varchar(255) NULL,
    [isVehiclesEntered] bit NULL,
    [dateVehiclesEntered] datetime NULL,
    [byVehiclesEntered] varchar(255) NULL,
    [isVehicleFoldersCreated] bit NULL,
    [dateVehicleFoldersCreated] datetime NULL,
    [byVehicleFoldersCreated] varchar(255) NULL,
    [isAccidentsEntered] bit NULL,
    [dateAccidentsEntered] datetime NULL,
    [byAccidentsEntered] varchar(255) NULL,
    [isAccidentRegisterCreated] bit NULL,
    [dateAccidentRegisterCreated] datetime NULL,
    [byAccidentRegisterCreated] varchar(255) NULL,
    [isRoadsideInspectionsEntered] bit NULL,
    [dateRoadsideInspectionsEntered] datetime NULL,
    [byRoadsideInspectionsEntered] varchar(255) NULL,
    [isSmsScoresEntered] bit NULL,
    [dateSmsScoresEntered] datetime NULL,
    [bySmsScoresEntered] varchar(255) NULL,
    [isHazmatRegistration] bit NULL,
    [dateHazmatRegistration] datetime NULL,
    [byHazmatRegistration] varchar(255) NULL,
    [isHazmatTrainingOnFile] bit NULL,
    [dateHazmatTrainingOnFile] datetime NULL,
    [byHazmatTrainingOnFile] varchar(255) NULL,
    [isCompanyPolieisGenerated] bit NULL,
    [dateCompanyPolieisGenerated] datetime NULL,
    [byCompanyPolieisGenerated] varchar(255) NULL,
    [isClientTrainingScheduled] bit NULL,
    [dateClientTrainingScheduled] datetime NULL,
    [byClientTrainingScheduled] varchar(255) NULL,
    [isDACCFFormsSent] bit NULL,
    [dateDACCFFormsSent] datetime NULL,
    [byDACCFFormsSent] varchar(255) NULL,
    [isDAClinicRelationshipsEstablished] bit NULL,
    [dateDAClinicRelationshipsEstablished] datetime NULL,
    [byDAClinicRelationshipsEstablished] varchar(255) NULL,
    [isDAConsortiumSetup] bit NULL,
    [dateDAConsortiumSetup] datetime NULL,
    [byDAConsortiumSetup] varchar(255) NULL,
    [isDAReasonableSuspicionTraining] bit NULL,
    [dateDAReasonableSuspicionTraining] datetime NULL,
    [byDAReasonableSuspicionTraining] varchar(255) NULL
);
GO
CREATE TABLE dbo.[NewContractSetupCheckList] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContractID] bigint NULL,
    [TitleID] int NULL,
    [Complete] bit NULL,
    [Comments] varchar(max) NULL,
    [StaffID] bigint NULL,
    [NA] bit NULL,
    [CompletedBy] varchar(255) NULL,
    [CompletedDate] datetime NULL
);
GO
CREATE TABLE dbo.[ProspectServiceMap] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProspectID] bigint NULL,
    [ServiceItemID] bigint NULL,
    [Checked] bit NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL
);
GO
CREATE TABLE dbo.[OnsiteContractTemplate] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserID] bigint NULL,
    [OutlookLocation] varchar(255) NULL,
    [ReportData] varchar(max) NULL
);
GO
CREATE TABLE dbo.[MVRReportFile_Utah] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ReportData] varchar(max) NULL,
    [Key] varchar(255) NULL,
    [TransactionID] varchar(255) NULL,
    [LicenseNumber] varchar(255) NULL,
    [LicenseState] varchar(255) NULL,
    [RecordType] varchar(255) NULL,
    [RequestedBy] varchar(255) NULL,
    [RequestedDate] datetime NULL
);
GO
-- the ten log book errors that DriverLogBook.Error1..Error10 record
SET IDENTITY_INSERT dbo.[HOSError] ON;
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (1, '11 Hour Driving Limit');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (2, '14 Hour On-Duty Limit');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (3, '30 Minute Break');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (4, '60/70 Hour Limit');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (5, 'Form and Manner');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (6, 'Missing Log');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (7, 'Log Not Current');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (8, 'False Log');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (9, 'Missing Supporting Documents');
INSERT INTO dbo.[HOSError] ([ID], [Name]) VALUES (10, 'Log Not Signed');
SET IDENTITY_INSERT dbo.[HOSError] OFF;
GO

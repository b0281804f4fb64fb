-- The prospect info tab's boxes that the Prospect columns of 01 don't hold (the physical address as the secondary contact's,
-- after the tab's compliance fields), and the commodities it hauls and its operation classifications (as 07-contract's).
ALTER TABLE dbo.[Prospect] ADD [DbaName] varchar(255) NULL, [Address2] varchar(255) NULL, [Website] varchar(255) NULL,
    [DOTNumber] varchar(50) NULL, [MCNumber] varchar(50) NULL, [EIN] varchar(50) NULL, [SafetyRating] varchar(50) NULL,
    [CarrierOperation] varchar(50) NULL, [IFTAApplicable] bit NULL DEFAULT 0, [HASMAT] bit NULL DEFAULT 0,
    [PassengerCarrier] bit NULL DEFAULT 0, [Tanker] bit NULL DEFAULT 0, [HouseholdGoods] bit NULL DEFAULT 0,
    [LogsRequired] bit NULL DEFAULT 0, [TimeSheetsRequired] bit NULL DEFAULT 0, [SecondaryContactAddress] varchar(255) NULL,
    [SecondaryContactCity] varchar(255) NULL, [SecondaryContactState] varchar(50) NULL, [SecondaryContactZip] varchar(50) NULL,
    [SecondaryContactPhone1] varchar(255) NULL, [SecondaryContactPhone2] varchar(255) NULL, [SecondaryContactFax] varchar(255) NULL,
    [SecondaryContactPhone1Type] varchar(50) NULL, [SecondaryContactPhone2Type] varchar(50) NULL,
    [SecondaryContactPhone3Type] varchar(50) NULL, [Notes] varchar(max) NULL, [CommoditiesHauledOther] varchar(max) NULL,
    [OperationClassificationOther] varchar(max) NULL;
GO
CREATE TABLE dbo.[ProspectCommodityHauled] (
    [ProspectID] bigint NOT NULL,
    [CommodityHauledID] bigint NOT NULL
);
GO
CREATE TABLE dbo.[ProspectOperationClassification] (
    [ProspectID] bigint NOT NULL,
    [OperationClassificationID] bigint NOT NULL
);
GO

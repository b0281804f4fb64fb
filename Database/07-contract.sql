-- The contract's client info that its tab shows beside the columns 01 has (the contract audit prep report's data set names
-- MCNumber, EIN, GrossRevenue(Date), AnnualMileage(Date)). Loaded after 01-06.

ALTER TABLE dbo.[ServiceContract] ADD [MCNumber] varchar(50) NULL, [EIN] varchar(50) NULL, [USDOTPIN] varchar(50) NULL,
    [FMCSAUserName] varchar(255) NULL, [FMCSAPassword] varchar(255) NULL, [ActiveDrivers] int NULL,
    [ActiveVehiclesTrucks] int NULL, [ActiveVehiclesTrailers] int NULL, [GrossRevenue] float NULL, [GrossRevenueDate] datetime NULL,
    [AnnualMileage] float NULL, [AnnualMileageDate] datetime NULL, [MileageBillFrom] varchar(255) NULL,
    [SplitMileageWith] varchar(255) NULL, [CarrierOperation] varchar(50) NULL, [HouseholdGoods] bit NULL DEFAULT 0, [ReviewPortalDocs] bit NULL DEFAULT 0;
GO

-- The commodities a contract's client hauls and its operation classifications (ids of the lists 05-logic made; others typed in).
CREATE TABLE dbo.[ServiceContractCommodityHauled] (
    [ContractID] bigint NOT NULL,
    [CommodityHauledID] bigint NOT NULL
);
GO
CREATE TABLE dbo.[ServiceContractOperationClassification] (
    [ContractID] bigint NOT NULL,
    [OperationClassificationID] bigint NOT NULL
);
GO
ALTER TABLE dbo.[ServiceContract] ADD [CommoditiesHauledOther] varchar(max) NULL, [OperationClassificationOther] varchar(max) NULL;
GO

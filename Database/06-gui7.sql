-- Lookup lists that only the desktop program's administrative entry screens keep (the vehicle screen takes its
-- make, tire size and ELD from them; Vehicle stores the text). Loaded after 01-05.

CREATE TABLE dbo.[VehicleMake] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO
CREATE TABLE dbo.[VehicleTireSize] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO
CREATE TABLE dbo.[ELD] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] varchar(255) NULL
);
GO
CREATE TABLE dbo.[ChangeLog] (
    [ID] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ChangeDate] datetime NULL,
    [Version] varchar(255) NULL,
    [Description] varchar(max) NULL,
    [EnteredBy] varchar(255) NULL,
    [EnteredDate] datetime NULL,
    [EditedBy] varchar(255) NULL,
    [EditedDate] datetime NULL
);
GO

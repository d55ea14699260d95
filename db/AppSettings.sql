-- Tables that AppSettings (src/AppSettings.vb) reads and writes.

-- Each user's rights, one row per code the screens pass to the rights checks (a screen, menu or
-- action code): HasAccess and its other names read CanOpen, CanAdd/CanEdit/CanDelete the others.
CREATE TABLE UserRights (
    UserId nvarchar(50) NOT NULL,
    RightCode nvarchar(100) NOT NULL,
    CanOpen bit NOT NULL DEFAULT 0,
    CanAdd bit NOT NULL DEFAULT 0,
    CanEdit bit NOT NULL DEFAULT 0,
    CanDelete bit NOT NULL DEFAULT 0,
    PRIMARY KEY (UserId, RightCode)
);

-- The main window's parameters that LoadParameters reads, by name: HomeAccess, HomeSetting,
-- BackgroundSetting, PC_val (the background layout), CompanyProfile.
CREATE TABLE AppParameter (
    ParamName nvarchar(50) NOT NULL PRIMARY KEY,
    ParamValue nvarchar(400) NULL
);

-- Values added from a lookup with F2, under the lookup's Tag (CustomerForm.WriteAuditLog inserts
-- them); RecordExists and its other names look them up.
CREATE TABLE LookupData (
    Code nvarchar(100) NOT NULL,
    Category nvarchar(100) NOT NULL,
    CompanyID int NULL
);

-- Closed periods: IsPeriodOpen(code) is False while a row locks the code up to the period's start.
CREATE TABLE PeriodLock (
    LockCode nvarchar(100) NOT NULL,
    LockedUntil date NOT NULL
);

-- Text messages that SendSms and its other names queue for an SMS gateway to send.
CREATE TABLE SmsOutbox (
    Id int IDENTITY(1,1) PRIMARY KEY,
    Phone nvarchar(50) NULL,
    Message nvarchar(1000) NULL,
    RefId int NULL,
    Kind nvarchar(20) NULL,
    UserId nvarchar(50) NULL,
    CreatedAt datetime NOT NULL DEFAULT GETDATE()
);

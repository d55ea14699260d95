-- The stores of CodeMaintenanceForm2: InsertRecord saves one through sp_MsStore_save and reads
-- its RecordID back by StoreID; the screen lists the active ones (Stats = 1) through vw_MsStore.
CREATE TABLE MsStore (
    RecordID int IDENTITY(1,1) PRIMARY KEY,
    StoreID varchar(50),
    Password varchar(50),
    ZipcodeID int,
    Address varchar(255),
    CityID int,
    ModuleID int,
    StoreName varchar(100),
    Stats bit DEFAULT 1,
    CreatedBy varchar(50),
    CreatedDate datetime DEFAULT GETDATE()
)
GO
CREATE PROCEDURE sp_MsStore_save
    @StoreID varchar(50),
    @Password varchar(50),
    @ZipcodeID int,
    @Address varchar(255),
    @CityID int,
    @ModuleID int
AS
INSERT INTO MsStore (StoreID, Password, ZipcodeID, Address, CityID, ModuleID)
VALUES (@StoreID, @Password, @ZipcodeID, @Address, @CityID, @ModuleID)
GO
CREATE PROCEDURE sp_MsStore_update
    @StoreID varchar(50),
    @Password varchar(50),
    @ZipcodeID int,
    @Address varchar(255),
    @CityID int,
    @ModuleID int,
    @RecordID int
AS
UPDATE MsStore SET StoreID = @StoreID, Password = @Password, ZipcodeID = @ZipcodeID, Address = @Address,
    CityID = @CityID, ModuleID = @ModuleID
WHERE RecordID = @RecordID
GO
CREATE TABLE MsCity (CityID int IDENTITY(1,1) PRIMARY KEY, Name varchar(100), ModuleID int)
GO
CREATE TABLE MsZipcode (ZipcodeID int IDENTITY(1,1) PRIMARY KEY, Zipcode varchar(20), CityID int)
GO
CREATE TABLE MsDepartment (DepartmentID int IDENTITY(1,1) PRIMARY KEY, Name varchar(100))
GO
CREATE TABLE StoreDepartment (RecordID int, DepartmentID int)
GO
-- The credit scenarios of a store: the screen saves its checked list as one text ("1, 3").
CREATE TABLE PostScenary (PostScenaryID int IDENTITY(1,1) PRIMARY KEY, Scenary varchar(100), ModuleID int)
GO
CREATE TABLE StorePostScenary (RecordID int, PostScenaryID varchar(100))
GO
CREATE VIEW vw_MsStore AS
SELECT s.Stats, s.StoreID AS [KODE TOKO], p.Scenary, s.StoreName, s.RecordID, s.CityID, s.ZipcodeID,
    sp.PostScenaryID, s.ModuleID, s.Password AS PASSWORD, s.CreatedBy, s.CreatedDate, z.Zipcode, s.Address AS ALAMAT
FROM MsStore s
LEFT JOIN MsZipcode z ON z.ZipcodeID = s.ZipcodeID
LEFT JOIN StorePostScenary sp ON sp.RecordID = s.RecordID
LEFT JOIN PostScenary p ON CAST(p.PostScenaryID AS varchar(100)) = sp.PostScenaryID
GO

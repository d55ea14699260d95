-- The stores of CodeMaintenanceForm2: InsertRecord saves one through sp_MsStore_save and reads
-- its RecordID back by StoreID.
CREATE TABLE MsStore (
    RecordID int IDENTITY(1,1) PRIMARY KEY,
    StoreID varchar(50),
    Password varchar(50),
    ZipcodeID int,
    Address varchar(255),
    CityID int,
    ModuleID int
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

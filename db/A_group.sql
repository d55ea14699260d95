-- Tables and procedures of the screens CodeMaintenanceForm and CustomerForm (CodeMaintenanceForm2's stores are in MsStore.sql).

-- CodeMaintenanceForm: the units, listed by Founder. Its group box (@UserID) is the unit's Type,
-- the value the screen loads back into it.
CREATE TABLE Units (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NameArab nvarchar(100),
    NameEng nvarchar(100),
    Code nvarchar(50),
    Type int,
    Founder int,
    Active bit,
    Date_ datetime DEFAULT GETDATE()
)
GO
CREATE PROCEDURE Sp_GetEmp_Units
    @Kind nvarchar(50), @nameg nvarchar(100), @namea nvarchar(100), @Code nvarchar(50),
    @UserID int, @Founder int, @Active bit
AS
INSERT INTO Units (NameArab, NameEng, Code, Type, Founder, Active)
VALUES (@namea, @nameg, @Code, @UserID, @Founder, @Active)
GO
CREATE PROCEDURE Sp_ModiEmp_Units
    @Kind nvarchar(50), @nameg nvarchar(100), @namea nvarchar(100), @Code nvarchar(50),
    @UserID int, @Founder int, @Active bit, @ID int
AS
UPDATE Units SET NameArab = @namea, NameEng = @nameg, Code = @Code, Type = @UserID, Founder = @Founder, Active = @Active
WHERE ID = @ID
GO

-- CustomerForm: the fishermen (CustomerInfo) with their details per company, groups, ledger
-- codes and face photo. The list procedure returns each field under the column name the screen
-- loads its box from, so a row loaded back into the screen saves the same values again.
CREATE TABLE CustomerInfo (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CompanyID int,
    PhotoPath varchar(255),
    Fwing varchar(255), AWing varchar(255), Code varchar(255), Street varchar(255),
    Buy varchar(255), Sell varchar(255), Huberies varchar(255), Status varchar(255),
    Freezer varchar(255), District varchar(255), ColdB varchar(255), NIDNo varchar(255),
    MobileOff1 varchar(255), OfficeCode varchar(255), MobileOff2 varchar(255), Point varchar(255),
    OwnerReg varchar(255), AgentName varchar(255), AgentCode varchar(255), FishingPS varchar(255),
    FishingPO varchar(255), FishManCat nvarchar(255), Class nvarchar(255),
    Invstmentvessel nvarchar(255), [Columns] nvarchar(255), AddOffice nvarchar(255),
    OfficeAdd nvarchar(255), OfficeAdd2 nvarchar(255), PicFace varchar(255), PicFace2 varchar(255),
    EMailID varchar(255), TinNo varchar(255), FishingVillage varchar(255), Fishing varchar(255),
    OfficeAdd3 varchar(255), AccoutNoOrgInea varchar(255)
)
GO
CREATE TABLE CustomerDetails (
    CustomerID int,
    CompanyID int,
    Fwing varchar(255), AWing varchar(255), Code varchar(255), Street varchar(255),
    Buy varchar(255), Sell varchar(255), Huberies varchar(255), Status varchar(255),
    Freezer varchar(255), District varchar(255), ColdB varchar(255), NIDNo varchar(255),
    MobileOff1 varchar(255), OfficeCode varchar(255), MobileOff2 varchar(255), Point varchar(255),
    OwnerReg varchar(255), AgentName varchar(255), AgentCode varchar(255), FishingPS varchar(255),
    FishingPO varchar(255), FishManCat nvarchar(255), Class nvarchar(255),
    Invstmentvessel nvarchar(255), [Columns] nvarchar(255), AddOffice nvarchar(255),
    OfficeAdd nvarchar(255), OfficeAdd2 nvarchar(255), PicFace varchar(255), PicFace2 varchar(255),
    EMailID varchar(255), TinNo varchar(255), FishingVillage varchar(255), Fishing varchar(255),
    OfficeAdd3 varchar(255), AccoutNoOrgInea varchar(255)
)
GO
CREATE PROCEDURE spForeignFishermanInfo
    @CompanyID int,
    @Fwing varchar(255), @AWing varchar(255), @Code varchar(255), @Street varchar(255),
    @Buy varchar(255), @Sell varchar(255), @Huberies varchar(255), @Status varchar(255),
    @Freezer varchar(255), @District varchar(255), @ColdB varchar(255), @NIDNo varchar(255),
    @MobileOff1 varchar(255), @OfficeCode varchar(255), @MobileOff2 varchar(255),
    @Point varchar(255), @OwnerReg varchar(255), @AgentName varchar(255), @AgentCode varchar(255),
    @FishingPS varchar(255), @FishingPO varchar(255), @FishManCat nvarchar(255),
    @Class nvarchar(255), @Invstmentvessel nvarchar(255), @Columns nvarchar(255),
    @AddOffice nvarchar(255), @OfficeAdd nvarchar(255), @OfficeAdd2 nvarchar(255),
    @PicFace varchar(255), @PicFace2 varchar(255), @EMailID varchar(255), @TinNo varchar(255),
    @FishingVillage varchar(255), @Fishing varchar(255), @OfficeAdd3 varchar(255),
    @AccoutNoOrgInea varchar(255)
AS
INSERT INTO CustomerInfo (CompanyID, Fwing, AWing, Code, Street, Buy, Sell, Huberies, Status, Freezer, District, ColdB, NIDNo,
 MobileOff1, OfficeCode, MobileOff2, Point, OwnerReg, AgentName, AgentCode, FishingPS, FishingPO,
 FishManCat, Class, Invstmentvessel, [Columns], AddOffice, OfficeAdd, OfficeAdd2, PicFace, PicFace2,
 EMailID, TinNo, FishingVillage, Fishing, OfficeAdd3, AccoutNoOrgInea)
VALUES (@CompanyID, @Fwing, @AWing, @Code, @Street, @Buy, @Sell, @Huberies, @Status, @Freezer, @District, @ColdB,
 @NIDNo, @MobileOff1, @OfficeCode, @MobileOff2, @Point, @OwnerReg, @AgentName, @AgentCode,
 @FishingPS, @FishingPO, @FishManCat, @Class, @Invstmentvessel, @Columns, @AddOffice, @OfficeAdd,
 @OfficeAdd2, @PicFace, @PicFace2, @EMailID, @TinNo, @FishingVillage, @Fishing, @OfficeAdd3,
 @AccoutNoOrgInea)
GO
CREATE PROCEDURE spForeignFishermanInfoEdit
    @Fwing varchar(255), @AWing varchar(255), @Code varchar(255), @Street varchar(255),
    @Buy varchar(255), @Sell varchar(255), @Huberies varchar(255), @Status varchar(255),
    @Freezer varchar(255), @District varchar(255), @ColdB varchar(255), @NIDNo varchar(255),
    @MobileOff1 varchar(255), @OfficeCode varchar(255), @MobileOff2 varchar(255),
    @Point varchar(255), @OwnerReg varchar(255), @AgentName varchar(255), @AgentCode varchar(255),
    @FishingPS varchar(255), @FishingPO varchar(255), @FishManCat nvarchar(255),
    @Class nvarchar(255), @Invstmentvessel nvarchar(255), @Columns nvarchar(255),
    @AddOffice nvarchar(255), @OfficeAdd nvarchar(255), @OfficeAdd2 nvarchar(255),
    @PicFace varchar(255), @PicFace2 varchar(255), @EMailID varchar(255), @TinNo varchar(255),
    @FishingVillage varchar(255), @Fishing varchar(255), @OfficeAdd3 varchar(255),
    @AccoutNoOrgInea varchar(255),
    @ID int
AS
UPDATE CustomerInfo SET
 Fwing = @Fwing, AWing = @AWing, Code = @Code, Street = @Street, Buy = @Buy, Sell = @Sell,
 Huberies = @Huberies, Status = @Status, Freezer = @Freezer, District = @District, ColdB = @ColdB,
 NIDNo = @NIDNo, MobileOff1 = @MobileOff1, OfficeCode = @OfficeCode, MobileOff2 = @MobileOff2,
 Point = @Point, OwnerReg = @OwnerReg, AgentName = @AgentName, AgentCode = @AgentCode,
 FishingPS = @FishingPS, FishingPO = @FishingPO, FishManCat = @FishManCat, Class = @Class,
 Invstmentvessel = @Invstmentvessel, [Columns] = @Columns, AddOffice = @AddOffice,
 OfficeAdd = @OfficeAdd, OfficeAdd2 = @OfficeAdd2, PicFace = @PicFace, PicFace2 = @PicFace2,
 EMailID = @EMailID, TinNo = @TinNo, FishingVillage = @FishingVillage, Fishing = @Fishing,
 OfficeAdd3 = @OfficeAdd3, AccoutNoOrgInea = @AccoutNoOrgInea
WHERE ID = @ID
GO
-- The details row is the customer's whose Code the screen sends.
CREATE PROCEDURE spForeignFishermanDetailsAdd
    @CompanyID int,
    @Fwing varchar(255), @AWing varchar(255), @Code varchar(255), @Street varchar(255),
    @Buy varchar(255), @Sell varchar(255), @Huberies varchar(255), @Status varchar(255),
    @Freezer varchar(255), @District varchar(255), @ColdB varchar(255), @NIDNo varchar(255),
    @MobileOff1 varchar(255), @OfficeCode varchar(255), @MobileOff2 varchar(255),
    @Point varchar(255), @OwnerReg varchar(255), @AgentName varchar(255), @AgentCode varchar(255),
    @FishingPS varchar(255), @FishingPO varchar(255), @FishManCat nvarchar(255),
    @Class nvarchar(255), @Invstmentvessel nvarchar(255), @Columns nvarchar(255),
    @AddOffice nvarchar(255), @OfficeAdd nvarchar(255), @OfficeAdd2 nvarchar(255),
    @PicFace varchar(255), @PicFace2 varchar(255), @EMailID varchar(255), @TinNo varchar(255),
    @FishingVillage varchar(255), @Fishing varchar(255), @OfficeAdd3 varchar(255),
    @AccoutNoOrgInea varchar(255)
AS
INSERT INTO CustomerDetails (CustomerID, CompanyID, Fwing, AWing, Code, Street, Buy, Sell, Huberies, Status, Freezer, District, ColdB, NIDNo,
 MobileOff1, OfficeCode, MobileOff2, Point, OwnerReg, AgentName, AgentCode, FishingPS, FishingPO,
 FishManCat, Class, Invstmentvessel, [Columns], AddOffice, OfficeAdd, OfficeAdd2, PicFace, PicFace2,
 EMailID, TinNo, FishingVillage, Fishing, OfficeAdd3, AccoutNoOrgInea)
SELECT ID, @CompanyID, Fwing, AWing, Code, Street, Buy, Sell, Huberies, Status, Freezer, District, ColdB, NIDNo,
 MobileOff1, OfficeCode, MobileOff2, Point, OwnerReg, AgentName, AgentCode, FishingPS, FishingPO,
 FishManCat, Class, Invstmentvessel, [Columns], AddOffice, OfficeAdd, OfficeAdd2, PicFace, PicFace2,
 EMailID, TinNo, FishingVillage, Fishing, OfficeAdd3, AccoutNoOrgInea
FROM CustomerInfo WHERE Code = @Code
GO
CREATE PROCEDURE spForeignFishermanDetailsEdit
    @CompanyID int,
    @Fwing varchar(255), @AWing varchar(255), @Code varchar(255), @Street varchar(255),
    @Buy varchar(255), @Sell varchar(255), @Huberies varchar(255), @Status varchar(255),
    @Freezer varchar(255), @District varchar(255), @ColdB varchar(255), @NIDNo varchar(255),
    @MobileOff1 varchar(255), @OfficeCode varchar(255), @MobileOff2 varchar(255),
    @Point varchar(255), @OwnerReg varchar(255), @AgentName varchar(255), @AgentCode varchar(255),
    @FishingPS varchar(255), @FishingPO varchar(255), @FishManCat nvarchar(255),
    @Class nvarchar(255), @Invstmentvessel nvarchar(255), @Columns nvarchar(255),
    @AddOffice nvarchar(255), @OfficeAdd nvarchar(255), @OfficeAdd2 nvarchar(255),
    @PicFace varchar(255), @PicFace2 varchar(255), @EMailID varchar(255), @TinNo varchar(255),
    @FishingVillage varchar(255), @Fishing varchar(255), @OfficeAdd3 varchar(255),
    @AccoutNoOrgInea varchar(255),
    @ID int
AS
UPDATE CustomerDetails SET CompanyID = @CompanyID,
 Fwing = @Fwing, AWing = @AWing, Code = @Code, Street = @Street, Buy = @Buy, Sell = @Sell,
 Huberies = @Huberies, Status = @Status, Freezer = @Freezer, District = @District, ColdB = @ColdB,
 NIDNo = @NIDNo, MobileOff1 = @MobileOff1, OfficeCode = @OfficeCode, MobileOff2 = @MobileOff2,
 Point = @Point, OwnerReg = @OwnerReg, AgentName = @AgentName, AgentCode = @AgentCode,
 FishingPS = @FishingPS, FishingPO = @FishingPO, FishManCat = @FishManCat, Class = @Class,
 Invstmentvessel = @Invstmentvessel, [Columns] = @Columns, AddOffice = @AddOffice,
 OfficeAdd = @OfficeAdd, OfficeAdd2 = @OfficeAdd2, PicFace = @PicFace, PicFace2 = @PicFace2,
 EMailID = @EMailID, TinNo = @TinNo, FishingVillage = @FishingVillage, Fishing = @Fishing,
 OfficeAdd3 = @OfficeAdd3, AccoutNoOrgInea = @AccoutNoOrgInea
WHERE CustomerID = @ID
GO
CREATE PROCEDURE spd_OLBASICINFORPT @Category varchar(50)
AS
SELECT ID, Code AS agnt_Code, Fwing AS agnt_MFWing, AWing AS agnt_AWing, Code AS agnt_FmerSts,
    Street, Street AS agnt_FmerStr, Buy AS agnt_FmerBuy, Huberies AS agnt_FmerHubr, Sell AS agnt_FmerSl,
    Sell AS Price, Status AS Freezer, Point AS agnt_Point, NIDNo AS agnt_uid, Freezer AS agnt_FmerFrz,
    District AS agnt_District, ColdB AS agnt_CdBrd, OfficeCode AS agnt_TINno,
    FishManCat AS agnt_CateorlandingCo, Class AS agnt_class, Invstmentvessel AS agnt_Investmentofvessel,
    [Columns] AS agnt_columnwith, AddOffice AS agnt_officeadd3, AgentName AS agnt_AgenEMail,
    AgentCode AS agnt_AgenmCode, FishingPS AS agnt_AccDetails3, FishingPO AS agnt_Remarks2,
    PicFace2 AS agnt_PicFace, FishingVillage AS agnt_AccDetails2, Fishing AS agnt_Remarks,
    OfficeAdd3 AS agnt_AccDetails, AccoutNoOrgInea AS agnt_PicFace2, MobileOff1 AS agnt_OffMob1,
    MobileOff2 AS agnt_OffMob2, EMailID AS agnt_offEmail, TinNo AS agnt_TINStd,
    NULL AS agnt_CodeSt, NULL AS agnt_StStd, NULL AS agnt_CNStd, NULL AS agnt_TCLStd, NULL AS agnt_GCStd,
    NULL AS agnt_ICStd, NULL AS agnt_FmerBank, NULL AS agnt_FmerBankBr, NULL AS agnt_FmerAcc,
    NULL AS agnt_FmerBankAcc, NULL AS agnt_ofcVill, NULL AS agnt_offPOST, NULL AS agnt_ofcPS,
    NULL AS agnt_ofcDist, NULL AS agnt_OFFFAX, NULL AS agnt_Rmk, NULL AS agnt_PrdType, NULL AS agnt_SPDST,
    NULL AS agnt_RBRDST
FROM CustomerInfo ORDER BY ID
GO
CREATE TABLE CustomerGroup (GroupID int, CustomerID int)
GO
CREATE TABLE CustomerAccount (GroupID int, CustomerID int)
GO
CREATE PROCEDURE spCustomerGroupAdd @CustomerID int, @GroupID int
AS
INSERT INTO CustomerGroup (GroupID, CustomerID) VALUES (@GroupID, @CustomerID)
GO
CREATE PROCEDURE spCustomerAccountAdd @CustomerID int, @GroupID int
AS
INSERT INTO CustomerAccount (GroupID, CustomerID) VALUES (@GroupID, @CustomerID)
GO
-- The customer's ledger codes, one a kind (Receivable, Sales, ...), linked as ledger, head, group,
-- account or cost; the next code of a kind is the kind and the count of its codes so far plus one.
CREATE TABLE CustomerLedger (Code varchar(50), Kind varchar(50), LinkType varchar(20), CustomerID int)
GO
CREATE PROCEDURE spNextLedgerCode @Kind varchar(50), @CustomerID int
AS
SELECT @Kind + '-' + CAST(COUNT(*) + 1 AS varchar(10)) FROM CustomerLedger WHERE Kind = @Kind
GO
CREATE PROCEDURE spCustomerLedgerLink @Code varchar(50), @Kind varchar(50), @CustomerID int
AS
INSERT INTO CustomerLedger (Code, Kind, LinkType, CustomerID) VALUES (@Code, @Kind, 'Ledger', @CustomerID)
GO
CREATE PROCEDURE spCustomerHeadLink @Code varchar(50), @Kind varchar(50), @CustomerID int
AS
INSERT INTO CustomerLedger (Code, Kind, LinkType, CustomerID) VALUES (@Code, @Kind, 'Head', @CustomerID)
GO
CREATE PROCEDURE spCustomerGroupLink @Code varchar(50), @Kind varchar(50), @CustomerID int
AS
INSERT INTO CustomerLedger (Code, Kind, LinkType, CustomerID) VALUES (@Code, @Kind, 'Group', @CustomerID)
GO
CREATE PROCEDURE spCustomerAccountLink @Code varchar(50), @Kind varchar(50), @CustomerID int
AS
INSERT INTO CustomerLedger (Code, Kind, LinkType, CustomerID) VALUES (@Code, @Kind, 'Account', @CustomerID)
GO
CREATE PROCEDURE spCustomerCostLink @Code varchar(50), @Kind varchar(50), @CustomerID int
AS
INSERT INTO CustomerLedger (Code, Kind, LinkType, CustomerID) VALUES (@Code, @Kind, 'Cost', @CustomerID)
GO
CREATE TABLE CustomerLedgerMap (
    CustomerID int, Payable varchar(50), Sales varchar(50), [Return] varchar(50), Rebate varchar(50),
    Commission varchar(50), Charges varchar(50)
)
GO
CREATE PROCEDURE spCustomerLedgerMap
    @Payable varchar(50), @Sales varchar(50), @Return varchar(50), @Rebate varchar(50),
    @Commission varchar(50), @Charges varchar(50), @CustomerID int
AS
INSERT INTO CustomerLedgerMap (CustomerID, Payable, Sales, [Return], Rebate, Commission, Charges)
VALUES (@CustomerID, @Payable, @Sales, @Return, @Rebate, @Commission, @Charges)
GO
CREATE TABLE CustomerPhoto (
    CustomerID int, PhotoType varchar(20), PhotoOwner varchar(50), Photo image, Photo2 image, Photo3 image
)
GO
CREATE PROCEDURE spCustomerPhotoSave
    @PhotoOwner varchar(50), @ID int, @Photo image, @Photo2 image, @Photo3 image
AS
INSERT INTO CustomerPhoto (CustomerID, PhotoType, PhotoOwner, Photo, Photo2, Photo3)
VALUES (@ID, 'Face', @PhotoOwner, @Photo, @Photo2, @Photo3)
GO

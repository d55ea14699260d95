-- The tables and procedures of the screens below (RecordEditorForm*, RecordEntryForm*): only
-- the columns their queries name.

-- RecordEditorForm4: the code rows it lists (idrug = 1) and edits. Both procedures take the row's
-- key in their first parameter and its name in @ikey, as the screen sends them; the third
-- (the key and name shown together) is not stored.
CREATE TABLE utl_codeTable (
    rowID int IDENTITY(1,1) PRIMARY KEY,
    ikey nvarchar(50) NULL,
    itenSP nvarchar(200) NULL,
    ido_rate nvarchar(50) NULL,
    ikhuyenmai int NULL,
    iorder int NULL,
    idrug int NOT NULL DEFAULT 1
)
GO
CREATE PROCEDURE sp_TXNOTA_CCDC_RQUOTE_DEL
    @isrowid nvarchar(50),
    @ikey nvarchar(200),
    @icol_amopro nvarchar(300),
    @ido_rate nvarchar(50),
    @ikhuyenmai bit,
    @iorder int
AS
INSERT INTO utl_codeTable (ikey, itenSP, ido_rate, ikhuyenmai, iorder, idrug)
VALUES (@isrowid, @ikey, @ido_rate, @ikhuyenmai, @iorder, 1)
GO
CREATE PROCEDURE sp_TXNOTA_CCDC_RQUOTE_UPD
    @rowID nvarchar(50),
    @ikey nvarchar(200),
    @itenSP nvarchar(300),
    @ido_rate nvarchar(50),
    @idrug bit,
    @iorder int,
    @ikhuyenmai int
AS
UPDATE utl_codeTable SET itenSP = @ikey, ido_rate = @ido_rate, idrug = @idrug, iorder = @iorder, ikhuyenmai = @ikhuyenmai
WHERE ikey = @rowID
GO

-- RecordEditorForm5: the cities of each client (UserId = AppSettings.ActiveClient). The screen
-- shows the English name, the code and the status under the Telugu column names.
CREATE TABLE CityMaster (
    Id int IDENTITY(1,1) PRIMARY KEY,
    Label1 nvarchar(100) NULL,
    [ఇంగ్లీష్ పేరు] nvarchar(100) NULL,
    [స్థితి] bit NOT NULL DEFAULT 1,
    UserName nvarchar(50) NULL,
    LastUpdated datetime NULL,
    Description nvarchar(200) NULL,
    [ఈ రోజు] int NULL,
    UserId int NULL
)
GO
CREATE PROCEDURE sp_CityMaster
    @Action nvarchar(10),
    @Label1 nvarchar(100),
    @Label2 nvarchar(100),
    @Description nvarchar(200),
    @AccNo int,
    @UserId int,
    @IsActive bit,
    @Id int = 0
AS
IF @Action = 'Insert'
    INSERT INTO CityMaster (Label1, [ఇంగ్లీష్ పేరు], [స్థితి], LastUpdated, Description, [ఈ రోజు], UserId)
    VALUES (@Label2, @Label1, @IsActive, GETDATE(), @Description, @AccNo, @UserId)
ELSE
    UPDATE CityMaster SET Label1 = @Label2, [ఇంగ్లీష్ పేరు] = @Label1, [స్థితి] = @IsActive, LastUpdated = GETDATE(),
        Description = @Description, [ఈ రోజు] = @AccNo, UserId = @UserId
    WHERE Id = @Id
GO

-- RecordEditorForm7: the document forms of each category, whose number (name) and description
-- (spec) the screen sets; proc_forms_delete writes one row back under its code (@remark).
CREATE TABLE master_forms (
    mcode nvarchar(20) NOT NULL PRIMARY KEY,
    name nvarchar(250) NULL,
    spec nvarchar(1000) NULL,
    category nvarchar(20) NULL
)
GO
CREATE PROCEDURE proc_forms_delete
    @code nvarchar(250),
    @name nvarchar(1000),
    @category nvarchar(20),
    @remark nvarchar(20)
AS
UPDATE master_forms SET name = @code, spec = @name WHERE mcode = @remark AND category = @category
GO

-- RecordEditorForm: the vehicles of each branch (BranchNo = AppSettings.BranchNo, or Shared = 1)
-- with their zone, the cost and account rows it opens for them, their capacity, and the trips
-- that keep a vehicle from being deleted.
CREATE TABLE tbl_Zones (
    ID int IDENTITY(1,1) PRIMARY KEY,
    ZoneName nvarchar(50) NULL
)
GO
CREATE TABLE tbl_Vehicles (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TRNo int NULL,
    [No] nvarchar(20) NULL,
    VehicleName nvarchar(100) NULL,
    ZoneID int NULL,
    Model nvarchar(50) NULL,
    Make nvarchar(50) NULL,
    Color nvarchar(50) NULL,
    ChassisNo nvarchar(50) NULL,
    EngineNo nvarchar(50) NULL,
    PlateNo nvarchar(50) NULL,
    Insurance nvarchar(50) NULL,
    Permit nvarchar(50) NULL,
    Fuel nvarchar(50) NULL,
    Capacity nvarchar(50) NULL,
    RegDate datetime NULL,
    ExpDate datetime NULL,
    Supplier nvarchar(100) NULL,
    Contact nvarchar(100) NULL,
    Status nvarchar(20) NULL,
    VType nvarchar(20) NULL,
    Depart nvarchar(50) NULL,
    StartIdle nvarchar(50) NULL,
    InternalNo nvarchar(50) NULL,
    AddedTime datetime NOT NULL DEFAULT GETDATE(),
    Destination nvarchar(100) NULL,
    FinishKPM nvarchar(50) NULL,
    DriverPostName nvarchar(100) NULL,
    FinishIdle nvarchar(50) NULL,
    FinishTime datetime NULL,
    Note1 nvarchar(200) NULL,
    Note2 nvarchar(200) NULL,
    Note3 nvarchar(200) NULL,
    Note4 nvarchar(200) NULL,
    Note5 nvarchar(200) NULL,
    Note6 nvarchar(200) NULL,
    Completed int NOT NULL DEFAULT 0,
    BranchNo int NULL,
    Active bit NOT NULL DEFAULT 1,
    Shared bit NOT NULL DEFAULT 0
)
GO
CREATE VIEW vw_Vehicles AS
SELECT v.ID, v.TRNo, v.[No], v.VehicleName, v.ZoneID, z.ZoneName, v.Model, v.Make, v.Color, v.ChassisNo, v.EngineNo,
    v.PlateNo, v.Insurance, v.Permit, v.Fuel, v.Capacity, v.RegDate, v.ExpDate, v.Supplier, v.Contact, v.Status, v.VType,
    v.Depart, v.StartIdle, v.InternalNo, v.AddedTime, v.Destination, v.FinishKPM, v.DriverPostName, v.FinishIdle,
    v.FinishTime AS [Finish Time], v.Note1, v.Note2, v.Note3, v.Note4, v.Note5, v.Completed, v.BranchNo, v.Active, v.Shared
FROM tbl_Vehicles v LEFT JOIN tbl_Zones z ON z.ID = v.ZoneID
GO
CREATE TABLE tbl_VehicleCosts (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CostName nvarchar(100) NULL,
    VehicleID int NOT NULL
)
GO
CREATE TABLE tbl_VehicleAccounts (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AccountName nvarchar(100) NULL,
    VehicleID int NOT NULL,
    AccountType nvarchar(20) NULL
)
GO
CREATE TABLE tbl_VehicleCapacity (
    VehicleID int NOT NULL,
    Capacity float NULL,
    UOM nvarchar(20) NULL
)
GO
CREATE TABLE tbl_Trips (
    ID int IDENTITY(1,1) PRIMARY KEY,
    VehicleID int NULL,
    TrailerID int NULL
)
GO
CREATE PROCEDURE sp_InsertVehicle
    @TRNo int, @No nvarchar(20), @VehicleName nvarchar(100), @ZoneID int, @Model nvarchar(50), @Make nvarchar(50),
    @Color nvarchar(50), @ChassisNo nvarchar(50), @EngineNo nvarchar(50), @PlateNo nvarchar(50), @Insurance nvarchar(50),
    @Permit nvarchar(50), @Fuel nvarchar(50), @Capacity nvarchar(50), @RegDate datetime, @ExpDate datetime,
    @Supplier nvarchar(100), @Contact nvarchar(100), @Status nvarchar(20), @VType nvarchar(20), @Depart nvarchar(50),
    @StartIdle nvarchar(50), @InternalNo nvarchar(50), @Note1 nvarchar(200), @Destination nvarchar(100),
    @FinishKPM nvarchar(50), @DriverPostName nvarchar(100), @FinishIdle nvarchar(50), @Note2 nvarchar(200),
    @Note3 nvarchar(200), @Note4 nvarchar(200), @Note5 nvarchar(200), @Note6 nvarchar(200), @Completed int,
    @BranchNo int, @Active bit
AS
INSERT INTO tbl_Vehicles (TRNo, [No], VehicleName, ZoneID, Model, Make, Color, ChassisNo, EngineNo, PlateNo, Insurance,
    Permit, Fuel, Capacity, RegDate, ExpDate, Supplier, Contact, Status, VType, Depart, StartIdle, InternalNo, Note1,
    Destination, FinishKPM, DriverPostName, FinishIdle, Note2, Note3, Note4, Note5, Note6, Completed, BranchNo, Active)
VALUES (@TRNo, @No, @VehicleName, @ZoneID, @Model, @Make, @Color, @ChassisNo, @EngineNo, @PlateNo, @Insurance,
    @Permit, @Fuel, @Capacity, @RegDate, @ExpDate, @Supplier, @Contact, @Status, @VType, @Depart, @StartIdle, @InternalNo, @Note1,
    @Destination, @FinishKPM, @DriverPostName, @FinishIdle, @Note2, @Note3, @Note4, @Note5, @Note6, @Completed, @BranchNo, @Active)
GO
CREATE PROCEDURE sp_UpdateVehicle
    @TRNo int, @No nvarchar(20), @VehicleName nvarchar(100), @ZoneID int, @Model nvarchar(50), @Make nvarchar(50),
    @Color nvarchar(50), @ChassisNo nvarchar(50), @EngineNo nvarchar(50), @PlateNo nvarchar(50), @Insurance nvarchar(50),
    @Permit nvarchar(50), @Fuel nvarchar(50), @Capacity nvarchar(50), @RegDate datetime, @ExpDate datetime,
    @Supplier nvarchar(100), @Contact nvarchar(100), @Status nvarchar(20), @VType nvarchar(20), @Depart nvarchar(50),
    @StartIdle nvarchar(50), @InternalNo nvarchar(50), @Note1 nvarchar(200), @Destination nvarchar(100),
    @FinishKPM nvarchar(50), @DriverPostName nvarchar(100), @FinishIdle nvarchar(50), @Note2 nvarchar(200),
    @Note3 nvarchar(200), @Note4 nvarchar(200), @Note5 nvarchar(200), @Note6 nvarchar(200), @Completed int,
    @BranchNo int, @Active bit, @ID int
AS
UPDATE tbl_Vehicles SET TRNo = @TRNo, [No] = @No, VehicleName = @VehicleName, ZoneID = @ZoneID, Model = @Model,
    Make = @Make, Color = @Color, ChassisNo = @ChassisNo, EngineNo = @EngineNo, PlateNo = @PlateNo,
    Insurance = @Insurance, Permit = @Permit, Fuel = @Fuel, Capacity = @Capacity, RegDate = @RegDate,
    ExpDate = @ExpDate, Supplier = @Supplier, Contact = @Contact, Status = @Status, VType = @VType, Depart = @Depart,
    StartIdle = @StartIdle, InternalNo = @InternalNo, Note1 = @Note1, Destination = @Destination,
    FinishKPM = @FinishKPM, DriverPostName = @DriverPostName, FinishIdle = @FinishIdle, Note2 = @Note2,
    Note3 = @Note3, Note4 = @Note4, Note5 = @Note5, Note6 = @Note6, Completed = @Completed, BranchNo = @BranchNo,
    Active = @Active
WHERE ID = @ID
GO

-- RecordEntryForm: the sub-districts (Master Kecamatan) that Tampil_Kecamatan lists. The screen
-- sends a mode (0), a search text, its own conditions (" AND Kecamatan LIKE '%...%'", and for
-- a "People Filter" user " AND Kd_Kasi = '<branch>'") and the sort ('KODE': by code).
CREATE TABLE MasterKecamatan (
    [Kd Kec] nvarchar(20) NOT NULL PRIMARY KEY,
    [Nm Kec] nvarchar(100) NULL,
    Kd_Stat nvarchar(20) NULL,
    Nama_Stat nvarchar(100) NULL,
    Kd_Kasi nvarchar(20) NULL,
    Nm_Kasi nvarchar(100) NULL,
    Nm_Kasir nvarchar(100) NULL,
    Nama_Kecil nvarchar(50) NULL,
    Campro nvarchar(50) NULL,
    Kd_Area nvarchar(20) NULL,
    Nama_Area nvarchar(100) NULL,
    Nm_Wilayah nvarchar(100) NULL,
    Kodepos nvarchar(10) NULL,
    Nopol nvarchar(20) NULL,
    Target nvarchar(20) NULL,
    Email nvarchar(100) NULL,
    [No Rekap] nvarchar(20) NULL,
    [Nm Kel] nvarchar(100) NULL,
    Alamat nvarchar(200) NULL,
    [No Telp] nvarchar(30) NULL,
    Wilayah nvarchar(50) NULL,
    [Taf Stat] nvarchar(20) NULL,
    [Tampil Promo] nvarchar(20) NULL,
    Artikel nvarchar(20) NULL,
    Buletin nvarchar(20) NULL,
    Kategori nvarchar(50) NULL,
    Keterangan nvarchar(200) NULL,
    Status nvarchar(20) NULL,
    [Kd Agama] nvarchar(20) NULL,
    [Total Penduduk] int NULL,
    Kecamatan nvarchar(100) NULL,
    mskcampro nvarchar(50) NULL
)
GO
CREATE PROCEDURE Tampil_Kecamatan
    @Mode int,
    @Cari nvarchar(100),
    @Filter nvarchar(1000),
    @Urut nvarchar(20)
AS
DECLARE @sql nvarchar(4000)
SET @sql = 'SELECT * FROM MasterKecamatan WHERE [Nm Kec] LIKE ''%' + REPLACE(ISNULL(@Cari, ''), '''', '''''') + '%''' + @Filter + ' ORDER BY [Kd Kec]'
EXEC (@sql)
GO

-- RecordEntryForm5 (invoice import): the expense records of a department or project, the income
-- and contract records, the suppliers and departments, and the suppliers' agreements.
-- PIProc_InputInvoiceNO writes the imported invoice onto the record @id.
CREATE TABLE 支出表 (
    id int IDENTITY(1,1) PRIMARY KEY,
    部门id int NULL,
    项目id int NULL,
    供应商id int NULL,
    发票号 nvarchar(50) NOT NULL DEFAULT '',
    发票附件名 nvarchar(400) NULL,
    发票日期 datetime NULL,
    收到日期 datetime NULL,
    上传人 nvarchar(50) NULL,
    发票格式 nvarchar(20) NULL,
    附件id int NULL,
    上传时间 datetime NULL,
    状态 nvarchar(20) NULL,
    备注 nvarchar(200) NULL,
    创建人 nvarchar(50) NULL,
    支付凭证发票号 nvarchar(400) NULL,
    发票附件 varbinary(max) NULL
)
GO
CREATE TABLE 收入表 (
    id int IDENTITY(1,1) PRIMARY KEY,
    部门id int NULL,
    附件id int NULL,
    上传时间 datetime NULL,
    收到日期 datetime NULL,
    状态 nvarchar(20) NULL,
    备注 nvarchar(200) NULL,
    创建人 nvarchar(50) NULL
)
GO
CREATE TABLE 合同表 (
    id int IDENTITY(1,1) PRIMARY KEY,
    合同id int NULL,
    部门id int NULL,
    附件id int NULL,
    上传时间 datetime NULL,
    收到日期 datetime NULL,
    状态 nvarchar(20) NULL,
    备注 nvarchar(200) NULL,
    创建人 nvarchar(50) NULL
)
GO
CREATE TABLE 供应商表 (
    id int IDENTITY(1,1) PRIMARY KEY,
    供应商名 nvarchar(100) NULL,
    供应商简称 nvarchar(50) NULL
)
GO
CREATE TABLE 部门表 (
    id int IDENTITY(1,1) PRIMARY KEY,
    部门名 nvarchar(100) NULL
)
GO
CREATE TABLE 第三方公司协议 (
    id int IDENTITY(1,1) PRIMARY KEY,
    供应商id nvarchar(100) NULL,
    上传人 int NULL
)
GO
CREATE PROCEDURE PIProc_InputInvoiceNO
    @id int,
    @税控发票号 nvarchar(50),
    @发票附件名 nvarchar(400),
    @上传人 nvarchar(50),
    @支付凭证发票号 nvarchar(400),
    @发票附件 varbinary(max),
    @备注 nvarchar(200)
AS
UPDATE 支出表 SET 发票号 = @税控发票号, 发票附件名 = @发票附件名, 上传人 = @上传人, 支付凭证发票号 = @支付凭证发票号,
    发票附件 = @发票附件, 备注 = @备注, 上传时间 = GETDATE()
WHERE id = @id
GO

-- RecordEditorForm8: the item types its type list shows (typeName, by typeID).
CREATE TABLE Stock_ItemType (
    typeID int IDENTITY(1,1) PRIMARY KEY,
    typeCode nvarchar(20) NULL,
    typeName nvarchar(100) NULL,
    accHeadName nvarchar(100) NULL,
    accHeadID int NULL,
    accSubCSID int NULL
)
GO

-- The tables and procedures of the screens below whose SQL is in plain view (RecordsForm2,
-- RecordGridForm, RecordsForm3, AssetPurchaseForm, RecordForm2): only the columns their queries name.

-- RecordsForm2: the position levels.
CREATE TABLE tblPosLevel (
    PosLevelID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    PosLevelName nvarchar(50) NULL,
    PosLevelNameLocal nvarchar(50) NULL,
    LimitFrom decimal(18, 2) NULL,
    LimitTo decimal(18, 2) NULL
)
GO

-- RecordGridForm: the sub-detail rows of the account and project masters. The save names no
-- master, so the list is the same for each master's id column.
CREATE TABLE tbl_Account_Project_Sub_Header (
    Account_Project_Sub_ID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    Account_Project_Sub_Name nvarchar(100) NULL,
    Account_Project_Sub_NameCode nvarchar(50) NULL,
    Account_Project_Sub_ItemName nvarchar(100) NULL,
    AccountType nvarchar(50) NULL,
    TypeName nvarchar(50) NULL,
    Description nvarchar(200) NULL,
    OrderBy int NULL,
    IsActive int NOT NULL DEFAULT 1,
    Can_Delete bit NOT NULL DEFAULT 1,
    LoginUser nvarchar(50) NULL,
    InsertDate datetime NULL,
    EditDate datetime NULL
)
GO

CREATE PROCEDURE S_AccountProjectSubDetail @IdColumn nvarchar(100)
AS
SELECT Account_Project_Sub_ID AS Id, ISNULL(Account_Project_Sub_Name, '') AS Name,
       ISNULL(Account_Project_Sub_NameCode, '') AS Symbol, ISNULL(Account_Project_Sub_ItemName, '') AS ItemName,
       ISNULL(AccountType, '') AS AccountType, TypeName, Description, OrderBy, IsActive, Can_Delete,
       ISNULL(LoginUser, '') AS LoginUser, InsertDate, EditDate
FROM tbl_Account_Project_Sub_Header
ORDER BY OrderBy, Account_Project_Sub_ID
GO

CREATE PROCEDURE S_TableInsertOrUpdate @Account_Project_Sub_ID int, @Account_Project_Sub_Name nvarchar(100),
    @Account_Project_Sub_NameCode nvarchar(50), @Account_Project_Sub_ItemName nvarchar(100), @IsActive bit,
    @Can_Delete bit, @AccountType nvarchar(50), @OrderBy int
AS
IF EXISTS (SELECT 1 FROM tbl_Account_Project_Sub_Header WHERE Account_Project_Sub_ID = @Account_Project_Sub_ID)
    UPDATE tbl_Account_Project_Sub_Header
    SET Account_Project_Sub_Name = @Account_Project_Sub_Name, Account_Project_Sub_NameCode = @Account_Project_Sub_NameCode,
        Account_Project_Sub_ItemName = @Account_Project_Sub_ItemName, IsActive = @IsActive, Can_Delete = @Can_Delete,
        AccountType = @AccountType, OrderBy = @OrderBy, EditDate = GETDATE()
    WHERE Account_Project_Sub_ID = @Account_Project_Sub_ID
ELSE
    INSERT INTO tbl_Account_Project_Sub_Header (Account_Project_Sub_Name, Account_Project_Sub_NameCode,
        Account_Project_Sub_ItemName, IsActive, Can_Delete, AccountType, OrderBy, InsertDate)
    VALUES (@Account_Project_Sub_Name, @Account_Project_Sub_NameCode, @Account_Project_Sub_ItemName, @IsActive,
        @Can_Delete, @AccountType, @OrderBy, GETDATE())
GO

CREATE PROCEDURE S_TableDelete @Email_tbl_Account_Project_Sub_Header int, @Account_Project_Sub_NameCode nvarchar(50),
    @tblName nvarchar(100), @Email_Section nvarchar(100), @IsActive bit, @Can_Delete bit, @LoginUser nvarchar(50)
AS
DELETE FROM tbl_Account_Project_Sub_Header
WHERE Account_Project_Sub_ID = @Email_tbl_Account_Project_Sub_Header
GO

-- RecordsForm3: dated records, each of a type and for an object (a customer, supplier, employee,
-- branch, vehicle, driver, bank, account or partner), which the record marks as in use.
CREATE TABLE RecordTypes (ID int NOT NULL PRIMARY KEY, Name nvarchar(50) NOT NULL)
GO
CREATE TABLE RecordStatuses (ID int NOT NULL PRIMARY KEY, Name nvarchar(50) NOT NULL)
GO
CREATE TABLE Objects (
    ID int NOT NULL PRIMARY KEY,
    Code nvarchar(20) NULL,
    FullName nvarchar(100) NULL,
    RecordType nvarchar(50) NULL,
    BalanceID int NULL,
    Status nvarchar(50) NULL,
    Zone nvarchar(50) NULL,
    Category nvarchar(50) NULL
)
GO
CREATE TABLE Balances (ID int NOT NULL PRIMARY KEY, DocNumber nvarchar(50) NULL, Balance float NULL)
GO
CREATE TABLE RefItems (ID int NOT NULL PRIMARY KEY, Code nvarchar(20) NULL, TopID int NULL, Name nvarchar(100) NULL)
GO
CREATE TABLE Branches (
    ID int NOT NULL PRIMARY KEY,
    Code nvarchar(20) NULL,
    FullName nvarchar(100) NULL,
    IsDefault bit NOT NULL DEFAULT 0,
    BalanceID int NULL,
    InUse bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE Customers (ID int NOT NULL PRIMARY KEY, InUse bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Suppliers (ID int NOT NULL PRIMARY KEY, InUse bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Employees (ID int NOT NULL PRIMARY KEY, InUse bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Vehicles (ID int NOT NULL PRIMARY KEY, InUse bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Drivers (ID int NOT NULL PRIMARY KEY, InUse bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Banks (ID int NOT NULL PRIMARY KEY, InUse bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Accounts (ID int NOT NULL PRIMARY KEY, InUse bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Partners (ID int NOT NULL PRIMARY KEY, InUse bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Records (
    ID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    RecordDate datetime NULL,
    RecordType nvarchar(50) NULL,
    KeyID int NULL,
    RefID int NULL,
    MiddleID int NULL,
    BottomID int NULL,
    BalanceID int NULL,
    Amount float NULL,
    Status nvarchar(50) NULL,
    Description nvarchar(200) NULL
)
GO

CREATE VIEW vw_Records AS
SELECT r.ID, t.ID AS TypeID, r.RecordDate, r.RecordType, r.KeyID AS [8 ký tự], o.Code, o.FullName, r.Amount, r.Status,
       r.RefID, r.MiddleID, r.BottomID, r.BalanceID, ISNULL(b.Balance, 0) AS Balance, ISNULL(b.DocNumber, '') AS DocNumber,
       o.Zone, o.Category, r.Description
FROM Records r
LEFT JOIN RecordTypes t ON t.Name = r.RecordType
LEFT JOIN Objects o ON o.ID = r.KeyID
LEFT JOIN Balances b ON b.ID = r.BalanceID
GO

CREATE PROCEDURE sp_Records_Insert @RecordDate datetime, @RecordType nvarchar(50), @KeyID int, @RefID int, @MiddleID int,
    @BottomID int, @BalanceID int, @Amount float, @Status nvarchar(50), @Description nvarchar(200)
AS
INSERT INTO Records (RecordDate, RecordType, KeyID, RefID, MiddleID, BottomID, BalanceID, Amount, Status, Description)
VALUES (@RecordDate, @RecordType, @KeyID, @RefID, @MiddleID, @BottomID, @BalanceID, @Amount, @Status, @Description)
GO

CREATE PROCEDURE sp_Records_Update @RecordDate datetime, @RecordType nvarchar(50), @KeyID int, @RefID int, @MiddleID int,
    @BottomID int, @BalanceID int, @Amount float, @Status nvarchar(50), @Description nvarchar(200), @ID int
AS
UPDATE Records SET RecordDate = @RecordDate, RecordType = @RecordType, KeyID = @KeyID, RefID = @RefID, MiddleID = @MiddleID,
    BottomID = @BottomID, BalanceID = @BalanceID, Amount = @Amount, Status = @Status, Description = @Description
WHERE ID = @ID
GO

-- AssetPurchaseForm: the receipt and payment of purchased assets by region
-- and location. The screen keys a row by its IdWilayah column.
CREATE TABLE SC_Wilayah (Id int NOT NULL PRIMARY KEY, NamaWilayah nvarchar(100) NOT NULL, IdLokasi nvarchar(20) NULL)
GO
CREATE TABLE SC_TransPembelian (
    IdTrans int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    NoInventarisasiAset int NULL,
    IdWilayah nvarchar(100) NULL,
    TanggalPenerimaan datetime NULL,
    IdLokasi nvarchar(100) NULL,
    TanggalPembayaran datetime NULL,
    NamaPerusahaan nvarchar(200) NULL,
    PPH nvarchar(50) NULL,
    PPN nvarchar(50) NULL,
    Tarif nvarchar(50) NULL,
    NoBukti nvarchar(50) NULL,
    WilayahAsal nvarchar(100) NULL,
    UserName nvarchar(50) NULL,
    LastUpdate datetime NULL,
    Selesai bit NOT NULL DEFAULT 0
)
GO

CREATE PROCEDURE SC_LIST_WILAYAH
AS
SELECT Id, NamaWilayah FROM SC_Wilayah ORDER BY NamaWilayah
GO

CREATE PROCEDURE sc_get_id_lokasi @Id nvarchar(20)
AS
SELECT IdLokasi FROM SC_Wilayah WHERE Id = @Id
GO

CREATE PROCEDURE SC_TRANS_PEMBELIAN @WID nvarchar(100) = ''
AS
SELECT NoBukti, NoInventarisasiAset, NoInventarisasiAset AS Id, IdWilayah AS WilayahAsal, IdLokasi, IdLokasi AS LokasiAsal,
       TanggalPenerimaan, TanggalPembayaran, NamaPerusahaan, ISNULL(PPN, '') AS PPN, PPH, Tarif, UserName, LastUpdate,
       IdTrans AS IdWilayah
FROM SC_TransPembelian
WHERE Selesai = 0 AND (ISNULL(@WID, '') = '' OR IdWilayah = @WID)
ORDER BY TanggalPenerimaan, IdTrans
GO

CREATE PROCEDURE SC_INSERT_TRANS_PEMBELIAN @NoInventarisasiAset int, @IdWilayah nvarchar(100), @TanggalPenerimaan datetime,
    @IdLokasi nvarchar(100), @TanggalPembayaran datetime, @NamaPerusahaan nvarchar(200), @PPH nvarchar(50),
    @PPN varbinary(50), @Tarif nvarchar(50), @NoBukti nvarchar(50), @WilayahAsal nvarchar(100)
AS
INSERT INTO SC_TransPembelian (NoInventarisasiAset, IdWilayah, TanggalPenerimaan, IdLokasi, TanggalPembayaran, NamaPerusahaan,
    PPH, Tarif, NoBukti, WilayahAsal, LastUpdate)
VALUES (@NoInventarisasiAset, @IdWilayah, @TanggalPenerimaan, @IdLokasi, @TanggalPembayaran, @NamaPerusahaan, @PPH, @Tarif,
    @NoBukti, @WilayahAsal, GETDATE())
GO

-- Called with all its values it updates the row keyed @IdKategori, or adds a row when no key is
-- given (the screen's dated second row); called with a row key alone (the screen writes the name
-- in capitals there) it marks that row's payment finished.
CREATE PROCEDURE sc_update_trans_pembelian @NoInventarisasiAset int, @IdWilayah nvarchar(100) = NULL,
    @TanggalPenerimaan datetime = NULL, @IdLokasi nvarchar(100) = NULL, @TanggalPembayaran datetime = NULL,
    @NamaPerusahaan nvarchar(200) = NULL, @PPH nvarchar(50) = NULL, @PPN varbinary(50) = NULL, @Tarif nvarchar(50) = NULL,
    @WilayahAsal nvarchar(100) = NULL, @Id nvarchar(50) = NULL, @IdKategori int = NULL
AS
IF @IdWilayah IS NULL
    UPDATE SC_TransPembelian SET Selesai = 1, LastUpdate = GETDATE() WHERE IdTrans = @NoInventarisasiAset
ELSE IF @IdKategori IS NULL
    INSERT INTO SC_TransPembelian (NoInventarisasiAset, IdWilayah, TanggalPenerimaan, IdLokasi, TanggalPembayaran,
        NamaPerusahaan, PPH, Tarif, WilayahAsal, LastUpdate)
    VALUES (@NoInventarisasiAset, @IdWilayah, @TanggalPenerimaan, @IdLokasi, @TanggalPembayaran, @NamaPerusahaan, @PPH,
        @Tarif, @WilayahAsal, GETDATE())
ELSE
    UPDATE SC_TransPembelian SET NoInventarisasiAset = @NoInventarisasiAset, IdWilayah = @IdWilayah,
        TanggalPenerimaan = @TanggalPenerimaan, IdLokasi = @IdLokasi, TanggalPembayaran = @TanggalPembayaran,
        NamaPerusahaan = @NamaPerusahaan, PPH = @PPH, Tarif = @Tarif, WilayahAsal = @WilayahAsal, LastUpdate = GETDATE()
    WHERE IdTrans = @IdKategori
GO

-- RecordForm2: the branches (au_CB, with their names in at_CB) of each company (CB, the screen's
-- AppSettings.BranchNo, which it sends as @UpdTglJam), and the loadings (AT_Muat) that use them.
CREATE TABLE au_CB (
    ID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    Urut int NULL, Kode nvarchar(20) NULL, Nama nvarchar(100) NULL, Biaya int NULL, CB nvarchar(20) NULL, Parent nvarchar(100) NULL,
    NoAkun nvarchar(50) NULL, NmAkun nvarchar(100) NULL, Tambahan nvarchar(50) NULL, Type nvarchar(50) NULL,
    KodeKanPerwakilan nvarchar(50) NULL, KodeKanConsigneer nvarchar(50) NULL, NoTelp nvarchar(50) NULL, Fax nvarchar(50) NULL,
    NoHP nvarchar(50) NULL, NmPIC nvarchar(100) NULL, NoHpPIC nvarchar(50) NULL, KategoriAgen nvarchar(50) NULL,
    KodeTugu nvarchar(50) NULL, HargaTugu float NULL, KodeKabupaten nvarchar(50) NULL, KodeKecamatan nvarchar(50) NULL,
    KodePos nvarchar(20) NULL, SaldoModalPending float NULL, SaldoModalExpedisiPending float NULL, JarakTempuh float NULL,
    FromSeq int NULL, ToSeq int NULL, NoPI nvarchar(50) NULL, NoPO nvarchar(50) NULL, PI_Administrasi datetime NULL,
    PI_Meterai datetime NULL, PO_Administrasi nvarchar(100) NULL, PO_Meterai nvarchar(50) NULL, FlagKirimToTMS bit NULL,
    TglFlagKirimToTMS datetime NULL, FeeRealisasiKm nvarchar(50) NULL, CashBack nvarchar(50) NULL, FeeMuat nvarchar(50) NULL,
    EntryStatus bit NULL
)
GO
CREATE TABLE at_CB (ID int NOT NULL PRIMARY KEY, Nama nvarchar(100) NULL)
GO
CREATE TABLE AT_Muat (ID int IDENTITY(1, 1) NOT NULL PRIMARY KEY, CabangID int NULL, CabangTujuanID int NULL)
GO

CREATE PROCEDURE LP_CabangMuatViewAll @CB nvarchar(20)
AS
SELECT * FROM au_CB WHERE CB = @CB ORDER BY Kode
GO

-- The next number of the company's branch codes.
CREATE PROCEDURE ATUDGetAutoCode @Field nvarchar(50), @Table nvarchar(50), @CB nvarchar(20)
AS
SELECT ISNULL(MAX(Urut), 0) + 1 FROM au_CB WHERE CB = @CB
GO

CREATE PROCEDURE AT_Add @id int, @Kode nvarchar(20), @Nama nvarchar(100), @Biaya int, @CB nvarchar(20), @NoAkun nvarchar(50),
    @NmAkun nvarchar(100), @Tambahan nvarchar(50), @Type nvarchar(50), @KodeKanPerwakilan nvarchar(50),
    @KodeKanConsigneer nvarchar(50), @NoTelp nvarchar(50), @Fax nvarchar(50), @NoHP nvarchar(50), @PI_Administrasi datetime,
    @PI_Meterai datetime, @PO_Administrasi nvarchar(100), @PO_Meterai nvarchar(50), @NoAkunHutang nvarchar(50),
    @NoAkunTitipan nvarchar(50), @NoAkunModalPending nvarchar(50), @NoAkunKomisiPelangganPrepaid nvarchar(50),
    @NoAkunKomisi nvarchar(50), @NoAkunTaxKomisi nvarchar(50), @NoAkunHutangKeAgen nvarchar(50), @NoAkunHutangToko nvarchar(50),
    @NoAkunTitipanPremi nvarchar(50), @NoAkunHutangPremi nvarchar(50), @NoAkunModalExpedisi nvarchar(50),
    @FeeRealisasiKm nvarchar(50), @CashBack nvarchar(50), @FeeMuat nvarchar(50), @FeeMuatCashback nvarchar(50),
    @EntryTglJam int, @UpdTglJam int, @EntryStatus bit
AS
INSERT INTO au_CB (Urut, Kode, Nama, Biaya, CB, Parent, NoAkun, NmAkun, Tambahan, Type, KodeKanPerwakilan, KodeKanConsigneer,
    NoTelp, Fax, NoHP, PI_Administrasi, PI_Meterai, PO_Administrasi, PO_Meterai, FeeRealisasiKm, CashBack, FeeMuat, EntryStatus)
VALUES (@id, @Kode, @Nama, @Biaya, @UpdTglJam, @PO_Administrasi, @NoAkun, @NmAkun, @Tambahan, @Type, @KodeKanPerwakilan,
    @KodeKanConsigneer, @NoTelp, @Fax, @NoHP, @PI_Administrasi, @PI_Meterai, @PO_Administrasi, @PO_Meterai, @FeeRealisasiKm,
    @CashBack, @FeeMuat, @EntryStatus)
INSERT INTO at_CB (ID, Nama) VALUES (SCOPE_IDENTITY(), @Nama)
GO

CREATE PROCEDURE AT_Edit @Kode nvarchar(20), @Nama nvarchar(100), @Biaya int, @CB nvarchar(20), @NoAkun nvarchar(50),
    @NmAkun nvarchar(100), @Tambahan nvarchar(50), @Type nvarchar(50), @KodeKanPerwakilan nvarchar(50),
    @KodeKanConsigneer nvarchar(50), @NoTelp nvarchar(50), @Fax nvarchar(50), @NoHP nvarchar(50), @PI_Administrasi datetime,
    @PI_Meterai datetime, @PO_Administrasi nvarchar(100), @PO_Meterai nvarchar(50), @NoAkunHutang nvarchar(50),
    @NoAkunTitipan nvarchar(50), @NoAkunModalPending nvarchar(50), @NoAkunKomisiPelangganPrepaid nvarchar(50),
    @NoAkunKomisi nvarchar(50), @NoAkunTaxKomisi nvarchar(50), @NoAkunHutangKeAgen nvarchar(50), @NoAkunHutangToko nvarchar(50),
    @NoAkunTitipanPremi nvarchar(50), @NoAkunHutangPremi nvarchar(50), @NoAkunModalExpedisi nvarchar(50),
    @FeeRealisasiKm nvarchar(50), @CashBack nvarchar(50), @FeeMuat nvarchar(50), @FeeMuatCashback nvarchar(50),
    @EntryTglJam int, @UpdTglJam int, @EntryStatus bit, @ID int
AS
UPDATE au_CB SET Kode = @Kode, Nama = @Nama, Biaya = @Biaya, Parent = @PO_Administrasi, NoAkun = @NoAkun, NmAkun = @NmAkun,
    Tambahan = @Tambahan, Type = @Type, KodeKanPerwakilan = @KodeKanPerwakilan, KodeKanConsigneer = @KodeKanConsigneer,
    NoTelp = @NoTelp, Fax = @Fax, NoHP = @NoHP, PI_Administrasi = @PI_Administrasi, PI_Meterai = @PI_Meterai,
    PO_Administrasi = @PO_Administrasi, PO_Meterai = @PO_Meterai, FeeRealisasiKm = @FeeRealisasiKm, CashBack = @CashBack,
    FeeMuat = @FeeMuat, EntryStatus = @EntryStatus
WHERE ID = @ID
GO

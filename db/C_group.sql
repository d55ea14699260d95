-- The tables, views, procedures and functions that the screens below run in plain view.

-- GridForm3: the material register, the result rows of each material and the sub-account contents.
CREATE TABLE Register_Mat (
    Reg_Id int PRIMARY KEY,
    Marka nvarchar(100),
    YearPeriod nvarchar(20),
    Calculator nvarchar(100)
)
GO
CREATE TABLE Subs_MatFind (
    Subs_Id int,
    Reg_Id int,
    CarName nvarchar(100),
    Marka nvarchar(100),
    MatPeriod nvarchar(20),
    YearPeriod nvarchar(20),
    Summa nvarchar(30),
    Calculator nvarchar(100),
    Rate nvarchar(30)
)
GO
CREATE TABLE SubsContain (
    Subs_Id int,
    Reg_Id int,
    Marka nvarchar(100),
    YearPeriod nvarchar(20),
    Subs_EndDate datetime
)
GO
CREATE TABLE SubFind (
    Reg_Id int
)
GO

-- LookupForm: the passport records its R1 modes search by holder name and passport number.
CREATE TABLE SC_R1_H (
    ID int PRIMARY KEY,
    PASSP_NO nvarchar(100),
    PASS_NUM nvarchar(30),
    SER_DATE nvarchar(30),
    SER_NUM nvarchar(30),
    CUST_TIN nvarchar(30)
)
GO

-- EntryForm6: deliveries, their lines and drivers, the lookups of the delivery header, and the
-- stock cards, links and invoice notes an allocation to a location writes.
CREATE TABLE DeliveryHeader (
    ID int PRIMARY KEY,
    VoucherNo nvarchar(30),
    GroupCode nvarchar(30),
    DeliveryTime datetime,
    TransporterID int,
    RegionID int,
    CustomerID int,
    Category nvarchar(100),
    Product nvarchar(100),
    GoodsID int,
    Status nvarchar(30),
    ShipType nvarchar(30),
    Cost float DEFAULT 0,
    Subtotal float DEFAULT 0,
    Tax float DEFAULT 0,
    Remaining float DEFAULT 0,
    Balance float DEFAULT 0,
    ToValue float DEFAULT 0,
    FromValue float DEFAULT 0,
    Weight float DEFAULT 0,
    Net float DEFAULT 0,
    Discount float DEFAULT 0,
    QtyOut float DEFAULT 0
)
GO
CREATE TABLE DeliveryDetail (
    ID int IDENTITY(1,1) PRIMARY KEY,
    HeaderID int,
    Affst int DEFAULT 0,
    PeriodID int,
    ItemCode nvarchar(30),
    ItemName nvarchar(100),
    Qty float DEFAULT 0,
    Unit nvarchar(20),
    Returned float DEFAULT 0
)
GO
CREATE TABLE DeliveryEntry (
    ID int IDENTITY(1,1) PRIMARY KEY,
    HeaderID int,
    Item nvarchar(50),
    EntryDate datetime,
    DriverName nvarchar(100),
    ReffNo nvarchar(50),
    ComputerName nvarchar(100),
    CreatedAt datetime,
    UserName nvarchar(50)
)
GO
CREATE PROCEDURE spInsertDeliveryEntry
    @Item nvarchar(50), @EntryDate datetime, @Driver nvarchar(100), @ReffNo nvarchar(50),
    @ComputerName nvarchar(100), @CreatedAt datetime, @UserName nvarchar(50), @HeaderID int
AS
INSERT INTO DeliveryEntry (HeaderID, Item, EntryDate, DriverName, ReffNo, ComputerName, CreatedAt, UserName)
VALUES (@HeaderID, @Item, @EntryDate, @Driver, @ReffNo, @ComputerName, @CreatedAt, @UserName)
GO
CREATE TABLE Location (
    ID int PRIMARY KEY,
    Name nvarchar(100),
    TypeID int,
    Company nvarchar(30),
    ValidFrom date,
    ValidTo date,
    WarehouseID int,
    StoreID int
)
GO
CREATE TABLE Item (ID int PRIMARY KEY, Name nvarchar(100))
GO
CREATE TABLE Customer (ID int PRIMARY KEY, Name nvarchar(100), Address nvarchar(200), Phone nvarchar(30), BranchID int)
GO
CREATE TABLE Transporter (ID int PRIMARY KEY, Name nvarchar(100), Address nvarchar(200), Phone nvarchar(30), BranchID int)
GO
CREATE TABLE Region (ID int PRIMARY KEY, Name nvarchar(100), Address nvarchar(200), Phone nvarchar(30), BranchID int)
GO
CREATE TABLE Goods (ID int PRIMARY KEY, Name nvarchar(100), Unit nvarchar(20))
GO
CREATE TABLE Category (Name nvarchar(100))
GO
CREATE TABLE Period (ID int PRIMARY KEY, Name nvarchar(30))
GO
CREATE TABLE StockCard (
    ID int IDENTITY(1,1) PRIMARY KEY,
    EntryDate datetime,
    SourceID int,
    DetailID int,
    QtyIn float,
    QtyOut float,
    LocationID int,
    Qty float,
    CustomerID int,
    Notes nvarchar(400),
    Remark nvarchar(400),
    RefNo nvarchar(30),
    Returned int,
    TransactionID int,
    Kind nvarchar(10),
    Amount float,
    Price float,
    Discount float,
    Code nvarchar(30),
    Status nvarchar(10),
    PostDate datetime,
    ComputerName nvarchar(100),
    CreatedAt datetime,
    UserName nvarchar(50),
    BranchID int,
    Source nvarchar(30)
)
GO
CREATE PROCEDURE spInsertStockCard
    @DateFrom datetime, @DateTo datetime, @SourceID int, @DetailID int, @QtyIn int, @QtyOut float,
    @LocationID int, @Qty float, @CustomerID int, @Notes nvarchar(400), @Remark nvarchar(400),
    @RefNo nvarchar(30), @Returned int, @TransactionID int, @Kind nvarchar(10), @Amount float,
    @Price float, @Discount float, @Code nvarchar(30), @Flag1 int, @Flag2 int, @Extra nvarchar(100),
    @Status nvarchar(10), @PostDate datetime, @ComputerName nvarchar(100), @CreatedAt datetime,
    @UserName nvarchar(50), @Field1 nvarchar(100), @Field2 nvarchar(100), @BranchID int,
    @Source nvarchar(30), @Rate float, @Memo nvarchar(100)
AS
INSERT INTO StockCard (EntryDate, SourceID, DetailID, QtyIn, QtyOut, LocationID, Qty, CustomerID, Notes, Remark, RefNo,
    Returned, TransactionID, Kind, Amount, Price, Discount, Code, Status, PostDate, ComputerName, CreatedAt, UserName, BranchID, Source)
VALUES (@DateFrom, @SourceID, @DetailID, @QtyIn, @QtyOut, @LocationID, @Qty, @CustomerID, @Notes, @Remark, @RefNo,
    @Returned, @TransactionID, @Kind, @Amount, @Price, @Discount, @Code, @Status, @PostDate, @ComputerName, @CreatedAt, @UserName, @BranchID, @Source)
GO
CREATE TABLE StockHeader (
    ID int IDENTITY(1,1) PRIMARY KEY,
    SourceID int,
    DetailID int,
    BranchID int,
    ComputerName nvarchar(100),
    UserName nvarchar(50)
)
GO
CREATE TABLE StockLink (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TransactionID int,
    HeaderID int,
    SourceID int,
    Status int,
    Qty float,
    Kind nvarchar(10),
    Remark nvarchar(400)
)
GO
CREATE PROCEDURE spInsertStockLink
    @TransactionID int, @HeaderID int, @SourceID int, @Status int, @Qty float, @Kind nvarchar(10), @Remark nvarchar(400)
AS
INSERT INTO StockLink (TransactionID, HeaderID, SourceID, Status, Qty, Kind, Remark)
VALUES (@TransactionID, @HeaderID, @SourceID, @Status, @Qty, @Kind, @Remark)
GO
CREATE TABLE Invoice (
    ID int PRIMARY KEY,
    CustomerID int,
    PeriodID int,
    DeliveryID int,
    Notes nvarchar(1000)
)
GO
-- The delivery's loaded, shipped and remaining quantities.
CREATE FUNCTION fnRecalcLoad (@ID int) RETURNS float
AS
BEGIN
    RETURN (SELECT ISNULL(SUM(Qty), 0) FROM DeliveryDetail WHERE HeaderID = @ID)
END
GO
CREATE FUNCTION fnRecalcShipping (@ID int) RETURNS float
AS
BEGIN
    RETURN (SELECT ISNULL(SUM(Qty), 0) FROM StockLink WHERE TransactionID = @ID)
END
GO
CREATE FUNCTION fnRecalcRemaining (@ID int) RETURNS float
AS
BEGIN
    RETURN (SELECT ISNULL(SUM(Remaining), 0) FROM DeliveryHeader WHERE ID = @ID)
END
GO

-- GridForm2: the departures of a conveyance request and its verification.
CREATE TABLE TRANS_PERMOHONAN (
    nomor int PRIMARY KEY,
    no_kontrak nvarchar(30),
    jumlah_pemb float DEFAULT 0,
    jumlah_pemb_terima float DEFAULT 0,
    sisa_pemb float DEFAULT 0,
    no_segel nvarchar(30)
)
GO
CREATE TABLE TRANS_DETPEMBERANGKATAN (
    nomor int,
    kode_trans int,
    no_verifikasi nvarchar(30),
    no_doc_angkut nvarchar(30),
    tgl_doc_angkut date,
    jumlah_pemb float DEFAULT 0,
    nama_alat_angkut nvarchar(100),
    no_segel nvarchar(30),
    tgl_muat date
)
GO
CREATE TABLE TRANS_VERIFIKASI (
    nomor int,
    kode_trans int,
    no_verifikasi nvarchar(30),
    no_doc_angkut nvarchar(30),
    total_pemberangkatan float DEFAULT 0,
    total_sisa float DEFAULT 0
)
GO

-- LookupForm2: the vehicles of a catalogue entry (the code column is the quantity its F10 adds up),
-- the catalogue's totals and the control table of the last change.
CREATE TABLE CATALOG_bung (
    CATALOG int PRIMARY KEY,
    CATALOG_DESC nvarchar(200),
    CATALOG_QTY float DEFAULT 0,
    QTY1 float DEFAULT 0,
    QTY2 float DEFAULT 0,
    QTY3 float DEFAULT 0
)
GO
CREATE TABLE item_kendaraan (
    id_kendaraan int PRIMARY KEY,
    id_kategori nvarchar(20),
    kode_mobil nvarchar(30),
    nama_mobil nvarchar(100),
    jenis_mobil nvarchar(50),
    jumlah float DEFAULT 0,
    berat float DEFAULT 0
)
GO
CREATE TABLE adapp_control_bung (
    TABLE_NAME nvarchar(100),
    last_action nvarchar(50),
    last_id int
)
GO
CREATE PROCEDURE SP_TampilDaftarMobil_bung @id nvarchar(20)
AS
SELECT id_kendaraan, kode_mobil, nama_mobil, jenis_mobil, jumlah AS code FROM item_kendaraan WHERE id_kategori = @id ORDER BY kode_mobil
GO

-- EntryForm9: the PTR routes, their ports, gates, plants and companies, the transactions that use
-- a route, and the amounts a role's table (named by AppSettings.RoleDatabases's nama_tabel) keeps per route.
CREATE TABLE sapptr (
    id int IDENTITY(1,1) PRIMARY KEY,
    no_urut int, koderute varchar(50), customer varchar(100), kode_pelabuhan int, plant varchar(50),
    port_loc varchar(100), kode_gate varchar(50), jenis_truk varchar(50), namaplant varchar(100),
    namapt_sap varchar(100), lokasitbm varchar(50), vendor_no varchar(20), no_article varchar(50),
    profile_center varchar(50), tgl_awal datetime, tgl_akhir datetime, ptp_pbh varchar(50),
    jarak_prt varchar(50), cost_scope varchar(50), cost_element varchar(50), currency varchar(10),
    jam varchar(20), departemen varchar(50), bisnis_unit varchar(50), cost_element_category varchar(50),
    description varchar(200), keterangan varchar(200), luas_tbm varchar(50), kodecustomer varchar(50),
    jenis_rute varchar(50), port_loading varchar(100), perkiraan varchar(10), ownership varchar(10),
    balance int, fl bit, CBy int
)
GO
CREATE PROCEDURE sp_Save_PTR
    @no_urut int, @koderute varchar(50), @customer varchar(100), @kode_pelabuhan int, @plant varchar(50),
    @port_loc varchar(100), @kode_gate varchar(50), @jenis_truk varchar(50), @namaplant varchar(100),
    @namapt_sap varchar(100), @lokasitbm varchar(50), @vendor_no varchar(20), @no_article varchar(50),
    @profile_center varchar(50), @tgl_awal datetime, @tgl_akhir datetime, @ptp_pbh varchar(50),
    @jarak_prt varchar(50), @cost_scope varchar(50), @cost_element varchar(50), @currency varchar(10),
    @jam varchar(20), @departemen varchar(50), @bisnis_unit varchar(50), @cost_element_category varchar(50),
    @description varchar(200), @keterangan varchar(200), @luas_tbm varchar(50), @kodecustomer varchar(50),
    @jenis_rute varchar(50), @port_loading varchar(100), @perkiraan varchar(10), @ownership varchar(10),
    @balance int, @fl bit = 0, @CBy int
AS
INSERT INTO sapptr (no_urut, koderute, customer, kode_pelabuhan, plant, port_loc, kode_gate, jenis_truk, namaplant, namapt_sap,
    lokasitbm, vendor_no, no_article, profile_center, tgl_awal, tgl_akhir, ptp_pbh, jarak_prt, cost_scope, cost_element, currency,
    jam, departemen, bisnis_unit, cost_element_category, description, keterangan, luas_tbm, kodecustomer, jenis_rute, port_loading,
    perkiraan, ownership, balance, fl, CBy)
VALUES (@no_urut, @koderute, @customer, @kode_pelabuhan, @plant, @port_loc, @kode_gate, @jenis_truk, @namaplant, @namapt_sap,
    @lokasitbm, @vendor_no, @no_article, @profile_center, @tgl_awal, @tgl_akhir, @ptp_pbh, @jarak_prt, @cost_scope, @cost_element, @currency,
    @jam, @departemen, @bisnis_unit, @cost_element_category, @description, @keterangan, @luas_tbm, @kodecustomer, @jenis_rute, @port_loading,
    @perkiraan, @ownership, @balance, @fl, @CBy)
GO
CREATE PROCEDURE sp_Import_PTR
    @no_urut int, @koderute varchar(50), @customer varchar(100), @kode_pelabuhan int, @plant varchar(50),
    @port_loc varchar(100), @kode_gate varchar(50), @jenis_truk varchar(50), @namaplant varchar(100),
    @namapt_sap varchar(100), @lokasitbm varchar(50), @vendor_no varchar(20), @no_article varchar(50),
    @profile_center varchar(50), @tgl_awal datetime, @tgl_akhir datetime, @ptp_pbh varchar(50),
    @jarak_prt varchar(50), @cost_scope varchar(50), @cost_element varchar(50), @currency varchar(10),
    @jam varchar(20), @departemen varchar(50), @bisnis_unit varchar(50), @cost_element_category varchar(50),
    @description varchar(200), @keterangan varchar(200), @luas_tbm varchar(50), @kodecustomer varchar(50),
    @jenis_rute varchar(50), @port_loading varchar(100), @perkiraan varchar(10), @ownership varchar(10),
    @balance int, @CBy int
AS
EXEC sp_Save_PTR @no_urut, @koderute, @customer, @kode_pelabuhan, @plant, @port_loc, @kode_gate, @jenis_truk, @namaplant,
    @namapt_sap, @lokasitbm, @vendor_no, @no_article, @profile_center, @tgl_awal, @tgl_akhir, @ptp_pbh, @jarak_prt, @cost_scope,
    @cost_element, @currency, @jam, @departemen, @bisnis_unit, @cost_element_category, @description, @keterangan, @luas_tbm,
    @kodecustomer, @jenis_rute, @port_loading, @perkiraan, @ownership, @balance, 0, @CBy
GO
CREATE PROCEDURE sp_Update_PTR
    @no_urut int, @koderute varchar(50), @customer varchar(100), @kode_pelabuhan int, @plant varchar(50),
    @port_loc varchar(100), @kode_gate varchar(50), @jenis_truk varchar(50), @namaplant varchar(100),
    @namapt_sap varchar(100), @lokasitbm varchar(50), @vendor_no varchar(20), @no_article varchar(50),
    @profile_center varchar(50), @tgl_awal datetime, @tgl_akhir datetime, @ptp_pbh varchar(50),
    @jarak_prt varchar(50), @cost_scope varchar(50), @cost_element varchar(50), @currency varchar(10),
    @jam varchar(20), @departemen varchar(50), @bisnis_unit varchar(50), @cost_element_category varchar(50),
    @description varchar(200), @keterangan varchar(200), @luas_tbm varchar(50), @kodecustomer varchar(50),
    @jenis_rute varchar(50), @port_loading varchar(100), @perkiraan varchar(10), @ownership varchar(10),
    @balance int, @CBy int, @fl bit = 0, @id int
AS
UPDATE sapptr SET no_urut = @no_urut, koderute = @koderute, customer = @customer, kode_pelabuhan = @kode_pelabuhan, plant = @plant,
    port_loc = @port_loc, kode_gate = @kode_gate, jenis_truk = @jenis_truk, namaplant = @namaplant, namapt_sap = @namapt_sap,
    lokasitbm = @lokasitbm, vendor_no = @vendor_no, no_article = @no_article, profile_center = @profile_center, tgl_awal = @tgl_awal,
    tgl_akhir = @tgl_akhir, ptp_pbh = @ptp_pbh, jarak_prt = @jarak_prt, cost_scope = @cost_scope, cost_element = @cost_element,
    currency = @currency, jam = @jam, departemen = @departemen, bisnis_unit = @bisnis_unit, cost_element_category = @cost_element_category,
    description = @description, keterangan = @keterangan, luas_tbm = @luas_tbm, kodecustomer = @kodecustomer, jenis_rute = @jenis_rute,
    port_loading = @port_loading, perkiraan = @perkiraan, ownership = @ownership, balance = @balance, fl = @fl, CBy = @CBy
WHERE id = @id
GO
CREATE PROCEDURE sp_ImportUpdate_PTR
    @no_urut int, @koderute varchar(50), @customer varchar(100), @kode_pelabuhan int, @plant varchar(50),
    @port_loc varchar(100), @kode_gate varchar(50), @jenis_truk varchar(50), @namaplant varchar(100),
    @namapt_sap varchar(100), @lokasitbm varchar(50), @vendor_no varchar(20), @no_article varchar(50),
    @profile_center varchar(50), @tgl_awal datetime, @tgl_akhir datetime, @ptp_pbh varchar(50),
    @jarak_prt varchar(50), @cost_scope varchar(50), @cost_element varchar(50), @currency varchar(10),
    @jam varchar(20), @departemen varchar(50), @bisnis_unit varchar(50), @cost_element_category varchar(50),
    @description varchar(200), @keterangan varchar(200), @luas_tbm varchar(50), @kodecustomer varchar(50),
    @jenis_rute varchar(50), @port_loading varchar(100), @perkiraan varchar(10), @ownership varchar(10),
    @balance int, @CBy int, @id int
AS
EXEC sp_Update_PTR @no_urut, @koderute, @customer, @kode_pelabuhan, @plant, @port_loc, @kode_gate, @jenis_truk, @namaplant,
    @namapt_sap, @lokasitbm, @vendor_no, @no_article, @profile_center, @tgl_awal, @tgl_akhir, @ptp_pbh, @jarak_prt, @cost_scope,
    @cost_element, @currency, @jam, @departemen, @bisnis_unit, @cost_element_category, @description, @keterangan, @luas_tbm,
    @kodecustomer, @jenis_rute, @port_loading, @perkiraan, @ownership, @balance, @CBy, 0, @id
GO
CREATE TABLE mst_pelabuhan (kode_pelabuhan int PRIMARY KEY, nama_pelabuhan varchar(100))
GO
CREATE TABLE mst_ptr (kode_ptr varchar(50) PRIMARY KEY, nama_ptr varchar(100))
GO
CREATE TABLE mst_plant (kode_plant varchar(50) PRIMARY KEY, nama_plant varchar(100), kode_ptr varchar(50))
GO
CREATE TABLE mst_pt (kode_pt varchar(50) PRIMARY KEY, nama_pt varchar(100), kode_ptr varchar(50))
GO
CREATE TABLE ptr_transaksi (id int IDENTITY(1,1) PRIMARY KEY, id_ptr int)
GO
CREATE TABLE ptr_jumlah (id_ptr int, jenis varchar(10), jumlah float)
GO

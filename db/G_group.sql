-- The tables of the screens below (ReportForm14, ReportForm16, ReportForm18, ReportForm19,
-- ReportForm23): only the columns their queries name.

-- ReportForm14: the cost sheets of trips by external trucks, with their delivery notes, vendors,
-- trucks and the payments made against each sheet.
CREATE TABLE tora_eksternal (
    id_tora int NOT NULL PRIMARY KEY,
    no_tora int NULL,
    id_rit int NULL,
    tgl_tora datetime NULL,
    id_vendor int NULL,
    id_do int NULL,
    id_truck int NULL,
    dept_id int NULL,
    id_dept int NULL,
    keterangan nvarchar(200) NULL,
    pokok decimal(18, 2) NULL,
    cash_advance decimal(18, 2) NULL,
    meal decimal(18, 2) NULL,
    labour decimal(18, 2) NULL,
    grandtotal decimal(18, 2) NULL,
    keamanan decimal(18, 2) NULL,
    air decimal(18, 2) NULL,
    flaghapus int NOT NULL DEFAULT 0
)
GO

CREATE TABLE sj (
    id_sj int NOT NULL PRIMARY KEY,
    sj int NULL,
    tgl datetime NULL
)
GO

CREATE TABLE vendor (
    vendor_id int NOT NULL PRIMARY KEY,
    vendor_nama nvarchar(100) NULL
)
GO

CREATE TABLE truck_external (
    truck_id int NOT NULL PRIMARY KEY,
    truck_nomor nvarchar(20) NULL
)
GO

CREATE TABLE bayar_tora (
    id_bayar int IDENTITY(1,1) PRIMARY KEY,
    id_tora int NOT NULL,
    jumlah decimal(18, 2) NOT NULL
)
GO

-- ReportForm23: the employees, and their attendance day by day with every column the report
-- shows or hides ("SELECT * FROM AllFULLTABLEDATA").
CREATE TABLE TBL_EMP (
    EMP_ID int NOT NULL PRIMARY KEY,
    EMP_NAME nvarchar(100) NULL,
    COM_ID int NULL,
    Loginname nvarchar(50) NULL
)
GO

CREATE TABLE AllFULLTABLEDATA (
    ID nvarchar(20) NULL,
    COM_ID int NULL,
    EMP_ID int NULL,
    EMP_NAME nvarchar(100) NULL,
    EMP_CODE nvarchar(20) NULL,
    EMP_DEPT_ID int NULL,
    EMP_JOB_ID int NULL,
    EMP_SEX nvarchar(10) NULL,
    EMP_BIRTH datetime NULL,
    EMP_NATION nvarchar(50) NULL,
    EMP_MARITAL nvarchar(20) NULL,
    EMP_CARD nvarchar(50) NULL,
    EMP_MOBILE nvarchar(50) NULL,
    EMP_TEL nvarchar(50) NULL,
    EMP_MAIL nvarchar(100) NULL,
    EMP_ADD nvarchar(200) NULL,
    EMP_START datetime NULL,
    EMP_END datetime NULL,
    EMP_SALARY float NULL,
    EMP_BANK nvarchar(50) NULL,
    EMP_ACCOUNT nvarchar(50) NULL,
    EMP_QUAL nvarchar(50) NULL,
    EMP_NOTES nvarchar(200) NULL,
    EMP_PHOTO varbinary(max) NULL,
    EMP_STATUS nvarchar(20) NULL,
    BLOOD_TYPE nvarchar(10) NULL,
    GET_BLOOD nvarchar(10) NULL,
    DEPT_ID int NULL,
    DEPT_NAME nvarchar(100) NULL,
    JOB_ID int NULL,
    JOB_NAME nvarchar(100) NULL,
    USER_ID int NULL,
    ENTRY_DATE datetime NULL,
    UPDATE_DATE datetime NULL,
    PERIOD nvarchar(20) NULL,
    DATEM datetime NULL,
    DAY_NAME nvarchar(20) NULL,
    HOLIDAY int NULL,
    SHIFT_ID int NULL,
    SHIFT_NAME nvarchar(50) NULL,
    SHIFT_IN nvarchar(10) NULL,
    SHIFT_OUT nvarchar(10) NULL,
    SHIFT_GRACE int NULL,
    SHIFT_LATE int NULL,
    SHIFT_EARLY int NULL,
    SHIFT_IO_ST nvarchar(10) NULL,
    SHIFT_IO_END nvarchar(10) NULL,
    T_IN nvarchar(10) NULL,
    T_OUT nvarchar(10) NULL,
    T_IN_ST nvarchar(10) NULL,
    T_IN_END nvarchar(10) NULL,
    T_OUT_ST nvarchar(10) NULL,
    T_OUT_END nvarchar(10) NULL,
    IN_DEVICE nvarchar(20) NULL,
    OUT_DEVICE nvarchar(20) NULL,
    ATTEND_STATS nvarchar(10) NULL,
    TOTAL_HOURS float NULL,
    NET_HOURS float NULL,
    OVER_TIME float NULL,
    LATE_MINUTES float NULL,
    EARLY_MINUTES float NULL,
    MINUTS_FIRE float NULL,
    ABSENT_DAYS float NULL,
    WORK_DAYS float NULL,
    COUNTS float NULL,
    DEDUCTION float NULL,
    DEDUCTION_H float NULL
)
GO

-- ReportForm16: the saved snapshot queries of the worksheets and the settings of their columns.
-- A query (site 'WORKSHEET') holds ",')" where the chosen columns go; the rows under it
-- (ParentPK) give each result column's caption, alignment, format and total.
CREATE TABLE FieldList (
    PK int NOT NULL PRIMARY KEY,
    FIELD nvarchar(100) NULL,
    QUERY nvarchar(2000) NULL,
    ORDERBY nvarchar(200) NULL,
    site nvarchar(50) NULL,
    ParentPK int NULL,
    VISIBLE bit NOT NULL DEFAULT 0,
    FIELDNAME nvarchar(100) NULL,
    CAPTION nvarchar(100) NULL,
    ALIGN nvarchar(10) NOT NULL DEFAULT '',
    FORMAT nvarchar(50) NOT NULL DEFAULT '',
    TOTAL nvarchar(1) NOT NULL DEFAULT '',
    OPERATOR nvarchar(50) NULL
)
GO

-- The customs-clearing worksheets (B/E = bill of entry) the snapshot queries read and filter.
CREATE TABLE WORKSHEET (
    SERIAL nvarchar(20) NOT NULL PRIMARY KEY,
    COMPANY int NULL,
    COMPANYCODE nvarchar(20) NULL,
    CUSTOMER nvarchar(100) NULL,
    BILLTO nvarchar(100) NULL,
    EN_NO nvarchar(50) NULL,
    TXTYPINVENTRY nvarchar(50) NULL,
    BETO float NULL,
    STARTED datetime NULL,
    AMOUNT float NULL
)
GO

-- ReportForm18: the dispatches of customer orders, with the order, the client, the web user who
-- placed it, the places of its tools and the company.
CREATE TABLE Zentaza_Salidas (
    Ref_DocumentoSalida int NOT NULL PRIMARY KEY,
    Ref_GuiaSalida int NULL,
    AuxPedido int NULL,
    Id_Empresa int NULL,
    Ref_FechaSalida datetime NULL
)
GO

CREATE TABLE Empresas_Clientes (
    Coddelcliente int NOT NULL,
    Id_Empresa int NOT NULL,
    RazonSocial nvarchar(100) NULL
)
GO

CREATE TABLE Zentaza_Pedidos (
    Id_Pedidos int NOT NULL PRIMARY KEY,
    Id_Empresa2 int NULL,
    Usuario int NULL,
    herramientasid int NULL,
    Hoja_Ruta nvarchar(20) NULL,
    ubicacion nvarchar(100) NULL,
    Estado nvarchar(20) NULL,
    Peso float NULL,
    Volumen float NULL,
    Cantidad float NULL,
    TotalBultos float NULL,
    Base_imponible float NULL,
    Dto1 float NULL
)
GO

CREATE TABLE Fennelix_UsuariosWeb (
    Id_Usuario int NOT NULL PRIMARY KEY,
    Id_Empresa int NULL
)
GO

CREATE TABLE Ubicaciones (
    Id_Herramienta int NOT NULL,
    Id_Ubicacion int NOT NULL,
    Ubicacion nvarchar(100) NULL
)
GO

CREATE TABLE empresas (
    id_empresa int NOT NULL PRIMARY KEY,
    abreviatura nvarchar(20) NULL
)
GO

-- ReportForm19: the cash book's account groups, their accounts and the cash entries of each
-- account (no_urut); opening sums read the same table in the database the role names.
CREATE TABLE ms_kelompok_akun (
    id int NOT NULL PRIMARY KEY,
    kode nvarchar(20) NULL,
    nama nvarchar(100) NULL,
    kelompok nvarchar(50) NULL,
    tanggal datetime NULL
)
GO

CREATE TABLE ms_akun (
    id int NOT NULL PRIMARY KEY,
    id_perusahaan int NOT NULL,
    id_kelompok int NOT NULL,
    no_urut int NOT NULL,
    kode nvarchar(20) NULL,
    nama nvarchar(100) NULL,
    tanggal datetime NULL,
    jam nvarchar(8) NULL
)
GO

CREATE TABLE tb_kas (
    id_kas int IDENTITY(1,1) PRIMARY KEY,
    id_perusahaan int NOT NULL,
    id_kelompok int NOT NULL,
    no_urut int NOT NULL,
    tanggal datetime NOT NULL,
    masuk decimal(18, 2) NOT NULL DEFAULT 0,
    keluar decimal(18, 2) NOT NULL DEFAULT 0
)
GO

-- One account's cash in and out before the period (awal_) and within it.
CREATE PROCEDURE sp_saldo_akun
    @id_perusahaan int,
    @id_akun int,
    @tanggal_awal varchar(10),
    @tanggal varchar(10),
    @id_role int
AS
SELECT ISNULL(SUM(CASE WHEN k.tanggal < @tanggal_awal THEN k.masuk ELSE 0 END), 0) AS awal_masuk,
    ISNULL(SUM(CASE WHEN k.tanggal < @tanggal_awal THEN k.keluar ELSE 0 END), 0) AS awal_keluar,
    ISNULL(SUM(CASE WHEN k.tanggal >= @tanggal_awal AND k.tanggal <= @tanggal THEN k.masuk ELSE 0 END), 0) AS masuk,
    ISNULL(SUM(CASE WHEN k.tanggal >= @tanggal_awal AND k.tanggal <= @tanggal THEN k.keluar ELSE 0 END), 0) AS keluar
FROM ms_akun a
INNER JOIN tb_kas k ON k.id_perusahaan = a.id_perusahaan AND k.no_urut = a.no_urut
WHERE a.id = @id_akun AND a.id_perusahaan = @id_perusahaan
GO

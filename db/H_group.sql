-- The tables and procedures of the screens below (ReportForm8, ReportForm9, RptPrintingSale_History,
-- SalesPivotForm, SearchForm, ...). The procedures' bodies are not in the repository: each returns
-- the columns its screen reads, in the order the screen copies them.

-- ReportForm9: the goods issues its pivot shows ("select * from daruiden", copied by position).
CREATE TABLE daruiden (
    NGAY_N_X datetime,
    THANG int,
    NGAY int,
    NAME nvarchar(100),
    TENLOAIHANG nvarchar(100),
    MA_LOAI_HANG nvarchar(20),
    PHANLOAI nvarchar(50),
    Ma_DV nvarchar(20),
    MABAOBI nvarchar(20),
    TENGOI nvarchar(100),
    MA_NCC nvarchar(20),
    SLDN float,
    ma_sanpham nvarchar(20)
)
GO

-- SalesPivotForm: sales by customer, SP_DOANHSO <from>,<to> (copied by position).
CREATE TABLE DoanhSo (
    MaKH nvarchar(20),
    TenKH nvarchar(100),
    Ngay_DoanhSo datetime,
    Ngay_ChiPhi datetime,
    Ngay_CongNo datetime,
    LoaiKhachHang nvarchar(50),
    MySub nvarchar(50),
    DoanhSo float
)
GO
CREATE PROCEDURE SP_DOANHSO
    @TuNgay datetime,
    @DenNgay datetime
AS
SELECT MaKH, TenKH, Ngay_DoanhSo, Ngay_ChiPhi, Ngay_CongNo, LoaiKhachHang, MySub, DoanhSo
FROM DoanhSo
WHERE Ngay_DoanhSo >= @TuNgay AND Ngay_DoanhSo <= @DenNgay
GO

-- ReportForm8: the vehicles' diary (exactly three columns, the third the fuel a vehicle starts
-- with), the fuel filled by kind and the fuel used, each by vehicle over a date range.
CREATE TABLE FuelDiary (
    VehicleCode nvarchar(20),
    DiaryDate datetime,
    OpeningFuel float
)
GO
CREATE TABLE FuelFill (
    VehicleCode nvarchar(20),
    FillDate datetime,
    Afternoon float,
    OrderCodeName float,
    DelayTime float
)
GO
CREATE TABLE FuelUse (
    VehicleCode nvarchar(20),
    UseDate datetime,
    UsedFuel float
)
GO
CREATE PROCEDURE spGetDiary
    @FromDate datetime,
    @ToDate datetime,
    @VehicleCode nvarchar(20)
AS
SELECT VehicleCode, DiaryDate, OpeningFuel
FROM FuelDiary
WHERE DiaryDate >= @FromDate AND DiaryDate <= @ToDate AND (@VehicleCode = '' OR VehicleCode = @VehicleCode)
ORDER BY VehicleCode, DiaryDate
GO
-- LateTime, EndTime and FinalTime are the columns ReportForm8 works out for each row.
CREATE PROCEDURE spGetFuelSummary
    @FromDate datetime,
    @ToDate datetime
AS
SELECT VehicleCode, SUM(Afternoon) AS Afternoon, SUM(OrderCodeName) AS OrderCodeName, SUM(DelayTime) AS DelayTime,
    CAST(NULL AS float) AS LateTime, CAST(NULL AS float) AS EndTime, CAST(NULL AS float) AS FinalTime
FROM FuelFill
WHERE FillDate >= @FromDate AND FillDate <= @ToDate
GROUP BY VehicleCode
GO
CREATE PROCEDURE spGetFuelDetail
    @FromDate datetime,
    @ToDate datetime
AS
SELECT VehicleCode, SUM(UsedFuel) AS UsedFuel
FROM FuelUse
WHERE UseDate >= @FromDate AND UseDate <= @ToDate
GROUP BY VehicleCode
GO

-- RptPrintingSale_History: the print history it lists, and TRPRDTIN, which takes each listed row
-- (TransID, Order) for export and records it in TRPRDTIN_Export.
CREATE TABLE TRPRDTIN (
    STT int,
    Name nvarchar(100),
    Description nvarchar(100),
    EmpCode nvarchar(50),
    TransID nvarchar(50),
    [Order] int
)
GO
CREATE TABLE TRPRDTIN_Export (
    TransID nvarchar(50),
    [Order] int,
    ExportedOn datetime DEFAULT GETDATE()
)
GO
CREATE PROCEDURE spc_TRPRDTIN_Get
AS
SELECT STT, Name, Description, EmpCode, TransID, [Order] FROM TRPRDTIN ORDER BY STT
GO
CREATE PROCEDURE TRPRDTIN
    @TransID nvarchar(50),
    @Order int
AS
INSERT INTO TRPRDTIN_Export (TransID, [Order]) VALUES (@TransID, @Order)
GO

-- SearchForm: the delivery requests it searches and the customers of its customer list.
CREATE TABLE rpDelivery (
    RequestID int IDENTITY(1,1) PRIMARY KEY,
    RequestDeliveryID nvarchar(17),
    ConfirmedOn datetime,
    CustomerName nvarchar(100),
    CustomerID nvarchar(20),
    ShipmentCapacity float,
    TransportMode nvarchar(50),
    OrderNo nvarchar(50),
    MoveDate datetime,
    ProductionDate datetime,
    [Version] int,
    ETA datetime,
    Plateno nvarchar(20),
    DriverName nvarchar(100),
    VehicleType nvarchar(20),
    WarehouseName nvarchar(100),
    SystemID int,
    CategoryName nvarchar(50)
)
GO
CREATE TABLE OrtherCompany (
    CustomerName nvarchar(100),
    CustomerID nvarchar(20),
    SystemID int,
    Group_CategoryID nvarchar(50)
)
GO

-- ReportSelectionForm: the warehouse groups, the products and the products of each group.
CREATE TABLE NhomKho (
    nkId int IDENTITY(1,1) PRIMARY KEY,
    nkName nvarchar(100),
    amThuMat int DEFAULT 0
)
GO
CREATE TABLE Product (
    propid int IDENTITY(1,1) PRIMARY KEY,
    proRelease nvarchar(20),
    amThuMat int DEFAULT 0,
    proOpen int DEFAULT 0,
    nameSearch nvarchar(200),
    proNameVi nvarchar(200),
    proNote nvarchar(200),
    proPrice float,
    phieuNum float,
    phieXuatDonGiaVND float,
    Name nvarchar(100) -- EntryForm6's product lookup
)
GO
CREATE TABLE NhomKhoLKNhomHang (
    nklknhPro int,
    nklknhkho int
)
GO

-- ReportForm7: the accommodation rows of each hotel.
CREATE TABLE HotelAccommodations (
    ID int IDENTITY(1,1) PRIMARY KEY,
    idHotel int,
    idTypeAccommodation int,
    idParameterOfHotelAccommodatons int,
    Name nvarchar(100),
    FromDate datetime,
    ToDate datetime,
    Unit nvarchar(50),
    PCGID nvarchar(50)
)
GO

-- Transport_Information: the transport master codes, the companies, the transport places that
-- refer to a code, the codes registered with F2 and the lookup lists drawn from them.
CREATE TABLE T_Master_Detail (
    Master_Detail_PK int IDENTITY(1,1) PRIMARY KEY,
    [No.] int,
    Master_Detail_No int,
    Master_Detail_Code nvarchar(50),
    Master_Detail_SN nvarchar(50),
    Master_Detail_MH int,
    Master_Detail_RM nvarchar(100),
    Master_Detail_LUD nvarchar(50),
    Master_Detail_Name nvarchar(100),
    Master_Detail_Oname nvarchar(100),
    Master_Detail_Kini_name nvarchar(100),
    Master_Detail_Remark nvarchar(200),
    Master_Detail_BC nvarchar(50),
    Master_Detail_AC nvarchar(50),
    Master_Detail_PC nvarchar(50),
    Master_Detail_UC nvarchar(50),
    CR_DT datetime,
    UP_DT datetime,
    Creator nvarchar(50),
    Updator nvarchar(50),
    Owner_C nvarchar(50),
    ASS_TR nvarchar(50),
    PGM_NO nvarchar(50),
    Update_Nbr nvarchar(50),
    Update_I_O nvarchar(50),
    Language_CD nvarchar(50),
    Data_Match_Ctl nvarchar(50),
    Master_Detail_ED1 nvarchar(100),
    Master_Detail_ED2 nvarchar(100),
    Master_Detail_ED3 nvarchar(100),
    Master_Detail_ED4 nvarchar(100),
    Master_Detail_ED5 nvarchar(100),
    Master_Detail_ED6 nvarchar(100),
    Master_Detail_ED7 nvarchar(100),
    Master_Detail_ED8 nvarchar(100),
    Master_Detail_EN1 int,
    Master_Detail_EN2 int,
    Master_Detail_EB1 bit
)
GO
CREATE TABLE T_Company (
    Company_Type int,
    Company_Name nvarchar(100)
)
GO
CREATE TABLE T_Transport_Place (
    Transport_Place_PK int IDENTITY(1,1) PRIMARY KEY,
    Master_Detail_FK int
)
GO
CREATE TABLE T_Code_Master (
    Code_Type nvarchar(100),
    Code_Name nvarchar(200)
)
GO
-- The name comes first: a lookup dialog hands back the first column of the row picked.
CREATE VIEW V_Lookup AS
SELECT Code_Name, Code_Type AS Lookup_Type FROM T_Code_Master
GO
CREATE SCHEMA MD
GO
CREATE PROCEDURE [MD].[T_Master_Detail_Save]
    @Master_Detail_No int, @Master_Detail_Code nvarchar(50), @Master_Detail_SN nvarchar(50), @Master_Detail_MH int,
    @Master_Detail_RM nvarchar(100), @Master_Detail_LUD nvarchar(50), @Master_Detail_Name nvarchar(100),
    @Master_Detail_Oname nvarchar(100), @Master_Detail_Kini_name nvarchar(100), @Master_Detail_Remark nvarchar(200),
    @Master_Detail_BC nvarchar(50), @Master_Detail_AC nvarchar(50), @Master_Detail_PC nvarchar(50), @Master_Detail_UC nvarchar(50),
    @CR_DT datetime, @UP_DT datetime, @Creator nvarchar(50), @Updator nvarchar(50), @Owner_C nvarchar(50), @ASS_TR nvarchar(50),
    @PGM_NO nvarchar(50), @Update_Nbr nvarchar(50), @Update_I_O nvarchar(50), @Language_CD nvarchar(50), @Data_Match_Ctl nvarchar(50),
    @Master_Detail_ED1 nvarchar(100), @Master_Detail_ED2 nvarchar(100), @Master_Detail_ED3 nvarchar(100), @Master_Detail_ED4 nvarchar(100),
    @Master_Detail_ED5 nvarchar(100), @Master_Detail_ED6 nvarchar(100), @Master_Detail_ED7 nvarchar(100), @Master_Detail_ED8 nvarchar(100),
    @Master_Detail_EN1 int, @Master_Detail_EB1 bit, @Master_Detail_EN2 int
AS
INSERT INTO T_Master_Detail (Master_Detail_No, Master_Detail_Code, Master_Detail_SN, Master_Detail_MH, Master_Detail_RM, Master_Detail_LUD,
    Master_Detail_Name, Master_Detail_Oname, Master_Detail_Kini_name, Master_Detail_Remark, Master_Detail_BC, Master_Detail_AC,
    Master_Detail_PC, Master_Detail_UC, CR_DT, UP_DT, Creator, Updator, Owner_C, ASS_TR, PGM_NO, Update_Nbr, Update_I_O, Language_CD,
    Data_Match_Ctl, Master_Detail_ED1, Master_Detail_ED2, Master_Detail_ED3, Master_Detail_ED4, Master_Detail_ED5, Master_Detail_ED6,
    Master_Detail_ED7, Master_Detail_ED8, Master_Detail_EN1, Master_Detail_EN2, Master_Detail_EB1)
VALUES (@Master_Detail_No, @Master_Detail_Code, @Master_Detail_SN, @Master_Detail_MH, @Master_Detail_RM, @Master_Detail_LUD,
    @Master_Detail_Name, @Master_Detail_Oname, @Master_Detail_Kini_name, @Master_Detail_Remark, @Master_Detail_BC, @Master_Detail_AC,
    @Master_Detail_PC, @Master_Detail_UC, @CR_DT, @UP_DT, @Creator, @Updator, @Owner_C, @ASS_TR, @PGM_NO, @Update_Nbr, @Update_I_O, @Language_CD,
    @Data_Match_Ctl, @Master_Detail_ED1, @Master_Detail_ED2, @Master_Detail_ED3, @Master_Detail_ED4, @Master_Detail_ED5, @Master_Detail_ED6,
    @Master_Detail_ED7, @Master_Detail_ED8, @Master_Detail_EN1, @Master_Detail_EN2, @Master_Detail_EB1)
GO
CREATE PROCEDURE [MD].[T_Master_Detail_Update_Private]
    @Master_Detail_No int, @Master_Detail_Code nvarchar(50), @Master_Detail_SN nvarchar(50), @Master_Detail_MH int,
    @Master_Detail_RM nvarchar(100), @Master_Detail_LUD nvarchar(50), @Master_Detail_Name nvarchar(100),
    @Master_Detail_Oname nvarchar(100), @Master_Detail_Kini_name nvarchar(100), @Master_Detail_Remark nvarchar(200),
    @Master_Detail_BC nvarchar(50), @Master_Detail_AC nvarchar(50), @Master_Detail_PC nvarchar(50), @Master_Detail_UC nvarchar(50),
    @CR_DT datetime, @UP_DT datetime, @Creator nvarchar(50), @Updator nvarchar(50), @Owner_C nvarchar(50), @ASS_TR nvarchar(50),
    @PGM_NO nvarchar(50), @Update_Nbr nvarchar(50), @Update_I_O nvarchar(50), @Language_CD nvarchar(50), @Data_Match_Ctl nvarchar(50),
    @Master_Detail_ED1 nvarchar(100), @Master_Detail_ED2 nvarchar(100), @Master_Detail_ED3 nvarchar(100), @Master_Detail_ED4 nvarchar(100),
    @Master_Detail_ED5 nvarchar(100), @Master_Detail_ED6 nvarchar(100), @Master_Detail_ED7 nvarchar(100), @Master_Detail_ED8 nvarchar(100),
    @Master_Detail_EN1 int, @Master_Detail_EN2 int, @Master_Detail_EB1 bit, @Master_Detail_PK int
AS
UPDATE T_Master_Detail SET Master_Detail_No = @Master_Detail_No, Master_Detail_Code = @Master_Detail_Code, Master_Detail_SN = @Master_Detail_SN,
    Master_Detail_MH = @Master_Detail_MH, Master_Detail_RM = @Master_Detail_RM, Master_Detail_LUD = @Master_Detail_LUD,
    Master_Detail_Name = @Master_Detail_Name, Master_Detail_Oname = @Master_Detail_Oname, Master_Detail_Kini_name = @Master_Detail_Kini_name,
    Master_Detail_Remark = @Master_Detail_Remark, Master_Detail_BC = @Master_Detail_BC, Master_Detail_AC = @Master_Detail_AC,
    Master_Detail_PC = @Master_Detail_PC, Master_Detail_UC = @Master_Detail_UC, CR_DT = @CR_DT, UP_DT = @UP_DT, Creator = @Creator,
    Updator = @Updator, Owner_C = @Owner_C, ASS_TR = @ASS_TR, PGM_NO = @PGM_NO, Update_Nbr = @Update_Nbr, Update_I_O = @Update_I_O,
    Language_CD = @Language_CD, Data_Match_Ctl = @Data_Match_Ctl, Master_Detail_ED1 = @Master_Detail_ED1, Master_Detail_ED2 = @Master_Detail_ED2,
    Master_Detail_ED3 = @Master_Detail_ED3, Master_Detail_ED4 = @Master_Detail_ED4, Master_Detail_ED5 = @Master_Detail_ED5,
    Master_Detail_ED6 = @Master_Detail_ED6, Master_Detail_ED7 = @Master_Detail_ED7, Master_Detail_ED8 = @Master_Detail_ED8,
    Master_Detail_EN1 = @Master_Detail_EN1, Master_Detail_EN2 = @Master_Detail_EN2, Master_Detail_EB1 = @Master_Detail_EB1
WHERE Master_Detail_PK = @Master_Detail_PK
GO

-- The tables and procedures of the group H screens (ReportForm8, ReportForm9, RptPrintingSale_History,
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

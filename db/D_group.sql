-- Tables and procedures of group D's screens (MainForm, PageEditorForm2, ProductEntryForm, ...).

-- PageEditorForm2: the exchange rates, one row per currency (MaNgoaiTe) and rate date (NgayCapID).
-- The first commit calls the list and the rates by one name, spd_Core_CurrencyRate: the screen
-- runs it as a procedure (the rate dates, the duplicate check) and reads and updates it as a
-- table. SQL Server keeps one object per name, so there only one of the two can stand; the SQL
-- Server stand-in holds procedures apart from tables and runs both.
CREATE TABLE spd_Core_CurrencyRate (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NgayCapID nvarchar(50),
    NgayUpdate nvarchar(50),
    MaNgoaiTe nvarchar(20),
    TyGiaBan nvarchar(50),
    TyGiaMua nvarchar(50),
    CorporationID int,
    UserID int,
    Active bit DEFAULT 1
)
GO
-- With no argument: the rate dates. With arguments: the code of an active rate of the date that
-- is not the rate being edited, if one has the code. The screen sends (code, date) for a new
-- rate and (rate id, code, date) for an edited one.
CREATE PROCEDURE spd_Core_CurrencyRate
    @p1 nvarchar(50) = NULL, @p2 nvarchar(50) = NULL, @p3 nvarchar(50) = NULL
AS
IF @p1 IS NULL
    SELECT NgayCapID AS ID, NgayCapID, MAX(NgayUpdate) AS NgayUpdate, COUNT(*) AS Rates
    FROM spd_Core_CurrencyRate GROUP BY NgayCapID ORDER BY NgayCapID
ELSE IF @p3 IS NULL
    SELECT TOP 1 MaNgoaiTe FROM spd_Core_CurrencyRate WHERE Active = 1 AND MaNgoaiTe = @p1 AND NgayCapID = @p2
ELSE
    SELECT TOP 1 MaNgoaiTe FROM spd_Core_CurrencyRate WHERE Active = 1 AND MaNgoaiTe = @p2 AND NgayCapID = @p3 AND ID <> @p1
GO
CREATE PROCEDURE spd_Core_Insert_CurrencyRate
    @NgayUpdate nvarchar(50), @MaNgoaiTe nvarchar(20), @TyGiaBan nvarchar(50), @TyGiaMua nvarchar(50),
    @CorporationID int, @UserID int, @Active bit
AS
INSERT INTO spd_Core_CurrencyRate (NgayCapID, NgayUpdate, MaNgoaiTe, TyGiaBan, TyGiaMua, CorporationID, UserID, Active)
VALUES (@NgayUpdate, @NgayUpdate, @MaNgoaiTe, @TyGiaBan, @TyGiaMua, @CorporationID, @UserID, @Active)
GO
CREATE PROCEDURE spd_Core_Update_CurrencyRate
    @NgayUpdate nvarchar(50), @MaNgoaiTe nvarchar(20), @TyGiaBan nvarchar(50), @TyGiaMua nvarchar(50),
    @CorporationID int, @UserID int, @Active bit, @ID int
AS
UPDATE spd_Core_CurrencyRate SET NgayUpdate = @NgayUpdate, MaNgoaiTe = @MaNgoaiTe, TyGiaBan = @TyGiaBan,
    TyGiaMua = @TyGiaMua, CorporationID = @CorporationID, UserID = @UserID, Active = @Active
WHERE ID = @ID
GO

-- PivotReportForm: the changes of the orders' states, which the pivot counts by way and state.
-- The screen reads them through the inline function for one kind of change ('dellevery'), by date.
CREATE SCHEMA solnevo_betaV3
GO
CREATE TABLE OrderHistoryChange (
    oName nvarchar(100),
    TrackingCode nvarchar(50),
    WayName nvarchar(100),
    LastStateId int,
    WayId int,
    oId int,
    LastStateName nvarchar(100),
    Date date,
    Kind nvarchar(50)
)
GO
CREATE FUNCTION solnevo_betaV3.ListOrder_History_Change_Hidden (@Kind nvarchar(50))
RETURNS TABLE
AS
RETURN SELECT oName, TrackingCode, WayName, LastStateId, WayId, oId, LastStateName, Date
FROM OrderHistoryChange WHERE Kind = @Kind
GO

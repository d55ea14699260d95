-- The tables and procedures of the group F screens (RecordsForm2, RecordGridForm, RecordsForm3,
-- RecordManagerForm, ...): only the columns their queries name.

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

-- The tables and procedures of the group E screens (RecordEditorForm*, RecordEntryForm*): only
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

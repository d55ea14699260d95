-- The tables and procedures of the screens below whose SQL is in plain view. The procedures'
-- bodies are not in the repository: each returns the columns its screen reads and stores the
-- values its screen sends, in the plainest form.

-- DateLookupForm: the buyers its lookup lists.
CREATE TABLE Cust (
    Cust_ID int,
    Cust_Name nvarchar(100)
)
GO

-- DocumentEntryForm: the lookups of its two modes (select * ... order by the key).
CREATE TABLE tbsid (
    Csid int,
    Kode nvarchar(20),
    Nama nvarchar(100),
    Jenis nvarchar(50)
)
GO
CREATE TABLE tbhead (
    Chead int,
    Nama nvarchar(20),
    Uraian nvarchar(100)
)
GO
CREATE TABLE tbVia (
    Cvia int,
    Kode nvarchar(20),
    Nama nvarchar(100),
    Uraian nvarchar(100)
)
GO
CREATE TABLE tbMBid (
    Cmbid int,
    Kode nvarchar(20),
    Nama nvarchar(20),
    Jenis nvarchar(50),
    Uraian nvarchar(100)
)
GO

-- DocumentEntryForm: a transaction (aid, the record its caller chose) under its summary (aref),
-- with the panel values backHADD saves and the totals the form writes back.
CREATE TABLE trheader (
    aid int,
    aref int,
    Nama nvarchar(100),
    NoTr nvarchar(30),
    Tgl datetime,
    Colj1 nvarchar(30),
    Ket nvarchar(200),
    TotalBayar float DEFAULT 0,
    PphBayar float DEFAULT 0,
    SubBayar float DEFAULT 0,
    PpnBayar float DEFAULT 0,
    DibayarBayar float DEFAULT 0,
    Colab float DEFAULT 0,
    SisaBayar float DEFAULT 0,
    Colw5 nvarchar(200) DEFAULT '',
    TotalBeban float DEFAULT 0,
    PphBeban float DEFAULT 0,
    SubBeban float DEFAULT 0,
    PpnBeban float DEFAULT 0,
    DibayarBeban float DEFAULT 0,
    GrandBeban float DEFAULT 0,
    SisaBeban float DEFAULT 0,
    TotalDpp float DEFAULT 0,
    TotalPph float DEFAULT 0,
    TotalPpn float DEFAULT 0,
    TotalPotong float DEFAULT 0,
    TglEntry datetime,
    atotal float DEFAULT 0,
    abeban float DEFAULT 0,
    abayar float DEFAULT 0,
    auser int
)
GO
CREATE PROCEDURE sp_vtrheader
    @aref int
AS
SELECT Nama, NoTr, Tgl, Colj1, Ket, TotalBayar, PphBayar, SubBayar, PpnBayar, DibayarBayar, Colab,
       SisaBayar, Colw5, TotalBeban, PphBeban, SubBeban, PpnBeban, DibayarBeban, GrandBeban, SisaBeban
FROM trheader
WHERE aref = @aref
GO
CREATE PROCEDURE backHADD
    @aidh int, @ah2 float, @ah3 float, @ah4 float, @ah5 float, @ah6 float, @ah7 float, @ah8 float,
    @ah9 float, @ah10 float, @ah11 float, @ah12 float, @ah13 varchar(200), @ah14 float, @ah15 float,
    @ah16 float, @ah17 float, @ah18 float, @ah19 int, @ah20 datetime, @ah21 datetime, @ah22 int
AS
UPDATE trheader
SET TotalBayar = @ah2, TotalBeban = @ah3, SubBayar = @ah4, SubBeban = @ah5, Colab = @ah6,
    GrandBeban = @ah7, DibayarBayar = @ah8, SisaBayar = @ah9, DibayarBeban = @ah10, SisaBeban = @ah11,
    TotalDpp = @ah12, TotalPph = @ah14, TotalPpn = @ah15, TotalPotong = @ah16, auser = @ah19,
    Tgl = @ah20, TglEntry = @ah21, aref = @ah22
WHERE aid = @aidh
GO

-- DocumentEntryForm: the lines of a transaction, as btha_vtransl gives them and btSaverevh saves
-- them (a line with IdDetail 0 is new; the form's trailing blank line has no NoBukti).
CREATE TABLE trdetail (
    IdDetail int IDENTITY(1,1),
    aidh int,
    Kurs int DEFAULT 0,
    NoBukti nvarchar(50) DEFAULT '',
    Cole1 float DEFAULT 1,
    Tgl datetime,
    Colw3 float DEFAULT 0,
    Colu3 float DEFAULT 0,
    Colw4 float DEFAULT 0,
    Colw1 float DEFAULT 0,
    Colu4 float DEFAULT 0,
    Col12 float DEFAULT 0,
    Cola2 float DEFAULT 0,
    Colz1 nvarchar(50) DEFAULT '',
    Colt1 nvarchar(100) DEFAULT '',
    Colx1 datetime,
    Colc2 float DEFAULT 0,
    Ck_reimbhead nvarchar(50) DEFAULT '',
    Colx4 float DEFAULT 0,
    Colz2 nvarchar(50) DEFAULT '',
    Colv3 nvarchar(50) DEFAULT '',
    Colv4 float DEFAULT 0,
    Colu5 nvarchar(50) DEFAULT '',
    Colu6 float DEFAULT 0,
    Coly1 nvarchar(50) DEFAULT '',
    Colv2 float DEFAULT 0,
    Colw2 float DEFAULT 0,
    Colx2 float DEFAULT 0,
    Coly4 float DEFAULT 0,
    Colx3 float DEFAULT 0,
    Coly3 float DEFAULT 0,
    Colz3 float DEFAULT 0,
    Col2_bt int DEFAULT 0,
    Cole3 float DEFAULT 0,
    Colz4 float DEFAULT 0,
    Colg1 float DEFAULT 0,
    Colj1 float DEFAULT 0,
    Coly2 float DEFAULT 0,
    Colv1 float DEFAULT 0,
    Colc1 datetime,
    Colv5 nvarchar(50) DEFAULT '',
    Colv6 nvarchar(50) DEFAULT ''
)
GO
CREATE PROCEDURE btha_vtransl
    @aidh int
AS
SELECT Kurs, IdDetail, NoBukti, Cole1, Tgl, Colw3, Colu3, Colw4, Colw1, Colu4, Col12, Cola2, Colz1,
       Colt1, Colx1, Colc2, Ck_reimbhead, Colx4, Colz2, Colv3, Colv4, Colu5, Colu6, Coly1, Colv2,
       Colw2, Colx2, Coly4, Colx3, Coly3, Colz3, Col2_bt, Cole3, Colz4, Colg1, Colj1, Coly2, Colv1,
       Colv5, Colv6
FROM trdetail
WHERE aidh = @aidh
ORDER BY IdDetail
GO
CREATE PROCEDURE btSaverevh
    @aidh int, @ad2 varchar(50), @ad3 float, @ad4 varchar(50), @ad5 float, @ad6 float, @ad7 float,
    @ad8 float, @ad9 float, @ad10 float, @ad11 float, @ad12 varchar(50), @ad13 varchar(100),
    @ad14 datetime, @ad15 varchar(50), @ad16 datetime, @ad17 varchar(50), @ad18 varchar(50),
    @ad19 varchar(50), @ad20 varchar(50), @ad21 varchar(50), @ad22 varchar(50), @ad23 float,
    @ad24 float, @ad25 float, @ad26 float, @ad27 float, @ad28 float, @ad29 float, @ad30 float,
    @ad31 float, @ad32 float, @ad33 datetime, @ad34 int, @ad35 float, @ad36 float, @ad37 float,
    @ad38 float, @ad39 float, @ad40 varchar(50), @ad41 varchar(50), @ad42 float, @ad43 float,
    @ad44 int
AS
IF @ad44 = 0
BEGIN
    IF @ad2 <> ''
        INSERT INTO trdetail (aidh, NoBukti, Cole1, Colz1, Colv2, Colu3, Colz3, Colu4, Cola2, Colc2,
            Colt1, Colx1, Ck_reimbhead, Tgl, Colv3, Colz2, Colu5, Colu6, Coly1, Colw2, Colx2, Coly3,
            Colv1, Colc1, Col2_bt, Cole3, Colx3, Colg1, Colv5, Colv6, Coly2)
        VALUES (@aidh, @ad2, @ad3, @ad4, @ad5, @ad6, @ad8, @ad9, @ad11, @ad43, @ad13, @ad14, @ad15,
            @ad16, @ad18, @ad19, @ad20, @ad21, @ad22, @ad24, @ad26, @ad28, @ad30, @ad33, @ad34,
            @ad35, @ad38, @ad39, @ad40, @ad41, @ad42)
END
ELSE
    UPDATE trdetail
    SET NoBukti = @ad2, Cole1 = @ad3, Colz1 = @ad4, Colv2 = @ad5, Colu3 = @ad6, Colz3 = @ad8,
        Colu4 = @ad9, Cola2 = @ad11, Colc2 = @ad43, Colt1 = @ad13, Colx1 = @ad14,
        Ck_reimbhead = @ad15, Tgl = @ad16, Colv3 = @ad18, Colz2 = @ad19, Colu5 = @ad20,
        Colu6 = @ad21, Coly1 = @ad22, Colw2 = @ad24, Colx2 = @ad26, Coly3 = @ad28, Colv1 = @ad30,
        Colc1 = @ad33, Col2_bt = @ad34, Cole3 = @ad35, Colx3 = @ad38, Colg1 = @ad39, Colv5 = @ad40,
        Colv6 = @ad41, Coly2 = @ad42
    WHERE IdDetail = @ad44
GO

-- DocumentEntryForm: the proof files attached to a transaction.
CREATE TABLE tbbukti (
    aid int,
    ajenis varchar(20),
    apath varchar(400),
    aext varchar(20),
    anama varchar(200),
    afile varbinary(max),
    aket varchar(200)
)
GO
CREATE PROCEDURE btbukti_iden
    @adt1 int, @adt2 varchar(20), @adt3 varchar(400), @adt4 varchar(20), @adt5 varchar(200),
    @adt6 varbinary(max), @adt7 varchar(200)
AS
INSERT INTO tbbukti (aid, ajenis, apath, aext, anama, afile, aket)
VALUES (@adt1, @adt2, @adt3, @adt4, @adt5, @adt6, @adt7)
GO

-- EntryEditorForm: the companies it offers, the customer contact persons it keeps (Type holds
-- the contact's company id) and the rows its list reads through fn_SL (a company's tbl_SL rows).
CREATE TABLE tbl_Company (
    cmp_ID int,
    cmp_Abbr_TH nvarchar(50),
    cmp_Active varchar(1)
)
GO
CREATE TABLE tbl_Person_Master (
    p_id int IDENTITY(1,1),
    Name nvarchar(100),
    Contact nvarchar(50),
    Tel nvarchar(30),
    Fax nvarchar(30),
    Mobile nvarchar(30),
    email nvarchar(100),
    Product nvarchar(100),
    Type int
)
GO
CREATE TABLE tbl_SL (
    SLID int,
    SLName nvarchar(100),
    SLAddress nvarchar(200),
    SLAddress2 nvarchar(200),
    State nvarchar(50),
    PostCode nvarchar(20),
    Tel nvarchar(30),
    Amendsive nvarchar(50),
    Product nvarchar(100),
    cmp_ID int
)
GO
CREATE FUNCTION dbo.fn_SL (@cmp int)
RETURNS TABLE
AS
RETURN SELECT s.SLName, s.SLAddress, s.SLAddress2, s.State, s.PostCode, c.cmp_Abbr_TH, s.Tel, s.Amendsive, s.Product, s.SLID
FROM tbl_SL s LEFT JOIN tbl_Company c ON c.cmp_ID = s.cmp_ID WHERE s.cmp_ID = @cmp
GO

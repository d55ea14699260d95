-- Tables and procedures of the screens below (MainForm, PageEditorForm2, ProductEntryForm, ...).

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

-- RecordEditForm: the tractor units (ct_btxk), saved through ct_dangkybaoduongxe. The screen
-- also counts the maintenance registrations of a unit under that name before deleting it, so,
-- as with spd_Core_CurrencyRate, the name stands for a table and a procedure.
CREATE TABLE ct_loaitoathuoc (
    ID_ttx int IDENTITY(1,1) PRIMARY KEY,
    ct_hangsanxuat nvarchar(100)
)
GO
CREATE TABLE ct_btxk (
    MaXe int IDENTITY(1,1) PRIMARY KEY,
    STT int, MaTX nvarchar(50), SoXe nvarchar(50), ID_ttx int, SoNamSD int,
    NgayDk nvarchar(50), Ma_Qly nvarchar(50), ND nvarchar(200), SoLuong nvarchar(50), SoSerial nvarchar(50),
    HangSX nvarchar(100), NuocSX nvarchar(100), TrongLuong_Kich_Thuoc nvarchar(100), DungTich_CongSuat nvarchar(100),
    NguonKP nvarchar(100), NgayDuaVaoSD datetime, NgayCapnhat datetime, NguoiTao nvarchar(50), NguoiSD nvarchar(50),
    NguoiGiao nvarchar(50), NguoiNhan nvarchar(50), TinhTrang nvarchar(100), SuDung nvarchar(100), ViTri nvarchar(100),
    ID_TTHAI nvarchar(50), ThanhLy nvarchar(50), HoatDong nvarchar(50), DDo nvarchar(50), MoTa nvarchar(200),
    CongDung nvarchar(200), LichSuDichChuyen nvarchar(200), GiaTri nvarchar(50), GhiChu nvarchar(200),
    ThongTinKhac nvarchar(200), ID_DVC int, Deleted bit, ID_TT int
)
GO
CREATE TABLE ct_dangkybaoduongxe (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MaXe_Dki int,
    NgayDk datetime
)
GO
-- Without @ID_DK a new unit, numbered @MaXe_Dki in its branch; with it, the unit it names.
CREATE PROCEDURE ct_dangkybaoduongxe
    @MaXe_Dki int, @LoaiXe nvarchar(50), @SoXe nvarchar(50), @LoaiToaThuoc int, @NgayDk nvarchar(50), @Ma_Qly nvarchar(50),
    @ND nvarchar(200), @SoSerial nvarchar(50), @HangSX nvarchar(100), @NuocSX nvarchar(100), @TrongLuong_Kich_Thuoc nvarchar(100),
    @DungTich_CongSuat nvarchar(100), @SoLuong nvarchar(50), @NguonKP nvarchar(100), @NgayDuaVaoSD datetime, @NgayCapnhat datetime,
    @NguoiTao nvarchar(50), @NguoiSD nvarchar(50), @NguoiGiao nvarchar(50), @NguoiNhan nvarchar(50), @TinhTrang nvarchar(100),
    @SuDung nvarchar(100), @ViTri nvarchar(100), @ID_TTHAI nvarchar(50), @ThanhLy nvarchar(50), @HoatDong nvarchar(50),
    @DDo nvarchar(50), @MoTa nvarchar(200), @CongDung nvarchar(200), @LichSuDichChuyen nvarchar(200), @GiaTri nvarchar(50),
    @GhiChu nvarchar(200), @ThongTinKhac nvarchar(200), @ID_DVC int, @Deleted bit, @ID_TT int, @ID_DK int = NULL
AS
IF @ID_DK IS NULL
    INSERT INTO ct_btxk (STT, MaTX, SoXe, ID_ttx, NgayDk, Ma_Qly, ND, SoLuong, SoSerial, HangSX, NuocSX, TrongLuong_Kich_Thuoc,
        DungTich_CongSuat, NguonKP, NgayDuaVaoSD, NgayCapnhat, NguoiTao, NguoiSD, NguoiGiao, NguoiNhan, TinhTrang, SuDung, ViTri,
        ID_TTHAI, ThanhLy, HoatDong, DDo, MoTa, CongDung, LichSuDichChuyen, GiaTri, GhiChu, ThongTinKhac, ID_DVC, Deleted, ID_TT)
    VALUES (@MaXe_Dki, @LoaiXe, @SoXe, @LoaiToaThuoc, @NgayDk, @Ma_Qly, @ND, @SoLuong, @SoSerial, @HangSX, @NuocSX, @TrongLuong_Kich_Thuoc,
        @DungTich_CongSuat, @NguonKP, @NgayDuaVaoSD, @NgayCapnhat, @NguoiTao, @NguoiSD, @NguoiGiao, @NguoiNhan, @TinhTrang, @SuDung, @ViTri,
        @ID_TTHAI, @ThanhLy, @HoatDong, @DDo, @MoTa, @CongDung, @LichSuDichChuyen, @GiaTri, @GhiChu, @ThongTinKhac, @ID_DVC, @Deleted, @ID_TT)
ELSE
    UPDATE ct_btxk SET MaTX = @LoaiXe, SoXe = @SoXe, ID_ttx = @LoaiToaThuoc, SoLuong = @SoLuong, ID_TT = @ID_TT, Deleted = @Deleted
    WHERE MaXe = @ID_DK
GO
-- The side table of a unit's body type and value. Its name is a setting (AppSettings.TableConfig,
-- column TenBang, one row per role), not in the code; this is the one the settings name.
CREATE TABLE ct_btxk_thung (
    ID int,
    GiaTri float,
    Loai nvarchar(50)
)
GO

-- ProductMaintenanceForm: the incoming containers (tub_cntr), saved through the goods procedures
-- sp_tub_brg_insert and sp_tub_brg_update, whose parameters carry the container's fields: code
-- (@kd_brg), driver (@nm_brg), container kind (@kd_grp), goods (@kd_kat), size (@sat1), count
-- (@stok_min), seal (@deskripsi), expiry (@tgl_exp) and area (@kawasan).
CREATE TABLE tub_cntr (
    id int IDENTITY(1,1) PRIMARY KEY,
    No_LO nvarchar(50), kawasan nvarchar(100), nm_ctr nvarchar(100), etc datetime, jumlah_ctr float,
    pemilik nvarchar(100), kd_ctr nvarchar(50), ukuran nvarchar(50), nm_brg nvarchar(100), nm_supir nvarchar(100),
    ket_lain nvarchar(200), BANDARA nvarchar(100), aktif bit, bl nvarchar(50), no_seal nvarchar(100), kd_cbg int,
    tgl_byr datetime DEFAULT GETDATE()
)
GO
CREATE TABLE tub_ctr (kd_ctr nvarchar(50), nm_ctr nvarchar(100))
GO
CREATE TABLE tub_brg (kd_brg nvarchar(50), nm_brg nvarchar(100))
GO
CREATE TABLE br (kd_brg nvarchar(50), nm_brg nvarchar(100))
GO
CREATE VIEW q_tub_cntr AS SELECT kd_ctr, nm_ctr FROM tub_ctr
GO
CREATE PROCEDURE sp_tub_brg_insert
    @kd_brg nvarchar(50), @barcode nvarchar(50), @nm_brg nvarchar(100), @hrg_beli float, @hrg_jual1 float, @hrg_jual2 float,
    @hrg_jual3 float, @kd_grp nvarchar(100), @kd_sup nvarchar(50), @kd_kat nvarchar(100), @sat1 nvarchar(50), @sat2 nvarchar(50),
    @isi1 float, @isi2 float, @stok_min float, @stok_max float, @sat3 nvarchar(50), @rak nvarchar(50), @gambar image,
    @diskon int, @merk nvarchar(50), @aktif bit, @ket nvarchar(200), @ppn float, @jenis nvarchar(10), @bl nvarchar(50),
    @status nvarchar(10), @tarif float, @nilai1 float, @nilai2 float, @nilai3 float, @nilai4 float, @nilai5 float,
    @nilai6 float, @nilai7 float, @nilai8 float, @nilai9 float, @kd_cbg int, @deskripsi nvarchar(100), @tgl_exp datetime,
    @kawasan nvarchar(100)
AS
INSERT INTO tub_cntr (No_LO, nm_supir, nm_ctr, nm_brg, ukuran, jumlah_ctr, aktif, bl, no_seal, etc, kawasan, kd_cbg)
VALUES (@kd_brg, @nm_brg, @kd_grp, @kd_kat, @sat1, @stok_min, @aktif, @bl, @deskripsi, @tgl_exp, @kawasan, @kd_cbg)
GO
CREATE PROCEDURE sp_tub_brg_update
    @kd_brg nvarchar(50), @barcode nvarchar(50), @nm_brg nvarchar(100), @hrg_beli float, @hrg_jual1 float, @hrg_jual2 float,
    @hrg_jual3 float, @kd_grp nvarchar(100), @kd_sup nvarchar(50), @kd_kat nvarchar(100), @sat1 nvarchar(50), @sat2 nvarchar(50),
    @isi1 float, @isi2 float, @stok_min float, @stok_max float, @sat3 nvarchar(50), @rak nvarchar(50), @gambar image,
    @diskon int, @merk nvarchar(50), @aktif bit, @ket nvarchar(200), @ppn float, @jenis nvarchar(10), @bl nvarchar(50),
    @status nvarchar(10), @tarif float, @nilai1 float, @nilai2 float, @nilai3 float, @nilai4 float, @nilai5 float,
    @nilai6 float, @nilai7 float, @nilai8 float, @nilai9 float, @kd_cbg int, @deskripsi nvarchar(100), @tgl_exp datetime,
    @kawasan nvarchar(100), @id int
AS
UPDATE tub_cntr SET No_LO = @kd_brg, nm_supir = @nm_brg, nm_ctr = @kd_grp, nm_brg = @kd_kat, ukuran = @sat1,
    jumlah_ctr = @stok_min, aktif = @aktif, bl = @bl, no_seal = @deskripsi, etc = @tgl_exp, kawasan = @kawasan, kd_cbg = @kd_cbg
WHERE id = @id
GO

-- PageExportForm: the cars, their delivery invoices and the cost rows generated from them.
CREATE TABLE Tb_Mobil (NoPol nvarchar(20), Mobil nvarchar(50))
GO
CREATE TABLE Tb_FKirim (
    Faktur nvarchar(50), NoPol nvarchar(20), Kirim datetime, Harga float, Pembayaran nvarchar(50),
    Mobil nvarchar(50), Supplier nvarchar(100)
)
GO
CREATE TABLE Rp_Biaya (NoPol nvarchar(20), Mobil nvarchar(50), Jumlah float)
GO
-- Written by position: car, its name, the delivery invoice and its note, the diesel invoice and
-- its note, a remark and an amount.
CREATE TABLE Rp_SubBiaya (
    NoPol nvarchar(20), Mobil nvarchar(50), FakturKirim nvarchar(50), KetKirim nvarchar(200),
    FakturSolar nvarchar(50), KetSolar nvarchar(200), Keterangan nvarchar(200), Jumlah float
)
GO

-- MainForm2: the equipment (asbob) attached to a machine tariff (stanok_tarif) or a train.
CREATE TABLE stanok_tarif (
    stanokTarif_id int IDENTITY(1,1) PRIMARY KEY,
    stanok_nomi nvarchar(100)
)
GO
CREATE TABLE asbob_ruyhatlari (
    asbob_id int IDENTITY(1,1) PRIMARY KEY,
    asbob_nomi nvarchar(100), flag int, asbob_prise float, benzin_prise float, probeg_prise float,
    gruz_probeg_prise float, stanokTarif_id int, asbob_idFK int, isDeleted nvarchar(3) DEFAULT 'no'
)
GO

-- PageEditorForm: a carrier's unpaid transport orders (tb_o_h), the payment headers and lines
-- (tb_t_carrier, tb_t_carrier_detail) and the orders' delivery lines (tb_t_d_order).
CREATE TABLE tb_o_h (
    id_header int PRIMARY KEY, id_header_order int, o_date datetime, route nvarchar(100), tr_total float,
    tax float, payment float, o_payment_rem float, reff_no int, m_cus_id nvarchar(50)
)
GO
CREATE TABLE tb_t_carrier (
    id_header_carrier int PRIMARY KEY, m_cus_id nvarchar(50), amt_hpp float, amt_pay float
)
GO
CREATE TABLE tb_t_carrier_detail (
    id_payment int IDENTITY(1,1) PRIMARY KEY, id_header_carrier int, id_o_h int, payment_carrier float,
    hostname nvarchar(100), da datetime, rc_id nvarchar(50), m_tr_carrier_id int DEFAULT 0
)
GO
CREATE TABLE tb_t_d_order (
    id_d_order int IDENTITY(1,1) PRIMARY KEY, id_o_h int, flag_pay_out int, amt_hpp float, amt_pay float, avail int DEFAULT 1,
    Chooes bit DEFAULT 0
)
GO
-- The delivery lines of the branch's orders, each with its tick box.
CREATE VIEW v_carrier_payment AS
SELECT d.Chooes, d.id_d_order, o.id_header, o.o_date, o.route, d.avail, o.reff_no, o.m_cus_id
FROM tb_t_d_order d JOIN tb_o_h o ON o.id_header = d.id_o_h
GO
-- A paid delivery line is no longer available.
CREATE PROCEDURE update_avail_d_order_car_pay @id_d_order int
AS
UPDATE tb_t_d_order SET avail = 0 WHERE id_d_order = @id_d_order
GO
-- The payment lines of a payment header with their orders.
CREATE PROCEDURE get_carrier_history_payment @id_header_carrier int
AS
SELECT p.id_payment, p.id_header_carrier AS id_header, p.da AS payment_dt, p.m_tr_carrier_id AS m_out_id, o.o_date AS date_out,
    o.tr_total AS tot_order, o.tax, o.payment, p.payment_carrier AS o_payment_rem, o.o_payment_rem AS avail
FROM tb_t_carrier_detail p JOIN tb_o_h o ON o.id_header = p.id_o_h
WHERE p.id_header_carrier = @id_header_carrier
GO

-- ProductEntryForm: the customers (MsBarang), listed through ViewBarang, with the provinces,
-- cities and street kinds their address picks from, and the sales and purchases that keep a
-- customer from being deleted. The list's Status is the status the screen saves (@JenisStatus);
-- its Kolom columns are the extra fields the import fills.
CREATE TABLE MsBarang (
    Id int IDENTITY(1,1) PRIMARY KEY,
    Flag int, UserName nvarchar(50), Kode nvarchar(50), IdJenis int, Nama nvarchar(100), Keterangan nvarchar(200),
    Grup nvarchar(100), SubKode nvarchar(50), Kota nvarchar(100), JenisJalan nvarchar(100), NPWP nvarchar(50),
    Kontak nvarchar(100), TglMulai datetime, TglAkhir datetime, Status nvarchar(50), NoRegistrasi nvarchar(50),
    Catatan nvarchar(200), Sumber nvarchar(20), NamaDepan nvarchar(100), NamaBelakang nvarchar(100),
    JenisStatus nvarchar(50), Urutan int, IsDeleted bit, IdCabang int, TglTrans datetime DEFAULT GETDATE(),
    Ekstra1 nvarchar(100), Ekstra2 nvarchar(100), Ekstra3 nvarchar(100), Ekstra4 nvarchar(100), Ekstra5 nvarchar(100),
    Ekstra6 nvarchar(100), Ekstra7 nvarchar(100), Ekstra8 nvarchar(100), Ekstra9 nvarchar(100), Ekstra10 nvarchar(100),
    Ekstra11 nvarchar(100), Ekstra12 nvarchar(100)
)
GO
CREATE VIEW ViewBarang AS
SELECT Id, Kode, Nama, Keterangan, Grup, SubKode, Kota, JenisJalan, NPWP, Kontak, NamaDepan, NamaBelakang,
    JenisStatus AS Status, NoRegistrasi, Catatan, TglAkhir AS [Tgl Selesai], UserName AS IdUser, Flag AS StaRecord,
    IdJenis, TglTrans, IdCabang, Ekstra1 AS Kolom1, Ekstra2 AS Kolom2, Ekstra3 AS Kolom3, Ekstra4 AS Kolom4,
    Ekstra5 AS Kolom5, Ekstra6 AS Kolom6, Ekstra7 AS Kolom7, Ekstra8 AS Kolom8, Ekstra9 AS Kolom9, Ekstra10 AS Kolom10,
    Ekstra11 AS Kolom11, Ekstra12 AS Kolom12, TglMulai AS Kolom13, Sumber AS Kolom14, Urutan AS Kolom15,
    IsDeleted AS Kolom16, Status AS Kolom17, UserName AS Kolom18, Flag AS Kolom19, IdJenis AS Kolom20, TglAkhir AS Kolom21
FROM MsBarang
GO
CREATE PROCEDURE spInsertBarang
    @Flag int, @UserName nvarchar(50), @Kode nvarchar(50), @IdJenis int, @Nama nvarchar(100), @Keterangan nvarchar(200),
    @Grup nvarchar(100), @SubKode nvarchar(50), @Kota nvarchar(100), @JenisJalan nvarchar(100), @Ekstra1 nvarchar(100),
    @NPWP nvarchar(50), @Ekstra2 nvarchar(100), @Kontak nvarchar(100), @TglMulai datetime, @TglAkhir datetime,
    @Status nvarchar(50), @NoRegistrasi nvarchar(50), @Ekstra3 nvarchar(100), @Ekstra4 nvarchar(100), @Ekstra5 nvarchar(100),
    @Ekstra6 nvarchar(100), @Ekstra7 nvarchar(100), @Ekstra8 nvarchar(100), @Ekstra9 nvarchar(100), @Catatan nvarchar(200),
    @Ekstra10 nvarchar(100), @Ekstra11 nvarchar(100), @Ekstra12 nvarchar(100), @Sumber nvarchar(20), @NamaDepan nvarchar(100),
    @NamaBelakang nvarchar(100), @JenisStatus nvarchar(50), @Urutan int, @IsDeleted bit = 0, @BranchId int
AS
INSERT INTO MsBarang (Flag, UserName, Kode, IdJenis, Nama, Keterangan, Grup, SubKode, Kota, JenisJalan, NPWP, Kontak, TglMulai,
    TglAkhir, Status, NoRegistrasi, Catatan, Sumber, NamaDepan, NamaBelakang, JenisStatus, Urutan, IsDeleted, IdCabang,
    Ekstra1, Ekstra2, Ekstra3, Ekstra4, Ekstra5, Ekstra6, Ekstra7, Ekstra8, Ekstra9, Ekstra10, Ekstra11, Ekstra12)
VALUES (@Flag, @UserName, @Kode, @IdJenis, @Nama, @Keterangan, @Grup, @SubKode, @Kota, @JenisJalan, @NPWP, @Kontak, @TglMulai,
    @TglAkhir, @Status, @NoRegistrasi, @Catatan, @Sumber, @NamaDepan, @NamaBelakang, @JenisStatus, @Urutan, @IsDeleted, @BranchId,
    @Ekstra1, @Ekstra2, @Ekstra3, @Ekstra4, @Ekstra5, @Ekstra6, @Ekstra7, @Ekstra8, @Ekstra9, @Ekstra10, @Ekstra11, @Ekstra12)
GO
CREATE PROCEDURE spUpdateBarang
    @Flag int, @UserName nvarchar(50), @Kode nvarchar(50), @IdJenis int, @Nama nvarchar(100), @Keterangan nvarchar(200),
    @Grup nvarchar(100), @SubKode nvarchar(50), @Kota nvarchar(100), @JenisJalan nvarchar(100), @Ekstra1 nvarchar(100),
    @NPWP nvarchar(50), @Ekstra2 nvarchar(100), @Kontak nvarchar(100), @TglMulai datetime, @TglAkhir datetime,
    @Status nvarchar(50), @NoRegistrasi nvarchar(50), @Ekstra3 nvarchar(100), @Ekstra4 nvarchar(100), @Ekstra5 nvarchar(100),
    @Ekstra6 nvarchar(100), @Ekstra7 nvarchar(100), @Ekstra8 nvarchar(100), @Ekstra9 nvarchar(100), @Catatan nvarchar(200),
    @Ekstra10 nvarchar(100), @Ekstra11 nvarchar(100), @Ekstra12 nvarchar(100), @Sumber nvarchar(20), @NamaDepan nvarchar(100),
    @NamaBelakang nvarchar(100), @JenisStatus nvarchar(50), @Urutan int, @BranchId int, @IsDeleted bit = 0, @Id int
AS
UPDATE MsBarang SET Flag = @Flag, UserName = @UserName, Kode = @Kode, IdJenis = @IdJenis, Nama = @Nama, Keterangan = @Keterangan,
    Grup = @Grup, SubKode = @SubKode, Kota = @Kota, JenisJalan = @JenisJalan, NPWP = @NPWP, Kontak = @Kontak, TglMulai = @TglMulai,
    TglAkhir = @TglAkhir, Status = @Status, NoRegistrasi = @NoRegistrasi, Catatan = @Catatan, Sumber = @Sumber,
    NamaDepan = @NamaDepan, NamaBelakang = @NamaBelakang, JenisStatus = @JenisStatus, Urutan = @Urutan, IsDeleted = @IsDeleted,
    IdCabang = @BranchId, Ekstra1 = @Ekstra1, Ekstra2 = @Ekstra2, Ekstra3 = @Ekstra3, Ekstra4 = @Ekstra4, Ekstra5 = @Ekstra5,
    Ekstra6 = @Ekstra6, Ekstra7 = @Ekstra7, Ekstra8 = @Ekstra8, Ekstra9 = @Ekstra9, Ekstra10 = @Ekstra10, Ekstra11 = @Ekstra11,
    Ekstra12 = @Ekstra12
WHERE Id = @Id
GO
CREATE TABLE ListProvinsi (ProvID int, Prov nvarchar(100))
GO
-- A city and a street kind name their province (IdProv) as the province list shows it.
CREATE TABLE ListKota (Kota nvarchar(100), IdProv nvarchar(100))
GO
CREATE TABLE listjenisjalan (jalan nvarchar(100), jalankeKota nvarchar(100), IdProv nvarchar(100))
GO
CREATE TABLE TrJual (Id int IDENTITY(1,1) PRIMARY KEY, IdBarang int, StaRecord int)
GO
CREATE TABLE TrBeli (Id int IDENTITY(1,1) PRIMARY KEY, IdBarang int)
GO

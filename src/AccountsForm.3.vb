Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository

Partial Public Class AccountsForm
    Inherits Form
    Dim strSQL As String
    Dim soHD As String

    Dim nPhiCuoc As Double
    Dim nHangHoa As Double
    Dim nPhiTonKho As Double
    Dim nPhiNhaXe As Double
    Dim nDotXuat As Double
    Dim nThueGTGT As Double
    Dim nPhatSinhKhac As Double
    Dim nDHL As Double
    Dim nP1 As Double
    Dim nP2 As Double

    Friend lblCreator As New System.Windows.Forms.Label
    Friend txtSoHoaDon As New System.Windows.Forms.TextBox
    Friend GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend txtTongCongBang_W As New System.Windows.Forms.TextBox
    Friend txtThuKhac As New System.Windows.Forms.TextBox
    Friend gridView_ins As DevExpress.XtraGrid.Views.Grid.GridView
    Friend txtPhiCuoc As New System.Windows.Forms.TextBox
    Friend txtHangHoa As New System.Windows.Forms.TextBox
    Friend txtNhaXe As New System.Windows.Forms.TextBox
    Friend txtDienGiai_P As New System.Windows.Forms.TextBox
    Friend txtDotxuat As New System.Windows.Forms.TextBox
    Friend txtTenTuyenDuong As New System.Windows.Forms.TextBox
    Friend lueNhaXe As New DevExpress.XtraEditors.LookUpEdit

    Public Sub InsertHeader(ByVal tu As Integer, ByVal sobill As Integer, ByVal bill As Integer, ByVal vaoL As Integer, ByVal thuCuoc As Integer, ByVal ngaythang As String)
        ParseTemplate()
        _dataAccess.SetCommand("[proc_InsertVanTai]", CommandKind.StoredProcedure)
        _dataAccess.byoh("@NgayTau", SqlDataType.DateTime, ngaythang, ParamDirection.Input, True)
        _dataAccess.byoh("@NgayXuat", SqlDataType.DateTime, ngaythang, ParamDirection.Input, True)
        _dataAccess.byoh("@TuMauSo", SqlDataType.int, tu, ParamDirection.Input, True)
        _dataAccess.byoh("@DenMauSo", SqlDataType.int, vaoL, ParamDirection.Input, True)
        _dataAccess.byoh("@DongHo", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@Soluong", SqlDataType.float, Val(DateBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@MauSo", SqlDataType.int, sobill, ParamDirection.Input, True)
        _dataAccess.byoh("@Gia", SqlDataType.float, Val(DateBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@MaSH", SqlDataType.int, bill, ParamDirection.Input, True)
        _dataAccess.byoh("@Donvi", SqlDataType.varchar, soHD, ParamDirection.Input, True)
        _dataAccess.byoh("@SoHD", SqlDataType.varchar, Trim(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@Sochuyen", SqlDataType.varchar, vaoL, ParamDirection.Input, True)
        _dataAccess.byoh("@OK", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@ThuCuoc", SqlDataType.int, thuCuoc, ParamDirection.Input, True)
        _dataAccess.byoh("@sodonhang", SqlDataType.varchar, "Khach Hang 01", ParamDirection.Input, True)
        _dataAccess.byoh("@Tongtientruocthue", SqlDataType.float, Val(DateBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ThueGTGT", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongtientrencamoibanVAT ", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TenVattu", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@ThanhTien", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@Loaidichvu", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@SoBao", SqlDataType.varchar, "", ParamDirection.Input, True)
        If AppSettings.bwgh = "SoHDTT" Then
            _dataAccess.byoh("@SoHoaDonVAT", SqlDataType.varchar, "TheoVanThu", ParamDirection.Input, True)
            _dataAccess.byoh("@NgayHoaDonVAT", SqlDataType.DateTime, ngaythang, ParamDirection.Input, True)
        Else
            _dataAccess.byoh("@SoHoaDonVAT", SqlDataType.varchar, "TheoVanTai", ParamDirection.Input, True)
            _dataAccess.byoh("@NgayHoaDonVAT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _dataAccess.byoh("@IDHang", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _dataAccess.byoh("@ngaytaohd", SqlDataType.DateTime, Date.Now.ToString(AppSettings.bwjh & ""), ParamDirection.Input, True)
        _dataAccess.byoh("@Makhach", SqlDataType.varchar, AppSettings.bvyg, ParamDirection.Input, True)
        _dataAccess.byoh("@Thue", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.byoh("@Diengiai", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.byoh("@Soxe", SqlDataType.int, AppSettings.bvzq, ParamDirection.Input, True)
        _dataAccess.byoh("@Dichvu", SqlDataType.varchar, "BATCHUYEN", ParamDirection.Input, True)
        _dataAccess.byoh("@Sl2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@GhiChu1", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.byoi()
    End Sub

    Public Sub SaveAll()
        _dataAccess.SetCommand("[proc_UpdateHDTT]", CommandKind.StoredProcedure)
        _dataAccess.byoh("@mahoadon", SqlDataType.int, Val(CountBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ngaygiohd", SqlDataType.DateTime, Format(BirthDatePicker.Value, AppSettings.bwjh), ParamDirection.Input, True)
        _dataAccess.byoh("@solenhdieuhanh", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@makhachhang", SqlDataType.int, Val(CategoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.byoh("@mahoadonkhach", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@MaHDTT", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@NhaXeNhan", SqlDataType.int, lueNhaXe.EditValue, ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.int, Val(CategoryLookUp2.EditValue), ParamDirection.Input, True)
        _dataAccess.byoh("@NhanVien", SqlDataType.varchar, BranchLookup.GetColumnValue(""), ParamDirection.Input, True)
        _dataAccess.byoh("@NguoiThanhToan", SqlDataType.varchar, lueNhaXe.GetColumnValue(""), ParamDirection.Input, True)
        _dataAccess.byoh("@TinhHet", SqlDataType.int, 15, ParamDirection.Input, True)
        _dataAccess.byoh("@Ngaytinhhet", SqlDataType.int, 15, ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienPhiCuoc_W", SqlDataType.float, Val(nPhiCuoc), ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienPhiCuoc_P", SqlDataType.float, Val(txtSoHoaDon.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienPhiVanTai_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienPhiVanTai_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@Thuho", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@ChietKhau", SqlDataType.float, nP2, ParamDirection.Input, True)
        _dataAccess.byoh("@TienThu", SqlDataType.float, nP1, ParamDirection.Input, True)
        _dataAccess.byoh("@PhieuThu", SqlDataType.float, nDHL, ParamDirection.Input, True)
        _dataAccess.byoh("@PhiQuanLy", SqlDataType.float, nDotXuat, ParamDirection.Input, True)
        _dataAccess.byoh("@DV1", SqlDataType.float, nPhatSinhKhac, ParamDirection.Input, True)
        _dataAccess.byoh("@DichVuSuaXe", SqlDataType.float, nThueGTGT, ParamDirection.Input, True)
        _dataAccess.byoh("@ThucThu", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@Dathu", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@ConLai", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@ThueVat", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@SoTienPhaiTra", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@Thongbao", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongtienHDsv", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongtienthuhoPL", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TienNuoc", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongCuoc", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@PhuPhi", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongTongcongbang_W", SqlDataType.float, Val(nPhiCuoc), ParamDirection.Input, True)
        _dataAccess.byoh("@TongTongcongbang_P", SqlDataType.float, Val(txtSoHoaDon.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@Bao", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@KHOI_LUONG_TO_KHAI", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@GIA_CUOC", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@SO_CONT", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@LOAI_CONT", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@KHOI_LUONG_CONG_NO_PAL", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TONG_KHOI_LUONG", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@PHU_PHI_PAL", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@THANH_TIEN", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TONG_TIEN_PHAI_THANH_TOAN", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@CHI_PHI_TON", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@CHI_PHI_THU_HO", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TIEN_LE", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TIEN_THU", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@CHI_PHI_TRUNG_CHUYEN", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@CHI_PHI_KHAC", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TIEN_NGOAI_AO", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@CHI_PHI_1", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@CHI_PHI_2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@CHI_PHI_1_12", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@ABC", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongThuThuHo_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongThuThuHo_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongThuLe_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongThuLe_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongPhuPhi_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongPhuPhi_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongChiKhac_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongCuoc_W", SqlDataType.float, Val(nPhiCuoc), ParamDirection.Input, True)
        _dataAccess.byoh("@TongCuoc_P", SqlDataType.float, Val(txtSoHoaDon.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@TongChiKhac_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongPhuCap_W", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@TongPhuCap_P", SqlDataType.float, Val(GridView1.GetFocusedRowCellValue("")), ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienXang_W", SqlDataType.float, Val(GridView1.GetFocusedRowCellValue("")), ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienXang_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienPhuCap_W", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienPhuCap_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TyleChietKhauNhaXe", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongThuho_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongThuho_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@TongThuLe_Plus_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@MaVanTai", SqlDataType.int, AppSettings.bvzq, ParamDirection.Input, True)
        _dataAccess.byoh("@TongThuLe_Plus_P", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.byoh("@TongKhac_P", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.byoh("@TongKhac_W", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.byoh("@ThueGTGT_VC", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@TongTienPTNhaXeP", SqlDataType.varchar, Trim(CustomerNameBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@DHL_Other", SqlDataType.float, Val(txtThuKhac.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ThanhTien", SqlDataType.varchar, Trim(txtTongCongBang_W.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@Ngaygio_P", SqlDataType.int, Val(CurrencyLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.byoh("@Ngaygio_W", SqlDataType.int, AppSettings.bvzr, ParamDirection.Input, True)
        _dataAccess.byoh("@Matien", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        _dataAccess.byoh("@TenTuyenDuongNhan", SqlDataType.nvarchar, Trim(txtTenTuyenDuong.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@DiengiaiTuyenDI", SqlDataType.varchar, Trim(BranchLookup.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiUnloading", SqlDataType.float, Val(nPhiNhaXe), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiLoading", SqlDataType.float, Val(nHangHoa), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiSuaChuaXeTai", SqlDataType.float, Val(nPhiTonKho), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiLuc_4", SqlDataType.float, Val(txtDienGiai_P.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiLuc_3P", SqlDataType.float, Val(txtNhaXe.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiLuc_2P", SqlDataType.float, Val(txtHangHoa.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiLuc_1", SqlDataType.float, Val(txtPhiCuoc.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiPer_Plus_Plus_R", SqlDataType.float, Val(txtDotxuat.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiPer_Plus_R", SqlDataType.float, Val(HistoryStatusTextBox.Text), ParamDirection.Input, True)
        _dataAccess.byoh("@ChiPhiPer_R", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@DoanhThuPer_Plus_Plus_R", SqlDataType.int, Val(lblCreator.Text), ParamDirection.Input, True)
        _dataAccess.byoi()

        For i As Integer = 0 To gridView_ins.RowCount - 1
            If gridView_ins.GetRowCellValue(i, "") > 0 Then
                If gridView_ins.GetRowCellValue(i, "") = AppSettings.bvzr Then
                    strSQL = "" & Val(lblCreator.Text) & "" & lueNhaXe.EditValue & "" & AppSettings.bwaj & "" & "" & (i + 1) & "" & "" & Val(gridView_ins.GetRowCellValue(i, ""))
                    _dataAccess.bynx(strSQL)
                Else
                    strSQL = "" & Val(lblCreator.Text) & "" & lueNhaXe.EditValue & "" & AppSettings.bwaj & "" & "" & (i + 1) & "" & "" & Val(gridView_ins.GetRowCellValue(i, ""))
                    _dataAccess.bynx(strSQL)
                End If
            End If
        Next

        Dim nKho As String = ""
        For i As Integer = 0 To gridView_ins.RowCount - 1
            If Convert.ToString(gridView_ins.GetRowCellValue(i, "DonGiaKhac")) <> "" Then
                nKho = If(nKho <> "", nKho & "" & Replace(CStr(gridView_ins.GetRowCellValue(i, "DonGiaKhac")), "'", "''"), Replace(CStr(gridView_ins.GetRowCellValue(i, "DonGiaKhac")), "'", "''"))
            End If
        Next
        strSQL = "" & nKho & "" & Val(lblCreator.Text)
        _dataAccess.bynx(strSQL)

        For i As Integer = 0 To gridView_ins.RowCount - 1
            SaveRowRates(i)
            SaveRowDetails(i)
        Next
        BuildSaveQueries()
        PostJournalEntries(CInt(Val(lblCreator.Text)), _branchId)
        AfterSave()
    End Sub

    Public Sub SaveRowRates(ByVal rowIndex As Integer)
        _dataAccess.SetCommand("[proc_InserthoadoncuoiKH]", CommandKind.StoredProcedure)
        _dataAccess.byoh("@idhoadon", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "SoHD")), ParamDirection.Input, True)
        _dataAccess.byoh("@SoHoaDon", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, "SoHD"))), ParamDirection.Input, True)
        _dataAccess.byoh("@NgayHoaDon", SqlDataType.DateTime, Format(gridView_ins.GetRowCellValue(rowIndex, "thangtiep1"), ""), ParamDirection.Input, True)
        _dataAccess.byoh("@SoSeri", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, "Sose1"))), ParamDirection.Input, True)
        _dataAccess.byoh("@SoTienLuongAo", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, "SovND2"))), ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu1", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti1")), ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu2", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti2")), ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu3", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti3")), ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu4", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti4")), ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu5", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti5")), ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu6", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti6")), ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu7", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti7")), ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu8", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti8")), ParamDirection.Input, True)
        _dataAccess.byoh("@TongChiKhac_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.byoh("@Hangthu9", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti9")), ParamDirection.Input, True)
        Select Case gridView_ins.GetRowCellValue(rowIndex, "")
            Case ""
                _dataAccess.byoh("@DonGiaPhi", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.byoh("@SanLuongCuoc", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti9")), ParamDirection.Input, True)
                _dataAccess.byoh("@SoTienCuoc", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                _dataAccess.byoh("@SanLuongVuot", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti10")), ParamDirection.Input, True)
                _dataAccess.byoh("@DonGiaVuot", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.byoh("@SoTienVuot", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                _dataAccess.byoh("@TienTro", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.byoh("@TongTien", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.byoh("@HeSo", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti10")), ParamDirection.Input, True)
        End Select
        _dataAccess.byoh("", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoi()
    End Sub

    Public Sub SaveRowDetails(ByVal rowIndex As Integer)
        _dataAccess.SetCommand("", CommandKind.StoredProcedure)
        _dataAccess.byoh("", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, IIf(gridView_ins.GetRowCellValue(rowIndex, "") Is Nothing, "", gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.DateTime, IIf(gridView_ins.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.DateTime, IIf(gridView_ins.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.DateTime, IIf(gridView_ins.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoh("", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.byoi()
    End Sub

    Public Sub ExecuteRowScripts()
        For i As Integer = 0 To gridView_ins.RowCount - 1
            strSQL = "UPDATE tblVanTai SET vd_Seri = " & Val(gridView_ins.GetRowCellValue(i, "tiep1")) & " WHERE vd_NgayTau = " & Val(lblCreator.Text)
            _dataAccess.bynx(strSQL)
            strSQL = "UPDATE tblVanTai SET vd_Seri2 = " & Val(gridView_ins.GetRowCellValue(i, "tiep1")) & " WHERE vd_NgayTau = " & Val(lblCreator.Text)
            _dataAccess.bynx(strSQL)
        Next
        strSQL = "DELETE FROM tblVanTai WHERE vd_NgayTau > " & Val(lblCreator.Text)
        _dataAccess.bynx(strSQL)
        BuildSaveQueries()
    End Sub

End Class

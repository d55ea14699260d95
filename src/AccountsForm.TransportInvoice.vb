Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository

Partial Public Class AccountsForm
    Inherits Form
    ''' <summary>
    ''' Shared buffer for ad-hoc SQL text in SaveAll and ExecuteRowScripts. Each use assigns a
    ''' complete new string just before passing it to ExecuteNonQuery, so its value only means
    ''' something right after that assignment.
    ''' </summary>
    Dim strSQL As String
    Dim soHD As String

    ''' <summary>
    ''' Cached amounts that SaveAll reads when it builds the proc_UpdateHDTT parameters. This file
    ''' never assigns them, so each is 0 unless another part of the class sets it first. nPhiCuoc
    ''' feeds three _W totals; nHangHoa, nPhiNhaXe and nPhiTonKho feed the loading, unloading and
    ''' repair cost parameters.
    ''' </summary>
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
    ''' <summary>
    ''' Declared without New, unlike the text boxes around it. It must be assigned before SaveAll
    ''' reads its focused row, otherwise GetFocusedRowCellValue is called on Nothing.
    ''' </summary>
    Friend GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend txtTongCongBang_W As New System.Windows.Forms.TextBox
    Friend txtThuKhac As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' Row source for SaveAll, SaveRowRates, SaveRowDetails and ExecuteRowScripts. Like GridView1
    ''' it is declared without New, so it must be assigned before any of them runs. Each of those
    ''' methods walks rows 0 to RowCount - 1, so an empty grid skips all per-row work.
    ''' </summary>
    Friend gridView_ins As DevExpress.XtraGrid.Views.Grid.GridView
    Friend txtPhiCuoc As New System.Windows.Forms.TextBox
    Friend txtHangHoa As New System.Windows.Forms.TextBox
    Friend txtNhaXe As New System.Windows.Forms.TextBox
    Friend txtDienGiai_P As New System.Windows.Forms.TextBox
    Friend txtDotxuat As New System.Windows.Forms.TextBox
    Friend txtTenTuyenDuong As New System.Windows.Forms.TextBox
    Friend lueNhaXe As New DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Writes one record through proc_InsertVanTai, following the pattern every method here uses:
    ''' SetCommand, then AddParameter calls in order, then ExecuteCommand. The integer arguments are
    ''' bound directly, and the date string ngaythang is reused for several date parameters. The
    ''' remaining values come from form controls, AppSettings or constants.
    ''' </summary>
    Public Sub InsertHeader(ByVal tu As Integer, ByVal sobill As Integer, ByVal bill As Integer, ByVal vaoL As Integer, ByVal thuCuoc As Integer, ByVal ngaythang As String)
        ParseTemplate()
        _dataAccess.SetCommand("[proc_InsertVanTai]", CommandKind.StoredProcedure)
        ' ngaythang is a String bound to DateTime parameters. The conversion happens after this
        ' call, so the caller must supply text in a form the data layer and server accept.
        _dataAccess.AddParameter("@NgayTau", SqlDataType.DateTime, ngaythang, ParamDirection.Input, True)
        _dataAccess.AddParameter("@NgayXuat", SqlDataType.DateTime, ngaythang, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TuMauSo", SqlDataType.int, tu, ParamDirection.Input, True)
        ' vaoL is bound twice: as an int here and again as varchar @Sochuyen below.
        _dataAccess.AddParameter("@DenMauSo", SqlDataType.int, vaoL, ParamDirection.Input, True)
        _dataAccess.AddParameter("@DongHo", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val reads only the leading numeric part of the text: "12.5kg" gives 12.5 and an empty
        ' box gives 0. The same DateBox value is also sent as @Gia and @Tongtientruocthue.
        _dataAccess.AddParameter("@Soluong", SqlDataType.float, Val(DateBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@MauSo", SqlDataType.int, sobill, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Gia", SqlDataType.float, Val(DateBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@MaSH", SqlDataType.int, bill, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Donvi", SqlDataType.varchar, soHD, ParamDirection.Input, True)
        _dataAccess.AddParameter("@SoHD", SqlDataType.varchar, Trim(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Sochuyen", SqlDataType.varchar, vaoL, ParamDirection.Input, True)
        _dataAccess.AddParameter("@OK", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ThuCuoc", SqlDataType.int, thuCuoc, ParamDirection.Input, True)
        _dataAccess.AddParameter("@sodonhang", SqlDataType.varchar, "Khach Hang 01", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Tongtientruocthue", SqlDataType.float, Val(DateBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ThueGTGT", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongtientrencamoibanVAT ", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TenVattu", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ThanhTien", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Loaidichvu", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@SoBao", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Uses a plain String equality test. With the default Option Compare Binary, a mode value
        ' that differs only in letter case takes the Else branch.
        If AppSettings.VatInvoiceMode = "SoHDTT" Then
            ' In this mode the VAT invoice date equals ngaythang. In the other mode it is sent as
            ' DBNull, so the stored procedure receives SQL NULL.
            _dataAccess.AddParameter("@SoHoaDonVAT", SqlDataType.varchar, "TheoVanThu", ParamDirection.Input, True)
            _dataAccess.AddParameter("@NgayHoaDonVAT", SqlDataType.DateTime, ngaythang, ParamDirection.Input, True)
        Else
            _dataAccess.AddParameter("@SoHoaDonVAT", SqlDataType.varchar, "TheoVanTai", ParamDirection.Input, True)
            _dataAccess.AddParameter("@NgayHoaDonVAT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' The local machine name identifies which workstation inserted the record.
        _dataAccess.AddParameter("@IDHang", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The current time is formatted to text with DbDateFormat before binding. Appending an
        ' empty string turns a Nothing setting into an empty format rather than passing Nothing.
        _dataAccess.AddParameter("@ngaytaohd", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DbDateFormat & ""), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Makhach", SqlDataType.varchar, AppSettings.bvyg, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Thue", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Diengiai", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The configured branch number is reused here and as @MaVanTai in SaveAll.
        _dataAccess.AddParameter("@Soxe", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Dichvu", SqlDataType.varchar, "BATCHUYEN", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Sl2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@GhiChu1", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The result of the call is not inspected here; any error surfaces only through
        ' ExecuteCommand itself.
        _dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Saves the whole screen in a fixed order. First the header is updated through proc_UpdateHDTT
    ''' from controls and cached fields. Then per-row ad-hoc statements run for qualifying grid
    ''' rows, followed by one statement for the joined DonGiaKhac text. Next, each row goes through
    ''' SaveRowRates and then SaveRowDetails. Finally BuildSaveQueries, PostJournalEntries and
    ''' AfterSave run. Each step uses _dataAccess in sequence, so the header write is executed
    ''' before any row is sent.
    ''' </summary>
    Public Sub SaveAll()
        _dataAccess.SetCommand("[proc_UpdateHDTT]", CommandKind.StoredProcedure)
        ' Val turns the text into the invoice id; an empty or non-numeric box sends 0.
        _dataAccess.AddParameter("@mahoadon", SqlDataType.int, Val(CountBox.Text), ParamDirection.Input, True)
        ' The picker value is converted to text with DbDateFormat, the same format setting
        ' InsertHeader uses for its creation time.
        _dataAccess.AddParameter("@ngaygiohd", SqlDataType.DateTime, Format(BirthDatePicker.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter("@solenhdieuhanh", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Lookup EditValue passes through Val, so no selection becomes 0 rather than Nothing.
        _dataAccess.AddParameter("@makhachhang", SqlDataType.int, Val(CategoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@mahoadonkhach", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@MaHDTT", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Passed as the raw EditValue object without Val. An empty selection therefore reaches
        ' AddParameter as Nothing instead of 0, unlike the lookups around it.
        _dataAccess.AddParameter("@NhaXeNhan", SqlDataType.int, lueNhaXe.EditValue, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(CategoryLookUp2.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@NhanVien", SqlDataType.varchar, BranchLookup.GetColumnValue(""), ParamDirection.Input, True)
        _dataAccess.AddParameter("@NguoiThanhToan", SqlDataType.varchar, lueNhaXe.GetColumnValue(""), ParamDirection.Input, True)
        ' Both of these parameters are fixed at 15 on every save.
        _dataAccess.AddParameter("@TinhHet", SqlDataType.int, 15, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Ngaytinhhet", SqlDataType.int, 15, ParamDirection.Input, True)
        ' nPhiCuoc is sent three times as _W totals, here and as @TongTongcongbang_W and
        ' @TongCuoc_W. Val(txtSoHoaDon.Text) fills the three matching _P totals, so a change to
        ' one side of a pair should be made to all three.
        _dataAccess.AddParameter("@TongTienPhiCuoc_W", SqlDataType.float, Val(nPhiCuoc), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTienPhiCuoc_P", SqlDataType.float, Val(txtSoHoaDon.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTienPhiVanTai_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTienPhiVanTai_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Thuho", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChietKhau", SqlDataType.float, nP2, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TienThu", SqlDataType.float, nP1, ParamDirection.Input, True)
        _dataAccess.AddParameter("@PhieuThu", SqlDataType.float, nDHL, ParamDirection.Input, True)
        _dataAccess.AddParameter("@PhiQuanLy", SqlDataType.float, nDotXuat, ParamDirection.Input, True)
        _dataAccess.AddParameter("@DV1", SqlDataType.float, nPhatSinhKhac, ParamDirection.Input, True)
        _dataAccess.AddParameter("@DichVuSuaXe", SqlDataType.float, nThueGTGT, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ThucThu", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Dathu", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ConLai", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ThueVat", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@SoTienPhaiTra", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Thongbao", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongtienHDsv", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongtienthuhoPL", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TienNuoc", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongCuoc", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@PhuPhi", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTongcongbang_W", SqlDataType.float, Val(nPhiCuoc), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTongcongbang_P", SqlDataType.float, Val(txtSoHoaDon.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Bao", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@KHOI_LUONG_TO_KHAI", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@GIA_CUOC", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@SO_CONT", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@LOAI_CONT", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@KHOI_LUONG_CONG_NO_PAL", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TONG_KHOI_LUONG", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@PHU_PHI_PAL", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@THANH_TIEN", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TONG_TIEN_PHAI_THANH_TOAN", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@CHI_PHI_TON", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@CHI_PHI_THU_HO", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TIEN_LE", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TIEN_THU", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@CHI_PHI_TRUNG_CHUYEN", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@CHI_PHI_KHAC", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TIEN_NGOAI_AO", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@CHI_PHI_1", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@CHI_PHI_2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@CHI_PHI_1_12", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ABC", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongThuThuHo_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongThuThuHo_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongThuLe_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongThuLe_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongPhuPhi_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongPhuPhi_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongChiKhac_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongCuoc_W", SqlDataType.float, Val(nPhiCuoc), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongCuoc_P", SqlDataType.float, Val(txtSoHoaDon.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongChiKhac_P", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Val(BalanceBox.Text), e.g. "250" gives 250 and "" gives 0.
        _dataAccess.AddParameter("@TongPhuCap_W", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
        ' Reads from whichever GridView1 row has focus at save time, and the same cell value also
        ' fills @TongTienXang_W. Moving the focus before saving changes both.
        _dataAccess.AddParameter("@TongPhuCap_P", SqlDataType.float, Val(GridView1.GetFocusedRowCellValue("")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTienXang_W", SqlDataType.float, Val(GridView1.GetFocusedRowCellValue("")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTienXang_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTienPhuCap_W", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTienPhuCap_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TyleChietKhauNhaXe", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongThuho_W", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongThuho_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongThuLe_Plus_W", SqlDataType.float, 0, ParamDirection.Input, True)
        ' The branch number from AppSettings identifies the record alongside the invoice id.
        _dataAccess.AddParameter("@MaVanTai", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        ' Sent as DBNull, so the DateTime parameter is always SQL NULL here.
        _dataAccess.AddParameter("@TongThuLe_Plus_P", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongKhac_P", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongKhac_W", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Free-text boxes are trimmed before binding, so leading and trailing spaces are not
        ' stored.
        _dataAccess.AddParameter("@ThueGTGT_VC", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongTienPTNhaXeP", SqlDataType.varchar, Trim(CustomerNameBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@DHL_Other", SqlDataType.float, Val(txtThuKhac.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ThanhTien", SqlDataType.varchar, Trim(txtTongCongBang_W.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Ngaygio_P", SqlDataType.int, Val(CurrencyLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Ngaygio_W", SqlDataType.int, AppSettings.bvzr, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Matien", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@TenTuyenDuongNhan", SqlDataType.nvarchar, Trim(txtTenTuyenDuong.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@DiengiaiTuyenDI", SqlDataType.varchar, Trim(BranchLookup.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiUnloading", SqlDataType.float, Val(nPhiNhaXe), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiLoading", SqlDataType.float, Val(nHangHoa), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiSuaChuaXeTai", SqlDataType.float, Val(nPhiTonKho), ParamDirection.Input, True)
        ' These cost boxes are parsed with Val, which stops at the first character that cannot
        ' continue a number. For example, "1,500" yields 1, and "2.5" yields 2.5.
        _dataAccess.AddParameter("@ChiPhiLuc_4", SqlDataType.float, Val(txtDienGiai_P.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiLuc_3P", SqlDataType.float, Val(txtNhaXe.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiLuc_2P", SqlDataType.float, Val(txtHangHoa.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiLuc_1", SqlDataType.float, Val(txtPhiCuoc.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiPer_Plus_Plus_R", SqlDataType.float, Val(txtDotxuat.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiPer_Plus_R", SqlDataType.float, Val(HistoryStatusTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ChiPhiPer_R", SqlDataType.float, 0, ParamDirection.Input, True)
        ' lblCreator's number is sent as an int parameter, and the same value keys the row
        ' statements below.
        _dataAccess.AddParameter("@DoanhThuPer_Plus_Plus_R", SqlDataType.int, Val(lblCreator.Text), ParamDirection.Input, True)
        ' Executes the header update before any grid row is processed.
        _dataAccess.ExecuteCommand()

        ' Only rows whose cell value compares greater than 0 produce a statement. The comparison
        ' on the Object cell value is late-bound.
        For i As Integer = 0 To gridView_ins.RowCount - 1
            If gridView_ins.GetRowCellValue(i, "") > 0 Then
                If gridView_ins.GetRowCellValue(i, "") = AppSettings.bvzr Then
                    ' The statement text combines the lblCreator id, the vehicle lookup value,
                    ' AppSettings.bwaj, the 1-based row position (row 0 gives 1) and Val of the
                    ' row's cell.
                    strSQL = "" & Val(lblCreator.Text) & "" & lueNhaXe.EditValue & "" & AppSettings.bwaj & "" & "" & (i + 1) & "" & "" & Val(gridView_ins.GetRowCellValue(i, ""))
                    _dataAccess.ExecuteNonQuery(strSQL)
                Else
                    strSQL = "" & Val(lblCreator.Text) & "" & lueNhaXe.EditValue & "" & AppSettings.bwaj & "" & "" & (i + 1) & "" & "" & Val(gridView_ins.GetRowCellValue(i, ""))
                    _dataAccess.ExecuteNonQuery(strSQL)
                End If
            End If
        Next

        ' Builds one text from every row's DonGiaKhac cell. Convert.ToString gives "" for Nothing
        ' and DBNull, so rows without a value are skipped. The first non-empty value starts the
        ' string and later ones are appended after it.
        Dim nKho As String = ""
        For i As Integer = 0 To gridView_ins.RowCount - 1
            If Convert.ToString(gridView_ins.GetRowCellValue(i, "DonGiaKhac")) <> "" Then
                ' Single quotes are doubled before the value goes into SQL text, e.g. a'b becomes
                ' a''b.
                nKho = If(nKho <> "", nKho & "" & Replace(CStr(gridView_ins.GetRowCellValue(i, "DonGiaKhac")), "'", "''"), Replace(CStr(gridView_ins.GetRowCellValue(i, "DonGiaKhac")), "'", "''"))
            End If
        Next
        ' One statement is run for the whole grid, even when no row had a DonGiaKhac value and
        ' nKho is still empty.
        strSQL = "" & nKho & "" & Val(lblCreator.Text)
        _dataAccess.ExecuteNonQuery(strSQL)

        ' For each row, the rate call runs before the detail call. Each method calls SetCommand
        ' first, so neither reuses parameters left by the other.
        For i As Integer = 0 To gridView_ins.RowCount - 1
            SaveRowRates(i)
            SaveRowDetails(i)
        Next
        BuildSaveQueries()
        ' Val returns a Double and CInt rounds it to the nearest even integer on ties: "12.5"
        ' gives 12 and "13.5" gives 14. A value beyond Int32 range raises OverflowException before
        ' posting starts.
        PostJournalEntries(CInt(Val(lblCreator.Text)), _branchId)
        ' Runs only after the header, row and journal steps above have all returned.
        AfterSave()
    End Sub

    ''' <summary>
    ''' Sends one grid row through proc_InserthoadoncuoiKH, reading cells by field name. SaveAll
    ''' calls it once per row, always just before SaveRowDetails for the same index.
    ''' </summary>
    Public Sub SaveRowRates(ByVal rowIndex As Integer)
        _dataAccess.SetCommand("[proc_InserthoadoncuoiKH]", CommandKind.StoredProcedure)
        ' The SoHD cell is sent twice: as a number through Val and as trimmed text below.
        _dataAccess.AddParameter("@idhoadon", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "SoHD")), ParamDirection.Input, True)
        ' CStr turns Nothing into "", so a missing cell becomes an empty string. CStr of DBNull
        ' raises InvalidCastException instead.
        _dataAccess.AddParameter("@SoHoaDon", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, "SoHD"))), ParamDirection.Input, True)
        _dataAccess.AddParameter("@NgayHoaDon", SqlDataType.DateTime, Format(gridView_ins.GetRowCellValue(rowIndex, "thangtiep1"), ""), ParamDirection.Input, True)
        _dataAccess.AddParameter("@SoSeri", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, "Sose1"))), ParamDirection.Input, True)
        _dataAccess.AddParameter("@SoTienLuongAo", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, "SovND2"))), ParamDirection.Input, True)
        ' Cells soti1 to soti8 go to @Hangthu1 to @Hangthu8 through Val, and soti9 follows after
        ' the fixed @TongChiKhac_P value.
        _dataAccess.AddParameter("@Hangthu1", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti1")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Hangthu2", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti2")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Hangthu3", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti3")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Hangthu4", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti4")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Hangthu5", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti5")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Hangthu6", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti6")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Hangthu7", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti7")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Hangthu8", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti8")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@TongChiKhac_P", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Hangthu9", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti9")), ParamDirection.Input, True)
        ' VB executes only the first Case that matches. At most one group of three parameters is
        ' added for a row, and none is added when no Case matches.
        Select Case gridView_ins.GetRowCellValue(rowIndex, "")
            Case ""
                _dataAccess.AddParameter("@DonGiaPhi", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("@SanLuongCuoc", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti9")), ParamDirection.Input, True)
                _dataAccess.AddParameter("@SoTienCuoc", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                _dataAccess.AddParameter("@SanLuongVuot", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti10")), ParamDirection.Input, True)
                _dataAccess.AddParameter("@DonGiaVuot", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("@SoTienVuot", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                _dataAccess.AddParameter("@TienTro", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("@TongTien", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("@HeSo", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "soti10")), ParamDirection.Input, True)
        End Select
        _dataAccess.AddParameter("", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        ' Runs the per-row insert; SaveAll moves on to SaveRowDetails for the same row afterwards.
        _dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Sends one grid row through a stored procedure with a long fixed list of parameters in
    ''' positional order. Numeric cells pass through Val, text cells through Trim(CStr(...)), and
    ''' nullable cells through IIf checks. SaveAll calls it once per row after SaveRowRates.
    ''' </summary>
    Public Sub SaveRowDetails(ByVal rowIndex As Integer)
        _dataAccess.SetCommand("", CommandKind.StoredProcedure)
        _dataAccess.AddParameter("", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        ' IIf evaluates both branches before choosing, so the cell is read twice. A Nothing cell
        ' is sent as an empty string.
        _dataAccess.AddParameter("", SqlDataType.varchar, IIf(gridView_ins.GetRowCellValue(rowIndex, "") Is Nothing, "", gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        ' A Nothing cell becomes DBNull, so the DateTime parameter reaches the procedure as SQL
        ' NULL rather than a default date.
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(gridView_ins.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(gridView_ins.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(gridView_ins.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        ' Val returns a Double; it is bound to an int parameter, so conversion to an integer
        ' happens in the data layer.
        _dataAccess.AddParameter("", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(gridView_ins.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(gridView_ins.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        ' Executes the detail call for this row only; the loop in SaveAll supplies each index in
        ' turn.
        _dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' For each grid row, runs two UPDATE statements on tblVanTai that set vd_Seri and vd_Seri2
    ''' from the row's tiep1 cell. Both are keyed on the lblCreator id. It then deletes higher-keyed
    ''' tblVanTai records and calls BuildSaveQueries, the same step SaveAll ends with.
    ''' </summary>
    Public Sub ExecuteRowScripts()
        For i As Integer = 0 To gridView_ins.RowCount - 1
            ' The WHERE clause is the same on every iteration, so each row overwrites the previous
            ' value. With tiep1 values 5 and then 7, the record ends with 7 in both columns.
            strSQL = "UPDATE tblVanTai SET vd_Seri = " & Val(gridView_ins.GetRowCellValue(i, "tiep1")) & " WHERE vd_NgayTau = " & Val(lblCreator.Text)
            _dataAccess.ExecuteNonQuery(strSQL)
            strSQL = "UPDATE tblVanTai SET vd_Seri2 = " & Val(gridView_ins.GetRowCellValue(i, "tiep1")) & " WHERE vd_NgayTau = " & Val(lblCreator.Text)
            _dataAccess.ExecuteNonQuery(strSQL)
        Next
        ' Removes every tblVanTai record whose vd_NgayTau is greater than the id. With id 100,
        ' records keyed 101, 102 and so on are deleted. If lblCreator is empty, Val gives 0 and
        ' every record above 0 matches.
        strSQL = "DELETE FROM tblVanTai WHERE vd_NgayTau > " & Val(lblCreator.Text)
        _dataAccess.ExecuteNonQuery(strSQL)
        ' Runs after the deletion, so it operates on the table as left by the statements above.
        BuildSaveQueries()
    End Sub

End Class

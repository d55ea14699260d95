' Saves a receipt row from the form's controls and cost fields, then links other rows to it and
' posts a follow-up entry. SaveDocument sends one stored-procedure insert and reads the new id
' back into Label10. It then stamps matching transport rows with that id and writes a note built
' from the grid. Finally it calls PostJournalEntries and then AfterSave. PostJournalEntries posts
' a sp_baohanh_insert entry only for a non-zero balance. SaveLineItems resolves source ids from
' the selected combo row, inserts history and detail rows, moves the paid amount on the head row
' and rebuilds its text summary from every detail row. All three methods share _dataAccess and
' _sql, so each step sets its command text just before running it.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class AccountsForm
    Inherits Form

    ''' <summary>
    ''' The cost fields from here to bobodua are read only by SaveDocument as parameter values; as
    ''' Doubles they hold 0 until something in the class assigns them.
    ''' </summary>
    Private giatriht As Double
    Private quatang As Double
    Private bugia As Double
    Private tienvedapcom As Double
    Private thuephithoat As Double
    Private sanGioi As Double
    Private sudungdien As Double
    Private chiphithanhtoanvi As Double
    Private chiphikhac As Double
    Private bobodua As Double
    Friend Label10 As New Label
    Friend NV_cb_ngaysinh As New ComboBox
    Friend txtUsername As New TextBox
    Friend ms_nv As New TextBox
    Friend txtIdentification As New TextBox
    Friend txtphone As New TextBox
    ''' <summary>
    ''' Unlike the controls around it, GridView7 is not created here, so it is Nothing until
    ''' assigned; SaveDocument loops over it and needs it set first.
    ''' </summary>
    Friend GridView7 As GridView
    Friend txtSoLuongKT As New TextBox
    Friend txtDoanhthuDB As New TextBox
    Friend txtDoanhthu As New TextBox
    Friend txtTienKhau As New TextBox
    Friend txtLuongBaoHiem As New TextBox
    Friend txtTelegram As New TextBox
    Friend ten_cv1 As New LookUpEdit

    ''' <summary>
    ''' Runs its steps in a fixed order: insert, read the id, update transport rows, write the note,
    ''' post the entry, then AfterSave. Each step after the insert depends on the id the read-back
    ''' step stores in Label10.
    ''' </summary>
    Public Sub SaveDocument()

        ' AddParameter calls from here up to ExecuteCommand all build this one stored-procedure
        ' call, so adding, removing or reordering parameters must stay within that block.
        _dataAccess.SetCommand("sp_vuaresort_insert", CommandKind.StoredProcedure)
        ' Val reads only the leading numeric part of the text and gives 0 for text that does not
        ' start with a number, so "12abc" sends 12 and "" sends 0. The same value is used again
        ' when the id is read back.
        _dataAccess.AddParameter("@ms_pb", SqlDataType.int, Val(CountBox.Text), ParamDirection.Input, True)
        ' The picker value is sent as text in AppSettings.DateFormat, so that format must be one
        ' the DateTime parameter can read back as a date.
        _dataAccess.AddParameter("@ngay", SqlDataType.DateTime, Format(BirthDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter("@phanloai", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ms_cv", SqlDataType.int, CategoryLookUp.EditValue, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ms_kyhieu_hd", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ms_hd", SqlDataType.int, 0, ParamDirection.Input, True)
        ' ten_cv1 feeds both this id and, through its kyhieu column, the @kyhieu text; it must
        ' have a selected row when saving.
        _dataAccess.AddParameter("@ms_nv", SqlDataType.int, ten_cv1.EditValue, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ms_khachhang", SqlDataType.int, Val(CategoryLookUp2.EditValue), ParamDirection.Input, True)
        ' BranchLookup's somay column comes from its current row; its display text is sent
        ' separately as @ma_serial.
        _dataAccess.AddParameter("@somay", SqlDataType.varchar, BranchLookup.GetColumnValue("somay"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@kyhieu", SqlDataType.varchar, ten_cv1.GetColumnValue("kyhieu"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@mahang", SqlDataType.int, 15, ParamDirection.Input, True)
        _dataAccess.AddParameter("@mahang_hanghoa", SqlDataType.int, 15, ParamDirection.Input, True)
        ' giatriht is sent three times: here, as @gia_tri_hang_hoa and as @tong_gia_tri, so those
        ' three values always match.
        _dataAccess.AddParameter("@dongia", SqlDataType.float, giatriht, ParamDirection.Input, True)
        ' The number in ms_nv feeds four quantity parameters, @soluong, @so_luong_hang_hoa,
        ' @tong_so_luong and @so_luong_tinh, so all four are sent equal.
        _dataAccess.AddParameter("@soluong", SqlDataType.float, Val(ms_nv.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@vu_phi", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@qua_tang", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@bu_gia", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@bo_boc_dua", SqlDataType.float, bobodua, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chi_phi_khac", SqlDataType.float, chiphikhac, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thanh_toan_vi", SqlDataType.float, chiphithanhtoanvi, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thue_phi_thoat", SqlDataType.float, thuephithoat, ParamDirection.Input, True)
        _dataAccess.AddParameter("@su_dung_dien", SqlDataType.float, sudungdien, ParamDirection.Input, True)
        _dataAccess.AddParameter("@san_gioi_hang_hoa", SqlDataType.float, sanGioi, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chiet_khau_tien_giam", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chiet_khau_phan_tram", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chiet_khau_gia_tri", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thang_thuong_van_chuyen", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thang_thuong_doanh_so", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thang_thuong_he_thong", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chiphi_noibo", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chiphi_ngoai", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chi_phi_khac_bao_hiem", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chi_phi_lien_quan", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@no_ngoai_bi_giua_lai", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@gia_tri_hang_hoa", SqlDataType.float, giatriht, ParamDirection.Input, True)
        _dataAccess.AddParameter("@so_luong_hang_hoa", SqlDataType.float, Val(ms_nv.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@bhxh_benA", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@bhxh_benB", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@kphchibenA", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@kphchibenB", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@xagiua", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@trunggian", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chiphilythuyet", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@tratrunggian", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@b_dem_dua", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@b_dem_dau", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chiphi_cau_vang", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thanh_nguyen_tp", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@luu_dem", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@le_phi_cau_chi_phi", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_dam", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@cuoc_phi_van_chuyen", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@cuoc_phi_ta_long", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chi_phi_BS", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@gia_tri_tien_thuong", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chi_phi_di_duong", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@chi_phi_khac_van_chuyen", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thang_thuong_dai_ly", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@giam_phi_chiet_khau_bo", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@vu_phi_giam_gia", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_1", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_3", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_4", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@tong_gia_tri", SqlDataType.float, Val(giatriht), ParamDirection.Input, True)
        _dataAccess.AddParameter("@tong_so_luong", SqlDataType.float, Val(ms_nv.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_5", SqlDataType.float, 0, ParamDirection.Input, True)
        ' BalanceBox also decides whether PostJournalEntries posts anything, so this value and
        ' that entry come from the same text.
        _dataAccess.AddParameter("@so_du", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_6", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@so_luong_tinh", SqlDataType.float, Val(ms_nv.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_7", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ghi_chu_phi", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_8", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_9", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_10", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_11", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_12", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ms_phi_tabao", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' DBNull.Value sends SQL NULL for this date rather than a default date.
        _dataAccess.AddParameter("@ngay_thanh_toan_vi", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddParameter("@note", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@print_name", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@tenngan_hang", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@sum_sl_kem_theo", SqlDataType.varchar, Trim(CustomerNameBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@thang_thuong_hoc_hanh", SqlDataType.float, Val(txtphone.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ma_khach", SqlDataType.varchar, Trim(txtIdentification.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@loai_tien_te", SqlDataType.int, Val(CurrencyLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@loaisl_kem_theo", SqlDataType.int, AppSettings.DefaultTypeId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ghi_chu_them", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@sum_dvt_kem_theo", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@sum_dgia_kem_theo", SqlDataType.nvarchar, Trim(txtTelegram.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ten_may", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The timestamp is sent as text: the configured date format followed by 24-hour hours,
        ' minutes and seconds.
        _dataAccess.AddParameter("@timetb", SqlDataType.nvarchar, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@loai_tien", SqlDataType.varchar, AppSettings.CurrencyCode, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ma_serial", SqlDataType.varchar, Trim(BranchLookup.Text), ParamDirection.Input, True)
        ' The fields tienvedapcom, quatang and bugia go to parameters with different names. Val on
        ' a Double passes the same number through.
        _dataAccess.AddParameter("@giatridonhangtruoc", SqlDataType.float, Val(tienvedapcom), ParamDirection.Input, True)
        _dataAccess.AddParameter("@alepphidinhkem", SqlDataType.float, Val(quatang), ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_chuyen_truong", SqlDataType.float, Val(bugia), ParamDirection.Input, True)
        _dataAccess.AddParameter("@nguon_tiep_nhan", SqlDataType.float, Val(txtTienKhau.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@doanh_thu", SqlDataType.float, Val(txtDoanhthu.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@doanh_thu_db", SqlDataType.float, Val(txtDoanhthuDB.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@so_luong_kt", SqlDataType.float, Val(txtSoLuongKT.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@luong_bao_hiem", SqlDataType.float, Val(txtLuongBaoHiem.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@trang_thai_lich_su", SqlDataType.float, Val(HistoryStatusTextBox.Text), ParamDirection.Input, True)
        ' The status goes as the string "0" because this parameter is declared varchar.
        _dataAccess.AddParameter("@trang_thai", SqlDataType.varchar, "0", ParamDirection.Input, True)
        _dataAccess.AddParameter("@phi_khac_13", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()

        ' The new receipt id is read back as the highest vuaresort_id under the @ms_pb sent.
        ' Label10 then carries this id into every step below.
        _sql = "SELECT MAX(vuaresort_id) FROM vuaresort where ms_pb = " & Val(CountBox.Text)
        ' The id is kept as label text, and each later use turns it back into a number with Val,
        ' so an empty result would act as 0.
        Label10.Text = CStr(_dataAccess.ExecuteScalar(_sql))

        ' Only grid rows with a positive soluong touch the transport table; rows with zero or
        ' negative quantity are skipped.
        For c As Integer = 0 To GridView7.RowCount - 1
            If GridView7.GetRowCellValue(c, "soluong") > 0 Then
                ' Whether ma_co_dinh equals AppSettings.DefaultTypeId decides which column the
                ' quantity is matched against: sanphamthem if it does, nho_to if it does not.
                If GridView7.GetRowCellValue(c, "ma_co_dinh") = AppSettings.DefaultTypeId Then
                    ' The grid row index is matched as vuaresort_id c + 1, so grid row 0 pairs
                    ' with transport id 1 and row 2 with id 3. The grid order must therefore
                    ' follow those ids. Single quotes in the ten_cv1 value are doubled so the
                    ' literal stays intact.
                    _sql = "UPDATE transport SET sosanhchu = '" & Val(Label10.Text) & "' where ms_loaihd = '" & Replace(Convert.ToString(ten_cv1.EditValue), "'", "''") & "' and vu_so_kip = '" & AppSettings.ShiftId & "'" & " and vuaresort_id = " & c + 1 & "" & " and sanphamthem = " & Val(GridView7.GetRowCellValue(c, "soluong"))
                    _dataAccess.ExecuteNonQuery(_sql)
                Else
                    _sql = "UPDATE transport SET sosanhchu = '" & Val(Label10.Text) & "' where ms_loaihd = '" & Replace(Convert.ToString(ten_cv1.EditValue), "'", "''") & "' and vu_so_kip = '" & AppSettings.ShiftId & "'" & " and vuaresort_id = " & c + 1 & "" & " and nho_to = " & Val(GridView7.GetRowCellValue(c, "soluong"))
                    _dataAccess.ExecuteNonQuery(_sql)
                End If
            End If
        Next

        ' Collects loaimayin from every row with a non-empty ma_co_dinh. A comma goes only between
        ' items, so values A, a row with an empty code, then B give "A,B".
        Dim loaimayin As String = ""
        For c As Integer = 0 To GridView7.RowCount - 1
            ' Convert.ToString turns Nothing or DBNull into "", so rows with no code are left out.
            If Convert.ToString(GridView7.GetRowCellValue(c, "ma_co_dinh")) <> "" Then
                If loaimayin <> "" Then
                    loaimayin = loaimayin & "," & GridView7.GetRowCellValue(c, "loaimayin")
                Else
                    loaimayin = GridView7.GetRowCellValue(c, "loaimayin")
                End If
            End If
        Next

        ' Overwrites the note with the joined list. Quotes are doubled, and an empty list writes
        ' an empty note.
        _sql = "UPDATE vuaresort set note = '" & Replace(loaimayin, "'", "''") & "' where vuaresort_id = " & Val(Label10.Text)
        _dataAccess.ExecuteNonQuery(_sql)

        ' The id in Label10 is converted back to Integer and passed as head_id, with _branchId as
        ' office_id.
        PostJournalEntries(CInt(Val(Label10.Text)), _branchId)
        ' AfterSave runs last, after the posting step and its message box.
        AfterSave()

    End Sub

    ''' <summary>
    ''' Posts one entry for the balance and does nothing when BalanceBox reads 0, including when its
    ''' text is empty or not a number.
    ''' </summary>
    Public Sub PostJournalEntries(ByVal head_id As Integer, ByVal office_id As Integer)
        If Val(BalanceBox.Text) <> 0 Then
            Dim noibobh As Integer = 0
            ' Runs sp_get_nhombh as a text command. The office id, the warranty start and end
            ' dates in yyyy-MM-dd form and the user id are passed, and its single result becomes
            ' @ms_nhombh.
            _sql = "EXEC sp_get_nhombh " & office_id & ", '" & Format(AppSettings.WarrantyStartDate, "yyyy-MM-dd") & "', '" & Format(AppSettings.WarrantyEndDate, "yyyy-MM-dd") & "', " & AppSettings.UserId
            noibobh = CInt(_dataAccess.ExecuteScalar(_sql))
            _dataAccess.SetCommand("sp_baohanh_insert", CommandKind.StoredProcedure)
            ' The from and to date parameters both get the same picker date.
            _dataAccess.AddParameter("@hddi_noboi", SqlDataType.DateTime, Format(BirthDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            _dataAccess.AddParameter("@hdden_noboi", SqlDataType.DateTime, Format(BirthDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            _dataAccess.AddParameter("@ms_hd", SqlDataType.int, office_id, ParamDirection.Input, True)
            _dataAccess.AddParameter("@ms_nhombh", SqlDataType.int, noibobh, ParamDirection.Input, True)
            _dataAccess.AddParameter("@ms_pn", SqlDataType.int, head_id, ParamDirection.Input, True)
            ' The sign of the balance only picks a branch. A negative balance is negated, so -250
            ' and 250 both send 250 as each amount. The other two parameters are the same in both
            ' branches.
            If Val(BalanceBox.Text) < 0 Then
                _dataAccess.AddParameter("@thanhtienbh", SqlDataType.float, Val(BalanceBox.Text) * -1, ParamDirection.Input, True)
                _dataAccess.AddParameter("@loaitien", SqlDataType.int, Val(ten_cv1.EditValue), ParamDirection.Input, True)
                _dataAccess.AddParameter("@thanhtienbhqd", SqlDataType.float, Val(BalanceBox.Text) * -1, ParamDirection.Input, True)
                _dataAccess.AddParameter("@loai_tien_bh", SqlDataType.int, AppSettings.DefaultCurrencyId, ParamDirection.Input, True)
                _dataAccess.AddParameter("@thanhtien_bh_cotuong", SqlDataType.float, Val(BalanceBox.Text) * -1, ParamDirection.Input, True)
            Else
                _dataAccess.AddParameter("@thanhtienbh", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("@loaitien", SqlDataType.int, Val(ten_cv1.EditValue), ParamDirection.Input, True)
                _dataAccess.AddParameter("@thanhtienbhqd", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("@loai_tien_bh", SqlDataType.int, AppSettings.DefaultCurrencyId, ParamDirection.Input, True)
                _dataAccess.AddParameter("@thanhtien_bh_cotuong", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
            End If
            ' Joins branch text, trimmed count and category text with " - ". For example, branch
            ' "A", count "12" and category "X" give "A - 12 - X".
            _dataAccess.AddParameter("@mahang_hanghoa", SqlDataType.varchar, BranchLookup.Text & " - " & Trim(CountBox.Text) & " - " & CategoryLookUp.Text, ParamDirection.Input, True)
            _dataAccess.AddParameter("@ghichu", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' The document number joins branch text and the untrimmed count text with no
            ' separator, so "A" and "12" give "A12".
            _dataAccess.AddParameter("@so_chung_tu", SqlDataType.varchar, BranchLookup.Text & CountBox.Text, ParamDirection.Input, True)
            _dataAccess.AddParameter("@trang_thai", SqlDataType.int, 0, ParamDirection.Input, True)
            _dataAccess.AddParameter("@duyet", SqlDataType.int, 0, ParamDirection.Input, True)
            _dataAccess.AddParameter("@ten_may", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
            ' The time is passed as formatted text into a DateTime parameter, so the configured
            ' date format must be readable as a date.
            _dataAccess.AddParameter("@thoi_gian", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
            _dataAccess.AddParameter("@loai_tien", SqlDataType.varchar, AppSettings.CurrencyCode, ParamDirection.Input, True)
            _dataAccess.AddParameter("@ghi_chu_1", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.AddParameter("@ghi_chu_2", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.AddParameter("@ms_nguoi_tao", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
            _dataAccess.AddParameter("@ghi_chu_3", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.ExecuteCommand()
            ' The message shows the product column from BranchLookup and the balance with its
            ' original sign, not the absolute amount sent above.
            MsgBox("Xuất bảo hành tự động cho " & BranchLookup.GetColumnValue("tensanpham") & " " & "với thành tiền" & " " & Val(BalanceBox.Text), MsgBoxStyle.Information)
        End If
    End Sub

    Public Sub AfterSave()

    End Sub

    ''' <summary>
    ''' Records a payment line against head_ID: it resolves source ids, inserts history and detail
    ''' rows, moves the amount from con_lai to da_thu, and rebuilds the head's summary text.
    ''' </summary>
    Public Sub SaveLineItems(ByVal head_ID As Integer, ByVal sub_ID As Integer, ByVal ma_so As String, ByVal thang As String, ByVal ghi_chu As String)

        ' Reads ms_loai from the row of table 0 at the combo's SelectedIndex. The table rows must
        ' be in the same order as the combo items, and with no selection the index is -1, so the
        ' row lookup fails.
        Dim m1 As Object = _dataSet.Tables(0).Rows(NV_cb_ngaysinh.SelectedIndex)("ms_loai")

        Dim isTransfer As Integer = 0
        Dim istatus As Integer = 0
        Dim from_office As Integer = 0

        ' ms_loai 4, 12 or 32 reads transfer_id and 13 reads phieubh_id. Any other value leaves
        ' isTransfer, istatus and from_office at 0, and the steps below then run with those zeros.
        If m1 = 4 OrElse m1 = 12 OrElse m1 = 32 Then

            _sql = "SELECT transfer_id FROM phieutiepnhan WHERE phieutiep_nhan_id = " & NV_cb_ngaysinh.SelectedValue
            isTransfer = CInt(_dataAccess.ExecuteScalar(_sql))
            ' istatus comes from CategoryLookUp2 and from_office from the combo's selected value;
            ' CInt fails if either cannot be converted.
            istatus = CInt(CategoryLookUp2.EditValue)
            from_office = CInt(NV_cb_ngaysinh.SelectedValue)

        ElseIf m1 = 13 Then

            _sql = "SELECT phieubh_id FROM phieutiepnhan WHERE phieutiep_nhan_id = " & NV_cb_ngaysinh.SelectedValue
            isTransfer = CInt(_dataAccess.ExecuteScalar(_sql))
            istatus = CInt(CategoryLookUp2.EditValue)
            from_office = CInt(NV_cb_ngaysinh.SelectedValue)

        End If

        Dim isTransport As Integer = 0

        ' Finds the vuaresort row whose head id is the resolved source id and whose thang equals
        ' the number read from thang.
        _sql = "SELECT vuaresort_id FROM vuaresort WHERE vuaresort_head_id = " & isTransfer & " AND thang = " & Val(thang)

        isTransport = CInt(_dataAccess.ExecuteScalar(_sql))

        ' ExecuteInsertProcedure gets the resolved ids before the history row is written.
        ExecuteInsertProcedure(isTransfer, istatus, from_office, isTransport, head_ID, ghi_chu)

        ' OUTPUT INSERTED.history_id returns the new row's id as the query's single value, so
        ' ExecuteScalar reads it directly.
        _sql = "INSERT INTO history_transfer (transfer_id, vuaresort_id, ms_nv, ten_may, loai_tien) OUTPUT INSERTED.history_id VALUES (" & isTransfer & ", " & isTransport & ", " & AppSettings.UserId & ", N'" & My.Computer.Name & "', '" & AppSettings.CurrencyCode & "')"

        ' The new history id is passed on as @phieutiep_nhan_sub_id in the detail insert.
        Dim id As Integer = CInt(_dataAccess.ExecuteScalar(_sql))

        _dataAccess.SetCommand("sp_vuaresort_detail_insert", CommandKind.StoredProcedure)
        ' vuaresort_id is sent as 0 while the head id is passed separately.
        _dataAccess.AddParameter("@vuaresort_id", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@vuaresort_head_id", SqlDataType.int, head_ID, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phieutiep_nhan_sub_id", SqlDataType.int, id, ParamDirection.Input, True)
        _dataAccess.AddParameter("@phieutiep_nhan_id", SqlDataType.int, isTransfer, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thuctu_pn", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The amount typed in txtUsername is sent here and also used below to adjust da_thu and
        ' con_lai, so both use the same number.
        _dataAccess.AddParameter("@send_vu_so_kip", SqlDataType.float, Val(txtUsername.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@thanh_vien_bac_si", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@note", SqlDataType.varchar, "1", ParamDirection.Input, True)
        _dataAccess.AddParameter("@loaithanhtoan", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()

        ' Moves the amount between the two totals. For example, da_thu 100 and con_lai 400 with
        ' 150 entered become 250 and 250, so their sum does not change.
        _sql = "UPDATE vuaresort SET da_thu = da_thu + " & Val(txtUsername.Text) & ", con_lai = con_lai - " & Val(txtUsername.Text) & " WHERE vuaresort_id = " & head_ID
        _dataAccess.ExecuteNonQuery(_sql)

        ' The highest matching detail id for this selection, sub id and head.
        _sql = "SELECT MAX(vuaresort_id) FROM vuaresort_detail WHERE phieutiep_nhan_id = " & NV_cb_ngaysinh.SelectedValue & " AND sub_id = " & sub_ID & " AND vuaresort_head_id = " & head_ID
        ' Picks the highest detail id for the selection, sub id and head. CInt fails if no row
        ' matches and the query returns NULL.
        Dim detailId As Integer = CInt(_dataAccess.ExecuteScalar(_sql))

        Dim real As String = ""

        Dim thong_so As DataSet = New DataSet

        ' Loads every detail row of the head, not just the new one, sorted by ms_sp, so the
        ' summary is rebuilt in full each time.
        _sql = "SELECT ms_sp, so_luong, don_gia FROM vuaresort_detail WHERE vuaresort_head_id = " & head_ID & " ORDER BY ms_sp"
        _dataAccess.FillDataSet(_sql, thong_so)

        ' Builds the summary with "; " only between entries. A zero don_gia shows the quantity
        ' alone. For example, rows (A, 2, 0) and (B, 3, 5) give "A (2); B (3 x 5)".
        For k As Integer = 0 To thong_so.Tables(0).Rows.Count - 1
            If k <> 0 Then
                If thong_so.Tables(0).Rows(k)("don_gia") = 0 Then
                    real = real & "; " & thong_so.Tables(0).Rows(k)("ms_sp") & " (" & thong_so.Tables(0).Rows(k)("so_luong") & ")"
                Else
                    real = real & "; " & thong_so.Tables(0).Rows(k)("ms_sp") & " (" & thong_so.Tables(0).Rows(k)("so_luong") & " x " & thong_so.Tables(0).Rows(k)("don_gia") & ")"
                End If
            Else
                If thong_so.Tables(0).Rows(k)("don_gia") = 0 Then
                    real = thong_so.Tables(0).Rows(k)("ms_sp") & " (" & thong_so.Tables(0).Rows(k)("so_luong") & ")"
                Else
                    real = thong_so.Tables(0).Rows(k)("ms_sp") & " (" & thong_so.Tables(0).Rows(k)("so_luong") & " x " & thong_so.Tables(0).Rows(k)("don_gia") & ")"
                End If
            End If
        Next

        ' Replaces noi_dung with the rebuilt text. The N prefix keeps Unicode text, and doubled
        ' quotes keep product codes containing apostrophes intact.
        _sql = "UPDATE vuaresort SET noi_dung = N'" & Replace(real, "'", "''") & "' WHERE vuaresort_id = " & head_ID
        _dataAccess.ExecuteNonQuery(_sql)

    End Sub

End Class

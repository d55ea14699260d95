Partial Public Class EntryForm3
    Inherits System.Windows.Forms.Form

    Friend TxtNetAmount As System.Windows.Forms.TextBox
    Friend TxtNote As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Hides the detail columns, sets header captions and alignment, and then sizes every column to
    ''' its content. Columns are looked up by name, so each name used here must exist in the table
    ''' bound by LoadRecords, or the lookup fails and the method throws. colHMCT gets a header
    ''' twice, and the later assignment is the one that stays.
    ''' </summary>
    Public Sub ConfigureGrid()
        GridItems.Columns("colSTT_DanhSachNhaThau_PMU").Visible = False
        GridItems.Columns("colMaNhaThau").Visible = False
        GridItems.Columns("colNhaThau").Visible = False
        GridItems.Columns("colNhomNhaThau").Visible = False
        GridItems.Columns("colIDLoaiHopDong").Visible = False
        GridItems.Columns("colSoHopDong").Visible = False
        GridItems.Columns("colDuocVayVon").Visible = False
        GridItems.Columns("colNgayHieuLuc").Visible = False
        GridItems.Columns("colNgayHetHieuLuc").Visible = False
        GridItems.Columns("colLyDoNgungHieuLuc").Visible = False
        GridItems.Columns("colNgayNgungHieuLuc").Visible = False
        GridItems.Columns("colMaHopDong").Visible = False
        GridItems.Columns("colHMCT").HeaderText = ""
        GridItems.Columns("colSoQuyetDinhThanhLap").Visible = False
        GridItems.Columns("colNguoiKy").Visible = False
        GridItems.Columns("colChucVu").Visible = False
        GridItems.Columns("colNoiBanHanh").Visible = False
        GridItems.Columns("colNgayBanHanh").Visible = False
        GridItems.Columns("colNgayKy").Visible = False
        GridItems.Columns("colTenNhaThau_Chartered").Visible = False
        GridItems.Columns("colLoaiHinh").Visible = False
        GridItems.Columns("colLinhVuc").Visible = False
        GridItems.Columns("colNhaThauChinh").Visible = False
        GridItems.Columns("colTinhThanh").Visible = False
        GridItems.Columns("colDiaChi").Visible = False
        GridItems.Columns("colNguoiDaiDien").Visible = False
        GridItems.Columns("colChucVuNguoiKy").Visible = False
        GridItems.Columns("colDienThoai").Visible = False
        GridItems.Columns("colFax").Visible = False
        GridItems.Columns("colMaSoThuePMU").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("").Visible = False
        GridItems.Columns("colHMCT_Ngoai").HeaderText = ""
        GridItems.Columns("colNgansach_Ngoai").HeaderText = ""
        GridItems.Columns("colHMCT_Trong").HeaderText = ""
        GridItems.Columns("colNgansach_Trong").HeaderText = ""
        GridItems.Columns("colHMCT_Khac").HeaderText = ""
        GridItems.Columns("colNgansach_Khac").HeaderText = ""
        GridItems.Columns("colHMCT").HeaderText = ""
        GridItems.Columns("colNgansach").HeaderText = ""
        GridItems.Columns("colMaHopDong_ChiTiet").HeaderText = ""
        ' Alignment is also set on columns that were hidden above, so it takes effect only if one
        ' of them is made visible again.
        GridItems.Columns("colMaNhaThau").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridItems.Columns("colHMCT_Trong").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridItems.Columns("colNgayHieuLuc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridItems.Columns("colNgayNgungHieuLuc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridItems.Columns("colHMCT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridItems.Columns("colNgansach").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridItems.Columns("colMaHopDong_ChiTiet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridItems.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridItems.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' AutoSizeColumnsMode AllCells measures every cell in each visible column, so the widths
        ' follow the data that is currently loaded and are recalculated as rows change.
        GridItems.Refresh()
        GridItems.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    ''' <summary>
    ''' Rebuilds the main grid from one of two select commands, chosen by AppSettings.FilterMode. It
    ''' rebinds GridItems to the first table and updates the summary label. Every call to
    ''' LoadRecords from SetupControls, RefreshAfterSave and RefreshAfterDelete passes
    ''' AppSettings.DefaultFilter as code.
    ''' </summary>
    Public Sub LoadRecords(ByVal code As String)
        ' Clear empties the rows of every table but keeps their tables, so the refill below starts
        ' from an empty set and does not append to old rows.
        _mainDataSet.Clear()
        If AppSettings.FilterMode = "" Then
            ' The date comes from another form's control and is written in dd/MM/yyyy form. The
            ' database must read the text in that day-first order, or a date such as 03/04 is read
            ' with day and month swapped.
            _commandText = "SP_HopDongDauThau_GIKV_Select " & SqlText(code) & "" & My.Forms.ListingForm.bqzc.Value.Date.ToString("dd/MM/yyyy")
            ' FilterValue is reset only in this branch. The other branch leaves it as it was.
            AppSettings.FilterValue = ""
        Else
            ' filter is never changed before it is joined into the command, so it always adds the
            ' same text.
            Dim filter As String = ""
            ' The text boxes are trimmed and passed through SqlText before they are joined in, so
            ' a quote typed in them is doubled. Both dates use the same dd/MM/yyyy form as the
            ' other branch.
            _commandText = "SP_HopDongDauThau_Select '" & SqlText(code) & "" & Format(DtpIssueDate.Value, "dd/MM/yyyy") & "" & Format(DtpDueDate.Value, "dd/MM/yyyy") & "" & SqlText(Trim(TxtQuantity.Text)) & "" & SqlText(Trim(TxtQuantity.Text)) & "" & SqlText(Trim(TxtCode.Text)) & "" & filter & "" & AppSettings.UnitId & ""
        End If
        _database.LoadDataSource(_commandText, _mainDataSet)
        ' Binding to DefaultView means the grid follows the view's sort and filter.
        ' GridItems.CurrentRow, which SaveMaster and LoadSelectedRow read, is a row of this view.
        GridItems.DataSource = _mainDataSet.Tables(0).DefaultView
        ' Rows.Count counts grid rows, and that total includes the blank new row when the grid
        ' allows adding rows.
        LblSummary.Text = "Danh sách nhà thầu (" & GridItems.Rows.Count
        ' Nothing in this method sets _gridConfigured, so ConfigureGrid runs after every load
        ' while the flag stays False.
        If Not _gridConfigured Then
            ConfigureGrid()
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal. For example,
    ''' it's becomes it''s. Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    'Load combobox
    Public Sub FillComboFromQuery(ByVal cbo As ComboBox, ByVal sql As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        _commandText = sql
        _database.LoadDataSource(_commandText, ds)
        cbo.DataSource = ds.Tables(0).DefaultView
        cbo.ValueMember = ds.Tables(0).Columns(0).ColumnName
        cbo.DisplayMember = ds.Tables(0).Columns(1).ColumnName
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Loads into LookupData, which SaveMaster, SaveRecord and LoadSelectedRow index by
    ''' CategoryBox.SelectedIndex. Because the combo is bound to the same table's DefaultView, row n
    ''' matches item n only while that view stays unsorted and unfiltered. Loading another combo
    ''' through this method replaces the data under CategoryBox as well.
    ''' </summary>
    Public Sub FillComboFromCache(ByVal cbo As ComboBox, ByVal sql As String)
        ' Clearing first stops rows from an earlier load from staying in front of the new ones and
        ' shifting the index match.
        LookupData.Clear()
        _commandText = sql
        _database.LoadDataSource(_commandText, LookupData)
        cbo.DataSource = LookupData.Tables(0).DefaultView
        cbo.ValueMember = LookupData.Tables(0).Columns(0).ColumnName
        cbo.DisplayMember = LookupData.Tables(0).Columns(1).ColumnName
    End Sub

    'Load combobox
    Public Sub FillComboWithCodes(ByVal cbo As ComboBox, ByVal sql As String)
        _entryData.Clear()
        _commandText = sql
        _database.LoadDataSource(_commandText, _entryData)
        cbo.DataSource = _entryData.Tables(0).DefaultView
        cbo.ValueMember = _entryData.Tables(0).Columns(0).ColumnName
        cbo.DisplayMember = _entryData.Tables(0).Columns(3).ColumnName
    End Sub

    ''' <summary>
    ''' Fills cbo with plain text items, with a blank item first. Item n+1 therefore holds row n,
    ''' and the combo carries no value member. CStr throws on a DBNull in column 1.
    ''' </summary>
    Public Sub FillComboItems(ByVal cbo As ComboBox, ByVal sql As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        _commandText = sql
        _database.LoadDataSource(_commandText, ds)
        cbo.Items.Clear()
        cbo.Items.Add("")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            cbo.Items.Add(CStr(ds.Tables(0).Rows(i)(1)))
        Next
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' The two arguments are joined into the statement exactly as given. Unlike LoadRecords,
    ''' nothing here passes them through SqlText.
    ''' </summary>
    Public Sub RunCommand(ByVal code As String, ByVal value As String)
        _commandText = "" & code & "" & value & ""
        _database.ExecuteNonQuery(_commandText)
    End Sub

    ''' <summary>
    ''' Saves a new record, then its detail rows and header, posts amounts, optionally saves an
    ''' entry, and may print. The order matters because every later step is keyed on the recordId
    ''' read back after the insert.
    ''' </summary>
    Public Sub SaveRecord()
        ' The check comes before any database call, so a positive amount with no account selected
        ' saves nothing. Val reads blank text as 0, so a blank AmountBox skips the check.
        If Val(AmountBox.Text) > 0 AndAlso CboAccount.SelectedIndex = -1 Then
            MsgBox("Bạn chưa chọn nhà thầu phụ", vbInformation)
            CboAccount.Focus()
            Exit Sub
        End If
        Dim dateRange As String = ""
        ' dateRange feeds the two scalar queries below, and dateRangeText is passed to
        ' InsertHeader and SaveEntry. Both are built from the same period bounds in dd/MM/yyyy
        ' form.
        dateRange = "" & Format(AppSettings.PeriodStart, "dd/MM/yyyy") & "" & Format(AppSettings.PeriodEnd, "dd/MM/yyyy") & ""
        Dim dateRangeText As String = ""
        dateRangeText = "" & Format(AppSettings.PeriodStart, "dd/MM/yyyy") & "" & Format(AppSettings.PeriodEnd, "dd/MM/yyyy") & ""
        Dim newId As Integer = 0
        _commandText = "" & dateRange & "" & AppSettings.UnitId
        ' newId is one more than the scalar result, so 41 gives 42.
        newId = CInt(_database.ExecuteScalar(_commandText) + 1)
        Dim newNumber As Integer = 0
        _commandText = "" & dateRange & "" & AppSettings.UnitId
        newNumber = CInt(_database.ExecuteScalar(_commandText))
        ' Writing the number into NameBox makes the insert below, the confirmation message and
        ' InsertHeader all use this generated number, not what the user typed.
        NameBox.Text = newNumber
        Dim typeId As Integer = 0
        Dim kind As Object
        Dim recordId As Integer
        ' typeId stays 0 when _typeCombo.Text matches none of the cases, and 0 is then sent as
        ' @solandieuchinh.
        Select Case _typeCombo.Text
            Case ""
                typeId = GetRecordIdByCode("")
            Case ""
                typeId = GetRecordIdByCode("")
            Case ""
                typeId = GetRecordIdByCode("")
        End Select
        _database.SetCommand("SP_Insert_ChiTiet_HopDong_DauThau", CommandKind.StoredProcedure)
        _database.AddParameter("@ID", SqlDataType.Int, newId, ParamDirection.Input, True)
        _database.AddParameter("@IDHopdong_DauThau", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@SoHopDong", SqlDataType.Int, newNumber, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, NameBox.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, _typeCombo.Text, ParamDirection.Input, True)
        _database.AddParameter("@Solan", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("@Ngay", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, Val(LblAmount.Text), ParamDirection.Input, True)
        _database.AddParameter("@NgayHieuLuc", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter("@NgayHetHieuLuc", SqlDataType.Float, Val(TxtRate.Text), ParamDirection.Input, True)
        _database.AddParameter("@NgayGui", SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter("@Logickhoanvay_ID", SqlDataType.Int, CStr(CategoryBox.SelectedValue), ParamDirection.Input, True)
        _database.AddParameter("@solandieuchinh", SqlDataType.Int, typeId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, Val(_subtotalBox.Text), ParamDirection.Input, True)
        ' A category must be selected. With SelectedIndex -1, as ClearForm leaves it, Rows(-1)
        ' throws before the insert runs.
        kind = LookupData.Tables(0).Rows(CategoryBox.SelectedIndex)("")
        ' Each branch adds the same eight named parameters in the same order and differs only in
        ' which four take form values and which take 0. A kind that matches no branch adds none of
        ' the eight.
        If kind = "" Then
            _database.AddParameter("@Mucdautu_Phancap_Cuagocvay", SqlDataType.Float, Val(TxtGrossAmount.Text), ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Phancap_Cuagocvay", SqlDataType.Float, Val(TxtNetAmount.Text), ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Phancap_Cuaphan_dtpt", SqlDataType.Float, Val(TxtDiscount.Text), ParamDirection.Input, True)
            _database.AddParameter("@NamkeHoach_Phancap_Cuaphan_dtpt", SqlDataType.Float, Val(TxtTax.Text), ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Giaingan_Cuagocvay", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Giaingan_Cuagocvay", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Giaingan_Cuaphan_dtpt", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Giaingan_Cuaphan_dtpt", SqlDataType.Float, 0, ParamDirection.Input, True)
        ElseIf kind = "" Then
            _database.AddParameter("@Mucdautu_Phancap_Cuagocvay", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Phancap_Cuagocvay", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Phancap_Cuaphan_dtpt", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@NamkeHoach_Phancap_Cuaphan_dtpt", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Giaingan_Cuagocvay", SqlDataType.Float, Val(TxtGrossAmount.Text), ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Giaingan_Cuagocvay", SqlDataType.Float, Val(TxtNetAmount.Text), ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Giaingan_Cuaphan_dtpt", SqlDataType.Float, Val(TxtDiscount.Text), ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Giaingan_Cuaphan_dtpt", SqlDataType.Float, Val(TxtTax.Text), ParamDirection.Input, True)
        ElseIf kind = "" Then
            _database.AddParameter("@Mucdautu_Phancap_Cuagocvay", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Phancap_Cuagocvay", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Phancap_Cuaphan_dtpt", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@NamkeHoach_Phancap_Cuaphan_dtpt", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Giaingan_Cuagocvay", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Giaingan_Cuagocvay", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Mucdautu_Giaingan_Cuaphan_dtpt", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("@Namkehoach_Giaingan_Cuaphan_dtpt", SqlDataType.Float, 0, ParamDirection.Input, True)
        End If
        ' _totalBox is sent twice, as @HMCTUocToanSauDieuChinh and again in an unnamed parameter.
        _database.AddParameter("@HMCTTuyChinh", SqlDataType.Float, Val(TxtTotal.Text), ParamDirection.Input, True)
        _database.AddParameter("@NgansachDieuChinh", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.AddParameter("@HMCTUocToanSauDieuChinh", SqlDataType.Float, Val(_totalBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, Val(_totalBox.Text), ParamDirection.Input, True)
        _database.AddParameter("@Noidung_dieuchinh", SqlDataType.VarChar, CboCustomer.Text, ParamDirection.Input, True)
        _database.AddParameter("@Ghichu", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@Thamchieu_nguon", SqlDataType.VarChar, CboAccount.Text, ParamDirection.Input, True)
        _database.AddParameter("@DieuChinhGiaTri_HieuLuc", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@DieuChinhThoiGian", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        ' The machine name, current time and user name record where and by whom the save was made.
        _database.AddParameter("", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DateTime.Now.ToString(""), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, AppSettings.UserName, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@CapNoiMang_Didong", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("@CapNoiMang_Internet", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("@ThueChuyenMachAo", SqlDataType.VarChar, "", ParamDirection.Input, True)
        ' DBNull.Value sends SQL NULL for these unused dates instead of a default date.
        _database.AddParameter("@NgayYeuCauBanGiao", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("@SoHopDong_ThueBao_BaoHanh", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("@SoHopDong_Maytinh_BaoHanh", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@Thoihanbaohanh_Thuebao", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("@Logic_ketnoi_bts", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("@Hopdong_thaotac_kythuat_Bts", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@Ngay_BBBG_Bts", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("@ThamChieuHoSoNhaThau", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@NgayThoiHanBaoHanh_LapDatSPTB", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("@SoNamBaoDam_SuaChua_ChoSPTB", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@ThaoTacKyThuat_LapDatSPTB", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@DiaDiemThaoTac_LapDatSPTB", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@ThaoTacKyThuat_SuaChua", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@DiaDiemThaoTac_SuaChua", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@LaySo", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@HopDong_SuaChua_SPTB", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@NguyenLy_VanHanh", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@NgayYeuCauBanGiao_LapDatSPTB", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("@LaySoNgay_VanHanh", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@NgayYeuCauBanGiao_VanHanh", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("@ThamChieuHoSoNhaThauPhanMem_VanHanh", SqlDataType.VarChar, CboCustomer.Text, ParamDirection.Input, True)
        _database.AddParameter("@NguyenLy_BaoTriSuaChua", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@ThamChieuHoSoNhaThauPhanMem_BaoTriSuaChua", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@LayNgay_UocTinh_LapDatSPTB", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@Ngay_LapDatSPTB", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@SoLuong_LapDatSPTB", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@TiLe_UocTinh_LapDatSPTB", SqlDataType.VarChar, Trim(TxtNote.Text), ParamDirection.Input, True)
        _database.AddParameter("@LayNgay_UocTinh_SuaChua", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("@txtKetQua_Tong_HMCTCoThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.AddParameter("@txtKetQua_Tong_NamKeHoach_CoThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.AddParameter("@txtKetQua_Tong_Quy_QHTC_Len8CotKhacNhauSauDieuChinh_CoThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.AddParameter("@IDHopDongNhaThau", SqlDataType.Int, AppSettings.UnitId, ParamDirection.Input, True)
        ' The insert runs through Execute, and recordId is read afterwards by a separate scalar
        ' query keyed on the user name and unit id, not returned by the procedure.
        _database.Execute()
        _commandText = "" & AppSettings.UserName & "" & CStr(AppSettings.UnitId)
        recordId = CInt(_database.ExecuteScalar(_commandText))
        ' InsertDetails runs for every row of GridHistory. SaveDetails, by contrast, looks at the
        ' tick and quantity of each row.
        For each_row As Integer = 0 To GridHistory.Rows.Count - 1
            InsertDetails(recordId, each_row)
        Next
        ' The header is written after the detail rows, using the same recordId and the number now
        ' in NameBox.
        InsertHeader(recordId, typeId, NameBox.Text, dateRangeText)
        ' The confirmation is shown before posting and the optional entry, so if a later step
        ' throws, the record and its details are already saved.
        MsgBox("Đã thêm hợp đồng " & NameBox.Text & "", vbInformation)
        ApplyPostingRules("", recordId)
        ' SaveEntry runs only when the amount is positive and an account is selected, using the
        ' payment date as text. Because of the check at the top, a save that reaches here with a
        ' positive amount already has an account chosen.
        If Val(AmountBox.Text) > 0 Then
            If CboAccount.SelectedIndex = -1 Then
                MsgBox("Bạn chưa chọn nhà thầu phụ", vbInformation)
                CboAccount.Focus()
                Exit Sub
            ElseIf CboAccount.SelectedIndex <> -1 And Val(AmountBox.Text) > 0 Then
                SaveEntry(recordId, typeId, NameBox.Text, dateRangeText, DtpPaymentDate.Text)
            End If
        End If
        If AppSettings.AutoPrint = "" Then
            ' The report is printed for the id in LblRoundAmount, not for recordId. CInt rounds
            ' halves to the nearest even number, so 2.5 gives 2.
            PrintCrystalReport(CInt(Val(LblRoundAmount.Text)), False, False, AppSettings.ReportPath)
        End If
    End Sub

    ''' <summary>
    ''' Posts net amount and tax lines for a saved record through InsertRecord. The branches read
    ''' _statusLabel and LblStatus, which LoadSelectedRow sets from the category. Each posting
    ''' passes the same amount twice.
    ''' </summary>
    Public Sub ApplyPostingRules(ByVal mode As String, ByVal recordId As Integer)
        Select Case mode
            Case ""
                Select Case _statusLabel.Text
                    Case ""
                        ' Val reads blank text as 0, so an empty net amount posts nothing.
                        If Val(TxtNetAmount.Text) > 0 Then
                            InsertRecord(recordId, CInt(Val(LblAmount.Text)), CInt(AppSettings.DefaultAccountId), Val(TxtNetAmount.Text), Val(TxtNetAmount.Text), "")
                        End If
                    Case ""
                        If Val(TxtNetAmount.Text) > 0 Then
                            ' This branch posts to PrimaryAccountId, where the one above posts to
                            ' DefaultAccountId. CInt(Val(LblAmount.Text)) rounds halves to the
                            ' nearest even number.
                            InsertRecord(recordId, CInt(Val(LblAmount.Text)), CInt(AppSettings.PrimaryAccountId), Val(TxtNetAmount.Text), Val(TxtNetAmount.Text), "")
                        End If
                        ' Tax is posted as a separate line only when LblStatus also matches and
                        ' the tax is positive, so a status match with a blank tax box posts
                        ' nothing.
                        If LblStatus.Text = "" AndAlso Val(TxtTax.Text) > 0 Then
                            InsertRecord(recordId, CInt(Val(LblAmount.Text)), CInt(AppSettings.SecondaryAccountId), Val(TxtTax.Text), Val(TxtTax.Text), "")
                        End If
                End Select
            ' This mode posts nothing.
            Case ""
        End Select
    End Sub
End Class

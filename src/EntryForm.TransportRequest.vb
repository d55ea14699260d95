Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class EntryForm
    Inherits Form

    ''' <summary>
    ''' Both ids are assigned by InitializeForm from FindIdByCode before any record is entered.
    ''' </summary>
    Private _typeId As Integer
    Private _groupId As Integer
    ''' <summary>
    ''' These totals are read by SaveRecord as procedure parameters. _totalFreight feeds several of
    ''' them, including whichever of the three price parameters the GiaTong case selects.
    ''' </summary>
    Private _totalFreight As Double
    Private _totalDiscount As Double
    Private _totalVat As Double
    Private _totalBeforeVat As Double
    Private _totalInsurance As Double
    Private _totalExtra As Double
    Private _servicePrice As Double
    ''' <summary>
    ''' The label's text, passed through Val, is the record key used by SaveRecord, CheckAndSave and
    ''' LoadSelectedRecord. Val returns 0 when the text has no leading number.
    ''' </summary>
    Friend _codeLabel As Label
    Friend _editButton As Button
    Friend _deleteButton As Button
    Friend _saveButton As Button
    Friend _closeButton As Button
    Friend _newButton As Button
    Friend _numberBox As TextBox
    Friend _noteBox As TextBox
    Friend _detailGrid As GridControl
    Friend _detailGridView As GridView
    Friend _receiverLookUp As LookUpEdit
    Friend _feeBox As TextBox
    Friend _chargeBox As TextBox
    Friend _surchargeBox As TextBox
    Friend _fromRegionLookUp As LookUpEdit
    Friend _toRegionLookUp As LookUpEdit
    Friend _dueDatePicker As DateTimePicker
    Friend _commentBox As TextBox

    ''' <summary>
    ''' Saves the form in three database steps. First comes one stored procedure call whose long
    ''' parameter list is filled from the entry controls, the total fields and the focused main-grid
    ''' row. Next comes one SQL statement per detail-grid row. Last comes one statement carrying the
    ''' joined values of a detail column together with the record key. The parameters are added in a
    ''' fixed sequence, and the Select Case in the middle decides which three price parameters go
    ''' in.
    ''' </summary>
    Public Sub SaveRecord()
        _database.SetCommand("", CommandKind.StoredProcedure)
        ' Val reads the leading number of the text and returns 0 when there is none, so an empty
        ' or non-numeric box sends 0 instead of raising an error. For example, "12a" gives 12.
        _database.AddParameter("@str_ngayYC", SqlDataType.int, Val(_numberBox.Text), ParamDirection.Input, True)
        ' Dates are sent as text formatted with AppSettings.DateFormat, so the database must be
        ' able to convert that format into its DateTime parameter.
        _database.AddParameter("@str_ngayOrder", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("@int_ngayLamdon", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_NguoiLamDon", SqlDataType.int, Val(_categoryLookUp.EditValue), ParamDirection.Input, True)
        _database.AddParameter("@int_BoPhan", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_LoaiTT", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_NguoiNhanYC", SqlDataType.int, _receiverLookUp.EditValue, ParamDirection.Input, True)
        _database.AddParameter("@int_KhachHang", SqlDataType.int, Val(_unitLookup.EditValue), ParamDirection.Input, True)
        ' These two text parameters take the datadisplay column of the selected row in the
        ' customer look-up and the receiver look-up.
        _database.AddParameter("@nvarchar_LoaiHangHoa", SqlDataType.varchar, _customerLookUp.GetColumnValue("datadisplay"), ParamDirection.Input, True)
        _database.AddParameter("@nvarchar_TieuChuan", SqlDataType.varchar, _receiverLookUp.GetColumnValue("datadisplay"), ParamDirection.Input, True)
        ' Both of these parameters are sent as the fixed number 15, whatever the form shows.
        _database.AddParameter("@int_TuyenDuong", SqlDataType.int, 15, ParamDirection.Input, True)
        _database.AddParameter("@int_LoTrinh", SqlDataType.int, 15, ParamDirection.Input, True)
        ' _totalFreight is sent here and again in later positions, so a change to it affects all
        ' of them.
        _database.AddParameter("@float_TongKG", SqlDataType.float, Val(_totalFreight), ParamDirection.Input, True)
        _database.AddParameter("@float_TongSoKien", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_TongTheTich", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_TongTienCuoc", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_TongTienNang", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_GiaDichVu", SqlDataType.float, _servicePrice, ParamDirection.Input, True)
        _database.AddParameter("@float_TuyVanCao", SqlDataType.float, _totalExtra, ParamDirection.Input, True)
        _database.AddParameter("@float_BaoHiem", SqlDataType.float, _totalInsurance, ParamDirection.Input, True)
        _database.AddParameter("@float_TongChietKhau", SqlDataType.float, _totalDiscount, ParamDirection.Input, True)
        _database.AddParameter("@float_TongTruocVAT", SqlDataType.float, _totalBeforeVat, ParamDirection.Input, True)
        _database.AddParameter("@float_TongThueVAT", SqlDataType.float, _totalVat, ParamDirection.Input, True)
        _database.AddParameter("@float_TongTien", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_TongPhuphi", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_TONGTHUHO", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_TongDOanhSo", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_TongTamUng", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_PhuPhiBH", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@float_TongKT", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_TongCPVC", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_TongVAT", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_CongNoCons", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_DMCongNoCons", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_DoanhSoNhap", SqlDataType.float, Val(_totalFreight), ParamDirection.Input, True)
        _database.AddParameter("@int_DoanhSoXuat", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_FAF", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_DOanhThuNang", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_LaiWindow", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_DOanhThu", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_LoiNhuan", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_HMUPack", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_DMCongNoChuyen", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_CongNoChuyen", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_CongNoNha", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_DoanhSoVonTapve", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_LoiNhuanTapVe", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_ChietKhau5", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_DoanhSoMomoXuat", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_DoanhSoMomoNhap", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_FAFBHiem", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_GiaoTay", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@int_BuuCuc", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(_totalFreight), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Commas are removed before Val because Val stops at the first comma. "1,250" would give
        ' 1; after stripping it gives 1250.
        _database.AddParameter("", SqlDataType.float, Val(Replace(_volumeBox.Text, ",", "")), ParamDirection.Input, True)
        ' These two values come from the focused row of the main grid, so what is saved depends on
        ' which row is focused when this runs.
        _database.AddParameter("", SqlDataType.float, Val(_mainGridView.GetFocusedRowCellValue("")), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(_mainGridView.GetFocusedRowCellValue("")), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@nvarchar_UserName", SqlDataType.int, AppSettings.CurrentUserId, ParamDirection.Input, True)
        _database.AddParameter("@int_CheckNgay", SqlDataType.DateTime, Format(_dueDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("@str_SoCont", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("@str_ThanhLy", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Trim removes leading and trailing spaces before the text is stored.
        _database.AddParameter("@int_SoKyHieu", SqlDataType.varchar, Trim(_nameBox.Text), ParamDirection.Input, True)
        _database.AddParameter("@int_SoSeri", SqlDataType.varchar, Trim(_descriptionBox.Text), ParamDirection.Input, True)
        _database.AddParameter("@float_ThuePhi", SqlDataType.float, Val(_priceBox.Text), ParamDirection.Input, True)
        _database.AddParameter("@nvarchar_NguoiPhutrach", SqlDataType.varchar, Trim(_noteBox.Text), ParamDirection.Input, True)
        _database.AddParameter("@int_EDIAMS", SqlDataType.int, Val(_branchLookUp.EditValue), ParamDirection.Input, True)
        _database.AddParameter("@nvarchar_SohoTuyen", SqlDataType.int, _customerLookUp.EditValue, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        _database.AddParameter("@nvarchar_GhiChuDoi", SqlDataType.nvarchar, Trim(_commentBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(_customerLookUp.Text), ParamDirection.Input, True)
        ' The GiaTong cell of the first detail row decides where _totalFreight goes. "1" puts it
        ' in GiaCuoc, "2" in SoTienKT and "3" in GiaChung, and the other two get 0. For example,
        ' "2" with _totalFreight 500 sends 500, 0, 0. Any other value matches no case, so none of
        ' the three parameters is added and the list holds three fewer parameters.
        Select Case _detailGridView.GetRowCellValue(0, "GiaTong")
            Case "1"
                _database.AddParameter("@float_SoTienKT", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("@float_GiaCuoc", SqlDataType.float, Val(_totalFreight), ParamDirection.Input, True)
                _database.AddParameter("@float_GiaChung", SqlDataType.float, 0, ParamDirection.Input, True)
            Case "2"
                _database.AddParameter("@float_SoTienKT", SqlDataType.float, Val(_totalFreight), ParamDirection.Input, True)
                _database.AddParameter("@float_GiaCuoc", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("@float_GiaChung", SqlDataType.float, 0, ParamDirection.Input, True)
            Case "3"
                _database.AddParameter("@float_SoTienKT", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("@float_GiaCuoc", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("@float_GiaChung", SqlDataType.float, Val(_totalFreight), ParamDirection.Input, True)
        End Select
        _database.AddParameter("@int_CK3", SqlDataType.float, Val(_chargeBox.Text), ParamDirection.Input, True)
        _database.AddParameter("@int_ThueVat", SqlDataType.float, Val(_feeBox.Text), ParamDirection.Input, True)
        _database.AddParameter("@int_BaoHiem", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(_surchargeBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, Val(_codeLabel.Text), ParamDirection.Input, True)
        ' Runs the procedure once with every parameter added above. The detail statements below
        ' run only after it returns.
        _database.ExecuteProcedure()

        ' Each detail row produces one statement made from the record key, the receiver value, the
        ' current user name, a 1-based row number and a numeric detail cell. For example, the
        ' third row sends 3.
        For i As Integer = 0 To _detailGridView.RowCount - 1
            _sql = "" & Val(_codeLabel.Text) & "" & _receiverLookUp.EditValue & "" & AppSettings.CurrentUserName & "" & "" & (i + 1) & "" & "" & Val(_detailGridView.GetRowCellValue(i, ""))
            _database.ExecuteSql(_sql)
        Next

        ' Collects a value from each detail row whose cell is not empty. Each single quote is
        ' doubled so the value can sit inside a quoted SQL literal: a'b becomes a''b.
        Dim ids As String = ""
        For i As Integer = 0 To _detailGridView.RowCount - 1
            If _detailGridView.GetRowCellValue(i, "") <> "" Then
                ' The first value kept starts ids, and each later one is appended with the joining
                ' text in between, so rows with empty cells leave no gap.
                If ids <> "" Then
                    ids = CStr(ids & "" & Replace(CStr(_detailGridView.GetRowCellValue(i, "")), "'", "''"))
                Else
                    ids = Replace(CStr(_detailGridView.GetRowCellValue(i, "")), "'", "''")
                End If
            End If
        Next
        ' This final statement runs even when no detail row added a value, in which case ids is
        ' still empty.
        _sql = "" & ids & "" & Val(_codeLabel.Text)
        _database.ExecuteSql(_sql)
    End Sub

    ''' <summary>
    ''' Runs two scalar checks keyed by the record code and stops with a message box at the first
    ''' one that returns a positive number. The two statements after them run only when both checks
    ''' return 0 or less, one after the other.
    ''' </summary>
    Public Sub CheckAndSave()
        ' The first check also includes _currentId, so it depends on the current record as well as
        ' on the code.
        _sql = "" & Val(_codeLabel.Text) & "" & _currentId
        If CInt(_database.ExecuteScalar(_sql)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        _sql = "" & Val(_codeLabel.Text) & ""
        If CInt(_database.ExecuteScalar(_sql)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        _sql = "" & Val(_codeLabel.Text)
        _database.ExecuteSql(_sql)
        _sql = "" & Val(_codeLabel.Text)
        _database.ExecuteSql(_sql)
    End Sub

    ''' <summary>
    ''' Fills a new DataSet from the query and binds its first table to the look-up. PopulateColumns
    ''' then creates one popup column per table column, so the lines after it can hide three
    ''' columns, give two of them captions (one is the caller's caption) and set a width. The popup
    ''' is 500 pixels wide.
    ''' </summary>
    Public Sub LoadCategoryLookup(ByVal lookUp As LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _sql = sql
        _database.FillDataSet(_sql, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        ' Popup columns exist only after PopulateColumns, so the visibility, caption and width
        ' lines must come after it.
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.Columns("").Width = 180
        lookUp.Properties.PopupWidth = 500
    End Sub

    ''' <summary>
    ''' Follows the same pattern with one hidden column and a 500-pixel popup. InitializeForm and
    ''' LoadSelectedRecord call it with different queries, and each call rebinds the look-up to a
    ''' new table, which replaces the previous list.
    ''' </summary>
    Public Sub LoadUnitLookup(ByVal lookUp As LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _sql = sql
        _database.FillDataSet(_sql, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 500
    End Sub

    ''' <summary>
    ''' Follows the same pattern with two hidden columns, three captions and a 1000-pixel popup.
    ''' InitializeForm uses it for the customer look-up.
    ''' </summary>
    Public Sub LoadStatusLookup(ByVal lookUp As LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _sql = sql
        _database.FillDataSet(_sql, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 1000
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Identical in effect to LoadStatusLookup. InitializeForm uses it for the receiver look-up,
    ''' whose datadisplay column SaveRecord reads.
    ''' </summary>
    Public Sub LoadSourceLookup(ByVal lookUp As LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _sql = sql
        _database.FillDataSet(_sql, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 1000
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' The simplest variant: no hidden columns, one caption and a 300-pixel popup. It is used for
    ''' both region look-ups.
    ''' </summary>
    Public Sub LoadRegionLookup(ByVal lookUp As LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _sql = sql
        _database.FillDataSet(_sql, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Sets up the form in a fixed order: the date range from AppSettings, the three combos and the
    ''' ids from FindIdByCode, then RunSearch followed by ConfigureResultView. After that it leaves
    ''' only New, Close and the main grid usable, disables the detail group and tabs, and binds the
    ''' look-ups last.
    ''' </summary>
    Public Sub InitializeForm()
        ' The dates must be set before RunSearch, because it reads both pickers to build its date
        ' range.
        _fromDatePicker.Value = AppSettings.FromDate
        _toDatePicker.Value = AppSettings.ToDate
        LoadLineCombo()
        LoadStopCombo()
        LoadTripCombo("")
        _codeColumnIndex = FindIdByCode("")
        _currentId = FindIdByCode("")
        _typeId = FindIdByCode("")
        _groupId = FindIdByCode("")
        RunSearch(AppSettings.DefaultFilter, 0)
        ' ConfigureResultView looks up columns that exist only after RunSearch has bound the grid,
        ' so it must stay after that call.
        ConfigureResultView()
        _newButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _addButton.Enabled = False
        _closeButton.Enabled = True
        _mainGrid.Enabled = True
        _detailsGroup.Enabled = False
        _detailTab2.Enabled = False
        _listTab.Enabled = False
        _detailTab.Enabled = False
        LoadStatusLookup(_customerLookUp, "", "")
        LoadSourceLookup(_receiverLookUp, "", "")
        LoadCategoryLookup(_categoryLookUp, "", "")
        ' The unit and branch look-ups are given queries built around the current user id, so each
        ' user sees a list based on their own id.
        LoadUnitLookup(_unitLookup, "" & AppSettings.CurrentUserId & "", "")
        LoadUnitLookup(_branchLookUp, "" & AppSettings.CurrentUserId & "", "")
        LoadRegionLookup(_fromRegionLookUp, "", "")
        LoadRegionLookup(_toRegionLookUp, "", "")
    End Sub

    ''' <summary>
    ''' Switches to adding a record. It locks the main grid, enables the detail group, Save and Add,
    ''' sets _editMode to 1, and rebuilds the empty result table through InitializeGrid. It then
    ''' shows the detail tab with the current user as receiver and today's date, and loads the
    ''' detail grid.
    ''' </summary>
    Public Sub EnterAddMode()
        _detailsGroup.Enabled = True
        _mainGrid.Enabled = False
        _newButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _addButton.Enabled = True
        _closeButton.Enabled = True
        ' _editMode is 1 while adding, 0 after EnterViewMode and -1 after ResetForm. ConfirmClose
        ' asks before closing in every mode except -1.
        _editMode = 1
        InitializeGrid()
        _detailTab2.Enabled = True
        _listTab.Enabled = False
        _detailTab.Enabled = False
        _mainTabControl.SelectedTab = _detailTab2
        _receiverLookUp.Text = AppSettings.CurrentUserName
        _customerLookUp.Focus()
        _datePicker.Value = DateTime.Now
        AppSettings.LoadGridData(_detailGridView, "")
    End Sub

    ''' <summary>
    ''' Enables the same buttons and detail group as EnterAddMode but sets _editMode to 0. It does
    ''' not rebuild the result grid, switch tabs or fill in default values, so the controls keep
    ''' whatever LoadSelectedRecord put in them.
    ''' </summary>
    Public Sub EnterViewMode()
        _detailsGroup.Enabled = True
        _mainGrid.Enabled = False
        _newButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _addButton.Enabled = True
        _closeButton.Enabled = True
        _editMode = 0
        _detailTab2.Enabled = True
        _listTab.Enabled = False
        _detailTab.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns to the idle state. It enables the main grid and New, disables the detail group and
    ''' tabs, clears every entry box, sets three look-up values to 0, resets the receiver to the
    ''' current user, unbinds the detail grid and sets _editMode to -1, so ConfirmClose then closes
    ''' without asking.
    ''' </summary>
    Public Sub ResetForm()
        _detailsGroup.Enabled = False
        _mainGrid.Enabled = True
        _newButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _addButton.Enabled = True
        _closeButton.Enabled = True
        _newButton.Focus()
        _codeLabel.Text = ""
        _numberBox.Clear()
        _regionLabel.Text = ""
        _amountBox.Clear()
        _remarksBox.Clear()
        _nameBox.Clear()
        _descriptionBox.Clear()
        _priceBox.Clear()
        _noteBox.Clear()
        _feeBox.Clear()
        _chargeBox.Clear()
        _surchargeBox.Clear()
        _volumeBox.Clear()
        _commentBox.Clear()
        ' These look-ups are set to 0 rather than Nothing.
        _categoryLookUp.EditValue = 0
        _unitLookup.EditValue = 0
        _branchLookUp.EditValue = 0
        _receiverLookUp.Text = AppSettings.CurrentUserName
        _detailTab2.Enabled = False
        _listTab.Enabled = False
        _detailTab.Enabled = False
        ' Unbinding removes the detail rows from view. EnterAddMode loads the grid again through
        ' LoadGridData.
        _detailGrid.DataSource = Nothing
        _mainTabControl.SelectedTab = _detailTab2
        _editMode = -1
    End Sub

    ''' <summary>
    ''' Reruns the search with the default filter before resetting, so the list reflects the latest
    ''' data.
    ''' </summary>
    Public Sub ResetFormWithDefaults()
        RunSearch(AppSettings.DefaultFilter, 0)
        ResetForm()
    End Sub

    ''' <summary>
    ''' Does the same as ResetFormWithDefaults: refreshes the list with the default filter, then
    ''' resets the controls.
    ''' </summary>
    Public Sub ResetFormOnCancel()
        RunSearch(AppSettings.DefaultFilter, 0)
        ResetForm()
    End Sub

    ''' <summary>
    ''' Resets the controls only, without running the search again.
    ''' </summary>
    Public Sub ResetFormOnLoad()
        ResetForm()
    End Sub

    ''' <summary>
    ''' When _editMode is -1 (idle), the form closes at once. In add or view mode (1 or 0), it asks
    ''' for Yes/No and closes only on Yes.
    ''' </summary>
    Public Sub ConfirmClose()
        If _editMode <> -1 Then
            If MsgBox("Are You Sure To Close Order ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused main-grid row into the entry controls, reloads the unit look-up based on
    ''' the selected category, chooses which tab to show, and loads report data. When the row's user
    ''' value differs from the current user code, a scalar query for the record decides whether the
    ''' detail save button is enabled.
    ''' </summary>
    Public Sub LoadSelectedRecord()
        ' Nothing changes when no data row is focused (a negative handle) or the grid holds no
        ' data rows.
        If _mainGridView.FocusedRowHandle < 0 OrElse _mainGridView.DataRowCount <= 0 Then
            Return
        End If
        _codeLabel.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _numberBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _customerLookUp.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        ' CDate raises an error on a DBNull cell, so the focused row must have values for both
        ' date cells.
        _datePicker.Value = CDate(_mainGridView.GetFocusedRowCellValue(""))
        _regionLabel.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        ' The category value must be set before the reload below, because that reload reads a
        ' column of the newly selected category row.
        _categoryLookUp.EditValue = _mainGridView.GetFocusedRowCellValue("")
        If _categoryLookUp.GetColumnValue("") = "" Then
            LoadUnitLookup(_unitLookup, "" & Val(_categoryLookUp.GetColumnValue("")), "")
            _unitLookup.ItemIndex = 1
        Else
            LoadUnitLookup(_unitLookup, "" & AppSettings.CurrentUserId & "", "")
        End If
        ' The row's unit value is applied after the reload, so it is matched against the freshly
        ' bound list.
        _unitLookup.EditValue = _mainGridView.GetFocusedRowCellValue("")
        _nameBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _descriptionBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _priceBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _noteBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _branchLookUp.EditValue = _mainGridView.GetFocusedRowCellValue("")
        _feeBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _chargeBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _surchargeBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _dueDatePicker.Value = CDate(_mainGridView.GetFocusedRowCellValue(""))
        _commentBox.Text = CStr(_mainGridView.GetFocusedRowCellValue(""))
        _detailTab2.Enabled = False
        ' The category row decides the tab: one case opens the detail tab and disables the list
        ' tab, the other opens the list tab and disables the detail tab.
        If CStr(_categoryLookUp.GetColumnValue("")) = "" Then
            _listTab.Enabled = False
            _mainTabControl.SelectedTab = _detailTab
            _detailTab.Enabled = True
        Else
            _listTab.Enabled = True
            _mainTabControl.SelectedTab = _listTab
            _detailTab.Enabled = False
        End If
        ' Runs only after every control has been filled from the row.
        LoadReportData()
        Dim selectedValue As Object = _mainGridView.GetFocusedRowCellValue("")
        ' The save button changes only when the row's value differs from the current user code.
        ' Otherwise it keeps its previous state.
        If AppSettings.CurrentUserCode <> selectedValue Then
            _sql = "" & Val(_codeLabel.Text)
            ' A result of 0 enables the button, and any other value disables it.
            If _database.ExecuteScalar(_sql) = 0 Then
                _detailSaveButton.Enabled = True
            Else
                _detailSaveButton.Enabled = False
            End If
        End If
    End Sub
End Class

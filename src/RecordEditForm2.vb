Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.Data

Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

#Region "--- Khai bao bien ---"
#End Region

    ''' <summary>
    ''' Builds and configures two DevExpress grids, fills them from SQL queries, loads lookup lists
    ''' into combo boxes, stamps a record's DeleteBy column and shows a remark string returned by a
    ''' database function. BuildDetailColumns makes a new in-memory table for gvTuyen, while
    ''' RunDetailQuery fills GridView1 from the database and then calls ConfigureSummaryColumns,
    ''' which looks up columns by name in that result. Every query method writes its SQL into the
    ''' shared _commandText before passing it to _database. The DataSets _dataSetOne, _lookupData
    ''' and _codeData are reused across calls and cleared before each fill. Text typed by the user
    ''' goes through SqlLiteralText before it is placed inside a quoted literal.
    ''' </summary>
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend gridTuyen As DevExpress.XtraGrid.GridControl
    Friend gvTuyen As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' Replaces _resultTable with a new, empty 60-column table on every call and binds it to
    ''' gridTuyen. The name lookups below assume the view has a column for each field added here, so
    ''' renaming or dropping a table column means changing the matching lookup lines too.
    ''' </summary>
    Public Sub BuildDetailColumns()
        _resultTable = New DataTable
        ' ID is the only Boolean column. It is also one of six columns (with NhanhLongXe,
        ' CangTron, CangNap, Rua1 and KepLai) that the ReadOnly block below leaves editable.
        _resultTable.Columns.Add("ID", GetType(Boolean))
        _resultTable.Columns.Add("ID_Tuyen", GetType(Integer))
        _resultTable.Columns.Add("ID_Kho_Di", GetType(Integer))
        _resultTable.Columns.Add("ID_Kho_Den", GetType(Integer))
        _resultTable.Columns.Add("ThoiGianDiDuKien", GetType(DateTime))
        _resultTable.Columns.Add("SoNgay", GetType(Integer))
        _resultTable.Columns.Add("KhoangCach", GetType(String))
        _resultTable.Columns.Add("NgayApDung", GetType(DateTime))
        _resultTable.Columns.Add("ID_LaiXe", GetType(Integer))
        _resultTable.Columns.Add("TenTuyen", GetType(String))
        _resultTable.Columns.Add("DiaDiem_Di", GetType(String))
        _resultTable.Columns.Add("ThanhPho_Di", GetType(Integer))
        _resultTable.Columns.Add("DiaDiem_Den", GetType(String))
        _resultTable.Columns.Add("ThanhPho_Den", GetType(Integer))
        _resultTable.Columns.Add("TenLaiXe", GetType(String))
        _resultTable.Columns.Add("DienThoai_LaiXe", GetType(String))
        _resultTable.Columns.Add("id_number", GetType(String))
        _resultTable.Columns.Add("city_name", GetType(Double))
        _resultTable.Columns.Add("PhuTroi1", GetType(Double))
        _resultTable.Columns.Add("PhuTroi2", GetType(Double))
        _resultTable.Columns.Add("CangPhi", GetType(Double))
        _resultTable.Columns.Add("CauPhao", GetType(Double))
        _resultTable.Columns.Add("CuNem", GetType(Double))
        _resultTable.Columns.Add("CheoXe", GetType(Double))
        _resultTable.Columns.Add("SangXe", GetType(Double))
        _resultTable.Columns.Add("SuaXe", GetType(Double))
        _resultTable.Columns.Add("BoCabin", GetType(Double))
        _resultTable.Columns.Add("BoChen", GetType(Double))
        _resultTable.Columns.Add("CauLongXe", GetType(Double))
        _resultTable.Columns.Add("NhanhLongXe", GetType(Double))
        _resultTable.Columns.Add("CangTron", GetType(Double))
        _resultTable.Columns.Add("CangNap", GetType(Double))
        _resultTable.Columns.Add("Rua1", GetType(String))
        _resultTable.Columns.Add("Rua2", GetType(Double))
        _resultTable.Columns.Add("Gat", GetType(Double))
        _resultTable.Columns.Add("KeoXe", GetType(Double))
        _resultTable.Columns.Add("TrucVo1", GetType(Double))
        _resultTable.Columns.Add("TrucVo2", GetType(String))
        _resultTable.Columns.Add("TrucVo3", GetType(Double))
        _resultTable.Columns.Add("CuTat1", GetType(String))
        _resultTable.Columns.Add("CuTat2", GetType(Double))
        _resultTable.Columns.Add("CheoTrung", GetType(Double))
        _resultTable.Columns.Add("TrucBao", GetType(Double))
        _resultTable.Columns.Add("QuatTrung", GetType(Double))
        _resultTable.Columns.Add("Gan1", GetType(Double))
        _resultTable.Columns.Add("Gan2", GetType(Double))
        _resultTable.Columns.Add("Gan3", GetType(Double))
        _resultTable.Columns.Add("KepLai", GetType(Double))
        _resultTable.Columns.Add("KepCont", GetType(Double))
        _resultTable.Columns.Add("che", GetType(String))
        _resultTable.Columns.Add("Mong", GetType(DateTime))
        _resultTable.Columns.Add("MoBang", GetType(String))
        _resultTable.Columns.Add("stretcher", GetType(DateTime))
        _resultTable.Columns.Add("CuLot", GetType(String))
        _resultTable.Columns.Add("SauRieng", GetType(Double))
        _resultTable.Columns.Add("ChiRaCont", GetType(Double))
        _resultTable.Columns.Add("RaCont", GetType(Double))
        _resultTable.Columns.Add("VinhCuu", GetType(Double))
        _resultTable.Columns.Add("TamRoSat", GetType(String))
        _resultTable.Columns.Add("TiiRoSat", GetType(String))

        ' Binding happens after the full schema has been added, so the view sees every column
        ' before the per-column settings below run.
        gridTuyen.DataSource = _resultTable
        ' With auto width off, columns keep their own widths and the view scrolls horizontally
        ' instead of squeezing all 60 columns into the visible width.
        gvTuyen.OptionsView.ColumnAutoWidth = False
        gvTuyen.FocusedRowHandle = 1

        ' Sets 54 of the 60 columns read-only. A column missing from this list stays editable in
        ' the grid, so adding a table column means deciding whether to list it here.
        gvTuyen.Columns("ID_Tuyen").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("ID_Kho_Di").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("ID_Kho_Den").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("ThoiGianDiDuKien").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("SoNgay").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("KhoangCach").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("NgayApDung").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("ID_LaiXe").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("TenTuyen").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("DiaDiem_Di").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("ThanhPho_Di").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("DiaDiem_Den").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("ThanhPho_Den").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("TenLaiXe").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("DienThoai_LaiXe").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("id_number").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("city_name").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("PhuTroi1").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("PhuTroi2").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CangPhi").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CauPhao").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CuNem").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CheoXe").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("SangXe").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("SuaXe").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("BoCabin").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("BoChen").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CauLongXe").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("Rua2").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("Gat").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("KeoXe").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("TrucVo1").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("TrucVo2").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("TrucVo3").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CuTat1").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CuTat2").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CheoTrung").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("TrucBao").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("QuatTrung").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("Gan1").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("Gan2").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("Gan3").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("KepCont").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("che").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("Mong").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("MoBang").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("stretcher").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("CuLot").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("SauRieng").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("ChiRaCont").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("RaCont").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("VinhCuu").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("TamRoSat").OptionsColumn.ReadOnly = True
        gvTuyen.Columns("TiiRoSat").OptionsColumn.ReadOnly = True

        ' Only these six columns get explicit captions. Every other column keeps the header the
        ' view gives it by default.
        gvTuyen.Columns("TenLaiXe").Caption = "LÁI XE"
        gvTuyen.Columns("DiaDiem_Di").Caption = "KHO ĐI"
        gvTuyen.Columns("DiaDiem_Den").Caption = "KHO ĐẾN"
        gvTuyen.Columns("KhoangCach").Caption = "ĐỊA ĐIỂM"
        gvTuyen.Columns("ThoiGianDiDuKien").Caption = "NGÀY ĐI"
        gvTuyen.Columns("PhuTroi1").Caption = "PHỤ TRỘI 1"

        ' Center puts the cell text in the middle. Far, used for Rua1 and stretcher, pushes it to
        ' the trailing edge of the cell.
        gvTuyen.Columns("ID_Kho_Den").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        gvTuyen.Columns("CuTat2").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        gvTuyen.Columns("CheoTrung").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        gvTuyen.Columns("KepCont").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        gvTuyen.Columns("NhanhLongXe").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        gvTuyen.Columns("CangTron").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        gvTuyen.Columns("CangNap").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        gvTuyen.Columns("Rua1").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        gvTuyen.Columns("PhuTroi2").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        gvTuyen.Columns("stretcher").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    End Sub

    ''' <summary>
    ''' Applies visibility, captions and alignment to GridView1 after RunDetailQuery has bound a
    ''' result set. Every name used here must be a column of that query's result. The method hides
    ''' the ID-like columns and the whole run Field18 through Field123, which is 106 columns.
    ''' </summary>
    Public Sub ConfigureSummaryColumns()
        'an cot
        GridView1.Columns("ID").Visible = False
        GridView1.Columns("ID_TuyenXe").Visible = False
        GridView1.Columns("ID_kho_di").Visible = False
        GridView1.Columns("ID_kho_den").Visible = False
        GridView1.Columns("ID_xe").Visible = False
        GridView1.Columns("ID_cont").Visible = False
        GridView1.Columns("tuyen").Visible = False
        GridView1.Columns("ngayxongct").Visible = False
        GridView1.Columns("diadi").Visible = False
        GridView1.Columns("diaden").Visible = False
        GridView1.Columns("tenxe").Visible = False
        GridView1.Columns("tencont").Visible = False
        ' txtngay is not hidden. It only gets a caption here, in the middle of the hiding list,
        ' and stays visible.
        GridView1.Columns("txtngay").Caption = "NGÀY NHẬN"
        GridView1.Columns("SoVanChuyen").Visible = False
        GridView1.Columns("HanMuc_Chay").Visible = False
        GridView1.Columns("SoDangKy").Visible = False
        GridView1.Columns("NgayHetHan").Visible = False
        GridView1.Columns("kholdtt").Visible = False
        GridView1.Columns("Field18").Visible = False
        GridView1.Columns("Field19").Visible = False
        GridView1.Columns("Field20").Visible = False
        GridView1.Columns("Field21").Visible = False
        GridView1.Columns("Field22").Visible = False
        GridView1.Columns("Field23").Visible = False
        GridView1.Columns("Field24").Visible = False
        GridView1.Columns("Field25").Visible = False
        GridView1.Columns("Field26").Visible = False
        GridView1.Columns("Field27").Visible = False
        GridView1.Columns("Field28").Visible = False
        GridView1.Columns("Field29").Visible = False
        GridView1.Columns("Field30").Visible = False
        GridView1.Columns("Field31").Visible = False
        GridView1.Columns("Field32").Visible = False
        GridView1.Columns("Field33").Visible = False
        GridView1.Columns("Field34").Visible = False
        GridView1.Columns("Field35").Visible = False
        GridView1.Columns("Field36").Visible = False
        GridView1.Columns("Field37").Visible = False
        GridView1.Columns("Field38").Visible = False
        GridView1.Columns("Field39").Visible = False
        GridView1.Columns("Field40").Visible = False
        GridView1.Columns("Field41").Visible = False
        GridView1.Columns("Field42").Visible = False
        GridView1.Columns("Field43").Visible = False
        GridView1.Columns("Field44").Visible = False
        GridView1.Columns("Field45").Visible = False
        GridView1.Columns("Field46").Visible = False
        GridView1.Columns("Field47").Visible = False
        GridView1.Columns("Field48").Visible = False
        GridView1.Columns("Field49").Visible = False
        GridView1.Columns("Field50").Visible = False
        GridView1.Columns("Field51").Visible = False
        GridView1.Columns("Field52").Visible = False
        GridView1.Columns("Field53").Visible = False
        GridView1.Columns("Field54").Visible = False
        GridView1.Columns("Field55").Visible = False
        GridView1.Columns("Field56").Visible = False
        GridView1.Columns("Field57").Visible = False
        GridView1.Columns("Field58").Visible = False
        GridView1.Columns("Field59").Visible = False
        GridView1.Columns("Field60").Visible = False
        GridView1.Columns("Field61").Visible = False
        GridView1.Columns("Field62").Visible = False
        GridView1.Columns("Field63").Visible = False
        GridView1.Columns("Field64").Visible = False
        GridView1.Columns("Field65").Visible = False
        GridView1.Columns("Field66").Visible = False
        GridView1.Columns("Field67").Visible = False
        GridView1.Columns("Field68").Visible = False
        GridView1.Columns("Field69").Visible = False
        GridView1.Columns("Field70").Visible = False
        GridView1.Columns("Field71").Visible = False
        GridView1.Columns("Field72").Visible = False
        GridView1.Columns("Field73").Visible = False
        GridView1.Columns("Field74").Visible = False
        GridView1.Columns("Field75").Visible = False
        GridView1.Columns("Field76").Visible = False
        GridView1.Columns("Field77").Visible = False
        GridView1.Columns("Field78").Visible = False
        GridView1.Columns("Field79").Visible = False
        GridView1.Columns("Field80").Visible = False
        GridView1.Columns("Field81").Visible = False
        GridView1.Columns("Field82").Visible = False
        GridView1.Columns("Field83").Visible = False
        GridView1.Columns("Field84").Visible = False
        GridView1.Columns("Field85").Visible = False
        GridView1.Columns("Field86").Visible = False
        GridView1.Columns("Field87").Visible = False
        GridView1.Columns("Field88").Visible = False
        GridView1.Columns("Field89").Visible = False
        GridView1.Columns("Field90").Visible = False
        GridView1.Columns("Field91").Visible = False
        GridView1.Columns("Field92").Visible = False
        GridView1.Columns("Field93").Visible = False
        GridView1.Columns("Field94").Visible = False
        GridView1.Columns("Field95").Visible = False
        GridView1.Columns("Field96").Visible = False
        GridView1.Columns("Field97").Visible = False
        GridView1.Columns("Field98").Visible = False
        GridView1.Columns("Field99").Visible = False
        GridView1.Columns("Field100").Visible = False
        GridView1.Columns("Field101").Visible = False
        GridView1.Columns("Field102").Visible = False
        GridView1.Columns("Field103").Visible = False
        GridView1.Columns("Field104").Visible = False
        GridView1.Columns("Field105").Visible = False
        GridView1.Columns("Field106").Visible = False
        GridView1.Columns("Field107").Visible = False
        GridView1.Columns("Field108").Visible = False
        GridView1.Columns("Field109").Visible = False
        GridView1.Columns("Field110").Visible = False
        GridView1.Columns("Field111").Visible = False
        GridView1.Columns("Field112").Visible = False
        GridView1.Columns("Field113").Visible = False
        GridView1.Columns("Field114").Visible = False
        GridView1.Columns("Field115").Visible = False
        GridView1.Columns("Field116").Visible = False
        GridView1.Columns("Field117").Visible = False
        GridView1.Columns("Field118").Visible = False
        GridView1.Columns("Field119").Visible = False
        GridView1.Columns("Field120").Visible = False
        GridView1.Columns("Field121").Visible = False
        GridView1.Columns("Field122").Visible = False
        GridView1.Columns("Field123").Visible = False

        ' Some columns given captions or alignment in this method, such as tuyen, Field29 and
        ' Field122, are hidden above. Their settings only show if those columns are made visible
        ' again. Both hanmucct and hanmucm get the same header text.
        GridView1.Columns("txtgio").Caption = "GIỜ NHẬN"
        GridView1.Columns("diem").Caption = "ĐIỂM SỐ"
        GridView1.Columns("tuyen").Caption = "BIỂN SỐ"
        GridView1.Columns("hanmuc").Caption = "HẠN MỨC"
        GridView1.Columns("hanmucct").Caption = "TỔNG"
        GridView1.Columns("hanmucsom").Caption = "CHỜ SỚM"
        GridView1.Columns("KepLai").Caption = "MUỘN CHẠY"
        GridView1.Columns("hanmucm").Caption = "TỔNG"

        GridView1.Columns("hanmuc").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("telephi").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("giadau").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("Field29").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("Field122").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("sttct").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("stt3").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("cuoc").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("tiencau").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    End Sub

    ''' <summary>
    ''' Loads GridView1's rows in one of two modes. Mode "1" fetches the single row whose ID equals
    ''' the ID cell of the current row on ListingForm. Any other mode filters by an inclusive date
    ''' range, by vehicle and driver text, and by the current user. The condition argument is
    ''' appended to the end of the WHERE clause as it is, so callers must pass either an empty
    ''' string or text that begins with " and ".
    ''' </summary>
    Public Sub RunDetailQuery(ByVal tableName As String, ByVal condition As String)
        ' DataSet.Clear removes the rows of every table in the set. This keeps rows from the
        ' previous query from staying in the grid's source.
        _dataSetOne.Clear()
        ' ReportMode is compared as the string "1", not as a number.
        If AppSettings.ReportMode = "1" Then
            ' Reads the ID from the current row of ListingForm's grid, so that grid must have a
            ' current row when this mode is used. The report filter is reset at the same time.
            _commandText = "select * from " & tableName & " where ID = " & My.Forms.ListingForm.SessionInfo.CurrentRow.Cells("ID").Value
            AppSettings.ReportFilter = ""
        Else
            Dim filter As String = ""
            ' The text from TextBox1 is trimmed and matched as a substring of either SoXe or
            ' TenXe, and TextBox2 is matched against LaiXe. For example, "  51C " becomes like
            ' N'%51C%'. An empty box gives '%%', which matches any non-NULL value but excludes
            ' rows where that column is NULL. A % or _ typed by the user still acts as a wildcard,
            ' because only quotes are changed.
            _commandText = "select * from " & tableName & " where Ngay >= '" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "' and Ngay <= '" & Format(_toDatePicker.Value, AppSettings.DateFormat) & "' and (SoXe like N'%" & SqlLiteralText(Trim(TextBox1.Text)) & "%' or TenXe like N'%" & SqlLiteralText(Trim(TextBox1.Text)) & "%') and LaiXe like N'%" & SqlLiteralText(Trim(TextBox2.Text)) & "%'" & filter & " and ID_NguoiDung = " & CStr(AppSettings.UserId) & condition
        End If
        _database.HienThiBang(_commandText, _dataSetOne)
        ' Binds to the table's DefaultView, so sorting and filtering applied to that view appear
        ' in the grid.
        GridControl1.DataSource = _dataSetOne.Tables(0).DefaultView
        GridView1.OptionsView.ColumnAutoWidth = False
        ' Best-fit sizes each column to the data just bound, so it has to run after DataSource is
        ' set. Auto width is turned off just before so that these widths are kept.
        GridView1.BestFitColumns()
        ' The footer summary counts rows in the hanmuc column, and "{0:n0}" shows that count with
        ' group separators and no decimals, for example 1234 as "1,234" under a culture that uses
        ' commas.
        GridView1.Columns("hanmuc").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridView1.Columns("hanmuc").SummaryItem.DisplayFormat = "{0:n0}"
        ' The column layout is applied only while _gridLayoutApplied is False. It runs after
        ' binding because ConfigureSummaryColumns looks up columns that exist only once the result
        ' is bound.
        If Not _gridLayoutApplied Then
            ConfigureSummaryColumns()
        End If
    End Sub

    ''' <summary>
    ''' Binds a combo box to the first table returned by query. Column 0 becomes the value and
    ''' column 1 the displayed text, so the query must return at least two columns. The DataSet is
    ''' local, so each call gives the combo its own data.
    ''' </summary>
    Public Sub BindComboBox(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal query As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        _commandText = query
        _database.HienThiBang(_commandText, ds)
        comboBox.DataSource = ds.Tables(0).DefaultView
        comboBox.ValueMember = ds.Tables(0).Columns(0).ToString
        comboBox.DisplayMember = ds.Tables(0).Columns(1).ToString
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Works like BindComboBox but fills the shared _lookupData member. Each call clears the rows
    ''' of that shared set, so a combo bound by an earlier call to this method loses the rows it was
    ''' showing when the method is called again for another combo.
    ''' </summary>
    Public Sub BindSecondComboBox(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal query As String)
        _lookupData.Clear()
        _commandText = query
        _database.HienThiBang(_commandText, _lookupData)
        comboBox.DataSource = _lookupData.Tables(0).DefaultView
        comboBox.ValueMember = _lookupData.Tables(0).Columns(0).ToString
        comboBox.DisplayMember = _lookupData.Tables(0).Columns(1).ToString
    End Sub

    ''' <summary>
    ''' Uses the shared _codeData set with the same reuse rule as BindSecondComboBox. The display
    ''' text comes from column 3, so the query must return at least four columns.
    ''' </summary>
    Public Sub BindThirdComboBox(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal query As String)
        _codeData.Clear()
        _commandText = query
        _database.HienThiBang(_commandText, _codeData)
        comboBox.DataSource = _codeData.Tables(0).DefaultView
        comboBox.ValueMember = _codeData.Tables(0).Columns(0).ToString
        comboBox.DisplayMember = _codeData.Tables(0).Columns(3).ToString
    End Sub

    ''' <summary>
    ''' Fills the combo's item list directly instead of binding a data source. A fixed first entry
    ''' sits at index 0, so database row i ends up at index i + 1. For example, three rows give four
    ''' items. Only column 1 is copied, so the selected item gives back text, not a key.
    ''' </summary>
    Public Sub FillComboItems(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal query As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        _commandText = query
        _database.HienThiBang(_commandText, ds)
        comboBox.Items.Clear()
        comboBox.Items.Add("(Tất cả)")
        ' With zero rows the loop does nothing, and the combo holds only the fixed first entry.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            comboBox.Items.Add(ds.Tables(0).Rows(i)(1))
        Next
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Stamps the row whose ID matches _p_ID by setting its DeleteBy column to the database
    ''' server's current time through getdate(). It is an update, so the row stays in _p_table. The
    ''' ID is sent as a Unicode string literal with any single quotes doubled.
    ''' </summary>
    Public Sub ExecuteCommand(ByVal _p_table As String, ByVal _p_ID As String)
        _commandText = "update " & _p_table & " set DeleteBy = getdate() where ID = N'" & SqlLiteralText(_p_ID) & "'"
        _database.GetCapNhatHeThong(_commandText)
    End Sub

    Public Sub ShowRemark()
        ' Passes the start of AppSettings.FromDate (00:00:00) and the last second of
        ' AppSettings.ToDate (23:59:59), so both whole days fall inside the range. For example,
        ' equal From and To dates cover exactly that one day. The user id and the trimmed code
        ' text are also passed to dbo.fn_GhiChu. The single value it returns becomes the note
        ' text.
        _commandText = "select dbo.fn_GhiChu('" & Format(AppSettings.FromDate, "yyyy-MM-dd 00:00:00") & "', '" & Format(AppSettings.ToDate, "yyyy-MM-dd 23:59:59") & "', " & CStr(AppSettings.UserId) & ", N'" & SqlLiteralText(Trim(CodeTextBox.Text)) & "')"
        NoteTextBox.Text = CStr(_database.getDatabyID(_commandText))
    End Sub

    ''' <summary>
    ''' Turns Nothing into an empty string and doubles every single quote, so that text like O'Neil
    ''' becomes O''Neil and stays one value inside a quoted SQL literal. No other character is
    ''' changed.
    ''' </summary>
    Private Shared Function SqlLiteralText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function

End Class

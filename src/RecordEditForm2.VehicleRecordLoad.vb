' Fills the record editing form from the row focused in GridView2 and loads the data that depends
' on that row. LoadRecord is the entry point. It copies cell values into text boxes, pickers and
' lookups, and picks owner and driver values by a column of the _lookupData row at cbLoaiXe's
' index. It then runs LoadPageData or BindReport, followed by LoadCounts and LoadDetails. Those
' later methods build command text from Label2.Text, _currentId and cboLoaiPhuongTien, so they
' depend on LoadRecord having set those controls first. LoadPageData copies query rows into
' _resultTable, binds it to GridControl1 and sets which GridView1 columns are visible and what
' their captions are.
Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by LoadRecord or LoadDetails from the focused GridView2 row, or cleared by LoadDetails
    ''' when that row has no detail data.
    ''' </summary>
    Friend txtSDTChuXe As System.Windows.Forms.TextBox
    Friend lblTachChu As System.Windows.Forms.Label
    Friend txtTenNguoiLaiXe As System.Windows.Forms.TextBox
    Friend txtSDTNguoiLaiXe As System.Windows.Forms.TextBox
    Friend txtBienSoXe As System.Windows.Forms.TextBox
    Friend txtTaiTrongXe As System.Windows.Forms.TextBox
    Friend cbLoaiXe As System.Windows.Forms.ComboBox
    Friend txtDonGiaKhauHao As System.Windows.Forms.TextBox
    Friend txtQuangDuongTinhPhi As System.Windows.Forms.TextBox
    Friend txtDesc As System.Windows.Forms.TextBox
    Friend txtLoaiPhieuID As System.Windows.Forms.TextBox
    Friend txtNguoiNhapID As System.Windows.Forms.TextBox
    Friend cboLoaiPhuongTien As DevExpress.XtraEditors.LookUpEdit
    Friend txtQuangDuongVuotRay As System.Windows.Forms.TextBox
    Friend txtQuangDuongTinhDuoc As System.Windows.Forms.TextBox
    Friend txtSoKhoiTinh As System.Windows.Forms.TextBox
    Friend txtNguoiNhapName As System.Windows.Forms.TextBox
    Friend txtNguoiLaiXeID As System.Windows.Forms.TextBox
    Friend txtNguoiLaiXePhu1ID As System.Windows.Forms.TextBox
    Friend txtNguoiLaiXePhu2ID As System.Windows.Forms.TextBox
    Friend TextBox28 As System.Windows.Forms.TextBox
    Friend TextBox29 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Pulls every value from GridView2's focused row, so callers must focus the row to edit before
    ''' calling. The assignment order matters, because later steps read controls filled earlier in
    ''' this method.
    ''' </summary>
    Public Sub LoadRecord()
        ' DevExpress gives data rows non-negative handles. Without a focused data row and at least
        ' one selected row, nothing runs and every control keeps its previous value.
        If GridView2.FocusedRowHandle >= 0 AndAlso GridView2.SelectedRowsCount > 0 Then
            ' Label2 holds a value that LoadCounts, LoadDetails and LoadPageData each parse with
            ' CDbl to build command text. The cell must therefore hold text that converts to a
            ' number in the current culture.
            Label2.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(2948860554UI))
            _categoryComboBox.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(3856838454UI))
            TextBox19.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(2325549671UI))
            NoteTextBox.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(1488275470UI))
            TextBox20.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(699882268UI))
            ' Assigned as the raw cell object. LoadCounts later converts it with CDbl, so the cell
            ' must hold a numeric value.
            cboLoaiPhuongTien.EditValue = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(4247170549UI))
            Label17.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(3909510474UI))
            ' CDate needs a cell convertible to a date, and a DBNull cell raises
            ' InvalidCastException. The same holds for DateTimePicker3 below.
            DatePicker.Value = CDate(GridView2.GetFocusedRowCellValue([Module].up(Of String)(4186645798UI)))
            TextBox11.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(2020837780UI))
            DateTimePicker3.Value = CDate(GridView2.GetFocusedRowCellValue([Module].ur(Of String)(3929647366UI)))
            ' cbLoaiXe.SelectedIndex is used right after this to index _lookupData.Tables(0).Rows.
            ' The combo's item order must match that table's row order, and the value must match
            ' an item, or the index is -1 and the row lookup throws.
            cbLoaiXe.SelectedValue = GridView2.GetFocusedRowCellValue([Module].uq(Of String)(687150112UI))
            TextBox30.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(1895813998UI))
            BaseAmount.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(3364056883UI))
            ' Chooses how the owner and driver fields are filled, based on a column of the
            ' _lookupData row picked by cbLoaiXe. LoadCounts switches on a different column of the
            ' same row.
            Select Case _lookupData.Tables(0).Rows(cbLoaiXe.SelectedIndex)([Module].ur(Of String)(3670227849UI))
                Case [Module].ur(Of String)(2613824027UI)
                    PrimaryInfoBox.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(857542626UI))
                    txtSDTChuXe.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(2652533290UI))
                    txtTenNguoiLaiXe.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(2388182643UI))
                    txtSDTNguoiLaiXe.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(2904015504UI))
                    Label10.Text = [Module].ut(Of String)(3981886893UI)
                    lblTachChu.Text = [Module].ut(Of String)(2861330031UI)
                ' This case value is the same lookup expression that LoadCounts uses for its
                ' second case, but here it is compared against a different column.
                Case [Module].uq(Of String)(78094352UI)
                    PrimaryInfoBox.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(2607316853UI))
                    txtSDTChuXe.Text = GridView2.GetFocusedRowCellValue([Module].uq(Of String)(1375519772UI))
                    txtTenNguoiLaiXe.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(4091211490UI))
                    txtSDTNguoiLaiXe.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(2874507803UI))
                    Label10.Text = [Module].uq(Of String)(125105792UI)
                    lblTachChu.Text = [Module].us(Of String)(1648698472UI)
                ' Any other value fills the four fields from fixed expressions instead of row
                ' data. Label10 and lblTachChu are not reassigned, so they keep the captions from
                ' whichever record last hit one of the cases above.
                Case Else
                    ' PrimaryInfoBox and txtSDTNguoiLaiXe are given the same expression in this
                    ' branch.
                    PrimaryInfoBox.Text = [Module].up(Of String)(857781897UI)
                    txtSDTChuXe.Text = [Module].uq(Of String)(4285114660UI)
                    txtTenNguoiLaiXe.Text = [Module].us(Of String)(3591936502UI)
                    txtSDTNguoiLaiXe.Text = [Module].up(Of String)(857781897UI)
            End Select
            txtTaiTrongXe.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(2613248215UI))
            txtQuangDuongVuotRay.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(1986868587UI))
            txtBienSoXe.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(1498893319UI))
            TextBox26.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(2035560132UI))
            TextBox27.Text = GridView2.GetFocusedRowCellValue([Module].uq(Of String)(4046833040UI))
            TextBox29.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(1344478289UI))
            FreightBox.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(299133025UI))
            Insurance.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(3311444365UI))
            TextBox28.Text = GridView2.GetFocusedRowCellValue([Module].uq(Of String)(681608871UI))
            AdjustmentBox.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(2638661352UI))
            txtDonGiaKhauHao.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(1744558733UI))
            txtQuangDuongTinhPhi.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(2684604709UI))
            txtNguoiNhapID.Text = GridView2.GetFocusedRowCellValue([Module].uq(Of String)(1756974316UI))
            txtDesc.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(1291044776UI))
            TextBox17.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(1233187897UI))
            txtLoaiPhieuID.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(1212485866UI))
            TextBox18.Text = GridView2.GetFocusedRowCellValue([Module].uq(Of String)(299201084UI))
            LookUpEdit1.EditValue = GridView2.GetFocusedRowCellValue([Module].up(Of String)(3313481292UI))
            ' Each cell is converted with CInt, which rounds fractional values to the nearest even
            ' integer and throws on DBNull. The seven form fields keep the results after this
            ' method returns.
            _countFirst = CInt(GridView2.GetFocusedRowCellValue([Module].ur(Of String)(880667603UI)))
            _countSecond = CInt(GridView2.GetFocusedRowCellValue([Module].us(Of String)(3717428608UI)))
            _balanceId = CInt(GridView2.GetFocusedRowCellValue([Module].ur(Of String)(865719253UI)))
            _columnIndex = CInt(GridView2.GetFocusedRowCellValue([Module].ut(Of String)(162060522UI)))
            _countFifth = CInt(GridView2.GetFocusedRowCellValue([Module].up(Of String)(654385916UI)))
            _countSeventh = CInt(GridView2.GetFocusedRowCellValue([Module].ut(Of String)(4262223591UI)))
            _countSixth = CInt(GridView2.GetFocusedRowCellValue([Module].uq(Of String)(584912736UI)))
            ' Picks how the page data is loaded. LoadPageData rebuilds the GridControl1 grid only
            ' when ReportCompName matches; otherwise BindReport runs. Both run before the count
            ' and detail loads.
            If AppSettings.ReportCompName = [Module].ur(Of String)(3631532542UI) Then
                LoadPageData()
            Else
                BindReport()
            End If
            ' These two come last because both read Label2, cbLoaiXe and cboLoaiPhuongTien, which
            ' are set above.
            LoadCounts()
            LoadDetails()
        End If
    End Sub

    ''' <summary>
    ''' Fills the detail controls for GridView2's focused row. It is public and does not check the
    ''' focused row itself, so it relies on the caller having focused a valid row.
    ''' </summary>
    Public Sub LoadDetails()
        ' Label26 and CountLabel are updated in both branches below. The detail query filters on
        ' the same cell that is shown in Label26.
        Label26.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(1510916810UI))
        CountLabel.Text = AppSettings.RecordCountText
        ' A positive cell value means detail data exists. Zero or a negative value sends control
        ' to the Else branch, which blanks every detail field. CDbl throws if the cell is DBNull.
        If CDbl(GridView2.GetFocusedRowCellValue([Module].uq(Of String)(66050370UI))) > 0 Then
            ' Clearing empties every table in _detailDataSet first, so Rows(0) below refers to
            ' this query's result, not rows from a previously loaded record.
            _detailDataSet.Clear()
            _commandText = [Module].ur(Of String)(3479653619UI) & GridView2.GetFocusedRowCellValue([Module].ur(Of String)(1510916810UI))
            ' The query must return at least one row, because Rows(0) is read without a count
            ' check.
            _database.FillDataSet(_commandText, _detailDataSet)
            TextBox25.Text = _detailDataSet.Tables(0).Rows(0)([Module].uq(Of String)(1282450135UI))
            ' Joins three columns of the first detail row with six fixed pieces. Each column value
            ' sits between its own pair of fixed pieces, in the order written.
            txtSoKhoiTinh.Text = [Module].ur(Of String)(56988190UI) & _detailDataSet.Tables(0).Rows(0)([Module].up(Of String)(3037109011UI)) & [Module].uq(Of String)(3208974189UI) & [Module].ur(Of String)(1906230374UI) & _detailDataSet.Tables(0).Rows(0)([Module].uq(Of String)(1467287989UI)) & [Module].us(Of String)(374946053UI) & [Module].ut(Of String)(226971859UI) & _detailDataSet.Tables(0).Rows(0)([Module].ut(Of String)(2655530052UI))
            TextBox23.Text = GridView2.GetFocusedRowCellValue([Module].us(Of String)(1363587389UI))
            TextBox21.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(2271126229UI))
            PrimarySplit.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(3027845521UI))
            TextBox22.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(3044962966UI))
            TextBox24.Text = GridView2.GetFocusedRowCellValue([Module].up(Of String)(2782497065UI))
            txtNguoiLaiXePhu1ID.Text = GridView2.GetFocusedRowCellValue([Module].uq(Of String)(1084275136UI))
            txtNguoiLaiXePhu2ID.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(2115469013UI))
            txtNguoiNhapName.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(3981878116UI))
            txtNguoiLaiXeID.Text = GridView2.GetFocusedRowCellValue([Module].ur(Of String)(1726942349UI))
            PaidBox.Text = GridView2.GetFocusedRowCellValue([Module].ut(Of String)(2193378416UI))
            ' Built from CDbl(Label2.Text), so Label2 must hold numeric text. _currentId and
            ' AppSettings.bwgj are appended as text, and the scalar result from _database.byob
            ' becomes txtQuangDuongTinhDuoc's text.
            _commandText = [Module].up(Of String)(628771464UI) & CDbl(Label2.Text) & [Module].us(Of String)(2135775822UI) & _currentId & [Module].ur(Of String)(2691744285UI) & AppSettings.bwgj
            txtQuangDuongTinhDuoc.Text = _database.byob(_commandText)
        Else
            ' Every field filled in the branch above is blanked here, so no values from a
            ' previously shown record are left on screen.
            TextBox25.Text = ""
            txtSoKhoiTinh.Text = ""
            TextBox23.Text = ""
            TextBox21.Text = ""
            PrimarySplit.Text = ""
            TextBox22.Text = ""
            TextBox24.Text = ""
            txtNguoiLaiXePhu1ID.Text = ""
            txtNguoiLaiXePhu2ID.Text = ""
            txtNguoiNhapName.Text = ""
            txtNguoiLaiXeID.Text = ""
            PaidBox.Text = ""
            txtQuangDuongTinhDuoc.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets one of the count fields from database results, chosen by vehicle type. All three are
    ''' reset to zero first, so a type matching neither case leaves each at 0.
    ''' </summary>
    Public Sub LoadCounts()
        _pageSize = 0
        _rowCountFirst = 0
        _rowCountSecond = 0
        ' Indexes _lookupData with cbLoaiXe.SelectedIndex, with the same precondition as
        ' LoadRecord: item order matches row order and the index is not -1.
        Select Case _lookupData.Tables(0).Rows(cbLoaiXe.SelectedIndex)([Module].uq(Of String)(1731174597UI))
            Case [Module].us(Of String)(4260220559UI)
                ' The first case runs one query and stores its result in _pageSize, leaving
                ' _rowCountFirst and _rowCountSecond at 0. CInt throws if byob returns DBNull or
                ' non-numeric text.
                _commandText = [Module].ut(Of String)(796542146UI) & CDbl(Label2.Text) & [Module].uq(Of String)(1935077311UI) & _currentId & [Module].us(Of String)(2585046117UI) & CDbl(cboLoaiPhuongTien.EditValue) & [Module].ur(Of String)(557032379UI) & AppSettings.bwcu & [Module].us(Of String)(371879233UI)
                _pageSize = CInt(_database.byob(_commandText))
            Case [Module].uq(Of String)(78094352UI)
                ' The second case runs two queries, leaving _pageSize at 0. They differ only in
                ' the fragment after the Label2 value and in the AppSettings value appended, bwcs
                ' here and bwct in the next query.
                _commandText = [Module].ut(Of String)(796542146UI) & CDbl(Label2.Text) & [Module].up(Of String)(4283813880UI) & _currentId & [Module].ur(Of String)(673855217UI) & CDbl(cboLoaiPhuongTien.EditValue) & [Module].up(Of String)(1202164072UI) & AppSettings.bwcs & [Module].us(Of String)(371879233UI)
                _rowCountFirst = CInt(_database.byob(_commandText))
                _commandText = [Module].ut(Of String)(796542146UI) & CDbl(Label2.Text) & [Module].us(Of String)(1527866591UI) & _currentId & [Module].ur(Of String)(673855217UI) & CDbl(cboLoaiPhuongTien.EditValue) & [Module].up(Of String)(1202164072UI) & AppSettings.bwct & [Module].us(Of String)(371879233UI)
                _rowCountSecond = CInt(_database.byob(_commandText))
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds _resultTable from a query keyed on Label2's value, binds it to GridControl1 and
    ''' shapes GridView1's columns. The settings value bwjq decides both the query and which columns
    ''' are filled.
    ''' </summary>
    Public Sub LoadPageData()
        Dim ds As DataSet = CreateDataSet()
        ' If bwjq matches neither case, _commandText is not reassigned, and FillDataSet runs
        ' whatever text the field last held from an earlier method.
        Select Case AppSettings.bwjq
            Case [Module].uq(Of String)(2289600676UI)
                _commandText = [Module].up(Of String)(3718730937UI) & CDbl(Label2.Text)
            Case [Module].up(Of String)(1333094611UI)
                _commandText = [Module].us(Of String)(3364677147UI) & CDbl(Label2.Text)
        End Select
        _database.FillDataSet(_commandText, ds)
        ' Runs before the loop, which writes _resultTable columns by name.
        BuildDetailColumns()
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Add with no arguments appends a row of default values. Every write that follows
            ' targets Rows(Count - 1), which is that newly appended row, and the first column is
            ' set to True for each row.
            _resultTable.Rows.Add()
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(3444182988UI)) = True
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(4224906958UI)) = ds.Tables(0).Rows(i)([Module].up(Of String)(2111212101UI))
            ' This second switch on bwjq uses case expressions that differ from those of the query
            ' switch above, so which branch runs here is decided separately. The first case writes
            ' zeros and empty strings into seven columns. The second copies twenty columns from
            ' the source row, and neither runs if bwjq matches neither case.
            Select Case AppSettings.bwjq
                Case [Module].ut(Of String)(3267791970UI)
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(3284813957UI)) = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(4216568160UI)) = ""
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].uq(Of String)(832772430UI)) = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].up(Of String)(2286940455UI)) = ""
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(1848742418UI)) = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].up(Of String)(4133282889UI)) = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(2581142542UI)) = 0
                Case [Module].us(Of String)(1259271868UI)
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(2644209551UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(874276009UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].uq(Of String)(2242580979UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(208230161UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(4013416009UI)) = ds.Tables(0).Rows(i)([Module].us(Of String)(767958025UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(2044954476UI)) = ds.Tables(0).Rows(i)([Module].us(Of String)(1765293860UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(1246199726UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(2419720536UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(3711529068UI)) = ds.Tables(0).Rows(i)([Module].uq(Of String)(128732290UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].up(Of String)(3226986431UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(1872413840UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(113275379UI)) = ds.Tables(0).Rows(i)([Module].uq(Of String)(578409995UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].uq(Of String)(3829352806UI)) = ds.Tables(0).Rows(i)([Module].us(Of String)(1530920824UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(942919887UI)) = ds.Tables(0).Rows(i)([Module].ur(Of String)(269259409UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(473741298UI)) = ds.Tables(0).Rows(i)([Module].ur(Of String)(4273459416UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(1507070315UI)) = ds.Tables(0).Rows(i)([Module].up(Of String)(2598109848UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(3967743777UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(3738822943UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(95462649UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(3709138155UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].up(Of String)(3672536330UI)) = ds.Tables(0).Rows(i)([Module].ur(Of String)(2954158121UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(3580537749UI)) = ds.Tables(0).Rows(i)([Module].us(Of String)(2041697857UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].uq(Of String)(970947021UI)) = ds.Tables(0).Rows(i)([Module].us(Of String)(3014815461UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(1812785954UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(748115660UI))
                    ' Reads the source column through the same name expression that LoadRecord
                    ' uses for BaseAmount.
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(2744881221UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(3364056883UI))
                    _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(1134812637UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(2210073915UI))
            End Select
            ' These eighteen columns are copied for every source row, whichever bwjq branch ran.
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(2930753539UI)) = ds.Tables(0).Rows(i)([Module].us(Of String)(2431383735UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(2384351046UI)) = ds.Tables(0).Rows(i)([Module].ur(Of String)(186317948UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].up(Of String)(1251123189UI)) = ds.Tables(0).Rows(i)([Module].uq(Of String)(3127219152UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(462136887UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(2980016521UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(2636788354UI)) = ds.Tables(0).Rows(i)([Module].ur(Of String)(3110390260UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(3011554414UI)) = ds.Tables(0).Rows(i)([Module].us(Of String)(809988986UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(2198955285UI)) = ds.Tables(0).Rows(i)([Module].uq(Of String)(1569881799UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(664665148UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(3386320474UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].up(Of String)(2844518837UI)) = ds.Tables(0).Rows(i)([Module].uq(Of String)(3921469200UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(3231375767UI)) = ds.Tables(0).Rows(i)([Module].up(Of String)(2760762608UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].uq(Of String)(3287558707UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(3877972581UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].uq(Of String)(2491402173UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(978172767UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ur(Of String)(4153872616UI)) = ds.Tables(0).Rows(i)([Module].up(Of String)(515077821UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].ut(Of String)(2814897082UI)) = ds.Tables(0).Rows(i)([Module].ur(Of String)(2334527132UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(1008123198UI)) = ds.Tables(0).Rows(i)([Module].up(Of String)(3109480684UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].uq(Of String)(3694999444UI)) = ds.Tables(0).Rows(i)([Module].uq(Of String)(3039690756UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].us(Of String)(1844354054UI)) = ds.Tables(0).Rows(i)([Module].ut(Of String)(1017131857UI))
            _resultTable.Rows(_resultTable.Rows.Count - 1)([Module].up(Of String)(3583302837UI)) = ds.Tables(0).Rows(i)([Module].ur(Of String)(3931098438UI))
        Next
        ' The labels are set after binding, so they show GridView1's row count for the new data
        ' source.
        GridControl1.DataSource = _resultTable
        Label22.Text = GridView1.RowCount
        Label23.Text = GridView1.RowCount
        ' Turning off ColumnAutoWidth lets BestFitColumns size each column to its content, and the
        ' grid scrolls horizontally instead of squeezing columns into the view width.
        GridView1.OptionsView.ColumnAutoWidth = False
        GridView1.BestFitColumns()
        ' Eleven columns are always hidden. Columns(name) returns Nothing for a name not in the
        ' data source, and setting Visible then throws, so every listed name must exist in
        ' _resultTable.
        GridView1.Columns([Module].ur(Of String)(2065456832UI)).Visible = False
        GridView1.Columns([Module].ut(Of String)(2644209551UI)).Visible = False
        GridView1.Columns([Module].us(Of String)(2384351046UI)).Visible = False
        GridView1.Columns([Module].uq(Of String)(3405474820UI)).Visible = False
        GridView1.Columns([Module].up(Of String)(1448586000UI)).Visible = False
        GridView1.Columns([Module].ut(Of String)(3386320474UI)).Visible = False
        GridView1.Columns([Module].uq(Of String)(3921469200UI)).Visible = False
        GridView1.Columns([Module].ut(Of String)(70942405UI)).Visible = False
        GridView1.Columns([Module].up(Of String)(1102606556UI)).Visible = False
        GridView1.Columns([Module].us(Of String)(1844354054UI)).Visible = False
        GridView1.Columns([Module].ur(Of String)(3138835888UI)).Visible = False
        ' A third comparison on bwjq, against yet another expression. When it matches, 21 more
        ' columns are hidden, including two that the loop's first branch fills with zeros.
        If AppSettings.bwjq = [Module].up(Of String)(3034451209UI) Then
            GridView1.Columns([Module].ut(Of String)(4013416009UI)).Visible = False
            GridView1.Columns([Module].ur(Of String)(619820098UI)).Visible = False
            GridView1.Columns([Module].ur(Of String)(1246199726UI)).Visible = False
            GridView1.Columns([Module].uq(Of String)(128732290UI)).Visible = False
            GridView1.Columns([Module].up(Of String)(2086739012UI)).Visible = False
            GridView1.Columns([Module].ut(Of String)(2621945960UI)).Visible = False
            GridView1.Columns([Module].us(Of String)(1002331061UI)).Visible = False
            GridView1.Columns([Module].up(Of String)(2915817038UI)).Visible = False
            GridView1.Columns([Module].us(Of String)(1068580253UI)).Visible = False
            GridView1.Columns([Module].ut(Of String)(163702979UI)).Visible = False
            GridView1.Columns([Module].up(Of String)(891007618UI)).Visible = False
            GridView1.Columns([Module].us(Of String)(960300100UI)).Visible = False
            GridView1.Columns([Module].up(Of String)(828985846UI)).Visible = False
            GridView1.Columns([Module].ut(Of String)(2210073915UI)).Visible = False
            GridView1.Columns([Module].us(Of String)(819992442UI)).Visible = False
            GridView1.Columns([Module].uq(Of String)(832772430UI)).Visible = False
            GridView1.Columns([Module].ut(Of String)(718430872UI)).Visible = False
            GridView1.Columns([Module].ut(Of String)(1831610422UI)).Visible = False
            GridView1.Columns([Module].us(Of String)(2821860022UI)).Visible = False
            GridView1.Columns([Module].ut(Of String)(2581142542UI)).Visible = False
            GridView1.Columns([Module].us(Of String)(498762525UI)).Visible = False
        End If
        ' Ten captions come from AppSettings fields. Some of these columns may have just been
        ' hidden; they still get captions, which show if a user makes them visible again.
        GridView1.Columns([Module].uq(Of String)(366471002UI)).Caption = AppSettings.bwfb
        GridView1.Columns([Module].up(Of String)(4249728103UI)).Caption = AppSettings.bwfc
        GridView1.Columns([Module].uq(Of String)(128732290UI)).Caption = AppSettings.bwfd
        GridView1.Columns([Module].us(Of String)(113275379UI)).Caption = AppSettings.bwfe
        GridView1.Columns([Module].ut(Of String)(2621945960UI)).Caption = AppSettings.bwff
        GridView1.Columns([Module].uq(Of String)(2428720253UI)).Caption = AppSettings.bwfg
        GridView1.Columns([Module].up(Of String)(2915817038UI)).Caption = AppSettings.bwfh
        GridView1.Columns([Module].us(Of String)(1068580253UI)).Caption = AppSettings.bwfi
        GridView1.Columns([Module].up(Of String)(134288326UI)).Caption = AppSettings.bwfj
        GridView1.Columns([Module].ut(Of String)(538469039UI)).Caption = AppSettings.bwfk
        ' Called last, after visibility, widths and captions are set, so nothing earlier in this
        ' method overrides what it applies to GridView1.
        AppSettings.LoadGridLayout(GridView1, [Module].ut(Of String)(3048853493UI))
    End Sub

End Class

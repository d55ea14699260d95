Imports DevExpress.Data
Imports DevExpress.Utils

Partial Public Class RecordEntryForm6
    Inherits Form

    ''' <summary>
    ''' Replaces _schemaTable with a new, empty DataTable of eight columns: one Integer, six String
    ''' and one DateTime, in the order added. Any rows in the previous table are dropped along with
    ''' it.
    ''' </summary>
    Public Sub DefineSchema()
        _schemaTable = New DataTable()
        _schemaTable.Columns.Add([Module].up(Of String)(2789008984UI), GetType(Integer))
        _schemaTable.Columns.Add([Module].ur(Of String)(322718716UI), GetType(String))
        _schemaTable.Columns.Add([Module].uq(Of String)(651221154UI), GetType(String))
        _schemaTable.Columns.Add([Module].up(Of String)(1147727691UI), GetType(String))
        _schemaTable.Columns.Add([Module].us(Of String)(2865319930UI), GetType(String))
        _schemaTable.Columns.Add([Module].us(Of String)(1934233287UI), GetType(String))
        _schemaTable.Columns.Add([Module].uq(Of String)(3745351363UI), GetType(DateTime))
        _schemaTable.Columns.Add([Module].ut(Of String)(2560723279UI), GetType(String))
    End Sub

    ''' <summary>
    ''' Despite its name, this writes nothing; it rebuilds the SELECT in _sql from the date range,
    ''' user and filters, refills _listData and rebinds the main grid. The source argument goes into
    ''' the query text as given, and mode only decides whether one extra clause is appended.
    ''' </summary>
    Public Sub SaveRecord(source As String, mode As String)
        ' DataSet.Clear empties every table in _listData, so FillDataSet below does not add the
        ' new rows to those of an earlier load.
        _listData.Clear()

        ' The base query combines source, AppSettings.UserId and both pickers formatted with
        ' AppSettings.DateFormat; the to-date is written before the from-date, so the surrounding
        ' fragments must expect that order.
        _sql = [Module].ut(Of String)(3300998651UI) & source & [Module].up(Of String)(747955310UI) & AppSettings.UserId & [Module].ur(Of String)(1325547972UI) & Format(_toDatePicker.Value, AppSettings.DateFormat) & [Module].us(Of String)(1398953575UI) & Format(_fromDatePicker.Value, AppSettings.DateFormat) & [Module].us(Of String)(1429861755UI)

        ' Only an exact match of mode adds this clause; any other value, including an empty
        ' string, leaves the base query as it is.
        If mode = [Module].up(Of String)(2993009592UI) Then
            _sql = _sql & [Module].uq(Of String)(3481812932UI)
        End If
        ' The period filter is skipped when the combo shows one particular text. Otherwise single
        ' quotes are doubled so the text stays inside a SQL string literal; for example it's
        ' becomes it''s.
        If _periodCombo.Text <> [Module].up(Of String)(378307881UI) Then
            _sql = _sql & [Module].uq(Of String)(270371676UI) & Replace(_periodCombo.Text, "'", "''") & [Module].up(Of String)(644330261UI)
        End If
        ' A search box holding only spaces trims to "" and adds no filter. Non-blank text is
        ' trimmed and has its quotes doubled, as with the period above.
        If Trim(SearchTextBox.Text) <> "" Then
            _sql = _sql & [Module].up(Of String)(3842761542UI) & Replace(Trim(SearchTextBox.Text), "'", "''") & [Module].ut(Of String)(2529562797UI)
        End If
        ' The closing fragment is added last, after every optional clause, so the filters come
        ' before it in the final text.
        _sql = _sql & [Module].ur(Of String)(3596844996UI)
        _db.FillDataSet(_sql, _listData)

        ' Binding to the DefaultView of the first table means sorting or filtering through that
        ' view changes what the grid shows without touching the rows in _listData.
        _devGrid.DataSource = _listData.Tables(0).DefaultView

        ' _gridConfigured makes ConfigureGridColumns run only on the first load; later reloads
        ' keep the column visibility, captions and alignment set then.
        If Not _gridConfigured Then
            ConfigureGridColumns()
            _gridConfigured = True
        End If

        ' Auto width is turned off before BestFitColumns so each column is sized to its content
        ' instead of being stretched or squeezed to the view's width.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
        ' One column gets a row-count summary and another gets a display format for its summary,
        ' each looked up by field name, so both fields must be in the query result.
        _gridView.Columns([Module].us(Of String)(2135763235UI)).SummaryItem.SummaryType = SummaryItemType.Count
        _gridView.Columns([Module].ut(Of String)(3300981097UI)).SummaryItem.DisplayFormat = [Module].ur(Of String)(2284960327UI)

        ' Add and export are disabled when the reload returns no rows. Nothing in this method sets
        ' them back to True, so a later non-empty load leaves them as they were.
        If _gridView.RowCount = 0 Then
            _addButton.Enabled = False
            _exportButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' All three counters start at zero, so any role or status that matches no branch leaves them
    ''' all at 0.
    ''' </summary>
    Public Sub ComputeTotals()
        _resultCount1 = 0
        _resultCount2 = 0
        _resultCount3 = 0
        ' Counts are queried only for one user role; every other role keeps the zeros set above.
        If AppSettings.UserRole = [Module].us(Of String)(2542661066UI) Then
            ' The status value comes from the _statusData row at the combo's SelectedIndex, which
            ' relies on FillStatusCombo having bound that same table without sorting. An index of
            ' -1, meaning no selection, is not a valid row index.
            Dim status As Object = _statusData.Tables(0).Rows(StatusComboBox.SelectedIndex)([Module].ut(Of String)(109901495UI))
            If status = [Module].ur(Of String)(2613824027UI) Then
                ' Val reads the leading number of each text box, so "42" gives 42 and empty or
                ' non-numeric text gives 0. The scalar result goes through CInt, so the query must
                ' return a number.
                _sql = [Module].ur(Of String)(3710627508UI) & Val(IdTextBox.Text) & [Module].up(Of String)(4283813880UI) & _recordId & [Module].up(Of String)(909023740UI) & Val(RefIdTextBox.Text) & [Module].ut(Of String)(2700048457UI) & AppSettings.CountFilter1 & [Module].ut(Of String)(24746435UI)
                _resultCount1 = CInt(_db.ExecuteScalar(_sql))
            ElseIf status = [Module].up(Of String)(598901941UI) Then
                _sql = [Module].ut(Of String)(796542146UI) & Val(IdTextBox.Text) & [Module].ut(Of String)(2753920157UI) & _recordId & [Module].ut(Of String)(1369660657UI) & Val(RefIdTextBox.Text) & [Module].uq(Of String)(1976012859UI) & AppSettings.CountFilter2 & [Module].uq(Of String)(2996919137UI)
                _resultCount2 = CInt(_db.ExecuteScalar(_sql))
                ' This shares its opening with the query above but takes its middle fragments from
                ' the first status's query and uses CountFilter3, storing the result in
                ' _resultCount3.
                _sql = [Module].ut(Of String)(796542146UI) & Val(IdTextBox.Text) & [Module].ut(Of String)(2753920157UI) & _recordId & [Module].up(Of String)(909023740UI) & Val(RefIdTextBox.Text) & [Module].ut(Of String)(2700048457UI) & AppSettings.CountFilter3 & [Module].ur(Of String)(1794843285UI)
                _resultCount3 = CInt(_db.ExecuteScalar(_sql))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the edit controls and fields, then loads the dependent
    ''' data. The later steps read values written earlier in this method, so the order of the
    ''' statements matters.
    ''' </summary>
    Public Sub BindRecordToForm()
        ' Negative row handles do not point at a data row, for example a group row or no focus at
        ' all, so nothing is loaded or enabled in that case.
        If _gridView.FocusedRowHandle < 0 Then Exit Sub
        ' With a focused data row but no selection, everything up to the End If is skipped, and
        ' only the two Enabled settings at the end take effect.
        If _gridView.SelectedRowsCount > 0 Then
            IdTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(716577767UI))
            TypeTextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(2848318002UI))
            NameTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(3679878632UI))
            UnitComboBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(4178429902UI))
            ValueTextBox.Text = _gridView.GetFocusedRowCellValue([Module].uq(Of String)(1974454550UI))
            RefIdTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(541231853UI))
            _reportLabel.Text = _gridView.GetFocusedRowCellValue([Module].us(Of String)(2985595502UI))
            ' The barcode text joins two cell values around a fixed separator.
            _barcodeBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(341027566UI)) & [Module].uq(Of String)(1849215026UI) & _gridView.GetFocusedRowCellValue([Module].up(Of String)(1097746858UI))
            ' The address is built from five cell values with a fixed piece between each pair.
            ' Each value is concatenated as it comes from the cell.
            AddressTextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(418245998UI)) & [Module].ur(Of String)(604503209UI) & _gridView.GetFocusedRowCellValue([Module].us(Of String)(1039360294UI)) & [Module].uq(Of String)(3791463461UI) & _gridView.GetFocusedRowCellValue([Module].us(Of String)(108273651UI)) & [Module].ur(Of String)(3998653919UI) & _gridView.GetFocusedRowCellValue([Module].ur(Of String)(1259697004UI)) & [Module].ut(Of String)(1224960481UI) & _gridView.GetFocusedRowCellValue([Module].up(Of String)(3379302229UI))
            RemarkTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(2603397356UI))
            ContactTextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(1491611947UI)) & [Module].up(Of String)(1918515219UI) & _gridView.GetFocusedRowCellValue([Module].us(Of String)(3823407176UI))
            NoteTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(4045387671UI))
            ' The cell value is assigned straight to DateTimePicker.Value, so these columns must
            ' hold dates.
            EntryDatePicker.Value = _gridView.GetFocusedRowCellValue([Module].us(Of String)(3637470602UI))
            EndDatePicker.Value = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(3519902020UI))
            ' Setting SelectedValue moves SelectedIndex to the row with that value. The status
            ' lookup below reads that index, so it has to run after this line.
            StatusComboBox.SelectedValue = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(2523617294UI))
            NumberTextBox.Text = _gridView.GetFocusedRowCellValue([Module].uq(Of String)(3028608274UI))
            StartDatePicker.Value = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(2107399738UI))
            CodeTextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(3656722104UI))
            KeyTextBox.Text = _gridView.GetFocusedRowCellValue([Module].us(Of String)(859215857UI))
            ExtraTextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(1780429317UI))
            BaseAmountTextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(828985846UI))
            ' The status of the record just bound decides which four columns fill the Value1,
            ' Value2, Limit2 and Discount boxes. If no branch matches, those four boxes keep
            ' whatever they held before.
            Dim status As Object = _statusData.Tables(0).Rows(StatusComboBox.SelectedIndex)([Module].ut(Of String)(109901495UI))
            If status = [Module].ur(Of String)(2613824027UI) Then
                Value1TextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(1364829771UI))
                Value2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(2652533290UI))
                Limit2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(1789637893UI))
                DiscountBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(2524690581UI))
            ElseIf status = [Module].up(Of String)(598901941UI) Then
                Value1TextBox.Text = _gridView.GetFocusedRowCellValue([Module].us(Of String)(2607316853UI))
                Value2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].uq(Of String)(1375519772UI))
                Limit2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].us(Of String)(4091211490UI))
                DiscountBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(4252738641UI))
            ElseIf status = [Module].uq(Of String)(6833245UI) Then
                Value1TextBox.Text = _gridView.GetFocusedRowCellValue([Module].us(Of String)(2565285892UI))
                Value2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(3194782793UI))
                Limit2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(1789637893UI))
                DiscountBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(2904015504UI))
            ElseIf status = [Module].uq(Of String)(1738274147UI) Then
                Value1TextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(3012500449UI))
                Value2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(4126878060UI))
                Limit2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(679471782UI))
                DiscountBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(764006031UI))
            ElseIf status = [Module].up(Of String)(2302741742UI) OrElse status = [Module].ur(Of String)(1426938823UI) Then
                Value1TextBox.Text = [Module].up(Of String)(857781897UI)
                Value2TextBox.Text = [Module].us(Of String)(3591936502UI)
                Limit2TextBox.Text = [Module].ut(Of String)(844635106UI)
                DiscountBox.Text = [Module].uq(Of String)(4285114660UI)
            End If

            Factor1TextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(1652586608UI))
            MarginTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(514352343UI))
            Charge1TextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(1376227266UI))
            Charge2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].uq(Of String)(608797712UI))
            Adjust2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].uq(Of String)(2698761425UI))
            Adjust1TextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(2934880754UI))
            Charge3TextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(1091554475UI))
            Charge4TextBox.Text = _gridView.GetFocusedRowCellValue([Module].ur(Of String)(239339625UI))
            Fee2TextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(3907547824UI))
            Fee1TextBox.Text = _gridView.GetFocusedRowCellValue([Module].us(Of String)(2638661352UI))
            ' Each counter is converted with CInt, so the seven source columns must hold numeric
            ' values; a value CInt cannot convert raises an exception here.
            _countFirst = CInt(_gridView.GetFocusedRowCellValue([Module].uq(Of String)(2235978693UI)))
            _countSecond = CInt(_gridView.GetFocusedRowCellValue([Module].ut(Of String)(1646282368UI)))
            _countThird = CInt(_gridView.GetFocusedRowCellValue([Module].ur(Of String)(865719253UI)))
            _countFourth = CInt(_gridView.GetFocusedRowCellValue([Module].us(Of String)(2425876046UI)))
            _countExtra = CInt(_gridView.GetFocusedRowCellValue([Module].ut(Of String)(4074840561UI)))
            _countPending = CInt(_gridView.GetFocusedRowCellValue([Module].us(Of String)(2786341965UI)))
            _countFifth = CInt(_gridView.GetFocusedRowCellValue([Module].uq(Of String)(584912736UI)))
            ' LoadOptionalFields reads the focused row itself, so it does not depend on the text
            ' boxes filled above.
            LoadOptionalFields()
            OnAfterLoad()
            OnBeforeSave()
            OnFormClosing()
            ' ComputeTotals runs after IdTextBox, RefIdTextBox and StatusComboBox are filled,
            ' because its queries and its status check read them.
            ComputeTotals()
            ' LoadDetailRows keys its query on IdTextBox, which was set from the focused row at
            ' the start of this block.
            LoadDetailRows()
            _reportButton.Enabled = True
        End If

        ' These two lines run for any non-negative row handle, whether or not the block above ran.
        ItemGrid.Enabled = True

        KeyTextBox.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds ItemGrid from the detail rows of the record in IdTextBox. For each row it also runs
    ''' a second lookup and copies three more values into that row.
    ''' </summary>
    Public Sub LoadDetailRows()
        Dim detailSet As DataSet = New DataSet()
        ' Val(IdTextBox.Text) puts a plain number into the query; empty text gives 0.
        _sql = [Module].uq(Of String)(4086288951UI) & Val(IdTextBox.Text)
        _db.FillDataSet(_sql, detailSet)

        ' Rows are cleared first so the index returned by each Rows.Add lines up with rowIndex in
        ' the loop.
        ItemGrid.Rows.Clear()

        For rowIndex As Integer = 0 To detailSet.Tables(0).Rows.Count - 1
            ItemGrid.Rows.Add()
            ' Some cells take a source column with the same name, and others take a differently
            ' named one, so a pairing cannot be assumed from either side alone.
            ItemGrid.Rows(rowIndex).Cells([Module].up(Of String)(1085705919UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].up(Of String)(1085705919UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2833120249UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ut(Of String)(716577767UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(1052384737UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ur(Of String)(1599662559UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(167417966UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2352377626UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2417468593UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2417468593UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2978757254UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].uq(Of String)(832772430UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(2748106309UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ur(Of String)(1088516515UI))
            ItemGrid.Rows(rowIndex).Cells([Module].up(Of String)(1973032430UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].us(Of String)(895454681UI))
            ItemGrid.Rows(rowIndex).Cells([Module].uq(Of String)(3452486260UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].up(Of String)(1845189721UI))
            ItemGrid.Rows(rowIndex).Cells([Module].up(Of String)(2586712353UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].us(Of String)(718117790UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(4087619202UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].us(Of String)(4141842134UI))
            ItemGrid.Rows(rowIndex).Cells([Module].uq(Of String)(3488415218UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].up(Of String)(1406177619UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(3827877307UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].us(Of String)(3722936297UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ur(Of String)(1161116122UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ut(Of String)(1659438420UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(3302834202UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ut(Of String)(3302834202UI))
            ItemGrid.Rows(rowIndex).Cells([Module].up(Of String)(4057099112UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ut(Of String)(2523617294UI))
            ItemGrid.Rows(rowIndex).Cells([Module].us(Of String)(2557476618UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].up(Of String)(1364829771UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(1046816645UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].uq(Of String)(2776152325UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(2913225748UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ur(Of String)(1789637893UI))
            ItemGrid.Rows(rowIndex).Cells([Module].us(Of String)(527179488UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].uq(Of String)(1256650416UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2768029282UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ut(Of String)(2762948703UI))
            ItemGrid.Rows(rowIndex).Cells([Module].up(Of String)(2791773494UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].ur(Of String)(4126878060UI))
            ItemGrid.Rows(rowIndex).Cells([Module].uq(Of String)(4150031916UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].up(Of String)(3624650685UI))
            ItemGrid.Rows(rowIndex).Cells([Module].ut(Of String)(1571859750UI)).Value = detailSet.Tables(0).Rows(rowIndex)([Module].up(Of String)(1394780124UI))
            ' One extra query runs per detail row, keyed on a numeric value read from that row.
            ' Ten detail rows therefore mean eleven round trips in all.
            Dim extraSet As DataSet = New DataSet()
            _sql = [Module].ur(Of String)(2816029756UI) & Val(detailSet.Tables(0).Rows(rowIndex)([Module].us(Of String)(2715008816UI)))
            _db.FillDataSet(_sql, extraSet)
            If extraSet.Tables(0).Rows.Count > 0 Then
                ' Each pass writes the same three cells of the same grid row, so when the lookup
                ' returns several rows the values of the last one remain. With no rows the three
                ' cells stay empty.
                For extraIndex As Integer = 0 To extraSet.Tables(0).Rows.Count - 1
                    ItemGrid.Rows(rowIndex).Cells([Module].up(Of String)(4260065065UI)).Value = extraSet.Tables(0).Rows(extraIndex)([Module].us(Of String)(4131838678UI))
                    ItemGrid.Rows(rowIndex).Cells([Module].ur(Of String)(3736769888UI)).Value = extraSet.Tables(0).Rows(extraIndex)([Module].us(Of String)(809988986UI))
                    ItemGrid.Rows(rowIndex).Cells([Module].us(Of String)(1724078482UI)).Value = extraSet.Tables(0).Rows(extraIndex)([Module].up(Of String)(1976831595UI))
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the category and group boxes, and then either loads a linked detail record with its
    ''' measurement fields or blanks those fields. A numeric column of the focused row chooses
    ''' between the two.
    ''' </summary>
    Public Sub LoadOptionalFields()
        ' These two boxes are filled on both paths; the Else branch below does not clear them.
        CategoryTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(983749636UI))
        GroupTextBox.Text = _gridView.GetFocusedRowCellValue([Module].uq(Of String)(2960385113UI))
        ' Val turns the cell into a number, so a positive value such as 3 takes the load path,
        ' while 0, an empty cell or non-numeric text takes the clearing path.
        If Val(_gridView.GetFocusedRowCellValue([Module].up(Of String)(11305315UI))) > 0 Then
            _detailData.Clear()
            ' The detail query is keyed on a different column of the same row from the one tested
            ' above.
            _sql = [Module].up(Of String)(4187693392UI) & _gridView.GetFocusedRowCellValue([Module].uq(Of String)(66050370UI))
            _db.FillDataSet(_sql, _detailData)
            ' Rows(0) is read with no row-count check, so the detail query is expected to return
            ' at least one row whenever the test above passes.
            _filterInput.Text = _detailData.Tables(0).Rows(0)([Module].ur(Of String)(3239627843UI))
            ' The code box is built from three detail columns joined with six fixed pieces in a
            ' set order.
            _detailCodeInput.Text = [Module].up(Of String)(2280389719UI) & _detailData.Tables(0).Rows(0)([Module].us(Of String)(1639213564UI)) & [Module].uq(Of String)(3208974189UI) & [Module].ur(Of String)(1906230374UI) & _detailData.Tables(0).Rows(0)([Module].ut(Of String)(4147173095UI)) & [Module].up(Of String)(366642018UI) & [Module].us(Of String)(3459355889UI) & _detailData.Tables(0).Rows(0)([Module].ut(Of String)(2655530052UI))
            HeightTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(2677618103UI))
            SpanTextBox.Text = _gridView.GetFocusedRowCellValue([Module].uq(Of String)(1559752560UI))
            DepthTextBox.Text = _gridView.GetFocusedRowCellValue([Module].us(Of String)(1405618350UI))
            GaugeTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(3044962966UI))
            OffsetTextBox.Text = _gridView.GetFocusedRowCellValue([Module].uq(Of String)(1440883204UI))
            LengthTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(3794495086UI))
            WidthTextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(3411373648UI))
            SizeTextBox.Text = _gridView.GetFocusedRowCellValue([Module].up(Of String)(1770092355UI))
            ThicknessTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(1898401195UI))
            WeightTextBox.Text = _gridView.GetFocusedRowCellValue([Module].ut(Of String)(2193378416UI))
        Else
            ' The blanking path clears the filter, the detail code and every measurement box that
            ' the load path fills.
            _filterInput.Text = ""
            _detailCodeInput.Text = ""
            HeightTextBox.Text = ""
            SpanTextBox.Text = ""
            DepthTextBox.Text = ""
            GaugeTextBox.Text = ""
            OffsetTextBox.Text = ""
            LengthTextBox.Text = ""
            WidthTextBox.Text = ""
            SizeTextBox.Text = ""
            ThicknessTextBox.Text = ""
            WeightTextBox.Text = ""
        End If
    End Sub

    Public Sub OnAfterLoad()

    End Sub

    Public Sub OnBeforeSave()

    End Sub

    Public Overloads Sub OnFormClosing()

    End Sub

    ''' <summary>
    ''' Sets up the main grid view once: it hides columns, sets captions and sets cell alignment,
    ''' each column looked up by field name. Every name used here must be among the loaded columns.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _gridView.Columns([Module].up(Of String)(684268378UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1207036709UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(955276541UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(1404887206UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1195463545UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(534988762UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1974454550UI)).Visible = True
        ' Center puts the cell text in the middle of the column; Far, used further down, aligns it
        ' to the trailing edge, which is the right in a left-to-right layout.
        _gridView.Columns([Module].ut(Of String)(3145135960UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _gridView.Columns([Module].up(Of String)(3082268963UI)).Visible = False
        ' Caption changes only the header text; the field name used to find the column stays the
        ' same, so other lookups by that name still work.
        _gridView.Columns([Module].uq(Of String)(779266506UI)).Caption = [Module].up(Of String)(2765971504UI)
        _gridView.Columns([Module].ur(Of String)(258157554UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _gridView.Columns([Module].ut(Of String)(2603397356UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(295309614UI)).Caption = [Module].ur(Of String)(3588645285UI)
        _gridView.Columns([Module].ut(Of String)(377064587UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(1764094409UI)).Caption = [Module].ur(Of String)(3458463351UI)
        _gridView.Columns([Module].uq(Of String)(692691353UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3705422116UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(162560580UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1931684582UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3705895452UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3379302229UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1147910299UI)).Caption = [Module].ut(Of String)(1186141823UI)
        _gridView.Columns([Module].ut(Of String)(2558870174UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(54255683UI)).Caption = [Module].us(Of String)(2877859071UI)
        _gridView.Columns([Module].ut(Of String)(54255683UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _gridView.Columns([Module].up(Of String)(1610178227UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(541527794UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(139148024UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(3764967258UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(2035229984UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        ' This field is hidden in the grid but is still read by BindRecordToForm and
        ' LoadDetailRows, since hiding a column does not remove it from the row data.
        _gridView.Columns([Module].up(Of String)(1364829771UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(2388182643UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1256650416UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1993706354UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(4284571752UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2652533290UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        _gridView.Columns([Module].ut(Of String)(339958602UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        _gridView.Columns([Module].up(Of String)(1394780124UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        _gridView.Columns([Module].up(Of String)(1652586608UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(514352343UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        _gridView.Columns([Module].ur(Of String)(3971590272UI)).Caption = [Module].uq(Of String)(4193060424UI)
        _gridView.Columns([Module].up(Of String)(2652533290UI)).Caption = [Module].uq(Of String)(2963965967UI)
        _gridView.Columns([Module].ur(Of String)(4126878060UI)).Caption = [Module].ur(Of String)(205596430UI)
        _gridView.Columns([Module].uq(Of String)(4269854515UI)).Caption = [Module].up(Of String)(2363166245UI)
        _gridView.Columns([Module].ur(Of String)(566775337UI)).Caption = [Module].us(Of String)(3472698026UI)
        _gridView.Columns([Module].ur(Of String)(1510916810UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(1510916810UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1642249646UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1363587389UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(1466071760UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1405618350UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3044962966UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(243209204UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3794495086UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(4198878279UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1770092355UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3401036686UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1876200607UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3273193977UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(4029913269UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        _gridView.Columns([Module].us(Of String)(1429836581UI)).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        _gridView.Columns([Module].ur(Of String)(2659037616UI)).Caption = [Module].up(Of String)(989853799UI)
        _gridView.Columns([Module].ur(Of String)(504079793UI)).Caption = [Module].ur(Of String)(2047652345UI)
        _gridView.Columns([Module].ut(Of String)(2640512118UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3656722104UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(2696846682UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(641865142UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3289770460UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2979701605UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2978757254UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2474066304UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2644317394UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2002761288UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(14450932UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(474183093UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(1391330010UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(1156290272UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1745891834UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1958426344UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(794847082UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2322811039UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(2625669724UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(4226477830UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(649061052UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3590901167UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3479745794UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(809372455UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3740616383UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(2679358182UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3825912661UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(330626094UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3144133455UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1054720911UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(926878202UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(4054972666UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(3123886023UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(579298788UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1518282361UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(533013113UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(3676694017UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(184113465UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3371237765UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(299133025UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1155419790UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(1466320535UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3907547824UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2133495950UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(865719253UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1179259516UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(4073594259UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3029569774UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(4262223591UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(584912736UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2480417417UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1639991386UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(2091309618UI)).Visible = False
    End Sub

    ''' <summary>
    ''' Binds any ComboBox to the result of query. The first result column becomes ValueMember and
    ''' the second DisplayMember, so the query needs at least two columns.
    ''' </summary>
    Public Sub FillComboBox(combo As ComboBox, query As String)
        Dim comboData As DataSet = New DataSet()
        comboData.Clear()
        _sql = query
        _db.FillDataSet(_sql, comboData)
        ' A new DataSet is created on each call, so each combo keeps its own data source and
        ' refilling one does not affect another.
        combo.DataSource = comboData.Tables(0).DefaultView
        combo.ValueMember = comboData.Tables(0).Columns(0).ColumnName
        combo.DisplayMember = comboData.Tables(0).Columns(1).ColumnName
    End Sub

    ''' <summary>
    ''' Loads the status list into _statusData, which stays in a field because ComputeTotals and
    ''' BindRecordToForm index its rows with StatusComboBox.SelectedIndex.
    ''' </summary>
    Public Sub FillStatusCombo()
        ' Clearing before the refill keeps the rows from piling up across calls, which would break
        ' the index match with the combo.
        _statusData.Clear()
        _sql = [Module].us(Of String)(2360322447UI)
        _db.FillDataSet(_sql, _statusData)
        ' The combo is bound to the table's unsorted DefaultView, so list position n is row n of
        ' Tables(0), the match the status lookups depend on.
        StatusComboBox.DataSource = _statusData.Tables(0).DefaultView
        StatusComboBox.ValueMember = [Module].us(Of String)(3764967258UI)
        StatusComboBox.DisplayMember = [Module].ut(Of String)(4223053853UI)
    End Sub

    ''' <summary>
    ''' Picks one of four pairs of keys by the record type in TypeTextBox, which BindRecordToForm
    ''' fills from the focused row, and builds _reportQuery from the two results.
    ''' </summary>
    Public Sub BuildReportQuery()
        ' The type must match one case exactly. Any other text, including an empty box, leaves
        ' _reportCount, _reportText, _reportIdCount and _reportQuery with their previous values.
        Select Case TypeTextBox.Text
            Case [Module].ut(Of String)(3946686675UI)
                _reportCount = QueryCount([Module].up(Of String)(2820019870UI))
                _reportText = QueryText([Module].us(Of String)(4163277993UI))
                ' QueryCountForId is given the count from the line above, so within each case the
                ' count is fetched first.
                _reportIdCount = QueryCountForId(_reportCount)
                ' The report query is the fetched text followed directly by the id part, with
                ' nothing placed between them.
                _reportQuery = _reportText & _reportIdCount
            Case [Module].us(Of String)(2722818090UI)
                _reportCount = QueryCount([Module].ur(Of String)(2159753428UI))
                _reportText = QueryText([Module].uq(Of String)(3941619876UI))
                _reportIdCount = QueryCountForId(_reportCount)
                _reportQuery = _reportText & _reportIdCount
            Case [Module].us(Of String)(2236259288UI)
                _reportCount = QueryCount([Module].us(Of String)(2301104707UI))
                _reportText = QueryText([Module].ut(Of String)(1000813769UI))
                _reportIdCount = QueryCountForId(_reportCount)
                _reportQuery = _reportText & _reportIdCount
            Case [Module].ur(Of String)(1798758871UI)
                _reportCount = QueryCount([Module].us(Of String)(3718750152UI))
                _reportText = QueryText([Module].uq(Of String)(1496962838UI))
                _reportIdCount = QueryCountForId(_reportCount)
                _reportQuery = _reportText & _reportIdCount
        End Select
    End Sub

End Class

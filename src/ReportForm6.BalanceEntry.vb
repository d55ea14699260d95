Partial Public Class ReportForm6
    Inherits Form

    ''' <summary>
    ''' Runs only when the grid has a focused data row (non-negative handle) and at least one
    ''' selected row. Otherwise no control changes and no query runs. When it does run, it copies
    ''' the focused row into the edit controls, runs three scalar lookups, enables the tabs and then
    ''' reloads the three dependent grids.
    ''' </summary>
    Public Sub ConfigureControls()
        If ItemGridView.FocusedRowHandle >= 0 AndAlso ItemGridView.SelectedRowsCount > 0 Then
            ' Controls whose EditValue is set keep the raw cell value, including DBNull. Controls
            ' filled through Text go through CStr, so a DBNull cell in one of those columns throws
            ' and stops the fill partway through.
            BranchLookup.EditValue = ItemGridView.GetFocusedRowCellValue("#2541816250")
            AmountLabel.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2178294993"))
            PriceTextBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2193243343"))
            ResultCodeBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#266884025"))
            CompanyLookUp.Text = CStr(ItemGridView.GetFocusedRowCellValue("#1083515795"))
            OrderDateEdit.EditValue = ItemGridView.GetFocusedRowCellValue("#2804674621")
            TotalLabel.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2384351046"))
            QuantityTextBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#4185947868"))
            DueDateEdit.EditValue = ItemGridView.GetFocusedRowCellValue("#3069070885")
            CategoryLookUp.EditValue = ItemGridView.GetFocusedRowCellValue("#2636788354")
            ' Calls the lookup-changed handler directly with no sender or arguments, so its logic
            ' runs as if the user had changed the lookup. It has to come after CategoryLookUp is
            ' set above and before the next line, which reads CategoryLookUp.EditValue.
            HandleLookUpChanged(Nothing, Nothing)
            ' Rebuilds RegionEdit's list from a query filtered by the category just loaded, before
            ' RegionEdit gets its value, so the stored value is matched against the current
            ' category's list. A DBNull category makes CDbl throw here.
            ConfigureSupplierLookUp(RegionEdit, "#525152703" & CDbl(CategoryLookUp.EditValue) & "#821680372", "#3285660478")
            RegionEdit.EditValue = ItemGridView.GetFocusedRowCellValue("#664665148")
            CustomerEdit.EditValue = ItemGridView.GetFocusedRowCellValue("#1369202481")
            CategoryEdit.EditValue = ItemGridView.GetFocusedRowCellValue("#2534662160")
            PeriodLookUp.EditValue = ItemGridView.GetFocusedRowCellValue("#3231375767")
            ' The period value is appended to the SQL text as a Double. The query's scalar result
            ' is shown in SecondResultLabel.
            _sqlText = "#3680399375" & CDbl(PeriodLookUp.EditValue)
            SecondResultLabel.Text = CStr(_command.ExecuteScalar(_sqlText))
            CustomerLookUp.EditValue = ItemGridView.GetFocusedRowCellValue("#4102618719")
            ' Same pattern as the period lookup: the customer value is appended to the query text,
            ' and the scalar result is shown in ActionCaption.
            _sqlText = "#345429147" & CDbl(CustomerLookUp.EditValue)
            ActionCaption.Text = CStr(_command.ExecuteScalar(_sqlText))
            CurrencyLookup.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2058708193"))
            CodeEdit.Text = CStr(ItemGridView.GetFocusedRowCellValue("#4153872616"))
            TaxTextBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#4053325825"))
            DiscountTextBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#3531997995"))
            AdjustBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#3710483450"))
            FaxBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#3375107344"))
            PriceBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#1134812637"))
            PriceTextBox2.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2372623543"))
            CodeBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#86402681"))
            BalanceBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2661939760"))
            RemarkBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2744881221"))
            NetBaseBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2639706003"))
            AmountTextBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#3818270324"))
            DiscountBaseBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#1890560909"))
            AmountBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#1940613614"))
            GrossBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2996314071"))
            ContractEdit.EditValue = ItemGridView.GetFocusedRowCellValue("#1399777696")
            NoteBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2069864253"))
            LinkBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#1090769620"))
            ' Each of SummaryView's first five rows gets two columns from the focused item row, so
            ' the view must already hold at least five rows. Rows 0 and 3 share one target column,
            ' and rows 1, 2 and 4 share another.
            SummaryView.SetRowCellValue(0, "#3421160935", ItemGridView.GetFocusedRowCellValue("#2044954476"))
            SummaryView.SetRowCellValue(1, "#263693896", ItemGridView.GetFocusedRowCellValue("#2738411464"))
            SummaryView.SetRowCellValue(2, "#3398035350", ItemGridView.GetFocusedRowCellValue("#128732290"))
            SummaryView.SetRowCellValue(3, "#1952422104", ItemGridView.GetFocusedRowCellValue("#2729932871"))
            SummaryView.SetRowCellValue(4, "#3398035350", ItemGridView.GetFocusedRowCellValue("#3829352806"))
            SummaryView.SetRowCellValue(0, "#1345658062", ItemGridView.GetFocusedRowCellValue("#2025671065"))
            SummaryView.SetRowCellValue(1, "#2760188826", ItemGridView.GetFocusedRowCellValue("#1126658933"))
            SummaryView.SetRowCellValue(2, "#2760188826", ItemGridView.GetFocusedRowCellValue("#3250087954"))
            SummaryView.SetRowCellValue(3, "#1345658062", ItemGridView.GetFocusedRowCellValue("#3907996384"))
            SummaryView.SetRowCellValue(4, "#2760188826", ItemGridView.GetFocusedRowCellValue("#835891644"))
            ' Same five-row layout as SummaryView, here for DetailGridView2, which also needs at
            ' least five existing rows.
            DetailGridView2.SetRowCellValue(0, "#2888829981", ItemGridView.GetFocusedRowCellValue("#2428720253"))
            DetailGridView2.SetRowCellValue(1, "#301890853", ItemGridView.GetFocusedRowCellValue("#95462649"))
            DetailGridView2.SetRowCellValue(2, "#2843969162", ItemGridView.GetFocusedRowCellValue("#1068580253"))
            DetailGridView2.SetRowCellValue(3, "#3616605783", ItemGridView.GetFocusedRowCellValue("#3580537749"))
            DetailGridView2.SetRowCellValue(4, "#2843969162", ItemGridView.GetFocusedRowCellValue("#508433009"))
            DetailGridView2.SetRowCellValue(0, "#1388785661", ItemGridView.GetFocusedRowCellValue("#1275857870"))
            DetailGridView2.SetRowCellValue(1, "#3566589738", ItemGridView.GetFocusedRowCellValue("#663206185"))
            DetailGridView2.SetRowCellValue(2, "#1390211575", ItemGridView.GetFocusedRowCellValue("#3540528036"))
            DetailGridView2.SetRowCellValue(3, "#4283867141", ItemGridView.GetFocusedRowCellValue("#4069117799"))
            DetailGridView2.SetRowCellValue(4, "#4283867141", ItemGridView.GetFocusedRowCellValue("#746201544"))
            AddressBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#2979701605"))
            EmailBox.Text = CStr(ItemGridView.GetFocusedRowCellValue("#3222093078"))
            If IsDBNull(ItemGridView.GetFocusedRowCellValue("#574360961")) Then
                DueDatePicker.Checked = False
            Else
                DueDatePicker.Value = CDate(ItemGridView.GetFocusedRowCellValue("#1254618938"))
                DueDatePicker.Checked = True
            End If
            ' The tabs and the search button are switched on only after every field above has been
            ' filled. If an earlier conversion or query throws, they keep whatever state they had
            ' before.
            ListTab.Enabled = True
            EditTab.Enabled = True
            DetailTab.Enabled = True
            SearchButton.Visible = True
            ' Val takes only the leading number of the label text, so "125" gives 125, "12abc"
            ' gives 12 and an empty label gives 0. The query also takes _monthFilterId, and its
            ' scalar result replaces ReferenceBox.
            _sqlText = "#1624238608" & Val(AmountLabel.Text) & "#1935077311" & _monthFilterId & "#1925715833"
            ReferenceBox.Text = CStr(_command.ExecuteScalar(_sqlText))
            ' These three loads come last because they key off AmountLabel and TotalLabel, which
            ' are set above. Calling them earlier would query with the previous row's values.
            LoadReportData()
            ConfigureFirstGrid()
            ConfigureSecondGrid()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the rows keyed by Val(TotalLabel.Text), copies them field by field into the rebuilt
    ''' _gridTable and binds that table to ResultGrid. It then fills two labels from scalar queries
    ''' keyed by Val(AmountLabel.Text). ConfigureControls calls it once per focused item.
    ''' </summary>
    Public Sub LoadReportData()
        ' A new DataSet on every call means rows from an earlier load are never mixed into this
        ' one.
        Dim ds As DataSet = CreateDataSet()
        _sqlText = "#1316394451" & Val(TotalLabel.Text)
        _command.FillDataSet(_sqlText, ds)
        ' _gridTable is rebuilt before the copy, so it holds only this load's rows. The loop below
        ' writes into its last row, so the rebuilt table must contain at least one row, or
        ' Rows(-1) throws on the first pass.
        BuildGridTable()
        ' Each pass writes into the current last row of _gridTable and then appends a new blank
        ' row at the end. Starting from one empty row, three source rows give rows 0 to 2 filled
        ' plus a trailing blank row 3, four rows in all. With no source rows, the loop leaves the
        ' single blank row untouched.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3483827220") = ds.Tables(0).Rows(i)("#494403897")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3819273719") = ds.Tables(0).Rows(i)("#1580855875")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#167417966") = ds.Tables(0).Rows(i)("#2683082688")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2978757254") = ds.Tables(0).Rows(i)("#2682165728")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2678339182") = ds.Tables(0).Rows(i)("#1420624726")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3376563597") = ds.Tables(0).Rows(i)("#1848742418")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1409542244") = ds.Tables(0).Rows(i)("#2821860022")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3514185265") = ds.Tables(0).Rows(i)("#2792633491")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#595034885") = ds.Tables(0).Rows(i)("#3794977626")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3928221748") = ds.Tables(0).Rows(i)("#2930753539")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1178764455") = ds.Tables(0).Rows(i)("#1158434312")
            ' A few columns, this one among them, have the same name in the source and target
            ' tables. Most target columns are named differently from the source columns they are
            ' copied from.
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2499509375") = ds.Tables(0).Rows(i)("#2499509375")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2863890983") = ds.Tables(0).Rows(i)("#467192176")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2944507338") = ds.Tables(0).Rows(i)("#3120878179")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#995793497") = ds.Tables(0).Rows(i)("#3566428078")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3438585369") = ds.Tables(0).Rows(i)("#4193377842")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3890128240") = ds.Tables(0).Rows(i)("#3890128240")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1021813210") = ds.Tables(0).Rows(i)("#3147191027")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1410620078") = ds.Tables(0).Rows(i)("#657056657")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1814898278") = ds.Tables(0).Rows(i)("#2221159166")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#81149693") = ds.Tables(0).Rows(i)("#533135081")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#599621716") = ds.Tables(0).Rows(i)("#161849874")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3583302837") = ds.Tables(0).Rows(i)("#2817471658")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2069299374") = ds.Tables(0).Rows(i)("#1015249466")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#360588513") = ds.Tables(0).Rows(i)("#3472261707")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1568057460") = ds.Tables(0).Rows(i)("#2601763676")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1763004883") = ds.Tables(0).Rows(i)("#3683195322")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2657113009") = ds.Tables(0).Rows(i)("#3718640659")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2440131022") = ds.Tables(0).Rows(i)("#4294960794")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#615292196") = ds.Tables(0).Rows(i)("#3321843190")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3195857710") = ds.Tables(0).Rows(i)("#3195857710")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2234418813") = ds.Tables(0).Rows(i)("#2124720427")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2138678184") = ds.Tables(0).Rows(i)("#2138678184")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#2125859086") = ds.Tables(0).Rows(i)("#3302737933")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3516415235") = ds.Tables(0).Rows(i)("#2246958337")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3093983058") = ds.Tables(0).Rows(i)("#3508994038")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#755203313") = ds.Tables(0).Rows(i)("#755203313")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3369624975") = ds.Tables(0).Rows(i)("#2475731693")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3092605925") = ds.Tables(0).Rows(i)("#1349387104")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#3849325217") = ds.Tables(0).Rows(i)("#1778104862")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1289593704") = ds.Tables(0).Rows(i)("#4082051110")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#510877934") = ds.Tables(0).Rows(i)("#2355694316")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#1357902655") = ds.Tables(0).Rows(i)("#2248905503")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#641875198") = ds.Tables(0).Rows(i)("#847362038")
            If _gridTable.Rows(_gridTable.Rows.Count - 1)("#641875198") = "" Then
                _gridTable.Rows(_gridTable.Rows.Count - 1)("#847362038") = _dataSetGroups.Tables(0).Rows(0)("#828060472")
            End If
            _gridTable.Rows(_gridTable.Rows.Count - 1)("#346398122") = ds.Tables(0).Rows(i)("#1423599049")
            If _gridTable.Rows(_gridTable.Rows.Count - 1)("#468846973") = "" Then
                _gridTable.Rows(_gridTable.Rows.Count - 1)("#1423599049") = _dataSetGroups.Tables(0).Rows(1)("#2333910034")
            End If
            If ds.Tables(0).Rows(i)("#215684843") > ds.Tables(0).Rows(i)("#227347669") Then
                _gridTable.Rows(_gridTable.Rows.Count - 1)("#3124075655") = True
            Else
                _gridTable.Rows(_gridTable.Rows.Count - 1)("#3316381584") = False
            End If
            If ds.Tables(0).Rows(i)("#510877934") > ds.Tables(0).Rows(i)("#2464649211") Then
                _gridTable.Rows(_gridTable.Rows.Count - 1)("#8015828") = True
            Else
                _gridTable.Rows(_gridTable.Rows.Count - 1)("#407010163") = False
            End If
            ' Adding the row at the end of the pass, not at the start, is what keeps each pass
            ' writing into a fresh last row.
            _gridTable.Rows.Add()
        Next
        ' When the query returns nothing, the focused row of DetailGridView gets two default
        ' values from rows 0 and 1 of _dataSetGroups' first table. That table therefore needs at
        ' least two rows.
        If ds.Tables(0).Rows.Count = 0 Then
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, "#3004919408", _dataSetGroups.Tables(0).Rows(0)("#3551836045"))
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, "#636333957", _dataSetGroups.Tables(0).Rows(1)("#2333910034"))
        End If
        ' The table is bound only after it is fully built, so the grid picks up all rows,
        ' including the trailing blank one, in a single binding.
        ResultGrid.DataSource = _gridTable
        _sqlText = "#1787788882" & Val(AmountLabel.Text) & "#1136301423"
        ' Each label shows a fixed prefix followed by the trimmed scalar result. Both queries use
        ' the same amount key as ConfigureFirstGrid and ConfigureSecondGrid.
        _labelHint.Text = "#2986611681" & Trim(CStr(_command.ExecuteScalar(_sqlText)))
        _sqlText = "#3977740015" & Val(AmountLabel.Text) & "#2695084059"
        _labelPeriodStart.Text = "#2035656833" & Trim(CStr(_command.ExecuteScalar(_sqlText)))
    End Sub

    ''' <summary>
    ''' Loads the first side grid from a query keyed by Val(AmountLabel.Text), then hides, captions,
    ''' aligns and sizes its columns. The columns are reached by field name, so they must exist in
    ''' the query result.
    ''' </summary>
    Public Sub ConfigureFirstGrid()
        ' DataSet.Clear empties the rows but keeps the tables, so FillDataSet below refills the
        ' grid instead of adding to the previous item's rows.
        _dataSetPending.Clear()
        _sqlText = "#4094424671" & Val(AmountLabel.Text) & "#2856613765"
        _command.FillDataSet(_sqlText, _dataSetPending)
        ' Binding to DefaultView lets the grid sort and filter the rows without changing the
        ' underlying table.
        _gridAudit.DataSource = _dataSetPending.Tables(0).DefaultView
        _viewAudit.Columns("#4145297950").Visible = False
        _viewAudit.Columns("#751830647").Caption = "#3998814456"
        _viewAudit.Columns("#329835685").Caption = "#915516415"
        ' Far alignment puts this column's text against the right edge of the cell.
        _viewAudit.Columns("#1726623441").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _viewAudit.Columns("#1726623441").Caption = "#2937342444"
        _viewAudit.Columns("#1072178208").Caption = "#1887598102"
        _viewAudit.Columns("#98078920").Visible = False
        ' Automatic column width is turned off before BestFitColumns. Each column then keeps its
        ' fitted content width, and the grid scrolls horizontally instead of squeezing the columns
        ' into the visible area.
        _viewAudit.OptionsView.ColumnAutoWidth = False
        _viewAudit.BestFitColumns()
        ' A Count summary counts the rows in the view, and the result is shown through the
        ' DisplayFormat set next.
        _viewAudit.Columns("#3115451172").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _viewAudit.Columns("#3115451172").SummaryItem.DisplayFormat = "#4018119691"
    End Sub

    ''' <summary>
    ''' Mirrors ConfigureFirstGrid for _dataSetArchive and _viewLog. It uses the same query tail,
    ''' the same amount key and the same hidden first column, so both grids refer to the same item.
    ''' </summary>
    Public Sub ConfigureSecondGrid()
        ' Clearing first keeps rows from the previously focused item out of this grid.
        _dataSetArchive.Clear()
        _sqlText = "#3088857314" & Val(AmountLabel.Text) & "#2856613765"
        _command.FillDataSet(_sqlText, _dataSetArchive)
        _gridLog.DataSource = _dataSetArchive.Tables(0).DefaultView
        _viewLog.Columns("#4145297950").Visible = False
        _viewLog.Columns("#3823407176").Caption = "#3343163277"
        _viewLog.Columns("#3364004621").Caption = "#1076571649"
        _viewLog.Columns("#466035123").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _viewLog.Columns("#3628284943").Caption = "#4170290394"
        _viewLog.Columns("#3934000582").Caption = "#1296214129"
        _viewLog.Columns("#2952184838").Visible = False
        ' As in the first grid, fixed widths come before best-fit so the fitted widths stay.
        _viewLog.OptionsView.ColumnAutoWidth = False
        _viewLog.BestFitColumns()
        _viewLog.Columns("#3115451172").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _viewLog.Columns("#1826541324").SummaryItem.DisplayFormat = "#145171929"
    End Sub

    ''' <summary>
    ''' Calls ParseFormula, then builds a stored-procedure call from the arguments, the form's state
    ''' and the application settings, and runs it. Afterwards it reads a scalar keyed by branch and
    ''' record into _labelMode, and adds _textFile's number to ReferenceBox.
    ''' </summary>
    Public Sub SaveRecord(ByVal recordId As Integer, ByVal itemId As Integer, ByVal unitId As Integer, ByVal partyId As Integer, ByVal branchId As Integer, ByVal entryDate As String, ByVal amount As Double, ByVal remark As String)
        ' ParseFormula has to run before the parameters are added, because the formula parameter
        ' below reads _currentFormula.
        ParseFormula()
        _command.PrepareCommand("#3536930081", CommandKind.StoredProcedure)
        ' The same entryDate string is passed to two DateTime parameters here, and to a third in
        ' the posting-mode branch below.
        _command.AddParameter("#337564660", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        _command.AddParameter("#1094283952", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        _command.AddParameter("#2081395540", SqlDataType.int, recordId, ParamDirection.Input, True)
        _command.AddParameter("#3609790284", SqlDataType.int, partyId, ParamDirection.Input, True)
        _command.AddParameter("#3435476556", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The same amount goes into three float parameters. Several other numeric parameters are
        ' passed as a fixed 0.
        _command.AddParameter("#1351828534", SqlDataType.float, CDbl(amount), ParamDirection.Input, True)
        _command.AddParameter("#123032148", SqlDataType.int, itemId, ParamDirection.Input, True)
        _command.AddParameter("#4118217635", SqlDataType.float, CDbl(amount), ParamDirection.Input, True)
        _command.AddParameter("#2058189521", SqlDataType.int, unitId, ParamDirection.Input, True)
        _command.AddParameter("#1012087830", SqlDataType.varchar, _currentFormula, ParamDirection.Input, True)
        _command.AddParameter("#2620338611", SqlDataType.varchar, Trim(remark), ParamDirection.Input, True)
        _command.AddParameter("#2471764236", SqlDataType.varchar, partyId, ParamDirection.Input, True)
        _command.AddParameter("#2232600816", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("#2568023796", SqlDataType.int, branchId, ParamDirection.Input, True)
        _command.AddParameter("#1490489893", SqlDataType.varchar, "#2872254355", ParamDirection.Input, True)
        _command.AddParameter("#2934088589", SqlDataType.float, CDbl(amount), ParamDirection.Input, True)
        _command.AddParameter("#3457079478", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("#1820795953", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("#1793841170", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _command.AddParameter("#1583057241", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Takes the category from CategoryLookUp, not from an argument, so the form must already
        ' have a category selected. A DBNull value makes CDbl throw before the procedure runs.
        _command.AddParameter("#1655661499", SqlDataType.int, CDbl(CategoryLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("#2291619799", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The posting mode decides which pair of parameters is sent. One branch passes entryDate
        ' as its date; the other passes DBNull for the date, with different parameter names and a
        ' different text value.
        If AppSettings.PostingMode = "#2558887728" Then
            _command.AddParameter("#397908333", SqlDataType.varchar, "#3192424213", ParamDirection.Input, True)
            _command.AddParameter("#2923751627", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        Else
            _command.AddParameter("#4239653272", SqlDataType.varchar, "#1624395184", ParamDirection.Input, True)
            _command.AddParameter("#4106431116", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' The machine name, the current time formatted with the configured date format plus a
        ' suffix, and the current user's name and id are sent with every save.
        _command.AddParameter("#748378970", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _command.AddParameter("#888605245", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & "#2510538745"), ParamDirection.Input, True)
        _command.AddParameter("#3883045204", SqlDataType.varchar, AppSettings.CurrentUserName, ParamDirection.Input, True)
        _command.AddParameter("#1468226302", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("#1829279228", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("#4228806418", SqlDataType.int, AppSettings.CurrentUserId, ParamDirection.Input, True)
        _command.AddParameter("#4132044615", SqlDataType.varchar, "#2976063850", ParamDirection.Input, True)
        _command.AddParameter("#3095277665", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("#3407567780", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The procedure runs only after the whole parameter set above has been added.
        _command.ExecuteCommand()
        _sqlText = "#1536826851" & CStr(branchId) & "#1935077311" & CStr(recordId)
        _labelMode.Text = CStr(_command.ExecuteScalar(_sqlText))
        ' Val gives 0 for blank or non-numeric text. For example, ReferenceBox "41" and _textFile
        ' "1" give 42, which is then formatted back into ReferenceBox.
        ReferenceBox.Text = Format(Val(ReferenceBox.Text) + Val(_textFile.Text), "#289933544")
    End Sub

    ''' <summary>
    ''' Works only on row 0 of DetailGridView and only when one column of that row is not blank. It
    ''' reads a balance keyed by a second cell, writes it back with a statement keyed by the first
    ''' cell, then runs a third statement keyed by another cell.
    ''' </summary>
    Public Sub UpdateBalance()
        If Trim(CStr(DetailGridView.GetRowCellValue(0, "#2221159166"))) <> "" Then
            Dim balance As Double = 0
            ' Doubling single quotes keeps a quote inside the cell text from ending the SQL
            ' literal, so O'Neil becomes O''Neil.
            _sqlText = "#3836870772" & Trim(CStr(DetailGridView.GetRowCellValue(0, "#3380980584"))).Replace("'", "''") & "#1356145030"
            ' CDbl of the scalar result throws if the query returns DBNull. In that case neither
            ' of the two statements below runs.
            balance = CDbl(_command.ExecuteScalar(_sqlText))
            ' InvariantCulture keeps a dot as the decimal separator whatever the machine's locale
            ' is, so 1234.5 becomes "1234.5", never "1234,5", inside the SQL text.
            _sqlText = "#3806974072" & balance.ToString(System.Globalization.CultureInfo.InvariantCulture) & "#3508797159" & Trim(CStr(DetailGridView.GetRowCellValue(0, "#2221159166"))).Replace("'", "''") & "#1982146832"
            _command.ExecuteNonQuery(_sqlText)
            _sqlText = "#1301455560" & Trim(CStr(DetailGridView.GetRowCellValue(0, "#1814898278"))).Replace("'", "''") & "#4205212208"
            _command.ExecuteNonQuery(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' The condition is placed as-is between the two fixed parts of the query. Callers must pass a
    ''' complete SQL fragment, with any quotes already escaped. CInt then converts the scalar
    ''' result.
    ''' </summary>
    Public Function GetRowCount(ByVal condition As String) As Integer
        _sqlText = "#60972867" & condition & "#1117547850"
        Return CInt(_command.ExecuteScalar(_sqlText))
    End Function

    ''' <summary>The rows a grid view shows (the helper of the same name, which this class's own hides).</summary>
    Public Function GetRowCount(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView) As Integer
        ' Reads the count from the view itself and runs no query, so it reflects what the grid
        ' currently holds, not the database.
        Return view.RowCount
    End Function

End Class

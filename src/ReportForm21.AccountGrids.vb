Partial Public Class ReportForm21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows item progress while FillSummaryGrid processes each row of DetailsGrid.
    ''' </summary>
    Friend ProcessProgressBar As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Rebuilds MainGrid from _accountsData. It clears the grid and the dataset, fills the dataset
    ''' from _currentQuery, and copies four fields of each row of table 0 into a new grid row. It
    ''' then walks the grid: per row it runs four scalar queries through _queryExecutor.byob, sets
    ''' cells from two comparisons, and keeps six running totals. Those totals go into one extra row
    ''' appended at the end.
    ''' </summary>
    Public Sub FillMainGrid()
        ' Clearing first keeps indexes aligned, so the grid row added for data row k is grid row
        ' k. Without the clear, GetGridRowAt(rowIndex) would address older rows.
        ClearGridRows(GetGridRows(MainGrid))
        ClearDataSet(_accountsData)
        _currentQuery = [Module].ur(Of String)(2591896842UI)
        _queryExecutor.FillDataSet(_currentQuery, _accountsData)
        Dim lastRow As Integer
        Dim lastGridRow As Integer
        Dim totalA, totalB, totalC, totalD, totalE, totalF As Double
        ' lastRow is the row count minus one. An empty table gives -1, so the loop body never runs
        ' and only the totals row is added later.
        lastRow = GetCollectionCount(GetTableRows(GetTableAt(GetDataSetTables(_accountsData), 0))) - 1
        For rowIndex As Integer = 0 To lastRow
            AddGridRow(GetGridRows(MainGrid))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), rowIndex)), [Module].us(Of String)(3869706511UI)), GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(_accountsData), 0)), rowIndex), [Module].us(Of String)(3032508201UI))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), rowIndex)), [Module].ur(Of String)(146171730UI)), GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(_accountsData), 0)), rowIndex), [Module].us(Of String)(2251732672UI))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), rowIndex)), [Module].ut(Of String)(3045428147UI)), GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(_accountsData), 0)), rowIndex), [Module].ur(Of String)(3630081631UI))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), rowIndex)), [Module].uq(Of String)(1254938661UI)), GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(_accountsData), 0)), rowIndex), [Module].uq(Of String)(3105248919UI))))
        Next
        ' The second pass is bounded by the grid's count taken after filling, so it visits every
        ' row just added.
        lastGridRow = GetGridRowCount(GetGridRows(MainGrid)) - 1
        totalA = 0
        totalB = 0
        totalC = 0
        totalD = 0
        totalE = 0
        totalF = 0
        For gridIndex As Integer = 0 To lastGridRow
            ' Two scalar queries per row are built from fixed text, _dateColumn and the value of
            ' the same key cell of that row. Each result is parsed with ParseVal, formatted, and
            ' stored in a cell of the same row before the totals read from the row.
            _currentQuery = ToStringValue(ConcatObjects(ConcatObjects(ConcatThreeStrings([Module].uq(Of String)(155074917UI), _dateColumn, [Module].ur(Of String)(173166286UI)), GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(4135423387UI)))), [Module].us(Of String)(209275665UI)))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(3461784509UI)), FormatValue(ParseVal(GetObjectValue(_queryExecutor.byob(_currentQuery))), [Module].uq(Of String)(2117163238UI)))
            _currentQuery = ToStringValue(ConcatObjects(ConcatObjects(ConcatThreeStrings([Module].uq(Of String)(2098454812UI), _dateColumn, [Module].ur(Of String)(173166286UI)), GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(4135423387UI)))), [Module].ur(Of String)(872122437UI)))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ut(Of String)(1358980877UI)), FormatValue(ParseVal(GetObjectValue(_queryExecutor.byob(_currentQuery))), [Module].us(Of String)(630989048UI)))
            totalA = ToDoubleValue(FormatValue(totalA + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(3799811048UI))))), [Module].uq(Of String)(2117163238UI)))
            totalB = ToDoubleValue(FormatValue(totalB + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].uq(Of String)(1932225839UI))))), [Module].us(Of String)(630989048UI)))
            ' These two queries use another cell of the row as key, together with _errorMessage
            ' and the DatePicker value. Whatever _errorMessage holds at call time becomes part of
            ' both query texts.
            _currentQuery = ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].us(Of String)(2484088571UI), GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ut(Of String)(1763431725UI)))), [Module].us(Of String)(1710546713UI)), _errorMessage), [Module].ut(Of String)(343708697UI)), FormatValue(GetPickerValue(DatePicker), [Module].up(Of String)(3114851240UI))), [Module].us(Of String)(1117547850UI)))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ut(Of String)(1768534636UI)), FormatValue(ParseVal(GetObjectValue(_queryExecutor.byob(_currentQuery))), [Module].ur(Of String)(2593578110UI)))
            _currentQuery = ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].uq(Of String)(318701050UI), GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ut(Of String)(1763431725UI)))), [Module].us(Of String)(1710546713UI)), _errorMessage), [Module].uq(Of String)(2346322763UI)), FormatValue(GetPickerValue(DatePicker), [Module].us(Of String)(635389999UI))), [Module].up(Of String)(644330261UI)))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(635403030UI)), FormatValue(ParseVal(GetObjectValue(_queryExecutor.byob(_currentQuery))), [Module].ur(Of String)(2593578110UI)))
            ' totalC and totalD follow the same format-and-parse-back pattern as totalA and
            ' totalB.
            totalC = ToDoubleValue(FormatValue(totalC + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(763245739UI))))), [Module].up(Of String)(2413454263UI)))
            totalD = ToDoubleValue(FormatValue(totalD + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].uq(Of String)(1789036401UI))))), [Module].ur(Of String)(2593578110UI)))
            ' Compares the sums of two cell pairs. When the first is larger, one cell gets (P + Q)
            ' − (R + S) from four cells of the row; for example 100 + 20 − (30 + 10) gives 80.
            ' Another cell gets a fixed value. A false test leaves both cells as they were.
            If ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].uq(Of String)(2857380968UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ut(Of String)(1768534636UI))))) > ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(3333941800UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].us(Of String)(3264288497UI))))) Then
                SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(2271232853UI)), FormatValue(ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(3461784509UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(763245739UI))))) - (ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(3333941800UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].uq(Of String)(1789036401UI)))))), [Module].up(Of String)(2413454263UI)))
                SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ut(Of String)(4162305130UI)), [Module].ut(Of String)(289933544UI))
            End If
            ' Independent of the test above, so one row can meet both tests and have both sets of
            ' cells written. Nothing clears cells that a false test skips.
            If ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(1033421947UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].uq(Of String)(1789036401UI))))) > ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(3799811048UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].uq(Of String)(3189668954UI))))) Then
                SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(1564817798UI)), [Module].up(Of String)(2413454263UI))
                SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(1436975089UI)), FormatValue(ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(1033421947UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].uq(Of String)(1789036401UI))))) - (ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].us(Of String)(2920807138UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(763245739UI)))))), [Module].ut(Of String)(289933544UI)))
            End If
            ' An exact equality test on Doubles: two sums that differ by any fraction take no
            ' action. On a match, two cells receive fixed values.
            If ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(3799811048UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(763245739UI))))) = ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].us(Of String)(1989720495UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].us(Of String)(3264288497UI))))) Then
                SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(1564817798UI)), [Module].ur(Of String)(2593578110UI))
                SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].ur(Of String)(2576948492UI)), [Module].us(Of String)(630989048UI))
            End If
            ' totalF reads a cell that the second If block may have just written. It has to be
            ' accumulated after those blocks; moving it earlier would sum the values from before
            ' the update.
            totalE = ToDoubleValue(FormatValue(totalE + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].uq(Of String)(3782536097UI))))), [Module].uq(Of String)(2117163238UI)))
            totalF = ToDoubleValue(FormatValue(totalF + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), gridIndex)), [Module].up(Of String)(1436975089UI))))), [Module].ur(Of String)(2593578110UI)))
        Next
        ' The totals row is appended after the loop, so it is never part of its own sums. It is
        ' reached as the last row, at count − 1. The six totals go into six cells of that row.
        AddGridRow(GetGridRows(MainGrid))
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), GetGridRowCount(GetGridRows(MainGrid)) - 1)), [Module].ut(Of String)(1768534636UI)), FormatValue(totalC, [Module].up(Of String)(2413454263UI)))
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), GetGridRowCount(GetGridRows(MainGrid)) - 1)), [Module].us(Of String)(3264288497UI)), FormatValue(totalD, [Module].up(Of String)(2413454263UI)))
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), GetGridRowCount(GetGridRows(MainGrid)) - 1)), [Module].ut(Of String)(1546363907UI)), FormatValue(totalE, [Module].ut(Of String)(289933544UI)))
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), GetGridRowCount(GetGridRows(MainGrid)) - 1)), [Module].ur(Of String)(2576948492UI)), FormatValue(totalF, [Module].ur(Of String)(2593578110UI)))
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), GetGridRowCount(GetGridRows(MainGrid)) - 1)), [Module].uq(Of String)(2857380968UI)), FormatValue(totalA, [Module].uq(Of String)(2117163238UI)))
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(MainGrid), GetGridRowCount(GetGridRows(MainGrid)) - 1)), [Module].us(Of String)(1989720495UI)), FormatValue(totalB, [Module].up(Of String)(2413454263UI)))
    End Sub

    ''' <summary>
    ''' Builds DetailsGrid in stages. It loads base rows from a query using _dateColumn four times
    ''' and seeds four cells per row with fixed values. Two lookup datasets then fill two more cells
    ''' by matching a key. Next, per grid row it loads related items, queries two amounts for each
    ''' item, and updates cells of that row. Finally it appends a totals row. DetailsGrid's rows are
    ''' not cleared here, and rows are addressed by data row index, so the grid is expected to be
    ''' empty on entry.
    ''' </summary>
    Public Sub FillSummaryGrid()
        ClearDataSet(_ordersData)
        _currentQuery = ConcatStringArray(New String() {[Module].up(Of String)(518663570UI), _dateColumn, [Module].us(Of String)(940350243UI), _dateColumn, [Module].ut(Of String)(657682149UI), _dateColumn, [Module].up(Of String)(4025900688UI), _dateColumn, [Module].uq(Of String)(2070400430UI)})
        _queryExecutor.FillDataSet(_currentQuery, _ordersData)
        Dim lastRow As Integer
        Dim balanceData As DataSet
        Dim lastBalanceRow As Integer
        Dim movementData As DataSet
        Dim lastMovementRow As Integer
        Dim accountData As DataSet
        Dim lastGridRow, lastSumRow As Integer
        lastRow = GetCollectionCount(GetTableRows(GetTableAt(GetDataSetTables(_ordersData), 0))) - 1
        For rowIndex As Integer = 0 To lastRow
            ' One grid row per data row, at the same index. Two cells take raw field values, two
            ' take formatted values, and four are set to fixed values that the later stages read
            ' or add to.
            AddGridRow(GetGridRows(DetailsGrid))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), rowIndex)), [Module].up(Of String)(1457649013UI)), GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(_ordersData), 0)), rowIndex), [Module].ur(Of String)(2714615982UI))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), rowIndex)), [Module].ur(Of String)(496732419UI)), GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(_ordersData), 0)), rowIndex), [Module].uq(Of String)(3145517243UI))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), rowIndex)), [Module].us(Of String)(3743613628UI)), FormatValue(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(_ordersData), 0)), rowIndex), [Module].ut(Of String)(2549604649UI))), [Module].us(Of String)(630989048UI)))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), rowIndex)), [Module].ut(Of String)(999057211UI)), FormatValue(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(_ordersData), 0)), rowIndex), [Module].uq(Of String)(3534473415UI))), [Module].up(Of String)(2413454263UI)))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), rowIndex)), [Module].us(Of String)(2753511464UI)), [Module].uq(Of String)(2117163238UI))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), rowIndex)), [Module].uq(Of String)(2502252537UI)), [Module].us(Of String)(630989048UI))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), rowIndex)), [Module].us(Of String)(1755347459UI)), [Module].ut(Of String)(289933544UI))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), rowIndex)), [Module].us(Of String)(3172992904UI)), [Module].ur(Of String)(2593578110UI))
        Next
        ' For every balance row the whole grid is scanned, so the cost is balance rows × grid rows
        ' comparisons. Each grid row whose key cell equals the row's key field gets one cell set.
        ' If keys repeat, the last matching balance row wins.
        balanceData = CreateDataSet()
        _currentQuery = ConcatStringArray(New String() {[Module].ut(Of String)(2134482798UI), _errorMessage, [Module].uq(Of String)(2346322763UI), FormatValue(GetPickerValue(DatePicker), [Module].uq(Of String)(1992396207UI)), [Module].up(Of String)(1669247951UI)})
        _queryExecutor.FillDataSet(_currentQuery, balanceData)
        lastBalanceRow = GetCollectionCount(GetTableRows(GetTableAt(GetDataSetTables(balanceData), 0))) - 1
        For balanceIndex As Integer = 0 To lastBalanceRow
            For gridIndex As Integer = 0 To GetGridRowCount(GetGridRows(DetailsGrid)) - 1
                If CompareObjectsEqual(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridIndex)), [Module].ut(Of String)(1193861438UI))), GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(balanceData), 0)), balanceIndex), [Module].ut(Of String)(980096088UI)), False) Then
                    SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridIndex)), [Module].up(Of String)(4056145287UI)), FormatValue(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(balanceData), 0)), balanceIndex), [Module].up(Of String)(1726623441UI))), [Module].ur(Of String)(2593578110UI)))
                End If
            Next
        Next
        ' Same matching scheme as for balanceData, with a different key field and target cell.
        ' Again the last match wins when keys repeat.
        movementData = CreateDataSet()
        _currentQuery = ConcatStringArray(New String() {[Module].ut(Of String)(3019449569UI), _errorMessage, [Module].ut(Of String)(343708697UI), FormatValue(GetPickerValue(DatePicker), [Module].up(Of String)(3114851240UI)), [Module].ur(Of String)(2143446342UI)})
        _queryExecutor.FillDataSet(_currentQuery, movementData)
        lastMovementRow = GetCollectionCount(GetTableRows(GetTableAt(GetDataSetTables(movementData), 0))) - 1
        For movementIndex As Integer = 0 To lastMovementRow
            For gridIndex As Integer = 0 To GetGridRowCount(GetGridRows(DetailsGrid)) - 1
                If CompareObjectsEqual(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridIndex)), [Module].ut(Of String)(1193861438UI))), GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(movementData), 0)), movementIndex), [Module].ur(Of String)(2714615982UI)), False) Then
                    SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridIndex)), [Module].ur(Of String)(807975821UI)), FormatValue(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(movementData), 0)), movementIndex), [Module].up(Of String)(4134960988UI))), [Module].ur(Of String)(2593578110UI)))
                End If
            Next
        Next
        ' One dataset is reused and cleared at the start of each grid row, so each pass sees only
        ' the items loaded for that row.
        accountData = CreateDataSet()
        lastGridRow = GetGridRowCount(GetGridRows(DetailsGrid)) - 1
        For gridRow As Integer = 0 To lastGridRow
            ClearDataSet(accountData)
            ' The row's cell value passes through ParseVal and DoubleToString before being
            ' concatenated. It therefore enters the query as number text together with four copies
            ' of _dateColumn.
            _currentQuery = ConcatStringArray(New String() {[Module].us(Of String)(2608777681UI), _dateColumn, [Module].uq(Of String)(1077975383UI), _dateColumn, [Module].ut(Of String)(943393845UI), _dateColumn, [Module].uq(Of String)(4184249119UI), _dateColumn, [Module].ur(Of String)(114823958UI), DoubleToString(ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridRow)), [Module].ur(Of String)(3263121520UI)))))), [Module].ut(Of String)(553785391UI)})
            _queryExecutor.FillDataSet(_currentQuery, accountData)
            ' The bar's maximum is the item count of the current grid row, and it restarts at 0
            ' for each row. It tracks progress within a row, not across the whole grid.
            SetProgressMaximum(ProcessProgressBar, GetCollectionCount(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0))))
            SetProgressValue(ProcessProgressBar, 0)
            For itemIndex As Integer = 0 To GetCollectionCount(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0))) - 1
                ' Each item costs two scalar round trips. Both use a field of the item,
                ' _errorMessage and the picker date, and ObjectToDouble converts the results to
                ' debitAmount and creditAmount.
                _currentQuery = ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].ut(Of String)(3162305417UI), GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].uq(Of String)(253142887UI))), [Module].ut(Of String)(1974624256UI)), _errorMessage), [Module].ut(Of String)(2165616949UI)), FormatValue(GetPickerValue(DatePicker), [Module].ur(Of String)(3951897083UI))), [Module].ur(Of String)(4203761792UI)))
                Dim debitAmount As Double = ObjectToDouble(_queryExecutor.byob(_currentQuery))
                _currentQuery = ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].uq(Of String)(3744700653UI), GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].ur(Of String)(1208103315UI))), [Module].us(Of String)(237363712UI)), _errorMessage), [Module].us(Of String)(1398953575UI)), FormatValue(GetPickerValue(DatePicker), [Module].ur(Of String)(3951897083UI))), [Module].up(Of String)(1684363781UI)))
                Dim creditAmount As Double = ObjectToDouble(_queryExecutor.byob(_currentQuery))
                ' When the test holds, the cell is read, increased and written back, so it
                ' accumulates across all items of the row. For example, a cell at 10 with an added
                ' field of 50, debit 5, a subtracted field of 20 and credit 15 becomes 10 + 55 −
                ' 35 = 30.
                If ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].ut(Of String)(2549604649UI)))) + debitAmount > ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].us(Of String)(3663883015UI)))) + creditAmount Then
                    SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridRow)), [Module].ur(Of String)(2972354231UI)), FormatValue(ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridRow)), [Module].ur(Of String)(2972354231UI))))) + (ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].uq(Of String)(3415604059UI)))) + debitAmount) - (ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].us(Of String)(3663883015UI)))) + creditAmount), [Module].us(Of String)(630989048UI)))
                End If
                ' The second test mirrors the first with the fields and amounts swapped. The
                ' excess is added to the value read from a cell of the same row and stored in the
                ' target cell.
                If ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].ut(Of String)(2924370709UI)))) + creditAmount > ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].uq(Of String)(3415604059UI)))) + debitAmount Then
                    SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridRow)), [Module].ur(Of String)(3278069870UI)), FormatValue(ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridRow)), [Module].us(Of String)(3172992904UI))))) + (ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].uq(Of String)(3534473415UI)))) + creditAmount) - (ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].uq(Of String)(3415604059UI)))) + debitAmount), [Module].us(Of String)(630989048UI)))
                End If
                ' The bar advances one step per item and drops back to 0 on the last item, leaving
                ' it empty before the next grid row.
                SetProgressValue(ProcessProgressBar, GetProgressValue(ProcessProgressBar) + 1)
                If GetCollectionCount(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0))) - 1 = itemIndex Then
                    SetProgressValue(ProcessProgressBar, 0)
                End If
                ' This cell is overwritten on every item with debit + field − credit − field, so
                ' after the loop it holds only the last item's value. For example, 5 + 50 − 15 −
                ' 20 = 20. A row with no items leaves the cell untouched.
                SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), gridRow)), [Module].ur(Of String)(2040258964UI)), debitAmount + ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].uq(Of String)(3415604059UI)))) - creditAmount - ParseVal(GetObjectValue(GetDataRowValue(GetDataRowAt(GetTableRows(GetTableAt(GetDataSetTables(accountData), 0)), itemIndex), [Module].ur(Of String)(3830306483UI)))))
            Next
            ' DetailsGrid is refreshed once per grid row, after all of that row's items are done.
            RefreshControl(DetailsGrid)
        Next
        ' The totals row is appended and six of its cells are set to 0, so the additions below
        ' start from zero.
        AddGridRow(GetGridRows(DetailsGrid))
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].ut(Of String)(1381244468UI)), 0)
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].ut(Of String)(999057211UI)), 0)
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].up(Of String)(4056145287UI)), 0)
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].up(Of String)(2148841614UI)), 0)
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].up(Of String)(1841177140UI)), 0)
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].ut(Of String)(3802381464UI)), 0)
        ' Count − 2 stops the loop before the totals row itself. For example, 5 data rows plus the
        ' totals row gives a count of 6 and a loop over indexes 0 to 4.
        lastSumRow = GetGridRowCount(GetGridRows(DetailsGrid)) - 2
        For sumIndex As Integer = 0 To lastSumRow
            ' Each step writes one totals-row cell as the current value of a totals-row cell plus
            ' the matching cell of data row sumIndex.
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].us(Of String)(3743613628UI)), ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].uq(Of String)(2552372338UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), sumIndex)), [Module].ut(Of String)(1381244468UI))))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].us(Of String)(3617520745UI)), ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].ut(Of String)(999057211UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), sumIndex)), [Module].ur(Of String)(1734543325UI))))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].uq(Of String)(3784015734UI)), ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].us(Of String)(2753511464UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), sumIndex)), [Module].up(Of String)(4056145287UI))))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].uq(Of String)(2502252537UI)), ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].us(Of String)(915556409UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), sumIndex)), [Module].uq(Of String)(2502252537UI))))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].up(Of String)(1841177140UI)), ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].ut(Of String)(1935972361UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), sumIndex)), [Module].up(Of String)(1841177140UI))))))
            SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].ut(Of String)(3802381464UI)), ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].us(Of String)(3172992904UI))))) + ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), sumIndex)), [Module].us(Of String)(3172992904UI))))))
        Next
        ' The final cell joins a fixed prefix with the formatted difference of two cells in the
        ' totals row.
        SetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].up(Of String)(1329806304UI)), ConcatStrings([Module].uq(Of String)(3699595699UI), FormatValue(ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].us(Of String)(1755347459UI))))) - ParseVal(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(DetailsGrid), GetGridRowCount(GetGridRows(DetailsGrid)) - 1)), [Module].ur(Of String)(3278069870UI))))), [Module].ur(Of String)(2593578110UI))))
    End Sub

End Class

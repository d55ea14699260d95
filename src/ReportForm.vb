' Builds an account statement in HistoryGrid and switches which filter and input controls the form
' shows for the chosen report and option. RefreshRowState reads the current ResultsGrid row,
' clears _resultGrid and either seeds it with fixed option rows or hands off to LoadEntryRows,
' which fills it from tbDebtorCreditor. UpdatePanelVisibility then reacts to the current
' _resultGrid row and can call LoadAccountCombo, which reloads AccountComboBox from tbTransport
' and toggles the account controls. BuildJournalEntries writes each query into the shared
' _commandText field just before passing it to _queryExecutor. It then lays out an opening row,
' one row per period record, running balances and a closing total.
Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills HistoryGrid as a statement for e. The layout is an optional netted opening row, then
    ''' one row per record from FromDatePicker to ToDatePicker, then a running balance on every one
    ''' of those rows, then a closing row with both sums and the net. Each query's text is rebuilt
    ''' in _commandText right before it runs, so a query only ever sees the command built just above
    ''' it.
    ''' </summary>
    Public Sub BuildJournalEntries(ByVal e As Integer)
        ' ds is local to this call and is only used for the period records loaded further down.
        Dim ds As DataSet = CreateDataSet()
        ' The grid is emptied first, so the row added for the opening balance is at index 0. The
        ' detail rows then start right after it.
        ClearGridRows(GridRows(HistoryGrid))

        ' rowOffset counts the rows placed ahead of the detail rows: 1 when a netted opening row
        ' is added and 0 when the two totals are equal. The detail loop adds it to i so that
        ' writes go to the row just appended.
        Dim rowOffset As Integer = 0

        ' The first scalar query is built from a fixed date string, _accountKey and the text of e.
        ' The result, read as text through ObjectText, decides which side the opening amount
        ' belongs to.
        _commandText = JoinFour("06/01/2010", _accountKey, "", IntegerText(e))
        Dim openingDebit As Double = 0
        Dim openingCredit As Double = 0
        Dim debitTotal, creditTotal As Double
        ' A null or non-matching result leaves both opening amounts at zero, because neither
        ' branch below is taken.
        Dim entryKind As String = ObjectText(_queryExecutor.ExecuteScalar(_commandText))
        ' At most one of openingDebit and openingCredit becomes non-zero. The other is set to zero
        ' explicitly, so the totals below only gain an opening amount on one side.
        If TextMatches(entryKind, "DR") Then
            ' The DR case runs the same command as the CR case, so the two sides read the same
            ' figure.
            _commandText = JoinFour("06/01/2010", _accountKey, "", IntegerText(e))
            openingDebit = ObjectToDouble(_queryExecutor.ExecuteScalar(_commandText))
            openingCredit = 0
        ElseIf TextMatches(entryKind, "CR") Then
            ' The amount read here feeds creditTotal through openingCredit.
            _commandText = JoinFour("06/01/2010", _accountKey, "", IntegerText(e))
            openingCredit = ObjectToDouble(_queryExecutor.ExecuteScalar(_commandText))
            openingDebit = 0
        End If

        ' This command combines e, the from-date formatted with AppSettings.DateFormat and
        ' _customerKey. Its scalar is the pre-period figure that debitTotal starts from.
        _commandText = JoinAll(New String() {"", IntegerText(e), "", FormatValue(PickerValue(FromDatePicker), AppSettings.DateFormat), "", _customerKey, ""})
        ' The scalar is run through ValueToDouble, FormatValue and TextToDouble before the opening
        ' amount is added. The result is a plain Double total for the debit side.
        debitTotal = TextToDouble(FormatValue(ValueToDouble(ObjectValue(_queryExecutor.ExecuteScalar(_commandText))), "")) + openingDebit
        _commandText = JoinAll(New String() {"", IntegerText(e), "", FormatValue(PickerValue(FromDatePicker), AppSettings.DateFormat), "", _customerKey, ""})
        ' This is the credit counterpart of the debit total just above. The same kind of scalar is
        ' taken, and openingCredit is added instead.
        creditTotal = TextToDouble(FormatValue(ValueToDouble(ObjectValue(_queryExecutor.ExecuteScalar(_commandText))), "")) + openingCredit

        ' Only the net of the two totals is shown. For example, debitTotal 500 and creditTotal 200
        ' give a single opening row of 300 marked "DR", while 200 against 500 gives 300 marked
        ' "CR". Equal totals add no row and leave rowOffset at 0.
        If debitTotal > creditTotal Then
            ' debitTotal is overwritten with the net here, so the gross pre-period debit is not
            ' available after this line.
            debitTotal = debitTotal - creditTotal
            AddGridRow(GridRows(HistoryGrid))
            ' Every cell of the opening row is addressed as row 0. This only holds because the
            ' grid was cleared at the start of the method.
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), FormatValue(PickerValue(FromDatePicker), ""))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), FormatValue(PickerValue(FromDatePicker), AppSettings.DateFormat))
            ' The opening row carries the fixed text "Transport" and the from-date, so it sorts
            ' visually ahead of the period rows.
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), "Transport")
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), FormatValue(debitTotal, ""))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), "DR")
            ' This increment moves the detail rows down by one so they don't overwrite the opening
            ' row.
            rowOffset += 1
        ElseIf creditTotal > debitTotal Then
            ' creditTotal is overwritten with the net credit, which mirrors the debit branch.
            creditTotal = creditTotal - debitTotal
            AddGridRow(GridRows(HistoryGrid))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), FormatValue(PickerValue(FromDatePicker), ""))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), FormatValue(PickerValue(FromDatePicker), AppSettings.DateFormat))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), "Transport")
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), FormatValue(creditTotal, ""))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), 0)), ""), "CR")
            rowOffset += 1
        Else
        End If

        ' The dataset is cleared before filling so that records from an earlier fill of the same
        ' object can't pile up in table 0.
        ClearDataSet(ds)
        ' The period query uses e twice and both pickers formatted with AppSettings.DateFormat.
        ' All of its rows arrive in table 0 of ds.
        _commandText = JoinAll(New String() {"", IntegerText(e), "", IntegerText(e), "", FormatValue(PickerValue(FromDatePicker), AppSettings.DateFormat), "", FormatValue(PickerValue(ToDatePicker), AppSettings.DateFormat), ""})
        _queryExecutor.FillDataSet(_commandText, ds)
        ' One grid row is appended per record, and every loop pass writes to index i + rowOffset.
        ' For example, with an opening row, record 0 lands in grid row 1 and record 3 lands in
        ' grid row 4. With an empty result, the loop body never runs.
        For i As Integer = 0 To TableRowCount(TableRows(TableAt(DataSetTables(ds), 0))) - 1
            AddGridRow(GridRows(HistoryGrid))
            ' Each of these lines copies one record field into one named grid cell through
            ' ObjectValue. Which field goes to which cell is set entirely by the names passed to
            ' FieldValue and CellNamed.
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))

            ' This test reads back a cell that was filled just above and compares it with e. The
            ' test therefore depends on that cell being written before this line.
            If ObjectsEqual(CellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), "")), e, False) Then
                ' Both branches write a field value, an amount converted by ValueToDouble and
                ' reformatted by FormatValue, and an empty text. The target cells are chosen by
                ' the names given to CellNamed.
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), FormatValue(ValueToDouble(ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), ""))), ""))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), "")
            Else
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), FormatValue(ValueToDouble(ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), ""))), ""))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), "")
            End If

            ' These two cells are filled the same way whichever branch ran above.
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
            SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), i + rowOffset)), ""), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(ds), 0)), i), "")))
        Next
        ' lastRowIndex is taken before the closing row is added, so the running balance covers the
        ' opening row and the detail rows but never the total row.
        Dim lastRowIndex As Integer = GridRowCount(GridRows(HistoryGrid)) - 1
        Dim debitSum As Double = 0
        Dim creditSum As Double = 0
        ' debitSum and creditSum accumulate from the top of the grid, so each row's balance
        ' reflects every row above it, including the opening row.
        For j As Integer = 0 To lastRowIndex
            ' A cell is added only when the comparison through CompareObjects and InvertObject
            ' says it differs from the compared value. Other cells contribute nothing to the sum.
            If ObjectToBoolean(InvertObject(CompareObjects(CellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), j)), "")), "", False))) Then
                debitSum += ValueToDouble(ObjectValue(CellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), j)), ""))))
            End If
            If ObjectToBoolean(InvertObject(CompareObjects(CellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), j)), "")), "", False))) Then
                creditSum += ValueToDouble(ObjectValue(CellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), j)), ""))))
            End If
            ' Exactly one of the three comparisons holds for a row. For example, 300 debit so far
            ' against 100 credit writes 200 with the suffix from JoinTwo. 100 debit against 300
            ' credit writes 200 with the other suffix.
            If debitSum > creditSum Then
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), j)), ""), JoinTwo(FormatValue(debitSum - creditSum, ""), ""))
            End If
            If creditSum > debitSum Then
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), j)), ""), JoinTwo(FormatValue(creditSum - debitSum, ""), ""))
            End If
            ' When the sums are equal, the balance cell gets the formatted zero with no side
            ' suffix appended.
            If creditSum = debitSum Then
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), j)), ""), FormatValue(creditSum - debitSum, ""))
            End If
        Next

        ' The closing row is added only if the grid holds at least one row. With no opening row
        ' and no period records, the grid stays empty.
        If GridRowCount(GridRows(HistoryGrid)) > 0 Then
            ' The three branches differ only in the net cell. Each writes the ToDatePicker value,
            ' both full sums and the net, on a row appended at the end, which is why the index is
            ' recomputed from GridRowCount on every call.
            If debitSum > creditSum Then
                AddGridRow(GridRows(HistoryGrid))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), PickerValue(ToDatePicker))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), "")
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), FormatValue(debitSum, ""))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), FormatValue(creditSum, ""))
                ' The net on the closing row equals the running balance on the last row above it,
                ' because both come from the same final sums.
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), JoinTwo(FormatValue(debitSum - creditSum, ""), ""))
                rowOffset += 1
            End If
            If creditSum > debitSum Then
                AddGridRow(GridRows(HistoryGrid))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), PickerValue(ToDatePicker))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), "")
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), FormatValue(debitSum, ""))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), FormatValue(creditSum, ""))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), JoinTwo(FormatValue(creditSum - debitSum, ""), ""))
                rowOffset += 1
            End If
            If creditSum = debitSum Then
                AddGridRow(GridRows(HistoryGrid))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), PickerValue(ToDatePicker))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), "")
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), FormatValue(debitSum, ""))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), FormatValue(creditSum, ""))
                SetCellValue(CellNamed(RowCells(GridRowAt(GridRows(HistoryGrid), GridRowCount(GridRows(HistoryGrid)) - 1)), ""), FormatValue(creditSum - debitSum, ""))
                rowOffset += 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches the account controls between two states depending on whether e matches the compared
    ''' text. SearchLabel's text serves as the marker of which state is currently in place.
    ''' </summary>
    Public Sub LoadAccountCombo(ByVal e As String)
        ' In this branch the account label, combo box and one SummaryGrid column are disabled. The
        ' label check means this only happens when the label doesn't already hold the compared
        ' text.
        If CompareTexts(e, "", False) = 0 Then
            ' If the label already matches, nothing is changed, so repeated calls with the same e
            ' leave the controls as they are.
            If CompareTexts(LabelText(SearchLabel), "", False) <> 0 Then
                SetLabelText(SearchLabel, "")
                SetControlState(AccountLabel, False)
                SetControlState(AccountComboBox, False)
                SetColumnState(ColumnNamed(GridColumns(SummaryGrid), ""), False)
                SetColumnText(ColumnNamed(GridColumns(SummaryGrid), ""), "")
            End If
        Else
            ' The other branch always reloads tbTransport into SourceDataSet20, clearing it first
            ' so rows from the previous load don't remain in table 0.
            ClearDataSet(SourceDataSet20)
            _commandText = "SELECT * FROM tbTransport"
            _queryExecutor.FillDataSet(_commandText, SourceDataSet20)
            ' The combo is bound to the default view of table 0. Display and value members are set
            ' right after, so the binding has to be in place first.
            SetComboSource(AccountComboBox, TableView(TableAt(DataSetTables(SourceDataSet20), 0)))
            SetComboDisplay(AccountComboBox, "")
            SetComboValue(AccountComboBox, "")
            ' The enabling step runs only while SearchLabel still holds the compared text. After
            ' it runs, the label is rewritten, so the next call skips this block but still reloads
            ' the combo.
            If CompareTexts(LabelText(SearchLabel), "", False) = 0 Then
                SetControlState(AccountLabel, True)
                SetControlState(AccountComboBox, True)
                SetLabelText(SearchLabel, "")
                SetColumnState(ColumnNamed(GridColumns(SummaryGrid), ""), True)
                SetColumnText(ColumnNamed(GridColumns(SummaryGrid), ""), "")
                ' SummaryGrid is cleared when the account controls are switched on. Any rows shown
                ' under the previous state are therefore dropped.
                ClearGridRows(GridRows(SummaryGrid))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends debtor/creditor rows to _resultGrid according to the current ResultsGrid row. The
    ''' method never clears _resultGrid itself, so the caller must clear it first or rows will
    ''' repeat.
    ''' </summary>
    Public Sub LoadEntryRows()
        ' The value in the current ResultsGrid row picks which query runs. If neither branch
        ' matches, nothing is loaded or added.
        Dim entryKind As Object = CellValue(CellNamed(RowCells(CurrentGridRow(ResultsGrid)), ""))
        ' OrElse stops at the first comparison that holds, so the second comparison only runs when
        ' the first fails.
        If ObjectToBoolean(ObjectToBoolean(CompareObjects(entryKind, "", False)) OrElse ObjectToBoolean(CompareObjects(entryKind, "", False))) Then
            ClearDataSet(SourceDataSet21)
            ' In this branch only records with DCLevelType '1' are loaded into SourceDataSet21,
            ' which is cleared before the fill.
            _commandText = "SELECT * FROM tbDebtorCreditor Where DCLevelType = '1'"
            _queryExecutor.FillDataSet(_commandText, SourceDataSet21)
            ' A leading row with a fixed first cell is added before the records, so the records
            ' start at index 1 in this branch.
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            ' Each record becomes one new row, with two of its fields written to cells 0 and 1 of
            ' the row just appended. Its index is taken as GridRowCount minus one.
            For i As Integer = 0 To TableRowCount(TableRows(TableAt(DataSetTables(SourceDataSet21), 0))) - 1
                AddGridRow(GridRows(_resultGrid))
                SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(SourceDataSet21), 0)), i), "")))
                SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 1), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(SourceDataSet21), 0)), i), "")))
            Next
        ElseIf ObjectsEqual(entryKind, "", False) Then
            ClearDataSet(SourceDataSet21)
            ' This branch loads every record with no level filter and adds no leading row, so the
            ' records start right after any rows already present.
            _commandText = "SELECT * FROM tbDebtorCreditor"
            _queryExecutor.FillDataSet(_commandText, SourceDataSet21)
            For i As Integer = 0 To TableRowCount(TableRows(TableAt(DataSetTables(SourceDataSet21), 0))) - 1
                AddGridRow(GridRows(_resultGrid))
                SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(SourceDataSet21), 0)), i), "")))
                SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 1), ObjectValue(FieldValue(TableRowAt(TableRows(TableAt(DataSetTables(SourceDataSet21), 0)), i), "")))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears _resultGrid, then uses the value in the current ResultsGrid row to set control
    ''' visibility and refill _resultGrid. The first matching branch of the If/ElseIf chain wins. A
    ''' control that a branch doesn't mention keeps whatever visibility it had before.
    ''' </summary>
    Public Sub RefreshRowState()
        ' Clearing first is what lets LoadEntryRows and the fixed option rows below only append.
        ClearGridRows(GridRows(_resultGrid))
        ' reportKind is read once and reused for every comparison in the chain.
        Dim reportKind As Object = CellValue(CellNamed(RowCells(CurrentGridRow(ResultsGrid)), ""))
        ' The date labels and pickers are shown only in this branch. No other branch changes them,
        ' so they stay as the previous selection left them.
        If ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(DateToLabel, True)
            SetControlVisible(DateFromLabel, True)
            SetControlVisible(FromDatePicker, True)
            SetControlVisible(ToDatePicker, True)
            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(OwnerLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)
            SetControlVisible(DueDatePicker, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            ' The option rows are appended one at a time, and each new row's first cell is set
            ' through the index GridRowCount minus one.
            SetControlVisible(_resultGrid, True)
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
        ElseIf ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(CategoryComboBox, True)
            SetControlVisible(OwnerComboBox, True)
            SetControlVisible(CategoryLabel, True)
            SetControlVisible(OwnerLabel, True)

            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(_resultGrid, True)
            ' This branch seeds two option rows, in the order they are added here.
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
        ElseIf ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(_resultGrid, True)

            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
        ElseIf ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(OwnerLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, True)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            ' This branch shows DetailPanel and hides _resultGrid, so there are no option rows to
            ' pick from.
            SetControlVisible(_resultGrid, False)
        ElseIf ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(OwnerLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(_resultGrid, False)
        ElseIf ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(OwnerLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(_resultGrid, False)
        ElseIf ObjectToBoolean(ObjectToBoolean(CompareObjects(reportKind, "", False)) OrElse ObjectToBoolean(CompareObjects(reportKind, "", False))) Then
            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(OwnerLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            ' Here the rows come from the database through LoadEntryRows instead of fixed options.
            ' That relies on the grid having been cleared at the top of this method.
            SetControlVisible(_resultGrid, True)
            LoadEntryRows()
        ElseIf ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(OwnerLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            ' This branch also calls LoadEntryRows, but it additionally shows the amount, debit
            ' and reference inputs.
            SetControlVisible(AmountTextBox, True)
            SetControlVisible(DebitTextBox, True)
            SetControlVisible(ReferenceLabel, True)
            SetControlVisible(AmountLabel, True)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(_resultGrid, True)
            LoadEntryRows()
        ElseIf ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(CategoryComboBox, True)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, True)
            SetControlVisible(OwnerLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(_resultGrid, True)
            ' Nine fixed option rows are seeded here, in the order shown, after the category
            ' controls are made visible.
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
        ElseIf ObjectsEqual(reportKind, "", False) Then
            ' These two branches only add option rows and don't touch any control visibility, so
            ' the controls stay as last set.
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
        ElseIf ObjectsEqual(reportKind, "", False) Then
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
        ElseIf ObjectsEqual(reportKind, "", False) Then
            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(OwnerLabel, False)
            SetControlVisible(FilterPanel, False)
            SetControlVisible(DetailPanel, False)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            ' This branch hides all the filter and input controls and seeds two option rows in a
            ' visible _resultGrid.
            SetControlVisible(_resultGrid, True)
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
            AddGridRow(GridRows(_resultGrid))
            SetCellValue(CellAt(RowCells(GridRowAt(GridRows(_resultGrid), GridRowCount(GridRows(_resultGrid)) - 1)), 0), "")
        End If
    End Sub

    ''' <summary>
    ''' Sets which panels and inputs are visible for the option chosen in the current _resultGrid
    ''' row. Those rows come from RefreshRowState or LoadEntryRows, so this only has options after
    ''' one of them has run.
    ''' </summary>
    Public Sub UpdatePanelVisibility()
        ' The option is read from the current row of _resultGrid, not from ResultsGrid.
        Dim optionKind As Object = CellValue(CellNamed(RowCells(CurrentGridRow(_resultGrid)), ""))
        ' This first branch hides every panel and input handled here, except the owner and
        ' category controls, which it leaves as they are.
        If ObjectsEqual(optionKind, "", False) Then
            SetControlVisible(FilterPanel, False)
            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountTextBox, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DebitTextBox, False)

            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(DetailPanel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
        ElseIf ObjectToBoolean(ObjectToBoolean(CompareObjects(optionKind, "", False)) OrElse ObjectToBoolean(CompareObjects(optionKind, "", False)) OrElse ObjectToBoolean(CompareObjects(optionKind, "", False)) OrElse ObjectToBoolean(CompareObjects(optionKind, "", False))) Then
            ' When any of the four comparisons holds, FilterPanel is shown. The cell text is then
            ' passed to LoadAccountCombo, which decides whether the account controls are enabled.
            SetControlVisible(FilterPanel, True)
            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountTextBox, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DebitTextBox, False)

            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(DetailPanel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)

            ' The current cell is read again instead of using optionKind, and it is converted to
            ' text for LoadAccountCombo.
            LoadAccountCombo(ObjectText(CellValue(CellNamed(RowCells(CurrentGridRow(_resultGrid)), ""))))
        ElseIf ObjectsEqual(optionKind, "", False) Then
            ' This branch shows only the memo controls and doesn't touch FilterPanel, so
            ' FilterPanel keeps its earlier visibility.
            SetControlVisible(MemoLabel, True)
            SetControlVisible(MemoComboBox, True)

            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountTextBox, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DebitTextBox, False)

            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(DetailPanel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
        ElseIf ObjectsEqual(optionKind, "", False) Then
            ' This branch is like the memo branch but also shows the owner label and combo box.
            SetControlVisible(OwnerLabel, True)
            SetControlVisible(OwnerComboBox, True)
            SetControlVisible(MemoLabel, True)
            SetControlVisible(MemoComboBox, True)

            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountTextBox, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DebitTextBox, False)

            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(DetailPanel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
        ElseIf ObjectsEqual(optionKind, "", False) Then
            ' This branch shows the reference, amount, debit, note, balance and due-date inputs
            ' together and hides DetailPanel.
            SetControlVisible(ReferenceLabel, True)
            SetControlVisible(AmountTextBox, True)
            SetControlVisible(AmountLabel, True)
            SetControlVisible(DebitTextBox, True)

            SetControlVisible(NoteLabel2, True)
            SetControlVisible(BalanceTextBox, True)

            SetControlVisible(DetailPanel, False)

            SetControlVisible(DueDateLabel, True)
            SetControlVisible(DueDatePicker, True)
        ElseIf ObjectsEqual(optionKind, "", False) Then
            SetControlVisible(CategoryComboBox, False)
            SetControlVisible(OwnerComboBox, False)
            SetControlVisible(CategoryLabel, False)
            SetControlVisible(OwnerLabel, False)

            SetControlVisible(FilterPanel, False)
            ' This branch shows DetailPanel and keeps _resultGrid visible so another option can
            ' still be picked.
            SetControlVisible(DetailPanel, True)

            SetControlVisible(AmountTextBox, False)
            SetControlVisible(DebitTextBox, False)
            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountLabel, False)

            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(_resultGrid, True)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
        Else
            ' Any option not matched above shows the owner controls and hides memo, amount, note,
            ' detail and due-date inputs.
            SetControlVisible(OwnerLabel, True)
            SetControlVisible(OwnerComboBox, True)
            SetControlVisible(MemoLabel, False)
            SetControlVisible(MemoComboBox, False)

            SetControlVisible(ReferenceLabel, False)
            SetControlVisible(AmountTextBox, False)
            SetControlVisible(AmountLabel, False)
            SetControlVisible(DebitTextBox, False)

            SetControlVisible(NoteLabel2, False)
            SetControlVisible(BalanceTextBox, False)

            SetControlVisible(DetailPanel, False)
            SetControlVisible(DueDateLabel, False)
            SetControlVisible(DueDatePicker, False)
        End If
    End Sub

End Class

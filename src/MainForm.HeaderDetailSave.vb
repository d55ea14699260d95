' Saves a header record and its per-row detail records through stored procedures on _dataAccess,
' runs follow-up SQL text, and prepares the tables and lookup sources that the form's grids and
' LookUpEdit controls read from. Each save follows the same path: CreateCommand starts a
' stored-procedure command, a long fixed sequence of AddParameter calls copies values from text
' boxes, lookups and grid cells, and ExecuteCommand runs it. Every method that issues SQL first
' writes its text into the shared _commandText field, so after any call that field holds the last
' statement built. SaveHeaderRecord and every SaveDetailRecord call both send
' Val(AmountLabel.Text), so the header and its detail rows carry the same number. SaveHeaderRecord
' also reads ProductGridView and _detailGridView cells by fixed row index, and BuildDetailTable
' and BuildSummaryTable are the methods here that configure those views.
Imports DevExpress.XtraEditors

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Saves one row of _itemGridView, identified by the row handle e, as a detail record, so
    ''' saving a whole grid means calling it once per row handle. Each AddParameter call appends one
    ''' input value, so the sequence below must stay aligned with the procedure's parameter list.
    ''' Inserting or dropping a line shifts every value after it.
    ''' </summary>
    Public Sub SaveDetailRecord(ByVal e As Integer)
        _dataAccess.CreateCommand("", CommandKind.StoredProcedure)
        ' Val reads only leading numeric characters and always uses a period as the decimal
        ' separator. "125" gives 125, "12.5 x" gives 12.5, and text that does not start with a
        ' number gives 0, so a malformed label is sent as 0 instead of raising an error.
        _dataAccess.AddParameter("", SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        ' String cells go through CStr and then Trim. A cell holding Nothing becomes an empty
        ' string, but a DBNull cell makes CStr raise InvalidCastException, which stops this row's
        ' save before ExecuteCommand runs.
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        ' Numeric cells go through Val, so a cell whose text is not numeric is sent as 0 rather
        ' than NULL.
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        ' IIf evaluates both of its arguments and returns Object. A cell holding Nothing is sent
        ' as DBNull.Value so the parameter carries NULL, and a cell that already holds DBNull
        ' passes through unchanged.
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(_itemGridView.GetRowCellValue(e, "") Is Nothing, DBNull.Value, _itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(_itemGridView.GetRowCellValue(e, "") Is Nothing, DBNull.Value, _itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(_itemGridView.GetRowCellValue(e, "") Is Nothing, DBNull.Value, _itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(_itemGridView.GetRowCellValue(e, "") Is Nothing, DBNull.Value, _itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(_itemGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        ' The procedure runs once, for the single row e only.
        _dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Saves the header record from the form's controls, then runs a follow-up SQL statement built
    ''' from some of the same values. Many positions are filled with constants, and the whole
    ''' sequence must match the procedure's parameter list position for position.
    ''' </summary>
    Public Sub SaveHeaderRecord(ByVal e As Integer)
        ' ComputeTotals must run first because _totalFreight to _totalDiscount are sent near
        ' the end of the parameter list. If this call came after the parameters were added, stale
        ' totals would be saved.
        ComputeTotals()
        _dataAccess.CreateCommand("", CommandKind.StoredProcedure)
        ' CodeBox is sent twice: here it is parsed with Val as an int, and further down it is sent
        ' trimmed as text. For example, "0042" arrives here as 42 and later as "0042".
        _dataAccess.AddParameter("", SqlDataType.int, Val(CodeBox.Text), ParamDirection.Input, True)
        ' The end date is sent as text formatted with AppSettings.DateFormat into a DateTime
        ' parameter, so that format decides how the value converts back into a date.
        _dataAccess.AddParameter("", SqlDataType.DateTime, Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' SaveDetailRecord sends this same number first for every detail row, which links the
        ' header to its details.
        _dataAccess.AddParameter("", SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        ' Each lookup's EditValue holds its selected key and is converted with Val, so a key that
        ' is not numeric is sent as 0.
        _dataAccess.AddParameter("", SqlDataType.int, Val(TypeLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(UnitLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(_groupLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(_categoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(StatusLookUp.EditValue), ParamDirection.Input, True)
        ' These two lookups send their displayed text, trimmed, rather than their key. The
        ' follow-up statement after the save reuses the same text with quotes escaped.
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(DateFromLookUp.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(DateToLookUp.Text), ParamDirection.Input, True)
        ' These two values are fixed rather than taken from the form, so every save sends the same
        ' numbers in these positions.
        _dataAccess.AddParameter("", SqlDataType.int, 15, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(BaseBox.Text), ParamDirection.Input, True)
        ' Many positions from here on are always 0. They still hold their place in the sequence,
        ' so removing one would shift every value after it.
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' ProductGridView rows 0 to 4 are read by row handle, so the order of rows in the view
        ' decides which value lands in which parameter. Sorting or filtering that view would
        ' change this mapping.
        _dataAccess.AddParameter("", SqlDataType.float, Val(ProductGridView.GetRowCellValue(0, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(ProductGridView.GetRowCellValue(1, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(ProductGridView.GetRowCellValue(2, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(ProductGridView.GetRowCellValue(3, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(ProductGridView.GetRowCellValue(4, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Val reads leading digits, so text such as "250 net" is sent as 250.
        _dataAccess.AddParameter("", SqlDataType.float, Val(ExtraBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' RemarkBox is parsed as a number here, so text that does not begin with digits is sent as
        ' 0.
        _dataAccess.AddParameter("", SqlDataType.float, Val(RemarkBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' _detailGridView rows 0 to 4 are read by row handle, the same way as the ProductGridView
        ' rows above.
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailGridView.GetRowCellValue(0, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailGridView.GetRowCellValue(1, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailGridView.GetRowCellValue(2, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailGridView.GetRowCellValue(3, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailGridView.GetRowCellValue(4, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(BalanceTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' DebitBox, CreditBox and BalanceBox go through Val. DebitBox is also used again in the
        ' follow-up statement after the save.
        _dataAccess.AddParameter("", SqlDataType.float, Val(DebitBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(CreditBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' These four totals are fields that ComputeTotals fills at the top of this method. A
        ' constant string sits between freight and cost in the order.
        _dataAccess.AddParameter("", SqlDataType.float, _totalFreight, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, _totalCost, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, _totalSurcharge, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, _totalDiscount, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' This value comes from AppSettings rather than from the form, and the follow-up statement
        ' below uses it as well.
        _dataAccess.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' When the expiry picker's check box is cleared, DBNull.Value is sent so the parameter
        ' carries NULL. When it is checked, the date is sent as formatted text, the same way as
        ' the end date.
        If ExpiryDatePicker.Checked Then
            _dataAccess.AddParameter("", SqlDataType.DateTime, Format(ExpiryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _dataAccess.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' These text boxes are sent trimmed as strings, except WeightBox, which is parsed with
        ' Val.
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(NetBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(GrossBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(NoteBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(WeightBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(VolumeBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(OwnerLookUp.EditValue), ParamDirection.Input, True)
        ' Both of these are constant strings, not form input.
        _dataAccess.AddParameter("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' e is sent unchanged as the last parameter. Unlike in SaveDetailRecord, this method never
        ' uses it to read a grid row.
        _dataAccess.AddParameter("", SqlDataType.int, e, ParamDirection.Input, True)
        ' If the header procedure throws, the follow-up statement below never runs.
        _dataAccess.ExecuteCommand()
        ' The follow-up SQL is built by concatenation. Numeric parts go through Val, so only
        ' numbers are inserted. Each single quote in the two lookup texts is doubled, so text like
        ' a'b becomes a''b and stays inside its quoted literal.
        _commandText = "" & Val(DebitBox.Text) & "" & Val(BaseBox.Text) & "" & Val(UnitLookUp.EditValue) & "" & Val(_groupLookUp.EditValue) & "" & Val(_categoryLookUp.EditValue) & "" & Val(StatusLookUp.EditValue) & "" & Replace(Trim(DateFromLookUp.Text), "'", "''") & "" & Replace(Trim(DateToLookUp.Text), "'", "''") & "" & AppSettings.UserId & "" & Val(AmountLabel.Text)
        _dataAccess.ExecuteNonQuery(_commandText)
    End Sub

    ''' <summary>
    ''' Runs two count checks and then up to three statements. Each check converts its scalar result
    ''' with CInt, and any value above 0 shows an information message and exits. Because of that, no
    ''' statement runs when either check fails. Both checks and the last statement use
    ''' Val(_totalLabel.Text), and the first check also includes RecordId.
    ''' </summary>
    Public Sub ValidateAndSave()
        _commandText = "" & Val(_totalLabel.Text) & "" & RecordId & ""
        ' A DBNull scalar would make CInt raise InvalidCastException, which ends the method before
        ' any write.
        If CInt(_dataAccess.ExecuteScalar(_commandText)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' This second check runs only when the first one returned 0 or less, and it uses the total
        ' without RecordId.
        _commandText = "" & Val(_totalLabel.Text) & ""
        If CInt(_dataAccess.ExecuteScalar(_commandText)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' This statement depends on ModeBox's trimmed text, so leading or trailing spaces in the
        ' box do not change the outcome.
        If Trim(ModeBox.Text) = "" Then
            _commandText = "" & Val(_totalLabel.Text) & ""
            _dataAccess.ExecuteNonQuery(_commandText)
        End If
        ' Once both checks pass, these two statements always run in this order: first the one
        ' keyed on AmountLabel, the number the header and detail saves send, then the one keyed on
        ' _totalLabel.
        _commandText = "" & Val(AmountLabel.Text)
        _dataAccess.ExecuteNonQuery(_commandText)
        _commandText = "" & Val(_totalLabel.Text)
        _dataAccess.ExecuteNonQuery(_commandText)
    End Sub

    ''' <summary>
    ''' Builds a fresh two-column table, with a text caption and an integer value, holding four rows
    ''' captioned from AppSettings with values of 0. It binds the table to ProductGrid and sets
    ''' column options on ProductGridView. Each call replaces _detailTable, so values entered into
    ''' the previous table are dropped.
    ''' </summary>
    Public Sub BuildDetailTable()
        _detailTable = New DataTable()
        ' Column defaults apply to every row created by NewRow, including rows that are later
        ' added through the bound grid.
        _detailTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ' Rows are added in caption order 1 to 4, which fixes their positions as 0 to 3 in the
        ' table.
        Dim firstRow As DataRow = _detailTable.NewRow()
        firstRow("") = AppSettings.DetailCaption1
        firstRow("") = 0
        _detailTable.Rows.Add(firstRow)
        Dim secondRow As DataRow = _detailTable.NewRow()
        secondRow("") = AppSettings.DetailCaption2
        secondRow("") = 0
        _detailTable.Rows.Add(secondRow)
        Dim thirdRow As DataRow = _detailTable.NewRow()
        thirdRow("") = AppSettings.DetailCaption3
        thirdRow("") = 0
        _detailTable.Rows.Add(thirdRow)
        Dim fourthRow As DataRow = _detailTable.NewRow()
        fourthRow("") = AppSettings.DetailCaption4
        fourthRow("") = 0
        _detailTable.Rows.Add(fourthRow)
        ' The view creates its columns from the table's fields when DataSource is set, so the
        ' Columns lookups below rely on this line coming first.
        ProductGrid.DataSource = _detailTable
        ' With automatic column width turned off, the fixed Width below takes effect instead of
        ' the columns stretching to fill the grid.
        ProductGridView.OptionsView.ColumnAutoWidth = False
        ' ReadOnly together with AllowEdit set to False stops that column's cells from being
        ' changed or from opening an in-place editor.
        ProductGridView.Columns("").OptionsColumn.ReadOnly = True
        ProductGridView.Columns("").OptionsColumn.AllowEdit = False
        ProductGridView.Columns("").Width = 100
        ProductGridView.Columns("").Caption = ""
        ProductGridView.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Uses the same construction as BuildDetailTable with the summary captions and binds the table
    ''' to WarehouseGrid. The column options are set on _detailGridView, whose rows 0 to 4
    ''' SaveHeaderRecord reads.
    ''' </summary>
    Public Sub BuildSummaryTable()
        _summaryTable = New DataTable()
        _summaryTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _summaryTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        Dim firstRow As DataRow = _summaryTable.NewRow()
        firstRow("") = AppSettings.SummaryCaption1
        firstRow("") = 0
        _summaryTable.Rows.Add(firstRow)
        Dim secondRow As DataRow = _summaryTable.NewRow()
        secondRow("") = AppSettings.SummaryCaption2
        secondRow("") = 0
        _summaryTable.Rows.Add(secondRow)
        Dim thirdRow As DataRow = _summaryTable.NewRow()
        thirdRow("") = AppSettings.SummaryCaption3
        thirdRow("") = 0
        _summaryTable.Rows.Add(thirdRow)
        Dim fourthRow As DataRow = _summaryTable.NewRow()
        fourthRow("") = AppSettings.SummaryCaption4
        fourthRow("") = 0
        _summaryTable.Rows.Add(fourthRow)
        WarehouseGrid.DataSource = _summaryTable
        _detailGridView.OptionsView.ColumnAutoWidth = False
        _detailGridView.Columns("").OptionsColumn.ReadOnly = True
        _detailGridView.Columns("").OptionsColumn.AllowEdit = False
        _detailGridView.Columns("").Width = 100
        _detailGridView.Columns("").Caption = ""
        _detailGridView.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Loads a query result into a new DataSet and binds its first table to the
    ''' ItemRepositoryLookUp in-place editor. PopulateViewColumns has to follow the DataSource
    ''' assignment, because the Columns lookup that sets the 300 width needs the view's columns to
    ''' exist.
    ''' </summary>
    Public Sub BindPrimaryGrid()
        Dim ds As DataSet = New DataSet()
        _commandText = ""
        _dataAccess.FillDataSet(_commandText, ds)
        ItemRepositoryLookUp.DataSource = ds.Tables(0)
        ItemRepositoryLookUp.ValueMember = ""
        ItemRepositoryLookUp.DisplayMember = ""
        ItemRepositoryLookUp.PopulateViewColumns()
        ItemRepositoryLookUp.View.Columns("").Width = 300
    End Sub

    ''' <summary>
    ''' Follows the same binding steps as BindPrimaryGrid for UnitRepositoryLookUp, but makes one
    ''' column narrow and hides another from the dropdown.
    ''' </summary>
    Public Sub BindSecondaryGrid()
        Dim ds As DataSet = New DataSet()
        _commandText = ""
        _dataAccess.FillDataSet(_commandText, ds)
        UnitRepositoryLookUp.DataSource = ds.Tables(0)
        UnitRepositoryLookUp.ValueMember = ""
        UnitRepositoryLookUp.DisplayMember = ""
        UnitRepositoryLookUp.PopulateViewColumns()
        UnitRepositoryLookUp.View.Columns("").Width = 50
        UnitRepositoryLookUp.View.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Works exactly like BindSecondaryGrid, except that the result is bound to
    ''' StoreRepositoryLookUp.
    ''' </summary>
    Public Sub BindTertiaryGrid()
        Dim ds As DataSet = New DataSet()
        _commandText = ""
        _dataAccess.FillDataSet(_commandText, ds)
        StoreRepositoryLookUp.DataSource = ds.Tables(0)
        StoreRepositoryLookUp.ValueMember = ""
        StoreRepositoryLookUp.DisplayMember = ""
        StoreRepositoryLookUp.PopulateViewColumns()
        StoreRepositoryLookUp.View.Columns("").Width = 50
        StoreRepositoryLookUp.View.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Fills a standalone LookUpEdit from query. The first table of a new DataSet becomes its
    ''' source, PopulateColumns builds its dropdown columns, one column is hidden and another takes
    ''' caption, and the popup is 300 wide. Afterwards, _commandText still holds query.
    ''' </summary>
    Public Sub FillLookUpEdit(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _commandText = query
        _dataAccess.FillDataSet(_commandText, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        ' PopulateColumns builds the column list from the bound table, so it must come after
        ' DataSource and before the Columns lookups, which would otherwise find no column.
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Works like FillLookUpEdit, but hides two columns, sets two captions and opens a popup 1000
    ''' wide.
    ''' </summary>
    Public Sub FillLookUpEditWide(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _commandText = query
        _dataAccess.FillDataSet(_commandText, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.PopupWidth = 1000
    End Sub

    ''' <summary>
    ''' Uses the same 1000 popup width as FillLookUpEditWide, but first chooses the display column
    ''' from AppSettings.Language. The setting is compared after UCase, so its letter case does not
    ''' matter.
    ''' </summary>
    Public Sub FillLookUpEditConditional(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _commandText = query
        _dataAccess.FillDataSet(_commandText, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        If UCase(AppSettings.Language) = "" Then
            lookUp.Properties.DisplayMember = ""
        Else
            lookUp.Properties.DisplayMember = ""
        End If
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 1000
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        ' DisplayMember is assigned once more here, after the columns are set up. This assignment,
        ' not the language branch above, is the value the control keeps when the method returns.
        lookUp.Properties.DisplayMember = ""
    End Sub

    ''' <summary>
    ''' Unlike the other fill methods, this one reuses the shared _lookUpDataSet instead of creating
    ''' a new DataSet.
    ''' </summary>
    Public Sub FillLookUpEditCached(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        ' Clear removes the rows of every table in _lookUpDataSet but keeps the tables themselves.
        ' Any other control still bound to one of those tables loses its rows at this point, until
        ' the set is filled again.
        _lookUpDataSet.Clear()
        _commandText = query
        _dataAccess.FillDataSet(_commandText, _lookUpDataSet)
        lookUp.Properties.DataSource = _lookUpDataSet.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Follows the same steps as FillLookUpEdit without hiding a column, and uses a popup 600 wide.
    ''' </summary>
    Public Sub FillLookUpEditGrouped(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _commandText = query
        _dataAccess.FillDataSet(_commandText, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 600
    End Sub
End Class

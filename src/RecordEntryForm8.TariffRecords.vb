Partial Public Class RecordEntryForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text is read with Val in SaveRecord. A positive number there adds a record-number term
    ''' to the filter, and zero or non-numeric text adds nothing.
    ''' </summary>
    Friend RecordNoBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Trimmed, with single quotes doubled, this text goes straight into the command text that
    ''' SaveRecord sends to FillDataSet.
    ''' </summary>
    Friend ReferenceBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Hides and relabels DetailGrid's columns by name, so it must run after DataSource is set and
    ''' the columns exist. A name missing from the grid makes that line fail and stops the rest of
    ''' the setup. Only the transport_type_ID column gets a new header here; the rest of the block
    ''' mostly hides columns.
    ''' </summary>
    Public Sub InitializeGrid()
        ' The key column is hidden but stays bound, so code can still read it from the row's cells
        ' even though the user never sees it.
        DetailGrid.Columns("ID_sdep_bill").Visible = False
        ' The header is set on the bound column, so it must be set again whenever the grid is
        ' rebound and its columns are regenerated.
        DetailGrid.Columns("transport_type_ID").HeaderText = "حق العمل یا باربری"
        DetailGrid.Columns("bar_no").Visible = False
        DetailGrid.Columns("prepare_date").Visible = False
        DetailGrid.Columns("ir_pc09_no").Visible = False
        DetailGrid.Columns("ir_pc09_date").Visible = False
        DetailGrid.Columns("ir_duty_amt").Visible = False
        DetailGrid.Columns("ir_pc03_no").Visible = False
        DetailGrid.Columns("ir_pc03_date").Visible = False
        DetailGrid.Columns("ir_pc04_no").Visible = False
        DetailGrid.Columns("ir_pc04_date").Visible = False
        DetailGrid.Columns("bar_qty").Visible = False
        DetailGrid.Columns("employee_wage").Visible = False
        DetailGrid.Columns("storage_no").Visible = False
        DetailGrid.Columns("arrived_state_ID").Visible = False
        DetailGrid.Columns("chkdgvItemList").Visible = False
        DetailGrid.Columns("customs_office_code").Visible = False
        DetailGrid.Columns("customs_ID").Visible = False
        DetailGrid.Columns("manner").Visible = False
        DetailGrid.Columns("customs_office_name").Visible = False
        DetailGrid.Columns("ex_customs_name").Visible = False
        DetailGrid.Columns("notice_office_code").Visible = False
        DetailGrid.Columns("factor_no").Visible = False
        DetailGrid.Columns("pack_num").Visible = False
        DetailGrid.Columns("declaration_no").Visible = False
        DetailGrid.Columns("declaration_reg_date").Visible = False
        DetailGrid.Columns("warehouse_receipt_no").Visible = False
        DetailGrid.Columns("warehouse_receipt_no_duplicate").Visible = False
        DetailGrid.Columns("warehouse_receipt_reg_dt").Visible = False
        DetailGrid.Columns("duty").Visible = False
        DetailGrid.Columns("value_added_tax").Visible = False
        DetailGrid.Columns("commercial_profits").Visible = False
        DetailGrid.Columns("customs_tax").Visible = False
        DetailGrid.Columns("bar_renewed").Visible = False
        DetailGrid.Columns("zenlania_ir_pc09_no").Visible = False
        DetailGrid.Columns("zenlania_ir_pc09_date").Visible = False
        DetailGrid.Columns("num_pack_original").Visible = False
        DetailGrid.Columns("weight_Landed").Visible = False
        DetailGrid.Columns("product_name_customs").Visible = False
        DetailGrid.Columns("customs_entrypt_ID").Visible = False
        DetailGrid.Columns("last_case_closing_date").Visible = False
        DetailGrid.Columns("master_no_ISU").Visible = False
        DetailGrid.Columns("broker_postion").Visible = False
        DetailGrid.Columns("sfb_id").Visible = False
        DetailGrid.Columns("carton_num").Visible = False
        DetailGrid.Columns("sdep_EX_rate").Visible = False
        DetailGrid.Columns("tot_sdep_EX_rate").Visible = False
        DetailGrid.Columns("duty").Visible = False
        DetailGrid.Columns("sdep_rate").Visible = False
        DetailGrid.Columns("sdep_compl-rate").Visible = False
        DetailGrid.Columns("sdep_timply-rate").Visible = False
        DetailGrid.Columns("sdep_venti-rate").Visible = False
        DetailGrid.Columns("sdep_stat-rate").Visible = False
        DetailGrid.Columns("sdep_pack-rate").Visible = False
        DetailGrid.Columns("sdep_fork-rate").Visible = False
        DetailGrid.Columns("sdep_recept-rate").Visible = False
        DetailGrid.Columns("deAr_time").Visible = False
        DetailGrid.Columns("deDe_time").Visible = False
        DetailGrid.Columns("depar_rate").Visible = False
        DetailGrid.Columns("deAr_rate").Visible = False
        DetailGrid.Columns("von").Visible = False
        DetailGrid.Columns("normal_starterm").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").HeaderText = ""
        DetailGrid.Columns("").HeaderText = ""
        DetailGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DetailGrid.Columns("").HeaderText = ""
        DetailGrid.Columns("").HeaderText = ""
        DetailGrid.Columns("").HeaderText = ""
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DetailGrid.Columns("").HeaderText = ""
        DetailGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DetailGrid.Columns("").HeaderText = ""
        DetailGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        ' AutoResizeColumns sizes the visible columns once to their current content. AllCells mode
        ' then keeps the widths fitted to all cells, header included, as rows change after later
        ' rebinds.
        DetailGrid.AutoResizeColumns()
        DetailGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    ''' <summary>
    ''' Runs a search rather than a write. It builds a filter fragment from the search boxes, then
    ''' puts order_no, the two picker dates, the trimmed text fields and the filter into
    ''' _commandText. The result fills the shared _dataSet, the first table is bound to DetailGrid,
    ''' and the record count is shown. customs_ID is only tested for being empty and is not put into
    ''' the text itself.
    ''' </summary>
    Public Sub SaveRecord(order_no As String, customs_ID As String)

        ' Clearing removes the rows left from the previous search in every table of the shared
        ' _dataSet. Without it, FillDataSet would add the new results to the old rows bound to the
        ' grid.
        _dataSet.Clear()
        Dim where As String = ""

        ' Val reads the leading numeric part of the text. For example, "125abc" gives 125, which
        ' adds a term, while "abc" or "0" gives 0, which adds none.
        If Val(RecordNoBox.Text) > 0 Then
            where = "" & Val(RecordNoBox.Text)
        End If
        ' Quotes are doubled so a value such as O'Neil becomes O''Neil and stays inside its SQL
        ' literal. The fragment begins with " AND", so it relies on text already placed ahead of
        ' the where value in _commandText.
        If PhoneTextBox.Text.Trim <> "" Then
            where = where & " AND dp.dep_inv_no = '" & PhoneTextBox.Text.Trim.Replace("'", "''") & "'"
        End If
        If customs_ID = "" Then
            where = where & ""
        End If
        ' The pieces are joined in a fixed order and the where fragment comes last. Any reordering
        ' must match the command that FillDataSet runs. Every free-text box gets the same trim and
        ' quote-doubling as the filter terms.
        _commandText = "" & order_no & "" & Format(StartDatePicker.Value, "") & "" & Format(EndDatePicker.Value, "") & "" & CustomerNameBox.Text.Trim.Replace("'", "''") & "" & ContactBox.Text.Trim.Replace("'", "''") & "" & ReferenceBox.Text.Trim.Replace("'", "''") & "" & CommentTextBox.Text.Trim.Replace("'", "''") & "" & ShipToBox.Text.Trim.Replace("'", "''") & "" & NoteBox.Text.Trim.Replace("'", "''") & "" & where & ""

        ' FillDataSet loads the results into _dataSet, and only Tables(0) is used after this. A
        ' command that returns no result set would leave the next line without a table to bind.
        _command.FillDataSet(_commandText, _dataSet)

        ' Binding to DefaultView lets the grid sort and filter through the view without changing
        ' the underlying table.
        DetailGrid.DataSource = _dataSet.Tables(0).DefaultView
        ' The count is taken from the grid right after binding, so it reflects the rows just
        ' loaded and is shown after the fixed caption.
        NameLabel.Text = "تعداد کل رکورد: " & DetailGrid.Rows.Count

        ' Export and Clear are only disabled here and never re-enabled in this method. After an
        ' empty result, a later search that finds rows leaves them disabled unless other code
        ' turns them back on.
        If DetailGrid.RowCount = 0 Then
            ExportButton.Enabled = False
            ClearButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs order_no as the command text and fills a fresh DataSet with the result. The combo is
    ''' bound to the first table's view, taking its value from column 0 and its display text from
    ''' column 1. The result must therefore have at least two columns, or the member lookups fail.
    ''' </summary>
    Public Sub LoadComboBox(ByVal CmbBox As System.Windows.Forms.ComboBox, ByVal order_no As String)
        Dim DSet As DataSet = CreateDataSet()
        DSet.Clear()
        ' _commandText is a shared field, so this call replaces whatever SaveRecord or another
        ' loader left in it.
        _commandText = order_no
        _command.FillDataSet(_commandText, DSet)
        CmbBox.DataSource = DSet.Tables(0).DefaultView
        ' Column(0).ToString gives the column name, which is what ValueMember and DisplayMember
        ' expect. With three rows, for example, SelectedValue becomes the column-0 value of the
        ' chosen row.
        CmbBox.ValueMember = DSet.Tables(0).Columns(0).ToString
        CmbBox.DisplayMember = DSet.Tables(0).Columns(1).ToString

        DSet.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the combo's Items list instead of binding it. A single-space entry goes first, then
    ''' the column-1 text of each row, and the key column is not kept. A result of 3 rows gives 4
    ''' items, so data row i sits at item index i + 1.
    ''' </summary>
    Public Sub LoadComboItems(ByVal CmbBox As System.Windows.Forms.ComboBox, ByVal order_no As String)
        Dim DSet As DataSet = CreateDataSet()
        DSet.Clear()
        _commandText = order_no
        _command.FillDataSet(_commandText, DSet)

        ' Items persists between calls, so it is cleared first to avoid stacking results. WinForms
        ' refuses to change Items while DataSource is set, so this must not be used on a combo
        ' already bound by LoadComboBox.
        CmbBox.Items.Clear()
        ' The leading blank item gives the user a way to choose nothing. Code that reads
        ' SelectedIndex must allow for the offset of one.
        CmbBox.Items.Add(" ")
        For i As Integer = 0 To DSet.Tables(0).Rows.Count - 1
            CmbBox.Items.Add(DSet.Tables(0).Rows(i).Item(1))
        Next
        DSet.Dispose()
    End Sub


    ''' <summary>
    ''' Saves a header and then its detail rows. The header's stored procedure runs first, and the
    ''' value read back from _command is kept in CountLabel. Then each DetailGrid2 row with a bar_no
    ''' is saved through SaveDetailRow under that value. The order matters because SaveDetailRow
    ''' reuses the same _command with a new SetCommand, and it needs the header value before any row
    ''' is sent.
    ''' </summary>
    Public Sub SaveHeaderAndRows()
        _command.SetCommand("zenlania_dep_changeTariffInsert", CommandKind.StoredProcedure)

        ' The same access-code text is sent twice: as a number through Val here, and as trimmed
        ' text on the next line. For example, "0042" gives 42 here and "0042" there.
        _command.AddParameter("@depar_id", SqlDataType.int, Val(AccessCodeTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@agent_no", SqlDataType.varchar, AccessCodeTextBox.Text.Trim, ParamDirection.Input, True)
        ' The picker's displayed Text is passed, not its Value. The date that arrives therefore
        ' depends on how the picker formats it and how the parameter layer converts that string.
        _command.AddParameter("@irXXP_date", SqlDataType.DateTime, DateFilterPicker.Text, ParamDirection.Input, True)
        ' Val returns a Double that is sent as a varchar. For example, a label of "12.50" arrives
        ' as 12.5 and "abc" as 0.
        _command.AddParameter("@veterinary_cert_dt", SqlDataType.varchar, Val(ItemCodeLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("@customs_ID", SqlDataType.varchar, CategoryCombo.Text, ParamDirection.Input, True)
        _command.AddParameter("@depGroupName", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Each label below goes through Val, so a label that is empty or not numeric sends 0
        ' instead of failing.
        _command.AddParameter("@owner_tel", SqlDataType.int, Val(CodeLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("@agent_state", SqlDataType.int, Val(BalanceLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("@agent_train_no", SqlDataType.int, Val(CodeLabel3.Text), ParamDirection.Input, True)
        _command.AddParameter("@normal_wagonNum", SqlDataType.int, Val(SerialLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("@customs_office_code", SqlDataType.varchar, EmailBox.Text.Trim, ParamDirection.Input, True)
        _command.AddParameter("@customs_office_name", SqlDataType.varchar, AddressBox2.Text.Trim, ParamDirection.Input, True)
        _command.AddParameter("@ex_customs_name", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@notice_office_code", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@num_pack", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@declaration_no", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@declaration_reg_date", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@warehouse_receipt_no", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Both amount boxes go through Val. An entry such as "1,500" stops at the comma and sends
        ' 1.
        _command.AddParameter("@warehouse_receipt_no_duplicate", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@warehouse_receipt_reg_dt", SqlDataType.float, Val(DiscountBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@duty", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc03_no", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@value_added_tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc03_date", SqlDataType.varchar, TypeComboBox.Text, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc04_no", SqlDataType.varchar, CategoryComboBox.Text, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc04_date", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@commercial_profits", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@ir_pc09_no", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The current user id from AppSettings is stamped on the header, so it depends on the
        ' session having set it.
        _command.AddParameter("@von", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc09_date", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@customs_tax", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@zenlania_ir_duty_amt", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@zenlania_ir_pc09_date", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@num_pack_original", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@weight_Landed", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@product_name_customs", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@ir_duty_amt", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@customs_entrypt_ID", SqlDataType.int, 0, ParamDirection.Input, True)
        ' DBNull.Value sends SQL NULL for the date instead of a placeholder date.
        _command.AddParameter("@last_case_closing_date", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter("@master_no_ISU", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The branch id from AppSettings fills this parameter, so the header is tied to the
        ' current session's branch.
        _command.AddParameter("@transport_type_ID", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        _command.AddParameter("@broker_postion", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' RunCommand executes the insert with every parameter added above. The return value must
        ' be read from _command before SetCommand is called again.
        _command.RunCommand()
        ' The value read back is stored as text in CountLabel, and the loop turns it back into a
        ' number with CInt. If the label does not hold a number, CInt throws before any row is
        ' saved.
        CountLabel.Text = CStr(_command.GetParameterValue(""))
        ' Rows.Count can include the grid's blank new-entry row. That row has no bar_no value, so
        ' the test below skips it.
        For i As Integer = 0 To DetailGrid2.Rows.Count - 1
            ' A row is saved only when its bar_no cell is filled. With loose string comparison, a
            ' cell that is empty or still Nothing counts as blank.
            If DetailGrid2.Rows(i).Cells("bar_no").Value <> "" Then
                SaveDetailRow(i, CInt(CountLabel.Text))
            End If
        Next
    End Sub

    Public Sub SaveDetailRow(ByVal e As Integer, ByVal srdbID As Integer)
        ' SetCommand replaces the command for each row, so each call sends its own parameter set
        ' and does not touch the header's.
        _command.SetCommand("zenlania_dep_tariffitemInsert", CommandKind.StoredProcedure)

        ' Val on an Integer returns the same number as a Double, so the id passes through
        ' unchanged.
        _command.AddParameter("@deparGroup_ID", SqlDataType.int, Val(srdbID), ParamDirection.Input, True)
        ' Callers only pass rows whose bar_no is filled. CStr cannot convert DBNull, so a row
        ' whose cell held DBNull would fail here.
        _command.AddParameter("@deparNo", SqlDataType.varchar, Trim(CStr(DetailGrid2.Rows(e).Cells("bar_no").Value)), ParamDirection.Input, True)
        ' Val turns cell text like "7.5kg" into 7.5 and blank cells into 0. A bad rate is
        ' therefore saved as 0 rather than raising an error.
        _command.AddParameter("@normal_rate", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("num_pack_original").Value), ParamDirection.Input, True)
        ' This cell is sent as trimmed text, not through Val, so any non-numeric content reaches
        ' the procedure as it is.
        _command.AddParameter("@normal_rate_ex", SqlDataType.varchar, Trim(CStr(DetailGrid2.Rows(e).Cells("duty").Value)), ParamDirection.Input, True)
        _command.AddParameter("@storage_rate", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("carton_num").Value), ParamDirection.Input, True)
        _command.AddParameter("@storage_rate_ex", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("tot_sdep_EX_rate").Value), ParamDirection.Input, True)
        _command.AddParameter("@start_term_rate", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("sdep_compl-rate").Value), ParamDirection.Input, True)
        _command.AddParameter("@start_term_rate_ex", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("sdep_timply-rate").Value), ParamDirection.Input, True)
        _command.AddParameter("@end_term_rate", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("sdep_venti-rate").Value), ParamDirection.Input, True)
        _command.AddParameter("@end_term_rate_ex", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("sdep_stat-rate").Value), ParamDirection.Input, True)
        _command.AddParameter("@import_rate", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("sdep_pack-rate").Value), ParamDirection.Input, True)
        ' Both rate cells here are sent as trimmed strings into varchar parameters, unlike the
        ' float rates above.
        _command.AddParameter("@import_rate_ex", SqlDataType.varchar, Trim(CStr(DetailGrid2.Rows(e).Cells("sdep_fork-rate").Value)), ParamDirection.Input, True)
        _command.AddParameter("@export_rate", SqlDataType.varchar, Trim(CStr(DetailGrid2.Rows(e).Cells("sdep_recept-rate").Value)), ParamDirection.Input, True)
        ' DBNull.Value sends SQL NULL for the date.
        _command.AddParameter("@export_rate_ex", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter("@temp_from_time", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@temp_to_time", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter("@temp_from_code", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@temp_to_code", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@depar_from_time", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@depar_to_time", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@depar_from_code", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@depar_to_code", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The remaining rate and code fields get fixed zeros rather than grid values, so the
        ' procedure receives them for every row.
        _command.AddParameter("@deAr_from_time", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@deAr_to_time", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@deAr_from_code", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@deAr_to_code", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@totalday", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@normal_starterm", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc09_no", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@posFlg", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@rowflg", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@customs_ID", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@zenlania_ir_pc09_date", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("").Value), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(DetailGrid2.Rows(e).Cells("").Value), ParamDirection.Input, True)
        ' Each row is its own RunCommand. If a later row fails, the earlier rows have already been
        ' sent, and the loop stops at that row.
        _command.RunCommand()
    End Sub

    ''' <summary>
    ''' Marks the depar row rather than removing it. The statement sets changedFlg to 'Y' and
    ''' records the server time from getdate() and the given user name. Quotes in both arguments are
    ''' doubled, so a name like O'Neil stays inside its literal. recordId is compared as a quoted
    ''' string against depar_id.
    ''' </summary>
    Public Sub DeleteRecord(ByVal userName As String, ByVal recordId As String)
        _commandText = "Update	depar set changedFlg='Y', changedDate=getdate(), changedUser='" _
                                     & Replace(userName, "'", "''") & "' where	depar_id='" & Replace(recordId, "'", "''") & "'"
        ' Run SQL Command
        _command.ExecuteNonQuery(_commandText)
    End Sub

    Public Sub UpdateHeaderAndRows()
        _command.SetCommand("zenlania_dep_tariff_update_johar", CommandKind.StoredProcedure)

        ' The id comes from Val on the access-code text, so text that is not numeric sends 0 and
        ' the procedure gets no real header to match.
        _command.AddParameter("@depGroup_ID", SqlDataType.int, Val(AccessCodeTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@agent_no", SqlDataType.varchar, AccessCodeTextBox.Text.Trim, ParamDirection.Input, True)
        _command.AddParameter("@irXXP_date", SqlDataType.DateTime, DateFilterPicker.Text, ParamDirection.Input, True)
        _command.AddParameter("@veterinary_cert_dt", SqlDataType.varchar, Val(ItemCodeLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("@customs_ID", SqlDataType.varchar, CategoryCombo.Text, ParamDirection.Input, True)
        _command.AddParameter("@depGroupName", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@owner_tel", SqlDataType.int, Val(CodeLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("@agent_state", SqlDataType.int, Val(BalanceLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("@agent_train_no", SqlDataType.int, Val(CodeLabel3.Text), ParamDirection.Input, True)
        _command.AddParameter("@normal_wagonNum", SqlDataType.int, Val(SerialLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("@customs_office_code", SqlDataType.varchar, EmailBox.Text.Trim, ParamDirection.Input, True)
        _command.AddParameter("@customs_office_name", SqlDataType.varchar, AddressBox2.Text.Trim, ParamDirection.Input, True)
        _command.AddParameter("@ex_customs_name", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@notice_office_code", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@num_pack", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@declaration_no", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@declaration_reg_date", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@warehouse_receipt_no", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@warehouse_receipt_no_duplicate", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@warehouse_receipt_reg_dt", SqlDataType.float, Val(DiscountBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@duty", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc03_no", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@value_added_tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc03_date", SqlDataType.varchar, TypeComboBox.Text, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc04_no", SqlDataType.varchar, CategoryComboBox.Text, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc04_date", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@commercial_profits", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@ir_pc09_no", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@von", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _command.AddParameter("@ir_pc09_date", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@customs_tax", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@zenlania_ir_duty_amt", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@zenlania_ir_pc09_date", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@num_pack_original", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@weight_Landed", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@product_name_customs", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@ir_duty_amt", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@customs_entrypt_ID", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("@last_case_closing_date", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter("@master_no_ISU", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Val reads CountLabel, so "42" gives 42 and an empty label gives 0. The row loop below
        ' then uses CInt on the same label, which fails on text Val would accept, such as an empty
        ' label.
        _command.AddParameter("@Old_depar_to_code", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)

        '--------------------------------------------------------
        '--------------------- Run Update SP --------------------
        '--------------------------------------------------------
        _command.RunCommand()
        ' Rows are handled after the header update has run. A failure on one row leaves the header
        ' already changed.
        For i As Integer = 0 To DetailGrid2.Rows.Count - 1
            If DetailGrid2.Rows(i).Cells("bar_no").Value <> "" Then
                ' A row whose check cell equals 0 is inserted through SaveDetailRow under
                ' CountLabel's id. Any other value sends the row index to AddSaveParameters.
                If DetailGrid2.Rows(i).Cells("").Value = 0 Then
                    SaveDetailRow(i, CInt(CountLabel.Text))
                Else
                    ' Only the row index is passed. AddSaveParameters reads the rest itself, and
                    ' it must not rely on _command's current parameters, which still belong to the
                    ' header update.
                    AddSaveParameters(i)
                End If
            End If
        Next
    End Sub

End Class

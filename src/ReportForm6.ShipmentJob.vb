Imports DevExpress.XtraEditors
Imports DevExpress.Data

Partial Public Class ReportForm6
    Inherits Form

    ''' <summary>
    ''' SaveRecord reads this box: a positive number there narrows the item query.
    ''' </summary>
    Friend FilterTextBox As System.Windows.Forms.TextBox

    Public Sub ConfigureColumns()
        ' Columns are looked up by field name and switched one at a time. Most become hidden, a
        ' few get captions, and a few get centred or right-aligned cells.
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ' Center alignment applies to cell text only; header appearance is not changed here.
        ItemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ' Far alignment right-aligns these cells, with the caption set just before.
        ItemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Caption = ""
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ItemGridView.Columns("").Visible = False
        ' Of all these columns, only this last one depends on a setting: visible when
        ' ShowColumnMode matches, hidden otherwise.
        If AppSettings.ShowColumnMode = "" Then
            ItemGridView.Columns("").Visible = True
        Else
            ItemGridView.Columns("").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads ItemGrid from scratch on every call. The data set is cleared, a query is built that
    ''' depends on which form called, the table is refilled and bound, and the layout, footer count
    ''' and buttons are updated.
    ''' </summary>
    Public Sub SaveRecord(ByVal filter As String, ByVal mode As Integer)
        _dataSet.Clear()
        ' filterText starts as Nothing, which VB concatenation treats as empty text. So a missing
        ' number filter plus an active branch filter still yields only the branch clause.
        Dim filterText As String = Nothing
        ' "15" in FilterTextBox gives Val 15 and adds that number to the filter; "0", blank or
        ' non-numeric text adds nothing.
        If Val(FilterTextBox.Text) > 0 Then
            filterText = "" & Val(FilterTextBox.Text)
        End If
        If AppSettings.BranchFilterMode <> "" Then
            filterText = filterText & "" & AppSettings.BranchId & ""
        End If
        ' Select Case takes the first matching caller. Each caller-specific branch resets
        ' CallerForm after building its query, so the next reload falls through to the default
        ' branch. Only the default branch uses filterText.
        Select Case AppSettings.CallerForm
            Case ""
                ' Reads the focused job row through the My.Forms default instance, and formats the
                ' To date ahead of the From date, as every branch does.
                _sqlText = "" & filter & "" & Format(DateToPicker.Value, AppSettings.DateFormat) & "" & Format(DateFromPicker.Value, AppSettings.DateFormat) & "" & Val(My.Forms.JobListForm.JobGridView.GetFocusedRowCellValue("")) & ""
                AppSettings.CallerForm = ""
            Case ""
                ' DataGridView.CurrentRow is Nothing when the selection grid has no current cell,
                ' so this line throws in that case.
                _sqlText = "" & Format(DateToPicker.Value, AppSettings.DateFormat) & "" & Format(DateFromPicker.Value, AppSettings.DateFormat) & "" & Val(My.Forms.SelectionForm.SelectionGrid.CurrentRow.Cells("").Value) & ""
                AppSettings.CallerForm = ""
            Case ""
                _sqlText = "" & Format(DateToPicker.Value, AppSettings.DateFormat) & "" & Format(DateFromPicker.Value, AppSettings.DateFormat) & "" & Val(My.Forms.SelectionForm.SelectionGrid.CurrentRow.Cells("").Value) & ""
                AppSettings.CallerForm = ""
            Case Else
                _sqlText = "" & filter & "" & Format(DateToPicker.Value, AppSettings.DateFormat) & "" & Format(DateFromPicker.Value, AppSettings.DateFormat) & "" & filterText & ""
        End Select
        ' FillDataSet must leave at least one table, because Tables(0) is read right after.
        _command.FillDataSet(_sqlText, _dataSet)
        ItemGrid.DataSource = _dataSet.Tables(0).DefaultView
        ' Auto width is turned off before BestFitColumns so each column keeps its content-based
        ' width and the view can scroll sideways.
        ItemGridView.OptionsView.ColumnAutoWidth = False
        ItemGridView.BestFitColumns()
        ' The footer summary counts rows in the named column, and ResultLabel shows the raw table
        ' row count.
        ItemGridView.Columns("").SummaryItem.SummaryType = SummaryItemType.Count
        ItemGridView.Columns("").SummaryItem.DisplayFormat = ""
        ResultLabel.Text = "" & _dataSet.Tables(0).Rows.Count
        ' With no rows, Delete and Save are disabled. They are not re-enabled here when rows come
        ' back.
        If ItemGridView.RowCount = 0 Then
            DeleteButton.Enabled = False
            SaveButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Saving follows a fixed order. A new job is inserted through the stored procedure only when
    ''' TotalLabel holds no id, then its qualifying detail rows are saved under the returned id.
    ''' SaveReport then runs for every id. Finally the header and detail saves each run when their
    ''' lookup comes back blank.
    ''' </summary>
    Public Sub RunSaveProcedure()
        ' Val gives 0 for both "0" and blank text, so either means no job exists yet. "57" skips
        ' the insert and goes straight to SaveReport(57).
        If Val(TotalLabel.Text) = 0 Then
            ' The procedure and all its parameters are set up on the shared _command before the
            ' single ExecuteCommand call below.
            _command.SetCommandType("", CommandKind.StoredProcedure)
            _command.SetParameter("@pb_id", SqlDataType.int, Val(QuantityTextBox.Text), ParamDirection.Input, True)
            ' One code mode prefixes the branch row's column value to the trimmed quantity text;
            ' with "JK" and "12" this sends "JK12". The other mode sends "12" alone.
            If AppSettings.CodeMode = "" Then
                _command.SetParameter("@transportercode", SqlDataType.varchar, BranchLookup.GetColumnValue("") & Trim(QuantityTextBox.Text), ParamDirection.Input, True)
            Else
                _command.SetParameter("@transportercode", SqlDataType.varchar, Trim(QuantityTextBox.Text), ParamDirection.Input, True)
            End If
            ' The due date is formatted with SaveDateFormat before being passed as the DateTime
            ' parameter.
            _command.SetParameter("@whendo", SqlDataType.DateTime, Format(DueDateEdit.EditValue, AppSettings.SaveDateFormat), ParamDirection.Input, True)
            _command.SetParameter("@master_shipid", SqlDataType.int, Val(CategoryLookUp.EditValue), ParamDirection.Input, True)
            _command.SetParameter("@flightnum", SqlDataType.varchar, CategoryLookUp.GetColumnValue(""), ParamDirection.Input, True)
            _command.SetParameter("@pickuplocation", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@origin_portid", SqlDataType.int, Val(CustomerEdit.EditValue), ParamDirection.Input, True)
            _command.SetParameter("@port_id", SqlDataType.int, Val(CategoryEdit.EditValue), ParamDirection.Input, True)
            _command.SetParameter("@dcto_tpid", SqlDataType.int, Val(PeriodLookUp.EditValue), ParamDirection.Input, True)
            _command.SetParameter("@customerpoid", SqlDataType.int, Val(CustomerLookUp.EditValue), ParamDirection.Input, True)
            _command.SetParameter("@customerdropoff", SqlDataType.varchar, Trim(CurrencyLookup.Text), ParamDirection.Input, True)
            _command.SetParameter("@contactperson", SqlDataType.varchar, Trim(CodeEdit.Text), ParamDirection.Input, True)
            _command.SetParameter("@remarksinstruction", SqlDataType.varchar, Trim(LinkBox.Text), ParamDirection.Input, True)
            _command.SetParameter("@internalnote", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@operationalcost", SqlDataType.float, 0, ParamDirection.Input, True)
            _command.SetParameter("@salescost", SqlDataType.float, 0, ParamDirection.Input, True)
            _command.SetParameter("@additional_profit", SqlDataType.float, 0, ParamDirection.Input, True)
            _command.SetParameter("@costtotal", SqlDataType.float, Val(PriceTextBox2.Text), ParamDirection.Input, True)
            _command.SetParameter("@salestotal", SqlDataType.float, Val(DiscountTextBox.Text), ParamDirection.Input, True)
            _command.SetParameter("@additionalcost", SqlDataType.float, 0, ParamDirection.Input, True)
            _command.SetParameter("@additionalprofit", SqlDataType.float, 0, ParamDirection.Input, True)
            _command.SetParameter("@profittotal", SqlDataType.float, 0, ParamDirection.Input, True)
            _command.SetParameter("@status", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' The code mode also picks the parameter name for the delivery-order number, @pb_dono
            ' or @dono, so the procedure receives exactly one of them.
            If AppSettings.CodeMode = "" Then
                _command.SetParameter("@pb_dono", SqlDataType.varchar, "", ParamDirection.Input, True)
            Else
                _command.SetParameter("@dono", SqlDataType.varchar, "", ParamDirection.Input, True)
            End If
            _command.SetParameter("@grs_invoice", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@sj_vendor", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@factur_vendor", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@incoterms", SqlDataType.int, AppSettings.IncotermId, ParamDirection.Input, True)
            _command.SetParameter("@count_of_cont", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@tipe", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@quantity", SqlDataType.float, 0, ParamDirection.Input, True)
            _command.SetParameter("@others", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@terminal_handling", SqlDataType.float, Val(TaxTextBox.Text), ParamDirection.Input, True)
            ' The fees come from fixed row handles of DetailGridView2: toll from row 1, parking
            ' from row 0 and stroper from row 3. Row 2 is not read here, so the rows must keep
            ' this order.
            _command.SetParameter("@toll_fee", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(1, "")), ParamDirection.Input, True)
            _command.SetParameter("@parking_fee", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(0, "")), ParamDirection.Input, True)
            _command.SetParameter("@stroper_fee", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(3, "")), ParamDirection.Input, True)
            _command.SetParameter("@pendapatanlainnya", SqlDataType.int, Val(ContractEdit.EditValue), ParamDirection.Input, True)
            ' The invoiced date is sent as DBNull, so a new job carries no invoice date.
            _command.SetParameter("@pb_invoiced", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            _command.SetParameter("@etc_serive", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.SetParameter("@name", SqlDataType.int, BranchLookup.EditValue, ParamDirection.Input, True)
            _command.SetParameter("@company_rateid", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.ExecuteCommand()
            '------------------------------------------------------------
            TotalLabel.Text = CStr(_command.GetValueString(""))
            ' rowType comes from the category lookup and does not depend on i, so every row goes
            ' down the same branch.
            For i As Integer = 0 To DetailGridView.RowCount - 1
                Dim rowType As Object = CategoryLookUp.GetColumnValue("")
                If rowType = "" Then
                    ' For this category, a row is saved only when its amount column reads as a
                    ' positive number.
                    If Val(DetailGridView.GetRowCellValue(i, AppSettings.AmountColumn)) > 0 Then
                        Call SaveItemRow(i, CInt(TotalLabel.Text))
                    End If
                ElseIf rowType = "" OrElse rowType = "" Then
                    ' For the other two categories, the configured value column decides the test.
                    ' When it matches the setting, any non-blank text qualifies; otherwise the
                    ' value must be a positive number.
                    If AppSettings.ValueColumn = "" Then
                        If Trim(CStr(DetailGridView.GetRowCellValue(i, AppSettings.ValueColumn))) <> "" Then
                            Call SaveItemRow(i, CInt(TotalLabel.Text))
                        End If
                    ElseIf Val(DetailGridView.GetRowCellValue(i, AppSettings.ValueColumn)) > 0 Then
                        Call SaveItemRow(i, CInt(TotalLabel.Text))
                    End If
                End If
            Next
        End If

        ' Runs for both new and existing jobs. Val turns a blank label into 0 before CInt.
        Call SaveReport(CInt(Val(TotalLabel.Text)))
        '------------------------------------------------------------

        _sqlText = "" & Val(CustomerLookUp.EditValue)
        ' SaveHeader runs only when the customer lookup returns blank text.
        ActionCaption.Text = CStr(_command.GetValueString(_sqlText))
        If Trim(ActionCaption.Text) = "" Then
            Call SaveHeader()
        End If

        _sqlText = "" & Val(PeriodLookUp.EditValue)
        ' Likewise, SaveDetail runs only when the period lookup returns blank text.
        SecondResultLabel.Text = CStr(_command.GetValueString(_sqlText))
        If Trim(SecondResultLabel.Text) = "" Then
            Call SaveDetail()
        End If

    End Sub
End Class

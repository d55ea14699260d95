' Handles keyboard, editing and save events for an order-entry form built on DevExpress grids and
' editors. Keys in the detail grid delete rows, rename column captions, clear cells and append
' rows on Enter at the last row. Cell-change handlers set the shared _recalculate flag, and the
' two recalculation handlers consume it to rebuild the chain of total text boxes from the payment
' and charge grids. Save handlers check inputs in a fixed order, get a new id from a scalar query,
' write through SaveRecord or two stored-procedure calls, then call RunReport and reset the
' inputs. Lookup buttons open modal forms through My.Forms and rebind the lookup when they close.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches detail-grid keys. A negative focused row handle returns at once, so no key acts
    ''' unless a data row is focused.
    ''' </summary>
    Private Sub HandleGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If DetailView.FocusedRowHandle < 0 Then Return
        Select Case e.KeyCode
            Case Keys.Delete
                ' Val of the focused key cell picks the delete path. 0 removes the row from the
                ' grid only. A positive value first runs a database statement, then removes the
                ' row, saves and resets the tabs. A negative value matches neither case, so
                ' nothing is deleted.
                Select Case Val(DetailView.GetFocusedRowCellValue(""))
                    Case 0
                        If MsgBox("Bạn có thực sự muốn xóa chi tiết này", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            DetailView.DeleteRow(DetailView.FocusedRowHandle)
                            ' Answering No in either prompt falls through to End Select and leaves
                            ' the grid unchanged.
                            Return
                        End If
                    Case Is > 0
                        If MsgBox("Bạn có thực sự muốn xóa chi tiết này" & vbCrLf &
                                    "Chi tiết này đã được sử dụng", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' Passing the key through Val and then CStr appends its numeric form,
                            ' so a cell holding "12" adds 12 to the statement.
                            strsql = "" & CStr(Val(DetailView.GetFocusedRowCellValue("")))
                            ' The database statement runs before the grid row is removed and
                            ' before SaveRecord, so the save that follows no longer includes the
                            ' deleted detail.
                            db.ExecuteNonQuery(strsql)
                            DetailView.DeleteRow(DetailView.FocusedRowHandle)
                            SaveRecord()
                            ClearAndHideTabs()
                            Return
                        End If
                End Select

            ' Escape leaves the detail grid by moving focus to the payment grid.
            Case Keys.Escape
                PaymentView.Focus()
            Case Keys.F3
                ' Cancelling the InputBox returns an empty string, which leaves the caption as it is.
                ' The field name is offered as the default.
                Dim newCaption As String = InputBox("", "", DetailView.FocusedColumn.FieldName, -1, -1)
                ' Only the header text changes. FieldName, and so the bound data column, stays the
                ' same.
                If newCaption <> "" Then DetailView.FocusedColumn.Caption = newCaption

            ' Backspace resets up to four cells of the focused row, each guarded by its own
            ' column-name check. The first cell gets an empty string and the other three get
            ' DBNull.Value.
            Case Keys.Back
                If DetailView.Columns("").Name = "" Then
                    DetailView.SetFocusedRowCellValue("Số vé", "")
                End If

                If DetailView.Columns("").Name = "" Then
                    DetailView.SetFocusedRowCellValue("Số tiền", DBNull.Value)
                End If

                If DetailView.Columns("").Name = "" Then
                    DetailView.SetFocusedRowCellValue("Bảo hiểm", DBNull.Value)
                End If
                If DetailView.Columns("").Name = "" Then
                    DetailView.SetFocusedRowCellValue("Số bán", DBNull.Value)
                End If

            Case Keys.Enter
                ' Rows are only appended from the last data row. With three rows (handles 0 to 2),
                ' only handle 2 qualifies, and Enter on any other row just sends a key to move on.
                If DetailView.FocusedRowHandle = DetailView.DataRowCount - 1 Then
                    ' The value of a lookup column picks which of the two append paths runs. If it
                    ' matches neither, Enter on the last row does nothing and sends no key.
                    Dim mode As Object = ItemLookUp.GetColumnValue("")
                    If mode = "" Then
                        ' A new blank row is added only when the current row's amount is positive.
                        ' An amount of 0 or an empty amount (Val gives 0) blocks the append.
                        If Val(DetailView.GetRowCellValue(DetailView.FocusedRowHandle, AppSettings.AmountColumn)) > 0 Then
                            Dim table As DataTable = CType(DetailGrid.DataSource, DataTable)
                            ' An empty value array leaves every column of the new row at its
                            ' default.
                            table.Rows.Add(New Object() {})
                            DetailGrid.DataSource = table
                        End If
                        SendKeys.Send("")
                        Return
                    End If
                    If mode = "" Then
                        ' The test for a finished row depends on KeyColumn. In one case the key
                        ' text must be non-blank; otherwise its numeric value must be above zero.
                        If AppSettings.KeyColumn = "" Then
                            ' Convert.ToString turns a DBNull key cell into an empty string, so an
                            ' empty key cell adds no row.
                            If Trim(Convert.ToString(DetailView.GetRowCellValue(DetailView.FocusedRowHandle, AppSettings.KeyColumn))) <> "" Then
                                Dim table As DataTable = CType(DetailGrid.DataSource, DataTable)
                                table.Rows.Add(New Object() {})
                                ' The new row takes two values from the first two rows of
                                ' _defaultRowsData.Tables(0), so that table needs at least two
                                ' rows or the indexing throws. The table index of the new row is
                                ' used as its grid row handle.
                                DetailView.SetRowCellValue(table.Rows.Count - 1, "", _defaultRowsData.Tables(0).Rows(0)(""))
                                DetailView.SetRowCellValue(table.Rows.Count - 1, "", _defaultRowsData.Tables(0).Rows(1)(""))
                                DetailGrid.DataSource = table
                            End If
                        ElseIf Val(DetailView.GetRowCellValue(DetailView.FocusedRowHandle, AppSettings.KeyColumn)) > 0 Then
                            Dim table As DataTable = CType(DetailGrid.DataSource, DataTable)
                            table.Rows.Add(New Object() {})
                            DetailView.SetRowCellValue(table.Rows.Count - 1, "", _defaultRowsData.Tables(0).Rows(0)(""))
                            DetailView.SetRowCellValue(table.Rows.Count - 1, "", _defaultRowsData.Tables(0).Rows(1)(""))
                            DetailGrid.DataSource = table
                        End If
                        ' The key is sent whether or not a row was added, so focus always moves on
                        ' from the last row.
                        SendKeys.Send("")
                        Return
                    End If
                Else
                    SendKeys.Send("")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter here moves into the detail grid, and where it lands depends on the lookup mode. One
    ''' mode goes to the item column of the first row; the other goes to the amount column of the
    ''' row already focused.
    ''' </summary>
    Private Sub HandleReturnKeyPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Dim mode As Object = ItemLookUp.GetColumnValue("")
            If mode = "" Then
                DetailView.FocusedRowHandle = 0
                DetailView.FocusedColumn = ItemColumn
                SendKeys.Send("")
                Return
            End If
            If mode = "" Then
                DetailView.FocusedColumn = DetailAmountColumn
                SendKeys.Send("")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only after a MarkGridDirty handler has set _recalculate. It clears the flag at the end,
    ''' so later CellValueChanged events skip the work until another edit sets it again. Both
    ''' recalculation handlers share this one flag, so after either one runs, the other skips until
    ''' the next edit.
    ''' </summary>
    Private Sub RecalculateGridTotals(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        If _recalculate Then
            Dim rowloop As Integer = PaymentView.RowCount - 1
            Dim Sum_Phi As Double = 0
            Dim Sum_Bio As Double = 0

            ' Every payment row is summed, with Val turning DBNull or empty cells into 0. For
            ' example, amounts 100 and 250 with insurance 10 and empty give Sum_Phi 350 and
            ' Sum_Bio 10.
            For i As Integer = 0 To rowloop
                Sum_Phi += Val(PaymentView.GetRowCellValue(i, "Số tiền"))
                Sum_Bio += Val(PaymentView.GetRowCellValue(i, "Bảo hiểm"))
            Next
            CreatedTextBox.Text = CStr(Sum_Phi)
            SecondSumTextBox.Text = CStr(Sum_Bio)
            ' Each box is computed from boxes filled just before it, so the order matters. Gross =
            ' City + Created, Contact = Gross + Email, Net = Contact − Discount, TaxBase = Tax +
            ' SecondSum, GrandTotal = TaxBase + ChargeTotal, Lot = GrandTotal − Batch. For
            ' example, City 50 and Created 350 give Gross 400; Email 20 gives Contact 420;
            ' Discount 20 gives Net 400.
            GrossTextBox.Text = CStr(Val(CityTextBox.Text) + Val(CreatedTextBox.Text))
            ContactTextBox.Text = Format(Val(GrossTextBox.Text) + Val(EmailTextBox.Text), AppSettings.NumberFormat)
            NetTextBox.Text = CStr(Val(ContactTextBox.Text) - Val(DiscountTextBox.Text))
            TaxBaseTextBox.Text = CStr(Val(TaxTextBox.Text) + Val(SecondSumTextBox.Text))
            GrandTotalTextBox.Text = Format(Val(TaxBaseTextBox.Text) + Val(ChargeTotalTextBox.Text), AppSettings.NumberFormat)
            LotTextBox.Text = CStr(Val(GrandTotalTextBox.Text) - Val(BatchTextBox.Text))
            _recalculate = False

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as RecalculateGridTotals, but it sums two charge-grid columns into EmailTextBox
    ''' and ChargeTotalTextBox. It then reruns the whole chain, so the totals reflect both grids
    ''' whichever one changed.
    ''' </summary>
    Private Sub RecalculateSecondaryTotals(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        If _recalculate Then
            Dim rowloop As Integer = ChargeView.RowCount - 1
            Dim Sum_Phi As Double = 0
            Dim Sum_Bio As Double = 0

            For i As Integer = 0 To rowloop
                Sum_Phi += Val(ChargeView.GetRowCellValue(i, "Số đã bán"))
                Sum_Bio += Val(ChargeView.GetRowCellValue(i, "Giá vé"))
            Next
            ' EmailTextBox and ChargeTotalTextBox are the inputs the chain reads for Contact and
            ' GrandTotal. Writing them first makes the steps below use the new sums.
            EmailTextBox.Text = CStr(Sum_Phi)
            ChargeTotalTextBox.Text = CStr(Sum_Bio)
            GrossTextBox.Text = CStr(Val(CityTextBox.Text) + Val(CreatedTextBox.Text))
            ContactTextBox.Text = Format(Val(GrossTextBox.Text) + Val(EmailTextBox.Text), AppSettings.NumberFormat)
            NetTextBox.Text = CStr(Val(ContactTextBox.Text) - Val(DiscountTextBox.Text))
            TaxBaseTextBox.Text = CStr(Val(TaxTextBox.Text) + Val(SecondSumTextBox.Text))
            GrandTotalTextBox.Text = Format(Val(TaxBaseTextBox.Text) + Val(ChargeTotalTextBox.Text), AppSettings.NumberFormat)
            LotTextBox.Text = CStr(Val(GrandTotalTextBox.Text) - Val(BatchTextBox.Text))
            _recalculate = False

        End If

    End Sub

    ''' <summary>
    ''' F2 in the header grid renames the focused column's caption, with its field name as the
    ''' default. Cancelling returns an empty string and leaves the caption unchanged.
    ''' </summary>
    Private Sub HandleF2KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2
                Dim newCaption As String = InputBox("", "", HeaderView.FocusedColumn.FieldName, -1, -1)
                If newCaption <> "" Then HeaderView.FocusedColumn.Caption = newCaption
        End Select
    End Sub

    ''' <summary>
    ''' Sends a key when focus reaches the matching column, so the user moves past it. Any exception
    ''' is discarded.
    ''' </summary>
    Private Sub HandleFocusedColumnChanged(ByVal sender As Object, ByVal e As FocusedColumnChangedEventArgs)
        Try
            If e.FocusedColumn.Name = "" Then
                SendKeys.Send("")
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' If the focused row's cell is set, a zero value in the editor is rejected: a message is
    ''' shown, the amount is set to 0 and focus goes back to the quantity editor. Otherwise focus
    ''' moves to the payment grid.
    ''' </summary>
    Private Sub ValidateQuantityEdit(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim RowCurrent As Integer

            ' The row handle is saved before the message box so focus can return to the same row
            ' afterwards.
            RowCurrent = DetailView.FocusedRowHandle
            If DetailView.GetRowCellValue(DetailView.FocusedRowHandle, "") <> "" Then
                ' If the sender is not a TextEdit, TryCast gives Nothing and reading ctrl.Text
                ' throws. The empty Catch below discards that.
                Dim ctrl As TextEdit = TryCast(sender, TextEdit)

                If Val(ctrl.Text) = 0 Then
                    MsgBox("Thành tiền phải khác 0", MsgBoxStyle.Information)
                    DetailView.SetFocusedRowCellValue("Số tiền", 0)
                    DetailView.FocusedRowHandle = RowCurrent
                    DetailView.FocusedColumn = QuantityColumn
                    ctrl.Select()
                    ctrl.Focus()
                End If
            Else
                PaymentView.Focus()
                PaymentView.FocusedColumn = PaymentView.Columns.ColumnByName("")
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When the focused row's flag cell is True, a cell gets the difference of two other cells,
    ''' formatted. For example, 500 and 120 give 380 before formatting. A flag that cannot be
    ''' compared with True raises an exception, and the empty Catch discards it.
    ''' </summary>
    Private Sub RecalcRemainingAmount(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If DetailView.GetFocusedRowCellValue("") = True Then
                DetailView.SetFocusedRowCellValue("", Format(Val(DetailView.GetFocusedRowCellValue("")) - Val(DetailView.GetFocusedRowCellValue("")), ""))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same calculation as RecalcRemainingAmount. Errors are discarded the same way.
    ''' </summary>
    Private Sub RecalcOutstandingAmount(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If DetailView.GetFocusedRowCellValue("") = True Then
                DetailView.SetFocusedRowCellValue("", Format(Val(DetailView.GetFocusedRowCellValue("")) - Val(DetailView.GetFocusedRowCellValue("")), ""))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the value from the focused row of the popup's own grid view into the detail grid's
    ''' focused row, then sends a key to move on. Unlike the Recalc handlers, errors here are shown
    ''' to the user.
    ''' </summary>
    Private Sub HandleSupplierLookupChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim value As Object = TryCast(sender, SearchLookUpEdit).Properties.View.GetFocusedRowCellValue("")
            DetailView.SetRowCellValue(DetailView.FocusedRowHandle, "", value)
            SendKeys.Send("")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Same copy-and-advance pattern as the supplier lookup. Here a non-SearchLookUpEdit sender
    ''' gives Nothing from TryCast, and the resulting exception's message is shown.
    ''' </summary>
    Private Sub HandleItemLookupChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim value As Object = TryCast(sender, SearchLookUpEdit).Properties.View.GetFocusedRowCellValue("")
            DetailView.SetRowCellValue(DetailView.FocusedRowHandle, "", value)
            SendKeys.Send("")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Third lookup with the same pattern. Each lookup writes into its own detail-grid column of
    ''' the focused row.
    ''' </summary>
    Private Sub HandleUnitLookupChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim value As Object = TryCast(sender, SearchLookUpEdit).Properties.View.GetFocusedRowCellValue("")
            DetailView.SetRowCellValue(DetailView.FocusedRowHandle, "", value)
            SendKeys.Send("")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub HandlePlaceholderEvent(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Only marks the totals as stale. The actual work happens in the recalculation handlers, which
    ''' run on the next CellValueChanged and clear the flag.
    ''' </summary>
    Private Sub MarkGridDirtyA(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        _recalculate = True
    End Sub

    Private Sub MarkGridDirtyB(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        _recalculate = True
    End Sub

    Private Sub MarkGridDirtyC(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        _recalculate = True
    End Sub

    ''' <summary>
    ''' Checks channel, then category, then quantity. The first failure shows a message, focuses
    ''' that control and returns before any database access.
    ''' </summary>
    Private Sub SaveOrderRecord(ByVal sender As Object, ByVal e As EventArgs)
        If ChannelComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            ChannelComboBox.Focus()
            Return
        End If

        If CategoryComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryComboBox.Focus()
            Return
        End If

        ' Val reads empty or non-numeric text as 0, so "abc" blocks the save just as "0" does.
        If Val(QuantityTextBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityTextBox.Focus()
            Return
        End If

        Dim condition As String = ""
        ' The condition limits the id query to the AppSettings FromDate–ToDate range, formatted
        ' with DateFormat.
        condition = "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & ""
        Dim newId As Integer = 0
        strsql = "" & CStr(_areaId) & "" & condition & "" & CStr(AppSettings.UserId)
        ' CInt raises InvalidCastException if the query returns DBNull, and nothing here catches
        ' it.
        newId = CInt(db.ExecuteScalar(strsql))
        ' The order date is passed as text formatted with DateTimeFormat, and the record id comes
        ' from Val of RecordIdTextBox.
        SaveRecord(_areaId, CInt(ChannelComboBox.SelectedValue), CInt(CategoryComboBox.SelectedValue), newId, CInt(Val(RecordIdTextBox.Text)), Format(OrderDatePicker.Value, AppSettings.DateTimeFormat))
        MsgBox("", MsgBoxStyle.Information)

        ' TransferForm opens modally only for the default channel when the flag matches.
        ' TransferMode is set first so the dialog sees it when it opens.
        If ChannelComboBox.SelectedValue = AppSettings.DefaultChannel AndAlso UCase(AppSettings.AutoOpenFlag) = "" Then
            AppSettings.TransferMode = ""
            My.Forms.TransferForm.ShowDialog()
        End If

        QuantityTextBox.Clear()
        NoteTextBox.Clear()

        ' Every branch calls RunReport. When ConfirmFlag matches and the user answers Yes, the
        ' record is reloaded and focus returns to quantity for the next entry. Otherwise the tabs
        ' are cleared and focus goes to the order number.
        If UCase(AppSettings.ConfirmFlag) = "" Then
            If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                RunReport(AppSettings.DefaultFilter, CInt(Val(RecordIdTextBox.Text)))
                LoadSelectedRecord()
                QuantityTextBox.Focus()
                Return
            End If
            RunReport(AppSettings.DefaultFilter, CInt(Val(RecordIdTextBox.Text)))
            ClearAndHideTabs()
            OrderNoTextBox.Focus()
            Return
        End If

        RunReport(AppSettings.DefaultFilter, CInt(Val(RecordIdTextBox.Text)))
        ClearAndHideTabs()
        OrderNoTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Five field checks run before IsDuplicateRecord, so the database lookup happens only for
    ''' complete input. Any failure shows a message, focuses the field and exits before anything is
    ''' written.
    ''' </summary>
    Private Sub SaveNewRecord(ByVal sender As Object, ByVal e As EventArgs)
        If Val(EntryNoTextBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            EntryNoTextBox.Focus()
            Exit Sub
        End If

        If Val(ItemLookUp.EditValue) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            ItemLookUp.Focus()
            Exit Sub
        End If

        If UnitComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            UnitComboBox.Focus()
            Exit Sub
        End If

        If Val(PriceTextBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            PriceTextBox.Focus()
            Exit Sub
        End If

        If Val(AmountTextBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            AmountTextBox.Focus()
            Exit Sub
        End If

        ' A duplicate entry number stops the save with a critical message and sends focus back to
        ' the entry number field.
        If IsDuplicateRecord() Then
            MsgBox("", MsgBoxStyle.Critical)
            EntryNoTextBox.Focus()
            Exit Sub
        End If

        Call InsertRecordParameters()
        MsgBox("", MsgBoxStyle.Information)

        ' The fields are cleared only after InsertRecordParameters returns. If it throws, the
        ' typed values stay for a retry.
        EntryNoTextBox.Clear()
        PriceTextBox.Clear()
        AmountTextBox.Clear()
        FourthTextBox.Clear()
        RemarkTextBox.Clear()
        RunReport(AppSettings.DefaultFilter, CInt(Val(RecordIdTextBox.Text)))
        FirstEntryTextBox.Focus()
        LoadSelectedRecord()

    End Sub

    ''' <summary>
    ''' Side effect: the scalar result is stored in _existingEntryNo, which keeps its value after
    ''' the call. For example, typed "105" with a stored 105 gives True, and a stored 0 gives False.
    ''' SaveNewRecord has already rejected an entry number of 0.
    ''' </summary>
    Public Function IsDuplicateRecord() As Boolean
        Dim condition As String = ""
        condition = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
        _existingEntryNo = CInt(db.ExecuteScalar("" & CStr(Val(EntryNoTextBox.Text)) & condition & ""))
        ' Val reads the numeric prefix, as the earlier Val check and the query above do. The
        ' result is true only when the stored number equals the typed one.
        If Val(Trim(EntryNoTextBox.Text)) = _existingEntryNo Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Gets a new id, loads a settings row for CompanyCode and the user, then runs two
    ''' stored-procedure commands, each followed by an update statement. The CreateCommand,
    ''' AddParameter and ExecuteCommand sequence appears twice. The second command also uses lastId,
    ''' which is queried after the first command has run.
    ''' </summary>
    Public Sub InsertRecordParameters()
        ' Entry number, item text, category text and price are joined into one text value for a
        ' single parameter.
        Dim Str_INFO As String = "" & CStr(Val(EntryNoTextBox.Text)) & "" & Trim(ItemLookUp.Text) & "" & _lookupCategory.Text & "" & CStr(Val(PriceTextBox.Text))
        Dim condition As String = ""
        condition = "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & ""
        Dim newId As Integer = 0
        strsql = "" & CStr(_areaId) & "" & condition & "" & CStr(AppSettings.UserId)
        newId = CInt(db.ExecuteScalar(strsql))
        Dim data As DataSet = New DataSet()
        strsql = "" & AppSettings.CompanyCode & "" & CStr(AppSettings.UserId) & ""
        ' Row 0 of this fill is read twice in the second command, so the query must return at
        ' least one row or those reads throw.
        db.FillDataSet(strsql, data)
        db.CreateCommand("", CommandKind.StoredProcedure)
        db.AddParameter("", SqlDataType.DateTime, Format(EntryDatePicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.DateTime, Format(EntryDatePicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, _areaId, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, newId, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, Val(FourthTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, _lookupCategory.EditValue, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, Val(FourthTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, UnitComboBox.SelectedValue, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Str_INFO, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(RemarkTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, newId, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, Val(RecordIdTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, Val(FourthTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The write is stamped with the machine name, the current time formatted with
        ' DateTimeFormat plus a suffix, and the user name.
        db.AddParameter("", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateTimeFormat & ""), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.ExecuteCommand()
        ' Uses the FourthTextBox value twice and the record id from RecordIdTextBox.
        strsql = "" & Val(FourthTextBox.Text) & "" & Val(FourthTextBox.Text) & "" & Val(RecordIdTextBox.Text)
        db.ExecuteNonQuery(strsql)

        Dim lastId As Integer = 0
        strsql = "" & _areaId
        ' Queried by _areaId after the first command, then passed to the second command.
        lastId = CInt(db.ExecuteScalar(strsql))
        db.CreateCommand("", CommandKind.StoredProcedure)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, Val(EntryNoTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.DateTime, Format(EntryDatePicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, Val(ItemLookUp.EditValue), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, Val(FourthTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, data.Tables(0).Rows(0)(""), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(RemarkTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(0)(""), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, Val(_lookupCategory.EditValue), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, _lookupCategory.EditValue, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, UnitComboBox.SelectedValue, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, lastId, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(EntryNoTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.ExecuteCommand()
        ' This second update uses the FourthTextBox value once, together with the record id.
        strsql = "" & Val(FourthTextBox.Text) & "" & Val(RecordIdTextBox.Text)
        db.ExecuteNonQuery(strsql)

    End Sub

    ''' <summary>
    ''' When HasMatchingRecord is true, shows a message and focuses the name field. e.Cancel is
    ''' never changed, so the event itself goes ahead.
    ''' </summary>
    Private Sub ConfirmCloseIfDirty(ByVal sender As Object, ByVal e As CancelEventArgs)
        If HasMatchingRecord() Then
            MsgBox("", MsgBoxStyle.Critical)
            NameTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens only when a record is loaded (RecordId above 0). The caller marker is stored in
    ''' AppSettings before ShowDialog so the dialog can read it.
    ''' </summary>
    Private Sub ShowSettingsDialog(ByVal sender As Object, ByVal e As EventArgs)
        If Val(RecordIdTextBox.Text) > 0 Then
            AppSettings.SettingsCaller = "BanVe"
            My.Forms.SettingsForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same guard and caller-marker step as the settings dialog, using ReportCaller.
    ''' </summary>
    Private Sub ShowReportDialog(ByVal sender As Object, ByVal e As EventArgs)
        If Val(RecordIdTextBox.Text) > 0 Then
            AppSettings.ReportCaller = "BanVe"
            My.Forms.ReportDialogForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same guard. Here the marker goes into currentMode.
    ''' </summary>
    Private Sub ShowPrintDialog(ByVal sender As Object, ByVal e As EventArgs)
        If Val(RecordIdTextBox.Text) > 0 Then
            AppSettings.currentMode = "BanVe"
            My.Forms.PrintDialogForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' F5 reloads whichever combo raised the event, matched by reference with Is. Other senders are
    ''' ignored.
    ''' </summary>
    Private Sub HandleRefreshKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            Select Case True
                Case sender Is FilterComboBox
                    BindFilterCombo()
                Case sender Is SortComboBox
                    BindSortCombo()
                Case sender Is ChannelComboBox
                    BindLookupGroup()
                Case sender Is CategoryComboBox
                    BindCategoryCombo("")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Sets the search caller marker, then opens the search form modally.
    ''' </summary>
    Private Sub HandleSearchButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        AppSettings.SearchCaller = "BanVe"
        My.Forms.SearchForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only button index 1 acts. Closing the default instance makes the next My.Forms access create
    ''' a fresh form, which is pre-filled with _itemSearchText. After the dialog closes, the lookup
    ''' is rebound and its value is set from a scalar query for the current user.
    ''' </summary>
    Private Sub HandleAddItemButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetB.Close()
            AppSettings.IsLookupMode = True
            AppSettings.LookupCaller = ""
            My.Forms.LabelSetB.SearchTextBox.Text = _itemSearchText
            My.Forms.LabelSetB.ShowDialog()
            My.Forms.LabelSetB.ResultGrid.Focus()
            BindLookUpWide(ItemLookUp, "", "")
            strsql = "" & CStr(AppSettings.UserId)
            ItemLookUp.EditValue = db.ExecuteScalar(strsql)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the item button but for button index 2, using SupplierForm, _supplierSearchText
    ''' and a user-filtered rebind.
    ''' </summary>
    Private Sub HandleAddSupplierButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        If e.Button.Index = 2 Then
            My.Forms.SupplierForm.Close()
            AppSettings.IsLookupMode = True
            AppSettings.LookupCaller = ""
            My.Forms.SupplierForm.SearchTextBox.Text = _supplierSearchText
            My.Forms.SupplierForm.ShowDialog()
            My.Forms.SupplierForm.ResultGrid.Focus()
            BindLookUpWithFilter(SupplierLookUp, "" & CStr(AppSettings.UserId) & "", "")
            strsql = "" & CStr(AppSettings.UserId)
            SupplierLookUp.EditValue = db.ExecuteScalar(strsql)
        End If
    End Sub
End Class

Imports DevExpress.XtraEditors

Partial Public Class DataEntryForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the booking under a new code. It reads the next code from GetStockAmount for the
    ''' current _pageNumber and sends the form values through sp_Update_BookingMaster. It then
    ''' refreshes _lookupIndex and reports the new code. SaveEditedEntry follows the same path but
    ''' takes several fields from other sources.
    ''' </summary>
    Public Sub SaveNewEntry(ByVal CustomerCode As Integer, ByVal ReceiverID As String, ByVal PayerCode As String)
        Dim NewBookingCode As Integer

        ' NewBookingCode is computed once here and reused for @NewBookingCode, @LocationCode and
        ' the closing message, so all three show the same number.
        NewBookingCode = GetStockAmount(_pageNumber)
        With _dataAccess
            .SetCommand("sp_Update_BookingMaster", CommandKind.StoredProcedure)
            ' The Until date feeds both @Mode and @OriginalDateLock, formatted with
            ' AppSettings.DateFormat. InitializeForm limits this picker to the accounting period.
            .AddParameter("@Mode", SqlDataType.DateTime, Format(UntilDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@OriginalDateLock", SqlDataType.DateTime, Format(UntilDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            ' _pageNumber is the value InitializeForm set from CountByCode, and it identifies the
            ' booking being replaced.
            .AddParameter("@OriginalBookingCode", SqlDataType.int, _pageNumber, ParamDirection.Input, True)
            .AddParameter("@NewBookingCode", SqlDataType.int, NewBookingCode, ParamDirection.Input, True)
            ' The CustomerCode argument lands in @OriginalStatus, while @CustomerCode itself comes
            ' from the primary lookup.
            .AddParameter("@OriginalStatus", SqlDataType.int, CustomerCode, ParamDirection.Input, True)
            ' The advance amount is passed twice, as @UnitPriceCode and as @BillCode. Val keeps
            ' only the leading number, so "250.5 VND" gives 250.5 and a box with no digits gives
            ' 0.
            .AddParameter("@UnitPriceCode", SqlDataType.float, Val(AdvanceTextBox.Text), ParamDirection.Input, True)
            .AddParameter("@CustomerCode", SqlDataType.int, Val(PrimaryLookUp.EditValue), ParamDirection.Input, True)
            .AddParameter("@BillCode", SqlDataType.float, Val(AdvanceTextBox.Text), ParamDirection.Input, True)
            ' The number in TotalLabel becomes the car code here, whereas SaveEditedEntry uses
            ' AppSettings.DefaultCode.
            .AddParameter("@CarCode", SqlDataType.int, Val(TotalLabel.Text), ParamDirection.Input, True)
            .AddParameter("@LocalShipmentDate", SqlDataType.varchar, Trim(ReportTextBox.Text), ParamDirection.Input, True)
            .AddParameter("@PaidDate2Customer", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' The integer code is declared as varchar here, so it travels in its text form.
            .AddParameter("@LocationCode", SqlDataType.varchar, NewBookingCode, ParamDirection.Input, True)
            .AddParameter("@CustomerReceiveDate", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@WeightCode", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@LEVATCostDate", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@PORTCombineDate", SqlDataType.float, Val(ChargeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("@CustomerCode2", SqlDataType.float, "", ParamDirection.Input, True)
            .AddParameter("@LoadingCode", SqlDataType.float, "", ParamDirection.Input, True)
            .AddParameter("@VAT", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@CalculationUnitCode", SqlDataType.int, "", ParamDirection.Input, True)
            .AddParameter("@QuantityCode", SqlDataType.int, "", ParamDirection.Input, True)
            .AddParameter("@Note", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@Check", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' DBNull sends an SQL NULL for the lock date rather than any date value.
            .AddParameter("@DateLock", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
            ' The machine name and the user name two lines below record where and by whom the
            ' change was made. The timestamp uses a 24-hour clock with the year first.
            .AddParameter("@ForwardCode", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
            .AddParameter("@UpdateDate", SqlDataType.DateTime, Now.ToString("yyyy-MM-dd HH:mm:ss"), ParamDirection.Input, True)
            .AddParameter("@Updater", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
            .AddParameter("@UseVAT", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' The audit text combines the trimmed remark with the From date in the display format.
            .AddParameter("@InfoBooking", SqlDataType.varchar, "Cập nhật đơn hàng từ Đơn hàng " & Trim(RemarkTextBox.Text) & " và Ngày khóa: " & Format(FromDatePicker.Value, AppSettings.DisplayDateFormat), ParamDirection.Input, True)
            ' The branch id goes out as @CustomerType, and both save routines do this.
            .AddParameter("@CustomerType", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
            .AddParameter("@InfoCustomer", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' This routine sends these two extra unnamed values after the named ones;
            ' SaveEditedEntry does not add them.
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' ExecuteOptions runs the stored procedure with every parameter added above.
            .ExecuteOptions()
        End With
        ' After the save, a scalar query built from the branch, _pageNumber and the user name is
        ' read into _lookupIndex. CommitCalculation and UpdateRecords use _lookupIndex in their
        ' duplicate-code checks, so this step must come before them.
        _sqlText = "" & CStr(AppSettings.BranchId) & "" & CStr(_pageNumber) & "" & AppSettings.UserName & ""
        ' CInt throws if the scalar cannot convert to Integer. In that case the success message
        ' below is not shown, even though the procedure has already run.
        _lookupIndex = CInt(_dataAccess.ExecuteScalar(_sqlText))
        MsgBox("Cập nhật chi phí đơn hàng thành công!!! Số đơn hàng mới là: " + CStr(NewBookingCode), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Makes the same procedure call as SaveNewEntry, with three differences. Unit price, bill and
    ''' port amounts are fixed at 0, and the car code comes from settings. _lookupIndex is not
    ''' refreshed afterwards.
    ''' </summary>
    Public Sub SaveEditedEntry(ByVal CustomerCode As Integer, ByVal ReceiverID As String, ByVal PayerCode As String)
        ' The remark text is kept untrimmed for @LocalShipmentDate, while the audit text below
        ' uses a trimmed copy.
        Dim BookingCode As String = "" & RemarkTextBox.Text
        Dim NewBookingCode As Integer

        ' As in SaveNewEntry, the new code comes from GetStockAmount for _pageNumber, so both
        ' routines ask for the code the same way.
        NewBookingCode = GetStockAmount(_pageNumber)

        With _dataAccess
            .SetCommand("sp_Update_BookingMaster", CommandKind.StoredProcedure)

            .AddParameter("@Mode", SqlDataType.DateTime, Format(UntilDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@OriginalDateLock", SqlDataType.DateTime, Format(UntilDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@OriginalBookingCode", SqlDataType.int, _pageNumber, ParamDirection.Input, True)
            .AddParameter("@NewBookingCode", SqlDataType.int, NewBookingCode, ParamDirection.Input, True)
            .AddParameter("@OriginalStatus", SqlDataType.int, CustomerCode, ParamDirection.Input, True)
            .AddParameter("@UnitPriceCode", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@CustomerCode", SqlDataType.int, Val(PrimaryLookUp.EditValue), ParamDirection.Input, True)
            .AddParameter("@BillCode", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@CarCode", SqlDataType.int, Val(AppSettings.DefaultCode), ParamDirection.Input, True)
            .AddParameter("@LocalShipmentDate", SqlDataType.varchar, BookingCode, ParamDirection.Input, True)
            .AddParameter("@PaidDate2Customer", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@LocationCode", SqlDataType.varchar, NewBookingCode, ParamDirection.Input, True)
            .AddParameter("@CustomerReceiveDate", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@WeightCode", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@LEVATCostDate", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@PORTCombineDate", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@CustomerCode2", SqlDataType.float, "", ParamDirection.Input, True)
            .AddParameter("@LoadingCode", SqlDataType.float, "", ParamDirection.Input, True)
            .AddParameter("@VAT", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@CalculationUnitCode", SqlDataType.int, "", ParamDirection.Input, True)
            .AddParameter("@QuantityCode", SqlDataType.int, "", ParamDirection.Input, True)
            .AddParameter("@Note", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@Check", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@DateLock", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
            .AddParameter("@ForwardCode", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
            .AddParameter("@UpdateDate", SqlDataType.DateTime, Now.ToString("yyyy-MM-dd HH:mm:ss"), ParamDirection.Input, True)
            .AddParameter("@Updater", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
            .AddParameter("@UseVAT", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@InfoBooking", SqlDataType.varchar, "Thêm đơn hàng từ Đơn hàng có số: " & Trim(RemarkTextBox.Text) & " và Ngày khóa: " & Format(FromDatePicker.Value, AppSettings.DisplayDateFormat), ParamDirection.Input, True)
            .AddParameter("@CustomerType", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
            .AddParameter("@InfoCustomer", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' Only the named parameters are sent here; the two trailing unnamed values of
            ' SaveNewEntry are not added.
            .ExecuteOptions()
        End With

        ' OkOnly has the value 0, so adding it leaves the style the same as Information alone: a
        ' single OK button.
        MsgBox("Thêm mới đơn hàng thành công!!! Mã số đơn hàng mới là: " + CStr(NewBookingCode), MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
    End Sub

    Public Sub AdjustTotals(ByVal code As Integer, ByVal kind As Integer, ByVal index As Integer, ByVal amount As Double, ByVal rate As Double)

    End Sub

    Public Sub AdjustBalances(ByVal code As Integer, ByVal kind As Integer, ByVal index As Integer, ByVal amount As Double, ByVal rate As Double)

    End Sub

    Public Sub SetFlagState(ByVal key As String, ByVal state As Integer)

    End Sub

    Public Sub ClearFlagState(ByVal key As String, ByVal state As Integer)

    End Sub

    ''' <summary>
    ''' Saves the full entry in several steps. It first stops on a duplicate booking code, then
    ''' splits price and quantity into an inbound or an outbound set according to the item kind. It
    ''' runs one stored procedure with all fields, then writes the flagged grid total, the grid
    ''' rows, the order detail and the counters, in that order.
    ''' </summary>
    Public Sub CommitCalculation()
        Dim count As Integer = 0

        ' _lookupIndex comes from SaveNewEntry, and Val turns it into a number for the WHERE
        ' clause.
        _sqlText = "SELECT COUNT(*) FROM tblBookingMaster Where BookingCode =" & Val(_lookupIndex)
        count = CInt(_dataAccess.ExecuteScalar(_sqlText))
        ' Only more than one match stops the save; a single existing row is allowed. The count is
        ' used again further down.
        If count > 1 Then
            MsgBox("Mã đơn hàng đã tồn tại.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The kind is read from the auxiliary table row at the combo's index, so the table's row
        ' order must match the combo items. With no selection, SelectedIndex is -1 and Rows(-1)
        ' throws.
        Dim kind As Object = _auxDataSet.Tables(0).Rows(ItemComboBox.SelectedIndex)("")
        Dim outPrice As Double = 0
        Dim outQuantity As Double = 0
        Dim inPrice As Double = 0
        Dim inQuantity As Double = 0
        Dim outExtraPrice As Double = 0
        Dim outExtraQuantity As Double = 0
        Dim inExtraPrice As Double = 0
        ' All eight values start at 0, so a kind that matches no branch sends zeros for every
        ' price and quantity.
        Dim inExtraQuantity As Double = 0

        ' Each branch either fills the inbound group from the four price and quantity boxes and
        ' zeros the outbound group, does the reverse, or zeros both.
        If kind = "" Then
            outPrice = 0
            outQuantity = 0
            ' Val reads the leading number, Format renders it as text, and CDbl turns that text
            ' back into a Double.
            inPrice = CDbl(Format(Val(PriceTextBox.Text), ""))
            inQuantity = Val(QuantityTextBox.Text)
            outExtraPrice = 0
            outExtraQuantity = 0
            inExtraPrice = CDbl(Format(Val(ExtraPriceTextBox.Text), ""))
            inExtraQuantity = Val(ExtraQuantityTextBox.Text)
        ElseIf kind = "" Then
            outPrice = CDbl(Format(Val(PriceTextBox.Text), ""))
            outQuantity = Val(QuantityTextBox.Text)
            inPrice = 0
            inQuantity = 0
            outExtraPrice = CDbl(Format(Val(ExtraPriceTextBox.Text), ""))
            outExtraQuantity = Val(ExtraQuantityTextBox.Text)
            inExtraPrice = 0
            inExtraQuantity = 0
        ElseIf kind = "" Then
            outPrice = 0
            outQuantity = 0
            inPrice = CDbl(Format(Val(PriceTextBox.Text), ""))
            inQuantity = Val(QuantityTextBox.Text)
            outExtraPrice = 0
            outExtraQuantity = 0
            inExtraPrice = CDbl(Format(Val(ExtraPriceTextBox.Text), ""))
            inExtraQuantity = Val(ExtraQuantityTextBox.Text)
        ElseIf kind = "" Then
            outPrice = CDbl(Format(Val(PriceTextBox.Text), ""))
            outQuantity = Val(QuantityTextBox.Text)
            inPrice = 0
            inQuantity = 0
            outExtraPrice = CDbl(Format(Val(ExtraPriceTextBox.Text), ""))
            outExtraQuantity = Val(ExtraQuantityTextBox.Text)
            inExtraPrice = 0
            inExtraQuantity = 0
        ElseIf kind = "" OrElse kind = "" Then
            outPrice = 0
            outQuantity = 0
            inPrice = 0
            inQuantity = 0
            outExtraPrice = 0
            outExtraQuantity = 0
            inExtraPrice = 0
            inExtraQuantity = 0
        End If

        ' One stored procedure call carries the header, the dates, the lookups, the split prices
        ' and quantities, the fees and the measurements.
        With _dataAccess
            .SetCommand("", CommandKind.StoredProcedure)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.DateTime, Format(UntilDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.int, Val(SecondaryLookUp.EditValue), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.int, Val(PrimaryLookUp.EditValue), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(RemarkTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.DateTime, Format(FromDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(NameTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.DateTime, Format(ToDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            ' SelectedValue is passed as it is, not through Val, so the parameter receives
            ' whatever object the combo holds.
            .AddParameter("", SqlDataType.int, ItemComboBox.SelectedValue, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(FreightTextBox.Text), ParamDirection.Input, True)
            ' The inbound values are added before the outbound ones. For an inbound kind with
            ' price 12 and quantity 5, this sends 12, 5, the two extra values, and then four
            ' zeros.
            .AddParameter("", SqlDataType.float, inPrice, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, inQuantity, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, inExtraPrice, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, inExtraQuantity, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, outPrice, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, outQuantity, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, outExtraPrice, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, outExtraQuantity, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(HandlingTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(InsuranceTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.int, Val(_filterFromLabel.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.int, Val(TotalLabel.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(ChargeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(OtherFeeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(BalanceTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(ServiceFeeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(SurchargeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(TaxTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(SubtotalTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(UnitPriceTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(DiscountTextBox.Text), ParamDirection.Input, True)
            ' The advance amount is sent in two consecutive slots.
            .AddParameter("", SqlDataType.float, Val(AdvanceTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(AdvanceTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(WeightTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(VolumeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(PhoneTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(CountTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(SummaryTextBox.Text), ParamDirection.Input, True)
            ' These trailing values are constant zeros or fixed text, the same on every call.
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(UnitTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(KindCodeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(KindQuantityTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(KindValueTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(KindPriceTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(WidthTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(LengthTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.int, Val(CodeLabel.Text), ParamDirection.Input, True)
            ' The procedure runs here. If it throws, the routine stops, and none of the grid or
            ' follow-up statements below run.
            .ExecuteOptions()
        End With

        ' Adds up the amount cell of each row whose flag cell is True. For example, flagged rows
        ' of 100 and 50 plus an unflagged row of 30 give 150.
        Dim total As Double = 0
        ' Row handles from 0 to RowCount - 1 follow the view, so filtering or grouping in the grid
        ' changes which rows are summed.
        For i As Integer = 0 To _detailGridView.RowCount - 1
            If _detailGridView.GetRowCellValue(i, "") = True Then
                total += Val(_detailGridView.GetRowCellValue(i, ""))
            End If
        Next
        ' The total is written together with the entry code before SaveGridRows stores the
        ' individual rows.
        _sqlText = "" & total & "" & Val(CodeLabel.Text)
        _dataAccess.ExecuteNonQuery(_sqlText)
        ' CInt(Val(...)) rounds a fractional label to the nearest integer, and a .5 value goes to
        ' the even neighbour.
        SaveGridRows(CInt(Val(CodeLabel.Text)))

        ' The order-detail step runs only when the trimmed balance label equals the tested text.
        If Trim(_balanceLabel.Text) = "" Then
            ' A positive _lookupKey selects the statement keyed by that key. Otherwise the
            ' statement is built from the code, the invoice number and the caption. Both paths
            ' then call InsertOrderDetail with the period texts set in InitializeForm.
            If _lookupKey > 0 Then
                _sqlText = "" & _lookupKey
                _dataAccess.ExecuteNonQuery(_sqlText)
                InsertOrderDetail(_branchCode, _nameText, CInt(Val(NoteLabel.Text)), CInt(Val(CodeLabel.Text)))
            Else
                ' Single quotes in the invoice number are doubled, so A'12 becomes A''12 and stays
                ' one SQL literal.
                _sqlText = "" & Val(CodeLabel.Text) & "" & Replace(InvoiceNoTextBox.Text, "'", "''") & "" & GetCaption()
                _dataAccess.ExecuteNonQuery(_sqlText)
                InsertOrderDetail(_branchCode, _nameText, CInt(Val(NoteLabel.Text)), CInt(Val(CodeLabel.Text)))
            End If
        End If

        ' Runs only when the advance amount is 0 and the check at the start found exactly one
        ' booking with the code.
        If Val(AdvanceTextBox.Text) = 0 AndAlso count <> 0 AndAlso count = 1 Then
            _sqlText = "" & Val(CodeLabel.Text) & "" & _pageNumber & "" & AppSettings.PeriodCode
            _dataAccess.ExecuteNonQuery(_sqlText)
        End If

        ' The open, pending and closed counters are written here; UpdateRecords ends with a
        ' statement built the same way.
        _sqlText = "" & _openCount & "" & _pendingCount & "" & _closedCount & ""
        _dataAccess.ExecuteNonQuery(_sqlText)
        ' SaveOrderItem takes the same entry code used by the statements above.
        SaveOrderItem("", CInt(Val(CodeLabel.Text)))
        ' The last statement combines the lookup key, _lookupIndex, the balance, the maximum and
        ' default values, and the entry code.
        _sqlText = "" & _lookupKey & "" & _lookupIndex & "" & _balanceAmount & "" & _maxValue & "" & _defaultValue & "" & Val(CodeLabel.Text)
        _dataAccess.ExecuteNonQuery(_sqlText)
    End Sub

    ''' <summary>
    ''' Updates an existing entry. It stops when either duplicate check finds more than one match.
    ''' Otherwise it runs the keyed statements and then the counter update, in a fixed order.
    ''' </summary>
    Public Sub UpdateRecords()
        _sqlText = "" & Val(CodeLabel.Text) & "" & Val(NoteLabel.Text)
        ' The first check counts by the code and note labels, and the second by _lookupIndex, so
        ' both values must be current before this is called.
        If CInt(_dataAccess.ExecuteScalar(_sqlText)) > 1 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        _sqlText = "SELECT COUNT(*) FROM tblBookingMaster Where BookingCode =" & Val(_lookupIndex) & ""
        If CInt(_dataAccess.ExecuteScalar(_sqlText)) > 1 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A zero _lookupKey uses the code and note labels, and a nonzero one uses the key itself.
        ' Either way, the statement runs only when the balance label passes the test.
        If _lookupKey = 0 Then
            If Trim(_balanceLabel.Text) = "" Then
                _sqlText = "" & Val(CodeLabel.Text) & "" & Val(NoteLabel.Text)
                _dataAccess.ExecuteNonQuery(_sqlText)
            End If
        ElseIf Trim(_balanceLabel.Text) = "" Then
            _sqlText = "" & _lookupKey
            _dataAccess.ExecuteNonQuery(_sqlText)
        End If

        ' The statements keyed by the code and _pageNumber run one after another, before the
        ' code-only statement and the counter update.
        _sqlText = "" & Val(CodeLabel.Text) & "" & _pageNumber & ""
        _dataAccess.ExecuteNonQuery(_sqlText)
        _sqlText = "" & Val(CodeLabel.Text) & "" & _pageNumber & ""
        _dataAccess.ExecuteNonQuery(_sqlText)
        _sqlText = "" & Val(CodeLabel.Text)
        _dataAccess.ExecuteNonQuery(_sqlText)
        ' This counter update matches the one in CommitCalculation.
        _sqlText = "" & _openCount & "" & _pendingCount & "" & _closedCount & ""
        _dataAccess.ExecuteNonQuery(_sqlText)
    End Sub

    ''' <summary>
    ''' Fills a lookup editor from an SQL query, using the first table of the result as its data
    ''' source. It then sets which columns show, their widths, and the caption.
    ''' </summary>
    Public Sub BindLookUp(ByVal lookUp As LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()

        _sqlText = sql
        _dataAccess.FillDataSet(_sqlText, ds)
        ' The data source must be set before PopulateColumns so the editor can create one column
        ' per field. The Columns lookups below need those columns to exist.
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        ' The extra hiding and the fixed widths apply only when the caption matches the tested
        ' text. The caption and the 250 width below apply in every case.
        If caption = "" Then
            lookUp.Properties.Columns("").Visible = False
            lookUp.Properties.Columns("").Visible = False
            lookUp.Properties.Columns("").Width = 100
            lookUp.Properties.Columns("").Width = 100
            lookUp.Properties.Columns("").Width = 100
            lookUp.Properties.Columns("").Width = 100
        End If
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.Columns("").Width = 250
        ' The popup is set to 1000 pixels wide, whatever the column widths add up to.
        lookUp.Properties.PopupWidth = 1000
    End Sub

    ''' <summary>
    ''' Prepares the form in browse mode. It binds the lookups and combos, builds the period filter
    ''' texts, limits the date picker to the period, loads the grid and sets _pageNumber. Entry
    ''' controls stay disabled until SetEditMode.
    ''' </summary>
    Public Sub InitializeForm()
        BindLookUp(PrimaryLookUp, "" & AppSettings.BranchId & "", "")
        BindLookUp(SecondaryLookUp, "", "")
        LoadTypeCombo(ItemComboBox, "")
        ' ItemIndex 1 selects the second row, so the secondary lookup's query must return at least
        ' two rows for a selection to be made.
        SecondaryLookUp.ItemIndex = 1
        ' _branchCode and _nameText hold SQL text with the period start and end in SqlDateFormat.
        ' CommitCalculation passes them to InsertOrderDetail.
        _branchCode = "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & ""
        _nameText = "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & ""
        FillComboItems(TypeComboBox, "" & AppSettings.BranchId & "")
        ' MinDate is set before MaxDate, because a MaxDate below the current MinDate throws. A
        ' current value outside the new range is moved inside it.
        UntilDatePicker.MinDate = AppSettings.PeriodStart
        UntilDatePicker.MaxDate = AppSettings.PeriodEnd
        StartDatePicker.Value = AppSettings.PeriodStart
        EndDatePicker.Value = AppSettings.PeriodEnd
        LoadGridRecords(AppSettings.DefaultFilter)
        ' The _pageNumber set here is the original code that both save routines send and pass to
        ' GetStockAmount.
        _pageNumber = CountByCode("")
        ' In the browse state, the entry groups and the search, save, undo, delete and edit
        ' controls are off; add, browse and close stay on.
        InputGroup.Enabled = False
        DetailGroup.Enabled = False
        AmountGroup.Enabled = False
        TypeComboBox.Enabled = False
        SearchButton.Enabled = False
        BrowseButton.Enabled = True
        CloseButton.Enabled = True
        _saveButton.Enabled = False
        UndoButton.Enabled = False
        DeleteButton.Enabled = False
        EditButton.Enabled = False
        AddButton.Enabled = True
        CountTextBox.Enabled = False
        SummaryTextBox.Enabled = False
        CloseButton.Focus()
        ' For the matching role, the Tab key skips the Until picker, but the mouse can still reach
        ' it.
        If AppSettings.UserRole = "" Then
            UntilDatePicker.TabStop = False
        End If
    End Sub

    ''' <summary>
    ''' Switches the form to entry mode. It enables the input groups, disables browse and close, and
    ''' sets _editState to 1. It also resets the category, lookup and type selections and fills
    ''' OutputTextBox from a period-and-branch query.
    ''' </summary>
    Public Sub SetEditMode()
        InputGroup.Enabled = True
        DetailGroup.Enabled = True
        AmountGroup.Enabled = True
        TypeComboBox.Enabled = True
        SearchButton.Enabled = True
        BrowseButton.Enabled = False
        CategoryComboBox.Enabled = True
        CloseButton.Enabled = False
        _saveButton.Enabled = False
        UndoButton.Enabled = True
        DeleteButton.Enabled = False
        EditButton.Enabled = True
        AddButton.Enabled = True
        CountTextBox.Enabled = True
        SummaryTextBox.Enabled = True
        CategoryComboBox.Enabled = True
        _editState = 1
        ' CInt converts the setting to an index. A result below -1 or at or beyond the item count
        ' throws ArgumentOutOfRangeException.
        CategoryComboBox.SelectedIndex = CInt(AppSettings.DefaultCategoryIndex)
        ' As in InitializeForm, the second lookup row is selected again.
        SecondaryLookUp.ItemIndex = 1
        TypeComboBox.SelectedIndex = 0
        ' The category text picks which query fills OutputTextBox. Every case uses the same period
        ' start, period end and branch values.
        Select Case CategoryComboBox.Text
            Case ""
                _sqlText = "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & AppSettings.BranchId & ""
                ' CStr turns the scalar into the text shown in OutputTextBox.
                OutputTextBox.Text = CStr(_dataAccess.ExecuteScalar(_sqlText))
            Case ""
                _sqlText = "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & AppSettings.BranchId & ""
                OutputTextBox.Text = CStr(_dataAccess.ExecuteScalar(_sqlText))
            Case Else
                _sqlText = "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & AppSettings.BranchId & ""
                OutputTextBox.Text = CStr(_dataAccess.ExecuteScalar(_sqlText))
        End Select
    End Sub
End Class

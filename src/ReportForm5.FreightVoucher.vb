Partial Public Class ReportForm5
    Inherits Form

    ''' <summary>
    ''' Builds one stored-procedure call from nearly every input on the form, with voucherId as one
    ''' of its values. Afterwards it reads back the saved id and links the chosen item rows to it.
    ''' </summary>
    Public Sub SaveEntry(ByVal voucherId As Integer)
        ' Must run before any parameter is added, because TotalExpense, TotalTax, NetTotal and
        ' RoundOff are read later in this method. Without this call, the totals from the last
        ' recalculation would be saved.
        Call RecalculateTotals()
        ' Parameters added after SetCommand build up on cmd until ExecuteCommand runs, so nothing
        ' else may use cmd between here and that call.
        cmd.SetCommand(sq.uwg, CommandKind.StoredProcedure)
        ' Val reads the leading number and ignores the rest, so "12ab" gives 12 and an empty box
        ' gives 0. No error is raised for bad text, and the record is saved with the zero.
        cmd.AddParameter(sq.uvz, SqlDataType.int, Val(NameTextBox.Text), ParamDirection.Input, True)
        ' The picker's date is first turned into text using AppSettings.DateFormat, and that text
        ' is passed as the DateTime value.
        cmd.AddParameter(sq.uvq, SqlDataType.DateTime, Format(DeliveryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwb, SqlDataType.int, voucherId, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvy, SqlDataType.int, Val(PartyLookUp.EditValue), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwf, SqlDataType.int, Val(VehicleLookUp.EditValue), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwd, SqlDataType.int, Val(CategoryLookUp.EditValue), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxa, SqlDataType.int, Val(CustomerLookup.EditValue), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxb, SqlDataType.int, Val(_lookupCategory.EditValue), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwe, SqlDataType.varchar, Trim(DriverLookUp.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvr, SqlDataType.varchar, Trim(BranchLookUp.Text), ParamDirection.Input, True)
        ' Fixed literal values are passed here rather than values taken from any control.
        cmd.AddParameter(sq.uxd, SqlDataType.int, 15, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvx, SqlDataType.int, 15, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwj, SqlDataType.float, Val(CityTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwi, SqlDataType.float, Val(RateTextBox.Text), ParamDirection.Input, True)
        ' Expense values are taken from grid rows 0 to 4 by position. The grid's row order
        ' therefore decides which amount lands in which parameter, and the grid needs at least
        ' five rows for every slot to get a value.
        cmd.AddParameter(sq.uvw, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(0, sq.uws)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxc, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(1, sq.uwj)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwz, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(2, sq.uwi)), ParamDirection.Input, True)
        ' Zero fills a position that has no input on this form. The call still needs a value
        ' there, so removing these lines would shift the values that follow.
        cmd.AddParameter(sq.uws, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwj, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(3, sq.uxe)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwi, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(4, sq.uwj)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uws, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwz, SqlDataType.float, 0, ParamDirection.Input, True)
        ' CreatedTextBox is read with Val like the other numeric boxes, so its text is sent as a
        ' float.
        cmd.AddParameter(sq.uwf, SqlDataType.float, Val(CreatedTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvw, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(0, sq.uwk)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxc, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(1, sq.uxf)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwz, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(2, sq.uwk)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwj, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(3, sq.uxy)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwi, SqlDataType.float, Val(ExpenseGridView.GetRowCellValue(4, sq.uxf)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uws, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwg, SqlDataType.float, Val(FreightTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwy, SqlDataType.float, Val(AdvanceTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.float, Val(BalanceTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxf, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxa, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwb, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvy, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxf, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxd, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwf, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxa, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxb, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwe, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwk, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwj, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uws, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxc, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwz, SqlDataType.float, 0, ParamDirection.Input, True)
        ' Tax grid rows 0 to 4 are read by position in the same way as the expense grid, first
        ' from one set of columns and then, below, from another.
        cmd.AddParameter(sq.uvw, SqlDataType.float, Val(TaxGridView.GetRowCellValue(0, sq.utx)), ParamDirection.Input, True)
        cmd.AddParameter(sq.utx, SqlDataType.float, Val(TaxGridView.GetRowCellValue(1, sq.uvb)), ParamDirection.Input, True)
        cmd.AddParameter(sq.utx, SqlDataType.float, Val(TaxGridView.GetRowCellValue(2, sq.uvc)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvc, SqlDataType.float, Val(TaxGridView.GetRowCellValue(3, sq.uuc)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uty, SqlDataType.float, Val(TaxGridView.GetRowCellValue(4, sq.uvc)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwa, SqlDataType.float, Val(EmailTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvc, SqlDataType.float, Val(TaxGridView.GetRowCellValue(0, sq.uwh)), ParamDirection.Input, True)
        cmd.AddParameter(sq.utx, SqlDataType.float, Val(TaxGridView.GetRowCellValue(1, sq.uwh)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvc, SqlDataType.float, Val(TaxGridView.GetRowCellValue(2, sq.uwh)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwh, SqlDataType.float, Val(TaxGridView.GetRowCellValue(3, sq.uvd)), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwa, SqlDataType.float, Val(TaxGridView.GetRowCellValue(4, sq.uux)), ParamDirection.Input, True)
        ' Each remaining numeric text box goes through Val, so text such as "  42 kg" is sent as
        ' 42.
        cmd.AddParameter(sq.uwa, SqlDataType.float, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwh, SqlDataType.float, Val(ContactTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvd, SqlDataType.float, Val(WeightTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uty, SqlDataType.float, Val(ChargesTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwa, SqlDataType.float, Val(BatchTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvw, SqlDataType.float, Val(LotTextBox.Text), ParamDirection.Input, True)
        ' These four totals come from RecalculateTotals at the top of the method.
        cmd.AddParameter(sq.uvq, SqlDataType.float, TotalExpense, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvb, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uww, SqlDataType.float, TotalTax, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvx, SqlDataType.float, NetTotal, ParamDirection.Input, True)
        cmd.AddParameter(sq.uuc, SqlDataType.float, RoundOff, ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.float, 0, ParamDirection.Input, True)
        ' The company id from AppSettings ties the record to the current company.
        cmd.AddParameter(sq.uww, SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        ' An unchecked due-date picker sends DBNull instead of a date, so no due date is stored
        ' even though the picker still holds a value.
        If DueDatePicker.Checked Then
            cmd.AddParameter(sq.uuc, SqlDataType.DateTime, Format(DueDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            cmd.AddParameter(sq.uvd, SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        cmd.AddParameter(sq.uvy, SqlDataType.varchar, Trim(RemarksTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvz, SqlDataType.varchar, Trim(AddressTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uvd, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uvd, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uut, SqlDataType.int, Val(BranchLookup2.EditValue), ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.nvarchar, Trim(NoteTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.nvarchar, Trim(DescriptionTextBox.Text), ParamDirection.Input, True)
        ' The machine name, the current time formatted with AppSettings.DateFormat plus a suffix,
        ' and the user name record which computer and user saved the entry.
        cmd.AddParameter(sq.utw, SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvd, SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & sq.uxe), ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvx, SqlDataType.varchar, Trim(NameTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwa, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwa, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwf, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxa, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvw, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwe, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvw, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvw, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxa, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwb, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.varchar, sq.uuu, ParamDirection.Input, True)
        ' Runs only after the full parameter list is built. Every value above is read from the
        ' controls at this moment.
        cmd.ExecuteCommand()
        ' Looks up the saved voucher's id from the invoice number, which Val turns into a number
        ' (0 if the box is blank).
        strSql = sq.uvq & Val(InvoiceNoTextBox.Text)
        ' The scalar result is stored as text in VoucherIdTextBox. The link query below and both
        ' SaveSummary and SaveDetail read it from there, so this must come before them.
        VoucherIdTextBox.Text = CStr(cmd.GetScalar(strSql))
        ' The contact, rate and city values each pass through Val before being joined into the
        ' query text. Only numbers are inserted, and a blank box becomes 0.
        strSql = sq.utx & Val(ContactTextBox.Text) & sq.uuv & Val(RateTextBox.Text) & sq.uvj & Val(CityTextBox.Text) & sq.uvk & Val(InvoiceNoTextBox.Text)
        cmd.ExecuteQuery(strSql)
        ' idList gets the sq.uuy value of each grid row whose sq.uws cell is not empty. The
        ' separator is placed only between ids: for rows with ids 7 and 9 it becomes "7", the
        ' separator, then "9".
        Dim idList As String = ""
        ' With no rows, the loop body never runs and idList stays empty, so the query below is
        ' built with an empty list.
        For i% = 0 To ItemsGridView.RowCount - 1
            If ItemsGridView.GetRowCellValue(i%, sq.uws) <> "" Then
                If idList <> "" Then
                    idList = idList & sq.uuw & ItemsGridView.GetRowCellValue(i%, sq.uuy)
                Else
                    idList = ItemsGridView.GetRowCellValue(i%, sq.uuy)
                End If
            End If
        Next
        strSql = sq.uvi & idList & sq.uux & Val(VoucherIdTextBox.Text)
        cmd.ExecuteQuery(strSql)
    End Sub

    ''' <summary>
    ''' Takes a voucher number from a scalar query on SummaryVoucherType, the year range and the
    ''' company. It then calls a stored procedure that carries the amount, the sales ledger, the
    ''' category and the id saved by SaveEntry.
    ''' </summary>
    Public Sub SaveSummary()
        Dim dateFilter As String = ""
        ' The filter text joins the AppSettings year start and end dates, each formatted to text,
        ' into one fragment that the query below embeds.
        dateFilter = sq.utv & Format(AppSettings.YearStartDate, sq.utt) & sq.uty & Format(AppSettings.YearEndDate, sq.uxy) & sq.uvf
        Dim voucherNo As Integer = 0
        strSql = sq.uwi & SummaryVoucherType & sq.uvt & dateFilter & sq.uws & AppSettings.CompanyId
        ' CInt converts the scalar result, so a result that cannot be read as a number raises an
        ' exception before any parameter is added.
        voucherNo = CInt(cmd.GetScalar(strSql))
        cmd.SetCommand(sq.uwm, CommandKind.StoredProcedure)
        cmd.AddParameter(sq.uwo, SqlDataType.DateTime, Format(DeliveryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        cmd.AddParameter(sq.uux, SqlDataType.DateTime, Format(DeliveryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwn, SqlDataType.int, SummaryVoucherType, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxa, SqlDataType.int, voucherNo, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxf, SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val(AmountTextBox.Text) is passed in several positions, so every one of those amount
        ' slots gets the same figure.
        cmd.AddParameter(sq.uwf, SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvw, SqlDataType.int, AppSettings.SalesLedgerId, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxa, SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwu, SqlDataType.int, Val(_lookupCategory.EditValue), ParamDirection.Input, True)
        ' The description joins the vehicle number, party, driver and branch texts with the
        ' amount. For example, vehicle "X1" and amount 500 both appear in one string between the
        ' separator fragments.
        cmd.AddParameter(sq.uvq, SqlDataType.varchar, sq.uta & VehicleNoTextBox.Text & sq.utc & PartyLookUp.Text & sq.utf & DriverLookUp.Text & sq.utg & BranchLookUp.Text & sq.utw & Val(AmountTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwy, SqlDataType.varchar, Trim(DescriptionTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwa, SqlDataType.varchar, NameTextBox.Text, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxf, SqlDataType.int, 0, ParamDirection.Input, True)
        ' Links this row to the record saved by SaveEntry. If VoucherIdTextBox is empty, Val gives
        ' 0.
        cmd.AddParameter(sq.uwy, SqlDataType.int, Val(VoucherIdTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uww, SqlDataType.varchar, sq.uxz, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwf, SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwi, SqlDataType.float, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvk, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uwi, SqlDataType.int, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwf, SqlDataType.int, Val(_lookupCategory.EditValue), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxe, SqlDataType.varchar, _lookupCategory.Text, ParamDirection.Input, True)
        ' The AppSettings posting mode decides the pair of values: one branch sends a marker and
        ' the delivery date, the other sends a different marker and DBNull for the date.
        If AppSettings.PostingMode = sq.uxf Then
            cmd.AddParameter(sq.uwt, SqlDataType.varchar, sq.usy, ParamDirection.Input, True)
            cmd.AddParameter(sq.uvr, SqlDataType.DateTime, Format(DeliveryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            cmd.AddParameter(sq.uwt, SqlDataType.varchar, sq.uwt, ParamDirection.Input, True)
            cmd.AddParameter(sq.uxg, SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' The machine name, the current time and the user name are added in the same way as in
        ' SaveEntry.
        cmd.AddParameter(sq.uxg, SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxg, SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & sq.uws), ParamDirection.Input, True)
        cmd.AddParameter(sq.uxf, SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvu, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uwt, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uyh, SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxf, SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Runs the summary procedure with all the parameters gathered since SetCommand.
        cmd.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Follows the same steps as SaveSummary but uses DetailVoucherType and the cash ledger. Its
    ''' amount is the value in ContactTextBox rather than AmountTextBox.
    ''' </summary>
    Public Sub SaveDetail()
        Dim dateFilter As String = ""
        ' The year-range fragment is built from the same dates as in SaveSummary but joined with
        ' different text pieces.
        dateFilter = sq.utv & Format(AppSettings.YearStartDate, sq.utt) & sq.uut & Format(AppSettings.YearEndDate, sq.uun) & sq.uvv
        Dim voucherNo As Integer = 0
        strSql = sq.uwm & DetailVoucherType & sq.uwn & dateFilter & sq.usz & AppSettings.CompanyId
        ' The voucher number comes from the scalar query for DetailVoucherType. A result that
        ' cannot be read as a number makes CInt throw.
        voucherNo = CInt(cmd.GetScalar(strSql))
        cmd.SetCommand(sq.utz, CommandKind.StoredProcedure)
        cmd.AddParameter(sq.uvr, SqlDataType.DateTime, Format(DeliveryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        cmd.AddParameter(sq.utz, SqlDataType.DateTime, Format(DeliveryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        cmd.AddParameter(sq.usz, SqlDataType.int, DetailVoucherType, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwm, SqlDataType.int, voucherNo, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvv, SqlDataType.int, 0, ParamDirection.Input, True)
        ' The same Val(ContactTextBox.Text) figure is sent in three amount positions. A blank box
        ' sends 0 in all of them.
        cmd.AddParameter(sq.uvx, SqlDataType.float, Val(ContactTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwn, SqlDataType.int, Val(CustomerLookup.EditValue), ParamDirection.Input, True)
        cmd.AddParameter(sq.utz, SqlDataType.float, Val(ContactTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwh, SqlDataType.int, AppSettings.CashLedgerId, ParamDirection.Input, True)
        cmd.AddParameter(sq.uwi, SqlDataType.float, Val(ContactTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvq, SqlDataType.varchar, Trim(NoteTextBox.Text), ParamDirection.Input, True)
        ' Joins the vehicle, party, driver and branch texts and the amount into one description,
        ' as SaveSummary does, but with different separator fragments.
        cmd.AddParameter(sq.uzf, SqlDataType.varchar, sq.uxs & VehicleNoTextBox.Text & sq.uux & PartyLookUp.Text & sq.uvy & DriverLookUp.Text & sq.uvz & BranchLookUp.Text & sq.uwu & Val(AmountTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvr, SqlDataType.varchar, NameTextBox.Text, ParamDirection.Input, True)
        cmd.AddParameter(sq.uuw, SqlDataType.int, 0, ParamDirection.Input, True)
        ' Links the detail row to the id saved by SaveEntry through VoucherIdTextBox.
        cmd.AddParameter(sq.uxa, SqlDataType.int, Val(VoucherIdTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uzc, SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        cmd.AddParameter(sq.uys, SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & sq.uxe), ParamDirection.Input, True)
        cmd.AddParameter(sq.uwy, SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxz, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.uuw, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.AddParameter(sq.utt, SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvs, SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Runs the detail procedure with the parameters added since SetCommand.
        cmd.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Posts a voucher line: it finds head and group ids, calls SaveRecordAlternate, adds an entry,
    ''' rewrites the totals from three scalar reads, and stores a narration built from the voucher's
    ''' rows.
    ''' </summary>
    Public Sub BuildReport(ByVal voucherId As Integer, ByVal referenceId As Integer, ByVal description As String, ByVal condition As String, ByVal note As String)
        ' Reads a column from the TypeDataSet row at TypeComboBox.SelectedIndex. This needs an
        ' item to be selected and the table's rows to be in the same order as the combo's items.
        Dim typeValue As Object = TypeDataSet.Tables(0).Rows(TypeComboBox.SelectedIndex)(sq.utr)
        Dim headId, categoryId, typeId As Integer
        ' Type values 4, 12 and 32 share one head query and 13 uses another; any other value runs
        ' a query with no selected type appended. categoryId and typeId are set the same way in
        ' every branch.
        If typeValue = 4 OrElse typeValue = 12 OrElse typeValue = 32 Then
            strSql = sq.uwb & TypeComboBox.SelectedValue
            headId = CInt(cmd.GetScalar(strSql))
            categoryId = CInt(_lookupCategory.EditValue)
            typeId = CInt(TypeComboBox.SelectedValue)
        ElseIf typeValue = 13 Then
            strSql = sq.usz & TypeComboBox.SelectedValue
            headId = CInt(cmd.GetScalar(strSql))
            categoryId = CInt(_lookupCategory.EditValue)
            typeId = CInt(TypeComboBox.SelectedValue)
        Else
            strSql = sq.usz
            headId = CInt(cmd.GetScalar(strSql))
            categoryId = CInt(_lookupCategory.EditValue)
            typeId = CInt(TypeComboBox.SelectedValue)
        End If
        ' groupId is looked up from headId with the caller's condition text appended directly to
        ' the query.
        Dim groupId As Integer = 0
        strSql = sq.uws & headId & sq.uut & condition
        groupId = CInt(cmd.GetScalar(strSql))
        ' Runs before the entry id is read. The query that follows is keyed on the same headId and
        ' groupId, plus the company, the machine name and the user name.
        SaveRecordAlternate(headId, categoryId, typeId, groupId, voucherId, note)
        strSql = sq.uwp & headId & sq.uuz & groupId & sq.uty & AppSettings.CompanyId & sq.uta & My.Computer.Name & sq.utv & AppSettings.UserName & sq.uvf
        Dim entryId As Integer = CInt(cmd.GetScalar(strSql))
        ' Adds the entry to the voucher using voucherId, the entryId just read, headId and
        ' Val(CodeTextBox.Text).
        cmd.SetCommand(sq.uwq, CommandKind.StoredProcedure)
        cmd.AddParameter(sq.uwx, SqlDataType.int, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uuw, SqlDataType.int, voucherId, ParamDirection.Input, True)
        cmd.AddParameter(sq.uxa, SqlDataType.int, entryId, ParamDirection.Input, True)
        cmd.AddParameter(sq.usz, SqlDataType.int, headId, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvz, SqlDataType.int, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uuz, SqlDataType.float, Val(CodeTextBox.Text), ParamDirection.Input, True)
        cmd.AddParameter(sq.uvh, SqlDataType.int, 0, ParamDirection.Input, True)
        cmd.AddParameter(sq.uvd, SqlDataType.varchar, sq.uui, ParamDirection.Input, True)
        cmd.AddParameter(sq.utq, SqlDataType.varchar, "", ParamDirection.Input, True)
        cmd.ExecuteCommand()
        ' The debit, credit and balance figures are read by three separate scalar queries on
        ' voucherId, then written back together in one query.
        Dim debitTotal As Double = 0
        Dim creditTotal As Double = 0
        Dim balanceTotal As Double = 0
        strSql = sq.uvi & voucherId & sq.utg
        debitTotal = CDbl(cmd.GetScalar(strSql))
        strSql = sq.usw & voucherId & sq.utg
        creditTotal = CDbl(cmd.GetScalar(strSql))
        strSql = sq.uyz & voucherId & sq.uyx
        balanceTotal = CDbl(cmd.GetScalar(strSql))
        strSql = sq.uqq & debitTotal & sq.uqv & creditTotal & sq.uui & balanceTotal & sq.urs & voucherId
        cmd.ExecuteQuery(strSql)
        ' The code value is inserted twice into a second update keyed on the same voucherId.
        strSql = sq.uqv & Val(CodeTextBox.Text) & sq.uui & Val(CodeTextBox.Text) & sq.urs & voucherId
        cmd.ExecuteQuery(strSql)
        strSql = sq.uuz & TypeComboBox.SelectedValue & sq.utq & referenceId & sq.utx & voucherId
        ' lineId comes from the selected type, referenceId and voucherId. The narration is written
        ' to this line at the end of the method.
        Dim lineId As Integer = CInt(cmd.GetScalar(strSql))
        Dim narration As String = ""
        ' The voucher's rows are loaded into dsEntries, and the narration is then built from their
        ' columns.
        Dim dsEntries As DataSet = New DataSet
        strSql = sq.usu & voucherId & sq.urt
        cmd.Fill(strSql, dsEntries)
        ' Row 0 starts the narration and every later row adds to it with a leading sq.xeg piece.
        ' For three rows, row 0 sets the text and rows 1 and 2 are appended. With no rows, the
        ' narration stays empty.
        For j% = 0 To dsEntries.Tables(0).Rows.Count - 1
            If j% <> 0 Then
                ' This reads as Not (value = 0), because comparison binds tighter than Not in
                ' Visual Basic. A nonzero sq.xel value picks the layout that includes that amount.
                If Not dsEntries.Tables(0).Rows(j%)(sq.xel) = 0 Then
                    narration = narration & sq.xeg & dsEntries.Tables(0).Rows(j%)(sq.xef) & sq.xej & dsEntries.Tables(0).Rows(j%)(sq.xeh) & sq.xee & dsEntries.Tables(0).Rows(j%)(sq.xel) & sq.xei
                Else
                    narration = narration & sq.xeg & dsEntries.Tables(0).Rows(j%)(sq.xen) & sq.xej & dsEntries.Tables(0).Rows(j%)(sq.xeo) & sq.xei
                End If
            Else
                ' The first row uses its own column and separator choices, with the same nonzero
                ' test deciding between the two layouts.
                If Not dsEntries.Tables(0).Rows(j%)(sq.xel) = 0 Then
                    narration = dsEntries.Tables(0).Rows(j%)(sq.xep) & sq.xek & dsEntries.Tables(0).Rows(j%)(sq.xeh) & sq.xee & dsEntries.Tables(0).Rows(j%)(sq.xeq) & sq.xem
                Else
                    narration = dsEntries.Tables(0).Rows(j%)(sq.xer) & sq.xes & dsEntries.Tables(0).Rows(j%)(sq.xeo) & sq.xet
                End If
            End If
        Next
        ' Doubling each apostrophe, for example turning "driver's" into "driver''s", stops an
        ' apostrophe in the narration from ending the quoted text that this query builds.
        strSql = sq.uwk & narration.Replace("'", "''") & sq.uwv & lineId
        cmd.ExecuteQuery(strSql)
        ' Clears PostCheckBox after the narration is written, so the box is unchecked once the
        ' method finishes.
        PostCheckBox.Checked = False
    End Sub
End Class

' Saves a customs declaration to the database and fills in its summary columns afterwards.
' SaveReport inserts the master record through DeclarationMaster_insert, using the header
' controls, two fixed five-row grids and fields that are read right after ComputeTotals runs. It
' then rewrites some master columns with plain SQL UPDATE statements. SaveItemRow sends one row of
' DetailGridView to CustomerAmountList_Insert. Both methods share _command: each one sets a
' procedure, adds its parameters and executes it. SaveReport also reuses _sqlText and uses the
' label text as the record key in its later steps.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportForm6
    Inherits Form

    ''' <summary>
    ''' Writes the DetailGridView row at row handle e as one CustomerAmountList_Insert call, tagged
    ''' with CusID. Numeric cells go through Val, so text that is not a number is sent as 0 instead
    ''' of raising an error. For example, "1,200" is sent as 1, because Val stops at the comma.
    ''' </summary>
    Public Sub SaveItemRow(ByVal e As Integer, ByVal CusID As Integer)

        ' Each parameter below is added to this procedure, so the SetCommand call must come before
        ' the first AddParameter.
        _command.SetCommand("CustomerAmountList_Insert", CommandKind.StoredProcedure)
        _command.AddParameter("@CusID", SqlDataType.int, Val(CusID), ParamDirection.Input, True)
        ' CStr turns a Nothing cell into "", so an empty grid cell is sent as an empty string, not
        ' as NULL.
        _command.AddParameter("@DeclarationID", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "Dec_No"))), ParamDirection.Input, True)
        ' The parameter names do not always match the column names. Later rows send "discount" as
        ' @discom, "BilotName" as @Pilotname, "me_from" as @DecName, "supplier" as
        ' @flock_account_code and "pilotowercontrol" as @ControlTime_from. Check both names before
        ' you rename either side.
        _command.AddParameter("@totalc", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "totalc")), ParamDirection.Input, True)
        _command.AddParameter("@datec", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "c_datec"))), ParamDirection.Input, True)
        _command.AddParameter("@clearc", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "clearc")), ParamDirection.Input, True)
        _command.AddParameter("@tax", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "tax")), ParamDirection.Input, True)
        _command.AddParameter("@Total_Taxc", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "total_taxc")), ParamDirection.Input, True)
        _command.AddParameter("@personalfees", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "personalfees")), ParamDirection.Input, True)
        _command.AddParameter("@supplierfees", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "supplierfees")), ParamDirection.Input, True)
        _command.AddParameter("@port", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "port")), ParamDirection.Input, True)
        _command.AddParameter("@discom", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "discount")), ParamDirection.Input, True)
        _command.AddParameter("@datet", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "c_datet"))), ParamDirection.Input, True)
        _command.AddParameter("@DecName", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "me_from"))), ParamDirection.Input, True)

        ' IIf always evaluates both branches, so the cell is read twice. Only a cell that is
        ' Nothing is swapped for DBNull.Value. Any other value, including an existing DBNull, is
        ' passed on as it is. The same pattern is used for the nullable date and name cells below.
        _command.AddParameter("@date_duration_from", SqlDataType.DateTime, IIf(DetailGridView.GetRowCellValue(e, "date_duration_from") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "date_duration_from")), ParamDirection.Input, True)

        _command.AddParameter("@Pilotname", SqlDataType.varchar, IIf(DetailGridView.GetRowCellValue(e, "BilotName") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "BilotName")), ParamDirection.Input, True)

        _command.AddParameter("@flight_date", SqlDataType.DateTime, IIf(DetailGridView.GetRowCellValue(e, "flightdate") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "flightdate")), ParamDirection.Input, True)

        _command.AddParameter("@Operation_Date", SqlDataType.DateTime, IIf(DetailGridView.GetRowCellValue(e, "Operation_Date") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "Operation_Date")), ParamDirection.Input, True)

        _command.AddParameter("@Handling_Agent_name", SqlDataType.varchar, IIf(DetailGridView.GetRowCellValue(e, "Handling_Agent_name") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "Handling_Agent_name")), ParamDirection.Input, True)

        _command.AddParameter("@ControlTime_from", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "pilotowercontrol"))), ParamDirection.Input, True)
        _command.AddParameter("@starttime", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "from_time"))), ParamDirection.Input, True)
        _command.AddParameter("@sendtime", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "to_time"))), ParamDirection.Input, True)
        _command.AddParameter("@app_from", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "app_from"))), ParamDirection.Input, True)
        _command.AddParameter("@App_to", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "App_to"))), ParamDirection.Input, True)
        _command.AddParameter("@netc", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "netc")), ParamDirection.Input, True)
        _command.AddParameter("@cleart", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "cleart")), ParamDirection.Input, True)
        _command.AddParameter("@incomtax", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "incomtax")), ParamDirection.Input, True)
        _command.AddParameter("@netincomtax", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "netincomtax")), ParamDirection.Input, True)
        _command.AddParameter("@duration", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "duration")), ParamDirection.Input, True)
        _command.AddParameter("@period", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "period")), ParamDirection.Input, True)
        _command.AddParameter("@payment", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "payment")), ParamDirection.Input, True)
        _command.AddParameter("@benefit", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "benefit")), ParamDirection.Input, True)
        _command.AddParameter("@remaining", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "remaining")), ParamDirection.Input, True)
        _command.AddParameter("@Cash_period", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "Cash_period")), ParamDirection.Input, True)

        _command.AddParameter("@ValueAdded_from", SqlDataType.DateTime, IIf(DetailGridView.GetRowCellValue(e, "ValueAdded_from") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "ValueAdded_from")), ParamDirection.Input, True)

        ' The row's status is sent as an int, while most other numeric cells are sent as float.
        _command.AddParameter("@status", SqlDataType.int, Val(DetailGridView.GetRowCellValue(e, "status")), ParamDirection.Input, True)
        _command.AddParameter("@Cash_payment", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "Cash_payment")), ParamDirection.Input, True)
        _command.AddParameter("@Cash_benefit", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "Cash_benefit")), ParamDirection.Input, True)
        _command.AddParameter("@Cash_remaining", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "Cash_remaining")), ParamDirection.Input, True)
        _command.AddParameter("@total_period", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "total_period")), ParamDirection.Input, True)
        _command.AddParameter("@total_payment", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "total_payment")), ParamDirection.Input, True)
        _command.AddParameter("@surcharge_type", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "surcharge_type"))), ParamDirection.Input, True)
        _command.AddParameter("@flock_account_code", SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(e, "supplier"))), ParamDirection.Input, True)
        _command.AddParameter("@flight_type", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "flight_type")), ParamDirection.Input, True)
        _command.AddParameter("@Handling_Agent", SqlDataType.float, Val(DetailGridView.GetRowCellValue(e, "Handling_Agent")), ParamDirection.Input, True)

        ' The insert runs once per call, so saving a whole grid takes one call per row.
        _command.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Inserts the declaration master, with e as its status, and then patches the stored row with
    ''' three UPDATE statements. Those statements build the declaration name list and the totals
    ''' from DetailGridView.
    ''' </summary>
    Public Sub SaveReport(ByVal e As Integer)

        ' Runs before any parameter is built, so _fixedAmountA, _fixedAmountB, _discountTotal and
        ' _fixedAmountD are read only after it returns.
        ComputeTotals()

        _command.SetCommand("DeclarationMaster_insert", CommandKind.StoredProcedure)

        ' Text boxes go through Val, so an empty box is sent as 0, and "12abc" is sent as 12.
        _command.AddParameter("@BillNoM", SqlDataType.int, Val(PriceTextBox.Text), ParamDirection.Input, True)
        ' The invoice date is formatted as text with AppSettings.DateFormat, then passed to a
        ' DateTime parameter. The text must be readable as a date by the receiving side.
        _command.AddParameter("@InvoiceDate", SqlDataType.DateTime, Format(OrderDateEdit.EditValue, AppSettings.DateFormat), ParamDirection.Input, True)
        ' The status comes from the caller, not from a control on the form.
        _command.AddParameter("@status", SqlDataType.int, e, ParamDirection.Input, True)
        _command.AddParameter("@Category", SqlDataType.int, Val(CategoryLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("@CustomerID", SqlDataType.int, Val(CustomerEdit.EditValue), ParamDirection.Input, True)
        _command.AddParameter("@FromTo", SqlDataType.int, Val(CategoryEdit.EditValue), ParamDirection.Input, True)
        _command.AddParameter("@FinalDestination", SqlDataType.int, Val(PeriodLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("@supplierflock", SqlDataType.int, Val(CustomerLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("@FlightNo", SqlDataType.varchar, Trim(CurrencyLookup.Text), ParamDirection.Input, True)
        _command.AddParameter("@Container", SqlDataType.varchar, Trim(CodeEdit.Text), ParamDirection.Input, True)

        ' LoadType and ContainerQty are always sent as the constant 15, whatever the form shows.
        _command.AddParameter("@LoadType", SqlDataType.int, 15, ParamDirection.Input, True)
        _command.AddParameter("@ContainerQty", SqlDataType.int, 15, ParamDirection.Input, True)
        _command.AddParameter("@IDL", SqlDataType.float, Val(TaxTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@Duration", SqlDataType.float, Val(DiscountTextBox.Text), ParamDirection.Input, True)

        ' SummaryView is read by position. Row 0 supplies Extra1, row 1 Extra2, and so on up to
        ' row 4 for Extra5. Reordering the rows moves values into different master columns.
        _command.AddParameter("@Extra1FromDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(0, "Extra1_from")), ParamDirection.Input, True)
        _command.AddParameter("@Extra2FromDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(1, "Extra2_from")), ParamDirection.Input, True)
        _command.AddParameter("@Extra3FromDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(2, "Extra3_from")), ParamDirection.Input, True)

        ' Many surcharge, truck, fuel and similar amounts below are sent as fixed zeros, and many
        ' text fields as empty strings. Only the controls named in the calls reach the database.
        _command.AddParameter("@TotalSurChargeAmount", SqlDataType.float, 0, ParamDirection.Input, True)

        _command.AddParameter("@Extra4FromDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(3, "Extra4_from")), ParamDirection.Input, True)
        _command.AddParameter("@Extra5FromDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(4, "Extra5_from")), ParamDirection.Input, True)

        _command.AddParameter("@AOUFrom", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@AOUTo", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@AOUTotalAmount", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@AddLoad", SqlDataType.float, Val(AdjustBox.Text), ParamDirection.Input, True)

        _command.AddParameter("@Extra1ToDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(0, "Extra1_to")), ParamDirection.Input, True)
        _command.AddParameter("@Extra2ToDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(1, "Extra2_to")), ParamDirection.Input, True)
        _command.AddParameter("@Extra3ToDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(2, "Extra3_to")), ParamDirection.Input, True)
        _command.AddParameter("@SurChargeAmount", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@Extra4ToDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(3, "Extra4_to")), ParamDirection.Input, True)
        _command.AddParameter("@Extra5ToDate", SqlDataType.float, Val(SummaryView.GetRowCellValue(4, "Extra5_to")), ParamDirection.Input, True)

        _command.AddParameter("@AFFFrom", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@AFFTo", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@AFFTotalAmount", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@AFFPerWeight", SqlDataType.float, Val(FaxBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@truck", SqlDataType.float, Val(RemarkBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@subcon_truck", SqlDataType.float, Val(GrossBox.Text), ParamDirection.Input, True)

        _command.AddParameter("@truck_from", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@truck_to", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@truck_AMT", SqlDataType.float, 0, ParamDirection.Input, True)

        _command.AddParameter("@fuel", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@fuel_from", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@fuel_to", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@fuel_AMT", SqlDataType.float, 0, ParamDirection.Input, True)

        _command.AddParameter("@customer_truck", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@customer_truck_from", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@customer_truck_to", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@customer_truck_AMT", SqlDataType.float, 0, ParamDirection.Input, True)

        _command.AddParameter("@subcon_truck_from", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@subcon_truck_to", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@subcon_truck_AMT", SqlDataType.float, 0, ParamDirection.Input, True)

        _command.AddParameter("@truck_supervisor_from", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@truck_supervisor_to", SqlDataType.float, 0, ParamDirection.Input, True)

        ' DetailGridView2 is also read by position, one surcharge kind per row. Row 0 is
        ' SurCharge, 1 Pausin, 2 GOSI, 3 Levie and 4 Thirdcountry, with "from" and "to" taken from
        ' the same row.
        _command.AddParameter("@SurChargeFrom", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(0, "SurCharge_from")), ParamDirection.Input, True)
        _command.AddParameter("@SurChargePausinFrom", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(1, "SurCharge_from")), ParamDirection.Input, True)
        _command.AddParameter("@SurChargeGOSIFrom", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(2, "SurCharge_from")), ParamDirection.Input, True)
        _command.AddParameter("@SurChargeLevieFrom", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(3, "SurCharge_from")), ParamDirection.Input, True)
        _command.AddParameter("@ThirdcountryFrom", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(4, "SurCharge_from")), ParamDirection.Input, True)

        _command.AddParameter("@truck_supervisor", SqlDataType.float, Val(PriceBox.Text), ParamDirection.Input, True)

        _command.AddParameter("@SurChargeTo", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(0, "SurCharge_to")), ParamDirection.Input, True)
        _command.AddParameter("@SurChargePausinTo", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(1, "SurCharge_to")), ParamDirection.Input, True)
        _command.AddParameter("@SurChargeGOSITo", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(2, "SurCharge_to")), ParamDirection.Input, True)
        _command.AddParameter("@SurChargeLevieTo", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(3, "SurCharge_to")), ParamDirection.Input, True)
        _command.AddParameter("@ThirdcountryTo", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(4, "SurCharge_to")), ParamDirection.Input, True)

        _command.AddParameter("@AreaPrice", SqlDataType.float, Val(NetBaseBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@AddLoadPrice", SqlDataType.float, Val(PriceTextBox2.Text), ParamDirection.Input, True)
        _command.AddParameter("@UnitPrice", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@AffPrice", SqlDataType.float, Val(CodeBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@RateAmount", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@AOUPercent", SqlDataType.float, Val(DiscountBaseBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@AOUAmount", SqlDataType.float, Val(AmountBox.Text), ParamDirection.Input, True)
        ' These four values come from form fields rather than controls. Their values depend on the
        ' earlier ComputeTotals call.
        _command.AddParameter("@AFFAmount", SqlDataType.float, _fixedAmountA, ParamDirection.Input, True)
        _command.AddParameter("@Description", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@discountper", SqlDataType.float, _fixedAmountB, ParamDirection.Input, True)
        _command.AddParameter("@discountamount", SqlDataType.float, _discountTotal, ParamDirection.Input, True)
        ' Here @surcharge_type is a float built from _fixedAmountD. SaveItemRow sends the
        ' parameter of the same name as varchar text from the grid.
        _command.AddParameter("@surcharge_type", SqlDataType.float, _fixedAmountD, ParamDirection.Input, True)

        _command.AddParameter("@HNO_From", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@HNO_To", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@UserID", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)

        ' An unchecked due date picker sends DBNull.Value. A checked one sends its date formatted
        ' like the invoice date.
        If DueDatePicker.Checked Then
            _command.AddParameter("@DueDate", SqlDataType.DateTime, Format(DueDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _command.AddParameter("@DueDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If

        _command.AddParameter("@Flock", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@AttachmentNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@AttachmentNo2", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@Remarks", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@HNOPerWeight", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@Notes", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("@ContractID", SqlDataType.int, Val(ContractEdit.EditValue), ParamDirection.Input, True)
        _command.AddParameter("@BranchID", SqlDataType.int, Val(BranchLookup.EditValue), ParamDirection.Input, True)
        _command.AddParameter("@Reference", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Address and email use nvarchar, unlike the other text parameters, which are varchar.
        _command.AddParameter("@Address", SqlDataType.nvarchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        _command.AddParameter("@Email", SqlDataType.nvarchar, Trim(EmailBox.Text), ParamDirection.Input, True)
        ' The machine name, the user ID and name from AppSettings, and the current time are
        ' recorded with each insert.
        _command.AddParameter("@MachineName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The entry time is formatted as the app date format followed by " HH:mm:ss" and sent to a
        ' smalldatetime parameter.
        _command.AddParameter("@EntryDate", SqlDataType.smalldatetime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _command.AddParameter("@UserName", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _command.AddParameter("@ResultCode", SqlDataType.varchar, Trim(ResultCodeBox.Text), ParamDirection.Input, True)

        _command.AddParameter("@Stevedore_from", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@Stevedore_to", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@Stevedore_PerWeight", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@Stevedore_TotalAmount", SqlDataType.float, 0, ParamDirection.Input, True)

        _command.AddParameter("@mobil_office_from", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@mobil_office_to", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@mobil_office_PerWeight", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("@mobil_office_TotalAmount", SqlDataType.float, 0, ParamDirection.Input, True)

        _command.AddParameter("@deicing_truck_from", SqlDataType.float, 0, ParamDirection.Input, True)

        _command.AddParameter("@Company", SqlDataType.varchar, CompanyLookUp.Text, ParamDirection.Input, True)
        ' Every master row saved here is tagged with the source "Invoice".
        _command.AddParameter("@Source", SqlDataType.varchar, "Invoice", ParamDirection.Input, True)

        ' The insert must finish before the steps below, because they update the row it has just
        ' stored.
        _command.ExecuteNonQuery()

        ' The result of this ExecuteScalar call becomes AmountLabel.Text, which the final UPDATE
        ' uses as its BillNo.
        _sqlText = "InvNo :" & Val(TotalLabel.Text)
        AmountLabel.Text = _command.ExecuteScalar(_sqlText)

        ' This update is keyed on TotalLabel.Text, while the last update below is keyed on
        ' AmountLabel.Text. Val turns non-numeric label text into 0, so the WHERE clause then
        ' targets BillNo 0.
        _sqlText = "UPDATE DeclarationMaster SET AddLoadPrice = " & Val(PriceTextBox2.Text) & ", Duration = " & Val(DiscountTextBox.Text) & " WHERE BillNo = " & Val(TotalLabel.Text)
        _command.ExecuteCommand(_sqlText)

        ' Builds a comma-separated list of "me_from" values, taken from the detail rows that have
        ' a declaration number.
        Dim DecName As String = ""

        For i As Integer = 0 To DetailGridView.RowCount - 1
            ' The comparison is late-bound. A Nothing cell compares equal to "", so rows without a
            ' Dec_No are skipped here and in the totals loop.
            If DetailGridView.GetRowCellValue(i, "Dec_No") <> "" Then
                If (DecName <> "") Then
                    DecName &= ", " & DetailGridView.GetRowCellValue(i, "me_from")
                Else
                    ' The first name is stored without a leading separator. For example, rows with
                    ' names "X" and "Y" give "X, Y". If the first qualifying name is empty,
                    ' DecName stays "", and the next name also gets no prefix.
                    DecName = DetailGridView.GetRowCellValue(i, "me_from")
                End If
            End If
        Next

        ' These four sums use the same Dec_No filter as the name list, so both describe the same
        ' set of rows.
        Dim total As Double = 0
        Dim totalUsd As Double = 0
        Dim totalSar As Double = 0
        Dim totalVat As Double = 0

        ' For example, two qualifying rows with totalc 100 and 50 give total = 150. Rows without a
        ' Dec_No add nothing, even if they hold amounts.
        For i As Integer = 0 To DetailGridView.RowCount - 1
            If DetailGridView.GetRowCellValue(i, "Dec_No") <> "" Then
                total += Val(DetailGridView.GetRowCellValue(i, "totalc"))
                totalUsd += Val(DetailGridView.GetRowCellValue(i, "total_amount_USD"))
                totalSar += Val(DetailGridView.GetRowCellValue(i, "total_amount_SAR"))
                totalVat += Val(DetailGridView.GetRowCellValue(i, "total_taxc"))
            End If
        Next

        ' Single quotes in DecName are doubled so that the list stays inside its SQL string
        ' literal. The numeric totals are also written as quoted text.
        _sqlText = "UPDATE DeclarationMaster SET DeclarationID = '" & Replace(DecName, "'", "''") & "', Total ='" & total & "', TotalAmount_USD ='" & totalUsd _
            & "', TotalAmount_SAR ='" & totalSar & "', TotalAmount_VAT ='" & totalVat & "' where BillNo=" & Val(AmountLabel.Text)
        ' This statement overwrites DeclarationID and the four total columns of the master row
        ' found through AmountLabel.Text.
        _command.ExecuteCommand(_sqlText)

    End Sub

End Class

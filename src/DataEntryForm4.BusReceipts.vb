' Saves a receipt and its detail lines to the database through the shared DataAdapter helper,
' reading nearly every value from form controls. SaveForm inserts the receipt header through a
' stored procedure and reads the new ReceiptId back into DateRangeLabel. It then stamps the listed
' sales invoices with that id and records which invoice numbers were selected. InsertRecord adds
' one detail line, moves its amount from the header's balance into its paid total, and rebuilds
' the matching invoice's receipt description from all lines of the receipt. RefreshGrid and
' UpdateRow take the current receipt id from DateRangeLabel, so that label must already hold it;
' an empty label gives 0 through Val.
Partial Public Class DataEntryForm4
    Inherits System.Windows.Forms.Form

    Friend ValueTextBox As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' SaveForm reads rows 0, 1 and 2 of this grid by fixed index, so it must hold at least three
    ''' rows before saving.
    ''' </summary>
    Friend GridDetail2 As New System.Windows.Forms.DataGridView
    Friend IdTextBox As New System.Windows.Forms.TextBox
    Friend RateTextBox As New System.Windows.Forms.TextBox


    ''' <summary>
    ''' Inserts the receipt header, finds the new ReceiptId, links the grid's invoices to it and
    ''' stores the selected invoice numbers; each step depends on the id read back in the step
    ''' before.
    ''' </summary>
    Public Sub SaveForm(ByVal receiptId As Integer)
        ' Every parameter added below belongs to this stored-procedure command until
        ' ExecuteNonQuery runs it, so the block must stay together and in this order.
        DataAdapter.Command("USP_tbl_ReceiptMaster_Insert", CommandKind.StoredProcedure)
        DataAdapter.Parameters("@BankID", SqlDataType.Int, Val(IdTextBox.Text), ParamDirection.Input, True)
        ' The date is sent as text formatted with the application's date format, not as a DateTime
        ' value, so the server must accept that format.
        DataAdapter.Parameters("@Date", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' Fixed values are passed here and for the other constant parameters; only the
        ' control-backed parameters change between saves.
        DataAdapter.Parameters("@CurrencyRate", SqlDataType.Int, 0, ParamDirection.Input, True)
        ' The numeric ids come from labels, and Val turns label text such as "7" into 7 and empty
        ' text into 0, so a blank label saves 0 rather than failing.
        DataAdapter.Parameters("@ChequeTypeID", SqlDataType.Int, Val(DescriptionLabel2.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@AccountCode", SqlDataType.Int, Val(CodeLabel.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@CurrencyCode", SqlDataType.Int, Val(CreatedLabel.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@CostCenter", SqlDataType.Int, Val(CategoryLabel.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@CostSiteCode", SqlDataType.Int, Val(TotalLabel.Text), ParamDirection.Input, True)
        ' String parameters are trimmed of surrounding spaces before sending.
        DataAdapter.Parameters("@ChequeNo", SqlDataType.varchar, Trim(NameBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@Remarks", SqlDataType.varchar, Trim(DiscountBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@AmountDocumentCurrency", SqlDataType.Int, 15, ParamDirection.Input, True)
        DataAdapter.Parameters("@CurrencyRate2", SqlDataType.Int, 15, ParamDirection.Input, True)

        DataAdapter.Parameters("@DiselTotal", SqlDataType.Float, Val(DescriptionTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselREF_NO", SqlDataType.Float, Val(TotalBox.Text), ParamDirection.Input, True)
        ' Each of these three parameters reads a different row of GridDetail1 (rows 0, 1, 2), so
        ' the grid needs at least three rows or the row index throws.
        DataAdapter.Parameters("@PurchaseInvoiceQty", SqlDataType.Float, Val(GridDetail1.Rows(0).Cells("colInvoiceQty").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@PurchaseInvoiceCost", SqlDataType.Float, Val(GridDetail1.Rows(1).Cells("colInvoiceCost").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@PurchaseInvoiceTotal", SqlDataType.Float, Val(GridDetail1.Rows(2).Cells("colInvoiceTotal").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@PurchaseTax", SqlDataType.Float, 0, ParamDirection.Input, True)  'tax
        DataAdapter.Parameters("@PurchaseVat", SqlDataType.Float, 0, ParamDirection.Input, True)  'vat
        DataAdapter.Parameters("@PurchaseExpensesTotal", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@PurchaseBankCharges", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@BalanceAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptEKcy_No", SqlDataType.Float, Val(LookupTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptDiselInvoiceQty", SqlDataType.Float, Val(SearchTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptDiselInvoiceCost", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptDiselInvoiceTotal", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptDiselInvoiceAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptDiselInvoiceTax", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptDiselInvoiceVat", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptExpenses_Tax", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptExpenses_Vat", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptExpensesTotal", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptNetCashAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ChequeTotal", SqlDataType.Float, Val(NoteTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ChequeCash", SqlDataType.Float, Val(AmountBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptNetChequeAmount", SqlDataType.Float, Val(ExtraTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptNetCardAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ChequeTax", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ChequeVat", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@MidRate", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptTaxTotal", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptTaxTotal2", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptTaxPercent", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatTotal", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatTotal2", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatPercent", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselQuantity", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselCost", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceivedTo", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptTaxByHand", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatByHand", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatTaxAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' These reference values come from rows 0, 1 and 2 of GridDetail2; rows 0 and 2 both read
        ' the colReference column.
        DataAdapter.Parameters("@ReceiptDiselInvoiceRefNo", SqlDataType.Float, Val(GridDetail2.Rows(0).Cells("colReference").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptExpensesRef_No", SqlDataType.Float, Val(GridDetail2.Rows(1).Cells("colExpenseReference").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptExpensesRefTotal", SqlDataType.Float, Val(GridDetail2.Rows(2).Cells("colReference").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatTaxAmount2", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatTaxAmount3", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptExpensesTotal_Amount", SqlDataType.Float, Val(ValueTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatTaxAmount4", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptVatTaxAmount5", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptExpensesTotal_Tax", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptExpensesTotal_Vat", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@Narration", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselInvoice", SqlDataType.Float, Val(CityTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselCode", SqlDataType.Float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@Depth", SqlDataType.Float, Val(DepthBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@Deduction", SqlDataType.Float, Val(TxtDeduction.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ExtraAmount1", SqlDataType.Float, Val(AddressTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ExtraAmount2", SqlDataType.Float, Val(Line1TextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ExtraAmount3", SqlDataType.Float, Val(Line2TextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@CardNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselTax", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselVat", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselNet", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@CashAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@CardAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' Company and user ids come from application settings rather than the form, tying the
        ' receipt to the logged-in session.
        DataAdapter.Parameters("@CompanyId", SqlDataType.Int, AppSettings.CompanyId, ParamDirection.Input, True)
        ' The due date picker's check box decides whether a cheque date exists; when unchecked,
        ' DBNull is sent so the column is stored as NULL.
        If DueDatePicker.Checked Then
            DataAdapter.Parameters("@ChequeDate", SqlDataType.DateTime, Format(DueDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            DataAdapter.Parameters("@ChequeDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        DataAdapter.Parameters("@LPONo", SqlDataType.varchar, Trim(FooterTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@CostSite", SqlDataType.varchar, Trim(HeaderTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@AccountCodeAmount2", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@ChequeOurref", SqlDataType.varchar, Trim(ProductTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@Visa_No", SqlDataType.Float, Val(RateTextBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@CardRef_No", SqlDataType.varchar, Trim(CustomerTextBox.Text), ParamDirection.Input, True)
        ' The lookup's EditValue is converted with Val, so an empty selection sends 0.
        DataAdapter.Parameters("@CashID", SqlDataType.Int, Val(CustomerLookup.EditValue), ParamDirection.Input, True)
        DataAdapter.Parameters("@UserId", SqlDataType.Int, AppSettings.UserId, ParamDirection.Input, True)
        DataAdapter.Parameters("@BankAndCashType", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Runs the insert; the procedure's result is not read here, so the new id is recovered by
        ' the query that follows.
        DataAdapter.ExecuteNonQuery()

        ' Takes the highest ReceiptId for the serial number shown in _countLabel, i.e. the row
        ' just inserted; if two receipts shared that serial number, the latest one wins.
        _sqlText = "select max(ReceiptId) from tbl_ReceiptMaster where ReceiptSlNo=" & Val(_countLabel.Text)
        ' The new id is kept in DateRangeLabel, which RefreshGrid, UpdateRow and the statements
        ' below read back as the current receipt id.
        DateRangeLabel.Text = CStr(DataAdapter.ExecuteScalar(_sqlText))

        ' Every row of DetailGrid is updated, selected or not, and each gets the same
        ' ReceivedAmount and BalanceAmount taken from the two text boxes.
        For i As Integer = 0 To DetailGrid.Rows.Count - 1
            _sqlText = "Update tbl_SalesInvoice Set ReceivedAmount=" & Val(PriceTextBox.Text) & ", BalanceAmount=" & Val(TotalBox.Text) & ", ReceiptId=" & Val(DateRangeLabel.Text) & " Where InvoiceId=" & Val(DetailGrid.Rows(i).Cells("colInvoiceId").Value)
            DataAdapter.ExecuteNonQuery(_sqlText)
        Next

        ' Builds a comma-separated list of invoice numbers from rows whose colSelect cell is not
        ' empty; for selected rows holding 101 and 105 the result is "101,105", and with none
        ' selected it stays empty.
        Dim InvoiceNumbers As String = ""
        For i As Integer = 0 To DetailGrid.Rows.Count - 1
            If DetailGrid.Rows(i).Cells("colSelect").Value <> "" Then
                ' The first match starts the list so no leading comma is written.
                If InvoiceNumbers = "" Then
                    InvoiceNumbers = CStr(DetailGrid.Rows(i).Cells("colInvoiceNo").Value)
                Else
                    InvoiceNumbers = CStr(InvoiceNumbers & "," & DetailGrid.Rows(i).Cells("colInvoiceNo").Value)
                End If
            End If
        Next

        ' The list is passed through QuoteSqlText before being placed inside the quoted literal,
        ' and the receipt is found by the id read back above.
        _sqlText = "Update tbl_ReceiptMaster Set InvoiceNumbers='" & QuoteSqlText(InvoiceNumbers) & "' Where ReceiptId=" & Val(DateRangeLabel.Text)
        DataAdapter.ExecuteNonQuery(_sqlText)
    End Sub

    ''' <summary>
    ''' Adds one detail line to receipt recordId, updates the header's paid and balance totals and
    ''' rewrites the linked invoice's description; serialNumber and parentId narrow the
    ''' sales-controller and invoice lookups.
    ''' </summary>
    Public Sub InsertRecord(ByVal recordId As Integer, ByVal parentId As Integer, ByVal reference As String, ByVal serialNumber As String, ByVal remarks As String)

        ' The selected combo index is used as a row index into SourceData's first table, so the
        ' combo's items must stay in the same order as that table.
        Dim Particular As Object = SourceData.Tables(0).Rows(_typeComboBox.SelectedIndex)("ParticularType")
        Dim BusCode As Integer = 0
        Dim SerialNo As Integer = 0
        Dim SalesDcNo As Integer = 0
        ' Particular types 4, 12 and 32 look up the code in tbl_BusMaster by bus number, type 13
        ' looks it up in tbl_SalesController by DC number, and any other type leaves BusCode,
        ' SerialNo and SalesDcNo at 0.
        If Particular = 4 OrElse Particular = 12 OrElse Particular = 32 Then
            _sqlText = "select * from tbl_BusMaster where BusNumber=" & _typeComboBox.SelectedValue
            BusCode = CInt(DataAdapter.ExecuteScalar(_sqlText))
            ' CInt throws if TotalLabel holds text that is not numeric.
            SerialNo = CInt(TotalLabel.Text)
            SalesDcNo = CInt(_typeComboBox.SelectedValue)
        ElseIf Particular = 13 Then
            _sqlText = "select * from tbl_SalesController where DcNumber=" & _typeComboBox.SelectedValue
            BusCode = CInt(DataAdapter.ExecuteScalar(_sqlText))
            SerialNo = CInt(TotalLabel.Text)
            SalesDcNo = CInt(_typeComboBox.SelectedValue)
        End If

        Dim DcCode As Integer = 0
        ' The DC code is found from the bus code chosen above plus serialNumber; Val reads leading
        ' digits, so "12A" is treated as 12 and non-numeric text as 0.
        _sqlText = "select * from tbl_SalesController where BusNumber=" & BusCode & " and SalesSerialNumber=" & Val(serialNumber)
        DcCode = CInt(DataAdapter.ExecuteScalar(_sqlText))

        ' Runs before the trip lookup so that lookup sees whatever InsertSecondary writes for this
        ' bus and DC code.
        InsertSecondary(BusCode, SerialNo, SalesDcNo, DcCode, recordId, remarks)

        ' The trip is matched on bus, DC code, company, and also on this machine's name and the
        ' current user name, so only that session's trip rows can match.
        _sqlText = "select TripId from tbl_TripMaster where BusCode=" & BusCode & " and DcCode=" & DcCode & " and CompanyId=" & AppSettings.CompanyId & " and ComputerName='" & QuoteSqlText(My.Computer.Name) & "' and UserName='" & QuoteSqlText(CStr(AppSettings.UserName)) & "'"
        Dim TripId As Integer = CInt(DataAdapter.ExecuteScalar(_sqlText))

        ' A fresh stored-procedure command replaces the previous one; a ReceiptDetailId of 0 is
        ' passed for the new line.
        DataAdapter.Command("USP_tbl_ReceiptDetails_Insert", CommandKind.StoredProcedure)
        DataAdapter.Parameters("@ReceiptDetailId", SqlDataType.Int, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ReceiptId", SqlDataType.Int, recordId, ParamDirection.Input, True)
        DataAdapter.Parameters("@TripId", SqlDataType.Int, TripId, ParamDirection.Input, True)
        DataAdapter.Parameters("@BusCode", SqlDataType.Int, BusCode, ParamDirection.Input, True)
        DataAdapter.Parameters("@ParticularId", SqlDataType.Int, 0, ParamDirection.Input, True)
        ' The line amount comes from QuantityBox and is reused unchanged in the header update
        ' below, so both see the same number.
        DataAdapter.Parameters("@Amount", SqlDataType.Float, Val(QuantityBox.Text), ParamDirection.Input, True)
        DataAdapter.Parameters("@Status", SqlDataType.Int, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@Type", SqlDataType.varchar, "Receipt", ParamDirection.Input, True)
        DataAdapter.Parameters("@Remarks", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.ExecuteNonQuery()

        ' Moves the line amount from balance to paid in one statement; with PaidAmount 1000,
        ' BalanceAmount 500 and an amount of 250, the row becomes 1250 and 250.
        _sqlText = "Update tbl_ReceiptMaster Set PaidAmount=PaidAmount+" & Val(QuantityBox.Text) & ", BalanceAmount=BalanceAmount-" & Val(QuantityBox.Text) & " Where ReceiptId=" & recordId
        DataAdapter.ExecuteNonQuery(_sqlText)

        ' The invoice is matched on the selected DC number, the parentId serial number and this
        ' receipt, so it must already carry ReceiptId, which SaveForm sets.
        _sqlText = "select InvoiceId from tbl_SalesInvoice where DcNumber=" & _typeComboBox.SelectedValue & " and SerialNo=" & parentId & " and ReceiptId=" & recordId
        Dim InvoiceId As Integer = CInt(DataAdapter.ExecuteScalar(_sqlText))

        Dim ReceiptText As String = ""
        Dim Details As DataSet = New DataSet
        ' All lines of the receipt, including the one just inserted, are read ordered by
        ' ReceiptDetailId so the description lists them in insertion order.
        _sqlText = "select * from tbl_ReceiptDetails where ReceiptId=" & recordId & " order by ReceiptDetailId"
        DataAdapter.FillDataSet(_sqlText, Details)
        For i As Integer = 0 To Details.Tables(0).Rows.Count - 1
            ' The first line is labelled by its TaxAmount and the later lines by their VatAmount,
            ' each branch reading its own set of columns.
            If i = 0 Then
                If Details.Tables(0).Rows(i)("TaxAmount") = 0 Then
                    ' A first line with Particular "Fare", Amount 100 and TaxAmount 0 yields "Fare
                    ' : 100 (No Tax)".
                    ReceiptText = CStr(Details.Tables(0).Rows(i)("Particular") & " : " & Details.Tables(0).Rows(i)("Amount") & " (No Tax)")
                Else
                    ReceiptText = CStr(Details.Tables(0).Rows(i)("ParticularName") & " : " & Details.Tables(0).Rows(i)("Amount") & " (Tax " & Details.Tables(0).Rows(i)("TaxValue") & ")")
                End If
            Else
                If Details.Tables(0).Rows(i)("VatAmount") = 0 Then
                    ' Later lines are appended after ", "; a second line with ParticularName
                    ' "Toll", NetAmount 20 and VatAmount 0 turns the text above into "Fare : 100
                    ' (No Tax), Toll : 20 (No Vat)".
                    ReceiptText = CStr(ReceiptText & ", " & Details.Tables(0).Rows(i)("ParticularName") & " : " & Details.Tables(0).Rows(i)("NetAmount") & " (No Vat)")
                Else
                    ReceiptText = CStr(ReceiptText & ", " & Details.Tables(0).Rows(i)("Description") & " : " & Details.Tables(0).Rows(i)("GrossAmount") & " (Vat " & Details.Tables(0).Rows(i)("VatValue") & ")")
                End If
            End If
        Next

        ' The whole description is rewritten on every call rather than appended, so it always
        ' reflects every current line of the receipt.
        _sqlText = "Update tbl_SalesInvoice Set ReceiptDescription='" & QuoteSqlText(ReceiptText) & "' Where InvoiceId=" & InvoiceId
        DataAdapter.ExecuteNonQuery(_sqlText)
    End Sub

    ''' <summary>
    ''' Reloads through SaveRecord using the receipt id SaveForm left in DateRangeLabel; Val then
    ''' CInt turns an empty label into 0.
    ''' </summary>
    Public Sub RefreshGrid()
        SaveRecord(CInt(Val(DateRangeLabel.Text)))
    End Sub

    ''' <summary>
    ''' Sends one DetailGrid row to the detail update procedure; the row is identified by
    ''' colDetailId and the receipt by the id in DateRangeLabel.
    ''' </summary>
    Public Sub UpdateRow(ByVal rowIndex As Integer)
        DataAdapter.Command("USP_tbl_ReceiptDetails_Update", CommandKind.StoredProcedure)
        DataAdapter.Parameters("@ReceiptId", SqlDataType.Int, Val(DateRangeLabel.Text), ParamDirection.Input, True)
        ' Text cells are converted with CStr and trimmed, so an empty cell is sent as an empty
        ' string.
        DataAdapter.Parameters("@ParticularName", SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells("colParticular").Value)), ParamDirection.Input, True)
        DataAdapter.Parameters("@Amount", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colAmount").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@Description", SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells("colDescription").Value)), ParamDirection.Input, True)
        DataAdapter.Parameters("@Qty", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colQty").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@Rate", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colRate").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@Tax", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colTax").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@Vat", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colVat").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@Total", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colTotal").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@Discount", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colDiscount").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@NetAmount", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colNetAmount").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@RefNo", SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells("colRefNo").Value)), ParamDirection.Input, True)
        DataAdapter.Parameters("@LpoNo", SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells("colLpoNo").Value)), ParamDirection.Input, True)
        ' IIf evaluates both branches before choosing; only a cell value of Nothing becomes
        ' DBNull, and any other value, including DBNull already in the cell, is passed as is.
        DataAdapter.Parameters("@InvoiceDate", SqlDataType.DateTime, IIf(DetailGrid.Rows(rowIndex).Cells("colInvoiceDate").Value Is Nothing, DBNull.Value, DetailGrid.Rows(rowIndex).Cells("colInvoiceDate").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@BlNo", SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells("colBlNo").Value)), ParamDirection.Input, True)
        DataAdapter.Parameters("@LpoDate", SqlDataType.DateTime, IIf(DetailGrid.Rows(rowIndex).Cells("colLpoDate").Value Is Nothing, DBNull.Value, DetailGrid.Rows(rowIndex).Cells("colLpoDate").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@VesselName", SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells("colVesselName").Value)), ParamDirection.Input, True)
        ' The card, currency, tax, expense, cash and diesel fields below are always sent as empty
        ' or zero, so this update does not carry those values from the grid.
        DataAdapter.Parameters("@CardNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.Parameters("@CardEmbassy", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.Parameters("@Visa_No", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.Parameters("@MidRate", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.Parameters("@DocumentCurrency", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.Parameters("@TaxAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@VatAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@TaxPercent", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@VatPercent", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ExpensesAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ExpensesTax", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ExpensesVat", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@ExpensesTotal", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@CashAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@CardAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' The cheque date is always cleared to NULL by this update.
        DataAdapter.Parameters("@ChequeDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        DataAdapter.Parameters("@ChequeTypeId", SqlDataType.Int, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselQuantity", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselCost", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@DieselTotal", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@BalanceAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@PaidAmount", SqlDataType.Float, 0, ParamDirection.Input, True)
        DataAdapter.Parameters("@Narration", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.Parameters("@Narration2", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Bus code and serial number are read from the row's own cells, not from the combo
        ' selection that InsertRecord uses.
        DataAdapter.Parameters("@BusCode", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colBusCode").Value), ParamDirection.Input, True)
        DataAdapter.Parameters("@SerialNo", SqlDataType.Float, Val(DetailGrid.Rows(rowIndex).Cells("colSerialNo").Value), ParamDirection.Input, True)
        ' This id picks which stored line is updated; Val turns a blank colDetailId into 0.
        DataAdapter.Parameters("@ReceiptDetailId", SqlDataType.Int, Val(DetailGrid.Rows(rowIndex).Cells("colDetailId").Value), ParamDirection.Input, True)
        DataAdapter.ExecuteNonQuery()
    End Sub

End Class

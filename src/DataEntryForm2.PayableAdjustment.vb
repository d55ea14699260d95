' Saves a payable adjustment from this form and then posts any follow-up entries that the entered
' amounts call for. SaveDocument sends the form's controls and cached amount fields to one header
' stored procedure. It then reads back the highest header number into ReferenceLabel, stamps the
' grid's detail rows with that number, and calls PostAdjustments. PostAdjustments,
' InsertMovementLine and InsertHeader read the header number back from ReferenceLabel, so
' SaveDocument must run first. All methods share the single _dataAccess object and the _sqlText
' buffer: each stored-procedure call follows the order SetCommand, then AddParameter calls, then
' ExecuteCommand, while ad hoc SQL goes through ExecuteScalar or ExecuteNonQuery.
Partial Public Class DataEntryForm2
    Inherits Form

    ''' <summary>
    ''' One data-access object serves every query and procedure call in this class. Calls on it are
    ''' strictly sequential: a command is set, filled with parameters and executed before the next
    ''' one starts.
    ''' </summary>
    Private _dataAccess As New DataAccess3
    Private _referenceNo As Integer
    Private _headerId As Integer
    Private _exchangeRate As Double
    ''' <summary>
    ''' Together with the two fields below, it is passed through Val into the three PIT_ tax
    ''' parameters of the header procedure.
    ''' </summary>
    Private _taxBaseAmount As Double
    Private _purchaseTaxAmount As Double
    Private _tempTaxAmount As Double
    ''' <summary>
    ''' This field and the next two fill the February mutation, VAT and non-VAT slots of the header
    ''' procedure.
    ''' </summary>
    Private _mutationAmount As Double
    Private _nonVatAmount As Double
    Private _vatAmount As Double
    ''' <summary>
    ''' This field and the next two fill the January total, tax and net slots. All other month slots
    ''' receive fixed zeros or control values.
    ''' </summary>
    Private _totalAmount As Double
    Private _taxAmount As Double
    Private _netAmount As Double
    Friend ValueTextBox As New System.Windows.Forms.TextBox
    Friend DetailsTextBox2 As New System.Windows.Forms.TextBox
    Friend DifferenceTextBox As New System.Windows.Forms.TextBox

    ''' <summary>
    ''' Builds and executes the header procedure call and then resolves the new header number. Next
    ''' it updates every linked grid row with that number and its position, writes the joined sr_id
    ''' list to those rows, and finally runs PostAdjustments. Each step depends on the
    ''' ReferenceLabel value set in the step before it.
    ''' </summary>
    Public Sub SaveDocument()
        With _dataAccess
            ' Every parameter is passed as an input, and most month slots are sent as literal
            ' zeros, so the procedure receives a full fixed-size argument list on every save.
            .SetCommand("spTmPitclassHead", CommandKind.StoredProcedure)
            ' The header id comes from the parsed text of AmountTextBox and not from any field.
            .AddParameter("@ContraBkId", SqlDataType.int, ParseNumber(GetControlText(AmountTextBox)), ParamDirection.Input, True)
            ' The date is turned into text with AppSettings.DateFormat and then sent as a DateTime
            ' parameter, so the server must be able to parse that format.
            .AddParameter("@TglKontrabukHutangSupplier", SqlDataType.DateTime, FormatValue(GetPickerValue(_datePicker), AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@PIT_Basic", SqlDataType.int, 0, ParamDirection.Input, True)
            ' Lookup edit values are copied through GetObjectCopy before they are added as
            ' parameters. The same pattern is used for every lookup below.
            .AddParameter("@DaftarOrgnId", SqlDataType.int, GetObjectCopy(GetEditValue(CustomerLookUp)), ParamDirection.Input, True)
            .AddParameter("@PerioId", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@CurrId", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@ClassofVendorId", SqlDataType.int, GetObjectCopy(GetEditValue(DetailsLookUp)), ParamDirection.Input, True)
            .AddParameter("@KontrabukNo", SqlDataType.int, ParseObjectNumber(GetObjectCopy(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)
            ' Both column reads pass an empty column name to GetLookUpColumnValue.
            .AddParameter("@JenisTransaksi", SqlDataType.varchar, GetObjectCopy(GetLookUpColumnValue(ItemLookUp, "")), ParamDirection.Input, True)
            .AddParameter("@DaftarOrgn", SqlDataType.varchar, GetObjectCopy(GetLookUpColumnValue(DetailsLookUp, "")), ParamDirection.Input, True)
            .AddParameter("@Bulan", SqlDataType.int, 15, ParamDirection.Input, True)
            .AddParameter("@Tahu", SqlDataType.int, 15, ParamDirection.Input, True)
            .AddParameter("@CurrRate", SqlDataType.float, _exchangeRate, ParamDirection.Input, True)
            ' The same ValueTextBox number also appears below in @AprNetVp, @SepNetVp and
            ' @OktVpVat.
            .AddParameter("@ThnPitClass", SqlDataType.float, ParseNumber(GetControlText(ValueTextBox)), ParamDirection.Input, True)
            .AddParameter("@JanMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JanVpVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JanVpNonVat", SqlDataType.float, 0, ParamDirection.Input, True)
            ' January net, tax and total come from the cached fields, while February mutation, VAT
            ' and non-VAT come from the next three fields.
            .AddParameter("@JanNetVp", SqlDataType.float, _netAmount, ParamDirection.Input, True)
            .AddParameter("@JanPpn", SqlDataType.float, _taxAmount, ParamDirection.Input, True)
            .AddParameter("@JanTotal", SqlDataType.float, _totalAmount, ParamDirection.Input, True)
            .AddParameter("@FebMutasi", SqlDataType.float, _mutationAmount, ParamDirection.Input, True)
            .AddParameter("@FebVpVat", SqlDataType.float, _vatAmount, ParamDirection.Input, True)
            .AddParameter("@FebVpNonVat", SqlDataType.float, _nonVatAmount, ParamDirection.Input, True)
            .AddParameter("@FebNetVp", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@FebPpn", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@FebTotal", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MarMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MarVpVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MarVpNonVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MarNetVp", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MarPpn", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MarTotal", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AprMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AprVpVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AprVpNonVat", SqlDataType.float, _exchangeRate, ParamDirection.Input, True)
            .AddParameter("@AprNetVp", SqlDataType.float, ParseNumber(GetControlText(ValueTextBox)), ParamDirection.Input, True)
            .AddParameter("@AprPpn", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AprTotal", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MeiMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MeiVpVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MeiVpNonVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MeiNetVp", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MeiPpn", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MeiTotal", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JunMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JunVpVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JunVpNonVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JunNetVp", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JunPpn", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JunTotal", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JulMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JulVpVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JulVpNonVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JulNetVp", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JulPpn", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@JulTotal", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AguMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AguVpVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AguVpNonVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AguNetVp", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AguPpn", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@AguTotal", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SepMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SepVpVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SepVpNonVat", SqlDataType.float, ParseObjectNumber(_exchangeRate), ParamDirection.Input, True)
            .AddParameter("@SepNetVp", SqlDataType.float, ParseNumber(GetControlText(ValueTextBox)), ParamDirection.Input, True)
            .AddParameter("@SepPpn", SqlDataType.float, 0, ParamDirection.Input, True)
            ' @SepTotal carries the same difference amount that PostAdjustments later tests for
            ' sign.
            .AddParameter("@SepTotal", SqlDataType.float, ParseNumber(GetControlText(DifferenceTextBox)), ParamDirection.Input, True)
            .AddParameter("@OktMutasi", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@OktVpVat", SqlDataType.float, ParseNumber(GetControlText(ValueTextBox)), ParamDirection.Input, True)
            .AddParameter("@OktVpNonVat", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@PphKdPerkPPN", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@PphTotalPPN", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@HutangTotalPPN", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@HutangDebetPersen", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@HutangDebetPersen1", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@HutangTotalBurden", SqlDataType.float, 0, ParamDirection.Input, True)
            ' @Adjustment carries the company id. InsertMovementLine later finds header rows by
            ' filtering TmPtClassHead on Adjustment equal to this same company id.
            .AddParameter("@Adjustment", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
            ' This date comes from DeliveryDatePicker, the same picker that InsertMovementLine and
            ' InsertHeader use for their own dates.
            .AddParameter("@TglAdjustment", SqlDataType.DateTime, FormatValue(GetPickerValue(DeliveryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@InvoiceNumber", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@VendorCode", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@VendorName", SqlDataType.varchar, TrimString(GetControlText(AddressBox)), ParamDirection.Input, True)
            .AddParameter("@KodePerkiraan", SqlDataType.varchar, TrimString(GetControlText(CityBox)), ParamDirection.Input, True)
            .AddParameter("@Jumlah", SqlDataType.float, ParseNumber(GetControlText(NameTextBox)), ParamDirection.Input, True)
            .AddParameter("@Keterangan", SqlDataType.varchar, TrimString(GetControlText(CodeTextBox)), ParamDirection.Input, True)
            ' The supplier lookup value is sent as an integer under the name @TotalRp.
            .AddParameter("@TotalRp", SqlDataType.int, ParseObjectNumber(GetObjectCopy(GetEditValue(SupplierLookUp))), ParamDirection.Input, True)
            .AddParameter("@Status", SqlDataType.int, GetObjectCopy(GetEditValue(ItemLookUp)), ParamDirection.Input, True)
            .AddParameter("@CreatedBy", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@Module", SqlDataType.nvarchar, "", ParamDirection.Input, True)
            .AddParameter("@KursPajak", SqlDataType.nvarchar, TrimString(GetControlText(ExpiryTextBox)), ParamDirection.Input, True)
            .AddParameter("@UserName", SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
            ' The timestamp is built by formatting the current time with DateFormat followed by "
            ' hh:mm:ss".
            .AddParameter("@UserDate", SqlDataType.DateTime, DateTime.Now.ToString(ConcatTwoStrings(AppSettings.DateFormat, " hh:mm:ss")), ParamDirection.Input, True)
            .AddParameter("@ComputerName", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
            .AddParameter("@KodeMataUang", SqlDataType.varchar, Trim(ItemLookUp.Text), ParamDirection.Input, True)
            ' Val reads only the leading numeric part of its input and yields 0 for empty or
            ' non-numeric text. For example, "1,500" gives 1, "12abc" gives 12 and "" gives 0. The
            ' parameters from here to @PphKdPerkPPH depend on this.
            .AddParameter("@PIT_Temp_Pajak_PPh", SqlDataType.float, Val(_tempTaxAmount), ParamDirection.Input, True)
            .AddParameter("@PIT_Dasar_Tgh_Pajak", SqlDataType.float, Val(_taxBaseAmount), ParamDirection.Input, True)
            .AddParameter("@PIT_Pajak_PIU_Pembelian", SqlDataType.float, Val(_purchaseTaxAmount), ParamDirection.Input, True)
            .AddParameter("@PIT_RDC", SqlDataType.float, Val(DetailsTextBox3.Text), ParamDirection.Input, True)
            .AddParameter("@PIT_Redo", SqlDataType.float, Val(DetailsTextBox2.Text), ParamDirection.Input, True)
            .AddParameter("@PIT_UV", SqlDataType.float, Val(ContactTextBox.Text), ParamDirection.Input, True)
            .AddParameter("@PIT_Selisih_PPN", SqlDataType.float, Val(DetailsTextBox1.Text), ParamDirection.Input, True)
            .AddParameter("@PphKdPerkUpah", SqlDataType.float, Val(DetailsTextBox4.Text), ParamDirection.Input, True)
            .AddParameter("@PphKdPerkPPH", SqlDataType.float, Val(DetailsTextBox5.Text), ParamDirection.Input, True)
            ' The withholding type is always sent as the fixed text "Gross".
            .AddParameter("@PIT_Tipe_BUPot", SqlDataType.varchar, "Gross", ParamDirection.Input, True)
            .AddParameter("@PIT_Cancelation_Code", SqlDataType.float, Val(ExtraTextBox.Text), ParamDirection.Input, True)
            ' Only after this executes does the new header row exist, and the MAX query below
            ' depends on that.
            .ExecuteCommand()
        End With
        ' Finds the highest KontrabukNo among headers whose PimCatatan equals CategoryLabel's
        ' number, and Val turns an empty label into 0. That number is shown in ReferenceLabel, and
        ' the rest of the save reads it from there.
        _sqlText = "SELECT MAX(TmPtClassHead.KontrabukNo) FROM TmPtClassHead WHERE PimCatatan =" & Val(CategoryLabel.Text)
        ReferenceLabel.Text = _dataAccess.ExecuteScalar(_sqlText)
        Dim ib As Integer
        Dim noref As String
        ' Only rows whose adjustment_detail_id is greater than zero are linked. ValueIT stores the
        ' 1-based grid position, so the row at index 0 gets '1' and index 4 gets '5'.
        For ib = 0 To DetailsGridView.RowCount - 1
            If DetailsGridView.GetRowCellValue(ib, "adjustment_detail_id") > 0 Then
                ' The lookup value is passed through QuoteText so that an embedded single quote is
                ' doubled inside the SQL literal.
                _sqlText = "UPDATE PITIClass SET KontrabukNo='" & Val(ReferenceLabel.Text) & "',No_Reff='" & QuoteText(DetailsLookUp.EditValue) _
                & "',JenisTransaksi='" & AppSettings.BranchCode & "'," _
                & "ValueIT='" & ib + 1 & "" _
                & "' WHERE ContraBkId=" & Val(DetailsGridView.GetRowCellValue(ib, "adjustment_detail_id"))
                _dataAccess.ExecuteNonQuery(_sqlText)
            End If
        Next ib

        ' The list starts empty so that the first non-blank sr_id is added without a leading
        ' comma. For example, rows "A", blank and "B" give "A,B".
        noref = ""
        For ib = 0 To DetailsGridView.RowCount - 1
            ' Convert.ToString turns a null cell into an empty string, so null and blank sr_id
            ' cells are both skipped.
            If Convert.ToString(DetailsGridView.GetRowCellValue(ib, "sr_id")) <> "" Then
                If noref <> "" Then
                    noref = noref & "," & DetailsGridView.GetRowCellValue(ib, "sr_id")
                Else
                    noref = DetailsGridView.GetRowCellValue(ib, "sr_id")
                End If
            End If
        Next ib
        ' The joined list is written to the detail rows linked above to the new header number.
        _sqlText = "UPDATE PITIClass SET SjJo='" & QuoteText(noref) & "' WHERE KontrabukNo='" & Val(ReferenceLabel.Text) & "'"
        _dataAccess.ExecuteNonQuery(_sqlText)

        ' Posting runs last because it reads the header number just written to ReferenceLabel.
        PostAdjustments()
    End Sub

    ''' <summary>
    ''' Runs up to four posting steps in sequence. A movement line is posted when the difference is
    ''' above zero or below zero, so zero posts nothing. Next, either a mutation header is inserted
    ''' when the box is unchecked, or a sale is inserted when it is checked and the value is
    ''' positive. Last, a further header is saved when the extra amount is positive. Each branch
    ''' shows its own information message.
    ''' </summary>
    Public Sub PostAdjustments()
        If ParseNumber(GetControlText(DifferenceTextBox)) > 0 Then
            ' The header number is ReferenceLabel's number passed through RoundNumber and CInt.
            ' The account id comes the same way from ItemLookUp's edit value.
            InsertMovementLine(CInt(RoundNumber(ParseNumber(GetControlText(ReferenceLabel)))), _referenceNo, AppSettings.PeriodMonth, CInt(RoundNumber(ParseObjectNumber(GetObjectCopy(GetEditValue(ItemLookUp))))), ParseNumber(GetControlText(DifferenceTextBox)))
            ShowMessage(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects("Data Transaksi Adjusment Hutang to Vendor : ' ", GetLookUpColumnValue(ItemLookUp, "")), " - "), " ' "), "selisih Nilai WriteOff nya sebesar "), ParseNumber(GetControlText(DifferenceTextBox))), MsgBoxStyle.Information, Nothing)
        End If

        If ParseNumber(GetControlText(DifferenceTextBox)) < 0 Then
            ' A negative difference is posted as its absolute value, so -250 posts 250.
            InsertMovementLine(CInt(RoundNumber(ParseNumber(GetControlText(ReferenceLabel)))), _referenceNo, AppSettings.PeriodMonth, CInt(RoundNumber(ParseObjectNumber(GetObjectCopy(GetEditValue(ItemLookUp))))), AbsoluteValue(ParseNumber(GetControlText(DifferenceTextBox))))
            ' This message uses the same pieces as the positive branch in a different order and
            ' shows the absolute amount.
            ShowMessage(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(GetLookUpColumnValue(ItemLookUp, ""), " - "), " ' "), "Data Transaksi Adjusment Hutang to Vendor"), " : "), "selisih Nilai WriteOff nya sebesar "), AbsoluteValue(ParseNumber(GetControlText(DifferenceTextBox)))), MsgBoxStyle.Information, Nothing)
        End If

        ' When the box is unchecked, InsertHeader runs no matter what ValueTextBox holds. The sale
        ' path below runs only when the box is checked and the value is above zero.
        If Not IsChecked(ActiveCheckBox) Then
            InsertHeader()
        ElseIf ParseNumber(GetControlText(ValueTextBox)) > 0 Then
            ' Takes the highest ContraBkId in PimI whose Adjustment equals the period id.
            _sqlText = ConcatTwoStrings("Select max(ContraBkId) from PimI where Adjustment=", IntToString(AppSettings.PeriodId))
            Dim saleId As Integer = ObjectToInt(_dataAccess.ExecuteScalar(_sqlText))
            Dim lastId As Integer = 0
            ' Checks whether that same id exists in pitiClass with a date between the period's
            ' start and end. The dates are formatted with SqlDateFormat and compared by BETWEEN,
            ' which includes both ends.
            _sqlText = ConcatStrings(New String() {"Select max(ContraBkId) from pitiClass where ContraBkId='", IntToString(saleId), "' and TglKontrabukHutangSupplier between '", FormatValue(AppSettings.PeriodStart, AppSettings.SqlDateFormat), "' and '", FormatValue(AppSettings.PeriodEnd, AppSettings.SqlDateFormat), "'"})
            lastId = ObjectToInt(_dataAccess.ExecuteScalar(_sqlText))
            ' The sale receives the period year and id, both looked-up ids, the header number from
            ' ReferenceLabel, the delivery date text and the ValueTextBox amount.
            InsertSale(saleId, AppSettings.PeriodYear, AppSettings.PeriodId, lastId, CInt(RoundNumber(ParseNumber(GetControlText(ReferenceLabel)))), GetControlText(DeliveryDatePicker), ParseNumber(GetControlText(ValueTextBox)))
            ShowMessage(ConcatTwoStrings("Data Transaksi pph Temp Valuenya sebesar ", NumberToString(ParseNumber(GetControlText(ValueTextBox)))), MsgBoxStyle.Information, Nothing)
        End If

        ' This step does not depend on the branches above. It runs whenever ExtraTextBox parses to
        ' a positive number.
        If ParseNumber(GetControlText(ExtraTextBox)) > 0 Then
            ' Takes the highest header number whose Adjustment equals the period id.
            _sqlText = ConcatTwoStrings("Select max(KontrabukNo) from TmPtClassHead where Adjustment=", IntToString(AppSettings.PeriodId))
            Dim headerNo As Integer = ObjectToInt(_dataAccess.ExecuteScalar(_sqlText))
            Dim dateFilter As String = ""
            dateFilter = ConcatStrings(New String() {"TglKontrabukHutangSupplier between '", FormatValue(AppSettings.PeriodStart, AppSettings.SqlDateFormat), "' and '", FormatValue(AppSettings.PeriodEnd, AppSettings.SqlDateFormat), "'"})
            Dim lastHeaderId As Integer = 0
            ' Looks for the highest pitiClass id under that header number inside the period dates
            ' and for this company. The date filter string built above is inserted into the middle
            ' of the query.
            _sqlText = ConcatStrings(New String() {"Select max(ContraBkId) from pitiClass where KontrabukNo='", IntToString(headerNo), "' and ", dateFilter, " and Adjustment=", IntToString(AppSettings.CompanyId)})
            lastHeaderId = ObjectToInt(_dataAccess.ExecuteScalar(_sqlText))
            ' Saves the header with the period id and month, the two looked-up numbers, the header
            ' number from ReferenceLabel and the delivery date text.
            SaveHeader(headerNo, AppSettings.PeriodId, AppSettings.PeriodMonth, lastHeaderId, CInt(RoundNumber(ParseNumber(GetControlText(ReferenceLabel)))), GetControlText(DeliveryDatePicker))
            ShowMessage(ConcatTwoStrings("Data Transaksi Pph Prossement ", NumberToString(ParseNumber(GetControlText(ExtraTextBox)))), MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Finds the highest header number for referenceNo inside the current period and company, and
    ''' then calls spTmPitiClassHead with that number and headerNo. The single amount argument is
    ''' written into three amount parameters, and callers pass it as a positive value.
    ''' </summary>
    Public Sub InsertMovementLine(ByVal headerNo As Integer, ByVal referenceNo As Integer, ByVal periodMonth As Integer, ByVal accountId As Integer, ByVal amount As Double)
        Dim indekno2 As Integer = 0
        ' The period bounds here use the fixed pattern yyyy/MM/dd, while PostAdjustments formats
        ' its bounds with SqlDateFormat.
        _sqlText = ConcatStrings(New String() {"Select max(KontrabukNo) from TmPtClassHead where PimCatatan='", IntToString(referenceNo), "' and TglKontrabukHutangSupplier between '", FormatValue(AppSettings.PeriodStart, "yyyy/MM/dd"), "' and '", FormatValue(AppSettings.PeriodEnd, "yyyy/MM/dd"), "' and Adjustment=", IntToString(AppSettings.CompanyId)})
        ' The lookup runs before SetCommand, so the procedure's parameter list is built without
        ' any other command in between.
        indekno2 = ObjectToInt(_dataAccess.ExecuteScalar(_sqlText))
        With _dataAccess
            .SetCommand("spTmPitiClassHead", CommandKind.StoredProcedure)
            .AddParameter("@TglKontrabukHutangSupplier", SqlDataType.DateTime, FormatValue(GetPickerValue(DeliveryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@TglPit", SqlDataType.DateTime, FormatValue(GetPickerValue(DeliveryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@DaftarOrgnId", SqlDataType.int, referenceNo, ParamDirection.Input, True)
            .AddParameter("@KontrabukNo", SqlDataType.int, indekno2, ParamDirection.Input, True)
            .AddParameter("@PitClassHeadId", SqlDataType.int, headerNo, ParamDirection.Input, True)
            ' The same amount goes to @PIT_Basic, @PITI_Basic and @PIT_Bruto. For example, a
            ' difference of -250 arrives here as 250 and fills all three.
            .AddParameter("@PIT_Basic", SqlDataType.float, amount, ParamDirection.Input, True)
            ' The month number is sent in the @JenisTransaksi slot, and the account id below goes
            ' in @CurrId.
            .AddParameter("@JenisTransaksi", SqlDataType.int, periodMonth, ParamDirection.Input, True)
            .AddParameter("@PITI_Basic", SqlDataType.float, amount, ParamDirection.Input, True)
            .AddParameter("@CurrId", SqlDataType.int, accountId, ParamDirection.Input, True)
            .AddParameter("@PIT_Bruto", SqlDataType.float, amount, ParamDirection.Input, True)
            ' The description joins the item text, the trimmed amount text and the customer text
            ' with " - ". For example, "X", "100" and "Y" give "X - 100 - Y".
            .AddParameter("@Keterangan", SqlDataType.varchar, ConcatStrings(New String() {GetControlText(ItemLookUp), " - ", TrimString(GetControlText(AmountTextBox)), " - ", GetControlText(CustomerLookUp)}), ParamDirection.Input, True)
            .AddParameter("@CreatedBy", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' @PlatNo joins the item and amount texts with no separator. For example, "X" and
            ' "100" give "X100".
            .AddParameter("@PlatNo", SqlDataType.varchar, ConcatTwoStrings(GetControlText(ItemLookUp), GetControlText(AmountTextBox)), ParamDirection.Input, True)
            .AddParameter("@DaftarOrgnIdNagara1", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@DaftarOrgnIdGastronimi1", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@UserName", SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
            .AddParameter("@UserDate", SqlDataType.DateTime, DateTime.Now.ToString(ConcatTwoStrings(AppSettings.DateFormat, " hh:mm:ss")), ParamDirection.Input, True)
            .AddParameter("@ComputerName", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
            .AddParameter("@LastUpdateDate", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@LastUpdateBy", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@Adjusment", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
            .AddParameter("@BankAccountBrtl", SqlDataType.varchar, "", ParamDirection.Input, True)
            .ExecuteCommand()
        End With
    End Sub

    ''' <summary>
    ''' Looks up the highest PimiClass id matching _headerId within the period and company, and then
    ''' posts a mutation header through spTmMutasiClassHead. The ValueTextBox amount fills the
    ''' debit, debit-account and amount parameters.
    ''' </summary>
    Public Sub InsertHeader()
        Dim usaha3 As String = ""
        ' The period filter uses yyyy/MM/dd bounds, and BETWEEN includes both ends.
        usaha3 = ConcatStrings(New String() {"TglKontrabukHutangSupplier between '", FormatValue(AppSettings.PeriodStart, "yyyy/MM/dd"), "' and '", FormatValue(AppSettings.PeriodEnd, "yyyy/MM/dd"), "'"})
        Dim bulandua As Integer = 0
        _sqlText = ConcatStrings(New String() {"Select max(ContraBkId) from PimiClass where ContraBkId='", IntToString(_headerId), "' and ", usaha3, " and adjustment=", IntToString(AppSettings.CompanyId)})
        ' The looked-up id is sent as the second head id, next to _headerId.
        bulandua = ObjectToInt(_dataAccess.ExecuteScalar(_sqlText))
        With _dataAccess
            .SetCommand("spTmMutasiClassHead", CommandKind.StoredProcedure)
            .AddParameter("@TglKontrabukHutangSupplier", SqlDataType.DateTime, FormatValue(GetPickerValue(DeliveryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@TglMutasi", SqlDataType.DateTime, FormatValue(GetPickerValue(DeliveryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
            .AddParameter("@MutasiClassHeadId", SqlDataType.int, _headerId, ParamDirection.Input, True)
            .AddParameter("@MutasiClassHeadId2", SqlDataType.int, bulandua, ParamDirection.Input, True)
            .AddParameter("@Adjustment", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@MutasiDebet", SqlDataType.float, ParseNumber(GetControlText(ValueTextBox)), ParamDirection.Input, True)
            ' The period year is passed in the @JenisTransaksi slot.
            .AddParameter("@JenisTransaksi", SqlDataType.int, AppSettings.PeriodYear, ParamDirection.Input, True)
            .AddParameter("@MutasiDebetPerkiraan", SqlDataType.float, ParseNumber(GetControlText(ValueTextBox)), ParamDirection.Input, True)
            ' The CategoryLookUp value is sent both as @CurrId and as @MutasiCurrId, and its
            ' display text goes to @MutasiAl.
            .AddParameter("@CurrId", SqlDataType.int, ParseObjectNumber(GetObjectCopy(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)
            ' The description adds the two lookup column values to the item, amount and customer
            ' texts. For example, the result reads "X - 100 - Y - a - b".
            .AddParameter("@MutasiKeterangan", SqlDataType.varchar, ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatStrings(New String() {GetControlText(ItemLookUp), " - ", TrimString(GetControlText(AmountTextBox)), " - ", GetControlText(CustomerLookUp), " - "}), GetLookUpColumnValue(ItemLookUp, "")), " - "), GetLookUpColumnValue(DetailsLookUp, "")), ParamDirection.Input, True)
            .AddParameter("@DaftarOrgn", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@PlatNo", SqlDataType.varchar, ConcatTwoStrings(GetControlText(ItemLookUp), GetControlText(AmountTextBox)), ParamDirection.Input, True)
            .AddParameter("@DaftarOrgnIdNagara1", SqlDataType.int, 0, ParamDirection.Input, True)
            ' The header number shown in ReferenceLabel is carried into this mutation header
            ' through this slot.
            .AddParameter("@DaftarOrgnIdGastronimi1", SqlDataType.int, ParseNumber(GetControlText(ReferenceLabel)), ParamDirection.Input, True)
            .AddParameter("@BurdenName", SqlDataType.varchar, "Hutang General", ParamDirection.Input, True)
            .AddParameter("@MutasiAmount", SqlDataType.float, ParseNumber(GetControlText(ValueTextBox)), ParamDirection.Input, True)
            .AddParameter("@MutasiAmountBurden", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@MutasiCurrRate", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@CreatedBy", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@MutasiNoMutasi", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@MutasiCurrId", SqlDataType.int, ParseObjectNumber(GetObjectCopy(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)
            .AddParameter("@MutasiAl", SqlDataType.varchar, GetControlText(CategoryLookUp), ParamDirection.Input, True)
            .AddParameter("@KodeMataUang", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' DBNull.Value sends a database NULL for the adjustment date instead of a formatted
            ' date string.
            .AddParameter("@TglAdjustment", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            .AddParameter("@UserName", SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
            .AddParameter("@UserDate", SqlDataType.DateTime, DateTime.Now.ToString(ConcatTwoStrings(AppSettings.DateFormat, " hh:mm:ss")), ParamDirection.Input, True)
            .AddParameter("@ComputerName", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
            .AddParameter("@LastUpdateDate", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@LastUpdateBy", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@Adjusment", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
            .AddParameter("@BankAccountBrtl", SqlDataType.varchar, "", ParamDirection.Input, True)
            .ExecuteCommand()
        End With
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal. For example,
    ''' it's becomes it''s, and Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
End Class

' Saves a purchase bill entered on this form into several tables. SaveRecord drives the order: it
' saves the header through SaveCurrentRecord, then the ticked grid rows through SaveItems, then
' the discount adjustment, then the bill-flag and advance-adjustment records through InsertRecord,
' then the cash-payment marking, and finally it writes the collected counters into
' tbl_purchase_bill_flag. The methods share form-level state. Each statement is staged in _sqlText
' before it runs. InsertRecord sets _existingRows and InsertAdjustment sets _adjustmentRows, and
' the last update of SaveRecord stores both. Free text placed inside quoted SQL literals passes
' through SqlText first.
Partial Public Class EntryForm4
    Inherits Form

    Dim db As New DataAccess3
    ''' <summary>
    ''' SaveItems deletes the old detail and tax rows only while this is zero.
    ''' </summary>
    Dim Result As Integer
    ''' <summary>
    ''' Used as the purchase_id for the discount and bill-flag rows, and passed to GetStockCount by
    ''' InsertAdjustment.
    ''' </summary>
    Dim gtripid As Integer
    ''' <summary>
    ''' supplierid, purchaseid and partybillno together select the unpaid tbl_trip_truck_purchase
    ''' rows that a Cash save marks as paid.
    ''' </summary>
    Dim supplierid As Integer
    Dim purchaseid As Integer
    Dim partybillno As Integer
    ''' <summary>
    ''' Count of sadv_adjust_discount rows for this trip and company, refreshed by InsertAdjustment
    ''' and stored as adjustmentid.
    ''' </summary>
    Dim _adjustmentRows As Integer
    ''' <summary>
    ''' transportid and manageid are copied unchanged into tbl_purchase_bill_flag at the end of
    ''' SaveRecord.
    ''' </summary>
    Dim transportid As Integer
    Dim manageid As Integer

    ''' <summary>
    ''' Supplies the from and to dates for both adjustment procedures and the date suffix of the
    ''' generated Adv_Bill_No strings.
    ''' </summary>
    Friend dtpicktripdate As System.Windows.Forms.DateTimePicker
    Friend cmbpaymode As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Read through Val, so only the leading digits count. For example, "12A" gives 12 and "A12"
    ''' gives 0.
    ''' </summary>
    Friend txtbillnumber As System.Windows.Forms.TextBox
    Friend txtsuppliername As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each grid row carries one line of the bill, and its Select column decides whether SaveItems
    ''' writes that row.
    ''' </summary>
    Friend gridPurchase As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A value above zero triggers the discount adjustment, and a value of zero lets SaveRecord
    ''' delete a single existing adjustment row.
    ''' </summary>
    Friend txttotaldiscount As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Rewrites the tax lines of one bill. When Result is zero, it first clears the detail rows for
    ''' the TITEM_CODE of every grid row, ticked or not, and clears the tax rows for itemCode. It
    ''' then calls mansak14 once for each ticked row, and after each call it stamps modify_date on
    ''' that row's detail records.
    ''' </summary>
    Public Sub SaveItems(ByVal itemCode As Integer)

        Dim i As Integer
        If Result = 0 Then
            For i = 0 To gridPurchase.RowCount - 1
                ' Val turns a blank or non-numeric TITEM_CODE cell into 0, so that row's delete
                ' targets item_code = 0.
                _sqlText = "DELETE FROM tbl_trip_truck_purchase_details WHERE item_code = " & Val(gridPurchase.GetRowCellValue(i, "TITEM_CODE"))
                db.Execute(_sqlText)
            Next
            _sqlText = "DELETE FROM tbl_purchase_tax WHERE item_code = " & itemCode
            db.Execute(_sqlText)

        End If

        For i = 0 To gridPurchase.RowCount - 1
            If gridPurchase.GetRowCellValue(i, "Select") = True Then
                db.Storedprocedure("mansak14", CommandKind.StoredProcedure)
                db.AddParameter("@ChItem_code", SqlDataType.int, itemCode, ParamDirection.Input, True)
                db.AddParameter("@cbatch_code", SqlDataType.int, AppSettings.DefaultBatch, ParamDirection.Input, True)
                db.AddParameter("@nQty", SqlDataType.float, 1, ParamDirection.Input, True)
                db.AddParameter("@cUnit", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@nBqty", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@bBunit", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@NBRate", SqlDataType.float, 0, ParamDirection.Input, True)

                ' @mrp_del is added only for form codes ciaz and ciid (taken from Rate) and for
                ' ciea (taken from MRP). Under any other form code the procedure is called without
                ' it.
                Select Case AppSettings.CurrentFormCode
                    Case "ciaz", "ciid"
                        db.AddParameter("@mrp_del", SqlDataType.float, Val(gridPurchase.GetRowCellValue(i, "Rate")), ParamDirection.Input, True)
                    Case "ciea"
                        db.AddParameter("@mrp_del", SqlDataType.float, Val(gridPurchase.GetRowCellValue(i, "MRP")), ParamDirection.Input, True)
                End Select

                db.AddParameter("@mrp_wholsale", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@mrp_Retail", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@Dt_manu", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
                db.AddParameter("@Dt_expiry", SqlDataType.int, Val(gridPurchase.GetRowCellValue(i, "Expiry")), ParamDirection.Input, True)
                db.AddParameter("@cLNO", SqlDataType.int, Val(gridPurchase.GetRowCellValue(i, "Lno")), ParamDirection.Input, True)
                db.AddParameter("@cName", SqlDataType.int, 0, ParamDirection.Input, True)
                db.AddParameter("@Mfgbrand", SqlDataType.float, 0, ParamDirection.Input, True)

                ' @bretail follows the same pattern: Rate for civa and ciia, Value for cieo, and
                ' no parameter at all for other form codes.
                Select Case AppSettings.CurrentFormCode
                    Case "civa", "ciia"
                        db.AddParameter("@bretail", SqlDataType.float, Val(gridPurchase.GetRowCellValue(i, "Rate")), ParamDirection.Input, True)
                    Case "cieo"

                        db.AddParameter("@bretail", SqlDataType.float, Val(gridPurchase.GetRowCellValue(i, "Value")), ParamDirection.Input, True)

                End Select

                db.AddParameter("@bwholsale", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Radium", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@TOT_CURR", SqlDataType.int, NoteBox.SelectedValue, ParamDirection.Input, True)
                db.AddParameter("@MRP_Prv", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@mrp_whole_prev", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@PBasic", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Cost_Acc_PP", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Cost_Fra_PP", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Profit", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Disc_Acc", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Disc_Fra", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@SPR", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@cess_rate", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Disc_allow", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Others", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Ch_Number", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@CostValue", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@Profitper", SqlDataType.float, 0, ParamDirection.Input, True)
                ' IIf turns a Nothing cell into "" here, or into 0 for the numeric columns below.
                ' A DBNull cell is not Nothing, so it is passed on as DBNull.
                db.AddParameter("@hsn_code", SqlDataType.varchar, IIf(gridPurchase.GetRowCellValue(i, "HSNCode") Is Nothing, "", gridPurchase.GetRowCellValue(i, "HSNCode")), ParamDirection.Input, True)
                db.AddParameter("@cess_amt", SqlDataType.varchar, IIf(gridPurchase.GetRowCellValue(i, "CES-Amt") Is Nothing, "", gridPurchase.GetRowCellValue(i, "CES-Amt")), ParamDirection.Input, True)
                db.AddParameter("@RefName", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@PO", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@Lrno", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@lrdate", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@gstval", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@edcess1", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@PPSP", SqlDataType.float, Val(gridPurchase.GetRowCellValue(i, "TxDisc(%)")), ParamDirection.Input, True)
                db.AddParameter("@cgstrate", SqlDataType.float, Val(gridPurchase.GetRowCellValue(i, "GST%")), ParamDirection.Input, True)
                db.AddParameter("@basicamt", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "Gross") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "Gross")), ParamDirection.Input, True)
                db.AddParameter("@cgstamount", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@netamt", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "NetValue") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "NetValue")), ParamDirection.Input, True)
                db.AddParameter("@sgstamount", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "SGSTAmount") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "SGSTAmount")), ParamDirection.Input, True)
                db.AddParameter("@IGSTamount", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "IGSTAmount") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "IGSTAmount")), ParamDirection.Input, True)
                db.AddParameter("@Freight", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "Freight") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "Freight")), ParamDirection.Input, True)
                db.AddParameter("@Octroi", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "Octroi") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "Octroi")), ParamDirection.Input, True)
                db.AddParameter("@sgstrate", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "SGST%") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "SGST%")), ParamDirection.Input, True)
                db.AddParameter("@IGSTrate", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "IGST%") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "IGST%")), ParamDirection.Input, True)
                db.AddParameter("@addcess1", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "AddCess") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "AddCess")), ParamDirection.Input, True)
                db.AddParameter("@edcessper1", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@roff", SqlDataType.float, IIf(gridPurchase.GetRowCellValue(i, "RoundOff") Is Nothing, 0, gridPurchase.GetRowCellValue(i, "RoundOff")), ParamDirection.Input, True)
                db.AddParameter("@Winvatper", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@BatchName", SqlDataType.varchar, "", ParamDirection.Input, True)
                db.AddParameter("@compositelimit", SqlDataType.float, 0, ParamDirection.Input, True)

                db.AddParameter("@freeval_qty", SqlDataType.float, 0, ParamDirection.Input, True)
                db.AddParameter("@thirdparty_id", SqlDataType.int, 0, ParamDirection.Input, True)

                db.ExecuteNonQuery()

                ' The timestamp uses SqlDateFormat plus a 24-hour time. It is matched by the row's
                ' TITEM_CODE, so every detail row with that code gets the same stamp.
                _sqlText = "UPDATE tbl_trip_truck_purchase_details SET modify_date = '" & DateTime.Now.ToString(AppSettings.SqlDateFormat & " HH:mm:ss") & "' WHERE item_code = " & Val(gridPurchase.GetRowCellValue(i, "TITEM_CODE"))
                db.Execute(_sqlText)

            End If
        Next

    End Sub

    Public Sub InsertRecord(ByVal itemCode As Integer, ByVal purchaseNo As Integer, ByVal partyname As String, ByVal billno As String)
        Dim billcount As Integer = 0
        ' SqlText doubles apostrophes, so a bill number A'B is compared as 'A''B' and the literal
        ' is not cut short.
        _sqlText = "SELECT COUNT(*) FROM sadv_adjust WHERE purchase_id = " & purchaseNo & " AND party_bill_no = '" & SqlText(billno) & "' AND modify_code = " & AppSettings.DefaultModifyCode
        billcount = CInt(db.ExecuteScalar(_sqlText))
        db.Storedprocedure("sadv_adjust", CommandKind.StoredProcedure)
        db.AddParameter("@acc_p_datef", SqlDataType.DateTime, Format(dtpicktripdate.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        db.AddParameter("@acc_p_datet", SqlDataType.DateTime, Format(dtpicktripdate.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        db.AddParameter("@purchase_id", SqlDataType.int, purchaseNo, ParamDirection.Input, True)
        db.AddParameter("@billcount", SqlDataType.int, billcount, ParamDirection.Input, True)
        ' The itemCode argument is what goes into @supplier_code.
        db.AddParameter("@supplier_code", SqlDataType.int, itemCode, ParamDirection.Input, True)
        db.AddParameter("@Amount_Allocated", SqlDataType.float, Val(OwnerTwoTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@acc_bcode", SqlDataType.int, Val(LookUpTwo.EditValue), ParamDirection.Input, True)
        db.AddParameter("@cheque_no", SqlDataType.float, Val(OwnerTwoTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@pp_code", SqlDataType.int, AppSettings.GlobalPayId, ParamDirection.Input, True)
        ' The party bill number sent here comes from txtbillnumber through Val. The billno
        ' argument is used only in the count query above.
        db.AddParameter("@party_bill_no", SqlDataType.float, Val(txtbillnumber.Text), ParamDirection.Input, True)
        db.AddParameter("@remark", SqlDataType.varchar, Trim(DetailTextBox1.Text), ParamDirection.Input, True)
        db.AddParameter("@acc_alloc_bcode", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@adv_payment_Type", SqlDataType.varchar, partyname, ParamDirection.Input, True)
        db.AddParameter("@acc_type", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@Type", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@HardwareId", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        db.AddParameter("@modify_date", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        db.AddParameter("@gr_code", SqlDataType.varchar, AppSettings.CompanyCode, ParamDirection.Input, True)
        ' The bill number is built as "Agst-", then the trimmed supplier name, a dash and the trip
        ' date in BillDateFormat. For example, "  XYZ " becomes "Agst-XYZ-" followed by the date.
        db.AddParameter("@Adv_Bill_No", SqlDataType.varchar, "Agst-" & Trim(txtsuppliername.Text) & "-" & Format(dtpicktripdate.Value, AppSettings.BillDateFormat), ParamDirection.Input, True)
        db.AddParameter("@Purchase_Date", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Modify_Code", SqlDataType.int, AppSettings.DefaultModifyCode, ParamDirection.Input, True)
        db.AddParameter("@narration", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.ExecuteNonQuery()
        ' This count is filtered by company and modify code but not by bill number, so it can be
        ' larger than billcount.
        _sqlText = "SELECT COUNT(*) FROM sadv_adjust WHERE modify_code = " & AppSettings.DefaultModifyCode & " AND purchase_id = " & purchaseNo & " AND gr_code = '" & SqlText(AppSettings.CompanyCode) & "'"
        _existingRows = CInt(db.ExecuteScalar(_sqlText))
        ' A discount is recorded from here for Label1's item code, separately from the discount
        ' branch that SaveRecord runs before calling InsertRecord.
        If Val(txttotaldiscount.Text) > 0 Then
            InsertAdjustment(CInt(Val(Label1.Text)), partyname, billno)
        End If
    End Sub

    Public Sub InsertAdjustment(ByVal itemCode As Integer, ByVal partyname As String, ByVal billno As String)
        Dim stockCount As Integer = GetStockCount(gtripid)
        db.Storedprocedure("sadv_adjust_discount", CommandKind.StoredProcedure)
        db.AddParameter("@acc_p_datef", SqlDataType.DateTime, Format(dtpicktripdate.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        db.AddParameter("@acc_p_datet", SqlDataType.DateTime, Format(dtpicktripdate.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        db.AddParameter("@purchase_id", SqlDataType.int, gtripid, ParamDirection.Input, True)
        db.AddParameter("@billcount", SqlDataType.int, stockCount, ParamDirection.Input, True)
        db.AddParameter("@item_code", SqlDataType.int, itemCode, ParamDirection.Input, True)
        ' The same total discount is sent as both the discount amount and the allocated amount, so
        ' the row is fully allocated when written.
        db.AddParameter("@discount_amount", SqlDataType.float, Val(txttotaldiscount.Text), ParamDirection.Input, True)
        db.AddParameter("@discount_account", SqlDataType.int, Val(FieldLabel15.Text), ParamDirection.Input, True)
        db.AddParameter("@allocated_amount", SqlDataType.float, Val(txttotaldiscount.Text), ParamDirection.Input, True)
        db.AddParameter("@acc_bcode", SqlDataType.int, Val(LookUpTwo.EditValue), ParamDirection.Input, True)
        db.AddParameter("@remark", SqlDataType.varchar, Trim(FieldTextBox12.Text), ParamDirection.Input, True)
        db.AddParameter("@acc_alloc_bcode", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@adv_payment_Type", SqlDataType.varchar, stockCount, ParamDirection.Input, True)
        db.AddParameter("@acc_type", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@Type", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@entry_type", SqlDataType.varchar, "Discount", ParamDirection.Input, True)
        db.AddParameter("@other_discount", SqlDataType.float, Val(FieldTextBox22.Text), ParamDirection.Input, True)
        ' The rates and flags are passed as the string "0" and rely on the parameter type to turn
        ' it into a number.
        db.AddParameter("@cgst_rate", SqlDataType.float, "0", ParamDirection.Input, True)
        db.AddParameter("@sgst_rate", SqlDataType.float, "0", ParamDirection.Input, True)
        db.AddParameter("@hsn_code", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@is_adjusted", SqlDataType.int, "0", ParamDirection.Input, True)
        db.AddParameter("@is_posted", SqlDataType.int, "0", ParamDirection.Input, True)
        db.AddParameter("@cheque_no", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@bank_name", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@cheque_date", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@HardwareId", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        db.AddParameter("@modify_date", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        db.AddParameter("@gr_code", SqlDataType.varchar, AppSettings.CompanyCode, ParamDirection.Input, True)
        db.AddParameter("@Purchase_Date", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Built from "Disc-", the trimmed NameTextBox text, a dash and the trip date in
        ' BillDateFormat, mirroring the "Agst-" number from InsertRecord.
        db.AddParameter("@Adv_Bill_No", SqlDataType.varchar, "Disc-" & Trim(NameTextBox.Text) & "-" & Format(dtpicktripdate.Value, AppSettings.BillDateFormat), ParamDirection.Input, True)
        db.AddParameter("@Modify_Code", SqlDataType.int, AppSettings.DefaultModifyCode, ParamDirection.Input, True)
        db.AddParameter("@status", SqlDataType.varchar, "Adjusted", ParamDirection.Input, True)
        db.AddParameter("@round_off", SqlDataType.float, 0, ParamDirection.Input, True)
        db.AddParameter("@narration", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.ExecuteNonQuery()
        _sqlText = "SELECT COUNT(*) FROM sadv_adjust_discount WHERE modify_code = " & AppSettings.DefaultModifyCode & " AND purchase_id = " & gtripid & " AND gr_code = '" & SqlText(AppSettings.CompanyCode) & "'"
        _adjustmentRows = CInt(db.ExecuteScalar(_sqlText))
        ' The count is appended with no separator, so a count of 3 shows as "Previously
        ' Pay-Amount3".
        MsgBox("Previously Pay-Amount" & stockCount, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Runs the full save in a fixed order. The header and items are written first. Then the
    ''' discount adjustment is inserted, updated or deleted according to how many rows already
    ''' exist. For a "New" bill the advance adjustment is recorded, a Cash bill is posted as paid,
    ''' and finally the counters are stored on the bill flag.
    ''' </summary>
    Public Sub SaveRecord()
        Dim advbill As String = ""
        ' The prefix is "PB/" plus the two-digit years of YearStart and YearEnd. For example,
        ' years ending 23 and 24 give "PB/23-24/".
        advbill = "PB/" & Format(AppSettings.YearStart, "yy") & "-" & Format(AppSettings.YearEnd, "yy") & "/"
        SaveCurrentRecord()
        ' CInt needs Label1 to hold a number. Unlike Val, it raises an error on empty or
        ' non-numeric text.
        SaveItems(CInt(Label1.Text))
        Dim IsExist As Integer = 0
        _sqlText = "SELECT COUNT(*) FROM tbl_purchase_adjustment WHERE item_code = " & Val(Label1.Text) & " AND purchase_id = " & gtripid & " AND godown_code = " & AppSettings.CurrentGodownCode
        IsExist = CInt(db.ExecuteScalar(_sqlText))
        ' Two or more adjustment rows stop the save here, after the header and items have already
        ' been written.
        If IsExist > 1 Then
            MsgBox("This Bill is Already existed", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Val(txttotaldiscount.Text) > 0 Then
            ' With no existing row a new adjustment is inserted. With exactly one, that row is
            ' updated in place with the current dates, amounts and remark.
            Select Case IsExist
                Case 0
                    InsertAdjustment(CInt(Val(Label1.Text)), "", "")
                Case 1
                    _sqlText = "UPDATE tbl_purchase_adjustment SET acc_p_datef = '" & Format(dtpicktripdate.Value, AppSettings.SqlDateFormat) & "', acc_p_datet = '" & Format(dtpicktripdate.Value, AppSettings.SqlDateFormat) & "', purchase_id = " & gtripid & ", discount_amount = " & Val(txttotaldiscount.Text) & ", discount_account = " & Val(FieldLabel15.Text) & ", allocated_amount = " & Val(txttotaldiscount.Text) & ", acc_bcode = " & Val(LookUpTwo.EditValue) & ", remark = '" & SqlText(Trim(FieldTextBox12.Text)) & "', other_discount = " & Val(FieldTextBox22.Text) & ", Adv_Bill_No = 'Disc-" & SqlText(Trim(NameTextBox.Text)) & "-" & Format(dtpicktripdate.Value, AppSettings.BillDateFormat) & "' WHERE item_code = " & Val(Label1.Text) & " AND purchase_id = " & gtripid & " AND godown_code = " & AppSettings.CurrentGodownCode
                    db.Execute(_sqlText)
            End Select
        End If

        ' A zero discount with exactly one existing adjustment row deletes that row, so no stale
        ' discount is left behind.
        If Val(txttotaldiscount.Text) = 0 AndAlso IsExist <> 0 AndAlso IsExist = 1 Then
            _sqlText = "DELETE FROM tbl_purchase_adjustment WHERE item_code = " & Val(Label1.Text) & " AND purchase_id = " & gtripid & " AND godown_code = " & AppSettings.CurrentGodownCode
            db.Execute(_sqlText)
        End If

        ' Runs only when FieldLabel31 reads "New". The branch depends on _existingRows, which
        ' still holds the value left by an earlier InsertRecord call, because InsertRecord
        ' refreshes it only further down.
        If Trim(FieldLabel31.Text) = "New" Then
            If _existingRows = 0 Then
                ' Here the purchase id comes from FieldLabel32, while the bill-flag delete below
                ' uses gtripid.
                _sqlText = "UPDATE tbl_trip_truck_purchase SET isbilled = '1' WHERE item_code = " & Val(Label1.Text) & " AND purchase_id = " & Val(FieldLabel32.Text)
                db.Execute(_sqlText)
                _sqlText = "DELETE FROM tbl_purchase_bill_flag WHERE item_code = " & Val(Label1.Text) & " AND purchase_id = " & gtripid & " AND godown_code = " & AppSettings.CurrentGodownCode
                db.Execute(_sqlText)
                InsertRecord(CInt(Val(Label1.Text)), CInt(Val(FieldLabel32.Text)), Trim(txtsuppliername.Text), advbill)
            Else
                ' Rows whose billcount equals the stored count are removed before InsertRecord
                ' writes the record again.
                _sqlText = "DELETE FROM sadv_adjust WHERE billcount = " & _existingRows
                db.Execute(_sqlText)
                _sqlText = "UPDATE tbl_purchase_bill_flag SET isbilled = '1' WHERE item_code = " & Val(Label1.Text) & " AND purchase_id = " & gtripid & " AND godown_code = " & AppSettings.CurrentGodownCode
                db.Execute(_sqlText)
                InsertRecord(CInt(Val(Label1.Text)), CInt(Val(FieldLabel32.Text)), Trim(txtsuppliername.Text), advbill)
            End If
        End If

        ' The comparison is exact and case-sensitive, so only the text "Cash" posts the payment
        ' and marks the unpaid rows as paid.
        If cmbpaymode.Text = "Cash" Then
            _sqlText = "UPDATE tbl_trip_truck_purchase SET ispaid = '1' WHERE supplier_code = " & supplierid & " AND purchase_id = " & purchaseid & " AND bill_no = " & partybillno & " AND ispaid = '0'"
            db.Execute(_sqlText)
            PostAdjustment("Cash", CInt(Val(Label1.Text)))
        End If

        ' Stores the latest counters on every bill-flag row for this item code, whatever its
        ' purchase or godown.
        _sqlText = "UPDATE tbl_purchase_bill_flag SET transactionid = " & _existingRows & ", adjustmentid = " & _adjustmentRows & ", pendingcount = " & _pendingCount & ", transportid = " & transportid & ", manageid = " & manageid & " WHERE item_code = " & Val(Label1.Text)
        db.Execute(_sqlText)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal. For example,
    ''' it's becomes it''s.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class

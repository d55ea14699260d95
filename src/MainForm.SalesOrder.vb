Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Identifier that InsertAuditLog sends both to its count query and to the logged procedure. As
    ''' an Integer field it holds zero until something assigns it.
    ''' </summary>
    Private _recordId As Integer
    ''' <summary>
    ''' SaveDocument reads these four only after its ComputeTotals call, so they carry whatever that
    ''' call leaves. They go out as float parameters in the order subtotal, discount, tax, grand
    ''' total.
    ''' </summary>
    Private _subTotal As Double
    Private _discountTotal As Double
    Private _taxTotal As Double
    Private _grandTotal As Double
    ''' <summary>
    ''' Feeds only SynchronizeItems' date parameter. SaveDocument and InsertAuditLog take their
    ''' dates from _endDatePicker, so changing this picker does not change what those two send.
    ''' </summary>
    Friend _startDatePicker As DateTimePicker
    Friend _documentNoBox As TextBox
    ''' <summary>
    ''' SaveDocument, InsertAuditLog and SynchronizeItems all pass Val of this box's text. A box
    ''' with no leading number therefore sends 0 to every one of them, including the description
    ''' text built in InsertAuditLog.
    ''' </summary>
    Friend _paidBox As TextBox
    Friend _depositBox As TextBox
    Friend _referenceBox As TextBox
    Friend _weightBox As TextBox
    Friend _driverBox As TextBox
    Friend _plateBox As TextBox
    Friend _vehicleLookUp As LookUpEdit
    ''' <summary>
    ''' Its trimmed text decides whether SynchronizeItems ends with a further command and a call to
    ''' InsertAuditLog.
    ''' </summary>
    Friend _statusLabel As Label
    ''' <summary>
    ''' Used three ways: Val of EditValue as a key in SaveDocument and SynchronizeItems, its display
    ''' Text inside InsertAuditLog's description, and a column of its selected row as the kind that
    ''' steers SynchronizeItems' row loop.
    ''' </summary>
    Friend _sellerLookUp As LookUpEdit
    Friend _addressLookUp As LookUpEdit
    Friend _customerGroupLookUp As LookUpEdit
    ''' <summary>
    ''' Unlike the other lookups, _unitLookUp and _driverLookUp are sent by their display Text as
    ''' varchar, not by EditValue.
    ''' </summary>
    Friend _unitLookUp As LookUpEdit
    Friend _driverLookUp As LookUpEdit

#Region "Function"
    Public Sub SaveDocument(ByVal e As Integer)
        ' Must come first, because _subTotal, _discountTotal, _taxTotal and _grandTotal are read
        ' further down in this same call.
        ComputeTotals()
        _dataAccess.SetCommand("sp_BOP22_Insert", CommandKind.StoredProcedure)
        _dataAccess.AddSqlParam("@OrdeType_ID", SqlDataType.int, Val(_documentNoBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@OrderDate", SqlDataType.DateTime, Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@Status_ID", SqlDataType.int, e, ParamDirection.Input, True)
        ' Lookups go through Val of EditValue. A selected key of 42 goes out as 42, and a value
        ' whose text does not start with digits goes out as 0 instead of raising an error.
        _dataAccess.AddSqlParam("@Seller_ID", SqlDataType.int, Val(_sellerLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@CustomerGroup_ID", SqlDataType.int, Val(_customerGroupLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@Customer_ID", SqlDataType.int, Val(_groupLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@DrawNo", SqlDataType.int, Val(_categoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@CustomerAddress_ID", SqlDataType.int, Val(_addressLookUp.EditValue), ParamDirection.Input, True)
        ' The trimmed text of DateFromLookUp and DateToLookUp is what goes out as @CusEmpName and
        ' @CusEmpTel. InsertAuditLog and SynchronizeItems read the same two controls.
        _dataAccess.AddSqlParam("@CusEmpName", SqlDataType.varchar, Trim(DateFromLookUp.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@CusEmpTel", SqlDataType.varchar, Trim(DateToLookUp.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@Quantity", SqlDataType.int, 15, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@IsJob", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductPrice", SqlDataType.float, Val(BaseBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductDiscount", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Totals are taken from the OID_TOTAL column by fixed row handles 0 to 4. The row order of
        ' ProductGridView therefore decides which parameter each amount lands in, and reordering
        ' its rows moves amounts between parameters.
        _dataAccess.AddSqlParam("@Product_Total", SqlDataType.float, Val(ProductGridView.GetRowCellValue(0, "OID_TOTAL")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductItem_Total", SqlDataType.float, Val(ProductGridView.GetRowCellValue(1, "OID_TOTAL")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductItem_LessDiscount", SqlDataType.float, Val(ProductGridView.GetRowCellValue(2, "OID_TOTAL")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductExport_Price", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductExport_Total", SqlDataType.float, Val(ProductGridView.GetRowCellValue(3, "OID_TOTAL")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductDistrict_Price", SqlDataType.float, Val(ProductGridView.GetRowCellValue(4, "OID_TOTAL")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductDelivery_Price", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductDelivery_Total", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductHandling_Price", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductHandling_Total", SqlDataType.float, Val(ExtraBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductHouse", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductChemical", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductTeam", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductForeman", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductAutoman", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductMechanics", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductAccessory", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductEquipment_In", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductEquipment_Out", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@ProductEquipment_Total", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@OrderRemark_1", SqlDataType.float, Val(RemarkBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP24tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP25tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP10tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP12tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP16tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP14tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP13tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP07tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP21tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP22tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_TaxPercen", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP26", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP27", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP28", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP29", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP30", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP31", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Same fixed-handle pattern on _detailGridView's OID_2 column: handle 0 feeds @tOID_SP32
        ' and so on up to handle 4 for @tOID_SP36.
        _dataAccess.AddSqlParam("@tOID_SP32", SqlDataType.float, Val(_detailGridView.GetRowCellValue(0, "OID_2")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP33", SqlDataType.float, Val(_detailGridView.GetRowCellValue(1, "OID_2")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP34", SqlDataType.float, Val(_detailGridView.GetRowCellValue(2, "OID_2")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP35", SqlDataType.float, Val(_detailGridView.GetRowCellValue(3, "OID_2")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tOID_SP36", SqlDataType.float, Val(_detailGridView.GetRowCellValue(4, "OID_2")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(BalanceTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_paidBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_depositBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(BalanceBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, _subTotal, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, _discountTotal, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, _taxTotal, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, _grandTotal, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tCU_ID", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' Checked reflects the DateTimePicker's check box. When it is unchecked, DBNull.Value is
        ' sent, which reaches the database as NULL rather than the date the picker displays.
        If ExpiryDatePicker.Checked Then
            _dataAccess.AddSqlParam("@SaleDate", SqlDataType.DateTime, Format(ExpiryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _dataAccess.AddSqlParam("@SaleDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _dataAccess.AddSqlParam("@tCU_SALE", SqlDataType.varchar, Trim(_referenceBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tCU_AUTHORIZE", SqlDataType.varchar, Trim(GrossBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tCU_AUTHORIZEMAIL", SqlDataType.varchar, Trim(_plateBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tCU_TRANS", SqlDataType.varchar, Trim(_driverBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_weightBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Trim(VolumeBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_vehicleLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        ' The machine name, the current local time formatted with AppSettings.DateFormat, and
        ' AppSettings.UserName record where, when and by whom the save ran. InsertAuditLog sends
        ' the same three in the same order.
        _dataAccess.AddSqlParam("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat + ""), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Trim(_documentNoBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Runs the procedure built above. No Try block surrounds it, so an exception here skips
        ' everything below and leaves _totalLabel as it was.
        _dataAccess.Execute()
        ' The scalar is kept as text in _totalLabel and read back with Val by the item-list
        ' command below, by InsertAuditLog and by SynchronizeItems. AmountLabel goes in through
        ' Val, so a label showing 1,250 contributes 1.
        _commandText = "" + CStr(Val(AmountLabel.Text))
        _totalLabel.Text = CStr(_dataAccess.ExecuteScalar(_commandText))
        ' Each number is spliced in as CStr of what Val reads, never the raw text, so paid text of
        ' 100abc contributes 100.
        _commandText = "" + CStr(Val(_paidBox.Text)) + "" + CStr(Val(BaseBox.Text)) + "" + CStr(Val(AmountLabel.Text))
        _dataAccess.ExecuteNonQuery(_commandText)
        Dim itemList As String = ""
        ' Walks every row of _itemGridView in order. A cell whose trimmed text passes the test is
        ' kept; the first kept value starts itemList and each later one is appended behind the
        ' separator text.
        For row As Integer = 0 To _itemGridView.RowCount - 1
            If Trim(CStr(_itemGridView.GetRowCellValue(row, ""))) <> "" Then
                If itemList <> "" Then
                    itemList = CStr(itemList + "" & _itemGridView.GetRowCellValue(row, ""))
                Else
                    itemList = CStr(_itemGridView.GetRowCellValue(row, ""))
                End If
            End If
        Next
        ' The joined list and the number read back from _totalLabel go into a single command, so
        ' all kept rows are covered by one statement rather than one per row.
        _commandText = "" + itemList + "" + CStr(Val(_totalLabel.Text))
        _dataAccess.ExecuteNonQuery(_commandText)
    End Sub

    ''' <summary>
    ''' Runs a count query keyed by _recordId, the period bounds and the user id, then sends that
    ''' count with the form's values to a stored procedure. It reads _totalLabel and _paidBox at
    ''' call time, so whatever numbers those hold then, such as the scalar SaveDocument stores, are
    ''' what get logged.
    ''' </summary>
    Public Sub InsertAuditLog()
        Dim period As String = ""
        ' Each of AppSettings.PeriodStart and PeriodEnd passes through Format and is joined
        ' between fixed text pieces. The result is spliced into the query text rather than bound
        ' as a parameter.
        period = "" + Format(AppSettings.PeriodStart, "") + "" + Format(AppSettings.PeriodEnd, "") + ""
        Dim recordCount As Integer = 0
        _commandText = "" + CStr(_recordId) + "" + period + "" + CStr(AppSettings.UserId)
        ' CInt turns the scalar into recordCount, which is then passed on as an int parameter. The
        ' procedure therefore receives the count as it stood just before the procedure runs.
        recordCount = CInt(_dataAccess.ExecuteScalar(_commandText))
        _dataAccess.SetCommand("", CommandKind.StoredProcedure)
        ' _endDatePicker fills both date parameters, so they always carry the same formatted day.
        _dataAccess.AddSqlParam("", SqlDataType.DateTime, Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.DateTime, Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, _recordId, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, recordCount, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val of _paidBox fills three separate float parameters here and also appears inside the
        ' description text below.
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_paidBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_categoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_paidBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, AppSettings.DocumentTypeId, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_paidBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The description joins the code box, the seller's display text, both date lookups and the
        ' paid amount as Val reads it. Being text, it records what the user saw at call time
        ' rather than the keys.
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "" + _codeTextBox.Text + "" + _sellerLookUp.Text + "" + DateFromLookUp.Text + "" + DateToLookUp.Text + "" + CStr(Val(_paidBox.Text)), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, _documentNoBox.Text, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val of _totalLabel fills an int parameter, so a label with no leading number sends 0.
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_totalLabel.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat + ""), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("@tCU_ID", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.Execute()
    End Sub

    ''' <summary>
    ''' Sends the header fields to a stored procedure, then walks every row of _itemGridView and
    ''' saves each accepted row through SaveGridRow or SaveDetailRecord. Next it calls
    ''' SaveHeaderRecord with the number in _totalLabel and runs a command over the joined item
    ''' list. Depending on _statusLabel, it finishes with one more command and InsertAuditLog. There
    ''' is no Try block here, so an exception at any step stops all the steps after it.
    ''' </summary>
    Public Sub SynchronizeItems()
        _dataAccess.SetCommand("", CommandKind.StoredProcedure)
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_codeTextBox.Text), ParamDirection.Input, True)
        ' The code box is sent twice, as the number Val reads and as trimmed text, so A12 goes out
        ' as 0 and as A12.
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.DateTime, Format(_startDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Val(_sellerLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_customerGroupLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_groupLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_categoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_addressLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Trim(DateFromLookUp.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Trim(DateToLookUp.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, _driverLookUp.Text, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_paidBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, VolumeCombo.Text, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, _unitLookUp.Text, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Trim(_plateBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Trim(_driverBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_weightBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, Trim(VolumeBox.Text), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(BaseBox.Text), ParamDirection.Input, True)
        ' Unlike SaveDocument, this takes three single cells of _detailGridView by fixed handle:
        ' row 1 of OID_2, row 0 of another column and row 3 of OID_TOTAL.
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_detailGridView.GetRowCellValue(1, "OID_2")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_detailGridView.GetRowCellValue(0, "")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.float, Val(_detailGridView.GetRowCellValue(3, "OID_TOTAL")), ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(_vehicleLookUp.EditValue), ParamDirection.Input, True)
        ' This date parameter is always DBNull.Value, so it always arrives as NULL.
        _dataAccess.AddSqlParam("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddSqlParam("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Val of AmountLabel here never throws, unlike the CInt(AmountLabel.Text) calls in the row
        ' loop below.
        _dataAccess.AddSqlParam("", SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        _dataAccess.Execute()
        For row As Integer = 0 To _itemGridView.RowCount - 1
            ' kind is read from _sellerLookUp's selected row on every pass but does not depend on
            ' row, so all rows follow the same branch. If kind matches neither test, no row is
            ' saved.
            Dim kind As Object = _sellerLookUp.GetColumnValue("")
            If kind = "" Then
                ' In this branch a row qualifies only when Val of its AppSettings.AmountColumn
                ' cell is above zero, so zero, negative and non-numeric amounts are skipped.
                If Val(_itemGridView.GetRowCellValue(row, AppSettings.AmountColumn)) > 0 Then
                    ' A cell equal to 0 routes the row to SaveGridRow with CInt(AmountLabel.Text),
                    ' and any other value routes it to SaveDetailRecord. CInt rounds half to even
                    ' and throws on non-numeric text: 2.5 gives 2, 3.5 gives 4, and 12 pcs raises
                    ' InvalidCastException.
                    If _itemGridView.GetRowCellValue(row, "") = 0 Then
                        SaveGridRow(row, CInt(AmountLabel.Text))
                    Else
                        SaveDetailRecord(row)
                    End If
                End If
            ElseIf kind = "" Then
                ' This branch first tests AppSettings.KeyColumn itself. One setting checks the key
                ' cell's trimmed text; any other treats the cell as a number that must be above
                ' zero. Both paths then use the same zero test to choose the save method.
                If AppSettings.KeyColumn = "" Then
                    If Trim(CStr(_itemGridView.GetRowCellValue(row, AppSettings.KeyColumn))) <> "" Then
                        If _itemGridView.GetRowCellValue(row, "") = 0 Then
                            SaveGridRow(row, CInt(AmountLabel.Text))
                        Else
                            SaveDetailRecord(row)
                        End If
                    End If
                ElseIf Val(_itemGridView.GetRowCellValue(row, AppSettings.KeyColumn)) > 0 Then
                    If _itemGridView.GetRowCellValue(row, "") = 0 Then
                        SaveGridRow(row, CInt(AmountLabel.Text))
                    Else
                        SaveDetailRecord(row)
                    End If
                End If
            End If
        Next
        ' CInt(Val(...)) cannot fail on text, because Val gives 0 for non-numeric text and CInt
        ' then rounds half to even, so 7.5 becomes 8 and 6.5 becomes 6.
        SaveHeaderRecord(CInt(Val(_totalLabel.Text)))
        Dim itemList As String = ""
        ' Rebuilds the item list after the rows are saved. Unlike the loop in SaveDocument, no
        ' Trim is applied, so a cell holding only spaces is compared as it stands.
        For index As Integer = 0 To _itemGridView.RowCount - 1
            If _itemGridView.GetRowCellValue(index, "") <> "" Then
                If itemList <> "" Then
                    itemList = CStr(itemList + "" & _itemGridView.GetRowCellValue(index, ""))
                Else
                    itemList = CStr(_itemGridView.GetRowCellValue(index, ""))
                End If
            End If
        Next
        _commandText = "" + itemList + "" + CStr(Val(_totalLabel.Text))
        _dataAccess.ExecuteNonQuery(_commandText)
        ' InsertAuditLog reads _totalLabel and _paidBox again, so when this branch runs, the log
        ' receives the same values used by the commands above.
        If Trim(_statusLabel.Text) = "" Then
            _commandText = "" + CStr(Val(_totalLabel.Text)) + ""
            _dataAccess.ExecuteNonQuery(_commandText)
            InsertAuditLog()
        End If
    End Sub
#End Region

End Class

Partial Public Class DataEntryForm2
    Inherits System.Windows.Forms.Form

#Region "Dəyişən və formlar"
    ''' <summary>
    ''' The first table supplies the typeid that SaveItems reads at the index of GroupComboBox's
    ''' selection, so its rows must stay in the same order as the combo box items.
    ''' </summary>
    Dim _dataSet As New System.Data.DataSet
    Dim _accountText As String
    Dim _quantity As Double
    Dim _feeAmount As Double
    Dim _discountAmount As Double
    Dim _excise As Double
    Dim _cargo As Double
    Dim _commission As Double
    Dim _vat As Double
    Dim _customs As Double
    Dim _subtotal As Double
#End Region

    Friend Label4 As New System.Windows.Forms.Label
    ''' <summary>
    ''' SaveItems uses SelectedIndex to pick the _dataSet row and puts SelectedValue into three exec
    ''' strings, so an item must be selected before SaveItems runs.
    ''' </summary>
    Friend GroupComboBox As New System.Windows.Forms.ComboBox
    Friend PriceTextBox As New System.Windows.Forms.TextBox
    Friend ItemsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend TotalTextBox As New System.Windows.Forms.TextBox

#Region "Parametrli add proc"

    Public Sub SaveHeader(ByVal cid As Integer, ByVal aid As Integer, ByVal pid As Integer, ByVal stokid As Integer, ByVal orderid As Integer, ByVal actiondate As String)

        ' The parameters below are added after SetCommand and sent by the ExecuteNonQuery at the
        ' end, so this call must come first.
        _dataAccess.SetCommand("pr_stokmouvementadd", CommandKind.StoredProcedure)

        _dataAccess.AddParameter("@actiondate", SqlDataType.DateTime, actiondate, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ProductionDate", SqlDataType.DateTime, actiondate, ParamDirection.Input, True)
        _dataAccess.AddParameter("@customerid", SqlDataType.int, cid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@direction", SqlDataType.int, stokid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@directiontype", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val reads only a leading number, so "12abc" gives 12 and empty text gives 0. The same
        ' ExtraTextBox value is also sent as @transactionunitprice and @currencyrate.
        _dataAccess.AddParameter("@unitprice", SqlDataType.float, Val(ExtraTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@stokid", SqlDataType.int, aid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@transactionunitprice", SqlDataType.float, Val(ExtraTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@quantitiy", SqlDataType.int, pid, ParamDirection.Input, True)
        ' Joins five values with " - ": item text, trimmed amount text, customer text, the item's
        ' name column and the details lookup's name column. A value that is Nothing concatenates
        ' as an empty segment.
        _dataAccess.AddParameter("@accountid", SqlDataType.varchar, ItemLookUp.Text & " - " & Trim(AmountTextBox.Text) & " - " & CustomerLookUp.Text & " - " & ItemLookUp.GetColumnValue("name") & " - " & DetailsLookUp.GetColumnValue("name"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@documentnumber", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The same stokid that goes to @direction as an int is sent here as varchar.
        _dataAccess.AddParameter("@statuscode", SqlDataType.varchar, stokid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@statusid", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@sono", SqlDataType.int, orderid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@currencyid", SqlDataType.varchar, "-", ParamDirection.Input, True)
        _dataAccess.AddParameter("@currencyrate", SqlDataType.float, Val(ExtraTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount1", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@projectid", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@recordbaseid", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@new_defaultid", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@note", SqlDataType.varchar, "", ParamDirection.Input, True)

        ' Language "2" sends a dash and the action date. Any other value sends a fixed English
        ' message and a null order date through DBNull.Value.
        If AppSettings.Language = "2" Then
            _dataAccess.AddParameter("@defaultid", SqlDataType.varchar, "-", ParamDirection.Input, True)
            _dataAccess.AddParameter("@orderdate", SqlDataType.DateTime, actiondate, ParamDirection.Input, True)
        Else
            _dataAccess.AddParameter("@defaultid", SqlDataType.varchar, "You have not ordered.", ParamDirection.Input, True)
            _dataAccess.AddParameter("@orderdate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If

        ' The machine name goes to @deliverymanid and the user name to @productiontime.
        _dataAccess.AddParameter("@deliverymanid", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The current time is sent as text in the configured date format followed by HH:mm:ss, so
        ' the server must be able to parse that exact pattern.
        _dataAccess.AddParameter("@productiondateres", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@productiontime", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountrecordcode", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountingobject", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@administrator", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@accounttype", SqlDataType.varchar, ":", ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountbalance", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@old_projectid", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteNonQuery()

    End Sub

#End Region

#Region "Get_prosedurları"

    ''' <summary>
    ''' Saves one stock entry through a fixed chain of calls. It gets a new stock id from the group
    ''' type, then a period id, writes the transport row through InsertSale, takes a movement id,
    ''' links the movement, updates the quantity, and rebuilds the item list on the header. Each
    ''' step feeds ids to the next, so the order cannot change. OnSaveClick calls it with the record
    ''' number, RateID, the amount text, a date-range string as periodCode and the date picker text.
    ''' </summary>
    Public Sub SaveItems(ByVal recordId As Integer, ByVal customerId As Integer, ByVal description As String, ByVal periodCode As String, ByVal actionDate As String)

        ' typeid is read from the _dataSet row at the same position as the combo selection. It is
        ' typed Object, so the comparisons below are late-bound.
        Dim typeId As Object = _dataSet.Tables(0).Rows(GroupComboBox.SelectedIndex)("typeid")
        Dim stockId As Integer = 0
        Dim categoryId As Integer = 0
        Dim groupId As Integer = 0

        ' Types 4, 12 and 32 take a new id from _new_stokid and type 13 from _new_stock. Any other
        ' type leaves stockId, categoryId and groupId at 0, and those zeros flow into every later
        ' call.
        If typeId = 4 OrElse typeId = 12 OrElse typeId = 32 Then
            ' SelectedValue is concatenated without quotes, so it must be numeric for the exec
            ' text to parse.
            _sqlText = "exec [_new_stokid] " & GroupComboBox.SelectedValue
            stockId = CInt(_dataAccess.ExecuteScalar(_sqlText))
            categoryId = CInt(CategoryLookUp.EditValue)
            groupId = CInt(GroupComboBox.SelectedValue)

        ElseIf typeId = 13 Then
            _sqlText = "exec [_new_stock] " & GroupComboBox.SelectedValue
            stockId = CInt(_dataAccess.ExecuteScalar(_sqlText))
            categoryId = CInt(CategoryLookUp.EditValue)
            groupId = CInt(GroupComboBox.SelectedValue)

        End If

        Dim periodId As Integer = 0

        ' periodCode is appended as is, without quotes, so the caller's text becomes part of the
        ' exec statement.
        _sqlText = "exec [_stok_suffix] " & stockId & ", " & periodCode
        periodId = CInt(_dataAccess.ExecuteScalar(_sqlText))

        ' InsertSale receives stockId as TrID, categoryId as RNTID, groupId as VHLID, periodId as
        ' GDNID and recordId as TrRate. It sends periodId as both @RenterID and @GodownID and the
        ' quantity as @Amount, @Rate and @Month.
        InsertSale(stockId, categoryId, groupId, periodId, recordId, actionDate, Val(QuantityBox.Text))

        ' Both text values pass through QuoteSqlText before they go between quotes. The id
        ' returned here becomes @stockmovementid1 below.
        _sqlText = "exec [_add_stokbarcode] " & stockId & "," & periodId & "," & AppSettings.UserId & ",'" & QuoteSqlText(My.Computer.Name) & "','" & QuoteSqlText(AppSettings.UserName) & "'"
        Dim movementId As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))

        _dataAccess.SetCommand("pr_stockstockmovementadd", CommandKind.StoredProcedure)

        _dataAccess.AddParameter("@new_stockmovementid1", SqlDataType.int, 0, ParamDirection.Input, True)
        ' recordId is sent as @stockid, and stockId goes to @customerid two lines below.
        _dataAccess.AddParameter("@stockid", SqlDataType.int, recordId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@stockmovementid1", SqlDataType.int, movementId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@customerid", SqlDataType.int, stockId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@new_stockmovementid2", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@quantity", SqlDataType.float, Val(QuantityBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@stockorderid", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountid", SqlDataType.varchar, "-", ParamDirection.Input, True)
        _dataAccess.AddParameter("@documentnumber", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteNonQuery()

        ' The quantity is formatted with the invariant culture, so the decimal point is always a
        ' dot. For 2.5 and record 7 the text is "exec [_update_stock_quantity] 2.5,2.5,7".
        _sqlText = "exec [_update_stock_quantity] " & Val(QuantityBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Val(QuantityBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & recordId
        _dataAccess.ExecuteSql(_sqlText)

        _sqlText = "exec [_get_headerid] " & GroupComboBox.SelectedValue & "," & customerId & "," & recordId
        ' headerId selects the header that receives the rebuilt item list at the end.
        Dim headerId As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))

        Dim itemList As String = ""
        Dim itemsData As System.Data.DataSet = CreateDataSet()

        ' recordId is sent as a quoted string literal here, unlike the unquoted ids above.
        _sqlText = "exec [_get_stock_items] '" & recordId & "'"
        _dataAccess.FillDataSet(_sqlText, itemsData)

        ' Builds a comma-separated list. A row with parentid 0 gives "code (name)", and any other
        ' row gives "code - name (parentname)". Rows A1/Box with parent 0 and B2/Lid under Box
        ' give "A1 (Box), B2 - Lid (Box)". With no rows the list stays empty.
        For i As Integer = 0 To itemsData.Tables(0).Rows.Count - 1
            ' Only the first row is written without the leading ", " separator.
            If i <> 0 Then
                If itemsData.Tables(0).Rows(i)("parentid") = 0 Then
                    itemList = itemList & ", " & itemsData.Tables(0).Rows(i)("code") & " (" & itemsData.Tables(0).Rows(i)("name") & ")"
                Else
                    itemList = itemList & ", " & itemsData.Tables(0).Rows(i)("code") & " - " & itemsData.Tables(0).Rows(i)("name") & " (" & itemsData.Tables(0).Rows(i)("parentname") & ")"
                End If
            Else
                If itemsData.Tables(0).Rows(i)("parentid") = 0 Then
                    itemList = itemsData.Tables(0).Rows(i)("code") & " (" & itemsData.Tables(0).Rows(i)("name") & ")"
                Else
                    itemList = itemsData.Tables(0).Rows(i)("code") & " - " & itemsData.Tables(0).Rows(i)("name") & " (" & itemsData.Tables(0).Rows(i)("parentname") & ")"
                End If
            End If
        Next

        ' The list is quote-doubled before it goes into the literal, so a name with an apostrophe
        ' still yields a parseable statement.
        _sqlText = "exec [_update_header_items] '" & QuoteSqlText(itemList) & "', " & headerId
        _dataAccess.ExecuteSql(_sqlText)

    End Sub

#End Region

#Region "Parametrli check proc"

    Public Sub InsertHeader(ByVal cid As Integer, ByVal aid As Integer, ByVal pid As Integer, ByVal stokid As Integer, ByVal orderid As Integer, ByVal actiondate As String)

        ' ParseExpression runs before any parameter is read, so whatever it changes on the form is
        ' already in place for the values below.
        ParseExpression()

        _dataAccess.SetCommand("pr_stokmouvementinsert", CommandKind.StoredProcedure)

        _dataAccess.AddParameter("@actiondate", SqlDataType.DateTime, actiondate, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ProductionDate", SqlDataType.DateTime, actiondate, ParamDirection.Input, True)
        _dataAccess.AddParameter("@customerid", SqlDataType.int, cid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@direction", SqlDataType.int, stokid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@directiontype", SqlDataType.int, 0, ParamDirection.Input, True)
        ' OnTransferClick refuses a zero Val of RemarksTextBox, so when called from there this
        ' value is never 0.
        _dataAccess.AddParameter("@unitprice", SqlDataType.float, Val(RemarksTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@stokid", SqlDataType.int, aid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@transactionunitprice", SqlDataType.float, Val(RemarksTextBox.Text), ParamDirection.Input, True)
        ' When called from OnTransferClick, pid is the selected type value.
        _dataAccess.AddParameter("@quantitiy", SqlDataType.int, pid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountid", SqlDataType.varchar, _accountText, ParamDirection.Input, True)
        ' Trim removes leading and trailing spaces, so a blank description is stored as an empty
        ' string.
        _dataAccess.AddParameter("@documentnumber", SqlDataType.varchar, Trim(DescriptionTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@statuscode", SqlDataType.varchar, stokid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@statusid", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@sono", SqlDataType.int, orderid, ParamDirection.Input, True)
        _dataAccess.AddParameter("@currencyid", SqlDataType.varchar, "-", ParamDirection.Input, True)
        _dataAccess.AddParameter("@currencyrate", SqlDataType.float, Val(RemarksTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount1", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@projectid", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@recordbaseid", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@new_defaultid", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@note", SqlDataType.varchar, "", ParamDirection.Input, True)

        If AppSettings.Language = "2" Then
            _dataAccess.AddParameter("@defaultid", SqlDataType.varchar, "-", ParamDirection.Input, True)
            _dataAccess.AddParameter("@orderdate", SqlDataType.DateTime, actiondate, ParamDirection.Input, True)
        Else
            _dataAccess.AddParameter("@defaultid", SqlDataType.varchar, "You have not ordered.", ParamDirection.Input, True)
            _dataAccess.AddParameter("@orderdate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If

        _dataAccess.AddParameter("@deliverymanid", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _dataAccess.AddParameter("@productiondateres", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@productiontime", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountrecordcode", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountingobject", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@administrator", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@accounttype", SqlDataType.varchar, ":", ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountbalance", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@old_projectid", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteNonQuery()

    End Sub

#End Region

#Region "Yenilə"

    ''' <summary>
    ''' Updates the current order line through pr_orderlineupdate and then rewrites its detail
    ''' lines. It adds one _add_detail_line per detail grid row, stores a comma-joined list of the
    ''' rows' codes, then calls SaveDetailRow and SaveDetailStock for each row. Last come
    ''' RefreshSummary and PostAdjustments. When OnGridKeyDown deletes a rate, it calls
    ''' RefreshSummary before this method, so the stored totals already exclude the removed row.
    ''' </summary>
    Public Sub SaveRecord()

        _dataAccess.SetCommand("pr_orderlineupdate", CommandKind.StoredProcedure)

        ' The line id is Val of AmountTextBox, so non-numeric text gives 0.
        _dataAccess.AddParameter("@orderlineid", SqlDataType.int, Val(AmountTextBox.Text), ParamDirection.Input, True)
        ' Dates go out as text formatted with AppSettings.DateFormat, so they carry a time only if
        ' that format includes one.
        _dataAccess.AddParameter("@date", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter("@o_stocknumber", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@b_customerid", SqlDataType.int, Val(CustomerLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@o_stockmuvement1id", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@o_stockmuvement2id", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Unlike the other lookups here, DetailsLookUp.EditValue is passed without Val.
        _dataAccess.AddParameter("@stokid", SqlDataType.int, DetailsLookUp.EditValue, ParamDirection.Input, True)
        _dataAccess.AddParameter("@stocktypeid", SqlDataType.int, Val(CategoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@accountid", SqlDataType.varchar, ItemLookUp.GetColumnValue("name"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@documentnumber", SqlDataType.varchar, DetailsLookUp.GetColumnValue("code"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@out_currencyrate", SqlDataType.int, 15, ParamDirection.Input, True)
        _dataAccess.AddParameter("@in_currencyrate", SqlDataType.int, 15, ParamDirection.Input, True)
        _dataAccess.AddParameter("@quantity", SqlDataType.float, Val(_quantity), ParamDirection.Input, True)
        _dataAccess.AddParameter("@unitprice", SqlDataType.float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@_bank", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@_commission", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@handlingcharges", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@subtotalamount", SqlDataType.float, _subtotal, ParamDirection.Input, True)
        _dataAccess.AddParameter("@cst", SqlDataType.float, _customs, ParamDirection.Input, True)
        _dataAccess.AddParameter("@vat", SqlDataType.float, _vat, ParamDirection.Input, True)
        _dataAccess.AddParameter("@oiv", SqlDataType.float, _excise, ParamDirection.Input, True)
        _dataAccess.AddParameter("@commission", SqlDataType.float, _commission, ParamDirection.Input, True)
        _dataAccess.AddParameter("@cargo", SqlDataType.float, _cargo, ParamDirection.Input, True)
        _dataAccess.AddParameter("@port", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@left_insurance", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@right_insurance", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@guarante", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@state", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@city", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@reliance_bank", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@finish", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@commission_bank", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@other", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@report_commission", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@quantity2", SqlDataType.float, Val(_quantity), ParamDirection.Input, True)
        _dataAccess.AddParameter("@unitprice2", SqlDataType.float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@domestruck", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@internationaltruck", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@financialagency", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@nationalcarriage", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@customspremium", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@contingentinsurance", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@haulingagency", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@defaultrepaymentagency", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@customers_1", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@customers_2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@welder", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@defaultinvoice", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@rebatecargocarcompanies", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@rebatecargoprimecustomer", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@rebatecargodocumentcompany", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@rebatecargocarriageworkcompanies", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@sca", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@sct", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@scc", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ska", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2014", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2015", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2016", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2017", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2018", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2019", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2020", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2021", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@quantity3", SqlDataType.float, Val(_quantity), ParamDirection.Input, True)
        _dataAccess.AddParameter("@unitprice3", SqlDataType.float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2022", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@totalamount", SqlDataType.float, Val(TotalTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@linequantity", SqlDataType.float, Val(ItemsGridView.GetFocusedRowCellValue("quantity")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@lineprice", SqlDataType.float, Val(ItemsGridView.GetFocusedRowCellValue("price")), ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2023", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@grid_text", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2024", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@costdivision2025", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@charge1", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@charge2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@charge3", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@userid", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' The delivery date picker supplies @stockmovementdate, separate from the @date taken from
        ' _datePicker.
        _dataAccess.AddParameter("@stockmovementdate", SqlDataType.DateTime, Format(DeliveryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter("@invoicestatus", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@stokcount", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@invoiceno", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@stokbarcode", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@stockrate", SqlDataType.float, Val(NameTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@code", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@supplierid", SqlDataType.int, Val(SupplierLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@itemid", SqlDataType.int, ItemLookUp.EditValue, ParamDirection.Input, True)
        _dataAccess.AddParameter("@note1", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@expiry", SqlDataType.nvarchar, Trim(ExpiryTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@itemname", SqlDataType.varchar, Trim(ItemLookUp.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@discount", SqlDataType.float, Val(_discountAmount), ParamDirection.Input, True)
        ' _taxAmount feeds @vatamount, _vat feeds @vat and _feeAmount feeds @exciseamount, so
        ' three different fields cover these tax values.
        _dataAccess.AddParameter("@vatamount", SqlDataType.float, Val(_taxAmount), ParamDirection.Input, True)
        _dataAccess.AddParameter("@exciseamount", SqlDataType.float, Val(_feeAmount), ParamDirection.Input, True)
        ' The six boxes map to @amount1 through @amount6 in this order: DetailsTextBox3,
        ' DetailsTextBox2, ContactTextBox, DetailsTextBox1, DetailsTextBox4 and DetailsTextBox5.
        ' ContactTextBox and DetailsTextBox5 are the fee percent and fee rate that
        ' RefreshSummary's Recalc methods read.
        _dataAccess.AddParameter("@amount1", SqlDataType.float, Val(DetailsTextBox3.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount2", SqlDataType.float, Val(DetailsTextBox2.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount3", SqlDataType.float, Val(ContactTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount4", SqlDataType.float, Val(DetailsTextBox1.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount5", SqlDataType.float, Val(DetailsTextBox4.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@amount6", SqlDataType.float, Val(DetailsTextBox5.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@currencyrate", SqlDataType.float, Val(ExtraTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@statuscode", SqlDataType.int, Val(Label4.Text), ParamDirection.Input, True)
        _dataAccess.ExecuteNonQuery()

        ' Each grid row becomes one line numbered from 1. The quantity uses the invariant culture,
        ' so 3.5 is sent as 3.5, and the branch code is quote-doubled before it is quoted.
        For i As Integer = 0 To DetailsGridView.RowCount - 1
            _sqlText = "exec [_add_detail_line] " & Val(Label4.Text) & "," & DetailsLookUp.EditValue & ",'" & QuoteSqlText(AppSettings.BranchCode) & "'" & "," & (i + 1) & "" & "," & Val(DetailsGridView.GetRowCellValue(i, "quantity")).ToString(System.Globalization.CultureInfo.InvariantCulture)
            _dataAccess.ExecuteSql(_sqlText)
        Next

        Dim codes As String = ""
        ' Rows with an empty code are skipped. Convert.ToString turns a null cell into an empty
        ' string, so null codes are skipped too, and codes "A", "" and "C" give "A,C".
        For i As Integer = 0 To DetailsGridView.RowCount - 1
            If Convert.ToString(DetailsGridView.GetRowCellValue(i, "code")) <> "" Then
                ' A comma is added only once a first code exists, so the list never starts with
                ' one.
                If codes <> "" Then
                    codes = codes & "," & DetailsGridView.GetRowCellValue(i, "code")
                Else
                    codes = CStr(DetailsGridView.GetRowCellValue(i, "code"))
                End If
            End If
        Next

        ' An empty list is still sent, as '' for the record.
        _sqlText = "exec [_update_detail_codes] '" & QuoteSqlText(codes) & "', " & Val(Label4.Text)
        _dataAccess.ExecuteSql(_sqlText)

        ' Runs only after every line and the code list are stored. Each row gets SaveDetailRow
        ' first and then SaveDetailStock.
        For i As Integer = 0 To DetailsGridView.RowCount - 1
            SaveDetailRow(i)
            SaveDetailStock(i)
        Next

        ' The totals and TotalTextBox are recomputed from the grid after the save and before
        ' PostAdjustments.
        RefreshSummary()
        PostAdjustments()

    End Sub

    ''' <summary>
    ''' Doubles single quotes so the text can sit inside a SQL string literal, turning it's into
    ''' it''s. Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

#End Region

End Class

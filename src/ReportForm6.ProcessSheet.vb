' Partial form code that fills a process-sheet template with values from the form, records it
' through AppSettings.InsertContract, opens invoice, order and delivery reports for one selected
' record, and recomputes the amounts of detail rows. The record-level handlers share one rule:
' ItemGridView must have exactly one selected row, and that row's Code must equal the number
' parsed from AmountLabel. AmountLabel is therefore the key that ties the list, the reports, the
' inserted contract and the record-creation commands together. RecalculateRow writes derived
' amounts into one DataRow, re-sums the whole DetailGridView into TaxTextBox and DiscountTextBox,
' and then calls RecalculateFirstTotals and RecalculateSecondTotals, the same pair the two refresh
' handlers call. ComputeTotals separately adds detail-grid columns into class fields.
Partial Public Class ReportForm6
    Inherits System.Windows.Forms.Form

    '*===========================Khai báo biến===========================*

    '*===========================Sự kiện===========================*
    'đồng bộ dữ liệu vào phiếu qui trình
    Public Sub SaveDocument()
        ' Guard: the method returns without saving or showing anything unless the customer code
        ' has exactly 10 characters, the customer ID is numeric and the customer name contains no
        ' apostrophe. Because Or is used rather than OrElse, all three lookups are evaluated even
        ' when an earlier test already fails.
        If GetStringLength(ToText(GetLookUpColumnValue(CustomerLookUp, "Code"))) <> 10 Or Not IsNumeric(GetObjectValue(GetLookUpColumnValue(CustomerLookUp, "ID"))) Or StringContains(ToText(GetLookUpColumnValue(CustomerLookUp, "Name")), "'") Then Exit Sub
        ' _sourceName starts as a copy of _searchText, and only the copy is rewritten, so the
        ' search text keeps its placeholders for the next call.
        _sourceName = _searchText
        ' Records each placeholder already handled, so the loop can detect a placeholder it cannot
        ' remove.
        Dim doneTokens As New List(Of String)
        ' Runs while any "@" is left in the text. Each pass handles the first placeholder found.
        While StringContains(_sourceName, "@")
            Substring(_sourceName, IndexOfText(_sourceName, "(") + 1, IndexOfText(_sourceName, ")") - IndexOfText(_sourceName, "(") - 1)
            ' The placeholder runs from the first "@" up to, but not including, the first ")". For
            ' example, "Qty (@TRQ1)" gives "@TRQ1", and with QuantityTextBox showing 5 the text
            ' becomes "Qty (5)".
            Dim placeholder As String = Substring(_sourceName, IndexOfText(_sourceName, "@"), (IndexOfText(_sourceName, ")") - IndexOfText(_sourceName, "@")))
            ' A placeholder that matches no Case stays in the text, so it would be extracted again
            ' on every pass. Stopping at the first repeat ends the loop, but it also leaves any
            ' later placeholders unreplaced.
            If doneTokens.Contains(placeholder) Then Exit While
            doneTokens.Add(placeholder)
            ' Each Case takes its replacement from one form value: the unit name in AppSettings or
            ' the displayed text of one control. A token not listed here is left as it is.
            Select Case placeholder
                Case "@TENSOF"
                    _sourceName = ReplaceText(_sourceName, placeholder, AppSettings.UnitName)
                Case "@MASOF"
                    _sourceName = ReplaceText(_sourceName, placeholder, GetControlText(PriceTextBox))
                Case "@TRQ1"
                    _sourceName = ReplaceText(_sourceName, placeholder, GetControlText(QuantityTextBox))
                Case "@PROJECT"
                    _sourceName = ReplaceText(_sourceName, placeholder, GetControlText(AmountTextBox))
                Case "@TRQ3"
                    _sourceName = ReplaceText(_sourceName, placeholder, GetControlText(AmountBox))
                Case "@TRQ2"
                    _sourceName = ReplaceText(_sourceName, placeholder, GetControlText(DiscountBaseBox))
                Case "@NGAYCX"
                    _sourceName = ReplaceText(_sourceName, placeholder, GetControlText(OrderDateEdit))
                Case "@SOFCODE"
                    _sourceName = ReplaceText(_sourceName, placeholder, GetControlText(CustomerLookUp))
            End Select
        End While
        ' In the "DataConfig" configuration the user first sees the filled text and must confirm
        ' before anything is inserted, and the record is tagged "SOFGOC". In every other
        ' configuration the insert happens at once, tagged "SOF".
        If CompareText(AppSettings.ConfigCode, "DataConfig", False) = 0 Then
            ' The message joins the customer name and the filled template, with a carriage return
            ' between them, so the user can check the text before syncing.
            ShowMessageBox(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects("Phần tử ", GetLookUpColumnValue(CustomerLookUp, "Name")), " không có quy trình cụ thể."), vbCr), _sourceName), MsgBoxStyle.OkOnly, Nothing)
            If ShowMessageBox("Bạn có muốn đồng bộ dữ liệu ở phiếu qui trình gốc không?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                ' The amount from AmountLabel is parsed, rounded and converted with CInt, which
                ' throws OverflowException if the rounded value is outside the Int32 range.
                AppSettings.InsertContract(ObjectToText(GetLookUpColumnValue(CustomerLookUp, "ID")), _sourceName, CInt(RoundValue(ParseNumber(GetControlText(AmountLabel)))), "SOFGOC")
            End If
        Else
            ' Same insert as the confirmed branch, with the same customer ID, text and rounded
            ' amount, but with the "SOF" tag and no prompt.
            AppSettings.InsertContract(ObjectToText(GetLookUpColumnValue(CustomerLookUp, "ID")), _sourceName, CInt(RoundValue(ParseNumber(GetControlText(AmountLabel)))), "SOF")
        End If
    End Sub
    '*===========================Control Event===========================*
    Private Sub ShowItemDetails(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Acts only when exactly one row is selected. With no selection or several selected rows,
        ' nothing happens and no message appears.
        If GetSelectedRowsCount(ItemGridView) = 1 Then
            ' The focused row counts as synchronized only when its Code equals the numeric value
            ' of AmountLabel. For example, Code 1024 with AmountLabel "1024" opens the report,
            ' while any other value shows the "not synchronized" notice.
            If ObjectsEqual(GetFocusedCellValue(ItemGridView, "Code"), ParseNumber(GetControlText(AmountLabel)), False) Then
                ' The report is opened with the same rounded integer key that SaveDocument sends
                ' to InsertContract.
                ShowInvoiceReport(CInt(RoundValue(ParseNumber(GetControlText(AmountLabel)))), AppSettings.InvoiceReportName)
            Else
                ShowMessageBox("Phiếu này chưa được đồng bộ. Bạn hãy chọn chức năng đồng bộ.", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same selection and Code check as ShowItemDetails, but it opens the order report.
    ''' </summary>
    Private Sub EditItem(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRowsCount(ItemGridView) = 1 Then
            If ObjectsEqual(GetFocusedCellValue(ItemGridView, "Code"), ParseNumber(GetControlText(AmountLabel)), False) Then
                ' EditItem and RemoveItem make the same ShowOrderReport call and differ only in
                ' the last argument, False here and True in RemoveItem.
                ShowOrderReport(CInt(RoundValue(ParseNumber(GetControlText(AmountLabel)))), AppSettings.OrderReportName, False)
            Else
                ShowMessageBox("Phiếu này chưa được đồng bộ. Bạn hãy chọn chức năng đồng bộ.", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same selection and Code check as EditItem. It calls ShowOrderReport with True as the final
    ''' argument.
    ''' </summary>
    Private Sub RemoveItem(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRowsCount(ItemGridView) = 1 Then
            If ObjectsEqual(GetFocusedCellValue(ItemGridView, "Code"), ParseNumber(GetControlText(AmountLabel)), False) Then
                ShowOrderReport(CInt(RoundValue(ParseNumber(GetControlText(AmountLabel)))), AppSettings.OrderReportName, True)
            Else
                ShowMessageBox("Phiếu này chưa được đồng bộ. Bạn hãy chọn chức năng đồng bộ.", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    'thêm chứng từ mới
    Private Sub ConfirmAndSaveRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Nothing runs unless the user answers Yes.
        If ShowMessageBox("Bạn có muốn thêm chứng từ mới?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ' The command text is "@CRCode" followed by the AmountLabel number, and its scalar
            ' result decides whether the record may be added.
            _sqlText = ConcatText("@CRCode", NumberToText(ParseNumber(GetControlText(AmountLabel))))

            ' Both writes and SaveRecord run only when the scalar result equals 0. Any other
            ' result, including a non-zero count, shows the "cannot add" message and changes
            ' nothing.
            If ObjectsEqual(_command.ExecuteScalar(_sqlText), 0, False) Then
                ' The first write uses TotalLabel, not AmountLabel, as its numeric argument.
                _sqlText = ConcatText("@AM2COA", NumberToText(ParseNumber(GetControlText(TotalLabel))))
                _command.ExecuteNonQuery(_sqlText)
                ' The second write is keyed by AmountLabel again, matching the check above.
                _sqlText = ConcatText("@AMCRC", NumberToText(ParseNumber(GetControlText(AmountLabel))))
                _command.ExecuteNonQuery(_sqlText)
                ' Reloads the records with the default filter after both writes. ShowReadyState
                ' runs on both outcomes, so the form returns to its idle state either way.
                SaveRecord(AppSettings.DefaultFilter, 0)
                ShowReadyState()
            Else
                ShowMessageBox("Không thể thêm chứng từ mới.", MsgBoxStyle.Information, Nothing)
                ShowReadyState()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same selection and Code check as the other record handlers, but it opens the delivery
    ''' report.
    ''' </summary>
    Private Sub PrintItem(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRowsCount(ItemGridView) = 1 Then
            If ObjectsEqual(GetFocusedCellValue(ItemGridView, "Code"), ParseNumber(GetControlText(AmountLabel)), False) Then
                ShowDeliveryReport(CInt(RoundValue(ParseNumber(GetControlText(AmountLabel)))), AppSettings.DeliveryReportName)
            Else
                ShowMessageBox("Phiếu này chưa được đồng bộ. Bạn hãy chọn chức năng đồng bộ.", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    '*===========================Processing Data===========================*
    'tính lại số liệu của dòng
    Public Sub RecalculateRow(ByVal e As DataRow)
        ' The branch is chosen from the focused DetailGridView row's Type cell, and the nested
        ' conditions also read focused-row cells, while all values are read from and written to e.
        ' The results are consistent only when e is the focused row.
        Dim sSelect As Object = GetFocusedCellValue(DetailGridView, "Type")
        ' In each branch the steps run in order, and later steps read fields written by earlier
        ' ones. Every value is stored as text formatted with AppSettings.NumberFormat and read
        ' back through ValueToNumber, so the format must round-trip.
        If ObjectsEqual(sSelect, "ExcessMeal", False) Then
            ' Senten is written here and again two steps below, so the value it keeps is Owned
            ' minus Paid.
            SetRowValue(e, "Senten", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Quantity"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "Price"))), AppSettings.NumberFormat))
            ' For example, Completed 100 and Pay 20 give Owned 120. With Paid 50, Senten then ends
            ' as 70.
            SetRowValue(e, "Owned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Completed"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "Pay"))), AppSettings.NumberFormat))
            SetRowValue(e, "Senten", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Owned"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Paid"))), AppSettings.NumberFormat))
            SetRowValue(e, "Mode", "RCI")
        ElseIf ObjectsEqual(sSelect, "Fuel", False) Then
            ' Fuel rows: Revenue is Distance times UnitPrice, then Completed is Owned plus
            ' Surcharge, then Composite is Completed minus Discount. For example, Owned 100,
            ' Surcharge 20 and Discount 5 give Completed 120 and Composite 115.
            SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Distance"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "UnitPrice"))), AppSettings.NumberFormat))
            SetRowValue(e, "Completed", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Owned"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "Surcharge"))), AppSettings.NumberFormat))
            SetRowValue(e, "Composite", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Completed"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Discount"))), AppSettings.NumberFormat))
            SetRowValue(e, "CheckMode", "RCF")
        ElseIf ObjectsEqual(sSelect, "PermitFee", False) Then
            ' PermitFee rows: Composite is Cost times UnitPrice, Completed is Owned plus Fee, and
            ' the existing Senten is reduced by Discount.
            SetRowValue(e, "Composite", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Cost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "UnitPrice"))), AppSettings.NumberFormat))
            SetRowValue(e, "Completed", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Owned"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "Fee"))), AppSettings.NumberFormat))
            SetRowValue(e, "Senten", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Senten"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Discount"))), AppSettings.NumberFormat))
            SetRowValue(e, "Mode", "RCP")
        ElseIf ObjectsEqual(sSelect, "RouteFee", False) Then
            ' RouteFee rows: Revenue is Days times Price, Fee is added onto the existing Senten,
            ' and Composite is Completed minus Paid.
            SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Days"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "Price"))), AppSettings.NumberFormat))
            SetRowValue(e, "Senten", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Senten"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "Fee"))), AppSettings.NumberFormat))
            SetRowValue(e, "Composite", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Completed"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Paid"))), AppSettings.NumberFormat))
            SetRowValue(e, "CheckMode", "RCR")
        ElseIf ObjectsEqual(sSelect, "ByCostFee", False) Then
            ' Multiplying by 1 copies Amount into Senten in numeric form before it is formatted.
            SetRowValue(e, "Senten", FormatValue(1 * ValueToNumber(GetObjectValue(GetRowValue(e, "Amount"))), AppSettings.NumberFormat))
            ' Revenue is written twice, so its final value is Owned minus Advance.
            SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Revenue"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "Surcharge"))), AppSettings.NumberFormat))
            SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Owned"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Advance"))), AppSettings.NumberFormat))
            SetRowValue(e, "CheckMode", "RCB")
        ElseIf ObjectsEqual(sSelect, "Tax", False) Then
            ' Three cases: CostLimit equal to Cost sets Revenue from FixedCost. If they differ, a
            ' Days value above MaxDays sets Senten from BaseCost; otherwise Composite comes from
            ' Days times DayPrice.
            If NotEqualConditional(GetFocusedCellValue(DetailGridView, "CostLimit"), GetFocusedCellValue(DetailGridView, "Cost"), False) Then
                If IsGreaterConditional(GetFocusedCellValue(DetailGridView, "Days"), GetFocusedCellValue(DetailGridView, "MaxDays"), False) Then
                    SetRowValue(e, "Senten", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "BaseCost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "UnitPrice"))), AppSettings.NumberFormat))
                Else
                    SetRowValue(e, "Composite", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Days"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "DayPrice"))), AppSettings.NumberFormat))
                End If
            Else
                SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "FixedCost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "UnitPrice"))), AppSettings.NumberFormat))
            End If
            ' This step runs after whichever case applied, so BankFee is added to the Revenue
            ' already in the row, whether or not the case above wrote it.
            SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Revenue"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "BankFee"))), AppSettings.NumberFormat))
            SetRowValue(e, "Owned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Senten"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Refund"))), AppSettings.NumberFormat))
            ' Type is written back as "Tax" on the row.
            SetRowValue(e, "Type", "Tax")
        ElseIf ObjectsEqual(sSelect, "Receipt", False) Then
            ' Three cases: Weight equal to Cost sets Revenue from BaseCost times Price. If they
            ' differ, Days below MinDays uses Cost times Rate, and otherwise ExtraCost times
            ' DayPrice, both into Senten.
            If NotEqualConditional(GetFocusedCellValue(DetailGridView, "Weight"), GetFocusedCellValue(DetailGridView, "Cost"), False) Then
                If LessConditional(GetFocusedCellValue(DetailGridView, "Days"), GetFocusedCellValue(DetailGridView, "MinDays"), False) Then
                    SetRowValue(e, "Senten", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Cost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "Rate"))), AppSettings.NumberFormat))
                Else
                    SetRowValue(e, "Senten", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "ExtraCost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "DayPrice"))), AppSettings.NumberFormat))
                End If
            Else
                SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "BaseCost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "Price"))), AppSettings.NumberFormat))
            End If
            ' Completed is built from Senten and BankFee, and Revenue is Composite minus Advance,
            ' whichever case ran above.
            SetRowValue(e, "Completed", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Senten"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "BankFee"))), AppSettings.NumberFormat))
            SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Composite"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Advance"))), AppSettings.NumberFormat))
            SetRowValue(e, "CheckMode", "Receipt")
        ElseIf ObjectsEqual(sSelect, "ChiPhiKhac", False) Then
            ' Trips times TripPrice times Rate, divided by 10000. For example, 2 trips at 50,000
            ' with Rate 100 give 1,000. Plus 200 then makes Owned 1,200, and Discount 100 leaves
            ' Revenue at 1,100.
            SetRowValue(e, "Owned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Trips"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "TripPrice"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "Rate"))) / 10000, AppSettings.NumberFormat))
            SetRowValue(e, "Owned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Owned"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "Plus"))), AppSettings.NumberFormat))
            SetRowValue(e, "Revenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Owned"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Discount"))), AppSettings.NumberFormat))
            SetRowValue(e, "ModeType", "MDI")
        End If
        ' This runs after the type branch and overwrites Owned whichever branch ran. Here the
        ' fixed patterns are used instead of AppSettings.NumberFormat.
        If ObjectsEqual(GetFocusedCellValue(DetailGridView, "HasTax"), True, False) Then
            ' With tax, Owned is Revenue minus Deduct and TotalRevenue is Owned plus VAT. For
            ' example, Revenue 1,100, Deduct 100 and VAT 50 give Owned 1,000 and TotalRevenue
            ' 1,050.
            SetRowValue(e, "Owned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Revenue"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Deduct"))), "#,##0"))
            SetRowValue(e, "TotalRevenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Owned"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "VAT"))), "#,##0.00"))
        Else
            ' Without tax, Owned is copied from Composite and LockRevenue mirrors it.
            SetRowValue(e, "Owned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Composite"))), "#,##0"))
            SetRowValue(e, "LockRevenue", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Owned"))), "#,##0.##"))
        End If

        ' The cost side follows the same pattern as the revenue side, chosen by the focused row's
        ' ByCost cell and applied to the Cost* fields of e.
        Dim sChiPhi As Object = GetFocusedCellValue(DetailGridView, "ByCost")
        If ObjectsEqual(sChiPhi, "Int", False) Then
            ' CostAmount is written twice, so it ends as CostCompleted minus CostPaid.
            SetRowValue(e, "CostAmount", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostQuantity"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostPrice"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostOwned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostOwned"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "CostPay"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostAmount", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostCompleted"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "CostPaid"))), AppSettings.NumberFormat))
            SetRowValue(e, "ByCost", "Int")
        ElseIf ObjectsEqual(sChiPhi, "Ext", False) Then
            SetRowValue(e, "CostAmount", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostDistance"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostPrice"))), AppSettings.NumberFormat))
            ' CostTotal is written twice, so its final value is CostOwned minus CostDeduct.
            SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostTotal"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "CostFee"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostOwned"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "CostDeduct"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostMode", "Ext")
        ElseIf ObjectsEqual(sChiPhi, "Fixed", False) Then
            ' Each step reads the value the previous one just wrote. For example, FixedCost 10 and
            ' CostRate 3 give CostCompleted 30, and CostPay 5 makes CostOwned 35.
            SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "FixedCost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostRate"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostOwned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostCompleted"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "CostPay"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostAmount"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "CostAdvance"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostModeType", "LCF")
        ElseIf ObjectsEqual(sChiPhi, "ByWeight", False) Then
            ' CostTotal is written twice, so it ends as CostComposite minus CostDiscount.
            SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Weight"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostPrice"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostOwned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostAmount"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "CostSurcharge"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostComposite"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "CostDiscount"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostMode", "ByWeight")
        ElseIf ObjectsEqual(sChiPhi, "Lump", False) Then
            ' Multiplying by 1 copies CostBase into CostComposite. CostCompleted then gains
            ' CostSurcharge and loses CostAdvance.
            SetRowValue(e, "CostComposite", FormatValue(1 * ValueToNumber(GetObjectValue(GetRowValue(e, "CostBase"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostCompleted"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "CostSurcharge"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostCompleted"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "CostAdvance"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostCheck", "LCL")
        ElseIf ObjectsEqual(sChiPhi, "Night", False) Then
            ' The first CostCompleted value can be replaced in the else case below and again by
            ' the final step of this branch.
            SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "TripPrice"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostPrice"))), AppSettings.NumberFormat))
            ' Three cases: CostLimit equal to BaseCost sets CostTotal from Cost times CostBase. If
            ' they differ, CostLimit above MinDays sets CostOwned from MaxDays times NightPrice,
            ' and otherwise CostCompleted comes from Weight times NightPrice.
            If NotEqualConditional(GetFocusedCellValue(DetailGridView, "CostLimit"), GetFocusedCellValue(DetailGridView, "BaseCost"), False) Then
                If IsGreaterConditional(GetFocusedCellValue(DetailGridView, "CostLimit"), GetFocusedCellValue(DetailGridView, "MinDays"), False) Then
                    SetRowValue(e, "CostOwned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "MaxDays"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "NightPrice"))), AppSettings.NumberFormat))
                Else
                    SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Weight"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "NightPrice"))), AppSettings.NumberFormat))
                End If
            Else
                SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Cost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostBase"))), AppSettings.NumberFormat))
            End If
            ' CostTotal ends as CostOwned plus CostSurcharge, and CostCompleted as that total
            ' minus CostPaid.
            SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostOwned"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "CostSurcharge"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostTotal"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "CostPaid"))), AppSettings.NumberFormat))
            SetRowValue(e, "ByCost", "LCN")
        ElseIf ObjectsEqual(sChiPhi, "Daily", False) Then
            ' Three cases: Weight equal to MaxDays uses FixedCost times CostPrice. If they differ,
            ' Weight below MaxDays uses MinDays times DailyPrice, and otherwise Days times
            ' DailyPrice.
            If NotEqualConditional(GetFocusedCellValue(DetailGridView, "Weight"), GetFocusedCellValue(DetailGridView, "MaxDays"), False) Then
                If LessConditional(GetFocusedCellValue(DetailGridView, "Weight"), GetFocusedCellValue(DetailGridView, "MaxDays"), False) Then
                    SetRowValue(e, "CostComposite", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "MinDays"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "DailyPrice"))), AppSettings.NumberFormat))
                Else
                    SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "Days"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "DailyPrice"))), AppSettings.NumberFormat))
                End If
            Else
                SetRowValue(e, "CostComposite", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "FixedCost"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostPrice"))), AppSettings.NumberFormat))
            End If
            SetRowValue(e, "CostOwned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostAmount"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "CostSurcharge"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostCompleted"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "CostRefund"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostModeType", "Daily")
        ElseIf ObjectsEqual(sChiPhi, "Trip", False) Then
            ' Same /10000 scaling as the ChiPhiKhac revenue case. For example, 2 trips, distance
            ' 100 and rate 50 give 2 × 100 × 50 / 10000 = 1.
            SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostTrips"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostDistance"))) * ValueToNumber(GetObjectValue(GetRowValue(e, "CostRate"))) / 10000, AppSettings.NumberFormat))
            SetRowValue(e, "CostComposite", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostAmount"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "CostPay"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostOwned", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostOwned"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "CostPaid"))), AppSettings.NumberFormat))
            SetRowValue(e, "CostMode", "ChiPhiKhac")
        End If
        ' This runs after the cost branch and overwrites CostTotal or CostCompleted whichever
        ' branch ran. It uses the same Deduct and VAT fields as the revenue tax step.
        If ObjectsEqual(GetFocusedCellValue(DetailGridView, "CostTax"), True, False) Then
            SetRowValue(e, "CostTotal", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostTotal"))) - ValueToNumber(GetObjectValue(GetRowValue(e, "Deduct"))), "#,##0.0"))
            SetRowValue(e, "CostLock", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostOwned"))) + ValueToNumber(GetObjectValue(GetRowValue(e, "VAT"))), "#,##0.00"))
        Else
            ' Without cost tax, CostCompleted copies CostOwned and CostLock mirrors it.
            SetRowValue(e, "CostCompleted", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostOwned"))), "#,##0"))
            SetRowValue(e, "CostLock", FormatValue(ValueToNumber(GetObjectValue(GetRowValue(e, "CostCompleted"))), "#,##0.00"))
        End If
        ' The text box is the running total. It is cleared first, then each row's value is added
        ' to its parsed text and written back. For example, rows with Completed 120 and 80 leave
        ' 200.
        ClearTextBox(TaxTextBox)
        For i As Integer = 0 To GetRowCount(DetailGridView) - 1
            SetControlText(TaxTextBox, NumberToText(ParseNumber(GetControlText(TaxTextBox)) + ValueToNumber(GetObjectValue(GetRowCellValueAt(DetailGridView, i, "Completed")))))
        Next
        ' Same accumulation for the CostComposite column, over every row in the grid, not only e.
        ClearTextBox(DiscountTextBox)
        For j As Integer = 0 To GetRowCount(DetailGridView) - 1
            SetControlText(DiscountTextBox, NumberToText(ParseNumber(GetControlText(DiscountTextBox)) + ValueToNumber(GetObjectValue(GetRowCellValueAt(DetailGridView, j, "CostComposite")))))
        Next
        ' Both total routines run after the text boxes are refilled, in the same order the refresh
        ' handlers use.
        RecalculateFirstTotals()
        RecalculateSecondTotals()
    End Sub
    '*===========================Calculate===========================*
    'tính doanh thu
    Public Sub ComputeTotals()
        ' All four fields are reset first, so repeated calls do not add onto earlier results.
        _fixedAmountA = 0.0
        _discountTotal = 0.0
        _fixedAmountD = 0.0
        _fixedAmountB = 0.0
        For I As Integer = 0 To GetRowCount(DetailGridView) - 1
            _fixedAmountA = _fixedAmountA + ValueToNumber(GetObjectValue(GetRowCellValueAt(DetailGridView, I, "Senten")))
            ' Unlike the other fields, this one is assigned rather than summed, so after the loop
            ' it holds the last row's Senten, or 0 when the grid has no rows.
            _fixedAmountB = ValueToNumber(GetObjectValue(GetRowCellValueAt(DetailGridView, I, "Senten")))
            ' For example, rows with Completed 120 and 80 give _discountTotal 200, and Owned 1,000
            ' and 500 give _fixedAmountD 1,500.
            _discountTotal = _discountTotal + ValueToNumber(GetObjectValue(GetRowCellValueAt(DetailGridView, I, "Completed")))
            _fixedAmountD = _fixedAmountD + ValueToNumber(GetObjectValue(GetRowCellValueAt(DetailGridView, I, "Owned")))
        Next
    End Sub
    '*===========================Handle Event===========================*
    Private Sub OnSelectionRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Selection changes trigger the same total recalculation that RecalculateRow finishes
        ' with.
        RecalculateFirstTotals()
        RecalculateSecondTotals()
    End Sub
    Private Sub OnDataRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Identical to OnSelectionRefresh, so a data change and a selection change refresh the
        ' totals the same way.
        RecalculateFirstTotals()
        RecalculateSecondTotals()
    End Sub
    '*============================Export Excel============================*
    Private Sub ExportToFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Nothing is exported unless the dialog returns OK, so Cancel leaves no file behind.
        Dim SaveFile As SaveFileDialog = CreateSaveFileDialog()
        If ShowCommonDialog(SaveFile) = Windows.Forms.DialogResult.OK Then
            ' Exports ItemGridView, the record list, not the detail rows. ".xls" is appended to
            ' the name returned by GetFileName unless it already ends with it.
            ExportGridToXls(ItemGridView, If(GetFileName(SaveFile).EndsWith(".xls", StringComparison.OrdinalIgnoreCase), GetFileName(SaveFile), ConcatText(GetFileName(SaveFile), ".xls")))
        End If
    End Sub

End Class

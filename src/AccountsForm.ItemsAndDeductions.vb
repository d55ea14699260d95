Imports DevExpress.XtraPrinting
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls

Partial Public Class AccountsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves a sale line for the current entry after four checks: an account is chosen, the amount
    ''' is not zero, the stock limit holds, and a count is not zero. Any failed check shows a
    ''' message and returns before anything is written, and only the failing control gets focus.
    ''' </summary>
    Private Sub SaveSaleRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A selected index of -1 means no account is chosen.
        If GetSelectedIndex(SaleAccountComboBox) = -1 Then
            ShowMessageBox([Module].uq(Of String)(2814771052UI), MsgBoxStyle.Information, Nothing)
            FocusControl(SaleAccountComboBox)
            Exit Sub
        End If
        ' The amount is parsed again from the text box each time it is used, and a parsed value of
        ' 0 stops the save.
        If ParseVal(GetControlText(SaleAmountTextBox)) = 0 Then
            ShowMessageBox([Module].up(Of String)(997626728UI), MsgBoxStyle.Information, Nothing)
            FocusControl(SaleAmountTextBox)
            Exit Sub
        End If
        Dim c As Double = 0
        ' _sql is a shared field that every query in this class overwrites, so it holds this
        ' statement only until the next call. The scalar here is keyed by the parsed entry id.
        _sql = ConcatTwoStrings([Module].uq(Of String)(75234623UI), ConvertDoubleToString(ParseVal(GetControlText(EntryIdTextBox))))
        c = ConvertObjectToDouble(_dataAccess.ExecuteScalar(_sql))
        ' The limit check applies only when AppSettings.StockLimitMode matches the expected
        ' string, since CompareStrings returns 0 on a match. In any other mode the amount may
        ' exceed the scalar.
        If CompareStrings(AppSettings.StockLimitMode, [Module].ur(Of String)(3876648612UI), False) = 0 Then
            ' Only a strictly greater amount fails: 150 against a scalar of 120 is rejected, while
            ' 120 against 120 passes.
            If ParseVal(GetControlText(SaleAmountTextBox)) > ParseObjectValue(CObj(c)) Then
                ShowMessageBox([Module].us(Of String)(2160702233UI), MsgBoxStyle.Information, Nothing)
                FocusControl(SaleAmountTextBox)
                Exit Sub
            End If
        End If
        Dim de As String = ""
        ' Builds a date-range fragment from the period bounds in SqlDateFormat.
        ' SaveSecondaryRecord builds the same pieces with a different closing string, so the two
        ' fragments are not interchangeable.
        de = ConcatenateStrings(New String() {[Module].ur(Of String)(2747345735UI), FormatValue(CObj(AppSettings.PeriodStart), AppSettings.SqlDateFormat), [Module].ur(Of String)(1598280578UI), FormatValue(CObj(AppSettings.PeriodEnd), AppSettings.SqlDateFormat), [Module].ur(Of String)(1982146832UI)})
        ' A count of 0 aborts the save after the limit check but before SaveLineItems, so nothing
        ' is written.
        Dim i As Integer = CountByCode([Module].ut(Of String)(2412527541UI))
        If i = 0 Then
            ShowMessageBox([Module].ur(Of String)(2006216160UI), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' The entry id text goes through ParseVal, RoundNumber and CInt, the same chain used for
        ' RunReport below, so both receive the same integer id. The CountBox text, filled by
        ' LoadDefaultAmount, is passed on as text.
        SaveLineItems(CInt(RoundNumber(ParseVal(GetControlText(EntryIdTextBox)))), i, GetControlText(CountBox), de, GetControlText(SaleNotesTextBox))
        ShowMessageBox([Module].up(Of String)(1168951290UI), MsgBoxStyle.Information, Nothing)
        ' Only the amount and description are cleared, so the account selection stays for the next
        ' line.
        ClearTextBox(SaleAmountTextBox)
        ClearTextBox(SaleDescriptionTextBox)
        ' Re-runs the report for this entry and reloads the selection so the grid shows the saved
        ' line.
        RunReport(AppSettings.DefaultFilter, CInt(RoundNumber(ParseVal(GetControlText(EntryIdTextBox)))))
        FocusControl(EntryGrid)
        LoadSelectedEntry()
    End Sub
    ''' <summary>
    ''' Prints the receipt report only when exactly one row is selected in EntryGridView and that
    ''' row's id column matches the parsed entry id. With zero or several selected rows nothing
    ''' happens and no message is shown.
    ''' </summary>
    Private Sub EditSelectedRow(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRowsCount(EntryGridView) = 1 Then
            ' The cell object is compared with the Double produced by ParseVal, not with the raw
            ' text.
            If ConditionalCompareEqual(GetFocusedRowCellValue(EntryGridView, [Module].ur(Of String)(2178294993UI)), CObj(ParseVal(GetControlText(EntryIdTextBox))), False) Then
                PrintReport(CInt(RoundNumber(ParseVal(GetControlText(EntryIdTextBox)))), AppSettings.ReceiptReportName)
            Else
                ShowMessageBox([Module].uq(Of String)(1887290845UI), MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The member name is resolved at run time, so any sender that exposes that member works, and
    ''' the sender type is not checked here.
    ''' </summary>
    Private Sub HighlightAquamarine(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LateSetMember(sender, Nothing, [Module].ur(Of String)(3297094911UI), New Object() {Color.Aquamarine}, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Shared focus handler for text boxes, combo boxes and LookUpEdits. It stores the editor's
    ''' current back color in _previousBackColor, paints it light green, and opens its list (combo
    ''' drop-down or lookup popup). Other sender types are left unchanged. Because
    ''' _previousBackColor is a single field, each focus overwrites the color saved from the
    ''' previous editor.
    ''' </summary>
    Private Sub HighlightFocusedEditor(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is TextBox Then
            Dim t As TextBox
            t = CType(sender, TextBox)
            _previousBackColor = GetControlBackColor(t)
            SetControlBackColor(t, Color.LightGreen)
        ElseIf TypeOf sender Is ComboBox Then
            Dim cmb As ComboBox
            cmb = CType(sender, ComboBox)
            _previousBackColor = GetControlBackColor(cmb)
            SetControlBackColor(cmb, Color.LightGreen)
            SetComboDroppedDown(cmb, True)
        ElseIf TypeOf sender Is DevExpress.XtraEditors.LookUpEdit Then
            Dim lk As DevExpress.XtraEditors.LookUpEdit
            lk = CType(sender, DevExpress.XtraEditors.LookUpEdit)
            _previousBackColor = GetControlBackColor(lk)
            SetControlBackColor(lk, Color.LightGreen)
            ShowEditPopup(lk)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same selection and id check as EditSelectedRow, then prints a label for the entry.
    ''' It differs from AddItemRowWithDefault only in the second PrintLabel argument (False here)
    ''' and in the message shown on a mismatch.
    ''' </summary>
    Private Sub AddItemRow(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRowsCount(EntryGridView) = 1 Then
            If ConditionalCompareEqual(GetFocusedRowCellValue(EntryGridView, [Module].ur(Of String)(2178294993UI)), CObj(ParseVal(GetControlText(EntryIdTextBox))), False) Then
                PrintLabel(CInt(RoundNumber(ParseVal(GetControlText(EntryIdTextBox)))), False, True, [Module].ut(Of String)(3447762580UI), False)
            Else
                ShowMessageBox([Module].uq(Of String)(1887290845UI), MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the second PrintLabel argument; otherwise the check and the label call match
    ''' AddItemRow.
    ''' </summary>
    Private Sub AddItemRowWithDefault(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRowsCount(EntryGridView) = 1 Then
            If ConditionalCompareEqual(GetFocusedRowCellValue(EntryGridView, [Module].ur(Of String)(2178294993UI)), CObj(ParseVal(GetControlText(EntryIdTextBox))), False) Then
                PrintLabel(CInt(RoundNumber(ParseVal(GetControlText(EntryIdTextBox)))), True, True, [Module].ut(Of String)(3447762580UI), False)
            Else
                ShowMessageBox([Module].ur(Of String)(2469108289UI), MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The ElseIf chain validates period, payment type and date in that order, reports only the
    ''' first failure and focuses that control. The insert runs only when all three pass.
    ''' </summary>
    Private Sub SaveSecondaryRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedIndex(PeriodComboBox) = -1 Then
            ShowMessageBox([Module].up(Of String)(4024503896UI), MsgBoxStyle.Information, Nothing)
            FocusControl(PeriodComboBox)
        ElseIf GetSelectedIndex(PaymentTypeComboBox) = -1 Then
            ShowMessageBox([Module].us(Of String)(1674143431UI), MsgBoxStyle.Information, Nothing)
            FocusControl(PaymentTypeComboBox)
        ElseIf ParseVal(GetControlText(DateBox)) = 0 Then
            ShowMessageBox([Module].up(Of String)(220233512UI), MsgBoxStyle.Information, Nothing)
            FocusControl(DateBox)
        Else
            Dim de As String = ""
            ' Same period fragment as in SaveSaleRecord except for its closing string.
            de = ConcatenateStrings(New String() {[Module].ur(Of String)(2747345735UI), FormatValue(CObj(AppSettings.PeriodStart), AppSettings.SqlDateFormat), [Module].ur(Of String)(1598280578UI), FormatValue(CObj(AppSettings.PeriodEnd), AppSettings.SqlDateFormat), [Module].ut(Of String)(477316574UI)})
            Dim i As Integer = 0
            ' The scalar is scoped by _partyId, the period fragment and AppSettings.BranchId. Its
            ' integer result is passed to InsertHeader as the fourth argument.
            _sql = ConcatenateStrings(New String() {[Module].up(Of String)(2845647261UI), ConvertIntToString(_partyId), [Module].ut(Of String)(4110128549UI), de, [Module].uq(Of String)(2074739796UI), ConvertIntToString(AppSettings.BranchId)})
            i = ConvertObjectToInt(_dataAccess.ExecuteScalar(_sql))
            ' The selected values of both combos are converted to Integer, so each combo's value
            ' member must convert to a number. The entry date is formatted with
            ' AppSettings.DateTimeFormat before it is passed.
            Call InsertHeader(_partyId, ConvertObjectToInt(GetSelectedValue(PeriodComboBox)), ConvertObjectToInt(GetSelectedValue(PaymentTypeComboBox)), i, CInt(RoundNumber(ParseVal(GetControlText(EntryIdTextBox)))), FormatValue(CObj(GetPickerValue(EntryDatePicker)), AppSettings.DateTimeFormat))
            ShowMessageBox([Module].up(Of String)(2618234097UI), MsgBoxStyle.Information, Nothing)
            ' After the insert, the date and amount boxes are cleared while period and payment
            ' type stay selected. The report and selection are then refreshed as in
            ' SaveSaleRecord.
            ClearTextBox(DateBox)
            ClearTextBox(AmountTextBox)
            RunReport(AppSettings.DefaultFilter, CInt(RoundNumber(ParseVal(GetControlText(EntryIdTextBox)))))
            FocusView(EntryGridView)
            LoadSelectedEntry()
        End If
    End Sub
    ''' <summary>
    ''' Late-bound handler. It sets one member of the sender to True. It then sets a third member to
    ''' 0, but only when the first member it reads equals -1 and the nested value read through the
    ''' second member is greater than 0.
    ''' </summary>
    Private Sub SetGridEditable(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LateSetMember(sender, Nothing, [Module].uq(Of String)(572458419UI), New Object() {True}, Nothing, Nothing)
        ' AndObjects receives both comparison results as arguments, so both late-bound reads
        ' always run, even when the first comparison is false.
        If ConvertObjectToBool(AndObjects(CompareObjectsEqual(LateGetMember(sender, Nothing, [Module].uq(Of String)(4061139942UI), New Object() {}, Nothing, Nothing, Nothing), CObj(-1), False), CompareObjectsGreater(LateGetMember(LateGetMember(sender, Nothing, [Module].uq(Of String)(2210829684UI), New Object() {}, Nothing, Nothing, Nothing), Nothing, [Module].us(Of String)(1448357491UI), New Object() {}, Nothing, Nothing, Nothing), CObj(0), False))) Then
            LateSetMember(sender, Nothing, [Module].ur(Of String)(188782462UI), New Object() {0}, Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other print checks, this one compares the focused row against a different column
    ''' name before previewing the voucher report.
    ''' </summary>
    Private Sub ModifyItemRow(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRowsCount(EntryGridView) = 1 Then
            If ConditionalCompareEqual(GetFocusedRowCellValue(EntryGridView, [Module].ut(Of String)(2644209551UI)), CObj(ParseVal(GetControlText(EntryIdTextBox))), False) Then
                PrintPreview(CInt(RoundNumber(ParseVal(GetControlText(EntryIdTextBox)))), AppSettings.VoucherReportName, False)
            Else
                ShowMessageBox([Module].us(Of String)(2512568469UI), MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads CategoryLookUp2 with a query built from one column of CategoryLookUp's current row,
    ''' converted to a number through ParseObjectValue. It then sets item index 1 on the reloaded
    ''' list. The cancel argument is not touched.
    ''' </summary>
    Private Sub RefreshLookupGrid(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ConfigureBranchLookup(CategoryLookUp2, ConcatTwoStrings([Module].us(Of String)(636180408UI), ConvertDoubleToString(ParseObjectValue(GetObjectValueCopy(GetLookUpColumnValue(CategoryLookUp, [Module].ur(Of String)(3110390260UI)))))), [Module].ut(Of String)(4141420686UI))
        SetLookUpItemIndex(CategoryLookUp2, 1)
    End Sub
    ''' <summary>
    ''' Saves EntryGridView's layout under its own key with this form as owner; nothing is opened
    ''' here.
    ''' </summary>
    Private Sub OpenPartsForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppSettings.SaveGridLayout(EntryGridView, [Module].ut(Of String)(3052577257UI), Me)
    End Sub
    ''' <summary>
    ''' Saves ItemsGridView's layout under another key. RefreshSummaryTotals later loads a layout
    ''' for this view.
    ''' </summary>
    Private Sub OpenLinkedForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppSettings.SaveGridLayout(ItemsGridView, [Module].ur(Of String)(4280691692UI), Me)
    End Sub
    ''' <summary>
    ''' F2 opens the lookup's popup on its current data. F5 first reloads the data source and then
    ''' opens the popup.
    ''' </summary>
    Private Sub HandleFirstGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F2
                ShowEditPopup(CategoryLookUp)
            Case Keys.F5
                ConfigureCustomerLookup(CategoryLookUp, [Module].uq(Of String)(1088871391UI), [Module].ut(Of String)(2631466018UI))
                ShowEditPopup(CategoryLookUp)
        End Select
    End Sub
    Private Sub HandleSecondGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F2
                ShowEditPopup(CategoryLookUp2)
            Case Keys.F5
                ' The branch-scoped query is built by wrapping AppSettings.BranchId between two
                ' fixed pieces.
                ConfigureBranchLookup(CategoryLookUp2, JoinThreeStrings([Module].ur(Of String)(1889900043UI), ConvertIntToString(AppSettings.BranchId), [Module].ut(Of String)(2375263570UI)), [Module].ut(Of String)(4141420686UI))
                ShowEditPopup(CategoryLookUp2)
        End Select
    End Sub
    Private Sub HandleThirdGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F2
                ShowEditPopup(CurrencyLookUp)
            Case Keys.F5
                ConfigureBranchLookup(CurrencyLookUp, JoinThreeStrings([Module].us(Of String)(485869294UI), ConvertIntToString(AppSettings.BranchId), [Module].ur(Of String)(164252420UI)), [Module].ur(Of String)(3191926656UI))
                ShowEditPopup(CurrencyLookUp)
        End Select
    End Sub
    ''' <summary>
    ''' Requires a positive warehouse value before the settlement dialog. The edit value passes
    ''' through ParseObjectValue, and any result of 0 or less is rejected.
    ''' </summary>
    Private Sub ConfirmSettlementAndReload(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ParseObjectValue(GetObjectValueCopy(GetEditValue(WarehouseLookUp))) <= 0 Then
            ShowMessageBox([Module].ur(Of String)(608695159UI), MsgBoxStyle.Information, Nothing)
            FocusControl(WarehouseLookUp)
            Exit Sub
        End If
        ' currentTask is set before the dialog is shown. Totals are recalculated only after
        ' ShowFormDialog returns.
        AppSettings.currentTask = [Module].uq(Of String)(1368258519UI)
        ShowFormDialog(My.Forms.SettlementDialog)
        RefreshSummaryTotals()
    End Sub
    ''' <summary>
    ''' Recomputes all item totals from ItemsGridView's data, then runs the deduction chain and the
    ''' balance. The view's data source must be a DataView, otherwise the CType cast throws. With no
    ''' rows, the total fields keep the values from the previous call, but the chain and the balance
    ''' still run.
    ''' </summary>
    Public Sub RefreshSummaryTotals()
        Dim dtb As System.Data.DataTable = CreateDataTable()
        CreateDataView()
        dtb = ConvertViewToTable(CType(GetViewDataSource(ItemsGridView), System.Data.DataView))
        If GetCollectionCount(GetDataRows(dtb)) > 0 Then
            ' Each Compute call uses an empty filter, so every row in the table is aggregated.
            ' _grossAmount feeds the rate-based deductions, _netAmount the percent-based ones, and
            ' _totalAmount the balance.
            _grossAmount = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].ut(Of String)(3551659338UI), "")))
            _netAmount = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].up(Of String)(479718095UI), "")))
            _totalAmount = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].ur(Of String)(844966615UI), "")))
            _columnSum3 = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].us(Of String)(3671009283UI), "")))
            _columnSum4 = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].ut(Of String)(2052595098UI), "")))
            _columnSum6 = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].ut(Of String)(4076702443UI), "")))
            _columnSum8 = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].ur(Of String)(1680623143UI), "")))
            _columnSum10 = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].up(Of String)(2055178451UI), "")))
            _columnSum9 = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].ut(Of String)(3139787293UI), "")))
            _columnSum7 = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].us(Of String)(1255237594UI), "")))
            _columnSum5 = ParseObjectValue(GetObjectValueCopy(ComputeTableExpression(dtb, [Module].ur(Of String)(2612718410UI), "")))
            ' Balance = total − advance − first deduction − second deduction. For example, total
            ' 2500, advance 400 and deductions of 100 and 0 give 2000 before formatting.
            SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].ut(Of String)(289933544UI)))
            ' The saved layout is loaded after the sums. The summary and width settings below come
            ' after the layout, so the layout does not replace them.
            AppSettings.LoadGridLayout(ItemsGridView, [Module].up(Of String)(3329363409UI))
            SetSummaryType(GetColumnSummaryItem(GetColumnByName(GetViewColumns(ItemsGridView), [Module].uq(Of String)(3127219152UI))), DevExpress.Data.SummaryItemType.Count)
            SetSummaryDisplayFormat(GetColumnSummaryItem(GetColumnByName(GetViewColumns(ItemsGridView), [Module].up(Of String)(1251123189UI))), [Module].up(Of String)(95759940UI))
            ' Auto-width is turned off before BestFit so the columns take their content widths
            ' instead of being squeezed to the view width.
            SetColumnAutoWidthOption(GetGridViewOptions(ItemsGridView), False)
            BestFitGridColumns(ItemsGridView)
        End If
        ' The fixed order matters because each Apply step zeroes the inputs of the opposite group.
        ' With FirstRate above 0, the first step zeroes HistoryStatus and SecondPercent, so every
        ' later step skips. A positive rate or percent in the first group therefore wins over the
        ' second group.
        ApplyFirstDeduction()
        ApplySecondDeduction()
        ClearDeductionAmounts()
        ApplyThirdDeduction()
        ApplyFourthDeduction()
        ClearRateDeductions()
        RecalculateBalance()
    End Sub
    ''' <summary>
    ''' Rate-based first deduction. FirstRate is multiplied directly into _grossAmount with no
    ''' division by 100, e.g. gross 2000 × 0.05 = 100. When the rate is positive it zeroes the first
    ''' percent and the whole second group; otherwise the deduction text stays as it is. The balance
    ''' is recomputed either way.
    ''' </summary>
    Public Sub ApplyFirstDeduction()
        If ParseVal(GetControlText(FirstRateTextBox)) > 0 Then
            SetControlText(FirstDeductionTextBox, ConvertDoubleToString(_grossAmount * ParseVal(GetControlText(FirstRateTextBox))))
            SetControlText(FirstPercentTextBox, ConvertIntToString(0))
            SetControlText(HistoryStatusTextBox, ConvertIntToString(0))
            SetControlText(SecondPercentTextBox, ConvertIntToString(0))
            SetControlText(SecondDeductionTextBox, ConvertIntToString(0))
        End If
        SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].ur(Of String)(2593578110UI)))
    End Sub
    ''' <summary>
    ''' Percent-based first deduction: _netAmount × percent / 100, e.g. net 1800 × 5 / 100 = 90,
    ''' formatted. When the percent is positive it also zeroes FirstRate and the whole second group.
    ''' </summary>
    Public Sub ApplySecondDeduction()
        If ParseVal(GetControlText(FirstPercentTextBox)) > 0 Then
            SetControlText(FirstDeductionTextBox, FormatValue(CObj(_netAmount * ParseVal(GetControlText(FirstPercentTextBox)) / 100), [Module].up(Of String)(857781897UI)))
            SetControlText(FirstRateTextBox, ConvertIntToString(0))
            SetControlText(HistoryStatusTextBox, ConvertIntToString(0))
            SetControlText(SecondPercentTextBox, ConvertIntToString(0))
            SetControlText(SecondDeductionTextBox, ConvertIntToString(0))
        End If
        SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].ur(Of String)(2593578110UI)))
    End Sub
    ''' <summary>
    ''' Counterpart of ApplyFirstDeduction for the second group. It puts HistoryStatus times
    ''' _grossAmount into SecondDeductionTextBox and zeroes the second percent and the whole first
    ''' group, FirstDeductionTextBox included.
    ''' </summary>
    Public Sub ApplyThirdDeduction()
        If ParseVal(GetControlText(HistoryStatusTextBox)) > 0 Then
            SetControlText(SecondDeductionTextBox, ConvertDoubleToString(_grossAmount * ParseVal(GetControlText(HistoryStatusTextBox))))
            SetControlText(SecondPercentTextBox, ConvertIntToString(0))
            SetControlText(FirstRateTextBox, ConvertIntToString(0))
            SetControlText(FirstPercentTextBox, ConvertIntToString(0))
            SetControlText(FirstDeductionTextBox, ConvertIntToString(0))
        End If
        SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].up(Of String)(2413454263UI)))
    End Sub
    ''' <summary>
    ''' Counterpart of ApplySecondDeduction for the second group. It puts _netAmount × SecondPercent
    ''' / 100 into SecondDeductionTextBox and zeroes HistoryStatus and the whole first group.
    ''' </summary>
    Public Sub ApplyFourthDeduction()
        If ParseVal(GetControlText(SecondPercentTextBox)) > 0 Then
            SetControlText(SecondDeductionTextBox, FormatValue(CObj(_netAmount * ParseVal(GetControlText(SecondPercentTextBox)) / 100), [Module].ut(Of String)(844635106UI)))
            SetControlText(HistoryStatusTextBox, ConvertIntToString(0))
            SetControlText(FirstRateTextBox, ConvertIntToString(0))
            SetControlText(FirstPercentTextBox, ConvertIntToString(0))
            SetControlText(FirstDeductionTextBox, ConvertIntToString(0))
        End If
        SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].us(Of String)(630989048UI)))
    End Sub
    ''' <summary>
    ''' When both deductions are positive, it keeps the first and zeroes the whole second group, so
    ''' only one deduction stays in the balance. And evaluates both parses, not just the first.
    ''' </summary>
    Public Sub ClearDeductionAmounts()
        If ParseVal(GetControlText(SecondDeductionTextBox)) > 0 And ParseVal(GetControlText(FirstDeductionTextBox)) > 0 Then
            SetControlText(HistoryStatusTextBox, ConvertIntToString(0))
            SetControlText(SecondPercentTextBox, ConvertIntToString(0))
            SetControlText(SecondDeductionTextBox, ConvertIntToString(0))
        End If
        SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].uq(Of String)(2117163238UI)))
        ' While a first deduction remains, SendKeysText sends a key sequence to whichever control
        ' has focus at that moment, so the effect depends on where focus is when this runs.
        If ParseVal(GetControlText(FirstDeductionTextBox)) > 0 Then
            SendKeysText([Module].up(Of String)(971045512UI))
        End If
    End Sub
    ''' <summary>
    ''' Mirror of ClearDeductionAmounts: with both deductions positive, it keeps the second and
    ''' zeroes the whole first group.
    ''' </summary>
    Public Sub ClearRateDeductions()
        If ParseVal(GetControlText(SecondDeductionTextBox)) > 0 And ParseVal(GetControlText(FirstDeductionTextBox)) > 0 Then
            SetControlText(FirstRateTextBox, ConvertIntToString(0))
            SetControlText(FirstPercentTextBox, ConvertIntToString(0))
            SetControlText(FirstDeductionTextBox, ConvertIntToString(0))
        End If
        SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].up(Of String)(2413454263UI)))
    End Sub
    ''' <summary>
    ''' Each closing handler reruns only its own step and that step's balance, not the whole chain
    ''' in RefreshSummaryTotals.
    ''' </summary>
    Private Sub OnFirstDeductionClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ApplyFirstDeduction()
    End Sub
    Private Sub OnSecondDeductionClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ApplySecondDeduction()
    End Sub
    Private Sub OnThirdDeductionClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ApplyThirdDeduction()
    End Sub
    Private Sub OnFourthDeductionClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ApplyFourthDeduction()
    End Sub
    Private Sub OnFifthDeductionClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ClearDeductionAmounts()
    End Sub
    Private Sub OnRateDeductionClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ClearRateDeductions()
    End Sub
    ''' <summary>
    ''' Handles Delete and F2 on ItemsGridView. A negative focused row handle means no data row is
    ''' focused, and the handler returns before checking any key.
    ''' </summary>
    Private Sub HandleGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If GetFocusedRowHandle(ItemsGridView) < 0 Then Exit Sub
        Select Case GetKeyCode(e)
            Case Keys.Delete
                ' With _editMode = 1, the row is removed from the view only. No SQL runs, and
                ' _totalAmount is adjusted by hand instead of through RefreshSummaryTotals.
                If _editMode = 1 Then
                    If ShowMessageBox([Module].us(Of String)(868523720UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                        ' The amount is read from the focused row before DeleteViewRow, because
                        ' deleting first would move focus and subtract another row's value. For
                        ' example, a total of 2500 minus a row of 300 leaves 2200.
                        _totalAmount = ConvertObjectToDouble(SubtractObjects(CObj(_totalAmount), GetFocusedRowCellValue(ItemsGridView, [Module].us(Of String)(3055373007UI))))
                        SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].uq(Of String)(2117163238UI)))
                        DeleteViewRow(ItemsGridView, GetFocusedRowHandle(ItemsGridView))
                    End If
                Else
                    If ShowMessageBox([Module].ur(Of String)(3662603950UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                        ' Rows whose user column equals the current user get one statement, and
                        ' all other rows get another. Both are keyed by the row's id column and
                        ' the entry id.
                        If ConditionalCompareEqual(GetFocusedRowCellValue(ItemsGridView, [Module].uq(Of String)(737982781UI)), CObj(AppSettings.UserId), False) Then
                            _sql = ConcatFourStrings([Module].ur(Of String)(2246771741UI), ConvertDoubleToString(ParseObjectValue(GetObjectValueCopy(GetFocusedRowCellValue(ItemsGridView, [Module].ur(Of String)(3467699588UI))))), [Module].up(Of String)(2704554359UI), ConvertDoubleToString(ParseVal(GetControlText(EntryIdTextBox))))
                            _dataAccess.ExecuteNonQuery(_sql)
                        Else
                            _sql = ConcatFourStrings([Module].uq(Of String)(127965521UI), ConvertDoubleToString(ParseObjectValue(GetObjectValueCopy(GetFocusedRowCellValue(ItemsGridView, [Module].ur(Of String)(3467699588UI))))), [Module].uq(Of String)(1859406423UI), ConvertDoubleToString(ParseVal(GetControlText(EntryIdTextBox))))
                            _dataAccess.ExecuteNonQuery(_sql)
                        End If
                        ' The view row is deleted before RefreshSummaryTotals so the new sums
                        ' exclude it. SaveAll, ResetFormState and a report reload with entry 0
                        ' follow.
                        DeleteViewRow(ItemsGridView, GetFocusedRowHandle(ItemsGridView))
                        RefreshSummaryTotals()
                        SaveAll()
                        ResetFormState()
                        RunReport(AppSettings.DefaultFilter, 0)
                    End If
                End If
            Case Keys.F2
                ' Renames the focused column's caption. The prompt is prefilled with the field
                ' name, and an empty answer leaves the caption unchanged.
                Dim newCaption As String = ShowInputBox([Module].ur(Of String)(3416151906UI), [Module].us(Of String)(2488350238UI), GetColumnFieldName(GetFocusedColumn(ItemsGridView)), -1, -1)
                If newCaption <> "" Then SetColumnCaption(GetFocusedColumn(ItemsGridView), newCaption)
        End Select
    End Sub
    ''' <summary>
    ''' Sets the sender's back color member to white through late binding.
    ''' </summary>
    Private Sub ClearHighlight(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LateSetMember(sender, Nothing, [Module].uq(Of String)(1308970979UI), New Object() {Color.White}, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same balance formula as the Apply steps, using the ClearDeductionAmounts format string; e.g.
    ''' 2500 − 400 − 90 − 0 = 2010.
    ''' </summary>
    Public Sub RecalculateBalance()
        SetControlText(BalanceBox, FormatValue(CObj(_totalAmount - ParseVal(GetControlText(AdvanceTextBox)) - ParseVal(GetControlText(FirstDeductionTextBox)) - ParseVal(GetControlText(SecondDeductionTextBox))), [Module].uq(Of String)(2117163238UI)))
    End Sub
    Private Sub OnBalanceClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RecalculateBalance()
    End Sub
    ''' <summary>
    ''' F2 on EntryGridView renames its focused column the same way as in HandleGridKeyDown.
    ''' </summary>
    Private Sub OpenDetailOnF2(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F2
                Dim newCaption As String = ShowInputBox([Module].up(Of String)(4246882763UI), [Module].up(Of String)(3991197345UI), GetColumnFieldName(GetFocusedColumn(EntryGridView)), -1, -1)
                If newCaption <> "" Then SetColumnCaption(GetFocusedColumn(EntryGridView), newCaption)
        End Select
    End Sub
    Private Sub HandleFourthGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F2
                ShowEditPopup(BranchLookup)
            Case Keys.F5
                ' F5 reloads BranchLookup's data source before reopening it. The text of this
                ' lookup later drives LoadDefaultAmount.
                ConfigureStoreLookup(BranchLookup, [Module].ut(Of String)(3746463565UI), [Module].ur(Of String)(4055614266UI))
                ShowEditPopup(BranchLookup)
        End Select
    End Sub
    ''' <summary>
    ''' Fills CountBox with a scalar for the BranchLookup text within the period and branch. Single
    ''' quotes in the text are doubled so the text stays inside its SQL string literal. CountBox
    ''' then feeds SaveSaleRecord and WarnUnsavedChanges.
    ''' </summary>
    Private Sub LoadDefaultAmount(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        _sql = ConcatenateStrings(New String() {[Module].us(Of String)(1908516467UI), GetControlText(BranchLookup).Replace("'", "''"), [Module].uq(Of String)(116704822UI), FormatValue(CObj(AppSettings.PeriodStart), AppSettings.SqlDateFormat), [Module].us(Of String)(1398953575UI), FormatValue(CObj(AppSettings.PeriodEnd), AppSettings.SqlDateFormat), [Module].ur(Of String)(3307091149UI), ConvertIntToString(AppSettings.BranchId), [Module].ur(Of String)(3348596425UI)})
        SetControlText(CountBox, ConvertObjectToString(_dataAccess.ExecuteScalar(_sql)))
    End Sub
    Private Sub HandleFifthGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F2
                ShowEditPopup(WarehouseLookUp)
            ' Unlike the other lookup handlers, F5 here reloads the data source without opening
            ' the popup.
            Case Keys.F5
                ConfigureWarehouseLookup(WarehouseLookUp, [Module].up(Of String)(2238505135UI), [Module].up(Of String)(2724167750UI))
        End Select
    End Sub
    ''' <summary>
    ''' Runs only for a positive entry id. currentSection is set before the modal dialog opens.
    ''' </summary>
    Private Sub ShowFirstSettingsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ParseVal(GetControlText(EntryIdTextBox)) > 0 Then
            AppSettings.currentSection = [Module].ut(Of String)(232566282UI)
            My.Forms.FirstSettingsDialog.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the first dialog, using currentMode for the second dialog.
    ''' </summary>
    Private Sub ShowSecondSettingsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ParseVal(GetControlText(EntryIdTextBox)) > 0 Then
            AppSettings.currentMode = [Module].us(Of String)(2947883263UI)
            My.Forms.SecondSettingsDialog.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Registers a batch for the current entry through a stored procedure, then writes one
    ''' statement per ItemsGridView row. Only an entry id of exactly 0 is rejected here, so a
    ''' negative id passes.
    ''' </summary>
    Private Sub RunBatchExport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ParseVal(GetControlText(EntryIdTextBox)) = 0 Then
            ShowMessageBox([Module].up(Of String)(2797761616UI), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' g1 is a scalar scoped by the period and the current user, and it becomes the first
        ' procedure parameter.
        _sql = ConcatenateStrings(New String() {[Module].us(Of String)(665400367UI), FormatValue(CObj(AppSettings.PeriodStart), AppSettings.SqlDateFormat), [Module].up(Of String)(1949969072UI), FormatValue(CObj(AppSettings.PeriodEnd), AppSettings.SqlDateFormat), [Module].up(Of String)(389424069UI), ConvertIntToString(AppSettings.UserId)})
        Dim g1 As Integer = ConvertObjectToInt(_dataAccess.ExecuteScalar(_sql))
        ' The parameters are added after SetCommand and before ExecuteCommand, in the order
        ' listed.
        _dataAccess.SetCommand([Module].uq(Of String)(695381122UI), CommandKind.StoredProcedure)
        _dataAccess.AddParameter([Module].us(Of String)(1278052052UI), SqlDataType.int, CObj(g1), ParamDirection.Input, True)
        ' Both timestamps come from DateTime.Now formatted as text. The second appends an extra
        ' pattern piece to DateTimeFormat.
        _dataAccess.AddParameter([Module].up(Of String)(1764682982UI), SqlDataType.DateTime, FormatValue(CObj(System.DateTime.Now), AppSettings.DateTimeFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3868379810UI), SqlDataType.int, CObj(AppSettings.UserId), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2521402274UI), SqlDataType.int, CObj(ParseVal(GetControlText(EntryIdTextBox))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(4120783916UI), SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(888605245UI), SqlDataType.DateTime, System.DateTime.Now.ToString(ConcatTwoStrings(AppSettings.DateTimeFormat, [Module].uq(Of String)(3411558969UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(369602822UI), SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(1193990130UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()
        ' g2 is read by a fixed query after the procedure has run and is concatenated into every
        ' per-row statement.
        _sql = [Module].up(Of String)(378644140UI)
        Dim g2 As Object = _dataAccess.ExecuteScalar(_sql)
        ' RowCount covers the rows the view currently shows, so rows hidden by a filter are not
        ' written.
        For k As Integer = 0 To ItemsGridView.RowCount - 1
            _sql = [Module].up(Of String)(2648802016UI) & g2 & [Module].up(Of String)(4206165420UI) & ItemsGridView.GetRowCellValue(k, [Module].uq(Of String)(3483827220UI)) & [Module].up(Of String)(3166374390UI)
            _dataAccess.ExecuteNonQuery(_sql)
        Next
        MsgBox([Module].uq(Of String)(1017191692UI), MsgBoxStyle.Information)
        ' Resets the form and reloads the report with entry 0 only after all rows are written.
        ResetFormState()
        RunReport(AppSettings.DefaultFilter, 0)
    End Sub
    ''' <summary>
    ''' Blocks the save when any row of the first returned table has a positive value in the checked
    ''' column. Otherwise it writes one statement per grid row, then a final statement for the
    ''' entry, and resets the form.
    ''' </summary>
    Private Sub ValidateAndSaveGrid(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim g1 As Boolean = False, g2 As System.Data.DataSet = CreateDataSet()
        _sql = ConcatTwoStrings([Module].up(Of String)(1252869179UI), ConvertDoubleToString(ParseVal(GetControlText(EntryIdTextBox))))
        _dataAccess.FillDataSet(_sql, g2)
        ' The scan stops at the first positive value. An empty table leaves g1 False, so the save
        ' proceeds.
        For k As Integer = 0 To GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(g2), 0))) - 1
            If ConditionalCompareGreater(GetRowFieldValue(GetRowAt(GetDataRows(GetTableAt(GetDataTables(g2), 0)), k), [Module].ur(Of String)(2790209908UI)), CObj(0), False) Then
                g1 = True
                Exit For
            End If
        Next
        If g1 Then
            ShowMessageBox([Module].ut(Of String)(375413353UI), MsgBoxStyle.Information, Nothing)
        Else
            ' Each per-row statement uses one column of the row, converted to a number through
            ' ParseObjectValue.
            For k As Integer = 0 To GetRowCount(ItemsGridView) - 1
                _sql = ConcatTwoStrings([Module].uq(Of String)(2722832875UI), ConvertDoubleToString(ParseObjectValue(GetObjectValueCopy(GetRowCellValue3(ItemsGridView, k, [Module].us(Of String)(2384351046UI))))))
                _dataAccess.ExecuteNonQuery(_sql)
            Next
            ' The entry-level statement runs only after every row statement has run.
            _sql = ConcatTwoStrings([Module].up(Of String)(2276053818UI), ConvertDoubleToString(ParseVal(GetControlText(EntryIdTextBox))))
            _dataAccess.ExecuteNonQuery(_sql)
            ResetFormState()
            RunReport(AppSettings.DefaultFilter, 0)
        End If
    End Sub
    ''' <summary>
    ''' Works together with MarkCellEditing, which sets _isDirty. This handler does the work only
    ''' when that flag is set and _editMode is not -1, and it clears the flag at the end.
    ''' </summary>
    Private Sub RecalculateRowOnCellChange(ByVal sender As System.Object, ByVal e As CellValueChangedEventArgs)
        ' Or evaluates both sides, and either condition alone skips the recalculation.
        If _editMode = -1 Or _isDirty = False Then Exit Sub
        Try
            If GetFocusedRowHandle(ItemsGridView) < 0 Then Exit Sub
            Dim row As DataRow = GetViewDataRow(ItemsGridView, GetFocusedRowHandle(ItemsGridView))
            ' Changing the first column recomputes a product field (e.g. 3 × 12.5 = 37.50 under
            ' AmountFormat) and copies two fields. Changing the second column copies two other
            ' fields. Any other column goes straight to the full recalculation.
            Select Case GetColumnFieldName(GetChangedColumn(e))
                Case [Module].uq(Of String)(832772430UI)
                    SetRowFieldValue(row, [Module].us(Of String)(1848742418UI), FormatValue(CObj(ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(row, [Module].up(Of String)(530892047UI)))) * ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(row, [Module].ur(Of String)(3326899436UI))))), AppSettings.AmountFormat))
                    SetRowFieldValue(row, [Module].us(Of String)(2821860022UI), FormatValue(CObj(ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(row, [Module].up(Of String)(3376563597UI))))), AppSettings.AmountFormat))
                    SetRowFieldValue(row, [Module].us(Of String)(3514185265UI), FormatValue(CObj(ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(row, [Module].uq(Of String)(1409542244UI))))), AppSettings.AmountFormat))
                Case [Module].uq(Of String)(1290672888UI)
                    SetRowFieldValue(row, [Module].uq(Of String)(1409542244UI), FormatValue(CObj(ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(row, [Module].us(Of String)(1848742418UI))))), AppSettings.AmountFormat))
                    SetRowFieldValue(row, [Module].uq(Of String)(2832339761UI), FormatValue(CObj(ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(row, [Module].up(Of String)(3376563597UI))))), AppSettings.AmountFormat))
            End Select
            ' The row edit is committed before RecalculateRow and RefreshSummaryTotals so the sums
            ' read the new values.
            AcceptRowChanges(row)
            EndRowEdit(row)
            RecalculateRow(row)
            ' RefreshSummaryTotals already runs the deduction chain, and the chain then runs a
            ' second time here in the same order.
            RefreshSummaryTotals()
            ApplyFirstDeduction()
            ApplySecondDeduction()
            ClearDeductionAmounts()
            ApplyThirdDeduction()
            ApplyFourthDeduction()
            ClearRateDeductions()
            RecalculateBalance()
        Catch ex As Exception
            SetProjectError(ex)
            ClearProjectError()
        End Try
        _isDirty = False
    End Sub
    ''' <summary>
    ''' Only sets the flag that RecalculateRowOnCellChange reads.
    ''' </summary>
    Private Sub MarkCellEditing(ByVal sender As System.Object, ByVal e As CellValueChangedEventArgs)
        _isDirty = True
    End Sub
    ''' <summary>
    ''' Recalculates the focused row when the focused column changes. It skips when _editMode is -1
    ''' or no data row is focused.
    ''' </summary>
    Private Sub RefreshFocusedRow(ByVal sender As System.Object, ByVal e As FocusedColumnChangedEventArgs)
        If _editMode = -1 Then Exit Sub
        If GetFocusedRowHandle(ItemsGridView) < 0 Then Exit Sub
        RecalculateRow(GetViewDataRow(ItemsGridView, GetFocusedRowHandle(ItemsGridView)))
    End Sub
    ''' <summary>
    ''' Derives the computed fields of one row. The first Select picks a product formula by a type
    ''' field, and values matching no case leave those fields as they are. The later steps read
    ''' fields set here, so their order matters.
    ''' </summary>
    Public Sub RecalculateRow(ByVal dr As DataRow)
        Select Case GetRowFieldValue(dr, [Module].us(Of String)(3004919408UI))
            Case [Module].up(Of String)(3129161966UI)
                SetRowFieldValue(dr, [Module].ur(Of String)(2372623543UI), FormatValue(CObj(ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].up(Of String)(530892047UI)))) * ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].us(Of String)(3794977626UI))))), AppSettings.AmountFormat))
            Case [Module].up(Of String)(3001319257UI)
                SetRowFieldValue(dr, [Module].us(Of String)(2930753539UI), FormatValue(CObj(ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].uq(Of String)(1409542244UI)))) * ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].uq(Of String)(1052934176UI))))), AppSettings.AmountFormat))
            Case [Module].ur(Of String)(2104036880UI)
                ' This case multiplies by 1, so the target simply takes that field's value after
                ' ParseObjectValue and formatting.
                SetRowFieldValue(dr, [Module].uq(Of String)(2464649211UI), FormatValue(CObj(1 * ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].us(Of String)(3794977626UI))))), AppSettings.AmountFormat))
        End Select
        ' Copies the field that the second case above may have just written, so this line must
        ' come after that Select.
        SetRowFieldValue(dr, [Module].ut(Of String)(3054237268UI), GetObjectValueCopy(GetRowFieldValue(dr, [Module].us(Of String)(2930753539UI))))
        ' Sums seven fields into a total; e.g. 100 + 20 + 0 + 5 + 0 + 0 + 10 = 135.
        SetRowFieldValue(dr, [Module].ur(Of String)(2334527132UI), ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].us(Of String)(2534048796UI)))) + ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].up(Of String)(391034277UI)))) + ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].up(Of String)(3114233674UI)))) + ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].ut(Of String)(863385581UI)))) + ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].ut(Of String)(3659288637UI)))) + ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].ur(Of String)(640112022UI)))) + ParseObjectValue(GetObjectValueCopy(GetRowFieldValue(dr, [Module].uq(Of String)(2619812216UI)))))
        SetRowFieldValue(dr, [Module].ur(Of String)(2035560132UI), CObj(0))
        SetRowFieldValue(dr, [Module].up(Of String)(843121973UI), GetObjectValueCopy(GetRowFieldValue(dr, [Module].uq(Of String)(377553484UI))))
        ' The second Select picks which fields get zeros or copies. Its second case copies the
        ' total just computed, so it must follow the sum.
        Select Case GetRowFieldValue(dr, [Module].uq(Of String)(1752386318UI))
            Case [Module].ur(Of String)(3554464460UI)
                SetRowFieldValue(dr, [Module].ur(Of String)(2384715756UI), CObj(0))
                SetRowFieldValue(dr, [Module].ut(Of String)(1755773549UI), GetObjectValueCopy(GetRowFieldValue(dr, [Module].uq(Of String)(377553484UI))))
                SetRowFieldValue(dr, [Module].ur(Of String)(871085911UI), CObj(0))
            Case [Module].ut(Of String)(4100854247UI)
                SetRowFieldValue(dr, [Module].us(Of String)(2610845166UI), GetObjectValueCopy(GetRowFieldValue(dr, [Module].ur(Of String)(2334527132UI))))
                SetRowFieldValue(dr, [Module].uq(Of String)(3612237263UI), CObj(0))
                SetRowFieldValue(dr, [Module].ut(Of String)(631475369UI), CObj(0))
            Case [Module].up(Of String)(1321871715UI)
                SetRowFieldValue(dr, [Module].uq(Of String)(123555740UI), CObj(0))
                SetRowFieldValue(dr, [Module].ut(Of String)(1755773549UI), CObj(0))
                SetRowFieldValue(dr, [Module].us(Of String)(136020195UI), GetObjectValueCopy(GetRowFieldValue(dr, [Module].us(Of String)(973111102UI))))
        End Select
        ' Commits the row after every field is set, as RecalculateRowOnCellChange does before
        ' calling here.
        AcceptRowChanges(dr)
        EndRowEdit(dr)
    End Sub
    ''' <summary>
    ''' Reacts only to button index 1 of the editor; other buttons do nothing. It shows LabelSetB in
    ''' pick mode, prefilled with _startDateText, then reloads CategoryLookUp and sets its value to
    ''' a branch-scoped scalar.
    ''' </summary>
    Private Sub OpenNewItemEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If GetButtonIndex(GetPressedButton(e)) = 1 Then
            CloseParentForm(My.Forms.LabelSetB)
            ' IsPickMode and PickSource are set before the dialog opens.
            AppSettings.IsPickMode = True
            AppSettings.PickSource = [Module].us(Of String)(3964612646UI)
            SetControlText(My.Forms.LabelSetB.NameTextBox, _startDateText)
            ShowFormDialog(My.Forms.LabelSetB)
            FocusControl(My.Forms.LabelSetB.CodeTextBox)
            ' The lookup is reloaded before its value is set, so the new value can be found in the
            ' fresh data source.
            ConfigureCustomerLookup(CategoryLookUp, [Module].ur(Of String)(696934187UI), [Module].uq(Of String)(4212125284UI))
            _sql = ConcatTwoStrings([Module].ut(Of String)(3163903989UI), ConvertIntToString(AppSettings.BranchId))
            SetEditValue(CategoryLookUp, GetObjectValueCopy(_dataAccess.ExecuteScalar(_sql)))
        End If
    End Sub
    ''' <summary>
    ''' Same flow as OpenNewItemEditor, using LabelSetD and CurrencyLookUp, prefilled with
    ''' _endDateText.
    ''' </summary>
    Private Sub OpenNewPartEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If GetButtonIndex(GetPressedButton(e)) = 1 Then
            CloseParentForm(My.Forms.LabelSetD)
            AppSettings.IsPickMode = True
            AppSettings.PickSource = [Module].ur(Of String)(1284779774UI)
            SetControlText(My.Forms.LabelSetD.NameTextBox, _endDateText)
            ShowFormDialog(My.Forms.LabelSetD)
            FocusControl(My.Forms.LabelSetD.CodeTextBox)
            ConfigureBranchLookup(CurrencyLookUp, JoinThreeStrings([Module].uq(Of String)(468724892UI), ConvertIntToString(AppSettings.BranchId), [Module].us(Of String)(3639405510UI)), [Module].uq(Of String)(1890925600UI))
            _sql = ConcatTwoStrings([Module].ur(Of String)(4038109227UI), ConvertIntToString(AppSettings.BranchId))
            SetEditValue(CurrencyLookUp, GetObjectValueCopy(_dataAccess.ExecuteScalar(_sql)))
        End If
    End Sub
    ''' <summary>
    ''' AndAlso calls IsDuplicate only when CountBox is positive. The handler shows a critical
    ''' message but leaves e.Cancel unchanged, so focus can still leave.
    ''' </summary>
    Private Sub WarnUnsavedChanges(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ParseVal(GetControlText(CountBox)) > 0 AndAlso IsDuplicate() Then ShowMessageBox([Module].us(Of String)(3561938721UI), MsgBoxStyle.Critical, Nothing)
    End Sub
    ''' <summary>
    ''' Exports EntryGrid to an .xlsx file through a composite link in single-file, page-by-page
    ''' mode. Cancelling the dialog exports nothing.
    ''' </summary>
    Private Sub ExportToExcel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim seve As System.Windows.Forms.SaveFileDialog = CreateSaveFileDialog()
        Try
            SetFileFilter(seve, [Module].us(Of String)(2982882772UI))
            If ShowCommonDialog(seve) = DialogResult.OK Then
                Dim ps As DevExpress.XtraPrinting.PrintingSystemBase = CreatePrintingSystem()
                Dim cl As DevExpress.XtraPrintingLinks.CompositeLinkBase = CreateCompositeLink()
                SetLinkPrintingSystem(cl, ps)
                Dim pcl As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase = CreatePrintableComponentLink()
                SetLinkComponent(pcl, EntryGrid)
                AddLink(GetLinks(cl), pcl)
                Dim exo As DevExpress.XtraPrinting.XlsxExportOptions = CreateXlsxExportOptions()
                SetXlsxExportMode(exo, DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage)
                ' Pages must be created before the export call so the link has content to write.
                CreatePagesForLinks(cl)
                ExportLinkToXlsx(cl, GetFileName(seve), exo)
                pcl.Dispose()
                cl.Dispose()
                ps.Dispose()
                ShowMessageBox([Module].ur(Of String)(1838306354UI), MsgBoxStyle.Information, Nothing)
            End If
        Finally
            ' The Finally block disposes the dialog on both the OK and the cancel paths.
            If seve IsNot Nothing Then
                DisposeObject(seve)
            End If
        End Try
    End Sub
End Class

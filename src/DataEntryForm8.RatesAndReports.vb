Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class DataEntryForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears every column's summaries first, so repeated calls do not stack duplicate totals. It
    ''' then hides, captions and centres columns by screen, plus a set common to all screens. For
    ''' one company code it adds 17 Sum summaries and centres further columns. Every column named
    ''' here must exist in the bound data.
    ''' </summary>
    Public Sub ConfigureGridColumns2()
        For i As Integer = 0 To _detailGridView.Columns.Count - 1
            _detailGridView.Columns(i).Summary.Clear()
        Next
        Select Case AppSettings.CurrentScreen
            Case ""
                _detailGridView.Columns("").OptionsColumn.AllowFocus = True
            Case ""
                _detailGridView.Columns("").Visible = False
                _detailGridView.Columns("").Visible = False
                _detailGridView.Columns("").Visible = False
                _detailGridView.Columns("").Caption = ""
                _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                _detailGridView.Columns("").Caption = ""
                _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        End Select
        _detailGridView.Columns("").Visible = False
        _detailGridView.Columns("").Visible = False
        _detailGridView.Columns("").Visible = False
        _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        If UCase(AppSettings.CompanyCode) = "" Then
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").Summary.Add(SummaryItemType.Sum, "", "")
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _detailGridView.Columns("").Caption = ""
            _detailGridView.Columns("").Caption = ""
            _detailGridView.Columns("").Caption = ""
        End If
    End Sub

    ''' <summary>
    ''' Replaces the grid contents with fresh rows. The filter is built from the quote-doubled
    ''' filter text, plus a date range only when both date pickers are checked. It then runs the
    ''' screen's query, binds its DefaultView, makes every column read-only except one, and updates
    ''' the row count.
    ''' </summary>
    Public Sub LoadDetailData()
        ' With the column collection cleared, binding the new view lets the grid create its
        ' columns from the query's result.
        _detailGridView.Columns.Clear()
        ResultGrid.DataSource = Nothing
        Dim ds As DataSet = New DataSet()
        Dim filter As String = ""
        If FilterTextBox.Text <> "" Then
            filter = filter & "" & Replace(FilterTextBox.Text, "'", "''") & ""
        End If
        Select Case AppSettings.CurrentScreen
            Case ""
                If _endDatePicker.Checked And _startDatePicker.Checked Then
                    ' The end picker's value is appended before the start picker's, so the query
                    ' text expects them in that order.
                    filter = filter & "" & Format(_endDatePicker.Value, AppSettings.DateFormat) & "" & Format(_startDatePicker.Value, AppSettings.DateFormat) & ""
                End If
                _sqlText = "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & filter & ""
            Case ""
                If _endDatePicker.Checked And _startDatePicker.Checked Then
                    filter = filter & "" & Format(_endDatePicker.Value, AppSettings.DateFormat) & "" & Format(_startDatePicker.Value, AppSettings.DateFormat) & ""
                End If
                If AppSettings.FeatureFlags.Contains("") Then
                    _sqlText = "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & filter & ""
                ElseIf UCase(AppSettings.CompanyCode) = "" Then
                    _sqlText = "" & CStr(AppSettings.BranchId) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & filter & ""
                Else
                    _sqlText = "" & CStr(AppSettings.BranchId) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & filter & ""
                End If
        End Select
        ' When CurrentScreen matches neither case, _sqlText still holds the last query any method
        ' built, and that text is what gets filled.
        _dataAccess.FillDataSet(_sqlText, ds)
        ResultGrid.DataSource = ds.Tables(0).DefaultView
        For i As Integer = 0 To _detailGridView.Columns.Count - 1
            _detailGridView.Columns(i).OptionsColumn.AllowEdit = False
        Next
        _detailGridView.Columns("").OptionsColumn.AllowEdit = True
        Select Case AppSettings.CurrentScreen
            Case ""
                _detailGridView.Columns("").OptionsColumn.AllowFocus = True
            Case ""
                _detailGridView.Columns("").OptionsColumn.AllowFocus = True
                _detailGridView.Columns("").OptionsColumn.AllowFocus = True
        End Select
        ConfigureGridColumns2()
        RowCountLabel.Text = CStr(_detailGridView.RowCount)
    End Sub

    ''' <summary>
    ''' Appends query rows to what the grid already shows instead of replacing them. The current
    ''' DataView is copied with ToTable, the new rows are added with ImportRow, and the grid is
    ''' rebound: 5 rows shown plus 3 fetched gives 8. In state 0, LoadFilteredRecords first sets up
    ''' the starting rows.
    ''' </summary>
    Public Sub LoadSummaryData()
        Dim ds As DataSet = New DataSet()
        If _editState = 0 Then
            LoadFilteredRecords()
        End If
        Dim sourceView As DataView = New DataView()
        sourceView = CType(_detailGridView.DataSource, DataView)
        Dim table As DataTable = New DataTable()
        table = sourceView.ToTable()
        Dim filter As String = ""
        If FilterTextBox.Text <> "" Then
            filter = filter & "" & FilterTextBox.Text & ""
        End If
        Select Case AppSettings.CurrentScreen
            Case ""
                If _endDatePicker.Checked And _startDatePicker.Checked Then
                    filter = filter & "" & Format(_endDatePicker.Value, AppSettings.DateFormat) & "" & Format(_startDatePicker.Value, AppSettings.DateFormat) & ""
                End If
                _sqlText = "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & filter & ""
            Case ""
                If _endDatePicker.Checked And _startDatePicker.Checked Then
                    filter = filter & "" & Format(_endDatePicker.Value, AppSettings.DateFormat) & "" & Format(_startDatePicker.Value, AppSettings.DateFormat) & ""
                End If
                If AppSettings.FeatureFlags.Contains("") Then
                    _sqlText = "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & filter & ""
                ElseIf UCase(AppSettings.CompanyCode) = "" Then
                    _sqlText = "" & CStr(AppSettings.BranchId) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & filter & ""
                Else
                    _sqlText = "" & CStr(AppSettings.BranchId) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & CStr(CDbl(PrimaryLookUp.EditValue)) & "" & filter & ""
                End If
        End Select
        _dataAccess.FillDataSet(_sqlText, ds)
        For Each row As DataRow In ds.Tables(0).Rows
            ' ImportRow matches columns by name, so values in query columns absent from the
            ' snapshot are dropped.
            table.ImportRow(row)
        Next
        ResultGrid.DataSource = table
        ' PopulateColumns rebuilds the columns from the new table, which resets their options; the
        ' loop below then makes them all read-only and unfocusable before reopening the chosen
        ' ones.
        _detailGridView.PopulateColumns()
        For i As Integer = 0 To _detailGridView.Columns.Count - 1
            _detailGridView.Columns(i).OptionsColumn.AllowEdit = False
            _detailGridView.Columns(i).OptionsColumn.AllowFocus = False
        Next
        _detailGridView.Columns("").OptionsColumn.AllowEdit = True
        _detailGridView.Columns("").OptionsColumn.AllowFocus = True
        Select Case AppSettings.CurrentScreen
            Case ""
                _detailGridView.Columns("").OptionsColumn.AllowFocus = True
            Case ""
                _detailGridView.Columns("").OptionsColumn.AllowFocus = True
                _detailGridView.Columns("").OptionsColumn.AllowFocus = True
        End Select
        ConfigureGridColumns2()
        RowCountLabel.Text = CStr(_detailGridView.RowCount)
    End Sub

    ''' <summary>
    ''' Sets the shared navigation target before showing the modal navigator, so the dialog already
    ''' has it when it opens.
    ''' </summary>
    Private Sub NavigateToMenu(sender As Object, e As EventArgs)
        AppSettings.NavigationTarget = ""
        My.Forms.NavigatorForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Delete zeroes the running totals and blanks the amount boxes; F1 opens the navigator like
    ''' the menu buttons. The blanked boxes must be given numbers again before any recalculation,
    ''' because CDbl raises on empty text.
    ''' </summary>
    Private Sub HandleGridKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                AppSettings.RunningTotal = 0
                AppSettings.RunningBalance = 0
                TotalLabel.Text = CStr(0)
                _filterFromLabel.Text = CStr(0)
                NoteTextBox.Text = ""
                QuantityTextBox.Text = ""
                AmountTextBox.Text = ""
                RatePercentTextBox.Text = ""
                ExtraTextBox.Text = ""
                TaxTextBox.Text = ""
                UnitPriceTextBox.Text = ""
                BalanceTextBox.Text = ""
                CommissionTextBox.Text = ""
                SubtotalTextBox.Text = ""
                DiscountTextBox.Text = ""
                AdvanceTextBox.Text = ""
            Case Keys.F1
                AppSettings.NavigationTarget = ""
                My.Forms.NavigatorForm.ShowDialog()
        End Select
    End Sub

    Private Sub NavigateToReport(sender As Object, e As EventArgs)
        AppSettings.NavigationTarget = ""
        My.Forms.NavigatorForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' To date = from date plus the number of days in NameTextBox: "30" adds 30 days and "1.5" adds
    ''' 36 hours. A result past the fiscal-year MaxDate raises.
    ''' </summary>
    Private Sub UpdateStartDate(sender As Object, e As EventArgs)
        ToDatePicker.Value = FromDatePicker.Value.AddDays(CDbl(NameTextBox.Text))
    End Sub

    Private Sub UpdateEndDate(sender As Object, e As EventArgs)
        ToDatePicker.Value = FromDatePicker.Value.AddDays(CDbl(NameTextBox.Text))
    End Sub

    ''' <summary>
    ''' Rewrites the sender's value through CDbl, so "007" becomes "7" and non-numbers raise. It
    ''' then computes the outstanding balance: total 1000 − paid 300 − advance 100 − 50 + adjustment
    ''' 20 = 570. A Yes rebuilds the report text.
    ''' </summary>
    Private Sub ConfirmSaveTotals(sender As Object, e As CancelEventArgs)
        CallByName(sender, "", CallType.Let, CDbl(CallByName(sender, "", CallType.Get)))
        WeightTextBox.Text = Format(CDbl(GrandTotalTextBox.Text) - CDbl(PaidTextBox.Text) - CDbl(AdvanceTextBox.Text) - CDbl(LengthTextBox.Text) + CDbl(AdjustmentTextBox.Text), AppSettings.AmountFormat)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            UpdateRemarkText()
        End If
    End Sub

    ''' <summary>
    ''' Recalculates the whole amount chain in order, each step reading the formatted text of the
    ''' step before: unit = goods + two extras; each tax = unit × rate / 100; grand total = unit +
    ''' taxes + three fees; then the balance. Example: goods 800 + 0 + 200 = 1000; a VAT rate of 15
    ''' gives 150; with no other tax or fees the total is 1150. Every box read must hold a number.
    ''' </summary>
    Private Sub RecalculateTotals(sender As Object, e As CancelEventArgs)
        CallByName(sender, "", CallType.Let, CDbl(CallByName(sender, "", CallType.Get)))
        UnitTextBox.Text = Format(CDbl(GoodsAmountTextBox.Text) + CDbl(KindCodeTextBox.Text) + CDbl(SurchargeTextBox.Text), AppSettings.QuantityFormat)
        VatAmountTextBox.Text = Format(CDbl(UnitTextBox.Text) * CDbl(VatRateTextBox.Text) / 100, AppSettings.RateFormat)
        SpecialTaxAmountTextBox.Text = Format(CDbl(UnitTextBox.Text) * CDbl(SpecialTaxRateTextBox.Text) / 100, AppSettings.RateFormat)
        GrandTotalTextBox.Text = Format(CDbl(UnitTextBox.Text) + CDbl(VatAmountTextBox.Text) + CDbl(SpecialTaxAmountTextBox.Text) + CDbl(FeeTextBox.Text) + CDbl(KindValueTextBox.Text) + CDbl(OtherFeeTextBox.Text), AppSettings.AmountFormat)
        AmountTextBox.Text = CStr(CDbl(GrandTotalTextBox.Text))
        WeightTextBox.Text = Format(CDbl(GrandTotalTextBox.Text) - CDbl(PaidTextBox.Text) - CDbl(AdvanceTextBox.Text) - CDbl(LengthTextBox.Text) + CDbl(AdjustmentTextBox.Text), AppSettings.AmountFormat)
    End Sub

    ''' <summary>
    ''' Balance = amount × rate / 100. Each of the next three boxes holds a percentage when this
    ''' starts and its money amount afterwards, the percentage being taken of the balance: amount
    ''' 1000 at 10 gives 100, and a commission of "5" becomes 5. The advance is the sum of the four.
    ''' </summary>
    Private Sub RecalculateRatios(sender As Object, e As CancelEventArgs)
        BalanceTextBox.Text = Format(CDbl(AmountTextBox.Text) * CDbl(RatePercentTextBox.Text) / 100, "")
        CommissionTextBox.Text = Format(CDbl(BalanceTextBox.Text) * CDbl(CommissionTextBox.Text) / 100, "")
        SubtotalTextBox.Text = Format(CDbl(BalanceTextBox.Text) * CDbl(SubtotalTextBox.Text) / 100, "")
        DiscountTextBox.Text = Format(CDbl(BalanceTextBox.Text) * CDbl(DiscountTextBox.Text) / 100, "")
        AdvanceTextBox.Text = Format(CDbl(BalanceTextBox.Text) + CDbl(CommissionTextBox.Text) + CDbl(SubtotalTextBox.Text) + CDbl(DiscountTextBox.Text), "")
    End Sub

    ''' <summary>
    ''' Recomputes only the VAT amount from the unit amount after its rate box is validated.
    ''' </summary>
    Private Sub RecalculateFirstRate(sender As Object, e As CancelEventArgs)
        CallByName(sender, "", CallType.Let, CDbl(CallByName(sender, "", CallType.Get)))
        VatAmountTextBox.Text = Format(CDbl(UnitTextBox.Text) * CDbl(VatRateTextBox.Text) / 100, "")
    End Sub

    Private Sub RecalculateSecondRate(sender As Object, e As CancelEventArgs)
        CallByName(sender, "", CallType.Let, CDbl(CallByName(sender, "", CallType.Get)))
        SpecialTaxAmountTextBox.Text = Format(CDbl(UnitTextBox.Text) * CDbl(SpecialTaxRateTextBox.Text) / 100, "")
    End Sub

    ''' <summary>
    ''' Uses the same grand-total and balance formulas as RecalculateTotals; a change to one must be
    ''' made in both, and in RecalculateGridTotals.
    ''' </summary>
    Private Sub RecalculateNetTotal(sender As Object, e As CancelEventArgs)
        CallByName(sender, "", CallType.Let, CDbl(CallByName(sender, "", CallType.Get)))
        GrandTotalTextBox.Text = Format(CDbl(UnitTextBox.Text) + CDbl(VatAmountTextBox.Text) + CDbl(SpecialTaxAmountTextBox.Text) + CDbl(FeeTextBox.Text) + CDbl(KindValueTextBox.Text) + CDbl(OtherFeeTextBox.Text), AppSettings.AmountFormat)
        AmountTextBox.Text = CStr(CDbl(GrandTotalTextBox.Text))
        WeightTextBox.Text = Format(CDbl(GrandTotalTextBox.Text) - CDbl(PaidTextBox.Text) - CDbl(AdvanceTextBox.Text) - CDbl(LengthTextBox.Text) + CDbl(AdjustmentTextBox.Text), AppSettings.AmountFormat)
    End Sub

    ''' <summary>
    ''' Needs a primary lookup choice. _editState 1 replaces the grid rows through LoadDetailData;
    ''' any other state appends rows through LoadSummaryData. If rows exist, the first one (handle
    ''' 0) gets focus.
    ''' </summary>
    Private Sub PrintReport(sender As Object, e As EventArgs)
        If Trim(PrimaryLookUp.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            PrimaryLookUp.Focus()
            Return
        End If
        If _editState = 1 Then
            LoadDetailData()
        Else
            LoadSummaryData()
        End If
        _detailGridView.Focus()
        AppSettings.ApplyGridLayout(_detailGridView, "")
        If _detailGridView.RowCount > 0 Then
            _detailGridView.Focus()
            ResultGrid.Focus()
            _detailGridView.FocusedRowHandle = 0
        End If
    End Sub

    ''' <summary>
    ''' Sums only the rows whose flag cell is True: quantity, an amount column chosen by pricing
    ''' mode, the paid column, and a count. It then rebuilds goods, unit, grand total, paid and
    ''' balance with the same formulas as RecalculateTotals.
    ''' </summary>
    Private Sub RecalculateGridTotals(sender As Object, e As CellValueChangedEventArgs)
        Dim selectedCount As Integer = 0
        GoodsAmountTextBox.Clear()
        UnitTextBox.Clear()
        Dim amount As Double = 0
        Dim paid As Double = 0
        FooterLabel.Text = CStr(0)
        Dim quantity As Integer = 0
        For i As Integer = 0 To _detailGridView.RowCount - 1
            If _detailGridView.GetRowCellValue(i, "") = True Then
                ' CInt rounds the running quantity on each row, half to even: rows of 2.5 and 2.5
                ' give CInt(2.5) = 2 and then CInt(4.5) = 4, not 5.
                quantity = CInt(quantity + CDbl(_detailGridView.GetRowCellValue(i, "")))
                If UCase(AppSettings.PricingMode) <> "" Then
                    amount = amount + CDbl(_detailGridView.GetRowCellValue(i, ""))
                Else
                    amount = amount + CDbl(_detailGridView.GetRowCellValue(i, ""))
                End If
                paid += CDbl(_detailGridView.GetRowCellValue(i, ""))
                selectedCount = selectedCount + 1
            End If
        Next
        FooterLabel.Text = "" & CStr(quantity)
        If UCase(AppSettings.PricingMode) = "" Then
            KindValueTextBox.Text = CStr(0)
        Else
            KindValueTextBox.Text = "" & CStr(quantity)
        End If
        GoodsAmountTextBox.Text = Format(amount, "")
        UnitTextBox.Text = Format(CDbl(GoodsAmountTextBox.Text) + CDbl(KindCodeTextBox.Text) + CDbl(SurchargeTextBox.Text), AppSettings.QuantityFormat)
        GrandTotalTextBox.Text = Format(CDbl(UnitTextBox.Text) + CDbl(VatAmountTextBox.Text) + CDbl(SpecialTaxAmountTextBox.Text) + CDbl(FeeTextBox.Text) + CDbl(KindValueTextBox.Text) + CDbl(OtherFeeTextBox.Text), AppSettings.AmountFormat)
        PaidTextBox.Text = CStr(paid)
        WeightTextBox.Text = Format(CDbl(GrandTotalTextBox.Text) - CDbl(PaidTextBox.Text) - CDbl(AdvanceTextBox.Text) - CDbl(LengthTextBox.Text) + CDbl(AdjustmentTextBox.Text), AppSettings.AmountFormat)
        _countLabel.Text = CStr(selectedCount)
    End Sub

    ''' <summary>
    ''' Fills a data set from _sqlText, which is rebuilt from recordId unless keepSql keeps a query
    ''' the caller set. The rows are copied into a new typed table and bound to a report file. The
    ''' report is then printed, previewed, or chosen by prompt.
    ''' </summary>
    Public Sub PrintCrystalReport(recordId As Integer, toPrinter As Boolean, noPrompt As Boolean, reportFile As String, reportTitle As String, keepSql As Boolean)
        Dim ds As DataSet = New DataSet()
        If Not keepSql Then
            _sqlText = "" & CStr(recordId)
        End If
        _dataAccess.FillDataSet(_sqlText, ds)
        Dim reportData As TypedDataSet = New TypedDataSet()
        Dim report As ReportDocument
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Each empty row is added first and then filled by column position, so the query's
            ' column order must match the typed table's; row index i lines up because the typed
            ' table starts empty.
            reportData.AllTables("").Rows.Add(New Object() {})
            For j As Integer = 0 To ds.Tables(0).Columns.Count - 1
                reportData.AllTables("").Rows(i)(j) = ds.Tables(0).Rows(i)(j)
            Next
        Next
        report = New ReportDocument()
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        report.SetDataSource(reportData)
        ' With noPrompt, toPrinter prints one copy and disposes the report; otherwise the viewer
        ' receives the report and it is not disposed, since the viewer still shows it.
        If noPrompt Then
            If toPrinter Then
                report.PrintToPrinter(1, False, 0, 0)
                report.Close()
                report.Dispose()
                Return
            End If
            My.Forms.ReportConfig.ReportViewer.ReportSource = report
            My.Forms.ReportConfig.ReportViewer.Refresh()
            My.Forms.ReportConfig.Show()
            Return
        End If
        ' Val and Math.Round read the reply: "1" prints PrintCopies copies and "2" previews. Round
        ' is half-to-even, so "1.5" gives 2 and "2.5" gives 2. A cancelled or other reply does
        ' nothing.
        Select Case Math.Round(Val(InputBox("" & AppSettings.PrintCopies & "", "", "", -1, -1)))
            Case 1
                report.PrintToPrinter(CInt(CDbl(AppSettings.PrintCopies)), False, 0, 0)
                report.Close()
                report.Dispose()
            Case 2
                My.Forms.ReportConfig.ReportViewer.ReportSource = report
                My.Forms.ReportConfig.ReportViewer.Refresh()
                My.Forms.ReportConfig.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Same fill, copy and print/preview flow as PrintCrystalReport; only the rebuilt query
    ''' differs, adding the invoice number, caption, page number and current user.
    ''' </summary>
    Public Sub ExportCrystalReport(recordId As Integer, toPrinter As Boolean, noPrompt As Boolean, reportFile As String, reportTitle As String, keepSql As Boolean)
        Dim ds As DataSet = New DataSet()
        If Not keepSql Then
            _sqlText = "" & CStr(recordId) & "" & Replace(InvoiceNoTextBox.Text, "'", "''") & "" & GetCaption() & "" & CStr(recordId) & "" & CStr(_pageNumber) & "" & AppSettings.CurrentUser & ""
        End If
        _dataAccess.FillDataSet(_sqlText, ds)
        Dim reportData As TypedDataSet = New TypedDataSet()
        Dim report As ReportDocument
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            reportData.AllTables("").Rows.Add(New Object() {})
            For j As Integer = 0 To ds.Tables(0).Columns.Count - 1
                reportData.AllTables("").Rows(i)(j) = ds.Tables(0).Rows(i)(j)
            Next
        Next
        report = New ReportDocument()
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        report.SetDataSource(reportData)
        If noPrompt Then
            If toPrinter Then
                report.PrintToPrinter(1, False, 0, 0)
                report.Close()
                report.Dispose()
                Return
            End If
            My.Forms.ReportConfig.ReportViewer.ReportSource = report
            My.Forms.ReportConfig.ReportViewer.Refresh()
            My.Forms.ReportConfig.Show()
            Return
        End If
        Select Case Math.Round(Val(InputBox("" & AppSettings.PrintCopies & "", "", "", -1, -1)))
            Case 1
                report.PrintToPrinter(CInt(CDbl(AppSettings.PrintCopies)), False, 0, 0)
                report.Close()
                report.Dispose()
            Case 2
                My.Forms.ReportConfig.ReportViewer.ReportSource = report
                My.Forms.ReportConfig.ReportViewer.Refresh()
                My.Forms.ReportConfig.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Sets the flag cell True on every row, then recalculates, so the totals now include all rows.
    ''' </summary>
    Private Sub SelectAllRows(sender As Object, e As EventArgs)
        For i As Integer = 0 To _detailGridView.RowCount - 1
            _detailGridView.SetRowCellValue(i, "", True)
        Next
        RecalculateTotals()
    End Sub

    ''' <summary>
    ''' Sets the flag cell False on every row before the same recalculation.
    ''' </summary>
    Private Sub ClearAllRows(sender As Object, e As EventArgs)
        For i As Integer = 0 To _detailGridView.RowCount - 1
            _detailGridView.SetRowCellValue(i, "", False)
        Next
        RecalculateTotals()
    End Sub

End Class

' Loads order or warehouse lines into DetailGridView and keeps a chain of amount text boxes in
' step with the rows the user ticks in the DSELECT column. LoadReportData builds a filter from the
' category combo and the two date pickers, picks the query shape by AppSettings.SourceType, runs
' it through _database, and appends the fetched rows to a copy of what the grid already shows.
' OnCellValueChanged then sums the ticked rows into WidthTextBox and SectionTextBox and recomputes
' UnitTextBox, TotalTextBox and GradeTextBox in that order, because each step reads the text the
' step before it wrote. The handlers share _editMode, the reused _sqlText field, the
' _decimalEntered and _minusEntered key flags, and AppSettings fields such as SearchMode that are
' set just before another form is shown. The shared members at the end are one-line wrappers over
' WinForms, DevExpress and Visual Basic runtime calls.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are appended to whatever the grid already holds: the grid's current DataView is turned
    ''' into a table, the query's rows are added after them, and the grid is rebound, so calling
    ''' this twice shows the earlier rows again ahead of the new ones.
    ''' </summary>
    Public Sub LoadReportData()
        ' A fresh DataSet on every call; only its first table is read after FillDataSet, so the
        ' query must produce at least one table or the table lookup throws.
        Dim ds As DataSet = CreateDataSet()
        ' RefreshGrid runs only in edit mode 0 and before the grid's data source is read below, so
        ' whatever it leaves in the grid is what gets copied into resultTable.
        If _editMode = 0 Then
            RefreshGrid()
        End If
        Dim categoryFilter As String
        Dim dv1 As DataView = CreateDataView()
        Dim resultTable As DataTable

        'CATEG
        dv1 = DirectCast(GetViewDataSource(DetailGridView), DataView)
        resultTable = CreateDataTable()
        resultTable = ToDataTable(dv1)
        ' Each clause appended to categoryFilter ends in "' And ", so further clauses or the rest
        ' of the statement can follow it directly.
        categoryFilter = ""

        ' Binary comparison is case-sensitive, so only the exact text "All Categories" skips the
        ' category clause; "all categories" would still be added as a filter value.
        If CompareStrings(GetControlText(_filterComboBox), "All Categories", False) <> 0 Then
            ' Single quotes are doubled so the category stays inside its SQL literal, e.g. O'Neil
            ' becomes O''Neil.
            categoryFilter = ConcatFour(categoryFilter, "SHOPS.CATEG='", Replace(GetControlText(_filterComboBox), "'", "''"), "' And ")
        End If
        ' Any SourceType other than SO, SOIMS or WHM leaves _sqlText untouched, so FillDataSet
        ' then runs whatever statement the field last held.
        Select Case AppSettings.SourceType
            Case "SO"
                ' The date clause is added only when both pickers are checked; EndTimePicker gives
                ' the lower BETWEEN bound and StartTimePicker the upper one, so rows match only
                ' when EndTimePicker's date is not later than StartTimePicker's.
                If IsPickerChecked(EndTimePicker) And IsPickerChecked(StartTimePicker) Then
                    categoryFilter = ConcatAll(New String() {categoryFilter, "SO.POSTED =1 And  Convert(Date,SO.DATED) between '",
                                               FormatValue(GetPickerDate(EndTimePicker), AppSettings.DateFormat), "' and '", FormatValue(GetPickerDate(StartTimePicker), AppSettings.DateFormat), "' And "})
                End If
                ' The customer key from the lookup is read twice, converted through Double to
                ' text, and joined with categoryFilter into _sqlText.
                _sqlText = ConcatAll(New String() {"", DoubleToString(ConvertToDouble(ConvertObject(GetEditValue(CustomerLookUpEdit)))), "", DoubleToString(ConvertToDouble(ConvertObject(GetEditValue(CustomerLookUpEdit)))), "", categoryFilter, ""})
            Case "SOIMS"
                If IsPickerChecked(EndTimePicker) And IsPickerChecked(StartTimePicker) Then
                    categoryFilter = ConcatAll(New String() {categoryFilter, "SO.POSTED =1 And  Convert(Date,SO.DATED) between '",
                                               FormatValue(GetPickerDate(EndTimePicker), AppSettings.DateFormat), "' and '", FormatValue(GetPickerDate(StartTimePicker), AppSettings.DateFormat), "' And "})
                End If
                _sqlText = ConcatAll(New String() {"", DoubleToString(ConvertToDouble(ConvertObject(GetEditValue(CustomerLookUpEdit)))), "", DoubleToString(ConvertToDouble(ConvertObject(GetEditValue(CustomerLookUpEdit)))), "", categoryFilter, ""})
            Case "WHM"
                If IsPickerChecked(EndTimePicker) And IsPickerChecked(StartTimePicker) Then
                    categoryFilter = ConcatAll(New String() {categoryFilter, "WHM.POSTED =1 And  Convert(Date,WHM.DATED) between '",
                                               FormatValue(GetPickerDate(EndTimePicker), AppSettings.DateFormat), "' and '", FormatValue(GetPickerDate(StartTimePicker), AppSettings.DateFormat), "' And "})
                End If
                ' Case-sensitive match on the user group; both branches join the same customer key
                ' and categoryFilter, the second through late-bound object concatenation.
                If CompareStrings(ConvertToString(AppSettings.UserGroup), "GROUPS", False) = 0 Then
                    _sqlText = ConcatAll(New String() {"", DoubleToString(ConvertToDouble(ConvertObject(GetEditValue(CustomerLookUpEdit)))), "", DoubleToString(ConvertToDouble(ConvertObject(GetEditValue(CustomerLookUpEdit)))), "", categoryFilter, ""})
                Else
                    _sqlText = ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings("", DoubleToString(ConvertToDouble(ConvertObject(GetEditValue(CustomerLookUpEdit)))), ""), DoubleToString(ConvertToDouble(ConvertObject(GetEditValue(CustomerLookUpEdit))))), ""), categoryFilter), ""))
                End If
        End Select
        _database.FillDataSet(_sqlText, ds)
        ' Each row of the first result table is appended to resultTable after the rows copied from
        ' the grid.
        For Each row As DataRow In GetRows(GetTableAt(GetDataTables(ds), 0))
            ImportRow(resultTable, row)  ' Importing Row to Destination data Table.
        Next
        ' Rebinding replaces the view's source and PopulateColumns rebuilds the columns, which
        ' resets their options; that is why the edit settings below have to come after it.
        SetGridDataSource(DetailGridControl, resultTable)
        PopulateColumns(DetailGridView)

        ' Every column is made read-only first and DSELECT alone is reopened, so the tick box is
        ' the only cell the user can change.
        For i As Integer = 0 To GetColumnCount(GetGridColumns(DetailGridView)) - 1
            SetAllowEdit(GetColumnOptions(GetColumnAt(GetGridColumns(DetailGridView), i)), False)
        Next
        SetAllowEdit(GetColumnOptions(GetGridColumnByName(GetGridColumns(DetailGridView), "DSELECT")), True)

        ConfigureGridColumns2()

        ' The count covers all rows now in the view, including the ones carried over from before
        ' the load.
        SetControlText(_countLabel, IntToString(GetRowCount(DetailGridView)))

    End Sub


    ''' <summary>
    ''' A blank or all-space customer shows a message, returns focus to the lookup and exits before
    ''' any load or layout step runs.
    ''' </summary>
    Private Sub OnRefreshClicked(sender As Object, e As EventArgs)

        If CompareStrings(TrimText(GetControlText(CustomerLookUpEdit)), "", False) = 0 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(CustomerLookUpEdit)
            Exit Sub
        Else


            ' Edit mode 1 refreshes through RefreshGridData; every other mode takes the
            ' LoadReportData path.
            If _editMode = 1 Then
                RefreshGridData()
            Else
                LoadReportData()
            End If


        End If

        ' Columns are fitted, then the saved "GRID_SO1" layout is applied over them, and they are
        ' fitted again only when there are rows, followed by focus on the first row.
        FitColumns(DetailGridView)
        AppSettings.LoadGridLayout(DetailGridView, "GRID_SO1")
        If GetRowCount(DetailGridView) > 0 Then
            FitColumns(DetailGridView)
            FocusControl(DetailGridControl)
            SetFocusedRow(DetailGridView, 0)
        End If

    End Sub


    Private Sub OnOpenDetailClicked(sender As Object, e As EventArgs)

        ' The id label text is turned into a number and rounded to an Integer id, then passed with
        ' printDirect True.
        PrintLedgerReport(CInt(RoundValue(ToNumber(GetControlText(_idLabel)))), True, True, "")
    End Sub
    Private Sub OnDetailSelected(sender As Object, e As EventArgs)
        ' Acts only when exactly one line is selected; with none or several, nothing happens.
        If GetSelectedRowCount(LineGridView) = 1 Then

            ' The focused line's SHOPDBNAME must equal the numeric id from _idLabel; a match
            ' prints with printDirect False, otherwise an information message is shown instead.
            If ObjectEquals(GetFocusedCellValue(LineGridView, "SHOPDBNAME"), ToNumber(GetControlText(_idLabel)), False) Then
                PrintLedgerReport(CInt(RoundValue(ToNumber(GetControlText(_idLabel)))), False, True, "")
            Else
                ShowMessageBox("Bu İskonto Planı Diğer Cariler İçin Geçerlidir...", MsgBoxStyle.Information, Nothing)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes True into DSELECT for every row handle from 0 to the row count minus one.
    ''' </summary>
    Private Sub OnSelectAllClicked(sender As Object, e As EventArgs)
        Dim i As Integer
        For i = 0 To GetRowCount(DetailGridView) - 1
            SetRowCellValue(DetailGridView, i, "DSELECT", True)
        Next
    End Sub

    ''' <summary>
    ''' Same loop as OnSelectAllClicked but writes False into every row's DSELECT.
    ''' </summary>
    Private Sub OnClearAllClicked(sender As Object, e As EventArgs)
        Dim i As Integer

        For i = 0 To GetRowCount(DetailGridView) - 1
            SetRowCellValue(DetailGridView, i, "DSELECT", False)
        Next


    End Sub

    ''' <summary>
    ''' Counts ticked rows into rowCount, then recomputes TotalTextBox and GradeTextBox from the
    ''' current text of the amount boxes.
    ''' </summary>
    Public Sub RecalculateTotals2()
        Dim rowCount As Integer
        rowCount = CInt(0)
        For i As Integer = 0 To GetRowCount(DetailGridView) - 1
            If ObjectEquals(GetRowCellValue(DetailGridView, i, "DSELECT"), True, False) Then
                rowCount = rowCount + 1
            End If
        Next

        ' Type "3" leaves ChargeTextBox1 and ChargeTextBox2 out of the total. With Unit 100,
        ' charges 10, 20, 30, 40 and Depth 5, type 3 gives 175 and any other type gives 205.
        If CompareStrings(GetControlText(_typeComboBox), "3", False) = 0 Then
            SetControlText(TotalTextBox, FormatValue(ToNumber(GetControlText(UnitTextBox)) + ToNumber(GetControlText(ChargeTextBox3)) + ToNumber(GetControlText(ChargeTextBox4)) + ToNumber(GetControlText(DepthTextBox)), AppSettings.AmountFormat))
        Else
            SetControlText(TotalTextBox, FormatValue(ToNumber(GetControlText(UnitTextBox)) + ToNumber(GetControlText(ChargeTextBox1)) + ToNumber(GetControlText(ChargeTextBox2)) + ToNumber(GetControlText(ChargeTextBox3)) + ToNumber(GetControlText(ChargeTextBox4)) + ToNumber(GetControlText(DepthTextBox)), AppSettings.AmountFormat))
        End If

        ' Grade reads the TotalTextBox text just written, so it carries the rounding of
        ' AmountFormat. Example: Total 205, Section 5, Review 0, Level 0, Shift 2 gives 202.
        SetControlText(GradeTextBox, FormatValue(ToNumber(GetControlText(TotalTextBox)) - ToNumber(GetControlText(SectionTextBox)) - ToNumber(GetControlText(ReviewTextBox)) - ToNumber(GetControlText(LevelTextBox)) + ToNumber(GetControlText(ShiftTextBox)), AppSettings.AmountFormat))
        ' rowCount holds the number of ticked lines, so AddressLabel shows that count after this
        ' call.
        SetControlText(AddressLabel, IntToString(rowCount))
    End Sub
    Private Sub OnRefreshRequested(sender As Object, e As EventArgs)
        ' Reapplies the row filter through SetRowFilter.
        SetRowFilter()
    End Sub


    Private Sub OnKeyDownRefresh(sender As Object, e As KeyEventArgs)
        Select Case GetKeyCode(e)

            Case Keys.Enter
                ' Enter is turned into a Tab keystroke so focus moves to the next control.
                SendKeyStrokes("{Tab}")

            Case Keys.F5
                ' The code from ContactTextBox is trimmed and its single quotes doubled, e.g. AB'C
                ' becomes AB''C, then _idLabel's numeric value is appended before the statement
                ' runs and the form is reset.
                _sqlText = ConcatFour("SELECT * FROM STOCKS WHERE CODE='", Replace(TrimText(GetControlText(ContactTextBox)), "'", "''"), "'", DoubleToString(ToNumber(GetControlText(_idLabel))))
                _database.ExecuteSql(_sqlText)
                ResetFormView()

        End Select
    End Sub
    Private Sub OnKeyPressEnter(sender As Object, e As KeyPressEventArgs)
        ' Carriage return moves focus on with a Tab keystroke; other keys pass through untouched.
        If GetKeyChar(e) = ControlChars.Cr Then
            SendKeyStrokes("{tab}")
        End If
    End Sub
    Private Sub OnRowSelectionChanged(sender As Object, e As CancelEventArgs)
        ' Runs only for company code "BRND" (case-sensitive), only when a stock item is chosen,
        ' and only when _editMode is not -1.
        If CompareStrings(AppSettings.CompanyCode, "BRND", False) = 0 Then
            If GetSelectedIndex(StockComboBox) <> -1 Then
                If _editMode <> -1 Then
                    ' The combo's SelectedIndex is used as a row index into the first table of
                    ' _lookupData, so the combo items must be in the same order as those rows.
                    ' STOCK_TYPE "R" fills ROLL/KG, "U" fills UNIT/PCS, and any other value leaves
                    ' both boxes as they were.
                    Select Case GetRowValue(GetRowAt(GetRows(GetTableAt(GetDataTables(_lookupData), 0)), GetSelectedIndex(StockComboBox)), "STOCK_TYPE")
                        Case "R"
                            SetControlText(StockTypeTextBox, "ROLL")
                            SetControlText(StockUnitTextBox, "KG")
                        Case "U"
                            SetControlText(StockTypeTextBox, "UNIT")
                            SetControlText(StockUnitTextBox, "PCS")
                    End Select
                    ' NOPCS and NOKG are copied whatever the stock type; CStr throws
                    ' InvalidCastException if either column holds DBNull.
                    SetControlText(PiecesTextBox, ToStringValue(GetRowValue(GetRowAt(GetRows(GetTableAt(GetDataTables(_lookupData), 0)), GetSelectedIndex(StockComboBox)), "NOPCS")))
                    SetControlText(NoteTextBox, ToStringValue(GetRowValue(GetRowAt(GetRows(GetTableAt(GetDataTables(_lookupData), 0)), GetSelectedIndex(StockComboBox)), "NOKG")))
                End If
            End If
        End If
    End Sub
    Private Sub OnAmountKeyPress(sender As Object, e As KeyPressEventArgs)
        If GetKeyChar(e) = ControlChars.Cr Then
            ' On Enter, a member of the sender is read by late binding and trimmed; if it is
            ' empty, "UNIT" is written back through late binding before focus moves on.
            If CompareStrings(TrimText(ToStringValue(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing))), "", False) = 0 Then
                LateSetMember(sender, Nothing, "", New Object() {"UNIT"}, Nothing, Nothing)
            End If
            SendKeyStrokes("{tab}")

        End If

        ' Backspace is always let through; any other key whose code IsNumericKey rejects is
        ' replaced by NullChar, which keeps it out of the box. Enter also goes through this test
        ' after its Tab has been sent.
        If GetKeyChar(e) <> ControlChars.Back Then
            If Not AppSettings.IsNumericKey(CharCode(GetKeyChar(e))) Then
                SetKeyChar(e, ControlChars.NullChar)
            End If
        End If
    End Sub
    Private Sub OnClosingCheckBalance(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Only in edit mode 1: a zero quantity first runs ComputeResultValue, and ResultTextBox is
        ' then built from _nameTextBox and whatever QuantityTextBox holds after that.
        If _editMode = 1 Then
            If ToNumber(GetControlText(QuantityTextBox)) = 0 Then
                ComputeResultValue()
            End If
            SetControlText(ResultTextBox, ConcatTwo(GetControlText(_nameTextBox), GetControlText(QuantityTextBox)))
        End If
    End Sub
    ''' <summary>
    ''' Leaves the popup filter arguments unchanged.
    ''' </summary>
    Private Sub OnPopupFilter(ByVal sender As Object,
           ByVal e As DevExpress.XtraEditors.Controls.PopupFilterEventArgs)

    End Sub
    Private Sub OnClosingSave(sender As Object, e As CancelEventArgs)
        UpdateFormState()
    End Sub
    Private Sub OnPrintClicked(sender As Object, e As EventArgs)
        ' Prints DetailGridView under the "MENU_SO_DELIVER" key with this form as owner.
        AppSettings.PrintGrid(DetailGridView, "MENU_SO_DELIVER", Me)

    End Sub
    Private Sub OnCellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        ' A negative focused row handle means no data row is focused, so nothing is deleted or
        ' recomputed.
        If GetFocusedRowHandle(DetailGridView) < 0 Then
            Exit Sub
        End If

        ' In edit mode 0, an unposted focused row has its TM_DELIVER entry deleted by CODE before
        ' totals are rebuilt; it acts on the focused row, not on the row the event reports.
        If _editMode = 0 Then

            If ObjectEquals(GetFocusedCellValue(DetailGridView, "POSTED"), False, False) Then
                _sqlText = ConcatAll(New String() {"Delete From TM_DELIVER where CODE='", DoubleToString(ConvertToDouble(ConvertObject(GetFocusedCellValue(DetailGridView, "CODE")))), "'"})
                _database.ExecuteSql(_sqlText)
            End If
        End If
        Dim selectedCount As Integer
        selectedCount = CInt(0)

        ' Width and Unit are cleared first so nothing of the previous sum remains if the loops
        ' below add nothing.
        ClearControl(WidthTextBox)
        ClearControl(UnitTextBox)
        Dim Miktar As Double = 0
        Dim IskontoToplami As Double = 0
        ' Totals are rebuilt from every ticked row, not just the changed cell. Under WHM, rows
        ' with LQTY 3 and 4.5 and NETDISCAMNT 1 and 2 give Miktar 7.5, IskontoToplami 3 and a
        ' count of 2; SO and SOIMS sum only LQTY, and any other source leaves all three at zero.
        Select Case AppSettings.SourceType
            Case "SO", "SOIMS"

                For i As Integer = 0 To GetRowCount(DetailGridView) - 1

                    If ObjectEquals(GetRowCellValue(DetailGridView, i, "DSELECT"), True, False) Then
                        Miktar = Miktar + ConvertToDouble(ConvertObject(GetRowCellValue(DetailGridView, i, "LQTY")))
                        selectedCount = selectedCount + 1
                    End If

                Next
            Case "WHM"

                For i As Integer = 0 To GetRowCount(DetailGridView) - 1

                    If ObjectEquals(GetRowCellValue(DetailGridView, i, "DSELECT"), True, False) Then
                        Miktar = Miktar + ConvertToDouble(ConvertObject(GetRowCellValue(DetailGridView, i, "LQTY")))
                        IskontoToplami = IskontoToplami + ConvertToDouble(ConvertObject(GetRowCellValue(DetailGridView, i, "NETDISCAMNT")))
                        selectedCount = selectedCount + 1
                    End If

                Next

        End Select


        SetControlText(WidthTextBox, FormatValue(Miktar, AppSettings.QuantityFormat))
        ' Unit is Width plus HeightTextBox plus WeightTextBox, read back from Width's formatted
        ' text, so QuantityFormat's rounding carries into it.
        SetControlText(UnitTextBox, FormatValue(ToNumber(GetControlText(WidthTextBox)) + ToNumber(GetControlText(HeightTextBox)) + ToNumber(GetControlText(WeightTextBox)), AppSettings.QuantityFormat))
        ' Here ChargeTextBox1 and ChargeTextBox2 always count toward the total, whatever
        ' _typeComboBox holds.
        SetControlText(TotalTextBox, FormatValue(ToNumber(GetControlText(UnitTextBox)) + ToNumber(GetControlText(ChargeTextBox1)) + ToNumber(GetControlText(ChargeTextBox2)) + ToNumber(GetControlText(ChargeTextBox3)) + ToNumber(GetControlText(ChargeTextBox4)) + ToNumber(GetControlText(DepthTextBox)), AppSettings.AmountFormat))

        ' Section gets the raw discount sum with no AmountFormat; for SO and SOIMS it is 0, so
        ' Grade then subtracts nothing for it.
        SetControlText(SectionTextBox, DoubleToString(IskontoToplami))
        SetControlText(GradeTextBox, FormatValue(ToNumber(GetControlText(TotalTextBox)) - ToNumber(GetControlText(SectionTextBox)) - ToNumber(GetControlText(ReviewTextBox)) - ToNumber(GetControlText(LevelTextBox)) + ToNumber(GetControlText(ShiftTextBox)), AppSettings.AmountFormat))
        SetControlText(AddressLabel, IntToString(selectedCount))

        Dim dt As DataTable
        Dim dv1 As DataView

        ' The new DataTable and DataView are replaced at once; the rows used are those under
        ' DetailGridView's current DataView.
        dt = CreateDataTable()
        dv1 = CreateDataView()
        dv1 = DirectCast(GetViewDataSource(DetailGridView), DataView)
        dt = ToDataTable(dv1)

        Select Case AppSettings.SourceType
            Case "SO", "WHM"
                ' A row counts as ticked only when DSELECT's text is exactly "True", as a Boolean
                ' True prints; DBNull prints as empty and is skipped. The ticked ORDERNO values
                ' are joined in table row order into VolumeTextBox.
                Dim val As String = JoinStrings("ORDERNO", AsRowEnumerable(dt).
                 Where(Function(s) s("DSELECT").ToString() = "True").
                 Select(Function(s) s("ORDERNO").ToString()).
                 ToArray())
                SetControlText(VolumeTextBox, val)
            Case "SOIMS"

                ' Same selection and join for SOIMS as for SO and WHM.
                Dim val As String = JoinStrings("ORDERNO", AsRowEnumerable(dt).
                        Where(Function(s) s("DSELECT").ToString() = "True").
                        Select(Function(s) s("ORDERNO").ToString()).
                        ToArray())
                SetControlText(VolumeTextBox, val)

        End Select


    End Sub

    Private Sub OnSelectionChangedLookup(sender As Object, e As EventArgs)
        ' Opens the customer lookup's dropdown.
        OpenLookup(CustomerLookUpEdit)
    End Sub
    Private Sub OnShowSummaryClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' SearchMode is set before LookupForm is shown, "SITB" here and "SO" in the detail
        ' handler.
        AppSettings.SearchMode = "SITB"
        ShowForm(My.Forms.LookupForm)

    End Sub

    Private Sub OnShowDetailClicked(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.SearchMode = "SO"
        ShowForm(My.Forms.LookupForm)
    End Sub
    Private Sub OnSearchKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If GetKeyChar(e) = ControlChars.Cr Then
            SendKeyStrokes("{tab}")
        End If
        ' And binds tighter than Or, so each pair tests one ASCII range: A–Z (65–90), a–z (97–122)
        ' or 0–9 (48–57). Typing "k" (107) opens the lookup; "-" (45) does not.
        If CharCode(GetKeyChar(e)) >= 65 And CharCode(GetKeyChar(e)) <= 90 Or
                CharCode(GetKeyChar(e)) >= 97 And CharCode(GetKeyChar(e)) <= 122 Or
                CharCode(GetKeyChar(e)) >= 48 And CharCode(GetKeyChar(e)) <= 57 Then

            ' The typed character becomes the search text; the key itself is not cancelled, so it
            ' still reaches the box.
            AppSettings.SearchText = CharToString(GetKeyChar(e))
            AppSettings.SearchMode = "SO"

            ShowForm(My.Forms.LookupForm)
        End If
    End Sub
    Private Sub OnKeyDownClearFields(sender As Object, e As KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.Delete
                ' Delete clears the stored last price and discount and puts every entry field back
                ' to its starting text.
                AppSettings.LastPrice = 0
                AppSettings.LastDiscount = 0
                SetControlText(ReportLabel, IntToString(0))
                SetControlText(ZoneTextBox, "")
                SetControlText(ReportTextBox, "Cash")
                SetControlText(DepartmentTextBox, "PCS")
                SetControlText(ApproverTextBox, "0")
                SetControlText(RequesterTextBox, "UNIT")
                SetControlText(RateTextBox, "0")
                SetControlText(NumberTextBox, "0")
                SetControlText(CommentTextBox, "0.00")
                SetControlText(LocationTextBox, "0")
                SetControlText(ReasonTextBox, "PCS")
                SetControlText(TaxTextBox, "0.00")
                SetControlText(ReviewTextBox, "0")
            Case Keys.F1
                ' F1 opens LookupForm in STOCKCARD mode.
                AppSettings.SearchMode = "STOCKCARD"
                ShowForm(My.Forms.LookupForm)
        End Select
    End Sub
    Private Sub OnReportClicked(sender As Object, e As EventArgs)
        ' Prints LineGridView under the "SO_LINE" key.
        AppSettings.PrintGrid(LineGridView, "SO_LINE", Me)

    End Sub
    Private Sub OnKeyDownEditRow(sender As Object, e As KeyEventArgs)
        Select Case GetKeyCode(e)
            ' KeyCode ignores modifiers, so R, Shift+R and Ctrl+R all reach this prompt.
            Case Keys.R
                If ShowMessageBox("Are u sure to Return tor SalesOrders", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                    _sqlText = ConcatAll(New String() {"Update SO1 SET QTY=0,PCS=0,KG=0, reference='OUT:", IntToString(_returnCode), "(", IntToString(_returnLine), "/", IntToString(_returnQuantity), ")' Where code = '"})

                    ' Order is fixed: the SO1 update runs, then SaveDetailLines, then the RLINE
                    ' insert with the same reference text and the id.
                    _database.ExecuteSql(_sqlText)
                    SaveDetailLines("", CInt(RoundValue(ToNumber(GetControlText(_idLabel)))))
                    _sqlText = ConcatAll(New String() {"Insert into RLINE(NODE,SDATE,SKODU,QTY,STOCKTYPE,REMOT_ID) VaLUES('OUT:", IntToString(_returnCode), "(", IntToString(_returnLine), "/", IntToString(_returnQuantity), ")','", DoubleToString(ToNumber(GetControlText(_idLabel)))})
                    _database.ExecuteSql(_sqlText)
                End If
            Case Keys.F2
                ' The focused column's current caption is offered as the default; an empty answer
                ' leaves the caption unchanged.
                Dim newCaption As String = PromptInput("LINENO", "LINENO", GetColumnCaption(GetFocusedColumn(LineGridView)), -1, -1)
                If newCaption <> "" Then SetColumnCaption(GetFocusedColumn(LineGridView), newCaption)
        End Select

    End Sub

    ''' <summary>
    ''' Lets one "." and one "-" through per entry before the numeric test. The two flags are form
    ''' fields, so every box wired to this handler shares them.
    ''' </summary>
    Private Sub OnNumericKeyPress2(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If GetKeyChar(e) = ControlChars.Cr Then
            SendKeyStrokes("{tab}")
        End If
        ' Backspace exits before any flag or numeric check, so it is never blocked.
        If GetKeyChar(e) = ControlChars.Back Then
            Exit Sub
        End If

        ' _decimalEntered resets when a negated late-bound check on the sender's content comes out
        ' True; the first "." after that sets the flag and is let through, and a later "." goes on
        ' to the IsNumericKey test.
        If ToBooleanValue(NegateValue(LateGetMember(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), Nothing, "", New Object() {""}, Nothing, Nothing, Nothing))) Then
            _decimalEntered = False
        End If
        If (GetKeyChar(e) = "."c) And (Not _decimalEntered) Then
            _decimalEntered = True
            Exit Sub

        End If



        ' Same scheme for the minus sign, using a late-bound check on the sender's CREDIT member
        ' and the _minusEntered flag.
        If ToBooleanValue(NegateValue(LateGetMember(LateGetMember(sender, Nothing, "CREDIT", New Object() {}, Nothing, Nothing, Nothing), Nothing, "", New Object() {"KG"}, Nothing, Nothing, Nothing))) Then
            _minusEntered = False
        End If
        If (GetKeyChar(e) = "-"c) And (Not _minusEntered) Then
            _minusEntered = True
            Exit Sub

        End If


        If Not AppSettings.IsNumericKey(CharCode(GetKeyChar(e))) Then
            SetKeyChar(e, ControlChars.NullChar)
        End If
    End Sub
    Private Sub OnOpenSettingsDialog(ByVal sender As Object, ByVal e As EventArgs)

        ' Runs only when the id label holds a number above zero; CallerForm is set to "TMDELIVER"
        ' before OptionsForm opens modally, and ShowDialog blocks until it closes.
        If ToNumber(GetControlText(_idLabel)) > 0 Then

            Dim yer As New Point(x:=CInt(GetFormPoint(Me).X / 2 + 400), y:=CInt(Me.Location.Y / 2 + 120))
            AppSettings.CallerForm = "TMDELIVER"
            My.Forms.OptionsForm.ShowDialog()


        End If
    End Sub
    Private Sub OnEscapeKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case GetKeyCode(e)


            Case Keys.F2
                ' F2 renames the focused detail column, offering its current caption; an empty
                ' answer keeps it.
                Dim newCaption As String = PromptInput("LINENO", "NAME", GetColumnCaption(GetFocusedColumn(DetailGridView)), -1, -1)
                If newCaption <> "" Then SetColumnCaption(GetFocusedColumn(DetailGridView), newCaption)
            Case Keys.Escape
                ' Escape moves focus to HeightTextBox.
                FocusControl(HeightTextBox)

        End Select


    End Sub

    Private Sub OnToggleAllChecked(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer

        ' A ticked ActiveCheckBox sets every DSELECT to True and exits early, so the clearing loop
        ' below runs only when the box is unticked.
        If IsChecked(ActiveCheckBox) Then

            For i = 0 To GetRowCount(DetailGridView) - 1
                SetRowCellValue(DetailGridView, i, "DSELECT", True)
            Next
            Exit Sub
        End If
        For i = 0 To GetRowCount(DetailGridView) - 1
            SetRowCellValue(DetailGridView, i, "DSELECT", False)
        Next
    End Sub
    Private Sub OnResetClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Reloads the grid with the "LINENO" argument before exporting, so the workbook gets the
        ' freshly loaded rows.
        LoadGridData("", "LINENO")
        ExportToExcel()

    End Sub

    Private Sub OnCalculateAmounts(sender As Object, e As CancelEventArgs)

        ' RecalculateSummary runs first, then each box reads the one written just before it.
        ' Department 200 and Approver 10 give Comment 20.00; Location 5 gives 1.00, Reason 50
        ' gives 10, Tax 18 gives 3.60; Review is 34.6, shown as 35 by the "0" format.
        RecalculateSummary()
        SetControlText(CommentTextBox, FormatValue(ToNumber(GetControlText(DepartmentTextBox)) * ToNumber(GetControlText(ApproverTextBox)) / 100, "0.00"))
        ' Location, Reason and Tax use their own current text as the percentage and are then
        ' overwritten, so a second run applies the rate to the new value: Location 1.00 becomes
        ' 0.20.
        SetControlText(LocationTextBox, FormatValue(ToNumber(GetControlText(CommentTextBox)) * ToNumber(GetControlText(LocationTextBox)) / 100, "0.00"))
        SetControlText(ReasonTextBox, FormatValue(ToNumber(GetControlText(CommentTextBox)) * ToNumber(GetControlText(ReasonTextBox)) / 100, "0"))
        SetControlText(TaxTextBox, FormatValue(ToNumber(GetControlText(CommentTextBox)) * ToNumber(GetControlText(TaxTextBox)) / 100, "0.00"))
        SetControlText(ReviewTextBox, FormatValue(ToNumber(GetControlText(CommentTextBox)) + ToNumber(GetControlText(LocationTextBox)) + ToNumber(GetControlText(ReasonTextBox)) + ToNumber(GetControlText(TaxTextBox)), "0"))

        ' Grade is rebuilt last so it uses the Review value just computed.
        SetControlText(GradeTextBox, FormatValue(ToNumber(GetControlText(TotalTextBox)) - ToNumber(GetControlText(SectionTextBox)) - ToNumber(GetControlText(ReviewTextBox)) - ToNumber(GetControlText(LevelTextBox)) + ToNumber(GetControlText(ShiftTextBox)), AppSettings.AmountFormat))

    End Sub
    Private Sub OnRecalculateClicked(ByVal sender As Object, ByVal e As EventArgs)

        BuildSummaryText()
    End Sub
    ''' <summary>
    ''' FilterTextBox joins Approver's number, the ticked-row count in AddressLabel, QuantityTextBox
    ''' and Department's number.
    ''' </summary>
    Public Sub BuildSummaryText()

        SetControlText(FilterTextBox, ConcatAll(New String() {"", FormatValue(ToNumber(GetControlText(ApproverTextBox)), ""), "",
                             GetControlText(AddressLabel), "", GetControlText(QuantityTextBox), "", FormatValue(ToNumber(GetControlText(DepartmentTextBox)), "")}))
    End Sub

    Private Sub OnConfirmSave(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Reads the sender's CREDIT member by late binding and writes it back as a Double, so the
        ' value stays numeric.
        LateSetMember(sender, Nothing, "CREDIT", New Object() {ConvertToDouble(ConvertObject(LateGetMember(sender, Nothing, "CREDIT", New Object() {}, Nothing, Nothing, Nothing)))}, Nothing, Nothing)

        SetControlText(GradeTextBox, FormatValue(ToNumber(GetControlText(TotalTextBox)) - ToNumber(GetControlText(SectionTextBox)) - ToNumber(GetControlText(ReviewTextBox)) - ToNumber(GetControlText(LevelTextBox)) + ToNumber(GetControlText(ShiftTextBox)), AppSettings.AmountFormat))
        ' The summary text is rebuilt only when the user answers Yes.
        If ShowMessageBox("Do you want to pay credit", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            BuildSummaryText()
        End If

    End Sub

    Private Sub OnClosingRefresh(ByVal sender As Object, ByVal e As CancelEventArgs)

        RecalculateSummary()
    End Sub
    Private Sub OnSourceChanged(ByVal sender As Object, ByVal e As CancelEventArgs)

        Dim ag As String
        ' The prompt text is built from TotalTextBox and UnitTextBox with "1" as the default
        ' answer.
        ag = PromptInput(ConcatAll(New String() {"Select ADDC From CUSTINFO WHERE CUSTOMER=", GetControlText(TotalTextBox), " And CODE=", GetControlText(UnitTextBox), ""}), "ADDC", IntToString(1), -1, -1)
        ' Answer "1" copies Total's numeric value into DepartmentTextBox, "2" copies Unit's, and
        ' any other answer leaves it unchanged.
        If CompareStrings(ag, IntToString(1), False) = 0 Then
            SetControlText(DepartmentTextBox, DoubleToString(ToNumber(GetControlText(TotalTextBox))))
        ElseIf CompareStrings(ag, IntToString(2), False) = 0 Then
            SetControlText(DepartmentTextBox, DoubleToString(ToNumber(GetControlText(UnitTextBox))))
        End If

    End Sub
    Private Sub OnCheckAccess(ByVal sender As Object, ByVal e As EventArgs)

        ' Only type "3" goes on; the stock picker opens only in edit mode -1 with exactly one line
        ' selected whose SHOPDBNAME equals the id. Otherwise an information message is shown, and
        ' other types do nothing at all.
        If CompareStrings(GetControlText(_typeComboBox), "3", False) = 0 Then
            If ToBooleanValue(AndValues(_editMode = -1 And GetSelectedRowCount(LineGridView) = 1, CompareEqual(GetFocusedCellValue(LineGridView, "SHOPDBNAME"), ToNumber(GetControlText(_idLabel)), False))) Then
                AppSettings.SelectionMode = "SELECTSTOCKS"
                ShowForm(My.Forms.StockSelectForm)

            Else
                ShowMessageBox("Bu Planda Mal Tanımlaması Yapamazsınız...", MsgBoxStyle.Information, Nothing)
            End If
        End If

    End Sub

    Private Sub OnHighlightAquamarine(sender As Object, e As EventArgs)
        ' Sets SETCOLOR on the sender by late binding; a sender without that member throws
        ' MissingMemberException at run time.
        LateSetMember(sender, Nothing, "SETCOLOR", New Object() {Color.Aquamarine}, Nothing, Nothing)
    End Sub

    Private Sub OnHighlightWhite(sender As Object, e As EventArgs)
        ' Same late-bound call with White.
        LateSetMember(sender, Nothing, "SETCOLOR", New Object() {Color.White}, Nothing, Nothing)
    End Sub

    ' The handlers the Designer wires: each runs the routine that does its control's job.

    Private Sub OnFilterPendingClick(sender As Object, e As EventArgs)
        BeginEdit()
    End Sub

    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        InitializeDefaults()
    End Sub

    Private Sub OnEditClick(sender As Object, e As EventArgs)
        ResetEditState()
    End Sub

    Private Sub OnDeleteClick(sender As Object, e As EventArgs)
        ConfirmDelete(sender, e)
    End Sub

    Private Sub OnSaveClick(sender As Object, e As EventArgs)
        SaveEntry()
    End Sub

    Private Sub OnSearchClick(sender As Object, e As EventArgs)
        PreviewReport(sender, e)
    End Sub

    Private Sub OnAddClick(sender As Object, e As EventArgs)
        ConfirmClose()
    End Sub

    Private Sub OnNumericKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Routes to OnNumericKeyPress2, so these boxes share its decimal and minus flags.
        OnNumericKeyPress2(sender, e)
    End Sub

    Private Sub OnCodeKeyPress(sender As Object, e As KeyPressEventArgs)
        OnKeyPressEnter(sender, e)
    End Sub

    Private Sub OnQuantityValidating(sender As Object, e As CancelEventArgs)
        RecalculateSummary()
    End Sub

    Private Sub OnQuantityLeave(sender As Object, e As CancelEventArgs)
        ' Runs RecalculateTotals2, which rewrites TotalTextBox using the _typeComboBox rule.
        RecalculateTotals2()
    End Sub

    Private Sub OnNameValidating(sender As Object, e As CancelEventArgs)
        ComputeResultValue()
    End Sub

    Private Sub OnLoadGridRows(sender As Object, e As EventArgs)
        LoadReportData()
    End Sub

    Private Sub OnFilterAllClick(sender As Object, e As EventArgs)
        ' Each change of filter or date reloads the grid with AppSettings.DefaultFilter, once per
        ' change event.
        LoadGridData(AppSettings.DefaultFilter, "")
    End Sub

    Private Sub OnStartDateChanged(sender As Object, e As EventArgs)
        LoadGridData(AppSettings.DefaultFilter, "")
    End Sub

    Private Sub OnEndDateChanged(sender As Object, e As EventArgs)
        LoadGridData(AppSettings.DefaultFilter, "")
    End Sub

    Private Sub OnFilterChanged(sender As Object, e As EventArgs)
        LoadGridData(AppSettings.DefaultFilter, "")
    End Sub

    Private Sub OnShortcutKeyDown(sender As Object, e As KeyEventArgs)
        OnKeyDownRefresh(sender, e)
    End Sub

    Private Sub OnItemChanged(sender As Object, e As EventArgs)
        SetRowFilter()
    End Sub

    Private Sub OnSelectionChanged(sender As Object, e As EventArgs)
        LoadSelectedRecord()
    End Sub

    Private Sub OnGridKeyDown(sender As Object, e As KeyEventArgs)
        ' Any key pressed in the grid reloads the selected record, not only navigation keys.
        LoadSelectedRecord()
    End Sub

    Private Sub OnGridDoubleClick(sender As Object, e As EventArgs)
        ResetEditState()
    End Sub

    ' The members the code calls that the class lost.

    ''' <summary>The number of rows of a table.</summary>
    Public Function CountRecords(ByVal tableName As String) As Integer
        ' The name is joined straight into the statement, so tableName must be a table name; the
        ' scalar result goes through Val and CInt.
        Return CInt(Val(_database.ExecuteScalar("SELECT COUNT(*) FROM " & tableName)))
    End Function

    ''' <summary>The next reference number of a document type in the company: its rows in tblGVT_170 plus one.</summary>
    Public Function CountMatchingRows(ByVal documentType As Integer) As Integer
        ' COUNT(*) + 1 makes the first number 1 when no rows match, and 7 rows give 8. The command
        ' must be set before its parameters, and ExecuteCommand must run before the output value
        ' is read.
        _database.SetCommand("SELECT @Next = COUNT(*) + 1 FROM tblGVT_170 WHERE fld_DType_n = @DType AND fld_Sin_n = @Sin", CType(CommandType.Text, CommandKind))
        _database.AddParameter("@Next", SqlDataType.int, 0, CType(ParameterDirection.Output, ParamDirection), True)
        _database.AddParameter("@DType", SqlDataType.int, documentType, ParamDirection.Input, True)
        _database.AddParameter("@Sin", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _database.ExecuteCommand()
        Return CInt(Val(_database.GetParameterValue("@Next")))
    End Function

    ''' <summary>Prints the ledger of a record through PrintReport; an empty file name takes the Crystal branch.</summary>
    Public Sub PrintLedgerReport(ByVal reportId As Integer, ByVal printDirect As Boolean, ByVal skipPrompt As Boolean, ByVal reportFile As String)
        PrintReport(reportId, printDirect, skipPrompt, reportFile, "", False)
    End Sub

    Public Sub PrintVoucherReport(ByVal reportId As Integer, ByVal printDirect As Boolean, ByVal skipPrompt As Boolean, ByVal reportFile As String)
        ' Forwards exactly as PrintLedgerReport does, with the same two fixed trailing arguments.
        PrintReport(reportId, printDirect, skipPrompt, reportFile, "", False)
    End Sub

    ''' <summary>Exports the rows of the record grid to a workbook the user names.</summary>
    Public Sub ExportToExcel()
        AppSettings.ExportToExcel(grvData, "", Me)
    End Sub

    ''' <summary>Adds " AND field = value" to a condition, the value between the given quotes.</summary>
    Public Shared Function AddCondition(ByVal condition As String, ByVal field As String, ByVal value As String, ByVal quote As String) As String
        ' Example: AddCondition("X=1", "CODE", "5", "'") returns X=1 AND CODE = '5'.
        Return condition & " AND " & field & " = " & quote & value & quote
    End Function

    Friend Shared Sub AddLoadHandler(sender As Form, handler As EventHandler)
        ' Adds the handler to the form's Load event; calling it twice makes the handler run twice
        ' per load.
        AddHandler sender.Load, handler
    End Sub

    Friend Shared Function CreateDataSet() As DataSet
        Return New DataSet()
    End Function

    Friend Shared Function CreateDataTable() As DataTable
        Return New DataTable()
    End Function

    Friend Shared Sub DisposeObject(ByVal target As System.IDisposable)
        ' A Nothing target throws NullReferenceException.
        target.Dispose()
    End Sub

    Friend Shared Function CreateContainer() As System.ComponentModel.Container
        Return New System.ComponentModel.Container()
    End Function

    Friend Shared Function CreateContextMenu(ByVal container As System.ComponentModel.IContainer) As System.Windows.Forms.ContextMenuStrip
        Return New System.Windows.Forms.ContextMenuStrip(container)
    End Function

    Friend Shared Function CreateMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return New System.Windows.Forms.ToolStripMenuItem()
    End Function

    Friend Shared Function CreateLabel() As Label
        Return New Label()
    End Function

    Friend Shared Function CreateTextBox() As TextBox
        Return New TextBox()
    End Function

    Friend Shared Function CreateDateTimePicker() As DateTimePicker
        Return New DateTimePicker()
    End Function

    Friend Shared Function CreateComboBox() As ComboBox
        Return New ComboBox()
    End Function

    Friend Shared Function CreateGroupBox() As GroupBox
        Return New GroupBox()
    End Function

    Friend Shared Function CreateCheckBox() As CheckBox
        Return New CheckBox()
    End Function

    Friend Shared Function CreateLookUpEdit() As DevExpress.XtraEditors.LookUpEdit
        Return New DevExpress.XtraEditors.LookUpEdit()
    End Function

    Friend Shared Function CreateGridControl() As DevExpress.XtraGrid.GridControl
        Return New DevExpress.XtraGrid.GridControl()
    End Function

    Friend Shared Function CreateGridView() As DevExpress.XtraGrid.Views.Grid.GridView
        Return New DevExpress.XtraGrid.Views.Grid.GridView()
    End Function

    Friend Shared Function CreateButton() As Button
        Return New Button()
    End Function

    Friend Shared Sub SuspendControlLayout(sender As Control)
        sender.SuspendLayout()
    End Sub

    Friend Shared Function GetLookUpProperties(sender As DevExpress.XtraEditors.LookUpEdit) As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Return sender.Properties
    End Function

    Friend Shared Sub BeginInitialize(sender As System.ComponentModel.ISupportInitialize)
        sender.BeginInit()
    End Sub

    Friend Shared Sub SuspendFormLayout(sender As Control)
        sender.SuspendLayout()
    End Sub

    Friend Shared Function GetToolStripItems(sender As ToolStrip) As ToolStripItemCollection
        Return sender.Items
    End Function

    Friend Shared Sub AddToolStripItems(sender As ToolStripItemCollection, value As System.Windows.Forms.ToolStripItem())
        sender.AddRange(value)
    End Sub

    Friend Shared Sub SetControlName(sender As Control, value As String)
        sender.Name = value
    End Sub

    Friend Shared Function GetLookUpColumnValue(ByVal grid As DevExpress.XtraEditors.LookUpEdit, ByVal fieldName As String) As Object
        Return grid.GetColumnValue(fieldName)
    End Function

    Friend Shared Function ToStringValue(ByVal value As Object) As String
        ' CStr turns Nothing into an empty string but throws InvalidCastException on DBNull.
        Return CStr(value)
    End Function

    Friend Shared Sub SetControlText(sender As Control, value As String)
        sender.Text = value
    End Sub

    Friend Shared Function GetControlText(sender As Control) As String
        Return sender.Text
    End Function

    Friend Shared Function CompareStrings(left As String, right As String, textCompare As Boolean) As Integer
        ' StrComp returns -1, 0 or 1; Binary compares ordinally and case-sensitively. Every call
        ' in this file passes False, so all of its comparisons are case-sensitive.
        Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
    End Function

    Friend Shared Function ShowMessageBox(ByVal prompt As Object, ByVal style As MsgBoxStyle, ByVal title As Object) As MsgBoxResult
        ' Returns the button the user pressed, e.g. MsgBoxResult.Yes for a YesNo box.
        Return MsgBox(prompt, style, title)
    End Function

    Friend Shared Function ToIntegerValue(ByVal value As String) As Integer
        ' Throws InvalidCastException on non-numeric text; CInt rounds halves to even, so "12.5"
        ' gives 12 and "13.5" gives 14.
        Return CInt(value)
    End Function

    Friend Shared Sub SetSelectedIndex(sender As ListControl, value As Integer)
        sender.SelectedIndex = value
    End Sub

    Friend Shared Function ConcatObjects(left As Object, right As Object) As Object
        ' Late-bound & concatenates the two values as strings.
        Return left & right
    End Function

    Friend Shared Function GetGridColumns(ByVal Sender As DevExpress.XtraGrid.Views.Base.ColumnView) As DevExpress.XtraGrid.Columns.GridColumnCollection
        Return Sender.Columns
    End Function

    Friend Shared Function GetGridColumnByName(ByVal Sender As DevExpress.XtraGrid.Columns.GridColumnCollection, ByVal FieldName As String) As DevExpress.XtraGrid.Columns.GridColumn
        ' Looks the column up by field name.
        Return Sender(FieldName)
    End Function

    Friend Shared Sub SetColumnVisible(ByVal Sender As DevExpress.XtraGrid.Columns.GridColumn, ByVal Value As Boolean)
        Sender.Visible = Value
    End Sub

    Friend Shared Sub SetColumnCaption(ByVal Sender As DevExpress.XtraGrid.Columns.GridColumn, ByVal Value As String)
        Sender.Caption = Value
    End Sub

    Friend Shared Function GetCellAppearance(ByVal Sender As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.Utils.AppearanceObjectEx
        Return Sender.AppearanceCell
    End Function

    Friend Shared Function GetTextOptions(ByVal Sender As DevExpress.Utils.AppearanceObject) As DevExpress.Utils.TextOptions
        Return Sender.TextOptions
    End Function

    Friend Shared Sub SetHorizontalAlignment(ByVal Sender As DevExpress.Utils.TextOptions, ByVal Value As DevExpress.Utils.HorzAlignment)
        Sender.HAlignment = Value
    End Sub

    Friend Shared Sub ClearDataSet(ByVal Sender As DataSet)
        Sender.Clear()
    End Sub

    Friend Shared Function ConcatStrings(ByVal Value1 As String, ByVal Value2 As String, ByVal Value3 As String) As String
        Return Value1 & Value2 & Value3
    End Function

    Friend Shared Function GetCurrentRow(ByVal Sender As System.Windows.Forms.DataGridView) As System.Windows.Forms.DataGridViewRow
        Return Sender.CurrentRow
    End Function

    Friend Shared Function GetRowCells(ByVal Sender As System.Windows.Forms.DataGridViewRow) As System.Windows.Forms.DataGridViewCellCollection
        Return Sender.Cells
    End Function

    Friend Shared Function GetCellByName(ByVal Sender As System.Windows.Forms.DataGridViewCellCollection, ByVal Value As String) As System.Windows.Forms.DataGridViewCell
        Return Sender(Value)
    End Function

    Friend Shared Function GetCellValue(ByVal Sender As System.Windows.Forms.DataGridViewCell) As Object
        Return Sender.Value
    End Function

    Friend Shared Function GetPickerDate(ByVal Sender As System.Windows.Forms.DateTimePicker) As System.DateTime
        Return Sender.Value
    End Function

    Friend Shared Function FormatValue(ByVal expression As Object, ByVal style As String) As String
        ' Visual Basic Format applies the style to the value, e.g. 34.6 with "0" gives "35".
        Return Format(expression, style)
    End Function

    Friend Shared Function TrimText(ByVal str As String) As String
        ' Trim removes leading and trailing spaces; Nothing gives an empty string.
        Return Trim(str)
    End Function

    Friend Shared Function IntToString(ByVal expression As Integer) As String
        Return CStr(expression)
    End Function

    Friend Shared Function ConcatAll(ByVal args() As String) As String
        ' String.Concat treats Nothing elements as empty.
        Return String.Concat(args)
    End Function

    Friend Shared Function GetDataTables(ByVal Sender As DataSet) As DataTableCollection
        Return Sender.Tables
    End Function

    Friend Shared Function GetTableAt(ByVal Sender As DataTableCollection, ByVal Value As Integer) As DataTable
        ' An index past the last table throws, which is what LoadReportData meets if the query
        ' returns no table.
        Return Sender(Value)
    End Function

    Friend Shared Function GetDefaultView(ByVal Sender As DataTable) As DataView
        ' Each DataTable has exactly one DefaultView.
        Return Sender.DefaultView
    End Function

    Friend Shared Sub SetGridDataSource(ByVal Sender As DevExpress.XtraGrid.GridControl, ByVal Value As Object)
        ' Setting DataSource replaces whatever the grid was bound to before.
        Sender.DataSource = Value
    End Sub

    Friend Shared Function GetGridOptionsView(ByVal Sender As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Views.Grid.GridOptionsView
        Return Sender.OptionsView
    End Function

    Friend Shared Sub SetColumnAutoWidth(ByVal Sender As DevExpress.XtraGrid.Views.Grid.GridOptionsView, ByVal Value As Boolean)
        ' True makes the view stretch its columns to the grid's width.
        Sender.ColumnAutoWidth = Value
    End Sub

End Class

Partial Class EntryForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by ShowSelectedRow, which joins five cells of the focused grid row into one string.
    ''' </summary>
    Friend FullAddressTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the focused row's id. RefreshCounts and LoadDetailRows read it through Val, so text
    ''' that is empty or not numeric is treated as 0, and text such as "12abc" as 12.
    ''' </summary>
    Friend IdLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Set by LoadDetailPanel from a cell of the focused row. Nothing else shown reads it back.
    ''' </summary>
    Friend InfoLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' Reloads the search grid for the branch in AppSettings.BranchId and the range between the two
    ''' date pickers. filterField goes into the query text, and filterMode decides whether an extra
    ''' clause is appended. After binding, it sizes the columns, adds a row count and configures the
    ''' columns on the first run only.
    ''' </summary>
    Public Sub SaveRecord(ByVal filterField As String, ByVal filterMode As String)
        ' Empties the data set bound to the grid before it is refilled, so it does not still hold
        ' rows from an earlier search.
        SearchDataSet.Clear()
        ' Both dates are formatted with AppSettings.DateFormat, so the query text changes if that
        ' setting changes. ToDatePicker is placed before FromDatePicker. _sqlText is shared by
        ' every method here, and each one overwrites it before running its own query.
        _sqlText = "" & filterField & "" & AppSettings.BranchId & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & ""
        If filterMode = "" Then
            _sqlText &= ""
        End If
        _sqlText &= ""
        ' The grid binds to the default view of the first table, so the query must return at least
        ' one table.
        _dataAccess.FillDataSet(_sqlText, SearchDataSet)
        GridControl.DataSource = SearchDataSet.Tables(0).DefaultView
        ' Auto width is turned off first because BestFitColumns then sizes each column to its
        ' content. With auto width on, the columns would be squeezed to the width of the view.
        DetailGrid.OptionsView.ColumnAutoWidth = False
        DetailGrid.BestFitColumns()
        ' Puts a count of the rows in the footer of one column.
        DetailGrid.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        DetailGrid.Columns("").SummaryItem.DisplayFormat = ""
        ' ConfigureGridColumns looks up columns by field name, so it can only run after binding
        ' has created them. The flag makes it run on the first load only.
        If Not _isInitialized Then
            ConfigureGridColumns()
            _isInitialized = True
        End If
        ' Disables the two action buttons when the search returns nothing. Nothing shown here
        ' enables them again.
        If DetailGrid.RowCount = 0 Then
            ActionButton3.Enabled = False
            ActionButton4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets all three counters to zero first, so a system mode or category that matches no branch
    ''' leaves them at zero, not at the previous row's values. The category is read from
    ''' ResultDataSet at the combo's SelectedIndex. This relies on LoadCategories having bound the
    ''' combo to that same table, and an index of -1 would fail. Only one branch of the chain runs.
    ''' </summary>
    Public Sub RefreshCounts()
        _affectedRows = 0
        _affectedRowsFirst = 0
        _affectedRowsSecond = 0
        If AppSettings.SystemMode = "" Then
            Dim category As Object = ResultDataSet.Tables(0).Rows(CategoryComboBox.SelectedIndex)("")
            If category = "" Then
                ' Counts from one source database go into _affectedRows, keyed by the id, _ageFrom
                ' and the numeric value of CountLabel. CInt rounds a fractional result and fails
                ' if the result is outside the Int32 range.
                _sqlText = "" & Val(IdLabel.Text) & "" & _ageFrom & "" & Val(CountLabel.Text) & "" & AppSettings.SourceDatabase3 & ""
                _affectedRows = CInt(_dataAccess.ExecuteScalar(_sqlText))
            ElseIf category = "" Then
                ' For this category the same count is run against two source databases, and the
                ' results are kept apart in _affectedRowsFirst and _affectedRowsSecond.
                _sqlText = "" & Val(IdLabel.Text) & "" & _ageFrom & "" & Val(CountLabel.Text) & "" & AppSettings.SourceDatabase1 & ""
                _affectedRowsFirst = CInt(_dataAccess.ExecuteScalar(_sqlText))
                _sqlText = "" & Val(IdLabel.Text) & "" & _ageFrom & "" & Val(CountLabel.Text) & "" & AppSettings.SourceDatabase2 & ""
                _affectedRowsSecond = CInt(_dataAccess.ExecuteScalar(_sqlText))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused row of the search grid into the editing controls, then refreshes the
    ''' lookup panel, the counters and the detail rows. A column hidden by ConfigureGridColumns can
    ''' still be read here because values are fetched by field name.
    ''' </summary>
    Public Sub ShowSelectedRow()
        IdLabel.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        HeaderNotesBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        CountLabel.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ResultsLabel14.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ' Several controls show two or more cells joined with separators, so they are for display
        ' and cannot be mapped back to single fields.
        HeaderRefBox.Text = CStr(DetailGrid.GetFocusedRowCellValue("") & "" & DetailGrid.GetFocusedRowCellValue(""))
        FullAddressTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue("") & "" & DetailGrid.GetFocusedRowCellValue("") & "" & DetailGrid.GetFocusedRowCellValue("") & "" & DetailGrid.GetFocusedRowCellValue("") & "" & DetailGrid.GetFocusedRowCellValue(""))
        CodeLabel.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        DescriptionTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue("") & "" & DetailGrid.GetFocusedRowCellValue(""))
        NameTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ' CDate needs each of these cells to hold a date. An empty cell raises an exception and
        ' stops the rest of the copy.
        DateFromPicker.Value = CDate(DetailGrid.GetFocusedRowCellValue(""))
        DateToPicker.Value = CDate(DetailGrid.GetFocusedRowCellValue(""))
        ' Setting SelectedValue moves CategoryComboBox.SelectedIndex. That index is what the next
        ' lookup into ResultDataSet uses, so this line must stay before it.
        CategoryComboBox.SelectedValue = DetailGrid.GetFocusedRowCellValue("")
        HeaderEndBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        StartDatePicker.Value = CDate(DetailGrid.GetFocusedRowCellValue(""))
        CodeTextBox2.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        CodeTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ReferenceTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        BalanceTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        DetailsTextBox13.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        Dim category As Object = ResultDataSet.Tables(0).Rows(CategoryComboBox.SelectedIndex)("")
        ' Only the first matching branch runs. Each of the first four fills the same four boxes
        ' from the focused row, and the last branch blanks them. A category that matches none
        ' leaves the previous row's values in the boxes.
        If category = "" Then
            DetailsTextBox18.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox17.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DepthTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox15.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ElseIf category = "" Then
            DetailsTextBox18.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox17.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DepthTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox15.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ElseIf category = "" Then
            DetailsTextBox18.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox17.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DepthTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox15.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ElseIf category = "" Then
            DetailsTextBox18.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox17.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DepthTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox15.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ElseIf category = "" OrElse category = "" Then
            DetailsTextBox18.Text = ""
            DetailsTextBox17.Text = ""
            DepthTextBox.Text = ""
            DetailsTextBox15.Text = ""
        End If
        BankTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        DetailsTextBox19.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ' CInt rounds to the nearest even integer, for example 2.5 becomes 2 and 3.5 becomes 4. A
        ' null cell or a value outside the Int32 range raises an exception.
        _amountOne = CInt(DetailGrid.GetFocusedRowCellValue(""))
        _amountTwo = CInt(DetailGrid.GetFocusedRowCellValue(""))
        _amountThree = CInt(DetailGrid.GetFocusedRowCellValue(""))
        _amountFour = CInt(DetailGrid.GetFocusedRowCellValue(""))
        _amountFive = CInt(DetailGrid.GetFocusedRowCellValue(""))
        _amountSeven = CInt(DetailGrid.GetFocusedRowCellValue(""))
        _amountSix = CInt(DetailGrid.GetFocusedRowCellValue(""))
        ' Order matters. RefreshCounts and LoadDetailRows both read IdLabel and CountLabel, and
        ' RefreshCounts also reads the combo index, all of which are set above.
        LoadDetailPanel()
        RefreshCounts()
        LoadDetailRows()
    End Sub

    ''' <summary>
    ''' Rebuilds the unbound ResultsGrid from a fresh data set queried by the numeric id in IdLabel.
    ''' Each source row becomes one grid row with its cells copied by name.
    ''' </summary>
    Public Sub LoadDetailRows()
        Dim detailData As DataSet = New DataSet()
        _sqlText = "" & Val(IdLabel.Text)
        _dataAccess.FillDataSet(_sqlText, detailData)
        ' Clearing first means each row added in the loop lands at index i. For example, three
        ' source rows give grid rows 0, 1 and 2, so Rows(i) addresses the row just added. A query
        ' with no rows leaves the grid empty.
        ResultsGrid.Rows.Clear()
        For i As Integer = 0 To detailData.Tables(0).Rows.Count - 1
            ResultsGrid.Rows.Add()
            ' Every cell name and column name used below must exist. An unknown name raises an
            ' exception and leaves the grid partly filled.
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
            ResultsGrid.Rows(i).Cells("").Value = detailData.Tables(0).Rows(i)("")
        Next
    End Sub

    ''' <summary>
    ''' Sets two labels from the focused row, then fills twelve detail boxes only when a key cell of
    ''' that row is a positive number. Otherwise all twelve are blanked, so a row without that key
    ''' never shows values left over from the previous row.
    ''' </summary>
    Public Sub LoadDetailPanel()
        AmountLabel.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        InfoLabel.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        ' Val turns the cell into a number, for example 7 takes the lookup branch while 0 or a
        ' negative value clears the panel.
        If Val(DetailGrid.GetFocusedRowCellValue("")) > 0 Then
            TempDataSet.Clear()
            ' The lookup query is keyed by that same cell's value. Its first row must exist,
            ' because Rows(0) raises an exception on an empty result.
            _sqlText = CStr("" & DetailGrid.GetFocusedRowCellValue(""))
            _dataAccess.FillDataSet(_sqlText, TempDataSet)
            DetailsTextBox12.Text = CStr(TempDataSet.Tables(0).Rows(0)(""))
            ' Joins three values of the lookup row into one display string.
            DetailsTextBox1.Text = CStr("" & TempDataSet.Tables(0).Rows(0)("") & "" & "" & TempDataSet.Tables(0).Rows(0)("") & "" & "" & TempDataSet.Tables(0).Rows(0)(""))
            ' The remaining boxes come from the focused grid row, not from the lookup result.
            DetailsTextBox10.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            CountryTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox7.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox9.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox11.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox4.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            CityTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            ContactTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            DetailsTextBox3.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
            AmountTextBox.Text = CStr(DetailGrid.GetFocusedRowCellValue(""))
        Else
            DetailsTextBox12.Text = ""
            DetailsTextBox1.Text = ""
            DetailsTextBox10.Text = ""
            CountryTextBox.Text = ""
            DetailsTextBox7.Text = ""
            DetailsTextBox9.Text = ""
            DetailsTextBox11.Text = ""
            DetailsTextBox4.Text = ""
            CityTextBox.Text = ""
            ContactTextBox.Text = ""
            DetailsTextBox3.Text = ""
            AmountTextBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets visibility, captions and alignment of the search grid's columns by field name. Every
    ''' name must be in the search query's result, because a missing column makes Columns(name)
    ''' return Nothing and the next member access fails. SaveRecord calls this once, guarded by
    ''' _isInitialized.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        ' Captions only change the header text. The field names used by GetFocusedRowCellValue
        ' elsewhere stay the same.
        DetailGrid.Columns("").Caption = ""
        ' Center places the cell text in the middle of the column.
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        ' Far aligns the cell text to the right edge in a left-to-right layout.
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").Caption = ""
        ' Hidden columns stay in the data source and can still be read by ShowSelectedRow and
        ' LoadDetailPanel, so hiding a column here does not remove data those methods need.
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        DetailGrid.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").Caption = ""
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
        DetailGrid.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Binds any combo box to the result of a query. The first column becomes the value and the
    ''' second becomes the display text, so the query must return at least two columns. It also
    ''' overwrites the shared _sqlText.
    ''' </summary>
    Public Sub FillComboBox(ByVal combo As System.Windows.Forms.ComboBox, ByVal query As String)
        Dim lookupData As DataSet = New DataSet()
        lookupData.Clear()
        _sqlText = query
        _dataAccess.FillDataSet(_sqlText, lookupData)
        ' Binding to a view of a new data set on each call means repeat calls do not share rows
        ' between combos.
        combo.DataSource = lookupData.Tables(0).DefaultView
        combo.ValueMember = lookupData.Tables(0).Columns(0).ColumnName
        combo.DisplayMember = lookupData.Tables(0).Columns(1).ColumnName
    End Sub

    ''' <summary>
    ''' Fills ResultDataSet and binds CategoryComboBox to it. This must run before ShowSelectedRow
    ''' or RefreshCounts, which index the same table with the combo's SelectedIndex. That only
    ''' matches while the default view stays unsorted and unfiltered, so item i is table row i.
    ''' </summary>
    Public Sub LoadCategories()
        ' Clears ResultDataSet so the combo and the lookups by index see only the rows of this
        ' load.
        ResultDataSet.Clear()
        _sqlText = ""
        _dataAccess.FillDataSet(_sqlText, ResultDataSet)
        CategoryComboBox.DataSource = ResultDataSet.Tables(0).DefaultView
        CategoryComboBox.ValueMember = ""
        CategoryComboBox.DisplayMember = ""
    End Sub
End Class

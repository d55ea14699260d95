Partial Public Class ReportForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by the caller; LoadGridData reads it trimmed, with each single quote doubled, and
    ''' places it twice in the filtered query.
    ''' </summary>
    Friend txtNewDoc As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Hidden together with cmdLoadDataFromExcel by LoadGridData when the grid ends up with no
    ''' rows; nothing here makes either button visible again.
    ''' </summary>
    Friend cmdLoad As System.Windows.Forms.Button
    Friend cmdLoadDataFromExcel As System.Windows.Forms.Button
    Friend txtSearchByTN As System.Windows.Forms.TextBox
    Friend Label24 As System.Windows.Forms.Label
    Friend Label27 As System.Windows.Forms.Label
    Friend cboGroup As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' UpdateFormState reads the selected row of this lookup, through GetColumnValue, to fill
    ''' DiscountLabel and BatchLabel.
    ''' </summary>
    Friend lookUpEdit As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' Bound by LoadGridData to the default view of the first table in _dataSetMain; grvData is the
    ''' view that shows that binding.
    ''' </summary>
    Friend grdData As DevExpress.XtraGrid.GridControl
    Friend grvData As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Shows the row count of the loaded table, not the number of rows left after any grid
    ''' filtering.
    ''' </summary>
    Friend lblTotalRecord As System.Windows.Forms.Label

    ''' <summary>
    ''' Refreshes the labels and the group combo from the lookup's current row, and then restores
    ''' the saved group selection.
    ''' </summary>
    Public Sub UpdateFormState()
        ' CStr turns a Nothing column value into an empty string, so the check below also catches
        ' a lookup with nothing selected.
        DiscountLabel.Text = CStr(lookUpEdit.GetColumnValue(""))
        If DiscountLabel.Text = "" Then
            ' The method returns here, so the labels, cboGroup and BatchLabel keep whatever they
            ' showed before.
            MsgBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        If AppSettings.SenderType = DiscountLabel.Text Then
            Label24.Text = ""
            Label27.Text = ""
            ' The combo is rebound first because setting DataSource changes the selection; setting
            ' SelectedIndex before this would be overwritten.
            LoadStatusCombo(cboGroup, "")
            ' AppSettings.GroupIndex must fall between -1 and the item count minus one, or the
            ' combo throws ArgumentOutOfRangeException.
            cboGroup.SelectedIndex = CInt(AppSettings.GroupIndex)
        Else
            Label24.Text = ""
            Label27.Text = ""
            LoadStatusCombo(cboGroup, "")
            cboGroup.SelectedIndex = CInt(AppSettings.GroupIndex)
        End If
        ' The concatenation always yields a String, even when the column value is Nothing.
        BatchLabel.Text = CStr("" & lookUpEdit.GetColumnValue(""))
    End Sub

    ''' <summary>
    ''' Hides, renames and centers grid columns by field name. The grid must already be bound,
    ''' because the columns come from the query's result set, and each name must be one of those
    ''' columns for the call to find it.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Caption = ""
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Caption = ""
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Caption = ""
        grvData.Columns("").Visible = False
        grvData.Columns("").Caption = ""
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Visible = False
        grvData.Columns("").Caption = ""
        grvData.Columns("").Caption = ""
        grvData.Columns("").Caption = ""
        grvData.Columns("").Caption = ""
        grvData.Columns("").Caption = ""
        grvData.Columns("").Caption = ""
        grvData.Columns("").Caption = ""
        grvData.Columns("").Caption = ""
        ' Centering changes only the cell text; column headers keep their own alignment.
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        grvData.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    End Sub

    ''' <summary>
    ''' Hàm Gọi Grid 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadGridData(ByVal keyValue As String, ByVal extraClause As String)
        ' Clearing first stops rows from an earlier load from being merged into the new result.
        _dataSetMain.Clear()
        ' Chooses between a key from the listing form's current row and a query built from the
        ' date range, text boxes and branch.
        If AppSettings.LoadMode = "" Then
            ' Reads a cell from the row currently selected in ListingForm, so that form must be
            ' open and have a current row.
            _sqlText = CStr("" & keyValue & "" & My.Forms.ListingForm.SessionInfo.CurrentRow.Cells("").Value)
            ' The search key is cleared after use, so a later load does not reuse it.
            AppSettings.SearchKey = ""
        Else
            Dim groupFilter As String = ""
            ' Each single quote in the typed text is doubled to keep the SQL string literal
            ' intact, e.g. it's becomes it''s. Dates are formatted with AppSettings.DateFormat,
            ' and the to-date comes before the from-date. extraClause is appended unchanged at the
            ' end.
            _sqlText = "" & keyValue & "" & Format(dtpToDate.Value, AppSettings.DateFormat) & "" & Format(dtpFromDate.Value, AppSettings.DateFormat) & "" & Trim(txtNewDoc.Text).Replace("'", "''") & "" & Trim(txtNewDoc.Text).Replace("'", "''") & "" & Trim(NameTextBox.Text).Replace("'", "''") & "" & groupFilter & "" & CStr(AppSettings.BranchId) & extraClause
        End If
        ' _sqlText is shared by every loader here and always holds the last query that was run.
        _database.FillData(_sqlText, _dataSetMain)
        grdData.DataSource = _dataSetMain.Tables(0).DefaultView
        ' Auto width is turned off before BestFitColumns so each column sizes to its content and
        ' the grid scrolls horizontally instead of squeezing the columns.
        grvData.OptionsView.ColumnAutoWidth = False
        grvData.BestFitColumns()
        ' A Count summary in the footer counts the visible grid rows. It can differ from the label
        ' below, which counts the table rows.
        grvData.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        grvData.Columns("").SummaryItem.DisplayFormat = ""
        lblTotalRecord.Text = "" & CStr(_dataSetMain.Tables(0).Rows.Count)
        ' Column layout is applied only while _isDirty is False. Once it is set, later loads keep
        ' the existing column settings.
        If _isDirty = False Then
            ConfigureGridColumns()
        End If
        ' RowCount is read from the view, so it reflects any active grid filter.
        If grvData.RowCount = 0 Then
            cmdLoadDataFromExcel.Visible = False
            cmdLoad.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hàm load DataToCombobox
    ''' </summary>
    ''' <param name="combo">Combobox</param>
    ''' <param name="query">Query</param>
    ''' <remarks></remarks>
    Public Sub LoadLookupCombo(ByVal combo As System.Windows.Forms.ComboBox, ByVal query As String)
        ' Each call gets its own DataSet, so combos bound this way do not share data.
        Dim ds As DataSet = CreateDataSet()
        ds.Clear()
        _sqlText = query
        _database.FillData(_sqlText, ds)
        combo.DataSource = ds.Tables(0).DefaultView
        ' The query must return at least two columns. The first is shown in the list and the
        ' second becomes SelectedValue; with fewer columns this line or the next throws.
        combo.DisplayMember = ds.Tables(0).Columns(0).ColumnName
        combo.ValueMember = ds.Tables(0).Columns(1).ColumnName
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Unlike LoadLookupCombo, this refills the shared _lookupData, so every combo bound to it
    ''' shows the new rows as well.
    ''' </summary>
    Public Sub LoadStatusCombo(ByVal combo As System.Windows.Forms.ComboBox, ByVal query As String)
        _lookupData.Clear()
        _sqlText = query
        _database.FillData(_sqlText, _lookupData)
        combo.DataSource = _lookupData.Tables(0).DefaultView
        combo.DisplayMember = _lookupData.Tables(0).Columns(0).ColumnName
        combo.ValueMember = _lookupData.Tables(0).Columns(1).ColumnName
    End Sub

    ''' <summary>
    ''' Uses the shared _dataSetCache and takes the value from the fourth result column, so the
    ''' query must return at least four columns.
    ''' </summary>
    Public Sub LoadRegionCombo(ByVal combo As System.Windows.Forms.ComboBox, ByVal query As String)
        _dataSetCache.Clear()
        _sqlText = query
        _database.FillData(_sqlText, _dataSetCache)
        combo.DataSource = _dataSetCache.Tables(0).DefaultView
        combo.DisplayMember = _dataSetCache.Tables(0).Columns(0).ColumnName
        combo.ValueMember = _dataSetCache.Tables(0).Columns(3).ColumnName
    End Sub

    ''' <summary>
    ''' Fills Items directly instead of data binding, so SelectedItem is the raw value and there is
    ''' no ValueMember.
    ''' </summary>
    Public Sub FillComboFromColumn(ByVal combo As System.Windows.Forms.ComboBox, ByVal query As String)
        Dim ds As DataSet = CreateDataSet()
        ds.Clear()
        _sqlText = query
        _database.FillData(_sqlText, ds)
        combo.Items.Clear()
        ' A blank first entry lets the user choose nothing. Row i lands at index i+1, so three
        ' rows give four items.
        combo.Items.Add("")
        For Counter As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Only the second column is used; the first column of the result is ignored.
            combo.Items.Add(ds.Tables(0).Rows(Counter).Item(1))
        Next
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Runs a non-query command built from the two arguments. newValue has its single quotes
    ''' doubled before it goes into the SQL text.
    ''' </summary>
    Public Sub RunUpdateQuery(ByVal newValue As String, ByVal itemKey As String)
        _sqlText = "" & newValue.Replace("'", "''") & "" & itemKey & ""
        _database.ExcuteCommand(_sqlText)
    End Sub

    ''' <summary>
    ''' Builds a query from the date range and branch saved in AppSettings and from the trimmed
    ''' name, then writes the single scalar result into txtSearchByTN.
    ''' </summary>
    Public Sub ComputeResultValue()
        _sqlText = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & "" & CStr(AppSettings.BranchId) & "" & Trim(_nameTextBox.Text).Replace("'", "''") & ""
        txtSearchByTN.Text = CStr(_database.ExcuteScalar(_sqlText))
    End Sub

End Class

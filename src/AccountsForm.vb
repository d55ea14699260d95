Partial Class AccountsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the result of the most recent RunReport query. RunReport clears and refills it on
    ''' every call, and grdPhieuDeXuat stays bound to its first table's DefaultView.
    ''' </summary>
    Private _dataSetReport As New DataSet
    ''' <summary>
    ''' Shared by every loader in this class. Each method overwrites it just before calling
    ''' FillDataSet, so afterwards it holds only the last query that was run.
    ''' </summary>
    Private _sql As String
    ''' <summary>
    ''' Filled by LoadTypeCombo and bound to PeriodComboBox through its first table. Clearing it
    ''' therefore also empties that combo until the next fill.
    ''' </summary>
    Private _dataSetPeriods As New DataSet

    ''' <summary>
    ''' RunReport formats both pickers with AppSettings.DateFormat and puts DateTimePicker1's value
    ''' into the query before DateTimePicker2's.
    ''' </summary>
    Friend DateTimePicker2 As New System.Windows.Forms.DateTimePicker
    Friend DateTimePicker1 As New System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' RunReport disables this together with PrintButton when the report returns no rows. RunReport
    ''' never enables either button.
    ''' </summary>
    Friend cmd_AnHoanTat As New System.Windows.Forms.Button
    Friend ComboBox4 As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Receives the report rows in RunReport. GridView3 is then sized, summarised and checked for
    ''' its row count.
    ''' </summary>
    Friend grdPhieuDeXuat As DevExpress.XtraGrid.GridControl
    Friend GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Bound by BuildTableSchema to a freshly built GridTable, with GridView2 configured right
    ''' after.
    ''' </summary>
    Friend grdChiTietPhieuDeXuat As DevExpress.XtraGrid.GridControl
    Friend GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A non-empty Text here adds one of its column values to the report filter in RunReport.
    ''' </summary>
    Friend dlke_LoaiVatTu As New DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' Its EditValue is inserted into the report query as is, without any check for empty.
    ''' </summary>
    Friend dlke_DangBao As New DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Replaces GridTable with a new empty table on every call, so rows from an earlier call are
    ''' dropped. The order and types of the 48 columns define the grid's shape. New rows take the
    ''' defaults: 0 for numbers, empty text for strings, and DBNull rather than a date for DateTime
    ''' columns.
    ''' </summary>
    Public Sub BuildTableSchema()
        GridTable = New DataTable()
        GridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        GridTable.Columns.Add("", GetType(String)).DefaultValue = 0
        GridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ' Binding happens only after every column is added, so the grid sees the complete schema.
        ' The GridView2 column lookups below come after the binding because they find view columns
        ' by name.
        grdChiTietPhieuDeXuat.DataSource = GridTable
        ' With auto width off, each column keeps its own width and the grid scrolls sideways
        ' instead of squeezing all 48 columns into view.
        GridView2.OptionsView.ColumnAutoWidth = False
        GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView2.FocusedRowHandle = 1
    End Sub

    ''' <summary>
    ''' Copies the second column (index 1) of each result row into the combo as plain items, after
    ''' one blank item. For example, a query returning 3 rows gives 4 items, with the rows at
    ''' indexes 1 to 3. An empty result leaves just the blank item. The query must return at least
    ''' two columns.
    ''' </summary>
    Public Sub LoadComboItems(ByVal combo As ComboBox, ByVal sql As String)
        Dim ds As New DataSet()
        ds.Clear()
        _sql = sql
        _dataAccess.FillDataSet(_sql, ds)
        combo.Items.Clear()
        combo.Items.Add("")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            combo.Items.Add(ds.Tables(0).Rows(i)(1))
        Next
        ' Disposing is possible here because the items were copied as values, not bound to the
        ' DataSet.
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the combo to the first result table, with the first column as ValueMember and the
    ''' second as DisplayMember. _dataSetLookup is shared by every call. A combo loaded earlier
    ''' through this method stays bound to the same table, so it shows the newest query's rows.
    ''' </summary>
    Public Sub LoadFirstLookup(ByVal combo As ComboBox, ByVal sql As String)
        _dataSetLookup.Clear()
        _sql = sql
        _dataAccess.FillDataSet(_sql, _dataSetLookup)
        combo.DataSource = _dataSetLookup.Tables(0).DefaultView
        combo.ValueMember = _dataSetLookup.Tables(0).Columns(0).ToString()
        combo.DisplayMember = _dataSetLookup.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Works like LoadFirstLookup but through _dataSetProducts, so the two can hold different
    ''' queries at once. Calls to this method still share that one DataSet among themselves.
    ''' </summary>
    Public Sub LoadSecondLookup(ByVal combo As ComboBox, ByVal sql As String)
        _dataSetProducts.Clear()
        _sql = sql
        _dataAccess.FillDataSet(_sql, _dataSetProducts)
        combo.DataSource = _dataSetProducts.Tables(0).DefaultView
        combo.ValueMember = _dataSetProducts.Tables(0).Columns(0).ToString()
        combo.DisplayMember = _dataSetProducts.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Builds the query from AppSettings' table, company code and fiscal year, then binds ComboBox4
    ''' to the first result table. Clearing first empties the rows ComboBox4 is already bound to
    ''' before the refill.
    ''' </summary>
    Public Sub LoadStatusCombo()
        _dataSet.Clear()
        _sql = "" & AppSettings.StatusTable & "" & AppSettings.CompanyCode & "" & AppSettings.FiscalYear & ""
        _dataAccess.FillDataSet(_sql, _dataSet)
        ComboBox4.DataSource = _dataSet.Tables(0).DefaultView
        ComboBox4.DisplayMember = ""
        ComboBox4.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadStatusCombo, using the period table and _dataSetPeriods for
    ''' PeriodComboBox.
    ''' </summary>
    Public Sub LoadTypeCombo()
        _dataSetPeriods.Clear()
        _sql = "" & AppSettings.PeriodTable & "" & AppSettings.CompanyCode & "" & AppSettings.FiscalYear & ""
        _dataAccess.FillDataSet(_sql, _dataSetPeriods)
        PeriodComboBox.DataSource = _dataSetPeriods.Tables(0).DefaultView
        PeriodComboBox.DisplayMember = ""
        PeriodComboBox.ValueMember = ""
    End Sub

    ''' <summary>
    ''' The filter text is appended unchanged right after the fiscal year. The caller must pass text
    ''' that fits the query at that point; an empty string leaves the query as in the other loaders.
    ''' </summary>
    Public Sub LoadFieldCombo(ByVal filter As String)
        _dataSetTotals.Clear()
        _sql = "" & AppSettings.PaymentTypeTable & "" & AppSettings.CompanyCode & "" & AppSettings.FiscalYear & filter & ""
        _dataAccess.FillDataSet(_sql, _dataSetTotals)
        PaymentTypeComboBox.DataSource = _dataSetTotals.Tables(0).DefaultView
        PaymentTypeComboBox.DisplayMember = ""
        PaymentTypeComboBox.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Hides, captions and aligns GridView3 columns by name. It only works once RunReport has bound
    ''' data that provides those columns. Far alignment right-aligns the cell text in a
    ''' left-to-right layout.
    ''' </summary>
    Public Sub ConfigureReportGridView()
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").Caption = ""
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
        GridView3.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Builds one query from the report name, the DangBao lookup value, both dates, an optional
    ''' filter and the escaped note text. It then binds the result to grdPhieuDeXuat.
    ''' </summary>
    Public Sub RunReport(ByVal reportName As String, ByVal mode As Integer)
        _dataSetReport.Clear()
        ' Starts as Nothing. Concatenating Nothing with strings yields just the strings, and when
        ' no condition applies the filter adds empty text to the query.
        Dim filter As String = Nothing
        If dlke_LoaiVatTu.Text <> "" Then
            filter = filter & "" & dlke_LoaiVatTu.GetColumnValue("") & ""
        End If
        If HistoryVendorLookUp.Text <> "" Then
            filter = filter & "" & HistoryVendorLookUp.GetColumnValue("") & ""
        End If
        ' Val reads only a leading number: "12abc" gives 12 and adds the condition, while "abc" or
        ' an empty box gives 0 and skips it.
        If Val(ShipToTextBox.Text) > 0 Then
            filter = filter & "" & Val(ShipToTextBox.Text)
        End If
        ' Doubling single quotes keeps the note inside an SQL string literal: "O'Neil" becomes
        ' "O''Neil". The other values are inserted without this escaping.
        _sql = "" & reportName & "" & dlke_DangBao.EditValue & "" & Format(DateTimePicker1.Value, AppSettings.DateFormat) & "" & Format(DateTimePicker2.Value, AppSettings.DateFormat) & "" & "" & filter & "" & Trim(ShipNoteTextBox.Text).Replace("'", "''") & "" & ""
        _dataAccess.FillDataSet(_sql, _dataSetReport)
        grdPhieuDeXuat.DataSource = _dataSetReport.Tables(0).DefaultView
        ' Auto width is turned off before BestFitColumns so that each column can be sized to its
        ' content.
        GridView3.OptionsView.ColumnAutoWidth = False
        GridView3.BestFitColumns()
        ' A Count summary shows the number of returned rows under the named column.
        GridView3.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridView3.Columns("").SummaryItem.DisplayFormat = ""
        ' An empty result disables both buttons. When rows do come back, the buttons keep whatever
        ' state they had before, because this method never re-enables them.
        If GridView3.RowCount = 0 Then
            PrintButton.Enabled = False
            cmd_AnHoanTat.Enabled = False
        End If
    End Sub
End Class

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound by LoadInvoiceFilter, so it must be created and assigned before that method runs, or
    ''' setting its DataSource fails on a null reference.
    ''' </summary>
    Friend InvoiceCombo As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Clearing first empties every table in the shared data set, so a repeated call rebinds the
    ''' combo to fresh rows instead of piling new rows onto the old ones.
    ''' </summary>
    Public Sub LoadInvoiceFilter()
        _dataSetTaxes.Clear()
        ' The query text is kept in the form-level _sqlText, which every method in this class
        ' overwrites, so it only reflects the most recent call.
        _sqlText = "" & AppSettings.DatabaseName2 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & ""
        _command.FillDataSet(_sqlText, _dataSetTaxes)
        ' Binding the table's DefaultView requires that the fill produced at least one table,
        ' because Tables(0) throws otherwise; any sort or row filter later set on that view also
        ' changes what the combo lists.
        InvoiceCombo.DataSource = _dataSetTaxes.Tables(0).DefaultView
        InvoiceCombo.DisplayMember = ""
        InvoiceCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Same clear, fill, and bind sequence as LoadInvoiceFilter, but it uses its own data set and
    ''' its own combo, so the two lists can be refreshed independently.
    ''' </summary>
    Public Sub LoadOrderFilter()
        _dataSetPayments.Clear()
        _sqlText = "" & AppSettings.DatabaseName2 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & ""
        _command.FillDataSet(_sqlText, _dataSetPayments)
        RoleCombo.DataSource = _dataSetPayments.Tables(0).DefaultView
        RoleCombo.DisplayMember = ""
        RoleCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Built from the same settings as the two methods above. It differs only in the data set it
    ''' fills and the combo it binds.
    ''' </summary>
    Public Sub LoadCustomerFilter()
        _customerFilterData.Clear()
        _sqlText = "" & AppSettings.DatabaseName2 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & ""
        _command.FillDataSet(_sqlText, _customerFilterData)
        CurrencyCombo.DataSource = _customerFilterData.Tables(0).DefaultView
        CurrencyCombo.DisplayMember = ""
        CurrencyCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' The filter argument is appended to the query text unchanged. The caller must therefore pass
    ''' a fragment that forms a valid statement when it follows FilterParam2.
    ''' </summary>
    Public Sub LoadRegionFilter(ByVal filter As String)
        _dataSetContacts.Clear()
        ' This group of three filtered loaders uses DatabaseName3, while the loaders above use
        ' DatabaseName2.
        _sqlText = "" & AppSettings.DatabaseName3 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & filter & ""
        _command.FillDataSet(_sqlText, _dataSetContacts)
        StateCombo.DataSource = _dataSetContacts.Tables(0).DefaultView
        StateCombo.DisplayMember = ""
        StateCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Same pattern as LoadRegionFilter. Calling it again with a different filter replaces the
    ''' earlier rows in TerritoryCombo rather than adding to them.
    ''' </summary>
    Public Sub LoadRegionDetailFilter(ByVal filter As String)
        _dataSetCategories.Clear()
        _sqlText = "" & AppSettings.DatabaseName3 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & filter & ""
        _command.FillDataSet(_sqlText, _dataSetCategories)
        TerritoryCombo.DataSource = _dataSetCategories.Tables(0).DefaultView
        TerritoryCombo.DisplayMember = ""
        TerritoryCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' The third DatabaseName3 loader, with the same filter rule: the argument text becomes part of
    ''' the statement as given.
    ''' </summary>
    Public Sub LoadCategoryFilter(ByVal filter As String)
        _categoryFilterData.Clear()
        _sqlText = "" & AppSettings.DatabaseName3 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & filter & ""
        _command.FillDataSet(_sqlText, _categoryFilterData)
        LanguageCombo.DataSource = _categoryFilterData.Tables(0).DefaultView
        LanguageCombo.DisplayMember = ""
        LanguageCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' This group of three unfiltered loaders uses DatabaseName4. Each fills its own data set and
    ''' binds one of the group combos.
    ''' </summary>
    Public Sub LoadStatusFilter()
        _dataSetLocations.Clear()
        _sqlText = "" & AppSettings.DatabaseName4 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & ""
        _command.FillDataSet(_sqlText, _dataSetLocations)
        GroupOneCombo.DataSource = _dataSetLocations.Tables(0).DefaultView
        GroupOneCombo.DisplayMember = ""
        GroupOneCombo.ValueMember = ""
    End Sub

    Public Sub LoadPriorityFilter()
        _dataSetStatuses.Clear()
        _sqlText = "" & AppSettings.DatabaseName4 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & ""
        _command.FillDataSet(_sqlText, _dataSetStatuses)
        GroupTwoCombo.DataSource = _dataSetStatuses.Tables(0).DefaultView
        GroupTwoCombo.DisplayMember = ""
        GroupTwoCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Same shape as the two loaders before it. Refreshing GroupThreeCombo leaves the other group
    ''' combos untouched.
    ''' </summary>
    Public Sub LoadTypeFilter()
        _dataSetHistory.Clear()
        _sqlText = "" & AppSettings.DatabaseName4 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & ""
        _command.FillDataSet(_sqlText, _dataSetHistory)
        GroupThreeCombo.DataSource = _dataSetHistory.Tables(0).DefaultView
        GroupThreeCombo.DisplayMember = ""
        GroupThreeCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Uses DatabaseName1 and binds PaymentMethodBox through the same clear, fill, and bind steps.
    ''' </summary>
    Public Sub LoadPageFilter()
        _dataSetLines.Clear()
        _sqlText = "" & AppSettings.DatabaseName1 & "" & AppSettings.FilterParam1 & "" & AppSettings.FilterParam2 & ""
        _command.FillDataSet(_sqlText, _dataSetLines)
        PaymentMethodBox.DataSource = _dataSetLines.Tables(0).DefaultView
        PaymentMethodBox.DisplayMember = ""
        PaymentMethodBox.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Builds statement text from the two arguments and runs it through ExecuteSql instead of
    ''' filling a data set. It also overwrites _sqlText, so the text of the query that just failed
    ''' is no longer held there afterwards.
    ''' </summary>
    Public Sub LogQueryError(ByVal message As String, ByVal detail As String)
        _sqlText = "" & message & "" & detail & ""
        _command.ExecuteSql(_sqlText)
    End Sub

    ''' <summary>
    ''' Rebuilds the summary grid from nothing: one text column and two integer columns, with four
    ''' rows whose labels come from AppSettings and whose counts start at 0.
    ''' </summary>
    Public Sub BuildDetailGridData()
        ' A new table replaces the previous one, so any rows or counts written into the old table
        ' are dropped once the grid is rebound at the end.
        _detailGridTable = New DataTable()
        _detailGridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailGridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _detailGridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        Dim row1 As DataRow = _detailGridTable.NewRow()
        row1("") = AppSettings.DetailLabel1
        row1("") = 0
        row1("") = 0
        _detailGridTable.Rows.Add(row1)
        Dim row2 As DataRow = _detailGridTable.NewRow()
        row2("") = AppSettings.DetailLabel2
        row2("") = 0
        row2("") = 0
        _detailGridTable.Rows.Add(row2)
        Dim row3 As DataRow = _detailGridTable.NewRow()
        row3("") = AppSettings.DetailLabel3
        row3("") = 0
        row3("") = 0
        _detailGridTable.Rows.Add(row3)
        Dim row4 As DataRow = _detailGridTable.NewRow()
        row4("") = AppSettings.DetailLabel4
        row4("") = 0
        row4("") = 0
        _detailGridTable.Rows.Add(row4)
        ' The column lookups below rely on SummaryView holding columns for this table once the
        ' data source is set.
        _detailGridControl.DataSource = _detailGridTable
        ' With auto width off, the fixed widths below are kept as given instead of being stretched
        ' to fill the grid. Here the widths total 140 + 55 + 55 = 250 pixels.
        SummaryView.OptionsView.ColumnAutoWidth = False
        ' The label column is made read-only and not editable, while the two count columns remain
        ' editable.
        SummaryView.Columns("").OptionsColumn.ReadOnly = True
        SummaryView.Columns("").OptionsColumn.AllowEdit = False
        SummaryView.Columns("").Width = 140
        SummaryView.Columns("").Width = 55
        SummaryView.Columns("").Width = 55
        SummaryView.Columns("").Caption = ""
        SummaryView.Columns("").Caption = ""
        SummaryView.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Works like BuildDetailGridData but for the second grid and with five labelled rows.
    ''' ConfigurePageGrid rebuilds the same table with four rows, so whichever method runs last sets
    ''' the row count.
    ''' </summary>
    Public Sub BuildPageGridData()
        _pageGridTable = New DataTable()
        _pageGridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _pageGridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _pageGridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        Dim row1 As DataRow = _pageGridTable.NewRow()
        row1("") = AppSettings.PageLabel1
        row1("") = 0
        row1("") = 0
        _pageGridTable.Rows.Add(row1)
        Dim row2 As DataRow = _pageGridTable.NewRow()
        row2("") = AppSettings.PageLabel2
        row2("") = 0
        row2("") = 0
        _pageGridTable.Rows.Add(row2)
        Dim row3 As DataRow = _pageGridTable.NewRow()
        row3("") = AppSettings.PageLabel3
        row3("") = 0
        row3("") = 0
        _pageGridTable.Rows.Add(row3)
        Dim row4 As DataRow = _pageGridTable.NewRow()
        row4("") = AppSettings.PageLabel4
        row4("") = 0
        row4("") = 0
        _pageGridTable.Rows.Add(row4)
        Dim row5 As DataRow = _pageGridTable.NewRow()
        row5("") = AppSettings.PageLabel5
        row5("") = 0
        row5("") = 0
        _pageGridTable.Rows.Add(row5)
        ' Binding replaces any earlier table on _gridResults. DetailGridView2 is then configured
        ' with the same widths as the summary grid.
        _gridResults.DataSource = _pageGridTable
        DetailGridView2.OptionsView.ColumnAutoWidth = False
        DetailGridView2.Columns("").OptionsColumn.ReadOnly = True
        DetailGridView2.Columns("").OptionsColumn.AllowEdit = False
        DetailGridView2.Columns("").Width = 140
        DetailGridView2.Columns("").Width = 55
        DetailGridView2.Columns("").Width = 55
        DetailGridView2.Columns("").Caption = ""
        DetailGridView2.Columns("").Caption = ""
        DetailGridView2.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Shares _detailGridTable, _detailGridControl and SummaryView with BuildDetailGridData. The
    ''' two methods differ only in the label settings and in widths of 110 + 60 + 60 = 230 pixels,
    ''' so calling one undoes the layout of the other.
    ''' </summary>
    Public Sub ConfigureDetailGrid()
        _detailGridTable = New DataTable()
        _detailGridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailGridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _detailGridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        Dim row1 As DataRow = _detailGridTable.NewRow()
        row1("") = AppSettings.ConfigDetailLabel1
        row1("") = 0
        row1("") = 0
        _detailGridTable.Rows.Add(row1)
        Dim row2 As DataRow = _detailGridTable.NewRow()
        row2("") = AppSettings.ConfigDetailLabel2
        row2("") = 0
        row2("") = 0
        _detailGridTable.Rows.Add(row2)
        Dim row3 As DataRow = _detailGridTable.NewRow()
        row3("") = AppSettings.ConfigDetailLabel3
        row3("") = 0
        row3("") = 0
        _detailGridTable.Rows.Add(row3)
        Dim row4 As DataRow = _detailGridTable.NewRow()
        row4("") = AppSettings.ConfigDetailLabel4
        row4("") = 0
        row4("") = 0
        _detailGridTable.Rows.Add(row4)
        ' Rebinding here discards the table set up by BuildDetailGridData, including any counts
        ' written into it.
        _detailGridControl.DataSource = _detailGridTable
        SummaryView.OptionsView.ColumnAutoWidth = False
        SummaryView.Columns("").OptionsColumn.ReadOnly = True
        SummaryView.Columns("").OptionsColumn.AllowEdit = False
        SummaryView.Columns("").Width = 110
        SummaryView.Columns("").Width = 60
        SummaryView.Columns("").Width = 60
        SummaryView.Columns("").Caption = ""
        SummaryView.Columns("").Caption = ""
        SummaryView.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' The page-grid counterpart of ConfigureDetailGrid. It uses four ConfigPage labels and the
    ''' same 110/60/60 widths.
    ''' </summary>
    Public Sub ConfigurePageGrid()
        _pageGridTable = New DataTable()
        _pageGridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _pageGridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _pageGridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        Dim row1 As DataRow = _pageGridTable.NewRow()
        row1("") = AppSettings.ConfigPageLabel1
        row1("") = 0
        row1("") = 0
        _pageGridTable.Rows.Add(row1)
        Dim row2 As DataRow = _pageGridTable.NewRow()
        row2("") = AppSettings.ConfigPageLabel2
        row2("") = 0
        row2("") = 0
        _pageGridTable.Rows.Add(row2)
        Dim row3 As DataRow = _pageGridTable.NewRow()
        row3("") = AppSettings.ConfigPageLabel3
        row3("") = 0
        row3("") = 0
        _pageGridTable.Rows.Add(row3)
        Dim row4 As DataRow = _pageGridTable.NewRow()
        row4("") = AppSettings.ConfigPageLabel4
        row4("") = 0
        row4("") = 0
        _pageGridTable.Rows.Add(row4)
        _gridResults.DataSource = _pageGridTable
        DetailGridView2.OptionsView.ColumnAutoWidth = False
        DetailGridView2.Columns("").OptionsColumn.ReadOnly = True
        DetailGridView2.Columns("").OptionsColumn.AllowEdit = False
        DetailGridView2.Columns("").Width = 110
        DetailGridView2.Columns("").Width = 60
        DetailGridView2.Columns("").Width = 60
        DetailGridView2.Columns("").Caption = ""
        DetailGridView2.Columns("").Caption = ""
        DetailGridView2.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Copies values into the combo's item list instead of data-binding it, so the combo keeps its
    ''' items after the temporary data set is disposed.
    ''' </summary>
    Public Sub FillComboFromQuery(ByVal cbo As System.Windows.Forms.ComboBox, ByVal sql As String)
        ' A local data set is used here, so this method never touches the shared data sets bound
        ' by the other methods.
        Dim ds As DataSet = New DataSet()
        ds.Clear()
        _sqlText = sql
        _command.FillDataSet(_sqlText, ds)
        cbo.Items.Clear()
        ' This leading item sits ahead of the query rows, so query row i ends up at combo index i
        ' + 1. With zero rows, the combo holds only this one item.
        cbo.Items.Add("")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Only the second column of each row is copied, so the query must return at least two
            ' columns. The first column's value is not kept anywhere.
            cbo.Items.Add(ds.Tables(0).Rows(i)(1))
        Next
        ' Disposing is possible because the added items are the row values themselves and hold no
        ' link to the data set.
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Every call refills the shared _dataSetCustomers. A second call for another combo therefore
    ''' clears the rows shown by the combo bound earlier, since both then point at the same table.
    ''' </summary>
    Public Sub BindPrimaryCombo(ByVal cbo As System.Windows.Forms.ComboBox, ByVal sql As String)
        _dataSetCustomers.Clear()
        _sqlText = sql
        _command.FillDataSet(_sqlText, _dataSetCustomers)
        cbo.DataSource = _dataSetCustomers.Tables(0).DefaultView
        ' By column position, the first column supplies SelectedValue and the second supplies the
        ' shown text, whatever the query names them.
        cbo.ValueMember = _dataSetCustomers.Tables(0).Columns(0).ToString()
        cbo.DisplayMember = _dataSetCustomers.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Same as BindPrimaryCombo but backed by _dataSetOrders. This lets one combo bound here and
    ''' one bound there hold different lists at the same time.
    ''' </summary>
    Public Sub BindSecondaryCombo(ByVal cbo As System.Windows.Forms.ComboBox, ByVal sql As String)
        _dataSetOrders.Clear()
        _sqlText = sql
        _command.FillDataSet(_sqlText, _dataSetOrders)
        cbo.DataSource = _dataSetOrders.Tables(0).DefaultView
        cbo.ValueMember = _dataSetOrders.Tables(0).Columns(0).ToString()
        cbo.DisplayMember = _dataSetOrders.Tables(0).Columns(1).ToString()
    End Sub

End Class

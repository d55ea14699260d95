<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountsForm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Private _dataSetMain As System.Data.DataSet
    Private _dataAccess As DataAccess3
    Private _selectedCode As String
    Private _selectedIndex As Integer
    Private _currentId As Integer
    Private _decimalEntered As Boolean
    Private _dataSetCustomers As System.Data.DataSet
    Private _dataSetProducts As System.Data.DataSet
    Private _dataSetInvoices As System.Data.DataSet
    Private _dataSet As System.Data.DataSet
    Private _dataSetPayments As System.Data.DataSet
    Private _dataSetTotals As System.Data.DataSet
    Private _customerId As Integer
    Private _invoiceId As Integer
    Private _branchId As Integer
    Private _regionId As Integer
    Private _dataSetFilter As System.Data.DataSet
    Private _dataSetLookup As System.Data.DataSet
    Private _highlightColor As System.Drawing.Color
    Private _reportName As String
    Private _dataSetExport As System.Data.DataSet
    Public GridTable As System.Data.DataTable
    Private _startDateText As String
    Private _endDateText As String
    Private _isDirty As Boolean
    Private _grossAmount As Double
    Private _netAmount As Double
    Private _taxAmount As Double
    Private _discountAmount As Double
    Private _paidAmount As Double
    Private _dueAmount As Double
    Private _balanceAmount As Double
    Private _openingBalance As Double
    Private _closingBalance As Double
    Private _debitTotal As Double
    Private _creditTotal As Double

    Public Sub New()
        AttachLoadHandler(Me, New EventHandler(AddressOf OnLoadForm))
        _dataSetMain = CreateDataSet()
        _dataAccess = New DataAccess3()
        _selectedIndex = -1
        _decimalEntered = False
        _dataSetCustomers = CreateDataSet()
        _dataSetProducts = CreateDataSet()
        _dataSetInvoices = CreateDataSet()
        _dataSet = CreateDataSet()
        _dataSetPayments = CreateDataSet()
        _dataSetTotals = CreateDataSet()
        _dataSetFilter = CreateDataSet()
        _dataSetLookup = CreateDataSet()
        _dataSetExport = CreateDataSet()
        _startDateText = ""
        _endDateText = ""
        _isDirty = False
        _grossAmount = 0
        _netAmount = 0
        _taxAmount = 0
        _discountAmount = 0
        _paidAmount = 0
        _dueAmount = 0
        _balanceAmount = 0
        _openingBalance = 0
        _closingBalance = 0
        _debitTotal = 0
        _creditTotal = 0
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso _components IsNot Nothing Then
                DisposeObject(_components)
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub
    Friend FromDateLabel As System.Windows.Forms.Label
    Friend FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend ToDateLabel As System.Windows.Forms.Label
    Friend NewButton As System.Windows.Forms.Button
    Friend SaveButton As System.Windows.Forms.Button
    Friend PrintButton As System.Windows.Forms.Button
    Friend DeleteButton As System.Windows.Forms.Button
    Friend SearchButton As System.Windows.Forms.Button
    Friend ClearButton As System.Windows.Forms.Button
    Friend CloseButton As System.Windows.Forms.Button
    Friend GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend FilterComboBox As System.Windows.Forms.ComboBox
    Friend EntryDatePicker As System.Windows.Forms.DateTimePicker
    Friend RefreshButton As System.Windows.Forms.Button
    Friend CodeLabel As System.Windows.Forms.Label
    Friend CodeBox As System.Windows.Forms.TextBox
    Friend NameLabel As System.Windows.Forms.Label
    Friend AddressLabel As System.Windows.Forms.Label
    Friend PhoneBox As System.Windows.Forms.TextBox
    Friend AddMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend PhoneLabel As System.Windows.Forms.Label
    Friend FaxBox As System.Windows.Forms.TextBox
    Friend ContactBox As System.Windows.Forms.TextBox
    Friend BirthDateLabel As System.Windows.Forms.Label
    Friend BirthDatePicker As System.Windows.Forms.DateTimePicker
    Friend CountBox As System.Windows.Forms.TextBox
    Friend CountLabel As System.Windows.Forms.Label
    Friend DetailsGroupBox As System.Windows.Forms.GroupBox
    Friend DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend MainGrid As DevExpress.XtraGrid.GridControl
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend RegionLabel As System.Windows.Forms.Label
    Friend RegionBox As System.Windows.Forms.TextBox
    Friend EmailLabel As System.Windows.Forms.Label
    Friend EmailBox As System.Windows.Forms.TextBox
    Friend CustomerNameBox As System.Windows.Forms.TextBox
    Friend PostalCodeLabel As System.Windows.Forms.Label
    Friend AddressBox As System.Windows.Forms.TextBox
    Friend FaxLabel As System.Windows.Forms.Label
    Friend NotesLabel As System.Windows.Forms.Label
    Friend ContactLabel As System.Windows.Forms.Label
    Friend CategoryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend CategoryLookUp2 As DevExpress.XtraEditors.LookUpEdit
    Friend CategoryLabel As System.Windows.Forms.Label
    Friend EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend CurrencyLabel As System.Windows.Forms.Label
    Friend CurrencyLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend RateLabel As System.Windows.Forms.Label
    Friend RatioLabel As System.Windows.Forms.Label
    Friend MainTabs As System.Windows.Forms.TabControl
    Friend DetailsTab As System.Windows.Forms.TabPage
    Friend DetailsLabel As System.Windows.Forms.Label
    Friend SummaryTab As System.Windows.Forms.TabPage
    Friend ApplyButton As System.Windows.Forms.Button
    Friend AmountLabel As System.Windows.Forms.Label
    Friend DueLabel As System.Windows.Forms.Label
    Friend PaidLabel As System.Windows.Forms.Label
    Friend BalanceLabel As System.Windows.Forms.Label
    Friend PaymentTypeComboBox As System.Windows.Forms.ComboBox
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend PaymentDatePicker As System.Windows.Forms.DateTimePicker
    Friend PeriodComboBox As System.Windows.Forms.ComboBox
    Friend DateBox As System.Windows.Forms.TextBox
    Friend ReferenceLabel As System.Windows.Forms.Label
    Friend HistoryTab As System.Windows.Forms.TabPage
    Friend HistoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend RefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend HistoryGrid As DevExpress.XtraGrid.GridControl
    Friend HistoryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend HistoryDateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryNumberColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryCustomerColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryAmountColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryBalanceColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryTypeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryNoteColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryCodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryNameColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryQuantityColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryPriceColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryDiscountColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryNetColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryTaxColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryTotalColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryCurrencyColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryRateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryDueColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryDueDateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryPaidColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryOpenColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryClosedColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryCreatedColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryModifiedColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryOwnerColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryBranchColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryRegionColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryCategoryColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryReferenceColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryPaymentTypeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryPeriodColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryStatusColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryIdColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend HistoryExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend HistorySearchButton As System.Windows.Forms.Button
    Friend HistoryFromLabel As System.Windows.Forms.Label
    Friend HistoryFromBox As System.Windows.Forms.TextBox
    Friend HistoryToLabel As System.Windows.Forms.Label
    Friend HistoryToBox As System.Windows.Forms.TextBox
    Friend HistoryTotalBox As System.Windows.Forms.TextBox
    Friend HistoryTotalLabel As System.Windows.Forms.Label
    Friend HistoryCountBox As System.Windows.Forms.TextBox
    Friend HistoryPaidLabel As System.Windows.Forms.Label
    Friend HistoryCountLabel As System.Windows.Forms.Label
    Friend HistoryStatusLabel As System.Windows.Forms.Label
    Friend HistoryStatusTextBox As System.Windows.Forms.TextBox
    Friend HistoryPaidBox As System.Windows.Forms.TextBox
    Friend BalanceBox As System.Windows.Forms.TextBox
    Friend BranchLabel As System.Windows.Forms.Label
    Friend BranchLookup As DevExpress.XtraEditors.LookUpEdit
    Friend HistoryLineColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryItemColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryUnitColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryCostColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryStockColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryWarehouseColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryBatchColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend HistoryCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend HistoryPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend HistoryItemLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend HistoryVendorLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend VendorLabel As System.Windows.Forms.Label
    Friend VendorButton As System.Windows.Forms.Button
    Friend VendorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend VendorNameColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend ShipToLabel As System.Windows.Forms.Label
    Friend ShipRefTextBox As System.Windows.Forms.TextBox
    Friend ShipMethodLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend ShipToColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend ShipDateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend ShipStatusColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend ShipToTextBox As System.Windows.Forms.TextBox
    Friend ShipNoteLabel As System.Windows.Forms.Label
    Friend ShipNoteTextBox As System.Windows.Forms.TextBox
    Friend ShipStatusLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend ShipMethodLabel As System.Windows.Forms.Label
    Friend ShipStatusLabel As System.Windows.Forms.Label
    Friend ShipMethodColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend ShipWeightLabel As System.Windows.Forms.Label
    Friend ShipWeightTextBox As System.Windows.Forms.TextBox
End Class

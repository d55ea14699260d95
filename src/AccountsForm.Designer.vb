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
        ' The list and line grids under the names the other parts of the code use.
        MainGrid = HeaderGrid
        grdPhieuDeXuat = HeaderGrid
        MainGridView = HeaderGridView
        GridView3 = HeaderGridView
        grdChiTietPhieuDeXuat = ItemsGrid
        GridView1 = ItemsGridView
        GridView2 = ItemsGridView
        GridView7 = ItemsGridView
        gridView_ins = ItemsGridView
        HistoryGrid.MainView = HistoryGridView
        SummaryGrid.MainView = SummaryGridView
        ' The controls the code uses and the Designer does not place, in a strip below the form.
        For Each button As Button In New Button() {NewButton, AddButton, EditButton, SaveButton, DeleteButton, UndoButton, ResetButton, CloseButton}
            button.Text = button.Name
        Next
        Dim extra As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 200, .AutoScroll = True}
        extra.Controls.AddRange(New Control() {NewButton, AddButton, EditButton, SaveButton, DeleteButton, UndoButton, ResetButton, CloseButton, cmd_AnHoanTat, IdLabel, Label10, lblCreator, FromDatePicker, ToDatePicker, EntryDatePicker, DateTimePicker1, DateTimePicker2,
            CodeBox, PhoneBox, FaxBox, ContactBox, EmailBox, NoteBox, AmountBox, PaidBox, DepositBox, DiscountBox, TaxCodeBox, RemarksBox, ReferenceBox, DescriptionBox, EntryIdTextBox, AdvanceTextBox, FirstRateTextBox, FirstPercentTextBox, SecondPercentTextBox, FirstDeductionTextBox, SecondDeductionTextBox,
            SaleAccountComboBox, SaleAmountTextBox, SaleNotesTextBox, SaleDescriptionTextBox, ComboBox4, NV_cb_ngaysinh, txtUsername, ms_nv, txtIdentification, txtphone, txtTelegram, txtSoLuongKT, txtDoanhthuDB, txtDoanhthu, txtTienKhau, txtLuongBaoHiem, txtSoHoaDon, txtTongCongBang_W, txtThuKhac, txtPhiCuoc,
            txtHangHoa, txtNhaXe, txtDienGiai_P, txtDotxuat, txtTenTuyenDuong, ten_cv1, lueNhaXe, AccountLookUp, WarehouseLookUp, dlke_LoaiVatTu, dlke_DangBao, adtt, aduf, EntryGrid, HistoryGrid, SummaryGrid})
        Controls.Add(extra)
        Height += extra.Height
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
    Friend FromDatePicker As New System.Windows.Forms.DateTimePicker
    Friend ToDatePicker As New System.Windows.Forms.DateTimePicker
    Friend ToDateLabel As System.Windows.Forms.Label
    Friend NewButton As New System.Windows.Forms.Button
    Friend SaveButton As New System.Windows.Forms.Button
    Friend PrintButton As System.Windows.Forms.Button
    Friend DeleteButton As New System.Windows.Forms.Button
    Friend SearchButton As System.Windows.Forms.Button
    Friend ClearButton As System.Windows.Forms.Button
    Friend CloseButton As New System.Windows.Forms.Button
    Friend GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend FilterComboBox As System.Windows.Forms.ComboBox
    Friend EntryDatePicker As New System.Windows.Forms.DateTimePicker
    Friend RefreshButton As System.Windows.Forms.Button
    Friend CodeLabel As System.Windows.Forms.Label
    Friend CodeBox As New System.Windows.Forms.TextBox
    Friend NameLabel As System.Windows.Forms.Label
    Friend AddressLabel As System.Windows.Forms.Label
    Friend PhoneBox As New System.Windows.Forms.TextBox
    Friend AddMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend PhoneLabel As System.Windows.Forms.Label
    Friend FaxBox As New System.Windows.Forms.TextBox
    Friend ContactBox As New System.Windows.Forms.TextBox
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
    Friend EmailBox As New System.Windows.Forms.TextBox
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
    Friend HistoryGrid As New DevExpress.XtraGrid.GridControl
    Friend HistoryGridView As New DevExpress.XtraGrid.Views.Grid.GridView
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
    Private _previousBackColor As Color
    Private _editMode As Integer = -1
    Private _partyId As Integer
    Private _columnSum3, _columnSum4, _columnSum5, _columnSum6, _columnSum7, _columnSum8, _columnSum9, _columnSum10 As Double
    Friend EntryIdTextBox As New TextBox, AdvanceTextBox As New TextBox, FirstRateTextBox As New TextBox, FirstPercentTextBox As New TextBox, SecondPercentTextBox As New TextBox
    Friend FirstDeductionTextBox As New TextBox, SecondDeductionTextBox As New TextBox
    Friend SaleAccountComboBox As New ComboBox, SaleAmountTextBox As New TextBox, SaleNotesTextBox As New TextBox, SaleDescriptionTextBox As New TextBox
    Friend EntryGridView As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend EntryGrid As New DevExpress.XtraGrid.GridControl With {.MainView = EntryGridView}
    Friend cms_gheader As System.Windows.Forms.ContextMenuStrip
    Friend cms_gheader_item6 As System.Windows.Forms.ToolStripMenuItem
    Friend PartsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend cmb_stock_Buffer As System.Windows.Forms.ComboBox
    Friend dtp_bpkb As System.Windows.Forms.DateTimePicker
    Friend cmd_new As System.Windows.Forms.Button
    Friend TxtStoreName As System.Windows.Forms.TextBox
    Friend txt_sales_no As System.Windows.Forms.TextBox
    Friend cmd_genuang As System.Windows.Forms.Label
    Friend txt_total_Real_DP As System.Windows.Forms.DateTimePicker
    Friend lbtotalDPMurni As System.Windows.Forms.DateTimePicker
    Friend dtp_due_date As System.Windows.Forms.Label
    Friend lb_ttd_sopir As System.Windows.Forms.Button
    Friend dtp_tandaterimapelanggan As System.Windows.Forms.Button
    Friend lb_tanggaltandaterimapelanggan As System.Windows.Forms.Button
    Friend lb_ttdapel As System.Windows.Forms.Button
    Friend cmb_cash_bank As System.Windows.Forms.Button
    Friend cmd_canc As System.Windows.Forms.Button
    Friend TotalTextBox As System.Windows.Forms.TextBox
    Friend dtp_sales_date As System.Windows.Forms.Label
    Friend cmb_kode_supir As DevExpress.XtraEditors.LookUpEdit
    Friend lbtitiksupir As System.Windows.Forms.Label
    Friend txt_account_no As System.Windows.Forms.TextBox
    Friend LbNospt As System.Windows.Forms.Label
    Friend NumberBox As System.Windows.Forms.TextBox
    Friend NotesBox As System.Windows.Forms.TextBox
    Friend txt_patokan As System.Windows.Forms.DateTimePicker
    Friend PaidTotalLabel As System.Windows.Forms.Label
    Friend PercentLabel As System.Windows.Forms.Label
    Friend FirstDeductionBox As System.Windows.Forms.TextBox
    Friend RateDeductionBox As System.Windows.Forms.TextBox
    Friend SecondDeductionLabel As System.Windows.Forms.Label
    Friend FourthDeductionBox As System.Windows.Forms.TextBox
    Friend FifthDeductionBox As System.Windows.Forms.TextBox
    Friend FirstDeductionLabel As System.Windows.Forms.Label
    Friend SecondDeductionBox As System.Windows.Forms.TextBox
    Friend ItemLabel As System.Windows.Forms.Label
    Friend SettleButton As System.Windows.Forms.Button
    Friend ItemsGrid As DevExpress.XtraGrid.GridControl
    Friend cms_dgrid_expense As System.Windows.Forms.ContextMenuStrip
    Friend cms_Dgrid_itme_2 As System.Windows.Forms.ToolStripMenuItem
    Friend ItemsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ItemsColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemsColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend HeaderGrid As DevExpress.XtraGrid.GridControl
    Friend HeaderGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend dtp_bpkb2 As DevExpress.XtraEditors.LookUpEdit
    Friend cmb_print_preview As System.Windows.Forms.Button
    Friend lb_nopp As System.Windows.Forms.Label
    Friend cmb_sentuan As DevExpress.XtraEditors.LookUpEdit
    Friend lb_urgent As System.Windows.Forms.Label
    Friend lb_sentuan As System.Windows.Forms.Label
    Friend cb_kiriminkantor As System.Windows.Forms.Label
    Friend txtNoTransaksiAngkutan As System.Windows.Forms.TextBox
End Class

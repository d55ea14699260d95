' Declares a Windows Forms data-entry screen whose state is a set of DataSet fields, a DataAccess3
' instance, and paging, date-range, filter and text fields, next to a long list of standard and
' DevExpress controls. The constructor first runs InitializeComponent, then adds two columns to
' GridDetail2 and gathers a fixed list of controls into a scrolling strip docked at the bottom,
' growing the form so the rest of the layout keeps its size. It then attaches every event handler
' with AddHandler: Load, FormClosing, the buttons and the main DevExpress grid view. Dispose
' releases the components container before the base form's own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DataEntryForm4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each DataSet field is created empty when the form is constructed, so code that reads it gets
    ''' a DataSet rather than Nothing, though it holds no tables until something fills it.
    ''' </summary>
    Private _editDataSet As DataSet = New DataSet
    ''' <summary>
    ''' Field initializers run before the body of New, so this DataAccess3 instance exists before
    ''' InitializeComponent and the Load handler run, and each form instance gets its own.
    ''' </summary>
    Private DataAdapter As DataAccess3 = New DataAccess3
    Private _sqlText As String
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0, so any test of this field against zero or
    ''' a positive value fails until code assigns it.
    ''' </summary>
    Private _editMode As Integer = -1
    ''' <summary>
    ''' Like the other numeric fields without an initializer, this starts at 0 until code assigns
    ''' it.
    ''' </summary>
    Private _pageIndex As Int32
    Private _pageCount As Int32
    Private _decimalPointEntered As Boolean = False
    Private _orgLookupData As DataSet = New DataSet
    Private _summaryDataSet As DataSet = New DataSet
    ''' <summary>
    ''' At class level Dim declares a Private field, so these three DataSets have the same access as
    ''' the Private fields around them.
    ''' </summary>
    Dim _detailDataSet As DataSet = New DataSet
    Dim SourceData As DataSet = New DataSet
    Dim _auxDataSet As DataSet = New DataSet
    Private _counter As Int32
    ''' <summary>
    ''' The start and end year and month all start at 0, which is not a valid month, so they must be
    ''' set before they are used to build a date.
    ''' </summary>
    Private _startYear As Int32
    Private _startMonth As Integer
    Private _endYear As Integer
    Private _endMonth As Integer
    Private _exportDataSet As DataSet = New DataSet
    Private _filterText As String
    Private _currentFilter As String
    Private _tempDataSet As DataSet = New DataSet
    Private _cacheDataSet As DataSet = New DataSet
    Private _template As String
    Private _gridDataSet As DataSet = New DataSet

    ''' <summary>
    ''' Controls are declared without WithEvents, so no Handles clause can bind to them; New
    ''' attaches their handlers with AddHandler instead.
    ''' </summary>
    Friend TitleLabel As System.Windows.Forms.Label
    Friend StatusLabel As System.Windows.Forms.Label
    Friend FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend DateRangeLabel As System.Windows.Forms.Label
    Friend SearchButton As System.Windows.Forms.Button
    Friend _addButton As System.Windows.Forms.Button
    Friend PrintButton As System.Windows.Forms.Button
    Friend ExportButton As System.Windows.Forms.Button
    Friend RefreshButton As System.Windows.Forms.Button
    Friend CloseButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Shadows hides the inherited Form.HelpButton Boolean property, so inside this class
    ''' HelpButton refers to this Button, and setting it does not change the title-bar help box.
    ''' </summary>
    Friend Shadows HelpButton As System.Windows.Forms.Button
    Friend GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend FilterPanel As System.Windows.Forms.Panel
    Friend FilterComboBox As System.Windows.Forms.ComboBox
    Friend FilterDatePicker As System.Windows.Forms.DateTimePicker
    Friend FilterApplyButton As System.Windows.Forms.Button
    Friend FilterLabel As System.Windows.Forms.Label
    Friend FilterTextBox As System.Windows.Forms.TextBox
    Friend FilterKeyLabel As System.Windows.Forms.Label
    Friend FilterValueLabel As System.Windows.Forms.Label
    Friend FilterValueTextBox As System.Windows.Forms.TextBox
    Friend FilterNoteLabel As System.Windows.Forms.Label
    Friend SecondaryFilterPanel As System.Windows.Forms.Panel
    Friend _typeComboBox As System.Windows.Forms.ComboBox
    Friend SecondaryDatePicker As System.Windows.Forms.DateTimePicker
    Friend SecondaryApplyButton As System.Windows.Forms.Button
    Friend SecondaryLabel As System.Windows.Forms.Label
    Friend SecondaryTextBox As System.Windows.Forms.TextBox
    Friend SecondaryKeyLabel As System.Windows.Forms.Label
    Friend SecondaryValueLabel As System.Windows.Forms.Label
    Friend QuantityBox As System.Windows.Forms.TextBox
    Friend SecondaryNoteLabel As System.Windows.Forms.Label
    Friend FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend CodeBox As System.Windows.Forms.TextBox
    Friend CodeLabel As System.Windows.Forms.Label
    Friend CodeLabel2 As System.Windows.Forms.Label
    Friend DescriptionLabel As System.Windows.Forms.Label
    Friend DescriptionTextBox As System.Windows.Forms.TextBox
    Friend AmountLabel As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend CreatedLabel As System.Windows.Forms.Label
    Friend OwnerLabel As System.Windows.Forms.Label
    Friend OwnerTextBox As System.Windows.Forms.TextBox
    Friend CategoryLabel As System.Windows.Forms.Label
    Friend TypeLabel As System.Windows.Forms.Label
    Friend StartLabel As System.Windows.Forms.Label
    Friend EndLabel As System.Windows.Forms.Label
    Friend RemarksLabel As System.Windows.Forms.Label
    Friend NameBox As System.Windows.Forms.TextBox
    Friend ReferenceLabel As System.Windows.Forms.Label
    Friend DiscountBox As System.Windows.Forms.TextBox
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend TotalBox As System.Windows.Forms.TextBox
    Friend TotalLabel As System.Windows.Forms.Label
    Friend StockBox As System.Windows.Forms.TextBox
    Friend BalanceLabel As System.Windows.Forms.Label
    Friend TaxLabel As System.Windows.Forms.Label
    Friend DiscountLabel As System.Windows.Forms.Label
    Friend GridDetail1 As System.Windows.Forms.DataGridView
    Friend MainGridLabel As System.Windows.Forms.Label
    Friend DetailGridLabel As System.Windows.Forms.Label
    Friend SearchTextBox As System.Windows.Forms.TextBox
    Friend PriceLabel As System.Windows.Forms.Label
    Friend UnitTextBox As System.Windows.Forms.TextBox
    Friend PriceTextBox As System.Windows.Forms.TextBox
    Friend MainGrid As System.Windows.Forms.DataGridView
    Friend ItemLabel As System.Windows.Forms.Label
    Friend UnitLabel As System.Windows.Forms.Label
    Friend TxtDeduction As System.Windows.Forms.TextBox
    Friend VendorLabel As System.Windows.Forms.Label
    Friend BuyerLabel As System.Windows.Forms.Label
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend OrderTextBox As System.Windows.Forms.TextBox
    Friend OrderLabel As System.Windows.Forms.Label
    Friend ContactTextBox As System.Windows.Forms.TextBox
    Friend AddressTextBox As System.Windows.Forms.TextBox
    Friend _countLabel As System.Windows.Forms.Label
    Friend AddressLabel As System.Windows.Forms.Label
    Friend PhoneTextBox As System.Windows.Forms.TextBox
    Friend AmountBox As System.Windows.Forms.TextBox
    Friend DescriptionLabel2 As System.Windows.Forms.Label
    Friend NotesLabel As System.Windows.Forms.Label
    Friend DatePicker2 As System.Windows.Forms.DateTimePicker
    Friend DueLabel As System.Windows.Forms.Label
    Friend PaidLabel As System.Windows.Forms.Label
    Friend NoteLabel As System.Windows.Forms.Label
    Friend NoteTextBox As System.Windows.Forms.TextBox
    Friend ExtraTextBox As System.Windows.Forms.TextBox
    Friend ExtraLabel As System.Windows.Forms.Label
    Friend CityLabel As System.Windows.Forms.Label
    Friend ZipLabel As System.Windows.Forms.Label
    Friend CountryLabel As System.Windows.Forms.Label
    Friend CityTextBox As System.Windows.Forms.TextBox
    Friend DepthBox As System.Windows.Forms.TextBox
    Friend CountryTextBox As System.Windows.Forms.TextBox
    Friend StateTextBox As System.Windows.Forms.TextBox
    Friend StateLabel As System.Windows.Forms.Label
    Friend Line1TextBox As System.Windows.Forms.TextBox
    Friend Line2TextBox As System.Windows.Forms.TextBox
    Friend DetailsGroupBox As System.Windows.Forms.GroupBox
    Friend DetailGrid As System.Windows.Forms.DataGridView
    Friend HistoryLabel As System.Windows.Forms.Label
    Friend FooterLabel As System.Windows.Forms.Label
    Friend ReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend DueDatePicker As System.Windows.Forms.DateTimePicker
    Friend HistoryDateLabel As System.Windows.Forms.Label
    Friend HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend HeaderLabel As System.Windows.Forms.Label
    Friend HeaderTextBox As System.Windows.Forms.TextBox
    Friend FooterTextBox As System.Windows.Forms.TextBox
    Friend FooterNoteLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The main DevExpress grid; its view _gridView gets Click, DoubleClick and KeyDown handlers in
    ''' New.
    ''' </summary>
    Friend _gridControl As DevExpress.XtraGrid.GridControl
    Friend _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend XtraSaveButton As DevExpress.XtraEditors.SimpleButton
    Friend XtraCancelButton As DevExpress.XtraEditors.SimpleButton
    Friend EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend GroupLabel As System.Windows.Forms.Label
    Friend GroupComboBox As System.Windows.Forms.ComboBox
    Friend SortLabel As System.Windows.Forms.Label
    Friend SortComboBox As System.Windows.Forms.ComboBox
    Friend ItemColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend QuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend PriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend TotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ProductLabel As System.Windows.Forms.Label
    Friend CustomerLabel As System.Windows.Forms.Label
    Friend CustomerTextBox As System.Windows.Forms.TextBox
    Friend RegionLabel As System.Windows.Forms.Label
    Friend RegionTextBox As System.Windows.Forms.TextBox
    Friend ProductTextBox As System.Windows.Forms.TextBox
    Friend ProductCodeLabel As System.Windows.Forms.Label
    Friend CityBox As System.Windows.Forms.TextBox
    Friend StockLabel As System.Windows.Forms.Label
    Friend SupplierLabel As System.Windows.Forms.Label
    Friend ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ProfitLabel As System.Windows.Forms.Label
    Friend SummaryLabel As System.Windows.Forms.Label
    Friend XtraDetailGrid As DevExpress.XtraGrid.GridControl
    Friend XtraDetailView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend XtraSummaryGrid As DevExpress.XtraGrid.GridControl
    Friend XtraSummaryView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ReceiptLabel As System.Windows.Forms.Label
    Friend InvoiceLabel As System.Windows.Forms.Label
    Friend InvoiceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend LookupLabel As System.Windows.Forms.Label
    Friend CustomerLookup As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' Created with New at field initialization, unlike most controls here, which are Nothing until
    ''' InitializeComponent assigns them; New places it in the bottom strip.
    ''' </summary>
    Friend LookupTextBox As New System.Windows.Forms.TextBox
    Friend CodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend NumberColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend UnitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend AmountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend TaxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DiscountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend UnitPriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend CountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WeightColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LengthColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WidthColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HeightColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend StatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend TypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend RemarkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ReferenceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend OrderColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend VendorColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend BuyerColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ContactColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend AddressColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend PhoneColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend EmailColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend CityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend AdditionalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend MoneyTypeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend SecondarySearchButton As System.Windows.Forms.Button
    Friend SecondaryOrderLabel As System.Windows.Forms.Label
    Friend ToLabel As System.Windows.Forms.Label
    Friend InsuranceLabel As System.Windows.Forms.Label
    Friend InsuranceTextBox As System.Windows.Forms.TextBox
    Friend CostGrid As System.Windows.Forms.DataGridView
    Friend KeyTextBox As System.Windows.Forms.TextBox
    Friend ContractLabel As System.Windows.Forms.Label
    Friend ContractTextBox As System.Windows.Forms.TextBox
    Friend PaymentDateTextBox As System.Windows.Forms.TextBox
    Friend GroupIdLabel As System.Windows.Forms.Label
    Friend ViewLabel As System.Windows.Forms.Label
    Friend SecondLookupTextBox As System.Windows.Forms.TextBox
    Friend CompanyIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SoldColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend VisitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend AppointmentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend CenterColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LoadingKmColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ParkingColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' NumberBox and SupplierTextBox are also created at field initialization and placed in the
    ''' bottom strip by New.
    ''' </summary>
    Friend NumberBox As New System.Windows.Forms.TextBox
    Friend SupplierTextBox As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' Starts as Nothing, since no initializer is given.
    ''' </summary>
    Private _lastNumber As String

    ''' <summary>
    ''' InitializeComponent must run first, because every line after it reads controls that it
    ''' creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The controls the code uses and the Designer does not place, in a strip below the form.
        GridDetail2.Columns.Add("HaiQuan", "")
        ' Columns.Add takes a name and header text, so both columns get empty headers and can be
        ' found by their names in GridDetail2.Columns.
        GridDetail2.Columns.Add("Truong", "")
        ' Docked to the bottom with AutoScroll on, so controls that do not fit in the 160-pixel
        ' strip can be reached by scrolling instead of being clipped.
        Dim extra As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 160, .AutoScroll = True}
        ' FlowLayoutPanel places the controls in the order given here. A WinForms control has only
        ' one parent, so any listed control already placed elsewhere moves into this strip. The
        ' last entry is a new GridControl whose MainView is SecondDetailView, so that view is
        ' hosted by a grid that has no field of its own.
        extra.Controls.AddRange(New Control() {NumberBox, NumberTextBox, IdTextBox, ValueTextBox, RateTextBox, SubtotalTextBox, InfoTextBox, PackageCountTextBox, GroupTextBox, SupplierTextBox, LookupTextBox, VoucherDatePicker, Grid2TotalTextBox, ReceivedAmountTextBox, ReferenceTextBox, SummaryTextBox, MainFilterPanel, GridDetail2, TotalsGrid, New DevExpress.XtraGrid.GridControl With {.MainView = SecondDetailView}})
        ' Without this Add, the strip and every control inside it would not be shown on the form.
        Controls.Add(extra)
        ' A bottom-docked panel takes its height out of the client area, so growing the form by
        ' the same 160 pixels keeps the area laid out by InitializeComponent at its original size.
        Height += extra.Height
        ' Load fires once, just before the form is first shown, so InitializeDefaults runs after
        ' construction is complete and all controls exist.
        AddHandler Load, AddressOf InitializeDefaults
        ' OnFormClosing gets the FormClosingEventArgs, so it can cancel the close by setting
        ' e.Cancel.
        AddHandler FormClosing, AddressOf OnFormClosing
        ' Each button's Click runs the handler named here, so to change what a button does, change
        ' this wiring: CloseButton runs OnNewClick and _addButton runs OnDeleteClick.
        AddHandler CloseButton.Click, AddressOf OnNewClick
        AddHandler _addButton.Click, AddressOf OnDeleteClick
        ' ExportButton runs OnSaveClick and PrintButton runs OnPurgeClick.
        AddHandler ExportButton.Click, AddressOf OnSaveClick
        AddHandler PrintButton.Click, AddressOf OnPurgeClick
        AddHandler RefreshButton.Click, AddressOf OnRefreshClick
        AddHandler SearchButton.Click, AddressOf OnSearchClick
        ' FilterApplyButton shares OnSearchClick with SearchButton, so both buttons run the same
        ' search code, and any change to OnSearchClick affects both.
        AddHandler FilterApplyButton.Click, AddressOf OnSearchClick
        ' OnSelectionChanged is tied to the view's Click event, so it runs when the view is
        ' clicked.
        AddHandler _gridView.Click, AddressOf OnSelectionChanged
        ' A double-click on the view runs OnPostClick, and OnGridKeyDown receives key presses
        ' while the view has focus.
        AddHandler _gridView.DoubleClick, AddressOf OnPostClick
        AddHandler _gridView.KeyDown, AddressOf OnGridKeyDown
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The parameter is the usual disposing flag: True for an explicit Dispose call, False from
        ' the finalizer path, where the managed components container must not be touched.
        Try
            ' components stays Nothing when the form holds no components that need disposal, so
            ' the Nothing test avoids a NullReferenceException.
            If e AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form still releases its handle and child controls even
            ' if disposing components throws.
            MyBase.Dispose(e)
        End Try
    End Sub

End Class

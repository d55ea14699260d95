<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataEntryForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' The grids under the names the code's parts use: the trip list, its two item grids and the
        ' destinations; the rate and extra-charge grids are the code's own.
        MainGrid = dgItems3
        SummaryGrid = dgItems3
        RecordsGridView = dgItems3
        ItemsGridView = dgItems2
        SecondItemsGridView = dgItems4
        DetailGrid = dgItemsTujuan
        DetailGridView = dgItemsTujuan
        DetailsGrid = RateGrid
        ChargesGrid = ExtraGrid
        ' The controls the code uses and the Designer does not place, in a strip below the form.
        Dim extra As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 200, .AutoScroll = True}
        extra.Controls.AddRange(New Control() {EntryPanel, RecordIdTextBox, RecordIdLabel, AccountIdLabel, ParentIdLabel, TypeIdLabel, FleetLabel, FleetTextBox, TruckLabel, TruckTextBox, ProductLabel, ProductTextBox, ProductComboBox, AgencyTextBox, AgencyNameTextBox, CustomerTextBox, DriverTextBox,
            VehicleTextBox, TripTextBox, RouteTextBox, RouteIdTextBox, OriginTextBox, OriginIdTextBox, DestinationTextBox, DestinationIdTextBox, DistanceTextBox, FuelTextBox, TollTextBox, SurchargeTextBox, LoadingTextBox, WeightTextBox, PriceTextBox, FeeTextBox, RateTextBox, txtNote, RemarkTextBox, RemarksTextBox, DescriptionTextBox,
            BaseAmountTextBox, SecondBaseTextBox, ItemsTotalTextBox, SecondItemsTotalTextBox, GrandTotalTextBox, SecondRemainingTextBox, TotalTextBox, CodeLabel, OrderDatePicker, FromDatePicker, ToDatePicker, DateFromPicker, DateToPicker, RateGrid, ExtraGrid})
        Controls.Add(extra)
        Height += extra.Height
        AddHandler Load, AddressOf OnFormLoad
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer
    Private _dataSet As DataSet = New DataSet
    Private _dataAccess As DataAccess3 = New DataAccess3
    Private _currentKey As String
    Private _selectedIndex As Int32 = -1
    Private _currentId As Int32
    Private _decimalPointUsed As Boolean = False

    Private _firstLookupSet As DataSet = New DataSet
    Private _customerDataSet As DataSet = New DataSet
    Private _detailDataSet As DataSet = New DataSet
    Private _lookupDataSet As DataSet = New DataSet
    Private _auditDataSet As DataSet = New DataSet

    Private _pageNumber, _pageSize, _rowCount, _totalCount, _startIndex As Int32

    Private _summaryDataSet As New DataSet
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents FromDatePicker As New System.Windows.Forms.DateTimePicker
    Friend WithEvents ToDatePicker As New System.Windows.Forms.DateTimePicker
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton2 As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents PhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PhoneLabel As System.Windows.Forms.Label
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents NoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents StatusTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FilterPanel As System.Windows.Forms.Panel
    Friend WithEvents CategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FilterDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents FilterButton As System.Windows.Forms.Button
    Friend WithEvents FilterLabel As System.Windows.Forms.Label
    Friend WithEvents FilterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RegionLabel As System.Windows.Forms.Label
    Friend WithEvents ZipLabel As System.Windows.Forms.Label
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CountryLabel As System.Windows.Forms.Label
    Friend WithEvents DetailPanel As System.Windows.Forms.Panel
    Friend WithEvents DetailComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DetailDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DetailButton As System.Windows.Forms.Button
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AmountLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MobileLabel As System.Windows.Forms.Label
    Friend WithEvents MobileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZipTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents WeightLabel As System.Windows.Forms.Label
    Friend WithEvents WeightTextBox As New System.Windows.Forms.TextBox
    Friend WithEvents VolumeLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents TaxLabel As System.Windows.Forms.Label
    Friend WithEvents TaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As New System.Windows.Forms.Label
    Friend WithEvents InfoLabel1 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel2 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel3 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel4 As System.Windows.Forms.Label
    Friend WithEvents TotalTextBox As New System.Windows.Forms.TextBox
    Friend WithEvents RemarksLabel As System.Windows.Forms.Label
    Friend WithEvents RemarksTextBox As New System.Windows.Forms.TextBox
    Friend WithEvents CountryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FaxLabel As System.Windows.Forms.Label
    Friend WithEvents ContactTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ContactLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents MainGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DetailGridLabel As System.Windows.Forms.Label
    Friend WithEvents UnitPriceLabel As System.Windows.Forms.Label
    Friend WithEvents UnitPriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ItemLabel As System.Windows.Forms.Label
    Friend WithEvents ItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionTextBox As New System.Windows.Forms.TextBox
    Friend WithEvents DetailGrid As System.Windows.Forms.DataGridView
    Friend WithEvents PriceLabel As System.Windows.Forms.Label
    Friend WithEvents DiscountLabel As System.Windows.Forms.Label
    Friend WithEvents DiscountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents QuantityLabel As System.Windows.Forms.Label
    Friend WithEvents ManufactureLabel As System.Windows.Forms.Label
    Friend WithEvents ManufactureDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents BarcodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LotLabel As System.Windows.Forms.Label
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BalanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BalanceLabel As System.Windows.Forms.Label
    Friend WithEvents WarehouseLabel As System.Windows.Forms.Label
    Friend WithEvents QuantityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BinLabel As System.Windows.Forms.Label
    Friend WithEvents PriceLabel2 As System.Windows.Forms.Label
    Friend WithEvents ExpiryDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ExpiryLabel As System.Windows.Forms.Label
    Friend WithEvents BatchLabel As System.Windows.Forms.Label
    Friend WithEvents GroupLabel As System.Windows.Forms.Label
    Friend WithEvents GroupTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BatchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ClassLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents SectionLabel As System.Windows.Forms.Label
    Friend WithEvents RowLabel As System.Windows.Forms.Label
    Friend WithEvents RowTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ColumnTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LevelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SlotTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SlotLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LotTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SummaryGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CustomerGrid As System.Windows.Forms.DataGridView
    Friend WithEvents AuditGrid As System.Windows.Forms.DataGridView
    Friend WithEvents CustomerGridLabel As System.Windows.Forms.Label
    Friend WithEvents AuditGridLabel As System.Windows.Forms.Label
    Friend WithEvents GridColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend Database As New DataAccess3
    Dim SqlText, _recordCode As String
    Dim EditMode, ExistingCount As Integer
    Friend RateGrid As New DataGridView, ExtraGrid As New DataGridView, EntryPanel As New Panel
    Friend RecordIdTextBox As New TextBox, VehicleTextBox As New TextBox, TripTextBox As New TextBox, RouteTextBox As New TextBox, RouteIdTextBox As New TextBox
    Friend OriginTextBox As New TextBox, OriginIdTextBox As New TextBox, DestinationTextBox As New TextBox, DestinationIdTextBox As New TextBox, DistanceTextBox As New TextBox
    Friend FuelTextBox As New TextBox, TollTextBox As New TextBox, SurchargeTextBox As New TextBox, LoadingTextBox As New TextBox, RemarkTextBox As New TextBox
    Friend WithEvents InsertBarisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteBarisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbOrderNumber As System.Windows.Forms.ComboBox
    Friend WithEvents dtpTglJurnal As System.Windows.Forms.DateTimePicker
    Friend WithEvents DetailPanelButton As System.Windows.Forms.Button
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents tbnopo As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbTrayekKendaraan As System.Windows.Forms.TextBox
    Friend WithEvents tbTrayekID As System.Windows.Forms.Label
    Friend WithEvents FilterPanelButton As System.Windows.Forms.Button
    Friend WithEvents dtpStatus2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTglStatus As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbTotalBerat As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents tbJurusanHrg As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbUang As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbNamaKendaraan As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbNoPolisi As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbSopirNama As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents tbNamaSopir As System.Windows.Forms.TextBox
    Friend WithEvents tbTrayek As System.Windows.Forms.TextBox
    Friend WithEvents tbUang2 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents dgItems2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents tbJmhHutang As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbMasuk As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalAmbilKas As System.Windows.Forms.TextBox
    Friend WithEvents dgItems4 As System.Windows.Forms.DataGridView
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dtpTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbGajiBongkar As System.Windows.Forms.TextBox
    Friend WithEvents Panel10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents dgItemsTujuan As System.Windows.Forms.DataGridView
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgItems3 As System.Windows.Forms.DataGridView
End Class

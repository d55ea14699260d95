<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataEntryForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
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
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToDatePicker As System.Windows.Forms.DateTimePicker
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
    Friend WithEvents WeightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VolumeLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents TaxLabel As System.Windows.Forms.Label
    Friend WithEvents TaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents InfoLabel1 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel2 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel3 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel4 As System.Windows.Forms.Label
    Friend WithEvents TotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RemarksLabel As System.Windows.Forms.Label
    Friend WithEvents RemarksTextBox As System.Windows.Forms.TextBox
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
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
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
End Class

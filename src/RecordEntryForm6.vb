' Holds the state and control fields of a Windows Forms record-entry form, plus its constructor
' and disposal. Construction runs in a fixed order: InitializeComponent, then
' CreateDeclaredControls on the form, then fresh DataAccess3 objects for dbCmd, sc, _db and cn2,
' and last the copying of MainGridView into _gridView and _headerView. Several DataSets,
' DataAccess3 objects, counters, flags and strings sit in fields for the form's methods to share.
' Dispose releases the components container only when disposing is true, and always passes the
' call on to the base Form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class RecordEntryForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispose checks this container for Nothing before disposing it, so it may stay unassigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each DataSet field is created by its initializer, which runs before the constructor body, so
    ''' none of them is Nothing by the time InitializeComponent runs.
    ''' </summary>
    Dim _dataSet1 As DataSet = New DataSet
    Dim _dataSet2 As DataSet = New DataSet
    Dim _dataSet3 As DataSet = New DataSet
    ''' <summary>
    ''' This is its own DataAccess3 object, separate from _database and from the four objects the
    ''' constructor creates, so state held in one is not seen through the others.
    ''' </summary>
    Dim _dataAccess As New DataAccess3
    Dim _text1 As String
    ''' <summary>
    ''' Starts at -1 instead of the Integer default of 0, so before anything assigns it, it cannot
    ''' be mistaken for the first position of a zero-based index.
    ''' </summary>
    Dim _currentIndex As Integer = -1
    ''' <summary>
    ''' Set explicitly to False, which is also the Boolean default, so these flags begin cleared
    ''' either way.
    ''' </summary>
    Dim _flag1 As Boolean = False
    Dim _flag2 As Boolean = False
    Dim _flag3 As Boolean = False
    ''' <summary>
    ''' In a VB Dim list, the trailing As Integer applies to every name, so all four are Integer and
    ''' start at 0. The same holds for the other multi-name declarations below.
    ''' </summary>
    Dim _value1, _value2, _value3, _value4 As Integer
    ''' <summary>
    ''' String fields without an initializer start as Nothing, not as an empty string, so calling
    ''' members such as Length on them before assignment throws.
    ''' </summary>
    Dim _customerName As String
    Dim _value5, _value6 As Integer
    Dim _value7, _value8 As Integer
    Dim _text2, _text3, _text4 As String
    Dim _dataSet4 As DataSet = New DataSet
    Dim _text5 As String
    Dim _value9 As Integer
    ''' <summary>
    ''' All six names here are Integer and start at 0, including _countExtra and _countPending.
    ''' </summary>
    Dim _value10, _value11, _value12, _countExtra, _value13, _countPending As Integer
    ''' <summary>
    ''' ResultTable is the only Public data field in this listing, so code outside the assembly can
    ''' read or replace it. It is Nothing until something assigns a table.
    ''' </summary>
    Public ResultTable As DataTable
    Dim _text6, _text7 As String
    Dim _value14 As Integer
    Dim _value15 As Integer

    ''' <summary>
    ''' Control fields are Friend, so any code in the same assembly can reach them. Each stays
    ''' Nothing until something assigns an instance.
    ''' </summary>
    Friend GroupBox1 As System.Windows.Forms.GroupBox
    Friend Label1 As System.Windows.Forms.Label
    Friend TextBox1 As System.Windows.Forms.TextBox
    Friend Label2 As System.Windows.Forms.Label
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend Label3 As System.Windows.Forms.Label
    Friend TextBox2 As System.Windows.Forms.TextBox
    Friend Label4 As System.Windows.Forms.Label
    Friend Label5 As System.Windows.Forms.Label
    Friend TextBox3 As System.Windows.Forms.TextBox
    Friend Label6 As System.Windows.Forms.Label
    Friend StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend Label7 As System.Windows.Forms.Label
    Friend Label8 As System.Windows.Forms.Label
    Friend DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend TextBox4 As System.Windows.Forms.TextBox
    Friend Label9 As System.Windows.Forms.Label
    Friend Label10 As System.Windows.Forms.Label
    Friend DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend Label11 As System.Windows.Forms.Label
    Friend _barcodeBox As System.Windows.Forms.TextBox
    Friend TextBox5 As System.Windows.Forms.TextBox
    Friend Label12 As System.Windows.Forms.Label
    Friend Label13 As System.Windows.Forms.Label
    Friend TextBox6 As System.Windows.Forms.TextBox
    Friend ComboBox1 As System.Windows.Forms.ComboBox
    Friend Label14 As System.Windows.Forms.Label
    Friend Label15 As System.Windows.Forms.Label
    Friend UnitComboBox As System.Windows.Forms.ComboBox
    Friend Label16 As System.Windows.Forms.Label
    Friend ComboBox2 As System.Windows.Forms.ComboBox
    Friend Label17 As System.Windows.Forms.Label
    Friend ComboBox3 As System.Windows.Forms.ComboBox
    Friend Label18 As System.Windows.Forms.Label
    Friend GroupBox2 As System.Windows.Forms.GroupBox
    Friend Label19 As System.Windows.Forms.Label
    Friend Label20 As System.Windows.Forms.Label
    Friend _detailCodeInput As System.Windows.Forms.TextBox
    Friend TextBox7 As System.Windows.Forms.TextBox
    Friend Label21 As System.Windows.Forms.Label
    Friend TextBox8 As System.Windows.Forms.TextBox
    Friend LengthTextBox As System.Windows.Forms.TextBox
    Friend Label22 As System.Windows.Forms.Label
    Friend TextBox9 As System.Windows.Forms.TextBox
    Friend TextBox10 As System.Windows.Forms.TextBox
    Friend TextBox11 As System.Windows.Forms.TextBox
    Friend Label23 As System.Windows.Forms.Label
    Friend Label24 As System.Windows.Forms.Label
    Friend SpanTextBox As System.Windows.Forms.TextBox
    Friend GaugeTextBox As System.Windows.Forms.TextBox
    Friend Label25 As System.Windows.Forms.Label
    Friend TextBox12 As System.Windows.Forms.TextBox
    Friend _detailNoteLabelTwo As System.Windows.Forms.Label
    Friend OffsetTextBox As System.Windows.Forms.TextBox
    Friend _filterInput As System.Windows.Forms.TextBox
    Friend Label26 As System.Windows.Forms.Label
    Friend _searchLabel As System.Windows.Forms.Label
    Friend BaseAmountTextBox As System.Windows.Forms.TextBox
    Friend Factor1TextBox As System.Windows.Forms.TextBox
    Friend DiscountBox As System.Windows.Forms.TextBox
    Friend Limit2TextBox As System.Windows.Forms.TextBox
    Friend TextBox13 As System.Windows.Forms.TextBox
    Friend TextBox14 As System.Windows.Forms.TextBox
    Friend MarginTextBox As System.Windows.Forms.TextBox
    Friend Label27 As System.Windows.Forms.Label
    Friend Button1 As System.Windows.Forms.Button
    Friend _footerLabel As System.Windows.Forms.Label
    Friend _cancelButton As System.Windows.Forms.Button
    Friend _newButton As System.Windows.Forms.Button
    Friend _addButton As System.Windows.Forms.Button
    Friend _cancelButton2 As System.Windows.Forms.Button
    Friend Button2 As System.Windows.Forms.Button
    Friend _deleteButton As System.Windows.Forms.Button
    Friend DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend _toDatePicker As System.Windows.Forms.DateTimePicker
    Friend _periodCombo As System.Windows.Forms.ComboBox
    Friend GroupBox3 As System.Windows.Forms.GroupBox
    Friend Label28 As System.Windows.Forms.Label
    Friend NoteLabel As System.Windows.Forms.Label
    Friend Label29 As System.Windows.Forms.Label
    Friend Label30 As System.Windows.Forms.Label
    Friend Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' ItemGrid is a standard DataGridView. It is distinct from the DevExpress grid, and the
    ''' DataGridViewTextBoxColumn fields below are column objects of this kind of grid.
    ''' </summary>
    Friend ItemGrid As System.Windows.Forms.DataGridView
    Friend Label32 As System.Windows.Forms.Label
    Friend Label33 As System.Windows.Forms.Label
    Friend ComboBox4 As System.Windows.Forms.ComboBox
    Friend Label34 As System.Windows.Forms.Label
    Friend Label35 As System.Windows.Forms.Label
    Friend Label36 As System.Windows.Forms.Label
    Friend _limitLabel As System.Windows.Forms.Label
    Friend TextBox15 As System.Windows.Forms.TextBox
    Friend Button3 As System.Windows.Forms.Button
    Friend TextBox16 As System.Windows.Forms.TextBox
    Friend _offsetLabel As System.Windows.Forms.Label
    Friend _costBox As System.Windows.Forms.TextBox
    Friend _stepLabel As System.Windows.Forms.Label
    Friend TextBox17 As System.Windows.Forms.TextBox
    Friend Label37 As System.Windows.Forms.Label
    Friend _reportLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Paired with _copyMenuItem below, as ContextMenuStrip2 is paired with ToolStripMenuItem1 and
    ''' _gridMenuDelete.
    ''' </summary>
    Friend ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend _copyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend TextBox18 As System.Windows.Forms.TextBox
    Friend _reportNameLabel As System.Windows.Forms.Label
    Friend TextBox19 As System.Windows.Forms.TextBox
    Friend _reportPathLabel As System.Windows.Forms.Label
    Friend TextBox20 As System.Windows.Forms.TextBox
    Friend _reportTitleLabel As System.Windows.Forms.Label
    Friend Label38 As System.Windows.Forms.Label
    Friend _reportFooterLabel As System.Windows.Forms.Label
    Friend _reportButton As System.Windows.Forms.Button
    ''' <summary>
    ''' The DevExpress grid is separate from ItemGrid. MainGridView is its view, and row-level work on
    ''' this grid goes through MainGridView, not through _devGrid itself.
    ''' </summary>
    Friend _devGrid As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' The constructor copies this reference into _gridView and _headerView. It must already hold
    ''' the view when those lines run, otherwise both aliases end up as Nothing.
    ''' </summary>
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _devFilterInput As System.Windows.Forms.TextBox
    Friend _devFilterLabel As System.Windows.Forms.Label
    Friend TextBox21 As System.Windows.Forms.TextBox
    Friend _devSearchLabel As System.Windows.Forms.Label
    Friend _devStatusLabel As System.Windows.Forms.Label
    Friend ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend _gridMenuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend Adjust1TextBox As System.Windows.Forms.TextBox
    Friend _auditLabel As System.Windows.Forms.Label
    Friend TextBox22 As System.Windows.Forms.TextBox
    Friend Label39 As System.Windows.Forms.Label
    Friend _auditDateLabel As System.Windows.Forms.Label
    Friend TextBox23 As System.Windows.Forms.TextBox
    Friend TextBox24 As System.Windows.Forms.TextBox
    Friend Label40 As System.Windows.Forms.Label
    Friend TextBox25 As System.Windows.Forms.TextBox
    Friend Label41 As System.Windows.Forms.Label
    Friend TextBox26 As System.Windows.Forms.TextBox
    Friend Label42 As System.Windows.Forms.Label
    Friend TextBox27 As System.Windows.Forms.TextBox
    Friend Label43 As System.Windows.Forms.Label
    Friend Fee1TextBox As System.Windows.Forms.TextBox
    Friend Label44 As System.Windows.Forms.Label
    Friend TextBox28 As System.Windows.Forms.TextBox
    Friend Label45 As System.Windows.Forms.Label
    Friend DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _noteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _referenceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _unitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _weightColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _remarkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Among all the grid column fields declared here, this is the only DataGridViewImageColumn.
    ''' Every other one is a text-box column, so its cells hold images rather than text.
    ''' </summary>
    Friend _imageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend _contactColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _emailColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _phoneColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _mobileColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _faxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _cityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _addressColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _countryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _zipColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _stateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _levelColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _rankColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _scoreColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _footnoteLabel As System.Windows.Forms.Label
    Friend TextBox29 As System.Windows.Forms.TextBox
    Friend Label46 As System.Windows.Forms.Label
    Friend Label47 As System.Windows.Forms.Label

    ' The controls its Designer creates and the pieces use that none declares (_gridView and _headerView are
    ' the Designer's MainGridView under the names RecordEntryForm6.RecordList and .InventoryAdjustment give it).
    Friend _adjustDatePicker, _fromDatePicker, _untilDatePicker, DueDatePicker, EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend _adjustDateTextBox, _adjustNameBox, _adjustNoBox, _amountTextBox, _cbmTextBox, _containerBox, _depthTextBox, _descriptionTextBox As System.Windows.Forms.TextBox
    Friend _expDateTextBox, _extraFeeTextBox, _handlingFeeTextBox, _heightTextBox, _lotNoTextBox, _lotTextBox, _manuDateTextBox, _markBox As System.Windows.Forms.TextBox
    Friend _noteBox, _objectNameBox, _otherFeeTextBox, _priceBox, _quantityBox, _rateTextBox, _referenceTextBox, _referentCodeTextBox As System.Windows.Forms.TextBox
    Friend _remarkTextBox, _sizeTextBox, _subjectBox, _surplusTextBox, _unitsTextBox, _volumeTextBox, _weightTextBox, _widthTextBox As System.Windows.Forms.TextBox
    Friend AddressTextBox, AdminFeeTextBox, Amount1TextBox, Amount3TextBox, Amount4TextBox, AreaTextBox, BasePriceTextBox, CardTextBox As System.Windows.Forms.TextBox
    Friend CashTextBox, CategoryTextBox, Charge1TextBox, Charge4TextBox, ContactTextBox, Cost1TextBox, CustomerNameTextBox, Deduction2TextBox As System.Windows.Forms.TextBox
    Friend DriverCodeTextBox, ExtraChargeTextBox, Factor2TextBox, GroupTextBox, IdTextBox, KeyTextBox, NameTextBox, NetTextBox As System.Windows.Forms.TextBox
    Friend NoteTextBox, NumberTextBox, Price1TextBox, Rate1TextBox, Rate4TextBox, ReceivedTextBox, RefIdTextBox, RemarksTextBox As System.Windows.Forms.TextBox
    Friend SearchTextBox, SecondLookupTextBox, SizeTextBox, TermDaysTextBox, TypeTextBox, Value1TextBox, Value2TextBox, ValueTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These combo boxes start with no items and no selection until code fills them.
    ''' </summary>
    Friend _batchCombo, _palletCombo, _typeCombo, _warehouseCombo, BranchComboBox, ItemComboBox, ReturnComboBox, StatusComboBox As System.Windows.Forms.ComboBox
    Friend VehicleTypeComboBox As System.Windows.Forms.ComboBox
    Friend _exportButton, _lotDateButton, _noAccessButton, AddRowButton, EditButton, ExitButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Both names receive the same reference in the constructor, so a setting or filter applied
    ''' through one is visible through the other and through MainGridView.
    ''' </summary>
    Friend _gridView, _headerView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _packingPanel, _palletPanel, _stockPanel As System.Windows.Forms.Panel
    Friend AddressLabel, AdministrationLabel, AllowanceLabel, AmountHintLabel, BranchTitleLabel, CardLabel, CommissionLabel, Cost1Label As System.Windows.Forms.Label
    Friend CourierLabel, CourierNameLabel, CourierNameLabel2, CourierTypeLabel, CustomerLabel, CustomerNameLabel, DateHintLabel, DayCheckLabel As System.Windows.Forms.Label
    Friend Deduction1Label, Deduction2Label, DestinationLabel, DocumentLabel, DriverLabel, DueDateLabel, EntryDateLabel, ExtraChargeLabel As System.Windows.Forms.Label
    Friend FeeLabel, FindLabel, FuelLabel, GrandLabel, HiddenDateLabel, HiddenNoteLabel, InfoLabel, InsuranceNoteLabel As System.Windows.Forms.Label
    Friend ItemLabel, KindLabel, NetLabel, NppLabel, NumberLabel, OperatorLabel, OrderNumberLabel, OtherLabel As System.Windows.Forms.Label
    Friend PackageLabel, PremiumLabel, ReceivedLabel, RecipientLabel, RemarkLabel, RemarksLabel, SecondDateLabel, TermLabel As System.Windows.Forms.Label
    Friend UnitLabel, VehicleTypeLabel, WeightLabel As System.Windows.Forms.Label
    Friend BranchColumn, ChargeColumn, CodeColumn, CostPerKgColumn, CourierColumn, CourierNameColumn, DestinationColumn, DiscountPercentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExtraColumn, GrossWeightColumn, ItemColumn, ItemNameColumn, OrderNumberColumn, PackageColumn, PackingColumn, QuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SlipNumberColumn, StatusColumn, SubtotalColumn, VolumeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend CostGroupBox, DetailGroupBox, HeaderGroupBox As System.Windows.Forms.GroupBox
    Friend GridContextMenu, ItemGridMenu As System.Windows.Forms.ContextMenuStrip
    Friend ViewInventoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    ' The data, counters and filters the pieces use and none declares.
    Dim _database As New DataAccess3
    ''' <summary>
    ''' With As New in a multi-name Dim, VB creates a distinct DataSet for each name, so these five
    ''' sets never share tables.
    ''' </summary>
    Dim _listData, _lotData, _statusData, _detailData, _headerData As New DataSet
    ''' <summary>
    ''' No table is created for this field, so it is Nothing until assigned.
    ''' </summary>
    Dim _schemaTable As DataTable
    ''' <summary>
    ''' All twelve counters are Integer and start at 0.
    ''' </summary>
    Dim _countFirst, _countSecond, _countThird, _countFourth, _countFifth, _resultCount1, _resultCount2, _resultCount3, _rowState, _bindingOrder, _reportCount, _reportIdCount As Integer
    ''' <summary>
    ''' Starts False by default.
    ''' </summary>
    Dim _gridConfigured As Boolean
    ''' <summary>
    ''' These strings start as Nothing, the same as the string fields above.
    ''' </summary>
    Dim _costCenterMode, _groupFilter, _itemFilter, _reportText, _reportQuery As String

    ''' <summary>
    ''' Each step depends on the one before it. InitializeComponent comes first, and the alias
    ''' assignments come last so that they read MainGridView after the earlier calls have run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The form passes itself, so the call works on this form instance rather than on a new
        ' one.
        CreateDeclaredControls(Me)
        ' Each of these four fields gets its own new DataAccess3. Any object assigned to them
        ' before this point is replaced, and none of them is shared with _dataAccess or _database.
        dbCmd = New DataAccess3
        sc = New DataAccess3
        _db = New DataAccess3
        cn2 = New DataAccess3
        ' This copies the reference, not the view. If MainGridView is later set to another view,
        ' _gridView and _headerView still point to the one assigned here.
        _gridView = MainGridView
        _headerView = MainGridView
    End Sub

    ''' <summary>
    ''' The debugger treats this method as non-user code, so stepping goes past it by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' AndAlso short-circuits, so the container is touched only when e is True. When e is
        ' False, for example during finalization, other managed objects are left alone.
        If e AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, whatever e is, so the base Form always completes its own disposal
        ' after the container is handled.
        MyBase.Dispose(e)
    End Sub
End Class

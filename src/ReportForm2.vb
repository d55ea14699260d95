' A Windows Forms report screen that keeps many DataSet fields, a DataAccess3 instance and a large
' set of labels, text boxes, combo boxes, buttons and grids. The constructor runs in a fixed
' order: it registers the Load handler, gives every DataSet field a value from CreateDataSet,
' creates the data access object, sets the starting mode and flags, calls BuildLayout, and only
' then attaches the click, key, grid and selection handlers. Form-level key handling depends on
' KeyPreview, so the Ctrl-save handler sees keystrokes no matter which child control has focus.
' Dispose releases the component container before handing off to the base form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ReportForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is released in Dispose only when it is not Nothing, so the form also shuts down cleanly
    ''' if it was never assigned.
    ''' </summary>
    Private _componentContainer As System.ComponentModel.IContainer
    Private _ordersData As DataSet
    Private _customersData As DataSet
    Private _detailData As DataSet
    Private _detailsData As DataSet
    Private _historyData As DataSet
    Private _pricesData As DataSet
    Private _summaryData As DataSet
    Private _filterData As DataSet
    Private _lookupData As DataSet
    ''' <summary>
    ''' One instance is created per form in the constructor and lives as long as the form does.
    ''' </summary>
    Private _dataAccess As DataAccess3
    Private _query As String
    Private _mode As Integer
    Private _decimalEntered As Boolean
    Private _groupData As DataSet
    Private _exportData As DataSet
    Private _salesData As DataSet
    Private _cacheData As DataSet
    Private _gridLoaded As Boolean
    Private _reportTitle As String
    Private _entryDate As DateTime
    Private _columnsConfigured As Boolean
    Private _accessLevel As Integer
    Friend _searchButton As System.Windows.Forms.Button
    Friend ActionButton As System.Windows.Forms.Button
    Friend _countLabel As System.Windows.Forms.Label
    Friend _criteriaGroup As System.Windows.Forms.GroupBox
    Friend _startDateLabel As System.Windows.Forms.Label
    Friend _endDateLabel As System.Windows.Forms.Label
    Friend _startDatePicker As System.Windows.Forms.DateTimePicker
    Friend _endDatePicker As System.Windows.Forms.DateTimePicker
    Friend AmountLabel As System.Windows.Forms.Label
    Friend ListGrid As System.Windows.Forms.DataGridView
    Friend DeleteButton As System.Windows.Forms.Button
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend AddButton As System.Windows.Forms.Button
    Friend CancelButton As System.Windows.Forms.Button
    Friend DeleteButton2 As System.Windows.Forms.Button
    Friend BalanceTextBox As System.Windows.Forms.TextBox
    Friend _codeLabel As System.Windows.Forms.Label
    Friend AddressTextBox As System.Windows.Forms.TextBox
    Friend _descriptionLabel As System.Windows.Forms.Label
    Friend PhoneTextBox As System.Windows.Forms.TextBox
    Friend EmailTextBox As System.Windows.Forms.TextBox
    Friend RemarkLabel As System.Windows.Forms.Label
    Friend DetailsGroup As System.Windows.Forms.GroupBox
    Friend _amountLabel As System.Windows.Forms.Label
    Friend _quantityLabel As System.Windows.Forms.Label
    Friend CodeTextBox2 As System.Windows.Forms.TextBox
    Friend _dueDateLabel As System.Windows.Forms.Label
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend TypeComboBox As System.Windows.Forms.ComboBox
    Friend NotesTextBox As System.Windows.Forms.TextBox
    Friend _remarksLabel As System.Windows.Forms.Label
    Friend CancelButton2 As System.Windows.Forms.Button
    Friend CurrentLabel As System.Windows.Forms.Label
    Friend _itemNameLabel As System.Windows.Forms.Label
    Friend QuantityLabel As System.Windows.Forms.Label
    Friend UnitLabel As System.Windows.Forms.Label
    Friend CityTextBox As System.Windows.Forms.TextBox
    Friend _itemNameLabel2 As System.Windows.Forms.Label
    Friend CodeTextBox3 As System.Windows.Forms.TextBox
    Friend _itemQuantityLabel2 As System.Windows.Forms.Label
    Friend CountryTextBox As System.Windows.Forms.TextBox
    Friend _itemPriceLabel2 As System.Windows.Forms.Label
    Friend RegionTextBox As System.Windows.Forms.TextBox
    Friend _itemTotalLabel As System.Windows.Forms.Label
    Friend DiscountTextBox As System.Windows.Forms.TextBox
    Friend _itemRemarksLabel As System.Windows.Forms.Label
    Friend DetailGrid As System.Windows.Forms.DataGridView
    Friend _itemUnitLabel As System.Windows.Forms.Label
    Friend CategoryComboBox As System.Windows.Forms.ComboBox
    Friend _itemTypeLabel As System.Windows.Forms.Label
    Friend FilterComboBox As System.Windows.Forms.ComboBox
    Friend _historyDateLabel As System.Windows.Forms.Label
    Friend DetailLabel As System.Windows.Forms.Label
    Friend _historyUserLabel As System.Windows.Forms.Label
    Friend ItemGrid As System.Windows.Forms.DataGridView
    Friend _historyRefLabel As System.Windows.Forms.Label
    Friend _historyRefTextBox As System.Windows.Forms.TextBox
    Friend CodeLabel As System.Windows.Forms.Label
    Friend ReportComboBox As System.Windows.Forms.ComboBox
    Friend _historyNoteLabel As System.Windows.Forms.Label
    Friend _codeTextBox As System.Windows.Forms.TextBox
    Friend NoteLabel As System.Windows.Forms.Label
    Friend _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _copyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _deleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _resultsIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsCodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsAmountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsQuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsStatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsRemarksColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsOwnerColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsRegionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsCategoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsReferenceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsNoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _resultsSelectColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend _itemsCodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _itemsNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _itemsQuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _itemsPriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _itemsTotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _itemsUnitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _itemsTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _itemsRemarksColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _historyDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _historyTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _historyNoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _detailsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _detailsLabel As System.Windows.Forms.Label
    Friend _detailsTextBox As System.Windows.Forms.TextBox
    Friend _detailsRemarksLabel As System.Windows.Forms.Label
    Friend _detailsRemarksTextBox As System.Windows.Forms.TextBox
    Friend StatusLabel As System.Windows.Forms.Label

    Public Sub New()
        ' This is registered first, but ReportForm2_Load runs only when the form is first shown,
        ' so by then every field below has already been set.
        AddLoadHandler(Me, New EventHandler(AddressOf ReportForm2_Load))
        ' Each DataSet field gets the result of its own CreateDataSet call, so the fields are
        ' never Nothing once the constructor returns.
        _ordersData = CreateDataSet()
        _customersData = CreateDataSet()
        _detailData = CreateDataSet()
        _detailsData = CreateDataSet()
        _historyData = CreateDataSet()
        _pricesData = CreateDataSet()
        _summaryData = CreateDataSet()
        _filterData = CreateDataSet()
        _lookupData = CreateDataSet()
        _dataAccess = New DataAccess3()
        ' This starts at -1, not the 0 an Integer field would hold by default, so code that reads
        ' it can tell that no mode has been chosen yet.
        _mode = -1
        _decimalEntered = False
        _groupData = CreateDataSet()
        _exportData = CreateDataSet()
        _salesData = CreateDataSet()
        _cacheData = CreateDataSet()
        _gridLoaded = False
        _columnsConfigured = False
        ' Every AddHandler below reads a control field, and AddHandler on a field that is still
        ' Nothing throws NullReferenceException. These lines therefore depend on BuildLayout
        ' having assigned those controls, and this call must stay above them.
        BuildLayout()
        ' The handlers, on the controls they name; Simpan is the save button and Cancel resets.
        AddHandler AddButton.Click, AddressOf AddButton_Click
        AddHandler DeleteButton.Click, AddressOf DeleteButton_Click
        ' The buttons are routed by what they do, not by their names: DeleteButton2 runs
        ' SaveButton_Click and CancelButton2 runs ResetButton_Click. Renaming a button here
        ' changes which action it triggers.
        AddHandler DeleteButton2.Click, AddressOf SaveButton_Click
        AddHandler CancelButton2.Click, AddressOf ResetButton_Click
        ' ItemGrid gets both a cell-click and a key-down handler, so a row can be acted on with
        ' the mouse or the keyboard.
        AddHandler ItemGrid.CellClick, AddressOf OnItemGridCellClick
        AddHandler ItemGrid.KeyDown, AddressOf OnItemGridKeyDown
        AddHandler DetailGrid.CellClick, AddressOf OnDetailCellClick
        AddHandler TypeComboBox.SelectedIndexChanged, AddressOf OnTypeComboChanged
        AddHandler CategoryComboBox.SelectedIndexChanged, AddressOf OnCategoryChanged
        ' The lambda passes only the sender, which is the DatePicker itself, to UpdateDate and
        ' discards the event args.
        AddHandler DatePicker.ValueChanged, Sub(picker, args) UpdateDate(picker)
        ' With KeyPreview on, the form receives KeyDown before the focused control does. Without
        ' it, OnCtrlSaveKeyDown would miss keys pressed while a grid or text box has focus.
        KeyPreview = True
        AddHandler KeyDown, AddressOf OnCtrlSaveKeyDown
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose runs even if disposing the container throws.
        Try
            ' e is the disposing flag. Managed components are released only when it is True,
            ' meaning Dispose was called explicitly. When it is False, during finalization, they
            ' are left alone because they may already have been finalized.
            If e AndAlso _componentContainer IsNot Nothing Then
                DisposeObject(_componentContainer)
            End If
        Finally
            ' The base form releases its own window handle and child controls here, in both the
            ' explicit and the finalizer path.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class

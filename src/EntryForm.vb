' Declares the fields of a Windows Forms entry screen that mixes standard WinForms controls with
' DevExpress grids and lookup editors. Construction runs in a fixed order. First the base Form is
' built, then the field initializers create the empty DataSets and the DataAccess3 instance, then
' InitializeComponent runs, and last CreateDeclaredControls receives the form itself. The numeric
' and string working fields are class-level, so every method of the class reads and writes the
' same values. Disposal releases the components container before handing control to the base Form.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EntryForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Created empty during construction, so code that reads it before any fill finds a DataSet
    ''' with no tables rather than Nothing.
    ''' </summary>
    Dim ds As DataSet = New DataSet
    ''' <summary>
    ''' One DataAccess3 instance exists per form, and it already exists when InitializeComponent
    ''' runs, because VB runs field initializers right after MyBase.New.
    ''' </summary>
    Dim _database As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' Has no initializer, so it holds Nothing. VB's = comparison with "" treats it as empty, but
    ''' calling a String instance method on it before assignment throws NullReferenceException.
    ''' </summary>
    Dim REPID As String
    ''' <summary>
    ''' Starts at -1 instead of the Integer default of 0, so a test against 0 or any non-negative
    ''' value fails until code assigns it.
    ''' </summary>
    Dim _editMode As Integer = -1
    Dim _currentPage As Integer
    ''' <summary>
    ''' The explicit False matches the Boolean default, so removing the initializer would not change
    ''' behaviour.
    ''' </summary>
    Dim _decimalEntered As Boolean = False
    ''' <summary>
    ''' Each DataSet field gets its own instance, so filling or clearing one never affects another.
    ''' </summary>
    Dim DSGrid As DataSet = New DataSet
    Dim _resultDataSet As DataSet = New DataSet
    Dim _customerDataSet As DataSet = New DataSet
    Dim STGrid As DataSet = New DataSet
    Dim VCGrid As DataSet = New DataSet
    Dim _summaryDataSet As DataSet = New DataSet


    ''' <summary>
    ''' Integer fields without initializers start at 0, so they can be used as row or column indexes
    ''' before assignment without an exception from the field itself.
    ''' </summary>
    Dim _codeColumnIndex As Integer
    Dim _currentId As Integer
    Dim ssize As Integer
    Dim stotalpage As Integer
    Dim _lookupDataSet As DataSet = New DataSet
    Dim _exportDataSet As DataSet = New DataSet
    ''' <summary>
    ''' Color is a structure, so while unassigned this equals Color.Empty rather than any visible
    ''' color.
    ''' </summary>
    Dim _highlightColor As System.Drawing.Color
    ''' <summary>
    ''' Starts as Nothing, like REPID, so a null check or VB string comparison is needed before
    ''' String methods are called on it.
    ''' </summary>
    Dim _formulaText As String
    Dim _tempDataSet As DataSet = New DataSet
    ''' <summary>
    ''' Public and uninitialized, it is Nothing until assigned, and code outside the class can
    ''' replace the table reference at any time.
    ''' </summary>
    Public _resultTable As DataTable

    ''' <summary>
    ''' Unlike REPID, these two start as "" rather than Nothing, so String instance methods work on
    ''' them before any assignment.
    ''' </summary>
    Dim C_Code As String = ""
    Dim ProjCode As String = ""
    ''' <summary>
    ''' These Double working values start at 0. Double division by zero does not throw: for example
    ''' 5 / 0.0 gives Infinity and 0 / 0.0 gives NaN, and either result then flows into any later
    ''' arithmetic.
    ''' </summary>
    Dim exprate As Double = 0
    Dim stockexprate As Double = 0
    Dim lidr As Double = 0
    Dim Paymentr As Double = 0
    Dim Pricer As Double = 0
    Dim taxr As Double = 0
    Dim Amt1 As Double = 0
    Dim Amt1_s As Double = 0
    ''' <summary>
    ''' A quantity of 0 makes any product with it 0. For example, qtyr 0 times Pricer 12.5 gives 0
    ''' for a line amount.
    ''' </summary>
    Dim qtyr As Double = 0
    Dim disc As Double = 0


    ''' <summary>
    ''' Order matters here. CreateDeclaredControls runs after InitializeComponent, so it sees the
    ''' form with its designer state already applied, and it receives Me as its argument.
    ''' </summary>
    Public Sub New()
        ' Must be the first statement of the constructor. The field initializers above execute
        ' immediately after it and before InitializeComponent.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        CreateDeclaredControls(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Try/Finally guarantees that MyBase.Dispose runs even if disposing the components
        ' container throws.
        Try
            ' e is True for an explicit Dispose call and False for a finalizer call, so the
            ' container is released only on the explicit path. AndAlso skips the call when no
            ' container was created.
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on, so the base Form performs its own cleanup for the same
            ' disposal path.
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared Friend without WithEvents. Other classes in the assembly can
    ''' reach them directly, but Handles clauses cannot bind to them, so their events need
    ''' AddHandler.
    ''' </summary>
    Friend Label15 As System.Windows.Forms.Label
    Friend TransactionDT As System.Windows.Forms.DateTimePicker
    Friend DateFrom As System.Windows.Forms.DateTimePicker
    Friend Label2 As System.Windows.Forms.Label
    Friend _addButton As System.Windows.Forms.Button
    Friend Exit2btn As System.Windows.Forms.Button
    Friend SaveDatabtn As System.Windows.Forms.Button
    Friend TransactionDatabtn As System.Windows.Forms.Button
    Friend TransactionEditbtn As System.Windows.Forms.Button
    Friend TransactionFirstbtn As System.Windows.Forms.Button
    Friend TransactionLastbtn As System.Windows.Forms.Button
    Friend ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend InvoiceslistC As System.Windows.Forms.ComboBox
    Friend DateToC As System.Windows.Forms.DateTimePicker
    Friend EditI_RB As System.Windows.Forms.Button
    Friend _customerLabel As System.Windows.Forms.Label
    Friend _remarksBox As System.Windows.Forms.TextBox
    Friend Label30 As System.Windows.Forms.Label
    Friend Label31 As System.Windows.Forms.Label
    Friend _amountBox As System.Windows.Forms.TextBox
    Friend _editMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend Label37 As System.Windows.Forms.Label
    Friend _addressTextBox As System.Windows.Forms.TextBox
    Friend _phoneLabel As System.Windows.Forms.Label
    Friend _datePicker As System.Windows.Forms.DateTimePicker
    Friend StockCodetxt As System.Windows.Forms.TextBox
    Friend _emailLabel As System.Windows.Forms.Label
    Friend _detailsGroup As System.Windows.Forms.GroupBox
    Friend AddNewI_RB As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A DevExpress GridControl displays data through its main view, so the GridView declared next
    ''' is what renders rows and raises row and cell events.
    ''' </summary>
    Friend I_RBGridControl As DevExpress.XtraGrid.GridControl
    Friend _mainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend Label26 As System.Windows.Forms.Label
    Friend PriceTXT As System.Windows.Forms.TextBox
    Friend DTXT As System.Windows.Forms.Label
    Friend _priceBox As System.Windows.Forms.TextBox
    Friend _descriptionBox As System.Windows.Forms.TextBox
    Friend _discountLabel As System.Windows.Forms.Label
    Friend _nameBox As System.Windows.Forms.TextBox
    Friend Label29 As System.Windows.Forms.Label
    Friend _categoryLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' LookUpEdit fields show a display value but store a separate edit value, so code that reads
    ''' the selection must use the value member rather than the visible text.
    ''' </summary>
    Friend _categoryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _unitLookup As DevExpress.XtraEditors.LookUpEdit
    Friend _regionLabel As System.Windows.Forms.Label
    Friend _copyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _pasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _branchLabel As System.Windows.Forms.Label
    Friend _branchLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _ownerLabel As System.Windows.Forms.Label
    Friend _mainTabControl As System.Windows.Forms.TabControl
    Friend _listTab As System.Windows.Forms.TabPage
    Friend _searchTabLabel As System.Windows.Forms.Label
    Friend _detailTab As System.Windows.Forms.TabPage
    Friend _openButton As System.Windows.Forms.Button
    Friend _periodLabel As System.Windows.Forms.Label
    Friend _typeLabel As System.Windows.Forms.Label
    Friend _codeFilterLabel As System.Windows.Forms.Label
    Friend _keywordLabel As System.Windows.Forms.Label
    Friend _fromCombo As System.Windows.Forms.ComboBox
    Friend _descriptionBox2 As System.Windows.Forms.TextBox
    Friend _fromDatePicker As System.Windows.Forms.DateTimePicker
    Friend CostCenterC As System.Windows.Forms.ComboBox
    Friend _codeTextBox As System.Windows.Forms.TextBox
    Friend _sortLabel As System.Windows.Forms.Label
    Friend _detailTab2 As System.Windows.Forms.TabPage
    Friend _saveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _cancelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend RBGridControl As DevExpress.XtraGrid.GridControl
    Friend RBGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' These GridColumn fields are column objects. A column shows data only when its FieldName
    ''' matches a column name in the data source bound to its grid.
    ''' </summary>
    Friend RBID As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBLID As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBQTY As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBDiscount As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBDetail As DevExpress.XtraGrid.Columns.GridColumn
    Friend _taxColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBTax As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBInvoice As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBdate As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBwh As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBBnk As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend _lineTotalColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBVatAcid As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBCurrencyRate As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBProjectID As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBCostC As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBQty_Stock As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBCurrencyC As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBFromcur As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBTransferP As DevExpress.XtraGrid.Columns.GridColumn
    Friend _referenceColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend _receivedColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBVatC As DevExpress.XtraGrid.Columns.GridColumn
    Friend RBTransferC As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' GridColumn1 through GridColumn7 are declared separately, so adding or reordering them
    ''' changes nothing at runtime unless the view's Columns collection is also changed.
    ''' </summary>
    Friend GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend stockC As DevExpress.XtraEditors.LookUpEdit
    Friend LID As DevExpress.XtraGrid.Columns.GridColumn
    Friend Price As DevExpress.XtraGrid.Columns.GridColumn
    Friend Detail As DevExpress.XtraGrid.Columns.GridColumn
    Friend _typeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend deleteItemsbtn As System.Windows.Forms.ToolStripMenuItem
    Friend SaveItembtn As System.Windows.Forms.Button
    Friend lblRefNo As System.Windows.Forms.Label
    Friend txtRefNo As System.Windows.Forms.TextBox
    Friend lbl_Refno As System.Windows.Forms.Label
    Friend Refnotxt_txt As System.Windows.Forms.TextBox
    Friend Label1 As System.Windows.Forms.Label
    Friend Label9 As System.Windows.Forms.Label
    Friend Label33 As System.Windows.Forms.Label
    Friend TypeC As System.Windows.Forms.TextBox
    Friend _volumeBox As System.Windows.Forms.TextBox
    Friend Label41 As System.Windows.Forms.Label
    Friend _customerLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend qty As DevExpress.XtraGrid.Columns.GridColumn
    Friend _qtyColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend _detailLineTotalColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend _detailDeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _detailCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend vendorC As DevExpress.XtraEditors.LookUpEdit
    Friend CurrencyC As DevExpress.XtraEditors.LookUpEdit
    Friend _supplierLabel As System.Windows.Forms.Label
    Friend _detailSaveButton As System.Windows.Forms.Button
    Friend DeleteItemRBbtn As System.Windows.Forms.ToolStripMenuItem
    Friend Transaction1btn As System.Windows.Forms.Button
    Friend _dueDateLabel As System.Windows.Forms.Label
    Friend DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend _noteLabel As System.Windows.Forms.Label
    Friend ProjectNoTB As System.Windows.Forms.TextBox
    Friend Label42 As System.Windows.Forms.Label
    Friend GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' In each comma-separated declaration every listed name gets the type after As, so all eight
    ''' names here are Labels.
    ''' </summary>
    Friend _accountLabel, _balanceLabel, _currencyLabel, _currencyLabel2, _dateLabel, _discountCaptionLabel, _findLabel, _inLabel As System.Windows.Forms.Label
    Friend _monthLabel, _nameCaptionLabel, _periodCaptionLabel, _qtyDiffLabel, _qtyLabel, _rangeLabel, _statusLabel As System.Windows.Forms.Label
    Friend _applyButton, _clearButton, _exitButton, _findButton, _generateButton As System.Windows.Forms.Button
    Friend _balanceBox, _codeBox, _discountAmountBox, _notesBox, _statusBox As System.Windows.Forms.TextBox
    Friend _contractMenuItem, _layoutMenuItem, _qcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _deliveryDatePicker, _endDatePicker, _monthPicker, _startDatePicker As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The detail columns are listed in text order (1, 10, 11 and so on), not numeric order.
    ''' Declaration order has no effect on the column order shown in a grid.
    ''' </summary>
    Friend _detailColumn1, _detailColumn10, _detailColumn11, _detailColumn12, _detailColumn13, _detailColumn14, _detailColumn15, _detailColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend _detailColumn17, _detailColumn18, _detailColumn19, _detailColumn2, _detailColumn20, _detailColumn21, _detailColumn22, _detailColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend _detailColumn24, _detailColumn25, _detailColumn26, _detailColumn27, _detailColumn28, _detailColumn29, _detailColumn3, _detailColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Friend _detailColumn31, _detailColumn32, _detailColumn33, _detailColumn34, _detailColumn35, _detailColumn4, _detailColumn5, _detailColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend _detailColumn7, _detailColumn8, _detailColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Two ContextMenuStrip fields are declared here alongside ContextMenuStrip1 and
    ''' ContextMenuStrip2. A strip appears only on a control whose ContextMenuStrip property points
    ''' to it.
    ''' </summary>
    Friend _detailContextMenu, _mainGridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _fromUnitLookUp, _toUnitLookUp As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' These ComboBox fields have no initializers, so they are Nothing until a control instance is
    ''' assigned to them.
    ''' </summary>
    Friend _toCombo, _yearCombo As System.Windows.Forms.ComboBox

#End Region
End Class

' Declares the fields and controls of a Windows Forms form: one DataAccess3 object, many DataSets
' built by CreateDataSet, flags, counters and cached values, plus WinForms and DevExpress grid,
' tab and date-edit controls. Visual Basic runs field initializers before the rest of the
' constructor body, so every DataSet and the DataAccess3 instance already exist when
' InitializeComponent runs. Construction then calls InitializeComponent and
' CreateDeclaredControls, in that order. Dispose releases the component container only on explicit
' disposal, and always hands off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RecordEditorForm2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A new DataAccess3 is created for each form instance by this initializer, so every method of
    ''' the class that uses _dataGateway works through the same object.
    ''' </summary>
    Private _dataGateway As DataAccess3 = New DataAccess3
    Private _sqlText As String
    ''' <summary>
    ''' Starts at -1, unlike the other Integer fields here such as _lookupId and _exportCount, which
    ''' take the default of 0.
    ''' </summary>
    Private _editMode As Integer = -1
    ''' <summary>
    ''' Each DataSet field gets its own CreateDataSet call. None of them refer to the same instance
    ''' unless code later assigns one field to another.
    ''' </summary>
    Private _masterData As DataSet = CreateDataSet()
    Private _columnsConfigured As Boolean = False
    Private _lookupId As Integer
    Private _customerSet As DataSet = CreateDataSet()
    Private _orderSet As DataSet = CreateDataSet()
    Private _dataSet As DataSet = CreateDataSet()
    Private _isExporting As Boolean = False
    Private _exportCount As Integer
    Private _currentValue As String
    ''' <summary>
    ''' Has no initializer, so it holds Date.MinValue until something assigns it.
    ''' </summary>
    Private _lastSearchDate As Date
    Private _categorySet As DataSet = CreateDataSet()
    Private _lineData As DataSet = CreateDataSet()
    Private _loadedPages As DataSet = CreateDataSet()
    Private _invoiceSet As DataSet = CreateDataSet()
    Private _paymentSet As DataSet = CreateDataSet()
    Private _resultSet As DataSet = CreateDataSet()
    Private _isLoaded As Boolean = False
    Private _lookupDataSet As DataSet = CreateDataSet()
    ''' <summary>
    ''' _detailTable and _gridTable have no initializer, so they stay Nothing until assigned, unlike
    ''' the DataSet fields around them.
    ''' </summary>
    Private _detailTable As DataTable
    Private _gridTable As DataTable
    Private _auditSet As DataSet = CreateDataSet()

    ''' <summary>
    ''' None of these controls is declared WithEvents. Their events can therefore be wired only with
    ''' AddHandler, not with Handles clauses.
    ''' </summary>
    Friend DetailsGroup As System.Windows.Forms.GroupBox
    Friend TitleLabel As System.Windows.Forms.Label
    Friend _endDateLabel As System.Windows.Forms.Label
    Friend CodeLabel As System.Windows.Forms.Label
    Friend ActionCombo As System.Windows.Forms.ComboBox
    Friend _categoryLabel As System.Windows.Forms.Label
    Friend _regionLabel As System.Windows.Forms.Label
    Friend _dateLabel As System.Windows.Forms.Label
    Friend _typeLabel As System.Windows.Forms.Label
    Friend SortCombo As System.Windows.Forms.ComboBox
    Friend _nameLabel As System.Windows.Forms.Label
    Friend NameBox As System.Windows.Forms.TextBox
    Friend _productLabel As System.Windows.Forms.Label
    Friend _orderLabel As System.Windows.Forms.Label
    Friend UnitLabel As System.Windows.Forms.Label
    Friend _quantityLabel As System.Windows.Forms.Label
    Friend AddressBox As System.Windows.Forms.TextBox
    Friend _weightLabel As System.Windows.Forms.Label
    Friend WeightTextBox As System.Windows.Forms.TextBox
    Friend EmailBox As System.Windows.Forms.TextBox
    Friend NotesBox As System.Windows.Forms.TextBox
    Friend _amountLabel As System.Windows.Forms.Label
    Friend PriceTextBox As System.Windows.Forms.TextBox
    Friend _priceLabel As System.Windows.Forms.Label
    Friend QuantityTextBox As System.Windows.Forms.TextBox
    Friend DescriptionBox As System.Windows.Forms.TextBox
    Friend _firstHintLabel As System.Windows.Forms.Label
    Friend _notesLabel As System.Windows.Forms.Label
    Friend _referenceLabel As System.Windows.Forms.Label
    Friend _codeLabel As System.Windows.Forms.Label
    Friend _datePicker As System.Windows.Forms.DateTimePicker
    Friend ActionCombo2 As System.Windows.Forms.ComboBox
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend _sortLabel As System.Windows.Forms.Label
    Friend CategoryCombo As System.Windows.Forms.ComboBox
    Friend CloseButton As System.Windows.Forms.Button
    Friend DeleteButton As System.Windows.Forms.Button
    Friend CancelButton As System.Windows.Forms.Button
    Friend PrintButton As System.Windows.Forms.Button
    Friend EditButton As System.Windows.Forms.Button
    Friend AddButton As System.Windows.Forms.Button
    Friend _pageLabel As System.Windows.Forms.Label
    Friend _countLabel As System.Windows.Forms.Label
    Friend _helpButton As System.Windows.Forms.Button
    Friend StatusLabel As System.Windows.Forms.Label
    Friend AmountLabel As System.Windows.Forms.Label
    Friend _statusBarLabel As System.Windows.Forms.Label
    Friend RecordGrid As DevExpress.XtraGrid.GridControl
    Friend MainGrid As DevExpress.XtraGrid.Views.Grid.GridView
    Friend DetailTabs As DevExpress.XtraTab.XtraTabControl
    Friend ListPage As DevExpress.XtraTab.XtraTabPage
    Friend PrimaryGrid As DevExpress.XtraGrid.GridControl
    Friend ListGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend EditPage As DevExpress.XtraTab.XtraTabPage
    Friend SecondaryGrid As DevExpress.XtraGrid.GridControl
    Friend DetailGrid As DevExpress.XtraGrid.Views.Grid.GridView
    Friend StartDate As DevExpress.XtraEditors.DateEdit
    Friend EndDate As DevExpress.XtraEditors.DateEdit
    Friend _applyButton As System.Windows.Forms.Button
    Friend _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _editMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _rangeLabel As System.Windows.Forms.Label
    Friend FilterCombo As System.Windows.Forms.ComboBox
    Friend _limitLabel As System.Windows.Forms.Label
    Friend _limitTextBox As System.Windows.Forms.TextBox
    Friend _sourceLabel As System.Windows.Forms.Label
    Friend _summaryContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _summaryCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _detailContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _detailCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _detailExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    ' The controls the Designer creates under these names, and the boxes the code uses that no one declares.
    Friend DeliveryModeLabel, MobileLabel, PartNoLabel, PhoneLabel, RegNoLabel, RemarksLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' In a declaration that lists several names, every name takes the trailing type. All five of
    ''' these are therefore TextBox fields, and each starts as Nothing.
    ''' </summary>
    Friend MobileBox, RegNoBox, TotalBox, ExtraInputBox, ExtraOptionBox As System.Windows.Forms.TextBox
    Friend _deleteMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Sub New()
        InitializeComponent()
        ' Runs only after InitializeComponent has returned and receives the form itself. Whatever
        ' it does to the form's fields or controls therefore happens after the designer setup and
        ' is not overwritten by it.
        CreateDeclaredControls(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' A true argument means an explicit Dispose call, not finalization, and only then are
            ' the managed components released. The Nothing check covers a form where no component
            ' container was ever assigned.
            If e AndAlso _components IsNot Nothing Then
                DisposeObject(_components)
            End If
        Finally
            ' Called with the same flag, so the base Form does its own cleanup for both the
            ' explicit-dispose and finalizer paths.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class

' Declares the partial Windows Forms record-entry form. Its private state holds a data-access
' object, many DataSets, and mode and busy flags. It also declares Friend fields for the filter,
' detail, tab, grid, button and menu controls. Construction runs InitializeComponent and then
' CreateDeclaredControls on the same instance, so both finish before any caller gets the form.
' Dispose releases the component container before the base form tears down. Every DataSet field is
' created with the form and starts empty, so code can read them without a Nothing check until
' something replaces one.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RecordEntryForm2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each form instance builds its own DataAccess3 at field initialisation, before the
    ''' constructor body runs, so InitializeComponent and CreateDeclaredControls can already reach
    ''' it.
    ''' </summary>
    Private _database As New DataAccess3
    ''' <summary>
    ''' Stays Nothing until assigned, so code reading it before then must allow for a missing key.
    ''' </summary>
    Private _recordKey As String
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0, so a value that was never set can be told
    ''' apart from 0.
    ''' </summary>
    Private _editMode As Integer = -1
    ''' <summary>
    ''' Each of these DataSet fields gets its own empty instance, so filling one never touches
    ''' another.
    ''' </summary>
    Private _gridData As DataSet = New DataSet
    ''' <summary>
    ''' Starts False, so code that checks it sees the grid columns as not yet configured on a new
    ''' form.
    ''' </summary>
    Private _columnsConfigured As Boolean = False
    ''' <summary>
    ''' Left at the Integer default of 0, as is _pageNumber below, until some code assigns it.
    ''' </summary>
    Private _filterMode As Integer
    Private _secondaryData As DataSet = New DataSet
    Private _lookupData As DataSet = New DataSet
    Private _resultSet As DataSet = New DataSet
    Private _hasDecimalPoint As Boolean = False
    Private _pageNumber As Integer
    Private _currentMode As String
    ''' <summary>
    ''' Holds the default Date value until assigned, so it is not a real selection until something
    ''' sets it.
    ''' </summary>
    Private _selectedDate As Date
    Private _batchData As DataSet = New DataSet
    Private _detailData As DataSet = New DataSet
    Private _reportData As DataSet = New DataSet
    Private _auditData As DataSet = New DataSet
    Private _exportData As DataSet = New DataSet
    Private _cacheData As DataSet = New DataSet
    ''' <summary>
    ''' Starts False, so a new form does not count as busy.
    ''' </summary>
    Private _isBusy As Boolean = False
    Private _lookupResults As DataSet = New DataSet

    ''' <summary>
    ''' These Friend fields are visible across the assembly. None is declared WithEvents, so no
    ''' Handles clause can bind to them, and any event wiring must go through AddHandler.
    ''' </summary>
    Friend FilterGroup As System.Windows.Forms.GroupBox
    Friend FilterLabel As System.Windows.Forms.Label
    Friend StartLabel As System.Windows.Forms.Label
    Friend EndLabel As System.Windows.Forms.Label
    Friend StatusCombo As System.Windows.Forms.ComboBox
    Friend StatusLabel As System.Windows.Forms.Label
    Friend CodeLabel As System.Windows.Forms.Label
    Friend NameLabel As System.Windows.Forms.Label
    Friend CategoryCombo As System.Windows.Forms.Label
    Friend RegionCombo As System.Windows.Forms.ComboBox
    Friend RegionLabel As System.Windows.Forms.Label
    Friend TitleTextBox As System.Windows.Forms.TextBox
    Friend TitleLabel As System.Windows.Forms.Label
    Friend AuthorLabel As System.Windows.Forms.Label
    Friend DateLabel As System.Windows.Forms.Label
    Friend SizeLabel As System.Windows.Forms.Label
    Friend SizeTextBox As System.Windows.Forms.TextBox
    Friend NoteLabel As System.Windows.Forms.Label
    Friend NoteTextBox As System.Windows.Forms.TextBox
    Friend _referenceBox As System.Windows.Forms.TextBox
    Friend NameTextBox As System.Windows.Forms.TextBox
    Friend PriceLabel As System.Windows.Forms.Label
    Friend _quantityBox As System.Windows.Forms.TextBox
    Friend QtyLabel As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend TotalTextBox As System.Windows.Forms.TextBox
    Friend StockLabel As System.Windows.Forms.Label
    Friend CountLabel As System.Windows.Forms.Label
    Friend ToLabel As System.Windows.Forms.Label
    Friend FromLabel As System.Windows.Forms.Label
    Friend _datePicker As System.Windows.Forms.DateTimePicker
    Friend ModeCombo As System.Windows.Forms.ComboBox
    Friend SearchTextBox As System.Windows.Forms.TextBox
    Friend SearchLabel As System.Windows.Forms.Label
    Friend _periodCombo As System.Windows.Forms.ComboBox
    Friend MainTabs As System.Windows.Forms.TabControl
    Friend FirstTab As System.Windows.Forms.TabPage
    Friend SecondTab As System.Windows.Forms.TabPage
    Friend GridOne As System.Windows.Forms.DataGridView
    Friend GridTwo As System.Windows.Forms.DataGridView
    Friend GridThree As System.Windows.Forms.DataGridView
    Friend SaveButton As System.Windows.Forms.Button
    Friend AddButton As System.Windows.Forms.Button
    Friend RemoveButton As System.Windows.Forms.Button
    Friend RefreshButton As System.Windows.Forms.Button
    Friend CloseButton As System.Windows.Forms.Button
    Friend DetailGroup As System.Windows.Forms.GroupBox
    Friend DetailLabel As System.Windows.Forms.Label
    Friend DetailTextBox As System.Windows.Forms.TextBox
    Friend OwnerLabel As System.Windows.Forms.Label
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend ContactLabel As System.Windows.Forms.Label
    Friend ContactTextBox As System.Windows.Forms.TextBox
    Friend ZoneLabel As System.Windows.Forms.Label
    Friend CategoryComboBox As System.Windows.Forms.ComboBox
    Friend ApplyButton As System.Windows.Forms.Button
    Friend CountLabel2 As System.Windows.Forms.Label
    Friend RangeStartLabel As System.Windows.Forms.Label
    Friend RangeLabel As System.Windows.Forms.Label
    Friend EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend RangeEndPicker As System.Windows.Forms.DateTimePicker
    Friend ResetButton As System.Windows.Forms.Button
    Friend HintLabel As System.Windows.Forms.Label
    Friend WarningLabel As System.Windows.Forms.Label
    Friend InfoLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' GridColumn01 through GridColumn44 are 44 separate text-box column fields. Each must be added
    ''' to a grid's Columns collection before it shows.
    ''' </summary>
    Friend GridColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The context menu and its two items are plain fields. Attaching the menu to a grid is done by
    ''' setting that grid's ContextMenuStrip.
    ''' </summary>
    Friend GridMenu As System.Windows.Forms.ContextMenuStrip
    Friend GridMenuFirstItem As System.Windows.Forms.ToolStripMenuItem
    Friend GridMenuSecondItem As System.Windows.Forms.ToolStripMenuItem
    Friend ExtraDetailLabel As System.Windows.Forms.Label
    Friend ExtraDetailTextBox As System.Windows.Forms.TextBox
    Friend RemarkLabel As System.Windows.Forms.Label
    Friend RemarkTextBox As System.Windows.Forms.TextBox
    ' The controls the Designer creates under these names.
    Friend HiddenInfoLabel, HiddenCodeLabel, RangeToLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' In the statement above, the single As clause types all three names, so HiddenInfoLabel,
    ''' HiddenCodeLabel and RangeToLabel are all Labels. This TextBox needs its own declaration.
    ''' </summary>
    Friend HiddenCodeTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This is the only constructor shown, and it takes no arguments.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent on the same form instance. Swapping the two calls changes
        ' what state each one finds on the form when it runs.
        CreateDeclaredControls(Me)
    End Sub

    'The form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Try/Finally ensures the base form is disposed even if disposing the container
        ' throws.
        Try
            ' AndAlso short-circuits, so _components is only read on an explicit dispose. A form
            ' whose container was never created skips the call instead of failing on Nothing.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Always runs and passes the same flag on, so the base Form releases its own handle
            ' and child controls in both the explicit and the finalizer path.
            MyBase.Dispose(e)
        End Try
    End Sub

End Class

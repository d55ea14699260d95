' Holds the working state and control references of a Windows Forms window whose layout is built
' when the constructor calls InitializeComponent. The private fields before the control list are
' working state: DataSet objects created with the form, DataTable and Object slots that stay
' Nothing until assigned, Double running sums that start at zero, and a few counters and flags.
' The Friend fields are typed references to WinForms controls and to DevExpress grids, grid views,
' columns, lookup editors and repository items. On disposal the form releases its component
' container, then always hands off to the base Form's Dispose.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' _components is declared without New, so it stays Nothing unless something assigns it, which
    ''' is why Dispose checks it before releasing it.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields with New are built when the instance is created, after the base Form constructor and
    ''' before the constructor body, so these DataSets already exist when InitializeComponent runs
    ''' and need no Nothing check unless a field is later reassigned.
    ''' </summary>
    Private _mainDataSet As New DataSet
    ''' <summary>
    ''' One DataAccess3 object is created per form instance at the same point as the DataSets, and
    ''' every use through this field shares it unless the field is reassigned.
    ''' </summary>
    Private _dataAccess As New DataAccess3
    ''' <summary>
    ''' _commandText, _searchText and _reportTitle have no initializer and start as Nothing; Visual
    ''' Basic's = operator treats a Nothing String as equal to an empty one, but calling a member
    ''' such as Length or Trim on it throws NullReferenceException.
    ''' </summary>
    Private _commandText As String
    ''' <summary>
    ''' _editMode starts at -1 rather than the Integer default of 0, so a test against zero or any
    ''' non-negative number sees a distinct value until the field is first set.
    ''' </summary>
    Private _editMode As Integer = -1
    ''' <summary>
    ''' _rowCount, _pageNumber, _columnIndexA, _fromMonth, _fromDay, _toYear, RecordId and
    ''' _groupCode have no initializer, so each starts at 0.
    ''' </summary>
    Private _rowCount As Integer
    Private _pageNumber As Integer
    Private _searchText As String
    ''' <summary>
    ''' _decimalEntered is set to False explicitly, which matches the Boolean default;
    ''' _gridButtonClick and _check are set the same way.
    ''' </summary>
    Private _decimalEntered As Boolean = False
    ''' <summary>
    ''' A DataTable can belong to only one DataSet at a time, so moving a table between these
    ''' separate sets needs Copy or removal from the first set, otherwise Tables.Add throws
    ''' ArgumentException.
    ''' </summary>
    Private _filterDataSet As New DataSet
    Private _dataSet As New DataSet
    Private _exportDataSet As New DataSet
    Private _importDataSet As New DataSet
    Private _columnIndexA As Integer
    Private _fromMonth As Integer
    Private _fromDay As Integer
    Private _toYear As Integer
    Private RecordId As Integer
    Private _reportTitle As String
    Private _historyDataSet As New DataSet
    Private _detailDataSet As New DataSet
    Private _detailData As New DataSet
    Private _lookupData As New DataSet
    Private _auxDataSet1 As New DataSet
    Private _auxDataSet2 As New DataSet
    Private _auxDataSet3 As New DataSet
    Private _groupCode As Integer
    Private _resultDataSet As New DataSet
    Private _gridButtonClick As Boolean = False
    ''' <summary>
    ''' _selectedValue and _previousValue are typed Object, so each can hold a boxed value of any
    ''' type or Nothing, and both start as Nothing.
    ''' </summary>
    Private _selectedValue As Object
    Private _previousValue As Object
    ''' <summary>
    ''' _goodsTable, _laborTable, _codeTable and _reportingTimeTable are declared without New,
    ''' unlike the DataSet fields, so each is Nothing until assigned, and any member access before
    ''' that throws NullReferenceException.
    ''' </summary>
    Private _goodsTable As DataTable
    Private _laborTable As DataTable
    Private _codeTable As DataTable
    Private _reportingTimeTable As DataTable
    Private _check As Boolean = False
    ''' <summary>
    ''' _craneCode, _docType, _docWorker, _optionText and _searchOption start as an empty String
    ''' rather than Nothing, so string members can be called on them at once.
    ''' </summary>
    Private _craneCode As String = ""
    Private _docType As String = ""
    Private _docWorker As String = ""
    Private _optionText As String = ""
    Private _searchOption As String = ""
    ''' <summary>
    ''' _sum1 to _sum4 are Double accumulators starting at 0; Double addition of decimal amounts
    ''' carries binary rounding, for example 0.1 + 0.2 gives 0.30000000000000004, so a displayed
    ''' total shows that tail unless it is formatted or rounded.
    ''' </summary>
    Private _sum1 As Double = 0
    Private _sum2 As Double = 0
    Private _sum3 As Double = 0
    Private _sum4 As Double = 0

    ''' <summary>
    ''' GeneralSearchLookUp is the only control reference declared Private; the rest below are
    ''' Friend, so other code in the same assembly can reach them directly.
    ''' </summary>
    Private GeneralSearchLookUp As DevExpress.XtraEditors.SearchLookUpEdit
    ''' <summary>
    ''' Control fields from here on have no New, so each holds Nothing until assigned, and code that
    ''' touches one before the constructor's InitializeComponent call fails with
    ''' NullReferenceException.
    ''' </summary>
    Friend GroupBox1 As System.Windows.Forms.GroupBox
    Friend DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend Label1 As System.Windows.Forms.Label
    Friend Label2 As System.Windows.Forms.Label
    Friend BaseBox As System.Windows.Forms.TextBox
    Friend CodeLabel As System.Windows.Forms.Label
    Friend NameLabel As System.Windows.Forms.Label
    Friend Label3 As System.Windows.Forms.Label
    Friend EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend DueDatePicker As System.Windows.Forms.DateTimePicker
    Friend _codeTextBox As System.Windows.Forms.TextBox
    Friend Label4 As System.Windows.Forms.Label
    Friend EndDateLabel As System.Windows.Forms.Label
    Friend ReferenceLabel As System.Windows.Forms.Label
    Friend Label5 As System.Windows.Forms.Label
    Friend _totalLabel As System.Windows.Forms.Label
    Friend EditButton As System.Windows.Forms.Button
    Friend Button1 As System.Windows.Forms.Button
    Friend PrintButton As System.Windows.Forms.Button
    Friend SaveButton As System.Windows.Forms.Button
    Friend Button2 As System.Windows.Forms.Button
    Friend Button3 As System.Windows.Forms.Button
    Friend Button4 As System.Windows.Forms.Button
    Friend TextBox1 As System.Windows.Forms.TextBox
    Friend TitleLabel As System.Windows.Forms.Label
    Friend _endDatePicker As System.Windows.Forms.DateTimePicker
    Friend AmountLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A ContextMenuStrip opens only for a control whose ContextMenuStrip property points to it, or
    ''' when Show is called on it.
    ''' </summary>
    Friend GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend PhoneLabel As System.Windows.Forms.Label
    Friend Label6 As System.Windows.Forms.Label
    Friend BalanceTextBox As System.Windows.Forms.TextBox
    Friend Label7 As System.Windows.Forms.Label
    Friend TextBox2 As System.Windows.Forms.TextBox
    Friend Label8 As System.Windows.Forms.Label
    Friend BalanceBox As System.Windows.Forms.TextBox
    Friend BranchLabel As System.Windows.Forms.Label
    Friend TextBox3 As System.Windows.Forms.TextBox
    Friend Label9 As System.Windows.Forms.Label
    Friend LeftPanel As System.Windows.Forms.Panel
    Friend ComboBox1 As System.Windows.Forms.ComboBox
    Friend DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend BrowseButton As System.Windows.Forms.Button
    Friend OwnerLabel As System.Windows.Forms.Label
    Friend TextBox4 As System.Windows.Forms.TextBox
    Friend ModelLabel As System.Windows.Forms.Label
    Friend SerialLabel As System.Windows.Forms.Label
    Friend TextBox5 As System.Windows.Forms.TextBox
    Friend Label10 As System.Windows.Forms.Label
    Friend Panel1 As System.Windows.Forms.Panel
    Friend CategoryComboBox As System.Windows.Forms.ComboBox
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend AddItemButton As System.Windows.Forms.Button
    Friend QuantityLabel As System.Windows.Forms.Label
    Friend TextBox6 As System.Windows.Forms.TextBox
    Friend UnitLabel As System.Windows.Forms.Label
    Friend Label11 As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend CategoryLabel As System.Windows.Forms.Label
    Friend ComboBox2 As System.Windows.Forms.ComboBox
    Friend Label12 As System.Windows.Forms.Label
    Friend RemarkBox As System.Windows.Forms.TextBox
    Friend ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WeightLabel As System.Windows.Forms.Label
    Friend ExpiryDatePicker As System.Windows.Forms.DateTimePicker
    Friend ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend GrossLabel As System.Windows.Forms.Label
    Friend GrossBox As System.Windows.Forms.TextBox
    Friend TextBox7 As System.Windows.Forms.TextBox
    Friend NetLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A DevExpress GridControl displays its data through a view, so focused rows, selections and
    ''' cell values are read and written through GridView objects such as MainGridView rather than
    ''' through the GridControl itself.
    ''' </summary>
    Friend MainGrid As DevExpress.XtraGrid.GridControl
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend VolumeLabel As System.Windows.Forms.Label
    Friend VolumeCombo As System.Windows.Forms.ComboBox
    Friend VolumeBox As System.Windows.Forms.TextBox
    Friend WidthLabel As System.Windows.Forms.Label
    Friend TextBox8 As System.Windows.Forms.TextBox
    Friend HeightLabel As System.Windows.Forms.Label
    Friend TextBox9 As System.Windows.Forms.TextBox
    Friend Label13 As System.Windows.Forms.Label
    Friend TextBox10 As System.Windows.Forms.TextBox
    Friend Label14 As System.Windows.Forms.Label
    Friend ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend Label15 As System.Windows.Forms.Label
    Friend LookUpEdit1 As DevExpress.XtraEditors.LookUpEdit
    Friend Label16 As System.Windows.Forms.Label
    Friend TextBox11 As System.Windows.Forms.TextBox
    Friend Label17 As System.Windows.Forms.Label
    Friend Label18 As System.Windows.Forms.Label
    Friend TextBox12 As System.Windows.Forms.TextBox
    Friend ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend Label19 As System.Windows.Forms.Label
    Friend Button5 As System.Windows.Forms.Button
    Friend Label20 As System.Windows.Forms.Label
    Friend TextBox13 As System.Windows.Forms.TextBox
    Friend Label21 As System.Windows.Forms.Label
    Friend Label22 As System.Windows.Forms.Label
    Friend Label23 As System.Windows.Forms.Label
    Friend Button6 As System.Windows.Forms.Button
    Friend Panel2 As System.Windows.Forms.Panel
    Friend Label24 As System.Windows.Forms.Label
    Friend Button7 As System.Windows.Forms.Button
    Friend Label25 As System.Windows.Forms.Label
    Friend Label26 As System.Windows.Forms.Label
    Friend SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend LogMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' OpenFileDialog.ShowDialog returns DialogResult.OK only when the user confirms a file, and
    ''' FileName is meaningful only after that result.
    ''' </summary>
    Friend FileOpenDialog As System.Windows.Forms.OpenFileDialog
    Friend ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend LookUpEdit2 As DevExpress.XtraEditors.LookUpEdit
    Friend LookUpEdit3 As DevExpress.XtraEditors.LookUpEdit
    Friend _categoryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend RateLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend DateToLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend DateFromLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _groupLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend LookUpEdit4 As DevExpress.XtraEditors.LookUpEdit
    Friend ProjectLabel As System.Windows.Forms.Label
    Friend ProjectCombo As System.Windows.Forms.ComboBox
    Friend ScrollPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend MainSplitter As DevExpress.XtraEditors.SplitContainerControl
    Friend TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend RemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ProductGrid As DevExpress.XtraGrid.GridControl
    Friend ProductGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend SupplierGrid As DevExpress.XtraGrid.GridControl
    Friend LookupGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WarehouseGrid As DevExpress.XtraGrid.GridControl
    Friend _detailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ExtraBox As System.Windows.Forms.TextBox
    Friend ActiveCheck As System.Windows.Forms.CheckBox
    Friend LinesGrid As DevExpress.XtraGrid.GridControl
    Friend _itemGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A GridColumn binds to its data through FieldName, so renaming a column in the source table
    ''' must be matched there, or the grid column shows no values.
    ''' </summary>
    Friend LinesCodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend LinesColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LinesQtyColumn As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A RepositoryItemSearchLookUpEdit is an editor template that a grid column uses through its
    ''' ColumnEdit property; it shows a searchable dropdown grid, with ValueMember deciding what is
    ''' stored in the cell and DisplayMember deciding what is shown.
    ''' </summary>
    Friend LookupRepository As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend LookupRepositoryView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend LookupCodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupNameColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupPriceColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupUnitColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupBrandColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupNoteColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupDateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupOwnerColumn As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are shared templates, so one repository item assigned to several columns
    ''' gives them all the same editor settings, and changing it affects every column that uses it.
    ''' </summary>
    Friend AmountRepository As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend ItemColumn01 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn02 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn03 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn04 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn05 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn06 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn07 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn08 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn09 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ItemColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' RepositoryItemCheckEdit draws a cell as a check box, and its checked and unchecked values
    ''' must match the type stored in the bound column for the box to reflect the data.
    ''' </summary>
    Friend ItemCheckRepository As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend ItemCheckColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend FlagCheckRepository As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend TextRepository As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend FlagColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' GoodsRepository and LaborRepository each pair with their own dropdown view,
    ''' GoodsRepositoryView and LaborRepositoryView, whose columns decide what the dropdown lists.
    ''' </summary>
    Friend GoodsRepository As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend GoodsRepositoryView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend LaborRepository As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend LaborRepositoryView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ExportExcelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ExportLabel As System.Windows.Forms.Label
    Friend PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' RepositoryItemButtonEdit draws buttons inside a cell, and clicks on them raise the
    ''' repository item's ButtonClick event rather than the grid's own click events.
    ''' </summary>
    Friend ButtonRepository As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend LookUpEdit5 As DevExpress.XtraEditors.LookUpEdit
    Friend ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend Label27 As System.Windows.Forms.Label
    Friend GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend NotesLabel As System.Windows.Forms.Label
    Friend GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend RemoveButtonRepository As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend TextRepository2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend LookUpEdit6 As DevExpress.XtraEditors.LookUpEdit
    Friend ReasonLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' Field initializers have already run when this body starts, so the DataSets and the
    ''' DataAccess3 object exist, while the control fields stay Nothing until assigned; any code
    ''' that uses controls belongs after InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat this method as non-user code and step over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if releasing _components throws, so the
        ' base Form still frees its window handle.
        Try
            ' disposing is True for an explicit Dispose call and False when reached from a
            ' finalizer; the container is released only in the True case, and the Nothing check
            ' covers a form that never got a container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form make the same explicit-versus-finalizer
            ' distinction for its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' Declares a Windows Forms form that holds a large set of WinForms and DevExpress control fields,
' alongside eleven DataSet fields, a data-access object and a group of integer, string, object and
' flag fields for working state. Construction runs in a fixed order. Field initializers create the
' DataSets and the data-access object, then InitializeComponent runs, then the main grid view is
' stored under two more member names, and CreateDeclaredControls receives the finished form last.
' Dispose releases the component container, when there is one, before the base form's own cleanup
' runs.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DataEntryForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Component container that Dispose releases. It is checked for Nothing there, so a form whose
    ''' container was never set still disposes without error.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' All eleven DataSet fields in this class are created by their initializers. They already
    ''' exist, empty, when the constructor body starts, so code run from InitializeComponent onward
    ''' never meets Nothing in them.
    ''' </summary>
    Private _mainDataSet As New DataSet
    ''' <summary>
    ''' Each form instance builds its own data-access object during field initialization, before
    ''' InitializeComponent runs.
    ''' </summary>
    Private _dataAccess As New DataAccess3
    Private _commandText As String
    ''' <summary>
    ''' Starts at -1 instead of the Integer default of 0, so any read before the first assignment
    ''' sees -1.
    ''' </summary>
    Private _editMode As Integer = -1
    Private _lastIndex As Integer
    Private _decimalEntered As Boolean = False
    Private _sourceData As New DataSet
    Private _lookupData As New DataSet
    Private _itemsData As New DataSet
    ''' <summary>
    ''' These Integer fields have no initializer and start at 0. For example, _pageSize reads 0
    ''' until something assigns it.
    ''' </summary>
    Private _activeStatus As Integer
    Private _pageSize As Integer
    Private _rowCount As Integer
    Private _columnCount As Integer
    Private _lookupData2 As New DataSet
    ''' <summary>
    ''' String fields without an initializer, such as this one and _commandText, start as Nothing
    ''' rather than as a string.
    ''' </summary>
    Private _queryTemplate As String
    Private _filterData As New DataSet
    Private _extraData As New DataSet
    Private _categoriesData As New DataSet
    Private _historyData As New DataSet
    Private _pendingData As New DataSet
    Private _hasChanges As Boolean = False
    ''' <summary>
    ''' Typed as Object, so the current and previous values are handled late-bound. Value types
    ''' stored here are boxed, and both fields hold Nothing until set.
    ''' </summary>
    Private _currentItem As Object
    Private _previousItem As Object
    ''' <summary>
    ''' Unlike the DataSet fields, this table is not created here and stays Nothing until something
    ''' assigns it.
    ''' </summary>
    Private _activeTable As DataTable
    Private _matchedValue As String
    Private _hasPendingChange As Boolean = False
    Private _defaultsData As New DataSet
    Private _captionText As String = ""

    ''' <summary>
    ''' The only Private control field in the class. The Friend fields below can be reached from
    ''' anywhere in the same assembly, but this one only from inside DataEntryForm7.
    ''' </summary>
    Private ProductSearchLookUp As DevExpress.XtraEditors.SearchLookUpEdit
    Friend TitleLabel As System.Windows.Forms.Label
    Friend SubtitleLabel As System.Windows.Forms.Label
    Friend StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend SearchButton As System.Windows.Forms.Button
    Friend _editButton As System.Windows.Forms.Button
    Friend ExportButton As System.Windows.Forms.Button
    Friend DeleteButton As System.Windows.Forms.Button
    Friend AddButton As System.Windows.Forms.Button
    Friend _cancelButton As System.Windows.Forms.Button
    Friend CloseButton As System.Windows.Forms.Button
    Friend GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend MainGrid As DevExpress.XtraGrid.GridControl
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ResetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend ExpandMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend MainSplitContainer As DevExpress.XtraEditors.SplitContainerControl
    Friend DetailScrollPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend DetailsGroupBox As System.Windows.Forms.GroupBox
    Friend DetailGrid As DevExpress.XtraGrid.GridControl
    Friend DetailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend DetailColumnId As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailColumnName As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailColumnAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailLookUpRepository As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend LookupGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Thirty-three column fields of one type, LookupColumn1 through LookupColumn33. The numbers
    ''' are part of the names only, so code must refer to each field individually rather than by
    ''' index.
    ''' </summary>
    Friend LookupColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    Friend CaptionLabel1 As System.Windows.Forms.Label
    Friend CaptionLabel2 As System.Windows.Forms.Label
    Friend CaptionLabel3 As System.Windows.Forms.Label
    Friend CaptionLabel4 As System.Windows.Forms.Label
    Friend FirstSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend SecondSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend CustomerLookup As DevExpress.XtraEditors.LookUpEdit
    Friend ClassLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend RegionLookup As DevExpress.XtraEditors.LookUpEdit
    Friend _categoryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend BranchLookup As DevExpress.XtraEditors.LookUpEdit
    Friend FieldLabel1 As System.Windows.Forms.Label
    Friend FieldLabel2 As System.Windows.Forms.Label
    Friend FirstComboBox As System.Windows.Forms.ComboBox
    Friend FieldLabel3 As System.Windows.Forms.Label
    Friend KindComboBox As System.Windows.Forms.ComboBox
    Friend FieldLabel4 As System.Windows.Forms.Label
    Friend DateValuePicker As System.Windows.Forms.DateTimePicker
    Friend _titleLabel As System.Windows.Forms.Label
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend FieldLabel6 As System.Windows.Forms.Label
    Friend FieldLabel7 As System.Windows.Forms.Label
    Friend FieldLabel8 As System.Windows.Forms.Label
    Friend FilterPanel As System.Windows.Forms.Panel
    Friend StatusComboBox As System.Windows.Forms.ComboBox
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend FilterActionButton As System.Windows.Forms.Button
    Friend FieldLabel9 As System.Windows.Forms.Label
    Friend NoteTextBox As System.Windows.Forms.TextBox
    Friend FieldLabel10 As System.Windows.Forms.Label
    Friend FieldLabel11 As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend FieldLabel12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Repository items such as this one are editor settings that grid columns can share. One
    ''' instance can configure the editing of several columns.
    ''' </summary>
    Friend RepositoryItemTextEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend EditColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend EditColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend EditColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend EditColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend EditColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend EditColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend FirstCheckRepository As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend SecondCheckRepository As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend CheckColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend CheckColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend CheckColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend CheckColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend FirstSearchRepository As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend FirstSearchGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend SecondSearchRepository As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend SecondSearchGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend FirstDetailTextBox As System.Windows.Forms.TextBox
    Friend ItemTwoTextBox As System.Windows.Forms.TextBox
    Friend DiscountTextBox As System.Windows.Forms.TextBox
    Friend FourthDetailTextBox As System.Windows.Forms.TextBox
    Friend FifthDetailTextBox As System.Windows.Forms.TextBox
    Friend DetailLabel1 As System.Windows.Forms.Label
    Friend DetailLabel2 As System.Windows.Forms.Label
    Friend DetailLabel3 As System.Windows.Forms.Label
    Friend DetailLabel4 As System.Windows.Forms.Label
    Friend DetailLabel5 As System.Windows.Forms.Label
    Friend ItemSixTextBox As System.Windows.Forms.TextBox
    Friend SeventhDetailTextBox As System.Windows.Forms.TextBox
    Friend DetailLabel6 As System.Windows.Forms.Label
    Friend EighthDetailTextBox As System.Windows.Forms.TextBox
    Friend DetailLabel7 As System.Windows.Forms.Label
    Friend BalanceTextBox As System.Windows.Forms.TextBox
    Friend FirstActionButton As DevExpress.XtraEditors.SimpleButton
    Friend SecondActionButton As DevExpress.XtraEditors.SimpleButton
    Friend ThirdActionButton As DevExpress.XtraEditors.SimpleButton
    Friend ItemSevenTextBox As System.Windows.Forms.TextBox
    Friend DetailLabel8 As System.Windows.Forms.Label

    ''' <summary>
    ''' The constructor body depends on its order: designer setup, then publishing the grid view,
    ''' then building the declared controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The list view under the names the other parts of the code use.
        MasterGridView = MainGridView
        CaptionGridView = MainGridView
        ' Runs last and receives the form itself, so it sees MasterGridView and CaptionGridView
        ' already set.
        CreateDeclaredControls(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base form's cleanup still runs if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing True). On the
            ' finalizer path (disposing False) other managed objects may already be finalized, so
            ' they are left alone.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base call comes after the container is released, and the Finally block ensures
            ' it runs in every case.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.Math
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RecordEntryForm4
    Inherits System.Windows.Forms.Form

    'Windows Form Designer මගින් අවශ්‍යයි
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB runs field initializers before the constructor body, so every DataSet declared with New
    ''' here exists before InitializeComponent and before any event it wires can fire. They stay
    ''' non-Nothing unless code reassigns them.
    ''' </summary>
    Dim _dataSet As New Data.DataSet
    ''' <summary>
    ''' Each form instance gets its own SessionState from this initializer, so two open copies of
    ''' RecordEntryForm4 do not share one through this field.
    ''' </summary>
    Dim _sessionState As New SessionState
    ''' <summary>
    ''' With no initializer this String starts as Nothing, unlike the fields set to "" further down.
    ''' VB's = operator and Len treat Nothing as empty, so _sqlText = "" is True and Len(_sqlText)
    ''' is 0, but _sqlText.Length throws until a value is assigned.
    ''' </summary>
    Dim _sqlText As String
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0, so any test against the starting value
    ''' relies on this initializer.
    ''' </summary>
    Dim _mode As Integer = -1
    ''' <summary>
    ''' Integer fields without an initializer start at 0. For _rowIndex, 0 is also the first
    ''' position in a zero-based row collection, so the starting value cannot be told apart from a
    ''' real first row.
    ''' </summary>
    Dim _rowIndex As Integer
    ''' <summary>
    ''' _pageSize starts at 0. In VB, 10 \ _pageSize throws DivideByZeroException, while 10 /
    ''' _pageSize converts both sides to Double and gives Infinity, so the operator used decides how
    ''' a zero size fails.
    ''' </summary>
    Dim _pageSize As Integer
    ''' <summary>
    ''' Dim at class level declares a Private field, so _existingCount and the other Dim fields are
    ''' visible only inside RecordEntryForm4 and its partial parts.
    ''' </summary>
    Dim _existingCount As Integer
    ''' <summary>
    ''' The explicit False matches the Boolean default, so removing the initializer would not change
    ''' the starting value.
    ''' </summary>
    Dim _isLoading As Boolean = False
    ''' <summary>
    ''' A new DataSet holds no tables, so _lookupData.Tables(0) throws IndexOutOfRangeException
    ''' until a table is added or filled in. Check Tables.Count before indexing.
    ''' </summary>
    Dim _lookupData As New Data.DataSet
    Dim _sourceData As New Data.DataSet
    ''' <summary>
    ''' _districtDataSet, _areaDataSet, _cityDataSet and _regionDataSet are four separate objects,
    ''' so filling or clearing one leaves the other three unchanged.
    ''' </summary>
    Dim _districtDataSet As New Data.DataSet
    Dim _areaDataSet As New Data.DataSet
    Dim _cityDataSet As New Data.DataSet
    Dim _regionDataSet As New Data.DataSet
    ''' <summary>
    ''' _rowCount, _columnCount, _levelCount and _groupLevel start at 0, the same value an empty
    ''' result would produce.
    ''' </summary>
    Dim _rowCount As Integer
    Dim _columnCount As Integer
    Dim _levelCount As Integer
    Dim _groupLevel As Integer
    ''' <summary>
    ''' _codeLength starts at 0. text.Substring(0, 0) returns "", but text.Substring(0, 5) on "abc"
    ''' throws ArgumentOutOfRangeException, so the length must not exceed the string it is applied
    ''' to.
    ''' </summary>
    Dim _codeLength As Integer
    ''' <summary>
    ''' DataSet.Clear removes every row but keeps the tables and their columns, while Tables.Clear
    ''' drops the tables themselves. Refilling after each one needs different setup.
    ''' </summary>
    Dim _historyData As New Data.DataSet
    ''' <summary>
    ''' _lookupValue, _selectedText and _formulaText start as Nothing. The &amp; operator treats
    ''' Nothing as "", so "A" &amp; _lookupValue gives "A", but calling a String method on any of
    ''' them throws.
    ''' </summary>
    Dim _lookupValue As String
    Dim _selectedText As String
    Dim _formulaText As String
    Dim _reportData As New Data.DataSet
    Dim _exportData As New Data.DataSet
    Dim _importData As New Data.DataSet
    Dim _firstLookupData As New Data.DataSet
    Dim _secondLookupData As New Data.DataSet
    Dim _tempData As New Data.DataSet
    ''' <summary>
    ''' Field initializers run in the order they are declared, so _fourthLookupData is created
    ''' before _fifthLookupData, with the plain Integer fields in between needing no initialization.
    ''' </summary>
    Dim _fourthLookupData As New Data.DataSet
    ''' <summary>
    ''' _lastRow and _lastColumn both start at 0, which is also the first row and first column
    ''' position.
    ''' </summary>
    Dim _lastRow As Integer
    Dim _lastColumn As Integer
    Dim _fifthLookupData As New Data.DataSet
    ''' <summary>
    ''' _isDirty and _hasChanges, declared further down, are two independent flags. Setting one does
    ''' not change the other.
    ''' </summary>
    Dim _isDirty As Boolean = False
    ''' <summary>
    ''' Object fields start as Nothing until first assigned, and a cast or member call on them
    ''' before then fails.
    ''' </summary>
    Dim _lastKey As Object
    ''' <summary>
    ''' Assigning a value type such as an Integer to these Object fields stores a boxed copy. Is
    ''' compares references, so two separately boxed equal numbers are not Is each other.
    ''' </summary>
    Dim _lastValue As Object
    ''' <summary>
    ''' These DataTables are not created here and hold Nothing until something assigns them, so they
    ''' need a Nothing check before use.
    ''' </summary>
    Dim _itemTable As Data.DataTable
    ''' <summary>
    ''' _detailTable and _gridTable, like _itemTable, are declared without New. Assigning a table
    ''' from one of the DataSets makes the field refer to that same table, not a copy.
    ''' </summary>
    Dim _detailTable As Data.DataTable
    Dim _gridTable As Data.DataTable
    Dim _hasChanges As Boolean = False
    ''' <summary>
    ''' These start as empty strings, not Nothing, so String members such as Length can be called on
    ''' them before any assignment.
    ''' </summary>
    Dim _taxOption As String = ""
    Dim _rateType As String = ""
    Dim _certificateNumber As String = ""
    ''' <summary>
    ''' _codeFilter.Length is 0 from the start. String.IsNullOrEmpty returns True for both "" and
    ''' Nothing, so one test covers these fields and the Nothing-initialized strings above.
    ''' </summary>
    Dim _codeFilter As String = ""
    Dim _noteFilter As String = ""
    Dim _billingCode As String = ""
    ''' <summary>
    ''' Amounts are Double, so decimal fractions are not exact: 0.1 + 0.2 gives 0.30000000000000004,
    ''' not 0.3. Round before showing, comparing or saving a sum.
    ''' </summary>
    Dim _firstAmount As Double = 0
    ''' <summary>
    ''' With System.Math imported, Round can be called without a prefix. Its default mode rounds
    ''' halves to even, so Round(2.5) gives 2 and Round(3.5) gives 4. Pass
    ''' MidpointRounding.AwayFromZero for 3 and 4.
    ''' </summary>
    Dim _secondAmount As Double = 0
    ''' <summary>
    ''' Because _discount is a Double, Round(2.675, 2) gives 2.67, not 2.68, since 2.675 is stored
    ''' as a value just below it.
    ''' </summary>
    Dim _discount As Double = 0
    ''' <summary>
    ''' _totalAmount starts at 0 and keeps whatever it was last assigned.
    ''' </summary>
    Dim _totalAmount As Double = 0

    ''' <summary>
    ''' _selectedId starts at 0, so an id of 0 is indistinguishable from "nothing selected" unless
    ''' another value marks that state.
    ''' </summary>
    Dim _selectedId As Integer

    ''' <summary>
    ''' SearchLookup is Private while the other controls are Friend, so other code in the assembly
    ''' can reach those controls but not this one.
    ''' </summary>
    Private SearchLookup As DevExpress.XtraEditors.SearchLookUpEdit
    ''' <summary>
    ''' These control fields are declared without WithEvents, so a Handles clause cannot name them.
    ''' Their events have to be attached with AddHandler.
    ''' </summary>
    Friend FromDateLabel As System.Windows.Forms.Label
    Friend ToDateLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value starts at the current date and time and keeps the time of day. Use
    ''' Value.Date when comparing FromDatePicker and ToDatePicker as a day range, or the end day may
    ''' exclude records later that day.
    ''' </summary>
    Friend FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend LookupLabel As System.Windows.Forms.Label
    Friend CommandButton01 As System.Windows.Forms.Button
    Friend CommandButton02 As System.Windows.Forms.Button
    Friend CommandButton03 As System.Windows.Forms.Button
    Friend CommandButton04 As System.Windows.Forms.Button
    Friend CommandButton05 As System.Windows.Forms.Button
    Friend CommandButton06 As System.Windows.Forms.Button
    Friend CommandButton07 As System.Windows.Forms.Button
    Friend GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend ContextItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend ContextItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend ContextItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend ContextItem04 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The GridControl displays data through its views. Row handles from MainGridView change with
    ''' sorting, grouping and filtering, so use GetDataRow or GetDataSourceRowIndex with a handle
    ''' rather than treating it as a DataTable row index.
    ''' </summary>
    Friend MainGrid As DevExpress.XtraGrid.GridControl
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ContextItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend ContextItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend ContextItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend ContextItem08 As System.Windows.Forms.ToolStripMenuItem
    Friend ContextItem09 As System.Windows.Forms.ToolStripMenuItem
    Friend BrowseButton As System.Windows.Forms.Button
    Friend ReloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend SortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ContextItem10 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Read FileName only after ShowDialog returns DialogResult.OK, because a cancelled dialog
    ''' leaves FileName as it was.
    ''' </summary>
    Friend FileDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while no entry is chosen, so check before
    ''' casting the item.
    ''' </summary>
    Friend StatusCombo As System.Windows.Forms.ComboBox
    Friend StatusLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox's Text is "" when empty, never Nothing.
    ''' </summary>
    Friend NoteBox As System.Windows.Forms.TextBox
    Friend NoteLabel As System.Windows.Forms.Label
    Friend MainSplitter As DevExpress.XtraEditors.SplitContainerControl
    Friend ScrollPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend FilterGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A GridColumn shows data only when its FieldName matches a column name in the grid's data
    ''' source. A name that matches nothing leaves the column empty without an error.
    ''' </summary>
    Friend ReportColumn01 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn02 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn03 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' DetailGridView and _detailGridView further down are two distinct fields. The leading
    ''' underscore alone separates them.
    ''' </summary>
    Friend DetailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ReportColumn04 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn05 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn06 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn07 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn08 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn09 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn36 As DevExpress.XtraGrid.Columns.GridColumn
    Friend Caption01 As System.Windows.Forms.Label
    Friend Caption02 As System.Windows.Forms.Label
    Friend Caption03 As System.Windows.Forms.Label
    Friend Caption04 As System.Windows.Forms.Label
    Friend Caption05 As System.Windows.Forms.Label
    Friend Caption06 As System.Windows.Forms.Label
    Friend DetailGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' EditValue is an Object holding the key from the ValueMember field of the selected row. It
    ''' can be Nothing or DBNull when nothing is chosen, so test for both before converting it.
    ''' </summary>
    Friend AccountLookup As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' Val("1,234.50") returns 1, because Val stops at the first character it cannot read and
    ''' ignores culture. CDbl("") throws InvalidCastException. Double.TryParse handles both cases
    ''' without an exception.
    ''' </summary>
    Friend BaseAmountBox As System.Windows.Forms.TextBox
    Friend InputBox02 As System.Windows.Forms.TextBox
    Friend InputBox03 As System.Windows.Forms.TextBox
    Friend Caption07 As System.Windows.Forms.Label
    Friend DiscountBox As System.Windows.Forms.TextBox
    Friend GrossBox As System.Windows.Forms.TextBox
    Friend InputBox06 As System.Windows.Forms.TextBox
    Friend DepthBox As System.Windows.Forms.TextBox
    Friend InputBox08 As System.Windows.Forms.TextBox
    Friend Caption08 As System.Windows.Forms.Label
    Friend Caption09 As System.Windows.Forms.Label
    Friend Caption10 As System.Windows.Forms.Label
    Friend ProductLookup As DevExpress.XtraEditors.LookUpEdit
    Friend ClassLookup As DevExpress.XtraEditors.LookUpEdit
    Friend CategoryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend ColorLookup As DevExpress.XtraEditors.LookUpEdit
    Friend SelectionLookup06 As DevExpress.XtraEditors.LookUpEdit
    Friend SelectionLookup07 As DevExpress.XtraEditors.LookUpEdit
    Friend SelectionLookup08 As DevExpress.XtraEditors.LookUpEdit
    Friend Caption11 As System.Windows.Forms.Label
    Friend Caption12 As System.Windows.Forms.Label
    Friend Caption13 As System.Windows.Forms.Label
    Friend Caption14 As System.Windows.Forms.Label
    Friend InputBox09 As System.Windows.Forms.TextBox
    Friend Caption15 As System.Windows.Forms.Label
    Friend SelectionLookup09 As DevExpress.XtraEditors.LookUpEdit
    Friend Caption16 As System.Windows.Forms.Label
    Friend Caption17 As System.Windows.Forms.Label
    Friend ChoiceBox01 As System.Windows.Forms.ComboBox
    Friend Caption18 As System.Windows.Forms.Label
    Friend InputBox10 As System.Windows.Forms.TextBox
    Friend InputBox11 As System.Windows.Forms.TextBox
    Friend Caption19 As System.Windows.Forms.Label
    Friend Caption20 As System.Windows.Forms.Label
    Friend Caption21 As System.Windows.Forms.Label
    Friend DatePicker01 As System.Windows.Forms.DateTimePicker
    Friend DatePicker02 As System.Windows.Forms.DateTimePicker
    Friend Caption22 As System.Windows.Forms.Label
    Friend DatePicker03 As System.Windows.Forms.DateTimePicker
    Friend Caption23 As System.Windows.Forms.Label
    Friend DatePicker04 As System.Windows.Forms.DateTimePicker
    Friend Caption24 As System.Windows.Forms.Label
    Friend DatePicker05 As System.Windows.Forms.DateTimePicker
    Friend Caption25 As System.Windows.Forms.Label
    Friend DatePicker06 As System.Windows.Forms.DateTimePicker
    Friend Caption26 As System.Windows.Forms.Label
    Friend InputBox12 As System.Windows.Forms.TextBox
    Friend Caption27 As System.Windows.Forms.Label
    Friend InputBox13 As System.Windows.Forms.TextBox
    Friend Caption28 As System.Windows.Forms.Label
    Friend Caption29 As System.Windows.Forms.Label
    Friend Caption30 As System.Windows.Forms.Label
    Friend Caption31 As System.Windows.Forms.Label
    Friend Caption32 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its underscore prefix, _orderDatePicker is a Friend control field like the others,
    ''' visible to the whole assembly.
    ''' </summary>
    Friend _orderDatePicker As System.Windows.Forms.DateTimePicker
    Friend AreaBox As System.Windows.Forms.TextBox
    Friend _idLabel As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend CodePrefixBox As System.Windows.Forms.TextBox
    Friend Caption34 As System.Windows.Forms.Label
    Friend InputBox17 As System.Windows.Forms.TextBox
    Friend DatePicker08 As System.Windows.Forms.DateTimePicker
    Friend Caption35 As System.Windows.Forms.Label
    Friend Caption36 As System.Windows.Forms.Label
    Friend InputBox18 As System.Windows.Forms.TextBox
    Friend Caption37 As System.Windows.Forms.Label
    Friend Caption38 As System.Windows.Forms.Label
    Friend InputBox19 As System.Windows.Forms.TextBox
    Friend AdjustmentBox As System.Windows.Forms.TextBox
    Friend Caption39 As System.Windows.Forms.Label
    Friend ExtraValueBox As System.Windows.Forms.TextBox
    Friend Caption40 As System.Windows.Forms.Label
    Friend Caption41 As System.Windows.Forms.Label
    Friend BaseValueBox As System.Windows.Forms.TextBox
    Friend Caption42 As System.Windows.Forms.Label
    Friend Caption43 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires when code sets Checked, not only on user clicks, so handlers also run
    ''' during programmatic setup.
    ''' </summary>
    Friend OptionCheck As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' SelectedIndexChanged also fires when code sets SelectedIndex, SelectedItem or the data
    ''' source, so filling ChoiceBox02 can run its handler.
    ''' </summary>
    Friend ChoiceBox02 As System.Windows.Forms.ComboBox
    Friend DatePicker09 As System.Windows.Forms.DateTimePicker
    Friend ActionButton01 As System.Windows.Forms.Button
    Friend Caption44 As System.Windows.Forms.Label
    Friend InputBox23 As System.Windows.Forms.TextBox
    Friend Caption45 As System.Windows.Forms.Label
    Friend Caption46 As System.Windows.Forms.Label
    Friend BalanceBox As System.Windows.Forms.TextBox
    Friend ChoiceBox03 As System.Windows.Forms.ComboBox
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend ActionButton02 As System.Windows.Forms.Button
    Friend Caption47 As System.Windows.Forms.Label
    Friend InputBox25 As System.Windows.Forms.TextBox
    Friend Caption48 As System.Windows.Forms.Label
    Friend Caption49 As System.Windows.Forms.Label
    Friend AmountBox As System.Windows.Forms.TextBox
    Friend ListGroup As System.Windows.Forms.GroupBox
    Friend SecondGrid As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' This is the GridView field distinct from DetailGridView. Code must pick the one actually
    ''' attached to the intended grid.
    ''' </summary>
    Friend _detailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ActiveCheck As System.Windows.Forms.CheckBox
    Friend ReportColumn37 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn38 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn39 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn40 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn41 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn42 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn43 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn44 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn45 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridView01 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend GridView02 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' SelectedIndex on MainTabs is 0 for TabPage01 and 1 for TabPage02, in the order the pages sit
    ''' in its TabPages collection.
    ''' </summary>
    Friend MainTabs As System.Windows.Forms.TabControl
    Friend TabPage01 As System.Windows.Forms.TabPage
    Friend TabPage02 As System.Windows.Forms.TabPage
    Friend Caption50 As System.Windows.Forms.Label
    Friend ChoiceBox04 As System.Windows.Forms.ComboBox
    Friend Caption51 As System.Windows.Forms.Label
    Friend ChoiceBox05 As System.Windows.Forms.ComboBox
    Friend DatePicker11 As System.Windows.Forms.DateTimePicker
    Friend ActionButton03 As System.Windows.Forms.Button
    Friend Caption52 As System.Windows.Forms.Label
    Friend InputBox27 As System.Windows.Forms.TextBox
    Friend Caption53 As System.Windows.Forms.Label
    Friend Caption54 As System.Windows.Forms.Label
    Friend InputBox28 As System.Windows.Forms.TextBox
    Friend Caption55 As System.Windows.Forms.Label
    Friend InputBox29 As System.Windows.Forms.TextBox
    Friend Caption56 As System.Windows.Forms.Label
    Friend Caption57 As System.Windows.Forms.Label
    Friend MenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend MenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend MenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend ReportColumn46 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item is a template shared by every cell of the columns it is assigned to. In
    ''' ButtonClick the sender is the active in-place editor, so read the row from the view's
    ''' focused row rather than from RowButtonEdit.
    ''' </summary>
    Friend RowButtonEdit As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend SelectionLookup10 As DevExpress.XtraEditors.LookUpEdit
    Friend MenuItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend MenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend MenuItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend ReportColumn47 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn48 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn49 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn50 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn51 As DevExpress.XtraGrid.Columns.GridColumn
    Friend Caption58 As System.Windows.Forms.Label
    Friend Caption59 As System.Windows.Forms.Label
    Friend ReportColumn52 As DevExpress.XtraGrid.Columns.GridColumn
    Friend ReportColumn53 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridView03 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend SelectionLookup11 As DevExpress.XtraEditors.LookUpEdit
    Friend Caption60 As System.Windows.Forms.Label

    ''' <summary>
    ''' An explicit constructor must call InitializeComponent itself, because every control field
    ''' below stays Nothing until it runs. Field initializers have already run by this point.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method while Just My Code is on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the container throws, so the
        ' form's handle and child controls are still released.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched, so the container is only disposed on an explicit Dispose call. _components
            ' stays Nothing when the designer created no component that needs a container, hence
            ' the check.
            If disposing AndAlso _components IsNot Nothing Then
                ' Container.Dispose disposes each component added to it. Child controls are
                ' disposed separately by the base Dispose through the Controls collection.
                _components.Dispose()
            End If
        Finally
            ' The base Dispose runs last, after the container, and on both the explicit and the
            ' finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

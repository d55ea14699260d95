' This is the field declarations and constructor of a data-entry form. It holds three working
' DataSets plus a public ExportDataSet, a DataAccess3 instance, state flags, counters and filter
' strings, and the WinForms and DevExpress grid controls that the layout builds. The constructor
' runs in a fixed order. It first attaches a handler through AttachLoadHandler, creates the
' datasets and the data-access object, and sets the starting mode and flags. Only after
' InitializeComponent does it point four alias fields at layout controls, place the two code-built
' text boxes inside FilterGroup, and call CreateDeclaredControls. Dispose releases the component
' container only when disposing and always defers to Form.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing.Printing

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EntryForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing in this part assigns this container, so it can still be Nothing when Dispose runs,
    ''' which is why Dispose tests it before use.
    ''' </summary>
    Dim components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each of these datasets is created by CreateDataSet at the start of the constructor, so all
    ''' three exist before InitializeComponent runs.
    ''' </summary>
    Dim SearchDataSet, ResultDataSet, TempDataSet As DataSet
    Dim _dataAccess As DataAccess3
    Dim _sqlText As String
    ''' <summary>
    ''' The constructor sets this to -1 rather than leaving it at the Integer default of 0.
    ''' </summary>
    Dim _formMode As Integer
    Dim _isLoading As Boolean
    Dim _isEditing As Boolean
    Dim _isInitialized As Boolean
    Dim _ageFrom, _affectedRows, _affectedRowsFirst, _affectedRowsSecond As Integer
    Dim _selectedCode As String
    Dim _rowOffset, _totalCount, _columnCount, _visibleRows As Integer
    Dim _nameFilter, _codeFilter, _noteFilter As String
    ''' <summary>
    ''' This is the only Public field among these, so code outside the form can read or replace this
    ''' dataset; the constructor creates it just before InitializeComponent.
    ''' </summary>
    Public ExportDataSet As DataSet
    Dim _statusFilter As String
    Dim _amountOne, _amountTwo, _amountThree, _amountFour, _amountFive, _amountSix, _amountSeven As Integer

    ''' <summary>
    ''' These control fields are declared without New, so each one is Nothing until it is assigned;
    ''' the constructor reads them only after InitializeComponent.
    ''' </summary>
    Friend HeaderGroup As System.Windows.Forms.GroupBox
    Friend SearchLabel1 As System.Windows.Forms.Label
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend SearchLabel2 As System.Windows.Forms.Label
    Friend CodeTextBox2 As System.Windows.Forms.TextBox
    Friend CodeLabel As System.Windows.Forms.Label
    Friend DescriptionTextBox As System.Windows.Forms.TextBox
    Friend SearchLabel4 As System.Windows.Forms.Label
    Friend SearchLabel5 As System.Windows.Forms.Label
    Friend HeaderEndBox As System.Windows.Forms.TextBox
    Friend SearchLabel6 As System.Windows.Forms.Label
    Friend StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend SearchLabel7 As System.Windows.Forms.Label
    Friend SearchLabel8 As System.Windows.Forms.Label
    Friend DateFromPicker As System.Windows.Forms.DateTimePicker
    Friend NameTextBox As System.Windows.Forms.TextBox
    Friend SearchLabel9 As System.Windows.Forms.Label
    Friend SearchLabel10 As System.Windows.Forms.Label
    Friend DateToPicker As System.Windows.Forms.DateTimePicker
    Friend CountLabel As System.Windows.Forms.Label
    Friend HeaderRefBox As System.Windows.Forms.TextBox
    Friend HeaderExtraBox As System.Windows.Forms.TextBox
    Friend SearchLabel12 As System.Windows.Forms.Label
    Friend SearchLabel13 As System.Windows.Forms.Label
    Friend HeaderNotesBox As System.Windows.Forms.TextBox
    Friend SearchLabel14 As System.Windows.Forms.Label
    Friend CategoryComboBox As System.Windows.Forms.ComboBox
    Friend SearchLabel15 As System.Windows.Forms.Label
    Friend DetailsGroupBox As System.Windows.Forms.GroupBox
    Friend DetailsLabel1 As System.Windows.Forms.Label
    Friend AmountLabel As System.Windows.Forms.Label
    Friend DetailsTextBox1 As System.Windows.Forms.TextBox
    Friend ContactTextBox As System.Windows.Forms.TextBox
    Friend DetailsLabel3 As System.Windows.Forms.Label
    Friend DetailsTextBox3 As System.Windows.Forms.TextBox
    Friend DetailsTextBox4 As System.Windows.Forms.TextBox
    Friend DetailsLabel4 As System.Windows.Forms.Label
    Friend CityTextBox As System.Windows.Forms.TextBox
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend DetailsTextBox7 As System.Windows.Forms.TextBox
    Friend DetailsLabel5 As System.Windows.Forms.Label
    Friend DetailsLabel6 As System.Windows.Forms.Label
    Friend CountryTextBox As System.Windows.Forms.TextBox
    Friend DetailsTextBox9 As System.Windows.Forms.TextBox
    Friend DetailsLabel7 As System.Windows.Forms.Label
    Friend DetailsTextBox10 As System.Windows.Forms.TextBox
    Friend DetailsLabel8 As System.Windows.Forms.Label
    Friend DetailsTextBox11 As System.Windows.Forms.TextBox
    Friend DetailsTextBox12 As System.Windows.Forms.TextBox
    Friend DetailsLabel9 As System.Windows.Forms.Label
    Friend DetailsLabel10 As System.Windows.Forms.Label
    Friend DetailsTextBox13 As System.Windows.Forms.TextBox
    Friend BankTextBox As System.Windows.Forms.TextBox
    Friend DetailsTextBox15 As System.Windows.Forms.TextBox
    Friend DepthTextBox As System.Windows.Forms.TextBox
    Friend DetailsTextBox17 As System.Windows.Forms.TextBox
    Friend DetailsTextBox18 As System.Windows.Forms.TextBox
    Friend DetailsTextBox19 As System.Windows.Forms.TextBox
    Friend DetailsButton As System.Windows.Forms.Button
    Friend DetailsLabel11 As System.Windows.Forms.Label
    Friend DetailsLabel12 As System.Windows.Forms.Label
    Friend ActionButton1 As System.Windows.Forms.Button
    Friend ActionButton2 As System.Windows.Forms.Button
    Friend ActionButton3 As System.Windows.Forms.Button
    Friend ActionButton4 As System.Windows.Forms.Button
    Friend ActionButton5 As System.Windows.Forms.Button
    Friend ActionButton6 As System.Windows.Forms.Button
    Friend FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend FilterGroup As System.Windows.Forms.GroupBox
    Friend ResultsLabel1 As System.Windows.Forms.Label
    Friend ResultsLabel2 As System.Windows.Forms.Label
    Friend ResultsLabel3 As System.Windows.Forms.Label
    Friend ResultsLabel4 As System.Windows.Forms.Label
    Friend ResultsLabel5 As System.Windows.Forms.Label
    Friend ResultsGrid As System.Windows.Forms.DataGridView
    Friend ResultsLabel6 As System.Windows.Forms.Label
    Friend ResultsComboBox As System.Windows.Forms.ComboBox
    Friend ResultsLabel7 As System.Windows.Forms.Label
    Friend ResultsLabel8 As System.Windows.Forms.Label
    Friend ResultsLabel9 As System.Windows.Forms.Label
    Friend ResultsLabel10 As System.Windows.Forms.Label
    Friend FilterCodeBox As System.Windows.Forms.TextBox
    Friend ResultsButton As System.Windows.Forms.Button
    Friend FilterNameBox As System.Windows.Forms.TextBox
    Friend ResultsLabel11 As System.Windows.Forms.Label
    Friend FilterRefBox As System.Windows.Forms.TextBox
    Friend ResultsLabel12 As System.Windows.Forms.Label
    Friend FilterNotesBox As System.Windows.Forms.TextBox
    Friend ResultsLabel13 As System.Windows.Forms.Label
    Friend ResultsLabel14 As System.Windows.Forms.Label
    Friend GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend GridMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend GridMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend GridMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend ResultsTextBox5 As System.Windows.Forms.TextBox
    Friend ResultsLabel15 As System.Windows.Forms.Label
    Friend ResultsTextBox6 As System.Windows.Forms.TextBox
    Friend ResultsLabel16 As System.Windows.Forms.Label
    Friend ResultsTextBox7 As System.Windows.Forms.TextBox
    Friend ResultsLabel17 As System.Windows.Forms.Label
    Friend ResultsLabel18 As System.Windows.Forms.Label
    Friend ReferenceTextBox As System.Windows.Forms.TextBox
    Friend RemarkLabel As System.Windows.Forms.Label
    Friend ResultsLabel20 As System.Windows.Forms.Label
    Friend GridColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend GridColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend GridImageColumn As System.Windows.Forms.DataGridViewImageColumn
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
    Friend BalanceTextBox As System.Windows.Forms.TextBox
    Friend ExtraLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' GridControl and DetailGrid are DevExpress XtraGrid types, kept beside the standard
    ''' DataGridView ResultsGrid, so the form works with two different grid APIs.
    ''' </summary>
    Friend GridControl As DevExpress.XtraGrid.GridControl
    Friend DetailGrid As DevExpress.XtraGrid.Views.Grid.GridView
    Friend DetailTextBox As System.Windows.Forms.TextBox
    Friend FooterLabel3 As System.Windows.Forms.Label
    Friend FooterLabel4 As System.Windows.Forms.Label
    Friend FooterComboBox As System.Windows.Forms.ComboBox
    ' The controls the layout creates without a declaration, and the names the code gives some of them.
    Friend saveButton, deleteButton, printButton, ExitButton As System.Windows.Forms.Button
    ''' <summary>
    ''' VB names are case-insensitive, so this field collides with Form.CancelButton; Shadows hides
    ''' that base property inside this class, and assigning this field does not set the form's
    ''' CancelButton property.
    ''' </summary>
    Friend Shadows cancelButton As System.Windows.Forms.Button
    Friend keyBox, HeaderMemoBox As System.Windows.Forms.TextBox
    Friend HiddenLabel, PeriodLabel1, PeriodLabel2, DetailsLabel2, unitSymbol As System.Windows.Forms.Label
    Friend unitCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These alias fields are filled in the constructor from cancelButton, subtotal, unitCombo and
    ''' unitSymbol, so each refers to the same control object as its source, not to a copy; if a
    ''' source field is reassigned later, its alias keeps the earlier control.
    ''' </summary>
    Friend CancelEditButton As System.Windows.Forms.Button, SubtotalBox As System.Windows.Forms.TextBox, UnitComboBox As System.Windows.Forms.ComboBox, UnitSymbolLabel As System.Windows.Forms.Label
    ' The second share beside the first (DetailsTextBox17), and the minutes' voucher number, which no layout holds.
    Friend DiscountTotalBox As New System.Windows.Forms.TextBox With {.Location = New System.Drawing.Point(127, 72), .Size = New System.Drawing.Size(75, 21)}
    ''' <summary>
    ''' Field initializers run before the constructor body, so both boxes exist before
    ''' InitializeComponent. They share y = 72; the first spans x 127 to 202 and this one starts at
    ''' 272, leaving a 70-pixel gap. The coordinates apply inside FilterGroup once the constructor
    ''' adds the boxes there.
    ''' </summary>
    Friend VoucherNumberBox As New System.Windows.Forms.TextBox With {.Location = New System.Drawing.Point(272, 72), .Size = New System.Drawing.Size(75, 21)}
    Dim _minusEntered As Boolean

    Public Sub New()
        ' This call comes before InitializeComponent, so whatever AttachLoadHandler does with the
        ' form happens while the layout control fields are still unassigned.
        AttachLoadHandler(Me, New EventHandler(AddressOf OnDateValueChanged))
        SearchDataSet = CreateDataSet()
        ResultDataSet = CreateDataSet()
        TempDataSet = CreateDataSet()
        _dataAccess = New DataAccess3()
        ' -1 keeps the starting mode apart from the Integer default of 0; the three flags are set
        ' to False, which matches their default.
        _formMode = -1
        _isLoading = False
        _isEditing = False
        _isInitialized = False
        ExportDataSet = CreateDataSet()

        ' This call is required by the designer.
        InitializeComponent()
        ' This must follow InitializeComponent, because the source fields are Nothing before it;
        ' moved above, every alias would stay Nothing.
        CancelEditButton = cancelButton : SubtotalBox = subtotal : UnitComboBox = unitCombo : UnitSymbolLabel = unitSymbol
        ' FilterGroup is Nothing until InitializeComponent has run, so this line must stay below
        ' that call. AddRange parents both boxes to the group, which makes their Location values
        ' relative to it.
        FilterGroup.Controls.AddRange({DiscountTotalBox, VoucherNumberBox})
        ' This runs last, after the aliases are set and the two extra boxes sit in FilterGroup, so
        ' anything it does with the form sees that finished state.
        CreateDeclaredControls(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The flag is True only on an explicit Dispose call, so the container is disposed only
        ' then and only when it exists.
        If e AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the flag is, so Form still releases its own resources even
        ' when the container is Nothing.
        MyBase.Dispose(e)
    End Sub
End Class

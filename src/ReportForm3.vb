' Holds the state and setup of a Windows Forms report window: data sets, a result table, one
' DataAccess3 object, editing flags and many Friend control fields. Construction runs in a fixed
' order: the Designer's InitializeComponent first, then pointing the main grid fields at the
' Designer's list grid, then CreateDeclaredControls on the form itself. Disposal releases the
' component container only on an explicit dispose, and always passes control on to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ReportForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run when each form instance is constructed, before the body of New. Each
    ''' of these four fields calls CreateDataSet on its own, and all of them are set before
    ''' InitializeComponent runs.
    ''' </summary>
    Private _dataSetMain As DataSet = CreateDataSet()
    Private _lookupData As DataSet = CreateDataSet()
    Private _dataSetFilter As DataSet = CreateDataSet()
    Private _dataSetCache As DataSet = CreateDataSet()
    ''' <summary>
    ''' Each form instance creates its own DataAccess3 object here, so no instance is shared between
    ''' forms through this field.
    ''' </summary>
    Private _database As DataAccess3 = New DataAccess3()
    Private _sqlText As String
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0. The other integer state fields are left
    ''' at 0 until code assigns them.
    ''' </summary>
    Private _editMode As Integer = -1
    ''' <summary>
    ''' Explicitly False, which is the same as the Boolean default. _minusEntered further down
    ''' follows the same pattern.
    ''' </summary>
    Private _decimalEntered As Boolean = False
    Private _lastValue As String
    Private _isDirty As Boolean = False
    Private _currentId As Integer
    Private _codeValue As Integer
    Private _countValue As Integer
    Private _doneCount As Integer
    Private _searchText As String
    Private _matchCount As Integer
    ''' <summary>
    ''' Initialized by CreateDataTable at construction, in the same way as the data sets above.
    ''' </summary>
    Private _resultTable As DataTable = CreateDataTable()
    Private _fieldData As DataSet = CreateDataSet()
    Private _isEditing As Boolean = False
    Private _branchId As Integer
    Private _depotId As Integer
    Private _todayValue As Integer
    Private _selectedTime As Integer
    Private _dateRange As Integer
    Private _trainingMode As Integer

    ''' <summary>
    ''' These Friend fields can be reached from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend ShowButton As System.Windows.Forms.Button
    Friend FromLabel As System.Windows.Forms.Label
    Friend SearchTextBox As System.Windows.Forms.TextBox
    Friend ToLabel As System.Windows.Forms.Label
    Friend StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend ShowReportButton As System.Windows.Forms.Button
    Friend UpdateButton As System.Windows.Forms.Button
    Friend ExpandButton As System.Windows.Forms.Button
    Friend ResetButton As System.Windows.Forms.Button
    Friend CloseButton As System.Windows.Forms.Button
    Friend GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ClearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend FilterContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend DropFilterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ClearFilterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend UserLabel As System.Windows.Forms.Label
    Friend UserTextBox As System.Windows.Forms.TextBox
    Friend TypeLabel As System.Windows.Forms.Label
    Friend AmountLabel As System.Windows.Forms.Label
    Friend TicketLabel As System.Windows.Forms.Label
    Friend CustomerLabel As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend TicketTextBox As System.Windows.Forms.TextBox
    Friend VehicleLabel As System.Windows.Forms.Label
    Friend CustomerTextBox As System.Windows.Forms.TextBox
    Friend NoteLabel As System.Windows.Forms.Label
    Friend VehicleTextBox As System.Windows.Forms.TextBox
    Friend QuantityTextBox As System.Windows.Forms.TextBox
    Friend UnitLabel As System.Windows.Forms.Label
    Friend CategoryComboBox As System.Windows.Forms.ComboBox
    Friend MarginLabel As System.Windows.Forms.Label
    Friend ApplyButton As System.Windows.Forms.Button
    Friend TotalLabel As System.Windows.Forms.Label
    Friend CityLabel As System.Windows.Forms.Label
    Friend PhoneTextBox As System.Windows.Forms.TextBox
    Friend DiscountTextBox As System.Windows.Forms.TextBox
    Friend TaxTextBox As System.Windows.Forms.TextBox
    Friend RefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend RegionTextBox As System.Windows.Forms.TextBox
    Friend DriverLabel As System.Windows.Forms.Label
    Friend DriverLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend RouteLabel As System.Windows.Forms.Label
    Friend EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' New overwrites this field with ListGridControl after InitializeComponent, so whatever it
    ''' held before that assignment is replaced.
    ''' </summary>
    Friend MainGridControl As DevExpress.XtraGrid.GridControl
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ProductLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend DetailGridControl As DevExpress.XtraGrid.GridControl
    Friend DetailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend MarginTextBox As System.Windows.Forms.TextBox
    Friend FilterLabel As System.Windows.Forms.Label
    Friend NumberLabel As System.Windows.Forms.Label
    Friend ReasonLabel As System.Windows.Forms.Label
    Friend CommentLabel As System.Windows.Forms.Label
    Friend RequesterLabel As System.Windows.Forms.Label
    Friend StatusTextBox As System.Windows.Forms.TextBox
    Friend CodeLabel As System.Windows.Forms.Label
    Friend LocationLabel As System.Windows.Forms.Label
    Friend WidthLabel As System.Windows.Forms.Label
    Friend PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ZoneLabel As System.Windows.Forms.Label
    Friend ResultsGrid As DevExpress.XtraGrid.GridControl
    Friend LinesGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend LineGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend CustomerLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend AuthUserLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend VehicleLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend StatusComboBox As System.Windows.Forms.ComboBox
    Friend StockComboBox As System.Windows.Forms.ComboBox
    Friend ChargeTextBox1 As System.Windows.Forms.TextBox
    Friend ChargeTextBox2 As System.Windows.Forms.TextBox
    Friend ChargeTextBox3 As System.Windows.Forms.TextBox
    Friend ChargeTextBox4 As System.Windows.Forms.TextBox
    Friend TotalLoadTextBox As System.Windows.Forms.TextBox
    Friend TotalIdleTextBox As System.Windows.Forms.TextBox
    Friend TotalPriceTextBox As System.Windows.Forms.TextBox
    Friend SpecialWagonTextBox As System.Windows.Forms.TextBox
    Friend TariffTextBox As System.Windows.Forms.TextBox
    Friend ProvinceTextBox As System.Windows.Forms.TextBox
    Friend DistrictTextBox As System.Windows.Forms.TextBox
    Friend FeeTextBox As System.Windows.Forms.TextBox
    Friend PiecesTextBox As System.Windows.Forms.TextBox
    Friend StockTypeTextBox As System.Windows.Forms.TextBox
    Friend StockUnitTextBox As System.Windows.Forms.TextBox
    Friend ResultTextBox As System.Windows.Forms.TextBox
    Private _minusEntered As Boolean = False
    Private _serialId As Integer
    Private _returnCode As Integer
    Private _returnLine As Integer
    Private _returnQuantity As Integer

    ''' <summary>
    ''' The three steps must stay in this order, because the grid aliases read Designer fields that
    ''' InitializeComponent sets up.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The list grid of the Designer is the main grid that the code reads.
        MainGridControl = ListGridControl
        ' Points at the same view object as ListGridView, so changes made through either name
        ' affect one grid view.
        MainGridView = ListGridView
        ' Called last, after the aliases, so the main grid fields already refer to the Designer's
        ' grid when it runs.
        CreateDeclaredControls(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Try/Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' e is True for an explicit Dispose call and False when called from the finalizer. In
            ' the False case the component container is left untouched, and AndAlso means the
            ' Nothing check is only evaluated when disposing.
            If e AndAlso _components IsNot Nothing Then
                DisposeObject(_components)
            End If
        Finally
            ' Passes the same flag on so the base Form releases its own resources in the matching
            ' mode.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class

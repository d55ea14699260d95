' Defines a report form that builds its own controls at construction and keeps its report state in
' per-instance fields: many DataSet objects, a DataAccess3 object, and paging, filter, amount and
' flag values. Construction runs the base Form constructor and then InitializeComponent, which
' builds the controls and sets the caption.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Public Class ReportForm6

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MyBase.New runs first, then the field initializers below, then InitializeComponent, so all
    ''' DataSet fields exist before the controls are built.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    '========================================================================
    'Declarations
    '========================================================================
    Dim _dataSet As New DataSet
    ''' <summary>
    ''' Each form instance gets its own DataAccess3 object; instances do not share it.
    ''' </summary>
    Dim _command As New DataAccess3
    Dim _sqlText As String
    ''' <summary>
    ''' Starts at -1 so that no row counts as current, since valid row indexes start at 0.
    ''' </summary>
    Dim _currentRecordIndex As Integer = -1
    Dim _pendingRowIndex As Integer
    Dim _currentFilter As String
    Dim _pageIndex As Integer
    Dim _isLoaded As Boolean = False
    Dim _dataSetCustomers As New DataSet
    Dim _dataSetOrders As New DataSet
    Dim _dataSetLines As New DataSet
    Dim _dataSetTaxes As New DataSet
    Dim _dataSetPayments As New DataSet
    Dim _customerFilterData As New DataSet
    Dim _dataSetContacts As New DataSet
    Dim _dataSetCategories As New DataSet
    Dim _categoryFilterData As New DataSet
    Dim _dataSetLocations As New DataSet
    Dim _dataSetStatuses As New DataSet
    Dim _dataSetHistory As New DataSet
    Dim _pendingStatusCode As Integer
    Dim _columnCount As Integer
    Dim _pageSize As Integer
    Dim _retryCount As Integer
    Dim _monthFilterId As Integer
    Dim _dataSetExport As New DataSet
    Dim _searchText As String
    Dim _sourceName As String
    Dim _currentFormula As String
    Dim _dataSetFilters As New DataSet
    Dim _dataSetGroups As New DataSet
    Dim _accountData As New DataSet
    Dim _dataSetCache As New DataSet
    Dim _customerData As New DataSet
    Dim _dataSetScratch As New DataSet
    Dim _recordId As Integer
    Dim _categoryFilterId As Integer
    Dim _dataSetCurrent As New DataSet
    Dim _isDirty As Boolean = False
    Dim _lastValue As Object
    Dim _defaultValue As Object
    Dim _gridTable As DataTable
    Dim _detailGridTable As DataTable
    Dim _pageGridTable As DataTable
    Dim _isCalculating As Boolean = False
    ''' <summary>
    ''' These Double amounts all start at 0.
    ''' </summary>
    Dim _fixedAmountA As Double = 0
    Dim _fixedAmountB As Double = 0
    Dim _discountTotal As Double = 0
    Dim _fixedAmountD As Double = 0
    ''' <summary>
    ''' These strings start as empty strings, while _sqlText, _searchText and the other String
    ''' fields without an initializer start as Nothing.
    ''' </summary>
    Dim _dateFormat As String = ""
    Dim _currencyCode As String = ""
    Dim _reference As String = ""
    Dim _dataSetPending As New DataSet
    Dim _dataSetArchive As New DataSet
    Dim _selectedName As String
    ''' <summary>
    ''' Friend access lets other code in the same assembly reach these two controls.
    ''' </summary>
    Friend CountryCombo As System.Windows.Forms.ComboBox
    Friend CodeTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The view: no Designer creates the controls the form declares, so each is created under its
    ''' name and laid out in a scrolling panel.
    ''' </summary>
    Private Sub InitializeComponent()
        CreateDeclaredControls(Me)
        Text = "ReportForm6"
    End Sub
End Class

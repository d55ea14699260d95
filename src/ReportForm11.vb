' A Windows Forms window pairs a search and filter area of labels, text boxes and combo boxes with
' DevExpress tab pages, grids and date editors, plus a row of action buttons. On construction,
' field initializers create a DataAccess3 instance and a set of DataSet fields through
' CreateDataSet. The constructor then registers InitializeDatePicker through AddLoadHandler,
' builds controls with InitializeComponent and CreateDeclaredControls, and finally attaches each
' button's Click handler. Dispose releases the component container before the base form disposes
' itself.
Partial Public Class ReportForm11
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Created once per form instance during field initialization, which runs before any statement
    ''' in the constructor body.
    ''' </summary>
    Private _queryRunner As New DataAccess3
    Private _commandText As String
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0.
    ''' </summary>
    Private _currentState As Integer = -1
    ''' <summary>
    ''' This DataSet field and the others like it get their value from a CreateDataSet call while
    ''' the fields initialize, so they are set before InitializeComponent runs.
    ''' </summary>
    Private _resultData As DataSet = CreateDataSet()
    Private _columnsConfigured As Boolean = False
    Private _currentStatus As Integer
    Private _detailData As DataSet = CreateDataSet()
    Private _summaryData As DataSet = CreateDataSet()
    Private _lookupData As DataSet = CreateDataSet()
    Private _isDirty As Boolean = False
    Private _recordId As Integer
    Private _currentKey As String
    Private _lastRefreshed As DateTime
    Private _gridData As DataSet = CreateDataSet()
    Private _accountData As DataSet = CreateDataSet()
    Private _customerData As DataSet = CreateDataSet()
    Private _detailData2 As DataSet = CreateDataSet()
    Private _paymentData As DataSet = CreateDataSet()
    Private _statementData As DataSet = CreateDataSet()
    Private _isExporting As Boolean = False
    Private _exportData As DataSet = CreateDataSet()
    ''' <summary>
    ''' Neither this DataTable field nor the next one has an initializer, so both hold Nothing until
    ''' other code assigns them.
    ''' </summary>
    Private _gridTable As DataTable
    Private _gridTable2 As DataTable
    Private _cacheData As DataSet = CreateDataSet()

    Friend SearchGroup As System.Windows.Forms.GroupBox
    Friend TitleLabel As System.Windows.Forms.Label
    Friend _filterLabel2 As System.Windows.Forms.Label
    Friend NoteLabel As System.Windows.Forms.Label
    Friend FilterBox As System.Windows.Forms.ComboBox
    Friend NameLabel As System.Windows.Forms.Label
    Friend ResultLabel As System.Windows.Forms.Label
    Friend CountLabel As System.Windows.Forms.Label
    Friend _filterLabel7 As System.Windows.Forms.Label
    Friend CategoryCombo As System.Windows.Forms.ComboBox
    Friend _filterLabel8 As System.Windows.Forms.Label
    Friend CodeBox As System.Windows.Forms.TextBox
    Friend _filterLabel9 As System.Windows.Forms.Label
    Friend _filterLabel10 As System.Windows.Forms.Label
    Friend CaptionLabel As System.Windows.Forms.Label
    Friend _filterLabel12 As System.Windows.Forms.Label
    Friend DescriptionBox As System.Windows.Forms.TextBox
    Friend _filterLabel13 As System.Windows.Forms.Label
    Friend AddressBox As System.Windows.Forms.TextBox
    Friend ReferenceTextBox As System.Windows.Forms.TextBox
    Friend ContactBox As System.Windows.Forms.TextBox
    Friend _filterLabel14 As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend _filterLabel15 As System.Windows.Forms.Label
    Friend QuantityBox As System.Windows.Forms.TextBox
    Friend NotesBox As System.Windows.Forms.TextBox
    Friend _filterLabel16 As System.Windows.Forms.Label
    Friend _filterLabel17 As System.Windows.Forms.Label
    Friend _filterLabel18 As System.Windows.Forms.Label
    Friend _filterLabel19 As System.Windows.Forms.Label
    Friend EntryDatePicker As System.Windows.Forms.DateTimePicker
    Friend ModeCombo As System.Windows.Forms.ComboBox
    Friend KeyBox As System.Windows.Forms.TextBox
    Friend _searchLabel As System.Windows.Forms.Label
    Friend ItemCombo As System.Windows.Forms.ComboBox
    Friend CloseButton As System.Windows.Forms.Button
    Friend DeleteButton As System.Windows.Forms.Button
    Friend RefreshButton As System.Windows.Forms.Button
    Friend PrintButton As System.Windows.Forms.Button
    Friend SaveButton As System.Windows.Forms.Button
    Friend ClearButton As System.Windows.Forms.Button
    Friend _applyButton As System.Windows.Forms.Button
    Friend _totalLabel As System.Windows.Forms.Label
    Friend TotalLabel As System.Windows.Forms.Label
    Friend _statusLabel As System.Windows.Forms.Label
    Friend DetailTabs As DevExpress.XtraTab.XtraTabControl
    Friend ItemsTab As DevExpress.XtraTab.XtraTabPage
    Friend PrimaryGrid As DevExpress.XtraGrid.GridControl
    Friend ItemsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend HistoryTab As DevExpress.XtraTab.XtraTabPage
    Friend MainGrid As DevExpress.XtraGrid.GridControl
    Friend DetailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend RecordGrid As DevExpress.XtraGrid.GridControl
    Friend _summaryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend StartDate As DevExpress.XtraEditors.DateEdit
    Friend EndDate As DevExpress.XtraEditors.DateEdit
    Friend _fromLabel As System.Windows.Forms.Label
    Friend _toLabel As System.Windows.Forms.Label
    Friend _goButton As System.Windows.Forms.Button
    Friend RemarkLabel As System.Windows.Forms.Label
    Friend _rangeLabel2 As System.Windows.Forms.Label
    Friend FromBox As System.Windows.Forms.TextBox
    Friend _rangeLabel3 As System.Windows.Forms.Label
    Friend CodeBox2 As System.Windows.Forms.TextBox
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend _dateLabel As System.Windows.Forms.Label
    ' The controls the Designer creates and nothing declared, and those the code uses and nothing declared.
    Friend CustomerNameBox, NumberBox, RemainingBox, OrderRefBox As System.Windows.Forms.TextBox
    Friend DocumentDatePicker As System.Windows.Forms.DateTimePicker
    Friend ExitButton As System.Windows.Forms.Button
    Friend SearchTab, EntryTab As DevExpress.XtraTab.XtraTabPage
    Friend UntilLabel As System.Windows.Forms.Label

    Public Sub New()
        ' InitializeDatePicker is registered before InitializeComponent has created any control.
        AddLoadHandler(Me, AddressOf InitializeDatePicker)
        InitializeComponent()
        ' The AddHandler statements below read the button fields. Each button must therefore be
        ' non-Nothing once InitializeComponent and CreateDeclaredControls have run, or AddHandler
        ' throws a NullReferenceException.
        CreateDeclaredControls(Me)
        ' The buttons run the routines their captions name.
        AddHandler DeleteButton.Click, AddressOf ValidateAddAccess
        ' These handlers are attached with AddHandler rather than Handles clauses, so they exist
        ' only on instances built through this constructor.
        AddHandler RefreshButton.Click, AddressOf ValidateEditAccess
        AddHandler PrintButton.Click, AddressOf ValidateAndSave
        ' SaveButton is wired to DeleteSelected, and the other buttons in this block are likewise
        ' wired to routines with different names. A click runs the routine named on its line,
        ' whatever the button is called, so change behavior here.
        AddHandler SaveButton.Click, AddressOf DeleteSelected
        AddHandler CloseButton.Click, AddressOf OnResetClick
        AddHandler ExitButton.Click, AddressOf OnRefreshClick
        AddHandler _applyButton.Click, AddressOf OnCloseClick
    End Sub

    ''' <summary>
    ''' The debugger steps over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            ' e is True only on an explicit Dispose call. During finalization it is False and the
            ' managed container is left alone, because its members may already have been
            ' finalized.
            If e AndAlso _components IsNot Nothing Then
                DisposeComponent(_components)
            End If
        Finally
            ' Sitting in Finally, the base Form disposal runs even if disposing the container
            ' throws.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class

' Declares the fields of a record-entry window: one data-access object, a set of DataSets and
' flags for form state, and the controls the window shows. The constructor builds the designer
' layout, then calls CreateDeclaredControls on the form itself, and only then attaches
' ConfigureDatePicker to Load. That handler therefore runs when the form is first shown, after
' both setup calls have returned. Every DataSet field is created along with the form, so code
' using them starts from empty sets rather than Nothing. Dispose releases the designer component
' container before handing off to the base form.
Imports System.ComponentModel
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RecordEntryForm9
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' The form passes itself, so the call works on this instance's control fields, and it runs
        ' after InitializeComponent has finished.
        CreateDeclaredControls(Me)
        ' The handler is attached with AddHandler at construction rather than through a Handles
        ' clause, and Load is raised once before the form is first displayed.
        AddHandler Load, AddressOf ConfigureDatePicker
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the container throws, so the base
        ' form still releases its own resources.
        Try
            ' e is True for an explicit Dispose call and False when disposal comes from
            ' finalization. The container is touched only in the first case, and the Nothing check
            ' covers a form whose container was never created.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

#Region "Variables"
    ''' <summary>
    ''' One DataAccess3 instance is created per form, together with the other field initializers,
    ''' before the constructor body runs.
    ''' </summary>
    Dim _dataAccess As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' String fields start as Nothing until assigned, not as empty text.
    ''' </summary>
    Dim _sqlText As String
    ''' <summary>
    ''' Starts at -1 rather than the 0 an unassigned Integer field would hold, so this starting
    ''' value is distinct from zero.
    ''' </summary>
    Dim _formMode As Integer = -1
    ''' <summary>
    ''' Each DataSet field gets its own separate instance. Filling one never changes another, and
    ''' none needs a Nothing check before first use.
    ''' </summary>
    Dim _dataSetCurrent As DataSet = New DataSet()
    Dim _gridConfigured As Boolean = False
    ''' <summary>
    ''' _currentKey and _insertedId have no initializer and therefore start at 0.
    ''' </summary>
    Dim _currentKey As Integer
    Dim _dataSetCache As DataSet = New DataSet()
    Dim _dataSetDraft As DataSet = New DataSet()
    Dim _dataSetBuffer As DataSet = New DataSet()
    ''' <summary>
    ''' The Boolean flags are set to False explicitly, which matches the default an unassigned
    ''' Boolean would have anyway.
    ''' </summary>
    Dim _decimalEntered As Boolean = False
    Dim _insertedId As Integer
    Dim _lastQuery As String
    ''' <summary>
    ''' Has no initializer, so it holds DateTime.MinValue until assigned.
    ''' </summary>
    Dim _deliveryDate As DateTime
    Dim _dataSetCustomers As DataSet = New DataSet()
    Dim _dataSetOrders As DataSet = New DataSet()
    Dim _dataSetInvoices As DataSet = New DataSet()
    Dim _dataSetPayments As DataSet = New DataSet()
    Dim _dataSetLedger As DataSet = New DataSet()
    Dim _dataSetExtra As DataSet = New DataSet()
    Dim _isReady As Boolean = False
    Dim _dataSetSummary As DataSet = New DataSet()
#End Region

    ''' <summary>
    ''' The control fields are Friend, so other code in the same assembly can reach them. Each stays
    ''' Nothing until something assigns it, and touching one before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Friend DetailsGroup As System.Windows.Forms.GroupBox
    Friend NameLabel As System.Windows.Forms.Label
    Friend CodeLabel As System.Windows.Forms.Label
    Friend TypeLabel As System.Windows.Forms.Label
    Friend StatusBox As System.Windows.Forms.ComboBox
    Friend CodeLabel2 As System.Windows.Forms.Label
    Friend StartDateLabel As System.Windows.Forms.Label
    Friend QuantityLabel As System.Windows.Forms.Label
    Friend AmountLabel As System.Windows.Forms.Label
    Friend CategoryCombo As System.Windows.Forms.ComboBox
    Friend OwnerLabel As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend ReferenceLabel As System.Windows.Forms.Label
    Friend StatusLabel As System.Windows.Forms.Label
    Friend ModifiedLabel As System.Windows.Forms.Label
    Friend DescriptionLabel As System.Windows.Forms.Label
    Friend DescriptionTextBox As System.Windows.Forms.TextBox
    Friend NotesLabel As System.Windows.Forms.Label
    Friend NotesTextBox As System.Windows.Forms.TextBox
    Friend NameTextBox As System.Windows.Forms.TextBox
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend CodeCaptionLabel As System.Windows.Forms.Label
    Friend GrossTextBox As System.Windows.Forms.TextBox
    Friend GrossLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' _amountBox and AmountTextBox are separate TextBox fields. Setting or reading one never
    ''' affects the other.
    ''' </summary>
    Friend _amountBox As System.Windows.Forms.TextBox
    Friend TotalTextBox As System.Windows.Forms.TextBox
    Friend EmailLabel As System.Windows.Forms.Label
    Friend PhoneLabel As System.Windows.Forms.Label
    Friend AddressLabel As System.Windows.Forms.Label
    Friend DateLabel As System.Windows.Forms.Label
    Friend EntryDatePicker As System.Windows.Forms.DateTimePicker
    Friend SourceCombo As System.Windows.Forms.ComboBox
    Friend CityTextBox As System.Windows.Forms.TextBox
    Friend RegionLabel As System.Windows.Forms.Label
    Friend FilterCombo As System.Windows.Forms.ComboBox
    Friend RecordsGrid As System.Windows.Forms.DataGridView
    Friend NewButton As System.Windows.Forms.Button
    Friend DeleteButton As System.Windows.Forms.Button
    Friend RemoveButton As System.Windows.Forms.Button
    Friend DiscardButton As System.Windows.Forms.Button
    Friend EditButton As System.Windows.Forms.Button
    Friend AddButton As System.Windows.Forms.Button
    Friend SearchGroup As System.Windows.Forms.GroupBox
    Friend SearchLabel As System.Windows.Forms.Label
    Friend SearchTextBox As System.Windows.Forms.TextBox
    Friend DetailCodeLabel As System.Windows.Forms.Label
    Friend DetailCodeTextBox As System.Windows.Forms.TextBox
    Friend DetailTaxLabel As System.Windows.Forms.Label
    Friend DetailTaxTextBox As System.Windows.Forms.TextBox
    Friend DetailTypeLabel As System.Windows.Forms.Label
    Friend DetailTypeCombo As System.Windows.Forms.ComboBox
    Friend DetailClearButton As System.Windows.Forms.Button
    Friend DetailFromLabel As System.Windows.Forms.Label
    Friend DetailToLabel As System.Windows.Forms.Label
    Friend DetailDateLabel As System.Windows.Forms.Label
    Friend DetailFromPicker As System.Windows.Forms.DateTimePicker
    Friend DetailToPicker As System.Windows.Forms.DateTimePicker
    Friend DetailSearchButton As System.Windows.Forms.Button
    Friend _totalLabel As System.Windows.Forms.Label
    Friend DetailCountLabel As System.Windows.Forms.Label
    Friend DetailOwnerLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' DetailsTab here and DetailTab further down differ by one letter but are two separate TabPage
    ''' fields.
    ''' </summary>
    Friend DetailsTab As System.Windows.Forms.TabPage
    Friend DetailGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DetailsColumn01 through DetailsColumn22 declare 22 text-box columns, so their cells are
    ''' edited as plain text.
    ''' </summary>
    Friend DetailsColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailsColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DetailTab As System.Windows.Forms.TabPage
    Friend HistoryGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' LedgerColumn01 through LedgerColumn22 follow the same pattern: 22 more text-box columns
    ''' under their own names, separate from the Details set.
    ''' </summary>
    Friend LedgerColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LedgerColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend MainTabs As System.Windows.Forms.TabControl
    Friend ExitButton As System.Windows.Forms.Button
    ' The controls the Designer creates and nothing declared.
    Friend SummaryGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' In a VB declaration listing several names before one As clause, every name gets that type.
    ''' Here both RefreshButton and CancelEntryButton are Buttons.
    ''' </summary>
    Friend RefreshButton, CancelEntryButton As System.Windows.Forms.Button
    ''' <summary>
    ''' All three names share the TextBox type through the single As clause.
    ''' </summary>
    Friend SupplierTextBox, ShortCodeTextBox, DiscountTextBox As System.Windows.Forms.TextBox
    Friend KindCombo As System.Windows.Forms.ComboBox
    Friend TransactionDatePicker As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The six names on this line are all Labels through one As clause, and the next line adds five
    ''' more the same way.
    ''' </summary>
    Friend ActiveLabel, StateLabel, AmountCaptionLabel, TransactionDateLabel, SupplierLabel, SupplierCodeLabel As System.Windows.Forms.Label
    Friend SupplierCaptionLabel, SubtotalLabel, SeparatorLabel, IdCodeLabel, DateCaptionLabel As System.Windows.Forms.Label
End Class

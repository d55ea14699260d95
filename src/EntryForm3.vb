' Declares the fields of a Windows Forms entry form and its construction and disposal. The fields
' cover an edit group, date pickers, text boxes, buttons, two DataGridView grids, two context
' menus, and the data sets and state values that the form's code works on. Construction runs
' InitializeComponent and then passes the form itself to CreateDeclaredControls. Dispose releases
' the component container before the base form's own cleanup. The four DataSet fields and the
' DataAccess3 instance are built by field initializers, so they already exist when the constructor
' body runs.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.Sql
Imports System.Management
Imports System.Math
Imports Stimulsoft.Report.Export

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EntryForm3
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Calls InitializeComponent first and CreateDeclaredControls second, passing this form
    ''' instance, so the second call always runs after the first has finished.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        CreateDeclaredControls(Me)
    End Sub

    ''' <summary>
    ''' The attribute marks this method as non-user code, so the debugger steps over it by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws, so the base class still frees its resources.
        Try
            ' The disposing flag is False on the finalizer path, where other managed objects must
            ' not be touched. The Nothing check skips the container when none was created, which
            ' avoids a NullReferenceException.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Passes the same flag on, so the base class can tell explicit disposal apart from
            ' finalization.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each DataSet is created by its initializer during construction, before the constructor body
    ''' runs, so code can fill or read it without a Nothing check unless a later assignment replaces
    ''' it.
    ''' </summary>
    Private _mainDataSet As New DataSet
    Private LookupData As New DataSet
    Private _scratchDataSet As New DataSet
    Private _entryData As New DataSet
    ''' <summary>
    ''' Each form instance gets its own DataAccess3 object from this initializer.
    ''' </summary>
    Private _database As New DataAccess3
    ''' <summary>
    ''' At class level, Dim declares a Private field. It stays Nothing until some code assigns it.
    ''' </summary>
    Dim _commandText As String

    ''' <summary>
    ''' Friend gives these controls assembly-wide access, so other code in the same project can
    ''' reach them directly, not only through this form's methods.
    ''' </summary>
    Friend _editGroup As System.Windows.Forms.GroupBox
    Friend CategoryBox As System.Windows.Forms.ComboBox
    Friend NameBox As System.Windows.Forms.TextBox
    Friend _fieldLabel As System.Windows.Forms.Label
    Friend _startDatePicker As System.Windows.Forms.DateTimePicker
    Friend _fromDateLabel As System.Windows.Forms.Label
    Friend _typeCombo As System.Windows.Forms.ComboBox
    Friend _operatorLabel As System.Windows.Forms.Label
    Friend LblAmount As System.Windows.Forms.Label
    Friend _descriptionBox As System.Windows.Forms.TextBox
    Friend _secondValueLabel As System.Windows.Forms.Label
    Friend TxtRate As System.Windows.Forms.TextBox
    Friend _nameLabel As System.Windows.Forms.Label
    Friend _endDatePicker As System.Windows.Forms.DateTimePicker
    Friend _toDateLabel As System.Windows.Forms.Label
    Friend TxtTax As System.Windows.Forms.TextBox
    Friend TxtDiscount As System.Windows.Forms.TextBox
    Friend LblStatus As System.Windows.Forms.Label
    Friend _extraBox As System.Windows.Forms.TextBox
    Friend TxtGrossAmount As System.Windows.Forms.TextBox
    Friend _statusLabel As System.Windows.Forms.Label
    Friend _totalBox As System.Windows.Forms.TextBox
    Friend _ownerLabel As System.Windows.Forms.Label
    Friend _balanceBox As System.Windows.Forms.TextBox
    Friend _regionLabel As System.Windows.Forms.Label
    Friend _paidBox As System.Windows.Forms.TextBox
    Friend _categoryLabel As System.Windows.Forms.Label
    Friend TxtTotal As System.Windows.Forms.TextBox
    Friend _notesLabel As System.Windows.Forms.Label
    Friend LblRoundAmount As System.Windows.Forms.Label
    Friend GridItems As System.Windows.Forms.DataGridView
    Friend _searchButton As System.Windows.Forms.Button
    Friend _startLabel As System.Windows.Forms.Label
    Friend LblSummary As System.Windows.Forms.Label
    Friend TxtQuantity As System.Windows.Forms.TextBox
    Friend _totalLabel As System.Windows.Forms.Label
    Friend _periodLabel As System.Windows.Forms.Label
    Friend DtpDueDate As System.Windows.Forms.DateTimePicker
    Friend DtpIssueDate As System.Windows.Forms.DateTimePicker
    Friend _addButton As System.Windows.Forms.Button
    Friend _editButton As System.Windows.Forms.Button
    Friend _deleteButton As System.Windows.Forms.Button
    Friend _cancelButton As System.Windows.Forms.Button
    Friend _nextPageButton As System.Windows.Forms.Button
    Friend _actionButton As System.Windows.Forms.Button
    Friend _footerLabel As System.Windows.Forms.Label
    Friend _detailPanel As System.Windows.Forms.Panel
    Friend _footerInfoLabel As System.Windows.Forms.Label
    Friend CodeBox As System.Windows.Forms.TextBox
    Friend _sideLabel As System.Windows.Forms.Label
    Friend _sideInfoLabel As System.Windows.Forms.Label
    Friend AmountBox As System.Windows.Forms.TextBox
    Friend _subtotalBox As System.Windows.Forms.TextBox
    Friend _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _gridCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _gridPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _refreshButton As System.Windows.Forms.Button
    Friend _refreshLabel As System.Windows.Forms.Label
    Friend DtpPaymentDate As System.Windows.Forms.DateTimePicker
    Friend _captionLabel As System.Windows.Forms.Label
    Friend CboAccount As System.Windows.Forms.ComboBox
    Friend _refreshHintLabel As System.Windows.Forms.Label
    Friend _refreshNoteLabel As System.Windows.Forms.Label
    Friend _gridExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _summaryLabel As System.Windows.Forms.Label
    Friend GridHistory As System.Windows.Forms.DataGridView
    Friend CboCustomer As System.Windows.Forms.ComboBox
    Friend _summaryFirstLabel As System.Windows.Forms.Label
    Friend _summarySecondLabel As System.Windows.Forms.Label
    Friend _summaryBox As System.Windows.Forms.TextBox
    Friend _summaryThirdLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' This one declaration creates several separate Label fields that share the type, and each
    ''' starts as Nothing.
    ''' </summary>
    Friend _colonLabel, _shippedByLabel, _invoiceRemarkLabel, _requestRequiredLabel, _firmRequiredLabel As System.Windows.Forms.Label
    Friend _commentBox, _motiveBox, _baseAmountBox As System.Windows.Forms.TextBox
    Friend _findButton As System.Windows.Forms.Button
    Friend _detailExportMenuItem, _detailDeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _summaryButton As System.Windows.Forms.Button
    Friend _summaryNoteLabel As System.Windows.Forms.Label
    Friend TxtCode As System.Windows.Forms.TextBox
    Friend _summaryCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _summaryPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These are twenty column fields for a DataGridView. The check column is the only one typed as
    ''' a checkbox column; the rest are text box columns.
    ''' </summary>
    Friend _selectColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _checkColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend _textColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _textColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _detailContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _detailCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _detailPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _detailLabel As System.Windows.Forms.Label
    Friend _detailFirstLabel As System.Windows.Forms.Label
    Friend _detailSecondLabel As System.Windows.Forms.Label
    Friend _detailBox As System.Windows.Forms.TextBox
    Friend _detailThirdLabel As System.Windows.Forms.Label
    Friend _detailFourthLabel As System.Windows.Forms.Label
    Friend _detailFifthLabel As System.Windows.Forms.Label
    Friend _detailSixthLabel As System.Windows.Forms.Label
#End Region
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0, so it differs from every value 0 or above
    ''' until code assigns it.
    ''' </summary>
    Dim _editMode As Integer = -1
    ''' <summary>
    ''' Set to False explicitly, which matches the Boolean default.
    ''' </summary>
    Dim _isDirty As Boolean = False
    ''' <summary>
    ''' Like _commandText and _statusText, this String field starts as Nothing, so reading it before
    ''' any assignment yields Nothing.
    ''' </summary>
    Dim _pendingKey As String
    ''' <summary>
    ''' Starts False, the same value the Boolean default would give.
    ''' </summary>
    Dim _gridConfigured As Boolean = False
    ''' <summary>
    ''' These Integer fields have no initializer and so start at 0.
    ''' </summary>
    Dim _defaultCode As Integer
    Dim _deleteId As Integer
    ''' <summary>
    ''' One Dim declares two Integer fields, and both start at 0.
    ''' </summary>
    Dim _firstId, _balance As Integer
    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Dim _statusText As String

End Class

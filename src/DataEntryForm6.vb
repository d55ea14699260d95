' Declares the state and controls of a data-entry form that combines Windows Forms controls with
' DevExpress grid, lookup and text editors, and defines how the form is built and torn down. The
' constructor runs InitializeComponent before CreateDeclaredControls(Me), so the designer setup is
' in place before that second step receives the form. Dispose releases the _components container
' only when disposing is requested, and the base Form cleanup runs regardless.
Imports System.Data
Imports System.Data.OleDb
Imports System.Object

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DataEntryForm6
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Dim _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' At class level, Dim makes each of these fields Private, so only this class can read or
    ''' change them. The Friend controls below can be reached by any code in the same assembly.
    ''' </summary>
    Dim _dataSet As New DataSet
    ''' <summary>
    ''' Created together with the form, so each form instance holds its own DataAccess3 object from
    ''' construction onward.
    ''' </summary>
    Dim _command As New DataAccess3
    Dim _commandText As String
    ''' <summary>
    ''' Starts at -1, which lies outside every valid zero-based index, so it cannot be confused with
    ''' a real position before it is first assigned.
    ''' </summary>
    Dim _selectedIndex As Integer = -1
    Dim _decimalEntered As Boolean = False
    Dim _currentKey As Object
    Dim _currentValue As Object
    Dim _gridTable As DataTable
    Dim _expectedCode As String
    Dim _gridChanged As Boolean = False
    ''' <summary>
    ''' Like _dataSet, this is created eagerly, so it is never Nothing at construction and holds no
    ''' tables until something fills it.
    ''' </summary>
    Dim _cacheDataSet As New DataSet
    Dim _filterName As String
    Dim _filterValue As String
    ''' <summary>
    ''' Starts at zero as a Double, so any running total begins from an empty order.
    ''' </summary>
    Dim _orderTotal As Double = 0

    Private _searchLookUp As DevExpress.XtraEditors.SearchLookUpEdit
    Friend OkButton As Button
    ''' <summary>
    ''' Shadows hides the inherited Form.CancelButton property. Code that reaches this object
    ''' through a Form-typed reference still gets the base property, not this field.
    ''' </summary>
    Friend Shadows CancelButton As Button
    Friend GridContextMenu As ContextMenuStrip
    Friend CopyMenuItem As ToolStripMenuItem
    Friend MainGrid As DevExpress.XtraGrid.GridControl
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ColumnCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnName As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnType As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnOwner As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnDiscount As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnQuantity As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnTotal As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnCreated As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnUpdated As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnReference As DevExpress.XtraGrid.Columns.GridColumn
    Friend ColumnCategory As DevExpress.XtraGrid.Columns.GridColumn
    Friend CodeLabel As Label
    Friend NameLabel As Label
    Friend ItemLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _customerLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend TypeLabel As Label
    Friend StatusLabel As Label
    Friend StatusCombo As ComboBox
    Friend DateLabel As Label
    Friend TypeCombo As ComboBox
    Friend OwnerLabel As Label
    Friend DatePicker As DateTimePicker
    Friend CodeBox As TextBox
    Friend RegionLabel As Label
    Friend QuantityLabel As Label
    Friend QuantityBox As TextBox
    Friend AmountBox As TextBox
    Friend DiscountBox As TextBox
    Friend ReferenceBox As TextBox
    Friend CategoryBox As TextBox
    Friend ReferenceLabel As Label
    Friend CategoryLabel As Label
    Friend NoteLabel As Label
    Friend PriceLabel As Label
    Friend AmountLabel As Label
    Friend AmountBox2 As TextBox
    Friend CreatedBox As TextBox
    Friend CreatedLabel As Label
    Friend UpdatedBox As TextBox
    Friend UpdatedLabel As Label
    Friend OwnerBox As TextBox
    Friend ColumnSelect As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupTextEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend ItemLabel As Label
    Friend LookUpRepository As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend FilterLabel As Label
    Friend FilterCombo As ComboBox
    Friend FilterLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend ValueLabel As Label
    Friend RemarkBox As TextBox
    Friend ColumnSelection As DevExpress.XtraGrid.Columns.GridColumn
    Friend QuantityEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend PriceEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend GroupLabel As Label
    Friend NoteEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend NoteEditLabel As Label
    Friend DetailGrid As DevExpress.XtraGrid.GridControl
    Friend DetailView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend FilterGroup As GroupBox
    Friend ApplyButton As Button
    Friend ResetButton As Button
    Friend _editButton As Button
    Friend ClearButton As Button
    Friend FromDateLabel As Label
    Friend ToDateLabel As Label
    Friend FromDatePicker As DateTimePicker
    Friend FromDatePicker2 As DateTimePicker
    Friend RefreshButton As Button
    Friend ResultContextMenu As ContextMenuStrip
    Friend ResultCopyMenuItem As ToolStripMenuItem
    Friend NoteBox As TextBox
    Friend SearchEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend SearchCaptionLabel As Label
    Friend FilterBox As TextBox
    Friend FilterCaptionLabel As Label
    ''' <summary>
    ''' One declaration with two names gives both of them the Label type.
    ''' </summary>
    Friend TotalLabel, CustomerLabel As Label
    Friend ColumnLookup, ColumnNote As DevExpress.XtraGrid.Columns.GridColumn

    Public Sub New()
        InitializeComponent()
        ' This call must follow InitializeComponent so that it runs against a form that has
        ' already been initialised.
        CreateDeclaredControls(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            ' AndAlso short-circuits, so Dispose is never called on a missing container, and
            ' nothing is released during finalisation, when e is False.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base Form cleanup still runs even if releasing the
            ' container throws.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class

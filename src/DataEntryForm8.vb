' Partial Windows Forms class that holds a data-entry form's working state and the references to
' its controls. Its fields keep several DataSet instances, a DataAccess3 helper, counters, indexes
' and flags for the rest of the partial class to use. The constructor runs InitializeComponent
' first and then CreateDeclaredControls with the form itself, so both see the fields already
' initialized. Dispose releases the component container only on an explicit dispose, then always
' defers to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DataEntryForm8
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private _mainDataSet As New DataSet
    ''' <summary>
    ''' Field initializers run before the constructor body, so every DataSet here already exists
    ''' when InitializeComponent runs.
    ''' </summary>
    Private _auxDataSet As New DataSet
    Private _archiveDataSet As New DataSet
    ''' <summary>
    ''' Each form instance builds its own DataAccess3; nothing here shares it between forms.
    ''' </summary>
    Private _dataAccess As New DataAccess3
    Private _sqlText As String
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0, so 0 stays free to be set as an ordinary
    ''' value.
    ''' </summary>
    Private _editState As Integer = -1
    ''' <summary>
    ''' These flags start False explicitly, which matches the Boolean default.
    ''' </summary>
    Private _decimalEntered As Boolean = False
    Private _isDirty As Boolean = False
    Private _gridInitialized As Boolean = False
    Private _pageNumber As Integer
    Private _openCount As Integer
    Private _pendingCount As Integer
    Private _closedCount As Integer
    Private _sortExpression As String
    Private _rowHandle As Integer
    Private _columnIndex As Integer
    Private _tabIndex As Integer
    Private _lastIndex As Integer
    Private _branchCode As String
    Private _nameText As String
    Private _detailDataSet As New DataSet
    Private _lookupKey As Integer
    Private _lookupIndex As Integer
    Private _balanceAmount As Integer
    Private _maxValue As Integer
    Private _defaultValue As Integer
    Private _savedRowCount As Integer
    Private _currentRowCount As Integer

    ''' <summary>
    ''' Control fields are Friend, so other code in the same assembly can reach them directly. None
    ''' is declared WithEvents, so no Handles clause can bind to them; events must be wired with
    ''' AddHandler.
    ''' </summary>
    Friend _detailsPhoneLabel As System.Windows.Forms.Label
    Friend _filterExtraLabel As System.Windows.Forms.Label
    Friend ExtraTextBox1 As System.Windows.Forms.TextBox
    Friend ExtraTextBox2 As System.Windows.Forms.TextBox
    Friend _filterKindLabel As System.Windows.Forms.Label
    Friend ExtraTextBox3 As System.Windows.Forms.TextBox
    Friend _filterCodeLabel As System.Windows.Forms.Label
    Friend ExtraTextBox4 As System.Windows.Forms.TextBox
    Friend ExtraTextBox5 As System.Windows.Forms.TextBox
    Friend _filterValueLabel As System.Windows.Forms.Label
    Friend _filterNoteLabel As System.Windows.Forms.Label
    Friend ExtraTextBox6 As System.Windows.Forms.TextBox
    Friend ExtraTextBox7 As System.Windows.Forms.TextBox
    Friend ExtraTextBox8 As System.Windows.Forms.TextBox
    Friend ExtraTextBox9 As System.Windows.Forms.TextBox
    Friend ExtraTextBox10 As System.Windows.Forms.TextBox
    Friend ExtraTextBox11 As System.Windows.Forms.TextBox
    Friend ExtraTextBox12 As System.Windows.Forms.TextBox
    Friend _filterStartLabel As System.Windows.Forms.Label
    Friend _filterEndLabel As System.Windows.Forms.Label
    Friend IssueDatePicker As System.Windows.Forms.DateTimePicker
    Friend ExpiryDatePicker As System.Windows.Forms.DateTimePicker
    Friend FilterGroup As System.Windows.Forms.GroupBox
    Friend _actionsTitleLabel As System.Windows.Forms.Label
    Friend _actionsInfoLabel As System.Windows.Forms.Label
    Friend _actionsHintLabel As System.Windows.Forms.Label
    Friend _actionsStatusLabel As System.Windows.Forms.Label
    Friend _actionsNoteLabel As System.Windows.Forms.Label
    Friend _rowContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _summaryLabel As System.Windows.Forms.Label
    Friend TypeComboBox As System.Windows.Forms.ComboBox
    Friend EntryCodeTextBox As System.Windows.Forms.TextBox
    Friend EntryNoteTextBox As System.Windows.Forms.TextBox
    Friend ItemGrid As DevExpress.XtraGrid.GridControl
    Friend UnitNameTextBox As System.Windows.Forms.TextBox
    Friend CaptionTextBox As System.Windows.Forms.TextBox
    Friend RevertButton As DevExpress.XtraEditors.SimpleButton
    Friend _refreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _outputLabel As System.Windows.Forms.Label
    Friend _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _endDateLabel As System.Windows.Forms.Label
    Friend ActiveCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Every name in a multi-name declaration like this one shares the single type written at its
    ''' end.
    ''' </summary>
    Friend AdjustmentTextBox, AmountTextBox, ChargeTextBox, CommissionTextBox, ExtraPriceTextBox, ExtraQuantityTextBox, ExtraTextBox, FilterTextBox As System.Windows.Forms.TextBox
    Friend FreightTextBox, GoodsAmountTextBox, GrandTotalTextBox, HandlingTextBox, InsuranceTextBox, KindPriceTextBox, KindQuantityTextBox, NoteTextBox As System.Windows.Forms.TextBox
    Friend OtherFeeTextBox, PaidTextBox, PriceTextBox, RatePercentTextBox, ServiceFeeTextBox, SpecialTaxAmountTextBox, SpecialTaxRateTextBox, SurchargeTextBox As System.Windows.Forms.TextBox
    Friend VatAmountTextBox, VatRateTextBox As System.Windows.Forms.TextBox
    Friend BrowseButton, UndoButton As System.Windows.Forms.Button
    ''' <summary>
    ''' All of these are plain TextBox fields.
    ''' </summary>
    Friend blab, blac, blae, blag, blak, blal, blam, blan, blao, blap, blaq, blaw, blax, blbu, blby, blce, blci As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike the fields above, this one is a DevExpress LookUpEdit.
    ''' </summary>
    Friend blco As DevExpress.XtraEditors.LookUpEdit

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so it sees the form and controls exactly as the designer
        ' code left them.
        CreateDeclaredControls(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' e is True only for an explicit Dispose call, so the container is not touched during
        ' finalization. The Nothing check covers forms whose designer code never created a
        ' container.
        If e AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' Called on every path so the base form can release its handle and child controls.
        MyBase.Dispose(e)
    End Sub
End Class

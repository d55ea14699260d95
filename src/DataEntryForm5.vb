' Declares the fields and the construction and disposal logic of a Windows Forms form that mixes
' DevExpress grid, lookup and button controls with standard WinForms inputs. Private fields hold
' the form's working state: several DataSets, three separate DataAccess3 instances, selection and
' edit flags, and cached codes and values. Friend fields hold the controls and are visible to any
' code in the same assembly. The constructor runs InitializeComponent and then
' CreateDeclaredControls, handing it the form itself. Dispose releases _components before the base
' class runs its own cleanup.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DataEntryForm5
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each DataSet field is created with the form, so it is never Nothing after construction and
    ''' starts with no tables until code fills it.
    ''' </summary>
    Private _primaryData As DataSet = New DataSet
    ''' <summary>
    ''' As New gives this field its own DataAccess3 instance, separate from the ones in _database
    ''' and _db.
    ''' </summary>
    Private _dataAccess As New DataAccess3
    Private _currentCode As String
    ''' <summary>
    ''' Starts at -1, which is below any valid zero-based row index, so a check for a selected row
    ''' can compare against it before the user picks one.
    ''' </summary>
    Private _selectedRow As Integer = -1
    ''' <summary>
    ''' Both flags start False and change only when code in the class assigns them.
    ''' </summary>
    Private _isEditing As Boolean = False
    Private _detailData As New DataSet
    Private _batchData As New DataSet
    Private _rowIndex As Integer
    Private _columnIndex As Integer
    Private _selectedCode As String
    Private _lookupData As New DataSet
    Private _channelData As New DataSet
    Private _summaryData As New DataSet
    Private _dealerData As New DataSet
    Private _typeData As New DataSet
    ''' <summary>
    ''' Object fields start as Nothing, so code that compares or unboxes them must handle that case
    ''' first.
    ''' </summary>
    Private _lastValue As Object
    Private _currentValue As Object
    ''' <summary>
    ''' Unlike the DataSet fields, this table is declared without New and stays Nothing until code
    ''' assigns one.
    ''' </summary>
    Private _workTable As DataTable
    Private _filterText As String
    Private _isLoaded As Boolean = False
    Private _shipData As New DataSet
    ''' <summary>
    ''' These three code strings start as empty strings rather than Nothing, so string methods and
    ''' concatenation on them work before any value is assigned. The strings on the line after the
    ''' Boolean declarations further down start as Nothing instead.
    ''' </summary>
    Private _dealerCode As String = ""
    Private _typeCode As String = ""
    Private _channelCode As String = ""
    Private _statusText As String
    Private _userName As String
    ''' <summary>
    ''' The running total starts at 0.0; as a Double it can carry binary rounding error when it sums
    ''' decimal amounts.
    ''' </summary>
    Private _totalAmount As Double = 0.0
    Private _extraData As New DataSet
    ''' <summary>
    ''' Color is a structure, so this field holds Color.Empty until code assigns a color.
    ''' </summary>
    Private _highlightColor As Color

    ''' <summary>
    ''' The control fields from here on have no New, so each is Nothing until code assigns it an
    ''' instance. They are declared without WithEvents, so a Handles clause cannot bind to them and
    ''' events must be attached with AddHandler.
    ''' </summary>
    Friend Label10 As System.Windows.Forms.Label
    Friend DTP_SearchDate As System.Windows.Forms.DateTimePicker
    Friend Dte_Date_kh As System.Windows.Forms.DateTimePicker
    Friend Btn_Search_Deadjust As System.Windows.Forms.Button
    Friend Btn_Save As System.Windows.Forms.Button
    Friend _editButton As System.Windows.Forms.Button
    Friend Btn_Refresh As System.Windows.Forms.Button
    Friend _closeButton As System.Windows.Forms.Button
    Friend btn_del As System.Windows.Forms.Button
    Friend _helpButton As System.Windows.Forms.Button
    Friend _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend mnu_edit As System.Windows.Forms.ToolStripMenuItem
    Friend mnu_del As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The GridControl and its GridView are separate objects. The view shows data only after it is
    ''' attached to the control, for example as its MainView.
    ''' </summary>
    Friend Grd_Data As DevExpress.XtraGrid.GridControl
    Friend Grv_Data As DevExpress.XtraGrid.Views.Grid.GridView
    Friend mnu_refresh As System.Windows.Forms.ToolStripMenuItem
    Friend _editMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend mnu_export As System.Windows.Forms.ToolStripMenuItem
    Friend mnu_print_sum As System.Windows.Forms.ToolStripMenuItem
    Friend mnu_print_dt As System.Windows.Forms.ToolStripMenuItem
    Friend ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend _showColumnMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _splitContainer As DevExpress.XtraEditors.SplitContainerControl
    Friend _scrollPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend GroupBox2 As System.Windows.Forms.GroupBox
    Friend _detailGrid As DevExpress.XtraGrid.GridControl
    Friend Grv_batch As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A GridColumn appears in a view only after it has been added to that view's Columns
    ''' collection and made visible.
    ''' </summary>
    Friend gridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend Col_DLRName As DevExpress.XtraGrid.Columns.GridColumn
    Friend _colCreated As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend gridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend _dateLabel As System.Windows.Forms.Label
    Friend Label18 As System.Windows.Forms.Label
    Friend Label3 As System.Windows.Forms.Label
    Friend Slke_dlrCode As DevExpress.XtraEditors.LookUpEdit
    Friend Slke_SOTypeCode As DevExpress.XtraEditors.LookUpEdit
    Friend Label4 As System.Windows.Forms.Label
    Friend Label11 As System.Windows.Forms.Label
    Friend Cmb_SaleChannel As System.Windows.Forms.ComboBox
    Friend Label2 As System.Windows.Forms.Label
    Friend Cmb_SaleGroupChannel As System.Windows.Forms.ComboBox
    Friend _statusLabel As System.Windows.Forms.Label
    Friend _entryDatePicker As System.Windows.Forms.DateTimePicker
    Friend AmountLabel As System.Windows.Forms.Label
    Friend txt_DLR_Ref As System.Windows.Forms.TextBox
    Friend _referenceLabel As System.Windows.Forms.Label
    Friend _amountLabel As System.Windows.Forms.Label
    Friend Label15 As System.Windows.Forms.Label
    Friend _detailPanel As System.Windows.Forms.Panel
    Friend TypeCombo As System.Windows.Forms.ComboBox
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend _applyButton As System.Windows.Forms.Button
    Friend Label16 As System.Windows.Forms.Label
    Friend RemarkBox As System.Windows.Forms.TextBox
    Friend Label23 As System.Windows.Forms.Label
    Friend _codeCaptionLabel As System.Windows.Forms.Label
    Friend QuantityBox As System.Windows.Forms.TextBox
    Friend _quantityLabel As System.Windows.Forms.Label
    Friend txt_TransQty_Ship As System.Windows.Forms.TextBox
    Friend txt_TransID_Ship As System.Windows.Forms.TextBox
    Friend txt_Status_Ship As System.Windows.Forms.TextBox
    Friend _lengthTextBox As System.Windows.Forms.TextBox
    Friend _regionTextBox As System.Windows.Forms.TextBox
    Friend _regionCaptionLabel As System.Windows.Forms.Label
    Friend _typeCaptionLabel As System.Windows.Forms.Label
    Friend _statusCaptionLabel As System.Windows.Forms.Label
    Friend _noteLabel As System.Windows.Forms.Label
    Friend Label25 As System.Windows.Forms.Label
    Friend TotalBox As System.Windows.Forms.TextBox
    Friend txt_Time_Scan_Ship As System.Windows.Forms.TextBox
    Friend lab_Time_Scan_Ship As System.Windows.Forms.Label
    Friend txt_ID_scan_Ship As System.Windows.Forms.TextBox
    Friend _priceLabel As System.Windows.Forms.Label
    Friend txt_finding_Ship As System.Windows.Forms.TextBox
    Friend M_End As DevExpress.XtraEditors.SimpleButton
    Friend M_Confirm As DevExpress.XtraEditors.SimpleButton
    Friend _cancelButton As DevExpress.XtraEditors.SimpleButton
    Friend gridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend txtScanCode As System.Windows.Forms.TextBox
    Friend Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Repository items are in-place editor settings that a grid column uses through its ColumnEdit
    ''' property, and one item can serve several columns.
    ''' </summary>
    Friend RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend Label26 As System.Windows.Forms.Label
    Friend RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend ItemLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend Slke_ToDealer As DevExpress.XtraEditors.LookUpEdit
    Friend Slke_SaleCode As DevExpress.XtraEditors.LookUpEdit
    Friend mnu_subsititue As System.Windows.Forms.ToolStripMenuItem
    Friend Label7 As System.Windows.Forms.Label
    Friend _sortComboBox As System.Windows.Forms.ComboBox
    Friend ProductLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _destinationLabel As System.Windows.Forms.Label
    Friend txt_Destination As System.Windows.Forms.TextBox
    Friend _resetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _auditLabel As System.Windows.Forms.Label
    Friend _auditDateLabel As System.Windows.Forms.Label
    Friend _auditUserLabel As System.Windows.Forms.Label
    Friend _auditNoteLabel As System.Windows.Forms.Label
    Friend _colAudit As DevExpress.XtraGrid.Columns.GridColumn
    Friend _auditTextEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend _includeCheckBox As System.Windows.Forms.CheckBox
    Friend _commentTextEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend _commentLabel As System.Windows.Forms.Label
    Friend _commentComboBox As System.Windows.Forms.ComboBox
    Friend _commentTextBox As System.Windows.Forms.TextBox
    Friend _commentButton As System.Windows.Forms.Button
    Friend _colComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend _colCommentDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend _captionLabel As System.Windows.Forms.Label
    Friend _commentEditRepository As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend _footerLabel As System.Windows.Forms.Label
    Friend _headerLabel As System.Windows.Forms.Label
    Friend ReferenceBox As System.Windows.Forms.TextBox
    Friend _activeCheckBox As System.Windows.Forms.CheckBox
    Friend _toolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _footerTextBox As System.Windows.Forms.TextBox
    Friend _footerCaptionLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A multi-name declaration with a single As clause gives every name on the line the same type,
    ''' TextBox, whatever the individual name suggests.
    ''' </summary>
    Friend AmountBox, EstimateBox, ExtraNote, FromDateMaskedBox, PriceEdit, SubtotalBox, SupVehicleButton, UnitCostBox As System.Windows.Forms.TextBox
    Friend UnitPriceBox As System.Windows.Forms.TextBox
    Friend ColorForDeliveryCodeText, ProvinceComboBox As System.Windows.Forms.ComboBox
    Friend ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend DateRangeLabel, Label14, Label21, Label47, Label5, Label51, Label6, Label82 As System.Windows.Forms.Label
    Friend MaterialText, PriceText, RePackingCheck, VehicleNumberText, cmbNoiLayHang As System.Windows.Forms.Label
    Friend DetailLookUp, FinishedCombo, PaymentByCombo, PriceForCustomer As DevExpress.XtraEditors.LookUpEdit
    Friend EditSupplierButton, PictureEditSuplier As DevExpress.XtraEditors.SimpleButton
    Friend GridColumn10, GridColumn11, GridColumn14, GridColumn15, GridColumn2, GridColumn3, GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend PanelControl1 As System.Windows.Forms.GroupBox
    Friend btmAddNew, btnDelete, btnEdit, btnPre As System.Windows.Forms.Button
    Friend dteFirstDate, dteLastDate As System.Windows.Forms.DateTimePicker
    Friend grView, grViewRoad As DevExpress.XtraGrid.Views.Grid.GridView
    Friend grcList As DevExpress.XtraGrid.GridControl
    Friend mnAddNew, mnExit, mnExportFile, mnLockAllRow, mnPrint, mnSave, mnUnlockAllRow As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' When As New follows several names, VB creates a separate instance for each name, so
    ''' _database and _db are two distinct DataAccess3 objects.
    ''' </summary>
    Private _database, _db As New DataAccess3
    ''' <summary>
    ''' The same rule applies here: _otherData and _headerData are two independent empty DataSets.
    ''' </summary>
    Private _otherData, _headerData As New DataSet
    ''' <summary>
    ''' Both integers start at 0, so 0 is the value a reader sees until code assigns another.
    ''' </summary>
    Private _formState, _documentType As Integer
    Private _hasDecimalPoint As Boolean
    ''' <summary>
    ''' These codes have no initializer and start as Nothing, unlike the empty-string codes declared
    ''' earlier, so a call such as Trim or Length on them before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Private _pendingSiteCode, _pendingUnitCode, _pendingClientCode As String
    Friend _mainGrid As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' Four separate GridView fields are declared here; each still has to be attached to a
    ''' GridControl before it shows anything.
    ''' </summary>
    Friend _mainGridView, _detailGridView, _mainView, _selectionView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _priceColumn, _detailFirstColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend _searchTextBox, _priceTextBox, _discountTextBox, _numberTextBox, _documentNumberTextBox, _grandTotalTextBox, _remainingTextBox, _paidTextBox As System.Windows.Forms.TextBox
    Friend _balanceTextBox, _quantityTextBox, _charge1TextBox, _charge2TextBox, _charge3TextBox, _volumeTextBox, _remarkTextBox, _recordIdTextBox As System.Windows.Forms.TextBox
    Friend _startDatePicker, _endDatePicker As System.Windows.Forms.DateTimePicker
    Friend _modeComboBox, _kindComboBox As System.Windows.Forms.ComboBox
    Friend _firstCategoryEdit, _secondCategoryEdit, _partyLookUp, _accountLookUp, _sourceLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _modeLabel, _summaryLabel As System.Windows.Forms.Label
    Friend _siteConfirmButton, _unitConfirmButton, _printButton As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
        ' This call runs only after InitializeComponent has returned, and it receives the current
        ' form instance as its argument.
        CreateDeclaredControls(Me)
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat this method as non-user code, so Just My Code
    ''' stepping skips over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that the base Dispose still runs if disposing _components throws.
        Try
            ' When disposing is False, the call comes from finalization and managed objects are
            ' not touched. _components can be Nothing if no component was ever added to it, so it
            ' is checked before use.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Form's base Dispose releases the window handle and disposes the child controls in
            ' the Controls collection, so it must run on both the disposing and finalizing paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

' Builds a data-entry window whose constructor finishes its layout in code: it adds the result
' grid's columns, fills the search-type list and moves many controls into a scrolling strip docked
' at the bottom. It then wires form, button, combo box and list-grid events to handler methods.
' Those handlers share instance fields: three DataSets, one DataAccess3 object, the current code,
' the selected row, and load, edit and dirty flags. Dispose releases the component container
' before the base form cleans up.
Partial Public Class DataEntryForm3
    Inherits System.Windows.Forms.Form

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _saveButton = btnSave
        _editButton = btnEdit
        _deleteButton = btnDelete
        _cancelButton = btnCancel
        ' Each name serves as both column name and header text, giving 18 text columns in this
        ' order.
        For Each column As String In New String() {"dgc_dgClCode", "dgc_No", "dgc_Date", "dgc_Supplier", "dgc_Account", "dgc_Reference", "Description", "dgc_Amount", "dgc_DiscountRate", "dgc_Discount", "TaxRate", "Tax", "Adjustment", "Total", "dgc_InvoiceNo", "dgc_InvoiceRate", "Notes", "dgc_UserName"}
            _resultsGrid.Columns.Add(column, column)
        Next
        ' Inserting at index 1 after the loop puts the checkbox between dgc_dgClCode and dgc_No,
        ' for 19 columns; index-based access must count it.
        _resultsGrid.Columns.Insert(1, New DataGridViewCheckBoxColumn With {.Name = "dgc_dgClSelect"})
        _searchTypeComboBox.Items.AddRange(New Object() {"Type 1", "Type 2", "Type 3"})
        ' The controls the code uses and the Designer does not place, in a strip below the form.
        Dim extra As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 200, .AutoScroll = True}
        ' A WinForms control has one parent, so adding a control here removes it from any earlier
        ' container; the panel wraps them and scrolls on overflow.
        extra.Controls.AddRange(New Control() {ButtonSix, ButtonFive, ButtonFour, ButtonThree, ButtonTwo, ButtonOne, ButtonSeven, _printButton, _searchTypeComboBox, _searchTextBox, _resultsGrid, _listGrid, dgvDanh_Sach, dgvCachTinh, dgCartageTransport, dtpThoi_Gian_Tu, dtpThoi_Gian_Khoi_Hanh, dtpThoi_Gian_Den, _documentDatePicker, _limitDatePicker, _filterStartPicker, _filterEndPicker, dpCartageCreated,
            cmbShipmentNo, _taxTypeComboBox, cbCustomerType, cbMarketAgent, Label225, Label262, Label276, lblCartageNo, lblQR, lblPaymentType, lblChargeType, _rateKindLabel, _rateKindText, _itemCountLabel, CommandNumberBox, SequenceBox, CountBox, txtCycleNo, txtEntrySize, txtDepartureDays, _referenceTextBox, txtInvoiceRate, txtInvoiceRateNo,
            _baseAmountTextBox, _discountRateTextBox, _discountValueTextBox, _taxRateTextBox, _taxValueTextBox, _netAmountTextBox, _firstShareTextBox, _secondShareTextBox, _percentTextBox, _rateTextBox, _extraTextBox, _adjustmentTextBox, txtQOR, txtWeight, txtCartageNo, txtHQFees, txtMKTFees, txtSCFees, txtTransportFees, txtAgentShare,
            txtCPOPrice, txtCPPPrice, txtMarketPullerPrice, txtPalletPrice, txtAmountOne, txtRateOne, txtAmountTwo, txtRateTwo, txtHandlingFees, GridToolOne, GridToolTwo, GridToolThree, EditPanelOne, EditPanelTwo, EditPanelThree, GroupBoxOne, GroupBoxTwo, GroupBoxThree})
        Controls.Add(extra)
        ' The docked strip takes 200 pixels from the client area, so growing the form by that
        ' amount keeps the space above it unchanged.
        Height += extra.Height
        AddHandler Load, AddressOf DataEntryForm3_Load
        AddHandler FormClosing, AddressOf OnFormClosing
        AddHandler ButtonSix.Click, AddressOf AddButton_Click
        AddHandler btnEdit.Click, AddressOf EditButton_Click
        AddHandler btnSave.Click, AddressOf OnSaveClick
        ' Wiring follows this code, not the names: Cancel runs OnRefreshClick, Delete runs
        ' OnConfirmClick and Find runs SaveRecords.
        AddHandler btnCancel.Click, AddressOf OnRefreshClick
        AddHandler btnDelete.Click, AddressOf OnConfirmClick
        AddHandler btnFind.Click, AddressOf SaveRecords
        AddHandler btnBack.Click, AddressOf OnCloseClick
        AddHandler ComboBoxTwo.SelectedIndexChanged, AddressOf OnSupplierChanged
        AddHandler _taxTypeComboBox.SelectedIndexChanged, AddressOf OnSelectedRowChanged
        AddHandler _listGrid.CellClick, AddressOf OnCellClick
        AddHandler _listGrid.CellDoubleClick, AddressOf OnGridCellClick
        AddHandler _listGrid.KeyUp, AddressOf OnGridKeyUp

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Components are released only when e is True; the base call runs either way.
        If e AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(e)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Created with each form instance, before the constructor body runs.
    ''' </summary>
    Dim _dataSet1 As New DataSet, _dataSet2 As New DataSet, _dataSet3 As New DataSet
    Dim Database2 As New DataAccess3

    Dim _currentCode As String
    ''' <summary>
    ''' Starts at -1, which is not a valid grid row index.
    ''' </summary>
    Dim _selectedRowIndex As Integer = -1
    Dim _isLoaded As Boolean = False
    Dim _isEditing As Boolean = False
    Dim _isDirty As Boolean = False

    Dim _index1 As Integer
    Dim _index2 As Integer
    Dim _index3 As Integer
    Dim _index4 As Integer
    Dim _textValue As String

    Dim _id1 As Integer
    Dim _id2 As Integer
    Dim _id3 As Integer
    Dim _id4 As Integer

    Dim _primaryKey As String
    Dim _secondaryKey As String

#Region "Windows Form Designer generated code"

    ''' <summary>
    ''' Created at field initialization, so these exist before the constructor moves them into the
    ''' strip.
    ''' </summary>
    Friend WithEvents GroupBoxOne As New System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxTwo As New System.Windows.Forms.GroupBox
    Friend WithEvents ButtonOne As New System.Windows.Forms.Button
    Friend WithEvents ButtonTwo As New System.Windows.Forms.Button
    Friend WithEvents ButtonThree As New System.Windows.Forms.Button
    Friend WithEvents ButtonFour As New System.Windows.Forms.Button
    Friend WithEvents ButtonFive As New System.Windows.Forms.Button
    Friend WithEvents ButtonSix As New System.Windows.Forms.Button
    Friend WithEvents ButtonSeven As New System.Windows.Forms.Button
    Friend WithEvents GroupBoxThree As New System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Without New this stays Nothing until assigned; it is not the column inserted in the
    ''' constructor.
    ''' </summary>
    Friend WithEvents CheckBoxColumnOne As System.Windows.Forms.DataGridViewCheckBoxColumn
#End Region

End Class

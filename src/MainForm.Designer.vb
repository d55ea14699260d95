Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

' MainForm's view. The first commit's pieces use these controls but hold no InitializeComponent
' (MainForm.vb calls it); this one creates the controls the code uses, in the plainest layout:
' one scrolling flow of the fields and buttons, then the grids.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' Used by the pieces and declared by none.
    Friend CodeBox As TextBox
    Friend CreditBox As TextBox
    Friend DebitBox As TextBox
    Friend ModeBox As TextBox
    Friend TitleBox As TextBox
    Friend NoteControl As TextBox
    Friend _nameTextBox As TextBox
    Friend StartDateLabel As Label
    Friend TypeLabel As Label
    Friend StartDatePicker As DateTimePicker
    Friend OwnerLookUp As LookUpEdit
    Friend StatusLookUp As LookUpEdit
    Friend UnitLookUp As LookUpEdit
    Friend _accountLookUp As LookUpEdit
    Friend _modeLookUp As LookUpEdit
    Friend ItemRepositoryLookUp As RepositoryItemSearchLookUpEdit
    Friend UnitRepositoryLookUp As RepositoryItemSearchLookUpEdit
    Friend StoreRepositoryLookUp As RepositoryItemSearchLookUpEdit
    Private _layoutDataSet As New DataSet
    Private _lookUpDataSet As New DataSet
    Private _typeDataSet As New DataSet
    Private _unitDataSet As New DataSet
    Private _summaryTable As DataTable

    Private Sub InitializeComponent()
        _components = CreateContainer()
        ' MainForm.vb
        BaseBox = CreateTextBox()
        CodeLabel = CreateLabel()
        EndDatePicker = CreateDateTimePicker()
        DueDatePicker = CreateDateTimePicker()
        _codeTextBox = CreateTextBox()
        EndDateLabel = CreateLabel()
        _totalLabel = CreateLabel()
        EditButton = CreateButton()
        PrintButton = CreateButton()
        SaveButton = CreateButton()
        TitleLabel = CreateLabel()
        _endDatePicker = CreateDateTimePicker()
        AmountLabel = CreateLabel()
        BalanceTextBox = CreateTextBox()
        BalanceBox = CreateTextBox()
        LeftPanel = CreatePanel()
        CategoryComboBox = CreateComboBox()
        DatePicker = CreateDateTimePicker()
        UnitLabel = CreateLabel()
        AmountTextBox = CreateTextBox()
        CategoryLabel = CreateLabel()
        RemarkBox = CreateTextBox()
        WeightLabel = CreateLabel()
        ExpiryDatePicker = CreateDateTimePicker()
        GrossLabel = CreateLabel()
        GrossBox = CreateTextBox()
        NetLabel = CreateLabel()
        VolumeLabel = CreateLabel()
        VolumeCombo = CreateComboBox()
        VolumeBox = CreateTextBox()
        FileOpenDialog = CreateOpenFileDialog()
        _categoryLookUp = CreateLookUpEdit()
        RateLookUp = CreateLookUpEdit()
        DateToLookUp = CreateLookUpEdit()
        DateFromLookUp = CreateLookUpEdit()
        _groupLookUp = CreateLookUpEdit()
        ProjectCombo = CreateComboBox()
        ExtraBox = CreateTextBox()
        ActiveCheck = CreateCheckBox()
        ExportLabel = CreateLabel()
        NotesLabel = CreateLabel()
        MainGrid = CreateGridControl()
        MainGridView = CreateGridView()
        ProductGrid = CreateGridControl()
        ProductGridView = CreateGridView()
        SupplierGrid = CreateGridControl()
        LookupGridView = CreateGridView()
        WarehouseGrid = CreateGridControl()
        _detailGridView = CreateGridView()
        LinesGrid = CreateGridControl()
        _itemGridView = CreateGridView()
        LinesQtyColumn = CreateGridColumn()
        ' MainForm's pieces ImportPurchase, SalesOrder, HeaderDetailSave, FormState, FreightCalculation and the controls above that no piece declares
        txtNGAYCHUNGTU = CreateDateTimePicker()
        btnChapNhan = CreateButton()
        txtTyGiaTrans = CreateTextBox()
        txtMAHANGIMPORT = CreateTextBox()
        txtTENMAHANGIMPORT = CreateTextBox()
        NoteBox = CreateTextBox()
        cboPONHAP = CreateLookUpEdit()
        lblLOAIDONVITINHTRANS = CreateLabel()
        cboDraftTa = CreateLookUpEdit()
        cboINCOTERM = CreateLookUpEdit()
        cboNCC = CreateLookUpEdit()
        cboMATIENTE = CreateLookUpEdit()
        cboHOPGONGMUA = CreateLookUpEdit()
        _startDatePicker = CreateDateTimePicker()
        _documentNoBox = CreateTextBox()
        _paidBox = CreateTextBox()
        _depositBox = CreateTextBox()
        _referenceBox = CreateTextBox()
        _weightBox = CreateTextBox()
        _driverBox = CreateTextBox()
        _plateBox = CreateTextBox()
        _vehicleLookUp = CreateLookUpEdit()
        _statusLabel = CreateLabel()
        _sellerLookUp = CreateLookUpEdit()
        _addressLookUp = CreateLookUpEdit()
        _customerGroupLookUp = CreateLookUpEdit()
        _unitLookUp = CreateLookUpEdit()
        _driverLookUp = CreateLookUpEdit()
        DetailGroupBox = CreateGroupBox()
        ArrivalDatePicker = CreateDateTimePicker()
        DeleteButton = CreateButton()
        CloseButton = CreateButton()
        AddButton = CreateButton()
        NumberBox = CreateTextBox()
        QuantityBox = CreateTextBox()
        WeightBox = CreateTextBox()
        RightPanel = CreatePanel()
        NetBox = CreateTextBox()
        HeightBox = CreateTextBox()
        WidthBox = CreateTextBox()
        LengthBox = CreateTextBox()
        StatusLabel = CreateLabel()
        DescriptionBox = CreateTextBox()
        ReferenceBox = CreateTextBox()
        CommentBox = CreateTextBox()
        SummaryLabel = CreateLabel()
        TypeLookUp = CreateLookUpEdit()
        LocationLookUp = CreateLookUpEdit()
        _sourceLookUp = CreateLookUpEdit()
        ModeLookUp = CreateLookUpEdit()
        _branchLookUp = CreateLookUpEdit()
        TotalQuantityBox = CreateTextBox()
        RemainingQuantityBox = CreateTextBox()
        LoadedQuantityBox = CreateTextBox()
        CodeBox = CreateTextBox()
        CreditBox = CreateTextBox()
        DebitBox = CreateTextBox()
        ModeBox = CreateTextBox()
        TitleBox = CreateTextBox()
        NoteControl = CreateTextBox()
        _nameTextBox = CreateTextBox()
        StartDateLabel = CreateLabel()
        TypeLabel = CreateLabel()
        StartDatePicker = CreateDateTimePicker()
        OwnerLookUp = CreateLookUpEdit()
        StatusLookUp = CreateLookUpEdit()
        UnitLookUp = CreateLookUpEdit()
        _accountLookUp = CreateLookUpEdit()
        _modeLookUp = CreateLookUpEdit()
        ItemRepositoryLookUp = CreateSearchLookUpEdit()
        UnitRepositoryLookUp = CreateSearchLookUpEdit()
        StoreRepositoryLookUp = CreateSearchLookUpEdit()
        ' MainForm's pieces SetupAndSave, CommandsAndReports, JournalPosting, CashVouchers, FileImport, TruckOrder and LookupsAndFactories
        Button1 = CreateButton()
        Button3 = CreateButton()
        AddItemButton = CreateButton()
        CancelEditButton = CreateButton()
        ItemCodeBox = CreateTextBox()
        SubtotalBox = CreateTextBox()
        PaidBox = CreateTextBox()
        CategoryCombo = CreateComboBox()
        EntryDatePicker = CreateDateTimePicker()
        txtRBpokok = CreateTextBox()
        lblHMAmount = CreateTextBox()
        cmbHMPaymentType = CreateComboBox()
        txtHMTotalBayarFinal = CreateTextBox()
        TextBox18 = CreateTextBox()
        txtHMLebih = CreateTextBox()
        lblTPaymentID = CreateLabel()
        txtTItemMCode = CreateTextBox()
        txtCBank = CreateLookUpEdit()
        NoteTextBox = CreateTextBox()
        TypeComboBox = CreateComboBox()
        LookupEdit = CreateLookUpEdit()
        _paymentTextBox = CreateTextBox()
        _typeLookUp = CreateLookUpEdit()
        _primaryLookUp = CreateLookUpEdit()
        _secondaryLookUp = CreateLookUpEdit()
        _detailLookUp = CreateLookUpEdit()
        lkpBranch = CreateLookUpEdit()
        pnlEditOrder = CreatePanel()
        cboFrom = CreateLookUpEdit()
        cboTo = CreateLookUpEdit()
        cbbbranchpr = CreateLookUpEdit()
        GeneralSearchLookUp = New SearchLookUpEdit()
        _filterTextBox = CreateTextBox()
        _primaryComboBox = CreateComboBox()
        _secondaryComboBox = CreateComboBox()
        _itemLookUp = CreateLookUpEdit()
        _customerLookUp = CreateLookUpEdit()
        _classLookUp = CreateLookUpEdit()
        _keyLookUp = CreateLookUpEdit()
        _valueColumn = CreateGridColumn()
        _entryColumn = CreateGridColumn()
        GoodsRepository = CreateSearchLookUpEdit()
        LaborRepository = CreateSearchLookUpEdit()
        LookupRepository = CreateSearchLookUpEdit()
        AmountRepository = CreateTextEdit()
        ItemCheckRepository = CreateCheckEdit()
        FlagCheckRepository = CreateCheckEdit()
        GridContextMenu = CreateContextMenu(_components)

        ' The grids: the document list and the four entry grids.
        MainGrid.MainView = MainGridView
        ProductGrid.MainView = ProductGridView
        SupplierGrid.MainView = LookupGridView
        WarehouseGrid.MainView = _detailGridView
        LinesGrid.MainView = _itemGridView
        _itemGridView.Columns.AddRange(New GridColumn() {LinesQtyColumn, _valueColumn, _entryColumn})
        LinesGrid.RepositoryItems.AddRange(New RepositoryItem() {ItemRepositoryLookUp, UnitRepositoryLookUp, StoreRepositoryLookUp,
            GoodsRepository, LaborRepository, LookupRepository, AmountRepository, ItemCheckRepository, FlagCheckRepository})
        ' The screens merged into MainForm each name the document list's view differently.
        grvList = MainGridView
        DGV = MainGridView
        sluBranch = MainGridView
        _summaryGridView = MainGridView
        _recordsGridView = MainGridView
        MainGrid.ContextMenuStrip = GridContextMenu
        For Each grid As Control In New Control() {MainGrid, ProductGrid, SupplierGrid, WarehouseGrid, LinesGrid}
            grid.Size = New Size(900, 160)
        Next

        AddButton.Text = "Add"
        EditButton.Text = "Edit"
        SaveButton.Text = "Save"
        DeleteButton.Text = "Delete"
        PrintButton.Text = "Print"
        CloseButton.Text = "Close"
        btnChapNhan.Text = "OK"
        Button1.Text = "Load"
        Button3.Text = "Save voucher"
        AddItemButton.Text = "Post"
        CancelEditButton.Text = "Cancel"
        ExpiryDatePicker.ShowCheckBox = True

        Dim fields As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        AddControls(fields, New Control() {Button1, AddButton, EditButton, SaveButton, CancelEditButton, DeleteButton, PrintButton, CloseButton,
            btnChapNhan, Button3, AddItemButton, GeneralSearchLookUp, _filterTextBox, _keyLookUp, _customerLookUp, _itemLookUp, _classLookUp,
            _primaryComboBox, _secondaryComboBox, CategoryCombo, TypeComboBox, LookupEdit, EntryDatePicker, ItemCodeBox, PaidBox, SubtotalBox,
            NoteTextBox, _paymentTextBox, _typeLookUp, _primaryLookUp, _secondaryLookUp, _detailLookUp, lkpBranch, cboFrom, cboTo, cbbbranchpr,
            txtRBpokok, lblHMAmount, cmbHMPaymentType, txtHMTotalBayarFinal, TextBox18, txtHMLebih, lblTPaymentID, txtTItemMCode, txtCBank,
            CodeLabel, _codeTextBox, NumberBox, _documentNoBox, CodeBox, TitleLabel, TitleBox, _nameTextBox, AmountLabel, _totalLabel,
            StatusLabel, _statusLabel, SummaryLabel, ExportLabel, NotesLabel, CategoryLabel, lblLOAIDONVITINHTRANS,
            EndDateLabel, _endDatePicker, DueDatePicker, EndDatePicker, StartDateLabel, StartDatePicker, _startDatePicker,
            DatePicker, txtNGAYCHUNGTU, ArrivalDatePicker, WeightLabel, ExpiryDatePicker,
            TypeLabel, TypeLookUp, UnitLabel, UnitLookUp, _unitLookUp, _categoryLookUp, _groupLookUp, _sourceLookUp, _accountLookUp,
            RateLookUp, DateFromLookUp, DateToLookUp, LocationLookUp, ModeLookUp, _modeLookUp, _branchLookUp, OwnerLookUp, StatusLookUp,
            _sellerLookUp, _customerGroupLookUp, _addressLookUp, _vehicleLookUp, _driverLookUp,
            cboDraftTa, cboNCC, cboINCOTERM, cboMATIENTE, cboHOPGONGMUA, cboPONHAP, ProjectCombo, CategoryComboBox, VolumeLabel, VolumeCombo,
            BaseBox, ExtraBox, RemarkBox, BalanceTextBox, BalanceBox, AmountTextBox, QuantityBox, DebitBox, CreditBox, ModeBox,
            _paidBox, _depositBox, _referenceBox, ReferenceBox, DescriptionBox, CommentBox, NoteBox, NoteControl,
            GrossLabel, GrossBox, NetLabel, NetBox, WeightBox, _weightBox, LengthBox, WidthBox, HeightBox, VolumeBox, _driverBox, _plateBox,
            txtTyGiaTrans, txtMAHANGIMPORT, txtTENMAHANGIMPORT, TotalQuantityBox, LoadedQuantityBox, RemainingQuantityBox, ActiveCheck,
            DetailGroupBox, LeftPanel, RightPanel, pnlEditOrder,
            MainGrid, LinesGrid, ProductGrid, WarehouseGrid, SupplierGrid})
        AddControl(GetControls(Me), fields)

        ' The handlers the pieces name.
        AddLoadHandler(Me, AddressOf InitializeControls)
        AddLoadHandler(Me, AddressOf ImportRows)
        AddLoadHandler(Me, AddressOf OnFormLoad)
        AddShownHandler(Me, AddressOf OnFormShown)
        AddShownHandler(Me, AddressOf OnFormShown2)
        AddHandler FormClosing, AddressOf OnFormClosing
        AddHandler FormClosing, AddressOf OnFormClosing2
        AddHandler Button1.Click, AddressOf OnLoadClicked
        AddHandler AddButton.Click, AddressOf HandleStartClick
        AddHandler EditButton.Click, AddressOf HandleConfirmClick
        AddHandler SaveButton.Click, AddressOf HandleSaveClick
        AddHandler CancelEditButton.Click, AddressOf OnCancelClicked
        AddHandler DeleteButton.Click, AddressOf OnConfirmSave
        AddHandler PrintButton.Click, AddressOf ViewDetails
        AddHandler CloseButton.Click, AddressOf OnResetClicked
        AddHandler btnChapNhan.Click, AddressOf OnSaveClick
        AddHandler Button3.Click, AddressOf HandleSaveClick2
        AddHandler AddItemButton.Click, AddressOf SaveNewRecord
        AddHandler MainGridView.Click, AddressOf OnGridSelectionChanged
        AddHandler MainGridView.DoubleClick, AddressOf OnEditClicked
        AddHandler MainGridView.KeyDown, AddressOf OnGridKeyDown
        AddHandler MainGridView.KeyDown, AddressOf OnDetailKeyDown
        AddHandler LookupGridView.KeyDown, AddressOf HandleGridKeyDown
        AddHandler LookupGridView.KeyDown, AddressOf OnItemGridKeyDown
        AddHandler ProductGridView.DoubleClick, AddressOf ReloadGridData
        AddHandler ProductGridView.CellValueChanging, AddressOf OnFirstCellEdited
        AddHandler ProductGridView.CellValueChanged, AddressOf OnFirstGridCellChanged
        AddHandler _detailGridView.CellValueChanging, AddressOf OnSecondCellEdited
        AddHandler _detailGridView.CellValueChanged, AddressOf OnSecondGridCellChanged
        AddHandler _itemGridView.CellValueChanging, AddressOf OnThirdCellEdited
        AddHandler _itemGridView.CellValueChanged, AddressOf GridCellValueChanged
        AddHandler _itemGridView.KeyDown, AddressOf OnGridKeyDown2
        AddHandler _itemGridView.ShownEditor, AddressOf OnGridRowChanged
        AddHandler _itemGridView.FocusedColumnChanged, AddressOf OnFocusedColumnChanged
        AddHandler _itemGridView.CustomDrawRowIndicator, AddressOf OnRowIndicatorDraw
        AddHandler QuantityBox.KeyPress, AddressOf OnQuantityKeyPress
        AddHandler _codeTextBox.KeyPress, AddressOf OnCodeKeyPress
        For Each box As TextBox In New TextBox() {BaseBox, ExtraBox, BalanceTextBox, PaidBox, AmountTextBox}
            AddHandler box.KeyPress, AddressOf OnAmountKeyPress
            AddHandler box.Leave, AddressOf ReloadRecords
        Next
        For Each box As TextBox In New TextBox() {_codeTextBox, _paymentTextBox}
            AddHandler box.Enter, AddressOf HighlightOnEnter
            AddHandler box.Leave, AddressOf ClearHighlightOnLeave
        Next
        AddHandler _codeTextBox.Validating, AddressOf ValidateCodeField
        AddHandler _paymentTextBox.Validating, AddressOf ValidateNameField
        AddHandler BalanceBox.KeyDown, AddressOf DeleteCurrentRecord
        AddHandler TypeComboBox.Validating, AddressOf LoadLookupItems
        AddHandler FileOpenDialog.FileOk, AddressOf ImportFile
        For Each lookUp As LookUpEdit In New LookUpEdit() {DateFromLookUp, DateToLookUp, lkpBranch, cboFrom, _categoryLookUp, cbbbranchpr, _groupLookUp}
            AddHandler lookUp.KeyDown, AddressOf HandleHotKeys
        Next
        AddHandler cboFrom.Validating, AddressOf RecalculateQuantities
        AddHandler cbbbranchpr.Validating, AddressOf RefreshLookUpValues
        AddHandler _categoryLookUp.Validating, AddressOf RecomputeGridTotals
        AddHandler GeneralSearchLookUp.Popup, AddressOf OnSearchPopupOpened
        For Each repository As RepositoryItemSearchLookUpEdit In New RepositoryItemSearchLookUpEdit() {GoodsRepository, LaborRepository, LookupRepository}
            AddHandler repository.Popup, AddressOf PrepareSearchPopup
        Next
        AddHandler GoodsRepository.EditValueChanged, AddressOf LoadSearchSelection
        AddHandler LaborRepository.EditValueChanged, AddressOf LoadBalanceSelection
        AddHandler LookupRepository.EditValueChanged, AddressOf LoadAlternateSelection
        AddHandler AmountRepository.Validating, AddressOf OnTextEditValidating
        AddHandler ItemCheckRepository.CheckedChanged, AddressOf OnDiscountCalc
        AddHandler FlagCheckRepository.CheckedChanged, AddressOf OnTaxCalc
        AddHandler _keyLookUp.KeyDown, AddressOf OnSearchKeyDown
        AddHandler _filterTextBox.KeyPress, AddressOf OnKeyPressFilter
        For Each combo As ComboBox In New ComboBox() {_primaryComboBox, CategoryComboBox, _secondaryComboBox}
            AddHandler combo.KeyDown, AddressOf OnFormKeyDown
        Next
        AddHandler _customerLookUp.ButtonClick, AddressOf OnCustomerButtonPressed
        AddHandler _classLookUp.ButtonClick, AddressOf OnCategoryButtonPressed
        AddHandler _groupLookUp.ButtonClick, AddressOf OnGroupButtonPressed
        AddHandler _categoryLookUp.ButtonClick, AddressOf OnUnitButtonPressed
        AddHandler _itemLookUp.ButtonClick, AddressOf OnItemButtonPressed
        ' The list's commands.
        GridContextMenu.Items.Add("Summary report", Nothing, AddressOf OpenSummary)
        GridContextMenu.Items.Add("List report", Nothing, AddressOf OpenReport)
        GridContextMenu.Items.Add("Transfer credit", Nothing, AddressOf TransferCredit)
        GridContextMenu.Items.Add("Transfer debit", Nothing, AddressOf TransferDebit)
        GridContextMenu.Items.Add("Print receipt", Nothing, AddressOf ApplySelectedRow)
        GridContextMenu.Items.Add("Delete", Nothing, AddressOf DeleteRecord)
        GridContextMenu.Items.Add("Import", Nothing, AddressOf ChooseImportFile)
        GridContextMenu.Items.Add("Export", Nothing, AddressOf ExportGrid)
        GridContextMenu.Items.Add("Layout", Nothing, AddressOf ConfigureGrid)
        GridContextMenu.Items.Add("Open order", Nothing, AddressOf ValidateAndOpenRecord)
        GridContextMenu.Items.Add("Show order panel", Nothing, AddressOf ShowDetailPanel)
        GridContextMenu.Items.Add("Hide order panel", Nothing, AddressOf HideDetailPanel)
        GridContextMenu.Items.Add("Order report", Nothing, AddressOf OpenReportScreen)
        GridContextMenu.Items.Add("Customer", Nothing, AddressOf OnCustomerOpen)
        GridContextMenu.Items.Add("Add line", Nothing, AddressOf OnAddClick)
        GridContextMenu.Items.Add("Approve amount", Nothing, AddressOf OnAmountChanged)
        GridContextMenu.Items.Add("Approve deletion", Nothing, AddressOf OnDeleteRowClick)
        GridContextMenu.Items.Add("Apply", Nothing, AddressOf OnApplyClick)
        GridContextMenu.Items.Add("Report", Nothing, AddressOf OnReportClick)
        GridContextMenu.Items.Add("Print lines", Nothing, AddressOf OnPrintClick)
        GridContextMenu.Items.Add("Export lines", Nothing, AddressOf OnExportClick)
        GridContextMenu.Items.Add("Line caption", Nothing, AddressOf OnPreviewClick)
        ClientSize = New Size(960, 640)
        Text = "MainForm"
    End Sub

    Private Shared Sub AddControls(ByVal container As Control, ByVal controls As Control())
        container.Controls.AddRange(controls)
    End Sub

    ' Members the pieces call that the first commit does not hold.

    ''' <summary>Readies the two entry grids, each with its one blank row.</summary>
    Private Sub PrepareGrids()
        ResetLinesTable()
        apjd()
    End Sub

    ''' <summary>
    ''' A new lines table with the columns of the lines grid and one blank row, which RefreshDetails
    ''' fills before adding the next.
    ''' </summary>
    Private Sub ResetLinesTable()
        _linesTable = New DataTable()
        For Each column As GridColumn In _itemGridView.Columns
            If column.FieldName <> "" AndAlso Not _linesTable.Columns.Contains(column.FieldName) Then _linesTable.Columns.Add(column.FieldName)
        Next
        _linesTable.Rows.Add()
        LinesGrid.DataSource = _linesTable
    End Sub

    ''' <summary>
    ''' A new order-lines table with the columns RefreshReport copies and one blank row, shown in the
    ''' grid whose view RefreshReport sizes.
    ''' </summary>
    Private Sub apjd()
        _detailTable = New DataTable()
        For Each name As String In New String() {"MaGH", "TenMakhachhang", "T_ngay", "SoLuong", "DiaChi", "Mahang", "Hinhthuc", "MaKH"}
            _detailTable.Columns.Add(name)
        Next
        _detailTable.Rows.Add()
        SupplierGrid.DataSource = _detailTable
    End Sub

    ' ConfigureControls, LoadNewRecord and ShowSelectedRow also call these three. The first commit
    ' holds no trace of the queries or tables behind them (the SQL around them is blanked), so they
    ' change nothing: the document's lines stay unfiltered, new documents start with no defaults and
    ' the list's summary is what SaveSummary shows.
    Private Sub ApplyFilter(ByVal unit As String)
    End Sub

    Private Sub LoadDefaults()
    End Sub

    Private Sub LoadSummary()
    End Sub

    ' The same holds for these: F5 refills the three lists, an import adds the codes its file names
    ' and a used truck names its registration, through queries the first commit does not hold.
    Private Sub LoadPrimaryList()
    End Sub

    Private Sub LoadCategoryList()
    End Sub

    Private Sub LoadSecondaryList(ByVal filter As String)
    End Sub

    Private Sub InsertMissingItem(ByVal listName As String, ByVal code As String)
    End Sub

    Private Sub CboCaptions(ByVal plate As String, ByVal fromDate As String)
    End Sub
End Class

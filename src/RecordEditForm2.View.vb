Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report

' RecordEditForm2's view. Its Designer file declares the controls and calls InitializeComponent, which
' the first commit does not hold; this one creates the controls the code uses, in the plainest layout
' (one scrolling flow of the fields and buttons, then the grids), and wires the handlers the pieces name.
Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ' Used by the pieces and declared by none.
    Friend RecordIdBox As TextBox
    Friend SummaryTextBox As TextBox
    Friend NameTextBox As TextBox
    Friend InfoBox2 As TextBox
    Friend InfoBox3 As TextBox
    Friend InfoBox4 As TextBox
    Friend AmountBox1 As TextBox
    Friend AmountBox2 As TextBox
    Friend AmountBox3 As TextBox
    Friend AmountBox4 As TextBox
    Friend AmountBox5 As TextBox
    Friend SplitBox1 As TextBox
    Friend SplitBox2 As TextBox
    Friend SplitBox3 As TextBox
    Friend SplitBox4 As TextBox
    Friend SplitBox5 As TextBox
    Friend SplitBox6 As TextBox
    Friend SplitBox7 As TextBox
    Friend SplitBox8 As TextBox
    Friend RemarkBox1 As TextBox
    Friend RemarkBox2 As TextBox
    Friend RemarkBox3 As TextBox
    Friend RemarkBox4 As TextBox
    Friend RemarkBox5 As TextBox
    Friend ExtraBox1 As TextBox
    Friend ExtraBox2 As TextBox
    Friend ExtraBox3 As TextBox
    Friend QuantityBox As TextBox
    Friend StatusLabel1 As Label
    Friend StatusLabel2 As Label
    Friend StatusLabel3 As Label
    Friend DetailGridControl As GridControl
    Friend DetailGridView As GridView
    Friend MasterGridControl As GridControl
    Friend MasterGridView As GridView

    Private Sub InitializeComponent()
        _components = CreateContainer()
        CodeTextBox = CreateTextBox()
        gridTuyen = CreateGridControl()
        gvTuyen = CreateGridView()
        Label1 = CreateLabel()
        Label2 = CreateLabel()
        TextBox1 = CreateTextBox()
        _toDatePicker = CreateDateTimePicker()
        _fromDatePicker = CreateDateTimePicker()
        Button2 = CreateButton()
        _editButton = CreateButton()
        _deleteButton = CreateButton()
        Button5 = CreateButton()
        Button6 = CreateButton()
        _cancelButton = CreateButton()
        TextBox2 = CreateTextBox()
        DateTimePicker3 = CreateDateTimePicker()
        DatePicker = CreateDateTimePicker()
        NoteTextBox = CreateTextBox()
        _categoryComboBox = CreateComboBox()
        Label10 = CreateLabel()
        PrimaryInfoBox = CreateTextBox()
        BaseAmount = CreateTextBox()
        Label14 = CreateLabel()
        TextBox11 = CreateTextBox()
        Label17 = CreateLabel()
        Label22 = CreateLabel()
        Label23 = CreateLabel()
        Label26 = CreateLabel()
        TextBox17 = CreateTextBox()
        TextBox18 = CreateTextBox()
        GroupBox1 = CreateGroupBox()
        TextBox19 = CreateTextBox()
        TextBox20 = CreateTextBox()
        LookUpEdit1 = CreateLookUpEdit()
        GridControl1 = CreateGridControl()
        GridView1 = CreateGridView()
        LookUpEdit2 = CreateLookUpEdit()
        GridView2 = CreateGridView()
        TextBox21 = CreateTextBox()
        TextBox22 = CreateTextBox()
        CountLabel = CreateLabel()
        TextBox23 = CreateTextBox()
        TextBox24 = CreateTextBox()
        TextBox25 = CreateTextBox()
        TextBox26 = CreateTextBox()
        TextBox27 = CreateTextBox()
        PaidBox = CreateTextBox()
        PrimarySplit = CreateTextBox()
        TextBox30 = CreateTextBox()
        Label41 = CreateLabel()
        AdjustmentBox = CreateTextBox()
        FreightBox = CreateTextBox()
        Insurance = CreateTextBox()
        cmb_report = CreateComboBox()
        gr_data = CreateGridControl()
        gr_view = CreateGridView()
        cmb_drivers = CreateLookUpEdit()
        ExtraChargeBox = CreateTextBox()
        OtherChargeBox = CreateTextBox()
        TotalBox = CreateTextBox()
        ChargeBox = CreateTextBox()
        RecordComboBox = CreateComboBox()
        CurrencyLabel = CreateLabel()
        RemarkTextBox = CreateTextBox()
        RowCountLabel = CreateLabel()
        SelectedCountLabel = CreateLabel()
        BranchComboBox = CreateComboBox()
        PrefixBox = CreateTextBox()
        CombinedBox = CreateTextBox()
        ItemsGrid = CreateGridControl()
        ItemsView = CreateGridView()
        ProductLookUp = CreateLookUpEdit()
        FirstColumn = CreateGridColumn()
        SearchView = CreateGridView()
        HandlingBox = CreateTextBox()
        DiscountBox = CreateTextBox()
        BalanceBox = CreateTextBox()
        WithholdingBox = CreateTextBox()
        ServiceBox = CreateTextBox()
        SubtotalBox = CreateTextBox()
        aiab = CreateTextBox()
        aiad = CreateTextBox()
        aiae = CreateTextBox()
        aiag = CreateTextBox()
        aiai = CreateTextBox()
        aiaz = CreateLabel()
        aids = CreateTextBox()
        aidw = CreateTextBox()
        aiea = CreateLabel()
        aieb = CreateTextBox()
        aiec = CreateTextBox()
        aiee = CreateTextBox()
        aief = CreateTextBox()
        aieh = CreateTextBox()
        aiem = CreateTextBox()
        aien = CreateTextBox()
        aiep = CreateTextBox()
        aier = CreateTextBox()
        aies = CreateTextBox()
        aiet = CreateTextBox()
        aiev = CreateTextBox()
        aiex = CreateTextBox()
        lblcode = CreateLabel()
        txtnet = CreateTextBox()
        StatusLabel = CreateLabel()
        txtavr = CreateTextBox()
        wagen = CreateTextBox()
        txtvazn = CreateTextBox()
        txtdambar = CreateTextBox()
        cmbsupcert = CreateComboBox()
        RemarkBox = CreateTextBox()
        DetailTextBox1 = CreateTextBox()
        DetailTextBox2 = CreateTextBox()
        DetailTextBox3 = CreateTextBox()
        DetailTextBox4 = CreateTextBox()
        DetailTextBox5 = CreateTextBox()
        txttolor = CreateTextBox()
        txtordertype = CreateTextBox()
        dgvexpense = CreateGridView()
        cmbsupcode = CreateLookUpEdit()
        txtVacd = CreateTextBox()
        NumberLabel = CreateLabel()
        ValueBox1 = CreateTextBox()
        ValueBox2 = CreateTextBox()
        ValueBox3 = CreateTextBox()
        ValueBox4 = CreateTextBox()
        ValueBox5 = CreateTextBox()
        ValueBox6 = CreateTextBox()
        ValueBox7 = CreateTextBox()
        ValueBox8 = CreateTextBox()
        txtmaliat = CreateTextBox()
        txttoolshdn = CreateTextBox()
        ValueBox9 = CreateTextBox()
        ValueBox10 = CreateTextBox()
        txthavale = CreateTextBox()
        Txt_SOTIEN = CreateTextBox()
        TxtTgian = CreateTextBox()
        CbxDV = CreateComboBox()
        Txt_DonGia = CreateTextBox()
        Txt_NDung = CreateTextBox()
        GV_DuLieu = CreateGridView()
        Txt_Ma = CreateLookUpEdit()
        Txt_TenDV = CreateTextBox()
        txtsthuc = CreateTextBox()
        txtSDTChuXe = CreateTextBox()
        lblTachChu = CreateLabel()
        txtTenNguoiLaiXe = CreateTextBox()
        txtSDTNguoiLaiXe = CreateTextBox()
        txtBienSoXe = CreateTextBox()
        txtTaiTrongXe = CreateTextBox()
        cbLoaiXe = CreateComboBox()
        txtDonGiaKhauHao = CreateTextBox()
        txtQuangDuongTinhPhi = CreateTextBox()
        txtDesc = CreateTextBox()
        txtLoaiPhieuID = CreateTextBox()
        txtNguoiNhapID = CreateTextBox()
        cboLoaiPhuongTien = CreateLookUpEdit()
        txtQuangDuongVuotRay = CreateTextBox()
        txtQuangDuongTinhDuoc = CreateTextBox()
        txtSoKhoiTinh = CreateTextBox()
        txtNguoiNhapName = CreateTextBox()
        txtNguoiLaiXeID = CreateTextBox()
        txtNguoiLaiXePhu1ID = CreateTextBox()
        txtNguoiLaiXePhu2ID = CreateTextBox()
        TextBox28 = CreateTextBox()
        TextBox29 = CreateTextBox()
        Label121 = CreateLabel()
        txtPHIP04 = CreateTextBox()
        txtPHIP05 = CreateTextBox()
        txtPHIP06 = CreateTextBox()
        txtthanhtien = CreateTextBox()
        txtPHIP01 = CreateTextBox()
        lblRowCount = CreateLabel()
        lblRecordCount = CreateLabel()
        gridEX = CreateGridControl()
        txtPHIP20 = CreateTextBox()
        txtPHIV03 = CreateTextBox()
        txtPHIV07 = CreateTextBox()
        txtPHIV05 = CreateTextBox()
        txtPHIV01 = CreateTextBox()
        txtDGGOC = CreateTextBox()
        IdLabel = CreateLabel()
        AmountTextBox = CreateTextBox()
        RateTextBox = CreateTextBox()
        TypeComboBox = CreateComboBox()
        ModeButton = CreateButton()
        StatusComboBox = CreateComboBox()
        ReferenceTextBox = CreateTextBox()
        CodeLookUpEdit = CreateLookUpEdit()
        QuantityTextBox = CreateTextBox()
        CaptionLabel = CreateLabel()
        SecondaryInfoBox = CreateTextBox()
        ItemComboBox = CreateComboBox()
        MainGridControl = CreateGridControl()
        MainGridView = CreateGridView()
        cboMonth = CreateComboBox()
        grdList = CreateGridControl()
        grdListView = CreateGridView()
        txtQuarter = CreateLookUpEdit()
        GridControl2 = CreateGridControl()
        RecordIdBox = CreateTextBox()
        SummaryTextBox = CreateTextBox()
        NameTextBox = CreateTextBox()
        InfoBox2 = CreateTextBox()
        InfoBox3 = CreateTextBox()
        InfoBox4 = CreateTextBox()
        AmountBox1 = CreateTextBox()
        AmountBox2 = CreateTextBox()
        AmountBox3 = CreateTextBox()
        AmountBox4 = CreateTextBox()
        AmountBox5 = CreateTextBox()
        SplitBox1 = CreateTextBox()
        SplitBox2 = CreateTextBox()
        SplitBox3 = CreateTextBox()
        SplitBox4 = CreateTextBox()
        SplitBox5 = CreateTextBox()
        SplitBox6 = CreateTextBox()
        SplitBox7 = CreateTextBox()
        SplitBox8 = CreateTextBox()
        RemarkBox1 = CreateTextBox()
        RemarkBox2 = CreateTextBox()
        RemarkBox3 = CreateTextBox()
        RemarkBox4 = CreateTextBox()
        RemarkBox5 = CreateTextBox()
        ExtraBox1 = CreateTextBox()
        ExtraBox2 = CreateTextBox()
        ExtraBox3 = CreateTextBox()
        QuantityBox = CreateTextBox()
        StatusLabel1 = CreateLabel()
        StatusLabel2 = CreateLabel()
        StatusLabel3 = CreateLabel()

        ContextMenuStrip1 = CreateContextMenu(_components)

        ' The grids and the views they show. The screens merged into RecordEditForm2 name the
        ' record list and the detail lines each in their own way.
        gridTuyen.MainView = gvTuyen
        GridControl1.MainView = GridView1
        GridControl2.MainView = GridView2
        gr_data.MainView = gr_view
        ItemsGrid.MainView = ItemsView
        ItemsView.Columns.Add(FirstColumn)
        MainGridControl.MainView = MainGridView
        grdList.MainView = grdListView
        gridEX.MainView = GV_DuLieu
        MasterGridControl = MainGridControl
        MasterGridView = MainGridView
        RecordsGridView = MainGridView
        ListGridView = MainGridView
        DetailGridControl = grdList
        DetailGridView = grdListView
        Dim expenseGrid As GridControl = CreateGridControl()
        expenseGrid.MainView = dgvexpense
        Dim searchGrid As GridControl = CreateGridControl()
        searchGrid.MainView = SearchView
        Dim grids As Control() = {MainGridControl, grdList, GridControl1, GridControl2, gridTuyen, gr_data, ItemsGrid, gridEX, expenseGrid, searchGrid}
        For Each grid As Control In grids
            grid.Size = New Size(900, 160)
        Next
        MainGridControl.ContextMenuStrip = ContextMenuStrip1
        _cancelButton.Text = "New"
        _editButton.Text = "Edit"
        Button5.Text = "Save"
        _deleteButton.Text = "Delete"
        Button2.Text = "Cancel"
        Button6.Text = "Close"

        Dim fields As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        AddControls(fields, New Control() {
            Button2, _editButton, _deleteButton, Button5, Button6, _cancelButton, ModeButton, CodeTextBox, Label1, Label2,
            TextBox1, _toDatePicker, _fromDatePicker, TextBox2, DateTimePicker3, DatePicker, NoteTextBox, _categoryComboBox,
            Label10, PrimaryInfoBox, BaseAmount, Label14, TextBox11, Label17, Label22, Label23, Label26, TextBox17, TextBox18,
            GroupBox1, TextBox19, TextBox20, LookUpEdit1, LookUpEdit2, TextBox21, TextBox22, CountLabel, TextBox23, TextBox24,
            TextBox25, TextBox26, TextBox27, PaidBox, PrimarySplit, TextBox30, Label41, AdjustmentBox, FreightBox, Insurance,
            cmb_report, cmb_drivers, ExtraChargeBox, OtherChargeBox, TotalBox, ChargeBox, RecordComboBox, CurrencyLabel,
            RemarkTextBox, RowCountLabel, SelectedCountLabel, BranchComboBox, PrefixBox, CombinedBox, ProductLookUp, HandlingBox,
            DiscountBox, BalanceBox, WithholdingBox, ServiceBox, SubtotalBox, aiab, aiad, aiae, aiag, aiai, aiaz, aids, aidw,
            aiea, aieb, aiec, aiee, aief, aieh, aiem, aien, aiep, aier, aies, aiet, aiev, aiex, lblcode, txtnet, StatusLabel,
            txtavr, wagen, txtvazn, txtdambar, cmbsupcert, RemarkBox, DetailTextBox1, DetailTextBox2, DetailTextBox3,
            DetailTextBox4, DetailTextBox5, txttolor, txtordertype, cmbsupcode, txtVacd, NumberLabel, ValueBox1, ValueBox2,
            ValueBox3, ValueBox4, ValueBox5, ValueBox6, ValueBox7, ValueBox8, txtmaliat, txttoolshdn, ValueBox9, ValueBox10,
            txthavale, Txt_SOTIEN, TxtTgian, CbxDV, Txt_DonGia, Txt_NDung, Txt_Ma, Txt_TenDV, txtsthuc, txtSDTChuXe, lblTachChu,
            txtTenNguoiLaiXe, txtSDTNguoiLaiXe, txtBienSoXe, txtTaiTrongXe, cbLoaiXe, txtDonGiaKhauHao, txtQuangDuongTinhPhi,
            txtDesc, txtLoaiPhieuID, txtNguoiNhapID, cboLoaiPhuongTien, txtQuangDuongVuotRay, txtQuangDuongTinhDuoc,
            txtSoKhoiTinh, txtNguoiNhapName, txtNguoiLaiXeID, txtNguoiLaiXePhu1ID, txtNguoiLaiXePhu2ID, TextBox28, TextBox29,
            Label121, txtPHIP04, txtPHIP05, txtPHIP06, txtthanhtien, txtPHIP01, lblRowCount, lblRecordCount, txtPHIP20,
            txtPHIV03, txtPHIV07, txtPHIV05, txtPHIV01, txtDGGOC, IdLabel, AmountTextBox, RateTextBox, TypeComboBox,
            StatusComboBox, ReferenceTextBox, CodeLookUpEdit, QuantityTextBox, CaptionLabel, SecondaryInfoBox, ItemComboBox,
            cboMonth, txtQuarter, RecordIdBox, SummaryTextBox, NameTextBox, InfoBox2, InfoBox3, InfoBox4, AmountBox1, AmountBox2,
            AmountBox3, AmountBox4, AmountBox5, SplitBox1, SplitBox2, SplitBox3, SplitBox4, SplitBox5, SplitBox6, SplitBox7,
            SplitBox8, RemarkBox1, RemarkBox2, RemarkBox3, RemarkBox4, RemarkBox5, ExtraBox1, ExtraBox2, ExtraBox3, QuantityBox,
            StatusLabel1, StatusLabel2, StatusLabel3})
        AddControls(fields, grids)
        AddControl(GetControls(Me), fields)

        ' The handlers the pieces name.
        AddLoadHandler(Me, AddressOf RecordEditForm2_Load)
        AddLoadHandler(Me, AddressOf RefreshSummaryOnLoad)
        AddHandler PrimaryInfoBox.Validating, AddressOf OnQueryClosing
        AddHandler txtDGGOC.Validating, AddressOf OnClosing
        AddHandler _cancelButton.Click, AddressOf NewButton_Click
        AddHandler _editButton.Click, AddressOf EditButton_Click
        AddHandler Button5.Click, AddressOf SaveButton_Click
        AddHandler Button5.KeyDown, AddressOf OnKeyDownSave
        AddHandler _deleteButton.Click, AddressOf DeleteButton_Click
        AddHandler Button2.Click, AddressOf ClearButton_Click
        AddHandler Button6.Click, AddressOf CloseButton_Click
        AddHandler RecordsGridView.DoubleClick, AddressOf RecordsGridView_DoubleClick
        AddHandler MainGridView.DoubleClick, AddressOf OnNewRowClick
        AddHandler MainGridView.KeyUp, AddressOf OnGridKeyUp
        AddHandler ItemsView.CellValueChanged, AddressOf OnCellValueChanged
        AddHandler DatePicker.ValueChanged, AddressOf OnIssueDateChanged
        AddHandler TextBox11.TextChanged, AddressOf OnReturnDateChanged
        AddHandler TextBox11.Validating, AddressOf OnRateLeave
        AddHandler RateTextBox.Validating, AddressOf OnRateValidating
        AddHandler ItemComboBox.SelectedIndexChanged, AddressOf OnItemChanged
        AddHandler NoteTextBox.Validating, AddressOf OnBaseRateValidating
        AddHandler CodeTextBox.KeyPress, AddressOf OnCodeKeyPress
        AddHandler RemarkTextBox.KeyDown, AddressOf OnSearchKeyDown
        AddHandler BranchComboBox.Validating, AddressOf ValidateSelection
        AddHandler RecordComboBox.Validating, AddressOf OnItemSelectionChanged
        AddHandler ProductLookUp.EditValueChanged, AddressOf ApplyModeAndRefresh
        AddHandler ProductLookUp.Validating, AddressOf OnProductValidating
        AddHandler ProductLookUp.Enter, AddressOf OnLookupOpened
        AddHandler ProductLookUp.Properties.PopupFilter, AddressOf OnPopupFilter
        For Each box As TextBox In New TextBox() {AmountBox1, AmountBox2, AmountBox3, AmountBox4, AmountBox5}
            AddHandler box.KeyPress, AddressOf OnNumericKeyPress
        Next
        For Each box As TextBox In New TextBox() {TextBox1, TextBox2, PrefixBox, CombinedBox}
            AddHandler box.KeyPress, AddressOf OnEnterKeyPress
        Next
        For Each box As TextBox In New TextBox() {NoteTextBox, RateTextBox, ReferenceTextBox, QuantityTextBox}
            AddHandler box.KeyPress, AddressOf OnKeyPressEnter
        Next
        For Each box As TextBox In New TextBox() {ChargeBox, HandlingBox, DiscountBox, WithholdingBox, ServiceBox, FreightBox, ExtraChargeBox, OtherChargeBox}
            AddHandler box.KeyPress, AddressOf OnFilterKeyPress
        Next
        AddHandler BaseAmount.Validating, AddressOf RecalculateTax
        AddHandler aiem.Validating, AddressOf RecalculateAllRows
        AddHandler aiex.Validating, AddressOf ConfirmAndRecalculate
        AddHandler aiep.Validating, AddressOf ResolveRateChoice
        AddHandler aies.KeyDown, AddressOf HandleKeyDownShortcuts
        For Each box As TextBox In New TextBox() {aiab, aiad, aiae, aiag, aiai, aids, aieb, aiec, aiee, aief, aieh, aiem, aien, aiep, aier, aies, aiet, aiev, aiex}
            AddHandler box.Enter, AddressOf ShowAquamarineHighlight
            AddHandler box.Leave, AddressOf ShowWhiteHighlight
        Next
        ' The list's commands.
        ContextMenuStrip1.Items.Add("List", Nothing, AddressOf OnMoveFirstClick)
        ContextMenuStrip1.Items.Add("List all", Nothing, AddressOf OnMoveLastClick)
        ContextMenuStrip1.Items.Add("Report", Nothing, AddressOf OnRefreshClick)
        ContextMenuStrip1.Items.Add("Export", Nothing, AddressOf OnExportClick)
        ContextMenuStrip1.Items.Add("Page setup", Nothing, AddressOf OnPageSetupClick)
        ContextMenuStrip1.Items.Add("Print 1", Nothing, AddressOf OnPrintOptionOneClick)
        ContextMenuStrip1.Items.Add("Print 2", Nothing, AddressOf OnPrintOptionTwoClick)
        ContextMenuStrip1.Items.Add("Print 3", Nothing, AddressOf OnPrintOptionThreeClick)
        ContextMenuStrip1.Items.Add("Preview", Nothing, AddressOf OnPreviewClick)
        ContextMenuStrip1.Items.Add("Delete", Nothing, AddressOf OnDeleteClick)
        ContextMenuStrip1.Items.Add("Add note", Nothing, AddressOf OnAddClick)
        ContextMenuStrip1.Items.Add("Remove note", Nothing, AddressOf OnRemoveClick)
        ContextMenuStrip1.Items.Add("Summary", Nothing, AddressOf OnSummaryClick)
        ContextMenuStrip1.Items.Add("Layout", Nothing, AddressOf OnLayoutClick)
        ContextMenuStrip1.Items.Add("Next", Nothing, AddressOf OnNavigateNextClick)
        ContextMenuStrip1.Items.Add("Previous", Nothing, AddressOf OnNavigatePreviousClick)
        ContextMenuStrip1.Items.Add("Option 1", Nothing, AddressOf OnNoOpClickOne)
        ContextMenuStrip1.Items.Add("Option 2", Nothing, AddressOf OnNoOpClickTwo)
        ClientSize = New Size(960, 640)
        Text = "RecordEditForm2"
    End Sub

    Private Shared Sub AddControls(ByVal container As Control, ByVal controls As Control())
        container.Controls.AddRange(controls)
    End Sub

    ' Members the pieces call under other names than the ones they are written under.
    Private Sub PrintRecord(ByVal id As Integer, ByVal preview As Boolean, ByVal direct As Boolean, ByVal company As String, ByVal piece As String, ByVal saveXfdf As Boolean)
        PrintReport(id, preview, direct, company, piece, saveXfdf)
    End Sub

    Private Sub PCPrint(ByVal id As Integer, ByVal preview As Boolean, ByVal direct As Boolean, ByVal company As String, ByVal piece As String, ByVal saveXfdf As Boolean)
        PrintReport(id, preview, direct, company, piece, saveXfdf)
    End Sub

    Private Sub ProcessItem(ByVal id As Integer, ByVal preview As Boolean, ByVal direct As Boolean, ByVal company As String)
        PrintReport(id, preview, direct, company)
    End Sub

    Private Sub PreviewRecord(ByVal id As Integer, ByVal preview As Boolean, ByVal direct As Boolean, ByVal company As String)
        PrintReport(id, preview, direct, company)
    End Sub

    Private Function GetNextDocumentNo(ByVal number As Integer) As Integer
        Return GetNextNumber(number)
    End Function

    Private Function GetDocumentNumber(ByVal number As Integer) As Integer
        Return GetNextNumber(number)
    End Function

    ' The wrappers the pieces call beside their siblings (CompileReport, AddRow, ...).
    Private Shared Sub LoadReport(ByVal report As StiReport, ByVal path As String)
        report.Load(path)
    End Sub

    Private Shared Function AddDataRow(ByVal rows As DataRowCollection, ByVal values As Object()) As DataRow
        Return rows.Add(values)
    End Function
End Class

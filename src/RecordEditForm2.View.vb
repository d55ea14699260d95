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
    ''' <summary>
    ''' AmountBox1 to AmountBox5 each get OnNumericKeyPress on KeyPress in InitializeComponent. The
    ''' split, remark and extra boxes below get no handler there and are only added to the scrolling
    ''' field panel.
    ''' </summary>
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
    ''' <summary>
    ''' InitializeComponent does not create these on their own. It points them at grdList and
    ''' grdListView, so code using either name works on that same grid and view.
    ''' </summary>
    Friend DetailGridControl As GridControl
    Friend DetailGridView As GridView
    ''' <summary>
    ''' InitializeComponent makes these the same objects as MainGridControl and MainGridView, and
    ''' that view also backs RecordsGridView and ListGridView. A double-click on it therefore runs
    ''' both RecordsGridView_DoubleClick and OnNewRowClick.
    ''' </summary>
    Friend MasterGridControl As GridControl
    Friend MasterGridView As GridView

    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        CodeTextBox = New TextBox()
        gridTuyen = New GridControl()
        gvTuyen = New GridView()
        Label1 = New Label()
        Label2 = New Label()
        TextBox1 = New TextBox()
        _toDatePicker = New DateTimePicker()
        _fromDatePicker = New DateTimePicker()
        Button2 = New Button()
        _editButton = New Button()
        _deleteButton = New Button()
        Button5 = New Button()
        Button6 = New Button()
        _cancelButton = New Button()
        TextBox2 = New TextBox()
        DateTimePicker3 = New DateTimePicker()
        DatePicker = New DateTimePicker()
        NoteTextBox = New TextBox()
        _categoryComboBox = New ComboBox()
        Label10 = New Label()
        PrimaryInfoBox = New TextBox()
        BaseAmount = New TextBox()
        Label14 = New Label()
        TextBox11 = New TextBox()
        Label17 = New Label()
        Label22 = New Label()
        Label23 = New Label()
        Label26 = New Label()
        TextBox17 = New TextBox()
        TextBox18 = New TextBox()
        GroupBox1 = New GroupBox()
        TextBox19 = New TextBox()
        TextBox20 = New TextBox()
        LookUpEdit1 = New DevExpress.XtraEditors.LookUpEdit()
        GridControl1 = New GridControl()
        GridView1 = New GridView()
        LookUpEdit2 = New DevExpress.XtraEditors.LookUpEdit()
        GridView2 = New GridView()
        TextBox21 = New TextBox()
        TextBox22 = New TextBox()
        CountLabel = New Label()
        TextBox23 = New TextBox()
        TextBox24 = New TextBox()
        TextBox25 = New TextBox()
        TextBox26 = New TextBox()
        TextBox27 = New TextBox()
        PaidBox = New TextBox()
        PrimarySplit = New TextBox()
        TextBox30 = New TextBox()
        Label41 = New Label()
        AdjustmentBox = New TextBox()
        FreightBox = New TextBox()
        Insurance = New TextBox()
        cmb_report = New ComboBox()
        gr_data = New GridControl()
        gr_view = New GridView()
        cmb_drivers = New DevExpress.XtraEditors.LookUpEdit()
        ExtraChargeBox = New TextBox()
        OtherChargeBox = New TextBox()
        TotalBox = New TextBox()
        ChargeBox = New TextBox()
        RecordComboBox = New ComboBox()
        CurrencyLabel = New Label()
        RemarkTextBox = New TextBox()
        RowCountLabel = New Label()
        SelectedCountLabel = New Label()
        BranchComboBox = New ComboBox()
        PrefixBox = New TextBox()
        CombinedBox = New TextBox()
        ItemsGrid = New GridControl()
        ItemsView = New GridView()
        ProductLookUp = New DevExpress.XtraEditors.LookUpEdit()
        FirstColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        SearchView = New GridView()
        HandlingBox = New TextBox()
        DiscountBox = New TextBox()
        BalanceBox = New TextBox()
        WithholdingBox = New TextBox()
        ServiceBox = New TextBox()
        SubtotalBox = New TextBox()
        aiab = New TextBox()
        aiad = New TextBox()
        aiae = New TextBox()
        aiag = New TextBox()
        aiai = New TextBox()
        aiaz = New Label()
        aids = New TextBox()
        aidw = New TextBox()
        aiea = New Label()
        aieb = New TextBox()
        aiec = New TextBox()
        aiee = New TextBox()
        aief = New TextBox()
        aieh = New TextBox()
        aiem = New TextBox()
        aien = New TextBox()
        aiep = New TextBox()
        aier = New TextBox()
        aies = New TextBox()
        aiet = New TextBox()
        aiev = New TextBox()
        aiex = New TextBox()
        lblcode = New Label()
        txtnet = New TextBox()
        StatusLabel = New Label()
        txtavr = New TextBox()
        wagen = New TextBox()
        txtvazn = New TextBox()
        txtdambar = New TextBox()
        cmbsupcert = New ComboBox()
        RemarkBox = New TextBox()
        DetailTextBox1 = New TextBox()
        DetailTextBox2 = New TextBox()
        DetailTextBox3 = New TextBox()
        DetailTextBox4 = New TextBox()
        DetailTextBox5 = New TextBox()
        txttolor = New TextBox()
        txtordertype = New TextBox()
        dgvexpense = New GridView()
        cmbsupcode = New DevExpress.XtraEditors.LookUpEdit()
        txtVacd = New TextBox()
        NumberLabel = New Label()
        ValueBox1 = New TextBox()
        ValueBox2 = New TextBox()
        ValueBox3 = New TextBox()
        ValueBox4 = New TextBox()
        ValueBox5 = New TextBox()
        ValueBox6 = New TextBox()
        ValueBox7 = New TextBox()
        ValueBox8 = New TextBox()
        txtmaliat = New TextBox()
        txttoolshdn = New TextBox()
        ValueBox9 = New TextBox()
        ValueBox10 = New TextBox()
        txthavale = New TextBox()
        Txt_SOTIEN = New TextBox()
        TxtTgian = New TextBox()
        CbxDV = New ComboBox()
        Txt_DonGia = New TextBox()
        Txt_NDung = New TextBox()
        GV_DuLieu = New GridView()
        Txt_Ma = New DevExpress.XtraEditors.LookUpEdit()
        Txt_TenDV = New TextBox()
        txtsthuc = New TextBox()
        txtSDTChuXe = New TextBox()
        lblTachChu = New Label()
        txtTenNguoiLaiXe = New TextBox()
        txtSDTNguoiLaiXe = New TextBox()
        txtBienSoXe = New TextBox()
        txtTaiTrongXe = New TextBox()
        cbLoaiXe = New ComboBox()
        txtDonGiaKhauHao = New TextBox()
        txtQuangDuongTinhPhi = New TextBox()
        txtDesc = New TextBox()
        txtLoaiPhieuID = New TextBox()
        txtNguoiNhapID = New TextBox()
        cboLoaiPhuongTien = New DevExpress.XtraEditors.LookUpEdit()
        txtQuangDuongVuotRay = New TextBox()
        txtQuangDuongTinhDuoc = New TextBox()
        txtSoKhoiTinh = New TextBox()
        txtNguoiNhapName = New TextBox()
        txtNguoiLaiXeID = New TextBox()
        txtNguoiLaiXePhu1ID = New TextBox()
        txtNguoiLaiXePhu2ID = New TextBox()
        TextBox28 = New TextBox()
        TextBox29 = New TextBox()
        Label121 = New Label()
        txtPHIP04 = New TextBox()
        txtPHIP05 = New TextBox()
        txtPHIP06 = New TextBox()
        txtthanhtien = New TextBox()
        txtPHIP01 = New TextBox()
        lblRowCount = New Label()
        lblRecordCount = New Label()
        gridEX = New GridControl()
        txtPHIP20 = New TextBox()
        txtPHIV03 = New TextBox()
        txtPHIV07 = New TextBox()
        txtPHIV05 = New TextBox()
        txtPHIV01 = New TextBox()
        txtDGGOC = New TextBox()
        IdLabel = New Label()
        AmountTextBox = New TextBox()
        RateTextBox = New TextBox()
        TypeComboBox = New ComboBox()
        ModeButton = New Button()
        StatusComboBox = New ComboBox()
        ReferenceTextBox = New TextBox()
        CodeLookUpEdit = New DevExpress.XtraEditors.LookUpEdit()
        QuantityTextBox = New TextBox()
        CaptionLabel = New Label()
        SecondaryInfoBox = New TextBox()
        ItemComboBox = New ComboBox()
        MainGridControl = New GridControl()
        MainGridView = New GridView()
        cboMonth = New ComboBox()
        grdList = New GridControl()
        grdListView = New GridView()
        txtQuarter = New DevExpress.XtraEditors.LookUpEdit()
        GridControl2 = New GridControl()
        RecordIdBox = New TextBox()
        SummaryTextBox = New TextBox()
        NameTextBox = New TextBox()
        InfoBox2 = New TextBox()
        InfoBox3 = New TextBox()
        InfoBox4 = New TextBox()
        AmountBox1 = New TextBox()
        AmountBox2 = New TextBox()
        AmountBox3 = New TextBox()
        AmountBox4 = New TextBox()
        AmountBox5 = New TextBox()
        SplitBox1 = New TextBox()
        SplitBox2 = New TextBox()
        SplitBox3 = New TextBox()
        SplitBox4 = New TextBox()
        SplitBox5 = New TextBox()
        SplitBox6 = New TextBox()
        SplitBox7 = New TextBox()
        SplitBox8 = New TextBox()
        RemarkBox1 = New TextBox()
        RemarkBox2 = New TextBox()
        RemarkBox3 = New TextBox()
        RemarkBox4 = New TextBox()
        RemarkBox5 = New TextBox()
        ExtraBox1 = New TextBox()
        ExtraBox2 = New TextBox()
        ExtraBox3 = New TextBox()
        QuantityBox = New TextBox()
        StatusLabel1 = New Label()
        StatusLabel2 = New Label()
        StatusLabel3 = New Label()

        ContextMenuStrip1 = New ContextMenuStrip(_components)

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
        Dim expenseGrid As GridControl = New GridControl()
        expenseGrid.MainView = dgvexpense
        Dim searchGrid As GridControl = New GridControl()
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
        Controls.Add(fields)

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

    ''' <summary>
    ''' AddRange keeps array order, and a FlowLayoutPanel lays out in that order. The grids come
    ''' from a second call, so they always sit after every field.
    ''' </summary>
    Private Shared Sub AddControls(ByVal container As Control, ByVal controls As Control())
        container.Controls.AddRange(controls)
    End Sub

    ' Members the pieces call under other names than the ones they are written under.
    Private Sub PrintRecord(ByVal id As Integer, ByVal preview As Boolean, ByVal direct As Boolean, ByVal company As String, ByVal piece As String, ByVal saveXfdf As Boolean)
        ' PrintRecord and PCPrint forward all six arguments unchanged to PrintReport.
        PrintReport(id, preview, direct, company, piece, saveXfdf)
    End Sub

    Private Sub PCPrint(ByVal id As Integer, ByVal preview As Boolean, ByVal direct As Boolean, ByVal company As String, ByVal piece As String, ByVal saveXfdf As Boolean)
        PrintReport(id, preview, direct, company, piece, saveXfdf)
    End Sub

    ''' <summary>
    ''' Only four arguments are passed, so piece and saveXfdf are left to the four-argument form of
    ''' PrintReport. PreviewRecord below does the same.
    ''' </summary>
    Private Sub ProcessItem(ByVal id As Integer, ByVal preview As Boolean, ByVal direct As Boolean, ByVal company As String)
        PrintReport(id, preview, direct, company)
    End Sub

    Private Sub PreviewRecord(ByVal id As Integer, ByVal preview As Boolean, ByVal direct As Boolean, ByVal company As String)
        PrintReport(id, preview, direct, company)
    End Sub

    ''' <summary>
    ''' GetNextDocumentNo and GetDocumentNumber both return GetNextNumber(number) unchanged.
    ''' </summary>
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

    ''' <summary>
    ''' Values fill the columns by position. An array longer than the column count makes Add throw;
    ''' otherwise the new row is already in the collection when it is returned.
    ''' </summary>
    Private Shared Function AddDataRow(ByVal rows As DataRowCollection, ByVal values As Object()) As DataRow
        Return rows.Add(values)
    End Function
End Class

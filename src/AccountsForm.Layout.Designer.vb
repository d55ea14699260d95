Partial Class AccountsForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccountsForm))
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.cms_gheader = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.HistoryPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_gheader_item6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmb_stock_Buffer = New System.Windows.Forms.ComboBox()
        Me.dtp_bpkb = New System.Windows.Forms.DateTimePicker()
        Me.cmd_new = New System.Windows.Forms.Button()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.TxtStoreName = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.txt_sales_no = New System.Windows.Forms.TextBox()
        Me.cmd_genuang = New System.Windows.Forms.Label()
        Me.txt_total_Real_DP = New System.Windows.Forms.DateTimePicker()
        Me.lbtotalDPMurni = New System.Windows.Forms.DateTimePicker()
        Me.dtp_due_date = New System.Windows.Forms.Label()
        Me.lb_ttd_sopir = New System.Windows.Forms.Button()
        Me.dtp_tandaterimapelanggan = New System.Windows.Forms.Button()
        Me.lb_tanggaltandaterimapelanggan = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.lb_ttdapel = New System.Windows.Forms.Button()
        Me.cmb_cash_bank = New System.Windows.Forms.Button()
        Me.cmd_canc = New System.Windows.Forms.Button()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.BirthDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.CountBox = New System.Windows.Forms.TextBox()
        Me.dtp_sales_date = New System.Windows.Forms.Label()
        Me.DetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.cmb_kode_supir = New DevExpress.XtraEditors.LookUpEdit()
        Me.lbtitiksupir = New System.Windows.Forms.Label()
        Me.BranchLookup = New DevExpress.XtraEditors.LookUpEdit()
        Me.txt_account_no = New System.Windows.Forms.TextBox()
        Me.LbNospt = New System.Windows.Forms.Label()
        Me.BalanceBox = New System.Windows.Forms.TextBox()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.HistoryTab = New System.Windows.Forms.TabPage()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.FaxLabel = New System.Windows.Forms.Label()
        Me.PostalCodeLabel = New System.Windows.Forms.Label()
        Me.CustomerNameBox = New System.Windows.Forms.TextBox()
        Me.NumberBox = New System.Windows.Forms.TextBox()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.NotesBox = New System.Windows.Forms.TextBox()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.DetailsTab = New System.Windows.Forms.TabPage()
        Me.DetailsLabel = New System.Windows.Forms.Label()
        Me.SummaryTab = New System.Windows.Forms.TabPage()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.DueLabel = New System.Windows.Forms.Label()
        Me.PaidLabel = New System.Windows.Forms.Label()
        Me.BalanceLabel = New System.Windows.Forms.Label()
        Me.PaymentTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.txt_patokan = New System.Windows.Forms.DateTimePicker()
        Me.PeriodComboBox = New System.Windows.Forms.ComboBox()
        Me.DateBox = New System.Windows.Forms.TextBox()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.PaidTotalLabel = New System.Windows.Forms.Label()
        Me.HistoryCountLabel = New System.Windows.Forms.Label()
        Me.PercentLabel = New System.Windows.Forms.Label()
        Me.HistoryStatusTextBox = New System.Windows.Forms.TextBox()
        Me.FirstDeductionBox = New System.Windows.Forms.TextBox()
        Me.RateDeductionBox = New System.Windows.Forms.TextBox()
        Me.SecondDeductionLabel = New System.Windows.Forms.Label()
        Me.FourthDeductionBox = New System.Windows.Forms.TextBox()
        Me.FifthDeductionBox = New System.Windows.Forms.TextBox()
        Me.FirstDeductionLabel = New System.Windows.Forms.Label()
        Me.SecondDeductionBox = New System.Windows.Forms.TextBox()
        Me.ItemLabel = New System.Windows.Forms.Label()
        Me.SettleButton = New System.Windows.Forms.Button()
        Me.ItemsGrid = New DevExpress.XtraGrid.GridControl()
        Me.cms_dgrid_expense = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cms_Dgrid_itme_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ItemsColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VendorNameColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ShipToColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryCostColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryBalanceColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryNoteColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ShipStatusColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryTaxColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryPaidColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryOpenColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryCreatedColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryOwnerColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryIdColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryLineColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryItemColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistoryStockColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ShipDateColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ItemsColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RateLabel = New System.Windows.Forms.Label()
        Me.RatioLabel = New System.Windows.Forms.Label()
        Me.CurrencyLabel = New System.Windows.Forms.Label()
        Me.CategoryLookUp2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.CurrencyLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.CategoryLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.ContactLabel = New System.Windows.Forms.Label()
        Me.HeaderGrid = New DevExpress.XtraGrid.GridControl()
        Me.HeaderGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.dtp_bpkb2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.HistoryVendorLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.VendorLabel = New System.Windows.Forms.Label()
        Me.cmb_print_preview = New System.Windows.Forms.Button()
        Me.ShipToTextBox = New System.Windows.Forms.TextBox()
        Me.lb_nopp = New System.Windows.Forms.Label()
        Me.ShipNoteTextBox = New System.Windows.Forms.TextBox()
        Me.cmb_sentuan = New DevExpress.XtraEditors.LookUpEdit()
        Me.lb_urgent = New System.Windows.Forms.Label()
        Me.lb_sentuan = New System.Windows.Forms.Label()
        Me.cb_kiriminkantor = New System.Windows.Forms.Label()
        Me.txtNoTransaksiAngkutan = New System.Windows.Forms.TextBox()
        Me.cms_gheader.SuspendLayout()
        Me.DetailsGroupBox.SuspendLayout()
        CType(Me.cmb_kode_supir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BranchLookup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.HistoryTab.SuspendLayout()
        Me.DetailsTab.SuspendLayout()
        Me.SummaryTab.SuspendLayout()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_dgrid_expense.SuspendLayout()
        CType(Me.ItemsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryLookUp2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrencyLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtp_bpkb2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoryVendorLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb_sentuan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cms_gheader
        '
        Me.cms_gheader.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HistoryPasteMenuItem, Me.HistoryCopyMenuItem, Me.VendorMenuItem, Me.HistoryMenuItem, Me.cms_gheader_item6, Me.EditMenuItem, Me.PrintMenuItem, Me.DeleteMenuItem, Me.PartsMenuItem})
        Me.cms_gheader.Name = "cms_gheader"
        Me.cms_gheader.Size = New System.Drawing.Size(231, 202)
        '
        'HistoryPasteMenuItem
        '
        Me.HistoryPasteMenuItem.Name = "cms_gheader_item1"
        Me.HistoryPasteMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.HistoryPasteMenuItem.Text = "Edit No Transaksi Pelanggan"
        Me.HistoryPasteMenuItem.Visible = False
        '
        'HistoryCopyMenuItem
        '
        Me.HistoryCopyMenuItem.Name = "cms_gheader_item2"
        Me.HistoryCopyMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.HistoryCopyMenuItem.Text = "Edit No PPKB"
        Me.HistoryCopyMenuItem.Visible = False
        '
        'VendorMenuItem
        '
        Me.VendorMenuItem.Name = "cms_gheader_item3"
        Me.VendorMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.VendorMenuItem.Text = "Edit Tanggal Transaksi Penjualan"
        Me.VendorMenuItem.Visible = False
        '
        'HistoryMenuItem
        '
        Me.HistoryMenuItem.Name = "cms_gheader_item5"
        Me.HistoryMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.HistoryMenuItem.Text = "Edit No ODI"
        Me.HistoryMenuItem.Visible = False
        '
        'cms_gheader_item6
        '
        Me.cms_gheader_item6.Name = "cms_gheader_item6"
        Me.cms_gheader_item6.Size = New System.Drawing.Size(230, 22)
        Me.cms_gheader_item6.Text = "Edit Tgl Realisasi Kas Bank"
        Me.cms_gheader_item6.Visible = False
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = ""
        Me.EditMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.EditMenuItem.Text = ""
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = ""
        Me.PrintMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.PrintMenuItem.Text = ""
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = ""
        Me.DeleteMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.DeleteMenuItem.Text = ""
        Me.DeleteMenuItem.Visible = False
        '
        'PartsMenuItem
        '
        Me.PartsMenuItem.Name = ""
        Me.PartsMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.PartsMenuItem.Text = ""
        '
        'cmb_stock_Buffer
        '
        Me.cmb_stock_Buffer.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_stock_Buffer.FormattingEnabled = True
        Me.cmb_stock_Buffer.Location = New System.Drawing.Point(107, 25)
        Me.cmb_stock_Buffer.Name = "cmb_stock_Buffer"
        Me.cmb_stock_Buffer.Size = New System.Drawing.Size(251, 21)
        Me.cmb_stock_Buffer.TabIndex = 1
        '
        'dtp_bpkb
        '
        Me.dtp_bpkb.CustomFormat = "dd MMM yyyy"
        Me.dtp_bpkb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_bpkb.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_bpkb.Location = New System.Drawing.Point(10, 25)
        Me.dtp_bpkb.Name = "dtp_bpkb"
        Me.dtp_bpkb.Size = New System.Drawing.Size(92, 21)
        Me.dtp_bpkb.TabIndex = 0
        '
        'cmd_new
        '
        Me.cmd_new.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_new.BackColor = System.Drawing.Color.Salmon
        Me.cmd_new.Location = New System.Drawing.Point(1044, 20)
        Me.cmd_new.Name = "cmd_new"
        Me.cmd_new.Size = New System.Drawing.Size(58, 26)
        Me.cmd_new.TabIndex = 4
        Me.cmd_new.Text = "New"
        Me.cmd_new.UseVisualStyleBackColor = False
        '
        'CodeLabel
        '
        Me.CodeLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(461, 7)
        Me.CodeLabel.Name = "lb_storename"
        Me.CodeLabel.Size = New System.Drawing.Size(58, 15)
        Me.CodeLabel.TabIndex = 191
        Me.CodeLabel.Text = "Supplier"
        '
        'TxtStoreName
        '
        Me.TxtStoreName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtStoreName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtStoreName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStoreName.Location = New System.Drawing.Point(464, 25)
        Me.TxtStoreName.MaxLength = 250
        Me.TxtStoreName.Name = "TxtStoreName"
        Me.TxtStoreName.Size = New System.Drawing.Size(574, 21)
        Me.TxtStoreName.TabIndex = 3
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Black
        Me.NameLabel.Location = New System.Drawing.Point(104, 7)
        Me.NameLabel.Name = "lb_buffer"
        Me.NameLabel.Size = New System.Drawing.Size(69, 15)
        Me.NameLabel.TabIndex = 187
        Me.NameLabel.Text = "Store Name"
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressLabel.ForeColor = System.Drawing.Color.Black
        Me.AddressLabel.Location = New System.Drawing.Point(361, 7)
        Me.AddressLabel.Name = "lb_sales_no"
        Me.AddressLabel.Size = New System.Drawing.Size(50, 15)
        Me.AddressLabel.TabIndex = 189
        Me.AddressLabel.Text = "Sales No"
        '
        'txt_sales_no
        '
        Me.txt_sales_no.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_sales_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sales_no.Location = New System.Drawing.Point(364, 25)
        Me.txt_sales_no.MaxLength = 7
        Me.txt_sales_no.Name = "txt_sales_no"
        Me.txt_sales_no.Size = New System.Drawing.Size(94, 21)
        Me.txt_sales_no.TabIndex = 2
        Me.txt_sales_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmd_genuang
        '
        Me.cmd_genuang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_genuang.AutoSize = True
        Me.cmd_genuang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_genuang.ForeColor = System.Drawing.Color.Black
        Me.cmd_genuang.Location = New System.Drawing.Point(515, 575)
        Me.cmd_genuang.Name = "cmd_genuang"
        Me.cmd_genuang.Size = New System.Drawing.Size(18, 14)
        Me.cmd_genuang.TabIndex = 100
        Me.cmd_genuang.Text = "ke"
        '
        'txt_total_Real_DP
        '
        Me.txt_total_Real_DP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_total_Real_DP.CustomFormat = "dd MMM yyyy"
        Me.txt_total_Real_DP.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_total_Real_DP.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_total_Real_DP.Location = New System.Drawing.Point(518, 592)
        Me.txt_total_Real_DP.Name = "txt_total_Real_DP"
        Me.txt_total_Real_DP.Size = New System.Drawing.Size(93, 21)
        Me.txt_total_Real_DP.TabIndex = 9
        '
        'lbtotalDPMurni
        '
        Me.lbtotalDPMurni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbtotalDPMurni.CustomFormat = "dd MMM yyyy"
        Me.lbtotalDPMurni.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtotalDPMurni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lbtotalDPMurni.Location = New System.Drawing.Point(420, 592)
        Me.lbtotalDPMurni.Name = "lbtotalDPMurni"
        Me.lbtotalDPMurni.Size = New System.Drawing.Size(93, 21)
        Me.lbtotalDPMurni.TabIndex = 8
        '
        'dtp_due_date
        '
        Me.dtp_due_date.AutoSize = True
        Me.dtp_due_date.Location = New System.Drawing.Point(346, 510)
        Me.dtp_due_date.Name = "dtp_due_date"
        Me.dtp_due_date.Size = New System.Drawing.Size(29, 13)
        Me.dtp_due_date.TabIndex = 327
        Me.dtp_due_date.Text = "Due"
        Me.dtp_due_date.Visible = False
        '
        'lb_ttd_sopir
        '
        Me.lb_ttd_sopir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_ttd_sopir.BackColor = System.Drawing.SystemColors.Control
        Me.lb_ttd_sopir.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_ttd_sopir.Image = ImageResources.SAVE
        Me.lb_ttd_sopir.Location = New System.Drawing.Point(1054, 582)
        Me.lb_ttd_sopir.Name = "lb_ttd_sopir"
        Me.lb_ttd_sopir.Size = New System.Drawing.Size(79, 29)
        Me.lb_ttd_sopir.TabIndex = 13
        Me.lb_ttd_sopir.Text = "Save"
        Me.lb_ttd_sopir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lb_ttd_sopir.UseVisualStyleBackColor = False
        '
        'dtp_tandaterimapelanggan
        '
        Me.dtp_tandaterimapelanggan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtp_tandaterimapelanggan.BackColor = System.Drawing.SystemColors.Control
        Me.dtp_tandaterimapelanggan.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_tandaterimapelanggan.Image = ImageResources.refresh1
        Me.dtp_tandaterimapelanggan.Location = New System.Drawing.Point(271, 582)
        Me.dtp_tandaterimapelanggan.Name = "dtp_tandaterimapelanggan"
        Me.dtp_tandaterimapelanggan.Size = New System.Drawing.Size(74, 29)
        Me.dtp_tandaterimapelanggan.TabIndex = 6
        Me.dtp_tandaterimapelanggan.Text = "Refresh"
        Me.dtp_tandaterimapelanggan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.dtp_tandaterimapelanggan.UseVisualStyleBackColor = False
        '
        'lb_tanggaltandaterimapelanggan
        '
        Me.lb_tanggaltandaterimapelanggan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb_tanggaltandaterimapelanggan.BackColor = System.Drawing.SystemColors.Control
        Me.lb_tanggaltandaterimapelanggan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tanggaltandaterimapelanggan.Image = ImageResources.excel
        Me.lb_tanggaltandaterimapelanggan.Location = New System.Drawing.Point(66, 582)
        Me.lb_tanggaltandaterimapelanggan.Name = "lb_tanggaltandaterimapelanggan"
        Me.lb_tanggaltandaterimapelanggan.Size = New System.Drawing.Size(57, 29)
        Me.lb_tanggaltandaterimapelanggan.TabIndex = 3
        Me.lb_tanggaltandaterimapelanggan.Text = "Excel"
        Me.lb_tanggaltandaterimapelanggan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lb_tanggaltandaterimapelanggan.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrintButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Image = ImageResources.XX
        Me.PrintButton.Location = New System.Drawing.Point(195, 582)
        Me.PrintButton.Name = "txt_ttrdApel"
        Me.PrintButton.Size = New System.Drawing.Size(72, 29)
        Me.PrintButton.TabIndex = 5
        Me.PrintButton.Text = "Cancel"
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'lb_ttdapel
        '
        Me.lb_ttdapel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb_ttdapel.BackColor = System.Drawing.SystemColors.Control
        Me.lb_ttdapel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_ttdapel.Image = ImageResources.Add
        Me.lb_ttdapel.Location = New System.Drawing.Point(127, 582)
        Me.lb_ttdapel.Name = "lb_ttdapel"
        Me.lb_ttdapel.Size = New System.Drawing.Size(64, 29)
        Me.lb_ttdapel.TabIndex = 4
        Me.lb_ttdapel.Text = "New"
        Me.lb_ttdapel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lb_ttdapel.UseVisualStyleBackColor = False
        '
        'cmb_cash_bank
        '
        Me.cmb_cash_bank.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmb_cash_bank.BackColor = System.Drawing.SystemColors.Control
        Me.cmb_cash_bank.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_cash_bank.Image = ImageResources.Copy
        Me.cmb_cash_bank.Location = New System.Drawing.Point(349, 582)
        Me.cmb_cash_bank.Name = "cmb_cash_bank"
        Me.cmb_cash_bank.Size = New System.Drawing.Size(66, 29)
        Me.cmb_cash_bank.TabIndex = 7
        Me.cmb_cash_bank.Text = "Copy"
        Me.cmb_cash_bank.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmb_cash_bank.UseVisualStyleBackColor = False
        '
        'cmd_canc
        '
        Me.cmd_canc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_canc.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_canc.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_canc.Image = ImageResources.clear
        Me.cmd_canc.Location = New System.Drawing.Point(5, 582)
        Me.cmd_canc.Name = "cmd_canc"
        Me.cmd_canc.Size = New System.Drawing.Size(57, 29)
        Me.cmd_canc.TabIndex = 0
        Me.cmd_canc.Text = "Clear"
        Me.cmd_canc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_canc.UseVisualStyleBackColor = False
        '
        'PhoneLabel
        '
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.PhoneLabel.Location = New System.Drawing.Point(306, 23)
        Me.PhoneLabel.Name = "cmd_save"
        Me.PhoneLabel.Size = New System.Drawing.Size(22, 18)
        Me.PhoneLabel.TabIndex = 304
        Me.PhoneLabel.Text = "..."
        '
        'TotalTextBox
        '
        Me.TotalTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotalTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.TotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TotalTextBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTextBox.Location = New System.Drawing.Point(1036, 403)
        Me.TotalTextBox.MaxLength = 10
        Me.TotalTextBox.Name = ""
        Me.TotalTextBox.Size = New System.Drawing.Size(85, 26)
        Me.TotalTextBox.TabIndex = 14
        Me.TotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BirthDatePicker
        '
        Me.BirthDatePicker.CustomFormat = "dd MMM yyyy"
        Me.BirthDatePicker.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BirthDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BirthDatePicker.Location = New System.Drawing.Point(190, 19)
        Me.BirthDatePicker.Name = "LbSupir"
        Me.BirthDatePicker.Size = New System.Drawing.Size(100, 26)
        Me.BirthDatePicker.TabIndex = 2
        '
        'CountBox
        '
        Me.CountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CountBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountBox.Location = New System.Drawing.Point(62, 48)
        Me.CountBox.MaxLength = 20
        Me.CountBox.Name = "txt_driver_name"
        Me.CountBox.Size = New System.Drawing.Size(80, 26)
        Me.CountBox.TabIndex = 1
        Me.CountBox.TabStop = False
        Me.CountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtp_sales_date
        '
        Me.dtp_sales_date.AutoSize = True
        Me.dtp_sales_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_sales_date.ForeColor = System.Drawing.Color.Black
        Me.dtp_sales_date.Location = New System.Drawing.Point(278, 55)
        Me.dtp_sales_date.Name = "dtp_sales_date"
        Me.dtp_sales_date.Size = New System.Drawing.Size(50, 18)
        Me.dtp_sales_date.TabIndex = 343
        Me.dtp_sales_date.Text = "Mins"
        '
        'DetailsGroupBox
        '
        Me.DetailsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroupBox.Controls.Add(Me.cb_kiriminkantor)
        Me.DetailsGroupBox.Controls.Add(Me.txtNoTransaksiAngkutan)
        Me.DetailsGroupBox.Controls.Add(Me.RateLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CategoryLookUp2)
        Me.DetailsGroupBox.Controls.Add(Me.cmb_kode_supir)
        Me.DetailsGroupBox.Controls.Add(Me.lbtitiksupir)
        Me.DetailsGroupBox.Controls.Add(Me.BranchLookup)
        Me.DetailsGroupBox.Controls.Add(Me.txt_account_no)
        Me.DetailsGroupBox.Controls.Add(Me.LbNospt)
        Me.DetailsGroupBox.Controls.Add(Me.BalanceBox)
        Me.DetailsGroupBox.Controls.Add(Me.MainTabs)
        Me.DetailsGroupBox.Controls.Add(Me.PaidTotalLabel)
        Me.DetailsGroupBox.Controls.Add(Me.HistoryCountLabel)
        Me.DetailsGroupBox.Controls.Add(Me.PercentLabel)
        Me.DetailsGroupBox.Controls.Add(Me.HistoryStatusTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.FirstDeductionBox)
        Me.DetailsGroupBox.Controls.Add(Me.RateDeductionBox)
        Me.DetailsGroupBox.Controls.Add(Me.SecondDeductionLabel)
        Me.DetailsGroupBox.Controls.Add(Me.FourthDeductionBox)
        Me.DetailsGroupBox.Controls.Add(Me.FifthDeductionBox)
        Me.DetailsGroupBox.Controls.Add(Me.FirstDeductionLabel)
        Me.DetailsGroupBox.Controls.Add(Me.SecondDeductionBox)
        Me.DetailsGroupBox.Controls.Add(Me.ItemLabel)
        Me.DetailsGroupBox.Controls.Add(Me.SettleButton)
        Me.DetailsGroupBox.Controls.Add(Me.ItemsGrid)
        Me.DetailsGroupBox.Controls.Add(Me.RatioLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CurrencyLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CurrencyLookUp)
        Me.DetailsGroupBox.Controls.Add(Me.CategoryLookUp)
        Me.DetailsGroupBox.Controls.Add(Me.ContactLabel)
        Me.DetailsGroupBox.Controls.Add(Me.dtp_sales_date)
        Me.DetailsGroupBox.Controls.Add(Me.CountBox)
        Me.DetailsGroupBox.Controls.Add(Me.BirthDatePicker)
        Me.DetailsGroupBox.Controls.Add(Me.TotalTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.PhoneLabel)
        Me.DetailsGroupBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroupBox.Location = New System.Drawing.Point(7, 3)
        Me.DetailsGroupBox.Name = "gb_detail"
        Me.DetailsGroupBox.Size = New System.Drawing.Size(1130, 470)
        Me.DetailsGroupBox.TabIndex = 1
        Me.DetailsGroupBox.TabStop = False
        Me.DetailsGroupBox.Text = "Detail Angkutan"
        '
        'cmb_kode_supir
        '
        Me.cmb_kode_supir.EnterMoveNextControl = True
        Me.cmb_kode_supir.Location = New System.Drawing.Point(334, 20)
        Me.cmb_kode_supir.Name = "cmb_kode_supir"
        Me.cmb_kode_supir.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_kode_supir.Properties.Appearance.Options.UseFont = True
        Me.cmb_kode_supir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.cmb_kode_supir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmb_kode_supir.Properties.AutoSearchColumnIndex = 2
        Me.cmb_kode_supir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmb_kode_supir.Properties.LookAndFeel.SkinName = "Lilian"
        Me.cmb_kode_supir.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmb_kode_supir.Properties.NullText = ""
        Me.cmb_kode_supir.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.cmb_kode_supir.Size = New System.Drawing.Size(191, 24)
        Me.cmb_kode_supir.TabIndex = 3
        Me.cmb_kode_supir.Tag = ""
        '
        'lbtitiksupir
        '
        Me.lbtitiksupir.AutoSize = True
        Me.lbtitiksupir.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtitiksupir.ForeColor = System.Drawing.Color.Black
        Me.lbtitiksupir.Location = New System.Drawing.Point(8, 391)
        Me.lbtitiksupir.Name = "lbtitiksupir"
        Me.lbtitiksupir.Size = New System.Drawing.Size(54, 18)
        Me.lbtitiksupir.TabIndex = 799
        Me.lbtitiksupir.Text = "Item DP"
        '
        'BranchLookup
        '
        Me.BranchLookup.EnterMoveNextControl = True
        Me.BranchLookup.Location = New System.Drawing.Point(62, 20)
        Me.BranchLookup.Name = "txt_driver_delivery_code"
        Me.BranchLookup.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BranchLookup.Properties.Appearance.Options.UseFont = True
        Me.BranchLookup.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BranchLookup.Properties.AppearanceDropDown.Options.UseFont = True
        Me.BranchLookup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BranchLookup.Properties.LookAndFeel.SkinName = "Visual Studio 2013 Dark"
        Me.BranchLookup.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BranchLookup.Properties.NullText = ""
        Me.BranchLookup.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.BranchLookup.Size = New System.Drawing.Size(80, 24)
        Me.BranchLookup.TabIndex = 0
        Me.BranchLookup.TabStop = False
        Me.BranchLookup.Tag = ""
        '
        'txt_account_no
        '
        Me.txt_account_no.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_account_no.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_account_no.Location = New System.Drawing.Point(68, 387)
        Me.txt_account_no.MaxLength = 500
        Me.txt_account_no.Multiline = True
        Me.txt_account_no.Name = "txt_account_no"
        Me.txt_account_no.Size = New System.Drawing.Size(482, 70)
        Me.txt_account_no.TabIndex = 16
        Me.txt_account_no.TabStop = False
        '
        'LbNospt
        '
        Me.LbNospt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbNospt.AutoSize = True
        Me.LbNospt.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbNospt.ForeColor = System.Drawing.Color.Black
        Me.LbNospt.Location = New System.Drawing.Point(974, 439)
        Me.LbNospt.Name = "LbNospt"
        Me.LbNospt.Size = New System.Drawing.Size(54, 18)
        Me.LbNospt.TabIndex = 814
        Me.LbNospt.Text = "Sisa DP"
        '
        'BalanceBox
        '
        Me.BalanceBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BalanceBox.BackColor = System.Drawing.Color.LightGreen
        Me.BalanceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BalanceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceBox.Location = New System.Drawing.Point(1036, 434)
        Me.BalanceBox.MaxLength = 10
        Me.BalanceBox.Name = "LbShpto"
        Me.BalanceBox.Size = New System.Drawing.Size(85, 26)
        Me.BalanceBox.TabIndex = 15
        Me.BalanceBox.TabStop = False
        Me.BalanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MainTabs
        '
        Me.MainTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabs.Controls.Add(Me.HistoryTab)
        Me.MainTabs.Controls.Add(Me.DetailsTab)
        Me.MainTabs.Controls.Add(Me.SummaryTab)
        Me.MainTabs.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTabs.Location = New System.Drawing.Point(9, 207)
        Me.MainTabs.Name = ""
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(251, 81)
        Me.MainTabs.TabIndex = 793
        Me.MainTabs.Visible = False
        '
        'HistoryTab
        '
        Me.HistoryTab.Controls.Add(Me.AddressBox)
        Me.HistoryTab.Controls.Add(Me.FaxLabel)
        Me.HistoryTab.Controls.Add(Me.PostalCodeLabel)
        Me.HistoryTab.Controls.Add(Me.CustomerNameBox)
        Me.HistoryTab.Controls.Add(Me.NumberBox)
        Me.HistoryTab.Controls.Add(Me.NotesLabel)
        Me.HistoryTab.Controls.Add(Me.NotesBox)
        Me.HistoryTab.Controls.Add(Me.RegionLabel)
        Me.HistoryTab.Location = New System.Drawing.Point(4, 24)
        Me.HistoryTab.Name = ""
        Me.HistoryTab.Size = New System.Drawing.Size(243, 53)
        Me.HistoryTab.TabIndex = 3
        Me.HistoryTab.Text = ""
        Me.HistoryTab.UseVisualStyleBackColor = True
        '
        'AddressBox
        '
        Me.AddressBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AddressBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(10, 25)
        Me.AddressBox.MaxLength = 20
        Me.AddressBox.Name = ""
        Me.AddressBox.Size = New System.Drawing.Size(243, 21)
        Me.AddressBox.TabIndex = 20
        '
        'FaxLabel
        '
        Me.FaxLabel.AutoSize = True
        Me.FaxLabel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FaxLabel.ForeColor = System.Drawing.Color.Black
        Me.FaxLabel.Location = New System.Drawing.Point(7, 7)
        Me.FaxLabel.Name = ""
        Me.FaxLabel.Size = New System.Drawing.Size(57, 15)
        Me.FaxLabel.TabIndex = 772
        Me.FaxLabel.Text = ""
        '
        'PostalCodeLabel
        '
        Me.PostalCodeLabel.AutoSize = True
        Me.PostalCodeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostalCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.PostalCodeLabel.Location = New System.Drawing.Point(256, 7)
        Me.PostalCodeLabel.Name = ""
        Me.PostalCodeLabel.Size = New System.Drawing.Size(56, 15)
        Me.PostalCodeLabel.TabIndex = 773
        Me.PostalCodeLabel.Text = ""
        '
        'CustomerNameBox
        '
        Me.CustomerNameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CustomerNameBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerNameBox.Location = New System.Drawing.Point(259, 25)
        Me.CustomerNameBox.MaxLength = 20
        Me.CustomerNameBox.Name = ""
        Me.CustomerNameBox.Size = New System.Drawing.Size(243, 21)
        Me.CustomerNameBox.TabIndex = 21
        '
        'NumberBox
        '
        Me.NumberBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NumberBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberBox.Location = New System.Drawing.Point(508, 25)
        Me.NumberBox.MaxLength = 20
        Me.NumberBox.Name = ""
        Me.NumberBox.Size = New System.Drawing.Size(100, 21)
        Me.NumberBox.TabIndex = 22
        Me.NumberBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesLabel.ForeColor = System.Drawing.Color.Black
        Me.NotesLabel.Location = New System.Drawing.Point(611, 7)
        Me.NotesLabel.Name = ""
        Me.NotesLabel.Size = New System.Drawing.Size(47, 15)
        Me.NotesLabel.TabIndex = 775
        Me.NotesLabel.Text = ""
        '
        'NotesBox
        '
        Me.NotesBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NotesBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesBox.Location = New System.Drawing.Point(614, 25)
        Me.NotesBox.MaxLength = 20
        Me.NotesBox.Name = ""
        Me.NotesBox.Size = New System.Drawing.Size(486, 21)
        Me.NotesBox.TabIndex = 23
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(505, 7)
        Me.RegionLabel.Name = ""
        Me.RegionLabel.Size = New System.Drawing.Size(80, 15)
        Me.RegionLabel.TabIndex = 774
        Me.RegionLabel.Text = ""
        '
        'DetailsTab
        '
        Me.DetailsTab.Controls.Add(Me.cmd_new)
        Me.DetailsTab.Controls.Add(Me.cmb_stock_Buffer)
        Me.DetailsTab.Controls.Add(Me.CodeLabel)
        Me.DetailsTab.Controls.Add(Me.DetailsLabel)
        Me.DetailsTab.Controls.Add(Me.TxtStoreName)
        Me.DetailsTab.Controls.Add(Me.dtp_bpkb)
        Me.DetailsTab.Controls.Add(Me.AddressLabel)
        Me.DetailsTab.Controls.Add(Me.NameLabel)
        Me.DetailsTab.Controls.Add(Me.txt_sales_no)
        Me.DetailsTab.Location = New System.Drawing.Point(4, 24)
        Me.DetailsTab.Name = ""
        Me.DetailsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DetailsTab.Size = New System.Drawing.Size(243, 53)
        Me.DetailsTab.TabIndex = 0
        Me.DetailsTab.Text = ""
        Me.DetailsTab.UseVisualStyleBackColor = True
        '
        'DetailsLabel
        '
        Me.DetailsLabel.AutoSize = True
        Me.DetailsLabel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailsLabel.Location = New System.Drawing.Point(7, 7)
        Me.DetailsLabel.Name = ""
        Me.DetailsLabel.Size = New System.Drawing.Size(31, 15)
        Me.DetailsLabel.TabIndex = 192
        Me.DetailsLabel.Text = ""
        '
        'SummaryTab
        '
        Me.SummaryTab.Controls.Add(Me.ApplyButton)
        Me.SummaryTab.Controls.Add(Me.AmountLabel)
        Me.SummaryTab.Controls.Add(Me.DueLabel)
        Me.SummaryTab.Controls.Add(Me.PaidLabel)
        Me.SummaryTab.Controls.Add(Me.BalanceLabel)
        Me.SummaryTab.Controls.Add(Me.PaymentTypeComboBox)
        Me.SummaryTab.Controls.Add(Me.AmountTextBox)
        Me.SummaryTab.Controls.Add(Me.txt_patokan)
        Me.SummaryTab.Controls.Add(Me.PeriodComboBox)
        Me.SummaryTab.Controls.Add(Me.DateBox)
        Me.SummaryTab.Controls.Add(Me.ReferenceLabel)
        Me.SummaryTab.Location = New System.Drawing.Point(4, 24)
        Me.SummaryTab.Name = ""
        Me.SummaryTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SummaryTab.Size = New System.Drawing.Size(243, 53)
        Me.SummaryTab.TabIndex = 1
        Me.SummaryTab.Text = ""
        Me.SummaryTab.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.BackColor = System.Drawing.Color.Salmon
        Me.ApplyButton.Location = New System.Drawing.Point(1044, 20)
        Me.ApplyButton.Name = ""
        Me.ApplyButton.Size = New System.Drawing.Size(58, 26)
        Me.ApplyButton.TabIndex = 5
        Me.ApplyButton.Text = ""
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(7, 7)
        Me.AmountLabel.Name = ""
        Me.AmountLabel.Size = New System.Drawing.Size(31, 15)
        Me.AmountLabel.TabIndex = 202
        Me.AmountLabel.Text = "Due"
        '
        'DueLabel
        '
        Me.DueLabel.AutoSize = True
        Me.DueLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueLabel.ForeColor = System.Drawing.Color.Black
        Me.DueLabel.Location = New System.Drawing.Point(340, 7)
        Me.DueLabel.Name = ""
        Me.DueLabel.Size = New System.Drawing.Size(69, 15)
        Me.DueLabel.TabIndex = 201
        Me.DueLabel.Text = ""
        '
        'PaidLabel
        '
        Me.PaidLabel.AutoSize = True
        Me.PaidLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaidLabel.ForeColor = System.Drawing.Color.Black
        Me.PaidLabel.Location = New System.Drawing.Point(576, 7)
        Me.PaidLabel.Name = ""
        Me.PaidLabel.Size = New System.Drawing.Size(50, 15)
        Me.PaidLabel.TabIndex = 189
        Me.PaidLabel.Text = ""
        '
        'BalanceLabel
        '
        Me.BalanceLabel.AutoSize = True
        Me.BalanceLabel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.BalanceLabel.Location = New System.Drawing.Point(666, 7)
        Me.BalanceLabel.Name = "lbNoTrm"
        Me.BalanceLabel.Size = New System.Drawing.Size(58, 15)
        Me.BalanceLabel.TabIndex = 191
        Me.BalanceLabel.Text = "Supplier"
        '
        'PaymentTypeComboBox
        '
        Me.PaymentTypeComboBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentTypeComboBox.FormattingEnabled = True
        Me.PaymentTypeComboBox.Items.AddRange(New Object() {"DRIVER A", "DRIVER B"})
        Me.PaymentTypeComboBox.Location = New System.Drawing.Point(343, 25)
        Me.PaymentTypeComboBox.Name = "LbPtknSpt"
        Me.PaymentTypeComboBox.Size = New System.Drawing.Size(230, 21)
        Me.PaymentTypeComboBox.TabIndex = 2
        '
        'AmountTextBox
        '
        Me.AmountTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(669, 25)
        Me.AmountTextBox.MaxLength = 250
        Me.AmountTextBox.Name = "txtNotrm"
        Me.AmountTextBox.Size = New System.Drawing.Size(369, 21)
        Me.AmountTextBox.TabIndex = 4
        '
        'txt_patokan
        '
        Me.txt_patokan.CustomFormat = "dd MMM yyyy"
        Me.txt_patokan.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_patokan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_patokan.Location = New System.Drawing.Point(10, 25)
        Me.txt_patokan.Name = "txt_patokan"
        Me.txt_patokan.Size = New System.Drawing.Size(92, 21)
        Me.txt_patokan.TabIndex = 0
        '
        'PeriodComboBox
        '
        Me.PeriodComboBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodComboBox.FormattingEnabled = True
        Me.PeriodComboBox.Items.AddRange(New Object() {"", ""})
        Me.PeriodComboBox.Location = New System.Drawing.Point(107, 25)
        Me.PeriodComboBox.Name = ""
        Me.PeriodComboBox.Size = New System.Drawing.Size(230, 21)
        Me.PeriodComboBox.TabIndex = 1
        '
        'DateBox
        '
        Me.DateBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DateBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateBox.Location = New System.Drawing.Point(579, 25)
        Me.DateBox.MaxLength = 7
        Me.DateBox.Name = ""
        Me.DateBox.Size = New System.Drawing.Size(84, 21)
        Me.DateBox.TabIndex = 3
        Me.DateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.ForeColor = System.Drawing.Color.Black
        Me.ReferenceLabel.Location = New System.Drawing.Point(104, 7)
        Me.ReferenceLabel.Name = ""
        Me.ReferenceLabel.Size = New System.Drawing.Size(106, 15)
        Me.ReferenceLabel.TabIndex = 187
        Me.ReferenceLabel.Text = ""
        '
        'PaidTotalLabel
        '
        Me.PaidTotalLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaidTotalLabel.AutoSize = True
        Me.PaidTotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaidTotalLabel.Location = New System.Drawing.Point(899, 383)
        Me.PaidTotalLabel.Name = ""
        Me.PaidTotalLabel.Size = New System.Drawing.Size(58, 18)
        Me.PaidTotalLabel.TabIndex = 812
        Me.PaidTotalLabel.Text = ""
        '
        'HistoryCountLabel
        '
        Me.HistoryCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HistoryCountLabel.AutoSize = True
        Me.HistoryCountLabel.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryCountLabel.Location = New System.Drawing.Point(853, 383)
        Me.HistoryCountLabel.Name = ""
        Me.HistoryCountLabel.Size = New System.Drawing.Size(19, 18)
        Me.HistoryCountLabel.TabIndex = 811
        Me.HistoryCountLabel.Text = ""
        '
        'PercentLabel
        '
        Me.PercentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentLabel.AutoSize = True
        Me.PercentLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentLabel.Location = New System.Drawing.Point(794, 383)
        Me.PercentLabel.Name = ""
        Me.PercentLabel.Size = New System.Drawing.Size(53, 18)
        Me.PercentLabel.TabIndex = 810
        Me.PercentLabel.Text = ""
        '
        'HistoryStatusTextBox
        '
        Me.HistoryStatusTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HistoryStatusTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryStatusTextBox.Location = New System.Drawing.Point(797, 435)
        Me.HistoryStatusTextBox.MaxLength = 5
        Me.HistoryStatusTextBox.Name = ""
        Me.HistoryStatusTextBox.Size = New System.Drawing.Size(40, 26)
        Me.HistoryStatusTextBox.TabIndex = 11
        Me.HistoryStatusTextBox.TabStop = False
        Me.HistoryStatusTextBox.Tag = ""
        Me.HistoryStatusTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FirstDeductionBox
        '
        Me.FirstDeductionBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstDeductionBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstDeductionBox.Location = New System.Drawing.Point(797, 404)
        Me.FirstDeductionBox.MaxLength = 5
        Me.FirstDeductionBox.Name = ""
        Me.FirstDeductionBox.Size = New System.Drawing.Size(40, 26)
        Me.FirstDeductionBox.TabIndex = 8
        Me.FirstDeductionBox.TabStop = False
        Me.FirstDeductionBox.Tag = ""
        Me.FirstDeductionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RateDeductionBox
        '
        Me.RateDeductionBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RateDeductionBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.RateDeductionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateDeductionBox.Location = New System.Drawing.Point(886, 435)
        Me.RateDeductionBox.MaxLength = 12
        Me.RateDeductionBox.Name = ""
        Me.RateDeductionBox.Size = New System.Drawing.Size(70, 26)
        Me.RateDeductionBox.TabIndex = 13
        Me.RateDeductionBox.Tag = ""
        Me.RateDeductionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondDeductionLabel
        '
        Me.SecondDeductionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondDeductionLabel.AutoSize = True
        Me.SecondDeductionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondDeductionLabel.Location = New System.Drawing.Point(694, 439)
        Me.SecondDeductionLabel.Name = ""
        Me.SecondDeductionLabel.Size = New System.Drawing.Size(33, 18)
        Me.SecondDeductionLabel.TabIndex = 807
        Me.SecondDeductionLabel.Text = ""
        '
        'FourthDeductionBox
        '
        Me.FourthDeductionBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourthDeductionBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthDeductionBox.Location = New System.Drawing.Point(841, 435)
        Me.FourthDeductionBox.MaxLength = 5
        Me.FourthDeductionBox.Name = ""
        Me.FourthDeductionBox.Size = New System.Drawing.Size(40, 26)
        Me.FourthDeductionBox.TabIndex = 12
        Me.FourthDeductionBox.TabStop = False
        Me.FourthDeductionBox.Tag = ""
        Me.FourthDeductionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FifthDeductionBox
        '
        Me.FifthDeductionBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FifthDeductionBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FifthDeductionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthDeductionBox.Location = New System.Drawing.Point(886, 404)
        Me.FifthDeductionBox.MaxLength = 12
        Me.FifthDeductionBox.Name = ""
        Me.FifthDeductionBox.Size = New System.Drawing.Size(70, 26)
        Me.FifthDeductionBox.TabIndex = 10
        Me.FifthDeductionBox.Tag = ""
        Me.FifthDeductionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstDeductionLabel
        '
        Me.FirstDeductionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstDeductionLabel.AutoSize = True
        Me.FirstDeductionLabel.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstDeductionLabel.Location = New System.Drawing.Point(694, 408)
        Me.FirstDeductionLabel.Name = ""
        Me.FirstDeductionLabel.Size = New System.Drawing.Size(91, 18)
        Me.FirstDeductionLabel.TabIndex = 804
        Me.FirstDeductionLabel.Text = ""
        '
        'SecondDeductionBox
        '
        Me.SecondDeductionBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondDeductionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondDeductionBox.Location = New System.Drawing.Point(841, 404)
        Me.SecondDeductionBox.MaxLength = 5
        Me.SecondDeductionBox.Name = ""
        Me.SecondDeductionBox.Size = New System.Drawing.Size(40, 26)
        Me.SecondDeductionBox.TabIndex = 9
        Me.SecondDeductionBox.TabStop = False
        Me.SecondDeductionBox.Tag = ""
        Me.SecondDeductionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ItemLabel
        '
        Me.ItemLabel.AutoSize = True
        Me.ItemLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemLabel.ForeColor = System.Drawing.Color.Black
        Me.ItemLabel.Location = New System.Drawing.Point(6, 23)
        Me.ItemLabel.Name = ""
        Me.ItemLabel.Size = New System.Drawing.Size(49, 18)
        Me.ItemLabel.TabIndex = 801
        Me.ItemLabel.Text = ""
        '
        'SettleButton
        '
        Me.SettleButton.BackColor = System.Drawing.SystemColors.Control
        Me.SettleButton.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettleButton.Location = New System.Drawing.Point(1014, 19)
        Me.SettleButton.Name = ""
        Me.SettleButton.Size = New System.Drawing.Size(107, 54)
        Me.SettleButton.TabIndex = 7
        Me.SettleButton.Text = ""
        Me.SettleButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SettleButton.UseVisualStyleBackColor = False
        '
        'ItemsGrid
        '
        Me.ItemsGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemsGrid.ContextMenuStrip = Me.cms_dgrid_expense
        Me.ItemsGrid.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode1.RelationName = ""
        Me.ItemsGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.ItemsGrid.Location = New System.Drawing.Point(9, 79)
        Me.ItemsGrid.LookAndFeel.SkinName = "Visual Studio 2013 Light"
        Me.ItemsGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ItemsGrid.MainView = Me.ItemsGridView
        Me.ItemsGrid.Name = ""
        Me.ItemsGrid.Size = New System.Drawing.Size(1112, 301)
        Me.ItemsGrid.TabIndex = 17
        Me.ItemsGrid.TabStop = False
        Me.ItemsGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ItemsGridView})
        '
        'cms_dgrid_expense
        '
        Me.cms_dgrid_expense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cms_Dgrid_itme_2})
        Me.cms_dgrid_expense.Name = "cms_gheader"
        Me.cms_dgrid_expense.Size = New System.Drawing.Size(138, 26)
        '
        'cms_Dgrid_itme_2
        '
        Me.cms_Dgrid_itme_2.Name = "cms_Dgrid_itme_2"
        Me.cms_Dgrid_itme_2.Size = New System.Drawing.Size(137, 22)
        Me.cms_Dgrid_itme_2.Text = "Import Item"
        '
        'ItemsGridView
        '
        Me.ItemsGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me.ItemsGridView.Appearance.FocusedCell.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.ItemsGridView.Appearance.FocusedCell.Options.UseFont = True
        Me.ItemsGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(128, 255, 255)
        Me.ItemsGridView.Appearance.FocusedRow.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.ItemsGridView.Appearance.FocusedRow.Options.UseFont = True
        Me.ItemsGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.ItemsGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.ItemsGridView.Appearance.HorzLine.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGridView.Appearance.HorzLine.Options.UseFont = True
        Me.ItemsGridView.Appearance.Row.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGridView.Appearance.Row.Options.UseFont = True
        Me.ItemsGridView.AppearancePrint.EvenRow.Options.UseFont = True
        Me.ItemsGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ItemsColumn1, Me.ItemsColumn2, Me.VendorNameColumn, Me.ItemsColumn3, Me.ShipToColumn, Me.ItemsColumn4, Me.HistoryCostColumn, Me.HistoryBalanceColumn, Me.ItemsColumn5, Me.HistoryNoteColumn, Me.ItemsColumn6, Me.ItemsColumn7, Me.ItemsColumn8, Me.ItemsColumn9, Me.ShipStatusColumn, Me.ItemsColumn10, Me.ItemsColumn11, Me.HistoryTaxColumn, Me.ItemsColumn12, Me.ItemsColumn13, Me.ItemsColumn14, Me.ItemsColumn15, Me.ItemsColumn16, Me.HistoryPaidColumn, Me.HistoryOpenColumn, Me.ItemsColumn17, Me.ItemsColumn18, Me.HistoryCreatedColumn, Me.ItemsColumn19, Me.HistoryOwnerColumn, Me.ItemsColumn20, Me.ItemsColumn21, Me.ItemsColumn22, Me.ItemsColumn23, Me.ItemsColumn24, Me.ItemsColumn25, Me.HistoryIdColumn, Me.HistoryLineColumn, Me.HistoryItemColumn, Me.ItemsColumn26, Me.HistoryStockColumn, Me.ItemsColumn27, Me.ItemsColumn28, Me.ShipDateColumn, Me.ItemsColumn29})
        Me.ItemsGridView.GridControl = Me.ItemsGrid
        Me.ItemsGridView.IndicatorWidth = 30
        Me.ItemsGridView.Name = ""
        Me.ItemsGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.ItemsGridView.OptionsBehavior.Editable = False
        Me.ItemsGridView.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.ItemsGridView.OptionsBehavior.ReadOnly = True
        Me.ItemsGridView.OptionsCustomization.AllowSort = False
        Me.ItemsGridView.OptionsPrint.EnableAppearanceEvenRow = True
        Me.ItemsGridView.OptionsView.ColumnAutoWidth = False
        Me.ItemsGridView.OptionsView.ShowFooter = True
        Me.ItemsGridView.OptionsView.ShowGroupPanel = False
        '
        'ItemsColumn1
        '
        Me.ItemsColumn1.Caption = ""
        Me.ItemsColumn1.FieldName = ""
        Me.ItemsColumn1.Name = ""
        '
        'ItemsColumn2
        '
        Me.ItemsColumn2.Caption = ""
        Me.ItemsColumn2.FieldName = ""
        Me.ItemsColumn2.Name = ""
        '
        'VendorNameColumn
        '
        Me.VendorNameColumn.Caption = ""
        Me.VendorNameColumn.FieldName = ""
        Me.VendorNameColumn.Name = ""
        Me.VendorNameColumn.Width = 58
        '
        'ItemsColumn3
        '
        Me.ItemsColumn3.Caption = ""
        Me.ItemsColumn3.FieldName = ""
        Me.ItemsColumn3.Name = ""
        Me.ItemsColumn3.Visible = True
        Me.ItemsColumn3.VisibleIndex = 25
        '
        'ShipToColumn
        '
        Me.ShipToColumn.Caption = ""
        Me.ShipToColumn.FieldName = ""
        Me.ShipToColumn.Name = ""
        Me.ShipToColumn.Visible = True
        Me.ShipToColumn.VisibleIndex = 3
        '
        'ItemsColumn4
        '
        Me.ItemsColumn4.Caption = ""
        Me.ItemsColumn4.FieldName = ""
        Me.ItemsColumn4.Name = ""
        Me.ItemsColumn4.Visible = True
        Me.ItemsColumn4.VisibleIndex = 0
        Me.ItemsColumn4.Width = 85
        '
        'HistoryCostColumn
        '
        Me.HistoryCostColumn.Caption = ""
        Me.HistoryCostColumn.FieldName = ""
        Me.HistoryCostColumn.Name = ""
        Me.HistoryCostColumn.Visible = True
        Me.HistoryCostColumn.VisibleIndex = 4
        '
        'HistoryBalanceColumn
        '
        Me.HistoryBalanceColumn.Caption = ""
        Me.HistoryBalanceColumn.FieldName = ""
        Me.HistoryBalanceColumn.Name = ""
        Me.HistoryBalanceColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.HistoryBalanceColumn.Visible = True
        Me.HistoryBalanceColumn.VisibleIndex = 1
        Me.HistoryBalanceColumn.Width = 163
        '
        'ItemsColumn5
        '
        Me.ItemsColumn5.Caption = ""
        Me.ItemsColumn5.FieldName = ""
        Me.ItemsColumn5.Name = ""
        Me.ItemsColumn5.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn5.Visible = True
        Me.ItemsColumn5.VisibleIndex = 2
        Me.ItemsColumn5.Width = 49
        '
        'HistoryNoteColumn
        '
        Me.HistoryNoteColumn.Caption = ""
        Me.HistoryNoteColumn.FieldName = ""
        Me.HistoryNoteColumn.Name = ""
        Me.HistoryNoteColumn.OptionsColumn.AllowEdit = False
        Me.HistoryNoteColumn.OptionsColumn.AllowFocus = False
        Me.HistoryNoteColumn.OptionsColumn.ReadOnly = True
        Me.HistoryNoteColumn.Width = 50
        '
        'ItemsColumn6
        '
        Me.ItemsColumn6.Caption = ""
        Me.ItemsColumn6.FieldName = ""
        Me.ItemsColumn6.Name = ""
        Me.ItemsColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn6.Visible = True
        Me.ItemsColumn6.VisibleIndex = 5
        Me.ItemsColumn6.Width = 58
        '
        'ItemsColumn7
        '
        Me.ItemsColumn7.Caption = ""
        Me.ItemsColumn7.FieldName = ""
        Me.ItemsColumn7.Name = ""
        Me.ItemsColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn7.Width = 60
        '
        'ItemsColumn8
        '
        Me.ItemsColumn8.Caption = ""
        Me.ItemsColumn8.FieldName = ""
        Me.ItemsColumn8.Name = ""
        Me.ItemsColumn8.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn8.Width = 84
        '
        'ItemsColumn9
        '
        Me.ItemsColumn9.Caption = ""
        Me.ItemsColumn9.FieldName = ""
        Me.ItemsColumn9.Name = ""
        Me.ItemsColumn9.Visible = True
        Me.ItemsColumn9.VisibleIndex = 6
        Me.ItemsColumn9.Width = 58
        '
        'ShipStatusColumn
        '
        Me.ShipStatusColumn.Caption = ""
        Me.ShipStatusColumn.FieldName = ""
        Me.ShipStatusColumn.Name = ""
        Me.ShipStatusColumn.Visible = True
        Me.ShipStatusColumn.VisibleIndex = 14
        '
        'ItemsColumn10
        '
        Me.ItemsColumn10.Caption = ""
        Me.ItemsColumn10.FieldName = ""
        Me.ItemsColumn10.Name = ""
        Me.ItemsColumn10.OptionsColumn.AllowEdit = False
        Me.ItemsColumn10.OptionsColumn.ReadOnly = True
        Me.ItemsColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn10.Visible = True
        Me.ItemsColumn10.VisibleIndex = 7
        '
        'ItemsColumn11
        '
        Me.ItemsColumn11.Caption = ""
        Me.ItemsColumn11.FieldName = ""
        Me.ItemsColumn11.Name = ""
        Me.ItemsColumn11.Visible = True
        Me.ItemsColumn11.VisibleIndex = 8
        Me.ItemsColumn11.Width = 68
        '
        'HistoryTaxColumn
        '
        Me.HistoryTaxColumn.Caption = ""
        Me.HistoryTaxColumn.FieldName = ""
        Me.HistoryTaxColumn.Name = ""
        Me.HistoryTaxColumn.Visible = True
        Me.HistoryTaxColumn.VisibleIndex = 9
        Me.HistoryTaxColumn.Width = 85
        '
        'ItemsColumn12
        '
        Me.ItemsColumn12.Caption = ""
        Me.ItemsColumn12.FieldName = ""
        Me.ItemsColumn12.Name = ""
        Me.ItemsColumn12.Visible = True
        Me.ItemsColumn12.VisibleIndex = 10
        Me.ItemsColumn12.Width = 72
        '
        'ItemsColumn13
        '
        Me.ItemsColumn13.Caption = ""
        Me.ItemsColumn13.FieldName = ""
        Me.ItemsColumn13.Name = ""
        Me.ItemsColumn13.Visible = True
        Me.ItemsColumn13.VisibleIndex = 11
        Me.ItemsColumn13.Width = 100
        '
        'ItemsColumn14
        '
        Me.ItemsColumn14.Caption = ""
        Me.ItemsColumn14.FieldName = ""
        Me.ItemsColumn14.Name = ""
        Me.ItemsColumn14.Visible = True
        Me.ItemsColumn14.VisibleIndex = 12
        '
        'ItemsColumn15
        '
        Me.ItemsColumn15.Caption = ""
        Me.ItemsColumn15.FieldName = ""
        Me.ItemsColumn15.Name = ""
        Me.ItemsColumn15.Visible = True
        Me.ItemsColumn15.VisibleIndex = 13
        Me.ItemsColumn15.Width = 70
        '
        'ItemsColumn16
        '
        Me.ItemsColumn16.Caption = ""
        Me.ItemsColumn16.FieldName = ""
        Me.ItemsColumn16.Name = ""
        Me.ItemsColumn16.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn16.Visible = True
        Me.ItemsColumn16.VisibleIndex = 15
        Me.ItemsColumn16.Width = 100
        '
        'HistoryPaidColumn
        '
        Me.HistoryPaidColumn.Caption = ""
        Me.HistoryPaidColumn.FieldName = ""
        Me.HistoryPaidColumn.Name = ""
        Me.HistoryPaidColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.HistoryPaidColumn.Visible = True
        Me.HistoryPaidColumn.VisibleIndex = 16
        '
        'HistoryOpenColumn
        '
        Me.HistoryOpenColumn.Caption = ""
        Me.HistoryOpenColumn.FieldName = ""
        Me.HistoryOpenColumn.Name = ""
        Me.HistoryOpenColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        '
        'ItemsColumn17
        '
        Me.ItemsColumn17.Caption = ""
        Me.ItemsColumn17.FieldName = ""
        Me.ItemsColumn17.Name = ""
        Me.ItemsColumn17.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn17.Visible = True
        Me.ItemsColumn17.VisibleIndex = 20
        '
        'ItemsColumn18
        '
        Me.ItemsColumn18.Caption = ""
        Me.ItemsColumn18.FieldName = ""
        Me.ItemsColumn18.Name = ""
        '
        'HistoryCreatedColumn
        '
        Me.HistoryCreatedColumn.Caption = ""
        Me.HistoryCreatedColumn.FieldName = ""
        Me.HistoryCreatedColumn.Name = ""
        Me.HistoryCreatedColumn.Visible = True
        Me.HistoryCreatedColumn.VisibleIndex = 17
        '
        'ItemsColumn19
        '
        Me.ItemsColumn19.Caption = ""
        Me.ItemsColumn19.FieldName = ""
        Me.ItemsColumn19.Name = ""
        Me.ItemsColumn19.Visible = True
        Me.ItemsColumn19.VisibleIndex = 18
        '
        'HistoryOwnerColumn
        '
        Me.HistoryOwnerColumn.Caption = ""
        Me.HistoryOwnerColumn.FieldName = ""
        Me.HistoryOwnerColumn.Name = ""
        Me.HistoryOwnerColumn.Visible = True
        Me.HistoryOwnerColumn.VisibleIndex = 19
        '
        'ItemsColumn20
        '
        Me.ItemsColumn20.Caption = ""
        Me.ItemsColumn20.FieldName = ""
        Me.ItemsColumn20.Name = ""
        Me.ItemsColumn20.Visible = True
        Me.ItemsColumn20.VisibleIndex = 21
        '
        'ItemsColumn21
        '
        Me.ItemsColumn21.Caption = ""
        Me.ItemsColumn21.FieldName = ""
        Me.ItemsColumn21.Name = ""
        Me.ItemsColumn21.Visible = True
        Me.ItemsColumn21.VisibleIndex = 22
        '
        'ItemsColumn22
        '
        Me.ItemsColumn22.Caption = ""
        Me.ItemsColumn22.FieldName = ""
        Me.ItemsColumn22.Name = ""
        Me.ItemsColumn22.Visible = True
        Me.ItemsColumn22.VisibleIndex = 23
        '
        'ItemsColumn23
        '
        Me.ItemsColumn23.Caption = "ke"
        Me.ItemsColumn23.FieldName = ""
        Me.ItemsColumn23.Name = ""
        Me.ItemsColumn23.Visible = True
        Me.ItemsColumn23.VisibleIndex = 24
        '
        'ItemsColumn24
        '
        Me.ItemsColumn24.Caption = ""
        Me.ItemsColumn24.FieldName = ""
        Me.ItemsColumn24.Name = ""
        Me.ItemsColumn24.Visible = True
        Me.ItemsColumn24.VisibleIndex = 26
        '
        'ItemsColumn25
        '
        Me.ItemsColumn25.Caption = ""
        Me.ItemsColumn25.FieldName = ""
        Me.ItemsColumn25.Name = ""
        Me.ItemsColumn25.Visible = True
        Me.ItemsColumn25.VisibleIndex = 27
        '
        'HistoryIdColumn
        '
        Me.HistoryIdColumn.Caption = ""
        Me.HistoryIdColumn.FieldName = ""
        Me.HistoryIdColumn.Name = ""
        Me.HistoryIdColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.HistoryIdColumn.Visible = True
        Me.HistoryIdColumn.VisibleIndex = 28
        '
        'HistoryLineColumn
        '
        Me.HistoryLineColumn.Caption = ""
        Me.HistoryLineColumn.FieldName = ""
        Me.HistoryLineColumn.Name = ""
        Me.HistoryLineColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.HistoryLineColumn.Visible = True
        Me.HistoryLineColumn.VisibleIndex = 29
        '
        'HistoryItemColumn
        '
        Me.HistoryItemColumn.Caption = ""
        Me.HistoryItemColumn.FieldName = ""
        Me.HistoryItemColumn.Name = ""
        Me.HistoryItemColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.HistoryItemColumn.Visible = True
        Me.HistoryItemColumn.VisibleIndex = 30
        '
        'ItemsColumn26
        '
        Me.ItemsColumn26.Caption = ""
        Me.ItemsColumn26.FieldName = ""
        Me.ItemsColumn26.Name = ""
        Me.ItemsColumn26.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn26.Visible = True
        Me.ItemsColumn26.VisibleIndex = 31
        '
        'HistoryStockColumn
        '
        Me.HistoryStockColumn.Caption = ""
        Me.HistoryStockColumn.FieldName = ""
        Me.HistoryStockColumn.Name = ""
        Me.HistoryStockColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.HistoryStockColumn.Visible = True
        Me.HistoryStockColumn.VisibleIndex = 32
        '
        'ItemsColumn27
        '
        Me.ItemsColumn27.Caption = ""
        Me.ItemsColumn27.FieldName = ""
        Me.ItemsColumn27.Name = ""
        Me.ItemsColumn27.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn27.Visible = True
        Me.ItemsColumn27.VisibleIndex = 33
        '
        'ItemsColumn28
        '
        Me.ItemsColumn28.Caption = ""
        Me.ItemsColumn28.FieldName = ""
        Me.ItemsColumn28.Name = ""
        Me.ItemsColumn28.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ItemsColumn28.Visible = True
        Me.ItemsColumn28.VisibleIndex = 34
        '
        'ShipDateColumn
        '
        Me.ShipDateColumn.Caption = ""
        Me.ShipDateColumn.FieldName = ""
        Me.ShipDateColumn.Name = ""
        Me.ShipDateColumn.Visible = True
        Me.ShipDateColumn.VisibleIndex = 35
        '
        'ItemsColumn29
        '
        Me.ItemsColumn29.Caption = ""
        Me.ItemsColumn29.FieldName = ""
        Me.ItemsColumn29.Name = ""
        '
        'RateLabel
        '
        Me.RateLabel.AutoSize = True
        Me.RateLabel.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateLabel.ForeColor = System.Drawing.Color.Black
        Me.RateLabel.Location = New System.Drawing.Point(808, 52)
        Me.RateLabel.Name = "lbtglduedate"
        Me.RateLabel.Size = New System.Drawing.Size(73, 18)
        Me.RateLabel.TabIndex = 788
        Me.RateLabel.Text = "Tgl Transaksi"
        '
        'RatioLabel
        '
        Me.RatioLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RatioLabel.AutoSize = True
        Me.RatioLabel.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RatioLabel.ForeColor = System.Drawing.Color.Black
        Me.RatioLabel.Location = New System.Drawing.Point(975, 403)
        Me.RatioLabel.Name = "dtp_due_date_brngtiba"
        Me.RatioLabel.Size = New System.Drawing.Size(55, 26)
        Me.RatioLabel.TabIndex = 787
        Me.RatioLabel.Text = "Due Date"
        '
        'CurrencyLabel
        '
        Me.CurrencyLabel.AutoSize = True
        Me.CurrencyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrencyLabel.ForeColor = System.Drawing.Color.Black
        Me.CurrencyLabel.Location = New System.Drawing.Point(551, 52)
        Me.CurrencyLabel.Name = "lb_due_date"
        Me.CurrencyLabel.Size = New System.Drawing.Size(44, 18)
        Me.CurrencyLabel.TabIndex = 786
        Me.CurrencyLabel.Text = "Kategori"
        '
        'CategoryLookUp2
        '
        Me.CategoryLookUp2.Enabled = False
        Me.CategoryLookUp2.EnterMoveNextControl = True
        Me.CategoryLookUp2.Location = New System.Drawing.Point(887, 49)
        Me.CategoryLookUp2.Name = "dtpDueDateTerSupir"
        Me.CategoryLookUp2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLookUp2.Properties.Appearance.Options.UseFont = True
        Me.CategoryLookUp2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CategoryLookUp2.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CategoryLookUp2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryLookUp2.Properties.LookAndFeel.SkinName = "Visual Studio 2013 Dark"
        Me.CategoryLookUp2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CategoryLookUp2.Properties.NullText = ""
        Me.CategoryLookUp2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CategoryLookUp2.Size = New System.Drawing.Size(124, 24)
        Me.CategoryLookUp2.TabIndex = 5
        '
        'CurrencyLookUp
        '
        Me.CurrencyLookUp.EnterMoveNextControl = True
        Me.CurrencyLookUp.Location = New System.Drawing.Point(602, 49)
        Me.CurrencyLookUp.Name = "dtpCreateDate_DevEx"
        Me.CurrencyLookUp.Properties.Appearance.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrencyLookUp.Properties.Appearance.Options.UseFont = True
        Me.CurrencyLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CurrencyLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        EditorButtonImageOptions1.Image = CType(resources.GetObject("dtpCreateDate_DevEx.Properties.Buttons"), System.Drawing.Image)
        Me.CurrencyLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F2))})
        Me.CurrencyLookUp.Properties.LookAndFeel.SkinName = "Visual Studio 2013 Dark"
        Me.CurrencyLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CurrencyLookUp.Properties.NullText = ""
        Me.CurrencyLookUp.Size = New System.Drawing.Size(200, 24)
        Me.CurrencyLookUp.TabIndex = 6
        '
        'CategoryLookUp
        '
        Me.CategoryLookUp.EnterMoveNextControl = True
        Me.CategoryLookUp.Location = New System.Drawing.Point(334, 50)
        Me.CategoryLookUp.Name = "cmb_tgl_Buffer_Devex"
        Me.CategoryLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLookUp.Properties.Appearance.Options.UseFont = True
        Me.CategoryLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CategoryLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        EditorButtonImageOptions2.Image = CType(resources.GetObject("cmb_tgl_Buffer_Devex.Properties.Buttons"), System.Drawing.Image)
        Me.CategoryLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F2))})
        Me.CategoryLookUp.Properties.LookAndFeel.SkinName = "Lilian"
        Me.CategoryLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CategoryLookUp.Properties.NullText = ""
        Me.CategoryLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.CategoryLookUp.Size = New System.Drawing.Size(191, 24)
        Me.CategoryLookUp.TabIndex = 4
        '
        'ContactLabel
        '
        Me.ContactLabel.AutoSize = True
        Me.ContactLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactLabel.ForeColor = System.Drawing.Color.Black
        Me.ContactLabel.Location = New System.Drawing.Point(148, 23)
        Me.ContactLabel.Name = "lb_awb"
        Me.ContactLabel.Size = New System.Drawing.Size(36, 18)
        Me.ContactLabel.TabIndex = 778
        Me.ContactLabel.Text = "Due"
        '
        'HeaderGrid
        '
        Me.HeaderGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeaderGrid.ContextMenuStrip = Me.cms_gheader
        GridLevelNode2.RelationName = "Level1"
        Me.HeaderGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.HeaderGrid.Location = New System.Drawing.Point(7, 479)
        Me.HeaderGrid.LookAndFeel.SkinName = "Black"
        Me.HeaderGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.HeaderGrid.MainView = Me.HeaderGridView
        Me.HeaderGrid.Name = "cms_Gheader"
        Me.HeaderGrid.Size = New System.Drawing.Size(1126, 93)
        Me.HeaderGrid.TabIndex = 15
        Me.HeaderGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.HeaderGridView})
        '
        'HeaderGridView
        '
        Me.HeaderGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Trebuchet MS", 11.25!)
        Me.HeaderGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.HeaderGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.HeaderGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.HeaderGridView.Appearance.Row.Font = New System.Drawing.Font("Trebuchet MS", 11.25!)
        Me.HeaderGridView.Appearance.Row.Options.UseFont = True
        Me.HeaderGridView.GridControl = Me.HeaderGrid
        Me.HeaderGridView.Name = "cms_gheaderView2"
        Me.HeaderGridView.OptionsBehavior.Editable = False
        Me.HeaderGridView.OptionsBehavior.ReadOnly = True
        Me.HeaderGridView.OptionsView.ShowAutoFilterRow = True
        Me.HeaderGridView.OptionsView.ShowFooter = True
        Me.HeaderGridView.OptionsView.ShowGroupPanel = False
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.CategoryLabel.Location = New System.Drawing.Point(418, 510)
        Me.CategoryLabel.Name = "lb_NoPP"
        Me.CategoryLabel.Size = New System.Drawing.Size(27, 13)
        Me.CategoryLabel.TabIndex = 784
        Me.CategoryLabel.Text = "ODI"
        Me.CategoryLabel.Visible = False
        '
        'dtp_bpkb2
        '
        Me.dtp_bpkb2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtp_bpkb2.EnterMoveNextControl = True
        Me.dtp_bpkb2.Location = New System.Drawing.Point(570, 529)
        Me.dtp_bpkb2.Name = "dtp_bpkb2"
        Me.dtp_bpkb2.Properties.Appearance.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_bpkb2.Properties.Appearance.Options.UseFont = True
        Me.dtp_bpkb2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.dtp_bpkb2.Properties.AppearanceDropDown.Options.UseFont = True
        Me.dtp_bpkb2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtp_bpkb2.Properties.LookAndFeel.SkinName = "Visual Studio 2013 Light"
        Me.dtp_bpkb2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.dtp_bpkb2.Properties.NullText = ""
        Me.dtp_bpkb2.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.dtp_bpkb2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.dtp_bpkb2.Size = New System.Drawing.Size(62, 22)
        Me.dtp_bpkb2.TabIndex = 794
        Me.dtp_bpkb2.Tag = ""
        Me.dtp_bpkb2.Visible = False
        '
        'HistoryVendorLookUp
        '
        Me.HistoryVendorLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HistoryVendorLookUp.EnterMoveNextControl = True
        Me.HistoryVendorLookUp.Location = New System.Drawing.Point(661, 529)
        Me.HistoryVendorLookUp.Name = "cmb_tgl_diterimabankcash2"
        Me.HistoryVendorLookUp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryVendorLookUp.Properties.Appearance.Options.UseFont = True
        Me.HistoryVendorLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Trebuchet MS", 12.0!)
        Me.HistoryVendorLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.HistoryVendorLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.HistoryVendorLookUp.Properties.LookAndFeel.SkinName = "Visual Studio 2013 Blue"
        Me.HistoryVendorLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.HistoryVendorLookUp.Properties.NullText = ""
        Me.HistoryVendorLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.HistoryVendorLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.HistoryVendorLookUp.Size = New System.Drawing.Size(62, 22)
        Me.HistoryVendorLookUp.TabIndex = 795
        Me.HistoryVendorLookUp.Tag = ""
        Me.HistoryVendorLookUp.Visible = False
        '
        'VendorLabel
        '
        Me.VendorLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VendorLabel.AutoSize = True
        Me.VendorLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorLabel.ForeColor = System.Drawing.Color.Black
        Me.VendorLabel.Location = New System.Drawing.Point(638, 533)
        Me.VendorLabel.Name = "lbduedateterimabarang"
        Me.VendorLabel.Size = New System.Drawing.Size(18, 14)
        Me.VendorLabel.TabIndex = 796
        Me.VendorLabel.Text = "Due"
        Me.VendorLabel.Visible = False
        '
        'cmb_print_preview
        '
        Me.cmb_print_preview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb_print_preview.BackColor = System.Drawing.SystemColors.Control
        Me.cmb_print_preview.Enabled = False
        Me.cmb_print_preview.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_print_preview.Image = ImageResources.printer
        Me.cmb_print_preview.Location = New System.Drawing.Point(893, 582)
        Me.cmb_print_preview.Name = "cmb_print_preview"
        Me.cmb_print_preview.Size = New System.Drawing.Size(158, 29)
        Me.cmb_print_preview.TabIndex = 14
        Me.cmb_print_preview.Text = "Print Preview"
        Me.cmb_print_preview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmb_print_preview.UseVisualStyleBackColor = False
        Me.cmb_print_preview.Visible = False
        '
        'ShipToTextBox
        '
        Me.ShipToTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShipToTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ShipToTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShipToTextBox.Location = New System.Drawing.Point(671, 591)
        Me.ShipToTextBox.MaxLength = 20
        Me.ShipToTextBox.Name = "txt_nopp2"
        Me.ShipToTextBox.Size = New System.Drawing.Size(60, 23)
        Me.ShipToTextBox.TabIndex = 11
        Me.ShipToTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_nopp
        '
        Me.lb_nopp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb_nopp.AutoSize = True
        Me.lb_nopp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nopp.ForeColor = System.Drawing.Color.Black
        Me.lb_nopp.Location = New System.Drawing.Point(613, 575)
        Me.lb_nopp.Name = "lb_nopp"
        Me.lb_nopp.Size = New System.Drawing.Size(41, 15)
        Me.lb_nopp.TabIndex = 805
        Me.lb_nopp.Text = "No ODI"
        '
        'ShipNoteTextBox
        '
        Me.ShipNoteTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShipNoteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ShipNoteTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShipNoteTextBox.Location = New System.Drawing.Point(616, 591)
        Me.ShipNoteTextBox.MaxLength = 20
        Me.ShipNoteTextBox.Name = "txt_nopp"
        Me.ShipNoteTextBox.Size = New System.Drawing.Size(50, 23)
        Me.ShipNoteTextBox.TabIndex = 10
        Me.ShipNoteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmb_sentuan
        '
        Me.cmb_sentuan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmb_sentuan.EnterMoveNextControl = True
        Me.cmb_sentuan.Location = New System.Drawing.Point(736, 590)
        Me.cmb_sentuan.Name = "cmb_sentuan"
        Me.cmb_sentuan.Properties.Appearance.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_sentuan.Properties.Appearance.Options.UseFont = True
        Me.cmb_sentuan.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.cmb_sentuan.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmb_sentuan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmb_sentuan.Properties.LookAndFeel.SkinName = "Visual Studio 2013 Dark"
        Me.cmb_sentuan.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmb_sentuan.Properties.NullText = ""
        Me.cmb_sentuan.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.cmb_sentuan.Size = New System.Drawing.Size(228, 24)
        Me.cmb_sentuan.TabIndex = 12
        Me.cmb_sentuan.Tag = ""
        '
        'lb_urgent
        '
        Me.lb_urgent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb_urgent.AutoSize = True
        Me.lb_urgent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_urgent.ForeColor = System.Drawing.Color.Black
        Me.lb_urgent.Location = New System.Drawing.Point(418, 575)
        Me.lb_urgent.Name = "lb_urgent"
        Me.lb_urgent.Size = New System.Drawing.Size(33, 14)
        Me.lb_urgent.TabIndex = 816
        Me.lb_urgent.Text = "Urgent"
        '
        'lb_sentuan
        '
        Me.lb_sentuan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb_sentuan.AutoSize = True
        Me.lb_sentuan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_sentuan.ForeColor = System.Drawing.Color.Black
        Me.lb_sentuan.Location = New System.Drawing.Point(733, 573)
        Me.lb_sentuan.Name = "lb_sentuan"
        Me.lb_sentuan.Size = New System.Drawing.Size(44, 15)
        Me.lb_sentuan.TabIndex = 817
        Me.lb_sentuan.Text = "Kontak"
        '
        'cb_kiriminkantor
        '
        Me.cb_kiriminkantor.AutoSize = True
        Me.cb_kiriminkantor.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_kiriminkantor.ForeColor = System.Drawing.Color.Black
        Me.cb_kiriminkantor.Location = New System.Drawing.Point(533, 23)
        Me.cb_kiriminkantor.Name = "cb_kiriminkantor"
        Me.cb_kiriminkantor.Size = New System.Drawing.Size(62, 18)
        Me.cb_kiriminkantor.TabIndex = 826
        Me.cb_kiriminkantor.Text = "Checklis"
        '
        'txtNoTransaksiAngkutan
        '
        Me.txtNoTransaksiAngkutan.BackColor = System.Drawing.Color.MistyRose
        Me.txtNoTransaksiAngkutan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNoTransaksiAngkutan.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoTransaksiAngkutan.Location = New System.Drawing.Point(602, 19)
        Me.txtNoTransaksiAngkutan.MaxLength = 20
        Me.txtNoTransaksiAngkutan.Name = "txtNoTransaksiAngkutan"
        Me.txtNoTransaksiAngkutan.ReadOnly = True
        Me.txtNoTransaksiAngkutan.Size = New System.Drawing.Size(200, 26)
        Me.txtNoTransaksiAngkutan.TabIndex = 825
        Me.txtNoTransaksiAngkutan.TabStop = False
        '
        'frm_transaksi_expense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 616)
        Me.Controls.Add(Me.lb_ttd_sopir)
        Me.Controls.Add(Me.lb_sentuan)
        Me.Controls.Add(Me.lb_urgent)
        Me.Controls.Add(Me.cmb_sentuan)
        Me.Controls.Add(Me.ShipToTextBox)
        Me.Controls.Add(Me.lb_nopp)
        Me.Controls.Add(Me.ShipNoteTextBox)
        Me.Controls.Add(Me.cmb_print_preview)
        Me.Controls.Add(Me.VendorLabel)
        Me.Controls.Add(Me.HistoryVendorLookUp)
        Me.Controls.Add(Me.dtp_bpkb2)
        Me.Controls.Add(Me.CategoryLabel)
        Me.Controls.Add(Me.dtp_due_date)
        Me.Controls.Add(Me.HeaderGrid)
        Me.Controls.Add(Me.dtp_tandaterimapelanggan)
        Me.Controls.Add(Me.lb_tanggaltandaterimapelanggan)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.lb_ttdapel)
        Me.Controls.Add(Me.cmb_cash_bank)
        Me.Controls.Add(Me.cmd_canc)
        Me.Controls.Add(Me.cmd_genuang)
        Me.Controls.Add(Me.txt_total_Real_DP)
        Me.Controls.Add(Me.lbtotalDPMurni)
        Me.Controls.Add(Me.DetailsGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_transaksi_expense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transaksi Angkutan"
        Me.cms_gheader.ResumeLayout(False)
        Me.DetailsGroupBox.ResumeLayout(False)
        Me.DetailsGroupBox.PerformLayout()
        CType(Me.cmb_kode_supir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BranchLookup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        Me.HistoryTab.ResumeLayout(False)
        Me.HistoryTab.PerformLayout()
        Me.DetailsTab.ResumeLayout(False)
        Me.DetailsTab.PerformLayout()
        Me.SummaryTab.ResumeLayout(False)
        Me.SummaryTab.PerformLayout()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_dgrid_expense.ResumeLayout(False)
        CType(Me.ItemsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryLookUp2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrencyLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtp_bpkb2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoryVendorLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb_sentuan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.txt_total_Real_DP.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.txt_total_Real_DP.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.lbtotalDPMurni.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.lbtotalDPMurni.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.dtp_tandaterimapelanggan.Click, AddressOf Me.OnRefreshClick
        AddHandler Me.lb_tanggaltandaterimapelanggan.Click, AddressOf Me.OnEditClick
        AddHandler Me.PrintButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.lb_ttdapel.Click, AddressOf Me.OnSaveClick
        AddHandler Me.cmb_cash_bank.Click, AddressOf Me.OnSearchClick
        AddHandler Me.cmd_canc.Click, AddressOf Me.OnAddClick
        AddHandler Me.lb_ttd_sopir.Click, AddressOf Me.OnCloseClick
        AddHandler Me.cmb_stock_Buffer.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.cmb_stock_Buffer.Enter, AddressOf Me.SetGridEditable
        AddHandler Me.dtp_bpkb.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.cmd_new.Click, AddressOf Me.SaveSaleRecord
        AddHandler Me.TxtStoreName.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.TxtStoreName.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.TxtStoreName.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.txt_sales_no.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.txt_sales_no.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.txt_sales_no.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.cms_gheader_item6.Click, AddressOf Me.EditSelectedRow
        AddHandler Me.TotalTextBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.TotalTextBox.Validating, AddressOf Me.OnBalanceClosing
        AddHandler Me.BirthDatePicker.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.CountBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.CountBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.CountBox.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.CountBox.Validating, AddressOf Me.WarnUnsavedChanges
        AddHandler Me.DeleteMenuItem.Click, AddressOf Me.ExportToExcel
        AddHandler Me.HeaderGridView.Click, AddressOf Me.OnRecordSelected
        AddHandler Me.HeaderGridView.DoubleClick, AddressOf Me.OnRecordDoubleClick
        AddHandler Me.HeaderGridView.KeyUp, AddressOf Me.OnRecordKeyDown
        AddHandler Me.HeaderGridView.KeyDown, AddressOf Me.OpenDetailOnF2
        AddHandler Me.NotesBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.NotesBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.NotesBox.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.NumberBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.NumberBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.NumberBox.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.CustomerNameBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.CustomerNameBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.CustomerNameBox.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.AddressBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.AddressBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.AddressBox.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.CategoryLookUp.Enter, AddressOf Me.HighlightFocusedEditor
        AddHandler Me.CategoryLookUp.Validating, AddressOf Me.RefreshLookupGrid
        AddHandler Me.CategoryLookUp.KeyDown, AddressOf Me.HandleFirstGridKeyDown
        AddHandler Me.CategoryLookUp.ButtonClick, AddressOf Me.OpenNewItemEditor
        AddHandler Me.CategoryLookUp2.Enter, AddressOf Me.HighlightFocusedEditor
        AddHandler Me.CategoryLookUp2.KeyDown, AddressOf Me.HandleSecondGridKeyDown
        AddHandler Me.EditMenuItem.Click, AddressOf Me.AddItemRowWithDefault
        AddHandler Me.PrintMenuItem.Click, AddressOf Me.AddItemRow
        AddHandler Me.CurrencyLookUp.Enter, AddressOf Me.HighlightFocusedEditor
        AddHandler Me.CurrencyLookUp.KeyDown, AddressOf Me.HandleThirdGridKeyDown
        AddHandler Me.CurrencyLookUp.ButtonClick, AddressOf Me.OpenNewPartEditor
        AddHandler Me.ApplyButton.Click, AddressOf Me.SaveSecondaryRecord
        AddHandler Me.PaymentTypeComboBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.PaymentTypeComboBox.Enter, AddressOf Me.SetGridEditable
        AddHandler Me.AmountTextBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.txt_patokan.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.PeriodComboBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.PeriodComboBox.Enter, AddressOf Me.SetGridEditable
        AddHandler Me.DateBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.HistoryMenuItem.Click, AddressOf Me.ModifyItemRow
        AddHandler Me.PartsMenuItem.Click, AddressOf Me.OpenPartsForm
        AddHandler Me.ItemsGridView.KeyDown, AddressOf Me.HandleGridKeyDown
        AddHandler Me.ItemsGridView.CellValueChanged, AddressOf Me.RecalculateRowOnCellChange
        AddHandler Me.ItemsGridView.CellValueChanging, AddressOf Me.MarkCellEditing
        AddHandler Me.ItemsGridView.FocusedColumnChanged, AddressOf Me.RefreshFocusedRow
        AddHandler Me.cms_Dgrid_itme_2.Click, AddressOf Me.OpenLinkedForm
        AddHandler Me.SettleButton.Click, AddressOf Me.ConfirmSettlementAndReload
        AddHandler Me.RateDeductionBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.RateDeductionBox.Validating, AddressOf Me.OnRateDeductionClosing
        AddHandler Me.FourthDeductionBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.FourthDeductionBox.Validating, AddressOf Me.OnFourthDeductionClosing
        AddHandler Me.FifthDeductionBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.FifthDeductionBox.Validating, AddressOf Me.OnFifthDeductionClosing
        AddHandler Me.SecondDeductionBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.SecondDeductionBox.Validating, AddressOf Me.OnSecondDeductionClosing
        AddHandler Me.HistoryStatusTextBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.HistoryStatusTextBox.Validating, AddressOf Me.OnThirdDeductionClosing
        AddHandler Me.FirstDeductionBox.KeyPress, AddressOf Me.OnRemarksKeyPress
        AddHandler Me.FirstDeductionBox.Validating, AddressOf Me.OnFirstDeductionClosing
        AddHandler Me.BranchLookup.Enter, AddressOf Me.HighlightFocusedEditor
        AddHandler Me.BranchLookup.KeyDown, AddressOf Me.HandleFourthGridKeyDown
        AddHandler Me.BranchLookup.Validating, AddressOf Me.LoadDefaultAmount
        AddHandler Me.HistoryCopyMenuItem.Click, AddressOf Me.ShowFirstSettingsDialog
        AddHandler Me.HistoryPasteMenuItem.Click, AddressOf Me.ShowSecondSettingsDialog
        AddHandler Me.cmb_print_preview.Click, AddressOf Me.RunBatchExport
        AddHandler Me.VendorMenuItem.Click, AddressOf Me.ValidateAndSaveGrid
        AddHandler Me.txt_account_no.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.cmb_kode_supir.Enter, AddressOf Me.HighlightFocusedEditor
        AddHandler Me.cmb_kode_supir.Properties.KeyDown, AddressOf Me.HandleFifthGridKeyDown
        AddHandler Me.cmb_kode_supir.Validating, AddressOf Me.ApplyLookUpValue
        AddHandler Me.ShipToTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

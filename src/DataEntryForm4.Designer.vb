Partial Class DataEntryForm4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataEntryForm4))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdditionalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoneyTypeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoiceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondaryFilterPanel = New System.Windows.Forms.Panel()
        Me._typeComboBox = New System.Windows.Forms.ComboBox()
        Me.SecondaryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.SecondarySearchButton = New System.Windows.Forms.Button()
        Me.SecondaryOrderLabel = New System.Windows.Forms.Label()
        Me.SecondaryTextBox = New System.Windows.Forms.TextBox()
        Me.SecondaryKeyLabel = New System.Windows.Forms.Label()
        Me.SecondaryValueLabel = New System.Windows.Forms.Label()
        Me.QuantityBox = New System.Windows.Forms.TextBox()
        Me.SecondaryNoteLabel = New System.Windows.Forms.Label()
        Me.FilterPanel = New System.Windows.Forms.Panel()
        Me.FilterComboBox = New System.Windows.Forms.ComboBox()
        Me.FilterDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.FilterApplyButton = New System.Windows.Forms.Button()
        Me.FilterLabel = New System.Windows.Forms.Label()
        Me.FilterTextBox = New System.Windows.Forms.TextBox()
        Me.FilterKeyLabel = New System.Windows.Forms.Label()
        Me.FilterValueLabel = New System.Windows.Forms.Label()
        Me.FilterValueTextBox = New System.Windows.Forms.TextBox()
        Me.FilterNoteLabel = New System.Windows.Forms.Label()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.DateRangeLabel = New System.Windows.Forms.Label()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me._addButton = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.CodeLabel2 = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.CreatedLabel = New System.Windows.Forms.Label()
        Me.OwnerLabel = New System.Windows.Forms.Label()
        Me.OwnerTextBox = New System.Windows.Forms.TextBox()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.StartLabel = New System.Windows.Forms.Label()
        Me.EndLabel = New System.Windows.Forms.Label()
        Me.RemarksLabel = New System.Windows.Forms.Label()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.DiscountBox = New System.Windows.Forms.TextBox()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.TotalBox = New System.Windows.Forms.TextBox()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.StockBox = New System.Windows.Forms.TextBox()
        Me.BalanceLabel = New System.Windows.Forms.Label()
        Me.TaxLabel = New System.Windows.Forms.Label()
        Me.DiscountLabel = New System.Windows.Forms.Label()
        Me.GridDetail1 = New System.Windows.Forms.DataGridView()
        Me.ItemColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainGridLabel = New System.Windows.Forms.Label()
        Me.DetailGridLabel = New System.Windows.Forms.Label()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.InsuranceLabel = New System.Windows.Forms.Label()
        Me.InsuranceTextBox = New System.Windows.Forms.TextBox()
        Me.PriceTextBox = New System.Windows.Forms.TextBox()
        Me.CostGrid = New System.Windows.Forms.DataGridView()
        Me.PriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemLabel = New System.Windows.Forms.Label()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.TxtDeduction = New System.Windows.Forms.TextBox()
        Me.VendorLabel = New System.Windows.Forms.Label()
        Me.BuyerLabel = New System.Windows.Forms.Label()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.KeyTextBox = New System.Windows.Forms.TextBox()
        Me.OrderLabel = New System.Windows.Forms.Label()
        Me.ContactTextBox = New System.Windows.Forms.TextBox()
        Me.AddressTextBox = New System.Windows.Forms.TextBox()
        Me._countLabel = New System.Windows.Forms.Label()
        Me.ContractLabel = New System.Windows.Forms.Label()
        Me.ContractTextBox = New System.Windows.Forms.TextBox()
        Me.AmountBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel2 = New System.Windows.Forms.Label()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.DatePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DueLabel = New System.Windows.Forms.Label()
        Me.PaidLabel = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.ExtraTextBox = New System.Windows.Forms.TextBox()
        Me.ExtraLabel = New System.Windows.Forms.Label()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.ZipLabel = New System.Windows.Forms.Label()
        Me.CountryLabel = New System.Windows.Forms.Label()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.DepthBox = New System.Windows.Forms.TextBox()
        Me.CountryTextBox = New System.Windows.Forms.TextBox()
        Me.StateTextBox = New System.Windows.Forms.TextBox()
        Me.StateLabel = New System.Windows.Forms.Label()
        Me.Line1TextBox = New System.Windows.Forms.TextBox()
        Me.Line2TextBox = New System.Windows.Forms.TextBox()
        Me.DetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.PaymentDateTextBox = New System.Windows.Forms.TextBox()
        Me.GroupIdLabel = New System.Windows.Forms.Label()
        Me.CustomerLookup = New DevExpress.XtraEditors.LookUpEdit()
        Me.ViewLabel = New System.Windows.Forms.Label()
        Me.ProfitLabel = New System.Windows.Forms.Label()
        Me.SupplierLabel = New System.Windows.Forms.Label()
        Me.CustomerLabel = New System.Windows.Forms.Label()
        Me.CustomerTextBox = New System.Windows.Forms.TextBox()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.SecondLookupTextBox = New System.Windows.Forms.TextBox()
        Me.ProductTextBox = New System.Windows.Forms.TextBox()
        Me.ProductCodeLabel = New System.Windows.Forms.Label()
        Me.CityBox = New System.Windows.Forms.TextBox()
        Me.StockLabel = New System.Windows.Forms.Label()
        Me.ProductLabel = New System.Windows.Forms.Label()
        Me.XtraSaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraCancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.HistoryDateLabel = New System.Windows.Forms.Label()
        Me.DueDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.HistoryLabel = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.DetailGrid = New System.Windows.Forms.DataGridView()
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompanyIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AmountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoldColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VisitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WeightColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LengthColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WidthColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AppointmentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CenterColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoadingKmColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RemarkColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReferenceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResultColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VendorColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuyerColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContactColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParkingColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhoneColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmailColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.HeaderTextBox = New System.Windows.Forms.TextBox()
        Me.FooterTextBox = New System.Windows.Forms.TextBox()
        Me.FooterNoteLabel = New System.Windows.Forms.Label()
        Me.GroupLabel = New System.Windows.Forms.Label()
        Me.GroupComboBox = New System.Windows.Forms.ComboBox()
        Me.SortLabel = New System.Windows.Forms.Label()
        Me.SortComboBox = New System.Windows.Forms.ComboBox()
        Me._gridControl = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraDetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.XtraDetailView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraSummaryGrid = New DevExpress.XtraGrid.GridControl()
        Me.XtraSummaryView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ReceiptLabel = New System.Windows.Forms.Label()
        Me.InvoiceLabel = New System.Windows.Forms.Label()
        Me.GridContextMenu.SuspendLayout()
        Me.SecondaryFilterPanel.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.GridDetail1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailsGroupBox.SuspendLayout()
        CType(Me.CustomerLookup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraDetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraDetailView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraSummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraSummaryView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.ViewMenuItem, Me.ReportMenuItem, Me.HelpMenuItem, Me.ToolsMenuItem, Me.AdditionalMenuItem, Me.MoneyTypeMenuItem, Me.InvoiceMenuItem})
        Me.GridContextMenu.Name = "contextMenuStrip_SearchDaily"
        Me.GridContextMenu.Size = New System.Drawing.Size(198, 180)
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Name = "mnu_SelectDate"
        Me.FileMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.FileMenuItem.Text = "Select Date"
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Name = "mnu_SelectDateByKeyboard"
        Me.ViewMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ViewMenuItem.Text = "Select Date By Mouse"
        '
        'ReportMenuItem
        '
        Me.ReportMenuItem.Name = "mnu_UnDo"
        Me.ReportMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ReportMenuItem.Text = "UnDo"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "mnu_ReSet"
        Me.HelpMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.HelpMenuItem.Text = "ReSet"
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.Name = "mnu_ReFresh"
        Me.ToolsMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ToolsMenuItem.Text = "ReFresh"
        '
        'AdditionalMenuItem
        '
        Me.AdditionalMenuItem.Name = "mnu_Add"
        Me.AdditionalMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.AdditionalMenuItem.Text = "Additional"
        '
        'MoneyTypeMenuItem
        '
        Me.MoneyTypeMenuItem.Name = "mnu_ChangeMoneyType"
        Me.MoneyTypeMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.MoneyTypeMenuItem.Text = "Change Money Type"
        '
        'InvoiceMenuItem
        '
        Me.InvoiceMenuItem.Name = "mnu_ExportFileToExcel"
        Me.InvoiceMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.InvoiceMenuItem.Text = "Export File To Excel"
        '
        'SecondaryFilterPanel
        '
        Me.SecondaryFilterPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryFilterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecondaryFilterPanel.Controls.Add(Me._typeComboBox)
        Me.SecondaryFilterPanel.Controls.Add(Me.SecondaryDatePicker)
        Me.SecondaryFilterPanel.Controls.Add(Me.SecondarySearchButton)
        Me.SecondaryFilterPanel.Controls.Add(Me.SecondaryOrderLabel)
        Me.SecondaryFilterPanel.Controls.Add(Me.SecondaryTextBox)
        Me.SecondaryFilterPanel.Controls.Add(Me.SecondaryKeyLabel)
        Me.SecondaryFilterPanel.Controls.Add(Me.SecondaryValueLabel)
        Me.SecondaryFilterPanel.Controls.Add(Me.QuantityBox)
        Me.SecondaryFilterPanel.Controls.Add(Me.SecondaryNoteLabel)
        Me.SecondaryFilterPanel.Location = New System.Drawing.Point(11, 411)
        Me.SecondaryFilterPanel.Name = "Panel3"
        Me.SecondaryFilterPanel.Size = New System.Drawing.Size(1126, 33)
        Me.SecondaryFilterPanel.TabIndex = 12
        '
        '_typeComboBox
        '
        Me._typeComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeComboBox.FormattingEnabled = True
        Me._typeComboBox.Location = New System.Drawing.Point(251, 5)
        Me._typeComboBox.Name = "cbo_DataBase"
        Me._typeComboBox.Size = New System.Drawing.Size(326, 21)
        Me._typeComboBox.TabIndex = 1
        '
        'SecondaryDatePicker
        '
        Me.SecondaryDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.SecondaryDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.SecondaryDatePicker.Location = New System.Drawing.Point(89, 5)
        Me.SecondaryDatePicker.Name = "dtp_Date"
        Me.SecondaryDatePicker.Size = New System.Drawing.Size(92, 21)
        Me.SecondaryDatePicker.TabIndex = 0
        '
        'SecondarySearchButton
        '
        Me.SecondarySearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondarySearchButton.BackColor = System.Drawing.Color.Salmon
        Me.SecondarySearchButton.Location = New System.Drawing.Point(1065, 3)
        Me.SecondarySearchButton.Name = "btn_Search"
        Me.SecondarySearchButton.Size = New System.Drawing.Size(58, 26)
        Me.SecondarySearchButton.TabIndex = 4
        Me.SecondarySearchButton.Text = "Search"
        Me.SecondarySearchButton.UseVisualStyleBackColor = False
        '
        'SecondaryOrderLabel
        '
        Me.SecondaryOrderLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryOrderLabel.AutoSize = True
        Me.SecondaryOrderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryOrderLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondaryOrderLabel.Location = New System.Drawing.Point(717, 8)
        Me.SecondaryOrderLabel.Name = "Label164"
        Me.SecondaryOrderLabel.Size = New System.Drawing.Size(54, 14)
        Me.SecondaryOrderLabel.TabIndex = 191
        Me.SecondaryOrderLabel.Text = "Số ĐH(F2)"
        '
        'SecondaryTextBox
        '
        Me.SecondaryTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SecondaryTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryTextBox.Location = New System.Drawing.Point(777, 5)
        Me.SecondaryTextBox.MaxLength = 250
        Me.SecondaryTextBox.Name = "txt_SoDH"
        Me.SecondaryTextBox.Size = New System.Drawing.Size(276, 21)
        Me.SecondaryTextBox.TabIndex = 3
        '
        'SecondaryKeyLabel
        '
        Me.SecondaryKeyLabel.AutoSize = True
        Me.SecondaryKeyLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryKeyLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondaryKeyLabel.Location = New System.Drawing.Point(186, 8)
        Me.SecondaryKeyLabel.Name = "Label235"
        Me.SecondaryKeyLabel.Size = New System.Drawing.Size(59, 14)
        Me.SecondaryKeyLabel.TabIndex = 187
        Me.SecondaryKeyLabel.Text = "Cơ sở (F1)"
        '
        'SecondaryValueLabel
        '
        Me.SecondaryValueLabel.AutoSize = True
        Me.SecondaryValueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryValueLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondaryValueLabel.Location = New System.Drawing.Point(583, 8)
        Me.SecondaryValueLabel.Name = "Label1"
        Me.SecondaryValueLabel.Size = New System.Drawing.Size(31, 14)
        Me.SecondaryValueLabel.TabIndex = 189
        Me.SecondaryValueLabel.Text = "NK(F4)"
        '
        'QuantityBox
        '
        Me.QuantityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.QuantityBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityBox.Location = New System.Drawing.Point(617, 5)
        Me.QuantityBox.MaxLength = 7
        Me.QuantityBox.Name = "txt_NgayKhoiHanh"
        Me.QuantityBox.Size = New System.Drawing.Size(94, 21)
        Me.QuantityBox.TabIndex = 2
        Me.QuantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondaryNoteLabel
        '
        Me.SecondaryNoteLabel.BackColor = System.Drawing.Color.Salmon
        Me.SecondaryNoteLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecondaryNoteLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SecondaryNoteLabel.ForeColor = System.Drawing.Color.Blue
        Me.SecondaryNoteLabel.Location = New System.Drawing.Point(-1, -1)
        Me.SecondaryNoteLabel.Name = "Label13"
        Me.SecondaryNoteLabel.Size = New System.Drawing.Size(87, 33)
        Me.SecondaryNoteLabel.TabIndex = 187
        Me.SecondaryNoteLabel.Text = "Kết quả Filter"
        Me.SecondaryNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FilterPanel
        '
        Me.FilterPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FilterPanel.Controls.Add(Me.FilterComboBox)
        Me.FilterPanel.Controls.Add(Me.FilterDatePicker)
        Me.FilterPanel.Controls.Add(Me.FilterApplyButton)
        Me.FilterPanel.Controls.Add(Me.FilterLabel)
        Me.FilterPanel.Controls.Add(Me.FilterTextBox)
        Me.FilterPanel.Controls.Add(Me.FilterKeyLabel)
        Me.FilterPanel.Controls.Add(Me.FilterValueLabel)
        Me.FilterPanel.Controls.Add(Me.FilterValueTextBox)
        Me.FilterPanel.Controls.Add(Me.FilterNoteLabel)
        Me.FilterPanel.Location = New System.Drawing.Point(11, 373)
        Me.FilterPanel.Name = "PanelFillter"
        Me.FilterPanel.Size = New System.Drawing.Size(1126, 33)
        Me.FilterPanel.TabIndex = 11
        '
        'FilterComboBox
        '
        Me.FilterComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterComboBox.FormattingEnabled = True
        Me.FilterComboBox.Location = New System.Drawing.Point(251, 5)
        Me.FilterComboBox.Name = "cbo_DataBaseFillter"
        Me.FilterComboBox.Size = New System.Drawing.Size(326, 21)
        Me.FilterComboBox.TabIndex = 1
        '
        'FilterDatePicker
        '
        Me.FilterDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.FilterDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FilterDatePicker.Location = New System.Drawing.Point(90, 5)
        Me.FilterDatePicker.Name = "dtp_DateFilter"
        Me.FilterDatePicker.Size = New System.Drawing.Size(92, 21)
        Me.FilterDatePicker.TabIndex = 0
        '
        'FilterApplyButton
        '
        Me.FilterApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterApplyButton.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.FilterApplyButton.Location = New System.Drawing.Point(1065, 3)
        Me.FilterApplyButton.Name = "btn_SearchFillter"
        Me.FilterApplyButton.Size = New System.Drawing.Size(58, 26)
        Me.FilterApplyButton.TabIndex = 4
        Me.FilterApplyButton.Text = "Filter"
        Me.FilterApplyButton.UseVisualStyleBackColor = False
        '
        'FilterLabel
        '
        Me.FilterLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterLabel.AutoSize = True
        Me.FilterLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterLabel.ForeColor = System.Drawing.Color.Black
        Me.FilterLabel.Location = New System.Drawing.Point(717, 8)
        Me.FilterLabel.Name = "Label91"
        Me.FilterLabel.Size = New System.Drawing.Size(54, 14)
        Me.FilterLabel.TabIndex = 191
        Me.FilterLabel.Text = "Số ĐH(F2)"
        '
        'FilterTextBox
        '
        Me.FilterTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FilterTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterTextBox.Location = New System.Drawing.Point(777, 5)
        Me.FilterTextBox.MaxLength = 250
        Me.FilterTextBox.Name = "txt_SoDHFillter"
        Me.FilterTextBox.Size = New System.Drawing.Size(276, 21)
        Me.FilterTextBox.TabIndex = 3
        '
        'FilterKeyLabel
        '
        Me.FilterKeyLabel.AutoSize = True
        Me.FilterKeyLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterKeyLabel.ForeColor = System.Drawing.Color.Black
        Me.FilterKeyLabel.Location = New System.Drawing.Point(186, 8)
        Me.FilterKeyLabel.Name = "Label29"
        Me.FilterKeyLabel.Size = New System.Drawing.Size(59, 14)
        Me.FilterKeyLabel.TabIndex = 187
        Me.FilterKeyLabel.Text = "Cơ sở (F1)"
        '
        'FilterValueLabel
        '
        Me.FilterValueLabel.AutoSize = True
        Me.FilterValueLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterValueLabel.ForeColor = System.Drawing.Color.Black
        Me.FilterValueLabel.Location = New System.Drawing.Point(583, 8)
        Me.FilterValueLabel.Name = "Label38"
        Me.FilterValueLabel.Size = New System.Drawing.Size(31, 14)
        Me.FilterValueLabel.TabIndex = 189
        Me.FilterValueLabel.Text = "NK(F4)"
        '
        'FilterValueTextBox
        '
        Me.FilterValueTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FilterValueTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterValueTextBox.Location = New System.Drawing.Point(617, 5)
        Me.FilterValueTextBox.MaxLength = 7
        Me.FilterValueTextBox.Name = "txt_NgayKhoiHanhFillter"
        Me.FilterValueTextBox.Size = New System.Drawing.Size(94, 21)
        Me.FilterValueTextBox.TabIndex = 2
        Me.FilterValueTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterNoteLabel
        '
        Me.FilterNoteLabel.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.FilterNoteLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FilterNoteLabel.Font = New System.Drawing.Font("MS Reference Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterNoteLabel.ForeColor = System.Drawing.Color.Blue
        Me.FilterNoteLabel.Location = New System.Drawing.Point(-1, -1)
        Me.FilterNoteLabel.Name = "Label12"
        Me.FilterNoteLabel.Size = New System.Drawing.Size(87, 33)
        Me.FilterNoteLabel.TabIndex = 187
        Me.FilterNoteLabel.Text = "Bộ lọc Filter"
        Me.FilterNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToLabel
        '
        Me.ToLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(557, 592)
        Me.ToLabel.Name = "Label42"
        Me.ToLabel.Size = New System.Drawing.Size(18, 14)
        Me.ToLabel.TabIndex = 100
        Me.ToLabel.Text = "Tới"
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(418, 592)
        Me.StatusLabel.Name = "Label271"
        Me.StatusLabel.Size = New System.Drawing.Size(33, 14)
        Me.StatusLabel.TabIndex = 99
        Me.StatusLabel.Text = "Từ(F9)"
        '
        'FromDatePicker
        '
        Me.FromDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FromDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.FromDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(578, 589)
        Me.FromDatePicker.Name = "dtpDateTo"
        Me.FromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker.TabIndex = 8
        '
        'ToDatePicker
        '
        Me.ToDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.ToDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDatePicker.Location = New System.Drawing.Point(455, 589)
        Me.ToDatePicker.Name = "dtpDateFrom"
        Me.ToDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.ToDatePicker.TabIndex = 7
        '
        'DateRangeLabel
        '
        Me.DateRangeLabel.AutoSize = True
        Me.DateRangeLabel.Location = New System.Drawing.Point(346, 479)
        Me.DateRangeLabel.Name = "Label41"
        Me.DateRangeLabel.Size = New System.Drawing.Size(29, 13)
        Me.DateRangeLabel.TabIndex = 327
        Me.DateRangeLabel.Text = "F10:"
        Me.DateRangeLabel.Visible = False
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Image = ImageResources.iTVThua
        Me.HelpButton.Location = New System.Drawing.Point(1054, 582)
        Me.HelpButton.Name = "btnExcel"
        Me.HelpButton.Size = New System.Drawing.Size(79, 29)
        Me.HelpButton.TabIndex = 9
        Me.HelpButton.Text = "Export"
        Me.HelpButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HelpButton.UseVisualStyleBackColor = False
        '
        'SearchButton
        '
        Me.SearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
        Me.SearchButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Image = ImageResources.iTVThu
        Me.SearchButton.Location = New System.Drawing.Point(271, 582)
        Me.SearchButton.Name = "btnThu"
        Me.SearchButton.Size = New System.Drawing.Size(74, 29)
        Me.SearchButton.TabIndex = 5
        Me.SearchButton.Text = "Cash (F7)"
        Me.SearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SearchButton.UseVisualStyleBackColor = False
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.BackColor = System.Drawing.SystemColors.Control
        Me._addButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Image = ImageResources.iXLPhieu
        Me._addButton.Location = New System.Drawing.Point(66, 582)
        Me._addButton.Name = "btnXuly"
        Me._addButton.Size = New System.Drawing.Size(57, 29)
        Me._addButton.TabIndex = 2
        Me._addButton.Text = "Edit"
        Me._addButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._addButton.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrintButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Image = ImageResources.iDmHoadon_Banhang
        Me.PrintButton.Location = New System.Drawing.Point(195, 582)
        Me.PrintButton.Name = "btnShowPhieu"
        Me.PrintButton.Size = New System.Drawing.Size(72, 29)
        Me.PrintButton.TabIndex = 4
        Me.PrintButton.Text = "Roll Sale"
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Image = ImageResources.iHuyPhieu
        Me.ExportButton.Location = New System.Drawing.Point(127, 582)
        Me.ExportButton.Name = "btnHuyPhieu"
        Me.ExportButton.Size = New System.Drawing.Size(64, 29)
        Me.ExportButton.TabIndex = 3
        Me.ExportButton.Text = "Delete"
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = ImageResources.Edit187
        Me.RefreshButton.Location = New System.Drawing.Point(349, 582)
        Me.RefreshButton.Name = "btnThanhToan"
        Me.RefreshButton.Size = New System.Drawing.Size(66, 29)
        Me.RefreshButton.TabIndex = 6
        Me.RefreshButton.Text = "Edit Tồn"
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = ImageResources.Add
        Me.CloseButton.Location = New System.Drawing.Point(5, 582)
        Me.CloseButton.Name = "Btnader"
        Me.CloseButton.Size = New System.Drawing.Size(57, 29)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Text = "Add"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'CodeBox
        '
        Me.CodeBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(72, 95)
        Me.CodeBox.MaxLength = 50
        Me.CodeBox.Name = "txt_MaKH"
        Me.CodeBox.ReadOnly = True
        Me.CodeBox.Size = New System.Drawing.Size(241, 21)
        Me.CodeBox.TabIndex = 4
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(109, 99)
        Me.CodeLabel.Name = "Label87"
        Me.CodeLabel.Size = New System.Drawing.Size(63, 13)
        Me.CodeLabel.TabIndex = 138
        Me.CodeLabel.Text = "Mã khách"
        Me.CodeLabel.Visible = False
        '
        'CodeLabel2
        '
        Me.CodeLabel2.AutoSize = True
        Me.CodeLabel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel2.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel2.Location = New System.Drawing.Point(4, 99)
        Me.CodeLabel2.Name = "Label21"
        Me.CodeLabel2.Size = New System.Drawing.Size(55, 14)
        Me.CodeLabel2.TabIndex = 139
        Me.CodeLabel2.Text = "Khách(F5)"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(429, 238)
        Me.DescriptionLabel.Name = "Label1342"
        Me.DescriptionLabel.Size = New System.Drawing.Size(42, 14)
        Me.DescriptionLabel.TabIndex = 157
        Me.DescriptionLabel.Text = "Thành tiền"
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.DescriptionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DescriptionTextBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(489, 235)
        Me.DescriptionTextBox.MaxLength = 12
        Me.DescriptionTextBox.Name = "txtThanhTien"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(90, 21)
        Me.DescriptionTextBox.TabIndex = 19
        Me.DescriptionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(199, 99)
        Me.AmountLabel.Name = "Label70"
        Me.AmountLabel.Size = New System.Drawing.Size(32, 13)
        Me.AmountLabel.TabIndex = 286
        Me.AmountLabel.Text = "Call(F2)"
        Me.AmountLabel.Visible = False
        '
        'AmountTextBox
        '
        Me.AmountTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AmountTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(72, 120)
        Me.AmountTextBox.MaxLength = 50
        Me.AmountTextBox.Name = "txt_Company"
        Me.AmountTextBox.ReadOnly = True
        Me.AmountTextBox.Size = New System.Drawing.Size(241, 21)
        Me.AmountTextBox.TabIndex = 5
        '
        'CreatedLabel
        '
        Me.CreatedLabel.AutoSize = True
        Me.CreatedLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreatedLabel.ForeColor = System.Drawing.Color.Black
        Me.CreatedLabel.Location = New System.Drawing.Point(109, 124)
        Me.CreatedLabel.Name = "Label97"
        Me.CreatedLabel.Size = New System.Drawing.Size(65, 13)
        Me.CreatedLabel.TabIndex = 7
        Me.CreatedLabel.Text = "Mã công ty"
        Me.CreatedLabel.Visible = False
        '
        'OwnerLabel
        '
        Me.OwnerLabel.AutoSize = True
        Me.OwnerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerLabel.Location = New System.Drawing.Point(4, 124)
        Me.OwnerLabel.Name = "Label20"
        Me.OwnerLabel.Size = New System.Drawing.Size(57, 14)
        Me.OwnerLabel.TabIndex = 289
        Me.OwnerLabel.Text = "Cty TV(F6)"
        '
        'OwnerTextBox
        '
        Me.OwnerTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.OwnerTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerTextBox.Location = New System.Drawing.Point(489, 209)
        Me.OwnerTextBox.MaxLength = 50
        Me.OwnerTextBox.Name = "txt_DriverName"
        Me.OwnerTextBox.ReadOnly = True
        Me.OwnerTextBox.Size = New System.Drawing.Size(223, 21)
        Me.OwnerTextBox.TabIndex = 18
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(530, 213)
        Me.CategoryLabel.Name = "Label104"
        Me.CategoryLabel.Size = New System.Drawing.Size(62, 13)
        Me.CategoryLabel.TabIndex = 294
        Me.CategoryLabel.Text = "Tên lái xe"
        Me.CategoryLabel.Visible = False
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeLabel.ForeColor = System.Drawing.Color.Black
        Me.TypeLabel.Location = New System.Drawing.Point(429, 212)
        Me.TypeLabel.Name = "Label103"
        Me.TypeLabel.Size = New System.Drawing.Size(32, 14)
        Me.TypeLabel.TabIndex = 295
        Me.TypeLabel.Text = "Lái xe"
        '
        'StartLabel
        '
        Me.StartLabel.AutoSize = True
        Me.StartLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel.ForeColor = System.Drawing.Color.Black
        Me.StartLabel.Location = New System.Drawing.Point(199, 124)
        Me.StartLabel.Name = "Label98"
        Me.StartLabel.Size = New System.Drawing.Size(32, 13)
        Me.StartLabel.TabIndex = 299
        Me.StartLabel.Text = "Call(F2)"
        Me.StartLabel.Visible = False
        '
        'EndLabel
        '
        Me.EndLabel.AutoSize = True
        Me.EndLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndLabel.ForeColor = System.Drawing.Color.Black
        Me.EndLabel.Location = New System.Drawing.Point(598, 213)
        Me.EndLabel.Name = "Label106"
        Me.EndLabel.Size = New System.Drawing.Size(32, 13)
        Me.EndLabel.TabIndex = 300
        Me.EndLabel.Text = "Call(F2)"
        Me.EndLabel.Visible = False
        '
        'RemarksLabel
        '
        Me.RemarksLabel.AutoSize = True
        Me.RemarksLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksLabel.ForeColor = System.Drawing.Color.Black
        Me.RemarksLabel.Location = New System.Drawing.Point(4, 149)
        Me.RemarksLabel.Name = "Label26"
        Me.RemarksLabel.Size = New System.Drawing.Size(33, 14)
        Me.RemarksLabel.TabIndex = 302
        Me.RemarksLabel.Text = "Số xe"
        '
        'NameBox
        '
        Me.NameBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameBox.Location = New System.Drawing.Point(72, 146)
        Me.NameBox.MaxLength = 50
        Me.NameBox.Name = "txt_SoXe"
        Me.NameBox.Size = New System.Drawing.Size(108, 21)
        Me.NameBox.TabIndex = 6
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.ForeColor = System.Drawing.Color.Black
        Me.ReferenceLabel.Location = New System.Drawing.Point(185, 149)
        Me.ReferenceLabel.Name = "Label27"
        Me.ReferenceLabel.Size = New System.Drawing.Size(18, 14)
        Me.ReferenceLabel.TabIndex = 304
        Me.ReferenceLabel.Text = "Cty"
        '
        'DiscountBox
        '
        Me.DiscountBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DiscountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountBox.Location = New System.Drawing.Point(207, 146)
        Me.DiscountBox.MaxLength = 50
        Me.DiscountBox.Name = "txt_SoCTy"
        Me.DiscountBox.ReadOnly = True
        Me.DiscountBox.Size = New System.Drawing.Size(106, 21)
        Me.DiscountBox.TabIndex = 7
        '
        'CodeTextBox
        '
        Me.CodeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(732, 209)
        Me.CodeTextBox.MaxLength = 50
        Me.CodeTextBox.Name = "txt_DriverVat"
        Me.CodeTextBox.ReadOnly = True
        Me.CodeTextBox.Size = New System.Drawing.Size(223, 21)
        Me.CodeTextBox.TabIndex = 27
        '
        'TotalBox
        '
        Me.TotalBox.BackColor = System.Drawing.Color.MistyRose
        Me.TotalBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TotalBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalBox.Location = New System.Drawing.Point(732, 235)
        Me.TotalBox.MaxLength = 10
        Me.TotalBox.Name = "txtThanhTienThueVat"
        Me.TotalBox.Size = New System.Drawing.Size(90, 21)
        Me.TotalBox.TabIndex = 28
        Me.TotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalLabel.Location = New System.Drawing.Point(830, 213)
        Me.TotalLabel.Name = "Label100"
        Me.TotalLabel.Size = New System.Drawing.Size(71, 13)
        Me.TotalLabel.TabIndex = 327
        Me.TotalLabel.Text = "Tên lái xe VAT"
        Me.TotalLabel.Visible = False
        '
        'StockBox
        '
        Me.StockBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.StockBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StockBox.Location = New System.Drawing.Point(72, 70)
        Me.StockBox.MaxLength = 50
        Me.StockBox.Name = "txt_TenKH"
        Me.StockBox.ReadOnly = True
        Me.StockBox.Size = New System.Drawing.Size(242, 21)
        Me.StockBox.TabIndex = 8
        Me.StockBox.TabStop = False
        '
        'BalanceLabel
        '
        Me.BalanceLabel.AutoSize = True
        Me.BalanceLabel.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.BalanceLabel.Location = New System.Drawing.Point(109, 74)
        Me.BalanceLabel.Name = "Label99"
        Me.BalanceLabel.Size = New System.Drawing.Size(47, 13)
        Me.BalanceLabel.TabIndex = 341
        Me.BalanceLabel.Text = "Mã khách"
        Me.BalanceLabel.Visible = False
        '
        'TaxLabel
        '
        Me.TaxLabel.AutoSize = True
        Me.TaxLabel.Font = New System.Drawing.Font("MS Reference Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxLabel.ForeColor = System.Drawing.Color.Black
        Me.TaxLabel.Location = New System.Drawing.Point(4, 74)
        Me.TaxLabel.Name = "Label3"
        Me.TaxLabel.Size = New System.Drawing.Size(40, 14)
        Me.TaxLabel.TabIndex = 342
        Me.TaxLabel.Text = "Khách"
        '
        'DiscountLabel
        '
        Me.DiscountLabel.AutoSize = True
        Me.DiscountLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountLabel.ForeColor = System.Drawing.Color.Black
        Me.DiscountLabel.Location = New System.Drawing.Point(199, 74)
        Me.DiscountLabel.Name = "Label25"
        Me.DiscountLabel.Size = New System.Drawing.Size(32, 13)
        Me.DiscountLabel.TabIndex = 343
        Me.DiscountLabel.Text = "Call(F2)"
        Me.DiscountLabel.Visible = False
        '
        'GridDetail1
        '
        Me.GridDetail1.AllowUserToAddRows = False
        Me.GridDetail1.AllowUserToDeleteRows = False
        Me.GridDetail1.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Cornsilk
        Me.GridDetail1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDetail1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridDetail1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDetail1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemColumn, Me.QuantityColumn})
        Me.GridDetail1.ContextMenuStrip = Me.GridContextMenu
        Me.GridDetail1.Location = New System.Drawing.Point(7, 243)
        Me.GridDetail1.MultiSelect = False
        Me.GridDetail1.Name = "DataGridView_BasicIcome"
        Me.GridDetail1.RowHeadersVisible = False
        Me.GridDetail1.RowHeadersWidth = 21
        Me.GridDetail1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDetail1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridDetail1.Size = New System.Drawing.Size(198, 112)
        Me.GridDetail1.TabIndex = 16
        '
        'ItemColumn
        '
        Me.ItemColumn.HeaderText = "Từ"
        Me.ItemColumn.MaxInputLength = 100
        Me.ItemColumn.Name = "Ten"
        Me.ItemColumn.ReadOnly = True
        Me.ItemColumn.Width = 120
        '
        'QuantityColumn
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.QuantityColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.QuantityColumn.HeaderText = "Tồn"
        Me.QuantityColumn.MaxInputLength = 12
        Me.QuantityColumn.Name = "Gia"
        Me.QuantityColumn.Width = 70
        '
        'MainGridLabel
        '
        Me.MainGridLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.MainGridLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridLabel.ForeColor = System.Drawing.Color.Black
        Me.MainGridLabel.Location = New System.Drawing.Point(7, 224)
        Me.MainGridLabel.Name = "Label52"
        Me.MainGridLabel.Size = New System.Drawing.Size(162, 15)
        Me.MainGridLabel.TabIndex = 349
        Me.MainGridLabel.Text = "Gửi A"
        Me.MainGridLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DetailGridLabel
        '
        Me.DetailGridLabel.AutoSize = True
        Me.DetailGridLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGridLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailGridLabel.Location = New System.Drawing.Point(582, 238)
        Me.DetailGridLabel.Name = "Label286"
        Me.DetailGridLabel.Size = New System.Drawing.Size(37, 14)
        Me.DetailGridLabel.TabIndex = 351
        Me.DetailGridLabel.Text = "Chờ(F1)"
        '
        'SearchTextBox
        '
        Me.SearchTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.SearchTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SearchTextBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTextBox.Location = New System.Drawing.Point(622, 235)
        Me.SearchTextBox.MaxLength = 12
        Me.SearchTextBox.Name = "txtThanhTienCho"
        Me.SearchTextBox.Size = New System.Drawing.Size(90, 21)
        Me.SearchTextBox.TabIndex = 20
        Me.SearchTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InsuranceLabel
        '
        Me.InsuranceLabel.AutoSize = True
        Me.InsuranceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsuranceLabel.ForeColor = System.Drawing.Color.Black
        Me.InsuranceLabel.Location = New System.Drawing.Point(429, 288)
        Me.InsuranceLabel.Name = "Label1345"
        Me.InsuranceLabel.Size = New System.Drawing.Size(56, 14)
        Me.InsuranceLabel.TabIndex = 359
        Me.InsuranceLabel.Text = "Bảo hiểm"
        '
        'InsuranceTextBox
        '
        Me.InsuranceTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.InsuranceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.InsuranceTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsuranceTextBox.Location = New System.Drawing.Point(489, 285)
        Me.InsuranceTextBox.MaxLength = 12
        Me.InsuranceTextBox.Name = "txtThanhTienBaoHiem"
        Me.InsuranceTextBox.ReadOnly = True
        Me.InsuranceTextBox.Size = New System.Drawing.Size(90, 21)
        Me.InsuranceTextBox.TabIndex = 22
        Me.InsuranceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PriceTextBox
        '
        Me.PriceTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.PriceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PriceTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceTextBox.Location = New System.Drawing.Point(489, 310)
        Me.PriceTextBox.MaxLength = 10
        Me.PriceTextBox.Name = "txtThanhTienBocXep"
        Me.PriceTextBox.ReadOnly = True
        Me.PriceTextBox.Size = New System.Drawing.Size(90, 21)
        Me.PriceTextBox.TabIndex = 24
        Me.PriceTextBox.TabStop = False
        Me.PriceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CostGrid
        '
        Me.CostGrid.AllowUserToAddRows = False
        Me.CostGrid.AllowUserToDeleteRows = False
        Me.CostGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Cornsilk
        Me.CostGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CostGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.CostGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CostGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PriceColumn, Me.TotalColumn})
        Me.CostGrid.ContextMenuStrip = Me.GridContextMenu
        Me.CostGrid.Location = New System.Drawing.Point(211, 243)
        Me.CostGrid.MultiSelect = False
        Me.CostGrid.Name = "DataGridView_BasicCost"
        Me.CostGrid.RowHeadersVisible = False
        Me.CostGrid.RowHeadersWidth = 21
        Me.CostGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CostGrid.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.CostGrid.Size = New System.Drawing.Size(198, 112)
        Me.CostGrid.TabIndex = 17
        '
        'PriceColumn
        '
        Me.PriceColumn.HeaderText = "Đồng ý"
        Me.PriceColumn.MaxInputLength = 100
        Me.PriceColumn.Name = "ColumnNameCost"
        Me.PriceColumn.ReadOnly = True
        Me.PriceColumn.Width = 120
        '
        'TotalColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotalColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.TotalColumn.HeaderText = "No"
        Me.TotalColumn.MaxInputLength = 12
        Me.TotalColumn.Name = "ColumnMoneyCost"
        Me.TotalColumn.Width = 70
        '
        'ItemLabel
        '
        Me.ItemLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ItemLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemLabel.ForeColor = System.Drawing.Color.Black
        Me.ItemLabel.Location = New System.Drawing.Point(212, 224)
        Me.ItemLabel.Name = "LabelNameCost"
        Me.ItemLabel.Size = New System.Drawing.Size(120, 15)
        Me.ItemLabel.TabIndex = 364
        Me.ItemLabel.Text = "Chi Phí"
        Me.ItemLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.UnitLabel.ForeColor = System.Drawing.Color.Black
        Me.UnitLabel.Location = New System.Drawing.Point(589, 288)
        Me.UnitLabel.Name = "Label1346"
        Me.UnitLabel.Size = New System.Drawing.Size(30, 14)
        Me.UnitLabel.TabIndex = 367
        Me.UnitLabel.Text = "BH(F)"
        '
        'TxtDeduction
        '
        Me.TxtDeduction.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TxtDeduction.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDeduction.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDeduction.Location = New System.Drawing.Point(622, 285)
        Me.TxtDeduction.MaxLength = 10
        Me.TxtDeduction.Name = "txtThanhTienBaoHiemSale"
        Me.TxtDeduction.ReadOnly = True
        Me.TxtDeduction.Size = New System.Drawing.Size(90, 21)
        Me.TxtDeduction.TabIndex = 23
        Me.TxtDeduction.TabStop = False
        Me.TxtDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VendorLabel
        '
        Me.VendorLabel.AutoSize = True
        Me.VendorLabel.Font = New System.Drawing.Font("MS Reference Serif", 9.0!)
        Me.VendorLabel.ForeColor = System.Drawing.Color.Black
        Me.VendorLabel.Location = New System.Drawing.Point(591, 313)
        Me.VendorLabel.Name = "Label1349"
        Me.VendorLabel.Size = New System.Drawing.Size(26, 14)
        Me.VendorLabel.TabIndex = 368
        Me.VendorLabel.Text = "BX(G)"
        '
        'BuyerLabel
        '
        Me.BuyerLabel.AutoSize = True
        Me.BuyerLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyerLabel.ForeColor = System.Drawing.Color.Black
        Me.BuyerLabel.Location = New System.Drawing.Point(4, 23)
        Me.BuyerLabel.Name = "Label42935"
        Me.BuyerLabel.Size = New System.Drawing.Size(42, 14)
        Me.BuyerLabel.TabIndex = 135
        Me.BuyerLabel.Text = "Ngày(F8)"
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = "dd/MM/yyyy"
        Me.DatePicker.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(212, 20)
        Me.DatePicker.Name = "dtp_NgayBanHang"
        Me.DatePicker.Size = New System.Drawing.Size(101, 21)
        Me.DatePicker.TabIndex = 1
        '
        'KeyTextBox
        '
        Me.KeyTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.KeyTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyTextBox.Location = New System.Drawing.Point(72, 20)
        Me.KeyTextBox.MaxLength = 20
        Me.KeyTextBox.Name = "txt_Idkey"
        Me.KeyTextBox.Size = New System.Drawing.Size(89, 21)
        Me.KeyTextBox.TabIndex = 0
        Me.KeyTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OrderLabel
        '
        Me.OrderLabel.AutoSize = True
        Me.OrderLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrderLabel.ForeColor = System.Drawing.Color.Black
        Me.OrderLabel.Location = New System.Drawing.Point(387, 503)
        Me.OrderLabel.Name = "Label130"
        Me.OrderLabel.Size = New System.Drawing.Size(45, 14)
        Me.OrderLabel.TabIndex = 135
        Me.OrderLabel.Text = "Xuất(F4)"
        Me.OrderLabel.Visible = False
        '
        'ContactTextBox
        '
        Me.ContactTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ContactTextBox.Enabled = False
        Me.ContactTextBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactTextBox.Location = New System.Drawing.Point(439, 499)
        Me.ContactTextBox.MaxLength = 20
        Me.ContactTextBox.Name = "txt_ChuyenKhoan"
        Me.ContactTextBox.Size = New System.Drawing.Size(89, 21)
        Me.ContactTextBox.TabIndex = 3
        Me.ContactTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ContactTextBox.Visible = False
        '
        'AddressTextBox
        '
        Me.AddressTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AddressTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AddressTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressTextBox.Location = New System.Drawing.Point(622, 310)
        Me.AddressTextBox.MaxLength = 10
        Me.AddressTextBox.Name = "txtThanhTienBocXepSale"
        Me.AddressTextBox.ReadOnly = True
        Me.AddressTextBox.Size = New System.Drawing.Size(90, 21)
        Me.AddressTextBox.TabIndex = 25
        Me.AddressTextBox.TabStop = False
        Me.AddressTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_countLabel
        '
        Me._countLabel.AutoSize = True
        Me._countLabel.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me._countLabel.Location = New System.Drawing.Point(453, 503)
        Me._countLabel.Name = "Label129"
        Me._countLabel.Size = New System.Drawing.Size(27, 13)
        Me._countLabel.TabIndex = 2
        Me._countLabel.Text = "CK(F3)"
        Me._countLabel.Visible = False
        '
        'ContractLabel
        '
        Me.ContractLabel.AutoSize = True
        Me.ContractLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContractLabel.ForeColor = System.Drawing.Color.Black
        Me.ContractLabel.Location = New System.Drawing.Point(4, 48)
        Me.ContractLabel.Name = "Label22"
        Me.ContractLabel.Size = New System.Drawing.Size(42, 14)
        Me.ContractLabel.TabIndex = 343
        Me.ContractLabel.Text = "Hợp đồng"
        '
        'ContractTextBox
        '
        Me.ContractTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ContractTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ContractTextBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContractTextBox.Location = New System.Drawing.Point(72, 45)
        Me.ContractTextBox.MaxLength = 20
        Me.ContractTextBox.Name = "txt_SoHDong"
        Me.ContractTextBox.ReadOnly = True
        Me.ContractTextBox.Size = New System.Drawing.Size(242, 21)
        Me.ContractTextBox.TabIndex = 2
        Me.ContractTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AmountBox
        '
        Me.AmountBox.BackColor = System.Drawing.Color.LightCyan
        Me.AmountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountBox.Location = New System.Drawing.Point(489, 260)
        Me.AmountBox.MaxLength = 12
        Me.AmountBox.Name = "txt_Tonkho0"
        Me.AmountBox.Size = New System.Drawing.Size(90, 21)
        Me.AmountBox.TabIndex = 21
        Me.AmountBox.TabStop = False
        Me.AmountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DescriptionLabel2
        '
        Me.DescriptionLabel2.AutoSize = True
        Me.DescriptionLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel2.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel2.Location = New System.Drawing.Point(81, 50)
        Me.DescriptionLabel2.Name = "Label128"
        Me.DescriptionLabel2.Size = New System.Drawing.Size(50, 13)
        Me.DescriptionLabel2.TabIndex = 344
        Me.DescriptionLabel2.Text = "Mã hợp"
        Me.DescriptionLabel2.Visible = False
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesLabel.ForeColor = System.Drawing.Color.Black
        Me.NotesLabel.Location = New System.Drawing.Point(112, 50)
        Me.NotesLabel.Name = "Label59"
        Me.NotesLabel.Size = New System.Drawing.Size(63, 13)
        Me.NotesLabel.TabIndex = 4
        Me.NotesLabel.Text = "TID tham rim"
        Me.NotesLabel.Visible = False
        '
        'DatePicker2
        '
        Me.DatePicker2.CustomFormat = "dd/MM/yyyy"
        Me.DatePicker2.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker2.Location = New System.Drawing.Point(572, 500)
        Me.DatePicker2.Name = "dtpNgayChuyenKhoan"
        Me.DatePicker2.Size = New System.Drawing.Size(95, 21)
        Me.DatePicker2.TabIndex = 4
        Me.DatePicker2.Visible = False
        '
        'DueLabel
        '
        Me.DueLabel.AutoSize = True
        Me.DueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueLabel.ForeColor = System.Drawing.Color.Black
        Me.DueLabel.Location = New System.Drawing.Point(412, 186)
        Me.DueLabel.Name = "Label58"
        Me.DueLabel.Size = New System.Drawing.Size(13, 168)
        Me.DueLabel.TabIndex = 374
        Me.DueLabel.Text = "I"
        '
        'PaidLabel
        '
        Me.PaidLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.PaidLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaidLabel.ForeColor = System.Drawing.Color.Black
        Me.PaidLabel.Location = New System.Drawing.Point(489, 184)
        Me.PaidLabel.Name = "LabelNameDriver"
        Me.PaidLabel.Size = New System.Drawing.Size(223, 21)
        Me.PaidLabel.TabIndex = 375
        Me.PaidLabel.Text = "Lái Xe"
        Me.PaidLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NoteLabel
        '
        Me.NoteLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.NoteLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Black
        Me.NoteLabel.Location = New System.Drawing.Point(732, 184)
        Me.NoteLabel.Name = "LabelNameDriverVat"
        Me.NoteLabel.Size = New System.Drawing.Size(223, 21)
        Me.NoteLabel.TabIndex = 376
        Me.NoteLabel.Text = "Lái Xe VAT"
        Me.NoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NoteTextBox
        '
        Me.NoteTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.NoteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NoteTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(865, 235)
        Me.NoteTextBox.MaxLength = 12
        Me.NoteTextBox.Name = "txtThanhTienThuebocxepVat"
        Me.NoteTextBox.Size = New System.Drawing.Size(90, 21)
        Me.NoteTextBox.TabIndex = 29
        Me.NoteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExtraTextBox
        '
        Me.ExtraTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.ExtraTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExtraTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraTextBox.Location = New System.Drawing.Point(732, 260)
        Me.ExtraTextBox.MaxLength = 12
        Me.ExtraTextBox.Name = "txtThanhTienBocXepVat"
        Me.ExtraTextBox.Size = New System.Drawing.Size(90, 21)
        Me.ExtraTextBox.TabIndex = 30
        Me.ExtraTextBox.TabStop = False
        Me.ExtraTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExtraLabel
        '
        Me.ExtraLabel.AutoSize = True
        Me.ExtraLabel.Font = New System.Drawing.Font("MS Reference Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraLabel.ForeColor = System.Drawing.Color.Black
        Me.ExtraLabel.Location = New System.Drawing.Point(429, 263)
        Me.ExtraLabel.Name = "Label1353"
        Me.ExtraLabel.Size = New System.Drawing.Size(44, 14)
        Me.ExtraLabel.TabIndex = 380
        Me.ExtraLabel.Text = "BX Vat(A)"
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityLabel.ForeColor = System.Drawing.Color.Black
        Me.CityLabel.Location = New System.Drawing.Point(825, 238)
        Me.CityLabel.Name = "Label200"
        Me.CityLabel.Size = New System.Drawing.Size(37, 14)
        Me.CityLabel.TabIndex = 381
        Me.CityLabel.Text = "Chờ(F)"
        '
        'ZipLabel
        '
        Me.ZipLabel.AutoSize = True
        Me.ZipLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZipLabel.ForeColor = System.Drawing.Color.Black
        Me.ZipLabel.Location = New System.Drawing.Point(429, 313)
        Me.ZipLabel.Name = "Label209"
        Me.ZipLabel.Size = New System.Drawing.Size(55, 14)
        Me.ZipLabel.TabIndex = 382
        Me.ZipLabel.Text = "Ghi chú"
        '
        'CountryLabel
        '
        Me.CountryLabel.AutoSize = True
        Me.CountryLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryLabel.ForeColor = System.Drawing.Color.Black
        Me.CountryLabel.Location = New System.Drawing.Point(715, 186)
        Me.CountryLabel.Name = "Label5338"
        Me.CountryLabel.Size = New System.Drawing.Size(13, 168)
        Me.CountryLabel.TabIndex = 383
        Me.CountryLabel.Text = "I"
        '
        'CityTextBox
        '
        Me.CityTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.CityTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CityTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityTextBox.Location = New System.Drawing.Point(732, 285)
        Me.CityTextBox.MaxLength = 12
        Me.CityTextBox.Name = "txtThanhTienBaoHiemSaleVat"
        Me.CityTextBox.ReadOnly = True
        Me.CityTextBox.Size = New System.Drawing.Size(90, 21)
        Me.CityTextBox.TabIndex = 31
        Me.CityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DepthBox
        '
        Me.DepthBox.BackColor = System.Drawing.Color.LightGreen
        Me.DepthBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DepthBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepthBox.Location = New System.Drawing.Point(732, 310)
        Me.DepthBox.MaxLength = 10
        Me.DepthBox.Name = "txtThanhTienBocxepSaleVat"
        Me.DepthBox.ReadOnly = True
        Me.DepthBox.Size = New System.Drawing.Size(90, 21)
        Me.DepthBox.TabIndex = 33
        Me.DepthBox.TabStop = False
        Me.DepthBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CountryTextBox
        '
        Me.CountryTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryTextBox.Location = New System.Drawing.Point(489, 335)
        Me.CountryTextBox.MaxLength = 200
        Me.CountryTextBox.Name = "txtCauHinh"
        Me.CountryTextBox.Size = New System.Drawing.Size(223, 21)
        Me.CountryTextBox.TabIndex = 26
        Me.CountryTextBox.Tag = ""
        '
        'StateTextBox
        '
        Me.StateTextBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateTextBox.Location = New System.Drawing.Point(732, 335)
        Me.StateTextBox.MaxLength = 200
        Me.StateTextBox.Name = "txtCauHinhVat"
        Me.StateTextBox.Size = New System.Drawing.Size(223, 21)
        Me.StateTextBox.TabIndex = 35
        Me.StateTextBox.Tag = ""
        '
        'StateLabel
        '
        Me.StateLabel.AutoSize = True
        Me.StateLabel.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.StateLabel.ForeColor = System.Drawing.Color.Black
        Me.StateLabel.Location = New System.Drawing.Point(429, 338)
        Me.StateLabel.Name = "Label2813"
        Me.StateLabel.Size = New System.Drawing.Size(54, 14)
        Me.StateLabel.TabIndex = 745
        Me.StateLabel.Text = "Cấu hình"
        '
        'Line1TextBox
        '
        Me.Line1TextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Line1TextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Line1TextBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line1TextBox.Location = New System.Drawing.Point(865, 285)
        Me.Line1TextBox.MaxLength = 10
        Me.Line1TextBox.Name = "txtThanhTienThuebaohiemVat"
        Me.Line1TextBox.ReadOnly = True
        Me.Line1TextBox.Size = New System.Drawing.Size(90, 21)
        Me.Line1TextBox.TabIndex = 32
        Me.Line1TextBox.TabStop = False
        Me.Line1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Line2TextBox
        '
        Me.Line2TextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Line2TextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Line2TextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line2TextBox.Location = New System.Drawing.Point(865, 310)
        Me.Line2TextBox.MaxLength = 10
        Me.Line2TextBox.Name = "txtThanhTienThueBocXepVat"
        Me.Line2TextBox.ReadOnly = True
        Me.Line2TextBox.Size = New System.Drawing.Size(90, 21)
        Me.Line2TextBox.TabIndex = 34
        Me.Line2TextBox.TabStop = False
        Me.Line2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailsGroupBox
        '
        Me.DetailsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroupBox.Controls.Add(Me.PaymentDateTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.GroupIdLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CustomerLookup)
        Me.DetailsGroupBox.Controls.Add(Me.ViewLabel)
        Me.DetailsGroupBox.Controls.Add(Me.ProfitLabel)
        Me.DetailsGroupBox.Controls.Add(Me.SupplierLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CustomerLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CustomerTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.RegionLabel)
        Me.DetailsGroupBox.Controls.Add(Me.SecondLookupTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.ProductTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.ProductCodeLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CityBox)
        Me.DetailsGroupBox.Controls.Add(Me.StockLabel)
        Me.DetailsGroupBox.Controls.Add(Me.ProductLabel)
        Me.DetailsGroupBox.Controls.Add(Me.XtraSaveButton)
        Me.DetailsGroupBox.Controls.Add(Me.XtraCancelButton)
        Me.DetailsGroupBox.Controls.Add(Me.HistoryDateLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DueDatePicker)
        Me.DetailsGroupBox.Controls.Add(Me.HistoryLabel)
        Me.DetailsGroupBox.Controls.Add(Me.FooterLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DetailGrid)
        Me.DetailsGroupBox.Controls.Add(Me.Line2TextBox)
        Me.DetailsGroupBox.Controls.Add(Me.Line1TextBox)
        Me.DetailsGroupBox.Controls.Add(Me.StateLabel)
        Me.DetailsGroupBox.Controls.Add(Me.StateTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.CountryTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DepthBox)
        Me.DetailsGroupBox.Controls.Add(Me.CityTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.CountryLabel)
        Me.DetailsGroupBox.Controls.Add(Me.ZipLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CityLabel)
        Me.DetailsGroupBox.Controls.Add(Me.ExtraLabel)
        Me.DetailsGroupBox.Controls.Add(Me.ExtraTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.NoteTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.NoteLabel)
        Me.DetailsGroupBox.Controls.Add(Me.PaidLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DueLabel)
        Me.DetailsGroupBox.Controls.Add(Me.NotesLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DescriptionLabel2)
        Me.DetailsGroupBox.Controls.Add(Me.AmountBox)
        Me.DetailsGroupBox.Controls.Add(Me.ContractTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.ContractLabel)
        Me.DetailsGroupBox.Controls.Add(Me.AddressTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.KeyTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DatePicker)
        Me.DetailsGroupBox.Controls.Add(Me.BuyerLabel)
        Me.DetailsGroupBox.Controls.Add(Me.VendorLabel)
        Me.DetailsGroupBox.Controls.Add(Me.TxtDeduction)
        Me.DetailsGroupBox.Controls.Add(Me.UnitLabel)
        Me.DetailsGroupBox.Controls.Add(Me.ItemLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CostGrid)
        Me.DetailsGroupBox.Controls.Add(Me.PriceTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.InsuranceTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.InsuranceLabel)
        Me.DetailsGroupBox.Controls.Add(Me.SearchTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DetailGridLabel)
        Me.DetailsGroupBox.Controls.Add(Me.MainGridLabel)
        Me.DetailsGroupBox.Controls.Add(Me.GridDetail1)
        Me.DetailsGroupBox.Controls.Add(Me.DiscountLabel)
        Me.DetailsGroupBox.Controls.Add(Me.TaxLabel)
        Me.DetailsGroupBox.Controls.Add(Me.BalanceLabel)
        Me.DetailsGroupBox.Controls.Add(Me.StockBox)
        Me.DetailsGroupBox.Controls.Add(Me.TotalLabel)
        Me.DetailsGroupBox.Controls.Add(Me.TotalBox)
        Me.DetailsGroupBox.Controls.Add(Me.CodeTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DiscountBox)
        Me.DetailsGroupBox.Controls.Add(Me.ReferenceLabel)
        Me.DetailsGroupBox.Controls.Add(Me.NameBox)
        Me.DetailsGroupBox.Controls.Add(Me.RemarksLabel)
        Me.DetailsGroupBox.Controls.Add(Me.EndLabel)
        Me.DetailsGroupBox.Controls.Add(Me.StartLabel)
        Me.DetailsGroupBox.Controls.Add(Me.TypeLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CategoryLabel)
        Me.DetailsGroupBox.Controls.Add(Me.OwnerTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.OwnerLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CreatedLabel)
        Me.DetailsGroupBox.Controls.Add(Me.AmountTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.AmountLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DescriptionTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DescriptionLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CodeLabel2)
        Me.DetailsGroupBox.Controls.Add(Me.CodeLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CodeBox)
        Me.DetailsGroupBox.Font = New System.Drawing.Font("MS Reference Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroupBox.Location = New System.Drawing.Point(7, 3)
        Me.DetailsGroupBox.Name = "GroupBox3"
        Me.DetailsGroupBox.Size = New System.Drawing.Size(1130, 364)
        Me.DetailsGroupBox.TabIndex = 1
        Me.DetailsGroupBox.TabStop = False
        Me.DetailsGroupBox.Text = "Msg"
        '
        'PaymentDateTextBox
        '
        Me.PaymentDateTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PaymentDateTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentDateTextBox.Location = New System.Drawing.Point(296, 196)
        Me.PaymentDateTextBox.MaxLength = 20
        Me.PaymentDateTextBox.Name = "txt_NgayThanhToan"
        Me.PaymentDateTextBox.Size = New System.Drawing.Size(106, 21)
        Me.PaymentDateTextBox.TabIndex = 781
        Me.PaymentDateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PaymentDateTextBox.Visible = False
        '
        'GroupIdLabel
        '
        Me.GroupIdLabel.AutoSize = True
        Me.GroupIdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupIdLabel.ForeColor = System.Drawing.Color.Black
        Me.GroupIdLabel.Location = New System.Drawing.Point(4, 174)
        Me.GroupIdLabel.Name = "Label311"
        Me.GroupIdLabel.Size = New System.Drawing.Size(36, 14)
        Me.GroupIdLabel.TabIndex = 790
        Me.GroupIdLabel.Text = "Nhóm"
        '
        'CustomerLookup
        '
        Me.CustomerLookup.EnterMoveNextControl = True
        Me.CustomerLookup.Location = New System.Drawing.Point(72, 171)
        Me.CustomerLookup.Name = "cbo_GroupID"
        Me.CustomerLookup.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerLookup.Properties.Appearance.Options.UseFont = True
        Me.CustomerLookup.Properties.AppearanceDropDown.Font = New System.Drawing.Font("MS Reference Serif", 12.0!)
        Me.CustomerLookup.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CustomerLookup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CustomerLookup.Properties.LookAndFeel.SkinName = "Blue"
        Me.CustomerLookup.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CustomerLookup.Properties.NullText = ""
        Me.CustomerLookup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CustomerLookup.Size = New System.Drawing.Size(241, 20)
        Me.CustomerLookup.TabIndex = 8
        '
        'ViewLabel
        '
        Me.ViewLabel.AutoSize = True
        Me.ViewLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewLabel.ForeColor = System.Drawing.Color.Black
        Me.ViewLabel.Location = New System.Drawing.Point(161, 23)
        Me.ViewLabel.Name = "Label79"
        Me.ViewLabel.Size = New System.Drawing.Size(48, 14)
        Me.ViewLabel.TabIndex = 778
        Me.ViewLabel.Text = "Xem(F3)"
        '
        'ProfitLabel
        '
        Me.ProfitLabel.AutoSize = True
        Me.ProfitLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfitLabel.ForeColor = System.Drawing.Color.Black
        Me.ProfitLabel.Location = New System.Drawing.Point(751, 213)
        Me.ProfitLabel.Name = "Label323"
        Me.ProfitLabel.Size = New System.Drawing.Size(40, 13)
        Me.ProfitLabel.TabIndex = 777
        Me.ProfitLabel.Text = "Tên xe"
        Me.ProfitLabel.Visible = False
        '
        'SupplierLabel
        '
        Me.SupplierLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.SupplierLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierLabel.ForeColor = System.Drawing.Color.Black
        Me.SupplierLabel.Location = New System.Drawing.Point(973, 182)
        Me.SupplierLabel.Name = "Label290"
        Me.SupplierLabel.Size = New System.Drawing.Size(153, 21)
        Me.SupplierLabel.TabIndex = 776
        Me.SupplierLabel.Text = "Tra Cứu"
        Me.SupplierLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CustomerLabel
        '
        Me.CustomerLabel.AutoSize = True
        Me.CustomerLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerLabel.ForeColor = System.Drawing.Color.Black
        Me.CustomerLabel.Location = New System.Drawing.Point(973, 283)
        Me.CustomerLabel.Name = "Label1286"
        Me.CustomerLabel.Size = New System.Drawing.Size(76, 14)
        Me.CustomerLabel.TabIndex = 774
        Me.CustomerLabel.Text = "Thuế CQ gà"
        '
        'CustomerTextBox
        '
        Me.CustomerTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CustomerTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerTextBox.Location = New System.Drawing.Point(976, 334)
        Me.CustomerTextBox.MaxLength = 20
        Me.CustomerTextBox.Name = "txtTra3"
        Me.CustomerTextBox.Size = New System.Drawing.Size(147, 21)
        Me.CustomerTextBox.TabIndex = 39
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(973, 320)
        Me.RegionLabel.Name = "Label1287"
        Me.RegionLabel.Size = New System.Drawing.Size(45, 14)
        Me.RegionLabel.TabIndex = 775
        Me.RegionLabel.Text = "Chu vịt"
        '
        'SecondLookupTextBox
        '
        Me.SecondLookupTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SecondLookupTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLookupTextBox.Location = New System.Drawing.Point(976, 297)
        Me.SecondLookupTextBox.MaxLength = 20
        Me.SecondLookupTextBox.Name = "txtTra2"
        Me.SecondLookupTextBox.Size = New System.Drawing.Size(147, 21)
        Me.SecondLookupTextBox.TabIndex = 38
        Me.SecondLookupTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ProductTextBox
        '
        Me.ProductTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ProductTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductTextBox.Location = New System.Drawing.Point(976, 258)
        Me.ProductTextBox.MaxLength = 20
        Me.ProductTextBox.Name = "txtTra1"
        Me.ProductTextBox.Size = New System.Drawing.Size(147, 21)
        Me.ProductTextBox.TabIndex = 37
        '
        'ProductCodeLabel
        '
        Me.ProductCodeLabel.AutoSize = True
        Me.ProductCodeLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.ProductCodeLabel.Location = New System.Drawing.Point(973, 243)
        Me.ProductCodeLabel.Name = "Label288"
        Me.ProductCodeLabel.Size = New System.Drawing.Size(52, 14)
        Me.ProductCodeLabel.TabIndex = 773
        Me.ProductCodeLabel.Text = "Chú sale"
        '
        'CityBox
        '
        Me.CityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CityBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityBox.Location = New System.Drawing.Point(976, 222)
        Me.CityBox.MaxLength = 20
        Me.CityBox.Name = "txtTra0"
        Me.CityBox.Size = New System.Drawing.Size(147, 21)
        Me.CityBox.TabIndex = 36
        '
        'StockLabel
        '
        Me.StockLabel.AutoSize = True
        Me.StockLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StockLabel.ForeColor = System.Drawing.Color.Black
        Me.StockLabel.Location = New System.Drawing.Point(973, 207)
        Me.StockLabel.Name = "Label287"
        Me.StockLabel.Size = New System.Drawing.Size(102, 14)
        Me.StockLabel.TabIndex = 772
        Me.StockLabel.Text = "Trung tâm hướng"
        '
        'ProductLabel
        '
        Me.ProductLabel.AutoSize = True
        Me.ProductLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.ForeColor = System.Drawing.Color.Black
        Me.ProductLabel.Location = New System.Drawing.Point(958, 186)
        Me.ProductLabel.Name = "Label4025"
        Me.ProductLabel.Size = New System.Drawing.Size(13, 168)
        Me.ProductLabel.TabIndex = 767
        Me.ProductLabel.Text = "I"
        '
        'XtraSaveButton
        '
        Me.XtraSaveButton.Enabled = False
        Me.XtraSaveButton.ImageOptions.Image = CType(resources.GetObject("XtraSaveButton.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraSaveButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.XtraSaveButton.Location = New System.Drawing.Point(289, 121)
        Me.XtraSaveButton.LookAndFeel.SkinName = "Visual Studio 2013 Blue"
        Me.XtraSaveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.XtraSaveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraSaveButton.Name = "btn_SearchCTY"
        Me.XtraSaveButton.Size = New System.Drawing.Size(21, 19)
        Me.XtraSaveButton.TabIndex = 762
        Me.XtraSaveButton.TabStop = False
        '
        'XtraCancelButton
        '
        Me.XtraCancelButton.Enabled = False
        Me.XtraCancelButton.ImageOptions.Image = CType(resources.GetObject("XtraCancelButton.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraCancelButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.XtraCancelButton.Location = New System.Drawing.Point(289, 96)
        Me.XtraCancelButton.LookAndFeel.SkinName = "Black"
        Me.XtraCancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.XtraCancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraCancelButton.Name = "btn_SearchKH"
        Me.XtraCancelButton.Size = New System.Drawing.Size(21, 19)
        Me.XtraCancelButton.TabIndex = 761
        Me.XtraCancelButton.TabStop = False
        '
        'HistoryDateLabel
        '
        Me.HistoryDateLabel.AutoSize = True
        Me.HistoryDateLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryDateLabel.ForeColor = System.Drawing.Color.Black
        Me.HistoryDateLabel.Location = New System.Drawing.Point(4, 199)
        Me.HistoryDateLabel.Name = "Label25638"
        Me.HistoryDateLabel.Size = New System.Drawing.Size(102, 14)
        Me.HistoryDateLabel.TabIndex = 750
        Me.HistoryDateLabel.Text = "Ngày thanh toán"
        Me.HistoryDateLabel.Visible = False
        '
        'DueDatePicker
        '
        Me.DueDatePicker.Checked = False
        Me.DueDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.DueDatePicker.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DueDatePicker.Location = New System.Drawing.Point(126, 196)
        Me.DueDatePicker.Name = "dtp_NgayThanhToan"
        Me.DueDatePicker.ShowCheckBox = True
        Me.DueDatePicker.Size = New System.Drawing.Size(164, 21)
        Me.DueDatePicker.TabIndex = 9
        Me.DueDatePicker.Visible = False
        '
        'HistoryLabel
        '
        Me.HistoryLabel.AutoSize = True
        Me.HistoryLabel.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.HistoryLabel.ForeColor = System.Drawing.Color.Black
        Me.HistoryLabel.Location = New System.Drawing.Point(834, 313)
        Me.HistoryLabel.Name = "Label953"
        Me.HistoryLabel.Size = New System.Drawing.Size(26, 14)
        Me.HistoryLabel.TabIndex = 748
        Me.HistoryLabel.Text = "CL(Y)"
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!)
        Me.FooterLabel.ForeColor = System.Drawing.Color.Black
        Me.FooterLabel.Location = New System.Drawing.Point(832, 288)
        Me.FooterLabel.Name = "Label5341"
        Me.FooterLabel.Size = New System.Drawing.Size(28, 14)
        Me.FooterLabel.TabIndex = 747
        Me.FooterLabel.Text = "BH(F)"
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateColumn, Me.NumberColumn, Me.NameColumn, Me.CompanyIdColumn, Me.DescriptionColumn, Me.AmountColumn, Me.TaxColumn, Me.SoldColumn, Me.VisitColumn, Me.CountColumn, Me.WeightColumn, Me.LengthColumn, Me.WidthColumn, Me.AppointmentColumn, Me.StatusColumn, Me.CenterColumn, Me.LoadingKmColumn, Me.RemarkColumn, Me.ReferenceColumn, Me.ResultColumn, Me.VendorColumn, Me.BuyerColumn, Me.ContactColumn, Me.ParkingColumn, Me.PhoneColumn, Me.EmailColumn, Me.CityColumn})
        Me.DetailGrid.Location = New System.Drawing.Point(320, 21)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "dg_NhomHang"
        Me.DetailGrid.RowHeadersWidth = 25
        Me.DetailGrid.Size = New System.Drawing.Size(803, 157)
        Me.DetailGrid.TabIndex = 15
        '
        'DateColumn
        '
        Me.DateColumn.HeaderText = "Date"
        Me.DateColumn.MaxInputLength = 10
        Me.DateColumn.Name = "ColumnDate"
        Me.DateColumn.ReadOnly = True
        Me.DateColumn.Visible = False
        '
        'NumberColumn
        '
        Me.NumberColumn.HeaderText = "Mã điều phối"
        Me.NumberColumn.Name = "ColumnID"
        Me.NumberColumn.ReadOnly = True
        Me.NumberColumn.Visible = False
        Me.NumberColumn.Width = 50
        '
        'NameColumn
        '
        Me.NameColumn.HeaderText = "Mã hợp đồng"
        Me.NameColumn.Name = "ColumnIDHD"
        Me.NameColumn.ReadOnly = True
        Me.NameColumn.Visible = False
        '
        'CompanyIdColumn
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.BlanchedAlmond
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.CompanyIdColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.CompanyIdColumn.HeaderText = "Mã company"
        Me.CompanyIdColumn.Name = "ColumnIDCompany"
        Me.CompanyIdColumn.ReadOnly = True
        '
        'DescriptionColumn
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        Me.DescriptionColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.DescriptionColumn.HeaderText = "Tên company"
        Me.DescriptionColumn.MaxInputLength = 50
        Me.DescriptionColumn.Name = "ColumnName"
        Me.DescriptionColumn.ReadOnly = True
        Me.DescriptionColumn.Width = 200
        '
        'AmountColumn
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AmountColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.AmountColumn.HeaderText = "Số xe"
        Me.AmountColumn.MaxInputLength = 30
        Me.AmountColumn.Name = "ColumnPlate"
        Me.AmountColumn.Width = 50
        '
        'TaxColumn
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        Me.TaxColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me.TaxColumn.HeaderText = "Ngay"
        Me.TaxColumn.MaxInputLength = 10
        Me.TaxColumn.Name = "ColumnDateBanHang"
        Me.TaxColumn.ReadOnly = True
        Me.TaxColumn.Width = 60
        '
        'SoldColumn
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SoldColumn.DefaultCellStyle = DataGridViewCellStyle15
        Me.SoldColumn.HeaderText = "Bán C"
        Me.SoldColumn.MaxInputLength = 10
        Me.SoldColumn.Name = "ColumnBanC"
        Me.SoldColumn.Width = 60
        '
        'VisitColumn
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VisitColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me.VisitColumn.HeaderText = "Tham C"
        Me.VisitColumn.MaxInputLength = 10
        Me.VisitColumn.Name = "ColumnThamC"
        Me.VisitColumn.Width = 60
        '
        'CountColumn
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CountColumn.DefaultCellStyle = DataGridViewCellStyle18
        Me.CountColumn.HeaderText = "Trạng thái"
        Me.CountColumn.Name = "ColumnStatus"
        '
        'WeightColumn
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WeightColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me.WeightColumn.HeaderText = "Cấu hình"
        Me.WeightColumn.MaxInputLength = 100
        Me.WeightColumn.Name = "ColumnCauHinh"
        Me.WeightColumn.Width = 60
        '
        'LengthColumn
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LengthColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.LengthColumn.HeaderText = "Ngày tt"
        Me.LengthColumn.Name = "ColumnDateThanhToan"
        Me.LengthColumn.ReadOnly = True
        Me.LengthColumn.Width = 80
        '
        'WidthColumn
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WidthColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.WidthColumn.HeaderText = "Tồn"
        Me.WidthColumn.Name = "ColumnTonC"
        Me.WidthColumn.Width = 70
        '
        'AppointmentColumn
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AppointmentColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.AppointmentColumn.HeaderText = "Ngày hẹn TĐT"
        Me.AppointmentColumn.Name = "ColumnNgayHenTĐT"
        Me.AppointmentColumn.ReadOnly = True
        Me.AppointmentColumn.Width = 80
        '
        'StatusColumn
        '
        Me.StatusColumn.HeaderText = "Sale chú"
        Me.StatusColumn.Name = "ColumnSaleChu"
        Me.StatusColumn.Width = 60
        '
        'CenterColumn
        '
        Me.CenterColumn.HeaderText = "Chú trung tâm"
        Me.CenterColumn.Name = "ColumnTrungTam"
        Me.CenterColumn.Width = 60
        '
        'LoadingKmColumn
        '
        Me.LoadingKmColumn.HeaderText = "BX (km)"
        Me.LoadingKmColumn.Name = "ColumnBXKM"
        '
        'RemarkColumn
        '
        Me.RemarkColumn.HeaderText = "BX xuất hóa đơn"
        Me.RemarkColumn.Name = "ColumnBXXuatHoaDon"
        '
        'ReferenceColumn
        '
        Me.ReferenceColumn.HeaderText = "Note chuyến xe"
        Me.ReferenceColumn.Name = "ColumnNoteChuyenXe"
        '
        'ResultColumn
        '
        Me.ResultColumn.HeaderText = "Kết quả"
        Me.ResultColumn.Name = "ColumnKetQua"
        '
        'VendorColumn
        '
        Me.VendorColumn.HeaderText = "Done"
        Me.VendorColumn.Name = "ColumnDone"
        Me.VendorColumn.ReadOnly = True
        '
        'BuyerColumn
        '
        Me.BuyerColumn.HeaderText = "Người chi trả"
        Me.BuyerColumn.Name = "ColumnNguoiChiTra"
        Me.BuyerColumn.ReadOnly = True
        '
        'ContactColumn
        '
        Me.ContactColumn.HeaderText = "TheoDoi"
        Me.ContactColumn.Name = "ColumnTheoDoi"
        Me.ContactColumn.ReadOnly = True
        Me.ContactColumn.Visible = False
        '
        'ParkingColumn
        '
        Me.ParkingColumn.HeaderText = "Đờ xe"
        Me.ParkingColumn.Name = "ColumnDoXe"
        Me.ParkingColumn.ReadOnly = True
        Me.ParkingColumn.Visible = False
        '
        'PhoneColumn
        '
        Me.PhoneColumn.HeaderText = "Thắng dây xe"
        Me.PhoneColumn.Name = "ColumnThangDayXe"
        Me.PhoneColumn.ReadOnly = True
        Me.PhoneColumn.Visible = False
        '
        'EmailColumn
        '
        Me.EmailColumn.HeaderText = "Thiếu xe A/B"
        Me.EmailColumn.Name = "ColumnDauCaChoCty"
        Me.EmailColumn.ReadOnly = True
        Me.EmailColumn.Visible = False
        '
        'CityColumn
        '
        Me.CityColumn.HeaderText = "Thiếu xe B/A"
        Me.CityColumn.Name = "ColumnChuTrungTam"
        Me.CityColumn.ReadOnly = True
        Me.CityColumn.Visible = False
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.Color.Black
        Me.HeaderLabel.Location = New System.Drawing.Point(200, 472)
        Me.HeaderLabel.Name = "Label92"
        Me.HeaderLabel.Size = New System.Drawing.Size(37, 14)
        Me.HeaderLabel.TabIndex = 760
        Me.HeaderLabel.Text = "Hẹn 3"
        Me.HeaderLabel.Visible = False
        '
        'HeaderTextBox
        '
        Me.HeaderTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.HeaderTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderTextBox.Location = New System.Drawing.Point(239, 469)
        Me.HeaderTextBox.MaxLength = 20
        Me.HeaderTextBox.Name = "txt_GioHen3"
        Me.HeaderTextBox.Size = New System.Drawing.Size(106, 21)
        Me.HeaderTextBox.TabIndex = 6
        Me.HeaderTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HeaderTextBox.Visible = False
        '
        'FooterTextBox
        '
        Me.FooterTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FooterTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterTextBox.Location = New System.Drawing.Point(104, 469)
        Me.FooterTextBox.MaxLength = 20
        Me.FooterTextBox.Name = "txt_GioHen2"
        Me.FooterTextBox.Size = New System.Drawing.Size(92, 21)
        Me.FooterTextBox.TabIndex = 5
        Me.FooterTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FooterTextBox.Visible = False
        '
        'FooterNoteLabel
        '
        Me.FooterNoteLabel.AutoSize = True
        Me.FooterNoteLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterNoteLabel.ForeColor = System.Drawing.Color.Black
        Me.FooterNoteLabel.Location = New System.Drawing.Point(36, 472)
        Me.FooterNoteLabel.Name = "Label217"
        Me.FooterNoteLabel.Size = New System.Drawing.Size(54, 14)
        Me.FooterNoteLabel.TabIndex = 758
        Me.FooterNoteLabel.Text = "Hẹn 2(F8)"
        Me.FooterNoteLabel.Visible = False
        '
        'GroupLabel
        '
        Me.GroupLabel.AutoSize = True
        Me.GroupLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupLabel.ForeColor = System.Drawing.Color.Black
        Me.GroupLabel.Location = New System.Drawing.Point(53, 528)
        Me.GroupLabel.Name = "Label2334"
        Me.GroupLabel.Size = New System.Drawing.Size(91, 14)
        Me.GroupLabel.TabIndex = 766
        Me.GroupLabel.Text = "Danh sách trễ"
        Me.GroupLabel.Visible = False
        '
        'GroupComboBox
        '
        Me.GroupComboBox.Enabled = False
        Me.GroupComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupComboBox.FormattingEnabled = True
        Me.GroupComboBox.Items.AddRange(New Object() {"Chủ trung tâm", "Trung tâm", "Trả hàng chú & trả hàng", "Không Huỷ"})
        Me.GroupComboBox.Location = New System.Drawing.Point(169, 525)
        Me.GroupComboBox.Name = "cbo_TimeLate"
        Me.GroupComboBox.Size = New System.Drawing.Size(164, 21)
        Me.GroupComboBox.TabIndex = 14
        Me.GroupComboBox.Visible = False
        '
        'SortLabel
        '
        Me.SortLabel.AutoSize = True
        Me.SortLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SortLabel.ForeColor = System.Drawing.Color.Black
        Me.SortLabel.Location = New System.Drawing.Point(53, 503)
        Me.SortLabel.Name = "Label43"
        Me.SortLabel.Size = New System.Drawing.Size(72, 14)
        Me.SortLabel.TabIndex = 765
        Me.SortLabel.Text = "Trễ chung(F9)"
        Me.SortLabel.Visible = False
        '
        'SortComboBox
        '
        Me.SortComboBox.Enabled = False
        Me.SortComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SortComboBox.FormattingEnabled = True
        Me.SortComboBox.Items.AddRange(New Object() {"Không trễ xe", "Trễ xe(con)", "Trễ xe(boc xep)", "Yêu cầu cty"})
        Me.SortComboBox.Location = New System.Drawing.Point(169, 500)
        Me.SortComboBox.Name = "cbo_DelayTime"
        Me.SortComboBox.Size = New System.Drawing.Size(164, 21)
        Me.SortComboBox.TabIndex = 13
        Me.SortComboBox.Visible = False
        '
        '_gridControl
        '
        Me._gridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridControl.ContextMenuStrip = Me.GridContextMenu
        Me._gridControl.Location = New System.Drawing.Point(7, 449)
        Me._gridControl.LookAndFeel.SkinName = "Blue"
        Me._gridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridControl.MainView = Me._gridView
        Me._gridControl.Name = "grdList"
        Me._gridControl.Size = New System.Drawing.Size(719, 128)
        Me._gridControl.TabIndex = 10
        Me._gridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._gridControl
        Me._gridView.Name = "Gridview1"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsBehavior.ReadOnly = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        'XtraDetailGrid
        '
        Me.XtraDetailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraDetailGrid.Location = New System.Drawing.Point(732, 469)
        Me.XtraDetailGrid.LookAndFeel.SkinName = "Blue"
        Me.XtraDetailGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraDetailGrid.MainView = Me.XtraDetailView
        Me.XtraDetailGrid.Name = "GridControl_XeKhongGiao"
        Me.XtraDetailGrid.Size = New System.Drawing.Size(200, 109)
        Me.XtraDetailGrid.TabIndex = 767
        Me.XtraDetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.XtraDetailView})
        '
        'XtraDetailView
        '
        Me.XtraDetailView.GridControl = Me.XtraDetailGrid
        Me.XtraDetailView.Name = "Gridview_XeKhongGiao"
        Me.XtraDetailView.OptionsBehavior.Editable = False
        Me.XtraDetailView.OptionsBehavior.ReadOnly = True
        Me.XtraDetailView.OptionsView.ShowAutoFilterRow = True
        Me.XtraDetailView.OptionsView.ShowFooter = True
        Me.XtraDetailView.OptionsView.ShowGroupPanel = False
        '
        'XtraSummaryGrid
        '
        Me.XtraSummaryGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraSummaryGrid.Location = New System.Drawing.Point(937, 469)
        Me.XtraSummaryGrid.LookAndFeel.SkinName = "Black"
        Me.XtraSummaryGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraSummaryGrid.MainView = Me.XtraSummaryView
        Me.XtraSummaryGrid.Name = "grdList3"
        Me.XtraSummaryGrid.Size = New System.Drawing.Size(200, 109)
        Me.XtraSummaryGrid.TabIndex = 768
        Me.XtraSummaryGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.XtraSummaryView})
        '
        'XtraSummaryView
        '
        Me.XtraSummaryView.GridControl = Me.XtraSummaryGrid
        Me.XtraSummaryView.Name = "GridView3"
        Me.XtraSummaryView.OptionsBehavior.Editable = False
        Me.XtraSummaryView.OptionsBehavior.ReadOnly = True
        Me.XtraSummaryView.OptionsView.ShowAutoFilterRow = True
        Me.XtraSummaryView.OptionsView.ShowFooter = True
        Me.XtraSummaryView.OptionsView.ShowGroupPanel = False
        '
        'ReceiptLabel
        '
        Me.ReceiptLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReceiptLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ReceiptLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptLabel.ForeColor = System.Drawing.Color.Black
        Me.ReceiptLabel.Location = New System.Drawing.Point(733, 449)
        Me.ReceiptLabel.Name = "Label483"
        Me.ReceiptLabel.Size = New System.Drawing.Size(119, 15)
        Me.ReceiptLabel.TabIndex = 779
        Me.ReceiptLabel.Text = "Danh sách đã giao"
        Me.ReceiptLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InvoiceLabel
        '
        Me.InvoiceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InvoiceLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.InvoiceLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvoiceLabel.ForeColor = System.Drawing.Color.Black
        Me.InvoiceLabel.Location = New System.Drawing.Point(938, 449)
        Me.InvoiceLabel.Name = "Label486"
        Me.InvoiceLabel.Size = New System.Drawing.Size(109, 15)
        Me.InvoiceLabel.TabIndex = 780
        Me.InvoiceLabel.Text = "Xe trống ca chiều"
        Me.InvoiceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataEntryForm4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 616)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.HeaderTextBox)
        Me.Controls.Add(Me.FooterTextBox)
        Me.Controls.Add(Me.FooterNoteLabel)
        Me.Controls.Add(Me.InvoiceLabel)
        Me.Controls.Add(Me.ReceiptLabel)
        Me.Controls.Add(Me.XtraSummaryGrid)
        Me.Controls.Add(Me.XtraDetailGrid)
        Me.Controls.Add(Me._countLabel)
        Me.Controls.Add(Me.OrderLabel)
        Me.Controls.Add(Me.ContactTextBox)
        Me.Controls.Add(Me.DatePicker2)
        Me.Controls.Add(Me.GroupLabel)
        Me.Controls.Add(Me.GroupComboBox)
        Me.Controls.Add(Me.SortLabel)
        Me.Controls.Add(Me.SortComboBox)
        Me.Controls.Add(Me.DateRangeLabel)
        Me.Controls.Add(Me._gridControl)
        Me.Controls.Add(Me.FilterPanel)
        Me.Controls.Add(Me.SecondaryFilterPanel)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.ToDatePicker)
        Me.Controls.Add(Me.DetailsGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "BCTinhTrangPayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tình trạng thanh toán"
        Me.GridContextMenu.ResumeLayout(False)
        Me.SecondaryFilterPanel.ResumeLayout(False)
        Me.SecondaryFilterPanel.PerformLayout()
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        CType(Me.GridDetail1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailsGroupBox.ResumeLayout(False)
        Me.DetailsGroupBox.PerformLayout()
        CType(Me.CustomerLookup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraDetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraDetailView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraSummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraSummaryView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

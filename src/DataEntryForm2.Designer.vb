Partial Class DataEntryForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataEntryForm2))
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.DetailGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ArchiveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReloadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSummaryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ListAddButton = New System.Windows.Forms.Button()
        Me.ReasonLabel = New System.Windows.Forms.Label()
        Me.ReasonTextBox = New System.Windows.Forms.TextBox()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.ListRemarkLabel = New System.Windows.Forms.Label()
        Me.QuantityBox = New System.Windows.Forms.TextBox()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.TimePicker = New System.Windows.Forms.DateTimePicker()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.EditButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.NewButton = New System.Windows.Forms.Button()
        Me.DeleteEntryButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.DateFromLabel = New System.Windows.Forms.Label()
        Me.DeductionTextBox = New System.Windows.Forms.TextBox()
        Me._datePicker = New System.Windows.Forms.DateTimePicker()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.EndDateLabel = New System.Windows.Forms.Label()
        Me.DetailGroupBox = New System.Windows.Forms.GroupBox()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me.ExtraTextBox = New System.Windows.Forms.TextBox()
        Me.ContactLabel = New System.Windows.Forms.Label()
        Me.ExpiryLabel = New System.Windows.Forms.Label()
        Me.ExpiryTextBox = New System.Windows.Forms.TextBox()
        Me.ActiveLabel = New System.Windows.Forms.Label()
        Me.DetailTabControl = New System.Windows.Forms.TabControl()
        Me.DetailsTabPage = New System.Windows.Forms.TabPage()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.PriceLabel = New System.Windows.Forms.Label()
        Me.CityBox = New System.Windows.Forms.TextBox()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.ListTabPage = New System.Windows.Forms.TabPage()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.HistoryTabPage = New System.Windows.Forms.TabPage()
        Me.HistoryButton = New System.Windows.Forms.Button()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.HistoryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.HistoryKindComboBox = New System.Windows.Forms.ComboBox()
        Me.RemarksTextBox = New System.Windows.Forms.TextBox()
        Me.RemarksLabel = New System.Windows.Forms.Label()
        Me.DeliveryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ActiveCheckBox = New System.Windows.Forms.CheckBox()
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.ItemLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.BalanceLabel = New System.Windows.Forms.Label()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me.ChargesRemarkLabel = New System.Windows.Forms.Label()
        Me.SeparatorLabel = New System.Windows.Forms.Label()
        Me.BodyNoLabel = New System.Windows.Forms.Label()
        Me.DetailsTextBox5 = New System.Windows.Forms.TextBox()
        Me.PiecesTextBox = New System.Windows.Forms.TextBox()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me.DetailsLabel2 = New System.Windows.Forms.Label()
        Me.ContactTextBox = New System.Windows.Forms.TextBox()
        Me.FeeTextBox = New System.Windows.Forms.TextBox()
        Me.RateLabel = New System.Windows.Forms.Label()
        Me.DiscountPercentTextBox = New System.Windows.Forms.TextBox()
        Me.ItemLabel = New System.Windows.Forms.Label()
        Me.DetailsSaveButton = New System.Windows.Forms.Button()
        Me.DetailsLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.DetailsGridControl = New DevExpress.XtraGrid.GridControl()
        Me.DetailsGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SortMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DetailsColumn01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ExpiryColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn07 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn08 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn09 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn38 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn39 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailsColumn40 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PhoneColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BranchLabel = New System.Windows.Forms.Label()
        Me.PaidLabel = New System.Windows.Forms.Label()
        Me.SupplierLabel = New System.Windows.Forms.Label()
        Me.CategoryLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.SupplierLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.CustomerLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.DetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.DetailGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.CurrencyLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.WarehouseLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.WarehouseLabel = New System.Windows.Forms.Label()
        Me.PostButton = New System.Windows.Forms.Button()
        Me.OverrideQuantityTextBox = New System.Windows.Forms.TextBox()
        Me.OverrideQuantityLabel = New System.Windows.Forms.Label()
        Me.UnitCountTextBox = New System.Windows.Forms.TextBox()
        Me.LimitLabel = New System.Windows.Forms.Label()
        Me.LimitLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.DetailGridMenu.SuspendLayout()
        Me.DetailGroupBox.SuspendLayout()
        Me.DetailTabControl.SuspendLayout()
        Me.DetailsTabPage.SuspendLayout()
        Me.ListTabPage.SuspendLayout()
        Me.HistoryTabPage.SuspendLayout()
        CType(Me.ItemLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailsLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailsGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailsGridMenu.SuspendLayout()
        CType(Me.DetailsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SupplierLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrencyLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WarehouseLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LimitLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DetailGridMenu
        '
        Me.DetailGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchiveMenuItem, Me.PrintMenuItem, Me.ReloadMenuItem, Me.DetailsMenuItem, Me.EditMenuItem, Me.CopyMenuItem, Me.PasteMenuItem, Me.ExportMenuItem, Me.PrintSummaryMenuItem})
        Me.DetailGridMenu.Name = "ContextMenuStrip1"
        Me.DetailGridMenu.Size = New System.Drawing.Size(231, 202)
        '
        'ArchiveMenuItem
        '
        Me.ArchiveMenuItem.Name = "ArchiveMenuItem"
        Me.ArchiveMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ArchiveMenuItem.Text = "&Create New Type"
        Me.ArchiveMenuItem.Visible = False
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.PrintMenuItem.Text = "&Create New Agent"
        Me.PrintMenuItem.Visible = False
        '
        'ReloadMenuItem
        '
        Me.ReloadMenuItem.Name = "ReloadMenuItem"
        Me.ReloadMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ReloadMenuItem.Text = "Create New Customer"
        Me.ReloadMenuItem.Visible = False
        '
        'DetailsMenuItem
        '
        Me.DetailsMenuItem.Name = "DetailsMenuItem"
        Me.DetailsMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.DetailsMenuItem.Text = "C&reate New Driver"
        Me.DetailsMenuItem.Visible = False
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.EditMenuItem.Text = "Create New Truck"
        Me.EditMenuItem.Visible = False
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.CopyMenuItem.Text = "Create New Trailor"
        Me.CopyMenuItem.Visible = False
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        Me.PasteMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.PasteMenuItem.Text = "Create New Unit"
        Me.PasteMenuItem.Visible = False
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ExportMenuItem.Text = "Create New Location"
        Me.ExportMenuItem.Visible = False
        '
        'PrintSummaryMenuItem
        '
        Me.PrintSummaryMenuItem.Name = "PrintSummaryMenuItem"
        Me.PrintSummaryMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.PrintSummaryMenuItem.Text = "Refresh"
        '
        'ListTypeComboBox
        '
        Me.ListTypeComboBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListTypeComboBox.FormattingEnabled = True
        Me.ListTypeComboBox.Location = New System.Drawing.Point(218, 5)
        Me.ListTypeComboBox.Name = "ListTypeComboBox"
        Me.ListTypeComboBox.Size = New System.Drawing.Size(260, 21)
        Me.ListTypeComboBox.TabIndex = 1
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = "dd-MMM-yy"
        Me.DatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(44, 5)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(92, 21)
        Me.DatePicker.TabIndex = 0
        '
        'ListAddButton
        '
        Me.ListAddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListAddButton.BackColor = System.Drawing.Color.Salmon
        Me.ListAddButton.Location = New System.Drawing.Point(1114, 2)
        Me.ListAddButton.Name = "ListAddButton"
        Me.ListAddButton.Size = New System.Drawing.Size(58, 26)
        Me.ListAddButton.TabIndex = 4
        Me.ListAddButton.Text = "Add"
        Me.ListAddButton.UseVisualStyleBackColor = False
        '
        'ReasonLabel
        '
        Me.ReasonLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReasonLabel.AutoSize = True
        Me.ReasonLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReasonLabel.ForeColor = System.Drawing.Color.Black
        Me.ReasonLabel.Location = New System.Drawing.Point(645, 8)
        Me.ReasonLabel.Name = "ReasonLabel"
        Me.ReasonLabel.Size = New System.Drawing.Size(60, 15)
        Me.ReasonLabel.TabIndex = 191
        Me.ReasonLabel.Text = "Reason"
        '
        'ReasonTextBox
        '
        Me.ReasonTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReasonTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ReasonTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReasonTextBox.Location = New System.Drawing.Point(708, 5)
        Me.ReasonTextBox.MaxLength = 250
        Me.ReasonTextBox.Name = "ReasonTextBox"
        Me.ReasonTextBox.Size = New System.Drawing.Size(400, 21)
        Me.ReasonTextBox.TabIndex = 3
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.ForeColor = System.Drawing.Color.Black
        Me.ReferenceLabel.Location = New System.Drawing.Point(143, 8)
        Me.ReferenceLabel.Name = "ReferenceLabel"
        Me.ReferenceLabel.Size = New System.Drawing.Size(70, 15)
        Me.ReferenceLabel.TabIndex = 187
        Me.ReferenceLabel.Text = "Permit Type"
        '
        'ListRemarkLabel
        '
        Me.ListRemarkLabel.AutoSize = True
        Me.ListRemarkLabel.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListRemarkLabel.ForeColor = System.Drawing.Color.Black
        Me.ListRemarkLabel.Location = New System.Drawing.Point(493, 8)
        Me.ListRemarkLabel.Name = "ListRemarkLabel"
        Me.ListRemarkLabel.Size = New System.Drawing.Size(49, 15)
        Me.ListRemarkLabel.TabIndex = 189
        Me.ListRemarkLabel.Text = "Remark"
        '
        'QuantityBox
        '
        Me.QuantityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.QuantityBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityBox.Location = New System.Drawing.Point(545, 5)
        Me.QuantityBox.MaxLength = 7
        Me.QuantityBox.Name = "QuantityBox"
        Me.QuantityBox.Size = New System.Drawing.Size(94, 21)
        Me.QuantityBox.TabIndex = 2
        Me.QuantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitLabel
        '
        Me.UnitLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabel.ForeColor = System.Drawing.Color.Black
        Me.UnitLabel.Location = New System.Drawing.Point(517, 517)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(19, 14)
        Me.UnitLabel.TabIndex = 100
        Me.UnitLabel.Text = ""
        '
        'FromDatePicker
        '
        Me.FromDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FromDatePicker.CustomFormat = "dd-MMM-yy"
        Me.FromDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(539, 514)
        Me.FromDatePicker.Name = "FromDatePicker"
        Me.FromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker.TabIndex = 9
        '
        'TimePicker
        '
        Me.TimePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TimePicker.CustomFormat = "hh:mm tt"
        Me.TimePicker.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TimePicker.Location = New System.Drawing.Point(419, 514)
        Me.TimePicker.Name = "TimePicker"
        Me.TimePicker.Size = New System.Drawing.Size(93, 21)
        Me.TimePicker.TabIndex = 8
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Location = New System.Drawing.Point(346, 457)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(29, 13)
        Me.NoteLabel.TabIndex = 327
        Me.NoteLabel.Text = "Note"
        Me.NoteLabel.Visible = False
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Image = ImageResources.exit_16
        Me.ExitButton.Location = New System.Drawing.Point(1124, 507)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(79, 29)
        Me.ExitButton.TabIndex = 13
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = ImageResources.ThumbTack_16
        Me.AddButton.Location = New System.Drawing.Point(271, 507)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(74, 29)
        Me.AddButton.TabIndex = 6
        Me.AddButton.Text = "&Print"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.BackColor = System.Drawing.SystemColors.Control
        Me.EditButton.Font = New System.Drawing.Font("Merriweather", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Image = ImageResources.Calculator_16
        Me.EditButton.Location = New System.Drawing.Point(66, 507)
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(57, 29)
        Me.EditButton.TabIndex = 3
        Me.EditButton.Text = "&Edit"
        Me.EditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EditButton.UseVisualStyleBackColor = False
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton.Font = New System.Drawing.Font("Merriweather", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Image = ImageResources.Data_File_16
        Me.DeleteButton.Location = New System.Drawing.Point(195, 507)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(72, 29)
        Me.DeleteButton.TabIndex = 5
        Me.DeleteButton.Text = "&Report"
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = False
        '
        'NewButton
        '
        Me.NewButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NewButton.BackColor = System.Drawing.SystemColors.Control
        Me.NewButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewButton.Image = ImageResources.add_not_in_list
        Me.NewButton.Location = New System.Drawing.Point(127, 507)
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(64, 29)
        Me.NewButton.TabIndex = 4
        Me.NewButton.Text = "&New"
        Me.NewButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NewButton.UseVisualStyleBackColor = False
        '
        'DeleteEntryButton
        '
        Me.DeleteEntryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteEntryButton.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteEntryButton.Font = New System.Drawing.Font("Merriweather", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteEntryButton.Image = ImageResources.Delete_16
        Me.DeleteEntryButton.Location = New System.Drawing.Point(349, 507)
        Me.DeleteEntryButton.Name = "DeleteEntryButton"
        Me.DeleteEntryButton.Size = New System.Drawing.Size(66, 29)
        Me.DeleteEntryButton.TabIndex = 7
        Me.DeleteEntryButton.Text = "&Delete"
        Me.DeleteEntryButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteEntryButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Font = New System.Drawing.Font("Merriweather", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = ImageResources.delivery_confirmed_16
        Me.SaveButton.Location = New System.Drawing.Point(5, 507)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(57, 29)
        Me.SaveButton.TabIndex = 0
        Me.SaveButton.Text = "Save"
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'DateFromLabel
        '
        Me.DateFromLabel.AutoSize = True
        Me.DateFromLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFromLabel.ForeColor = System.Drawing.Color.Black
        Me.DateFromLabel.Location = New System.Drawing.Point(343, 22)
        Me.DateFromLabel.Name = "DateFromLabel"
        Me.DateFromLabel.Size = New System.Drawing.Size(68, 18)
        Me.DateFromLabel.TabIndex = 304
        Me.DateFromLabel.Text = "Date From"
        '
        'DeductionTextBox
        '
        Me.DeductionTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeductionTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.DeductionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DeductionTextBox.Font = New System.Drawing.Font("Segoe Script", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeductionTextBox.Location = New System.Drawing.Point(940, 345)
        Me.DeductionTextBox.MaxLength = 10
        Me.DeductionTextBox.Name = "DeductionTextBox"
        Me.DeductionTextBox.Size = New System.Drawing.Size(80, 26)
        Me.DeductionTextBox.TabIndex = 16
        Me.DeductionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_datePicker
        '
        Me._datePicker.CustomFormat = ""
        Me._datePicker.Font = New System.Drawing.Font("Segoe Script", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._datePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._datePicker.Location = New System.Drawing.Point(64, 50)
        Me._datePicker.Name = "_datePicker"
        Me._datePicker.Size = New System.Drawing.Size(100, 26)
        Me._datePicker.TabIndex = 2
        '
        'AmountTextBox
        '
        Me.AmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountTextBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(145, 18)
        Me.AmountTextBox.MaxLength = 20
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(75, 26)
        Me.AmountTextBox.TabIndex = 1
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EndDateLabel
        '
        Me.EndDateLabel.AutoSize = True
        Me.EndDateLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDateLabel.ForeColor = System.Drawing.Color.Black
        Me.EndDateLabel.Location = New System.Drawing.Point(361, 54)
        Me.EndDateLabel.Name = "EndDateLabel"
        Me.EndDateLabel.Size = New System.Drawing.Size(54, 18)
        Me.EndDateLabel.TabIndex = 343
        Me.EndDateLabel.Text = ""
        '
        'DetailGroupBox
        '
        Me.DetailGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGroupBox.Controls.Add(Me.EmailLabel)
        Me.DetailGroupBox.Controls.Add(Me.EmailTextBox)
        Me.DetailGroupBox.Controls.Add(Me.PhoneLabel)
        Me.DetailGroupBox.Controls.Add(Me.ExtraTextBox)
        Me.DetailGroupBox.Controls.Add(Me.ContactLabel)
        Me.DetailGroupBox.Controls.Add(Me.ExpiryLabel)
        Me.DetailGroupBox.Controls.Add(Me.ExpiryTextBox)
        Me.DetailGroupBox.Controls.Add(Me.ActiveLabel)
        Me.DetailGroupBox.Controls.Add(Me.DetailTabControl)
        Me.DetailGroupBox.Controls.Add(Me.DeliveryDatePicker)
        Me.DetailGroupBox.Controls.Add(Me.ActiveCheckBox)
        Me.DetailGroupBox.Controls.Add(Me.ConfirmButton)
        Me.DetailGroupBox.Controls.Add(Me.ItemLookUp)
        Me.DetailGroupBox.Controls.Add(Me.BalanceLabel)
        Me.DetailGroupBox.Controls.Add(Me.BalanceTextBox)
        Me.DetailGroupBox.Controls.Add(Me.ChargesRemarkLabel)
        Me.DetailGroupBox.Controls.Add(Me.SeparatorLabel)
        Me.DetailGroupBox.Controls.Add(Me.BodyNoLabel)
        Me.DetailGroupBox.Controls.Add(Me.DetailsTextBox5)
        Me.DetailGroupBox.Controls.Add(Me.PiecesTextBox)
        Me.DetailGroupBox.Controls.Add(Me.DiscountTextBox)
        Me.DetailGroupBox.Controls.Add(Me.DetailsLabel2)
        Me.DetailGroupBox.Controls.Add(Me.ContactTextBox)
        Me.DetailGroupBox.Controls.Add(Me.FeeTextBox)
        Me.DetailGroupBox.Controls.Add(Me.RateLabel)
        Me.DetailGroupBox.Controls.Add(Me.DiscountPercentTextBox)
        Me.DetailGroupBox.Controls.Add(Me.ItemLabel)
        Me.DetailGroupBox.Controls.Add(Me.DetailsSaveButton)
        Me.DetailGroupBox.Controls.Add(Me.DetailsLookUp)
        Me.DetailGroupBox.Controls.Add(Me.DetailsGridControl)
        Me.DetailGroupBox.Controls.Add(Me.BranchLabel)
        Me.DetailGroupBox.Controls.Add(Me.PaidLabel)
        Me.DetailGroupBox.Controls.Add(Me.SupplierLabel)
        Me.DetailGroupBox.Controls.Add(Me.CategoryLookUp)
        Me.DetailGroupBox.Controls.Add(Me.SupplierLookUp)
        Me.DetailGroupBox.Controls.Add(Me.CustomerLookUp)
        Me.DetailGroupBox.Controls.Add(Me.EndDateLabel)
        Me.DetailGroupBox.Controls.Add(Me.AmountTextBox)
        Me.DetailGroupBox.Controls.Add(Me._datePicker)
        Me.DetailGroupBox.Controls.Add(Me.DeductionTextBox)
        Me.DetailGroupBox.Controls.Add(Me.DateFromLabel)
        Me.DetailGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGroupBox.Location = New System.Drawing.Point(7, 3)
        Me.DetailGroupBox.Name = "DetailGroupBox"
        Me.DetailGroupBox.Size = New System.Drawing.Size(1200, 413)
        Me.DetailGroupBox.TabIndex = 1
        Me.DetailGroupBox.TabStop = False
        Me.DetailGroupBox.Text = "General Info"
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailLabel.ForeColor = System.Drawing.Color.Black
        Me.EmailLabel.Location = New System.Drawing.Point(663, 54)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(62, 18)
        Me.EmailLabel.TabIndex = 824
        Me.EmailLabel.Text = ""
        '
        'EmailTextBox
        '
        Me.EmailTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.EmailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EmailTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailTextBox.Location = New System.Drawing.Point(733, 50)
        Me.EmailTextBox.MaxLength = 20
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.ReadOnly = True
        Me.EmailTextBox.Size = New System.Drawing.Size(234, 26)
        Me.EmailTextBox.TabIndex = 823
        Me.EmailTextBox.TabStop = False
        '
        'PhoneLabel
        '
        Me.PhoneLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.PhoneLabel.Location = New System.Drawing.Point(1034, 349)
        Me.PhoneLabel.Name = "PhoneLabel"
        Me.PhoneLabel.Size = New System.Drawing.Size(69, 18)
        Me.PhoneLabel.TabIndex = 822
        Me.PhoneLabel.Text = "Eng.Capty."
        '
        'ExtraTextBox
        '
        Me.ExtraTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExtraTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.ExtraTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExtraTextBox.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraTextBox.Location = New System.Drawing.Point(1111, 345)
        Me.ExtraTextBox.MaxLength = 10
        Me.ExtraTextBox.Name = "ExtraTextBox"
        Me.ExtraTextBox.Size = New System.Drawing.Size(80, 26)
        Me.ExtraTextBox.TabIndex = 17
        Me.ExtraTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ContactLabel
        '
        Me.ContactLabel.AutoSize = True
        Me.ContactLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactLabel.ForeColor = System.Drawing.Color.Black
        Me.ContactLabel.Location = New System.Drawing.Point(6, 54)
        Me.ContactLabel.Name = "ContactLabel"
        Me.ContactLabel.Size = New System.Drawing.Size(37, 18)
        Me.ContactLabel.TabIndex = 818
        Me.ContactLabel.Text = ""
        '
        'ExpiryLabel
        '
        Me.ExpiryLabel.AutoSize = True
        Me.ExpiryLabel.Font = New System.Drawing.Font("Segoe Script", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpiryLabel.Location = New System.Drawing.Point(6, 333)
        Me.ExpiryLabel.Name = "ExpiryLabel"
        Me.ExpiryLabel.Size = New System.Drawing.Size(55, 18)
        Me.ExpiryLabel.TabIndex = 777
        Me.ExpiryLabel.Text = ""
        '
        'ExpiryTextBox
        '
        Me.ExpiryTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpiryTextBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryTextBox.Location = New System.Drawing.Point(70, 330)
        Me.ExpiryTextBox.MaxLength = 500
        Me.ExpiryTextBox.Multiline = True
        Me.ExpiryTextBox.Name = "ExpiryTextBox"
        Me.ExpiryTextBox.Size = New System.Drawing.Size(498, 71)
        Me.ExpiryTextBox.TabIndex = 17
        Me.ExpiryTextBox.TabStop = False
        '
        'ActiveLabel
        '
        Me.ActiveLabel.AutoSize = True
        Me.ActiveLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveLabel.ForeColor = System.Drawing.Color.Black
        Me.ActiveLabel.Location = New System.Drawing.Point(172, 54)
        Me.ActiveLabel.Name = "ActiveLabel"
        Me.ActiveLabel.Size = New System.Drawing.Size(61, 18)
        Me.ActiveLabel.TabIndex = 817
        Me.ActiveLabel.Text = "Pick Date"
        '
        'DetailTabControl
        '
        Me.DetailTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailTabControl.Controls.Add(Me.DetailsTabPage)
        Me.DetailTabControl.Controls.Add(Me.ListTabPage)
        Me.DetailTabControl.Controls.Add(Me.HistoryTabPage)
        Me.DetailTabControl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTabControl.Location = New System.Drawing.Point(27, 214)
        Me.DetailTabControl.Name = "DetailTabControl"
        Me.DetailTabControl.SelectedIndex = 0
        Me.DetailTabControl.Size = New System.Drawing.Size(157, 59)
        Me.DetailTabControl.TabIndex = 793
        Me.DetailTabControl.Visible = False
        '
        'DetailsTabPage
        '
        Me.DetailsTabPage.Controls.Add(Me.AddressBox)
        Me.DetailsTabPage.Controls.Add(Me.TotalLabel)
        Me.DetailsTabPage.Controls.Add(Me.PriceLabel)
        Me.DetailsTabPage.Controls.Add(Me.CityBox)
        Me.DetailsTabPage.Controls.Add(Me.NameTextBox)
        Me.DetailsTabPage.Controls.Add(Me.NameLabel)
        Me.DetailsTabPage.Controls.Add(Me.CodeTextBox)
        Me.DetailsTabPage.Controls.Add(Me.CodeLabel)
        Me.DetailsTabPage.Location = New System.Drawing.Point(4, 24)
        Me.DetailsTabPage.Name = "DetailsTabPage"
        Me.DetailsTabPage.Size = New System.Drawing.Size(149, 31)
        Me.DetailsTabPage.TabIndex = 3
        Me.DetailsTabPage.Text = "Search"
        Me.DetailsTabPage.UseVisualStyleBackColor = True
        '
        'AddressBox
        '
        Me.AddressBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AddressBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(69, 5)
        Me.AddressBox.MaxLength = 20
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.Size = New System.Drawing.Size(200, 21)
        Me.AddressBox.TabIndex = 20
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalLabel.Location = New System.Drawing.Point(7, 8)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(58, 15)
        Me.TotalLabel.TabIndex = 772
        Me.TotalLabel.Text = ""
        '
        'PriceLabel
        '
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceLabel.ForeColor = System.Drawing.Color.Black
        Me.PriceLabel.Location = New System.Drawing.Point(275, 8)
        Me.PriceLabel.Name = "PriceLabel"
        Me.PriceLabel.Size = New System.Drawing.Size(59, 15)
        Me.PriceLabel.TabIndex = 773
        Me.PriceLabel.Text = ""
        '
        'CityBox
        '
        Me.CityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CityBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityBox.Location = New System.Drawing.Point(337, 5)
        Me.CityBox.MaxLength = 20
        Me.CityBox.Name = "CityBox"
        Me.CityBox.Size = New System.Drawing.Size(200, 21)
        Me.CityBox.TabIndex = 21
        '
        'NameTextBox
        '
        Me.NameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(633, 5)
        Me.NameTextBox.MaxLength = 20
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(80, 21)
        Me.NameTextBox.TabIndex = 22
        Me.NameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Black
        Me.NameLabel.Location = New System.Drawing.Point(722, 8)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(48, 15)
        Me.NameLabel.TabIndex = 775
        Me.NameLabel.Text = ""
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(773, 5)
        Me.CodeTextBox.MaxLength = 20
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(400, 21)
        Me.CodeTextBox.TabIndex = 23
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(547, 8)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(80, 15)
        Me.CodeLabel.TabIndex = 774
        Me.CodeLabel.Text = ""
        '
        'ListTabPage
        '
        Me.ListTabPage.Controls.Add(Me.ListAddButton)
        Me.ListTabPage.Controls.Add(Me.ListTypeComboBox)
        Me.ListTabPage.Controls.Add(Me.ReasonLabel)
        Me.ListTabPage.Controls.Add(Me.SummaryLabel)
        Me.ListTabPage.Controls.Add(Me.ReasonTextBox)
        Me.ListTabPage.Controls.Add(Me.DatePicker)
        Me.ListTabPage.Controls.Add(Me.ListRemarkLabel)
        Me.ListTabPage.Controls.Add(Me.ReferenceLabel)
        Me.ListTabPage.Controls.Add(Me.QuantityBox)
        Me.ListTabPage.Location = New System.Drawing.Point(4, 24)
        Me.ListTabPage.Name = "ListTabPage"
        Me.ListTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ListTabPage.Size = New System.Drawing.Size(149, 31)
        Me.ListTabPage.TabIndex = 0
        Me.ListTabPage.Text = ""
        Me.ListTabPage.UseVisualStyleBackColor = True
        '
        'SummaryLabel
        '
        Me.SummaryLabel.AutoSize = True
        Me.SummaryLabel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryLabel.ForeColor = System.Drawing.Color.Black
        Me.SummaryLabel.Location = New System.Drawing.Point(7, 8)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(32, 15)
        Me.SummaryLabel.TabIndex = 192
        Me.SummaryLabel.Text = "Date"
        '
        'HistoryTabPage
        '
        Me.HistoryTabPage.Controls.Add(Me.HistoryButton)
        Me.HistoryTabPage.Controls.Add(Me.FromLabel)
        Me.HistoryTabPage.Controls.Add(Me.ToLabel)
        Me.HistoryTabPage.Controls.Add(Me.StatusLabel)
        Me.HistoryTabPage.Controls.Add(Me.TypeLabel)
        Me.HistoryTabPage.Controls.Add(Me.TypeComboBox)
        Me.HistoryTabPage.Controls.Add(Me.DescriptionTextBox)
        Me.HistoryTabPage.Controls.Add(Me.HistoryDatePicker)
        Me.HistoryTabPage.Controls.Add(Me.HistoryKindComboBox)
        Me.HistoryTabPage.Controls.Add(Me.RemarksTextBox)
        Me.HistoryTabPage.Controls.Add(Me.RemarksLabel)
        Me.HistoryTabPage.Location = New System.Drawing.Point(4, 24)
        Me.HistoryTabPage.Name = "HistoryTabPage"
        Me.HistoryTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.HistoryTabPage.Size = New System.Drawing.Size(149, 31)
        Me.HistoryTabPage.TabIndex = 1
        Me.HistoryTabPage.Text = "Add"
        Me.HistoryTabPage.UseVisualStyleBackColor = True
        '
        'HistoryButton
        '
        Me.HistoryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HistoryButton.BackColor = System.Drawing.Color.Salmon
        Me.HistoryButton.Location = New System.Drawing.Point(1123, 2)
        Me.HistoryButton.Name = "HistoryButton"
        Me.HistoryButton.Size = New System.Drawing.Size(50, 26)
        Me.HistoryButton.TabIndex = 5
        Me.HistoryButton.Text = "New"
        Me.HistoryButton.UseVisualStyleBackColor = False
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.ForeColor = System.Drawing.Color.Black
        Me.FromLabel.Location = New System.Drawing.Point(7, 8)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(32, 15)
        Me.FromLabel.TabIndex = 202
        Me.FromLabel.Text = "Date"
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(418, 8)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(70, 15)
        Me.ToLabel.TabIndex = 201
        Me.ToLabel.Text = "Pickup Time"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(668, 8)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(49, 15)
        Me.StatusLabel.TabIndex = 189
        Me.StatusLabel.Text = "Remark"
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Font = New System.Drawing.Font("Segoe Script", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeLabel.ForeColor = System.Drawing.Color.Black
        Me.TypeLabel.Location = New System.Drawing.Point(801, 8)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.Size = New System.Drawing.Size(60, 15)
        Me.TypeLabel.TabIndex = 191
        Me.TypeLabel.Text = "Deliverynote"
        '
        'TypeComboBox
        '
        Me.TypeComboBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"", "Trip"})
        Me.TypeComboBox.Location = New System.Drawing.Point(489, 5)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(170, 21)
        Me.TypeComboBox.TabIndex = 2
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescriptionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DescriptionTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(863, 5)
        Me.DescriptionTextBox.MaxLength = 250
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(250, 21)
        Me.DescriptionTextBox.TabIndex = 4
        '
        'HistoryDatePicker
        '
        Me.HistoryDatePicker.CustomFormat = "dd-MMM-yy"
        Me.HistoryDatePicker.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HistoryDatePicker.Location = New System.Drawing.Point(44, 5)
        Me.HistoryDatePicker.Name = "HistoryDatePicker"
        Me.HistoryDatePicker.Size = New System.Drawing.Size(92, 21)
        Me.HistoryDatePicker.TabIndex = 0
        '
        'HistoryKindComboBox
        '
        Me.HistoryKindComboBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryKindComboBox.FormattingEnabled = True
        Me.HistoryKindComboBox.Items.AddRange(New Object() {"<Select Fleet/Trip Type >", "Trip"})
        Me.HistoryKindComboBox.Location = New System.Drawing.Point(231, 5)
        Me.HistoryKindComboBox.Name = "HistoryKindComboBox"
        Me.HistoryKindComboBox.Size = New System.Drawing.Size(180, 21)
        Me.HistoryKindComboBox.TabIndex = 1
        '
        'RemarksTextBox
        '
        Me.RemarksTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RemarksTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksTextBox.Location = New System.Drawing.Point(724, 5)
        Me.RemarksTextBox.MaxLength = 7
        Me.RemarksTextBox.Name = "RemarksTextBox"
        Me.RemarksTextBox.Size = New System.Drawing.Size(70, 21)
        Me.RemarksTextBox.TabIndex = 3
        Me.RemarksTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RemarksLabel
        '
        Me.RemarksLabel.AutoSize = True
        Me.RemarksLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksLabel.ForeColor = System.Drawing.Color.Black
        Me.RemarksLabel.Location = New System.Drawing.Point(143, 8)
        Me.RemarksLabel.Name = "RemarksLabel"
        Me.RemarksLabel.Size = New System.Drawing.Size(85, 15)
        Me.RemarksLabel.TabIndex = 187
        Me.RemarksLabel.Text = "Fleet/Trip Type"
        '
        'DeliveryDatePicker
        '
        Me.DeliveryDatePicker.Checked = False
        Me.DeliveryDatePicker.CustomFormat = "dd-MMM-yy"
        Me.DeliveryDatePicker.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeliveryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DeliveryDatePicker.Location = New System.Drawing.Point(240, 50)
        Me.DeliveryDatePicker.Name = "DeliveryDatePicker"
        Me.DeliveryDatePicker.Size = New System.Drawing.Size(100, 26)
        Me.DeliveryDatePicker.TabIndex = 3
        '
        'ActiveCheckBox
        '
        Me.ActiveCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActiveCheckBox.AutoSize = True
        Me.ActiveCheckBox.Checked = True
        Me.ActiveCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ActiveCheckBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveCheckBox.Location = New System.Drawing.Point(939, 381)
        Me.ActiveCheckBox.Name = "ActiveCheckBox"
        Me.ActiveCheckBox.Size = New System.Drawing.Size(86, 22)
        Me.ActiveCheckBox.TabIndex = 16
        Me.ActiveCheckBox.Text = "Repeat Last"
        Me.ActiveCheckBox.UseVisualStyleBackColor = True
        Me.ActiveCheckBox.Visible = False
        '
        'ConfirmButton
        '
        Me.ConfirmButton.BackColor = System.Drawing.SystemColors.Control
        Me.ConfirmButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmButton.Location = New System.Drawing.Point(979, 48)
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.Size = New System.Drawing.Size(122, 30)
        Me.ConfirmButton.TabIndex = 8
        Me.ConfirmButton.Text = "Confirm"
        Me.ConfirmButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ConfirmButton.UseVisualStyleBackColor = False
        '
        'ItemLookUp
        '
        Me.ItemLookUp.EnterMoveNextControl = True
        Me.ItemLookUp.Location = New System.Drawing.Point(64, 18)
        Me.ItemLookUp.Name = "ItemLookUp"
        Me.ItemLookUp.Properties.Appearance.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemLookUp.Properties.Appearance.Options.UseFont = True
        Me.ItemLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial Narrow", 12.0!)
        Me.ItemLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.ItemLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ItemLookUp.Properties.LookAndFeel.SkinName = "Caramel"
        Me.ItemLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ItemLookUp.Properties.NullText = ""
        Me.ItemLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.ItemLookUp.Size = New System.Drawing.Size(75, 26)
        Me.ItemLookUp.TabIndex = 0
        Me.ItemLookUp.Tag = ""
        '
        'BalanceLabel
        '
        Me.BalanceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BalanceLabel.AutoSize = True
        Me.BalanceLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.BalanceLabel.Location = New System.Drawing.Point(1049, 380)
        Me.BalanceLabel.Name = "BalanceLabel"
        Me.BalanceLabel.Size = New System.Drawing.Size(56, 18)
        Me.BalanceLabel.TabIndex = 814
        Me.BalanceLabel.Text = ""
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BalanceTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.BalanceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BalanceTextBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceTextBox.Location = New System.Drawing.Point(1111, 376)
        Me.BalanceTextBox.MaxLength = 10
        Me.BalanceTextBox.Name = "BalanceTextBox"
        Me.BalanceTextBox.Size = New System.Drawing.Size(80, 26)
        Me.BalanceTextBox.TabIndex = 18
        Me.BalanceTextBox.TabStop = False
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChargesRemarkLabel
        '
        Me.ChargesRemarkLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChargesRemarkLabel.AutoSize = True
        Me.ChargesRemarkLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChargesRemarkLabel.Location = New System.Drawing.Point(798, 326)
        Me.ChargesRemarkLabel.Name = "ChargesRemarkLabel"
        Me.ChargesRemarkLabel.Size = New System.Drawing.Size(58, 18)
        Me.ChargesRemarkLabel.TabIndex = 812
        Me.ChargesRemarkLabel.Text = "Remark"
        '
        'SeparatorLabel
        '
        Me.SeparatorLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeparatorLabel.AutoSize = True
        Me.SeparatorLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeparatorLabel.Location = New System.Drawing.Point(757, 326)
        Me.SeparatorLabel.Name = "SeparatorLabel"
        Me.SeparatorLabel.Size = New System.Drawing.Size(19, 18)
        Me.SeparatorLabel.TabIndex = 811
        Me.SeparatorLabel.Text = ""
        '
        'BodyNoLabel
        '
        Me.BodyNoLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BodyNoLabel.AutoSize = True
        Me.BodyNoLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BodyNoLabel.Location = New System.Drawing.Point(702, 326)
        Me.BodyNoLabel.Name = "BodyNoLabel"
        Me.BodyNoLabel.Size = New System.Drawing.Size(55, 18)
        Me.BodyNoLabel.TabIndex = 810
        Me.BodyNoLabel.Text = "Body No"
        '
        'DetailsTextBox5
        '
        Me.DetailsTextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsTextBox5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox5.Location = New System.Drawing.Point(705, 379)
        Me.DetailsTextBox5.MaxLength = 5
        Me.DetailsTextBox5.Name = "DetailsTextBox5"
        Me.DetailsTextBox5.Size = New System.Drawing.Size(35, 26)
        Me.DetailsTextBox5.TabIndex = 13
        Me.DetailsTextBox5.TabStop = False
        Me.DetailsTextBox5.Tag = ""
        Me.DetailsTextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PiecesTextBox
        '
        Me.PiecesTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PiecesTextBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PiecesTextBox.Location = New System.Drawing.Point(705, 348)
        Me.PiecesTextBox.MaxLength = 5
        Me.PiecesTextBox.Name = "PiecesTextBox"
        Me.PiecesTextBox.Size = New System.Drawing.Size(35, 26)
        Me.PiecesTextBox.TabIndex = 10
        Me.PiecesTextBox.TabStop = False
        Me.PiecesTextBox.Tag = ""
        Me.PiecesTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DiscountTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DiscountTextBox.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(785, 379)
        Me.DiscountTextBox.MaxLength = 12
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.Size = New System.Drawing.Size(65, 26)
        Me.DiscountTextBox.TabIndex = 15
        Me.DiscountTextBox.Tag = ""
        Me.DiscountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailsLabel2
        '
        Me.DetailsLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsLabel2.AutoSize = True
        Me.DetailsLabel2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsLabel2.Location = New System.Drawing.Point(663, 383)
        Me.DetailsLabel2.Name = "DetailsLabel2"
        Me.DetailsLabel2.Size = New System.Drawing.Size(33, 18)
        Me.DetailsLabel2.TabIndex = 807
        Me.DetailsLabel2.Text = "Driver"
        '
        'ContactTextBox
        '
        Me.ContactTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContactTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactTextBox.Location = New System.Drawing.Point(745, 379)
        Me.ContactTextBox.MaxLength = 5
        Me.ContactTextBox.Name = "ContactTextBox"
        Me.ContactTextBox.Size = New System.Drawing.Size(35, 26)
        Me.ContactTextBox.TabIndex = 14
        Me.ContactTextBox.TabStop = False
        Me.ContactTextBox.Tag = ""
        Me.ContactTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FeeTextBox
        '
        Me.FeeTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FeeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FeeTextBox.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FeeTextBox.Location = New System.Drawing.Point(785, 348)
        Me.FeeTextBox.MaxLength = 12
        Me.FeeTextBox.Name = "FeeTextBox"
        Me.FeeTextBox.Size = New System.Drawing.Size(65, 26)
        Me.FeeTextBox.TabIndex = 12
        Me.FeeTextBox.Tag = ""
        Me.FeeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RateLabel
        '
        Me.RateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RateLabel.AutoSize = True
        Me.RateLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateLabel.Location = New System.Drawing.Point(605, 352)
        Me.RateLabel.Name = "RateLabel"
        Me.RateLabel.Size = New System.Drawing.Size(94, 18)
        Me.RateLabel.TabIndex = 804
        Me.RateLabel.Text = "Amt.for.Tonne"
        '
        'DiscountPercentTextBox
        '
        Me.DiscountPercentTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DiscountPercentTextBox.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountPercentTextBox.Location = New System.Drawing.Point(745, 348)
        Me.DiscountPercentTextBox.MaxLength = 5
        Me.DiscountPercentTextBox.Name = "DiscountPercentTextBox"
        Me.DiscountPercentTextBox.Size = New System.Drawing.Size(35, 26)
        Me.DiscountPercentTextBox.TabIndex = 11
        Me.DiscountPercentTextBox.TabStop = False
        Me.DiscountPercentTextBox.Tag = ""
        Me.DiscountPercentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ItemLabel
        '
        Me.ItemLabel.AutoSize = True
        Me.ItemLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemLabel.ForeColor = System.Drawing.Color.Black
        Me.ItemLabel.Location = New System.Drawing.Point(6, 22)
        Me.ItemLabel.Name = "ItemLabel"
        Me.ItemLabel.Size = New System.Drawing.Size(49, 18)
        Me.ItemLabel.TabIndex = 801
        Me.ItemLabel.Text = ""
        '
        'DetailsSaveButton
        '
        Me.DetailsSaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.DetailsSaveButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsSaveButton.Location = New System.Drawing.Point(1106, 48)
        Me.DetailsSaveButton.Name = "DetailsSaveButton"
        Me.DetailsSaveButton.Size = New System.Drawing.Size(85, 30)
        Me.DetailsSaveButton.TabIndex = 9
        Me.DetailsSaveButton.Text = ""
        Me.DetailsSaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DetailsSaveButton.UseVisualStyleBackColor = False
        '
        'DetailsLookUp
        '
        Me.DetailsLookUp.Enabled = False
        Me.DetailsLookUp.EnterMoveNextControl = True
        Me.DetailsLookUp.Location = New System.Drawing.Point(421, 19)
        Me.DetailsLookUp.Name = "DetailsLookUp"
        Me.DetailsLookUp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsLookUp.Properties.Appearance.Options.UseFont = True
        Me.DetailsLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.DetailsLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.DetailsLookUp.Properties.AppearanceDropDownHeader.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsLookUp.Properties.AppearanceDropDownHeader.Options.UseFont = True
        Me.DetailsLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DetailsLookUp.Properties.LookAndFeel.SkinName = "Caramel"
        Me.DetailsLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DetailsLookUp.Properties.NullText = ""
        Me.DetailsLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.DetailsLookUp.Properties.PopupWidth = 1000
        Me.DetailsLookUp.Size = New System.Drawing.Size(217, 26)
        Me.DetailsLookUp.TabIndex = 4
        Me.DetailsLookUp.TabStop = False
        Me.DetailsLookUp.Tag = ""
        '
        'DetailsGridControl
        '
        Me.DetailsGridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGridControl.ContextMenuStrip = Me.DetailsGridMenu
        Me.DetailsGridControl.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode1.RelationName = ""
        Me.DetailsGridControl.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.DetailsGridControl.Location = New System.Drawing.Point(9, 82)
        Me.DetailsGridControl.LookAndFeel.SkinName = "Money Twins"
        Me.DetailsGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DetailsGridControl.MainView = Me.DetailsGridView
        Me.DetailsGridControl.Name = "DetailsGridControl"
        Me.DetailsGridControl.Size = New System.Drawing.Size(1182, 239)
        Me.DetailsGridControl.TabIndex = 19
        Me.DetailsGridControl.TabStop = False
        Me.DetailsGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailsGridView})
        '
        'DetailsGridMenu
        '
        Me.DetailsGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SortMenuItem, Me.FilterMenuItem, Me.GroupMenuItem, Me.RefreshMenuItem})
        Me.DetailsGridMenu.Name = "ContextMenuStrip1"
        Me.DetailsGridMenu.Size = New System.Drawing.Size(152, 92)
        '
        'SortMenuItem
        '
        Me.SortMenuItem.Name = "SortMenuItem"
        Me.SortMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SortMenuItem.Text = "Create New Unit"
        '
        'FilterMenuItem
        '
        Me.FilterMenuItem.Name = "FilterMenuItem"
        Me.FilterMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.FilterMenuItem.Text = "Create New Head"
        '
        'GroupMenuItem
        '
        Me.GroupMenuItem.Name = "GroupMenuItem"
        Me.GroupMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.GroupMenuItem.Text = "Create New Trailor"
        '
        'RefreshMenuItem
        '
        Me.RefreshMenuItem.Name = "RefreshMenuItem"
        Me.RefreshMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RefreshMenuItem.Text = "Refresh"
        '
        'DetailsGridView
        '
        Me.DetailsGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me.DetailsGridView.Appearance.FocusedCell.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.DetailsGridView.Appearance.FocusedCell.Options.UseFont = True
        Me.DetailsGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DetailsGridView.Appearance.FocusedRow.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.DetailsGridView.Appearance.FocusedRow.Options.UseFont = True
        Me.DetailsGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.DetailsGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.DetailsGridView.Appearance.HorzLine.Font = New System.Drawing.Font("Segoe Script", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGridView.Appearance.HorzLine.Options.UseFont = True
        Me.DetailsGridView.Appearance.Row.Font = New System.Drawing.Font("Modern No. 20", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGridView.Appearance.Row.Options.UseFont = True
        Me.DetailsGridView.AppearancePrint.EvenRow.Options.UseFont = True
        Me.DetailsGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.DetailsColumn01, Me.DetailsColumn02, Me.ExpiryColumn, Me.DetailsColumn03, Me.DetailsColumn04, Me.DetailsColumn37, Me.DetailsColumn05, Me.DetailsColumn06, Me.DetailsColumn07, Me.DetailsColumn08, Me.DetailsColumn09, Me.DetailsColumn10, Me.DetailsColumn11, Me.DetailsColumn12, Me.DetailsColumn13, Me.DetailsColumn14, Me.DetailsColumn15, Me.DetailsColumn16, Me.DetailsColumn17, Me.DetailsColumn18, Me.DetailsColumn19, Me.DetailsColumn20, Me.DetailsColumn21, Me.DetailsColumn30, Me.DetailsColumn22, Me.DetailsColumn23, Me.DetailsColumn24, Me.DetailsColumn25, Me.DetailsColumn26, Me.DetailsColumn27, Me.DetailsColumn28, Me.DetailsColumn29, Me.DetailsColumn31, Me.DetailsColumn32, Me.DetailsColumn33, Me.DetailsColumn34, Me.DetailsColumn35, Me.DetailsColumn36, Me.DetailsColumn38, Me.DetailsColumn39, Me.DetailsColumn40, Me.PhoneColumn})
        Me.DetailsGridView.GridControl = Me.DetailsGridControl
        Me.DetailsGridView.IndicatorWidth = 30
        Me.DetailsGridView.Name = "DetailsGridView"
        Me.DetailsGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.DetailsGridView.OptionsBehavior.Editable = False
        Me.DetailsGridView.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.DetailsGridView.OptionsBehavior.ReadOnly = True
        Me.DetailsGridView.OptionsCustomization.AllowSort = False
        Me.DetailsGridView.OptionsPrint.EnableAppearanceEvenRow = True
        Me.DetailsGridView.OptionsView.ColumnAutoWidth = False
        Me.DetailsGridView.OptionsView.ShowFooter = True
        Me.DetailsGridView.OptionsView.ShowGroupPanel = False
        '
        'DetailsColumn01
        '
        Me.DetailsColumn01.Caption = "DeliveryNo"
        Me.DetailsColumn01.FieldName = "DeliveryNo"
        Me.DetailsColumn01.Name = "DetailsColumn01"
        '
        'DetailsColumn02
        '
        Me.DetailsColumn02.Caption = "Name"
        Me.DetailsColumn02.FieldName = "Name"
        Me.DetailsColumn02.Name = "DetailsColumn02"
        '
        'ExpiryColumn
        '
        Me.ExpiryColumn.Caption = "Usage"
        Me.ExpiryColumn.FieldName = "Usage"
        Me.ExpiryColumn.Name = "ExpiryColumn"
        Me.ExpiryColumn.Width = 56
        '
        'DetailsColumn03
        '
        Me.DetailsColumn03.Caption = "Upload service fees"
        Me.DetailsColumn03.FieldName = "Description"
        Me.DetailsColumn03.Name = "DetailsColumn03"
        Me.DetailsColumn03.Visible = True
        Me.DetailsColumn03.VisibleIndex = 23
        '
        'DetailsColumn04
        '
        Me.DetailsColumn04.Caption = "DeliveryDate"
        Me.DetailsColumn04.FieldName = "DeliveryDate"
        Me.DetailsColumn04.Name = "DetailsColumn04"
        Me.DetailsColumn04.Visible = True
        Me.DetailsColumn04.VisibleIndex = 0
        Me.DetailsColumn04.Width = 85
        '
        'DetailsColumn37
        '
        Me.DetailsColumn37.Caption = "Cust_name"
        Me.DetailsColumn37.FieldName = "Cust_name"
        Me.DetailsColumn37.Name = "DetailsColumn37"
        Me.DetailsColumn37.Visible = True
        Me.DetailsColumn37.VisibleIndex = 3
        '
        'DetailsColumn05
        '
        Me.DetailsColumn05.Caption = "NumberPlate"
        Me.DetailsColumn05.FieldName = "NumberPlate"
        Me.DetailsColumn05.Name = "DetailsColumn05"
        Me.DetailsColumn05.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.DetailsColumn05.Visible = True
        Me.DetailsColumn05.VisibleIndex = 1
        Me.DetailsColumn05.Width = 163
        '
        'DetailsColumn06
        '
        Me.DetailsColumn06.Caption = "TripNo"
        Me.DetailsColumn06.FieldName = "TripNo"
        Me.DetailsColumn06.Name = "DetailsColumn06"
        Me.DetailsColumn06.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TripNo", "{0:#,#0}")})
        Me.DetailsColumn06.Visible = True
        Me.DetailsColumn06.VisibleIndex = 2
        Me.DetailsColumn06.Width = 49
        '
        'DetailsColumn07
        '
        Me.DetailsColumn07.Caption = "Count"
        Me.DetailsColumn07.FieldName = "Counting"
        Me.DetailsColumn07.Name = "DetailsColumn07"
        Me.DetailsColumn07.OptionsColumn.AllowEdit = False
        Me.DetailsColumn07.OptionsColumn.AllowFocus = False
        Me.DetailsColumn07.OptionsColumn.ReadOnly = True
        Me.DetailsColumn07.Width = 50
        '
        'DetailsColumn08
        '
        Me.DetailsColumn08.Caption = "Tonnage"
        Me.DetailsColumn08.FieldName = "Tonnage"
        Me.DetailsColumn08.Name = "DetailsColumn08"
        Me.DetailsColumn08.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Tonnage", "{0:#,#0.00}")})
        Me.DetailsColumn08.Visible = True
        Me.DetailsColumn08.VisibleIndex = 4
        Me.DetailsColumn08.Width = 58
        '
        'DetailsColumn09
        '
        Me.DetailsColumn09.Caption = "Engine Capacity"
        Me.DetailsColumn09.FieldName = "EnginCapacity"
        Me.DetailsColumn09.Name = "DetailsColumn09"
        Me.DetailsColumn09.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "EnginCapacity", "{0:#,#0}")})
        Me.DetailsColumn09.Width = 60
        '
        'DetailsColumn10
        '
        Me.DetailsColumn10.Caption = "Engine No"
        Me.DetailsColumn10.FieldName = "EngineNo"
        Me.DetailsColumn10.Name = "DetailsColumn10"
        Me.DetailsColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "EngineNo", "Tot:")})
        Me.DetailsColumn10.Width = 84
        '
        'DetailsColumn11
        '
        Me.DetailsColumn11.Caption = "Type"
        Me.DetailsColumn11.FieldName = "Type"
        Me.DetailsColumn11.Name = "DetailsColumn11"
        Me.DetailsColumn11.Visible = True
        Me.DetailsColumn11.VisibleIndex = 5
        Me.DetailsColumn11.Width = 58
        '
        'DetailsColumn12
        '
        Me.DetailsColumn12.Caption = "Year"
        Me.DetailsColumn12.FieldName = "Year"
        Me.DetailsColumn12.Name = "DetailsColumn12"
        Me.DetailsColumn12.OptionsColumn.AllowEdit = False
        Me.DetailsColumn12.OptionsColumn.ReadOnly = True
        Me.DetailsColumn12.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year", "Avg = {0:#,#0}")})
        Me.DetailsColumn12.Visible = True
        Me.DetailsColumn12.VisibleIndex = 6
        '
        'DetailsColumn13
        '
        Me.DetailsColumn13.Caption = "Tonnage Capacity"
        Me.DetailsColumn13.FieldName = "TonneCap"
        Me.DetailsColumn13.Name = "DetailsColumn13"
        Me.DetailsColumn13.Visible = True
        Me.DetailsColumn13.VisibleIndex = 7
        Me.DetailsColumn13.Width = 68
        '
        'DetailsColumn14
        '
        Me.DetailsColumn14.Caption = "Comment"
        Me.DetailsColumn14.FieldName = "Comment"
        Me.DetailsColumn14.Name = "DetailsColumn14"
        Me.DetailsColumn14.Visible = True
        Me.DetailsColumn14.VisibleIndex = 8
        Me.DetailsColumn14.Width = 85
        '
        'DetailsColumn15
        '
        Me.DetailsColumn15.Caption = "Chechis No"
        Me.DetailsColumn15.FieldName = "ChechisNo"
        Me.DetailsColumn15.Name = "DetailsColumn15"
        Me.DetailsColumn15.Visible = True
        Me.DetailsColumn15.VisibleIndex = 9
        Me.DetailsColumn15.Width = 72
        '
        'DetailsColumn16
        '
        Me.DetailsColumn16.Caption = "Status"
        Me.DetailsColumn16.FieldName = "Status"
        Me.DetailsColumn16.Name = "DetailsColumn16"
        Me.DetailsColumn16.Visible = True
        Me.DetailsColumn16.VisibleIndex = 10
        Me.DetailsColumn16.Width = 100
        '
        'DetailsColumn17
        '
        Me.DetailsColumn17.Caption = "Current Mileage"
        Me.DetailsColumn17.FieldName = "CurrentMileage"
        Me.DetailsColumn17.Name = "DetailsColumn17"
        Me.DetailsColumn17.Visible = True
        Me.DetailsColumn17.VisibleIndex = 11
        '
        'DetailsColumn18
        '
        Me.DetailsColumn18.Caption = "Customer"
        Me.DetailsColumn18.FieldName = "Customer"
        Me.DetailsColumn18.Name = "DetailsColumn18"
        Me.DetailsColumn18.Visible = True
        Me.DetailsColumn18.VisibleIndex = 12
        Me.DetailsColumn18.Width = 70
        '
        'DetailsColumn19
        '
        Me.DetailsColumn19.Caption = "InsurerName"
        Me.DetailsColumn19.FieldName = "InsurerName"
        Me.DetailsColumn19.Name = "DetailsColumn19"
        Me.DetailsColumn19.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "InsurerName", "{0}")})
        Me.DetailsColumn19.Visible = True
        Me.DetailsColumn19.VisibleIndex = 13
        Me.DetailsColumn19.Width = 100
        '
        'DetailsColumn20
        '
        Me.DetailsColumn20.Caption = "Policy No"
        Me.DetailsColumn20.FieldName = "PolicyNo"
        Me.DetailsColumn20.Name = "DetailsColumn20"
        Me.DetailsColumn20.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PolicyNo", "Tot:")})
        Me.DetailsColumn20.Visible = True
        Me.DetailsColumn20.VisibleIndex = 14
        '
        'DetailsColumn21
        '
        Me.DetailsColumn21.Caption = "Exp.Date"
        Me.DetailsColumn21.FieldName = "ExpDate"
        Me.DetailsColumn21.Name = "DetailsColumn21"
        Me.DetailsColumn21.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "ExpDate", "Tot:")})
        '
        'DetailsColumn30
        '
        Me.DetailsColumn30.Caption = "FuelCard"
        Me.DetailsColumn30.FieldName = "FuelCard"
        Me.DetailsColumn30.Name = "DetailsColumn30"
        Me.DetailsColumn30.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "FuelCard", "{0:#,#0}")})
        Me.DetailsColumn30.Visible = True
        Me.DetailsColumn30.VisibleIndex = 18
        '
        'DetailsColumn22
        '
        Me.DetailsColumn22.Caption = "RoadworthyStatus"
        Me.DetailsColumn22.FieldName = "RoadworthyStatus"
        Me.DetailsColumn22.Name = "DetailsColumn22"
        '
        'DetailsColumn23
        '
        Me.DetailsColumn23.Caption = "NextInspDate"
        Me.DetailsColumn23.FieldName = "NextInspDate"
        Me.DetailsColumn23.Name = "DetailsColumn23"
        Me.DetailsColumn23.Visible = True
        Me.DetailsColumn23.VisibleIndex = 15
        '
        'DetailsColumn24
        '
        Me.DetailsColumn24.Caption = "CurrentLocation"
        Me.DetailsColumn24.FieldName = "CurrentLocation"
        Me.DetailsColumn24.Name = "DetailsColumn24"
        Me.DetailsColumn24.Visible = True
        Me.DetailsColumn24.VisibleIndex = 16
        '
        'DetailsColumn25
        '
        Me.DetailsColumn25.Caption = "Reagion"
        Me.DetailsColumn25.FieldName = "Reagion"
        Me.DetailsColumn25.Name = "DetailsColumn25"
        Me.DetailsColumn25.Visible = True
        Me.DetailsColumn25.VisibleIndex = 17
        '
        'DetailsColumn26
        '
        Me.DetailsColumn26.Caption = "CapacityUnit"
        Me.DetailsColumn26.FieldName = "CapacityUnit"
        Me.DetailsColumn26.Name = "DetailsColumn26"
        Me.DetailsColumn26.Visible = True
        Me.DetailsColumn26.VisibleIndex = 19
        '
        'DetailsColumn27
        '
        Me.DetailsColumn27.Caption = "LoadingMileage"
        Me.DetailsColumn27.FieldName = "LoadingMileage"
        Me.DetailsColumn27.Name = "DetailsColumn27"
        Me.DetailsColumn27.Visible = True
        Me.DetailsColumn27.VisibleIndex = 20
        '
        'DetailsColumn28
        '
        Me.DetailsColumn28.Caption = "UnloadingMileage"
        Me.DetailsColumn28.FieldName = "UnloadingMileage"
        Me.DetailsColumn28.Name = "DetailsColumn28"
        Me.DetailsColumn28.Visible = True
        Me.DetailsColumn28.VisibleIndex = 21
        '
        'DetailsColumn29
        '
        Me.DetailsColumn29.Caption = "UG"
        Me.DetailsColumn29.FieldName = "LicNo"
        Me.DetailsColumn29.Name = "DetailsColumn29"
        Me.DetailsColumn29.Visible = True
        Me.DetailsColumn29.VisibleIndex = 22
        '
        'DetailsColumn31
        '
        Me.DetailsColumn31.Caption = ""
        Me.DetailsColumn31.FieldName = ""
        Me.DetailsColumn31.Name = "DetailsColumn31"
        Me.DetailsColumn31.Visible = True
        Me.DetailsColumn31.VisibleIndex = 24
        '
        'DetailsColumn32
        '
        Me.DetailsColumn32.Caption = ""
        Me.DetailsColumn32.FieldName = ""
        Me.DetailsColumn32.Name = "DetailsColumn32"
        Me.DetailsColumn32.Visible = True
        Me.DetailsColumn32.VisibleIndex = 25
        '
        'DetailsColumn33
        '
        Me.DetailsColumn33.Caption = ""
        Me.DetailsColumn33.FieldName = ""
        Me.DetailsColumn33.Name = "DetailsColumn33"
        Me.DetailsColumn33.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "Avg = {0:#,#0}")})
        Me.DetailsColumn33.Visible = True
        Me.DetailsColumn33.VisibleIndex = 26
        '
        'DetailsColumn34
        '
        Me.DetailsColumn34.Caption = ""
        Me.DetailsColumn34.FieldName = ""
        Me.DetailsColumn34.Name = "DetailsColumn34"
        Me.DetailsColumn34.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:#,#0}")})
        Me.DetailsColumn34.Visible = True
        Me.DetailsColumn34.VisibleIndex = 27
        '
        'DetailsColumn35
        '
        Me.DetailsColumn35.Caption = ""
        Me.DetailsColumn35.FieldName = ""
        Me.DetailsColumn35.Name = "DetailsColumn35"
        Me.DetailsColumn35.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "Tot:")})
        Me.DetailsColumn35.Visible = True
        Me.DetailsColumn35.VisibleIndex = 28
        '
        'DetailsColumn36
        '
        Me.DetailsColumn36.Caption = ""
        Me.DetailsColumn36.FieldName = ""
        Me.DetailsColumn36.Name = "DetailsColumn36"
        Me.DetailsColumn36.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "Tot:")})
        Me.DetailsColumn36.Visible = True
        Me.DetailsColumn36.VisibleIndex = 29
        '
        'DetailsColumn38
        '
        Me.DetailsColumn38.Caption = ""
        Me.DetailsColumn38.FieldName = ""
        Me.DetailsColumn38.Name = "DetailsColumn38"
        Me.DetailsColumn38.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "Tot:")})
        Me.DetailsColumn38.Visible = True
        Me.DetailsColumn38.VisibleIndex = 30
        '
        'DetailsColumn39
        '
        Me.DetailsColumn39.Caption = ""
        Me.DetailsColumn39.FieldName = ""
        Me.DetailsColumn39.Name = "DetailsColumn39"
        Me.DetailsColumn39.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:#,#0.00}")})
        Me.DetailsColumn39.Visible = True
        Me.DetailsColumn39.VisibleIndex = 31
        '
        'DetailsColumn40
        '
        Me.DetailsColumn40.Caption = ""
        Me.DetailsColumn40.FieldName = ""
        Me.DetailsColumn40.Name = "DetailsColumn40"
        Me.DetailsColumn40.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "Tot:")})
        Me.DetailsColumn40.Visible = True
        Me.DetailsColumn40.VisibleIndex = 32
        '
        'PhoneColumn
        '
        Me.PhoneColumn.Caption = "Last Milage"
        Me.PhoneColumn.FieldName = "LastMilage"
        Me.PhoneColumn.Name = "PhoneColumn"
        '
        'BranchLabel
        '
        Me.BranchLabel.AutoSize = True
        Me.BranchLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BranchLabel.ForeColor = System.Drawing.Color.Black
        Me.BranchLabel.Location = New System.Drawing.Point(652, 22)
        Me.BranchLabel.Name = "BranchLabel"
        Me.BranchLabel.Size = New System.Drawing.Size(74, 18)
        Me.BranchLabel.TabIndex = 788
        Me.BranchLabel.Text = "Trip/Supp."
        '
        'PaidLabel
        '
        Me.PaidLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaidLabel.AutoSize = True
        Me.PaidLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaidLabel.ForeColor = System.Drawing.Color.Black
        Me.PaidLabel.Location = New System.Drawing.Point(873, 349)
        Me.PaidLabel.Name = "PaidLabel"
        Me.PaidLabel.Size = New System.Drawing.Size(59, 18)
        Me.PaidLabel.TabIndex = 787
        Me.PaidLabel.Text = "Amt.Paid"
        '
        'SupplierLabel
        '
        Me.SupplierLabel.AutoSize = True
        Me.SupplierLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierLabel.ForeColor = System.Drawing.Color.Black
        Me.SupplierLabel.Location = New System.Drawing.Point(976, 23)
        Me.SupplierLabel.Name = "SupplierLabel"
        Me.SupplierLabel.Size = New System.Drawing.Size(46, 18)
        Me.SupplierLabel.TabIndex = 786
        Me.SupplierLabel.Text = "Agent"
        '
        'CategoryLookUp
        '
        Me.CategoryLookUp.Enabled = False
        Me.CategoryLookUp.EnterMoveNextControl = True
        Me.CategoryLookUp.Location = New System.Drawing.Point(733, 19)
        Me.CategoryLookUp.Name = "CategoryLookUp"
        Me.CategoryLookUp.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLookUp.Properties.Appearance.Options.UseFont = True
        Me.CategoryLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial Narrow", 12.0!)
        Me.CategoryLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CategoryLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryLookUp.Properties.LookAndFeel.SkinName = "Valentine"
        Me.CategoryLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CategoryLookUp.Properties.NullText = ""
        Me.CategoryLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CategoryLookUp.Size = New System.Drawing.Size(234, 26)
        Me.CategoryLookUp.TabIndex = 6
        '
        'SupplierLookUp
        '
        Me.SupplierLookUp.EnterMoveNextControl = True
        Me.SupplierLookUp.Location = New System.Drawing.Point(1026, 19)
        Me.SupplierLookUp.Name = "SupplierLookUp"
        Me.SupplierLookUp.Properties.Appearance.Font = New System.Drawing.Font("Segoe Script", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierLookUp.Properties.Appearance.Options.UseFont = True
        Me.SupplierLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe Script", 12.0!)
        Me.SupplierLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.SupplierLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F2))})
        Me.SupplierLookUp.Properties.LookAndFeel.SkinName = "Caramel"
        Me.SupplierLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SupplierLookUp.Properties.NullText = ""
        Me.SupplierLookUp.Size = New System.Drawing.Size(165, 26)
        Me.SupplierLookUp.TabIndex = 7
        '
        'CustomerLookUp
        '
        Me.CustomerLookUp.EnterMoveNextControl = True
        Me.CustomerLookUp.Location = New System.Drawing.Point(421, 50)
        Me.CustomerLookUp.Name = "CustomerLookUp"
        Me.CustomerLookUp.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerLookUp.Properties.Appearance.Options.UseFont = True
        Me.CustomerLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.CustomerLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.CustomerLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F2))})
        Me.CustomerLookUp.Properties.LookAndFeel.SkinName = "Pumpkin"
        Me.CustomerLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CustomerLookUp.Properties.NullText = ""
        Me.CustomerLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.CustomerLookUp.Size = New System.Drawing.Size(217, 26)
        Me.CustomerLookUp.TabIndex = 5
        '
        'DetailGrid
        '
        Me.DetailGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGrid.ContextMenuStrip = Me.DetailGridMenu
        GridLevelNode2.RelationName = ""
        Me.DetailGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.DetailGrid.Location = New System.Drawing.Point(7, 422)
        Me.DetailGrid.LookAndFeel.SkinName = "Pumpkin"
        Me.DetailGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DetailGrid.MainView = Me.DetailGridView
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.Size = New System.Drawing.Size(1196, 79)
        Me.DetailGrid.TabIndex = 15
        Me.DetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailGridView})
        '
        'DetailGridView
        '
        Me.DetailGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.DetailGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.DetailGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe Script", 11.25!)
        Me.DetailGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.DetailGridView.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.DetailGridView.Appearance.Row.Options.UseFont = True
        Me.DetailGridView.GridControl = Me.DetailGrid
        Me.DetailGridView.Name = "DetailGridView"
        Me.DetailGridView.OptionsBehavior.Editable = False
        Me.DetailGridView.OptionsBehavior.ReadOnly = True
        Me.DetailGridView.OptionsView.ShowAutoFilterRow = True
        Me.DetailGridView.OptionsView.ShowFooter = True
        Me.DetailGridView.OptionsView.ShowGroupPanel = False
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        Me.CategoryLabel.Location = New System.Drawing.Point(421, 458)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(27, 13)
        Me.CategoryLabel.TabIndex = 784
        Me.CategoryLabel.Text = "Rate"
        Me.CategoryLabel.Visible = False
        '
        'CurrencyLookUp
        '
        Me.CurrencyLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CurrencyLookUp.EnterMoveNextControl = True
        Me.CurrencyLookUp.Location = New System.Drawing.Point(653, 448)
        Me.CurrencyLookUp.Name = "CurrencyLookUp"
        Me.CurrencyLookUp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrencyLookUp.Properties.Appearance.Options.UseFont = True
        Me.CurrencyLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial Narrow", 12.0!)
        Me.CurrencyLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CurrencyLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CurrencyLookUp.Properties.LookAndFeel.SkinName = "Caramel"
        Me.CurrencyLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CurrencyLookUp.Properties.NullText = ""
        Me.CurrencyLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.CurrencyLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CurrencyLookUp.Size = New System.Drawing.Size(62, 22)
        Me.CurrencyLookUp.TabIndex = 794
        Me.CurrencyLookUp.Tag = ""
        Me.CurrencyLookUp.Visible = False
        '
        'WarehouseLookUp
        '
        Me.WarehouseLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WarehouseLookUp.EnterMoveNextControl = True
        Me.WarehouseLookUp.Location = New System.Drawing.Point(744, 448)
        Me.WarehouseLookUp.Name = "WarehouseLookUp"
        Me.WarehouseLookUp.Properties.Appearance.Font = New System.Drawing.Font("Segoe Script", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WarehouseLookUp.Properties.Appearance.Options.UseFont = True
        Me.WarehouseLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial Narrow", 12.0!)
        Me.WarehouseLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.WarehouseLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.WarehouseLookUp.Properties.LookAndFeel.SkinName = "Pumpkin"
        Me.WarehouseLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.WarehouseLookUp.Properties.NullText = ""
        Me.WarehouseLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.WarehouseLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.WarehouseLookUp.Size = New System.Drawing.Size(62, 22)
        Me.WarehouseLookUp.TabIndex = 795
        Me.WarehouseLookUp.Tag = ""
        Me.WarehouseLookUp.Visible = False
        '
        'WarehouseLabel
        '
        Me.WarehouseLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WarehouseLabel.AutoSize = True
        Me.WarehouseLabel.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WarehouseLabel.ForeColor = System.Drawing.Color.Black
        Me.WarehouseLabel.Location = New System.Drawing.Point(721, 452)
        Me.WarehouseLabel.Name = "WarehouseLabel"
        Me.WarehouseLabel.Size = New System.Drawing.Size(19, 14)
        Me.WarehouseLabel.TabIndex = 796
        Me.WarehouseLabel.Text = "UG"
        Me.WarehouseLabel.Visible = False
        '
        'PostButton
        '
        Me.PostButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PostButton.BackColor = System.Drawing.SystemColors.Control
        Me.PostButton.Enabled = False
        Me.PostButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostButton.Image = ImageResources.folder_page_16
        Me.PostButton.Location = New System.Drawing.Point(963, 507)
        Me.PostButton.Name = "PostButton"
        Me.PostButton.Size = New System.Drawing.Size(158, 29)
        Me.PostButton.TabIndex = 14
        Me.PostButton.Text = ""
        Me.PostButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PostButton.UseVisualStyleBackColor = False
        Me.PostButton.Visible = False
        '
        'OverrideQuantityTextBox
        '
        Me.OverrideQuantityTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OverrideQuantityTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.OverrideQuantityTextBox.Font = New System.Drawing.Font("Segoe Script", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OverrideQuantityTextBox.Location = New System.Drawing.Point(735, 513)
        Me.OverrideQuantityTextBox.MaxLength = 20
        Me.OverrideQuantityTextBox.Name = "OverrideQuantityTextBox"
        Me.OverrideQuantityTextBox.Size = New System.Drawing.Size(60, 23)
        Me.OverrideQuantityTextBox.TabIndex = 11
        Me.OverrideQuantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OverrideQuantityLabel
        '
        Me.OverrideQuantityLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OverrideQuantityLabel.AutoSize = True
        Me.OverrideQuantityLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OverrideQuantityLabel.ForeColor = System.Drawing.Color.Black
        Me.OverrideQuantityLabel.Location = New System.Drawing.Point(636, 517)
        Me.OverrideQuantityLabel.Name = "OverrideQuantityLabel"
        Me.OverrideQuantityLabel.Size = New System.Drawing.Size(41, 15)
        Me.OverrideQuantityLabel.TabIndex = 802
        Me.OverrideQuantityLabel.Text = "OveR.Qty"
        '
        'UnitCountTextBox
        '
        Me.UnitCountTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UnitCountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UnitCountTextBox.Font = New System.Drawing.Font("Segoe Script", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitCountTextBox.Location = New System.Drawing.Point(681, 513)
        Me.UnitCountTextBox.MaxLength = 20
        Me.UnitCountTextBox.Name = "UnitCountTextBox"
        Me.UnitCountTextBox.Size = New System.Drawing.Size(50, 23)
        Me.UnitCountTextBox.TabIndex = 10
        Me.UnitCountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LimitLabel
        '
        Me.LimitLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LimitLabel.AutoSize = True
        Me.LimitLabel.Font = New System.Drawing.Font("Segoe Script", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitLabel.ForeColor = System.Drawing.Color.Black
        Me.LimitLabel.Location = New System.Drawing.Point(801, 517)
        Me.LimitLabel.Name = "LimitLabel"
        Me.LimitLabel.Size = New System.Drawing.Size(46, 15)
        Me.LimitLabel.TabIndex = 826
        Me.LimitLabel.Text = ""
        Me.LimitLabel.Visible = False
        '
        'LimitLookUp
        '
        Me.LimitLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LimitLookUp.EnterMoveNextControl = True
        Me.LimitLookUp.Location = New System.Drawing.Point(847, 512)
        Me.LimitLookUp.Name = "LimitLookUp"
        Me.LimitLookUp.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitLookUp.Properties.Appearance.Options.UseFont = True
        Me.LimitLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LimitLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.LimitLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LimitLookUp.Properties.LookAndFeel.SkinName = "Valentine"
        Me.LimitLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LimitLookUp.Properties.NullText = ""
        Me.LimitLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LimitLookUp.Size = New System.Drawing.Size(114, 24)
        Me.LimitLookUp.TabIndex = 12
        Me.LimitLookUp.Tag = ""
        '
        'DataEntryForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1214, 541)
        Me.Controls.Add(Me.LimitLabel)
        Me.Controls.Add(Me.LimitLookUp)
        Me.Controls.Add(Me.OverrideQuantityTextBox)
        Me.Controls.Add(Me.OverrideQuantityLabel)
        Me.Controls.Add(Me.UnitCountTextBox)
        Me.Controls.Add(Me.PostButton)
        Me.Controls.Add(Me.WarehouseLabel)
        Me.Controls.Add(Me.WarehouseLookUp)
        Me.Controls.Add(Me.CurrencyLookUp)
        Me.Controls.Add(Me.CategoryLabel)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.DetailGrid)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.NewButton)
        Me.Controls.Add(Me.DeleteEntryButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.UnitLabel)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.TimePicker)
        Me.Controls.Add(Me.DetailGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DataEntryForm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trip Delivery Note Workbench"
        Me.DetailGridMenu.ResumeLayout(False)
        Me.DetailGroupBox.ResumeLayout(False)
        Me.DetailGroupBox.PerformLayout()
        Me.DetailTabControl.ResumeLayout(False)
        Me.DetailsTabPage.ResumeLayout(False)
        Me.DetailsTabPage.PerformLayout()
        Me.ListTabPage.ResumeLayout(False)
        Me.ListTabPage.PerformLayout()
        Me.HistoryTabPage.ResumeLayout(False)
        Me.HistoryTabPage.PerformLayout()
        CType(Me.ItemLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailsLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailsGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailsGridMenu.ResumeLayout(False)
        CType(Me.DetailsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SupplierLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrencyLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WarehouseLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LimitLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

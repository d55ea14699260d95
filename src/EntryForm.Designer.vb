Partial Class EntryForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me._mainGridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._detailCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._detailDeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._contractMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._saveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._editMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._copyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._qcMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._cancelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._yearCombo = New System.Windows.Forms.ComboBox()
        Me._monthPicker = New System.Windows.Forms.DateTimePicker()
        Me._applyButton = New System.Windows.Forms.Button()
        Me._customerLabel = New System.Windows.Forms.Label()
        Me._remarksBox = New System.Windows.Forms.TextBox()
        Me._monthLabel = New System.Windows.Forms.Label()
        Me._currencyLabel = New System.Windows.Forms.Label()
        Me._amountBox = New System.Windows.Forms.TextBox()
        Me._rangeLabel = New System.Windows.Forms.Label()
        Me._endDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._startDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._findLabel = New System.Windows.Forms.Label()
        Me._generateButton = New System.Windows.Forms.Button()
        Me._addButton = New System.Windows.Forms.Button()
        Me._newButton = New System.Windows.Forms.Button()
        Me._printButton = New System.Windows.Forms.Button()
        Me._deleteButton = New System.Windows.Forms.Button()
        Me._exitButton = New System.Windows.Forms.Button()
        Me._saveButton = New System.Windows.Forms.Button()
        Me._accountLabel = New System.Windows.Forms.Label()
        Me._datePicker = New System.Windows.Forms.DateTimePicker()
        Me._codeBox = New System.Windows.Forms.TextBox()
        Me._emailLabel = New System.Windows.Forms.Label()
        Me._detailsGroup = New System.Windows.Forms.GroupBox()
        Me._dateLabel = New System.Windows.Forms.Label()
        Me._noteLabel = New System.Windows.Forms.Label()
        Me._notesBox = New System.Windows.Forms.TextBox()
        Me._dueDateLabel = New System.Windows.Forms.Label()
        Me._mainTabControl = New System.Windows.Forms.TabControl()
        Me._detailTab2 = New System.Windows.Forms.TabPage()
        Me._nameBox = New System.Windows.Forms.TextBox()
        Me._nameCaptionLabel = New System.Windows.Forms.Label()
        Me._discountLabel = New System.Windows.Forms.Label()
        Me._descriptionBox = New System.Windows.Forms.TextBox()
        Me._priceBox = New System.Windows.Forms.TextBox()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._statusBox = New System.Windows.Forms.TextBox()
        Me._qtyLabel = New System.Windows.Forms.Label()
        Me._listTab = New System.Windows.Forms.TabPage()
        Me._searchTabLabel = New System.Windows.Forms.Label()
        Me._detailTab = New System.Windows.Forms.TabPage()
        Me._openButton = New System.Windows.Forms.Button()
        Me._periodLabel = New System.Windows.Forms.Label()
        Me._typeLabel = New System.Windows.Forms.Label()
        Me._codeFilterLabel = New System.Windows.Forms.Label()
        Me._keywordLabel = New System.Windows.Forms.Label()
        Me._fromCombo = New System.Windows.Forms.ComboBox()
        Me._descriptionBox2 = New System.Windows.Forms.TextBox()
        Me._fromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._toCombo = New System.Windows.Forms.ComboBox()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._sortLabel = New System.Windows.Forms.Label()
        Me._deliveryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._findButton = New System.Windows.Forms.Button()
        Me._customerLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._qtyDiffLabel = New System.Windows.Forms.Label()
        Me._volumeBox = New System.Windows.Forms.TextBox()
        Me._currencyLabel2 = New System.Windows.Forms.Label()
        Me._inLabel = New System.Windows.Forms.Label()
        Me._balanceLabel = New System.Windows.Forms.Label()
        Me._discountAmountBox = New System.Windows.Forms.TextBox()
        Me._balanceBox = New System.Windows.Forms.TextBox()
        Me._discountCaptionLabel = New System.Windows.Forms.Label()
        Me._discountPercentBox = New System.Windows.Forms.TextBox()
        Me._periodCaptionLabel = New System.Windows.Forms.Label()
        Me._clearButton = New System.Windows.Forms.Button()
        Me._accountLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._detailGrid = New DevExpress.XtraGrid.GridControl()
        Me._detailContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._layoutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._detailGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._detailColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailLineTotalColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._taxColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._lineTotalColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._referenceColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._receivedColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._typeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._qtyColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._ownerLabel = New System.Windows.Forms.Label()
        Me._branchLabel = New System.Windows.Forms.Label()
        Me._unitLookup = New DevExpress.XtraEditors.LookUpEdit()
        Me._branchLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._categoryLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._mainGrid = New DevExpress.XtraGrid.GridControl()
        Me._mainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._regionLabel = New System.Windows.Forms.Label()
        Me._fromUnitLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._toUnitLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._supplierLabel = New System.Windows.Forms.Label()
        Me._detailSaveButton = New System.Windows.Forms.Button()
        Me._detailColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._mainGridContextMenu.SuspendLayout()
        Me._detailsGroup.SuspendLayout()
        Me._mainTabControl.SuspendLayout()
        Me._detailTab2.SuspendLayout()
        Me._listTab.SuspendLayout()
        Me._detailTab.SuspendLayout()
        CType(Me._customerLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._accountLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._detailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._detailContextMenu.SuspendLayout()
        CType(Me._detailGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._unitLookup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._branchLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._categoryLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._mainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._mainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._fromUnitLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._toUnitLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_mainGridContextMenu
        '
        Me._mainGridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._detailCopyMenuItem, Me._detailDeleteMenuItem, Me._contractMenuItem, Me._saveMenuItem, Me._editMenuItem, Me._copyMenuItem, Me._pasteMenuItem, Me._qcMenuItem, Me._cancelMenuItem})
        Me._mainGridContextMenu.Name = "VCategoryContextMenu"
        Me._mainGridContextMenu.Size = New System.Drawing.Size(231, 202)
        '
        '_detailCopyMenuItem
        '
        Me._detailCopyMenuItem.Name = "RowToolStripMenuItem"
        Me._detailCopyMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._detailCopyMenuItem.Text = "Row"
        Me._detailCopyMenuItem.Visible = False
        '
        '_detailDeleteMenuItem
        '
        Me._detailDeleteMenuItem.Name = "CategoryToolStripMenuItem"
        Me._detailDeleteMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._detailDeleteMenuItem.Text = "Category"
        Me._detailDeleteMenuItem.Visible = False
        '
        '_contractMenuItem
        '
        Me._contractMenuItem.Name = "ContractToolStripMenuItem"
        Me._contractMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._contractMenuItem.Text = "Contract"
        Me._contractMenuItem.Visible = False
        '
        '_saveMenuItem
        '
        Me._saveMenuItem.Name = "VariationToolStripMenuItem"
        Me._saveMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._saveMenuItem.Text = "Variation"
        Me._saveMenuItem.Visible = False
        '
        '_editMenuItem
        '
        Me._editMenuItem.Name = "DensityToolStripMenuItem"
        Me._editMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._editMenuItem.Text = "Density"
        Me._editMenuItem.Visible = False
        '
        '_copyMenuItem
        '
        Me._copyMenuItem.Name = "FruitTypeToolStripMenuItem"
        Me._copyMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._copyMenuItem.Text = "Fruit Type"
        Me._copyMenuItem.Visible = False
        '
        '_pasteMenuItem
        '
        Me._pasteMenuItem.Name = "GradeToolStripMenuItem"
        Me._pasteMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._pasteMenuItem.Text = "Grade"
        Me._pasteMenuItem.Visible = False
        '
        '_qcMenuItem
        '
        Me._qcMenuItem.Name = "ExportProfileToolStripMenuItem"
        Me._qcMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._qcMenuItem.Text = "QC"
        Me._qcMenuItem.Visible = False
        '
        '_cancelMenuItem
        '
        Me._cancelMenuItem.Name = "QualityAssessmentToolStripMenuItem"
        Me._cancelMenuItem.Size = New System.Drawing.Size(230, 22)
        Me._cancelMenuItem.Text = "Quality Assessment"
        '
        '_yearCombo
        '
        Me._yearCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._yearCombo.FormattingEnabled = True
        Me._yearCombo.Location = New System.Drawing.Point(218, 5)
        Me._yearCombo.Name = "cboFYear"
        Me._yearCombo.Size = New System.Drawing.Size(260, 21)
        Me._yearCombo.TabIndex = 1
        '
        '_monthPicker
        '
        Me._monthPicker.CustomFormat = "dd/MMM/yyyy"
        Me._monthPicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._monthPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._monthPicker.Location = New System.Drawing.Point(44, 5)
        Me._monthPicker.Name = "dtpMonth"
        Me._monthPicker.Size = New System.Drawing.Size(92, 21)
        Me._monthPicker.TabIndex = 0
        '
        '_applyButton
        '
        Me._applyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._applyButton.BackColor = System.Drawing.Color.Salmon
        Me._applyButton.Location = New System.Drawing.Point(1030, 2)
        Me._applyButton.Name = "btnApply"
        Me._applyButton.Size = New System.Drawing.Size(58, 26)
        Me._applyButton.TabIndex = 4
        Me._applyButton.Text = "Apply"
        Me._applyButton.UseVisualStyleBackColor = False
        '
        '_customerLabel
        '
        Me._customerLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._customerLabel.AutoSize = True
        Me._customerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._customerLabel.ForeColor = System.Drawing.Color.Black
        Me._customerLabel.Location = New System.Drawing.Point(645, 8)
        Me._customerLabel.Name = "lblTo"
        Me._customerLabel.Size = New System.Drawing.Size(58, 15)
        Me._customerLabel.TabIndex = 191
        Me._customerLabel.Text = "Reference:"
        '
        '_remarksBox
        '
        Me._remarksBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._remarksBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._remarksBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._remarksBox.Location = New System.Drawing.Point(708, 5)
        Me._remarksBox.MaxLength = 250
        Me._remarksBox.Name = "txtRef"
        Me._remarksBox.Size = New System.Drawing.Size(315, 21)
        Me._remarksBox.TabIndex = 3
        '
        '_monthLabel
        '
        Me._monthLabel.AutoSize = True
        Me._monthLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._monthLabel.ForeColor = System.Drawing.Color.Black
        Me._monthLabel.Location = New System.Drawing.Point(143, 8)
        Me._monthLabel.Name = "lblRef"
        Me._monthLabel.Size = New System.Drawing.Size(69, 15)
        Me._monthLabel.TabIndex = 187
        Me._monthLabel.Text = "Month (Ref):"
        '
        '_currencyLabel
        '
        Me._currencyLabel.AutoSize = True
        Me._currencyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._currencyLabel.ForeColor = System.Drawing.Color.Black
        Me._currencyLabel.Location = New System.Drawing.Point(493, 8)
        Me._currencyLabel.Name = "txtPeriod"
        Me._currencyLabel.Size = New System.Drawing.Size(50, 15)
        Me._currencyLabel.TabIndex = 189
        Me._currencyLabel.Text = "Currency:"
        '
        '_amountBox
        '
        Me._amountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._amountBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountBox.Location = New System.Drawing.Point(545, 5)
        Me._amountBox.MaxLength = 7
        Me._amountBox.Name = "_amountBox"
        Me._amountBox.Size = New System.Drawing.Size(94, 21)
        Me._amountBox.TabIndex = 2
        Me._amountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_rangeLabel
        '
        Me._rangeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._rangeLabel.AutoSize = True
        Me._rangeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rangeLabel.ForeColor = System.Drawing.Color.Black
        Me._rangeLabel.Location = New System.Drawing.Point(522, 517)
        Me._rangeLabel.Name = "_rangeLabel"
        Me._rangeLabel.Size = New System.Drawing.Size(18, 14)
        Me._rangeLabel.TabIndex = 100
        Me._rangeLabel.Text = ""
        '
        '_endDatePicker
        '
        Me._endDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._endDatePicker.CustomFormat = "dd/MMM/yyyy"
        Me._endDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._endDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._endDatePicker.Location = New System.Drawing.Point(547, 514)
        Me._endDatePicker.Name = "dtpTo"
        Me._endDatePicker.Size = New System.Drawing.Size(93, 21)
        Me._endDatePicker.TabIndex = 9
        '
        '_startDatePicker
        '
        Me._startDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._startDatePicker.CustomFormat = "dd/MM/yyyy"
        Me._startDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._startDatePicker.Location = New System.Drawing.Point(424, 514)
        Me._startDatePicker.Name = "dtpFrom"
        Me._startDatePicker.Size = New System.Drawing.Size(93, 21)
        Me._startDatePicker.TabIndex = 8
        '
        '_findLabel
        '
        Me._findLabel.AutoSize = True
        Me._findLabel.Location = New System.Drawing.Point(346, 457)
        Me._findLabel.Name = "txtPeriodCode"
        Me._findLabel.Size = New System.Drawing.Size(29, 13)
        Me._findLabel.TabIndex = 327
        Me._findLabel.Text = "Find"
        Me._findLabel.Visible = False
        '
        '_generateButton
        '
        Me._generateButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._generateButton.BackColor = System.Drawing.SystemColors.Control
        Me._generateButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._generateButton.Image = ImageResources.GenerateIcon
        Me._generateButton.Location = New System.Drawing.Point(813, 507)
        Me._generateButton.Name = "btnGenerate"
        Me._generateButton.Size = New System.Drawing.Size(79, 29)
        Me._generateButton.TabIndex = 10
        Me._generateButton.Text = "&Generate"
        Me._generateButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._generateButton.UseVisualStyleBackColor = False
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.BackColor = System.Drawing.SystemColors.Control
        Me._addButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Image = ImageResources.EditIcon
        Me._addButton.Location = New System.Drawing.Point(271, 507)
        Me._addButton.Name = "btnPEdit"
        Me._addButton.Size = New System.Drawing.Size(74, 29)
        Me._addButton.TabIndex = 6
        Me._addButton.Text = "Edit"
        Me._addButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._addButton.UseVisualStyleBackColor = False
        '
        '_newButton
        '
        Me._newButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._newButton.BackColor = System.Drawing.SystemColors.Control
        Me._newButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._newButton.Image = ImageResources.SaveAndNewIcon
        Me._newButton.Location = New System.Drawing.Point(66, 507)
        Me._newButton.Name = "btnPNew"
        Me._newButton.Size = New System.Drawing.Size(57, 29)
        Me._newButton.TabIndex = 3
        Me._newButton.Text = "New"
        Me._newButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._newButton.UseVisualStyleBackColor = False
        '
        '_printButton
        '
        Me._printButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._printButton.BackColor = System.Drawing.SystemColors.Control
        Me._printButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._printButton.Image = ImageResources.PrintIcon
        Me._printButton.Location = New System.Drawing.Point(195, 507)
        Me._printButton.Name = "btnPPrint"
        Me._printButton.Size = New System.Drawing.Size(72, 29)
        Me._printButton.TabIndex = 5
        Me._printButton.Text = "Print"
        Me._printButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._printButton.UseVisualStyleBackColor = False
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.BackColor = System.Drawing.SystemColors.Control
        Me._deleteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Image = ImageResources.CancelIcon
        Me._deleteButton.Location = New System.Drawing.Point(127, 507)
        Me._deleteButton.Name = "btnPDelete"
        Me._deleteButton.Size = New System.Drawing.Size(64, 29)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "Delete"
        Me._deleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._deleteButton.UseVisualStyleBackColor = False
        '
        '_exitButton
        '
        Me._exitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._exitButton.BackColor = System.Drawing.SystemColors.Control
        Me._exitButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._exitButton.Image = ImageResources.ExitIcon
        Me._exitButton.Location = New System.Drawing.Point(349, 507)
        Me._exitButton.Name = "btnPExit"
        Me._exitButton.Size = New System.Drawing.Size(66, 29)
        Me._exitButton.TabIndex = 7
        Me._exitButton.Text = "Exit"
        Me._exitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._exitButton.UseVisualStyleBackColor = False
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.BackColor = System.Drawing.SystemColors.Control
        Me._saveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Image = ImageResources.SaveIcon
        Me._saveButton.Location = New System.Drawing.Point(5, 507)
        Me._saveButton.Name = "btnPSave"
        Me._saveButton.Size = New System.Drawing.Size(57, 29)
        Me._saveButton.TabIndex = 0
        Me._saveButton.Text = "Save"
        Me._saveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._saveButton.UseVisualStyleBackColor = False
        '
        '_accountLabel
        '
        Me._accountLabel.AutoSize = True
        Me._accountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._accountLabel.ForeColor = System.Drawing.Color.Black
        Me._accountLabel.Location = New System.Drawing.Point(360, 25)
        Me._accountLabel.Name = "_accountLabel"
        Me._accountLabel.Size = New System.Drawing.Size(68, 18)
        Me._accountLabel.TabIndex = 304
        Me._accountLabel.Text = ""
        '
        '_datePicker
        '
        Me._datePicker.CustomFormat = "dd/MM/yyyy"
        Me._datePicker.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._datePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._datePicker.Location = New System.Drawing.Point(69, 53)
        Me._datePicker.Name = "PeriodToDate"
        Me._datePicker.Size = New System.Drawing.Size(100, 27)
        Me._datePicker.TabIndex = 2
        '
        '_codeBox
        '
        Me._codeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeBox.Location = New System.Drawing.Point(150, 21)
        Me._codeBox.MaxLength = 20
        Me._codeBox.Name = "_codeBox"
        Me._codeBox.Size = New System.Drawing.Size(80, 27)
        Me._codeBox.TabIndex = 1
        Me._codeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_emailLabel
        '
        Me._emailLabel.AutoSize = True
        Me._emailLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._emailLabel.ForeColor = System.Drawing.Color.Black
        Me._emailLabel.Location = New System.Drawing.Point(378, 57)
        Me._emailLabel.Name = "_emailLabel"
        Me._emailLabel.Size = New System.Drawing.Size(50, 18)
        Me._emailLabel.TabIndex = 343
        Me._emailLabel.Text = ""
        '
        '_detailsGroup
        '
        Me._detailsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailsGroup.Controls.Add(Me._dateLabel)
        Me._detailsGroup.Controls.Add(Me._noteLabel)
        Me._detailsGroup.Controls.Add(Me._notesBox)
        Me._detailsGroup.Controls.Add(Me._dueDateLabel)
        Me._detailsGroup.Controls.Add(Me._mainTabControl)
        Me._detailsGroup.Controls.Add(Me._deliveryDatePicker)
        Me._detailsGroup.Controls.Add(Me._findButton)
        Me._detailsGroup.Controls.Add(Me._customerLookUp)
        Me._detailsGroup.Controls.Add(Me._qtyDiffLabel)
        Me._detailsGroup.Controls.Add(Me._volumeBox)
        Me._detailsGroup.Controls.Add(Me._currencyLabel2)
        Me._detailsGroup.Controls.Add(Me._inLabel)
        Me._detailsGroup.Controls.Add(Me._balanceLabel)
        Me._detailsGroup.Controls.Add(Me._discountAmountBox)
        Me._detailsGroup.Controls.Add(Me._balanceBox)
        Me._detailsGroup.Controls.Add(Me._discountCaptionLabel)
        Me._detailsGroup.Controls.Add(Me._discountPercentBox)
        Me._detailsGroup.Controls.Add(Me._periodCaptionLabel)
        Me._detailsGroup.Controls.Add(Me._clearButton)
        Me._detailsGroup.Controls.Add(Me._accountLookUp)
        Me._detailsGroup.Controls.Add(Me._detailGrid)
        Me._detailsGroup.Controls.Add(Me._ownerLabel)
        Me._detailsGroup.Controls.Add(Me._branchLabel)
        Me._detailsGroup.Controls.Add(Me._unitLookup)
        Me._detailsGroup.Controls.Add(Me._branchLookUp)
        Me._detailsGroup.Controls.Add(Me._categoryLookUp)
        Me._detailsGroup.Controls.Add(Me._emailLabel)
        Me._detailsGroup.Controls.Add(Me._codeBox)
        Me._detailsGroup.Controls.Add(Me._datePicker)
        Me._detailsGroup.Controls.Add(Me._accountLabel)
        Me._detailsGroup.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsGroup.Location = New System.Drawing.Point(7, 3)
        Me._detailsGroup.Name = "GrpMain"
        Me._detailsGroup.Size = New System.Drawing.Size(1130, 413)
        Me._detailsGroup.TabIndex = 1
        Me._detailsGroup.TabStop = False
        Me._detailsGroup.Text = "Filter By:"
        '
        '_dateLabel
        '
        Me._dateLabel.AutoSize = True
        Me._dateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateLabel.ForeColor = System.Drawing.Color.Black
        Me._dateLabel.Location = New System.Drawing.Point(6, 57)
        Me._dateLabel.Name = "_dateLabel"
        Me._dateLabel.Size = New System.Drawing.Size(55, 18)
        Me._dateLabel.TabIndex = 818
        Me._dateLabel.Text = ""
        '
        '_noteLabel
        '
        Me._noteLabel.AutoSize = True
        Me._noteLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._noteLabel.ForeColor = System.Drawing.Color.Black
        Me._noteLabel.Location = New System.Drawing.Point(11, 358)
        Me._noteLabel.Name = "_noteLabel"
        Me._noteLabel.Size = New System.Drawing.Size(54, 18)
        Me._noteLabel.TabIndex = 777
        Me._noteLabel.Text = ""
        '
        '_notesBox
        '
        Me._notesBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._notesBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._notesBox.Location = New System.Drawing.Point(71, 354)
        Me._notesBox.MaxLength = 500
        Me._notesBox.Multiline = True
        Me._notesBox.Name = "txtPONumber"
        Me._notesBox.Size = New System.Drawing.Size(532, 49)
        Me._notesBox.TabIndex = 17
        Me._notesBox.TabStop = False
        '
        '_dueDateLabel
        '
        Me._dueDateLabel.AutoSize = True
        Me._dueDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dueDateLabel.ForeColor = System.Drawing.Color.Black
        Me._dueDateLabel.Location = New System.Drawing.Point(186, 57)
        Me._dueDateLabel.Name = "_dueDateLabel"
        Me._dueDateLabel.Size = New System.Drawing.Size(61, 18)
        Me._dueDateLabel.TabIndex = 817
        Me._dueDateLabel.Text = ""
        '
        '_mainTabControl
        '
        Me._mainTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._mainTabControl.Controls.Add(Me._detailTab2)
        Me._mainTabControl.Controls.Add(Me._listTab)
        Me._mainTabControl.Controls.Add(Me._detailTab)
        Me._mainTabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._mainTabControl.Location = New System.Drawing.Point(19, 239)
        Me._mainTabControl.Name = "txtTax"
        Me._mainTabControl.SelectedIndex = 0
        Me._mainTabControl.Size = New System.Drawing.Size(226, 59)
        Me._mainTabControl.TabIndex = 793
        Me._mainTabControl.Visible = False
        '
        '_detailTab2
        '
        Me._detailTab2.Controls.Add(Me._nameBox)
        Me._detailTab2.Controls.Add(Me._nameCaptionLabel)
        Me._detailTab2.Controls.Add(Me._discountLabel)
        Me._detailTab2.Controls.Add(Me._descriptionBox)
        Me._detailTab2.Controls.Add(Me._priceBox)
        Me._detailTab2.Controls.Add(Me._statusLabel)
        Me._detailTab2.Controls.Add(Me._statusBox)
        Me._detailTab2.Controls.Add(Me._qtyLabel)
        Me._detailTab2.Location = New System.Drawing.Point(4, 24)
        Me._detailTab2.Name = "_detailTab2"
        Me._detailTab2.Size = New System.Drawing.Size(218, 31)
        Me._detailTab2.TabIndex = 3
        Me._detailTab2.Text = ""
        Me._detailTab2.UseVisualStyleBackColor = True
        '
        '_nameBox
        '
        Me._nameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._nameBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameBox.Location = New System.Drawing.Point(69, 5)
        Me._nameBox.MaxLength = 20
        Me._nameBox.Name = "_nameBox"
        Me._nameBox.Size = New System.Drawing.Size(200, 21)
        Me._nameBox.TabIndex = 20
        '
        '_nameCaptionLabel
        '
        Me._nameCaptionLabel.AutoSize = True
        Me._nameCaptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._nameCaptionLabel.Location = New System.Drawing.Point(7, 8)
        Me._nameCaptionLabel.Name = "_nameCaptionLabel"
        Me._nameCaptionLabel.Size = New System.Drawing.Size(57, 15)
        Me._nameCaptionLabel.TabIndex = 772
        Me._nameCaptionLabel.Text = ""
        '
        '_discountLabel
        '
        Me._discountLabel.AutoSize = True
        Me._discountLabel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._discountLabel.ForeColor = System.Drawing.Color.Black
        Me._discountLabel.Location = New System.Drawing.Point(275, 8)
        Me._discountLabel.Name = "_discountLabel"
        Me._discountLabel.Size = New System.Drawing.Size(56, 15)
        Me._discountLabel.TabIndex = 773
        Me._discountLabel.Text = ""
        '
        '_descriptionBox
        '
        Me._descriptionBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._descriptionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionBox.Location = New System.Drawing.Point(337, 5)
        Me._descriptionBox.MaxLength = 20
        Me._descriptionBox.Name = "txtQty"
        Me._descriptionBox.Size = New System.Drawing.Size(200, 21)
        Me._descriptionBox.TabIndex = 21
        '
        '_priceBox
        '
        Me._priceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._priceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._priceBox.Location = New System.Drawing.Point(633, 5)
        Me._priceBox.MaxLength = 20
        Me._priceBox.Name = "Label48"
        Me._priceBox.Size = New System.Drawing.Size(80, 21)
        Me._priceBox.TabIndex = 22
        Me._priceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_statusLabel
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Black
        Me._statusLabel.Location = New System.Drawing.Point(722, 8)
        Me._statusLabel.Name = "Label52"
        Me._statusLabel.Size = New System.Drawing.Size(47, 15)
        Me._statusLabel.TabIndex = 775
        Me._statusLabel.Text = "Status:"
        '
        '_statusBox
        '
        Me._statusBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._statusBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusBox.Location = New System.Drawing.Point(773, 5)
        Me._statusBox.MaxLength = 20
        Me._statusBox.Name = "_statusBox"
        Me._statusBox.Size = New System.Drawing.Size(300, 21)
        Me._statusBox.TabIndex = 23
        '
        '_qtyLabel
        '
        Me._qtyLabel.AutoSize = True
        Me._qtyLabel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._qtyLabel.ForeColor = System.Drawing.Color.Black
        Me._qtyLabel.Location = New System.Drawing.Point(547, 8)
        Me._qtyLabel.Name = "Label51"
        Me._qtyLabel.Size = New System.Drawing.Size(80, 15)
        Me._qtyLabel.TabIndex = 774
        Me._qtyLabel.Text = "Qty Delivery:"
        '
        '_listTab
        '
        Me._listTab.Controls.Add(Me._applyButton)
        Me._listTab.Controls.Add(Me._yearCombo)
        Me._listTab.Controls.Add(Me._customerLabel)
        Me._listTab.Controls.Add(Me._searchTabLabel)
        Me._listTab.Controls.Add(Me._remarksBox)
        Me._listTab.Controls.Add(Me._monthPicker)
        Me._listTab.Controls.Add(Me._currencyLabel)
        Me._listTab.Controls.Add(Me._monthLabel)
        Me._listTab.Controls.Add(Me._amountBox)
        Me._listTab.Location = New System.Drawing.Point(4, 24)
        Me._listTab.Name = "_listTab"
        Me._listTab.Padding = New System.Windows.Forms.Padding(3)
        Me._listTab.Size = New System.Drawing.Size(218, 31)
        Me._listTab.TabIndex = 0
        Me._listTab.Text = ""
        Me._listTab.UseVisualStyleBackColor = True
        '
        '_searchTabLabel
        '
        Me._searchTabLabel.AutoSize = True
        Me._searchTabLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchTabLabel.ForeColor = System.Drawing.Color.Black
        Me._searchTabLabel.Location = New System.Drawing.Point(7, 8)
        Me._searchTabLabel.Name = "Label31"
        Me._searchTabLabel.Size = New System.Drawing.Size(31, 15)
        Me._searchTabLabel.TabIndex = 192
        Me._searchTabLabel.Text = "Type:"
        '
        '_detailTab
        '
        Me._detailTab.Controls.Add(Me._openButton)
        Me._detailTab.Controls.Add(Me._periodLabel)
        Me._detailTab.Controls.Add(Me._typeLabel)
        Me._detailTab.Controls.Add(Me._codeFilterLabel)
        Me._detailTab.Controls.Add(Me._keywordLabel)
        Me._detailTab.Controls.Add(Me._fromCombo)
        Me._detailTab.Controls.Add(Me._descriptionBox2)
        Me._detailTab.Controls.Add(Me._fromDatePicker)
        Me._detailTab.Controls.Add(Me._toCombo)
        Me._detailTab.Controls.Add(Me._codeTextBox)
        Me._detailTab.Controls.Add(Me._sortLabel)
        Me._detailTab.Location = New System.Drawing.Point(4, 24)
        Me._detailTab.Name = "_detailTab"
        Me._detailTab.Padding = New System.Windows.Forms.Padding(3)
        Me._detailTab.Size = New System.Drawing.Size(218, 31)
        Me._detailTab.TabIndex = 1
        Me._detailTab.Text = ""
        Me._detailTab.UseVisualStyleBackColor = True
        '
        '_openButton
        '
        Me._openButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._openButton.BackColor = System.Drawing.Color.Salmon
        Me._openButton.Location = New System.Drawing.Point(1038, 2)
        Me._openButton.Name = "Label46"
        Me._openButton.Size = New System.Drawing.Size(50, 26)
        Me._openButton.TabIndex = 5
        Me._openButton.Text = "&Apply"
        Me._openButton.UseVisualStyleBackColor = False
        '
        '_periodLabel
        '
        Me._periodLabel.AutoSize = True
        Me._periodLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodLabel.ForeColor = System.Drawing.Color.Black
        Me._periodLabel.Location = New System.Drawing.Point(7, 8)
        Me._periodLabel.Name = "_periodLabel"
        Me._periodLabel.Size = New System.Drawing.Size(31, 15)
        Me._periodLabel.TabIndex = 202
        Me._periodLabel.Text = ""
        '
        '_typeLabel
        '
        Me._typeLabel.AutoSize = True
        Me._typeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeLabel.ForeColor = System.Drawing.Color.Black
        Me._typeLabel.Location = New System.Drawing.Point(388, 8)
        Me._typeLabel.Name = "_typeLabel"
        Me._typeLabel.Size = New System.Drawing.Size(69, 15)
        Me._typeLabel.TabIndex = 201
        Me._typeLabel.Text = ""
        '
        '_codeFilterLabel
        '
        Me._codeFilterLabel.AutoSize = True
        Me._codeFilterLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeFilterLabel.ForeColor = System.Drawing.Color.Black
        Me._codeFilterLabel.Location = New System.Drawing.Point(614, 8)
        Me._codeFilterLabel.Name = "_codeFilterLabel"
        Me._codeFilterLabel.Size = New System.Drawing.Size(50, 15)
        Me._codeFilterLabel.TabIndex = 189
        Me._codeFilterLabel.Text = "Currency:"
        '
        '_keywordLabel
        '
        Me._keywordLabel.AutoSize = True
        Me._keywordLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._keywordLabel.ForeColor = System.Drawing.Color.Black
        Me._keywordLabel.Location = New System.Drawing.Point(746, 8)
        Me._keywordLabel.Name = "_keywordLabel"
        Me._keywordLabel.Size = New System.Drawing.Size(58, 15)
        Me._keywordLabel.TabIndex = 191
        Me._keywordLabel.Text = ""
        '
        '_fromCombo
        '
        Me._fromCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromCombo.FormattingEnabled = True
        Me._fromCombo.Items.AddRange(New Object() {"", ""})
        Me._fromCombo.Location = New System.Drawing.Point(459, 5)
        Me._fromCombo.Name = "_fromCombo"
        Me._fromCombo.Size = New System.Drawing.Size(150, 21)
        Me._fromCombo.TabIndex = 2
        '
        '_descriptionBox2
        '
        Me._descriptionBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._descriptionBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._descriptionBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionBox2.Location = New System.Drawing.Point(808, 5)
        Me._descriptionBox2.MaxLength = 250
        Me._descriptionBox2.Name = "txtRemarks"
        Me._descriptionBox2.Size = New System.Drawing.Size(224, 21)
        Me._descriptionBox2.TabIndex = 4
        '
        '_fromDatePicker
        '
        Me._fromDatePicker.CustomFormat = "dd/MM/yyyy"
        Me._fromDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._fromDatePicker.Location = New System.Drawing.Point(44, 5)
        Me._fromDatePicker.Name = "_fromDatePicker"
        Me._fromDatePicker.Size = New System.Drawing.Size(92, 21)
        Me._fromDatePicker.TabIndex = 0
        '
        '_toCombo
        '
        Me._toCombo.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toCombo.FormattingEnabled = True
        Me._toCombo.Items.AddRange(New Object() {"", ""})
        Me._toCombo.Location = New System.Drawing.Point(231, 5)
        Me._toCombo.Name = "_toCombo"
        Me._toCombo.Size = New System.Drawing.Size(150, 21)
        Me._toCombo.TabIndex = 1
        '
        '_codeTextBox
        '
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(670, 5)
        Me._codeTextBox.MaxLength = 7
        Me._codeTextBox.Name = "Label42"
        Me._codeTextBox.Size = New System.Drawing.Size(70, 21)
        Me._codeTextBox.TabIndex = 3
        Me._codeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_sortLabel
        '
        Me._sortLabel.AutoSize = True
        Me._sortLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._sortLabel.ForeColor = System.Drawing.Color.Black
        Me._sortLabel.Location = New System.Drawing.Point(143, 8)
        Me._sortLabel.Name = "Label39"
        Me._sortLabel.Size = New System.Drawing.Size(83, 15)
        Me._sortLabel.TabIndex = 187
        Me._sortLabel.Text = "Invoice Date:"
        '
        '_deliveryDatePicker
        '
        Me._deliveryDatePicker.Checked = False
        Me._deliveryDatePicker.CustomFormat = "dd/MM/yyyy"
        Me._deliveryDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deliveryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._deliveryDatePicker.Location = New System.Drawing.Point(254, 53)
        Me._deliveryDatePicker.Name = "dtpDeliveryDate"
        Me._deliveryDatePicker.Size = New System.Drawing.Size(100, 27)
        Me._deliveryDatePicker.TabIndex = 3
        '
        '_findButton
        '
        Me._findButton.BackColor = System.Drawing.SystemColors.Control
        Me._findButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._findButton.Location = New System.Drawing.Point(989, 19)
        Me._findButton.Name = "lblStatus"
        Me._findButton.Size = New System.Drawing.Size(122, 30)
        Me._findButton.TabIndex = 8
        Me._findButton.Text = "Find"
        Me._findButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._findButton.UseVisualStyleBackColor = False
        '
        '_customerLookUp
        '
        Me._customerLookUp.EnterMoveNextControl = True
        Me._customerLookUp.Location = New System.Drawing.Point(69, 20)
        Me._customerLookUp.Name = "cboSupplyType"
        Me._customerLookUp.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._customerLookUp.Properties.Appearance.Options.UseFont = True
        Me._customerLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._customerLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me._customerLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._customerLookUp.Properties.LookAndFeel.SkinName = "Money Twins"
        Me._customerLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._customerLookUp.Properties.NullText = ""
        Me._customerLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._customerLookUp.Size = New System.Drawing.Size(75, 28)
        Me._customerLookUp.TabIndex = 0
        Me._customerLookUp.Tag = ""
        '
        '_qtyDiffLabel
        '
        Me._qtyDiffLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._qtyDiffLabel.AutoSize = True
        Me._qtyDiffLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._qtyDiffLabel.ForeColor = System.Drawing.Color.Black
        Me._qtyDiffLabel.Location = New System.Drawing.Point(979, 380)
        Me._qtyDiffLabel.Name = "lblWP"
        Me._qtyDiffLabel.Size = New System.Drawing.Size(54, 18)
        Me._qtyDiffLabel.TabIndex = 814
        Me._qtyDiffLabel.Text = "Qty Diff:"
        '
        '_volumeBox
        '
        Me._volumeBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._volumeBox.BackColor = System.Drawing.Color.LightGreen
        Me._volumeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._volumeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._volumeBox.Location = New System.Drawing.Point(1041, 376)
        Me._volumeBox.MaxLength = 10
        Me._volumeBox.Name = "txtOrderNo"
        Me._volumeBox.Size = New System.Drawing.Size(80, 27)
        Me._volumeBox.TabIndex = 18
        Me._volumeBox.TabStop = False
        Me._volumeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_currencyLabel2
        '
        Me._currencyLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._currencyLabel2.AutoSize = True
        Me._currencyLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._currencyLabel2.Location = New System.Drawing.Point(902, 353)
        Me._currencyLabel2.Name = "Label26"
        Me._currencyLabel2.Size = New System.Drawing.Size(58, 18)
        Me._currencyLabel2.TabIndex = 812
        Me._currencyLabel2.Text = "Currency:"
        '
        '_inLabel
        '
        Me._inLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._inLabel.AutoSize = True
        Me._inLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._inLabel.Location = New System.Drawing.Point(861, 353)
        Me._inLabel.Name = "cboOrderType"
        Me._inLabel.Size = New System.Drawing.Size(19, 18)
        Me._inLabel.TabIndex = 811
        Me._inLabel.Text = "in"
        '
        '_balanceLabel
        '
        Me._balanceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._balanceLabel.AutoSize = True
        Me._balanceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._balanceLabel.Location = New System.Drawing.Point(792, 353)
        Me._balanceLabel.Name = "Label27"
        Me._balanceLabel.Size = New System.Drawing.Size(53, 18)
        Me._balanceLabel.TabIndex = 810
        Me._balanceLabel.Text = "Balance:"
        '
        '_discountAmountBox
        '
        Me._discountAmountBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._discountAmountBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._discountAmountBox.Location = New System.Drawing.Point(795, 376)
        Me._discountAmountBox.MaxLength = 5
        Me._discountAmountBox.Name = "Label5"
        Me._discountAmountBox.Size = New System.Drawing.Size(40, 27)
        Me._discountAmountBox.TabIndex = 10
        Me._discountAmountBox.TabStop = False
        Me._discountAmountBox.Tag = ""
        Me._discountAmountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_balanceBox
        '
        Me._balanceBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._balanceBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._balanceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._balanceBox.Location = New System.Drawing.Point(885, 376)
        Me._balanceBox.MaxLength = 12
        Me._balanceBox.Name = "txtOrderRefNo"
        Me._balanceBox.Size = New System.Drawing.Size(75, 27)
        Me._balanceBox.TabIndex = 12
        Me._balanceBox.Tag = ""
        Me._balanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_discountCaptionLabel
        '
        Me._discountCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._discountCaptionLabel.AutoSize = True
        Me._discountCaptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._discountCaptionLabel.Location = New System.Drawing.Point(696, 380)
        Me._discountCaptionLabel.Name = "Label28"
        Me._discountCaptionLabel.Size = New System.Drawing.Size(91, 18)
        Me._discountCaptionLabel.TabIndex = 804
        Me._discountCaptionLabel.Text = "Order Ref No:"
        '
        '_discountPercentBox
        '
        Me._discountPercentBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._discountPercentBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._discountPercentBox.Location = New System.Drawing.Point(840, 376)
        Me._discountPercentBox.MaxLength = 5
        Me._discountPercentBox.Name = "dtpOrderDate"
        Me._discountPercentBox.Size = New System.Drawing.Size(40, 27)
        Me._discountPercentBox.TabIndex = 11
        Me._discountPercentBox.TabStop = False
        Me._discountPercentBox.Tag = ""
        Me._discountPercentBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_periodCaptionLabel
        '
        Me._periodCaptionLabel.AutoSize = True
        Me._periodCaptionLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._periodCaptionLabel.Location = New System.Drawing.Point(6, 25)
        Me._periodCaptionLabel.Name = "Label29"
        Me._periodCaptionLabel.Size = New System.Drawing.Size(49, 18)
        Me._periodCaptionLabel.TabIndex = 801
        Me._periodCaptionLabel.Text = "Period:"
        '
        '_clearButton
        '
        Me._clearButton.BackColor = System.Drawing.SystemColors.Control
        Me._clearButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._clearButton.Location = New System.Drawing.Point(989, 51)
        Me._clearButton.Name = "Label30"
        Me._clearButton.Size = New System.Drawing.Size(122, 30)
        Me._clearButton.TabIndex = 9
        Me._clearButton.Text = "Clear"
        Me._clearButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._clearButton.UseVisualStyleBackColor = False
        '
        '_accountLookUp
        '
        Me._accountLookUp.EnterMoveNextControl = True
        Me._accountLookUp.Location = New System.Drawing.Point(435, 20)
        Me._accountLookUp.Name = "cboStatus"
        Me._accountLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._accountLookUp.Properties.Appearance.Options.UseFont = True
        Me._accountLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._accountLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me._accountLookUp.Properties.AppearanceDropDownHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._accountLookUp.Properties.AppearanceDropDownHeader.Options.UseFont = True
        Me._accountLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._accountLookUp.Properties.LookAndFeel.SkinName = "Seven Classic"
        Me._accountLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._accountLookUp.Properties.NullText = ""
        Me._accountLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._accountLookUp.Properties.PopupWidth = 1000
        Me._accountLookUp.Size = New System.Drawing.Size(230, 28)
        Me._accountLookUp.TabIndex = 4
        Me._accountLookUp.TabStop = False
        Me._accountLookUp.Tag = ""
        '
        '_detailGrid
        '
        Me._detailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailGrid.ContextMenuStrip = Me._detailContextMenu
        Me._detailGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode1.RelationName = "Level1"
        Me._detailGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me._detailGrid.Location = New System.Drawing.Point(9, 87)
        Me._detailGrid.LookAndFeel.SkinName = ""
        Me._detailGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._detailGrid.MainView = Me._detailGridView
        Me._detailGrid.Name = "_detailGrid"
        Me._detailGrid.Size = New System.Drawing.Size(1112, 261)
        Me._detailGrid.TabIndex = 19
        Me._detailGrid.TabStop = False
        Me._detailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._detailGridView})
        '
        '_detailContextMenu
        '
        Me._detailContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._layoutMenuItem})
        Me._detailContextMenu.Name = "_detailContextMenu"
        Me._detailContextMenu.Size = New System.Drawing.Size(138, 26)
        '
        '_layoutMenuItem
        '
        Me._layoutMenuItem.Name = "_layoutMenuItem"
        Me._layoutMenuItem.Size = New System.Drawing.Size(137, 22)
        Me._layoutMenuItem.Text = ""
        '
        '_detailGridView
        '
        Me._detailGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me._detailGridView.Appearance.FocusedCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me._detailGridView.Appearance.FocusedCell.Options.UseFont = True
        Me._detailGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(128, 255, 255)
        Me._detailGridView.Appearance.FocusedRow.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me._detailGridView.Appearance.FocusedRow.Options.UseFont = True
        Me._detailGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailGridView.Appearance.FooterPanel.Options.UseFont = True
        Me._detailGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._detailGridView.Appearance.HorzLine.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailGridView.Appearance.HorzLine.Options.UseFont = True
        Me._detailGridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailGridView.Appearance.Row.Options.UseFont = True
        Me._detailGridView.AppearancePrint.EvenRow.Options.UseFont = True
        Me._detailGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me._detailColumn1, Me._detailColumn2, Me._detailColumn3, Me._detailColumn4, Me._detailColumn5, Me._detailLineTotalColumn, Me._detailColumn6, Me._detailColumn7, Me._detailColumn8, Me._taxColumn, Me._detailColumn9, Me._detailColumn10, Me._detailColumn11, Me._detailColumn12, Me._detailColumn13, Me._detailColumn14, Me._lineTotalColumn, Me._detailColumn15, Me._detailColumn16, Me._detailColumn17, Me._detailColumn18, Me._detailColumn19, Me._detailColumn20, Me._detailColumn21, Me._detailColumn22, Me._detailColumn23, Me._referenceColumn, Me._detailColumn24, Me._receivedColumn, Me._detailColumn25, Me._detailColumn26, Me._detailColumn27, Me._detailColumn28, Me._detailColumn29, Me._typeColumn, Me._detailColumn30, Me._qtyColumn, Me._detailColumn31, Me._detailColumn32, Me._detailColumn33, Me._detailColumn34, Me._detailColumn35})
        Me._detailGridView.GridControl = Me._detailGrid
        Me._detailGridView.IndicatorWidth = 30
        Me._detailGridView.Name = "_detailGridView"
        Me._detailGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me._detailGridView.OptionsBehavior.Editable = False
        Me._detailGridView.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me._detailGridView.OptionsBehavior.ReadOnly = True
        Me._detailGridView.OptionsCustomization.AllowSort = False
        Me._detailGridView.OptionsPrint.EnableAppearanceEvenRow = True
        Me._detailGridView.OptionsView.ColumnAutoWidth = False
        Me._detailGridView.OptionsView.ShowFooter = True
        Me._detailGridView.OptionsView.ShowGroupPanel = False
        '
        '_detailColumn1
        '
        Me._detailColumn1.Caption = ""
        Me._detailColumn1.FieldName = ""
        Me._detailColumn1.Name = "_detailColumn1"
        '
        '_detailColumn2
        '
        Me._detailColumn2.Caption = ""
        Me._detailColumn2.FieldName = ""
        Me._detailColumn2.Name = "_detailColumn2"
        '
        '_detailColumn3
        '
        Me._detailColumn3.Caption = ""
        Me._detailColumn3.FieldName = ""
        Me._detailColumn3.Name = "_detailColumn3"
        Me._detailColumn3.Width = 56
        '
        '_detailColumn4
        '
        Me._detailColumn4.Caption = ""
        Me._detailColumn4.FieldName = ""
        Me._detailColumn4.Name = "_detailColumn4"
        Me._detailColumn4.Visible = True
        Me._detailColumn4.VisibleIndex = 23
        '
        '_detailColumn5
        '
        Me._detailColumn5.Caption = ""
        Me._detailColumn5.FieldName = ""
        Me._detailColumn5.Name = "_detailColumn5"
        Me._detailColumn5.Visible = True
        Me._detailColumn5.VisibleIndex = 0
        Me._detailColumn5.Width = 85
        '
        '_detailLineTotalColumn
        '
        Me._detailLineTotalColumn.Caption = "Type:"
        Me._detailLineTotalColumn.FieldName = ""
        Me._detailLineTotalColumn.Name = "_detailLineTotalColumn"
        Me._detailLineTotalColumn.Visible = True
        Me._detailLineTotalColumn.VisibleIndex = 3
        '
        '_detailColumn6
        '
        Me._detailColumn6.Caption = ""
        Me._detailColumn6.FieldName = ""
        Me._detailColumn6.Name = "_detailColumn6"
        Me._detailColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me._detailColumn6.Visible = True
        Me._detailColumn6.VisibleIndex = 1
        Me._detailColumn6.Width = 163
        '
        '_detailColumn7
        '
        Me._detailColumn7.Caption = ""
        Me._detailColumn7.FieldName = ""
        Me._detailColumn7.Name = "_detailColumn7"
        Me._detailColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn7.Visible = True
        Me._detailColumn7.VisibleIndex = 2
        Me._detailColumn7.Width = 49
        '
        '_detailColumn8
        '
        Me._detailColumn8.Caption = ""
        Me._detailColumn8.FieldName = ""
        Me._detailColumn8.Name = "_detailColumn8"
        Me._detailColumn8.OptionsColumn.AllowEdit = False
        Me._detailColumn8.OptionsColumn.AllowFocus = False
        Me._detailColumn8.OptionsColumn.ReadOnly = True
        Me._detailColumn8.Width = 50
        '
        '_taxColumn
        '
        Me._taxColumn.Caption = ""
        Me._taxColumn.FieldName = ""
        Me._taxColumn.Name = "_taxColumn"
        Me._taxColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._taxColumn.Visible = True
        Me._taxColumn.VisibleIndex = 4
        Me._taxColumn.Width = 58
        '
        '_detailColumn9
        '
        Me._detailColumn9.Caption = ""
        Me._detailColumn9.FieldName = ""
        Me._detailColumn9.Name = "_detailColumn9"
        Me._detailColumn9.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn9.Width = 60
        '
        '_detailColumn10
        '
        Me._detailColumn10.Caption = ""
        Me._detailColumn10.FieldName = ""
        Me._detailColumn10.Name = "_detailColumn10"
        Me._detailColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn10.Width = 84
        '
        '_detailColumn11
        '
        Me._detailColumn11.Caption = ""
        Me._detailColumn11.FieldName = ""
        Me._detailColumn11.Name = "_detailColumn11"
        Me._detailColumn11.Visible = True
        Me._detailColumn11.VisibleIndex = 5
        Me._detailColumn11.Width = 58
        '
        '_detailColumn12
        '
        Me._detailColumn12.Caption = ""
        Me._detailColumn12.FieldName = ""
        Me._detailColumn12.Name = "_detailColumn12"
        Me._detailColumn12.OptionsColumn.AllowEdit = False
        Me._detailColumn12.OptionsColumn.ReadOnly = True
        Me._detailColumn12.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn12.Visible = True
        Me._detailColumn12.VisibleIndex = 6
        '
        '_detailColumn13
        '
        Me._detailColumn13.Caption = ""
        Me._detailColumn13.FieldName = ""
        Me._detailColumn13.Name = "_detailColumn13"
        Me._detailColumn13.Visible = True
        Me._detailColumn13.VisibleIndex = 7
        Me._detailColumn13.Width = 68
        '
        '_detailColumn14
        '
        Me._detailColumn14.Caption = ""
        Me._detailColumn14.FieldName = ""
        Me._detailColumn14.Name = "_detailColumn14"
        Me._detailColumn14.Visible = True
        Me._detailColumn14.VisibleIndex = 8
        Me._detailColumn14.Width = 85
        '
        '_lineTotalColumn
        '
        Me._lineTotalColumn.Caption = ""
        Me._lineTotalColumn.FieldName = ""
        Me._lineTotalColumn.Name = "_lineTotalColumn"
        Me._lineTotalColumn.Visible = True
        Me._lineTotalColumn.VisibleIndex = 9
        Me._lineTotalColumn.Width = 72
        '
        '_detailColumn15
        '
        Me._detailColumn15.Caption = ""
        Me._detailColumn15.FieldName = ""
        Me._detailColumn15.Name = "_detailColumn15"
        Me._detailColumn15.Visible = True
        Me._detailColumn15.VisibleIndex = 10
        Me._detailColumn15.Width = 100
        '
        '_detailColumn16
        '
        Me._detailColumn16.Caption = ""
        Me._detailColumn16.FieldName = ""
        Me._detailColumn16.Name = "_detailColumn16"
        Me._detailColumn16.Visible = True
        Me._detailColumn16.VisibleIndex = 11
        '
        '_detailColumn17
        '
        Me._detailColumn17.Caption = ""
        Me._detailColumn17.FieldName = ""
        Me._detailColumn17.Name = "_detailColumn17"
        Me._detailColumn17.Visible = True
        Me._detailColumn17.VisibleIndex = 12
        Me._detailColumn17.Width = 70
        '
        '_detailColumn18
        '
        Me._detailColumn18.Caption = ""
        Me._detailColumn18.FieldName = ""
        Me._detailColumn18.Name = "_detailColumn18"
        Me._detailColumn18.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn18.Visible = True
        Me._detailColumn18.VisibleIndex = 13
        Me._detailColumn18.Width = 100
        '
        '_detailColumn19
        '
        Me._detailColumn19.Caption = ""
        Me._detailColumn19.FieldName = ""
        Me._detailColumn19.Name = "_detailColumn19"
        Me._detailColumn19.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn19.Visible = True
        Me._detailColumn19.VisibleIndex = 14
        '
        '_detailColumn20
        '
        Me._detailColumn20.Caption = ""
        Me._detailColumn20.FieldName = ""
        Me._detailColumn20.Name = "_detailColumn20"
        Me._detailColumn20.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        '
        '_detailColumn21
        '
        Me._detailColumn21.Caption = ""
        Me._detailColumn21.FieldName = ""
        Me._detailColumn21.Name = "_detailColumn21"
        Me._detailColumn21.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn21.Visible = True
        Me._detailColumn21.VisibleIndex = 18
        '
        '_detailColumn22
        '
        Me._detailColumn22.Caption = ""
        Me._detailColumn22.FieldName = ""
        Me._detailColumn22.Name = "_detailColumn22"
        '
        '_detailColumn23
        '
        Me._detailColumn23.Caption = ""
        Me._detailColumn23.FieldName = ""
        Me._detailColumn23.Name = "_detailColumn23"
        Me._detailColumn23.Visible = True
        Me._detailColumn23.VisibleIndex = 15
        '
        '_referenceColumn
        '
        Me._referenceColumn.Caption = ""
        Me._referenceColumn.FieldName = ""
        Me._referenceColumn.Name = "_referenceColumn"
        Me._referenceColumn.Visible = True
        Me._referenceColumn.VisibleIndex = 16
        '
        '_detailColumn24
        '
        Me._detailColumn24.Caption = ""
        Me._detailColumn24.FieldName = ""
        Me._detailColumn24.Name = "_detailColumn24"
        Me._detailColumn24.Visible = True
        Me._detailColumn24.VisibleIndex = 17
        '
        '_receivedColumn
        '
        Me._receivedColumn.Caption = ""
        Me._receivedColumn.FieldName = ""
        Me._receivedColumn.Name = "_receivedColumn"
        Me._receivedColumn.Visible = True
        Me._receivedColumn.VisibleIndex = 19
        '
        '_detailColumn25
        '
        Me._detailColumn25.Caption = ""
        Me._detailColumn25.FieldName = ""
        Me._detailColumn25.Name = "_detailColumn25"
        Me._detailColumn25.Visible = True
        Me._detailColumn25.VisibleIndex = 20
        '
        '_detailColumn26
        '
        Me._detailColumn26.Caption = ""
        Me._detailColumn26.FieldName = ""
        Me._detailColumn26.Name = "_detailColumn26"
        Me._detailColumn26.Visible = True
        Me._detailColumn26.VisibleIndex = 21
        '
        '_detailColumn27
        '
        Me._detailColumn27.Caption = ""
        Me._detailColumn27.FieldName = ""
        Me._detailColumn27.Name = "_detailColumn27"
        Me._detailColumn27.Visible = True
        Me._detailColumn27.VisibleIndex = 22
        '
        '_detailColumn28
        '
        Me._detailColumn28.Caption = ""
        Me._detailColumn28.FieldName = ""
        Me._detailColumn28.Name = "_detailColumn28"
        Me._detailColumn28.Visible = True
        Me._detailColumn28.VisibleIndex = 24
        '
        '_detailColumn29
        '
        Me._detailColumn29.Caption = ""
        Me._detailColumn29.FieldName = ""
        Me._detailColumn29.Name = "_detailColumn29"
        Me._detailColumn29.Visible = True
        Me._detailColumn29.VisibleIndex = 25
        '
        '_typeColumn
        '
        Me._typeColumn.Caption = ""
        Me._typeColumn.FieldName = ""
        Me._typeColumn.Name = "_typeColumn"
        Me._typeColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._typeColumn.Visible = True
        Me._typeColumn.VisibleIndex = 26
        '
        '_detailColumn30
        '
        Me._detailColumn30.Caption = ""
        Me._detailColumn30.FieldName = ""
        Me._detailColumn30.Name = "_detailColumn30"
        Me._detailColumn30.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn30.Visible = True
        Me._detailColumn30.VisibleIndex = 27
        '
        '_qtyColumn
        '
        Me._qtyColumn.Caption = ""
        Me._qtyColumn.FieldName = ""
        Me._qtyColumn.Name = "_qtyColumn"
        Me._qtyColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._qtyColumn.Visible = True
        Me._qtyColumn.VisibleIndex = 28
        '
        '_detailColumn31
        '
        Me._detailColumn31.Caption = ""
        Me._detailColumn31.FieldName = ""
        Me._detailColumn31.Name = "_detailColumn31"
        Me._detailColumn31.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn31.Visible = True
        Me._detailColumn31.VisibleIndex = 29
        '
        '_detailColumn32
        '
        Me._detailColumn32.Caption = ""
        Me._detailColumn32.FieldName = ""
        Me._detailColumn32.Name = "_detailColumn32"
        Me._detailColumn32.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn32.Visible = True
        Me._detailColumn32.VisibleIndex = 30
        '
        '_detailColumn33
        '
        Me._detailColumn33.Caption = ""
        Me._detailColumn33.FieldName = ""
        Me._detailColumn33.Name = "_detailColumn33"
        Me._detailColumn33.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn33.Visible = True
        Me._detailColumn33.VisibleIndex = 31
        '
        '_detailColumn34
        '
        Me._detailColumn34.Caption = ""
        Me._detailColumn34.FieldName = ""
        Me._detailColumn34.Name = "_detailColumn34"
        Me._detailColumn34.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._detailColumn34.Visible = True
        Me._detailColumn34.VisibleIndex = 32
        '
        '_ownerLabel
        '
        Me._ownerLabel.AutoSize = True
        Me._ownerLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerLabel.ForeColor = System.Drawing.Color.Black
        Me._ownerLabel.Location = New System.Drawing.Point(678, 25)
        Me._ownerLabel.Name = "lblEXRate"
        Me._ownerLabel.Size = New System.Drawing.Size(73, 18)
        Me._ownerLabel.TabIndex = 788
        Me._ownerLabel.Text = "Ex Rate (1):"
        '
        '_branchLabel
        '
        Me._branchLabel.AutoSize = True
        Me._branchLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._branchLabel.ForeColor = System.Drawing.Color.Black
        Me._branchLabel.Location = New System.Drawing.Point(707, 57)
        Me._branchLabel.Name = "txtEXRate"
        Me._branchLabel.Size = New System.Drawing.Size(44, 18)
        Me._branchLabel.TabIndex = 786
        Me._branchLabel.Text = "Ex Rate:"
        '
        '_unitLookup
        '
        Me._unitLookup.Enabled = False
        Me._unitLookup.EnterMoveNextControl = True
        Me._unitLookup.Location = New System.Drawing.Point(759, 20)
        Me._unitLookup.Name = "lblCurrency"
        Me._unitLookup.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._unitLookup.Properties.Appearance.Options.UseFont = True
        Me._unitLookup.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._unitLookup.Properties.AppearanceDropDown.Options.UseFont = True
        Me._unitLookup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._unitLookup.Properties.LookAndFeel.SkinName = "Blue"
        Me._unitLookup.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._unitLookup.Properties.NullText = ""
        Me._unitLookup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me._unitLookup.Size = New System.Drawing.Size(208, 28)
        Me._unitLookup.TabIndex = 6
        '
        '_branchLookUp
        '
        Me._branchLookUp.EnterMoveNextControl = True
        Me._branchLookUp.Location = New System.Drawing.Point(759, 52)
        Me._branchLookUp.Name = "lblPeriodTo"
        Me._branchLookUp.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._branchLookUp.Properties.Appearance.Options.UseFont = True
        Me._branchLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._branchLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        EditorButtonImageOptions1.ImageUri.Uri = "NavigationBar/Show"
        Me._branchLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F2))})
        Me._branchLookUp.Properties.LookAndFeel.SkinName = "Money Twins"
        Me._branchLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._branchLookUp.Properties.NullText = ""
        Me._branchLookUp.Size = New System.Drawing.Size(208, 28)
        Me._branchLookUp.TabIndex = 7
        '
        '_categoryLookUp
        '
        Me._categoryLookUp.EnterMoveNextControl = True
        Me._categoryLookUp.Location = New System.Drawing.Point(435, 52)
        Me._categoryLookUp.Name = "lblPeriod"
        Me._categoryLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryLookUp.Properties.Appearance.Options.UseFont = True
        Me._categoryLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._categoryLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        EditorButtonImageOptions2.ImageUri.Uri = "Home/Select"
        Me._categoryLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F2))})
        Me._categoryLookUp.Properties.LookAndFeel.SkinName = "Money Twins"
        Me._categoryLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._categoryLookUp.Properties.NullText = ""
        Me._categoryLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._categoryLookUp.Size = New System.Drawing.Size(230, 28)
        Me._categoryLookUp.TabIndex = 5
        '
        '_mainGrid
        '
        Me._mainGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._mainGrid.ContextMenuStrip = Me._mainGridContextMenu
        GridLevelNode2.RelationName = "Level1"
        Me._mainGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me._mainGrid.Location = New System.Drawing.Point(7, 422)
        Me._mainGrid.LookAndFeel.SkinName = "Money Twins"
        Me._mainGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._mainGrid.MainView = Me._mainGridView
        Me._mainGrid.Name = "cboFilletType"
        Me._mainGrid.Size = New System.Drawing.Size(1126, 79)
        Me._mainGrid.TabIndex = 11
        Me._mainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._mainGridView})
        '
        '_mainGridView
        '
        Me._mainGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._mainGridView.Appearance.FooterPanel.Options.UseFont = True
        Me._mainGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._mainGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._mainGridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._mainGridView.Appearance.Row.Options.UseFont = True
        Me._mainGridView.GridControl = Me._mainGrid
        Me._mainGridView.Name = "_mainGridView"
        Me._mainGridView.OptionsBehavior.Editable = False
        Me._mainGridView.OptionsBehavior.ReadOnly = True
        Me._mainGridView.OptionsView.ShowAutoFilterRow = True
        Me._mainGridView.OptionsView.ShowFooter = True
        Me._mainGridView.OptionsView.ShowGroupPanel = False
        '
        '_regionLabel
        '
        Me._regionLabel.AutoSize = True
        Me._regionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me._regionLabel.Location = New System.Drawing.Point(421, 458)
        Me._regionLabel.Name = "btnShowStatus"
        Me._regionLabel.Size = New System.Drawing.Size(27, 13)
        Me._regionLabel.TabIndex = 784
        Me._regionLabel.Text = "Find"
        Me._regionLabel.Visible = False
        '
        '_fromUnitLookUp
        '
        Me._fromUnitLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._fromUnitLookUp.EnterMoveNextControl = True
        Me._fromUnitLookUp.Location = New System.Drawing.Point(654, 513)
        Me._fromUnitLookUp.Name = "CboItemType"
        Me._fromUnitLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromUnitLookUp.Properties.Appearance.Options.UseFont = True
        Me._fromUnitLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._fromUnitLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me._fromUnitLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._fromUnitLookUp.Properties.LookAndFeel.SkinName = "Blue"
        Me._fromUnitLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._fromUnitLookUp.Properties.NullText = ""
        Me._fromUnitLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._fromUnitLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me._fromUnitLookUp.Size = New System.Drawing.Size(62, 22)
        Me._fromUnitLookUp.TabIndex = 794
        Me._fromUnitLookUp.Tag = ""
        '
        '_toUnitLookUp
        '
        Me._toUnitLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._toUnitLookUp.EnterMoveNextControl = True
        Me._toUnitLookUp.Location = New System.Drawing.Point(745, 513)
        Me._toUnitLookUp.Name = "_toUnitLookUp"
        Me._toUnitLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toUnitLookUp.Properties.Appearance.Options.UseFont = True
        Me._toUnitLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._toUnitLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me._toUnitLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._toUnitLookUp.Properties.LookAndFeel.SkinName = "Money Twins"
        Me._toUnitLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._toUnitLookUp.Properties.NullText = ""
        Me._toUnitLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._toUnitLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me._toUnitLookUp.Size = New System.Drawing.Size(62, 22)
        Me._toUnitLookUp.TabIndex = 795
        Me._toUnitLookUp.Tag = ""
        '
        '_supplierLabel
        '
        Me._supplierLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._supplierLabel.AutoSize = True
        Me._supplierLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._supplierLabel.ForeColor = System.Drawing.Color.Black
        Me._supplierLabel.Location = New System.Drawing.Point(722, 517)
        Me._supplierLabel.Name = "Label38"
        Me._supplierLabel.Size = New System.Drawing.Size(18, 14)
        Me._supplierLabel.TabIndex = 796
        Me._supplierLabel.Text = "in"
        '
        '_detailSaveButton
        '
        Me._detailSaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailSaveButton.BackColor = System.Drawing.SystemColors.Control
        Me._detailSaveButton.Enabled = False
        Me._detailSaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailSaveButton.Image = ImageResources.ExcelIcon
        Me._detailSaveButton.Location = New System.Drawing.Point(975, 507)
        Me._detailSaveButton.Name = "btnShowCurrency"
        Me._detailSaveButton.Size = New System.Drawing.Size(158, 29)
        Me._detailSaveButton.TabIndex = 797
        Me._detailSaveButton.Text = "Conversion Details"
        Me._detailSaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._detailSaveButton.UseVisualStyleBackColor = False
        Me._detailSaveButton.Visible = False
        '
        '_detailColumn35
        '
        Me._detailColumn35.Caption = ""
        Me._detailColumn35.FieldName = ""
        Me._detailColumn35.Name = "_detailColumn35"
        Me._detailColumn35.Visible = True
        Me._detailColumn35.VisibleIndex = 33
        '
        'EntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 541)
        Me.Controls.Add(Me._detailSaveButton)
        Me.Controls.Add(Me._supplierLabel)
        Me.Controls.Add(Me._toUnitLookUp)
        Me.Controls.Add(Me._fromUnitLookUp)
        Me.Controls.Add(Me._regionLabel)
        Me.Controls.Add(Me._findLabel)
        Me.Controls.Add(Me._mainGrid)
        Me.Controls.Add(Me._generateButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._newButton)
        Me.Controls.Add(Me._printButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._exitButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._rangeLabel)
        Me.Controls.Add(Me._endDatePicker)
        Me.Controls.Add(Me._startDatePicker)
        Me.Controls.Add(Me._detailsGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "EntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Management"
        Me._mainGridContextMenu.ResumeLayout(False)
        Me._detailsGroup.ResumeLayout(False)
        Me._detailsGroup.PerformLayout()
        Me._mainTabControl.ResumeLayout(False)
        Me._detailTab2.ResumeLayout(False)
        Me._detailTab2.PerformLayout()
        Me._listTab.ResumeLayout(False)
        Me._listTab.PerformLayout()
        Me._detailTab.ResumeLayout(False)
        Me._detailTab.PerformLayout()
        CType(Me._customerLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._accountLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._detailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._detailContextMenu.ResumeLayout(False)
        CType(Me._detailGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._unitLookup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._branchLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._categoryLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._mainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._mainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._fromUnitLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._toUnitLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me._endDatePicker.Validating, AddressOf Me.OnFormClosing
        AddHandler Me._endDatePicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._startDatePicker.Validating, AddressOf Me.OnFormClosing
        AddHandler Me._startDatePicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._addButton.Click, AddressOf Me.OnNewClick
        AddHandler Me._newButton.Click, AddressOf Me.OnExportClick
        AddHandler Me._printButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me._deleteButton.Click, AddressOf Me.OnSaveClick
        AddHandler Me._exitButton.Click, AddressOf Me.OnCancelClick
        AddHandler Me._saveButton.Click, AddressOf Me.OnPrintClick
        AddHandler Me._generateButton.Click, AddressOf Me.OnRefreshClick
        AddHandler Me._yearCombo.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._yearCombo.Enter, AddressOf Me.UpdateButtonStates
        AddHandler Me._monthPicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._applyButton.Click, AddressOf Me.SaveEntry
        AddHandler Me._remarksBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._remarksBox.Enter, AddressOf Me.MarkAquamarine
        AddHandler Me._remarksBox.Leave, AddressOf Me.MarkWhite
        AddHandler Me._amountBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me._amountBox.Enter, AddressOf Me.MarkAquamarine
        AddHandler Me._amountBox.Leave, AddressOf Me.MarkWhite
        AddHandler Me._editMenuItem.Click, AddressOf Me.EditSelectedRow
        AddHandler Me._datePicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._codeBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me._codeBox.Enter, AddressOf Me.MarkAquamarine
        AddHandler Me._codeBox.Leave, AddressOf Me.MarkWhite
        AddHandler Me._codeBox.Validating, AddressOf Me.WarnOnClosing
        AddHandler Me._qcMenuItem.Click, AddressOf Me.ExportToExcel
        AddHandler Me._mainGridView.Click, AddressOf Me.OnGridRowChanged
        AddHandler Me._mainGridView.DoubleClick, AddressOf Me.OnGridDoubleClick
        AddHandler Me._mainGridView.KeyUp, AddressOf Me.OnGridKeyDown
        AddHandler Me._mainGridView.KeyDown, AddressOf Me.EditGridCell
        AddHandler Me._statusBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._statusBox.Enter, AddressOf Me.MarkAquamarine
        AddHandler Me._statusBox.Leave, AddressOf Me.MarkWhite
        AddHandler Me._priceBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me._priceBox.Enter, AddressOf Me.MarkAquamarine
        AddHandler Me._priceBox.Leave, AddressOf Me.MarkWhite
        AddHandler Me._descriptionBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._descriptionBox.Enter, AddressOf Me.MarkAquamarine
        AddHandler Me._descriptionBox.Leave, AddressOf Me.MarkWhite
        AddHandler Me._nameBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._nameBox.Enter, AddressOf Me.MarkAquamarine
        AddHandler Me._nameBox.Leave, AddressOf Me.MarkWhite
        AddHandler Me._categoryLookUp.Enter, AddressOf Me.HighlightActiveControl
        AddHandler Me._categoryLookUp.Validating, AddressOf Me.LoadUnitOptions
        AddHandler Me._categoryLookUp.KeyDown, AddressOf Me.RefreshProductList
        AddHandler Me._categoryLookUp.ButtonClick, AddressOf Me.SelectProductFromPopup
        AddHandler Me._unitLookup.Enter, AddressOf Me.HighlightActiveControl
        AddHandler Me._unitLookup.KeyDown, AddressOf Me.RefreshUnitList
        AddHandler Me._copyMenuItem.Click, AddressOf Me.EditRecord
        AddHandler Me._pasteMenuItem.Click, AddressOf Me.ViewRecord
        AddHandler Me._branchLookUp.Enter, AddressOf Me.HighlightActiveControl
        AddHandler Me._branchLookUp.KeyDown, AddressOf Me.RefreshSupplierList
        AddHandler Me._branchLookUp.ButtonClick, AddressOf Me.SelectSupplierFromPopup
        AddHandler Me._openButton.Click, AddressOf Me.SaveNewRecord
        AddHandler Me._fromCombo.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._fromCombo.Enter, AddressOf Me.UpdateButtonStates
        AddHandler Me._descriptionBox2.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._fromDatePicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._toCombo.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._toCombo.Enter, AddressOf Me.UpdateButtonStates
        AddHandler Me._codeTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me._saveMenuItem.Click, AddressOf Me.DeleteRecord
        AddHandler Me._cancelMenuItem.Click, AddressOf Me.OpenGridLayoutDesigner
        AddHandler Me._detailGridView.KeyDown, AddressOf Me.HandleGridKeys
        AddHandler Me._accountLookUp.Enter, AddressOf Me.HighlightActiveControl
        AddHandler Me._accountLookUp.KeyDown, AddressOf Me.RefreshAccountList
        AddHandler Me._layoutMenuItem.Click, AddressOf Me.OpenSummaryGridLayout
        AddHandler Me._clearButton.Click, AddressOf Me.CalculateTotals
        AddHandler Me._balanceBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me._balanceBox.Validating, AddressOf Me.RefreshBalance
        AddHandler Me._discountPercentBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me._discountPercentBox.Validating, AddressOf Me.ApplyDiscountPercent
        AddHandler Me._discountAmountBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me._discountAmountBox.Validating, AddressOf Me.ApplyDiscountAmount
        AddHandler Me._customerLookUp.Enter, AddressOf Me.HighlightActiveControl
        AddHandler Me._customerLookUp.KeyDown, AddressOf Me.RefreshReportList
        AddHandler Me._customerLookUp.Validating, AddressOf Me.LookupReferenceCode
        AddHandler Me._detailDeleteMenuItem.Click, AddressOf Me.OpenPrimaryPopup
        AddHandler Me._detailCopyMenuItem.Click, AddressOf Me.OpenSecondaryPopup
        AddHandler Me._detailSaveButton.Click, AddressOf Me.ExecuteInsertProcedure
        AddHandler Me._contractMenuItem.Click, AddressOf Me.ExecuteUpdate
        AddHandler Me._findButton.Click, AddressOf Me.OpenReportSettings
        AddHandler Me._deliveryDatePicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.Load, AddressOf Me.ResetFilters
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

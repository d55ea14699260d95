Partial Class DataEntryForm5
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataEntryForm5))
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.mnAddNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSave = New System.Windows.Forms.ToolStripMenuItem()
        Me._editMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnUnlockAllRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLockAllRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExportFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me._resetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateRangeLabel = New System.Windows.Forms.Label()
        Me.dteLastDate = New System.Windows.Forms.DateTimePicker()
        Me.dteFirstDate = New System.Windows.Forms.DateTimePicker()
        Me._helpButton = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btmAddNew = New System.Windows.Forms.Button()
        Me._editButton = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me._closeButton = New System.Windows.Forms.Button()
        Me.btnPre = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._showColumnMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.grcList = New DevExpress.XtraGrid.GridControl()
        Me.grViewRoad = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._splitContainer = New DevExpress.XtraEditors.SplitContainerControl()
        Me._scrollPanel = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.PanelControl1 = New System.Windows.Forms.GroupBox()
        Me._footerTextBox = New System.Windows.Forms.TextBox()
        Me._footerCaptionLabel = New System.Windows.Forms.Label()
        Me._activeCheckBox = New System.Windows.Forms.CheckBox()
        Me._captionLabel = New System.Windows.Forms.Label()
        Me._includeCheckBox = New System.Windows.Forms.CheckBox()
        Me._auditDateLabel = New System.Windows.Forms.Label()
        Me._auditUserLabel = New System.Windows.Forms.Label()
        Me._auditNoteLabel = New System.Windows.Forms.Label()
        Me._auditLabel = New System.Windows.Forms.Label()
        Me._destinationLabel = New System.Windows.Forms.Label()
        Me.PriceEdit = New System.Windows.Forms.TextBox()
        Me.ProductLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me._sortComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ItemLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.DetailLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.EditSupplierButton = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureEditSuplier = New DevExpress.XtraEditors.SimpleButton()
        Me._cancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SubtotalBox = New System.Windows.Forms.TextBox()
        Me.AmountBox = New System.Windows.Forms.TextBox()
        Me.UnitPriceBox = New System.Windows.Forms.TextBox()
        Me._lengthTextBox = New System.Windows.Forms.TextBox()
        Me._regionTextBox = New System.Windows.Forms.TextBox()
        Me._regionCaptionLabel = New System.Windows.Forms.Label()
        Me._typeCaptionLabel = New System.Windows.Forms.Label()
        Me._statusCaptionLabel = New System.Windows.Forms.Label()
        Me._noteLabel = New System.Windows.Forms.Label()
        Me.RePackingCheck = New System.Windows.Forms.Label()
        Me.TotalBox = New System.Windows.Forms.TextBox()
        Me._detailGrid = New DevExpress.XtraGrid.GridControl()
        Me.grView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._commentEditRepository = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._commentTextEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me._colAudit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._auditTextEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me._colCreated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._colComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._colCommentDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ExtraNote = New System.Windows.Forms.TextBox()
        Me._dateLabel = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.VehicleNumberText = New System.Windows.Forms.Label()
        Me.UnitCostBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me._priceLabel = New System.Windows.Forms.Label()
        Me.EstimateBox = New System.Windows.Forms.TextBox()
        Me.PriceForCustomer = New DevExpress.XtraEditors.LookUpEdit()
        Me.PaymentByCombo = New DevExpress.XtraEditors.LookUpEdit()
        Me.FinishedCombo = New DevExpress.XtraEditors.LookUpEdit()
        Me.MaterialText = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ProvinceComboBox = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ColorForDeliveryCodeText = New System.Windows.Forms.ComboBox()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._entryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.SupVehicleButton = New System.Windows.Forms.TextBox()
        Me._referenceLabel = New System.Windows.Forms.Label()
        Me._amountLabel = New System.Windows.Forms.Label()
        Me.PriceText = New System.Windows.Forms.Label()
        Me._detailPanel = New System.Windows.Forms.Panel()
        Me.RemarkBox = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me._footerLabel = New System.Windows.Forms.Label()
        Me._headerLabel = New System.Windows.Forms.Label()
        Me.ReferenceBox = New System.Windows.Forms.TextBox()
        Me.TypeCombo = New System.Windows.Forms.ComboBox()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me._applyButton = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me._codeCaptionLabel = New System.Windows.Forms.Label()
        Me.QuantityBox = New System.Windows.Forms.TextBox()
        Me.cmbNoiLayHang = New System.Windows.Forms.Label()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.FromDateMaskedBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._commentLabel = New System.Windows.Forms.Label()
        Me._commentComboBox = New System.Windows.Forms.ComboBox()
        Me._commentTextBox = New System.Windows.Forms.TextBox()
        Me._commentButton = New System.Windows.Forms.Button()
        Me._gridContextMenu.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.grcList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grViewRoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._splitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._splitContainer.SuspendLayout()
        Me._scrollPanel.SuspendLayout()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ProductLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._detailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._commentEditRepository, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._commentTextEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._auditTextEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceForCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaymentByCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FinishedCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._detailPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnAddNew, Me.mnSave, Me._editMenuItem, Me.mnUnlockAllRow, Me.mnLockAllRow, Me.mnPrint, Me.mnExportFile, Me.mnExit, Me._resetMenuItem, Me._toolsMenuItem})
        Me._gridContextMenu.Name = "cmMain"
        Me._gridContextMenu.Size = New System.Drawing.Size(198, 224)
        '
        'mnAddNew
        '
        Me.mnAddNew.Name = "mnAddNew"
        Me.mnAddNew.Size = New System.Drawing.Size(197, 22)
        Me.mnAddNew.Text = "Thêm mới"
        Me.mnAddNew.Visible = False
        '
        'mnSave
        '
        Me.mnSave.Name = "mnSave"
        Me.mnSave.Size = New System.Drawing.Size(197, 22)
        Me.mnSave.Text = "Lưu "
        '
        '_editMenuItem
        '
        Me._editMenuItem.Name = "mnDelete"
        Me._editMenuItem.Size = New System.Drawing.Size(197, 22)
        Me._editMenuItem.Text = "Xóa "
        '
        'mnUnlockAllRow
        '
        Me.mnUnlockAllRow.Name = "mnUnlockAllRow"
        Me.mnUnlockAllRow.Size = New System.Drawing.Size(197, 22)
        Me.mnUnlockAllRow.Text = "Mở hết các dòng"
        '
        'mnLockAllRow
        '
        Me.mnLockAllRow.Name = "mnLockAllRow"
        Me.mnLockAllRow.Size = New System.Drawing.Size(197, 22)
        Me.mnLockAllRow.Text = "Khóa hết các dòng"
        '
        'mnPrint
        '
        Me.mnPrint.Name = "mnPrint"
        Me.mnPrint.Size = New System.Drawing.Size(197, 22)
        Me.mnPrint.Text = "In"
        '
        'mnExportFile
        '
        Me.mnExportFile.Name = "mnExportFile"
        Me.mnExportFile.Size = New System.Drawing.Size(197, 22)
        Me.mnExportFile.Text = "Lấy toàn bộ dữ liệu ra File Excel..."
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(197, 22)
        Me.mnExit.Text = "Thoát"
        '
        '_resetMenuItem
        '
        Me._resetMenuItem.Name = "mnUnClosed"
        Me._resetMenuItem.Size = New System.Drawing.Size(197, 22)
        Me._resetMenuItem.Text = "Mở đơn hàng"
        '
        '_toolsMenuItem
        '
        Me._toolsMenuItem.Name = "mnClosedForm"
        Me._toolsMenuItem.Size = New System.Drawing.Size(197, 22)
        Me._toolsMenuItem.Text = "Khóa đơn hàng"
        '
        'DateRangeLabel
        '
        Me.DateRangeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DateRangeLabel.AutoSize = True
        Me.DateRangeLabel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateRangeLabel.ForeColor = System.Drawing.Color.Black
        Me.DateRangeLabel.Location = New System.Drawing.Point(478, 537)
        Me.DateRangeLabel.Name = "DateRangeLabel"
        Me.DateRangeLabel.Size = New System.Drawing.Size(19, 14)
        Me.DateRangeLabel.TabIndex = 100
        Me.DateRangeLabel.Text = ""
        '
        'dteLastDate
        '
        Me.dteLastDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dteLastDate.CustomFormat = "dd/MM/yyyy"
        Me.dteLastDate.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteLastDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteLastDate.Location = New System.Drawing.Point(502, 534)
        Me.dteLastDate.Name = "dteLastDate"
        Me.dteLastDate.Size = New System.Drawing.Size(93, 21)
        Me.dteLastDate.TabIndex = 8
        '
        'dteFirstDate
        '
        Me.dteFirstDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dteFirstDate.CustomFormat = "dd/MM/yyyy"
        Me.dteFirstDate.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteFirstDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteFirstDate.Location = New System.Drawing.Point(379, 534)
        Me.dteFirstDate.Name = "dteFirstDate"
        Me.dteFirstDate.Size = New System.Drawing.Size(93, 21)
        Me.dteFirstDate.TabIndex = 7
        '
        '_helpButton
        '
        Me._helpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._helpButton.BackColor = System.Drawing.SystemColors.Control
        Me._helpButton.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpButton.Image = ImageResources.[next]
        Me._helpButton.Location = New System.Drawing.Point(1058, 527)
        Me._helpButton.Name = "btnNext"
        Me._helpButton.Size = New System.Drawing.Size(79, 29)
        Me._helpButton.TabIndex = 12
        Me._helpButton.Text = "Tiếp"
        Me._helpButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._helpButton.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me.btnEdit.Image = ImageResources.Edit16
        Me.btnEdit.Location = New System.Drawing.Point(245, 527)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(68, 29)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btmAddNew
        '
        Me.btmAddNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btmAddNew.BackColor = System.Drawing.SystemColors.Control
        Me.btmAddNew.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me.btmAddNew.Image = ImageResources.add
        Me.btmAddNew.Location = New System.Drawing.Point(61, 527)
        Me.btmAddNew.Name = "btmAddNew"
        Me.btmAddNew.Size = New System.Drawing.Size(53, 29)
        Me.btmAddNew.TabIndex = 2
        Me.btmAddNew.Text = "Thêm"
        Me.btmAddNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btmAddNew.UseVisualStyleBackColor = False
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.BackColor = System.Drawing.SystemColors.Control
        Me._editButton.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me._editButton.Image = ImageResources.layout
        Me._editButton.Location = New System.Drawing.Point(178, 527)
        Me._editButton.Name = "btnCancel"
        Me._editButton.Size = New System.Drawing.Size(66, 29)
        Me._editButton.TabIndex = 4
        Me._editButton.Text = "Hủy"
        Me._editButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._editButton.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me.btnDelete.Image = ImageResources.del
        Me.btnDelete.Location = New System.Drawing.Point(116, 527)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(60, 29)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Xóa"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.BackColor = System.Drawing.SystemColors.Control
        Me._closeButton.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me._closeButton.Image = ImageResources.down11
        Me._closeButton.Location = New System.Drawing.Point(315, 527)
        Me._closeButton.Name = "btnFirst"
        Me._closeButton.Size = New System.Drawing.Size(61, 29)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "Đầu"
        Me._closeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._closeButton.UseVisualStyleBackColor = False
        '
        'btnPre
        '
        Me.btnPre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPre.BackColor = System.Drawing.SystemColors.Control
        Me.btnPre.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPre.Image = ImageResources.Back
        Me.btnPre.Location = New System.Drawing.Point(5, 527)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(54, 29)
        Me.btnPre.TabIndex = 0
        Me.btnPre.Text = "Trước"
        Me.btnPre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPre.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._showColumnMenuItem})
        Me.ContextMenuStrip1.Name = "MenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(186, 26)
        '
        '_showColumnMenuItem
        '
        Me._showColumnMenuItem.Name = "ToolStripMenuItem1"
        Me._showColumnMenuItem.Size = New System.Drawing.Size(185, 22)
        Me._showColumnMenuItem.Text = "Tìm hàng hóa từ Menu"
        '
        'grcList
        '
        Me.grcList.ContextMenuStrip = Me._gridContextMenu
        Me.grcList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grcList.Location = New System.Drawing.Point(0, 0)
        Me.grcList.LookAndFeel.SkinName = "McSkin"
        Me.grcList.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grcList.MainView = Me.grViewRoad
        Me.grcList.Name = "grcList"
        Me.grcList.Size = New System.Drawing.Size(1138, 136)
        Me.grcList.TabIndex = 13
        Me.grcList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grViewRoad})
        '
        'grViewRoad
        '
        Me.grViewRoad.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.grViewRoad.Appearance.FooterPanel.Options.UseFont = True
        Me.grViewRoad.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.grViewRoad.Appearance.HeaderPanel.Options.UseFont = True
        Me.grViewRoad.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.grViewRoad.Appearance.Row.Options.UseFont = True
        Me.grViewRoad.GridControl = Me.grcList
        Me.grViewRoad.Name = "grViewRoad"
        Me.grViewRoad.OptionsBehavior.Editable = False
        Me.grViewRoad.OptionsBehavior.ReadOnly = True
        Me.grViewRoad.OptionsLayout.Columns.StoreAllOptions = True
        Me.grViewRoad.OptionsView.ShowAutoFilterRow = True
        Me.grViewRoad.OptionsView.ShowFooter = True
        Me.grViewRoad.OptionsView.ShowGroupPanel = False
        '
        '_splitContainer
        '
        Me._splitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._splitContainer.Horizontal = False
        Me._splitContainer.Location = New System.Drawing.Point(3, 2)
        Me._splitContainer.Name = "SplitContainerControl1"
        Me._splitContainer.Panel1.Controls.Add(Me._scrollPanel)
        Me._splitContainer.Panel1.Text = "Panel1"
        Me._splitContainer.Panel2.Controls.Add(Me.AmountLabel)
        Me._splitContainer.Panel2.Controls.Add(Me.grcList)
        Me._splitContainer.Panel2.Text = "Panel2"
        Me._splitContainer.Size = New System.Drawing.Size(1138, 521)
        Me._splitContainer.SplitterPosition = 380
        Me._splitContainer.TabIndex = 1
        Me._splitContainer.Text = "SplitContainerControl1"
        '
        '_scrollPanel
        '
        Me._scrollPanel.Controls.Add(Me.PanelControl1)
        Me._scrollPanel.Controls.Add(Me._detailPanel)
        Me._scrollPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._scrollPanel.Location = New System.Drawing.Point(0, 0)
        Me._scrollPanel.Name = "PanelControl5"
        Me._scrollPanel.Size = New System.Drawing.Size(1138, 380)
        Me._scrollPanel.TabIndex = 0
        Me._scrollPanel.TabStop = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me._footerTextBox)
        Me.PanelControl1.Controls.Add(Me._footerCaptionLabel)
        Me.PanelControl1.Controls.Add(Me._activeCheckBox)
        Me.PanelControl1.Controls.Add(Me._captionLabel)
        Me.PanelControl1.Controls.Add(Me._includeCheckBox)
        Me.PanelControl1.Controls.Add(Me._auditDateLabel)
        Me.PanelControl1.Controls.Add(Me._auditUserLabel)
        Me.PanelControl1.Controls.Add(Me._auditNoteLabel)
        Me.PanelControl1.Controls.Add(Me._auditLabel)
        Me.PanelControl1.Controls.Add(Me._destinationLabel)
        Me.PanelControl1.Controls.Add(Me.PriceEdit)
        Me.PanelControl1.Controls.Add(Me.ProductLookUp)
        Me.PanelControl1.Controls.Add(Me.Label14)
        Me.PanelControl1.Controls.Add(Me._sortComboBox)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.ItemLookUp)
        Me.PanelControl1.Controls.Add(Me.DetailLookUp)
        Me.PanelControl1.Controls.Add(Me.EditSupplierButton)
        Me.PanelControl1.Controls.Add(Me.PictureEditSuplier)
        Me.PanelControl1.Controls.Add(Me._cancelButton)
        Me.PanelControl1.Controls.Add(Me.SubtotalBox)
        Me.PanelControl1.Controls.Add(Me.AmountBox)
        Me.PanelControl1.Controls.Add(Me.UnitPriceBox)
        Me.PanelControl1.Controls.Add(Me._lengthTextBox)
        Me.PanelControl1.Controls.Add(Me._regionTextBox)
        Me.PanelControl1.Controls.Add(Me._regionCaptionLabel)
        Me.PanelControl1.Controls.Add(Me._typeCaptionLabel)
        Me.PanelControl1.Controls.Add(Me._statusCaptionLabel)
        Me.PanelControl1.Controls.Add(Me._noteLabel)
        Me.PanelControl1.Controls.Add(Me.RePackingCheck)
        Me.PanelControl1.Controls.Add(Me.TotalBox)
        Me.PanelControl1.Controls.Add(Me._detailGrid)
        Me.PanelControl1.Controls.Add(Me.ExtraNote)
        Me.PanelControl1.Controls.Add(Me._dateLabel)
        Me.PanelControl1.Controls.Add(Me.Label82)
        Me.PanelControl1.Controls.Add(Me.VehicleNumberText)
        Me.PanelControl1.Controls.Add(Me.UnitCostBox)
        Me.PanelControl1.Controls.Add(Me.Label26)
        Me.PanelControl1.Controls.Add(Me._priceLabel)
        Me.PanelControl1.Controls.Add(Me.EstimateBox)
        Me.PanelControl1.Controls.Add(Me.PriceForCustomer)
        Me.PanelControl1.Controls.Add(Me.PaymentByCombo)
        Me.PanelControl1.Controls.Add(Me.FinishedCombo)
        Me.PanelControl1.Controls.Add(Me.MaterialText)
        Me.PanelControl1.Controls.Add(Me.Label16)
        Me.PanelControl1.Controls.Add(Me.ProvinceComboBox)
        Me.PanelControl1.Controls.Add(Me.Label47)
        Me.PanelControl1.Controls.Add(Me.ColorForDeliveryCodeText)
        Me.PanelControl1.Controls.Add(Me._statusLabel)
        Me.PanelControl1.Controls.Add(Me._entryDatePicker)
        Me.PanelControl1.Controls.Add(Me.SupVehicleButton)
        Me.PanelControl1.Controls.Add(Me._referenceLabel)
        Me.PanelControl1.Controls.Add(Me._amountLabel)
        Me.PanelControl1.Controls.Add(Me.PriceText)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1138, 333)
        Me.PanelControl1.TabIndex = 0
        Me.PanelControl1.TabStop = False
        Me.PanelControl1.Text = "Thông tin chung"
        '
        '_footerTextBox
        '
        Me._footerTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._footerTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._footerTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._footerTextBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._footerTextBox.Location = New System.Drawing.Point(846, 280)
        Me._footerTextBox.MaxLength = 12
        Me._footerTextBox.Name = "ToNumberText"
        Me._footerTextBox.Size = New System.Drawing.Size(90, 27)
        Me._footerTextBox.TabIndex = 23
        Me._footerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_footerCaptionLabel
        '
        Me._footerCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._footerCaptionLabel.AutoSize = True
        Me._footerCaptionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._footerCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._footerCaptionLabel.Location = New System.Drawing.Point(759, 284)
        Me._footerCaptionLabel.Name = "Label98"
        Me._footerCaptionLabel.Size = New System.Drawing.Size(79, 19)
        Me._footerCaptionLabel.TabIndex = 813
        Me._footerCaptionLabel.Text = "Đến (hệ)"
        '
        '_activeCheckBox
        '
        Me._activeCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._activeCheckBox.AutoSize = True
        Me._activeCheckBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._activeCheckBox.Location = New System.Drawing.Point(1018, 284)
        Me._activeCheckBox.Name = "SelfDrivenButton"
        Me._activeCheckBox.Size = New System.Drawing.Size(114, 23)
        Me._activeCheckBox.TabIndex = 25
        Me._activeCheckBox.Text = "Tự tổ chức xe"
        Me._activeCheckBox.UseVisualStyleBackColor = True
        '
        '_captionLabel
        '
        Me._captionLabel.AutoSize = True
        Me._captionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._captionLabel.ForeColor = System.Drawing.Color.Black
        Me._captionLabel.Location = New System.Drawing.Point(304, 264)
        Me._captionLabel.Name = "Label72"
        Me._captionLabel.Size = New System.Drawing.Size(59, 19)
        Me._captionLabel.TabIndex = 811
        Me._captionLabel.Text = "Khối /M3"
        Me._captionLabel.Visible = False
        '
        '_includeCheckBox
        '
        Me._includeCheckBox.AutoSize = True
        Me._includeCheckBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._includeCheckBox.Location = New System.Drawing.Point(195, 26)
        Me._includeCheckBox.Name = "VolumeText"
        Me._includeCheckBox.Size = New System.Drawing.Size(92, 23)
        Me._includeCheckBox.TabIndex = 1
        Me._includeCheckBox.Text = "DVC"
        Me._includeCheckBox.UseVisualStyleBackColor = True
        '
        '_auditDateLabel
        '
        Me._auditDateLabel.BackColor = System.Drawing.SystemColors.Control
        Me._auditDateLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._auditDateLabel.ForeColor = System.Drawing.Color.Black
        Me._auditDateLabel.Location = New System.Drawing.Point(412, 161)
        Me._auditDateLabel.Name = "CustomerComboBox"
        Me._auditDateLabel.Size = New System.Drawing.Size(110, 22)
        Me._auditDateLabel.TabIndex = 810
        Me._auditDateLabel.Text = "DVC"
        Me._auditDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_auditUserLabel
        '
        Me._auditUserLabel.BackColor = System.Drawing.SystemColors.Control
        Me._auditUserLabel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._auditUserLabel.ForeColor = System.Drawing.Color.Black
        Me._auditUserLabel.Location = New System.Drawing.Point(412, 127)
        Me._auditUserLabel.Name = "Label3"
        Me._auditUserLabel.Size = New System.Drawing.Size(110, 22)
        Me._auditUserLabel.TabIndex = 809
        Me._auditUserLabel.Text = "DVC"
        Me._auditUserLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_auditNoteLabel
        '
        Me._auditNoteLabel.BackColor = System.Drawing.SystemColors.Control
        Me._auditNoteLabel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._auditNoteLabel.ForeColor = System.Drawing.Color.Black
        Me._auditNoteLabel.Location = New System.Drawing.Point(412, 93)
        Me._auditNoteLabel.Name = "SenderAddressEdit"
        Me._auditNoteLabel.Size = New System.Drawing.Size(110, 22)
        Me._auditNoteLabel.TabIndex = 808
        Me._auditNoteLabel.Text = "Đỏ"
        Me._auditNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_auditLabel
        '
        Me._auditLabel.AutoSize = True
        Me._auditLabel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._auditLabel.ForeColor = System.Drawing.Color.Black
        Me._auditLabel.Location = New System.Drawing.Point(174, 95)
        Me._auditLabel.Name = "ReceipterAddressEdit"
        Me._auditLabel.Size = New System.Drawing.Size(70, 15)
        Me._auditLabel.TabIndex = 807
        Me._auditLabel.Text = ""
        Me._auditLabel.Visible = False
        '
        '_destinationLabel
        '
        Me._destinationLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._destinationLabel.AutoSize = True
        Me._destinationLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._destinationLabel.ForeColor = System.Drawing.Color.Black
        Me._destinationLabel.Location = New System.Drawing.Point(307, 297)
        Me._destinationLabel.Name = "Label4"
        Me._destinationLabel.Size = New System.Drawing.Size(78, 19)
        Me._destinationLabel.TabIndex = 806
        Me._destinationLabel.Text = "Số vận đơn"
        '
        'PriceEdit
        '
        Me.PriceEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PriceEdit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PriceEdit.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceEdit.Location = New System.Drawing.Point(393, 291)
        Me.PriceEdit.MaxLength = 20
        Me.PriceEdit.Name = "PriceEdit"
        Me.PriceEdit.Size = New System.Drawing.Size(182, 31)
        Me.PriceEdit.TabIndex = 25
        Me.PriceEdit.TabStop = False
        '
        'ProductLookUp
        '
        Me.ProductLookUp.EnterMoveNextControl = True
        Me.ProductLookUp.Location = New System.Drawing.Point(100, 23)
        Me.ProductLookUp.Name = "ProductLookUp"
        Me.ProductLookUp.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLookUp.Properties.Appearance.Options.UseFont = True
        Me.ProductLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.ProductLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.ProductLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ProductLookUp.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.ProductLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProductLookUp.Properties.NullText = ""
        Me.ProductLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.ProductLookUp.Size = New System.Drawing.Size(81, 28)
        Me.ProductLookUp.TabIndex = 0
        Me.ProductLookUp.Tag = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(11, 264)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 19)
        Me.Label14.TabIndex = 804
        Me.Label14.Text = "Chủ hàng"
        '
        '_sortComboBox
        '
        Me._sortComboBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._sortComboBox.FormattingEnabled = True
        Me._sortComboBox.Location = New System.Drawing.Point(100, 260)
        Me._sortComboBox.Name = "NoteEdit"
        Me._sortComboBox.Size = New System.Drawing.Size(198, 27)
        Me._sortComboBox.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(11, 231)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 19)
        Me.Label5.TabIndex = 802
        Me.Label5.Text = "Đ/C"
        '
        'ItemLookUp
        '
        Me.ItemLookUp.EnterMoveNextControl = True
        Me.ItemLookUp.Location = New System.Drawing.Point(100, 158)
        Me.ItemLookUp.Name = "ItemLookUp"
        Me.ItemLookUp.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemLookUp.Properties.Appearance.Options.UseFont = True
        Me.ItemLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.ItemLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.ItemLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ItemLookUp.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.ItemLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ItemLookUp.Properties.NullText = ""
        Me.ItemLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.ItemLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.ItemLookUp.Size = New System.Drawing.Size(270, 28)
        Me.ItemLookUp.TabIndex = 9
        Me.ItemLookUp.TabStop = False
        '
        'DetailLookUp
        '
        Me.DetailLookUp.EnterMoveNextControl = True
        Me.DetailLookUp.Location = New System.Drawing.Point(100, 124)
        Me.DetailLookUp.Name = "DetailLookUp"
        Me.DetailLookUp.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLookUp.Properties.Appearance.Options.UseFont = True
        Me.DetailLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.DetailLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.DetailLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, False, True, False, EditorButtonImageOptions1)})
        Me.DetailLookUp.Properties.LookAndFeel.SkinName = ""
        Me.DetailLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DetailLookUp.Properties.NullText = ""
        Me.DetailLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.DetailLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.DetailLookUp.Size = New System.Drawing.Size(270, 28)
        Me.DetailLookUp.TabIndex = 7
        '
        'EditSupplierButton
        '
        Me.EditSupplierButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditSupplierButton.Appearance.Options.UseFont = True
        Me.EditSupplierButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.EditSupplierButton.ImageOptions.Image = CType(resources.GetObject("EditSupplierButton.ImageOptions.Image"), System.Drawing.Image)
        Me.EditSupplierButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.EditSupplierButton.Location = New System.Drawing.Point(376, 90)
        Me.EditSupplierButton.Name = "EditSupplierButton"
        Me.EditSupplierButton.Size = New System.Drawing.Size(28, 28)
        Me.EditSupplierButton.TabIndex = 6
        Me.EditSupplierButton.TabStop = False
        '
        'PictureEditSuplier
        '
        Me.PictureEditSuplier.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictureEditSuplier.Appearance.Options.UseFont = True
        Me.PictureEditSuplier.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.PictureEditSuplier.ImageOptions.Image = CType(resources.GetObject("PictureEditSuplier.ImageOptions.Image"), System.Drawing.Image)
        Me.PictureEditSuplier.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.PictureEditSuplier.Location = New System.Drawing.Point(376, 124)
        Me.PictureEditSuplier.Name = "PictureEditSuplier"
        Me.PictureEditSuplier.Size = New System.Drawing.Size(28, 28)
        Me.PictureEditSuplier.TabIndex = 8
        Me.PictureEditSuplier.TabStop = False
        '
        '_cancelButton
        '
        Me._cancelButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Appearance.Options.UseFont = True
        Me._cancelButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me._cancelButton.ImageOptions.Image = CType(resources.GetObject("SuppllyCombo.ImageOptions.Image"), System.Drawing.Image)
        Me._cancelButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me._cancelButton.Location = New System.Drawing.Point(376, 158)
        Me._cancelButton.Name = "SuppllyCombo"
        Me._cancelButton.Size = New System.Drawing.Size(28, 28)
        Me._cancelButton.TabIndex = 10
        Me._cancelButton.TabStop = False
        '
        'SubtotalBox
        '
        Me.SubtotalBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubtotalBox.BackColor = System.Drawing.Color.LightCyan
        Me.SubtotalBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SubtotalBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtotalBox.Location = New System.Drawing.Point(846, 248)
        Me.SubtotalBox.MaxLength = 12
        Me.SubtotalBox.Name = "SubtotalBox"
        Me.SubtotalBox.Size = New System.Drawing.Size(90, 27)
        Me.SubtotalBox.TabIndex = 22
        Me.SubtotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AmountBox
        '
        Me.AmountBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountBox.BackColor = System.Drawing.Color.LightCyan
        Me.AmountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountBox.Location = New System.Drawing.Point(846, 216)
        Me.AmountBox.MaxLength = 12
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Size = New System.Drawing.Size(90, 27)
        Me.AmountBox.TabIndex = 21
        Me.AmountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitPriceBox
        '
        Me.UnitPriceBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UnitPriceBox.BackColor = System.Drawing.Color.LightCyan
        Me.UnitPriceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UnitPriceBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitPriceBox.Location = New System.Drawing.Point(846, 184)
        Me.UnitPriceBox.MaxLength = 12
        Me.UnitPriceBox.Name = "UnitPriceBox"
        Me.UnitPriceBox.Size = New System.Drawing.Size(90, 27)
        Me.UnitPriceBox.TabIndex = 20
        Me.UnitPriceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lengthTextBox
        '
        Me._lengthTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._lengthTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._lengthTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._lengthTextBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lengthTextBox.Location = New System.Drawing.Point(595, 248)
        Me._lengthTextBox.MaxLength = 12
        Me._lengthTextBox.Name = "_lengthTextBox"
        Me._lengthTextBox.Size = New System.Drawing.Size(90, 27)
        Me._lengthTextBox.TabIndex = 18
        Me._lengthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_regionTextBox
        '
        Me._regionTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._regionTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._regionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._regionTextBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._regionTextBox.Location = New System.Drawing.Point(595, 216)
        Me._regionTextBox.MaxLength = 12
        Me._regionTextBox.Name = "_regionTextBox"
        Me._regionTextBox.Size = New System.Drawing.Size(90, 27)
        Me._regionTextBox.TabIndex = 17
        Me._regionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_regionCaptionLabel
        '
        Me._regionCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._regionCaptionLabel.AutoSize = True
        Me._regionCaptionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._regionCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._regionCaptionLabel.Location = New System.Drawing.Point(725, 254)
        Me._regionCaptionLabel.Name = "Label86"
        Me._regionCaptionLabel.Size = New System.Drawing.Size(113, 19)
        Me._regionCaptionLabel.TabIndex = 799
        Me._regionCaptionLabel.Text = "Tạm tính /tổng"
        '
        '_typeCaptionLabel
        '
        Me._typeCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._typeCaptionLabel.AutoSize = True
        Me._typeCaptionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._typeCaptionLabel.Location = New System.Drawing.Point(746, 222)
        Me._typeCaptionLabel.Name = "TotalKMText"
        Me._typeCaptionLabel.Size = New System.Drawing.Size(92, 19)
        Me._typeCaptionLabel.TabIndex = 798
        Me._typeCaptionLabel.Text = "Thành tiền "
        '
        '_statusCaptionLabel
        '
        Me._statusCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._statusCaptionLabel.AutoSize = True
        Me._statusCaptionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._statusCaptionLabel.Location = New System.Drawing.Point(721, 190)
        Me._statusCaptionLabel.Name = "TotalWTText"
        Me._statusCaptionLabel.Size = New System.Drawing.Size(117, 19)
        Me._statusCaptionLabel.TabIndex = 797
        Me._statusCaptionLabel.Text = "Đơn giá bán /T"
        '
        '_noteLabel
        '
        Me._noteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._noteLabel.AutoSize = True
        Me._noteLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._noteLabel.ForeColor = System.Drawing.Color.Black
        Me._noteLabel.Location = New System.Drawing.Point(461, 254)
        Me._noteLabel.Name = "DeliveryAddressEdit"
        Me._noteLabel.Size = New System.Drawing.Size(124, 19)
        Me._noteLabel.TabIndex = 796
        Me._noteLabel.Text = "Địa điểm giao hàng"
        '
        'RePackingCheck
        '
        Me.RePackingCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RePackingCheck.AutoSize = True
        Me.RePackingCheck.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RePackingCheck.ForeColor = System.Drawing.Color.Black
        Me.RePackingCheck.Location = New System.Drawing.Point(516, 222)
        Me.RePackingCheck.Name = "RePackingCheck"
        Me.RePackingCheck.Size = New System.Drawing.Size(70, 19)
        Me.RePackingCheck.TabIndex = 795
        Me.RePackingCheck.Text = "đóng thùng"
        '
        'TotalBox
        '
        Me.TotalBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotalBox.BackColor = System.Drawing.Color.MistyRose
        Me.TotalBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TotalBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalBox.Location = New System.Drawing.Point(595, 184)
        Me.TotalBox.MaxLength = 12
        Me.TotalBox.Name = "PaymentExtra"
        Me.TotalBox.Size = New System.Drawing.Size(90, 27)
        Me.TotalBox.TabIndex = 16
        Me.TotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_detailGrid
        '
        Me._detailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailGrid.ContextMenuStrip = Me.ContextMenuStrip1
        Me._detailGrid.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode1.RelationName = "Level1"
        Me._detailGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me._detailGrid.Location = New System.Drawing.Point(536, 20)
        Me._detailGrid.LookAndFeel.SkinName = "Office 2010 Blue"
        Me._detailGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._detailGrid.MainView = Me.grView
        Me._detailGrid.Name = "Label52"
        Me._detailGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemLookUpEdit1, Me._auditTextEdit, Me._commentTextEdit, Me._commentEditRepository})
        Me._detailGrid.Size = New System.Drawing.Size(596, 142)
        Me._detailGrid.TabIndex = 15
        Me._detailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grView})
        '
        'grView
        '
        Me.grView.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me.grView.Appearance.FocusedCell.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.grView.Appearance.FocusedCell.Options.UseFont = True
        Me.grView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grView.Appearance.FocusedRow.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grView.Appearance.FocusedRow.Options.UseFont = True
        Me.grView.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grView.Appearance.FooterPanel.Options.UseFont = True
        Me.grView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grView.Appearance.HeaderPanel.Options.UseFont = True
        Me.grView.Appearance.HorzLine.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.grView.Appearance.HorzLine.Options.UseFont = True
        Me.grView.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grView.Appearance.Row.Options.UseFont = True
        Me.grView.AppearancePrint.EvenRow.Options.UseFont = True
        Me.grView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me._colAudit, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me._colCreated, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me._colComment, Me._colCommentDate})
        Me.grView.GridControl = Me._detailGrid
        Me.grView.IndicatorWidth = 30
        Me.grView.Name = "grView"
        Me.grView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.grView.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.grView.OptionsCustomization.AllowSort = False
        Me.grView.OptionsNavigation.EnterMoveNextColumn = True
        Me.grView.OptionsPrint.EnableAppearanceEvenRow = True
        Me.grView.OptionsView.ColumnAutoWidth = False
        Me.grView.OptionsView.ShowFooter = True
        Me.grView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = ""
        Me.GridColumn1.FieldName = ""
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "DVC"
        Me.GridColumn2.FieldName = "DVC"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = ""
        Me.GridColumn3.ColumnEdit = Me._commentEditRepository
        Me.GridColumn3.FieldName = ""
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        Me.GridColumn3.Width = 49
        '
        '_commentEditRepository
        '
        Me._commentEditRepository.AutoHeight = False
        Me._commentEditRepository.Name = "_commentEditRepository"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = ""
        Me.GridColumn4.ColumnEdit = Me._commentTextEdit
        Me.GridColumn4.FieldName = ""
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 1
        Me.GridColumn4.Width = 50
        '
        '_commentTextEdit
        '
        Me._commentTextEdit.AutoHeight = False
        Me._commentTextEdit.Name = "_commentTextEdit"
        '
        '_colAudit
        '
        Me._colAudit.Caption = ""
        Me._colAudit.ColumnEdit = Me._auditTextEdit
        Me._colAudit.FieldName = ""
        Me._colAudit.Name = "_colAudit"
        Me._colAudit.Visible = True
        Me._colAudit.VisibleIndex = 2
        Me._colAudit.Width = 124
        '
        '_auditTextEdit
        '
        Me._auditTextEdit.AutoHeight = False
        Me._auditTextEdit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._auditTextEdit.Name = "_auditTextEdit"
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = ""
        Me.GridColumn5.FieldName = ""
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 58
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = ""
        Me.GridColumn6.FieldName = ""
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 60
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = ""
        Me.GridColumn7.FieldName = ""
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 84
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = ""
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn8.FieldName = ""
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        Me.GridColumn8.Width = 58
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = ""
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.GridColumn9.FieldName = ""
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        '
        '_colCreated
        '
        Me._colCreated.Caption = ""
        Me._colCreated.FieldName = ""
        Me._colCreated.Name = "_colCreated"
        Me._colCreated.OptionsColumn.AllowEdit = False
        Me._colCreated.OptionsColumn.ReadOnly = True
        Me._colCreated.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me._colCreated.Visible = True
        Me._colCreated.VisibleIndex = 8
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = ""
        Me.GridColumn10.FieldName = ""
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 9
        Me.GridColumn10.Width = 68
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = ""
        Me.GridColumn11.FieldName = ""
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 10
        Me.GridColumn11.Width = 85
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = ""
        Me.GridColumn12.FieldName = ""
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 11
        Me.GridColumn12.Width = 72
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = ""
        Me.GridColumn13.FieldName = ""
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 12
        Me.GridColumn13.Width = 100
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = ""
        Me.GridColumn14.FieldName = ""
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 13
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = ""
        Me.GridColumn15.FieldName = ""
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 14
        Me.GridColumn15.Width = 70
        '
        '_colComment
        '
        Me._colComment.Caption = ""
        Me._colComment.FieldName = ""
        Me._colComment.Name = "_colComment"
        '
        '_colCommentDate
        '
        Me._colCommentDate.Caption = ""
        Me._colCommentDate.FieldName = ""
        Me._colCommentDate.Name = "_colCommentDate"
        '
        'ExtraNote
        '
        Me.ExtraNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExtraNote.BackColor = System.Drawing.Color.LightGreen
        Me.ExtraNote.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExtraNote.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraNote.Location = New System.Drawing.Point(1041, 184)
        Me.ExtraNote.MaxLength = 10
        Me.ExtraNote.Name = "ExtraNote"
        Me.ExtraNote.ReadOnly = True
        Me.ExtraNote.Size = New System.Drawing.Size(90, 27)
        Me.ExtraNote.TabIndex = 19
        Me.ExtraNote.TabStop = False
        Me.ExtraNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_dateLabel
        '
        Me._dateLabel.AutoSize = True
        Me._dateLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateLabel.ForeColor = System.Drawing.Color.Black
        Me._dateLabel.Location = New System.Drawing.Point(11, 95)
        Me._dateLabel.Name = "Label77"
        Me._dateLabel.Size = New System.Drawing.Size(74, 19)
        Me._dateLabel.TabIndex = 139
        Me._dateLabel.Text = "No. Eqpt"
        '
        'Label82
        '
        Me.Label82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(966, 222)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(68, 19)
        Me.Label82.TabIndex = 367
        Me.Label82.Text = "Đơn giá T"
        '
        'VehicleNumberText
        '
        Me.VehicleNumberText.AutoSize = True
        Me.VehicleNumberText.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VehicleNumberText.ForeColor = System.Drawing.Color.Black
        Me.VehicleNumberText.Location = New System.Drawing.Point(11, 129)
        Me.VehicleNumberText.Name = "VehicleNumberText"
        Me.VehicleNumberText.Size = New System.Drawing.Size(77, 19)
        Me.VehicleNumberText.TabIndex = 289
        Me.VehicleNumberText.Text = "Nhà xe car"
        '
        'UnitCostBox
        '
        Me.UnitCostBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UnitCostBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.UnitCostBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UnitCostBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitCostBox.Location = New System.Drawing.Point(1041, 216)
        Me.UnitCostBox.MaxLength = 10
        Me.UnitCostBox.Name = "UnitCostBox"
        Me.UnitCostBox.ReadOnly = True
        Me.UnitCostBox.Size = New System.Drawing.Size(90, 27)
        Me.UnitCostBox.TabIndex = 23
        Me.UnitCostBox.TabStop = False
        Me.UnitCostBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(11, 197)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 19)
        Me.Label26.TabIndex = 302
        Me.Label26.Text = "ĐL Train"
        '
        '_priceLabel
        '
        Me._priceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._priceLabel.AutoSize = True
        Me._priceLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._priceLabel.ForeColor = System.Drawing.Color.Black
        Me._priceLabel.Location = New System.Drawing.Point(999, 254)
        Me._priceLabel.Name = "Label49"
        Me._priceLabel.Size = New System.Drawing.Size(35, 19)
        Me._priceLabel.TabIndex = 368
        Me._priceLabel.Text = "Tạm"
        '
        'EstimateBox
        '
        Me.EstimateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EstimateBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.EstimateBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EstimateBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EstimateBox.Location = New System.Drawing.Point(1041, 248)
        Me.EstimateBox.MaxLength = 10
        Me.EstimateBox.Name = "EstimateBox"
        Me.EstimateBox.ReadOnly = True
        Me.EstimateBox.Size = New System.Drawing.Size(90, 27)
        Me.EstimateBox.TabIndex = 24
        Me.EstimateBox.TabStop = False
        Me.EstimateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PriceForCustomer
        '
        Me.PriceForCustomer.EnterMoveNextControl = True
        Me.PriceForCustomer.Location = New System.Drawing.Point(100, 226)
        Me.PriceForCustomer.Name = "PriceForCustomer"
        Me.PriceForCustomer.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceForCustomer.Properties.Appearance.Options.UseFont = True
        Me.PriceForCustomer.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.PriceForCustomer.Properties.AppearanceDropDown.Options.UseFont = True
        Me.PriceForCustomer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PriceForCustomer.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.PriceForCustomer.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PriceForCustomer.Properties.NullText = ""
        Me.PriceForCustomer.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.PriceForCustomer.Size = New System.Drawing.Size(270, 28)
        Me.PriceForCustomer.TabIndex = 12
        Me.PriceForCustomer.Tag = "1"
        '
        'PaymentByCombo
        '
        Me.PaymentByCombo.EnterMoveNextControl = True
        Me.PaymentByCombo.Location = New System.Drawing.Point(100, 192)
        Me.PaymentByCombo.Name = "PaymentByCombo"
        Me.PaymentByCombo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentByCombo.Properties.Appearance.Options.UseFont = True
        Me.PaymentByCombo.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.PaymentByCombo.Properties.AppearanceDropDown.Options.UseFont = True
        Me.PaymentByCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PaymentByCombo.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.PaymentByCombo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PaymentByCombo.Properties.NullText = ""
        Me.PaymentByCombo.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.PaymentByCombo.Size = New System.Drawing.Size(270, 28)
        Me.PaymentByCombo.TabIndex = 11
        Me.PaymentByCombo.TabStop = False
        Me.PaymentByCombo.Tag = "1"
        '
        'FinishedCombo
        '
        Me.FinishedCombo.EnterMoveNextControl = True
        Me.FinishedCombo.Location = New System.Drawing.Point(100, 90)
        Me.FinishedCombo.Name = "FinishedCombo"
        Me.FinishedCombo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinishedCombo.Properties.Appearance.Options.UseFont = True
        Me.FinishedCombo.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.FinishedCombo.Properties.AppearanceDropDown.Options.UseFont = True
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.FinishedCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, False, True, False, EditorButtonImageOptions2)})
        Me.FinishedCombo.Properties.LookAndFeel.SkinName = "Caramel"
        Me.FinishedCombo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.FinishedCombo.Properties.NullText = ""
        Me.FinishedCombo.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.FinishedCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.FinishedCombo.Size = New System.Drawing.Size(270, 28)
        Me.FinishedCombo.TabIndex = 5
        '
        'MaterialText
        '
        Me.MaterialText.AutoSize = True
        Me.MaterialText.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaterialText.ForeColor = System.Drawing.Color.Black
        Me.MaterialText.Location = New System.Drawing.Point(11, 61)
        Me.MaterialText.Name = "MaterialText"
        Me.MaterialText.Size = New System.Drawing.Size(40, 19)
        Me.MaterialText.TabIndex = 794
        Me.MaterialText.Text = "Cont"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(225, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 19)
        Me.Label16.TabIndex = 766
        Me.Label16.Text = "Tỉnh TP"
        '
        'ProvinceComboBox
        '
        Me.ProvinceComboBox.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinceComboBox.FormattingEnabled = True
        Me.ProvinceComboBox.Items.AddRange(New Object() {"Hồ Chí Minh", "Bình Dương", "Hà Nội"})
        Me.ProvinceComboBox.Location = New System.Drawing.Point(294, 57)
        Me.ProvinceComboBox.Name = "ProvinceComboBox"
        Me.ProvinceComboBox.Size = New System.Drawing.Size(110, 27)
        Me.ProvinceComboBox.TabIndex = 4
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(11, 297)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(54, 19)
        Me.Label47.TabIndex = 765
        Me.Label47.Text = "Màu tem"
        '
        'ColorForDeliveryCodeText
        '
        Me.ColorForDeliveryCodeText.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColorForDeliveryCodeText.FormattingEnabled = True
        Me.ColorForDeliveryCodeText.Items.AddRange(New Object() {"Đỏ", "Vàng", "Xanh", "Trong suốt"})
        Me.ColorForDeliveryCodeText.Location = New System.Drawing.Point(100, 293)
        Me.ColorForDeliveryCodeText.Name = "ColorForDeliveryCodeText"
        Me.ColorForDeliveryCodeText.Size = New System.Drawing.Size(198, 27)
        Me.ColorForDeliveryCodeText.TabIndex = 14
        Me.ColorForDeliveryCodeText.TabStop = False
        '
        '_statusLabel
        '
        Me._statusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Black
        Me._statusLabel.Location = New System.Drawing.Point(962, 190)
        Me._statusLabel.Name = "SupPriceButton"
        Me._statusLabel.Size = New System.Drawing.Size(71, 19)
        Me._statusLabel.TabIndex = 382
        Me._statusLabel.Text = "Giá thuê xe"
        '
        '_entryDatePicker
        '
        Me._entryDatePicker.CustomFormat = "dd/MM/yyyy"
        Me._entryDatePicker.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._entryDatePicker.Location = New System.Drawing.Point(100, 57)
        Me._entryDatePicker.Name = "VinKataButton"
        Me._entryDatePicker.Size = New System.Drawing.Size(117, 27)
        Me._entryDatePicker.TabIndex = 3
        '
        'SupVehicleButton
        '
        Me.SupVehicleButton.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SupVehicleButton.Enabled = False
        Me.SupVehicleButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupVehicleButton.Location = New System.Drawing.Point(294, 24)
        Me.SupVehicleButton.MaxLength = 20
        Me.SupVehicleButton.Name = "SupVehicleButton"
        Me.SupVehicleButton.Size = New System.Drawing.Size(110, 27)
        Me.SupVehicleButton.TabIndex = 2
        Me.SupVehicleButton.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_referenceLabel
        '
        Me._referenceLabel.AutoSize = True
        Me._referenceLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._referenceLabel.ForeColor = System.Drawing.Color.Black
        Me._referenceLabel.Location = New System.Drawing.Point(11, 28)
        Me._referenceLabel.Name = "SupTripButton"
        Me._referenceLabel.Size = New System.Drawing.Size(49, 19)
        Me._referenceLabel.TabIndex = 135
        Me._referenceLabel.Text = "Hệ 40"
        '
        '_amountLabel
        '
        Me._amountLabel.AutoSize = True
        Me._amountLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountLabel.ForeColor = System.Drawing.Color.Black
        Me._amountLabel.Location = New System.Drawing.Point(11, 163)
        Me._amountLabel.Name = "SelectedVehicleButton"
        Me._amountLabel.Size = New System.Drawing.Size(71, 19)
        Me._amountLabel.TabIndex = 295
        Me._amountLabel.Text = "Chọn hàng"
        '
        'PriceText
        '
        Me.PriceText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PriceText.AutoSize = True
        Me.PriceText.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceText.ForeColor = System.Drawing.Color.Black
        Me.PriceText.Location = New System.Drawing.Point(532, 190)
        Me.PriceText.Name = "PriceText"
        Me.PriceText.Size = New System.Drawing.Size(54, 19)
        Me.PriceText.TabIndex = 157
        Me.PriceText.Text = "Giá bán"
        '
        '_detailPanel
        '
        Me._detailPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._detailPanel.Controls.Add(Me.RemarkBox)
        Me._detailPanel.Controls.Add(Me.Label51)
        Me._detailPanel.Controls.Add(Me._footerLabel)
        Me._detailPanel.Controls.Add(Me._headerLabel)
        Me._detailPanel.Controls.Add(Me.ReferenceBox)
        Me._detailPanel.Controls.Add(Me.TypeCombo)
        Me._detailPanel.Controls.Add(Me.DatePicker)
        Me._detailPanel.Controls.Add(Me._applyButton)
        Me._detailPanel.Controls.Add(Me.Label21)
        Me._detailPanel.Controls.Add(Me._codeCaptionLabel)
        Me._detailPanel.Controls.Add(Me.QuantityBox)
        Me._detailPanel.Controls.Add(Me.cmbNoiLayHang)
        Me._detailPanel.Location = New System.Drawing.Point(3, 339)
        Me._detailPanel.Name = "grltaTongHop"
        Me._detailPanel.Size = New System.Drawing.Size(1130, 37)
        Me._detailPanel.TabIndex = 1
        '
        'RemarkBox
        '
        Me.RemarkBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemarkBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RemarkBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarkBox.Location = New System.Drawing.Point(933, 4)
        Me.RemarkBox.MaxLength = 250
        Me.RemarkBox.Name = "ToTimeEdit"
        Me.RemarkBox.Size = New System.Drawing.Size(125, 26)
        Me.RemarkBox.TabIndex = 4
        Me.RemarkBox.TabStop = False
        '
        'Label51
        '
        Me.Label51.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(861, 8)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(66, 18)
        Me.Label51.TabIndex = 191
        Me.Label51.Text = "Book Load"
        '
        '_footerLabel
        '
        Me._footerLabel.AutoSize = True
        Me._footerLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._footerLabel.ForeColor = System.Drawing.Color.Black
        Me._footerLabel.Location = New System.Drawing.Point(273, 8)
        Me._footerLabel.Name = "Cuoc"
        Me._footerLabel.Size = New System.Drawing.Size(37, 18)
        Me._footerLabel.TabIndex = 194
        Me._footerLabel.Text = "Hệ"
        '
        '_headerLabel
        '
        Me._headerLabel.AutoSize = True
        Me._headerLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._headerLabel.ForeColor = System.Drawing.Color.Black
        Me._headerLabel.Location = New System.Drawing.Point(90, 8)
        Me._headerLabel.Name = "Cuoc2"
        Me._headerLabel.Size = New System.Drawing.Size(80, 18)
        Me._headerLabel.TabIndex = 193
        Me._headerLabel.Text = "Booking NO"
        '
        'ReferenceBox
        '
        Me.ReferenceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ReferenceBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceBox.Location = New System.Drawing.Point(173, 4)
        Me.ReferenceBox.MaxLength = 15
        Me.ReferenceBox.Name = "Label24"
        Me.ReferenceBox.Size = New System.Drawing.Size(94, 26)
        Me.ReferenceBox.TabIndex = 0
        Me.ReferenceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TypeCombo
        '
        Me.TypeCombo.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCombo.FormattingEnabled = True
        Me.TypeCombo.Location = New System.Drawing.Point(508, 4)
        Me.TypeCombo.Name = "Label25"
        Me.TypeCombo.Size = New System.Drawing.Size(200, 26)
        Me.TypeCombo.TabIndex = 2
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = "dd/MM/yyyy"
        Me.DatePicker.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(314, 4)
        Me.DatePicker.Name = "Label23"
        Me.DatePicker.Size = New System.Drawing.Size(109, 26)
        Me.DatePicker.TabIndex = 1
        '
        '_applyButton
        '
        Me._applyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._applyButton.BackColor = System.Drawing.Color.DarkSeaGreen
        Me._applyButton.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._applyButton.Location = New System.Drawing.Point(1064, 4)
        Me._applyButton.Name = "Label22"
        Me._applyButton.Size = New System.Drawing.Size(58, 26)
        Me._applyButton.TabIndex = 5
        Me._applyButton.Text = "Bố trí xe"
        Me._applyButton.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(429, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 18)
        Me.Label21.TabIndex = 187
        Me.Label21.Text = "Loại hàng"
        '
        '_codeCaptionLabel
        '
        Me._codeCaptionLabel.AutoSize = True
        Me._codeCaptionLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._codeCaptionLabel.Location = New System.Drawing.Point(717, 8)
        Me._codeCaptionLabel.Name = "Label20"
        Me._codeCaptionLabel.Size = New System.Drawing.Size(38, 18)
        Me._codeCaptionLabel.TabIndex = 189
        Me._codeCaptionLabel.Text = "Xuất"
        '
        'QuantityBox
        '
        Me.QuantityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.QuantityBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityBox.Location = New System.Drawing.Point(761, 4)
        Me.QuantityBox.MaxLength = 7
        Me.QuantityBox.Name = "Label19"
        Me.QuantityBox.Size = New System.Drawing.Size(94, 26)
        Me.QuantityBox.TabIndex = 3
        Me.QuantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbNoiLayHang
        '
        Me.cmbNoiLayHang.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.cmbNoiLayHang.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmbNoiLayHang.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNoiLayHang.ForeColor = System.Drawing.Color.Blue
        Me.cmbNoiLayHang.Location = New System.Drawing.Point(-1, -1)
        Me.cmbNoiLayHang.Name = "cmbNoiLayHang"
        Me.cmbNoiLayHang.Size = New System.Drawing.Size(87, 37)
        Me.cmbNoiLayHang.TabIndex = 187
        Me.cmbNoiLayHang.Text = "Thêm Mã ...."
        Me.cmbNoiLayHang.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.AmountLabel.Location = New System.Drawing.Point(297, 93)
        Me.AmountLabel.Name = "txtCustomerID"
        Me.AmountLabel.Size = New System.Drawing.Size(27, 13)
        Me.AmountLabel.TabIndex = 2
        Me.AmountLabel.Text = "DVC"
        Me.AmountLabel.Visible = False
        '
        'FromDateMaskedBox
        '
        Me.FromDateMaskedBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FromDateMaskedBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FromDateMaskedBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDateMaskedBox.Location = New System.Drawing.Point(627, 533)
        Me.FromDateMaskedBox.MaxLength = 20
        Me.FromDateMaskedBox.Name = "FromDateMaskedBox"
        Me.FromDateMaskedBox.Size = New System.Drawing.Size(50, 23)
        Me.FromDateMaskedBox.TabIndex = 9
        Me.FromDateMaskedBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(607, 537)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 15)
        Me.Label6.TabIndex = 799
        Me.Label6.Text = "Đến"
        '
        '_commentLabel
        '
        Me._commentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._commentLabel.AutoSize = True
        Me._commentLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._commentLabel.ForeColor = System.Drawing.Color.Black
        Me._commentLabel.Location = New System.Drawing.Point(747, 535)
        Me._commentLabel.Name = "CountryCombo"
        Me._commentLabel.Size = New System.Drawing.Size(25, 18)
        Me._commentLabel.TabIndex = 812
        Me._commentLabel.Text = "Láng"
        '
        '_commentComboBox
        '
        Me._commentComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._commentComboBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._commentComboBox.FormattingEnabled = True
        Me._commentComboBox.Items.AddRange(New Object() {"Cont 20", "Cont 40 R", "Cont 40", "Cont lạnh"})
        Me._commentComboBox.Location = New System.Drawing.Point(776, 533)
        Me._commentComboBox.Name = "Label87"
        Me._commentComboBox.Size = New System.Drawing.Size(100, 23)
        Me._commentComboBox.TabIndex = 11
        '
        '_commentTextBox
        '
        Me._commentTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._commentTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._commentTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._commentTextBox.Location = New System.Drawing.Point(682, 533)
        Me._commentTextBox.MaxLength = 20
        Me._commentTextBox.Name = "PictureEdit2"
        Me._commentTextBox.Size = New System.Drawing.Size(60, 23)
        Me._commentTextBox.TabIndex = 10
        Me._commentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_commentButton
        '
        Me._commentButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._commentButton.BackColor = System.Drawing.SystemColors.Control
        Me._commentButton.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._commentButton.Location = New System.Drawing.Point(989, 527)
        Me._commentButton.Name = "PictureEditButton"
        Me._commentButton.Size = New System.Drawing.Size(65, 29)
        Me._commentButton.TabIndex = 813
        Me._commentButton.Text = "Chốt"
        Me._commentButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._commentButton.UseVisualStyleBackColor = False
        Me._commentButton.Visible = False
        '
        'frmInvoiceOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 561)
        Me.Controls.Add(Me._commentButton)
        Me.Controls.Add(Me._commentTextBox)
        Me.Controls.Add(Me._commentLabel)
        Me.Controls.Add(Me._commentComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.FromDateMaskedBox)
        Me.Controls.Add(Me._splitContainer)
        Me.Controls.Add(Me._helpButton)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btmAddNew)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me.btnPre)
        Me.Controls.Add(Me.DateRangeLabel)
        Me.Controls.Add(Me.dteLastDate)
        Me.Controls.Add(Me.dteFirstDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmInvoiceOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đơn hàng"
        Me._gridContextMenu.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.grcList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grViewRoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._splitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me._splitContainer.ResumeLayout(False)
        Me._scrollPanel.ResumeLayout(False)
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.ProductLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._detailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._commentEditRepository, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._commentTextEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._auditTextEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceForCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaymentByCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FinishedCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me._detailPanel.ResumeLayout(False)
        Me._detailPanel.PerformLayout()
        AddHandler Me.dteLastDate.Validating, AddressOf Me.HandleFormClosing
        AddHandler Me.dteLastDate.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.dteFirstDate.Validating, AddressOf Me.HandleFormClosing
        AddHandler Me.dteFirstDate.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.btnEdit.Click, AddressOf Me.HandleRefreshClick
        AddHandler Me.btmAddNew.Click, AddressOf Me.HandleSaveClick
        AddHandler Me._editButton.Click, AddressOf Me.HandleDeleteClick
        AddHandler Me.btnDelete.Click, AddressOf Me.ValidateAndSave
        AddHandler Me._closeButton.Click, AddressOf Me.HandleResetClick
        AddHandler Me.btnPre.Click, AddressOf Me.HandlePrintClick
        AddHandler Me._helpButton.Click, AddressOf Me.HandleAmountChanged
        AddHandler Me.mnAddNew.Click, AddressOf Me.EditSelected
        AddHandler Me.mnSave.Click, AddressOf Me.ExportToExcel
        AddHandler Me.grViewRoad.Click, AddressOf Me.HandleRecordChanged
        AddHandler Me.grViewRoad.DoubleClick, AddressOf Me.HandleEditClick
        AddHandler Me.grViewRoad.KeyUp, AddressOf Me.HandleFormKeyDown
        AddHandler Me.grViewRoad.KeyDown, AddressOf Me.OpenEditorOnF2
        AddHandler Me.mnUnlockAllRow.Click, AddressOf Me.PrintStandard
        AddHandler Me._editMenuItem.Click, AddressOf Me.PrintDetailed
        AddHandler Me.mnLockAllRow.Click, AddressOf Me.PrintSummary
        AddHandler Me.mnExit.Click, AddressOf Me.OpenFirstSelectionPopup
        AddHandler Me.mnExportFile.Click, AddressOf Me.ShowHelpTopic
        AddHandler Me._showColumnMenuItem.Click, AddressOf Me.OpenSecondSelectionPopup
        AddHandler Me._detailGrid.Enter, AddressOf Me.FocusKeyColumn
        AddHandler Me.grView.CellValueChanged, AddressOf Me.RecalculateRowTotals
        AddHandler Me.grView.KeyDown, AddressOf Me.HandleGridKeyDown
        AddHandler Me.grView.CellValueChanging, AddressOf Me.MarkDataDirty
        AddHandler Me.grView.ShownEditor, AddressOf Me.InvokeOnGridView
        AddHandler Me.grView.CustomDrawRowIndicator, AddressOf Me.DrawRowIndicator
        AddHandler Me.grView.FocusedColumnChanged, AddressOf Me.HandleFocusedColumnChanged
        AddHandler Me.PriceForCustomer.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.PriceForCustomer.KeyDown, AddressOf Me.RefreshEditorOnF5
        AddHandler Me.PriceForCustomer.Validating, AddressOf Me.SyncRecordsOnValidate
        AddHandler Me.PriceForCustomer.Enter, AddressOf Me.HighlightFocusedControl
        AddHandler Me.PaymentByCombo.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.PaymentByCombo.KeyDown, AddressOf Me.RefreshEditorOnF5
        AddHandler Me.PaymentByCombo.Validating, AddressOf Me.SyncRecordsOnValidate
        AddHandler Me.PaymentByCombo.Enter, AddressOf Me.HighlightFocusedControl
        AddHandler Me.ProvinceComboBox.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.ProvinceComboBox.Enter, AddressOf Me.InitializeOnShown
        AddHandler Me.ProvinceComboBox.Validating, AddressOf Me.ValidateModeSelection
        AddHandler Me.ColorForDeliveryCodeText.KeyPress, AddressOf Me.HandleCodeKeyPress
        AddHandler Me.ColorForDeliveryCodeText.Enter, AddressOf Me.InitializeOnShown
        AddHandler Me._entryDatePicker.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.SupVehicleButton.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me.SupVehicleButton.Enter, AddressOf Me.HighlightAquamarineEnter
        AddHandler Me.SupVehicleButton.Leave, AddressOf Me.ResetBackgroundWhite
        AddHandler Me.SupVehicleButton.Validating, AddressOf Me.ValidateOnClosing
        AddHandler Me.TypeCombo.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.TypeCombo.Enter, AddressOf Me.InitializeOnShown
        AddHandler Me.DatePicker.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me._applyButton.Click, AddressOf Me.OnSaveClicked
        AddHandler Me.RemarkBox.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.RemarkBox.Enter, AddressOf Me.HighlightAquamarineEnter
        AddHandler Me.RemarkBox.Leave, AddressOf Me.ResetBackgroundWhite
        AddHandler Me.QuantityBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.QuantityBox.Enter, AddressOf Me.HighlightAquamarineEnter
        AddHandler Me.QuantityBox.Leave, AddressOf Me.ResetBackgroundWhite
        AddHandler Me.SubtotalBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.SubtotalBox.Validating, AddressOf Me.FlushPendingUpdates
        AddHandler Me.AmountBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.AmountBox.Validating, AddressOf Me.FlushPendingUpdates
        AddHandler Me.UnitPriceBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.UnitPriceBox.Validating, AddressOf Me.FlushPendingUpdates
        AddHandler Me._lengthTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me._lengthTextBox.Validating, AddressOf Me.FlushPendingUpdates
        AddHandler Me._regionTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me._regionTextBox.Validating, AddressOf Me.FlushPendingUpdates
        AddHandler Me.TotalBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.TotalBox.TextChanged, AddressOf Me.OnIdleClick
        AddHandler Me.TotalBox.Validating, AddressOf Me.HandleQuantityValidating
        AddHandler Me.ExtraNote.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.UnitCostBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.EstimateBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.EstimateBox.KeyDown, AddressOf Me.HandleUndoKey
        AddHandler Me.EditSupplierButton.Click, AddressOf Me.CommitFirstBatch
        AddHandler Me.PictureEditSuplier.Click, AddressOf Me.CommitSecondBatch
        AddHandler Me._cancelButton.Click, AddressOf Me.CommitThirdBatch
        AddHandler Me.RepositoryItemTextEdit1.Leave, AddressOf Me.ValidateLeaveEditor
        AddHandler Me.RepositoryItemLookUpEdit1.EditValueChanged, AddressOf Me.RefreshGridTotals
        AddHandler Me.RepositoryItemLookUpEdit1.Popup, AddressOf Me.NoOpHandler
        AddHandler Me.ItemLookUp.KeyDown, AddressOf Me.ConfirmThirdEntryOnEnter
        AddHandler Me.ItemLookUp.Enter, AddressOf Me.HighlightFocusedControl
        AddHandler Me.ItemLookUp.Validating, AddressOf Me.RefreshSummaryText
        AddHandler Me.DetailLookUp.Validating, AddressOf Me.LoadDetailRows
        AddHandler Me.DetailLookUp.KeyDown, AddressOf Me.ConfirmSecondEntryOnEnter
        AddHandler Me.DetailLookUp.Enter, AddressOf Me.HighlightFocusedControl
        AddHandler Me.FinishedCombo.Validating, AddressOf Me.SaveCurrentSelection
        AddHandler Me.FinishedCombo.KeyDown, AddressOf Me.ConfirmEntryOnEnter
        AddHandler Me.FinishedCombo.Enter, AddressOf Me.HighlightFocusedControl
        AddHandler Me.mnPrint.Click, AddressOf Me.DeleteRecord
        AddHandler Me._sortComboBox.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me._sortComboBox.Enter, AddressOf Me.InitializeOnShown
        AddHandler Me.ProductLookUp.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me.ProductLookUp.Enter, AddressOf Me.HighlightFocusedControl
        AddHandler Me.ProductLookUp.Validating, AddressOf Me.SaveFilterState
        AddHandler Me.ProductLookUp.KeyDown, AddressOf Me.ReloadOnF5
        AddHandler Me.PriceEdit.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me._resetMenuItem.Click, AddressOf Me.ProcessCheckoutRequest
        AddHandler Me._auditTextEdit.Enter, AddressOf Me.ShowFirstHint
        AddHandler Me._auditTextEdit.Leave, AddressOf Me.PreviewSelectedRow
        AddHandler Me._auditTextEdit.Validating, AddressOf Me.HandleCellValidating
        AddHandler Me._includeCheckBox.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me._includeCheckBox.CheckedChanged, AddressOf Me.SaveStateOnExit
        AddHandler Me._commentTextEdit.Enter, AddressOf Me.ShowSecondHint
        AddHandler Me._commentTextEdit.KeyPress, AddressOf Me.HandleEnterKey
        AddHandler Me._commentComboBox.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me._commentComboBox.Enter, AddressOf Me.InitializeOnShown
        AddHandler Me._commentTextBox.KeyPress, AddressOf Me.HandleQuantityKeyPress
        AddHandler Me._commentButton.Click, AddressOf Me.HandleOpenClick
        AddHandler Me._commentEditRepository.KeyPress, AddressOf Me.HandleEnterKey
        AddHandler Me._commentEditRepository.Validating, AddressOf Me.RecalculateRow
        AddHandler Me.ReferenceBox.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me._activeCheckBox.KeyPress, AddressOf Me.HandleEnterKeyPress
        AddHandler Me._activeCheckBox.CheckedChanged, AddressOf Me.HandleTypeChanged
        AddHandler Me._toolsMenuItem.Click, AddressOf Me.HandleDeleteClick2
        AddHandler Me._footerTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me._footerTextBox.Validating, AddressOf Me.FlushPendingUpdates
        AddHandler Me.Load, AddressOf Me.HandleFormLoad
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

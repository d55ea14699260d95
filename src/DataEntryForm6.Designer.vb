Partial Class DataEntryForm6
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValueLabel = New System.Windows.Forms.Label()
        Me.RemarkBox = New System.Windows.Forms.TextBox()
        Me.FilterLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.FilterLabel = New System.Windows.Forms.Label()
        Me.FilterCombo = New System.Windows.Forms.ComboBox()
        Me.ItemLabel = New System.Windows.Forms.Label()
        Me.QuantityBox = New System.Windows.Forms.TextBox()
        Me.AmountBox = New System.Windows.Forms.TextBox()
        Me.DiscountBox = New System.Windows.Forms.TextBox()
        Me.ReferenceBox = New System.Windows.Forms.TextBox()
        Me.CategoryBox = New System.Windows.Forms.TextBox()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.PriceLabel = New System.Windows.Forms.Label()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.AmountBox2 = New System.Windows.Forms.TextBox()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColumnCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SearchEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColumnAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PriceEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColumnSelection = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.QuantityEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColumnStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnOwner = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnLookup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupTextEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColumnSelect = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookUpRepository = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColumnTotal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnNote = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NoteEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColumnCreated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnUpdated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnReference = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColumnCategory = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CreatedBox = New System.Windows.Forms.TextBox()
        Me.CreatedLabel = New System.Windows.Forms.Label()
        Me.UpdatedBox = New System.Windows.Forms.TextBox()
        Me.CustomerLabel = New System.Windows.Forms.Label()
        Me.UpdatedLabel = New System.Windows.Forms.Label()
        Me.OwnerBox = New System.Windows.Forms.TextBox()
        Me.ItemLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._customerLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StatusCombo = New System.Windows.Forms.ComboBox()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.TypeCombo = New System.Windows.Forms.ComboBox()
        Me.OwnerLabel = New System.Windows.Forms.Label()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.QuantityLabel = New System.Windows.Forms.Label()
        Me.GroupLabel = New System.Windows.Forms.Label()
        Me.NoteEditLabel = New System.Windows.Forms.Label()
        Me.DetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.ResultContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ResultCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.FilterGroup = New System.Windows.Forms.GroupBox()
        Me.NoteBox = New System.Windows.Forms.TextBox()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me._editButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.FromDateLabel = New System.Windows.Forms.Label()
        Me.ToDateLabel = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.FromDatePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.SearchCaptionLabel = New System.Windows.Forms.Label()
        Me.FilterBox = New System.Windows.Forms.TextBox()
        Me.FilterCaptionLabel = New System.Windows.Forms.Label()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.FilterLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookupTextEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpRepository, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._customerLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ResultContextMenu.SuspendLayout()
        CType(Me.DetailView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.SystemColors.Control
        Me.OkButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Image = ImageResources.bznt
        Me.OkButton.Location = New System.Drawing.Point(134, 502)
        Me.OkButton.Name = ""
        Me.OkButton.Size = New System.Drawing.Size(64, 29)
        Me.OkButton.TabIndex = 3
        Me.OkButton.Text = ""
        Me.OkButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OkButton.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Image = CType(ImageResources.bzmb, System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(358, 502)
        Me.CancelButton.Name = ""
        Me.CancelButton.Size = New System.Drawing.Size(66, 29)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Text = ""
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem})
        Me.GridContextMenu.Name = ""
        Me.GridContextMenu.Size = New System.Drawing.Size(186, 26)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = ""
        Me.CopyMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.CopyMenuItem.Text = ""
        '
        'ValueLabel
        '
        Me.ValueLabel.AutoSize = True
        Me.ValueLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel.ForeColor = System.Drawing.Color.Black
        Me.ValueLabel.Location = New System.Drawing.Point(394, 262)
        Me.ValueLabel.Name = ""
        Me.ValueLabel.Size = New System.Drawing.Size(74, 18)
        Me.ValueLabel.TabIndex = 806
        Me.ValueLabel.Text = ""
        '
        'RemarkBox
        '
        Me.RemarkBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RemarkBox.Enabled = False
        Me.RemarkBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarkBox.Location = New System.Drawing.Point(475, 258)
        Me.RemarkBox.MaxLength = 20
        Me.RemarkBox.Name = ""
        Me.RemarkBox.Size = New System.Drawing.Size(198, 27)
        Me.RemarkBox.TabIndex = 18
        Me.RemarkBox.TabStop = False
        '
        'FilterLookUp
        '
        Me.FilterLookUp.EnterMoveNextControl = True
        Me.FilterLookUp.Location = New System.Drawing.Point(88, 59)
        Me.FilterLookUp.Name = ""
        Me.FilterLookUp.Properties.Appearance.Font = New System.Drawing.Font("", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterLookUp.Properties.Appearance.Options.UseFont = True
        Me.FilterLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("", 12.0!)
        Me.FilterLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.FilterLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FilterLookUp.Properties.LookAndFeel.SkinName = ""
        Me.FilterLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.FilterLookUp.Properties.NullText = ""
        Me.FilterLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.FilterLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.FilterLookUp.Size = New System.Drawing.Size(81, 28)
        Me.FilterLookUp.TabIndex = 2
        Me.FilterLookUp.Tag = ""
        '
        'FilterLabel
        '
        Me.FilterLabel.AutoSize = True
        Me.FilterLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterLabel.ForeColor = System.Drawing.Color.Black
        Me.FilterLabel.Location = New System.Drawing.Point(7, 198)
        Me.FilterLabel.Name = ""
        Me.FilterLabel.Size = New System.Drawing.Size(73, 18)
        Me.FilterLabel.TabIndex = 804
        Me.FilterLabel.Text = ""
        '
        'FilterCombo
        '
        Me.FilterCombo.Enabled = False
        Me.FilterCombo.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCombo.FormattingEnabled = True
        Me.FilterCombo.Location = New System.Drawing.Point(88, 194)
        Me.FilterCombo.Name = ""
        Me.FilterCombo.Size = New System.Drawing.Size(198, 27)
        Me.FilterCombo.TabIndex = 7
        '
        'ItemLabel
        '
        Me.ItemLabel.AutoSize = True
        Me.ItemLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemLabel.ForeColor = System.Drawing.Color.Black
        Me.ItemLabel.Location = New System.Drawing.Point(7, 165)
        Me.ItemLabel.Name = ""
        Me.ItemLabel.Size = New System.Drawing.Size(22, 18)
        Me.ItemLabel.TabIndex = 802
        Me.ItemLabel.Text = ""
        '
        'QuantityBox
        '
        Me.QuantityBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QuantityBox.BackColor = System.Drawing.Color.LightCyan
        Me.QuantityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.QuantityBox.Enabled = False
        Me.QuantityBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityBox.Location = New System.Drawing.Point(836, 223)
        Me.QuantityBox.MaxLength = 12
        Me.QuantityBox.Name = ""
        Me.QuantityBox.Size = New System.Drawing.Size(90, 27)
        Me.QuantityBox.TabIndex = 15
        Me.QuantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AmountBox
        '
        Me.AmountBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountBox.BackColor = System.Drawing.Color.LightCyan
        Me.AmountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountBox.Enabled = False
        Me.AmountBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountBox.Location = New System.Drawing.Point(836, 190)
        Me.AmountBox.MaxLength = 12
        Me.AmountBox.Name = ""
        Me.AmountBox.Size = New System.Drawing.Size(90, 27)
        Me.AmountBox.TabIndex = 14
        Me.AmountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DiscountBox
        '
        Me.DiscountBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DiscountBox.BackColor = System.Drawing.Color.LightCyan
        Me.DiscountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountBox.Enabled = False
        Me.DiscountBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountBox.Location = New System.Drawing.Point(836, 157)
        Me.DiscountBox.MaxLength = 12
        Me.DiscountBox.Name = ""
        Me.DiscountBox.Size = New System.Drawing.Size(90, 27)
        Me.DiscountBox.TabIndex = 13
        Me.DiscountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReferenceBox
        '
        Me.ReferenceBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReferenceBox.BackColor = System.Drawing.Color.LightCyan
        Me.ReferenceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ReferenceBox.Enabled = False
        Me.ReferenceBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceBox.Location = New System.Drawing.Point(583, 223)
        Me.ReferenceBox.MaxLength = 12
        Me.ReferenceBox.Name = ""
        Me.ReferenceBox.Size = New System.Drawing.Size(90, 27)
        Me.ReferenceBox.TabIndex = 12
        Me.ReferenceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CategoryBox
        '
        Me.CategoryBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CategoryBox.BackColor = System.Drawing.Color.LightCyan
        Me.CategoryBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CategoryBox.Enabled = False
        Me.CategoryBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryBox.Location = New System.Drawing.Point(583, 190)
        Me.CategoryBox.MaxLength = 12
        Me.CategoryBox.Name = ""
        Me.CategoryBox.Size = New System.Drawing.Size(90, 27)
        Me.CategoryBox.TabIndex = 11
        Me.CategoryBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotalLabel
        '
        Me.TotalLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalLabel.Location = New System.Drawing.Point(714, 227)
        Me.TotalLabel.Name = ""
        Me.TotalLabel.Size = New System.Drawing.Size(114, 19)
        Me.TotalLabel.TabIndex = 799
        Me.TotalLabel.Text = ""
        '
        'CategoryLabel
        '
        Me.CategoryLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(735, 194)
        Me.CategoryLabel.Name = ""
        Me.CategoryLabel.Size = New System.Drawing.Size(93, 19)
        Me.CategoryLabel.TabIndex = 798
        Me.CategoryLabel.Text = ""
        '
        'NoteLabel
        '
        Me.NoteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Black
        Me.NoteLabel.Location = New System.Drawing.Point(710, 161)
        Me.NoteLabel.Name = ""
        Me.NoteLabel.Size = New System.Drawing.Size(118, 19)
        Me.NoteLabel.TabIndex = 797
        Me.NoteLabel.Text = ""
        '
        'PriceLabel
        '
        Me.PriceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceLabel.ForeColor = System.Drawing.Color.Black
        Me.PriceLabel.Location = New System.Drawing.Point(449, 227)
        Me.PriceLabel.Name = ""
        Me.PriceLabel.Size = New System.Drawing.Size(126, 19)
        Me.PriceLabel.TabIndex = 796
        Me.PriceLabel.Text = ""
        '
        'AmountLabel
        '
        Me.AmountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(504, 194)
        Me.AmountLabel.Name = ""
        Me.AmountLabel.Size = New System.Drawing.Size(71, 19)
        Me.AmountLabel.TabIndex = 795
        Me.AmountLabel.Text = ""
        '
        'AmountBox2
        '
        Me.AmountBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountBox2.BackColor = System.Drawing.Color.MistyRose
        Me.AmountBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountBox2.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountBox2.Location = New System.Drawing.Point(583, 157)
        Me.AmountBox2.MaxLength = 12
        Me.AmountBox2.Name = ""
        Me.AmountBox2.Size = New System.Drawing.Size(90, 27)
        Me.AmountBox2.TabIndex = 10
        Me.AmountBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MainGrid
        '
        Me.MainGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.ContextMenuStrip = Me.GridContextMenu
        Me.MainGrid.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode1.RelationName = ""
        Me.MainGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.MainGrid.Location = New System.Drawing.Point(348, 17)
        Me.MainGrid.LookAndFeel.SkinName = ""
        Me.MainGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = ""
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.LookupTextEdit, Me.LookUpRepository, Me.QuantityEdit, Me.PriceEdit, Me.NoteEdit, Me.SearchEdit})
        Me.MainGrid.Size = New System.Drawing.Size(770, 129)
        Me.MainGrid.TabIndex = 9
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me.MainGridView.Appearance.FocusedCell.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.MainGridView.Appearance.FocusedCell.Options.UseFont = True
        Me.MainGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(128, 255, 255)
        Me.MainGridView.Appearance.FocusedRow.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.MainGridView.Appearance.FocusedRow.Options.UseFont = True
        Me.MainGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("", 9.0!)
        Me.MainGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.MainGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.MainGridView.Appearance.HorzLine.Font = New System.Drawing.Font("", 9.75!)
        Me.MainGridView.Appearance.HorzLine.Options.UseFont = True
        Me.MainGridView.Appearance.Row.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.Row.Options.UseFont = True
        Me.MainGridView.AppearancePrint.EvenRow.Options.UseFont = True
        Me.MainGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColumnCode, Me.ColumnName, Me.ColumnDate, Me.ColumnAmount, Me.ColumnSelection, Me.ColumnStatus, Me.ColumnType, Me.ColumnOwner, Me.ColumnLookup, Me.ColumnSelect, Me.ColumnTotal, Me.ColumnPrice, Me.ColumnNote, Me.ColumnCreated, Me.ColumnUpdated, Me.ColumnReference, Me.ColumnCategory})
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.IndicatorWidth = 30
        Me.MainGridView.Name = ""
        Me.MainGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainGridView.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.MainGridView.OptionsCustomization.AllowSort = False
        Me.MainGridView.OptionsNavigation.EnterMoveNextColumn = True
        Me.MainGridView.OptionsPrint.EnableAppearanceEvenRow = True
        Me.MainGridView.OptionsView.ColumnAutoWidth = False
        Me.MainGridView.OptionsView.ShowFooter = True
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        'ColumnCode
        '
        Me.ColumnCode.Caption = ""
        Me.ColumnCode.FieldName = ""
        Me.ColumnCode.Name = ""
        '
        'ColumnName
        '
        Me.ColumnName.Caption = ""
        Me.ColumnName.FieldName = ""
        Me.ColumnName.Name = ""
        '
        'ColumnDate
        '
        Me.ColumnDate.Caption = ""
        Me.ColumnDate.ColumnEdit = Me.SearchEdit
        Me.ColumnDate.FieldName = ""
        Me.ColumnDate.Name = ""
        Me.ColumnDate.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ColumnDate.Visible = True
        Me.ColumnDate.VisibleIndex = 0
        Me.ColumnDate.Width = 49
        '
        'SearchEdit
        '
        Me.SearchEdit.AutoHeight = False
        Me.SearchEdit.Name = ""
        '
        'ColumnAmount
        '
        Me.ColumnAmount.Caption = ""
        Me.ColumnAmount.ColumnEdit = Me.PriceEdit
        Me.ColumnAmount.FieldName = ""
        Me.ColumnAmount.Name = ""
        Me.ColumnAmount.Visible = True
        Me.ColumnAmount.VisibleIndex = 1
        Me.ColumnAmount.Width = 50
        '
        'PriceEdit
        '
        Me.PriceEdit.AutoHeight = False
        Me.PriceEdit.Name = ""
        '
        'ColumnSelection
        '
        Me.ColumnSelection.Caption = ""
        Me.ColumnSelection.ColumnEdit = Me.QuantityEdit
        Me.ColumnSelection.FieldName = ""
        Me.ColumnSelection.Name = ""
        Me.ColumnSelection.Visible = True
        Me.ColumnSelection.VisibleIndex = 2
        Me.ColumnSelection.Width = 124
        '
        'QuantityEdit
        '
        Me.QuantityEdit.AutoHeight = False
        Me.QuantityEdit.Name = ""
        '
        'ColumnStatus
        '
        Me.ColumnStatus.Caption = ""
        Me.ColumnStatus.FieldName = ""
        Me.ColumnStatus.Name = ""
        Me.ColumnStatus.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ColumnStatus.Visible = True
        Me.ColumnStatus.VisibleIndex = 3
        Me.ColumnStatus.Width = 58
        '
        'ColumnType
        '
        Me.ColumnType.Caption = ""
        Me.ColumnType.FieldName = ""
        Me.ColumnType.Name = ""
        Me.ColumnType.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ColumnType.Visible = True
        Me.ColumnType.VisibleIndex = 4
        Me.ColumnType.Width = 60
        '
        'ColumnOwner
        '
        Me.ColumnOwner.Caption = ""
        Me.ColumnOwner.FieldName = ""
        Me.ColumnOwner.Name = ""
        Me.ColumnOwner.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ColumnOwner.Visible = True
        Me.ColumnOwner.VisibleIndex = 5
        Me.ColumnOwner.Width = 84
        '
        'ColumnLookup
        '
        Me.ColumnLookup.Caption = ""
        Me.ColumnLookup.ColumnEdit = Me.LookupTextEdit
        Me.ColumnLookup.FieldName = ""
        Me.ColumnLookup.Name = ""
        Me.ColumnLookup.Visible = True
        Me.ColumnLookup.VisibleIndex = 6
        Me.ColumnLookup.Width = 58
        '
        'LookupTextEdit
        '
        Me.LookupTextEdit.AutoHeight = False
        Me.LookupTextEdit.Name = ""
        '
        'ColumnSelect
        '
        Me.ColumnSelect.Caption = ""
        Me.ColumnSelect.ColumnEdit = Me.LookUpRepository
        Me.ColumnSelect.FieldName = ""
        Me.ColumnSelect.Name = ""
        Me.ColumnSelect.OptionsColumn.AllowFocus = False
        Me.ColumnSelect.Visible = True
        Me.ColumnSelect.VisibleIndex = 7
        '
        'LookUpRepository
        '
        Me.LookUpRepository.AutoHeight = False
        Me.LookUpRepository.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookUpRepository.Name = ""
        Me.LookUpRepository.NullText = ""
        '
        'ColumnTotal
        '
        Me.ColumnTotal.Caption = ""
        Me.ColumnTotal.FieldName = ""
        Me.ColumnTotal.Name = ""
        Me.ColumnTotal.OptionsColumn.AllowEdit = False
        Me.ColumnTotal.OptionsColumn.ReadOnly = True
        Me.ColumnTotal.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "")})
        Me.ColumnTotal.Visible = True
        Me.ColumnTotal.VisibleIndex = 8
        '
        'ColumnPrice
        '
        Me.ColumnPrice.Caption = ""
        Me.ColumnPrice.FieldName = ""
        Me.ColumnPrice.Name = ""
        Me.ColumnPrice.Visible = True
        Me.ColumnPrice.VisibleIndex = 9
        Me.ColumnPrice.Width = 68
        '
        'ColumnNote
        '
        Me.ColumnNote.Caption = ""
        Me.ColumnNote.ColumnEdit = Me.NoteEdit
        Me.ColumnNote.FieldName = ""
        Me.ColumnNote.Name = ""
        Me.ColumnNote.Visible = True
        Me.ColumnNote.VisibleIndex = 10
        Me.ColumnNote.Width = 85
        '
        'NoteEdit
        '
        Me.NoteEdit.AutoHeight = False
        Me.NoteEdit.Name = ""
        '
        'ColumnCreated
        '
        Me.ColumnCreated.Caption = ""
        Me.ColumnCreated.FieldName = ""
        Me.ColumnCreated.Name = ""
        Me.ColumnCreated.Visible = True
        Me.ColumnCreated.VisibleIndex = 11
        Me.ColumnCreated.Width = 72
        '
        'ColumnUpdated
        '
        Me.ColumnUpdated.Caption = ""
        Me.ColumnUpdated.FieldName = ""
        Me.ColumnUpdated.Name = ""
        Me.ColumnUpdated.Visible = True
        Me.ColumnUpdated.VisibleIndex = 12
        Me.ColumnUpdated.Width = 100
        '
        'ColumnReference
        '
        Me.ColumnReference.Caption = ""
        Me.ColumnReference.FieldName = ""
        Me.ColumnReference.Name = ""
        Me.ColumnReference.Visible = True
        Me.ColumnReference.VisibleIndex = 13
        '
        'ColumnCategory
        '
        Me.ColumnCategory.Caption = ""
        Me.ColumnCategory.FieldName = ""
        Me.ColumnCategory.Name = ""
        Me.ColumnCategory.Visible = True
        Me.ColumnCategory.VisibleIndex = 14
        Me.ColumnCategory.Width = 70
        '
        'CreatedBox
        '
        Me.CreatedBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CreatedBox.BackColor = System.Drawing.Color.LightGreen
        Me.CreatedBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CreatedBox.Enabled = False
        Me.CreatedBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreatedBox.Location = New System.Drawing.Point(1028, 157)
        Me.CreatedBox.MaxLength = 10
        Me.CreatedBox.Name = ""
        Me.CreatedBox.ReadOnly = True
        Me.CreatedBox.Size = New System.Drawing.Size(90, 27)
        Me.CreatedBox.TabIndex = 15
        Me.CreatedBox.TabStop = False
        Me.CreatedBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CreatedLabel
        '
        Me.CreatedLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CreatedLabel.AutoSize = True
        Me.CreatedLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreatedLabel.ForeColor = System.Drawing.Color.Black
        Me.CreatedLabel.Location = New System.Drawing.Point(953, 194)
        Me.CreatedLabel.Name = ""
        Me.CreatedLabel.Size = New System.Drawing.Size(68, 19)
        Me.CreatedLabel.TabIndex = 367
        Me.CreatedLabel.Text = ""
        '
        'UpdatedBox
        '
        Me.UpdatedBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UpdatedBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.UpdatedBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UpdatedBox.Enabled = False
        Me.UpdatedBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdatedBox.Location = New System.Drawing.Point(1028, 190)
        Me.UpdatedBox.MaxLength = 10
        Me.UpdatedBox.Name = ""
        Me.UpdatedBox.ReadOnly = True
        Me.UpdatedBox.Size = New System.Drawing.Size(90, 27)
        Me.UpdatedBox.TabIndex = 16
        Me.UpdatedBox.TabStop = False
        Me.UpdatedBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CustomerLabel
        '
        Me.CustomerLabel.AutoSize = True
        Me.CustomerLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerLabel.ForeColor = System.Drawing.Color.Black
        Me.CustomerLabel.Location = New System.Drawing.Point(7, 131)
        Me.CustomerLabel.Name = ""
        Me.CustomerLabel.Size = New System.Drawing.Size(40, 18)
        Me.CustomerLabel.TabIndex = 302
        Me.CustomerLabel.Text = ""
        '
        'UpdatedLabel
        '
        Me.UpdatedLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UpdatedLabel.AutoSize = True
        Me.UpdatedLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdatedLabel.ForeColor = System.Drawing.Color.Black
        Me.UpdatedLabel.Location = New System.Drawing.Point(986, 227)
        Me.UpdatedLabel.Name = ""
        Me.UpdatedLabel.Size = New System.Drawing.Size(35, 19)
        Me.UpdatedLabel.TabIndex = 368
        Me.UpdatedLabel.Text = ""
        '
        'OwnerBox
        '
        Me.OwnerBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OwnerBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.OwnerBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.OwnerBox.Enabled = False
        Me.OwnerBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerBox.Location = New System.Drawing.Point(1028, 223)
        Me.OwnerBox.MaxLength = 10
        Me.OwnerBox.Name = ""
        Me.OwnerBox.ReadOnly = True
        Me.OwnerBox.Size = New System.Drawing.Size(90, 27)
        Me.OwnerBox.TabIndex = 17
        Me.OwnerBox.TabStop = False
        Me.OwnerBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ItemLookUp
        '
        Me.ItemLookUp.EnterMoveNextControl = True
        Me.ItemLookUp.Location = New System.Drawing.Point(88, 160)
        Me.ItemLookUp.Name = ""
        Me.ItemLookUp.Properties.Appearance.Font = New System.Drawing.Font("", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemLookUp.Properties.Appearance.Options.UseFont = True
        Me.ItemLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("", 12.0!)
        Me.ItemLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.ItemLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ItemLookUp.Properties.LookAndFeel.SkinName = ""
        Me.ItemLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ItemLookUp.Properties.NullText = ""
        Me.ItemLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.ItemLookUp.Size = New System.Drawing.Size(198, 28)
        Me.ItemLookUp.TabIndex = 6
        Me.ItemLookUp.Tag = ""
        '
        '_customerLookUp
        '
        Me._customerLookUp.Enabled = False
        Me._customerLookUp.EnterMoveNextControl = True
        Me._customerLookUp.Location = New System.Drawing.Point(88, 126)
        Me._customerLookUp.Name = ""
        Me._customerLookUp.Properties.Appearance.Font = New System.Drawing.Font("", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._customerLookUp.Properties.Appearance.Options.UseFont = True
        Me._customerLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("", 12.0!)
        Me._customerLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me._customerLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._customerLookUp.Properties.LookAndFeel.SkinName = ""
        Me._customerLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._customerLookUp.Properties.NullText = ""
        Me._customerLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._customerLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me._customerLookUp.Size = New System.Drawing.Size(198, 28)
        Me._customerLookUp.TabIndex = 5
        Me._customerLookUp.TabStop = False
        Me._customerLookUp.Tag = ""
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.ForeColor = System.Drawing.Color.Black
        Me.DateLabel.Location = New System.Drawing.Point(7, 30)
        Me.DateLabel.Name = ""
        Me.DateLabel.Size = New System.Drawing.Size(36, 18)
        Me.DateLabel.TabIndex = 794
        Me.DateLabel.Text = ""
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(7, 97)
        Me.StatusLabel.Name = ""
        Me.StatusLabel.Size = New System.Drawing.Size(56, 18)
        Me.StatusLabel.TabIndex = 766
        Me.StatusLabel.Text = ""
        '
        'StatusCombo
        '
        Me.StatusCombo.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusCombo.FormattingEnabled = True
        Me.StatusCombo.Items.AddRange(New Object() {"", "", ""})
        Me.StatusCombo.Location = New System.Drawing.Point(88, 93)
        Me.StatusCombo.Name = ""
        Me.StatusCombo.Size = New System.Drawing.Size(198, 27)
        Me.StatusCombo.TabIndex = 4
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeLabel.ForeColor = System.Drawing.Color.Black
        Me.TypeLabel.Location = New System.Drawing.Point(7, 231)
        Me.TypeLabel.Name = ""
        Me.TypeLabel.Size = New System.Drawing.Size(49, 18)
        Me.TypeLabel.TabIndex = 765
        Me.TypeLabel.Text = ""
        '
        'TypeCombo
        '
        Me.TypeCombo.Enabled = False
        Me.TypeCombo.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCombo.FormattingEnabled = True
        Me.TypeCombo.Items.AddRange(New Object() {"", "", "", ""})
        Me.TypeCombo.Location = New System.Drawing.Point(88, 227)
        Me.TypeCombo.Name = ""
        Me.TypeCombo.Size = New System.Drawing.Size(198, 27)
        Me.TypeCombo.TabIndex = 8
        Me.TypeCombo.TabStop = False
        '
        'OwnerLabel
        '
        Me.OwnerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OwnerLabel.AutoSize = True
        Me.OwnerLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerLabel.Location = New System.Drawing.Point(949, 161)
        Me.OwnerLabel.Name = ""
        Me.OwnerLabel.Size = New System.Drawing.Size(72, 19)
        Me.OwnerLabel.TabIndex = 382
        Me.OwnerLabel.Text = ""
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = ""
        Me.DatePicker.Enabled = False
        Me.DatePicker.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(88, 26)
        Me.DatePicker.Name = ""
        Me.DatePicker.Size = New System.Drawing.Size(112, 27)
        Me.DatePicker.TabIndex = 0
        '
        'CodeBox
        '
        Me.CodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(174, 60)
        Me.CodeBox.MaxLength = 20
        Me.CodeBox.Name = ""
        Me.CodeBox.Size = New System.Drawing.Size(112, 27)
        Me.CodeBox.TabIndex = 3
        Me.CodeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(7, 64)
        Me.RegionLabel.Name = ""
        Me.RegionLabel.Size = New System.Drawing.Size(47, 18)
        Me.RegionLabel.TabIndex = 135
        Me.RegionLabel.Text = ""
        '
        'QuantityLabel
        '
        Me.QuantityLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QuantityLabel.AutoSize = True
        Me.QuantityLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityLabel.ForeColor = System.Drawing.Color.Black
        Me.QuantityLabel.Location = New System.Drawing.Point(520, 161)
        Me.QuantityLabel.Name = ""
        Me.QuantityLabel.Size = New System.Drawing.Size(55, 19)
        Me.QuantityLabel.TabIndex = 157
        Me.QuantityLabel.Text = ""
        '
        'GroupLabel
        '
        Me.GroupLabel.AutoSize = True
        Me.GroupLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.GroupLabel.Location = New System.Drawing.Point(548, 390)
        Me.GroupLabel.Name = ""
        Me.GroupLabel.Size = New System.Drawing.Size(27, 13)
        Me.GroupLabel.TabIndex = 807
        Me.GroupLabel.Text = ""
        Me.GroupLabel.Visible = False
        '
        'NoteEditLabel
        '
        Me.NoteEditLabel.AutoSize = True
        Me.NoteEditLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteEditLabel.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.NoteEditLabel.Location = New System.Drawing.Point(85, 262)
        Me.NoteEditLabel.Name = ""
        Me.NoteEditLabel.Size = New System.Drawing.Size(13, 18)
        Me.NoteEditLabel.TabIndex = 808
        Me.NoteEditLabel.Text = ""
        '
        'DetailGrid
        '
        Me.DetailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGrid.ContextMenuStrip = Me.ResultContextMenu
        Me.DetailGrid.Location = New System.Drawing.Point(12, 301)
        Me.DetailGrid.LookAndFeel.SkinName = ""
        Me.DetailGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DetailGrid.MainView = Me.DetailView
        Me.DetailGrid.Name = ""
        Me.DetailGrid.Size = New System.Drawing.Size(1122, 193)
        Me.DetailGrid.TabIndex = 7
        Me.DetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailView})
        '
        'ResultContextMenu
        '
        Me.ResultContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResultCopyMenuItem})
        Me.ResultContextMenu.Name = ""
        Me.ResultContextMenu.Size = New System.Drawing.Size(138, 26)
        '
        'ResultCopyMenuItem
        '
        Me.ResultCopyMenuItem.Name = ""
        Me.ResultCopyMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.ResultCopyMenuItem.Text = ""
        '
        'DetailView
        '
        Me.DetailView.Appearance.FooterPanel.Font = New System.Drawing.Font("", 11.25!)
        Me.DetailView.Appearance.FooterPanel.Options.UseFont = True
        Me.DetailView.Appearance.HeaderPanel.Font = New System.Drawing.Font("", 11.25!)
        Me.DetailView.Appearance.HeaderPanel.Options.UseFont = True
        Me.DetailView.Appearance.Row.Font = New System.Drawing.Font("", 11.25!)
        Me.DetailView.Appearance.Row.Options.UseFont = True
        Me.DetailView.GridControl = Me.DetailGrid
        Me.DetailView.Name = ""
        Me.DetailView.OptionsBehavior.Editable = False
        Me.DetailView.OptionsBehavior.ReadOnly = True
        Me.DetailView.OptionsLayout.Columns.StoreAllOptions = True
        Me.DetailView.OptionsView.ShowAutoFilterRow = True
        Me.DetailView.OptionsView.ShowFooter = True
        Me.DetailView.OptionsView.ShowGroupPanel = False
        '
        'FilterGroup
        '
        Me.FilterGroup.Controls.Add(Me.FilterBox)
        Me.FilterGroup.Controls.Add(Me.FilterCaptionLabel)
        Me.FilterGroup.Controls.Add(Me.NoteBox)
        Me.FilterGroup.Controls.Add(Me.MainGrid)
        Me.FilterGroup.Controls.Add(Me.AmountBox2)
        Me.FilterGroup.Controls.Add(Me.UpdatedBox)
        Me.FilterGroup.Controls.Add(Me.UpdatedLabel)
        Me.FilterGroup.Controls.Add(Me.CreatedLabel)
        Me.FilterGroup.Controls.Add(Me.FilterLookUp)
        Me.FilterGroup.Controls.Add(Me.ValueLabel)
        Me.FilterGroup.Controls.Add(Me.FilterCombo)
        Me.FilterGroup.Controls.Add(Me.OwnerBox)
        Me.FilterGroup.Controls.Add(Me.FilterLabel)
        Me.FilterGroup.Controls.Add(Me.RemarkBox)
        Me.FilterGroup.Controls.Add(Me.NoteEditLabel)
        Me.FilterGroup.Controls.Add(Me.CreatedBox)
        Me.FilterGroup.Controls.Add(Me.ItemLabel)
        Me.FilterGroup.Controls.Add(Me.AmountLabel)
        Me.FilterGroup.Controls.Add(Me.PriceLabel)
        Me.FilterGroup.Controls.Add(Me.RegionLabel)
        Me.FilterGroup.Controls.Add(Me.NoteLabel)
        Me.FilterGroup.Controls.Add(Me.CodeBox)
        Me.FilterGroup.Controls.Add(Me.CategoryLabel)
        Me.FilterGroup.Controls.Add(Me.DatePicker)
        Me.FilterGroup.Controls.Add(Me.TotalLabel)
        Me.FilterGroup.Controls.Add(Me.TypeCombo)
        Me.FilterGroup.Controls.Add(Me.OwnerLabel)
        Me.FilterGroup.Controls.Add(Me.TypeLabel)
        Me.FilterGroup.Controls.Add(Me.QuantityBox)
        Me.FilterGroup.Controls.Add(Me.StatusCombo)
        Me.FilterGroup.Controls.Add(Me.CategoryBox)
        Me.FilterGroup.Controls.Add(Me.StatusLabel)
        Me.FilterGroup.Controls.Add(Me.QuantityLabel)
        Me.FilterGroup.Controls.Add(Me.DateLabel)
        Me.FilterGroup.Controls.Add(Me._customerLookUp)
        Me.FilterGroup.Controls.Add(Me.ReferenceBox)
        Me.FilterGroup.Controls.Add(Me.ItemLookUp)
        Me.FilterGroup.Controls.Add(Me.AmountBox)
        Me.FilterGroup.Controls.Add(Me.CustomerLabel)
        Me.FilterGroup.Controls.Add(Me.DiscountBox)
        Me.FilterGroup.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterGroup.Location = New System.Drawing.Point(10, 3)
        Me.FilterGroup.Name = ""
        Me.FilterGroup.Size = New System.Drawing.Size(1124, 292)
        Me.FilterGroup.TabIndex = 1
        Me.FilterGroup.TabStop = False
        Me.FilterGroup.Text = ""
        '
        'NoteBox
        '
        Me.NoteBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NoteBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox.Location = New System.Drawing.Point(206, 26)
        Me.NoteBox.MaxLength = 20
        Me.NoteBox.Name = ""
        Me.NoteBox.Size = New System.Drawing.Size(80, 27)
        Me.NoteBox.TabIndex = 1
        Me.NoteBox.TabStop = False
        Me.NoteBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.Image = CType(ImageResources.bzmh, System.Drawing.Image)
        Me.ApplyButton.Location = New System.Drawing.Point(72, 502)
        Me.ApplyButton.Name = ""
        Me.ApplyButton.Size = New System.Drawing.Size(57, 29)
        Me.ApplyButton.TabIndex = 2
        Me.ApplyButton.Text = ""
        Me.ApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.Image = CType(ImageResources.bzlq, System.Drawing.Image)
        Me.ResetButton.Location = New System.Drawing.Point(10, 502)
        Me.ResetButton.Name = ""
        Me.ResetButton.Size = New System.Drawing.Size(57, 29)
        Me.ResetButton.TabIndex = 0
        Me.ResetButton.Text = ""
        Me.ResetButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ResetButton.UseVisualStyleBackColor = False
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.BackColor = System.Drawing.SystemColors.Control
        Me._editButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Image = CType(ImageResources.bzly, System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(279, 502)
        Me._editButton.Name = ""
        Me._editButton.Size = New System.Drawing.Size(74, 29)
        Me._editButton.TabIndex = 5
        Me._editButton.Text = ""
        Me._editButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._editButton.UseVisualStyleBackColor = False
        '
        'ClearButton
        '
        Me.ClearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ClearButton.BackColor = System.Drawing.SystemColors.Control
        Me.ClearButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.Image = CType(ImageResources.bzmg, System.Drawing.Image)
        Me.ClearButton.Location = New System.Drawing.Point(203, 502)
        Me.ClearButton.Name = ""
        Me.ClearButton.Size = New System.Drawing.Size(72, 29)
        Me.ClearButton.TabIndex = 4
        Me.ClearButton.Text = ""
        Me.ClearButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ClearButton.UseVisualStyleBackColor = False
        '
        'FromDateLabel
        '
        Me.FromDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FromDateLabel.AutoSize = True
        Me.FromDateLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDateLabel.ForeColor = System.Drawing.Color.Black
        Me.FromDateLabel.Location = New System.Drawing.Point(572, 511)
        Me.FromDateLabel.Name = ""
        Me.FromDateLabel.Size = New System.Drawing.Size(18, 14)
        Me.FromDateLabel.TabIndex = 812
        Me.FromDateLabel.Text = ""
        '
        'ToDateLabel
        '
        Me.ToDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToDateLabel.AutoSize = True
        Me.ToDateLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDateLabel.ForeColor = System.Drawing.Color.Black
        Me.ToDateLabel.Location = New System.Drawing.Point(433, 511)
        Me.ToDateLabel.Name = ""
        Me.ToDateLabel.Size = New System.Drawing.Size(33, 14)
        Me.ToDateLabel.TabIndex = 811
        Me.ToDateLabel.Text = ""
        '
        'FromDatePicker
        '
        Me.FromDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FromDatePicker.CustomFormat = ""
        Me.FromDatePicker.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(593, 508)
        Me.FromDatePicker.Name = ""
        Me.FromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker.TabIndex = 810
        '
        'FromDatePicker2
        '
        Me.FromDatePicker2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FromDatePicker2.CustomFormat = ""
        Me.FromDatePicker2.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker2.Location = New System.Drawing.Point(470, 508)
        Me.FromDatePicker2.Name = ""
        Me.FromDatePicker2.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker2.TabIndex = 809
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = CType(ImageResources.bzlj, System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(1055, 502)
        Me.RefreshButton.Name = ""
        Me.RefreshButton.Size = New System.Drawing.Size(79, 29)
        Me.RefreshButton.TabIndex = 813
        Me.RefreshButton.Text = ""
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'SearchCaptionLabel
        '
        Me.SearchCaptionLabel.AutoSize = True
        Me.SearchCaptionLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.SearchCaptionLabel.Location = New System.Drawing.Point(626, 390)
        Me.SearchCaptionLabel.Name = ""
        Me.SearchCaptionLabel.Size = New System.Drawing.Size(28, 13)
        Me.SearchCaptionLabel.TabIndex = 814
        Me.SearchCaptionLabel.Text = ""
        Me.SearchCaptionLabel.Visible = False
        '
        'FilterBox
        '
        Me.FilterBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterBox.BackColor = System.Drawing.Color.LightCyan
        Me.FilterBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FilterBox.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterBox.Location = New System.Drawing.Point(836, 256)
        Me.FilterBox.MaxLength = 12
        Me.FilterBox.Name = ""
        Me.FilterBox.Size = New System.Drawing.Size(90, 27)
        Me.FilterBox.TabIndex = 16
        Me.FilterBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterCaptionLabel
        '
        Me.FilterCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterCaptionLabel.AutoSize = True
        Me.FilterCaptionLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.FilterCaptionLabel.Location = New System.Drawing.Point(748, 260)
        Me.FilterCaptionLabel.Name = ""
        Me.FilterCaptionLabel.Size = New System.Drawing.Size(80, 19)
        Me.FilterCaptionLabel.TabIndex = 815
        Me.FilterCaptionLabel.Text = ""
        '
        'DataEntryForm6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 540)
        Me.Controls.Add(Me.SearchCaptionLabel)
        Me.Controls.Add(Me.GroupLabel)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.FromDateLabel)
        Me.Controls.Add(Me.ToDateLabel)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.FromDatePicker2)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.FilterGroup)
        Me.Controls.Add(Me.DetailGrid)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CancelButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.FilterLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookupTextEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpRepository, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._customerLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResultContextMenu.ResumeLayout(False)
        CType(Me.DetailView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterGroup.ResumeLayout(False)
        Me.FilterGroup.PerformLayout()
        AddHandler Me.OkButton.Click, AddressOf SubmitOrder
        AddHandler Me.CancelButton.Click, AddressOf OnCancel
        AddHandler Me.CopyMenuItem.Click, AddressOf ShowGridFormat
        AddHandler Me.MainGrid.Enter, AddressOf OnGridEnter
        AddHandler Me.MainGridView.CellValueChanged, AddressOf OnCellValueChanged
        AddHandler Me.MainGridView.KeyDown, AddressOf OnGridKeyDown
        AddHandler Me.MainGridView.FocusedColumnChanged, AddressOf OnFocusedColumnChanged
        AddHandler Me.MainGridView.CellValueChanging, AddressOf OnCellEdited
        AddHandler Me.MainGridView.ShownEditor, AddressOf OnBlankEvent
        AddHandler Me.ItemLookUp.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me.ItemLookUp.KeyDown, AddressOf OnLookUpKeyDown
        AddHandler Me.ItemLookUp.Enter, AddressOf RefreshSearchLookUp
        AddHandler Me.ItemLookUp.Validating, AddressOf OnBlankEvent
        AddHandler Me._customerLookUp.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me._customerLookUp.KeyDown, AddressOf OnLookUpKeyDown
        AddHandler Me._customerLookUp.Enter, AddressOf RefreshSearchLookUp
        AddHandler Me.StatusCombo.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me.StatusCombo.Enter, AddressOf OnActivated
        AddHandler Me.TypeCombo.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me.TypeCombo.Enter, AddressOf OnActivated
        AddHandler Me.DatePicker.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me.CodeBox.KeyPress, AddressOf OnAmountKeyPress
        AddHandler Me.CodeBox.Enter, AddressOf MarkPending
        AddHandler Me.CodeBox.Leave, AddressOf ClearMark
        AddHandler Me.CodeBox.Validating, AddressOf ValidateOnClose
        AddHandler Me.QuantityBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.QuantityBox.Validating, AddressOf OnClosingRecalc
        AddHandler Me.AmountBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.AmountBox.Validating, AddressOf OnClosingRecalc
        AddHandler Me.DiscountBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.DiscountBox.Validating, AddressOf OnClosingRecalc
        AddHandler Me.ReferenceBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.ReferenceBox.Validating, AddressOf OnClosingRecalc
        AddHandler Me.CategoryBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.CategoryBox.Validating, AddressOf OnClosingRecalc
        AddHandler Me.AmountBox2.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.AmountBox2.TextChanged, AddressOf OnTotalsChanged
        AddHandler Me.CreatedBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.UpdatedBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.OwnerBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.LookupTextEdit.Leave, AddressOf OnPriceLeave
        AddHandler Me.LookUpRepository.EditValueChanged, AddressOf OnLineRefresh
        AddHandler Me.LookUpRepository.Popup, AddressOf OnIdle
        AddHandler Me.FilterCombo.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me.FilterCombo.Enter, AddressOf OnActivated
        AddHandler Me.FilterLookUp.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me.FilterLookUp.Enter, AddressOf OnAccountEnter
        AddHandler Me.FilterLookUp.Validating, AddressOf OnAccountClosing
        AddHandler Me.FilterLookUp.KeyDown, AddressOf OnAccountKeyDown
        AddHandler Me.RemarkBox.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me.QuantityEdit.Enter, AddressOf OnReferenceEnter
        AddHandler Me.QuantityEdit.Leave, AddressOf OnCodeLeave
        AddHandler Me.QuantityEdit.Validating, AddressOf OnCodeChanged
        AddHandler Me.PriceEdit.Enter, AddressOf OnNotesEnter
        AddHandler Me.NoteEdit.Leave, AddressOf OnDiscountLeave
        AddHandler Me.DetailView.Click, AddressOf OnLoadDetails
        AddHandler Me.DetailView.DoubleClick, AddressOf OnLoadDetails
        AddHandler Me.DetailView.KeyDown, AddressOf OnLoadDetails
        AddHandler Me.DetailView.KeyUp, AddressOf OnLoadDetails
        AddHandler Me.ApplyButton.Click, AddressOf CheckLineItems
        AddHandler Me.ResetButton.Click, AddressOf OnRefreshItems
        AddHandler Me._editButton.Click, AddressOf OnRefreshClick
        AddHandler Me.ClearButton.Click, AddressOf ConfirmAndPost
        AddHandler Me.FromDatePicker.Validating, AddressOf RefreshAndClear
        AddHandler Me.FromDatePicker2.Validating, AddressOf RefreshAndClear
        AddHandler Me.RefreshButton.Click, AddressOf RefreshAndClear
        AddHandler Me.ResultCopyMenuItem.Click, AddressOf ShowGridFormat
        AddHandler Me.NoteBox.KeyPress, AddressOf OnCodeKeyPress
        AddHandler Me.SearchEdit.Leave, AddressOf OnQuantityLeave
        AddHandler Me.FilterBox.KeyPress, AddressOf OnDecimalKeyPress
        AddHandler Me.FilterBox.Validating, AddressOf OnClosingRecalc
        AddHandler Me.Load, AddressOf OnFormLoad
        AddHandler Me.FormClosing, AddressOf OnFormClosing
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

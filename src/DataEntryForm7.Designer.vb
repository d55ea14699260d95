Partial Class DataEntryForm7
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataEntryForm7))
        Dim GridLevelNode5 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me._editButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me._cancelButton = New System.Windows.Forms.Button()
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ExpandMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MainSplitContainer = New DevExpress.XtraEditors.SplitContainerControl()
        Me.DetailScrollPanel = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.DetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.FirstActionButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SecondActionButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ThirdActionButton = New DevExpress.XtraEditors.SimpleButton()
        Me.FirstDetailTextBox = New System.Windows.Forms.TextBox()
        Me.ItemTwoTextBox = New System.Windows.Forms.TextBox()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me.FourthDetailTextBox = New System.Windows.Forms.TextBox()
        Me.FifthDetailTextBox = New System.Windows.Forms.TextBox()
        Me.DetailLabel1 = New System.Windows.Forms.Label()
        Me.DetailLabel2 = New System.Windows.Forms.Label()
        Me.DetailLabel3 = New System.Windows.Forms.Label()
        Me.DetailLabel4 = New System.Windows.Forms.Label()
        Me.DetailLabel5 = New System.Windows.Forms.Label()
        Me.ItemSixTextBox = New System.Windows.Forms.TextBox()
        Me.RegionLookup = New DevExpress.XtraEditors.LookUpEdit()
        Me.DetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.DetailGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DetailColumnId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailColumnName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailColumnAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailLookUpRepository = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.LookupGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LookupColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EditColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EditColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EditColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EditColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.CheckColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CheckColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LookupColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EditColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FirstCheckRepository = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.EditColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SecondCheckRepository = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.CheckColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FirstSearchRepository = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.FirstSearchGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CheckColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SecondSearchRepository = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.SecondSearchGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SeventhDetailTextBox = New System.Windows.Forms.TextBox()
        Me.CaptionLabel1 = New System.Windows.Forms.Label()
        Me.DetailLabel6 = New System.Windows.Forms.Label()
        Me.CaptionLabel2 = New System.Windows.Forms.Label()
        Me.EighthDetailTextBox = New System.Windows.Forms.TextBox()
        Me.CaptionLabel3 = New System.Windows.Forms.Label()
        Me.DetailLabel7 = New System.Windows.Forms.Label()
        Me.CaptionLabel4 = New System.Windows.Forms.Label()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me.FirstSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SecondSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CustomerLookup = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClassLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._categoryLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.BranchLookup = New DevExpress.XtraEditors.LookUpEdit()
        Me.FieldLabel1 = New System.Windows.Forms.Label()
        Me.FieldLabel2 = New System.Windows.Forms.Label()
        Me.FirstComboBox = New System.Windows.Forms.ComboBox()
        Me.FieldLabel3 = New System.Windows.Forms.Label()
        Me.KindComboBox = New System.Windows.Forms.ComboBox()
        Me.FieldLabel4 = New System.Windows.Forms.Label()
        Me.DateValuePicker = New System.Windows.Forms.DateTimePicker()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.FieldLabel6 = New System.Windows.Forms.Label()
        Me.FieldLabel7 = New System.Windows.Forms.Label()
        Me.FieldLabel8 = New System.Windows.Forms.Label()
        Me.FilterPanel = New System.Windows.Forms.Panel()
        Me.StatusComboBox = New System.Windows.Forms.ComboBox()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.FilterActionButton = New System.Windows.Forms.Button()
        Me.FieldLabel9 = New System.Windows.Forms.Label()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.FieldLabel10 = New System.Windows.Forms.Label()
        Me.FieldLabel11 = New System.Windows.Forms.Label()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.FieldLabel12 = New System.Windows.Forms.Label()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me.ItemSevenTextBox = New System.Windows.Forms.TextBox()
        Me.DetailLabel8 = New System.Windows.Forms.Label()
        Me.GridContextMenu.SuspendLayout()
        Me.TreeContextMenu.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.SuspendLayout()
        Me.DetailScrollPanel.SuspendLayout()
        Me.DetailsGroupBox.SuspendLayout()
        CType(Me.RegionLookup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailLookUpRepository, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookupGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstCheckRepository, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondCheckRepository, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstSearchRepository, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstSearchGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondSearchRepository, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondSearchGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerLookup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClassLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._categoryLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BranchLookup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.PasteMenuItem, Me.PrintMenuItem, Me.ExportMenuItem, Me.SelectAllMenuItem, Me.ResetMenuItem, Me.CloseMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(198, 158)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.CopyMenuItem.Text = "Rafraîchir"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        Me.PasteMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PasteMenuItem.Text = "Design "
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PrintMenuItem.Text = "Annuler Comande"
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ExportMenuItem.Text = "Exporter - Excel"
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Name = "SelectAllMenuItem"
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.SelectAllMenuItem.Text = "Sélectionner tout"
        '
        'ResetMenuItem
        '
        Me.ResetMenuItem.Name = "ResetMenuItem"
        Me.ResetMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ResetMenuItem.Text = "Tout déselectioner"
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "CloseMenuItem"
        Me.CloseMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.CloseMenuItem.Text = "Fermer"
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(557, 537)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(18, 14)
        Me.TitleLabel.TabIndex = 100
        Me.TitleLabel.Text = "Au"
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtitleLabel.ForeColor = System.Drawing.Color.Black
        Me.SubtitleLabel.Location = New System.Drawing.Point(418, 537)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(33, 14)
        Me.SubtitleLabel.TabIndex = 99
        Me.SubtitleLabel.Text = "Date"
        '
        'StartDatePicker
        '
        Me.StartDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StartDatePicker.CustomFormat = "dd-MM-yyyy"
        Me.StartDatePicker.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(578, 534)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.StartDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.StartDatePicker.TabIndex = 8
        '
        'EndDatePicker
        '
        Me.EndDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EndDatePicker.CustomFormat = "dd-MM-yyyy"
        Me.EndDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(455, 534)
        Me.EndDatePicker.Name = "EndDatePicker"
        Me.EndDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.EndDatePicker.TabIndex = 7
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(ImageResources.printer_17_16x16, System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(1058, 527)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(79, 29)
        Me.CloseButton.TabIndex = 11
        Me.CloseButton.Text = "Imprimer"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'SearchButton
        '
        Me.SearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
        Me.SearchButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Image = CType(ImageResources.icons8_envelope_17, System.Drawing.Image)
        Me.SearchButton.Location = New System.Drawing.Point(271, 527)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(74, 29)
        Me.SearchButton.TabIndex = 5
        Me.SearchButton.Text = "Recherche"
        Me.SearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SearchButton.UseVisualStyleBackColor = False
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.BackColor = System.Drawing.SystemColors.Control
        Me._editButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Image = CType(ImageResources.editcopy, System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(66, 527)
        Me._editButton.Name = "_editButton"
        Me._editButton.Size = New System.Drawing.Size(57, 29)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "Créer"
        Me._editButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._editButton.UseVisualStyleBackColor = False
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Image = CType(ImageResources.edit_16x16, System.Drawing.Image)
        Me.ExportButton.Location = New System.Drawing.Point(195, 527)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(72, 29)
        Me.ExportButton.TabIndex = 4
        Me.ExportButton.Text = "Modifier"
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Image = CType(ImageResources.Undo_16x16, System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(127, 527)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(64, 29)
        Me.DeleteButton.TabIndex = 3
        Me.DeleteButton.Text = "Annuler"
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = CType(ImageResources.fermer, System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(349, 527)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(66, 29)
        Me.AddButton.TabIndex = 6
        Me.AddButton.Text = "Quiter"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.BackColor = System.Drawing.SystemColors.Control
        Me._cancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Image = CType(ImageResources.Add_16x16, System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(5, 527)
        Me._cancelButton.Name = "_cancelButton"
        Me._cancelButton.Size = New System.Drawing.Size(57, 29)
        Me._cancelButton.TabIndex = 0
        Me._cancelButton.Text = "Ajouter"
        Me._cancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cancelButton.UseVisualStyleBackColor = False
        '
        'TreeContextMenu
        '
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpandMenuItem})
        Me.TreeContextMenu.Name = "TreeContextMenu"
        Me.TreeContextMenu.Size = New System.Drawing.Size(186, 26)
        '
        'ExpandMenuItem
        '
        Me.ExpandMenuItem.Name = "ExpandMenuItem"
        Me.ExpandMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ExpandMenuItem.Text = "Transfére au véhicle"
        '
        'MainGrid
        '
        Me.MainGrid.ContextMenuStrip = Me.GridContextMenu
        Me.MainGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainGrid.Location = New System.Drawing.Point(0, 0)
        Me.MainGrid.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.MainGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.Size = New System.Drawing.Size(1138, 228)
        Me.MainGrid.TabIndex = 12
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.MainGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.MainGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!)
        Me.MainGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.MainGridView.Appearance.Row.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.MainGridView.Appearance.Row.Options.UseFont = True
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsBehavior.Editable = False
        Me.MainGridView.OptionsBehavior.ReadOnly = True
        Me.MainGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.MainGridView.OptionsView.ShowAutoFilterRow = True
        Me.MainGridView.OptionsView.ShowFooter = True
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainSplitContainer.Horizontal = False
        Me.MainSplitContainer.Location = New System.Drawing.Point(3, 2)
        Me.MainSplitContainer.Name = "MainSplitContainer"
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.DetailScrollPanel)
        Me.MainSplitContainer.Panel1.Text = "Panel1"
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me._titleLabel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.MainGrid)
        Me.MainSplitContainer.Panel2.Text = "Panel2"
        Me.MainSplitContainer.Size = New System.Drawing.Size(1138, 521)
        Me.MainSplitContainer.SplitterPosition = 288
        Me.MainSplitContainer.TabIndex = 797
        Me.MainSplitContainer.Text = "Panel3"
        '
        'DetailScrollPanel
        '
        Me.DetailScrollPanel.Controls.Add(Me.DetailsGroupBox)
        Me.DetailScrollPanel.Controls.Add(Me.FilterPanel)
        Me.DetailScrollPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailScrollPanel.Location = New System.Drawing.Point(0, 0)
        Me.DetailScrollPanel.Name = "DetailScrollPanel"
        Me.DetailScrollPanel.Size = New System.Drawing.Size(1138, 288)
        Me.DetailScrollPanel.TabIndex = 795
        '
        'DetailsGroupBox
        '
        Me.DetailsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroupBox.Controls.Add(Me.ItemSevenTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DetailLabel8)
        Me.DetailsGroupBox.Controls.Add(Me.FirstActionButton)
        Me.DetailsGroupBox.Controls.Add(Me.SecondActionButton)
        Me.DetailsGroupBox.Controls.Add(Me.ThirdActionButton)
        Me.DetailsGroupBox.Controls.Add(Me.FirstDetailTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.ItemTwoTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DiscountTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.FourthDetailTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.FifthDetailTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DetailLabel1)
        Me.DetailsGroupBox.Controls.Add(Me.DetailLabel2)
        Me.DetailsGroupBox.Controls.Add(Me.DetailLabel3)
        Me.DetailsGroupBox.Controls.Add(Me.DetailLabel4)
        Me.DetailsGroupBox.Controls.Add(Me.DetailLabel5)
        Me.DetailsGroupBox.Controls.Add(Me.ItemSixTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.RegionLookup)
        Me.DetailsGroupBox.Controls.Add(Me.DetailGrid)
        Me.DetailsGroupBox.Controls.Add(Me.SeventhDetailTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.CaptionLabel1)
        Me.DetailsGroupBox.Controls.Add(Me.DetailLabel6)
        Me.DetailsGroupBox.Controls.Add(Me.CaptionLabel2)
        Me.DetailsGroupBox.Controls.Add(Me.EighthDetailTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.CaptionLabel3)
        Me.DetailsGroupBox.Controls.Add(Me.DetailLabel7)
        Me.DetailsGroupBox.Controls.Add(Me.CaptionLabel4)
        Me.DetailsGroupBox.Controls.Add(Me.BalanceTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.FirstSimpleButton)
        Me.DetailsGroupBox.Controls.Add(Me.SecondSimpleButton)
        Me.DetailsGroupBox.Controls.Add(Me.CustomerLookup)
        Me.DetailsGroupBox.Controls.Add(Me.ClassLookUp)
        Me.DetailsGroupBox.Controls.Add(Me._categoryLookUp)
        Me.DetailsGroupBox.Controls.Add(Me.BranchLookup)
        Me.DetailsGroupBox.Controls.Add(Me.FieldLabel1)
        Me.DetailsGroupBox.Controls.Add(Me.FieldLabel2)
        Me.DetailsGroupBox.Controls.Add(Me.FirstComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.FieldLabel3)
        Me.DetailsGroupBox.Controls.Add(Me.KindComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.FieldLabel4)
        Me.DetailsGroupBox.Controls.Add(Me.DateValuePicker)
        Me.DetailsGroupBox.Controls.Add(Me.CodeTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.FieldLabel6)
        Me.DetailsGroupBox.Controls.Add(Me.FieldLabel7)
        Me.DetailsGroupBox.Controls.Add(Me.FieldLabel8)
        Me.DetailsGroupBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroupBox.Location = New System.Drawing.Point(3, 2)
        Me.DetailsGroupBox.Name = "DetailsGroupBox"
        Me.DetailsGroupBox.Size = New System.Drawing.Size(1130, 242)
        Me.DetailsGroupBox.TabIndex = 0
        Me.DetailsGroupBox.TabStop = False
        Me.DetailsGroupBox.Text = "Information Partenaire"
        '
        'FirstActionButton
        '
        Me.FirstActionButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstActionButton.Appearance.Options.UseFont = True
        Me.FirstActionButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.FirstActionButton.ImageOptions.Image = CType(resources.GetObject("FirstActionButton.ImageOptions.Image"), System.Drawing.Image)
        Me.FirstActionButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.FirstActionButton.Location = New System.Drawing.Point(340, 47)
        Me.FirstActionButton.Name = "FirstActionButton"
        Me.FirstActionButton.Size = New System.Drawing.Size(22, 22)
        Me.FirstActionButton.TabIndex = 3
        Me.FirstActionButton.TabStop = False
        '
        'SecondActionButton
        '
        Me.SecondActionButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondActionButton.Appearance.Options.UseFont = True
        Me.SecondActionButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.SecondActionButton.ImageOptions.Image = CType(resources.GetObject("SecondActionButton.ImageOptions.Image"), System.Drawing.Image)
        Me.SecondActionButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SecondActionButton.Location = New System.Drawing.Point(340, 74)
        Me.SecondActionButton.Name = "SecondActionButton"
        Me.SecondActionButton.Size = New System.Drawing.Size(22, 22)
        Me.SecondActionButton.TabIndex = 5
        Me.SecondActionButton.TabStop = False
        '
        'ThirdActionButton
        '
        Me.ThirdActionButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdActionButton.Appearance.Options.UseFont = True
        Me.ThirdActionButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.ThirdActionButton.ImageOptions.Image = CType(resources.GetObject("ThirdActionButton.ImageOptions.Image"), System.Drawing.Image)
        Me.ThirdActionButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.ThirdActionButton.Location = New System.Drawing.Point(340, 101)
        Me.ThirdActionButton.Name = "ThirdActionButton"
        Me.ThirdActionButton.Size = New System.Drawing.Size(22, 22)
        Me.ThirdActionButton.TabIndex = 7
        Me.ThirdActionButton.TabStop = False
        '
        'FirstDetailTextBox
        '
        Me.FirstDetailTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstDetailTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.FirstDetailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FirstDetailTextBox.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstDetailTextBox.Location = New System.Drawing.Point(632, 173)
        Me.FirstDetailTextBox.MaxLength = 12
        Me.FirstDetailTextBox.Name = "FirstDetailTextBox"
        Me.FirstDetailTextBox.Size = New System.Drawing.Size(90, 21)
        Me.FirstDetailTextBox.TabIndex = 17
        Me.FirstDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ItemTwoTextBox
        '
        Me.ItemTwoTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemTwoTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.ItemTwoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ItemTwoTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemTwoTextBox.Location = New System.Drawing.Point(427, 173)
        Me.ItemTwoTextBox.MaxLength = 12
        Me.ItemTwoTextBox.Name = "ItemTwoTextBox"
        Me.ItemTwoTextBox.Size = New System.Drawing.Size(90, 21)
        Me.ItemTwoTextBox.TabIndex = 16
        Me.ItemTwoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DiscountTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.DiscountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(845, 173)
        Me.DiscountTextBox.MaxLength = 12
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.Size = New System.Drawing.Size(90, 21)
        Me.DiscountTextBox.TabIndex = 18
        Me.DiscountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FourthDetailTextBox
        '
        Me.FourthDetailTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourthDetailTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.FourthDetailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FourthDetailTextBox.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthDetailTextBox.Location = New System.Drawing.Point(845, 148)
        Me.FourthDetailTextBox.MaxLength = 12
        Me.FourthDetailTextBox.Name = "FourthDetailTextBox"
        Me.FourthDetailTextBox.Size = New System.Drawing.Size(90, 21)
        Me.FourthDetailTextBox.TabIndex = 15
        Me.FourthDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FifthDetailTextBox
        '
        Me.FifthDetailTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FifthDetailTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.FifthDetailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FifthDetailTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthDetailTextBox.Location = New System.Drawing.Point(632, 148)
        Me.FifthDetailTextBox.MaxLength = 12
        Me.FifthDetailTextBox.Name = "FifthDetailTextBox"
        Me.FifthDetailTextBox.Size = New System.Drawing.Size(90, 21)
        Me.FifthDetailTextBox.TabIndex = 14
        Me.FifthDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailLabel1
        '
        Me.DetailLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel1.AutoSize = True
        Me.DetailLabel1.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel1.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel1.Location = New System.Drawing.Point(535, 176)
        Me.DetailLabel1.Name = "DetailLabel1"
        Me.DetailLabel1.Size = New System.Drawing.Size(86, 14)
        Me.DetailLabel1.TabIndex = 799
        Me.DetailLabel1.Text = "Solde A Payer"
        '
        'DetailLabel2
        '
        Me.DetailLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel2.AutoSize = True
        Me.DetailLabel2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel2.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel2.Location = New System.Drawing.Point(349, 176)
        Me.DetailLabel2.Name = "DetailLabel2"
        Me.DetailLabel2.Size = New System.Drawing.Size(70, 14)
        Me.DetailLabel2.TabIndex = 798
        Me.DetailLabel2.Text = "Contré Valeur"
        '
        'DetailLabel3
        '
        Me.DetailLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel3.AutoSize = True
        Me.DetailLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel3.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel3.Location = New System.Drawing.Point(742, 176)
        Me.DetailLabel3.Name = "DetailLabel3"
        Me.DetailLabel3.Size = New System.Drawing.Size(87, 14)
        Me.DetailLabel3.TabIndex = 797
        Me.DetailLabel3.Text = "Prix De Location"
        '
        'DetailLabel4
        '
        Me.DetailLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel4.AutoSize = True
        Me.DetailLabel4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel4.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel4.Location = New System.Drawing.Point(738, 151)
        Me.DetailLabel4.Name = "DetailLabel4"
        Me.DetailLabel4.Size = New System.Drawing.Size(94, 14)
        Me.DetailLabel4.TabIndex = 796
        Me.DetailLabel4.Text = "Prix de vente TTC"
        '
        'DetailLabel5
        '
        Me.DetailLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel5.AutoSize = True
        Me.DetailLabel5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel5.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel5.Location = New System.Drawing.Point(569, 151)
        Me.DetailLabel5.Name = "DetailLabel5"
        Me.DetailLabel5.Size = New System.Drawing.Size(52, 14)
        Me.DetailLabel5.TabIndex = 795
        Me.DetailLabel5.Text = "remise %"
        '
        'ItemSixTextBox
        '
        Me.ItemSixTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemSixTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.ItemSixTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ItemSixTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemSixTextBox.Location = New System.Drawing.Point(427, 148)
        Me.ItemSixTextBox.MaxLength = 12
        Me.ItemSixTextBox.Name = "ItemSixTextBox"
        Me.ItemSixTextBox.Size = New System.Drawing.Size(90, 21)
        Me.ItemSixTextBox.TabIndex = 13
        Me.ItemSixTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RegionLookup
        '
        Me.RegionLookup.EnterMoveNextControl = True
        Me.RegionLookup.Location = New System.Drawing.Point(75, 101)
        Me.RegionLookup.Name = "RegionLookup"
        Me.RegionLookup.Properties.Appearance.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLookup.Properties.Appearance.Options.UseFont = True
        Me.RegionLookup.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.RegionLookup.Properties.AppearanceDropDown.Options.UseFont = True
        Me.RegionLookup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RegionLookup.Properties.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.RegionLookup.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RegionLookup.Properties.NullText = ""
        Me.RegionLookup.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.RegionLookup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RegionLookup.Size = New System.Drawing.Size(260, 22)
        Me.RegionLookup.TabIndex = 6
        '
        'DetailGrid
        '
        Me.DetailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGrid.ContextMenuStrip = Me.TreeContextMenu
        Me.DetailGrid.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode5.RelationName = "Level1"
        Me.DetailGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode5})
        Me.DetailGrid.Location = New System.Drawing.Point(371, 20)
        Me.DetailGrid.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.DetailGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DetailGrid.MainView = Me.DetailGridView
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.DetailLookUpRepository, Me.RepositoryItemTextEdit, Me.FirstCheckRepository, Me.SecondCheckRepository, Me.FirstSearchRepository, Me.SecondSearchRepository})
        Me.DetailGrid.Size = New System.Drawing.Size(753, 122)
        Me.DetailGrid.TabIndex = 12
        Me.DetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailGridView})
        '
        'DetailGridView
        '
        Me.DetailGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me.DetailGridView.Appearance.FocusedCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.DetailGridView.Appearance.FocusedCell.Options.UseFont = True
        Me.DetailGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DetailGridView.Appearance.FocusedRow.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.DetailGridView.Appearance.FocusedRow.Options.UseFont = True
        Me.DetailGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.DetailGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.DetailGridView.Appearance.HorzLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGridView.Appearance.HorzLine.Options.UseFont = True
        Me.DetailGridView.Appearance.Row.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGridView.Appearance.Row.Options.UseFont = True
        Me.DetailGridView.AppearancePrint.EvenRow.Options.UseFont = True
        Me.DetailGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.DetailColumnId, Me.DetailColumnName, Me.DetailColumnAmount, Me.LookupColumn1, Me.LookupColumn2, Me.LookupColumn3, Me.LookupColumn4, Me.EditColumn1, Me.LookupColumn5, Me.EditColumn3, Me.EditColumn2, Me.EditColumn4, Me.LookupColumn6, Me.LookupColumn7, Me.LookupColumn8, Me.CheckColumn1, Me.CheckColumn2, Me.LookupColumn9, Me.LookupColumn10, Me.LookupColumn11, Me.LookupColumn12, Me.LookupColumn13, Me.LookupColumn14, Me.LookupColumn15, Me.LookupColumn16, Me.LookupColumn17, Me.LookupColumn18, Me.LookupColumn19, Me.LookupColumn20, Me.LookupColumn21, Me.LookupColumn22, Me.LookupColumn23, Me.LookupColumn24, Me.LookupColumn25, Me.LookupColumn26, Me.LookupColumn27, Me.LookupColumn28, Me.LookupColumn29, Me.LookupColumn30, Me.LookupColumn31, Me.LookupColumn32, Me.LookupColumn33, Me.EditColumn5, Me.EditColumn6, Me.CheckColumn3, Me.CheckColumn4})
        Me.DetailGridView.GridControl = Me.DetailGrid
        Me.DetailGridView.IndicatorWidth = 30
        Me.DetailGridView.Name = "DetailGridView"
        Me.DetailGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.DetailGridView.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.DetailGridView.OptionsCustomization.AllowSort = False
        Me.DetailGridView.OptionsPrint.EnableAppearanceEvenRow = True
        Me.DetailGridView.OptionsView.ColumnAutoWidth = False
        Me.DetailGridView.OptionsView.ShowGroupPanel = False
        '
        'DetailColumnId
        '
        Me.DetailColumnId.Caption = "Code"
        Me.DetailColumnId.FieldName = "contractCode"
        Me.DetailColumnId.Name = "DetailColumnId"
        '
        'DetailColumnName
        '
        Me.DetailColumnName.Caption = "Client"
        Me.DetailColumnName.FieldName = "CustomerFullname"
        Me.DetailColumnName.Name = "DetailColumnName"
        '
        'DetailColumnAmount
        '
        Me.DetailColumnAmount.Caption = "Code Vehicule"
        Me.DetailColumnAmount.ColumnEdit = Me.DetailLookUpRepository
        Me.DetailColumnAmount.FieldName = "vehicleCode"
        Me.DetailColumnAmount.Name = "DetailColumnAmount"
        Me.DetailColumnAmount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.DetailColumnAmount.Visible = True
        Me.DetailColumnAmount.VisibleIndex = 0
        Me.DetailColumnAmount.Width = 141
        '
        'DetailLookUpRepository
        '
        Me.DetailLookUpRepository.AutoHeight = False
        Me.DetailLookUpRepository.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DetailLookUpRepository.Name = "DetailLookUpRepository"
        Me.DetailLookUpRepository.NullText = ""
        Me.DetailLookUpRepository.PopupFindMode = DevExpress.XtraEditors.FindMode.Always
        Me.DetailLookUpRepository.View = Me.LookupGridView
        '
        'LookupGridView
        '
        Me.LookupGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.LookupGridView.Name = "LookupGridView"
        Me.LookupGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.LookupGridView.OptionsView.ColumnAutoWidth = False
        Me.LookupGridView.OptionsView.ShowGroupPanel = False
        '
        'LookupColumn1
        '
        Me.LookupColumn1.Caption = "Annee"
        Me.LookupColumn1.FieldName = "vehicleYear"
        Me.LookupColumn1.Name = "LookupColumn1"
        Me.LookupColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Annee", "{0}")})
        Me.LookupColumn1.Visible = True
        Me.LookupColumn1.VisibleIndex = 1
        Me.LookupColumn1.Width = 49
        '
        'LookupColumn2
        '
        Me.LookupColumn2.Caption = "Immt."
        Me.LookupColumn2.FieldName = "registrationNumber"
        Me.LookupColumn2.Name = "LookupColumn2"
        Me.LookupColumn2.OptionsColumn.AllowEdit = False
        Me.LookupColumn2.OptionsColumn.AllowFocus = False
        Me.LookupColumn2.OptionsColumn.ReadOnly = True
        Me.LookupColumn2.Visible = True
        Me.LookupColumn2.VisibleIndex = 2
        Me.LookupColumn2.Width = 50
        '
        'LookupColumn3
        '
        Me.LookupColumn3.Caption = "Cle"
        Me.LookupColumn3.FieldName = "ChassisNumber"
        Me.LookupColumn3.Name = "LookupColumn3"
        Me.LookupColumn3.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "(Custom)", "Vehicule(s)")})
        Me.LookupColumn3.Visible = True
        Me.LookupColumn3.VisibleIndex = 3
        Me.LookupColumn3.Width = 58
        '
        'LookupColumn4
        '
        Me.LookupColumn4.Caption = "Marque"
        Me.LookupColumn4.FieldName = "VehicleMakeLabel"
        Me.LookupColumn4.Name = "LookupColumn4"
        Me.LookupColumn4.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "(Custom)", "Vehicule(s)")})
        Me.LookupColumn4.Visible = True
        Me.LookupColumn4.VisibleIndex = 4
        Me.LookupColumn4.Width = 60
        '
        'EditColumn1
        '
        Me.EditColumn1.Caption = "Modele"
        Me.EditColumn1.FieldName = "VehicleModelLabel"
        Me.EditColumn1.Name = "EditColumn1"
        Me.EditColumn1.OptionsColumn.AllowEdit = False
        Me.EditColumn1.OptionsColumn.AllowFocus = False
        Me.EditColumn1.OptionsColumn.ReadOnly = True
        Me.EditColumn1.Visible = True
        Me.EditColumn1.VisibleIndex = 5
        Me.EditColumn1.Width = 82
        '
        'LookupColumn5
        '
        Me.LookupColumn5.Caption = "Couleur"
        Me.LookupColumn5.FieldName = "VehicleColorLabel"
        Me.LookupColumn5.Name = "LookupColumn5"
        Me.LookupColumn5.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "(Custom)", "{0}")})
        Me.LookupColumn5.Visible = True
        Me.LookupColumn5.VisibleIndex = 6
        Me.LookupColumn5.Width = 84
        '
        'EditColumn3
        '
        Me.EditColumn3.Caption = "BodyColor"
        Me.EditColumn3.FieldName = "BodyColorLabel"
        Me.EditColumn3.Name = "EditColumn3"
        Me.EditColumn3.OptionsColumn.AllowEdit = False
        Me.EditColumn3.OptionsColumn.AllowFocus = False
        Me.EditColumn3.OptionsColumn.ReadOnly = True
        Me.EditColumn3.Visible = True
        Me.EditColumn3.VisibleIndex = 7
        '
        'EditColumn2
        '
        Me.EditColumn2.Caption = "Categorie"
        Me.EditColumn2.FieldName = "CollateralTypeLabel"
        Me.EditColumn2.Name = "EditColumn2"
        Me.EditColumn2.OptionsColumn.AllowEdit = False
        Me.EditColumn2.OptionsColumn.AllowFocus = False
        Me.EditColumn2.OptionsColumn.ReadOnly = True
        Me.EditColumn2.Visible = True
        Me.EditColumn2.VisibleIndex = 8
        '
        'EditColumn4
        '
        Me.EditColumn4.Caption = "Genre"
        Me.EditColumn4.FieldName = "vehicleTypeLabel"
        Me.EditColumn4.Name = "EditColumn4"
        Me.EditColumn4.OptionsColumn.AllowEdit = False
        Me.EditColumn4.OptionsColumn.AllowFocus = False
        Me.EditColumn4.OptionsColumn.ReadOnly = True
        Me.EditColumn4.Visible = True
        Me.EditColumn4.VisibleIndex = 9
        '
        'LookupColumn6
        '
        Me.LookupColumn6.Caption = "Kilometrage"
        Me.LookupColumn6.FieldName = "vehicleKm"
        Me.LookupColumn6.Name = "LookupColumn6"
        Me.LookupColumn6.Visible = True
        Me.LookupColumn6.VisibleIndex = 10
        Me.LookupColumn6.Width = 58
        '
        'LookupColumn7
        '
        Me.LookupColumn7.Caption = "Matricule"
        Me.LookupColumn7.FieldName = "vehicleRegistrationNo"
        Me.LookupColumn7.Name = "LookupColumn7"
        Me.LookupColumn7.OptionsColumn.AllowEdit = False
        Me.LookupColumn7.OptionsColumn.ReadOnly = True
        Me.LookupColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Matricule", "Total")})
        Me.LookupColumn7.Visible = True
        Me.LookupColumn7.VisibleIndex = 13
        Me.LookupColumn7.Width = 79
        '
        'LookupColumn8
        '
        Me.LookupColumn8.Caption = "Adherer"
        Me.LookupColumn8.ColumnEdit = Me.RepositoryItemTextEdit
        Me.LookupColumn8.FieldName = "vehicleMembership"
        Me.LookupColumn8.Name = "LookupColumn8"
        Me.LookupColumn8.Visible = True
        Me.LookupColumn8.VisibleIndex = 12
        Me.LookupColumn8.Width = 51
        '
        'RepositoryItemTextEdit
        '
        Me.RepositoryItemTextEdit.AutoHeight = False
        Me.RepositoryItemTextEdit.Name = "RepositoryItemTextEdit"
        '
        'CheckColumn1
        '
        Me.CheckColumn1.Caption = "Tar.Jour"
        Me.CheckColumn1.FieldName = "formatedRatePerDay"
        Me.CheckColumn1.Name = "CheckColumn1"
        Me.CheckColumn1.OptionsColumn.AllowEdit = False
        Me.CheckColumn1.OptionsColumn.AllowFocus = False
        Me.CheckColumn1.OptionsColumn.ReadOnly = True
        Me.CheckColumn1.Visible = True
        Me.CheckColumn1.VisibleIndex = 15
        '
        'CheckColumn2
        '
        Me.CheckColumn2.Caption = "Tar.Semaine"
        Me.CheckColumn2.FieldName = "formatedRatePerWeek"
        Me.CheckColumn2.Name = "CheckColumn2"
        Me.CheckColumn2.OptionsColumn.AllowEdit = False
        Me.CheckColumn2.OptionsColumn.AllowFocus = False
        Me.CheckColumn2.OptionsColumn.ReadOnly = True
        Me.CheckColumn2.Visible = True
        Me.CheckColumn2.VisibleIndex = 16
        '
        'LookupColumn9
        '
        Me.LookupColumn9.Caption = "Tar.Mois"
        Me.LookupColumn9.FieldName = "formatedRatePerMonth"
        Me.LookupColumn9.Name = "LookupColumn9"
        Me.LookupColumn9.OptionsColumn.AllowEdit = False
        Me.LookupColumn9.OptionsColumn.ReadOnly = True
        Me.LookupColumn9.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "formatedRatePerMonth", "Total")})
        Me.LookupColumn9.Visible = True
        Me.LookupColumn9.VisibleIndex = 11
        '
        'LookupColumn10
        '
        Me.LookupColumn10.Caption = "Mise C."
        Me.LookupColumn10.FieldName = "vehicleRegistrationDate"
        Me.LookupColumn10.Name = "LookupColumn10"
        Me.LookupColumn10.Visible = True
        Me.LookupColumn10.VisibleIndex = 14
        Me.LookupColumn10.Width = 68
        '
        'LookupColumn11
        '
        Me.LookupColumn11.Caption = "Mise Service"
        Me.LookupColumn11.FieldName = "VehicleStartDate"
        Me.LookupColumn11.Name = "LookupColumn11"
        Me.LookupColumn11.Visible = True
        Me.LookupColumn11.VisibleIndex = 17
        Me.LookupColumn11.Width = 85
        '
        'LookupColumn12
        '
        Me.LookupColumn12.Caption = "Ramorcage"
        Me.LookupColumn12.FieldName = "vehicleTrailing"
        Me.LookupColumn12.Name = "LookupColumn12"
        Me.LookupColumn12.Visible = True
        Me.LookupColumn12.VisibleIndex = 18
        Me.LookupColumn12.Width = 72
        '
        'LookupColumn13
        '
        Me.LookupColumn13.Caption = "Achat/Location"
        Me.LookupColumn13.FieldName = "vehiculeStatut"
        Me.LookupColumn13.Name = "LookupColumn13"
        Me.LookupColumn13.Visible = True
        Me.LookupColumn13.VisibleIndex = 19
        Me.LookupColumn13.Width = 100
        '
        'LookupColumn14
        '
        Me.LookupColumn14.Caption = "N/A"
        Me.LookupColumn14.FieldName = "numeroAssurance"
        Me.LookupColumn14.Name = "LookupColumn14"
        Me.LookupColumn14.Visible = True
        Me.LookupColumn14.VisibleIndex = 20
        '
        'LookupColumn15
        '
        Me.LookupColumn15.Caption = "Prc.Vhic"
        Me.LookupColumn15.FieldName = "VehicleCost"
        Me.LookupColumn15.Name = "LookupColumn15"
        Me.LookupColumn15.Visible = True
        Me.LookupColumn15.VisibleIndex = 21
        Me.LookupColumn15.Width = 70
        '
        'LookupColumn16
        '
        Me.LookupColumn16.Caption = "POUR 24"
        Me.LookupColumn16.FieldName = "prixPour24"
        Me.LookupColumn16.Name = "LookupColumn16"
        Me.LookupColumn16.Visible = True
        Me.LookupColumn16.VisibleIndex = 22
        Me.LookupColumn16.Width = 70
        '
        'LookupColumn17
        '
        Me.LookupColumn17.Caption = "Duration"
        Me.LookupColumn17.FieldName = "vehicleDuration"
        Me.LookupColumn17.Name = "LookupColumn17"
        Me.LookupColumn17.Visible = True
        Me.LookupColumn17.VisibleIndex = 23
        Me.LookupColumn17.Width = 100
        '
        'LookupColumn18
        '
        Me.LookupColumn18.Caption = "Date Vente"
        Me.LookupColumn18.FieldName = "VehicleDateVente"
        Me.LookupColumn18.Name = "LookupColumn18"
        Me.LookupColumn18.Visible = True
        Me.LookupColumn18.VisibleIndex = 24
        Me.LookupColumn18.Width = 100
        '
        'LookupColumn19
        '
        Me.LookupColumn19.Caption = "Prix Vente"
        Me.LookupColumn19.FieldName = "VehicleCostVente"
        Me.LookupColumn19.Name = "LookupColumn19"
        Me.LookupColumn19.Visible = True
        Me.LookupColumn19.VisibleIndex = 25
        '
        'LookupColumn20
        '
        Me.LookupColumn20.Caption = "Ville"
        Me.LookupColumn20.FieldName = "VEHICLEVILLE"
        Me.LookupColumn20.Name = "LookupColumn20"
        '
        'LookupColumn21
        '
        Me.LookupColumn21.Caption = "TYPEDRIVE"
        Me.LookupColumn21.FieldName = "VEHICLETYPEDRIVE"
        Me.LookupColumn21.Name = "LookupColumn21"
        '
        'LookupColumn22
        '
        Me.LookupColumn22.Caption = "Matricule Dernière"
        Me.LookupColumn22.FieldName = "675765765"
        Me.LookupColumn22.Name = "LookupColumn22"
        Me.LookupColumn22.Visible = True
        Me.LookupColumn22.VisibleIndex = 28
        '
        'LookupColumn23
        '
        Me.LookupColumn23.Caption = "Jantes"
        Me.LookupColumn23.FieldName = "VehicleJantes"
        Me.LookupColumn23.Name = "LookupColumn23"
        Me.LookupColumn23.Visible = True
        Me.LookupColumn23.VisibleIndex = 29
        '
        'LookupColumn24
        '
        Me.LookupColumn24.Caption = "Climat."
        Me.LookupColumn24.FieldName = "VehicleClimatisation"
        Me.LookupColumn24.Name = "LookupColumn24"
        Me.LookupColumn24.Visible = True
        Me.LookupColumn24.VisibleIndex = 30
        '
        'LookupColumn25
        '
        Me.LookupColumn25.Caption = "Roue Spare"
        Me.LookupColumn25.FieldName = "VehicleRoueSpare"
        Me.LookupColumn25.Name = "LookupColumn25"
        Me.LookupColumn25.Visible = True
        Me.LookupColumn25.VisibleIndex = 31
        '
        'LookupColumn26
        '
        Me.LookupColumn26.Caption = "Kit Outils"
        Me.LookupColumn26.FieldName = "VehicleKitOutils"
        Me.LookupColumn26.Name = "LookupColumn26"
        Me.LookupColumn26.Visible = True
        Me.LookupColumn26.VisibleIndex = 32
        '
        'LookupColumn27
        '
        Me.LookupColumn27.Caption = "Gjack"
        Me.LookupColumn27.FieldName = "VehicleCricCle"
        Me.LookupColumn27.Name = "LookupColumn27"
        Me.LookupColumn27.Visible = True
        Me.LookupColumn27.VisibleIndex = 33
        '
        'LookupColumn28
        '
        Me.LookupColumn28.Caption = "Extincteur"
        Me.LookupColumn28.FieldName = "VehicleExtincteur"
        Me.LookupColumn28.Name = "LookupColumn28"
        Me.LookupColumn28.Visible = True
        Me.LookupColumn28.VisibleIndex = 34
        '
        'LookupColumn29
        '
        Me.LookupColumn29.Caption = "MBT Adjonction"
        Me.LookupColumn29.FieldName = "VehicleAdjonctionLabel"
        Me.LookupColumn29.Name = "LookupColumn29"
        Me.LookupColumn29.Visible = True
        Me.LookupColumn29.VisibleIndex = 26
        Me.LookupColumn29.Width = 100
        '
        'LookupColumn30
        '
        Me.LookupColumn30.Caption = "MVT Immobilisation"
        Me.LookupColumn30.FieldName = "VehicleImmobiliserLabel"
        Me.LookupColumn30.Name = "LookupColumn30"
        Me.LookupColumn30.Visible = True
        Me.LookupColumn30.VisibleIndex = 27
        Me.LookupColumn30.Width = 100
        '
        'LookupColumn31
        '
        Me.LookupColumn31.Caption = "DateCreation"
        Me.LookupColumn31.DisplayFormat.FormatString = "D"
        Me.LookupColumn31.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.LookupColumn31.FieldName = "VEHICLEDCREATED"
        Me.LookupColumn31.Name = "LookupColumn31"
        '
        'LookupColumn32
        '
        Me.LookupColumn32.Caption = "User compte"
        Me.LookupColumn32.FieldName = "VehicleCreatedByAccountLabel"
        Me.LookupColumn32.Name = "LookupColumn32"
        '
        'LookupColumn33
        '
        Me.LookupColumn33.Caption = "User Creation "
        Me.LookupColumn33.FieldName = "VehicleCreatedByUseridLabel"
        Me.LookupColumn33.Name = "LookupColumn33"
        '
        'EditColumn5
        '
        Me.EditColumn5.Caption = "Coupant"
        Me.EditColumn5.ColumnEdit = Me.FirstCheckRepository
        Me.EditColumn5.FieldName = "vehicleCoupant"
        Me.EditColumn5.Name = "EditColumn5"
        Me.EditColumn5.OptionsColumn.AllowEdit = False
        Me.EditColumn5.OptionsColumn.AllowFocus = False
        Me.EditColumn5.OptionsColumn.ReadOnly = True
        Me.EditColumn5.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.EditColumn5.Visible = True
        Me.EditColumn5.VisibleIndex = 35
        '
        'FirstCheckRepository
        '
        Me.FirstCheckRepository.AutoHeight = False
        Me.FirstCheckRepository.Name = "FirstCheckRepository"
        '
        'EditColumn6
        '
        Me.EditColumn6.Caption = "5 Jours"
        Me.EditColumn6.ColumnEdit = Me.SecondCheckRepository
        Me.EditColumn6.FieldName = "vehicle5Days"
        Me.EditColumn6.Name = "EditColumn6"
        Me.EditColumn6.OptionsColumn.AllowEdit = False
        Me.EditColumn6.OptionsColumn.AllowFocus = False
        Me.EditColumn6.OptionsColumn.ReadOnly = True
        Me.EditColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.EditColumn6.Visible = True
        Me.EditColumn6.VisibleIndex = 36
        '
        'SecondCheckRepository
        '
        Me.SecondCheckRepository.AutoHeight = False
        Me.SecondCheckRepository.Name = "SecondCheckRepository"
        '
        'CheckColumn3
        '
        Me.CheckColumn3.Caption = "Assignee a : "
        Me.CheckColumn3.ColumnEdit = Me.FirstSearchRepository
        Me.CheckColumn3.FieldName = "branchId"
        Me.CheckColumn3.Name = "CheckColumn3"
        Me.CheckColumn3.OptionsColumn.AllowEdit = False
        Me.CheckColumn3.OptionsColumn.AllowFocus = False
        Me.CheckColumn3.OptionsColumn.ReadOnly = True
        '
        'FirstSearchRepository
        '
        Me.FirstSearchRepository.AutoHeight = False
        Me.FirstSearchRepository.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FirstSearchRepository.Name = "FirstSearchRepository"
        Me.FirstSearchRepository.View = Me.FirstSearchGridView
        '
        'FirstSearchGridView
        '
        Me.FirstSearchGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.FirstSearchGridView.Name = "FirstSearchGridView"
        Me.FirstSearchGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.FirstSearchGridView.OptionsView.ShowGroupPanel = False
        '
        'CheckColumn4
        '
        Me.CheckColumn4.Caption = "Modifie par"
        Me.CheckColumn4.ColumnEdit = Me.SecondSearchRepository
        Me.CheckColumn4.FieldName = "driverModified"
        Me.CheckColumn4.Name = "CheckColumn4"
        Me.CheckColumn4.OptionsColumn.AllowEdit = False
        Me.CheckColumn4.OptionsColumn.AllowFocus = False
        Me.CheckColumn4.OptionsColumn.ReadOnly = True
        '
        'SecondSearchRepository
        '
        Me.SecondSearchRepository.AutoHeight = False
        Me.SecondSearchRepository.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SecondSearchRepository.Name = "SecondSearchRepository"
        Me.SecondSearchRepository.View = Me.SecondSearchGridView
        '
        'SecondSearchGridView
        '
        Me.SecondSearchGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SecondSearchGridView.Name = "SecondSearchGridView"
        Me.SecondSearchGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SecondSearchGridView.OptionsView.ShowGroupPanel = False
        '
        'SeventhDetailTextBox
        '
        Me.SeventhDetailTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeventhDetailTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.SeventhDetailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SeventhDetailTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeventhDetailTextBox.Location = New System.Drawing.Point(1033, 148)
        Me.SeventhDetailTextBox.MaxLength = 10
        Me.SeventhDetailTextBox.Name = "SeventhDetailTextBox"
        Me.SeventhDetailTextBox.ReadOnly = True
        Me.SeventhDetailTextBox.Size = New System.Drawing.Size(90, 21)
        Me.SeventhDetailTextBox.TabIndex = 20
        Me.SeventhDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CaptionLabel1
        '
        Me.CaptionLabel1.AutoSize = True
        Me.CaptionLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel1.ForeColor = System.Drawing.Color.Black
        Me.CaptionLabel1.Location = New System.Drawing.Point(9, 51)
        Me.CaptionLabel1.Name = "CaptionLabel1"
        Me.CaptionLabel1.Size = New System.Drawing.Size(61, 15)
        Me.CaptionLabel1.TabIndex = 139
        Me.CaptionLabel1.Text = "Raison/Abr"
        '
        'DetailLabel6
        '
        Me.DetailLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel6.AutoSize = True
        Me.DetailLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DetailLabel6.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel6.Location = New System.Drawing.Point(971, 176)
        Me.DetailLabel6.Name = "DetailLabel6"
        Me.DetailLabel6.Size = New System.Drawing.Size(51, 14)
        Me.DetailLabel6.TabIndex = 367
        Me.DetailLabel6.Text = "Caution "
        '
        'CaptionLabel2
        '
        Me.CaptionLabel2.AutoSize = True
        Me.CaptionLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel2.ForeColor = System.Drawing.Color.Black
        Me.CaptionLabel2.Location = New System.Drawing.Point(9, 78)
        Me.CaptionLabel2.Name = "CaptionLabel2"
        Me.CaptionLabel2.Size = New System.Drawing.Size(61, 15)
        Me.CaptionLabel2.TabIndex = 289
        Me.CaptionLabel2.Text = "AdherentID"
        '
        'EighthDetailTextBox
        '
        Me.EighthDetailTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EighthDetailTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.EighthDetailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EighthDetailTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EighthDetailTextBox.Location = New System.Drawing.Point(1033, 173)
        Me.EighthDetailTextBox.MaxLength = 10
        Me.EighthDetailTextBox.Name = "EighthDetailTextBox"
        Me.EighthDetailTextBox.ReadOnly = True
        Me.EighthDetailTextBox.Size = New System.Drawing.Size(90, 21)
        Me.EighthDetailTextBox.TabIndex = 21
        Me.EighthDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CaptionLabel3
        '
        Me.CaptionLabel3.AutoSize = True
        Me.CaptionLabel3.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel3.ForeColor = System.Drawing.Color.Black
        Me.CaptionLabel3.Location = New System.Drawing.Point(9, 132)
        Me.CaptionLabel3.Name = "CaptionLabel3"
        Me.CaptionLabel3.Size = New System.Drawing.Size(35, 15)
        Me.CaptionLabel3.TabIndex = 302
        Me.CaptionLabel3.Text = "Tel : "
        '
        'DetailLabel7
        '
        Me.DetailLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel7.AutoSize = True
        Me.DetailLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.DetailLabel7.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel7.Location = New System.Drawing.Point(998, 201)
        Me.DetailLabel7.Name = "DetailLabel7"
        Me.DetailLabel7.Size = New System.Drawing.Size(26, 14)
        Me.DetailLabel7.TabIndex = 368
        Me.DetailLabel7.Text = "Solde"
        '
        'CaptionLabel4
        '
        Me.CaptionLabel4.AutoSize = True
        Me.CaptionLabel4.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel4.ForeColor = System.Drawing.Color.Black
        Me.CaptionLabel4.Location = New System.Drawing.Point(9, 159)
        Me.CaptionLabel4.Name = "CaptionLabel4"
        Me.CaptionLabel4.Size = New System.Drawing.Size(19, 15)
        Me.CaptionLabel4.TabIndex = 304
        Me.CaptionLabel4.Text = "Au"
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BalanceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.BalanceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BalanceTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceTextBox.Location = New System.Drawing.Point(1033, 198)
        Me.BalanceTextBox.MaxLength = 10
        Me.BalanceTextBox.Name = "BalanceTextBox"
        Me.BalanceTextBox.ReadOnly = True
        Me.BalanceTextBox.Size = New System.Drawing.Size(90, 21)
        Me.BalanceTextBox.TabIndex = 22
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstSimpleButton
        '
        Me.FirstSimpleButton.Enabled = False
        Me.FirstSimpleButton.ImageOptions.Image = CType(resources.GetObject("FirstSimpleButton.ImageOptions.Image"), System.Drawing.Image)
        Me.FirstSimpleButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.FirstSimpleButton.Location = New System.Drawing.Point(296, 75)
        Me.FirstSimpleButton.LookAndFeel.SkinName = "Caramel"
        Me.FirstSimpleButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.FirstSimpleButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.FirstSimpleButton.Name = "FirstSimpleButton"
        Me.FirstSimpleButton.Size = New System.Drawing.Size(21, 19)
        Me.FirstSimpleButton.TabIndex = 762
        Me.FirstSimpleButton.TabStop = False
        '
        'SecondSimpleButton
        '
        Me.SecondSimpleButton.Enabled = False
        Me.SecondSimpleButton.ImageOptions.Image = CType(resources.GetObject("SecondSimpleButton.ImageOptions.Image"), System.Drawing.Image)
        Me.SecondSimpleButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SecondSimpleButton.Location = New System.Drawing.Point(296, 48)
        Me.SecondSimpleButton.LookAndFeel.SkinName = "Office 2016 Dark"
        Me.SecondSimpleButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.SecondSimpleButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SecondSimpleButton.Name = "SecondSimpleButton"
        Me.SecondSimpleButton.Size = New System.Drawing.Size(21, 19)
        Me.SecondSimpleButton.TabIndex = 761
        Me.SecondSimpleButton.TabStop = False
        '
        'CustomerLookup
        '
        Me.CustomerLookup.EnterMoveNextControl = True
        Me.CustomerLookup.Location = New System.Drawing.Point(75, 155)
        Me.CustomerLookup.Name = "CustomerLookup"
        Me.CustomerLookup.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerLookup.Properties.Appearance.Options.UseFont = True
        Me.CustomerLookup.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.CustomerLookup.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CustomerLookup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CustomerLookup.Properties.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.CustomerLookup.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CustomerLookup.Properties.NullText = ""
        Me.CustomerLookup.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.CustomerLookup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CustomerLookup.Size = New System.Drawing.Size(198, 22)
        Me.CustomerLookup.TabIndex = 9
        Me.CustomerLookup.Tag = "Profession"
        '
        'ClassLookUp
        '
        Me.ClassLookUp.EnterMoveNextControl = True
        Me.ClassLookUp.Location = New System.Drawing.Point(75, 128)
        Me.ClassLookUp.Name = "ClassLookUp"
        Me.ClassLookUp.Properties.Appearance.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClassLookUp.Properties.Appearance.Options.UseFont = True
        Me.ClassLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.ClassLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.ClassLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ClassLookUp.Properties.LookAndFeel.SkinName = "Caramel"
        Me.ClassLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ClassLookUp.Properties.NullText = ""
        Me.ClassLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.ClassLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.ClassLookUp.Size = New System.Drawing.Size(198, 22)
        Me.ClassLookUp.TabIndex = 8
        Me.ClassLookUp.Tag = "CinLic"
        '
        '_categoryLookUp
        '
        Me._categoryLookUp.EnterMoveNextControl = True
        Me._categoryLookUp.Location = New System.Drawing.Point(75, 74)
        Me._categoryLookUp.Name = "_categoryLookUp"
        Me._categoryLookUp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryLookUp.Properties.Appearance.Options.UseFont = True
        Me._categoryLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._categoryLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me._categoryLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._categoryLookUp.Properties.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me._categoryLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._categoryLookUp.Properties.NullText = ""
        Me._categoryLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._categoryLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me._categoryLookUp.Size = New System.Drawing.Size(260, 22)
        Me._categoryLookUp.TabIndex = 4
        '
        'BranchLookup
        '
        Me.BranchLookup.EnterMoveNextControl = True
        Me.BranchLookup.Location = New System.Drawing.Point(75, 47)
        Me.BranchLookup.Name = "BranchLookup"
        Me.BranchLookup.Properties.Appearance.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BranchLookup.Properties.Appearance.Options.UseFont = True
        Me.BranchLookup.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BranchLookup.Properties.AppearanceDropDown.Options.UseFont = True
        Me.BranchLookup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BranchLookup.Properties.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.BranchLookup.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BranchLookup.Properties.NullText = ""
        Me.BranchLookup.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.BranchLookup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.BranchLookup.Size = New System.Drawing.Size(260, 22)
        Me.BranchLookup.TabIndex = 2
        '
        'FieldLabel1
        '
        Me.FieldLabel1.AutoSize = True
        Me.FieldLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel1.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel1.Location = New System.Drawing.Point(204, 23)
        Me.FieldLabel1.Name = "FieldLabel1"
        Me.FieldLabel1.Size = New System.Drawing.Size(31, 15)
        Me.FieldLabel1.TabIndex = 794
        Me.FieldLabel1.Text = "Date"
        '
        'FieldLabel2
        '
        Me.FieldLabel2.AutoSize = True
        Me.FieldLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel2.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel2.Location = New System.Drawing.Point(9, 215)
        Me.FieldLabel2.Name = "FieldLabel2"
        Me.FieldLabel2.Size = New System.Drawing.Size(49, 15)
        Me.FieldLabel2.TabIndex = 766
        Me.FieldLabel2.Text = "Catégorie"
        '
        'FirstComboBox
        '
        Me.FirstComboBox.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!)
        Me.FirstComboBox.FormattingEnabled = True
        Me.FirstComboBox.Items.AddRange(New Object() {"PARTICULIER", "ENTREPRISE", "SOCIETE ADHERENTES", "Indisponible"})
        Me.FirstComboBox.Location = New System.Drawing.Point(75, 211)
        Me.FirstComboBox.Name = "FirstComboBox"
        Me.FirstComboBox.Size = New System.Drawing.Size(198, 23)
        Me.FirstComboBox.TabIndex = 11
        '
        'FieldLabel3
        '
        Me.FieldLabel3.AutoSize = True
        Me.FieldLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel3.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel3.Location = New System.Drawing.Point(9, 187)
        Me.FieldLabel3.Name = "FieldLabel3"
        Me.FieldLabel3.Size = New System.Drawing.Size(43, 15)
        Me.FieldLabel3.TabIndex = 765
        Me.FieldLabel3.Text = "Genre :"
        '
        'KindComboBox
        '
        Me.KindComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.KindComboBox.FormattingEnabled = True
        Me.KindComboBox.Items.AddRange(New Object() {"TOURISME", "TOURISME IMMATRICULE ETRANGER", "MONTAGE", "PIECKA"})
        Me.KindComboBox.Location = New System.Drawing.Point(75, 183)
        Me.KindComboBox.Name = "KindComboBox"
        Me.KindComboBox.Size = New System.Drawing.Size(198, 23)
        Me.KindComboBox.TabIndex = 10
        '
        'FieldLabel4
        '
        Me.FieldLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldLabel4.AutoSize = True
        Me.FieldLabel4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel4.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel4.Location = New System.Drawing.Point(969, 151)
        Me.FieldLabel4.Name = "FieldLabel4"
        Me.FieldLabel4.Size = New System.Drawing.Size(55, 14)
        Me.FieldLabel4.TabIndex = 382
        Me.FieldLabel4.Text = "Contrôle N"
        '
        'DateValuePicker
        '
        Me.DateValuePicker.CustomFormat = "dd/MM/yyyy"
        Me.DateValuePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.DateValuePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateValuePicker.Location = New System.Drawing.Point(240, 19)
        Me.DateValuePicker.Name = "DateValuePicker"
        Me.DateValuePicker.Size = New System.Drawing.Size(95, 23)
        Me.DateValuePicker.TabIndex = 1
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(75, 19)
        Me.CodeTextBox.MaxLength = 20
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(101, 23)
        Me.CodeTextBox.TabIndex = 0
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FieldLabel6
        '
        Me.FieldLabel6.AutoSize = True
        Me.FieldLabel6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel6.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel6.Location = New System.Drawing.Point(9, 23)
        Me.FieldLabel6.Name = "FieldLabel6"
        Me.FieldLabel6.Size = New System.Drawing.Size(41, 15)
        Me.FieldLabel6.TabIndex = 135
        Me.FieldLabel6.Text = "Code#"
        '
        'FieldLabel7
        '
        Me.FieldLabel7.AutoSize = True
        Me.FieldLabel7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel7.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel7.Location = New System.Drawing.Point(9, 105)
        Me.FieldLabel7.Name = "FieldLabel7"
        Me.FieldLabel7.Size = New System.Drawing.Size(35, 15)
        Me.FieldLabel7.TabIndex = 295
        Me.FieldLabel7.Text = "NInéa"
        '
        'FieldLabel8
        '
        Me.FieldLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldLabel8.AutoSize = True
        Me.FieldLabel8.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel8.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel8.Location = New System.Drawing.Point(376, 151)
        Me.FieldLabel8.Name = "FieldLabel8"
        Me.FieldLabel8.Size = New System.Drawing.Size(42, 14)
        Me.FieldLabel8.TabIndex = 157
        Me.FieldLabel8.Text = "Total d'"
        '
        'FilterPanel
        '
        Me.FilterPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FilterPanel.Controls.Add(Me.StatusComboBox)
        Me.FilterPanel.Controls.Add(Me.DatePicker)
        Me.FilterPanel.Controls.Add(Me.FilterActionButton)
        Me.FilterPanel.Controls.Add(Me.FieldLabel9)
        Me.FilterPanel.Controls.Add(Me.NoteTextBox)
        Me.FilterPanel.Controls.Add(Me.FieldLabel10)
        Me.FilterPanel.Controls.Add(Me.FieldLabel11)
        Me.FilterPanel.Controls.Add(Me.AmountTextBox)
        Me.FilterPanel.Controls.Add(Me.FieldLabel12)
        Me.FilterPanel.Location = New System.Drawing.Point(3, 250)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(1130, 33)
        Me.FilterPanel.TabIndex = 11
        '
        'StatusComboBox
        '
        Me.StatusComboBox.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusComboBox.FormattingEnabled = True
        Me.StatusComboBox.Location = New System.Drawing.Point(251, 5)
        Me.StatusComboBox.Name = "StatusComboBox"
        Me.StatusComboBox.Size = New System.Drawing.Size(295, 21)
        Me.StatusComboBox.TabIndex = 1
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = "dd-MM-yyyy"
        Me.DatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(90, 5)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(92, 21)
        Me.DatePicker.TabIndex = 0
        '
        'FilterActionButton
        '
        Me.FilterActionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterActionButton.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.FilterActionButton.Location = New System.Drawing.Point(1064, 3)
        Me.FilterActionButton.Name = "FilterActionButton"
        Me.FilterActionButton.Size = New System.Drawing.Size(58, 26)
        Me.FilterActionButton.TabIndex = 5
        Me.FilterActionButton.Text = "Rechercher"
        Me.FilterActionButton.UseVisualStyleBackColor = False
        '
        'FieldLabel9
        '
        Me.FieldLabel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldLabel9.AutoSize = True
        Me.FieldLabel9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel9.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel9.Location = New System.Drawing.Point(686, 8)
        Me.FieldLabel9.Name = "FieldLabel9"
        Me.FieldLabel9.Size = New System.Drawing.Size(54, 14)
        Me.FieldLabel9.TabIndex = 191
        Me.FieldLabel9.Text = "Maintenant"
        '
        'NoteTextBox
        '
        Me.NoteTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NoteTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(746, 5)
        Me.NoteTextBox.MaxLength = 250
        Me.NoteTextBox.Name = "NoteTextBox"
        Me.NoteTextBox.Size = New System.Drawing.Size(312, 21)
        Me.NoteTextBox.TabIndex = 3
        '
        'FieldLabel10
        '
        Me.FieldLabel10.AutoSize = True
        Me.FieldLabel10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel10.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel10.Location = New System.Drawing.Point(186, 8)
        Me.FieldLabel10.Name = "FieldLabel10"
        Me.FieldLabel10.Size = New System.Drawing.Size(59, 14)
        Me.FieldLabel10.TabIndex = 187
        Me.FieldLabel10.Text = "Recherche"
        '
        'FieldLabel11
        '
        Me.FieldLabel11.AutoSize = True
        Me.FieldLabel11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel11.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel11.Location = New System.Drawing.Point(552, 8)
        Me.FieldLabel11.Name = "FieldLabel11"
        Me.FieldLabel11.Size = New System.Drawing.Size(31, 14)
        Me.FieldLabel11.TabIndex = 189
        Me.FieldLabel11.Text = "Code"
        '
        'AmountTextBox
        '
        Me.AmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountTextBox.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(586, 5)
        Me.AmountTextBox.MaxLength = 7
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(94, 21)
        Me.AmountTextBox.TabIndex = 2
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel12
        '
        Me.FieldLabel12.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.FieldLabel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldLabel12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel12.ForeColor = System.Drawing.Color.Blue
        Me.FieldLabel12.Location = New System.Drawing.Point(-1, -1)
        Me.FieldLabel12.Name = "FieldLabel12"
        Me.FieldLabel12.Size = New System.Drawing.Size(87, 33)
        Me.FieldLabel12.TabIndex = 187
        Me.FieldLabel12.Text = "MVT.INVENTAIRE"
        Me.FieldLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_titleLabel
        '
        Me._titleLabel.AutoSize = True
        Me._titleLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me._titleLabel.Location = New System.Drawing.Point(297, 93)
        Me._titleLabel.Name = "_titleLabel"
        Me._titleLabel.Size = New System.Drawing.Size(27, 13)
        Me._titleLabel.TabIndex = 2
        Me._titleLabel.Text = "Client"
        Me._titleLabel.Visible = False
        '
        'ItemSevenTextBox
        '
        Me.ItemSevenTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemSevenTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.ItemSevenTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ItemSevenTextBox.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ItemSevenTextBox.Location = New System.Drawing.Point(632, 198)
        Me.ItemSevenTextBox.MaxLength = 12
        Me.ItemSevenTextBox.Name = "ItemSevenTextBox"
        Me.ItemSevenTextBox.Size = New System.Drawing.Size(90, 21)
        Me.ItemSevenTextBox.TabIndex = 19
        Me.ItemSevenTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailLabel8
        '
        Me.DetailLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel8.AutoSize = True
        Me.DetailLabel8.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!)
        Me.DetailLabel8.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel8.Location = New System.Drawing.Point(564, 201)
        Me.DetailLabel8.Name = "DetailLabel8"
        Me.DetailLabel8.Size = New System.Drawing.Size(58, 14)
        Me.DetailLabel8.TabIndex = 817
        Me.DetailLabel8.Text = "Matriculé ?"
        '
        'DataEntryForm7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 561)
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.SubtitleLabel)
        Me.Controls.Add(Me.StartDatePicker)
        Me.Controls.Add(Me.EndDatePicker)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DataEntryForm7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Demande de Pièces Véhicule"
        Me.GridContextMenu.ResumeLayout(False)
        Me.TreeContextMenu.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.DetailScrollPanel.ResumeLayout(False)
        Me.DetailsGroupBox.ResumeLayout(False)
        Me.DetailsGroupBox.PerformLayout()
        CType(Me.RegionLookup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailLookUpRepository, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookupGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstCheckRepository, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondCheckRepository, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstSearchRepository, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstSearchGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondSearchRepository, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondSearchGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerLookup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClassLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._categoryLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BranchLookup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        AddHandler Me.StartDatePicker.Validating, AddressOf Me.ApplySearchOnClosing
        AddHandler Me.StartDatePicker.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.EndDatePicker.Validating, AddressOf Me.ApplySearchOnClosing
        AddHandler Me.EndDatePicker.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.SearchButton.Click, AddressOf Me.RefreshList
        AddHandler Me._editButton.Click, AddressOf Me.StartExport
        AddHandler Me.ExportButton.Click, AddressOf Me.ClearAllData
        AddHandler Me.DeleteButton.Click, AddressOf Me.SaveEntry
        AddHandler Me.AddButton.Click, AddressOf Me.ResetForm
        AddHandler Me._cancelButton.Click, AddressOf Me.StartImport
        AddHandler Me.CloseButton.Click, AddressOf Me.ApplyBlankFilter
        AddHandler Me.CopyMenuItem.Click, AddressOf Me.GridRowDoubleClick
        AddHandler Me.PasteMenuItem.Click, AddressOf Me.ExportToExcel
        AddHandler Me.MainGridView.Click, AddressOf Me.EnableEditButtons
        AddHandler Me.MainGridView.DoubleClick, AddressOf Me.DeleteSelectedRow
        AddHandler Me.MainGridView.KeyUp, AddressOf Me.GridKeyUpUpdateButtons
        AddHandler Me.MainGridView.KeyDown, AddressOf Me.OnF2EditCell
        AddHandler Me.ExportMenuItem.Click, AddressOf Me.PrintFirstLayout
        AddHandler Me.PrintMenuItem.Click, AddressOf Me.PrintSecondLayout
        AddHandler Me.SelectAllMenuItem.Click, AddressOf Me.PrintThirdLayout
        AddHandler Me.CloseMenuItem.Click, AddressOf Me.ShowGridLayout
        AddHandler Me.ResetMenuItem.Click, AddressOf Me.OpenSettings
        AddHandler Me.ExpandMenuItem.Click, AddressOf Me.ShowDetailLayout
        AddHandler Me.DetailGrid.Click, AddressOf Me.OnIgnoredEvent
        AddHandler Me.DetailGrid.Enter, AddressOf Me.OnResetColumn
        AddHandler Me.DetailGridView.CellValueChanged, AddressOf Me.HandleCellValueChanged
        AddHandler Me.DetailGridView.KeyDown, AddressOf Me.OnGridKeyDown
        AddHandler Me.DetailGridView.FocusedColumnChanged, AddressOf Me.OnFocusedColumnChanged
        AddHandler Me.DetailGridView.CellValueChanging, AddressOf Me.MarkChangedFromThirdColumn
        AddHandler Me.DetailGridView.ShownEditor, AddressOf Me.OnGridViewShown
        AddHandler Me.DetailGridView.CustomDrawRowIndicator, AddressOf Me.OnRowIndicatorDraw
        AddHandler Me.DetailLookUpRepository.Popup, AddressOf Me.AttachPopupKeyHandler
        AddHandler Me.DetailLookUpRepository.EditValueChanged, AddressOf Me.LoadRowFromLookUp
        AddHandler Me.CustomerLookup.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.CustomerLookup.KeyDown, AddressOf Me.HandleEnterAndFunctionKeys
        AddHandler Me.CustomerLookup.Validating, AddressOf Me.RefreshCalculatedValues
        AddHandler Me.CustomerLookup.Enter, AddressOf Me.OnFormActivated
        AddHandler Me.ClassLookUp.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.ClassLookUp.KeyDown, AddressOf Me.HandleEnterAndFunctionKeys
        AddHandler Me.ClassLookUp.Validating, AddressOf Me.RefreshCalculatedValues
        AddHandler Me.ClassLookUp.Enter, AddressOf Me.OnFormActivated
        AddHandler Me.RegionLookup.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.RegionLookup.KeyDown, AddressOf Me.HandleEnterAndFunctionKeys
        AddHandler Me.RegionLookup.Enter, AddressOf Me.OnFormActivated
        AddHandler Me._categoryLookUp.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me._categoryLookUp.Validating, AddressOf Me.ValidateLookUpsOnClose
        AddHandler Me._categoryLookUp.KeyDown, AddressOf Me.HandleEnterAndFunctionKeys
        AddHandler Me._categoryLookUp.Enter, AddressOf Me.OnFormActivated
        AddHandler Me.BranchLookup.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.BranchLookup.Validating, AddressOf Me.ValidateLookUpsOnClose
        AddHandler Me.BranchLookup.KeyDown, AddressOf Me.HandleEnterAndFunctionKeys
        AddHandler Me.BranchLookup.Enter, AddressOf Me.OnFormActivated
        AddHandler Me.FirstComboBox.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.FirstComboBox.Enter, AddressOf Me.OnFormShown
        AddHandler Me.FirstComboBox.KeyDown, AddressOf Me.OnEnterSaveRow
        AddHandler Me.KindComboBox.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.KindComboBox.Enter, AddressOf Me.OnFormShown
        AddHandler Me.DateValuePicker.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.CodeTextBox.KeyPress, AddressOf Me.OnLookupKeyPress
        AddHandler Me.CodeTextBox.Enter, AddressOf Me.HighlightRow
        AddHandler Me.CodeTextBox.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.CodeTextBox.Validating, AddressOf Me.ValidateOnClose
        AddHandler Me.FilterActionButton.Click, AddressOf Me.SaveClick
        AddHandler Me.NoteTextBox.KeyPress, AddressOf Me.OnFilterKeyPress
        AddHandler Me.NoteTextBox.Enter, AddressOf Me.HighlightRow
        AddHandler Me.NoteTextBox.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.AmountTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.AmountTextBox.Enter, AddressOf Me.HighlightRow
        AddHandler Me.AmountTextBox.Leave, AddressOf Me.ClearHighlight
        AddHandler Me.RepositoryItemTextEdit.Leave, AddressOf Me.ValidateQuantity
        AddHandler Me.FirstCheckRepository.CheckedChanged, AddressOf Me.RecalculateDifference
        AddHandler Me.SecondCheckRepository.CheckedChanged, AddressOf Me.RecalculateTotal
        AddHandler Me.FirstSearchRepository.EditValueChanged, AddressOf Me.OnSearchLookUpEditValueChanged
        AddHandler Me.SecondSearchRepository.EditValueChanged, AddressOf Me.OnSearchLookUpEditSelected
        AddHandler Me.FirstDetailTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.FirstDetailTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.ItemTwoTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ItemTwoTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.DiscountTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.DiscountTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.FourthDetailTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.FourthDetailTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.FifthDetailTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.FifthDetailTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.ItemSixTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ItemSixTextBox.TextChanged, AddressOf Me.HandleRefresh
        AddHandler Me.SeventhDetailTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.EighthDetailTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.BalanceTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.BalanceTextBox.KeyDown, AddressOf Me.HandleUndoKey
        AddHandler Me.FirstActionButton.Click, AddressOf Me.OpenFirstTab
        AddHandler Me.SecondActionButton.Click, AddressOf Me.OpenSecondTab
        AddHandler Me.ThirdActionButton.Click, AddressOf Me.OpenThirdTab
        AddHandler Me.ItemSevenTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ItemSevenTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.Load, AddressOf Me.LoadLookupData
        AddHandler Me.Load, AddressOf Me.LoadGridFromSource
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

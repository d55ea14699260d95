Partial Class RecordEntryForm9
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEntryForm9))
        Me.DetailsGroup = New System.Windows.Forms.GroupBox()
        Me.OwnerLabel = New System.Windows.Forms.Label()
        Me.DetailOwnerLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.CategoryCombo = New System.Windows.Forms.ComboBox()
        Me.SupplierCodeLabel = New System.Windows.Forms.Label()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.DetailSearchButton = New System.Windows.Forms.Button()
        Me.FilterCombo = New System.Windows.Forms.ComboBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.StateLabel = New System.Windows.Forms.Label()
        Me.StatusBox = New System.Windows.Forms.ComboBox()
        Me.CodeLabel2 = New System.Windows.Forms.Label()
        Me.StartDateLabel = New System.Windows.Forms.Label()
        Me.ActiveLabel = New System.Windows.Forms.Label()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.SeparatorLabel = New System.Windows.Forms.Label()
        Me.ModifiedLabel = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.CodeCaptionLabel = New System.Windows.Forms.Label()
        Me.GrossTextBox = New System.Windows.Forms.TextBox()
        Me.IdCodeLabel = New System.Windows.Forms.Label()
        Me._amountBox = New System.Windows.Forms.TextBox()
        Me.ShortCodeTextBox = New System.Windows.Forms.TextBox()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.DateCaptionLabel = New System.Windows.Forms.Label()
        Me.SupplierLabel = New System.Windows.Forms.Label()
        Me.TransactionDateLabel = New System.Windows.Forms.Label()
        Me.TransactionDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.KindCombo = New System.Windows.Forms.ComboBox()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.RecordsGrid = New System.Windows.Forms.DataGridView()
        Me.SummaryGroup = New System.Windows.Forms.GroupBox()
        Me.SupplierCaptionLabel = New System.Windows.Forms.Label()
        Me.SupplierTextBox = New System.Windows.Forms.TextBox()
        Me.DetailCodeLabel = New System.Windows.Forms.Label()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.SubtotalLabel = New System.Windows.Forms.Label()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.DetailTypeCombo = New System.Windows.Forms.ComboBox()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.AmountCaptionLabel = New System.Windows.Forms.Label()
        Me.DetailToLabel = New System.Windows.Forms.Label()
        Me.DetailDateLabel = New System.Windows.Forms.Label()
        Me.DetailFromPicker = New System.Windows.Forms.DateTimePicker()
        Me.DetailToPicker = New System.Windows.Forms.DateTimePicker()
        Me._totalLabel = New System.Windows.Forms.Label()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.EditButton = New System.Windows.Forms.Button()
        Me.CancelEntryButton = New System.Windows.Forms.Button()
        Me.DiscardButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.DetailsTab = New System.Windows.Forms.TabPage()
        Me.DetailGrid = New System.Windows.Forms.DataGridView()
        Me.DetailsColumn01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailTab = New System.Windows.Forms.TabPage()
        Me.HistoryGrid = New System.Windows.Forms.DataGridView()
        Me.LedgerColumn01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.DetailsGroup.SuspendLayout()
        CType(Me.RecordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SummaryGroup.SuspendLayout()
        Me.DetailsTab.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailTab.SuspendLayout()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.SuspendLayout()
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroup.Controls.Add(Me.OwnerLabel)
        Me.DetailsGroup.Controls.Add(Me.DetailOwnerLabel)
        Me.DetailsGroup.Controls.Add(Me.NameTextBox)
        Me.DetailsGroup.Controls.Add(Me.CategoryCombo)
        Me.DetailsGroup.Controls.Add(Me.SupplierCodeLabel)
        Me.DetailsGroup.Controls.Add(Me.AmountLabel)
        Me.DetailsGroup.Controls.Add(Me.DetailSearchButton)
        Me.DetailsGroup.Controls.Add(Me.FilterCombo)
        Me.DetailsGroup.Controls.Add(Me.NameLabel)
        Me.DetailsGroup.Controls.Add(Me.CodeLabel)
        Me.DetailsGroup.Controls.Add(Me.StateLabel)
        Me.DetailsGroup.Controls.Add(Me.StatusBox)
        Me.DetailsGroup.Controls.Add(Me.CodeLabel2)
        Me.DetailsGroup.Controls.Add(Me.StartDateLabel)
        Me.DetailsGroup.Controls.Add(Me.ActiveLabel)
        Me.DetailsGroup.Controls.Add(Me.AmountTextBox)
        Me.DetailsGroup.Controls.Add(Me.ReferenceLabel)
        Me.DetailsGroup.Controls.Add(Me.SeparatorLabel)
        Me.DetailsGroup.Controls.Add(Me.ModifiedLabel)
        Me.DetailsGroup.Controls.Add(Me.DescriptionLabel)
        Me.DetailsGroup.Controls.Add(Me.DescriptionTextBox)
        Me.DetailsGroup.Controls.Add(Me.NotesLabel)
        Me.DetailsGroup.Controls.Add(Me.NotesTextBox)
        Me.DetailsGroup.Controls.Add(Me.CodeTextBox)
        Me.DetailsGroup.Controls.Add(Me.CodeCaptionLabel)
        Me.DetailsGroup.Controls.Add(Me.GrossTextBox)
        Me.DetailsGroup.Controls.Add(Me.IdCodeLabel)
        Me.DetailsGroup.Controls.Add(Me._amountBox)
        Me.DetailsGroup.Controls.Add(Me.ShortCodeTextBox)
        Me.DetailsGroup.Controls.Add(Me.EmailLabel)
        Me.DetailsGroup.Controls.Add(Me.DateCaptionLabel)
        Me.DetailsGroup.Controls.Add(Me.SupplierLabel)
        Me.DetailsGroup.Controls.Add(Me.TransactionDateLabel)
        Me.DetailsGroup.Controls.Add(Me.TransactionDatePicker)
        Me.DetailsGroup.Controls.Add(Me.KindCombo)
        Me.DetailsGroup.Controls.Add(Me.CityTextBox)
        Me.DetailsGroup.Controls.Add(Me.RegionLabel)
        Me.DetailsGroup.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroup.Location = New System.Drawing.Point(6, 3)
        Me.DetailsGroup.Name = "GroupBox1"
        Me.DetailsGroup.Size = New System.Drawing.Size(973, 169)
        Me.DetailsGroup.TabIndex = 1
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "GroupBox1"
        '
        'OwnerLabel
        '
        Me.OwnerLabel.AutoSize = True
        Me.OwnerLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerLabel.Location = New System.Drawing.Point(6, 146)
        Me.OwnerLabel.Name = "lblAddress"
        Me.OwnerLabel.Size = New System.Drawing.Size(60, 13)
        Me.OwnerLabel.TabIndex = 182
        Me.OwnerLabel.Text = "lblAddress"
        '
        'DetailOwnerLabel
        '
        Me.DetailOwnerLabel.AutoSize = True
        Me.DetailOwnerLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailOwnerLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailOwnerLabel.Location = New System.Drawing.Point(618, 96)
        Me.DetailOwnerLabel.Name = "txtNotaPenerimaanLain_PPN"
        Me.DetailOwnerLabel.Size = New System.Drawing.Size(50, 13)
        Me.DetailOwnerLabel.TabIndex = 486
        Me.DetailOwnerLabel.Text = "Status"
        '
        'NameTextBox
        '
        Me.NameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(121, 142)
        Me.NameTextBox.MaxLength = 250
        Me.NameTextBox.Name = "txtNotaPenerimaanLain_Batch"
        Me.NameTextBox.Size = New System.Drawing.Size(300, 21)
        Me.NameTextBox.TabIndex = 12
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.FormattingEnabled = True
        Me.CategoryCombo.Items.AddRange(New Object() {"Yes", "No"})
        Me.CategoryCombo.Location = New System.Drawing.Point(496, 142)
        Me.CategoryCombo.Name = "lblPPN"
        Me.CategoryCombo.Size = New System.Drawing.Size(99, 21)
        Me.CategoryCombo.TabIndex = 13
        '
        'SupplierCodeLabel
        '
        Me.SupplierCodeLabel.AutoSize = True
        Me.SupplierCodeLabel.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.SupplierCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.SupplierCodeLabel.Location = New System.Drawing.Point(678, 96)
        Me.SupplierCodeLabel.Name = "lblBatch"
        Me.SupplierCodeLabel.Size = New System.Drawing.Size(104, 13)
        Me.SupplierCodeLabel.TabIndex = 485
        Me.SupplierCodeLabel.Text = "Kode Supplier"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(425, 146)
        Me.AmountLabel.Name = "btnAddNotaPenerimaanLain"
        Me.AmountLabel.Size = New System.Drawing.Size(70, 13)
        Me.AmountLabel.TabIndex = 184
        Me.AmountLabel.Text = "PPN"
        '
        'DetailSearchButton
        '
        Me.DetailSearchButton.BackColor = System.Drawing.SystemColors.Control
        Me.DetailSearchButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailSearchButton.Location = New System.Drawing.Point(863, 132)
        Me.DetailSearchButton.Name = "DetailSearchButton"
        Me.DetailSearchButton.Size = New System.Drawing.Size(99, 29)
        Me.DetailSearchButton.TabIndex = 8
        Me.DetailSearchButton.Text = ""
        Me.DetailSearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DetailSearchButton.UseVisualStyleBackColor = False
        '
        'FilterCombo
        '
        Me.FilterCombo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCombo.FormattingEnabled = True
        Me.FilterCombo.Location = New System.Drawing.Point(121, 42)
        Me.FilterCombo.Name = "FilterCombo"
        Me.FilterCombo.Size = New System.Drawing.Size(300, 21)
        Me.FilterCombo.TabIndex = 3
        '
        'NameLabel
        '
        Me.NameLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NameLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Maroon
        Me.NameLabel.Location = New System.Drawing.Point(496, 41)
        Me.NameLabel.Name = "txtNotaPenerimaanLain_PPH21_PerMasaPajak"
        Me.NameLabel.Size = New System.Drawing.Size(99, 22)
        Me.NameLabel.TabIndex = 484
        Me.NameLabel.Text = "AKTIF"
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CodeLabel
        '
        Me.CodeLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodeLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Maroon
        Me.CodeLabel.Location = New System.Drawing.Point(767, 16)
        Me.CodeLabel.Name = "Label42"
        Me.CodeLabel.Size = New System.Drawing.Size(89, 22)
        Me.CodeLabel.TabIndex = 483
        Me.CodeLabel.Text = "Total"
        Me.CodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StateLabel
        '
        Me.StateLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StateLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StateLabel.Location = New System.Drawing.Point(496, 91)
        Me.StateLabel.Name = "txtNotaPenerimaanLain_PPH21_Tahunan"
        Me.StateLabel.Size = New System.Drawing.Size(99, 22)
        Me.StateLabel.TabIndex = 482
        Me.StateLabel.Text = "ACTIVE"
        Me.StateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBox
        '
        Me.StatusBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBox.FormattingEnabled = True
        Me.StatusBox.Location = New System.Drawing.Point(291, 17)
        Me.StatusBox.Name = "Label1"
        Me.StatusBox.Size = New System.Drawing.Size(130, 21)
        Me.StatusBox.TabIndex = 1
        Me.StatusBox.Visible = False
        '
        'CodeLabel2
        '
        Me.CodeLabel2.AutoSize = True
        Me.CodeLabel2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel2.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel2.Location = New System.Drawing.Point(540, 71)
        Me.CodeLabel2.Name = "cboCurrencyID"
        Me.CodeLabel2.Size = New System.Drawing.Size(28, 13)
        Me.CodeLabel2.TabIndex = 187
        Me.CodeLabel2.Text = "No"
        Me.CodeLabel2.Visible = False
        '
        'StartDateLabel
        '
        Me.StartDateLabel.AutoSize = True
        Me.StartDateLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDateLabel.ForeColor = System.Drawing.Color.Black
        Me.StartDateLabel.Location = New System.Drawing.Point(304, 71)
        Me.StartDateLabel.Name = "Label13"
        Me.StartDateLabel.Size = New System.Drawing.Size(87, 13)
        Me.StartDateLabel.TabIndex = 87
        Me.StartDateLabel.Text = "No. Referensi"
        Me.StartDateLabel.Visible = False
        '
        'ActiveLabel
        '
        Me.ActiveLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ActiveLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ActiveLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveLabel.ForeColor = System.Drawing.Color.Maroon
        Me.ActiveLabel.Location = New System.Drawing.Point(266, 117)
        Me.ActiveLabel.Name = "Label21"
        Me.ActiveLabel.Size = New System.Drawing.Size(50, 21)
        Me.ActiveLabel.TabIndex = 185
        Me.ActiveLabel.Text = "AKTIF"
        Me.ActiveLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ActiveLabel.Visible = False
        '
        'AmountTextBox
        '
        Me.AmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(681, 42)
        Me.AmountTextBox.MaxLength = 8
        Me.AmountTextBox.Name = "txtNotaPenerimaanLainID"
        Me.AmountTextBox.Size = New System.Drawing.Size(80, 21)
        Me.AmountTextBox.TabIndex = 10
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.ForeColor = System.Drawing.Color.Black
        Me.ReferenceLabel.Location = New System.Drawing.Point(617, 46)
        Me.ReferenceLabel.Name = "Label2"
        Me.ReferenceLabel.Size = New System.Drawing.Size(62, 13)
        Me.ReferenceLabel.TabIndex = 176
        Me.ReferenceLabel.Text = "Nomor ID"
        '
        'SeparatorLabel
        '
        Me.SeparatorLabel.AutoSize = True
        Me.SeparatorLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeparatorLabel.ForeColor = System.Drawing.Color.Black
        Me.SeparatorLabel.Location = New System.Drawing.Point(603, 14)
        Me.SeparatorLabel.Name = "cboSatuanID"
        Me.SeparatorLabel.Size = New System.Drawing.Size(12, 104)
        Me.SeparatorLabel.TabIndex = 174
        Me.SeparatorLabel.Text = ":"
        '
        'ModifiedLabel
        '
        Me.ModifiedLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ModifiedLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ModifiedLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModifiedLabel.ForeColor = System.Drawing.Color.Maroon
        Me.ModifiedLabel.Location = New System.Drawing.Point(266, 92)
        Me.ModifiedLabel.Name = "txtItem"
        Me.ModifiedLabel.Size = New System.Drawing.Size(50, 21)
        Me.ModifiedLabel.TabIndex = 173
        Me.ModifiedLabel.Text = "AKTIF"
        Me.ModifiedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ModifiedLabel.Visible = False
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(6, 121)
        Me.DescriptionLabel.Name = "Label4"
        Me.DescriptionLabel.Size = New System.Drawing.Size(70, 13)
        Me.DescriptionLabel.TabIndex = 172
        Me.DescriptionLabel.Text = "Jumlah Item"
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DescriptionTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(121, 117)
        Me.DescriptionTextBox.MaxLength = 100
        Me.DescriptionTextBox.Name = "txtNotaPenerimaanLain"
        Me.DescriptionTextBox.ReadOnly = True
        Me.DescriptionTextBox.Size = New System.Drawing.Size(300, 21)
        Me.DescriptionTextBox.TabIndex = 7
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesLabel.ForeColor = System.Drawing.Color.Black
        Me.NotesLabel.Location = New System.Drawing.Point(6, 96)
        Me.NotesLabel.Name = "Label3"
        Me.NotesLabel.Size = New System.Drawing.Size(83, 13)
        Me.NotesLabel.TabIndex = 170
        Me.NotesLabel.Text = "Nama Barang"
        '
        'NotesTextBox
        '
        Me.NotesTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NotesTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesTextBox.Location = New System.Drawing.Point(121, 92)
        Me.NotesTextBox.MaxLength = 100
        Me.NotesTextBox.Name = "txtNamaSupplier"
        Me.NotesTextBox.ReadOnly = True
        Me.NotesTextBox.Size = New System.Drawing.Size(300, 21)
        Me.NotesTextBox.TabIndex = 6
        '
        'CodeTextBox
        '
        Me.CodeTextBox.BackColor = System.Drawing.Color.PaleGreen
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(681, 67)
        Me.CodeTextBox.MaxLength = 7
        Me.CodeTextBox.Name = "Label5"
        Me.CodeTextBox.ReadOnly = True
        Me.CodeTextBox.Size = New System.Drawing.Size(80, 21)
        Me.CodeTextBox.TabIndex = 11
        Me.CodeTextBox.TabStop = False
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CodeCaptionLabel
        '
        Me.CodeCaptionLabel.AutoSize = True
        Me.CodeCaptionLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeCaptionLabel.Location = New System.Drawing.Point(618, 71)
        Me.CodeCaptionLabel.Name = "Label6"
        Me.CodeCaptionLabel.Size = New System.Drawing.Size(61, 13)
        Me.CodeCaptionLabel.TabIndex = 157
        Me.CodeCaptionLabel.Text = "Sub Total"
        '
        'GrossTextBox
        '
        Me.GrossTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.GrossTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrossTextBox.Location = New System.Drawing.Point(681, 17)
        Me.GrossTextBox.MaxLength = 8
        Me.GrossTextBox.Name = "Label7"
        Me.GrossTextBox.Size = New System.Drawing.Size(80, 21)
        Me.GrossTextBox.TabIndex = 9
        Me.GrossTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IdCodeLabel
        '
        Me.IdCodeLabel.AutoSize = True
        Me.IdCodeLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.IdCodeLabel.Location = New System.Drawing.Point(617, 21)
        Me.IdCodeLabel.Name = "txtRateIDR1"
        Me.IdCodeLabel.Size = New System.Drawing.Size(51, 13)
        Me.IdCodeLabel.TabIndex = 154
        Me.IdCodeLabel.Text = "Kode ID"
        '
        '_amountBox
        '
        Me._amountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._amountBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountBox.Location = New System.Drawing.Point(296, 67)
        Me._amountBox.MaxLength = 8
        Me._amountBox.Name = "Label8"
        Me._amountBox.Size = New System.Drawing.Size(125, 21)
        Me._amountBox.TabIndex = 5
        Me._amountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ShortCodeTextBox
        '
        Me.ShortCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ShortCodeTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShortCodeTextBox.Location = New System.Drawing.Point(496, 67)
        Me.ShortCodeTextBox.MaxLength = 2
        Me.ShortCodeTextBox.Name = "Label9"
        Me.ShortCodeTextBox.Size = New System.Drawing.Size(38, 21)
        Me.ShortCodeTextBox.TabIndex = 4
        Me.ShortCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ShortCodeTextBox.Visible = False
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailLabel.ForeColor = System.Drawing.Color.Black
        Me.EmailLabel.Location = New System.Drawing.Point(223, 71)
        Me.EmailLabel.Name = "txtJumlahBarang"
        Me.EmailLabel.Size = New System.Drawing.Size(74, 13)
        Me.EmailLabel.TabIndex = 151
        Me.EmailLabel.Text = "Kode Barang"
        '
        'DateCaptionLabel
        '
        Me.DateCaptionLabel.AutoSize = True
        Me.DateCaptionLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DateCaptionLabel.Location = New System.Drawing.Point(462, 21)
        Me.DateCaptionLabel.Name = "txtTTL"
        Me.DateCaptionLabel.Size = New System.Drawing.Size(34, 13)
        Me.DateCaptionLabel.TabIndex = 140
        Me.DateCaptionLabel.Text = "Drive"
        '
        'SupplierLabel
        '
        Me.SupplierLabel.AutoSize = True
        Me.SupplierLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierLabel.ForeColor = System.Drawing.Color.Black
        Me.SupplierLabel.Location = New System.Drawing.Point(6, 46)
        Me.SupplierLabel.Name = "Label10"
        Me.SupplierLabel.Size = New System.Drawing.Size(48, 13)
        Me.SupplierLabel.TabIndex = 139
        Me.SupplierLabel.Text = "Supplier"
        '
        'TransactionDateLabel
        '
        Me.TransactionDateLabel.AutoSize = True
        Me.TransactionDateLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransactionDateLabel.ForeColor = System.Drawing.Color.Black
        Me.TransactionDateLabel.Location = New System.Drawing.Point(6, 21)
        Me.TransactionDateLabel.Name = "lblSubCategory"
        Me.TransactionDateLabel.Size = New System.Drawing.Size(72, 13)
        Me.TransactionDateLabel.TabIndex = 87
        Me.TransactionDateLabel.Text = "Tgl Transaksi"
        '
        'TransactionDatePicker
        '
        Me.TransactionDatePicker.CustomFormat = "yyyy-MM-dd"
        Me.TransactionDatePicker.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransactionDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TransactionDatePicker.Location = New System.Drawing.Point(496, 17)
        Me.TransactionDatePicker.Name = "txtSupplierID"
        Me.TransactionDatePicker.Size = New System.Drawing.Size(99, 21)
        Me.TransactionDatePicker.TabIndex = 2
        '
        'KindCombo
        '
        Me.KindCombo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindCombo.FormattingEnabled = True
        Me.KindCombo.Items.AddRange(New Object() {"", ""})
        Me.KindCombo.Location = New System.Drawing.Point(121, 17)
        Me.KindCombo.Name = "KindCombo"
        Me.KindCombo.Size = New System.Drawing.Size(161, 21)
        Me.KindCombo.TabIndex = 0
        '
        'CityTextBox
        '
        Me.CityTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CityTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CityTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityTextBox.Location = New System.Drawing.Point(121, 67)
        Me.CityTextBox.MaxLength = 20
        Me.CityTextBox.Name = "CityTextBox"
        Me.CityTextBox.ReadOnly = True
        Me.CityTextBox.Size = New System.Drawing.Size(100, 21)
        Me.CityTextBox.TabIndex = 4
        Me.CityTextBox.TabStop = False
        Me.CityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(6, 71)
        Me.RegionLabel.Name = "RegionLabel"
        Me.RegionLabel.Size = New System.Drawing.Size(56, 13)
        Me.RegionLabel.TabIndex = 28
        Me.RegionLabel.Text = ""
        '
        'RecordsGrid
        '
        Me.RecordsGrid.AllowUserToAddRows = False
        Me.RecordsGrid.AllowUserToDeleteRows = False
        Me.RecordsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.RecordsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.RecordsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RecordsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.RecordsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RecordsGrid.Location = New System.Drawing.Point(6, 406)
        Me.RecordsGrid.MultiSelect = False
        Me.RecordsGrid.Name = "dgvNotaPenerimaanLain"
        Me.RecordsGrid.ReadOnly = True
        Me.RecordsGrid.RowHeadersWidth = 21
        Me.RecordsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordsGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.RecordsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RecordsGrid.Size = New System.Drawing.Size(973, 148)
        Me.RecordsGrid.TabIndex = 9
        '
        'SummaryGroup
        '
        Me.SummaryGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SummaryGroup.Controls.Add(Me.SupplierCaptionLabel)
        Me.SummaryGroup.Controls.Add(Me.SupplierTextBox)
        Me.SummaryGroup.Controls.Add(Me.DetailCodeLabel)
        Me.SummaryGroup.Controls.Add(Me.TotalTextBox)
        Me.SummaryGroup.Controls.Add(Me.SubtotalLabel)
        Me.SummaryGroup.Controls.Add(Me.DiscountTextBox)
        Me.SummaryGroup.Controls.Add(Me.DateLabel)
        Me.SummaryGroup.Controls.Add(Me.DetailTypeCombo)
        Me.SummaryGroup.Controls.Add(Me.PrintButton)
        Me.SummaryGroup.Controls.Add(Me.AmountCaptionLabel)
        Me.SummaryGroup.Controls.Add(Me.DetailToLabel)
        Me.SummaryGroup.Controls.Add(Me.DetailDateLabel)
        Me.SummaryGroup.Controls.Add(Me.DetailFromPicker)
        Me.SummaryGroup.Controls.Add(Me.DetailToPicker)
        Me.SummaryGroup.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGroup.Location = New System.Drawing.Point(6, 589)
        Me.SummaryGroup.Name = "GroupBox3"
        Me.SummaryGroup.Size = New System.Drawing.Size(973, 66)
        Me.SummaryGroup.TabIndex = 8
        Me.SummaryGroup.TabStop = False
        Me.SummaryGroup.Text = "Summary"
        '
        'SupplierCaptionLabel
        '
        Me.SupplierCaptionLabel.AutoSize = True
        Me.SupplierCaptionLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.SupplierCaptionLabel.Location = New System.Drawing.Point(762, 18)
        Me.SupplierCaptionLabel.Name = "lblSupplier"
        Me.SupplierCaptionLabel.Size = New System.Drawing.Size(51, 13)
        Me.SupplierCaptionLabel.TabIndex = 108
        Me.SupplierCaptionLabel.Text = "Supplier"
        '
        'SupplierTextBox
        '
        Me.SupplierTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SupplierTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierTextBox.Location = New System.Drawing.Point(765, 33)
        Me.SupplierTextBox.MaxLength = 100
        Me.SupplierTextBox.Name = "txtSupplier"
        Me.SupplierTextBox.Size = New System.Drawing.Size(80, 21)
        Me.SupplierTextBox.TabIndex = 5
        '
        'DetailCodeLabel
        '
        Me.DetailCodeLabel.AutoSize = True
        Me.DetailCodeLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailCodeLabel.Location = New System.Drawing.Point(598, 17)
        Me.DetailCodeLabel.Name = "btnSupplier"
        Me.DetailCodeLabel.Size = New System.Drawing.Size(60, 13)
        Me.DetailCodeLabel.TabIndex = 106
        Me.DetailCodeLabel.Text = "Diskon %"
        '
        'TotalTextBox
        '
        Me.TotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TotalTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTextBox.Location = New System.Drawing.Point(601, 33)
        Me.TotalTextBox.MaxLength = 100
        Me.TotalTextBox.Name = "txtTotal"
        Me.TotalTextBox.Size = New System.Drawing.Size(160, 21)
        Me.TotalTextBox.TabIndex = 4
        '
        'SubtotalLabel
        '
        Me.SubtotalLabel.AutoSize = True
        Me.SubtotalLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtotalLabel.ForeColor = System.Drawing.Color.Black
        Me.SubtotalLabel.Location = New System.Drawing.Point(434, 17)
        Me.SubtotalLabel.Name = "Label30"
        Me.SubtotalLabel.Size = New System.Drawing.Size(83, 13)
        Me.SubtotalLabel.TabIndex = 104
        Me.SubtotalLabel.Text = "Total Sebelum"
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(437, 33)
        Me.DiscountTextBox.MaxLength = 100
        Me.DiscountTextBox.Name = "txtDiscount"
        Me.DiscountTextBox.Size = New System.Drawing.Size(160, 21)
        Me.DiscountTextBox.TabIndex = 3
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.ForeColor = System.Drawing.Color.Black
        Me.DateLabel.Location = New System.Drawing.Point(199, 18)
        Me.DateLabel.Name = "Label31"
        Me.DateLabel.Size = New System.Drawing.Size(72, 13)
        Me.DateLabel.TabIndex = 102
        Me.DateLabel.Text = "Tgl Transaksi"
        '
        'DetailTypeCombo
        '
        Me.DetailTypeCombo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTypeCombo.FormattingEnabled = True
        Me.DetailTypeCombo.Location = New System.Drawing.Point(202, 33)
        Me.DetailTypeCombo.Name = "txtGrandTotal"
        Me.DetailTypeCombo.Size = New System.Drawing.Size(229, 21)
        Me.DetailTypeCombo.TabIndex = 2
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrintButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Image = CType(ImageResources.PrintIcon, System.Drawing.Image)
        Me.PrintButton.Location = New System.Drawing.Point(874, 29)
        Me.PrintButton.Name = "Label32"
        Me.PrintButton.Size = New System.Drawing.Size(79, 29)
        Me.PrintButton.TabIndex = 6
        Me.PrintButton.Text = "Cetak"
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'AmountCaptionLabel
        '
        Me.AmountCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountCaptionLabel.AutoSize = True
        Me.AmountCaptionLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountCaptionLabel.ForeColor = System.Drawing.Color.Maroon
        Me.AmountCaptionLabel.Location = New System.Drawing.Point(871, 12)
        Me.AmountCaptionLabel.Name = "txtAmountVAT"
        Me.AmountCaptionLabel.Size = New System.Drawing.Size(53, 13)
        Me.AmountCaptionLabel.TabIndex = 87
        Me.AmountCaptionLabel.Text = "Amount"
        '
        'DetailToLabel
        '
        Me.DetailToLabel.AutoSize = True
        Me.DetailToLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailToLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailToLabel.Location = New System.Drawing.Point(102, 17)
        Me.DetailToLabel.Name = "Label33"
        Me.DetailToLabel.Size = New System.Drawing.Size(20, 13)
        Me.DetailToLabel.TabIndex = 100
        Me.DetailToLabel.Text = "Via"
        '
        'DetailDateLabel
        '
        Me.DetailDateLabel.AutoSize = True
        Me.DetailDateLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailDateLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailDateLabel.Location = New System.Drawing.Point(5, 17)
        Me.DetailDateLabel.Name = "Label19"
        Me.DetailDateLabel.Size = New System.Drawing.Size(36, 13)
        Me.DetailDateLabel.TabIndex = 99
        Me.DetailDateLabel.Text = "Total"
        '
        'DetailFromPicker
        '
        Me.DetailFromPicker.CustomFormat = ""
        Me.DetailFromPicker.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailFromPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DetailFromPicker.Location = New System.Drawing.Point(105, 33)
        Me.DetailFromPicker.Name = "txtPercentVAT"
        Me.DetailFromPicker.Size = New System.Drawing.Size(93, 21)
        Me.DetailFromPicker.TabIndex = 1
        '
        'DetailToPicker
        '
        Me.DetailToPicker.CustomFormat = ""
        Me.DetailToPicker.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailToPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DetailToPicker.Location = New System.Drawing.Point(8, 33)
        Me.DetailToPicker.Name = "txtDP"
        Me.DetailToPicker.Size = New System.Drawing.Size(93, 21)
        Me.DetailToPicker.TabIndex = 0
        '
        '_totalLabel
        '
        Me._totalLabel.AutoSize = True
        Me._totalLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalLabel.ForeColor = System.Drawing.Color.Black
        Me._totalLabel.Location = New System.Drawing.Point(449, 439)
        Me._totalLabel.Name = "Label27"
        Me._totalLabel.Size = New System.Drawing.Size(27, 13)
        Me._totalLabel.TabIndex = 194
        Me._totalLabel.Text = "Via"
        Me._totalLabel.Visible = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = CType(ImageResources.RefreshIcon, System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(404, 558)
        Me.RefreshButton.Name = "Label12"
        Me.RefreshButton.Size = New System.Drawing.Size(72, 29)
        Me.RefreshButton.TabIndex = 7
        Me.RefreshButton.Text = "Undo"
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.BackColor = System.Drawing.SystemColors.Control
        Me.EditButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Image = CType(ImageResources.EditIcon, System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(90, 558)
        Me.EditButton.Name = "Label18"
        Me.EditButton.Size = New System.Drawing.Size(72, 29)
        Me.EditButton.TabIndex = 3
        Me.EditButton.Text = "Delete"
        Me.EditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EditButton.UseVisualStyleBackColor = False
        '
        'CancelEntryButton
        '
        Me.CancelEntryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelEntryButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelEntryButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelEntryButton.Image = CType(ImageResources.CancelIcon, System.Drawing.Image)
        Me.CancelEntryButton.Location = New System.Drawing.Point(324, 558)
        Me.CancelEntryButton.Name = "txtTotalDibayar"
        Me.CancelEntryButton.Size = New System.Drawing.Size(74, 29)
        Me.CancelEntryButton.TabIndex = 6
        Me.CancelEntryButton.Text = "Edit"
        Me.CancelEntryButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelEntryButton.UseVisualStyleBackColor = False
        '
        'DiscardButton
        '
        Me.DiscardButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DiscardButton.BackColor = System.Drawing.SystemColors.Control
        Me.DiscardButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscardButton.Image = CType(ImageResources.DeleteIcon, System.Drawing.Image)
        Me.DiscardButton.Location = New System.Drawing.Point(246, 558)
        Me.DiscardButton.Name = "txtAmount"
        Me.DiscardButton.Size = New System.Drawing.Size(72, 29)
        Me.DiscardButton.TabIndex = 5
        Me.DiscardButton.Text = "Save"
        Me.DiscardButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DiscardButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = CType(ImageResources.SaveIcon, System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(168, 558)
        Me.SaveButton.Name = "txtPercentage"
        Me.SaveButton.Size = New System.Drawing.Size(72, 29)
        Me.SaveButton.TabIndex = 4
        Me.SaveButton.Text = "Add"
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = CType(ImageResources.NewIcon, System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(12, 558)
        Me.AddButton.Name = "txtPercentPPN"
        Me.AddButton.Size = New System.Drawing.Size(72, 29)
        Me.AddButton.TabIndex = 0
        Me.AddButton.Text = "New"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'DetailsTab
        '
        Me.DetailsTab.Controls.Add(Me.DetailGrid)
        Me.DetailsTab.Location = New System.Drawing.Point(4, 22)
        Me.DetailsTab.Name = "TabPage2"
        Me.DetailsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DetailsTab.Size = New System.Drawing.Size(965, 194)
        Me.DetailsTab.TabIndex = 1
        Me.DetailsTab.Text = "Nota Pembelian Lokal"
        Me.DetailsTab.UseVisualStyleBackColor = True
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me.DetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DetailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetailsColumn01, Me.DetailsColumn02, Me.DetailsColumn03, Me.DetailsColumn04, Me.DetailsColumn05, Me.DetailsColumn06, Me.DetailsColumn07, Me.DetailsColumn08, Me.DetailsColumn09, Me.DetailsColumn10, Me.DetailsColumn11, Me.DetailsColumn12, Me.DetailsColumn13, Me.DetailsColumn14, Me.DetailsColumn15, Me.DetailsColumn16, Me.DetailsColumn17, Me.DetailsColumn18, Me.DetailsColumn19, Me.DetailsColumn20, Me.DetailsColumn21, Me.DetailsColumn22})
        Me.DetailGrid.Location = New System.Drawing.Point(3, 6)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "dgvPEBSKB"
        Me.DetailGrid.RowHeadersWidth = 21
        Me.DetailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGrid.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailGrid.Size = New System.Drawing.Size(959, 182)
        Me.DetailGrid.TabIndex = 0
        Me.DetailGrid.TabStop = False
        '
        'DetailsColumn01
        '
        Me.DetailsColumn01.HeaderText = "Column19"
        Me.DetailsColumn01.Name = "DetailsColumn01"
        Me.DetailsColumn01.ReadOnly = True
        Me.DetailsColumn01.Visible = False
        '
        'DetailsColumn02
        '
        Me.DetailsColumn02.HeaderText = "Column20"
        Me.DetailsColumn02.Name = "DetailsColumn02"
        Me.DetailsColumn02.ReadOnly = True
        Me.DetailsColumn02.Visible = False
        '
        'DetailsColumn03
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DetailsColumn03.DefaultCellStyle = DataGridViewCellStyle7
        Me.DetailsColumn03.HeaderText = "Unit"
        Me.DetailsColumn03.Name = "DetailsColumn03"
        Me.DetailsColumn03.ReadOnly = True
        Me.DetailsColumn03.Visible = False
        Me.DetailsColumn03.Width = 80
        '
        'DetailsColumn04
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DetailsColumn04.DefaultCellStyle = DataGridViewCellStyle8
        Me.DetailsColumn04.HeaderText = "Nomor Transaksi"
        Me.DetailsColumn04.Name = "DetailsColumn04"
        Me.DetailsColumn04.ReadOnly = True
        '
        'DetailsColumn05
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DetailsColumn05.DefaultCellStyle = DataGridViewCellStyle9
        Me.DetailsColumn05.HeaderText = "Expired"
        Me.DetailsColumn05.Name = "DetailsColumn05"
        Me.DetailsColumn05.ReadOnly = True
        '
        'DetailsColumn06
        '
        Me.DetailsColumn06.HeaderText = "Column32"
        Me.DetailsColumn06.Name = "DetailsColumn06"
        Me.DetailsColumn06.ReadOnly = True
        Me.DetailsColumn06.Visible = False
        '
        'DetailsColumn07
        '
        Me.DetailsColumn07.HeaderText = "Remark"
        Me.DetailsColumn07.Name = "DetailsColumn07"
        Me.DetailsColumn07.ReadOnly = True
        '
        'DetailsColumn08
        '
        Me.DetailsColumn08.HeaderText = "Rate IDR"
        Me.DetailsColumn08.Name = "DetailsColumn08"
        Me.DetailsColumn08.ReadOnly = True
        Me.DetailsColumn08.Width = 120
        '
        'DetailsColumn09
        '
        Me.DetailsColumn09.HeaderText = "Petty Cash"
        Me.DetailsColumn09.Name = "DetailsColumn09"
        Me.DetailsColumn09.ReadOnly = True
        Me.DetailsColumn09.Visible = False
        '
        'DetailsColumn10
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailsColumn10.DefaultCellStyle = DataGridViewCellStyle10
        Me.DetailsColumn10.HeaderText = "Diskon"
        Me.DetailsColumn10.Name = "DetailsColumn10"
        Me.DetailsColumn10.ReadOnly = True
        '
        'DetailsColumn11
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailsColumn11.DefaultCellStyle = DataGridViewCellStyle11
        Me.DetailsColumn11.HeaderText = "% Disc"
        Me.DetailsColumn11.Name = "DetailsColumn11"
        Me.DetailsColumn11.ReadOnly = True
        Me.DetailsColumn11.Visible = False
        Me.DetailsColumn11.Width = 60
        '
        'DetailsColumn12
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailsColumn12.DefaultCellStyle = DataGridViewCellStyle12
        Me.DetailsColumn12.HeaderText = "Amount Disc"
        Me.DetailsColumn12.Name = "DetailsColumn12"
        Me.DetailsColumn12.ReadOnly = True
        '
        'DetailsColumn13
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailsColumn13.DefaultCellStyle = DataGridViewCellStyle13
        Me.DetailsColumn13.HeaderText = "Total"
        Me.DetailsColumn13.Name = "DetailsColumn13"
        Me.DetailsColumn13.ReadOnly = True
        '
        'DetailsColumn14
        '
        Me.DetailsColumn14.HeaderText = "APNo"
        Me.DetailsColumn14.Name = "DetailsColumn14"
        Me.DetailsColumn14.ReadOnly = True
        Me.DetailsColumn14.Visible = False
        '
        'DetailsColumn15
        '
        Me.DetailsColumn15.HeaderText = "APID"
        Me.DetailsColumn15.Name = "DetailsColumn15"
        Me.DetailsColumn15.ReadOnly = True
        Me.DetailsColumn15.Visible = False
        '
        'DetailsColumn16
        '
        Me.DetailsColumn16.HeaderText = "Column34"
        Me.DetailsColumn16.Name = "DetailsColumn16"
        Me.DetailsColumn16.Visible = False
        '
        'DetailsColumn17
        '
        Me.DetailsColumn17.HeaderText = "Via"
        Me.DetailsColumn17.Name = "DetailsColumn17"
        Me.DetailsColumn17.Visible = False
        '
        'DetailsColumn18
        '
        Me.DetailsColumn18.HeaderText = "Petty ID"
        Me.DetailsColumn18.Name = "DetailsColumn18"
        Me.DetailsColumn18.Visible = False
        '
        'DetailsColumn19
        '
        Me.DetailsColumn19.HeaderText = "NP-K #"
        Me.DetailsColumn19.Name = "DetailsColumn19"
        Me.DetailsColumn19.ReadOnly = True
        Me.DetailsColumn19.Visible = False
        '
        'DetailsColumn20
        '
        Me.DetailsColumn20.HeaderText = "ItemID"
        Me.DetailsColumn20.Name = "DetailsColumn20"
        Me.DetailsColumn20.ReadOnly = True
        Me.DetailsColumn20.Visible = False
        '
        'DetailsColumn21
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGreen
        Me.DetailsColumn21.DefaultCellStyle = DataGridViewCellStyle14
        Me.DetailsColumn21.HeaderText = "Total"
        Me.DetailsColumn21.MaxInputLength = 10
        Me.DetailsColumn21.Name = "DetailsColumn21"
        '
        'DetailsColumn22
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailsColumn22.DefaultCellStyle = DataGridViewCellStyle15
        Me.DetailsColumn22.HeaderText = "Batch"
        Me.DetailsColumn22.Name = "DetailsColumn22"
        Me.DetailsColumn22.ReadOnly = True
        '
        'DetailTab
        '
        Me.DetailTab.Controls.Add(Me.HistoryGrid)
        Me.DetailTab.Location = New System.Drawing.Point(4, 22)
        Me.DetailTab.Name = "TabPage1"
        Me.DetailTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DetailTab.Size = New System.Drawing.Size(965, 194)
        Me.DetailTab.TabIndex = 0
        Me.DetailTab.Text = "Nota Pembelian Impor"
        Me.DetailTab.UseVisualStyleBackColor = True
        '
        'HistoryGrid
        '
        Me.HistoryGrid.AllowUserToAddRows = False
        Me.HistoryGrid.AllowUserToDeleteRows = False
        Me.HistoryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Cornsilk
        Me.HistoryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.HistoryGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HistoryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.HistoryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HistoryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LedgerColumn01, Me.LedgerColumn02, Me.LedgerColumn03, Me.LedgerColumn04, Me.LedgerColumn05, Me.LedgerColumn06, Me.LedgerColumn07, Me.LedgerColumn08, Me.LedgerColumn09, Me.LedgerColumn10, Me.LedgerColumn11, Me.LedgerColumn12, Me.LedgerColumn13, Me.LedgerColumn14, Me.LedgerColumn15, Me.LedgerColumn16, Me.LedgerColumn17, Me.LedgerColumn18, Me.LedgerColumn19, Me.LedgerColumn20, Me.LedgerColumn21, Me.LedgerColumn22})
        Me.HistoryGrid.Location = New System.Drawing.Point(5, 6)
        Me.HistoryGrid.MultiSelect = False
        Me.HistoryGrid.Name = "dgvNotaPenerimaanInternal"
        Me.HistoryGrid.RowHeadersWidth = 21
        Me.HistoryGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryGrid.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.HistoryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.HistoryGrid.Size = New System.Drawing.Size(956, 182)
        Me.HistoryGrid.TabIndex = 0
        Me.HistoryGrid.TabStop = False
        '
        'LedgerColumn01
        '
        Me.LedgerColumn01.HeaderText = "Column2"
        Me.LedgerColumn01.Name = "LedgerColumn01"
        Me.LedgerColumn01.ReadOnly = True
        Me.LedgerColumn01.Visible = False
        '
        'LedgerColumn02
        '
        Me.LedgerColumn02.HeaderText = "Column1"
        Me.LedgerColumn02.Name = "LedgerColumn02"
        Me.LedgerColumn02.ReadOnly = True
        Me.LedgerColumn02.Visible = False
        '
        'LedgerColumn03
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LedgerColumn03.DefaultCellStyle = DataGridViewCellStyle19
        Me.LedgerColumn03.HeaderText = "Type"
        Me.LedgerColumn03.Name = "LedgerColumn03"
        Me.LedgerColumn03.ReadOnly = True
        Me.LedgerColumn03.Visible = False
        Me.LedgerColumn03.Width = 80
        '
        'LedgerColumn04
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LedgerColumn04.DefaultCellStyle = DataGridViewCellStyle20
        Me.LedgerColumn04.HeaderText = "PEB/SKB"
        Me.LedgerColumn04.Name = "LedgerColumn04"
        Me.LedgerColumn04.ReadOnly = True
        '
        'LedgerColumn05
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LedgerColumn05.DefaultCellStyle = DataGridViewCellStyle21
        Me.LedgerColumn05.HeaderText = "Tanggal"
        Me.LedgerColumn05.Name = "LedgerColumn05"
        Me.LedgerColumn05.ReadOnly = True
        '
        'LedgerColumn06
        '
        Me.LedgerColumn06.HeaderText = "NPILID"
        Me.LedgerColumn06.Name = "LedgerColumn06"
        Me.LedgerColumn06.ReadOnly = True
        Me.LedgerColumn06.Visible = False
        '
        'LedgerColumn07
        '
        Me.LedgerColumn07.HeaderText = "Item Code"
        Me.LedgerColumn07.Name = "LedgerColumn07"
        Me.LedgerColumn07.ReadOnly = True
        '
        'LedgerColumn08
        '
        Me.LedgerColumn08.HeaderText = "Item Name"
        Me.LedgerColumn08.Name = "LedgerColumn08"
        Me.LedgerColumn08.ReadOnly = True
        Me.LedgerColumn08.Width = 120
        '
        'LedgerColumn09
        '
        Me.LedgerColumn09.HeaderText = "Column21"
        Me.LedgerColumn09.Name = "LedgerColumn09"
        Me.LedgerColumn09.ReadOnly = True
        Me.LedgerColumn09.Visible = False
        '
        'LedgerColumn10
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LedgerColumn10.DefaultCellStyle = DataGridViewCellStyle22
        Me.LedgerColumn10.HeaderText = "Qty"
        Me.LedgerColumn10.Name = "LedgerColumn10"
        Me.LedgerColumn10.ReadOnly = True
        '
        'LedgerColumn11
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LedgerColumn11.DefaultCellStyle = DataGridViewCellStyle23
        Me.LedgerColumn11.HeaderText = "Price"
        Me.LedgerColumn11.Name = "LedgerColumn11"
        Me.LedgerColumn11.ReadOnly = True
        Me.LedgerColumn11.Visible = False
        Me.LedgerColumn11.Width = 60
        '
        'LedgerColumn12
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LedgerColumn12.DefaultCellStyle = DataGridViewCellStyle24
        Me.LedgerColumn12.HeaderText = "Amount"
        Me.LedgerColumn12.Name = "LedgerColumn12"
        Me.LedgerColumn12.ReadOnly = True
        '
        'LedgerColumn13
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LedgerColumn13.DefaultCellStyle = DataGridViewCellStyle25
        Me.LedgerColumn13.HeaderText = "GrandTotal"
        Me.LedgerColumn13.Name = "LedgerColumn13"
        Me.LedgerColumn13.ReadOnly = True
        '
        'LedgerColumn14
        '
        Me.LedgerColumn14.HeaderText = "APNo"
        Me.LedgerColumn14.Name = "LedgerColumn14"
        Me.LedgerColumn14.ReadOnly = True
        Me.LedgerColumn14.Visible = False
        '
        'LedgerColumn15
        '
        Me.LedgerColumn15.HeaderText = "APID"
        Me.LedgerColumn15.Name = "LedgerColumn15"
        Me.LedgerColumn15.ReadOnly = True
        Me.LedgerColumn15.Visible = False
        '
        'LedgerColumn16
        '
        Me.LedgerColumn16.HeaderText = "Column34"
        Me.LedgerColumn16.Name = "LedgerColumn16"
        Me.LedgerColumn16.Visible = False
        '
        'LedgerColumn17
        '
        Me.LedgerColumn17.HeaderText = "NPItemdetailIDFrom"
        Me.LedgerColumn17.Name = "LedgerColumn17"
        Me.LedgerColumn17.Visible = False
        '
        'LedgerColumn18
        '
        Me.LedgerColumn18.HeaderText = "PettyID"
        Me.LedgerColumn18.Name = "LedgerColumn18"
        Me.LedgerColumn18.Visible = False
        '
        'LedgerColumn19
        '
        Me.LedgerColumn19.HeaderText = "NPLItemdetailID"
        Me.LedgerColumn19.Name = "LedgerColumn19"
        Me.LedgerColumn19.ReadOnly = True
        Me.LedgerColumn19.Visible = False
        '
        'LedgerColumn20
        '
        Me.LedgerColumn20.HeaderText = "NPITemdetailID"
        Me.LedgerColumn20.Name = "LedgerColumn20"
        Me.LedgerColumn20.ReadOnly = True
        Me.LedgerColumn20.Visible = False
        '
        'LedgerColumn21
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.LightGreen
        Me.LedgerColumn21.DefaultCellStyle = DataGridViewCellStyle26
        Me.LedgerColumn21.HeaderText = "Total"
        Me.LedgerColumn21.MaxInputLength = 10
        Me.LedgerColumn21.Name = "LedgerColumn21"
        '
        'LedgerColumn22
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LedgerColumn22.DefaultCellStyle = DataGridViewCellStyle27
        Me.LedgerColumn22.HeaderText = "Batch"
        Me.LedgerColumn22.Name = "LedgerColumn22"
        Me.LedgerColumn22.ReadOnly = True
        '
        'MainTabs
        '
        Me.MainTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabs.Controls.Add(Me.DetailTab)
        Me.MainTabs.Controls.Add(Me.DetailsTab)
        Me.MainTabs.Location = New System.Drawing.Point(6, 177)
        Me.MainTabs.Name = "TabControl1"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(973, 220)
        Me.MainTabs.TabIndex = 2
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.ExitButton.Image = CType(resources.GetObject("ExitButton.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(907, 558)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(72, 29)
        Me.ExitButton.TabIndex = 663
        Me.ExitButton.Text = "Close"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'RecordEntryForm9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me._totalLabel)
        Me.Controls.Add(Me.SummaryGroup)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.CancelEntryButton)
        Me.Controls.Add(Me.DiscardButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.RecordsGrid)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.DetailsGroup)
        Me.Name = "RecordEntryForm9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TM_025_NotaPenerimaan"
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        CType(Me.RecordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SummaryGroup.ResumeLayout(False)
        Me.SummaryGroup.PerformLayout()
        Me.DetailsTab.ResumeLayout(False)
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailTab.ResumeLayout(False)
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        AddHandler Me.StatusBox.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.StatusBox.Enter, AddressOf ResetViewState
        AddHandler Me.StatusBox.SelectedIndexChanged, AddressOf ApplyKindColumns
        AddHandler Me.StatusBox.Validating, AddressOf ApplyGridVisibility
        AddHandler Me.CodeLabel2.TextChanged, AddressOf UpdateDetailVisibility
        AddHandler Me.CategoryCombo.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.CategoryCombo.Enter, AddressOf ResetViewState
        AddHandler Me.AmountTextBox.KeyPress, AddressOf HandleDecimalKeyPress
        AddHandler Me.AmountTextBox.Enter, AddressOf HighlightOnEnter
        AddHandler Me.AmountTextBox.Leave, AddressOf ResetHighlight
        AddHandler Me.DescriptionTextBox.KeyDown, AddressOf HandleFunctionKeys
        AddHandler Me.DescriptionTextBox.DoubleClick, AddressOf OpenHelpTopic
        AddHandler Me.DescriptionTextBox.KeyPress, AddressOf HandleEntryKeyPress
        AddHandler Me.NotesTextBox.KeyPress, AddressOf HandleEntryKeyPress
        AddHandler Me.NotesTextBox.DoubleClick, AddressOf ApplyTypeSelection
        AddHandler Me.NotesTextBox.KeyDown, AddressOf HandleGridFunctionKeys
        AddHandler Me.NotesTextBox.Validating, AddressOf OnClosingIgnored
        AddHandler Me.NameTextBox.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.NameTextBox.Enter, AddressOf HighlightOnEnter
        AddHandler Me.NameTextBox.Leave, AddressOf ResetHighlight
        AddHandler Me.CodeTextBox.KeyPress, AddressOf HandleDecimalKeyPress
        AddHandler Me.GrossTextBox.KeyPress, AddressOf HandleDecimalKeyPress
        AddHandler Me.GrossTextBox.Validating, AddressOf RefreshTotals
        AddHandler Me.GrossTextBox.Enter, AddressOf HighlightOnEnter
        AddHandler Me.GrossTextBox.Leave, AddressOf ResetHighlight
        AddHandler Me._amountBox.KeyPress, AddressOf HandleNumericKeyPress
        AddHandler Me._amountBox.Enter, AddressOf OnHighlightClick
        AddHandler Me._amountBox.Validating, AddressOf FormatReference
        AddHandler Me._amountBox.Leave, AddressOf ResetHighlight
        AddHandler Me.ShortCodeTextBox.Enter, AddressOf HighlightOnEnter
        AddHandler Me.ShortCodeTextBox.Leave, AddressOf ResetHighlight
        AddHandler Me.TransactionDatePicker.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.TransactionDatePicker.KeyDown, AddressOf OnSaveShortcut
        AddHandler Me.KindCombo.Validating, AddressOf OnFormClosing
        AddHandler Me.KindCombo.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.KindCombo.Enter, AddressOf ResetViewState
        AddHandler Me.KindCombo.SelectedIndexChanged, AddressOf UpdateKindEnabled
        AddHandler Me.CityTextBox.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.FilterCombo.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.FilterCombo.Enter, AddressOf ResetViewState
        AddHandler Me.FilterCombo.Validating, AddressOf OnValidatingIgnored
        AddHandler Me.RecordsGrid.CellClick, AddressOf OnBrowseCellClick
        AddHandler Me.RecordsGrid.KeyUp, AddressOf OnBrowseKeyDown
        AddHandler Me.RecordsGrid.CellDoubleClick, AddressOf OnBrowseCellDoubleClick
        AddHandler Me.RefreshButton.Click, AddressOf OnRefreshClick
        AddHandler Me.EditButton.Click, AddressOf OnEditClick
        AddHandler Me.CancelEntryButton.Click, AddressOf OnCancelClick
        AddHandler Me.DiscardButton.Click, AddressOf OnDeleteClick
        AddHandler Me.SaveButton.Click, AddressOf OnSaveClick
        AddHandler Me.AddButton.Click, AddressOf OnNewClick
        AddHandler Me.SupplierTextBox.KeyPress, AddressOf HandleDecimalKeyPress
        AddHandler Me.SupplierTextBox.TextChanged, AddressOf OpenReport
        AddHandler Me.SupplierTextBox.Enter, AddressOf HighlightOnEnter
        AddHandler Me.SupplierTextBox.Leave, AddressOf ResetHighlight
        AddHandler Me.TotalTextBox.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.TotalTextBox.TextChanged, AddressOf OpenReport
        AddHandler Me.TotalTextBox.Enter, AddressOf HighlightOnEnter
        AddHandler Me.TotalTextBox.Leave, AddressOf ResetHighlight
        AddHandler Me.DiscountTextBox.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.DiscountTextBox.TextChanged, AddressOf OpenReport
        AddHandler Me.DiscountTextBox.Enter, AddressOf HighlightOnEnter
        AddHandler Me.DiscountTextBox.Leave, AddressOf ResetHighlight
        AddHandler Me.DetailTypeCombo.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.DetailTypeCombo.Enter, AddressOf ResetViewState
        AddHandler Me.PrintButton.Click, AddressOf OnCloseClick
        AddHandler Me.DetailFromPicker.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.DetailToPicker.KeyPress, AddressOf HandleEnterKey
        AddHandler Me.DetailSearchButton.Click, AddressOf OnPostClick
        AddHandler Me.DetailGrid.KeyDown, AddressOf DeleteKeyDown
        AddHandler Me.HistoryGrid.CellEndEdit, AddressOf RecalculateTotals
        AddHandler Me.ExitButton.Click, AddressOf OnRefreshClick
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

Partial Class DataEntryForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertBarisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteBarisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailPanel = New System.Windows.Forms.Panel()
        Me.cbOrderNumber = New System.Windows.Forms.ComboBox()
        Me.dtpTglJurnal = New System.Windows.Forms.DateTimePicker()
        Me.DetailPanelButton = New System.Windows.Forms.Button()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.tbnopo = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbTrayekKendaraan = New System.Windows.Forms.TextBox()
        Me.tbTrayekID = New System.Windows.Forms.Label()
        Me.FilterPanel = New System.Windows.Forms.Panel()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.FilterDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.FilterPanelButton = New System.Windows.Forms.Button()
        Me.FilterLabel = New System.Windows.Forms.Label()
        Me.FilterTextBox = New System.Windows.Forms.TextBox()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.ZipLabel = New System.Windows.Forms.Label()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.CountryLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.VolumeTextBox = New System.Windows.Forms.TextBox()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.dtpStatus2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpTglStatus = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.PhoneTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StatusTextBox = New System.Windows.Forms.TextBox()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.tbTotalBerat = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.EditButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.DeleteButton2 = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.tbJurusanHrg = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbUang = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbNamaKendaraan = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tbNoPolisi = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbSopirNama = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tbNamaSopir = New System.Windows.Forms.TextBox()
        Me.tbTrayek = New System.Windows.Forms.TextBox()
        Me.tbUang2 = New System.Windows.Forms.TextBox()
        Me.FaxLabel = New System.Windows.Forms.Label()
        Me.ContactTextBox = New System.Windows.Forms.TextBox()
        Me.ContactLabel = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.dgItems2 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.tbJmhHutang = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbMasuk = New System.Windows.Forms.TextBox()
        Me.tbTotalAmbilKas = New System.Windows.Forms.TextBox()
        Me.dgItems4 = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceLabel = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtpTanggal = New System.Windows.Forms.DateTimePicker()
        Me.BarcodeTextBox = New System.Windows.Forms.TextBox()
        Me.LotLabel = New System.Windows.Forms.Label()
        Me.KeyTextBox = New System.Windows.Forms.TextBox()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.WarehouseLabel = New System.Windows.Forms.Label()
        Me.QuantityTextBox = New System.Windows.Forms.TextBox()
        Me.BinTextBox = New System.Windows.Forms.TextBox()
        Me.BinLabel = New System.Windows.Forms.Label()
        Me.PriceLabel2 = New System.Windows.Forms.Label()
        Me.ExpiryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ExpiryLabel = New System.Windows.Forms.Label()
        Me.BatchLabel = New System.Windows.Forms.Label()
        Me.GroupLabel = New System.Windows.Forms.Label()
        Me.GroupTextBox = New System.Windows.Forms.TextBox()
        Me.BatchTextBox = New System.Windows.Forms.TextBox()
        Me.ClassLabel = New System.Windows.Forms.Label()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.SectionLabel = New System.Windows.Forms.Label()
        Me.RowLabel = New System.Windows.Forms.Label()
        Me.RowTextBox = New System.Windows.Forms.TextBox()
        Me.ColumnTextBox = New System.Windows.Forms.TextBox()
        Me.LevelTextBox = New System.Windows.Forms.TextBox()
        Me.SlotTextBox = New System.Windows.Forms.TextBox()
        Me.SlotLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.tbGajiBongkar = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.dgItemsTujuan = New System.Windows.Forms.DataGridView()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgItems3 = New System.Windows.Forms.DataGridView()
        Me.GridContextMenu.SuspendLayout()
        Me.DetailPanel.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.dgItems2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgItems4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.dgItemsTujuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgItems3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertBarisToolStripMenuItem, Me.DeleteBarisToolStripMenuItem, Me.ToolStripStatusLabel4})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(198, 70)
        '
        'InsertBarisToolStripMenuItem
        '
        Me.InsertBarisToolStripMenuItem.Name = "InsertBarisToolStripMenuItem"
        Me.InsertBarisToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.InsertBarisToolStripMenuItem.Text = "Insert Baris"
        '
        'DeleteBarisToolStripMenuItem
        '
        Me.DeleteBarisToolStripMenuItem.Name = "DeleteBarisToolStripMenuItem"
        Me.DeleteBarisToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.DeleteBarisToolStripMenuItem.Text = "Delete Baris"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripStatusLabel4.Text = "Refresh"
        '
        'DetailPanel
        '
        Me.DetailPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailPanel.Controls.Add(Me.cbOrderNumber)
        Me.DetailPanel.Controls.Add(Me.dtpTglJurnal)
        Me.DetailPanel.Controls.Add(Me.DetailPanelButton)
        Me.DetailPanel.Controls.Add(Me.Label88)
        Me.DetailPanel.Controls.Add(Me.tbnopo)
        Me.DetailPanel.Controls.Add(Me.Label89)
        Me.DetailPanel.Controls.Add(Me.Label25)
        Me.DetailPanel.Controls.Add(Me.tbTrayekKendaraan)
        Me.DetailPanel.Controls.Add(Me.tbTrayekID)
        Me.DetailPanel.Location = New System.Drawing.Point(11, 349)
        Me.DetailPanel.Name = "DetailPanel"
        Me.DetailPanel.Size = New System.Drawing.Size(1116, 33)
        Me.DetailPanel.TabIndex = 29
        '
        'cbOrderNumber
        '
        Me.cbOrderNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrderNumber.FormattingEnabled = True
        Me.cbOrderNumber.Location = New System.Drawing.Point(251, 5)
        Me.cbOrderNumber.Name = "cbOrderNumber"
        Me.cbOrderNumber.Size = New System.Drawing.Size(287, 21)
        Me.cbOrderNumber.TabIndex = 1
        '
        'dtpTglJurnal
        '
        Me.dtpTglJurnal.CustomFormat = "dd/MM/yyyy"
        Me.dtpTglJurnal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTglJurnal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTglJurnal.Location = New System.Drawing.Point(89, 5)
        Me.dtpTglJurnal.Name = "dtpTglJurnal"
        Me.dtpTglJurnal.Size = New System.Drawing.Size(92, 21)
        Me.dtpTglJurnal.TabIndex = 0
        '
        'DetailPanelButton
        '
        Me.DetailPanelButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DetailPanelButton.Location = New System.Drawing.Point(1055, 3)
        Me.DetailPanelButton.Name = "DetailPanelButton"
        Me.DetailPanelButton.Size = New System.Drawing.Size(58, 26)
        Me.DetailPanelButton.TabIndex = 4
        Me.DetailPanelButton.Text = "Save"
        Me.DetailPanelButton.UseVisualStyleBackColor = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(658, 8)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(54, 14)
        Me.Label88.TabIndex = 191
        Me.Label88.Text = "Jenis BBM"
        '
        'tbnopo
        '
        Me.tbnopo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbnopo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbnopo.Location = New System.Drawing.Point(720, 5)
        Me.tbnopo.MaxLength = 250
        Me.tbnopo.Name = "tbnopo"
        Me.tbnopo.Size = New System.Drawing.Size(323, 21)
        Me.tbnopo.TabIndex = 3
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(186, 8)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(59, 14)
        Me.Label89.TabIndex = 187
        Me.Label89.Text = "No Do (s)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(548, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 14)
        Me.Label25.TabIndex = 189
        Me.Label25.Text = "Truck"
        '
        'tbTrayekKendaraan
        '
        Me.tbTrayekKendaraan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbTrayekKendaraan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTrayekKendaraan.Location = New System.Drawing.Point(582, 5)
        Me.tbTrayekKendaraan.MaxLength = 7
        Me.tbTrayekKendaraan.Name = "tbTrayekKendaraan"
        Me.tbTrayekKendaraan.Size = New System.Drawing.Size(70, 21)
        Me.tbTrayekKendaraan.TabIndex = 2
        Me.tbTrayekKendaraan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTrayekID
        '
        Me.tbTrayekID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbTrayekID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTrayekID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tbTrayekID.ForeColor = System.Drawing.Color.Blue
        Me.tbTrayekID.Location = New System.Drawing.Point(-1, -1)
        Me.tbTrayekID.Name = "tbTrayekID"
        Me.tbTrayekID.Size = New System.Drawing.Size(87, 33)
        Me.tbTrayekID.TabIndex = 187
        Me.tbTrayekID.Text = "Ket"
        Me.tbTrayekID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FilterPanel
        '
        Me.FilterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FilterPanel.Controls.Add(Me.CategoryComboBox)
        Me.FilterPanel.Controls.Add(Me.FilterDatePicker)
        Me.FilterPanel.Controls.Add(Me.FilterPanelButton)
        Me.FilterPanel.Controls.Add(Me.FilterLabel)
        Me.FilterPanel.Controls.Add(Me.FilterTextBox)
        Me.FilterPanel.Controls.Add(Me.RegionLabel)
        Me.FilterPanel.Controls.Add(Me.ZipLabel)
        Me.FilterPanel.Controls.Add(Me.AmountTextBox)
        Me.FilterPanel.Controls.Add(Me.CountryLabel)
        Me.FilterPanel.Location = New System.Drawing.Point(11, 310)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(1116, 33)
        Me.FilterPanel.TabIndex = 28
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Location = New System.Drawing.Point(251, 5)
        Me.CategoryComboBox.Name = "CategoryComboBox"
        Me.CategoryComboBox.Size = New System.Drawing.Size(287, 21)
        Me.CategoryComboBox.TabIndex = 1
        '
        'FilterDatePicker
        '
        Me.FilterDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.FilterDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FilterDatePicker.Location = New System.Drawing.Point(90, 5)
        Me.FilterDatePicker.Name = "FilterDatePicker"
        Me.FilterDatePicker.Size = New System.Drawing.Size(92, 21)
        Me.FilterDatePicker.TabIndex = 0
        '
        'FilterPanelButton
        '
        Me.FilterPanelButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FilterPanelButton.Location = New System.Drawing.Point(1055, 3)
        Me.FilterPanelButton.Name = "FilterPanelButton"
        Me.FilterPanelButton.Size = New System.Drawing.Size(58, 26)
        Me.FilterPanelButton.TabIndex = 4
        Me.FilterPanelButton.Text = "Save"
        Me.FilterPanelButton.UseVisualStyleBackColor = False
        '
        'FilterLabel
        '
        Me.FilterLabel.AutoSize = True
        Me.FilterLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterLabel.ForeColor = System.Drawing.Color.Black
        Me.FilterLabel.Location = New System.Drawing.Point(658, 8)
        Me.FilterLabel.Name = "FilterLabel"
        Me.FilterLabel.Size = New System.Drawing.Size(54, 14)
        Me.FilterLabel.TabIndex = 191
        Me.FilterLabel.Text = "Keterang"
        '
        'FilterTextBox
        '
        Me.FilterTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FilterTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterTextBox.Location = New System.Drawing.Point(720, 5)
        Me.FilterTextBox.MaxLength = 250
        Me.FilterTextBox.Name = "FilterTextBox"
        Me.FilterTextBox.Size = New System.Drawing.Size(323, 21)
        Me.FilterTextBox.TabIndex = 3
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(186, 8)
        Me.RegionLabel.Name = "RegionLabel"
        Me.RegionLabel.Size = New System.Drawing.Size(59, 14)
        Me.RegionLabel.TabIndex = 187
        Me.RegionLabel.Text = "No Do (s)"
        '
        'ZipLabel
        '
        Me.ZipLabel.AutoSize = True
        Me.ZipLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZipLabel.ForeColor = System.Drawing.Color.Black
        Me.ZipLabel.Location = New System.Drawing.Point(548, 8)
        Me.ZipLabel.Name = "ZipLabel"
        Me.ZipLabel.Size = New System.Drawing.Size(31, 14)
        Me.ZipLabel.TabIndex = 189
        Me.ZipLabel.Text = "Truck"
        '
        'AmountTextBox
        '
        Me.AmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(582, 5)
        Me.AmountTextBox.MaxLength = 7
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(70, 21)
        Me.AmountTextBox.TabIndex = 2
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CountryLabel
        '
        Me.CountryLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CountryLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CountryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryLabel.ForeColor = System.Drawing.Color.Blue
        Me.CountryLabel.Location = New System.Drawing.Point(-1, -1)
        Me.CountryLabel.Name = "CountryLabel"
        Me.CountryLabel.Size = New System.Drawing.Size(87, 33)
        Me.CountryLabel.TabIndex = 187
        Me.CountryLabel.Text = "PO:"
        Me.CountryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Maroon
        Me.TitleLabel.Location = New System.Drawing.Point(1007, 564)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(45, 13)
        Me.TitleLabel.TabIndex = 87
        Me.TitleLabel.Text = "Pembuat"
        '
        'VolumeTextBox
        '
        Me.VolumeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolumeTextBox.Location = New System.Drawing.Point(311, 590)
        Me.VolumeTextBox.MaxLength = 20
        Me.VolumeTextBox.Name = "VolumeTextBox"
        Me.VolumeTextBox.Size = New System.Drawing.Size(70, 21)
        Me.VolumeTextBox.TabIndex = 10
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.ForeColor = System.Drawing.Color.Black
        Me.FromLabel.Location = New System.Drawing.Point(101, 574)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(44, 14)
        Me.FromLabel.TabIndex = 100
        Me.FromLabel.Text = "Status2"
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(3, 574)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(59, 14)
        Me.ToLabel.TabIndex = 99
        Me.ToLabel.Text = "Tgl Status"
        '
        'dtpStatus2
        '
        Me.dtpStatus2.CustomFormat = "dd/MM/yyyy"
        Me.dtpStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStatus2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStatus2.Location = New System.Drawing.Point(103, 590)
        Me.dtpStatus2.Name = "dtpStatus2"
        Me.dtpStatus2.Size = New System.Drawing.Size(93, 21)
        Me.dtpStatus2.TabIndex = 7
        '
        'dtpTglStatus
        '
        Me.dtpTglStatus.CustomFormat = "dd/MM/yyyy"
        Me.dtpTglStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTglStatus.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTglStatus.Location = New System.Drawing.Point(6, 590)
        Me.dtpTglStatus.Name = "dtpTglStatus"
        Me.dtpTglStatus.Size = New System.Drawing.Size(93, 21)
        Me.dtpTglStatus.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(383, 574)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 14)
        Me.Label13.TabIndex = 319
        Me.Label13.Text = "Keterang 2"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Black
        Me.NameLabel.Location = New System.Drawing.Point(308, 574)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(45, 14)
        Me.NameLabel.TabIndex = 320
        Me.NameLabel.Text = "Volume"
        '
        'NameTextBox
        '
        Me.NameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(386, 590)
        Me.NameTextBox.MaxLength = 20
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(70, 21)
        Me.NameTextBox.TabIndex = 11
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Location = New System.Drawing.Point(296, 468)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(29, 13)
        Me.AddressLabel.TabIndex = 327
        Me.AddressLabel.Text = "Alamat"
        Me.AddressLabel.Visible = False
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneTextBox.Location = New System.Drawing.Point(461, 590)
        Me.PhoneTextBox.MaxLength = 50
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(90, 21)
        Me.PhoneTextBox.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(458, 574)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 14)
        Me.Label14.TabIndex = 335
        Me.Label14.Text = "Jumlah M3"
        '
        'EmailTextBox
        '
        Me.EmailTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailTextBox.Location = New System.Drawing.Point(554, 590)
        Me.EmailTextBox.MaxLength = 50
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(90, 21)
        Me.EmailTextBox.TabIndex = 13
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailLabel.ForeColor = System.Drawing.Color.Black
        Me.EmailLabel.Location = New System.Drawing.Point(551, 574)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(82, 14)
        Me.EmailLabel.TabIndex = 337
        Me.EmailLabel.Text = "Jumlah PCS :"
        '
        'NoteTextBox
        '
        Me.NoteTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(647, 590)
        Me.NoteTextBox.MaxLength = 50
        Me.NoteTextBox.Name = "NoteTextBox"
        Me.NoteTextBox.Size = New System.Drawing.Size(90, 21)
        Me.NoteTextBox.TabIndex = 14
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Black
        Me.NoteLabel.Location = New System.Drawing.Point(644, 574)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(63, 14)
        Me.NoteLabel.TabIndex = 340
        Me.NoteLabel.Text = "Jumlah Kg"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(198, 574)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(53, 14)
        Me.StatusLabel.TabIndex = 342
        Me.StatusLabel.Text = "Qty Sat 2"
        '
        'StatusTextBox
        '
        Me.StatusTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusTextBox.Location = New System.Drawing.Point(201, 590)
        Me.StatusTextBox.MaxLength = 20
        Me.StatusTextBox.Name = "StatusTextBox"
        Me.StatusTextBox.Size = New System.Drawing.Size(50, 21)
        Me.StatusTextBox.TabIndex = 8
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityLabel.ForeColor = System.Drawing.Color.Black
        Me.CityLabel.Location = New System.Drawing.Point(253, 574)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(38, 14)
        Me.CityLabel.TabIndex = 344
        Me.CityLabel.Text = "Berat"
        '
        'CityTextBox
        '
        Me.CityTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityTextBox.Location = New System.Drawing.Point(256, 590)
        Me.CityTextBox.MaxLength = 20
        Me.CityTextBox.Name = "CityTextBox"
        Me.CityTextBox.Size = New System.Drawing.Size(50, 21)
        Me.CityTextBox.TabIndex = 9
        '
        'tbTotalBerat
        '
        Me.tbTotalBerat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTotalBerat.Location = New System.Drawing.Point(740, 590)
        Me.tbTotalBerat.MaxLength = 20
        Me.tbTotalBerat.Name = "tbTotalBerat"
        Me.tbTotalBerat.Size = New System.Drawing.Size(70, 21)
        Me.tbTotalBerat.TabIndex = 15
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(737, 574)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(63, 14)
        Me.Label47.TabIndex = 347
        Me.Label47.Text = "Total Berat"
        '
        'RefreshButton
        '
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = ImageResources.Diagonal_Arrow
        Me.RefreshButton.Location = New System.Drawing.Point(1010, 582)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(79, 29)
        Me.RefreshButton.TabIndex = 16
        Me.RefreshButton.Text = "Tujuan"
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = ImageResources.Plus_Math_v1
        Me.AddButton.Location = New System.Drawing.Point(271, 540)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(74, 29)
        Me.AddButton.TabIndex = 4
        Me.AddButton.Text = "Proses"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'EditButton
        '
        Me.EditButton.BackColor = System.Drawing.SystemColors.Control
        Me.EditButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Image = ImageResources.Edit_Icon
        Me.EditButton.Location = New System.Drawing.Point(66, 540)
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(57, 29)
        Me.EditButton.TabIndex = 1
        Me.EditButton.Text = "Edit"
        Me.EditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EditButton.UseVisualStyleBackColor = False
        '
        'DeleteButton
        '
        Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Image = ImageResources.Delete_Icon
        Me.DeleteButton.Location = New System.Drawing.Point(195, 540)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(72, 29)
        Me.DeleteButton.TabIndex = 3
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = ImageResources.Save_Icon
        Me.SaveButton.Location = New System.Drawing.Point(127, 540)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(64, 29)
        Me.SaveButton.TabIndex = 2
        Me.SaveButton.Text = "Save"
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'DeleteButton2
        '
        Me.DeleteButton2.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton2.Image = ImageResources.Close_Icon
        Me.DeleteButton2.Location = New System.Drawing.Point(349, 540)
        Me.DeleteButton2.Name = "DeleteButton2"
        Me.DeleteButton2.Size = New System.Drawing.Size(66, 29)
        Me.DeleteButton2.TabIndex = 5
        Me.DeleteButton2.Text = "Close"
        Me.DeleteButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton2.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Image = ImageResources.agt_forward
        Me.CancelButton.Location = New System.Drawing.Point(5, 540)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(57, 29)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.Text = "New"
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'tbJurusanHrg
        '
        Me.tbJurusanHrg.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.tbJurusanHrg.Enabled = False
        Me.tbJurusanHrg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbJurusanHrg.Location = New System.Drawing.Point(339, 49)
        Me.tbJurusanHrg.MaxLength = 50
        Me.tbJurusanHrg.Name = "tbJurusanHrg"
        Me.tbJurusanHrg.ReadOnly = True
        Me.tbJurusanHrg.Size = New System.Drawing.Size(240, 21)
        Me.tbJurusanHrg.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(357, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 13)
        Me.Label19.TabIndex = 138
        Me.Label19.Text = "Kode"
        Me.Label19.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(274, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 14)
        Me.Label18.TabIndex = 139
        Me.Label18.Text = "Jurusan *"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(596, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 14)
        Me.Label10.TabIndex = 157
        Me.Label10.Text = "Uang"
        '
        'tbUang
        '
        Me.tbUang.BackColor = System.Drawing.Color.MistyRose
        Me.tbUang.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbUang.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUang.Location = New System.Drawing.Point(658, 172)
        Me.tbUang.MaxLength = 12
        Me.tbUang.Name = "tbUang"
        Me.tbUang.Size = New System.Drawing.Size(90, 21)
        Me.tbUang.TabIndex = 17
        Me.tbUang.TabStop = False
        Me.tbUang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(447, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 286
        Me.Label20.Text = "Kode"
        Me.Label20.Visible = False
        '
        'tbNamaKendaraan
        '
        Me.tbNamaKendaraan.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.tbNamaKendaraan.Enabled = False
        Me.tbNamaKendaraan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNamaKendaraan.Location = New System.Drawing.Point(339, 74)
        Me.tbNamaKendaraan.MaxLength = 50
        Me.tbNamaKendaraan.Name = "tbNamaKendaraan"
        Me.tbNamaKendaraan.ReadOnly = True
        Me.tbNamaKendaraan.Size = New System.Drawing.Size(240, 21)
        Me.tbNamaKendaraan.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(357, 79)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 13)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Kode"
        Me.Label26.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(274, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 14)
        Me.Label23.TabIndex = 289
        Me.Label23.Text = "Kendaraan"
        '
        'tbNoPolisi
        '
        Me.tbNoPolisi.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.tbNoPolisi.Enabled = False
        Me.tbNoPolisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNoPolisi.Location = New System.Drawing.Point(658, 146)
        Me.tbNoPolisi.MaxLength = 50
        Me.tbNoPolisi.Name = "tbNoPolisi"
        Me.tbNoPolisi.ReadOnly = True
        Me.tbNoPolisi.Size = New System.Drawing.Size(220, 21)
        Me.tbNoPolisi.TabIndex = 15
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(671, 150)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(62, 13)
        Me.Label27.TabIndex = 294
        Me.Label27.Text = "Kode"
        Me.Label27.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(596, 149)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 14)
        Me.Label31.TabIndex = 295
        Me.Label31.Text = "Truck"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(447, 79)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 13)
        Me.Label28.TabIndex = 299
        Me.Label28.Text = "Kode"
        Me.Label28.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(739, 150)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 13)
        Me.Label29.TabIndex = 300
        Me.Label29.Text = "Kode"
        Me.Label29.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(274, 102)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 14)
        Me.Label21.TabIndex = 302
        Me.Label21.Text = "Sopir"
        '
        'tbSopirNama
        '
        Me.tbSopirNama.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.tbSopirNama.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbSopirNama.Enabled = False
        Me.tbSopirNama.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSopirNama.Location = New System.Drawing.Point(339, 99)
        Me.tbSopirNama.MaxLength = 50
        Me.tbSopirNama.Name = "tbSopirNama"
        Me.tbSopirNama.Size = New System.Drawing.Size(100, 21)
        Me.tbSopirNama.TabIndex = 8
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(456, 102)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(18, 14)
        Me.Label32.TabIndex = 304
        Me.Label32.Text = "/"
        '
        'tbNamaSopir
        '
        Me.tbNamaSopir.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.tbNamaSopir.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbNamaSopir.Enabled = False
        Me.tbNamaSopir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNamaSopir.Location = New System.Drawing.Point(479, 99)
        Me.tbNamaSopir.MaxLength = 50
        Me.tbNamaSopir.Name = "tbNamaSopir"
        Me.tbNamaSopir.ReadOnly = True
        Me.tbNamaSopir.Size = New System.Drawing.Size(100, 21)
        Me.tbNamaSopir.TabIndex = 9
        '
        'tbTrayek
        '
        Me.tbTrayek.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.tbTrayek.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbTrayek.Enabled = False
        Me.tbTrayek.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTrayek.Location = New System.Drawing.Point(895, 146)
        Me.tbTrayek.MaxLength = 50
        Me.tbTrayek.Name = "tbTrayek"
        Me.tbTrayek.ReadOnly = True
        Me.tbTrayek.Size = New System.Drawing.Size(220, 21)
        Me.tbTrayek.TabIndex = 29
        '
        'tbUang2
        '
        Me.tbUang2.BackColor = System.Drawing.Color.MistyRose
        Me.tbUang2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbUang2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUang2.Location = New System.Drawing.Point(895, 172)
        Me.tbUang2.MaxLength = 10
        Me.tbUang2.Name = "tbUang2"
        Me.tbUang2.Size = New System.Drawing.Size(90, 21)
        Me.tbUang2.TabIndex = 31
        Me.tbUang2.TabStop = False
        Me.tbUang2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FaxLabel
        '
        Me.FaxLabel.AutoSize = True
        Me.FaxLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FaxLabel.ForeColor = System.Drawing.Color.Black
        Me.FaxLabel.Location = New System.Drawing.Point(978, 150)
        Me.FaxLabel.Name = "FaxLabel"
        Me.FaxLabel.Size = New System.Drawing.Size(71, 13)
        Me.FaxLabel.TabIndex = 327
        Me.FaxLabel.Text = "Kode"
        Me.FaxLabel.Visible = False
        '
        'ContactTextBox
        '
        Me.ContactTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ContactTextBox.Enabled = False
        Me.ContactTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactTextBox.Location = New System.Drawing.Point(339, 24)
        Me.ContactTextBox.MaxLength = 50
        Me.ContactTextBox.Name = "ContactTextBox"
        Me.ContactTextBox.ReadOnly = True
        Me.ContactTextBox.Size = New System.Drawing.Size(240, 21)
        Me.ContactTextBox.TabIndex = 5
        Me.ContactTextBox.TabStop = False
        '
        'ContactLabel
        '
        Me.ContactLabel.AutoSize = True
        Me.ContactLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactLabel.ForeColor = System.Drawing.Color.Black
        Me.ContactLabel.Location = New System.Drawing.Point(357, 28)
        Me.ContactLabel.Name = "ContactLabel"
        Me.ContactLabel.Size = New System.Drawing.Size(47, 13)
        Me.ContactLabel.TabIndex = 341
        Me.ContactLabel.Text = "Kode"
        Me.ContactLabel.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(274, 27)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 14)
        Me.Label36.TabIndex = 342
        Me.Label36.Text = "Order"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(447, 28)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(32, 13)
        Me.Label39.TabIndex = 343
        Me.Label39.Text = "Kode"
        Me.Label39.Visible = False
        '
        'dgItems2
        '
        Me.dgItems2.AllowUserToAddRows = False
        Me.dgItems2.AllowUserToDeleteRows = False
        Me.dgItems2.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.dgItems2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgItems2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgItems2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.dgItems2.ContextMenuStrip = Me.GridContextMenu
        Me.dgItems2.Location = New System.Drawing.Point(7, 166)
        Me.dgItems2.MultiSelect = False
        Me.dgItems2.Name = "dgItems2"
        Me.dgItems2.RowHeadersVisible = False
        Me.dgItems2.RowHeadersWidth = 21
        Me.dgItems2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgItems2.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgItems2.Size = New System.Drawing.Size(245, 126)
        Me.dgItems2.TabIndex = 13
        '
        'Column1
        '
        Me.Column1.HeaderText = "Keterangan"
        Me.Column1.MaxInputLength = 100
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 130
        '
        'Column2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "Jumlah"
        Me.Column2.MaxInputLength = 12
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 70
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(7, 142)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(170, 21)
        Me.Label40.TabIndex = 349
        Me.Label40.Text = "Biaya 1"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(752, 175)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(37, 14)
        Me.Label68.TabIndex = 351
        Me.Label68.Text = "Hutang"
        '
        'tbJmhHutang
        '
        Me.tbJmhHutang.BackColor = System.Drawing.Color.LightCyan
        Me.tbJmhHutang.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbJmhHutang.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbJmhHutang.Location = New System.Drawing.Point(788, 172)
        Me.tbJmhHutang.MaxLength = 12
        Me.tbJmhHutang.Name = "tbJmhHutang"
        Me.tbJmhHutang.ReadOnly = True
        Me.tbJmhHutang.Size = New System.Drawing.Size(90, 21)
        Me.tbJmhHutang.TabIndex = 18
        Me.tbJmhHutang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(596, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 14)
        Me.Label6.TabIndex = 359
        Me.Label6.Text = "Tgl Masuk"
        '
        'tbMasuk
        '
        Me.tbMasuk.BackColor = System.Drawing.Color.LightCyan
        Me.tbMasuk.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbMasuk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMasuk.Location = New System.Drawing.Point(658, 222)
        Me.tbMasuk.MaxLength = 12
        Me.tbMasuk.Name = "tbMasuk"
        Me.tbMasuk.ReadOnly = True
        Me.tbMasuk.Size = New System.Drawing.Size(90, 21)
        Me.tbMasuk.TabIndex = 24
        Me.tbMasuk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTotalAmbilKas
        '
        Me.tbTotalAmbilKas.BackColor = System.Drawing.Color.LightGreen
        Me.tbTotalAmbilKas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbTotalAmbilKas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTotalAmbilKas.Location = New System.Drawing.Point(658, 247)
        Me.tbTotalAmbilKas.MaxLength = 10
        Me.tbTotalAmbilKas.Name = "tbTotalAmbilKas"
        Me.tbTotalAmbilKas.ReadOnly = True
        Me.tbTotalAmbilKas.Size = New System.Drawing.Size(90, 21)
        Me.tbTotalAmbilKas.TabIndex = 25
        Me.tbTotalAmbilKas.TabStop = False
        Me.tbTotalAmbilKas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgItems4
        '
        Me.dgItems4.AllowUserToAddRows = False
        Me.dgItems4.AllowUserToDeleteRows = False
        Me.dgItems4.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Cornsilk
        Me.dgItems4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgItems4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgItems4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column4})
        Me.dgItems4.ContextMenuStrip = Me.GridContextMenu
        Me.dgItems4.Location = New System.Drawing.Point(258, 166)
        Me.dgItems4.MultiSelect = False
        Me.dgItems4.Name = "dgItems4"
        Me.dgItems4.RowHeadersVisible = False
        Me.dgItems4.RowHeadersWidth = 21
        Me.dgItems4.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgItems4.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgItems4.Size = New System.Drawing.Size(245, 126)
        Me.dgItems4.TabIndex = 14
        '
        'Column3
        '
        Me.Column3.HeaderText = "Keterangan"
        Me.Column3.MaxInputLength = 100
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 130
        '
        'Column4
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column4.HeaderText = "Jumlah"
        Me.Column4.MaxInputLength = 12
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 70
        '
        'PriceLabel
        '
        Me.PriceLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.PriceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceLabel.ForeColor = System.Drawing.Color.Black
        Me.PriceLabel.Location = New System.Drawing.Point(259, 142)
        Me.PriceLabel.Name = "PriceLabel"
        Me.PriceLabel.Size = New System.Drawing.Size(170, 21)
        Me.PriceLabel.TabIndex = 364
        Me.PriceLabel.Text = "Biaya 2"
        Me.PriceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(752, 225)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 14)
        Me.Label24.TabIndex = 367
        Me.Label24.Text = "Jam *"
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DiscountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(788, 222)
        Me.DiscountTextBox.MaxLength = 10
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.ReadOnly = True
        Me.DiscountTextBox.Size = New System.Drawing.Size(90, 21)
        Me.DiscountTextBox.TabIndex = 26
        Me.DiscountTextBox.TabStop = False
        Me.DiscountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.Location = New System.Drawing.Point(752, 250)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(26, 14)
        Me.Label104.TabIndex = 368
        Me.Label104.Text = "Inap"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(4, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 14)
        Me.Label16.TabIndex = 135
        Me.Label16.Text = "Tuuan *"
        '
        'dtpTanggal
        '
        Me.dtpTanggal.CustomFormat = "dd/MM/yyyy"
        Me.dtpTanggal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTanggal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTanggal.Location = New System.Drawing.Point(164, 25)
        Me.dtpTanggal.Name = "dtpTanggal"
        Me.dtpTanggal.Size = New System.Drawing.Size(100, 21)
        Me.dtpTanggal.TabIndex = 1
        '
        'BarcodeTextBox
        '
        Me.BarcodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BarcodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarcodeTextBox.Location = New System.Drawing.Point(60, 25)
        Me.BarcodeTextBox.MaxLength = 20
        Me.BarcodeTextBox.Name = "BarcodeTextBox"
        Me.BarcodeTextBox.Size = New System.Drawing.Size(100, 21)
        Me.BarcodeTextBox.TabIndex = 0
        Me.BarcodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LotLabel
        '
        Me.LotLabel.AutoSize = True
        Me.LotLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LotLabel.ForeColor = System.Drawing.Color.Black
        Me.LotLabel.Location = New System.Drawing.Point(4, 78)
        Me.LotLabel.Name = "LotLabel"
        Me.LotLabel.Size = New System.Drawing.Size(45, 14)
        Me.LotLabel.TabIndex = 135
        Me.LotLabel.Text = "Vr Kas"
        '
        'KeyTextBox
        '
        Me.KeyTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.KeyTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyTextBox.Location = New System.Drawing.Point(60, 75)
        Me.KeyTextBox.MaxLength = 20
        Me.KeyTextBox.Name = "KeyTextBox"
        Me.KeyTextBox.Size = New System.Drawing.Size(100, 21)
        Me.KeyTextBox.TabIndex = 3
        Me.KeyTextBox.TabStop = False
        Me.KeyTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.BalanceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BalanceTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceTextBox.Location = New System.Drawing.Point(788, 247)
        Me.BalanceTextBox.MaxLength = 10
        Me.BalanceTextBox.Name = "BalanceTextBox"
        Me.BalanceTextBox.ReadOnly = True
        Me.BalanceTextBox.Size = New System.Drawing.Size(90, 21)
        Me.BalanceTextBox.TabIndex = 27
        Me.BalanceTextBox.TabStop = False
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(78, 79)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Shft*"
        Me.Label22.Visible = False
        '
        'WarehouseLabel
        '
        Me.WarehouseLabel.AutoSize = True
        Me.WarehouseLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WarehouseLabel.ForeColor = System.Drawing.Color.Black
        Me.WarehouseLabel.Location = New System.Drawing.Point(4, 53)
        Me.WarehouseLabel.Name = "WarehouseLabel"
        Me.WarehouseLabel.Size = New System.Drawing.Size(42, 14)
        Me.WarehouseLabel.TabIndex = 343
        Me.WarehouseLabel.Text = "No Inv*"
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.QuantityTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.QuantityTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityTextBox.Location = New System.Drawing.Point(60, 50)
        Me.QuantityTextBox.MaxLength = 20
        Me.QuantityTextBox.Name = "QuantityTextBox"
        Me.QuantityTextBox.ReadOnly = True
        Me.QuantityTextBox.Size = New System.Drawing.Size(204, 21)
        Me.QuantityTextBox.TabIndex = 2
        Me.QuantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BinTextBox
        '
        Me.BinTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.BinTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BinTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BinTextBox.Location = New System.Drawing.Point(658, 197)
        Me.BinTextBox.MaxLength = 12
        Me.BinTextBox.Name = "BinTextBox"
        Me.BinTextBox.Size = New System.Drawing.Size(90, 21)
        Me.BinTextBox.TabIndex = 19
        Me.BinTextBox.TabStop = False
        Me.BinTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BinLabel
        '
        Me.BinLabel.AutoSize = True
        Me.BinLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BinLabel.ForeColor = System.Drawing.Color.Black
        Me.BinLabel.Location = New System.Drawing.Point(61, 54)
        Me.BinLabel.Name = "BinLabel"
        Me.BinLabel.Size = New System.Drawing.Size(50, 13)
        Me.BinLabel.TabIndex = 344
        Me.BinLabel.Text = "No. Task"
        Me.BinLabel.Visible = False
        '
        'PriceLabel2
        '
        Me.PriceLabel2.AutoSize = True
        Me.PriceLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceLabel2.ForeColor = System.Drawing.Color.Black
        Me.PriceLabel2.Location = New System.Drawing.Point(92, 54)
        Me.PriceLabel2.Name = "PriceLabel2"
        Me.PriceLabel2.Size = New System.Drawing.Size(63, 13)
        Me.PriceLabel2.TabIndex = 4
        Me.PriceLabel2.Text = "Shft*"
        Me.PriceLabel2.Visible = False
        '
        'ExpiryDatePicker
        '
        Me.ExpiryDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.ExpiryDatePicker.Enabled = False
        Me.ExpiryDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ExpiryDatePicker.Location = New System.Drawing.Point(164, 75)
        Me.ExpiryDatePicker.Name = "ExpiryDatePicker"
        Me.ExpiryDatePicker.Size = New System.Drawing.Size(100, 21)
        Me.ExpiryDatePicker.TabIndex = 4
        Me.ExpiryDatePicker.TabStop = False
        '
        'ExpiryLabel
        '
        Me.ExpiryLabel.AutoSize = True
        Me.ExpiryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpiryLabel.Location = New System.Drawing.Point(579, 124)
        Me.ExpiryLabel.Name = "ExpiryLabel"
        Me.ExpiryLabel.Size = New System.Drawing.Size(13, 168)
        Me.ExpiryLabel.TabIndex = 374
        Me.ExpiryLabel.Text = "|"
        '
        'BatchLabel
        '
        Me.BatchLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.BatchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatchLabel.ForeColor = System.Drawing.Color.Black
        Me.BatchLabel.Location = New System.Drawing.Point(659, 121)
        Me.BatchLabel.Name = "BatchLabel"
        Me.BatchLabel.Size = New System.Drawing.Size(219, 21)
        Me.BatchLabel.TabIndex = 375
        Me.BatchLabel.Text = "Biaya"
        Me.BatchLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupLabel
        '
        Me.GroupLabel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GroupLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupLabel.ForeColor = System.Drawing.Color.Black
        Me.GroupLabel.Location = New System.Drawing.Point(895, 121)
        Me.GroupLabel.Name = "GroupLabel"
        Me.GroupLabel.Size = New System.Drawing.Size(220, 21)
        Me.GroupLabel.TabIndex = 376
        Me.GroupLabel.Text = "Harga Jurusan"
        Me.GroupLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupTextBox
        '
        Me.GroupTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.GroupTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.GroupTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupTextBox.Location = New System.Drawing.Point(1025, 172)
        Me.GroupTextBox.MaxLength = 12
        Me.GroupTextBox.Name = "GroupTextBox"
        Me.GroupTextBox.ReadOnly = True
        Me.GroupTextBox.Size = New System.Drawing.Size(90, 21)
        Me.GroupTextBox.TabIndex = 32
        Me.GroupTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BatchTextBox
        '
        Me.BatchTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.BatchTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BatchTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatchTextBox.Location = New System.Drawing.Point(895, 197)
        Me.BatchTextBox.MaxLength = 12
        Me.BatchTextBox.Name = "BatchTextBox"
        Me.BatchTextBox.Size = New System.Drawing.Size(90, 21)
        Me.BatchTextBox.TabIndex = 33
        Me.BatchTextBox.TabStop = False
        Me.BatchTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ClassLabel
        '
        Me.ClassLabel.AutoSize = True
        Me.ClassLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClassLabel.ForeColor = System.Drawing.Color.Black
        Me.ClassLabel.Location = New System.Drawing.Point(596, 200)
        Me.ClassLabel.Name = "ClassLabel"
        Me.ClassLabel.Size = New System.Drawing.Size(44, 14)
        Me.ClassLabel.TabIndex = 380
        Me.ClassLabel.Text = "Upah M"
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(987, 175)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(37, 14)
        Me.CategoryLabel.TabIndex = 381
        Me.CategoryLabel.Text = "Hutang"
        '
        'SectionLabel
        '
        Me.SectionLabel.AutoSize = True
        Me.SectionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionLabel.ForeColor = System.Drawing.Color.Black
        Me.SectionLabel.Location = New System.Drawing.Point(595, 250)
        Me.SectionLabel.Name = "SectionLabel"
        Me.SectionLabel.Size = New System.Drawing.Size(55, 14)
        Me.SectionLabel.TabIndex = 382
        Me.SectionLabel.Text = "Total Pdpt"
        '
        'RowLabel
        '
        Me.RowLabel.AutoSize = True
        Me.RowLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RowLabel.ForeColor = System.Drawing.Color.Black
        Me.RowLabel.Location = New System.Drawing.Point(881, 123)
        Me.RowLabel.Name = "RowLabel"
        Me.RowLabel.Size = New System.Drawing.Size(13, 168)
        Me.RowLabel.TabIndex = 383
        Me.RowLabel.Text = "|"
        '
        'RowTextBox
        '
        Me.RowTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.RowTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RowTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RowTextBox.Location = New System.Drawing.Point(895, 222)
        Me.RowTextBox.MaxLength = 12
        Me.RowTextBox.Name = "RowTextBox"
        Me.RowTextBox.ReadOnly = True
        Me.RowTextBox.Size = New System.Drawing.Size(90, 21)
        Me.RowTextBox.TabIndex = 38
        Me.RowTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnTextBox
        '
        Me.ColumnTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.ColumnTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ColumnTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnTextBox.Location = New System.Drawing.Point(895, 247)
        Me.ColumnTextBox.MaxLength = 10
        Me.ColumnTextBox.Name = "ColumnTextBox"
        Me.ColumnTextBox.ReadOnly = True
        Me.ColumnTextBox.Size = New System.Drawing.Size(90, 21)
        Me.ColumnTextBox.TabIndex = 39
        Me.ColumnTextBox.TabStop = False
        Me.ColumnTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LevelTextBox
        '
        Me.LevelTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelTextBox.Location = New System.Drawing.Point(658, 273)
        Me.LevelTextBox.MaxLength = 200
        Me.LevelTextBox.Name = "LevelTextBox"
        Me.LevelTextBox.Size = New System.Drawing.Size(220, 21)
        Me.LevelTextBox.TabIndex = 28
        Me.LevelTextBox.Tag = ""
        '
        'SlotTextBox
        '
        Me.SlotTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlotTextBox.Location = New System.Drawing.Point(895, 273)
        Me.SlotTextBox.MaxLength = 200
        Me.SlotTextBox.Name = "SlotTextBox"
        Me.SlotTextBox.Size = New System.Drawing.Size(220, 21)
        Me.SlotTextBox.TabIndex = 42
        Me.SlotTextBox.Tag = ""
        '
        'SlotLabel
        '
        Me.SlotLabel.AutoSize = True
        Me.SlotLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SlotLabel.ForeColor = System.Drawing.Color.Black
        Me.SlotLabel.Location = New System.Drawing.Point(595, 276)
        Me.SlotLabel.Name = "SlotLabel"
        Me.SlotLabel.Size = New System.Drawing.Size(54, 14)
        Me.SlotLabel.TabIndex = 745
        Me.SlotLabel.Text = "Keterang"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(1025, 222)
        Me.CodeTextBox.MaxLength = 10
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.ReadOnly = True
        Me.CodeTextBox.Size = New System.Drawing.Size(90, 21)
        Me.CodeTextBox.TabIndex = 40
        Me.CodeTextBox.TabStop = False
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbGajiBongkar
        '
        Me.tbGajiBongkar.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.tbGajiBongkar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbGajiBongkar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGajiBongkar.Location = New System.Drawing.Point(1025, 247)
        Me.tbGajiBongkar.MaxLength = 10
        Me.tbGajiBongkar.Name = "tbGajiBongkar"
        Me.tbGajiBongkar.ReadOnly = True
        Me.tbGajiBongkar.Size = New System.Drawing.Size(90, 21)
        Me.tbGajiBongkar.TabIndex = 41
        Me.tbGajiBongkar.TabStop = False
        Me.tbGajiBongkar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label42)
        Me.Panel10.Controls.Add(Me.Label94)
        Me.Panel10.Controls.Add(Me.dgItemsTujuan)
        Me.Panel10.Controls.Add(Me.tbGajiBongkar)
        Me.Panel10.Controls.Add(Me.CodeTextBox)
        Me.Panel10.Controls.Add(Me.SlotLabel)
        Me.Panel10.Controls.Add(Me.SlotTextBox)
        Me.Panel10.Controls.Add(Me.LevelTextBox)
        Me.Panel10.Controls.Add(Me.ColumnTextBox)
        Me.Panel10.Controls.Add(Me.RowTextBox)
        Me.Panel10.Controls.Add(Me.RowLabel)
        Me.Panel10.Controls.Add(Me.SectionLabel)
        Me.Panel10.Controls.Add(Me.CategoryLabel)
        Me.Panel10.Controls.Add(Me.ClassLabel)
        Me.Panel10.Controls.Add(Me.BatchTextBox)
        Me.Panel10.Controls.Add(Me.GroupTextBox)
        Me.Panel10.Controls.Add(Me.GroupLabel)
        Me.Panel10.Controls.Add(Me.BatchLabel)
        Me.Panel10.Controls.Add(Me.ExpiryLabel)
        Me.Panel10.Controls.Add(Me.ExpiryDatePicker)
        Me.Panel10.Controls.Add(Me.PriceLabel2)
        Me.Panel10.Controls.Add(Me.BinLabel)
        Me.Panel10.Controls.Add(Me.BinTextBox)
        Me.Panel10.Controls.Add(Me.QuantityTextBox)
        Me.Panel10.Controls.Add(Me.WarehouseLabel)
        Me.Panel10.Controls.Add(Me.Label22)
        Me.Panel10.Controls.Add(Me.BalanceTextBox)
        Me.Panel10.Controls.Add(Me.KeyTextBox)
        Me.Panel10.Controls.Add(Me.LotLabel)
        Me.Panel10.Controls.Add(Me.BarcodeTextBox)
        Me.Panel10.Controls.Add(Me.dtpTanggal)
        Me.Panel10.Controls.Add(Me.Label16)
        Me.Panel10.Controls.Add(Me.Label104)
        Me.Panel10.Controls.Add(Me.DiscountTextBox)
        Me.Panel10.Controls.Add(Me.Label24)
        Me.Panel10.Controls.Add(Me.PriceLabel)
        Me.Panel10.Controls.Add(Me.dgItems4)
        Me.Panel10.Controls.Add(Me.tbTotalAmbilKas)
        Me.Panel10.Controls.Add(Me.tbMasuk)
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Controls.Add(Me.tbJmhHutang)
        Me.Panel10.Controls.Add(Me.Label68)
        Me.Panel10.Controls.Add(Me.Label40)
        Me.Panel10.Controls.Add(Me.dgItems2)
        Me.Panel10.Controls.Add(Me.Label39)
        Me.Panel10.Controls.Add(Me.Label36)
        Me.Panel10.Controls.Add(Me.ContactLabel)
        Me.Panel10.Controls.Add(Me.ContactTextBox)
        Me.Panel10.Controls.Add(Me.FaxLabel)
        Me.Panel10.Controls.Add(Me.tbUang2)
        Me.Panel10.Controls.Add(Me.tbTrayek)
        Me.Panel10.Controls.Add(Me.tbNamaSopir)
        Me.Panel10.Controls.Add(Me.Label32)
        Me.Panel10.Controls.Add(Me.tbSopirNama)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Controls.Add(Me.Label29)
        Me.Panel10.Controls.Add(Me.Label28)
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Controls.Add(Me.Label27)
        Me.Panel10.Controls.Add(Me.tbNoPolisi)
        Me.Panel10.Controls.Add(Me.Label23)
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Controls.Add(Me.tbNamaKendaraan)
        Me.Panel10.Controls.Add(Me.Label20)
        Me.Panel10.Controls.Add(Me.tbUang)
        Me.Panel10.Controls.Add(Me.Label10)
        Me.Panel10.Controls.Add(Me.Label18)
        Me.Panel10.Controls.Add(Me.Label19)
        Me.Panel10.Controls.Add(Me.tbJurusanHrg)
        Me.Panel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel10.Location = New System.Drawing.Point(7, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1120, 301)
        Me.Panel10.TabIndex = 1
        Me.Panel10.TabStop = False
        Me.Panel10.Text = "Detail Jurnal :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(987, 250)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(26, 14)
        Me.Label42.TabIndex = 748
        Me.Label42.Text = "Lain"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(987, 225)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(28, 14)
        Me.Label94.TabIndex = 747
        Me.Label94.Text = "Crete"
        '
        'dgItemsTujuan
        '
        Me.dgItemsTujuan.AllowUserToAddRows = False
        Me.dgItemsTujuan.AllowUserToDeleteRows = False
        Me.dgItemsTujuan.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgItemsTujuan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItemsTujuan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15})
        Me.dgItemsTujuan.Location = New System.Drawing.Point(589, 15)
        Me.dgItemsTujuan.MultiSelect = False
        Me.dgItemsTujuan.Name = "dgItemsTujuan"
        Me.dgItemsTujuan.RowHeadersWidth = 25
        Me.dgItemsTujuan.Size = New System.Drawing.Size(520, 101)
        Me.dgItemsTujuan.TabIndex = 746
        Me.dgItemsTujuan.TabStop = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "ID"
        Me.Column5.MaxInputLength = 10
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Shft*"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column7.HeaderText = "Tujuan"
        Me.Column7.MaxInputLength = 50
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 200
        '
        'Column8
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column8.HeaderText = "No DO"
        Me.Column8.MaxInputLength = 30
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 60
        '
        'Column9
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column9.HeaderText = "Tgl"
        Me.Column9.MaxInputLength = 10
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 60
        '
        'Column10
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column10.HeaderText = "Qty"
        Me.Column10.MaxInputLength = 10
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column11.HeaderText = "Berat"
        Me.Column11.MaxInputLength = 10
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column12.HeaderText = "Harga"
        Me.Column12.MaxInputLength = 100
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column13
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column13.HeaderText = "Jumlah"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 90
        '
        'Column14
        '
        Me.Column14.HeaderText = "Kode"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.HeaderText = "Status"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'dgItems3
        '
        Me.dgItems3.AllowUserToAddRows = False
        Me.dgItems3.AllowUserToDeleteRows = False
        Me.dgItems3.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Cornsilk
        Me.dgItems3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgItems3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgItems3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems3.ContextMenuStrip = Me.GridContextMenu
        Me.dgItems3.Location = New System.Drawing.Point(7, 388)
        Me.dgItems3.MultiSelect = False
        Me.dgItems3.Name = "dgItems3"
        Me.dgItems3.ReadOnly = True
        Me.dgItems3.RowHeadersWidth = 21
        Me.dgItems3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgItems3.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.dgItems3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgItems3.Size = New System.Drawing.Size(1120, 146)
        Me.dgItems3.TabIndex = 18
        '
        'DataEntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1134, 616)
        Me.Controls.Add(Me.tbTotalBerat)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.CityLabel)
        Me.Controls.Add(Me.FilterPanel)
        Me.Controls.Add(Me.DetailPanel)
        Me.Controls.Add(Me.CityTextBox)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.StatusTextBox)
        Me.Controls.Add(Me.NoteTextBox)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.EmailTextBox)
        Me.Controls.Add(Me.EmailLabel)
        Me.Controls.Add(Me.PhoneTextBox)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.DeleteButton2)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.AddressLabel)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.VolumeTextBox)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.dtpStatus2)
        Me.Controls.Add(Me.dtpTglStatus)
        Me.Controls.Add(Me.dgItems3)
        Me.Controls.Add(Me.Panel10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DataEntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Journal Detail"
        Me.GridContextMenu.ResumeLayout(False)
        Me.DetailPanel.ResumeLayout(False)
        Me.DetailPanel.PerformLayout()
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        CType(Me.dgItems2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgItems4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.dgItemsTujuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgItems3, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.VolumeTextBox.TextChanged, AddressOf Me.OnFormLoad2
        AddHandler Me.VolumeTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.dtpStatus2.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.dtpStatus2.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.dtpTglStatus.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.dtpTglStatus.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.NameTextBox.TextChanged, AddressOf Me.OnFormLoad2
        AddHandler Me.NameTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.AddButton.Click, AddressOf Me.OnCancelClick
        AddHandler Me.EditButton.Click, AddressOf Me.OnEditClick
        AddHandler Me.DeleteButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.SaveButton.Click, AddressOf Me.OnValidateAndSaveClick
        AddHandler Me.DeleteButton2.Click, AddressOf Me.OnCloseClick
        AddHandler Me.CancelButton.Click, AddressOf Me.OnAddClick
        AddHandler Me.PhoneTextBox.TextChanged, AddressOf Me.OnFormLoad2
        AddHandler Me.PhoneTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.EmailTextBox.TextChanged, AddressOf Me.OnFormLoad2
        AddHandler Me.EmailTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.RefreshButton.Click, AddressOf Me.OnRefreshClick
        AddHandler Me.NoteTextBox.TextChanged, AddressOf Me.OnFormLoad2
        AddHandler Me.NoteTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.StatusTextBox.TextChanged, AddressOf Me.OnFormLoad2
        AddHandler Me.StatusTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.CityTextBox.TextChanged, AddressOf Me.OnFormLoad2
        AddHandler Me.CityTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.FilterPanelButton.Click, AddressOf Me.SaveEntry
        AddHandler Me.FilterTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.AmountTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.DetailPanelButton.Click, AddressOf Me.OnValidateAndSaveClick
        AddHandler Me.tbTrayekKendaraan.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.tbTotalBerat.TextChanged, AddressOf Me.OnFormLoad2
        AddHandler Me.InsertBarisToolStripMenuItem.Click, AddressOf Me.OnInsertRowClick
        AddHandler Me.DeleteBarisToolStripMenuItem.Click, AddressOf Me.OnDeleteRowClick
        AddHandler Me.tbJurusanHrg.KeyDown, AddressOf Me.OnKeyDown
        AddHandler Me.tbJurusanHrg.DoubleClick, AddressOf Me.OnCodeEnter
        AddHandler Me.tbJurusanHrg.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.tbUang.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.tbUang.TextChanged, AddressOf Me.UpdateItemTotals
        AddHandler Me.tbNamaKendaraan.KeyDown, AddressOf Me.OnKeyDown
        AddHandler Me.tbNamaKendaraan.DoubleClick, AddressOf Me.OnCodeEnter
        AddHandler Me.tbNamaKendaraan.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.tbNoPolisi.KeyDown, AddressOf Me.OnKeyDown
        AddHandler Me.tbNoPolisi.DoubleClick, AddressOf Me.OnCodeEnter
        AddHandler Me.tbNoPolisi.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.tbSopirNama.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.tbNamaSopir.KeyDown, AddressOf Me.OnKeyDown
        AddHandler Me.tbNamaSopir.DoubleClick, AddressOf Me.OnCodeEnter
        AddHandler Me.tbNamaSopir.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.tbNamaSopir.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.tbTrayek.KeyDown, AddressOf Me.OnKeyDown
        AddHandler Me.tbTrayek.DoubleClick, AddressOf Me.OnCodeEnter
        AddHandler Me.tbTrayek.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.tbUang2.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.tbUang2.TextChanged, AddressOf Me.UpdateSecondTotals
        AddHandler Me.dgItems2.CellEndEdit, AddressOf Me.SumItemAmounts
        AddHandler Me.tbJmhHutang.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.tbMasuk.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.tbTotalAmbilKas.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.dgItems4.CellEndEdit, AddressOf Me.SumSecondItemAmounts
        AddHandler Me.DiscountTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.dtpTanggal.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.BarcodeTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.KeyTextBox.KeyPress, AddressOf Me.OnEntryKeyPress
        AddHandler Me.BalanceTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.QuantityTextBox.KeyDown, AddressOf Me.OnKeyDown
        AddHandler Me.QuantityTextBox.DoubleClick, AddressOf Me.OnCodeEnter
        AddHandler Me.QuantityTextBox.Enter, AddressOf Me.OnQuantityChanged
        AddHandler Me.QuantityTextBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.BinTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.ExpiryDatePicker.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.GroupTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.BatchTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.RowTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.ColumnTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.LevelTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.SlotTextBox.KeyPress, AddressOf Me.OnNoteKeyPress
        AddHandler Me.CodeTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.tbGajiBongkar.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.dgItems3.CellClick, AddressOf Me.OnGridCellClick
        AddHandler Me.dgItems3.KeyUp, AddressOf Me.OnGridKeyDown
        AddHandler Me.dgItems3.CellDoubleClick, AddressOf Me.OnSelectionChanged
        AddHandler Me.ToolStripStatusLabel4.Click, AddressOf Me.OnRefreshClick
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

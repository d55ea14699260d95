Partial Class RecordEntryForm8
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEntryForm8))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.EditGroupBox = New System.Windows.Forms.GroupBox
        Me.DetailsLabel = New System.Windows.Forms.Label
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox
        Me.HaulerLabel = New System.Windows.Forms.Label
        Me.TypeComboBox = New System.Windows.Forms.ComboBox
        Me.DetailGrid2 = New System.Windows.Forms.DataGridView
        Me.ResultIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultCodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultStatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultAmountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultOwnerColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultSourceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultNotesColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultTotalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultReferenceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AccessCodeTextBox = New System.Windows.Forms.TextBox
        Me.StatusCaptionLabel = New System.Windows.Forms.Label
        Me.CategoryCombo = New System.Windows.Forms.ComboBox
        Me.LocationCaptionLabel = New System.Windows.Forms.Label
        Me.ItemCodeLabel = New System.Windows.Forms.Label
        Me.HeaderLabel = New System.Windows.Forms.Label
        Me.ReceiverLabel = New System.Windows.Forms.Label
        Me.ReceiverTextBox = New System.Windows.Forms.TextBox
        Me.DateFilterLabel = New System.Windows.Forms.Label
        Me.AddressTextBox = New System.Windows.Forms.TextBox
        Me.OriginInfoLabel = New System.Windows.Forms.Label
        Me.DepartmentLabel = New System.Windows.Forms.Label
        Me.DepartmentTextBox = New System.Windows.Forms.TextBox
        Me.AddressLabel = New System.Windows.Forms.Label
        Me.SerialLabel = New System.Windows.Forms.Label
        Me.TotalLabel = New System.Windows.Forms.Label
        Me.DiscountBox = New System.Windows.Forms.TextBox
        Me.QuantityCaptionLabel = New System.Windows.Forms.Label
        Me.NoteTextBox = New System.Windows.Forms.TextBox
        Me.AddressBox2 = New System.Windows.Forms.TextBox
        Me.QuantityLabel = New System.Windows.Forms.Label
        Me.EmailBox = New System.Windows.Forms.TextBox
        Me.PriceLabel = New System.Windows.Forms.Label
        Me.NotesLabel = New System.Windows.Forms.Label
        Me.NotesCaptionLabel = New System.Windows.Forms.Label
        Me.IdLabel = New System.Windows.Forms.Label
        Me.IdTextBox = New System.Windows.Forms.TextBox
        Me.AgeLabel = New System.Windows.Forms.Label
        Me.CodeLabel3 = New System.Windows.Forms.Label
        Me.AddressBox = New System.Windows.Forms.TextBox
        Me.CountryLabel = New System.Windows.Forms.Label
        Me.CountryTextBox = New System.Windows.Forms.TextBox
        Me.EmailLabel = New System.Windows.Forms.Label
        Me.BalanceLabel = New System.Windows.Forms.Label
        Me.PhoneBox = New System.Windows.Forms.TextBox
        Me.CityLabel = New System.Windows.Forms.Label
        Me.PostalLabel = New System.Windows.Forms.Label
        Me.AmountTextBox = New System.Windows.Forms.TextBox
        Me.BalanceBox = New System.Windows.Forms.TextBox
        Me.CodeLabel2 = New System.Windows.Forms.Label
        Me.ToLabel = New System.Windows.Forms.Label
        Me.CodeLabel = New System.Windows.Forms.Label
        Me.CodeTextBox = New System.Windows.Forms.TextBox
        Me.FromLabel = New System.Windows.Forms.Label
        Me.DateFilterPicker = New System.Windows.Forms.DateTimePicker
        Me.DetailGrid = New System.Windows.Forms.DataGridView
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.PrintTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CrystalReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StimulsoftReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NameLabel = New System.Windows.Forms.Label
        Me.PhoneTextBox = New System.Windows.Forms.TextBox
        Me.PhoneLabel = New System.Windows.Forms.Label
        Me.BirthDateLabel = New System.Windows.Forms.Label
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker
        Me.ReferenceLabel = New System.Windows.Forms.Label
        Me.ReferenceCaptionLabel = New System.Windows.Forms.Label
        Me.CustomerNameBox = New System.Windows.Forms.TextBox
        Me.ContactBox = New System.Windows.Forms.TextBox
        Me.SecondaryReferenceLabel = New System.Windows.Forms.Label
        Me.CountLabel = New System.Windows.Forms.Label
        Me.BillOfLadingTextBox = New System.Windows.Forms.TextBox
        Me.KeywordLabel = New System.Windows.Forms.Label
        Me.ConsigneeTextBox = New System.Windows.Forms.TextBox
        Me.KeywordFilterLabel = New System.Windows.Forms.Label
        Me.NoteBox = New System.Windows.Forms.TextBox
        Me.PathLabel = New System.Windows.Forms.Label
        Me.GridPanel = New System.Windows.Forms.Panel
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.EditButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.ExportButton = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        Me.ListButton = New System.Windows.Forms.Button
        Me.AddButton = New System.Windows.Forms.Button
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShipToBox = New System.Windows.Forms.TextBox
        Me.SummaryLabel = New System.Windows.Forms.Label
        Me.CommentTextBox = New System.Windows.Forms.TextBox
        Me.CommentLabel = New System.Windows.Forms.Label
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditGroupBox.SuspendLayout()
        CType(Me.DetailGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.GridPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'EditGroupBox
        '
        Me.EditGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditGroupBox.Controls.Add(Me.DetailsLabel)
        Me.EditGroupBox.Controls.Add(Me.CategoryComboBox)
        Me.EditGroupBox.Controls.Add(Me.HaulerLabel)
        Me.EditGroupBox.Controls.Add(Me.TypeComboBox)
        Me.EditGroupBox.Controls.Add(Me.DetailGrid2)
        Me.EditGroupBox.Controls.Add(Me.AccessCodeTextBox)
        Me.EditGroupBox.Controls.Add(Me.StatusCaptionLabel)
        Me.EditGroupBox.Controls.Add(Me.CategoryCombo)
        Me.EditGroupBox.Controls.Add(Me.LocationCaptionLabel)
        Me.EditGroupBox.Controls.Add(Me.ItemCodeLabel)
        Me.EditGroupBox.Controls.Add(Me.HeaderLabel)
        Me.EditGroupBox.Controls.Add(Me.ReceiverLabel)
        Me.EditGroupBox.Controls.Add(Me.ReceiverTextBox)
        Me.EditGroupBox.Controls.Add(Me.DateFilterLabel)
        Me.EditGroupBox.Controls.Add(Me.AddressTextBox)
        Me.EditGroupBox.Controls.Add(Me.OriginInfoLabel)
        Me.EditGroupBox.Controls.Add(Me.DepartmentLabel)
        Me.EditGroupBox.Controls.Add(Me.DepartmentTextBox)
        Me.EditGroupBox.Controls.Add(Me.AddressLabel)
        Me.EditGroupBox.Controls.Add(Me.SerialLabel)
        Me.EditGroupBox.Controls.Add(Me.TotalLabel)
        Me.EditGroupBox.Controls.Add(Me.DiscountBox)
        Me.EditGroupBox.Controls.Add(Me.QuantityCaptionLabel)
        Me.EditGroupBox.Controls.Add(Me.NoteTextBox)
        Me.EditGroupBox.Controls.Add(Me.AddressBox2)
        Me.EditGroupBox.Controls.Add(Me.QuantityLabel)
        Me.EditGroupBox.Controls.Add(Me.EmailBox)
        Me.EditGroupBox.Controls.Add(Me.PriceLabel)
        Me.EditGroupBox.Controls.Add(Me.NotesLabel)
        Me.EditGroupBox.Controls.Add(Me.NotesCaptionLabel)
        Me.EditGroupBox.Controls.Add(Me.IdLabel)
        Me.EditGroupBox.Controls.Add(Me.IdTextBox)
        Me.EditGroupBox.Controls.Add(Me.AgeLabel)
        Me.EditGroupBox.Controls.Add(Me.CodeLabel3)
        Me.EditGroupBox.Controls.Add(Me.AddressBox)
        Me.EditGroupBox.Controls.Add(Me.CountryLabel)
        Me.EditGroupBox.Controls.Add(Me.CountryTextBox)
        Me.EditGroupBox.Controls.Add(Me.EmailLabel)
        Me.EditGroupBox.Controls.Add(Me.BalanceLabel)
        Me.EditGroupBox.Controls.Add(Me.PhoneBox)
        Me.EditGroupBox.Controls.Add(Me.CityLabel)
        Me.EditGroupBox.Controls.Add(Me.PostalLabel)
        Me.EditGroupBox.Controls.Add(Me.AmountTextBox)
        Me.EditGroupBox.Controls.Add(Me.BalanceBox)
        Me.EditGroupBox.Controls.Add(Me.CodeLabel2)
        Me.EditGroupBox.Controls.Add(Me.ToLabel)
        Me.EditGroupBox.Controls.Add(Me.CodeLabel)
        Me.EditGroupBox.Controls.Add(Me.CodeTextBox)
        Me.EditGroupBox.Controls.Add(Me.FromLabel)
        Me.EditGroupBox.Controls.Add(Me.DateFilterPicker)
        Me.EditGroupBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditGroupBox.Location = New System.Drawing.Point(7, 4)
        Me.EditGroupBox.Name = "EditGroupBox"
        Me.EditGroupBox.Size = New System.Drawing.Size(1080, 279)
        Me.EditGroupBox.TabIndex = 1
        Me.EditGroupBox.TabStop = False
        Me.EditGroupBox.Text = "Transaction Info"
        '
        'DetailsLabel
        '
        Me.DetailsLabel.AutoSize = True
        Me.DetailsLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailsLabel.Location = New System.Drawing.Point(816, 105)
        Me.DetailsLabel.Name = "DetailsLabel"
        Me.DetailsLabel.Size = New System.Drawing.Size(50, 14)
        Me.DetailsLabel.TabIndex = 346
        Me.DetailsLabel.Text = "Packing"
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Items.AddRange(New Object() {"1 - 1", "12 - 1", "13 - 1", "120 - 1"})
        Me.CategoryComboBox.Location = New System.Drawing.Point(870, 102)
        Me.CategoryComboBox.Name = "CategoryComboBox"
        Me.CategoryComboBox.Size = New System.Drawing.Size(204, 21)
        Me.CategoryComboBox.TabIndex = 14
        '
        'HaulerLabel
        '
        Me.HaulerLabel.AutoSize = True
        Me.HaulerLabel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HaulerLabel.ForeColor = System.Drawing.Color.Black
        Me.HaulerLabel.Location = New System.Drawing.Point(627, 105)
        Me.HaulerLabel.Name = "HaulerLabel"
        Me.HaulerLabel.Size = New System.Drawing.Size(42, 14)
        Me.HaulerLabel.TabIndex = 345
        Me.HaulerLabel.Text = "HAULER"
        '
        'TypeComboBox
        '
        Me.TypeComboBox.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"TANJUNG SARANG", "RAPAK", "TJ. INTAN", "LAINNYA"})
        Me.TypeComboBox.Location = New System.Drawing.Point(670, 102)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(140, 21)
        Me.TypeComboBox.TabIndex = 13
        '
        'DetailGrid2
        '
        Me.DetailGrid2.AllowUserToAddRows = False
        Me.DetailGrid2.AllowUserToDeleteRows = False
        Me.DetailGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResultIdColumn, Me.ResultNameColumn, Me.ResultDateColumn, Me.ResultCodeColumn, Me.ResultStatusColumn, Me.ResultAmountColumn, Me.ResultOwnerColumn, Me.ResultSourceColumn, Me.ResultNotesColumn, Me.ResultTotalColumn, Me.ResultReferenceColumn})
        Me.DetailGrid2.Location = New System.Drawing.Point(6, 143)
        Me.DetailGrid2.MultiSelect = False
        Me.DetailGrid2.Name = "DetailGrid2"
        Me.DetailGrid2.RowHeadersWidth = 25
        Me.DetailGrid2.Size = New System.Drawing.Size(1069, 100)
        Me.DetailGrid2.TabIndex = 15
        '
        'ResultIdColumn
        '
        Me.ResultIdColumn.HeaderText = "KD_DO"
        Me.ResultIdColumn.MaxInputLength = 10
        Me.ResultIdColumn.Name = "ResultIdColumn"
        Me.ResultIdColumn.ReadOnly = True
        Me.ResultIdColumn.Visible = False
        '
        'ResultNameColumn
        '
        Me.ResultNameColumn.HeaderText = "KD_BARANG"
        Me.ResultNameColumn.Name = "Head"
        Me.ResultNameColumn.ReadOnly = True
        Me.ResultNameColumn.Visible = False
        '
        'ResultDateColumn
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ResultDateColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.ResultDateColumn.HeaderText = "JASA ANGKUT"
        Me.ResultDateColumn.MaxInputLength = 50
        Me.ResultDateColumn.Name = "ResultDateColumn"
        Me.ResultDateColumn.ReadOnly = True
        Me.ResultDateColumn.Width = 450
        '
        'ResultCodeColumn
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ResultCodeColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.ResultCodeColumn.HeaderText = "VIA"
        Me.ResultCodeColumn.MaxInputLength = 30
        Me.ResultCodeColumn.Name = "ResultCodeColumn"
        Me.ResultCodeColumn.Width = 60
        '
        'ResultStatusColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ResultStatusColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.ResultStatusColumn.HeaderText = "UNIT"
        Me.ResultStatusColumn.MaxInputLength = 10
        Me.ResultStatusColumn.Name = "ResultStatusColumn"
        Me.ResultStatusColumn.ReadOnly = True
        Me.ResultStatusColumn.Width = 60
        '
        'ResultAmountColumn
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultAmountColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.ResultAmountColumn.HeaderText = "FREE TONASE"
        Me.ResultAmountColumn.MaxInputLength = 10
        Me.ResultAmountColumn.Name = "ResultAmountColumn"
        Me.ResultAmountColumn.Visible = False
        '
        'ResultOwnerColumn
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultOwnerColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.ResultOwnerColumn.HeaderText = "FREE STUFFING"
        Me.ResultOwnerColumn.MaxInputLength = 10
        Me.ResultOwnerColumn.Name = "ResultOwnerColumn"
        Me.ResultOwnerColumn.Visible = False
        '
        'ResultSourceColumn
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultSourceColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.ResultSourceColumn.HeaderText = "BERAT BARANG KLAIM"
        Me.ResultSourceColumn.MaxInputLength = 100
        Me.ResultSourceColumn.Name = "ResultSourceColumn"
        Me.ResultSourceColumn.Visible = False
        '
        'ResultNotesColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultNotesColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.ResultNotesColumn.HeaderText = "KOMISI TONASE  Rp"
        Me.ResultNotesColumn.Name = "ResultNotesColumn"
        Me.ResultNotesColumn.Visible = False
        Me.ResultNotesColumn.Width = 90
        '
        'ResultTotalColumn
        '
        Me.ResultTotalColumn.HeaderText = "STANDARD RATE"
        Me.ResultTotalColumn.Name = "ResultTotalColumn"
        Me.ResultTotalColumn.Width = 120
        '
        'ResultReferenceColumn
        '
        Me.ResultReferenceColumn.HeaderText = "ADJUST RATE"
        Me.ResultReferenceColumn.Name = "ResultReferenceColumn"
        Me.ResultReferenceColumn.Width = 120
        '
        'AccessCodeTextBox
        '
        Me.AccessCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AccessCodeTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccessCodeTextBox.Location = New System.Drawing.Point(59, 77)
        Me.AccessCodeTextBox.MaxLength = 20
        Me.AccessCodeTextBox.Name = "AccessCodeTextBox"
        Me.AccessCodeTextBox.Size = New System.Drawing.Size(119, 21)
        Me.AccessCodeTextBox.TabIndex = 3
        Me.AccessCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StatusCaptionLabel
        '
        Me.StatusCaptionLabel.AutoSize = True
        Me.StatusCaptionLabel.Font = New System.Drawing.Font("Footlight MT Light", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusCaptionLabel.Location = New System.Drawing.Point(3, 55)
        Me.StatusCaptionLabel.Name = "StatusCaptionLabel"
        Me.StatusCaptionLabel.Size = New System.Drawing.Size(44, 14)
        Me.StatusCaptionLabel.TabIndex = 342
        Me.StatusCaptionLabel.Text = "ON TOP"
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CategoryCombo.FormattingEnabled = True
        Me.CategoryCombo.Items.AddRange(New Object() {"Y", "N", "UK"})
        Me.CategoryCombo.Location = New System.Drawing.Point(59, 52)
        Me.CategoryCombo.Name = "CategoryCombo"
        Me.CategoryCombo.Size = New System.Drawing.Size(119, 21)
        Me.CategoryCombo.TabIndex = 1
        Me.CategoryCombo.TabStop = False
        '
        'LocationCaptionLabel
        '
        Me.LocationCaptionLabel.AutoSize = True
        Me.LocationCaptionLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocationCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.LocationCaptionLabel.Location = New System.Drawing.Point(3, 126)
        Me.LocationCaptionLabel.Name = "LocationCaptionLabel"
        Me.LocationCaptionLabel.Size = New System.Drawing.Size(1072, 13)
        Me.LocationCaptionLabel.TabIndex = 340
        Me.LocationCaptionLabel.Text = resources.GetString("LocationCaptionLabel.Text")
        '
        'ItemCodeLabel
        '
        Me.ItemCodeLabel.AutoSize = True
        Me.ItemCodeLabel.Font = New System.Drawing.Font("Tempus Sans ITC", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.ItemCodeLabel.Location = New System.Drawing.Point(92, 31)
        Me.ItemCodeLabel.Name = "ItemCodeLabel"
        Me.ItemCodeLabel.Size = New System.Drawing.Size(50, 13)
        Me.ItemCodeLabel.TabIndex = 339
        Me.ItemCodeLabel.Text = "CSM/TG"
        Me.ItemCodeLabel.Visible = False
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.Color.Black
        Me.HeaderLabel.Location = New System.Drawing.Point(260, 62)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(32, 13)
        Me.HeaderLabel.TabIndex = 338
        Me.HeaderLabel.Text = "PEMB"
        Me.HeaderLabel.Visible = False
        '
        'ReceiverLabel
        '
        Me.ReceiverLabel.AutoSize = True
        Me.ReceiverLabel.Font = New System.Drawing.Font("Tempus Sans ITC", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiverLabel.ForeColor = System.Drawing.Color.Black
        Me.ReceiverLabel.Location = New System.Drawing.Point(204, 62)
        Me.ReceiverLabel.Name = "ReceiverLabel"
        Me.ReceiverLabel.Size = New System.Drawing.Size(45, 13)
        Me.ReceiverLabel.TabIndex = 337
        Me.ReceiverLabel.Text = "RECEIVER"
        Me.ReceiverLabel.Visible = False
        '
        'ReceiverTextBox
        '
        Me.ReceiverTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ReceiverTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiverTextBox.Location = New System.Drawing.Point(182, 52)
        Me.ReceiverTextBox.MaxLength = 250
        Me.ReceiverTextBox.Multiline = True
        Me.ReceiverTextBox.Name = "ReceiverTextBox"
        Me.ReceiverTextBox.ReadOnly = True
        Me.ReceiverTextBox.Size = New System.Drawing.Size(220, 46)
        Me.ReceiverTextBox.TabIndex = 4
        Me.ReceiverTextBox.TabStop = False
        '
        'DateFilterLabel
        '
        Me.DateFilterLabel.AutoSize = True
        Me.DateFilterLabel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFilterLabel.ForeColor = System.Drawing.Color.Black
        Me.DateFilterLabel.Location = New System.Drawing.Point(3, 105)
        Me.DateFilterLabel.Name = "DateFilterLabel"
        Me.DateFilterLabel.Size = New System.Drawing.Size(51, 14)
        Me.DateFilterLabel.TabIndex = 87
        Me.DateFilterLabel.Text = "VIA CODE"
        '
        'AddressTextBox
        '
        Me.AddressTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AddressTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AddressTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressTextBox.Location = New System.Drawing.Point(59, 27)
        Me.AddressTextBox.MaxLength = 20
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.ReadOnly = True
        Me.AddressTextBox.Size = New System.Drawing.Size(119, 21)
        Me.AddressTextBox.TabIndex = 0
        Me.AddressTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OriginInfoLabel
        '
        Me.OriginInfoLabel.AutoSize = True
        Me.OriginInfoLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OriginInfoLabel.ForeColor = System.Drawing.Color.Black
        Me.OriginInfoLabel.Location = New System.Drawing.Point(180, 12)
        Me.OriginInfoLabel.Name = "OriginInfoLabel"
        Me.OriginInfoLabel.Size = New System.Drawing.Size(115, 14)
        Me.OriginInfoLabel.TabIndex = 336
        Me.OriginInfoLabel.Text = "ORIGIN PORT INFO"
        '
        'DepartmentLabel
        '
        Me.DepartmentLabel.AutoSize = True
        Me.DepartmentLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepartmentLabel.ForeColor = System.Drawing.Color.Black
        Me.DepartmentLabel.Location = New System.Drawing.Point(229, 32)
        Me.DepartmentLabel.Name = "DepartmentLabel"
        Me.DepartmentLabel.Size = New System.Drawing.Size(47, 13)
        Me.DepartmentLabel.TabIndex = 335
        Me.DepartmentLabel.Text = "COUNTRY"
        Me.DepartmentLabel.Visible = False
        '
        'DepartmentTextBox
        '
        Me.DepartmentTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DepartmentTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepartmentTextBox.Location = New System.Drawing.Point(182, 27)
        Me.DepartmentTextBox.MaxLength = 50
        Me.DepartmentTextBox.Name = "DepartmentTextBox"
        Me.DepartmentTextBox.ReadOnly = True
        Me.DepartmentTextBox.Size = New System.Drawing.Size(220, 21)
        Me.DepartmentTextBox.TabIndex = 4
        Me.DepartmentTextBox.TabStop = False
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressLabel.ForeColor = System.Drawing.Color.Black
        Me.AddressLabel.Location = New System.Drawing.Point(3, 30)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(42, 14)
        Me.AddressLabel.TabIndex = 253
        Me.AddressLabel.Text = "BATCH"
        '
        'SerialLabel
        '
        Me.SerialLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SerialLabel.AutoSize = True
        Me.SerialLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialLabel.ForeColor = System.Drawing.Color.Black
        Me.SerialLabel.Location = New System.Drawing.Point(548, 254)
        Me.SerialLabel.Name = "SerialLabel"
        Me.SerialLabel.Size = New System.Drawing.Size(71, 13)
        Me.SerialLabel.TabIndex = 327
        Me.SerialLabel.Text = "SHIPPER INFO"
        Me.SerialLabel.Visible = False
        '
        'TotalLabel
        '
        Me.TotalLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalLabel.Location = New System.Drawing.Point(736, 253)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(64, 14)
        Me.TotalLabel.TabIndex = 308
        Me.TotalLabel.Text = "DRIVER CHT"
        '
        'DiscountBox
        '
        Me.DiscountBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DiscountBox.BackColor = System.Drawing.Color.MistyRose
        Me.DiscountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountBox.Location = New System.Drawing.Point(810, 249)
        Me.DiscountBox.MaxLength = 12
        Me.DiscountBox.Name = "DiscountBox"
        Me.DiscountBox.Size = New System.Drawing.Size(90, 23)
        Me.DiscountBox.TabIndex = 17
        Me.DiscountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'QuantityCaptionLabel
        '
        Me.QuantityCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QuantityCaptionLabel.AutoSize = True
        Me.QuantityCaptionLabel.Font = New System.Drawing.Font("Tempus Sans ITC", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.QuantityCaptionLabel.Location = New System.Drawing.Point(415, 253)
        Me.QuantityCaptionLabel.Name = "QuantityCaptionLabel"
        Me.QuantityCaptionLabel.Size = New System.Drawing.Size(63, 14)
        Me.QuantityCaptionLabel.TabIndex = 306
        Me.QuantityCaptionLabel.Text = "DRIVER TG"
        '
        'NoteTextBox
        '
        Me.NoteTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NoteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NoteTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(508, 250)
        Me.NoteTextBox.MaxLength = 50
        Me.NoteTextBox.Name = "NoteTextBox"
        Me.NoteTextBox.ReadOnly = True
        Me.NoteTextBox.Size = New System.Drawing.Size(220, 21)
        Me.NoteTextBox.TabIndex = 16
        '
        'AddressBox2
        '
        Me.AddressBox2.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AddressBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AddressBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox2.Location = New System.Drawing.Point(433, 102)
        Me.AddressBox2.MaxLength = 50
        Me.AddressBox2.Name = "AddressBox2"
        Me.AddressBox2.ReadOnly = True
        Me.AddressBox2.Size = New System.Drawing.Size(193, 21)
        Me.AddressBox2.TabIndex = 12
        '
        'QuantityLabel
        '
        Me.QuantityLabel.AutoSize = True
        Me.QuantityLabel.Font = New System.Drawing.Font("Footlight MT Light", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityLabel.ForeColor = System.Drawing.Color.Black
        Me.QuantityLabel.Location = New System.Drawing.Point(408, 105)
        Me.QuantityLabel.Name = "QuantityLabel"
        Me.QuantityLabel.Size = New System.Drawing.Size(18, 14)
        Me.QuantityLabel.TabIndex = 304
        Me.QuantityLabel.Text = "NO"
        '
        'EmailBox
        '
        Me.EmailBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.EmailBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EmailBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailBox.Location = New System.Drawing.Point(225, 102)
        Me.EmailBox.MaxLength = 50
        Me.EmailBox.Name = "EmailBox"
        Me.EmailBox.Size = New System.Drawing.Size(177, 21)
        Me.EmailBox.TabIndex = 11
        '
        'PriceLabel
        '
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceLabel.ForeColor = System.Drawing.Color.Black
        Me.PriceLabel.Location = New System.Drawing.Point(185, 105)
        Me.PriceLabel.Name = "PriceLabel"
        Me.PriceLabel.Size = New System.Drawing.Size(33, 14)
        Me.PriceLabel.TabIndex = 302
        Me.PriceLabel.Text = "BK NO"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesLabel.ForeColor = System.Drawing.Color.Black
        Me.NotesLabel.Location = New System.Drawing.Point(963, 62)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(32, 13)
        Me.NotesLabel.TabIndex = 300
        Me.NotesLabel.Text = "PEMB"
        Me.NotesLabel.Visible = False
        '
        'NotesCaptionLabel
        '
        Me.NotesCaptionLabel.AutoSize = True
        Me.NotesCaptionLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.NotesCaptionLabel.Location = New System.Drawing.Point(719, 61)
        Me.NotesCaptionLabel.Name = "NotesCaptionLabel"
        Me.NotesCaptionLabel.Size = New System.Drawing.Size(32, 13)
        Me.NotesCaptionLabel.TabIndex = 299
        Me.NotesCaptionLabel.Text = "PIB NO"
        Me.NotesCaptionLabel.Visible = False
        '
        'IdLabel
        '
        Me.IdLabel.AutoSize = True
        Me.IdLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdLabel.ForeColor = System.Drawing.Color.Black
        Me.IdLabel.Location = New System.Drawing.Point(893, 60)
        Me.IdLabel.Name = "IdLabel"
        Me.IdLabel.Size = New System.Drawing.Size(45, 13)
        Me.IdLabel.TabIndex = 298
        Me.IdLabel.Text = "DOC NO"
        Me.IdLabel.Visible = False
        '
        'IdTextBox
        '
        Me.IdTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.IdTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdTextBox.Location = New System.Drawing.Point(854, 53)
        Me.IdTextBox.MaxLength = 250
        Me.IdTextBox.Multiline = True
        Me.IdTextBox.Name = "IdTextBox"
        Me.IdTextBox.ReadOnly = True
        Me.IdTextBox.Size = New System.Drawing.Size(220, 45)
        Me.IdTextBox.TabIndex = 10
        Me.IdTextBox.TabStop = False
        '
        'AgeLabel
        '
        Me.AgeLabel.AutoSize = True
        Me.AgeLabel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgeLabel.ForeColor = System.Drawing.Color.Black
        Me.AgeLabel.Location = New System.Drawing.Point(851, 12)
        Me.AgeLabel.Name = "AgeLabel"
        Me.AgeLabel.Size = New System.Drawing.Size(95, 14)
        Me.AgeLabel.TabIndex = 295
        Me.AgeLabel.Text = "DOC INFO"
        '
        'CodeLabel3
        '
        Me.CodeLabel3.AutoSize = True
        Me.CodeLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel3.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel3.Location = New System.Drawing.Point(893, 31)
        Me.CodeLabel3.Name = "CodeLabel3"
        Me.CodeLabel3.Size = New System.Drawing.Size(62, 13)
        Me.CodeLabel3.TabIndex = 294
        Me.CodeLabel3.Text = "COD DATE"
        Me.CodeLabel3.Visible = False
        '
        'AddressBox
        '
        Me.AddressBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AddressBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(854, 27)
        Me.AddressBox.MaxLength = 50
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.ReadOnly = True
        Me.AddressBox.Size = New System.Drawing.Size(220, 21)
        Me.AddressBox.TabIndex = 9
        '
        'CountryLabel
        '
        Me.CountryLabel.AutoSize = True
        Me.CountryLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryLabel.ForeColor = System.Drawing.Color.Black
        Me.CountryLabel.Location = New System.Drawing.Point(646, 62)
        Me.CountryLabel.Name = "CountryLabel"
        Me.CountryLabel.Size = New System.Drawing.Size(45, 13)
        Me.CountryLabel.TabIndex = 292
        Me.CountryLabel.Text = "D AGENT"
        Me.CountryLabel.Visible = False
        '
        'CountryTextBox
        '
        Me.CountryTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CountryTextBox.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryTextBox.Location = New System.Drawing.Point(630, 53)
        Me.CountryTextBox.MaxLength = 250
        Me.CountryTextBox.Multiline = True
        Me.CountryTextBox.Name = "CountryTextBox"
        Me.CountryTextBox.ReadOnly = True
        Me.CountryTextBox.Size = New System.Drawing.Size(220, 45)
        Me.CountryTextBox.TabIndex = 8
        Me.CountryTextBox.TabStop = False
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailLabel.ForeColor = System.Drawing.Color.Black
        Me.EmailLabel.Location = New System.Drawing.Point(627, 12)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(147, 14)
        Me.EmailLabel.TabIndex = 289
        Me.EmailLabel.Text = "LAMBUNG BARANG"
        '
        'BalanceLabel
        '
        Me.BalanceLabel.AutoSize = True
        Me.BalanceLabel.Font = New System.Drawing.Font("Tempus Sans ITC", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.BalanceLabel.Location = New System.Drawing.Point(643, 32)
        Me.BalanceLabel.Name = "BalanceLabel"
        Me.BalanceLabel.Size = New System.Drawing.Size(65, 13)
        Me.BalanceLabel.TabIndex = 288
        Me.BalanceLabel.Text = "SKB WHERE"
        Me.BalanceLabel.Visible = False
        '
        'PhoneBox
        '
        Me.PhoneBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.PhoneBox.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneBox.Location = New System.Drawing.Point(630, 27)
        Me.PhoneBox.MaxLength = 50
        Me.PhoneBox.Name = "PhoneBox"
        Me.PhoneBox.ReadOnly = True
        Me.PhoneBox.Size = New System.Drawing.Size(220, 21)
        Me.PhoneBox.TabIndex = 7
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Font = New System.Drawing.Font("Footlight MT Light", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityLabel.ForeColor = System.Drawing.Color.Black
        Me.CityLabel.Location = New System.Drawing.Point(514, 61)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(32, 13)
        Me.CityLabel.TabIndex = 286
        Me.CityLabel.Text = "HEAD"
        Me.CityLabel.Visible = False
        '
        'PostalLabel
        '
        Me.PostalLabel.AutoSize = True
        Me.PostalLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostalLabel.ForeColor = System.Drawing.Color.Black
        Me.PostalLabel.Location = New System.Drawing.Point(440, 61)
        Me.PostalLabel.Name = "PostalLabel"
        Me.PostalLabel.Size = New System.Drawing.Size(45, 13)
        Me.PostalLabel.TabIndex = 284
        Me.PostalLabel.Text = "D AGENT"
        Me.PostalLabel.Visible = False
        '
        'AmountTextBox
        '
        Me.AmountTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AmountTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(406, 53)
        Me.AmountTextBox.MaxLength = 250
        Me.AmountTextBox.Multiline = True
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.ReadOnly = True
        Me.AmountTextBox.Size = New System.Drawing.Size(220, 45)
        Me.AmountTextBox.TabIndex = 6
        Me.AmountTextBox.TabStop = False
        '
        'BalanceBox
        '
        Me.BalanceBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BalanceBox.BackColor = System.Drawing.Color.LightCyan
        Me.BalanceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BalanceBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceBox.Location = New System.Drawing.Point(981, 249)
        Me.BalanceBox.MaxLength = 12
        Me.BalanceBox.Name = "BalanceBox"
        Me.BalanceBox.Size = New System.Drawing.Size(90, 23)
        Me.BalanceBox.TabIndex = 18
        Me.BalanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CodeLabel2
        '
        Me.CodeLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodeLabel2.AutoSize = True
        Me.CodeLabel2.Font = New System.Drawing.Font("Footlight MT Light", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel2.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel2.Location = New System.Drawing.Point(905, 253)
        Me.CodeLabel2.Name = "CodeLabel2"
        Me.CodeLabel2.Size = New System.Drawing.Size(66, 14)
        Me.CodeLabel2.TabIndex = 157
        Me.CodeLabel2.Text = "DRIVER BB"
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(404, 12)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(132, 14)
        Me.ToLabel.TabIndex = 139
        Me.ToLabel.Text = "DESTINATION INFO"
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Footlight MT Light", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(453, 32)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(63, 13)
        Me.CodeLabel.TabIndex = 138
        Me.CodeLabel.Text = "MARK C&N"
        Me.CodeLabel.Visible = False
        '
        'CodeTextBox
        '
        Me.CodeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(406, 27)
        Me.CodeTextBox.MaxLength = 50
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.ReadOnly = True
        Me.CodeTextBox.Size = New System.Drawing.Size(220, 21)
        Me.CodeTextBox.TabIndex = 5
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.ForeColor = System.Drawing.Color.Black
        Me.FromLabel.Location = New System.Drawing.Point(3, 80)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(45, 14)
        Me.FromLabel.TabIndex = 135
        Me.FromLabel.Text = "SKB TO"
        '
        'DateFilterPicker
        '
        Me.DateFilterPicker.CustomFormat = "dd-MMM-yyyy"
        Me.DateFilterPicker.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DateFilterPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateFilterPicker.Location = New System.Drawing.Point(59, 102)
        Me.DateFilterPicker.Name = "DateFilterPicker"
        Me.DateFilterPicker.Size = New System.Drawing.Size(119, 21)
        Me.DateFilterPicker.TabIndex = 4
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Cornsilk
        Me.DetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DetailGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid.ContextMenuStrip = Me.GridContextMenu
        Me.DetailGrid.Location = New System.Drawing.Point(0, 0)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.ReadOnly = True
        Me.DetailGrid.RowHeadersWidth = 21
        Me.DetailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGrid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailGrid.Size = New System.Drawing.Size(1082, 177)
        Me.DetailGrid.TabIndex = 0
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintTransactionToolStripMenuItem, Me.CrystalReportToolStripMenuItem, Me.StimulsoftReportToolStripMenuItem, Me.FileMenuItem, Me.HelpMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(231, 136)
        '
        'PrintTransactionToolStripMenuItem
        '
        Me.PrintTransactionToolStripMenuItem.Name = "PrintTransactionToolStripMenuItem"
        Me.PrintTransactionToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.PrintTransactionToolStripMenuItem.Text = "Print Transaction"
        '
        'CrystalReportToolStripMenuItem
        '
        Me.CrystalReportToolStripMenuItem.Name = "CrystalReportToolStripMenuItem"
        Me.CrystalReportToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.CrystalReportToolStripMenuItem.Text = "Crystal Report"
        '
        'StimulsoftReportToolStripMenuItem
        '
        Me.StimulsoftReportToolStripMenuItem.Name = "StimulsoftReportToolStripMenuItem"
        Me.StimulsoftReportToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.StimulsoftReportToolStripMenuItem.Text = "Stimulsoft Report"
        '
        'NameLabel
        '
        Me.NameLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Maroon
        Me.NameLabel.Location = New System.Drawing.Point(1003, 489)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(45, 13)
        Me.NameLabel.TabIndex = 87
        Me.NameLabel.Text = "Budaya"
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PhoneTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PhoneTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneTextBox.Location = New System.Drawing.Point(202, 522)
        Me.PhoneTextBox.MaxLength = 20
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(85, 21)
        Me.PhoneTextBox.TabIndex = 9
        '
        'PhoneLabel
        '
        Me.PhoneLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Footlight MT Light", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.PhoneLabel.Location = New System.Drawing.Point(102, 506)
        Me.PhoneLabel.Name = "PhoneLabel"
        Me.PhoneLabel.Size = New System.Drawing.Size(44, 14)
        Me.PhoneLabel.TabIndex = 100
        Me.PhoneLabel.Text = "SKB DUE"
        '
        'BirthDateLabel
        '
        Me.BirthDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BirthDateLabel.AutoSize = True
        Me.BirthDateLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BirthDateLabel.ForeColor = System.Drawing.Color.Black
        Me.BirthDateLabel.Location = New System.Drawing.Point(3, 506)
        Me.BirthDateLabel.Name = "BirthDateLabel"
        Me.BirthDateLabel.Size = New System.Drawing.Size(59, 14)
        Me.BirthDateLabel.TabIndex = 99
        Me.BirthDateLabel.Text = "STUFFING"
        '
        'EndDatePicker
        '
        Me.EndDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EndDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me.EndDatePicker.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(104, 522)
        Me.EndDatePicker.Name = "EndDatePicker"
        Me.EndDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.EndDatePicker.TabIndex = 8
        '
        'StartDatePicker
        '
        Me.StartDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StartDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me.StartDatePicker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(6, 522)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.StartDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.StartDatePicker.TabIndex = 7
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Footlight MT Light", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.ForeColor = System.Drawing.Color.Black
        Me.ReferenceLabel.Location = New System.Drawing.Point(289, 506)
        Me.ReferenceLabel.Name = "ReferenceLabel"
        Me.ReferenceLabel.Size = New System.Drawing.Size(62, 14)
        Me.ReferenceLabel.TabIndex = 319
        Me.ReferenceLabel.Text = "SHIPPER"
        '
        'ReferenceCaptionLabel
        '
        Me.ReferenceCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ReferenceCaptionLabel.AutoSize = True
        Me.ReferenceCaptionLabel.Font = New System.Drawing.Font("Footlight MT Light", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.ReferenceCaptionLabel.Location = New System.Drawing.Point(199, 506)
        Me.ReferenceCaptionLabel.Name = "ReferenceCaptionLabel"
        Me.ReferenceCaptionLabel.Size = New System.Drawing.Size(45, 14)
        Me.ReferenceCaptionLabel.TabIndex = 320
        Me.ReferenceCaptionLabel.Text = "S/R/o"
        '
        'CustomerNameBox
        '
        Me.CustomerNameBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CustomerNameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CustomerNameBox.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerNameBox.Location = New System.Drawing.Point(292, 522)
        Me.CustomerNameBox.MaxLength = 20
        Me.CustomerNameBox.Name = "CustomerNameBox"
        Me.CustomerNameBox.Size = New System.Drawing.Size(85, 21)
        Me.CustomerNameBox.TabIndex = 10
        '
        'ContactBox
        '
        Me.ContactBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContactBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ContactBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactBox.Location = New System.Drawing.Point(637, 474)
        Me.ContactBox.MaxLength = 50
        Me.ContactBox.Name = "ContactBox"
        Me.ContactBox.Size = New System.Drawing.Size(100, 21)
        Me.ContactBox.TabIndex = 11
        Me.ContactBox.Visible = False
        '
        'SecondaryReferenceLabel
        '
        Me.SecondaryReferenceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SecondaryReferenceLabel.AutoSize = True
        Me.SecondaryReferenceLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryReferenceLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondaryReferenceLabel.Location = New System.Drawing.Point(563, 477)
        Me.SecondaryReferenceLabel.Name = "SecondaryReferenceLabel"
        Me.SecondaryReferenceLabel.Size = New System.Drawing.Size(63, 14)
        Me.SecondaryReferenceLabel.TabIndex = 322
        Me.SecondaryReferenceLabel.Text = "BLPABEAN"
        Me.SecondaryReferenceLabel.Visible = False
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.CountLabel.Location = New System.Drawing.Point(504, 48)
        Me.CountLabel.Name = "CountLabel"
        Me.CountLabel.Size = New System.Drawing.Size(30, 13)
        Me.CountLabel.TabIndex = 327
        Me.CountLabel.Text = "Head"
        Me.CountLabel.Visible = False
        '
        'BillOfLadingTextBox
        '
        Me.BillOfLadingTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BillOfLadingTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BillOfLadingTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BillOfLadingTextBox.Location = New System.Drawing.Point(450, 477)
        Me.BillOfLadingTextBox.MaxLength = 50
        Me.BillOfLadingTextBox.Name = "BillOfLadingTextBox"
        Me.BillOfLadingTextBox.Size = New System.Drawing.Size(100, 21)
        Me.BillOfLadingTextBox.TabIndex = 12
        Me.BillOfLadingTextBox.Visible = False
        '
        'KeywordLabel
        '
        Me.KeywordLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KeywordLabel.AutoSize = True
        Me.KeywordLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeywordLabel.ForeColor = System.Drawing.Color.Black
        Me.KeywordLabel.Location = New System.Drawing.Point(422, 480)
        Me.KeywordLabel.Name = "KeywordLabel"
        Me.KeywordLabel.Size = New System.Drawing.Size(24, 14)
        Me.KeywordLabel.TabIndex = 335
        Me.KeywordLabel.Text = "B/L"
        Me.KeywordLabel.Visible = False
        '
        'ConsigneeTextBox
        '
        Me.ConsigneeTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ConsigneeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ConsigneeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConsigneeTextBox.Location = New System.Drawing.Point(382, 522)
        Me.ConsigneeTextBox.MaxLength = 50
        Me.ConsigneeTextBox.Name = "ConsigneeTextBox"
        Me.ConsigneeTextBox.Size = New System.Drawing.Size(140, 21)
        Me.ConsigneeTextBox.TabIndex = 11
        '
        'KeywordFilterLabel
        '
        Me.KeywordFilterLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KeywordFilterLabel.AutoSize = True
        Me.KeywordFilterLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeywordFilterLabel.ForeColor = System.Drawing.Color.Black
        Me.KeywordFilterLabel.Location = New System.Drawing.Point(379, 506)
        Me.KeywordFilterLabel.Name = "KeywordFilterLabel"
        Me.KeywordFilterLabel.Size = New System.Drawing.Size(54, 14)
        Me.KeywordFilterLabel.TabIndex = 337
        Me.KeywordFilterLabel.Text = "CONSG"
        '
        'NoteBox
        '
        Me.NoteBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NoteBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NoteBox.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox.Location = New System.Drawing.Point(817, 522)
        Me.NoteBox.MaxLength = 50
        Me.NoteBox.Name = "NoteBox"
        Me.NoteBox.Size = New System.Drawing.Size(140, 21)
        Me.NoteBox.TabIndex = 14
        '
        'PathLabel
        '
        Me.PathLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Font = New System.Drawing.Font("Footlight MT Light", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PathLabel.ForeColor = System.Drawing.Color.Black
        Me.PathLabel.Location = New System.Drawing.Point(814, 506)
        Me.PathLabel.Name = "PathLabel"
        Me.PathLabel.Size = New System.Drawing.Size(63, 14)
        Me.PathLabel.TabIndex = 340
        Me.PathLabel.Text = "DESTINATION"
        '
        'GridPanel
        '
        Me.GridPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridPanel.Controls.Add(Me.CountLabel)
        Me.GridPanel.Controls.Add(Me.DetailGrid)
        Me.GridPanel.Location = New System.Drawing.Point(5, 289)
        Me.GridPanel.Name = "GridPanel"
        Me.GridPanel.Size = New System.Drawing.Size(1082, 177)
        Me.GridPanel.TabIndex = 341
        '
        'BrowseButton
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.BackColor = System.Drawing.SystemColors.Control
        Me.BrowseButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Image = ImageResources.save
        Me.BrowseButton.Location = New System.Drawing.Point(1008, 514)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(79, 29)
        Me.BrowseButton.TabIndex = 15
        Me.BrowseButton.Text = "Save"
        Me.BrowseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.BackColor = System.Drawing.SystemColors.Control
        Me.EditButton.Font = New System.Drawing.Font("Book Antiqua", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Image = ImageResources.deleteus
        Me.EditButton.Location = New System.Drawing.Point(271, 472)
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(74, 29)
        Me.EditButton.TabIndex = 5
        Me.EditButton.Text = "Delete"
        Me.EditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EditButton.UseVisualStyleBackColor = False
        '
        'ClearButton
        '
        Me.ClearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ClearButton.BackColor = System.Drawing.SystemColors.Control
        Me.ClearButton.Font = New System.Drawing.Font("Book Antiqua", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.Image = ImageResources.closeus
        Me.ClearButton.Location = New System.Drawing.Point(66, 472)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(57, 29)
        Me.ClearButton.TabIndex = 2
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ClearButton.UseVisualStyleBackColor = False
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Font = New System.Drawing.Font("Book Antiqua", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Image = ImageResources.modifyus
        Me.ExportButton.Location = New System.Drawing.Point(195, 472)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(72, 29)
        Me.ExportButton.TabIndex = 4
        Me.ExportButton.Text = "Update"
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrintButton.Font = New System.Drawing.Font("Book Antiqua", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Image = ImageResources.print
        Me.PrintButton.Location = New System.Drawing.Point(127, 472)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(64, 29)
        Me.PrintButton.TabIndex = 3
        Me.PrintButton.Text = "Print"
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'ListButton
        '
        Me.ListButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListButton.BackColor = System.Drawing.SystemColors.Control
        Me.ListButton.Font = New System.Drawing.Font("Bookman Old Style", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListButton.Image = ImageResources.list
        Me.ListButton.Location = New System.Drawing.Point(349, 472)
        Me.ListButton.Name = "ListButton"
        Me.ListButton.Size = New System.Drawing.Size(66, 29)
        Me.ListButton.TabIndex = 6
        Me.ListButton.Text = "List"
        Me.ListButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ListButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Bookman Old Style", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = ImageResources.add
        Me.AddButton.Location = New System.Drawing.Point(5, 472)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(57, 29)
        Me.AddButton.TabIndex = 0
        Me.AddButton.Text = "Add"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ExportMenuItem.Text = "TRANSACTION"
        '
        'ShipToBox
        '
        Me.ShipToBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShipToBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ShipToBox.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShipToBox.Location = New System.Drawing.Point(527, 522)
        Me.ShipToBox.MaxLength = 50
        Me.ShipToBox.Name = "ShipToBox"
        Me.ShipToBox.Size = New System.Drawing.Size(140, 21)
        Me.ShipToBox.TabIndex = 12
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SummaryLabel.AutoSize = True
        Me.SummaryLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryLabel.ForeColor = System.Drawing.Color.Black
        Me.SummaryLabel.Location = New System.Drawing.Point(524, 506)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(57, 14)
        Me.SummaryLabel.TabIndex = 343
        Me.SummaryLabel.Text = "INSPECTOR"
        '
        'CommentTextBox
        '
        Me.CommentTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommentTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CommentTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommentTextBox.Location = New System.Drawing.Point(672, 522)
        Me.CommentTextBox.MaxLength = 50
        Me.CommentTextBox.Name = "CommentTextBox"
        Me.CommentTextBox.Size = New System.Drawing.Size(140, 21)
        Me.CommentTextBox.TabIndex = 13
        '
        'CommentLabel
        '
        Me.CommentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommentLabel.AutoSize = True
        Me.CommentLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommentLabel.ForeColor = System.Drawing.Color.Black
        Me.CommentLabel.Location = New System.Drawing.Point(669, 506)
        Me.CommentLabel.Name = "CommentLabel"
        Me.CommentLabel.Size = New System.Drawing.Size(55, 14)
        Me.CommentLabel.TabIndex = 345
        Me.CommentLabel.Text = "TJ. INTAN"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.HelpMenuItem.Text = "Export Transaction to Excell"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Name = "FileMenuItem"
        Me.FileMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.FileMenuItem.Text = "Show Field Transaction"
        '
        'RecordEntryForm8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 548)
        Me.Controls.Add(Me.CommentTextBox)
        Me.Controls.Add(Me.CommentLabel)
        Me.Controls.Add(Me.ShipToBox)
        Me.Controls.Add(Me.SummaryLabel)
        Me.Controls.Add(Me.EditGroupBox)
        Me.Controls.Add(Me.GridPanel)
        Me.Controls.Add(Me.NoteBox)
        Me.Controls.Add(Me.PathLabel)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.ConsigneeTextBox)
        Me.Controls.Add(Me.KeywordFilterLabel)
        Me.Controls.Add(Me.BillOfLadingTextBox)
        Me.Controls.Add(Me.KeywordLabel)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ListButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.ContactBox)
        Me.Controls.Add(Me.SecondaryReferenceLabel)
        Me.Controls.Add(Me.CustomerNameBox)
        Me.Controls.Add(Me.ReferenceCaptionLabel)
        Me.Controls.Add(Me.ReferenceLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.PhoneTextBox)
        Me.Controls.Add(Me.PhoneLabel)
        Me.Controls.Add(Me.BirthDateLabel)
        Me.Controls.Add(Me.EndDatePicker)
        Me.Controls.Add(Me.StartDatePicker)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "RecordEntryForm8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Marketing Worksheet"
        Me.EditGroupBox.ResumeLayout(False)
        Me.EditGroupBox.PerformLayout()
        CType(Me.DetailGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.GridPanel.ResumeLayout(False)
        Me.GridPanel.PerformLayout()
        AddHandler Me.DateFilterPicker.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.CodeTextBox.KeyDown, AddressOf Me.OnFieldKeyDown
        AddHandler Me.CodeTextBox.DoubleClick, AddressOf Me.OnFieldEnter
        AddHandler Me.CodeTextBox.Enter, AddressOf Me.OnFieldLeave
        AddHandler Me.CodeTextBox.KeyPress, AddressOf Me.OnFieldKeyPress
        AddHandler Me.BalanceBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.DetailGrid.CellClick, AddressOf Me.OnGridCellClick
        AddHandler Me.DetailGrid.KeyUp, AddressOf Me.OnGridKeyDown
        AddHandler Me.DetailGrid.CellDoubleClick, AddressOf Me.OnGridCellEdit
        AddHandler Me.PhoneTextBox.TextChanged, AddressOf Me.OnFilterReset
        AddHandler Me.PhoneTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.EndDatePicker.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.EndDatePicker.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.StartDatePicker.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.StartDatePicker.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.AddressTextBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.AddressTextBox.Validating, AddressOf Me.OnComboValidating
        AddHandler Me.AddressTextBox.KeyDown, AddressOf Me.OnCodeKeyDown
        AddHandler Me.AddressTextBox.Enter, AddressOf Me.OnCodeEnter
        AddHandler Me.AddressTextBox.DoubleClick, AddressOf Me.OnCodeLeave
        AddHandler Me.AmountTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.CountryTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.PhoneBox.KeyDown, AddressOf Me.OnFieldKeyDown
        AddHandler Me.PhoneBox.DoubleClick, AddressOf Me.OnFieldEnter
        AddHandler Me.PhoneBox.Enter, AddressOf Me.OnFieldLeave
        AddHandler Me.PhoneBox.KeyPress, AddressOf Me.OnFieldKeyPress
        AddHandler Me.PhoneBox.Validating, AddressOf Me.OnBalanceValidating
        AddHandler Me.IdTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.AddressBox.KeyDown, AddressOf Me.OnFieldKeyDown
        AddHandler Me.AddressBox.DoubleClick, AddressOf Me.OnFieldEnter
        AddHandler Me.AddressBox.Enter, AddressOf Me.OnFieldLeave
        AddHandler Me.AddressBox.KeyPress, AddressOf Me.OnFieldKeyPress
        AddHandler Me.EmailBox.KeyDown, AddressOf Me.OnFieldKeyDown
        AddHandler Me.EmailBox.DoubleClick, AddressOf Me.OnFieldEnter
        AddHandler Me.EmailBox.Enter, AddressOf Me.OnFieldLeave
        AddHandler Me.EmailBox.KeyPress, AddressOf Me.OnFieldKeyPress
        AddHandler Me.AddressBox2.KeyDown, AddressOf Me.OnFieldKeyDown
        AddHandler Me.AddressBox2.DoubleClick, AddressOf Me.OnFieldEnter
        AddHandler Me.AddressBox2.Enter, AddressOf Me.OnFieldLeave
        AddHandler Me.AddressBox2.KeyPress, AddressOf Me.OnFieldKeyPress
        AddHandler Me.AddressBox2.Validating, AddressOf Me.OnCodeValidating
        AddHandler Me.NoteTextBox.KeyDown, AddressOf Me.OnFieldKeyDown
        AddHandler Me.NoteTextBox.DoubleClick, AddressOf Me.OnFieldEnter
        AddHandler Me.NoteTextBox.Enter, AddressOf Me.OnFieldLeave
        AddHandler Me.NoteTextBox.KeyPress, AddressOf Me.OnFieldKeyPress
        AddHandler Me.NoteTextBox.Validating, AddressOf Me.OnNoteValidating
        AddHandler Me.DiscountBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.CustomerNameBox.TextChanged, AddressOf Me.OnFilterReset
        AddHandler Me.CustomerNameBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.ContactBox.TextChanged, AddressOf Me.OnFilterReset
        AddHandler Me.ContactBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.EditButton.Click, AddressOf Me.OnResetClick
        AddHandler Me.ClearButton.Click, AddressOf Me.OnAddClick
        AddHandler Me.ExportButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.PrintButton.Click, AddressOf Me.OnSaveClick
        AddHandler Me.ListButton.Click, AddressOf Me.OnCloseClick
        AddHandler Me.AddButton.Click, AddressOf Me.OnEditClick
        AddHandler Me.BillOfLadingTextBox.TextChanged, AddressOf Me.OnFilterReset
        AddHandler Me.BillOfLadingTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.ConsigneeTextBox.TextChanged, AddressOf Me.OnFilterReset
        AddHandler Me.ConsigneeTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.BrowseButton.Click, AddressOf Me.OnSearchClear
        AddHandler Me.NoteBox.TextChanged, AddressOf Me.OnFilterReset
        AddHandler Me.NoteBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.PrintTransactionToolStripMenuItem.Click, AddressOf Me.OnPrintSummaryClick
        AddHandler Me.CrystalReportToolStripMenuItem.Click, AddressOf Me.OnPrintDetailClick
        AddHandler Me.StimulsoftReportToolStripMenuItem.Click, AddressOf Me.OnPrintTotalsClick
        AddHandler Me.CategoryCombo.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.CategoryCombo.Validating, AddressOf Me.OnComboValidated
        AddHandler Me.AccessCodeTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.DetailGrid2.CellDoubleClick, AddressOf Me.OnGridCellContentClick
        AddHandler Me.DetailGrid2.KeyPress, AddressOf Me.OnGridKeyPress
        AddHandler Me.DetailGrid2.KeyDown, AddressOf Me.HandleKeyDown
        AddHandler Me.DetailGrid2.CellEndEdit, AddressOf Me.HandleCellClick
        AddHandler Me.CategoryComboBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.CategoryComboBox.Enter, AddressOf Me.HandleFormLoad
        AddHandler Me.TypeComboBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.TypeComboBox.Enter, AddressOf Me.HandleFormLoad
        AddHandler Me.ShipToBox.TextChanged, AddressOf Me.OnFilterReset
        AddHandler Me.ShipToBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.CommentTextBox.TextChanged, AddressOf Me.OnFilterReset
        AddHandler Me.CommentTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.FileMenuItem.Click, AddressOf Me.OnPrintLedgerClick
        AddHandler Me.HelpMenuItem.Click, AddressOf Me.OnPrintTotalsClick
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

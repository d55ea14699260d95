Partial Class ReportForm11
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SearchGroup = New System.Windows.Forms.GroupBox()
        Me.RemarkLabel = New System.Windows.Forms.Label()
        Me._filterLabel8 = New System.Windows.Forms.Label()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me.ReferenceTextBox = New System.Windows.Forms.TextBox()
        Me.CategoryCombo = New System.Windows.Forms.ComboBox()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me._filterLabel7 = New System.Windows.Forms.Label()
        Me._applyButton = New System.Windows.Forms.Button()
        Me.ItemCombo = New System.Windows.Forms.ComboBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me._filterLabel2 = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.FilterBox = New System.Windows.Forms.ComboBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me._filterLabel9 = New System.Windows.Forms.Label()
        Me._filterLabel10 = New System.Windows.Forms.Label()
        Me.CaptionLabel = New System.Windows.Forms.Label()
        Me._filterLabel12 = New System.Windows.Forms.Label()
        Me.CustomerNameBox = New System.Windows.Forms.TextBox()
        Me._filterLabel13 = New System.Windows.Forms.Label()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.NumberBox = New System.Windows.Forms.TextBox()
        Me._filterLabel14 = New System.Windows.Forms.Label()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me._filterLabel15 = New System.Windows.Forms.Label()
        Me.QuantityBox = New System.Windows.Forms.TextBox()
        Me.NotesBox = New System.Windows.Forms.TextBox()
        Me._filterLabel16 = New System.Windows.Forms.Label()
        Me._filterLabel17 = New System.Windows.Forms.Label()
        Me._filterLabel18 = New System.Windows.Forms.Label()
        Me._filterLabel19 = New System.Windows.Forms.Label()
        Me.DocumentDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ModeCombo = New System.Windows.Forms.ComboBox()
        Me.KeyBox = New System.Windows.Forms.TextBox()
        Me._searchLabel = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me._totalLabel = New System.Windows.Forms.Label()
        Me.DetailTabs = New DevExpress.XtraTab.XtraTabControl()
        Me.SearchTab = New DevExpress.XtraTab.XtraTabPage()
        Me.PrimaryGrid = New DevExpress.XtraGrid.GridControl()
        Me.ItemsGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.HistoryTab = New DevExpress.XtraTab.XtraTabPage()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.DetailGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RecordGrid = New DevExpress.XtraGrid.GridControl()
        Me._summaryGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.StartDate = New DevExpress.XtraEditors.DateEdit()
        Me.EndDate = New DevExpress.XtraEditors.DateEdit()
        Me.UntilLabel = New System.Windows.Forms.Label()
        Me._toLabel = New System.Windows.Forms.Label()
        Me._goButton = New System.Windows.Forms.Button()
        Me._rangeLabel3 = New System.Windows.Forms.Label()
        Me.CodeBox2 = New System.Windows.Forms.TextBox()
        Me._rangeLabel2 = New System.Windows.Forms.Label()
        Me.FromBox = New System.Windows.Forms.TextBox()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me._dateLabel = New System.Windows.Forms.Label()
        Me.SearchGroup.SuspendLayout()
        CType(Me.DetailTabs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailTabs.SuspendLayout()
        Me.SearchTab.SuspendLayout()
        CType(Me.PrimaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HistoryTab.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._summaryGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SearchGroup
        '
        Me.SearchGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchGroup.Controls.Add(Me._dateLabel)
        Me.SearchGroup.Controls.Add(Me.DatePicker)
        Me.SearchGroup.Controls.Add(Me._rangeLabel2)
        Me.SearchGroup.Controls.Add(Me.FromBox)
        Me.SearchGroup.Controls.Add(Me._rangeLabel3)
        Me.SearchGroup.Controls.Add(Me.CodeBox2)
        Me.SearchGroup.Controls.Add(Me.RemarkLabel)
        Me.SearchGroup.Controls.Add(Me._filterLabel8)
        Me.SearchGroup.Controls.Add(Me._statusLabel)
        Me.SearchGroup.Controls.Add(Me.ReferenceTextBox)
        Me.SearchGroup.Controls.Add(Me.CategoryCombo)
        Me.SearchGroup.Controls.Add(Me.TotalLabel)
        Me.SearchGroup.Controls.Add(Me._filterLabel7)
        Me.SearchGroup.Controls.Add(Me._applyButton)
        Me.SearchGroup.Controls.Add(Me.ItemCombo)
        Me.SearchGroup.Controls.Add(Me.TitleLabel)
        Me.SearchGroup.Controls.Add(Me._filterLabel2)
        Me.SearchGroup.Controls.Add(Me.NoteLabel)
        Me.SearchGroup.Controls.Add(Me.FilterBox)
        Me.SearchGroup.Controls.Add(Me.NameLabel)
        Me.SearchGroup.Controls.Add(Me.ResultLabel)
        Me.SearchGroup.Controls.Add(Me.CountLabel)
        Me.SearchGroup.Controls.Add(Me.CodeBox)
        Me.SearchGroup.Controls.Add(Me._filterLabel9)
        Me.SearchGroup.Controls.Add(Me._filterLabel10)
        Me.SearchGroup.Controls.Add(Me.CaptionLabel)
        Me.SearchGroup.Controls.Add(Me._filterLabel12)
        Me.SearchGroup.Controls.Add(Me.CustomerNameBox)
        Me.SearchGroup.Controls.Add(Me._filterLabel13)
        Me.SearchGroup.Controls.Add(Me.AddressBox)
        Me.SearchGroup.Controls.Add(Me.NumberBox)
        Me.SearchGroup.Controls.Add(Me._filterLabel14)
        Me.SearchGroup.Controls.Add(Me.AmountTextBox)
        Me.SearchGroup.Controls.Add(Me._filterLabel15)
        Me.SearchGroup.Controls.Add(Me.QuantityBox)
        Me.SearchGroup.Controls.Add(Me.NotesBox)
        Me.SearchGroup.Controls.Add(Me._filterLabel16)
        Me.SearchGroup.Controls.Add(Me._filterLabel17)
        Me.SearchGroup.Controls.Add(Me._filterLabel18)
        Me.SearchGroup.Controls.Add(Me._filterLabel19)
        Me.SearchGroup.Controls.Add(Me.DocumentDatePicker)
        Me.SearchGroup.Controls.Add(Me.ModeCombo)
        Me.SearchGroup.Controls.Add(Me.KeyBox)
        Me.SearchGroup.Controls.Add(Me._searchLabel)
        Me.SearchGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchGroup.Location = New System.Drawing.Point(6, 3)
        Me.SearchGroup.Name = "GroupBox1"
        Me.SearchGroup.Size = New System.Drawing.Size(1133, 169)
        Me.SearchGroup.TabIndex = 1
        Me.SearchGroup.TabStop = False
        Me.SearchGroup.Text = "Delivery Order "
        '
        'RemarkLabel
        '
        Me.RemarkLabel.AutoSize = True
        Me.RemarkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarkLabel.ForeColor = System.Drawing.Color.Black
        Me.RemarkLabel.Location = New System.Drawing.Point(302, 96)
        Me.RemarkLabel.Name = "LblDPP"
        Me.RemarkLabel.Size = New System.Drawing.Size(107, 13)
        Me.RemarkLabel.TabIndex = 487
        Me.RemarkLabel.Text = "TextBox8"
        Me.RemarkLabel.Visible = False
        '
        '_filterLabel8
        '
        Me._filterLabel8.AutoSize = True
        Me._filterLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel8.ForeColor = System.Drawing.Color.Black
        Me._filterLabel8.Location = New System.Drawing.Point(6, 146)
        Me._filterLabel8.Name = "Label31"
        Me._filterLabel8.Size = New System.Drawing.Size(60, 13)
        Me._filterLabel8.TabIndex = 182
        Me._filterLabel8.Text = "No Faktur"
        '
        '_statusLabel
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Black
        Me._statusLabel.Location = New System.Drawing.Point(647, 96)
        Me._statusLabel.Name = "Label4"
        Me._statusLabel.Size = New System.Drawing.Size(50, 13)
        Me._statusLabel.TabIndex = 486
        Me._statusLabel.Text = "Telepon"
        '
        'ReferenceTextBox
        '
        Me.ReferenceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ReferenceTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceTextBox.Location = New System.Drawing.Point(92, 142)
        Me.ReferenceTextBox.MaxLength = 250
        Me.ReferenceTextBox.Name = "TextBox17"
        Me.ReferenceTextBox.Size = New System.Drawing.Size(356, 21)
        Me.ReferenceTextBox.TabIndex = 12
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.FormattingEnabled = True
        Me.CategoryCombo.Items.AddRange(New Object() {"CASH", "TEMPO"})
        Me.CategoryCombo.Location = New System.Drawing.Point(525, 142)
        Me.CategoryCombo.Name = "TxtTerm"
        Me.CategoryCombo.Size = New System.Drawing.Size(99, 21)
        Me.CategoryCombo.TabIndex = 13
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TotalLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalLabel.Location = New System.Drawing.Point(647, 117)
        Me.TotalLabel.Name = "LblNPWP"
        Me.TotalLabel.Size = New System.Drawing.Size(104, 13)
        Me.TotalLabel.TabIndex = 485
        Me.TotalLabel.Text = "LblNPWP"
        '
        '_filterLabel7
        '
        Me._filterLabel7.AutoSize = True
        Me._filterLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel7.ForeColor = System.Drawing.Color.Black
        Me._filterLabel7.Location = New System.Drawing.Point(454, 146)
        Me._filterLabel7.Name = "_filterLabel7"
        Me._filterLabel7.Size = New System.Drawing.Size(70, 13)
        Me._filterLabel7.TabIndex = 184
        Me._filterLabel7.Text = ""
        '
        '_applyButton
        '
        Me._applyButton.BackColor = System.Drawing.SystemColors.Control
        Me._applyButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._applyButton.Location = New System.Drawing.Point(691, 134)
        Me._applyButton.Name = "CMDIdle"
        Me._applyButton.Size = New System.Drawing.Size(99, 29)
        Me._applyButton.TabIndex = 8
        Me._applyButton.Text = "Batal Pencarian"
        Me._applyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._applyButton.UseVisualStyleBackColor = False
        '
        'ItemCombo
        '
        Me.ItemCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCombo.FormattingEnabled = True
        Me.ItemCombo.Location = New System.Drawing.Point(92, 42)
        Me.ItemCombo.Name = "CmbGudang"
        Me.ItemCombo.Size = New System.Drawing.Size(356, 21)
        Me.ItemCombo.TabIndex = 3
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Maroon
        Me.TitleLabel.Location = New System.Drawing.Point(525, 41)
        Me.TitleLabel.Name = "Label23"
        Me.TitleLabel.Size = New System.Drawing.Size(99, 22)
        Me.TitleLabel.TabIndex = 484
        Me.TitleLabel.Text = "LblCustID"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_filterLabel2
        '
        Me._filterLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._filterLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._filterLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel2.ForeColor = System.Drawing.Color.Maroon
        Me._filterLabel2.Location = New System.Drawing.Point(796, 16)
        Me._filterLabel2.Name = "LblSPK"
        Me._filterLabel2.Size = New System.Drawing.Size(89, 22)
        Me._filterLabel2.TabIndex = 483
        Me._filterLabel2.Text = "TextBox1"
        Me._filterLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NoteLabel
        '
        Me.NoteLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NoteLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Maroon
        Me.NoteLabel.Location = New System.Drawing.Point(525, 91)
        Me.NoteLabel.Name = "Label27"
        Me.NoteLabel.Size = New System.Drawing.Size(99, 22)
        Me.NoteLabel.TabIndex = 482
        Me.NoteLabel.Text = "TextBox19"
        Me.NoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FilterBox
        '
        Me.FilterBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterBox.FormattingEnabled = True
        Me.FilterBox.Location = New System.Drawing.Point(262, 17)
        Me.FilterBox.Name = "TxtCustomer"
        Me.FilterBox.Size = New System.Drawing.Size(186, 21)
        Me.FilterBox.TabIndex = 1
        Me.FilterBox.Visible = False
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Black
        Me.NameLabel.Location = New System.Drawing.Point(569, 71)
        Me.NameLabel.Name = "Label25"
        Me.NameLabel.Size = New System.Drawing.Size(28, 13)
        Me.NameLabel.TabIndex = 187
        Me.NameLabel.Text = "Time"
        Me.NameLabel.Visible = False
        '
        'ResultLabel
        '
        Me.ResultLabel.AutoSize = True
        Me.ResultLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultLabel.ForeColor = System.Drawing.Color.Black
        Me.ResultLabel.Location = New System.Drawing.Point(275, 71)
        Me.ResultLabel.Name = "TxtAlamat"
        Me.ResultLabel.Size = New System.Drawing.Size(87, 13)
        Me.ResultLabel.TabIndex = 87
        Me.ResultLabel.Text = "TextBox1"
        Me.ResultLabel.Visible = False
        '
        'CountLabel
        '
        Me.CountLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CountLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.ForeColor = System.Drawing.Color.Maroon
        Me.CountLabel.Location = New System.Drawing.Point(237, 117)
        Me.CountLabel.Name = "CmbCurr"
        Me.CountLabel.Size = New System.Drawing.Size(50, 21)
        Me.CountLabel.TabIndex = 185
        Me.CountLabel.Text = "Idr"
        Me.CountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CountLabel.Visible = False
        '
        'CodeBox
        '
        Me.CodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(710, 42)
        Me.CodeBox.MaxLength = 8
        Me.CodeBox.Name = "CmbSO"
        Me.CodeBox.Size = New System.Drawing.Size(80, 21)
        Me.CodeBox.TabIndex = 10
        Me.CodeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CodeBox.Visible = False
        '
        '_filterLabel9
        '
        Me._filterLabel9.AutoSize = True
        Me._filterLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel9.ForeColor = System.Drawing.Color.Black
        Me._filterLabel9.Location = New System.Drawing.Point(646, 46)
        Me._filterLabel9.Name = "_filterLabel9"
        Me._filterLabel9.Size = New System.Drawing.Size(62, 13)
        Me._filterLabel9.TabIndex = 176
        Me._filterLabel9.Text = ""
        Me._filterLabel9.Visible = False
        '
        '_filterLabel10
        '
        Me._filterLabel10.AutoSize = True
        Me._filterLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel10.ForeColor = System.Drawing.Color.Black
        Me._filterLabel10.Location = New System.Drawing.Point(632, 14)
        Me._filterLabel10.Name = "_filterLabel10"
        Me._filterLabel10.Size = New System.Drawing.Size(12, 104)
        Me._filterLabel10.TabIndex = 174
        Me._filterLabel10.Text = ""
        '
        'CaptionLabel
        '
        Me.CaptionLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CaptionLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CaptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel.ForeColor = System.Drawing.Color.Maroon
        Me.CaptionLabel.Location = New System.Drawing.Point(237, 92)
        Me.CaptionLabel.Name = "Label26"
        Me.CaptionLabel.Size = New System.Drawing.Size(50, 21)
        Me.CaptionLabel.TabIndex = 173
        Me.CaptionLabel.Text = "ALB"
        Me.CaptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CaptionLabel.Visible = False
        '
        '_filterLabel12
        '
        Me._filterLabel12.AutoSize = True
        Me._filterLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel12.ForeColor = System.Drawing.Color.Black
        Me._filterLabel12.Location = New System.Drawing.Point(6, 121)
        Me._filterLabel12.Name = "_filterLabel12"
        Me._filterLabel12.Size = New System.Drawing.Size(70, 13)
        Me._filterLabel12.TabIndex = 172
        Me._filterLabel12.Text = ""
        '
        'CustomerNameBox
        '
        Me.CustomerNameBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CustomerNameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerNameBox.Location = New System.Drawing.Point(92, 117)
        Me.CustomerNameBox.MaxLength = 100
        Me.CustomerNameBox.Name = "TxtNamaCust"
        Me.CustomerNameBox.ReadOnly = True
        Me.CustomerNameBox.Size = New System.Drawing.Size(356, 21)
        Me.CustomerNameBox.TabIndex = 7
        '
        '_filterLabel13
        '
        Me._filterLabel13.AutoSize = True
        Me._filterLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel13.ForeColor = System.Drawing.Color.Black
        Me._filterLabel13.Location = New System.Drawing.Point(6, 96)
        Me._filterLabel13.Name = "Label39"
        Me._filterLabel13.Size = New System.Drawing.Size(83, 13)
        Me._filterLabel13.TabIndex = 170
        Me._filterLabel13.Text = "Nama Customer"
        '
        'AddressBox
        '
        Me.AddressBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AddressBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(92, 92)
        Me.AddressBox.MaxLength = 100
        Me.AddressBox.Name = "TxtPPN"
        Me.AddressBox.ReadOnly = True
        Me.AddressBox.Size = New System.Drawing.Size(356, 21)
        Me.AddressBox.TabIndex = 6
        '
        'NumberBox
        '
        Me.NumberBox.BackColor = System.Drawing.Color.PaleGreen
        Me.NumberBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NumberBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberBox.Location = New System.Drawing.Point(710, 67)
        Me.NumberBox.MaxLength = 7
        Me.NumberBox.Name = "Label22"
        Me.NumberBox.ReadOnly = True
        Me.NumberBox.Size = New System.Drawing.Size(80, 21)
        Me.NumberBox.TabIndex = 11
        Me.NumberBox.TabStop = False
        Me.NumberBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_filterLabel14
        '
        Me._filterLabel14.AutoSize = True
        Me._filterLabel14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel14.ForeColor = System.Drawing.Color.Black
        Me._filterLabel14.Location = New System.Drawing.Point(647, 71)
        Me._filterLabel14.Name = "Label24"
        Me._filterLabel14.Size = New System.Drawing.Size(61, 13)
        Me._filterLabel14.TabIndex = 157
        Me._filterLabel14.Text = "PO Number"
        '
        'AmountTextBox
        '
        Me.AmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(710, 17)
        Me.AmountTextBox.MaxLength = 8
        Me.AmountTextBox.Name = "TxtDO"
        Me.AmountTextBox.Size = New System.Drawing.Size(80, 21)
        Me.AmountTextBox.TabIndex = 9
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_filterLabel15
        '
        Me._filterLabel15.AutoSize = True
        Me._filterLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel15.ForeColor = System.Drawing.Color.Black
        Me._filterLabel15.Location = New System.Drawing.Point(646, 21)
        Me._filterLabel15.Name = "_filterLabel15"
        Me._filterLabel15.Size = New System.Drawing.Size(51, 13)
        Me._filterLabel15.TabIndex = 154
        Me._filterLabel15.Text = ""
        '
        'QuantityBox
        '
        Me.QuantityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.QuantityBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityBox.Location = New System.Drawing.Point(267, 67)
        Me.QuantityBox.MaxLength = 8
        Me.QuantityBox.Name = "TxtNama"
        Me.QuantityBox.Size = New System.Drawing.Size(181, 21)
        Me.QuantityBox.TabIndex = 5
        Me.QuantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NotesBox
        '
        Me.NotesBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NotesBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesBox.Location = New System.Drawing.Point(525, 67)
        Me.NotesBox.MaxLength = 2
        Me.NotesBox.Name = "Label13"
        Me.NotesBox.Size = New System.Drawing.Size(38, 21)
        Me.NotesBox.TabIndex = 4
        Me.NotesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NotesBox.Visible = False
        '
        '_filterLabel16
        '
        Me._filterLabel16.AutoSize = True
        Me._filterLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel16.ForeColor = System.Drawing.Color.Black
        Me._filterLabel16.Location = New System.Drawing.Point(194, 71)
        Me._filterLabel16.Name = "TxtAlamatCust"
        Me._filterLabel16.Size = New System.Drawing.Size(74, 13)
        Me._filterLabel16.TabIndex = 151
        Me._filterLabel16.Text = "Alamat Cust"
        '
        '_filterLabel17
        '
        Me._filterLabel17.AutoSize = True
        Me._filterLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel17.ForeColor = System.Drawing.Color.Black
        Me._filterLabel17.Location = New System.Drawing.Point(454, 21)
        Me._filterLabel17.Name = "Label16"
        Me._filterLabel17.Size = New System.Drawing.Size(34, 13)
        Me._filterLabel17.TabIndex = 140
        Me._filterLabel17.Text = "Kode"
        '
        '_filterLabel18
        '
        Me._filterLabel18.AutoSize = True
        Me._filterLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel18.ForeColor = System.Drawing.Color.Black
        Me._filterLabel18.Location = New System.Drawing.Point(6, 46)
        Me._filterLabel18.Name = "TxtNo"
        Me._filterLabel18.Size = New System.Drawing.Size(48, 13)
        Me._filterLabel18.TabIndex = 139
        Me._filterLabel18.Text = "Gudang"
        '
        '_filterLabel19
        '
        Me._filterLabel19.AutoSize = True
        Me._filterLabel19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel19.ForeColor = System.Drawing.Color.Black
        Me._filterLabel19.Location = New System.Drawing.Point(6, 21)
        Me._filterLabel19.Name = "_filterLabel19"
        Me._filterLabel19.Size = New System.Drawing.Size(72, 13)
        Me._filterLabel19.TabIndex = 87
        Me._filterLabel19.Text = ""
        '
        'DocumentDatePicker
        '
        Me.DocumentDatePicker.CustomFormat = "yyyy-MM-dd"
        Me.DocumentDatePicker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DocumentDatePicker.Location = New System.Drawing.Point(525, 17)
        Me.DocumentDatePicker.Name = "TxtTglDO"
        Me.DocumentDatePicker.Size = New System.Drawing.Size(99, 21)
        Me.DocumentDatePicker.TabIndex = 2
        '
        'ModeCombo
        '
        Me.ModeCombo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeCombo.FormattingEnabled = True
        Me.ModeCombo.Items.AddRange(New Object() {"Aktif", "Non Aktif"})
        Me.ModeCombo.Location = New System.Drawing.Point(92, 17)
        Me.ModeCombo.Name = "TxtNoSO"
        Me.ModeCombo.Size = New System.Drawing.Size(161, 21)
        Me.ModeCombo.TabIndex = 0
        '
        'KeyBox
        '
        Me.KeyBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.KeyBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.KeyBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyBox.Location = New System.Drawing.Point(92, 67)
        Me.KeyBox.MaxLength = 20
        Me.KeyBox.Name = "TxtTOP"
        Me.KeyBox.ReadOnly = True
        Me.KeyBox.Size = New System.Drawing.Size(100, 21)
        Me.KeyBox.TabIndex = 4
        Me.KeyBox.TabStop = False
        Me.KeyBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_searchLabel
        '
        Me._searchLabel.AutoSize = True
        Me._searchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchLabel.ForeColor = System.Drawing.Color.Black
        Me._searchLabel.Location = New System.Drawing.Point(6, 71)
        Me._searchLabel.Name = "Label1"
        Me._searchLabel.Size = New System.Drawing.Size(56, 13)
        Me._searchLabel.TabIndex = 28
        Me._searchLabel.Text = "Tgl Jatuh"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(ImageResources.img_delete, System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(404, 624)
        Me.CloseButton.Name = "Label49"
        Me.CloseButton.Size = New System.Drawing.Size(72, 29)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = "&Batal"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Image = CType(ImageResources.img_add, System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(90, 624)
        Me.DeleteButton.Name = "LblDate"
        Me.DeleteButton.Size = New System.Drawing.Size(72, 29)
        Me.DeleteButton.TabIndex = 3
        Me.DeleteButton.Text = "&Baru"
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = CType(ImageResources.img_update, System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(324, 624)
        Me.RefreshButton.Name = "TxtSO"
        Me.RefreshButton.Size = New System.Drawing.Size(74, 29)
        Me.RefreshButton.TabIndex = 6
        Me.RefreshButton.Text = "&Ubah"
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrintButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Image = CType(ImageResources.btnSimpan, System.Drawing.Image)
        Me.PrintButton.Location = New System.Drawing.Point(246, 624)
        Me.PrintButton.Name = "Label5"
        Me.PrintButton.Size = New System.Drawing.Size(72, 29)
        Me.PrintButton.TabIndex = 5
        Me.PrintButton.Text = "&Simpan"
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = CType(ImageResources.btnDelete, System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(168, 624)
        Me.SaveButton.Name = "TxtJTempo"
        Me.SaveButton.Size = New System.Drawing.Size(72, 29)
        Me.SaveButton.TabIndex = 4
        Me.SaveButton.Text = "&Hapus"
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Image = CType(ImageResources.btnKeluar, System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(12, 624)
        Me.ExitButton.Name = "TxtCurr"
        Me.ExitButton.Size = New System.Drawing.Size(72, 29)
        Me.ExitButton.TabIndex = 0
        Me.ExitButton.Text = "&Keluar"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        '_totalLabel
        '
        Me._totalLabel.AutoSize = True
        Me._totalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalLabel.ForeColor = System.Drawing.Color.Black
        Me._totalLabel.Location = New System.Drawing.Point(486, 486)
        Me._totalLabel.Name = "Label38"
        Me._totalLabel.Size = New System.Drawing.Size(27, 13)
        Me._totalLabel.TabIndex = 194
        Me._totalLabel.Text = "Idle"
        Me._totalLabel.Visible = False
        '
        'DetailTabs
        '
        Me.DetailTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailTabs.Enabled = False
        Me.DetailTabs.Location = New System.Drawing.Point(6, 180)
        Me.DetailTabs.Name = "TabControl1"
        Me.DetailTabs.SelectedTabPage = Me.SearchTab
        Me.DetailTabs.Size = New System.Drawing.Size(1133, 218)
        Me.DetailTabs.TabIndex = 196
        Me.DetailTabs.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.SearchTab, Me.HistoryTab})
        '
        'SearchTab
        '
        Me.SearchTab.Controls.Add(Me.PrimaryGrid)
        Me.SearchTab.Name = "XtraTabPage1"
        Me.SearchTab.Size = New System.Drawing.Size(1127, 190)
        Me.SearchTab.Text = "Cari Delivery Order"
        '
        'PrimaryGrid
        '
        Me.PrimaryGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrimaryGrid.Location = New System.Drawing.Point(0, 0)
        Me.PrimaryGrid.LookAndFeel.SkinName = "Office 2007 Green"
        Me.PrimaryGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PrimaryGrid.MainView = Me.ItemsGridView
        Me.PrimaryGrid.Name = "GridControl1"
        Me.PrimaryGrid.Size = New System.Drawing.Size(1127, 190)
        Me.PrimaryGrid.TabIndex = 1
        Me.PrimaryGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ItemsGridView})
        '
        'ItemsGridView
        '
        Me.ItemsGridView.GridControl = Me.PrimaryGrid
        Me.ItemsGridView.Name = "GridView1"
        Me.ItemsGridView.OptionsView.ShowAutoFilterRow = True
        Me.ItemsGridView.OptionsView.ShowGroupPanel = False
        '
        'HistoryTab
        '
        Me.HistoryTab.Controls.Add(Me.MainGrid)
        Me.HistoryTab.Name = "XtraTabPage2"
        Me.HistoryTab.Size = New System.Drawing.Size(1127, 190)
        Me.HistoryTab.Text = "Daftar Harga"
        '
        'MainGrid
        '
        Me.MainGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.Location = New System.Drawing.Point(0, 0)
        Me.MainGrid.LookAndFeel.SkinName = "Office 2007 Black"
        Me.MainGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MainGrid.MainView = Me.DetailGridView
        Me.MainGrid.Name = "GridControl3"
        Me.MainGrid.Size = New System.Drawing.Size(967, 190)
        Me.MainGrid.TabIndex = 2
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailGridView})
        '
        'DetailGridView
        '
        Me.DetailGridView.GridControl = Me.MainGrid
        Me.DetailGridView.Name = "GridView3"
        Me.DetailGridView.OptionsView.ShowAutoFilterRow = True
        Me.DetailGridView.OptionsView.ShowGroupPanel = False
        '
        'RecordGrid
        '
        Me.RecordGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.RecordGrid.Location = New System.Drawing.Point(6, 399)
        Me.RecordGrid.LookAndFeel.SkinName = "Office 2007 Green"
        Me.RecordGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RecordGrid.MainView = Me._summaryGridView
        Me.RecordGrid.Name = "GridControl2"
        Me.RecordGrid.Size = New System.Drawing.Size(1133, 219)
        Me.RecordGrid.TabIndex = 197
        Me.RecordGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._summaryGridView})
        '
        '_summaryGridView
        '
        Me._summaryGridView.GridControl = Me.RecordGrid
        Me._summaryGridView.Name = "GridView2"
        Me._summaryGridView.OptionsBehavior.Editable = False
        Me._summaryGridView.OptionsBehavior.ReadOnly = True
        Me._summaryGridView.OptionsView.ShowAutoFilterRow = True
        Me._summaryGridView.OptionsView.ShowFooter = True
        Me._summaryGridView.OptionsView.ShowGroupPanel = False
        '
        'StartDate
        '
        Me.StartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StartDate.EditValue = New Date(2019, 8, 1, 13, 19, 0, 0)
        Me.StartDate.Location = New System.Drawing.Point(650, 629)
        Me.StartDate.Name = "TxtTanggal"
        Me.StartDate.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDate.Properties.Appearance.Options.UseFont = True
        Me.StartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StartDate.Properties.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.StartDate.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.StartDate.Properties.Mask.EditMask = "yyyy-MM-dd HH:mm"
        Me.StartDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.StartDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.StartDate.Size = New System.Drawing.Size(94, 22)
        Me.StartDate.TabIndex = 201
        '
        'EndDate
        '
        Me.EndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EndDate.EditValue = New Date(2019, 8, 1, 13, 19, 0, 0)
        Me.EndDate.Location = New System.Drawing.Point(524, 629)
        Me.EndDate.Name = "TxtTanggalLunas"
        Me.EndDate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDate.Properties.Appearance.Options.UseFont = True
        Me.EndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EndDate.Properties.LookAndFeel.SkinName = "Office 2007 Green"
        Me.EndDate.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EndDate.Properties.Mask.EditMask = "yyyy-MM-dd"
        Me.EndDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.EndDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.EndDate.Size = New System.Drawing.Size(94, 22)
        Me.EndDate.TabIndex = 200
        '
        'UntilLabel
        '
        Me.UntilLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UntilLabel.AutoSize = True
        Me.UntilLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UntilLabel.ForeColor = System.Drawing.Color.Black
        Me.UntilLabel.Location = New System.Drawing.Point(627, 634)
        Me.UntilLabel.Name = "btnCetakSO"
        Me.UntilLabel.Size = New System.Drawing.Size(20, 13)
        Me.UntilLabel.TabIndex = 199
        Me.UntilLabel.Text = "S/d"
        '
        '_toLabel
        '
        Me._toLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._toLabel.AutoSize = True
        Me._toLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toLabel.ForeColor = System.Drawing.Color.Black
        Me._toLabel.Location = New System.Drawing.Point(484, 634)
        Me._toLabel.Name = "Label53"
        Me._toLabel.Size = New System.Drawing.Size(36, 13)
        Me._toLabel.TabIndex = 198
        Me._toLabel.Text = "Tgl Dari"
        '
        '_goButton
        '
        Me._goButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._goButton.BackColor = System.Drawing.SystemColors.Control
        Me._goButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._goButton.Image = CType(ImageResources.btncetak, System.Drawing.Image)
        Me._goButton.Location = New System.Drawing.Point(1060, 624)
        Me._goButton.Name = "Label2"
        Me._goButton.Size = New System.Drawing.Size(79, 29)
        Me._goButton.TabIndex = 202
        Me._goButton.Text = "&Cetak DO"
        Me._goButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._goButton.UseVisualStyleBackColor = False
        '
        '_rangeLabel3
        '
        Me._rangeLabel3.AutoSize = True
        Me._rangeLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rangeLabel3.ForeColor = System.Drawing.Color.Black
        Me._rangeLabel3.Location = New System.Drawing.Point(818, 71)
        Me._rangeLabel3.Name = "Label3"
        Me._rangeLabel3.Size = New System.Drawing.Size(49, 13)
        Me._rangeLabel3.TabIndex = 489
        Me._rangeLabel3.Text = "No Police"
        '
        'CodeBox2
        '
        Me.CodeBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox2.Location = New System.Drawing.Point(891, 67)
        Me.CodeBox2.MaxLength = 10
        Me.CodeBox2.Name = "TxtPPNRp"
        Me.CodeBox2.Size = New System.Drawing.Size(157, 21)
        Me.CodeBox2.TabIndex = 488
        '
        '_rangeLabel2
        '
        Me._rangeLabel2.AutoSize = True
        Me._rangeLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rangeLabel2.ForeColor = System.Drawing.Color.Black
        Me._rangeLabel2.Location = New System.Drawing.Point(818, 96)
        Me._rangeLabel2.Name = "TxtCustID"
        Me._rangeLabel2.Size = New System.Drawing.Size(67, 13)
        Me._rangeLabel2.TabIndex = 491
        Me._rangeLabel2.Text = "No Container"
        '
        'FromBox
        '
        Me.FromBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FromBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromBox.Location = New System.Drawing.Point(891, 92)
        Me.FromBox.MaxLength = 50
        Me.FromBox.Name = "Label49"
        Me.FromBox.Size = New System.Drawing.Size(235, 21)
        Me.FromBox.TabIndex = 490
        '
        'DatePicker
        '
        Me.DatePicker.Checked = False
        Me.DatePicker.CustomFormat = "yyyy-MM-dd"
        Me.DatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(891, 117)
        Me.DatePicker.Name = "LblDate"
        Me.DatePicker.ShowCheckBox = True
        Me.DatePicker.Size = New System.Drawing.Size(157, 21)
        Me.DatePicker.TabIndex = 492
        '
        '_dateLabel
        '
        Me._dateLabel.AutoSize = True
        Me._dateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateLabel.ForeColor = System.Drawing.Color.Black
        Me._dateLabel.Location = New System.Drawing.Point(818, 120)
        Me._dateLabel.Name = "Label11"
        Me._dateLabel.Size = New System.Drawing.Size(33, 13)
        Me._dateLabel.TabIndex = 493
        Me._dateLabel.Text = "Hari"
        '
        'ReportForm11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 661)
        Me.Controls.Add(Me._goButton)
        Me.Controls.Add(Me.StartDate)
        Me.Controls.Add(Me.EndDate)
        Me.Controls.Add(Me.UntilLabel)
        Me.Controls.Add(Me._toLabel)
        Me.Controls.Add(Me._totalLabel)
        Me.Controls.Add(Me.RecordGrid)
        Me.Controls.Add(Me.DetailTabs)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.SearchGroup)
        Me.Name = "frmnotaDO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FORM DELIVERY ORDER"
        Me.SearchGroup.ResumeLayout(False)
        Me.SearchGroup.PerformLayout()
        CType(Me.DetailTabs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailTabs.ResumeLayout(False)
        Me.SearchTab.ResumeLayout(False)
        CType(Me.PrimaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HistoryTab.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._summaryGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

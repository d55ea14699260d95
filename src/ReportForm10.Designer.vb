Partial Public Class ReportForm10
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Me.ResultGrid = CreateDataGridView()
        Me._resultsIdColumn = CreateTextColumn()
        Me.DetailGrid = CreateDataGridView()
        Me._resultsNameColumn = CreateTextColumn()
        Me.OptionsPanel = CreatePanel()
        Me.ResultGrid2 = CreateDataGridView()
        Me._archiveSelectColumn = CreateCheckColumn()
        Me._archiveCodeColumn = CreateTextColumn()
        Me._archiveTitleColumn = CreateTextColumn()
        Me._archiveFlagColumn = CreateCheckColumn()
        Me._archiveDateColumn = CreateTextColumn()
        Me._archiveOwnerColumn = CreateTextColumn()
        Me.SelectAllCheck = CreateCheckBox()
        Me._searchButton = CreateButton()
        Me._statusLabel = CreateLabel()
        Me.FilterCombo = CreateComboBox()
        Me.SearchBox = CreateTextBox()
        Me._searchLabel = CreateLabel()
        Me._fromLabel = CreateLabel()
        Me._toLabel = CreateLabel()
        Me.StartDatePicker = CreateDatePicker()
        Me.EndDatePicker = CreateDatePicker()
        Me._typeLabel = CreateLabel()
        Me.FilterCombo2 = CreateComboBox()
        Me._exportButton = CreateButton()
        Me._clearButton = CreateButton()
        Me._summaryGrid = CreateDataGridView()
        Me._summaryColumn1 = CreateTextColumn()
        Me._summaryColumn2 = CreateTextColumn()
        Me._summaryColumn3 = CreateTextColumn()
        Me._summaryColumn4 = CreateTextColumn()
        Me._summaryColumn5 = CreateTextColumn()
        Me._summaryColumn6 = CreateTextColumn()
        Me._summaryColumn7 = CreateTextColumn()
        Me._summaryColumn8 = CreateTextColumn()
        Me._summaryColumn9 = CreateTextColumn()
        Me._summaryColumn10 = CreateTextColumn()
        Me._summaryColumn11 = CreateTextColumn()
        Me._summaryColumn12 = CreateTextColumn()
        Me._summaryColumn13 = CreateTextColumn()
        Me._summaryColumn14 = CreateTextColumn()
        Me._summaryColumn15 = CreateTextColumn()
        Me._summaryColumn16 = CreateTextColumn()
        Me._summaryColumn17 = CreateTextColumn()
        Me._summaryColumn18 = CreateTextColumn()
        Me._summaryColumn19 = CreateTextColumn()
        Me._summaryColumn20 = CreateTextColumn()
        Me._summaryColumn21 = CreateTextColumn()
        Me._summaryColumn22 = CreateTextColumn()
        Me._summaryColumn23 = CreateTextColumn()
        Me._summaryColumn24 = CreateTextColumn()
        Me.ValueLabel = CreateLabel()
        Me._optionCombo = CreateComboBox()
        Me.FirstTextBox = CreateTextBox()
        Me.FirstLabel = CreateLabel()
        Me.SecondTextBox = CreateTextBox()
        Me.SecondLabel = CreateLabel()
        BeginInitialize(Me.ResultGrid)
        BeginInitialize(Me.DetailGrid)
        SuspendControlLayout(Me.OptionsPanel)
        BeginInitialize(Me.ResultGrid2)
        BeginInitialize(Me._summaryGrid)
        SuspendParentLayout(Me)
        '
        'grdTuyen
        '
        SetAllowUserToAddRows(Me.ResultGrid, False)
        SetAllowUserToDeleteRows(Me.ResultGrid, False)
        SetAllowUserToResizeRows(Me.ResultGrid, False)
        SetCellBackColor(DataGridViewCellStyle1, System.Drawing.Color.Cornsilk)
        SetAlternatingRowsStyle(Me.ResultGrid, DataGridViewCellStyle1)
        SetCellAlignment(DataGridViewCellStyle2, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter)
        SetCellBackColor(DataGridViewCellStyle2, GetControlColor())
        SetCellFont(DataGridViewCellStyle2, CreateFont("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        SetCellForeColor(DataGridViewCellStyle2, GetWindowTextColor())
        SetSelectionBackColor(DataGridViewCellStyle2, GetHighlightColor())
        SetSelectionForeColor(DataGridViewCellStyle2, GetHighlightTextColor())
        SetCellWrapMode(DataGridViewCellStyle2, System.Windows.Forms.DataGridViewTriState.[True])
        SetColumnHeadersStyle(Me.ResultGrid, DataGridViewCellStyle2)
        SetColumnHeadersHeightMode(Me.ResultGrid, System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize)
        AddColumns(GetGridColumns(Me.ResultGrid), New System.Windows.Forms.DataGridViewColumn() {Me._resultsIdColumn})
        Me.ResultGrid.Location = New System.Drawing.Point(6, 8)
        Me.ResultGrid.MultiSelect = False
        Me.ResultGrid.Name = "grdTuyen"
        Me.ResultGrid.ReadOnly = True
        Me.ResultGrid.RowHeadersWidth = 21
        Me.ResultGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultGrid.Size = New System.Drawing.Size(223, 380)
        Me.ResultGrid.TabIndex = 0
        '
        'colTuyen
        '
        Me._resultsIdColumn.HeaderText = "Tên Tuyến"
        Me._resultsIdColumn.Name = "colTuyen"
        Me._resultsIdColumn.ReadOnly = True
        Me._resultsIdColumn.Width = 200
        '
        'grdNhaCC
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me.DetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._resultsNameColumn})
        Me.DetailGrid.Location = New System.Drawing.Point(237, 8)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "grdNhaCC"
        Me.DetailGrid.ReadOnly = True
        Me.DetailGrid.RowHeadersWidth = 21
        Me.DetailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGrid.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailGrid.Size = New System.Drawing.Size(223, 380)
        Me.DetailGrid.TabIndex = 1
        '
        'colNhaCC
        '
        Me._resultsNameColumn.HeaderText = "Nhà Cung Cấp"
        Me._resultsNameColumn.Name = "colNhaCC"
        Me._resultsNameColumn.ReadOnly = True
        Me._resultsNameColumn.Width = 200
        '
        'grbThongTin
        '
        Me.OptionsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OptionsPanel.Controls.Add(Me.ResultGrid2)
        Me.OptionsPanel.Controls.Add(Me.SelectAllCheck)
        Me.OptionsPanel.Controls.Add(Me._searchButton)
        Me.OptionsPanel.Controls.Add(Me._statusLabel)
        Me.OptionsPanel.Controls.Add(Me.FilterCombo)
        Me.OptionsPanel.Controls.Add(Me.SearchBox)
        Me.OptionsPanel.Controls.Add(Me._searchLabel)
        Me.OptionsPanel.Location = New System.Drawing.Point(468, 8)
        Me.OptionsPanel.Name = "grbThongTin"
        Me.OptionsPanel.Size = New System.Drawing.Size(431, 380)
        Me.OptionsPanel.TabIndex = 2
        '
        'grdDetailtt
        '
        Me.ResultGrid2.AllowUserToAddRows = False
        Me.ResultGrid2.AllowUserToDeleteRows = False
        Me.ResultGrid2.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Cornsilk
        Me.ResultGrid2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultGrid2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.ResultGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultGrid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._archiveSelectColumn, Me._archiveCodeColumn, Me._archiveTitleColumn, Me._archiveFlagColumn, Me._archiveDateColumn, Me._archiveOwnerColumn})
        Me.ResultGrid2.Location = New System.Drawing.Point(11, 63)
        Me.ResultGrid2.MultiSelect = False
        Me.ResultGrid2.Name = "grdDetailtt"
        Me.ResultGrid2.ReadOnly = True
        Me.ResultGrid2.RowHeadersWidth = 21
        Me.ResultGrid2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultGrid2.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.ResultGrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultGrid2.Size = New System.Drawing.Size(407, 304)
        Me.ResultGrid2.TabIndex = 4
        Me.ResultGrid2.TabStop = False
        '
        'colLoaiHang
        '
        Me._archiveSelectColumn.HeaderText = "Đối tượng áp dụng"
        Me._archiveSelectColumn.Name = "colLoaiHang"
        Me._archiveSelectColumn.ReadOnly = True
        Me._archiveSelectColumn.Width = 35
        '
        'colGiaCuoc
        '
        Me._archiveCodeColumn.HeaderText = "Giá Cước"
        Me._archiveCodeColumn.Name = "colGiaCuoc"
        Me._archiveCodeColumn.ReadOnly = True
        Me._archiveCodeColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me._archiveCodeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._archiveCodeColumn.Width = 50
        '
        'colLoaiCuoc
        '
        Me._archiveTitleColumn.HeaderText = "Loại Cước"
        Me._archiveTitleColumn.Name = "colLoaiCuoc"
        Me._archiveTitleColumn.ReadOnly = True
        Me._archiveTitleColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me._archiveTitleColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._archiveTitleColumn.Width = 230
        '
        'colTuNgay
        '
        Me._archiveFlagColumn.HeaderText = "Từ Ngày"
        Me._archiveFlagColumn.Name = "colTuNgay"
        Me._archiveFlagColumn.ReadOnly = True
        Me._archiveFlagColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me._archiveFlagColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me._archiveFlagColumn.Visible = False
        Me._archiveFlagColumn.Width = 40
        '
        'layHieuLuc
        '
        Me._archiveDateColumn.HeaderText = "HIỆU LỰC"
        Me._archiveDateColumn.Name = "layHieuLuc"
        Me._archiveDateColumn.ReadOnly = True
        Me._archiveDateColumn.Visible = False
        '
        'collayType
        '
        Me._archiveOwnerColumn.HeaderText = "LAYTYPE"
        Me._archiveOwnerColumn.Name = "collayType"
        Me._archiveOwnerColumn.ReadOnly = True
        Me._archiveOwnerColumn.Visible = False
        '
        'btnCloseF
        '
        Me.SelectAllCheck.AutoSize = True
        Me.SelectAllCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectAllCheck.Location = New System.Drawing.Point(378, 36)
        Me.SelectAllCheck.Name = "btnCloseF"
        Me.SelectAllCheck.Size = New System.Drawing.Size(40, 17)
        Me.SelectAllCheck.TabIndex = 3
        Me.SelectAllCheck.TabStop = False
        Me.SelectAllCheck.Text = "CLOSE"
        Me.SelectAllCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SelectAllCheck.UseVisualStyleBackColor = True
        '
        'chbNgung
        '
        Me._searchButton.BackColor = System.Drawing.SystemColors.Control
        Me._searchButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchButton.Image = ImageResources.bzlj
        Me._searchButton.Location = New System.Drawing.Point(292, 27)
        Me._searchButton.Name = "chbNgung"
        Me._searchButton.Size = New System.Drawing.Size(79, 29)
        Me._searchButton.TabIndex = 2
        Me._searchButton.Text = "Ngừng"
        Me._searchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._searchButton.UseVisualStyleBackColor = False
        '
        'lblTenTuyen
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Black
        Me._statusLabel.Location = New System.Drawing.Point(8, 11)
        Me._statusLabel.Name = "lblTenTuyen"
        Me._statusLabel.Size = New System.Drawing.Size(79, 13)
        Me._statusLabel.TabIndex = 55
        Me._statusLabel.Text = "KCD Tên Tuyến"
        '
        'cboTenTuyen
        '
        Me.FilterCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCombo.FormattingEnabled = True
        Me.FilterCombo.Location = New System.Drawing.Point(94, 8)
        Me.FilterCombo.Name = "cboTenTuyen"
        Me.FilterCombo.Size = New System.Drawing.Size(190, 21)
        Me.FilterCombo.TabIndex = 0
        '
        'txtTenTuyen
        '
        Me.SearchBox.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchBox.Location = New System.Drawing.Point(94, 35)
        Me.SearchBox.MaxLength = 50
        Me.SearchBox.Name = "txtTenTuyen"
        Me.SearchBox.Size = New System.Drawing.Size(190, 21)
        Me.SearchBox.TabIndex = 1
        '
        'lblLayGhi
        '
        Me._searchLabel.AutoSize = True
        Me._searchLabel.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchLabel.ForeColor = System.Drawing.Color.Black
        Me._searchLabel.Location = New System.Drawing.Point(8, 38)
        Me._searchLabel.Name = "lblLayGhi"
        Me._searchLabel.Size = New System.Drawing.Size(83, 13)
        Me._searchLabel.TabIndex = 54
        Me._searchLabel.Text = "Tên Thùng Hàng"
        '
        'lblChiPhiKhac
        '
        Me._fromLabel.AutoSize = True
        Me._fromLabel.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromLabel.ForeColor = System.Drawing.Color.Black
        Me._fromLabel.Location = New System.Drawing.Point(3, 436)
        Me._fromLabel.Name = "lblChiPhiKhac"
        Me._fromLabel.Size = New System.Drawing.Size(21, 13)
        Me._fromLabel.TabIndex = 105
        Me._fromLabel.Text = "TGO"
        '
        'lblKhoiLuong
        '
        Me._toLabel.AutoSize = True
        Me._toLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toLabel.ForeColor = System.Drawing.Color.Black
        Me._toLabel.Location = New System.Drawing.Point(3, 409)
        Me._toLabel.Name = "lblKhoiLuong"
        Me._toLabel.Size = New System.Drawing.Size(36, 13)
        Me._toLabel.TabIndex = 104
        Me._toLabel.Text = "TGBĐ"
        '
        'DateTime
        '
        Me.StartDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.StartDatePicker.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(42, 432)
        Me.StartDatePicker.Name = "DateTime"
        Me.StartDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.StartDatePicker.TabIndex = 4
        '
        'lblMaServices
        '
        Me.EndDatePicker.CustomFormat = "HH:mm:ss"
        Me.EndDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(42, 405)
        Me.EndDatePicker.Name = "lblMaServices"
        Me.EndDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.EndDatePicker.TabIndex = 3
        '
        'lblLayHieuLuc
        '
        Me._typeLabel.AutoSize = True
        Me._typeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeLabel.ForeColor = System.Drawing.Color.Black
        Me._typeLabel.Location = New System.Drawing.Point(152, 409)
        Me._typeLabel.Name = "lblLayHieuLuc"
        Me._typeLabel.Size = New System.Drawing.Size(58, 13)
        Me._typeLabel.TabIndex = 137
        Me._typeLabel.Text = "Loại Cước"
        '
        'cboMaLoaiObj
        '
        Me.FilterCombo2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCombo2.FormattingEnabled = True
        Me.FilterCombo2.Items.AddRange(New Object() {"Kiện", "Hỏa tốc", "T.10 Giờ", "Giá thỏa thuận"})
        Me.FilterCombo2.Location = New System.Drawing.Point(213, 406)
        Me.FilterCombo2.Name = "cboMaLoaiObj"
        Me.FilterCombo2.Size = New System.Drawing.Size(93, 21)
        Me.FilterCombo2.TabIndex = 5
        '
        'chbNgungHieuLuc
        '
        Me._exportButton.BackColor = System.Drawing.SystemColors.Control
        Me._exportButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._exportButton.Image = ImageResources.bzmb
        Me._exportButton.Location = New System.Drawing.Point(388, 463)
        Me._exportButton.Name = "chbNgungHieuLuc"
        Me._exportButton.Size = New System.Drawing.Size(72, 29)
        Me._exportButton.TabIndex = 10
        Me._exportButton.Text = "Xử Lí"
        Me._exportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._exportButton.UseVisualStyleBackColor = False
        '
        'chbCapNhat
        '
        Me._clearButton.BackColor = System.Drawing.SystemColors.Control
        Me._clearButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._clearButton.Image = ImageResources.bznp
        Me._clearButton.Location = New System.Drawing.Point(310, 463)
        Me._clearButton.Name = "chbCapNhat"
        Me._clearButton.Size = New System.Drawing.Size(72, 29)
        Me._clearButton.TabIndex = 9
        Me._clearButton.Text = "Sửa"
        Me._clearButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._clearButton.UseVisualStyleBackColor = False
        '
        'grdDetail
        '
        Me._summaryGrid.AllowUserToAddRows = False
        Me._summaryGrid.AllowUserToDeleteRows = False
        Me._summaryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Cornsilk
        Me._summaryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me._summaryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me._summaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._summaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._summaryColumn1, Me._summaryColumn2, Me._summaryColumn3, Me._summaryColumn4, Me._summaryColumn5, Me._summaryColumn6, Me._summaryColumn7, Me._summaryColumn8, Me._summaryColumn9, Me._summaryColumn10, Me._summaryColumn11, Me._summaryColumn12, Me._summaryColumn13, Me._summaryColumn14, Me._summaryColumn15, Me._summaryColumn16, Me._summaryColumn17, Me._summaryColumn18, Me._summaryColumn19, Me._summaryColumn20, Me._summaryColumn21, Me._summaryColumn22, Me._summaryColumn23, Me._summaryColumn24})
        Me._summaryGrid.Location = New System.Drawing.Point(712, 400)
        Me._summaryGrid.Name = "grdDetail"
        Me._summaryGrid.ReadOnly = True
        Me._summaryGrid.RowHeadersWidth = 21
        Me._summaryGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._summaryGrid.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me._summaryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me._summaryGrid.Size = New System.Drawing.Size(182, 57)
        Me._summaryGrid.TabIndex = 9
        Me._summaryGrid.Visible = False
        '
        'colLoaiNhaCC
        '
        Me._summaryColumn1.HeaderText = "Loại Cước Stamp"
        Me._summaryColumn1.Name = "colLoaiNhaCC"
        Me._summaryColumn1.ReadOnly = True
        Me._summaryColumn1.Visible = False
        '
        'colGiaBom
        '
        Me._summaryColumn2.HeaderText = "Giá Bom Thực Tế"
        Me._summaryColumn2.Name = "colGiaBom"
        Me._summaryColumn2.ReadOnly = True
        Me._summaryColumn2.Visible = False
        '
        'colLoaiCuocNCC
        '
        Me._summaryColumn3.HeaderText = "Loại Cước"
        Me._summaryColumn3.Name = "colLoaiCuocNCC"
        Me._summaryColumn3.ReadOnly = True
        Me._summaryColumn3.Visible = False
        Me._summaryColumn3.Width = 80
        '
        'colDen
        '
        Me._summaryColumn4.HeaderText = "Giá Bom Thực Tế"
        Me._summaryColumn4.Name = "colDen"
        Me._summaryColumn4.ReadOnly = True
        Me._summaryColumn4.Visible = False
        '
        'colTu
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._summaryColumn5.DefaultCellStyle = DataGridViewCellStyle13
        Me._summaryColumn5.HeaderText = "Giá Cước"
        Me._summaryColumn5.Name = "colTu"
        Me._summaryColumn5.ReadOnly = True
        Me._summaryColumn5.Width = 80
        '
        'collTU
        '
        Me._summaryColumn6.HeaderText = "Tuyến nhận"
        Me._summaryColumn6.Name = "collTU"
        Me._summaryColumn6.ReadOnly = True
        Me._summaryColumn6.Visible = False
        '
        'collKM
        '
        Me._summaryColumn7.HeaderText = "loại Cước NCC"
        Me._summaryColumn7.Name = "collKM"
        Me._summaryColumn7.ReadOnly = True
        '
        'collDEN
        '
        Me._summaryColumn8.HeaderText = "Tuyến giao"
        Me._summaryColumn8.Name = "collDEN"
        Me._summaryColumn8.ReadOnly = True
        Me._summaryColumn8.Visible = False
        Me._summaryColumn8.Width = 70
        '
        'collTieuThuc
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._summaryColumn9.DefaultCellStyle = DataGridViewCellStyle14
        Me._summaryColumn9.HeaderText = "Mức cước tối thiểu"
        Me._summaryColumn9.Name = "collTieuThuc"
        Me._summaryColumn9.ReadOnly = True
        Me._summaryColumn9.Width = 70
        '
        'coHeSoQuyDoi_Nhamle
        '
        Me._summaryColumn10.HeaderText = "Cước tính theo (Biệt thự lớn =3 bé =1, thực)"
        Me._summaryColumn10.Name = "coHeSoQuyDoi_Nhamle"
        Me._summaryColumn10.ReadOnly = True
        Me._summaryColumn10.Visible = False
        '
        'col_HesoQuydoi
        '
        Me._summaryColumn11.HeaderText = "PTTT (10% hoặc 15%)"
        Me._summaryColumn11.Name = "col_HesoQuydoi"
        Me._summaryColumn11.ReadOnly = True
        Me._summaryColumn11.Visible = False
        '
        'col_PhuThuDon
        '
        Me._summaryColumn12.HeaderText = "Giao Hàng Tận Nơi"
        Me._summaryColumn12.Name = "col_PhuThuDon"
        Me._summaryColumn12.ReadOnly = True
        Me._summaryColumn12.Visible = False
        Me._summaryColumn12.Width = 200
        '
        'col_PhuThuNhan
        '
        Me._summaryColumn13.HeaderText = "col_PhuThuNhan"
        Me._summaryColumn13.Name = "col_PhuThuNhan"
        Me._summaryColumn13.ReadOnly = True
        Me._summaryColumn13.Visible = False
        '
        'collBEN_GIAOMIENCUOCNHAMLE
        '
        Me._summaryColumn14.HeaderText = "Lấy Hàng Cách Hạ Vàng (Cước Nhẹ Lẽ)"
        Me._summaryColumn14.Name = "collBEN_GIAOMIENCUOCNHAMLE"
        Me._summaryColumn14.ReadOnly = True
        Me._summaryColumn14.Visible = False
        Me._summaryColumn14.Width = 200
        '
        'colPhuThuOm
        '
        Me._summaryColumn15.HeaderText = "Phụ thu ôm xe"
        Me._summaryColumn15.Name = "colPhuThuOm"
        Me._summaryColumn15.ReadOnly = True
        Me._summaryColumn15.Width = 200
        '
        'colFromTinhKhacNgFCPT
        '
        Me._summaryColumn16.HeaderText = "1 chuyển 1 cho 1 kiện"
        Me._summaryColumn16.Name = "colFromTinhKhacNgFCPT"
        Me._summaryColumn16.ReadOnly = True
        Me._summaryColumn16.Visible = False
        '
        'colToTinhKHacngayFCPT
        '
        Me._summaryColumn17.HeaderText = "Ngày phụ thu cách TP"
        Me._summaryColumn17.Name = "colToTinhKHacngayFCPT"
        Me._summaryColumn17.ReadOnly = True
        Me._summaryColumn17.Visible = False
        '
        'colPhuThuTraCham
        '
        Me._summaryColumn18.HeaderText = "Lấy Txe 1 chiều hai lần"
        Me._summaryColumn18.Name = "colPhuThuTraCham"
        Me._summaryColumn18.ReadOnly = True
        '
        'colVuotKhoiLuong2Kg
        '
        Me._summaryColumn19.HeaderText = "colVuotKhoiLuong2Kg"
        Me._summaryColumn19.Name = "colVuotKhoiLuong2Kg"
        Me._summaryColumn19.ReadOnly = True
        '
        'colCCKLThuNgoaiTinh
        '
        Me._summaryColumn20.HeaderText = "MỨC GIĂM CƯỚC ƯU TIÊN"
        Me._summaryColumn20.Name = "colCCKLThuNgoaiTinh"
        Me._summaryColumn20.ReadOnly = True
        '
        'colCCKLThuNoiTinh
        '
        Me._summaryColumn21.HeaderText = "SỐ KM: ƯU TIÊN"
        Me._summaryColumn21.Name = "colCCKLThuNoiTinh"
        Me._summaryColumn21.ReadOnly = True
        '
        'colPhuThuLayHangTai1Huyen
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._summaryColumn22.DefaultCellStyle = DataGridViewCellStyle15
        Me._summaryColumn22.HeaderText = "Từ Ngày"
        Me._summaryColumn22.Name = "colPhuThuLayHangTai1Huyen"
        Me._summaryColumn22.ReadOnly = True
        '
        'colPhuThuTaiHuyen
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._summaryColumn23.DefaultCellStyle = DataGridViewCellStyle16
        Me._summaryColumn23.HeaderText = "đến"
        Me._summaryColumn23.Name = "colPhuThuTaiHuyen"
        Me._summaryColumn23.ReadOnly = True
        '
        'collMucCuocToiThieu
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._summaryColumn24.DefaultCellStyle = DataGridViewCellStyle17
        Me._summaryColumn24.HeaderText = "Ngày tạo"
        Me._summaryColumn24.Name = "collMucCuocToiThieu"
        Me._summaryColumn24.ReadOnly = True
        Me._summaryColumn24.Width = 120
        '
        'lblNgayHieuLuc
        '
        Me.ValueLabel.AutoSize = True
        Me.ValueLabel.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel.ForeColor = System.Drawing.Color.Black
        Me.ValueLabel.Location = New System.Drawing.Point(152, 436)
        Me.ValueLabel.Name = "lblNgayHieuLuc"
        Me.ValueLabel.Size = New System.Drawing.Size(35, 13)
        Me.ValueLabel.TabIndex = 146
        Me.ValueLabel.Text = "TGBC"
        '
        'dtpToNgaydau
        '
        Me._optionCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optionCombo.FormattingEnabled = True
        Me._optionCombo.Location = New System.Drawing.Point(213, 433)
        Me._optionCombo.Name = "dtpToNgaydau"
        Me._optionCombo.Size = New System.Drawing.Size(93, 21)
        Me._optionCombo.TabIndex = 6
        '
        'txtToNgayCuoi
        '
        Me.FirstTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FirstTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstTextBox.Location = New System.Drawing.Point(380, 406)
        Me.FirstTextBox.MaxLength = 7
        Me.FirstTextBox.Name = "txtToNgayCuoi"
        Me.FirstTextBox.Size = New System.Drawing.Size(80, 21)
        Me.FirstTextBox.TabIndex = 7
        Me.FirstTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNguonhan
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstLabel.ForeColor = System.Drawing.Color.Black
        Me.FirstLabel.Location = New System.Drawing.Point(322, 410)
        Me.FirstLabel.Name = "lblNguonhan"
        Me.FirstLabel.Size = New System.Drawing.Size(52, 13)
        Me.FirstLabel.TabIndex = 151
        Me.FirstLabel.Text = "Lấy để lại"
        '
        'txtToNgayCuoiddl
        '
        Me.SecondTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SecondTextBox.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondTextBox.Location = New System.Drawing.Point(380, 433)
        Me.SecondTextBox.MaxLength = 7
        Me.SecondTextBox.Name = "txtToNgayCuoiddl"
        Me.SecondTextBox.Size = New System.Drawing.Size(80, 21)
        Me.SecondTextBox.TabIndex = 8
        Me.SecondTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDauXelon
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondLabel.Location = New System.Drawing.Point(322, 437)
        Me.SecondLabel.Name = "lblDauXelon"
        Me.SecondLabel.Size = New System.Drawing.Size(52, 13)
        Me.SecondLabel.TabIndex = 153
        Me.SecondLabel.Text = "Đạp lại"
        '
        'CMCG_Yeucaudacbiet_02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(468, 501)
        Me.Controls.Add(Me.SecondTextBox)
        Me.Controls.Add(Me.SecondLabel)
        Me.Controls.Add(Me.FirstTextBox)
        Me.Controls.Add(Me.FirstLabel)
        Me.Controls.Add(Me.ValueLabel)
        Me.Controls.Add(Me._optionCombo)
        Me.Controls.Add(Me._summaryGrid)
        Me.Controls.Add(Me._clearButton)
        Me.Controls.Add(Me._exportButton)
        Me.Controls.Add(Me._typeLabel)
        Me.Controls.Add(Me.FilterCombo2)
        Me.Controls.Add(Me._fromLabel)
        Me.Controls.Add(Me._toLabel)
        Me.Controls.Add(Me.StartDatePicker)
        Me.Controls.Add(Me.EndDatePicker)
        Me.Controls.Add(Me.OptionsPanel)
        Me.Controls.Add(Me.DetailGrid)
        Me.Controls.Add(Me.ResultGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "CMCG_Yeucaudacbiet_02"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cước Tếp Quà"
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsPanel.ResumeLayout(False)
        Me.OptionsPanel.PerformLayout()
        CType(Me.ResultGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._summaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.ResultGrid.CellClick, AddressOf Me.SourceGridCellClick
        AddHandler Me.ResultGrid.KeyUp, AddressOf Me.SourceGridKeyDown
        AddHandler Me.ResultGrid.KeyDown, AddressOf Me.FilterComboKeyDown
        AddHandler Me.DetailGrid.CellClick, AddressOf Me.DetailGridCellClick
        AddHandler Me.DetailGrid.KeyUp, AddressOf Me.DetailGridKeyDown
        AddHandler Me.DetailGrid.KeyDown, AddressOf Me.DetailGridNavigate
        AddHandler Me._searchButton.Click, AddressOf Me.RefreshButtonClick
        AddHandler Me.SelectAllCheck.CheckedChanged, AddressOf Me.SelectAllCheckedChanged
        AddHandler Me._exportButton.Click, AddressOf Me.CloseButtonClick
        AddHandler Me._clearButton.Click, AddressOf Me.OpenSelectedReport
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class ReportForm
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
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ResultsGrid = New System.Windows.Forms.DataGridView()
        Me.ItemColumn00 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultGrid = New System.Windows.Forms.DataGridView()
        Me.DetailColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateFromLabel = New System.Windows.Forms.Label()
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.DateToLabel = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.FilterPanel = New System.Windows.Forms.Panel()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel = New System.Windows.Forms.Label()
        Me.IncludeArchivedCheckBox = New System.Windows.Forms.CheckBox()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.SummaryGrid = New System.Windows.Forms.DataGridView()
        Me.ActiveCheckColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DetailColumn01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlaggedCheckColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DetailColumn03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccountComboBox = New System.Windows.Forms.ComboBox()
        Me.AccountLabel = New System.Windows.Forms.Label()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.OwnerLabel = New System.Windows.Forms.Label()
        Me.OwnerComboBox = New System.Windows.Forms.ComboBox()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.HistoryGrid = New System.Windows.Forms.DataGridView()
        Me.HistoryLabel = New System.Windows.Forms.Label()
        Me.OpenModeCombo = New System.Windows.Forms.ComboBox()
        Me.DetailPanel = New System.Windows.Forms.Panel()
        Me.HistoryTextBox = New System.Windows.Forms.TextBox()
        Me.HistoryFilterLabel = New System.Windows.Forms.Label()
        Me.CategoryCombo = New System.Windows.Forms.ComboBox()
        Me.CountTextBox = New System.Windows.Forms.TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.StartLabel = New System.Windows.Forms.Label()
        Me.ReportDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.EndLabel = New System.Windows.Forms.Label()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.DebitTextBox = New System.Windows.Forms.TextBox()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.ItemsGrid = New System.Windows.Forms.DataGridView()
        Me.ItemColumn01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MemoLabel = New System.Windows.Forms.Label()
        Me.MemoComboBox = New System.Windows.Forms.ComboBox()
        Me.NoteLabel2 = New System.Windows.Forms.Label()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me.DueDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.DueDateLabel = New System.Windows.Forms.Label()
        Me.DetailColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._resultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailPanel.SuspendLayout()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ResultsGrid
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.ResultsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemColumn00})
        Me.ResultsGrid.Location = New System.Drawing.Point(6, 8)
        Me.ResultsGrid.MultiSelect = False
        Me.ResultsGrid.Name = "dg_Sales_Order"
        Me.ResultsGrid.RowHeadersWidth = 21
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultsGrid.Size = New System.Drawing.Size(253, 368)
        Me.ResultsGrid.TabIndex = 0
        '
        'ItemColumn00
        '
        Me.ItemColumn00.HeaderText = "No Sales Order"
        Me.ItemColumn00.Name = "column_No_So"
        Me.ItemColumn00.ReadOnly = True
        Me.ItemColumn00.Width = 230
        '
        '_resultGrid
        '
        Me._resultGrid.AllowUserToAddRows = False
        Me._resultGrid.AllowUserToDeleteRows = False
        Me._resultGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me._resultGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me._resultGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me._resultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._resultGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetailColumn26, Me.DetailColumn27})
        Me._resultGrid.Location = New System.Drawing.Point(265, 8)
        Me._resultGrid.MultiSelect = False
        Me._resultGrid.Name = "dg_Customer"
        Me._resultGrid.RowHeadersWidth = 21
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._resultGrid.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me._resultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me._resultGrid.Size = New System.Drawing.Size(253, 368)
        Me._resultGrid.TabIndex = 1
        '
        'DetailColumn26
        '
        Me.DetailColumn26.HeaderText = "Customer Name"
        Me.DetailColumn26.Name = "Column_Name_Cust"
        Me.DetailColumn26.ReadOnly = True
        Me.DetailColumn26.Width = 230
        '
        'DetailColumn27
        '
        Me.DetailColumn27.HeaderText = "Column_Key"
        Me.DetailColumn27.Name = "Column_Key"
        Me.DetailColumn27.Visible = False
        '
        'DateFromLabel
        '
        Me.DateFromLabel.AutoSize = True
        Me.DateFromLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFromLabel.Location = New System.Drawing.Point(4, 419)
        Me.DateFromLabel.Name = "lblOrderNo"
        Me.DateFromLabel.Size = New System.Drawing.Size(42, 13)
        Me.DateFromLabel.TabIndex = 271
        Me.DateFromLabel.Text = "Number"
        '
        'ToDatePicker
        '
        Me.ToDatePicker.CustomFormat = "dd-MM-yyyy"
        Me.ToDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDatePicker.Location = New System.Drawing.Point(67, 419)
        Me.ToDatePicker.Name = "txtOrderDate"
        Me.ToDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.ToDatePicker.TabIndex = 4
        '
        'DateToLabel
        '
        Me.DateToLabel.AutoSize = True
        Me.DateToLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateToLabel.Location = New System.Drawing.Point(4, 396)
        Me.DateToLabel.Name = "lblOrderDate"
        Me.DateToLabel.Size = New System.Drawing.Size(57, 13)
        Me.DateToLabel.TabIndex = 270
        Me.DateToLabel.Text = "Order Date"
        '
        'FromDatePicker
        '
        Me.FromDatePicker.CustomFormat = "MMMM"
        Me.FromDatePicker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(67, 392)
        Me.FromDatePicker.Name = "txtDelDate"
        Me.FromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker.TabIndex = 3
        '
        'FilterPanel
        '
        Me.FilterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FilterPanel.Controls.Add(Me.SearchTextBox)
        Me.FilterPanel.Controls.Add(Me.SearchLabel)
        Me.FilterPanel.Controls.Add(Me.IncludeArchivedCheckBox)
        Me.FilterPanel.Controls.Add(Me.SearchButton)
        Me.FilterPanel.Controls.Add(Me.SummaryGrid)
        Me.FilterPanel.Controls.Add(Me.AccountComboBox)
        Me.FilterPanel.Controls.Add(Me.AccountLabel)
        Me.FilterPanel.Location = New System.Drawing.Point(526, 8)
        Me.FilterPanel.Name = "Panel1"
        Me.FilterPanel.Size = New System.Drawing.Size(405, 368)
        Me.FilterPanel.TabIndex = 2
        Me.FilterPanel.Visible = False
        '
        'SearchTextBox
        '
        Me.SearchTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SearchTextBox.Location = New System.Drawing.Point(54, 35)
        Me.SearchTextBox.MaxLength = 20
        Me.SearchTextBox.Name = "txtSearchCustomerName"
        Me.SearchTextBox.Size = New System.Drawing.Size(194, 20)
        Me.SearchTextBox.TabIndex = 1
        '
        'SearchLabel
        '
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchLabel.Location = New System.Drawing.Point(5, 38)
        Me.SearchLabel.Name = "SearchLabel"
        Me.SearchLabel.Size = New System.Drawing.Size(46, 13)
        Me.SearchLabel.TabIndex = 386
        Me.SearchLabel.Text = ""
        '
        'IncludeArchivedCheckBox
        '
        Me.IncludeArchivedCheckBox.AutoSize = True
        Me.IncludeArchivedCheckBox.Location = New System.Drawing.Point(315, 37)
        Me.IncludeArchivedCheckBox.Name = "chkApproach"
        Me.IncludeArchivedCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.IncludeArchivedCheckBox.TabIndex = 3
        Me.IncludeArchivedCheckBox.Text = "Approach"
        Me.IncludeArchivedCheckBox.UseVisualStyleBackColor = True
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(254, 32)
        Me.SearchButton.Name = "btnSearchCustomer"
        Me.SearchButton.Size = New System.Drawing.Size(55, 23)
        Me.SearchButton.TabIndex = 2
        Me.SearchButton.Text = "Search"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'SummaryGrid
        '
        Me.SummaryGrid.AllowUserToAddRows = False
        Me.SummaryGrid.AllowUserToDeleteRows = False
        Me.SummaryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Cornsilk
        Me.SummaryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummaryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.SummaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ActiveCheckColumn, Me.DetailColumn01, Me.DetailColumn02, Me.FlaggedCheckColumn, Me.DetailColumn03, Me.DetailColumn04, Me.DetailColumn05, Me.DetailColumn06, Me.DetailColumn07, Me.DetailColumn08, Me.DetailColumn09, Me.DetailColumn10, Me.DetailColumn11, Me.DetailColumn12, Me.DetailColumn13, Me.DetailColumn14, Me.DetailColumn15, Me.DetailColumn16, Me.DetailColumn17, Me.DetailColumn18, Me.DetailColumn19, Me.DetailColumn20, Me.DetailColumn21, Me.DetailColumn22, Me.DetailColumn23, Me.DetailColumn24, Me.DetailColumn25})
        Me.SummaryGrid.Location = New System.Drawing.Point(8, 62)
        Me.SummaryGrid.MultiSelect = False
        Me.SummaryGrid.Name = "dg_p_so"
        Me.SummaryGrid.RowHeadersWidth = 21
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGrid.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.SummaryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.SummaryGrid.Size = New System.Drawing.Size(387, 295)
        Me.SummaryGrid.TabIndex = 4
        '
        'ActiveCheckColumn
        '
        Me.ActiveCheckColumn.HeaderText = "No"
        Me.ActiveCheckColumn.Name = "Column_Code_So_Item"
        Me.ActiveCheckColumn.Width = 35
        '
        'DetailColumn01
        '
        Me.DetailColumn01.HeaderText = "Ord. Qty"
        Me.DetailColumn01.Name = "Column_Order_Qty"
        Me.DetailColumn01.ReadOnly = True
        Me.DetailColumn01.Width = 50
        '
        'DetailColumn02
        '
        Me.DetailColumn02.HeaderText = "Item Description"
        Me.DetailColumn02.Name = "Column_Unit"
        Me.DetailColumn02.ReadOnly = True
        Me.DetailColumn02.Width = 230
        '
        'FlaggedCheckColumn
        '
        Me.FlaggedCheckColumn.HeaderText = "Unit"
        Me.FlaggedCheckColumn.Name = "Column_Name_Product"
        Me.FlaggedCheckColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FlaggedCheckColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FlaggedCheckColumn.Visible = False
        Me.FlaggedCheckColumn.Width = 40
        '
        'DetailColumn03
        '
        Me.DetailColumn03.HeaderText = "Column_Code_Product"
        Me.DetailColumn03.Name = "Column_Code_Product"
        Me.DetailColumn03.Visible = False
        '
        'DetailColumn04
        '
        Me.DetailColumn04.HeaderText = "Column_Qty_Stock"
        Me.DetailColumn04.Name = "Column_Qty_Stock"
        Me.DetailColumn04.Visible = False
        Me.DetailColumn04.Width = 40
        '
        'DetailColumn05
        '
        Me.DetailColumn05.HeaderText = "Serial"
        Me.DetailColumn05.Name = "Column_Serial"
        Me.DetailColumn05.Visible = False
        '
        'DetailColumn06
        '
        Me.DetailColumn06.HeaderText = "Column_Price_Adj"
        Me.DetailColumn06.Name = "Column_Price_Adj"
        Me.DetailColumn06.Visible = False
        '
        'DetailColumn07
        '
        Me.DetailColumn07.HeaderText = "Margin Adj"
        Me.DetailColumn07.Name = "Column_Margin_Adj"
        Me.DetailColumn07.Visible = False
        '
        'DetailColumn08
        '
        Me.DetailColumn08.HeaderText = "Qty Request"
        Me.DetailColumn08.Name = "Column_Qty_Request"
        Me.DetailColumn08.Visible = False
        '
        'DetailColumn09
        '
        Me.DetailColumn09.HeaderText = "Column_PPN_Adj"
        Me.DetailColumn09.Name = "Column_PPN_Adj"
        Me.DetailColumn09.Visible = False
        '
        'DetailColumn10
        '
        Me.DetailColumn10.HeaderText = "Discount Adj"
        Me.DetailColumn10.Name = "Column_Discount_Adj"
        Me.DetailColumn10.Visible = False
        '
        'DetailColumn11
        '
        Me.DetailColumn11.HeaderText = "Column_Ket"
        Me.DetailColumn11.Name = "Column_Ket"
        Me.DetailColumn11.Visible = False
        '
        'DetailColumn12
        '
        Me.DetailColumn12.HeaderText = "Mark Request"
        Me.DetailColumn12.Name = "Column_Mark_Req"
        Me.DetailColumn12.Visible = False
        '
        'DetailColumn13
        '
        Me.DetailColumn13.HeaderText = "Column_Mark_RB"
        Me.DetailColumn13.Name = "Column_Mark_RB"
        Me.DetailColumn13.Visible = False
        '
        'DetailColumn14
        '
        Me.DetailColumn14.HeaderText = "Mark LD"
        Me.DetailColumn14.Name = "Column_Mark_LD"
        Me.DetailColumn14.Visible = False
        '
        'DetailColumn15
        '
        Me.DetailColumn15.HeaderText = "Mark AP"
        Me.DetailColumn15.Name = "Column_Mark_AP"
        Me.DetailColumn15.Visible = False
        '
        'DetailColumn16
        '
        Me.DetailColumn16.HeaderText = "Mark PO"
        Me.DetailColumn16.Name = "Column_Mark_PO"
        Me.DetailColumn16.Visible = False
        '
        'DetailColumn17
        '
        Me.DetailColumn17.HeaderText = "Mark DO"
        Me.DetailColumn17.Name = "Column_Mark_DO"
        Me.DetailColumn17.Visible = False
        '
        'DetailColumn18
        '
        Me.DetailColumn18.HeaderText = "Mark SO"
        Me.DetailColumn18.Name = "Column_Mark_SO"
        Me.DetailColumn18.Visible = False
        '
        'DetailColumn19
        '
        Me.DetailColumn19.HeaderText = "Column_Mark_VC"
        Me.DetailColumn19.Name = "Column_Mark_VC"
        Me.DetailColumn19.Visible = False
        '
        'DetailColumn20
        '
        Me.DetailColumn20.HeaderText = "STS Expire"
        Me.DetailColumn20.Name = "Column_STS_EXP"
        Me.DetailColumn20.Visible = False
        '
        'DetailColumn21
        '
        Me.DetailColumn21.HeaderText = "Column_STS_PAID"
        Me.DetailColumn21.Name = "Column_STS_PAID"
        Me.DetailColumn21.Visible = False
        '
        'DetailColumn22
        '
        Me.DetailColumn22.HeaderText = "Column_Exp_Date"
        Me.DetailColumn22.Name = "Column_Exp_Date"
        Me.DetailColumn22.Visible = False
        '
        'DetailColumn23
        '
        Me.DetailColumn23.HeaderText = "Barcode"
        Me.DetailColumn23.Name = "Column_Barcode"
        Me.DetailColumn23.Visible = False
        '
        'DetailColumn24
        '
        Me.DetailColumn24.HeaderText = "Date Expired"
        Me.DetailColumn24.Name = "Column_Date_Exp"
        Me.DetailColumn24.Visible = False
        '
        'DetailColumn25
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn25.DefaultCellStyle = DataGridViewCellStyle10
        Me.DetailColumn25.HeaderText = "Qty"
        Me.DetailColumn25.Name = "Column_Qty"
        Me.DetailColumn25.ReadOnly = True
        Me.DetailColumn25.Visible = False
        '
        'AccountComboBox
        '
        Me.AccountComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountComboBox.FormattingEnabled = True
        Me.AccountComboBox.Location = New System.Drawing.Point(54, 8)
        Me.AccountComboBox.Name = "AccountComboBox"
        Me.AccountComboBox.Size = New System.Drawing.Size(194, 21)
        Me.AccountComboBox.TabIndex = 0
        '
        'AccountLabel
        '
        Me.AccountLabel.AutoSize = True
        Me.AccountLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountLabel.Location = New System.Drawing.Point(5, 11)
        Me.AccountLabel.Name = "Label1"
        Me.AccountLabel.Size = New System.Drawing.Size(42, 13)
        Me.AccountLabel.TabIndex = 385
        Me.AccountLabel.Text = "Branch"
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.Location = New System.Drawing.Point(4, 449)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(58, 13)
        Me.CategoryLabel.TabIndex = 380
        Me.CategoryLabel.Text = ""
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Items.AddRange(New Object() {"", "", ""})
        Me.CategoryComboBox.Location = New System.Drawing.Point(67, 446)
        Me.CategoryComboBox.Name = "txtMonth"
        Me.CategoryComboBox.Size = New System.Drawing.Size(93, 21)
        Me.CategoryComboBox.TabIndex = 5
        '
        'OwnerLabel
        '
        Me.OwnerLabel.AutoSize = True
        Me.OwnerLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerLabel.Location = New System.Drawing.Point(4, 476)
        Me.OwnerLabel.Name = "lblPOCustomer"
        Me.OwnerLabel.Size = New System.Drawing.Size(47, 13)
        Me.OwnerLabel.TabIndex = 395
        Me.OwnerLabel.Text = "PO. No."
        '
        'OwnerComboBox
        '
        Me.OwnerComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerComboBox.FormattingEnabled = True
        Me.OwnerComboBox.Items.AddRange(New Object() {"", ""})
        Me.OwnerComboBox.Location = New System.Drawing.Point(67, 473)
        Me.OwnerComboBox.Name = "lblCustomerName"
        Me.OwnerComboBox.Size = New System.Drawing.Size(93, 21)
        Me.OwnerComboBox.TabIndex = 6
        Me.OwnerComboBox.Text = "Cash"
        '
        'ExportButton
        '
        Me.ExportButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExportButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Location = New System.Drawing.Point(242, 560)
        Me.ExportButton.Name = "lblCustomerCode"
        Me.ExportButton.Size = New System.Drawing.Size(70, 23)
        Me.ExportButton.TabIndex = 12
        Me.ExportButton.Text = "Cancel"
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ClearButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.Location = New System.Drawing.Point(166, 560)
        Me.ClearButton.Name = "btnCancel"
        Me.ClearButton.Size = New System.Drawing.Size(70, 23)
        Me.ClearButton.TabIndex = 11
        Me.ClearButton.Text = "Cancel"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'HistoryGrid
        '
        Me.HistoryGrid.AllowUserToAddRows = False
        Me.HistoryGrid.AllowUserToDeleteRows = False
        Me.HistoryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Cornsilk
        Me.HistoryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.HistoryGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HistoryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.HistoryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HistoryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetailColumn28, Me.DetailColumn29, Me.DetailColumn30, Me.DetailColumn31, Me.DetailColumn32, Me.DetailColumn33, Me.DetailColumn34, Me.DetailColumn35, Me.DetailColumn36, Me.DetailColumn37, Me.DetailColumn38, Me.DetailColumn39, Me.DetailColumn40, Me.DetailColumn41, Me.DetailColumn42, Me.DetailColumn43, Me.DetailColumn44, Me.DetailColumn45, Me.DetailColumn46, Me.DetailColumn47, Me.DetailColumn48, Me.DetailColumn49, Me.DetailColumn50, Me.DetailColumn51})
        Me.HistoryGrid.Location = New System.Drawing.Point(787, 455)
        Me.HistoryGrid.Name = "btnSave"
        Me.HistoryGrid.ReadOnly = True
        Me.HistoryGrid.RowHeadersWidth = 21
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryGrid.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.HistoryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.HistoryGrid.Size = New System.Drawing.Size(144, 31)
        Me.HistoryGrid.TabIndex = 398
        Me.HistoryGrid.Visible = False
        '
        'HistoryLabel
        '
        Me.HistoryLabel.AutoSize = True
        Me.HistoryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryLabel.Location = New System.Drawing.Point(4, 567)
        Me.HistoryLabel.Name = "HistoryLabel"
        Me.HistoryLabel.Size = New System.Drawing.Size(51, 13)
        Me.HistoryLabel.TabIndex = 400
        Me.HistoryLabel.Text = ""
        '
        'OpenModeCombo
        '
        Me.OpenModeCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenModeCombo.FormattingEnabled = True
        Me.OpenModeCombo.Items.AddRange(New Object() {"", ""})
        Me.OpenModeCombo.Location = New System.Drawing.Point(68, 562)
        Me.OpenModeCombo.Name = "OpenModeCombo"
        Me.OpenModeCombo.Size = New System.Drawing.Size(92, 21)
        Me.OpenModeCombo.TabIndex = 10
        Me.OpenModeCombo.Text = ""
        '
        'DetailPanel
        '
        Me.DetailPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailPanel.Controls.Add(Me.HistoryTextBox)
        Me.DetailPanel.Controls.Add(Me.HistoryFilterLabel)
        Me.DetailPanel.Controls.Add(Me.CategoryCombo)
        Me.DetailPanel.Controls.Add(Me.CountTextBox)
        Me.DetailPanel.Controls.Add(Me.NoteLabel)
        Me.DetailPanel.Controls.Add(Me.StartLabel)
        Me.DetailPanel.Controls.Add(Me.ReportDatePicker)
        Me.DetailPanel.Controls.Add(Me.EndLabel)
        Me.DetailPanel.Location = New System.Drawing.Point(166, 392)
        Me.DetailPanel.Name = "Panel2"
        Me.DetailPanel.Size = New System.Drawing.Size(256, 94)
        Me.DetailPanel.TabIndex = 9
        Me.DetailPanel.Visible = False
        '
        'HistoryTextBox
        '
        Me.HistoryTextBox.Location = New System.Drawing.Point(53, 63)
        Me.HistoryTextBox.Name = "txtApproachItem"
        Me.HistoryTextBox.Size = New System.Drawing.Size(61, 20)
        Me.HistoryTextBox.TabIndex = 2
        Me.HistoryTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HistoryFilterLabel
        '
        Me.HistoryFilterLabel.AutoSize = True
        Me.HistoryFilterLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryFilterLabel.Location = New System.Drawing.Point(144, 66)
        Me.HistoryFilterLabel.Name = "chkApproachItem"
        Me.HistoryFilterLabel.Size = New System.Drawing.Size(36, 13)
        Me.HistoryFilterLabel.TabIndex = 391
        Me.HistoryFilterLabel.Text = "Yra%"
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.FormattingEnabled = True
        Me.CategoryCombo.Items.AddRange(New Object() {"--Select--"})
        Me.CategoryCombo.Location = New System.Drawing.Point(53, 36)
        Me.CategoryCombo.Name = "btnApplyItem"
        Me.CategoryCombo.Size = New System.Drawing.Size(194, 21)
        Me.CategoryCombo.TabIndex = 1
        '
        'CountTextBox
        '
        Me.CountTextBox.Location = New System.Drawing.Point(186, 63)
        Me.CountTextBox.Name = "cmbStatusCustomerPO"
        Me.CountTextBox.Size = New System.Drawing.Size(61, 20)
        Me.CountTextBox.TabIndex = 3
        Me.CountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(5, 39)
        Me.NoteLabel.Name = "Label3"
        Me.NoteLabel.Size = New System.Drawing.Size(36, 13)
        Me.NoteLabel.TabIndex = 385
        Me.NoteLabel.Text = "Item :"
        '
        'StartLabel
        '
        Me.StartLabel.AutoSize = True
        Me.StartLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel.Location = New System.Drawing.Point(5, 66)
        Me.StartLabel.Name = "StartLabel"
        Me.StartLabel.Size = New System.Drawing.Size(45, 13)
        Me.StartLabel.TabIndex = 389
        Me.StartLabel.Text = ""
        '
        'ReportDatePicker
        '
        Me.ReportDatePicker.CustomFormat = ""
        Me.ReportDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ReportDatePicker.Location = New System.Drawing.Point(53, 9)
        Me.ReportDatePicker.Name = "cmbStatusExp"
        Me.ReportDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.ReportDatePicker.TabIndex = 0
        '
        'EndLabel
        '
        Me.EndLabel.AutoSize = True
        Me.EndLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndLabel.Location = New System.Drawing.Point(5, 13)
        Me.EndLabel.Name = "Label9"
        Me.EndLabel.Size = New System.Drawing.Size(41, 13)
        Me.EndLabel.TabIndex = 387
        Me.EndLabel.Text = "Status :"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.Location = New System.Drawing.Point(4, 529)
        Me.AmountLabel.Name = "dtpExpDate"
        Me.AmountLabel.Size = New System.Drawing.Size(56, 13)
        Me.AmountLabel.TabIndex = 405
        Me.AmountLabel.Text = "Exp Date"
        Me.AmountLabel.Visible = False
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.Location = New System.Drawing.Point(4, 503)
        Me.ReferenceLabel.Name = "Label2"
        Me.ReferenceLabel.Size = New System.Drawing.Size(56, 13)
        Me.ReferenceLabel.TabIndex = 404
        Me.ReferenceLabel.Text = "Qty Expire"
        Me.ReferenceLabel.Visible = False
        '
        'DebitTextBox
        '
        Me.DebitTextBox.Location = New System.Drawing.Point(67, 526)
        Me.DebitTextBox.Name = "txtOrderQTY"
        Me.DebitTextBox.Size = New System.Drawing.Size(93, 20)
        Me.DebitTextBox.TabIndex = 8
        Me.DebitTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DebitTextBox.Visible = False
        '
        'AmountTextBox
        '
        Me.AmountTextBox.Location = New System.Drawing.Point(67, 500)
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(93, 20)
        Me.AmountTextBox.TabIndex = 7
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AmountTextBox.Visible = False
        '
        'ItemsGrid
        '
        Me.ItemsGrid.AllowUserToAddRows = False
        Me.ItemsGrid.AllowUserToDeleteRows = False
        Me.ItemsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Cornsilk
        Me.ItemsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.ItemsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ItemsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemColumn01, Me.ItemColumn02, Me.ItemColumn03, Me.ItemColumn04, Me.ItemColumn05, Me.ItemColumn06, Me.ItemColumn07, Me.ItemColumn08, Me.ItemColumn09, Me.ItemColumn10, Me.ItemColumn11})
        Me.ItemsGrid.Location = New System.Drawing.Point(787, 396)
        Me.ItemsGrid.Name = "dg_SplitCustomer"
        Me.ItemsGrid.ReadOnly = True
        Me.ItemsGrid.RowHeadersWidth = 21
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGrid.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.ItemsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ItemsGrid.Size = New System.Drawing.Size(144, 36)
        Me.ItemsGrid.TabIndex = 406
        Me.ItemsGrid.Visible = False
        '
        'ItemColumn01
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ItemColumn01.DefaultCellStyle = DataGridViewCellStyle17
        Me.ItemColumn01.HeaderText = "No"
        Me.ItemColumn01.Name = "Column62"
        Me.ItemColumn01.ReadOnly = True
        Me.ItemColumn01.Width = 45
        '
        'ItemColumn02
        '
        Me.ItemColumn02.HeaderText = "Split_No"
        Me.ItemColumn02.Name = "Column57"
        Me.ItemColumn02.ReadOnly = True
        Me.ItemColumn02.Visible = False
        '
        'ItemColumn03
        '
        Me.ItemColumn03.HeaderText = "Split Customer Name"
        Me.ItemColumn03.Name = "Column58"
        Me.ItemColumn03.ReadOnly = True
        Me.ItemColumn03.Width = 230
        '
        'ItemColumn04
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ItemColumn04.DefaultCellStyle = DataGridViewCellStyle18
        Me.ItemColumn04.HeaderText = "Qty"
        Me.ItemColumn04.Name = "Column59"
        Me.ItemColumn04.ReadOnly = True
        Me.ItemColumn04.Width = 80
        '
        'ItemColumn05
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ItemColumn05.DefaultCellStyle = DataGridViewCellStyle19
        Me.ItemColumn05.HeaderText = "Unit"
        Me.ItemColumn05.Name = "Column60"
        Me.ItemColumn05.ReadOnly = True
        Me.ItemColumn05.Width = 80
        '
        'ItemColumn06
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ItemColumn06.DefaultCellStyle = DataGridViewCellStyle20
        Me.ItemColumn06.HeaderText = "So_No"
        Me.ItemColumn06.Name = "Column61"
        Me.ItemColumn06.ReadOnly = True
        Me.ItemColumn06.Width = 80
        '
        'ItemColumn07
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ItemColumn07.DefaultCellStyle = DataGridViewCellStyle21
        Me.ItemColumn07.HeaderText = ""
        Me.ItemColumn07.Name = "ItemColumn07"
        Me.ItemColumn07.ReadOnly = True
        Me.ItemColumn07.Width = 80
        '
        'ItemColumn08
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ItemColumn08.DefaultCellStyle = DataGridViewCellStyle22
        Me.ItemColumn08.HeaderText = ""
        Me.ItemColumn08.Name = "ItemColumn08"
        Me.ItemColumn08.ReadOnly = True
        Me.ItemColumn08.Width = 80
        '
        'ItemColumn09
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ItemColumn09.DefaultCellStyle = DataGridViewCellStyle23
        Me.ItemColumn09.HeaderText = ""
        Me.ItemColumn09.Name = "ItemColumn09"
        Me.ItemColumn09.ReadOnly = True
        Me.ItemColumn09.Width = 90
        '
        'ItemColumn10
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ItemColumn10.DefaultCellStyle = DataGridViewCellStyle24
        Me.ItemColumn10.HeaderText = ""
        Me.ItemColumn10.Name = "ItemColumn10"
        Me.ItemColumn10.ReadOnly = True
        Me.ItemColumn10.Width = 80
        '
        'ItemColumn11
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ItemColumn11.DefaultCellStyle = DataGridViewCellStyle25
        Me.ItemColumn11.HeaderText = ""
        Me.ItemColumn11.Name = "ItemColumn11"
        Me.ItemColumn11.ReadOnly = True
        Me.ItemColumn11.Width = 90
        '
        'MemoLabel
        '
        Me.MemoLabel.AutoSize = True
        Me.MemoLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoLabel.Location = New System.Drawing.Point(166, 503)
        Me.MemoLabel.Name = "Label4"
        Me.MemoLabel.Size = New System.Drawing.Size(76, 13)
        Me.MemoLabel.TabIndex = 408
        Me.MemoLabel.Text = "Order Qty Fix"
        '
        'MemoComboBox
        '
        Me.MemoComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoComboBox.FormattingEnabled = True
        Me.MemoComboBox.Items.AddRange(New Object() {"P.U", "KG", "M3", "DOZ", "BAL", "Btg"})
        Me.MemoComboBox.Location = New System.Drawing.Point(245, 500)
        Me.MemoComboBox.Name = "cmbOrderQTY"
        Me.MemoComboBox.Size = New System.Drawing.Size(68, 21)
        Me.MemoComboBox.TabIndex = 407
        Me.MemoComboBox.Text = "P.U"
        '
        'NoteLabel2
        '
        Me.NoteLabel2.AutoSize = True
        Me.NoteLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel2.Location = New System.Drawing.Point(166, 529)
        Me.NoteLabel2.Name = "Label12"
        Me.NoteLabel2.Size = New System.Drawing.Size(75, 13)
        Me.NoteLabel2.TabIndex = 410
        Me.NoteLabel2.Text = "Order Qty Req"
        Me.NoteLabel2.Visible = False
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.Location = New System.Drawing.Point(245, 526)
        Me.BalanceTextBox.Name = "txtOrderQTYRequest"
        Me.BalanceTextBox.Size = New System.Drawing.Size(93, 20)
        Me.BalanceTextBox.TabIndex = 409
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BalanceTextBox.Visible = False
        '
        'DueDatePicker
        '
        Me.DueDatePicker.CustomFormat = "dd-MM-yyyy"
        Me.DueDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DueDatePicker.Location = New System.Drawing.Point(344, 525)
        Me.DueDatePicker.Name = "lblOrderQTY"
        Me.DueDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.DueDatePicker.TabIndex = 411
        Me.DueDatePicker.Visible = False
        '
        'DueDateLabel
        '
        Me.DueDateLabel.AutoSize = True
        Me.DueDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueDateLabel.Location = New System.Drawing.Point(341, 508)
        Me.DueDateLabel.Name = "Label10"
        Me.DueDateLabel.Size = New System.Drawing.Size(64, 13)
        Me.DueDateLabel.TabIndex = 412
        Me.DueDateLabel.Text = "Delivery Dt. :"
        Me.DueDateLabel.Visible = False
        '
        'DetailColumn28
        '
        Me.DetailColumn28.Frozen = True
        Me.DetailColumn28.HeaderText = "DetailColumn28"
        Me.DetailColumn28.Name = "DetailColumn28"
        Me.DetailColumn28.ReadOnly = True
        Me.DetailColumn28.Visible = False
        '
        'DetailColumn29
        '
        Me.DetailColumn29.Frozen = True
        Me.DetailColumn29.HeaderText = ""
        Me.DetailColumn29.Name = "DetailColumn29"
        Me.DetailColumn29.ReadOnly = True
        Me.DetailColumn29.Visible = False
        '
        'DetailColumn30
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DetailColumn30.DefaultCellStyle = DataGridViewCellStyle26
        Me.DetailColumn30.Frozen = True
        Me.DetailColumn30.HeaderText = ""
        Me.DetailColumn30.Name = "DetailColumn30"
        Me.DetailColumn30.ReadOnly = True
        Me.DetailColumn30.Visible = False
        Me.DetailColumn30.Width = 80
        '
        'DetailColumn31
        '
        Me.DetailColumn31.Frozen = True
        Me.DetailColumn31.HeaderText = "DetailColumn31"
        Me.DetailColumn31.Name = "DetailColumn31"
        Me.DetailColumn31.ReadOnly = True
        Me.DetailColumn31.Visible = False
        '
        'DetailColumn32
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DetailColumn32.DefaultCellStyle = DataGridViewCellStyle27
        Me.DetailColumn32.Frozen = True
        Me.DetailColumn32.HeaderText = ""
        Me.DetailColumn32.Name = "DetailColumn32"
        Me.DetailColumn32.ReadOnly = True
        Me.DetailColumn32.Width = 80
        '
        'DetailColumn33
        '
        Me.DetailColumn33.Frozen = True
        Me.DetailColumn33.HeaderText = ""
        Me.DetailColumn33.Name = "DetailColumn33"
        Me.DetailColumn33.ReadOnly = True
        Me.DetailColumn33.Visible = False
        '
        'DetailColumn34
        '
        Me.DetailColumn34.Frozen = True
        Me.DetailColumn34.HeaderText = ""
        Me.DetailColumn34.Name = "DetailColumn34"
        Me.DetailColumn34.ReadOnly = True
        '
        'DetailColumn35
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn35.DefaultCellStyle = DataGridViewCellStyle28
        Me.DetailColumn35.Frozen = True
        Me.DetailColumn35.HeaderText = "Hpp"
        Me.DetailColumn35.Name = "Column_Hpp"
        Me.DetailColumn35.ReadOnly = True
        Me.DetailColumn35.Visible = False
        Me.DetailColumn35.Width = 70
        '
        'DetailColumn36
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DetailColumn36.DefaultCellStyle = DataGridViewCellStyle29
        Me.DetailColumn36.Frozen = True
        Me.DetailColumn36.HeaderText = ""
        Me.DetailColumn36.Name = "DetailColumn36"
        Me.DetailColumn36.ReadOnly = True
        Me.DetailColumn36.Width = 70
        '
        'DetailColumn37
        '
        Me.DetailColumn37.Frozen = True
        Me.DetailColumn37.HeaderText = ""
        Me.DetailColumn37.Name = "DetailColumn37"
        Me.DetailColumn37.ReadOnly = True
        Me.DetailColumn37.Visible = False
        '
        'DetailColumn38
        '
        Me.DetailColumn38.Frozen = True
        Me.DetailColumn38.HeaderText = ""
        Me.DetailColumn38.Name = "DetailColumn38"
        Me.DetailColumn38.ReadOnly = True
        Me.DetailColumn38.Visible = False
        '
        'DetailColumn39
        '
        Me.DetailColumn39.Frozen = True
        Me.DetailColumn39.HeaderText = ""
        Me.DetailColumn39.Name = "DetailColumn39"
        Me.DetailColumn39.ReadOnly = True
        Me.DetailColumn39.Visible = False
        Me.DetailColumn39.Width = 200
        '
        'DetailColumn40
        '
        Me.DetailColumn40.Frozen = True
        Me.DetailColumn40.HeaderText = ""
        Me.DetailColumn40.Name = "DetailColumn40"
        Me.DetailColumn40.ReadOnly = True
        Me.DetailColumn40.Visible = False
        '
        'DetailColumn41
        '
        Me.DetailColumn41.Frozen = True
        Me.DetailColumn41.HeaderText = "All Gain"
        Me.DetailColumn41.Name = "Column_All_Gain"
        Me.DetailColumn41.ReadOnly = True
        Me.DetailColumn41.Visible = False
        Me.DetailColumn41.Width = 200
        '
        'DetailColumn42
        '
        Me.DetailColumn42.Frozen = True
        Me.DetailColumn42.HeaderText = "Price"
        Me.DetailColumn42.Name = "Column_Total"
        Me.DetailColumn42.ReadOnly = True
        Me.DetailColumn42.Width = 200
        '
        'DetailColumn43
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn43.DefaultCellStyle = DataGridViewCellStyle30
        Me.DetailColumn43.HeaderText = ""
        Me.DetailColumn43.Name = "DetailColumn43"
        Me.DetailColumn43.ReadOnly = True
        Me.DetailColumn43.Visible = False
        '
        'DetailColumn44
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn44.DefaultCellStyle = DataGridViewCellStyle31
        Me.DetailColumn44.HeaderText = ""
        Me.DetailColumn44.Name = "DetailColumn44"
        Me.DetailColumn44.ReadOnly = True
        Me.DetailColumn44.Visible = False
        '
        'DetailColumn45
        '
        Me.DetailColumn45.HeaderText = "DetailColumn45"
        Me.DetailColumn45.Name = "DetailColumn45"
        Me.DetailColumn45.ReadOnly = True
        '
        'DetailColumn46
        '
        Me.DetailColumn46.HeaderText = ""
        Me.DetailColumn46.Name = "DetailColumn46"
        Me.DetailColumn46.ReadOnly = True
        '
        'DetailColumn47
        '
        Me.DetailColumn47.HeaderText = ""
        Me.DetailColumn47.Name = "DetailColumn47"
        Me.DetailColumn47.ReadOnly = True
        '
        'DetailColumn48
        '
        Me.DetailColumn48.HeaderText = ""
        Me.DetailColumn48.Name = "DetailColumn48"
        Me.DetailColumn48.ReadOnly = True
        '
        'DetailColumn49
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn49.DefaultCellStyle = DataGridViewCellStyle32
        Me.DetailColumn49.HeaderText = ""
        Me.DetailColumn49.Name = "DetailColumn49"
        Me.DetailColumn49.ReadOnly = True
        '
        'DetailColumn50
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn50.DefaultCellStyle = DataGridViewCellStyle33
        Me.DetailColumn50.HeaderText = ""
        Me.DetailColumn50.Name = "DetailColumn50"
        Me.DetailColumn50.ReadOnly = True
        '
        'DetailColumn51
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn51.DefaultCellStyle = DataGridViewCellStyle34
        Me.DetailColumn51.HeaderText = ""
        Me.DetailColumn51.Name = "DetailColumn51"
        Me.DetailColumn51.ReadOnly = True
        Me.DetailColumn51.Width = 120
        '
        'ReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 595)
        Me.Controls.Add(Me.DueDatePicker)
        Me.Controls.Add(Me.DueDateLabel)
        Me.Controls.Add(Me.NoteLabel2)
        Me.Controls.Add(Me.BalanceTextBox)
        Me.Controls.Add(Me.MemoLabel)
        Me.Controls.Add(Me.MemoComboBox)
        Me.Controls.Add(Me.ItemsGrid)
        Me.Controls.Add(Me.AmountLabel)
        Me.Controls.Add(Me.ReferenceLabel)
        Me.Controls.Add(Me.DebitTextBox)
        Me.Controls.Add(Me.AmountTextBox)
        Me.Controls.Add(Me.DetailPanel)
        Me.Controls.Add(Me.HistoryLabel)
        Me.Controls.Add(Me.OpenModeCombo)
        Me.Controls.Add(Me.HistoryGrid)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.OwnerLabel)
        Me.Controls.Add(Me.OwnerComboBox)
        Me.Controls.Add(Me.CategoryLabel)
        Me.Controls.Add(Me.CategoryComboBox)
        Me.Controls.Add(Me.FilterPanel)
        Me.Controls.Add(Me.DateFromLabel)
        Me.Controls.Add(Me.ToDatePicker)
        Me.Controls.Add(Me.DateToLabel)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me._resultGrid)
        Me.Controls.Add(Me.ResultsGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Sales_Order"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales  Order"
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._resultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailPanel.ResumeLayout(False)
        Me.DetailPanel.PerformLayout()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.ResultsGrid.CellClick, AddressOf OnPageGridCellClick
        AddHandler Me.ResultsGrid.KeyUp, AddressOf OnPageGridKeyDown
        AddHandler Me.ResultsGrid.KeyDown, AddressOf OnPageKeyDown
        AddHandler Me._resultGrid.KeyDown, AddressOf OnDetailKeyDown
        AddHandler Me._resultGrid.VisibleChanged, AddressOf OnDetailLeave
        AddHandler Me._resultGrid.CellClick, AddressOf OnResultCellClick
        AddHandler Me._resultGrid.KeyUp, AddressOf OnResultKeyDown
        AddHandler Me._resultGrid.CellDoubleClick, AddressOf OnDetailCellClick
        AddHandler Me.FromDatePicker.ValueChanged, AddressOf OnPlaceholderClick
        AddHandler Me.IncludeArchivedCheckBox.CheckedChanged, AddressOf OnSelectAllChanged
        AddHandler Me.SearchButton.Click, AddressOf OnRefreshClick
        AddHandler Me.SummaryGrid.KeyDown, AddressOf OnEditKeyDown
        AddHandler Me.CategoryComboBox.Enter, AddressOf OnDataBindingComplete
        AddHandler Me.OwnerComboBox.Enter, AddressOf OnDataBindingComplete
        AddHandler Me.ExportButton.Click, AddressOf OnFormClosed
        AddHandler Me.ClearButton.Click, AddressOf OnActionButtonClick
        AddHandler Me.OpenModeCombo.Enter, AddressOf OnDataBindingComplete
        AddHandler Me.CategoryCombo.Enter, AddressOf OnDataBindingComplete
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ResultsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ItemColumn00 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _resultGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DetailColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateFromLabel As System.Windows.Forms.Label
    Friend WithEvents ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateToLabel As System.Windows.Forms.Label
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents FilterPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchLabel As System.Windows.Forms.Label
    Friend WithEvents IncludeArchivedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents SummaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ActiveCheckColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DetailColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlaggedCheckColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DetailColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccountComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents AccountLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents OwnerLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents HistoryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents HistoryLabel As System.Windows.Forms.Label
    Friend WithEvents OpenModeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DetailPanel As System.Windows.Forms.Panel
    Friend WithEvents HistoryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HistoryFilterLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents CountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents StartLabel As System.Windows.Forms.Label
    Friend WithEvents ReportDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents EndLabel As System.Windows.Forms.Label
    Friend WithEvents AmountLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents DebitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ItemsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ItemColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemoLabel As System.Windows.Forms.Label
    Friend WithEvents MemoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents NoteLabel2 As System.Windows.Forms.Label
    Friend WithEvents BalanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DueDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DueDateLabel As System.Windows.Forms.Label
    Friend WithEvents DetailColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn51 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

Partial Class ReportForm21
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = Me.CreateCellStyle()
        Me.DatePicker = Me.CreateDateTimePicker()
        Me.DateLabel = Me.CreateLabel()
        Me.SearchButton = Me.CreateButton()
        Me.MainGrid = Me.CreateDataGridView()
        Me.ResultsColumn01 = Me.CreateTextColumn()
        Me.ResultsColumn02 = Me.CreateTextColumn()
        Me.ResultsColumn03 = Me.CreateTextColumn()
        Me.ResultsColumn04 = Me.CreateTextColumn()
        Me.ResultsColumn05 = Me.CreateTextColumn()
        Me.ResultsColumn06 = Me.CreateTextColumn()
        Me.ResultsColumn07 = Me.CreateTextColumn()
        Me.ResultsColumn08 = Me.CreateTextColumn()
        Me.ResultsColumn09 = Me.CreateTextColumn()
        Me.ResultsColumn10 = Me.CreateTextColumn()
        Me.ResultsColumn11 = Me.CreateTextColumn()
        Me.DetailsGrid = Me.CreateDataGridView()
        Me.ResultGrid = Me.CreateDataGridView()
        Me.HistoryColumn01 = Me.CreateTextColumn()
        Me.HistoryColumn02 = Me.CreateTextColumn()
        Me.HistoryColumn03 = Me.CreateTextColumn()
        Me.HistoryColumn04 = Me.CreateTextColumn()
        Me.HistoryColumn05 = Me.CreateTextColumn()
        Me.HistoryColumn06 = Me.CreateTextColumn()
        Me.HistoryColumn07 = Me.CreateTextColumn()
        Me.HistoryColumn08 = Me.CreateTextColumn()
        Me.HistoryColumn09 = Me.CreateTextColumn()
        Me.HistoryColumn10 = Me.CreateTextColumn()
        Me.HistoryColumn11 = Me.CreateTextColumn()
        Me.HistoryColumn12 = Me.CreateTextColumn()
        Me.HistoryColumn13 = Me.CreateTextColumn()
        Me.LevelTextBox = Me.CreateTextBox()
        Me.DecreaseButton = Me.CreateButton()
        Me.ClearButton = Me.CreateButton()
        Me.RunButton = Me.CreateButton()
        Me.ExportGrid = Me.CreateDataGridView()
        Me.ExportProgressBar = Me.CreateProgressBar()
        Me.LogGrid = Me.CreateDataGridView()
        Me.LogColumn01 = Me.CreateTextColumn()
        Me.LogColumn02 = Me.CreateTextColumn()
        Me.LogColumn03 = Me.CreateTextColumn()
        Me.LogColumn04 = Me.CreateTextColumn()
        Me.LogColumn05 = Me.CreateTextColumn()
        Me.LogColumn06 = Me.CreateTextColumn()
        Me.LogColumn07 = Me.CreateTextColumn()
        Me.LogColumn08 = Me.CreateTextColumn()
        Me.ReloadButton = Me.CreateButton()
        Me.ExportSaveDialog = Me.CreateSaveFileDialog()
        Me.ExportColumn01 = Me.CreateTextColumn()
        Me.ExportColumn02 = Me.CreateTextColumn()
        Me.ExportColumn03 = Me.CreateTextColumn()
        Me.ExportColumn04 = Me.CreateTextColumn()
        Me.ExportColumn05 = Me.CreateTextColumn()
        Me.ExportColumn06 = Me.CreateTextColumn()
        Me.ExportColumn07 = Me.CreateTextColumn()
        Me.ExportColumn08 = Me.CreateTextColumn()
        Me.ExportColumn09 = Me.CreateTextColumn()
        Me.ExportColumn10 = Me.CreateTextColumn()
        Me.ExportColumn11 = Me.CreateTextColumn()
        Me.ExportColumn12 = Me.CreateTextColumn()
        Me.ExportColumn13 = Me.CreateTextColumn()
        Me.MainTabControl = Me.CreateTabControl()
        Me.ExportTab = Me.CreateTabPage()
        Me.DetailsTab = Me.CreateTabPage()
        Me.SummaryTab = Me.CreateTabPage()
        Me.SettingsTab = Me.CreateTabPage()
        Me.SummaryColumn01 = Me.CreateTextColumn()
        Me.SummaryColumn02 = Me.CreateTextColumn()
        Me.SummaryColumn03 = Me.CreateTextColumn()
        Me.SummaryColumn04 = Me.CreateTextColumn()
        Me.SummaryColumn05 = Me.CreateTextColumn()
        Me.SummaryColumn06 = Me.CreateTextColumn()
        Me.SummaryColumn07 = Me.CreateTextColumn()
        Me.SummaryColumn08 = Me.CreateTextColumn()
        Me.SummaryColumn09 = Me.CreateTextColumn()
        Me.SummaryColumn10 = Me.CreateTextColumn()
        Me.SummaryColumn11 = Me.CreateTextColumn()
        Me.BeginInitialize(Me.MainGrid)
        Me.BeginInitialize(Me.DetailsGrid)
        Me.BeginInitialize(Me.ResultGrid)
        Me.BeginInitialize(Me.ExportGrid)
        Me.BeginInitialize(Me.LogGrid)
        Me.SuspendControlLayout(Me.MainTabControl)
        Me.SuspendControlLayout(Me.ExportTab)
        Me.SuspendControlLayout(Me.DetailsTab)
        Me.SuspendControlLayout(Me.SummaryTab)
        Me.SuspendControlLayout(Me.SettingsTab)
        Me.SuspendControlLayoutAlt(Me)
        '
        'DatePicker
        '
        Me.SetPickerCustomFormat(Me.DatePicker, "")
        Me.SetControlFont(Me.DatePicker, Me.CreateFont("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.SetPickerFormat(Me.DatePicker, System.Windows.Forms.DateTimePickerFormat.[Custom])
        Me.DatePicker.Location = New System.Drawing.Point(55, 11)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(93, 21)
        Me.DatePicker.TabIndex = 284
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.Location = New System.Drawing.Point(8, 15)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(41, 13)
        Me.DateLabel.TabIndex = 286
        Me.DateLabel.Text = "Date :"
        '
        'SearchButton
        '
        Me.SearchButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SearchButton.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.ForeColor = System.Drawing.Color.Blue
        Me.SearchButton.Location = New System.Drawing.Point(154, 10)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(75, 23)
        Me.SearchButton.TabIndex = 285
        Me.SearchButton.Text = "Add new"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'MainGrid
        '
        Me.MainGrid.AllowUserToAddRows = False
        Me.MainGrid.AllowUserToDeleteRows = False
        Me.MainGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.MainGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.MainGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MainGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.MainGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MainGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResultsColumn01, Me.ResultsColumn02, Me.ResultsColumn03, Me.ResultsColumn04, Me.ResultsColumn05, Me.ResultsColumn06, Me.ResultsColumn07, Me.ResultsColumn08, Me.ResultsColumn09, Me.ResultsColumn10, Me.ResultsColumn11})
        Me.MainGrid.Location = New System.Drawing.Point(6, 6)
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ReadOnly = True
        Me.MainGrid.RowHeadersWidth = 21
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.MainGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MainGrid.Size = New System.Drawing.Size(947, 564)
        Me.MainGrid.TabIndex = 287
        '
        'ResultsColumn01
        '
        Me.ResultsColumn01.HeaderText = "Purch Code"
        Me.ResultsColumn01.Name = "ResultsColumn01"
        Me.ResultsColumn01.ReadOnly = True
        Me.ResultsColumn01.Visible = False
        '
        'ResultsColumn02
        '
        Me.ResultsColumn02.HeaderText = "Customer"
        Me.ResultsColumn02.Name = "ResultsColumn02"
        Me.ResultsColumn02.ReadOnly = True
        Me.ResultsColumn02.Width = 250
        '
        'ResultsColumn03
        '
        Me.ResultsColumn03.HeaderText = "Salesman"
        Me.ResultsColumn03.Name = "ResultsColumn03"
        Me.ResultsColumn03.ReadOnly = True
        Me.ResultsColumn03.Visible = False
        '
        'ResultsColumn04
        '
        Me.ResultsColumn04.HeaderText = "Cust Code"
        Me.ResultsColumn04.Name = "ResultsColumn04"
        Me.ResultsColumn04.ReadOnly = True
        Me.ResultsColumn04.Visible = False
        '
        'ResultsColumn05
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultsColumn05.DefaultCellStyle = DataGridViewCellStyle4
        Me.ResultsColumn05.HeaderText = "Grand Total"
        Me.ResultsColumn05.Name = "ResultsColumn05"
        Me.ResultsColumn05.ReadOnly = True
        '
        'ResultsColumn06
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultsColumn06.DefaultCellStyle = DataGridViewCellStyle5
        Me.ResultsColumn06.HeaderText = "Fright Charges"
        Me.ResultsColumn06.Name = "ResultsColumn06"
        Me.ResultsColumn06.ReadOnly = True
        '
        'ResultsColumn07
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultsColumn07.DefaultCellStyle = DataGridViewCellStyle6
        Me.ResultsColumn07.HeaderText = "Labour Charges"
        Me.ResultsColumn07.Name = "ResultsColumn07"
        Me.ResultsColumn07.ReadOnly = True
        '
        'ResultsColumn08
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultsColumn08.DefaultCellStyle = DataGridViewCellStyle7
        Me.ResultsColumn08.HeaderText = "Loader Charges"
        Me.ResultsColumn08.Name = "ResultsColumn08"
        Me.ResultsColumn08.ReadOnly = True
        '
        'ResultsColumn09
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultsColumn09.DefaultCellStyle = DataGridViewCellStyle8
        Me.ResultsColumn09.HeaderText = "Other Charges"
        Me.ResultsColumn09.Name = "ResultsColumn09"
        Me.ResultsColumn09.ReadOnly = True
        Me.ResultsColumn09.Visible = False
        Me.ResultsColumn09.Width = 120
        '
        'ResultsColumn10
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultsColumn10.DefaultCellStyle = DataGridViewCellStyle9
        Me.ResultsColumn10.HeaderText = "TRN Charges"
        Me.ResultsColumn10.Name = "ResultsColumn10"
        Me.ResultsColumn10.ReadOnly = True
        '
        'ResultsColumn11
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResultsColumn11.DefaultCellStyle = DataGridViewCellStyle10
        Me.ResultsColumn11.HeaderText = "Stock Code"
        Me.ResultsColumn11.Name = "ResultsColumn11"
        Me.ResultsColumn11.ReadOnly = True
        '
        'DetailsGrid
        '
        Me.DetailsGrid.AllowUserToAddRows = False
        Me.DetailsGrid.AllowUserToDeleteRows = False
        Me.DetailsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Cornsilk
        Me.DetailsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DetailsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetailsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DetailsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SummaryColumn01, Me.SummaryColumn02, Me.SummaryColumn03, Me.SummaryColumn04, Me.SummaryColumn05, Me.SummaryColumn06, Me.SummaryColumn07, Me.SummaryColumn08, Me.SummaryColumn09, Me.SummaryColumn10, Me.SummaryColumn11})
        Me.DetailsGrid.Location = New System.Drawing.Point(6, 6)
        Me.DetailsGrid.Name = "DetailsGrid"
        Me.DetailsGrid.ReadOnly = True
        Me.DetailsGrid.RowHeadersWidth = 21
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGrid.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DetailsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailsGrid.Size = New System.Drawing.Size(947, 564)
        Me.DetailsGrid.TabIndex = 288
        '
        'ResultGrid
        '
        Me.ResultGrid.AllowUserToAddRows = False
        Me.ResultGrid.AllowUserToDeleteRows = False
        Me.ResultGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Cornsilk
        Me.ResultGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.ResultGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.ResultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HistoryColumn01, Me.HistoryColumn02, Me.HistoryColumn03, Me.HistoryColumn04, Me.HistoryColumn05, Me.HistoryColumn06, Me.HistoryColumn07, Me.HistoryColumn08, Me.HistoryColumn09, Me.HistoryColumn10, Me.HistoryColumn11, Me.HistoryColumn12, Me.HistoryColumn13})
        Me.ResultGrid.Location = New System.Drawing.Point(6, 6)
        Me.ResultGrid.Name = "ResultGrid"
        Me.ResultGrid.ReadOnly = True
        Me.ResultGrid.RowHeadersWidth = 21
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultGrid.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.ResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultGrid.Size = New System.Drawing.Size(947, 564)
        Me.ResultGrid.TabIndex = 289
        '
        'HistoryColumn01
        '
        Me.HistoryColumn01.HeaderText = "Cust Code"
        Me.HistoryColumn01.Name = "HistoryColumn01"
        Me.HistoryColumn01.ReadOnly = True
        Me.HistoryColumn01.Visible = False
        '
        'HistoryColumn02
        '
        Me.HistoryColumn02.HeaderText = "Salesman"
        Me.HistoryColumn02.Name = "HistoryColumn02"
        Me.HistoryColumn02.ReadOnly = True
        Me.HistoryColumn02.Visible = False
        Me.HistoryColumn02.Width = 250
        '
        'HistoryColumn03
        '
        Me.HistoryColumn03.HeaderText = "Sal Code"
        Me.HistoryColumn03.Name = "HistoryColumn03"
        Me.HistoryColumn03.ReadOnly = True
        Me.HistoryColumn03.Visible = False
        '
        'HistoryColumn04
        '
        Me.HistoryColumn04.HeaderText = "Customer"
        Me.HistoryColumn04.Name = "HistoryColumn04"
        Me.HistoryColumn04.ReadOnly = True
        Me.HistoryColumn04.Visible = False
        Me.HistoryColumn04.Width = 250
        '
        'HistoryColumn05
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HistoryColumn05.DefaultCellStyle = DataGridViewCellStyle17
        Me.HistoryColumn05.HeaderText = "WH"
        Me.HistoryColumn05.Name = "HistoryColumn05"
        Me.HistoryColumn05.ReadOnly = True
        Me.HistoryColumn05.Width = 50
        '
        'HistoryColumn06
        '
        Me.HistoryColumn06.HeaderText = "Stock"
        Me.HistoryColumn06.Name = "HistoryColumn06"
        Me.HistoryColumn06.ReadOnly = True
        Me.HistoryColumn06.Width = 250
        '
        'HistoryColumn07
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HistoryColumn07.DefaultCellStyle = DataGridViewCellStyle18
        Me.HistoryColumn07.HeaderText = "Grand Total"
        Me.HistoryColumn07.Name = "HistoryColumn07"
        Me.HistoryColumn07.ReadOnly = True
        '
        'HistoryColumn08
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HistoryColumn08.DefaultCellStyle = DataGridViewCellStyle19
        Me.HistoryColumn08.HeaderText = "Pre Tax"
        Me.HistoryColumn08.Name = "HistoryColumn08"
        Me.HistoryColumn08.ReadOnly = True
        '
        'HistoryColumn09
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HistoryColumn09.DefaultCellStyle = DataGridViewCellStyle20
        Me.HistoryColumn09.HeaderText = "Tax Rate"
        Me.HistoryColumn09.Name = "HistoryColumn09"
        Me.HistoryColumn09.ReadOnly = True
        '
        'HistoryColumn10
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HistoryColumn10.DefaultCellStyle = DataGridViewCellStyle21
        Me.HistoryColumn10.HeaderText = "Tax Amount"
        Me.HistoryColumn10.Name = "HistoryColumn10"
        Me.HistoryColumn10.ReadOnly = True
        '
        'HistoryColumn11
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HistoryColumn11.DefaultCellStyle = DataGridViewCellStyle22
        Me.HistoryColumn11.HeaderText = "Input TRN"
        Me.HistoryColumn11.Name = "HistoryColumn11"
        Me.HistoryColumn11.ReadOnly = True
        Me.HistoryColumn11.Visible = False
        Me.HistoryColumn11.Width = 120
        '
        'HistoryColumn12
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HistoryColumn12.DefaultCellStyle = DataGridViewCellStyle23
        Me.HistoryColumn12.HeaderText = "TRN Charges"
        Me.HistoryColumn12.Name = "HistoryColumn12"
        Me.HistoryColumn12.ReadOnly = True
        '
        'HistoryColumn13
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HistoryColumn13.DefaultCellStyle = DataGridViewCellStyle24
        Me.HistoryColumn13.HeaderText = "Cus Code"
        Me.HistoryColumn13.Name = "HistoryColumn13"
        Me.HistoryColumn13.ReadOnly = True
        '
        'LevelTextBox
        '
        Me.LevelTextBox.Location = New System.Drawing.Point(654, 12)
        Me.LevelTextBox.Name = "LevelTextBox"
        Me.LevelTextBox.Size = New System.Drawing.Size(79, 20)
        Me.LevelTextBox.TabIndex = 290
        Me.LevelTextBox.Visible = False
        '
        'DecreaseButton
        '
        Me.DecreaseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.DecreaseButton.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecreaseButton.Location = New System.Drawing.Point(235, 10)
        Me.DecreaseButton.Name = "DecreaseButton"
        Me.DecreaseButton.Size = New System.Drawing.Size(75, 23)
        Me.DecreaseButton.TabIndex = 291
        Me.DecreaseButton.Text = ""
        Me.DecreaseButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ClearButton.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.Location = New System.Drawing.Point(316, 10)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.ClearButton.TabIndex = 292
        Me.ClearButton.Text = ""
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'RunButton
        '
        Me.RunButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.RunButton.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunButton.Location = New System.Drawing.Point(856, 10)
        Me.RunButton.Name = "RunButton"
        Me.RunButton.Size = New System.Drawing.Size(58, 23)
        Me.RunButton.TabIndex = 293
        Me.RunButton.Text = ""
        Me.RunButton.UseVisualStyleBackColor = True
        '
        'ExportGrid
        '
        Me.ExportGrid.AllowUserToAddRows = False
        Me.ExportGrid.AllowUserToDeleteRows = False
        Me.ExportGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Cornsilk
        Me.ExportGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.ExportGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ExportGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.ExportGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ExportGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ExportColumn01, Me.ExportColumn02, Me.ExportColumn03, Me.ExportColumn04, Me.ExportColumn05, Me.ExportColumn06, Me.ExportColumn07, Me.ExportColumn08, Me.ExportColumn09, Me.ExportColumn10, Me.ExportColumn11, Me.ExportColumn12, Me.ExportColumn13})
        Me.ExportGrid.Location = New System.Drawing.Point(6, 6)
        Me.ExportGrid.Name = "ExportGrid"
        Me.ExportGrid.ReadOnly = True
        Me.ExportGrid.RowHeadersWidth = 21
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle27.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportGrid.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.ExportGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ExportGrid.Size = New System.Drawing.Size(947, 564)
        Me.ExportGrid.TabIndex = 294
        Me.ExportGrid.Visible = False
        '
        'ExportProgressBar
        '
        Me.ExportProgressBar.Location = New System.Drawing.Point(397, 17)
        Me.ExportProgressBar.Name = "ExportProgressBar"
        Me.ExportProgressBar.Size = New System.Drawing.Size(165, 15)
        Me.ExportProgressBar.[Step] = 1
        Me.ExportProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ExportProgressBar.TabIndex = 296
        '
        'LogGrid
        '
        Me.LogGrid.AllowUserToAddRows = False
        Me.LogGrid.AllowUserToDeleteRows = False
        Me.LogGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.Cornsilk
        Me.LogGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LogGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.LogGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LogGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LogColumn01, Me.LogColumn02, Me.LogColumn03, Me.LogColumn04, Me.LogColumn05, Me.LogColumn06, Me.LogColumn07, Me.LogColumn08})
        Me.LogGrid.Location = New System.Drawing.Point(739, 10)
        Me.LogGrid.Name = "LogGrid"
        Me.LogGrid.ReadOnly = True
        Me.LogGrid.RowHeadersWidth = 21
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle30.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogGrid.RowsDefaultCellStyle = DataGridViewCellStyle30
        Me.LogGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.LogGrid.Size = New System.Drawing.Size(111, 25)
        Me.LogGrid.TabIndex = 385
        '
        'LogColumn01
        '
        Me.LogColumn01.HeaderText = "Cust Code"
        Me.LogColumn01.Name = "LogColumn01"
        Me.LogColumn01.ReadOnly = True
        '
        'LogColumn02
        '
        Me.LogColumn02.HeaderText = "Tax Amount"
        Me.LogColumn02.Name = "LogColumn02"
        Me.LogColumn02.ReadOnly = True
        '
        'LogColumn03
        '
        Me.LogColumn03.HeaderText = "Tax Payable"
        Me.LogColumn03.Name = "LogColumn03"
        Me.LogColumn03.ReadOnly = True
        '
        'LogColumn04
        '
        Me.LogColumn04.HeaderText = "FED Tax"
        Me.LogColumn04.Name = "LogColumn04"
        Me.LogColumn04.ReadOnly = True
        '
        'LogColumn05
        '
        Me.LogColumn05.HeaderText = "GST"
        Me.LogColumn05.Name = "LogColumn05"
        Me.LogColumn05.ReadOnly = True
        '
        'LogColumn06
        '
        Me.LogColumn06.HeaderText = "Tax Amount"
        Me.LogColumn06.Name = "LogColumn06"
        Me.LogColumn06.ReadOnly = True
        '
        'LogColumn07
        '
        Me.LogColumn07.HeaderText = "Input TRN"
        Me.LogColumn07.Name = "LogColumn07"
        Me.LogColumn07.ReadOnly = True
        '
        'LogColumn08
        '
        Me.LogColumn08.HeaderText = "Grand Total"
        Me.LogColumn08.Name = "LogColumn08"
        Me.LogColumn08.ReadOnly = True
        '
        'ReloadButton
        '
        Me.ReloadButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ReloadButton.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReloadButton.Location = New System.Drawing.Point(920, 10)
        Me.ReloadButton.Name = "ReloadButton"
        Me.ReloadButton.Size = New System.Drawing.Size(58, 23)
        Me.ReloadButton.TabIndex = 386
        Me.ReloadButton.Text = ""
        Me.ReloadButton.UseVisualStyleBackColor = True
        '
        'ExportSaveDialog
        '
        Me.ExportSaveDialog.Filter = ""
        '
        'ExportColumn01
        '
        Me.ExportColumn01.HeaderText = "Purch Code"
        Me.ExportColumn01.Name = "ExportColumn01"
        Me.ExportColumn01.ReadOnly = True
        Me.ExportColumn01.Visible = False
        '
        'ExportColumn02
        '
        Me.ExportColumn02.HeaderText = "Customer"
        Me.ExportColumn02.Name = "ExportColumn02"
        Me.ExportColumn02.ReadOnly = True
        Me.ExportColumn02.Visible = False
        Me.ExportColumn02.Width = 250
        '
        'ExportColumn03
        '
        Me.ExportColumn03.HeaderText = "Salesman"
        Me.ExportColumn03.Name = "ExportColumn03"
        Me.ExportColumn03.ReadOnly = True
        Me.ExportColumn03.Visible = False
        '
        'ExportColumn04
        '
        Me.ExportColumn04.HeaderText = "Cust Code"
        Me.ExportColumn04.Name = "ExportColumn04"
        Me.ExportColumn04.ReadOnly = True
        Me.ExportColumn04.Visible = False
        Me.ExportColumn04.Width = 250
        '
        'ExportColumn05
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExportColumn05.DefaultCellStyle = DataGridViewCellStyle31
        Me.ExportColumn05.HeaderText = "Cust Code"
        Me.ExportColumn05.Name = "ExportColumn05"
        Me.ExportColumn05.ReadOnly = True
        Me.ExportColumn05.Visible = False
        Me.ExportColumn05.Width = 50
        '
        'ExportColumn06
        '
        Me.ExportColumn06.HeaderText = "Tax Amount"
        Me.ExportColumn06.Name = "ExportColumn06"
        Me.ExportColumn06.ReadOnly = True
        Me.ExportColumn06.Width = 250
        '
        'ExportColumn07
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExportColumn07.DefaultCellStyle = DataGridViewCellStyle32
        Me.ExportColumn07.HeaderText = "Tax Payable"
        Me.ExportColumn07.Name = "ExportColumn07"
        Me.ExportColumn07.ReadOnly = True
        '
        'ExportColumn08
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExportColumn08.DefaultCellStyle = DataGridViewCellStyle33
        Me.ExportColumn08.HeaderText = "FED Tax"
        Me.ExportColumn08.Name = "ExportColumn08"
        Me.ExportColumn08.ReadOnly = True
        '
        'ExportColumn09
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExportColumn09.DefaultCellStyle = DataGridViewCellStyle34
        Me.ExportColumn09.HeaderText = "GST"
        Me.ExportColumn09.Name = "ExportColumn09"
        Me.ExportColumn09.ReadOnly = True
        '
        'ExportColumn10
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExportColumn10.DefaultCellStyle = DataGridViewCellStyle35
        Me.ExportColumn10.HeaderText = "Grand Total"
        Me.ExportColumn10.Name = "ExportColumn10"
        Me.ExportColumn10.ReadOnly = True
        '
        'ExportColumn11
        '
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExportColumn11.DefaultCellStyle = DataGridViewCellStyle36
        Me.ExportColumn11.HeaderText = "Input TRN"
        Me.ExportColumn11.Name = "ExportColumn11"
        Me.ExportColumn11.ReadOnly = True
        Me.ExportColumn11.Visible = False
        Me.ExportColumn11.Width = 120
        '
        'ExportColumn12
        '
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExportColumn12.DefaultCellStyle = DataGridViewCellStyle37
        Me.ExportColumn12.HeaderText = "Grand Total"
        Me.ExportColumn12.Name = "ExportColumn12"
        Me.ExportColumn12.ReadOnly = True
        '
        'ExportColumn13
        '
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExportColumn13.DefaultCellStyle = DataGridViewCellStyle38
        Me.ExportColumn13.HeaderText = "Stock Code"
        Me.ExportColumn13.Name = "ExportColumn13"
        Me.ExportColumn13.ReadOnly = True
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.SummaryTab)
        Me.MainTabControl.Controls.Add(Me.DetailsTab)
        Me.MainTabControl.Controls.Add(Me.ExportTab)
        Me.MainTabControl.Controls.Add(Me.SettingsTab)
        Me.MainTabControl.Location = New System.Drawing.Point(11, 41)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(967, 602)
        Me.MainTabControl.TabIndex = 387
        '
        'ExportTab
        '
        Me.ExportTab.Controls.Add(Me.ExportGrid)
        Me.ExportTab.Location = New System.Drawing.Point(4, 22)
        Me.ExportTab.Name = "ExportTab"
        Me.ExportTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ExportTab.Size = New System.Drawing.Size(959, 576)
        Me.ExportTab.TabIndex = 0
        Me.ExportTab.Text = ""
        Me.ExportTab.UseVisualStyleBackColor = True
        '
        'DetailsTab
        '
        Me.DetailsTab.Controls.Add(Me.ResultGrid)
        Me.DetailsTab.Location = New System.Drawing.Point(4, 22)
        Me.DetailsTab.Name = "DetailsTab"
        Me.DetailsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DetailsTab.Size = New System.Drawing.Size(959, 576)
        Me.DetailsTab.TabIndex = 1
        Me.DetailsTab.Text = ""
        Me.DetailsTab.UseVisualStyleBackColor = True
        '
        'SummaryTab
        '
        Me.SummaryTab.Controls.Add(Me.DetailsGrid)
        Me.SummaryTab.Location = New System.Drawing.Point(4, 22)
        Me.SummaryTab.Name = "SummaryTab"
        Me.SummaryTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SummaryTab.Size = New System.Drawing.Size(959, 576)
        Me.SummaryTab.TabIndex = 2
        Me.SummaryTab.Text = ""
        Me.SummaryTab.UseVisualStyleBackColor = True
        '
        'SettingsTab
        '
        Me.SettingsTab.Controls.Add(Me.MainGrid)
        Me.SettingsTab.Location = New System.Drawing.Point(4, 22)
        Me.SettingsTab.Name = "SettingsTab"
        Me.SettingsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SettingsTab.Size = New System.Drawing.Size(959, 576)
        Me.SettingsTab.TabIndex = 3
        Me.SettingsTab.Text = "Customer"
        Me.SettingsTab.UseVisualStyleBackColor = True
        '
        'SummaryColumn01
        '
        Me.SummaryColumn01.HeaderText = "Purch Code"
        Me.SummaryColumn01.Name = "SummaryColumn01"
        Me.SummaryColumn01.ReadOnly = True
        Me.SummaryColumn01.Visible = False
        '
        'SummaryColumn02
        '
        Me.SummaryColumn02.HeaderText = "Salesman"
        Me.SummaryColumn02.Name = "SummaryColumn02"
        Me.SummaryColumn02.ReadOnly = True
        Me.SummaryColumn02.Visible = False
        Me.SummaryColumn02.Width = 250
        '
        'SummaryColumn03
        '
        Me.SummaryColumn03.HeaderText = "Salesman"
        Me.SummaryColumn03.Name = "SummaryColumn03"
        Me.SummaryColumn03.ReadOnly = True
        Me.SummaryColumn03.Visible = False
        '
        'SummaryColumn04
        '
        Me.SummaryColumn04.HeaderText = "Cust Code"
        Me.SummaryColumn04.Name = "SummaryColumn04"
        Me.SummaryColumn04.ReadOnly = True
        Me.SummaryColumn04.Width = 250
        '
        'SummaryColumn05
        '
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn05.DefaultCellStyle = DataGridViewCellStyle39
        Me.SummaryColumn05.HeaderText = ""
        Me.SummaryColumn05.Name = "SummaryColumn05"
        Me.SummaryColumn05.ReadOnly = True
        '
        'SummaryColumn06
        '
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn06.DefaultCellStyle = DataGridViewCellStyle40
        Me.SummaryColumn06.HeaderText = "FED Tax"
        Me.SummaryColumn06.Name = "SummaryColumn06"
        Me.SummaryColumn06.ReadOnly = True
        '
        'SummaryColumn07
        '
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn07.DefaultCellStyle = DataGridViewCellStyle41
        Me.SummaryColumn07.HeaderText = ""
        Me.SummaryColumn07.Name = "SummaryColumn07"
        Me.SummaryColumn07.ReadOnly = True
        '
        'SummaryColumn08
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn08.DefaultCellStyle = DataGridViewCellStyle42
        Me.SummaryColumn08.HeaderText = "Grand Total"
        Me.SummaryColumn08.Name = "SummaryColumn08"
        Me.SummaryColumn08.ReadOnly = True
        '
        'SummaryColumn09
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn09.DefaultCellStyle = DataGridViewCellStyle43
        Me.SummaryColumn09.HeaderText = "Other Charges"
        Me.SummaryColumn09.Name = "SummaryColumn09"
        Me.SummaryColumn09.ReadOnly = True
        Me.SummaryColumn09.Width = 120
        '
        'SummaryColumn10
        '
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn10.DefaultCellStyle = DataGridViewCellStyle44
        Me.SummaryColumn10.HeaderText = ""
        Me.SummaryColumn10.Name = "SummaryColumn10"
        Me.SummaryColumn10.ReadOnly = True
        '
        'SummaryColumn11
        '
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn11.DefaultCellStyle = DataGridViewCellStyle45
        Me.SummaryColumn11.HeaderText = "Cus Code"
        Me.SummaryColumn11.Name = "SummaryColumn11"
        Me.SummaryColumn11.ReadOnly = True
        '
        'ReportForm21
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 655)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.ReloadButton)
        Me.Controls.Add(Me.LogGrid)
        Me.Controls.Add(Me.ExportProgressBar)
        Me.Controls.Add(Me.RunButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.DecreaseButton)
        Me.Controls.Add(Me.LevelTextBox)
        Me.Controls.Add(Me.DatePicker)
        Me.Controls.Add(Me.DateLabel)
        Me.Controls.Add(Me.SearchButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "ReportForm21"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PURCHASE"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabControl.ResumeLayout(False)
        Me.ExportTab.ResumeLayout(False)
        Me.DetailsTab.ResumeLayout(False)
        Me.SummaryTab.ResumeLayout(False)
        Me.SettingsTab.ResumeLayout(False)
        AddHandler Me.DatePicker.KeyPress, AddressOf Me.OnKeyPress
        AddHandler Me.SearchButton.Click, AddressOf Me.OnResetClick
        AddHandler Me.MainGrid.CellDoubleClick, AddressOf Me.OnLevelOneCellClick
        AddHandler Me.DetailsGrid.CellDoubleClick, AddressOf Me.OnLevelTwoCellClick
        AddHandler Me.ResultGrid.CellDoubleClick, AddressOf Me.HandleCellClick
        AddHandler Me.ResultGrid.KeyDown, AddressOf Me.HandleKeyShortcut
        AddHandler Me.LevelTextBox.TextChanged, AddressOf Me.OnLevelChanged
        AddHandler Me.DecreaseButton.Click, AddressOf Me.OnDecreaseClick
        AddHandler Me.ClearButton.Click, AddressOf Me.OnIncreaseClick
        AddHandler Me.RunButton.Click, AddressOf Me.OnExportClick
        AddHandler Me.ReloadButton.Click, AddressOf Me.HandleFormLoad
        AddHandler Me.ExportSaveDialog.FileOk, AddressOf Me.OnFormClosing
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

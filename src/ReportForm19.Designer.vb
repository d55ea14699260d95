<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm19
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ForwardButton = New System.Windows.Forms.Button()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.LoadProgressBar = New System.Windows.Forms.ProgressBar()
        Me.StepTextBox = New System.Windows.Forms.TextBox()
        Me.RestoreButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.LedgerGrid = New System.Windows.Forms.DataGridView()
        Me.LedgerColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailGrid = New System.Windows.Forms.DataGridView()
        Me.DetailColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryGrid = New System.Windows.Forms.DataGridView()
        Me.SummaryColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainGrid = New System.Windows.Forms.DataGridView()
        Me.MainColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SecondRestoreButton = New System.Windows.Forms.Button()
        CType(Me.LedgerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.ForeColor = System.Drawing.Color.Black
        Me.DateLabel.Location = New System.Drawing.Point(4, 14)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(41, 13)
        Me.DateLabel.TabIndex = 106
        Me.DateLabel.Text = "Tanggal"
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = "dd-MM-yyyy"
        Me.DatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(51, 10)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(93, 21)
        Me.DatePicker.TabIndex = 0
        '
        'ForwardButton
        '
        Me.ForwardButton.BackColor = System.Drawing.SystemColors.Control
        Me.ForwardButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForwardButton.Image = CType(ImageResources.re, System.Drawing.Image)
        Me.ForwardButton.Location = New System.Drawing.Point(306, 6)
        Me.ForwardButton.Name = "ForwardButton"
        Me.ForwardButton.Size = New System.Drawing.Size(65, 29)
        Me.ForwardButton.TabIndex = 4
        Me.ForwardButton.Text = "Refresh"
        Me.ForwardButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ForwardButton.UseVisualStyleBackColor = False
        '
        'BackButton
        '
        Me.BackButton.BackColor = System.Drawing.SystemColors.Control
        Me.BackButton.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackButton.Image = CType(ImageResources.pd, System.Drawing.Image)
        Me.BackButton.Location = New System.Drawing.Point(235, 6)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(65, 29)
        Me.BackButton.TabIndex = 3
        Me.BackButton.Text = "Print"
        Me.BackButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackButton.UseVisualStyleBackColor = False
        '
        'ShowButton
        '
        Me.ShowButton.BackColor = System.Drawing.SystemColors.Control
        Me.ShowButton.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowButton.Image = CType(ImageResources.ic_search_24px, System.Drawing.Image)
        Me.ShowButton.Location = New System.Drawing.Point(150, 6)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(79, 29)
        Me.ShowButton.TabIndex = 1
        Me.ShowButton.Text = "Tampilkan"
        Me.ShowButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ShowButton.UseVisualStyleBackColor = False
        '
        'LoadProgressBar
        '
        Me.LoadProgressBar.Location = New System.Drawing.Point(377, 8)
        Me.LoadProgressBar.Name = "LoadProgressBar"
        Me.LoadProgressBar.Size = New System.Drawing.Size(360, 23)
        Me.LoadProgressBar.TabIndex = 110
        '
        'StepTextBox
        '
        Me.StepTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.StepTextBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StepTextBox.Location = New System.Drawing.Point(672, 10)
        Me.StepTextBox.MaxLength = 7
        Me.StepTextBox.Name = "StepTextBox"
        Me.StepTextBox.Size = New System.Drawing.Size(52, 21)
        Me.StepTextBox.TabIndex = 111
        Me.StepTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.StepTextBox.Visible = False
        '
        'RestoreButton
        '
        Me.RestoreButton.BackColor = System.Drawing.SystemColors.Control
        Me.RestoreButton.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestoreButton.Image = CType(ImageResources.ic_restore_page_24px, System.Drawing.Image)
        Me.RestoreButton.Location = New System.Drawing.Point(745, 6)
        Me.RestoreButton.Name = "RestoreButton"
        Me.RestoreButton.Size = New System.Drawing.Size(75, 29)
        Me.RestoreButton.TabIndex = 5
        Me.RestoreButton.Text = "Restore -"
        Me.RestoreButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RestoreButton.UseVisualStyleBackColor = False
        '
        'ExportButton
        '
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Image = CType(ImageResources.new24, System.Drawing.Image)
        Me.ExportButton.Location = New System.Drawing.Point(826, 6)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(79, 29)
        Me.ExportButton.TabIndex = 6
        Me.ExportButton.Text = "Keuangan +"
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(ImageResources.img_excel, System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(911, 6)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(72, 29)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = "Export"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'LedgerGrid
        '
        Me.LedgerGrid.AllowUserToAddRows = False
        Me.LedgerGrid.AllowUserToDeleteRows = False
        Me.LedgerGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.LedgerGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LedgerGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.LedgerGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LedgerGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LedgerColumn1, Me.LedgerColumn2, Me.LedgerColumn3, Me.LedgerColumn4, Me.LedgerColumn5, Me.LedgerColumn6, Me.LedgerColumn7, Me.LedgerColumn8})
        Me.LedgerGrid.Location = New System.Drawing.Point(443, 7)
        Me.LedgerGrid.MultiSelect = False
        Me.LedgerGrid.Name = "LedgerGrid"
        Me.LedgerGrid.ReadOnly = True
        Me.LedgerGrid.RowHeadersWidth = 21
        Me.LedgerGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedgerGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.LedgerGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LedgerGrid.Size = New System.Drawing.Size(223, 27)
        Me.LedgerGrid.TabIndex = 115
        Me.LedgerGrid.Visible = False
        '
        'LedgerColumn1
        '
        Me.LedgerColumn1.HeaderText = "No. Referensi"
        Me.LedgerColumn1.Name = "Column1"
        Me.LedgerColumn1.ReadOnly = True
        '
        'LedgerColumn2
        '
        Me.LedgerColumn2.HeaderText = "Tanggal"
        Me.LedgerColumn2.Name = "Column2"
        Me.LedgerColumn2.ReadOnly = True
        '
        'LedgerColumn3
        '
        Me.LedgerColumn3.HeaderText = "No. Polisi"
        Me.LedgerColumn3.Name = "Column3"
        Me.LedgerColumn3.ReadOnly = True
        '
        'LedgerColumn4
        '
        Me.LedgerColumn4.HeaderText = "Nama Kendaraan"
        Me.LedgerColumn4.Name = "Column4"
        Me.LedgerColumn4.ReadOnly = True
        '
        'LedgerColumn5
        '
        Me.LedgerColumn5.HeaderText = "Kondisi"
        Me.LedgerColumn5.Name = "Column5"
        Me.LedgerColumn5.ReadOnly = True
        '
        'LedgerColumn6
        '
        Me.LedgerColumn6.HeaderText = "Status"
        Me.LedgerColumn6.Name = "Insentive Lain"
        Me.LedgerColumn6.ReadOnly = True
        '
        'LedgerColumn7
        '
        Me.LedgerColumn7.HeaderText = "Order"
        Me.LedgerColumn7.Name = "Column7"
        Me.LedgerColumn7.ReadOnly = True
        '
        'LedgerColumn8
        '
        Me.LedgerColumn8.HeaderText = "Lokasi"
        Me.LedgerColumn8.Name = "Column8"
        Me.LedgerColumn8.ReadOnly = True
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me.DetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DetailGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetailColumn1, Me.DetailColumn2, Me.DetailColumn3, Me.DetailColumn4, Me.DetailColumn5, Me.DetailColumn6, Me.DetailColumn7, Me.DetailColumn8, Me.DetailColumn9, Me.DetailColumn10, Me.DetailColumn11})
        Me.DetailGrid.Location = New System.Drawing.Point(6, 44)
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.ReadOnly = True
        Me.DetailGrid.RowHeadersWidth = 21
        Me.DetailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGrid.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailGrid.Size = New System.Drawing.Size(977, 599)
        Me.DetailGrid.TabIndex = 116
        '
        'DetailColumn1
        '
        Me.DetailColumn1.HeaderText = "Nama Kendaraan"
        Me.DetailColumn1.Name = "Column9"
        Me.DetailColumn1.ReadOnly = True
        Me.DetailColumn1.Visible = False
        '
        'DetailColumn2
        '
        Me.DetailColumn2.HeaderText = "No. Polisi"
        Me.DetailColumn2.Name = "Column10"
        Me.DetailColumn2.ReadOnly = True
        Me.DetailColumn2.Visible = False
        '
        'DetailColumn3
        '
        Me.DetailColumn3.HeaderText = "Tanggal"
        Me.DetailColumn3.Name = "Column11"
        Me.DetailColumn3.ReadOnly = True
        Me.DetailColumn3.Visible = False
        '
        'DetailColumn4
        '
        Me.DetailColumn4.HeaderText = "Lokasi"
        Me.DetailColumn4.Name = "Column12"
        Me.DetailColumn4.ReadOnly = True
        Me.DetailColumn4.Width = 250
        '
        'DetailColumn5
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DetailColumn5.HeaderText = "Freight"
        Me.DetailColumn5.Name = "Column13"
        Me.DetailColumn5.ReadOnly = True
        '
        'DetailColumn6
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn6.DefaultCellStyle = DataGridViewCellStyle8
        Me.DetailColumn6.HeaderText = "Insentive"
        Me.DetailColumn6.Name = "Column14"
        Me.DetailColumn6.ReadOnly = True
        '
        'DetailColumn7
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.DetailColumn7.HeaderText = "Tambahan"
        Me.DetailColumn7.Name = "Column15"
        Me.DetailColumn7.ReadOnly = True
        '
        'DetailColumn8
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn8.DefaultCellStyle = DataGridViewCellStyle10
        Me.DetailColumn8.HeaderText = "Insentive Lain"
        Me.DetailColumn8.Name = "Column16"
        Me.DetailColumn8.ReadOnly = True
        '
        'DetailColumn9
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn9.DefaultCellStyle = DataGridViewCellStyle11
        Me.DetailColumn9.HeaderText = "Lain-Lain"
        Me.DetailColumn9.Name = "Column17"
        Me.DetailColumn9.ReadOnly = True
        Me.DetailColumn9.Visible = False
        '
        'DetailColumn10
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn10.DefaultCellStyle = DataGridViewCellStyle12
        Me.DetailColumn10.HeaderText = "Diterima(Lebih)"
        Me.DetailColumn10.Name = "Column18"
        Me.DetailColumn10.ReadOnly = True
        '
        'DetailColumn11
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DetailColumn11.DefaultCellStyle = DataGridViewCellStyle13
        Me.DetailColumn11.HeaderText = "Dibayar(Kurang)"
        Me.DetailColumn11.Name = "Column19"
        Me.DetailColumn11.ReadOnly = True
        '
        'SummaryGrid
        '
        Me.SummaryGrid.AllowUserToAddRows = False
        Me.SummaryGrid.AllowUserToDeleteRows = False
        Me.SummaryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Cornsilk
        Me.SummaryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.SummaryGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummaryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.SummaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SummaryColumn1, Me.SummaryColumn2, Me.SummaryColumn3, Me.SummaryColumn4, Me.SummaryColumn5, Me.SummaryColumn6, Me.SummaryColumn7, Me.SummaryColumn8, Me.SummaryColumn9, Me.SummaryColumn10, Me.SummaryColumn11, Me.SummaryColumn12, Me.SummaryColumn13})
        Me.SummaryGrid.Location = New System.Drawing.Point(6, 44)
        Me.SummaryGrid.Name = "SummaryGrid"
        Me.SummaryGrid.ReadOnly = True
        Me.SummaryGrid.RowHeadersWidth = 21
        Me.SummaryGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGrid.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.SummaryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.SummaryGrid.Size = New System.Drawing.Size(977, 599)
        Me.SummaryGrid.TabIndex = 117
        '
        'SummaryColumn1
        '
        Me.SummaryColumn1.HeaderText = "No. Polisi"
        Me.SummaryColumn1.Name = "Column20"
        Me.SummaryColumn1.ReadOnly = True
        Me.SummaryColumn1.Visible = False
        '
        'SummaryColumn2
        '
        Me.SummaryColumn2.HeaderText = "No. Polisi"
        Me.SummaryColumn2.Name = "Column21"
        Me.SummaryColumn2.ReadOnly = True
        Me.SummaryColumn2.Visible = False
        '
        'SummaryColumn3
        '
        Me.SummaryColumn3.HeaderText = "Tanggal"
        Me.SummaryColumn3.Name = "Column22"
        Me.SummaryColumn3.ReadOnly = True
        Me.SummaryColumn3.Visible = False
        '
        'SummaryColumn4
        '
        Me.SummaryColumn4.HeaderText = "Jam"
        Me.SummaryColumn4.Name = "Column23"
        Me.SummaryColumn4.ReadOnly = True
        Me.SummaryColumn4.Visible = False
        '
        'SummaryColumn5
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SummaryColumn5.DefaultCellStyle = DataGridViewCellStyle17
        Me.SummaryColumn5.HeaderText = "Row"
        Me.SummaryColumn5.Name = "Column24"
        Me.SummaryColumn5.ReadOnly = True
        Me.SummaryColumn5.Width = 50
        '
        'SummaryColumn6
        '
        Me.SummaryColumn6.HeaderText = "Uraian"
        Me.SummaryColumn6.Name = "Column25"
        Me.SummaryColumn6.ReadOnly = True
        Me.SummaryColumn6.Width = 250
        '
        'SummaryColumn7
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn7.DefaultCellStyle = DataGridViewCellStyle18
        Me.SummaryColumn7.HeaderText = "Masuk"
        Me.SummaryColumn7.Name = "Column26"
        Me.SummaryColumn7.ReadOnly = True
        '
        'SummaryColumn8
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn8.DefaultCellStyle = DataGridViewCellStyle19
        Me.SummaryColumn8.HeaderText = "Insentive"
        Me.SummaryColumn8.Name = "Column27"
        Me.SummaryColumn8.ReadOnly = True
        '
        'SummaryColumn9
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn9.DefaultCellStyle = DataGridViewCellStyle20
        Me.SummaryColumn9.HeaderText = "Tambahan"
        Me.SummaryColumn9.Name = "Column28"
        Me.SummaryColumn9.ReadOnly = True
        '
        'SummaryColumn10
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn10.DefaultCellStyle = DataGridViewCellStyle21
        Me.SummaryColumn10.HeaderText = "Insentive S"
        Me.SummaryColumn10.Name = "Column29"
        Me.SummaryColumn10.ReadOnly = True
        '
        'SummaryColumn11
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn11.DefaultCellStyle = DataGridViewCellStyle22
        Me.SummaryColumn11.HeaderText = "Lain-Lain"
        Me.SummaryColumn11.Name = "Column30"
        Me.SummaryColumn11.ReadOnly = True
        Me.SummaryColumn11.Visible = False
        '
        'SummaryColumn12
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn12.DefaultCellStyle = DataGridViewCellStyle23
        Me.SummaryColumn12.HeaderText = "Insentive"
        Me.SummaryColumn12.Name = "Column31"
        Me.SummaryColumn12.ReadOnly = True
        '
        'SummaryColumn13
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SummaryColumn13.DefaultCellStyle = DataGridViewCellStyle24
        Me.SummaryColumn13.HeaderText = "Saldo"
        Me.SummaryColumn13.Name = "Column32"
        Me.SummaryColumn13.ReadOnly = True
        '
        'MainGrid
        '
        Me.MainGrid.AllowUserToAddRows = False
        Me.MainGrid.AllowUserToDeleteRows = False
        Me.MainGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Cornsilk
        Me.MainGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.MainGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MainGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.MainGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MainGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MainColumn1, Me.MainColumn2, Me.MainColumn3, Me.MainColumn4, Me.MainColumn5, Me.MainColumn6, Me.MainColumn7, Me.MainColumn8, Me.MainColumn9, Me.MainColumn10, Me.MainColumn11})
        Me.MainGrid.Location = New System.Drawing.Point(6, 44)
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ReadOnly = True
        Me.MainGrid.RowHeadersWidth = 21
        Me.MainGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGrid.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.MainGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.MainGrid.Size = New System.Drawing.Size(977, 599)
        Me.MainGrid.TabIndex = 118
        '
        'MainColumn1
        '
        Me.MainColumn1.HeaderText = "Nama Kendaraan"
        Me.MainColumn1.Name = "Column33"
        Me.MainColumn1.ReadOnly = True
        Me.MainColumn1.Visible = False
        '
        'MainColumn2
        '
        Me.MainColumn2.HeaderText = "Lokasi"
        Me.MainColumn2.Name = "Column34"
        Me.MainColumn2.ReadOnly = True
        Me.MainColumn2.Width = 250
        '
        'MainColumn3
        '
        Me.MainColumn3.HeaderText = "No. Polisi"
        Me.MainColumn3.Name = "Column35"
        Me.MainColumn3.ReadOnly = True
        Me.MainColumn3.Visible = False
        '
        'MainColumn4
        '
        Me.MainColumn4.HeaderText = "Tanggal"
        Me.MainColumn4.Name = "Column36"
        Me.MainColumn4.ReadOnly = True
        Me.MainColumn4.Visible = False
        '
        'MainColumn5
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MainColumn5.DefaultCellStyle = DataGridViewCellStyle28
        Me.MainColumn5.HeaderText = "Freight"
        Me.MainColumn5.Name = "Column37"
        Me.MainColumn5.ReadOnly = True
        '
        'MainColumn6
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MainColumn6.DefaultCellStyle = DataGridViewCellStyle29
        Me.MainColumn6.HeaderText = "Insentive"
        Me.MainColumn6.Name = "Column38"
        Me.MainColumn6.ReadOnly = True
        '
        'MainColumn7
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MainColumn7.DefaultCellStyle = DataGridViewCellStyle30
        Me.MainColumn7.HeaderText = "Tambahan"
        Me.MainColumn7.Name = "Column39"
        Me.MainColumn7.ReadOnly = True
        '
        'MainColumn8
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MainColumn8.DefaultCellStyle = DataGridViewCellStyle31
        Me.MainColumn8.HeaderText = "Insentive S"
        Me.MainColumn8.Name = "Column40"
        Me.MainColumn8.ReadOnly = True
        '
        'MainColumn9
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MainColumn9.DefaultCellStyle = DataGridViewCellStyle32
        Me.MainColumn9.HeaderText = "Lain-Lain"
        Me.MainColumn9.Name = "Column41"
        Me.MainColumn9.ReadOnly = True
        Me.MainColumn9.Visible = False
        '
        'MainColumn10
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MainColumn10.DefaultCellStyle = DataGridViewCellStyle33
        Me.MainColumn10.HeaderText = "Insentive"
        Me.MainColumn10.Name = "Column42"
        Me.MainColumn10.ReadOnly = True
        '
        'MainColumn11
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MainColumn11.DefaultCellStyle = DataGridViewCellStyle34
        Me.MainColumn11.HeaderText = "Dibayar(Kurang)"
        Me.MainColumn11.Name = "Column43"
        Me.MainColumn11.ReadOnly = True
        '
        'SecondRestoreButton
        '
        Me.SecondRestoreButton.BackColor = System.Drawing.SystemColors.Control
        Me.SecondRestoreButton.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondRestoreButton.Image = CType(ImageResources.pd, System.Drawing.Image)
        Me.SecondRestoreButton.Location = New System.Drawing.Point(235, 6)
        Me.SecondRestoreButton.Name = "SecondRestoreButton"
        Me.SecondRestoreButton.Size = New System.Drawing.Size(65, 29)
        Me.SecondRestoreButton.TabIndex = 3
        Me.SecondRestoreButton.Text = "Restore"
        Me.SecondRestoreButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SecondRestoreButton.UseVisualStyleBackColor = False
        '
        'ReportForm19
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 655)
        Me.Controls.Add(Me.SummaryGrid)
        Me.Controls.Add(Me.LedgerGrid)
        Me.Controls.Add(Me.RestoreButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.StepTextBox)
        Me.Controls.Add(Me.LoadProgressBar)
        Me.Controls.Add(Me.ForwardButton)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.DateLabel)
        Me.Controls.Add(Me.DatePicker)
        Me.Controls.Add(Me.DetailGrid)
        Me.Controls.Add(Me.MainGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "ReportForm19"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laporan Kendaraan"
        CType(Me.LedgerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents DatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents ForwardButton As System.Windows.Forms.Button
    Friend WithEvents LoadProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents StepTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RestoreButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents LedgerGrid As System.Windows.Forms.DataGridView
    Friend WithEvents LedgerColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DetailColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SummaryColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainGrid As System.Windows.Forms.DataGridView
    Friend WithEvents MainColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SecondRestoreButton As System.Windows.Forms.Button
End Class

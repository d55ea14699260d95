Partial Class EntryForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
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
        Me._groupBox1 = New System.Windows.Forms.GroupBox()
        Me.EntryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._label47 = New System.Windows.Forms.Label()
        Me.ApprovalGrid = New System.Windows.Forms.DataGridView()
        Me._dataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineLabel = New System.Windows.Forms.Label()
        Me.CreditTextBox = New System.Windows.Forms.TextBox()
        Me._textBox17 = New System.Windows.Forms.TextBox()
        Me._label46 = New System.Windows.Forms.Label()
        Me._label27 = New System.Windows.Forms.Label()
        Me.ItemsGrid = New System.Windows.Forms.DataGridView()
        Me._dataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._toolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdLabel = New System.Windows.Forms.Label()
        Me.RateTextBox = New System.Windows.Forms.TextBox()
        Me._textBox4 = New System.Windows.Forms.TextBox()
        Me._label1 = New System.Windows.Forms.Label()
        Me.IdTextBox = New System.Windows.Forms.TextBox()
        Me._dateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me._label35 = New System.Windows.Forms.Label()
        Me._label22 = New System.Windows.Forms.Label()
        Me.DiscountRateTextBox = New System.Windows.Forms.TextBox()
        Me._label36 = New System.Windows.Forms.Label()
        Me._label34 = New System.Windows.Forms.Label()
        Me.SummaryGrid = New System.Windows.Forms.DataGridView()
        Me._dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HandlingTextBox = New System.Windows.Forms.TextBox()
        Me._label33 = New System.Windows.Forms.Label()
        Me.ShippingTextBox = New System.Windows.Forms.TextBox()
        Me._label32 = New System.Windows.Forms.Label()
        Me.TaxTextBox = New System.Windows.Forms.TextBox()
        Me._label31 = New System.Windows.Forms.Label()
        Me._label30 = New System.Windows.Forms.Label()
        Me.DetailGrid = New System.Windows.Forms.DataGridView()
        Me._dataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._label28 = New System.Windows.Forms.Label()
        Me._label29 = New System.Windows.Forms.Label()
        Me._textBox18 = New System.Windows.Forms.TextBox()
        Me.TypeCodeLabel = New System.Windows.Forms.Label()
        Me._label14 = New System.Windows.Forms.Label()
        Me._textBox9 = New System.Windows.Forms.TextBox()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me._label13 = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me._label12 = New System.Windows.Forms.Label()
        Me._label10 = New System.Windows.Forms.Label()
        Me.BatchLabel = New System.Windows.Forms.Label()
        Me._textBox6 = New System.Windows.Forms.TextBox()
        Me._label8 = New System.Windows.Forms.Label()
        Me.SequenceLabel = New System.Windows.Forms.Label()
        Me._textBox5 = New System.Windows.Forms.TextBox()
        Me.WeightTextBox = New System.Windows.Forms.TextBox()
        Me._label4 = New System.Windows.Forms.Label()
        Me._label2 = New System.Windows.Forms.Label()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me._textBox1 = New System.Windows.Forms.TextBox()
        Me._panel2 = New System.Windows.Forms.Panel()
        Me.LookupComboBox = New System.Windows.Forms.ComboBox()
        Me._label45 = New System.Windows.Forms.Label()
        Me.KindComboBox = New System.Windows.Forms.ComboBox()
        Me._dateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me._button9 = New System.Windows.Forms.Button()
        Me._label41 = New System.Windows.Forms.Label()
        Me._textBox26 = New System.Windows.Forms.TextBox()
        Me._label42 = New System.Windows.Forms.Label()
        Me._label43 = New System.Windows.Forms.Label()
        Me._textBox27 = New System.Windows.Forms.TextBox()
        Me._label44 = New System.Windows.Forms.Label()
        Me._panel1 = New System.Windows.Forms.Panel()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me._dateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me._button8 = New System.Windows.Forms.Button()
        Me._label37 = New System.Windows.Forms.Label()
        Me._textBox24 = New System.Windows.Forms.TextBox()
        Me._label38 = New System.Windows.Forms.Label()
        Me._label39 = New System.Windows.Forms.Label()
        Me._textBox25 = New System.Windows.Forms.TextBox()
        Me._label40 = New System.Windows.Forms.Label()
        Me.ResultsGrid = New System.Windows.Forms.DataGridView()
        Me.ResultCountLabel = New System.Windows.Forms.Label()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me._label6 = New System.Windows.Forms.Label()
        Me._label7 = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._label15 = New System.Windows.Forms.Label()
        Me._label16 = New System.Windows.Forms.Label()
        Me.RemarksTextBox = New System.Windows.Forms.TextBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.QuantityTextBox = New System.Windows.Forms.TextBox()
        Me._label19 = New System.Windows.Forms.Label()
        Me.UnitPriceTextBox = New System.Windows.Forms.TextBox()
        Me._label20 = New System.Windows.Forms.Label()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me._label21 = New System.Windows.Forms.Label()
        Me._label24 = New System.Windows.Forms.Label()
        Me.MinValueTextBox = New System.Windows.Forms.TextBox()
        Me._label25 = New System.Windows.Forms.Label()
        Me.MaxValueTextBox = New System.Windows.Forms.TextBox()
        Me._button7 = New System.Windows.Forms.Button()
        Me._button1 = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me._button4 = New System.Windows.Forms.Button()
        Me._button5 = New System.Windows.Forms.Button()
        Me._button6 = New System.Windows.Forms.Button()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me._label48 = New System.Windows.Forms.Label()
        Me._groupBox1.SuspendLayout()
        CType(Me.ApprovalGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._contextMenuStrip1.SuspendLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._panel2.SuspendLayout()
        Me._panel1.SuspendLayout()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_groupBox1
        '
        Me._groupBox1.Controls.Add(Me.EntryDatePicker)
        Me._groupBox1.Controls.Add(Me._label47)
        Me._groupBox1.Controls.Add(Me.ApprovalGrid)
        Me._groupBox1.Controls.Add(Me.LineLabel)
        Me._groupBox1.Controls.Add(Me.CreditTextBox)
        Me._groupBox1.Controls.Add(Me._textBox17)
        Me._groupBox1.Controls.Add(Me._label46)
        Me._groupBox1.Controls.Add(Me._label27)
        Me._groupBox1.Controls.Add(Me.ItemsGrid)
        Me._groupBox1.Controls.Add(Me.IdLabel)
        Me._groupBox1.Controls.Add(Me.RateTextBox)
        Me._groupBox1.Controls.Add(Me._textBox4)
        Me._groupBox1.Controls.Add(Me._label1)
        Me._groupBox1.Controls.Add(Me.IdTextBox)
        Me._groupBox1.Controls.Add(Me._dateTimePicker4)
        Me._groupBox1.Controls.Add(Me._label35)
        Me._groupBox1.Controls.Add(Me._label22)
        Me._groupBox1.Controls.Add(Me.DiscountRateTextBox)
        Me._groupBox1.Controls.Add(Me._label36)
        Me._groupBox1.Controls.Add(Me._label34)
        Me._groupBox1.Controls.Add(Me.SummaryGrid)
        Me._groupBox1.Controls.Add(Me.HandlingTextBox)
        Me._groupBox1.Controls.Add(Me._label33)
        Me._groupBox1.Controls.Add(Me.ShippingTextBox)
        Me._groupBox1.Controls.Add(Me._label32)
        Me._groupBox1.Controls.Add(Me.TaxTextBox)
        Me._groupBox1.Controls.Add(Me._label31)
        Me._groupBox1.Controls.Add(Me._label30)
        Me._groupBox1.Controls.Add(Me.DetailGrid)
        Me._groupBox1.Controls.Add(Me._label28)
        Me._groupBox1.Controls.Add(Me._label29)
        Me._groupBox1.Controls.Add(Me._textBox18)
        Me._groupBox1.Controls.Add(Me.TypeCodeLabel)
        Me._groupBox1.Controls.Add(Me._label14)
        Me._groupBox1.Controls.Add(Me._textBox9)
        Me._groupBox1.Controls.Add(Me.DescriptionTextBox)
        Me._groupBox1.Controls.Add(Me._label13)
        Me._groupBox1.Controls.Add(Me.NameTextBox)
        Me._groupBox1.Controls.Add(Me._label12)
        Me._groupBox1.Controls.Add(Me._label10)
        Me._groupBox1.Controls.Add(Me.BatchLabel)
        Me._groupBox1.Controls.Add(Me._textBox6)
        Me._groupBox1.Controls.Add(Me._label8)
        Me._groupBox1.Controls.Add(Me.SequenceLabel)
        Me._groupBox1.Controls.Add(Me._textBox5)
        Me._groupBox1.Controls.Add(Me.WeightTextBox)
        Me._groupBox1.Controls.Add(Me._label4)
        Me._groupBox1.Controls.Add(Me._label2)
        Me._groupBox1.Controls.Add(Me.CodeLabel)
        Me._groupBox1.Controls.Add(Me._textBox1)
        Me._groupBox1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._groupBox1.Location = New System.Drawing.Point(8, 3)
        Me._groupBox1.Name = "GroupBox5"
        Me._groupBox1.Size = New System.Drawing.Size(1081, 335)
        Me._groupBox1.TabIndex = 2
        Me._groupBox1.TabStop = False
        Me._groupBox1.Text = "HEADER"
        '
        'EntryDatePicker
        '
        Me.EntryDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me.EntryDatePicker.Enabled = False
        Me.EntryDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EntryDatePicker.Location = New System.Drawing.Point(164, 67)
        Me.EntryDatePicker.Name = "t15"
        Me.EntryDatePicker.Size = New System.Drawing.Size(95, 21)
        Me.EntryDatePicker.TabIndex = 4
        Me.EntryDatePicker.TabStop = False
        '
        '_label47
        '
        Me._label47.AutoSize = True
        Me._label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label47.ForeColor = System.Drawing.Color.Black
        Me._label47.Location = New System.Drawing.Point(119, 46)
        Me._label47.Name = "Label74"
        Me._label47.Size = New System.Drawing.Size(63, 13)
        Me._label47.TabIndex = 347
        Me._label47.Text = "Tgl Hide (*)"
        Me._label47.Visible = False
        '
        'ApprovalGrid
        '
        Me.ApprovalGrid.AllowUserToAddRows = False
        Me.ApprovalGrid.AllowUserToDeleteRows = False
        Me.ApprovalGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApprovalGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ApprovalGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._dataGridViewTextBoxColumn13, Me._dataGridViewTextBoxColumn14, Me._dataGridViewTextBoxColumn15, Me._dataGridViewTextBoxColumn16, Me._dataGridViewTextBoxColumn17, Me._dataGridViewTextBoxColumn18, Me._dataGridViewTextBoxColumn19, Me._dataGridViewTextBoxColumn20, Me._dataGridViewTextBoxColumn21, Me._dataGridViewTextBoxColumn22, Me._dataGridViewTextBoxColumn23})
        Me.ApprovalGrid.Location = New System.Drawing.Point(546, 17)
        Me.ApprovalGrid.MultiSelect = False
        Me.ApprovalGrid.Name = "t16"
        Me.ApprovalGrid.RowHeadersWidth = 25
        Me.ApprovalGrid.Size = New System.Drawing.Size(528, 123)
        Me.ApprovalGrid.TabIndex = 747
        Me.ApprovalGrid.TabStop = False
        '
        '_dataGridViewTextBoxColumn13
        '
        Me._dataGridViewTextBoxColumn13.HeaderText = "kode_approval"
        Me._dataGridViewTextBoxColumn13.MaxInputLength = 10
        Me._dataGridViewTextBoxColumn13.Name = "c1"
        Me._dataGridViewTextBoxColumn13.ReadOnly = True
        Me._dataGridViewTextBoxColumn13.Visible = False
        '
        '_dataGridViewTextBoxColumn14
        '
        Me._dataGridViewTextBoxColumn14.HeaderText = "Keterangan"
        Me._dataGridViewTextBoxColumn14.Name = "Step"
        Me._dataGridViewTextBoxColumn14.ReadOnly = True
        Me._dataGridViewTextBoxColumn14.Visible = False
        '
        '_dataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._dataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle1
        Me._dataGridViewTextBoxColumn15.HeaderText = "Name"
        Me._dataGridViewTextBoxColumn15.MaxInputLength = 50
        Me._dataGridViewTextBoxColumn15.Name = "c3"
        Me._dataGridViewTextBoxColumn15.ReadOnly = True
        Me._dataGridViewTextBoxColumn15.Width = 200
        '
        '_dataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._dataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle2
        Me._dataGridViewTextBoxColumn16.HeaderText = "Status"
        Me._dataGridViewTextBoxColumn16.MaxInputLength = 30
        Me._dataGridViewTextBoxColumn16.Name = "Status"
        Me._dataGridViewTextBoxColumn16.ReadOnly = True
        Me._dataGridViewTextBoxColumn16.Width = 60
        '
        '_dataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._dataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle3
        Me._dataGridViewTextBoxColumn17.HeaderText = "Stepnum"
        Me._dataGridViewTextBoxColumn17.MaxInputLength = 10
        Me._dataGridViewTextBoxColumn17.Name = "c5"
        Me._dataGridViewTextBoxColumn17.ReadOnly = True
        Me._dataGridViewTextBoxColumn17.Width = 60
        '
        '_dataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._dataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle4
        Me._dataGridViewTextBoxColumn18.HeaderText = "Master"
        Me._dataGridViewTextBoxColumn18.MaxInputLength = 10
        Me._dataGridViewTextBoxColumn18.Name = "c6"
        Me._dataGridViewTextBoxColumn18.ReadOnly = True
        '
        '_dataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._dataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle5
        Me._dataGridViewTextBoxColumn19.HeaderText = "Trans"
        Me._dataGridViewTextBoxColumn19.MaxInputLength = 10
        Me._dataGridViewTextBoxColumn19.Name = "c7"
        Me._dataGridViewTextBoxColumn19.ReadOnly = True
        '
        '_dataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._dataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle6
        Me._dataGridViewTextBoxColumn20.HeaderText = "Path"
        Me._dataGridViewTextBoxColumn20.MaxInputLength = 100
        Me._dataGridViewTextBoxColumn20.Name = "c8"
        Me._dataGridViewTextBoxColumn20.ReadOnly = True
        '
        '_dataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._dataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle7
        Me._dataGridViewTextBoxColumn21.HeaderText = "Value"
        Me._dataGridViewTextBoxColumn21.Name = "c9"
        Me._dataGridViewTextBoxColumn21.ReadOnly = True
        Me._dataGridViewTextBoxColumn21.Width = 90
        '
        '_dataGridViewTextBoxColumn22
        '
        Me._dataGridViewTextBoxColumn22.HeaderText = "Desks"
        Me._dataGridViewTextBoxColumn22.Name = "c10"
        Me._dataGridViewTextBoxColumn22.ReadOnly = True
        '
        '_dataGridViewTextBoxColumn23
        '
        Me._dataGridViewTextBoxColumn23.HeaderText = "Folder"
        Me._dataGridViewTextBoxColumn23.Name = "c11"
        Me._dataGridViewTextBoxColumn23.ReadOnly = True
        '
        'LineLabel
        '
        Me.LineLabel.AutoSize = True
        Me.LineLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LineLabel.ForeColor = System.Drawing.Color.Black
        Me.LineLabel.Location = New System.Drawing.Point(68, 46)
        Me.LineLabel.Name = "Label83"
        Me.LineLabel.Size = New System.Drawing.Size(50, 13)
        Me.LineLabel.TabIndex = 344
        Me.LineLabel.Text = "No. Hide"
        Me.LineLabel.Visible = False
        '
        'CreditTextBox
        '
        Me.CreditTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.CreditTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CreditTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreditTextBox.Location = New System.Drawing.Point(689, 148)
        Me.CreditTextBox.MaxLength = 12
        Me.CreditTextBox.Name = "t25"
        Me.CreditTextBox.Size = New System.Drawing.Size(100, 21)
        Me.CreditTextBox.TabIndex = 373
        Me.CreditTextBox.TabStop = False
        Me.CreditTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CreditTextBox.Visible = False
        '
        '_textBox17
        '
        Me._textBox17.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._textBox17.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._textBox17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox17.Location = New System.Drawing.Point(60, 42)
        Me._textBox17.MaxLength = 20
        Me._textBox17.Name = "t24"
        Me._textBox17.ReadOnly = True
        Me._textBox17.Size = New System.Drawing.Size(199, 21)
        Me._textBox17.TabIndex = 2
        Me._textBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_label46
        '
        Me._label46.BackColor = System.Drawing.Color.PaleTurquoise
        Me._label46.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label46.ForeColor = System.Drawing.Color.Black
        Me._label46.Location = New System.Drawing.Point(510, 162)
        Me._label46.Name = "d69"
        Me._label46.Size = New System.Drawing.Size(127, 19)
        Me._label46.TabIndex = 372
        Me._label46.Text = "List belanja"
        Me._label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_label27
        '
        Me._label27.AutoSize = True
        Me._label27.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label27.ForeColor = System.Drawing.Color.Black
        Me._label27.Location = New System.Drawing.Point(9, 45)
        Me._label27.Name = "Label73"
        Me._label27.Size = New System.Drawing.Size(47, 14)
        Me._label27.TabIndex = 343
        Me._label27.Text = "No. Hide"
        '
        'ItemsGrid
        '
        Me.ItemsGrid.AllowUserToAddRows = False
        Me.ItemsGrid.AllowUserToDeleteRows = False
        Me.ItemsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Cornsilk
        Me.ItemsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.ItemsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ItemsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._dataGridViewTextBoxColumn5, Me._dataGridViewTextBoxColumn6, Me._dataGridViewTextBoxColumn7, Me._dataGridViewTextBoxColumn8, Me._dataGridViewTextBoxColumn9, Me._dataGridViewTextBoxColumn10, Me._dataGridViewTextBoxColumn11, Me._dataGridViewTextBoxColumn12})
        Me.ItemsGrid.ContextMenuStrip = Me._contextMenuStrip1
        Me.ItemsGrid.Location = New System.Drawing.Point(510, 185)
        Me.ItemsGrid.MultiSelect = False
        Me.ItemsGrid.Name = "d48"
        Me.ItemsGrid.RowHeadersWidth = 21
        Me.ItemsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsGrid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.ItemsGrid.Size = New System.Drawing.Size(378, 126)
        Me.ItemsGrid.TabIndex = 17
        Me.ItemsGrid.TabStop = False
        '
        '_dataGridViewTextBoxColumn5
        '
        Me._dataGridViewTextBoxColumn5.HeaderText = "ID"
        Me._dataGridViewTextBoxColumn5.Name = "a69"
        Me._dataGridViewTextBoxColumn5.Visible = False
        '
        '_dataGridViewTextBoxColumn6
        '
        Me._dataGridViewTextBoxColumn6.HeaderText = "Code"
        Me._dataGridViewTextBoxColumn6.Name = "b69"
        '
        '_dataGridViewTextBoxColumn7
        '
        Me._dataGridViewTextBoxColumn7.HeaderText = "No. Bukti"
        Me._dataGridViewTextBoxColumn7.Name = "No. Bukti"
        Me._dataGridViewTextBoxColumn7.ReadOnly = True
        Me._dataGridViewTextBoxColumn7.Visible = False
        '
        '_dataGridViewTextBoxColumn8
        '
        Me._dataGridViewTextBoxColumn8.HeaderText = "Uraian"
        Me._dataGridViewTextBoxColumn8.Name = "column3"
        Me._dataGridViewTextBoxColumn8.ReadOnly = True
        Me._dataGridViewTextBoxColumn8.Width = 130
        '
        '_dataGridViewTextBoxColumn9
        '
        Me._dataGridViewTextBoxColumn9.HeaderText = "Unit Satuan"
        Me._dataGridViewTextBoxColumn9.Name = "column4"
        Me._dataGridViewTextBoxColumn9.ReadOnly = True
        Me._dataGridViewTextBoxColumn9.Visible = False
        '
        '_dataGridViewTextBoxColumn10
        '
        Me._dataGridViewTextBoxColumn10.HeaderText = "Harga Satuan"
        Me._dataGridViewTextBoxColumn10.Name = "column5"
        Me._dataGridViewTextBoxColumn10.ReadOnly = True
        Me._dataGridViewTextBoxColumn10.Width = 130
        '
        '_dataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._dataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle11
        Me._dataGridViewTextBoxColumn11.HeaderText = "Jumlah Unit"
        Me._dataGridViewTextBoxColumn11.Name = ""
        Me._dataGridViewTextBoxColumn11.ReadOnly = True
        Me._dataGridViewTextBoxColumn11.Width = 70
        '
        '_dataGridViewTextBoxColumn12
        '
        Me._dataGridViewTextBoxColumn12.HeaderText = "Keterangan"
        Me._dataGridViewTextBoxColumn12.Name = "Keterangan"
        Me._dataGridViewTextBoxColumn12.ReadOnly = True
        '
        '_contextMenuStrip1
        '
        Me._contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._toolStripMenuItem1, Me._toolStripMenuItem2, Me._toolStripMenuItem3})
        Me._contextMenuStrip1.Name = "umu"
        Me._contextMenuStrip1.Size = New System.Drawing.Size(231, 70)
        '
        '_toolStripMenuItem1
        '
        Me._toolStripMenuItem1.Name = "sebelumhide"
        Me._toolStripMenuItem1.Size = New System.Drawing.Size(230, 22)
        Me._toolStripMenuItem1.Text = "Kembali (SHIFT + DOWN ARROW)"
        '
        '_toolStripMenuItem2
        '
        Me._toolStripMenuItem2.Name = "selanjutnyahide"
        Me._toolStripMenuItem2.Size = New System.Drawing.Size(230, 22)
        Me._toolStripMenuItem2.Text = "Lanjut (SHIFT + UP ARROW)"
        '
        '_toolStripMenuItem3
        '
        Me._toolStripMenuItem3.Name = "terakhir"
        Me._toolStripMenuItem3.Size = New System.Drawing.Size(230, 22)
        Me._toolStripMenuItem3.Text = "Cancel (SHIFT + T)"
        '
        'IdLabel
        '
        Me.IdLabel.AutoSize = True
        Me.IdLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.IdLabel.Location = New System.Drawing.Point(98, 71)
        Me.IdLabel.Name = "d2"
        Me.IdLabel.Size = New System.Drawing.Size(27, 13)
        Me.IdLabel.TabIndex = 341
        Me.IdLabel.Text = "Step"
        Me.IdLabel.Visible = False
        '
        'RateTextBox
        '
        Me.RateTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.RateTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RateTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateTextBox.Location = New System.Drawing.Point(984, 307)
        Me.RateTextBox.MaxLength = 10
        Me.RateTextBox.Name = "t21"
        Me.RateTextBox.ReadOnly = True
        Me.RateTextBox.Size = New System.Drawing.Size(90, 21)
        Me.RateTextBox.TabIndex = 27
        Me.RateTextBox.TabStop = False
        Me.RateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_textBox4
        '
        Me._textBox4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._textBox4.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox4.Location = New System.Drawing.Point(60, 67)
        Me._textBox4.MaxLength = 20
        Me._textBox4.Name = "t20"
        Me._textBox4.Size = New System.Drawing.Size(100, 21)
        Me._textBox4.TabIndex = 3
        Me._textBox4.TabStop = False
        Me._textBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_label1
        '
        Me._label1.AutoSize = True
        Me._label1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label1.ForeColor = System.Drawing.Color.Black
        Me._label1.Location = New System.Drawing.Point(9, 70)
        Me._label1.Name = "Label36"
        Me._label1.Size = New System.Drawing.Size(46, 14)
        Me._label1.TabIndex = 135
        Me._label1.Text = "No. Step"
        '
        'IdTextBox
        '
        Me.IdTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.IdTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdTextBox.Location = New System.Drawing.Point(60, 17)
        Me.IdTextBox.MaxLength = 20
        Me.IdTextBox.Name = "t11"
        Me.IdTextBox.Size = New System.Drawing.Size(100, 21)
        Me.IdTextBox.TabIndex = 0
        Me.IdTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_dateTimePicker4
        '
        Me._dateTimePicker4.CustomFormat = "dd-MMM-yyyy"
        Me._dateTimePicker4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dateTimePicker4.Location = New System.Drawing.Point(164, 17)
        Me._dateTimePicker4.Name = "t5"
        Me._dateTimePicker4.Size = New System.Drawing.Size(95, 21)
        Me._dateTimePicker4.TabIndex = 1
        '
        '_label35
        '
        Me._label35.AutoSize = True
        Me._label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label35.ForeColor = System.Drawing.Color.Black
        Me._label35.Location = New System.Drawing.Point(920, 311)
        Me._label35.Name = "Label2"
        Me._label35.Size = New System.Drawing.Size(57, 13)
        Me._label35.TabIndex = 368
        Me._label35.Text = "Durasi (L)"
        '
        '_label22
        '
        Me._label22.AutoSize = True
        Me._label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label22.ForeColor = System.Drawing.Color.Black
        Me._label22.Location = New System.Drawing.Point(9, 20)
        Me._label22.Name = "Label40"
        Me._label22.Size = New System.Drawing.Size(44, 14)
        Me._label22.TabIndex = 135
        Me._label22.Text = "No. Bukti"
        '
        'DiscountRateTextBox
        '
        Me.DiscountRateTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DiscountRateTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountRateTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountRateTextBox.Location = New System.Drawing.Point(984, 281)
        Me.DiscountRateTextBox.MaxLength = 10
        Me.DiscountRateTextBox.Name = "t29"
        Me.DiscountRateTextBox.ReadOnly = True
        Me.DiscountRateTextBox.Size = New System.Drawing.Size(90, 21)
        Me.DiscountRateTextBox.TabIndex = 26
        Me.DiscountRateTextBox.TabStop = False
        Me.DiscountRateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_label36
        '
        Me._label36.AutoSize = True
        Me._label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label36.ForeColor = System.Drawing.Color.Black
        Me._label36.Location = New System.Drawing.Point(915, 285)
        Me._label36.Name = "Label69"
        Me._label36.Size = New System.Drawing.Size(62, 13)
        Me._label36.TabIndex = 367
        Me._label36.Text = "Durasi (A) "
        '
        '_label34
        '
        Me._label34.BackColor = System.Drawing.Color.PaleTurquoise
        Me._label34.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label34.ForeColor = System.Drawing.Color.Black
        Me._label34.Location = New System.Drawing.Point(260, 162)
        Me._label34.Name = "t30"
        Me._label34.Size = New System.Drawing.Size(127, 19)
        Me._label34.TabIndex = 364
        Me._label34.Text = "Daftar Biaya"
        Me._label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SummaryGrid
        '
        Me.SummaryGrid.AllowUserToAddRows = False
        Me.SummaryGrid.AllowUserToDeleteRows = False
        Me.SummaryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Cornsilk
        Me.SummaryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummaryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.SummaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._dataGridViewTextBoxColumn1, Me._dataGridViewTextBoxColumn2})
        Me.SummaryGrid.ContextMenuStrip = Me._contextMenuStrip1
        Me.SummaryGrid.Location = New System.Drawing.Point(260, 185)
        Me.SummaryGrid.MultiSelect = False
        Me.SummaryGrid.Name = "SummaryGrid"
        Me.SummaryGrid.RowHeadersWidth = 21
        Me.SummaryGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGrid.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.SummaryGrid.Size = New System.Drawing.Size(245, 126)
        Me.SummaryGrid.TabIndex = 16
        '
        '_dataGridViewTextBoxColumn1
        '
        Me._dataGridViewTextBoxColumn1.HeaderText = ""
        Me._dataGridViewTextBoxColumn1.MaxInputLength = 100
        Me._dataGridViewTextBoxColumn1.Name = "_dataGridViewTextBoxColumn1"
        Me._dataGridViewTextBoxColumn1.ReadOnly = True
        Me._dataGridViewTextBoxColumn1.Width = 130
        '
        '_dataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._dataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle15
        Me._dataGridViewTextBoxColumn2.HeaderText = ""
        Me._dataGridViewTextBoxColumn2.MaxInputLength = 12
        Me._dataGridViewTextBoxColumn2.Name = "_dataGridViewTextBoxColumn2"
        Me._dataGridViewTextBoxColumn2.Width = 70
        '
        'HandlingTextBox
        '
        Me.HandlingTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.HandlingTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.HandlingTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HandlingTextBox.Location = New System.Drawing.Point(984, 255)
        Me.HandlingTextBox.MaxLength = 10
        Me.HandlingTextBox.Name = "t26"
        Me.HandlingTextBox.ReadOnly = True
        Me.HandlingTextBox.Size = New System.Drawing.Size(90, 21)
        Me.HandlingTextBox.TabIndex = 25
        Me.HandlingTextBox.TabStop = False
        Me.HandlingTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_label33
        '
        Me._label33.AutoSize = True
        Me._label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label33.ForeColor = System.Drawing.Color.Black
        Me._label33.Location = New System.Drawing.Point(916, 259)
        Me._label33.Name = "Label31"
        Me._label33.Size = New System.Drawing.Size(61, 13)
        Me._label33.TabIndex = 362
        Me._label33.Text = "Shifting (M)"
        '
        'ShippingTextBox
        '
        Me.ShippingTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.ShippingTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ShippingTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShippingTextBox.Location = New System.Drawing.Point(984, 229)
        Me.ShippingTextBox.MaxLength = 12
        Me.ShippingTextBox.Name = "ShippingTextBox"
        Me.ShippingTextBox.ReadOnly = True
        Me.ShippingTextBox.Size = New System.Drawing.Size(90, 21)
        Me.ShippingTextBox.TabIndex = 24
        Me.ShippingTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_label32
        '
        Me._label32.AutoSize = True
        Me._label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label32.ForeColor = System.Drawing.Color.Black
        Me._label32.Location = New System.Drawing.Point(919, 232)
        Me._label32.Name = "_label32"
        Me._label32.Size = New System.Drawing.Size(58, 14)
        Me._label32.TabIndex = 359
        Me._label32.Text = ""
        '
        'TaxTextBox
        '
        Me.TaxTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.TaxTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TaxTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxTextBox.Location = New System.Drawing.Point(984, 202)
        Me.TaxTextBox.MaxLength = 12
        Me.TaxTextBox.Name = "TaxTextBox"
        Me.TaxTextBox.ReadOnly = True
        Me.TaxTextBox.Size = New System.Drawing.Size(90, 21)
        Me.TaxTextBox.TabIndex = 19
        Me.TaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_label31
        '
        Me._label31.AutoSize = True
        Me._label31.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label31.ForeColor = System.Drawing.Color.Black
        Me._label31.Location = New System.Drawing.Point(936, 205)
        Me._label31.Name = "_label31"
        Me._label31.Size = New System.Drawing.Size(41, 14)
        Me._label31.TabIndex = 351
        Me._label31.Text = ""
        '
        '_label30
        '
        Me._label30.BackColor = System.Drawing.Color.PaleTurquoise
        Me._label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label30.ForeColor = System.Drawing.Color.Black
        Me._label30.Location = New System.Drawing.Point(9, 162)
        Me._label30.Name = "_label30"
        Me._label30.Size = New System.Drawing.Size(127, 19)
        Me._label30.TabIndex = 349
        Me._label30.Text = ""
        Me._label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Cornsilk
        Me.DetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._dataGridViewTextBoxColumn3, Me._dataGridViewTextBoxColumn4})
        Me.DetailGrid.ContextMenuStrip = Me._contextMenuStrip1
        Me.DetailGrid.Location = New System.Drawing.Point(6, 185)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.RowHeadersWidth = 21
        Me.DetailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGrid.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DetailGrid.Size = New System.Drawing.Size(245, 126)
        Me.DetailGrid.TabIndex = 15
        '
        '_dataGridViewTextBoxColumn3
        '
        Me._dataGridViewTextBoxColumn3.HeaderText = ""
        Me._dataGridViewTextBoxColumn3.MaxInputLength = 100
        Me._dataGridViewTextBoxColumn3.Name = "_dataGridViewTextBoxColumn3"
        Me._dataGridViewTextBoxColumn3.ReadOnly = True
        Me._dataGridViewTextBoxColumn3.Width = 130
        '
        '_dataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._dataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle19
        Me._dataGridViewTextBoxColumn4.HeaderText = ""
        Me._dataGridViewTextBoxColumn4.MaxInputLength = 12
        Me._dataGridViewTextBoxColumn4.Name = "_dataGridViewTextBoxColumn4"
        Me._dataGridViewTextBoxColumn4.Width = 70
        '
        '_label28
        '
        Me._label28.AutoSize = True
        Me._label28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label28.ForeColor = System.Drawing.Color.Black
        Me._label28.Location = New System.Drawing.Point(263, 20)
        Me._label28.Name = "t9"
        Me._label28.Size = New System.Drawing.Size(42, 14)
        Me._label28.TabIndex = 342
        Me._label28.Text = "Periode"
        '
        '_label29
        '
        Me._label29.AutoSize = True
        Me._label29.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label29.ForeColor = System.Drawing.Color.Black
        Me._label29.Location = New System.Drawing.Point(361, 21)
        Me._label29.Name = "_label29"
        Me._label29.Size = New System.Drawing.Size(47, 13)
        Me._label29.TabIndex = 341
        Me._label29.Text = ""
        Me._label29.Visible = False
        '
        '_textBox18
        '
        Me._textBox18.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._textBox18.Enabled = False
        Me._textBox18.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox18.Location = New System.Drawing.Point(328, 17)
        Me._textBox18.MaxLength = 50
        Me._textBox18.Name = "Label80"
        Me._textBox18.ReadOnly = True
        Me._textBox18.Size = New System.Drawing.Size(210, 21)
        Me._textBox18.TabIndex = 0
        Me._textBox18.TabStop = False
        '
        'TypeCodeLabel
        '
        Me.TypeCodeLabel.AutoSize = True
        Me.TypeCodeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.TypeCodeLabel.Location = New System.Drawing.Point(888, 152)
        Me.TypeCodeLabel.Name = "Label81"
        Me.TypeCodeLabel.Size = New System.Drawing.Size(71, 13)
        Me.TypeCodeLabel.TabIndex = 327
        Me.TypeCodeLabel.Text = "Nama Penerima"
        Me.TypeCodeLabel.Visible = False
        '
        '_label14
        '
        Me._label14.AutoSize = True
        Me._label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label14.ForeColor = System.Drawing.Color.Black
        Me._label14.Location = New System.Drawing.Point(795, 151)
        Me._label14.Name = "t19"
        Me._label14.Size = New System.Drawing.Size(69, 14)
        Me._label14.TabIndex = 306
        Me._label14.Text = "User Create"
        '
        '_textBox9
        '
        Me._textBox9.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._textBox9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._textBox9.Enabled = False
        Me._textBox9.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox9.Location = New System.Drawing.Point(867, 148)
        Me._textBox9.MaxLength = 50
        Me._textBox9.Name = "t8"
        Me._textBox9.ReadOnly = True
        Me._textBox9.Size = New System.Drawing.Size(207, 21)
        Me._textBox9.TabIndex = 10
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DescriptionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DescriptionTextBox.Enabled = False
        Me.DescriptionTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(439, 119)
        Me.DescriptionTextBox.MaxLength = 50
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.ReadOnly = True
        Me.DescriptionTextBox.Size = New System.Drawing.Size(99, 21)
        Me.DescriptionTextBox.TabIndex = 9
        '
        '_label13
        '
        Me._label13.AutoSize = True
        Me._label13.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label13.ForeColor = System.Drawing.Color.Black
        Me._label13.Location = New System.Drawing.Point(414, 122)
        Me._label13.Name = "_label13"
        Me._label13.Size = New System.Drawing.Size(19, 14)
        Me._label13.TabIndex = 304
        Me._label13.Text = ""
        '
        'NameTextBox
        '
        Me.NameTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameTextBox.Enabled = False
        Me.NameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(328, 119)
        Me.NameTextBox.MaxLength = 50
        Me.NameTextBox.Name = "t7"
        Me.NameTextBox.Size = New System.Drawing.Size(83, 21)
        Me.NameTextBox.TabIndex = 8
        '
        '_label12
        '
        Me._label12.AutoSize = True
        Me._label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label12.ForeColor = System.Drawing.Color.Black
        Me._label12.Location = New System.Drawing.Point(263, 122)
        Me._label12.Name = "Label72"
        Me._label12.Size = New System.Drawing.Size(34, 14)
        Me._label12.TabIndex = 302
        Me._label12.Text = "Jenis"
        '
        '_label10
        '
        Me._label10.AutoSize = True
        Me._label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label10.ForeColor = System.Drawing.Color.Black
        Me._label10.Location = New System.Drawing.Point(263, 97)
        Me._label10.Name = "_label10"
        Me._label10.Size = New System.Drawing.Size(58, 14)
        Me._label10.TabIndex = 295
        Me._label10.Text = ""
        '
        'BatchLabel
        '
        Me.BatchLabel.AutoSize = True
        Me.BatchLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatchLabel.ForeColor = System.Drawing.Color.Black
        Me.BatchLabel.Location = New System.Drawing.Point(335, 98)
        Me.BatchLabel.Name = "BatchLabel"
        Me.BatchLabel.Size = New System.Drawing.Size(62, 13)
        Me.BatchLabel.TabIndex = 294
        Me.BatchLabel.Text = ""
        Me.BatchLabel.Visible = False
        '
        '_textBox6
        '
        Me._textBox6.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._textBox6.Enabled = False
        Me._textBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox6.Location = New System.Drawing.Point(328, 94)
        Me._textBox6.MaxLength = 50
        Me._textBox6.Name = "t6"
        Me._textBox6.ReadOnly = True
        Me._textBox6.Size = New System.Drawing.Size(210, 21)
        Me._textBox6.TabIndex = 6
        '
        '_label8
        '
        Me._label8.AutoSize = True
        Me._label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label8.ForeColor = System.Drawing.Color.Black
        Me._label8.Location = New System.Drawing.Point(263, 72)
        Me._label8.Name = "_label8"
        Me._label8.Size = New System.Drawing.Size(64, 14)
        Me._label8.TabIndex = 289
        Me._label8.Text = ""
        '
        'SequenceLabel
        '
        Me.SequenceLabel.AutoSize = True
        Me.SequenceLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SequenceLabel.ForeColor = System.Drawing.Color.Black
        Me.SequenceLabel.Location = New System.Drawing.Point(346, 73)
        Me.SequenceLabel.Name = "SequenceLabel"
        Me.SequenceLabel.Size = New System.Drawing.Size(65, 13)
        Me.SequenceLabel.TabIndex = 288
        Me.SequenceLabel.Text = ""
        Me.SequenceLabel.Visible = False
        '
        '_textBox5
        '
        Me._textBox5.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._textBox5.Enabled = False
        Me._textBox5.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox5.Location = New System.Drawing.Point(328, 69)
        Me._textBox5.MaxLength = 50
        Me._textBox5.Name = "_textBox5"
        Me._textBox5.ReadOnly = True
        Me._textBox5.Size = New System.Drawing.Size(210, 21)
        Me._textBox5.TabIndex = 4
        '
        'WeightTextBox
        '
        Me.WeightTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.WeightTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.WeightTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeightTextBox.Location = New System.Drawing.Point(984, 176)
        Me.WeightTextBox.MaxLength = 12
        Me.WeightTextBox.Name = "r1"
        Me.WeightTextBox.Size = New System.Drawing.Size(90, 21)
        Me.WeightTextBox.TabIndex = 18
        Me.WeightTextBox.TabStop = False
        Me.WeightTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_label4
        '
        Me._label4.AutoSize = True
        Me._label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label4.ForeColor = System.Drawing.Color.Black
        Me._label4.Location = New System.Drawing.Point(932, 179)
        Me._label4.Name = "Label70"
        Me._label4.Size = New System.Drawing.Size(45, 14)
        Me._label4.TabIndex = 157
        Me._label4.Text = "Total (J)"
        '
        '_label2
        '
        Me._label2.AutoSize = True
        Me._label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label2.ForeColor = System.Drawing.Color.Black
        Me._label2.Location = New System.Drawing.Point(263, 46)
        Me._label2.Name = "Label110"
        Me._label2.Size = New System.Drawing.Size(61, 14)
        Me._label2.TabIndex = 139
        Me._label2.Text = "No. Acuan"
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(343, 47)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(63, 13)
        Me.CodeLabel.TabIndex = 138
        Me.CodeLabel.Text = ""
        Me.CodeLabel.Visible = False
        '
        '_textBox1
        '
        Me._textBox1.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._textBox1.Enabled = False
        Me._textBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox1.Location = New System.Drawing.Point(328, 43)
        Me._textBox1.MaxLength = 50
        Me._textBox1.Name = "_textBox1"
        Me._textBox1.ReadOnly = True
        Me._textBox1.Size = New System.Drawing.Size(210, 21)
        Me._textBox1.TabIndex = 2
        '
        '_panel2
        '
        Me._panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._panel2.Controls.Add(Me.LookupComboBox)
        Me._panel2.Controls.Add(Me._label45)
        Me._panel2.Controls.Add(Me.KindComboBox)
        Me._panel2.Controls.Add(Me._dateTimePicker6)
        Me._panel2.Controls.Add(Me._button9)
        Me._panel2.Controls.Add(Me._label41)
        Me._panel2.Controls.Add(Me._textBox26)
        Me._panel2.Controls.Add(Me._label42)
        Me._panel2.Controls.Add(Me._label43)
        Me._panel2.Controls.Add(Me._textBox27)
        Me._panel2.Controls.Add(Me._label44)
        Me._panel2.Location = New System.Drawing.Point(11, 386)
        Me._panel2.Name = "GroupBox1"
        Me._panel2.Size = New System.Drawing.Size(1078, 33)
        Me._panel2.TabIndex = 29
        '
        'LookupComboBox
        '
        Me.LookupComboBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LookupComboBox.FormattingEnabled = True
        Me.LookupComboBox.Items.AddRange(New Object() {"Tanpa Otorisasi", "Dengan Otorisasi"})
        Me.LookupComboBox.Location = New System.Drawing.Point(389, 5)
        Me.LookupComboBox.Name = "LookupComboBox"
        Me.LookupComboBox.Size = New System.Drawing.Size(150, 21)
        Me.LookupComboBox.TabIndex = 2
        '
        '_label45
        '
        Me._label45.AutoSize = True
        Me._label45.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label45.ForeColor = System.Drawing.Color.Black
        Me._label45.Location = New System.Drawing.Point(368, 8)
        Me._label45.Name = "_label45"
        Me._label45.Size = New System.Drawing.Size(17, 14)
        Me._label45.TabIndex = 201
        Me._label45.Text = ""
        '
        'KindComboBox
        '
        Me.KindComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindComboBox.FormattingEnabled = True
        Me.KindComboBox.Items.AddRange(New Object() {"Tanpa Otorisasi", "Dengan Otorisasi"})
        Me.KindComboBox.Location = New System.Drawing.Point(206, 5)
        Me.KindComboBox.Name = "t15a2"
        Me.KindComboBox.Size = New System.Drawing.Size(150, 21)
        Me.KindComboBox.TabIndex = 1
        '
        '_dateTimePicker6
        '
        Me._dateTimePicker6.CustomFormat = "dd-MMM-yyyy"
        Me._dateTimePicker6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dateTimePicker6.Location = New System.Drawing.Point(89, 5)
        Me._dateTimePicker6.Name = "_dateTimePicker6"
        Me._dateTimePicker6.Size = New System.Drawing.Size(92, 21)
        Me._dateTimePicker6.TabIndex = 0
        '
        '_button9
        '
        Me._button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._button9.Location = New System.Drawing.Point(1014, 3)
        Me._button9.Name = "_button9"
        Me._button9.Size = New System.Drawing.Size(58, 26)
        Me._button9.TabIndex = 5
        Me._button9.Text = ""
        Me._button9.UseVisualStyleBackColor = False
        '
        '_label41
        '
        Me._label41.AutoSize = True
        Me._label41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label41.ForeColor = System.Drawing.Color.Black
        Me._label41.Location = New System.Drawing.Point(658, 8)
        Me._label41.Name = "t15an3"
        Me._label41.Size = New System.Drawing.Size(58, 14)
        Me._label41.TabIndex = 191
        Me._label41.Text = "Keterangan"
        '
        '_textBox26
        '
        Me._textBox26.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._textBox26.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox26.Location = New System.Drawing.Point(720, 5)
        Me._textBox26.MaxLength = 250
        Me._textBox26.Name = "s2an3"
        Me._textBox26.Size = New System.Drawing.Size(289, 21)
        Me._textBox26.TabIndex = 4
        '
        '_label42
        '
        Me._label42.AutoSize = True
        Me._label42.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label42.ForeColor = System.Drawing.Color.Black
        Me._label42.Location = New System.Drawing.Point(186, 8)
        Me._label42.Name = "t14a1"
        Me._label42.Size = New System.Drawing.Size(19, 14)
        Me._label42.TabIndex = 187
        Me._label42.Text = "For"
        '
        '_label43
        '
        Me._label43.AutoSize = True
        Me._label43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label43.ForeColor = System.Drawing.Color.Black
        Me._label43.Location = New System.Drawing.Point(548, 8)
        Me._label43.Name = "t14an2"
        Me._label43.Size = New System.Drawing.Size(31, 14)
        Me._label43.TabIndex = 189
        Me._label43.Text = "Staff"
        '
        '_textBox27
        '
        Me._textBox27.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._textBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox27.Location = New System.Drawing.Point(582, 5)
        Me._textBox27.MaxLength = 7
        Me._textBox27.Name = "t13"
        Me._textBox27.Size = New System.Drawing.Size(70, 21)
        Me._textBox27.TabIndex = 3
        Me._textBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_label44
        '
        Me._label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._label44.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me._label44.ForeColor = System.Drawing.Color.Blue
        Me._label44.Location = New System.Drawing.Point(-1, -1)
        Me._label44.Name = "_label44"
        Me._label44.Size = New System.Drawing.Size(87, 33)
        Me._label44.TabIndex = 187
        Me._label44.Text = ""
        Me._label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_panel1
        '
        Me._panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._panel1.Controls.Add(Me.TypeComboBox)
        Me._panel1.Controls.Add(Me._dateTimePicker5)
        Me._panel1.Controls.Add(Me._button8)
        Me._panel1.Controls.Add(Me._label37)
        Me._panel1.Controls.Add(Me._textBox24)
        Me._panel1.Controls.Add(Me._label38)
        Me._panel1.Controls.Add(Me._label39)
        Me._panel1.Controls.Add(Me._textBox25)
        Me._panel1.Controls.Add(Me._label40)
        Me._panel1.Location = New System.Drawing.Point(11, 347)
        Me._panel1.Name = "GroupBox4"
        Me._panel1.Size = New System.Drawing.Size(1078, 33)
        Me._panel1.TabIndex = 28
        '
        'TypeComboBox
        '
        Me.TypeComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"Tanpa Otorisasi", ""})
        Me.TypeComboBox.Location = New System.Drawing.Point(251, 5)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(287, 21)
        Me.TypeComboBox.TabIndex = 1
        '
        '_dateTimePicker5
        '
        Me._dateTimePicker5.CustomFormat = "dd-MMM-yyyy"
        Me._dateTimePicker5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dateTimePicker5.Location = New System.Drawing.Point(90, 5)
        Me._dateTimePicker5.Name = "_dateTimePicker5"
        Me._dateTimePicker5.Size = New System.Drawing.Size(92, 21)
        Me._dateTimePicker5.TabIndex = 0
        '
        '_button8
        '
        Me._button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._button8.Location = New System.Drawing.Point(1014, 3)
        Me._button8.Name = "_button8"
        Me._button8.Size = New System.Drawing.Size(58, 26)
        Me._button8.TabIndex = 4
        Me._button8.Text = ""
        Me._button8.UseVisualStyleBackColor = False
        '
        '_label37
        '
        Me._label37.AutoSize = True
        Me._label37.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label37.ForeColor = System.Drawing.Color.Black
        Me._label37.Location = New System.Drawing.Point(658, 8)
        Me._label37.Name = "Label64"
        Me._label37.Size = New System.Drawing.Size(58, 14)
        Me._label37.TabIndex = 191
        Me._label37.Text = "Keterangan"
        '
        '_textBox24
        '
        Me._textBox24.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._textBox24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox24.Location = New System.Drawing.Point(720, 5)
        Me._textBox24.MaxLength = 250
        Me._textBox24.Name = "b10"
        Me._textBox24.Size = New System.Drawing.Size(289, 21)
        Me._textBox24.TabIndex = 3
        '
        '_label38
        '
        Me._label38.AutoSize = True
        Me._label38.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label38.ForeColor = System.Drawing.Color.Black
        Me._label38.Location = New System.Drawing.Point(186, 8)
        Me._label38.Name = "_label38"
        Me._label38.Size = New System.Drawing.Size(65, 14)
        Me._label38.TabIndex = 187
        Me._label38.Text = ""
        '
        '_label39
        '
        Me._label39.AutoSize = True
        Me._label39.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label39.ForeColor = System.Drawing.Color.Black
        Me._label39.Location = New System.Drawing.Point(548, 8)
        Me._label39.Name = "Label57"
        Me._label39.Size = New System.Drawing.Size(31, 14)
        Me._label39.TabIndex = 189
        Me._label39.Text = "Staff"
        '
        '_textBox25
        '
        Me._textBox25.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._textBox25.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._textBox25.Location = New System.Drawing.Point(582, 5)
        Me._textBox25.MaxLength = 7
        Me._textBox25.Name = "b1an2"
        Me._textBox25.Size = New System.Drawing.Size(70, 21)
        Me._textBox25.TabIndex = 2
        Me._textBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_label40
        '
        Me._label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._label40.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label40.ForeColor = System.Drawing.Color.Blue
        Me._label40.Location = New System.Drawing.Point(-1, -1)
        Me._label40.Name = "_label40"
        Me._label40.Size = New System.Drawing.Size(87, 33)
        Me._label40.TabIndex = 187
        Me._label40.Text = ""
        Me._label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ResultsGrid
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Cornsilk
        Me.ResultsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid.ContextMenuStrip = Me._contextMenuStrip1
        Me.ResultsGrid.Location = New System.Drawing.Point(7, 425)
        Me.ResultsGrid.MultiSelect = False
        Me.ResultsGrid.Name = "ResultsGrid"
        Me.ResultsGrid.ReadOnly = True
        Me.ResultsGrid.RowHeadersWidth = 21
        Me.ResultsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsGrid.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultsGrid.Size = New System.Drawing.Size(1082, 109)
        Me.ResultsGrid.TabIndex = 18
        '
        'ResultCountLabel
        '
        Me.ResultCountLabel.AutoSize = True
        Me.ResultCountLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultCountLabel.ForeColor = System.Drawing.Color.Maroon
        Me.ResultCountLabel.Location = New System.Drawing.Point(1007, 564)
        Me.ResultCountLabel.Name = "Label97"
        Me.ResultCountLabel.Size = New System.Drawing.Size(45, 13)
        Me.ResultCountLabel.TabIndex = 87
        Me.ResultCountLabel.Text = "Otorisasi (F3)"
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(311, 590)
        Me.DiscountTextBox.MaxLength = 20
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.Size = New System.Drawing.Size(70, 21)
        Me.DiscountTextBox.TabIndex = 12
        '
        '_label6
        '
        Me._label6.AutoSize = True
        Me._label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label6.ForeColor = System.Drawing.Color.Black
        Me._label6.Location = New System.Drawing.Point(101, 574)
        Me._label6.Name = "_label6"
        Me._label6.Size = New System.Drawing.Size(48, 14)
        Me._label6.TabIndex = 100
        Me._label6.Text = ""
        '
        '_label7
        '
        Me._label7.AutoSize = True
        Me._label7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label7.ForeColor = System.Drawing.Color.Black
        Me._label7.Location = New System.Drawing.Point(3, 574)
        Me._label7.Name = "_label7"
        Me._label7.Size = New System.Drawing.Size(63, 14)
        Me._label7.TabIndex = 99
        Me._label7.Text = ""
        '
        'FromDatePicker
        '
        Me.FromDatePicker.CustomFormat = ""
        Me.FromDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(103, 590)
        Me.FromDatePicker.Name = "FromDatePicker"
        Me.FromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker.TabIndex = 9
        '
        'ToDatePicker
        '
        Me.ToDatePicker.CustomFormat = ""
        Me.ToDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDatePicker.Location = New System.Drawing.Point(6, 590)
        Me.ToDatePicker.Name = "ToDatePicker"
        Me.ToDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.ToDatePicker.TabIndex = 8
        '
        '_label15
        '
        Me._label15.AutoSize = True
        Me._label15.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label15.ForeColor = System.Drawing.Color.Black
        Me._label15.Location = New System.Drawing.Point(383, 574)
        Me._label15.Name = "_label15"
        Me._label15.Size = New System.Drawing.Size(68, 14)
        Me._label15.TabIndex = 319
        Me._label15.Text = ""
        '
        '_label16
        '
        Me._label16.AutoSize = True
        Me._label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label16.ForeColor = System.Drawing.Color.Black
        Me._label16.Location = New System.Drawing.Point(308, 574)
        Me._label16.Name = "_label16"
        Me._label16.Size = New System.Drawing.Size(46, 14)
        Me._label16.TabIndex = 320
        Me._label16.Text = ""
        '
        'RemarksTextBox
        '
        Me.RemarksTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksTextBox.Location = New System.Drawing.Point(386, 590)
        Me.RemarksTextBox.MaxLength = 20
        Me.RemarksTextBox.Name = "RemarksTextBox"
        Me.RemarksTextBox.Size = New System.Drawing.Size(70, 21)
        Me.RemarksTextBox.TabIndex = 13
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(296, 468)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(29, 13)
        Me.StatusLabel.TabIndex = 327
        Me.StatusLabel.Text = ""
        Me.StatusLabel.Visible = False
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityTextBox.Location = New System.Drawing.Point(461, 590)
        Me.QuantityTextBox.MaxLength = 50
        Me.QuantityTextBox.Name = "QuantityTextBox"
        Me.QuantityTextBox.Size = New System.Drawing.Size(90, 21)
        Me.QuantityTextBox.TabIndex = 14
        '
        '_label19
        '
        Me._label19.AutoSize = True
        Me._label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label19.ForeColor = System.Drawing.Color.Black
        Me._label19.Location = New System.Drawing.Point(458, 574)
        Me._label19.Name = "_label19"
        Me._label19.Size = New System.Drawing.Size(64, 14)
        Me._label19.TabIndex = 335
        Me._label19.Text = ""
        '
        'UnitPriceTextBox
        '
        Me.UnitPriceTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitPriceTextBox.Location = New System.Drawing.Point(554, 590)
        Me.UnitPriceTextBox.MaxLength = 50
        Me.UnitPriceTextBox.Name = "UnitPriceTextBox"
        Me.UnitPriceTextBox.Size = New System.Drawing.Size(90, 21)
        Me.UnitPriceTextBox.TabIndex = 15
        '
        '_label20
        '
        Me._label20.AutoSize = True
        Me._label20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label20.ForeColor = System.Drawing.Color.Black
        Me._label20.Location = New System.Drawing.Point(551, 574)
        Me._label20.Name = "_label20"
        Me._label20.Size = New System.Drawing.Size(90, 14)
        Me._label20.TabIndex = 337
        Me._label20.Text = ""
        '
        'TotalTextBox
        '
        Me.TotalTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTextBox.Location = New System.Drawing.Point(647, 590)
        Me.TotalTextBox.MaxLength = 50
        Me.TotalTextBox.Name = "TotalTextBox"
        Me.TotalTextBox.Size = New System.Drawing.Size(90, 21)
        Me.TotalTextBox.TabIndex = 16
        '
        '_label21
        '
        Me._label21.AutoSize = True
        Me._label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label21.ForeColor = System.Drawing.Color.Black
        Me._label21.Location = New System.Drawing.Point(644, 574)
        Me._label21.Name = "_label21"
        Me._label21.Size = New System.Drawing.Size(69, 14)
        Me._label21.TabIndex = 340
        Me._label21.Text = ""
        '
        '_label24
        '
        Me._label24.AutoSize = True
        Me._label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label24.ForeColor = System.Drawing.Color.Black
        Me._label24.Location = New System.Drawing.Point(198, 574)
        Me._label24.Name = "_label24"
        Me._label24.Size = New System.Drawing.Size(55, 14)
        Me._label24.TabIndex = 342
        Me._label24.Text = ""
        '
        'MinValueTextBox
        '
        Me.MinValueTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinValueTextBox.Location = New System.Drawing.Point(201, 590)
        Me.MinValueTextBox.MaxLength = 20
        Me.MinValueTextBox.Name = "MinValueTextBox"
        Me.MinValueTextBox.Size = New System.Drawing.Size(50, 21)
        Me.MinValueTextBox.TabIndex = 10
        '
        '_label25
        '
        Me._label25.AutoSize = True
        Me._label25.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label25.ForeColor = System.Drawing.Color.Black
        Me._label25.Location = New System.Drawing.Point(253, 574)
        Me._label25.Name = "_label25"
        Me._label25.Size = New System.Drawing.Size(40, 14)
        Me._label25.TabIndex = 344
        Me._label25.Text = ""
        '
        'MaxValueTextBox
        '
        Me.MaxValueTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxValueTextBox.Location = New System.Drawing.Point(256, 590)
        Me.MaxValueTextBox.MaxLength = 20
        Me.MaxValueTextBox.Name = "MaxValueTextBox"
        Me.MaxValueTextBox.Size = New System.Drawing.Size(50, 21)
        Me.MaxValueTextBox.TabIndex = 11
        '
        '_button7
        '
        Me._button7.BackColor = System.Drawing.SystemColors.Control
        Me._button7.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._button7.Image = ImageResources.bzlj
        Me._button7.Location = New System.Drawing.Point(1010, 582)
        Me._button7.Name = "_button7"
        Me._button7.Size = New System.Drawing.Size(79, 29)
        Me._button7.TabIndex = 17
        Me._button7.Text = ""
        Me._button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._button7.UseVisualStyleBackColor = False
        '
        '_button1
        '
        Me._button1.BackColor = System.Drawing.SystemColors.Control
        Me._button1.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._button1.Image = ImageResources.bzly
        Me._button1.Location = New System.Drawing.Point(271, 540)
        Me._button1.Name = "_button1"
        Me._button1.Size = New System.Drawing.Size(74, 29)
        Me._button1.TabIndex = 6
        Me._button1.Text = ""
        Me._button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._button1.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = ImageResources.bzmh
        Me.SaveButton.Location = New System.Drawing.Point(66, 540)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(57, 29)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = ""
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrintButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Image = ImageResources.bzmg
        Me.PrintButton.Location = New System.Drawing.Point(195, 540)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(72, 29)
        Me.PrintButton.TabIndex = 5
        Me.PrintButton.Text = ""
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        '_button4
        '
        Me._button4.BackColor = System.Drawing.SystemColors.Control
        Me._button4.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._button4.Image = ImageResources.bznt
        Me._button4.Location = New System.Drawing.Point(127, 540)
        Me._button4.Name = "_button4"
        Me._button4.Size = New System.Drawing.Size(64, 29)
        Me._button4.TabIndex = 4
        Me._button4.Text = ""
        Me._button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._button4.UseVisualStyleBackColor = False
        '
        '_button5
        '
        Me._button5.BackColor = System.Drawing.SystemColors.Control
        Me._button5.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._button5.Image = ImageResources.bzmb
        Me._button5.Location = New System.Drawing.Point(349, 540)
        Me._button5.Name = "_button5"
        Me._button5.Size = New System.Drawing.Size(66, 29)
        Me._button5.TabIndex = 7
        Me._button5.Text = ""
        Me._button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._button5.UseVisualStyleBackColor = False
        '
        '_button6
        '
        Me._button6.BackColor = System.Drawing.SystemColors.Control
        Me._button6.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._button6.Image = ImageResources.bzlq
        Me._button6.Location = New System.Drawing.Point(5, 540)
        Me._button6.Name = "_button6"
        Me._button6.Size = New System.Drawing.Size(57, 29)
        Me._button6.TabIndex = 0
        Me._button6.Text = ""
        Me._button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._button6.UseVisualStyleBackColor = False
        '
        'NoteTextBox
        '
        Me.NoteTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(740, 590)
        Me.NoteTextBox.MaxLength = 20
        Me.NoteTextBox.Name = "NoteTextBox"
        Me.NoteTextBox.Size = New System.Drawing.Size(70, 21)
        Me.NoteTextBox.TabIndex = 346
        '
        '_label48
        '
        Me._label48.AutoSize = True
        Me._label48.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label48.ForeColor = System.Drawing.Color.Black
        Me._label48.Location = New System.Drawing.Point(737, 574)
        Me._label48.Name = "_label48"
        Me._label48.Size = New System.Drawing.Size(70, 14)
        Me._label48.TabIndex = 347
        Me._label48.Text = ""
        '
        'EntryForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 616)
        Me.Controls.Add(Me.NoteTextBox)
        Me.Controls.Add(Me._label48)
        Me.Controls.Add(Me._label25)
        Me.Controls.Add(Me._panel1)
        Me.Controls.Add(Me._panel2)
        Me.Controls.Add(Me.MaxValueTextBox)
        Me.Controls.Add(Me._label24)
        Me.Controls.Add(Me.MinValueTextBox)
        Me.Controls.Add(Me.TotalTextBox)
        Me.Controls.Add(Me._label21)
        Me.Controls.Add(Me._button7)
        Me.Controls.Add(Me.UnitPriceTextBox)
        Me.Controls.Add(Me._label20)
        Me.Controls.Add(Me.QuantityTextBox)
        Me.Controls.Add(Me._label19)
        Me.Controls.Add(Me._button1)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me._button4)
        Me.Controls.Add(Me._button5)
        Me.Controls.Add(Me._button6)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.RemarksTextBox)
        Me.Controls.Add(Me._label16)
        Me.Controls.Add(Me._label15)
        Me.Controls.Add(Me.ResultCountLabel)
        Me.Controls.Add(Me.DiscountTextBox)
        Me.Controls.Add(Me._label6)
        Me.Controls.Add(Me._label7)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.ToDatePicker)
        Me.Controls.Add(Me.ResultsGrid)
        Me.Controls.Add(Me._groupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "EntryForm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DETAIL HIDE"
        Me._groupBox1.ResumeLayout(False)
        Me._groupBox1.PerformLayout()
        CType(Me.ApprovalGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._contextMenuStrip1.ResumeLayout(False)
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._panel2.ResumeLayout(False)
        Me._panel2.PerformLayout()
        Me._panel1.ResumeLayout(False)
        Me._panel1.PerformLayout()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.EntryDatePicker.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.WeightTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.ResultsGrid.CellClick, AddressOf Me.OnGridCellClick
        AddHandler Me.ResultsGrid.KeyUp, AddressOf Me.OnGridKeyUp
        AddHandler Me.ResultsGrid.CellDoubleClick, AddressOf Me.OnGridCellDoubleClick
        AddHandler Me.DiscountTextBox.TextChanged, AddressOf Me.OnFormActivated
        AddHandler Me.DiscountTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.FromDatePicker.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.FromDatePicker.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.ToDatePicker.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.ToDatePicker.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.NameTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.DescriptionTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.RemarksTextBox.TextChanged, AddressOf Me.OnFormActivated
        AddHandler Me.RemarksTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me._button1.Click, AddressOf Me.OnRefreshClick
        AddHandler Me.SaveButton.Click, AddressOf Me.OnEditClick
        AddHandler Me.PrintButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me._button4.Click, AddressOf Me.OnSaveClick
        AddHandler Me._button5.Click, AddressOf Me.OnCloseClick
        AddHandler Me._button6.Click, AddressOf Me.OnNewClick
        AddHandler Me.QuantityTextBox.TextChanged, AddressOf Me.OnFormActivated
        AddHandler Me.QuantityTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.UnitPriceTextBox.TextChanged, AddressOf Me.OnFormActivated
        AddHandler Me.UnitPriceTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me._button7.Click, AddressOf Me.OnSearchClick
        AddHandler Me.TotalTextBox.TextChanged, AddressOf Me.OnFormActivated
        AddHandler Me.TotalTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.IdTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me._dateTimePicker4.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.MinValueTextBox.TextChanged, AddressOf Me.OnFormActivated
        AddHandler Me.MinValueTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.MaxValueTextBox.TextChanged, AddressOf Me.OnFormActivated
        AddHandler Me.MaxValueTextBox.KeyPress, AddressOf Me.HandleEnterClose
        AddHandler Me.TaxTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.ShippingTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.HandlingTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.RateTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.DiscountRateTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.CreditTextBox.KeyPress, AddressOf Me.HandleDecimalKeyPress
        AddHandler Me.NoteTextBox.TextChanged, AddressOf Me.OnFormActivated
        AddHandler Me.Load, AddressOf Me.OnFormLoad
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

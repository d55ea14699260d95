<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm4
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
        Me.gbdriver = New System.Windows.Forms.GroupBox()
        Me.TopTextBox = New System.Windows.Forms.TextBox()
        Me.TopLabel = New System.Windows.Forms.Label()
        Me.dgwwagondriver = New System.Windows.Forms.DataGridView()
        Me.TopLabelTwo = New System.Windows.Forms.Label()
        Me.dgwdriver = New System.Windows.Forms.DataGridView()
        Me.TopPeriodBox = New System.Windows.Forms.ComboBox()
        Me.TopStartDate = New System.Windows.Forms.DateTimePicker()
        Me.TopEndDate = New System.Windows.Forms.DateTimePicker()
        Me.TopLabelThree = New System.Windows.Forms.Label()
        Me.gbWagon = New System.Windows.Forms.GroupBox()
        Me.MiddleTextBoxOne = New System.Windows.Forms.TextBox()
        Me.MiddleLabelOne = New System.Windows.Forms.Label()
        Me.MiddleLabelTwo = New System.Windows.Forms.Label()
        Me.MiddlePeriodBox = New System.Windows.Forms.ComboBox()
        Me.MiddleStartDate = New System.Windows.Forms.DateTimePicker()
        Me.MiddleLabelThree = New System.Windows.Forms.Label()
        Me.MiddleRightGrid = New System.Windows.Forms.DataGridView()
        Me.MiddleEndDate = New System.Windows.Forms.DateTimePicker()
        Me.MiddleLeftGrid = New System.Windows.Forms.DataGridView()
        Me.gbPayment = New System.Windows.Forms.GroupBox()
        Me.RightLabelA = New System.Windows.Forms.Label()
        Me.RightDateOne = New System.Windows.Forms.DateTimePicker()
        Me.RightLabelB = New System.Windows.Forms.Label()
        Me.RightDateTwo = New System.Windows.Forms.DateTimePicker()
        Me.txtDriftChanges = New System.Windows.Forms.TextBox()
        Me.RightBalanceLabel = New System.Windows.Forms.Label()
        Me.txtDriftBalance = New System.Windows.Forms.TextBox()
        Me.RightTotalLabel = New System.Windows.Forms.Label()
        Me.RightPaidTextBox = New System.Windows.Forms.TextBox()
        Me.RightPaidLabel = New System.Windows.Forms.Label()
        Me.txtEnginesTransfers = New System.Windows.Forms.TextBox()
        Me.RightDiscountLabel = New System.Windows.Forms.Label()
        Me.RightTaxTextBox = New System.Windows.Forms.TextBox()
        Me.RightTaxLabel = New System.Windows.Forms.Label()
        Me.RightSubtotalTextBox = New System.Windows.Forms.TextBox()
        Me.RightSubtotalLabel = New System.Windows.Forms.Label()
        Me.txtWagonTransfers = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtWagonChanges = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.HeaderButton = New System.Windows.Forms.Button()
        Me.gbDetails = New System.Windows.Forms.GroupBox()
        Me.txtTunTons = New System.Windows.Forms.TextBox()
        Me.HeaderLabelOne = New System.Windows.Forms.Label()
        Me.HeaderTextBoxTwo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtApp = New System.Windows.Forms.Label()
        Me.txtStn = New System.Windows.Forms.DateTimePicker()
        Me.HeaderLabelFour = New System.Windows.Forms.Label()
        Me.HeaderEndDate = New System.Windows.Forms.DateTimePicker()
        Me.HeaderPeriodBox = New System.Windows.Forms.ComboBox()
        Me.HeaderLeftGrid = New System.Windows.Forms.DataGridView()
        Me.dgwwagon = New System.Windows.Forms.DataGridView()
        Me.BottomGroupBox = New System.Windows.Forms.GroupBox()
        Me.BottomGrid = New System.Windows.Forms.DataGridView()
        Me.BottomLabelB = New System.Windows.Forms.Label()
        Me.BottomDateThree = New System.Windows.Forms.DateTimePicker()
        Me.BottomPeriodBox = New System.Windows.Forms.ComboBox()
        Me.BottomEndDate = New System.Windows.Forms.DateTimePicker()
        Me.BottomLabelC = New System.Windows.Forms.Label()
        Me.gbdriver.SuspendLayout()
        CType(Me.dgwwagondriver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgwdriver, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbWagon.SuspendLayout()
        CType(Me.MiddleRightGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MiddleLeftGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPayment.SuspendLayout()
        Me.gbDetails.SuspendLayout()
        CType(Me.HeaderLeftGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgwwagon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BottomGroupBox.SuspendLayout()
        CType(Me.BottomGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbdriver
        '
        Me.gbdriver.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbdriver.Controls.Add(Me.TopTextBox)
        Me.gbdriver.Controls.Add(Me.TopLabel)
        Me.gbdriver.Controls.Add(Me.dgwwagondriver)
        Me.gbdriver.Controls.Add(Me.TopLabelTwo)
        Me.gbdriver.Controls.Add(Me.dgwdriver)
        Me.gbdriver.Controls.Add(Me.TopPeriodBox)
        Me.gbdriver.Controls.Add(Me.TopStartDate)
        Me.gbdriver.Controls.Add(Me.TopEndDate)
        Me.gbdriver.Controls.Add(Me.TopLabelThree)
        Me.gbdriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbdriver.Location = New System.Drawing.Point(617, 226)
        Me.gbdriver.Name = "gbdriver"
        Me.gbdriver.Size = New System.Drawing.Size(518, 195)
        Me.gbdriver.TabIndex = 2
        Me.gbdriver.TabStop = False
        Me.gbdriver.Text = "Continer Report"
        '
        'TopTextBox
        '
        Me.TopTextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.TopTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopTextBox.Location = New System.Drawing.Point(435, 20)
        Me.TopTextBox.MaxLength = 10
        Me.TopTextBox.Name = "TopTextBox"
        Me.TopTextBox.ReadOnly = True
        Me.TopTextBox.Size = New System.Drawing.Size(73, 21)
        Me.TopTextBox.TabIndex = 136
        Me.TopTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TopLabel
        '
        Me.TopLabel.AutoSize = True
        Me.TopLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabel.ForeColor = System.Drawing.Color.Black
        Me.TopLabel.Location = New System.Drawing.Point(345, 24)
        Me.TopLabel.Name = "TopLabel"
        Me.TopLabel.Size = New System.Drawing.Size(84, 13)
        Me.TopLabel.TabIndex = 138
        Me.TopLabel.Text = "Trip NO                  :"
        '
        'dgwwagondriver
        '
        Me.dgwwagondriver.AllowUserToAddRows = False
        Me.dgwwagondriver.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Honeydew
        Me.dgwwagondriver.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgwwagondriver.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgwwagondriver.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgwwagondriver.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgwwagondriver.Location = New System.Drawing.Point(224, 47)
        Me.dgwwagondriver.Name = "dgwwagondriver"
        Me.dgwwagondriver.ReadOnly = True
        Me.dgwwagondriver.RowHeadersWidth = 25
        Me.dgwwagondriver.Size = New System.Drawing.Size(287, 140)
        Me.dgwwagondriver.TabIndex = 104
        '
        'TopLabelTwo
        '
        Me.TopLabelTwo.AutoSize = True
        Me.TopLabelTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabelTwo.ForeColor = System.Drawing.Color.Black
        Me.TopLabelTwo.Location = New System.Drawing.Point(227, 23)
        Me.TopLabelTwo.Name = "TopLabelTwo"
        Me.TopLabelTwo.Size = New System.Drawing.Size(18, 14)
        Me.TopLabelTwo.TabIndex = 141
        Me.TopLabelTwo.Text = ""
        '
        'dgwdriver
        '
        Me.dgwdriver.AllowUserToAddRows = False
        Me.dgwdriver.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Honeydew
        Me.dgwdriver.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgwdriver.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgwdriver.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgwdriver.Location = New System.Drawing.Point(9, 47)
        Me.dgwdriver.Name = "dgwdriver"
        Me.dgwdriver.ReadOnly = True
        Me.dgwdriver.RowHeadersWidth = 25
        Me.dgwdriver.Size = New System.Drawing.Size(209, 140)
        Me.dgwdriver.TabIndex = 1
        '
        'TopPeriodBox
        '
        Me.TopPeriodBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TopPeriodBox.FormattingEnabled = True
        Me.TopPeriodBox.Items.AddRange(New Object() {"Today", "Daily", "Last 7 Days", "Last 15 Days", "Last 30 Days"})
        Me.TopPeriodBox.Location = New System.Drawing.Point(9, 20)
        Me.TopPeriodBox.Name = "TopPeriodBox"
        Me.TopPeriodBox.Size = New System.Drawing.Size(75, 21)
        Me.TopPeriodBox.TabIndex = 135
        '
        'TopStartDate
        '
        Me.TopStartDate.CustomFormat = "dd-MMM-yyyy"
        Me.TopStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TopStartDate.Location = New System.Drawing.Point(248, 20)
        Me.TopStartDate.Name = "TopStartDate"
        Me.TopStartDate.Size = New System.Drawing.Size(93, 21)
        Me.TopStartDate.TabIndex = 139
        '
        'TopEndDate
        '
        Me.TopEndDate.CustomFormat = "dd-MMM-yyyy"
        Me.TopEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TopEndDate.Location = New System.Drawing.Point(126, 20)
        Me.TopEndDate.Name = "TopEndDate"
        Me.TopEndDate.Size = New System.Drawing.Size(93, 21)
        Me.TopEndDate.TabIndex = 137
        '
        'TopLabelThree
        '
        Me.TopLabelThree.AutoSize = True
        Me.TopLabelThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabelThree.ForeColor = System.Drawing.Color.Black
        Me.TopLabelThree.Location = New System.Drawing.Point(90, 23)
        Me.TopLabelThree.Name = "TopLabelThree"
        Me.TopLabelThree.Size = New System.Drawing.Size(33, 14)
        Me.TopLabelThree.TabIndex = 140
        Me.TopLabelThree.Text = "From:"
        '
        'gbWagon
        '
        Me.gbWagon.Controls.Add(Me.MiddleTextBoxOne)
        Me.gbWagon.Controls.Add(Me.MiddleLabelOne)
        Me.gbWagon.Controls.Add(Me.MiddleLabelTwo)
        Me.gbWagon.Controls.Add(Me.MiddlePeriodBox)
        Me.gbWagon.Controls.Add(Me.MiddleStartDate)
        Me.gbWagon.Controls.Add(Me.MiddleLabelThree)
        Me.gbWagon.Controls.Add(Me.MiddleRightGrid)
        Me.gbWagon.Controls.Add(Me.MiddleEndDate)
        Me.gbWagon.Controls.Add(Me.MiddleLeftGrid)
        Me.gbWagon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbWagon.Location = New System.Drawing.Point(5, 226)
        Me.gbWagon.Name = "gbWagon"
        Me.gbWagon.Size = New System.Drawing.Size(606, 195)
        Me.gbWagon.TabIndex = 1
        Me.gbWagon.TabStop = False
        Me.gbWagon.Text = "ENGINE REPORT"
        '
        'MiddleTextBoxOne
        '
        Me.MiddleTextBoxOne.BackColor = System.Drawing.Color.LemonChiffon
        Me.MiddleTextBoxOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleTextBoxOne.Location = New System.Drawing.Point(457, 20)
        Me.MiddleTextBoxOne.MaxLength = 10
        Me.MiddleTextBoxOne.Name = "MiddleTextBoxOne"
        Me.MiddleTextBoxOne.ReadOnly = True
        Me.MiddleTextBoxOne.Size = New System.Drawing.Size(100, 21)
        Me.MiddleTextBoxOne.TabIndex = 131
        Me.MiddleTextBoxOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MiddleLabelOne
        '
        Me.MiddleLabelOne.AutoSize = True
        Me.MiddleLabelOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleLabelOne.ForeColor = System.Drawing.Color.Black
        Me.MiddleLabelOne.Location = New System.Drawing.Point(374, 24)
        Me.MiddleLabelOne.Name = "MiddleLabelOne"
        Me.MiddleLabelOne.Size = New System.Drawing.Size(76, 13)
        Me.MiddleLabelOne.TabIndex = 132
        Me.MiddleLabelOne.Text = "Total             QTY :"
        '
        'MiddleLabelTwo
        '
        Me.MiddleLabelTwo.AutoSize = True
        Me.MiddleLabelTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleLabelTwo.ForeColor = System.Drawing.Color.Black
        Me.MiddleLabelTwo.Location = New System.Drawing.Point(250, 23)
        Me.MiddleLabelTwo.Name = "MiddleLabelTwo"
        Me.MiddleLabelTwo.Size = New System.Drawing.Size(18, 14)
        Me.MiddleLabelTwo.TabIndex = 134
        Me.MiddleLabelTwo.Text = "To"
        '
        'MiddlePeriodBox
        '
        Me.MiddlePeriodBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.MiddlePeriodBox.FormattingEnabled = True
        Me.MiddlePeriodBox.Items.AddRange(New Object() {"Today", "Daily", "Last 7 Days", "Last 15 Days", "Last 30 Days"})
        Me.MiddlePeriodBox.Location = New System.Drawing.Point(9, 20)
        Me.MiddlePeriodBox.Name = "MiddlePeriodBox"
        Me.MiddlePeriodBox.Size = New System.Drawing.Size(75, 21)
        Me.MiddlePeriodBox.TabIndex = 105
        '
        'MiddleStartDate
        '
        Me.MiddleStartDate.CustomFormat = "dd-MMM-yyyy"
        Me.MiddleStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.MiddleStartDate.Location = New System.Drawing.Point(143, 20)
        Me.MiddleStartDate.Name = "MiddleStartDate"
        Me.MiddleStartDate.Size = New System.Drawing.Size(93, 21)
        Me.MiddleStartDate.TabIndex = 131
        '
        'MiddleLabelThree
        '
        Me.MiddleLabelThree.AutoSize = True
        Me.MiddleLabelThree.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleLabelThree.ForeColor = System.Drawing.Color.Black
        Me.MiddleLabelThree.Location = New System.Drawing.Point(107, 23)
        Me.MiddleLabelThree.Name = "MiddleLabelThree"
        Me.MiddleLabelThree.Size = New System.Drawing.Size(33, 14)
        Me.MiddleLabelThree.TabIndex = 133
        Me.MiddleLabelThree.Text = "From:"
        '
        'MiddleRightGrid
        '
        Me.MiddleRightGrid.AllowUserToAddRows = False
        Me.MiddleRightGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Honeydew
        Me.MiddleRightGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.MiddleRightGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MiddleRightGrid.DefaultCellStyle = DataGridViewCellStyle6
        Me.MiddleRightGrid.Location = New System.Drawing.Point(210, 47)
        Me.MiddleRightGrid.Name = "MiddleRightGrid"
        Me.MiddleRightGrid.ReadOnly = True
        Me.MiddleRightGrid.RowHeadersWidth = 25
        Me.MiddleRightGrid.Size = New System.Drawing.Size(390, 140)
        Me.MiddleRightGrid.TabIndex = 2
        '
        'MiddleEndDate
        '
        Me.MiddleEndDate.CustomFormat = "dd-MMM-yyyy"
        Me.MiddleEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.MiddleEndDate.Location = New System.Drawing.Point(271, 20)
        Me.MiddleEndDate.Name = "MiddleEndDate"
        Me.MiddleEndDate.Size = New System.Drawing.Size(93, 21)
        Me.MiddleEndDate.TabIndex = 132
        '
        'MiddleLeftGrid
        '
        Me.MiddleLeftGrid.AllowUserToAddRows = False
        Me.MiddleLeftGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Honeydew
        Me.MiddleLeftGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.MiddleLeftGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MiddleLeftGrid.DefaultCellStyle = DataGridViewCellStyle8
        Me.MiddleLeftGrid.Location = New System.Drawing.Point(9, 47)
        Me.MiddleLeftGrid.Name = "MiddleLeftGrid"
        Me.MiddleLeftGrid.ReadOnly = True
        Me.MiddleLeftGrid.RowHeadersWidth = 25
        Me.MiddleLeftGrid.Size = New System.Drawing.Size(195, 140)
        Me.MiddleLeftGrid.TabIndex = 1
        '
        'gbPayment
        '
        Me.gbPayment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPayment.Controls.Add(Me.RightLabelA)
        Me.gbPayment.Controls.Add(Me.RightDateOne)
        Me.gbPayment.Controls.Add(Me.RightLabelB)
        Me.gbPayment.Controls.Add(Me.RightDateTwo)
        Me.gbPayment.Controls.Add(Me.txtDriftChanges)
        Me.gbPayment.Controls.Add(Me.RightBalanceLabel)
        Me.gbPayment.Controls.Add(Me.txtDriftBalance)
        Me.gbPayment.Controls.Add(Me.RightTotalLabel)
        Me.gbPayment.Controls.Add(Me.RightPaidTextBox)
        Me.gbPayment.Controls.Add(Me.RightPaidLabel)
        Me.gbPayment.Controls.Add(Me.txtEnginesTransfers)
        Me.gbPayment.Controls.Add(Me.RightDiscountLabel)
        Me.gbPayment.Controls.Add(Me.RightTaxTextBox)
        Me.gbPayment.Controls.Add(Me.RightTaxLabel)
        Me.gbPayment.Controls.Add(Me.RightSubtotalTextBox)
        Me.gbPayment.Controls.Add(Me.RightSubtotalLabel)
        Me.gbPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPayment.Location = New System.Drawing.Point(938, 4)
        Me.gbPayment.Name = "gbPayment"
        Me.gbPayment.Size = New System.Drawing.Size(197, 214)
        Me.gbPayment.TabIndex = 3
        Me.gbPayment.TabStop = False
        Me.gbPayment.Text = "PENALITE"
        '
        'RightLabelA
        '
        Me.RightLabelA.AutoSize = True
        Me.RightLabelA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightLabelA.ForeColor = System.Drawing.Color.Black
        Me.RightLabelA.Location = New System.Drawing.Point(6, 38)
        Me.RightLabelA.Name = "RightLabelA"
        Me.RightLabelA.Size = New System.Drawing.Size(18, 14)
        Me.RightLabelA.TabIndex = 133
        Me.RightLabelA.Text = "To:"
        '
        'RightDateOne
        '
        Me.RightDateOne.CustomFormat = "dd-MMM-yyyy"
        Me.RightDateOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightDateOne.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.RightDateOne.Location = New System.Drawing.Point(94, 38)
        Me.RightDateOne.Name = "RightDateOne"
        Me.RightDateOne.Size = New System.Drawing.Size(93, 21)
        Me.RightDateOne.TabIndex = 131
        '
        'RightLabelB
        '
        Me.RightLabelB.AutoSize = True
        Me.RightLabelB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightLabelB.ForeColor = System.Drawing.Color.Black
        Me.RightLabelB.Location = New System.Drawing.Point(6, 16)
        Me.RightLabelB.Name = "RightLabelB"
        Me.RightLabelB.Size = New System.Drawing.Size(33, 14)
        Me.RightLabelB.TabIndex = 132
        Me.RightLabelB.Text = "Exc:"
        '
        'RightDateTwo
        '
        Me.RightDateTwo.CustomFormat = "dd-MMM-yyyy"
        Me.RightDateTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightDateTwo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.RightDateTwo.Location = New System.Drawing.Point(94, 13)
        Me.RightDateTwo.Name = "RightDateTwo"
        Me.RightDateTwo.Size = New System.Drawing.Size(93, 21)
        Me.RightDateTwo.TabIndex = 130
        '
        'txtDriftChanges
        '
        Me.txtDriftChanges.BackColor = System.Drawing.Color.PeachPuff
        Me.txtDriftChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDriftChanges.Location = New System.Drawing.Point(94, 188)
        Me.txtDriftChanges.MaxLength = 10
        Me.txtDriftChanges.Name = "txtDriftChanges"
        Me.txtDriftChanges.ReadOnly = True
        Me.txtDriftChanges.Size = New System.Drawing.Size(93, 21)
        Me.txtDriftChanges.TabIndex = 7
        Me.txtDriftChanges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RightBalanceLabel
        '
        Me.RightBalanceLabel.AutoSize = True
        Me.RightBalanceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightBalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.RightBalanceLabel.Location = New System.Drawing.Point(6, 191)
        Me.RightBalanceLabel.Name = "RightBalanceLabel"
        Me.RightBalanceLabel.Size = New System.Drawing.Size(64, 13)
        Me.RightBalanceLabel.TabIndex = 60
        Me.RightBalanceLabel.Text = "Drift Changes"
        '
        'txtDriftBalance
        '
        Me.txtDriftBalance.BackColor = System.Drawing.Color.MistyRose
        Me.txtDriftBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDriftBalance.Location = New System.Drawing.Point(94, 163)
        Me.txtDriftBalance.MaxLength = 10
        Me.txtDriftBalance.Name = "txtDriftBalance"
        Me.txtDriftBalance.ReadOnly = True
        Me.txtDriftBalance.Size = New System.Drawing.Size(93, 21)
        Me.txtDriftBalance.TabIndex = 6
        Me.txtDriftBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RightTotalLabel
        '
        Me.RightTotalLabel.AutoSize = True
        Me.RightTotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightTotalLabel.ForeColor = System.Drawing.Color.Black
        Me.RightTotalLabel.Location = New System.Drawing.Point(6, 166)
        Me.RightTotalLabel.Name = "RightTotalLabel"
        Me.RightTotalLabel.Size = New System.Drawing.Size(66, 13)
        Me.RightTotalLabel.TabIndex = 58
        Me.RightTotalLabel.Text = "Drift Balance"
        '
        'RightPaidTextBox
        '
        Me.RightPaidTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.RightPaidTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightPaidTextBox.Location = New System.Drawing.Point(94, 138)
        Me.RightPaidTextBox.MaxLength = 10
        Me.RightPaidTextBox.Name = "RightPaidTextBox"
        Me.RightPaidTextBox.ReadOnly = True
        Me.RightPaidTextBox.Size = New System.Drawing.Size(93, 21)
        Me.RightPaidTextBox.TabIndex = 5
        Me.RightPaidTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RightPaidLabel
        '
        Me.RightPaidLabel.AutoSize = True
        Me.RightPaidLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightPaidLabel.ForeColor = System.Drawing.Color.Black
        Me.RightPaidLabel.Location = New System.Drawing.Point(6, 141)
        Me.RightPaidLabel.Name = "RightPaidLabel"
        Me.RightPaidLabel.Size = New System.Drawing.Size(66, 13)
        Me.RightPaidLabel.TabIndex = 56
        Me.RightPaidLabel.Text = "Nominal Bal"
        '
        'txtEnginesTransfers
        '
        Me.txtEnginesTransfers.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtEnginesTransfers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnginesTransfers.Location = New System.Drawing.Point(94, 113)
        Me.txtEnginesTransfers.MaxLength = 10
        Me.txtEnginesTransfers.Name = "txtEnginesTransfers"
        Me.txtEnginesTransfers.ReadOnly = True
        Me.txtEnginesTransfers.Size = New System.Drawing.Size(93, 21)
        Me.txtEnginesTransfers.TabIndex = 3
        Me.txtEnginesTransfers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RightDiscountLabel
        '
        Me.RightDiscountLabel.AutoSize = True
        Me.RightDiscountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightDiscountLabel.ForeColor = System.Drawing.Color.Black
        Me.RightDiscountLabel.Location = New System.Drawing.Point(6, 117)
        Me.RightDiscountLabel.Name = "RightDiscountLabel"
        Me.RightDiscountLabel.Size = New System.Drawing.Size(80, 13)
        Me.RightDiscountLabel.TabIndex = 54
        Me.RightDiscountLabel.Text = "Engines Transfers"
        '
        'RightTaxTextBox
        '
        Me.RightTaxTextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.RightTaxTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightTaxTextBox.Location = New System.Drawing.Point(94, 88)
        Me.RightTaxTextBox.MaxLength = 10
        Me.RightTaxTextBox.Name = "RightTaxTextBox"
        Me.RightTaxTextBox.ReadOnly = True
        Me.RightTaxTextBox.Size = New System.Drawing.Size(93, 21)
        Me.RightTaxTextBox.TabIndex = 2
        Me.RightTaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RightTaxLabel
        '
        Me.RightTaxLabel.AutoSize = True
        Me.RightTaxLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightTaxLabel.ForeColor = System.Drawing.Color.Black
        Me.RightTaxLabel.Location = New System.Drawing.Point(6, 92)
        Me.RightTaxLabel.Name = "RightTaxLabel"
        Me.RightTaxLabel.Size = New System.Drawing.Size(82, 13)
        Me.RightTaxLabel.TabIndex = 52
        Me.RightTaxLabel.Text = "Engines Changes"
        '
        'RightSubtotalTextBox
        '
        Me.RightSubtotalTextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.RightSubtotalTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightSubtotalTextBox.Location = New System.Drawing.Point(94, 63)
        Me.RightSubtotalTextBox.MaxLength = 10
        Me.RightSubtotalTextBox.Name = "RightSubtotalTextBox"
        Me.RightSubtotalTextBox.ReadOnly = True
        Me.RightSubtotalTextBox.Size = New System.Drawing.Size(93, 21)
        Me.RightSubtotalTextBox.TabIndex = 1
        Me.RightSubtotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RightSubtotalLabel
        '
        Me.RightSubtotalLabel.AutoSize = True
        Me.RightSubtotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightSubtotalLabel.ForeColor = System.Drawing.Color.Black
        Me.RightSubtotalLabel.Location = New System.Drawing.Point(6, 67)
        Me.RightSubtotalLabel.Name = "RightSubtotalLabel"
        Me.RightSubtotalLabel.Size = New System.Drawing.Size(82, 13)
        Me.RightSubtotalLabel.TabIndex = 50
        Me.RightSubtotalLabel.Text = "Engines Balance"
        '
        'txtWagonTransfers
        '
        Me.txtWagonTransfers.BackColor = System.Drawing.Color.LightSalmon
        Me.txtWagonTransfers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWagonTransfers.Location = New System.Drawing.Point(745, 164)
        Me.txtWagonTransfers.MaxLength = 10
        Me.txtWagonTransfers.Name = "txtWagonTransfers"
        Me.txtWagonTransfers.ReadOnly = True
        Me.txtWagonTransfers.Size = New System.Drawing.Size(93, 21)
        Me.txtWagonTransfers.TabIndex = 8
        Me.txtWagonTransfers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWagonTransfers.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(657, 167)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "Wagon T"
        Me.Label14.Visible = False
        '
        'txtWagonChanges
        '
        Me.txtWagonChanges.BackColor = System.Drawing.Color.LightGreen
        Me.txtWagonChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWagonChanges.Location = New System.Drawing.Point(745, 110)
        Me.txtWagonChanges.MaxLength = 10
        Me.txtWagonChanges.Name = "txtWagonChanges"
        Me.txtWagonChanges.ReadOnly = True
        Me.txtWagonChanges.Size = New System.Drawing.Size(93, 21)
        Me.txtWagonChanges.TabIndex = 4
        Me.txtWagonChanges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWagonChanges.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(657, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "Wagon Chang"
        Me.Label16.Visible = False
        '
        'HeaderButton
        '
        Me.HeaderButton.BackColor = System.Drawing.SystemColors.Control
        Me.HeaderButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderButton.Image = ImageResources.bznp
        Me.HeaderButton.Location = New System.Drawing.Point(659, 15)
        Me.HeaderButton.Name = "HeaderButton"
        Me.HeaderButton.Size = New System.Drawing.Size(72, 29)
        Me.HeaderButton.TabIndex = 108
        Me.HeaderButton.Text = "Update"
        Me.HeaderButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HeaderButton.UseVisualStyleBackColor = False
        Me.HeaderButton.Visible = False
        '
        'gbDetails
        '
        Me.gbDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDetails.Controls.Add(Me.txtTunTons)
        Me.gbDetails.Controls.Add(Me.HeaderLabelOne)
        Me.gbDetails.Controls.Add(Me.HeaderTextBoxTwo)
        Me.gbDetails.Controls.Add(Me.Label27)
        Me.gbDetails.Controls.Add(Me.txtWagonTransfers)
        Me.gbDetails.Controls.Add(Me.txtApp)
        Me.gbDetails.Controls.Add(Me.Label14)
        Me.gbDetails.Controls.Add(Me.txtStn)
        Me.gbDetails.Controls.Add(Me.txtWagonChanges)
        Me.gbDetails.Controls.Add(Me.Label16)
        Me.gbDetails.Controls.Add(Me.HeaderLabelFour)
        Me.gbDetails.Controls.Add(Me.HeaderEndDate)
        Me.gbDetails.Controls.Add(Me.HeaderPeriodBox)
        Me.gbDetails.Controls.Add(Me.HeaderLeftGrid)
        Me.gbDetails.Controls.Add(Me.dgwwagon)
        Me.gbDetails.Controls.Add(Me.HeaderButton)
        Me.gbDetails.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDetails.Location = New System.Drawing.Point(5, 3)
        Me.gbDetails.Name = "gbDetails"
        Me.gbDetails.Size = New System.Drawing.Size(928, 215)
        Me.gbDetails.TabIndex = 0
        Me.gbDetails.TabStop = False
        Me.gbDetails.Text = "DETAILS"
        '
        'txtTunTons
        '
        Me.txtTunTons.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtTunTons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTunTons.Location = New System.Drawing.Point(573, 19)
        Me.txtTunTons.MaxLength = 10
        Me.txtTunTons.Name = "txtTunTons"
        Me.txtTunTons.ReadOnly = True
        Me.txtTunTons.Size = New System.Drawing.Size(80, 21)
        Me.txtTunTons.TabIndex = 127
        Me.txtTunTons.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HeaderLabelOne
        '
        Me.HeaderLabelOne.AutoSize = True
        Me.HeaderLabelOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabelOne.ForeColor = System.Drawing.Color.Black
        Me.HeaderLabelOne.Location = New System.Drawing.Point(490, 23)
        Me.HeaderLabelOne.Name = "HeaderLabelOne"
        Me.HeaderLabelOne.Size = New System.Drawing.Size(76, 13)
        Me.HeaderLabelOne.TabIndex = 130
        Me.HeaderLabelOne.Text = "Hount Tons:"
        '
        'HeaderTextBoxTwo
        '
        Me.HeaderTextBoxTwo.BackColor = System.Drawing.Color.LemonChiffon
        Me.HeaderTextBoxTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderTextBoxTwo.Location = New System.Drawing.Point(424, 19)
        Me.HeaderTextBoxTwo.MaxLength = 10
        Me.HeaderTextBoxTwo.Name = "HeaderTextBoxTwo"
        Me.HeaderTextBoxTwo.ReadOnly = True
        Me.HeaderTextBoxTwo.Size = New System.Drawing.Size(60, 21)
        Me.HeaderTextBoxTwo.TabIndex = 125
        Me.HeaderTextBoxTwo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(368, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 128
        Me.Label27.Text = "Cro T           :"
        '
        'txtApp
        '
        Me.txtApp.AutoSize = True
        Me.txtApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApp.ForeColor = System.Drawing.Color.Black
        Me.txtApp.Location = New System.Drawing.Point(248, 22)
        Me.txtApp.Name = "txtApp"
        Me.txtApp.Size = New System.Drawing.Size(18, 14)
        Me.txtApp.TabIndex = 124
        Me.txtApp.Text = "To:"
        '
        'txtStn
        '
        Me.txtStn.CustomFormat = "dd-MMM-yyyy"
        Me.txtStn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtStn.Location = New System.Drawing.Point(141, 19)
        Me.txtStn.Name = "txtStn"
        Me.txtStn.Size = New System.Drawing.Size(93, 21)
        Me.txtStn.TabIndex = 121
        '
        'HeaderLabelFour
        '
        Me.HeaderLabelFour.AutoSize = True
        Me.HeaderLabelFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabelFour.ForeColor = System.Drawing.Color.Black
        Me.HeaderLabelFour.Location = New System.Drawing.Point(105, 22)
        Me.HeaderLabelFour.Name = "HeaderLabelFour"
        Me.HeaderLabelFour.Size = New System.Drawing.Size(33, 14)
        Me.HeaderLabelFour.TabIndex = 123
        Me.HeaderLabelFour.Text = "From:"
        '
        'HeaderEndDate
        '
        Me.HeaderEndDate.CustomFormat = "dd-MMM-yyyy"
        Me.HeaderEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HeaderEndDate.Location = New System.Drawing.Point(269, 19)
        Me.HeaderEndDate.Name = "HeaderEndDate"
        Me.HeaderEndDate.Size = New System.Drawing.Size(93, 21)
        Me.HeaderEndDate.TabIndex = 122
        '
        'HeaderPeriodBox
        '
        Me.HeaderPeriodBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HeaderPeriodBox.FormattingEnabled = True
        Me.HeaderPeriodBox.Items.AddRange(New Object() {"Today", "Daily", "Last 7 Days", "Last 15 Days", "Last 30 Days"})
        Me.HeaderPeriodBox.Location = New System.Drawing.Point(9, 19)
        Me.HeaderPeriodBox.Name = "HeaderPeriodBox"
        Me.HeaderPeriodBox.Size = New System.Drawing.Size(75, 21)
        Me.HeaderPeriodBox.TabIndex = 4
        '
        'HeaderLeftGrid
        '
        Me.HeaderLeftGrid.AllowUserToAddRows = False
        Me.HeaderLeftGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Honeydew
        Me.HeaderLeftGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.HeaderLeftGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.HeaderLeftGrid.DefaultCellStyle = DataGridViewCellStyle10
        Me.HeaderLeftGrid.Location = New System.Drawing.Point(9, 47)
        Me.HeaderLeftGrid.Name = "HeaderLeftGrid"
        Me.HeaderLeftGrid.ReadOnly = True
        Me.HeaderLeftGrid.RowHeadersWidth = 25
        Me.HeaderLeftGrid.Size = New System.Drawing.Size(303, 158)
        Me.HeaderLeftGrid.TabIndex = 2
        '
        'dgwwagon
        '
        Me.dgwwagon.AllowUserToAddRows = False
        Me.dgwwagon.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Honeydew
        Me.dgwwagon.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgwwagon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgwwagon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgwwagon.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgwwagon.Location = New System.Drawing.Point(318, 46)
        Me.dgwwagon.Name = "dgwwagon"
        Me.dgwwagon.ReadOnly = True
        Me.dgwwagon.RowHeadersWidth = 25
        Me.dgwwagon.Size = New System.Drawing.Size(604, 158)
        Me.dgwwagon.TabIndex = 3
        '
        'BottomGroupBox
        '
        Me.BottomGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BottomGroupBox.Controls.Add(Me.BottomGrid)
        Me.BottomGroupBox.Controls.Add(Me.BottomLabelB)
        Me.BottomGroupBox.Controls.Add(Me.BottomDateThree)
        Me.BottomGroupBox.Controls.Add(Me.BottomPeriodBox)
        Me.BottomGroupBox.Controls.Add(Me.BottomEndDate)
        Me.BottomGroupBox.Controls.Add(Me.BottomLabelC)
        Me.BottomGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomGroupBox.Location = New System.Drawing.Point(5, 427)
        Me.BottomGroupBox.Name = "BottomGroupBox"
        Me.BottomGroupBox.Size = New System.Drawing.Size(1130, 140)
        Me.BottomGroupBox.TabIndex = 105
        Me.BottomGroupBox.TabStop = False
        Me.BottomGroupBox.Text = "DELIVERY RETURN REPORT"
        '
        'BottomGrid
        '
        Me.BottomGrid.AllowUserToAddRows = False
        Me.BottomGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Honeydew
        Me.BottomGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.BottomGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BottomGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BottomGrid.DefaultCellStyle = DataGridViewCellStyle14
        Me.BottomGrid.Location = New System.Drawing.Point(9, 47)
        Me.BottomGrid.Name = "BottomGrid"
        Me.BottomGrid.ReadOnly = True
        Me.BottomGrid.RowHeadersWidth = 25
        Me.BottomGrid.Size = New System.Drawing.Size(1114, 85)
        Me.BottomGrid.TabIndex = 104
        '
        'BottomLabelB
        '
        Me.BottomLabelB.AutoSize = True
        Me.BottomLabelB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabelB.ForeColor = System.Drawing.Color.Black
        Me.BottomLabelB.Location = New System.Drawing.Point(250, 24)
        Me.BottomLabelB.Name = "BottomLabelB"
        Me.BottomLabelB.Size = New System.Drawing.Size(18, 14)
        Me.BottomLabelB.TabIndex = 141
        Me.BottomLabelB.Text = "To:"
        '
        'BottomDateThree
        '
        Me.BottomDateThree.CustomFormat = "dd-MMM-yyyy"
        Me.BottomDateThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomDateThree.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BottomDateThree.Location = New System.Drawing.Point(143, 21)
        Me.BottomDateThree.Name = "BottomDateThree"
        Me.BottomDateThree.Size = New System.Drawing.Size(93, 21)
        Me.BottomDateThree.TabIndex = 137
        '
        'BottomPeriodBox
        '
        Me.BottomPeriodBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BottomPeriodBox.FormattingEnabled = True
        Me.BottomPeriodBox.Items.AddRange(New Object() {"Today", "Daily", "Last 7 Days", "Last 15 Days", "Last 30 Days"})
        Me.BottomPeriodBox.Location = New System.Drawing.Point(9, 21)
        Me.BottomPeriodBox.Name = "BottomPeriodBox"
        Me.BottomPeriodBox.Size = New System.Drawing.Size(75, 21)
        Me.BottomPeriodBox.TabIndex = 135
        '
        'BottomEndDate
        '
        Me.BottomEndDate.CustomFormat = "dd-MMM-yyyy"
        Me.BottomEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BottomEndDate.Location = New System.Drawing.Point(271, 21)
        Me.BottomEndDate.Name = "BottomEndDate"
        Me.BottomEndDate.Size = New System.Drawing.Size(93, 21)
        Me.BottomEndDate.TabIndex = 139
        '
        'BottomLabelC
        '
        Me.BottomLabelC.AutoSize = True
        Me.BottomLabelC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabelC.ForeColor = System.Drawing.Color.Black
        Me.BottomLabelC.Location = New System.Drawing.Point(107, 24)
        Me.BottomLabelC.Name = "BottomLabelC"
        Me.BottomLabelC.Size = New System.Drawing.Size(33, 14)
        Me.BottomLabelC.TabIndex = 140
        Me.BottomLabelC.Text = "From:"
        '
        'ReportForm4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 575)
        Me.Controls.Add(Me.BottomGroupBox)
        Me.Controls.Add(Me.gbPayment)
        Me.Controls.Add(Me.gbDetails)
        Me.Controls.Add(Me.gbdriver)
        Me.Controls.Add(Me.gbWagon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ReportForm4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReportForm4"
        Me.gbdriver.ResumeLayout(False)
        Me.gbdriver.PerformLayout()
        CType(Me.dgwwagondriver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgwdriver, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbWagon.ResumeLayout(False)
        Me.gbWagon.PerformLayout()
        CType(Me.MiddleRightGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MiddleLeftGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPayment.ResumeLayout(False)
        Me.gbPayment.PerformLayout()
        Me.gbDetails.ResumeLayout(False)
        Me.gbDetails.PerformLayout()
        CType(Me.HeaderLeftGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgwwagon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomGroupBox.ResumeLayout(False)
        Me.BottomGroupBox.PerformLayout()
        CType(Me.BottomGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbdriver As System.Windows.Forms.GroupBox
    Friend WithEvents dgwdriver As System.Windows.Forms.DataGridView
    Friend WithEvents gbWagon As System.Windows.Forms.GroupBox
    Friend WithEvents MiddleLeftGrid As System.Windows.Forms.DataGridView
    Friend WithEvents gbDetails As System.Windows.Forms.GroupBox
    Friend WithEvents dgwwagon As System.Windows.Forms.DataGridView
    Friend WithEvents gbPayment As System.Windows.Forms.GroupBox
    Friend WithEvents txtWagonTransfers As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtWagonChanges As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDriftChanges As System.Windows.Forms.TextBox
    Friend WithEvents RightBalanceLabel As System.Windows.Forms.Label
    Friend WithEvents txtDriftBalance As System.Windows.Forms.TextBox
    Friend WithEvents RightTotalLabel As System.Windows.Forms.Label
    Friend WithEvents RightPaidTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RightPaidLabel As System.Windows.Forms.Label
    Friend WithEvents txtEnginesTransfers As System.Windows.Forms.TextBox
    Friend WithEvents RightDiscountLabel As System.Windows.Forms.Label
    Friend WithEvents RightTaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RightTaxLabel As System.Windows.Forms.Label
    Friend WithEvents RightSubtotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RightSubtotalLabel As System.Windows.Forms.Label
    Friend WithEvents MiddleRightGrid As System.Windows.Forms.DataGridView
    Friend WithEvents dgwwagondriver As System.Windows.Forms.DataGridView
    Friend WithEvents HeaderLeftGrid As System.Windows.Forms.DataGridView
    Friend WithEvents HeaderButton As System.Windows.Forms.Button
    Friend WithEvents txtTunTons As System.Windows.Forms.TextBox
    Friend WithEvents HeaderLabelOne As System.Windows.Forms.Label
    Friend WithEvents HeaderTextBoxTwo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtApp As System.Windows.Forms.Label
    Friend WithEvents txtStn As System.Windows.Forms.DateTimePicker
    Friend WithEvents HeaderLabelFour As System.Windows.Forms.Label
    Friend WithEvents HeaderEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents HeaderPeriodBox As System.Windows.Forms.ComboBox
    Friend WithEvents RightLabelA As System.Windows.Forms.Label
    Friend WithEvents RightDateOne As System.Windows.Forms.DateTimePicker
    Friend WithEvents RightLabelB As System.Windows.Forms.Label
    Friend WithEvents RightDateTwo As System.Windows.Forms.DateTimePicker
    Friend WithEvents MiddlePeriodBox As System.Windows.Forms.ComboBox
    Friend WithEvents BottomGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BottomGrid As System.Windows.Forms.DataGridView
    Friend WithEvents BottomUnusedLabel As System.Windows.Forms.Label
    Friend WithEvents BottomUnusedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents MiddleTextBoxOne As System.Windows.Forms.TextBox
    Friend WithEvents MiddleLabelOne As System.Windows.Forms.Label
    Friend WithEvents MiddleLabelTwo As System.Windows.Forms.Label
    Friend WithEvents MiddleStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents MiddleLabelThree As System.Windows.Forms.Label
    Friend WithEvents MiddleEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TopLabel As System.Windows.Forms.Label
    Friend WithEvents TopLabelTwo As System.Windows.Forms.Label
    Friend WithEvents TopPeriodBox As System.Windows.Forms.ComboBox
    Friend WithEvents TopStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TopEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TopLabelThree As System.Windows.Forms.Label
    Friend WithEvents BottomLabelB As System.Windows.Forms.Label
    Friend WithEvents BottomDateThree As System.Windows.Forms.DateTimePicker
    Friend WithEvents BottomPeriodBox As System.Windows.Forms.ComboBox
    Friend WithEvents BottomEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents BottomLabelC As System.Windows.Forms.Label
End Class

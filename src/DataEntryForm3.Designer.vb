Partial Class DataEntryForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataEntryForm3))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxThree = New System.Windows.Forms.ComboBox()
        Me.LabelSeventeen = New System.Windows.Forms.Label()
        Me.LabelOne = New System.Windows.Forms.Label()
        Me.TextBoxOne = New System.Windows.Forms.TextBox()
        Me.LabelTwo = New System.Windows.Forms.Label()
        Me.LabelThree = New System.Windows.Forms.Label()
        Me.TextBoxThree = New System.Windows.Forms.TextBox()
        Me.TextBoxTwo = New System.Windows.Forms.TextBox()
        Me.LabelFour = New System.Windows.Forms.Label()
        Me.LabelFive = New System.Windows.Forms.Label()
        Me.TextBoxFour = New System.Windows.Forms.TextBox()
        Me.LabelSix = New System.Windows.Forms.Label()
        Me._startDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.LabelSeven = New System.Windows.Forms.Label()
        Me.LabelEight = New System.Windows.Forms.Label()
        Me._endDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxFive = New System.Windows.Forms.TextBox()
        Me.LabelNine = New System.Windows.Forms.Label()
        Me.LabelTen = New System.Windows.Forms.Label()
        Me.DateTimePickerThree = New System.Windows.Forms.DateTimePicker()
        Me.LabelEleven = New System.Windows.Forms.Label()
        Me.TextBoxSix = New System.Windows.Forms.TextBox()
        Me.TextBoxSeven = New System.Windows.Forms.TextBox()
        Me.LabelTwelve = New System.Windows.Forms.Label()
        Me.LabelThirteen = New System.Windows.Forms.Label()
        Me.TextBoxEight = New System.Windows.Forms.TextBox()
        Me.ComboBoxOne = New System.Windows.Forms.ComboBox()
        Me.LabelFourteen = New System.Windows.Forms.Label()
        Me.LabelFifteen = New System.Windows.Forms.Label()
        Me.ComboBoxTwo = New System.Windows.Forms.ComboBox()
        Me.ComboBoxFour = New System.Windows.Forms.ComboBox()
        Me.LabelEighteen = New System.Windows.Forms.Label()
        Me.LabelSixteen = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelTwentySeven = New System.Windows.Forms.Label()
        Me.LabelTwentyEight = New System.Windows.Forms.Label()
        Me.LabelNineteen = New System.Windows.Forms.Label()
        Me.LabelTwenty = New System.Windows.Forms.Label()
        Me.TextBoxNine = New System.Windows.Forms.TextBox()
        Me.TextBoxTen = New System.Windows.Forms.TextBox()
        Me.LabelTwentyOne = New System.Windows.Forms.Label()
        Me.TextBoxEleven = New System.Windows.Forms.TextBox()
        Me.TextBoxTwelve = New System.Windows.Forms.TextBox()
        Me.LabelTwentyTwo = New System.Windows.Forms.Label()
        Me.TextBoxThirteen = New System.Windows.Forms.TextBox()
        Me.TextBoxFourteen = New System.Windows.Forms.TextBox()
        Me.TextBoxFifteen = New System.Windows.Forms.TextBox()
        Me.LabelTwentyThree = New System.Windows.Forms.Label()
        Me.LabelTwentyFour = New System.Windows.Forms.Label()
        Me.TextBoxSixteen = New System.Windows.Forms.TextBox()
        Me.TextBoxSeventeen = New System.Windows.Forms.TextBox()
        Me.LabelTwentyFive = New System.Windows.Forms.Label()
        Me.TextBoxEighteen = New System.Windows.Forms.TextBox()
        Me.LabelTwentySix = New System.Windows.Forms.Label()
        Me.TextBoxNineteen = New System.Windows.Forms.TextBox()
        Me.TextBoxTwenty = New System.Windows.Forms.TextBox()
        Me.LabelThirtySeven = New System.Windows.Forms.Label()
        Me.TextBoxTwentyOne = New System.Windows.Forms.TextBox()
        Me.TextBoxTwentyTwo = New System.Windows.Forms.TextBox()
        Me.TextBoxTwentyThree = New System.Windows.Forms.TextBox()
        Me.TextBoxTwentyFour = New System.Windows.Forms.TextBox()
        Me.TextBoxTwentyFive = New System.Windows.Forms.TextBox()
        Me.TextBoxTwentySix = New System.Windows.Forms.TextBox()
        Me.TextBoxTwentySeven = New System.Windows.Forms.TextBox()
        Me.LabelTwentyNine = New System.Windows.Forms.Label()
        Me.LabelThirty = New System.Windows.Forms.Label()
        Me.LabelThirtyOne = New System.Windows.Forms.Label()
        Me.LabelThirtyTwo = New System.Windows.Forms.Label()
        Me.LabelThirtyThree = New System.Windows.Forms.Label()
        Me.LabelThirtyFour = New System.Windows.Forms.Label()
        Me.TextBoxTwentyEight = New System.Windows.Forms.TextBox()
        Me.TextBoxTwentyNine = New System.Windows.Forms.TextBox()
        Me.DateTimePickerFour = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerFive = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxFive = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnLast_Document = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelThirtyNine = New System.Windows.Forms.Label()
        Me.LabelThirtyEight = New System.Windows.Forms.Label()
        Me.LabelThirtyFive = New System.Windows.Forms.Label()
        Me.LabelThirtySix = New System.Windows.Forms.Label()
        Me.DataGridViewOne = New System.Windows.Forms.DataGridView()
        Me.ColumnOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckColumnOne = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnTwo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnThree = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFour = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFive = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSix = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSeven = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnEight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNine = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnEleven = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTwelve = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnThirteen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFourteen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFifteen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSixteen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSeventeen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnEighteen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboBoxSix = New System.Windows.Forms.ComboBox()
        Me.LabelForty = New System.Windows.Forms.Label()
        Me.ButtonEight = New System.Windows.Forms.Button()
        Me.DataGridViewTwo = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridViewOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ComboBoxThree)
        Me.GroupBox1.Controls.Add(Me.LabelSeventeen)
        Me.GroupBox1.Controls.Add(Me.LabelOne)
        Me.GroupBox1.Controls.Add(Me.TextBoxOne)
        Me.GroupBox1.Controls.Add(Me.LabelTwo)
        Me.GroupBox1.Controls.Add(Me.LabelThree)
        Me.GroupBox1.Controls.Add(Me.TextBoxThree)
        Me.GroupBox1.Controls.Add(Me.TextBoxTwo)
        Me.GroupBox1.Controls.Add(Me.LabelFour)
        Me.GroupBox1.Controls.Add(Me.LabelFive)
        Me.GroupBox1.Controls.Add(Me.TextBoxFour)
        Me.GroupBox1.Controls.Add(Me.LabelSix)
        Me.GroupBox1.Controls.Add(Me._startDatePicker)
        Me.GroupBox1.Controls.Add(Me.LabelSeven)
        Me.GroupBox1.Controls.Add(Me.LabelEight)
        Me.GroupBox1.Controls.Add(Me._endDatePicker)
        Me.GroupBox1.Controls.Add(Me.TextBoxFive)
        Me.GroupBox1.Controls.Add(Me.LabelNine)
        Me.GroupBox1.Controls.Add(Me.LabelTen)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerThree)
        Me.GroupBox1.Controls.Add(Me.LabelEleven)
        Me.GroupBox1.Controls.Add(Me.TextBoxSix)
        Me.GroupBox1.Controls.Add(Me.TextBoxSeven)
        Me.GroupBox1.Controls.Add(Me.LabelTwelve)
        Me.GroupBox1.Controls.Add(Me.LabelThirteen)
        Me.GroupBox1.Controls.Add(Me.TextBoxEight)
        Me.GroupBox1.Controls.Add(Me.ComboBoxOne)
        Me.GroupBox1.Controls.Add(Me.LabelFourteen)
        Me.GroupBox1.Controls.Add(Me.LabelFifteen)
        Me.GroupBox1.Controls.Add(Me.ComboBoxTwo)
        Me.GroupBox1.Controls.Add(Me.ComboBoxFour)
        Me.GroupBox1.Controls.Add(Me.LabelEighteen)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(986, 122)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Оплата за Транспорт"
        '
        'ComboBoxThree
        '
        Me.ComboBoxThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxThree.FormattingEnabled = True
        Me.ComboBoxThree.Items.AddRange(New Object() {"", "", "", ""})
        Me.ComboBoxThree.Location = New System.Drawing.Point(59, 18)
        Me.ComboBoxThree.Name = "ComboBoxThree"
        Me.ComboBoxThree.Size = New System.Drawing.Size(100, 21)
        Me.ComboBoxThree.TabIndex = 0
        '
        'LabelSeventeen
        '
        Me.LabelSeventeen.AutoSize = True
        Me.LabelSeventeen.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelSeventeen.Location = New System.Drawing.Point(3, 21)
        Me.LabelSeventeen.Name = "LabelSeventeen"
        Me.LabelSeventeen.Size = New System.Drawing.Size(49, 14)
        Me.LabelSeventeen.TabIndex = 590
        Me.LabelSeventeen.Text = ""
        '
        'LabelOne
        '
        Me.LabelOne.AutoSize = True
        Me.LabelOne.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelOne.Location = New System.Drawing.Point(534, 97)
        Me.LabelOne.Name = "LabelOne"
        Me.LabelOne.Size = New System.Drawing.Size(54, 14)
        Me.LabelOne.TabIndex = 538
        Me.LabelOne.Text = ""
        '
        'TextBoxOne
        '
        Me.TextBoxOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxOne.Location = New System.Drawing.Point(595, 94)
        Me.TextBoxOne.MaxLength = 200
        Me.TextBoxOne.Name = "TextBoxOne"
        Me.TextBoxOne.Size = New System.Drawing.Size(384, 21)
        Me.TextBoxOne.TabIndex = 15
        Me.TextBoxOne.Tag = ""
        '
        'LabelTwo
        '
        Me.LabelTwo.AutoSize = True
        Me.LabelTwo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwo.Location = New System.Drawing.Point(695, 46)
        Me.LabelTwo.Name = "LabelTwo"
        Me.LabelTwo.Size = New System.Drawing.Size(53, 14)
        Me.LabelTwo.TabIndex = 479
        Me.LabelTwo.Text = ""
        '
        'LabelThree
        '
        Me.LabelThree.AutoSize = True
        Me.LabelThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThree.Location = New System.Drawing.Point(333, 97)
        Me.LabelThree.Name = "LabelThree"
        Me.LabelThree.Size = New System.Drawing.Size(74, 13)
        Me.LabelThree.TabIndex = 465
        Me.LabelThree.Text = ""
        Me.LabelThree.Visible = False
        '
        'TextBoxThree
        '
        Me.TextBoxThree.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxThree.Location = New System.Drawing.Point(245, 94)
        Me.TextBoxThree.MaxLength = 100
        Me.TextBoxThree.Name = "TextBoxThree"
        Me.TextBoxThree.ReadOnly = True
        Me.TextBoxThree.Size = New System.Drawing.Size(282, 21)
        Me.TextBoxThree.TabIndex = 6
        Me.TextBoxThree.Tag = ""
        '
        'TextBoxTwo
        '
        Me.TextBoxTwo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwo.Location = New System.Drawing.Point(766, 43)
        Me.TextBoxTwo.MaxLength = 10
        Me.TextBoxTwo.Name = "TextBoxTwo"
        Me.TextBoxTwo.Size = New System.Drawing.Size(94, 21)
        Me.TextBoxTwo.TabIndex = 11
        Me.TextBoxTwo.Tag = ""
        Me.TextBoxTwo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelFour
        '
        Me.LabelFour.AutoSize = True
        Me.LabelFour.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelFour.Location = New System.Drawing.Point(162, 97)
        Me.LabelFour.Name = "LabelFour"
        Me.LabelFour.Size = New System.Drawing.Size(53, 14)
        Me.LabelFour.TabIndex = 464
        Me.LabelFour.Text = ""
        '
        'LabelFive
        '
        Me.LabelFive.AutoSize = True
        Me.LabelFive.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelFive.Location = New System.Drawing.Point(162, 46)
        Me.LabelFive.Name = "LabelFive"
        Me.LabelFive.Size = New System.Drawing.Size(46, 14)
        Me.LabelFive.TabIndex = 462
        Me.LabelFive.Text = ""
        '
        'TextBoxFour
        '
        Me.TextBoxFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFour.Location = New System.Drawing.Point(766, 69)
        Me.TextBoxFour.MaxLength = 5
        Me.TextBoxFour.Name = "TextBoxFour"
        Me.TextBoxFour.Size = New System.Drawing.Size(50, 21)
        Me.TextBoxFour.TabIndex = 12
        Me.TextBoxFour.Tag = ""
        Me.TextBoxFour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelSix
        '
        Me.LabelSix.AutoSize = True
        Me.LabelSix.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelSix.Location = New System.Drawing.Point(695, 72)
        Me.LabelSix.Name = "LabelSix"
        Me.LabelSix.Size = New System.Drawing.Size(62, 14)
        Me.LabelSix.TabIndex = 460
        Me.LabelSix.Text = ""
        '
        '_startDatePicker
        '
        Me._startDatePicker.CustomFormat = "yyyy-MM-dd"
        Me._startDatePicker.Enabled = False
        Me._startDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._startDatePicker.Location = New System.Drawing.Point(885, 69)
        Me._startDatePicker.Name = "_startDatePicker"
        Me._startDatePicker.Size = New System.Drawing.Size(94, 21)
        Me._startDatePicker.TabIndex = 13
        '
        'LabelSeven
        '
        Me.LabelSeven.AutoSize = True
        Me.LabelSeven.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelSeven.Location = New System.Drawing.Point(823, 72)
        Me.LabelSeven.Name = "LabelSeven"
        Me.LabelSeven.Size = New System.Drawing.Size(52, 14)
        Me.LabelSeven.TabIndex = 459
        Me.LabelSeven.Text = ""
        '
        'LabelEight
        '
        Me.LabelEight.AutoSize = True
        Me.LabelEight.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelEight.Location = New System.Drawing.Point(534, 46)
        Me.LabelEight.Name = "LabelEight"
        Me.LabelEight.Size = New System.Drawing.Size(49, 14)
        Me.LabelEight.TabIndex = 454
        Me.LabelEight.Text = ""
        '
        '_endDatePicker
        '
        Me._endDatePicker.CustomFormat = "yyyy-MM-dd"
        Me._endDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._endDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._endDatePicker.Location = New System.Drawing.Point(595, 43)
        Me._endDatePicker.Name = "_endDatePicker"
        Me._endDatePicker.Size = New System.Drawing.Size(94, 21)
        Me._endDatePicker.TabIndex = 8
        '
        'TextBoxFive
        '
        Me.TextBoxFive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFive.Location = New System.Drawing.Point(595, 18)
        Me.TextBoxFive.MaxLength = 20
        Me.TextBoxFive.Name = "TextBoxFive"
        Me.TextBoxFive.Size = New System.Drawing.Size(94, 21)
        Me.TextBoxFive.TabIndex = 7
        Me.TextBoxFive.Tag = ""
        Me.TextBoxFive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelNine
        '
        Me.LabelNine.AutoSize = True
        Me.LabelNine.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelNine.Location = New System.Drawing.Point(534, 21)
        Me.LabelNine.Name = "LabelNine"
        Me.LabelNine.Size = New System.Drawing.Size(43, 14)
        Me.LabelNine.TabIndex = 453
        Me.LabelNine.Text = ""
        '
        'LabelTen
        '
        Me.LabelTen.AutoSize = True
        Me.LabelTen.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTen.Location = New System.Drawing.Point(534, 72)
        Me.LabelTen.Name = "LabelTen"
        Me.LabelTen.Size = New System.Drawing.Size(54, 14)
        Me.LabelTen.TabIndex = 455
        Me.LabelTen.Text = ""
        '
        'DateTimePickerThree
        '
        Me.DateTimePickerThree.CustomFormat = "yyyy-MM-dd"
        Me.DateTimePickerThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerThree.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerThree.Location = New System.Drawing.Point(595, 69)
        Me.DateTimePickerThree.Name = "DateTimePickerThree"
        Me.DateTimePickerThree.Size = New System.Drawing.Size(94, 21)
        Me.DateTimePickerThree.TabIndex = 9
        '
        'LabelEleven
        '
        Me.LabelEleven.AutoSize = True
        Me.LabelEleven.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEleven.Location = New System.Drawing.Point(358, 24)
        Me.LabelEleven.Name = "LabelEleven"
        Me.LabelEleven.Size = New System.Drawing.Size(49, 13)
        Me.LabelEleven.TabIndex = 449
        Me.LabelEleven.Text = ""
        Me.LabelEleven.Visible = False
        '
        'TextBoxSix
        '
        Me.TextBoxSix.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxSix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSix.Location = New System.Drawing.Point(245, 18)
        Me.TextBoxSix.MaxLength = 100
        Me.TextBoxSix.Name = "TextBoxSix"
        Me.TextBoxSix.ReadOnly = True
        Me.TextBoxSix.Size = New System.Drawing.Size(282, 21)
        Me.TextBoxSix.TabIndex = 4
        Me.TextBoxSix.Tag = ""
        '
        'TextBoxSeven
        '
        Me.TextBoxSeven.BackColor = System.Drawing.Color.LemonChiffon
        Me.TextBoxSeven.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSeven.Location = New System.Drawing.Point(245, 41)
        Me.TextBoxSeven.MaxLength = 500
        Me.TextBoxSeven.Multiline = True
        Me.TextBoxSeven.Name = "TextBoxSeven"
        Me.TextBoxSeven.ReadOnly = True
        Me.TextBoxSeven.Size = New System.Drawing.Size(282, 49)
        Me.TextBoxSeven.TabIndex = 5
        Me.TextBoxSeven.TabStop = False
        Me.TextBoxSeven.Tag = ""
        '
        'LabelTwelve
        '
        Me.LabelTwelve.AutoSize = True
        Me.LabelTwelve.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwelve.Location = New System.Drawing.Point(162, 21)
        Me.LabelTwelve.Name = "LabelTwelve"
        Me.LabelTwelve.Size = New System.Drawing.Size(74, 14)
        Me.LabelTwelve.TabIndex = 448
        Me.LabelTwelve.Text = ""
        '
        'LabelThirteen
        '
        Me.LabelThirteen.AutoSize = True
        Me.LabelThirteen.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelThirteen.Location = New System.Drawing.Point(3, 97)
        Me.LabelThirteen.Name = "LabelThirteen"
        Me.LabelThirteen.Size = New System.Drawing.Size(51, 14)
        Me.LabelThirteen.TabIndex = 378
        Me.LabelThirteen.Text = ""
        '
        'TextBoxEight
        '
        Me.TextBoxEight.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxEight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEight.Location = New System.Drawing.Point(59, 94)
        Me.TextBoxEight.MaxLength = 20
        Me.TextBoxEight.Name = "TextBoxEight"
        Me.TextBoxEight.ReadOnly = True
        Me.TextBoxEight.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxEight.TabIndex = 3
        Me.TextBoxEight.TabStop = False
        Me.TextBoxEight.Tag = ""
        Me.TextBoxEight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBoxOne
        '
        Me.ComboBoxOne.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxOne.FormattingEnabled = True
        Me.ComboBoxOne.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.ComboBoxOne.Location = New System.Drawing.Point(59, 43)
        Me.ComboBoxOne.Name = "ComboBoxOne"
        Me.ComboBoxOne.Size = New System.Drawing.Size(100, 21)
        Me.ComboBoxOne.TabIndex = 1
        '
        'LabelFourteen
        '
        Me.LabelFourteen.AutoSize = True
        Me.LabelFourteen.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelFourteen.Location = New System.Drawing.Point(3, 46)
        Me.LabelFourteen.Name = "LabelFourteen"
        Me.LabelFourteen.Size = New System.Drawing.Size(41, 14)
        Me.LabelFourteen.TabIndex = 375
        Me.LabelFourteen.Text = ""
        '
        'LabelFifteen
        '
        Me.LabelFifteen.AutoSize = True
        Me.LabelFifteen.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelFifteen.Location = New System.Drawing.Point(3, 72)
        Me.LabelFifteen.Name = "LabelFifteen"
        Me.LabelFifteen.Size = New System.Drawing.Size(52, 14)
        Me.LabelFifteen.TabIndex = 376
        Me.LabelFifteen.Text = ""
        '
        'ComboBoxTwo
        '
        Me.ComboBoxTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxTwo.FormattingEnabled = True
        Me.ComboBoxTwo.Items.AddRange(New Object() {"", "", ""})
        Me.ComboBoxTwo.Location = New System.Drawing.Point(59, 69)
        Me.ComboBoxTwo.Name = "ComboBoxTwo"
        Me.ComboBoxTwo.Size = New System.Drawing.Size(100, 21)
        Me.ComboBoxTwo.TabIndex = 2
        '
        'ComboBoxFour
        '
        Me.ComboBoxFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFour.FormattingEnabled = True
        Me.ComboBoxFour.Location = New System.Drawing.Point(766, 18)
        Me.ComboBoxFour.Name = "ComboBoxFour"
        Me.ComboBoxFour.Size = New System.Drawing.Size(213, 21)
        Me.ComboBoxFour.TabIndex = 10
        '
        'LabelEighteen
        '
        Me.LabelEighteen.AutoSize = True
        Me.LabelEighteen.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelEighteen.Location = New System.Drawing.Point(695, 21)
        Me.LabelEighteen.Name = "LabelEighteen"
        Me.LabelEighteen.Size = New System.Drawing.Size(48, 14)
        Me.LabelEighteen.TabIndex = 634
        Me.LabelEighteen.Text = ""
        '
        'LabelSixteen
        '
        Me.LabelSixteen.AutoSize = True
        Me.LabelSixteen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSixteen.Location = New System.Drawing.Point(403, 486)
        Me.LabelSixteen.Name = "LabelSixteen"
        Me.LabelSixteen.Size = New System.Drawing.Size(99, 13)
        Me.LabelSixteen.TabIndex = 491
        Me.LabelSixteen.Text = ""
        Me.LabelSixteen.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LabelTwentySeven)
        Me.GroupBox2.Controls.Add(Me.LabelTwentyEight)
        Me.GroupBox2.Controls.Add(Me.LabelNineteen)
        Me.GroupBox2.Controls.Add(Me.LabelTwenty)
        Me.GroupBox2.Controls.Add(Me.TextBoxNine)
        Me.GroupBox2.Controls.Add(Me.TextBoxTen)
        Me.GroupBox2.Controls.Add(Me.LabelTwentyOne)
        Me.GroupBox2.Controls.Add(Me.TextBoxEleven)
        Me.GroupBox2.Controls.Add(Me.TextBoxTwelve)
        Me.GroupBox2.Controls.Add(Me.LabelTwentyTwo)
        Me.GroupBox2.Controls.Add(Me.TextBoxThirteen)
        Me.GroupBox2.Controls.Add(Me.TextBoxFourteen)
        Me.GroupBox2.Controls.Add(Me.TextBoxFifteen)
        Me.GroupBox2.Controls.Add(Me.LabelTwentyThree)
        Me.GroupBox2.Controls.Add(Me.LabelTwentyFour)
        Me.GroupBox2.Controls.Add(Me.TextBoxSixteen)
        Me.GroupBox2.Controls.Add(Me.TextBoxSeventeen)
        Me.GroupBox2.Controls.Add(Me.LabelTwentyFive)
        Me.GroupBox2.Controls.Add(Me.TextBoxEighteen)
        Me.GroupBox2.Controls.Add(Me.LabelTwentySix)
        Me.GroupBox2.Controls.Add(Me.TextBoxNineteen)
        Me.GroupBox2.Controls.Add(Me.TextBoxTwenty)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox2.Location = New System.Drawing.Point(531, 267)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(459, 153)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        '
        'LabelTwentySeven
        '
        Me.LabelTwentySeven.AutoSize = True
        Me.LabelTwentySeven.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwentySeven.Location = New System.Drawing.Point(2, 48)
        Me.LabelTwentySeven.Name = "LabelTwentySeven"
        Me.LabelTwentySeven.Size = New System.Drawing.Size(49, 14)
        Me.LabelTwentySeven.TabIndex = 722
        Me.LabelTwentySeven.Text = ""
        '
        'LabelTwentyEight
        '
        Me.LabelTwentyEight.AutoSize = True
        Me.LabelTwentyEight.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwentyEight.Location = New System.Drawing.Point(3, 24)
        Me.LabelTwentyEight.Name = "LabelTwentyEight"
        Me.LabelTwentyEight.Size = New System.Drawing.Size(57, 14)
        Me.LabelTwentyEight.TabIndex = 721
        Me.LabelTwentyEight.Text = ""
        '
        'LabelNineteen
        '
        Me.LabelNineteen.AutoSize = True
        Me.LabelNineteen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LabelNineteen.Location = New System.Drawing.Point(94, 23)
        Me.LabelNineteen.Name = "LabelNineteen"
        Me.LabelNineteen.Size = New System.Drawing.Size(81, 13)
        Me.LabelNineteen.TabIndex = 720
        Me.LabelNineteen.Text = ""
        Me.LabelNineteen.Visible = False
        '
        'LabelTwenty
        '
        Me.LabelTwenty.AutoSize = True
        Me.LabelTwenty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LabelTwenty.Location = New System.Drawing.Point(115, 54)
        Me.LabelTwenty.Name = "LabelTwenty"
        Me.LabelTwenty.Size = New System.Drawing.Size(36, 13)
        Me.LabelTwenty.TabIndex = 719
        Me.LabelTwenty.Text = ""
        Me.LabelTwenty.Visible = False
        '
        'TextBoxNine
        '
        Me.TextBoxNine.BackColor = System.Drawing.Color.LemonChiffon
        Me.TextBoxNine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNine.Location = New System.Drawing.Point(68, 46)
        Me.TextBoxNine.MaxLength = 500
        Me.TextBoxNine.Multiline = True
        Me.TextBoxNine.Name = "TextBoxNine"
        Me.TextBoxNine.ReadOnly = True
        Me.TextBoxNine.Size = New System.Drawing.Size(182, 47)
        Me.TextBoxNine.TabIndex = 1
        Me.TextBoxNine.TabStop = False
        Me.TextBoxNine.Tag = ""
        '
        'TextBoxTen
        '
        Me.TextBoxTen.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxTen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTen.Location = New System.Drawing.Point(332, 96)
        Me.TextBoxTen.MaxLength = 5
        Me.TextBoxTen.Name = "TextBoxTen"
        Me.TextBoxTen.ReadOnly = True
        Me.TextBoxTen.Size = New System.Drawing.Size(40, 21)
        Me.TextBoxTen.TabIndex = 9
        Me.TextBoxTen.TabStop = False
        Me.TextBoxTen.Tag = ""
        Me.TextBoxTen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelTwentyOne
        '
        Me.LabelTwentyOne.AutoSize = True
        Me.LabelTwentyOne.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwentyOne.Location = New System.Drawing.Point(260, 99)
        Me.LabelTwentyOne.Name = "LabelTwentyOne"
        Me.LabelTwentyOne.Size = New System.Drawing.Size(65, 14)
        Me.LabelTwentyOne.TabIndex = 718
        Me.LabelTwentyOne.Text = ""
        '
        'TextBoxEleven
        '
        Me.TextBoxEleven.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxEleven.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEleven.Location = New System.Drawing.Point(376, 96)
        Me.TextBoxEleven.MaxLength = 12
        Me.TextBoxEleven.Name = "TextBoxEleven"
        Me.TextBoxEleven.ReadOnly = True
        Me.TextBoxEleven.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxEleven.TabIndex = 10
        Me.TextBoxEleven.TabStop = False
        Me.TextBoxEleven.Tag = ""
        Me.TextBoxEleven.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTwelve
        '
        Me.TextBoxTwelve.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxTwelve.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwelve.Location = New System.Drawing.Point(332, 71)
        Me.TextBoxTwelve.MaxLength = 5
        Me.TextBoxTwelve.Name = "TextBoxTwelve"
        Me.TextBoxTwelve.ReadOnly = True
        Me.TextBoxTwelve.Size = New System.Drawing.Size(40, 21)
        Me.TextBoxTwelve.TabIndex = 7
        Me.TextBoxTwelve.TabStop = False
        Me.TextBoxTwelve.Tag = ""
        Me.TextBoxTwelve.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelTwentyTwo
        '
        Me.LabelTwentyTwo.AutoSize = True
        Me.LabelTwentyTwo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwentyTwo.Location = New System.Drawing.Point(260, 74)
        Me.LabelTwentyTwo.Name = "LabelTwentyTwo"
        Me.LabelTwentyTwo.Size = New System.Drawing.Size(41, 14)
        Me.LabelTwentyTwo.TabIndex = 717
        Me.LabelTwentyTwo.Text = ""
        '
        'TextBoxThirteen
        '
        Me.TextBoxThirteen.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxThirteen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxThirteen.Location = New System.Drawing.Point(376, 71)
        Me.TextBoxThirteen.MaxLength = 12
        Me.TextBoxThirteen.Name = "TextBoxThirteen"
        Me.TextBoxThirteen.ReadOnly = True
        Me.TextBoxThirteen.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxThirteen.TabIndex = 8
        Me.TextBoxThirteen.TabStop = False
        Me.TextBoxThirteen.Tag = ""
        Me.TextBoxThirteen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxFourteen
        '
        Me.TextBoxFourteen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFourteen.Location = New System.Drawing.Point(376, 121)
        Me.TextBoxFourteen.MaxLength = 12
        Me.TextBoxFourteen.Name = "TextBoxFourteen"
        Me.TextBoxFourteen.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxFourteen.TabIndex = 11
        Me.TextBoxFourteen.Tag = ""
        Me.TextBoxFourteen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxFifteen
        '
        Me.TextBoxFifteen.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxFifteen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFifteen.Location = New System.Drawing.Point(376, 21)
        Me.TextBoxFifteen.MaxLength = 12
        Me.TextBoxFifteen.Name = "TextBoxFifteen"
        Me.TextBoxFifteen.ReadOnly = True
        Me.TextBoxFifteen.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxFifteen.TabIndex = 4
        Me.TextBoxFifteen.TabStop = False
        Me.TextBoxFifteen.Tag = ""
        Me.TextBoxFifteen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelTwentyThree
        '
        Me.LabelTwentyThree.AutoSize = True
        Me.LabelTwentyThree.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwentyThree.Location = New System.Drawing.Point(260, 24)
        Me.LabelTwentyThree.Name = "LabelTwentyThree"
        Me.LabelTwentyThree.Size = New System.Drawing.Size(52, 14)
        Me.LabelTwentyThree.TabIndex = 714
        Me.LabelTwentyThree.Text = ""
        '
        'LabelTwentyFour
        '
        Me.LabelTwentyFour.AutoSize = True
        Me.LabelTwentyFour.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwentyFour.Location = New System.Drawing.Point(260, 124)
        Me.LabelTwentyFour.Name = "LabelTwentyFour"
        Me.LabelTwentyFour.Size = New System.Drawing.Size(53, 14)
        Me.LabelTwentyFour.TabIndex = 716
        Me.LabelTwentyFour.Text = ""
        '
        'TextBoxSixteen
        '
        Me.TextBoxSixteen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSixteen.Location = New System.Drawing.Point(332, 21)
        Me.TextBoxSixteen.MaxLength = 5
        Me.TextBoxSixteen.Name = "TextBoxSixteen"
        Me.TextBoxSixteen.Size = New System.Drawing.Size(40, 21)
        Me.TextBoxSixteen.TabIndex = 3
        Me.TextBoxSixteen.Tag = ""
        Me.TextBoxSixteen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxSeventeen
        '
        Me.TextBoxSeventeen.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxSeventeen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSeventeen.Location = New System.Drawing.Point(332, 46)
        Me.TextBoxSeventeen.MaxLength = 5
        Me.TextBoxSeventeen.Name = "TextBoxSeventeen"
        Me.TextBoxSeventeen.ReadOnly = True
        Me.TextBoxSeventeen.Size = New System.Drawing.Size(40, 21)
        Me.TextBoxSeventeen.TabIndex = 5
        Me.TextBoxSeventeen.TabStop = False
        Me.TextBoxSeventeen.Tag = ""
        Me.TextBoxSeventeen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelTwentyFive
        '
        Me.LabelTwentyFive.AutoSize = True
        Me.LabelTwentyFive.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwentyFive.Location = New System.Drawing.Point(260, 51)
        Me.LabelTwentyFive.Name = "LabelTwentyFive"
        Me.LabelTwentyFive.Size = New System.Drawing.Size(56, 14)
        Me.LabelTwentyFive.TabIndex = 715
        Me.LabelTwentyFive.Text = ""
        '
        'TextBoxEighteen
        '
        Me.TextBoxEighteen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEighteen.Location = New System.Drawing.Point(181, 97)
        Me.TextBoxEighteen.MaxLength = 12
        Me.TextBoxEighteen.Name = "TextBoxEighteen"
        Me.TextBoxEighteen.Size = New System.Drawing.Size(70, 21)
        Me.TextBoxEighteen.TabIndex = 2
        Me.TextBoxEighteen.Tag = ""
        Me.TextBoxEighteen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelTwentySix
        '
        Me.LabelTwentySix.AutoSize = True
        Me.LabelTwentySix.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelTwentySix.Location = New System.Drawing.Point(65, 100)
        Me.LabelTwentySix.Name = "LabelTwentySix"
        Me.LabelTwentySix.Size = New System.Drawing.Size(60, 14)
        Me.LabelTwentySix.TabIndex = 713
        Me.LabelTwentySix.Text = ""
        '
        'TextBoxNineteen
        '
        Me.TextBoxNineteen.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxNineteen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNineteen.Location = New System.Drawing.Point(376, 46)
        Me.TextBoxNineteen.MaxLength = 12
        Me.TextBoxNineteen.Name = "TextBoxNineteen"
        Me.TextBoxNineteen.ReadOnly = True
        Me.TextBoxNineteen.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxNineteen.TabIndex = 6
        Me.TextBoxNineteen.TabStop = False
        Me.TextBoxNineteen.Tag = ""
        Me.TextBoxNineteen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTwenty
        '
        Me.TextBoxTwenty.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxTwenty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwenty.Location = New System.Drawing.Point(68, 21)
        Me.TextBoxTwenty.MaxLength = 100
        Me.TextBoxTwenty.Name = "TextBoxTwenty"
        Me.TextBoxTwenty.ReadOnly = True
        Me.TextBoxTwenty.Size = New System.Drawing.Size(182, 21)
        Me.TextBoxTwenty.TabIndex = 0
        Me.TextBoxTwenty.Tag = ""
        '
        'LabelThirtySeven
        '
        Me.LabelThirtySeven.AutoSize = True
        Me.LabelThirtySeven.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtySeven.Location = New System.Drawing.Point(6, 27)
        Me.LabelThirtySeven.Name = "LabelThirtySeven"
        Me.LabelThirtySeven.Size = New System.Drawing.Size(68, 14)
        Me.LabelThirtySeven.TabIndex = 687
        Me.LabelThirtySeven.Text = ""
        '
        'TextBoxTwentyOne
        '
        Me.TextBoxTwentyOne.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentyOne.Location = New System.Drawing.Point(127, 24)
        Me.TextBoxTwentyOne.MaxLength = 12
        Me.TextBoxTwentyOne.Name = "TextBoxTwentyOne"
        Me.TextBoxTwentyOne.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxTwentyOne.TabIndex = 0
        Me.TextBoxTwentyOne.Tag = ""
        Me.TextBoxTwentyOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTwentyTwo
        '
        Me.TextBoxTwentyTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentyTwo.Location = New System.Drawing.Point(127, 97)
        Me.TextBoxTwentyTwo.MaxLength = 12
        Me.TextBoxTwentyTwo.Name = "TextBoxTwentyTwo"
        Me.TextBoxTwentyTwo.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxTwentyTwo.TabIndex = 5
        Me.TextBoxTwentyTwo.Tag = ""
        Me.TextBoxTwentyTwo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTwentyThree
        '
        Me.TextBoxTwentyThree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentyThree.Location = New System.Drawing.Point(127, 72)
        Me.TextBoxTwentyThree.MaxLength = 12
        Me.TextBoxTwentyThree.Name = "TextBoxTwentyThree"
        Me.TextBoxTwentyThree.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxTwentyThree.TabIndex = 4
        Me.TextBoxTwentyThree.Tag = ""
        Me.TextBoxTwentyThree.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTwentyFour
        '
        Me.TextBoxTwentyFour.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxTwentyFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentyFour.Location = New System.Drawing.Point(83, 72)
        Me.TextBoxTwentyFour.MaxLength = 5
        Me.TextBoxTwentyFour.Name = "TextBoxTwentyFour"
        Me.TextBoxTwentyFour.ReadOnly = True
        Me.TextBoxTwentyFour.Size = New System.Drawing.Size(40, 21)
        Me.TextBoxTwentyFour.TabIndex = 3
        Me.TextBoxTwentyFour.Tag = ""
        Me.TextBoxTwentyFour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxTwentyFive
        '
        Me.TextBoxTwentyFive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentyFive.Location = New System.Drawing.Point(127, 48)
        Me.TextBoxTwentyFive.MaxLength = 12
        Me.TextBoxTwentyFive.Name = "TextBoxTwentyFive"
        Me.TextBoxTwentyFive.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxTwentyFive.TabIndex = 2
        Me.TextBoxTwentyFive.Tag = ""
        Me.TextBoxTwentyFive.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTwentySix
        '
        Me.TextBoxTwentySix.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxTwentySix.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentySix.Location = New System.Drawing.Point(83, 48)
        Me.TextBoxTwentySix.MaxLength = 5
        Me.TextBoxTwentySix.Name = "TextBoxTwentySix"
        Me.TextBoxTwentySix.ReadOnly = True
        Me.TextBoxTwentySix.Size = New System.Drawing.Size(40, 21)
        Me.TextBoxTwentySix.TabIndex = 1
        Me.TextBoxTwentySix.Tag = ""
        Me.TextBoxTwentySix.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxTwentySeven
        '
        Me.TextBoxTwentySeven.BackColor = System.Drawing.Color.PaleGreen
        Me.TextBoxTwentySeven.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentySeven.Location = New System.Drawing.Point(127, 122)
        Me.TextBoxTwentySeven.MaxLength = 12
        Me.TextBoxTwentySeven.Name = "TextBoxTwentySeven"
        Me.TextBoxTwentySeven.ReadOnly = True
        Me.TextBoxTwentySeven.Size = New System.Drawing.Size(75, 21)
        Me.TextBoxTwentySeven.TabIndex = 6
        Me.TextBoxTwentySeven.Tag = ""
        Me.TextBoxTwentySeven.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelTwentyNine
        '
        Me.LabelTwentyNine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelTwentyNine.AutoSize = True
        Me.LabelTwentyNine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTwentyNine.Location = New System.Drawing.Point(582, 593)
        Me.LabelTwentyNine.Name = "LabelTwentyNine"
        Me.LabelTwentyNine.Size = New System.Drawing.Size(54, 13)
        Me.LabelTwentyNine.TabIndex = 558
        Me.LabelTwentyNine.Text = ""
        '
        'LabelThirty
        '
        Me.LabelThirty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelThirty.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirty.ForeColor = System.Drawing.Color.Maroon
        Me.LabelThirty.Location = New System.Drawing.Point(853, 609)
        Me.LabelThirty.Name = "LabelThirty"
        Me.LabelThirty.Size = New System.Drawing.Size(97, 18)
        Me.LabelThirty.TabIndex = 557
        Me.LabelThirty.Text = ""
        Me.LabelThirty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelThirtyOne
        '
        Me.LabelThirtyOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelThirtyOne.AutoSize = True
        Me.LabelThirtyOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtyOne.Location = New System.Drawing.Point(758, 593)
        Me.LabelThirtyOne.Name = "LabelThirtyOne"
        Me.LabelThirtyOne.Size = New System.Drawing.Size(60, 13)
        Me.LabelThirtyOne.TabIndex = 556
        Me.LabelThirtyOne.Text = ""
        '
        'LabelThirtyTwo
        '
        Me.LabelThirtyTwo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelThirtyTwo.AutoSize = True
        Me.LabelThirtyTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtyTwo.Location = New System.Drawing.Point(666, 593)
        Me.LabelThirtyTwo.Name = "LabelThirtyTwo"
        Me.LabelThirtyTwo.Size = New System.Drawing.Size(74, 13)
        Me.LabelThirtyTwo.TabIndex = 555
        Me.LabelThirtyTwo.Text = ""
        '
        'LabelThirtyThree
        '
        Me.LabelThirtyThree.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelThirtyThree.AutoSize = True
        Me.LabelThirtyThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtyThree.Location = New System.Drawing.Point(504, 593)
        Me.LabelThirtyThree.Name = "LabelThirtyThree"
        Me.LabelThirtyThree.Size = New System.Drawing.Size(20, 13)
        Me.LabelThirtyThree.TabIndex = 554
        Me.LabelThirtyThree.Text = ""
        '
        'LabelThirtyFour
        '
        Me.LabelThirtyFour.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelThirtyFour.AutoSize = True
        Me.LabelThirtyFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtyFour.Location = New System.Drawing.Point(424, 593)
        Me.LabelThirtyFour.Name = "LabelThirtyFour"
        Me.LabelThirtyFour.Size = New System.Drawing.Size(36, 13)
        Me.LabelThirtyFour.TabIndex = 553
        Me.LabelThirtyFour.Text = ""
        '
        'TextBoxTwentyEight
        '
        Me.TextBoxTwentyEight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTwentyEight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentyEight.Location = New System.Drawing.Point(761, 609)
        Me.TextBoxTwentyEight.MaxLength = 20
        Me.TextBoxTwentyEight.Name = "TextBoxTwentyEight"
        Me.TextBoxTwentyEight.Size = New System.Drawing.Size(88, 21)
        Me.TextBoxTwentyEight.TabIndex = 16
        Me.TextBoxTwentyEight.Tag = ""
        '
        'TextBoxTwentyNine
        '
        Me.TextBoxTwentyNine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTwentyNine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTwentyNine.Location = New System.Drawing.Point(668, 609)
        Me.TextBoxTwentyNine.MaxLength = 20
        Me.TextBoxTwentyNine.Name = "TextBoxTwentyNine"
        Me.TextBoxTwentyNine.Size = New System.Drawing.Size(88, 21)
        Me.TextBoxTwentyNine.TabIndex = 15
        Me.TextBoxTwentyNine.Tag = ""
        '
        'DateTimePickerFour
        '
        Me.DateTimePickerFour.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DateTimePickerFour.CustomFormat = "yyyy-MM-dd"
        Me.DateTimePickerFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFour.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFour.Location = New System.Drawing.Point(506, 609)
        Me.DateTimePickerFour.Name = "DateTimePickerFour"
        Me.DateTimePickerFour.Size = New System.Drawing.Size(76, 21)
        Me.DateTimePickerFour.TabIndex = 13
        '
        'DateTimePickerFive
        '
        Me.DateTimePickerFive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DateTimePickerFive.CustomFormat = "yyyy-MM-dd"
        Me.DateTimePickerFive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFive.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFive.Location = New System.Drawing.Point(426, 609)
        Me.DateTimePickerFive.Name = "DateTimePickerFive"
        Me.DateTimePickerFive.Size = New System.Drawing.Size(76, 21)
        Me.DateTimePickerFive.TabIndex = 12
        '
        'ComboBoxFive
        '
        Me.ComboBoxFive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxFive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFive.FormattingEnabled = True
        Me.ComboBoxFive.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.ComboBoxFive.Location = New System.Drawing.Point(585, 609)
        Me.ComboBoxFive.Name = "ComboBoxFive"
        Me.ComboBoxFive.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxFive.TabIndex = 14
        Me.ComboBoxFive.Tag = "Сборные"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(911, 598)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(79, 33)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(ImageResources.CancelImage, System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(352, 599)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 31)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = CType(ImageResources.DeleteImage, System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(273, 599)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 31)
        Me.btnDelete.TabIndex = 10
        Me.btnDelete.Text = "Удалить"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Image = CType(ImageResources.EditImage, System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(194, 599)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 31)
        Me.btnEdit.TabIndex = 9
        Me.btnEdit.Text = "Изменен"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.Image = CType(ImageResources.FindImage, System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(126, 599)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(64, 31)
        Me.btnFind.TabIndex = 8
        Me.btnFind.Text = "Найти"
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.Image = CType(ImageResources.BackImage, System.Drawing.Image)
        Me.btnBack.Location = New System.Drawing.Point(65, 599)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(57, 31)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "Назад"
        Me.btnBack.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnLast_Document
        '
        Me.btnLast_Document.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLast_Document.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLast_Document.Image = CType(ImageResources.FirstImage, System.Drawing.Image)
        Me.btnLast_Document.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLast_Document.Location = New System.Drawing.Point(4, 599)
        Me.btnLast_Document.Name = "btnLast_Document"
        Me.btnLast_Document.Size = New System.Drawing.Size(57, 31)
        Me.btnLast_Document.TabIndex = 0
        Me.btnLast_Document.Text = "Первая"
        Me.btnLast_Document.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLast_Document.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.LabelThirtySeven)
        Me.GroupBox3.Controls.Add(Me.LabelThirtyNine)
        Me.GroupBox3.Controls.Add(Me.LabelThirtyEight)
        Me.GroupBox3.Controls.Add(Me.TextBoxTwentyThree)
        Me.GroupBox3.Controls.Add(Me.TextBoxTwentySix)
        Me.GroupBox3.Controls.Add(Me.TextBoxTwentyFive)
        Me.GroupBox3.Controls.Add(Me.TextBoxTwentyFour)
        Me.GroupBox3.Controls.Add(Me.LabelThirtyFive)
        Me.GroupBox3.Controls.Add(Me.LabelThirtySix)
        Me.GroupBox3.Controls.Add(Me.TextBoxTwentyTwo)
        Me.GroupBox3.Controls.Add(Me.TextBoxTwentySeven)
        Me.GroupBox3.Controls.Add(Me.TextBoxTwentyOne)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox3.Location = New System.Drawing.Point(316, 270)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(209, 150)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ""
        '
        'LabelThirtyNine
        '
        Me.LabelThirtyNine.AutoSize = True
        Me.LabelThirtyNine.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtyNine.Location = New System.Drawing.Point(6, 125)
        Me.LabelThirtyNine.Name = "LabelThirtyNine"
        Me.LabelThirtyNine.Size = New System.Drawing.Size(47, 14)
        Me.LabelThirtyNine.TabIndex = 538
        Me.LabelThirtyNine.Text = ""
        '
        'LabelThirtyEight
        '
        Me.LabelThirtyEight.AutoSize = True
        Me.LabelThirtyEight.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtyEight.Location = New System.Drawing.Point(6, 100)
        Me.LabelThirtyEight.Name = "LabelThirtyEight"
        Me.LabelThirtyEight.Size = New System.Drawing.Size(57, 14)
        Me.LabelThirtyEight.TabIndex = 537
        Me.LabelThirtyEight.Text = ""
        '
        'LabelThirtyFive
        '
        Me.LabelThirtyFive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtyFive.Location = New System.Drawing.Point(6, 51)
        Me.LabelThirtyFive.Name = "LabelThirtyFive"
        Me.LabelThirtyFive.Size = New System.Drawing.Size(50, 14)
        Me.LabelThirtyFive.TabIndex = 535
        Me.LabelThirtyFive.Text = ""
        '
        'LabelThirtySix
        '
        Me.LabelThirtySix.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirtySix.Location = New System.Drawing.Point(6, 75)
        Me.LabelThirtySix.Name = "LabelThirtySix"
        Me.LabelThirtySix.Size = New System.Drawing.Size(50, 14)
        Me.LabelThirtySix.TabIndex = 536
        Me.LabelThirtySix.Text = ""
        '
        'DataGridViewOne
        '
        Me.DataGridViewOne.AllowUserToAddRows = False
        Me.DataGridViewOne.AllowUserToDeleteRows = False
        Me.DataGridViewOne.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.DataGridViewOne.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewOne.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewOne.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewOne.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewOne.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewOne.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnOne, Me.CheckColumnOne, Me.ColumnTwo, Me.ColumnThree, Me.ColumnFour, Me.ColumnFive, Me.ColumnSix, Me.ColumnSeven, Me.ColumnEight, Me.ColumnNine, Me.ColumnTen, Me.ColumnEleven, Me.ColumnTwelve, Me.ColumnThirteen, Me.ColumnFourteen, Me.ColumnFifteen, Me.ColumnSixteen, Me.ColumnSeventeen, Me.ColumnEighteen})
        Me.DataGridViewOne.Location = New System.Drawing.Point(4, 130)
        Me.DataGridViewOne.Name = "DataGridViewOne"
        Me.DataGridViewOne.RowHeadersWidth = 21
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewOne.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewOne.Size = New System.Drawing.Size(985, 134)
        Me.DataGridViewOne.TabIndex = 713
        Me.DataGridViewOne.TabStop = False
        '
        'ColumnOne
        '
        Me.ColumnOne.HeaderText = ""
        Me.ColumnOne.Name = "ColumnOne"
        Me.ColumnOne.ReadOnly = True
        Me.ColumnOne.Visible = False
        '
        'CheckColumnOne
        '
        Me.CheckColumnOne.HeaderText = ""
        Me.CheckColumnOne.Name = "CheckColumnOne"
        Me.CheckColumnOne.Width = 40
        '
        'ColumnTwo
        '
        Me.ColumnTwo.HeaderText = ""
        Me.ColumnTwo.Name = "ColumnTwo"
        Me.ColumnTwo.ReadOnly = True
        Me.ColumnTwo.Width = 120
        '
        'ColumnThree
        '
        Me.ColumnThree.HeaderText = ""
        Me.ColumnThree.Name = "ColumnThree"
        Me.ColumnThree.ReadOnly = True
        Me.ColumnThree.Width = 150
        '
        'ColumnFour
        '
        Me.ColumnFour.HeaderText = ""
        Me.ColumnFour.Name = "ColumnFour"
        Me.ColumnFour.ReadOnly = True
        Me.ColumnFour.Width = 150
        '
        'ColumnFive
        '
        Me.ColumnFive.HeaderText = ""
        Me.ColumnFive.Name = "ColumnFive"
        Me.ColumnFive.ReadOnly = True
        Me.ColumnFive.Visible = False
        '
        'ColumnSix
        '
        Me.ColumnSix.HeaderText = ""
        Me.ColumnSix.Name = "ColumnSix"
        Me.ColumnSix.ReadOnly = True
        Me.ColumnSix.Width = 80
        '
        'ColumnSeven
        '
        Me.ColumnSeven.HeaderText = ""
        Me.ColumnSeven.Name = "ColumnSeven"
        Me.ColumnSeven.ReadOnly = True
        Me.ColumnSeven.Width = 80
        '
        'ColumnEight
        '
        Me.ColumnEight.HeaderText = ""
        Me.ColumnEight.Name = "ColumnEight"
        Me.ColumnEight.ReadOnly = True
        Me.ColumnEight.Width = 175
        '
        'ColumnNine
        '
        Me.ColumnNine.HeaderText = ""
        Me.ColumnNine.Name = "ColumnNine"
        Me.ColumnNine.ReadOnly = True
        '
        'ColumnTen
        '
        Me.ColumnTen.HeaderText = ""
        Me.ColumnTen.Name = "ColumnTen"
        Me.ColumnTen.ReadOnly = True
        '
        'ColumnEleven
        '
        Me.ColumnEleven.HeaderText = ""
        Me.ColumnEleven.Name = "ColumnEleven"
        Me.ColumnEleven.ReadOnly = True
        Me.ColumnEleven.Width = 175
        '
        'ColumnTwelve
        '
        Me.ColumnTwelve.HeaderText = ""
        Me.ColumnTwelve.Name = "ColumnTwelve"
        Me.ColumnTwelve.ReadOnly = True
        '
        'ColumnThirteen
        '
        Me.ColumnThirteen.HeaderText = ""
        Me.ColumnThirteen.Name = "ColumnThirteen"
        Me.ColumnThirteen.ReadOnly = True
        '
        'ColumnFourteen
        '
        Me.ColumnFourteen.HeaderText = "ColumnFourteen"
        Me.ColumnFourteen.Name = "ColumnFourteen"
        Me.ColumnFourteen.ReadOnly = True
        Me.ColumnFourteen.Visible = False
        '
        'ColumnFifteen
        '
        Me.ColumnFifteen.HeaderText = ""
        Me.ColumnFifteen.Name = "ColumnFifteen"
        Me.ColumnFifteen.ReadOnly = True
        Me.ColumnFifteen.Width = 150
        '
        'ColumnSixteen
        '
        Me.ColumnSixteen.HeaderText = ""
        Me.ColumnSixteen.Name = "ColumnSixteen"
        Me.ColumnSixteen.ReadOnly = True
        Me.ColumnSixteen.Width = 150
        '
        'ColumnSeventeen
        '
        Me.ColumnSeventeen.HeaderText = ""
        Me.ColumnSeventeen.Name = "ColumnSeventeen"
        Me.ColumnSeventeen.ReadOnly = True
        Me.ColumnSeventeen.Width = 150
        '
        'ColumnEighteen
        '
        Me.ColumnEighteen.HeaderText = ""
        Me.ColumnEighteen.Name = "ColumnEighteen"
        Me.ColumnEighteen.ReadOnly = True
        Me.ColumnEighteen.Width = 150
        '
        'ComboBoxSix
        '
        Me.ComboBoxSix.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSix.FormattingEnabled = True
        Me.ComboBoxSix.Items.AddRange(New Object() {"", "", ""})
        Me.ComboBoxSix.Location = New System.Drawing.Point(73, 275)
        Me.ComboBoxSix.Name = "ComboBoxSix"
        Me.ComboBoxSix.Size = New System.Drawing.Size(100, 21)
        Me.ComboBoxSix.TabIndex = 2
        '
        'LabelForty
        '
        Me.LabelForty.AutoSize = True
        Me.LabelForty.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelForty.Location = New System.Drawing.Point(1, 278)
        Me.LabelForty.Name = "LabelForty"
        Me.LabelForty.Size = New System.Drawing.Size(66, 14)
        Me.LabelForty.TabIndex = 715
        Me.LabelForty.Text = ""
        '
        'ButtonEight
        '
        Me.ButtonEight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEight.Image = CType(ImageResources.ApplyImage, System.Drawing.Image)
        Me.ButtonEight.Location = New System.Drawing.Point(179, 270)
        Me.ButtonEight.Name = "ButtonEight"
        Me.ButtonEight.Size = New System.Drawing.Size(62, 31)
        Me.ButtonEight.TabIndex = 3
        Me.ButtonEight.Text = ""
        Me.ButtonEight.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonEight.UseVisualStyleBackColor = True
        '
        'DataGridViewTwo
        '
        Me.DataGridViewTwo.AllowUserToAddRows = False
        Me.DataGridViewTwo.AllowUserToDeleteRows = False
        Me.DataGridViewTwo.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me.DataGridViewTwo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTwo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTwo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTwo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewTwo.Location = New System.Drawing.Point(4, 426)
        Me.DataGridViewTwo.MultiSelect = False
        Me.DataGridViewTwo.Name = "DataGridViewTwo"
        Me.DataGridViewTwo.ReadOnly = True
        Me.DataGridViewTwo.RowHeadersWidth = 21
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTwo.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTwo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewTwo.Size = New System.Drawing.Size(985, 164)
        Me.DataGridViewTwo.TabIndex = 18
        '
        'DataEntryForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 635)
        Me.Controls.Add(Me.ButtonEight)
        Me.Controls.Add(Me.LabelForty)
        Me.Controls.Add(Me.ComboBoxSix)
        Me.Controls.Add(Me.DataGridViewOne)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ComboBoxFive)
        Me.Controls.Add(Me.TextBoxTwentyEight)
        Me.Controls.Add(Me.TextBoxTwentyNine)
        Me.Controls.Add(Me.DateTimePickerFour)
        Me.Controls.Add(Me.DateTimePickerFive)
        Me.Controls.Add(Me.LabelTwentyNine)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.LabelThirty)
        Me.Controls.Add(Me.LabelThirtyOne)
        Me.Controls.Add(Me.LabelThirtyTwo)
        Me.Controls.Add(Me.LabelThirtyThree)
        Me.Controls.Add(Me.LabelThirtyFour)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnLast_Document)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.LabelSixteen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridViewTwo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DataEntryForm3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "РЕЕСТР ОПЕРАЦИЙ на оплату za trans"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DataGridViewOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewTwo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxThree As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSeventeen As System.Windows.Forms.Label
    Friend WithEvents LabelOne As System.Windows.Forms.Label
    Friend WithEvents TextBoxOne As System.Windows.Forms.TextBox
    Friend WithEvents LabelTwo As System.Windows.Forms.Label
    Friend WithEvents LabelThree As System.Windows.Forms.Label
    Friend WithEvents TextBoxThree As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwo As System.Windows.Forms.TextBox
    Friend WithEvents LabelFour As System.Windows.Forms.Label
    Friend WithEvents LabelFive As System.Windows.Forms.Label
    Friend WithEvents TextBoxFour As System.Windows.Forms.TextBox
    Friend WithEvents LabelSix As System.Windows.Forms.Label
    Friend WithEvents _startDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelSeven As System.Windows.Forms.Label
    Friend WithEvents LabelEight As System.Windows.Forms.Label
    Friend WithEvents _endDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxFive As System.Windows.Forms.TextBox
    Friend WithEvents LabelNine As System.Windows.Forms.Label
    Friend WithEvents LabelTen As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerThree As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelEleven As System.Windows.Forms.Label
    Friend WithEvents TextBoxSix As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSeven As System.Windows.Forms.TextBox
    Friend WithEvents LabelTwelve As System.Windows.Forms.Label
    Friend WithEvents LabelThirteen As System.Windows.Forms.Label
    Friend WithEvents TextBoxEight As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxOne As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFourteen As System.Windows.Forms.Label
    Friend WithEvents LabelFifteen As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTwo As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxFour As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEighteen As System.Windows.Forms.Label
    Friend WithEvents LabelSixteen As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTwentySeven As System.Windows.Forms.Label
    Friend WithEvents LabelTwentyEight As System.Windows.Forms.Label
    Friend WithEvents LabelNineteen As System.Windows.Forms.Label
    Friend WithEvents LabelTwenty As System.Windows.Forms.Label
    Friend WithEvents TextBoxNine As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTen As System.Windows.Forms.TextBox
    Friend WithEvents LabelTwentyOne As System.Windows.Forms.Label
    Friend WithEvents TextBoxEleven As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwelve As System.Windows.Forms.TextBox
    Friend WithEvents LabelTwentyTwo As System.Windows.Forms.Label
    Friend WithEvents TextBoxThirteen As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFourteen As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFifteen As System.Windows.Forms.TextBox
    Friend WithEvents LabelTwentyThree As System.Windows.Forms.Label
    Friend WithEvents LabelTwentyFour As System.Windows.Forms.Label
    Friend WithEvents TextBoxSixteen As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSeventeen As System.Windows.Forms.TextBox
    Friend WithEvents LabelTwentyFive As System.Windows.Forms.Label
    Friend WithEvents TextBoxEighteen As System.Windows.Forms.TextBox
    Friend WithEvents LabelTwentySix As System.Windows.Forms.Label
    Friend WithEvents TextBoxNineteen As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwenty As System.Windows.Forms.TextBox
    Friend WithEvents LabelThirtySeven As System.Windows.Forms.Label
    Friend WithEvents TextBoxTwentyOne As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwentyTwo As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwentyThree As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwentyFour As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwentyFive As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwentySix As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwentySeven As System.Windows.Forms.TextBox
    Friend WithEvents LabelTwentyNine As System.Windows.Forms.Label
    Friend WithEvents LabelThirty As System.Windows.Forms.Label
    Friend WithEvents LabelThirtyOne As System.Windows.Forms.Label
    Friend WithEvents LabelThirtyTwo As System.Windows.Forms.Label
    Friend WithEvents LabelThirtyThree As System.Windows.Forms.Label
    Friend WithEvents LabelThirtyFour As System.Windows.Forms.Label
    Friend WithEvents TextBoxTwentyEight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwentyNine As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePickerFour As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerFive As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBoxFive As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnLast_Document As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelThirtyNine As System.Windows.Forms.Label
    Friend WithEvents LabelThirtyEight As System.Windows.Forms.Label
    Friend WithEvents LabelThirtyFive As System.Windows.Forms.Label
    Friend WithEvents LabelThirtySix As System.Windows.Forms.Label
    Friend WithEvents DataGridViewOne As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnOne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckColumnOne As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnTwo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnThree As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFour As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSeven As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnEight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnNine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnEleven As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTwelve As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnThirteen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFourteen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFifteen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSixteen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSeventeen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnEighteen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBoxSix As System.Windows.Forms.ComboBox
    Friend WithEvents LabelForty As System.Windows.Forms.Label
    Friend WithEvents ButtonEight As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTwo As System.Windows.Forms.DataGridView
End Class

Partial Public Class RecordEntryForm2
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
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FilterGroup = New System.Windows.Forms.GroupBox()
        Me.HiddenCodeLabel = New System.Windows.Forms.Label()
        Me.HiddenCodeTextBox = New System.Windows.Forms.TextBox()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me._referenceBox = New System.Windows.Forms.TextBox()
        Me.RegionCombo = New System.Windows.Forms.ComboBox()
        Me.WarningLabel = New System.Windows.Forms.Label()
        Me.CategoryCombo = New System.Windows.Forms.Label()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me._periodCombo = New System.Windows.Forms.ComboBox()
        Me.FilterLabel = New System.Windows.Forms.Label()
        Me.StartLabel = New System.Windows.Forms.Label()
        Me.EndLabel = New System.Windows.Forms.Label()
        Me.StatusCombo = New System.Windows.Forms.ComboBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.HiddenInfoLabel = New System.Windows.Forms.Label()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.TitleTextBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.AuthorLabel = New System.Windows.Forms.Label()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.SizeLabel = New System.Windows.Forms.Label()
        Me.SizeTextBox = New System.Windows.Forms.TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.PriceLabel = New System.Windows.Forms.Label()
        Me._quantityBox = New System.Windows.Forms.TextBox()
        Me.QtyLabel = New System.Windows.Forms.Label()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.StockLabel = New System.Windows.Forms.Label()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me._datePicker = New System.Windows.Forms.DateTimePicker()
        Me.ModeCombo = New System.Windows.Forms.ComboBox()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel = New System.Windows.Forms.Label()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.FirstTab = New System.Windows.Forms.TabPage()
        Me.GridOne = New System.Windows.Forms.DataGridView()
        Me.GridColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SecondTab = New System.Windows.Forms.TabPage()
        Me.GridTwo = New System.Windows.Forms.DataGridView()
        Me.GridColumn01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridThree = New System.Windows.Forms.DataGridView()
        Me.GridMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.GridMenuFirstItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridMenuSecondItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.DetailGroup = New System.Windows.Forms.GroupBox()
        Me.ExtraDetailLabel = New System.Windows.Forms.Label()
        Me.ExtraDetailTextBox = New System.Windows.Forms.TextBox()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.DetailTextBox = New System.Windows.Forms.TextBox()
        Me.OwnerLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.ContactLabel = New System.Windows.Forms.Label()
        Me.ContactTextBox = New System.Windows.Forms.TextBox()
        Me.ZoneLabel = New System.Windows.Forms.Label()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.CountLabel2 = New System.Windows.Forms.Label()
        Me.RangeToLabel = New System.Windows.Forms.Label()
        Me.RangeLabel = New System.Windows.Forms.Label()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.RangeEndPicker = New System.Windows.Forms.DateTimePicker()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.FilterGroup.SuspendLayout()
        Me.MainTabs.SuspendLayout()
        Me.FirstTab.SuspendLayout()
        CType(Me.GridOne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondTab.SuspendLayout()
        CType(Me.GridTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridThree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridMenu.SuspendLayout()
        Me.DetailGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterGroup
        '
        Me.FilterGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterGroup.Controls.Add(Me.HiddenCodeLabel)
        Me.FilterGroup.Controls.Add(Me.HiddenCodeTextBox)
        Me.FilterGroup.Controls.Add(Me.RegionLabel)
        Me.FilterGroup.Controls.Add(Me.InfoLabel)
        Me.FilterGroup.Controls.Add(Me._referenceBox)
        Me.FilterGroup.Controls.Add(Me.RegionCombo)
        Me.FilterGroup.Controls.Add(Me.WarningLabel)
        Me.FilterGroup.Controls.Add(Me.CategoryCombo)
        Me.FilterGroup.Controls.Add(Me.ResetButton)
        Me.FilterGroup.Controls.Add(Me._periodCombo)
        Me.FilterGroup.Controls.Add(Me.FilterLabel)
        Me.FilterGroup.Controls.Add(Me.StartLabel)
        Me.FilterGroup.Controls.Add(Me.EndLabel)
        Me.FilterGroup.Controls.Add(Me.StatusCombo)
        Me.FilterGroup.Controls.Add(Me.StatusLabel)
        Me.FilterGroup.Controls.Add(Me.HiddenInfoLabel)
        Me.FilterGroup.Controls.Add(Me.NameLabel)
        Me.FilterGroup.Controls.Add(Me.TitleTextBox)
        Me.FilterGroup.Controls.Add(Me.TitleLabel)
        Me.FilterGroup.Controls.Add(Me.AuthorLabel)
        Me.FilterGroup.Controls.Add(Me.DateLabel)
        Me.FilterGroup.Controls.Add(Me.SizeLabel)
        Me.FilterGroup.Controls.Add(Me.SizeTextBox)
        Me.FilterGroup.Controls.Add(Me.NoteLabel)
        Me.FilterGroup.Controls.Add(Me.NoteTextBox)
        Me.FilterGroup.Controls.Add(Me.NameTextBox)
        Me.FilterGroup.Controls.Add(Me.PriceLabel)
        Me.FilterGroup.Controls.Add(Me._quantityBox)
        Me.FilterGroup.Controls.Add(Me.QtyLabel)
        Me.FilterGroup.Controls.Add(Me.AmountTextBox)
        Me.FilterGroup.Controls.Add(Me.TotalTextBox)
        Me.FilterGroup.Controls.Add(Me.StockLabel)
        Me.FilterGroup.Controls.Add(Me.CountLabel)
        Me.FilterGroup.Controls.Add(Me.ToLabel)
        Me.FilterGroup.Controls.Add(Me.FromLabel)
        Me.FilterGroup.Controls.Add(Me._datePicker)
        Me.FilterGroup.Controls.Add(Me.ModeCombo)
        Me.FilterGroup.Controls.Add(Me.SearchTextBox)
        Me.FilterGroup.Controls.Add(Me.SearchLabel)
        Me.FilterGroup.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterGroup.Location = New System.Drawing.Point(6, 3)
        Me.FilterGroup.Name = ""
        Me.FilterGroup.Size = New System.Drawing.Size(973, 169)
        Me.FilterGroup.TabIndex = 1
        Me.FilterGroup.TabStop = False
        Me.FilterGroup.Text = ""
        '
        'HiddenCodeLabel
        '
        Me.HiddenCodeLabel.AutoSize = True
        Me.HiddenCodeLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.HiddenCodeLabel.Location = New System.Drawing.Point(699, 141)
        Me.HiddenCodeLabel.Name = ""
        Me.HiddenCodeLabel.Size = New System.Drawing.Size(68, 13)
        Me.HiddenCodeLabel.TabIndex = 488
        Me.HiddenCodeLabel.Text = ""
        Me.HiddenCodeLabel.Visible = False
        '
        'HiddenCodeTextBox
        '
        Me.HiddenCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.HiddenCodeTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenCodeTextBox.Location = New System.Drawing.Point(771, 137)
        Me.HiddenCodeTextBox.MaxLength = 15
        Me.HiddenCodeTextBox.Name = ""
        Me.HiddenCodeTextBox.Size = New System.Drawing.Size(86, 21)
        Me.HiddenCodeTextBox.TabIndex = 487
        Me.HiddenCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HiddenCodeTextBox.Visible = False
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(6, 146)
        Me.RegionLabel.Name = ""
        Me.RegionLabel.Size = New System.Drawing.Size(60, 13)
        Me.RegionLabel.TabIndex = 182
        Me.RegionLabel.Text = ""
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.Black
        Me.InfoLabel.Location = New System.Drawing.Point(618, 96)
        Me.InfoLabel.Name = ""
        Me.InfoLabel.Size = New System.Drawing.Size(50, 13)
        Me.InfoLabel.TabIndex = 486
        Me.InfoLabel.Text = ""
        '
        '_referenceBox
        '
        Me._referenceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._referenceBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._referenceBox.Location = New System.Drawing.Point(121, 142)
        Me._referenceBox.MaxLength = 250
        Me._referenceBox.Name = ""
        Me._referenceBox.Size = New System.Drawing.Size(300, 21)
        Me._referenceBox.TabIndex = 12
        '
        'RegionCombo
        '
        Me.RegionCombo.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionCombo.FormattingEnabled = True
        Me.RegionCombo.Items.AddRange(New Object() {"", ""})
        Me.RegionCombo.Location = New System.Drawing.Point(496, 142)
        Me.RegionCombo.Name = ""
        Me.RegionCombo.Size = New System.Drawing.Size(99, 21)
        Me.RegionCombo.TabIndex = 13
        '
        'WarningLabel
        '
        Me.WarningLabel.AutoSize = True
        Me.WarningLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.WarningLabel.ForeColor = System.Drawing.Color.Black
        Me.WarningLabel.Location = New System.Drawing.Point(678, 96)
        Me.WarningLabel.Name = ""
        Me.WarningLabel.Size = New System.Drawing.Size(104, 13)
        Me.WarningLabel.TabIndex = 485
        Me.WarningLabel.Text = ""
        '
        'CategoryCombo
        '
        Me.CategoryCombo.AutoSize = True
        Me.CategoryCombo.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.ForeColor = System.Drawing.Color.Black
        Me.CategoryCombo.Location = New System.Drawing.Point(425, 146)
        Me.CategoryCombo.Name = ""
        Me.CategoryCombo.Size = New System.Drawing.Size(70, 13)
        Me.CategoryCombo.TabIndex = 184
        Me.CategoryCombo.Text = ""
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.Location = New System.Drawing.Point(863, 132)
        Me.ResetButton.Name = ""
        Me.ResetButton.Size = New System.Drawing.Size(99, 29)
        Me.ResetButton.TabIndex = 8
        Me.ResetButton.Text = ""
        Me.ResetButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ResetButton.UseVisualStyleBackColor = False
        '
        '_periodCombo
        '
        Me._periodCombo.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodCombo.FormattingEnabled = True
        Me._periodCombo.Location = New System.Drawing.Point(121, 42)
        Me._periodCombo.Name = ""
        Me._periodCombo.Size = New System.Drawing.Size(300, 21)
        Me._periodCombo.TabIndex = 3
        '
        'FilterLabel
        '
        Me.FilterLabel.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.FilterLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FilterLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterLabel.ForeColor = System.Drawing.Color.Maroon
        Me.FilterLabel.Location = New System.Drawing.Point(496, 41)
        Me.FilterLabel.Name = ""
        Me.FilterLabel.Size = New System.Drawing.Size(99, 22)
        Me.FilterLabel.TabIndex = 484
        Me.FilterLabel.Text = ""
        Me.FilterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel
        '
        Me.StartLabel.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.StartLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StartLabel.Location = New System.Drawing.Point(767, 16)
        Me.StartLabel.Name = ""
        Me.StartLabel.Size = New System.Drawing.Size(89, 22)
        Me.StartLabel.TabIndex = 483
        Me.StartLabel.Text = ""
        Me.StartLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EndLabel
        '
        Me.EndLabel.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.EndLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EndLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndLabel.ForeColor = System.Drawing.Color.Maroon
        Me.EndLabel.Location = New System.Drawing.Point(496, 91)
        Me.EndLabel.Name = ""
        Me.EndLabel.Size = New System.Drawing.Size(99, 22)
        Me.EndLabel.TabIndex = 482
        Me.EndLabel.Text = ""
        Me.EndLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusCombo
        '
        Me.StatusCombo.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusCombo.FormattingEnabled = True
        Me.StatusCombo.Location = New System.Drawing.Point(291, 17)
        Me.StatusCombo.Name = ""
        Me.StatusCombo.Size = New System.Drawing.Size(130, 21)
        Me.StatusCombo.TabIndex = 1
        Me.StatusCombo.Visible = False
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(540, 71)
        Me.StatusLabel.Name = ""
        Me.StatusLabel.Size = New System.Drawing.Size(28, 13)
        Me.StatusLabel.TabIndex = 187
        Me.StatusLabel.Text = ""
        Me.StatusLabel.Visible = False
        '
        'HiddenInfoLabel
        '
        Me.HiddenInfoLabel.AutoSize = True
        Me.HiddenInfoLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenInfoLabel.ForeColor = System.Drawing.Color.Black
        Me.HiddenInfoLabel.Location = New System.Drawing.Point(304, 71)
        Me.HiddenInfoLabel.Name = ""
        Me.HiddenInfoLabel.Size = New System.Drawing.Size(87, 13)
        Me.HiddenInfoLabel.TabIndex = 87
        Me.HiddenInfoLabel.Text = ""
        Me.HiddenInfoLabel.Visible = False
        '
        'NameLabel
        '
        Me.NameLabel.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.NameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NameLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Maroon
        Me.NameLabel.Location = New System.Drawing.Point(266, 117)
        Me.NameLabel.Name = ""
        Me.NameLabel.Size = New System.Drawing.Size(50, 21)
        Me.NameLabel.TabIndex = 185
        Me.NameLabel.Text = ""
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NameLabel.Visible = False
        '
        'TitleTextBox
        '
        Me.TitleTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TitleTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleTextBox.Location = New System.Drawing.Point(681, 42)
        Me.TitleTextBox.MaxLength = 15
        Me.TitleTextBox.Name = ""
        Me.TitleTextBox.Size = New System.Drawing.Size(80, 21)
        Me.TitleTextBox.TabIndex = 10
        Me.TitleTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(617, 46)
        Me.TitleLabel.Name = ""
        Me.TitleLabel.Size = New System.Drawing.Size(62, 13)
        Me.TitleLabel.TabIndex = 176
        Me.TitleLabel.Text = ""
        '
        'AuthorLabel
        '
        Me.AuthorLabel.AutoSize = True
        Me.AuthorLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AuthorLabel.ForeColor = System.Drawing.Color.Black
        Me.AuthorLabel.Location = New System.Drawing.Point(603, 14)
        Me.AuthorLabel.Name = ""
        Me.AuthorLabel.Size = New System.Drawing.Size(12, 104)
        Me.AuthorLabel.TabIndex = 174
        Me.AuthorLabel.Text = ""
        '
        'DateLabel
        '
        Me.DateLabel.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.DateLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.ForeColor = System.Drawing.Color.Maroon
        Me.DateLabel.Location = New System.Drawing.Point(266, 92)
        Me.DateLabel.Name = ""
        Me.DateLabel.Size = New System.Drawing.Size(50, 21)
        Me.DateLabel.TabIndex = 173
        Me.DateLabel.Text = ""
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateLabel.Visible = False
        '
        'SizeLabel
        '
        Me.SizeLabel.AutoSize = True
        Me.SizeLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SizeLabel.ForeColor = System.Drawing.Color.Black
        Me.SizeLabel.Location = New System.Drawing.Point(6, 121)
        Me.SizeLabel.Name = ""
        Me.SizeLabel.Size = New System.Drawing.Size(70, 13)
        Me.SizeLabel.TabIndex = 172
        Me.SizeLabel.Text = ""
        '
        'SizeTextBox
        '
        Me.SizeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.SizeTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SizeTextBox.Location = New System.Drawing.Point(121, 117)
        Me.SizeTextBox.MaxLength = 100
        Me.SizeTextBox.Name = ""
        Me.SizeTextBox.ReadOnly = True
        Me.SizeTextBox.Size = New System.Drawing.Size(300, 21)
        Me.SizeTextBox.TabIndex = 7
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Black
        Me.NoteLabel.Location = New System.Drawing.Point(6, 96)
        Me.NoteLabel.Name = ""
        Me.NoteLabel.Size = New System.Drawing.Size(83, 13)
        Me.NoteLabel.TabIndex = 170
        Me.NoteLabel.Text = ""
        '
        'NoteTextBox
        '
        Me.NoteTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NoteTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(121, 92)
        Me.NoteTextBox.MaxLength = 100
        Me.NoteTextBox.Name = ""
        Me.NoteTextBox.ReadOnly = True
        Me.NoteTextBox.Size = New System.Drawing.Size(300, 21)
        Me.NoteTextBox.TabIndex = 6
        '
        'NameTextBox
        '
        Me.NameTextBox.BackColor = System.Drawing.Color.PaleGreen
        Me.NameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(681, 67)
        Me.NameTextBox.MaxLength = 15
        Me.NameTextBox.Name = ""
        Me.NameTextBox.ReadOnly = True
        Me.NameTextBox.Size = New System.Drawing.Size(80, 21)
        Me.NameTextBox.TabIndex = 11
        Me.NameTextBox.TabStop = False
        Me.NameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PriceLabel
        '
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceLabel.ForeColor = System.Drawing.Color.Black
        Me.PriceLabel.Location = New System.Drawing.Point(618, 71)
        Me.PriceLabel.Name = ""
        Me.PriceLabel.Size = New System.Drawing.Size(61, 13)
        Me.PriceLabel.TabIndex = 157
        Me.PriceLabel.Text = ""
        '
        '_quantityBox
        '
        Me._quantityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._quantityBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._quantityBox.Location = New System.Drawing.Point(681, 17)
        Me._quantityBox.MaxLength = 15
        Me._quantityBox.Name = ""
        Me._quantityBox.Size = New System.Drawing.Size(80, 21)
        Me._quantityBox.TabIndex = 9
        Me._quantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QtyLabel
        '
        Me.QtyLabel.AutoSize = True
        Me.QtyLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QtyLabel.ForeColor = System.Drawing.Color.Black
        Me.QtyLabel.Location = New System.Drawing.Point(617, 21)
        Me.QtyLabel.Name = ""
        Me.QtyLabel.Size = New System.Drawing.Size(51, 13)
        Me.QtyLabel.TabIndex = 154
        Me.QtyLabel.Text = ""
        '
        'AmountTextBox
        '
        Me.AmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(296, 67)
        Me.AmountTextBox.MaxLength = 8
        Me.AmountTextBox.Name = ""
        Me.AmountTextBox.Size = New System.Drawing.Size(125, 21)
        Me.AmountTextBox.TabIndex = 5
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TotalTextBox
        '
        Me.TotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TotalTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTextBox.Location = New System.Drawing.Point(496, 67)
        Me.TotalTextBox.MaxLength = 2
        Me.TotalTextBox.Name = ""
        Me.TotalTextBox.Size = New System.Drawing.Size(38, 21)
        Me.TotalTextBox.TabIndex = 4
        Me.TotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TotalTextBox.Visible = False
        '
        'StockLabel
        '
        Me.StockLabel.AutoSize = True
        Me.StockLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StockLabel.ForeColor = System.Drawing.Color.Black
        Me.StockLabel.Location = New System.Drawing.Point(223, 71)
        Me.StockLabel.Name = ""
        Me.StockLabel.Size = New System.Drawing.Size(74, 13)
        Me.StockLabel.TabIndex = 151
        Me.StockLabel.Text = ""
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.CountLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.ForeColor = System.Drawing.Color.Black
        Me.CountLabel.Location = New System.Drawing.Point(462, 21)
        Me.CountLabel.Name = ""
        Me.CountLabel.Size = New System.Drawing.Size(34, 13)
        Me.CountLabel.TabIndex = 140
        Me.CountLabel.Text = ""
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(6, 46)
        Me.ToLabel.Name = ""
        Me.ToLabel.Size = New System.Drawing.Size(78, 13)
        Me.ToLabel.TabIndex = 139
        Me.ToLabel.Text = ""
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.ForeColor = System.Drawing.Color.Black
        Me.FromLabel.Location = New System.Drawing.Point(6, 21)
        Me.FromLabel.Name = ""
        Me.FromLabel.Size = New System.Drawing.Size(72, 13)
        Me.FromLabel.TabIndex = 87
        Me.FromLabel.Text = ""
        '
        '_datePicker
        '
        Me._datePicker.CustomFormat = ""
        Me._datePicker.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._datePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._datePicker.Location = New System.Drawing.Point(496, 17)
        Me._datePicker.Name = ""
        Me._datePicker.Size = New System.Drawing.Size(99, 21)
        Me._datePicker.TabIndex = 2
        '
        'ModeCombo
        '
        Me.ModeCombo.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeCombo.FormattingEnabled = True
        Me.ModeCombo.Items.AddRange(New Object() {"", "", "", "", "", ""})
        Me.ModeCombo.Location = New System.Drawing.Point(121, 17)
        Me.ModeCombo.Name = ""
        Me.ModeCombo.Size = New System.Drawing.Size(161, 21)
        Me.ModeCombo.TabIndex = 0
        '
        'SearchTextBox
        '
        Me.SearchTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.SearchTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SearchTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTextBox.Location = New System.Drawing.Point(121, 67)
        Me.SearchTextBox.MaxLength = 20
        Me.SearchTextBox.Name = ""
        Me.SearchTextBox.ReadOnly = True
        Me.SearchTextBox.Size = New System.Drawing.Size(100, 21)
        Me.SearchTextBox.TabIndex = 4
        Me.SearchTextBox.TabStop = False
        Me.SearchTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SearchLabel
        '
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchLabel.ForeColor = System.Drawing.Color.Black
        Me.SearchLabel.Location = New System.Drawing.Point(6, 71)
        Me.SearchLabel.Name = ""
        Me.SearchLabel.Size = New System.Drawing.Size(56, 13)
        Me.SearchLabel.TabIndex = 28
        Me.SearchLabel.Text = ""
        '
        'MainTabs
        '
        Me.MainTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabs.Controls.Add(Me.FirstTab)
        Me.MainTabs.Controls.Add(Me.SecondTab)
        Me.MainTabs.Location = New System.Drawing.Point(6, 177)
        Me.MainTabs.Name = ""
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(973, 220)
        Me.MainTabs.TabIndex = 2
        '
        'FirstTab
        '
        Me.FirstTab.Controls.Add(Me.GridOne)
        Me.FirstTab.Location = New System.Drawing.Point(4, 22)
        Me.FirstTab.Name = ""
        Me.FirstTab.Padding = New System.Windows.Forms.Padding(3)
        Me.FirstTab.Size = New System.Drawing.Size(965, 194)
        Me.FirstTab.TabIndex = 0
        Me.FirstTab.Text = ""
        Me.FirstTab.UseVisualStyleBackColor = True
        '
        'GridOne
        '
        Me.GridOne.AllowUserToAddRows = False
        Me.GridOne.AllowUserToDeleteRows = False
        Me.GridOne.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.GridOne.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridOne.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridOne.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridOne.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridOne.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridColumn23, Me.GridColumn24, Me.GridColumn25, Me.GridColumn26, Me.GridColumn27, Me.GridColumn28, Me.GridColumn29, Me.GridColumn30, Me.GridColumn31, Me.GridColumn32, Me.GridColumn33, Me.GridColumn34, Me.GridColumn35, Me.GridColumn36, Me.GridColumn37, Me.GridColumn38, Me.GridColumn39, Me.GridColumn40, Me.GridColumn41, Me.GridColumn42, Me.GridColumn43, Me.GridColumn44})
        Me.GridOne.Location = New System.Drawing.Point(5, 6)
        Me.GridOne.MultiSelect = False
        Me.GridOne.Name = ""
        Me.GridOne.RowHeadersWidth = 21
        Me.GridOne.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridOne.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridOne.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridOne.Size = New System.Drawing.Size(956, 182)
        Me.GridOne.TabIndex = 0
        Me.GridOne.TabStop = False
        '
        'GridColumn23
        '
        Me.GridColumn23.HeaderText = ""
        Me.GridColumn23.Name = ""
        Me.GridColumn23.ReadOnly = True
        Me.GridColumn23.Visible = False
        '
        'GridColumn24
        '
        Me.GridColumn24.HeaderText = ""
        Me.GridColumn24.Name = ""
        Me.GridColumn24.ReadOnly = True
        Me.GridColumn24.Visible = False
        '
        'GridColumn25
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn25.DefaultCellStyle = DataGridViewCellStyle4
        Me.GridColumn25.HeaderText = ""
        Me.GridColumn25.Name = ""
        Me.GridColumn25.ReadOnly = True
        Me.GridColumn25.Width = 70
        '
        'GridColumn26
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn26.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridColumn26.HeaderText = ""
        Me.GridColumn26.Name = ""
        Me.GridColumn26.ReadOnly = True
        '
        'GridColumn27
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn27.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridColumn27.HeaderText = ""
        Me.GridColumn27.Name = ""
        Me.GridColumn27.ReadOnly = True
        '
        'GridColumn28
        '
        Me.GridColumn28.HeaderText = ""
        Me.GridColumn28.Name = ""
        Me.GridColumn28.ReadOnly = True
        Me.GridColumn28.Visible = False
        '
        'GridColumn29
        '
        Me.GridColumn29.HeaderText = ""
        Me.GridColumn29.Name = ""
        Me.GridColumn29.ReadOnly = True
        '
        'GridColumn30
        '
        Me.GridColumn30.HeaderText = ""
        Me.GridColumn30.Name = ""
        Me.GridColumn30.ReadOnly = True
        Me.GridColumn30.Width = 110
        '
        'GridColumn31
        '
        Me.GridColumn31.HeaderText = ""
        Me.GridColumn31.Name = ""
        Me.GridColumn31.ReadOnly = True
        Me.GridColumn31.Visible = False
        '
        'GridColumn32
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn32.DefaultCellStyle = DataGridViewCellStyle7
        Me.GridColumn32.HeaderText = ""
        Me.GridColumn32.Name = ""
        Me.GridColumn32.ReadOnly = True
        '
        'GridColumn33
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn33.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridColumn33.HeaderText = ""
        Me.GridColumn33.Name = ""
        Me.GridColumn33.ReadOnly = True
        Me.GridColumn33.Visible = False
        Me.GridColumn33.Width = 60
        '
        'GridColumn34
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn34.DefaultCellStyle = DataGridViewCellStyle9
        Me.GridColumn34.HeaderText = ""
        Me.GridColumn34.Name = ""
        Me.GridColumn34.ReadOnly = True
        '
        'GridColumn35
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn35.DefaultCellStyle = DataGridViewCellStyle10
        Me.GridColumn35.HeaderText = ""
        Me.GridColumn35.Name = ""
        Me.GridColumn35.ReadOnly = True
        '
        'GridColumn36
        '
        Me.GridColumn36.HeaderText = ""
        Me.GridColumn36.Name = ""
        Me.GridColumn36.ReadOnly = True
        Me.GridColumn36.Visible = False
        '
        'GridColumn37
        '
        Me.GridColumn37.HeaderText = ""
        Me.GridColumn37.Name = ""
        Me.GridColumn37.ReadOnly = True
        Me.GridColumn37.Visible = False
        '
        'GridColumn38
        '
        Me.GridColumn38.HeaderText = ""
        Me.GridColumn38.Name = ""
        Me.GridColumn38.Visible = False
        '
        'GridColumn39
        '
        Me.GridColumn39.HeaderText = ""
        Me.GridColumn39.Name = ""
        Me.GridColumn39.Visible = False
        '
        'GridColumn40
        '
        Me.GridColumn40.HeaderText = ""
        Me.GridColumn40.Name = ""
        Me.GridColumn40.Visible = False
        '
        'GridColumn41
        '
        Me.GridColumn41.HeaderText = ""
        Me.GridColumn41.Name = ""
        Me.GridColumn41.ReadOnly = True
        Me.GridColumn41.Visible = False
        '
        'GridColumn42
        '
        Me.GridColumn42.HeaderText = ""
        Me.GridColumn42.Name = ""
        Me.GridColumn42.ReadOnly = True
        Me.GridColumn42.Visible = False
        '
        'GridColumn43
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightGreen
        Me.GridColumn43.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridColumn43.HeaderText = ""
        Me.GridColumn43.MaxInputLength = 10
        Me.GridColumn43.Name = ""
        '
        'GridColumn44
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn44.DefaultCellStyle = DataGridViewCellStyle12
        Me.GridColumn44.HeaderText = ""
        Me.GridColumn44.Name = ""
        Me.GridColumn44.ReadOnly = True
        '
        'SecondTab
        '
        Me.SecondTab.Controls.Add(Me.GridTwo)
        Me.SecondTab.Location = New System.Drawing.Point(4, 22)
        Me.SecondTab.Name = ""
        Me.SecondTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SecondTab.Size = New System.Drawing.Size(965, 194)
        Me.SecondTab.TabIndex = 1
        Me.SecondTab.Text = ""
        Me.SecondTab.UseVisualStyleBackColor = True
        '
        'GridTwo
        '
        Me.GridTwo.AllowUserToAddRows = False
        Me.GridTwo.AllowUserToDeleteRows = False
        Me.GridTwo.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Cornsilk
        Me.GridTwo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.GridTwo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTwo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.GridTwo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTwo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridColumn01, Me.GridColumn02, Me.GridColumn03, Me.GridColumn04, Me.GridColumn05, Me.GridColumn06, Me.GridColumn07, Me.GridColumn08, Me.GridColumn09, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22})
        Me.GridTwo.Location = New System.Drawing.Point(3, 6)
        Me.GridTwo.MultiSelect = False
        Me.GridTwo.Name = ""
        Me.GridTwo.ReadOnly = True
        Me.GridTwo.RowHeadersWidth = 21
        Me.GridTwo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle15.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridTwo.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.GridTwo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTwo.Size = New System.Drawing.Size(959, 182)
        Me.GridTwo.TabIndex = 0
        Me.GridTwo.TabStop = False
        '
        'GridColumn01
        '
        Me.GridColumn01.HeaderText = ""
        Me.GridColumn01.Name = ""
        Me.GridColumn01.ReadOnly = True
        Me.GridColumn01.Visible = False
        '
        'GridColumn02
        '
        Me.GridColumn02.HeaderText = ""
        Me.GridColumn02.Name = ""
        Me.GridColumn02.ReadOnly = True
        Me.GridColumn02.Visible = False
        '
        'GridColumn03
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn03.DefaultCellStyle = DataGridViewCellStyle16
        Me.GridColumn03.HeaderText = ""
        Me.GridColumn03.Name = ""
        Me.GridColumn03.ReadOnly = True
        Me.GridColumn03.Width = 70
        '
        'GridColumn04
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn04.DefaultCellStyle = DataGridViewCellStyle17
        Me.GridColumn04.HeaderText = ""
        Me.GridColumn04.Name = ""
        Me.GridColumn04.ReadOnly = True
        '
        'GridColumn05
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn05.DefaultCellStyle = DataGridViewCellStyle18
        Me.GridColumn05.HeaderText = ""
        Me.GridColumn05.Name = ""
        Me.GridColumn05.ReadOnly = True
        '
        'GridColumn06
        '
        Me.GridColumn06.HeaderText = ""
        Me.GridColumn06.Name = ""
        Me.GridColumn06.ReadOnly = True
        Me.GridColumn06.Visible = False
        '
        'GridColumn07
        '
        Me.GridColumn07.HeaderText = ""
        Me.GridColumn07.Name = ""
        Me.GridColumn07.ReadOnly = True
        '
        'GridColumn08
        '
        Me.GridColumn08.HeaderText = ""
        Me.GridColumn08.Name = ""
        Me.GridColumn08.ReadOnly = True
        Me.GridColumn08.Width = 110
        '
        'GridColumn09
        '
        Me.GridColumn09.HeaderText = ""
        Me.GridColumn09.Name = ""
        Me.GridColumn09.ReadOnly = True
        Me.GridColumn09.Visible = False
        '
        'GridColumn10
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn10.DefaultCellStyle = DataGridViewCellStyle19
        Me.GridColumn10.HeaderText = ""
        Me.GridColumn10.Name = ""
        Me.GridColumn10.ReadOnly = True
        '
        'GridColumn11
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn11.DefaultCellStyle = DataGridViewCellStyle20
        Me.GridColumn11.HeaderText = ""
        Me.GridColumn11.Name = ""
        Me.GridColumn11.ReadOnly = True
        Me.GridColumn11.Visible = False
        Me.GridColumn11.Width = 60
        '
        'GridColumn12
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn12.DefaultCellStyle = DataGridViewCellStyle21
        Me.GridColumn12.HeaderText = ""
        Me.GridColumn12.Name = ""
        Me.GridColumn12.ReadOnly = True
        '
        'GridColumn13
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn13.DefaultCellStyle = DataGridViewCellStyle22
        Me.GridColumn13.HeaderText = ""
        Me.GridColumn13.Name = ""
        Me.GridColumn13.ReadOnly = True
        '
        'GridColumn14
        '
        Me.GridColumn14.HeaderText = ""
        Me.GridColumn14.Name = ""
        Me.GridColumn14.ReadOnly = True
        Me.GridColumn14.Visible = False
        '
        'GridColumn15
        '
        Me.GridColumn15.HeaderText = ""
        Me.GridColumn15.Name = ""
        Me.GridColumn15.ReadOnly = True
        Me.GridColumn15.Visible = False
        '
        'GridColumn16
        '
        Me.GridColumn16.HeaderText = ""
        Me.GridColumn16.Name = ""
        Me.GridColumn16.ReadOnly = True
        Me.GridColumn16.Visible = False
        '
        'GridColumn17
        '
        Me.GridColumn17.HeaderText = ""
        Me.GridColumn17.Name = ""
        Me.GridColumn17.ReadOnly = True
        Me.GridColumn17.Visible = False
        '
        'GridColumn18
        '
        Me.GridColumn18.HeaderText = ""
        Me.GridColumn18.Name = ""
        Me.GridColumn18.ReadOnly = True
        Me.GridColumn18.Visible = False
        '
        'GridColumn19
        '
        Me.GridColumn19.HeaderText = ""
        Me.GridColumn19.Name = ""
        Me.GridColumn19.ReadOnly = True
        Me.GridColumn19.Visible = False
        '
        'GridColumn20
        '
        Me.GridColumn20.HeaderText = ""
        Me.GridColumn20.Name = ""
        Me.GridColumn20.ReadOnly = True
        Me.GridColumn20.Visible = False
        '
        'GridColumn21
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightGreen
        Me.GridColumn21.DefaultCellStyle = DataGridViewCellStyle23
        Me.GridColumn21.HeaderText = ""
        Me.GridColumn21.MaxInputLength = 10
        Me.GridColumn21.Name = ""
        Me.GridColumn21.ReadOnly = True
        '
        'GridColumn22
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn22.DefaultCellStyle = DataGridViewCellStyle24
        Me.GridColumn22.HeaderText = ""
        Me.GridColumn22.Name = ""
        Me.GridColumn22.ReadOnly = True
        '
        'GridThree
        '
        Me.GridThree.AllowUserToAddRows = False
        Me.GridThree.AllowUserToDeleteRows = False
        Me.GridThree.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Cornsilk
        Me.GridThree.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.GridThree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridThree.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.GridThree.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridThree.ContextMenuStrip = Me.GridMenu
        Me.GridThree.Location = New System.Drawing.Point(6, 406)
        Me.GridThree.MultiSelect = False
        Me.GridThree.Name = ""
        Me.GridThree.ReadOnly = True
        Me.GridThree.RowHeadersWidth = 21
        Me.GridThree.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle27.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridThree.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.GridThree.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridThree.Size = New System.Drawing.Size(973, 148)
        Me.GridThree.TabIndex = 9
        '
        'GridMenu
        '
        Me.GridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridMenuFirstItem, Me.GridMenuSecondItem})
        Me.GridMenu.Name = ""
        Me.GridMenu.Size = New System.Drawing.Size(130, 48)
        '
        'GridMenuFirstItem
        '
        Me.GridMenuFirstItem.Name = ""
        Me.GridMenuFirstItem.Size = New System.Drawing.Size(129, 22)
        Me.GridMenuFirstItem.Text = ""
        '
        'GridMenuSecondItem
        '
        Me.GridMenuSecondItem.Name = ""
        Me.GridMenuSecondItem.Size = New System.Drawing.Size(129, 22)
        Me.GridMenuSecondItem.Text = ""
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = CType(ImageResources.SaveIcon, System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(404, 558)
        Me.SaveButton.Name = ""
        Me.SaveButton.Size = New System.Drawing.Size(72, 29)
        Me.SaveButton.TabIndex = 7
        Me.SaveButton.Text = ""
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Image = CType(ImageResources.CancelIcon, System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(90, 558)
        Me.CancelButton.Name = ""
        Me.CancelButton.Size = New System.Drawing.Size(72, 29)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Text = ""
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = CType(ImageResources.AddIcon, System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(324, 558)
        Me.AddButton.Name = ""
        Me.AddButton.Size = New System.Drawing.Size(74, 29)
        Me.AddButton.TabIndex = 6
        Me.AddButton.Text = ""
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'RemoveButton
        '
        Me.RemoveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RemoveButton.BackColor = System.Drawing.SystemColors.Control
        Me.RemoveButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveButton.Image = CType(ImageResources.RemoveIcon, System.Drawing.Image)
        Me.RemoveButton.Location = New System.Drawing.Point(246, 558)
        Me.RemoveButton.Name = ""
        Me.RemoveButton.Size = New System.Drawing.Size(72, 29)
        Me.RemoveButton.TabIndex = 5
        Me.RemoveButton.Text = ""
        Me.RemoveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RemoveButton.UseVisualStyleBackColor = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = CType(ImageResources.RefreshIcon, System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(168, 558)
        Me.RefreshButton.Name = ""
        Me.RefreshButton.Size = New System.Drawing.Size(72, 29)
        Me.RefreshButton.TabIndex = 4
        Me.RefreshButton.Text = ""
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(ImageResources.CloseIcon, System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(12, 558)
        Me.CloseButton.Name = ""
        Me.CloseButton.Size = New System.Drawing.Size(72, 29)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Text = ""
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'DetailGroup
        '
        Me.DetailGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGroup.Controls.Add(Me.ExtraDetailLabel)
        Me.DetailGroup.Controls.Add(Me.ExtraDetailTextBox)
        Me.DetailGroup.Controls.Add(Me.DetailLabel)
        Me.DetailGroup.Controls.Add(Me.DetailTextBox)
        Me.DetailGroup.Controls.Add(Me.OwnerLabel)
        Me.DetailGroup.Controls.Add(Me.CodeTextBox)
        Me.DetailGroup.Controls.Add(Me.ContactLabel)
        Me.DetailGroup.Controls.Add(Me.ContactTextBox)
        Me.DetailGroup.Controls.Add(Me.ZoneLabel)
        Me.DetailGroup.Controls.Add(Me.CategoryComboBox)
        Me.DetailGroup.Controls.Add(Me.ApplyButton)
        Me.DetailGroup.Controls.Add(Me.CountLabel2)
        Me.DetailGroup.Controls.Add(Me.RangeToLabel)
        Me.DetailGroup.Controls.Add(Me.RangeLabel)
        Me.DetailGroup.Controls.Add(Me.EndDatePicker)
        Me.DetailGroup.Controls.Add(Me.RangeEndPicker)
        Me.DetailGroup.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGroup.Location = New System.Drawing.Point(6, 589)
        Me.DetailGroup.Name = ""
        Me.DetailGroup.Size = New System.Drawing.Size(973, 66)
        Me.DetailGroup.TabIndex = 8
        Me.DetailGroup.TabStop = False
        Me.DetailGroup.Text = ""
        '
        'ExtraDetailLabel
        '
        Me.ExtraDetailLabel.AutoSize = True
        Me.ExtraDetailLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraDetailLabel.ForeColor = System.Drawing.Color.Black
        Me.ExtraDetailLabel.Location = New System.Drawing.Point(785, 18)
        Me.ExtraDetailLabel.Name = ""
        Me.ExtraDetailLabel.Size = New System.Drawing.Size(52, 13)
        Me.ExtraDetailLabel.TabIndex = 110
        Me.ExtraDetailLabel.Text = ""
        '
        'ExtraDetailTextBox
        '
        Me.ExtraDetailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExtraDetailTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraDetailTextBox.Location = New System.Drawing.Point(788, 33)
        Me.ExtraDetailTextBox.MaxLength = 100
        Me.ExtraDetailTextBox.Name = ""
        Me.ExtraDetailTextBox.Size = New System.Drawing.Size(80, 21)
        Me.ExtraDetailTextBox.TabIndex = 6
        '
        'DetailLabel
        '
        Me.DetailLabel.AutoSize = True
        Me.DetailLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel.Location = New System.Drawing.Point(701, 18)
        Me.DetailLabel.Name = ""
        Me.DetailLabel.Size = New System.Drawing.Size(51, 13)
        Me.DetailLabel.TabIndex = 108
        Me.DetailLabel.Text = ""
        '
        'DetailTextBox
        '
        Me.DetailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DetailTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox.Location = New System.Drawing.Point(704, 33)
        Me.DetailTextBox.MaxLength = 100
        Me.DetailTextBox.Name = ""
        Me.DetailTextBox.Size = New System.Drawing.Size(80, 21)
        Me.DetailTextBox.TabIndex = 5
        '
        'OwnerLabel
        '
        Me.OwnerLabel.AutoSize = True
        Me.OwnerLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerLabel.Location = New System.Drawing.Point(537, 17)
        Me.OwnerLabel.Name = ""
        Me.OwnerLabel.Size = New System.Drawing.Size(60, 13)
        Me.OwnerLabel.TabIndex = 106
        Me.OwnerLabel.Text = ""
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(540, 33)
        Me.CodeTextBox.MaxLength = 100
        Me.CodeTextBox.Name = ""
        Me.CodeTextBox.Size = New System.Drawing.Size(160, 21)
        Me.CodeTextBox.TabIndex = 4
        '
        'ContactLabel
        '
        Me.ContactLabel.AutoSize = True
        Me.ContactLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactLabel.ForeColor = System.Drawing.Color.Black
        Me.ContactLabel.Location = New System.Drawing.Point(373, 17)
        Me.ContactLabel.Name = ""
        Me.ContactLabel.Size = New System.Drawing.Size(83, 13)
        Me.ContactLabel.TabIndex = 104
        Me.ContactLabel.Text = ""
        '
        'ContactTextBox
        '
        Me.ContactTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ContactTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactTextBox.Location = New System.Drawing.Point(376, 33)
        Me.ContactTextBox.MaxLength = 100
        Me.ContactTextBox.Name = ""
        Me.ContactTextBox.Size = New System.Drawing.Size(160, 21)
        Me.ContactTextBox.TabIndex = 3
        '
        'ZoneLabel
        '
        Me.ZoneLabel.AutoSize = True
        Me.ZoneLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZoneLabel.ForeColor = System.Drawing.Color.Black
        Me.ZoneLabel.Location = New System.Drawing.Point(199, 18)
        Me.ZoneLabel.Name = ""
        Me.ZoneLabel.Size = New System.Drawing.Size(72, 13)
        Me.ZoneLabel.TabIndex = 102
        Me.ZoneLabel.Text = ""
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Location = New System.Drawing.Point(202, 33)
        Me.CategoryComboBox.Name = ""
        Me.CategoryComboBox.Size = New System.Drawing.Size(170, 21)
        Me.CategoryComboBox.TabIndex = 2
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.Image = CType(ImageResources.ApplyIcon, System.Drawing.Image)
        Me.ApplyButton.Location = New System.Drawing.Point(887, 29)
        Me.ApplyButton.Name = ""
        Me.ApplyButton.Size = New System.Drawing.Size(79, 29)
        Me.ApplyButton.TabIndex = 7
        Me.ApplyButton.Text = ""
        Me.ApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'CountLabel2
        '
        Me.CountLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CountLabel2.AutoSize = True
        Me.CountLabel2.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.CountLabel2.Location = New System.Drawing.Point(884, 12)
        Me.CountLabel2.Name = ""
        Me.CountLabel2.Size = New System.Drawing.Size(53, 13)
        Me.CountLabel2.TabIndex = 87
        Me.CountLabel2.Text = ""
        '
        'RangeToLabel
        '
        Me.RangeToLabel.AutoSize = True
        Me.RangeToLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RangeToLabel.ForeColor = System.Drawing.Color.Black
        Me.RangeToLabel.Location = New System.Drawing.Point(102, 17)
        Me.RangeToLabel.Name = ""
        Me.RangeToLabel.Size = New System.Drawing.Size(20, 13)
        Me.RangeToLabel.TabIndex = 100
        Me.RangeToLabel.Text = ""
        '
        'RangeLabel
        '
        Me.RangeLabel.AutoSize = True
        Me.RangeLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RangeLabel.ForeColor = System.Drawing.Color.Black
        Me.RangeLabel.Location = New System.Drawing.Point(5, 17)
        Me.RangeLabel.Name = ""
        Me.RangeLabel.Size = New System.Drawing.Size(36, 13)
        Me.RangeLabel.TabIndex = 99
        Me.RangeLabel.Text = ""
        '
        'EndDatePicker
        '
        Me.EndDatePicker.CustomFormat = ""
        Me.EndDatePicker.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(105, 33)
        Me.EndDatePicker.Name = ""
        Me.EndDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.EndDatePicker.TabIndex = 1
        '
        'RangeEndPicker
        '
        Me.RangeEndPicker.CustomFormat = ""
        Me.RangeEndPicker.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RangeEndPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.RangeEndPicker.Location = New System.Drawing.Point(8, 33)
        Me.RangeEndPicker.Name = ""
        Me.RangeEndPicker.Size = New System.Drawing.Size(93, 21)
        Me.RangeEndPicker.TabIndex = 0
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HintLabel.ForeColor = System.Drawing.Color.Black
        Me.HintLabel.Location = New System.Drawing.Point(449, 439)
        Me.HintLabel.Name = ""
        Me.HintLabel.Size = New System.Drawing.Size(27, 13)
        Me.HintLabel.TabIndex = 194
        Me.HintLabel.Text = ""
        Me.HintLabel.Visible = False
        '
        'RecordEntryForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.DetailGroup)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.RemoveButton)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.GridThree)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.FilterGroup)
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.FilterGroup.ResumeLayout(False)
        Me.FilterGroup.PerformLayout()
        Me.MainTabs.ResumeLayout(False)
        Me.FirstTab.ResumeLayout(False)
        CType(Me.GridOne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondTab.ResumeLayout(False)
        CType(Me.GridTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridThree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridMenu.ResumeLayout(False)
        Me.DetailGroup.ResumeLayout(False)
        Me.DetailGroup.PerformLayout()
        AddHandler Me.Load, AddressOf Me.ApplyDateDefaults
        AddHandler Me.StatusCombo.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.StatusCombo.Enter, AddressOf Me.OnComboEnter
        AddHandler Me.RegionCombo.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.RegionCombo.Enter, AddressOf Me.OnComboEnter
        AddHandler Me.TitleTextBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.TitleTextBox.Enter, AddressOf Me.OnTextBoxEnter
        AddHandler Me.TitleTextBox.Leave, AddressOf Me.OnTextBoxLeave
        AddHandler Me.SizeTextBox.KeyDown, AddressOf Me.HandleFunctionKeys
        AddHandler Me.SizeTextBox.DoubleClick, AddressOf Me.OnNewRecordClick
        AddHandler Me.SizeTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.NoteTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.NoteTextBox.DoubleClick, AddressOf Me.OnTypeChanged
        AddHandler Me.NoteTextBox.KeyDown, AddressOf Me.OnGridKeyDown
        AddHandler Me._referenceBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._referenceBox.Enter, AddressOf Me.OnTextBoxEnter
        AddHandler Me._referenceBox.Leave, AddressOf Me.OnTextBoxLeave
        AddHandler Me.NameTextBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me._quantityBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me._quantityBox.Enter, AddressOf Me.OnTextBoxEnter
        AddHandler Me._quantityBox.Leave, AddressOf Me.OnTextBoxLeave
        AddHandler Me.AmountTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.AmountTextBox.Enter, AddressOf Me.OnHighlightClick
        AddHandler Me.AmountTextBox.Leave, AddressOf Me.OnTextBoxLeave
        AddHandler Me.TotalTextBox.Enter, AddressOf Me.OnTextBoxEnter
        AddHandler Me.TotalTextBox.Leave, AddressOf Me.OnTextBoxLeave
        AddHandler Me._datePicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._datePicker.KeyDown, AddressOf Me.OnDateKeyDown
        AddHandler Me.ModeCombo.Validating, AddressOf Me.SetupFieldsForAction
        AddHandler Me.ModeCombo.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.ModeCombo.Enter, AddressOf Me.OnComboEnter
        AddHandler Me.SearchTextBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._periodCombo.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me._periodCombo.Enter, AddressOf Me.OnComboEnter
        AddHandler Me.GridThree.CellClick, AddressOf Me.OnDebitCellClick
        AddHandler Me.GridThree.KeyUp, AddressOf Me.OnDebitKeyDown
        AddHandler Me.GridThree.CellDoubleClick, AddressOf Me.OnCreditCellClick
        AddHandler Me.SaveButton.Click, AddressOf Me.OnRefreshClick
        AddHandler Me.CancelButton.Click, AddressOf Me.OnExportClick
        AddHandler Me.AddButton.Click, AddressOf Me.OnCancelClick
        AddHandler Me.RemoveButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.RefreshButton.Click, AddressOf Me.OnValidateAndSaveClick
        AddHandler Me.CloseButton.Click, AddressOf Me.OnPrintLedgerClick
        AddHandler Me.DetailTextBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.DetailTextBox.TextChanged, AddressOf Me.OnListClick
        AddHandler Me.DetailTextBox.Enter, AddressOf Me.OnTextBoxEnter
        AddHandler Me.DetailTextBox.Leave, AddressOf Me.OnTextBoxLeave
        AddHandler Me.CodeTextBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.CodeTextBox.TextChanged, AddressOf Me.OnListClick
        AddHandler Me.CodeTextBox.Enter, AddressOf Me.OnTextBoxEnter
        AddHandler Me.CodeTextBox.Leave, AddressOf Me.OnTextBoxLeave
        AddHandler Me.ContactTextBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.ContactTextBox.TextChanged, AddressOf Me.OnListClick
        AddHandler Me.ContactTextBox.Enter, AddressOf Me.OnTextBoxEnter
        AddHandler Me.ContactTextBox.Leave, AddressOf Me.OnTextBoxLeave
        AddHandler Me.CategoryComboBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.CategoryComboBox.Enter, AddressOf Me.OnComboEnter
        AddHandler Me.ApplyButton.Click, AddressOf Me.OnBackClick
        AddHandler Me.EndDatePicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.RangeEndPicker.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.ResetButton.Click, AddressOf Me.OnBeginEditClick
        AddHandler Me.ExtraDetailTextBox.KeyPress, AddressOf Me.OnEnterKeyPress
        AddHandler Me.ExtraDetailTextBox.TextChanged, AddressOf Me.OnListClick
        AddHandler Me.ExtraDetailTextBox.Enter, AddressOf Me.OnTextBoxEnter
        AddHandler Me.ExtraDetailTextBox.Leave, AddressOf Me.OnTextBoxLeave
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class

Partial Class RecordEntryForm6
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEntryForm6))
        Me.HeaderGroupBox = New System.Windows.Forms.GroupBox()
        Me.CourierLabel = New System.Windows.Forms.Label()
        Me.BranchComboBox = New System.Windows.Forms.ComboBox()
        Me.CourierTypeLabel = New System.Windows.Forms.Label()
        Me.DestinationLabel = New System.Windows.Forms.Label()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.SecondLookupTextBox = New System.Windows.Forms.TextBox()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.RemarkLabel = New System.Windows.Forms.Label()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.TermDaysTextBox = New System.Windows.Forms.TextBox()
        Me.TermLabel = New System.Windows.Forms.Label()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.DueDateLabel = New System.Windows.Forms.Label()
        Me.EntryDateLabel = New System.Windows.Forms.Label()
        Me.EntryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.NumberTextBox = New System.Windows.Forms.TextBox()
        Me.NumberLabel = New System.Windows.Forms.Label()
        Me.SecondDateLabel = New System.Windows.Forms.Label()
        Me.DueDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.DayCheckLabel = New System.Windows.Forms.Label()
        Me._barcodeBox = New System.Windows.Forms.TextBox()
        Me.AddressTextBox = New System.Windows.Forms.TextBox()
        Me.CustomerLabel = New System.Windows.Forms.Label()
        Me.DriverLabel = New System.Windows.Forms.Label()
        Me.DriverCodeTextBox = New System.Windows.Forms.TextBox()
        Me.ItemComboBox = New System.Windows.Forms.ComboBox()
        Me.ItemLabel = New System.Windows.Forms.Label()
        Me.CourierNameLabel = New System.Windows.Forms.Label()
        Me.ExtraChargeTextBox = New System.Windows.Forms.TextBox()
        Me.ExtraChargeLabel = New System.Windows.Forms.Label()
        Me.CustomerNameLabel = New System.Windows.Forms.Label()
        Me.CustomerNameTextBox = New System.Windows.Forms.TextBox()
        Me.HiddenNoteLabel = New System.Windows.Forms.Label()
        Me.HiddenDateLabel = New System.Windows.Forms.Label()
        Me.CardTextBox = New System.Windows.Forms.TextBox()
        Me.CardLabel = New System.Windows.Forms.Label()
        Me.CashTextBox = New System.Windows.Forms.TextBox()
        Me._reportPathLabel = New System.Windows.Forms.Label()
        Me.AreaTextBox = New System.Windows.Forms.TextBox()
        Me._reportNameLabel = New System.Windows.Forms.Label()
        Me.NppLabel = New System.Windows.Forms.Label()
        Me.FindLabel = New System.Windows.Forms.Label()
        Me.ReturnComboBox = New System.Windows.Forms.ComboBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.DocumentLabel = New System.Windows.Forms.Label()
        Me.PackageLabel = New System.Windows.Forms.Label()
        Me._limitLabel = New System.Windows.Forms.Label()
        Me.WeightLabel = New System.Windows.Forms.Label()
        Me.ReferenceTextBox = New System.Windows.Forms.TextBox()
        Me.WeightTextBox = New System.Windows.Forms.TextBox()
        Me.AddRowButton = New System.Windows.Forms.Button()
        Me._stepLabel = New System.Windows.Forms.Label()
        Me._costBox = New System.Windows.Forms.TextBox()
        Me.RateTextBox = New System.Windows.Forms.TextBox()
        Me._offsetLabel = New System.Windows.Forms.Label()
        Me.RemarksLabel = New System.Windows.Forms.Label()
        Me.RemarksTextBox = New System.Windows.Forms.TextBox()
        Me.VehicleTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.VehicleTypeLabel = New System.Windows.Forms.Label()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.UnitComboBox = New System.Windows.Forms.ComboBox()
        Me.InsuranceNoteLabel = New System.Windows.Forms.Label()
        Me.DetailGroupBox = New System.Windows.Forms.GroupBox()
        Me.PremiumLabel = New System.Windows.Forms.Label()
        Me._searchLabel = New System.Windows.Forms.Label()
        Me.AmountHintLabel = New System.Windows.Forms.Label()
        Me.OperatorLabel = New System.Windows.Forms.Label()
        Me._detailCodeInput = New System.Windows.Forms.TextBox()
        Me.Rate4TextBox = New System.Windows.Forms.TextBox()
        Me.AllowanceLabel = New System.Windows.Forms.Label()
        Me.Amount4TextBox = New System.Windows.Forms.TextBox()
        Me.LengthTextBox = New System.Windows.Forms.TextBox()
        Me.FuelLabel = New System.Windows.Forms.Label()
        Me.Amount3TextBox = New System.Windows.Forms.TextBox()
        Me.ReceivedTextBox = New System.Windows.Forms.TextBox()
        Me.Amount1TextBox = New System.Windows.Forms.TextBox()
        Me.OtherLabel = New System.Windows.Forms.Label()
        Me.ReceivedLabel = New System.Windows.Forms.Label()
        Me.SpanTextBox = New System.Windows.Forms.TextBox()
        Me.GaugeTextBox = New System.Windows.Forms.TextBox()
        Me.AdministrationLabel = New System.Windows.Forms.Label()
        Me.AdminFeeTextBox = New System.Windows.Forms.TextBox()
        Me._detailNoteLabelTwo = New System.Windows.Forms.Label()
        Me.OffsetTextBox = New System.Windows.Forms.TextBox()
        Me._filterInput = New System.Windows.Forms.TextBox()
        Me.GrandLabel = New System.Windows.Forms.Label()
        Me.BaseAmountTextBox = New System.Windows.Forms.TextBox()
        Me.Factor1TextBox = New System.Windows.Forms.TextBox()
        Me.DiscountBox = New System.Windows.Forms.TextBox()
        Me.Limit2TextBox = New System.Windows.Forms.TextBox()
        Me.Price1TextBox = New System.Windows.Forms.TextBox()
        Me.Rate1TextBox = New System.Windows.Forms.TextBox()
        Me.MarginTextBox = New System.Windows.Forms.TextBox()
        Me.RecipientLabel = New System.Windows.Forms.Label()
        Me._footerLabel = New System.Windows.Forms.Label()
        Me._fromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._toDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._periodCombo = New System.Windows.Forms.ComboBox()
        Me.CostGroupBox = New System.Windows.Forms.GroupBox()
        Me.BranchTitleLabel = New System.Windows.Forms.Label()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.KindLabel = New System.Windows.Forms.Label()
        Me.OrderNumberLabel = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.NetTextBox = New System.Windows.Forms.TextBox()
        Me.NetLabel = New System.Windows.Forms.Label()
        Me.Fee1TextBox = New System.Windows.Forms.TextBox()
        Me.FeeLabel = New System.Windows.Forms.Label()
        Me.CommissionTextBox = New System.Windows.Forms.TextBox()
        Me.CommissionLabel = New System.Windows.Forms.Label()
        Me.Deduction2TextBox = New System.Windows.Forms.TextBox()
        Me.Deduction2Label = New System.Windows.Forms.Label()
        Me.Deduction1TextBox = New System.Windows.Forms.TextBox()
        Me.Deduction1Label = New System.Windows.Forms.Label()
        Me.Adjust1TextBox = New System.Windows.Forms.TextBox()
        Me._auditLabel = New System.Windows.Forms.Label()
        Me.Cost1TextBox = New System.Windows.Forms.TextBox()
        Me.Cost1Label = New System.Windows.Forms.Label()
        Me._auditDateLabel = New System.Windows.Forms.Label()
        Me.BasePriceTextBox = New System.Windows.Forms.TextBox()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._copyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridMenuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemGrid = New System.Windows.Forms.DataGridView()
        Me.SlipNumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DestinationColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BranchColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CourierColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExtraColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PackageColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VolumeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChargeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrossWeightColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._noteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._referenceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PackingColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostPerKgColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._unitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._weightColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._remarkColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._imageColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me._contactColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._emailColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._phoneColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._mobileColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._faxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscountPercentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._cityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._addressColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._countryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._zipColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._stateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._levelColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._scoreColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CourierNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderNumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubtotalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewInventoryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._reportButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me._cancelButton = New System.Windows.Forms.Button()
        Me._newButton = New System.Windows.Forms.Button()
        Me._addButton = New System.Windows.Forms.Button()
        Me._cancelButton2 = New System.Windows.Forms.Button()
        Me.EditButton = New System.Windows.Forms.Button()
        Me._deleteButton = New System.Windows.Forms.Button()
        Me._devGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._footnoteLabel = New System.Windows.Forms.Label()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.DateHintLabel = New System.Windows.Forms.Label()
        Me.CourierNameLabel2 = New System.Windows.Forms.Label()
        Me.HeaderGroupBox.SuspendLayout()
        Me.DetailGroupBox.SuspendLayout()
        Me.CostGroupBox.SuspendLayout()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.ItemGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ItemGridMenu.SuspendLayout()
        CType(Me._devGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HeaderGroupBox
        '
        Me.HeaderGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeaderGroupBox.Controls.Add(Me.CourierLabel)
        Me.HeaderGroupBox.Controls.Add(Me.BranchComboBox)
        Me.HeaderGroupBox.Controls.Add(Me.CourierTypeLabel)
        Me.HeaderGroupBox.Controls.Add(Me.DestinationLabel)
        Me.HeaderGroupBox.Controls.Add(Me.InfoLabel)
        Me.HeaderGroupBox.Controls.Add(Me.SecondLookupTextBox)
        Me.HeaderGroupBox.Controls.Add(Me.CodeTextBox)
        Me.HeaderGroupBox.Controls.Add(Me.RemarkLabel)
        Me.HeaderGroupBox.Controls.Add(Me.AddressLabel)
        Me.HeaderGroupBox.Controls.Add(Me.TermDaysTextBox)
        Me.HeaderGroupBox.Controls.Add(Me.TermLabel)
        Me.HeaderGroupBox.Controls.Add(Me.StartDatePicker)
        Me.HeaderGroupBox.Controls.Add(Me.DueDateLabel)
        Me.HeaderGroupBox.Controls.Add(Me.EntryDateLabel)
        Me.HeaderGroupBox.Controls.Add(Me.EntryDatePicker)
        Me.HeaderGroupBox.Controls.Add(Me.NumberTextBox)
        Me.HeaderGroupBox.Controls.Add(Me.NumberLabel)
        Me.HeaderGroupBox.Controls.Add(Me.SecondDateLabel)
        Me.HeaderGroupBox.Controls.Add(Me.DueDatePicker)
        Me.HeaderGroupBox.Controls.Add(Me.DayCheckLabel)
        Me.HeaderGroupBox.Controls.Add(Me._barcodeBox)
        Me.HeaderGroupBox.Controls.Add(Me.AddressTextBox)
        Me.HeaderGroupBox.Controls.Add(Me.CustomerLabel)
        Me.HeaderGroupBox.Controls.Add(Me.DriverLabel)
        Me.HeaderGroupBox.Controls.Add(Me.DriverCodeTextBox)
        Me.HeaderGroupBox.Controls.Add(Me.ItemComboBox)
        Me.HeaderGroupBox.Controls.Add(Me.ItemLabel)
        Me.HeaderGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HeaderGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderGroupBox.Location = New System.Drawing.Point(4, 3)
        Me.HeaderGroupBox.Name = "HeaderGroupBox"
        Me.HeaderGroupBox.Size = New System.Drawing.Size(1136, 103)
        Me.HeaderGroupBox.TabIndex = 1
        Me.HeaderGroupBox.TabStop = False
        Me.HeaderGroupBox.Text = "Pelayanan"
        '
        'CourierLabel
        '
        Me.CourierLabel.AutoSize = True
        Me.CourierLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CourierLabel.ForeColor = System.Drawing.Color.Black
        Me.CourierLabel.Location = New System.Drawing.Point(452, 21)
        Me.CourierLabel.Name = "CourierLabel"
        Me.CourierLabel.Size = New System.Drawing.Size(32, 13)
        Me.CourierLabel.TabIndex = 635
        Me.CourierLabel.Text = "kurir"
        Me.CourierLabel.Visible = False
        '
        'BranchComboBox
        '
        Me.BranchComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BranchComboBox.FormattingEnabled = True
        Me.BranchComboBox.Items.AddRange(New Object() {"DEPPO", "CeBONG", "JAKARTA", "BANDUNG"})
        Me.BranchComboBox.Location = New System.Drawing.Point(64, 20)
        Me.BranchComboBox.Name = "BranchComboBox"
        Me.BranchComboBox.Size = New System.Drawing.Size(100, 21)
        Me.BranchComboBox.TabIndex = 0
        '
        'CourierTypeLabel
        '
        Me.CourierTypeLabel.AutoSize = True
        Me.CourierTypeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CourierTypeLabel.Location = New System.Drawing.Point(8, 23)
        Me.CourierTypeLabel.Name = "CourierTypeLabel"
        Me.CourierTypeLabel.Size = New System.Drawing.Size(49, 14)
        Me.CourierTypeLabel.TabIndex = 590
        Me.CourierTypeLabel.Text = "Kurir"
        '
        'DestinationLabel
        '
        Me.DestinationLabel.AutoSize = True
        Me.DestinationLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DestinationLabel.Location = New System.Drawing.Point(727, 46)
        Me.DestinationLabel.Name = "DestinationLabel"
        Me.DestinationLabel.Size = New System.Drawing.Size(53, 14)
        Me.DestinationLabel.TabIndex = 479
        Me.DestinationLabel.Text = "Tujuan"
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.Location = New System.Drawing.Point(349, 79)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(74, 13)
        Me.InfoLabel.TabIndex = 465
        Me.InfoLabel.Text = "Info"
        Me.InfoLabel.Visible = False
        '
        'SecondLookupTextBox
        '
        Me.SecondLookupTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.SecondLookupTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLookupTextBox.Location = New System.Drawing.Point(261, 76)
        Me.SecondLookupTextBox.MaxLength = 100
        Me.SecondLookupTextBox.Name = "SecondLookupTextBox"
        Me.SecondLookupTextBox.ReadOnly = True
        Me.SecondLookupTextBox.Size = New System.Drawing.Size(271, 21)
        Me.SecondLookupTextBox.TabIndex = 4
        Me.SecondLookupTextBox.Tag = ""
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(796, 43)
        Me.CodeTextBox.MaxLength = 10
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(94, 21)
        Me.CodeTextBox.TabIndex = 9
        Me.CodeTextBox.Tag = ""
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RemarkLabel
        '
        Me.RemarkLabel.AutoSize = True
        Me.RemarkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.RemarkLabel.Location = New System.Drawing.Point(182, 79)
        Me.RemarkLabel.Name = "RemarkLabel"
        Me.RemarkLabel.Size = New System.Drawing.Size(53, 14)
        Me.RemarkLabel.TabIndex = 464
        Me.RemarkLabel.Text = "Keterangan"
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.AddressLabel.Location = New System.Drawing.Point(182, 46)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(46, 14)
        Me.AddressLabel.TabIndex = 462
        Me.AddressLabel.Text = "Alamat"
        '
        'TermDaysTextBox
        '
        Me.TermDaysTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TermDaysTextBox.Location = New System.Drawing.Point(796, 69)
        Me.TermDaysTextBox.MaxLength = 5
        Me.TermDaysTextBox.Name = "TermDaysTextBox"
        Me.TermDaysTextBox.Size = New System.Drawing.Size(63, 21)
        Me.TermDaysTextBox.TabIndex = 10
        Me.TermDaysTextBox.Tag = ""
        Me.TermDaysTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TermLabel
        '
        Me.TermLabel.AutoSize = True
        Me.TermLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TermLabel.Location = New System.Drawing.Point(727, 72)
        Me.TermLabel.Name = "TermLabel"
        Me.TermLabel.Size = New System.Drawing.Size(62, 14)
        Me.TermLabel.TabIndex = 460
        Me.TermLabel.Text = "TOP"
        '
        'StartDatePicker
        '
        Me.StartDatePicker.CustomFormat = "dd MMMM yyyy"
        Me.StartDatePicker.Enabled = False
        Me.StartDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(938, 69)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.StartDatePicker.Size = New System.Drawing.Size(94, 21)
        Me.StartDatePicker.TabIndex = 11
        '
        'DueDateLabel
        '
        Me.DueDateLabel.AutoSize = True
        Me.DueDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DueDateLabel.Location = New System.Drawing.Point(882, 72)
        Me.DueDateLabel.Name = "DueDateLabel"
        Me.DueDateLabel.Size = New System.Drawing.Size(52, 14)
        Me.DueDateLabel.TabIndex = 459
        Me.DueDateLabel.Text = "Tgl. SPB"
        '
        'EntryDateLabel
        '
        Me.EntryDateLabel.AutoSize = True
        Me.EntryDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.EntryDateLabel.Location = New System.Drawing.Point(553, 46)
        Me.EntryDateLabel.Name = "EntryDateLabel"
        Me.EntryDateLabel.Size = New System.Drawing.Size(49, 14)
        Me.EntryDateLabel.TabIndex = 454
        Me.EntryDateLabel.Text = "Nopol"
        '
        'EntryDatePicker
        '
        Me.EntryDatePicker.CustomFormat = "dd MMMM yyyy"
        Me.EntryDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EntryDatePicker.Location = New System.Drawing.Point(614, 43)
        Me.EntryDatePicker.Name = "EntryDatePicker"
        Me.EntryDatePicker.Size = New System.Drawing.Size(94, 21)
        Me.EntryDatePicker.TabIndex = 6
        '
        'NumberTextBox
        '
        Me.NumberTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberTextBox.Location = New System.Drawing.Point(614, 18)
        Me.NumberTextBox.MaxLength = 20
        Me.NumberTextBox.Name = "NumberTextBox"
        Me.NumberTextBox.Size = New System.Drawing.Size(94, 21)
        Me.NumberTextBox.TabIndex = 5
        Me.NumberTextBox.Tag = ""
        Me.NumberTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumberLabel
        '
        Me.NumberLabel.AutoSize = True
        Me.NumberLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.NumberLabel.Location = New System.Drawing.Point(553, 21)
        Me.NumberLabel.Name = "NumberLabel"
        Me.NumberLabel.Size = New System.Drawing.Size(43, 14)
        Me.NumberLabel.TabIndex = 453
        Me.NumberLabel.Text = "Tgl.."
        '
        'SecondDateLabel
        '
        Me.SecondDateLabel.AutoSize = True
        Me.SecondDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SecondDateLabel.Location = New System.Drawing.Point(553, 72)
        Me.SecondDateLabel.Name = "SecondDateLabel"
        Me.SecondDateLabel.Size = New System.Drawing.Size(54, 14)
        Me.SecondDateLabel.TabIndex = 455
        Me.SecondDateLabel.Text = "No. SJ"
        '
        'DueDatePicker
        '
        Me.DueDatePicker.CustomFormat = "dd MMMM yyyy"
        Me.DueDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DueDatePicker.Location = New System.Drawing.Point(614, 69)
        Me.DueDatePicker.Name = "DueDatePicker"
        Me.DueDatePicker.Size = New System.Drawing.Size(94, 21)
        Me.DueDatePicker.TabIndex = 7
        '
        'DayCheckLabel
        '
        Me.DayCheckLabel.AutoSize = True
        Me.DayCheckLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DayCheckLabel.Location = New System.Drawing.Point(374, 24)
        Me.DayCheckLabel.Name = "DayCheckLabel"
        Me.DayCheckLabel.Size = New System.Drawing.Size(49, 13)
        Me.DayCheckLabel.TabIndex = 449
        Me.DayCheckLabel.Text = "cekHari"
        Me.DayCheckLabel.Visible = False
        '
        '_barcodeBox
        '
        Me._barcodeBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._barcodeBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._barcodeBox.Location = New System.Drawing.Point(261, 18)
        Me._barcodeBox.MaxLength = 100
        Me._barcodeBox.Name = "_barcodeBox"
        Me._barcodeBox.ReadOnly = True
        Me._barcodeBox.Size = New System.Drawing.Size(271, 21)
        Me._barcodeBox.TabIndex = 2
        Me._barcodeBox.Tag = ""
        '
        'AddressTextBox
        '
        Me.AddressTextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.AddressTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressTextBox.Location = New System.Drawing.Point(261, 43)
        Me.AddressTextBox.MaxLength = 500
        Me.AddressTextBox.Multiline = True
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.ReadOnly = True
        Me.AddressTextBox.Size = New System.Drawing.Size(271, 29)
        Me.AddressTextBox.TabIndex = 3
        Me.AddressTextBox.TabStop = False
        Me.AddressTextBox.Tag = ""
        '
        'CustomerLabel
        '
        Me.CustomerLabel.AutoSize = True
        Me.CustomerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CustomerLabel.Location = New System.Drawing.Point(182, 21)
        Me.CustomerLabel.Name = "CustomerLabel"
        Me.CustomerLabel.Size = New System.Drawing.Size(74, 14)
        Me.CustomerLabel.TabIndex = 448
        Me.CustomerLabel.Text = "Pelanggan"
        '
        'DriverLabel
        '
        Me.DriverLabel.AutoSize = True
        Me.DriverLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DriverLabel.Location = New System.Drawing.Point(8, 49)
        Me.DriverLabel.Name = "DriverLabel"
        Me.DriverLabel.Size = New System.Drawing.Size(51, 14)
        Me.DriverLabel.TabIndex = 378
        Me.DriverLabel.Text = "Sopir"
        '
        'DriverCodeTextBox
        '
        Me.DriverCodeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DriverCodeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DriverCodeTextBox.Location = New System.Drawing.Point(64, 46)
        Me.DriverCodeTextBox.MaxLength = 20
        Me.DriverCodeTextBox.Name = "DriverCodeTextBox"
        Me.DriverCodeTextBox.ReadOnly = True
        Me.DriverCodeTextBox.Size = New System.Drawing.Size(100, 21)
        Me.DriverCodeTextBox.TabIndex = 1
        Me.DriverCodeTextBox.TabStop = False
        Me.DriverCodeTextBox.Tag = ""
        Me.DriverCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ItemComboBox
        '
        Me.ItemComboBox.Enabled = False
        Me.ItemComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox.FormattingEnabled = True
        Me.ItemComboBox.Location = New System.Drawing.Point(796, 18)
        Me.ItemComboBox.Name = "ItemComboBox"
        Me.ItemComboBox.Size = New System.Drawing.Size(236, 21)
        Me.ItemComboBox.TabIndex = 8
        '
        'ItemLabel
        '
        Me.ItemLabel.AutoSize = True
        Me.ItemLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ItemLabel.Location = New System.Drawing.Point(727, 21)
        Me.ItemLabel.Name = "ItemLabel"
        Me.ItemLabel.Size = New System.Drawing.Size(48, 14)
        Me.ItemLabel.TabIndex = 634
        Me.ItemLabel.Text = "Barang"
        '
        'CourierNameLabel
        '
        Me.CourierNameLabel.AutoSize = True
        Me.CourierNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CourierNameLabel.ForeColor = System.Drawing.Color.Black
        Me.CourierNameLabel.Location = New System.Drawing.Point(761, 131)
        Me.CourierNameLabel.Name = "CourierNameLabel"
        Me.CourierNameLabel.Size = New System.Drawing.Size(50, 13)
        Me.CourierNameLabel.TabIndex = 754
        Me.CourierNameLabel.Text = "Nm Kurir"
        Me.CourierNameLabel.Visible = False
        '
        'ExtraChargeTextBox
        '
        Me.ExtraChargeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExtraChargeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraChargeTextBox.Location = New System.Drawing.Point(910, 127)
        Me.ExtraChargeTextBox.MaxLength = 10
        Me.ExtraChargeTextBox.Name = "ExtraChargeTextBox"
        Me.ExtraChargeTextBox.Size = New System.Drawing.Size(70, 21)
        Me.ExtraChargeTextBox.TabIndex = 11
        Me.ExtraChargeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ExtraChargeLabel
        '
        Me.ExtraChargeLabel.AutoSize = True
        Me.ExtraChargeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraChargeLabel.ForeColor = System.Drawing.Color.Black
        Me.ExtraChargeLabel.Location = New System.Drawing.Point(907, 110)
        Me.ExtraChargeLabel.Name = "ExtraChargeLabel"
        Me.ExtraChargeLabel.Size = New System.Drawing.Size(74, 13)
        Me.ExtraChargeLabel.TabIndex = 753
        Me.ExtraChargeLabel.Text = "Biaya Lain"
        '
        'CustomerNameLabel
        '
        Me.CustomerNameLabel.AutoSize = True
        Me.CustomerNameLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerNameLabel.ForeColor = System.Drawing.Color.Black
        Me.CustomerNameLabel.Location = New System.Drawing.Point(752, 110)
        Me.CustomerNameLabel.Name = "CustomerNameLabel"
        Me.CustomerNameLabel.Size = New System.Drawing.Size(47, 13)
        Me.CustomerNameLabel.TabIndex = 751
        Me.CustomerNameLabel.Text = "Customer"
        '
        'CustomerNameTextBox
        '
        Me.CustomerNameTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CustomerNameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CustomerNameTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerNameTextBox.Location = New System.Drawing.Point(755, 127)
        Me.CustomerNameTextBox.MaxLength = 50
        Me.CustomerNameTextBox.Name = "CustomerNameTextBox"
        Me.CustomerNameTextBox.ReadOnly = True
        Me.CustomerNameTextBox.Size = New System.Drawing.Size(150, 21)
        Me.CustomerNameTextBox.TabIndex = 10
        '
        'HiddenNoteLabel
        '
        Me.HiddenNoteLabel.AutoSize = True
        Me.HiddenNoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenNoteLabel.ForeColor = System.Drawing.Color.Black
        Me.HiddenNoteLabel.Location = New System.Drawing.Point(177, 131)
        Me.HiddenNoteLabel.Name = "HiddenNoteLabel"
        Me.HiddenNoteLabel.Size = New System.Drawing.Size(73, 13)
        Me.HiddenNoteLabel.TabIndex = 749
        Me.HiddenNoteLabel.Text = "Ket."
        Me.HiddenNoteLabel.Visible = False
        '
        'HiddenDateLabel
        '
        Me.HiddenDateLabel.AutoSize = True
        Me.HiddenDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenDateLabel.ForeColor = System.Drawing.Color.Black
        Me.HiddenDateLabel.Location = New System.Drawing.Point(145, 131)
        Me.HiddenDateLabel.Name = "HiddenDateLabel"
        Me.HiddenDateLabel.Size = New System.Drawing.Size(29, 13)
        Me.HiddenDateLabel.TabIndex = 748
        Me.HiddenDateLabel.Text = "Tgl"
        Me.HiddenDateLabel.Visible = False
        '
        'CardTextBox
        '
        Me.CardTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CardTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CardTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CardTextBox.Location = New System.Drawing.Point(680, 127)
        Me.CardTextBox.MaxLength = 10
        Me.CardTextBox.Name = "CardTextBox"
        Me.CardTextBox.ReadOnly = True
        Me.CardTextBox.Size = New System.Drawing.Size(70, 21)
        Me.CardTextBox.TabIndex = 9
        Me.CardTextBox.TabStop = False
        Me.CardTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CardLabel
        '
        Me.CardLabel.AutoSize = True
        Me.CardLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CardLabel.ForeColor = System.Drawing.Color.Black
        Me.CardLabel.Location = New System.Drawing.Point(677, 110)
        Me.CardLabel.Name = "CardLabel"
        Me.CardLabel.Size = New System.Drawing.Size(51, 13)
        Me.CardLabel.TabIndex = 747
        Me.CardLabel.Text = "Harga"
        '
        'CashTextBox
        '
        Me.CashTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CashTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CashTextBox.Location = New System.Drawing.Point(605, 127)
        Me.CashTextBox.MaxLength = 10
        Me.CashTextBox.Name = "CashTextBox"
        Me.CashTextBox.Size = New System.Drawing.Size(70, 21)
        Me.CashTextBox.TabIndex = 8
        Me.CashTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_reportPathLabel
        '
        Me._reportPathLabel.AutoSize = True
        Me._reportPathLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportPathLabel.ForeColor = System.Drawing.Color.Black
        Me._reportPathLabel.Location = New System.Drawing.Point(602, 111)
        Me._reportPathLabel.Name = "_reportPathLabel"
        Me._reportPathLabel.Size = New System.Drawing.Size(56, 13)
        Me._reportPathLabel.TabIndex = 745
        Me._reportPathLabel.Text = "Detail PP"
        '
        'AreaTextBox
        '
        Me.AreaTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AreaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaTextBox.Location = New System.Drawing.Point(550, 127)
        Me.AreaTextBox.MaxLength = 10
        Me.AreaTextBox.Name = "AreaTextBox"
        Me.AreaTextBox.Size = New System.Drawing.Size(50, 21)
        Me.AreaTextBox.TabIndex = 7
        Me.AreaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_reportNameLabel
        '
        Me._reportNameLabel.AutoSize = True
        Me._reportNameLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportNameLabel.ForeColor = System.Drawing.Color.Black
        Me._reportNameLabel.Location = New System.Drawing.Point(547, 111)
        Me._reportNameLabel.Name = "_reportNameLabel"
        Me._reportNameLabel.Size = New System.Drawing.Size(47, 13)
        Me._reportNameLabel.TabIndex = 743
        Me._reportNameLabel.Text = "Packing Kayu"
        '
        'NppLabel
        '
        Me.NppLabel.AutoSize = True
        Me.NppLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NppLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NppLabel.Location = New System.Drawing.Point(99, 111)
        Me.NppLabel.Name = "NppLabel"
        Me.NppLabel.Size = New System.Drawing.Size(32, 13)
        Me.NppLabel.TabIndex = 741
        Me.NppLabel.Text = "NPP "
        '
        'FindLabel
        '
        Me.FindLabel.AutoSize = True
        Me.FindLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindLabel.ForeColor = System.Drawing.Color.Black
        Me.FindLabel.Location = New System.Drawing.Point(58, 131)
        Me.FindLabel.Name = "FindLabel"
        Me.FindLabel.Size = New System.Drawing.Size(38, 13)
        Me.FindLabel.TabIndex = 740
        Me.FindLabel.Text = "Find"
        Me.FindLabel.Visible = False
        '
        'ReturnComboBox
        '
        Me.ReturnComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReturnComboBox.FormattingEnabled = True
        Me.ReturnComboBox.Location = New System.Drawing.Point(323, 127)
        Me.ReturnComboBox.Name = "ReturnComboBox"
        Me.ReturnComboBox.Size = New System.Drawing.Size(72, 21)
        Me.ReturnComboBox.TabIndex = 4
        Me.ReturnComboBox.TabStop = False
        Me.ReturnComboBox.Tag = "Pengembalian"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(323, 111)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(33, 13)
        Me.StatusLabel.TabIndex = 735
        Me.StatusLabel.Text = "Sts Kirim"
        '
        'DocumentLabel
        '
        Me.DocumentLabel.AutoSize = True
        Me.DocumentLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentLabel.ForeColor = System.Drawing.Color.Black
        Me.DocumentLabel.Location = New System.Drawing.Point(97, 131)
        Me.DocumentLabel.Name = "DocumentLabel"
        Me.DocumentLabel.Size = New System.Drawing.Size(46, 13)
        Me.DocumentLabel.TabIndex = 734
        Me.DocumentLabel.Text = "Dokumen"
        Me.DocumentLabel.Visible = False
        '
        'PackageLabel
        '
        Me.PackageLabel.AutoSize = True
        Me.PackageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PackageLabel.ForeColor = System.Drawing.Color.Black
        Me.PackageLabel.Location = New System.Drawing.Point(18, 131)
        Me.PackageLabel.Name = "PackageLabel"
        Me.PackageLabel.Size = New System.Drawing.Size(38, 13)
        Me.PackageLabel.TabIndex = 726
        Me.PackageLabel.Text = "Paket"
        Me.PackageLabel.Visible = False
        '
        '_limitLabel
        '
        Me._limitLabel.AutoSize = True
        Me._limitLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._limitLabel.ForeColor = System.Drawing.Color.Black
        Me._limitLabel.Location = New System.Drawing.Point(7, 111)
        Me._limitLabel.Name = "_limitLabel"
        Me._limitLabel.Size = New System.Drawing.Size(71, 13)
        Me._limitLabel.TabIndex = 731
        Me._limitLabel.Text = "N o .  P R F"
        '
        'WeightLabel
        '
        Me.WeightLabel.AutoSize = True
        Me.WeightLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeightLabel.ForeColor = System.Drawing.Color.Black
        Me.WeightLabel.Location = New System.Drawing.Point(397, 111)
        Me.WeightLabel.Name = "WeightLabel"
        Me.WeightLabel.Size = New System.Drawing.Size(33, 13)
        Me.WeightLabel.TabIndex = 727
        Me.WeightLabel.Text = "Berat"
        '
        'ReferenceTextBox
        '
        Me.ReferenceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ReferenceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ReferenceTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceTextBox.Location = New System.Drawing.Point(9, 127)
        Me.ReferenceTextBox.MaxLength = 50
        Me.ReferenceTextBox.Name = "ReferenceTextBox"
        Me.ReferenceTextBox.ReadOnly = True
        Me.ReferenceTextBox.Size = New System.Drawing.Size(245, 21)
        Me.ReferenceTextBox.TabIndex = 2
        '
        'WeightTextBox
        '
        Me.WeightTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.WeightTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeightTextBox.Location = New System.Drawing.Point(400, 127)
        Me.WeightTextBox.MaxLength = 10
        Me.WeightTextBox.Name = "WeightTextBox"
        Me.WeightTextBox.Size = New System.Drawing.Size(70, 21)
        Me.WeightTextBox.TabIndex = 5
        Me.WeightTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AddRowButton
        '
        Me.AddRowButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddRowButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddRowButton.Image = CType(ImageResources.AddRowImage, System.Drawing.Image)
        Me.AddRowButton.Location = New System.Drawing.Point(983, 112)
        Me.AddRowButton.Name = "AddRowButton"
        Me.AddRowButton.Size = New System.Drawing.Size(88, 37)
        Me.AddRowButton.TabIndex = 12
        Me.AddRowButton.Text = "Tambah"
        Me.AddRowButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddRowButton.UseVisualStyleBackColor = False
        '
        '_stepLabel
        '
        Me._stepLabel.AutoSize = True
        Me._stepLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._stepLabel.ForeColor = System.Drawing.Color.Black
        Me._stepLabel.Location = New System.Drawing.Point(256, 111)
        Me._stepLabel.Name = "_stepLabel"
        Me._stepLabel.Size = New System.Drawing.Size(27, 13)
        Me._stepLabel.TabIndex = 729
        Me._stepLabel.Text = "Kurir"
        '
        '_costBox
        '
        Me._costBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._costBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._costBox.Location = New System.Drawing.Point(259, 127)
        Me._costBox.MaxLength = 10
        Me._costBox.Name = "_costBox"
        Me._costBox.Size = New System.Drawing.Size(59, 21)
        Me._costBox.TabIndex = 3
        Me._costBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RateTextBox
        '
        Me.RateTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.RateTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RateTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateTextBox.Location = New System.Drawing.Point(475, 127)
        Me.RateTextBox.MaxLength = 10
        Me.RateTextBox.Name = "RateTextBox"
        Me.RateTextBox.ReadOnly = True
        Me.RateTextBox.Size = New System.Drawing.Size(70, 21)
        Me.RateTextBox.TabIndex = 6
        Me.RateTextBox.TabStop = False
        Me.RateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_offsetLabel
        '
        Me._offsetLabel.AutoSize = True
        Me._offsetLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._offsetLabel.ForeColor = System.Drawing.Color.Black
        Me._offsetLabel.Location = New System.Drawing.Point(472, 110)
        Me._offsetLabel.Name = "_offsetLabel"
        Me._offsetLabel.Size = New System.Drawing.Size(47, 13)
        Me._offsetLabel.TabIndex = 730
        Me._offsetLabel.Text = "Lain-Lain"
        '
        'RemarksLabel
        '
        Me.RemarksLabel.AutoSize = True
        Me.RemarksLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.RemarksLabel.Location = New System.Drawing.Point(7, 278)
        Me.RemarksLabel.Name = "RemarksLabel"
        Me.RemarksLabel.Size = New System.Drawing.Size(54, 14)
        Me.RemarksLabel.TabIndex = 538
        Me.RemarksLabel.Text = "Keterangan"
        '
        'RemarksTextBox
        '
        Me.RemarksTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemarksTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksTextBox.Location = New System.Drawing.Point(68, 275)
        Me.RemarksTextBox.MaxLength = 200
        Me.RemarksTextBox.Multiline = True
        Me.RemarksTextBox.Name = "RemarksTextBox"
        Me.RemarksTextBox.Size = New System.Drawing.Size(137, 121)
        Me.RemarksTextBox.TabIndex = 14
        Me.RemarksTextBox.Tag = ""
        '
        'VehicleTypeComboBox
        '
        Me.VehicleTypeComboBox.Enabled = False
        Me.VehicleTypeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VehicleTypeComboBox.FormattingEnabled = True
        Me.VehicleTypeComboBox.Items.AddRange(New Object() {"Strada", "Tronton", "Colt Diesel Bak", "Colt Diesel Freeze", "Pick Up", "L300 Bak"})
        Me.VehicleTypeComboBox.Location = New System.Drawing.Point(111, 211)
        Me.VehicleTypeComboBox.Name = "VehicleTypeComboBox"
        Me.VehicleTypeComboBox.Size = New System.Drawing.Size(100, 21)
        Me.VehicleTypeComboBox.TabIndex = 1
        Me.VehicleTypeComboBox.Visible = False
        '
        'VehicleTypeLabel
        '
        Me.VehicleTypeLabel.AutoSize = True
        Me.VehicleTypeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.VehicleTypeLabel.Location = New System.Drawing.Point(55, 214)
        Me.VehicleTypeLabel.Name = "VehicleTypeLabel"
        Me.VehicleTypeLabel.Size = New System.Drawing.Size(41, 14)
        Me.VehicleTypeLabel.TabIndex = 375
        Me.VehicleTypeLabel.Text = "Tipe"
        Me.VehicleTypeLabel.Visible = False
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.UnitLabel.Location = New System.Drawing.Point(217, 218)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(52, 14)
        Me.UnitLabel.TabIndex = 376
        Me.UnitLabel.Text = "Satuan"
        Me.UnitLabel.Visible = False
        '
        'UnitComboBox
        '
        Me.UnitComboBox.Enabled = False
        Me.UnitComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitComboBox.FormattingEnabled = True
        Me.UnitComboBox.Items.AddRange(New Object() {"KG", "KOLI", "UNIT", "M3", "TON"})
        Me.UnitComboBox.Location = New System.Drawing.Point(273, 214)
        Me.UnitComboBox.Name = "UnitComboBox"
        Me.UnitComboBox.Size = New System.Drawing.Size(100, 21)
        Me.UnitComboBox.TabIndex = 2
        Me.UnitComboBox.Visible = False
        '
        'InsuranceNoteLabel
        '
        Me.InsuranceNoteLabel.AutoSize = True
        Me.InsuranceNoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsuranceNoteLabel.Location = New System.Drawing.Point(240, 527)
        Me.InsuranceNoteLabel.Name = "InsuranceNoteLabel"
        Me.InsuranceNoteLabel.Size = New System.Drawing.Size(99, 13)
        Me.InsuranceNoteLabel.TabIndex = 491
        Me.InsuranceNoteLabel.Text = "Asuransi diganti KA"
        Me.InsuranceNoteLabel.Visible = False
        '
        'DetailGroupBox
        '
        Me.DetailGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGroupBox.Controls.Add(Me.PremiumLabel)
        Me.DetailGroupBox.Controls.Add(Me._searchLabel)
        Me.DetailGroupBox.Controls.Add(Me.AmountHintLabel)
        Me.DetailGroupBox.Controls.Add(Me.OperatorLabel)
        Me.DetailGroupBox.Controls.Add(Me._detailCodeInput)
        Me.DetailGroupBox.Controls.Add(Me.Rate4TextBox)
        Me.DetailGroupBox.Controls.Add(Me.AllowanceLabel)
        Me.DetailGroupBox.Controls.Add(Me.Amount4TextBox)
        Me.DetailGroupBox.Controls.Add(Me.LengthTextBox)
        Me.DetailGroupBox.Controls.Add(Me.FuelLabel)
        Me.DetailGroupBox.Controls.Add(Me.Amount3TextBox)
        Me.DetailGroupBox.Controls.Add(Me.ReceivedTextBox)
        Me.DetailGroupBox.Controls.Add(Me.Amount1TextBox)
        Me.DetailGroupBox.Controls.Add(Me.OtherLabel)
        Me.DetailGroupBox.Controls.Add(Me.ReceivedLabel)
        Me.DetailGroupBox.Controls.Add(Me.SpanTextBox)
        Me.DetailGroupBox.Controls.Add(Me.GaugeTextBox)
        Me.DetailGroupBox.Controls.Add(Me.AdministrationLabel)
        Me.DetailGroupBox.Controls.Add(Me.AdminFeeTextBox)
        Me.DetailGroupBox.Controls.Add(Me._detailNoteLabelTwo)
        Me.DetailGroupBox.Controls.Add(Me.OffsetTextBox)
        Me.DetailGroupBox.Controls.Add(Me._filterInput)
        Me.DetailGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DetailGroupBox.Location = New System.Drawing.Point(681, 277)
        Me.DetailGroupBox.Name = "DetailGroupBox"
        Me.DetailGroupBox.Size = New System.Drawing.Size(459, 146)
        Me.DetailGroupBox.TabIndex = 14
        Me.DetailGroupBox.TabStop = False
        Me.DetailGroupBox.Text = "DET"
        '
        'PremiumLabel
        '
        Me.PremiumLabel.AutoSize = True
        Me.PremiumLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.PremiumLabel.Location = New System.Drawing.Point(2, 44)
        Me.PremiumLabel.Name = "PremiumLabel"
        Me.PremiumLabel.Size = New System.Drawing.Size(49, 14)
        Me.PremiumLabel.TabIndex = 722
        Me.PremiumLabel.Text = "Premi"
        '
        '_searchLabel
        '
        Me._searchLabel.AutoSize = True
        Me._searchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me._searchLabel.Location = New System.Drawing.Point(3, 20)
        Me._searchLabel.Name = "_searchLabel"
        Me._searchLabel.Size = New System.Drawing.Size(57, 14)
        Me._searchLabel.TabIndex = 721
        Me._searchLabel.Text = "Karcis/Tol"
        '
        'AmountHintLabel
        '
        Me.AmountHintLabel.AutoSize = True
        Me.AmountHintLabel.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.AmountHintLabel.Location = New System.Drawing.Point(94, 19)
        Me.AmountHintLabel.Name = "AmountHintLabel"
        Me.AmountHintLabel.Size = New System.Drawing.Size(81, 13)
        Me.AmountHintLabel.TabIndex = 720
        Me.AmountHintLabel.Text = "= Rp. 0ZZ.xx3.vvv,.xx"
        Me.AmountHintLabel.Visible = False
        '
        'OperatorLabel
        '
        Me.OperatorLabel.AutoSize = True
        Me.OperatorLabel.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.OperatorLabel.Location = New System.Drawing.Point(115, 50)
        Me.OperatorLabel.Name = "OperatorLabel"
        Me.OperatorLabel.Size = New System.Drawing.Size(36, 13)
        Me.OperatorLabel.TabIndex = 719
        Me.OperatorLabel.Text = "Oper."
        Me.OperatorLabel.Visible = False
        '
        '_detailCodeInput
        '
        Me._detailCodeInput.BackColor = System.Drawing.Color.LemonChiffon
        Me._detailCodeInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailCodeInput.Location = New System.Drawing.Point(68, 42)
        Me._detailCodeInput.MaxLength = 500
        Me._detailCodeInput.Multiline = True
        Me._detailCodeInput.Name = "_detailCodeInput"
        Me._detailCodeInput.ReadOnly = True
        Me._detailCodeInput.Size = New System.Drawing.Size(182, 47)
        Me._detailCodeInput.TabIndex = 1
        Me._detailCodeInput.TabStop = False
        Me._detailCodeInput.Tag = ""
        '
        'Rate4TextBox
        '
        Me.Rate4TextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Rate4TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate4TextBox.Location = New System.Drawing.Point(332, 88)
        Me.Rate4TextBox.MaxLength = 5
        Me.Rate4TextBox.Name = "Rate4TextBox"
        Me.Rate4TextBox.ReadOnly = True
        Me.Rate4TextBox.Size = New System.Drawing.Size(40, 21)
        Me.Rate4TextBox.TabIndex = 9
        Me.Rate4TextBox.TabStop = False
        Me.Rate4TextBox.Tag = ""
        Me.Rate4TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AllowanceLabel
        '
        Me.AllowanceLabel.AutoSize = True
        Me.AllowanceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.AllowanceLabel.Location = New System.Drawing.Point(260, 91)
        Me.AllowanceLabel.Name = "AllowanceLabel"
        Me.AllowanceLabel.Size = New System.Drawing.Size(65, 14)
        Me.AllowanceLabel.TabIndex = 718
        Me.AllowanceLabel.Text = "Uang Jalan"
        '
        'Amount4TextBox
        '
        Me.Amount4TextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Amount4TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount4TextBox.Location = New System.Drawing.Point(376, 88)
        Me.Amount4TextBox.MaxLength = 12
        Me.Amount4TextBox.Name = "Amount4TextBox"
        Me.Amount4TextBox.ReadOnly = True
        Me.Amount4TextBox.Size = New System.Drawing.Size(75, 21)
        Me.Amount4TextBox.TabIndex = 10
        Me.Amount4TextBox.TabStop = False
        Me.Amount4TextBox.Tag = ""
        Me.Amount4TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LengthTextBox
        '
        Me.LengthTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.LengthTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LengthTextBox.Location = New System.Drawing.Point(332, 63)
        Me.LengthTextBox.MaxLength = 5
        Me.LengthTextBox.Name = "LengthTextBox"
        Me.LengthTextBox.ReadOnly = True
        Me.LengthTextBox.Size = New System.Drawing.Size(40, 21)
        Me.LengthTextBox.TabIndex = 7
        Me.LengthTextBox.TabStop = False
        Me.LengthTextBox.Tag = ""
        Me.LengthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FuelLabel
        '
        Me.FuelLabel.AutoSize = True
        Me.FuelLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FuelLabel.Location = New System.Drawing.Point(260, 66)
        Me.FuelLabel.Name = "FuelLabel"
        Me.FuelLabel.Size = New System.Drawing.Size(41, 14)
        Me.FuelLabel.TabIndex = 717
        Me.FuelLabel.Text = "BBM"
        '
        'Amount3TextBox
        '
        Me.Amount3TextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Amount3TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount3TextBox.Location = New System.Drawing.Point(376, 63)
        Me.Amount3TextBox.MaxLength = 12
        Me.Amount3TextBox.Name = "Amount3TextBox"
        Me.Amount3TextBox.ReadOnly = True
        Me.Amount3TextBox.Size = New System.Drawing.Size(75, 21)
        Me.Amount3TextBox.TabIndex = 8
        Me.Amount3TextBox.TabStop = False
        Me.Amount3TextBox.Tag = ""
        Me.Amount3TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReceivedTextBox
        '
        Me.ReceivedTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceivedTextBox.Location = New System.Drawing.Point(376, 113)
        Me.ReceivedTextBox.MaxLength = 12
        Me.ReceivedTextBox.Name = "ReceivedTextBox"
        Me.ReceivedTextBox.Size = New System.Drawing.Size(75, 21)
        Me.ReceivedTextBox.TabIndex = 11
        Me.ReceivedTextBox.Tag = ""
        Me.ReceivedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1TextBox
        '
        Me.Amount1TextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Amount1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount1TextBox.Location = New System.Drawing.Point(376, 13)
        Me.Amount1TextBox.MaxLength = 12
        Me.Amount1TextBox.Name = "Amount1TextBox"
        Me.Amount1TextBox.ReadOnly = True
        Me.Amount1TextBox.Size = New System.Drawing.Size(75, 21)
        Me.Amount1TextBox.TabIndex = 4
        Me.Amount1TextBox.TabStop = False
        Me.Amount1TextBox.Tag = ""
        Me.Amount1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OtherLabel
        '
        Me.OtherLabel.AutoSize = True
        Me.OtherLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.OtherLabel.Location = New System.Drawing.Point(260, 16)
        Me.OtherLabel.Name = "OtherLabel"
        Me.OtherLabel.Size = New System.Drawing.Size(52, 14)
        Me.OtherLabel.TabIndex = 714
        Me.OtherLabel.Text = "LainLain"
        '
        'ReceivedLabel
        '
        Me.ReceivedLabel.AutoSize = True
        Me.ReceivedLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ReceivedLabel.Location = New System.Drawing.Point(260, 116)
        Me.ReceivedLabel.Name = "ReceivedLabel"
        Me.ReceivedLabel.Size = New System.Drawing.Size(53, 14)
        Me.ReceivedLabel.TabIndex = 716
        Me.ReceivedLabel.Text = "Diterima"
        '
        'SpanTextBox
        '
        Me.SpanTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpanTextBox.Location = New System.Drawing.Point(332, 13)
        Me.SpanTextBox.MaxLength = 5
        Me.SpanTextBox.Name = "SpanTextBox"
        Me.SpanTextBox.Size = New System.Drawing.Size(40, 21)
        Me.SpanTextBox.TabIndex = 3
        Me.SpanTextBox.Tag = ""
        Me.SpanTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GaugeTextBox
        '
        Me.GaugeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.GaugeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GaugeTextBox.Location = New System.Drawing.Point(332, 38)
        Me.GaugeTextBox.MaxLength = 5
        Me.GaugeTextBox.Name = "GaugeTextBox"
        Me.GaugeTextBox.ReadOnly = True
        Me.GaugeTextBox.Size = New System.Drawing.Size(40, 21)
        Me.GaugeTextBox.TabIndex = 5
        Me.GaugeTextBox.TabStop = False
        Me.GaugeTextBox.Tag = ""
        Me.GaugeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AdministrationLabel
        '
        Me.AdministrationLabel.AutoSize = True
        Me.AdministrationLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.AdministrationLabel.Location = New System.Drawing.Point(260, 43)
        Me.AdministrationLabel.Name = "AdministrationLabel"
        Me.AdministrationLabel.Size = New System.Drawing.Size(56, 14)
        Me.AdministrationLabel.TabIndex = 715
        Me.AdministrationLabel.Text = "Administr"
        '
        'AdminFeeTextBox
        '
        Me.AdminFeeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminFeeTextBox.Location = New System.Drawing.Point(181, 93)
        Me.AdminFeeTextBox.MaxLength = 12
        Me.AdminFeeTextBox.Name = "AdminFeeTextBox"
        Me.AdminFeeTextBox.Size = New System.Drawing.Size(70, 21)
        Me.AdminFeeTextBox.TabIndex = 2
        Me.AdminFeeTextBox.Tag = ""
        Me.AdminFeeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_detailNoteLabelTwo
        '
        Me._detailNoteLabelTwo.AutoSize = True
        Me._detailNoteLabelTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me._detailNoteLabelTwo.Location = New System.Drawing.Point(65, 96)
        Me._detailNoteLabelTwo.Name = "_detailNoteLabelTwo"
        Me._detailNoteLabelTwo.Size = New System.Drawing.Size(60, 14)
        Me._detailNoteLabelTwo.TabIndex = 713
        Me._detailNoteLabelTwo.Text = "A D M I N"
        '
        'OffsetTextBox
        '
        Me.OffsetTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.OffsetTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffsetTextBox.Location = New System.Drawing.Point(376, 38)
        Me.OffsetTextBox.MaxLength = 12
        Me.OffsetTextBox.Name = "OffsetTextBox"
        Me.OffsetTextBox.ReadOnly = True
        Me.OffsetTextBox.Size = New System.Drawing.Size(75, 21)
        Me.OffsetTextBox.TabIndex = 6
        Me.OffsetTextBox.TabStop = False
        Me.OffsetTextBox.Tag = ""
        Me.OffsetTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_filterInput
        '
        Me._filterInput.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._filterInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterInput.Location = New System.Drawing.Point(68, 17)
        Me._filterInput.MaxLength = 100
        Me._filterInput.Name = "_filterInput"
        Me._filterInput.ReadOnly = True
        Me._filterInput.Size = New System.Drawing.Size(182, 21)
        Me._filterInput.TabIndex = 0
        Me._filterInput.Tag = ""
        '
        'GrandLabel
        '
        Me.GrandLabel.AutoSize = True
        Me.GrandLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrandLabel.Location = New System.Drawing.Point(2, 99)
        Me.GrandLabel.Name = "GrandLabel"
        Me.GrandLabel.Size = New System.Drawing.Size(68, 14)
        Me.GrandLabel.TabIndex = 687
        Me.GrandLabel.Text = "G R A N D"
        '
        'BaseAmountTextBox
        '
        Me.BaseAmountTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BaseAmountTextBox.Location = New System.Drawing.Point(79, 96)
        Me.BaseAmountTextBox.MaxLength = 12
        Me.BaseAmountTextBox.Name = "BaseAmountTextBox"
        Me.BaseAmountTextBox.Size = New System.Drawing.Size(65, 21)
        Me.BaseAmountTextBox.TabIndex = 0
        Me.BaseAmountTextBox.Tag = ""
        Me.BaseAmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Factor1TextBox
        '
        Me.Factor1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Factor1TextBox.Location = New System.Drawing.Point(233, 71)
        Me.Factor1TextBox.MaxLength = 12
        Me.Factor1TextBox.Name = "Factor1TextBox"
        Me.Factor1TextBox.Size = New System.Drawing.Size(65, 21)
        Me.Factor1TextBox.TabIndex = 5
        Me.Factor1TextBox.Tag = ""
        Me.Factor1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DiscountBox
        '
        Me.DiscountBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountBox.Location = New System.Drawing.Point(233, 46)
        Me.DiscountBox.MaxLength = 12
        Me.DiscountBox.Name = "DiscountBox"
        Me.DiscountBox.Size = New System.Drawing.Size(65, 21)
        Me.DiscountBox.TabIndex = 4
        Me.DiscountBox.Tag = ""
        Me.DiscountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Limit2TextBox
        '
        Me.Limit2TextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Limit2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Limit2TextBox.Location = New System.Drawing.Point(194, 46)
        Me.Limit2TextBox.MaxLength = 5
        Me.Limit2TextBox.Name = "Limit2TextBox"
        Me.Limit2TextBox.ReadOnly = True
        Me.Limit2TextBox.Size = New System.Drawing.Size(35, 21)
        Me.Limit2TextBox.TabIndex = 3
        Me.Limit2TextBox.Tag = ""
        Me.Limit2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Price1TextBox
        '
        Me.Price1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Price1TextBox.Location = New System.Drawing.Point(233, 20)
        Me.Price1TextBox.MaxLength = 12
        Me.Price1TextBox.Name = "Price1TextBox"
        Me.Price1TextBox.Size = New System.Drawing.Size(65, 21)
        Me.Price1TextBox.TabIndex = 2
        Me.Price1TextBox.Tag = ""
        Me.Price1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Rate1TextBox
        '
        Me.Rate1TextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Rate1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate1TextBox.Location = New System.Drawing.Point(194, 20)
        Me.Rate1TextBox.MaxLength = 5
        Me.Rate1TextBox.Name = "Rate1TextBox"
        Me.Rate1TextBox.ReadOnly = True
        Me.Rate1TextBox.Size = New System.Drawing.Size(35, 21)
        Me.Rate1TextBox.TabIndex = 1
        Me.Rate1TextBox.Tag = ""
        Me.Rate1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MarginTextBox
        '
        Me.MarginTextBox.BackColor = System.Drawing.Color.PaleGreen
        Me.MarginTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginTextBox.Location = New System.Drawing.Point(369, 20)
        Me.MarginTextBox.MaxLength = 12
        Me.MarginTextBox.Name = "MarginTextBox"
        Me.MarginTextBox.ReadOnly = True
        Me.MarginTextBox.Size = New System.Drawing.Size(85, 21)
        Me.MarginTextBox.TabIndex = 6
        Me.MarginTextBox.Tag = ""
        Me.MarginTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RecipientLabel
        '
        Me.RecipientLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RecipientLabel.AutoSize = True
        Me.RecipientLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecipientLabel.Location = New System.Drawing.Point(640, 586)
        Me.RecipientLabel.Name = "RecipientLabel"
        Me.RecipientLabel.Size = New System.Drawing.Size(54, 13)
        Me.RecipientLabel.TabIndex = 558
        Me.RecipientLabel.Text = "Penerima"
        '
        '_footerLabel
        '
        Me._footerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._footerLabel.AutoSize = True
        Me._footerLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._footerLabel.Location = New System.Drawing.Point(518, 586)
        Me._footerLabel.Name = "_footerLabel"
        Me._footerLabel.Size = New System.Drawing.Size(20, 13)
        Me._footerLabel.TabIndex = 554
        Me._footerLabel.Text = "Tgl"
        '
        '_fromDatePicker
        '
        Me._fromDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._fromDatePicker.CustomFormat = "dd MMMM yyyy"
        Me._fromDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._fromDatePicker.Location = New System.Drawing.Point(544, 582)
        Me._fromDatePicker.Name = "_fromDatePicker"
        Me._fromDatePicker.Size = New System.Drawing.Size(90, 21)
        Me._fromDatePicker.TabIndex = 21
        '
        '_toDatePicker
        '
        Me._toDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._toDatePicker.CustomFormat = "dd MMMM yyyy"
        Me._toDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._toDatePicker.Location = New System.Drawing.Point(422, 582)
        Me._toDatePicker.Name = "_toDatePicker"
        Me._toDatePicker.Size = New System.Drawing.Size(90, 21)
        Me._toDatePicker.TabIndex = 20
        '
        '_periodCombo
        '
        Me._periodCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._periodCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodCombo.FormattingEnabled = True
        Me._periodCombo.Items.AddRange(New Object() {"SEMUA", "PROSES", "TERKIRIM", "DITERIMA", "BATAL"})
        Me._periodCombo.Location = New System.Drawing.Point(696, 582)
        Me._periodCombo.Name = "_periodCombo"
        Me._periodCombo.Size = New System.Drawing.Size(108, 21)
        Me._periodCombo.TabIndex = 22
        Me._periodCombo.Tag = "Status"
        '
        'CostGroupBox
        '
        Me.CostGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CostGroupBox.Controls.Add(Me.DiscountBox)
        Me.CostGroupBox.Controls.Add(Me.BranchTitleLabel)
        Me.CostGroupBox.Controls.Add(Me.Rate1TextBox)
        Me.CostGroupBox.Controls.Add(Me.TotalTextBox)
        Me.CostGroupBox.Controls.Add(Me.Price1TextBox)
        Me.CostGroupBox.Controls.Add(Me.Limit2TextBox)
        Me.CostGroupBox.Controls.Add(Me.MarginTextBox)
        Me.CostGroupBox.Controls.Add(Me.KindLabel)
        Me.CostGroupBox.Controls.Add(Me.OrderNumberLabel)
        Me.CostGroupBox.Controls.Add(Me.NoteLabel)
        Me.CostGroupBox.Controls.Add(Me.TotalLabel)
        Me.CostGroupBox.Controls.Add(Me.Factor1TextBox)
        Me.CostGroupBox.Controls.Add(Me.NetTextBox)
        Me.CostGroupBox.Controls.Add(Me.NetLabel)
        Me.CostGroupBox.Controls.Add(Me.Fee1TextBox)
        Me.CostGroupBox.Controls.Add(Me.FeeLabel)
        Me.CostGroupBox.Controls.Add(Me.CommissionTextBox)
        Me.CostGroupBox.Controls.Add(Me.CommissionLabel)
        Me.CostGroupBox.Controls.Add(Me.Deduction2TextBox)
        Me.CostGroupBox.Controls.Add(Me.Deduction2Label)
        Me.CostGroupBox.Controls.Add(Me.Deduction1TextBox)
        Me.CostGroupBox.Controls.Add(Me.Deduction1Label)
        Me.CostGroupBox.Controls.Add(Me.Adjust1TextBox)
        Me.CostGroupBox.Controls.Add(Me._auditLabel)
        Me.CostGroupBox.Controls.Add(Me.Cost1TextBox)
        Me.CostGroupBox.Controls.Add(Me.Cost1Label)
        Me.CostGroupBox.Controls.Add(Me._auditDateLabel)
        Me.CostGroupBox.Controls.Add(Me.BasePriceTextBox)
        Me.CostGroupBox.Controls.Add(Me.GrandLabel)
        Me.CostGroupBox.Controls.Add(Me.BaseAmountTextBox)
        Me.CostGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.CostGroupBox.Location = New System.Drawing.Point(214, 276)
        Me.CostGroupBox.Name = "CostGroupBox"
        Me.CostGroupBox.Size = New System.Drawing.Size(461, 147)
        Me.CostGroupBox.TabIndex = 13
        Me.CostGroupBox.TabStop = False
        Me.CostGroupBox.Text = "Rincian Biaya"
        '
        'BranchTitleLabel
        '
        Me.BranchTitleLabel.AutoSize = True
        Me.BranchTitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BranchTitleLabel.Location = New System.Drawing.Point(316, 23)
        Me.BranchTitleLabel.Name = "BranchTitleLabel"
        Me.BranchTitleLabel.Size = New System.Drawing.Size(47, 14)
        Me.BranchTitleLabel.TabIndex = 538
        Me.BranchTitleLabel.Text = "Cabang"
        '
        'TotalTextBox
        '
        Me.TotalTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.TotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TotalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTextBox.Location = New System.Drawing.Point(369, 121)
        Me.TotalTextBox.MaxLength = 10
        Me.TotalTextBox.Name = "TotalTextBox"
        Me.TotalTextBox.ReadOnly = True
        Me.TotalTextBox.Size = New System.Drawing.Size(85, 21)
        Me.TotalTextBox.TabIndex = 782
        Me.TotalTextBox.TabStop = False
        Me.TotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KindLabel
        '
        Me.KindLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindLabel.Location = New System.Drawing.Point(156, 23)
        Me.KindLabel.Name = "KindLabel"
        Me.KindLabel.Size = New System.Drawing.Size(35, 14)
        Me.KindLabel.TabIndex = 535
        Me.KindLabel.Text = "Jenis"
        '
        'OrderNumberLabel
        '
        Me.OrderNumberLabel.AutoSize = True
        Me.OrderNumberLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrderNumberLabel.Location = New System.Drawing.Point(172, 74)
        Me.OrderNumberLabel.Name = "OrderNumberLabel"
        Me.OrderNumberLabel.Size = New System.Drawing.Size(56, 14)
        Me.OrderNumberLabel.TabIndex = 537
        Me.OrderNumberLabel.Text = "No SO"
        '
        'NoteLabel
        '
        Me.NoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(156, 49)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(35, 14)
        Me.NoteLabel.TabIndex = 536
        Me.NoteLabel.Text = "Kode"
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalLabel.Location = New System.Drawing.Point(334, 125)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(30, 13)
        Me.TotalLabel.TabIndex = 783
        Me.TotalLabel.Text = "Total"
        '
        'NetTextBox
        '
        Me.NetTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.NetTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NetTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetTextBox.Location = New System.Drawing.Point(369, 96)
        Me.NetTextBox.MaxLength = 10
        Me.NetTextBox.Name = "NetTextBox"
        Me.NetTextBox.ReadOnly = True
        Me.NetTextBox.Size = New System.Drawing.Size(85, 21)
        Me.NetTextBox.TabIndex = 781
        Me.NetTextBox.TabStop = False
        Me.NetTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NetLabel
        '
        Me.NetLabel.AutoSize = True
        Me.NetLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetLabel.ForeColor = System.Drawing.Color.Black
        Me.NetLabel.Location = New System.Drawing.Point(333, 100)
        Me.NetLabel.Name = "NetLabel"
        Me.NetLabel.Size = New System.Drawing.Size(31, 13)
        Me.NetLabel.TabIndex = 784
        Me.NetLabel.Text = "Net"
        '
        'Fee1TextBox
        '
        Me.Fee1TextBox.BackColor = System.Drawing.Color.LightGreen
        Me.Fee1TextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Fee1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fee1TextBox.Location = New System.Drawing.Point(369, 71)
        Me.Fee1TextBox.MaxLength = 10
        Me.Fee1TextBox.Name = "Fee1TextBox"
        Me.Fee1TextBox.ReadOnly = True
        Me.Fee1TextBox.Size = New System.Drawing.Size(85, 21)
        Me.Fee1TextBox.TabIndex = 779
        Me.Fee1TextBox.TabStop = False
        Me.Fee1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FeeLabel
        '
        Me.FeeLabel.AutoSize = True
        Me.FeeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FeeLabel.ForeColor = System.Drawing.Color.Black
        Me.FeeLabel.Location = New System.Drawing.Point(308, 75)
        Me.FeeLabel.Name = "FeeLabel"
        Me.FeeLabel.Size = New System.Drawing.Size(56, 13)
        Me.FeeLabel.TabIndex = 785
        Me.FeeLabel.Text = "Fee"
        '
        'CommissionTextBox
        '
        Me.CommissionTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.CommissionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CommissionTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommissionTextBox.Location = New System.Drawing.Point(369, 46)
        Me.CommissionTextBox.MaxLength = 10
        Me.CommissionTextBox.Name = "CommissionTextBox"
        Me.CommissionTextBox.ReadOnly = True
        Me.CommissionTextBox.Size = New System.Drawing.Size(85, 21)
        Me.CommissionTextBox.TabIndex = 780
        Me.CommissionTextBox.TabStop = False
        Me.CommissionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CommissionLabel
        '
        Me.CommissionLabel.AutoSize = True
        Me.CommissionLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommissionLabel.ForeColor = System.Drawing.Color.Black
        Me.CommissionLabel.Location = New System.Drawing.Point(308, 50)
        Me.CommissionLabel.Name = "CommissionLabel"
        Me.CommissionLabel.Size = New System.Drawing.Size(56, 13)
        Me.CommissionLabel.TabIndex = 786
        Me.CommissionLabel.Text = "Komisi"
        '
        'Deduction2TextBox
        '
        Me.Deduction2TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Deduction2TextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Deduction2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Deduction2TextBox.Location = New System.Drawing.Point(233, 121)
        Me.Deduction2TextBox.MaxLength = 10
        Me.Deduction2TextBox.Name = "Deduction2TextBox"
        Me.Deduction2TextBox.Size = New System.Drawing.Size(65, 21)
        Me.Deduction2TextBox.TabIndex = 776
        Me.Deduction2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Deduction2Label
        '
        Me.Deduction2Label.AutoSize = True
        Me.Deduction2Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deduction2Label.ForeColor = System.Drawing.Color.Black
        Me.Deduction2Label.Location = New System.Drawing.Point(158, 125)
        Me.Deduction2Label.Name = "Deduction2Label"
        Me.Deduction2Label.Size = New System.Drawing.Size(69, 13)
        Me.Deduction2Label.TabIndex = 778
        Me.Deduction2Label.Text = "Potongan 2"
        '
        'Deduction1TextBox
        '
        Me.Deduction1TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Deduction1TextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Deduction1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Deduction1TextBox.Location = New System.Drawing.Point(233, 96)
        Me.Deduction1TextBox.MaxLength = 10
        Me.Deduction1TextBox.Name = "Deduction1TextBox"
        Me.Deduction1TextBox.Size = New System.Drawing.Size(65, 21)
        Me.Deduction1TextBox.TabIndex = 775
        Me.Deduction1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Deduction1Label
        '
        Me.Deduction1Label.AutoSize = True
        Me.Deduction1Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deduction1Label.ForeColor = System.Drawing.Color.Black
        Me.Deduction1Label.Location = New System.Drawing.Point(158, 100)
        Me.Deduction1Label.Name = "Deduction1Label"
        Me.Deduction1Label.Size = New System.Drawing.Size(69, 13)
        Me.Deduction1Label.TabIndex = 777
        Me.Deduction1Label.Text = "Potongan 1"
        '
        'Adjust1TextBox
        '
        Me.Adjust1TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Adjust1TextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Adjust1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Adjust1TextBox.Location = New System.Drawing.Point(79, 71)
        Me.Adjust1TextBox.MaxLength = 10
        Me.Adjust1TextBox.Name = "Adjust1TextBox"
        Me.Adjust1TextBox.Size = New System.Drawing.Size(65, 21)
        Me.Adjust1TextBox.TabIndex = 771
        Me.Adjust1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_auditLabel
        '
        Me._auditLabel.AutoSize = True
        Me._auditLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me._auditLabel.ForeColor = System.Drawing.Color.Black
        Me._auditLabel.Location = New System.Drawing.Point(2, 74)
        Me._auditLabel.Name = "_auditLabel"
        Me._auditLabel.Size = New System.Drawing.Size(70, 14)
        Me._auditLabel.TabIndex = 774
        Me._auditLabel.Text = "Biaya 2"
        '
        'Cost1TextBox
        '
        Me.Cost1TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Cost1TextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Cost1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Cost1TextBox.Location = New System.Drawing.Point(79, 46)
        Me.Cost1TextBox.MaxLength = 10
        Me.Cost1TextBox.Name = "Cost1TextBox"
        Me.Cost1TextBox.Size = New System.Drawing.Size(65, 21)
        Me.Cost1TextBox.TabIndex = 770
        Me.Cost1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cost1Label
        '
        Me.Cost1Label.AutoSize = True
        Me.Cost1Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Cost1Label.ForeColor = System.Drawing.Color.Black
        Me.Cost1Label.Location = New System.Drawing.Point(2, 49)
        Me.Cost1Label.Name = "Cost1Label"
        Me.Cost1Label.Size = New System.Drawing.Size(70, 14)
        Me.Cost1Label.TabIndex = 773
        Me.Cost1Label.Text = "Biaya 1"
        '
        '_auditDateLabel
        '
        Me._auditDateLabel.AutoSize = True
        Me._auditDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._auditDateLabel.Location = New System.Drawing.Point(2, 23)
        Me._auditDateLabel.Name = "_auditDateLabel"
        Me._auditDateLabel.Size = New System.Drawing.Size(73, 14)
        Me._auditDateLabel.TabIndex = 772
        Me._auditDateLabel.Text = "Harga Dasar"
        '
        'BasePriceTextBox
        '
        Me.BasePriceTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BasePriceTextBox.Location = New System.Drawing.Point(79, 20)
        Me.BasePriceTextBox.MaxLength = 12
        Me.BasePriceTextBox.Name = "BasePriceTextBox"
        Me.BasePriceTextBox.Size = New System.Drawing.Size(65, 21)
        Me.BasePriceTextBox.TabIndex = 769
        Me.BasePriceTextBox.Tag = ""
        Me.BasePriceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._copyMenuItem, Me._gridMenuDelete})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(223, 48)
        '
        '_copyMenuItem
        '
        Me._copyMenuItem.Name = "_copyMenuItem"
        Me._copyMenuItem.Size = New System.Drawing.Size(222, 22)
        Me._copyMenuItem.Text = "Export ke Excel"
        '
        '_gridMenuDelete
        '
        Me._gridMenuDelete.Name = "_gridMenuDelete"
        Me._gridMenuDelete.Size = New System.Drawing.Size(222, 22)
        Me._gridMenuDelete.Text = "Refresh"
        '
        'ItemGrid
        '
        Me.ItemGrid.AllowUserToAddRows = False
        Me.ItemGrid.AllowUserToDeleteRows = False
        Me.ItemGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.ItemGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ItemGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ItemGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ItemGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlipNumberColumn, Me.CodeColumn, Me.DestinationColumn, Me.BranchColumn, Me.CourierColumn, Me.ItemNameColumn, Me.ItemColumn, Me.ExtraColumn, Me.QuantityColumn, Me.PackageColumn, Me.StatusColumn, Me.VolumeColumn, Me.ChargeColumn, Me.GrossWeightColumn, Me._noteColumn, Me._referenceColumn, Me.PackingColumn, Me.CostPerKgColumn, Me._unitColumn, Me._weightColumn, Me._remarkColumn, Me._imageColumn, Me._contactColumn, Me._emailColumn, Me._phoneColumn, Me._mobileColumn, Me._faxColumn, Me.DiscountPercentColumn, Me._cityColumn, Me._addressColumn, Me._countryColumn, Me._zipColumn, Me._stateColumn, Me._levelColumn, Me._rankColumn, Me._scoreColumn, Me.CourierNameColumn, Me.OrderNumberColumn, Me.SubtotalColumn})
        Me.ItemGrid.ContextMenuStrip = Me.ItemGridMenu
        Me.ItemGrid.Enabled = False
        Me.ItemGrid.Location = New System.Drawing.Point(9, 155)
        Me.ItemGrid.MultiSelect = False
        Me.ItemGrid.Name = "ItemGrid"
        Me.ItemGrid.RowHeadersWidth = 21
        Me.ItemGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ItemGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ItemGrid.Size = New System.Drawing.Size(1123, 114)
        Me.ItemGrid.TabIndex = 13
        '
        'SlipNumberColumn
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SlipNumberColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.SlipNumberColumn.HeaderText = "No SJ"
        Me.SlipNumberColumn.MaxInputLength = 5
        Me.SlipNumberColumn.Name = "No SJ"
        Me.SlipNumberColumn.ReadOnly = True
        Me.SlipNumberColumn.Visible = False
        Me.SlipNumberColumn.Width = 60
        '
        'CodeColumn
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodeColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.CodeColumn.HeaderText = "Kode"
        Me.CodeColumn.MaxInputLength = 50
        Me.CodeColumn.Name = "CodeColumn"
        Me.CodeColumn.Visible = False
        Me.CodeColumn.Width = 80
        '
        'DestinationColumn
        '
        Me.DestinationColumn.HeaderText = "Tujuan"
        Me.DestinationColumn.Name = "DestinationColumn"
        Me.DestinationColumn.Visible = False
        '
        'BranchColumn
        '
        Me.BranchColumn.HeaderText = "Cabang"
        Me.BranchColumn.Name = "BranchColumn"
        Me.BranchColumn.Visible = False
        '
        'CourierColumn
        '
        Me.CourierColumn.HeaderText = "Kurir"
        Me.CourierColumn.Name = "CourierColumn"
        Me.CourierColumn.Visible = False
        '
        'ItemNameColumn
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ItemNameColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.ItemNameColumn.HeaderText = "Nama Barang"
        Me.ItemNameColumn.Name = "ItemNameColumn"
        Me.ItemNameColumn.ReadOnly = True
        Me.ItemNameColumn.Visible = False
        Me.ItemNameColumn.Width = 80
        '
        'ItemColumn
        '
        Me.ItemColumn.HeaderText = "Barang"
        Me.ItemColumn.Name = "ItemColumn"
        Me.ItemColumn.ReadOnly = True
        Me.ItemColumn.Width = 200
        '
        'ExtraColumn
        '
        Me.ExtraColumn.HeaderText = "E"
        Me.ExtraColumn.Name = "ExtraColumn"
        Me.ExtraColumn.ReadOnly = True
        '
        'QuantityColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.QuantityColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.QuantityColumn.HeaderText = "Jumlah"
        Me.QuantityColumn.MaxInputLength = 10
        Me.QuantityColumn.Name = "QuantityColumn"
        Me.QuantityColumn.Width = 60
        '
        'PackageColumn
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PackageColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.PackageColumn.HeaderText = "Koli"
        Me.PackageColumn.MaxInputLength = 10
        Me.PackageColumn.Name = "Koli"
        Me.PackageColumn.ReadOnly = True
        Me.PackageColumn.Visible = False
        Me.PackageColumn.Width = 60
        '
        'StatusColumn
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.StatusColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.StatusColumn.HeaderText = "Sts Kirim"
        Me.StatusColumn.Name = "StatusColumn"
        Me.StatusColumn.ReadOnly = True
        Me.StatusColumn.Width = 50
        '
        'VolumeColumn
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VolumeColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.VolumeColumn.HeaderText = "Volume"
        Me.VolumeColumn.MaxInputLength = 10
        Me.VolumeColumn.Name = "VolumeColumn"
        Me.VolumeColumn.Visible = False
        '
        'ChargeColumn
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ChargeColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.ChargeColumn.HeaderText = "Charge"
        Me.ChargeColumn.Name = "Charge"
        Me.ChargeColumn.Visible = False
        Me.ChargeColumn.Width = 50
        '
        'GrossWeightColumn
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GrossWeightColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.GrossWeightColumn.HeaderText = "Berat"
        Me.GrossWeightColumn.MaxInputLength = 10
        Me.GrossWeightColumn.Name = "GrossWeightColumn"
        Me.GrossWeightColumn.Width = 60
        '
        '_noteColumn
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._noteColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me._noteColumn.HeaderText = "Tarif Normal"
        Me._noteColumn.MaxInputLength = 10
        Me._noteColumn.Name = "_noteColumn"
        Me._noteColumn.Visible = False
        Me._noteColumn.Width = 60
        '
        '_referenceColumn
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._referenceColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me._referenceColumn.HeaderText = "Tarif Paket"
        Me._referenceColumn.Name = "_referenceColumn"
        Me._referenceColumn.ReadOnly = True
        Me._referenceColumn.Width = 70
        '
        'PackingColumn
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PackingColumn.DefaultCellStyle = DataGridViewCellStyle15
        Me.PackingColumn.HeaderText = "Packing Kayu"
        Me.PackingColumn.Name = "PackingColumn"
        Me.PackingColumn.Width = 50
        '
        'CostPerKgColumn
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CostPerKgColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.CostPerKgColumn.HeaderText = "Biaya/ Kg"
        Me.CostPerKgColumn.Name = "CostPerKgColumn"
        Me.CostPerKgColumn.Width = 70
        '
        '_unitColumn
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._unitColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me._unitColumn.HeaderText = "Harga"
        Me._unitColumn.Name = "_unitColumn"
        Me._unitColumn.Width = 70
        '
        '_weightColumn
        '
        Me._weightColumn.HeaderText = "Ket"
        Me._weightColumn.Name = "_weightColumn"
        Me._weightColumn.Visible = False
        '
        '_remarkColumn
        '
        Me._remarkColumn.HeaderText = "Alamat Pengirim"
        Me._remarkColumn.Name = "_remarkColumn"
        Me._remarkColumn.Visible = False
        '
        '_imageColumn
        '
        Me._imageColumn.HeaderText = "Gambar"
        Me._imageColumn.Name = "Gambar"
        Me._imageColumn.Visible = False
        '
        '_contactColumn
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._contactColumn.DefaultCellStyle = DataGridViewCellStyle18
        Me._contactColumn.HeaderText = "Asuransi"
        Me._contactColumn.MaxInputLength = 10
        Me._contactColumn.Name = "_contactColumn"
        Me._contactColumn.Visible = False
        Me._contactColumn.Width = 60
        '
        '_emailColumn
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._emailColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me._emailColumn.HeaderText = "PPn %"
        Me._emailColumn.Name = "_emailColumn"
        Me._emailColumn.ReadOnly = True
        Me._emailColumn.Width = 50
        '
        '_phoneColumn
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._phoneColumn.DefaultCellStyle = DataGridViewCellStyle20
        Me._phoneColumn.HeaderText = "Nilai PPn"
        Me._phoneColumn.Name = "_phoneColumn"
        Me._phoneColumn.ReadOnly = True
        Me._phoneColumn.Width = 70
        '
        '_mobileColumn
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._mobileColumn.DefaultCellStyle = DataGridViewCellStyle21
        Me._mobileColumn.HeaderText = "PPh %"
        Me._mobileColumn.Name = "_mobileColumn"
        Me._mobileColumn.ReadOnly = True
        Me._mobileColumn.Visible = False
        '
        '_faxColumn
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._faxColumn.DefaultCellStyle = DataGridViewCellStyle22
        Me._faxColumn.HeaderText = "Nilai PPh"
        Me._faxColumn.Name = "_faxColumn"
        Me._faxColumn.ReadOnly = True
        Me._faxColumn.Visible = False
        '
        'DiscountPercentColumn
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DiscountPercentColumn.DefaultCellStyle = DataGridViewCellStyle23
        Me.DiscountPercentColumn.HeaderText = "Disc %"
        Me.DiscountPercentColumn.Name = "DiscountPercentColumn"
        Me.DiscountPercentColumn.ReadOnly = True
        Me.DiscountPercentColumn.Width = 50
        '
        '_cityColumn
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._cityColumn.DefaultCellStyle = DataGridViewCellStyle24
        Me._cityColumn.HeaderText = "Nilai Disc"
        Me._cityColumn.Name = "_cityColumn"
        Me._cityColumn.ReadOnly = True
        Me._cityColumn.Width = 70
        '
        '_addressColumn
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._addressColumn.DefaultCellStyle = DataGridViewCellStyle25
        Me._addressColumn.HeaderText = "Komisi %"
        Me._addressColumn.Name = "_addressColumn"
        Me._addressColumn.ReadOnly = True
        Me._addressColumn.Width = 50
        '
        '_countryColumn
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._countryColumn.DefaultCellStyle = DataGridViewCellStyle26
        Me._countryColumn.HeaderText = "Nilai Komisi"
        Me._countryColumn.Name = "_countryColumn"
        Me._countryColumn.ReadOnly = True
        Me._countryColumn.Width = 70
        '
        '_zipColumn
        '
        Me._zipColumn.HeaderText = "KodeCust"
        Me._zipColumn.Name = "_zipColumn"
        Me._zipColumn.ReadOnly = True
        Me._zipColumn.Visible = False
        '
        '_stateColumn
        '
        Me._stateColumn.HeaderText = "No. Ref Invoice"
        Me._stateColumn.Name = "_stateColumn"
        Me._stateColumn.ReadOnly = True
        '
        '_levelColumn
        '
        Me._levelColumn.HeaderText = "Biaya Admin"
        Me._levelColumn.Name = "_levelColumn"
        Me._levelColumn.ReadOnly = True
        Me._levelColumn.Visible = False
        '
        '_rankColumn
        '
        Me._rankColumn.HeaderText = "TJK"
        Me._rankColumn.Name = "_rankColumn"
        Me._rankColumn.ReadOnly = True
        Me._rankColumn.Visible = False
        '
        '_scoreColumn
        '
        Me._scoreColumn.HeaderText = "NmCrgA"
        Me._scoreColumn.Name = "_scoreColumn"
        Me._scoreColumn.ReadOnly = True
        Me._scoreColumn.Visible = False
        '
        'CourierNameColumn
        '
        Me.CourierNameColumn.HeaderText = "Nm Kurir"
        Me.CourierNameColumn.Name = "CourierNameColumn"
        Me.CourierNameColumn.ReadOnly = True
        Me.CourierNameColumn.Visible = False
        '
        'OrderNumberColumn
        '
        Me.OrderNumberColumn.HeaderText = "No. SP"
        Me.OrderNumberColumn.Name = "OrderNumberColumn"
        Me.OrderNumberColumn.ReadOnly = True
        '
        'SubtotalColumn
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SubtotalColumn.DefaultCellStyle = DataGridViewCellStyle27
        Me.SubtotalColumn.HeaderText = "SubTotal"
        Me.SubtotalColumn.Name = "SubtotalColumn"
        '
        'ItemGridMenu
        '
        Me.ItemGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewInventoryMenuItem})
        Me.ItemGridMenu.Name = "ItemGridMenu"
        Me.ItemGridMenu.Size = New System.Drawing.Size(176, 26)
        '
        'ViewInventoryMenuItem
        '
        Me.ViewInventoryMenuItem.Name = "ViewInventoryMenuItem"
        Me.ViewInventoryMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ViewInventoryMenuItem.Text = "Lihat Data Inventory"
        '
        '_reportButton
        '
        Me._reportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._reportButton.BackColor = System.Drawing.SystemColors.Control
        Me._reportButton.Enabled = False
        Me._reportButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportButton.Image = CType(ImageResources.new_2, System.Drawing.Image)
        Me._reportButton.Location = New System.Drawing.Point(967, 578)
        Me._reportButton.Name = "_reportButton"
        Me._reportButton.Size = New System.Drawing.Size(88, 29)
        Me._reportButton.TabIndex = 23
        Me._reportButton.Text = "Save (F5)"
        Me._reportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._reportButton.UseVisualStyleBackColor = False
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Image = CType(resources.GetObject("BtnBaru.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(1061, 576)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(79, 33)
        Me.ExitButton.TabIndex = 24
        Me.ExitButton.Text = "Batal"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cancelButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Image = CType(ImageResources.new_4, System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(352, 577)
        Me._cancelButton.Name = "_cancelButton"
        Me._cancelButton.Size = New System.Drawing.Size(67, 31)
        Me._cancelButton.TabIndex = 19
        Me._cancelButton.Text = "Edt Ket1"
        Me._cancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cancelButton.UseVisualStyleBackColor = True
        '
        '_newButton
        '
        Me._newButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._newButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._newButton.Image = CType(ImageResources.new_13, System.Drawing.Image)
        Me._newButton.Location = New System.Drawing.Point(273, 577)
        Me._newButton.Name = "_newButton"
        Me._newButton.Size = New System.Drawing.Size(75, 31)
        Me._newButton.TabIndex = 18
        Me._newButton.Text = "Cari (F3)"
        Me._newButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._newButton.UseVisualStyleBackColor = True
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Image = CType(ImageResources.new_9, System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(194, 577)
        Me._addButton.Name = "_addButton"
        Me._addButton.Size = New System.Drawing.Size(75, 31)
        Me._addButton.TabIndex = 17
        Me._addButton.Text = "Hapus(F9)"
        Me._addButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._addButton.UseVisualStyleBackColor = True
        '
        '_cancelButton2
        '
        Me._cancelButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton2.Image = CType(ImageResources.new_10, System.Drawing.Image)
        Me._cancelButton2.Location = New System.Drawing.Point(126, 577)
        Me._cancelButton2.Name = "_cancelButton2"
        Me._cancelButton2.Size = New System.Drawing.Size(64, 31)
        Me._cancelButton2.TabIndex = 16
        Me._cancelButton2.Text = "Edit(F4)"
        Me._cancelButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cancelButton2.UseVisualStyleBackColor = True
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Image = CType(ImageResources.EditImage, System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(65, 577)
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(57, 31)
        Me.EditButton.TabIndex = 15
        Me.EditButton.Text = "Ubah"
        Me.EditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EditButton.UseVisualStyleBackColor = True
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Image = CType(ImageResources.new_12, System.Drawing.Image)
        Me._deleteButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._deleteButton.Location = New System.Drawing.Point(4, 577)
        Me._deleteButton.Name = "_deleteButton"
        Me._deleteButton.Size = New System.Drawing.Size(57, 31)
        Me._deleteButton.TabIndex = 0
        Me._deleteButton.Text = "Bantuan)"
        Me._deleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._deleteButton.UseVisualStyleBackColor = True
        '
        '_devGrid
        '
        Me._devGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._devGrid.ContextMenuStrip = Me.GridContextMenu
        Me._devGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._devGrid.Location = New System.Drawing.Point(4, 429)
        Me._devGrid.LookAndFeel.SkinName = "Office 2013"
        Me._devGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._devGrid.MainView = Me.MainGridView
        Me._devGrid.Name = "_devGrid"
        Me._devGrid.Size = New System.Drawing.Size(1136, 142)
        Me._devGrid.TabIndex = 25
        Me._devGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MainGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.MainGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MainGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.MainGridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MainGridView.Appearance.Row.Options.UseFont = True
        Me.MainGridView.GridControl = Me._devGrid
        Me.MainGridView.GroupPanelText = "Grup"
        Me.MainGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsBehavior.Editable = False
        Me.MainGridView.OptionsCustomization.AllowGroup = False
        Me.MainGridView.OptionsMenu.EnableFooterMenu = False
        Me.MainGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.MainGridView.OptionsView.ShowAutoFilterRow = True
        Me.MainGridView.OptionsView.ShowFooter = True
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        '_footnoteLabel
        '
        Me._footnoteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._footnoteLabel.AutoSize = True
        Me._footnoteLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me._footnoteLabel.ForeColor = System.Drawing.Color.Black
        Me._footnoteLabel.Location = New System.Drawing.Point(822, 586)
        Me._footnoteLabel.Name = "_footnoteLabel"
        Me._footnoteLabel.Size = New System.Drawing.Size(34, 13)
        Me._footnoteLabel.TabIndex = 756
        Me._footnoteLabel.Text = "Cari"
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SearchTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTextBox.Location = New System.Drawing.Point(862, 582)
        Me.SearchTextBox.MaxLength = 100
        Me.SearchTextBox.Name = "SearchTextBox"
        Me.SearchTextBox.Size = New System.Drawing.Size(100, 21)
        Me.SearchTextBox.TabIndex = 755
        '
        'DateHintLabel
        '
        Me.DateHintLabel.AutoSize = True
        Me.DateHintLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateHintLabel.ForeColor = System.Drawing.Color.Black
        Me.DateHintLabel.Location = New System.Drawing.Point(615, 222)
        Me.DateHintLabel.Name = "DateHintLabel"
        Me.DateHintLabel.Size = New System.Drawing.Size(29, 13)
        Me.DateHintLabel.TabIndex = 757
        Me.DateHintLabel.Text = "Tgl."
        Me.DateHintLabel.Visible = False
        '
        'CourierNameLabel2
        '
        Me.CourierNameLabel2.AutoSize = True
        Me.CourierNameLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CourierNameLabel2.ForeColor = System.Drawing.Color.Black
        Me.CourierNameLabel2.Location = New System.Drawing.Point(62, 131)
        Me.CourierNameLabel2.Name = "CourierNameLabel2"
        Me.CourierNameLabel2.Size = New System.Drawing.Size(50, 13)
        Me.CourierNameLabel2.TabIndex = 758
        Me.CourierNameLabel2.Text = "Nm Kurir"
        Me.CourierNameLabel2.Visible = False
        '
        'RecordEntryForm6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 613)
        Me.Controls.Add(Me.CourierNameLabel2)
        Me.Controls.Add(Me.DateHintLabel)
        Me.Controls.Add(Me._footnoteLabel)
        Me.Controls.Add(Me.SearchTextBox)
        Me.Controls.Add(Me.VehicleTypeComboBox)
        Me.Controls.Add(Me.CourierNameLabel)
        Me.Controls.Add(Me.VehicleTypeLabel)
        Me.Controls.Add(Me.InsuranceNoteLabel)
        Me.Controls.Add(Me.ExtraChargeTextBox)
        Me.Controls.Add(Me._devGrid)
        Me.Controls.Add(Me.RemarksLabel)
        Me.Controls.Add(Me.ExtraChargeLabel)
        Me.Controls.Add(Me._reportButton)
        Me.Controls.Add(Me.RemarksTextBox)
        Me.Controls.Add(Me.CustomerNameLabel)
        Me.Controls.Add(Me.UnitLabel)
        Me.Controls.Add(Me.UnitComboBox)
        Me.Controls.Add(Me.CustomerNameTextBox)
        Me.Controls.Add(Me.ItemGrid)
        Me.Controls.Add(Me.CostGroupBox)
        Me.Controls.Add(Me._periodCombo)
        Me.Controls.Add(Me._fromDatePicker)
        Me.Controls.Add(Me._toDatePicker)
        Me.Controls.Add(Me.RecipientLabel)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me._footerLabel)
        Me.Controls.Add(Me.HiddenNoteLabel)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._newButton)
        Me.Controls.Add(Me.HiddenDateLabel)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._cancelButton2)
        Me.Controls.Add(Me.CardTextBox)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me.CardLabel)
        Me.Controls.Add(Me.DetailGroupBox)
        Me.Controls.Add(Me.HeaderGroupBox)
        Me.Controls.Add(Me.CashTextBox)
        Me.Controls.Add(Me._limitLabel)
        Me.Controls.Add(Me._offsetLabel)
        Me.Controls.Add(Me._reportPathLabel)
        Me.Controls.Add(Me.RateTextBox)
        Me.Controls.Add(Me._costBox)
        Me.Controls.Add(Me.AreaTextBox)
        Me.Controls.Add(Me._stepLabel)
        Me.Controls.Add(Me.AddRowButton)
        Me.Controls.Add(Me._reportNameLabel)
        Me.Controls.Add(Me.WeightTextBox)
        Me.Controls.Add(Me.ReferenceTextBox)
        Me.Controls.Add(Me.NppLabel)
        Me.Controls.Add(Me.WeightLabel)
        Me.Controls.Add(Me.PackageLabel)
        Me.Controls.Add(Me.FindLabel)
        Me.Controls.Add(Me.DocumentLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ReturnComboBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RecordEntryForm6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transaksi Estimasi"
        Me.HeaderGroupBox.ResumeLayout(False)
        Me.HeaderGroupBox.PerformLayout()
        Me.DetailGroupBox.ResumeLayout(False)
        Me.DetailGroupBox.PerformLayout()
        Me.CostGroupBox.ResumeLayout(False)
        Me.CostGroupBox.PerformLayout()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.ItemGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ItemGridMenu.ResumeLayout(False)
        CType(Me._devGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.Load, AddressOf Me.OnFormLoad
        AddHandler Me.RemarksTextBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.RemarksTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.RemarksTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.CodeTextBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.CodeTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.CodeTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.TermDaysTextBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.TermDaysTextBox.TextChanged, AddressOf Me.UpdateDueDate
        AddHandler Me.TermDaysTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.TermDaysTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.StartDatePicker.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.EntryDatePicker.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.NumberTextBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.NumberTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.NumberTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DueDatePicker.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.DueDatePicker.Validating, AddressOf Me.ValidateDateRange
        AddHandler Me._barcodeBox.KeyDown, AddressOf Me.HandleQuantityKeyDown
        AddHandler Me._barcodeBox.DoubleClick, AddressOf Me.HandleBarcodeEnter
        AddHandler Me._barcodeBox.Validating, AddressOf Me.HandleFormValidating
        AddHandler Me.AddressTextBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.DriverCodeTextBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.VehicleTypeComboBox.Enter, AddressOf Me.HandleGridShown
        AddHandler Me.VehicleTypeComboBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.UnitComboBox.Enter, AddressOf Me.HandleGridShown
        AddHandler Me.UnitComboBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.UnitComboBox.Validating, AddressOf Me.ValidateComboSelections
        AddHandler Me.BranchComboBox.Enter, AddressOf Me.HandleGridShown
        AddHandler Me.BranchComboBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.BranchComboBox.SelectedIndexChanged, AddressOf Me.HandleTypeChanged
        AddHandler Me.ItemComboBox.Enter, AddressOf Me.HandleGridShown
        AddHandler Me.ItemComboBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.ItemComboBox.SelectedIndexChanged, AddressOf Me.LoadItemDetails
        AddHandler Me._detailCodeInput.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.Rate4TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.Amount4TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.LengthTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.Amount3TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.ReceivedTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.ReceivedTextBox.Validating, AddressOf Me.HandleSubtotalValidating
        AddHandler Me.ReceivedTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.ReceivedTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.Amount1TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.SpanTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.SpanTextBox.Validating, AddressOf Me.RecalculateLineAmounts
        AddHandler Me.SpanTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.SpanTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.GaugeTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.AdminFeeTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.AdminFeeTextBox.Validating, AddressOf Me.RecalculateLineAmounts
        AddHandler Me.AdminFeeTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.AdminFeeTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.OffsetTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me._filterInput.KeyDown, AddressOf Me.HandleLineKeyDown
        AddHandler Me._filterInput.Enter, AddressOf Me.HandleFilterEnter
        AddHandler Me.BaseAmountTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.BaseAmountTextBox.Validating, AddressOf Me.HandleTotalsValidating
        AddHandler Me.BaseAmountTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.BaseAmountTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.Factor1TextBox.Validating, AddressOf Me.RecalculateGrandTotal
        AddHandler Me.Factor1TextBox.KeyPress, AddressOf Me.HandleKeyPress
        AddHandler Me.Factor1TextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.Factor1TextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DiscountBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.DiscountBox.Validating, AddressOf Me.RecalculateGrandTotal
        AddHandler Me.DiscountBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DiscountBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.Limit2TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.Limit2TextBox.Validating, AddressOf Me.HandleTaxValidating
        AddHandler Me.Price1TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.Price1TextBox.Validating, AddressOf Me.RecalculateGrandTotal
        AddHandler Me.Price1TextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.Price1TextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.Rate1TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.Rate1TextBox.Validating, AddressOf Me.HandleDiscountValidating
        AddHandler Me.MarginTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.ExitButton.Click, AddressOf Me.OnRefreshClick
        AddHandler Me._cancelButton.Click, AddressOf Me.OnCloseClick
        AddHandler Me._newButton.Click, AddressOf Me.OnCancelClick
        AddHandler Me._addButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me._cancelButton2.Click, AddressOf Me.OnSaveClick
        AddHandler Me.EditButton.Click, AddressOf Me.OnEditClick
        AddHandler Me._deleteButton.Click, AddressOf Me.OnNewClick
        AddHandler Me._fromDatePicker.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me._toDatePicker.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me._periodCombo.Enter, AddressOf Me.HandleGridShown
        AddHandler Me._periodCombo.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.ItemGrid.CellBeginEdit, AddressOf Me.HandleGridRowSelected
        AddHandler Me.ItemGrid.CellEndEdit, AddressOf Me.HandleGridCellClick
        AddHandler Me.ItemGrid.KeyDown, AddressOf Me.HandleGridKeyDown2
        AddHandler Me.ItemGrid.CellDoubleClick, AddressOf Me.HandleGridCellEnter
        AddHandler Me.ReturnComboBox.Enter, AddressOf Me.HandleGridShown
        AddHandler Me.ReturnComboBox.KeyPress, AddressOf Me.HandleEnterSubmit
        AddHandler Me.ReferenceTextBox.KeyPress, AddressOf Me.HandleCodeKeyPress
        AddHandler Me.ReferenceTextBox.KeyDown, AddressOf Me.HandleCodeKeyDown
        AddHandler Me.ReferenceTextBox.Enter, AddressOf Me.HandleCustomerEnter
        AddHandler Me.AddRowButton.Click, AddressOf Me.OnAddRowClick
        AddHandler Me.RateTextBox.KeyPress, AddressOf Me.HandleRateKeyPress
        AddHandler Me._costBox.KeyPress, AddressOf Me.HandleRateKeyPress
        AddHandler Me._costBox.Validating, AddressOf Me.HandleExitCheck
        AddHandler Me._costBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me._costBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.WeightTextBox.KeyPress, AddressOf Me.HandleRateKeyPress
        AddHandler Me.WeightTextBox.Validating, AddressOf Me.RecalculateCommission
        AddHandler Me.WeightTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.WeightTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me._copyMenuItem.Click, AddressOf Me.ExportToExcel
        AddHandler Me.AreaTextBox.KeyPress, AddressOf Me.HandleRateKeyPress
        AddHandler Me.AreaTextBox.Validating, AddressOf Me.RecalculateNetCommission
        AddHandler Me.AreaTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.AreaTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.CashTextBox.KeyPress, AddressOf Me.HandleRateKeyPress
        AddHandler Me.CashTextBox.Validating, AddressOf Me.UpdateNetCommission
        AddHandler Me.CashTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.CashTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me._reportButton.Click, AddressOf Me.HandleSaveClick2
        AddHandler Me.MainGridView.Click, AddressOf Me.HandleGridSelectionEnabled
        AddHandler Me.MainGridView.DoubleClick, AddressOf Me.HandleSaveClick
        AddHandler Me.MainGridView.KeyUp, AddressOf Me.HandleGridKeyDown
        AddHandler Me.MainGridView.KeyDown, AddressOf Me.HandleRowKeyDown
        AddHandler Me.CustomerNameTextBox.Enter, AddressOf Me.HandleCustomerEnter
        AddHandler Me.CustomerNameTextBox.DoubleClick, AddressOf Me.HandleReferenceEnter
        AddHandler Me.CustomerNameTextBox.KeyDown, AddressOf Me.HandleReferenceKeyDown
        AddHandler Me.CustomerNameTextBox.KeyPress, AddressOf Me.HandleReferenceKeyPress
        AddHandler Me.ExtraChargeTextBox.KeyPress, AddressOf Me.HandleRateKeyPress
        AddHandler Me.ViewInventoryMenuItem.Click, AddressOf Me.HandleViewActivated
        AddHandler Me._gridMenuDelete.Click, AddressOf Me.HandleRefreshClick
        AddHandler Me.Adjust1TextBox.Validating, AddressOf Me.HandleTotalsValidating
        AddHandler Me.Adjust1TextBox.KeyPress, AddressOf Me.HandleKeyPress
        AddHandler Me.Adjust1TextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.Adjust1TextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.Cost1TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.Cost1TextBox.Validating, AddressOf Me.HandleTotalsValidating
        AddHandler Me.Cost1TextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.Cost1TextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.BasePriceTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.BasePriceTextBox.Validating, AddressOf Me.HandleTotalsValidating
        AddHandler Me.BasePriceTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.BasePriceTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.Deduction2TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.Deduction2TextBox.Validating, AddressOf Me.RecalculateGrandTotal
        AddHandler Me.Deduction2TextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.Deduction2TextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.Deduction1TextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.Deduction1TextBox.Validating, AddressOf Me.RecalculateGrandTotal
        AddHandler Me.Deduction1TextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.Deduction1TextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.SearchTextBox.Validating, AddressOf Me.HandleFormClosing
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

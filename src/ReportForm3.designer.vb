Partial Class ReportForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.cms1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._idLabel = New System.Windows.Forms.Label()
        Me.txtRefNo = New System.Windows.Forms.Label()
        Me.txtManualNum = New System.Windows.Forms.TextBox()
        Me.lblto = New System.Windows.Forms.Label()
        Me.DTPFromDate = New System.Windows.Forms.DateTimePicker()
        Me.DTPToDate = New System.Windows.Forms.DateTimePicker()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.AddToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RvNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblfrom = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.cmbTransType = New System.Windows.Forms.DateTimePicker()
        Me.lblamount = New System.Windows.Forms.Label()
        Me.txtDebit = New System.Windows.Forms.TextBox()
        Me._typeComboBox = New System.Windows.Forms.ComboBox()
        Me.TypeCaptionLabel = New System.Windows.Forms.Label()
        Me.RefNoCaptionLabel = New System.Windows.Forms.Label()
        Me.DateCaptionLabel = New System.Windows.Forms.Label()
        Me.FirstEntryLabel = New System.Windows.Forms.Label()
        Me.FirstCodeTextBox = New System.Windows.Forms.TextBox()
        Me.FirstAmountTextBox = New System.Windows.Forms.TextBox()
        Me.SecondEntryLabel = New System.Windows.Forms.Label()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.SecondAmountTextBox = New System.Windows.Forms.TextBox()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.SummaryTextBox = New System.Windows.Forms.TextBox()
        Me.QuantityLabel = New System.Windows.Forms.Label()
        Me.EntryAmountTextBox = New System.Windows.Forms.TextBox()
        Me.UnitTextBox = New System.Windows.Forms.TextBox()
        Me.HiddenInfoLabel = New System.Windows.Forms.Label()
        Me.RateLabel = New System.Windows.Forms.Label()
        Me.AccountComboBox = New System.Windows.Forms.ComboBox()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.RateTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.cmbRefType = New System.Windows.Forms.Label()
        Me.DiscountLabel = New System.Windows.Forms.Label()
        Me.TaxLabel = New System.Windows.Forms.Label()
        Me.txtTran_No = New System.Windows.Forms.Label()
        Me.ContactLabel = New System.Windows.Forms.Label()
        Me.ContactTextBox = New System.Windows.Forms.TextBox()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me._countLabel = New System.Windows.Forms.Label()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.AddressTextBox = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TextBox()
        Me.txtChequeNo = New System.Windows.Forms.TextBox()
        Me.DtpChequeFrom = New System.Windows.Forms.TextBox()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.DetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.ActiveCheckBox = New System.Windows.Forms.CheckBox()
        Me.LotLabel = New System.Windows.Forms.Label()
        Me.TrackLabel = New System.Windows.Forms.Label()
        Me.StartTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.BatchLabel = New System.Windows.Forms.Label()
        Me.EndTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.SerialLabel = New System.Windows.Forms.Label()
        Me.VolumeLabel = New System.Windows.Forms.Label()
        Me.VolumeTextBox = New System.Windows.Forms.TextBox()
        Me.WidthTextBox = New System.Windows.Forms.TextBox()
        Me.cmbAmount = New System.Windows.Forms.Label()
        Me.DepthTextBox = New System.Windows.Forms.TextBox()
        Me.GradeTextBox = New System.Windows.Forms.TextBox()
        Me.DepthLabel = New System.Windows.Forms.Label()
        Me.GradeLabel = New System.Windows.Forms.Label()
        Me.SectionTextBox = New System.Windows.Forms.TextBox()
        Me.SectionLabel = New System.Windows.Forms.Label()
        Me.ShiftTextBox = New System.Windows.Forms.TextBox()
        Me.ShiftLabel = New System.Windows.Forms.Label()
        Me.LevelTextBox = New System.Windows.Forms.TextBox()
        Me.WeightTextBox = New System.Windows.Forms.TextBox()
        Me.LevelLabel = New System.Windows.Forms.Label()
        Me.WeightLabel = New System.Windows.Forms.Label()
        Me.FilterGroupBox = New System.Windows.Forms.GroupBox()
        Me.FilterCaptionLabel = New System.Windows.Forms.Label()
        Me.FilterTextBox = New System.Windows.Forms.TextBox()
        Me.ReportCaptionLabel = New System.Windows.Forms.Label()
        Me.ZoneCaptionLabel = New System.Windows.Forms.Label()
        Me.HiddenNoteLabel = New System.Windows.Forms.Label()
        Me.ReportLabel = New System.Windows.Forms.Label()
        Me.ReportTextBox = New System.Windows.Forms.TextBox()
        Me.NumberTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCurrency = New System.Windows.Forms.TextBox()
        Me.ThirdRowCodeTextBox = New System.Windows.Forms.TextBox()
        Me.ThirdRowLabel = New System.Windows.Forms.Label()
        Me.ReasonTextBox = New System.Windows.Forms.TextBox()
        Me.ReviewTextBox = New System.Windows.Forms.TextBox()
        Me.CommentTextBox = New System.Windows.Forms.TextBox()
        Me.FirstRowLabel = New System.Windows.Forms.Label()
        Me.ReviewLabel = New System.Windows.Forms.Label()
        Me.ApproverTextBox = New System.Windows.Forms.TextBox()
        Me.RequesterTextBox = New System.Windows.Forms.TextBox()
        Me.ApproverLabel = New System.Windows.Forms.Label()
        Me.DepartmentTextBox = New System.Windows.Forms.TextBox()
        Me.DepartmentLabel = New System.Windows.Forms.Label()
        Me.LocationTextBox = New System.Windows.Forms.TextBox()
        Me.ZoneTextBox = New System.Windows.Forms.TextBox()
        Me.ExtraAmountTextBox = New System.Windows.Forms.TextBox()
        Me.ExtraAmountLabel = New System.Windows.Forms.Label()
        Me.HeightTextBox = New System.Windows.Forms.TextBox()
        Me.ProductLabel = New System.Windows.Forms.Label()
        Me.HeightLabel = New System.Windows.Forms.Label()
        Me.txtSupplier = New DevExpress.XtraEditors.LookUpEdit()
        Me.EntryGridControl = New DevExpress.XtraGrid.GridControl()
        Me.EntryGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LedgerLookUpEdit = New DevExpress.XtraEditors.LookUpEdit()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.txtamount = New System.Windows.Forms.Label()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me._filterComboBox = New System.Windows.Forms.ComboBox()
        Me.cmbAmountType = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblTransNo = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.lblTransType = New System.Windows.Forms.Button()
        Me.lblChequeNo = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.lblfromdate = New System.Windows.Forms.Button()
        Me.txtDifTran_No = New System.Windows.Forms.Button()
        Me.ListGridControl = New DevExpress.XtraGrid.GridControl()
        Me.ListGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms1.SuspendLayout()
        Me.CMS.SuspendLayout()
        Me.DetailsGroupBox.SuspendLayout()
        Me.FilterGroupBox.SuspendLayout()
        CType(Me.txtSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EntryGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EntryGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedgerLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cms1
        '
        Me.cms1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ProductMenuItem})
        Me.cms1.Name = "cms1"
        Me.cms1.Size = New System.Drawing.Size(138, 70)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripMenuItem1.Text = "Delete"
        Me.ToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripMenuItem2.Text = "Edit"
        Me.ToolStripMenuItem2.Visible = False
        '
        'ProductMenuItem
        '
        Me.ProductMenuItem.Name = "AddToolStripMenuItem"
        Me.ProductMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.ProductMenuItem.Text = "Add"
        '
        '_idLabel
        '
        Me._idLabel.AutoSize = True
        Me._idLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._idLabel.ForeColor = System.Drawing.Color.Black
        Me._idLabel.Location = New System.Drawing.Point(481, 510)
        Me._idLabel.Name = "lblRefNo"
        Me._idLabel.Size = New System.Drawing.Size(50, 13)
        Me._idLabel.TabIndex = 75
        Me._idLabel.Text = "RefNo.:"
        Me._idLabel.Visible = False
        '
        'txtRefNo
        '
        Me.txtRefNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRefNo.AutoSize = True
        Me.txtRefNo.Font = New System.Drawing.Font("Ebrima", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefNo.ForeColor = System.Drawing.Color.Black
        Me.txtRefNo.Location = New System.Drawing.Point(757, 595)
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.Size = New System.Drawing.Size(53, 13)
        Me.txtRefNo.TabIndex = 129
        Me.txtRefNo.Text = "RefrenceNo"
        '
        'txtManualNum
        '
        Me.txtManualNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtManualNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManualNum.Location = New System.Drawing.Point(814, 591)
        Me.txtManualNum.MaxLength = 100
        Me.txtManualNum.Name = "txtManualNum"
        Me.txtManualNum.Size = New System.Drawing.Size(135, 21)
        Me.txtManualNum.TabIndex = 10
        '
        'lblto
        '
        Me.lblto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblto.AutoSize = True
        Me.lblto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblto.ForeColor = System.Drawing.Color.Black
        Me.lblto.Location = New System.Drawing.Point(413, 595)
        Me.lblto.Name = "lblto"
        Me.lblto.Size = New System.Drawing.Size(31, 13)
        Me.lblto.TabIndex = 99
        Me.lblto.Text = "Date:"
        '
        'DTPFromDate
        '
        Me.DTPFromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DTPFromDate.CustomFormat = "dd-MMM-yyyy"
        Me.DTPFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFromDate.Location = New System.Drawing.Point(545, 591)
        Me.DTPFromDate.Name = "DTPFromDate"
        Me.DTPFromDate.Size = New System.Drawing.Size(93, 21)
        Me.DTPFromDate.TabIndex = 8
        '
        'DTPToDate
        '
        Me.DTPToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DTPToDate.CustomFormat = "dd-MMM-yyyy"
        Me.DTPToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPToDate.Location = New System.Drawing.Point(448, 591)
        Me.DTPToDate.Name = "DTPToDate"
        Me.DTPToDate.Size = New System.Drawing.Size(93, 21)
        Me.DTPToDate.TabIndex = 7
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem1, Me.EditToolStripMenuItem, Me.DeleteMenuItem, Me.RvNoToolStripMenuItem, Me.PrintToolStripMenuItem, Me.SettingsMenuItem, Me.HelpMenuItem, Me.AboutMenuItem, Me.CancelToolStripMenuItem})
        Me.CMS.Name = "cms"
        Me.CMS.Size = New System.Drawing.Size(199, 224)
        '
        'AddToolStripMenuItem1
        '
        Me.AddToolStripMenuItem1.Name = "AddToolStripMenuItem1"
        Me.AddToolStripMenuItem1.Size = New System.Drawing.Size(198, 22)
        Me.AddToolStripMenuItem1.Text = "&Add"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = "ChequeToolStripMenuItem1"
        Me.DeleteMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.DeleteMenuItem.Text = "Cheque Print"
        Me.DeleteMenuItem.Visible = False
        '
        'RvNoToolStripMenuItem
        '
        Me.RvNoToolStripMenuItem.Name = "RvNoToolStripMenuItem"
        Me.RvNoToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.RvNoToolStripMenuItem.Text = "Voucher No."
        Me.RvNoToolStripMenuItem.Visible = False
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.PrintToolStripMenuItem.Text = "Report"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Name = "TrailBalanceToolStripMenuItem"
        Me.SettingsMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.SettingsMenuItem.Text = "Trail Balance"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = ""
        Me.HelpMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.HelpMenuItem.Text = ""
        Me.HelpMenuItem.Visible = False
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.CancelToolStripMenuItem.Text = "Cancel Item"
        '
        'lblfrom
        '
        Me.lblfrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfrom.AutoSize = True
        Me.lblfrom.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfrom.ForeColor = System.Drawing.Color.Black
        Me.lblfrom.Location = New System.Drawing.Point(643, 595)
        Me.lblfrom.Name = "lblfrom"
        Me.lblfrom.Size = New System.Drawing.Size(41, 13)
        Me.lblfrom.TabIndex = 131
        Me.lblfrom.Text = "Amount"
        '
        'NameTextBox
        '
        Me.NameTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(688, 591)
        Me.NameTextBox.MaxLength = 100
        Me.NameTextBox.Name = "txtTrans_Amount"
        Me.NameTextBox.Size = New System.Drawing.Size(65, 21)
        Me.NameTextBox.TabIndex = 9
        '
        'FromDatePicker
        '
        Me.FromDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me.FromDatePicker.Enabled = False
        Me.FromDatePicker.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(703, 46)
        Me.FromDatePicker.Name = "DTPTrans_date"
        Me.FromDatePicker.Size = New System.Drawing.Size(94, 21)
        Me.FromDatePicker.TabIndex = 7
        '
        'cmbTransType
        '
        Me.cmbTransType.CustomFormat = "dd-MMM-yyyy"
        Me.cmbTransType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTransType.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmbTransType.Location = New System.Drawing.Point(406, 19)
        Me.cmbTransType.Name = "cmbTransType"
        Me.cmbTransType.Size = New System.Drawing.Size(99, 21)
        Me.cmbTransType.TabIndex = 3
        '
        'lblamount
        '
        Me.lblamount.AutoSize = True
        Me.lblamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblamount.ForeColor = System.Drawing.Color.Black
        Me.lblamount.Location = New System.Drawing.Point(6, 48)
        Me.lblamount.Name = "lblamount"
        Me.lblamount.Size = New System.Drawing.Size(45, 13)
        Me.lblamount.TabIndex = 83
        Me.lblamount.Text = "Credit :"
        '
        'txtDebit
        '
        Me.txtDebit.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.txtDebit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebit.Location = New System.Drawing.Point(67, 69)
        Me.txtDebit.MaxLength = 5
        Me.txtDebit.Name = "txtDebit"
        Me.txtDebit.Size = New System.Drawing.Size(99, 21)
        Me.txtDebit.TabIndex = 1
        Me.txtDebit.TabStop = False
        Me.txtDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_typeComboBox
        '
        Me._typeComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeComboBox.FormattingEnabled = True
        Me._typeComboBox.Items.AddRange(New Object() {"PAID", "RECEIPT", "JOURNAL", "CONTRA"})
        Me._typeComboBox.Location = New System.Drawing.Point(67, 19)
        Me._typeComboBox.Name = "Label14"
        Me._typeComboBox.Size = New System.Drawing.Size(99, 21)
        Me._typeComboBox.TabIndex = 0
        '
        'TypeCaptionLabel
        '
        Me.TypeCaptionLabel.AutoSize = True
        Me.TypeCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.TypeCaptionLabel.Location = New System.Drawing.Point(6, 23)
        Me.TypeCaptionLabel.Name = ""
        Me.TypeCaptionLabel.Size = New System.Drawing.Size(55, 13)
        Me.TypeCaptionLabel.TabIndex = 135
        Me.TypeCaptionLabel.Text = ""
        '
        'RefNoCaptionLabel
        '
        Me.RefNoCaptionLabel.AutoSize = True
        Me.RefNoCaptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefNoCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.RefNoCaptionLabel.Location = New System.Drawing.Point(178, 50)
        Me.RefNoCaptionLabel.Name = ""
        Me.RefNoCaptionLabel.Size = New System.Drawing.Size(63, 13)
        Me.RefNoCaptionLabel.TabIndex = 139
        Me.RefNoCaptionLabel.Text = "RefrenceNo"
        '
        'DateCaptionLabel
        '
        Me.DateCaptionLabel.AutoSize = True
        Me.DateCaptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DateCaptionLabel.Location = New System.Drawing.Point(367, 23)
        Me.DateCaptionLabel.Name = ""
        Me.DateCaptionLabel.Size = New System.Drawing.Size(34, 13)
        Me.DateCaptionLabel.TabIndex = 140
        Me.DateCaptionLabel.Text = ""
        '
        'FirstEntryLabel
        '
        Me.FirstEntryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstEntryLabel.ForeColor = System.Drawing.Color.Black
        Me.FirstEntryLabel.Location = New System.Drawing.Point(320, 376)
        Me.FirstEntryLabel.Name = ""
        Me.FirstEntryLabel.Size = New System.Drawing.Size(47, 13)
        Me.FirstEntryLabel.TabIndex = 151
        Me.FirstEntryLabel.Text = ""
        Me.FirstEntryLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FirstCodeTextBox
        '
        Me.FirstCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FirstCodeTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstCodeTextBox.Location = New System.Drawing.Point(370, 372)
        Me.FirstCodeTextBox.MaxLength = 5
        Me.FirstCodeTextBox.Name = ""
        Me.FirstCodeTextBox.Size = New System.Drawing.Size(38, 21)
        Me.FirstCodeTextBox.TabIndex = 25
        Me.FirstCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FirstAmountTextBox
        '
        Me.FirstAmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FirstAmountTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstAmountTextBox.Location = New System.Drawing.Point(412, 372)
        Me.FirstAmountTextBox.MaxLength = 10
        Me.FirstAmountTextBox.Name = ""
        Me.FirstAmountTextBox.Size = New System.Drawing.Size(85, 21)
        Me.FirstAmountTextBox.TabIndex = 26
        Me.FirstAmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondEntryLabel
        '
        Me.SecondEntryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondEntryLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondEntryLabel.Location = New System.Drawing.Point(320, 400)
        Me.SecondEntryLabel.Name = ""
        Me.SecondEntryLabel.Size = New System.Drawing.Size(47, 13)
        Me.SecondEntryLabel.TabIndex = 154
        Me.SecondEntryLabel.Text = ""
        Me.SecondEntryLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NoteTextBox
        '
        Me.NoteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NoteTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(370, 396)
        Me.NoteTextBox.MaxLength = 5
        Me.NoteTextBox.Name = ""
        Me.NoteTextBox.Size = New System.Drawing.Size(38, 21)
        Me.NoteTextBox.TabIndex = 27
        Me.NoteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SecondAmountTextBox
        '
        Me.SecondAmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SecondAmountTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondAmountTextBox.Location = New System.Drawing.Point(412, 396)
        Me.SecondAmountTextBox.MaxLength = 10
        Me.SecondAmountTextBox.Name = ""
        Me.SecondAmountTextBox.Size = New System.Drawing.Size(85, 21)
        Me.SecondAmountTextBox.TabIndex = 28
        Me.SecondAmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SummaryLabel
        '
        Me.SummaryLabel.AutoSize = True
        Me.SummaryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryLabel.ForeColor = System.Drawing.Color.Black
        Me.SummaryLabel.Location = New System.Drawing.Point(519, 326)
        Me.SummaryLabel.Name = ""
        Me.SummaryLabel.Size = New System.Drawing.Size(51, 13)
        Me.SummaryLabel.TabIndex = 157
        Me.SummaryLabel.Text = ""
        '
        'SummaryTextBox
        '
        Me.SummaryTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.SummaryTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SummaryTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryTextBox.Location = New System.Drawing.Point(575, 322)
        Me.SummaryTextBox.MaxLength = 10
        Me.SummaryTextBox.Name = ""
        Me.SummaryTextBox.ReadOnly = True
        Me.SummaryTextBox.Size = New System.Drawing.Size(85, 21)
        Me.SummaryTextBox.TabIndex = 32
        Me.SummaryTextBox.TabStop = False
        Me.SummaryTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityLabel
        '
        Me.QuantityLabel.AutoSize = True
        Me.QuantityLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityLabel.ForeColor = System.Drawing.Color.Black
        Me.QuantityLabel.Location = New System.Drawing.Point(506, 277)
        Me.QuantityLabel.Name = ""
        Me.QuantityLabel.Size = New System.Drawing.Size(64, 13)
        Me.QuantityLabel.TabIndex = 159
        Me.QuantityLabel.Text = ""
        '
        'EntryAmountTextBox
        '
        Me.EntryAmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EntryAmountTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryAmountTextBox.Location = New System.Drawing.Point(575, 273)
        Me.EntryAmountTextBox.MaxLength = 10
        Me.EntryAmountTextBox.Name = ""
        Me.EntryAmountTextBox.Size = New System.Drawing.Size(85, 21)
        Me.EntryAmountTextBox.TabIndex = 30
        Me.EntryAmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitTextBox
        '
        Me.UnitTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.UnitTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UnitTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitTextBox.Location = New System.Drawing.Point(412, 347)
        Me.UnitTextBox.MaxLength = 10
        Me.UnitTextBox.Name = ""
        Me.UnitTextBox.ReadOnly = True
        Me.UnitTextBox.Size = New System.Drawing.Size(85, 21)
        Me.UnitTextBox.TabIndex = 24
        Me.UnitTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HiddenInfoLabel
        '
        Me.HiddenInfoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenInfoLabel.ForeColor = System.Drawing.Color.Blue
        Me.HiddenInfoLabel.Location = New System.Drawing.Point(447, 72)
        Me.HiddenInfoLabel.Name = ""
        Me.HiddenInfoLabel.Size = New System.Drawing.Size(58, 14)
        Me.HiddenInfoLabel.TabIndex = 232
        Me.HiddenInfoLabel.Text = ""
        Me.HiddenInfoLabel.Visible = False
        '
        'RateLabel
        '
        Me.RateLabel.AutoSize = True
        Me.RateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateLabel.ForeColor = System.Drawing.Color.Black
        Me.RateLabel.Location = New System.Drawing.Point(331, 351)
        Me.RateLabel.Name = ""
        Me.RateLabel.Size = New System.Drawing.Size(78, 13)
        Me.RateLabel.TabIndex = 237
        Me.RateLabel.Text = ""
        '
        'AccountComboBox
        '
        Me.AccountComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountComboBox.FormattingEnabled = True
        Me.AccountComboBox.Location = New System.Drawing.Point(597, 21)
        Me.AccountComboBox.Name = ""
        Me.AccountComboBox.Size = New System.Drawing.Size(200, 21)
        Me.AccountComboBox.TabIndex = 5
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(520, 50)
        Me.CategoryLabel.Name = "Label8"
        Me.CategoryLabel.Size = New System.Drawing.Size(75, 13)
        Me.CategoryLabel.TabIndex = 145
        Me.CategoryLabel.Text = "Account type :"
        '
        'RateTextBox
        '
        Me.RateTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RateTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateTextBox.Location = New System.Drawing.Point(597, 46)
        Me.RateTextBox.MaxLength = 5
        Me.RateTextBox.Name = "cmbAcType"
        Me.RateTextBox.Size = New System.Drawing.Size(40, 21)
        Me.RateTextBox.TabIndex = 6
        Me.RateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(520, 25)
        Me.DescriptionLabel.Name = "txtAcNumTitle"
        Me.DescriptionLabel.Size = New System.Drawing.Size(55, 13)
        Me.DescriptionLabel.TabIndex = 147
        Me.DescriptionLabel.Text = "Account :"
        '
        'cmbRefType
        '
        Me.cmbRefType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRefType.ForeColor = System.Drawing.Color.Blue
        Me.cmbRefType.Location = New System.Drawing.Point(393, 72)
        Me.cmbRefType.Name = "cmbRefType"
        Me.cmbRefType.Size = New System.Drawing.Size(58, 14)
        Me.cmbRefType.TabIndex = 242
        Me.cmbRefType.Text = "Account"
        Me.cmbRefType.Visible = False
        '
        'DiscountLabel
        '
        Me.DiscountLabel.AutoSize = True
        Me.DiscountLabel.Font = New System.Drawing.Font("Ebrima", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountLabel.ForeColor = System.Drawing.Color.Black
        Me.DiscountLabel.Location = New System.Drawing.Point(349, 50)
        Me.DiscountLabel.Name = "Label6"
        Me.DiscountLabel.Size = New System.Drawing.Size(32, 13)
        Me.DiscountLabel.TabIndex = 249
        Me.DiscountLabel.Text = "RefNo"
        Me.DiscountLabel.Visible = False
        '
        'TaxLabel
        '
        Me.TaxLabel.AutoSize = True
        Me.TaxLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxLabel.ForeColor = System.Drawing.Color.Black
        Me.TaxLabel.Location = New System.Drawing.Point(667, 50)
        Me.TaxLabel.Name = "Label1"
        Me.TaxLabel.Size = New System.Drawing.Size(30, 13)
        Me.TaxLabel.TabIndex = 722
        Me.TaxLabel.Text = "Date"
        '
        'txtTran_No
        '
        Me.txtTran_No.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTran_No.AutoSize = True
        Me.txtTran_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTran_No.ForeColor = System.Drawing.Color.Black
        Me.txtTran_No.Location = New System.Drawing.Point(818, 277)
        Me.txtTran_No.Name = "txtTran_No"
        Me.txtTran_No.Size = New System.Drawing.Size(89, 13)
        Me.txtTran_No.TabIndex = 723
        Me.txtTran_No.Text = "Transaction no."
        '
        'ContactLabel
        '
        Me.ContactLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContactLabel.AutoSize = True
        Me.ContactLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactLabel.ForeColor = System.Drawing.Color.Black
        Me.ContactLabel.Location = New System.Drawing.Point(954, 277)
        Me.ContactLabel.Name = "lblRefNum"
        Me.ContactLabel.Size = New System.Drawing.Size(111, 13)
        Me.ContactLabel.TabIndex = 724
        Me.ContactLabel.Text = "Manual Ref. number"
        '
        'ContactTextBox
        '
        Me.ContactTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactTextBox.Location = New System.Drawing.Point(68, 421)
        Me.ContactTextBox.MaxLength = 200
        Me.ContactTextBox.Name = "txtCurrency"
        Me.ContactTextBox.Size = New System.Drawing.Size(250, 21)
        Me.ContactTextBox.TabIndex = 20
        Me.ContactTextBox.Tag = ""
        '
        'PhoneLabel
        '
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PhoneLabel.Location = New System.Drawing.Point(6, 424)
        Me.PhoneLabel.Name = "lblCurr"
        Me.PhoneLabel.Size = New System.Drawing.Size(54, 14)
        Me.PhoneLabel.TabIndex = 726
        Me.PhoneLabel.Text = "Currency"
        '
        '_countLabel
        '
        Me._countLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._countLabel.AutoSize = True
        Me._countLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._countLabel.ForeColor = System.Drawing.Color.Black
        Me._countLabel.Location = New System.Drawing.Point(909, 277)
        Me._countLabel.Name = "txtBillAmount"
        Me._countLabel.Size = New System.Drawing.Size(15, 13)
        Me._countLabel.TabIndex = 727
        Me._countLabel.Text = ":"
        '
        'AddressLabel
        '
        Me.AddressLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressLabel.ForeColor = System.Drawing.Color.Black
        Me.AddressLabel.Location = New System.Drawing.Point(1064, 277)
        Me.AddressLabel.Name = "txtRemark"
        Me.AddressLabel.Size = New System.Drawing.Size(15, 13)
        Me.AddressLabel.TabIndex = 728
        Me.AddressLabel.Text = ":"
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Font = New System.Drawing.Font("Ebrima", 9.0!)
        Me.lblRemark.Location = New System.Drawing.Point(6, 275)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(58, 28)
        Me.lblRemark.TabIndex = 737
        Me.lblRemark.Text = "Additional remarks"
        '
        'CityTextBox
        '
        Me.CityTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityTextBox.Location = New System.Drawing.Point(68, 272)
        Me.CityTextBox.MaxLength = 200
        Me.CityTextBox.Name = "txtNarration"
        Me.CityTextBox.Size = New System.Drawing.Size(250, 21)
        Me.CityTextBox.TabIndex = 14
        Me.CityTextBox.Tag = ""
        '
        'AddressTextBox
        '
        Me.AddressTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressTextBox.Location = New System.Drawing.Point(68, 322)
        Me.AddressTextBox.MaxLength = 200
        Me.AddressTextBox.Name = "lblNarr"
        Me.AddressTextBox.Size = New System.Drawing.Size(250, 21)
        Me.AddressTextBox.TabIndex = 16
        Me.AddressTextBox.Tag = ""
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(68, 372)
        Me.TableLayoutPanel1.MaxLength = 200
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(250, 21)
        Me.TableLayoutPanel1.TabIndex = 18
        Me.TableLayoutPanel1.Tag = ""
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChequeNo.Location = New System.Drawing.Point(68, 297)
        Me.txtChequeNo.MaxLength = 200
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(250, 21)
        Me.txtChequeNo.TabIndex = 15
        Me.txtChequeNo.Tag = ""
        '
        'DtpChequeFrom
        '
        Me.DtpChequeFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpChequeFrom.Location = New System.Drawing.Point(68, 347)
        Me.DtpChequeFrom.MaxLength = 200
        Me.DtpChequeFrom.Name = "DtpChequeFrom"
        Me.DtpChequeFrom.Size = New System.Drawing.Size(250, 21)
        Me.DtpChequeFrom.TabIndex = 17
        Me.DtpChequeFrom.Tag = ""
        '
        'TotalTextBox
        '
        Me.TotalTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTextBox.Location = New System.Drawing.Point(68, 396)
        Me.TotalTextBox.MaxLength = 200
        Me.TotalTextBox.Name = "DtpChequeTo"
        Me.TotalTextBox.Size = New System.Drawing.Size(250, 21)
        Me.TotalTextBox.TabIndex = 19
        Me.TotalTextBox.Tag = ""
        '
        'DetailsGroupBox
        '
        Me.DetailsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroupBox.Controls.Add(Me.ActiveCheckBox)
        Me.DetailsGroupBox.Controls.Add(Me.LotLabel)
        Me.DetailsGroupBox.Controls.Add(Me.cmbRefType)
        Me.DetailsGroupBox.Controls.Add(Me.TrackLabel)
        Me.DetailsGroupBox.Controls.Add(Me.HiddenInfoLabel)
        Me.DetailsGroupBox.Controls.Add(Me.StartTimePicker)
        Me.DetailsGroupBox.Controls.Add(Me.BatchLabel)
        Me.DetailsGroupBox.Controls.Add(Me.EndTimePicker)
        Me.DetailsGroupBox.Controls.Add(Me.SerialLabel)
        Me.DetailsGroupBox.Controls.Add(Me.VolumeLabel)
        Me.DetailsGroupBox.Controls.Add(Me.VolumeTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.WidthTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.cmbAmount)
        Me.DetailsGroupBox.Controls.Add(Me.DepthTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.GradeTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DepthLabel)
        Me.DetailsGroupBox.Controls.Add(Me.GradeLabel)
        Me.DetailsGroupBox.Controls.Add(Me.SectionTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.SectionLabel)
        Me.DetailsGroupBox.Controls.Add(Me.ShiftTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.ShiftLabel)
        Me.DetailsGroupBox.Controls.Add(Me.LevelTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.WeightTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.LevelLabel)
        Me.DetailsGroupBox.Controls.Add(Me.WeightLabel)
        Me.DetailsGroupBox.Controls.Add(Me.FilterGroupBox)
        Me.DetailsGroupBox.Controls.Add(Me.ExtraAmountTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.ExtraAmountLabel)
        Me.DetailsGroupBox.Controls.Add(Me.HeightTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.ProductLabel)
        Me.DetailsGroupBox.Controls.Add(Me.HeightLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DiscountLabel)
        Me.DetailsGroupBox.Controls.Add(Me.txtSupplier)
        Me.DetailsGroupBox.Controls.Add(Me.EntryGridControl)
        Me.DetailsGroupBox.Controls.Add(Me.LedgerLookUpEdit)
        Me.DetailsGroupBox.Controls.Add(Me.CodeTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.txtamount)
        Me.DetailsGroupBox.Controls.Add(Me._nameTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.RegionLabel)
        Me.DetailsGroupBox.Controls.Add(Me._filterComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.TotalTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DtpChequeFrom)
        Me.DetailsGroupBox.Controls.Add(Me.txtChequeNo)
        Me.DetailsGroupBox.Controls.Add(Me.TableLayoutPanel1)
        Me.DetailsGroupBox.Controls.Add(Me.AddressTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.CityTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.lblRemark)
        Me.DetailsGroupBox.Controls.Add(Me.AddressLabel)
        Me.DetailsGroupBox.Controls.Add(Me._countLabel)
        Me.DetailsGroupBox.Controls.Add(Me.PhoneLabel)
        Me.DetailsGroupBox.Controls.Add(Me.ContactTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.ContactLabel)
        Me.DetailsGroupBox.Controls.Add(Me.txtTran_No)
        Me.DetailsGroupBox.Controls.Add(Me.cmbAmountType)
        Me.DetailsGroupBox.Controls.Add(Me.TaxLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DescriptionLabel)
        Me.DetailsGroupBox.Controls.Add(Me.RateTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.Label13)
        Me.DetailsGroupBox.Controls.Add(Me.CategoryLabel)
        Me.DetailsGroupBox.Controls.Add(Me.AccountComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.RateLabel)
        Me.DetailsGroupBox.Controls.Add(Me.UnitTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.EntryAmountTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.QuantityLabel)
        Me.DetailsGroupBox.Controls.Add(Me.SummaryTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.SummaryLabel)
        Me.DetailsGroupBox.Controls.Add(Me.SecondAmountTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.NoteTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.SecondEntryLabel)
        Me.DetailsGroupBox.Controls.Add(Me.FirstAmountTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.FirstCodeTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.FirstEntryLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DateCaptionLabel)
        Me.DetailsGroupBox.Controls.Add(Me.RefNoCaptionLabel)
        Me.DetailsGroupBox.Controls.Add(Me.TypeCaptionLabel)
        Me.DetailsGroupBox.Controls.Add(Me._typeComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.txtDebit)
        Me.DetailsGroupBox.Controls.Add(Me.lblamount)
        Me.DetailsGroupBox.Controls.Add(Me.cmbTransType)
        Me.DetailsGroupBox.Controls.Add(Me.FromDatePicker)
        Me.DetailsGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroupBox.Location = New System.Drawing.Point(7, 4)
        Me.DetailsGroupBox.Name = ""
        Me.DetailsGroupBox.Size = New System.Drawing.Size(1130, 449)
        Me.DetailsGroupBox.TabIndex = 1
        Me.DetailsGroupBox.TabStop = False
        Me.DetailsGroupBox.Text = ""
        '
        'ActiveCheckBox
        '
        Me.ActiveCheckBox.AutoSize = True
        Me.ActiveCheckBox.Location = New System.Drawing.Point(671, 272)
        Me.ActiveCheckBox.Name = "chkAuto"
        Me.ActiveCheckBox.Size = New System.Drawing.Size(76, 17)
        Me.ActiveCheckBox.TabIndex = 801
        Me.ActiveCheckBox.Text = "Auto Fill"
        Me.ActiveCheckBox.UseVisualStyleBackColor = True
        '
        'LotLabel
        '
        Me.LotLabel.AutoSize = True
        Me.LotLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LotLabel.Location = New System.Drawing.Point(982, 49)
        Me.LotLabel.Name = "Label20"
        Me.LotLabel.Size = New System.Drawing.Size(19, 15)
        Me.LotLabel.TabIndex = 803
        Me.LotLabel.Text = "To"
        '
        'TrackLabel
        '
        Me.TrackLabel.AutoSize = True
        Me.TrackLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackLabel.Location = New System.Drawing.Point(805, 49)
        Me.TrackLabel.Name = "Label10"
        Me.TrackLabel.Size = New System.Drawing.Size(55, 15)
        Me.TrackLabel.TabIndex = 802
        Me.TrackLabel.Text = "Period ->"
        '
        'StartTimePicker
        '
        Me.StartTimePicker.Checked = False
        Me.StartTimePicker.CustomFormat = "dd-MM-yyyy"
        Me.StartTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartTimePicker.Location = New System.Drawing.Point(1003, 45)
        Me.StartTimePicker.Name = "dtpTransDate"
        Me.StartTimePicker.ShowCheckBox = True
        Me.StartTimePicker.Size = New System.Drawing.Size(105, 23)
        Me.StartTimePicker.TabIndex = 11
        '
        'BatchLabel
        '
        Me.BatchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatchLabel.ForeColor = System.Drawing.Color.Blue
        Me.BatchLabel.Location = New System.Drawing.Point(178, 72)
        Me.BatchLabel.Name = "txtAcDesc"
        Me.BatchLabel.Size = New System.Drawing.Size(208, 14)
        Me.BatchLabel.TabIndex = 794
        Me.BatchLabel.Text = "Account Description"
        '
        'EndTimePicker
        '
        Me.EndTimePicker.Checked = False
        Me.EndTimePicker.CustomFormat = "dd-MMM-yyyy"
        Me.EndTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndTimePicker.Location = New System.Drawing.Point(875, 45)
        Me.EndTimePicker.Name = "txtAcNum"
        Me.EndTimePicker.ShowCheckBox = True
        Me.EndTimePicker.Size = New System.Drawing.Size(105, 23)
        Me.EndTimePicker.TabIndex = 10
        '
        'SerialLabel
        '
        Me.SerialLabel.AutoSize = True
        Me.SerialLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialLabel.ForeColor = System.Drawing.Color.Black
        Me.SerialLabel.Location = New System.Drawing.Point(258, 21)
        Me.SerialLabel.Name = "lblAcName"
        Me.SerialLabel.Size = New System.Drawing.Size(34, 13)
        Me.SerialLabel.TabIndex = 666
        Me.SerialLabel.Text = "Debit"
        Me.SerialLabel.Visible = False
        '
        'VolumeLabel
        '
        Me.VolumeLabel.AutoSize = True
        Me.VolumeLabel.Font = New System.Drawing.Font("Ebrima", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolumeLabel.ForeColor = System.Drawing.Color.Black
        Me.VolumeLabel.Location = New System.Drawing.Point(387, 50)
        Me.VolumeLabel.Name = "Label9"
        Me.VolumeLabel.Size = New System.Drawing.Size(87, 13)
        Me.VolumeLabel.TabIndex = 793
        Me.VolumeLabel.Text = "Account number :"
        Me.VolumeLabel.Visible = False
        '
        'VolumeTextBox
        '
        Me.VolumeTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VolumeTextBox.Enabled = False
        Me.VolumeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolumeTextBox.Location = New System.Drawing.Point(808, 72)
        Me.VolumeTextBox.MaxLength = 200
        Me.VolumeTextBox.Multiline = True
        Me.VolumeTextBox.Name = "txtAcNumber"
        Me.VolumeTextBox.ReadOnly = True
        Me.VolumeTextBox.Size = New System.Drawing.Size(143, 27)
        Me.VolumeTextBox.TabIndex = 725
        Me.VolumeTextBox.Tag = ""
        Me.VolumeTextBox.Visible = False
        '
        'WidthTextBox
        '
        Me.WidthTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.WidthTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.WidthTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WidthTextBox.Location = New System.Drawing.Point(412, 272)
        Me.WidthTextBox.MaxLength = 10
        Me.WidthTextBox.Name = "txtTransferAmount"
        Me.WidthTextBox.ReadOnly = True
        Me.WidthTextBox.Size = New System.Drawing.Size(85, 21)
        Me.WidthTextBox.TabIndex = 21
        Me.WidthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbAmount
        '
        Me.cmbAmount.AutoSize = True
        Me.cmbAmount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAmount.ForeColor = System.Drawing.Color.Black
        Me.cmbAmount.Location = New System.Drawing.Point(330, 276)
        Me.cmbAmount.Name = "cmbAmount"
        Me.cmbAmount.Size = New System.Drawing.Size(79, 13)
        Me.cmbAmount.TabIndex = 762
        Me.cmbAmount.Text = "Transfer Amount"
        '
        'DepthTextBox
        '
        Me.DepthTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DepthTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DepthTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.DepthTextBox.Location = New System.Drawing.Point(412, 421)
        Me.DepthTextBox.MaxLength = 10
        Me.DepthTextBox.Name = "Label4"
        Me.DepthTextBox.Size = New System.Drawing.Size(85, 21)
        Me.DepthTextBox.TabIndex = 29
        Me.DepthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GradeTextBox
        '
        Me.GradeTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.GradeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.GradeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradeTextBox.Location = New System.Drawing.Point(575, 421)
        Me.GradeTextBox.MaxLength = 10
        Me.GradeTextBox.Name = "cmbTrnsfAmountType"
        Me.GradeTextBox.ReadOnly = True
        Me.GradeTextBox.Size = New System.Drawing.Size(85, 21)
        Me.GradeTextBox.TabIndex = 36
        Me.GradeTextBox.TabStop = False
        Me.GradeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DepthLabel
        '
        Me.DepthLabel.AutoSize = True
        Me.DepthLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepthLabel.ForeColor = System.Drawing.Color.Black
        Me.DepthLabel.Location = New System.Drawing.Point(340, 425)
        Me.DepthLabel.Name = "Label12"
        Me.DepthLabel.Size = New System.Drawing.Size(69, 13)
        Me.DepthLabel.TabIndex = 760
        Me.DepthLabel.Text = "Amount Type"
        '
        'GradeLabel
        '
        Me.GradeLabel.AutoSize = True
        Me.GradeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradeLabel.ForeColor = System.Drawing.Color.Black
        Me.GradeLabel.Location = New System.Drawing.Point(540, 425)
        Me.GradeLabel.Name = ""
        Me.GradeLabel.Size = New System.Drawing.Size(30, 13)
        Me.GradeLabel.TabIndex = 748
        Me.GradeLabel.Text = ""
        '
        'SectionTextBox
        '
        Me.SectionTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.SectionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SectionTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionTextBox.Location = New System.Drawing.Point(575, 396)
        Me.SectionTextBox.MaxLength = 10
        Me.SectionTextBox.Name = "TxtTranferDesc"
        Me.SectionTextBox.ReadOnly = True
        Me.SectionTextBox.Size = New System.Drawing.Size(85, 21)
        Me.SectionTextBox.TabIndex = 35
        Me.SectionTextBox.TabStop = False
        Me.SectionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SectionLabel
        '
        Me.SectionLabel.AutoSize = True
        Me.SectionLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionLabel.ForeColor = System.Drawing.Color.Black
        Me.SectionLabel.Location = New System.Drawing.Point(511, 400)
        Me.SectionLabel.Name = "Label7"
        Me.SectionLabel.Size = New System.Drawing.Size(59, 13)
        Me.SectionLabel.TabIndex = 750
        Me.SectionLabel.Text = "Description"
        '
        'ShiftTextBox
        '
        Me.ShiftTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.ShiftTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ShiftTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShiftTextBox.Location = New System.Drawing.Point(575, 372)
        Me.ShiftTextBox.MaxLength = 10
        Me.ShiftTextBox.Name = "txtBatchNum"
        Me.ShiftTextBox.ReadOnly = True
        Me.ShiftTextBox.Size = New System.Drawing.Size(85, 21)
        Me.ShiftTextBox.TabIndex = 34
        Me.ShiftTextBox.TabStop = False
        Me.ShiftTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ShiftTextBox.Visible = False
        '
        'ShiftLabel
        '
        Me.ShiftLabel.AutoSize = True
        Me.ShiftLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShiftLabel.ForeColor = System.Drawing.Color.Black
        Me.ShiftLabel.Location = New System.Drawing.Point(514, 376)
        Me.ShiftLabel.Name = "Label16"
        Me.ShiftLabel.Size = New System.Drawing.Size(56, 13)
        Me.ShiftLabel.TabIndex = 752
        Me.ShiftLabel.Text = "Batch No."
        Me.ShiftLabel.Visible = False
        '
        'LevelTextBox
        '
        Me.LevelTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.LevelTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.LevelTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelTextBox.Location = New System.Drawing.Point(575, 347)
        Me.LevelTextBox.MaxLength = 10
        Me.LevelTextBox.Name = "btnAdd"
        Me.LevelTextBox.ReadOnly = True
        Me.LevelTextBox.Size = New System.Drawing.Size(85, 21)
        Me.LevelTextBox.TabIndex = 33
        Me.LevelTextBox.TabStop = False
        Me.LevelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LevelTextBox.Visible = False
        '
        'WeightTextBox
        '
        Me.WeightTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.WeightTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.WeightTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.WeightTextBox.Location = New System.Drawing.Point(412, 322)
        Me.WeightTextBox.MaxLength = 10
        Me.WeightTextBox.Name = "TxtSearch"
        Me.WeightTextBox.Size = New System.Drawing.Size(85, 21)
        Me.WeightTextBox.TabIndex = 23
        Me.WeightTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LevelLabel
        '
        Me.LevelLabel.AutoSize = True
        Me.LevelLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelLabel.ForeColor = System.Drawing.Color.Black
        Me.LevelLabel.Location = New System.Drawing.Point(514, 351)
        Me.LevelLabel.Name = "label15"
        Me.LevelLabel.Size = New System.Drawing.Size(56, 13)
        Me.LevelLabel.TabIndex = 754
        Me.LevelLabel.Text = "BacthNo."
        Me.LevelLabel.Visible = False
        '
        'WeightLabel
        '
        Me.WeightLabel.AutoSize = True
        Me.WeightLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeightLabel.ForeColor = System.Drawing.Color.Black
        Me.WeightLabel.Location = New System.Drawing.Point(330, 326)
        Me.WeightLabel.Name = ""
        Me.WeightLabel.Size = New System.Drawing.Size(79, 13)
        Me.WeightLabel.TabIndex = 758
        Me.WeightLabel.Text = ""
        '
        'FilterGroupBox
        '
        Me.FilterGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterGroupBox.Controls.Add(Me.FilterCaptionLabel)
        Me.FilterGroupBox.Controls.Add(Me.FilterTextBox)
        Me.FilterGroupBox.Controls.Add(Me.ReportCaptionLabel)
        Me.FilterGroupBox.Controls.Add(Me.ZoneCaptionLabel)
        Me.FilterGroupBox.Controls.Add(Me.HiddenNoteLabel)
        Me.FilterGroupBox.Controls.Add(Me.ReportLabel)
        Me.FilterGroupBox.Controls.Add(Me.ReportTextBox)
        Me.FilterGroupBox.Controls.Add(Me.NumberTextBox)
        Me.FilterGroupBox.Controls.Add(Me.Label3)
        Me.FilterGroupBox.Controls.Add(Me.cmbCurrency)
        Me.FilterGroupBox.Controls.Add(Me.ThirdRowCodeTextBox)
        Me.FilterGroupBox.Controls.Add(Me.ThirdRowLabel)
        Me.FilterGroupBox.Controls.Add(Me.ReasonTextBox)
        Me.FilterGroupBox.Controls.Add(Me.ReviewTextBox)
        Me.FilterGroupBox.Controls.Add(Me.CommentTextBox)
        Me.FilterGroupBox.Controls.Add(Me.FirstRowLabel)
        Me.FilterGroupBox.Controls.Add(Me.ReviewLabel)
        Me.FilterGroupBox.Controls.Add(Me.ApproverTextBox)
        Me.FilterGroupBox.Controls.Add(Me.RequesterTextBox)
        Me.FilterGroupBox.Controls.Add(Me.ApproverLabel)
        Me.FilterGroupBox.Controls.Add(Me.DepartmentTextBox)
        Me.FilterGroupBox.Controls.Add(Me.DepartmentLabel)
        Me.FilterGroupBox.Controls.Add(Me.LocationTextBox)
        Me.FilterGroupBox.Controls.Add(Me.ZoneTextBox)
        Me.FilterGroupBox.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FilterGroupBox.Location = New System.Drawing.Point(671, 291)
        Me.FilterGroupBox.Name = "GroupBox1"
        Me.FilterGroupBox.Size = New System.Drawing.Size(459, 153)
        Me.FilterGroupBox.TabIndex = 746
        Me.FilterGroupBox.TabStop = False
        Me.FilterGroupBox.Text = "Difference Analysis"
        '
        'FilterCaptionLabel
        '
        Me.FilterCaptionLabel.AutoSize = True
        Me.FilterCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FilterCaptionLabel.Location = New System.Drawing.Point(3, 105)
        Me.FilterCaptionLabel.Name = ""
        Me.FilterCaptionLabel.Size = New System.Drawing.Size(76, 14)
        Me.FilterCaptionLabel.TabIndex = 724
        Me.FilterCaptionLabel.Text = ""
        '
        'FilterTextBox
        '
        Me.FilterTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterTextBox.Location = New System.Drawing.Point(6, 121)
        Me.FilterTextBox.MaxLength = 200
        Me.FilterTextBox.Name = ""
        Me.FilterTextBox.Size = New System.Drawing.Size(245, 21)
        Me.FilterTextBox.TabIndex = 723
        Me.FilterTextBox.Tag = ""
        '
        'ReportCaptionLabel
        '
        Me.ReportCaptionLabel.AutoSize = True
        Me.ReportCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ReportCaptionLabel.Location = New System.Drawing.Point(2, 48)
        Me.ReportCaptionLabel.Name = ""
        Me.ReportCaptionLabel.Size = New System.Drawing.Size(49, 14)
        Me.ReportCaptionLabel.TabIndex = 722
        Me.ReportCaptionLabel.Text = ""
        '
        'ZoneCaptionLabel
        '
        Me.ZoneCaptionLabel.AutoSize = True
        Me.ZoneCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ZoneCaptionLabel.Location = New System.Drawing.Point(3, 24)
        Me.ZoneCaptionLabel.Name = ""
        Me.ZoneCaptionLabel.Size = New System.Drawing.Size(57, 14)
        Me.ZoneCaptionLabel.TabIndex = 721
        Me.ZoneCaptionLabel.Text = ""
        '
        'HiddenNoteLabel
        '
        Me.HiddenNoteLabel.AutoSize = True
        Me.HiddenNoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HiddenNoteLabel.Location = New System.Drawing.Point(84, 54)
        Me.HiddenNoteLabel.Name = ""
        Me.HiddenNoteLabel.Size = New System.Drawing.Size(135, 13)
        Me.HiddenNoteLabel.TabIndex = 720
        Me.HiddenNoteLabel.Text = ""
        Me.HiddenNoteLabel.Visible = False
        '
        'ReportLabel
        '
        Me.ReportLabel.AutoSize = True
        Me.ReportLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ReportLabel.Location = New System.Drawing.Point(200, 25)
        Me.ReportLabel.Name = "Label11"
        Me.ReportLabel.Size = New System.Drawing.Size(36, 13)
        Me.ReportLabel.TabIndex = 719
        Me.ReportLabel.Text = "Name"
        Me.ReportLabel.Visible = False
        '
        'ReportTextBox
        '
        Me.ReportTextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.ReportTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportTextBox.Location = New System.Drawing.Point(68, 46)
        Me.ReportTextBox.MaxLength = 500
        Me.ReportTextBox.Multiline = True
        Me.ReportTextBox.Name = "txtManualRefNum"
        Me.ReportTextBox.ReadOnly = True
        Me.ReportTextBox.Size = New System.Drawing.Size(182, 47)
        Me.ReportTextBox.TabIndex = 1
        Me.ReportTextBox.TabStop = False
        Me.ReportTextBox.Tag = ""
        '
        'NumberTextBox
        '
        Me.NumberTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NumberTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberTextBox.Location = New System.Drawing.Point(332, 96)
        Me.NumberTextBox.MaxLength = 5
        Me.NumberTextBox.Name = "Label2"
        Me.NumberTextBox.ReadOnly = True
        Me.NumberTextBox.Size = New System.Drawing.Size(40, 21)
        Me.NumberTextBox.TabIndex = 9
        Me.NumberTextBox.TabStop = False
        Me.NumberTextBox.Tag = ""
        Me.NumberTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(260, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 14)
        Me.Label3.TabIndex = 718
        Me.Label3.Text = "Debit Code"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.cmbCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrency.Location = New System.Drawing.Point(376, 96)
        Me.cmbCurrency.MaxLength = 12
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.ReadOnly = True
        Me.cmbCurrency.Size = New System.Drawing.Size(75, 21)
        Me.cmbCurrency.TabIndex = 10
        Me.cmbCurrency.TabStop = False
        Me.cmbCurrency.Tag = ""
        Me.cmbCurrency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ThirdRowCodeTextBox
        '
        Me.ThirdRowCodeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ThirdRowCodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdRowCodeTextBox.Location = New System.Drawing.Point(332, 71)
        Me.ThirdRowCodeTextBox.MaxLength = 5
        Me.ThirdRowCodeTextBox.Name = ""
        Me.ThirdRowCodeTextBox.ReadOnly = True
        Me.ThirdRowCodeTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ThirdRowCodeTextBox.TabIndex = 7
        Me.ThirdRowCodeTextBox.TabStop = False
        Me.ThirdRowCodeTextBox.Tag = ""
        Me.ThirdRowCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ThirdRowLabel
        '
        Me.ThirdRowLabel.AutoSize = True
        Me.ThirdRowLabel.Font = New System.Drawing.Font("Ebrima", 9.0!)
        Me.ThirdRowLabel.Location = New System.Drawing.Point(260, 74)
        Me.ThirdRowLabel.Name = ""
        Me.ThirdRowLabel.Size = New System.Drawing.Size(41, 14)
        Me.ThirdRowLabel.TabIndex = 717
        Me.ThirdRowLabel.Text = ""
        '
        'ReasonTextBox
        '
        Me.ReasonTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ReasonTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReasonTextBox.Location = New System.Drawing.Point(376, 71)
        Me.ReasonTextBox.MaxLength = 12
        Me.ReasonTextBox.Name = ""
        Me.ReasonTextBox.ReadOnly = True
        Me.ReasonTextBox.Size = New System.Drawing.Size(75, 21)
        Me.ReasonTextBox.TabIndex = 8
        Me.ReasonTextBox.TabStop = False
        Me.ReasonTextBox.Tag = ""
        Me.ReasonTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReviewTextBox
        '
        Me.ReviewTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReviewTextBox.Location = New System.Drawing.Point(376, 121)
        Me.ReviewTextBox.MaxLength = 12
        Me.ReviewTextBox.Name = ""
        Me.ReviewTextBox.Size = New System.Drawing.Size(75, 21)
        Me.ReviewTextBox.TabIndex = 11
        Me.ReviewTextBox.Tag = ""
        Me.ReviewTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CommentTextBox
        '
        Me.CommentTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CommentTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommentTextBox.Location = New System.Drawing.Point(376, 21)
        Me.CommentTextBox.MaxLength = 12
        Me.CommentTextBox.Name = ""
        Me.CommentTextBox.ReadOnly = True
        Me.CommentTextBox.Size = New System.Drawing.Size(75, 21)
        Me.CommentTextBox.TabIndex = 4
        Me.CommentTextBox.TabStop = False
        Me.CommentTextBox.Tag = ""
        Me.CommentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstRowLabel
        '
        Me.FirstRowLabel.AutoSize = True
        Me.FirstRowLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FirstRowLabel.Location = New System.Drawing.Point(260, 24)
        Me.FirstRowLabel.Name = ""
        Me.FirstRowLabel.Size = New System.Drawing.Size(52, 14)
        Me.FirstRowLabel.TabIndex = 714
        Me.FirstRowLabel.Text = ""
        '
        'ReviewLabel
        '
        Me.ReviewLabel.AutoSize = True
        Me.ReviewLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ReviewLabel.Location = New System.Drawing.Point(260, 124)
        Me.ReviewLabel.Name = ""
        Me.ReviewLabel.Size = New System.Drawing.Size(53, 14)
        Me.ReviewLabel.TabIndex = 716
        Me.ReviewLabel.Text = ""
        '
        'ApproverTextBox
        '
        Me.ApproverTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApproverTextBox.Location = New System.Drawing.Point(332, 21)
        Me.ApproverTextBox.MaxLength = 5
        Me.ApproverTextBox.Name = ""
        Me.ApproverTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ApproverTextBox.TabIndex = 3
        Me.ApproverTextBox.Tag = ""
        Me.ApproverTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RequesterTextBox
        '
        Me.RequesterTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.RequesterTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RequesterTextBox.Location = New System.Drawing.Point(332, 46)
        Me.RequesterTextBox.MaxLength = 5
        Me.RequesterTextBox.Name = ""
        Me.RequesterTextBox.ReadOnly = True
        Me.RequesterTextBox.Size = New System.Drawing.Size(40, 21)
        Me.RequesterTextBox.TabIndex = 5
        Me.RequesterTextBox.TabStop = False
        Me.RequesterTextBox.Tag = ""
        Me.RequesterTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ApproverLabel
        '
        Me.ApproverLabel.AutoSize = True
        Me.ApproverLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ApproverLabel.Location = New System.Drawing.Point(260, 51)
        Me.ApproverLabel.Name = ""
        Me.ApproverLabel.Size = New System.Drawing.Size(56, 14)
        Me.ApproverLabel.TabIndex = 715
        Me.ApproverLabel.Text = ""
        '
        'DepartmentTextBox
        '
        Me.DepartmentTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepartmentTextBox.Location = New System.Drawing.Point(181, 97)
        Me.DepartmentTextBox.MaxLength = 12
        Me.DepartmentTextBox.Name = ""
        Me.DepartmentTextBox.Size = New System.Drawing.Size(70, 21)
        Me.DepartmentTextBox.TabIndex = 2
        Me.DepartmentTextBox.Tag = ""
        Me.DepartmentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DepartmentLabel
        '
        Me.DepartmentLabel.AutoSize = True
        Me.DepartmentLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.DepartmentLabel.Location = New System.Drawing.Point(115, 100)
        Me.DepartmentLabel.Name = ""
        Me.DepartmentLabel.Size = New System.Drawing.Size(60, 14)
        Me.DepartmentLabel.TabIndex = 713
        Me.DepartmentLabel.Text = ""
        '
        'LocationTextBox
        '
        Me.LocationTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.LocationTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocationTextBox.Location = New System.Drawing.Point(376, 46)
        Me.LocationTextBox.MaxLength = 12
        Me.LocationTextBox.Name = ""
        Me.LocationTextBox.ReadOnly = True
        Me.LocationTextBox.Size = New System.Drawing.Size(75, 21)
        Me.LocationTextBox.TabIndex = 6
        Me.LocationTextBox.TabStop = False
        Me.LocationTextBox.Tag = ""
        Me.LocationTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ZoneTextBox
        '
        Me.ZoneTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ZoneTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZoneTextBox.Location = New System.Drawing.Point(68, 21)
        Me.ZoneTextBox.MaxLength = 100
        Me.ZoneTextBox.Name = ""
        Me.ZoneTextBox.ReadOnly = True
        Me.ZoneTextBox.Size = New System.Drawing.Size(182, 21)
        Me.ZoneTextBox.TabIndex = 0
        Me.ZoneTextBox.Tag = ""
        '
        'ExtraAmountTextBox
        '
        Me.ExtraAmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExtraAmountTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraAmountTextBox.Location = New System.Drawing.Point(575, 298)
        Me.ExtraAmountTextBox.MaxLength = 10
        Me.ExtraAmountTextBox.Name = ""
        Me.ExtraAmountTextBox.Size = New System.Drawing.Size(85, 21)
        Me.ExtraAmountTextBox.TabIndex = 31
        Me.ExtraAmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExtraAmountLabel
        '
        Me.ExtraAmountLabel.AutoSize = True
        Me.ExtraAmountLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraAmountLabel.ForeColor = System.Drawing.Color.Black
        Me.ExtraAmountLabel.Location = New System.Drawing.Point(517, 302)
        Me.ExtraAmountLabel.Name = ""
        Me.ExtraAmountLabel.Size = New System.Drawing.Size(53, 13)
        Me.ExtraAmountLabel.TabIndex = 745
        Me.ExtraAmountLabel.Text = ""
        '
        'HeightTextBox
        '
        Me.HeightTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.HeightTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.HeightTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HeightTextBox.Location = New System.Drawing.Point(412, 297)
        Me.HeightTextBox.MaxLength = 10
        Me.HeightTextBox.Name = ""
        Me.HeightTextBox.Size = New System.Drawing.Size(85, 21)
        Me.HeightTextBox.TabIndex = 22
        Me.HeightTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ProductLabel
        '
        Me.ProductLabel.AutoSize = True
        Me.ProductLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.ForeColor = System.Drawing.Color.Black
        Me.ProductLabel.Location = New System.Drawing.Point(6, 73)
        Me.ProductLabel.Name = ""
        Me.ProductLabel.Size = New System.Drawing.Size(52, 13)
        Me.ProductLabel.TabIndex = 743
        Me.ProductLabel.Text = ""
        '
        'HeightLabel
        '
        Me.HeightLabel.AutoSize = True
        Me.HeightLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeightLabel.ForeColor = System.Drawing.Color.Black
        Me.HeightLabel.Location = New System.Drawing.Point(330, 301)
        Me.HeightLabel.Name = ""
        Me.HeightLabel.Size = New System.Drawing.Size(79, 13)
        Me.HeightLabel.TabIndex = 756
        Me.HeightLabel.Text = ""
        '
        'txtSupplier
        '
        Me.txtSupplier.EnterMoveNextControl = True
        Me.txtSupplier.Location = New System.Drawing.Point(253, 44)
        Me.txtSupplier.Name = "txtSupplier"
        Me.txtSupplier.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtSupplier.Properties.Appearance.Font = New System.Drawing.Font("Ebrima", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier.Properties.Appearance.Options.UseFont = True
        Me.txtSupplier.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtSupplier.Properties.AppearanceDropDown.Options.UseFont = True
        Me.txtSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSupplier.Properties.LookAndFeel.SkinName = ""
        Me.txtSupplier.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtSupplier.Properties.NullText = ""
        Me.txtSupplier.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.txtSupplier.Size = New System.Drawing.Size(252, 24)
        Me.txtSupplier.TabIndex = 4
        '
        'EntryGridControl
        '
        Me.EntryGridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EntryGridControl.ContextMenuStrip = Me.cms1
        Me.EntryGridControl.Location = New System.Drawing.Point(9, 104)
        Me.EntryGridControl.LookAndFeel.SkinName = ""
        Me.EntryGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EntryGridControl.MainView = Me.EntryGridView
        Me.EntryGridControl.Name = ""
        Me.EntryGridControl.Size = New System.Drawing.Size(1112, 163)
        Me.EntryGridControl.TabIndex = 13
        Me.EntryGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.EntryGridView})
        '
        'EntryGridView
        '
        Me.EntryGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.EntryGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.EntryGridView.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.EntryGridView.Appearance.Row.Options.UseFont = True
        Me.EntryGridView.GridControl = Me.EntryGridControl
        Me.EntryGridView.Name = ""
        Me.EntryGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.EntryGridView.OptionsView.ColumnAutoWidth = False
        Me.EntryGridView.OptionsView.ShowAutoFilterRow = True
        Me.EntryGridView.OptionsView.ShowFooter = True
        Me.EntryGridView.OptionsView.ShowGroupPanel = False
        '
        'LedgerLookUpEdit
        '
        Me.LedgerLookUpEdit.Location = New System.Drawing.Point(597, 71)
        Me.LedgerLookUpEdit.Name = ""
        Me.LedgerLookUpEdit.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LedgerLookUpEdit.Properties.Appearance.Options.UseFont = True
        Me.LedgerLookUpEdit.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LedgerLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LedgerLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", ""), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("", "")})
        Me.LedgerLookUpEdit.Properties.NullText = ""
        Me.LedgerLookUpEdit.Size = New System.Drawing.Size(200, 20)
        Me.LedgerLookUpEdit.TabIndex = 8
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(253, 19)
        Me.CodeTextBox.MaxLength = 20
        Me.CodeTextBox.Name = ""
        Me.CodeTextBox.Size = New System.Drawing.Size(99, 21)
        Me.CodeTextBox.TabIndex = 2
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtamount
        '
        Me.txtamount.AutoSize = True
        Me.txtamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtamount.ForeColor = System.Drawing.Color.Black
        Me.txtamount.Location = New System.Drawing.Point(178, 23)
        Me.txtamount.Name = "txtamount"
        Me.txtamount.Size = New System.Drawing.Size(72, 13)
        Me.txtamount.TabIndex = 740
        Me.txtamount.Text = "Account desc :"
        '
        '_nameTextBox
        '
        Me._nameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._nameTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameTextBox.Location = New System.Drawing.Point(67, 44)
        Me._nameTextBox.MaxLength = 5
        Me._nameTextBox.Name = "txtDifferenceAmount"
        Me._nameTextBox.Size = New System.Drawing.Size(99, 21)
        Me._nameTextBox.TabIndex = 1
        Me._nameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RegionLabel.Location = New System.Drawing.Point(805, 24)
        Me.RegionLabel.Name = "TxtDifferenceDescription"
        Me.RegionLabel.Size = New System.Drawing.Size(63, 14)
        Me.RegionLabel.TabIndex = 738
        Me.RegionLabel.Text = "Description"
        '
        '_filterComboBox
        '
        Me._filterComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterComboBox.FormattingEnabled = True
        Me._filterComboBox.Items.AddRange(New Object() {"NUMERIC", "ALPHA", ""})
        Me._filterComboBox.Location = New System.Drawing.Point(875, 21)
        Me._filterComboBox.Name = "Label5"
        Me._filterComboBox.Size = New System.Drawing.Size(233, 21)
        Me._filterComboBox.TabIndex = 9
        '
        'cmbAmountType
        '
        Me.cmbAmountType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAmountType.Image = ImageResources._23
        Me.cmbAmountType.Location = New System.Drawing.Point(957, 71)
        Me.cmbAmountType.Name = "cmbAmountType"
        Me.cmbAmountType.Size = New System.Drawing.Size(151, 29)
        Me.cmbAmountType.TabIndex = 12
        Me.cmbAmountType.Text = "Re Calculate"
        Me.cmbAmountType.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmbAmountType.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(520, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 13)
        Me.Label13.TabIndex = 145
        Me.Label13.Text = "Ledger Rec"
        '
        'lblTransNo
        '
        Me.lblTransNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTransNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTransNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransNo.Image = ImageResources._addMh
        Me.lblTransNo.Location = New System.Drawing.Point(1058, 585)
        Me.lblTransNo.Name = "lblTransNo"
        Me.lblTransNo.Size = New System.Drawing.Size(79, 29)
        Me.lblTransNo.TabIndex = 11
        Me.lblTransNo.Text = "Add"
        Me.lblTransNo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lblTransNo.UseVisualStyleBackColor = False
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Image = ImageResources.refresh
        Me.ExportButton.Location = New System.Drawing.Point(268, 585)
        Me.ExportButton.Name = "lblDate"
        Me.ExportButton.Size = New System.Drawing.Size(74, 29)
        Me.ExportButton.TabIndex = 5
        Me.ExportButton.Text = "Refresh"
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'lblTransType
        '
        Me.lblTransType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTransType.BackColor = System.Drawing.SystemColors.Control
        Me.lblTransType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransType.Image = ImageResources._new
        Me.lblTransType.Location = New System.Drawing.Point(67, 585)
        Me.lblTransType.Name = "lblTransType"
        Me.lblTransType.Size = New System.Drawing.Size(57, 29)
        Me.lblTransType.TabIndex = 2
        Me.lblTransType.Text = "New"
        Me.lblTransType.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lblTransType.UseVisualStyleBackColor = False
        '
        'lblChequeNo
        '
        Me.lblChequeNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblChequeNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblChequeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChequeNo.Image = ImageResources.cross_iconSmall
        Me.lblChequeNo.Location = New System.Drawing.Point(193, 585)
        Me.lblChequeNo.Name = "lblChequeNo"
        Me.lblChequeNo.Size = New System.Drawing.Size(72, 29)
        Me.lblChequeNo.TabIndex = 4
        Me.lblChequeNo.Text = "Delete"
        Me.lblChequeNo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lblChequeNo.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Font = New System.Drawing.Font("Book Antiqua", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = ImageResources._1495571794_save1
        Me.SaveButton.Location = New System.Drawing.Point(126, 585)
        Me.SaveButton.Name = "lblTo"
        Me.SaveButton.Size = New System.Drawing.Size(64, 29)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "Save"
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'lblfromdate
        '
        Me.lblfromdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfromdate.BackColor = System.Drawing.SystemColors.Control
        Me.lblfromdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfromdate.Image = ImageResources._1490362541_rotate_270
        Me.lblfromdate.Location = New System.Drawing.Point(345, 585)
        Me.lblfromdate.Name = "lblfromdate"
        Me.lblfromdate.Size = New System.Drawing.Size(66, 29)
        Me.lblfromdate.TabIndex = 6
        Me.lblfromdate.Text = "Print"
        Me.lblfromdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lblfromdate.UseVisualStyleBackColor = False
        '
        'txtDifTran_No
        '
        Me.txtDifTran_No.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDifTran_No.BackColor = System.Drawing.SystemColors.Control
        Me.txtDifTran_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDifTran_No.Image = ImageResources._1489568460_close_circle
        Me.txtDifTran_No.Location = New System.Drawing.Point(7, 585)
        Me.txtDifTran_No.Name = "txtDifTran_No"
        Me.txtDifTran_No.Size = New System.Drawing.Size(57, 29)
        Me.txtDifTran_No.TabIndex = 0
        Me.txtDifTran_No.Text = "Exit"
        Me.txtDifTran_No.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.txtDifTran_No.UseVisualStyleBackColor = False
        '
        'ListGridControl
        '
        Me.ListGridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListGridControl.ContextMenuStrip = Me.CMS
        Me.ListGridControl.Location = New System.Drawing.Point(7, 457)
        Me.ListGridControl.LookAndFeel.SkinName = ""
        Me.ListGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ListGridControl.MainView = Me.ListGridView
        Me.ListGridControl.Name = ""
        Me.ListGridControl.Size = New System.Drawing.Size(1130, 123)
        Me.ListGridControl.TabIndex = 665
        Me.ListGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ListGridView})
        '
        'ListGridView
        '
        Me.ListGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ListGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.ListGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Ebrima", 11.25!)
        Me.ListGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.ListGridView.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ListGridView.Appearance.Row.Options.UseFont = True
        Me.ListGridView.GridControl = Me.ListGridControl
        Me.ListGridView.Name = ""
        Me.ListGridView.OptionsBehavior.Editable = False
        Me.ListGridView.OptionsBehavior.ReadOnly = True
        Me.ListGridView.OptionsView.ShowAutoFilterRow = True
        Me.ListGridView.OptionsView.ShowGroupPanel = False
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatusLabel.Location = New System.Drawing.Point(952, 592)
        Me.StatusLabel.Name = ""
        Me.StatusLabel.Size = New System.Drawing.Size(101, 18)
        Me.StatusLabel.TabIndex = 800
        Me.StatusLabel.Text = ""
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = ""
        Me.AboutMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AboutMenuItem.Text = ""
        '
        'ReportForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 617)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me._idLabel)
        Me.Controls.Add(Me.ListGridControl)
        Me.Controls.Add(Me.lblfrom)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.lblTransNo)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.txtRefNo)
        Me.Controls.Add(Me.lblTransType)
        Me.Controls.Add(Me.lblChequeNo)
        Me.Controls.Add(Me.txtManualNum)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.lblto)
        Me.Controls.Add(Me.lblfromdate)
        Me.Controls.Add(Me.DTPFromDate)
        Me.Controls.Add(Me.txtDifTran_No)
        Me.Controls.Add(Me.DTPToDate)
        Me.Controls.Add(Me.DetailsGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Fin_jour"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Financial Journal Entry"
        Me.cms1.ResumeLayout(False)
        Me.CMS.ResumeLayout(False)
        Me.DetailsGroupBox.ResumeLayout(False)
        Me.DetailsGroupBox.PerformLayout()
        Me.FilterGroupBox.ResumeLayout(False)
        Me.FilterGroupBox.PerformLayout()
        CType(Me.txtSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EntryGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EntryGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedgerLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListGridView, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.lblTransNo.Click, AddressOf Me.OnFilterPendingClick
        AddHandler Me.txtManualNum.TextChanged, AddressOf Me.OnFilterAllClick
        AddHandler Me.txtManualNum.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.txtManualNum.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.txtManualNum.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.DTPFromDate.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.DTPToDate.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.ExportButton.Click, AddressOf Me.OnRefreshClick
        AddHandler Me.lblTransType.Click, AddressOf Me.OnEditClick
        AddHandler Me.lblChequeNo.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.SaveButton.Click, AddressOf Me.OnSaveClick
        AddHandler Me.lblfromdate.Click, AddressOf Me.OnSearchClick
        AddHandler Me.txtDifTran_No.Click, AddressOf Me.OnAddClick
        AddHandler Me.AddToolStripMenuItem1.Click, AddressOf Me.PreviewReport
        AddHandler Me.EditToolStripMenuItem.Click, AddressOf Me.PreviewSecondaryReport
        AddHandler Me.DeleteMenuItem.Click, AddressOf Me.ConfirmDelete
        AddHandler Me.NameTextBox.TextChanged, AddressOf Me.OnFilterAllClick
        AddHandler Me.NameTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.NameTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.ToolStripMenuItem1.Click, AddressOf Me.OnSelectAllClicked
        AddHandler Me.ToolStripMenuItem2.Click, AddressOf Me.OnClearAllClicked
        AddHandler Me.FromDatePicker.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.cmbTransType.ValueChanged, AddressOf Me.OnEndDateChanged
        AddHandler Me.cmbTransType.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.txtDebit.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.txtDebit.Validating, AddressOf Me.OnClosingCheckBalance
        AddHandler Me._typeComboBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me._typeComboBox.Enter, AddressOf Me.OnLoadGridRows
        AddHandler Me.FirstCodeTextBox.Validating, AddressOf Me.OnQuantityValidating
        AddHandler Me.FirstCodeTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.FirstCodeTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.FirstCodeTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.FirstAmountTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.FirstAmountTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.FirstAmountTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.NoteTextBox.Validating, AddressOf Me.OnQuantityValidating
        AddHandler Me.NoteTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.NoteTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.NoteTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.SecondAmountTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.SecondAmountTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.SecondAmountTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.SummaryTextBox.KeyDown, AddressOf Me.OnShortcutKeyDown
        AddHandler Me.SummaryTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.EntryAmountTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.EntryAmountTextBox.Validating, AddressOf Me.OnNameValidating
        AddHandler Me.EntryAmountTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.EntryAmountTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.UnitTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.UnitTextBox.Validating, AddressOf Me.OnClosingRefresh
        AddHandler Me.AccountComboBox.SelectedIndexChanged, AddressOf Me.OnItemChanged
        AddHandler Me.AccountComboBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.AccountComboBox.Enter, AddressOf Me.OnLoadGridRows
        AddHandler Me.AccountComboBox.Validating, AddressOf Me.OnRowSelectionChanged
        AddHandler Me.RateTextBox.TextChanged, AddressOf Me.OnStartDateChanged
        AddHandler Me.RateTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.RateTextBox.Validating, AddressOf Me.OnQuantityLeave
        AddHandler Me.RateTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.RateTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.cmbAmountType.Click, AddressOf Me.OnRefreshClicked
        AddHandler Me.ContactTextBox.DoubleClick, AddressOf Me.OnRefreshRequested
        AddHandler Me.ContactTextBox.KeyDown, AddressOf Me.OnKeyDownRefresh
        AddHandler Me.ContactTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.ContactTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.CityTextBox.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.CityTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.CityTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.AddressTextBox.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.AddressTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.AddressTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.TableLayoutPanel1.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.TableLayoutPanel1.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.TableLayoutPanel1.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.txtChequeNo.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.txtChequeNo.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.txtChequeNo.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.DtpChequeFrom.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.DtpChequeFrom.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.DtpChequeFrom.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.TotalTextBox.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.TotalTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.TotalTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me._filterComboBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.RvNoToolStripMenuItem.Click, AddressOf Me.OnFilterChanged
        AddHandler Me._nameTextBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me._nameTextBox.Validating, AddressOf Me.OnClosingCheckBalance
        AddHandler Me._nameTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me._nameTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.CodeTextBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.CodeTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.CodeTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.PrintToolStripMenuItem.Click, AddressOf Me.PreviewSummaryReport
        AddHandler Me.EntryGridView.CellValueChanged, AddressOf Me.OnCellValueChanged
        AddHandler Me.EntryGridView.KeyDown, AddressOf Me.OnEscapeKeyDown
        AddHandler Me.txtSupplier.Properties.PopupFilter, AddressOf Me.OnPopupFilter
        AddHandler Me.txtSupplier.Validating, AddressOf Me.OnClosingSave
        AddHandler Me.txtSupplier.Enter, AddressOf Me.OnSelectionChangedLookup
        AddHandler Me.ProductMenuItem.Click, AddressOf Me.OnPrintClicked
        AddHandler Me.ListGridView.Click, AddressOf Me.OnSelectionChanged
        AddHandler Me.ListGridView.DoubleClick, AddressOf Me.OnGridDoubleClick
        AddHandler Me.ListGridView.KeyUp, AddressOf Me.OnGridKeyDown
        AddHandler Me.ListGridView.KeyDown, AddressOf Me.OnKeyDownEditRow
        AddHandler Me.ExtraAmountTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ExtraAmountTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.ExtraAmountTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.FilterTextBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.FilterTextBox.DoubleClick, AddressOf Me.OnRecalculateClicked
        AddHandler Me.FilterTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.FilterTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.ReportTextBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.NumberTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.cmbCurrency.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ThirdRowCodeTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ReasonTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ReviewTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ReviewTextBox.Validating, AddressOf Me.OnConfirmSave
        AddHandler Me.ReviewTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.ReviewTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.CommentTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ApproverTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ApproverTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.ApproverTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.RequesterTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.DepartmentTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.DepartmentTextBox.Validating, AddressOf Me.OnCalculateAmounts
        AddHandler Me.DepartmentTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.DepartmentTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.LocationTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ZoneTextBox.Enter, AddressOf Me.OnShowSummaryClicked
        AddHandler Me.ZoneTextBox.DoubleClick, AddressOf Me.OnShowDetailClicked
        AddHandler Me.ZoneTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.ZoneTextBox.KeyDown, AddressOf Me.OnKeyDownClearFields
        AddHandler Me.ZoneTextBox.Validating, AddressOf Me.OnSourceChanged
        AddHandler Me.SectionTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.GradeTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.LevelTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.ShiftTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.WeightTextBox.KeyPress, AddressOf Me.OnNumericKeyPress2
        AddHandler Me.WeightTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.WeightTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.HeightTextBox.KeyPress, AddressOf Me.OnNumericKeyPress2
        AddHandler Me.HeightTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.HeightTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.WidthTextBox.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.DepthTextBox.KeyPress, AddressOf Me.OnNumericKeyPress2
        AddHandler Me.DepthTextBox.Enter, AddressOf Me.OnHighlightAquamarine
        AddHandler Me.DepthTextBox.Leave, AddressOf Me.OnHighlightWhite
        AddHandler Me.CancelToolStripMenuItem.Click, AddressOf Me.OnReportClicked
        AddHandler Me.HelpMenuItem.Click, AddressOf Me.OnOpenSettingsDialog
        AddHandler Me.StartTimePicker.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.EndTimePicker.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.ActiveCheckBox.CheckedChanged, AddressOf Me.OnToggleAllChecked
        AddHandler Me.SettingsMenuItem.Click, AddressOf Me.OnResetClicked
        AddHandler Me.AboutMenuItem.Click, AddressOf Me.OnCheckAccess
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents cms1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _idLabel As System.Windows.Forms.Label
    Friend WithEvents txtRefNo As System.Windows.Forms.Label
    Friend WithEvents txtManualNum As System.Windows.Forms.TextBox
    Friend WithEvents lblto As System.Windows.Forms.Label
    Friend WithEvents DTPFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RvNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblfrom As System.Windows.Forms.Label
    Friend NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbTransType As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblamount As System.Windows.Forms.Label
    Friend WithEvents txtDebit As System.Windows.Forms.TextBox
    Friend WithEvents _typeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TypeCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents RefNoCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents DateCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents FirstEntryLabel As System.Windows.Forms.Label
    Friend WithEvents FirstCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondEntryLabel As System.Windows.Forms.Label
    Friend WithEvents NoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents QuantityLabel As System.Windows.Forms.Label
    Friend WithEvents EntryAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UnitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HiddenInfoLabel As System.Windows.Forms.Label
    Friend WithEvents RateLabel As System.Windows.Forms.Label
    Friend WithEvents AccountComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents RateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents cmbRefType As System.Windows.Forms.Label
    Friend WithEvents DiscountLabel As System.Windows.Forms.Label
    Friend WithEvents TaxLabel As System.Windows.Forms.Label
    Friend WithEvents txtTran_No As System.Windows.Forms.Label
    Friend WithEvents ContactLabel As System.Windows.Forms.Label
    Friend WithEvents ContactTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PhoneLabel As System.Windows.Forms.Label
    Friend WithEvents _countLabel As System.Windows.Forms.Label
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents lblRemark As System.Windows.Forms.Label
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TextBox
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents DtpChequeFrom As System.Windows.Forms.TextBox
    Friend WithEvents TotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DetailsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ActiveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LotLabel As System.Windows.Forms.Label
    Friend WithEvents TrackLabel As System.Windows.Forms.Label
    Friend WithEvents StartTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents BatchLabel As System.Windows.Forms.Label
    Friend WithEvents EndTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents SerialLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WidthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cmbAmount As System.Windows.Forms.Label
    Friend WithEvents DepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GradeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DepthLabel As System.Windows.Forms.Label
    Friend WithEvents GradeLabel As System.Windows.Forms.Label
    Friend WithEvents SectionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SectionLabel As System.Windows.Forms.Label
    Friend WithEvents ShiftTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShiftLabel As System.Windows.Forms.Label
    Friend WithEvents LevelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WeightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LevelLabel As System.Windows.Forms.Label
    Friend WithEvents WeightLabel As System.Windows.Forms.Label
    Friend WithEvents FilterGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FilterCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents FilterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReportCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents ZoneCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents HiddenNoteLabel As System.Windows.Forms.Label
    Friend WithEvents ReportLabel As System.Windows.Forms.Label
    Friend WithEvents ReportTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.TextBox
    Friend WithEvents ThirdRowCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdRowLabel As System.Windows.Forms.Label
    Friend WithEvents ReasonTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReviewTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CommentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstRowLabel As System.Windows.Forms.Label
    Friend WithEvents ReviewLabel As System.Windows.Forms.Label
    Friend WithEvents ApproverTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RequesterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ApproverLabel As System.Windows.Forms.Label
    Friend WithEvents DepartmentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DepartmentLabel As System.Windows.Forms.Label
    Friend WithEvents LocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ZoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExtraAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExtraAmountLabel As System.Windows.Forms.Label
    Friend WithEvents HeightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProductLabel As System.Windows.Forms.Label
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents txtSupplier As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents EntryGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents EntryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LedgerLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents txtamount As System.Windows.Forms.Label
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RegionLabel As System.Windows.Forms.Label
    Friend WithEvents _filterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAmountType As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblTransNo As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents lblTransType As System.Windows.Forms.Button
    Friend WithEvents lblChequeNo As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents lblfromdate As System.Windows.Forms.Button
    Friend WithEvents txtDifTran_No As System.Windows.Forms.Button
    Friend WithEvents ListGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents ListGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

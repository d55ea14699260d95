Partial Class RecordEditorForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.DetailsGroup = New System.Windows.Forms.GroupBox
        Me._sourceLabel = New System.Windows.Forms.Label
        Me.RemarksLabel = New System.Windows.Forms.Label
        Me._statusBarLabel = New System.Windows.Forms.Label
        Me.EmailBox = New System.Windows.Forms.TextBox
        Me.SortCombo = New System.Windows.Forms.ComboBox
        Me.AmountLabel = New System.Windows.Forms.Label
        Me.DeliveryModeLabel = New System.Windows.Forms.Label
        Me._helpButton = New System.Windows.Forms.Button
        Me.CategoryCombo = New System.Windows.Forms.ComboBox
        Me.TitleLabel = New System.Windows.Forms.Label
        Me._endDateLabel = New System.Windows.Forms.Label
        Me.CodeLabel = New System.Windows.Forms.Label
        Me.ActionCombo = New System.Windows.Forms.ComboBox
        Me._categoryLabel = New System.Windows.Forms.Label
        Me._regionLabel = New System.Windows.Forms.Label
        Me.PartNoLabel = New System.Windows.Forms.Label
        Me.NameBox = New System.Windows.Forms.TextBox
        Me._productLabel = New System.Windows.Forms.Label
        Me._orderLabel = New System.Windows.Forms.Label
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.PhoneLabel = New System.Windows.Forms.Label
        Me.AddressBox = New System.Windows.Forms.TextBox
        Me.MobileLabel = New System.Windows.Forms.Label
        Me.MobileBox = New System.Windows.Forms.TextBox
        Me.NotesBox = New System.Windows.Forms.TextBox
        Me._amountLabel = New System.Windows.Forms.Label
        Me.RegNoBox = New System.Windows.Forms.TextBox
        Me.RegNoLabel = New System.Windows.Forms.Label
        Me.QuantityTextBox = New System.Windows.Forms.TextBox
        Me.DescriptionBox = New System.Windows.Forms.TextBox
        Me._firstHintLabel = New System.Windows.Forms.Label
        Me._notesLabel = New System.Windows.Forms.Label
        Me._referenceLabel = New System.Windows.Forms.Label
        Me._codeLabel = New System.Windows.Forms.Label
        Me._datePicker = New System.Windows.Forms.DateTimePicker
        Me.ActionCombo2 = New System.Windows.Forms.ComboBox
        Me.CodeTextBox = New System.Windows.Forms.TextBox
        Me._sortLabel = New System.Windows.Forms.Label
        Me.CloseButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        Me.EditButton = New System.Windows.Forms.Button
        Me.AddButton = New System.Windows.Forms.Button
        Me._pageLabel = New System.Windows.Forms.Label
        Me._countLabel = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.RecordGrid = New DevExpress.XtraGrid.GridControl
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._deleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._detailExportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainGrid = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.DetailTabs = New DevExpress.XtraTab.XtraTabControl
        Me.ListPage = New DevExpress.XtraTab.XtraTabPage
        Me.PrimaryGrid = New DevExpress.XtraGrid.GridControl
        Me._summaryContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._summaryCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.EditPage = New DevExpress.XtraTab.XtraTabPage
        Me.SecondaryGrid = New DevExpress.XtraGrid.GridControl
        Me._detailContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._detailCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DetailGrid = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.StartDate = New DevExpress.XtraEditors.DateEdit
        Me.EndDate = New DevExpress.XtraEditors.DateEdit
        Me._applyButton = New System.Windows.Forms.Button
        Me._rangeLabel = New System.Windows.Forms.Label
        Me.FilterCombo = New System.Windows.Forms.ComboBox
        Me._limitLabel = New System.Windows.Forms.Label
        Me._limitTextBox = New System.Windows.Forms.TextBox
        Me.DetailsGroup.SuspendLayout()
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailTabs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailTabs.SuspendLayout()
        Me.ListPage.SuspendLayout()
        CType(Me.PrimaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._summaryContextMenu.SuspendLayout()
        CType(Me.ListGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EditPage.SuspendLayout()
        CType(Me.SecondaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._detailContextMenu.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroup.Controls.Add(Me._sourceLabel)
        Me.DetailsGroup.Controls.Add(Me.RemarksLabel)
        Me.DetailsGroup.Controls.Add(Me._statusBarLabel)
        Me.DetailsGroup.Controls.Add(Me.EmailBox)
        Me.DetailsGroup.Controls.Add(Me.SortCombo)
        Me.DetailsGroup.Controls.Add(Me.AmountLabel)
        Me.DetailsGroup.Controls.Add(Me.DeliveryModeLabel)
        Me.DetailsGroup.Controls.Add(Me._helpButton)
        Me.DetailsGroup.Controls.Add(Me.CategoryCombo)
        Me.DetailsGroup.Controls.Add(Me.TitleLabel)
        Me.DetailsGroup.Controls.Add(Me._endDateLabel)
        Me.DetailsGroup.Controls.Add(Me.CodeLabel)
        Me.DetailsGroup.Controls.Add(Me.ActionCombo)
        Me.DetailsGroup.Controls.Add(Me._categoryLabel)
        Me.DetailsGroup.Controls.Add(Me._regionLabel)
        Me.DetailsGroup.Controls.Add(Me.PartNoLabel)
        Me.DetailsGroup.Controls.Add(Me.NameBox)
        Me.DetailsGroup.Controls.Add(Me._productLabel)
        Me.DetailsGroup.Controls.Add(Me._orderLabel)
        Me.DetailsGroup.Controls.Add(Me.UnitLabel)
        Me.DetailsGroup.Controls.Add(Me.PhoneLabel)
        Me.DetailsGroup.Controls.Add(Me.AddressBox)
        Me.DetailsGroup.Controls.Add(Me.MobileLabel)
        Me.DetailsGroup.Controls.Add(Me.MobileBox)
        Me.DetailsGroup.Controls.Add(Me.NotesBox)
        Me.DetailsGroup.Controls.Add(Me._amountLabel)
        Me.DetailsGroup.Controls.Add(Me.RegNoBox)
        Me.DetailsGroup.Controls.Add(Me.RegNoLabel)
        Me.DetailsGroup.Controls.Add(Me.QuantityTextBox)
        Me.DetailsGroup.Controls.Add(Me.DescriptionBox)
        Me.DetailsGroup.Controls.Add(Me._firstHintLabel)
        Me.DetailsGroup.Controls.Add(Me._notesLabel)
        Me.DetailsGroup.Controls.Add(Me._referenceLabel)
        Me.DetailsGroup.Controls.Add(Me._codeLabel)
        Me.DetailsGroup.Controls.Add(Me._datePicker)
        Me.DetailsGroup.Controls.Add(Me.ActionCombo2)
        Me.DetailsGroup.Controls.Add(Me.CodeTextBox)
        Me.DetailsGroup.Controls.Add(Me._sortLabel)
        Me.DetailsGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroup.Location = New System.Drawing.Point(6, 3)
        Me.DetailsGroup.Name = "grHdr"
        Me.DetailsGroup.Size = New System.Drawing.Size(1133, 169)
        Me.DetailsGroup.TabIndex = 1
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "GroupBox1"
        '
        '_sourceLabel
        '
        Me._sourceLabel.AutoSize = True
        Me._sourceLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._sourceLabel.ForeColor = System.Drawing.Color.Black
        Me._sourceLabel.Location = New System.Drawing.Point(427, 120)
        Me._sourceLabel.Name = "lblBookingNumber"
        Me._sourceLabel.Size = New System.Drawing.Size(107, 13)
        Me._sourceLabel.TabIndex = 487
        Me._sourceLabel.Text = "Booking Number :"
        Me._sourceLabel.Visible = False
        '
        'RemarksLabel
        '
        Me.RemarksLabel.AutoSize = True
        Me.RemarksLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksLabel.ForeColor = System.Drawing.Color.Black
        Me.RemarksLabel.Location = New System.Drawing.Point(6, 146)
        Me.RemarksLabel.Name = "Label6"
        Me.RemarksLabel.Size = New System.Drawing.Size(60, 13)
        Me.RemarksLabel.TabIndex = 182
        Me.RemarksLabel.Text = "Remarks"
        '
        '_statusBarLabel
        '
        Me._statusBarLabel.AutoSize = True
        Me._statusBarLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusBarLabel.ForeColor = System.Drawing.Color.Black
        Me._statusBarLabel.Location = New System.Drawing.Point(618, 96)
        Me._statusBarLabel.Name = "Label12"
        Me._statusBarLabel.Size = New System.Drawing.Size(50, 13)
        Me._statusBarLabel.TabIndex = 486
        Me._statusBarLabel.Text = "Driver HP"
        '
        'EmailBox
        '
        Me.EmailBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EmailBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailBox.Location = New System.Drawing.Point(121, 142)
        Me.EmailBox.MaxLength = 250
        Me.EmailBox.Name = "txtRemarks"
        Me.EmailBox.Size = New System.Drawing.Size(300, 21)
        Me.EmailBox.TabIndex = 12
        '
        'SortCombo
        '
        Me.SortCombo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SortCombo.FormattingEnabled = True
        Me.SortCombo.Items.AddRange(New Object() {"Fleet", "Owner"})
        Me.SortCombo.Location = New System.Drawing.Point(496, 142)
        Me.SortCombo.Name = "cmbVehicleCategory"
        Me.SortCombo.Size = New System.Drawing.Size(99, 21)
        Me.SortCombo.TabIndex = 13
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(678, 96)
        Me.AmountLabel.Name = "Label11"
        Me.AmountLabel.Size = New System.Drawing.Size(104, 13)
        Me.AmountLabel.TabIndex = 485
        Me.AmountLabel.Text = "Driver License No"
        '
        'DeliveryModeLabel
        '
        Me.DeliveryModeLabel.AutoSize = True
        Me.DeliveryModeLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeliveryModeLabel.ForeColor = System.Drawing.Color.Black
        Me.DeliveryModeLabel.Location = New System.Drawing.Point(425, 146)
        Me.DeliveryModeLabel.Name = "LabelV2"
        Me.DeliveryModeLabel.Size = New System.Drawing.Size(70, 13)
        Me.DeliveryModeLabel.TabIndex = 184
        Me.DeliveryModeLabel.Text = "Delivery Mode"
        '
        '_helpButton
        '
        Me._helpButton.BackColor = System.Drawing.SystemColors.Control
        Me._helpButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpButton.Location = New System.Drawing.Point(867, 134)
        Me._helpButton.Name = "btnLoadVoucherDetails"
        Me._helpButton.Size = New System.Drawing.Size(99, 29)
        Me._helpButton.TabIndex = 8
        Me._helpButton.Text = "Voucher Info"
        Me._helpButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._helpButton.UseVisualStyleBackColor = False
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.FormattingEnabled = True
        Me.CategoryCombo.Location = New System.Drawing.Point(121, 42)
        Me.CategoryCombo.Name = "cmbBookingFrom"
        Me.CategoryCombo.Size = New System.Drawing.Size(300, 21)
        Me.CategoryCombo.TabIndex = 3
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Maroon
        Me.TitleLabel.Location = New System.Drawing.Point(496, 41)
        Me.TitleLabel.Name = "txtBookingCrefo"
        Me.TitleLabel.Size = New System.Drawing.Size(99, 22)
        Me.TitleLabel.TabIndex = 484
        Me.TitleLabel.Text = "Imp/Exp"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_endDateLabel
        '
        Me._endDateLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._endDateLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._endDateLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._endDateLabel.ForeColor = System.Drawing.Color.Maroon
        Me._endDateLabel.Location = New System.Drawing.Point(767, 16)
        Me._endDateLabel.Name = "txtMovtRefNo"
        Me._endDateLabel.Size = New System.Drawing.Size(89, 22)
        Me._endDateLabel.TabIndex = 483
        Me._endDateLabel.Text = "MOVT Ref"
        Me._endDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CodeLabel
        '
        Me.CodeLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Maroon
        Me.CodeLabel.Location = New System.Drawing.Point(496, 91)
        Me.CodeLabel.Name = "txtLpo"
        Me.CodeLabel.Size = New System.Drawing.Size(99, 22)
        Me.CodeLabel.TabIndex = 482
        Me.CodeLabel.Text = "LPO Number"
        Me.CodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ActionCombo
        '
        Me.ActionCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionCombo.FormattingEnabled = True
        Me.ActionCombo.Location = New System.Drawing.Point(291, 17)
        Me.ActionCombo.Name = "cmbagent"
        Me.ActionCombo.Size = New System.Drawing.Size(130, 21)
        Me.ActionCombo.TabIndex = 1
        Me.ActionCombo.Visible = False
        '
        '_categoryLabel
        '
        Me._categoryLabel.AutoSize = True
        Me._categoryLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryLabel.ForeColor = System.Drawing.Color.Black
        Me._categoryLabel.Location = New System.Drawing.Point(540, 71)
        Me._categoryLabel.Name = "Label4"
        Me._categoryLabel.Size = New System.Drawing.Size(28, 13)
        Me._categoryLabel.TabIndex = 187
        Me._categoryLabel.Text = "Part"
        Me._categoryLabel.Visible = False
        '
        '_regionLabel
        '
        Me._regionLabel.AutoSize = True
        Me._regionLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._regionLabel.ForeColor = System.Drawing.Color.Black
        Me._regionLabel.Location = New System.Drawing.Point(304, 71)
        Me._regionLabel.Name = "Label3"
        Me._regionLabel.Size = New System.Drawing.Size(87, 13)
        Me._regionLabel.TabIndex = 87
        Me._regionLabel.Text = "Unloading point"
        Me._regionLabel.Visible = False
        '
        'PartNoLabel
        '
        Me.PartNoLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PartNoLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PartNoLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartNoLabel.ForeColor = System.Drawing.Color.Maroon
        Me.PartNoLabel.Location = New System.Drawing.Point(266, 117)
        Me.PartNoLabel.Name = "txtPartNo"
        Me.PartNoLabel.Size = New System.Drawing.Size(50, 21)
        Me.PartNoLabel.TabIndex = 185
        Me.PartNoLabel.Text = "00"
        Me.PartNoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PartNoLabel.Visible = False
        '
        'NameBox
        '
        Me.NameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameBox.Location = New System.Drawing.Point(681, 42)
        Me.NameBox.MaxLength = 15
        Me.NameBox.Name = "txtRefNo1"
        Me.NameBox.Size = New System.Drawing.Size(80, 21)
        Me.NameBox.TabIndex = 10
        Me.NameBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_productLabel
        '
        Me._productLabel.AutoSize = True
        Me._productLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._productLabel.ForeColor = System.Drawing.Color.Black
        Me._productLabel.Location = New System.Drawing.Point(617, 46)
        Me._productLabel.Name = "Label13"
        Me._productLabel.Size = New System.Drawing.Size(62, 13)
        Me._productLabel.TabIndex = 176
        Me._productLabel.Text = "Invoice No"
        '
        '_orderLabel
        '
        Me._orderLabel.AutoSize = True
        Me._orderLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._orderLabel.ForeColor = System.Drawing.Color.Black
        Me._orderLabel.Location = New System.Drawing.Point(603, 14)
        Me._orderLabel.Name = "Label14"
        Me._orderLabel.Size = New System.Drawing.Size(12, 104)
        Me._orderLabel.TabIndex = 174
        Me._orderLabel.Text = ":"
        '
        'UnitLabel
        '
        Me.UnitLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UnitLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UnitLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabel.ForeColor = System.Drawing.Color.Maroon
        Me.UnitLabel.Location = New System.Drawing.Point(266, 92)
        Me.UnitLabel.Name = "txtCountryofloading"
        Me.UnitLabel.Size = New System.Drawing.Size(50, 21)
        Me.UnitLabel.TabIndex = 173
        Me.UnitLabel.Text = "516"
        Me.UnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UnitLabel.Visible = False
        '
        'PhoneLabel
        '
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.PhoneLabel.Location = New System.Drawing.Point(6, 121)
        Me.PhoneLabel.Name = "Label16"
        Me.PhoneLabel.Size = New System.Drawing.Size(70, 13)
        Me.PhoneLabel.TabIndex = 172
        Me.PhoneLabel.Text = "Cell Phone 1"
        '
        'AddressBox
        '
        Me.AddressBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AddressBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(121, 117)
        Me.AddressBox.MaxLength = 100
        Me.AddressBox.Name = "txtTelePhone1"
        Me.AddressBox.ReadOnly = True
        Me.AddressBox.Size = New System.Drawing.Size(300, 21)
        Me.AddressBox.TabIndex = 7
        '
        'MobileLabel
        '
        Me.MobileLabel.AutoSize = True
        Me.MobileLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileLabel.ForeColor = System.Drawing.Color.Black
        Me.MobileLabel.Location = New System.Drawing.Point(6, 96)
        Me.MobileLabel.Name = "Label17"
        Me.MobileLabel.Size = New System.Drawing.Size(83, 13)
        Me.MobileLabel.TabIndex = 170
        Me.MobileLabel.Text = "Driver Mobile"
        '
        'MobileBox
        '
        Me.MobileBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.MobileBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileBox.Location = New System.Drawing.Point(121, 92)
        Me.MobileBox.MaxLength = 100
        Me.MobileBox.Name = "txtMobile"
        Me.MobileBox.ReadOnly = True
        Me.MobileBox.Size = New System.Drawing.Size(300, 21)
        Me.MobileBox.TabIndex = 6
        '
        'NotesBox
        '
        Me.NotesBox.BackColor = System.Drawing.Color.PaleGreen
        Me.NotesBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NotesBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesBox.Location = New System.Drawing.Point(681, 67)
        Me.NotesBox.MaxLength = 15
        Me.NotesBox.Name = "txtStckNo"
        Me.NotesBox.ReadOnly = True
        Me.NotesBox.Size = New System.Drawing.Size(80, 21)
        Me.NotesBox.TabIndex = 11
        Me.NotesBox.TabStop = False
        Me.NotesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_amountLabel
        '
        Me._amountLabel.AutoSize = True
        Me._amountLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountLabel.ForeColor = System.Drawing.Color.Black
        Me._amountLabel.Location = New System.Drawing.Point(618, 71)
        Me._amountLabel.Name = "Label19"
        Me._amountLabel.Size = New System.Drawing.Size(61, 13)
        Me._amountLabel.TabIndex = 157
        Me._amountLabel.Text = "StockNo1"
        '
        'RegNoBox
        '
        Me.RegNoBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegNoBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegNoBox.Location = New System.Drawing.Point(681, 17)
        Me.RegNoBox.MaxLength = 15
        Me.RegNoBox.Name = "txtRefNo2"
        Me.RegNoBox.Size = New System.Drawing.Size(80, 21)
        Me.RegNoBox.TabIndex = 9
        Me.RegNoBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RegNoLabel
        '
        Me.RegNoLabel.AutoSize = True
        Me.RegNoLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegNoLabel.ForeColor = System.Drawing.Color.Black
        Me.RegNoLabel.Location = New System.Drawing.Point(617, 21)
        Me.RegNoLabel.Name = "Label21"
        Me.RegNoLabel.Size = New System.Drawing.Size(51, 13)
        Me.RegNoLabel.TabIndex = 154
        Me.RegNoLabel.Text = "Reg No"
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.QuantityTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityTextBox.Location = New System.Drawing.Point(296, 67)
        Me.QuantityTextBox.MaxLength = 8
        Me.QuantityTextBox.Name = "txtBookingNo"
        Me.QuantityTextBox.Size = New System.Drawing.Size(125, 21)
        Me.QuantityTextBox.TabIndex = 5
        Me.QuantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DescriptionBox
        '
        Me.DescriptionBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DescriptionBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionBox.Location = New System.Drawing.Point(496, 67)
        Me.DescriptionBox.MaxLength = 2
        Me.DescriptionBox.Name = "txtScanID"
        Me.DescriptionBox.Size = New System.Drawing.Size(38, 21)
        Me.DescriptionBox.TabIndex = 4
        Me.DescriptionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DescriptionBox.Visible = False
        '
        '_firstHintLabel
        '
        Me._firstHintLabel.AutoSize = True
        Me._firstHintLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._firstHintLabel.ForeColor = System.Drawing.Color.Black
        Me._firstHintLabel.Location = New System.Drawing.Point(223, 71)
        Me._firstHintLabel.Name = "Label22"
        Me._firstHintLabel.Size = New System.Drawing.Size(74, 13)
        Me._firstHintLabel.TabIndex = 151
        Me._firstHintLabel.Text = "Booking No"
        '
        '_notesLabel
        '
        Me._notesLabel.AutoSize = True
        Me._notesLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._notesLabel.ForeColor = System.Drawing.Color.Black
        Me._notesLabel.Location = New System.Drawing.Point(461, 21)
        Me._notesLabel.Name = "Label23"
        Me._notesLabel.Size = New System.Drawing.Size(34, 13)
        Me._notesLabel.TabIndex = 140
        Me._notesLabel.Text = "Date"
        '
        '_referenceLabel
        '
        Me._referenceLabel.AutoSize = True
        Me._referenceLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._referenceLabel.ForeColor = System.Drawing.Color.Black
        Me._referenceLabel.Location = New System.Drawing.Point(6, 46)
        Me._referenceLabel.Name = "Label24"
        Me._referenceLabel.Size = New System.Drawing.Size(78, 13)
        Me._referenceLabel.TabIndex = 139
        Me._referenceLabel.Text = "Booking From"
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(6, 21)
        Me._codeLabel.Name = "Label20"
        Me._codeLabel.Size = New System.Drawing.Size(72, 13)
        Me._codeLabel.TabIndex = 87
        Me._codeLabel.Text = "Booking Ref"
        '
        '_datePicker
        '
        Me._datePicker.CustomFormat = "dd MMM yyyy"
        Me._datePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._datePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._datePicker.Location = New System.Drawing.Point(496, 17)
        Me._datePicker.Name = "dtpDate"
        Me._datePicker.Size = New System.Drawing.Size(99, 21)
        Me._datePicker.TabIndex = 2
        '
        'ActionCombo2
        '
        Me.ActionCombo2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionCombo2.FormattingEnabled = True
        Me.ActionCombo2.Items.AddRange(New Object() {"IMPORT", "EXPORT", "PICKUP", "DELIVERY", "Agent Transfer (D)", "Agent Transfer (C)"})
        Me.ActionCombo2.Location = New System.Drawing.Point(121, 17)
        Me.ActionCombo2.Name = "cmbTranstype"
        Me.ActionCombo2.Size = New System.Drawing.Size(161, 21)
        Me.ActionCombo2.TabIndex = 0
        '
        'CodeTextBox
        '
        Me.CodeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(121, 67)
        Me.CodeTextBox.MaxLength = 20
        Me.CodeTextBox.Name = "txtTRLR"
        Me.CodeTextBox.ReadOnly = True
        Me.CodeTextBox.Size = New System.Drawing.Size(100, 21)
        Me.CodeTextBox.TabIndex = 4
        Me.CodeTextBox.TabStop = False
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_sortLabel
        '
        Me._sortLabel.AutoSize = True
        Me._sortLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._sortLabel.ForeColor = System.Drawing.Color.Black
        Me._sortLabel.Location = New System.Drawing.Point(6, 71)
        Me._sortLabel.Name = "Label25"
        Me._sortLabel.Size = New System.Drawing.Size(56, 13)
        Me._sortLabel.TabIndex = 28
        Me._sortLabel.Text = "Trailer No"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = ImageResources.save
        Me.CloseButton.Location = New System.Drawing.Point(385, 625)
        Me.CloseButton.Name = "btnDelete"
        Me.CloseButton.Size = New System.Drawing.Size(72, 29)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = "Delete"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Image = ImageResources.Add
        Me.DeleteButton.Location = New System.Drawing.Point(81, 625)
        Me.DeleteButton.Name = "btnAdd"
        Me.DeleteButton.Size = New System.Drawing.Size(72, 29)
        Me.DeleteButton.TabIndex = 3
        Me.DeleteButton.Text = "Add"
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Image = ImageResources.Exit1
        Me.CancelButton.Location = New System.Drawing.Point(306, 625)
        Me.CancelButton.Name = "btnClose"
        Me.CancelButton.Size = New System.Drawing.Size(74, 29)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Text = "Close"
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrintButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Image = ImageResources.Preview1
        Me.PrintButton.Location = New System.Drawing.Point(231, 625)
        Me.PrintButton.Name = "btnPreview"
        Me.PrintButton.Size = New System.Drawing.Size(72, 29)
        Me.PrintButton.TabIndex = 5
        Me.PrintButton.Text = "Preview"
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.BackColor = System.Drawing.SystemColors.Control
        Me.EditButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Image = ImageResources.EditItem
        Me.EditButton.Location = New System.Drawing.Point(156, 625)
        Me.EditButton.Name = "btnUpdate"
        Me.EditButton.Size = New System.Drawing.Size(72, 29)
        Me.EditButton.TabIndex = 4
        Me.EditButton.Text = "Edit"
        Me.EditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EditButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = ImageResources.NewItem
        Me.AddButton.Location = New System.Drawing.Point(6, 625)
        Me.AddButton.Name = "BtnNew"
        Me.AddButton.Size = New System.Drawing.Size(72, 29)
        Me.AddButton.TabIndex = 0
        Me.AddButton.Text = "New"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        '_pageLabel
        '
        Me._pageLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._pageLabel.AutoSize = True
        Me._pageLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pageLabel.ForeColor = System.Drawing.Color.Black
        Me._pageLabel.Location = New System.Drawing.Point(564, 617)
        Me._pageLabel.Name = "Label57"
        Me._pageLabel.Size = New System.Drawing.Size(20, 13)
        Me._pageLabel.TabIndex = 100
        Me._pageLabel.Text = "TO"
        '
        '_countLabel
        '
        Me._countLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._countLabel.AutoSize = True
        Me._countLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._countLabel.ForeColor = System.Drawing.Color.Black
        Me._countLabel.Location = New System.Drawing.Point(459, 617)
        Me._countLabel.Name = "Label56"
        Me._countLabel.Size = New System.Drawing.Size(36, 13)
        Me._countLabel.TabIndex = 99
        Me._countLabel.Text = "FROM"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(475, 514)
        Me.StatusLabel.Name = "Label7"
        Me.StatusLabel.Size = New System.Drawing.Size(27, 13)
        Me.StatusLabel.TabIndex = 194
        Me.StatusLabel.Text = "Pod"
        Me.StatusLabel.Visible = False
        '
        'RecordGrid
        '
        Me.RecordGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RecordGrid.ContextMenuStrip = Me._gridContextMenu
        Me.RecordGrid.Location = New System.Drawing.Point(6, 402)
        Me.RecordGrid.LookAndFeel.SkinName = "Blue"
        Me.RecordGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RecordGrid.MainView = Me.MainGrid
        Me.RecordGrid.Name = "AgentCrefoGridView"
        Me.RecordGrid.Size = New System.Drawing.Size(1133, 212)
        Me.RecordGrid.TabIndex = 1
        Me.RecordGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGrid})
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._deleteMenuItem, Me._exportMenuItem, Me._detailExportMenuItem})
        Me._gridContextMenu.Name = "ContextMenuStrip1"
        Me._gridContextMenu.Size = New System.Drawing.Size(181, 92)
        '
        '_deleteMenuItem
        '
        Me._deleteMenuItem.Name = "GridViewDeleteToolStripMenuItem"
        Me._deleteMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._deleteMenuItem.Text = "Grid View Delete"
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "GridViewRefreshToolStripMenuItem"
        Me._exportMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._exportMenuItem.Text = "Grid View Refresh"
        '
        '_detailExportMenuItem
        '
        Me._detailExportMenuItem.Name = "ClearSearchCriteriaToolStripMenuItem"
        Me._detailExportMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._detailExportMenuItem.Text = "Clear Search Criteria"
        '
        'MainGrid
        '
        Me.MainGrid.GridControl = Me.RecordGrid
        Me.MainGrid.Name = "GridViewAgentCrefo"
        Me.MainGrid.OptionsBehavior.Editable = False
        Me.MainGrid.OptionsBehavior.ReadOnly = True
        Me.MainGrid.OptionsView.ShowAutoFilterRow = True
        Me.MainGrid.OptionsView.ShowFooter = True
        Me.MainGrid.OptionsView.ShowGroupPanel = False
        '
        'DetailTabs
        '
        Me.DetailTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailTabs.Enabled = False
        Me.DetailTabs.Location = New System.Drawing.Point(6, 178)
        Me.DetailTabs.Name = "tbLorryDetails"
        Me.DetailTabs.SelectedTabPage = Me.ListPage
        Me.DetailTabs.Size = New System.Drawing.Size(1133, 218)
        Me.DetailTabs.TabIndex = 195
        Me.DetailTabs.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.ListPage, Me.EditPage})
        '
        'ListPage
        '
        Me.ListPage.Controls.Add(Me.PrimaryGrid)
        Me.ListPage.Name = "tpVehicleList"
        Me.ListPage.Size = New System.Drawing.Size(1127, 190)
        Me.ListPage.Text = "Vehicle Info"
        '
        'PrimaryGrid
        '
        Me.PrimaryGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrimaryGrid.ContextMenuStrip = Me._summaryContextMenu
        Me.PrimaryGrid.Location = New System.Drawing.Point(0, 0)
        Me.PrimaryGrid.LookAndFeel.SkinName = "The Asphalt World"
        Me.PrimaryGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PrimaryGrid.MainView = Me.ListGridView
        Me.PrimaryGrid.Name = "VehicleGridView"
        Me.PrimaryGrid.Size = New System.Drawing.Size(1127, 190)
        Me.PrimaryGrid.TabIndex = 1
        Me.PrimaryGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ListGridView})
        '
        '_summaryContextMenu
        '
        Me._summaryContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._summaryCopyMenuItem})
        Me._summaryContextMenu.Name = "ContextMenuStrip1"
        Me._summaryContextMenu.Size = New System.Drawing.Size(165, 26)
        '
        '_summaryCopyMenuItem
        '
        Me._summaryCopyMenuItem.Name = "GridViewRefreshToolStripMenuItem"
        Me._summaryCopyMenuItem.Size = New System.Drawing.Size(164, 22)
        Me._summaryCopyMenuItem.Text = "Grid View Refresh"
        '
        'ListGridView
        '
        Me.ListGridView.GridControl = Me.PrimaryGrid
        Me.ListGridView.Name = "GridViewVehicle"
        Me.ListGridView.OptionsView.ShowAutoFilterRow = True
        Me.ListGridView.OptionsView.ShowGroupPanel = False
        '
        'EditPage
        '
        Me.EditPage.Controls.Add(Me.SecondaryGrid)
        Me.EditPage.Name = "tpMonthlyCrefo"
        Me.EditPage.Size = New System.Drawing.Size(1127, 190)
        Me.EditPage.Text = "Month-END Additional Vehicle info"
        '
        'SecondaryGrid
        '
        Me.SecondaryGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryGrid.ContextMenuStrip = Me._detailContextMenu
        Me.SecondaryGrid.Location = New System.Drawing.Point(0, 0)
        Me.SecondaryGrid.LookAndFeel.SkinName = "iMaginary"
        Me.SecondaryGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SecondaryGrid.MainView = Me.DetailGrid
        Me.SecondaryGrid.Name = "VehicleMonthlyCrefoGridView"
        Me.SecondaryGrid.Size = New System.Drawing.Size(1127, 190)
        Me.SecondaryGrid.TabIndex = 2
        Me.SecondaryGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailGrid})
        '
        '_detailContextMenu
        '
        Me._detailContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._detailCopyMenuItem})
        Me._detailContextMenu.Name = "ContextMenuStrip1"
        Me._detailContextMenu.Size = New System.Drawing.Size(179, 26)
        '
        '_detailCopyMenuItem
        '
        Me._detailCopyMenuItem.Name = "GridViewDeleteToolStripMenuItem1"
        Me._detailCopyMenuItem.Size = New System.Drawing.Size(178, 22)
        Me._detailCopyMenuItem.Text = "Grid View Delete"
        '
        'DetailGrid
        '
        Me.DetailGrid.GridControl = Me.SecondaryGrid
        Me.DetailGrid.Name = "GridViewVehicleMonthlyCrefo"
        Me.DetailGrid.OptionsView.ShowAutoFilterRow = True
        Me.DetailGrid.OptionsView.ShowGroupPanel = False
        '
        'StartDate
        '
        Me.StartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StartDate.EditValue = New Date(2019, 8, 1, 13, 19, 0, 0)
        Me.StartDate.Location = New System.Drawing.Point(462, 633)
        Me.StartDate.Name = "entLoadStartTime"
        Me.StartDate.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDate.Properties.Appearance.Options.UseFont = True
        Me.StartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StartDate.Properties.LookAndFeel.SkinName = "The Asphalt World"
        Me.StartDate.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.StartDate.Properties.Mask.EditMask = "HH:mm"
        Me.StartDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.StartDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.StartDate.Size = New System.Drawing.Size(100, 22)
        Me.StartDate.TabIndex = 196
        '
        'EndDate
        '
        Me.EndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EndDate.EditValue = New Date(2019, 8, 1, 13, 19, 0, 0)
        Me.EndDate.Location = New System.Drawing.Point(567, 633)
        Me.EndDate.Name = "ent2"
        Me.EndDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDate.Properties.Appearance.Options.UseFont = True
        Me.EndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EndDate.Properties.LookAndFeel.SkinName = "Blue"
        Me.EndDate.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EndDate.Properties.Mask.EditMask = "HH:mm"
        Me.EndDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.EndDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.EndDate.Size = New System.Drawing.Size(100, 22)
        Me.EndDate.TabIndex = 197
        '
        '_applyButton
        '
        Me._applyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._applyButton.BackColor = System.Drawing.SystemColors.Control
        Me._applyButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._applyButton.Image = ImageResources.Approve
        Me._applyButton.Location = New System.Drawing.Point(1060, 625)
        Me._applyButton.Name = "btnApprove"
        Me._applyButton.Size = New System.Drawing.Size(79, 29)
        Me._applyButton.TabIndex = 198
        Me._applyButton.Text = "Approve"
        Me._applyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._applyButton.UseVisualStyleBackColor = False
        '
        '_rangeLabel
        '
        Me._rangeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._rangeLabel.AutoSize = True
        Me._rangeLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rangeLabel.ForeColor = System.Drawing.Color.Black
        Me._rangeLabel.Location = New System.Drawing.Point(670, 617)
        Me._rangeLabel.Name = "Label1"
        Me._rangeLabel.Size = New System.Drawing.Size(72, 13)
        Me._rangeLabel.TabIndex = 200
        Me._rangeLabel.Text = "Driver Code"
        '
        'FilterCombo
        '
        Me.FilterCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FilterCombo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCombo.FormattingEnabled = True
        Me.FilterCombo.Location = New System.Drawing.Point(673, 634)
        Me.FilterCombo.Name = "cmbDriverCode"
        Me.FilterCombo.Size = New System.Drawing.Size(160, 21)
        Me.FilterCombo.TabIndex = 199
        '
        '_limitLabel
        '
        Me._limitLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._limitLabel.AutoSize = True
        Me._limitLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._limitLabel.ForeColor = System.Drawing.Color.Black
        Me._limitLabel.Location = New System.Drawing.Point(836, 617)
        Me._limitLabel.Name = "Label2"
        Me._limitLabel.Size = New System.Drawing.Size(83, 13)
        Me._limitLabel.TabIndex = 202
        Me._limitLabel.Text = "Uploading ref"
        '
        '_limitTextBox
        '
        Me._limitTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._limitTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._limitTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._limitTextBox.Location = New System.Drawing.Point(839, 634)
        Me._limitTextBox.MaxLength = 100
        Me._limitTextBox.Name = "txtUploadngRef"
        Me._limitTextBox.Size = New System.Drawing.Size(164, 21)
        Me._limitTextBox.TabIndex = 201
        '
        'BookingLorry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 661)
        Me.Controls.Add(Me._limitLabel)
        Me.Controls.Add(Me._limitTextBox)
        Me.Controls.Add(Me._rangeLabel)
        Me.Controls.Add(Me.FilterCombo)
        Me.Controls.Add(Me._applyButton)
        Me.Controls.Add(Me.EndDate)
        Me.Controls.Add(Me.StartDate)
        Me.Controls.Add(Me.DetailTabs)
        Me.Controls.Add(Me._pageLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me._countLabel)
        Me.Controls.Add(Me.RecordGrid)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.DetailsGroup)
        Me.Name = "BookingLorry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agent Collection requests"
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailTabs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailTabs.ResumeLayout(False)
        Me.ListPage.ResumeLayout(False)
        CType(Me.PrimaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._summaryContextMenu.ResumeLayout(False)
        CType(Me.ListGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EditPage.ResumeLayout(False)
        CType(Me.SecondaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._detailContextMenu.ResumeLayout(False)
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.Load, AddressOf Me.OnFormLoad
        AddHandler Me.ActionCombo.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.ActionCombo.Enter, AddressOf Me.InitializeSelection
        AddHandler Me.ActionCombo.SelectedIndexChanged, AddressOf Me.ApplyTypeDefaults
        AddHandler Me.ActionCombo.Validating, AddressOf Me.UpdateControlAvailability
        AddHandler Me._categoryLabel.TextChanged, AddressOf Me.ToggleControlsByMode
        AddHandler Me.SortCombo.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.SortCombo.Enter, AddressOf Me.InitializeSelection
        AddHandler Me.NameBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.AddressBox.KeyDown, AddressOf Me.OnKeyDown
        AddHandler Me.AddressBox.DoubleClick, AddressOf Me.OnHelpClick
        AddHandler Me.AddressBox.KeyPress, AddressOf Me.OnKeyPress
        AddHandler Me.MobileBox.KeyPress, AddressOf Me.OnKeyPress
        AddHandler Me.MobileBox.DoubleClick, AddressOf Me.OnTabChanged
        AddHandler Me.MobileBox.KeyDown, AddressOf Me.OnShortcutKeyDown
        AddHandler Me.MobileBox.Validating, AddressOf Me.SetPrintHeader
        AddHandler Me.EmailBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.NotesBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.RegNoBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.RegNoBox.Validating, AddressOf Me.RecalculateTotals
        AddHandler Me.QuantityTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.QuantityTextBox.Enter, AddressOf Me.ValidateComboSelections
        AddHandler Me.QuantityTextBox.Validating, AddressOf Me.FormatAmountLabel
        AddHandler Me._datePicker.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me._datePicker.KeyDown, AddressOf Me.HandleSaveShortcut
        AddHandler Me.ActionCombo2.Validating, AddressOf Me.OnKindChanged
        AddHandler Me.ActionCombo2.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.ActionCombo2.Enter, AddressOf Me.InitializeSelection
        AddHandler Me.ActionCombo2.SelectedIndexChanged, AddressOf Me.UpdateNextButtonState
        AddHandler Me.CodeTextBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.CategoryCombo.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.CategoryCombo.Enter, AddressOf Me.InitializeSelection
        AddHandler Me.CategoryCombo.Validating, AddressOf Me.SetDetailHeader
        AddHandler Me.CloseButton.Click, AddressOf Me.OnCloseClick
        AddHandler Me.DeleteButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.CancelButton.Click, AddressOf Me.OnCancelClick
        AddHandler Me.PrintButton.Click, AddressOf Me.OnRemoveClick
        AddHandler Me.EditButton.Click, AddressOf Me.OnSaveClick
        AddHandler Me.AddButton.Click, AddressOf Me.OnEditClick
        AddHandler Me._helpButton.Click, AddressOf Me.OnPrintClick
        AddHandler Me.RecordGrid.Click, AddressOf Me.RefreshOnTextChanged
        AddHandler Me.MainGrid.KeyUp, AddressOf Me.RefreshOnKeyUp
        AddHandler Me.MainGrid.DoubleClick, AddressOf Me.ValidateAndSave
        AddHandler Me.MainGrid.KeyDown, AddressOf Me.EditItemOnF2
        AddHandler Me.ListGridView.CellValueChanged, AddressOf Me.OnGridCellValueChanged
        AddHandler Me.ListGridView.KeyDown, AddressOf Me.EditHeaderOnF2
        AddHandler Me.DetailGrid.KeyDown, AddressOf Me.HandleGridKeyDown
        AddHandler Me.StartDate.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.EndDate.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me._applyButton.Click, AddressOf Me.ClearReportView
        AddHandler Me._deleteMenuItem.Click, AddressOf Me.PrintSelectedRecord
        AddHandler Me._exportMenuItem.Click, AddressOf Me.ExportSelectedRecord
        AddHandler Me.FilterCombo.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me.FilterCombo.Enter, AddressOf Me.InitializeSelection
        AddHandler Me._limitTextBox.KeyPress, AddressOf Me.OnNameKeyPress
        AddHandler Me._limitTextBox.TextChanged, AddressOf Me.ShowDefaultReport
        AddHandler Me._summaryCopyMenuItem.Click, AddressOf Me.OpenHeaderEditor
        AddHandler Me._detailCopyMenuItem.Click, AddressOf Me.OpenDetailEditor
        AddHandler Me._detailExportMenuItem.Click, AddressOf Me.OpenSearchDialog
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

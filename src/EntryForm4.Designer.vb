Partial Class EntryForm4
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TreeMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExpandItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollapseItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebtLabel = New System.Windows.Forms.Label()
        Me.GoodsNoteLabel = New System.Windows.Forms.Label()
        Me.GoodsNoteTextBox = New System.Windows.Forms.TextBox()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.FromPicker = New System.Windows.Forms.DateTimePicker()
        Me.BeginPicker = New System.Windows.Forms.DateTimePicker()
        Me.RecordMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ConfirmReceiptItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiptDetailItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoiceInfoItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowInfoItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideInfoItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me.PhoneTextBox = New System.Windows.Forms.TextBox()
        Me.EndPicker = New System.Windows.Forms.DateTimePicker()
        Me.ReceiptDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ReceiptNoLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.ReceiptTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.SpecTextBox = New System.Windows.Forms.TextBox()
        Me.RegionTextBox = New System.Windows.Forms.TextBox()
        Me.SpecLabel = New System.Windows.Forms.Label()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.AmountToTextBox = New System.Windows.Forms.TextBox()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me.FreightLabel = New System.Windows.Forms.Label()
        Me.FreightTextBox = New System.Windows.Forms.TextBox()
        Me.OwnerTwoTextBox = New System.Windows.Forms.TextBox()
        Me.RemarkLabel = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.NoteBox = New System.Windows.Forms.ComboBox()
        Me.NoteTwoLabel = New System.Windows.Forms.Label()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.SupplierLabel = New System.Windows.Forms.Label()
        Me.DetailLabel2 = New System.Windows.Forms.Label()
        Me.DetailLabel3 = New System.Windows.Forms.Label()
        Me.DetailLabel4 = New System.Windows.Forms.Label()
        Me.DetailLabel5 = New System.Windows.Forms.Label()
        Me.DetailLabel6 = New System.Windows.Forms.Label()
        Me.DetailTextBox1 = New System.Windows.Forms.TextBox()
        Me.DetailLabel7 = New System.Windows.Forms.Label()
        Me.DetailLabel8 = New System.Windows.Forms.Label()
        Me.DetailLabel9 = New System.Windows.Forms.Label()
        Me.DetailLabel10 = New System.Windows.Forms.Label()
        Me.DetailTextBox2 = New System.Windows.Forms.TextBox()
        Me.DetailTextBox3 = New System.Windows.Forms.TextBox()
        Me.DetailTextBox4 = New System.Windows.Forms.TextBox()
        Me.DetailTextBox5 = New System.Windows.Forms.TextBox()
        Me.DetailTextBox6 = New System.Windows.Forms.TextBox()
        Me.DetailTextBox7 = New System.Windows.Forms.TextBox()
        Me.GeneralGroup = New System.Windows.Forms.GroupBox()
        Me.OptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.FieldLabel34 = New System.Windows.Forms.Label()
        Me.FieldLabel35 = New System.Windows.Forms.Label()
        Me.Picker3 = New System.Windows.Forms.DateTimePicker()
        Me.FieldLabel33 = New System.Windows.Forms.Label()
        Me.Picker4 = New System.Windows.Forms.DateTimePicker()
        Me.FieldLabel32 = New System.Windows.Forms.Label()
        Me.FieldLabel31 = New System.Windows.Forms.Label()
        Me.FieldTextBox33 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox31 = New System.Windows.Forms.TextBox()
        Me.FieldLabel29 = New System.Windows.Forms.Label()
        Me.FieldTextBox32 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox26 = New System.Windows.Forms.TextBox()
        Me.FieldLabel30 = New System.Windows.Forms.Label()
        Me.FieldLabel24 = New System.Windows.Forms.Label()
        Me.FieldTextBox25 = New System.Windows.Forms.TextBox()
        Me.FieldLabel23 = New System.Windows.Forms.Label()
        Me.FieldTextBox28 = New System.Windows.Forms.TextBox()
        Me.FieldLabel26 = New System.Windows.Forms.Label()
        Me.FieldTextBox27 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox29 = New System.Windows.Forms.TextBox()
        Me.FieldLabel25 = New System.Windows.Forms.Label()
        Me.FieldLabel27 = New System.Windows.Forms.Label()
        Me.FieldGroup2 = New System.Windows.Forms.GroupBox()
        Me.FieldLabel12 = New System.Windows.Forms.Label()
        Me.FieldTextBox12 = New System.Windows.Forms.TextBox()
        Me.FieldLabel13 = New System.Windows.Forms.Label()
        Me.FieldLabel14 = New System.Windows.Forms.Label()
        Me.FieldLabel15 = New System.Windows.Forms.Label()
        Me.FieldLabel16 = New System.Windows.Forms.Label()
        Me.FieldTextBox13 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox14 = New System.Windows.Forms.TextBox()
        Me.FieldLabel17 = New System.Windows.Forms.Label()
        Me.FieldTextBox15 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox16 = New System.Windows.Forms.TextBox()
        Me.FieldLabel18 = New System.Windows.Forms.Label()
        Me.FieldTextBox17 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox18 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox19 = New System.Windows.Forms.TextBox()
        Me.FieldLabel19 = New System.Windows.Forms.Label()
        Me.FieldLabel20 = New System.Windows.Forms.Label()
        Me.FieldTextBox20 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox21 = New System.Windows.Forms.TextBox()
        Me.FieldLabel21 = New System.Windows.Forms.Label()
        Me.FieldTextBox22 = New System.Windows.Forms.TextBox()
        Me.FieldLabel22 = New System.Windows.Forms.Label()
        Me.FieldTextBox23 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox24 = New System.Windows.Forms.TextBox()
        Me.FieldTextBox11 = New System.Windows.Forms.TextBox()
        Me.FieldLabel11 = New System.Windows.Forms.Label()
        Me.FieldTextBox30 = New System.Windows.Forms.TextBox()
        Me.LookLabel2 = New System.Windows.Forms.Label()
        Me.FieldLabel28 = New System.Windows.Forms.Label()
        Me.LookUpTwo = New DevExpress.XtraEditors.LookUpEdit()
        Me.GridOne = New DevExpress.XtraGrid.GridControl()
        Me.GridViewOne = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LookUpOne = New DevExpress.XtraEditors.LookUpEdit()
        Me.DetailTextBox9 = New System.Windows.Forms.TextBox()
        Me.DetailLabel12 = New System.Windows.Forms.Label()
        Me.DetailTextBox8 = New System.Windows.Forms.TextBox()
        Me.DetailLabel11 = New System.Windows.Forms.Label()
        Me.PurchasePlaceComboBox = New System.Windows.Forms.ComboBox()
        Me.MoreInfoButton = New System.Windows.Forms.Button()
        Me.LookLabel1 = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.OpenFileButton = New System.Windows.Forms.Button()
        Me.FindButton = New System.Windows.Forms.Button()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.GridTwo = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTwo = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.FieldLabel36 = New System.Windows.Forms.Label()
        Me.TreeMenu.SuspendLayout()
        Me.RecordMenu.SuspendLayout()
        Me.GeneralGroup.SuspendLayout()
        Me.FieldGroup2.SuspendLayout()
        CType(Me.LookUpTwo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpOne.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeMenu
        '
        Me.TreeMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpandItem, Me.CollapseItem, Me.MenuItem4})
        Me.TreeMenu.Name = "TreeMenu"
        Me.TreeMenu.Size = New System.Drawing.Size(138, 70)
        '
        'ExpandItem
        '
        Me.ExpandItem.Name = "ExpandItem"
        Me.ExpandItem.Size = New System.Drawing.Size(137, 22)
        Me.ExpandItem.Text = "Chi tiết hóa đơn"
        Me.ExpandItem.Visible = False
        '
        'CollapseItem
        '
        Me.CollapseItem.Name = "CollapseItem"
        Me.CollapseItem.Size = New System.Drawing.Size(137, 22)
        Me.CollapseItem.Text = "Thông tin phiếu"
        Me.CollapseItem.Visible = False
        '
        'MenuItem4
        '
        Me.MenuItem4.Name = "MenuItem4"
        Me.MenuItem4.Size = New System.Drawing.Size(137, 22)
        Me.MenuItem4.Text = "Thông tin"
        '
        'DebtLabel
        '
        Me.DebtLabel.AutoSize = True
        Me.DebtLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DebtLabel.ForeColor = System.Drawing.Color.Black
        Me.DebtLabel.Location = New System.Drawing.Point(481, 510)
        Me.DebtLabel.Name = "DebtLabel"
        Me.DebtLabel.Size = New System.Drawing.Size(50, 13)
        Me.DebtLabel.TabIndex = 75
        Me.DebtLabel.Text = "Số dư nợ"
        Me.DebtLabel.Visible = False
        '
        'GoodsNoteLabel
        '
        Me.GoodsNoteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GoodsNoteLabel.AutoSize = True
        Me.GoodsNoteLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GoodsNoteLabel.ForeColor = System.Drawing.Color.Black
        Me.GoodsNoteLabel.Location = New System.Drawing.Point(757, 595)
        Me.GoodsNoteLabel.Name = "GoodsNoteLabel"
        Me.GoodsNoteLabel.Size = New System.Drawing.Size(53, 13)
        Me.GoodsNoteLabel.TabIndex = 129
        Me.GoodsNoteLabel.Text = "Ghi chú HH"
        '
        'GoodsNoteTextBox
        '
        Me.GoodsNoteTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GoodsNoteTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GoodsNoteTextBox.Location = New System.Drawing.Point(814, 591)
        Me.GoodsNoteTextBox.MaxLength = 100
        Me.GoodsNoteTextBox.Name = "GoodsNoteTextBox"
        Me.GoodsNoteTextBox.Size = New System.Drawing.Size(135, 21)
        Me.GoodsNoteTextBox.TabIndex = 10
        '
        'ToLabel
        '
        Me.ToLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(413, 595)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(31, 13)
        Me.ToLabel.TabIndex = 99
        Me.ToLabel.Text = "Đến"
        '
        'FromPicker
        '
        Me.FromPicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FromPicker.CustomFormat = "dd/MM/yyyy"
        Me.FromPicker.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromPicker.Location = New System.Drawing.Point(545, 591)
        Me.FromPicker.Name = "FromPicker"
        Me.FromPicker.Size = New System.Drawing.Size(93, 21)
        Me.FromPicker.TabIndex = 8
        '
        'BeginPicker
        '
        Me.BeginPicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BeginPicker.CustomFormat = "dd/MM/yyyy"
        Me.BeginPicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BeginPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BeginPicker.Location = New System.Drawing.Point(448, 591)
        Me.BeginPicker.Name = "BeginPicker"
        Me.BeginPicker.Size = New System.Drawing.Size(93, 21)
        Me.BeginPicker.TabIndex = 7
        '
        'RecordMenu
        '
        Me.RecordMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfirmReceiptItem, Me.ReceiptDetailItem, Me.InvoiceInfoItem, Me.ShowInfoItem, Me.HideInfoItem, Me.DetailItem1, Me.DetailItem2, Me.MenuItem3, Me.MenuItem7, Me.MenuItem6, Me.MenuItem5})
        Me.RecordMenu.Name = "RecordMenu"
        Me.RecordMenu.Size = New System.Drawing.Size(190, 246)
        '
        'ConfirmReceiptItem
        '
        Me.ConfirmReceiptItem.Name = "ConfirmReceiptItem"
        Me.ConfirmReceiptItem.Size = New System.Drawing.Size(189, 22)
        Me.ConfirmReceiptItem.Text = "Xác nhận nhập kho"
        '
        'ReceiptDetailItem
        '
        Me.ReceiptDetailItem.Name = "ReceiptDetailItem"
        Me.ReceiptDetailItem.Size = New System.Drawing.Size(189, 22)
        Me.ReceiptDetailItem.Text = "Chi tiết phiếu nhập"
        '
        'InvoiceInfoItem
        '
        Me.InvoiceInfoItem.Name = "InvoiceInfoItem"
        Me.InvoiceInfoItem.Size = New System.Drawing.Size(189, 22)
        Me.InvoiceInfoItem.Text = "Thông tin hóa đơn "
        Me.InvoiceInfoItem.Visible = False
        '
        'ShowInfoItem
        '
        Me.ShowInfoItem.Name = "ShowInfoItem"
        Me.ShowInfoItem.Size = New System.Drawing.Size(189, 22)
        Me.ShowInfoItem.Text = "Hiển thị thông tin phiếu"
        Me.ShowInfoItem.Visible = False
        '
        'HideInfoItem
        '
        Me.HideInfoItem.Name = "HideInfoItem"
        Me.HideInfoItem.Size = New System.Drawing.Size(189, 22)
        Me.HideInfoItem.Text = "Ẩn thông tin phiếu"
        Me.HideInfoItem.Visible = False
        '
        'DetailItem1
        '
        Me.DetailItem1.Name = "DetailItem1"
        Me.DetailItem1.Size = New System.Drawing.Size(189, 22)
        Me.DetailItem1.Text = "Mở mặt hàng"
        Me.DetailItem1.Visible = False
        '
        'DetailItem2
        '
        Me.DetailItem2.Name = "DetailItem2"
        Me.DetailItem2.Size = New System.Drawing.Size(189, 22)
        Me.DetailItem2.Text = "Khóa mặt hàng"
        Me.DetailItem2.Visible = False
        '
        'MenuItem3
        '
        Me.MenuItem3.Name = "MenuItem3"
        Me.MenuItem3.Size = New System.Drawing.Size(189, 22)
        Me.MenuItem3.Text = "Điều chỉnh số lượng nhập"
        '
        'MenuItem7
        '
        Me.MenuItem7.Name = "MenuItem7"
        Me.MenuItem7.Size = New System.Drawing.Size(189, 22)
        Me.MenuItem7.Text = "Điều chỉnh đơn giá vốn VNĐ"
        '
        'MenuItem6
        '
        Me.MenuItem6.Name = "MenuItem6"
        Me.MenuItem6.Size = New System.Drawing.Size(189, 22)
        Me.MenuItem6.Text = "Hủy nhập kho"
        Me.MenuItem6.Visible = False
        '
        'MenuItem5
        '
        Me.MenuItem5.Name = "MenuItem5"
        Me.MenuItem5.Size = New System.Drawing.Size(189, 22)
        Me.MenuItem5.Text = "Mở xóa sổ chi tiết phiếu"
        '
        'PhoneLabel
        '
        Me.PhoneLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.PhoneLabel.Location = New System.Drawing.Point(643, 595)
        Me.PhoneLabel.Name = "PhoneLabel"
        Me.PhoneLabel.Size = New System.Drawing.Size(41, 13)
        Me.PhoneLabel.TabIndex = 131
        Me.PhoneLabel.Text = "Số ĐT"
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PhoneTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneTextBox.Location = New System.Drawing.Point(688, 591)
        Me.PhoneTextBox.MaxLength = 100
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(65, 21)
        Me.PhoneTextBox.TabIndex = 9
        '
        'EndPicker
        '
        Me.EndPicker.CustomFormat = "dd/MM/yyyy"
        Me.EndPicker.Enabled = False
        Me.EndPicker.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndPicker.Location = New System.Drawing.Point(703, 46)
        Me.EndPicker.Name = "EndPicker"
        Me.EndPicker.Size = New System.Drawing.Size(94, 21)
        Me.EndPicker.TabIndex = 7
        '
        'ReceiptDatePicker
        '
        Me.ReceiptDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.ReceiptDatePicker.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ReceiptDatePicker.Location = New System.Drawing.Point(406, 19)
        Me.ReceiptDatePicker.Name = "ReceiptDatePicker"
        Me.ReceiptDatePicker.Size = New System.Drawing.Size(99, 21)
        Me.ReceiptDatePicker.TabIndex = 3
        '
        'ReceiptNoLabel
        '
        Me.ReceiptNoLabel.AutoSize = True
        Me.ReceiptNoLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptNoLabel.ForeColor = System.Drawing.Color.Black
        Me.ReceiptNoLabel.Location = New System.Drawing.Point(6, 48)
        Me.ReceiptNoLabel.Name = "ReceiptNoLabel"
        Me.ReceiptNoLabel.Size = New System.Drawing.Size(45, 13)
        Me.ReceiptNoLabel.TabIndex = 83
        Me.ReceiptNoLabel.Text = "Số phiếu"
        '
        'NameTextBox
        '
        Me.NameTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(67, 69)
        Me.NameTextBox.MaxLength = 5
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(99, 21)
        Me.NameTextBox.TabIndex = 1
        Me.NameTextBox.TabStop = False
        Me.NameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ReceiptTypeComboBox
        '
        Me.ReceiptTypeComboBox.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptTypeComboBox.FormattingEnabled = True
        Me.ReceiptTypeComboBox.Items.AddRange(New Object() {"Mua Hàng", "Mua Dịch Vụ", "Nhập Hàng Theo DA", "Quà Tặng"})
        Me.ReceiptTypeComboBox.Location = New System.Drawing.Point(67, 19)
        Me.ReceiptTypeComboBox.Name = "ReceiptTypeComboBox"
        Me.ReceiptTypeComboBox.Size = New System.Drawing.Size(99, 21)
        Me.ReceiptTypeComboBox.TabIndex = 0
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(6, 23)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(55, 13)
        Me.CategoryLabel.TabIndex = 135
        Me.CategoryLabel.Text = "Loại phiếu"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(178, 50)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(63, 13)
        Me.StatusLabel.TabIndex = 139
        Me.StatusLabel.Text = "Kho nhập vào"
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(367, 23)
        Me.RegionLabel.Name = "RegionLabel"
        Me.RegionLabel.Size = New System.Drawing.Size(34, 13)
        Me.RegionLabel.TabIndex = 140
        Me.RegionLabel.Text = "Ngày "
        '
        'TypeLabel
        '
        Me.TypeLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeLabel.ForeColor = System.Drawing.Color.Black
        Me.TypeLabel.Location = New System.Drawing.Point(320, 376)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.Size = New System.Drawing.Size(47, 13)
        Me.TypeLabel.TabIndex = 151
        Me.TypeLabel.Text = "Số (QC):"
        Me.TypeLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SpecTextBox
        '
        Me.SpecTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SpecTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpecTextBox.Location = New System.Drawing.Point(370, 372)
        Me.SpecTextBox.MaxLength = 5
        Me.SpecTextBox.Name = "SpecTextBox"
        Me.SpecTextBox.Size = New System.Drawing.Size(38, 21)
        Me.SpecTextBox.TabIndex = 25
        Me.SpecTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RegionTextBox
        '
        Me.RegionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegionTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionTextBox.Location = New System.Drawing.Point(412, 372)
        Me.RegionTextBox.MaxLength = 10
        Me.RegionTextBox.Name = "RegionTextBox"
        Me.RegionTextBox.Size = New System.Drawing.Size(85, 21)
        Me.RegionTextBox.TabIndex = 26
        Me.RegionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SpecLabel
        '
        Me.SpecLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpecLabel.ForeColor = System.Drawing.Color.Black
        Me.SpecLabel.Location = New System.Drawing.Point(320, 400)
        Me.SpecLabel.Name = "SpecLabel"
        Me.SpecLabel.Size = New System.Drawing.Size(47, 13)
        Me.SpecLabel.TabIndex = 154
        Me.SpecLabel.Text = "Số (QC):"
        Me.SpecLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AmountTextBox
        '
        Me.AmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(370, 396)
        Me.AmountTextBox.MaxLength = 5
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(38, 21)
        Me.AmountTextBox.TabIndex = 27
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AmountToTextBox
        '
        Me.AmountToTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountToTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountToTextBox.Location = New System.Drawing.Point(412, 396)
        Me.AmountToTextBox.MaxLength = 10
        Me.AmountToTextBox.Name = "AmountToTextBox"
        Me.AmountToTextBox.Size = New System.Drawing.Size(85, 21)
        Me.AmountToTextBox.TabIndex = 28
        Me.AmountToTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.ForeColor = System.Drawing.Color.Black
        Me.DateLabel.Location = New System.Drawing.Point(519, 326)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(51, 13)
        Me.DateLabel.TabIndex = 157
        Me.DateLabel.Text = "Chiết khấu"
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.DiscountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(575, 322)
        Me.DiscountTextBox.MaxLength = 10
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.ReadOnly = True
        Me.DiscountTextBox.Size = New System.Drawing.Size(85, 21)
        Me.DiscountTextBox.TabIndex = 32
        Me.DiscountTextBox.TabStop = False
        Me.DiscountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FreightLabel
        '
        Me.FreightLabel.AutoSize = True
        Me.FreightLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FreightLabel.ForeColor = System.Drawing.Color.Black
        Me.FreightLabel.Location = New System.Drawing.Point(506, 277)
        Me.FreightLabel.Name = "FreightLabel"
        Me.FreightLabel.Size = New System.Drawing.Size(64, 13)
        Me.FreightLabel.TabIndex = 159
        Me.FreightLabel.Text = "Thành tiền VC"
        '
        'FreightTextBox
        '
        Me.FreightTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FreightTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FreightTextBox.Location = New System.Drawing.Point(575, 273)
        Me.FreightTextBox.MaxLength = 10
        Me.FreightTextBox.Name = "FreightTextBox"
        Me.FreightTextBox.Size = New System.Drawing.Size(85, 21)
        Me.FreightTextBox.TabIndex = 30
        Me.FreightTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OwnerTwoTextBox
        '
        Me.OwnerTwoTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.OwnerTwoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.OwnerTwoTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerTwoTextBox.Location = New System.Drawing.Point(412, 347)
        Me.OwnerTwoTextBox.MaxLength = 10
        Me.OwnerTwoTextBox.Name = "OwnerTwoTextBox"
        Me.OwnerTwoTextBox.ReadOnly = True
        Me.OwnerTwoTextBox.Size = New System.Drawing.Size(85, 21)
        Me.OwnerTwoTextBox.TabIndex = 24
        Me.OwnerTwoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RemarkLabel
        '
        Me.RemarkLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarkLabel.ForeColor = System.Drawing.Color.Blue
        Me.RemarkLabel.Location = New System.Drawing.Point(447, 72)
        Me.RemarkLabel.Name = "RemarkLabel"
        Me.RemarkLabel.Size = New System.Drawing.Size(58, 14)
        Me.RemarkLabel.TabIndex = 232
        Me.RemarkLabel.Text = "Sửa thuế"
        Me.RemarkLabel.Visible = False
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Black
        Me.NoteLabel.Location = New System.Drawing.Point(331, 351)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(78, 13)
        Me.NoteLabel.TabIndex = 237
        Me.NoteLabel.Text = "Số tiền chiết khấu"
        '
        'NoteBox
        '
        Me.NoteBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox.FormattingEnabled = True
        Me.NoteBox.Location = New System.Drawing.Point(597, 21)
        Me.NoteBox.Name = "NoteBox"
        Me.NoteBox.Size = New System.Drawing.Size(200, 21)
        Me.NoteBox.TabIndex = 5
        '
        'NoteTwoLabel
        '
        Me.NoteTwoLabel.AutoSize = True
        Me.NoteTwoLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTwoLabel.ForeColor = System.Drawing.Color.Black
        Me.NoteTwoLabel.Location = New System.Drawing.Point(520, 50)
        Me.NoteTwoLabel.Name = "NoteTwoLabel"
        Me.NoteTwoLabel.Size = New System.Drawing.Size(75, 13)
        Me.NoteTwoLabel.TabIndex = 145
        Me.NoteTwoLabel.Text = "Um từ số PO#"
        '
        'NoteTextBox
        '
        Me.NoteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NoteTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(597, 46)
        Me.NoteTextBox.MaxLength = 5
        Me.NoteTextBox.Name = "NoteTextBox"
        Me.NoteTextBox.Size = New System.Drawing.Size(40, 21)
        Me.NoteTextBox.TabIndex = 6
        Me.NoteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SupplierLabel
        '
        Me.SupplierLabel.AutoSize = True
        Me.SupplierLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierLabel.ForeColor = System.Drawing.Color.Black
        Me.SupplierLabel.Location = New System.Drawing.Point(520, 25)
        Me.SupplierLabel.Name = "SupplierLabel"
        Me.SupplierLabel.Size = New System.Drawing.Size(55, 13)
        Me.SupplierLabel.TabIndex = 147
        Me.SupplierLabel.Text = "Nhà cung cấp"
        '
        'DetailLabel2
        '
        Me.DetailLabel2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel2.ForeColor = System.Drawing.Color.Blue
        Me.DetailLabel2.Location = New System.Drawing.Point(393, 72)
        Me.DetailLabel2.Name = "DetailLabel2"
        Me.DetailLabel2.Size = New System.Drawing.Size(58, 14)
        Me.DetailLabel2.TabIndex = 242
        Me.DetailLabel2.Text = "Sửa thuế"
        Me.DetailLabel2.Visible = False
        '
        'DetailLabel3
        '
        Me.DetailLabel3.AutoSize = True
        Me.DetailLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel3.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel3.Location = New System.Drawing.Point(349, 50)
        Me.DetailLabel3.Name = "DetailLabel3"
        Me.DetailLabel3.Size = New System.Drawing.Size(32, 13)
        Me.DetailLabel3.TabIndex = 249
        Me.DetailLabel3.Text = "Ngày"
        Me.DetailLabel3.Visible = False
        '
        'DetailLabel4
        '
        Me.DetailLabel4.AutoSize = True
        Me.DetailLabel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel4.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel4.Location = New System.Drawing.Point(667, 50)
        Me.DetailLabel4.Name = "DetailLabel4"
        Me.DetailLabel4.Size = New System.Drawing.Size(30, 13)
        Me.DetailLabel4.TabIndex = 722
        Me.DetailLabel4.Text = "Hạn"
        '
        'DetailLabel5
        '
        Me.DetailLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel5.AutoSize = True
        Me.DetailLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel5.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel5.Location = New System.Drawing.Point(818, 277)
        Me.DetailLabel5.Name = "DetailLabel5"
        Me.DetailLabel5.Size = New System.Drawing.Size(89, 13)
        Me.DetailLabel5.TabIndex = 723
        Me.DetailLabel5.Text = "Tỷ giá Tờ khai HQ"
        '
        'DetailLabel6
        '
        Me.DetailLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel6.AutoSize = True
        Me.DetailLabel6.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel6.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel6.Location = New System.Drawing.Point(954, 277)
        Me.DetailLabel6.Name = "DetailLabel6"
        Me.DetailLabel6.Size = New System.Drawing.Size(111, 13)
        Me.DetailLabel6.TabIndex = 724
        Me.DetailLabel6.Text = "Tỷ giá Tờ khai thuế GTGT"
        '
        'DetailTextBox1
        '
        Me.DetailTextBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox1.Location = New System.Drawing.Point(68, 421)
        Me.DetailTextBox1.MaxLength = 200
        Me.DetailTextBox1.Name = "DetailTextBox1"
        Me.DetailTextBox1.Size = New System.Drawing.Size(250, 21)
        Me.DetailTextBox1.TabIndex = 20
        Me.DetailTextBox1.Tag = ""
        '
        'DetailLabel7
        '
        Me.DetailLabel7.AutoSize = True
        Me.DetailLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.DetailLabel7.Location = New System.Drawing.Point(6, 424)
        Me.DetailLabel7.Name = "DetailLabel7"
        Me.DetailLabel7.Size = New System.Drawing.Size(54, 14)
        Me.DetailLabel7.TabIndex = 726
        Me.DetailLabel7.Text = "Ghi chú:"
        '
        'DetailLabel8
        '
        Me.DetailLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel8.AutoSize = True
        Me.DetailLabel8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel8.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel8.Location = New System.Drawing.Point(909, 277)
        Me.DetailLabel8.Name = "DetailLabel8"
        Me.DetailLabel8.Size = New System.Drawing.Size(15, 13)
        Me.DetailLabel8.TabIndex = 727
        Me.DetailLabel8.Text = "(=)"
        '
        'DetailLabel9
        '
        Me.DetailLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel9.AutoSize = True
        Me.DetailLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel9.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel9.Location = New System.Drawing.Point(1064, 277)
        Me.DetailLabel9.Name = "DetailLabel9"
        Me.DetailLabel9.Size = New System.Drawing.Size(15, 13)
        Me.DetailLabel9.TabIndex = 728
        Me.DetailLabel9.Text = "(=)"
        '
        'DetailLabel10
        '
        Me.DetailLabel10.AutoSize = True
        Me.DetailLabel10.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.DetailLabel10.Location = New System.Drawing.Point(6, 275)
        Me.DetailLabel10.Name = "DetailLabel10"
        Me.DetailLabel10.Size = New System.Drawing.Size(58, 28)
        Me.DetailLabel10.TabIndex = 737
        Me.DetailLabel10.Text = "KH NH," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Số Tk:"
        '
        'DetailTextBox2
        '
        Me.DetailTextBox2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox2.Location = New System.Drawing.Point(68, 272)
        Me.DetailTextBox2.MaxLength = 200
        Me.DetailTextBox2.Name = "DetailTextBox2"
        Me.DetailTextBox2.Size = New System.Drawing.Size(250, 21)
        Me.DetailTextBox2.TabIndex = 14
        Me.DetailTextBox2.Tag = ""
        '
        'DetailTextBox3
        '
        Me.DetailTextBox3.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox3.Location = New System.Drawing.Point(68, 322)
        Me.DetailTextBox3.MaxLength = 200
        Me.DetailTextBox3.Name = "DetailTextBox3"
        Me.DetailTextBox3.Size = New System.Drawing.Size(250, 21)
        Me.DetailTextBox3.TabIndex = 16
        Me.DetailTextBox3.Tag = ""
        '
        'DetailTextBox4
        '
        Me.DetailTextBox4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox4.Location = New System.Drawing.Point(68, 372)
        Me.DetailTextBox4.MaxLength = 200
        Me.DetailTextBox4.Name = "DetailTextBox4"
        Me.DetailTextBox4.Size = New System.Drawing.Size(250, 21)
        Me.DetailTextBox4.TabIndex = 18
        Me.DetailTextBox4.Tag = ""
        '
        'DetailTextBox5
        '
        Me.DetailTextBox5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox5.Location = New System.Drawing.Point(68, 297)
        Me.DetailTextBox5.MaxLength = 200
        Me.DetailTextBox5.Name = "DetailTextBox5"
        Me.DetailTextBox5.Size = New System.Drawing.Size(250, 21)
        Me.DetailTextBox5.TabIndex = 15
        Me.DetailTextBox5.Tag = ""
        '
        'DetailTextBox6
        '
        Me.DetailTextBox6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox6.Location = New System.Drawing.Point(68, 347)
        Me.DetailTextBox6.MaxLength = 200
        Me.DetailTextBox6.Name = "DetailTextBox6"
        Me.DetailTextBox6.Size = New System.Drawing.Size(250, 21)
        Me.DetailTextBox6.TabIndex = 17
        Me.DetailTextBox6.Tag = ""
        '
        'DetailTextBox7
        '
        Me.DetailTextBox7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox7.Location = New System.Drawing.Point(68, 396)
        Me.DetailTextBox7.MaxLength = 200
        Me.DetailTextBox7.Name = "DetailTextBox7"
        Me.DetailTextBox7.Size = New System.Drawing.Size(250, 21)
        Me.DetailTextBox7.TabIndex = 19
        Me.DetailTextBox7.Tag = ""
        '
        'GeneralGroup
        '
        Me.GeneralGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeneralGroup.Controls.Add(Me.OptionCheckBox)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel34)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel2)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel35)
        Me.GeneralGroup.Controls.Add(Me.RemarkLabel)
        Me.GeneralGroup.Controls.Add(Me.Picker3)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel33)
        Me.GeneralGroup.Controls.Add(Me.Picker4)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel32)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel31)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox33)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox31)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel29)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox32)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox26)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel30)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel24)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox25)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel23)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox28)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel26)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox27)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox29)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel25)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel27)
        Me.GeneralGroup.Controls.Add(Me.FieldGroup2)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox11)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel11)
        Me.GeneralGroup.Controls.Add(Me.FieldTextBox30)
        Me.GeneralGroup.Controls.Add(Me.LookLabel2)
        Me.GeneralGroup.Controls.Add(Me.FieldLabel28)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel3)
        Me.GeneralGroup.Controls.Add(Me.LookUpTwo)
        Me.GeneralGroup.Controls.Add(Me.GridOne)
        Me.GeneralGroup.Controls.Add(Me.LookUpOne)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox9)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel12)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox8)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel11)
        Me.GeneralGroup.Controls.Add(Me.PurchasePlaceComboBox)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox7)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox6)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox5)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox4)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox3)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox2)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel10)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel9)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel8)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel7)
        Me.GeneralGroup.Controls.Add(Me.DetailTextBox1)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel6)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel5)
        Me.GeneralGroup.Controls.Add(Me.MoreInfoButton)
        Me.GeneralGroup.Controls.Add(Me.DetailLabel4)
        Me.GeneralGroup.Controls.Add(Me.SupplierLabel)
        Me.GeneralGroup.Controls.Add(Me.NoteTextBox)
        Me.GeneralGroup.Controls.Add(Me.LookLabel1)
        Me.GeneralGroup.Controls.Add(Me.NoteTwoLabel)
        Me.GeneralGroup.Controls.Add(Me.NoteBox)
        Me.GeneralGroup.Controls.Add(Me.NoteLabel)
        Me.GeneralGroup.Controls.Add(Me.OwnerTwoTextBox)
        Me.GeneralGroup.Controls.Add(Me.FreightTextBox)
        Me.GeneralGroup.Controls.Add(Me.FreightLabel)
        Me.GeneralGroup.Controls.Add(Me.DiscountTextBox)
        Me.GeneralGroup.Controls.Add(Me.DateLabel)
        Me.GeneralGroup.Controls.Add(Me.AmountToTextBox)
        Me.GeneralGroup.Controls.Add(Me.AmountTextBox)
        Me.GeneralGroup.Controls.Add(Me.SpecLabel)
        Me.GeneralGroup.Controls.Add(Me.RegionTextBox)
        Me.GeneralGroup.Controls.Add(Me.SpecTextBox)
        Me.GeneralGroup.Controls.Add(Me.TypeLabel)
        Me.GeneralGroup.Controls.Add(Me.RegionLabel)
        Me.GeneralGroup.Controls.Add(Me.StatusLabel)
        Me.GeneralGroup.Controls.Add(Me.CategoryLabel)
        Me.GeneralGroup.Controls.Add(Me.ReceiptTypeComboBox)
        Me.GeneralGroup.Controls.Add(Me.NameTextBox)
        Me.GeneralGroup.Controls.Add(Me.ReceiptNoLabel)
        Me.GeneralGroup.Controls.Add(Me.ReceiptDatePicker)
        Me.GeneralGroup.Controls.Add(Me.EndPicker)
        Me.GeneralGroup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GeneralGroup.Location = New System.Drawing.Point(7, 4)
        Me.GeneralGroup.Name = "GeneralGroup"
        Me.GeneralGroup.Size = New System.Drawing.Size(1130, 449)
        Me.GeneralGroup.TabIndex = 1
        Me.GeneralGroup.TabStop = False
        Me.GeneralGroup.Text = "Thông tin chung"
        '
        'OptionCheckBox
        '
        Me.OptionCheckBox.AutoSize = True
        Me.OptionCheckBox.Location = New System.Drawing.Point(671, 272)
        Me.OptionCheckBox.Name = "OptionCheckBox"
        Me.OptionCheckBox.Size = New System.Drawing.Size(76, 17)
        Me.OptionCheckBox.TabIndex = 801
        Me.OptionCheckBox.Text = "Phiếu mượn"
        Me.OptionCheckBox.UseVisualStyleBackColor = True
        '
        'FieldLabel34
        '
        Me.FieldLabel34.AutoSize = True
        Me.FieldLabel34.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel34.Location = New System.Drawing.Point(982, 49)
        Me.FieldLabel34.Name = "FieldLabel34"
        Me.FieldLabel34.Size = New System.Drawing.Size(19, 15)
        Me.FieldLabel34.TabIndex = 803
        Me.FieldLabel34.Text = "Tự"
        '
        'FieldLabel35
        '
        Me.FieldLabel35.AutoSize = True
        Me.FieldLabel35.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel35.Location = New System.Drawing.Point(805, 49)
        Me.FieldLabel35.Name = "FieldLabel35"
        Me.FieldLabel35.Size = New System.Drawing.Size(55, 15)
        Me.FieldLabel35.TabIndex = 802
        Me.FieldLabel35.Text = "Số_Ngày:"
        '
        'Picker3
        '
        Me.Picker3.Checked = False
        Me.Picker3.CustomFormat = "dd/MM/yyyy"
        Me.Picker3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Picker3.Location = New System.Drawing.Point(1003, 45)
        Me.Picker3.Name = "Picker3"
        Me.Picker3.ShowCheckBox = True
        Me.Picker3.Size = New System.Drawing.Size(105, 23)
        Me.Picker3.TabIndex = 11
        '
        'FieldLabel33
        '
        Me.FieldLabel33.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel33.ForeColor = System.Drawing.Color.Blue
        Me.FieldLabel33.Location = New System.Drawing.Point(178, 72)
        Me.FieldLabel33.Name = "FieldLabel33"
        Me.FieldLabel33.Size = New System.Drawing.Size(208, 14)
        Me.FieldLabel33.TabIndex = 794
        Me.FieldLabel33.Text = "Sửa loại phiếu không bãi bỏ trong CSDL PNH H-NCC"
        '
        'Picker4
        '
        Me.Picker4.Checked = False
        Me.Picker4.CustomFormat = "dd/MM/yyyy"
        Me.Picker4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Picker4.Location = New System.Drawing.Point(875, 45)
        Me.Picker4.Name = "Picker4"
        Me.Picker4.ShowCheckBox = True
        Me.Picker4.Size = New System.Drawing.Size(105, 23)
        Me.Picker4.TabIndex = 10
        '
        'FieldLabel32
        '
        Me.FieldLabel32.AutoSize = True
        Me.FieldLabel32.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel32.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel32.Location = New System.Drawing.Point(258, 21)
        Me.FieldLabel32.Name = "FieldLabel32"
        Me.FieldLabel32.Size = New System.Drawing.Size(34, 13)
        Me.FieldLabel32.TabIndex = 666
        Me.FieldLabel32.Text = "Màu T"
        Me.FieldLabel32.Visible = False
        '
        'FieldLabel31
        '
        Me.FieldLabel31.AutoSize = True
        Me.FieldLabel31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel31.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel31.Location = New System.Drawing.Point(387, 50)
        Me.FieldLabel31.Name = "FieldLabel31"
        Me.FieldLabel31.Size = New System.Drawing.Size(87, 13)
        Me.FieldLabel31.TabIndex = 793
        Me.FieldLabel31.Text = "Lý do sữa loại PN"
        Me.FieldLabel31.Visible = False
        '
        'FieldTextBox33
        '
        Me.FieldTextBox33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldTextBox33.Enabled = False
        Me.FieldTextBox33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox33.Location = New System.Drawing.Point(808, 72)
        Me.FieldTextBox33.MaxLength = 200
        Me.FieldTextBox33.Multiline = True
        Me.FieldTextBox33.Name = "FieldTextBox33"
        Me.FieldTextBox33.ReadOnly = True
        Me.FieldTextBox33.Size = New System.Drawing.Size(143, 27)
        Me.FieldTextBox33.TabIndex = 725
        Me.FieldTextBox33.Tag = ""
        Me.FieldTextBox33.Visible = False
        '
        'FieldTextBox31
        '
        Me.FieldTextBox31.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox31.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox31.Location = New System.Drawing.Point(412, 272)
        Me.FieldTextBox31.MaxLength = 10
        Me.FieldTextBox31.Name = "FieldTextBox31"
        Me.FieldTextBox31.ReadOnly = True
        Me.FieldTextBox31.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox31.TabIndex = 21
        Me.FieldTextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel29
        '
        Me.FieldLabel29.AutoSize = True
        Me.FieldLabel29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel29.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel29.Location = New System.Drawing.Point(330, 276)
        Me.FieldLabel29.Name = "FieldLabel29"
        Me.FieldLabel29.Size = New System.Drawing.Size(79, 13)
        Me.FieldLabel29.TabIndex = 762
        Me.FieldLabel29.Text = "Tỷ giá hạch toán"
        '
        'FieldTextBox32
        '
        Me.FieldTextBox32.BackColor = System.Drawing.SystemColors.Window
        Me.FieldTextBox32.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FieldTextBox32.Location = New System.Drawing.Point(412, 421)
        Me.FieldTextBox32.MaxLength = 10
        Me.FieldTextBox32.Name = "FieldTextBox32"
        Me.FieldTextBox32.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox32.TabIndex = 29
        Me.FieldTextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldTextBox26
        '
        Me.FieldTextBox26.BackColor = System.Drawing.Color.LightGreen
        Me.FieldTextBox26.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox26.Location = New System.Drawing.Point(575, 421)
        Me.FieldTextBox26.MaxLength = 10
        Me.FieldTextBox26.Name = "FieldTextBox26"
        Me.FieldTextBox26.ReadOnly = True
        Me.FieldTextBox26.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox26.TabIndex = 36
        Me.FieldTextBox26.TabStop = False
        Me.FieldTextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel30
        '
        Me.FieldLabel30.AutoSize = True
        Me.FieldLabel30.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel30.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel30.Location = New System.Drawing.Point(340, 425)
        Me.FieldLabel30.Name = "FieldLabel30"
        Me.FieldLabel30.Size = New System.Drawing.Size(69, 13)
        Me.FieldLabel30.TabIndex = 760
        Me.FieldLabel30.Text = "Tổng cộng NT"
        '
        'FieldLabel24
        '
        Me.FieldLabel24.AutoSize = True
        Me.FieldLabel24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel24.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel24.Location = New System.Drawing.Point(540, 425)
        Me.FieldLabel24.Name = "FieldLabel24"
        Me.FieldLabel24.Size = New System.Drawing.Size(30, 13)
        Me.FieldLabel24.TabIndex = 748
        Me.FieldLabel24.Text = "Còn"
        '
        'FieldTextBox25
        '
        Me.FieldTextBox25.BackColor = System.Drawing.Color.LightGreen
        Me.FieldTextBox25.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox25.Location = New System.Drawing.Point(575, 396)
        Me.FieldTextBox25.MaxLength = 10
        Me.FieldTextBox25.Name = "FieldTextBox25"
        Me.FieldTextBox25.ReadOnly = True
        Me.FieldTextBox25.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox25.TabIndex = 35
        Me.FieldTextBox25.TabStop = False
        Me.FieldTextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel23
        '
        Me.FieldLabel23.AutoSize = True
        Me.FieldLabel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel23.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel23.Location = New System.Drawing.Point(511, 400)
        Me.FieldLabel23.Name = "FieldLabel23"
        Me.FieldLabel23.Size = New System.Drawing.Size(59, 13)
        Me.FieldLabel23.TabIndex = 750
        Me.FieldLabel23.Text = "Phải TT NT"
        '
        'FieldTextBox28
        '
        Me.FieldTextBox28.BackColor = System.Drawing.Color.LightGreen
        Me.FieldTextBox28.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox28.Location = New System.Drawing.Point(575, 372)
        Me.FieldTextBox28.MaxLength = 10
        Me.FieldTextBox28.Name = "FieldTextBox28"
        Me.FieldTextBox28.ReadOnly = True
        Me.FieldTextBox28.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox28.TabIndex = 34
        Me.FieldTextBox28.TabStop = False
        Me.FieldTextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel26
        '
        Me.FieldLabel26.AutoSize = True
        Me.FieldLabel26.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel26.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel26.Location = New System.Drawing.Point(514, 376)
        Me.FieldLabel26.Name = "FieldLabel26"
        Me.FieldLabel26.Size = New System.Drawing.Size(56, 13)
        Me.FieldLabel26.TabIndex = 752
        Me.FieldLabel26.Text = "Tổng nợ NT"
        '
        'FieldTextBox27
        '
        Me.FieldTextBox27.BackColor = System.Drawing.Color.LightGreen
        Me.FieldTextBox27.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox27.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox27.Location = New System.Drawing.Point(575, 347)
        Me.FieldTextBox27.MaxLength = 10
        Me.FieldTextBox27.Name = "FieldTextBox27"
        Me.FieldTextBox27.ReadOnly = True
        Me.FieldTextBox27.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox27.TabIndex = 33
        Me.FieldTextBox27.TabStop = False
        Me.FieldTextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldTextBox29
        '
        Me.FieldTextBox29.BackColor = System.Drawing.SystemColors.Window
        Me.FieldTextBox29.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox29.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FieldTextBox29.Location = New System.Drawing.Point(412, 322)
        Me.FieldTextBox29.MaxLength = 10
        Me.FieldTextBox29.Name = "FieldTextBox29"
        Me.FieldTextBox29.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox29.TabIndex = 23
        Me.FieldTextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel25
        '
        Me.FieldLabel25.AutoSize = True
        Me.FieldLabel25.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel25.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel25.Location = New System.Drawing.Point(514, 351)
        Me.FieldLabel25.Name = "FieldLabel25"
        Me.FieldLabel25.Size = New System.Drawing.Size(56, 13)
        Me.FieldLabel25.TabIndex = 754
        Me.FieldLabel25.Text = "Đã trả NT"
        '
        'FieldLabel27
        '
        Me.FieldLabel27.AutoSize = True
        Me.FieldLabel27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel27.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel27.Location = New System.Drawing.Point(330, 326)
        Me.FieldLabel27.Name = "FieldLabel27"
        Me.FieldLabel27.Size = New System.Drawing.Size(79, 13)
        Me.FieldLabel27.TabIndex = 758
        Me.FieldLabel27.Text = "Hạn TT của NCC"
        '
        'FieldGroup2
        '
        Me.FieldGroup2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel12)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox12)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel13)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel14)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel15)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel16)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox13)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox14)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel17)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox15)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox16)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel18)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox17)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox18)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox19)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel19)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel20)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox20)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox21)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel21)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox22)
        Me.FieldGroup2.Controls.Add(Me.FieldLabel22)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox23)
        Me.FieldGroup2.Controls.Add(Me.FieldTextBox24)
        Me.FieldGroup2.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FieldGroup2.Location = New System.Drawing.Point(671, 291)
        Me.FieldGroup2.Name = "FieldGroup2"
        Me.FieldGroup2.Size = New System.Drawing.Size(459, 153)
        Me.FieldGroup2.TabIndex = 746
        Me.FieldGroup2.TabStop = False
        Me.FieldGroup2.Text = "Thôn tin của hóa đơn nhập kho"
        '
        'FieldLabel12
        '
        Me.FieldLabel12.AutoSize = True
        Me.FieldLabel12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FieldLabel12.Location = New System.Drawing.Point(3, 105)
        Me.FieldLabel12.Name = "FieldLabel12"
        Me.FieldLabel12.Size = New System.Drawing.Size(76, 14)
        Me.FieldLabel12.TabIndex = 724
        Me.FieldLabel12.Text = "Người giao HH:"
        '
        'FieldTextBox12
        '
        Me.FieldTextBox12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox12.Location = New System.Drawing.Point(6, 121)
        Me.FieldTextBox12.MaxLength = 200
        Me.FieldTextBox12.Name = "FieldTextBox12"
        Me.FieldTextBox12.Size = New System.Drawing.Size(245, 21)
        Me.FieldTextBox12.TabIndex = 723
        Me.FieldTextBox12.Tag = ""
        '
        'FieldLabel13
        '
        Me.FieldLabel13.AutoSize = True
        Me.FieldLabel13.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FieldLabel13.Location = New System.Drawing.Point(2, 48)
        Me.FieldLabel13.Name = "FieldLabel13"
        Me.FieldLabel13.Size = New System.Drawing.Size(49, 14)
        Me.FieldLabel13.TabIndex = 722
        Me.FieldLabel13.Text = "Biển số:"
        '
        'FieldLabel14
        '
        Me.FieldLabel14.AutoSize = True
        Me.FieldLabel14.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.FieldLabel14.Location = New System.Drawing.Point(3, 24)
        Me.FieldLabel14.Name = "FieldLabel14"
        Me.FieldLabel14.Size = New System.Drawing.Size(57, 14)
        Me.FieldLabel14.TabIndex = 721
        Me.FieldLabel14.Text = "Dạng xe:"
        '
        'FieldLabel15
        '
        Me.FieldLabel15.AutoSize = True
        Me.FieldLabel15.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FieldLabel15.Location = New System.Drawing.Point(84, 54)
        Me.FieldLabel15.Name = "FieldLabel15"
        Me.FieldLabel15.Size = New System.Drawing.Size(135, 13)
        Me.FieldLabel15.TabIndex = 720
        Me.FieldLabel15.Text = "Biển số chỉ để thống kê nội bộ"
        Me.FieldLabel15.Visible = False
        '
        'FieldLabel16
        '
        Me.FieldLabel16.AutoSize = True
        Me.FieldLabel16.Font = New System.Drawing.Font("Impact", 8.25!)
        Me.FieldLabel16.Location = New System.Drawing.Point(200, 25)
        Me.FieldLabel16.Name = "FieldLabel16"
        Me.FieldLabel16.Size = New System.Drawing.Size(36, 13)
        Me.FieldLabel16.TabIndex = 719
        Me.FieldLabel16.Text = "không"
        Me.FieldLabel16.Visible = False
        '
        'FieldTextBox13
        '
        Me.FieldTextBox13.BackColor = System.Drawing.Color.LemonChiffon
        Me.FieldTextBox13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox13.Location = New System.Drawing.Point(68, 46)
        Me.FieldTextBox13.MaxLength = 500
        Me.FieldTextBox13.Multiline = True
        Me.FieldTextBox13.Name = "FieldTextBox13"
        Me.FieldTextBox13.ReadOnly = True
        Me.FieldTextBox13.Size = New System.Drawing.Size(182, 47)
        Me.FieldTextBox13.TabIndex = 1
        Me.FieldTextBox13.TabStop = False
        Me.FieldTextBox13.Tag = ""
        '
        'FieldTextBox14
        '
        Me.FieldTextBox14.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox14.Location = New System.Drawing.Point(332, 96)
        Me.FieldTextBox14.MaxLength = 5
        Me.FieldTextBox14.Name = "FieldTextBox14"
        Me.FieldTextBox14.ReadOnly = True
        Me.FieldTextBox14.Size = New System.Drawing.Size(40, 21)
        Me.FieldTextBox14.TabIndex = 9
        Me.FieldTextBox14.TabStop = False
        Me.FieldTextBox14.Tag = ""
        Me.FieldTextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FieldLabel17
        '
        Me.FieldLabel17.AutoSize = True
        Me.FieldLabel17.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.FieldLabel17.Location = New System.Drawing.Point(260, 99)
        Me.FieldLabel17.Name = "FieldLabel17"
        Me.FieldLabel17.Size = New System.Drawing.Size(65, 14)
        Me.FieldLabel17.TabIndex = 718
        Me.FieldLabel17.Text = "Nhiệt độ hàng"
        '
        'FieldTextBox15
        '
        Me.FieldTextBox15.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox15.Location = New System.Drawing.Point(376, 96)
        Me.FieldTextBox15.MaxLength = 12
        Me.FieldTextBox15.Name = "FieldTextBox15"
        Me.FieldTextBox15.ReadOnly = True
        Me.FieldTextBox15.Size = New System.Drawing.Size(75, 21)
        Me.FieldTextBox15.TabIndex = 10
        Me.FieldTextBox15.TabStop = False
        Me.FieldTextBox15.Tag = ""
        Me.FieldTextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldTextBox16
        '
        Me.FieldTextBox16.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox16.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox16.Location = New System.Drawing.Point(332, 71)
        Me.FieldTextBox16.MaxLength = 5
        Me.FieldTextBox16.Name = "FieldTextBox16"
        Me.FieldTextBox16.ReadOnly = True
        Me.FieldTextBox16.Size = New System.Drawing.Size(40, 21)
        Me.FieldTextBox16.TabIndex = 7
        Me.FieldTextBox16.TabStop = False
        Me.FieldTextBox16.Tag = ""
        Me.FieldTextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FieldLabel18
        '
        Me.FieldLabel18.AutoSize = True
        Me.FieldLabel18.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FieldLabel18.Location = New System.Drawing.Point(260, 74)
        Me.FieldLabel18.Name = "FieldLabel18"
        Me.FieldLabel18.Size = New System.Drawing.Size(41, 14)
        Me.FieldLabel18.TabIndex = 717
        Me.FieldLabel18.Text = "Ngày xe"
        '
        'FieldTextBox17
        '
        Me.FieldTextBox17.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox17.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox17.Location = New System.Drawing.Point(376, 71)
        Me.FieldTextBox17.MaxLength = 12
        Me.FieldTextBox17.Name = "FieldTextBox17"
        Me.FieldTextBox17.ReadOnly = True
        Me.FieldTextBox17.Size = New System.Drawing.Size(75, 21)
        Me.FieldTextBox17.TabIndex = 8
        Me.FieldTextBox17.TabStop = False
        Me.FieldTextBox17.Tag = ""
        Me.FieldTextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldTextBox18
        '
        Me.FieldTextBox18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox18.Location = New System.Drawing.Point(376, 121)
        Me.FieldTextBox18.MaxLength = 12
        Me.FieldTextBox18.Name = "FieldTextBox18"
        Me.FieldTextBox18.Size = New System.Drawing.Size(75, 21)
        Me.FieldTextBox18.TabIndex = 11
        Me.FieldTextBox18.Tag = ""
        Me.FieldTextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldTextBox19
        '
        Me.FieldTextBox19.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox19.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox19.Location = New System.Drawing.Point(376, 21)
        Me.FieldTextBox19.MaxLength = 12
        Me.FieldTextBox19.Name = "FieldTextBox19"
        Me.FieldTextBox19.ReadOnly = True
        Me.FieldTextBox19.Size = New System.Drawing.Size(75, 21)
        Me.FieldTextBox19.TabIndex = 4
        Me.FieldTextBox19.TabStop = False
        Me.FieldTextBox19.Tag = ""
        Me.FieldTextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel19
        '
        Me.FieldLabel19.AutoSize = True
        Me.FieldLabel19.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FieldLabel19.Location = New System.Drawing.Point(260, 24)
        Me.FieldLabel19.Name = "FieldLabel19"
        Me.FieldLabel19.Size = New System.Drawing.Size(52, 14)
        Me.FieldLabel19.TabIndex = 714
        Me.FieldLabel19.Text = "Ngày giờ"
        '
        'FieldLabel20
        '
        Me.FieldLabel20.AutoSize = True
        Me.FieldLabel20.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.FieldLabel20.Location = New System.Drawing.Point(260, 124)
        Me.FieldLabel20.Name = "FieldLabel20"
        Me.FieldLabel20.Size = New System.Drawing.Size(53, 14)
        Me.FieldLabel20.TabIndex = 716
        Me.FieldLabel20.Text = "Nơi đến:"
        '
        'FieldTextBox20
        '
        Me.FieldTextBox20.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox20.Location = New System.Drawing.Point(332, 21)
        Me.FieldTextBox20.MaxLength = 5
        Me.FieldTextBox20.Name = "FieldTextBox20"
        Me.FieldTextBox20.Size = New System.Drawing.Size(40, 21)
        Me.FieldTextBox20.TabIndex = 3
        Me.FieldTextBox20.Tag = ""
        Me.FieldTextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FieldTextBox21
        '
        Me.FieldTextBox21.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox21.Font = New System.Drawing.Font("Lucida Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox21.Location = New System.Drawing.Point(332, 46)
        Me.FieldTextBox21.MaxLength = 5
        Me.FieldTextBox21.Name = "FieldTextBox21"
        Me.FieldTextBox21.ReadOnly = True
        Me.FieldTextBox21.Size = New System.Drawing.Size(40, 21)
        Me.FieldTextBox21.TabIndex = 5
        Me.FieldTextBox21.TabStop = False
        Me.FieldTextBox21.Tag = ""
        Me.FieldTextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FieldLabel21
        '
        Me.FieldLabel21.AutoSize = True
        Me.FieldLabel21.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.FieldLabel21.Location = New System.Drawing.Point(260, 51)
        Me.FieldLabel21.Name = "FieldLabel21"
        Me.FieldLabel21.Size = New System.Drawing.Size(56, 14)
        Me.FieldLabel21.TabIndex = 715
        Me.FieldLabel21.Text = "Giờ đến dự kiến"
        '
        'FieldTextBox22
        '
        Me.FieldTextBox22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox22.Location = New System.Drawing.Point(181, 97)
        Me.FieldTextBox22.MaxLength = 12
        Me.FieldTextBox22.Name = "FieldTextBox22"
        Me.FieldTextBox22.Size = New System.Drawing.Size(70, 21)
        Me.FieldTextBox22.TabIndex = 2
        Me.FieldTextBox22.Tag = ""
        Me.FieldTextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel22
        '
        Me.FieldLabel22.AutoSize = True
        Me.FieldLabel22.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FieldLabel22.Location = New System.Drawing.Point(115, 100)
        Me.FieldLabel22.Name = "FieldLabel22"
        Me.FieldLabel22.Size = New System.Drawing.Size(60, 14)
        Me.FieldLabel22.TabIndex = 713
        Me.FieldLabel22.Text = "HT SL XHQ"
        '
        'FieldTextBox23
        '
        Me.FieldTextBox23.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox23.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox23.Location = New System.Drawing.Point(376, 46)
        Me.FieldTextBox23.MaxLength = 12
        Me.FieldTextBox23.Name = "FieldTextBox23"
        Me.FieldTextBox23.ReadOnly = True
        Me.FieldTextBox23.Size = New System.Drawing.Size(75, 21)
        Me.FieldTextBox23.TabIndex = 6
        Me.FieldTextBox23.TabStop = False
        Me.FieldTextBox23.Tag = ""
        Me.FieldTextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldTextBox24
        '
        Me.FieldTextBox24.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FieldTextBox24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox24.Location = New System.Drawing.Point(68, 21)
        Me.FieldTextBox24.MaxLength = 100
        Me.FieldTextBox24.Name = "FieldTextBox24"
        Me.FieldTextBox24.ReadOnly = True
        Me.FieldTextBox24.Size = New System.Drawing.Size(182, 21)
        Me.FieldTextBox24.TabIndex = 0
        Me.FieldTextBox24.Tag = ""
        '
        'FieldTextBox11
        '
        Me.FieldTextBox11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldTextBox11.Location = New System.Drawing.Point(575, 298)
        Me.FieldTextBox11.MaxLength = 10
        Me.FieldTextBox11.Name = "FieldTextBox11"
        Me.FieldTextBox11.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox11.TabIndex = 31
        Me.FieldTextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FieldLabel11
        '
        Me.FieldLabel11.AutoSize = True
        Me.FieldLabel11.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel11.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel11.Location = New System.Drawing.Point(517, 302)
        Me.FieldLabel11.Name = "FieldLabel11"
        Me.FieldLabel11.Size = New System.Drawing.Size(53, 13)
        Me.FieldLabel11.TabIndex = 745
        Me.FieldLabel11.Text = "Tỷ giá XHQ"
        '
        'FieldTextBox30
        '
        Me.FieldTextBox30.BackColor = System.Drawing.SystemColors.Window
        Me.FieldTextBox30.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FieldTextBox30.Font = New System.Drawing.Font("Lucida Sans", 8.25!)
        Me.FieldTextBox30.Location = New System.Drawing.Point(412, 297)
        Me.FieldTextBox30.MaxLength = 10
        Me.FieldTextBox30.Name = "FieldTextBox30"
        Me.FieldTextBox30.Size = New System.Drawing.Size(85, 21)
        Me.FieldTextBox30.TabIndex = 22
        Me.FieldTextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LookLabel2
        '
        Me.LookLabel2.AutoSize = True
        Me.LookLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LookLabel2.ForeColor = System.Drawing.Color.Black
        Me.LookLabel2.Location = New System.Drawing.Point(6, 73)
        Me.LookLabel2.Name = "LookLabel2"
        Me.LookLabel2.Size = New System.Drawing.Size(52, 13)
        Me.LookLabel2.TabIndex = 743
        Me.LookLabel2.Text = "Số xe KTN:"
        '
        'FieldLabel28
        '
        Me.FieldLabel28.AutoSize = True
        Me.FieldLabel28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel28.ForeColor = System.Drawing.Color.Black
        Me.FieldLabel28.Location = New System.Drawing.Point(330, 301)
        Me.FieldLabel28.Name = "FieldLabel28"
        Me.FieldLabel28.Size = New System.Drawing.Size(79, 13)
        Me.FieldLabel28.TabIndex = 756
        Me.FieldLabel28.Text = "Chi phí vận chuyển"
        '
        'LookUpTwo
        '
        Me.LookUpTwo.EnterMoveNextControl = True
        Me.LookUpTwo.Location = New System.Drawing.Point(253, 44)
        Me.LookUpTwo.Name = "LookUpTwo"
        Me.LookUpTwo.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.LookUpTwo.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LookUpTwo.Properties.Appearance.Options.UseFont = True
        Me.LookUpTwo.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LookUpTwo.Properties.AppearanceDropDown.Options.UseFont = True
        Me.LookUpTwo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookUpTwo.Properties.LookAndFeel.SkinName = "Visual Studio 2013 Light"
        Me.LookUpTwo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpTwo.Properties.NullText = ""
        Me.LookUpTwo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LookUpTwo.Size = New System.Drawing.Size(252, 24)
        Me.LookUpTwo.TabIndex = 4
        '
        'GridOne
        '
        Me.GridOne.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridOne.ContextMenuStrip = Me.TreeMenu
        Me.GridOne.Location = New System.Drawing.Point(9, 104)
        Me.GridOne.LookAndFeel.SkinName = "Visual Studio 2013 Light"
        Me.GridOne.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridOne.MainView = Me.GridViewOne
        Me.GridOne.Name = "GridOne"
        Me.GridOne.Size = New System.Drawing.Size(1112, 163)
        Me.GridOne.TabIndex = 13
        Me.GridOne.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOne})
        '
        'GridViewOne
        '
        Me.GridViewOne.Appearance.FooterPanel.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewOne.Appearance.FooterPanel.Options.UseFont = True
        Me.GridViewOne.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewOne.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewOne.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.GridViewOne.Appearance.Row.Options.UseFont = True
        Me.GridViewOne.GridControl = Me.GridOne
        Me.GridViewOne.Name = "GridViewOne"
        Me.GridViewOne.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridViewOne.OptionsView.ColumnAutoWidth = False
        Me.GridViewOne.OptionsView.ShowAutoFilterRow = True
        Me.GridViewOne.OptionsView.ShowFooter = True
        Me.GridViewOne.OptionsView.ShowGroupPanel = False
        '
        'LookUpOne
        '
        Me.LookUpOne.Location = New System.Drawing.Point(597, 71)
        Me.LookUpOne.Name = "LookUpOne"
        Me.LookUpOne.Properties.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me.LookUpOne.Properties.Appearance.Options.UseFont = True
        Me.LookUpOne.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LookUpOne.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookUpOne.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("supplier_code", "Mã NCC", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("supplier_name", "Tên cty", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("supplier_address", "Địa chỉ"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tax_number", "Mã số thuế")})
        Me.LookUpOne.Properties.NullText = ""
        Me.LookUpOne.Size = New System.Drawing.Size(200, 20)
        Me.LookUpOne.TabIndex = 8
        '
        'DetailTextBox9
        '
        Me.DetailTextBox9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DetailTextBox9.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox9.Location = New System.Drawing.Point(253, 19)
        Me.DetailTextBox9.MaxLength = 20
        Me.DetailTextBox9.Name = "DetailTextBox9"
        Me.DetailTextBox9.Size = New System.Drawing.Size(99, 21)
        Me.DetailTextBox9.TabIndex = 2
        Me.DetailTextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailLabel12
        '
        Me.DetailLabel12.AutoSize = True
        Me.DetailLabel12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel12.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel12.Location = New System.Drawing.Point(178, 23)
        Me.DetailLabel12.Name = "DetailLabel12"
        Me.DetailLabel12.Size = New System.Drawing.Size(72, 13)
        Me.DetailLabel12.TabIndex = 740
        Me.DetailLabel12.Text = "Số phiếu gốc :"
        '
        'DetailTextBox8
        '
        Me.DetailTextBox8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DetailTextBox8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox8.Location = New System.Drawing.Point(67, 44)
        Me.DetailTextBox8.MaxLength = 5
        Me.DetailTextBox8.Name = "DetailTextBox8"
        Me.DetailTextBox8.Size = New System.Drawing.Size(99, 21)
        Me.DetailTextBox8.TabIndex = 1
        Me.DetailTextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailLabel11
        '
        Me.DetailLabel11.AutoSize = True
        Me.DetailLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.DetailLabel11.Location = New System.Drawing.Point(805, 24)
        Me.DetailLabel11.Name = "DetailLabel11"
        Me.DetailLabel11.Size = New System.Drawing.Size(63, 14)
        Me.DetailLabel11.TabIndex = 738
        Me.DetailLabel11.Text = "Mua hàng tại"
        '
        'PurchasePlaceComboBox
        '
        Me.PurchasePlaceComboBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurchasePlaceComboBox.FormattingEnabled = True
        Me.PurchasePlaceComboBox.Items.AddRange(New Object() {"SELMEVO WH", "PRILATOR WH", "Xuân Hòa"})
        Me.PurchasePlaceComboBox.Location = New System.Drawing.Point(875, 21)
        Me.PurchasePlaceComboBox.Name = "PurchasePlaceComboBox"
        Me.PurchasePlaceComboBox.Size = New System.Drawing.Size(233, 21)
        Me.PurchasePlaceComboBox.TabIndex = 9
        '
        'MoreInfoButton
        '
        Me.MoreInfoButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoreInfoButton.Image = ImageResources.[me]
        Me.MoreInfoButton.Location = New System.Drawing.Point(957, 71)
        Me.MoreInfoButton.Name = "MoreInfoButton"
        Me.MoreInfoButton.Size = New System.Drawing.Size(151, 29)
        Me.MoreInfoButton.TabIndex = 12
        Me.MoreInfoButton.Text = "Thông tin thêm"
        Me.MoreInfoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.MoreInfoButton.UseVisualStyleBackColor = True
        '
        'LookLabel1
        '
        Me.LookLabel1.AutoSize = True
        Me.LookLabel1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LookLabel1.ForeColor = System.Drawing.Color.Black
        Me.LookLabel1.Location = New System.Drawing.Point(520, 75)
        Me.LookLabel1.Name = "LookLabel1"
        Me.LookLabel1.Size = New System.Drawing.Size(61, 13)
        Me.LookLabel1.TabIndex = 145
        Me.LookLabel1.Text = "Ngày giao hàng"
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = ImageResources.save
        Me.SaveButton.Location = New System.Drawing.Point(1058, 585)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(79, 29)
        Me.SaveButton.TabIndex = 11
        Me.SaveButton.Text = "Ghi [F7]"
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = ImageResources.insert
        Me.AddButton.Location = New System.Drawing.Point(268, 585)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(74, 29)
        Me.AddButton.TabIndex = 5
        Me.AddButton.Text = "Thêm [F1]"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Image = ImageResources.GO
        Me.DeleteButton.Location = New System.Drawing.Point(67, 585)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(57, 29)
        Me.DeleteButton.TabIndex = 2
        Me.DeleteButton.Text = "Xóa"
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Font = New System.Drawing.Font("Bernard MT Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = ImageResources.refresh
        Me.RefreshButton.Location = New System.Drawing.Point(193, 585)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(72, 29)
        Me.RefreshButton.TabIndex = 4
        Me.RefreshButton.Text = "Làm mới"
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'OpenFileButton
        '
        Me.OpenFileButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OpenFileButton.BackColor = System.Drawing.SystemColors.Control
        Me.OpenFileButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenFileButton.Image = ImageResources.loadtep
        Me.OpenFileButton.Location = New System.Drawing.Point(126, 585)
        Me.OpenFileButton.Name = "OpenFileButton"
        Me.OpenFileButton.Size = New System.Drawing.Size(64, 29)
        Me.OpenFileButton.TabIndex = 3
        Me.OpenFileButton.Text = "Mở file"
        Me.OpenFileButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OpenFileButton.UseVisualStyleBackColor = False
        '
        'FindButton
        '
        Me.FindButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FindButton.BackColor = System.Drawing.SystemColors.Control
        Me.FindButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindButton.Image = ImageResources.finds
        Me.FindButton.Location = New System.Drawing.Point(345, 585)
        Me.FindButton.Name = "FindButton"
        Me.FindButton.Size = New System.Drawing.Size(66, 29)
        Me.FindButton.TabIndex = 6
        Me.FindButton.Text = "Tìm [F3]"
        Me.FindButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FindButton.UseVisualStyleBackColor = False
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Font = New System.Drawing.Font("Bernard MT Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.Image = ImageResources.Cancel
        Me.ApplyButton.Location = New System.Drawing.Point(7, 585)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(57, 29)
        Me.ApplyButton.TabIndex = 0
        Me.ApplyButton.Text = "Đóng"
        Me.ApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'GridTwo
        '
        Me.GridTwo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridTwo.ContextMenuStrip = Me.RecordMenu
        Me.GridTwo.Location = New System.Drawing.Point(7, 457)
        Me.GridTwo.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.GridTwo.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridTwo.MainView = Me.GridViewTwo
        Me.GridTwo.Name = "GridTwo"
        Me.GridTwo.Size = New System.Drawing.Size(1130, 123)
        Me.GridTwo.TabIndex = 665
        Me.GridTwo.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTwo})
        '
        'GridViewTwo
        '
        Me.GridViewTwo.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.GridViewTwo.Appearance.FooterPanel.Options.UseFont = True
        Me.GridViewTwo.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.GridViewTwo.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewTwo.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.GridViewTwo.Appearance.Row.Options.UseFont = True
        Me.GridViewTwo.GridControl = Me.GridTwo
        Me.GridViewTwo.Name = "GridViewTwo"
        Me.GridViewTwo.OptionsBehavior.Editable = False
        Me.GridViewTwo.OptionsBehavior.ReadOnly = True
        Me.GridViewTwo.OptionsView.ShowAutoFilterRow = True
        Me.GridViewTwo.OptionsView.ShowGroupPanel = False
        '
        'FieldLabel36
        '
        Me.FieldLabel36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldLabel36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldLabel36.ForeColor = System.Drawing.Color.Maroon
        Me.FieldLabel36.Location = New System.Drawing.Point(952, 592)
        Me.FieldLabel36.Name = "FieldLabel36"
        Me.FieldLabel36.Size = New System.Drawing.Size(101, 18)
        Me.FieldLabel36.TabIndex = 800
        Me.FieldLabel36.Text = "Cập nhật sổ cái"
        '
        'PHIEU_NHAP_CHI_TIET
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 617)
        Me.Controls.Add(Me.FieldLabel36)
        Me.Controls.Add(Me.DebtLabel)
        Me.Controls.Add(Me.GridTwo)
        Me.Controls.Add(Me.PhoneLabel)
        Me.Controls.Add(Me.PhoneTextBox)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.GoodsNoteLabel)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.GoodsNoteTextBox)
        Me.Controls.Add(Me.OpenFileButton)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FindButton)
        Me.Controls.Add(Me.FromPicker)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.BeginPicker)
        Me.Controls.Add(Me.GeneralGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PHIEU_NHAP_CHI_TIET"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Khai báo phiếu nhập tổng quát  "
        Me.TreeMenu.ResumeLayout(False)
        Me.RecordMenu.ResumeLayout(False)
        Me.GeneralGroup.ResumeLayout(False)
        Me.GeneralGroup.PerformLayout()
        Me.FieldGroup2.ResumeLayout(False)
        Me.FieldGroup2.PerformLayout()
        CType(Me.LookUpTwo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpOne.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTwo, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.SaveButton.Click, AddressOf Me.OnViewClick
        AddHandler Me.GoodsNoteTextBox.TextChanged, AddressOf Me.OnNewClick
        AddHandler Me.GoodsNoteTextBox.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.GoodsNoteTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.GoodsNoteTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.FromPicker.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.BeginPicker.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.AddButton.Click, AddressOf Me.OnCancelClick
        AddHandler Me.DeleteButton.Click, AddressOf Me.OnRemoveClick
        AddHandler Me.RefreshButton.Click, AddressOf Me.OnConfirmClick
        AddHandler Me.OpenFileButton.Click, AddressOf Me.OnSaveClick
        AddHandler Me.FindButton.Click, AddressOf Me.OnResetClick
        AddHandler Me.ApplyButton.Click, AddressOf Me.OnOpenClick
        AddHandler Me.ConfirmReceiptItem.Click, AddressOf Me.OnPrintClick2
        AddHandler Me.ReceiptDetailItem.Click, AddressOf Me.OnPreviewClick
        AddHandler Me.InvoiceInfoItem.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.PhoneTextBox.TextChanged, AddressOf Me.OnNewClick
        AddHandler Me.PhoneTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.PhoneTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.ShowInfoItem.Click, AddressOf Me.OpenSelectedItem
        AddHandler Me.HideInfoItem.Click, AddressOf Me.OnEditClicked
        AddHandler Me.ExpandItem.Click, AddressOf Me.OnSelectAllClicked
        AddHandler Me.CollapseItem.Click, AddressOf Me.OnClearSelectionClicked
        AddHandler Me.EndPicker.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.ReceiptDatePicker.ValueChanged, AddressOf Me.OnEndDateChanged
        AddHandler Me.ReceiptDatePicker.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.NameTextBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.NameTextBox.Validating, AddressOf Me.OnClosingUpdateStatus
        AddHandler Me.ReceiptTypeComboBox.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.ReceiptTypeComboBox.Enter, AddressOf Me.OnFormLoad
        AddHandler Me.SpecTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.SpecTextBox.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.SpecTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.SpecTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.RegionTextBox.Validating, AddressOf Me.OnFormClosed
        AddHandler Me.RegionTextBox.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.RegionTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.RegionTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.AmountTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.AmountTextBox.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.AmountTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.AmountTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.AmountToTextBox.Validating, AddressOf Me.OnFormClosed
        AddHandler Me.AmountToTextBox.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.AmountToTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.AmountToTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DiscountTextBox.KeyDown, AddressOf Me.OnKeyDownSave
        AddHandler Me.DiscountTextBox.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FreightTextBox.Validating, AddressOf Me.OnFormClosed
        AddHandler Me.FreightTextBox.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FreightTextBox.Validating, AddressOf Me.OnValidatingCode
        AddHandler Me.FreightTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FreightTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.OwnerTwoTextBox.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.OwnerTwoTextBox.Validating, AddressOf Me.OnClosingClearState
        AddHandler Me.NoteBox.SelectedIndexChanged, AddressOf Me.OnGridSelectionChanged
        AddHandler Me.NoteBox.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.NoteBox.Enter, AddressOf Me.OnFormLoad
        AddHandler Me.NoteBox.Validating, AddressOf Me.OnClosingCaptureState
        AddHandler Me.NoteTextBox.TextChanged, AddressOf Me.OnStartDateChanged
        AddHandler Me.NoteTextBox.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.NoteTextBox.Validating, AddressOf Me.OnQuantityLeave
        AddHandler Me.NoteTextBox.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.NoteTextBox.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.MoreInfoButton.Click, AddressOf Me.OnSaveClicked
        AddHandler Me.DetailTextBox1.DoubleClick, AddressOf Me.OnReloadClicked
        AddHandler Me.DetailTextBox1.KeyDown, AddressOf Me.OnGridKeyDown
        AddHandler Me.DetailTextBox1.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox1.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DetailTextBox2.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.DetailTextBox2.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox2.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DetailTextBox3.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.DetailTextBox3.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox3.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DetailTextBox4.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.DetailTextBox4.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox4.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DetailTextBox5.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.DetailTextBox5.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox5.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DetailTextBox6.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.DetailTextBox6.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox6.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DetailTextBox7.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.DetailTextBox7.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox7.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.PurchasePlaceComboBox.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.DetailItem1.Click, AddressOf Me.OnPrintClick
        AddHandler Me.DetailItem2.Click, AddressOf Me.OnEmailClick
        AddHandler Me.DetailTextBox8.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.DetailTextBox8.Validating, AddressOf Me.OnClosingUpdateStatus
        AddHandler Me.DetailTextBox8.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox8.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.DetailTextBox9.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.DetailTextBox9.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.DetailTextBox9.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.MenuItem3.Click, AddressOf Me.OnExportPdfClick
        AddHandler Me.GridViewOne.CellValueChanged, AddressOf Me.OnCellValueChanged
        AddHandler Me.GridViewOne.KeyDown, AddressOf Me.OnGridEditKeyDown
        AddHandler Me.LookUpTwo.Properties.PopupFilter, AddressOf Me.OnPopupFilter
        AddHandler Me.LookUpTwo.Validating, AddressOf Me.OnClosingHideDetails
        AddHandler Me.LookUpTwo.Enter, AddressOf Me.OnStatusChanged
        AddHandler Me.MenuItem4.Click, AddressOf Me.OnShowLookupClicked
        AddHandler Me.GridViewTwo.Click, AddressOf Me.OnSelectionChanged
        AddHandler Me.GridViewTwo.DoubleClick, AddressOf Me.OnItemActivated
        AddHandler Me.GridViewTwo.KeyUp, AddressOf Me.OnItemKeyDown
        AddHandler Me.GridViewTwo.KeyDown, AddressOf Me.OnRecordKeyDown
        AddHandler Me.FieldTextBox11.Validating, AddressOf Me.OnFormClosed
        AddHandler Me.FieldTextBox11.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox11.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FieldTextBox11.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.FieldTextBox12.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.FieldTextBox12.DoubleClick, AddressOf Me.OnRecalcClicked
        AddHandler Me.FieldTextBox12.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FieldTextBox12.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.FieldTextBox13.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.FieldTextBox14.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox15.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox16.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox17.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox18.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox18.Validating, AddressOf Me.OnClosingConfirmSummary
        AddHandler Me.FieldTextBox18.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FieldTextBox18.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.FieldTextBox19.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox20.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox20.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FieldTextBox20.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.FieldTextBox21.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox22.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox22.Validating, AddressOf Me.OnClosingRecalculate
        AddHandler Me.FieldTextBox22.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FieldTextBox22.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.FieldTextBox23.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox24.Enter, AddressOf Me.OnShowReportA
        AddHandler Me.FieldTextBox24.DoubleClick, AddressOf Me.OnShowReportB
        AddHandler Me.FieldTextBox24.KeyPress, AddressOf Me.OnAlphaNumericKeyPress
        AddHandler Me.FieldTextBox24.KeyDown, AddressOf Me.OnGridDeleteKey
        AddHandler Me.FieldTextBox24.Validating, AddressOf Me.OnClosingSetRate
        AddHandler Me.FieldTextBox25.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox26.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox27.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox28.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox29.Validating, AddressOf Me.OnFormClosed
        AddHandler Me.FieldTextBox29.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.FieldTextBox29.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FieldTextBox29.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.FieldTextBox30.Validating, AddressOf Me.OnFormClosed
        AddHandler Me.FieldTextBox30.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.FieldTextBox30.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FieldTextBox30.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.FieldTextBox31.KeyPress, AddressOf Me.OnKeyPressFilter
        AddHandler Me.FieldTextBox32.Validating, AddressOf Me.OnFormClosed
        AddHandler Me.FieldTextBox32.KeyPress, AddressOf Me.OnNumericKeyPress
        AddHandler Me.FieldTextBox32.Enter, AddressOf Me.HighlightAquamarine
        AddHandler Me.FieldTextBox32.Leave, AddressOf Me.HighlightWhite
        AddHandler Me.MenuItem5.Click, AddressOf Me.OnOpenPickerClicked
        AddHandler Me.MenuItem6.Click, AddressOf Me.OnShowSummaryDialog
        AddHandler Me.Picker3.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.Picker4.KeyPress, AddressOf Me.OnKeyPressEnter
        AddHandler Me.OptionCheckBox.CheckedChanged, AddressOf Me.OnToggleAllSelected
        AddHandler Me.MenuItem7.Click, AddressOf Me.OnRunSearch
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemMasterForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemMasterForm))
        Me._detailsGroupBox = New System.Windows.Forms.GroupBox()
        Me._maxStockLabel = New System.Windows.Forms.Label()
        Me._maxStockTextBox = New System.Windows.Forms.TextBox()
        Me._minStockLabel = New System.Windows.Forms.Label()
        Me._minStockTextBox = New System.Windows.Forms.TextBox()
        Me._batchLabel = New System.Windows.Forms.Label()
        Me._batchTextBox = New System.Windows.Forms.TextBox()
        Me._barcodeLabel = New System.Windows.Forms.Label()
        Me._barcodeTextBox = New System.Windows.Forms.TextBox()
        Me._priceTextBox = New System.Windows.Forms.TextBox()
        Me._priceLabel = New System.Windows.Forms.Label()
        Me._costTextBox = New System.Windows.Forms.TextBox()
        Me._costLabel = New System.Windows.Forms.Label()
        Me._itemPictureBox = New System.Windows.Forms.PictureBox()
        Me._imagePathLabel = New System.Windows.Forms.Label()
        Me._imagePathTextBox = New System.Windows.Forms.TextBox()
        Me._depthTextBox = New System.Windows.Forms.TextBox()
        Me._depthLabel = New System.Windows.Forms.Label()
        Me._widthLabel = New System.Windows.Forms.Label()
        Me._widthTextBox = New System.Windows.Forms.TextBox()
        Me._activeCheckBox = New System.Windows.Forms.CheckBox()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._statusComboBox = New System.Windows.Forms.ComboBox()
        Me._modelLabel = New System.Windows.Forms.Label()
        Me._modelTextBox = New System.Windows.Forms.TextBox()
        Me._brandLabel = New System.Windows.Forms.Label()
        Me._brandComboBox = New System.Windows.Forms.ComboBox()
        Me._supplierComboBox = New System.Windows.Forms.ComboBox()
        Me._supplierLabel = New System.Windows.Forms.Label()
        Me._unitComboBox = New System.Windows.Forms.ComboBox()
        Me._unitLabel = New System.Windows.Forms.Label()
        Me._subCategoryComboBox = New System.Windows.Forms.ComboBox()
        Me._subCategoryLabel = New System.Windows.Forms.Label()
        Me._categoryComboBox = New System.Windows.Forms.ComboBox()
        Me._categoryLabel = New System.Windows.Forms.Label()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._itemIdLabel = New System.Windows.Forms.Label()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._importMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._importFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me._itemGrid = New DevExpress.XtraGrid.GridControl()
        Me._itemGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._refreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._cancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me._copyButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        Me._gridOptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._detailsGroupBox.SuspendLayout()
        CType(Me._itemPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        CType(Me._itemGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._itemGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_detailsGroupBox
        '
        Me._detailsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailsGroupBox.Controls.Add(Me._maxStockLabel)
        Me._detailsGroupBox.Controls.Add(Me._maxStockTextBox)
        Me._detailsGroupBox.Controls.Add(Me._minStockLabel)
        Me._detailsGroupBox.Controls.Add(Me._minStockTextBox)
        Me._detailsGroupBox.Controls.Add(Me._batchLabel)
        Me._detailsGroupBox.Controls.Add(Me._batchTextBox)
        Me._detailsGroupBox.Controls.Add(Me._barcodeLabel)
        Me._detailsGroupBox.Controls.Add(Me._barcodeTextBox)
        Me._detailsGroupBox.Controls.Add(Me._priceTextBox)
        Me._detailsGroupBox.Controls.Add(Me._priceLabel)
        Me._detailsGroupBox.Controls.Add(Me._costTextBox)
        Me._detailsGroupBox.Controls.Add(Me._costLabel)
        Me._detailsGroupBox.Controls.Add(Me._itemPictureBox)
        Me._detailsGroupBox.Controls.Add(Me._imagePathLabel)
        Me._detailsGroupBox.Controls.Add(Me._imagePathTextBox)
        Me._detailsGroupBox.Controls.Add(Me._depthTextBox)
        Me._detailsGroupBox.Controls.Add(Me._depthLabel)
        Me._detailsGroupBox.Controls.Add(Me._widthLabel)
        Me._detailsGroupBox.Controls.Add(Me._widthTextBox)
        Me._detailsGroupBox.Controls.Add(Me._activeCheckBox)
        Me._detailsGroupBox.Controls.Add(Me._statusLabel)
        Me._detailsGroupBox.Controls.Add(Me._statusComboBox)
        Me._detailsGroupBox.Controls.Add(Me._modelLabel)
        Me._detailsGroupBox.Controls.Add(Me._modelTextBox)
        Me._detailsGroupBox.Controls.Add(Me._brandLabel)
        Me._detailsGroupBox.Controls.Add(Me._brandComboBox)
        Me._detailsGroupBox.Controls.Add(Me._supplierComboBox)
        Me._detailsGroupBox.Controls.Add(Me._supplierLabel)
        Me._detailsGroupBox.Controls.Add(Me._unitComboBox)
        Me._detailsGroupBox.Controls.Add(Me._unitLabel)
        Me._detailsGroupBox.Controls.Add(Me._subCategoryComboBox)
        Me._detailsGroupBox.Controls.Add(Me._subCategoryLabel)
        Me._detailsGroupBox.Controls.Add(Me._categoryComboBox)
        Me._detailsGroupBox.Controls.Add(Me._categoryLabel)
        Me._detailsGroupBox.Controls.Add(Me._nameTextBox)
        Me._detailsGroupBox.Controls.Add(Me._nameLabel)
        Me._detailsGroupBox.Controls.Add(Me._codeTextBox)
        Me._detailsGroupBox.Controls.Add(Me._codeLabel)
        Me._detailsGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsGroupBox.Location = New System.Drawing.Point(8, 4)
        Me._detailsGroupBox.Name = "GroupBox1"
        Me._detailsGroupBox.Size = New System.Drawing.Size(868, 310)
        Me._detailsGroupBox.TabIndex = 1
        Me._detailsGroupBox.TabStop = False
        Me._detailsGroupBox.Text = "DATA ENTRY"
        '
        '_maxStockLabel
        '
        Me._maxStockLabel.AutoSize = True
        Me._maxStockLabel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._maxStockLabel.ForeColor = System.Drawing.Color.Black
        Me._maxStockLabel.Location = New System.Drawing.Point(439, 247)
        Me._maxStockLabel.Name = "Label53"
        Me._maxStockLabel.Size = New System.Drawing.Size(41, 18)
        Me._maxStockLabel.TabIndex = 143
        Me._maxStockLabel.Text = "Lain2"
        '
        '_maxStockTextBox
        '
        Me._maxStockTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._maxStockTextBox.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._maxStockTextBox.Location = New System.Drawing.Point(485, 243)
        Me._maxStockTextBox.MaxLength = 5
        Me._maxStockTextBox.Name = "txt_hargabukan_tambahan"
        Me._maxStockTextBox.Size = New System.Drawing.Size(80, 26)
        Me._maxStockTextBox.TabIndex = 16
        Me._maxStockTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_minStockLabel
        '
        Me._minStockLabel.AutoSize = True
        Me._minStockLabel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._minStockLabel.ForeColor = System.Drawing.Color.Black
        Me._minStockLabel.Location = New System.Drawing.Point(244, 278)
        Me._minStockLabel.Name = "Label51"
        Me._minStockLabel.Size = New System.Drawing.Size(68, 18)
        Me._minStockLabel.TabIndex = 141
        Me._minStockLabel.Text = "Lokasi out"
        '
        '_minStockTextBox
        '
        Me._minStockTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._minStockTextBox.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._minStockTextBox.Location = New System.Drawing.Point(316, 274)
        Me._minStockTextBox.MaxLength = 20
        Me._minStockTextBox.Name = "txt_out"
        Me._minStockTextBox.Size = New System.Drawing.Size(116, 26)
        Me._minStockTextBox.TabIndex = 15
        Me._minStockTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_batchLabel
        '
        Me._batchLabel.AutoSize = True
        Me._batchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._batchLabel.ForeColor = System.Drawing.Color.Black
        Me._batchLabel.Location = New System.Drawing.Point(220, 247)
        Me._batchLabel.Name = "Label52"
        Me._batchLabel.Size = New System.Drawing.Size(92, 18)
        Me._batchLabel.TabIndex = 139
        Me._batchLabel.Text = "Tanggal out"
        '
        '_batchTextBox
        '
        Me._batchTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._batchTextBox.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._batchTextBox.Location = New System.Drawing.Point(316, 243)
        Me._batchTextBox.MaxLength = 12
        Me._batchTextBox.Name = "txt_tglout"
        Me._batchTextBox.Size = New System.Drawing.Size(80, 26)
        Me._batchTextBox.TabIndex = 11
        Me._batchTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_barcodeLabel
        '
        Me._barcodeLabel.AutoSize = True
        Me._barcodeLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._barcodeLabel.ForeColor = System.Drawing.Color.Black
        Me._barcodeLabel.Location = New System.Drawing.Point(211, 30)
        Me._barcodeLabel.Name = "Label27"
        Me._barcodeLabel.Size = New System.Drawing.Size(64, 18)
        Me._barcodeLabel.TabIndex = 137
        Me._barcodeLabel.Text = "Penerima"
        '
        '_barcodeTextBox
        '
        Me._barcodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._barcodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._barcodeTextBox.Location = New System.Drawing.Point(276, 26)
        Me._barcodeTextBox.MaxLength = 50
        Me._barcodeTextBox.Name = "txt_masuk_laporan"
        Me._barcodeTextBox.Size = New System.Drawing.Size(120, 26)
        Me._barcodeTextBox.TabIndex = 1
        '
        '_priceTextBox
        '
        Me._priceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._priceTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._priceTextBox.Location = New System.Drawing.Point(571, 212)
        Me._priceTextBox.MaxLength = 6
        Me._priceTextBox.Name = "Label49"
        Me._priceTextBox.Size = New System.Drawing.Size(80, 26)
        Me._priceTextBox.TabIndex = 14
        Me._priceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_priceLabel
        '
        Me._priceLabel.AutoSize = True
        Me._priceLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._priceLabel.ForeColor = System.Drawing.Color.Black
        Me._priceLabel.Location = New System.Drawing.Point(568, 192)
        Me._priceLabel.Name = "Label41"
        Me._priceLabel.Size = New System.Drawing.Size(95, 18)
        Me._priceLabel.TabIndex = 135
        Me._priceLabel.Text = "Harga muatan"
        '
        '_costTextBox
        '
        Me._costTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._costTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._costTextBox.Location = New System.Drawing.Point(485, 212)
        Me._costTextBox.MaxLength = 6
        Me._costTextBox.Name = "txt_KMawal"
        Me._costTextBox.Size = New System.Drawing.Size(80, 26)
        Me._costTextBox.TabIndex = 13
        Me._costTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_costLabel
        '
        Me._costLabel.AutoSize = True
        Me._costLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._costLabel.ForeColor = System.Drawing.Color.Black
        Me._costLabel.Location = New System.Drawing.Point(478, 192)
        Me._costLabel.Name = "Label44"
        Me._costLabel.Size = New System.Drawing.Size(89, 18)
        Me._costLabel.TabIndex = 133
        Me._costLabel.Text = "Harga tambah"
        '
        '_itemPictureBox
        '
        Me._itemPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._itemPictureBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._itemPictureBox.Location = New System.Drawing.Point(485, 58)
        Me._itemPictureBox.Name = "txt_harga_bbm_lain"
        Me._itemPictureBox.Size = New System.Drawing.Size(137, 127)
        Me._itemPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._itemPictureBox.TabIndex = 129
        Me._itemPictureBox.TabStop = False
        '
        '_imagePathLabel
        '
        Me._imagePathLabel.AutoSize = True
        Me._imagePathLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._imagePathLabel.ForeColor = System.Drawing.Color.Black
        Me._imagePathLabel.Location = New System.Drawing.Point(427, 30)
        Me._imagePathLabel.Name = "Label28"
        Me._imagePathLabel.Size = New System.Drawing.Size(53, 18)
        Me._imagePathLabel.TabIndex = 128
        Me._imagePathLabel.Text = "disini"
        '
        '_imagePathTextBox
        '
        Me._imagePathTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._imagePathTextBox.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._imagePathTextBox.Location = New System.Drawing.Point(485, 26)
        Me._imagePathTextBox.MaxLength = 500
        Me._imagePathTextBox.Name = "txt_harga_muatan"
        Me._imagePathTextBox.ReadOnly = True
        Me._imagePathTextBox.Size = New System.Drawing.Size(137, 26)
        Me._imagePathTextBox.TabIndex = 15
        '
        '_depthTextBox
        '
        Me._depthTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._depthTextBox.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._depthTextBox.Location = New System.Drawing.Point(316, 212)
        Me._depthTextBox.MaxLength = 6
        Me._depthTextBox.Name = "Label29"
        Me._depthTextBox.Size = New System.Drawing.Size(80, 26)
        Me._depthTextBox.TabIndex = 9
        Me._depthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_depthLabel
        '
        Me._depthLabel.AutoSize = True
        Me._depthLabel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._depthLabel.ForeColor = System.Drawing.Color.Black
        Me._depthLabel.Location = New System.Drawing.Point(247, 216)
        Me._depthLabel.Name = "Label26"
        Me._depthLabel.Size = New System.Drawing.Size(65, 18)
        Me._depthLabel.TabIndex = 113
        Me._depthLabel.Text = "Hari susut"
        '
        '_widthLabel
        '
        Me._widthLabel.AutoSize = True
        Me._widthLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._widthLabel.ForeColor = System.Drawing.Color.Black
        Me._widthLabel.Location = New System.Drawing.Point(7, 216)
        Me._widthLabel.Name = "txt_bongkar"
        Me._widthLabel.Size = New System.Drawing.Size(70, 18)
        Me._widthLabel.TabIndex = 111
        Me._widthLabel.Text = "Bahan Pokok"
        '
        '_widthTextBox
        '
        Me._widthTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._widthTextBox.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._widthTextBox.Location = New System.Drawing.Point(86, 212)
        Me._widthTextBox.MaxLength = 6
        Me._widthTextBox.Name = "Label18"
        Me._widthTextBox.Size = New System.Drawing.Size(80, 26)
        Me._widthTextBox.TabIndex = 8
        Me._widthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_activeCheckBox
        '
        Me._activeCheckBox.AutoSize = True
        Me._activeCheckBox.Checked = True
        Me._activeCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._activeCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._activeCheckBox.Location = New System.Drawing.Point(442, 276)
        Me._activeCheckBox.Name = "txt_bbm"
        Me._activeCheckBox.Size = New System.Drawing.Size(77, 22)
        Me._activeCheckBox.TabIndex = 16
        Me._activeCheckBox.TabStop = False
        Me._activeCheckBox.Text = "Bahan Bakar"
        Me._activeCheckBox.UseVisualStyleBackColor = True
        '
        '_statusLabel
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._statusLabel.ForeColor = System.Drawing.Color.Black
        Me._statusLabel.Location = New System.Drawing.Point(7, 278)
        Me._statusLabel.Name = "Label9"
        Me._statusLabel.Size = New System.Drawing.Size(67, 18)
        Me._statusLabel.TabIndex = 108
        Me._statusLabel.Text = "Umur unit"
        '
        '_statusComboBox
        '
        Me._statusComboBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._statusComboBox.FormattingEnabled = True
        Me._statusComboBox.Location = New System.Drawing.Point(86, 274)
        Me._statusComboBox.Name = "PictureBox1"
        Me._statusComboBox.Size = New System.Drawing.Size(80, 26)
        Me._statusComboBox.TabIndex = 12
        Me._statusComboBox.Tag = "ENABLED"
        '
        '_modelLabel
        '
        Me._modelLabel.AutoSize = True
        Me._modelLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._modelLabel.ForeColor = System.Drawing.Color.Black
        Me._modelLabel.Location = New System.Drawing.Point(7, 247)
        Me._modelLabel.Name = "Label8"
        Me._modelLabel.Size = New System.Drawing.Size(68, 18)
        Me._modelLabel.TabIndex = 106
        Me._modelLabel.Text = "Tanggal in"
        '
        '_modelTextBox
        '
        Me._modelTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._modelTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._modelTextBox.Location = New System.Drawing.Point(86, 243)
        Me._modelTextBox.MaxLength = 12
        Me._modelTextBox.Name = "txt_No_spj"
        Me._modelTextBox.Size = New System.Drawing.Size(80, 26)
        Me._modelTextBox.TabIndex = 10
        Me._modelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_brandLabel
        '
        Me._brandLabel.AutoSize = True
        Me._brandLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._brandLabel.ForeColor = System.Drawing.Color.Black
        Me._brandLabel.Location = New System.Drawing.Point(254, 185)
        Me._brandLabel.Name = "txt_poto"
        Me._brandLabel.Size = New System.Drawing.Size(58, 18)
        Me._brandLabel.TabIndex = 104
        Me._brandLabel.Text = "Tagihan"
        '
        '_brandComboBox
        '
        Me._brandComboBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._brandComboBox.FormattingEnabled = True
        Me._brandComboBox.Location = New System.Drawing.Point(316, 181)
        Me._brandComboBox.Name = "Label19"
        Me._brandComboBox.Size = New System.Drawing.Size(80, 26)
        Me._brandComboBox.TabIndex = 7
        Me._brandComboBox.Tag = "NUMERIC"
        '
        '_supplierComboBox
        '
        Me._supplierComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._supplierComboBox.FormattingEnabled = True
        Me._supplierComboBox.Location = New System.Drawing.Point(86, 181)
        Me._supplierComboBox.Name = "txt_tagihan"
        Me._supplierComboBox.Size = New System.Drawing.Size(80, 26)
        Me._supplierComboBox.TabIndex = 6
        Me._supplierComboBox.Tag = "ENABLED"
        '
        '_supplierLabel
        '
        Me._supplierLabel.AutoSize = True
        Me._supplierLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._supplierLabel.ForeColor = System.Drawing.Color.Black
        Me._supplierLabel.Location = New System.Drawing.Point(7, 185)
        Me._supplierLabel.Name = "Label40"
        Me._supplierLabel.Size = New System.Drawing.Size(34, 18)
        Me._supplierLabel.TabIndex = 102
        Me._supplierLabel.Text = "Ritase"
        '
        '_unitComboBox
        '
        Me._unitComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._unitComboBox.FormattingEnabled = True
        Me._unitComboBox.Location = New System.Drawing.Point(86, 150)
        Me._unitComboBox.Name = "txt_km_akhir"
        Me._unitComboBox.Size = New System.Drawing.Size(310, 26)
        Me._unitComboBox.TabIndex = 5
        Me._unitComboBox.Tag = "NUMERIC"
        '
        '_unitLabel
        '
        Me._unitLabel.AutoSize = True
        Me._unitLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._unitLabel.ForeColor = System.Drawing.Color.Black
        Me._unitLabel.Location = New System.Drawing.Point(7, 154)
        Me._unitLabel.Name = "Label7"
        Me._unitLabel.Size = New System.Drawing.Size(76, 18)
        Me._unitLabel.TabIndex = 100
        Me._unitLabel.Text = "Sopir rent"
        '
        '_subCategoryComboBox
        '
        Me._subCategoryComboBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._subCategoryComboBox.FormattingEnabled = True
        Me._subCategoryComboBox.Location = New System.Drawing.Point(86, 119)
        Me._subCategoryComboBox.Name = "txt_drive_rent"
        Me._subCategoryComboBox.Size = New System.Drawing.Size(310, 26)
        Me._subCategoryComboBox.TabIndex = 4
        Me._subCategoryComboBox.Tag = "YESNO"
        '
        '_subCategoryLabel
        '
        Me._subCategoryLabel.AutoSize = True
        Me._subCategoryLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._subCategoryLabel.ForeColor = System.Drawing.Color.Black
        Me._subCategoryLabel.Location = New System.Drawing.Point(7, 123)
        Me._subCategoryLabel.Name = "Label23"
        Me._subCategoryLabel.Size = New System.Drawing.Size(62, 18)
        Me._subCategoryLabel.TabIndex = 98
        Me._subCategoryLabel.Text = "Hasil bbm"
        '
        '_categoryComboBox
        '
        Me._categoryComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._categoryComboBox.FormattingEnabled = True
        Me._categoryComboBox.Location = New System.Drawing.Point(86, 88)
        Me._categoryComboBox.Name = "txt_ket_drive"
        Me._categoryComboBox.Size = New System.Drawing.Size(310, 26)
        Me._categoryComboBox.TabIndex = 3
        Me._categoryComboBox.Tag = "STATUS_OPERASIONAL2"
        '
        '_categoryLabel
        '
        Me._categoryLabel.AutoSize = True
        Me._categoryLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._categoryLabel.ForeColor = System.Drawing.Color.Black
        Me._categoryLabel.Location = New System.Drawing.Point(7, 92)
        Me._categoryLabel.Name = "Label2"
        Me._categoryLabel.Size = New System.Drawing.Size(36, 18)
        Me._categoryLabel.TabIndex = 96
        Me._categoryLabel.Text = "Rence"
        '
        '_nameTextBox
        '
        Me._nameTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._nameTextBox.Location = New System.Drawing.Point(86, 57)
        Me._nameTextBox.MaxLength = 50
        Me._nameTextBox.Name = "txt_lain"
        Me._nameTextBox.Size = New System.Drawing.Size(310, 26)
        Me._nameTextBox.TabIndex = 2
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(7, 61)
        Me._nameLabel.Name = "Label1"
        Me._nameLabel.Size = New System.Drawing.Size(44, 18)
        Me._nameLabel.TabIndex = 30
        Me._nameLabel.Text = "spj lain"
        '
        '_codeTextBox
        '
        Me._codeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._codeTextBox.Location = New System.Drawing.Point(86, 26)
        Me._codeTextBox.MaxLength = 20
        Me._codeTextBox.Name = "txt_masuklap"
        Me._codeTextBox.Size = New System.Drawing.Size(120, 26)
        Me._codeTextBox.TabIndex = 0
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(7, 30)
        Me._codeLabel.Name = "Label4"
        Me._codeLabel.Size = New System.Drawing.Size(39, 18)
        Me._codeLabel.TabIndex = 28
        Me._codeLabel.Text = "Resi"
        '
        '_itemIdLabel
        '
        Me._itemIdLabel.AutoSize = True
        Me._itemIdLabel.Font = New System.Drawing.Font("Perpetua Titling MT", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemIdLabel.ForeColor = System.Drawing.Color.Black
        Me._itemIdLabel.Location = New System.Drawing.Point(203, 384)
        Me._itemIdLabel.Name = "lb_idpacking"
        Me._itemIdLabel.Size = New System.Drawing.Size(53, 13)
        Me._itemIdLabel.TabIndex = 73
        Me._itemIdLabel.Text = "ID samsat"
        Me._itemIdLabel.Visible = False
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._exportMenuItem, Me._importMenuItem, Me._gridOptionsMenuItem})
        Me._gridContextMenu.Name = "cms_m"
        Me._gridContextMenu.Size = New System.Drawing.Size(230, 92)
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "ToolStripMenuItem1"
        Me._exportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me._exportMenuItem.Text = "Impor dari Excel ( Sheet1 )"
        '
        '_importMenuItem
        '
        Me._importMenuItem.Name = "ToolStripMenuItem2"
        Me._importMenuItem.Size = New System.Drawing.Size(229, 22)
        Me._importMenuItem.Text = "Format impor"
        '
        '_importFileDialog
        '
        Me._importFileDialog.FileName = ""
        '
        '_itemGrid
        '
        Me._itemGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._itemGrid.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._itemGrid.Location = New System.Drawing.Point(8, 320)
        Me._itemGrid.LookAndFeel.SkinName = "Money Twins"
        Me._itemGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._itemGrid.MainView = Me._itemGridView
        Me._itemGrid.Name = "grid"
        Me._itemGrid.Size = New System.Drawing.Size(868, 291)
        Me._itemGrid.TabIndex = 8
        Me._itemGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._itemGridView})
        '
        '_itemGridView
        '
        Me._itemGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._itemGridView.Appearance.FooterPanel.Options.UseFont = True
        Me._itemGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._itemGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._itemGridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._itemGridView.Appearance.Row.Options.UseFont = True
        Me._itemGridView.GridControl = Me._itemGrid
        Me._itemGridView.GroupPanelText = "Klik Column Untuk  Makin Canggih"
        Me._itemGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._itemGridView.Name = "DGV"
        Me._itemGridView.OptionsBehavior.Editable = False
        Me._itemGridView.OptionsCustomization.AllowGroup = False
        Me._itemGridView.OptionsMenu.EnableFooterMenu = False
        Me._itemGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._itemGridView.OptionsView.ShowAutoFilterRow = True
        Me._itemGridView.OptionsView.ShowFooter = True
        Me._itemGridView.OptionsView.ShowGroupPanel = False
        '
        '_refreshButton
        '
        Me._refreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._refreshButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshButton.Appearance.Options.UseFont = True
        Me._refreshButton.ImageOptions.Image = CType(resources.GetObject("btn_hapus.ImageOptions.Image"), System.Drawing.Image)
        Me._refreshButton.Location = New System.Drawing.Point(786, 620)
        Me._refreshButton.LookAndFeel.SkinName = "DevExpress Style"
        Me._refreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._refreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._refreshButton.Name = "btn_hapus"
        Me._refreshButton.Size = New System.Drawing.Size(90, 32)
        Me._refreshButton.TabIndex = 7
        Me._refreshButton.Text = "Hapus"
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("btn_cari.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(433, 620)
        Me._closeButton.LookAndFeel.SkinName = "Money Twins"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "btn_cari"
        Me._closeButton.Size = New System.Drawing.Size(80, 32)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "Cari"
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Appearance.Options.UseFont = True
        Me._cancelButton.ImageOptions.Image = CType(resources.GetObject("btn_voucher.ImageOptions.Image"), System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(342, 620)
        Me._cancelButton.LookAndFeel.SkinName = "Office 2013"
        Me._cancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._cancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._cancelButton.Name = "btn_voucher"
        Me._cancelButton.Size = New System.Drawing.Size(85, 32)
        Me._cancelButton.TabIndex = 5
        Me._cancelButton.Text = "Voucher"
        '
        '_copyButton
        '
        Me._copyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._copyButton.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._copyButton.Appearance.Options.UseFont = True
        Me._copyButton.ImageOptions.Image = CType(resources.GetObject("btn_tambah.ImageOptions.Image"), System.Drawing.Image)
        Me._copyButton.Location = New System.Drawing.Point(251, 620)
        Me._copyButton.LookAndFeel.SkinName = "Office 2013"
        Me._copyButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._copyButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._copyButton.Name = "btn_tambah"
        Me._copyButton.Size = New System.Drawing.Size(85, 32)
        Me._copyButton.TabIndex = 4
        Me._copyButton.Text = "Tambah"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("btn_ubah.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(170, 620)
        Me._saveButton.LookAndFeel.SkinName = "Office 2013"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "btn_ubah"
        Me._saveButton.Size = New System.Drawing.Size(75, 32)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "Ubah"
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("btn_simpan.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(89, 620)
        Me._editButton.LookAndFeel.SkinName = "Office 2003 Blue"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "btn_simpan"
        Me._editButton.Size = New System.Drawing.Size(75, 32)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "Simpan"
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("btn_batal.ImageOptions.Image"), System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(8, 620)
        Me._addButton.LookAndFeel.SkinName = "Money Twins"
        Me._addButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._addButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._addButton.Name = "btn_batal"
        Me._addButton.Size = New System.Drawing.Size(75, 32)
        Me._addButton.TabIndex = 0
        Me._addButton.Text = "Batal"
        '
        '_gridOptionsMenuItem
        '
        Me._gridOptionsMenuItem.Name = "ToolStripMenuItem3"
        Me._gridOptionsMenuItem.Size = New System.Drawing.Size(229, 22)
        Me._gridOptionsMenuItem.Text = "Kembalikan data 'Hapus permanen'"
        '
        'ItemMasterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 661)
        Me.Controls.Add(Me._refreshButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._copyButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._itemIdLabel)
        Me.Controls.Add(Me._itemGrid)
        Me.Controls.Add(Me._detailsGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ItemMasterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pengajuan klaim"
        Me._detailsGroupBox.ResumeLayout(False)
        Me._detailsGroupBox.PerformLayout()
        CType(Me._itemPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        CType(Me._itemGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._itemGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _detailsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _itemIdLabel As System.Windows.Forms.Label
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _unitComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _unitLabel As System.Windows.Forms.Label
    Friend WithEvents _subCategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _subCategoryLabel As System.Windows.Forms.Label
    Friend WithEvents _categoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _categoryLabel As System.Windows.Forms.Label
    Friend WithEvents _brandLabel As System.Windows.Forms.Label
    Friend WithEvents _brandComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _supplierComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _supplierLabel As System.Windows.Forms.Label
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _statusComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _modelLabel As System.Windows.Forms.Label
    Friend WithEvents _modelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _depthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _depthLabel As System.Windows.Forms.Label
    Friend WithEvents _widthLabel As System.Windows.Forms.Label
    Friend WithEvents _widthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _activeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _itemPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _imagePathLabel As System.Windows.Forms.Label
    Friend WithEvents _imagePathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _costTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _costLabel As System.Windows.Forms.Label
    Friend WithEvents _priceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _priceLabel As System.Windows.Forms.Label
    Friend WithEvents _barcodeLabel As System.Windows.Forms.Label
    Friend WithEvents _barcodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _batchLabel As System.Windows.Forms.Label
    Friend WithEvents _batchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _minStockLabel As System.Windows.Forms.Label
    Friend WithEvents _minStockTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _maxStockLabel As System.Windows.Forms.Label
    Friend WithEvents _maxStockTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _importMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _importFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _itemGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _itemGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _refreshButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _cancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _copyButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _editButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _addButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _gridOptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

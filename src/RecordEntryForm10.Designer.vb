<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEntryForm10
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEntryForm10))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._importMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._removeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._idLabel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtLastUpdate = New System.Windows.Forms.TextBox()
        Me._filterLabel = New System.Windows.Forms.Label()
        Me.cmbCabangTujuan = New System.Windows.Forms.ComboBox()
        Me._activeCheck = New System.Windows.Forms.CheckBox()
        Me._maritalLabel = New System.Windows.Forms.Label()
        Me._maritalBox = New System.Windows.Forms.TextBox()
        Me._genderLabel = New System.Windows.Forms.Label()
        Me._genderCombo = New System.Windows.Forms.ComboBox()
        Me.txtKOLIPROSENTASE = New System.Windows.Forms.TextBox()
        Me._amountLabel = New System.Windows.Forms.Label()
        Me._nationalIdBox = New System.Windows.Forms.TextBox()
        Me._nationalIdLabel = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me._searchTypeCombo = New System.Windows.Forms.ComboBox()
        Me._dueLabel = New System.Windows.Forms.Label()
        Me._dueCombo = New System.Windows.Forms.ComboBox()
        Me._emailBox = New System.Windows.Forms.TextBox()
        Me._emailLabel = New System.Windows.Forms.Label()
        Me._secondaryBox = New System.Windows.Forms.TextBox()
        Me._secondaryLabel = New System.Windows.Forms.Label()
        Me._memoBox = New System.Windows.Forms.TextBox()
        Me._remarksBox = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me._districtBox = New System.Windows.Forms.TextBox()
        Me._districtLabel = New System.Windows.Forms.Label()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._ratingLabel = New System.Windows.Forms.Label()
        Me._accountBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me._accountNumberBox = New System.Windows.Forms.TextBox()
        Me._accountNumberLabel = New System.Windows.Forms.Label()
        Me._bankBox = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me._bankCombo = New System.Windows.Forms.ComboBox()
        Me.txtNAMABARANG = New System.Windows.Forms.TextBox()
        Me._holderLabel = New System.Windows.Forms.Label()
        Me._phoneBox = New System.Windows.Forms.TextBox()
        Me._phoneLabel = New System.Windows.Forms.Label()
        Me._periodLabel = New System.Windows.Forms.Label()
        Me._startDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label124 = New System.Windows.Forms.Label()
        Me._endDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._keyLabel = New System.Windows.Forms.Label()
        Me._registrationBox = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me._typeLabel = New System.Windows.Forms.Label()
        Me.cmbSatuan = New System.Windows.Forms.ComboBox()
        Me._contactBox = New System.Windows.Forms.TextBox()
        Me._contactLabel = New System.Windows.Forms.Label()
        Me._postalCodeBox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me._cityBox = New System.Windows.Forms.TextBox()
        Me._cityLabel = New System.Windows.Forms.Label()
        Me._stateBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me._serialBox = New System.Windows.Forms.TextBox()
        Me._serialLabel = New System.Windows.Forms.Label()
        Me._referenceBox = New System.Windows.Forms.TextBox()
        Me._referenceLabel = New System.Windows.Forms.Label()
        Me._ownerBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me._addressBox = New System.Windows.Forms.TextBox()
        Me._addressLabel = New System.Windows.Forms.Label()
        Me._descriptionBox = New System.Windows.Forms.TextBox()
        Me._descriptionLabel = New System.Windows.Forms.Label()
        Me._nameBox = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._codeBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._importDialog = New System.Windows.Forms.OpenFileDialog()
        Me._dataGrid = New DevExpress.XtraGrid.GridControl()
        Me._dataGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._showAllButton = New DevExpress.XtraEditors.SimpleButton()
        Me.UiButtonNext = New DevExpress.XtraEditors.SimpleButton()
        Me._cancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.UiButtonNew = New DevExpress.XtraEditors.SimpleButton()
        Me.UiButtonEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.UiButtonClose = New DevExpress.XtraEditors.SimpleButton()
        Me.UiButtonPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.UiButtonCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.UiButtonSave = New System.Windows.Forms.TextBox()
        Me.UiButtonDelete = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._exportMenuItem, Me._importMenuItem, Me._removeMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(234, 70)
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "ToolStripMenuItem1"
        Me._exportMenuItem.Size = New System.Drawing.Size(233, 22)
        Me._exportMenuItem.Text = "Ubah Data"
        '
        '_importMenuItem
        '
        Me._importMenuItem.Name = "ToolStripMenuItem2"
        Me._importMenuItem.Size = New System.Drawing.Size(233, 22)
        Me._importMenuItem.Text = "Hapus Data"
        '
        '_removeMenuItem
        '
        Me._removeMenuItem.Name = "mnExcel"
        Me._removeMenuItem.Size = New System.Drawing.Size(233, 22)
        Me._removeMenuItem.Text = "Export Excel"
        '
        '_idLabel
        '
        Me._idLabel.AutoSize = True
        Me._idLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._idLabel.ForeColor = System.Drawing.Color.Black
        Me._idLabel.Location = New System.Drawing.Point(428, 450)
        Me._idLabel.Name = "Label8"
        Me._idLabel.Size = New System.Drawing.Size(58, 13)
        Me._idLabel.TabIndex = 73
        Me._idLabel.Text = "Data Ganda"
        Me._idLabel.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label117)
        Me.GroupBox1.Controls.Add(Me.txtLastUpdate)
        Me.GroupBox1.Controls.Add(Me._filterLabel)
        Me.GroupBox1.Controls.Add(Me.cmbCabangTujuan)
        Me.GroupBox1.Controls.Add(Me._activeCheck)
        Me.GroupBox1.Controls.Add(Me._maritalLabel)
        Me.GroupBox1.Controls.Add(Me._maritalBox)
        Me.GroupBox1.Controls.Add(Me._genderLabel)
        Me.GroupBox1.Controls.Add(Me._genderCombo)
        Me.GroupBox1.Controls.Add(Me.txtKOLIPROSENTASE)
        Me.GroupBox1.Controls.Add(Me._amountLabel)
        Me.GroupBox1.Controls.Add(Me._nationalIdBox)
        Me.GroupBox1.Controls.Add(Me._nationalIdLabel)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me._searchTypeCombo)
        Me.GroupBox1.Controls.Add(Me._dueLabel)
        Me.GroupBox1.Controls.Add(Me._dueCombo)
        Me.GroupBox1.Controls.Add(Me._emailBox)
        Me.GroupBox1.Controls.Add(Me._emailLabel)
        Me.GroupBox1.Controls.Add(Me._secondaryBox)
        Me.GroupBox1.Controls.Add(Me._secondaryLabel)
        Me.GroupBox1.Controls.Add(Me._memoBox)
        Me.GroupBox1.Controls.Add(Me._remarksBox)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me._districtBox)
        Me.GroupBox1.Controls.Add(Me._districtLabel)
        Me.GroupBox1.Controls.Add(Me._statusLabel)
        Me.GroupBox1.Controls.Add(Me._ratingLabel)
        Me.GroupBox1.Controls.Add(Me._accountBox)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me._accountNumberBox)
        Me.GroupBox1.Controls.Add(Me._accountNumberLabel)
        Me.GroupBox1.Controls.Add(Me._bankBox)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me._bankCombo)
        Me.GroupBox1.Controls.Add(Me.txtNAMABARANG)
        Me.GroupBox1.Controls.Add(Me._holderLabel)
        Me.GroupBox1.Controls.Add(Me._phoneBox)
        Me.GroupBox1.Controls.Add(Me._phoneLabel)
        Me.GroupBox1.Controls.Add(Me._periodLabel)
        Me.GroupBox1.Controls.Add(Me._startDatePicker)
        Me.GroupBox1.Controls.Add(Me.Label124)
        Me.GroupBox1.Controls.Add(Me._endDatePicker)
        Me.GroupBox1.Controls.Add(Me._keyLabel)
        Me.GroupBox1.Controls.Add(Me._registrationBox)
        Me.GroupBox1.Controls.Add(Me.Label118)
        Me.GroupBox1.Controls.Add(Me._typeLabel)
        Me.GroupBox1.Controls.Add(Me.cmbSatuan)
        Me.GroupBox1.Controls.Add(Me._contactBox)
        Me.GroupBox1.Controls.Add(Me._contactLabel)
        Me.GroupBox1.Controls.Add(Me._postalCodeBox)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me._cityBox)
        Me.GroupBox1.Controls.Add(Me._cityLabel)
        Me.GroupBox1.Controls.Add(Me._stateBox)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me._serialBox)
        Me.GroupBox1.Controls.Add(Me._serialLabel)
        Me.GroupBox1.Controls.Add(Me._referenceBox)
        Me.GroupBox1.Controls.Add(Me._referenceLabel)
        Me.GroupBox1.Controls.Add(Me._ownerBox)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me._addressBox)
        Me.GroupBox1.Controls.Add(Me._addressLabel)
        Me.GroupBox1.Controls.Add(Me._descriptionBox)
        Me.GroupBox1.Controls.Add(Me._descriptionLabel)
        Me.GroupBox1.Controls.Add(Me._nameBox)
        Me.GroupBox1.Controls.Add(Me._nameLabel)
        Me.GroupBox1.Controls.Add(Me._codeBox)
        Me.GroupBox1.Controls.Add(Me._codeLabel)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(971, 376)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label117.ForeColor = System.Drawing.Color.Black
        Me.Label117.Location = New System.Drawing.Point(244, 349)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(65, 18)
        Me.Label117.TabIndex = 188
        Me.Label117.Text = "Terakhir"
        '
        'txtLastUpdate
        '
        Me.txtLastUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastUpdate.Location = New System.Drawing.Point(314, 347)
        Me.txtLastUpdate.MaxLength = 30
        Me.txtLastUpdate.Name = "txtLastUpdate"
        Me.txtLastUpdate.Size = New System.Drawing.Size(140, 23)
        Me.txtLastUpdate.TabIndex = 21
        '
        '_filterLabel
        '
        Me._filterLabel.AutoSize = True
        Me._filterLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._filterLabel.Location = New System.Drawing.Point(484, 27)
        Me._filterLabel.Name = "Label38"
        Me._filterLabel.Size = New System.Drawing.Size(35, 18)
        Me._filterLabel.TabIndex = 186
        Me._filterLabel.Text = "Agen"
        '
        'cmbCabangTujuan
        '
        Me.cmbCabangTujuan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCabangTujuan.FormattingEnabled = True
        Me.cmbCabangTujuan.Items.AddRange(New Object() {"Ya", "Tidak"})
        Me.cmbCabangTujuan.Location = New System.Drawing.Point(571, 23)
        Me.cmbCabangTujuan.Name = "cmbCabangTujuan"
        Me.cmbCabangTujuan.Size = New System.Drawing.Size(59, 23)
        Me.cmbCabangTujuan.TabIndex = 22
        '
        '_activeCheck
        '
        Me._activeCheck.AutoSize = True
        Me._activeCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._activeCheck.Location = New System.Drawing.Point(833, 23)
        Me._activeCheck.Name = "chkGROSSPPN"
        Me._activeCheck.Size = New System.Drawing.Size(133, 22)
        Me._activeCheck.TabIndex = 34
        Me._activeCheck.Text = "Sertakan PPN"
        Me._activeCheck.UseVisualStyleBackColor = True
        '
        '_maritalLabel
        '
        Me._maritalLabel.AutoSize = True
        Me._maritalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._maritalLabel.ForeColor = System.Drawing.Color.Black
        Me._maritalLabel.Location = New System.Drawing.Point(9, 295)
        Me._maritalLabel.Name = "lblIDPelanggan"
        Me._maritalLabel.Size = New System.Drawing.Size(53, 18)
        Me._maritalLabel.TabIndex = 180
        Me._maritalLabel.Text = "Agen ID"
        '
        '_maritalBox
        '
        Me._maritalBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._maritalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._maritalBox.Location = New System.Drawing.Point(314, 293)
        Me._maritalBox.MaxLength = 30
        Me._maritalBox.Name = "txtNamaAgen"
        Me._maritalBox.Size = New System.Drawing.Size(140, 23)
        Me._maritalBox.TabIndex = 17
        Me._maritalBox.Tag = "NAMASATUAN"
        '
        '_genderLabel
        '
        Me._genderLabel.AutoSize = True
        Me._genderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._genderLabel.Location = New System.Drawing.Point(251, 270)
        Me._genderLabel.Name = "Label34"
        Me._genderLabel.Size = New System.Drawing.Size(58, 18)
        Me._genderLabel.TabIndex = 178
        Me._genderLabel.Text = "Asuransi"
        '
        '_genderCombo
        '
        Me._genderCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._genderCombo.FormattingEnabled = True
        Me._genderCombo.Items.AddRange(New Object() {"Rate Gross", "Rate Client", "Special Tarif"})
        Me._genderCombo.Location = New System.Drawing.Point(314, 266)
        Me._genderCombo.Name = "cmbTARIF"
        Me._genderCombo.Size = New System.Drawing.Size(140, 23)
        Me._genderCombo.TabIndex = 16
        '
        'txtKOLIPROSENTASE
        '
        Me.txtKOLIPROSENTASE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKOLIPROSENTASE.Location = New System.Drawing.Point(571, 50)
        Me.txtKOLIPROSENTASE.MaxLength = 15
        Me.txtKOLIPROSENTASE.Name = "txtKOLIPROSENTASE"
        Me.txtKOLIPROSENTASE.Size = New System.Drawing.Size(162, 23)
        Me.txtKOLIPROSENTASE.TabIndex = 23
        Me.txtKOLIPROSENTASE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_amountLabel
        '
        Me._amountLabel.AutoSize = True
        Me._amountLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._amountLabel.ForeColor = System.Drawing.Color.Black
        Me._amountLabel.Location = New System.Drawing.Point(484, 54)
        Me._amountLabel.Name = "Label35"
        Me._amountLabel.Size = New System.Drawing.Size(79, 18)
        Me._amountLabel.TabIndex = 176
        Me._amountLabel.Text = "Nomor Bukti"
        '
        '_nationalIdBox
        '
        Me._nationalIdBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._nationalIdBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nationalIdBox.Location = New System.Drawing.Point(314, 239)
        Me._nationalIdBox.MaxLength = 30
        Me._nationalIdBox.Name = "txtTunaiAgen"
        Me._nationalIdBox.Size = New System.Drawing.Size(140, 23)
        Me._nationalIdBox.TabIndex = 15
        '
        '_nationalIdLabel
        '
        Me._nationalIdLabel.AutoSize = True
        Me._nationalIdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._nationalIdLabel.ForeColor = System.Drawing.Color.Black
        Me._nationalIdLabel.Location = New System.Drawing.Point(9, 270)
        Me._nationalIdLabel.Name = "Label30"
        Me._nationalIdLabel.Size = New System.Drawing.Size(57, 18)
        Me._nationalIdLabel.TabIndex = 174
        Me._nationalIdLabel.Text = "Agen No"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(269, 27)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(36, 18)
        Me.Label36.TabIndex = 173
        Me.Label36.Text = "[ut3273324954]"
        Me.Label36.Visible = False
        '
        '_searchTypeCombo
        '
        Me._searchTypeCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchTypeCombo.FormattingEnabled = True
        Me._searchTypeCombo.Items.AddRange(New Object() {"Kantor", "Langsung", "Handling", "Tunai", "[ur2768443828]"})
        Me._searchTypeCombo.Location = New System.Drawing.Point(314, 23)
        Me._searchTypeCombo.Name = "cmbJenisBayar"
        Me._searchTypeCombo.Size = New System.Drawing.Size(140, 23)
        Me._searchTypeCombo.TabIndex = 1
        Me._searchTypeCombo.Visible = False
        '
        '_dueLabel
        '
        Me._dueLabel.AutoSize = True
        Me._dueLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._dueLabel.Location = New System.Drawing.Point(9, 349)
        Me._dueLabel.Name = "Label37"
        Me._dueLabel.Size = New System.Drawing.Size(124, 18)
        Me._dueLabel.TabIndex = 169
        Me._dueLabel.Text = "Dibayarkan di agen"
        '
        '_dueCombo
        '
        Me._dueCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dueCombo.FormattingEnabled = True
        Me._dueCombo.Items.AddRange(New Object() {"Tetap", "Tidak Tetap"})
        Me._dueCombo.Location = New System.Drawing.Point(148, 347)
        Me._dueCombo.Name = "mtTOTALKOLI"
        Me._dueCombo.Size = New System.Drawing.Size(78, 23)
        Me._dueCombo.TabIndex = 20
        '
        '_emailBox
        '
        Me._emailBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._emailBox.Location = New System.Drawing.Point(571, 347)
        Me._emailBox.MaxLength = 50
        Me._emailBox.Name = "_emailBox"
        Me._emailBox.Size = New System.Drawing.Size(328, 23)
        Me._emailBox.TabIndex = 33
        Me._emailBox.Tag = ""
        '
        '_emailLabel
        '
        Me._emailLabel.AutoSize = True
        Me._emailLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._emailLabel.Location = New System.Drawing.Point(484, 349)
        Me._emailLabel.Name = "Label2"
        Me._emailLabel.Size = New System.Drawing.Size(64, 18)
        Me._emailLabel.TabIndex = 167
        Me._emailLabel.Text = "Keterangan"
        '
        '_secondaryBox
        '
        Me._secondaryBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._secondaryBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondaryBox.Location = New System.Drawing.Point(571, 320)
        Me._secondaryBox.MaxLength = 50
        Me._secondaryBox.Name = "cmbTujuan"
        Me._secondaryBox.Size = New System.Drawing.Size(328, 23)
        Me._secondaryBox.TabIndex = 32
        Me._secondaryBox.Tag = ""
        '
        '_secondaryLabel
        '
        Me._secondaryLabel.AutoSize = True
        Me._secondaryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._secondaryLabel.Location = New System.Drawing.Point(484, 322)
        Me._secondaryLabel.Name = "Label39"
        Me._secondaryLabel.Size = New System.Drawing.Size(79, 18)
        Me._secondaryLabel.TabIndex = 166
        Me._secondaryLabel.Text = "Cabang Asal"
        '
        '_memoBox
        '
        Me._memoBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._memoBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._memoBox.Location = New System.Drawing.Point(571, 293)
        Me._memoBox.MaxLength = 50
        Me._memoBox.Name = "cmbAsuransi"
        Me._memoBox.Size = New System.Drawing.Size(328, 23)
        Me._memoBox.TabIndex = 31
        Me._memoBox.Tag = ""
        '
        '_remarksBox
        '
        Me._remarksBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._remarksBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._remarksBox.Location = New System.Drawing.Point(571, 241)
        Me._remarksBox.MaxLength = 250
        Me._remarksBox.Multiline = True
        Me._remarksBox.Name = "txtBillingRate"
        Me._remarksBox.Size = New System.Drawing.Size(328, 48)
        Me._remarksBox.TabIndex = 30
        Me._remarksBox.Tag = ""
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.Label42.Location = New System.Drawing.Point(484, 249)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(70, 18)
        Me.Label42.TabIndex = 162
        Me.Label42.Text = "Billing Rate"
        '
        '_districtBox
        '
        Me._districtBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._districtBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._districtBox.Location = New System.Drawing.Point(571, 212)
        Me._districtBox.MaxLength = 50
        Me._districtBox.Name = "txtNamaPelanggan"
        Me._districtBox.Size = New System.Drawing.Size(328, 23)
        Me._districtBox.TabIndex = 29
        Me._districtBox.Tag = ""
        '
        '_districtLabel
        '
        Me._districtLabel.AutoSize = True
        Me._districtLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._districtLabel.Location = New System.Drawing.Point(484, 214)
        Me._districtLabel.Name = "Label18"
        Me._districtLabel.Size = New System.Drawing.Size(77, 18)
        Me._districtLabel.TabIndex = 161
        Me._districtLabel.Text = "Nama Agen"
        '
        '_statusLabel
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._statusLabel.Location = New System.Drawing.Point(484, 295)
        Me._statusLabel.Name = "Label31"
        Me._statusLabel.Size = New System.Drawing.Size(74, 18)
        Me._statusLabel.TabIndex = 158
        Me._statusLabel.Text = "Tgl Bayar"
        '
        '_ratingLabel
        '
        Me._ratingLabel.AutoSize = True
        Me._ratingLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._ratingLabel.Location = New System.Drawing.Point(707, 160)
        Me._ratingLabel.Name = "dtMsk"
        Me._ratingLabel.Size = New System.Drawing.Size(54, 18)
        Me._ratingLabel.TabIndex = 157
        Me._ratingLabel.Text = "[us1805402500]"
        '
        '_accountBox
        '
        Me._accountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._accountBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._accountBox.Location = New System.Drawing.Point(769, 158)
        Me._accountBox.MaxLength = 30
        Me._accountBox.Name = "txtPetugasAgen"
        Me._accountBox.Size = New System.Drawing.Size(130, 23)
        Me._accountBox.TabIndex = 26
        Me._accountBox.Tag = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.Label26.Location = New System.Drawing.Point(724, 187)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 18)
        Me.Label26.TabIndex = 156
        Me.Label26.Text = "SaleID"
        '
        '_accountNumberBox
        '
        Me._accountNumberBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._accountNumberBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._accountNumberBox.Location = New System.Drawing.Point(769, 185)
        Me._accountNumberBox.MaxLength = 30
        Me._accountNumberBox.Name = "txtNomorAgen"
        Me._accountNumberBox.Size = New System.Drawing.Size(130, 23)
        Me._accountNumberBox.TabIndex = 28
        Me._accountNumberBox.Tag = ""
        '
        '_accountNumberLabel
        '
        Me._accountNumberLabel.AutoSize = True
        Me._accountNumberLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._accountNumberLabel.Location = New System.Drawing.Point(484, 187)
        Me._accountNumberLabel.Name = "Label43"
        Me._accountNumberLabel.Size = New System.Drawing.Size(34, 18)
        Me._accountNumberLabel.TabIndex = 155
        Me._accountNumberLabel.Text = "Level"
        '
        '_bankBox
        '
        Me._bankBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._bankBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._bankBox.Location = New System.Drawing.Point(571, 185)
        Me._bankBox.MaxLength = 30
        Me._bankBox.Name = "cmbPengirim"
        Me._bankBox.Size = New System.Drawing.Size(130, 23)
        Me._bankBox.TabIndex = 27
        Me._bankBox.Tag = ""
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label44.Location = New System.Drawing.Point(484, 160)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 18)
        Me.Label44.TabIndex = 154
        Me.Label44.Text = "Kode TTP"
        '
        '_bankCombo
        '
        Me._bankCombo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._bankCombo.FormattingEnabled = True
        Me._bankCombo.Items.AddRange(New Object() {"OP", "Tunai", "After Billing", "Before Billing"})
        Me._bankCombo.Location = New System.Drawing.Point(571, 158)
        Me._bankCombo.Name = "TEEDARIK"
        Me._bankCombo.Size = New System.Drawing.Size(130, 23)
        Me._bankCombo.TabIndex = 25
        '
        'txtNAMABARANG
        '
        Me.txtNAMABARANG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNAMABARANG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAMABARANG.Location = New System.Drawing.Point(571, 131)
        Me.txtNAMABARANG.MaxLength = 50
        Me.txtNAMABARANG.Name = "txtNAMABARANG"
        Me.txtNAMABARANG.Size = New System.Drawing.Size(328, 23)
        Me.txtNAMABARANG.TabIndex = 24
        Me.txtNAMABARANG.Tag = ""
        '
        '_holderLabel
        '
        Me._holderLabel.AutoSize = True
        Me._holderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._holderLabel.Location = New System.Drawing.Point(484, 133)
        Me._holderLabel.Name = "Label128"
        Me._holderLabel.Size = New System.Drawing.Size(74, 18)
        Me._holderLabel.TabIndex = 153
        Me._holderLabel.Text = "Tujuan Akhir"
        '
        '_phoneBox
        '
        Me._phoneBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._phoneBox.Location = New System.Drawing.Point(314, 158)
        Me._phoneBox.MaxLength = 10
        Me._phoneBox.Name = "cmbJenisKendaraan"
        Me._phoneBox.Size = New System.Drawing.Size(140, 23)
        Me._phoneBox.TabIndex = 7
        '
        '_phoneLabel
        '
        Me._phoneLabel.AutoSize = True
        Me._phoneLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._phoneLabel.ForeColor = System.Drawing.Color.Black
        Me._phoneLabel.Location = New System.Drawing.Point(243, 162)
        Me._phoneLabel.Name = "Label127"
        Me._phoneLabel.Size = New System.Drawing.Size(66, 18)
        Me._phoneLabel.TabIndex = 147
        Me._phoneLabel.Text = "Kendaraan"
        '
        '_periodLabel
        '
        Me._periodLabel.AutoSize = True
        Me._periodLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._periodLabel.ForeColor = System.Drawing.Color.Black
        Me._periodLabel.Location = New System.Drawing.Point(238, 322)
        Me._periodLabel.Name = "Label126"
        Me._periodLabel.Size = New System.Drawing.Size(71, 18)
        Me._periodLabel.TabIndex = 145
        Me._periodLabel.Text = "Nomor LO"
        '
        '_startDatePicker
        '
        Me._startDatePicker.Checked = False
        Me._startDatePicker.CustomFormat = "dd MMM yyyy HH:mm"
        Me._startDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._startDatePicker.Location = New System.Drawing.Point(314, 320)
        Me._startDatePicker.Name = "DateTimePicker1"
        Me._startDatePicker.ShowCheckBox = True
        Me._startDatePicker.Size = New System.Drawing.Size(140, 23)
        Me._startDatePicker.TabIndex = 19
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label124.ForeColor = System.Drawing.Color.Black
        Me.Label124.Location = New System.Drawing.Point(9, 322)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(68, 18)
        Me.Label124.TabIndex = 143
        Me.Label124.Text = "Tanggal LO"
        '
        '_endDatePicker
        '
        Me._endDatePicker.Checked = False
        Me._endDatePicker.CustomFormat = "dd MMM yyyy"
        Me._endDatePicker.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._endDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._endDatePicker.Location = New System.Drawing.Point(86, 320)
        Me._endDatePicker.Name = "cmbSopir"
        Me._endDatePicker.ShowCheckBox = True
        Me._endDatePicker.Size = New System.Drawing.Size(140, 23)
        Me._endDatePicker.TabIndex = 18
        '
        '_keyLabel
        '
        Me._keyLabel.AutoSize = True
        Me._keyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._keyLabel.ForeColor = System.Drawing.Color.Black
        Me._keyLabel.Location = New System.Drawing.Point(163, 25)
        Me._keyLabel.Name = "Label123"
        Me._keyLabel.Size = New System.Drawing.Size(39, 18)
        Me._keyLabel.TabIndex = 0
        Me._keyLabel.Text = "Mutasi"
        Me._keyLabel.Visible = False
        '
        '_registrationBox
        '
        Me._registrationBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._registrationBox.Location = New System.Drawing.Point(86, 293)
        Me._registrationBox.MaxLength = 30
        Me._registrationBox.Name = "txtTipeKendaraan"
        Me._registrationBox.Size = New System.Drawing.Size(140, 23)
        Me._registrationBox.TabIndex = 14
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label118.ForeColor = System.Drawing.Color.Black
        Me.Label118.Location = New System.Drawing.Point(250, 295)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(59, 18)
        Me.Label118.TabIndex = 53
        Me.Label118.Text = "Kendaraan"
        '
        '_typeLabel
        '
        Me._typeLabel.AutoSize = True
        Me._typeLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._typeLabel.ForeColor = System.Drawing.Color.Black
        Me._typeLabel.Location = New System.Drawing.Point(9, 81)
        Me._typeLabel.Name = "Label23"
        Me._typeLabel.Size = New System.Drawing.Size(46, 18)
        Me._typeLabel.TabIndex = 51
        Me._typeLabel.Text = "Satuan"
        '
        'cmbSatuan
        '
        Me.cmbSatuan.Enabled = False
        Me.cmbSatuan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSatuan.FormattingEnabled = True
        Me.cmbSatuan.Location = New System.Drawing.Point(86, 77)
        Me.cmbSatuan.Name = "cmbSatuan"
        Me.cmbSatuan.Size = New System.Drawing.Size(368, 23)
        Me.cmbSatuan.TabIndex = 3
        '
        '_contactBox
        '
        Me._contactBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._contactBox.Location = New System.Drawing.Point(314, 185)
        Me._contactBox.MaxLength = 100
        Me._contactBox.Name = "txtTotalTransport"
        Me._contactBox.Size = New System.Drawing.Size(140, 23)
        Me._contactBox.TabIndex = 9
        '
        '_contactLabel
        '
        Me._contactLabel.AutoSize = True
        Me._contactLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._contactLabel.ForeColor = System.Drawing.Color.Black
        Me._contactLabel.Location = New System.Drawing.Point(263, 189)
        Me._contactLabel.Name = "Label20"
        Me._contactLabel.Size = New System.Drawing.Size(46, 18)
        Me._contactLabel.TabIndex = 49
        Me._contactLabel.Text = "Nomor"
        '
        '_postalCodeBox
        '
        Me._postalCodeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._postalCodeBox.Location = New System.Drawing.Point(86, 158)
        Me._postalCodeBox.MaxLength = 10
        Me._postalCodeBox.Name = "txtKoli"
        Me._postalCodeBox.Size = New System.Drawing.Size(140, 23)
        Me._postalCodeBox.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(9, 162)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 18)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "Estimasi"
        '
        '_cityBox
        '
        Me._cityBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cityBox.Location = New System.Drawing.Point(86, 185)
        Me._cityBox.MaxLength = 30
        Me._cityBox.Name = "_cityBox"
        Me._cityBox.Size = New System.Drawing.Size(140, 23)
        Me._cityBox.TabIndex = 8
        '
        '_cityLabel
        '
        Me._cityLabel.AutoSize = True
        Me._cityLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._cityLabel.ForeColor = System.Drawing.Color.Black
        Me._cityLabel.Location = New System.Drawing.Point(9, 189)
        Me._cityLabel.Name = "Label3"
        Me._cityLabel.Size = New System.Drawing.Size(53, 18)
        Me._cityLabel.TabIndex = 47
        Me._cityLabel.Text = "Driver"
        '
        '_stateBox
        '
        Me._stateBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._stateBox.Location = New System.Drawing.Point(314, 212)
        Me._stateBox.MaxLength = 30
        Me._stateBox.Name = "cmbPembayaran"
        Me._stateBox.Size = New System.Drawing.Size(140, 23)
        Me._stateBox.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(253, 216)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 18)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "[ur3242023266]"
        '
        '_serialBox
        '
        Me._serialBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._serialBox.Location = New System.Drawing.Point(86, 266)
        Me._serialBox.MaxLength = 30
        Me._serialBox.Name = "_serialBox"
        Me._serialBox.Size = New System.Drawing.Size(140, 23)
        Me._serialBox.TabIndex = 13
        Me._serialBox.Tag = "[up3336974678]"
        '
        '_serialLabel
        '
        Me._serialLabel.AutoSize = True
        Me._serialLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._serialLabel.ForeColor = System.Drawing.Color.Black
        Me._serialLabel.Location = New System.Drawing.Point(253, 242)
        Me._serialLabel.Name = "_serialLabel"
        Me._serialLabel.Size = New System.Drawing.Size(56, 18)
        Me._serialLabel.TabIndex = 45
        Me._serialLabel.Text = "[uq1511733976]"
        '
        '_referenceBox
        '
        Me._referenceBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._referenceBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._referenceBox.Location = New System.Drawing.Point(86, 239)
        Me._referenceBox.MaxLength = 30
        Me._referenceBox.Name = "TextBox2"
        Me._referenceBox.ReadOnly = True
        Me._referenceBox.Size = New System.Drawing.Size(140, 23)
        Me._referenceBox.TabIndex = 12
        Me._referenceBox.Tag = "[us1231183821]"
        '
        '_referenceLabel
        '
        Me._referenceLabel.AutoSize = True
        Me._referenceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._referenceLabel.ForeColor = System.Drawing.Color.Black
        Me._referenceLabel.Location = New System.Drawing.Point(9, 242)
        Me._referenceLabel.Name = "Label11"
        Me._referenceLabel.Size = New System.Drawing.Size(39, 18)
        Me._referenceLabel.TabIndex = 43
        Me._referenceLabel.Text = "Asal"
        '
        '_ownerBox
        '
        Me._ownerBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerBox.Location = New System.Drawing.Point(86, 212)
        Me._ownerBox.MaxLength = 30
        Me._ownerBox.Name = "TextBox3"
        Me._ownerBox.Size = New System.Drawing.Size(140, 23)
        Me._ownerBox.TabIndex = 10
        Me._ownerBox.Tag = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(9, 216)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 18)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "RIT"
        '
        '_addressBox
        '
        Me._addressBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addressBox.Location = New System.Drawing.Point(86, 131)
        Me._addressBox.MaxLength = 100
        Me._addressBox.Name = "txtSubsidi"
        Me._addressBox.Size = New System.Drawing.Size(368, 23)
        Me._addressBox.TabIndex = 5
        '
        '_addressLabel
        '
        Me._addressLabel.AutoSize = True
        Me._addressLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._addressLabel.ForeColor = System.Drawing.Color.Black
        Me._addressLabel.Location = New System.Drawing.Point(9, 135)
        Me._addressLabel.Name = "Label46"
        Me._addressLabel.Size = New System.Drawing.Size(41, 18)
        Me._addressLabel.TabIndex = 37
        Me._addressLabel.Text = "Tarif"
        '
        '_descriptionBox
        '
        Me._descriptionBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionBox.Location = New System.Drawing.Point(86, 104)
        Me._descriptionBox.MaxLength = 100
        Me._descriptionBox.Name = "txtAlamatPenerima"
        Me._descriptionBox.Size = New System.Drawing.Size(368, 23)
        Me._descriptionBox.TabIndex = 4
        '
        '_descriptionLabel
        '
        Me._descriptionLabel.AutoSize = True
        Me._descriptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._descriptionLabel.ForeColor = System.Drawing.Color.Black
        Me._descriptionLabel.Location = New System.Drawing.Point(9, 108)
        Me._descriptionLabel.Name = "Label24"
        Me._descriptionLabel.Size = New System.Drawing.Size(41, 18)
        Me._descriptionLabel.TabIndex = 34
        Me._descriptionLabel.Text = "Alamat"
        '
        '_nameBox
        '
        Me._nameBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameBox.Location = New System.Drawing.Point(86, 50)
        Me._nameBox.MaxLength = 50
        Me._nameBox.Name = "txtNoTelp"
        Me._nameBox.Size = New System.Drawing.Size(368, 23)
        Me._nameBox.TabIndex = 2
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(9, 54)
        Me._nameLabel.Name = "Label27"
        Me._nameLabel.Size = New System.Drawing.Size(44, 18)
        Me._nameLabel.TabIndex = 30
        Me._nameLabel.Text = "Telepon"
        '
        '_codeBox
        '
        Me._codeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeBox.Location = New System.Drawing.Point(86, 23)
        Me._codeBox.MaxLength = 10
        Me._codeBox.Name = "txtPenerima"
        Me._codeBox.Size = New System.Drawing.Size(140, 23)
        Me._codeBox.TabIndex = 0
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(9, 27)
        Me._codeLabel.Name = "Label25"
        Me._codeLabel.Size = New System.Drawing.Size(39, 18)
        Me._codeLabel.TabIndex = 28
        Me._codeLabel.Text = "Kota"
        '
        '_importDialog
        '
        Me._importDialog.FileName = "[uq3067164843]"
        '
        '_dataGrid
        '
        Me._dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._dataGrid.ContextMenuStrip = Me.ContextMenuStrip1
        Me._dataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._dataGrid.Location = New System.Drawing.Point(6, 382)
        Me._dataGrid.LookAndFeel.SkinName = "Black"
        Me._dataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._dataGrid.MainView = Me._dataGridView
        Me._dataGrid.Name = "GridControl1"
        Me._dataGrid.Size = New System.Drawing.Size(971, 143)
        Me._dataGrid.TabIndex = 8
        Me._dataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._dataGridView})
        '
        '_dataGridView
        '
        Me._dataGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._dataGridView.Appearance.FooterPanel.Options.UseFont = True
        Me._dataGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._dataGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._dataGridView.Appearance.Row.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._dataGridView.Appearance.Row.Options.UseFont = True
        Me._dataGridView.GridControl = Me._dataGrid
        Me._dataGridView.GroupPanelText = "Urutkan berdasarkan "
        Me._dataGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._dataGridView.Name = "GridView1"
        Me._dataGridView.OptionsBehavior.Editable = False
        Me._dataGridView.OptionsCustomization.AllowGroup = False
        Me._dataGridView.OptionsMenu.EnableFooterMenu = False
        Me._dataGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._dataGridView.OptionsView.ShowAutoFilterRow = True
        Me._dataGridView.OptionsView.ShowFooter = True
        Me._dataGridView.OptionsView.ShowGroupPanel = False
        '
        '_showAllButton
        '
        Me._showAllButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._showAllButton.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._showAllButton.Appearance.Options.UseFont = True
        Me._showAllButton.ImageOptions.Image = CType(resources.GetObject("UiButtonRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me._showAllButton.Location = New System.Drawing.Point(899, 531)
        Me._showAllButton.LookAndFeel.SkinName = "Black"
        Me._showAllButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._showAllButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._showAllButton.Name = "UiButtonRefresh"
        Me._showAllButton.Size = New System.Drawing.Size(78, 25)
        Me._showAllButton.TabIndex = 7
        Me._showAllButton.Text = "Refresh"
        '
        'UiButtonNext
        '
        Me.UiButtonNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiButtonNext.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiButtonNext.Appearance.Options.UseFont = True
        Me.UiButtonNext.ImageOptions.Image = CType(resources.GetObject("UiButtonNext.ImageOptions.Image"), System.Drawing.Image)
        Me.UiButtonNext.Location = New System.Drawing.Point(368, 531)
        Me.UiButtonNext.LookAndFeel.SkinName = "Blue"
        Me.UiButtonNext.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.UiButtonNext.LookAndFeel.UseDefaultLookAndFeel = False
        Me.UiButtonNext.Name = "UiButtonNext"
        Me.UiButtonNext.Size = New System.Drawing.Size(68, 25)
        Me.UiButtonNext.TabIndex = 6
        Me.UiButtonNext.Text = "Next"
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Appearance.Options.UseFont = True
        Me._cancelButton.ImageOptions.Image = CType(resources.GetObject("UiButtonPrev.ImageOptions.Image"), System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(291, 531)
        Me._cancelButton.LookAndFeel.SkinName = "Black"
        Me._cancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._cancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._cancelButton.Name = "UiButtonPrev"
        Me._cancelButton.Size = New System.Drawing.Size(72, 25)
        Me._cancelButton.TabIndex = 5
        Me._cancelButton.Text = "Prev"
        '
        'UiButtonNew
        '
        Me.UiButtonNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiButtonNew.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiButtonNew.Appearance.Options.UseFont = True
        Me.UiButtonNew.ImageOptions.Image = CType(resources.GetObject("UiButtonNew.ImageOptions.Image"), System.Drawing.Image)
        Me.UiButtonNew.Location = New System.Drawing.Point(211, 531)
        Me.UiButtonNew.LookAndFeel.SkinName = "DevExpress Style"
        Me.UiButtonNew.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.UiButtonNew.LookAndFeel.UseDefaultLookAndFeel = False
        Me.UiButtonNew.Name = "UiButtonNew"
        Me.UiButtonNew.Size = New System.Drawing.Size(75, 25)
        Me.UiButtonNew.TabIndex = 4
        Me.UiButtonNew.Text = "Baru"
        '
        'UiButtonEdit
        '
        Me.UiButtonEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiButtonEdit.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiButtonEdit.Appearance.Options.UseFont = True
        Me.UiButtonEdit.ImageOptions.Image = CType(resources.GetObject("UiButtonEdit.ImageOptions.Image"), System.Drawing.Image)
        Me.UiButtonEdit.Location = New System.Drawing.Point(139, 531)
        Me.UiButtonEdit.LookAndFeel.SkinName = "Xmas 2008 Blue"
        Me.UiButtonEdit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.UiButtonEdit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.UiButtonEdit.Name = "UiButtonEdit"
        Me.UiButtonEdit.Size = New System.Drawing.Size(67, 25)
        Me.UiButtonEdit.TabIndex = 3
        Me.UiButtonEdit.Text = "Edit"
        '
        'UiButtonClose
        '
        Me.UiButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiButtonClose.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiButtonClose.Appearance.Options.UseFont = True
        Me.UiButtonClose.ImageOptions.Image = CType(resources.GetObject("UiButtonClose.ImageOptions.Image"), System.Drawing.Image)
        Me.UiButtonClose.Location = New System.Drawing.Point(72, 531)
        Me.UiButtonClose.LookAndFeel.SkinName = "Xmas 2008 Blue"
        Me.UiButtonClose.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.UiButtonClose.LookAndFeel.UseDefaultLookAndFeel = False
        Me.UiButtonClose.Name = "UiButtonClose"
        Me.UiButtonClose.Size = New System.Drawing.Size(62, 25)
        Me.UiButtonClose.TabIndex = 2
        Me.UiButtonClose.Text = "Tutup"
        '
        'UiButtonPrint
        '
        Me.UiButtonPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiButtonPrint.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiButtonPrint.Appearance.Options.UseFont = True
        Me.UiButtonPrint.ImageOptions.Image = CType(resources.GetObject("UiButtonPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.UiButtonPrint.Location = New System.Drawing.Point(6, 531)
        Me.UiButtonPrint.LookAndFeel.SkinName = "Black"
        Me.UiButtonPrint.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.UiButtonPrint.LookAndFeel.UseDefaultLookAndFeel = False
        Me.UiButtonPrint.Name = "UiButtonPrint"
        Me.UiButtonPrint.Size = New System.Drawing.Size(62, 25)
        Me.UiButtonPrint.TabIndex = 0
        Me.UiButtonPrint.Text = "Cetak"
        '
        'UiButtonCancel
        '
        Me.UiButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiButtonCancel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiButtonCancel.Appearance.Options.UseFont = True
        Me.UiButtonCancel.ImageOptions.Image = CType(resources.GetObject("UiButtonCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.UiButtonCancel.Location = New System.Drawing.Point(803, 531)
        Me.UiButtonCancel.LookAndFeel.SkinName = "Valentine"
        Me.UiButtonCancel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.UiButtonCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.UiButtonCancel.Name = "UiButtonCancel"
        Me.UiButtonCancel.Size = New System.Drawing.Size(91, 25)
        Me.UiButtonCancel.TabIndex = 84
        Me.UiButtonCancel.Text = "Batal"
        '
        'UiButtonSave
        '
        Me.UiButtonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiButtonSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiButtonSave.Location = New System.Drawing.Point(495, 532)
        Me.UiButtonSave.MaxLength = 50
        Me.UiButtonSave.Name = "UiButtonSave"
        Me.UiButtonSave.Size = New System.Drawing.Size(180, 23)
        Me.UiButtonSave.TabIndex = 189
        '
        'UiButtonDelete
        '
        Me.UiButtonDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiButtonDelete.AutoSize = True
        Me.UiButtonDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.UiButtonDelete.ForeColor = System.Drawing.Color.Black
        Me.UiButtonDelete.Location = New System.Drawing.Point(445, 534)
        Me.UiButtonDelete.Name = "UiButtonDelete"
        Me.UiButtonDelete.Size = New System.Drawing.Size(44, 18)
        Me.UiButtonDelete.TabIndex = 189
        Me.UiButtonDelete.Text = "Telepon"
        '
        'RecordEntryForm10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.UiButtonDelete)
        Me.Controls.Add(Me.UiButtonSave)
        Me.Controls.Add(Me.UiButtonCancel)
        Me.Controls.Add(Me._showAllButton)
        Me.Controls.Add(Me.UiButtonNext)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me.UiButtonNew)
        Me.Controls.Add(Me.UiButtonEdit)
        Me.Controls.Add(Me.UiButtonClose)
        Me.Controls.Add(Me.UiButtonPrint)
        Me.Controls.Add(Me._idLabel)
        Me.Controls.Add(Me._dataGrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordEntryForm10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input Transaksi Lembur"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _idLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents _contactBox As System.Windows.Forms.TextBox
    Friend WithEvents _contactLabel As System.Windows.Forms.Label
    Friend WithEvents _postalCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents _cityBox As System.Windows.Forms.TextBox
    Friend WithEvents _cityLabel As System.Windows.Forms.Label
    Friend WithEvents _stateBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents _serialBox As System.Windows.Forms.TextBox
    Friend WithEvents _serialLabel As System.Windows.Forms.Label
    Friend WithEvents _referenceBox As System.Windows.Forms.TextBox
    Friend WithEvents _referenceLabel As System.Windows.Forms.Label
    Friend WithEvents _ownerBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents _addressBox As System.Windows.Forms.TextBox
    Friend WithEvents _addressLabel As System.Windows.Forms.Label
    Friend WithEvents _descriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents _descriptionLabel As System.Windows.Forms.Label
    Friend WithEvents _nameBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _codeBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _typeLabel As System.Windows.Forms.Label
    Friend WithEvents cmbSatuan As System.Windows.Forms.ComboBox
    Friend WithEvents _registrationBox As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents _keyLabel As System.Windows.Forms.Label
    Friend WithEvents _periodLabel As System.Windows.Forms.Label
    Friend WithEvents _startDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents _endDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _phoneBox As System.Windows.Forms.TextBox
    Friend WithEvents _phoneLabel As System.Windows.Forms.Label
    Friend WithEvents _emailBox As System.Windows.Forms.TextBox
    Friend WithEvents _emailLabel As System.Windows.Forms.Label
    Friend WithEvents _secondaryBox As System.Windows.Forms.TextBox
    Friend WithEvents _secondaryLabel As System.Windows.Forms.Label
    Friend WithEvents _memoBox As System.Windows.Forms.TextBox
    Friend WithEvents _remarksBox As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents _districtBox As System.Windows.Forms.TextBox
    Friend WithEvents _districtLabel As System.Windows.Forms.Label
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _ratingLabel As System.Windows.Forms.Label
    Friend WithEvents _accountBox As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents _accountNumberBox As System.Windows.Forms.TextBox
    Friend WithEvents _accountNumberLabel As System.Windows.Forms.Label
    Friend WithEvents _bankBox As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents _bankCombo As System.Windows.Forms.ComboBox
    Friend WithEvents txtNAMABARANG As System.Windows.Forms.TextBox
    Friend WithEvents _holderLabel As System.Windows.Forms.Label
    Friend WithEvents _dueLabel As System.Windows.Forms.Label
    Friend WithEvents _dueCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents _searchTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _nationalIdBox As System.Windows.Forms.TextBox
    Friend WithEvents _nationalIdLabel As System.Windows.Forms.Label
    Friend WithEvents txtKOLIPROSENTASE As System.Windows.Forms.TextBox
    Friend WithEvents _amountLabel As System.Windows.Forms.Label
    Friend WithEvents _genderLabel As System.Windows.Forms.Label
    Friend WithEvents _genderCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _maritalLabel As System.Windows.Forms.Label
    Friend WithEvents _maritalBox As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _importMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _importDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _activeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _filterLabel As System.Windows.Forms.Label
    Friend WithEvents cmbCabangTujuan As System.Windows.Forms.ComboBox
    Friend WithEvents _dataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _dataGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _showAllButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UiButtonNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _cancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UiButtonNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UiButtonEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UiButtonClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UiButtonPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UiButtonCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents txtLastUpdate As System.Windows.Forms.TextBox
    Friend WithEvents _removeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UiButtonSave As System.Windows.Forms.TextBox
    Friend WithEvents UiButtonDelete As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEntryForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEntryForm))
        Me._gridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._importMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._layoutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._totalLabel = New System.Windows.Forms.Label()
        Me._filterGroup = New System.Windows.Forms.GroupBox()
        Me._groupCombo = New System.Windows.Forms.ComboBox()
        Me._subTypeCombo = New System.Windows.Forms.ComboBox()
        Me._typeCombo = New System.Windows.Forms.ComboBox()
        Me._codeBox = New System.Windows.Forms.TextBox()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._statusCombo = New System.Windows.Forms.ComboBox()
        Me._holderBox = New System.Windows.Forms.TextBox()
        Me._unitLabel = New System.Windows.Forms.Label()
        Me._unitCombo = New System.Windows.Forms.ComboBox()
        Me._priceBox = New System.Windows.Forms.TextBox()
        Me._priceLabel = New System.Windows.Forms.Label()
        Me._ownerBox = New System.Windows.Forms.TextBox()
        Me._subTypeLabel = New System.Windows.Forms.Label()
        Me._quantityBox = New System.Windows.Forms.TextBox()
        Me._quantityLabel = New System.Windows.Forms.Label()
        Me._holderLabel = New System.Windows.Forms.Label()
        Me._itemLabel = New System.Windows.Forms.Label()
        Me._itemCombo = New System.Windows.Forms.ComboBox()
        Me._noteBox = New System.Windows.Forms.TextBox()
        Me._noteLabel = New System.Windows.Forms.Label()
        Me._serialBox = New System.Windows.Forms.TextBox()
        Me._serialLabel = New System.Windows.Forms.Label()
        Me._nameBox = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._ownerLabel = New System.Windows.Forms.Label()
        Me._typeLabel = New System.Windows.Forms.Label()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._addressBox = New System.Windows.Forms.TextBox()
        Me._addressLabel = New System.Windows.Forms.Label()
        Me._descriptionBox = New System.Windows.Forms.TextBox()
        Me._descriptionLabel = New System.Windows.Forms.Label()
        Me._itemNameBox = New System.Windows.Forms.TextBox()
        Me._itemNameLabel = New System.Windows.Forms.Label()
        Me._importDialog = New System.Windows.Forms.OpenFileDialog()
        Me._dataGrid = New DevExpress.XtraGrid.GridControl()
        Me._dataGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._refreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._cancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me._deleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        Me._referenceBox = New System.Windows.Forms.TextBox()
        Me._referenceLabel = New System.Windows.Forms.Label()
        Me._gridMenu.SuspendLayout()
        Me._filterGroup.SuspendLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_gridMenu
        '
        Me._gridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._exportMenuItem, Me._importMenuItem, Me._layoutMenuItem})
        Me._gridMenu.Name = "_gridMenu"
        Me._gridMenu.Size = New System.Drawing.Size(230, 70)
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "_exportMenuItem"
        Me._exportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me._exportMenuItem.Text = "Export Data Grid"
        Me._exportMenuItem.Visible = False
        '
        '_importMenuItem
        '
        Me._importMenuItem.Name = "_importMenuItem"
        Me._importMenuItem.Size = New System.Drawing.Size(229, 22)
        Me._importMenuItem.Text = "Import Data Grid"
        Me._importMenuItem.Visible = False
        '
        '_layoutMenuItem
        '
        Me._layoutMenuItem.Name = "_layoutMenuItem"
        Me._layoutMenuItem.Size = New System.Drawing.Size(229, 22)
        Me._layoutMenuItem.Text = "Reset Layout"
        '
        '_totalLabel
        '
        Me._totalLabel.AutoSize = True
        Me._totalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalLabel.ForeColor = System.Drawing.Color.Black
        Me._totalLabel.Location = New System.Drawing.Point(402, 461)
        Me._totalLabel.Name = "_totalLabel"
        Me._totalLabel.Size = New System.Drawing.Size(58, 13)
        Me._totalLabel.TabIndex = 73
        Me._totalLabel.Text = "Non Kode"
        Me._totalLabel.Visible = False
        '
        '_filterGroup
        '
        Me._filterGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._filterGroup.Controls.Add(Me._groupCombo)
        Me._filterGroup.Controls.Add(Me._subTypeCombo)
        Me._filterGroup.Controls.Add(Me._typeCombo)
        Me._filterGroup.Controls.Add(Me._codeBox)
        Me._filterGroup.Controls.Add(Me._statusLabel)
        Me._filterGroup.Controls.Add(Me._statusCombo)
        Me._filterGroup.Controls.Add(Me._holderBox)
        Me._filterGroup.Controls.Add(Me._unitLabel)
        Me._filterGroup.Controls.Add(Me._unitCombo)
        Me._filterGroup.Controls.Add(Me._priceBox)
        Me._filterGroup.Controls.Add(Me._priceLabel)
        Me._filterGroup.Controls.Add(Me._ownerBox)
        Me._filterGroup.Controls.Add(Me._subTypeLabel)
        Me._filterGroup.Controls.Add(Me._quantityBox)
        Me._filterGroup.Controls.Add(Me._quantityLabel)
        Me._filterGroup.Controls.Add(Me._holderLabel)
        Me._filterGroup.Controls.Add(Me._itemLabel)
        Me._filterGroup.Controls.Add(Me._itemCombo)
        Me._filterGroup.Controls.Add(Me._noteBox)
        Me._filterGroup.Controls.Add(Me._noteLabel)
        Me._filterGroup.Controls.Add(Me._serialBox)
        Me._filterGroup.Controls.Add(Me._serialLabel)
        Me._filterGroup.Controls.Add(Me._nameBox)
        Me._filterGroup.Controls.Add(Me._nameLabel)
        Me._filterGroup.Controls.Add(Me._ownerLabel)
        Me._filterGroup.Controls.Add(Me._typeLabel)
        Me._filterGroup.Controls.Add(Me._codeLabel)
        Me._filterGroup.Controls.Add(Me._addressBox)
        Me._filterGroup.Controls.Add(Me._addressLabel)
        Me._filterGroup.Controls.Add(Me._descriptionBox)
        Me._filterGroup.Controls.Add(Me._descriptionLabel)
        Me._filterGroup.Controls.Add(Me._itemNameBox)
        Me._filterGroup.Controls.Add(Me._itemNameLabel)
        Me._filterGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterGroup.Location = New System.Drawing.Point(6, 1)
        Me._filterGroup.Name = "_filterGroup"
        Me._filterGroup.Size = New System.Drawing.Size(968, 299)
        Me._filterGroup.TabIndex = 1
        Me._filterGroup.TabStop = False
        Me._filterGroup.Text = "Deskripsi Kecamatan"
        '
        '_groupCombo
        '
        Me._groupCombo.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me._groupCombo.FormattingEnabled = True
        Me._groupCombo.Location = New System.Drawing.Point(132, 21)
        Me._groupCombo.Name = "_groupCombo"
        Me._groupCombo.Size = New System.Drawing.Size(140, 23)
        Me._groupCombo.TabIndex = 1
        Me._groupCombo.Tag = "mskcabang"
        '
        '_subTypeCombo
        '
        Me._subTypeCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._subTypeCombo.FormattingEnabled = True
        Me._subTypeCombo.Location = New System.Drawing.Point(358, 49)
        Me._subTypeCombo.Name = "_subTypeCombo"
        Me._subTypeCombo.Size = New System.Drawing.Size(140, 23)
        Me._subTypeCombo.TabIndex = 4
        Me._subTypeCombo.Tag = "mskcampro"
        '
        '_typeCombo
        '
        Me._typeCombo.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me._typeCombo.FormattingEnabled = True
        Me._typeCombo.Location = New System.Drawing.Point(86, 49)
        Me._typeCombo.Name = "_typeCombo"
        Me._typeCombo.Size = New System.Drawing.Size(186, 23)
        Me._typeCombo.TabIndex = 3
        Me._typeCombo.Tag = "mskdaerah"
        '
        '_codeBox
        '
        Me._codeBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeBox.Location = New System.Drawing.Point(86, 21)
        Me._codeBox.MaxLength = 10
        Me._codeBox.Name = "_codeBox"
        Me._codeBox.Size = New System.Drawing.Size(40, 23)
        Me._codeBox.TabIndex = 0
        Me._codeBox.Tag = ""
        '
        '_statusLabel
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.Location = New System.Drawing.Point(14, 272)
        Me._statusLabel.Name = "_statusLabel"
        Me._statusLabel.Size = New System.Drawing.Size(35, 18)
        Me._statusLabel.TabIndex = 186
        Me._statusLabel.Text = "Tipe"
        '
        '_statusCombo
        '
        Me._statusCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusCombo.FormattingEnabled = True
        Me._statusCombo.Items.AddRange(New Object() {"Non Aktif", "Aktif"})
        Me._statusCombo.Location = New System.Drawing.Point(86, 268)
        Me._statusCombo.Name = "_statusCombo"
        Me._statusCombo.Size = New System.Drawing.Size(59, 23)
        Me._statusCombo.TabIndex = 15
        '
        '_holderBox
        '
        Me._holderBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._holderBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._holderBox.Location = New System.Drawing.Point(358, 214)
        Me._holderBox.MaxLength = 30
        Me._holderBox.Name = "_holderBox"
        Me._holderBox.Size = New System.Drawing.Size(140, 23)
        Me._holderBox.TabIndex = 12
        Me._holderBox.Tag = "tkd_kelurahan"
        '
        '_unitLabel
        '
        Me._unitLabel.AutoSize = True
        Me._unitLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._unitLabel.Location = New System.Drawing.Point(295, 245)
        Me._unitLabel.Name = "_unitLabel"
        Me._unitLabel.Size = New System.Drawing.Size(58, 18)
        Me._unitLabel.TabIndex = 178
        Me._unitLabel.Text = "Taf Stat"
        '
        '_unitCombo
        '
        Me._unitCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._unitCombo.FormattingEnabled = True
        Me._unitCombo.Items.AddRange(New Object() {"Negara", "Aman", ""})
        Me._unitCombo.Location = New System.Drawing.Point(358, 241)
        Me._unitCombo.Name = "_unitCombo"
        Me._unitCombo.Size = New System.Drawing.Size(140, 23)
        Me._unitCombo.TabIndex = 14
        '
        '_priceBox
        '
        Me._priceBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._priceBox.Location = New System.Drawing.Point(358, 268)
        Me._priceBox.MaxLength = 15
        Me._priceBox.Name = "_priceBox"
        Me._priceBox.Size = New System.Drawing.Size(140, 23)
        Me._priceBox.TabIndex = 16
        Me._priceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_priceLabel
        '
        Me._priceLabel.AutoSize = True
        Me._priceLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._priceLabel.ForeColor = System.Drawing.Color.Black
        Me._priceLabel.Location = New System.Drawing.Point(274, 269)
        Me._priceLabel.Name = "_priceLabel"
        Me._priceLabel.Size = New System.Drawing.Size(79, 18)
        Me._priceLabel.TabIndex = 176
        Me._priceLabel.Text = "Total Penduduk"
        '
        '_ownerBox
        '
        Me._ownerBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._ownerBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerBox.Location = New System.Drawing.Point(86, 213)
        Me._ownerBox.MaxLength = 30
        Me._ownerBox.Name = "_ownerBox"
        Me._ownerBox.Size = New System.Drawing.Size(186, 23)
        Me._ownerBox.TabIndex = 11
        '
        '_subTypeLabel
        '
        Me._subTypeLabel.AutoSize = True
        Me._subTypeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._subTypeLabel.ForeColor = System.Drawing.Color.Black
        Me._subTypeLabel.Location = New System.Drawing.Point(296, 51)
        Me._subTypeLabel.Name = "_subTypeLabel"
        Me._subTypeLabel.Size = New System.Drawing.Size(57, 18)
        Me._subTypeLabel.TabIndex = 174
        Me._subTypeLabel.Text = "Campro"
        '
        '_quantityBox
        '
        Me._quantityBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._quantityBox.Location = New System.Drawing.Point(358, 186)
        Me._quantityBox.MaxLength = 10
        Me._quantityBox.Name = "_quantityBox"
        Me._quantityBox.Size = New System.Drawing.Size(140, 23)
        Me._quantityBox.TabIndex = 10
        '
        '_quantityLabel
        '
        Me._quantityLabel.AutoSize = True
        Me._quantityLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._quantityLabel.ForeColor = System.Drawing.Color.Black
        Me._quantityLabel.Location = New System.Drawing.Point(291, 190)
        Me._quantityLabel.Name = "_quantityLabel"
        Me._quantityLabel.Size = New System.Drawing.Size(62, 18)
        Me._quantityLabel.TabIndex = 147
        Me._quantityLabel.Text = "Nm Kec 1"
        '
        '_holderLabel
        '
        Me._holderLabel.AutoSize = True
        Me._holderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._holderLabel.ForeColor = System.Drawing.Color.Black
        Me._holderLabel.Location = New System.Drawing.Point(298, 216)
        Me._holderLabel.Name = "_holderLabel"
        Me._holderLabel.Size = New System.Drawing.Size(55, 18)
        Me._holderLabel.TabIndex = 53
        Me._holderLabel.Text = "Wilayah"
        '
        '_itemLabel
        '
        Me._itemLabel.AutoSize = True
        Me._itemLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemLabel.ForeColor = System.Drawing.Color.Black
        Me._itemLabel.Location = New System.Drawing.Point(14, 109)
        Me._itemLabel.Name = "_itemLabel"
        Me._itemLabel.Size = New System.Drawing.Size(46, 18)
        Me._itemLabel.TabIndex = 51
        Me._itemLabel.Text = "Deskrip"
        '
        '_itemCombo
        '
        Me._itemCombo.Enabled = False
        Me._itemCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemCombo.FormattingEnabled = True
        Me._itemCombo.Location = New System.Drawing.Point(86, 105)
        Me._itemCombo.Name = "_itemCombo"
        Me._itemCombo.Size = New System.Drawing.Size(412, 23)
        Me._itemCombo.TabIndex = 6
        '
        '_noteBox
        '
        Me._noteBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._noteBox.Location = New System.Drawing.Point(86, 240)
        Me._noteBox.MaxLength = 100
        Me._noteBox.Name = "_noteBox"
        Me._noteBox.Size = New System.Drawing.Size(186, 23)
        Me._noteBox.TabIndex = 13
        '
        '_noteLabel
        '
        Me._noteLabel.AutoSize = True
        Me._noteLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._noteLabel.ForeColor = System.Drawing.Color.Black
        Me._noteLabel.Location = New System.Drawing.Point(14, 242)
        Me._noteLabel.Name = "_noteLabel"
        Me._noteLabel.Size = New System.Drawing.Size(46, 18)
        Me._noteLabel.TabIndex = 49
        Me._noteLabel.Text = "Kodepos"
        '
        '_serialBox
        '
        Me._serialBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._serialBox.Location = New System.Drawing.Point(86, 186)
        Me._serialBox.MaxLength = 10
        Me._serialBox.Name = "_serialBox"
        Me._serialBox.Size = New System.Drawing.Size(186, 23)
        Me._serialBox.TabIndex = 9
        '
        '_serialLabel
        '
        Me._serialLabel.AutoSize = True
        Me._serialLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._serialLabel.ForeColor = System.Drawing.Color.Black
        Me._serialLabel.Location = New System.Drawing.Point(14, 190)
        Me._serialLabel.Name = "_serialLabel"
        Me._serialLabel.Size = New System.Drawing.Size(66, 18)
        Me._serialLabel.TabIndex = 48
        Me._serialLabel.Text = "Nopol"
        '
        '_nameBox
        '
        Me._nameBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameBox.Location = New System.Drawing.Point(358, 21)
        Me._nameBox.MaxLength = 30
        Me._nameBox.Name = "_nameBox"
        Me._nameBox.Size = New System.Drawing.Size(140, 23)
        Me._nameBox.TabIndex = 2
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(296, 23)
        Me._nameLabel.Name = "_nameLabel"
        Me._nameLabel.Size = New System.Drawing.Size(56, 18)
        Me._nameLabel.TabIndex = 46
        Me._nameLabel.Text = "No Telp"
        '
        '_ownerLabel
        '
        Me._ownerLabel.AutoSize = True
        Me._ownerLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerLabel.ForeColor = System.Drawing.Color.Black
        Me._ownerLabel.Location = New System.Drawing.Point(14, 215)
        Me._ownerLabel.Name = "_ownerLabel"
        Me._ownerLabel.Size = New System.Drawing.Size(56, 18)
        Me._ownerLabel.TabIndex = 45
        Me._ownerLabel.Text = "Nm Kel"
        '
        '_typeLabel
        '
        Me._typeLabel.AutoSize = True
        Me._typeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeLabel.ForeColor = System.Drawing.Color.Black
        Me._typeLabel.Location = New System.Drawing.Point(14, 51)
        Me._typeLabel.Name = "_typeLabel"
        Me._typeLabel.Size = New System.Drawing.Size(39, 18)
        Me._typeLabel.TabIndex = 43
        Me._typeLabel.Text = ""
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(14, 23)
        Me._codeLabel.Name = "_codeLabel"
        Me._codeLabel.Size = New System.Drawing.Size(51, 18)
        Me._codeLabel.TabIndex = 39
        Me._codeLabel.Text = "Kd Kec"
        '
        '_addressBox
        '
        Me._addressBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addressBox.Location = New System.Drawing.Point(86, 159)
        Me._addressBox.MaxLength = 100
        Me._addressBox.Name = "_addressBox"
        Me._addressBox.Size = New System.Drawing.Size(412, 23)
        Me._addressBox.TabIndex = 8
        '
        '_addressLabel
        '
        Me._addressLabel.AutoSize = True
        Me._addressLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addressLabel.ForeColor = System.Drawing.Color.Black
        Me._addressLabel.Location = New System.Drawing.Point(14, 163)
        Me._addressLabel.Name = "_addressLabel"
        Me._addressLabel.Size = New System.Drawing.Size(41, 18)
        Me._addressLabel.TabIndex = 37
        Me._addressLabel.Text = "Target"
        '
        '_descriptionBox
        '
        Me._descriptionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionBox.Location = New System.Drawing.Point(86, 132)
        Me._descriptionBox.MaxLength = 100
        Me._descriptionBox.Name = "_descriptionBox"
        Me._descriptionBox.Size = New System.Drawing.Size(412, 23)
        Me._descriptionBox.TabIndex = 7
        '
        '_descriptionLabel
        '
        Me._descriptionLabel.AutoSize = True
        Me._descriptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionLabel.ForeColor = System.Drawing.Color.Black
        Me._descriptionLabel.Location = New System.Drawing.Point(14, 136)
        Me._descriptionLabel.Name = "_descriptionLabel"
        Me._descriptionLabel.Size = New System.Drawing.Size(41, 18)
        Me._descriptionLabel.TabIndex = 34
        Me._descriptionLabel.Text = "Email"
        '
        '_itemNameBox
        '
        Me._itemNameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemNameBox.Location = New System.Drawing.Point(86, 77)
        Me._itemNameBox.MaxLength = 50
        Me._itemNameBox.Name = "_itemNameBox"
        Me._itemNameBox.Size = New System.Drawing.Size(412, 23)
        Me._itemNameBox.TabIndex = 5
        '
        '_itemNameLabel
        '
        Me._itemNameLabel.AutoSize = True
        Me._itemNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemNameLabel.ForeColor = System.Drawing.Color.Black
        Me._itemNameLabel.Location = New System.Drawing.Point(14, 81)
        Me._itemNameLabel.Name = "_itemNameLabel"
        Me._itemNameLabel.Size = New System.Drawing.Size(62, 18)
        Me._itemNameLabel.TabIndex = 30
        Me._itemNameLabel.Text = "No Rekap"
        '
        '_importDialog
        '
        Me._importDialog.FileName = "OpenFileDialog1"
        '
        '_dataGrid
        '
        Me._dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._dataGrid.ContextMenuStrip = Me._gridMenu
        Me._dataGrid.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dataGrid.Location = New System.Drawing.Point(6, 306)
        Me._dataGrid.LookAndFeel.SkinName = "Blue"
        Me._dataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._dataGrid.MainView = Me._dataGridView
        Me._dataGrid.Name = "_dataGrid"
        Me._dataGrid.Size = New System.Drawing.Size(968, 217)
        Me._dataGrid.TabIndex = 8
        Me._dataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._dataGridView})
        '
        '_dataGridView
        '
        Me._dataGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dataGridView.Appearance.FooterPanel.Options.UseFont = True
        Me._dataGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dataGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._dataGridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._dataGridView.Appearance.Row.Options.UseFont = True
        Me._dataGridView.GridControl = Me._dataGrid
        Me._dataGridView.GroupPanelText = "Drag a column header here to group by that column"
        Me._dataGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._dataGridView.Name = "_dataGridView"
        Me._dataGridView.OptionsBehavior.Editable = False
        Me._dataGridView.OptionsCustomization.AllowGroup = False
        Me._dataGridView.OptionsMenu.EnableFooterMenu = False
        Me._dataGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._dataGridView.OptionsView.ShowAutoFilterRow = True
        Me._dataGridView.OptionsView.ShowFooter = True
        Me._dataGridView.OptionsView.ShowGroupPanel = False
        '
        '_refreshButton
        '
        Me._refreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._refreshButton.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshButton.Appearance.Options.UseFont = True
        Me._refreshButton.ImageOptions.Image = CType(resources.GetObject("btntambah.ImageOptions.Image"), System.Drawing.Image)
        Me._refreshButton.Location = New System.Drawing.Point(895, 529)
        Me._refreshButton.LookAndFeel.SkinName = "Office 2010 Blue"
        Me._refreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._refreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._refreshButton.Name = "_refreshButton"
        Me._refreshButton.Size = New System.Drawing.Size(79, 25)
        Me._refreshButton.TabIndex = 7
        Me._refreshButton.Text = "Add"
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("btnedit.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(364, 529)
        Me._closeButton.LookAndFeel.SkinName = "Office 2010 Silver"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "_closeButton"
        Me._closeButton.Size = New System.Drawing.Size(69, 25)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "Edit"
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Appearance.Options.UseFont = True
        Me._cancelButton.ImageOptions.Image = CType(resources.GetObject("btnbatal.ImageOptions.Image"), System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(283, 529)
        Me._cancelButton.LookAndFeel.SkinName = "Office 2010 Black"
        Me._cancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._cancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._cancelButton.Name = "_cancelButton"
        Me._cancelButton.Size = New System.Drawing.Size(76, 25)
        Me._cancelButton.TabIndex = 5
        Me._cancelButton.Text = "Cancel"
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Appearance.Options.UseFont = True
        Me._deleteButton.ImageOptions.Image = CType(resources.GetObject("btnsimpan.ImageOptions.Image"), System.Drawing.Image)
        Me._deleteButton.Location = New System.Drawing.Point(202, 529)
        Me._deleteButton.LookAndFeel.SkinName = "Office 2010 Black"
        Me._deleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._deleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._deleteButton.Name = "_deleteButton"
        Me._deleteButton.Size = New System.Drawing.Size(76, 25)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "Save"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("btnkembali.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(135, 529)
        Me._saveButton.LookAndFeel.SkinName = "Office 2010 Silver"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "_saveButton"
        Me._saveButton.Size = New System.Drawing.Size(62, 25)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "Back"
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("btnhapus.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(71, 529)
        Me._editButton.LookAndFeel.SkinName = "VS2010 Yellow"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "_editButton"
        Me._editButton.Size = New System.Drawing.Size(58, 25)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "Delete"
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("btnkeluar.ImageOptions.Image"), System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(6, 529)
        Me._addButton.LookAndFeel.SkinName = "Office 2010 Blue"
        Me._addButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._addButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._addButton.Name = "_addButton"
        Me._addButton.Size = New System.Drawing.Size(60, 25)
        Me._addButton.TabIndex = 0
        Me._addButton.Text = "Exit"
        '
        '_referenceBox
        '
        Me._referenceBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._referenceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._referenceBox.Location = New System.Drawing.Point(481, 531)
        Me._referenceBox.MaxLength = 10
        Me._referenceBox.Name = "_referenceBox"
        Me._referenceBox.Size = New System.Drawing.Size(89, 23)
        Me._referenceBox.TabIndex = 187
        Me._referenceBox.Tag = ""
        '
        '_referenceLabel
        '
        Me._referenceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._referenceLabel.AutoSize = True
        Me._referenceLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._referenceLabel.ForeColor = System.Drawing.Color.Black
        Me._referenceLabel.Location = New System.Drawing.Point(439, 535)
        Me._referenceLabel.Name = "_referenceLabel"
        Me._referenceLabel.Size = New System.Drawing.Size(34, 15)
        Me._referenceLabel.TabIndex = 189
        Me._referenceLabel.Text = "Search"
        '
        'RecordEntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 560)
        Me.Controls.Add(Me._referenceBox)
        Me.Controls.Add(Me._refreshButton)
        Me.Controls.Add(Me._referenceLabel)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._totalLabel)
        Me.Controls.Add(Me._dataGrid)
        Me.Controls.Add(Me._filterGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordEntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Kecamatan"
        Me._gridMenu.ResumeLayout(False)
        Me._filterGroup.ResumeLayout(False)
        Me._filterGroup.PerformLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _totalLabel As System.Windows.Forms.Label
    Friend WithEvents _filterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _noteBox As System.Windows.Forms.TextBox
    Friend WithEvents _noteLabel As System.Windows.Forms.Label
    Friend WithEvents _serialBox As System.Windows.Forms.TextBox
    Friend WithEvents _serialLabel As System.Windows.Forms.Label
    Friend WithEvents _nameBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _ownerLabel As System.Windows.Forms.Label
    Friend WithEvents _typeLabel As System.Windows.Forms.Label
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _addressBox As System.Windows.Forms.TextBox
    Friend WithEvents _addressLabel As System.Windows.Forms.Label
    Friend WithEvents _descriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents _descriptionLabel As System.Windows.Forms.Label
    Friend WithEvents _itemNameBox As System.Windows.Forms.TextBox
    Friend WithEvents _itemNameLabel As System.Windows.Forms.Label
    Friend WithEvents _itemLabel As System.Windows.Forms.Label
    Friend WithEvents _itemCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _holderLabel As System.Windows.Forms.Label
    Friend WithEvents _quantityBox As System.Windows.Forms.TextBox
    Friend WithEvents _quantityLabel As System.Windows.Forms.Label
    Friend WithEvents _ownerBox As System.Windows.Forms.TextBox
    Friend WithEvents _subTypeLabel As System.Windows.Forms.Label
    Friend WithEvents _priceBox As System.Windows.Forms.TextBox
    Friend WithEvents _priceLabel As System.Windows.Forms.Label
    Friend WithEvents _unitLabel As System.Windows.Forms.Label
    Friend WithEvents _unitCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _holderBox As System.Windows.Forms.TextBox
    Friend WithEvents _gridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _importMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _importDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _statusCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _dataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _dataGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _refreshButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _cancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _deleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _editButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _addButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _layoutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _codeBox As System.Windows.Forms.TextBox
    Friend WithEvents _referenceBox As System.Windows.Forms.TextBox
    Friend WithEvents _referenceLabel As System.Windows.Forms.Label
    Friend WithEvents _typeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _subTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _groupCombo As System.Windows.Forms.ComboBox
End Class

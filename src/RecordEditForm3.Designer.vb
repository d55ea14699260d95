<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEditForm3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEditForm3))
        Me._lblCaption = New System.Windows.Forms.Label()
        Me._lblDateFrom = New System.Windows.Forms.Label()
        Me._lblEffectiveDate = New System.Windows.Forms.Label()
        Me._txtAmountFrom = New System.Windows.Forms.TextBox()
        Me._lblAmountTo = New System.Windows.Forms.Label()
        Me._txtAmountTo = New System.Windows.Forms.TextBox()
        Me._lblCategory = New System.Windows.Forms.Label()
        Me._cboCategory = New System.Windows.Forms.ComboBox()
        Me._lblRecordId = New System.Windows.Forms.Label()
        Me._txtNote = New System.Windows.Forms.TextBox()
        Me._cboSubcategoryA = New System.Windows.Forms.ComboBox()
        Me._lblSubcategoryA = New System.Windows.Forms.Label()
        Me._lblSubcategoryAHint = New System.Windows.Forms.Label()
        Me._cboSubcategoryB = New System.Windows.Forms.ComboBox()
        Me._lblSubcategoryBHint = New System.Windows.Forms.Label()
        Me._lblStartDate = New System.Windows.Forms.Label()
        Me._dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me._lblRegion = New System.Windows.Forms.Label()
        Me._dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me._chkActive = New System.Windows.Forms.CheckBox()
        Me._grpFilters = New System.Windows.Forms.GroupBox()
        Me._lblOwner = New System.Windows.Forms.Label()
        Me._txtOwnerCode = New System.Windows.Forms.TextBox()
        Me._lblOwnerCode = New System.Windows.Forms.Label()
        Me._txtOwnerName = New System.Windows.Forms.TextBox()
        Me._lblOwnerName = New System.Windows.Forms.Label()
        Me._txtContact = New System.Windows.Forms.TextBox()
        Me._lblContact = New System.Windows.Forms.Label()
        Me._dtpCreated = New System.Windows.Forms.DateTimePicker()
        Me._lblCreated = New System.Windows.Forms.Label()
        Me._dtpModified = New System.Windows.Forms.DateTimePicker()
        Me._dtpClosed = New System.Windows.Forms.DateTimePicker()
        Me._lblClosed = New System.Windows.Forms.Label()
        Me._dtpExpiry = New System.Windows.Forms.DateTimePicker()
        Me._dtpOpened = New System.Windows.Forms.DateTimePicker()
        Me._lblExpiry = New System.Windows.Forms.Label()
        Me._lblOpened = New System.Windows.Forms.Label()
        Me._dtpDueDate = New System.Windows.Forms.DateTimePicker()
        Me._lblNotes = New System.Windows.Forms.Label()
        Me._txtSerial = New System.Windows.Forms.TextBox()
        Me._dtpReceived = New System.Windows.Forms.DateTimePicker()
        Me._lblSerial = New System.Windows.Forms.Label()
        Me._txtReference = New System.Windows.Forms.TextBox()
        Me._lblReference = New System.Windows.Forms.Label()
        Me._txtBatch = New System.Windows.Forms.TextBox()
        Me._txtExternalId = New System.Windows.Forms.TextBox()
        Me._lblBatch = New System.Windows.Forms.Label()
        Me._txtAlias = New System.Windows.Forms.TextBox()
        Me._txtLot = New System.Windows.Forms.TextBox()
        Me._lblLot = New System.Windows.Forms.Label()
        Me._lblAlias = New System.Windows.Forms.Label()
        Me._txtRemark = New System.Windows.Forms.TextBox()
        Me._lblRemark = New System.Windows.Forms.Label()
        Me._txtRatioA = New System.Windows.Forms.TextBox()
        Me._lblRatioA = New System.Windows.Forms.Label()
        Me._txtRatioB = New System.Windows.Forms.TextBox()
        Me._lblRatioB = New System.Windows.Forms.Label()
        Me._txtRatioC = New System.Windows.Forms.TextBox()
        Me._lblRatioC = New System.Windows.Forms.Label()
        Me._cboType = New System.Windows.Forms.ComboBox()
        Me._txtCode = New System.Windows.Forms.TextBox()
        Me._gridRecords = New DevExpress.XtraGrid.GridControl()
        Me._menuRowActions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._menuItemDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItemExport = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItemCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridViewRecords = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me._btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me._btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me._btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me._btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me._btnEdit = New DevExpress.XtraEditors.SimpleButton()
        Me._btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me._btnReport = New DevExpress.XtraEditors.SimpleButton()
        Me._grpDetailsLeft = New System.Windows.Forms.GroupBox()
        Me._lblPieces = New System.Windows.Forms.Label()
        Me._txtQuantity = New System.Windows.Forms.TextBox()
        Me._lblQuantity = New System.Windows.Forms.Label()
        Me._txtWeight = New System.Windows.Forms.TextBox()
        Me._lblWeight = New System.Windows.Forms.Label()
        Me._txtVolume = New System.Windows.Forms.TextBox()
        Me._lblVolume = New System.Windows.Forms.Label()
        Me._txtLength = New System.Windows.Forms.TextBox()
        Me._lblLength = New System.Windows.Forms.Label()
        Me._txtWidth = New System.Windows.Forms.TextBox()
        Me._lblWidth = New System.Windows.Forms.Label()
        Me._grpDetailsRight = New System.Windows.Forms.GroupBox()
        Me._txtHeightRatio = New System.Windows.Forms.TextBox()
        Me._lblHeightRatio = New System.Windows.Forms.Label()
        Me._txtDepth = New System.Windows.Forms.TextBox()
        Me._lblDepth = New System.Windows.Forms.Label()
        Me._txtMargin = New System.Windows.Forms.TextBox()
        Me._lblMargin = New System.Windows.Forms.Label()
        Me._txtPrice = New System.Windows.Forms.TextBox()
        Me._lblPrice = New System.Windows.Forms.Label()
        Me._txtCost = New System.Windows.Forms.TextBox()
        Me._lblCost = New System.Windows.Forms.Label()
        Me._exportDialog = New System.Windows.Forms.OpenFileDialog()
        Me._chkIncludeClosed = New System.Windows.Forms.CheckBox()
        Me._grpFilters.SuspendLayout()
        CType(Me._gridRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._menuRowActions.SuspendLayout()
        CType(Me._gridViewRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._grpDetailsLeft.SuspendLayout()
        Me._grpDetailsRight.SuspendLayout()
        Me.SuspendLayout()
        '
        '_lblCaption
        '
        Me._lblCaption.AutoSize = True
        Me._lblCaption.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCaption.Location = New System.Drawing.Point(6, 25)
        Me._lblCaption.Name = "_lblCaption"
        Me._lblCaption.Size = New System.Drawing.Size(75, 18)
        Me._lblCaption.TabIndex = 15
        Me._lblCaption.Text = "Kode Trans."
        '
        '_lblDateFrom
        '
        Me._lblDateFrom.AutoSize = True
        Me._lblDateFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDateFrom.Location = New System.Drawing.Point(302, 25)
        Me._lblDateFrom.Name = "_lblDateFrom"
        Me._lblDateFrom.Size = New System.Drawing.Size(37, 18)
        Me._lblDateFrom.TabIndex = 16
        Me._lblDateFrom.Text = "Kode"
        '
        '_lblEffectiveDate
        '
        Me._lblEffectiveDate.AutoSize = True
        Me._lblEffectiveDate.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEffectiveDate.Location = New System.Drawing.Point(539, 249)
        Me._lblEffectiveDate.Name = "_lblEffectiveDate"
        Me._lblEffectiveDate.Size = New System.Drawing.Size(78, 18)
        Me._lblEffectiveDate.TabIndex = 17
        Me._lblEffectiveDate.Text = "No BTG - 3"
        '
        '_txtAmountFrom
        '
        Me._txtAmountFrom.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtAmountFrom.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAmountFrom.Location = New System.Drawing.Point(621, 245)
        Me._txtAmountFrom.MaxLength = 50
        Me._txtAmountFrom.Name = "_txtAmountFrom"
        Me._txtAmountFrom.Size = New System.Drawing.Size(286, 26)
        Me._txtAmountFrom.TabIndex = 25
        Me._txtAmountFrom.Tag = ""
        '
        '_lblAmountTo
        '
        Me._lblAmountTo.AutoSize = True
        Me._lblAmountTo.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAmountTo.Location = New System.Drawing.Point(531, 281)
        Me._lblAmountTo.Name = "_lblAmountTo"
        Me._lblAmountTo.Size = New System.Drawing.Size(85, 18)
        Me._lblAmountTo.TabIndex = 18
        Me._lblAmountTo.Text = "No BTG - C2"
        '
        '_txtAmountTo
        '
        Me._txtAmountTo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtAmountTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAmountTo.Location = New System.Drawing.Point(621, 277)
        Me._txtAmountTo.MaxLength = 50
        Me._txtAmountTo.Name = "_txtAmountTo"
        Me._txtAmountTo.Size = New System.Drawing.Size(286, 26)
        Me._txtAmountTo.TabIndex = 26
        Me._txtAmountTo.Tag = ""
        '
        '_lblCategory
        '
        Me._lblCategory.AutoSize = True
        Me._lblCategory.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCategory.Location = New System.Drawing.Point(6, 57)
        Me._lblCategory.Name = "_lblCategory"
        Me._lblCategory.Size = New System.Drawing.Size(90, 18)
        Me._lblCategory.TabIndex = 21
        Me._lblCategory.Text = "Jenis Transaksi"
        '
        '_cboCategory
        '
        Me._cboCategory.AccessibleDescription = ""
        Me._cboCategory.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCategory.FormattingEnabled = True
        Me._cboCategory.Location = New System.Drawing.Point(116, 53)
        Me._cboCategory.Name = "_cboCategory"
        Me._cboCategory.Size = New System.Drawing.Size(366, 26)
        Me._cboCategory.TabIndex = 2
        '
        '_lblRecordId
        '
        Me._lblRecordId.AutoSize = True
        Me._lblRecordId.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRecordId.Location = New System.Drawing.Point(295, 446)
        Me._lblRecordId.Name = "_lblRecordId"
        Me._lblRecordId.Size = New System.Drawing.Size(60, 16)
        Me._lblRecordId.TabIndex = 75
        Me._lblRecordId.Text = "Tahoma 9"
        Me._lblRecordId.Visible = False
        '
        '_txtNote
        '
        Me._txtNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._txtNote.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._txtNote.Location = New System.Drawing.Point(598, 574)
        Me._txtNote.MaxLength = 50
        Me._txtNote.Name = "_txtNote"
        Me._txtNote.Size = New System.Drawing.Size(149, 26)
        Me._txtNote.TabIndex = 9
        Me._txtNote.Tag = ""
        '
        '_cboSubcategoryA
        '
        Me._cboSubcategoryA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cboSubcategoryA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSubcategoryA.FormattingEnabled = True
        Me._cboSubcategoryA.Location = New System.Drawing.Point(559, 462)
        Me._cboSubcategoryA.Name = "_cboSubcategoryA"
        Me._cboSubcategoryA.Size = New System.Drawing.Size(77, 21)
        Me._cboSubcategoryA.TabIndex = 10
        Me._cboSubcategoryA.Visible = False
        '
        '_lblSubcategoryA
        '
        Me._lblSubcategoryA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._lblSubcategoryA.AutoSize = True
        Me._lblSubcategoryA.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._lblSubcategoryA.Location = New System.Drawing.Point(521, 578)
        Me._lblSubcategoryA.Name = "_lblSubcategoryA"
        Me._lblSubcategoryA.Size = New System.Drawing.Size(75, 18)
        Me._lblSubcategoryA.TabIndex = 79
        Me._lblSubcategoryA.Text = "Nominal (b)"
        '
        '_lblSubcategoryAHint
        '
        Me._lblSubcategoryAHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._lblSubcategoryAHint.AutoSize = True
        Me._lblSubcategoryAHint.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSubcategoryAHint.Location = New System.Drawing.Point(556, 446)
        Me._lblSubcategoryAHint.Name = "_lblSubcategoryAHint"
        Me._lblSubcategoryAHint.Size = New System.Drawing.Size(78, 13)
        Me._lblSubcategoryAHint.TabIndex = 80
        Me._lblSubcategoryAHint.Text = "ANG. Nominal"
        Me._lblSubcategoryAHint.Visible = False
        '
        '_cboSubcategoryB
        '
        Me._cboSubcategoryB.AccessibleDescription = ""
        Me._cboSubcategoryB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cboSubcategoryB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSubcategoryB.FormattingEnabled = True
        Me._cboSubcategoryB.Location = New System.Drawing.Point(641, 462)
        Me._cboSubcategoryB.Name = "_cboSubcategoryB"
        Me._cboSubcategoryB.Size = New System.Drawing.Size(123, 21)
        Me._cboSubcategoryB.TabIndex = 11
        Me._cboSubcategoryB.Visible = False
        '
        '_lblSubcategoryBHint
        '
        Me._lblSubcategoryBHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._lblSubcategoryBHint.AutoSize = True
        Me._lblSubcategoryBHint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSubcategoryBHint.Location = New System.Drawing.Point(638, 446)
        Me._lblSubcategoryBHint.Name = "_lblSubcategoryBHint"
        Me._lblSubcategoryBHint.Size = New System.Drawing.Size(81, 13)
        Me._lblSubcategoryBHint.TabIndex = 82
        Me._lblSubcategoryBHint.Text = "Jenis Transaksi"
        Me._lblSubcategoryBHint.Visible = False
        '
        '_lblStartDate
        '
        Me._lblStartDate.AutoSize = True
        Me._lblStartDate.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStartDate.ForeColor = System.Drawing.Color.Black
        Me._lblStartDate.Location = New System.Drawing.Point(277, 249)
        Me._lblStartDate.Name = "_lblStartDate"
        Me._lblStartDate.Size = New System.Drawing.Size(62, 18)
        Me._lblStartDate.TabIndex = 149
        Me._lblStartDate.Text = "Kas (Out)"
        '
        '_dtpStartDate
        '
        Me._dtpStartDate.Checked = False
        Me._dtpStartDate.CustomFormat = "dd-MM-yyyy"
        Me._dtpStartDate.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpStartDate.Location = New System.Drawing.Point(342, 245)
        Me._dtpStartDate.Name = "_dtpStartDate"
        Me._dtpStartDate.ShowCheckBox = True
        Me._dtpStartDate.Size = New System.Drawing.Size(140, 26)
        Me._dtpStartDate.TabIndex = 13
        '
        '_lblRegion
        '
        Me._lblRegion.AutoSize = True
        Me._lblRegion.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRegion.ForeColor = System.Drawing.Color.Black
        Me._lblRegion.Location = New System.Drawing.Point(6, 153)
        Me._lblRegion.Name = "_lblRegion"
        Me._lblRegion.Size = New System.Drawing.Size(96, 18)
        Me._lblRegion.TabIndex = 148
        Me._lblRegion.Text = "No.Rekening "
        '
        '_dtpEndDate
        '
        Me._dtpEndDate.Checked = False
        Me._dtpEndDate.CustomFormat = "dd-MM-yyyy"
        Me._dtpEndDate.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpEndDate.Location = New System.Drawing.Point(116, 149)
        Me._dtpEndDate.Name = "_dtpEndDate"
        Me._dtpEndDate.ShowCheckBox = True
        Me._dtpEndDate.Size = New System.Drawing.Size(140, 26)
        Me._dtpEndDate.TabIndex = 7
        '
        '_chkActive
        '
        Me._chkActive.AutoSize = True
        Me._chkActive.Checked = True
        Me._chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkActive.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkActive.Location = New System.Drawing.Point(832, 309)
        Me._chkActive.Name = "_chkActive"
        Me._chkActive.Size = New System.Drawing.Size(79, 22)
        Me._chkActive.TabIndex = 27
        Me._chkActive.TabStop = False
        Me._chkActive.Text = "Aktiv ?"
        Me._chkActive.UseVisualStyleBackColor = True
        '
        '_grpFilters
        '
        Me._grpFilters.Controls.Add(Me._chkActive)
        Me._grpFilters.Controls.Add(Me._lblOwner)
        Me._grpFilters.Controls.Add(Me._txtOwnerCode)
        Me._grpFilters.Controls.Add(Me._lblOwnerCode)
        Me._grpFilters.Controls.Add(Me._txtOwnerName)
        Me._grpFilters.Controls.Add(Me._lblOwnerName)
        Me._grpFilters.Controls.Add(Me._txtContact)
        Me._grpFilters.Controls.Add(Me._lblContact)
        Me._grpFilters.Controls.Add(Me._dtpCreated)
        Me._grpFilters.Controls.Add(Me._lblCreated)
        Me._grpFilters.Controls.Add(Me._dtpModified)
        Me._grpFilters.Controls.Add(Me._dtpClosed)
        Me._grpFilters.Controls.Add(Me._lblClosed)
        Me._grpFilters.Controls.Add(Me._dtpExpiry)
        Me._grpFilters.Controls.Add(Me._dtpOpened)
        Me._grpFilters.Controls.Add(Me._lblExpiry)
        Me._grpFilters.Controls.Add(Me._lblOpened)
        Me._grpFilters.Controls.Add(Me._dtpDueDate)
        Me._grpFilters.Controls.Add(Me._lblNotes)
        Me._grpFilters.Controls.Add(Me._txtSerial)
        Me._grpFilters.Controls.Add(Me._dtpReceived)
        Me._grpFilters.Controls.Add(Me._lblSerial)
        Me._grpFilters.Controls.Add(Me._txtReference)
        Me._grpFilters.Controls.Add(Me._lblReference)
        Me._grpFilters.Controls.Add(Me._txtBatch)
        Me._grpFilters.Controls.Add(Me._txtExternalId)
        Me._grpFilters.Controls.Add(Me._lblBatch)
        Me._grpFilters.Controls.Add(Me._txtAlias)
        Me._grpFilters.Controls.Add(Me._txtLot)
        Me._grpFilters.Controls.Add(Me._lblLot)
        Me._grpFilters.Controls.Add(Me._lblAlias)
        Me._grpFilters.Controls.Add(Me._txtRemark)
        Me._grpFilters.Controls.Add(Me._lblRemark)
        Me._grpFilters.Controls.Add(Me._txtRatioA)
        Me._grpFilters.Controls.Add(Me._lblRatioA)
        Me._grpFilters.Controls.Add(Me._txtRatioB)
        Me._grpFilters.Controls.Add(Me._lblRatioB)
        Me._grpFilters.Controls.Add(Me._txtRatioC)
        Me._grpFilters.Controls.Add(Me._lblRatioC)
        Me._grpFilters.Controls.Add(Me._cboType)
        Me._grpFilters.Controls.Add(Me._lblCaption)
        Me._grpFilters.Controls.Add(Me._lblStartDate)
        Me._grpFilters.Controls.Add(Me._txtCode)
        Me._grpFilters.Controls.Add(Me._dtpStartDate)
        Me._grpFilters.Controls.Add(Me._lblRegion)
        Me._grpFilters.Controls.Add(Me._lblDateFrom)
        Me._grpFilters.Controls.Add(Me._dtpEndDate)
        Me._grpFilters.Controls.Add(Me._txtAmountFrom)
        Me._grpFilters.Controls.Add(Me._lblCategory)
        Me._grpFilters.Controls.Add(Me._lblEffectiveDate)
        Me._grpFilters.Controls.Add(Me._cboCategory)
        Me._grpFilters.Controls.Add(Me._txtAmountTo)
        Me._grpFilters.Controls.Add(Me._lblAmountTo)
        Me._grpFilters.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._grpFilters.Location = New System.Drawing.Point(9, 5)
        Me._grpFilters.Name = "_grpFilters"
        Me._grpFilters.Size = New System.Drawing.Size(913, 336)
        Me._grpFilters.TabIndex = 1
        Me._grpFilters.TabStop = False
        Me._grpFilters.Text = "Input OJ (Variabel)"
        '
        '_lblOwner
        '
        Me._lblOwner.AutoSize = True
        Me._lblOwner.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblOwner.Location = New System.Drawing.Point(6, 281)
        Me._lblOwner.Name = "_lblOwner"
        Me._lblOwner.Size = New System.Drawing.Size(91, 18)
        Me._lblOwner.TabIndex = 185
        Me._lblOwner.Text = ""
        '
        '_txtOwnerCode
        '
        Me._txtOwnerCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtOwnerCode.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOwnerCode.Location = New System.Drawing.Point(116, 277)
        Me._txtOwnerCode.MaxLength = 50
        Me._txtOwnerCode.Name = "_txtOwnerCode"
        Me._txtOwnerCode.Size = New System.Drawing.Size(140, 26)
        Me._txtOwnerCode.TabIndex = 14
        Me._txtOwnerCode.Tag = ""
        '
        '_lblOwnerCode
        '
        Me._lblOwnerCode.AutoSize = True
        Me._lblOwnerCode.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblOwnerCode.Location = New System.Drawing.Point(274, 281)
        Me._lblOwnerCode.Name = "_lblOwnerCode"
        Me._lblOwnerCode.Size = New System.Drawing.Size(66, 18)
        Me._lblOwnerCode.TabIndex = 183
        Me._lblOwnerCode.Text = "Cnt. Kasbk"
        '
        '_txtOwnerName
        '
        Me._txtOwnerName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtOwnerName.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOwnerName.Location = New System.Drawing.Point(342, 277)
        Me._txtOwnerName.MaxLength = 50
        Me._txtOwnerName.Name = "_txtOwnerName"
        Me._txtOwnerName.Size = New System.Drawing.Size(140, 26)
        Me._txtOwnerName.TabIndex = 15
        Me._txtOwnerName.Tag = ""
        '
        '_lblOwnerName
        '
        Me._lblOwnerName.AutoSize = True
        Me._lblOwnerName.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblOwnerName.Location = New System.Drawing.Point(6, 249)
        Me._lblOwnerName.Name = "_lblOwnerName"
        Me._lblOwnerName.Size = New System.Drawing.Size(95, 18)
        Me._lblOwnerName.TabIndex = 181
        Me._lblOwnerName.Text = "Gaji Per Bulan"
        '
        '_txtContact
        '
        Me._txtContact.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtContact.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtContact.Location = New System.Drawing.Point(116, 245)
        Me._txtContact.MaxLength = 50
        Me._txtContact.Name = "_txtContact"
        Me._txtContact.Size = New System.Drawing.Size(140, 26)
        Me._txtContact.TabIndex = 12
        Me._txtContact.Tag = ""
        '
        '_lblContact
        '
        Me._lblContact.AutoSize = True
        Me._lblContact.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblContact.ForeColor = System.Drawing.Color.Black
        Me._lblContact.Location = New System.Drawing.Point(532, 153)
        Me._lblContact.Name = "_lblContact"
        Me._lblContact.Size = New System.Drawing.Size(84, 18)
        Me._lblContact.TabIndex = 179
        Me._lblContact.Text = ""
        '
        '_dtpCreated
        '
        Me._dtpCreated.Checked = False
        Me._dtpCreated.CustomFormat = ""
        Me._dtpCreated.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpCreated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpCreated.Location = New System.Drawing.Point(621, 149)
        Me._dtpCreated.Name = "_dtpCreated"
        Me._dtpCreated.ShowCheckBox = True
        Me._dtpCreated.Size = New System.Drawing.Size(140, 26)
        Me._dtpCreated.TabIndex = 22
        '
        '_lblCreated
        '
        Me._lblCreated.AutoSize = True
        Me._lblCreated.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCreated.ForeColor = System.Drawing.Color.Black
        Me._lblCreated.Location = New System.Drawing.Point(550, 121)
        Me._lblCreated.Name = "_lblCreated"
        Me._lblCreated.Size = New System.Drawing.Size(65, 18)
        Me._lblCreated.TabIndex = 177
        Me._lblCreated.Text = ""
        '
        '_dtpModified
        '
        Me._dtpModified.Checked = False
        Me._dtpModified.CustomFormat = ""
        Me._dtpModified.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpModified.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpModified.Location = New System.Drawing.Point(621, 117)
        Me._dtpModified.Name = "_dtpModified"
        Me._dtpModified.ShowCheckBox = True
        Me._dtpModified.Size = New System.Drawing.Size(140, 26)
        Me._dtpModified.TabIndex = 21
        '
        '_dtpClosed
        '
        Me._dtpClosed.Checked = False
        Me._dtpClosed.CustomFormat = "dd-MM-yyyy"
        Me._dtpClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpClosed.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpClosed.Location = New System.Drawing.Point(767, 85)
        Me._dtpClosed.Name = "_dtpClosed"
        Me._dtpClosed.ShowCheckBox = True
        Me._dtpClosed.Size = New System.Drawing.Size(140, 26)
        Me._dtpClosed.TabIndex = 20
        '
        '_lblClosed
        '
        Me._lblClosed.AutoSize = True
        Me._lblClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblClosed.ForeColor = System.Drawing.Color.Black
        Me._lblClosed.Location = New System.Drawing.Point(260, 89)
        Me._lblClosed.Name = "_lblClosed"
        Me._lblClosed.Size = New System.Drawing.Size(80, 18)
        Me._lblClosed.TabIndex = 173
        Me._lblClosed.Text = "Service Cr."
        '
        '_dtpExpiry
        '
        Me._dtpExpiry.Checked = False
        Me._dtpExpiry.CustomFormat = "dd-MM-yyyy"
        Me._dtpExpiry.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpExpiry.Location = New System.Drawing.Point(767, 53)
        Me._dtpExpiry.Name = "_dtpExpiry"
        Me._dtpExpiry.ShowCheckBox = True
        Me._dtpExpiry.Size = New System.Drawing.Size(140, 26)
        Me._dtpExpiry.TabIndex = 18
        '
        '_dtpOpened
        '
        Me._dtpOpened.Checked = False
        Me._dtpOpened.CustomFormat = "dd-MM-yyyy"
        Me._dtpOpened.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpOpened.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpOpened.Location = New System.Drawing.Point(342, 85)
        Me._dtpOpened.Name = "_dtpOpened"
        Me._dtpOpened.ShowCheckBox = True
        Me._dtpOpened.Size = New System.Drawing.Size(140, 26)
        Me._dtpOpened.TabIndex = 4
        '
        '_lblExpiry
        '
        Me._lblExpiry.AutoSize = True
        Me._lblExpiry.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblExpiry.ForeColor = System.Drawing.Color.Black
        Me._lblExpiry.Location = New System.Drawing.Point(534, 185)
        Me._lblExpiry.Name = "_lblExpiry"
        Me._lblExpiry.Size = New System.Drawing.Size(84, 18)
        Me._lblExpiry.TabIndex = 171
        Me._lblExpiry.Text = "Tabungan Mes"
        '
        '_lblOpened
        '
        Me._lblOpened.AutoSize = True
        Me._lblOpened.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblOpened.ForeColor = System.Drawing.Color.Black
        Me._lblOpened.Location = New System.Drawing.Point(265, 153)
        Me._lblOpened.Name = "_lblOpened"
        Me._lblOpened.Size = New System.Drawing.Size(74, 18)
        Me._lblOpened.TabIndex = 168
        Me._lblOpened.Text = ""
        '
        '_dtpDueDate
        '
        Me._dtpDueDate.Checked = False
        Me._dtpDueDate.CustomFormat = "dd-MM-yyyy"
        Me._dtpDueDate.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpDueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpDueDate.Location = New System.Drawing.Point(621, 181)
        Me._dtpDueDate.Name = "_dtpDueDate"
        Me._dtpDueDate.ShowCheckBox = True
        Me._dtpDueDate.Size = New System.Drawing.Size(140, 26)
        Me._dtpDueDate.TabIndex = 23
        '
        '_lblNotes
        '
        Me._lblNotes.AutoSize = True
        Me._lblNotes.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNotes.Location = New System.Drawing.Point(556, 217)
        Me._lblNotes.Name = "_lblNotes"
        Me._lblNotes.Size = New System.Drawing.Size(60, 18)
        Me._lblNotes.TabIndex = 171
        Me._lblNotes.Text = "Mesin D"
        '
        '_txtSerial
        '
        Me._txtSerial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSerial.Location = New System.Drawing.Point(621, 21)
        Me._txtSerial.MaxLength = 50
        Me._txtSerial.Name = "_txtSerial"
        Me._txtSerial.Size = New System.Drawing.Size(140, 26)
        Me._txtSerial.TabIndex = 16
        Me._txtSerial.Tag = ""
        '
        '_dtpReceived
        '
        Me._dtpReceived.Checked = False
        Me._dtpReceived.CustomFormat = "dd-MM-yyyy"
        Me._dtpReceived.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dtpReceived.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._dtpReceived.Location = New System.Drawing.Point(342, 149)
        Me._dtpReceived.Name = "_dtpReceived"
        Me._dtpReceived.ShowCheckBox = True
        Me._dtpReceived.Size = New System.Drawing.Size(140, 26)
        Me._dtpReceived.TabIndex = 8
        '
        '_lblSerial
        '
        Me._lblSerial.AutoSize = True
        Me._lblSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSerial.Location = New System.Drawing.Point(527, 25)
        Me._lblSerial.Name = "_lblSerial"
        Me._lblSerial.Size = New System.Drawing.Size(91, 18)
        Me._lblSerial.TabIndex = 169
        Me._lblSerial.Text = "Nominal (SDA)"
        '
        '_txtReference
        '
        Me._txtReference.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtReference.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtReference.Location = New System.Drawing.Point(621, 213)
        Me._txtReference.MaxLength = 50
        Me._txtReference.Name = "_txtReference"
        Me._txtReference.Size = New System.Drawing.Size(140, 26)
        Me._txtReference.TabIndex = 24
        Me._txtReference.Tag = ""
        '
        '_lblReference
        '
        Me._lblReference.AutoSize = True
        Me._lblReference.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblReference.Location = New System.Drawing.Point(6, 121)
        Me._lblReference.Name = "_lblReference"
        Me._lblReference.Size = New System.Drawing.Size(86, 18)
        Me._lblReference.TabIndex = 169
        Me._lblReference.Text = "ANG. Nominal"
        '
        '_txtBatch
        '
        Me._txtBatch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtBatch.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBatch.Location = New System.Drawing.Point(621, 53)
        Me._txtBatch.MaxLength = 50
        Me._txtBatch.Name = "_txtBatch"
        Me._txtBatch.Size = New System.Drawing.Size(140, 26)
        Me._txtBatch.TabIndex = 17
        Me._txtBatch.Tag = ""
        '
        '_txtExternalId
        '
        Me._txtExternalId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtExternalId.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtExternalId.Location = New System.Drawing.Point(116, 117)
        Me._txtExternalId.MaxLength = 50
        Me._txtExternalId.Name = "_txtExternalId"
        Me._txtExternalId.Size = New System.Drawing.Size(140, 26)
        Me._txtExternalId.TabIndex = 5
        Me._txtExternalId.Tag = ""
        '
        '_lblBatch
        '
        Me._lblBatch.AutoSize = True
        Me._lblBatch.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBatch.Location = New System.Drawing.Point(508, 57)
        Me._lblBatch.Name = "_lblBatch"
        Me._lblBatch.Size = New System.Drawing.Size(110, 18)
        Me._lblBatch.TabIndex = 167
        Me._lblBatch.Text = "Tambah Gaji (+)"
        '
        '_txtAlias
        '
        Me._txtAlias.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtAlias.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAlias.Location = New System.Drawing.Point(116, 85)
        Me._txtAlias.MaxLength = 50
        Me._txtAlias.Name = "_txtAlias"
        Me._txtAlias.Size = New System.Drawing.Size(140, 26)
        Me._txtAlias.TabIndex = 3
        Me._txtAlias.Tag = ""
        '
        '_txtLot
        '
        Me._txtLot.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLot.Location = New System.Drawing.Point(621, 85)
        Me._txtLot.MaxLength = 50
        Me._txtLot.Name = "_txtLot"
        Me._txtLot.Size = New System.Drawing.Size(140, 26)
        Me._txtLot.TabIndex = 19
        Me._txtLot.Tag = ""
        '
        '_lblLot
        '
        Me._lblLot.AutoSize = True
        Me._lblLot.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLot.Location = New System.Drawing.Point(488, 89)
        Me._lblLot.Name = "_lblLot"
        Me._lblLot.Size = New System.Drawing.Size(130, 18)
        Me._lblLot.TabIndex = 161
        Me._lblLot.Text = "Periode OJ By Pilot"
        '
        '_lblAlias
        '
        Me._lblAlias.AutoSize = True
        Me._lblAlias.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAlias.Location = New System.Drawing.Point(6, 89)
        Me._lblAlias.Name = "_lblAlias"
        Me._lblAlias.Size = New System.Drawing.Size(69, 18)
        Me._lblAlias.TabIndex = 159
        Me._lblAlias.Text = ""
        '
        '_txtRemark
        '
        Me._txtRemark.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtRemark.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRemark.Location = New System.Drawing.Point(116, 213)
        Me._txtRemark.MaxLength = 50
        Me._txtRemark.Name = "_txtRemark"
        Me._txtRemark.Size = New System.Drawing.Size(366, 26)
        Me._txtRemark.TabIndex = 11
        Me._txtRemark.Tag = ""
        '
        '_lblRemark
        '
        Me._lblRemark.AutoSize = True
        Me._lblRemark.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRemark.Location = New System.Drawing.Point(6, 217)
        Me._lblRemark.Name = "_lblRemark"
        Me._lblRemark.Size = New System.Drawing.Size(106, 18)
        Me._lblRemark.TabIndex = 157
        Me._lblRemark.Text = "Pendapatan RIL"
        '
        '_txtRatioA
        '
        Me._txtRatioA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtRatioA.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRatioA.Location = New System.Drawing.Point(116, 181)
        Me._txtRatioA.MaxLength = 50
        Me._txtRatioA.Name = "_txtRatioA"
        Me._txtRatioA.Size = New System.Drawing.Size(140, 26)
        Me._txtRatioA.TabIndex = 9
        Me._txtRatioA.Tag = ""
        '
        '_lblRatioA
        '
        Me._lblRatioA.AutoSize = True
        Me._lblRatioA.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRatioA.Location = New System.Drawing.Point(6, 185)
        Me._lblRatioA.Name = "_lblRatioA"
        Me._lblRatioA.Size = New System.Drawing.Size(74, 18)
        Me._lblRatioA.TabIndex = 155
        Me._lblRatioA.Text = "Jabatan Pk"
        '
        '_txtRatioB
        '
        Me._txtRatioB.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtRatioB.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRatioB.Location = New System.Drawing.Point(342, 181)
        Me._txtRatioB.MaxLength = 50
        Me._txtRatioB.Name = "_txtRatioB"
        Me._txtRatioB.Size = New System.Drawing.Size(140, 26)
        Me._txtRatioB.TabIndex = 10
        Me._txtRatioB.Tag = ""
        '
        '_lblRatioB
        '
        Me._lblRatioB.AutoSize = True
        Me._lblRatioB.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRatioB.Location = New System.Drawing.Point(269, 185)
        Me._lblRatioB.Name = "_lblRatioB"
        Me._lblRatioB.Size = New System.Drawing.Size(71, 18)
        Me._lblRatioB.TabIndex = 153
        Me._lblRatioB.Text = "Mandan D.K"
        '
        '_txtRatioC
        '
        Me._txtRatioC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtRatioC.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRatioC.Location = New System.Drawing.Point(342, 117)
        Me._txtRatioC.MaxLength = 50
        Me._txtRatioC.Name = "_txtRatioC"
        Me._txtRatioC.Size = New System.Drawing.Size(140, 26)
        Me._txtRatioC.TabIndex = 6
        Me._txtRatioC.Tag = ""
        '
        '_lblRatioC
        '
        Me._lblRatioC.AutoSize = True
        Me._lblRatioC.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRatioC.Location = New System.Drawing.Point(265, 121)
        Me._lblRatioC.Name = "_lblRatioC"
        Me._lblRatioC.Size = New System.Drawing.Size(76, 18)
        Me._lblRatioC.TabIndex = 151
        Me._lblRatioC.Text = ""
        '
        '_cboType
        '
        Me._cboType.AccessibleDescription = ""
        Me._cboType.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboType.FormattingEnabled = True
        Me._cboType.Location = New System.Drawing.Point(342, 21)
        Me._cboType.Name = "_cboType"
        Me._cboType.Size = New System.Drawing.Size(140, 26)
        Me._cboType.TabIndex = 1
        '
        '_txtCode
        '
        Me._txtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCode.Location = New System.Drawing.Point(116, 21)
        Me._txtCode.MaxLength = 50
        Me._txtCode.Name = "_txtCode"
        Me._txtCode.Size = New System.Drawing.Size(140, 26)
        Me._txtCode.TabIndex = 0
        Me._txtCode.Tag = ""
        '
        '_gridRecords
        '
        Me._gridRecords.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridRecords.ContextMenuStrip = Me._menuRowActions
        Me._gridRecords.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridRecords.Location = New System.Drawing.Point(9, 350)
        Me._gridRecords.LookAndFeel.SkinName = "Black"
        Me._gridRecords.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridRecords.MainView = Me._gridViewRecords
        Me._gridRecords.Name = "_gridRecords"
        Me._gridRecords.Size = New System.Drawing.Size(1124, 213)
        Me._gridRecords.TabIndex = 13
        Me._gridRecords.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridViewRecords})
        '
        '_menuRowActions
        '
        Me._menuRowActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._menuItemDetails, Me._menuItemExport, Me._menuItemCopy})
        Me._menuRowActions.Name = "_menuRowActions"
        Me._menuRowActions.Size = New System.Drawing.Size(214, 70)
        '
        '_menuItemDetails
        '
        Me._menuItemDetails.Name = "_menuItemDetails"
        Me._menuItemDetails.Size = New System.Drawing.Size(213, 22)
        Me._menuItemDetails.Text = "Refresh Data Grid"
        '
        '_menuItemExport
        '
        Me._menuItemExport.Name = "_menuItemExport"
        Me._menuItemExport.Size = New System.Drawing.Size(213, 22)
        Me._menuItemExport.Text = "Baru"
        '
        '_menuItemCopy
        '
        Me._menuItemCopy.Name = "_menuItemCopy"
        Me._menuItemCopy.Size = New System.Drawing.Size(213, 22)
        Me._menuItemCopy.Text = "Ubah"
        '
        '_gridViewRecords
        '
        Me._gridViewRecords.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridViewRecords.Appearance.FooterPanel.Options.UseFont = True
        Me._gridViewRecords.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridViewRecords.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridViewRecords.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridViewRecords.Appearance.Row.Options.UseFont = True
        Me._gridViewRecords.GridControl = Me._gridRecords
        Me._gridViewRecords.GroupPanelText = "Drag Object"
        Me._gridViewRecords.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._gridViewRecords.Name = "_gridViewRecords"
        Me._gridViewRecords.OptionsBehavior.Editable = False
        Me._gridViewRecords.OptionsCustomization.AllowGroup = False
        Me._gridViewRecords.OptionsMenu.EnableFooterMenu = False
        Me._gridViewRecords.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._gridViewRecords.OptionsView.ShowAutoFilterRow = True
        Me._gridViewRecords.OptionsView.ShowFooter = True
        Me._gridViewRecords.OptionsView.ShowGroupPanel = False
        '
        '_btnRefresh
        '
        Me._btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._btnRefresh.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnRefresh.Appearance.Options.UseFont = True
        Me._btnRefresh.ImageOptions.Image = CType(resources.GetObject("_btnRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me._btnRefresh.Location = New System.Drawing.Point(1043, 571)
        Me._btnRefresh.LookAndFeel.SkinName = "Blue"
        Me._btnRefresh.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnRefresh.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnRefresh.Name = "_btnRefresh"
        Me._btnRefresh.Size = New System.Drawing.Size(90, 32)
        Me._btnRefresh.TabIndex = 12
        Me._btnRefresh.Text = "&Keluar"
        '
        '_btnClose
        '
        Me._btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnClose.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnClose.Appearance.Options.UseFont = True
        Me._btnClose.ImageOptions.Image = CType(resources.GetObject("_btnClose.ImageOptions.Image"), System.Drawing.Image)
        Me._btnClose.Location = New System.Drawing.Point(434, 571)
        Me._btnClose.LookAndFeel.SkinName = "Metropolis"
        Me._btnClose.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnClose.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnClose.Name = "_btnClose"
        Me._btnClose.Size = New System.Drawing.Size(80, 32)
        Me._btnClose.TabIndex = 8
        Me._btnClose.Text = "&Simpan"
        '
        '_btnCancel
        '
        Me._btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnCancel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnCancel.Appearance.Options.UseFont = True
        Me._btnCancel.ImageOptions.Image = CType(resources.GetObject("_btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me._btnCancel.Location = New System.Drawing.Point(343, 571)
        Me._btnCancel.LookAndFeel.SkinName = "WXI"
        Me._btnCancel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.Size = New System.Drawing.Size(85, 32)
        Me._btnCancel.TabIndex = 7
        Me._btnCancel.Text = "&Hapus"
        '
        '_btnDelete
        '
        Me._btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnDelete.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnDelete.Appearance.Options.UseFont = True
        Me._btnDelete.ImageOptions.Image = CType(resources.GetObject("_btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me._btnDelete.Location = New System.Drawing.Point(252, 571)
        Me._btnDelete.LookAndFeel.SkinName = "Metropolis"
        Me._btnDelete.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnDelete.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnDelete.Name = "_btnDelete"
        Me._btnDelete.Size = New System.Drawing.Size(85, 32)
        Me._btnDelete.TabIndex = 6
        Me._btnDelete.Text = "&Ubah"
        '
        '_btnSave
        '
        Me._btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnSave.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnSave.Appearance.Options.UseFont = True
        Me._btnSave.ImageOptions.Image = CType(resources.GetObject("_btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me._btnSave.Location = New System.Drawing.Point(171, 571)
        Me._btnSave.LookAndFeel.SkinName = "WXI"
        Me._btnSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnSave.Name = "_btnSave"
        Me._btnSave.Size = New System.Drawing.Size(75, 32)
        Me._btnSave.TabIndex = 5
        Me._btnSave.Text = "&Baru"
        '
        '_btnEdit
        '
        Me._btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnEdit.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnEdit.Appearance.Options.UseFont = True
        Me._btnEdit.ImageOptions.Image = CType(resources.GetObject("_btnEdit.ImageOptions.Image"), System.Drawing.Image)
        Me._btnEdit.Location = New System.Drawing.Point(90, 571)
        Me._btnEdit.LookAndFeel.SkinName = "DevExpress Style"
        Me._btnEdit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnEdit.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnEdit.Name = "_btnEdit"
        Me._btnEdit.Size = New System.Drawing.Size(75, 32)
        Me._btnEdit.TabIndex = 4
        Me._btnEdit.Text = "&Tambah"
        '
        '_btnAdd
        '
        Me._btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnAdd.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnAdd.Appearance.Options.UseFont = True
        Me._btnAdd.ImageOptions.Image = CType(resources.GetObject("_btnAdd.ImageOptions.Image"), System.Drawing.Image)
        Me._btnAdd.Location = New System.Drawing.Point(9, 571)
        Me._btnAdd.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me._btnAdd.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnAdd.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnAdd.Name = "_btnAdd"
        Me._btnAdd.Size = New System.Drawing.Size(75, 32)
        Me._btnAdd.TabIndex = 0
        Me._btnAdd.Text = "&Data"
        '
        '_btnReport
        '
        Me._btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._btnReport.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnReport.Appearance.Options.UseFont = True
        Me._btnReport.ImageOptions.Image = CType(resources.GetObject("_btnReport.ImageOptions.Image"), System.Drawing.Image)
        Me._btnReport.Location = New System.Drawing.Point(946, 571)
        Me._btnReport.LookAndFeel.SkinName = "Blue"
        Me._btnReport.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnReport.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnReport.Name = "_btnReport"
        Me._btnReport.Size = New System.Drawing.Size(91, 32)
        Me._btnReport.TabIndex = 14
        Me._btnReport.Text = "Cetakan &F2"
        '
        '_grpDetailsLeft
        '
        Me._grpDetailsLeft.Controls.Add(Me._lblPieces)
        Me._grpDetailsLeft.Controls.Add(Me._txtQuantity)
        Me._grpDetailsLeft.Controls.Add(Me._lblQuantity)
        Me._grpDetailsLeft.Controls.Add(Me._txtWeight)
        Me._grpDetailsLeft.Controls.Add(Me._lblWeight)
        Me._grpDetailsLeft.Controls.Add(Me._txtVolume)
        Me._grpDetailsLeft.Controls.Add(Me._lblVolume)
        Me._grpDetailsLeft.Controls.Add(Me._txtLength)
        Me._grpDetailsLeft.Controls.Add(Me._lblLength)
        Me._grpDetailsLeft.Controls.Add(Me._txtWidth)
        Me._grpDetailsLeft.Controls.Add(Me._lblWidth)
        Me._grpDetailsLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._grpDetailsLeft.Location = New System.Drawing.Point(926, 5)
        Me._grpDetailsLeft.Name = "_grpDetailsLeft"
        Me._grpDetailsLeft.Size = New System.Drawing.Size(207, 170)
        Me._grpDetailsLeft.TabIndex = 2
        Me._grpDetailsLeft.TabStop = False
        Me._grpDetailsLeft.Text = "Variabel Var"
        '
        '_lblPieces
        '
        Me._lblPieces.AutoSize = True
        Me._lblPieces.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPieces.Location = New System.Drawing.Point(129, 142)
        Me._lblPieces.Name = "_lblPieces"
        Me._lblPieces.Size = New System.Drawing.Size(45, 16)
        Me._lblPieces.TabIndex = 83
        Me._lblPieces.Text = "Tahoma"
        Me._lblPieces.Visible = False
        '
        '_txtQuantity
        '
        Me._txtQuantity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtQuantity.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtQuantity.Location = New System.Drawing.Point(112, 138)
        Me._txtQuantity.MaxLength = 50
        Me._txtQuantity.Name = "_txtQuantity"
        Me._txtQuantity.Size = New System.Drawing.Size(90, 26)
        Me._txtQuantity.TabIndex = 4
        Me._txtQuantity.Tag = ""
        Me._txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblQuantity
        '
        Me._lblQuantity.AutoSize = True
        Me._lblQuantity.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblQuantity.Location = New System.Drawing.Point(9, 142)
        Me._lblQuantity.Name = "_lblQuantity"
        Me._lblQuantity.Size = New System.Drawing.Size(99, 18)
        Me._lblQuantity.TabIndex = 169
        Me._lblQuantity.Text = "No BTG - D / F"
        '
        '_txtWeight
        '
        Me._txtWeight.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWeight.Location = New System.Drawing.Point(112, 108)
        Me._txtWeight.MaxLength = 50
        Me._txtWeight.Name = "_txtWeight"
        Me._txtWeight.Size = New System.Drawing.Size(90, 26)
        Me._txtWeight.TabIndex = 3
        Me._txtWeight.Tag = ""
        Me._txtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblWeight
        '
        Me._lblWeight.AutoSize = True
        Me._lblWeight.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblWeight.Location = New System.Drawing.Point(9, 112)
        Me._lblWeight.Name = "_lblWeight"
        Me._lblWeight.Size = New System.Drawing.Size(55, 18)
        Me._lblWeight.TabIndex = 167
        Me._lblWeight.Text = "No BTG"
        '
        '_txtVolume
        '
        Me._txtVolume.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtVolume.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVolume.Location = New System.Drawing.Point(112, 78)
        Me._txtVolume.MaxLength = 50
        Me._txtVolume.Name = "_txtVolume"
        Me._txtVolume.Size = New System.Drawing.Size(90, 26)
        Me._txtVolume.TabIndex = 2
        Me._txtVolume.TabStop = False
        Me._txtVolume.Tag = ""
        Me._txtVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblVolume
        '
        Me._lblVolume.AutoSize = True
        Me._lblVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblVolume.Location = New System.Drawing.Point(9, 82)
        Me._lblVolume.Name = "_lblVolume"
        Me._lblVolume.Size = New System.Drawing.Size(84, 18)
        Me._lblVolume.TabIndex = 165
        Me._lblVolume.Text = "Mobil/Mesin"
        '
        '_txtLength
        '
        Me._txtLength.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLength.Location = New System.Drawing.Point(112, 48)
        Me._txtLength.MaxLength = 50
        Me._txtLength.Name = "_txtLength"
        Me._txtLength.Size = New System.Drawing.Size(90, 26)
        Me._txtLength.TabIndex = 1
        Me._txtLength.Tag = ""
        Me._txtLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblLength
        '
        Me._lblLength.AutoSize = True
        Me._lblLength.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLength.Location = New System.Drawing.Point(9, 52)
        Me._lblLength.Name = "_lblLength"
        Me._lblLength.Size = New System.Drawing.Size(76, 18)
        Me._lblLength.TabIndex = 163
        Me._lblLength.Text = "Pilot (UJ)"
        '
        '_txtWidth
        '
        Me._txtWidth.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtWidth.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWidth.Location = New System.Drawing.Point(112, 18)
        Me._txtWidth.MaxLength = 50
        Me._txtWidth.Name = "_txtWidth"
        Me._txtWidth.Size = New System.Drawing.Size(90, 26)
        Me._txtWidth.TabIndex = 0
        Me._txtWidth.Tag = ""
        Me._txtWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblWidth
        '
        Me._lblWidth.AutoSize = True
        Me._lblWidth.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblWidth.Location = New System.Drawing.Point(9, 22)
        Me._lblWidth.Name = "_lblWidth"
        Me._lblWidth.Size = New System.Drawing.Size(79, 18)
        Me._lblWidth.TabIndex = 161
        Me._lblWidth.Text = "Kode Pilot"
        '
        '_grpDetailsRight
        '
        Me._grpDetailsRight.Controls.Add(Me._txtHeightRatio)
        Me._grpDetailsRight.Controls.Add(Me._lblHeightRatio)
        Me._grpDetailsRight.Controls.Add(Me._txtDepth)
        Me._grpDetailsRight.Controls.Add(Me._lblDepth)
        Me._grpDetailsRight.Controls.Add(Me._txtMargin)
        Me._grpDetailsRight.Controls.Add(Me._lblMargin)
        Me._grpDetailsRight.Controls.Add(Me._txtPrice)
        Me._grpDetailsRight.Controls.Add(Me._lblPrice)
        Me._grpDetailsRight.Controls.Add(Me._txtCost)
        Me._grpDetailsRight.Controls.Add(Me._lblCost)
        Me._grpDetailsRight.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._grpDetailsRight.Location = New System.Drawing.Point(926, 172)
        Me._grpDetailsRight.Name = "_grpDetailsRight"
        Me._grpDetailsRight.Size = New System.Drawing.Size(205, 170)
        Me._grpDetailsRight.TabIndex = 3
        Me._grpDetailsRight.TabStop = False
        Me._grpDetailsRight.Text = "Variabel TL"
        '
        '_txtHeightRatio
        '
        Me._txtHeightRatio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtHeightRatio.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHeightRatio.Location = New System.Drawing.Point(109, 138)
        Me._txtHeightRatio.MaxLength = 50
        Me._txtHeightRatio.Name = "_txtHeightRatio"
        Me._txtHeightRatio.Size = New System.Drawing.Size(90, 26)
        Me._txtHeightRatio.TabIndex = 4
        Me._txtHeightRatio.Tag = ""
        Me._txtHeightRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblHeightRatio
        '
        Me._lblHeightRatio.AutoSize = True
        Me._lblHeightRatio.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHeightRatio.Location = New System.Drawing.Point(6, 142)
        Me._lblHeightRatio.Name = "_lblHeightRatio"
        Me._lblHeightRatio.Size = New System.Drawing.Size(99, 18)
        Me._lblHeightRatio.TabIndex = 179
        Me._lblHeightRatio.Text = "No BTG - D / F"
        '
        '_txtDepth
        '
        Me._txtDepth.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtDepth.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDepth.Location = New System.Drawing.Point(109, 108)
        Me._txtDepth.MaxLength = 50
        Me._txtDepth.Name = "_txtDepth"
        Me._txtDepth.Size = New System.Drawing.Size(90, 26)
        Me._txtDepth.TabIndex = 3
        Me._txtDepth.Tag = ""
        Me._txtDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblDepth
        '
        Me._lblDepth.AutoSize = True
        Me._lblDepth.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDepth.Location = New System.Drawing.Point(6, 112)
        Me._lblDepth.Name = "_lblDepth"
        Me._lblDepth.Size = New System.Drawing.Size(55, 18)
        Me._lblDepth.TabIndex = 177
        Me._lblDepth.Text = "No BTG"
        '
        '_txtMargin
        '
        Me._txtMargin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMargin.Location = New System.Drawing.Point(109, 78)
        Me._txtMargin.MaxLength = 50
        Me._txtMargin.Name = "_txtMargin"
        Me._txtMargin.Size = New System.Drawing.Size(90, 26)
        Me._txtMargin.TabIndex = 2
        Me._txtMargin.TabStop = False
        Me._txtMargin.Tag = ""
        Me._txtMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblMargin
        '
        Me._lblMargin.AutoSize = True
        Me._lblMargin.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMargin.Location = New System.Drawing.Point(6, 82)
        Me._lblMargin.Name = "_lblMargin"
        Me._lblMargin.Size = New System.Drawing.Size(84, 18)
        Me._lblMargin.TabIndex = 175
        Me._lblMargin.Text = "Mobil/Mesin"
        '
        '_txtPrice
        '
        Me._txtPrice.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtPrice.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPrice.Location = New System.Drawing.Point(109, 48)
        Me._txtPrice.MaxLength = 50
        Me._txtPrice.Name = "_txtPrice"
        Me._txtPrice.Size = New System.Drawing.Size(90, 26)
        Me._txtPrice.TabIndex = 1
        Me._txtPrice.Tag = ""
        Me._txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblPrice
        '
        Me._lblPrice.AutoSize = True
        Me._lblPrice.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPrice.Location = New System.Drawing.Point(6, 52)
        Me._lblPrice.Name = "_lblPrice"
        Me._lblPrice.Size = New System.Drawing.Size(76, 18)
        Me._lblPrice.TabIndex = 173
        Me._lblPrice.Text = "Pilot (UJ)"
        '
        '_txtCost
        '
        Me._txtCost.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtCost.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCost.Location = New System.Drawing.Point(109, 18)
        Me._txtCost.MaxLength = 50
        Me._txtCost.Name = "_txtCost"
        Me._txtCost.Size = New System.Drawing.Size(90, 26)
        Me._txtCost.TabIndex = 0
        Me._txtCost.Tag = ""
        Me._txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblCost
        '
        Me._lblCost.AutoSize = True
        Me._lblCost.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCost.Location = New System.Drawing.Point(6, 22)
        Me._lblCost.Name = "_lblCost"
        Me._lblCost.Size = New System.Drawing.Size(79, 18)
        Me._lblCost.TabIndex = 171
        Me._lblCost.Text = ""
        '
        '_exportDialog
        '
        Me._exportDialog.FileName = "*.xls"
        '
        '_chkIncludeClosed
        '
        Me._chkIncludeClosed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._chkIncludeClosed.AutoSize = True
        Me._chkIncludeClosed.Checked = True
        Me._chkIncludeClosed.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkIncludeClosed.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkIncludeClosed.Location = New System.Drawing.Point(762, 576)
        Me._chkIncludeClosed.Name = "_chkIncludeClosed"
        Me._chkIncludeClosed.Size = New System.Drawing.Size(79, 22)
        Me._chkIncludeClosed.TabIndex = 10
        Me._chkIncludeClosed.Text = "Aktiv ?"
        Me._chkIncludeClosed.UseVisualStyleBackColor = True
        '
        'RecordEditForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1144, 611)
        Me.Controls.Add(Me._chkIncludeClosed)
        Me.Controls.Add(Me._lblSubcategoryBHint)
        Me.Controls.Add(Me._cboSubcategoryB)
        Me.Controls.Add(Me._lblSubcategoryAHint)
        Me.Controls.Add(Me._cboSubcategoryA)
        Me.Controls.Add(Me._grpDetailsRight)
        Me.Controls.Add(Me._grpDetailsLeft)
        Me.Controls.Add(Me._btnReport)
        Me.Controls.Add(Me._btnRefresh)
        Me.Controls.Add(Me._btnClose)
        Me.Controls.Add(Me._btnCancel)
        Me.Controls.Add(Me._btnDelete)
        Me.Controls.Add(Me._btnSave)
        Me.Controls.Add(Me._btnEdit)
        Me.Controls.Add(Me._btnAdd)
        Me.Controls.Add(Me._lblRecordId)
        Me.Controls.Add(Me._gridRecords)
        Me.Controls.Add(Me._grpFilters)
        Me.Controls.Add(Me._lblSubcategoryA)
        Me.Controls.Add(Me._txtNote)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RecordEditForm3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input OJ (Variable)"
        Me._grpFilters.ResumeLayout(False)
        Me._grpFilters.PerformLayout()
        CType(Me._gridRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me._menuRowActions.ResumeLayout(False)
        CType(Me._gridViewRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me._grpDetailsLeft.ResumeLayout(False)
        Me._grpDetailsLeft.PerformLayout()
        Me._grpDetailsRight.ResumeLayout(False)
        Me._grpDetailsRight.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _lblCaption As System.Windows.Forms.Label
    Friend WithEvents _lblDateFrom As System.Windows.Forms.Label
    Friend WithEvents _lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents _txtAmountFrom As System.Windows.Forms.TextBox
    Friend WithEvents _lblAmountTo As System.Windows.Forms.Label
    Friend WithEvents _txtAmountTo As System.Windows.Forms.TextBox
    Friend WithEvents _lblCategory As System.Windows.Forms.Label
    Friend WithEvents _cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents _lblRecordId As System.Windows.Forms.Label
    Friend WithEvents _txtNote As System.Windows.Forms.TextBox
    Friend WithEvents _cboSubcategoryA As System.Windows.Forms.ComboBox
    Friend WithEvents _lblSubcategoryA As System.Windows.Forms.Label
    Friend WithEvents _lblSubcategoryAHint As System.Windows.Forms.Label
    Friend WithEvents _cboSubcategoryB As System.Windows.Forms.ComboBox
    Friend WithEvents _lblSubcategoryBHint As System.Windows.Forms.Label
    Friend WithEvents _lblStartDate As System.Windows.Forms.Label
    Friend WithEvents _dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents _lblRegion As System.Windows.Forms.Label
    Friend WithEvents _dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents _chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents _grpFilters As System.Windows.Forms.GroupBox
    Friend WithEvents _txtCode As System.Windows.Forms.TextBox
    Friend WithEvents _cboType As System.Windows.Forms.ComboBox
    Friend WithEvents _txtAlias As System.Windows.Forms.TextBox
    Friend WithEvents _lblAlias As System.Windows.Forms.Label
    Friend WithEvents _txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents _lblRemark As System.Windows.Forms.Label
    Friend WithEvents _txtRatioA As System.Windows.Forms.TextBox
    Friend WithEvents _lblRatioA As System.Windows.Forms.Label
    Friend WithEvents _txtRatioB As System.Windows.Forms.TextBox
    Friend WithEvents _lblRatioB As System.Windows.Forms.Label
    Friend WithEvents _txtRatioC As System.Windows.Forms.TextBox
    Friend WithEvents _lblRatioC As System.Windows.Forms.Label
    Friend WithEvents _gridRecords As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridViewRecords As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _btnReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _grpDetailsLeft As System.Windows.Forms.GroupBox
    Friend WithEvents _txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents _lblQuantity As System.Windows.Forms.Label
    Friend WithEvents _txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents _lblWeight As System.Windows.Forms.Label
    Friend WithEvents _txtVolume As System.Windows.Forms.TextBox
    Friend WithEvents _lblVolume As System.Windows.Forms.Label
    Friend WithEvents _txtLength As System.Windows.Forms.TextBox
    Friend WithEvents _lblLength As System.Windows.Forms.Label
    Friend WithEvents _txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents _lblWidth As System.Windows.Forms.Label
    Friend WithEvents _grpDetailsRight As System.Windows.Forms.GroupBox
    Friend WithEvents _txtHeightRatio As System.Windows.Forms.TextBox
    Friend WithEvents _lblHeightRatio As System.Windows.Forms.Label
    Friend WithEvents _txtDepth As System.Windows.Forms.TextBox
    Friend WithEvents _lblDepth As System.Windows.Forms.Label
    Friend WithEvents _txtMargin As System.Windows.Forms.TextBox
    Friend WithEvents _lblMargin As System.Windows.Forms.Label
    Friend WithEvents _txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents _lblPrice As System.Windows.Forms.Label
    Friend WithEvents _txtCost As System.Windows.Forms.TextBox
    Friend WithEvents _lblCost As System.Windows.Forms.Label
    Friend WithEvents _lblPieces As System.Windows.Forms.Label
    Friend WithEvents _menuRowActions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _menuItemCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _txtLot As System.Windows.Forms.TextBox
    Friend WithEvents _lblLot As System.Windows.Forms.Label
    Friend WithEvents _txtBatch As System.Windows.Forms.TextBox
    Friend WithEvents _lblBatch As System.Windows.Forms.Label
    Friend WithEvents _txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents _lblSerial As System.Windows.Forms.Label
    Friend WithEvents _dtpExpiry As System.Windows.Forms.DateTimePicker
    Friend WithEvents _lblExpiry As System.Windows.Forms.Label
    Friend WithEvents _dtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents _lblOwner As System.Windows.Forms.Label
    Friend WithEvents _txtOwnerCode As System.Windows.Forms.TextBox
    Friend WithEvents _lblOwnerCode As System.Windows.Forms.Label
    Friend WithEvents _txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents _lblOwnerName As System.Windows.Forms.Label
    Friend WithEvents _txtContact As System.Windows.Forms.TextBox
    Friend WithEvents _lblContact As System.Windows.Forms.Label
    Friend WithEvents _dtpCreated As System.Windows.Forms.DateTimePicker
    Friend WithEvents _lblCreated As System.Windows.Forms.Label
    Friend WithEvents _dtpModified As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpClosed As System.Windows.Forms.DateTimePicker
    Friend WithEvents _lblClosed As System.Windows.Forms.Label
    Friend WithEvents _dtpOpened As System.Windows.Forms.DateTimePicker
    Friend WithEvents _lblOpened As System.Windows.Forms.Label
    Friend WithEvents _lblNotes As System.Windows.Forms.Label
    Friend WithEvents _dtpReceived As System.Windows.Forms.DateTimePicker
    Friend WithEvents _txtReference As System.Windows.Forms.TextBox
    Friend WithEvents _lblReference As System.Windows.Forms.Label
    Friend WithEvents _txtExternalId As System.Windows.Forms.TextBox
    Friend WithEvents _menuItemExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _exportDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _menuItemDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _chkIncludeClosed As System.Windows.Forms.CheckBox
End Class

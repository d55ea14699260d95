Partial Class EntryForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me._editGroup = New System.Windows.Forms.GroupBox()
        Me._colonLabel = New System.Windows.Forms.Label()
        Me._shippedByLabel = New System.Windows.Forms.Label()
        Me._firmRequiredLabel = New System.Windows.Forms.Label()
        Me._requestRequiredLabel = New System.Windows.Forms.Label()
        Me._detailSecondLabel = New System.Windows.Forms.Label()
        Me._commentBox = New System.Windows.Forms.TextBox()
        Me._detailLabel = New System.Windows.Forms.Label()
        Me._detailFirstLabel = New System.Windows.Forms.Label()
        Me._summaryButton = New System.Windows.Forms.Button()
        Me._summaryThirdLabel = New System.Windows.Forms.Label()
        Me._summarySecondLabel = New System.Windows.Forms.Label()
        Me._motiveBox = New System.Windows.Forms.TextBox()
        Me.CboCustomer = New System.Windows.Forms.ComboBox()
        Me._summaryFirstLabel = New System.Windows.Forms.Label()
        Me.GridHistory = New System.Windows.Forms.DataGridView()
        Me._selectColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._checkColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me._textColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._textColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._detailContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._detailDeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._detailExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._summaryLabel = New System.Windows.Forms.Label()
        Me._refreshNoteLabel = New System.Windows.Forms.Label()
        Me._toDateLabel = New System.Windows.Forms.Label()
        Me.TxtRate = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me.CategoryBox = New System.Windows.Forms.ComboBox()
        Me._refreshHintLabel = New System.Windows.Forms.Label()
        Me._captionLabel = New System.Windows.Forms.Label()
        Me._subtotalBox = New System.Windows.Forms.TextBox()
        Me._detailPanel = New System.Windows.Forms.Panel()
        Me.CboAccount = New System.Windows.Forms.ComboBox()
        Me._refreshLabel = New System.Windows.Forms.Label()
        Me.DtpPaymentDate = New System.Windows.Forms.DateTimePicker()
        Me._refreshButton = New System.Windows.Forms.Button()
        Me._footerInfoLabel = New System.Windows.Forms.Label()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me._sideLabel = New System.Windows.Forms.Label()
        Me._sideInfoLabel = New System.Windows.Forms.Label()
        Me.AmountBox = New System.Windows.Forms.TextBox()
        Me._footerLabel = New System.Windows.Forms.Label()
        Me._balanceBox = New System.Windows.Forms.TextBox()
        Me._regionLabel = New System.Windows.Forms.Label()
        Me._paidBox = New System.Windows.Forms.TextBox()
        Me._categoryLabel = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me._notesLabel = New System.Windows.Forms.Label()
        Me._totalBox = New System.Windows.Forms.TextBox()
        Me._ownerLabel = New System.Windows.Forms.Label()
        Me.TxtTax = New System.Windows.Forms.TextBox()
        Me.TxtDiscount = New System.Windows.Forms.TextBox()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me._baseAmountBox = New System.Windows.Forms.TextBox()
        Me.TxtGrossAmount = New System.Windows.Forms.TextBox()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._secondValueLabel = New System.Windows.Forms.Label()
        Me._operatorLabel = New System.Windows.Forms.Label()
        Me.LblAmount = New System.Windows.Forms.Label()
        Me._descriptionBox = New System.Windows.Forms.TextBox()
        Me._fromDateLabel = New System.Windows.Forms.Label()
        Me._typeCombo = New System.Windows.Forms.ComboBox()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me._fieldLabel = New System.Windows.Forms.Label()
        Me._startDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._endDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.LblRoundAmount = New System.Windows.Forms.Label()
        Me.GridItems = New System.Windows.Forms.DataGridView()
        Me._startLabel = New System.Windows.Forms.Label()
        Me.LblSummary = New System.Windows.Forms.Label()
        Me.TxtQuantity = New System.Windows.Forms.TextBox()
        Me._totalLabel = New System.Windows.Forms.Label()
        Me._periodLabel = New System.Windows.Forms.Label()
        Me.DtpDueDate = New System.Windows.Forms.DateTimePicker()
        Me.DtpIssueDate = New System.Windows.Forms.DateTimePicker()
        Me._searchButton = New System.Windows.Forms.Button()
        Me._addButton = New System.Windows.Forms.Button()
        Me._editButton = New System.Windows.Forms.Button()
        Me._deleteButton = New System.Windows.Forms.Button()
        Me._cancelButton = New System.Windows.Forms.Button()
        Me._nextPageButton = New System.Windows.Forms.Button()
        Me._findButton = New System.Windows.Forms.Button()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._gridCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._summaryCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._summaryPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._invoiceRemarkLabel = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me._editGroup.SuspendLayout()
        CType(Me.GridHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._detailContextMenu.SuspendLayout()
        Me._detailPanel.SuspendLayout()
        CType(Me.GridItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        '_editGroup
        '
        Me._editGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._editGroup.Controls.Add(Me._colonLabel)
        Me._editGroup.Controls.Add(Me._shippedByLabel)
        Me._editGroup.Controls.Add(Me._firmRequiredLabel)
        Me._editGroup.Controls.Add(Me._requestRequiredLabel)
        Me._editGroup.Controls.Add(Me._detailSecondLabel)
        Me._editGroup.Controls.Add(Me._commentBox)
        Me._editGroup.Controls.Add(Me._detailLabel)
        Me._editGroup.Controls.Add(Me._detailFirstLabel)
        Me._editGroup.Controls.Add(Me._summaryButton)
        Me._editGroup.Controls.Add(Me._summaryThirdLabel)
        Me._editGroup.Controls.Add(Me._summarySecondLabel)
        Me._editGroup.Controls.Add(Me._motiveBox)
        Me._editGroup.Controls.Add(Me.CboCustomer)
        Me._editGroup.Controls.Add(Me._summaryFirstLabel)
        Me._editGroup.Controls.Add(Me.GridHistory)
        Me._editGroup.Controls.Add(Me._summaryLabel)
        Me._editGroup.Controls.Add(Me._refreshNoteLabel)
        Me._editGroup.Controls.Add(Me._toDateLabel)
        Me._editGroup.Controls.Add(Me.TxtRate)
        Me._editGroup.Controls.Add(Me._nameLabel)
        Me._editGroup.Controls.Add(Me.CategoryBox)
        Me._editGroup.Controls.Add(Me._refreshHintLabel)
        Me._editGroup.Controls.Add(Me._captionLabel)
        Me._editGroup.Controls.Add(Me._subtotalBox)
        Me._editGroup.Controls.Add(Me._detailPanel)
        Me._editGroup.Controls.Add(Me._balanceBox)
        Me._editGroup.Controls.Add(Me._regionLabel)
        Me._editGroup.Controls.Add(Me._paidBox)
        Me._editGroup.Controls.Add(Me._categoryLabel)
        Me._editGroup.Controls.Add(Me.TxtTotal)
        Me._editGroup.Controls.Add(Me._notesLabel)
        Me._editGroup.Controls.Add(Me._totalBox)
        Me._editGroup.Controls.Add(Me._ownerLabel)
        Me._editGroup.Controls.Add(Me.TxtTax)
        Me._editGroup.Controls.Add(Me.TxtDiscount)
        Me._editGroup.Controls.Add(Me.LblStatus)
        Me._editGroup.Controls.Add(Me._baseAmountBox)
        Me._editGroup.Controls.Add(Me.TxtGrossAmount)
        Me._editGroup.Controls.Add(Me._statusLabel)
        Me._editGroup.Controls.Add(Me._secondValueLabel)
        Me._editGroup.Controls.Add(Me._operatorLabel)
        Me._editGroup.Controls.Add(Me.LblAmount)
        Me._editGroup.Controls.Add(Me._descriptionBox)
        Me._editGroup.Controls.Add(Me._fromDateLabel)
        Me._editGroup.Controls.Add(Me._typeCombo)
        Me._editGroup.Controls.Add(Me.NameBox)
        Me._editGroup.Controls.Add(Me._fieldLabel)
        Me._editGroup.Controls.Add(Me._startDatePicker)
        Me._editGroup.Controls.Add(Me._endDatePicker)
        Me._editGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editGroup.Location = New System.Drawing.Point(7, 4)
        Me._editGroup.Name = "_editGroup"
        Me._editGroup.Size = New System.Drawing.Size(1055, 448)
        Me._editGroup.TabIndex = 1
        Me._editGroup.TabStop = False
        Me._editGroup.Text = "Shipment Information"
        '
        '_colonLabel
        '
        Me._colonLabel.AutoSize = True
        Me._colonLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._colonLabel.ForeColor = System.Drawing.Color.Black
        Me._colonLabel.Location = New System.Drawing.Point(224, 299)
        Me._colonLabel.Name = "_colonLabel"
        Me._colonLabel.Size = New System.Drawing.Size(15, 13)
        Me._colonLabel.TabIndex = 732
        Me._colonLabel.Text = ":"
        '
        '_shippedByLabel
        '
        Me._shippedByLabel.AutoSize = True
        Me._shippedByLabel.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._shippedByLabel.ForeColor = System.Drawing.Color.Black
        Me._shippedByLabel.Location = New System.Drawing.Point(158, 299)
        Me._shippedByLabel.Name = "_shippedByLabel"
        Me._shippedByLabel.Size = New System.Drawing.Size(62, 13)
        Me._shippedByLabel.TabIndex = 731
        Me._shippedByLabel.Text = "Shipped By"
        '
        '_firmRequiredLabel
        '
        Me._firmRequiredLabel.AutoSize = True
        Me._firmRequiredLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._firmRequiredLabel.ForeColor = System.Drawing.Color.Black
        Me._firmRequiredLabel.Location = New System.Drawing.Point(115, 317)
        Me._firmRequiredLabel.Name = "_firmRequiredLabel"
        Me._firmRequiredLabel.Size = New System.Drawing.Size(15, 13)
        Me._firmRequiredLabel.TabIndex = 728
        Me._firmRequiredLabel.Text = "*"
        '
        '_requestRequiredLabel
        '
        Me._requestRequiredLabel.AutoSize = True
        Me._requestRequiredLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._requestRequiredLabel.ForeColor = System.Drawing.Color.Black
        Me._requestRequiredLabel.Location = New System.Drawing.Point(97, 299)
        Me._requestRequiredLabel.Name = "_requestRequiredLabel"
        Me._requestRequiredLabel.Size = New System.Drawing.Size(15, 13)
        Me._requestRequiredLabel.TabIndex = 727
        Me._requestRequiredLabel.Text = "*"
        '
        '_detailSecondLabel
        '
        Me._detailSecondLabel.AutoSize = True
        Me._detailSecondLabel.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me._detailSecondLabel.Location = New System.Drawing.Point(6, 378)
        Me._detailSecondLabel.Name = "_detailSecondLabel"
        Me._detailSecondLabel.Size = New System.Drawing.Size(58, 14)
        Me._detailSecondLabel.TabIndex = 726
        Me._detailSecondLabel.Text = "Remarks"
        '
        '_commentBox
        '
        Me._commentBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._commentBox.Location = New System.Drawing.Point(67, 375)
        Me._commentBox.MaxLength = 200
        Me._commentBox.Name = "_commentBox"
        Me._commentBox.Size = New System.Drawing.Size(655, 21)
        Me._commentBox.TabIndex = 725
        Me._commentBox.Tag = ""
        '
        '_detailLabel
        '
        Me._detailLabel.AutoSize = True
        Me._detailLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailLabel.ForeColor = System.Drawing.Color.Black
        Me._detailLabel.Location = New System.Drawing.Point(5, 317)
        Me._detailLabel.Name = "_detailLabel"
        Me._detailLabel.Size = New System.Drawing.Size(111, 13)
        Me._detailLabel.TabIndex = 724
        Me._detailLabel.Text = "Firm Responsible"
        '
        '_detailFirstLabel
        '
        Me._detailFirstLabel.AutoSize = True
        Me._detailFirstLabel.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailFirstLabel.ForeColor = System.Drawing.Color.Black
        Me._detailFirstLabel.Location = New System.Drawing.Point(6, 299)
        Me._detailFirstLabel.Name = "_detailFirstLabel"
        Me._detailFirstLabel.Size = New System.Drawing.Size(89, 13)
        Me._detailFirstLabel.TabIndex = 723
        Me._detailFirstLabel.Text = "Requested Firm"
        '
        '_summaryButton
        '
        Me._summaryButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._summaryButton.Image = ImageResources.replace__2_
        Me._summaryButton.Location = New System.Drawing.Point(845, 59)
        Me._summaryButton.Name = "_summaryButton"
        Me._summaryButton.Size = New System.Drawing.Size(184, 31)
        Me._summaryButton.TabIndex = 9
        Me._summaryButton.Text = "Truck Type Replacement"
        Me._summaryButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._summaryButton.UseVisualStyleBackColor = True
        '
        '_summaryThirdLabel
        '
        Me._summaryThirdLabel.AutoSize = True
        Me._summaryThirdLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._summaryThirdLabel.ForeColor = System.Drawing.Color.Black
        Me._summaryThirdLabel.Location = New System.Drawing.Point(681, 73)
        Me._summaryThirdLabel.Name = "_summaryThirdLabel"
        Me._summaryThirdLabel.Size = New System.Drawing.Size(61, 13)
        Me._summaryThirdLabel.TabIndex = 722
        Me._summaryThirdLabel.Text = "Close Date"
        '
        '_summarySecondLabel
        '
        Me._summarySecondLabel.AutoSize = True
        Me._summarySecondLabel.Font = New System.Drawing.Font("Sitka Text", 9.0!)
        Me._summarySecondLabel.Location = New System.Drawing.Point(188, 47)
        Me._summarySecondLabel.Name = "_summarySecondLabel"
        Me._summarySecondLabel.Size = New System.Drawing.Size(51, 14)
        Me._summarySecondLabel.TabIndex = 721
        Me._summarySecondLabel.Text = "Motive"
        '
        '_motiveBox
        '
        Me._motiveBox.BackColor = System.Drawing.Color.LemonChiffon
        Me._motiveBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._motiveBox.Location = New System.Drawing.Point(254, 44)
        Me._motiveBox.MaxLength = 500
        Me._motiveBox.Multiline = True
        Me._motiveBox.Name = "_motiveBox"
        Me._motiveBox.ReadOnly = True
        Me._motiveBox.Size = New System.Drawing.Size(282, 46)
        Me._motiveBox.TabIndex = 4
        Me._motiveBox.TabStop = False
        Me._motiveBox.Tag = ""
        '
        'CboCustomer
        '
        Me.CboCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCustomer.FormattingEnabled = True
        Me.CboCustomer.Items.AddRange(New Object() {"Customer", "Carrier"})
        Me.CboCustomer.Location = New System.Drawing.Point(909, 34)
        Me.CboCustomer.Name = "CboCustomer"
        Me.CboCustomer.Size = New System.Drawing.Size(120, 21)
        Me.CboCustomer.TabIndex = 8
        '
        '_summaryFirstLabel
        '
        Me._summaryFirstLabel.AutoSize = True
        Me._summaryFirstLabel.Font = New System.Drawing.Font("Garamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._summaryFirstLabel.Location = New System.Drawing.Point(845, 37)
        Me._summaryFirstLabel.Name = "_summaryFirstLabel"
        Me._summaryFirstLabel.Size = New System.Drawing.Size(63, 14)
        Me._summaryFirstLabel.TabIndex = 719
        Me._summaryFirstLabel.Text = "On Behalf"
        '
        'GridHistory
        '
        Me.GridHistory.AllowUserToAddRows = False
        Me.GridHistory.AllowUserToDeleteRows = False
        Me.GridHistory.AllowUserToResizeRows = False
        DataGridViewCellStyle62.BackColor = System.Drawing.Color.Cornsilk
        Me.GridHistory.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle62
        Me.GridHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle63
        Me.GridHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._selectColumn, Me._checkColumn, Me._textColumn1, Me._textColumn2, Me._textColumn3, Me._textColumn4, Me._textColumn5, Me._textColumn6, Me._textColumn7, Me._textColumn8, Me._textColumn9, Me._textColumn10, Me._textColumn11, Me._textColumn12, Me._textColumn13, Me._textColumn14, Me._textColumn15, Me._textColumn16, Me._textColumn17, Me._textColumn18})
        Me.GridHistory.ContextMenuStrip = Me._detailContextMenu
        Me.GridHistory.Location = New System.Drawing.Point(8, 96)
        Me.GridHistory.Name = "GridHistory"
        Me.GridHistory.RowHeadersWidth = 21
        DataGridViewCellStyle64.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridHistory.RowsDefaultCellStyle = DataGridViewCellStyle64
        Me.GridHistory.Size = New System.Drawing.Size(1039, 199)
        Me.GridHistory.TabIndex = 10
        Me.GridHistory.TabStop = False
        '
        '_selectColumn
        '
        Me._selectColumn.HeaderText = "SHP_ID"
        Me._selectColumn.Name = "SHP_ID"
        Me._selectColumn.ReadOnly = True
        Me._selectColumn.Visible = False
        '
        '_checkColumn
        '
        Me._checkColumn.HeaderText = "No"
        Me._checkColumn.Name = "_checkColumn"
        Me._checkColumn.Width = 40
        '
        '_textColumn1
        '
        Me._textColumn1.HeaderText = "Ord Nr"
        Me._textColumn1.MaxInputLength = 5
        Me._textColumn1.Name = "_textColumn1"
        Me._textColumn1.ReadOnly = True
        Me._textColumn1.Visible = False
        '
        '_textColumn2
        '
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._textColumn2.DefaultCellStyle = DataGridViewCellStyle65
        Me._textColumn2.HeaderText = "Cust Order"
        Me._textColumn2.MaxInputLength = 20
        Me._textColumn2.Name = "_textColumn2"
        Me._textColumn2.ReadOnly = True
        Me._textColumn2.Width = 80
        '
        '_textColumn3
        '
        Me._textColumn3.HeaderText = "Cust Nr"
        Me._textColumn3.MaxInputLength = 5
        Me._textColumn3.Name = "Cust Nr"
        Me._textColumn3.ReadOnly = True
        Me._textColumn3.Visible = False
        '
        '_textColumn4
        '
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._textColumn4.DefaultCellStyle = DataGridViewCellStyle66
        Me._textColumn4.HeaderText = "Order"
        Me._textColumn4.MaxInputLength = 20
        Me._textColumn4.Name = "_textColumn4"
        Me._textColumn4.ReadOnly = True
        '
        '_textColumn5
        '
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._textColumn5.DefaultCellStyle = DataGridViewCellStyle67
        Me._textColumn5.HeaderText = "Load No"
        Me._textColumn5.MaxInputLength = 20
        Me._textColumn5.Name = "_textColumn5"
        Me._textColumn5.ReadOnly = True
        Me._textColumn5.Visible = False
        '
        '_textColumn6
        '
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._textColumn6.DefaultCellStyle = DataGridViewCellStyle68
        Me._textColumn6.HeaderText = "Doc. No"
        Me._textColumn6.MaxInputLength = 10
        Me._textColumn6.Name = "_textColumn6"
        Me._textColumn6.ReadOnly = True
        '
        '_textColumn7
        '
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._textColumn7.DefaultCellStyle = DataGridViewCellStyle69
        Me._textColumn7.HeaderText = "Order Nr"
        Me._textColumn7.MaxInputLength = 20
        Me._textColumn7.Name = "_textColumn7"
        Me._textColumn7.ReadOnly = True
        '
        '_textColumn8
        '
        Me._textColumn8.HeaderText = "Firm"
        Me._textColumn8.MaxInputLength = 5
        Me._textColumn8.Name = "_textColumn8"
        Me._textColumn8.ReadOnly = True
        Me._textColumn8.Visible = False
        '
        '_textColumn9
        '
        Me._textColumn9.HeaderText = "Firm Name"
        Me._textColumn9.MaxInputLength = 50
        Me._textColumn9.Name = "_textColumn9"
        Me._textColumn9.ReadOnly = True
        '
        '_textColumn10
        '
        Me._textColumn10.HeaderText = "Po No"
        Me._textColumn10.MaxInputLength = 50
        Me._textColumn10.Name = "Po No"
        Me._textColumn10.ReadOnly = True
        Me._textColumn10.Visible = False
        '
        '_textColumn11
        '
        Me._textColumn11.HeaderText = "Origin"
        Me._textColumn11.MaxInputLength = 50
        Me._textColumn11.Name = "_textColumn11"
        Me._textColumn11.ReadOnly = True
        '
        '_textColumn12
        '
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._textColumn12.DefaultCellStyle = DataGridViewCellStyle70
        Me._textColumn12.HeaderText = "Dest"
        Me._textColumn12.MaxInputLength = 10
        Me._textColumn12.Name = "_textColumn12"
        Me._textColumn12.ReadOnly = True
        '
        '_textColumn13
        '
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._textColumn13.DefaultCellStyle = DataGridViewCellStyle71
        Me._textColumn13.HeaderText = "Pick Quan"
        Me._textColumn13.MaxInputLength = 10
        Me._textColumn13.Name = "_textColumn13"
        Me._textColumn13.ReadOnly = True
        '
        '_textColumn14
        '
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._textColumn14.DefaultCellStyle = DataGridViewCellStyle72
        Me._textColumn14.HeaderText = "Pick Unit"
        Me._textColumn14.MaxInputLength = 10
        Me._textColumn14.Name = "_textColumn14"
        Me._textColumn14.ReadOnly = True
        '
        '_textColumn15
        '
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._textColumn15.DefaultCellStyle = DataGridViewCellStyle73
        Me._textColumn15.HeaderText = "Pick Vol"
        Me._textColumn15.MaxInputLength = 12
        Me._textColumn15.Name = "_textColumn15"
        Me._textColumn15.ReadOnly = True
        '
        '_textColumn16
        '
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._textColumn16.DefaultCellStyle = DataGridViewCellStyle74
        Me._textColumn16.HeaderText = "Pick Wgt"
        Me._textColumn16.MaxInputLength = 10
        Me._textColumn16.Name = "_textColumn16"
        '
        '_textColumn17
        '
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._textColumn17.DefaultCellStyle = DataGridViewCellStyle75
        Me._textColumn17.HeaderText = "Pick Dolly"
        Me._textColumn17.MaxInputLength = 10
        Me._textColumn17.Name = "_textColumn17"
        '
        '_textColumn18
        '
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._textColumn18.DefaultCellStyle = DataGridViewCellStyle76
        Me._textColumn18.HeaderText = "Spec Price"
        Me._textColumn18.MaxInputLength = 12
        Me._textColumn18.Name = "_textColumn18"
        Me._textColumn18.ReadOnly = True
        '
        '_detailContextMenu
        '
        Me._detailContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._detailDeleteMenuItem, Me._detailExportMenuItem})
        Me._detailContextMenu.Name = "_detailContextMenu"
        Me._detailContextMenu.Size = New System.Drawing.Size(136, 48)
        '
        '_detailDeleteMenuItem
        '
        Me._detailDeleteMenuItem.Name = "_detailDeleteMenuItem"
        Me._detailDeleteMenuItem.Size = New System.Drawing.Size(135, 22)
        Me._detailDeleteMenuItem.Text = "Delete"
        '
        '_detailExportMenuItem
        '
        Me._detailExportMenuItem.Name = "_detailExportMenuItem"
        Me._detailExportMenuItem.Size = New System.Drawing.Size(135, 22)
        Me._detailExportMenuItem.Text = "Export Sheet"
        '
        '_summaryLabel
        '
        Me._summaryLabel.AutoSize = True
        Me._summaryLabel.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._summaryLabel.ForeColor = System.Drawing.Color.Black
        Me._summaryLabel.Location = New System.Drawing.Point(422, 23)
        Me._summaryLabel.Name = "_summaryLabel"
        Me._summaryLabel.Size = New System.Drawing.Size(32, 13)
        Me._summaryLabel.TabIndex = 249
        Me._summaryLabel.Text = "Saved"
        Me._summaryLabel.Visible = False
        '
        '_refreshNoteLabel
        '
        Me._refreshNoteLabel.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshNoteLabel.ForeColor = System.Drawing.Color.Blue
        Me._refreshNoteLabel.Location = New System.Drawing.Point(540, 22)
        Me._refreshNoteLabel.Name = "_refreshNoteLabel"
        Me._refreshNoteLabel.Size = New System.Drawing.Size(58, 14)
        Me._refreshNoteLabel.TabIndex = 242
        Me._refreshNoteLabel.Text = "Unposted"
        Me._refreshNoteLabel.Visible = False
        '
        '_toDateLabel
        '
        Me._toDateLabel.AutoSize = True
        Me._toDateLabel.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toDateLabel.ForeColor = System.Drawing.Color.Black
        Me._toDateLabel.Location = New System.Drawing.Point(542, 48)
        Me._toDateLabel.Name = "_toDateLabel"
        Me._toDateLabel.Size = New System.Drawing.Size(55, 13)
        Me._toDateLabel.TabIndex = 147
        Me._toDateLabel.Text = "SCAC No"
        '
        'TxtRate
        '
        Me.TxtRate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate.Location = New System.Drawing.Point(619, 69)
        Me.TxtRate.MaxLength = 5
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.Size = New System.Drawing.Size(52, 21)
        Me.TxtRate.TabIndex = 6
        Me.TxtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(542, 73)
        Me._nameLabel.Name = "_nameLabel"
        Me._nameLabel.Size = New System.Drawing.Size(75, 13)
        Me._nameLabel.TabIndex = 145
        Me._nameLabel.Text = "Truck Type"
        '
        'CategoryBox
        '
        Me.CategoryBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryBox.FormattingEnabled = True
        Me.CategoryBox.Location = New System.Drawing.Point(619, 44)
        Me.CategoryBox.Name = "CategoryBox"
        Me.CategoryBox.Size = New System.Drawing.Size(220, 21)
        Me.CategoryBox.TabIndex = 5
        '
        '_refreshHintLabel
        '
        Me._refreshHintLabel.AutoSize = True
        Me._refreshHintLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshHintLabel.ForeColor = System.Drawing.Color.Black
        Me._refreshHintLabel.Location = New System.Drawing.Point(728, 304)
        Me._refreshHintLabel.Name = "_refreshHintLabel"
        Me._refreshHintLabel.Size = New System.Drawing.Size(34, 13)
        Me._refreshHintLabel.TabIndex = 237
        Me._refreshHintLabel.Text = "Total"
        '
        '_captionLabel
        '
        Me._captionLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._captionLabel.ForeColor = System.Drawing.Color.Blue
        Me._captionLabel.Location = New System.Drawing.Point(594, 22)
        Me._captionLabel.Name = "_captionLabel"
        Me._captionLabel.Size = New System.Drawing.Size(58, 14)
        Me._captionLabel.TabIndex = 232
        Me._captionLabel.Text = "Shipped"
        Me._captionLabel.Visible = False
        '
        '_subtotalBox
        '
        Me._subtotalBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._subtotalBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._subtotalBox.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._subtotalBox.Location = New System.Drawing.Point(800, 301)
        Me._subtotalBox.MaxLength = 10
        Me._subtotalBox.Name = "_subtotalBox"
        Me._subtotalBox.ReadOnly = True
        Me._subtotalBox.Size = New System.Drawing.Size(75, 21)
        Me._subtotalBox.TabIndex = 11
        Me._subtotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_detailPanel
        '
        Me._detailPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._detailPanel.Controls.Add(Me.CboAccount)
        Me._detailPanel.Controls.Add(Me._refreshLabel)
        Me._detailPanel.Controls.Add(Me.DtpPaymentDate)
        Me._detailPanel.Controls.Add(Me._refreshButton)
        Me._detailPanel.Controls.Add(Me._footerInfoLabel)
        Me._detailPanel.Controls.Add(Me.CodeBox)
        Me._detailPanel.Controls.Add(Me._sideLabel)
        Me._detailPanel.Controls.Add(Me._sideInfoLabel)
        Me._detailPanel.Controls.Add(Me.AmountBox)
        Me._detailPanel.Controls.Add(Me._footerLabel)
        Me._detailPanel.Location = New System.Drawing.Point(8, 402)
        Me._detailPanel.Name = "_detailPanel"
        Me._detailPanel.Size = New System.Drawing.Size(1040, 38)
        Me._detailPanel.TabIndex = 20
        '
        'CboAccount
        '
        Me.CboAccount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboAccount.FormattingEnabled = True
        Me.CboAccount.Items.AddRange(New Object() {"Import", "Export"})
        Me.CboAccount.Location = New System.Drawing.Point(314, 8)
        Me.CboAccount.Name = "CboAccount"
        Me.CboAccount.Size = New System.Drawing.Size(210, 21)
        Me.CboAccount.TabIndex = 1
        '
        '_refreshLabel
        '
        Me._refreshLabel.AutoSize = True
        Me._refreshLabel.Font = New System.Drawing.Font("Garamond", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshLabel.ForeColor = System.Drawing.Color.Black
        Me._refreshLabel.Location = New System.Drawing.Point(120, 12)
        Me._refreshLabel.Name = "_refreshLabel"
        Me._refreshLabel.Size = New System.Drawing.Size(30, 13)
        Me._refreshLabel.TabIndex = 199
        Me._refreshLabel.Text = "Type"
        '
        'DtpPaymentDate
        '
        Me.DtpPaymentDate.CustomFormat = "dd-MMM-yyyy"
        Me.DtpPaymentDate.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpPaymentDate.Location = New System.Drawing.Point(152, 8)
        Me.DtpPaymentDate.Name = "DtpPaymentDate"
        Me.DtpPaymentDate.Size = New System.Drawing.Size(92, 21)
        Me.DtpPaymentDate.TabIndex = 0
        '
        '_refreshButton
        '
        Me._refreshButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._refreshButton.Location = New System.Drawing.Point(978, 7)
        Me._refreshButton.Name = "_refreshButton"
        Me._refreshButton.Size = New System.Drawing.Size(56, 23)
        Me._refreshButton.TabIndex = 5
        Me._refreshButton.Text = "Exit"
        Me._refreshButton.UseVisualStyleBackColor = False
        Me._refreshButton.Visible = False
        '
        '_footerInfoLabel
        '
        Me._footerInfoLabel.AutoSize = True
        Me._footerInfoLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._footerInfoLabel.ForeColor = System.Drawing.Color.Black
        Me._footerInfoLabel.Location = New System.Drawing.Point(638, 12)
        Me._footerInfoLabel.Name = "_footerInfoLabel"
        Me._footerInfoLabel.Size = New System.Drawing.Size(52, 13)
        Me._footerInfoLabel.TabIndex = 191
        Me._footerInfoLabel.Text = "Remarks"
        '
        'CodeBox
        '
        Me.CodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(694, 8)
        Me.CodeBox.MaxLength = 250
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.Size = New System.Drawing.Size(279, 21)
        Me.CodeBox.TabIndex = 3
        '
        '_sideLabel
        '
        Me._sideLabel.AutoSize = True
        Me._sideLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._sideLabel.ForeColor = System.Drawing.Color.Black
        Me._sideLabel.Location = New System.Drawing.Point(250, 12)
        Me._sideLabel.Name = "_sideLabel"
        Me._sideLabel.Size = New System.Drawing.Size(61, 13)
        Me._sideLabel.TabIndex = 187
        Me._sideLabel.Text = "Shipped By"
        '
        '_sideInfoLabel
        '
        Me._sideInfoLabel.AutoSize = True
        Me._sideInfoLabel.Font = New System.Drawing.Font("Sitka Text", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._sideInfoLabel.ForeColor = System.Drawing.Color.Black
        Me._sideInfoLabel.Location = New System.Drawing.Point(533, 12)
        Me._sideInfoLabel.Name = "_sideInfoLabel"
        Me._sideInfoLabel.Size = New System.Drawing.Size(29, 13)
        Me._sideInfoLabel.TabIndex = 189
        Me._sideInfoLabel.Text = "PCS"
        '
        'AmountBox
        '
        Me.AmountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AmountBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountBox.Location = New System.Drawing.Point(562, 8)
        Me.AmountBox.MaxLength = 7
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Size = New System.Drawing.Size(70, 21)
        Me.AmountBox.TabIndex = 2
        Me.AmountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_footerLabel
        '
        Me._footerLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._footerLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._footerLabel.Font = New System.Drawing.Font("Monotype Corsiva", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._footerLabel.ForeColor = System.Drawing.Color.Blue
        Me._footerLabel.Location = New System.Drawing.Point(-1, -1)
        Me._footerLabel.Name = "_footerLabel"
        Me._footerLabel.Size = New System.Drawing.Size(117, 38)
        Me._footerLabel.TabIndex = 187
        Me._footerLabel.Text = "Posting Result"
        Me._footerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_balanceBox
        '
        Me._balanceBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._balanceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._balanceBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._balanceBox.Location = New System.Drawing.Point(973, 376)
        Me._balanceBox.MaxLength = 10
        Me._balanceBox.Name = "_balanceBox"
        Me._balanceBox.ReadOnly = True
        Me._balanceBox.Size = New System.Drawing.Size(75, 21)
        Me._balanceBox.TabIndex = 19
        Me._balanceBox.TabStop = False
        Me._balanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_regionLabel
        '
        Me._regionLabel.AutoSize = True
        Me._regionLabel.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._regionLabel.ForeColor = System.Drawing.Color.Black
        Me._regionLabel.Location = New System.Drawing.Point(912, 380)
        Me._regionLabel.Name = "_regionLabel"
        Me._regionLabel.Size = New System.Drawing.Size(57, 13)
        Me._regionLabel.TabIndex = 163
        Me._regionLabel.Text = "Weight Diff"
        '
        '_paidBox
        '
        Me._paidBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._paidBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._paidBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._paidBox.Location = New System.Drawing.Point(973, 351)
        Me._paidBox.MaxLength = 10
        Me._paidBox.Name = "_paidBox"
        Me._paidBox.ReadOnly = True
        Me._paidBox.Size = New System.Drawing.Size(75, 21)
        Me._paidBox.TabIndex = 18
        Me._paidBox.TabStop = False
        Me._paidBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_categoryLabel
        '
        Me._categoryLabel.AutoSize = True
        Me._categoryLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryLabel.ForeColor = System.Drawing.Color.Black
        Me._categoryLabel.Location = New System.Drawing.Point(883, 355)
        Me._categoryLabel.Name = "_categoryLabel"
        Me._categoryLabel.Size = New System.Drawing.Size(86, 13)
        Me._categoryLabel.TabIndex = 161
        Me._categoryLabel.Text = "Total Summary"
        '
        'TxtTotal
        '
        Me.TxtTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTotal.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(800, 376)
        Me.TxtTotal.MaxLength = 10
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(75, 21)
        Me.TxtTotal.TabIndex = 16
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_notesLabel
        '
        Me._notesLabel.AutoSize = True
        Me._notesLabel.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._notesLabel.ForeColor = System.Drawing.Color.Black
        Me._notesLabel.Location = New System.Drawing.Point(728, 379)
        Me._notesLabel.Name = "_notesLabel"
        Me._notesLabel.Size = New System.Drawing.Size(68, 13)
        Me._notesLabel.TabIndex = 159
        Me._notesLabel.Text = "Net Revenue"
        '
        '_totalBox
        '
        Me._totalBox.BackColor = System.Drawing.Color.LightGreen
        Me._totalBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._totalBox.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalBox.Location = New System.Drawing.Point(973, 326)
        Me._totalBox.MaxLength = 10
        Me._totalBox.Name = "_totalBox"
        Me._totalBox.ReadOnly = True
        Me._totalBox.Size = New System.Drawing.Size(75, 21)
        Me._totalBox.TabIndex = 17
        Me._totalBox.TabStop = False
        Me._totalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_ownerLabel
        '
        Me._ownerLabel.AutoSize = True
        Me._ownerLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerLabel.ForeColor = System.Drawing.Color.Black
        Me._ownerLabel.Location = New System.Drawing.Point(918, 330)
        Me._ownerLabel.Name = "_ownerLabel"
        Me._ownerLabel.Size = New System.Drawing.Size(51, 13)
        Me._ownerLabel.TabIndex = 157
        Me._ownerLabel.Text = "Payment"
        '
        'TxtTax
        '
        Me.TxtTax.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTax.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTax.Location = New System.Drawing.Point(800, 351)
        Me.TxtTax.MaxLength = 10
        Me.TxtTax.Name = "TxtTax"
        Me.TxtTax.Size = New System.Drawing.Size(75, 21)
        Me.TxtTax.TabIndex = 15
        Me.TxtTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDiscount
        '
        Me.TxtDiscount.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDiscount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDiscount.Location = New System.Drawing.Point(758, 351)
        Me.TxtDiscount.MaxLength = 5
        Me.TxtDiscount.Name = "TxtDiscount"
        Me.TxtDiscount.Size = New System.Drawing.Size(38, 21)
        Me.TxtDiscount.TabIndex = 14
        Me.TxtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblStatus
        '
        Me.LblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.Black
        Me.LblStatus.Location = New System.Drawing.Point(697, 354)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(58, 13)
        Me.LblStatus.TabIndex = 154
        Me.LblStatus.Text = "Carrier Fee"
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_baseAmountBox
        '
        Me._baseAmountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._baseAmountBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._baseAmountBox.Location = New System.Drawing.Point(800, 326)
        Me._baseAmountBox.MaxLength = 10
        Me._baseAmountBox.Name = "_baseAmountBox"
        Me._baseAmountBox.Size = New System.Drawing.Size(75, 21)
        Me._baseAmountBox.TabIndex = 13
        Me._baseAmountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtGrossAmount
        '
        Me.TxtGrossAmount.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtGrossAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGrossAmount.Location = New System.Drawing.Point(758, 326)
        Me.TxtGrossAmount.MaxLength = 5
        Me.TxtGrossAmount.Name = "TxtGrossAmount"
        Me.TxtGrossAmount.Size = New System.Drawing.Size(38, 21)
        Me.TxtGrossAmount.TabIndex = 12
        Me.TxtGrossAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_statusLabel
        '
        Me._statusLabel.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Black
        Me._statusLabel.Location = New System.Drawing.Point(697, 330)
        Me._statusLabel.Name = "_statusLabel"
        Me._statusLabel.Size = New System.Drawing.Size(58, 13)
        Me._statusLabel.TabIndex = 151
        Me._statusLabel.Text = "Base Rate"
        Me._statusLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_secondValueLabel
        '
        Me._secondValueLabel.AutoSize = True
        Me._secondValueLabel.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondValueLabel.ForeColor = System.Drawing.Color.Black
        Me._secondValueLabel.Location = New System.Drawing.Point(6, 73)
        Me._secondValueLabel.Name = "_secondValueLabel"
        Me._secondValueLabel.Size = New System.Drawing.Size(60, 13)
        Me._secondValueLabel.TabIndex = 140
        Me._secondValueLabel.Text = "Ship. Date"
        '
        '_operatorLabel
        '
        Me._operatorLabel.AutoSize = True
        Me._operatorLabel.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._operatorLabel.ForeColor = System.Drawing.Color.Black
        Me._operatorLabel.Location = New System.Drawing.Point(188, 23)
        Me._operatorLabel.Name = "_operatorLabel"
        Me._operatorLabel.Size = New System.Drawing.Size(63, 13)
        Me._operatorLabel.TabIndex = 139
        Me._operatorLabel.Text = "Carrier Ref"
        '
        'LblAmount
        '
        Me.LblAmount.AutoSize = True
        Me.LblAmount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAmount.ForeColor = System.Drawing.Color.Black
        Me.LblAmount.Location = New System.Drawing.Point(283, 23)
        Me.LblAmount.Name = "LblAmount"
        Me.LblAmount.Size = New System.Drawing.Size(48, 13)
        Me.LblAmount.TabIndex = 138
        Me.LblAmount.Text = "Ref No"
        Me.LblAmount.Visible = False
        '
        '_descriptionBox
        '
        Me._descriptionBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._descriptionBox.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionBox.Location = New System.Drawing.Point(254, 19)
        Me._descriptionBox.MaxLength = 50
        Me._descriptionBox.Name = "_descriptionBox"
        Me._descriptionBox.ReadOnly = True
        Me._descriptionBox.Size = New System.Drawing.Size(282, 21)
        Me._descriptionBox.TabIndex = 3
        '
        '_fromDateLabel
        '
        Me._fromDateLabel.AutoSize = True
        Me._fromDateLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromDateLabel.ForeColor = System.Drawing.Color.Black
        Me._fromDateLabel.Location = New System.Drawing.Point(6, 23)
        Me._fromDateLabel.Name = "_fromDateLabel"
        Me._fromDateLabel.Size = New System.Drawing.Size(55, 13)
        Me._fromDateLabel.TabIndex = 135
        Me._fromDateLabel.Text = "Ship. Type"
        '
        '_typeCombo
        '
        Me._typeCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeCombo.FormattingEnabled = True
        Me._typeCombo.Items.AddRange(New Object() {"ID By Price", "Motor Carrier", "Vessel"})
        Me._typeCombo.Location = New System.Drawing.Point(80, 19)
        Me._typeCombo.Name = "_typeCombo"
        Me._typeCombo.Size = New System.Drawing.Size(100, 21)
        Me._typeCombo.TabIndex = 0
        '
        'NameBox
        '
        Me.NameBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameBox.Location = New System.Drawing.Point(80, 44)
        Me.NameBox.MaxLength = 5
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(100, 21)
        Me.NameBox.TabIndex = 1
        Me.NameBox.TabStop = False
        Me.NameBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_fieldLabel
        '
        Me._fieldLabel.AutoSize = True
        Me._fieldLabel.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fieldLabel.ForeColor = System.Drawing.Color.Black
        Me._fieldLabel.Location = New System.Drawing.Point(6, 48)
        Me._fieldLabel.Name = "_fieldLabel"
        Me._fieldLabel.Size = New System.Drawing.Size(72, 13)
        Me._fieldLabel.TabIndex = 83
        Me._fieldLabel.Text = "Cust Number"
        '
        '_startDatePicker
        '
        Me._startDatePicker.CustomFormat = "dd/MM/yyyy"
        Me._startDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._startDatePicker.Location = New System.Drawing.Point(80, 69)
        Me._startDatePicker.Name = "_startDatePicker"
        Me._startDatePicker.Size = New System.Drawing.Size(100, 21)
        Me._startDatePicker.TabIndex = 2
        '
        '_endDatePicker
        '
        Me._endDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me._endDatePicker.Enabled = False
        Me._endDatePicker.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._endDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._endDatePicker.Location = New System.Drawing.Point(745, 69)
        Me._endDatePicker.Name = "_endDatePicker"
        Me._endDatePicker.Size = New System.Drawing.Size(94, 21)
        Me._endDatePicker.TabIndex = 7
        '
        'LblRoundAmount
        '
        Me.LblRoundAmount.AutoSize = True
        Me.LblRoundAmount.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRoundAmount.ForeColor = System.Drawing.Color.Black
        Me.LblRoundAmount.Location = New System.Drawing.Point(423, 479)
        Me.LblRoundAmount.Name = "LblRoundAmount"
        Me.LblRoundAmount.Size = New System.Drawing.Size(50, 13)
        Me.LblRoundAmount.TabIndex = 75
        Me.LblRoundAmount.Text = "Invoiced"
        Me.LblRoundAmount.Visible = False
        '
        'GridItems
        '
        Me.GridItems.AllowUserToAddRows = False
        Me.GridItems.AllowUserToDeleteRows = False
        Me.GridItems.AllowUserToResizeRows = False
        DataGridViewCellStyle77.BackColor = System.Drawing.Color.Cornsilk
        Me.GridItems.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle77
        Me.GridItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle78
        Me.GridItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridItems.Location = New System.Drawing.Point(7, 458)
        Me.GridItems.MultiSelect = False
        Me.GridItems.Name = "GridItems"
        Me.GridItems.ReadOnly = True
        Me.GridItems.RowHeadersWidth = 21
        Me.GridItems.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle79.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle79.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridItems.RowsDefaultCellStyle = DataGridViewCellStyle79
        Me.GridItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridItems.Size = New System.Drawing.Size(1055, 109)
        Me.GridItems.TabIndex = 12
        '
        '_startLabel
        '
        Me._startLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._startLabel.AutoSize = True
        Me._startLabel.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startLabel.ForeColor = System.Drawing.Color.Black
        Me._startLabel.Location = New System.Drawing.Point(715, 573)
        Me._startLabel.Name = "_startLabel"
        Me._startLabel.Size = New System.Drawing.Size(83, 13)
        Me._startLabel.TabIndex = 129
        Me._startLabel.Text = "Net Profit/Loss"
        '
        'LblSummary
        '
        Me.LblSummary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblSummary.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSummary.ForeColor = System.Drawing.Color.Maroon
        Me.LblSummary.Location = New System.Drawing.Point(864, 592)
        Me.LblSummary.Name = "LblSummary"
        Me.LblSummary.Size = New System.Drawing.Size(82, 13)
        Me.LblSummary.TabIndex = 87
        Me.LblSummary.Text = "ZERO Revenue"
        '
        'TxtQuantity
        '
        Me.TxtQuantity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtQuantity.Font = New System.Drawing.Font("Sylfaen", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtQuantity.Location = New System.Drawing.Point(718, 589)
        Me.TxtQuantity.MaxLength = 100
        Me.TxtQuantity.Name = "TxtQuantity"
        Me.TxtQuantity.Size = New System.Drawing.Size(140, 21)
        Me.TxtQuantity.TabIndex = 10
        '
        '_totalLabel
        '
        Me._totalLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._totalLabel.AutoSize = True
        Me._totalLabel.Font = New System.Drawing.Font("Sitka Text", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalLabel.ForeColor = System.Drawing.Color.Black
        Me._totalLabel.Location = New System.Drawing.Point(514, 573)
        Me._totalLabel.Name = "_totalLabel"
        Me._totalLabel.Size = New System.Drawing.Size(42, 13)
        Me._totalLabel.TabIndex = 100
        Me._totalLabel.Text = "Inv. Date"
        '
        '_periodLabel
        '
        Me._periodLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._periodLabel.AutoSize = True
        Me._periodLabel.Font = New System.Drawing.Font("Sitka Text", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodLabel.ForeColor = System.Drawing.Color.Black
        Me._periodLabel.Location = New System.Drawing.Point(417, 573)
        Me._periodLabel.Name = "_periodLabel"
        Me._periodLabel.Size = New System.Drawing.Size(56, 13)
        Me._periodLabel.TabIndex = 99
        Me._periodLabel.Text = "Inv. Status"
        '
        'DtpDueDate
        '
        Me.DtpDueDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpDueDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpDueDate.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDueDate.Location = New System.Drawing.Point(517, 589)
        Me.DtpDueDate.Name = "DtpDueDate"
        Me.DtpDueDate.Size = New System.Drawing.Size(93, 21)
        Me.DtpDueDate.TabIndex = 8
        '
        'DtpIssueDate
        '
        Me.DtpIssueDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpIssueDate.CustomFormat = "dd-MMM-yy"
        Me.DtpIssueDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpIssueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpIssueDate.Location = New System.Drawing.Point(420, 589)
        Me.DtpIssueDate.Name = "DtpIssueDate"
        Me.DtpIssueDate.Size = New System.Drawing.Size(93, 21)
        Me.DtpIssueDate.TabIndex = 7
        '
        '_searchButton
        '
        Me._searchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._searchButton.BackColor = System.Drawing.SystemColors.Control
        Me._searchButton.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchButton.Image = ImageResources.b_ok
        Me._searchButton.Location = New System.Drawing.Point(983, 583)
        Me._searchButton.Name = "_searchButton"
        Me._searchButton.Size = New System.Drawing.Size(79, 29)
        Me._searchButton.TabIndex = 11
        Me._searchButton.Text = "&Save"
        Me._searchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._searchButton.UseVisualStyleBackColor = False
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.BackColor = System.Drawing.SystemColors.Control
        Me._addButton.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Image = ImageResources.b_rebuild
        Me._addButton.Location = New System.Drawing.Point(268, 583)
        Me._addButton.Name = "_addButton"
        Me._addButton.Size = New System.Drawing.Size(74, 29)
        Me._addButton.TabIndex = 5
        Me._addButton.Text = "Re&fresh"
        Me._addButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._addButton.UseVisualStyleBackColor = False
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.BackColor = System.Drawing.SystemColors.Control
        Me._editButton.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Image = ImageResources.b_print
        Me._editButton.Location = New System.Drawing.Point(67, 583)
        Me._editButton.Name = "_editButton"
        Me._editButton.Size = New System.Drawing.Size(57, 29)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "Print"
        Me._editButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._editButton.UseVisualStyleBackColor = False
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.BackColor = System.Drawing.SystemColors.Control
        Me._deleteButton.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Image = ImageResources.MM_Reset
        Me._deleteButton.Location = New System.Drawing.Point(193, 583)
        Me._deleteButton.Name = "_deleteButton"
        Me._deleteButton.Size = New System.Drawing.Size(72, 29)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "New"
        Me._deleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._deleteButton.UseVisualStyleBackColor = False
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.BackColor = System.Drawing.SystemColors.Control
        Me._cancelButton.Font = New System.Drawing.Font("Garamond", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Image = ImageResources.b_delete
        Me._cancelButton.Location = New System.Drawing.Point(126, 583)
        Me._cancelButton.Name = "_cancelButton"
        Me._cancelButton.Size = New System.Drawing.Size(64, 29)
        Me._cancelButton.TabIndex = 3
        Me._cancelButton.Text = "Delete"
        Me._cancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cancelButton.UseVisualStyleBackColor = False
        '
        '_nextPageButton
        '
        Me._nextPageButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._nextPageButton.BackColor = System.Drawing.SystemColors.Control
        Me._nextPageButton.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nextPageButton.Image = ImageResources.b_mp3file
        Me._nextPageButton.Location = New System.Drawing.Point(345, 583)
        Me._nextPageButton.Name = "_nextPageButton"
        Me._nextPageButton.Size = New System.Drawing.Size(66, 29)
        Me._nextPageButton.TabIndex = 6
        Me._nextPageButton.Text = "Invoice"
        Me._nextPageButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._nextPageButton.UseVisualStyleBackColor = False
        '
        '_findButton
        '
        Me._findButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._findButton.BackColor = System.Drawing.SystemColors.Control
        Me._findButton.Font = New System.Drawing.Font("Garamond", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._findButton.Image = ImageResources.b_search
        Me._findButton.Location = New System.Drawing.Point(7, 583)
        Me._findButton.Name = "_findButton"
        Me._findButton.Size = New System.Drawing.Size(57, 29)
        Me._findButton.TabIndex = 0
        Me._findButton.Text = "Find"
        Me._findButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._findButton.UseVisualStyleBackColor = False
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._gridCopyMenuItem, Me._gridPasteMenuItem, Me._gridExportMenuItem, Me._summaryCopyMenuItem, Me._summaryPasteMenuItem})
        Me._gridContextMenu.Name = "_gridContextMenu"
        Me._gridContextMenu.Size = New System.Drawing.Size(190, 114)
        '
        '_gridCopyMenuItem
        '
        Me._gridCopyMenuItem.Name = "_gridCopyMenuItem"
        Me._gridCopyMenuItem.Size = New System.Drawing.Size(189, 22)
        Me._gridCopyMenuItem.Text = "Invalid Shipment Date"
        '
        '_gridPasteMenuItem
        '
        Me._gridPasteMenuItem.Name = "_gridPasteMenuItem"
        Me._gridPasteMenuItem.Size = New System.Drawing.Size(189, 22)
        Me._gridPasteMenuItem.Text = "Invalid Closing Date"
        '
        '_gridExportMenuItem
        '
        Me._gridExportMenuItem.Name = "_gridExportMenuItem"
        Me._gridExportMenuItem.Size = New System.Drawing.Size(189, 22)
        Me._gridExportMenuItem.Text = "Invalid Warehouse"
        Me._gridExportMenuItem.Visible = False
        '
        '_summaryCopyMenuItem
        '
        Me._summaryCopyMenuItem.Name = "_summaryCopyMenuItem"
        Me._summaryCopyMenuItem.Size = New System.Drawing.Size(189, 22)
        Me._summaryCopyMenuItem.Text = "Invalid Truck Type"
        '
        '_summaryPasteMenuItem
        '
        Me._summaryPasteMenuItem.Name = "_summaryPasteMenuItem"
        Me._summaryPasteMenuItem.Size = New System.Drawing.Size(189, 22)
        Me._summaryPasteMenuItem.Text = "Invalid Issue"
        '
        '_invoiceRemarkLabel
        '
        Me._invoiceRemarkLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._invoiceRemarkLabel.AutoSize = True
        Me._invoiceRemarkLabel.Font = New System.Drawing.Font("Sitka Text", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._invoiceRemarkLabel.ForeColor = System.Drawing.Color.Black
        Me._invoiceRemarkLabel.Location = New System.Drawing.Point(611, 573)
        Me._invoiceRemarkLabel.Name = "_invoiceRemarkLabel"
        Me._invoiceRemarkLabel.Size = New System.Drawing.Size(59, 13)
        Me._invoiceRemarkLabel.TabIndex = 131
        Me._invoiceRemarkLabel.Text = "Inv. Remark"
        '
        'TxtCode
        '
        Me.TxtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtCode.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCode.Location = New System.Drawing.Point(614, 589)
        Me.TxtCode.MaxLength = 100
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(100, 21)
        Me.TxtCode.TabIndex = 9
        '
        'EntryForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1069, 617)
        Me.Controls.Add(Me._invoiceRemarkLabel)
        Me.Controls.Add(Me.TxtCode)
        Me.Controls.Add(Me._searchButton)
        Me.Controls.Add(Me.LblSummary)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._startLabel)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me.TxtQuantity)
        Me.Controls.Add(Me._totalLabel)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._periodLabel)
        Me.Controls.Add(Me._nextPageButton)
        Me.Controls.Add(Me.DtpDueDate)
        Me.Controls.Add(Me._findButton)
        Me.Controls.Add(Me.DtpIssueDate)
        Me.Controls.Add(Me.LblRoundAmount)
        Me.Controls.Add(Me.GridItems)
        Me.Controls.Add(Me._editGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EntryForm3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shipment Information"
        Me._editGroup.ResumeLayout(False)
        Me._editGroup.PerformLayout()
        CType(Me.GridHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me._detailContextMenu.ResumeLayout(False)
        Me._detailPanel.ResumeLayout(False)
        Me._detailPanel.PerformLayout()
        CType(Me.GridItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        AddHandler Me.CategoryBox.SelectedIndexChanged, AddressOf Me.HandleCustomerSelected
        AddHandler Me.CategoryBox.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me.CategoryBox.Enter, AddressOf Me.HandleShown
        AddHandler Me.NameBox.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me._startDatePicker.ValueChanged, AddressOf Me.HandleStartDateChanged
        AddHandler Me._startDatePicker.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me._typeCombo.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me._typeCombo.Enter, AddressOf Me.HandleShown
        AddHandler Me._descriptionBox.KeyDown, AddressOf Me.HandleFunctionKeyPressed
        AddHandler Me._descriptionBox.DoubleClick, AddressOf Me.HandleReportRequested
        AddHandler Me._descriptionBox.Enter, AddressOf Me.HandleNameLeave
        AddHandler Me._descriptionBox.KeyPress, AddressOf Me.HandleNameKeyPress
        AddHandler Me._descriptionBox.Validating, AddressOf Me.ValidateReference
        AddHandler Me.TxtRate.TextChanged, AddressOf Me.HandleDaysTextChanged
        AddHandler Me.TxtRate.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me.TxtRate.Validating, AddressOf Me.HandleDaysValidating
        AddHandler Me._endDatePicker.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me.TxtTax.Validating, AddressOf Me.HandleFormClosingCheck
        AddHandler Me.TxtTax.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me.TxtDiscount.Validating, AddressOf Me.HandleFormClosing
        AddHandler Me.TxtDiscount.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me._baseAmountBox.Validating, AddressOf Me.HandleFormClosingCheck
        AddHandler Me._baseAmountBox.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me.TxtGrossAmount.Validating, AddressOf Me.HandleFormClosing
        AddHandler Me.TxtGrossAmount.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me._totalBox.KeyDown, AddressOf Me.HandleKeyDownSave
        AddHandler Me._totalBox.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me._balanceBox.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me._paidBox.DoubleClick, AddressOf Me.HandleOpenReport
        AddHandler Me._paidBox.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me.TxtTotal.Validating, AddressOf Me.HandleFormClosingCheck
        AddHandler Me.TxtTotal.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me.TxtTotal.Validating, AddressOf Me.HandleCodeValidating
        AddHandler Me.GridItems.CellClick, AddressOf Me.HandleGridCellClick
        AddHandler Me.GridItems.KeyUp, AddressOf Me.HandleGridKeyDown
        AddHandler Me.GridItems.CellDoubleClick, AddressOf Me.HandleGridCellDoubleClick
        AddHandler Me.GridItems.CellMouseDown, AddressOf Me.ShowGridContextMenu
        AddHandler Me._searchButton.Click, AddressOf Me.HandleListRefresh
        AddHandler Me.TxtQuantity.TextChanged, AddressOf Me.HandleFilterReset
        AddHandler Me.TxtQuantity.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me.DtpDueDate.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me.DtpIssueDate.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me._addButton.Click, AddressOf Me.HandleCancelClick
        AddHandler Me._editButton.Click, AddressOf Me.HandleEditClick
        AddHandler Me._deleteButton.Click, AddressOf Me.HandleDeleteClick
        AddHandler Me._cancelButton.Click, AddressOf Me.HandleSaveClick
        AddHandler Me._nextPageButton.Click, AddressOf Me.HandleCloseClick
        AddHandler Me._findButton.Click, AddressOf Me.HandleNewClick
        AddHandler Me.CodeBox.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me.AmountBox.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me.AmountBox.Leave, AddressOf Me.RecalculateTotalsOnPrompt
        AddHandler Me._subtotalBox.KeyPress, AddressOf Me.HandleAmountKeyPress
        AddHandler Me._gridCopyMenuItem.Click, AddressOf Me.PostCredit
        AddHandler Me._gridPasteMenuItem.Click, AddressOf Me.PostDebit
        AddHandler Me._refreshButton.Click, AddressOf Me.SaveRecord
        AddHandler Me.DtpPaymentDate.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me.CboAccount.KeyPress, AddressOf Me.HandleKeyPressEnter
        AddHandler Me.CboAccount.Enter, AddressOf Me.HandleShown
        AddHandler Me._gridExportMenuItem.Click, AddressOf Me.DeleteRecordClick
        AddHandler Me.GridHistory.CellEndEdit, AddressOf Me.LineItemCellContentClick
        AddHandler Me.GridHistory.Validating, AddressOf Me.ConfirmClose
        AddHandler Me._summaryButton.Click, AddressOf Me.RefreshClick
        AddHandler Me.TxtCode.TextChanged, AddressOf Me.HandleFilterReset
        AddHandler Me._summaryCopyMenuItem.Click, AddressOf Me.PostPayment
        AddHandler Me._summaryPasteMenuItem.Click, AddressOf Me.PostRefund
        AddHandler Me._detailDeleteMenuItem.Click, AddressOf Me.SelectAllRows
        AddHandler Me._detailExportMenuItem.Click, AddressOf Me.ClearAllRows
        AddHandler Me._commentBox.DoubleClick, AddressOf Me.CloseClick
        AddHandler Me._commentBox.KeyDown, AddressOf Me.HandleRefreshKey
        AddHandler Me.Load, AddressOf Me.HandleFormLoad
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

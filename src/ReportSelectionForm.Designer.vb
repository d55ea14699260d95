<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportSelectionForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportSelectionForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me._comboLabel = New System.Windows.Forms.Label()
        Me._branchCombo = New System.Windows.Forms.ComboBox()
        Me._dateLabel = New System.Windows.Forms.Label()
        Me._datePicker = New System.Windows.Forms.DateTimePicker()
        Me._closeButton = New System.Windows.Forms.Button()
        Me._printButton = New System.Windows.Forms.Button()
        Me._exportButton = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me._searchLabel = New System.Windows.Forms.Label()
        Me.datagrid = New System.Windows.Forms.DataGridView()
        Me.btndeleteall = New System.Windows.Forms.Button()
        Me.cbbangxac = New System.Windows.Forms.CheckBox()
        Me.cbbanghuy = New System.Windows.Forms.CheckBox()
        Me.btnhuy = New System.Windows.Forms.Button()
        Me.chon = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.stt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._nameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._codeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._amountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.soluong = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tenhang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.note = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.donvi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.giatri = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.datagrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_comboLabel
        '
        Me._comboLabel.AutoSize = True
        Me._comboLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._comboLabel.Location = New System.Drawing.Point(290, 7)
        Me._comboLabel.Name = "Label1"
        Me._comboLabel.Size = New System.Drawing.Size(89, 13)
        Me._comboLabel.TabIndex = 4
        Me._comboLabel.Text = "Hàng xuất/nhập"
        '
        '_branchCombo
        '
        Me._branchCombo.Font = New System.Drawing.Font("Angsana New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._branchCombo.FormattingEnabled = True
        Me._branchCombo.Items.AddRange(New Object() {"Nhập mua hàng", "Nhập kho do sản xuất"})
        Me._branchCombo.Location = New System.Drawing.Point(293, 23)
        Me._branchCombo.Name = "cbkho"
        Me._branchCombo.Size = New System.Drawing.Size(300, 21)
        Me._branchCombo.TabIndex = 2
        '
        '_dateLabel
        '
        Me._dateLabel.AutoSize = True
        Me._dateLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateLabel.Location = New System.Drawing.Point(5, 7)
        Me._dateLabel.Name = "Label3"
        Me._dateLabel.Size = New System.Drawing.Size(58, 13)
        Me._dateLabel.TabIndex = 1
        Me._dateLabel.Text = "Ngày tháng"
        '
        '_datePicker
        '
        Me._datePicker.CustomFormat = "MM/yyyy"
        Me._datePicker.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me._datePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._datePicker.Location = New System.Drawing.Point(8, 23)
        Me._datePicker.Name = "DateTimePicker1"
        Me._datePicker.Size = New System.Drawing.Size(93, 21)
        Me._datePicker.TabIndex = 0
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._closeButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._closeButton.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Image = CType(resources.GetObject("btnRun.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(791, 14)
        Me._closeButton.Name = "btnRun"
        Me._closeButton.Size = New System.Drawing.Size(72, 30)
        Me._closeButton.TabIndex = 5
        Me._closeButton.Text = "Chạy"
        Me._closeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._closeButton.UseVisualStyleBackColor = True
        '
        '_printButton
        '
        Me._printButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._printButton.BackColor = System.Drawing.SystemColors.Control
        Me._printButton.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._printButton.Image = CType(ImageResources.print, System.Drawing.Image)
        Me._printButton.Location = New System.Drawing.Point(1091, 14)
        Me._printButton.Name = "btnPrint"
        Me._printButton.Size = New System.Drawing.Size(61, 30)
        Me._printButton.TabIndex = 10
        Me._printButton.Text = "In"
        Me._printButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._printButton.UseVisualStyleBackColor = False
        '
        '_exportButton
        '
        Me._exportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._exportButton.BackColor = System.Drawing.SystemColors.Control
        Me._exportButton.Font = New System.Drawing.Font("Arial", 8.25!)
        Me._exportButton.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me._exportButton.Location = New System.Drawing.Point(941, 14)
        Me._exportButton.Name = "btnSearch"
        Me._exportButton.Size = New System.Drawing.Size(72, 30)
        Me._exportButton.TabIndex = 8
        Me._exportButton.Text = "Tìm "
        Me._exportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._exportButton.UseVisualStyleBackColor = False
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Angsana New", 8.25!)
        Me.txtSearch.Location = New System.Drawing.Point(107, 23)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(180, 21)
        Me.txtSearch.TabIndex = 1
        '
        '_searchLabel
        '
        Me._searchLabel.AutoSize = True
        Me._searchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchLabel.Location = New System.Drawing.Point(104, 7)
        Me._searchLabel.Name = "Label7"
        Me._searchLabel.Size = New System.Drawing.Size(69, 13)
        Me._searchLabel.TabIndex = 177
        Me._searchLabel.Text = "Tìm kiếm hàng"
        '
        'datagrid
        '
        Me.datagrid.AllowUserToAddRows = False
        Me.datagrid.AllowUserToDeleteRows = False
        Me.datagrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.datagrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.datagrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.datagrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chon, Me.stt, Me._nameColumn, Me._codeColumn, Me._amountColumn, Me.soluong, Me.tenhang, Me.note, Me.donvi, Me.giatri})
        Me.datagrid.Location = New System.Drawing.Point(6, 73)
        Me.datagrid.Name = "datagrid"
        Me.datagrid.RowHeadersWidth = 21
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Angsana New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datagrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.datagrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.datagrid.Size = New System.Drawing.Size(1145, 490)
        Me.datagrid.TabIndex = 6
        '
        'btndeleteall
        '
        Me.btndeleteall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btndeleteall.BackColor = System.Drawing.SystemColors.Control
        Me.btndeleteall.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.btndeleteall.Image = CType(ImageResources.editdelete, System.Drawing.Image)
        Me.btndeleteall.Location = New System.Drawing.Point(1016, 14)
        Me.btndeleteall.Name = "btndeleteall"
        Me.btndeleteall.Size = New System.Drawing.Size(72, 30)
        Me.btndeleteall.TabIndex = 9
        Me.btndeleteall.Text = "Xoá hết"
        Me.btndeleteall.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btndeleteall.UseVisualStyleBackColor = False
        '
        'cbbangxac
        '
        Me.cbbangxac.AutoSize = True
        Me.cbbangxac.Font = New System.Drawing.Font("Angsana New", 8.25!)
        Me.cbbangxac.Location = New System.Drawing.Point(599, 27)
        Me.cbbangxac.Name = "cbbangxac"
        Me.cbbangxac.Size = New System.Drawing.Size(137, 17)
        Me.cbbangxac.TabIndex = 3
        Me.cbbangxac.TabStop = False
        Me.cbbangxac.Text = "Đánh dấu chưa đối chiếu"
        Me.cbbangxac.UseVisualStyleBackColor = True
        '
        'cbbanghuy
        '
        Me.cbbanghuy.AutoSize = True
        Me.cbbanghuy.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.cbbanghuy.Location = New System.Drawing.Point(8, 51)
        Me.cbbanghuy.Name = "cbbanghuy"
        Me.cbbanghuy.Size = New System.Drawing.Size(80, 17)
        Me.cbbanghuy.TabIndex = 4
        Me.cbbanghuy.TabStop = False
        Me.cbbanghuy.Text = "Bảng huỷ"
        Me.cbbanghuy.UseVisualStyleBackColor = True
        '
        'btnhuy
        '
        Me.btnhuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnhuy.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnhuy.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnhuy.Image = CType(ImageResources.Undo, System.Drawing.Image)
        Me.btnhuy.Location = New System.Drawing.Point(866, 14)
        Me.btnhuy.Name = "btnhuy"
        Me.btnhuy.Size = New System.Drawing.Size(72, 30)
        Me.btnhuy.TabIndex = 7
        Me.btnhuy.Text = "Huỷ"
        Me.btnhuy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnhuy.UseVisualStyleBackColor = True
        '
        'chon
        '
        Me.chon.HeaderText = "Chọn"
        Me.chon.Name = "chon"
        Me.chon.Width = 40
        '
        'stt
        '
        Me.stt.HeaderText = "Số thứ tự"
        Me.stt.Name = "stt"
        Me.stt.Visible = False
        '
        '_nameColumn
        '
        Me._nameColumn.HeaderText = "ProductId"
        Me._nameColumn.Name = "proId"
        Me._nameColumn.Visible = False
        Me._nameColumn.Width = 250
        '
        '_codeColumn
        '
        Me._codeColumn.HeaderText = "giagoc"
        Me._codeColumn.Name = "gia"
        Me._codeColumn.Visible = False
        '
        '_amountColumn
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._amountColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me._amountColumn.HeaderText = "Xuất/Nhập"
        Me._amountColumn.Name = "xuatkhau"
        Me._amountColumn.Width = 70
        '
        'soluong
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.soluong.DefaultCellStyle = DataGridViewCellStyle5
        Me.soluong.HeaderText = "Số lượng"
        Me.soluong.Name = "soluong"
        Me.soluong.ReadOnly = True
        Me.soluong.Width = 50
        '
        'tenhang
        '
        Me.tenhang.HeaderText = "Tên hàng hoá"
        Me.tenhang.Name = "tenhang"
        Me.tenhang.ReadOnly = True
        Me.tenhang.Width = 350
        '
        'note
        '
        Me.note.HeaderText = "Ghi chú"
        Me.note.Name = "note"
        Me.note.ReadOnly = True
        Me.note.Width = 300
        '
        'donvi
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.donvi.DefaultCellStyle = DataGridViewCellStyle6
        Me.donvi.HeaderText = "Đơn giá VND"
        Me.donvi.Name = "donvi"
        Me.donvi.ReadOnly = True
        '
        'giatri
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.giatri.DefaultCellStyle = DataGridViewCellStyle7
        Me.giatri.HeaderText = "giatri"
        Me.giatri.Name = "giatri"
        Me.giatri.ReadOnly = True
        Me.giatri.Width = 50
        '
        'ReportSelectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1159, 569)
        Me.Controls.Add(Me.btnhuy)
        Me.Controls.Add(Me.cbbanghuy)
        Me.Controls.Add(Me.cbbangxac)
        Me.Controls.Add(Me.btndeleteall)
        Me.Controls.Add(Me.datagrid)
        Me.Controls.Add(Me._searchLabel)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me._exportButton)
        Me.Controls.Add(Me._printButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._dateLabel)
        Me.Controls.Add(Me._datePicker)
        Me.Controls.Add(Me._comboLabel)
        Me.Controls.Add(Me._branchCombo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ReportSelectionForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ghi nhận bỏ rỗng hàng vào giá thành sản phẩm"
        CType(Me.datagrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _comboLabel As System.Windows.Forms.Label
    Friend WithEvents _branchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _dateLabel As System.Windows.Forms.Label
    Friend WithEvents _datePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _closeButton As System.Windows.Forms.Button
    Friend WithEvents _printButton As System.Windows.Forms.Button
    Friend WithEvents _exportButton As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents _searchLabel As System.Windows.Forms.Label
    Friend WithEvents datagrid As System.Windows.Forms.DataGridView
    Friend WithEvents btndeleteall As System.Windows.Forms.Button
    Friend WithEvents cbbangxac As System.Windows.Forms.CheckBox
    Friend WithEvents cbbanghuy As System.Windows.Forms.CheckBox
    Friend WithEvents btnhuy As System.Windows.Forms.Button
    Friend WithEvents chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents stt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _nameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _codeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _amountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents soluong As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tenhang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents note As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents donvi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents giatri As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

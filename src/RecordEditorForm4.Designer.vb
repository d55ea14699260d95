<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEditorForm4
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me._recordsGrid = New System.Windows.Forms.DataGridView()
        Me._idColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._titleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._descriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._codeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._categoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._quantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._activeColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me._statusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._closeButton = New System.Windows.Forms.Button()
        Me._saveButton = New System.Windows.Forms.Button()
        Me._helpButton = New System.Windows.Forms.Button()
        Me._addButton = New System.Windows.Forms.Button()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._searchLabel = New System.Windows.Forms.Label()
        Me._searchBox = New System.Windows.Forms.TextBox()
        CType(Me._recordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_recordsGrid
        '
        Me._recordsGrid.AllowUserToAddRows = False
        Me._recordsGrid.AllowUserToDeleteRows = False
        Me._recordsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._recordsGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me._recordsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._recordsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._idColumn, Me._titleColumn, Me._descriptionColumn, Me._codeColumn, Me._categoryColumn, Me._quantityColumn, Me._activeColumn, Me._statusColumn})
        Me._recordsGrid.Location = New System.Drawing.Point(9, 48)
        Me._recordsGrid.MultiSelect = False
        Me._recordsGrid.Name = "EpDataGridView1"
        Me._recordsGrid.RowHeadersWidth = 25
        Me._recordsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me._recordsGrid.Size = New System.Drawing.Size(1145, 442)
        Me._recordsGrid.TabIndex = 1
        '
        '_idColumn
        '
        Me._idColumn.HeaderText = "rowID"
        Me._idColumn.Name = "rowID"
        Me._idColumn.ReadOnly = True
        Me._idColumn.Visible = False
        '
        '_titleColumn
        '
        Me._titleColumn.HeaderText = "Giá trị"
        Me._titleColumn.MaxInputLength = 100
        Me._titleColumn.Name = "ikey"
        Me._titleColumn.Width = 200
        '
        '_descriptionColumn
        '
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me._descriptionColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me._descriptionColumn.HeaderText = "Tên gọi"
        Me._descriptionColumn.Name = "itenSP"
        Me._descriptionColumn.Width = 600
        '
        '_codeColumn
        '
        Me._codeColumn.HeaderText = "icol_amopro_rQ"
        Me._codeColumn.MaxInputLength = 100
        Me._codeColumn.Name = "icol_amopro_rQ"
        '
        '_categoryColumn
        '
        Me._categoryColumn.HeaderText = "ido_rate"
        Me._categoryColumn.MaxInputLength = 100
        Me._categoryColumn.Name = "ido_rate"
        '
        '_quantityColumn
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._quantityColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me._quantityColumn.HeaderText = "Ưu tiên"
        Me._quantityColumn.MaxInputLength = 3
        Me._quantityColumn.Name = "iorder"
        Me._quantityColumn.Width = 40
        '
        '_activeColumn
        '
        Me._activeColumn.HeaderText = "Dùng"
        Me._activeColumn.Name = "idvt_kho_xuat"
        Me._activeColumn.Width = 50
        '
        '_statusColumn
        '
        Me._statusColumn.HeaderText = "Status"
        Me._statusColumn.Name = "iindex_rQ"
        Me._statusColumn.ReadOnly = True
        Me._statusColumn.Visible = False
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._closeButton.BackColor = System.Drawing.SystemColors.Control
        Me._closeButton.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me._closeButton.Image = ImageResources.reload
        Me._closeButton.Location = New System.Drawing.Point(1095, 7)
        Me._closeButton.Name = "ikhuyenmai_rQ"
        Me._closeButton.Size = New System.Drawing.Size(62, 35)
        Me._closeButton.TabIndex = 9
        Me._closeButton.Text = "Hủy"
        Me._closeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._closeButton.UseVisualStyleBackColor = False
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Image = ImageResources.exit128
        Me._saveButton.Location = New System.Drawing.Point(1002, 7)
        Me._saveButton.Name = "exit_rQ"
        Me._saveButton.Size = New System.Drawing.Size(87, 35)
        Me._saveButton.TabIndex = 8
        Me._saveButton.Text = "Đóng"
        Me._saveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._saveButton.UseVisualStyleBackColor = True
        '
        '_helpButton
        '
        Me._helpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._helpButton.Image = ImageResources.ok
        Me._helpButton.Location = New System.Drawing.Point(909, 7)
        Me._helpButton.Name = "enhap_rQ"
        Me._helpButton.Size = New System.Drawing.Size(87, 35)
        Me._helpButton.TabIndex = 6
        Me._helpButton.Text = "Ghi nhớ"
        Me._helpButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._helpButton.UseVisualStyleBackColor = True
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._addButton.Image = ImageResources.plus
        Me._addButton.Location = New System.Drawing.Point(816, 7)
        Me._addButton.Name = "ixuather_rQ"
        Me._addButton.Size = New System.Drawing.Size(87, 35)
        Me._addButton.TabIndex = 5
        Me._addButton.Text = "Thêm"
        Me._addButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._addButton.UseVisualStyleBackColor = True
        '
        '_statusLabel
        '
        Me._statusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._statusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Maroon
        Me._statusLabel.Location = New System.Drawing.Point(6, 495)
        Me._statusLabel.Name = "lblTongTienMua"
        Me._statusLabel.Size = New System.Drawing.Size(151, 13)
        Me._statusLabel.TabIndex = 75
        Me._statusLabel.Text = "0 record's"
        '
        '_searchLabel
        '
        Me._searchLabel.AutoSize = True
        Me._searchLabel.Location = New System.Drawing.Point(6, 18)
        Me._searchLabel.Name = "lbl_msp_rQ"
        Me._searchLabel.Size = New System.Drawing.Size(70, 13)
        Me._searchLabel.TabIndex = 3
        Me._searchLabel.Text = "Tìm kiếm (F3)"
        '
        '_searchBox
        '
        Me._searchBox.Location = New System.Drawing.Point(79, 14)
        Me._searchBox.MaxLength = 100
        Me._searchBox.Name = "txtFind_rQ"
        Me._searchBox.Size = New System.Drawing.Size(200, 20)
        Me._searchBox.TabIndex = 1
        '
        'RecordEditorForm4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1164, 514)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._statusLabel)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._helpButton)
        Me.Controls.Add(Me._searchBox)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._searchLabel)
        Me.Controls.Add(Me._recordsGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RecordEditorForm4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thỏa thuận mở khẩu"
        CType(Me._recordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _recordsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _searchLabel As System.Windows.Forms.Label
    Friend WithEvents _searchBox As System.Windows.Forms.TextBox
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _helpButton As System.Windows.Forms.Button
    Friend WithEvents _addButton As System.Windows.Forms.Button
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _closeButton As System.Windows.Forms.Button
    Friend WithEvents _idColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _titleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _descriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _codeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _categoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _quantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _activeColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents _statusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemEntryForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemEntryForm))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me._totalLabel = New System.Windows.Forms.Label()
        Me._dataGrid = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me.btnkeluar = New System.Windows.Forms.Button()
        Me._saveButton = New System.Windows.Forms.Button()
        Me.IdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RowKeyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.No_Telepon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExtraColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alamat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pajak = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aktif = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Angka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hari = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grace_Periode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalanceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_totalLabel
        '
        Me._totalLabel.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalLabel.ForeColor = System.Drawing.Color.Maroon
        Me._totalLabel.Location = New System.Drawing.Point(823, 365)
        Me._totalLabel.Name = "Label2"
        Me._totalLabel.Size = New System.Drawing.Size(94, 18)
        Me._totalLabel.TabIndex = 123
        Me._totalLabel.Text = "CTRL+END"
        Me._totalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_dataGrid
        '
        Me._dataGrid.AllowUserToAddRows = False
        Me._dataGrid.AllowUserToDeleteRows = False
        Me._dataGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me._dataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me._dataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._dataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdColumn, Me.RowKeyColumn, Me.DateColumn, Me.No_Telepon, Me.ExtraColumn, Me.Status, Me.Alamat, Me.Pajak, Me.Aktif, Me.Angka, Me.Hari, Me.Grace_Periode, Me.BalanceColumn, Me.TotalColumn})
        For Each column In {"id_lokasi", "nama_lokasi", "id_basket", "id_terapi", "tanggal_rekanan", "tanggal_efektif", "KODE_PENYEIMBANG", "syarat_pembayaran", "Kodel"} : Me._dataGrid.Columns.Add(column, column) : Next
        Me._dataGrid.Location = New System.Drawing.Point(8, 51)
        Me._dataGrid.MultiSelect = False
        Me._dataGrid.Name = "DataGridView1"
        Me._dataGrid.RowHeadersWidth = 21
        Me._dataGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dataGrid.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me._dataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me._dataGrid.Size = New System.Drawing.Size(909, 311)
        Me._dataGrid.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 125
        Me.Label4.Text = "Kode Rekanan"
        '
        'TextBox5
        '
        Me.TextBox5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox5.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(8, 22)
        Me.TextBox5.MaxLength = 50
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(250, 21)
        Me.TextBox5.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(260, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 129
        Me.Label1.Text = "Barcode"
        '
        '_nameTextBox
        '
        Me._nameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._nameTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameTextBox.Location = New System.Drawing.Point(263, 22)
        Me._nameTextBox.MaxLength = 50
        Me._nameTextBox.Name = "TextBox1"
        Me._nameTextBox.Size = New System.Drawing.Size(127, 21)
        Me._nameTextBox.TabIndex = 1
        '
        'btnkeluar
        '
        Me.btnkeluar.BackColor = System.Drawing.SystemColors.Control
        Me.btnkeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnkeluar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnkeluar.Image = CType(resources.GetObject("btnkeluar.Image"), System.Drawing.Image)
        Me.btnkeluar.Location = New System.Drawing.Point(449, 16)
        Me.btnkeluar.Name = "btnkeluar"
        Me.btnkeluar.Size = New System.Drawing.Size(72, 29)
        Me.btnkeluar.TabIndex = 5
        Me.btnkeluar.Text = "Keluar"
        Me.btnkeluar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnkeluar.UseVisualStyleBackColor = False
        '
        '_saveButton
        '
        Me._saveButton.BackColor = System.Drawing.SystemColors.Control
        Me._saveButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Image = CType(resources.GetObject("BtnSimpan.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(393, 16)
        Me._saveButton.Name = "BtnSimpan"
        Me._saveButton.Size = New System.Drawing.Size(54, 29)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "Pilih"
        Me._saveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._saveButton.UseVisualStyleBackColor = False
        '
        'IdColumn
        '
        Me.IdColumn.HeaderText = "Kodel"
        Me.IdColumn.Name = "Kode_Rekanan"
        Me.IdColumn.ReadOnly = True
        Me.IdColumn.Visible = False
        '
        'RowKeyColumn
        '
        Me.RowKeyColumn.HeaderText = "Rek"
        Me.RowKeyColumn.Name = "Nama_Rekanan"
        Me.RowKeyColumn.ReadOnly = True
        Me.RowKeyColumn.Visible = False
        '
        'DateColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DateColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.DateColumn.HeaderText = "Nama"
        Me.DateColumn.Name = "Nama"
        Me.DateColumn.ReadOnly = True
        Me.DateColumn.Width = 70
        '
        'No_Telepon
        '
        Me.No_Telepon.HeaderText = "Telepon"
        Me.No_Telepon.Name = "No_Telepon"
        Me.No_Telepon.ReadOnly = True
        Me.No_Telepon.Width = 80
        '
        'ExtraColumn
        '
        Me.ExtraColumn.HeaderText = "Tipe"
        Me.ExtraColumn.Name = "Tipe"
        Me.ExtraColumn.ReadOnly = True
        Me.ExtraColumn.Visible = False
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Width = 80
        '
        'Alamat
        '
        Me.Alamat.HeaderText = "Alamat"
        Me.Alamat.Name = "Alamat"
        Me.Alamat.ReadOnly = True
        Me.Alamat.Width = 150
        '
        'Pajak
        '
        Me.Pajak.HeaderText = "Pajak"
        Me.Pajak.Name = "Pajak"
        Me.Pajak.ReadOnly = True
        Me.Pajak.Visible = False
        '
        'Aktif
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Aktif.DefaultCellStyle = DataGridViewCellStyle4
        Me.Aktif.HeaderText = "Aktif"
        Me.Aktif.Name = "Aktif"
        Me.Aktif.ReadOnly = True
        Me.Aktif.Width = 50
        '
        'Angka
        '
        Me.Angka.HeaderText = "Top"
        Me.Angka.Name = "Angka"
        Me.Angka.ReadOnly = True
        Me.Angka.Width = 50
        '
        'Hari
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Hari.DefaultCellStyle = DataGridViewCellStyle5
        Me.Hari.HeaderText = "Hari"
        Me.Hari.Name = "Hari"
        '
        'Grace_Periode
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Grace_Periode.DefaultCellStyle = DataGridViewCellStyle6
        Me.Grace_Periode.HeaderText = "Grace"
        Me.Grace_Periode.Name = "Grace_Periode"
        Me.Grace_Periode.ReadOnly = True
        Me.Grace_Periode.Width = 70
        '
        'BalanceColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BalanceColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.BalanceColumn.HeaderText = "Penyeimbang"
        Me.BalanceColumn.Name = "Penyeimbang"
        Me.BalanceColumn.ReadOnly = True
        Me.BalanceColumn.Width = 110
        '
        'TotalColumn
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotalColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.TotalColumn.HeaderText = "Nominal"
        Me.TotalColumn.Name = "Nominal_Penyeimbang"
        Me.TotalColumn.ReadOnly = True
        Me.TotalColumn.Width = 70
        '
        'ItemEntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnkeluar
        Me.ClientSize = New System.Drawing.Size(929, 385)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._nameTextBox)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me._totalLabel)
        Me.Controls.Add(Me.btnkeluar)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._dataGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ItemEntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form Parameter Warna"
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _totalLabel As System.Windows.Forms.Label
    Friend WithEvents btnkeluar As System.Windows.Forms.Button
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _dataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RowKeyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents No_Telepon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExtraColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alamat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pajak As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aktif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Angka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hari As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grace_Periode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalanceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

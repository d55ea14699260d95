<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PageExportForm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DtGridView1 = New System.Windows.Forms.DataGridView()
        Me.chxb2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.chmf2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._pageNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DtGridView2 = New System.Windows.Forms.DataGridView()
        Me._detailSelectColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me._detailIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._detailNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._detailHiddenColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AmountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._detailStatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._pageGroup = New System.Windows.Forms.GroupBox()
        Me._selectAllPagesCheckBox = New System.Windows.Forms.CheckBox()
        Me.cmproses1 = New System.Windows.Forms.Button()
        Me._detailGroup = New System.Windows.Forms.GroupBox()
        Me.cmcetak = New System.Windows.Forms.Button()
        Me.prgPro = New System.Windows.Forms.ProgressBar()
        Me.cbsua = New System.Windows.Forms.CheckBox()
        CType(Me.DtGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pageGroup.SuspendLayout()
        Me._detailGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'DtGridView1
        '
        Me.DtGridView1.AllowUserToAddRows = False
        Me.DtGridView1.AllowUserToDeleteRows = False
        Me.DtGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.DtGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DtGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chxb2, Me.chmf2, Me._pageNameColumn})
        Me.DtGridView1.Location = New System.Drawing.Point(10, 20)
        Me.DtGridView1.MultiSelect = False
        Me.DtGridView1.Name = "DtGridView1"
        Me.DtGridView1.RowHeadersWidth = 21
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtGridView1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DtGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DtGridView1.Size = New System.Drawing.Size(278, 481)
        Me.DtGridView1.TabIndex = 5
        '
        'chxb2
        '
        Me.chxb2.HeaderText = "+"
        Me.chxb2.Name = "chxb2"
        Me.chxb2.Width = 35
        '
        'chmf2
        '
        Me.chmf2.HeaderText = "Kode"
        Me.chmf2.Name = "chmf2"
        Me.chmf2.Visible = False
        '
        '_pageNameColumn
        '
        Me._pageNameColumn.HeaderText = "Keterangan"
        Me._pageNameColumn.Name = "chsf2"
        Me._pageNameColumn.ReadOnly = True
        Me._pageNameColumn.Width = 220
        '
        'DtGridView2
        '
        Me.DtGridView2.AllowUserToAddRows = False
        Me.DtGridView2.AllowUserToDeleteRows = False
        Me.DtGridView2.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me.DtGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DtGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._detailSelectColumn, Me._detailIdColumn, Me._detailNameColumn, Me._detailHiddenColumn, Me.AmountColumn, Me._detailStatusColumn})
        Me.DtGridView2.Location = New System.Drawing.Point(10, 20)
        Me.DtGridView2.MultiSelect = False
        Me.DtGridView2.Name = "DtGridView2"
        Me.DtGridView2.RowHeadersWidth = 21
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtGridView2.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DtGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DtGridView2.Size = New System.Drawing.Size(474, 463)
        Me.DtGridView2.TabIndex = 6
        '
        '_detailSelectColumn
        '
        Me._detailSelectColumn.HeaderText = "+"
        Me._detailSelectColumn.Name = "chxb"
        Me._detailSelectColumn.Width = 35
        '
        '_detailIdColumn
        '
        Me._detailIdColumn.HeaderText = "Faktur"
        Me._detailIdColumn.Name = "chmf"
        Me._detailIdColumn.ReadOnly = True
        Me._detailIdColumn.Width = 50
        '
        '_detailNameColumn
        '
        Me._detailNameColumn.HeaderText = "No. Polisi"
        Me._detailNameColumn.Name = "chsf"
        Me._detailNameColumn.ReadOnly = True
        Me._detailNameColumn.Width = 230
        '
        '_detailHiddenColumn
        '
        Me._detailHiddenColumn.HeaderText = "Kode"
        Me._detailHiddenColumn.Name = "chsr"
        Me._detailHiddenColumn.ReadOnly = True
        Me._detailHiddenColumn.Visible = False
        '
        'AmountColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AmountColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.AmountColumn.HeaderText = "Harga"
        Me.AmountColumn.Name = "chkol1"
        Me.AmountColumn.ReadOnly = True
        Me.AmountColumn.Width = 90
        '
        '_detailStatusColumn
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._detailStatusColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me._detailStatusColumn.HeaderText = "Ket."
        Me._detailStatusColumn.Name = "chket"
        Me._detailStatusColumn.ReadOnly = True
        Me._detailStatusColumn.Width = 30
        '
        '_pageGroup
        '
        Me._pageGroup.Controls.Add(Me._selectAllPagesCheckBox)
        Me._pageGroup.Controls.Add(Me.cmproses1)
        Me._pageGroup.Controls.Add(Me.DtGridView1)
        Me._pageGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pageGroup.Location = New System.Drawing.Point(8, 5)
        Me._pageGroup.Name = "GroupBox1"
        Me._pageGroup.Size = New System.Drawing.Size(298, 539)
        Me._pageGroup.TabIndex = 7
        Me._pageGroup.TabStop = False
        Me._pageGroup.Text = "Data Mobil"
        '
        '_selectAllPagesCheckBox
        '
        Me._selectAllPagesCheckBox.AutoSize = True
        Me._selectAllPagesCheckBox.Location = New System.Drawing.Point(10, 507)
        Me._selectAllPagesCheckBox.Name = "cbsua1"
        Me._selectAllPagesCheckBox.Size = New System.Drawing.Size(119, 17)
        Me._selectAllPagesCheckBox.TabIndex = 13
        Me._selectAllPagesCheckBox.Text = "Select All / None"
        Me._selectAllPagesCheckBox.UseVisualStyleBackColor = True
        '
        'cmproses1
        '
        Me.cmproses1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmproses1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmproses1.Location = New System.Drawing.Point(160, 507)
        Me.cmproses1.Name = "cmproses1"
        Me.cmproses1.Size = New System.Drawing.Size(128, 23)
        Me.cmproses1.TabIndex = 12
        Me.cmproses1.Text = "Proses"
        Me.cmproses1.UseVisualStyleBackColor = True
        '
        '_detailGroup
        '
        Me._detailGroup.Controls.Add(Me.cmcetak)
        Me._detailGroup.Controls.Add(Me.prgPro)
        Me._detailGroup.Controls.Add(Me.cbsua)
        Me._detailGroup.Controls.Add(Me.DtGridView2)
        Me._detailGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailGroup.Location = New System.Drawing.Point(312, 5)
        Me._detailGroup.Name = "GroupBox2"
        Me._detailGroup.Size = New System.Drawing.Size(494, 539)
        Me._detailGroup.TabIndex = 8
        Me._detailGroup.TabStop = False
        Me._detailGroup.Text = "Data Faktur"
        '
        'cmcetak
        '
        Me.cmcetak.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmcetak.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmcetak.Image = ImageResources.printer_16
        Me.cmcetak.Location = New System.Drawing.Point(379, 490)
        Me.cmcetak.Name = "cmcetak"
        Me.cmcetak.Size = New System.Drawing.Size(105, 36)
        Me.cmcetak.TabIndex = 14
        Me.cmcetak.Text = "Cetak"
        Me.cmcetak.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmcetak.UseVisualStyleBackColor = True
        '
        'prgPro
        '
        Me.prgPro.Location = New System.Drawing.Point(139, 501)
        Me.prgPro.Name = "prgPro"
        Me.prgPro.Size = New System.Drawing.Size(234, 25)
        Me.prgPro.Step = 1
        Me.prgPro.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgPro.TabIndex = 297
        '
        'cbsua
        '
        Me.cbsua.AutoSize = True
        Me.cbsua.Location = New System.Drawing.Point(10, 507)
        Me.cbsua.Name = "cbsua"
        Me.cbsua.Size = New System.Drawing.Size(123, 17)
        Me.cbsua.TabIndex = 14
        Me.cbsua.Text = "Select All / None "
        Me.cbsua.UseVisualStyleBackColor = True
        '
        'PageExportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(814, 556)
        Me.Controls.Add(Me._detailGroup)
        Me.Controls.Add(Me._pageGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PageExportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cetak"
        CType(Me.DtGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pageGroup.ResumeLayout(False)
        Me._pageGroup.PerformLayout()
        Me._detailGroup.ResumeLayout(False)
        Me._detailGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DtGridView1 As DataGridView
    Friend WithEvents DtGridView2 As DataGridView
    Friend WithEvents _pageGroup As GroupBox
    Friend WithEvents _detailGroup As GroupBox
    Friend WithEvents chxb2 As DataGridViewCheckBoxColumn
    Friend WithEvents chmf2 As DataGridViewTextBoxColumn
    Friend WithEvents _pageNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents cmproses1 As Button
    Friend WithEvents _selectAllPagesCheckBox As CheckBox
    Friend WithEvents cbsua As CheckBox
    Friend WithEvents prgPro As ProgressBar
    Friend WithEvents _detailSelectColumn As DataGridViewCheckBoxColumn
    Friend WithEvents _detailIdColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailHiddenColumn As DataGridViewTextBoxColumn
    Friend WithEvents AmountColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailStatusColumn As DataGridViewTextBoxColumn
    Friend WithEvents cmcetak As Button
End Class

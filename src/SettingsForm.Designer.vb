<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me._btnSubmit = New System.Windows.Forms.Button()
        Me._btnClose = New System.Windows.Forms.Button()
        Me._resultGrid = New System.Windows.Forms.DataGridView()
        Me._colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._colCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._colKind = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me._resultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_btnSubmit
        '
        Me._btnSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnSubmit.BackColor = System.Drawing.SystemColors.Control
        Me._btnSubmit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnSubmit.Image = ImageResources.bznt
        Me._btnSubmit.Location = New System.Drawing.Point(449, 414)
        Me._btnSubmit.Name = "btnGrabar"
        Me._btnSubmit.Size = New System.Drawing.Size(64, 29)
        Me._btnSubmit.TabIndex = 7
        Me._btnSubmit.Text = "Grabar"
        Me._btnSubmit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._btnSubmit.UseVisualStyleBackColor = False
        '
        '_btnClose
        '
        Me._btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnClose.BackColor = System.Drawing.SystemColors.Control
        Me._btnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnClose.Image = CType(ImageResources.bzmb, System.Drawing.Image)
        Me._btnClose.Location = New System.Drawing.Point(519, 414)
        Me._btnClose.Name = "btnCancelar"
        Me._btnClose.Size = New System.Drawing.Size(66, 29)
        Me._btnClose.TabIndex = 8
        Me._btnClose.Text = "Cancelar"
        Me._btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._btnClose.UseVisualStyleBackColor = False
        '
        '_resultGrid
        '
        Me._resultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._resultGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._colId, Me._colCode, Me._colName, Me._colKind, Me._colDescription})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me._resultGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me._resultGrid.Location = New System.Drawing.Point(12, 12)
        Me._resultGrid.Name = "dgvPedidos"
        Me._resultGrid.Size = New System.Drawing.Size(573, 396)
        Me._resultGrid.TabIndex = 9
        '
        '_colId
        '
        Me._colId.HeaderText = "Cliente"
        Me._colId.Name = "codcliente"
        Me._colId.ReadOnly = True
        Me._colId.Visible = False
        '
        '_colCode
        '
        Me._colCode.HeaderText = "Nombre Cliente"
        Me._colCode.Name = "namecliente"
        Me._colCode.ReadOnly = True
        Me._colCode.Visible = False
        '
        '_colName
        '
        Me._colName.HeaderText = "numpedido"
        Me._colName.Name = "numpedido"
        Me._colName.ReadOnly = True
        Me._colName.Visible = False
        '
        '_colKind
        '
        Me._colKind.HeaderText = "Cód. Pedido"
        Me._colKind.Name = "codpedido"
        Me._colKind.ReadOnly = True
        Me._colKind.Visible = False
        '
        '_colDescription
        '
        Me._colDescription.HeaderText = "Num. Pedido"
        Me._colDescription.Name = "Numpedido1"
        Me._colDescription.Width = 300
        '
        'SettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 450)
        Me.Controls.Add(Me._resultGrid)
        Me.Controls.Add(Me._btnSubmit)
        Me.Controls.Add(Me._btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignación de Ruta"
        CType(Me._resultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me._btnSubmit.Click, AddressOf Me.btnGrabar_Click
        AddHandler Me._btnClose.Click, AddressOf Me.btnCancelar_Click
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend _btnSubmit As System.Windows.Forms.Button
    Friend _btnClose As System.Windows.Forms.Button
    Friend _resultGrid As System.Windows.Forms.DataGridView
    Friend _colId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _colKind As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

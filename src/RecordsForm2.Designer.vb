<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordsForm2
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.dgvPositionLevels = New System.Windows.Forms.DataGridView()
        Me.KeyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TitleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.ExitButton = New System.Windows.Forms.Button()
        CType(Me.dgvPositionLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = ImageResources.DeleteRedX_16x16
        Me.btnDelete.Location = New System.Drawing.Point(12, 460)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(64, 29)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'dgvPositionLevels
        '
        Me.dgvPositionLevels.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvPositionLevels.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPositionLevels.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KeyColumn, Me.CodeColumn, Me.TitleColumn, Me.DateColumn, Me.CountColumn})
        Me.dgvPositionLevels.Location = New System.Drawing.Point(12, 12)
        Me.dgvPositionLevels.MultiSelect = False
        Me.dgvPositionLevels.Name = "dgvPositionLevels"
        Me.dgvPositionLevels.Size = New System.Drawing.Size(579, 442)
        Me.dgvPositionLevels.TabIndex = 0
        '
        'KeyColumn
        '
        Me.KeyColumn.HeaderText = "PosLevelID"
        Me.KeyColumn.MaxInputLength = 10
        Me.KeyColumn.Name = "PosLevelID"
        Me.KeyColumn.Visible = False
        '
        'CodeColumn
        '
        Me.CodeColumn.HeaderText = "PosLevelName"
        Me.CodeColumn.MaxInputLength = 10
        Me.CodeColumn.Name = "PosLevelName"
        Me.CodeColumn.Visible = False
        '
        'TitleColumn
        '
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.TitleColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.TitleColumn.HeaderText = "Level Name"
        Me.TitleColumn.MaxInputLength = 50
        Me.TitleColumn.Name = "PosLevelNameLocal"
        Me.TitleColumn.Width = 180
        '
        'DateColumn
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DateColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.DateColumn.HeaderText = "Limit From"
        Me.DateColumn.MaxInputLength = 10
        Me.DateColumn.Name = "LimitFrom"
        Me.DateColumn.Width = 120
        '
        'CountColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.CountColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.CountColumn.HeaderText = "Limit To"
        Me.CountColumn.MaxInputLength = 5
        Me.CountColumn.Name = "LimitTo"
        Me.CountColumn.Width = 120
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatusLabel.Location = New System.Drawing.Point(157, 468)
        Me.StatusLabel.Name = "lblRecordCount"
        Me.StatusLabel.Size = New System.Drawing.Size(113, 15)
        Me.StatusLabel.TabIndex = 3
        Me.StatusLabel.Text = "RecordCount"
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Image = CType(ImageResources.AddBlue_16x16, System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(82, 460)
        Me.ExitButton.Name = "btnAdd"
        Me.ExitButton.Size = New System.Drawing.Size(69, 29)
        Me.ExitButton.TabIndex = 2
        Me.ExitButton.Text = "Add"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'RecordsForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 496)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.dgvPositionLevels)
        Me.Controls.Add(Me.btnDelete)
        Me.MaximizeBox = False
        Me.Name = "RecordsForm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Position Levels"
        CType(Me.dgvPositionLevels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents dgvPositionLevels As System.Windows.Forms.DataGridView
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents KeyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

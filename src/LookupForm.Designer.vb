<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LookupForm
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
        Me._txtSearch = New System.Windows.Forms.TextBox()
        Me._btnCancel = New System.Windows.Forms.Button()
        Me._btnSelect = New System.Windows.Forms.Button()
        Me._lblStatus = New System.Windows.Forms.Label()
        Me.dgStock = New System.Windows.Forms.DataGridView()
        Me._lblTitleLeft = New System.Windows.Forms.Label()
        Me._lblTitleRight = New System.Windows.Forms.Label()
        Me._txtName = New System.Windows.Forms.TextBox()
        CType(Me.dgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_txtSearch
        '
        Me._txtSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtSearch.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSearch.Location = New System.Drawing.Point(9, 24)
        Me._txtSearch.MaxLength = 50
        Me._txtSearch.Name = "txtFind"
        Me._txtSearch.Size = New System.Drawing.Size(96, 21)
        Me._txtSearch.TabIndex = 0
        '
        '_btnCancel
        '
        Me._btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me._btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnCancel.Image = ImageResources.ok
        Me._btnCancel.Location = New System.Drawing.Point(422, 17)
        Me._btnCancel.Name = "btnOK"
        Me._btnCancel.Size = New System.Drawing.Size(63, 28)
        Me._btnCancel.TabIndex = 3
        Me._btnCancel.Text = "Tam"
        Me._btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._btnCancel.UseVisualStyleBackColor = False
        '
        '_btnSelect
        '
        Me._btnSelect.BackColor = System.Drawing.SystemColors.Control
        Me._btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnSelect.Image = ImageResources.exit
        Me._btnSelect.Location = New System.Drawing.Point(359, 17)
        Me._btnSelect.Name = "btnCancel"
        Me._btnSelect.Size = New System.Drawing.Size(57, 28)
        Me._btnSelect.TabIndex = 2
        Me._btnSelect.Text = "Çıq"
        Me._btnSelect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._btnSelect.UseVisualStyleBackColor = False
        '
        '_lblStatus
        '
        Me._lblStatus.AutoSize = True
        Me._lblStatus.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStatus.ForeColor = System.Drawing.Color.Maroon
        Me._lblStatus.Location = New System.Drawing.Point(6, 404)
        Me._lblStatus.Name = "lblCount"
        Me._lblStatus.Size = New System.Drawing.Size(53, 13)
        Me._lblStatus.TabIndex = 77
        Me._lblStatus.Text = "Tapıldı : "
        '
        'dgStock
        '
        Me.dgStock.AllowUserToAddRows = False
        Me.dgStock.AllowUserToDeleteRows = False
        Me.dgStock.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.dgStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgStock.Location = New System.Drawing.Point(9, 51)
        Me.dgStock.MultiSelect = False
        Me.dgStock.Name = "dgStock"
        Me.dgStock.ReadOnly = True
        Me.dgStock.RowHeadersWidth = 21
        Me.dgStock.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgStock.Size = New System.Drawing.Size(476, 346)
        Me.dgStock.TabIndex = 78
        '
        '_lblTitleLeft
        '
        Me._lblTitleLeft.AutoSize = True
        Me._lblTitleLeft.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me._lblTitleLeft.Location = New System.Drawing.Point(6, 8)
        Me._lblTitleLeft.Name = "Label4"
        Me._lblTitleLeft.Size = New System.Drawing.Size(40, 14)
        Me._lblTitleLeft.TabIndex = 644
        Me._lblTitleLeft.Text = "Kodu :"
        '
        '_lblTitleRight
        '
        Me._lblTitleRight.AutoSize = True
        Me._lblTitleRight.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me._lblTitleRight.Location = New System.Drawing.Point(108, 8)
        Me._lblTitleRight.Name = "Label5"
        Me._lblTitleRight.Size = New System.Drawing.Size(74, 14)
        Me._lblTitleRight.TabIndex = 646
        Me._lblTitleRight.Text = "Adı, Soyadı :"
        '
        '_txtName
        '
        Me._txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtName.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtName.Location = New System.Drawing.Point(111, 24)
        Me._txtName.MaxLength = 50
        Me._txtName.Name = "txtFindName"
        Me._txtName.Size = New System.Drawing.Size(190, 21)
        Me._txtName.TabIndex = 1
        '
        'LookupForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me._btnCancel
        Me.ClientSize = New System.Drawing.Size(494, 422)
        Me.Controls.Add(Me._lblTitleRight)
        Me.Controls.Add(Me._txtName)
        Me.Controls.Add(Me._lblTitleLeft)
        Me.Controls.Add(Me.dgStock)
        Me.Controls.Add(Me._lblStatus)
        Me.Controls.Add(Me._btnCancel)
        Me.Controls.Add(Me._btnSelect)
        Me.Controls.Add(Me._txtSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LookupForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toplu Model Axtarışı"
        CType(Me.dgStock, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me._txtSearch.KeyPress, AddressOf Me.txtSearch_KeyPress
        AddHandler Me._txtSearch.KeyDown, AddressOf Me.txtFind_KeyDown
        AddHandler Me._txtSearch.TextChanged, AddressOf Me.txtFind_TextChanged
        AddHandler Me._btnCancel.Click, AddressOf Me.btnCancel_Click
        AddHandler Me._btnSelect.Click, AddressOf Me.btn_UpDate_Click
        AddHandler Me.dgStock.CellDoubleClick, AddressOf Me.DoAction2
        AddHandler Me.dgStock.KeyDown, AddressOf Me.dgStock_KeyDown
        AddHandler Me._txtName.KeyDown, AddressOf Me.txtFind_KeyDown
        AddHandler Me._txtName.TextChanged, AddressOf Me.txtFind_TextChanged
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend _txtSearch As System.Windows.Forms.TextBox
    Friend _btnCancel As System.Windows.Forms.Button
    Friend _btnSelect As System.Windows.Forms.Button
    Friend _lblStatus As System.Windows.Forms.Label
    Friend dgStock As System.Windows.Forms.DataGridView
    Friend _lblTitleLeft As System.Windows.Forms.Label
    Friend _lblTitleRight As System.Windows.Forms.Label
    Friend _txtName As System.Windows.Forms.TextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LedgerComparisonForm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me._leftGrid = New System.Windows.Forms.DataGridView()
        Me._rightGrid = New System.Windows.Forms.DataGridView()
        Me._toLabel = New System.Windows.Forms.Label()
        Me._fromLabel = New System.Windows.Forms.Label()
        Me._toDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._fromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._printButton = New System.Windows.Forms.Button()
        Me._closeButton = New System.Windows.Forms.Button()
        Me._refreshButton = New System.Windows.Forms.Button()
        Me._totalTextBox = New System.Windows.Forms.TextBox()
        Me._totalLabel = New System.Windows.Forms.Label()
        Me._hideZeroCheckBox = New System.Windows.Forms.CheckBox()
        Me._leftIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._leftKeyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._leftGroupColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._leftNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._leftDescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._leftDebitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._leftCreditColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._leftBalanceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rightIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rightKeyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rightDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rightNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rightDescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rightDebitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rightCreditColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._rightBalanceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me._leftGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._rightGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_leftGrid
        '
        Me._leftGrid.AllowUserToAddRows = False
        Me._leftGrid.AllowUserToDeleteRows = False
        Me._leftGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me._leftGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me._leftGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._leftGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._leftIdColumn, Me._leftKeyColumn, Me._leftGroupColumn, Me._leftNameColumn, Me._leftDescriptionColumn, Me._leftDebitColumn, Me._leftCreditColumn, Me._leftBalanceColumn})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me._leftGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me._leftGrid.Location = New System.Drawing.Point(9, 42)
        Me._leftGrid.Name = "_leftGrid"
        Me._leftGrid.RowHeadersWidth = 25
        Me._leftGrid.Size = New System.Drawing.Size(560, 543)
        Me._leftGrid.TabIndex = 3
        '
        '_rightGrid
        '
        Me._rightGrid.AllowUserToAddRows = False
        Me._rightGrid.AllowUserToDeleteRows = False
        Me._rightGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me._rightGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me._rightGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._rightGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._rightIdColumn, Me._rightKeyColumn, Me._rightDateColumn, Me._rightNameColumn, Me._rightDescriptionColumn, Me._rightDebitColumn, Me._rightCreditColumn, Me._rightBalanceColumn})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me._rightGrid.DefaultCellStyle = DataGridViewCellStyle4
        Me._rightGrid.Location = New System.Drawing.Point(576, 42)
        Me._rightGrid.Name = "_rightGrid"
        Me._rightGrid.RowHeadersWidth = 25
        Me._rightGrid.Size = New System.Drawing.Size(560, 543)
        Me._rightGrid.TabIndex = 4
        '
        '_toLabel
        '
        Me._toLabel.AutoSize = True
        Me._toLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toLabel.ForeColor = System.Drawing.Color.Black
        Me._toLabel.Location = New System.Drawing.Point(181, 15)
        Me._toLabel.Name = "_toLabel"
        Me._toLabel.Size = New System.Drawing.Size(51, 13)
        Me._toLabel.TabIndex = 108
        Me._toLabel.Text = "To Date"
        '
        '_fromLabel
        '
        Me._fromLabel.AutoSize = True
        Me._fromLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromLabel.ForeColor = System.Drawing.Color.Black
        Me._fromLabel.Location = New System.Drawing.Point(9, 15)
        Me._fromLabel.Name = "_fromLabel"
        Me._fromLabel.Size = New System.Drawing.Size(67, 13)
        Me._fromLabel.TabIndex = 107
        Me._fromLabel.Text = "From Date"
        '
        '_toDatePicker
        '
        Me._toDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me._toDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._toDatePicker.Location = New System.Drawing.Point(239, 11)
        Me._toDatePicker.Name = "_toDatePicker"
        Me._toDatePicker.Size = New System.Drawing.Size(93, 21)
        Me._toDatePicker.TabIndex = 106
        '
        '_fromDatePicker
        '
        Me._fromDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me._fromDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._fromDatePicker.Location = New System.Drawing.Point(82, 11)
        Me._fromDatePicker.Name = "_fromDatePicker"
        Me._fromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me._fromDatePicker.TabIndex = 105
        '
        '_printButton
        '
        Me._printButton.BackColor = System.Drawing.SystemColors.Control
        Me._printButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._printButton.Image = CType(ImageResources._7_GIF, System.Drawing.Image)
        Me._printButton.Location = New System.Drawing.Point(420, 7)
        Me._printButton.Name = "_printButton"
        Me._printButton.Size = New System.Drawing.Size(79, 29)
        Me._printButton.TabIndex = 110
        Me._printButton.Text = "&Print"
        Me._printButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._printButton.UseVisualStyleBackColor = False
        '
        '_closeButton
        '
        Me._closeButton.BackColor = System.Drawing.SystemColors.Control
        Me._closeButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Image = CType(ImageResources._8_GIF, System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(502, 7)
        Me._closeButton.Name = "_closeButton"
        Me._closeButton.Size = New System.Drawing.Size(72, 29)
        Me._closeButton.TabIndex = 111
        Me._closeButton.Text = "&Close"
        Me._closeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._closeButton.UseVisualStyleBackColor = False
        '
        '_refreshButton
        '
        Me._refreshButton.BackColor = System.Drawing.SystemColors.Control
        Me._refreshButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshButton.Image = CType(ImageResources._4_GIF, System.Drawing.Image)
        Me._refreshButton.Location = New System.Drawing.Point(338, 7)
        Me._refreshButton.Name = "_refreshButton"
        Me._refreshButton.Size = New System.Drawing.Size(79, 29)
        Me._refreshButton.TabIndex = 109
        Me._refreshButton.Text = "&Refresh"
        Me._refreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._refreshButton.UseVisualStyleBackColor = False
        '
        '_totalTextBox
        '
        Me._totalTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._totalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._totalTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalTextBox.Location = New System.Drawing.Point(1012, 15)
        Me._totalTextBox.MaxLength = 25
        Me._totalTextBox.Name = "_totalTextBox"
        Me._totalTextBox.Size = New System.Drawing.Size(120, 23)
        Me._totalTextBox.TabIndex = 112
        Me._totalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_totalLabel
        '
        Me._totalLabel.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalLabel.ForeColor = System.Drawing.Color.Black
        Me._totalLabel.Location = New System.Drawing.Point(886, 15)
        Me._totalLabel.Name = "_totalLabel"
        Me._totalLabel.Size = New System.Drawing.Size(120, 23)
        Me._totalLabel.TabIndex = 113
        Me._totalLabel.Text = "Supplier Code : "
        Me._totalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_hideZeroCheckBox
        '
        Me._hideZeroCheckBox.AutoSize = True
        Me._hideZeroCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me._hideZeroCheckBox.Location = New System.Drawing.Point(580, 14)
        Me._hideZeroCheckBox.Name = "_hideZeroCheckBox"
        Me._hideZeroCheckBox.Size = New System.Drawing.Size(137, 17)
        Me._hideZeroCheckBox.TabIndex = 180
        Me._hideZeroCheckBox.TabStop = False
        Me._hideZeroCheckBox.Text = "hide Zero Entries"
        Me._hideZeroCheckBox.UseVisualStyleBackColor = True
        '
        '_leftIdColumn
        '
        Me._leftIdColumn.HeaderText = "Item Code"
        Me._leftIdColumn.Name = "_leftIdColumn"
        Me._leftIdColumn.Visible = False
        '
        '_leftKeyColumn
        '
        Me._leftKeyColumn.HeaderText = "UomCode"
        Me._leftKeyColumn.Name = "_leftKeyColumn"
        Me._leftKeyColumn.Visible = False
        '
        '_leftGroupColumn
        '
        Me._leftGroupColumn.HeaderText = "ItemGrpID"
        Me._leftGroupColumn.Name = "_leftGroupColumn"
        Me._leftGroupColumn.ReadOnly = True
        Me._leftGroupColumn.Visible = False
        '
        '_leftNameColumn
        '
        Me._leftNameColumn.HeaderText = ""
        Me._leftNameColumn.Name = "_leftNameColumn"
        Me._leftNameColumn.ReadOnly = True
        Me._leftNameColumn.Visible = False
        '
        '_leftDescriptionColumn
        '
        Me._leftDescriptionColumn.HeaderText = "Entry No"
        Me._leftDescriptionColumn.Name = "_leftDescriptionColumn"
        Me._leftDescriptionColumn.ReadOnly = True
        Me._leftDescriptionColumn.Width = 400
        '
        '_leftDebitColumn
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._leftDebitColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me._leftDebitColumn.HeaderText = "Date"
        Me._leftDebitColumn.Name = "_leftDebitColumn"
        Me._leftDebitColumn.ReadOnly = True
        Me._leftDebitColumn.Visible = False
        '
        '_leftCreditColumn
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._leftCreditColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me._leftCreditColumn.HeaderText = "Cost (lots)"
        Me._leftCreditColumn.Name = "_leftCreditColumn"
        Me._leftCreditColumn.ReadOnly = True
        Me._leftCreditColumn.Visible = False
        '
        '_leftBalanceColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._leftBalanceColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me._leftBalanceColumn.HeaderText = "Cost (flat)"
        Me._leftBalanceColumn.Name = "_leftBalanceColumn"
        Me._leftBalanceColumn.ReadOnly = True
        '
        '_rightIdColumn
        '
        Me._rightIdColumn.HeaderText = "Item Code"
        Me._rightIdColumn.Name = "_rightIdColumn"
        Me._rightIdColumn.Visible = False
        '
        '_rightKeyColumn
        '
        Me._rightKeyColumn.HeaderText = ""
        Me._rightKeyColumn.Name = "_rightKeyColumn"
        Me._rightKeyColumn.Visible = False
        '
        '_rightDateColumn
        '
        Me._rightDateColumn.HeaderText = ""
        Me._rightDateColumn.Name = "_rightDateColumn"
        Me._rightDateColumn.ReadOnly = True
        Me._rightDateColumn.Visible = False
        '
        '_rightNameColumn
        '
        Me._rightNameColumn.HeaderText = ""
        Me._rightNameColumn.Name = "_rightNameColumn"
        Me._rightNameColumn.ReadOnly = True
        Me._rightNameColumn.Visible = False
        '
        '_rightDescriptionColumn
        '
        Me._rightDescriptionColumn.HeaderText = "Entry No"
        Me._rightDescriptionColumn.Name = "_rightDescriptionColumn"
        Me._rightDescriptionColumn.ReadOnly = True
        Me._rightDescriptionColumn.Width = 400
        '
        '_rightDebitColumn
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._rightDebitColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me._rightDebitColumn.HeaderText = ""
        Me._rightDebitColumn.Name = "_rightDebitColumn"
        Me._rightDebitColumn.ReadOnly = True
        Me._rightDebitColumn.Visible = False
        '
        '_rightCreditColumn
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._rightCreditColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me._rightCreditColumn.HeaderText = ""
        Me._rightCreditColumn.Name = "_rightCreditColumn"
        Me._rightCreditColumn.ReadOnly = True
        Me._rightCreditColumn.Visible = False
        '
        '_rightBalanceColumn
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._rightBalanceColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me._rightBalanceColumn.HeaderText = ""
        Me._rightBalanceColumn.Name = "_rightBalanceColumn"
        Me._rightBalanceColumn.ReadOnly = True
        '
        'LedgerComparisonForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 597)
        Me.Controls.Add(Me._hideZeroCheckBox)
        Me.Controls.Add(Me._totalLabel)
        Me.Controls.Add(Me._totalTextBox)
        Me.Controls.Add(Me._printButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._refreshButton)
        Me.Controls.Add(Me._toLabel)
        Me.Controls.Add(Me._fromLabel)
        Me.Controls.Add(Me._toDatePicker)
        Me.Controls.Add(Me._fromDatePicker)
        Me.Controls.Add(Me._rightGrid)
        Me.Controls.Add(Me._leftGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "LedgerComparisonForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier Outstanding & Claims"
        CType(Me._leftGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._rightGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _leftGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _rightGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _toLabel As System.Windows.Forms.Label
    Friend WithEvents _fromLabel As System.Windows.Forms.Label
    Friend WithEvents _toDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _fromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _printButton As System.Windows.Forms.Button
    Friend WithEvents _closeButton As System.Windows.Forms.Button
    Friend WithEvents _refreshButton As System.Windows.Forms.Button
    Friend WithEvents _totalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _totalLabel As System.Windows.Forms.Label
    Friend WithEvents _hideZeroCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _leftIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _leftKeyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _leftGroupColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _leftNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _leftDescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _leftDebitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _leftCreditColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _leftBalanceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rightIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rightKeyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rightDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rightNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rightDescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rightDebitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rightCreditColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rightBalanceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

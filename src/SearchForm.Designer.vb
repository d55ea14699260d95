<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchForm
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
        Dim CellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchForm))
        Me.ResultsGrid = New System.Windows.Forms.DataGridView()
        Me.FieldSelector = New System.Windows.Forms.ComboBox()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SecondaryFilterLabel = New System.Windows.Forms.Label()
        Me.SecondaryFilterBox = New System.Windows.Forms.TextBox()
        Me.PrimaryFilterLabel = New System.Windows.Forms.Label()
        Me.PrimaryFilterBox = New System.Windows.Forms.TextBox()
        Me.FieldSelectorLabel = New System.Windows.Forms.Label()
        Me.EndDateLabel = New System.Windows.Forms.Label()
        Me.StartDateLabel = New System.Windows.Forms.Label()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.CategorySelector = New System.Windows.Forms.ComboBox()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.ActionButton = New System.Windows.Forms.Button()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.AllowUserToResizeRows = False
        CellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.ResultsGrid.AlternatingRowsDefaultCellStyle = CellStyle1
        Me.ResultsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid.Location = New System.Drawing.Point(8, 56)
        Me.ResultsGrid.MultiSelect = False
        Me.ResultsGrid.Name = "DataGridView1"
        Me.ResultsGrid.ReadOnly = True
        Me.ResultsGrid.RowHeadersWidth = 21
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsGrid.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultsGrid.Size = New System.Drawing.Size(927, 540)
        Me.ResultsGrid.TabIndex = 14
        '
        'cb_Search
        '
        Me.FieldSelector.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldSelector.FormattingEnabled = True
        Me.FieldSelector.Location = New System.Drawing.Point(477, 25)
        Me.FieldSelector.Name = "cb_Search"
        Me.FieldSelector.Size = New System.Drawing.Size(184, 21)
        Me.FieldSelector.TabIndex = 359
        '
        'btnBaoCao
        '
        Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
        Me.SearchButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Image = CType(ImageResources.search, System.Drawing.Image)
        Me.SearchButton.Location = New System.Drawing.Point(779, 21)
        Me.SearchButton.Name = "btnBaoCao"
        Me.SearchButton.Size = New System.Drawing.Size(79, 29)
        Me.SearchButton.TabIndex = 360
        Me.SearchButton.Text = "Search"
        Me.SearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SearchButton.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatusLabel.Location = New System.Drawing.Point(5, 600)
        Me.StatusLabel.Name = "Label12"
        Me.StatusLabel.Size = New System.Drawing.Size(110, 15)
        Me.StatusLabel.TabIndex = 364
        Me.StatusLabel.Text = "Order's Amount"
        '
        'Label8
        '
        Me.SecondaryFilterLabel.AutoSize = True
        Me.SecondaryFilterLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryFilterLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondaryFilterLabel.Location = New System.Drawing.Point(335, 9)
        Me.SecondaryFilterLabel.Name = "Label8"
        Me.SecondaryFilterLabel.Size = New System.Drawing.Size(67, 14)
        Me.SecondaryFilterLabel.TabIndex = 363
        Me.SecondaryFilterLabel.Text = "Order number"
        '
        'txtmadh
        '
        Me.SecondaryFilterBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryFilterBox.Location = New System.Drawing.Point(337, 25)
        Me.SecondaryFilterBox.MaxLength = 20
        Me.SecondaryFilterBox.Name = "txtmadh"
        Me.SecondaryFilterBox.Size = New System.Drawing.Size(135, 21)
        Me.SecondaryFilterBox.TabIndex = 358
        '
        'Label13
        '
        Me.PrimaryFilterLabel.AutoSize = True
        Me.PrimaryFilterLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryFilterLabel.ForeColor = System.Drawing.Color.Black
        Me.PrimaryFilterLabel.Location = New System.Drawing.Point(201, 9)
        Me.PrimaryFilterLabel.Name = "Label13"
        Me.PrimaryFilterLabel.Size = New System.Drawing.Size(68, 14)
        Me.PrimaryFilterLabel.TabIndex = 362
        Me.PrimaryFilterLabel.Text = "Delivery note"
        '
        'txtmaso
        '
        Me.PrimaryFilterBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryFilterBox.Location = New System.Drawing.Point(204, 25)
        Me.PrimaryFilterBox.MaxLength = 20
        Me.PrimaryFilterBox.Name = "txtmaso"
        Me.PrimaryFilterBox.Size = New System.Drawing.Size(128, 21)
        Me.PrimaryFilterBox.TabIndex = 357
        '
        'Label14
        '
        Me.FieldSelectorLabel.AutoSize = True
        Me.FieldSelectorLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldSelectorLabel.ForeColor = System.Drawing.Color.Black
        Me.FieldSelectorLabel.Location = New System.Drawing.Point(474, 9)
        Me.FieldSelectorLabel.Name = "Label14"
        Me.FieldSelectorLabel.Size = New System.Drawing.Size(60, 14)
        Me.FieldSelectorLabel.TabIndex = 361
        Me.FieldSelectorLabel.Text = "Customer"
        '
        'Label9
        '
        Me.EndDateLabel.AutoSize = True
        Me.EndDateLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDateLabel.ForeColor = System.Drawing.Color.Black
        Me.EndDateLabel.Location = New System.Drawing.Point(104, 9)
        Me.EndDateLabel.Name = "Label9"
        Me.EndDateLabel.Size = New System.Drawing.Size(48, 14)
        Me.EndDateLabel.TabIndex = 368
        Me.EndDateLabel.Text = "From date"
        '
        'Label11
        '
        Me.StartDateLabel.AutoSize = True
        Me.StartDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDateLabel.ForeColor = System.Drawing.Color.Black
        Me.StartDateLabel.Location = New System.Drawing.Point(5, 9)
        Me.StartDateLabel.Name = "Label11"
        Me.StartDateLabel.Size = New System.Drawing.Size(63, 14)
        Me.StartDateLabel.TabIndex = 367
        Me.StartDateLabel.Text = "Date input"
        '
        'dt_FromDate
        '
        Me.EndDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.EndDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(106, 25)
        Me.EndDatePicker.Name = "dt_FromDate"
        Me.EndDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.EndDatePicker.TabIndex = 366
        '
        'dt_ToDate
        '
        Me.StartDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.StartDatePicker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(8, 25)
        Me.StartDatePicker.Name = "dt_ToDate"
        Me.StartDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.StartDatePicker.TabIndex = 365
        '
        'cboVehicletype
        '
        Me.CategorySelector.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategorySelector.FormattingEnabled = True
        Me.CategorySelector.Items.AddRange(New Object() {"All", "Internal", "External"})
        Me.CategorySelector.Location = New System.Drawing.Point(666, 25)
        Me.CategorySelector.Name = "cboVehicletype"
        Me.CategorySelector.Size = New System.Drawing.Size(96, 21)
        Me.CategorySelector.TabIndex = 369
        '
        'Label10
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(663, 9)
        Me.CategoryLabel.Name = "Label10"
        Me.CategoryLabel.Size = New System.Drawing.Size(74, 14)
        Me.CategoryLabel.TabIndex = 370
        Me.CategoryLabel.Text = "Vehicle type"
        '
        'btnExportExcel
        '
        Me.ActionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActionButton.BackColor = System.Drawing.SystemColors.Control
        Me.ActionButton.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ActionButton.Image = CType(resources.GetObject("btnExportExcel.Image"), System.Drawing.Image)
        Me.ActionButton.Location = New System.Drawing.Point(864, 20)
        Me.ActionButton.Name = "btnExportExcel"
        Me.ActionButton.Size = New System.Drawing.Size(72, 30)
        Me.ActionButton.TabIndex = 371
        Me.ActionButton.Text = "Export"
        Me.ActionButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ActionButton.UseVisualStyleBackColor = False
        '
        'Frm_Rpt_DeliveryRequests
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 621)
        Me.Controls.Add(Me.ActionButton)
        Me.Controls.Add(Me.CategorySelector)
        Me.Controls.Add(Me.CategoryLabel)
        Me.Controls.Add(Me.EndDateLabel)
        Me.Controls.Add(Me.StartDateLabel)
        Me.Controls.Add(Me.EndDatePicker)
        Me.Controls.Add(Me.StartDatePicker)
        Me.Controls.Add(Me.FieldSelector)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.SecondaryFilterLabel)
        Me.Controls.Add(Me.SecondaryFilterBox)
        Me.Controls.Add(Me.PrimaryFilterLabel)
        Me.Controls.Add(Me.PrimaryFilterBox)
        Me.Controls.Add(Me.FieldSelectorLabel)
        Me.Controls.Add(Me.ResultsGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Frm_Rpt_DeliveryRequests"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delivery list"
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ResultsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents FieldSelector As System.Windows.Forms.ComboBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents SecondaryFilterLabel As System.Windows.Forms.Label
    Friend WithEvents SecondaryFilterBox As System.Windows.Forms.TextBox
    Friend WithEvents PrimaryFilterLabel As System.Windows.Forms.Label
    Friend WithEvents PrimaryFilterBox As System.Windows.Forms.TextBox
    Friend WithEvents FieldSelectorLabel As System.Windows.Forms.Label
    Friend WithEvents EndDateLabel As System.Windows.Forms.Label
    Friend WithEvents StartDateLabel As System.Windows.Forms.Label
    Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents CategorySelector As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents ActionButton As System.Windows.Forms.Button
End Class

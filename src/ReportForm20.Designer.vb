<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm20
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me._periodPicker = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me._exportButton = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CcNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CcMode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CcDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CcModeName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TtdcIp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._rateColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Quantity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CcTtwb = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CcTtpc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._countColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CcTB_Per_Shortage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CcTB_Per_Overage = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "As On :"
        '
        '_periodPicker
        '
        Me._periodPicker.CustomFormat = "dd/MMM/yyyy"
        Me._periodPicker.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._periodPicker.Location = New System.Drawing.Point(51, 10)
        Me._periodPicker.Name = "DateTimePicker1"
        Me._periodPicker.Size = New System.Drawing.Size(93, 21)
        Me._periodPicker.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = ImageResources.view
        Me.Button1.Location = New System.Drawing.Point(150, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 29)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&View"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        '_exportButton
        '
        Me._exportButton.BackColor = System.Drawing.SystemColors.Control
        Me._exportButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._exportButton.Image = ImageResources.Excel
        Me._exportButton.Location = New System.Drawing.Point(745, 6)
        Me._exportButton.Name = "Button2"
        Me._exportButton.Size = New System.Drawing.Size(75, 29)
        Me._exportButton.TabIndex = 5
        Me._exportButton.Text = "E&xcel"
        Me._exportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._exportButton.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = ImageResources.neu_print
        Me.Button4.Location = New System.Drawing.Point(826, 6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(79, 29)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "Prin&t"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'btn_Close
        '
        Me.btn_Close.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.Image = ImageResources.close
        Me.btn_Close.Location = New System.Drawing.Point(911, 6)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(72, 29)
        Me.btn_Close.TabIndex = 7
        Me.btn_Close.Text = "&Close"
        Me.btn_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = ImageResources.reset
        Me.Button6.Location = New System.Drawing.Point(235, 6)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(65, 29)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "&Reset"
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button6.UseVisualStyleBackColor = False
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(13, 41)
        Me.GridControl1.MainView = Me._gridView
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(965, 606)
        Me.GridControl1.TabIndex = 149
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CcNo, Me.ToName, Me.CcMode, Me.CcDate, Me.CcModeName, Me.TtdcIp, Me._rateColumn, Me.Quantity, Me.CcTtwb, Me.CcTtpc, Me._countColumn, Me.CcTB_Per_Shortage, Me.CcTB_Per_Overage})
        Me._gridView.GridControl = Me.GridControl1
        Me._gridView.Name = "GridView1"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsBehavior.[ReadOnly] = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        '
        'CcNo
        '
        Me.CcNo.Caption = "CC No"
        Me.CcNo.FieldName = "CcNo"
        Me.CcNo.Name = "CcNo"
        Me.CcNo.OptionsColumn.AllowEdit = False
        Me.CcNo.OptionsColumn.AllowShowHide = False
        Me.CcNo.OptionsColumn.ShowCaption = False
        Me.CcNo.OptionsColumn.ShowInCustomizationForm = False
        Me.CcNo.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[False]
        '
        'ToName
        '
        Me.ToName.Caption = "Transport Name"
        Me.ToName.FieldName = "ToName"
        Me.ToName.Name = "ToName"
        '
        'CcMode
        '
        Me.CcMode.Caption = "CcMode"
        Me.CcMode.FieldName = "CcMode"
        Me.CcMode.Name = "CcMode"
        '
        'CcDate
        '
        Me.CcDate.Caption = "CC Date"
        Me.CcDate.FieldName = "CcDate"
        Me.CcDate.Name = "CcDate"
        Me.CcDate.Visible = True
        Me.CcDate.VisibleIndex = 0
        Me.CcDate.Width = 108
        '
        'CcModeName
        '
        Me.CcModeName.Caption = "Case Name"
        Me.CcModeName.FieldName = "CcModeName"
        Me.CcModeName.Name = "CcModeName"
        Me.CcModeName.Visible = True
        Me.CcModeName.VisibleIndex = 1
        Me.CcModeName.Width = 77
        '
        'TtdcIp
        '
        Me.TtdcIp.Caption = "Product "
        Me.TtdcIp.FieldName = "TtdcIp"
        Me.TtdcIp.Name = "TtdcIp"
        Me.TtdcIp.Visible = True
        Me.TtdcIp.VisibleIndex = 2
        Me.TtdcIp.Width = 108
        '
        '_rateColumn
        '
        Me._rateColumn.Caption = "Grade"
        Me._rateColumn.FieldName = "GradeName"
        Me._rateColumn.Name = "GradeName"
        Me._rateColumn.Visible = True
        Me._rateColumn.VisibleIndex = 3
        Me._rateColumn.Width = 108
        '
        'Quantity
        '
        Me.Quantity.Caption = "T (+) / (-)"
        Me.Quantity.FieldName = "Quantity"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.Visible = True
        Me.Quantity.VisibleIndex = 4
        Me.Quantity.Width = 108
        '
        'CcTtwb
        '
        Me.CcTtwb.Caption = "T (-) / BAGS "
        Me.CcTtwb.FieldName = "CcTtwb"
        Me.CcTtwb.Name = "CcTtwb"
        Me.CcTtwb.Visible = True
        Me.CcTtwb.VisibleIndex = 5
        Me.CcTtwb.Width = 108
        '
        'CcTtpc
        '
        Me.CcTtpc.Caption = "T (-) / PC "
        Me.CcTtpc.FieldName = "CcTtpc"
        Me.CcTtpc.Name = "CcTtpc"
        Me.CcTtpc.Visible = True
        Me.CcTtpc.VisibleIndex = 6
        Me.CcTtpc.Width = 108
        '
        '_countColumn
        '
        Me._countColumn.Caption = "CcModePercent"
        Me._countColumn.FieldName = "CcModePercent"
        Me._countColumn.Name = "CcModePercent"
        '
        'CcTB_Per_Shortage
        '
        Me.CcTB_Per_Shortage.Caption = "TB (-) Shortage"
        Me.CcTB_Per_Shortage.FieldName = "CcTB_Per_Shortage"
        Me.CcTB_Per_Shortage.Name = "CcTB_Per_Shortage"
        Me.CcTB_Per_Shortage.Visible = True
        Me.CcTB_Per_Shortage.VisibleIndex = 7
        Me.CcTB_Per_Shortage.Width = 108
        '
        'CcTB_Per_Overage
        '
        Me.CcTB_Per_Overage.Caption = "TB (+) Overage"
        Me.CcTB_Per_Overage.FieldName = "CcTB_Per_Overage"
        Me.CcTB_Per_Overage.Name = "CcTB_Per_Overage"
        Me.CcTB_Per_Overage.Visible = True
        Me.CcTB_Per_Overage.VisibleIndex = 8
        Me.CcTB_Per_Overage.Width = 114
        '
        'ReportForm20
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 655)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me._exportButton)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._periodPicker)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "ReportForm20"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CC SUMMARY (OWNER SUPPLY) "
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me._periodPicker.KeyPress, AddressOf Me.PeriodPicker_KeyPress
        AddHandler Me.Button1.Click, AddressOf Me.Button1_Click
        AddHandler Me._exportButton.Click, AddressOf Me.ExportButton_Click
        AddHandler Me.Button4.Click, AddressOf Me.Button4_Click
        AddHandler Me.btn_Close.Click, AddressOf Me.btn_Close_Click
        AddHandler Me._gridView.KeyDown, AddressOf Me.GridView_KeyDown
        AddHandler Me._gridView.DoubleClick, AddressOf Me.GridView_DoubleClick
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend Label1 As System.Windows.Forms.Label
    Friend _periodPicker As System.Windows.Forms.DateTimePicker
    Friend Button1 As System.Windows.Forms.Button
    Friend _searchBox As System.Windows.Forms.TextBox
    Friend _exportButton As System.Windows.Forms.Button
    Friend Button4 As System.Windows.Forms.Button
    Friend btn_Close As System.Windows.Forms.Button
    Friend DataGridView1 As System.Windows.Forms.DataGridView
    Friend DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _legacyNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _legacyQuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _legacyAmountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _legacyNoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridView2 As System.Windows.Forms.DataGridView
    Friend DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _detailStatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Button6 As System.Windows.Forms.Button
    Friend GridControl1 As DevExpress.XtraGrid.GridControl
    Friend _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend CcNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend ToName As DevExpress.XtraGrid.Columns.GridColumn
    Friend CcMode As DevExpress.XtraGrid.Columns.GridColumn
    Friend CcDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend _rateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend Quantity As DevExpress.XtraGrid.Columns.GridColumn
    Friend CcTtwb As DevExpress.XtraGrid.Columns.GridColumn
    Friend CcTtpc As DevExpress.XtraGrid.Columns.GridColumn
    Friend _countColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend CcTB_Per_Shortage As DevExpress.XtraGrid.Columns.GridColumn
    Friend CcTB_Per_Overage As DevExpress.XtraGrid.Columns.GridColumn
    Friend CcModeName As DevExpress.XtraGrid.Columns.GridColumn
    Friend TtdcIp As DevExpress.XtraGrid.Columns.GridColumn
End Class

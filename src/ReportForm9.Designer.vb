<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm9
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm9))
        Me.PivotGrid = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.PivotDataSet = New TypedDataSet()
        Me.FirstField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.ColumnField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.SecondField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.ThirdField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.FourthField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.FifthField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.SixthField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.SeventhField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.FilterField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.EighthField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.NinthField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.TenthField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.DataField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.EleventhField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.ExportButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.PrintButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.RefreshButton = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PivotGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PivotDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PivotGrid
        '
        Me.PivotGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PivotGrid.DataMember = "daruiden"
        Me.PivotGrid.DataSource = Me.PivotDataSet
        Me.PivotGrid.Fields.AddRange(New DevExpress.XtraPivotGrid.PivotGridField() {Me.FirstField, Me.ColumnField, Me.SecondField, Me.ThirdField, Me.FourthField, Me.FifthField, Me.SixthField, Me.SeventhField, Me.FilterField, Me.EighthField, Me.NinthField, Me.TenthField, Me.DataField, Me.EleventhField})
        Me.PivotGrid.Location = New System.Drawing.Point(12, 39)
        Me.PivotGrid.Name = "PivotGridControl1"
        Me.PivotGrid.OptionsData.DataProcessingEngine = DevExpress.XtraPivotGrid.PivotDataProcessingEngine.Optimized
        Me.PivotGrid.Size = New System.Drawing.Size(951, 457)
        Me.PivotGrid.TabIndex = 0
        '
        'PivotDataSet
        '
        Me.PivotDataSet.DataSetName = "Ds"
        Me.PivotDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'FirstField
        '
        Me.FirstField.AreaIndex = 0
        Me.FirstField.FieldName = "NGAY_N_X"
        Me.FirstField.Name = "fieldngayxuat"
        '
        'ColumnField
        '
        Me.ColumnField.Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
        Me.ColumnField.AreaIndex = 0
        Me.ColumnField.FieldName = "NameFieldDate"
        Me.ColumnField.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateMonth
        Me.ColumnField.Name = "fieldnam"
        Me.ColumnField.UnboundFieldName = "fieldngayxuat"
        '
        'SecondField
        '
        Me.SecondField.AreaIndex = 1
        Me.SecondField.FieldName = "THANG"
        Me.SecondField.Name = "fieldthang"
        '
        'ThirdField
        '
        Me.ThirdField.AreaIndex = 2
        Me.ThirdField.FieldName = "NGAY"
        Me.ThirdField.Name = "fieldngay"
        '
        'FourthField
        '
        Me.FourthField.AreaIndex = 3
        Me.FourthField.FieldName = "NAME"
        Me.FourthField.Name = "fieldtenBP"
        '
        'FifthField
        '
        Me.FifthField.AreaIndex = 4
        Me.FifthField.FieldName = "TENLOAIHANG"
        Me.FifthField.Name = "fieldtenloaihang"
        '
        'SixthField
        '
        Me.SixthField.AreaIndex = 5
        Me.SixthField.FieldName = "MA_LOAI_HANG"
        Me.SixthField.Name = "fieldloaihang"
        '
        'SeventhField
        '
        Me.SeventhField.AreaIndex = 6
        Me.SeventhField.FieldName = "PHANLOAI"
        Me.SeventhField.Name = "fieldphanloai"
        '
        'FilterField
        '
        Me.FilterField.Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
        Me.FilterField.AreaIndex = 0
        Me.FilterField.FieldName = "Ma_DV"
        Me.FilterField.Name = "fieldmadv"
        '
        'EighthField
        '
        Me.EighthField.AreaIndex = 7
        Me.EighthField.FieldName = "MABAOBI"
        Me.EighthField.Name = "fieldmabaobi"
        '
        'NinthField
        '
        Me.NinthField.AreaIndex = 8
        Me.NinthField.FieldName = "TENGOI"
        Me.NinthField.Name = "fieldtengoi"
        '
        'TenthField
        '
        Me.TenthField.AreaIndex = 9
        Me.TenthField.FieldName = "MA_NCC"
        Me.TenthField.Name = "fieldmancc"
        '
        'DataField
        '
        Me.DataField.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.DataField.AreaIndex = 0
        Me.DataField.FieldName = "SLDN"
        Me.DataField.Name = "fieldSoLuongXuat"
        Me.DataField.SummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Sum
        '
        'EleventhField
        '
        Me.EleventhField.AreaIndex = 10
        Me.EleventhField.FieldName = "ma_sanpham"
        Me.EleventhField.Name = "fieldma_sanpham"
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Appearance.Options.UseFont = True
        Me.ExportButton.ImageOptions.Image = CType(resources.GetObject("BtnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.ExportButton.Location = New System.Drawing.Point(817, 7)
        Me.ExportButton.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ExportButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ExportButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ExportButton.Name = "BtnExit"
        Me.ExportButton.Size = New System.Drawing.Size(67, 25)
        Me.ExportButton.TabIndex = 109
        Me.ExportButton.Text = "Thoát"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Appearance.Options.UseFont = True
        Me.CloseButton.ImageOptions.Image = CType(resources.GetObject("btnExcel.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(890, 7)
        Me.CloseButton.LookAndFeel.SkinName = "Office 2010 Black"
        Me.CloseButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CloseButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CloseButton.Name = "btnExcel"
        Me.CloseButton.Size = New System.Drawing.Size(72, 25)
        Me.CloseButton.TabIndex = 110
        Me.CloseButton.Text = "Excel"
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Appearance.Options.UseFont = True
        Me.PrintButton.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintButton.Location = New System.Drawing.Point(749, 7)
        Me.PrintButton.LookAndFeel.SkinName = "Office 2010 Black"
        Me.PrintButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.PrintButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PrintButton.Name = "btnPrint"
        Me.PrintButton.Size = New System.Drawing.Size(62, 25)
        Me.PrintButton.TabIndex = 108
        Me.PrintButton.Text = "In"
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(153, 11)
        Me.ToLabel.Name = "Label2"
        Me.ToLabel.Size = New System.Drawing.Size(18, 14)
        Me.ToLabel.TabIndex = 112
        Me.ToLabel.Text = "Đến"
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.ForeColor = System.Drawing.Color.Black
        Me.FromLabel.Location = New System.Drawing.Point(14, 11)
        Me.FromLabel.Name = "Label1"
        Me.FromLabel.Size = New System.Drawing.Size(33, 14)
        Me.FromLabel.TabIndex = 111
        Me.FromLabel.Text = "Từ ngày"
        '
        'ToDatePicker
        '
        Me.ToDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.ToDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDatePicker.Location = New System.Drawing.Point(173, 8)
        Me.ToDatePicker.Name = "DTPDen"
        Me.ToDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.ToDatePicker.TabIndex = 106
        '
        'FromDatePicker
        '
        Me.FromDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.FromDatePicker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(49, 8)
        Me.FromDatePicker.Name = "DTPtu"
        Me.FromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker.TabIndex = 105
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Appearance.Options.UseFont = True
        Me.RefreshButton.ImageOptions.Image = CType(resources.GetObject("btnLoad.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(664, 7)
        Me.RefreshButton.LookAndFeel.SkinName = "Darkroom"
        Me.RefreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.RefreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RefreshButton.Name = "btnLoad"
        Me.RefreshButton.Size = New System.Drawing.Size(79, 25)
        Me.RefreshButton.TabIndex = 107
        Me.RefreshButton.Text = "Tải lại"
        '
        'ReportForm9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(975, 506)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.ToDatePicker)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.PivotGrid)
        Me.Name = "nh"
        Me.Text = "Xuất hàng theo số pivot"
        CType(Me.PivotGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PivotDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.ExportButton.Click, AddressOf Me.ExportButton_Click
        AddHandler Me.CloseButton.Click, AddressOf Me.CloseButton_Click
        AddHandler Me.PrintButton.Click, AddressOf Me.PrintButton_Click
        AddHandler Me.RefreshButton.Click, AddressOf Me.RefreshButton_Click
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend PivotGrid As DevExpress.XtraPivotGrid.PivotGridControl
    Friend PivotDataSet As TypedDataSet
    Friend ExportButton As DevExpress.XtraEditors.SimpleButton
    Friend CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend PrintButton As DevExpress.XtraEditors.SimpleButton
    Friend ToLabel As System.Windows.Forms.Label
    Friend FromLabel As System.Windows.Forms.Label
    Friend ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend RefreshButton As DevExpress.XtraEditors.SimpleButton
    Friend FirstField As DevExpress.XtraPivotGrid.PivotGridField
    Friend ColumnField As DevExpress.XtraPivotGrid.PivotGridField
    Friend SecondField As DevExpress.XtraPivotGrid.PivotGridField
    Friend ThirdField As DevExpress.XtraPivotGrid.PivotGridField
    Friend FourthField As DevExpress.XtraPivotGrid.PivotGridField
    Friend FifthField As DevExpress.XtraPivotGrid.PivotGridField
    Friend SixthField As DevExpress.XtraPivotGrid.PivotGridField
    Friend SeventhField As DevExpress.XtraPivotGrid.PivotGridField
    Friend FilterField As DevExpress.XtraPivotGrid.PivotGridField
    Friend EighthField As DevExpress.XtraPivotGrid.PivotGridField
    Friend NinthField As DevExpress.XtraPivotGrid.PivotGridField
    Friend TenthField As DevExpress.XtraPivotGrid.PivotGridField
    Friend DataField As DevExpress.XtraPivotGrid.PivotGridField
    Friend EleventhField As DevExpress.XtraPivotGrid.PivotGridField
End Class

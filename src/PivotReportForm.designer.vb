<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PivotReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PivotReportForm))
        Me.btn_search = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.btn_search_month = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_search_year = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_excel_dung_so = New DevExpress.XtraEditors.SimpleButton()
        Me.pgc = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.DsReport = New ReportDataSet()
        Me.Field1 = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.Field2 = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.Field3 = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.Field4 = New DevExpress.XtraPivotGrid.PivotGridField()
        Me._rowLabelField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.Field6 = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.Field7 = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.Field8 = New DevExpress.XtraPivotGrid.PivotGridField()
        CType(Me.pgc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_search
        '
        Me.btn_search.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_search.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_search.Appearance.Options.UseFont = True
        Me.btn_search.ImageOptions.Image = CType(resources.GetObject("btn_search.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_search.Location = New System.Drawing.Point(490, 7)
        Me.btn_search.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btn_search.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_search.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_search.Name = "btn_search"
        Me.btn_search.Size = New System.Drawing.Size(79, 25)
        Me.btn_search.TabIndex = 2
        Me.btn_search.Text = "Tìm"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(154, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 14)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "--"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 14)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "Từ ngày"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(174, 8)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(93, 21)
        Me.DateTimePicker1.TabIndex = 1
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(50, 8)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(93, 21)
        Me.DateTimePicker2.TabIndex = 0
        '
        'btn_search_month
        '
        Me.btn_search_month.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_search_month.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_search_month.Appearance.Options.UseFont = True
        Me.btn_search_month.ImageOptions.Image = CType(resources.GetObject("btn_search_month.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_search_month.Location = New System.Drawing.Point(575, 7)
        Me.btn_search_month.LookAndFeel.SkinName = "Office 2010 Black"
        Me.btn_search_month.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_search_month.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_search_month.Name = "btn_search_month"
        Me.btn_search_month.Size = New System.Drawing.Size(62, 25)
        Me.btn_search_month.TabIndex = 3
        Me.btn_search_month.Text = "Tháng"
        '
        'btn_search_year
        '
        Me.btn_search_year.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_search_year.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_search_year.Appearance.Options.UseFont = True
        Me.btn_search_year.ImageOptions.Image = CType(resources.GetObject("btn_search_year.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_search_year.Location = New System.Drawing.Point(716, 7)
        Me.btn_search_year.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btn_search_year.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_search_year.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_search_year.Name = "btn_search_year"
        Me.btn_search_year.Size = New System.Drawing.Size(72, 25)
        Me.btn_search_year.TabIndex = 5
        Me.btn_search_year.Text = "Tất cả"
        '
        'btn_excel_dung_so
        '
        Me.btn_excel_dung_so.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_excel_dung_so.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_excel_dung_so.Appearance.Options.UseFont = True
        Me.btn_excel_dung_so.ImageOptions.Image = CType(resources.GetObject("btn_excel_dung_so.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_excel_dung_so.Location = New System.Drawing.Point(643, 7)
        Me.btn_excel_dung_so.LookAndFeel.SkinName = "Office 2010 Black"
        Me.btn_excel_dung_so.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_excel_dung_so.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_excel_dung_so.Name = "btn_excel_dung_so"
        Me.btn_excel_dung_so.Size = New System.Drawing.Size(67, 25)
        Me.btn_excel_dung_so.TabIndex = 4
        Me.btn_excel_dung_so.Text = "Excel"
        '
        'pgc
        '
        Me.pgc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgc.Appearance.GrandTotalCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pgc.Appearance.GrandTotalCell.Options.UseFont = True
        Me.pgc.Appearance.RowHeaderArea.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pgc.Appearance.RowHeaderArea.Options.UseFont = True
        Me.pgc.Appearance.SelectedCell.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pgc.Appearance.SelectedCell.Options.UseFont = True
        Me.pgc.DataMember = "StockOut_Data"
        Me.pgc.DataSource = Me.DsReport
        Me.pgc.Fields.AddRange(New DevExpress.XtraPivotGrid.PivotGridField() {Me.Field1, Me.Field2, Me.Field3, Me.Field4, Me._rowLabelField, Me.Field6, Me.Field7, Me.Field8})
        Me.pgc.Location = New System.Drawing.Point(12, 39)
        Me.pgc.LookAndFeel.SkinName = "Lilian"
        Me.pgc.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pgc.Name = "pgc"
        Me.pgc.OptionsData.DataProcessingEngine = DevExpress.XtraPivotGrid.PivotDataProcessingEngine.Optimized
        Me.pgc.Size = New System.Drawing.Size(776, 402)
        Me.pgc.TabIndex = 6
        '
        'DsReport
        '
        Me.DsReport.DataSetName = "ds_report"
        Me.DsReport.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Field1
        '
        Me.Field1.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.Field1.AreaIndex = 0
        Me.Field1.FieldName = "oName"
        Me.Field1.Name = "Field1"
        Me.Field1.SummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Count
        '
        'Field2
        '
        Me.Field2.Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
        Me.Field2.AreaIndex = 0
        Me.Field2.FieldName = "TrackingCode"
        Me.Field2.Name = "Field2"
        '
        'Field3
        '
        Me.Field3.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.Field3.AreaIndex = 1
        Me.Field3.FieldName = "WayName"
        Me.Field3.Name = "Field3"
        '
        'Field4
        '
        Me.Field4.AreaIndex = 0
        Me.Field4.FieldName = "LastStateId"
        Me.Field4.Name = "Field4"
        '
        '_rowLabelField
        '
        Me._rowLabelField.AreaIndex = 1
        Me._rowLabelField.FieldName = "WayId"
        Me._rowLabelField.Name = "Field5"
        '
        'Field6
        '
        Me.Field6.Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
        Me.Field6.AreaIndex = 1
        Me.Field6.FieldName = "oId"
        Me.Field6.Name = "Field6"
        '
        'Field7
        '
        Me.Field7.Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
        Me.Field7.AreaIndex = 0
        Me.Field7.FieldName = "LastStateName"
        Me.Field7.Name = "Field7"
        '
        'Field8
        '
        Me.Field8.AreaIndex = 2
        Me.Field8.FieldName = "Date"
        Me.Field8.Name = "Field8"
        '
        'PivotReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.btn_excel_dung_so)
        Me.Controls.Add(Me.btn_search_year)
        Me.Controls.Add(Me.btn_search_month)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.btn_search)
        Me.Controls.Add(Me.pgc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "rpt_khachhang_lannao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chỉ số đơn hàng ẩn/hiện"
        CType(Me.pgc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsReport, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.btn_search.Click, AddressOf Me.btn_search_Click
        AddHandler Me.btn_search_month.Click, AddressOf Me.btn_search_month_Click
        AddHandler Me.btn_search_year.Click, AddressOf Me.close_form_Click
        AddHandler Me.btn_excel_dung_so.Click, AddressOf Me.btn_excel_dung_so_Click
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend pgc As DevExpress.XtraPivotGrid.PivotGridControl
    Friend btn_search As DevExpress.XtraEditors.SimpleButton
    Friend DsReport As ReportDataSet
    Friend Label1 As System.Windows.Forms.Label
    Friend Label3 As System.Windows.Forms.Label
    Friend DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend btn_search_month As DevExpress.XtraEditors.SimpleButton
    Friend btn_search_year As DevExpress.XtraEditors.SimpleButton
    Friend btn_excel_dung_so As DevExpress.XtraEditors.SimpleButton
    Friend Field1 As DevExpress.XtraPivotGrid.PivotGridField
    Friend Field2 As DevExpress.XtraPivotGrid.PivotGridField
    Friend Field3 As DevExpress.XtraPivotGrid.PivotGridField
    Friend Field4 As DevExpress.XtraPivotGrid.PivotGridField
    Friend _rowLabelField As DevExpress.XtraPivotGrid.PivotGridField
    Friend Field6 As DevExpress.XtraPivotGrid.PivotGridField
    Friend Field7 As DevExpress.XtraPivotGrid.PivotGridField
    Friend Field8 As DevExpress.XtraPivotGrid.PivotGridField
End Class

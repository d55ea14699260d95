<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesPivotForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalesPivotForm))
        Me.btnShow = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpBC_DenNgay = New System.Windows.Forms.DateTimePicker()
        Me.dtpBC_TuNgay = New System.Windows.Forms.DateTimePicker()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton()
        Me.PivotGridControl1 = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.scNhatKyCongTac = New TypedDataSet()
        Me.fMaKH = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.fTenKH = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.fNgay_DoanhSo = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.fNgay_ChiPhi = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.fNgay_CongNo = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.FifthField = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.fMySub = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.fDoanhSo = New DevExpress.XtraPivotGrid.PivotGridField()
        CType(Me.PivotGridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scNhatKyCongTac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShow.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.Appearance.Options.UseFont = True
        Me.btnShow.ImageOptions.Image = CType(resources.GetObject("btnShow.ImageOptions.Image"), System.Drawing.Image)
        Me.btnShow.Location = New System.Drawing.Point(490, 7)
        Me.btnShow.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnShow.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnShow.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(79, 25)
        Me.btnShow.TabIndex = 2
        Me.btnShow.Text = "Show"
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
        Me.Label1.Text = "Đến"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 14)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "Từ  :"
        '
        'dtpBC_DenNgay
        '
        Me.dtpBC_DenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtpBC_DenNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBC_DenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBC_DenNgay.Location = New System.Drawing.Point(174, 8)
        Me.dtpBC_DenNgay.Name = "dtpBC_DenNgay"
        Me.dtpBC_DenNgay.Size = New System.Drawing.Size(93, 21)
        Me.dtpBC_DenNgay.TabIndex = 1
        '
        'dtpBC_TuNgay
        '
        Me.dtpBC_TuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtpBC_TuNgay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBC_TuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBC_TuNgay.Location = New System.Drawing.Point(50, 8)
        Me.dtpBC_TuNgay.Name = "dtpBC_TuNgay"
        Me.dtpBC_TuNgay.Size = New System.Drawing.Size(93, 21)
        Me.dtpBC_TuNgay.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Appearance.Options.UseFont = True
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(575, 7)
        Me.btnPrint.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnPrint.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnPrint.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(62, 25)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "In báo cáo"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.ImageOptions.Image = CType(resources.GetObject("btnClose.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(716, 7)
        Me.btnClose.LookAndFeel.SkinName = "Office 2010 Black"
        Me.btnClose.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnClose.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Appearance.Options.UseFont = True
        Me.btnExport.ImageOptions.Image = CType(resources.GetObject("btnExport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(643, 7)
        Me.btnExport.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnExport.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnExport.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(67, 25)
        Me.btnExport.TabIndex = 4
        Me.btnExport.Text = "Export"
        '
        'PivotGridControl1
        '
        Me.PivotGridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PivotGridControl1.Appearance.GrandTotalCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PivotGridControl1.Appearance.GrandTotalCell.Options.UseFont = True
        Me.PivotGridControl1.Appearance.RowHeaderArea.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PivotGridControl1.Appearance.RowHeaderArea.Options.UseFont = True
        Me.PivotGridControl1.Appearance.SelectedCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PivotGridControl1.Appearance.SelectedCell.Options.UseFont = True
        Me.PivotGridControl1.DataMember = "DoanhSo"
        Me.PivotGridControl1.DataSource = Me.scNhatKyCongTac
        Me.PivotGridControl1.Fields.AddRange(New DevExpress.XtraPivotGrid.PivotGridField() {Me.fMaKH, Me.fTenKH, Me.fNgay_DoanhSo, Me.fNgay_ChiPhi, Me.fNgay_CongNo, Me.FifthField, Me.fMySub, Me.fDoanhSo})
        Me.PivotGridControl1.Location = New System.Drawing.Point(12, 39)
        Me.PivotGridControl1.LookAndFeel.SkinName = "McSkin"
        Me.PivotGridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PivotGridControl1.Name = "PivotGridControl1"
        Me.PivotGridControl1.OptionsData.DataProcessingEngine = DevExpress.XtraPivotGrid.PivotDataProcessingEngine.Optimized
        Me.PivotGridControl1.Size = New System.Drawing.Size(776, 402)
        Me.PivotGridControl1.TabIndex = 6
        '
        'scNhatKyCongTac
        '
        Me.scNhatKyCongTac.DataSetName = "scNhatKyCongTac"
        Me.scNhatKyCongTac.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'fMaKH
        '
        Me.fMaKH.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.fMaKH.AreaIndex = 0
        Me.fMaKH.FieldName = "MaKH"
        Me.fMaKH.Name = "fMaKH"
        Me.fMaKH.SummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Count
        '
        'fTenKH
        '
        Me.fTenKH.Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
        Me.fTenKH.AreaIndex = 0
        Me.fTenKH.FieldName = "TenKH"
        Me.fTenKH.Name = "fTenKH"
        '
        'fNgay_DoanhSo
        '
        Me.fNgay_DoanhSo.Area = DevExpress.XtraPivotGrid.PivotArea.FilterArea
        Me.fNgay_DoanhSo.AreaIndex = 2
        Me.fNgay_DoanhSo.FieldName = "Ngay_DoanhSo"
        Me.fNgay_DoanhSo.Name = "fNgay_DoanhSo"
        '
        'fNgay_ChiPhi
        '
        Me.fNgay_ChiPhi.AreaIndex = 0
        Me.fNgay_ChiPhi.FieldName = "Ngay_ChiPhi"
        Me.fNgay_ChiPhi.Name = "fNgay_ChiPhi"
        '
        'fNgay_CongNo
        '
        Me.fNgay_CongNo.AreaIndex = 1
        Me.fNgay_CongNo.FieldName = "Ngay_CongNo"
        Me.fNgay_CongNo.Name = "fNgay_CongNo"
        '
        'FifthField
        '
        Me.FifthField.Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
        Me.FifthField.AreaIndex = 1
        Me.FifthField.FieldName = "LoaiKhachHang"
        Me.FifthField.Name = "fLoaiKhachHang"
        '
        'fMySub
        '
        Me.fMySub.Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
        Me.fMySub.AreaIndex = 0
        Me.fMySub.FieldName = "MySub"
        Me.fMySub.Name = "fMySub"
        '
        'fDoanhSo
        '
        Me.fDoanhSo.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.fDoanhSo.AreaIndex = 1
        Me.fDoanhSo.FieldName = "DoanhSo"
        Me.fDoanhSo.Name = "fDoanhSo"
        '
        'SalesPivotForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpBC_DenNgay)
        Me.Controls.Add(Me.dtpBC_TuNgay)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.PivotGridControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "rptDoanhSo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Doanh số"
        CType(Me.PivotGridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scNhatKyCongTac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PivotGridControl1 As DevExpress.XtraPivotGrid.PivotGridControl
    Friend WithEvents btnShow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents scNhatKyCongTac As TypedDataSet
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpBC_DenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpBC_TuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fMaKH As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents fTenKH As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents fNgay_DoanhSo As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents fNgay_ChiPhi As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents fNgay_CongNo As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents FifthField As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents fMySub As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents fDoanhSo As DevExpress.XtraPivotGrid.PivotGridField
End Class

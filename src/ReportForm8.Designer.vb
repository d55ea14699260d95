<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm8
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm8))
        Me.dgv = New DevExpress.XtraGrid.GridControl()
        Me.ReportView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ExportButton = New DevExpress.XtraEditors.SimpleButton()
        Me.btnsave = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_Prive = New DevExpress.XtraEditors.SimpleButton()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_end = New System.Windows.Forms.DateTimePicker()
        Me.FromPicker = New System.Windows.Forms.DateTimePicker()
        Me.RefreshButton = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv.Location = New System.Drawing.Point(8, 41)
        Me.dgv.LookAndFeel.SkinName = "Office 2013"
        Me.dgv.LookAndFeel.UseDefaultLookAndFeel = False
        Me.dgv.MainView = Me.ReportView
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(968, 513)
        Me.dgv.TabIndex = 3
        Me.dgv.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ReportView})
        '
        'ReportView
        '
        Me.ReportView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportView.Appearance.HeaderPanel.Options.UseFont = True
        Me.ReportView.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportView.Appearance.Row.Options.UseFont = True
        Me.ReportView.GridControl = Me.dgv
        Me.ReportView.Name = "gv1"
        Me.ReportView.OptionsBehavior.Editable = False
        Me.ReportView.OptionsBehavior.ReadOnly = True
        Me.ReportView.OptionsCustomization.AllowGroup = False
        Me.ReportView.OptionsMenu.EnableFooterMenu = False
        Me.ReportView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.ReportView.OptionsView.ShowAutoFilterRow = True
        Me.ReportView.OptionsView.ShowFooter = True
        Me.ReportView.OptionsView.ShowGroupPanel = False
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Appearance.Options.UseFont = True
        Me.ExportButton.ImageOptions.Image = CType(resources.GetObject("btnexcel.ImageOptions.Image"), System.Drawing.Image)
        Me.ExportButton.Location = New System.Drawing.Point(829, 11)
        Me.ExportButton.LookAndFeel.SkinName = "Rainy Day"
        Me.ExportButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ExportButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ExportButton.Name = "btnexcel"
        Me.ExportButton.Size = New System.Drawing.Size(67, 25)
        Me.ExportButton.TabIndex = 5
        Me.ExportButton.Text = "Excel"
        '
        'btnsave
        '
        Me.btnsave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsave.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsave.Appearance.Options.UseFont = True
        Me.btnsave.ImageOptions.Image = CType(resources.GetObject("btnsave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnsave.Location = New System.Drawing.Point(902, 11)
        Me.btnsave.LookAndFeel.SkinName = "Seven Classic"
        Me.btnsave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnsave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(72, 25)
        Me.btnsave.TabIndex = 6
        Me.btnsave.Text = "Lưu"
        '
        'btn_Prive
        '
        Me.btn_Prive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Prive.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Prive.Appearance.Options.UseFont = True
        Me.btn_Prive.ImageOptions.Image = CType(resources.GetObject("btn_Prive.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_Prive.Location = New System.Drawing.Point(761, 11)
        Me.btn_Prive.LookAndFeel.SkinName = "Rainy Day"
        Me.btn_Prive.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_Prive.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_Prive.Name = "btn_Prive"
        Me.btn_Prive.Size = New System.Drawing.Size(62, 25)
        Me.btn_Prive.TabIndex = 4
        Me.btn_Prive.Text = "In"
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(149, 16)
        Me.ToLabel.Name = "Label2"
        Me.ToLabel.Size = New System.Drawing.Size(19, 15)
        Me.ToLabel.TabIndex = 202
        Me.ToLabel.Text = "Tới"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 15)
        Me.Label1.TabIndex = 201
        Me.Label1.Text = "Từ "
        '
        'dtp_end
        '
        Me.dtp_end.CustomFormat = "dd/MM/yyyy"
        Me.dtp_end.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_end.Location = New System.Drawing.Point(173, 12)
        Me.dtp_end.Name = "dtp_end"
        Me.dtp_end.Size = New System.Drawing.Size(93, 23)
        Me.dtp_end.TabIndex = 1
        '
        'FromPicker
        '
        Me.FromPicker.CustomFormat = "dd/MM/yyyy"
        Me.FromPicker.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromPicker.Location = New System.Drawing.Point(46, 12)
        Me.FromPicker.Name = "dtp_start"
        Me.FromPicker.Size = New System.Drawing.Size(93, 23)
        Me.FromPicker.TabIndex = 0
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Appearance.Options.UseFont = True
        Me.RefreshButton.ImageOptions.Image = CType(resources.GetObject("btnHienThi.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(676, 11)
        Me.RefreshButton.LookAndFeel.SkinName = "Seven Classic"
        Me.RefreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.RefreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RefreshButton.Name = "btnHienThi"
        Me.RefreshButton.Size = New System.Drawing.Size(79, 25)
        Me.RefreshButton.TabIndex = 2
        Me.RefreshButton.Text = "Hiển thị"
        '
        'ReportForm8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btn_Prive)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtp_end)
        Me.Controls.Add(Me.FromPicker)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.dgv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "nc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lịch sử đổ dầu"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgv As DevExpress.XtraGrid.GridControl
    Friend WithEvents ReportView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ExportButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnsave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Prive As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents FromPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents RefreshButton As DevExpress.XtraEditors.SimpleButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RptPrintingSale_History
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptPrintingSale_History))
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._exportButton = New DevExpress.XtraEditors.SimpleButton()
        Me._dataGrid = New DevExpress.XtraGrid.GridControl()
        Me.grvw_main = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._keyColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._nameColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._valueColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._detailColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvw_main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("cmdPrint.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me._closeButton.Location = New System.Drawing.Point(78, 574)
        Me._closeButton.Name = "cmdPrint"
        Me._closeButton.Size = New System.Drawing.Size(60, 25)
        Me._closeButton.TabIndex = 7
        Me._closeButton.Text = "&Print"
        '
        '_exportButton
        '
        Me._exportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._exportButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me._exportButton.Appearance.Options.UseFont = True
        Me._exportButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me._exportButton.ImageOptions.Image = CType(resources.GetObject("cmdPreview.ImageOptions.Image"), System.Drawing.Image)
        Me._exportButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me._exportButton.Location = New System.Drawing.Point(12, 574)
        Me._exportButton.Name = "cmdPreview"
        Me._exportButton.Size = New System.Drawing.Size(60, 25)
        Me._exportButton.TabIndex = 4
        Me._exportButton.Text = "&Preview"
        '
        '_dataGrid
        '
        Me._dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._dataGrid.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dataGrid.Location = New System.Drawing.Point(12, 12)
        Me._dataGrid.LookAndFeel.SkinName = "Blue"
        Me._dataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._dataGrid.MainView = Me.grvw_main
        Me._dataGrid.Name = "grv_main"
        Me._dataGrid.Size = New System.Drawing.Size(960, 557)
        Me._dataGrid.TabIndex = 29
        Me._dataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvw_main})
        '
        'grvw_main
        '
        Me.grvw_main.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvw_main.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvw_main.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvw_main.Appearance.Row.Options.UseFont = True
        Me.grvw_main.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me._keyColumn, Me._nameColumn, Me._valueColumn, Me._detailColumn})
        Me.grvw_main.GridControl = Me._dataGrid
        Me.grvw_main.GroupPanelText = "Move a column here to use it for the Grouping setting"
        Me.grvw_main.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.grvw_main.Name = "grvw_main"
        Me.grvw_main.OptionsCustomization.AllowGroup = False
        Me.grvw_main.OptionsMenu.EnableFooterMenu = False
        Me.grvw_main.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.grvw_main.OptionsView.ShowAutoFilterRow = True
        Me.grvw_main.OptionsView.ShowFooter = True
        Me.grvw_main.OptionsView.ShowGroupPanel = False
        '
        '_keyColumn
        '
        Me._keyColumn.Caption = "No"
        Me._keyColumn.FieldName = "STT"
        Me._keyColumn.Name = "grcl_main"
        '
        '_nameColumn
        '
        Me._nameColumn.Caption = "Tên bộ phận"
        Me._nameColumn.FieldName = "Name"
        Me._nameColumn.Name = "grcl_Name"
        Me._nameColumn.OptionsColumn.AllowEdit = False
        Me._nameColumn.OptionsColumn.AllowFocus = False
        Me._nameColumn.OptionsColumn.ReadOnly = True
        Me._nameColumn.Visible = True
        Me._nameColumn.VisibleIndex = 0
        Me._nameColumn.Width = 413
        '
        '_valueColumn
        '
        Me._valueColumn.Caption = "Level 1"
        Me._valueColumn.FieldName = "Description"
        Me._valueColumn.Name = "grcl_ParentCode"
        Me._valueColumn.OptionsColumn.AllowEdit = False
        Me._valueColumn.OptionsColumn.AllowFocus = False
        Me._valueColumn.OptionsColumn.ReadOnly = True
        Me._valueColumn.Visible = True
        Me._valueColumn.VisibleIndex = 1
        Me._valueColumn.Width = 264
        '
        '_detailColumn
        '
        Me._detailColumn.Caption = "Level 2"
        Me._detailColumn.FieldName = "EmpCode"
        Me._detailColumn.Name = "grcl_ChildCode"
        Me._detailColumn.Visible = True
        Me._detailColumn.VisibleIndex = 2
        Me._detailColumn.Width = 265
        '
        'RptPrintingSale_History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me._dataGrid)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._exportButton)
        Me.Name = "RptPrintingSale_History"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RptPrintingSale History"
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvw_main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _exportButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _dataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvw_main As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _keyColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _nameColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _valueColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _detailColumn As DevExpress.XtraGrid.Columns.GridColumn
End Class

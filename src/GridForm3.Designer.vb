<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridForm3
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
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GridForm3))
        Me._hintLabel = New System.Windows.Forms.Label()
        Me.DetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.DetailView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TopicGrid = New DevExpress.XtraGrid.GridControl()
        Me.TopicView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ResultGrid = New DevExpress.XtraGrid.GridControl()
        Me.ResultView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.KeyColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NameColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CodeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategoryColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PriceColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.QuantityColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TotalColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TaxColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DiscountColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NetColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailCaptionLabel = New System.Windows.Forms.Label()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ApplyButton = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopicGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopicView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_hintLabel
        '
        Me._hintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._hintLabel.AutoSize = True
        Me._hintLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._hintLabel.Location = New System.Drawing.Point(6, 595)
        Me._hintLabel.Name = "Lb_Info1"
        Me._hintLabel.Size = New System.Drawing.Size(69, 13)
        Me._hintLabel.TabIndex = 10
        Me._hintLabel.Text = "Lb_NameOrg"
        Me._hintLabel.Visible = False
        '
        'DetailGrid
        '
        Me.DetailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DetailGrid.Location = New System.Drawing.Point(9, 331)
        Me.DetailGrid.LookAndFeel.SkinName = "Blue"
        Me.DetailGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DetailGrid.MainView = Me.DetailView
        Me.DetailGrid.Name = "agv_SubRecords"
        Me.DetailGrid.Size = New System.Drawing.Size(278, 252)
        Me.DetailGrid.TabIndex = 77
        Me.DetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailView})
        '
        'DetailView
        '
        Me.DetailView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.DetailView.Appearance.FooterPanel.Options.UseFont = True
        Me.DetailView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.DetailView.Appearance.HeaderPanel.Options.UseFont = True
        Me.DetailView.Appearance.Row.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.DetailView.Appearance.Row.Options.UseFont = True
        Me.DetailView.GridControl = Me.DetailGrid
        Me.DetailView.Name = "agw_SubView"
        Me.DetailView.OptionsBehavior.Editable = False
        Me.DetailView.OptionsSelection.MultiSelect = True
        Me.DetailView.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.DetailView.OptionsView.ShowAutoFilterRow = True
        Me.DetailView.OptionsView.ShowFooter = True
        Me.DetailView.OptionsView.ShowGroupPanel = False
        '
        'TopicGrid
        '
        Me.TopicGrid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode1.RelationName = "Level1"
        Me.TopicGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.TopicGrid.Location = New System.Drawing.Point(9, 12)
        Me.TopicGrid.LookAndFeel.SkinName = "Blue"
        Me.TopicGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TopicGrid.MainView = Me.TopicView
        Me.TopicGrid.Name = "age_MatRec"
        Me.TopicGrid.Size = New System.Drawing.Size(278, 284)
        Me.TopicGrid.TabIndex = 10
        Me.TopicGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TopicView})
        '
        'TopicView
        '
        Me.TopicView.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TopicView.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TopicView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.TopicView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TopicView.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TopicView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.TopicView.Appearance.FooterPanel.Font = New System.Drawing.Font("Impact", 11.25!)
        Me.TopicView.Appearance.FooterPanel.Options.UseFont = True
        Me.TopicView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.TopicView.Appearance.HeaderPanel.Options.UseFont = True
        Me.TopicView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!)
        Me.TopicView.Appearance.Row.Options.UseFont = True
        Me.TopicView.GridControl = Me.TopicGrid
        Me.TopicView.GroupPanelText = "age_MatRec"
        Me.TopicView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.TopicView.Name = "agx_MatView"
        Me.TopicView.OptionsBehavior.Editable = False
        Me.TopicView.OptionsCustomization.AllowGroup = False
        Me.TopicView.OptionsMenu.EnableFooterMenu = False
        Me.TopicView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.TopicView.OptionsView.ShowAutoFilterRow = True
        Me.TopicView.OptionsView.ShowFooter = True
        Me.TopicView.OptionsView.ShowGroupPanel = False
        '
        'ResultGrid
        '
        Me.ResultGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResultGrid.Location = New System.Drawing.Point(293, 12)
        Me.ResultGrid.LookAndFeel.SkinName = "Caramel"
        Me.ResultGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ResultGrid.MainView = Me.ResultView
        Me.ResultGrid.Name = "agb_FindRec"
        Me.ResultGrid.Size = New System.Drawing.Size(689, 571)
        Me.ResultGrid.TabIndex = 78
        Me.ResultGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ResultView})
        '
        'ResultView
        '
        Me.ResultView.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ResultView.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ResultView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.ResultView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ResultView.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ResultView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.ResultView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ResultView.Appearance.FooterPanel.Options.UseFont = True
        Me.ResultView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!)
        Me.ResultView.Appearance.HeaderPanel.Options.UseFont = True
        Me.ResultView.Appearance.Row.Font = New System.Drawing.Font("Impact", 11.25!)
        Me.ResultView.Appearance.Row.Options.UseFont = True
        Me.ResultView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.KeyColumn, Me.NameColumn, Me.CodeColumn, Me.CategoryColumn, Me.PriceColumn, Me.QuantityColumn, Me.TotalColumn, Me.TaxColumn, Me.DiscountColumn, Me.NetColumn})
        Me.ResultView.GridControl = Me.ResultGrid
        Me.ResultView.Name = "agc_Find"
        Me.ResultView.OptionsSelection.MultiSelect = True
        Me.ResultView.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.ResultView.OptionsView.ShowAutoFilterRow = True
        Me.ResultView.OptionsView.ShowFooter = True
        Me.ResultView.OptionsView.ShowGroupPanel = False
        '
        'KeyColumn
        '
        Me.KeyColumn.Caption = "Subs_Number"
        Me.KeyColumn.FieldName = "YearPeriod"
        Me.KeyColumn.Name = "YearPeriod"
        Me.KeyColumn.OptionsColumn.ReadOnly = True
        '
        'NameColumn
        '
        Me.NameColumn.Caption = "Subs_DateBegin"
        Me.NameColumn.FieldName = "Reg_Id"
        Me.NameColumn.Name = "Reg_Id"
        Me.NameColumn.OptionsColumn.AllowEdit = False
        Me.NameColumn.OptionsColumn.AllowFocus = False
        Me.NameColumn.OptionsColumn.ReadOnly = True
        Me.NameColumn.Visible = True
        Me.NameColumn.VisibleIndex = 1
        Me.NameColumn.Width = 170
        '
        'CodeColumn
        '
        Me.CodeColumn.Caption = "Subs_Period"
        Me.CodeColumn.FieldName = "Subs_Id"
        Me.CodeColumn.Name = "clm_Subs_Id"
        Me.CodeColumn.OptionsColumn.AllowEdit = False
        Me.CodeColumn.OptionsColumn.AllowFocus = False
        Me.CodeColumn.OptionsColumn.ReadOnly = True
        '
        'CategoryColumn
        '
        Me.CategoryColumn.Caption = "Subs_Summa"
        Me.CategoryColumn.FieldName = "CarName"
        Me.CategoryColumn.Name = "Subs_Summa"
        Me.CategoryColumn.OptionsColumn.AllowEdit = False
        Me.CategoryColumn.OptionsColumn.AllowFocus = False
        Me.CategoryColumn.OptionsColumn.ReadOnly = True
        Me.CategoryColumn.Visible = True
        Me.CategoryColumn.VisibleIndex = 2
        Me.CategoryColumn.Width = 113
        '
        'PriceColumn
        '
        Me.PriceColumn.Caption = "Car_Name"
        Me.PriceColumn.FieldName = "Marka"
        Me.PriceColumn.Name = "clm_Marka"
        Me.PriceColumn.OptionsColumn.AllowEdit = False
        Me.PriceColumn.OptionsColumn.AllowFocus = False
        Me.PriceColumn.OptionsColumn.ReadOnly = True
        '
        'QuantityColumn
        '
        Me.QuantityColumn.Caption = "Subs_BegDate"
        Me.QuantityColumn.FieldName = "Subs_BegDate"
        Me.QuantityColumn.Name = "clm_YearPeriod"
        Me.QuantityColumn.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.QuantityColumn.Visible = True
        Me.QuantityColumn.VisibleIndex = 3
        Me.QuantityColumn.Width = 56
        '
        'TotalColumn
        '
        Me.TotalColumn.Caption = "Subs_EndDate"
        Me.TotalColumn.FieldName = "Subs_EndDate"
        Me.TotalColumn.Name = "clm_Calculator"
        Me.TotalColumn.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.TotalColumn.Visible = True
        Me.TotalColumn.VisibleIndex = 4
        Me.TotalColumn.Width = 56
        '
        'TaxColumn
        '
        Me.TaxColumn.Caption = "Car_SummaMat"
        Me.TaxColumn.FieldName = "Car_SummaMat"
        Me.TaxColumn.Name = "clm_Rate"
        Me.TaxColumn.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.TaxColumn.Visible = True
        Me.TaxColumn.VisibleIndex = 5
        Me.TaxColumn.Width = 56
        '
        'DiscountColumn
        '
        Me.DiscountColumn.Caption = "Car_OpisWork"
        Me.DiscountColumn.FieldName = "Car_OpisWork"
        Me.DiscountColumn.Name = "clm_MatPeriod"
        Me.DiscountColumn.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.DiscountColumn.Visible = True
        Me.DiscountColumn.VisibleIndex = 6
        Me.DiscountColumn.Width = 56
        '
        'NetColumn
        '
        Me.NetColumn.Caption = "Res"
        Me.NetColumn.FieldName = "Summa"
        Me.NetColumn.Name = "Summa"
        Me.NetColumn.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.NetColumn.Visible = True
        Me.NetColumn.VisibleIndex = 7
        Me.NetColumn.Width = 50
        '
        'DetailCaptionLabel
        '
        Me.DetailCaptionLabel.AutoSize = True
        Me.DetailCaptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailCaptionLabel.Location = New System.Drawing.Point(6, 312)
        Me.DetailCaptionLabel.Name = "Lb_Info2"
        Me.DetailCaptionLabel.Size = New System.Drawing.Size(98, 13)
        Me.DetailCaptionLabel.TabIndex = 79
        Me.DetailCaptionLabel.Text = "Lb_SubsNameDate"
        '
        'CountLabel
        '
        Me.CountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CountLabel.AutoSize = True
        Me.CountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.Location = New System.Drawing.Point(290, 599)
        Me.CountLabel.Name = "lb_Items"
        Me.CountLabel.Size = New System.Drawing.Size(44, 13)
        Me.CountLabel.TabIndex = 80
        Me.CountLabel.Text = "Reg_Id"
        Me.CountLabel.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CloseButton.Appearance.Options.UseFont = True
        Me.CloseButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.CloseButton.ImageOptions.Image = CType(resources.GetObject("Bt_CheckFind.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.CloseButton.Location = New System.Drawing.Point(922, 589)
        Me.CloseButton.Name = "Bt_CheckFind"
        Me.CloseButton.Size = New System.Drawing.Size(60, 25)
        Me.CloseButton.TabIndex = 82
        Me.CloseButton.Text = "Find"
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ApplyButton.Appearance.Options.UseFont = True
        Me.ApplyButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.ApplyButton.ImageOptions.Image = CType(resources.GetObject("Bt_PrnPrev.ImageOptions.Image"), System.Drawing.Image)
        Me.ApplyButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.ApplyButton.Location = New System.Drawing.Point(856, 589)
        Me.ApplyButton.Name = "Bt_PrnPrev"
        Me.ApplyButton.Size = New System.Drawing.Size(60, 25)
        Me.ApplyButton.TabIndex = 81
        Me.ApplyButton.Text = "Print"
        '
        'GridForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 621)
        Me.Controls.Add(Me._hintLabel)
        Me.Controls.Add(Me.DetailGrid)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.CountLabel)
        Me.Controls.Add(Me.DetailCaptionLabel)
        Me.Controls.Add(Me.ResultGrid)
        Me.Controls.Add(Me.TopicGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GridForm3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Список материалов"
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopicGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopicView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _hintLabel As System.Windows.Forms.Label
    Friend WithEvents TopicGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents TopicView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DetailGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents DetailView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ResultGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ResultView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DetailCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ApplyButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NameColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CategoryColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PriceColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents QuantityColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TotalColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TaxColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DiscountColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NetColumn As DevExpress.XtraGrid.Columns.GridColumn
End Class

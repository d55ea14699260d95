<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Transport_Information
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Transport_Information))
        Me.GridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportExcelItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColumnsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedIdLabel = New System.Windows.Forms.Label()
        Me.SearchGroup = New System.Windows.Forms.GroupBox()
        Me.NumberLabel = New System.Windows.Forms.Label()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.DetailTextBox = New System.Windows.Forms.TextBox()
        Me.SourceTextBox = New System.Windows.Forms.TextBox()
        Me.SourceLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.ImportFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.DataGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RefreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DeleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.NewButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.KeyFilterBox = New System.Windows.Forms.TextBox()
        Me.CodeFilterBox = New System.Windows.Forms.TextBox()
        Me.KeyFilterLabel = New System.Windows.Forms.Label()
        Me.GridMenu.SuspendLayout()
        Me.SearchGroup.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridMenu
        '
        Me.GridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportExcelItem, Me.ImportItem, Me.ColumnsItem})
        Me.GridMenu.Name = "GridMenu"
        Me.GridMenu.Size = New System.Drawing.Size(230, 70)
        '
        'ExportExcelItem
        '
        Me.ExportExcelItem.Name = "ExportExcelItem"
        Me.ExportExcelItem.Size = New System.Drawing.Size(229, 22)
        Me.ExportExcelItem.Text = "Export To Excel(.xlsx) F5"
        Me.ExportExcelItem.Visible = False
        '
        'ImportItem
        '
        Me.ImportItem.Name = "ImportItem"
        Me.ImportItem.Size = New System.Drawing.Size(229, 22)
        Me.ImportItem.Text = "Import From Excel"
        Me.ImportItem.Visible = False
        '
        'ColumnsItem
        '
        Me.ColumnsItem.Name = "ColumnsItem"
        Me.ColumnsItem.Size = New System.Drawing.Size(229, 22)
        Me.ColumnsItem.Text = "表示の切り替え   F4"
        '
        'SelectedIdLabel
        '
        Me.SelectedIdLabel.AutoSize = True
        Me.SelectedIdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedIdLabel.ForeColor = System.Drawing.Color.Black
        Me.SelectedIdLabel.Location = New System.Drawing.Point(402, 461)
        Me.SelectedIdLabel.Name = "SelectedIdLabel"
        Me.SelectedIdLabel.Size = New System.Drawing.Size(58, 13)
        Me.SelectedIdLabel.TabIndex = 73
        Me.SelectedIdLabel.Text = "TextBox1"
        Me.SelectedIdLabel.Visible = False
        '
        'SearchGroup
        '
        Me.SearchGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchGroup.Controls.Add(Me.NumberLabel)
        Me.SearchGroup.Controls.Add(Me.SearchTextBox)
        Me.SearchGroup.Controls.Add(Me.DetailLabel)
        Me.SearchGroup.Controls.Add(Me.DetailTextBox)
        Me.SearchGroup.Controls.Add(Me.SourceTextBox)
        Me.SearchGroup.Controls.Add(Me.SourceLabel)
        Me.SearchGroup.Controls.Add(Me.CodeTextBox)
        Me.SearchGroup.Controls.Add(Me.CodeLabel)
        Me.SearchGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchGroup.Location = New System.Drawing.Point(6, 1)
        Me.SearchGroup.Name = "SearchGroup"
        Me.SearchGroup.Size = New System.Drawing.Size(968, 156)
        Me.SearchGroup.TabIndex = 1
        Me.SearchGroup.TabStop = False
        Me.SearchGroup.Text = "Master Detail"
        '
        'NumberLabel
        '
        Me.NumberLabel.AutoSize = True
        Me.NumberLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberLabel.ForeColor = System.Drawing.Color.Black
        Me.NumberLabel.Location = New System.Drawing.Point(13, 61)
        Me.NumberLabel.Name = "NumberLabel"
        Me.NumberLabel.Size = New System.Drawing.Size(31, 18)
        Me.NumberLabel.TabIndex = 175
        Me.NumberLabel.Text = "Name"
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTextBox.Location = New System.Drawing.Point(86, 25)
        Me.SearchTextBox.MaxLength = 10
        Me.SearchTextBox.Name = "SearchTextBox"
        Me.SearchTextBox.Size = New System.Drawing.Size(89, 26)
        Me.SearchTextBox.TabIndex = 0
        Me.SearchTextBox.Tag = ""
        '
        'DetailLabel
        '
        Me.DetailLabel.AutoSize = True
        Me.DetailLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailLabel.Location = New System.Drawing.Point(13, 125)
        Me.DetailLabel.Name = "DetailLabel"
        Me.DetailLabel.Size = New System.Drawing.Size(57, 18)
        Me.DetailLabel.TabIndex = 174
        Me.DetailLabel.Text = "Remark"
        '
        'DetailTextBox
        '
        Me.DetailTextBox.Font = New System.Drawing.Font("Malgun Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox.Location = New System.Drawing.Point(86, 121)
        Me.DetailTextBox.MaxLength = 30
        Me.DetailTextBox.Name = "DetailTextBox"
        Me.DetailTextBox.Size = New System.Drawing.Size(186, 26)
        Me.DetailTextBox.TabIndex = 3
        Me.DetailTextBox.Tag = "Transport_Place_6I_Code"
        '
        'SourceTextBox
        '
        Me.SourceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.SourceTextBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceTextBox.Location = New System.Drawing.Point(86, 89)
        Me.SourceTextBox.MaxLength = 30
        Me.SourceTextBox.Name = "SourceTextBox"
        Me.SourceTextBox.ReadOnly = True
        Me.SourceTextBox.Size = New System.Drawing.Size(186, 26)
        Me.SourceTextBox.TabIndex = 2
        Me.SourceTextBox.Tag = "Transport_Place_A3"
        '
        'SourceLabel
        '
        Me.SourceLabel.AutoSize = True
        Me.SourceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceLabel.ForeColor = System.Drawing.Color.Black
        Me.SourceLabel.Location = New System.Drawing.Point(13, 93)
        Me.SourceLabel.Name = "SourceLabel"
        Me.SourceLabel.Size = New System.Drawing.Size(39, 18)
        Me.SourceLabel.TabIndex = 43
        Me.SourceLabel.Text = "주소"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Font = New System.Drawing.Font("Malgun Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(86, 57)
        Me.CodeTextBox.MaxLength = 30
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(186, 26)
        Me.CodeTextBox.TabIndex = 1
        Me.CodeTextBox.Tag = "Transport_Place_NA4"
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Malgun Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(13, 29)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(39, 18)
        Me.CodeLabel.TabIndex = 39
        Me.CodeLabel.Text = "코드:"
        '
        'ImportFileDialog
        '
        Me.ImportFileDialog.FileName = "OpenFileDialog1"
        '
        'DataGrid
        '
        Me.DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid.ContextMenuStrip = Me.GridMenu
        Me.DataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.Location = New System.Drawing.Point(6, 163)
        Me.DataGrid.LookAndFeel.SkinName = "Money Twins"
        Me.DataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DataGrid.MainView = Me.GridView
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Size = New System.Drawing.Size(968, 360)
        Me.DataGrid.TabIndex = 8
        Me.DataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Malgun Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.GridView.Appearance.Row.Options.UseFont = True
        Me.GridView.GridControl = Me.DataGrid
        Me.GridView.GroupPanelText = "Drop a column header here to group by that column"
        Me.GridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.Editable = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsMenu.EnableFooterMenu = False
        Me.GridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridView.OptionsView.ShowAutoFilterRow = True
        Me.GridView.OptionsView.ShowFooter = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Appearance.Font = New System.Drawing.Font("Malgun Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Appearance.Options.UseFont = True
        Me.RefreshButton.ImageOptions.Image = CType(resources.GetObject("RefreshButton.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(895, 529)
        Me.RefreshButton.LookAndFeel.SkinName = "Sharp Plus"
        Me.RefreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.RefreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(79, 25)
        Me.RefreshButton.TabIndex = 7
        Me.RefreshButton.Text = "Search"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Appearance.Options.UseFont = True
        Me.CloseButton.ImageOptions.Image = CType(resources.GetObject("CloseButton.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(364, 529)
        Me.CloseButton.LookAndFeel.SkinName = "Novel Dark Side"
        Me.CloseButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CloseButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(69, 25)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Text = "Close"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Appearance.Options.UseFont = True
        Me.CancelButton.ImageOptions.Image = CType(resources.GetObject("CancelButton.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(283, 529)
        Me.CancelButton.LookAndFeel.SkinName = "Dark Side"
        Me.CancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(76, 25)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "Cancel"
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Appearance.Options.UseFont = True
        Me.DeleteButton.ImageOptions.Image = CType(resources.GetObject("DeleteButton.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(202, 529)
        Me.DeleteButton.LookAndFeel.SkinName = "Sharp Plus"
        Me.DeleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.DeleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(76, 25)
        Me.DeleteButton.TabIndex = 4
        Me.DeleteButton.Text = "Delete"
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Appearance.Options.UseFont = True
        Me.SaveButton.ImageOptions.Image = CType(resources.GetObject("SaveButton.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(135, 529)
        Me.SaveButton.LookAndFeel.SkinName = "Novel Dark Side"
        Me.SaveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SaveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(62, 25)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "Save"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("EditButton.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(71, 529)
        Me.EditButton.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(58, 25)
        Me.EditButton.TabIndex = 2
        Me.EditButton.Text = "Modify"
        '
        'NewButton
        '
        Me.NewButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NewButton.Appearance.Font = New System.Drawing.Font("Malgun Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewButton.Appearance.Options.UseFont = True
        Me.NewButton.ImageOptions.Image = CType(resources.GetObject("NewButton.ImageOptions.Image"), System.Drawing.Image)
        Me.NewButton.Location = New System.Drawing.Point(6, 529)
        Me.NewButton.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.NewButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.NewButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(60, 25)
        Me.NewButton.TabIndex = 0
        Me.NewButton.Text = "New"
        '
        'TotalLabel
        '
        Me.TotalLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalLabel.Location = New System.Drawing.Point(591, 533)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(31, 18)
        Me.TotalLabel.TabIndex = 179
        Me.TotalLabel.Text = "Name"
        '
        'KeyFilterBox
        '
        Me.KeyFilterBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KeyFilterBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyFilterBox.Location = New System.Drawing.Point(494, 529)
        Me.KeyFilterBox.MaxLength = 10
        Me.KeyFilterBox.Name = "KeyFilterBox"
        Me.KeyFilterBox.Size = New System.Drawing.Size(89, 26)
        Me.KeyFilterBox.TabIndex = 176
        Me.KeyFilterBox.Tag = ""
        '
        'CodeFilterBox
        '
        Me.CodeFilterBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CodeFilterBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeFilterBox.Location = New System.Drawing.Point(627, 529)
        Me.CodeFilterBox.MaxLength = 30
        Me.CodeFilterBox.Name = "CodeFilterBox"
        Me.CodeFilterBox.Size = New System.Drawing.Size(132, 26)
        Me.CodeFilterBox.TabIndex = 177
        Me.CodeFilterBox.Tag = "Transport_Vehicle_Code"
        '
        'KeyFilterLabel
        '
        Me.KeyFilterLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KeyFilterLabel.AutoSize = True
        Me.KeyFilterLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyFilterLabel.ForeColor = System.Drawing.Color.Black
        Me.KeyFilterLabel.Location = New System.Drawing.Point(452, 533)
        Me.KeyFilterLabel.Name = "KeyFilterLabel"
        Me.KeyFilterLabel.Size = New System.Drawing.Size(39, 18)
        Me.KeyFilterLabel.TabIndex = 178
        Me.KeyFilterLabel.Text = "No."
        '
        'Transport_Information
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 560)
        Me.Controls.Add(Me.TotalLabel)
        Me.Controls.Add(Me.KeyFilterBox)
        Me.Controls.Add(Me.CodeFilterBox)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.KeyFilterLabel)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.NewButton)
        Me.Controls.Add(Me.SelectedIdLabel)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.SearchGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Transport_Information"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transport_Master_Detail"
        Me.GridMenu.ResumeLayout(False)
        Me.SearchGroup.ResumeLayout(False)
        Me.SearchGroup.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SelectedIdLabel As System.Windows.Forms.Label
    Friend WithEvents SearchGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SourceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SourceLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents GridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportExcelItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RefreshButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend Shadows WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NewButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ColumnsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NumberLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents KeyFilterBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeFilterBox As System.Windows.Forms.TextBox
    Friend WithEvents KeyFilterLabel As System.Windows.Forms.Label
End Class

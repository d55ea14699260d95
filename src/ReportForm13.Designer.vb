<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm13
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MainGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SecondaryGrid = New DevExpress.XtraGrid.GridControl()
        Me.SecondaryGridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SecondaryGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondaryGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BottomGrid = New DevExpress.XtraGrid.GridControl()
        Me.BottomGridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BottomGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.SideGrid = New DevExpress.XtraGrid.GridControl()
        Me.SideGridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SideGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SideGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.SecondaryGroup = New System.Windows.Forms.GroupBox()
        Me.SideGroup = New System.Windows.Forms.GroupBox()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainGridContextMenu.SuspendLayout()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondaryGridContextMenu.SuspendLayout()
        CType(Me.SecondaryGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BottomGridContextMenu.SuspendLayout()
        CType(Me.BottomGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SideGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SideGridContextMenu.SuspendLayout()
        CType(Me.SideGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondaryGroup.SuspendLayout()
        Me.SideGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainGrid
        '
        Me.MainGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.ContextMenuStrip = Me.MainGridContextMenu
        Me.MainGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGrid.Location = New System.Drawing.Point(5, 38)
        Me.MainGrid.LookAndFeel.SkinName = "The Asphalt World"
        Me.MainGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.Size = New System.Drawing.Size(1074, 223)
        Me.MainGrid.TabIndex = 5
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridContextMenu
        '
        Me.MainGridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainGridMenuItem})
        Me.MainGridContextMenu.Name = "MainGridContextMenu"
        Me.MainGridContextMenu.Size = New System.Drawing.Size(138, 26)
        '
        'MainGridMenuItem
        '
        Me.MainGridMenuItem.Name = "MainGridMenuItem"
        Me.MainGridMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.MainGridMenuItem.Text = "salvar layout"
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.MainGridView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.MainGridView.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsBehavior.Editable = False
        Me.MainGridView.OptionsBehavior.ReadOnly = True
        Me.MainGridView.OptionsCustomization.AllowGroup = False
        Me.MainGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.MainGridView.OptionsMenu.EnableFooterMenu = False
        Me.MainGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.MainGridView.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.MainGridView.OptionsView.ShowAutoFilterRow = True
        Me.MainGridView.OptionsView.ShowFooter = True
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        'SecondaryGrid
        '
        Me.SecondaryGrid.ContextMenuStrip = Me.SecondaryGridContextMenu
        Me.SecondaryGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryGrid.Location = New System.Drawing.Point(5, 19)
        Me.SecondaryGrid.LookAndFeel.SkinName = "The Asphalt World"
        Me.SecondaryGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SecondaryGrid.MainView = Me.SecondaryGridView
        Me.SecondaryGrid.Name = "SecondaryGrid"
        Me.SecondaryGrid.Size = New System.Drawing.Size(703, 209)
        Me.SecondaryGrid.TabIndex = 4
        Me.SecondaryGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.SecondaryGridView})
        '
        'SecondaryGridContextMenu
        '
        Me.SecondaryGridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SecondaryGridMenuItem})
        Me.SecondaryGridContextMenu.Name = "SecondaryGridContextMenu"
        Me.SecondaryGridContextMenu.Size = New System.Drawing.Size(138, 26)
        '
        'SecondaryGridMenuItem
        '
        Me.SecondaryGridMenuItem.Name = "SecondaryGridMenuItem"
        Me.SecondaryGridMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.SecondaryGridMenuItem.Text = "salvar layout"
        '
        'SecondaryGridView
        '
        Me.SecondaryGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.SecondaryGridView.GridControl = Me.SecondaryGrid
        Me.SecondaryGridView.Name = "SecondaryGridView"
        Me.SecondaryGridView.OptionsBehavior.Editable = False
        Me.SecondaryGridView.OptionsBehavior.ReadOnly = True
        Me.SecondaryGridView.OptionsCustomization.AllowGroup = False
        Me.SecondaryGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.SecondaryGridView.OptionsMenu.EnableFooterMenu = False
        Me.SecondaryGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.SecondaryGridView.OptionsView.ShowAutoFilterRow = True
        Me.SecondaryGridView.OptionsView.ShowFooter = True
        Me.SecondaryGridView.OptionsView.ShowGroupPanel = False
        '
        'BottomGrid
        '
        Me.BottomGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BottomGrid.ContextMenuStrip = Me.BottomGridContextMenu
        Me.BottomGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomGrid.Location = New System.Drawing.Point(5, 502)
        Me.BottomGrid.LookAndFeel.SkinName = "The Asphalt World"
        Me.BottomGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BottomGrid.MainView = Me.BottomGridView
        Me.BottomGrid.Name = "BottomGrid"
        Me.BottomGrid.Size = New System.Drawing.Size(1074, 153)
        Me.BottomGrid.TabIndex = 7
        Me.BottomGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BottomGridView})
        '
        'BottomGridContextMenu
        '
        Me.BottomGridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BottomGridMenuItem})
        Me.BottomGridContextMenu.Name = "BottomGridContextMenu"
        Me.BottomGridContextMenu.Size = New System.Drawing.Size(138, 26)
        '
        'BottomGridMenuItem
        '
        Me.BottomGridMenuItem.Name = "BottomGridMenuItem"
        Me.BottomGridMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.BottomGridMenuItem.Text = "salvar layout"
        '
        'BottomGridView
        '
        Me.BottomGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.BottomGridView.GridControl = Me.BottomGrid
        Me.BottomGridView.Name = "BottomGridView"
        Me.BottomGridView.OptionsBehavior.Editable = False
        Me.BottomGridView.OptionsBehavior.ReadOnly = True
        Me.BottomGridView.OptionsCustomization.AllowGroup = False
        Me.BottomGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.BottomGridView.OptionsMenu.EnableFooterMenu = False
        Me.BottomGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.BottomGridView.OptionsView.ShowAutoFilterRow = True
        Me.BottomGridView.OptionsView.ShowFooter = True
        Me.BottomGridView.OptionsView.ShowGroupPanel = False
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = ImageResources.icons8_delete_partial
        Me.CloseButton.Location = New System.Drawing.Point(1000, 5)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(79, 29)
        Me.CloseButton.TabIndex = 4
        Me.CloseButton.Text = "fechar"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Image = ImageResources.export_24x24
        Me.ExportButton.Location = New System.Drawing.Point(917, 5)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(79, 29)
        Me.ExportButton.TabIndex = 3
        Me.ExportButton.Text = "exportar"
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'SideGrid
        '
        Me.SideGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SideGrid.ContextMenuStrip = Me.SideGridContextMenu
        Me.SideGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SideGrid.Location = New System.Drawing.Point(6, 19)
        Me.SideGrid.LookAndFeel.SkinName = "The Asphalt World"
        Me.SideGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SideGrid.MainView = Me.SideGridView
        Me.SideGrid.Name = "SideGrid"
        Me.SideGrid.Size = New System.Drawing.Size(341, 209)
        Me.SideGrid.TabIndex = 6
        Me.SideGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.SideGridView})
        '
        'SideGridContextMenu
        '
        Me.SideGridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SideGridMenuItem})
        Me.SideGridContextMenu.Name = "SideGridContextMenu"
        Me.SideGridContextMenu.Size = New System.Drawing.Size(138, 26)
        '
        'SideGridMenuItem
        '
        Me.SideGridMenuItem.Name = "SideGridMenuItem"
        Me.SideGridMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.SideGridMenuItem.Text = "salvar layout"
        '
        'SideGridView
        '
        Me.SideGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SideGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.SideGridView.GridControl = Me.SideGrid
        Me.SideGridView.Name = "SideGridView"
        Me.SideGridView.OptionsBehavior.Editable = False
        Me.SideGridView.OptionsBehavior.ReadOnly = True
        Me.SideGridView.OptionsCustomization.AllowGroup = False
        Me.SideGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.SideGridView.OptionsMenu.EnableFooterMenu = False
        Me.SideGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.SideGridView.OptionsView.ShowAutoFilterRow = True
        Me.SideGridView.OptionsView.ShowFooter = True
        Me.SideGridView.OptionsView.ShowGroupPanel = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = ImageResources.refresh_24x24
        Me.RefreshButton.Location = New System.Drawing.Point(834, 5)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(79, 29)
        Me.RefreshButton.TabIndex = 2
        Me.RefreshButton.Text = "exibir"
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'EndDatePicker
        '
        Me.EndDatePicker.Checked = False
        Me.EndDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.EndDatePicker.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(160, 6)
        Me.EndDatePicker.Name = "EndDatePicker"
        Me.EndDatePicker.Size = New System.Drawing.Size(70, 26)
        Me.EndDatePicker.TabIndex = 1
        '
        'StartDatePicker
        '
        Me.StartDatePicker.Checked = False
        Me.StartDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.StartDatePicker.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(47, 6)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.StartDatePicker.Size = New System.Drawing.Size(70, 26)
        Me.StartDatePicker.TabIndex = 0
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.ForeColor = System.Drawing.Color.Black
        Me.ToLabel.Location = New System.Drawing.Point(130, 10)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(22, 18)
        Me.ToLabel.TabIndex = 149
        Me.ToLabel.Text = "até"
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.ForeColor = System.Drawing.Color.Black
        Me.FromLabel.Location = New System.Drawing.Point(2, 10)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(40, 18)
        Me.FromLabel.TabIndex = 148
        Me.FromLabel.Text = "De:"
        '
        'SecondaryGroup
        '
        Me.SecondaryGroup.Controls.Add(Me.SecondaryGrid)
        Me.SecondaryGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryGroup.Location = New System.Drawing.Point(5, 262)
        Me.SecondaryGroup.Name = "SecondaryGroup"
        Me.SecondaryGroup.Size = New System.Drawing.Size(715, 234)
        Me.SecondaryGroup.TabIndex = 150
        Me.SecondaryGroup.TabStop = False
        Me.SecondaryGroup.Text = "Secundário"
        '
        'SideGroup
        '
        Me.SideGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SideGroup.Controls.Add(Me.SideGrid)
        Me.SideGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SideGroup.Location = New System.Drawing.Point(726, 262)
        Me.SideGroup.Name = "SideGroup"
        Me.SideGroup.Size = New System.Drawing.Size(353, 234)
        Me.SideGroup.TabIndex = 151
        Me.SideGroup.TabStop = False
        Me.SideGroup.Text = "Lateral"
        '
        'ReportForm13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 661)
        Me.Controls.Add(Me.SideGroup)
        Me.Controls.Add(Me.SecondaryGroup)
        Me.Controls.Add(Me.EndDatePicker)
        Me.Controls.Add(Me.StartDatePicker)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.BottomGrid)
        Me.Controls.Add(Me.MainGrid)
        Me.Name = "ReportForm13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainGridContextMenu.ResumeLayout(False)
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondaryGridContextMenu.ResumeLayout(False)
        CType(Me.SecondaryGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomGridContextMenu.ResumeLayout(False)
        CType(Me.BottomGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SideGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SideGridContextMenu.ResumeLayout(False)
        CType(Me.SideGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondaryGroup.ResumeLayout(False)
        Me.SideGroup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SecondaryGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents SecondaryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BottomGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents BottomGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents SideGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents SideGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents MainGridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MainGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondaryGridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SecondaryGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BottomGridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BottomGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SideGridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SideGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondaryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SideGroup As System.Windows.Forms.GroupBox
End Class

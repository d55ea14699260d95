<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordsForm))
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizationFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordIdLabel = New System.Windows.Forms.Label()
        Me.InputGroup = New System.Windows.Forms.GroupBox()
        Me.cbbWrhsFrom = New System.Windows.Forms.ComboBox()
        Me.cbbWrhsTo = New System.Windows.Forms.ComboBox()
        Me.cbbWarehouse = New System.Windows.Forms.ComboBox()
        Me.PlanCodeBox = New System.Windows.Forms.TextBox()
        Me.KindLabel = New System.Windows.Forms.Label()
        Me.KindCombo = New System.Windows.Forms.ComboBox()
        Me.ProcessCodeBox = New System.Windows.Forms.TextBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.NotesBox = New System.Windows.Forms.TextBox()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.FaxBox = New System.Windows.Forms.TextBox()
        Me.FaxLabel = New System.Windows.Forms.Label()
        Me.PlanCodeLabel = New System.Windows.Forms.Label()
        Me.txtLotFinish = New System.Windows.Forms.TextBox()
        Me.ZipLabel = New System.Windows.Forms.Label()
        Me.txtLotStart = New System.Windows.Forms.TextBox()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.ProcessCodeLabel = New System.Windows.Forms.Label()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.txtProductionCode = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ImportFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.RecordsGrid = New DevExpress.XtraGrid.GridControl()
        Me.RecordsView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RefreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ExitButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DeleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.GridContextMenu.SuspendLayout()
        Me.InputGroup.SuspendLayout()
        CType(Me.RecordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecordsView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem, Me.DeleteToolStripMenuItem, Me.CustomizationFormToolStripMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(230, 70)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ExportMenuItem.Text = "Export To Microsoft Excel"
        Me.ExportMenuItem.Visible = False
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        Me.DeleteToolStripMenuItem.Visible = False
        '
        'CustomizationFormToolStripMenuItem
        '
        Me.CustomizationFormToolStripMenuItem.Name = "CustomizationFormToolStripMenuItem"
        Me.CustomizationFormToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.CustomizationFormToolStripMenuItem.Text = "Customization Form"
        '
        'RecordIdLabel
        '
        Me.RecordIdLabel.AutoSize = True
        Me.RecordIdLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordIdLabel.ForeColor = System.Drawing.Color.Black
        Me.RecordIdLabel.Location = New System.Drawing.Point(402, 461)
        Me.RecordIdLabel.Name = "RecordIdLabel"
        Me.RecordIdLabel.Size = New System.Drawing.Size(58, 13)
        Me.RecordIdLabel.TabIndex = 73
        Me.RecordIdLabel.Text = "Last Edited"
        Me.RecordIdLabel.Visible = False
        '
        'InputGroup
        '
        Me.InputGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputGroup.Controls.Add(Me.cbbWrhsFrom)
        Me.InputGroup.Controls.Add(Me.cbbWrhsTo)
        Me.InputGroup.Controls.Add(Me.cbbWarehouse)
        Me.InputGroup.Controls.Add(Me.PlanCodeBox)
        Me.InputGroup.Controls.Add(Me.KindLabel)
        Me.InputGroup.Controls.Add(Me.KindCombo)
        Me.InputGroup.Controls.Add(Me.ProcessCodeBox)
        Me.InputGroup.Controls.Add(Me.StatusLabel)
        Me.InputGroup.Controls.Add(Me.NotesBox)
        Me.InputGroup.Controls.Add(Me.NotesLabel)
        Me.InputGroup.Controls.Add(Me.FaxBox)
        Me.InputGroup.Controls.Add(Me.FaxLabel)
        Me.InputGroup.Controls.Add(Me.PlanCodeLabel)
        Me.InputGroup.Controls.Add(Me.txtLotFinish)
        Me.InputGroup.Controls.Add(Me.ZipLabel)
        Me.InputGroup.Controls.Add(Me.txtLotStart)
        Me.InputGroup.Controls.Add(Me.PhoneLabel)
        Me.InputGroup.Controls.Add(Me.CodeBox)
        Me.InputGroup.Controls.Add(Me.CodeLabel)
        Me.InputGroup.Controls.Add(Me.ProcessCodeLabel)
        Me.InputGroup.Controls.Add(Me.RegionLabel)
        Me.InputGroup.Controls.Add(Me.CategoryLabel)
        Me.InputGroup.Controls.Add(Me.AddressBox)
        Me.InputGroup.Controls.Add(Me.AddressLabel)
        Me.InputGroup.Controls.Add(Me.DescriptionBox)
        Me.InputGroup.Controls.Add(Me.DescriptionLabel)
        Me.InputGroup.Controls.Add(Me.txtProductionCode)
        Me.InputGroup.Controls.Add(Me.TitleLabel)
        Me.InputGroup.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputGroup.Location = New System.Drawing.Point(6, 1)
        Me.InputGroup.Name = "InputGroup"
        Me.InputGroup.Size = New System.Drawing.Size(971, 270)
        Me.InputGroup.TabIndex = 1
        Me.InputGroup.TabStop = False
        Me.InputGroup.Text = "Unloading Form"
        '
        'cbbWrhsFrom
        '
        Me.cbbWrhsFrom.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.cbbWrhsFrom.FormattingEnabled = True
        Me.cbbWrhsFrom.Location = New System.Drawing.Point(314, 130)
        Me.cbbWrhsFrom.Name = "cbbWrhsFrom"
        Me.cbbWrhsFrom.Size = New System.Drawing.Size(150, 23)
        Me.cbbWrhsFrom.TabIndex = 6
        Me.cbbWrhsFrom.Tag = "WrhsDescFrom"
        '
        'cbbWrhsTo
        '
        Me.cbbWrhsTo.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.cbbWrhsTo.FormattingEnabled = True
        Me.cbbWrhsTo.Location = New System.Drawing.Point(314, 103)
        Me.cbbWrhsTo.Name = "cbbWrhsTo"
        Me.cbbWrhsTo.Size = New System.Drawing.Size(150, 23)
        Me.cbbWrhsTo.TabIndex = 4
        Me.cbbWrhsTo.Tag = "WrhsCodeTo"
        '
        'cbbWarehouse
        '
        Me.cbbWarehouse.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.cbbWarehouse.FormattingEnabled = True
        Me.cbbWarehouse.Location = New System.Drawing.Point(76, 103)
        Me.cbbWarehouse.Name = "cbbWarehouse"
        Me.cbbWarehouse.Size = New System.Drawing.Size(150, 23)
        Me.cbbWarehouse.TabIndex = 3
        Me.cbbWarehouse.Tag = "WrhsCodeFrom"
        '
        'PlanCodeBox
        '
        Me.PlanCodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PlanCodeBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlanCodeBox.Location = New System.Drawing.Point(314, 157)
        Me.PlanCodeBox.MaxLength = 30
        Me.PlanCodeBox.Name = "PlanCodeBox"
        Me.PlanCodeBox.Size = New System.Drawing.Size(150, 23)
        Me.PlanCodeBox.TabIndex = 8
        Me.PlanCodeBox.Tag = "ItemDesc"
        '
        'KindLabel
        '
        Me.KindLabel.AutoSize = True
        Me.KindLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindLabel.Location = New System.Drawing.Point(249, 213)
        Me.KindLabel.Name = "KindLabel"
        Me.KindLabel.Size = New System.Drawing.Size(58, 18)
        Me.KindLabel.TabIndex = 178
        Me.KindLabel.Text = "Mixing *"
        '
        'KindCombo
        '
        Me.KindCombo.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindCombo.FormattingEnabled = True
        Me.KindCombo.Items.AddRange(New Object() {"INTERNAL", "EXTERNAL", "MANUAL"})
        Me.KindCombo.Location = New System.Drawing.Point(314, 211)
        Me.KindCombo.Name = "KindCombo"
        Me.KindCombo.Size = New System.Drawing.Size(150, 23)
        Me.KindCombo.TabIndex = 12
        '
        'ProcessCodeBox
        '
        Me.ProcessCodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ProcessCodeBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessCodeBox.Location = New System.Drawing.Point(76, 157)
        Me.ProcessCodeBox.MaxLength = 30
        Me.ProcessCodeBox.Name = "ProcessCodeBox"
        Me.ProcessCodeBox.Size = New System.Drawing.Size(150, 23)
        Me.ProcessCodeBox.TabIndex = 7
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(251, 132)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(57, 18)
        Me.StatusLabel.TabIndex = 174
        Me.StatusLabel.Text = "WrhsDescFrom"
        '
        'NotesBox
        '
        Me.NotesBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NotesBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesBox.Location = New System.Drawing.Point(76, 238)
        Me.NotesBox.MaxLength = 50
        Me.NotesBox.Name = "NotesBox"
        Me.NotesBox.Size = New System.Drawing.Size(388, 23)
        Me.NotesBox.TabIndex = 13
        Me.NotesBox.Tag = ""
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesLabel.Location = New System.Drawing.Point(9, 239)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(50, 18)
        Me.NotesLabel.TabIndex = 158
        Me.NotesLabel.Text = "Qty Lux"
        '
        'FaxBox
        '
        Me.FaxBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FaxBox.Location = New System.Drawing.Point(314, 184)
        Me.FaxBox.MaxLength = 10
        Me.FaxBox.Name = "FaxBox"
        Me.FaxBox.Size = New System.Drawing.Size(150, 23)
        Me.FaxBox.TabIndex = 10
        '
        'FaxLabel
        '
        Me.FaxLabel.AutoSize = True
        Me.FaxLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FaxLabel.ForeColor = System.Drawing.Color.Black
        Me.FaxLabel.Location = New System.Drawing.Point(246, 188)
        Me.FaxLabel.Name = "FaxLabel"
        Me.FaxLabel.Size = New System.Drawing.Size(61, 18)
        Me.FaxLabel.TabIndex = 147
        Me.FaxLabel.Text = "Qty Unit"
        '
        'PlanCodeLabel
        '
        Me.PlanCodeLabel.AutoSize = True
        Me.PlanCodeLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlanCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.PlanCodeLabel.Location = New System.Drawing.Point(274, 159)
        Me.PlanCodeLabel.Name = "PlanCodeLabel"
        Me.PlanCodeLabel.Size = New System.Drawing.Size(34, 18)
        Me.PlanCodeLabel.TabIndex = 53
        Me.PlanCodeLabel.Text = ""
        '
        'txtLotFinish
        '
        Me.txtLotFinish.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLotFinish.Location = New System.Drawing.Point(76, 211)
        Me.txtLotFinish.MaxLength = 100
        Me.txtLotFinish.Name = "txtLotFinish"
        Me.txtLotFinish.Size = New System.Drawing.Size(150, 23)
        Me.txtLotFinish.TabIndex = 11
        '
        'ZipLabel
        '
        Me.ZipLabel.AutoSize = True
        Me.ZipLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZipLabel.ForeColor = System.Drawing.Color.Black
        Me.ZipLabel.Location = New System.Drawing.Point(9, 213)
        Me.ZipLabel.Name = "ZipLabel"
        Me.ZipLabel.Size = New System.Drawing.Size(46, 18)
        Me.ZipLabel.TabIndex = 49
        Me.ZipLabel.Text = "Notes"
        '
        'txtLotStart
        '
        Me.txtLotStart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLotStart.Location = New System.Drawing.Point(76, 184)
        Me.txtLotStart.MaxLength = 10
        Me.txtLotStart.Name = "txtLotStart"
        Me.txtLotStart.Size = New System.Drawing.Size(150, 23)
        Me.txtLotStart.TabIndex = 9
        '
        'PhoneLabel
        '
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.PhoneLabel.Location = New System.Drawing.Point(9, 188)
        Me.PhoneLabel.Name = "PhoneLabel"
        Me.PhoneLabel.Size = New System.Drawing.Size(61, 18)
        Me.PhoneLabel.TabIndex = 48
        Me.PhoneLabel.Text = "Lot Start"
        '
        'CodeBox
        '
        Me.CodeBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(76, 130)
        Me.CodeBox.MaxLength = 30
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.Size = New System.Drawing.Size(150, 23)
        Me.CodeBox.TabIndex = 5
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(9, 134)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(56, 18)
        Me.CodeLabel.TabIndex = 46
        Me.CodeLabel.Text = "Qty Bag"
        '
        'ProcessCodeLabel
        '
        Me.ProcessCodeLabel.AutoSize = True
        Me.ProcessCodeLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.ProcessCodeLabel.Location = New System.Drawing.Point(9, 159)
        Me.ProcessCodeLabel.Name = "ProcessCodeLabel"
        Me.ProcessCodeLabel.Size = New System.Drawing.Size(56, 18)
        Me.ProcessCodeLabel.TabIndex = 45
        Me.ProcessCodeLabel.Text = ""
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(268, 105)
        Me.RegionLabel.Name = "RegionLabel"
        Me.RegionLabel.Size = New System.Drawing.Size(39, 18)
        Me.RegionLabel.TabIndex = 43
        Me.RegionLabel.Text = "WrhsCodeTo"
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(9, 107)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(31, 18)
        Me.CategoryLabel.TabIndex = 39
        Me.CategoryLabel.Text = "Wrhs *"
        '
        'AddressBox
        '
        Me.AddressBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(76, 76)
        Me.AddressBox.MaxLength = 100
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.Size = New System.Drawing.Size(388, 23)
        Me.AddressBox.TabIndex = 2
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressLabel.ForeColor = System.Drawing.Color.Black
        Me.AddressLabel.Location = New System.Drawing.Point(9, 80)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(41, 18)
        Me.AddressLabel.TabIndex = 37
        Me.AddressLabel.Text = "Item *"
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionBox.Location = New System.Drawing.Point(76, 49)
        Me.DescriptionBox.MaxLength = 100
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.Size = New System.Drawing.Size(388, 23)
        Me.DescriptionBox.TabIndex = 1
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(9, 53)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(41, 18)
        Me.DescriptionLabel.TabIndex = 34
        Me.DescriptionLabel.Text = "Date *"
        '
        'txtProductionCode
        '
        Me.txtProductionCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProductionCode.Location = New System.Drawing.Point(76, 22)
        Me.txtProductionCode.MaxLength = 50
        Me.txtProductionCode.Name = "txtProductionCode"
        Me.txtProductionCode.Size = New System.Drawing.Size(388, 23)
        Me.txtProductionCode.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(9, 26)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(44, 18)
        Me.TitleLabel.TabIndex = 30
        Me.TitleLabel.Text = "Akun *"
        '
        'ImportFileDialog
        '
        Me.ImportFileDialog.FileName = "OpenFileDialog1"
        '
        'RecordsGrid
        '
        Me.RecordsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RecordsGrid.ContextMenuStrip = Me.GridContextMenu
        Me.RecordsGrid.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordsGrid.Location = New System.Drawing.Point(6, 277)
        Me.RecordsGrid.LookAndFeel.SkinName = "DevExpress Style"
        Me.RecordsGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RecordsGrid.MainView = Me.RecordsView
        Me.RecordsGrid.Name = "RecordsGrid"
        Me.RecordsGrid.Size = New System.Drawing.Size(971, 246)
        Me.RecordsGrid.TabIndex = 8
        Me.RecordsGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.RecordsView})
        '
        'RecordsView
        '
        Me.RecordsView.Appearance.FooterPanel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordsView.Appearance.FooterPanel.Options.UseFont = True
        Me.RecordsView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordsView.Appearance.HeaderPanel.Options.UseFont = True
        Me.RecordsView.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.RecordsView.Appearance.Row.Options.UseFont = True
        Me.RecordsView.GridControl = Me.RecordsGrid
        Me.RecordsView.GroupPanelText = "Drag a column here to group it"
        Me.RecordsView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.RecordsView.Name = "RecordsView"
        Me.RecordsView.OptionsBehavior.Editable = False
        Me.RecordsView.OptionsCustomization.AllowGroup = False
        Me.RecordsView.OptionsMenu.EnableFooterMenu = False
        Me.RecordsView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.RecordsView.OptionsView.ShowAutoFilterRow = True
        Me.RecordsView.OptionsView.ShowFooter = True
        Me.RecordsView.OptionsView.ShowGroupPanel = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Appearance.Options.UseFont = True
        Me.RefreshButton.ImageOptions.Image = CType(resources.GetObject("RefreshButton.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(898, 529)
        Me.RefreshButton.LookAndFeel.SkinName = "DevExpress Style"
        Me.RefreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.RefreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(79, 25)
        Me.RefreshButton.TabIndex = 7
        Me.RefreshButton.Text = "OK"
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Appearance.Options.UseFont = True
        Me.ExitButton.ImageOptions.Image = CType(resources.GetObject("ExitButton.ImageOptions.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(364, 529)
        Me.ExitButton.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.ExitButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ExitButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(69, 25)
        Me.ExitButton.TabIndex = 6
        Me.ExitButton.Text = "Exit"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Appearance.Options.UseFont = True
        Me.CancelButton.ImageOptions.Image = CType(resources.GetObject("CancelButton.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(283, 529)
        Me.CancelButton.LookAndFeel.SkinName = "DevExpress Style"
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
        Me.DeleteButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Appearance.Options.UseFont = True
        Me.DeleteButton.ImageOptions.Image = CType(resources.GetObject("DeleteButton.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(202, 529)
        Me.DeleteButton.LookAndFeel.SkinName = "DevExpress Style"
        Me.DeleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.DeleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(76, 25)
        Me.DeleteButton.TabIndex = 4
        Me.DeleteButton.Text = "Delete"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(135, 529)
        Me.btnSave.LookAndFeel.SkinName = "Xmas (Seasons)"
        Me.btnSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 25)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("EditButton.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(71, 529)
        Me.EditButton.LookAndFeel.SkinName = "DevExpress Style"
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(58, 25)
        Me.EditButton.TabIndex = 2
        Me.EditButton.Text = "Edit"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Appearance.Options.UseFont = True
        Me.btnAdd.ImageOptions.Image = CType(resources.GetObject("btnAdd.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(6, 529)
        Me.btnAdd.LookAndFeel.SkinName = "Stardust"
        Me.btnAdd.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnAdd.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(60, 25)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add"
        '
        'RecordsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 560)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.RecordIdLabel)
        Me.Controls.Add(Me.RecordsGrid)
        Me.Controls.Add(Me.InputGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unloading Form"
        Me.GridContextMenu.ResumeLayout(False)
        Me.InputGroup.ResumeLayout(False)
        Me.InputGroup.PerformLayout()
        CType(Me.RecordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecordsView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RecordIdLabel As System.Windows.Forms.Label
    Friend WithEvents InputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents txtLotFinish As System.Windows.Forms.TextBox
    Friend WithEvents ZipLabel As System.Windows.Forms.Label
    Friend WithEvents txtLotStart As System.Windows.Forms.TextBox
    Friend WithEvents PhoneLabel As System.Windows.Forms.Label
    Friend WithEvents CodeBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents ProcessCodeLabel As System.Windows.Forms.Label
    Friend WithEvents RegionLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents AddressBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents txtProductionCode As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents PlanCodeLabel As System.Windows.Forms.Label
    Friend WithEvents FaxBox As System.Windows.Forms.TextBox
    Friend WithEvents FaxLabel As System.Windows.Forms.Label
    Friend WithEvents NotesBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents ProcessCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents KindLabel As System.Windows.Forms.Label
    Friend WithEvents KindCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PlanCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RecordsGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents RecordsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RefreshButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ExitButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CustomizationFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbbWarehouse As System.Windows.Forms.ComboBox
    Friend WithEvents cbbWrhsFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cbbWrhsTo As System.Windows.Forms.ComboBox
End Class

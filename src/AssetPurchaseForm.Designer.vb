<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AssetPurchaseForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AssetPurchaseForm))
        Me.LabelLookup = New System.Windows.Forms.Label()
        Me.LabelId = New System.Windows.Forms.Label()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.GroupInput = New System.Windows.Forms.GroupBox()
        Me.LabelAmount = New System.Windows.Forms.Label()
        Me.TextAmount = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.TextName = New System.Windows.Forms.TextBox()
        Me.LabelReference = New System.Windows.Forms.Label()
        Me.TextReference = New System.Windows.Forms.TextBox()
        Me.PickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.ComboStatus = New System.Windows.Forms.ComboBox()
        Me.LabelEntryDate = New System.Windows.Forms.Label()
        Me.PickerEntryDate = New System.Windows.Forms.DateTimePicker()
        Me.ComboCategory = New System.Windows.Forms.ComboBox()
        Me.LabelDescription = New System.Windows.Forms.Label()
        Me.TextDescription = New System.Windows.Forms.TextBox()
        Me.LabelFromDate = New System.Windows.Forms.Label()
        Me.PickerReportMonth = New System.Windows.Forms.DateTimePicker()
        Me.LabelReportMonth = New System.Windows.Forms.Label()
        Me.GridResults = New DevExpress.XtraGrid.GridControl()
        Me.MenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItemFormat = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewResults = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ButtonClose = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonSave = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonExport = New DevExpress.XtraEditors.SimpleButton()
        Me.LookupRecord = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelAction = New System.Windows.Forms.Label()
        Me.GroupInput.SuspendLayout()
        CType(Me.GridResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuGrid.SuspendLayout()
        CType(Me.ViewResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookupRecord.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelLookup
        '
        Me.LabelLookup.AutoSize = True
        Me.LabelLookup.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLookup.ForeColor = System.Drawing.Color.Black
        Me.LabelLookup.Location = New System.Drawing.Point(12, 31)
        Me.LabelLookup.Name = "LabelLookup"
        Me.LabelLookup.Size = New System.Drawing.Size(71, 18)
        Me.LabelLookup.TabIndex = 7
        Me.LabelLookup.Text = ""
        '
        'LabelId
        '
        Me.LabelId.AutoSize = True
        Me.LabelId.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId.ForeColor = System.Drawing.Color.Black
        Me.LabelId.Location = New System.Drawing.Point(373, 313)
        Me.LabelId.Name = "LabelId"
        Me.LabelId.Size = New System.Drawing.Size(27, 13)
        Me.LabelId.TabIndex = 59
        Me.LabelId.Text = ""
        Me.LabelId.Visible = False
        '
        'LabelCategory
        '
        Me.LabelCategory.AutoSize = True
        Me.LabelCategory.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCategory.ForeColor = System.Drawing.Color.Black
        Me.LabelCategory.Location = New System.Drawing.Point(335, 31)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(89, 18)
        Me.LabelCategory.TabIndex = 9
        Me.LabelCategory.Text = ""
        '
        'GroupInput
        '
        Me.GroupInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupInput.Controls.Add(Me.LabelAction)
        Me.GroupInput.Controls.Add(Me.LookupRecord)
        Me.GroupInput.Controls.Add(Me.LabelAmount)
        Me.GroupInput.Controls.Add(Me.TextAmount)
        Me.GroupInput.Controls.Add(Me.LabelName)
        Me.GroupInput.Controls.Add(Me.TextName)
        Me.GroupInput.Controls.Add(Me.LabelReference)
        Me.GroupInput.Controls.Add(Me.TextReference)
        Me.GroupInput.Controls.Add(Me.PickerFromDate)
        Me.GroupInput.Controls.Add(Me.LabelStatus)
        Me.GroupInput.Controls.Add(Me.ComboStatus)
        Me.GroupInput.Controls.Add(Me.LabelEntryDate)
        Me.GroupInput.Controls.Add(Me.PickerEntryDate)
        Me.GroupInput.Controls.Add(Me.ComboCategory)
        Me.GroupInput.Controls.Add(Me.LabelDescription)
        Me.GroupInput.Controls.Add(Me.TextDescription)
        Me.GroupInput.Controls.Add(Me.LabelFromDate)
        Me.GroupInput.Controls.Add(Me.LabelLookup)
        Me.GroupInput.Controls.Add(Me.LabelCategory)
        Me.GroupInput.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupInput.Location = New System.Drawing.Point(8, 6)
        Me.GroupInput.Name = "GroupInput"
        Me.GroupInput.Size = New System.Drawing.Size(876, 186)
        Me.GroupInput.TabIndex = 1
        Me.GroupInput.TabStop = False
        Me.GroupInput.Text = ""
        '
        'LabelAmount
        '
        Me.LabelAmount.AutoSize = True
        Me.LabelAmount.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAmount.ForeColor = System.Drawing.Color.Black
        Me.LabelAmount.Location = New System.Drawing.Point(12, 123)
        Me.LabelAmount.Name = "LabelAmount"
        Me.LabelAmount.Size = New System.Drawing.Size(64, 18)
        Me.LabelAmount.TabIndex = 73
        Me.LabelAmount.Text = ""
        '
        'TextAmount
        '
        Me.TextAmount.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAmount.Location = New System.Drawing.Point(96, 121)
        Me.TextAmount.MaxLength = 50
        Me.TextAmount.Name = "TextAmount"
        Me.TextAmount.Size = New System.Drawing.Size(127, 26)
        Me.TextAmount.TabIndex = 6
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.Black
        Me.LabelName.Location = New System.Drawing.Point(355, 123)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(69, 18)
        Me.LabelName.TabIndex = 71
        Me.LabelName.Text = ""
        '
        'TextName
        '
        Me.TextName.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextName.Location = New System.Drawing.Point(434, 121)
        Me.TextName.MaxLength = 50
        Me.TextName.Name = "TextName"
        Me.TextName.Size = New System.Drawing.Size(186, 26)
        Me.TextName.TabIndex = 7
        '
        'LabelReference
        '
        Me.LabelReference.AutoSize = True
        Me.LabelReference.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReference.ForeColor = System.Drawing.Color.Black
        Me.LabelReference.Location = New System.Drawing.Point(333, 91)
        Me.LabelReference.Name = "LabelReference"
        Me.LabelReference.Size = New System.Drawing.Size(91, 18)
        Me.LabelReference.TabIndex = 69
        Me.LabelReference.Text = ""
        '
        'TextReference
        '
        Me.TextReference.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextReference.Location = New System.Drawing.Point(434, 89)
        Me.TextReference.MaxLength = 50
        Me.TextReference.Name = "TextReference"
        Me.TextReference.Size = New System.Drawing.Size(186, 26)
        Me.TextReference.TabIndex = 5
        '
        'PickerFromDate
        '
        Me.PickerFromDate.Checked = False
        Me.PickerFromDate.CustomFormat = ""
        Me.PickerFromDate.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PickerFromDate.Location = New System.Drawing.Point(96, 89)
        Me.PickerFromDate.Name = "PickerFromDate"
        Me.PickerFromDate.ShowCheckBox = True
        Me.PickerFromDate.Size = New System.Drawing.Size(127, 26)
        Me.PickerFromDate.TabIndex = 4
        '
        'LabelStatus
        '
        Me.LabelStatus.AutoSize = True
        Me.LabelStatus.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatus.ForeColor = System.Drawing.Color.Black
        Me.LabelStatus.Location = New System.Drawing.Point(349, 60)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(75, 18)
        Me.LabelStatus.TabIndex = 19
        Me.LabelStatus.Text = ""
        '
        'ComboStatus
        '
        Me.ComboStatus.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboStatus.FormattingEnabled = True
        Me.ComboStatus.Items.AddRange(New Object() {"", ""})
        Me.ComboStatus.Location = New System.Drawing.Point(434, 58)
        Me.ComboStatus.Name = "ComboStatus"
        Me.ComboStatus.Size = New System.Drawing.Size(186, 26)
        Me.ComboStatus.TabIndex = 3
        Me.ComboStatus.TabStop = False
        '
        'LabelEntryDate
        '
        Me.LabelEntryDate.AutoSize = True
        Me.LabelEntryDate.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEntryDate.ForeColor = System.Drawing.Color.Black
        Me.LabelEntryDate.Location = New System.Drawing.Point(12, 60)
        Me.LabelEntryDate.Name = "LabelEntryDate"
        Me.LabelEntryDate.Size = New System.Drawing.Size(63, 18)
        Me.LabelEntryDate.TabIndex = 17
        Me.LabelEntryDate.Text = ""
        '
        'PickerEntryDate
        '
        Me.PickerEntryDate.CustomFormat = ""
        Me.PickerEntryDate.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PickerEntryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PickerEntryDate.Location = New System.Drawing.Point(96, 58)
        Me.PickerEntryDate.Name = "PickerEntryDate"
        Me.PickerEntryDate.Size = New System.Drawing.Size(127, 26)
        Me.PickerEntryDate.TabIndex = 2
        '
        'ComboCategory
        '
        Me.ComboCategory.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCategory.FormattingEnabled = True
        Me.ComboCategory.Location = New System.Drawing.Point(434, 27)
        Me.ComboCategory.Name = "ComboCategory"
        Me.ComboCategory.Size = New System.Drawing.Size(186, 26)
        Me.ComboCategory.TabIndex = 1
        '
        'LabelDescription
        '
        Me.LabelDescription.AutoSize = True
        Me.LabelDescription.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescription.ForeColor = System.Drawing.Color.Black
        Me.LabelDescription.Location = New System.Drawing.Point(12, 154)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(54, 18)
        Me.LabelDescription.TabIndex = 13
        Me.LabelDescription.Text = ""
        '
        'TextDescription
        '
        Me.TextDescription.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextDescription.Location = New System.Drawing.Point(96, 152)
        Me.TextDescription.MaxLength = 50
        Me.TextDescription.Name = "TextDescription"
        Me.TextDescription.Size = New System.Drawing.Size(524, 26)
        Me.TextDescription.TabIndex = 8
        '
        'LabelFromDate
        '
        Me.LabelFromDate.AutoSize = True
        Me.LabelFromDate.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFromDate.ForeColor = System.Drawing.Color.Black
        Me.LabelFromDate.Location = New System.Drawing.Point(12, 91)
        Me.LabelFromDate.Name = "LabelFromDate"
        Me.LabelFromDate.Size = New System.Drawing.Size(71, 18)
        Me.LabelFromDate.TabIndex = 11
        Me.LabelFromDate.Text = ""
        '
        'PickerReportMonth
        '
        Me.PickerReportMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PickerReportMonth.Checked = False
        Me.PickerReportMonth.CustomFormat = ""
        Me.PickerReportMonth.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PickerReportMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PickerReportMonth.Location = New System.Drawing.Point(581, 522)
        Me.PickerReportMonth.Name = "PickerReportMonth"
        Me.PickerReportMonth.ShowCheckBox = True
        Me.PickerReportMonth.Size = New System.Drawing.Size(99, 21)
        Me.PickerReportMonth.TabIndex = 7
        '
        'LabelReportMonth
        '
        Me.LabelReportMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelReportMonth.AutoSize = True
        Me.LabelReportMonth.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReportMonth.ForeColor = System.Drawing.Color.Black
        Me.LabelReportMonth.Location = New System.Drawing.Point(519, 526)
        Me.LabelReportMonth.Name = "LabelReportMonth"
        Me.LabelReportMonth.Size = New System.Drawing.Size(59, 13)
        Me.LabelReportMonth.TabIndex = 63
        Me.LabelReportMonth.Text = ""
        '
        'GridResults
        '
        Me.GridResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridResults.ContextMenuStrip = Me.MenuGrid
        Me.GridResults.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridResults.Location = New System.Drawing.Point(8, 198)
        Me.GridResults.LookAndFeel.SkinName = ""
        Me.GridResults.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridResults.MainView = Me.ViewResults
        Me.GridResults.Name = "GridResults"
        Me.GridResults.Size = New System.Drawing.Size(876, 313)
        Me.GridResults.TabIndex = 10
        Me.GridResults.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ViewResults})
        '
        'MenuGrid
        '
        Me.MenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFormat})
        Me.MenuGrid.Name = "MenuGrid"
        Me.MenuGrid.Size = New System.Drawing.Size(138, 26)
        '
        'MenuItemFormat
        '
        Me.MenuItemFormat.Name = "MenuItemFormat"
        Me.MenuItemFormat.Size = New System.Drawing.Size(137, 22)
        Me.MenuItemFormat.Text = ""
        '
        'ViewResults
        '
        Me.ViewResults.Appearance.FooterPanel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewResults.Appearance.FooterPanel.Options.UseFont = True
        Me.ViewResults.Appearance.HeaderPanel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewResults.Appearance.HeaderPanel.Options.UseFont = True
        Me.ViewResults.Appearance.Row.Font = New System.Drawing.Font("", 11.25!)
        Me.ViewResults.Appearance.Row.Options.UseFont = True
        Me.ViewResults.GridControl = Me.GridResults
        Me.ViewResults.GroupPanelText = ""
        Me.ViewResults.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.ViewResults.Name = "ViewResults"
        Me.ViewResults.OptionsBehavior.Editable = False
        Me.ViewResults.OptionsCustomization.AllowGroup = False
        Me.ViewResults.OptionsMenu.EnableFooterMenu = False
        Me.ViewResults.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.ViewResults.OptionsView.ShowAutoFilterRow = True
        Me.ViewResults.OptionsView.ShowFooter = True
        Me.ViewResults.OptionsView.ShowGroupPanel = False
        '
        'ButtonClose
        '
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.Appearance.Options.UseFont = True
        Me.ButtonClose.ImageOptions.Image = CType(resources.GetObject("ButtonClose.ImageOptions.Image"), System.Drawing.Image)
        Me.ButtonClose.Location = New System.Drawing.Point(432, 517)
        Me.ButtonClose.LookAndFeel.SkinName = ""
        Me.ButtonClose.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ButtonClose.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 32)
        Me.ButtonClose.TabIndex = 6
        Me.ButtonClose.Text = ""
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Appearance.Options.UseFont = True
        Me.ButtonCancel.ImageOptions.Image = CType(resources.GetObject("ButtonCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.ButtonCancel.Location = New System.Drawing.Point(342, 517)
        Me.ButtonCancel.LookAndFeel.SkinName = ""
        Me.ButtonCancel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ButtonCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(85, 32)
        Me.ButtonCancel.TabIndex = 5
        Me.ButtonCancel.Text = ""
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonDelete.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDelete.Appearance.Options.UseFont = True
        Me.ButtonDelete.ImageOptions.Image = CType(resources.GetObject("ButtonDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.ButtonDelete.Location = New System.Drawing.Point(251, 517)
        Me.ButtonDelete.LookAndFeel.SkinName = ""
        Me.ButtonDelete.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ButtonDelete.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(85, 32)
        Me.ButtonDelete.TabIndex = 4
        Me.ButtonDelete.Text = ""
        '
        'ButtonSave
        '
        Me.ButtonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSave.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSave.Appearance.Options.UseFont = True
        Me.ButtonSave.ImageOptions.Image = CType(resources.GetObject("ButtonSave.ImageOptions.Image"), System.Drawing.Image)
        Me.ButtonSave.Location = New System.Drawing.Point(170, 517)
        Me.ButtonSave.LookAndFeel.SkinName = ""
        Me.ButtonSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ButtonSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(75, 32)
        Me.ButtonSave.TabIndex = 3
        Me.ButtonSave.Text = ""
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEdit.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEdit.Appearance.Options.UseFont = True
        Me.ButtonEdit.ImageOptions.Image = CType(resources.GetObject("ButtonEdit.ImageOptions.Image"), System.Drawing.Image)
        Me.ButtonEdit.Location = New System.Drawing.Point(89, 517)
        Me.ButtonEdit.LookAndFeel.SkinName = ""
        Me.ButtonEdit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ButtonEdit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(75, 32)
        Me.ButtonEdit.TabIndex = 2
        Me.ButtonEdit.Text = ""
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdd.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAdd.Appearance.Options.UseFont = True
        Me.ButtonAdd.ImageOptions.Image = CType(resources.GetObject("ButtonAdd.ImageOptions.Image"), System.Drawing.Image)
        Me.ButtonAdd.Location = New System.Drawing.Point(8, 517)
        Me.ButtonAdd.LookAndFeel.SkinName = ""
        Me.ButtonAdd.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ButtonAdd.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(75, 32)
        Me.ButtonAdd.TabIndex = 0
        Me.ButtonAdd.Text = ""
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRefresh.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRefresh.Appearance.Options.UseFont = True
        Me.ButtonRefresh.ImageOptions.Image = CType(resources.GetObject("ButtonRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me.ButtonRefresh.Location = New System.Drawing.Point(794, 515)
        Me.ButtonRefresh.LookAndFeel.SkinName = ""
        Me.ButtonRefresh.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ButtonRefresh.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(90, 32)
        Me.ButtonRefresh.TabIndex = 9
        Me.ButtonRefresh.Text = ""
        '
        'ButtonExport
        '
        Me.ButtonExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExport.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExport.Appearance.Options.UseFont = True
        Me.ButtonExport.ImageOptions.Image = CType(resources.GetObject("ButtonExport.ImageOptions.Image"), System.Drawing.Image)
        Me.ButtonExport.Location = New System.Drawing.Point(702, 515)
        Me.ButtonExport.LookAndFeel.SkinName = ""
        Me.ButtonExport.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ButtonExport.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ButtonExport.Name = "ButtonExport"
        Me.ButtonExport.Size = New System.Drawing.Size(86, 32)
        Me.ButtonExport.TabIndex = 8
        Me.ButtonExport.Text = ""
        '
        'LookupRecord
        '
        Me.LookupRecord.EnterMoveNextControl = True
        Me.LookupRecord.Location = New System.Drawing.Point(96, 28)
        Me.LookupRecord.Name = "LookupRecord"
        Me.LookupRecord.Properties.Appearance.Font = New System.Drawing.Font("", 11.25!)
        Me.LookupRecord.Properties.Appearance.Options.UseFont = True
        Me.LookupRecord.Properties.AppearanceDropDown.Font = New System.Drawing.Font("", 12.0!)
        Me.LookupRecord.Properties.AppearanceDropDown.Options.UseFont = True
        Me.LookupRecord.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookupRecord.Properties.LookAndFeel.SkinName = ""
        Me.LookupRecord.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookupRecord.Properties.NullText = ""
        Me.LookupRecord.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LookupRecord.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LookupRecord.Size = New System.Drawing.Size(212, 24)
        Me.LookupRecord.TabIndex = 0
        '
        'LabelAction
        '
        Me.LabelAction.AutoSize = True
        Me.LabelAction.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAction.ForeColor = System.Drawing.Color.Black
        Me.LabelAction.Location = New System.Drawing.Point(626, 30)
        Me.LabelAction.Name = "LabelAction"
        Me.LabelAction.Size = New System.Drawing.Size(44, 18)
        Me.LabelAction.TabIndex = 74
        Me.LabelAction.Text = ""
        Me.LabelAction.Visible = False
        '
        'ReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 555)
        Me.Controls.Add(Me.ButtonExport)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.LabelId)
        Me.Controls.Add(Me.GridResults)
        Me.Controls.Add(Me.LabelReportMonth)
        Me.Controls.Add(Me.PickerReportMonth)
        Me.Controls.Add(Me.GroupInput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.GroupInput.ResumeLayout(False)
        Me.GroupInput.PerformLayout()
        CType(Me.GridResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuGrid.ResumeLayout(False)
        CType(Me.ViewResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookupRecord.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelLookup As System.Windows.Forms.Label
    Friend WithEvents LabelId As System.Windows.Forms.Label
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents GroupInput As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents TextDescription As System.Windows.Forms.TextBox
    Friend WithEvents LabelFromDate As System.Windows.Forms.Label
    Friend WithEvents ComboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents ComboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEntryDate As System.Windows.Forms.Label
    Friend WithEvents PickerEntryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerReportMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelReportMonth As System.Windows.Forms.Label
    Friend WithEvents GridResults As DevExpress.XtraGrid.GridControl
    Friend WithEvents ViewResults As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelAmount As System.Windows.Forms.Label
    Friend WithEvents TextAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TextName As System.Windows.Forms.TextBox
    Friend WithEvents LabelReference As System.Windows.Forms.Label
    Friend WithEvents TextReference As System.Windows.Forms.TextBox
    Friend WithEvents ButtonClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LookupRecord As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelAction As System.Windows.Forms.Label
#End Region
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryForm6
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntryForm6))
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.RefCaption = New System.Windows.Forms.Label()
        Me.RefTextBox = New System.Windows.Forms.TextBox()
        Me.PartnerCaption = New System.Windows.Forms.Label()
        Me.PartnerTextBox = New System.Windows.Forms.TextBox()
        Me.DateCaptionEntry = New System.Windows.Forms.Label()
        Me.ItemComboBox = New System.Windows.Forms.ComboBox()
        Me.EntryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.SourceCaption = New System.Windows.Forms.Label()
        Me.DetailsGroup = New System.Windows.Forms.GroupBox()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me.BalanceCaption = New System.Windows.Forms.Label()
        Me.GroupCodeTextBox = New System.Windows.Forms.TextBox()
        Me.MaxCaption = New System.Windows.Forms.Label()
        Me.LoadingCaption = New System.Windows.Forms.Label()
        Me.GoodsLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me.NetTextBox = New System.Windows.Forms.TextBox()
        Me.WeightTextBox = New System.Windows.Forms.TextBox()
        Me.FromTextBox = New System.Windows.Forms.TextBox()
        Me.ToTextBox = New System.Windows.Forms.TextBox()
        Me.DiscountCaption = New System.Windows.Forms.Label()
        Me.FromCaption = New System.Windows.Forms.Label()
        Me.UnitCaption = New System.Windows.Forms.Label()
        Me.PriceCaption = New System.Windows.Forms.Label()
        Me.LoadCaption = New System.Windows.Forms.Label()
        Me.CostTextBox = New System.Windows.Forms.TextBox()
        Me.CustomerLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ItemSearchEdit = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.ItemSearchView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.NoteTextEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.SecondaryGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SubtotalTextBox = New System.Windows.Forms.TextBox()
        Me.ReferenceCaption = New System.Windows.Forms.Label()
        Me.TotalCaption = New System.Windows.Forms.Label()
        Me.DateCaption = New System.Windows.Forms.Label()
        Me.TaxTextBox = New System.Windows.Forms.TextBox()
        Me.AmountCaption = New System.Windows.Forms.Label()
        Me.TaxCaption = New System.Windows.Forms.Label()
        Me.KmCaption = New System.Windows.Forms.Label()
        Me.RemainingTextBox = New System.Windows.Forms.TextBox()
        Me.BrowseFirstButton = New DevExpress.XtraEditors.SimpleButton()
        Me.BrowseSecondButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ProductLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.CategoryLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.TransporterLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.RegionLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me.RegionCaption = New System.Windows.Forms.Label()
        Me.TypeCaption = New System.Windows.Forms.Label()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.StatusCaption = New System.Windows.Forms.Label()
        Me.StatusComboBox = New System.Windows.Forms.ComboBox()
        Me.ExpiryCaption = New System.Windows.Forms.Label()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.CodeCaption = New System.Windows.Forms.Label()
        Me.NameCaption = New System.Windows.Forms.Label()
        Me.NetCaption = New System.Windows.Forms.Label()
        Me.SecondaryPanel = New System.Windows.Forms.Panel()
        Me.SecondaryCaption = New System.Windows.Forms.Label()
        Me.SecondaryComboBox = New System.Windows.Forms.ComboBox()
        Me.SecondDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.SubmitButton = New System.Windows.Forms.Button()
        Me.NotesCaption = New System.Windows.Forms.Label()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.SealCaption = New System.Windows.Forms.Label()
        Me.SerialCaption = New System.Windows.Forms.Label()
        Me.QuantityTextBox = New System.Windows.Forms.TextBox()
        Me.SecondaryTitle = New System.Windows.Forms.Label()
        Me.EntryPanel = New System.Windows.Forms.Panel()
        Me.EntryTitle = New System.Windows.Forms.Label()
        Me.DetailsGroup.SuspendLayout()
        CType(Me.GoodsLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemSearchEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemSearchView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteTextEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondaryGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransporterLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegionLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondaryPanel.SuspendLayout()
        Me.EntryPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Image = ImageResources.ExitImage
        Me.ExitButton.Location = New System.Drawing.Point(12, 477)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(66, 29)
        Me.ExitButton.TabIndex = 2
        Me.ExitButton.Text = "EXIT    "
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.AddButton.Location = New System.Drawing.Point(74, 135)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(66, 26)
        Me.AddButton.TabIndex = 4
        Me.AddButton.Text = "Find"
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'RefCaption
        '
        Me.RefCaption.AutoSize = True
        Me.RefCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefCaption.ForeColor = System.Drawing.Color.Black
        Me.RefCaption.Location = New System.Drawing.Point(9, 111)
        Me.RefCaption.Name = "RefCaption"
        Me.RefCaption.Size = New System.Drawing.Size(47, 15)
        Me.RefCaption.TabIndex = 806
        Me.RefCaption.Text = "REFF NO"
        '
        'RefTextBox
        '
        Me.RefTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RefTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefTextBox.Location = New System.Drawing.Point(75, 108)
        Me.RefTextBox.MaxLength = 250
        Me.RefTextBox.Name = "RefTextBox"
        Me.RefTextBox.Size = New System.Drawing.Size(312, 21)
        Me.RefTextBox.TabIndex = 3
        '
        'PartnerCaption
        '
        Me.PartnerCaption.AutoSize = True
        Me.PartnerCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartnerCaption.ForeColor = System.Drawing.Color.Black
        Me.PartnerCaption.Location = New System.Drawing.Point(9, 84)
        Me.PartnerCaption.Name = "PartnerCaption"
        Me.PartnerCaption.Size = New System.Drawing.Size(51, 15)
        Me.PartnerCaption.TabIndex = 804
        Me.PartnerCaption.Text = "DRIVER"
        '
        'PartnerTextBox
        '
        Me.PartnerTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PartnerTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartnerTextBox.Location = New System.Drawing.Point(75, 81)
        Me.PartnerTextBox.MaxLength = 250
        Me.PartnerTextBox.Name = "PartnerTextBox"
        Me.PartnerTextBox.Size = New System.Drawing.Size(312, 21)
        Me.PartnerTextBox.TabIndex = 2
        '
        'DateCaptionEntry
        '
        Me.DateCaptionEntry.AutoSize = True
        Me.DateCaptionEntry.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateCaptionEntry.ForeColor = System.Drawing.Color.Black
        Me.DateCaptionEntry.Location = New System.Drawing.Point(9, 58)
        Me.DateCaptionEntry.Name = "DateCaptionEntry"
        Me.DateCaptionEntry.Size = New System.Drawing.Size(31, 15)
        Me.DateCaptionEntry.TabIndex = 803
        Me.DateCaptionEntry.Text = "DATE"
        '
        'ItemComboBox
        '
        Me.ItemComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ItemComboBox.FormattingEnabled = True
        Me.ItemComboBox.Items.AddRange(New Object() {"Delivery"})
        Me.ItemComboBox.Location = New System.Drawing.Point(75, 26)
        Me.ItemComboBox.Name = "ItemComboBox"
        Me.ItemComboBox.Size = New System.Drawing.Size(130, 23)
        Me.ItemComboBox.TabIndex = 0
        '
        'EntryDatePicker
        '
        Me.EntryDatePicker.CustomFormat = "HH:mm"
        Me.EntryDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.EntryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EntryDatePicker.Location = New System.Drawing.Point(75, 54)
        Me.EntryDatePicker.Name = "EntryDatePicker"
        Me.EntryDatePicker.Size = New System.Drawing.Size(130, 23)
        Me.EntryDatePicker.TabIndex = 1
        '
        'SourceCaption
        '
        Me.SourceCaption.AutoSize = True
        Me.SourceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceCaption.ForeColor = System.Drawing.Color.Black
        Me.SourceCaption.Location = New System.Drawing.Point(9, 30)
        Me.SourceCaption.Name = "SourceCaption"
        Me.SourceCaption.Size = New System.Drawing.Size(39, 15)
        Me.SourceCaption.TabIndex = 803
        Me.SourceCaption.Text = "TYPE"
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroup.Controls.Add(Me.BalanceTextBox)
        Me.DetailsGroup.Controls.Add(Me.BalanceCaption)
        Me.DetailsGroup.Controls.Add(Me.GroupCodeTextBox)
        Me.DetailsGroup.Controls.Add(Me.MaxCaption)
        Me.DetailsGroup.Controls.Add(Me.LoadingCaption)
        Me.DetailsGroup.Controls.Add(Me.GoodsLookUp)
        Me.DetailsGroup.Controls.Add(Me.DiscountTextBox)
        Me.DetailsGroup.Controls.Add(Me.NetTextBox)
        Me.DetailsGroup.Controls.Add(Me.WeightTextBox)
        Me.DetailsGroup.Controls.Add(Me.FromTextBox)
        Me.DetailsGroup.Controls.Add(Me.ToTextBox)
        Me.DetailsGroup.Controls.Add(Me.DiscountCaption)
        Me.DetailsGroup.Controls.Add(Me.FromCaption)
        Me.DetailsGroup.Controls.Add(Me.UnitCaption)
        Me.DetailsGroup.Controls.Add(Me.PriceCaption)
        Me.DetailsGroup.Controls.Add(Me.LoadCaption)
        Me.DetailsGroup.Controls.Add(Me.CostTextBox)
        Me.DetailsGroup.Controls.Add(Me.CustomerLookUp)
        Me.DetailsGroup.Controls.Add(Me.MainGrid)
        Me.DetailsGroup.Controls.Add(Me.SubtotalTextBox)
        Me.DetailsGroup.Controls.Add(Me.ReferenceCaption)
        Me.DetailsGroup.Controls.Add(Me.TotalCaption)
        Me.DetailsGroup.Controls.Add(Me.DateCaption)
        Me.DetailsGroup.Controls.Add(Me.TaxTextBox)
        Me.DetailsGroup.Controls.Add(Me.AmountCaption)
        Me.DetailsGroup.Controls.Add(Me.TaxCaption)
        Me.DetailsGroup.Controls.Add(Me.KmCaption)
        Me.DetailsGroup.Controls.Add(Me.RemainingTextBox)
        Me.DetailsGroup.Controls.Add(Me.BrowseFirstButton)
        Me.DetailsGroup.Controls.Add(Me.BrowseSecondButton)
        Me.DetailsGroup.Controls.Add(Me.ProductLookUp)
        Me.DetailsGroup.Controls.Add(Me.CategoryLookUp)
        Me.DetailsGroup.Controls.Add(Me.TransporterLookUp)
        Me.DetailsGroup.Controls.Add(Me.RegionLookUp)
        Me.DetailsGroup.Controls.Add(Me.RegionCaption)
        Me.DetailsGroup.Controls.Add(Me.TypeCaption)
        Me.DetailsGroup.Controls.Add(Me.TypeComboBox)
        Me.DetailsGroup.Controls.Add(Me.StatusCaption)
        Me.DetailsGroup.Controls.Add(Me.StatusComboBox)
        Me.DetailsGroup.Controls.Add(Me.ExpiryCaption)
        Me.DetailsGroup.Controls.Add(Me.StartDatePicker)
        Me.DetailsGroup.Controls.Add(Me.CodeTextBox)
        Me.DetailsGroup.Controls.Add(Me.CodeCaption)
        Me.DetailsGroup.Controls.Add(Me.NameCaption)
        Me.DetailsGroup.Controls.Add(Me.NetCaption)
        Me.DetailsGroup.Enabled = False
        Me.DetailsGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroup.Location = New System.Drawing.Point(8, 5)
        Me.DetailsGroup.Name = "DetailsGroup"
        Me.DetailsGroup.Size = New System.Drawing.Size(1018, 287)
        Me.DetailsGroup.TabIndex = 0
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "Voucher"
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BalanceTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.BalanceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BalanceTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BalanceTextBox.Location = New System.Drawing.Point(732, 262)
        Me.BalanceTextBox.MaxLength = 12
        Me.BalanceTextBox.Name = "BalanceTextBox"
        Me.BalanceTextBox.Size = New System.Drawing.Size(90, 21)
        Me.BalanceTextBox.TabIndex = 20
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BalanceCaption
        '
        Me.BalanceCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BalanceCaption.AutoSize = True
        Me.BalanceCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BalanceCaption.ForeColor = System.Drawing.Color.Black
        Me.BalanceCaption.Location = New System.Drawing.Point(664, 265)
        Me.BalanceCaption.Name = "BalanceCaption"
        Me.BalanceCaption.Size = New System.Drawing.Size(58, 14)
        Me.BalanceCaption.TabIndex = 815
        Me.BalanceCaption.Text = "Cust. Code"
        '
        'GroupCodeTextBox
        '
        Me.GroupCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.GroupCodeTextBox.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupCodeTextBox.Location = New System.Drawing.Point(123, 19)
        Me.GroupCodeTextBox.MaxLength = 20
        Me.GroupCodeTextBox.Name = "GroupCodeTextBox"
        Me.GroupCodeTextBox.Size = New System.Drawing.Size(65, 23)
        Me.GroupCodeTextBox.TabIndex = 802
        Me.GroupCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MaxCaption
        '
        Me.MaxCaption.AutoSize = True
        Me.MaxCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.MaxCaption.Location = New System.Drawing.Point(208, 263)
        Me.MaxCaption.Name = "MaxCaption"
        Me.MaxCaption.Size = New System.Drawing.Size(27, 13)
        Me.MaxCaption.TabIndex = 2
        Me.MaxCaption.Text = "Affst"
        Me.MaxCaption.Visible = False
        '
        'LoadingCaption
        '
        Me.LoadingCaption.AutoSize = True
        Me.LoadingCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadingCaption.ForeColor = System.Drawing.Color.Black
        Me.LoadingCaption.Location = New System.Drawing.Point(8, 185)
        Me.LoadingCaption.Name = "LoadingCaption"
        Me.LoadingCaption.Size = New System.Drawing.Size(59, 15)
        Me.LoadingCaption.TabIndex = 801
        Me.LoadingCaption.Text = "Loading"
        '
        'GoodsLookUp
        '
        Me.GoodsLookUp.EnterMoveNextControl = True
        Me.GoodsLookUp.Location = New System.Drawing.Point(75, 182)
        Me.GoodsLookUp.Name = "GoodsLookUp"
        Me.GoodsLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GoodsLookUp.Properties.Appearance.Options.UseFont = True
        Me.GoodsLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.GoodsLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.GoodsLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GoodsLookUp.Properties.LookAndFeel.SkinName = "Office 2013"
        Me.GoodsLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GoodsLookUp.Properties.NullText = ""
        Me.GoodsLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.GoodsLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.GoodsLookUp.Size = New System.Drawing.Size(198, 22)
        Me.GoodsLookUp.TabIndex = 10
        Me.GoodsLookUp.Tag = "Search"
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DiscountTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.DiscountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(732, 187)
        Me.DiscountTextBox.MaxLength = 12
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.Size = New System.Drawing.Size(90, 21)
        Me.DiscountTextBox.TabIndex = 18
        Me.DiscountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NetTextBox
        '
        Me.NetTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NetTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.NetTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NetTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetTextBox.Location = New System.Drawing.Point(475, 237)
        Me.NetTextBox.MaxLength = 12
        Me.NetTextBox.Name = "NetTextBox"
        Me.NetTextBox.Size = New System.Drawing.Size(90, 21)
        Me.NetTextBox.TabIndex = 17
        Me.NetTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WeightTextBox
        '
        Me.WeightTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WeightTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.WeightTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.WeightTextBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeightTextBox.Location = New System.Drawing.Point(732, 237)
        Me.WeightTextBox.MaxLength = 12
        Me.WeightTextBox.Name = "WeightTextBox"
        Me.WeightTextBox.Size = New System.Drawing.Size(90, 21)
        Me.WeightTextBox.TabIndex = 19
        Me.WeightTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FromTextBox
        '
        Me.FromTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FromTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.FromTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FromTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromTextBox.Location = New System.Drawing.Point(732, 212)
        Me.FromTextBox.MaxLength = 12
        Me.FromTextBox.Name = "FromTextBox"
        Me.FromTextBox.Size = New System.Drawing.Size(90, 21)
        Me.FromTextBox.TabIndex = 16
        Me.FromTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToTextBox
        '
        Me.ToTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.ToTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ToTextBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToTextBox.Location = New System.Drawing.Point(475, 212)
        Me.ToTextBox.MaxLength = 12
        Me.ToTextBox.Name = "ToTextBox"
        Me.ToTextBox.Size = New System.Drawing.Size(90, 21)
        Me.ToTextBox.TabIndex = 15
        Me.ToTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DiscountCaption
        '
        Me.DiscountCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DiscountCaption.AutoSize = True
        Me.DiscountCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountCaption.ForeColor = System.Drawing.Color.Black
        Me.DiscountCaption.Location = New System.Drawing.Point(636, 190)
        Me.DiscountCaption.Name = "DiscountCaption"
        Me.DiscountCaption.Size = New System.Drawing.Size(86, 14)
        Me.DiscountCaption.TabIndex = 799
        Me.DiscountCaption.Text = "Loc Dispatch"
        '
        'FromCaption
        '
        Me.FromCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FromCaption.AutoSize = True
        Me.FromCaption.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromCaption.ForeColor = System.Drawing.Color.Black
        Me.FromCaption.Location = New System.Drawing.Point(396, 240)
        Me.FromCaption.Name = "FromCaption"
        Me.FromCaption.Size = New System.Drawing.Size(70, 14)
        Me.FromCaption.TabIndex = 798
        Me.FromCaption.Text = "Net Assembly"
        '
        'UnitCaption
        '
        Me.UnitCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UnitCaption.AutoSize = True
        Me.UnitCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitCaption.ForeColor = System.Drawing.Color.Black
        Me.UnitCaption.Location = New System.Drawing.Point(635, 240)
        Me.UnitCaption.Name = "UnitCaption"
        Me.UnitCaption.Size = New System.Drawing.Size(87, 14)
        Me.UnitCaption.TabIndex = 797
        Me.UnitCaption.Text = "Andaran Shipping"
        '
        'PriceCaption
        '
        Me.PriceCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PriceCaption.AutoSize = True
        Me.PriceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceCaption.ForeColor = System.Drawing.Color.Black
        Me.PriceCaption.Location = New System.Drawing.Point(628, 215)
        Me.PriceCaption.Name = "PriceCaption"
        Me.PriceCaption.Size = New System.Drawing.Size(94, 14)
        Me.PriceCaption.TabIndex = 796
        Me.PriceCaption.Text = "Qty Of Package"
        '
        'LoadCaption
        '
        Me.LoadCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LoadCaption.AutoSize = True
        Me.LoadCaption.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadCaption.ForeColor = System.Drawing.Color.Black
        Me.LoadCaption.Location = New System.Drawing.Point(414, 215)
        Me.LoadCaption.Name = "LoadCaption"
        Me.LoadCaption.Size = New System.Drawing.Size(52, 14)
        Me.LoadCaption.TabIndex = 795
        Me.LoadCaption.Text = "Qty Load"
        '
        'CostTextBox
        '
        Me.CostTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CostTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.CostTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CostTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CostTextBox.Location = New System.Drawing.Point(475, 187)
        Me.CostTextBox.MaxLength = 12
        Me.CostTextBox.Name = "CostTextBox"
        Me.CostTextBox.Size = New System.Drawing.Size(90, 21)
        Me.CostTextBox.TabIndex = 14
        Me.CostTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CustomerLookUp
        '
        Me.CustomerLookUp.EnterMoveNextControl = True
        Me.CustomerLookUp.Location = New System.Drawing.Point(75, 101)
        Me.CustomerLookUp.Name = "CustomerLookUp"
        Me.CustomerLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerLookUp.Properties.Appearance.Options.UseFont = True
        Me.CustomerLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CustomerLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CustomerLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CustomerLookUp.Properties.LookAndFeel.SkinName = "Office 2013"
        Me.CustomerLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CustomerLookUp.Properties.NullText = ""
        Me.CustomerLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.CustomerLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CustomerLookUp.Size = New System.Drawing.Size(260, 22)
        Me.CustomerLookUp.TabIndex = 6
        '
        'MainGrid
        '
        Me.MainGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode1.RelationName = "Level1"
        Me.MainGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.MainGrid.Location = New System.Drawing.Point(402, 20)
        Me.MainGrid.LookAndFeel.SkinName = "Office 2013"
        Me.MainGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ItemSearchEdit, Me.NoteTextEdit})
        Me.MainGrid.Size = New System.Drawing.Size(608, 159)
        Me.MainGrid.TabIndex = 13
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView, Me.SecondaryGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me.MainGridView.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.MainGridView.Appearance.FocusedCell.Options.UseFont = True
        Me.MainGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MainGridView.Appearance.FocusedRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.MainGridView.Appearance.FocusedRow.Options.UseFont = True
        Me.MainGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.MainGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.MainGridView.Appearance.HorzLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.HorzLine.Options.UseFont = True
        Me.MainGridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGridView.Appearance.Row.Options.UseFont = True
        Me.MainGridView.AppearancePrint.EvenRow.Options.UseFont = True
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.IndicatorWidth = 30
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainGridView.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.MainGridView.OptionsCustomization.AllowSort = False
        Me.MainGridView.OptionsPrint.EnableAppearanceEvenRow = True
        Me.MainGridView.OptionsView.ColumnAutoWidth = False
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        'ItemSearchEdit
        '
        Me.ItemSearchEdit.AutoHeight = False
        Me.ItemSearchEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ItemSearchEdit.Name = "ItemSearchEdit"
        Me.ItemSearchEdit.NullText = ""
        Me.ItemSearchEdit.PopupFindMode = DevExpress.XtraEditors.FindMode.Always
        Me.ItemSearchEdit.View = Me.ItemSearchView
        '
        'ItemSearchView
        '
        Me.ItemSearchView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.ItemSearchView.Name = "ItemSearchView"
        Me.ItemSearchView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.ItemSearchView.OptionsView.ColumnAutoWidth = False
        Me.ItemSearchView.OptionsView.ShowGroupPanel = False
        '
        'NoteTextEdit
        '
        Me.NoteTextEdit.AutoHeight = False
        Me.NoteTextEdit.Name = "NoteTextEdit"
        '
        'SecondaryGridView
        '
        Me.SecondaryGridView.GridControl = Me.MainGrid
        Me.SecondaryGridView.Name = "SecondaryGridView"
        '
        'SubtotalTextBox
        '
        Me.SubtotalTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubtotalTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.SubtotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SubtotalTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtotalTextBox.Location = New System.Drawing.Point(920, 187)
        Me.SubtotalTextBox.MaxLength = 10
        Me.SubtotalTextBox.Name = "SubtotalTextBox"
        Me.SubtotalTextBox.ReadOnly = True
        Me.SubtotalTextBox.Size = New System.Drawing.Size(90, 21)
        Me.SubtotalTextBox.TabIndex = 21
        Me.SubtotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReferenceCaption
        '
        Me.ReferenceCaption.AutoSize = True
        Me.ReferenceCaption.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceCaption.ForeColor = System.Drawing.Color.Black
        Me.ReferenceCaption.Location = New System.Drawing.Point(9, 51)
        Me.ReferenceCaption.Name = "ReferenceCaption"
        Me.ReferenceCaption.Size = New System.Drawing.Size(61, 15)
        Me.ReferenceCaption.TabIndex = 139
        Me.ReferenceCaption.Text = "FROM AREA"
        '
        'TotalCaption
        '
        Me.TotalCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotalCaption.AutoSize = True
        Me.TotalCaption.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.TotalCaption.ForeColor = System.Drawing.Color.Black
        Me.TotalCaption.Location = New System.Drawing.Point(858, 215)
        Me.TotalCaption.Name = "TotalCaption"
        Me.TotalCaption.Size = New System.Drawing.Size(51, 14)
        Me.TotalCaption.TabIndex = 367
        Me.TotalCaption.Text = "Kondektur"
        '
        'DateCaption
        '
        Me.DateCaption.AutoSize = True
        Me.DateCaption.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateCaption.ForeColor = System.Drawing.Color.Black
        Me.DateCaption.Location = New System.Drawing.Point(9, 78)
        Me.DateCaption.Name = "DateCaption"
        Me.DateCaption.Size = New System.Drawing.Size(61, 15)
        Me.DateCaption.TabIndex = 289
        Me.DateCaption.Text = "FROM CUST"
        '
        'TaxTextBox
        '
        Me.TaxTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaxTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TaxTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TaxTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxTextBox.Location = New System.Drawing.Point(920, 212)
        Me.TaxTextBox.MaxLength = 10
        Me.TaxTextBox.Name = "TaxTextBox"
        Me.TaxTextBox.ReadOnly = True
        Me.TaxTextBox.Size = New System.Drawing.Size(90, 21)
        Me.TaxTextBox.TabIndex = 22
        Me.TaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AmountCaption
        '
        Me.AmountCaption.AutoSize = True
        Me.AmountCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountCaption.ForeColor = System.Drawing.Color.Black
        Me.AmountCaption.Location = New System.Drawing.Point(9, 132)
        Me.AmountCaption.Name = "AmountCaption"
        Me.AmountCaption.Size = New System.Drawing.Size(35, 15)
        Me.AmountCaption.TabIndex = 302
        Me.AmountCaption.Text = "SEALIN"
        '
        'TaxCaption
        '
        Me.TaxCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaxCaption.AutoSize = True
        Me.TaxCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TaxCaption.ForeColor = System.Drawing.Color.Black
        Me.TaxCaption.Location = New System.Drawing.Point(885, 240)
        Me.TaxCaption.Name = "TaxCaption"
        Me.TaxCaption.Size = New System.Drawing.Size(26, 14)
        Me.TaxCaption.TabIndex = 368
        Me.TaxCaption.Text = "KM."
        '
        'KmCaption
        '
        Me.KmCaption.AutoSize = True
        Me.KmCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KmCaption.ForeColor = System.Drawing.Color.Black
        Me.KmCaption.Location = New System.Drawing.Point(9, 159)
        Me.KmCaption.Name = "KmCaption"
        Me.KmCaption.Size = New System.Drawing.Size(19, 15)
        Me.KmCaption.TabIndex = 304
        Me.KmCaption.Text = "KM"
        '
        'RemainingTextBox
        '
        Me.RemainingTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemainingTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.RemainingTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RemainingTextBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemainingTextBox.Location = New System.Drawing.Point(920, 237)
        Me.RemainingTextBox.MaxLength = 10
        Me.RemainingTextBox.Name = "RemainingTextBox"
        Me.RemainingTextBox.ReadOnly = True
        Me.RemainingTextBox.Size = New System.Drawing.Size(90, 21)
        Me.RemainingTextBox.TabIndex = 23
        Me.RemainingTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BrowseFirstButton
        '
        Me.BrowseFirstButton.Enabled = False
        Me.BrowseFirstButton.ImageOptions.Image = CType(resources.GetObject("BrowseFirstButton.ImageOptions.Image"), System.Drawing.Image)
        Me.BrowseFirstButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BrowseFirstButton.Location = New System.Drawing.Point(296, 75)
        Me.BrowseFirstButton.LookAndFeel.SkinName = "VisualStudio2013Blue"
        Me.BrowseFirstButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BrowseFirstButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BrowseFirstButton.Name = "BrowseFirstButton"
        Me.BrowseFirstButton.Size = New System.Drawing.Size(21, 19)
        Me.BrowseFirstButton.TabIndex = 762
        Me.BrowseFirstButton.TabStop = False
        '
        'BrowseSecondButton
        '
        Me.BrowseSecondButton.Enabled = False
        Me.BrowseSecondButton.ImageOptions.Image = CType(resources.GetObject("BrowseSecondButton.ImageOptions.Image"), System.Drawing.Image)
        Me.BrowseSecondButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BrowseSecondButton.Location = New System.Drawing.Point(296, 48)
        Me.BrowseSecondButton.LookAndFeel.SkinName = "Lilian"
        Me.BrowseSecondButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BrowseSecondButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BrowseSecondButton.Name = "BrowseSecondButton"
        Me.BrowseSecondButton.Size = New System.Drawing.Size(21, 19)
        Me.BrowseSecondButton.TabIndex = 761
        Me.BrowseSecondButton.TabStop = False
        '
        'ProductLookUp
        '
        Me.ProductLookUp.EnterMoveNextControl = True
        Me.ProductLookUp.Location = New System.Drawing.Point(75, 155)
        Me.ProductLookUp.Name = "ProductLookUp"
        Me.ProductLookUp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLookUp.Properties.Appearance.Options.UseFont = True
        Me.ProductLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ProductLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.ProductLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ProductLookUp.Properties.LookAndFeel.SkinName = "Blue"
        Me.ProductLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProductLookUp.Properties.NullText = ""
        Me.ProductLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.ProductLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.ProductLookUp.Size = New System.Drawing.Size(198, 22)
        Me.ProductLookUp.TabIndex = 9
        Me.ProductLookUp.Tag = "Each Item"
        '
        'CategoryLookUp
        '
        Me.CategoryLookUp.EnterMoveNextControl = True
        Me.CategoryLookUp.Location = New System.Drawing.Point(75, 128)
        Me.CategoryLookUp.Name = "CategoryLookUp"
        Me.CategoryLookUp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLookUp.Properties.Appearance.Options.UseFont = True
        Me.CategoryLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CategoryLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CategoryLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryLookUp.Properties.LookAndFeel.SkinName = "Blue"
        Me.CategoryLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CategoryLookUp.Properties.NullText = ""
        Me.CategoryLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.CategoryLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CategoryLookUp.Size = New System.Drawing.Size(198, 22)
        Me.CategoryLookUp.TabIndex = 8
        Me.CategoryLookUp.Tag = "Search"
        '
        'TransporterLookUp
        '
        Me.TransporterLookUp.EnterMoveNextControl = True
        Me.TransporterLookUp.Location = New System.Drawing.Point(75, 74)
        Me.TransporterLookUp.Name = "TransporterLookUp"
        Me.TransporterLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransporterLookUp.Properties.Appearance.Options.UseFont = True
        Me.TransporterLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TransporterLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.TransporterLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TransporterLookUp.Properties.LookAndFeel.SkinName = "Office 2013"
        Me.TransporterLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TransporterLookUp.Properties.NullText = ""
        Me.TransporterLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.TransporterLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.TransporterLookUp.Size = New System.Drawing.Size(260, 22)
        Me.TransporterLookUp.TabIndex = 4
        '
        'RegionLookUp
        '
        Me.RegionLookUp.EnterMoveNextControl = True
        Me.RegionLookUp.Location = New System.Drawing.Point(75, 47)
        Me.RegionLookUp.Name = "RegionLookUp"
        Me.RegionLookUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLookUp.Properties.Appearance.Options.UseFont = True
        Me.RegionLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.RegionLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.RegionLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RegionLookUp.Properties.LookAndFeel.SkinName = "McSkin"
        Me.RegionLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RegionLookUp.Properties.NullText = ""
        Me.RegionLookUp.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.RegionLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RegionLookUp.Size = New System.Drawing.Size(260, 22)
        Me.RegionLookUp.TabIndex = 2
        '
        'RegionCaption
        '
        Me.RegionCaption.AutoSize = True
        Me.RegionCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionCaption.ForeColor = System.Drawing.Color.Black
        Me.RegionCaption.Location = New System.Drawing.Point(204, 23)
        Me.RegionCaption.Name = "RegionCaption"
        Me.RegionCaption.Size = New System.Drawing.Size(31, 15)
        Me.RegionCaption.TabIndex = 794
        Me.RegionCaption.Text = "DATE"
        '
        'TypeCaption
        '
        Me.TypeCaption.AutoSize = True
        Me.TypeCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCaption.ForeColor = System.Drawing.Color.Black
        Me.TypeCaption.Location = New System.Drawing.Point(9, 241)
        Me.TypeCaption.Name = "TypeCaption"
        Me.TypeCaption.Size = New System.Drawing.Size(49, 15)
        Me.TypeCaption.TabIndex = 766
        Me.TypeCaption.Text = "INVOICE"
        '
        'TypeComboBox
        '
        Me.TypeComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"Regular", "Dry", "Cooler"})
        Me.TypeComboBox.Location = New System.Drawing.Point(75, 237)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(198, 23)
        Me.TypeComboBox.TabIndex = 12
        '
        'StatusCaption
        '
        Me.StatusCaption.AutoSize = True
        Me.StatusCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusCaption.ForeColor = System.Drawing.Color.Black
        Me.StatusCaption.Location = New System.Drawing.Point(9, 213)
        Me.StatusCaption.Name = "StatusCaption"
        Me.StatusCaption.Size = New System.Drawing.Size(43, 15)
        Me.StatusCaption.TabIndex = 765
        Me.StatusCaption.Text = "SHIPBY"
        '
        'StatusComboBox
        '
        Me.StatusComboBox.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.StatusComboBox.FormattingEnabled = True
        Me.StatusComboBox.Items.AddRange(New Object() {"Container", "FCH", "LCL"})
        Me.StatusComboBox.Location = New System.Drawing.Point(75, 209)
        Me.StatusComboBox.Name = "StatusComboBox"
        Me.StatusComboBox.Size = New System.Drawing.Size(198, 23)
        Me.StatusComboBox.TabIndex = 11
        '
        'ExpiryCaption
        '
        Me.ExpiryCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExpiryCaption.AutoSize = True
        Me.ExpiryCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryCaption.ForeColor = System.Drawing.Color.Black
        Me.ExpiryCaption.Location = New System.Drawing.Point(856, 190)
        Me.ExpiryCaption.Name = "ExpiryCaption"
        Me.ExpiryCaption.Size = New System.Drawing.Size(55, 14)
        Me.ExpiryCaption.TabIndex = 382
        Me.ExpiryCaption.Text = "SUBTOTAL"
        '
        'StartDatePicker
        '
        Me.StartDatePicker.CustomFormat = "HH:mm"
        Me.StartDatePicker.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(240, 19)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.StartDatePicker.Size = New System.Drawing.Size(95, 23)
        Me.StartDatePicker.TabIndex = 1
        '
        'CodeTextBox
        '
        Me.CodeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(75, 19)
        Me.CodeTextBox.MaxLength = 20
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(43, 23)
        Me.CodeTextBox.TabIndex = 0
        Me.CodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CodeCaption
        '
        Me.CodeCaption.AutoSize = True
        Me.CodeCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeCaption.ForeColor = System.Drawing.Color.Black
        Me.CodeCaption.Location = New System.Drawing.Point(9, 23)
        Me.CodeCaption.Name = "CodeCaption"
        Me.CodeCaption.Size = New System.Drawing.Size(41, 15)
        Me.CodeCaption.TabIndex = 135
        Me.CodeCaption.Text = "NOVCH"
        '
        'NameCaption
        '
        Me.NameCaption.AutoSize = True
        Me.NameCaption.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameCaption.ForeColor = System.Drawing.Color.Black
        Me.NameCaption.Location = New System.Drawing.Point(9, 105)
        Me.NameCaption.Name = "NameCaption"
        Me.NameCaption.Size = New System.Drawing.Size(58, 15)
        Me.NameCaption.TabIndex = 295
        Me.NameCaption.Text = "CASHOUT"
        '
        'NetCaption
        '
        Me.NetCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NetCaption.AutoSize = True
        Me.NetCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetCaption.ForeColor = System.Drawing.Color.Black
        Me.NetCaption.Location = New System.Drawing.Point(424, 190)
        Me.NetCaption.Name = "NetCaption"
        Me.NetCaption.Size = New System.Drawing.Size(42, 14)
        Me.NetCaption.TabIndex = 157
        Me.NetCaption.Text = "NET D."
        '
        'SecondaryPanel
        '
        Me.SecondaryPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecondaryPanel.Controls.Add(Me.SecondaryCaption)
        Me.SecondaryPanel.Controls.Add(Me.SecondaryComboBox)
        Me.SecondaryPanel.Controls.Add(Me.SecondDatePicker)
        Me.SecondaryPanel.Controls.Add(Me.SubmitButton)
        Me.SecondaryPanel.Controls.Add(Me.NotesCaption)
        Me.SecondaryPanel.Controls.Add(Me.NotesTextBox)
        Me.SecondaryPanel.Controls.Add(Me.SealCaption)
        Me.SecondaryPanel.Controls.Add(Me.SerialCaption)
        Me.SecondaryPanel.Controls.Add(Me.QuantityTextBox)
        Me.SecondaryPanel.Controls.Add(Me.SecondaryTitle)
        Me.SecondaryPanel.Location = New System.Drawing.Point(426, 305)
        Me.SecondaryPanel.Name = "SecondaryPanel"
        Me.SecondaryPanel.Size = New System.Drawing.Size(400, 168)
        Me.SecondaryPanel.TabIndex = 1
        '
        'SecondaryCaption
        '
        Me.SecondaryCaption.AutoSize = True
        Me.SecondaryCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryCaption.ForeColor = System.Drawing.Color.Black
        Me.SecondaryCaption.Location = New System.Drawing.Point(10, 30)
        Me.SecondaryCaption.Name = "SecondaryCaption"
        Me.SecondaryCaption.Size = New System.Drawing.Size(30, 14)
        Me.SecondaryCaption.TabIndex = 192
        Me.SecondaryCaption.Text = "DRIVER"
        '
        'SecondaryComboBox
        '
        Me.SecondaryComboBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryComboBox.FormattingEnabled = True
        Me.SecondaryComboBox.Location = New System.Drawing.Point(80, 55)
        Me.SecondaryComboBox.Name = "SecondaryComboBox"
        Me.SecondaryComboBox.Size = New System.Drawing.Size(295, 21)
        Me.SecondaryComboBox.TabIndex = 1
        '
        'SecondDatePicker
        '
        Me.SecondDatePicker.CustomFormat = "dddd, dd/MM/yyyy"
        Me.SecondDatePicker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.SecondDatePicker.Location = New System.Drawing.Point(80, 27)
        Me.SecondDatePicker.Name = "SecondDatePicker"
        Me.SecondDatePicker.Size = New System.Drawing.Size(92, 21)
        Me.SecondDatePicker.TabIndex = 0
        '
        'SubmitButton
        '
        Me.SubmitButton.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.SubmitButton.Location = New System.Drawing.Point(80, 135)
        Me.SubmitButton.Name = "SubmitButton"
        Me.SubmitButton.Size = New System.Drawing.Size(58, 26)
        Me.SubmitButton.TabIndex = 5
        Me.SubmitButton.Text = "Save"
        Me.SubmitButton.UseVisualStyleBackColor = False
        '
        'NotesCaption
        '
        Me.NotesCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NotesCaption.AutoSize = True
        Me.NotesCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesCaption.ForeColor = System.Drawing.Color.Black
        Me.NotesCaption.Location = New System.Drawing.Point(10, 111)
        Me.NotesCaption.Name = "NotesCaption"
        Me.NotesCaption.Size = New System.Drawing.Size(54, 14)
        Me.NotesCaption.TabIndex = 191
        Me.NotesCaption.Text = "KONDEKTUR"
        '
        'NotesTextBox
        '
        Me.NotesTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NotesTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesTextBox.Location = New System.Drawing.Point(80, 108)
        Me.NotesTextBox.MaxLength = 250
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.Size = New System.Drawing.Size(296, 21)
        Me.NotesTextBox.TabIndex = 3
        '
        'SealCaption
        '
        Me.SealCaption.AutoSize = True
        Me.SealCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SealCaption.ForeColor = System.Drawing.Color.Black
        Me.SealCaption.Location = New System.Drawing.Point(10, 58)
        Me.SealCaption.Name = "SealCaption"
        Me.SealCaption.Size = New System.Drawing.Size(59, 14)
        Me.SealCaption.TabIndex = 187
        Me.SealCaption.Text = "SEAL OUT"
        '
        'SerialCaption
        '
        Me.SerialCaption.AutoSize = True
        Me.SerialCaption.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialCaption.ForeColor = System.Drawing.Color.Black
        Me.SerialCaption.Location = New System.Drawing.Point(10, 84)
        Me.SerialCaption.Name = "SerialCaption"
        Me.SerialCaption.Size = New System.Drawing.Size(31, 14)
        Me.SerialCaption.TabIndex = 189
        Me.SerialCaption.Text = "NOPOL"
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.QuantityTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityTextBox.Location = New System.Drawing.Point(80, 81)
        Me.QuantityTextBox.MaxLength = 7
        Me.QuantityTextBox.Name = "QuantityTextBox"
        Me.QuantityTextBox.Size = New System.Drawing.Size(94, 21)
        Me.QuantityTextBox.TabIndex = 2
        Me.QuantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondaryTitle
        '
        Me.SecondaryTitle.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.SecondaryTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecondaryTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryTitle.ForeColor = System.Drawing.Color.Blue
        Me.SecondaryTitle.Location = New System.Drawing.Point(-1, -1)
        Me.SecondaryTitle.Name = "SecondaryTitle"
        Me.SecondaryTitle.Size = New System.Drawing.Size(400, 23)
        Me.SecondaryTitle.TabIndex = 187
        Me.SecondaryTitle.Text = "KELUAR"
        Me.SecondaryTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EntryPanel
        '
        Me.EntryPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EntryPanel.Controls.Add(Me.EntryTitle)
        Me.EntryPanel.Controls.Add(Me.AddButton)
        Me.EntryPanel.Controls.Add(Me.ItemComboBox)
        Me.EntryPanel.Controls.Add(Me.RefCaption)
        Me.EntryPanel.Controls.Add(Me.SourceCaption)
        Me.EntryPanel.Controls.Add(Me.RefTextBox)
        Me.EntryPanel.Controls.Add(Me.EntryDatePicker)
        Me.EntryPanel.Controls.Add(Me.PartnerCaption)
        Me.EntryPanel.Controls.Add(Me.DateCaptionEntry)
        Me.EntryPanel.Controls.Add(Me.PartnerTextBox)
        Me.EntryPanel.Location = New System.Drawing.Point(12, 305)
        Me.EntryPanel.Name = "EntryPanel"
        Me.EntryPanel.Size = New System.Drawing.Size(408, 168)
        Me.EntryPanel.TabIndex = 0
        '
        'EntryTitle
        '
        Me.EntryTitle.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.EntryTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EntryTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryTitle.ForeColor = System.Drawing.Color.Blue
        Me.EntryTitle.Location = New System.Drawing.Point(-1, -1)
        Me.EntryTitle.Name = "EntryTitle"
        Me.EntryTitle.Size = New System.Drawing.Size(408, 23)
        Me.EntryTitle.TabIndex = 193
        Me.EntryTitle.Text = "Voucher"
        Me.EntryTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EntryForm6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 511)
        Me.Controls.Add(Me.EntryPanel)
        Me.Controls.Add(Me.SecondaryPanel)
        Me.Controls.Add(Me.DetailsGroup)
        Me.Controls.Add(Me.ExitButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "EntryForm6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alokasi Pengiriman"
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        CType(Me.GoodsLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemSearchEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemSearchView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteTextEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondaryGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransporterLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegionLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondaryPanel.ResumeLayout(False)
        Me.SecondaryPanel.PerformLayout()
        Me.EntryPanel.ResumeLayout(False)
        Me.EntryPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents DetailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ItemSearchEdit As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend WithEvents ItemSearchView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ReferenceCaption As System.Windows.Forms.Label
    Friend WithEvents DateCaption As System.Windows.Forms.Label
    Friend WithEvents AmountCaption As System.Windows.Forms.Label
    Friend WithEvents KmCaption As System.Windows.Forms.Label
    Friend WithEvents BrowseFirstButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BrowseSecondButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProductLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CategoryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CustomerLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TransporterLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents RegionLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents RegionCaption As System.Windows.Forms.Label
    Friend WithEvents TypeCaption As System.Windows.Forms.Label
    Friend WithEvents TypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StatusCaption As System.Windows.Forms.Label
    Friend WithEvents StatusComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ExpiryCaption As System.Windows.Forms.Label
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents MaxCaption As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeCaption As System.Windows.Forms.Label
    Friend WithEvents NameCaption As System.Windows.Forms.Label
    Friend WithEvents NetCaption As System.Windows.Forms.Label
    Friend WithEvents SecondaryPanel As System.Windows.Forms.Panel
    Friend WithEvents SecondaryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SecondDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents SubmitButton As System.Windows.Forms.Button
    Friend WithEvents NotesCaption As System.Windows.Forms.Label
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SealCaption As System.Windows.Forms.Label
    Friend WithEvents SerialCaption As System.Windows.Forms.Label
    Friend WithEvents QuantityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondaryTitle As System.Windows.Forms.Label
    Friend WithEvents DiscountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WeightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FromTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DiscountCaption As System.Windows.Forms.Label
    Friend WithEvents FromCaption As System.Windows.Forms.Label
    Friend WithEvents UnitCaption As System.Windows.Forms.Label
    Friend WithEvents PriceCaption As System.Windows.Forms.Label
    Friend WithEvents LoadCaption As System.Windows.Forms.Label
    Friend WithEvents CostTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SubtotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TotalCaption As System.Windows.Forms.Label
    Friend WithEvents TaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TaxCaption As System.Windows.Forms.Label
    Friend WithEvents RemainingTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LoadingCaption As System.Windows.Forms.Label
    Friend WithEvents GoodsLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents NoteTextEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ItemComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SourceCaption As System.Windows.Forms.Label
    Friend WithEvents DateCaptionEntry As System.Windows.Forms.Label
    Friend WithEvents EntryDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents PartnerCaption As System.Windows.Forms.Label
    Friend WithEvents PartnerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RefCaption As System.Windows.Forms.Label
    Friend WithEvents RefTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents SecondaryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents EntryPanel As System.Windows.Forms.Panel
    Friend WithEvents SecondaryCaption As System.Windows.Forms.Label
    Friend WithEvents EntryTitle As System.Windows.Forms.Label
    Friend WithEvents GroupCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BalanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BalanceCaption As System.Windows.Forms.Label
End Class

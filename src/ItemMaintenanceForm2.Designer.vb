<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemMaintenanceForm2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemMaintenanceForm2))
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._hiddenIdLabel = New System.Windows.Forms.Label()
        Me._searchGroup = New System.Windows.Forms.GroupBox()
        Me.ModeLabel = New System.Windows.Forms.Label()
        Me.ModeComboBox = New System.Windows.Forms.ComboBox()
        Me.IsActiveCheckBox = New System.Windows.Forms.CheckBox()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.CategoryTextBox = New System.Windows.Forms.TextBox()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.ParentCodeTextBox = New System.Windows.Forms.TextBox()
        Me.ParentCodeLabel = New System.Windows.Forms.Label()
        Me.LevelLabel = New System.Windows.Forms.Label()
        Me.LevelComboBox = New System.Windows.Forms.ComboBox()
        Me.KindLabel = New System.Windows.Forms.Label()
        Me.KindComboBox = New System.Windows.Forms.ComboBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StatusComboBox = New System.Windows.Forms.ComboBox()
        Me.ExtraInfoTextBox = New System.Windows.Forms.TextBox()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.ContactNameTextBox = New System.Windows.Forms.TextBox()
        Me.ContactNameLabel = New System.Windows.Forms.Label()
        Me.PhoneTextBox = New System.Windows.Forms.TextBox()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.MobileTextBox = New System.Windows.Forms.TextBox()
        Me.MobileLabel = New System.Windows.Forms.Label()
        Me.CountryLabel = New System.Windows.Forms.Label()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.RegionCodeTextBox = New System.Windows.Forms.TextBox()
        Me.RegionCodeLabel = New System.Windows.Forms.Label()
        Me.FaxTextBox = New System.Windows.Forms.TextBox()
        Me.FaxLabel = New System.Windows.Forms.Label()
        Me.TelephoneTextBox = New System.Windows.Forms.TextBox()
        Me.TelephoneLabel = New System.Windows.Forms.Label()
        Me.RegionComboBox = New System.Windows.Forms.ComboBox()
        Me.WebsiteTextBox = New System.Windows.Forms.TextBox()
        Me.WebsiteLabel = New System.Windows.Forms.Label()
        Me.PostalCodeTextBox2 = New System.Windows.Forms.TextBox()
        Me.PostalCodeLabel = New System.Windows.Forms.Label()
        Me.EffectiveDateLabel = New System.Windows.Forms.Label()
        Me.EffectiveDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ExpiryDateLabel = New System.Windows.Forms.Label()
        Me.ExpiryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.IdHiddenLabel = New System.Windows.Forms.Label()
        Me.PostalCodeTextBox = New System.Windows.Forms.TextBox()
        Me.SectionLabel = New System.Windows.Forms.Label()
        Me.ParentLabel = New System.Windows.Forms.Label()
        Me.ParentComboBox = New System.Windows.Forms.ComboBox()
        Me.ReferenceTextBox = New System.Windows.Forms.TextBox()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.KeywordTextBox = New System.Windows.Forms.TextBox()
        Me.KeywordLabel = New System.Windows.Forms.Label()
        Me.SecondNameTextBox = New System.Windows.Forms.TextBox()
        Me.SecondNameLabel = New System.Windows.Forms.Label()
        Me.AliasTextBox = New System.Windows.Forms.TextBox()
        Me.AliasLabel = New System.Windows.Forms.Label()
        Me.ComputedTextBox = New System.Windows.Forms.TextBox()
        Me.ComputedLabel = New System.Windows.Forms.Label()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.SecondLineTextBox = New System.Windows.Forms.TextBox()
        Me.SecondLineLabel = New System.Windows.Forms.Label()
        Me.TitleTextBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.ItemCodeTextBox = New System.Windows.Forms.TextBox()
        Me.ItemCodeLabel = New System.Windows.Forms.Label()
        Me.ImportFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.DataGrid = New DevExpress.XtraGrid.GridControl()
        Me.DataGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RefreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ExitButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ActivateButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.AddButton = New DevExpress.XtraEditors.SimpleButton()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridContextMenu.SuspendLayout()
        Me._searchGroup.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem, Me.ImportMenuItem, Me.PrintMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(230, 92)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ExportMenuItem.Text = "Export to Excel"
        '
        'ImportMenuItem
        '
        Me.ImportMenuItem.Name = "ImportMenuItem"
        Me.ImportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ImportMenuItem.Text = "Export to PDF"
        '
        '_hiddenIdLabel
        '
        Me._hiddenIdLabel.AutoSize = True
        Me._hiddenIdLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._hiddenIdLabel.ForeColor = System.Drawing.Color.Black
        Me._hiddenIdLabel.Location = New System.Drawing.Point(402, 415)
        Me._hiddenIdLabel.Name = "_hiddenIdLabel"
        Me._hiddenIdLabel.Size = New System.Drawing.Size(58, 13)
        Me._hiddenIdLabel.TabIndex = 73
        Me._hiddenIdLabel.Text = "ID MITRA"
        Me._hiddenIdLabel.Visible = False
        '
        '_searchGroup
        '
        Me._searchGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._searchGroup.Controls.Add(Me.ModeLabel)
        Me._searchGroup.Controls.Add(Me.ModeComboBox)
        Me._searchGroup.Controls.Add(Me.IsActiveCheckBox)
        Me._searchGroup.Controls.Add(Me.CategoryLabel)
        Me._searchGroup.Controls.Add(Me.CategoryTextBox)
        Me._searchGroup.Controls.Add(Me.TypeLabel)
        Me._searchGroup.Controls.Add(Me.TypeComboBox)
        Me._searchGroup.Controls.Add(Me.AmountTextBox)
        Me._searchGroup.Controls.Add(Me.AmountLabel)
        Me._searchGroup.Controls.Add(Me.ParentCodeTextBox)
        Me._searchGroup.Controls.Add(Me.ParentCodeLabel)
        Me._searchGroup.Controls.Add(Me.LevelLabel)
        Me._searchGroup.Controls.Add(Me.LevelComboBox)
        Me._searchGroup.Controls.Add(Me.KindLabel)
        Me._searchGroup.Controls.Add(Me.KindComboBox)
        Me._searchGroup.Controls.Add(Me.StatusLabel)
        Me._searchGroup.Controls.Add(Me.StatusComboBox)
        Me._searchGroup.Controls.Add(Me.ExtraInfoTextBox)
        Me._searchGroup.Controls.Add(Me.EmailLabel)
        Me._searchGroup.Controls.Add(Me.ContactNameTextBox)
        Me._searchGroup.Controls.Add(Me.ContactNameLabel)
        Me._searchGroup.Controls.Add(Me.PhoneTextBox)
        Me._searchGroup.Controls.Add(Me.NotesTextBox)
        Me._searchGroup.Controls.Add(Me.NotesLabel)
        Me._searchGroup.Controls.Add(Me.MobileTextBox)
        Me._searchGroup.Controls.Add(Me.MobileLabel)
        Me._searchGroup.Controls.Add(Me.CountryLabel)
        Me._searchGroup.Controls.Add(Me.RegionLabel)
        Me._searchGroup.Controls.Add(Me.RegionCodeTextBox)
        Me._searchGroup.Controls.Add(Me.RegionCodeLabel)
        Me._searchGroup.Controls.Add(Me.FaxTextBox)
        Me._searchGroup.Controls.Add(Me.FaxLabel)
        Me._searchGroup.Controls.Add(Me.TelephoneTextBox)
        Me._searchGroup.Controls.Add(Me.TelephoneLabel)
        Me._searchGroup.Controls.Add(Me.RegionComboBox)
        Me._searchGroup.Controls.Add(Me.WebsiteTextBox)
        Me._searchGroup.Controls.Add(Me.WebsiteLabel)
        Me._searchGroup.Controls.Add(Me.PostalCodeTextBox2)
        Me._searchGroup.Controls.Add(Me.PostalCodeLabel)
        Me._searchGroup.Controls.Add(Me.EffectiveDateLabel)
        Me._searchGroup.Controls.Add(Me.EffectiveDatePicker)
        Me._searchGroup.Controls.Add(Me.ExpiryDateLabel)
        Me._searchGroup.Controls.Add(Me.ExpiryDatePicker)
        Me._searchGroup.Controls.Add(Me.IdHiddenLabel)
        Me._searchGroup.Controls.Add(Me.PostalCodeTextBox)
        Me._searchGroup.Controls.Add(Me.SectionLabel)
        Me._searchGroup.Controls.Add(Me.ParentLabel)
        Me._searchGroup.Controls.Add(Me.ParentComboBox)
        Me._searchGroup.Controls.Add(Me.ReferenceTextBox)
        Me._searchGroup.Controls.Add(Me.ReferenceLabel)
        Me._searchGroup.Controls.Add(Me.CodeTextBox)
        Me._searchGroup.Controls.Add(Me.CodeLabel)
        Me._searchGroup.Controls.Add(Me.KeywordTextBox)
        Me._searchGroup.Controls.Add(Me.KeywordLabel)
        Me._searchGroup.Controls.Add(Me.SecondNameTextBox)
        Me._searchGroup.Controls.Add(Me.SecondNameLabel)
        Me._searchGroup.Controls.Add(Me.AliasTextBox)
        Me._searchGroup.Controls.Add(Me.AliasLabel)
        Me._searchGroup.Controls.Add(Me.ComputedTextBox)
        Me._searchGroup.Controls.Add(Me.ComputedLabel)
        Me._searchGroup.Controls.Add(Me.CityTextBox)
        Me._searchGroup.Controls.Add(Me.CityLabel)
        Me._searchGroup.Controls.Add(Me.SecondLineTextBox)
        Me._searchGroup.Controls.Add(Me.SecondLineLabel)
        Me._searchGroup.Controls.Add(Me.TitleTextBox)
        Me._searchGroup.Controls.Add(Me.TitleLabel)
        Me._searchGroup.Controls.Add(Me.DescriptionTextBox)
        Me._searchGroup.Controls.Add(Me.DescriptionLabel)
        Me._searchGroup.Controls.Add(Me.ItemCodeTextBox)
        Me._searchGroup.Controls.Add(Me.ItemCodeLabel)
        Me._searchGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchGroup.Location = New System.Drawing.Point(6, 1)
        Me._searchGroup.Name = "_searchGroup"
        Me._searchGroup.Size = New System.Drawing.Size(971, 377)
        Me._searchGroup.TabIndex = 1
        Me._searchGroup.TabStop = False
        Me._searchGroup.Text = "GROUP DATA"
        '
        'ModeLabel
        '
        Me.ModeLabel.AutoSize = True
        Me.ModeLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeLabel.Location = New System.Drawing.Point(536, 25)
        Me.ModeLabel.Name = "ModeLabel"
        Me.ModeLabel.Size = New System.Drawing.Size(35, 18)
        Me.ModeLabel.TabIndex = 186
        Me.ModeLabel.Text = "Lead"
        '
        'ModeComboBox
        '
        Me.ModeComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeComboBox.FormattingEnabled = True
        Me.ModeComboBox.Items.AddRange(New Object() {"Tidak", "Ya"})
        Me.ModeComboBox.Location = New System.Drawing.Point(577, 21)
        Me.ModeComboBox.Name = "ModeComboBox"
        Me.ModeComboBox.Size = New System.Drawing.Size(59, 23)
        Me.ModeComboBox.TabIndex = 22
        '
        'IsActiveCheckBox
        '
        Me.IsActiveCheckBox.AutoSize = True
        Me.IsActiveCheckBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsActiveCheckBox.Location = New System.Drawing.Point(772, 104)
        Me.IsActiveCheckBox.Name = "IsActiveCheckBox"
        Me.IsActiveCheckBox.Size = New System.Drawing.Size(133, 22)
        Me.IsActiveCheckBox.TabIndex = 34
        Me.IsActiveCheckBox.Text = "Closing"
        Me.IsActiveCheckBox.UseVisualStyleBackColor = True
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(14, 295)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(53, 18)
        Me.CategoryLabel.TabIndex = 180
        Me.CategoryLabel.Text = "Akun Sales Support"
        '
        'CategoryTextBox
        '
        Me.CategoryTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CategoryTextBox.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryTextBox.Location = New System.Drawing.Point(314, 291)
        Me.CategoryTextBox.MaxLength = 30
        Me.CategoryTextBox.Name = "CategoryTextBox"
        Me.CategoryTextBox.Size = New System.Drawing.Size(140, 23)
        Me.CategoryTextBox.TabIndex = 17
        Me.CategoryTextBox.Tag = "false"
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeLabel.Location = New System.Drawing.Point(250, 268)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.Size = New System.Drawing.Size(58, 18)
        Me.TypeLabel.TabIndex = 178
        Me.TypeLabel.Text = "Section L"
        '
        'TypeComboBox
        '
        Me.TypeComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"2A", "3A", "4A"})
        Me.TypeComboBox.Location = New System.Drawing.Point(314, 264)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(140, 23)
        Me.TypeComboBox.TabIndex = 16
        '
        'AmountTextBox
        '
        Me.AmountTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(750, 21)
        Me.AmountTextBox.MaxLength = 15
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(155, 23)
        Me.AmountTextBox.TabIndex = 23
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(667, 25)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(79, 18)
        Me.AmountLabel.TabIndex = 176
        Me.AmountLabel.Text = "Tgl Pendaft"
        '
        'ParentCodeTextBox
        '
        Me.ParentCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ParentCodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParentCodeTextBox.Location = New System.Drawing.Point(314, 237)
        Me.ParentCodeTextBox.MaxLength = 30
        Me.ParentCodeTextBox.Name = "ParentCodeTextBox"
        Me.ParentCodeTextBox.Size = New System.Drawing.Size(140, 23)
        Me.ParentCodeTextBox.TabIndex = 15
        '
        'ParentCodeLabel
        '
        Me.ParentCodeLabel.AutoSize = True
        Me.ParentCodeLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParentCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.ParentCodeLabel.Location = New System.Drawing.Point(14, 268)
        Me.ParentCodeLabel.Name = "ParentCodeLabel"
        Me.ParentCodeLabel.Size = New System.Drawing.Size(57, 18)
        Me.ParentCodeLabel.TabIndex = 174
        Me.ParentCodeLabel.Text = "Kampus 1"
        '
        'LevelLabel
        '
        Me.LevelLabel.AutoSize = True
        Me.LevelLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelLabel.ForeColor = System.Drawing.Color.Black
        Me.LevelLabel.Location = New System.Drawing.Point(269, 25)
        Me.LevelLabel.Name = "LevelLabel"
        Me.LevelLabel.Size = New System.Drawing.Size(36, 18)
        Me.LevelLabel.TabIndex = 173
        Me.LevelLabel.Text = "Type"
        '
        'LevelComboBox
        '
        Me.LevelComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelComboBox.FormattingEnabled = True
        Me.LevelComboBox.Items.AddRange(New Object() {"UG", "D3", "D4", "S1", "S2"})
        Me.LevelComboBox.Location = New System.Drawing.Point(314, 21)
        Me.LevelComboBox.Name = "LevelComboBox"
        Me.LevelComboBox.Size = New System.Drawing.Size(140, 23)
        Me.LevelComboBox.TabIndex = 1
        '
        'KindLabel
        '
        Me.KindLabel.AutoSize = True
        Me.KindLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindLabel.Location = New System.Drawing.Point(237, 347)
        Me.KindLabel.Name = "KindLabel"
        Me.KindLabel.Size = New System.Drawing.Size(71, 18)
        Me.KindLabel.TabIndex = 171
        Me.KindLabel.Text = "Jadwal Awal"
        '
        'KindComboBox
        '
        Me.KindComboBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindComboBox.FormattingEnabled = True
        Me.KindComboBox.Items.AddRange(New Object() {"Pagi", "Siang"})
        Me.KindComboBox.Location = New System.Drawing.Point(314, 345)
        Me.KindComboBox.Name = "KindComboBox"
        Me.KindComboBox.Size = New System.Drawing.Size(140, 23)
        Me.KindComboBox.TabIndex = 21
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(14, 347)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(68, 18)
        Me.StatusLabel.TabIndex = 169
        Me.StatusLabel.Text = "Kotamitra"
        '
        'StatusComboBox
        '
        Me.StatusComboBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusComboBox.FormattingEnabled = True
        Me.StatusComboBox.Items.AddRange(New Object() {"Perorangan", "Kelompok", "Malam"})
        Me.StatusComboBox.Location = New System.Drawing.Point(86, 345)
        Me.StatusComboBox.Name = "StatusComboBox"
        Me.StatusComboBox.Size = New System.Drawing.Size(140, 23)
        Me.StatusComboBox.TabIndex = 20
        '
        'ExtraInfoTextBox
        '
        Me.ExtraInfoTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraInfoTextBox.Location = New System.Drawing.Point(577, 345)
        Me.ExtraInfoTextBox.MaxLength = 50
        Me.ExtraInfoTextBox.Name = "ExtraInfoTextBox"
        Me.ExtraInfoTextBox.Size = New System.Drawing.Size(328, 23)
        Me.ExtraInfoTextBox.TabIndex = 33
        Me.ExtraInfoTextBox.Tag = ""
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailLabel.Location = New System.Drawing.Point(507, 347)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(64, 18)
        Me.EmailLabel.TabIndex = 167
        Me.EmailLabel.Text = "Akun Add1"
        '
        'ContactNameTextBox
        '
        Me.ContactNameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ContactNameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactNameTextBox.Location = New System.Drawing.Point(577, 318)
        Me.ContactNameTextBox.MaxLength = 50
        Me.ContactNameTextBox.Name = "ContactNameTextBox"
        Me.ContactNameTextBox.Size = New System.Drawing.Size(328, 23)
        Me.ContactNameTextBox.TabIndex = 32
        Me.ContactNameTextBox.Tag = ""
        '
        'ContactNameLabel
        '
        Me.ContactNameLabel.AutoSize = True
        Me.ContactNameLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactNameLabel.Location = New System.Drawing.Point(492, 320)
        Me.ContactNameLabel.Name = "ContactNameLabel"
        Me.ContactNameLabel.Size = New System.Drawing.Size(79, 18)
        Me.ContactNameLabel.TabIndex = 166
        Me.ContactNameLabel.Text = "Tgl. Closing"
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PhoneTextBox.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneTextBox.Location = New System.Drawing.Point(577, 291)
        Me.PhoneTextBox.MaxLength = 50
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(328, 23)
        Me.PhoneTextBox.TabIndex = 31
        Me.PhoneTextBox.Tag = ""
        '
        'NotesTextBox
        '
        Me.NotesTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NotesTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesTextBox.Location = New System.Drawing.Point(577, 237)
        Me.NotesTextBox.MaxLength = 250
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.Size = New System.Drawing.Size(328, 50)
        Me.NotesTextBox.TabIndex = 30
        Me.NotesTextBox.Tag = ""
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesLabel.Location = New System.Drawing.Point(501, 241)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(70, 18)
        Me.NotesLabel.TabIndex = 162
        Me.NotesLabel.Text = "Ket.Status"
        '
        'MobileTextBox
        '
        Me.MobileTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.MobileTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileTextBox.Location = New System.Drawing.Point(577, 210)
        Me.MobileTextBox.MaxLength = 50
        Me.MobileTextBox.Name = "MobileTextBox"
        Me.MobileTextBox.Size = New System.Drawing.Size(328, 23)
        Me.MobileTextBox.TabIndex = 29
        Me.MobileTextBox.Tag = ""
        '
        'MobileLabel
        '
        Me.MobileLabel.AutoSize = True
        Me.MobileLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileLabel.Location = New System.Drawing.Point(494, 214)
        Me.MobileLabel.Name = "MobileLabel"
        Me.MobileLabel.Size = New System.Drawing.Size(77, 18)
        Me.MobileLabel.TabIndex = 161
        Me.MobileLabel.Text = "Opening. O"
        '
        'CountryLabel
        '
        Me.CountryLabel.AutoSize = True
        Me.CountryLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryLabel.Location = New System.Drawing.Point(497, 293)
        Me.CountryLabel.Name = "CountryLabel"
        Me.CountryLabel.Size = New System.Drawing.Size(74, 18)
        Me.CountryLabel.TabIndex = 158
        Me.CountryLabel.Text = "Akun Add2"
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.Location = New System.Drawing.Point(717, 160)
        Me.RegionLabel.Name = "RegionLabel"
        Me.RegionLabel.Size = New System.Drawing.Size(54, 18)
        Me.RegionLabel.TabIndex = 157
        Me.RegionLabel.Text = "No. HP"
        '
        'RegionCodeTextBox
        '
        Me.RegionCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegionCodeTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionCodeTextBox.Location = New System.Drawing.Point(775, 156)
        Me.RegionCodeTextBox.MaxLength = 30
        Me.RegionCodeTextBox.Name = "RegionCodeTextBox"
        Me.RegionCodeTextBox.Size = New System.Drawing.Size(130, 23)
        Me.RegionCodeTextBox.TabIndex = 26
        Me.RegionCodeTextBox.Tag = ""
        '
        'RegionCodeLabel
        '
        Me.RegionCodeLabel.AutoSize = True
        Me.RegionCodeLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionCodeLabel.Location = New System.Drawing.Point(730, 187)
        Me.RegionCodeLabel.Name = "RegionCodeLabel"
        Me.RegionCodeLabel.Size = New System.Drawing.Size(41, 18)
        Me.RegionCodeLabel.TabIndex = 156
        Me.RegionCodeLabel.Text = "No Rek"
        '
        'FaxTextBox
        '
        Me.FaxTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FaxTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FaxTextBox.Location = New System.Drawing.Point(775, 183)
        Me.FaxTextBox.MaxLength = 30
        Me.FaxTextBox.Name = "FaxTextBox"
        Me.FaxTextBox.Size = New System.Drawing.Size(130, 23)
        Me.FaxTextBox.TabIndex = 28
        Me.FaxTextBox.Tag = ""
        '
        'FaxLabel
        '
        Me.FaxLabel.AutoSize = True
        Me.FaxLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FaxLabel.Location = New System.Drawing.Point(537, 187)
        Me.FaxLabel.Name = "FaxLabel"
        Me.FaxLabel.Size = New System.Drawing.Size(34, 18)
        Me.FaxLabel.TabIndex = 155
        Me.FaxLabel.Text = "Bank"
        '
        'TelephoneTextBox
        '
        Me.TelephoneTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TelephoneTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelephoneTextBox.Location = New System.Drawing.Point(577, 183)
        Me.TelephoneTextBox.MaxLength = 30
        Me.TelephoneTextBox.Name = "TelephoneTextBox"
        Me.TelephoneTextBox.Size = New System.Drawing.Size(130, 23)
        Me.TelephoneTextBox.TabIndex = 27
        Me.TelephoneTextBox.Tag = ""
        '
        'TelephoneLabel
        '
        Me.TelephoneLabel.AutoSize = True
        Me.TelephoneLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelephoneLabel.Location = New System.Drawing.Point(511, 160)
        Me.TelephoneLabel.Name = "TelephoneLabel"
        Me.TelephoneLabel.Size = New System.Drawing.Size(60, 18)
        Me.TelephoneLabel.TabIndex = 154
        Me.TelephoneLabel.Text = "No. Tlp"
        '
        'RegionComboBox
        '
        Me.RegionComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionComboBox.FormattingEnabled = True
        Me.RegionComboBox.Items.AddRange(New Object() {"Normal", "Max", "Scheme A", "Scheme B"})
        Me.RegionComboBox.Location = New System.Drawing.Point(577, 156)
        Me.RegionComboBox.Name = "RegionComboBox"
        Me.RegionComboBox.Size = New System.Drawing.Size(130, 23)
        Me.RegionComboBox.TabIndex = 25
        '
        'WebsiteTextBox
        '
        Me.WebsiteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.WebsiteTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebsiteTextBox.Location = New System.Drawing.Point(577, 129)
        Me.WebsiteTextBox.MaxLength = 50
        Me.WebsiteTextBox.Name = "WebsiteTextBox"
        Me.WebsiteTextBox.Size = New System.Drawing.Size(328, 23)
        Me.WebsiteTextBox.TabIndex = 24
        Me.WebsiteTextBox.Tag = ""
        '
        'WebsiteLabel
        '
        Me.WebsiteLabel.AutoSize = True
        Me.WebsiteLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebsiteLabel.Location = New System.Drawing.Point(497, 133)
        Me.WebsiteLabel.Name = "WebsiteLabel"
        Me.WebsiteLabel.Size = New System.Drawing.Size(74, 18)
        Me.WebsiteLabel.TabIndex = 153
        Me.WebsiteLabel.Text = "Nama Web"
        '
        'PostalCodeTextBox2
        '
        Me.PostalCodeTextBox2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostalCodeTextBox2.Location = New System.Drawing.Point(314, 156)
        Me.PostalCodeTextBox2.MaxLength = 10
        Me.PostalCodeTextBox2.Name = "PostalCodeTextBox2"
        Me.PostalCodeTextBox2.Size = New System.Drawing.Size(140, 23)
        Me.PostalCodeTextBox2.TabIndex = 7
        '
        'PostalCodeLabel
        '
        Me.PostalCodeLabel.AutoSize = True
        Me.PostalCodeLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostalCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.PostalCodeLabel.Location = New System.Drawing.Point(242, 160)
        Me.PostalCodeLabel.Name = "PostalCodeLabel"
        Me.PostalCodeLabel.Size = New System.Drawing.Size(66, 18)
        Me.PostalCodeLabel.TabIndex = 147
        Me.PostalCodeLabel.Text = "No. HP PIC"
        '
        'EffectiveDateLabel
        '
        Me.EffectiveDateLabel.AutoSize = True
        Me.EffectiveDateLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EffectiveDateLabel.ForeColor = System.Drawing.Color.Black
        Me.EffectiveDateLabel.Location = New System.Drawing.Point(237, 322)
        Me.EffectiveDateLabel.Name = "EffectiveDateLabel"
        Me.EffectiveDateLabel.Size = New System.Drawing.Size(71, 18)
        Me.EffectiveDateLabel.TabIndex = 145
        Me.EffectiveDateLabel.Text = "Jadwal Final"
        '
        'EffectiveDatePicker
        '
        Me.EffectiveDatePicker.Checked = False
        Me.EffectiveDatePicker.CustomFormat = "MM/yyyy"
        Me.EffectiveDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EffectiveDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EffectiveDatePicker.Location = New System.Drawing.Point(314, 318)
        Me.EffectiveDatePicker.Name = "EffectiveDatePicker"
        Me.EffectiveDatePicker.ShowCheckBox = True
        Me.EffectiveDatePicker.Size = New System.Drawing.Size(140, 23)
        Me.EffectiveDatePicker.TabIndex = 19
        '
        'ExpiryDateLabel
        '
        Me.ExpiryDateLabel.AutoSize = True
        Me.ExpiryDateLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryDateLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpiryDateLabel.Location = New System.Drawing.Point(14, 322)
        Me.ExpiryDateLabel.Name = "ExpiryDateLabel"
        Me.ExpiryDateLabel.Size = New System.Drawing.Size(68, 18)
        Me.ExpiryDateLabel.TabIndex = 143
        Me.ExpiryDateLabel.Text = "Jadwal Awal"
        '
        'ExpiryDatePicker
        '
        Me.ExpiryDatePicker.Checked = False
        Me.ExpiryDatePicker.CustomFormat = "MM/yyyy"
        Me.ExpiryDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ExpiryDatePicker.Location = New System.Drawing.Point(86, 318)
        Me.ExpiryDatePicker.Name = "ExpiryDatePicker"
        Me.ExpiryDatePicker.ShowCheckBox = True
        Me.ExpiryDatePicker.Size = New System.Drawing.Size(140, 23)
        Me.ExpiryDatePicker.TabIndex = 18
        '
        'IdHiddenLabel
        '
        Me.IdHiddenLabel.AutoSize = True
        Me.IdHiddenLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdHiddenLabel.ForeColor = System.Drawing.Color.Black
        Me.IdHiddenLabel.Location = New System.Drawing.Point(163, 23)
        Me.IdHiddenLabel.Name = "IdHiddenLabel"
        Me.IdHiddenLabel.Size = New System.Drawing.Size(39, 18)
        Me.IdHiddenLabel.TabIndex = 0
        Me.IdHiddenLabel.Text = "Kode"
        Me.IdHiddenLabel.Visible = False
        '
        'PostalCodeTextBox
        '
        Me.PostalCodeTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostalCodeTextBox.Location = New System.Drawing.Point(86, 291)
        Me.PostalCodeTextBox.MaxLength = 30
        Me.PostalCodeTextBox.Name = "PostalCodeTextBox"
        Me.PostalCodeTextBox.Size = New System.Drawing.Size(140, 23)
        Me.PostalCodeTextBox.TabIndex = 14
        '
        'SectionLabel
        '
        Me.SectionLabel.AutoSize = True
        Me.SectionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionLabel.ForeColor = System.Drawing.Color.Black
        Me.SectionLabel.Location = New System.Drawing.Point(249, 295)
        Me.SectionLabel.Name = "SectionLabel"
        Me.SectionLabel.Size = New System.Drawing.Size(59, 18)
        Me.SectionLabel.TabIndex = 53
        Me.SectionLabel.Text = "Nama L.T"
        '
        'ParentLabel
        '
        Me.ParentLabel.AutoSize = True
        Me.ParentLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParentLabel.ForeColor = System.Drawing.Color.Black
        Me.ParentLabel.Location = New System.Drawing.Point(14, 79)
        Me.ParentLabel.Name = "ParentLabel"
        Me.ParentLabel.Size = New System.Drawing.Size(46, 18)
        Me.ParentLabel.TabIndex = 51
        Me.ParentLabel.Text = "Cabang"
        '
        'ParentComboBox
        '
        Me.ParentComboBox.Enabled = False
        Me.ParentComboBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParentComboBox.FormattingEnabled = True
        Me.ParentComboBox.Location = New System.Drawing.Point(86, 75)
        Me.ParentComboBox.Name = "ParentComboBox"
        Me.ParentComboBox.Size = New System.Drawing.Size(368, 23)
        Me.ParentComboBox.TabIndex = 3
        '
        'ReferenceTextBox
        '
        Me.ReferenceTextBox.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceTextBox.Location = New System.Drawing.Point(314, 183)
        Me.ReferenceTextBox.MaxLength = 100
        Me.ReferenceTextBox.Name = "ReferenceTextBox"
        Me.ReferenceTextBox.Size = New System.Drawing.Size(140, 23)
        Me.ReferenceTextBox.TabIndex = 9
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.ForeColor = System.Drawing.Color.Black
        Me.ReferenceLabel.Location = New System.Drawing.Point(262, 187)
        Me.ReferenceLabel.Name = "ReferenceLabel"
        Me.ReferenceLabel.Size = New System.Drawing.Size(46, 18)
        Me.ReferenceLabel.TabIndex = 49
        Me.ReferenceLabel.Text = "Hard W"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(86, 156)
        Me.CodeTextBox.MaxLength = 10
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(140, 23)
        Me.CodeTextBox.TabIndex = 6
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(14, 160)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(66, 18)
        Me.CodeLabel.TabIndex = 48
        Me.CodeLabel.Text = "No Tlp TU"
        '
        'KeywordTextBox
        '
        Me.KeywordTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeywordTextBox.Location = New System.Drawing.Point(86, 183)
        Me.KeywordTextBox.MaxLength = 30
        Me.KeywordTextBox.Name = "KeywordTextBox"
        Me.KeywordTextBox.Size = New System.Drawing.Size(140, 23)
        Me.KeywordTextBox.TabIndex = 8
        '
        'KeywordLabel
        '
        Me.KeywordLabel.AutoSize = True
        Me.KeywordLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeywordLabel.ForeColor = System.Drawing.Color.Black
        Me.KeywordLabel.Location = New System.Drawing.Point(14, 187)
        Me.KeywordLabel.Name = "KeywordLabel"
        Me.KeywordLabel.Size = New System.Drawing.Size(53, 18)
        Me.KeywordLabel.TabIndex = 47
        Me.KeywordLabel.Text = "Add Tlp"
        '
        'SecondNameTextBox
        '
        Me.SecondNameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondNameTextBox.Location = New System.Drawing.Point(314, 210)
        Me.SecondNameTextBox.MaxLength = 30
        Me.SecondNameTextBox.Name = "SecondNameTextBox"
        Me.SecondNameTextBox.Size = New System.Drawing.Size(140, 23)
        Me.SecondNameTextBox.TabIndex = 11
        '
        'SecondNameLabel
        '
        Me.SecondNameLabel.AutoSize = True
        Me.SecondNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondNameLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondNameLabel.Location = New System.Drawing.Point(252, 214)
        Me.SecondNameLabel.Name = "SecondNameLabel"
        Me.SecondNameLabel.Size = New System.Drawing.Size(56, 18)
        Me.SecondNameLabel.TabIndex = 46
        Me.SecondNameLabel.Text = "Alamat P"
        '
        'AliasTextBox
        '
        Me.AliasTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AliasTextBox.Location = New System.Drawing.Point(86, 264)
        Me.AliasTextBox.MaxLength = 30
        Me.AliasTextBox.Name = "AliasTextBox"
        Me.AliasTextBox.Size = New System.Drawing.Size(140, 23)
        Me.AliasTextBox.TabIndex = 13
        Me.AliasTextBox.Tag = ""
        '
        'AliasLabel
        '
        Me.AliasLabel.AutoSize = True
        Me.AliasLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AliasLabel.ForeColor = System.Drawing.Color.Black
        Me.AliasLabel.Location = New System.Drawing.Point(252, 241)
        Me.AliasLabel.Name = "AliasLabel"
        Me.AliasLabel.Size = New System.Drawing.Size(56, 18)
        Me.AliasLabel.TabIndex = 45
        Me.AliasLabel.Text = "Nama P"
        '
        'ComputedTextBox
        '
        Me.ComputedTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ComputedTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComputedTextBox.Location = New System.Drawing.Point(86, 237)
        Me.ComputedTextBox.MaxLength = 30
        Me.ComputedTextBox.Name = "ComputedTextBox"
        Me.ComputedTextBox.ReadOnly = True
        Me.ComputedTextBox.Size = New System.Drawing.Size(140, 23)
        Me.ComputedTextBox.TabIndex = 12
        Me.ComputedTextBox.Tag = "false"
        '
        'ComputedLabel
        '
        Me.ComputedLabel.AutoSize = True
        Me.ComputedLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComputedLabel.ForeColor = System.Drawing.Color.Black
        Me.ComputedLabel.Location = New System.Drawing.Point(14, 241)
        Me.ComputedLabel.Name = "ComputedLabel"
        Me.ComputedLabel.Size = New System.Drawing.Size(39, 18)
        Me.ComputedLabel.TabIndex = 43
        Me.ComputedLabel.Text = "Konjungsi"
        '
        'CityTextBox
        '
        Me.CityTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityTextBox.Location = New System.Drawing.Point(86, 210)
        Me.CityTextBox.MaxLength = 30
        Me.CityTextBox.Name = "CityTextBox"
        Me.CityTextBox.Size = New System.Drawing.Size(140, 23)
        Me.CityTextBox.TabIndex = 10
        Me.CityTextBox.Tag = ""
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityLabel.ForeColor = System.Drawing.Color.Black
        Me.CityLabel.Location = New System.Drawing.Point(14, 214)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(31, 18)
        Me.CityLabel.TabIndex = 39
        Me.CityLabel.Text = "Fax"
        '
        'SecondLineTextBox
        '
        Me.SecondLineTextBox.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLineTextBox.Location = New System.Drawing.Point(86, 129)
        Me.SecondLineTextBox.MaxLength = 100
        Me.SecondLineTextBox.Name = "SecondLineTextBox"
        Me.SecondLineTextBox.Size = New System.Drawing.Size(368, 23)
        Me.SecondLineTextBox.TabIndex = 5
        '
        'SecondLineLabel
        '
        Me.SecondLineLabel.AutoSize = True
        Me.SecondLineLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLineLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondLineLabel.Location = New System.Drawing.Point(14, 133)
        Me.SecondLineLabel.Name = "SecondLineLabel"
        Me.SecondLineLabel.Size = New System.Drawing.Size(41, 18)
        Me.SecondLineLabel.TabIndex = 37
        Me.SecondLineLabel.Text = "Email"
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleTextBox.Location = New System.Drawing.Point(86, 102)
        Me.TitleTextBox.MaxLength = 100
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.Size = New System.Drawing.Size(368, 23)
        Me.TitleTextBox.TabIndex = 4
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(14, 106)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(41, 18)
        Me.TitleLabel.TabIndex = 34
        Me.TitleLabel.Text = "Alamat"
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(86, 48)
        Me.DescriptionTextBox.MaxLength = 50
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(368, 23)
        Me.DescriptionTextBox.TabIndex = 2
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(14, 52)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(44, 18)
        Me.DescriptionLabel.TabIndex = 30
        Me.DescriptionLabel.Text = "Status"
        '
        'ItemCodeTextBox
        '
        Me.ItemCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ItemCodeTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCodeTextBox.Location = New System.Drawing.Point(86, 21)
        Me.ItemCodeTextBox.MaxLength = 10
        Me.ItemCodeTextBox.Name = "ItemCodeTextBox"
        Me.ItemCodeTextBox.Size = New System.Drawing.Size(140, 23)
        Me.ItemCodeTextBox.TabIndex = 0
        '
        'ItemCodeLabel
        '
        Me.ItemCodeLabel.AutoSize = True
        Me.ItemCodeLabel.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.ItemCodeLabel.Location = New System.Drawing.Point(14, 25)
        Me.ItemCodeLabel.Name = "ItemCodeLabel"
        Me.ItemCodeLabel.Size = New System.Drawing.Size(39, 18)
        Me.ItemCodeLabel.TabIndex = 28
        Me.ItemCodeLabel.Text = "Lead"
        '
        'ImportFileDialog
        '
        Me.ImportFileDialog.FileName = "PENDAFTARAN EV"
        '
        'DataGrid
        '
        Me.DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.Location = New System.Drawing.Point(6, 383)
        Me.DataGrid.LookAndFeel.SkinName = "Metropolis Dark"
        Me.DataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DataGrid.MainView = Me.DataGridView
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Size = New System.Drawing.Size(971, 141)
        Me.DataGrid.TabIndex = 8
        Me.DataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DataGridView})
        '
        'DataGridView
        '
        Me.DataGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.DataGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.DataGridView.Appearance.Row.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.DataGridView.Appearance.Row.Options.UseFont = True
        Me.DataGridView.GridControl = Me.DataGrid
        Me.DataGridView.GroupPanelText = "OVERVIEW DATA MITRA"
        Me.DataGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.OptionsBehavior.Editable = False
        Me.DataGridView.OptionsCustomization.AllowGroup = False
        Me.DataGridView.OptionsMenu.EnableFooterMenu = False
        Me.DataGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.DataGridView.OptionsView.ShowAutoFilterRow = True
        Me.DataGridView.OptionsView.ShowFooter = True
        Me.DataGridView.OptionsView.ShowGroupPanel = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Appearance.Options.UseFont = True
        Me.RefreshButton.ImageOptions.Image = CType(resources.GetObject("RefreshButton.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(898, 529)
        Me.RefreshButton.LookAndFeel.SkinName = "iMaginary"
        Me.RefreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.RefreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(79, 25)
        Me.RefreshButton.TabIndex = 7
        Me.RefreshButton.Text = "Exit"
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Appearance.Options.UseFont = True
        Me.ExitButton.ImageOptions.Image = CType(resources.GetObject("ExitButton.ImageOptions.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(364, 529)
        Me.ExitButton.LookAndFeel.SkinName = "Caramel"
        Me.ExitButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ExitButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(69, 25)
        Me.ExitButton.TabIndex = 6
        Me.ExitButton.Text = "Save"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Appearance.Options.UseFont = True
        Me.CancelButton.ImageOptions.Image = CType(resources.GetObject("CancelButton.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(283, 529)
        Me.CancelButton.LookAndFeel.SkinName = "iMaginary"
        Me.CancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(76, 25)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "Edit"
        '
        'ActivateButton
        '
        Me.ActivateButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActivateButton.Appearance.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivateButton.Appearance.Options.UseFont = True
        Me.ActivateButton.ImageOptions.Image = CType(resources.GetObject("ActivateButton.ImageOptions.Image"), System.Drawing.Image)
        Me.ActivateButton.Location = New System.Drawing.Point(202, 529)
        Me.ActivateButton.LookAndFeel.SkinName = "Caramel"
        Me.ActivateButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ActivateButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ActivateButton.Name = "ActivateButton"
        Me.ActivateButton.Size = New System.Drawing.Size(76, 25)
        Me.ActivateButton.TabIndex = 4
        Me.ActivateButton.Text = "Delete"
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Appearance.Options.UseFont = True
        Me.SaveButton.ImageOptions.Image = CType(resources.GetObject("SaveButton.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(135, 529)
        Me.SaveButton.LookAndFeel.SkinName = "Caramel"
        Me.SaveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SaveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(62, 25)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "Find"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("EditButton.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(71, 529)
        Me.EditButton.LookAndFeel.SkinName = "Caramel"
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(58, 25)
        Me.EditButton.TabIndex = 2
        Me.EditButton.Text = "Reset"
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Appearance.Options.UseFont = True
        Me.AddButton.ImageOptions.Image = CType(resources.GetObject("AddButton.ImageOptions.Image"), System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(6, 529)
        Me.AddButton.LookAndFeel.SkinName = "iMaginary"
        Me.AddButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.AddButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(60, 25)
        Me.AddButton.TabIndex = 0
        Me.AddButton.Text = "Batal"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.PrintMenuItem.Text = ""
        '
        'ItemMaintenanceForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 560)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ActivateButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me._hiddenIdLabel)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me._searchGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ItemMaintenanceForm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PENDAFTARAN EV"
        Me.GridContextMenu.ResumeLayout(False)
        Me._searchGroup.ResumeLayout(False)
        Me._searchGroup.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _hiddenIdLabel As System.Windows.Forms.Label
    Friend WithEvents _searchGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ReferenceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents KeywordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KeywordLabel As System.Windows.Forms.Label
    Friend WithEvents SecondNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondNameLabel As System.Windows.Forms.Label
    Friend WithEvents AliasTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AliasLabel As System.Windows.Forms.Label
    Friend WithEvents ComputedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ComputedLabel As System.Windows.Forms.Label
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLineTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondLineLabel As System.Windows.Forms.Label
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ItemCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ItemCodeLabel As System.Windows.Forms.Label
    Friend WithEvents ParentLabel As System.Windows.Forms.Label
    Friend WithEvents ParentComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PostalCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SectionLabel As System.Windows.Forms.Label
    Friend WithEvents IdHiddenLabel As System.Windows.Forms.Label
    Friend WithEvents EffectiveDateLabel As System.Windows.Forms.Label
    Friend WithEvents EffectiveDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ExpiryDateLabel As System.Windows.Forms.Label
    Friend WithEvents ExpiryDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents PostalCodeTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PostalCodeLabel As System.Windows.Forms.Label
    Friend WithEvents ExtraInfoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents ContactNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ContactNameLabel As System.Windows.Forms.Label
    Friend WithEvents PhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents MobileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MobileLabel As System.Windows.Forms.Label
    Friend WithEvents CountryLabel As System.Windows.Forms.Label
    Friend WithEvents RegionLabel As System.Windows.Forms.Label
    Friend WithEvents RegionCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RegionCodeLabel As System.Windows.Forms.Label
    Friend WithEvents FaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FaxLabel As System.Windows.Forms.Label
    Friend WithEvents TelephoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TelephoneLabel As System.Windows.Forms.Label
    Friend WithEvents RegionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents WebsiteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WebsiteLabel As System.Windows.Forms.Label
    Friend WithEvents KindLabel As System.Windows.Forms.Label
    Friend WithEvents KindComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents StatusComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LevelLabel As System.Windows.Forms.Label
    Friend WithEvents LevelComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ParentCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ParentCodeLabel As System.Windows.Forms.Label
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AmountLabel As System.Windows.Forms.Label
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents TypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents IsActiveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ModeLabel As System.Windows.Forms.Label
    Friend WithEvents ModeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents DataGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RefreshButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ExitButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ActivateButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AddButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

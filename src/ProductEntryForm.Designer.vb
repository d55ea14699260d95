<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductEntryForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductEntryForm))
        Me.GridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LayoutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.InputGroup = New System.Windows.Forms.GroupBox()
        Me.LevelTwoCombo = New System.Windows.Forms.ComboBox()
        Me.LevelOneCombo = New System.Windows.Forms.ComboBox()
        Me.GroupCombo = New System.Windows.Forms.ComboBox()
        Me.SurnameBox = New System.Windows.Forms.TextBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StatusCombo = New System.Windows.Forms.ComboBox()
        Me.FirstNameBox = New System.Windows.Forms.TextBox()
        Me.LevelTwoLabel = New System.Windows.Forms.Label()
        Me.NotesBox = New System.Windows.Forms.TextBox()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.RegistrationBox = New System.Windows.Forms.TextBox()
        Me.RegistrationLabel = New System.Windows.Forms.Label()
        Me.SurnameLabel = New System.Windows.Forms.Label()
        Me.ContactBox = New System.Windows.Forms.TextBox()
        Me.ContactLabel = New System.Windows.Forms.Label()
        Me.TaxIdBox = New System.Windows.Forms.TextBox()
        Me.TaxIdLabel = New System.Windows.Forms.Label()
        Me.SubcodeBox = New System.Windows.Forms.TextBox()
        Me.SubcodeLabel = New System.Windows.Forms.Label()
        Me.FirstNameLabel = New System.Windows.Forms.Label()
        Me.LevelOneLabel = New System.Windows.Forms.Label()
        Me.GroupLabel = New System.Windows.Forms.Label()
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.ImportDialog = New System.Windows.Forms.OpenFileDialog()
        Me.DataGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RefreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.NewButton = New DevExpress.XtraEditors.SimpleButton()
        Me.UpdateButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.AddButton = New DevExpress.XtraEditors.SimpleButton()
        Me.GridMenu.SuspendLayout()
        Me.InputGroup.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridMenu
        '
        Me.GridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem, Me.ImportMenuItem, Me.LayoutMenuItem})
        Me.GridMenu.Name = "GridMenu"
        Me.GridMenu.Size = New System.Drawing.Size(230, 70)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ExportMenuItem.Text = "Tambahkan Pelanggan Baru"
        Me.ExportMenuItem.Visible = False
        '
        'ImportMenuItem
        '
        Me.ImportMenuItem.Name = "ImportMenuItem"
        Me.ImportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ImportMenuItem.Text = "Ubah Data Pelanggan"
        Me.ImportMenuItem.Visible = False
        '
        'LayoutMenuItem
        '
        Me.LayoutMenuItem.Name = "LayoutMenuItem"
        Me.LayoutMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.LayoutMenuItem.Text = "Refresh Data"
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.CountLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.ForeColor = System.Drawing.Color.Black
        Me.CountLabel.Location = New System.Drawing.Point(402, 461)
        Me.CountLabel.Name = "CountLabel"
        Me.CountLabel.Size = New System.Drawing.Size(58, 13)
        Me.CountLabel.TabIndex = 73
        Me.CountLabel.Text = "Tgl Selesai"
        Me.CountLabel.Visible = False
        '
        'InputGroup
        '
        Me.InputGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputGroup.Controls.Add(Me.LevelTwoCombo)
        Me.InputGroup.Controls.Add(Me.LevelOneCombo)
        Me.InputGroup.Controls.Add(Me.GroupCombo)
        Me.InputGroup.Controls.Add(Me.SurnameBox)
        Me.InputGroup.Controls.Add(Me.StatusLabel)
        Me.InputGroup.Controls.Add(Me.StatusCombo)
        Me.InputGroup.Controls.Add(Me.FirstNameBox)
        Me.InputGroup.Controls.Add(Me.LevelTwoLabel)
        Me.InputGroup.Controls.Add(Me.NotesBox)
        Me.InputGroup.Controls.Add(Me.NotesLabel)
        Me.InputGroup.Controls.Add(Me.RegistrationBox)
        Me.InputGroup.Controls.Add(Me.RegistrationLabel)
        Me.InputGroup.Controls.Add(Me.SurnameLabel)
        Me.InputGroup.Controls.Add(Me.ContactBox)
        Me.InputGroup.Controls.Add(Me.ContactLabel)
        Me.InputGroup.Controls.Add(Me.TaxIdBox)
        Me.InputGroup.Controls.Add(Me.TaxIdLabel)
        Me.InputGroup.Controls.Add(Me.SubcodeBox)
        Me.InputGroup.Controls.Add(Me.SubcodeLabel)
        Me.InputGroup.Controls.Add(Me.FirstNameLabel)
        Me.InputGroup.Controls.Add(Me.LevelOneLabel)
        Me.InputGroup.Controls.Add(Me.GroupLabel)
        Me.InputGroup.Controls.Add(Me.DescriptionBox)
        Me.InputGroup.Controls.Add(Me.DescriptionLabel)
        Me.InputGroup.Controls.Add(Me.NameBox)
        Me.InputGroup.Controls.Add(Me.NameLabel)
        Me.InputGroup.Controls.Add(Me.CodeBox)
        Me.InputGroup.Controls.Add(Me.CodeLabel)
        Me.InputGroup.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputGroup.Location = New System.Drawing.Point(6, 1)
        Me.InputGroup.Name = "InputGroup"
        Me.InputGroup.Size = New System.Drawing.Size(971, 270)
        Me.InputGroup.TabIndex = 1
        Me.InputGroup.TabStop = False
        Me.InputGroup.Text = "Data Pelanggan"
        '
        'LevelTwoCombo
        '
        Me.LevelTwoCombo.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LevelTwoCombo.FormattingEnabled = True
        Me.LevelTwoCombo.Location = New System.Drawing.Point(314, 130)
        Me.LevelTwoCombo.Name = "LevelTwoCombo"
        Me.LevelTwoCombo.Size = New System.Drawing.Size(150, 23)
        Me.LevelTwoCombo.TabIndex = 6
        Me.LevelTwoCombo.Tag = "Jenis Jalan"
        '
        'LevelOneCombo
        '
        Me.LevelOneCombo.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LevelOneCombo.FormattingEnabled = True
        Me.LevelOneCombo.Location = New System.Drawing.Point(314, 103)
        Me.LevelOneCombo.Name = "LevelOneCombo"
        Me.LevelOneCombo.Size = New System.Drawing.Size(150, 23)
        Me.LevelOneCombo.TabIndex = 4
        Me.LevelOneCombo.Tag = "Kota"
        '
        'GroupCombo
        '
        Me.GroupCombo.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.GroupCombo.FormattingEnabled = True
        Me.GroupCombo.Location = New System.Drawing.Point(76, 103)
        Me.GroupCombo.Name = "GroupCombo"
        Me.GroupCombo.Size = New System.Drawing.Size(150, 23)
        Me.GroupCombo.TabIndex = 3
        Me.GroupCombo.Tag = "Provinsi"
        '
        'SurnameBox
        '
        Me.SurnameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SurnameBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SurnameBox.Location = New System.Drawing.Point(314, 157)
        Me.SurnameBox.MaxLength = 30
        Me.SurnameBox.Name = "SurnameBox"
        Me.SurnameBox.Size = New System.Drawing.Size(150, 23)
        Me.SurnameBox.TabIndex = 8
        Me.SurnameBox.Tag = "No Telp 2"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(249, 213)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(58, 18)
        Me.StatusLabel.TabIndex = 178
        Me.StatusLabel.Text = "Biaya Adm"
        '
        'StatusCombo
        '
        Me.StatusCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusCombo.FormattingEnabled = True
        Me.StatusCombo.Items.AddRange(New Object() {"Harap Dipilih", "1", "2"})
        Me.StatusCombo.Location = New System.Drawing.Point(314, 211)
        Me.StatusCombo.Name = "StatusCombo"
        Me.StatusCombo.Size = New System.Drawing.Size(150, 23)
        Me.StatusCombo.TabIndex = 12
        '
        'FirstNameBox
        '
        Me.FirstNameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FirstNameBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstNameBox.Location = New System.Drawing.Point(76, 157)
        Me.FirstNameBox.MaxLength = 30
        Me.FirstNameBox.Name = "FirstNameBox"
        Me.FirstNameBox.Size = New System.Drawing.Size(150, 23)
        Me.FirstNameBox.TabIndex = 7
        '
        'LevelTwoLabel
        '
        Me.LevelTwoLabel.AutoSize = True
        Me.LevelTwoLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelTwoLabel.ForeColor = System.Drawing.Color.Black
        Me.LevelTwoLabel.Location = New System.Drawing.Point(251, 132)
        Me.LevelTwoLabel.Name = "LevelTwoLabel"
        Me.LevelTwoLabel.Size = New System.Drawing.Size(57, 18)
        Me.LevelTwoLabel.TabIndex = 174
        Me.LevelTwoLabel.Text = "Jns Jalan"
        '
        'NotesBox
        '
        Me.NotesBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NotesBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.NotesLabel.Text = "Alamat"
        '
        'RegistrationBox
        '
        Me.RegistrationBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationBox.Location = New System.Drawing.Point(314, 184)
        Me.RegistrationBox.MaxLength = 10
        Me.RegistrationBox.Name = "RegistrationBox"
        Me.RegistrationBox.Size = New System.Drawing.Size(150, 23)
        Me.RegistrationBox.TabIndex = 10
        '
        'RegistrationLabel
        '
        Me.RegistrationLabel.AutoSize = True
        Me.RegistrationLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationLabel.ForeColor = System.Drawing.Color.Black
        Me.RegistrationLabel.Location = New System.Drawing.Point(246, 188)
        Me.RegistrationLabel.Name = "RegistrationLabel"
        Me.RegistrationLabel.Size = New System.Drawing.Size(61, 18)
        Me.RegistrationLabel.TabIndex = 147
        Me.RegistrationLabel.Text = "NPW P.16"
        '
        'SurnameLabel
        '
        Me.SurnameLabel.AutoSize = True
        Me.SurnameLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SurnameLabel.ForeColor = System.Drawing.Color.Black
        Me.SurnameLabel.Location = New System.Drawing.Point(274, 159)
        Me.SurnameLabel.Name = "SurnameLabel"
        Me.SurnameLabel.Size = New System.Drawing.Size(34, 18)
        Me.SurnameLabel.TabIndex = 53
        Me.SurnameLabel.Text = "No 2"
        '
        'ContactBox
        '
        Me.ContactBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactBox.Location = New System.Drawing.Point(76, 211)
        Me.ContactBox.MaxLength = 100
        Me.ContactBox.Name = "ContactBox"
        Me.ContactBox.Size = New System.Drawing.Size(150, 23)
        Me.ContactBox.TabIndex = 11
        '
        'ContactLabel
        '
        Me.ContactLabel.AutoSize = True
        Me.ContactLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactLabel.ForeColor = System.Drawing.Color.Black
        Me.ContactLabel.Location = New System.Drawing.Point(9, 213)
        Me.ContactLabel.Name = "ContactLabel"
        Me.ContactLabel.Size = New System.Drawing.Size(46, 18)
        Me.ContactLabel.TabIndex = 49
        Me.ContactLabel.Text = "No Telp"
        '
        'TaxIdBox
        '
        Me.TaxIdBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxIdBox.Location = New System.Drawing.Point(76, 184)
        Me.TaxIdBox.MaxLength = 10
        Me.TaxIdBox.Name = "TaxIdBox"
        Me.TaxIdBox.Size = New System.Drawing.Size(150, 23)
        Me.TaxIdBox.TabIndex = 9
        '
        'TaxIdLabel
        '
        Me.TaxIdLabel.AutoSize = True
        Me.TaxIdLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxIdLabel.ForeColor = System.Drawing.Color.Black
        Me.TaxIdLabel.Location = New System.Drawing.Point(9, 188)
        Me.TaxIdLabel.Name = "TaxIdLabel"
        Me.TaxIdLabel.Size = New System.Drawing.Size(61, 18)
        Me.TaxIdLabel.TabIndex = 48
        Me.TaxIdLabel.Text = "No Fax 1"
        '
        'SubcodeBox
        '
        Me.SubcodeBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubcodeBox.Location = New System.Drawing.Point(76, 130)
        Me.SubcodeBox.MaxLength = 30
        Me.SubcodeBox.Name = "SubcodeBox"
        Me.SubcodeBox.Size = New System.Drawing.Size(150, 23)
        Me.SubcodeBox.TabIndex = 5
        '
        'SubcodeLabel
        '
        Me.SubcodeLabel.AutoSize = True
        Me.SubcodeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubcodeLabel.ForeColor = System.Drawing.Color.Black
        Me.SubcodeLabel.Location = New System.Drawing.Point(9, 134)
        Me.SubcodeLabel.Name = "SubcodeLabel"
        Me.SubcodeLabel.Size = New System.Drawing.Size(56, 18)
        Me.SubcodeLabel.TabIndex = 46
        Me.SubcodeLabel.Text = "Email 1"
        '
        'FirstNameLabel
        '
        Me.FirstNameLabel.AutoSize = True
        Me.FirstNameLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstNameLabel.ForeColor = System.Drawing.Color.Black
        Me.FirstNameLabel.Location = New System.Drawing.Point(9, 159)
        Me.FirstNameLabel.Name = "FirstNameLabel"
        Me.FirstNameLabel.Size = New System.Drawing.Size(56, 18)
        Me.FirstNameLabel.TabIndex = 45
        Me.FirstNameLabel.Text = "No Fax2"
        '
        'LevelOneLabel
        '
        Me.LevelOneLabel.AutoSize = True
        Me.LevelOneLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelOneLabel.ForeColor = System.Drawing.Color.Black
        Me.LevelOneLabel.Location = New System.Drawing.Point(268, 105)
        Me.LevelOneLabel.Name = "LevelOneLabel"
        Me.LevelOneLabel.Size = New System.Drawing.Size(39, 18)
        Me.LevelOneLabel.TabIndex = 43
        Me.LevelOneLabel.Text = "Kota"
        '
        'GroupLabel
        '
        Me.GroupLabel.AutoSize = True
        Me.GroupLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupLabel.ForeColor = System.Drawing.Color.Black
        Me.GroupLabel.Location = New System.Drawing.Point(9, 107)
        Me.GroupLabel.Name = "GroupLabel"
        Me.GroupLabel.Size = New System.Drawing.Size(31, 18)
        Me.GroupLabel.TabIndex = 39
        Me.GroupLabel.Text = "Provinsi"
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionBox.Location = New System.Drawing.Point(76, 76)
        Me.DescriptionBox.MaxLength = 100
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.Size = New System.Drawing.Size(388, 23)
        Me.DescriptionBox.TabIndex = 2
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(9, 80)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(41, 18)
        Me.DescriptionLabel.TabIndex = 37
        Me.DescriptionLabel.Text = "Telepon"
        '
        'NameBox
        '
        Me.NameBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameBox.Location = New System.Drawing.Point(76, 49)
        Me.NameBox.MaxLength = 100
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(388, 23)
        Me.NameBox.TabIndex = 1
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Black
        Me.NameLabel.Location = New System.Drawing.Point(9, 53)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(41, 18)
        Me.NameLabel.TabIndex = 34
        Me.NameLabel.Text = "Model"
        '
        'CodeBox
        '
        Me.CodeBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(76, 22)
        Me.CodeBox.MaxLength = 50
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.Size = New System.Drawing.Size(388, 23)
        Me.CodeBox.TabIndex = 0
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(9, 26)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(44, 18)
        Me.CodeLabel.TabIndex = 30
        Me.CodeLabel.Text = "Nama"
        '
        'ImportDialog
        '
        Me.ImportDialog.FileName = "OpenFileDialog1"
        '
        'DataGrid
        '
        Me.DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid.ContextMenuStrip = Me.GridMenu
        Me.DataGrid.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.Location = New System.Drawing.Point(6, 277)
        Me.DataGrid.LookAndFeel.SkinName = "Whiteprint"
        Me.DataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DataGrid.MainView = Me.GridView1
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Size = New System.Drawing.Size(971, 246)
        Me.DataGrid.TabIndex = 8
        Me.DataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.GridControl = Me.DataGrid
        Me.GridView1.GroupPanelText = "Drag a column header here to group by that column"
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Appearance.Options.UseFont = True
        Me.RefreshButton.ImageOptions.Image = CType(resources.GetObject("EdtBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshButton.Location = New System.Drawing.Point(898, 529)
        Me.RefreshButton.LookAndFeel.SkinName = "Sharp Plus"
        Me.RefreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.RefreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(79, 25)
        Me.RefreshButton.TabIndex = 7
        Me.RefreshButton.Text = "Edit"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Appearance.Options.UseFont = True
        Me.CloseButton.ImageOptions.Image = CType(resources.GetObject("KaryawanBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(364, 529)
        Me.CloseButton.LookAndFeel.SkinName = "Blue"
        Me.CloseButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CloseButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(69, 25)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Text = "Profile"
        '
        'NewButton
        '
        Me.NewButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NewButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewButton.Appearance.Options.UseFont = True
        Me.NewButton.ImageOptions.Image = CType(resources.GetObject("SaveBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.NewButton.Location = New System.Drawing.Point(283, 529)
        Me.NewButton.LookAndFeel.SkinName = "Lilian"
        Me.NewButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.NewButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(76, 25)
        Me.NewButton.TabIndex = 5
        Me.NewButton.Text = "Simpan"
        '
        'UpdateButton
        '
        Me.UpdateButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UpdateButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateButton.Appearance.Options.UseFont = True
        Me.UpdateButton.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.UpdateButton.Location = New System.Drawing.Point(202, 529)
        Me.UpdateButton.LookAndFeel.SkinName = "Lilian Light"
        Me.UpdateButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.UpdateButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.UpdateButton.Name = "UpdateButton"
        Me.UpdateButton.Size = New System.Drawing.Size(76, 25)
        Me.UpdateButton.TabIndex = 4
        Me.UpdateButton.Text = "Batal"
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Appearance.Options.UseFont = True
        Me.SaveButton.ImageOptions.Image = CType(resources.GetObject("RefreshBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(135, 529)
        Me.SaveButton.LookAndFeel.SkinName = "Lilian Light"
        Me.SaveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SaveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(62, 25)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "Refresh"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("CloseBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(71, 529)
        Me.EditButton.LookAndFeel.SkinName = "Lilian Light"
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(58, 25)
        Me.EditButton.TabIndex = 2
        Me.EditButton.Text = "Close"
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Appearance.Options.UseFont = True
        Me.AddButton.ImageOptions.Image = CType(resources.GetObject("AddBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(6, 529)
        Me.AddButton.LookAndFeel.SkinName = "Lilian"
        Me.AddButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.AddButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(60, 25)
        Me.AddButton.TabIndex = 0
        Me.AddButton.Text = "Add"
        '
        'ProductEntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 560)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.NewButton)
        Me.Controls.Add(Me.UpdateButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.CountLabel)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.InputGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProductEntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Pelanggan"
        Me.GridMenu.ResumeLayout(False)
        Me.InputGroup.ResumeLayout(False)
        Me.InputGroup.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.ContactBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.ContactBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.ContactBox.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.TaxIdBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.TaxIdBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.TaxIdBox.KeyPress, AddressOf Me.Numeric_KeyPress
        AddHandler Me.SubcodeBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.SubcodeBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.SubcodeBox.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.DescriptionBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.DescriptionBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.DescriptionBox.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.NameBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.NameBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.NameBox.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.CodeBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.CodeBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.CodeBox.KeyPress, AddressOf Me.CodeBox_KeyPress
        AddHandler Me.RegistrationBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.RegistrationBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.RegistrationBox.KeyPress, AddressOf Me.Numeric_KeyPress
        AddHandler Me.NotesBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.NotesBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.NotesBox.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.FirstNameBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.FirstNameBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.FirstNameBox.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.StatusCombo.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.StatusCombo.Enter, AddressOf Me.StatusCombo_Enter
        AddHandler Me.SurnameBox.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me.SurnameBox.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me.SurnameBox.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.ExportMenuItem.Click, AddressOf Me.ExportMenuItem_Click
        AddHandler Me.ImportMenuItem.Click, AddressOf Me.ImportMenuItem_Click
        AddHandler Me.ImportDialog.FileOk, AddressOf Me.ImportDialog_FileOk
        AddHandler Me.GridView1.Click, AddressOf Me.GridView1_Click
        AddHandler Me.GridView1.DoubleClick, AddressOf Me.GridView1_DoubleClick
        AddHandler Me.GridView1.KeyUp, AddressOf Me.GridView1_KeyUp
        AddHandler Me.GridView1.KeyDown, AddressOf Me.GridView1_KeyDown
        AddHandler Me.RefreshButton.Click, AddressOf Me.RefreshButton_Click
        AddHandler Me.CloseButton.Click, AddressOf Me.CloseButton_Click
        AddHandler Me.NewButton.Click, AddressOf Me.NewButton_Click
        AddHandler Me.UpdateButton.Click, AddressOf Me.UpdateButton_Click
        AddHandler Me.SaveButton.Click, AddressOf Me.SaveButton_Click
        AddHandler Me.EditButton.Click, AddressOf Me.EditButton_Click
        AddHandler Me.AddButton.Click, AddressOf Me.AddButton_Click
        AddHandler Me.LayoutMenuItem.Click, AddressOf Me.LayoutMenuItem_Click
        AddHandler Me.GroupCombo.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.GroupCombo.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.GroupCombo.KeyDown, AddressOf Me.Combo_KeyDown
        AddHandler Me.GroupCombo.SelectedIndexChanged, AddressOf Me.GroupCombo_SelectedIndexChanged
        AddHandler Me.LevelTwoCombo.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.LevelTwoCombo.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.LevelTwoCombo.KeyDown, AddressOf Me.Combo_KeyDown
        AddHandler Me.LevelOneCombo.KeyPress, AddressOf Me.Field_KeyPress
        AddHandler Me.LevelOneCombo.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.LevelOneCombo.KeyDown, AddressOf Me.Combo_KeyDown
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend CountLabel As System.Windows.Forms.Label
    Friend InputGroup As System.Windows.Forms.GroupBox
    Friend ContactBox As System.Windows.Forms.TextBox
    Friend ContactLabel As System.Windows.Forms.Label
    Friend TaxIdBox As System.Windows.Forms.TextBox
    Friend TaxIdLabel As System.Windows.Forms.Label
    Friend SubcodeBox As System.Windows.Forms.TextBox
    Friend SubcodeLabel As System.Windows.Forms.Label
    Friend FirstNameLabel As System.Windows.Forms.Label
    Friend LevelOneLabel As System.Windows.Forms.Label
    Friend GroupLabel As System.Windows.Forms.Label
    Friend DescriptionBox As System.Windows.Forms.TextBox
    Friend DescriptionLabel As System.Windows.Forms.Label
    Friend NameBox As System.Windows.Forms.TextBox
    Friend NameLabel As System.Windows.Forms.Label
    Friend CodeBox As System.Windows.Forms.TextBox
    Friend CodeLabel As System.Windows.Forms.Label
    Friend SurnameLabel As System.Windows.Forms.Label
    Friend RegistrationBox As System.Windows.Forms.TextBox
    Friend RegistrationLabel As System.Windows.Forms.Label
    Friend NotesBox As System.Windows.Forms.TextBox
    Friend NotesLabel As System.Windows.Forms.Label
    Friend FirstNameBox As System.Windows.Forms.TextBox
    Friend LevelTwoLabel As System.Windows.Forms.Label
    Friend StatusLabel As System.Windows.Forms.Label
    Friend StatusCombo As System.Windows.Forms.ComboBox
    Friend SurnameBox As System.Windows.Forms.TextBox
    Friend GridMenu As System.Windows.Forms.ContextMenuStrip
    Friend ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ImportDialog As System.Windows.Forms.OpenFileDialog
    Friend DataGrid As DevExpress.XtraGrid.GridControl
    Friend GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend RefreshButton As DevExpress.XtraEditors.SimpleButton
    Friend CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend NewButton As DevExpress.XtraEditors.SimpleButton
    Friend UpdateButton As DevExpress.XtraEditors.SimpleButton
    Friend SaveButton As DevExpress.XtraEditors.SimpleButton
    Friend EditButton As DevExpress.XtraEditors.SimpleButton
    Friend AddButton As DevExpress.XtraEditors.SimpleButton
    Friend LayoutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend GroupCombo As System.Windows.Forms.ComboBox
    Friend LevelTwoCombo As System.Windows.Forms.ComboBox
    Friend LevelOneCombo As System.Windows.Forms.ComboBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordForm3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordForm3))
        Me.RowMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdLabel = New System.Windows.Forms.Label()
        Me.InputGroup = New System.Windows.Forms.GroupBox()
        Me.TaxLabel = New System.Windows.Forms.Label()
        Me.TaxCombo = New System.Windows.Forms.ComboBox()
        Me.ActiveCheck = New System.Windows.Forms.CheckBox()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.InfoBox = New System.Windows.Forms.TextBox()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.CityCombo = New System.Windows.Forms.ComboBox()
        Me.AmountBox = New System.Windows.Forms.TextBox()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.AreaBox = New System.Windows.Forms.TextBox()
        Me.AreaLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StatusCombo = New System.Windows.Forms.ComboBox()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.CategoryCombo = New System.Windows.Forms.ComboBox()
        Me.GroupLabel = New System.Windows.Forms.Label()
        Me.GroupCombo = New System.Windows.Forms.ComboBox()
        Me.NoteBox = New System.Windows.Forms.TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.OwnerBox = New System.Windows.Forms.TextBox()
        Me.OwnerLabel = New System.Windows.Forms.Label()
        Me.ContactBox = New System.Windows.Forms.TextBox()
        Me.MemoBox = New System.Windows.Forms.TextBox()
        Me.MemoLabel = New System.Windows.Forms.Label()
        Me.ReferenceBox = New System.Windows.Forms.TextBox()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.ContactLabel = New System.Windows.Forms.Label()
        Me.SecondNumberLabel = New System.Windows.Forms.Label()
        Me.SecondNumberBox = New System.Windows.Forms.TextBox()
        Me.ExpiryLabel = New System.Windows.Forms.Label()
        Me.ExpiryBox = New System.Windows.Forms.TextBox()
        Me.AccountLabel = New System.Windows.Forms.Label()
        Me.AccountBox = New System.Windows.Forms.TextBox()
        Me.KindLabel = New System.Windows.Forms.Label()
        Me.KindCombo = New System.Windows.Forms.ComboBox()
        Me.RegistrationBox = New System.Windows.Forms.TextBox()
        Me.RegistrationLabel = New System.Windows.Forms.Label()
        Me.ExtraCodeBox = New System.Windows.Forms.TextBox()
        Me.ExtraCodeLabel = New System.Windows.Forms.Label()
        Me.StartDateLabel = New System.Windows.Forms.Label()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.EndDateLabel = New System.Windows.Forms.Label()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.CounterLabel = New System.Windows.Forms.Label()
        Me.RemarksBox = New System.Windows.Forms.TextBox()
        Me.RemarksLabel = New System.Windows.Forms.Label()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.TypeCombo = New System.Windows.Forms.ComboBox()
        Me.FirstNameBox = New System.Windows.Forms.TextBox()
        Me.FirstNameLabel = New System.Windows.Forms.Label()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.ShortCodeBox = New System.Windows.Forms.TextBox()
        Me.ShortCodeLabel = New System.Windows.Forms.Label()
        Me.TitleBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.LookupBox = New System.Windows.Forms.TextBox()
        Me.KeyLabel = New System.Windows.Forms.Label()
        Me.ReadonlyBox = New System.Windows.Forms.TextBox()
        Me.ReadonlyLabel = New System.Windows.Forms.Label()
        Me.SecondLookupBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel = New System.Windows.Forms.Label()
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.NumberBox = New System.Windows.Forms.TextBox()
        Me.NumberLabel = New System.Windows.Forms.Label()
        Me.ImportFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.RecordGrid = New DevExpress.XtraGrid.GridControl()
        Me.RecordView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ReloadButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.UndoButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DeleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.NewButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DetailButton = New DevExpress.XtraEditors.SimpleButton()
        Me.GridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RowMenu.SuspendLayout()
        Me.InputGroup.SuspendLayout()
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecordView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RowMenu
        '
        Me.RowMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem, Me.ImportMenuItem, Me.GridMenuItem})
        Me.RowMenu.Name = "RowMenu"
        Me.RowMenu.Size = New System.Drawing.Size(230, 92)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ExportMenuItem.Text = "Export To Excel"
        '
        'ImportMenuItem
        '
        Me.ImportMenuItem.Name = "ImportMenuItem"
        Me.ImportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ImportMenuItem.Text = ""
        '
        'IdLabel
        '
        Me.IdLabel.AutoSize = True
        Me.IdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdLabel.ForeColor = System.Drawing.Color.Black
        Me.IdLabel.Location = New System.Drawing.Point(437, 438)
        Me.IdLabel.Name = "IdLabel"
        Me.IdLabel.Size = New System.Drawing.Size(58, 13)
        Me.IdLabel.TabIndex = 73
        Me.IdLabel.Text = "Label23.11"
        Me.IdLabel.Visible = False
        '
        'InputGroup
        '
        Me.InputGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputGroup.Controls.Add(Me.TaxLabel)
        Me.InputGroup.Controls.Add(Me.TaxCombo)
        Me.InputGroup.Controls.Add(Me.ActiveCheck)
        Me.InputGroup.Controls.Add(Me.InfoLabel)
        Me.InputGroup.Controls.Add(Me.InfoBox)
        Me.InputGroup.Controls.Add(Me.CityLabel)
        Me.InputGroup.Controls.Add(Me.CityCombo)
        Me.InputGroup.Controls.Add(Me.AmountBox)
        Me.InputGroup.Controls.Add(Me.AmountLabel)
        Me.InputGroup.Controls.Add(Me.AreaBox)
        Me.InputGroup.Controls.Add(Me.AreaLabel)
        Me.InputGroup.Controls.Add(Me.StatusLabel)
        Me.InputGroup.Controls.Add(Me.StatusCombo)
        Me.InputGroup.Controls.Add(Me.CategoryLabel)
        Me.InputGroup.Controls.Add(Me.CategoryCombo)
        Me.InputGroup.Controls.Add(Me.GroupLabel)
        Me.InputGroup.Controls.Add(Me.GroupCombo)
        Me.InputGroup.Controls.Add(Me.NoteBox)
        Me.InputGroup.Controls.Add(Me.NoteLabel)
        Me.InputGroup.Controls.Add(Me.OwnerBox)
        Me.InputGroup.Controls.Add(Me.OwnerLabel)
        Me.InputGroup.Controls.Add(Me.ContactBox)
        Me.InputGroup.Controls.Add(Me.MemoBox)
        Me.InputGroup.Controls.Add(Me.MemoLabel)
        Me.InputGroup.Controls.Add(Me.ReferenceBox)
        Me.InputGroup.Controls.Add(Me.ReferenceLabel)
        Me.InputGroup.Controls.Add(Me.ContactLabel)
        Me.InputGroup.Controls.Add(Me.SecondNumberLabel)
        Me.InputGroup.Controls.Add(Me.SecondNumberBox)
        Me.InputGroup.Controls.Add(Me.ExpiryLabel)
        Me.InputGroup.Controls.Add(Me.ExpiryBox)
        Me.InputGroup.Controls.Add(Me.AccountLabel)
        Me.InputGroup.Controls.Add(Me.AccountBox)
        Me.InputGroup.Controls.Add(Me.KindLabel)
        Me.InputGroup.Controls.Add(Me.KindCombo)
        Me.InputGroup.Controls.Add(Me.RegistrationBox)
        Me.InputGroup.Controls.Add(Me.RegistrationLabel)
        Me.InputGroup.Controls.Add(Me.ExtraCodeBox)
        Me.InputGroup.Controls.Add(Me.ExtraCodeLabel)
        Me.InputGroup.Controls.Add(Me.StartDateLabel)
        Me.InputGroup.Controls.Add(Me.StartDatePicker)
        Me.InputGroup.Controls.Add(Me.EndDateLabel)
        Me.InputGroup.Controls.Add(Me.EndDatePicker)
        Me.InputGroup.Controls.Add(Me.CounterLabel)
        Me.InputGroup.Controls.Add(Me.RemarksBox)
        Me.InputGroup.Controls.Add(Me.RemarksLabel)
        Me.InputGroup.Controls.Add(Me.TypeLabel)
        Me.InputGroup.Controls.Add(Me.TypeCombo)
        Me.InputGroup.Controls.Add(Me.FirstNameBox)
        Me.InputGroup.Controls.Add(Me.FirstNameLabel)
        Me.InputGroup.Controls.Add(Me.CodeBox)
        Me.InputGroup.Controls.Add(Me.CodeLabel)
        Me.InputGroup.Controls.Add(Me.ShortCodeBox)
        Me.InputGroup.Controls.Add(Me.ShortCodeLabel)
        Me.InputGroup.Controls.Add(Me.TitleBox)
        Me.InputGroup.Controls.Add(Me.TitleLabel)
        Me.InputGroup.Controls.Add(Me.LookupBox)
        Me.InputGroup.Controls.Add(Me.KeyLabel)
        Me.InputGroup.Controls.Add(Me.ReadonlyBox)
        Me.InputGroup.Controls.Add(Me.ReadonlyLabel)
        Me.InputGroup.Controls.Add(Me.SecondLookupBox)
        Me.InputGroup.Controls.Add(Me.SearchLabel)
        Me.InputGroup.Controls.Add(Me.DescriptionBox)
        Me.InputGroup.Controls.Add(Me.DescriptionLabel)
        Me.InputGroup.Controls.Add(Me.AddressBox)
        Me.InputGroup.Controls.Add(Me.AddressLabel)
        Me.InputGroup.Controls.Add(Me.NameBox)
        Me.InputGroup.Controls.Add(Me.NameLabel)
        Me.InputGroup.Controls.Add(Me.NumberBox)
        Me.InputGroup.Controls.Add(Me.NumberLabel)
        Me.InputGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputGroup.Location = New System.Drawing.Point(6, 2)
        Me.InputGroup.Name = "InputGroup"
        Me.InputGroup.Size = New System.Drawing.Size(971, 376)
        Me.InputGroup.TabIndex = 1
        Me.InputGroup.TabStop = False
        Me.InputGroup.Text = "Card Master"
        '
        'TaxLabel
        '
        Me.TaxLabel.AutoSize = True
        Me.TaxLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxLabel.Location = New System.Drawing.Point(540, 27)
        Me.TaxLabel.Name = "TaxLabel"
        Me.TaxLabel.Size = New System.Drawing.Size(35, 18)
        Me.TaxLabel.TabIndex = 186
        Me.TaxLabel.Text = "PPN"
        '
        'TaxCombo
        '
        Me.TaxCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxCombo.FormattingEnabled = True
        Me.TaxCombo.Items.AddRange(New Object() {"", "PPN"})
        Me.TaxCombo.Location = New System.Drawing.Point(580, 23)
        Me.TaxCombo.Name = "TaxCombo"
        Me.TaxCombo.Size = New System.Drawing.Size(59, 23)
        Me.TaxCombo.TabIndex = 21
        '
        'ActiveCheck
        '
        Me.ActiveCheck.AutoSize = True
        Me.ActiveCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveCheck.Location = New System.Drawing.Point(774, 25)
        Me.ActiveCheck.Name = "ActiveCheck"
        Me.ActiveCheck.Size = New System.Drawing.Size(133, 22)
        Me.ActiveCheck.TabIndex = 34
        Me.ActiveCheck.Text = "Tax DN Inclusive"
        Me.ActiveCheck.UseVisualStyleBackColor = True
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.Black
        Me.InfoLabel.Location = New System.Drawing.Point(13, 297)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(53, 18)
        Me.InfoLabel.TabIndex = 180
        Me.InfoLabel.Text = "Vol (m3)"
        '
        'InfoBox
        '
        Me.InfoBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.InfoBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoBox.Location = New System.Drawing.Point(314, 293)
        Me.InfoBox.MaxLength = 30
        Me.InfoBox.Name = "InfoBox"
        Me.InfoBox.Size = New System.Drawing.Size(140, 23)
        Me.InfoBox.TabIndex = 17
        Me.InfoBox.Tag = "-"
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityLabel.Location = New System.Drawing.Point(251, 270)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(58, 18)
        Me.CityLabel.TabIndex = 178
        Me.CityLabel.Text = "Currency"
        '
        'CityCombo
        '
        Me.CityCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityCombo.FormattingEnabled = True
        Me.CityCombo.Items.AddRange(New Object() {"INCLUDED", "EXCLUDED", "N/A"})
        Me.CityCombo.Location = New System.Drawing.Point(314, 266)
        Me.CityCombo.Name = "CityCombo"
        Me.CityCombo.Size = New System.Drawing.Size(140, 23)
        Me.CityCombo.TabIndex = 15
        '
        'AmountBox
        '
        Me.AmountBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountBox.Location = New System.Drawing.Point(580, 50)
        Me.AmountBox.MaxLength = 15
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Size = New System.Drawing.Size(162, 23)
        Me.AmountBox.TabIndex = 22
        Me.AmountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(496, 54)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(79, 18)
        Me.AmountLabel.TabIndex = 176
        Me.AmountLabel.Text = "Harga kontrak"
        '
        'AreaBox
        '
        Me.AreaBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AreaBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaBox.Location = New System.Drawing.Point(314, 239)
        Me.AreaBox.MaxLength = 30
        Me.AreaBox.Name = "AreaBox"
        Me.AreaBox.Size = New System.Drawing.Size(140, 23)
        Me.AreaBox.TabIndex = 13
        '
        'AreaLabel
        '
        Me.AreaLabel.AutoSize = True
        Me.AreaLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaLabel.ForeColor = System.Drawing.Color.Black
        Me.AreaLabel.Location = New System.Drawing.Point(13, 270)
        Me.AreaLabel.Name = "AreaLabel"
        Me.AreaLabel.Size = New System.Drawing.Size(57, 18)
        Me.AreaLabel.TabIndex = 174
        Me.AreaLabel.Text = "Volume"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(269, 27)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(36, 18)
        Me.StatusLabel.TabIndex = 173
        Me.StatusLabel.Text = "Cargo"
        Me.StatusLabel.Visible = False
        '
        'StatusCombo
        '
        Me.StatusCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusCombo.FormattingEnabled = True
        Me.StatusCombo.Items.AddRange(New Object() {"-", "", "", "", ""})
        Me.StatusCombo.Location = New System.Drawing.Point(314, 23)
        Me.StatusCombo.Name = "StatusCombo"
        Me.StatusCombo.Size = New System.Drawing.Size(140, 23)
        Me.StatusCombo.TabIndex = 1
        Me.StatusCombo.Visible = False
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.Location = New System.Drawing.Point(230, 351)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(79, 18)
        Me.CategoryLabel.TabIndex = 171
        Me.CategoryLabel.Text = "Qty - Vol NW"
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.FormattingEnabled = True
        Me.CategoryCombo.Items.AddRange(New Object() {"-", "SO.Alpha", "SO.Beta"})
        Me.CategoryCombo.Location = New System.Drawing.Point(314, 347)
        Me.CategoryCombo.Name = "CategoryCombo"
        Me.CategoryCombo.Size = New System.Drawing.Size(140, 23)
        Me.CategoryCombo.TabIndex = 20
        '
        'GroupLabel
        '
        Me.GroupLabel.AutoSize = True
        Me.GroupLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupLabel.Location = New System.Drawing.Point(13, 351)
        Me.GroupLabel.Name = "GroupLabel"
        Me.GroupLabel.Size = New System.Drawing.Size(68, 18)
        Me.GroupLabel.TabIndex = 169
        Me.GroupLabel.Text = "Pickup Req"
        '
        'GroupCombo
        '
        Me.GroupCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupCombo.FormattingEnabled = True
        Me.GroupCombo.Items.AddRange(New Object() {"", "", ""})
        Me.GroupCombo.Location = New System.Drawing.Point(86, 347)
        Me.GroupCombo.Name = "GroupCombo"
        Me.GroupCombo.Size = New System.Drawing.Size(140, 23)
        Me.GroupCombo.TabIndex = 19
        '
        'NoteBox
        '
        Me.NoteBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox.Location = New System.Drawing.Point(580, 343)
        Me.NoteBox.MaxLength = 50
        Me.NoteBox.Name = "NoteBox"
        Me.NoteBox.Size = New System.Drawing.Size(328, 23)
        Me.NoteBox.TabIndex = 33
        Me.NoteBox.Tag = ""
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(511, 347)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(64, 18)
        Me.NoteLabel.TabIndex = 167
        Me.NoteLabel.Text = "Jenis Truk"
        '
        'OwnerBox
        '
        Me.OwnerBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.OwnerBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerBox.Location = New System.Drawing.Point(580, 131)
        Me.OwnerBox.MaxLength = 50
        Me.OwnerBox.Name = "OwnerBox"
        Me.OwnerBox.Size = New System.Drawing.Size(328, 23)
        Me.OwnerBox.TabIndex = 25
        Me.OwnerBox.Tag = ""
        '
        'OwnerLabel
        '
        Me.OwnerLabel.AutoSize = True
        Me.OwnerLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerLabel.Location = New System.Drawing.Point(510, 135)
        Me.OwnerLabel.Name = "OwnerLabel"
        Me.OwnerLabel.Size = New System.Drawing.Size(65, 18)
        Me.OwnerLabel.TabIndex = 166
        Me.OwnerLabel.Text = "Itemname"
        '
        'ContactBox
        '
        Me.ContactBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ContactBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactBox.Location = New System.Drawing.Point(580, 104)
        Me.ContactBox.MaxLength = 50
        Me.ContactBox.Name = "ContactBox"
        Me.ContactBox.Size = New System.Drawing.Size(328, 23)
        Me.ContactBox.TabIndex = 24
        Me.ContactBox.Tag = ""
        '
        'MemoBox
        '
        Me.MemoBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.MemoBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoBox.Location = New System.Drawing.Point(580, 284)
        Me.MemoBox.MaxLength = 250
        Me.MemoBox.Multiline = True
        Me.MemoBox.Name = "MemoBox"
        Me.MemoBox.Size = New System.Drawing.Size(328, 55)
        Me.MemoBox.TabIndex = 32
        Me.MemoBox.Tag = ""
        '
        'MemoLabel
        '
        Me.MemoLabel.AutoSize = True
        Me.MemoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoLabel.Location = New System.Drawing.Point(505, 288)
        Me.MemoLabel.Name = "MemoLabel"
        Me.MemoLabel.Size = New System.Drawing.Size(70, 18)
        Me.MemoLabel.TabIndex = 162
        Me.MemoLabel.Text = "Location "
        '
        'ReferenceBox
        '
        Me.ReferenceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ReferenceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceBox.Location = New System.Drawing.Point(580, 257)
        Me.ReferenceBox.MaxLength = 50
        Me.ReferenceBox.Name = "ReferenceBox"
        Me.ReferenceBox.Size = New System.Drawing.Size(328, 23)
        Me.ReferenceBox.TabIndex = 31
        Me.ReferenceBox.Tag = ""
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.Location = New System.Drawing.Point(498, 261)
        Me.ReferenceLabel.Name = "ReferenceLabel"
        Me.ReferenceLabel.Size = New System.Drawing.Size(77, 18)
        Me.ReferenceLabel.TabIndex = 161
        Me.ReferenceLabel.Text = "Commodity"
        '
        'ContactLabel
        '
        Me.ContactLabel.AutoSize = True
        Me.ContactLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactLabel.Location = New System.Drawing.Point(543, 108)
        Me.ContactLabel.Name = "ContactLabel"
        Me.ContactLabel.Size = New System.Drawing.Size(32, 18)
        Me.ContactLabel.TabIndex = 158
        Me.ContactLabel.Text = "Dest"
        '
        'SecondNumberLabel
        '
        Me.SecondNumberLabel.AutoSize = True
        Me.SecondNumberLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondNumberLabel.Location = New System.Drawing.Point(720, 205)
        Me.SecondNumberLabel.Name = "SecondNumberLabel"
        Me.SecondNumberLabel.Size = New System.Drawing.Size(54, 18)
        Me.SecondNumberLabel.TabIndex = 157
        Me.SecondNumberLabel.Text = ""
        '
        'SecondNumberBox
        '
        Me.SecondNumberBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SecondNumberBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondNumberBox.Location = New System.Drawing.Point(778, 203)
        Me.SecondNumberBox.MaxLength = 30
        Me.SecondNumberBox.Name = "SecondNumberBox"
        Me.SecondNumberBox.Size = New System.Drawing.Size(130, 23)
        Me.SecondNumberBox.TabIndex = 28
        Me.SecondNumberBox.Tag = ""
        '
        'ExpiryLabel
        '
        Me.ExpiryLabel.AutoSize = True
        Me.ExpiryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryLabel.Location = New System.Drawing.Point(733, 232)
        Me.ExpiryLabel.Name = "ExpiryLabel"
        Me.ExpiryLabel.Size = New System.Drawing.Size(41, 18)
        Me.ExpiryLabel.TabIndex = 156
        Me.ExpiryLabel.Text = "No PO"
        '
        'ExpiryBox
        '
        Me.ExpiryBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpiryBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryBox.Location = New System.Drawing.Point(778, 230)
        Me.ExpiryBox.MaxLength = 30
        Me.ExpiryBox.Name = "ExpiryBox"
        Me.ExpiryBox.Size = New System.Drawing.Size(130, 23)
        Me.ExpiryBox.TabIndex = 30
        Me.ExpiryBox.Tag = ""
        '
        'AccountLabel
        '
        Me.AccountLabel.AutoSize = True
        Me.AccountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountLabel.Location = New System.Drawing.Point(541, 232)
        Me.AccountLabel.Name = "AccountLabel"
        Me.AccountLabel.Size = New System.Drawing.Size(34, 18)
        Me.AccountLabel.TabIndex = 155
        Me.AccountLabel.Text = ""
        '
        'AccountBox
        '
        Me.AccountBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AccountBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountBox.Location = New System.Drawing.Point(580, 230)
        Me.AccountBox.MaxLength = 30
        Me.AccountBox.Name = "AccountBox"
        Me.AccountBox.Size = New System.Drawing.Size(130, 23)
        Me.AccountBox.TabIndex = 29
        Me.AccountBox.Tag = ""
        '
        'KindLabel
        '
        Me.KindLabel.AutoSize = True
        Me.KindLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindLabel.Location = New System.Drawing.Point(515, 205)
        Me.KindLabel.Name = "KindLabel"
        Me.KindLabel.Size = New System.Drawing.Size(60, 18)
        Me.KindLabel.TabIndex = 154
        Me.KindLabel.Text = "Customer"
        '
        'KindCombo
        '
        Me.KindCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindCombo.FormattingEnabled = True
        Me.KindCombo.Items.AddRange(New Object() {"Jakarta", "InterCity", "InterIsland", ""})
        Me.KindCombo.Location = New System.Drawing.Point(580, 203)
        Me.KindCombo.Name = "KindCombo"
        Me.KindCombo.Size = New System.Drawing.Size(130, 23)
        Me.KindCombo.TabIndex = 27
        '
        'RegistrationBox
        '
        Me.RegistrationBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegistrationBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationBox.Location = New System.Drawing.Point(580, 158)
        Me.RegistrationBox.MaxLength = 50
        Me.RegistrationBox.Name = "RegistrationBox"
        Me.RegistrationBox.Size = New System.Drawing.Size(328, 23)
        Me.RegistrationBox.TabIndex = 26
        Me.RegistrationBox.Tag = ""
        '
        'RegistrationLabel
        '
        Me.RegistrationLabel.AutoSize = True
        Me.RegistrationLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationLabel.Location = New System.Drawing.Point(503, 162)
        Me.RegistrationLabel.Name = "RegistrationLabel"
        Me.RegistrationLabel.Size = New System.Drawing.Size(72, 18)
        Me.RegistrationLabel.TabIndex = 153
        Me.RegistrationLabel.Text = "Origin GC"
        '
        'ExtraCodeBox
        '
        Me.ExtraCodeBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraCodeBox.Location = New System.Drawing.Point(314, 158)
        Me.ExtraCodeBox.MaxLength = 10
        Me.ExtraCodeBox.Name = "ExtraCodeBox"
        Me.ExtraCodeBox.Size = New System.Drawing.Size(140, 23)
        Me.ExtraCodeBox.TabIndex = 7
        '
        'ExtraCodeLabel
        '
        Me.ExtraCodeLabel.AutoSize = True
        Me.ExtraCodeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.ExtraCodeLabel.Location = New System.Drawing.Point(243, 162)
        Me.ExtraCodeLabel.Name = "ExtraCodeLabel"
        Me.ExtraCodeLabel.Size = New System.Drawing.Size(66, 18)
        Me.ExtraCodeLabel.TabIndex = 147
        Me.ExtraCodeLabel.Text = "No Basket"
        '
        'StartDateLabel
        '
        Me.StartDateLabel.AutoSize = True
        Me.StartDateLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDateLabel.ForeColor = System.Drawing.Color.Black
        Me.StartDateLabel.Location = New System.Drawing.Point(503, 81)
        Me.StartDateLabel.Name = "StartDateLabel"
        Me.StartDateLabel.Size = New System.Drawing.Size(72, 18)
        Me.StartDateLabel.TabIndex = 145
        Me.StartDateLabel.Text = "Gene Cargo"
        '
        'StartDatePicker
        '
        Me.StartDatePicker.Checked = False
        Me.StartDatePicker.CustomFormat = "dd MMM yyyy"
        Me.StartDatePicker.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(580, 77)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.StartDatePicker.ShowCheckBox = True
        Me.StartDatePicker.Size = New System.Drawing.Size(140, 23)
        Me.StartDatePicker.TabIndex = 23
        '
        'EndDateLabel
        '
        Me.EndDateLabel.AutoSize = True
        Me.EndDateLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDateLabel.ForeColor = System.Drawing.Color.Black
        Me.EndDateLabel.Location = New System.Drawing.Point(13, 324)
        Me.EndDateLabel.Name = "EndDateLabel"
        Me.EndDateLabel.Size = New System.Drawing.Size(68, 18)
        Me.EndDateLabel.TabIndex = 143
        Me.EndDateLabel.Text = "Pickup Act"
        '
        'EndDatePicker
        '
        Me.EndDatePicker.Checked = False
        Me.EndDatePicker.CustomFormat = "dd MMM yyyy"
        Me.EndDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(86, 320)
        Me.EndDatePicker.Name = "EndDatePicker"
        Me.EndDatePicker.ShowCheckBox = True
        Me.EndDatePicker.Size = New System.Drawing.Size(140, 23)
        Me.EndDatePicker.TabIndex = 18
        '
        'CounterLabel
        '
        Me.CounterLabel.AutoSize = True
        Me.CounterLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CounterLabel.ForeColor = System.Drawing.Color.Black
        Me.CounterLabel.Location = New System.Drawing.Point(163, 25)
        Me.CounterLabel.Name = "CounterLabel"
        Me.CounterLabel.Size = New System.Drawing.Size(39, 18)
        Me.CounterLabel.TabIndex = 0
        Me.CounterLabel.Text = "Date"
        Me.CounterLabel.Visible = False
        '
        'RemarksBox
        '
        Me.RemarksBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksBox.Location = New System.Drawing.Point(86, 293)
        Me.RemarksBox.MaxLength = 30
        Me.RemarksBox.Name = "RemarksBox"
        Me.RemarksBox.Size = New System.Drawing.Size(140, 23)
        Me.RemarksBox.TabIndex = 16
        '
        'RemarksLabel
        '
        Me.RemarksLabel.AutoSize = True
        Me.RemarksLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksLabel.ForeColor = System.Drawing.Color.Black
        Me.RemarksLabel.Location = New System.Drawing.Point(250, 297)
        Me.RemarksLabel.Name = "RemarksLabel"
        Me.RemarksLabel.Size = New System.Drawing.Size(59, 18)
        Me.RemarksLabel.TabIndex = 53
        Me.RemarksLabel.Text = "Instruksi"
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeLabel.ForeColor = System.Drawing.Color.Black
        Me.TypeLabel.Location = New System.Drawing.Point(13, 81)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.Size = New System.Drawing.Size(46, 18)
        Me.TypeLabel.TabIndex = 51
        Me.TypeLabel.Text = "Depart"
        '
        'TypeCombo
        '
        Me.TypeCombo.Enabled = False
        Me.TypeCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCombo.FormattingEnabled = True
        Me.TypeCombo.Location = New System.Drawing.Point(86, 77)
        Me.TypeCombo.Name = "TypeCombo"
        Me.TypeCombo.Size = New System.Drawing.Size(368, 23)
        Me.TypeCombo.TabIndex = 3
        '
        'FirstNameBox
        '
        Me.FirstNameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstNameBox.Location = New System.Drawing.Point(314, 185)
        Me.FirstNameBox.MaxLength = 100
        Me.FirstNameBox.Name = "FirstNameBox"
        Me.FirstNameBox.Size = New System.Drawing.Size(140, 23)
        Me.FirstNameBox.TabIndex = 9
        '
        'FirstNameLabel
        '
        Me.FirstNameLabel.AutoSize = True
        Me.FirstNameLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstNameLabel.ForeColor = System.Drawing.Color.Black
        Me.FirstNameLabel.Location = New System.Drawing.Point(263, 189)
        Me.FirstNameLabel.Name = "FirstNameLabel"
        Me.FirstNameLabel.Size = New System.Drawing.Size(46, 18)
        Me.FirstNameLabel.TabIndex = 49
        Me.FirstNameLabel.Text = "Catatan"
        '
        'CodeBox
        '
        Me.CodeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(86, 158)
        Me.CodeBox.MaxLength = 10
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.Size = New System.Drawing.Size(140, 23)
        Me.CodeBox.TabIndex = 6
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(13, 162)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(66, 18)
        Me.CodeLabel.TabIndex = 48
        Me.CodeLabel.Text = "No Basket"
        '
        'ShortCodeBox
        '
        Me.ShortCodeBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShortCodeBox.Location = New System.Drawing.Point(86, 185)
        Me.ShortCodeBox.MaxLength = 30
        Me.ShortCodeBox.Name = "ShortCodeBox"
        Me.ShortCodeBox.Size = New System.Drawing.Size(140, 23)
        Me.ShortCodeBox.TabIndex = 8
        '
        'ShortCodeLabel
        '
        Me.ShortCodeLabel.AutoSize = True
        Me.ShortCodeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShortCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.ShortCodeLabel.Location = New System.Drawing.Point(13, 189)
        Me.ShortCodeLabel.Name = "ShortCodeLabel"
        Me.ShortCodeLabel.Size = New System.Drawing.Size(53, 18)
        Me.ShortCodeLabel.TabIndex = 47
        Me.ShortCodeLabel.Text = "Berat(kg)"
        '
        'TitleBox
        '
        Me.TitleBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleBox.Location = New System.Drawing.Point(314, 212)
        Me.TitleBox.MaxLength = 30
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.Size = New System.Drawing.Size(140, 23)
        Me.TitleBox.TabIndex = 11
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(253, 216)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(56, 18)
        Me.TitleLabel.TabIndex = 46
        Me.TitleLabel.Text = "Volume"
        '
        'LookupBox
        '
        Me.LookupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LookupBox.Location = New System.Drawing.Point(86, 266)
        Me.LookupBox.MaxLength = 30
        Me.LookupBox.Name = "LookupBox"
        Me.LookupBox.Size = New System.Drawing.Size(140, 23)
        Me.LookupBox.TabIndex = 14
        Me.LookupBox.Tag = "-"
        '
        'KeyLabel
        '
        Me.KeyLabel.AutoSize = True
        Me.KeyLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyLabel.ForeColor = System.Drawing.Color.Black
        Me.KeyLabel.Location = New System.Drawing.Point(253, 243)
        Me.KeyLabel.Name = "KeyLabel"
        Me.KeyLabel.Size = New System.Drawing.Size(56, 18)
        Me.KeyLabel.TabIndex = 45
        Me.KeyLabel.Text = ""
        '
        'ReadonlyBox
        '
        Me.ReadonlyBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ReadonlyBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadonlyBox.Location = New System.Drawing.Point(86, 239)
        Me.ReadonlyBox.MaxLength = 30
        Me.ReadonlyBox.Name = "ReadonlyBox"
        Me.ReadonlyBox.ReadOnly = True
        Me.ReadonlyBox.Size = New System.Drawing.Size(140, 23)
        Me.ReadonlyBox.TabIndex = 12
        Me.ReadonlyBox.Tag = "SO.Sample"
        '
        'ReadonlyLabel
        '
        Me.ReadonlyLabel.AutoSize = True
        Me.ReadonlyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadonlyLabel.ForeColor = System.Drawing.Color.Black
        Me.ReadonlyLabel.Location = New System.Drawing.Point(13, 243)
        Me.ReadonlyLabel.Name = "ReadonlyLabel"
        Me.ReadonlyLabel.Size = New System.Drawing.Size(39, 18)
        Me.ReadonlyLabel.TabIndex = 43
        Me.ReadonlyLabel.Text = "Mobil"
        '
        'SecondLookupBox
        '
        Me.SecondLookupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLookupBox.Location = New System.Drawing.Point(86, 212)
        Me.SecondLookupBox.MaxLength = 30
        Me.SecondLookupBox.Name = "SecondLookupBox"
        Me.SecondLookupBox.Size = New System.Drawing.Size(140, 23)
        Me.SecondLookupBox.TabIndex = 10
        Me.SecondLookupBox.Tag = ""
        '
        'SearchLabel
        '
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchLabel.ForeColor = System.Drawing.Color.Black
        Me.SearchLabel.Location = New System.Drawing.Point(13, 216)
        Me.SearchLabel.Name = "SearchLabel"
        Me.SearchLabel.Size = New System.Drawing.Size(31, 18)
        Me.SearchLabel.TabIndex = 39
        Me.SearchLabel.Text = "Qty"
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionBox.Location = New System.Drawing.Point(86, 131)
        Me.DescriptionBox.MaxLength = 100
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.Size = New System.Drawing.Size(368, 23)
        Me.DescriptionBox.TabIndex = 5
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(13, 135)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(41, 18)
        Me.DescriptionLabel.TabIndex = 37
        Me.DescriptionLabel.Text = "Jenis"
        '
        'AddressBox
        '
        Me.AddressBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(86, 104)
        Me.AddressBox.MaxLength = 100
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.Size = New System.Drawing.Size(368, 23)
        Me.AddressBox.TabIndex = 4
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressLabel.ForeColor = System.Drawing.Color.Black
        Me.AddressLabel.Location = New System.Drawing.Point(13, 108)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(41, 18)
        Me.AddressLabel.TabIndex = 34
        Me.AddressLabel.Text = ""
        '
        'NameBox
        '
        Me.NameBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameBox.Location = New System.Drawing.Point(86, 50)
        Me.NameBox.MaxLength = 50
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(368, 23)
        Me.NameBox.TabIndex = 2
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Black
        Me.NameLabel.Location = New System.Drawing.Point(13, 54)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(44, 18)
        Me.NameLabel.TabIndex = 30
        Me.NameLabel.Text = "Activity"
        '
        'NumberBox
        '
        Me.NumberBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NumberBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberBox.Location = New System.Drawing.Point(86, 23)
        Me.NumberBox.MaxLength = 10
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Size = New System.Drawing.Size(140, 23)
        Me.NumberBox.TabIndex = 0
        '
        'NumberLabel
        '
        Me.NumberLabel.AutoSize = True
        Me.NumberLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberLabel.ForeColor = System.Drawing.Color.Black
        Me.NumberLabel.Location = New System.Drawing.Point(13, 27)
        Me.NumberLabel.Name = "NumberLabel"
        Me.NumberLabel.Size = New System.Drawing.Size(39, 18)
        Me.NumberLabel.TabIndex = 28
        Me.NumberLabel.Text = "Date"
        '
        'ImportFileDialog
        '
        Me.ImportFileDialog.FileName = "OpenFileDialog1"
        '
        'RecordGrid
        '
        Me.RecordGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RecordGrid.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.RecordGrid.Location = New System.Drawing.Point(6, 382)
        Me.RecordGrid.LookAndFeel.SkinName = "Office 2013 Light Gray"
        Me.RecordGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RecordGrid.MainView = Me.RecordView
        Me.RecordGrid.Name = "RecordGrid"
        Me.RecordGrid.Size = New System.Drawing.Size(971, 129)
        Me.RecordGrid.TabIndex = 8
        Me.RecordGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.RecordView})
        '
        'RecordView
        '
        Me.RecordView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.RecordView.Appearance.FooterPanel.Options.UseFont = True
        Me.RecordView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.RecordView.Appearance.HeaderPanel.Options.UseFont = True
        Me.RecordView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.RecordView.Appearance.Row.Options.UseFont = True
        Me.RecordView.GridControl = Me.RecordGrid
        Me.RecordView.GroupPanelText = "Data Grid SO."
        Me.RecordView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.RecordView.Name = "RecordView"
        Me.RecordView.OptionsBehavior.Editable = False
        Me.RecordView.OptionsCustomization.AllowGroup = False
        Me.RecordView.OptionsMenu.EnableFooterMenu = False
        Me.RecordView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.RecordView.OptionsView.ShowAutoFilterRow = True
        Me.RecordView.OptionsView.ShowFooter = True
        Me.RecordView.OptionsView.ShowGroupPanel = False
        '
        'ReloadButton
        '
        Me.ReloadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReloadButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReloadButton.Appearance.Options.UseFont = True
        Me.ReloadButton.ImageOptions.Image = CType(resources.GetObject("ReloadButton.ImageOptions.Image"), System.Drawing.Image)
        Me.ReloadButton.Location = New System.Drawing.Point(898, 515)
        Me.ReloadButton.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.ReloadButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ReloadButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ReloadButton.Name = "ReloadButton"
        Me.ReloadButton.Size = New System.Drawing.Size(79, 25)
        Me.ReloadButton.TabIndex = 7
        Me.ReloadButton.Text = "SAVE"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Appearance.Options.UseFont = True
        Me.CloseButton.ImageOptions.Image = CType(resources.GetObject("CloseButton.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(381, 515)
        Me.CloseButton.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.CloseButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CloseButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(68, 25)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Text = "RELOAD"
        '
        'UndoButton
        '
        Me.UndoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UndoButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoButton.Appearance.Options.UseFont = True
        Me.UndoButton.ImageOptions.Image = CType(resources.GetObject("UndoButton.ImageOptions.Image"), System.Drawing.Image)
        Me.UndoButton.Location = New System.Drawing.Point(299, 515)
        Me.UndoButton.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.UndoButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.UndoButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.UndoButton.Name = "UndoButton"
        Me.UndoButton.Size = New System.Drawing.Size(77, 25)
        Me.UndoButton.TabIndex = 5
        Me.UndoButton.Text = "REDO"
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Appearance.Options.UseFont = True
        Me.DeleteButton.ImageOptions.Image = CType(resources.GetObject("DeleteButton.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(216, 515)
        Me.DeleteButton.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.DeleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.DeleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(78, 25)
        Me.DeleteButton.TabIndex = 4
        Me.DeleteButton.Text = "E&XPORT"
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Appearance.Options.UseFont = True
        Me.SaveButton.ImageOptions.Image = CType(resources.GetObject("SaveButton.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(141, 515)
        Me.SaveButton.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.SaveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SaveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(70, 25)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "FILTER"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("EditButton.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(71, 515)
        Me.EditButton.LookAndFeel.SkinName = "Vs2010"
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(65, 25)
        Me.EditButton.TabIndex = 2
        Me.EditButton.Text = "DELETE"
        '
        'NewButton
        '
        Me.NewButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NewButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewButton.Appearance.Options.UseFont = True
        Me.NewButton.ImageOptions.Image = CType(resources.GetObject("NewButton.ImageOptions.Image"), System.Drawing.Image)
        Me.NewButton.Location = New System.Drawing.Point(6, 515)
        Me.NewButton.LookAndFeel.SkinName = "Vs2010"
        Me.NewButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.NewButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(60, 25)
        Me.NewButton.TabIndex = 0
        Me.NewButton.Text = "SEARCH"
        '
        'DetailButton
        '
        Me.DetailButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailButton.Appearance.Options.UseFont = True
        Me.DetailButton.ImageOptions.Image = CType(resources.GetObject("DetailButton.ImageOptions.Image"), System.Drawing.Image)
        Me.DetailButton.Location = New System.Drawing.Point(801, 515)
        Me.DetailButton.LookAndFeel.SkinName = "Vs2010"
        Me.DetailButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.DetailButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DetailButton.Name = "DetailButton"
        Me.DetailButton.Size = New System.Drawing.Size(91, 25)
        Me.DetailButton.TabIndex = 85
        Me.DetailButton.Text = "ADD NEW"
        '
        'GridMenuItem
        '
        Me.GridMenuItem.Name = "GridMenuItem"
        Me.GridMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.GridMenuItem.Text = "Close"
        '
        'RecordForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 546)
        Me.Controls.Add(Me.DetailButton)
        Me.Controls.Add(Me.ReloadButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.UndoButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.NewButton)
        Me.Controls.Add(Me.IdLabel)
        Me.Controls.Add(Me.RecordGrid)
        Me.Controls.Add(Me.InputGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordForm3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SO NON ITEMS"
        Me.RowMenu.ResumeLayout(False)
        Me.InputGroup.ResumeLayout(False)
        Me.InputGroup.PerformLayout()
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecordView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents IdLabel As System.Windows.Forms.Label
    Friend WithEvents InputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FirstNameBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstNameLabel As System.Windows.Forms.Label
    Friend WithEvents CodeBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents ShortCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents ShortCodeLabel As System.Windows.Forms.Label
    Friend WithEvents TitleBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents LookupBox As System.Windows.Forms.TextBox
    Friend WithEvents KeyLabel As System.Windows.Forms.Label
    Friend WithEvents ReadonlyBox As System.Windows.Forms.TextBox
    Friend WithEvents ReadonlyLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLookupBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents AddressBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NumberBox As System.Windows.Forms.TextBox
    Friend WithEvents NumberLabel As System.Windows.Forms.Label
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents TypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents RemarksBox As System.Windows.Forms.TextBox
    Friend WithEvents RemarksLabel As System.Windows.Forms.Label
    Friend WithEvents CounterLabel As System.Windows.Forms.Label
    Friend WithEvents StartDateLabel As System.Windows.Forms.Label
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents EndDateLabel As System.Windows.Forms.Label
    Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ExtraCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents ExtraCodeLabel As System.Windows.Forms.Label
    Friend WithEvents NoteBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerBox As System.Windows.Forms.TextBox
    Friend WithEvents OwnerLabel As System.Windows.Forms.Label
    Friend WithEvents ContactBox As System.Windows.Forms.TextBox
    Friend WithEvents MemoBox As System.Windows.Forms.TextBox
    Friend WithEvents MemoLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceBox As System.Windows.Forms.TextBox
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents ContactLabel As System.Windows.Forms.Label
    Friend WithEvents SecondNumberLabel As System.Windows.Forms.Label
    Friend WithEvents SecondNumberBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpiryLabel As System.Windows.Forms.Label
    Friend WithEvents ExpiryBox As System.Windows.Forms.TextBox
    Friend WithEvents AccountLabel As System.Windows.Forms.Label
    Friend WithEvents AccountBox As System.Windows.Forms.TextBox
    Friend WithEvents KindLabel As System.Windows.Forms.Label
    Friend WithEvents KindCombo As System.Windows.Forms.ComboBox
    Friend WithEvents RegistrationBox As System.Windows.Forms.TextBox
    Friend WithEvents RegistrationLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents GroupLabel As System.Windows.Forms.Label
    Friend WithEvents GroupCombo As System.Windows.Forms.ComboBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents StatusCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AreaBox As System.Windows.Forms.TextBox
    Friend WithEvents AreaLabel As System.Windows.Forms.Label
    Friend WithEvents AmountBox As System.Windows.Forms.TextBox
    Friend WithEvents AmountLabel As System.Windows.Forms.Label
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents CityCombo As System.Windows.Forms.ComboBox
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents InfoBox As System.Windows.Forms.TextBox
    Friend WithEvents RowMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ActiveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TaxLabel As System.Windows.Forms.Label
    Friend WithEvents TaxCombo As System.Windows.Forms.ComboBox
    Friend WithEvents RecordGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents RecordView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ReloadButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UndoButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NewButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DetailButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomerForm))
        Me.NoticeLabel = New System.Windows.Forms.Label()
        Me.DetailsGroup = New System.Windows.Forms.GroupBox()
        Me.ExtraBox = New System.Windows.Forms.TextBox()
        Me.ExtraBox2 = New System.Windows.Forms.TextBox()
        Me.ExtraLabel = New System.Windows.Forms.Label()
        Me.ExtraLabel2 = New System.Windows.Forms.Label()
        Me.PasswordBox = New System.Windows.Forms.TextBox()
        Me.ConfirmPasswordBox = New System.Windows.Forms.TextBox()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.ConfirmPasswordLabel = New System.Windows.Forms.Label()
        Me.PhotoUploadButton = New System.Windows.Forms.Button()
        Me.PhotoLabel = New System.Windows.Forms.Label()
        Me.PhotoPathBox = New System.Windows.Forms.TextBox()
        Me.PhotoBox = New System.Windows.Forms.PictureBox()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.SupplierLabel = New System.Windows.Forms.Label()
        Me.ServiceLabel = New System.Windows.Forms.Label()
        Me.ProviderLabel = New System.Windows.Forms.Label()
        Me.ReferenceBox = New System.Windows.Forms.TextBox()
        Me.SupplierBox = New System.Windows.Forms.TextBox()
        Me.ServiceBox = New System.Windows.Forms.TextBox()
        Me.ProviderBox = New System.Windows.Forms.TextBox()
        Me.StatusMessageLabel = New System.Windows.Forms.Label()
        Me.NoteBox5 = New System.Windows.Forms.TextBox()
        Me.NoteBox4 = New System.Windows.Forms.TextBox()
        Me.NoteBox3 = New System.Windows.Forms.TextBox()
        Me.NoteBox2 = New System.Windows.Forms.TextBox()
        Me.NoteBox1 = New System.Windows.Forms.TextBox()
        Me.PostalCodeBox = New System.Windows.Forms.TextBox()
        Me.PostalCodeLabel = New System.Windows.Forms.Label()
        Me.RegionBox = New System.Windows.Forms.TextBox()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.UpperCodeLabel = New System.Windows.Forms.Label()
        Me.UpperCodeBox = New System.Windows.Forms.TextBox()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.CityBox = New System.Windows.Forms.TextBox()
        Me.StreetBox = New System.Windows.Forms.TextBox()
        Me.StreetLabel = New System.Windows.Forms.Label()
        Me.HiddenLabel = New System.Windows.Forms.Label()
        Me.MiddleNameBox = New System.Windows.Forms.TextBox()
        Me.MiddleNameLabel = New System.Windows.Forms.Label()
        Me.EmailBox = New System.Windows.Forms.TextBox()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.FirstNameBox = New System.Windows.Forms.TextBox()
        Me.FirstNameLabel = New System.Windows.Forms.Label()
        Me.SecondNameBox = New System.Windows.Forms.TextBox()
        Me.SecondNameLabel = New System.Windows.Forms.Label()
        Me.StatusBox = New System.Windows.Forms.TextBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.AmountBox = New System.Windows.Forms.TextBox()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.TitleBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.PhoneBox = New System.Windows.Forms.TextBox()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.ExitButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ConfirmButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.NewButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ItemsGrid = New DevExpress.XtraGrid.GridControl()
        Me.ItemsGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsGroup.SuspendLayout()
        CType(Me.PhotoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'NoticeLabel
        '
        Me.NoticeLabel.AutoSize = True
        Me.NoticeLabel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoticeLabel.ForeColor = System.Drawing.Color.Black
        Me.NoticeLabel.Location = New System.Drawing.Point(341, 500)
        Me.NoticeLabel.Name = "NoticeLabel"
        Me.NoticeLabel.Size = New System.Drawing.Size(74, 13)
        Me.NoticeLabel.TabIndex = 73
        Me.NoticeLabel.Text = "Account Type"
        Me.NoticeLabel.Visible = False
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroup.Controls.Add(Me.ExtraBox)
        Me.DetailsGroup.Controls.Add(Me.ExtraBox2)
        Me.DetailsGroup.Controls.Add(Me.ExtraLabel)
        Me.DetailsGroup.Controls.Add(Me.ExtraLabel2)
        Me.DetailsGroup.Controls.Add(Me.PasswordBox)
        Me.DetailsGroup.Controls.Add(Me.ConfirmPasswordBox)
        Me.DetailsGroup.Controls.Add(Me.PasswordLabel)
        Me.DetailsGroup.Controls.Add(Me.ConfirmPasswordLabel)
        Me.DetailsGroup.Controls.Add(Me.PhotoUploadButton)
        Me.DetailsGroup.Controls.Add(Me.PhotoLabel)
        Me.DetailsGroup.Controls.Add(Me.PhotoPathBox)
        Me.DetailsGroup.Controls.Add(Me.PhotoBox)
        Me.DetailsGroup.Controls.Add(Me.ReferenceLabel)
        Me.DetailsGroup.Controls.Add(Me.SupplierLabel)
        Me.DetailsGroup.Controls.Add(Me.ServiceLabel)
        Me.DetailsGroup.Controls.Add(Me.ProviderLabel)
        Me.DetailsGroup.Controls.Add(Me.ReferenceBox)
        Me.DetailsGroup.Controls.Add(Me.SupplierBox)
        Me.DetailsGroup.Controls.Add(Me.ServiceBox)
        Me.DetailsGroup.Controls.Add(Me.ProviderBox)
        Me.DetailsGroup.Controls.Add(Me.StatusMessageLabel)
        Me.DetailsGroup.Controls.Add(Me.NoteBox5)
        Me.DetailsGroup.Controls.Add(Me.NoteBox4)
        Me.DetailsGroup.Controls.Add(Me.NoteBox3)
        Me.DetailsGroup.Controls.Add(Me.NoteBox2)
        Me.DetailsGroup.Controls.Add(Me.NoteBox1)
        Me.DetailsGroup.Controls.Add(Me.PostalCodeBox)
        Me.DetailsGroup.Controls.Add(Me.PostalCodeLabel)
        Me.DetailsGroup.Controls.Add(Me.RegionBox)
        Me.DetailsGroup.Controls.Add(Me.RegionLabel)
        Me.DetailsGroup.Controls.Add(Me.UpperCodeLabel)
        Me.DetailsGroup.Controls.Add(Me.UpperCodeBox)
        Me.DetailsGroup.Controls.Add(Me.CityLabel)
        Me.DetailsGroup.Controls.Add(Me.CityBox)
        Me.DetailsGroup.Controls.Add(Me.StreetBox)
        Me.DetailsGroup.Controls.Add(Me.StreetLabel)
        Me.DetailsGroup.Controls.Add(Me.HiddenLabel)
        Me.DetailsGroup.Controls.Add(Me.MiddleNameBox)
        Me.DetailsGroup.Controls.Add(Me.MiddleNameLabel)
        Me.DetailsGroup.Controls.Add(Me.EmailBox)
        Me.DetailsGroup.Controls.Add(Me.EmailLabel)
        Me.DetailsGroup.Controls.Add(Me.FirstNameBox)
        Me.DetailsGroup.Controls.Add(Me.FirstNameLabel)
        Me.DetailsGroup.Controls.Add(Me.SecondNameBox)
        Me.DetailsGroup.Controls.Add(Me.SecondNameLabel)
        Me.DetailsGroup.Controls.Add(Me.StatusBox)
        Me.DetailsGroup.Controls.Add(Me.StatusLabel)
        Me.DetailsGroup.Controls.Add(Me.AmountBox)
        Me.DetailsGroup.Controls.Add(Me.AmountLabel)
        Me.DetailsGroup.Controls.Add(Me.TitleBox)
        Me.DetailsGroup.Controls.Add(Me.TitleLabel)
        Me.DetailsGroup.Controls.Add(Me.PhoneBox)
        Me.DetailsGroup.Controls.Add(Me.PhoneLabel)
        Me.DetailsGroup.Controls.Add(Me.AddressBox)
        Me.DetailsGroup.Controls.Add(Me.AddressLabel)
        Me.DetailsGroup.Controls.Add(Me.NameBox)
        Me.DetailsGroup.Controls.Add(Me.NameLabel)
        Me.DetailsGroup.Controls.Add(Me.CodeBox)
        Me.DetailsGroup.Controls.Add(Me.CodeLabel)
        Me.DetailsGroup.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroup.Location = New System.Drawing.Point(9, 5)
        Me.DetailsGroup.Name = "DetailsGroup"
        Me.DetailsGroup.Size = New System.Drawing.Size(1068, 397)
        Me.DetailsGroup.TabIndex = 1
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "Entry Section"
        '
        'ExtraBox
        '
        Me.ExtraBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraBox.Location = New System.Drawing.Point(792, 147)
        Me.ExtraBox.MaxLength = 100
        Me.ExtraBox.Name = "ExtraBox"
        Me.ExtraBox.Size = New System.Drawing.Size(119, 26)
        Me.ExtraBox.TabIndex = 23
        '
        'ExtraBox2
        '
        Me.ExtraBox2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraBox2.Location = New System.Drawing.Point(568, 147)
        Me.ExtraBox2.MaxLength = 100
        Me.ExtraBox2.Name = "ExtraBox2"
        Me.ExtraBox2.Size = New System.Drawing.Size(135, 26)
        Me.ExtraBox2.TabIndex = 22
        '
        'ExtraLabel
        '
        Me.ExtraLabel.AutoSize = True
        Me.ExtraLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraLabel.ForeColor = System.Drawing.Color.Black
        Me.ExtraLabel.Location = New System.Drawing.Point(733, 151)
        Me.ExtraLabel.Name = "ExtraLabel"
        Me.ExtraLabel.Size = New System.Drawing.Size(55, 18)
        Me.ExtraLabel.TabIndex = 265
        Me.ExtraLabel.Text = "Fishing"
        '
        'ExtraLabel2
        '
        Me.ExtraLabel2.AutoSize = True
        Me.ExtraLabel2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraLabel2.ForeColor = System.Drawing.Color.Black
        Me.ExtraLabel2.Location = New System.Drawing.Point(481, 151)
        Me.ExtraLabel2.Name = "ExtraLabel2"
        Me.ExtraLabel2.Size = New System.Drawing.Size(82, 18)
        Me.ExtraLabel2.TabIndex = 266
        Me.ExtraLabel2.Text = "Fishing Area"
        '
        'PasswordBox
        '
        Me.PasswordBox.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordBox.Location = New System.Drawing.Point(320, 209)
        Me.PasswordBox.MaxLength = 100
        Me.PasswordBox.Name = "PasswordBox"
        Me.PasswordBox.Size = New System.Drawing.Size(140, 26)
        Me.PasswordBox.TabIndex = 8
        Me.PasswordBox.UseSystemPasswordChar = True
        '
        'ConfirmPasswordBox
        '
        Me.ConfirmPasswordBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmPasswordBox.Location = New System.Drawing.Point(92, 209)
        Me.ConfirmPasswordBox.MaxLength = 100
        Me.ConfirmPasswordBox.Name = "ConfirmPasswordBox"
        Me.ConfirmPasswordBox.Size = New System.Drawing.Size(140, 26)
        Me.ConfirmPasswordBox.TabIndex = 7
        Me.ConfirmPasswordBox.UseSystemPasswordChar = True
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.ForeColor = System.Drawing.Color.Black
        Me.PasswordLabel.Location = New System.Drawing.Point(264, 213)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(49, 18)
        Me.PasswordLabel.TabIndex = 261
        Me.PasswordLabel.Text = "Distict"
        '
        'ConfirmPasswordLabel
        '
        Me.ConfirmPasswordLabel.AutoSize = True
        Me.ConfirmPasswordLabel.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmPasswordLabel.ForeColor = System.Drawing.Color.Black
        Me.ConfirmPasswordLabel.Location = New System.Drawing.Point(15, 213)
        Me.ConfirmPasswordLabel.Name = "ConfirmPasswordLabel"
        Me.ConfirmPasswordLabel.Size = New System.Drawing.Size(67, 18)
        Me.ConfirmPasswordLabel.TabIndex = 262
        Me.ConfirmPasswordLabel.Text = "Fisherman"
        '
        'PhotoUploadButton
        '
        Me.PhotoUploadButton.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhotoUploadButton.Image = CType(resources.GetObject("PhotoUploadButton.Image"), System.Drawing.Image)
        Me.PhotoUploadButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PhotoUploadButton.Location = New System.Drawing.Point(924, 200)
        Me.PhotoUploadButton.Name = "PhotoUploadButton"
        Me.PhotoUploadButton.Size = New System.Drawing.Size(130, 45)
        Me.PhotoUploadButton.TabIndex = 30
        Me.PhotoUploadButton.Text = "Copy Face"
        Me.PhotoUploadButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PhotoUploadButton.UseVisualStyleBackColor = True
        Me.PhotoUploadButton.Visible = False
        '
        'PhotoLabel
        '
        Me.PhotoLabel.AutoSize = True
        Me.PhotoLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhotoLabel.ForeColor = System.Drawing.Color.Black
        Me.PhotoLabel.Location = New System.Drawing.Point(921, 31)
        Me.PhotoLabel.Name = "PhotoLabel"
        Me.PhotoLabel.Size = New System.Drawing.Size(93, 18)
        Me.PhotoLabel.TabIndex = 258
        Me.PhotoLabel.Text = "Face Picture"
        Me.PhotoLabel.Visible = False
        '
        'PhotoPathBox
        '
        Me.PhotoPathBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.PhotoPathBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhotoPathBox.Location = New System.Drawing.Point(924, 50)
        Me.PhotoPathBox.MaxLength = 500
        Me.PhotoPathBox.Name = "PhotoPathBox"
        Me.PhotoPathBox.ReadOnly = True
        Me.PhotoPathBox.Size = New System.Drawing.Size(130, 26)
        Me.PhotoPathBox.TabIndex = 29
        Me.PhotoPathBox.Visible = False
        '
        'PhotoBox
        '
        Me.PhotoBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PhotoBox.Location = New System.Drawing.Point(924, 84)
        Me.PhotoBox.Name = "PhotoBox"
        Me.PhotoBox.Size = New System.Drawing.Size(130, 110)
        Me.PhotoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PhotoBox.TabIndex = 257
        Me.PhotoBox.TabStop = False
        Me.PhotoBox.Visible = False
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.ForeColor = System.Drawing.Color.Black
        Me.ReferenceLabel.Location = New System.Drawing.Point(720, 120)
        Me.ReferenceLabel.Name = "ReferenceLabel"
        Me.ReferenceLabel.Size = New System.Drawing.Size(68, 18)
        Me.ReferenceLabel.TabIndex = 196
        Me.ReferenceLabel.Text = "Location"
        '
        'SupplierLabel
        '
        Me.SupplierLabel.AutoSize = True
        Me.SupplierLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierLabel.ForeColor = System.Drawing.Color.Black
        Me.SupplierLabel.Location = New System.Drawing.Point(479, 120)
        Me.SupplierLabel.Name = "SupplierLabel"
        Me.SupplierLabel.Size = New System.Drawing.Size(84, 18)
        Me.SupplierLabel.TabIndex = 195
        Me.SupplierLabel.Text = "Vessel Name"
        '
        'ServiceLabel
        '
        Me.ServiceLabel.AutoSize = True
        Me.ServiceLabel.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServiceLabel.ForeColor = System.Drawing.Color.Black
        Me.ServiceLabel.Location = New System.Drawing.Point(480, 89)
        Me.ServiceLabel.Name = "ServiceLabel"
        Me.ServiceLabel.Size = New System.Drawing.Size(83, 18)
        Me.ServiceLabel.TabIndex = 194
        Me.ServiceLabel.Text = "Owner Name"
        '
        'ProviderLabel
        '
        Me.ProviderLabel.AutoSize = True
        Me.ProviderLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProviderLabel.ForeColor = System.Drawing.Color.Black
        Me.ProviderLabel.Location = New System.Drawing.Point(486, 58)
        Me.ProviderLabel.Name = "ProviderLabel"
        Me.ProviderLabel.Size = New System.Drawing.Size(77, 18)
        Me.ProviderLabel.TabIndex = 193
        Me.ProviderLabel.Text = "Agent Code"
        '
        'ReferenceBox
        '
        Me.ReferenceBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceBox.Location = New System.Drawing.Point(792, 116)
        Me.ReferenceBox.MaxLength = 50
        Me.ReferenceBox.Name = "ReferenceBox"
        Me.ReferenceBox.Size = New System.Drawing.Size(119, 26)
        Me.ReferenceBox.TabIndex = 21
        '
        'SupplierBox
        '
        Me.SupplierBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierBox.Location = New System.Drawing.Point(568, 116)
        Me.SupplierBox.MaxLength = 50
        Me.SupplierBox.Name = "SupplierBox"
        Me.SupplierBox.Size = New System.Drawing.Size(135, 26)
        Me.SupplierBox.TabIndex = 20
        '
        'ServiceBox
        '
        Me.ServiceBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServiceBox.Location = New System.Drawing.Point(568, 85)
        Me.ServiceBox.MaxLength = 50
        Me.ServiceBox.Name = "ServiceBox"
        Me.ServiceBox.Size = New System.Drawing.Size(343, 26)
        Me.ServiceBox.TabIndex = 19
        '
        'ProviderBox
        '
        Me.ProviderBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProviderBox.Location = New System.Drawing.Point(568, 54)
        Me.ProviderBox.MaxLength = 50
        Me.ProviderBox.Name = "ProviderBox"
        Me.ProviderBox.Size = New System.Drawing.Size(343, 26)
        Me.ProviderBox.TabIndex = 18
        '
        'StatusMessageLabel
        '
        Me.StatusMessageLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusMessageLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusMessageLabel.Location = New System.Drawing.Point(471, 211)
        Me.StatusMessageLabel.Name = "StatusMessageLabel"
        Me.StatusMessageLabel.Size = New System.Drawing.Size(440, 22)
        Me.StatusMessageLabel.TabIndex = 188
        Me.StatusMessageLabel.Text = "Bank Information"
        Me.StatusMessageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NoteBox5
        '
        Me.NoteBox5.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox5.Location = New System.Drawing.Point(471, 364)
        Me.NoteBox5.MaxLength = 500
        Me.NoteBox5.Multiline = True
        Me.NoteBox5.Name = "NoteBox5"
        Me.NoteBox5.Size = New System.Drawing.Size(440, 26)
        Me.NoteBox5.TabIndex = 28
        '
        'NoteBox4
        '
        Me.NoteBox4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox4.Location = New System.Drawing.Point(471, 333)
        Me.NoteBox4.MaxLength = 500
        Me.NoteBox4.Multiline = True
        Me.NoteBox4.Name = "NoteBox4"
        Me.NoteBox4.Size = New System.Drawing.Size(440, 26)
        Me.NoteBox4.TabIndex = 27
        '
        'NoteBox3
        '
        Me.NoteBox3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox3.Location = New System.Drawing.Point(471, 302)
        Me.NoteBox3.MaxLength = 500
        Me.NoteBox3.Multiline = True
        Me.NoteBox3.Name = "NoteBox3"
        Me.NoteBox3.Size = New System.Drawing.Size(440, 26)
        Me.NoteBox3.TabIndex = 26
        '
        'NoteBox2
        '
        Me.NoteBox2.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox2.Location = New System.Drawing.Point(471, 271)
        Me.NoteBox2.MaxLength = 500
        Me.NoteBox2.Multiline = True
        Me.NoteBox2.Name = "NoteBox2"
        Me.NoteBox2.Size = New System.Drawing.Size(440, 26)
        Me.NoteBox2.TabIndex = 25
        '
        'NoteBox1
        '
        Me.NoteBox1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox1.Location = New System.Drawing.Point(471, 240)
        Me.NoteBox1.MaxLength = 500
        Me.NoteBox1.Multiline = True
        Me.NoteBox1.Name = "NoteBox1"
        Me.NoteBox1.Size = New System.Drawing.Size(440, 26)
        Me.NoteBox1.TabIndex = 24
        '
        'PostalCodeBox
        '
        Me.PostalCodeBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostalCodeBox.Location = New System.Drawing.Point(320, 302)
        Me.PostalCodeBox.MaxLength = 30
        Me.PostalCodeBox.Name = "PostalCodeBox"
        Me.PostalCodeBox.Size = New System.Drawing.Size(140, 26)
        Me.PostalCodeBox.TabIndex = 14
        '
        'PostalCodeLabel
        '
        Me.PostalCodeLabel.AutoSize = True
        Me.PostalCodeLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostalCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.PostalCodeLabel.Location = New System.Drawing.Point(257, 306)
        Me.PostalCodeLabel.Name = "PostalCodeLabel"
        Me.PostalCodeLabel.Size = New System.Drawing.Size(56, 18)
        Me.PostalCodeLabel.TabIndex = 181
        Me.PostalCodeLabel.Text = "NID No"
        '
        'RegionBox
        '
        Me.RegionBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegionBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionBox.Location = New System.Drawing.Point(320, 271)
        Me.RegionBox.MaxLength = 30
        Me.RegionBox.Name = "RegionBox"
        Me.RegionBox.Size = New System.Drawing.Size(139, 26)
        Me.RegionBox.TabIndex = 12
        Me.RegionBox.Tag = "popUP"
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionLabel.ForeColor = System.Drawing.Color.Black
        Me.RegionLabel.Location = New System.Drawing.Point(256, 275)
        Me.RegionLabel.Name = "RegionLabel"
        Me.RegionLabel.Size = New System.Drawing.Size(59, 18)
        Me.RegionLabel.TabIndex = 173
        Me.RegionLabel.Text = "UID No"
        '
        'UpperCodeLabel
        '
        Me.UpperCodeLabel.AutoSize = True
        Me.UpperCodeLabel.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpperCodeLabel.Location = New System.Drawing.Point(15, 368)
        Me.UpperCodeLabel.Name = "UpperCodeLabel"
        Me.UpperCodeLabel.Size = New System.Drawing.Size(52, 18)
        Me.UpperCodeLabel.TabIndex = 157
        Me.UpperCodeLabel.Text = "E-Mail"
        '
        'UpperCodeBox
        '
        Me.UpperCodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UpperCodeBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpperCodeBox.Location = New System.Drawing.Point(92, 364)
        Me.UpperCodeBox.MaxLength = 30
        Me.UpperCodeBox.Name = "UpperCodeBox"
        Me.UpperCodeBox.Size = New System.Drawing.Size(140, 26)
        Me.UpperCodeBox.TabIndex = 16
        Me.UpperCodeBox.Tag = ""
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityLabel.Location = New System.Drawing.Point(259, 368)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(49, 18)
        Me.CityLabel.TabIndex = 155
        Me.CityLabel.Text = "TIN No"
        '
        'CityBox
        '
        Me.CityBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CityBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityBox.Location = New System.Drawing.Point(320, 364)
        Me.CityBox.MaxLength = 50
        Me.CityBox.Name = "CityBox"
        Me.CityBox.Size = New System.Drawing.Size(140, 26)
        Me.CityBox.TabIndex = 17
        Me.CityBox.Tag = ""
        '
        'StreetBox
        '
        Me.StreetBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.StreetBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StreetBox.Location = New System.Drawing.Point(92, 333)
        Me.StreetBox.MaxLength = 50
        Me.StreetBox.Name = "StreetBox"
        Me.StreetBox.Size = New System.Drawing.Size(368, 26)
        Me.StreetBox.TabIndex = 15
        Me.StreetBox.Tag = ""
        '
        'StreetLabel
        '
        Me.StreetLabel.AutoSize = True
        Me.StreetLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StreetLabel.Location = New System.Drawing.Point(15, 337)
        Me.StreetLabel.Name = "StreetLabel"
        Me.StreetLabel.Size = New System.Drawing.Size(74, 18)
        Me.StreetLabel.TabIndex = 153
        Me.StreetLabel.Text = "Email ID No"
        '
        'HiddenLabel
        '
        Me.HiddenLabel.AutoSize = True
        Me.HiddenLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenLabel.ForeColor = System.Drawing.Color.Black
        Me.HiddenLabel.Location = New System.Drawing.Point(120, 26)
        Me.HiddenLabel.Name = "HiddenLabel"
        Me.HiddenLabel.Size = New System.Drawing.Size(39, 18)
        Me.HiddenLabel.TabIndex = 141
        Me.HiddenLabel.Text = "office"
        Me.HiddenLabel.Visible = False
        '
        'MiddleNameBox
        '
        Me.MiddleNameBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleNameBox.Location = New System.Drawing.Point(92, 302)
        Me.MiddleNameBox.MaxLength = 30
        Me.MiddleNameBox.Name = "MiddleNameBox"
        Me.MiddleNameBox.Size = New System.Drawing.Size(140, 26)
        Me.MiddleNameBox.TabIndex = 13
        '
        'MiddleNameLabel
        '
        Me.MiddleNameLabel.AutoSize = True
        Me.MiddleNameLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleNameLabel.ForeColor = System.Drawing.Color.Black
        Me.MiddleNameLabel.Location = New System.Drawing.Point(15, 306)
        Me.MiddleNameLabel.Name = "MiddleNameLabel"
        Me.MiddleNameLabel.Size = New System.Drawing.Size(53, 18)
        Me.MiddleNameLabel.TabIndex = 53
        Me.MiddleNameLabel.Text = "District"
        '
        'EmailBox
        '
        Me.EmailBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailBox.Location = New System.Drawing.Point(92, 178)
        Me.EmailBox.MaxLength = 100
        Me.EmailBox.Name = "EmailBox"
        Me.EmailBox.Size = New System.Drawing.Size(367, 26)
        Me.EmailBox.TabIndex = 6
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailLabel.ForeColor = System.Drawing.Color.Black
        Me.EmailLabel.Location = New System.Drawing.Point(15, 182)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(46, 18)
        Me.EmailLabel.TabIndex = 49
        Me.EmailLabel.Text = "Cold"
        '
        'FirstNameBox
        '
        Me.FirstNameBox.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstNameBox.Location = New System.Drawing.Point(92, 147)
        Me.FirstNameBox.MaxLength = 30
        Me.FirstNameBox.Name = "FirstNameBox"
        Me.FirstNameBox.Size = New System.Drawing.Size(140, 26)
        Me.FirstNameBox.TabIndex = 4
        '
        'FirstNameLabel
        '
        Me.FirstNameLabel.AutoSize = True
        Me.FirstNameLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstNameLabel.ForeColor = System.Drawing.Color.Black
        Me.FirstNameLabel.Location = New System.Drawing.Point(15, 151)
        Me.FirstNameLabel.Name = "FirstNameLabel"
        Me.FirstNameLabel.Size = New System.Drawing.Size(53, 18)
        Me.FirstNameLabel.TabIndex = 47
        Me.FirstNameLabel.Text = "Village"
        '
        'SecondNameBox
        '
        Me.SecondNameBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondNameBox.Location = New System.Drawing.Point(320, 147)
        Me.SecondNameBox.MaxLength = 30
        Me.SecondNameBox.Name = "SecondNameBox"
        Me.SecondNameBox.Size = New System.Drawing.Size(140, 26)
        Me.SecondNameBox.TabIndex = 5
        '
        'SecondNameLabel
        '
        Me.SecondNameLabel.AutoSize = True
        Me.SecondNameLabel.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondNameLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondNameLabel.Location = New System.Drawing.Point(256, 151)
        Me.SecondNameLabel.Name = "SecondNameLabel"
        Me.SecondNameLabel.Size = New System.Drawing.Size(56, 18)
        Me.SecondNameLabel.TabIndex = 46
        Me.SecondNameLabel.Text = "Upazila"
        '
        'StatusBox
        '
        Me.StatusBox.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBox.Location = New System.Drawing.Point(92, 271)
        Me.StatusBox.MaxLength = 30
        Me.StatusBox.Name = "StatusBox"
        Me.StatusBox.Size = New System.Drawing.Size(140, 26)
        Me.StatusBox.TabIndex = 11
        Me.StatusBox.Tag = "POPUP"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(15, 275)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(57, 18)
        Me.StatusLabel.TabIndex = 45
        Me.StatusLabel.Text = "Freezer"
        '
        'AmountBox
        '
        Me.AmountBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.AmountBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountBox.Location = New System.Drawing.Point(320, 240)
        Me.AmountBox.MaxLength = 30
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.ReadOnly = True
        Me.AmountBox.Size = New System.Drawing.Size(139, 26)
        Me.AmountBox.TabIndex = 10
        Me.AmountBox.Tag = "POPUP"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(273, 244)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(39, 18)
        Me.AmountLabel.TabIndex = 43
        Me.AmountLabel.Text = "office"
        '
        'TitleBox
        '
        Me.TitleBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleBox.Location = New System.Drawing.Point(92, 240)
        Me.TitleBox.MaxLength = 30
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.Size = New System.Drawing.Size(140, 26)
        Me.TitleBox.TabIndex = 9
        Me.TitleBox.Tag = "POPUP"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(15, 244)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(31, 18)
        Me.TitleLabel.TabIndex = 39
        Me.TitleLabel.Text = "Buy"
        '
        'PhoneBox
        '
        Me.PhoneBox.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneBox.Location = New System.Drawing.Point(92, 116)
        Me.PhoneBox.MaxLength = 100
        Me.PhoneBox.Name = "PhoneBox"
        Me.PhoneBox.Size = New System.Drawing.Size(368, 26)
        Me.PhoneBox.TabIndex = 3
        '
        'PhoneLabel
        '
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.PhoneLabel.Location = New System.Drawing.Point(15, 120)
        Me.PhoneLabel.Name = "PhoneLabel"
        Me.PhoneLabel.Size = New System.Drawing.Size(41, 18)
        Me.PhoneLabel.TabIndex = 37
        Me.PhoneLabel.Text = "Street"
        '
        'AddressBox
        '
        Me.AddressBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(92, 85)
        Me.AddressBox.MaxLength = 100
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.Size = New System.Drawing.Size(368, 26)
        Me.AddressBox.TabIndex = 2
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressLabel.ForeColor = System.Drawing.Color.Black
        Me.AddressLabel.Location = New System.Drawing.Point(15, 89)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(41, 18)
        Me.AddressLabel.TabIndex = 34
        Me.AddressLabel.Text = "Code"
        '
        'NameBox
        '
        Me.NameBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameBox.Location = New System.Drawing.Point(92, 54)
        Me.NameBox.MaxLength = 50
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(368, 26)
        Me.NameBox.TabIndex = 1
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Black
        Me.NameLabel.Location = New System.Drawing.Point(15, 58)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(44, 18)
        Me.NameLabel.TabIndex = 30
        Me.NameLabel.Text = "A.Wing"
        '
        'CodeBox
        '
        Me.CodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(92, 23)
        Me.CodeBox.MaxLength = 10
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.Size = New System.Drawing.Size(140, 26)
        Me.CodeBox.TabIndex = 0
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(15, 26)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(39, 18)
        Me.CodeLabel.TabIndex = 28
        Me.CodeLabel.Text = "F.Wing"
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Appearance.Options.UseFont = True
        Me.ExitButton.ImageOptions.Image = CType(resources.GetObject("ExitButton.ImageOptions.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(435, 566)
        Me.ExitButton.LookAndFeel.SkinName = "Blue"
        Me.ExitButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ExitButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(80, 32)
        Me.ExitButton.TabIndex = 6
        Me.ExitButton.Text = "Save"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Appearance.Options.UseFont = True
        Me.CancelButton.ImageOptions.Image = CType(resources.GetObject("CancelButton.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(344, 566)
        Me.CancelButton.LookAndFeel.SkinName = "Deep Sea"
        Me.CancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(85, 32)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "Delete"
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmButton.Appearance.Options.UseFont = True
        Me.ConfirmButton.Enabled = False
        Me.ConfirmButton.ImageOptions.Image = CType(resources.GetObject("ConfirmButton.ImageOptions.Image"), System.Drawing.Image)
        Me.ConfirmButton.Location = New System.Drawing.Point(253, 566)
        Me.ConfirmButton.LookAndFeel.SkinName = "Blue"
        Me.ConfirmButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.ConfirmButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.Size = New System.Drawing.Size(85, 32)
        Me.ConfirmButton.TabIndex = 4
        Me.ConfirmButton.Text = "Edit"
        Me.ConfirmButton.Visible = False
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Appearance.Options.UseFont = True
        Me.SaveButton.ImageOptions.Image = CType(resources.GetObject("SaveButton.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(172, 566)
        Me.SaveButton.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.SaveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SaveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 32)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "Cancel"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("EditButton.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(91, 566)
        Me.EditButton.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(75, 32)
        Me.EditButton.TabIndex = 2
        Me.EditButton.Text = "Search"
        '
        'NewButton
        '
        Me.NewButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NewButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewButton.Appearance.Options.UseFont = True
        Me.NewButton.Enabled = False
        Me.NewButton.ImageOptions.Image = CType(resources.GetObject("NewButton.ImageOptions.Image"), System.Drawing.Image)
        Me.NewButton.Location = New System.Drawing.Point(10, 566)
        Me.NewButton.LookAndFeel.SkinName = "DevExpress Style"
        Me.NewButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.NewButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(75, 32)
        Me.NewButton.TabIndex = 0
        Me.NewButton.Text = "Exit"
        Me.NewButton.Visible = False
        '
        'ItemsGrid
        '
        Me.ItemsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemsGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ItemsGrid.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.ItemsGrid.Location = New System.Drawing.Point(9, 409)
        Me.ItemsGrid.LookAndFeel.SkinName = "Seven Classic"
        Me.ItemsGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ItemsGrid.MainView = Me.ItemsGridView
        Me.ItemsGrid.Name = "ItemsGrid"
        Me.ItemsGrid.Size = New System.Drawing.Size(1068, 151)
        Me.ItemsGrid.TabIndex = 7
        Me.ItemsGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ItemsGridView})
        '
        'ItemsGridView
        '
        Me.ItemsGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.ItemsGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.ItemsGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.ItemsGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.ItemsGridView.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.ItemsGridView.Appearance.Row.Options.UseFont = True
        Me.ItemsGridView.GridControl = Me.ItemsGrid
        Me.ItemsGridView.GroupPanelText = "Entry List"
        Me.ItemsGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.ItemsGridView.Name = "ItemsGridView"
        Me.ItemsGridView.OptionsBehavior.Editable = False
        Me.ItemsGridView.OptionsCustomization.AllowGroup = False
        Me.ItemsGridView.OptionsMenu.EnableFooterMenu = False
        Me.ItemsGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.ItemsGridView.OptionsView.ShowAutoFilterRow = True
        Me.ItemsGridView.OptionsView.ShowFooter = True
        Me.ItemsGridView.OptionsView.ShowGroupPanel = False
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem, Me.PrintMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(153, 48)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExportMenuItem.Text = "Export To Excel"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintMenuItem.Text = "Export To PDF"
        '
        'CustomerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 605)
        Me.Controls.Add(Me.NoticeLabel)
        Me.Controls.Add(Me.ItemsGrid)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.NewButton)
        Me.Controls.Add(Me.DetailsGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomerForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fisherman Information"
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        CType(Me.PhotoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NoticeLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents EmailBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents FirstNameBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstNameLabel As System.Windows.Forms.Label
    Friend WithEvents SecondNameBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondNameLabel As System.Windows.Forms.Label
    Friend WithEvents StatusBox As System.Windows.Forms.TextBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents AmountBox As System.Windows.Forms.TextBox
    Friend WithEvents AmountLabel As System.Windows.Forms.Label
    Friend WithEvents TitleBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents PhoneBox As System.Windows.Forms.TextBox
    Friend WithEvents PhoneLabel As System.Windows.Forms.Label
    Friend WithEvents AddressBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents CodeBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents MiddleNameBox As System.Windows.Forms.TextBox
    Friend WithEvents MiddleNameLabel As System.Windows.Forms.Label
    Friend WithEvents HiddenLabel As System.Windows.Forms.Label
    Friend WithEvents UpperCodeLabel As System.Windows.Forms.Label
    Friend WithEvents UpperCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents CityBox As System.Windows.Forms.TextBox
    Friend WithEvents StreetBox As System.Windows.Forms.TextBox
    Friend WithEvents StreetLabel As System.Windows.Forms.Label
    Friend WithEvents RegionBox As System.Windows.Forms.TextBox
    Friend WithEvents RegionLabel As System.Windows.Forms.Label
    Friend WithEvents PostalCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents PostalCodeLabel As System.Windows.Forms.Label
    Friend WithEvents NoteBox5 As System.Windows.Forms.TextBox
    Friend WithEvents NoteBox4 As System.Windows.Forms.TextBox
    Friend WithEvents NoteBox3 As System.Windows.Forms.TextBox
    Friend WithEvents NoteBox2 As System.Windows.Forms.TextBox
    Friend WithEvents NoteBox1 As System.Windows.Forms.TextBox
    Friend WithEvents StatusMessageLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceBox As System.Windows.Forms.TextBox
    Friend WithEvents SupplierBox As System.Windows.Forms.TextBox
    Friend WithEvents ServiceBox As System.Windows.Forms.TextBox
    Friend WithEvents ProviderBox As System.Windows.Forms.TextBox
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents SupplierLabel As System.Windows.Forms.Label
    Friend WithEvents ServiceLabel As System.Windows.Forms.Label
    Friend WithEvents ProviderLabel As System.Windows.Forms.Label
    Friend WithEvents PhotoLabel As System.Windows.Forms.Label
    Friend WithEvents PhotoPathBox As System.Windows.Forms.TextBox
    Friend WithEvents PhotoBox As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoUploadButton As System.Windows.Forms.Button
    Friend WithEvents ExtraBox As System.Windows.Forms.TextBox
    Friend WithEvents ExtraBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ExtraLabel As System.Windows.Forms.Label
    Friend WithEvents ExtraLabel2 As System.Windows.Forms.Label
    Friend WithEvents PasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents ConfirmPasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents ConfirmPasswordLabel As System.Windows.Forms.Label
    Friend WithEvents ExitButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ConfirmButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NewButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ItemsGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ItemsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordForm))
        Me.NoticeLabel = New System.Windows.Forms.Label()
        Me.DetailsGroup = New System.Windows.Forms.GroupBox()
        Me.OwnerWebBox = New System.Windows.Forms.TextBox()
        Me.OwnerEmailBox = New System.Windows.Forms.TextBox()
        Me.OwnerWebLabel = New System.Windows.Forms.Label()
        Me.OwnerEmailLabel = New System.Windows.Forms.Label()
        Me.LoginPasswordBox = New System.Windows.Forms.TextBox()
        Me.LoginNameBox = New System.Windows.Forms.TextBox()
        Me.LoginPasswordLabel = New System.Windows.Forms.Label()
        Me.LoginNameLabel = New System.Windows.Forms.Label()
        Me.SavePhotoButton = New System.Windows.Forms.Button()
        Me.PhotoCaptionLabel = New System.Windows.Forms.Label()
        Me.PhotoPathBox = New System.Windows.Forms.TextBox()
        Me.PhotoBox = New System.Windows.Forms.PictureBox()
        Me.OwnerNameLabel = New System.Windows.Forms.Label()
        Me.OwnerAddressLabel = New System.Windows.Forms.Label()
        Me.OwnerPhoneLabel = New System.Windows.Forms.Label()
        Me.OwnerFaxLabel = New System.Windows.Forms.Label()
        Me.OwnerFaxBox = New System.Windows.Forms.TextBox()
        Me.OwnerPhoneBox = New System.Windows.Forms.TextBox()
        Me.OwnerAddressBox = New System.Windows.Forms.TextBox()
        Me.OwnerNameBox = New System.Windows.Forms.TextBox()
        Me.StatusBanner = New System.Windows.Forms.Label()
        Me.Remark5Box = New System.Windows.Forms.TextBox()
        Me.Remark4Box = New System.Windows.Forms.TextBox()
        Me.Remark3Box = New System.Windows.Forms.TextBox()
        Me.Remark2Box = New System.Windows.Forms.TextBox()
        Me.Remark1Box = New System.Windows.Forms.TextBox()
        Me.NationalIdBox = New System.Windows.Forms.TextBox()
        Me.NationalIdLabel = New System.Windows.Forms.Label()
        Me.DistrictBox = New System.Windows.Forms.TextBox()
        Me.DistrictLabel = New System.Windows.Forms.Label()
        Me.ReferenceLabel = New System.Windows.Forms.Label()
        Me.ReferenceBox = New System.Windows.Forms.TextBox()
        Me.ReferenceTypeLabel = New System.Windows.Forms.Label()
        Me.SecondaryRefBox = New System.Windows.Forms.TextBox()
        Me.AddressLineBox = New System.Windows.Forms.TextBox()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.CodeHintLabel = New System.Windows.Forms.Label()
        Me.SerialNoBox = New System.Windows.Forms.TextBox()
        Me.SerialNoLabel = New System.Windows.Forms.Label()
        Me.EmailBox = New System.Windows.Forms.TextBox()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.PhoneBox = New System.Windows.Forms.TextBox()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me.MobileBox = New System.Windows.Forms.TextBox()
        Me.MobileLabel = New System.Windows.Forms.Label()
        Me.CityBox = New System.Windows.Forms.TextBox()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.GeneratedNoBox = New System.Windows.Forms.TextBox()
        Me.GeneratedNoLabel = New System.Windows.Forms.Label()
        Me.ProvinceBox = New System.Windows.Forms.TextBox()
        Me.ProvinceLabel = New System.Windows.Forms.Label()
        Me.TitleBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ShortNameBox = New System.Windows.Forms.TextBox()
        Me.ShortNameLabel = New System.Windows.Forms.Label()
        Me.FullNameBox = New System.Windows.Forms.TextBox()
        Me.FullNameLabel = New System.Windows.Forms.Label()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DeleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.AddButton = New DevExpress.XtraEditors.SimpleButton()
        Me.RecordGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DetailsGroup.SuspendLayout()
        CType(Me.PhotoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridMenu.SuspendLayout()
        CType(Me.RecordGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NoticeLabel
        '
        Me.NoticeLabel.AutoSize = True
        Me.NoticeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoticeLabel.ForeColor = System.Drawing.Color.Black
        Me.NoticeLabel.Location = New System.Drawing.Point(341, 500)
        Me.NoticeLabel.Name = "Label1"
        Me.NoticeLabel.Size = New System.Drawing.Size(59, 13)
        Me.NoticeLabel.TabIndex = 73
        Me.NoticeLabel.Text = "Label1"
        Me.NoticeLabel.Visible = False
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroup.Controls.Add(Me.OwnerWebBox)
        Me.DetailsGroup.Controls.Add(Me.OwnerEmailBox)
        Me.DetailsGroup.Controls.Add(Me.OwnerWebLabel)
        Me.DetailsGroup.Controls.Add(Me.OwnerEmailLabel)
        Me.DetailsGroup.Controls.Add(Me.LoginPasswordBox)
        Me.DetailsGroup.Controls.Add(Me.LoginNameBox)
        Me.DetailsGroup.Controls.Add(Me.LoginPasswordLabel)
        Me.DetailsGroup.Controls.Add(Me.LoginNameLabel)
        Me.DetailsGroup.Controls.Add(Me.SavePhotoButton)
        Me.DetailsGroup.Controls.Add(Me.PhotoCaptionLabel)
        Me.DetailsGroup.Controls.Add(Me.PhotoPathBox)
        Me.DetailsGroup.Controls.Add(Me.PhotoBox)
        Me.DetailsGroup.Controls.Add(Me.OwnerNameLabel)
        Me.DetailsGroup.Controls.Add(Me.OwnerAddressLabel)
        Me.DetailsGroup.Controls.Add(Me.OwnerPhoneLabel)
        Me.DetailsGroup.Controls.Add(Me.OwnerFaxLabel)
        Me.DetailsGroup.Controls.Add(Me.OwnerFaxBox)
        Me.DetailsGroup.Controls.Add(Me.OwnerPhoneBox)
        Me.DetailsGroup.Controls.Add(Me.OwnerAddressBox)
        Me.DetailsGroup.Controls.Add(Me.OwnerNameBox)
        Me.DetailsGroup.Controls.Add(Me.StatusBanner)
        Me.DetailsGroup.Controls.Add(Me.Remark5Box)
        Me.DetailsGroup.Controls.Add(Me.Remark4Box)
        Me.DetailsGroup.Controls.Add(Me.Remark3Box)
        Me.DetailsGroup.Controls.Add(Me.Remark2Box)
        Me.DetailsGroup.Controls.Add(Me.Remark1Box)
        Me.DetailsGroup.Controls.Add(Me.NationalIdBox)
        Me.DetailsGroup.Controls.Add(Me.NationalIdLabel)
        Me.DetailsGroup.Controls.Add(Me.DistrictBox)
        Me.DetailsGroup.Controls.Add(Me.DistrictLabel)
        Me.DetailsGroup.Controls.Add(Me.ReferenceLabel)
        Me.DetailsGroup.Controls.Add(Me.ReferenceBox)
        Me.DetailsGroup.Controls.Add(Me.ReferenceTypeLabel)
        Me.DetailsGroup.Controls.Add(Me.SecondaryRefBox)
        Me.DetailsGroup.Controls.Add(Me.AddressLineBox)
        Me.DetailsGroup.Controls.Add(Me.AddressLabel)
        Me.DetailsGroup.Controls.Add(Me.CodeHintLabel)
        Me.DetailsGroup.Controls.Add(Me.SerialNoBox)
        Me.DetailsGroup.Controls.Add(Me.SerialNoLabel)
        Me.DetailsGroup.Controls.Add(Me.EmailBox)
        Me.DetailsGroup.Controls.Add(Me.EmailLabel)
        Me.DetailsGroup.Controls.Add(Me.PhoneBox)
        Me.DetailsGroup.Controls.Add(Me.PhoneLabel)
        Me.DetailsGroup.Controls.Add(Me.MobileBox)
        Me.DetailsGroup.Controls.Add(Me.MobileLabel)
        Me.DetailsGroup.Controls.Add(Me.CityBox)
        Me.DetailsGroup.Controls.Add(Me.CityLabel)
        Me.DetailsGroup.Controls.Add(Me.GeneratedNoBox)
        Me.DetailsGroup.Controls.Add(Me.GeneratedNoLabel)
        Me.DetailsGroup.Controls.Add(Me.ProvinceBox)
        Me.DetailsGroup.Controls.Add(Me.ProvinceLabel)
        Me.DetailsGroup.Controls.Add(Me.TitleBox)
        Me.DetailsGroup.Controls.Add(Me.TitleLabel)
        Me.DetailsGroup.Controls.Add(Me.ShortNameBox)
        Me.DetailsGroup.Controls.Add(Me.ShortNameLabel)
        Me.DetailsGroup.Controls.Add(Me.FullNameBox)
        Me.DetailsGroup.Controls.Add(Me.FullNameLabel)
        Me.DetailsGroup.Controls.Add(Me.CodeBox)
        Me.DetailsGroup.Controls.Add(Me.CodeLabel)
        Me.DetailsGroup.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroup.Location = New System.Drawing.Point(9, 5)
        Me.DetailsGroup.Name = "GroupBox1"
        Me.DetailsGroup.Size = New System.Drawing.Size(1068, 397)
        Me.DetailsGroup.TabIndex = 1
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "Parametre Arışı"
        '
        'OwnerWebBox
        '
        Me.OwnerWebBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerWebBox.Location = New System.Drawing.Point(792, 147)
        Me.OwnerWebBox.MaxLength = 100
        Me.OwnerWebBox.Name = "TextBox43"
        Me.OwnerWebBox.Size = New System.Drawing.Size(119, 26)
        Me.OwnerWebBox.TabIndex = 23
        '
        'OwnerEmailBox
        '
        Me.OwnerEmailBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerEmailBox.Location = New System.Drawing.Point(568, 147)
        Me.OwnerEmailBox.MaxLength = 100
        Me.OwnerEmailBox.Name = "TextBox41"
        Me.OwnerEmailBox.Size = New System.Drawing.Size(135, 26)
        Me.OwnerEmailBox.TabIndex = 22
        '
        'OwnerWebLabel
        '
        Me.OwnerWebLabel.AutoSize = True
        Me.OwnerWebLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerWebLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerWebLabel.Location = New System.Drawing.Point(733, 151)
        Me.OwnerWebLabel.Name = "Label20"
        Me.OwnerWebLabel.Size = New System.Drawing.Size(55, 18)
        Me.OwnerWebLabel.TabIndex = 265
        Me.OwnerWebLabel.Text = "J.Ünvanı"
        '
        'OwnerEmailLabel
        '
        Me.OwnerEmailLabel.AutoSize = True
        Me.OwnerEmailLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerEmailLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerEmailLabel.Location = New System.Drawing.Point(481, 151)
        Me.OwnerEmailLabel.Name = "Label21"
        Me.OwnerEmailLabel.Size = New System.Drawing.Size(82, 18)
        Me.OwnerEmailLabel.TabIndex = 266
        Me.OwnerEmailLabel.Text = "Nəqliyyatçı"
        '
        'LoginPasswordBox
        '
        Me.LoginPasswordBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoginPasswordBox.Location = New System.Drawing.Point(320, 209)
        Me.LoginPasswordBox.MaxLength = 100
        Me.LoginPasswordBox.Name = "TextBox30"
        Me.LoginPasswordBox.Size = New System.Drawing.Size(140, 26)
        Me.LoginPasswordBox.TabIndex = 8
        Me.LoginPasswordBox.UseSystemPasswordChar = True
        '
        'LoginNameBox
        '
        Me.LoginNameBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoginNameBox.Location = New System.Drawing.Point(92, 209)
        Me.LoginNameBox.MaxLength = 100
        Me.LoginNameBox.Name = "TextBox31"
        Me.LoginNameBox.Size = New System.Drawing.Size(140, 26)
        Me.LoginNameBox.TabIndex = 7
        Me.LoginNameBox.UseSystemPasswordChar = False
        '
        'LoginPasswordLabel
        '
        Me.LoginPasswordLabel.AutoSize = True
        Me.LoginPasswordLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoginPasswordLabel.ForeColor = System.Drawing.Color.Black
        Me.LoginPasswordLabel.Location = New System.Drawing.Point(264, 213)
        Me.LoginPasswordLabel.Name = "Label18"
        Me.LoginPasswordLabel.Size = New System.Drawing.Size(49, 18)
        Me.LoginPasswordLabel.TabIndex = 261
        Me.LoginPasswordLabel.Text = "Parol"
        '
        'LoginNameLabel
        '
        Me.LoginNameLabel.AutoSize = True
        Me.LoginNameLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoginNameLabel.ForeColor = System.Drawing.Color.Black
        Me.LoginNameLabel.Location = New System.Drawing.Point(15, 213)
        Me.LoginNameLabel.Name = "Label19"
        Me.LoginNameLabel.Size = New System.Drawing.Size(67, 18)
        Me.LoginNameLabel.TabIndex = 262
        Me.LoginNameLabel.Text = "İstifadəçi"
        '
        'SavePhotoButton
        '
        Me.SavePhotoButton.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SavePhotoButton.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.SavePhotoButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SavePhotoButton.Location = New System.Drawing.Point(924, 200)
        Me.SavePhotoButton.Name = "Button4"
        Me.SavePhotoButton.Size = New System.Drawing.Size(130, 45)
        Me.SavePhotoButton.TabIndex = 30
        Me.SavePhotoButton.Text = "Bayraq seç"
        Me.SavePhotoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SavePhotoButton.UseVisualStyleBackColor = True
        Me.SavePhotoButton.Visible = False
        '
        'PhotoCaptionLabel
        '
        Me.PhotoCaptionLabel.AutoSize = True
        Me.PhotoCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhotoCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.PhotoCaptionLabel.Location = New System.Drawing.Point(921, 31)
        Me.PhotoCaptionLabel.Name = "Label13"
        Me.PhotoCaptionLabel.Size = New System.Drawing.Size(93, 18)
        Me.PhotoCaptionLabel.TabIndex = 258
        Me.PhotoCaptionLabel.Text = "Bayraq önizləmə"
        Me.PhotoCaptionLabel.Visible = False
        '
        'PhotoPathBox
        '
        Me.PhotoPathBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.PhotoPathBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhotoPathBox.Location = New System.Drawing.Point(924, 50)
        Me.PhotoPathBox.MaxLength = 500
        Me.PhotoPathBox.Name = "TextBox20"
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
        Me.PhotoBox.Name = "PictureBox3"
        Me.PhotoBox.Size = New System.Drawing.Size(130, 110)
        Me.PhotoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PhotoBox.TabIndex = 257
        Me.PhotoBox.TabStop = False
        Me.PhotoBox.Visible = False
        '
        'OwnerNameLabel
        '
        Me.OwnerNameLabel.AutoSize = True
        Me.OwnerNameLabel.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerNameLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerNameLabel.Location = New System.Drawing.Point(720, 120)
        Me.OwnerNameLabel.Name = "Label52"
        Me.OwnerNameLabel.Size = New System.Drawing.Size(68, 18)
        Me.OwnerNameLabel.TabIndex = 196
        Me.OwnerNameLabel.Text = "Səlahiyyət"
        '
        'OwnerAddressLabel
        '
        Me.OwnerAddressLabel.AutoSize = True
        Me.OwnerAddressLabel.Font = New System.Drawing.Font("Microsoft YaHei", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerAddressLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerAddressLabel.Location = New System.Drawing.Point(479, 120)
        Me.OwnerAddressLabel.Name = "Label51"
        Me.OwnerAddressLabel.Size = New System.Drawing.Size(84, 18)
        Me.OwnerAddressLabel.TabIndex = 195
        Me.OwnerAddressLabel.Text = "Təsis tarixi"
        '
        'OwnerPhoneLabel
        '
        Me.OwnerPhoneLabel.AutoSize = True
        Me.OwnerPhoneLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerPhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerPhoneLabel.Location = New System.Drawing.Point(480, 89)
        Me.OwnerPhoneLabel.Name = "Label50"
        Me.OwnerPhoneLabel.Size = New System.Drawing.Size(83, 18)
        Me.OwnerPhoneLabel.TabIndex = 194
        Me.OwnerPhoneLabel.Text = "Təsisçi firma"
        '
        'OwnerFaxLabel
        '
        Me.OwnerFaxLabel.AutoSize = True
        Me.OwnerFaxLabel.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerFaxLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerFaxLabel.Location = New System.Drawing.Point(486, 58)
        Me.OwnerFaxLabel.Name = "Label49"
        Me.OwnerFaxLabel.Size = New System.Drawing.Size(77, 18)
        Me.OwnerFaxLabel.TabIndex = 193
        Me.OwnerFaxLabel.Text = "Direktorluq"
        '
        'OwnerFaxBox
        '
        Me.OwnerFaxBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerFaxBox.Location = New System.Drawing.Point(792, 116)
        Me.OwnerFaxBox.MaxLength = 50
        Me.OwnerFaxBox.Name = "TextBox24"
        Me.OwnerFaxBox.Size = New System.Drawing.Size(119, 26)
        Me.OwnerFaxBox.TabIndex = 21
        '
        'OwnerPhoneBox
        '
        Me.OwnerPhoneBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerPhoneBox.Location = New System.Drawing.Point(568, 116)
        Me.OwnerPhoneBox.MaxLength = 50
        Me.OwnerPhoneBox.Name = "TextBox23"
        Me.OwnerPhoneBox.Size = New System.Drawing.Size(135, 26)
        Me.OwnerPhoneBox.TabIndex = 20
        '
        'OwnerAddressBox
        '
        Me.OwnerAddressBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerAddressBox.Location = New System.Drawing.Point(568, 85)
        Me.OwnerAddressBox.MaxLength = 50
        Me.OwnerAddressBox.Name = "TextBox22"
        Me.OwnerAddressBox.Size = New System.Drawing.Size(343, 26)
        Me.OwnerAddressBox.TabIndex = 19
        '
        'OwnerNameBox
        '
        Me.OwnerNameBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerNameBox.Location = New System.Drawing.Point(568, 54)
        Me.OwnerNameBox.MaxLength = 50
        Me.OwnerNameBox.Name = "TextBox21"
        Me.OwnerNameBox.Size = New System.Drawing.Size(343, 26)
        Me.OwnerNameBox.TabIndex = 18
        '
        'StatusBanner
        '
        Me.StatusBanner.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusBanner.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBanner.Location = New System.Drawing.Point(471, 211)
        Me.StatusBanner.Name = "Label37"
        Me.StatusBanner.Size = New System.Drawing.Size(440, 22)
        Me.StatusBanner.TabIndex = 188
        Me.StatusBanner.Text = "Rəhbərlar"
        Me.StatusBanner.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Remark5Box
        '
        Me.Remark5Box.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remark5Box.Location = New System.Drawing.Point(471, 364)
        Me.Remark5Box.MaxLength = 500
        Me.Remark5Box.Multiline = True
        Me.Remark5Box.Name = "ComboBox2"
        Me.Remark5Box.Size = New System.Drawing.Size(440, 26)
        Me.Remark5Box.TabIndex = 28
        '
        'Remark4Box
        '
        Me.Remark4Box.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remark4Box.Location = New System.Drawing.Point(471, 333)
        Me.Remark4Box.MaxLength = 500
        Me.Remark4Box.Multiline = True
        Me.Remark4Box.Name = "TextBox5"
        Me.Remark4Box.Size = New System.Drawing.Size(440, 26)
        Me.Remark4Box.TabIndex = 27
        '
        'Remark3Box
        '
        Me.Remark3Box.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remark3Box.Location = New System.Drawing.Point(471, 302)
        Me.Remark3Box.MaxLength = 500
        Me.Remark3Box.Multiline = True
        Me.Remark3Box.Name = "TextBox27"
        Me.Remark3Box.Size = New System.Drawing.Size(440, 26)
        Me.Remark3Box.TabIndex = 26
        '
        'Remark2Box
        '
        Me.Remark2Box.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remark2Box.Location = New System.Drawing.Point(471, 271)
        Me.Remark2Box.MaxLength = 500
        Me.Remark2Box.Multiline = True
        Me.Remark2Box.Name = "TextBox28"
        Me.Remark2Box.Size = New System.Drawing.Size(440, 26)
        Me.Remark2Box.TabIndex = 25
        '
        'Remark1Box
        '
        Me.Remark1Box.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remark1Box.Location = New System.Drawing.Point(471, 240)
        Me.Remark1Box.MaxLength = 500
        Me.Remark1Box.Multiline = True
        Me.Remark1Box.Name = "TextBox29"
        Me.Remark1Box.Size = New System.Drawing.Size(440, 26)
        Me.Remark1Box.TabIndex = 24
        '
        'NationalIdBox
        '
        Me.NationalIdBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NationalIdBox.Location = New System.Drawing.Point(320, 302)
        Me.NationalIdBox.MaxLength = 30
        Me.NationalIdBox.Name = "TextBox32"
        Me.NationalIdBox.Size = New System.Drawing.Size(140, 26)
        Me.NationalIdBox.TabIndex = 14
        '
        'NationalIdLabel
        '
        Me.NationalIdLabel.AutoSize = True
        Me.NationalIdLabel.Font = New System.Drawing.Font("Microsoft YaHei", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NationalIdLabel.ForeColor = System.Drawing.Color.Black
        Me.NationalIdLabel.Location = New System.Drawing.Point(257, 306)
        Me.NationalIdLabel.Name = "Label28"
        Me.NationalIdLabel.Size = New System.Drawing.Size(56, 18)
        Me.NationalIdLabel.TabIndex = 181
        Me.NationalIdLabel.Text = "Rəqəmi"
        '
        'DistrictBox
        '
        Me.DistrictBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DistrictBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistrictBox.Location = New System.Drawing.Point(320, 271)
        Me.DistrictBox.MaxLength = 30
        Me.DistrictBox.Name = "ComboBox1"
        Me.DistrictBox.Size = New System.Drawing.Size(139, 26)
        Me.DistrictBox.TabIndex = 12
        Me.DistrictBox.Tag = "obliqatory"
        '
        'DistrictLabel
        '
        Me.DistrictLabel.AutoSize = True
        Me.DistrictLabel.Font = New System.Drawing.Font("Microsoft YaHei", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistrictLabel.ForeColor = System.Drawing.Color.Black
        Me.DistrictLabel.Location = New System.Drawing.Point(256, 275)
        Me.DistrictLabel.Name = "Label55"
        Me.DistrictLabel.Size = New System.Drawing.Size(59, 18)
        Me.DistrictLabel.TabIndex = 173
        Me.DistrictLabel.Text = "Üçüncüsü"
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.Location = New System.Drawing.Point(15, 368)
        Me.ReferenceLabel.Name = "TextBox16"
        Me.ReferenceLabel.Size = New System.Drawing.Size(52, 18)
        Me.ReferenceLabel.TabIndex = 157
        Me.ReferenceLabel.Text = "Şəhərlər"
        '
        'ReferenceBox
        '
        Me.ReferenceBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ReferenceBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceBox.Location = New System.Drawing.Point(92, 364)
        Me.ReferenceBox.MaxLength = 30
        Me.ReferenceBox.Name = "Label26"
        Me.ReferenceBox.Size = New System.Drawing.Size(140, 26)
        Me.ReferenceBox.TabIndex = 16
        Me.ReferenceBox.Tag = ""
        '
        'ReferenceTypeLabel
        '
        Me.ReferenceTypeLabel.AutoSize = True
        Me.ReferenceTypeLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceTypeLabel.Location = New System.Drawing.Point(259, 368)
        Me.ReferenceTypeLabel.Name = "TextBox13"
        Me.ReferenceTypeLabel.Size = New System.Drawing.Size(49, 18)
        Me.ReferenceTypeLabel.TabIndex = 155
        Me.ReferenceTypeLabel.Text = "Ölkələr"
        '
        'SecondaryRefBox
        '
        Me.SecondaryRefBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SecondaryRefBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryRefBox.Location = New System.Drawing.Point(320, 364)
        Me.SecondaryRefBox.MaxLength = 50
        Me.SecondaryRefBox.Name = "Label27"
        Me.SecondaryRefBox.Size = New System.Drawing.Size(140, 26)
        Me.SecondaryRefBox.TabIndex = 17
        Me.SecondaryRefBox.Tag = ""
        '
        'AddressLineBox
        '
        Me.AddressLineBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AddressLineBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressLineBox.Location = New System.Drawing.Point(92, 333)
        Me.AddressLineBox.MaxLength = 50
        Me.AddressLineBox.Name = "Label35"
        Me.AddressLineBox.Size = New System.Drawing.Size(368, 26)
        Me.AddressLineBox.TabIndex = 15
        Me.AddressLineBox.Tag = ""
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Microsoft YaHei", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressLabel.Location = New System.Drawing.Point(15, 337)
        Me.AddressLabel.Name = "TextBox6"
        Me.AddressLabel.Size = New System.Drawing.Size(74, 18)
        Me.AddressLabel.TabIndex = 153
        Me.AddressLabel.Text = "Ünvanlar"
        '
        'CodeHintLabel
        '
        Me.CodeHintLabel.AutoSize = True
        Me.CodeHintLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeHintLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeHintLabel.Location = New System.Drawing.Point(120, 26)
        Me.CodeHintLabel.Name = "Label36"
        Me.CodeHintLabel.Size = New System.Drawing.Size(39, 18)
        Me.CodeHintLabel.TabIndex = 141
        Me.CodeHintLabel.Text = "Kodu"
        Me.CodeHintLabel.Visible = False
        '
        'SerialNoBox
        '
        Me.SerialNoBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialNoBox.Location = New System.Drawing.Point(92, 302)
        Me.SerialNoBox.MaxLength = 30
        Me.SerialNoBox.Name = "Label14"
        Me.SerialNoBox.Size = New System.Drawing.Size(140, 26)
        Me.SerialNoBox.TabIndex = 13
        '
        'SerialNoLabel
        '
        Me.SerialNoLabel.AutoSize = True
        Me.SerialNoLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialNoLabel.ForeColor = System.Drawing.Color.Black
        Me.SerialNoLabel.Location = New System.Drawing.Point(15, 306)
        Me.SerialNoLabel.Name = "Label22"
        Me.SerialNoLabel.Size = New System.Drawing.Size(53, 18)
        Me.SerialNoLabel.TabIndex = 53
        Me.SerialNoLabel.Text = "Mobil nv"
        '
        'EmailBox
        '
        Me.EmailBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailBox.Location = New System.Drawing.Point(92, 178)
        Me.EmailBox.MaxLength = 100
        Me.EmailBox.Name = "TextBox17"
        Me.EmailBox.Size = New System.Drawing.Size(367, 26)
        Me.EmailBox.TabIndex = 6
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Font = New System.Drawing.Font("Microsoft YaHei", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailLabel.ForeColor = System.Drawing.Color.Black
        Me.EmailLabel.Location = New System.Drawing.Point(15, 182)
        Me.EmailLabel.Name = "TextBox18"
        Me.EmailLabel.Size = New System.Drawing.Size(46, 18)
        Me.EmailLabel.TabIndex = 49
        Me.EmailLabel.Text = "Faktiki"
        '
        'PhoneBox
        '
        Me.PhoneBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneBox.Location = New System.Drawing.Point(92, 147)
        Me.PhoneBox.MaxLength = 30
        Me.PhoneBox.Name = "TextBox19"
        Me.PhoneBox.Size = New System.Drawing.Size(140, 26)
        Me.PhoneBox.TabIndex = 4
        '
        'PhoneLabel
        '
        Me.PhoneLabel.AutoSize = True
        Me.PhoneLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.Black
        Me.PhoneLabel.Location = New System.Drawing.Point(15, 151)
        Me.PhoneLabel.Name = "TextBox11"
        Me.PhoneLabel.Size = New System.Drawing.Size(53, 18)
        Me.PhoneLabel.TabIndex = 47
        Me.PhoneLabel.Text = "Qısaadı"
        '
        'MobileBox
        '
        Me.MobileBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileBox.Location = New System.Drawing.Point(320, 147)
        Me.MobileBox.MaxLength = 30
        Me.MobileBox.Name = "Label10"
        Me.MobileBox.Size = New System.Drawing.Size(140, 26)
        Me.MobileBox.TabIndex = 5
        '
        'MobileLabel
        '
        Me.MobileLabel.AutoSize = True
        Me.MobileLabel.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileLabel.ForeColor = System.Drawing.Color.Black
        Me.MobileLabel.Location = New System.Drawing.Point(256, 151)
        Me.MobileLabel.Name = "TextBox10"
        Me.MobileLabel.Size = New System.Drawing.Size(56, 18)
        Me.MobileLabel.TabIndex = 46
        Me.MobileLabel.Text = "Faks no"
        '
        'CityBox
        '
        Me.CityBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityBox.Location = New System.Drawing.Point(92, 271)
        Me.CityBox.MaxLength = 30
        Me.CityBox.Name = "TextBox9"
        Me.CityBox.Size = New System.Drawing.Size(140, 26)
        Me.CityBox.TabIndex = 11
        Me.CityBox.Tag = "obliqatory"
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityLabel.ForeColor = System.Drawing.Color.Black
        Me.CityLabel.Location = New System.Drawing.Point(15, 275)
        Me.CityLabel.Name = "Label3"
        Me.CityLabel.Size = New System.Drawing.Size(57, 18)
        Me.CityLabel.TabIndex = 45
        Me.CityLabel.Text = "Soyadı"
        '
        'GeneratedNoBox
        '
        Me.GeneratedNoBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.GeneratedNoBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GeneratedNoBox.Location = New System.Drawing.Point(320, 240)
        Me.GeneratedNoBox.MaxLength = 30
        Me.GeneratedNoBox.Name = "Label4"
        Me.GeneratedNoBox.ReadOnly = True
        Me.GeneratedNoBox.Size = New System.Drawing.Size(139, 26)
        Me.GeneratedNoBox.TabIndex = 10
        Me.GeneratedNoBox.Tag = "Tam"
        '
        'GeneratedNoLabel
        '
        Me.GeneratedNoLabel.AutoSize = True
        Me.GeneratedNoLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GeneratedNoLabel.ForeColor = System.Drawing.Color.Black
        Me.GeneratedNoLabel.Location = New System.Drawing.Point(273, 244)
        Me.GeneratedNoLabel.Name = "TextBox4"
        Me.GeneratedNoLabel.Size = New System.Drawing.Size(39, 18)
        Me.GeneratedNoLabel.TabIndex = 43
        Me.GeneratedNoLabel.Text = "Adı"
        '
        'ProvinceBox
        '
        Me.ProvinceBox.Font = New System.Drawing.Font("Microsoft YaHei", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinceBox.Location = New System.Drawing.Point(92, 240)
        Me.ProvinceBox.MaxLength = 30
        Me.ProvinceBox.Name = "Label5"
        Me.ProvinceBox.Size = New System.Drawing.Size(140, 26)
        Me.ProvinceBox.TabIndex = 9
        Me.ProvinceBox.Tag = "Kod"
        '
        'ProvinceLabel
        '
        Me.ProvinceLabel.AutoSize = True
        Me.ProvinceLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinceLabel.ForeColor = System.Drawing.Color.Black
        Me.ProvinceLabel.Location = New System.Drawing.Point(15, 244)
        Me.ProvinceLabel.Name = "TextBox2"
        Me.ProvinceLabel.Size = New System.Drawing.Size(31, 18)
        Me.ProvinceLabel.TabIndex = 39
        Me.ProvinceLabel.Text = "Kod"
        '
        'TitleBox
        '
        Me.TitleBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleBox.Location = New System.Drawing.Point(92, 116)
        Me.TitleBox.MaxLength = 100
        Me.TitleBox.Name = "TextBox1"
        Me.TitleBox.Size = New System.Drawing.Size(368, 26)
        Me.TitleBox.TabIndex = 3
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(15, 120)
        Me.TitleLabel.Name = "TextBox7"
        Me.TitleLabel.Size = New System.Drawing.Size(41, 18)
        Me.TitleLabel.TabIndex = 37
        Me.TitleLabel.Text = "Əlaqə"
        '
        'ShortNameBox
        '
        Me.ShortNameBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShortNameBox.Location = New System.Drawing.Point(92, 85)
        Me.ShortNameBox.MaxLength = 100
        Me.ShortNameBox.Name = "Label8"
        Me.ShortNameBox.Size = New System.Drawing.Size(368, 26)
        Me.ShortNameBox.TabIndex = 2
        '
        'ShortNameLabel
        '
        Me.ShortNameLabel.AutoSize = True
        Me.ShortNameLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShortNameLabel.ForeColor = System.Drawing.Color.Black
        Me.ShortNameLabel.Location = New System.Drawing.Point(15, 89)
        Me.ShortNameLabel.Name = "TextBox8"
        Me.ShortNameLabel.Size = New System.Drawing.Size(41, 18)
        Me.ShortNameLabel.TabIndex = 34
        Me.ShortNameLabel.Text = "Ünvan"
        '
        'FullNameBox
        '
        Me.FullNameBox.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FullNameBox.Location = New System.Drawing.Point(92, 54)
        Me.FullNameBox.MaxLength = 50
        Me.FullNameBox.Name = "TextBox3"
        Me.FullNameBox.Size = New System.Drawing.Size(368, 26)
        Me.FullNameBox.TabIndex = 1
        '
        'FullNameLabel
        '
        Me.FullNameLabel.AutoSize = True
        Me.FullNameLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FullNameLabel.ForeColor = System.Drawing.Color.Black
        Me.FullNameLabel.Location = New System.Drawing.Point(15, 58)
        Me.FullNameLabel.Name = "Label2"
        Me.FullNameLabel.Size = New System.Drawing.Size(44, 18)
        Me.FullNameLabel.TabIndex = 30
        Me.FullNameLabel.Text = "Adı *"
        '
        'CodeBox
        '
        Me.CodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(92, 23)
        Me.CodeBox.MaxLength = 10
        Me.CodeBox.Name = ""
        Me.CodeBox.Size = New System.Drawing.Size(140, 26)
        Me.CodeBox.TabIndex = 0
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(15, 26)
        Me.CodeLabel.Name = ""
        Me.CodeLabel.Size = New System.Drawing.Size(39, 18)
        Me.CodeLabel.TabIndex = 28
        Me.CodeLabel.Text = ""
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Appearance.Options.UseFont = True
        Me.CloseButton.ImageOptions.Image = CType(resources.GetObject("SimpleButton7.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(435, 566)
        Me.CloseButton.LookAndFeel.SkinName = "Blue"
        Me.CloseButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CloseButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CloseButton.Name = "SimpleButton7"
        Me.CloseButton.Size = New System.Drawing.Size(80, 32)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Text = "Çap et"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Appearance.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Appearance.Options.UseFont = True
        Me.CancelButton.ImageOptions.Image = CType(resources.GetObject("SimpleButton6.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(344, 566)
        Me.CancelButton.LookAndFeel.SkinName = "Blue"
        Me.CancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CancelButton.Name = "SimpleButton6"
        Me.CancelButton.Size = New System.Drawing.Size(85, 32)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "Dizayn et"
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Appearance.Options.UseFont = True
        Me.DeleteButton.Enabled = False
        Me.DeleteButton.ImageOptions.Image = CType(resources.GetObject("SimpleButton5.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(253, 566)
        Me.DeleteButton.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.DeleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.DeleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DeleteButton.Name = "SimpleButton5"
        Me.DeleteButton.Size = New System.Drawing.Size(85, 32)
        Me.DeleteButton.TabIndex = 4
        Me.DeleteButton.Text = "İstifadə et"
        Me.DeleteButton.Visible = False
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Appearance.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Appearance.Options.UseFont = True
        Me.SaveButton.ImageOptions.Image = CType(resources.GetObject("SimpleButton4.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(172, 566)
        Me.SaveButton.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.SaveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SaveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SaveButton.Name = "SimpleButton4"
        Me.SaveButton.Size = New System.Drawing.Size(75, 32)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "Əməliyyat"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(91, 566)
        Me.EditButton.LookAndFeel.SkinName = "Blue"
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "SimpleButton3"
        Me.EditButton.Size = New System.Drawing.Size(75, 32)
        Me.EditButton.TabIndex = 2
        Me.EditButton.Text = "Geri"
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Appearance.Options.UseFont = True
        Me.AddButton.Enabled = False
        Me.AddButton.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(10, 566)
        Me.AddButton.LookAndFeel.SkinName = "Metropolis"
        Me.AddButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.AddButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AddButton.Name = "SimpleButton2"
        Me.AddButton.Size = New System.Drawing.Size(75, 32)
        Me.AddButton.TabIndex = 0
        Me.AddButton.Text = "Ələvə et"
        '
        'RecordGrid
        '
        Me.RecordGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RecordGrid.ContextMenuStrip = Me.GridMenu
        Me.RecordGrid.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.RecordGrid.Location = New System.Drawing.Point(9, 409)
        Me.RecordGrid.LookAndFeel.SkinName = "Coffee"
        Me.RecordGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RecordGrid.MainView = Me.RecordGridView
        Me.RecordGrid.Name = "GridControl1"
        Me.RecordGrid.Size = New System.Drawing.Size(1068, 151)
        Me.RecordGrid.TabIndex = 7
        Me.RecordGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.RecordGridView})
        '
        'GridMenu
        '
        Me.GridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem})
        Me.GridMenu.Name = "ContextMenuStrip1"
        Me.GridMenu.Size = New System.Drawing.Size(138, 26)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ToolStripMenuItem7"
        Me.ExportMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.ExportMenuItem.Text = "Sütunu göstər"
        '
        'RecordGridView
        '
        Me.RecordGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.RecordGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.RecordGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RecordGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.RecordGridView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.RecordGridView.Appearance.Row.Options.UseFont = True
        Me.RecordGridView.GridControl = Me.RecordGrid
        Me.RecordGridView.GroupPanelText = "İki dəfə kliklə qrupla"
        Me.RecordGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.RecordGridView.Name = "GridView1"
        Me.RecordGridView.OptionsBehavior.Editable = False
        Me.RecordGridView.OptionsCustomization.AllowGroup = False
        Me.RecordGridView.OptionsMenu.EnableFooterMenu = False
        Me.RecordGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.RecordGridView.OptionsView.ShowAutoFilterRow = True
        Me.RecordGridView.OptionsView.ShowFooter = True
        Me.RecordGridView.OptionsView.ShowGroupPanel = False
        '
        'RecordForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 605)
        Me.Controls.Add(Me.NoticeLabel)
        Me.Controls.Add(Me.RecordGrid)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.DetailsGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ucParametr_01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parametr əlavə və ya düzəliş etmək"
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        CType(Me.PhotoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecordGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridMenu.ResumeLayout(False)
        CType(Me.RecordGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NoticeLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents EmailBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents PhoneBox As System.Windows.Forms.TextBox
    Friend WithEvents PhoneLabel As System.Windows.Forms.Label
    Friend WithEvents MobileBox As System.Windows.Forms.TextBox
    Friend WithEvents MobileLabel As System.Windows.Forms.Label
    Friend WithEvents CityBox As System.Windows.Forms.TextBox
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents GeneratedNoBox As System.Windows.Forms.TextBox
    Friend WithEvents GeneratedNoLabel As System.Windows.Forms.Label
    Friend WithEvents ProvinceBox As System.Windows.Forms.TextBox
    Friend WithEvents ProvinceLabel As System.Windows.Forms.Label
    Friend WithEvents TitleBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ShortNameBox As System.Windows.Forms.TextBox
    Friend WithEvents ShortNameLabel As System.Windows.Forms.Label
    Friend WithEvents FullNameBox As System.Windows.Forms.TextBox
    Friend WithEvents FullNameLabel As System.Windows.Forms.Label
    Friend WithEvents CodeBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents SerialNoBox As System.Windows.Forms.TextBox
    Friend WithEvents SerialNoLabel As System.Windows.Forms.Label
    Friend WithEvents CodeHintLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceBox As System.Windows.Forms.TextBox
    Friend WithEvents ReferenceTypeLabel As System.Windows.Forms.Label
    Friend WithEvents SecondaryRefBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressLineBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents DistrictBox As System.Windows.Forms.TextBox
    Friend WithEvents DistrictLabel As System.Windows.Forms.Label
    Friend WithEvents NationalIdBox As System.Windows.Forms.TextBox
    Friend WithEvents NationalIdLabel As System.Windows.Forms.Label
    Friend WithEvents Remark5Box As System.Windows.Forms.TextBox
    Friend WithEvents Remark4Box As System.Windows.Forms.TextBox
    Friend WithEvents Remark3Box As System.Windows.Forms.TextBox
    Friend WithEvents Remark2Box As System.Windows.Forms.TextBox
    Friend WithEvents Remark1Box As System.Windows.Forms.TextBox
    Friend WithEvents StatusBanner As System.Windows.Forms.Label
    Friend WithEvents OwnerFaxBox As System.Windows.Forms.TextBox
    Friend WithEvents OwnerPhoneBox As System.Windows.Forms.TextBox
    Friend WithEvents OwnerAddressBox As System.Windows.Forms.TextBox
    Friend WithEvents OwnerNameBox As System.Windows.Forms.TextBox
    Friend WithEvents OwnerNameLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerAddressLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerPhoneLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerFaxLabel As System.Windows.Forms.Label
    Friend WithEvents PhotoCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents PhotoPathBox As System.Windows.Forms.TextBox
    Friend WithEvents PhotoBox As System.Windows.Forms.PictureBox
    Friend WithEvents SavePhotoButton As System.Windows.Forms.Button
    Friend WithEvents OwnerWebBox As System.Windows.Forms.TextBox
    Friend WithEvents OwnerEmailBox As System.Windows.Forms.TextBox
    Friend WithEvents OwnerWebLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerEmailLabel As System.Windows.Forms.Label
    Friend WithEvents LoginPasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents LoginNameBox As System.Windows.Forms.TextBox
    Friend WithEvents LoginPasswordLabel As System.Windows.Forms.Label
    Friend WithEvents LoginNameLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AddButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RecordGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents RecordGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

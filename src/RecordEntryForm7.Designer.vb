<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEntryForm7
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEntryForm7))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordIdLabel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.CountryBox = New System.Windows.Forms.TextBox()
        Me.ProvinceLabel = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.ComboBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.GenderBox = New System.Windows.Forms.ComboBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.ShortNameLabel = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.RegisterNumberBox = New System.Windows.Forms.TextBox()
        Me.RegisterNumberLabel = New System.Windows.Forms.Label()
        Me.OwnerBox = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(231, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(230, 22)
        Me.ToolStripMenuItem1.Text = "Edit Data"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(230, 22)
        Me.ToolStripMenuItem2.Text = "Refresh"
        '
        'RecordIdLabel
        '
        Me.RecordIdLabel.AutoSize = True
        Me.RecordIdLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordIdLabel.ForeColor = System.Drawing.Color.Black
        Me.RecordIdLabel.Location = New System.Drawing.Point(346, 480)
        Me.RecordIdLabel.Name = "RecordIdLabel"
        Me.RecordIdLabel.Size = New System.Drawing.Size(58, 13)
        Me.RecordIdLabel.TabIndex = 73
        Me.RecordIdLabel.Text = "CrudeCost"
        Me.RecordIdLabel.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.CountryBox)
        Me.GroupBox1.Controls.Add(Me.ProvinceLabel)
        Me.GroupBox1.Controls.Add(Me.ComboBox9)
        Me.GroupBox1.Controls.Add(Me.TextBox25)
        Me.GroupBox1.Controls.Add(Me.AmountLabel)
        Me.GroupBox1.Controls.Add(Me.TextBox52)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.TextBox27)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.ComboBox8)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.TextBox36)
        Me.GroupBox1.Controls.Add(Me.TextBox17)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox24)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox37)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.TextBox35)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.TextBox49)
        Me.GroupBox1.Controls.Add(Me.Label65)
        Me.GroupBox1.Controls.Add(Me.TextBox50)
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.TextBox48)
        Me.GroupBox1.Controls.Add(Me.Label63)
        Me.GroupBox1.Controls.Add(Me.GenderBox)
        Me.GroupBox1.Controls.Add(Me.TextBox46)
        Me.GroupBox1.Controls.Add(Me.Label62)
        Me.GroupBox1.Controls.Add(Me.TextBox45)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.Label60)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.ComboBox5)
        Me.GroupBox1.Controls.Add(Me.TextBox20)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.TextBox41)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.TextBox30)
        Me.GroupBox1.Controls.Add(Me.ShortNameLabel)
        Me.GroupBox1.Controls.Add(Me.TextBox28)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.TextBox31)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.RegisterNumberBox)
        Me.GroupBox1.Controls.Add(Me.RegisterNumberLabel)
        Me.GroupBox1.Controls.Add(Me.OwnerBox)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.AddressBox)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.TextBox42)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.TextBox22)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(971, 378)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vendor"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(488, 27)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(35, 18)
        Me.Label46.TabIndex = 184
        Me.Label46.Text = "CPO"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"DO & BKP FPU", "DO & BKP BIODIESEL"})
        Me.ComboBox2.Location = New System.Drawing.Point(571, 23)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(59, 23)
        Me.ComboBox2.TabIndex = 22
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(766, 23)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(133, 22)
        Me.CheckBox1.TabIndex = 34
        Me.CheckBox1.Text = "Active / NonAktif"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(12, 298)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(54, 18)
        Me.Label43.TabIndex = 180
        Me.Label43.Text = "Kelurahan"
        '
        'CountryBox
        '
        Me.CountryBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CountryBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryBox.Location = New System.Drawing.Point(314, 294)
        Me.CountryBox.MaxLength = 30
        Me.CountryBox.Name = "CountryBox"
        Me.CountryBox.Size = New System.Drawing.Size(140, 23)
        Me.CountryBox.TabIndex = 17
        Me.CountryBox.Tag = "S"
        '
        'ProvinceLabel
        '
        Me.ProvinceLabel.AutoSize = True
        Me.ProvinceLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinceLabel.Location = New System.Drawing.Point(246, 271)
        Me.ProvinceLabel.Name = "ProvinceLabel"
        Me.ProvinceLabel.Size = New System.Drawing.Size(59, 18)
        Me.ProvinceLabel.TabIndex = 178
        Me.ProvinceLabel.Text = "Zip Code"
        '
        'ComboBox9
        '
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"", "", ""})
        Me.ComboBox9.Location = New System.Drawing.Point(314, 267)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(140, 23)
        Me.ComboBox9.TabIndex = 16
        '
        'TextBox25
        '
        Me.TextBox25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(571, 50)
        Me.TextBox25.MaxLength = 15
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(169, 23)
        Me.TextBox25.TabIndex = 23
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(488, 54)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(81, 18)
        Me.AmountLabel.TabIndex = 176
        Me.AmountLabel.Text = "Price Group"
        '
        'TextBox52
        '
        Me.TextBox52.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.Location = New System.Drawing.Point(314, 240)
        Me.TextBox52.MaxLength = 30
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(140, 23)
        Me.TextBox52.TabIndex = 15
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(12, 271)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(57, 18)
        Me.Label48.TabIndex = 174
        Me.Label48.Text = "Provinsi"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(269, 27)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(37, 18)
        Me.Label47.TabIndex = 173
        Me.Label47.Text = "Type"
        '
        'TextBox27
        '
        Me.TextBox27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.FormattingEnabled = True
        Me.TextBox27.Items.AddRange(New Object() {"COMMISION", "COMPANY", "DEALER", "MANAGER", "VENDOR"})
        Me.TextBox27.Location = New System.Drawing.Point(314, 23)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(140, 23)
        Me.TextBox27.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(266, 353)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(43, 18)
        Me.Label45.TabIndex = 171
        Me.Label45.Text = "MAHA"
        '
        'ComboBox8
        '
        Me.ComboBox8.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(314, 349)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(140, 23)
        Me.ComboBox8.TabIndex = 21
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(12, 353)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(67, 18)
        Me.Label39.TabIndex = 169
        Me.Label39.Text = "Hari Kerja"
        '
        'TextBox36
        '
        Me.TextBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.FormattingEnabled = True
        Me.TextBox36.Items.AddRange(New Object() {"", "", ""})
        Me.TextBox36.Location = New System.Drawing.Point(86, 349)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(140, 23)
        Me.TextBox36.TabIndex = 20
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(571, 346)
        Me.TextBox17.MaxLength = 50
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(328, 23)
        Me.TextBox17.TabIndex = 33
        Me.TextBox17.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(488, 350)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 18)
        Me.Label4.TabIndex = 167
        Me.Label4.Text = "Email PIC"
        '
        'TextBox24
        '
        Me.TextBox24.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(571, 319)
        Me.TextBox24.MaxLength = 50
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(328, 23)
        Me.TextBox24.TabIndex = 32
        Me.TextBox24.Tag = ""
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(488, 323)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(79, 18)
        Me.Label44.TabIndex = 166
        Me.Label44.Text = "Office Email"
        '
        'TextBox3
        '
        Me.TextBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(571, 292)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(328, 23)
        Me.TextBox3.TabIndex = 31
        Me.TextBox3.Tag = ""
        '
        'TextBox37
        '
        Me.TextBox37.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(571, 240)
        Me.TextBox37.MaxLength = 250
        Me.TextBox37.Multiline = True
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(328, 47)
        Me.TextBox37.TabIndex = 30
        Me.TextBox37.Tag = ""
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(488, 244)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 18)
        Me.Label32.TabIndex = 162
        Me.Label32.Text = "OWNER 1"
        '
        'TextBox35
        '
        Me.TextBox35.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(571, 212)
        Me.TextBox35.MaxLength = 50
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(328, 23)
        Me.TextBox35.TabIndex = 29
        Me.TextBox35.Tag = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(488, 216)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(78, 18)
        Me.Label27.TabIndex = 161
        Me.Label27.Text = "OFFICE TEL"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(488, 296)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 18)
        Me.Label22.TabIndex = 158
        Me.Label22.Text = "Mobile OWNER"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(707, 162)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 18)
        Me.Label29.TabIndex = 157
        Me.Label29.Text = "NO TDP"
        '
        'TextBox49
        '
        Me.TextBox49.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(769, 158)
        Me.TextBox49.MaxLength = 30
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(130, 23)
        Me.TextBox49.TabIndex = 27
        Me.TextBox49.Tag = ""
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(488, 81)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(56, 18)
        Me.Label65.TabIndex = 156
        Me.Label65.Text = "Rating"
        '
        'TextBox50
        '
        Me.TextBox50.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox50.Enabled = False
        Me.TextBox50.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox50.Location = New System.Drawing.Point(571, 77)
        Me.TextBox50.MaxLength = 30
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(59, 23)
        Me.TextBox50.TabIndex = 24
        Me.TextBox50.Tag = ""
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(488, 189)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(34, 18)
        Me.Label64.TabIndex = 155
        Me.Label64.Text = "FAX"
        '
        'TextBox48
        '
        Me.TextBox48.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox48.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.Location = New System.Drawing.Point(571, 185)
        Me.TextBox48.MaxLength = 30
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(130, 23)
        Me.TextBox48.TabIndex = 28
        Me.TextBox48.Tag = ""
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(488, 162)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(61, 18)
        Me.Label63.TabIndex = 154
        Me.Label63.Text = "Category"
        '
        'GenderBox
        '
        Me.GenderBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenderBox.FormattingEnabled = True
        Me.GenderBox.Items.AddRange(New Object() {"", "UE TOP 10", "TBK", "PERORANGAN"})
        Me.GenderBox.Location = New System.Drawing.Point(571, 158)
        Me.GenderBox.Name = "GenderBox"
        Me.GenderBox.Size = New System.Drawing.Size(130, 23)
        Me.GenderBox.TabIndex = 26
        '
        'TextBox46
        '
        Me.TextBox46.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox46.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(571, 131)
        Me.TextBox46.MaxLength = 50
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(328, 23)
        Me.TextBox46.TabIndex = 25
        Me.TextBox46.Tag = ""
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(488, 135)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(77, 18)
        Me.Label62.TabIndex = 153
        Me.Label62.Text = "Telephone"
        '
        'TextBox45
        '
        Me.TextBox45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.Location = New System.Drawing.Point(314, 158)
        Me.TextBox45.MaxLength = 10
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(140, 23)
        Me.TextBox45.TabIndex = 7
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(248, 162)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(65, 18)
        Me.Label61.TabIndex = 147
        Me.Label61.Text = "NPWP No"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(236, 326)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(73, 18)
        Me.Label60.TabIndex = 145
        Me.Label60.Text = "NPWP Date"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Checked = False
        Me.DateTimePicker1.CustomFormat = "dd-MMMM-yyyy"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(314, 322)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowCheckBox = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(140, 23)
        Me.DateTimePicker1.TabIndex = 19
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(12, 326)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(70, 18)
        Me.Label58.TabIndex = 143
        Me.Label58.Text = "NIB Date"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Checked = False
        Me.DateTimePicker2.CustomFormat = "dd-MMMM-yyyy"
        Me.DateTimePicker2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(86, 322)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowCheckBox = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(140, 23)
        Me.DateTimePicker2.TabIndex = 18
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(163, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 18)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Level"
        Me.Label28.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(86, 294)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(140, 23)
        Me.TextBox1.TabIndex = 14
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(253, 298)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 18)
        Me.Label25.TabIndex = 53
        Me.Label25.Text = "Plan Load"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(12, 81)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 18)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "GROUP"
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(86, 77)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(368, 23)
        Me.ComboBox5.TabIndex = 3
        '
        'TextBox20
        '
        Me.TextBox20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(314, 185)
        Me.TextBox20.MaxLength = 100
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(140, 23)
        Me.TextBox20.TabIndex = 9
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(263, 189)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(47, 18)
        Me.Label55.TabIndex = 49
        Me.Label55.Text = "Toleran"
        '
        'TextBox41
        '
        Me.TextBox41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(86, 158)
        Me.TextBox41.MaxLength = 10
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(140, 23)
        Me.TextBox41.TabIndex = 6
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(12, 162)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(65, 18)
        Me.Label56.TabIndex = 48
        Me.Label56.Text = "TOP/LOP"
        '
        'TextBox30
        '
        Me.TextBox30.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(86, 185)
        Me.TextBox30.MaxLength = 30
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(140, 23)
        Me.TextBox30.TabIndex = 8
        '
        'ShortNameLabel
        '
        Me.ShortNameLabel.AutoSize = True
        Me.ShortNameLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShortNameLabel.ForeColor = System.Drawing.Color.Black
        Me.ShortNameLabel.Location = New System.Drawing.Point(12, 189)
        Me.ShortNameLabel.Name = "ShortNameLabel"
        Me.ShortNameLabel.Size = New System.Drawing.Size(53, 18)
        Me.ShortNameLabel.TabIndex = 47
        Me.ShortNameLabel.Text = "VENDOR"
        '
        'TextBox28
        '
        Me.TextBox28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(314, 212)
        Me.TextBox28.MaxLength = 30
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(140, 23)
        Me.TextBox28.TabIndex = 11
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(252, 216)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(58, 18)
        Me.Label36.TabIndex = 46
        Me.Label36.Text = "COA AP"
        '
        'TextBox31
        '
        Me.TextBox31.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(86, 267)
        Me.TextBox31.MaxLength = 30
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(140, 23)
        Me.TextBox31.TabIndex = 13
        Me.TextBox31.Tag = "S"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(253, 244)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 18)
        Me.Label30.TabIndex = 45
        Me.Label30.Text = "OF STR"
        '
        'RegisterNumberBox
        '
        Me.RegisterNumberBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.RegisterNumberBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterNumberBox.Location = New System.Drawing.Point(86, 240)
        Me.RegisterNumberBox.MaxLength = 30
        Me.RegisterNumberBox.Name = "RegisterNumberBox"
        Me.RegisterNumberBox.ReadOnly = True
        Me.RegisterNumberBox.Size = New System.Drawing.Size(140, 23)
        Me.RegisterNumberBox.TabIndex = 12
        Me.RegisterNumberBox.Tag = "New"
        '
        'RegisterNumberLabel
        '
        Me.RegisterNumberLabel.AutoSize = True
        Me.RegisterNumberLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterNumberLabel.ForeColor = System.Drawing.Color.Black
        Me.RegisterNumberLabel.Location = New System.Drawing.Point(12, 244)
        Me.RegisterNumberLabel.Name = "RegisterNumberLabel"
        Me.RegisterNumberLabel.Size = New System.Drawing.Size(40, 18)
        Me.RegisterNumberLabel.TabIndex = 43
        Me.RegisterNumberLabel.Text = "Kode"
        '
        'OwnerBox
        '
        Me.OwnerBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerBox.Location = New System.Drawing.Point(86, 212)
        Me.OwnerBox.MaxLength = 30
        Me.OwnerBox.Name = "OwnerBox"
        Me.OwnerBox.Size = New System.Drawing.Size(140, 23)
        Me.OwnerBox.TabIndex = 10
        Me.OwnerBox.Tag = "N"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(12, 216)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(32, 18)
        Me.Label33.TabIndex = 39
        Me.Label33.Text = "KPT"
        '
        'AddressBox
        '
        Me.AddressBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressBox.Location = New System.Drawing.Point(86, 131)
        Me.AddressBox.MaxLength = 100
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.Size = New System.Drawing.Size(368, 23)
        Me.AddressBox.TabIndex = 5
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(12, 135)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 18)
        Me.Label34.TabIndex = 37
        Me.Label34.Text = "Alamat"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(86, 104)
        Me.TextBox7.MaxLength = 100
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(368, 23)
        Me.TextBox7.TabIndex = 4
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(12, 108)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 18)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "BIRM"
        '
        'TextBox42
        '
        Me.TextBox42.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(86, 50)
        Me.TextBox42.MaxLength = 50
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(368, 23)
        Me.TextBox42.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(12, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 18)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Nama"
        '
        'TextBox22
        '
        Me.TextBox22.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox22.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(86, 23)
        Me.TextBox22.MaxLength = 10
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(140, 23)
        Me.TextBox22.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(12, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 18)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Kode"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(900, 551)
        Me.SimpleButton2.LookAndFeel.SkinName = "Sharp Plus"
        Me.SimpleButton2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(77, 25)
        Me.SimpleButton2.TabIndex = 7
        Me.SimpleButton2.Text = "Save"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(374, 551)
        Me.SimpleButton3.LookAndFeel.SkinName = "Sharp Plus"
        Me.SimpleButton3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(66, 25)
        Me.SimpleButton3.TabIndex = 6
        Me.SimpleButton3.Text = "Reject"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.ImageOptions.Image = CType(resources.GetObject("SimpleButton4.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton4.Location = New System.Drawing.Point(298, 551)
        Me.SimpleButton4.LookAndFeel.SkinName = "Sharp"
        Me.SimpleButton4.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(71, 25)
        Me.SimpleButton4.TabIndex = 5
        Me.SimpleButton4.Text = "Print"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.ImageOptions.Image = CType(resources.GetObject("SimpleButton6.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton6.Location = New System.Drawing.Point(220, 551)
        Me.SimpleButton6.LookAndFeel.SkinName = "Sharp Plus"
        Me.SimpleButton6.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(73, 25)
        Me.SimpleButton6.TabIndex = 4
        Me.SimpleButton6.Text = "Delete"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(148, 551)
        Me.SimpleButton1.LookAndFeel.SkinName = "Sharp"
        Me.SimpleButton1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(66, 25)
        Me.SimpleButton1.TabIndex = 3
        Me.SimpleButton1.Text = "Edit"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton7.Appearance.Options.UseFont = True
        Me.SimpleButton7.ImageOptions.Image = CType(resources.GetObject("SimpleButton7.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton7.Location = New System.Drawing.Point(77, 551)
        Me.SimpleButton7.LookAndFeel.SkinName = "Hybrid"
        Me.SimpleButton7.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(66, 25)
        Me.SimpleButton7.TabIndex = 2
        Me.SimpleButton7.Text = "New"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.ImageOptions.Image = CType(resources.GetObject("SimpleButton5.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton5.Location = New System.Drawing.Point(6, 551)
        Me.SimpleButton5.LookAndFeel.SkinName = "Sharp Plus"
        Me.SimpleButton5.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(66, 25)
        Me.SimpleButton5.TabIndex = 0
        Me.SimpleButton5.Text = "View"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GridControl1.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.GridControl1.Location = New System.Drawing.Point(6, 382)
        Me.GridControl1.LookAndFeel.SkinName = "VS2010"
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(971, 163)
        Me.GridControl1.TabIndex = 8
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupPanelText = "Search"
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
        'RecordEntryForm7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 581)
        Me.Controls.Add(Me.RecordIdLabel)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.SimpleButton4)
        Me.Controls.Add(Me.SimpleButton6)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton7)
        Me.Controls.Add(Me.SimpleButton5)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordEntryForm7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Data Vendor"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.TextBox20.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.TextBox20.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox20.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox41.KeyPress, AddressOf Me.Number_KeyPress
        AddHandler Me.TextBox41.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox41.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox30.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.TextBox30.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox30.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox28.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.TextBox28.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox28.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox31.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.TextBox31.KeyDown, AddressOf Me.Lookup_KeyDown
        AddHandler Me.TextBox31.DoubleClick, AddressOf Me.Lookup_DoubleClick
        AddHandler Me.TextBox31.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox31.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.RegisterNumberBox.KeyPress, AddressOf Me.RegisterNumberBox_KeyPress
        AddHandler Me.RegisterNumberBox.KeyDown, AddressOf Me.Lookup_KeyDown
        AddHandler Me.RegisterNumberBox.DoubleClick, AddressOf Me.Lookup_DoubleClick
        AddHandler Me.RegisterNumberBox.Validating, AddressOf Me.RegisterNumberBox_Validating
        AddHandler Me.OwnerBox.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.OwnerBox.KeyDown, AddressOf Me.Lookup_KeyDown
        AddHandler Me.OwnerBox.DoubleClick, AddressOf Me.Lookup_DoubleClick
        AddHandler Me.OwnerBox.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.OwnerBox.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.AddressBox.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.AddressBox.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.AddressBox.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox7.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.TextBox7.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox7.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox42.KeyPress, AddressOf Me.TextBox42_KeyPress
        AddHandler Me.TextBox42.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox42.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox22.KeyPress, AddressOf Me.TextBox22_KeyPress
        AddHandler Me.TextBox22.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox22.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.ComboBox5.KeyPress, AddressOf Me.Combo_KeyPress
        AddHandler Me.ComboBox5.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.ComboBox5.Validating, AddressOf Me.ComboBox5_Validating
        AddHandler Me.TextBox1.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.TextBox1.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox1.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.DateTimePicker1.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.DateTimePicker2.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.TextBox45.KeyPress, AddressOf Me.Number_KeyPress
        AddHandler Me.TextBox45.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox45.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox17.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox17.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox24.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox24.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox3.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox3.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox37.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox37.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox35.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox35.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox49.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox49.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox50.KeyPress, AddressOf Me.Decimal_KeyPress
        AddHandler Me.TextBox50.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox50.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox48.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox48.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.GenderBox.KeyPress, AddressOf Me.Combo_KeyPress
        AddHandler Me.GenderBox.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.TextBox46.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox46.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.ComboBox8.KeyPress, AddressOf Me.Combo_KeyPress
        AddHandler Me.ComboBox8.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.TextBox36.KeyPress, AddressOf Me.Combo_KeyPress
        AddHandler Me.TextBox36.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.TextBox27.KeyPress, AddressOf Me.Combo_KeyPress
        AddHandler Me.TextBox27.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.TextBox52.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.TextBox52.Validating, AddressOf Me.TextBox52_Validating
        AddHandler Me.TextBox52.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox52.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.TextBox25.KeyPress, AddressOf Me.Decimal_KeyPress
        AddHandler Me.TextBox25.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.TextBox25.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.ComboBox9.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.ComboBox9.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.CountryBox.KeyPress, AddressOf Me.TextBox_KeyPress
        AddHandler Me.CountryBox.Enter, AddressOf Me.ControlLib_GotFocus
        AddHandler Me.CountryBox.Leave, AddressOf Me.ControlLib_LostFocus
        AddHandler Me.ToolStripMenuItem1.Click, AddressOf Me.SimpleButton7_Click
        AddHandler Me.ToolStripMenuItem2.Click, AddressOf Me.ToolStripMenuItem2_Click
        AddHandler Me.OpenFileDialog1.FileOk, AddressOf Me.OpenFileDialog1_FileOk
        AddHandler Me.ComboBox2.KeyPress, AddressOf Me.Combo_KeyPress
        AddHandler Me.ComboBox2.Enter, AddressOf Me.Combo_Enter
        AddHandler Me.SimpleButton2.Click, AddressOf Me.SimpleButton2_Click
        AddHandler Me.SimpleButton3.Click, AddressOf Me.SimpleButton3_Click
        AddHandler Me.SimpleButton4.Click, AddressOf Me.SimpleButton4_Click
        AddHandler Me.SimpleButton6.Click, AddressOf Me.SimpleButton6_Click
        AddHandler Me.SimpleButton1.Click, AddressOf Me.SimpleButton1_Click
        AddHandler Me.SimpleButton7.Click, AddressOf Me.SimpleButton7_Click
        AddHandler Me.SimpleButton5.Click, AddressOf Me.SimpleButton5_Click
        AddHandler Me.GridView1.Click, AddressOf Me.GridView1_Click
        AddHandler Me.GridView1.DoubleClick, AddressOf Me.GridView1_DoubleClick
        AddHandler Me.GridView1.KeyUp, AddressOf Me.GridView1_KeyUp
        AddHandler Me.GridView1.KeyDown, AddressOf Me.GridView1_KeyDown
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend RecordIdLabel As System.Windows.Forms.Label
    Friend GroupBox1 As System.Windows.Forms.GroupBox
    Friend TextBox20 As System.Windows.Forms.TextBox
    Friend Label55 As System.Windows.Forms.Label
    Friend TextBox41 As System.Windows.Forms.TextBox
    Friend Label56 As System.Windows.Forms.Label
    Friend TextBox30 As System.Windows.Forms.TextBox
    Friend ShortNameLabel As System.Windows.Forms.Label
    Friend TextBox28 As System.Windows.Forms.TextBox
    Friend Label36 As System.Windows.Forms.Label
    Friend TextBox31 As System.Windows.Forms.TextBox
    Friend Label30 As System.Windows.Forms.Label
    Friend RegisterNumberBox As System.Windows.Forms.TextBox
    Friend RegisterNumberLabel As System.Windows.Forms.Label
    Friend OwnerBox As System.Windows.Forms.TextBox
    Friend Label33 As System.Windows.Forms.Label
    Friend AddressBox As System.Windows.Forms.TextBox
    Friend Label34 As System.Windows.Forms.Label
    Friend TextBox7 As System.Windows.Forms.TextBox
    Friend Label37 As System.Windows.Forms.Label
    Friend TextBox42 As System.Windows.Forms.TextBox
    Friend Label17 As System.Windows.Forms.Label
    Friend TextBox22 As System.Windows.Forms.TextBox
    Friend Label18 As System.Windows.Forms.Label
    Friend Label26 As System.Windows.Forms.Label
    Friend ComboBox5 As System.Windows.Forms.ComboBox
    Friend TextBox1 As System.Windows.Forms.TextBox
    Friend Label25 As System.Windows.Forms.Label
    Friend Label28 As System.Windows.Forms.Label
    Friend Label60 As System.Windows.Forms.Label
    Friend DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend Label58 As System.Windows.Forms.Label
    Friend DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend TextBox45 As System.Windows.Forms.TextBox
    Friend Label61 As System.Windows.Forms.Label
    Friend TextBox17 As System.Windows.Forms.TextBox
    Friend Label4 As System.Windows.Forms.Label
    Friend TextBox24 As System.Windows.Forms.TextBox
    Friend Label44 As System.Windows.Forms.Label
    Friend TextBox3 As System.Windows.Forms.TextBox
    Friend TextBox37 As System.Windows.Forms.TextBox
    Friend Label32 As System.Windows.Forms.Label
    Friend TextBox35 As System.Windows.Forms.TextBox
    Friend Label27 As System.Windows.Forms.Label
    Friend Label22 As System.Windows.Forms.Label
    Friend Label29 As System.Windows.Forms.Label
    Friend TextBox49 As System.Windows.Forms.TextBox
    Friend Label65 As System.Windows.Forms.Label
    Friend TextBox50 As System.Windows.Forms.TextBox
    Friend Label64 As System.Windows.Forms.Label
    Friend TextBox48 As System.Windows.Forms.TextBox
    Friend Label63 As System.Windows.Forms.Label
    Friend GenderBox As System.Windows.Forms.ComboBox
    Friend TextBox46 As System.Windows.Forms.TextBox
    Friend Label62 As System.Windows.Forms.Label
    Friend Label45 As System.Windows.Forms.Label
    Friend ComboBox8 As System.Windows.Forms.ComboBox
    Friend Label39 As System.Windows.Forms.Label
    Friend TextBox36 As System.Windows.Forms.ComboBox
    Friend Label47 As System.Windows.Forms.Label
    Friend TextBox27 As System.Windows.Forms.ComboBox
    Friend TextBox52 As System.Windows.Forms.TextBox
    Friend Label48 As System.Windows.Forms.Label
    Friend TextBox25 As System.Windows.Forms.TextBox
    Friend AmountLabel As System.Windows.Forms.Label
    Friend ProvinceLabel As System.Windows.Forms.Label
    Friend ComboBox9 As System.Windows.Forms.ComboBox
    Friend Label43 As System.Windows.Forms.Label
    Friend CountryBox As System.Windows.Forms.TextBox
    Friend ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend CheckBox1 As System.Windows.Forms.CheckBox
    Friend Label46 As System.Windows.Forms.Label
    Friend ComboBox2 As System.Windows.Forms.ComboBox
    Friend SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend GridControl1 As DevExpress.XtraGrid.GridControl
    Friend GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
End Class

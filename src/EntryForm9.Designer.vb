<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryForm9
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntryForm9))
        Me.cm = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToXslToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_koderute = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cb_status = New System.Windows.Forms.ComboBox()
        Me.txt_perkiraan = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cb_ownership = New System.Windows.Forms.ComboBox()
        Me.txt_lokasitbm = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_carikodepelabuhan = New System.Windows.Forms.TextBox()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.txt_luas = New System.Windows.Forms.TextBox()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cb_caritarif = New System.Windows.Forms.ComboBox()
        Me.txt_carirute = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_cariptr = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_lokasipelabuhan = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_kodeplant = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_namalokasi = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.DataGrid = New DevExpress.XtraGrid.GridControl()
        Me.DataGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SearchButton = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_tutup = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_hapusdata = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_simpandata = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_ubahdata = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_tambahdata = New DevExpress.XtraEditors.SimpleButton()
        Me.txt_cari = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cb_plant = New System.Windows.Forms.ComboBox()
        Me.cb_namapt = New System.Windows.Forms.ComboBox()
        Me.cb_gate = New System.Windows.Forms.ComboBox()
        Me.cm.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cm
        '
        Me.cm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem, Me.ImportMenuItem, Me.ExportToXslToolStripMenuItem})
        Me.cm.Name = "cm"
        Me.cm.Size = New System.Drawing.Size(230, 70)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ExportMenuItem.Text = "Export To Excel"
        Me.ExportMenuItem.Visible = False
        '
        'ImportMenuItem
        '
        Me.ImportMenuItem.Name = "ImportMenuItem"
        Me.ImportMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ImportMenuItem.Text = "Import From Excel"
        Me.ImportMenuItem.Visible = False
        '
        'ExportToXslToolStripMenuItem
        '
        Me.ExportToXslToolStripMenuItem.Name = "ExportToXslToolStripMenuItem"
        Me.ExportToXslToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ExportToXslToolStripMenuItem.Text = "Export To XLSX"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(402, 461)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "No."
        Me.Label2.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cb_gate)
        Me.GroupBox1.Controls.Add(Me.cb_namapt)
        Me.GroupBox1.Controls.Add(Me.cb_plant)
        Me.GroupBox1.Controls.Add(Me.txt_koderute)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.cb_status)
        Me.GroupBox1.Controls.Add(Me.txt_perkiraan)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.cb_ownership)
        Me.GroupBox1.Controls.Add(Me.txt_lokasitbm)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txt_carikodepelabuhan)
        Me.GroupBox1.Controls.Add(Me.CategoryLabel)
        Me.GroupBox1.Controls.Add(Me.txt_luas)
        Me.GroupBox1.Controls.Add(Me.AmountLabel)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.cb_caritarif)
        Me.GroupBox1.Controls.Add(Me.txt_carirute)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.CodeTextBox)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txt_cariptr)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txt_lokasipelabuhan)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txt_kodeplant)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txt_namalokasi)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(968, 299)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "INPUT/EDIT MASTER PELABUHAN"
        '
        'txt_koderute
        '
        Me.txt_koderute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_koderute.Location = New System.Drawing.Point(86, 21)
        Me.txt_koderute.MaxLength = 10
        Me.txt_koderute.Name = "txt_koderute"
        Me.txt_koderute.Size = New System.Drawing.Size(40, 23)
        Me.txt_koderute.TabIndex = 0
        Me.txt_koderute.Tag = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(14, 272)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 18)
        Me.Label16.TabIndex = 186
        Me.Label16.Text = "Gate"
        '
        'cb_status
        '
        Me.cb_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_status.FormattingEnabled = True
        Me.cb_status.Items.AddRange(New Object() {"IN", "OUT"})
        Me.cb_status.Location = New System.Drawing.Point(86, 268)
        Me.cb_status.Name = "cb_status"
        Me.cb_status.Size = New System.Drawing.Size(59, 23)
        Me.cb_status.TabIndex = 15
        '
        'txt_perkiraan
        '
        Me.txt_perkiraan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_perkiraan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_perkiraan.Location = New System.Drawing.Point(358, 214)
        Me.txt_perkiraan.MaxLength = 30
        Me.txt_perkiraan.Name = "txt_perkiraan"
        Me.txt_perkiraan.Size = New System.Drawing.Size(140, 23)
        Me.txt_perkiraan.TabIndex = 12
        Me.txt_perkiraan.Tag = "UPPER"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(295, 245)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 18)
        Me.Label18.TabIndex = 178
        Me.Label18.Text = "Ownership"
        '
        'cb_ownership
        '
        Me.cb_ownership.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_ownership.FormattingEnabled = True
        Me.cb_ownership.Items.AddRange(New Object() {"OWN", "RENT", "OTHER"})
        Me.cb_ownership.Location = New System.Drawing.Point(358, 241)
        Me.cb_ownership.Name = "cb_ownership"
        Me.cb_ownership.Size = New System.Drawing.Size(140, 23)
        Me.cb_ownership.TabIndex = 14
        '
        'txt_lokasitbm
        '
        Me.txt_lokasitbm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lokasitbm.Location = New System.Drawing.Point(358, 268)
        Me.txt_lokasitbm.MaxLength = 15
        Me.txt_lokasitbm.Name = "txt_lokasitbm"
        Me.txt_lokasitbm.Size = New System.Drawing.Size(140, 23)
        Me.txt_lokasitbm.TabIndex = 16
        Me.txt_lokasitbm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(274, 269)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 18)
        Me.Label14.TabIndex = 176
        Me.Label14.Text = "Lokasi Tbm"
        '
        'txt_carikodepelabuhan
        '
        Me.txt_carikodepelabuhan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_carikodepelabuhan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_carikodepelabuhan.Location = New System.Drawing.Point(86, 213)
        Me.txt_carikodepelabuhan.MaxLength = 30
        Me.txt_carikodepelabuhan.Name = "txt_carikodepelabuhan"
        Me.txt_carikodepelabuhan.Size = New System.Drawing.Size(186, 23)
        Me.txt_carikodepelabuhan.TabIndex = 11
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.Black
        Me.CategoryLabel.Location = New System.Drawing.Point(296, 51)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(57, 18)
        Me.CategoryLabel.TabIndex = 174
        Me.CategoryLabel.Text = "Nama PT"
        '
        'txt_luas
        '
        Me.txt_luas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_luas.Location = New System.Drawing.Point(358, 186)
        Me.txt_luas.MaxLength = 10
        Me.txt_luas.Name = "txt_luas"
        Me.txt_luas.Size = New System.Drawing.Size(140, 23)
        Me.txt_luas.TabIndex = 10
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        Me.AmountLabel.Location = New System.Drawing.Point(291, 190)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(62, 18)
        Me.AmountLabel.TabIndex = 147
        Me.AmountLabel.Text = "Jarak PRT"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(298, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 18)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Perkiraan"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(14, 109)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 18)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "Plant"
        '
        'cb_caritarif
        '
        Me.cb_caritarif.Enabled = False
        Me.cb_caritarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_caritarif.FormattingEnabled = True
        Me.cb_caritarif.Location = New System.Drawing.Point(86, 105)
        Me.cb_caritarif.Name = "cb_caritarif"
        Me.cb_caritarif.Size = New System.Drawing.Size(412, 23)
        Me.cb_caritarif.TabIndex = 6
        '
        'txt_carirute
        '
        Me.txt_carirute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_carirute.Location = New System.Drawing.Point(86, 240)
        Me.txt_carirute.MaxLength = 100
        Me.txt_carirute.Name = "txt_carirute"
        Me.txt_carirute.Size = New System.Drawing.Size(186, 23)
        Me.txt_carirute.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(14, 242)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 18)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Profile"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(86, 186)
        Me.CodeTextBox.MaxLength = 10
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(186, 23)
        Me.CodeTextBox.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(14, 190)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 18)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Vendor No"
        '
        'txt_cariptr
        '
        Me.txt_cariptr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cariptr.Location = New System.Drawing.Point(358, 21)
        Me.txt_cariptr.MaxLength = 30
        Me.txt_cariptr.Name = "txt_cariptr"
        Me.txt_cariptr.Size = New System.Drawing.Size(140, 23)
        Me.txt_cariptr.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(296, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 18)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "No.T. PR"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(14, 215)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 18)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Port Loc"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(14, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 18)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Article"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(14, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 18)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "T. Rute"
        '
        'txt_lokasipelabuhan
        '
        Me.txt_lokasipelabuhan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lokasipelabuhan.Location = New System.Drawing.Point(86, 159)
        Me.txt_lokasipelabuhan.MaxLength = 100
        Me.txt_lokasipelabuhan.Name = "txt_lokasipelabuhan"
        Me.txt_lokasipelabuhan.Size = New System.Drawing.Size(412, 23)
        Me.txt_lokasipelabuhan.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(14, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 18)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Loc."
        '
        'txt_kodeplant
        '
        Me.txt_kodeplant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_kodeplant.Location = New System.Drawing.Point(86, 132)
        Me.txt_kodeplant.MaxLength = 100
        Me.txt_kodeplant.Name = "txt_kodeplant"
        Me.txt_kodeplant.Size = New System.Drawing.Size(412, 23)
        Me.txt_kodeplant.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(14, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 18)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Plant"
        '
        'txt_namalokasi
        '
        Me.txt_namalokasi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_namalokasi.Location = New System.Drawing.Point(86, 77)
        Me.txt_namalokasi.MaxLength = 50
        Me.txt_namalokasi.Name = "txt_namalokasi"
        Me.txt_namalokasi.Size = New System.Drawing.Size(412, 23)
        Me.txt_namalokasi.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(14, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 18)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Ship To"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DataGrid
        '
        Me.DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid.ContextMenuStrip = Me.cm
        Me.DataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.Location = New System.Drawing.Point(6, 306)
        Me.DataGrid.LookAndFeel.SkinName = "Seven Classic"
        Me.DataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DataGrid.MainView = Me.DataGridView
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Size = New System.Drawing.Size(968, 217)
        Me.DataGrid.TabIndex = 8
        Me.DataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DataGridView})
        '
        'DataGridView
        '
        Me.DataGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.DataGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.DataGridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.DataGridView.Appearance.Row.Options.UseFont = True
        Me.DataGridView.GridControl = Me.DataGrid
        Me.DataGridView.GroupPanelText = "Drag Column Header To Here"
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
        'SearchButton
        '
        Me.SearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Appearance.Options.UseFont = True
        Me.SearchButton.ImageOptions.Image = CType(resources.GetObject("SearchButton.ImageOptions.Image"), System.Drawing.Image)
        Me.SearchButton.Location = New System.Drawing.Point(895, 529)
        Me.SearchButton.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.SearchButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.SearchButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(79, 25)
        Me.SearchButton.TabIndex = 7
        Me.SearchButton.Text = "Search"
        '
        'btn_tutup
        '
        Me.btn_tutup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_tutup.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tutup.Appearance.Options.UseFont = True
        Me.btn_tutup.ImageOptions.Image = CType(resources.GetObject("btn_tutup.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_tutup.Location = New System.Drawing.Point(364, 529)
        Me.btn_tutup.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btn_tutup.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_tutup.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_tutup.Name = "btn_tutup"
        Me.btn_tutup.Size = New System.Drawing.Size(69, 25)
        Me.btn_tutup.TabIndex = 6
        Me.btn_tutup.Text = "Close"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("EditButton.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(283, 529)
        Me.EditButton.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(76, 25)
        Me.EditButton.TabIndex = 5
        Me.EditButton.Text = "Cancel"
        '
        'btn_hapusdata
        '
        Me.btn_hapusdata.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_hapusdata.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_hapusdata.Appearance.Options.UseFont = True
        Me.btn_hapusdata.ImageOptions.Image = CType(resources.GetObject("btn_hapusdata.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_hapusdata.Location = New System.Drawing.Point(202, 529)
        Me.btn_hapusdata.LookAndFeel.SkinName = "Office 2010 Black"
        Me.btn_hapusdata.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_hapusdata.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_hapusdata.Name = "btn_hapusdata"
        Me.btn_hapusdata.Size = New System.Drawing.Size(76, 25)
        Me.btn_hapusdata.TabIndex = 4
        Me.btn_hapusdata.Text = "Delete"
        '
        'btn_simpandata
        '
        Me.btn_simpandata.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_simpandata.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_simpandata.Appearance.Options.UseFont = True
        Me.btn_simpandata.ImageOptions.Image = CType(resources.GetObject("btn_simpandata.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_simpandata.Location = New System.Drawing.Point(135, 529)
        Me.btn_simpandata.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btn_simpandata.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_simpandata.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_simpandata.Name = "btn_simpandata"
        Me.btn_simpandata.Size = New System.Drawing.Size(62, 25)
        Me.btn_simpandata.TabIndex = 3
        Me.btn_simpandata.Text = "Save"
        '
        'btn_ubahdata
        '
        Me.btn_ubahdata.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_ubahdata.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ubahdata.Appearance.Options.UseFont = True
        Me.btn_ubahdata.ImageOptions.Image = CType(resources.GetObject("btn_ubahdata.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_ubahdata.Location = New System.Drawing.Point(71, 529)
        Me.btn_ubahdata.LookAndFeel.SkinName = "Black"
        Me.btn_ubahdata.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_ubahdata.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_ubahdata.Name = "btn_ubahdata"
        Me.btn_ubahdata.Size = New System.Drawing.Size(58, 25)
        Me.btn_ubahdata.TabIndex = 2
        Me.btn_ubahdata.Text = "Edit"
        '
        'btn_tambahdata
        '
        Me.btn_tambahdata.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_tambahdata.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tambahdata.Appearance.Options.UseFont = True
        Me.btn_tambahdata.ImageOptions.Image = CType(resources.GetObject("btn_tambahdata.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_tambahdata.Location = New System.Drawing.Point(6, 529)
        Me.btn_tambahdata.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btn_tambahdata.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btn_tambahdata.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_tambahdata.Name = "btn_tambahdata"
        Me.btn_tambahdata.Size = New System.Drawing.Size(60, 25)
        Me.btn_tambahdata.TabIndex = 0
        Me.btn_tambahdata.Text = "Add New"
        '
        'txt_cari
        '
        Me.txt_cari.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_cari.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cari.Location = New System.Drawing.Point(481, 531)
        Me.txt_cari.MaxLength = 10
        Me.txt_cari.Name = "txt_cari"
        Me.txt_cari.Size = New System.Drawing.Size(89, 23)
        Me.txt_cari.TabIndex = 187
        Me.txt_cari.Tag = ""
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(439, 535)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 15)
        Me.Label19.TabIndex = 189
        Me.Label19.Text = "Total"
        '
        'cb_plant
        '
        Me.cb_plant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cb_plant.FormattingEnabled = True
        Me.cb_plant.Location = New System.Drawing.Point(86, 49)
        Me.cb_plant.Name = "cb_plant"
        Me.cb_plant.Size = New System.Drawing.Size(186, 23)
        Me.cb_plant.TabIndex = 3
        Me.cb_plant.Tag = "IsNotNull"
        '
        'cb_namapt
        '
        Me.cb_namapt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cb_namapt.FormattingEnabled = True
        Me.cb_namapt.Location = New System.Drawing.Point(358, 49)
        Me.cb_namapt.Name = "cb_namapt"
        Me.cb_namapt.Size = New System.Drawing.Size(140, 23)
        Me.cb_namapt.TabIndex = 4
        Me.cb_namapt.Tag = "Nama PT"
        '
        'cb_gate
        '
        Me.cb_gate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cb_gate.FormattingEnabled = True
        Me.cb_gate.Location = New System.Drawing.Point(132, 21)
        Me.cb_gate.Name = "cb_gate"
        Me.cb_gate.Size = New System.Drawing.Size(140, 23)
        Me.cb_gate.TabIndex = 1
        Me.cb_gate.Tag = "IsNotNull"
        '
        'EntryForm9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 560)
        Me.Controls.Add(Me.txt_cari)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.btn_tutup)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.btn_hapusdata)
        Me.Controls.Add(Me.btn_simpandata)
        Me.Controls.Add(Me.btn_ubahdata)
        Me.Controls.Add(Me.btn_tambahdata)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EntryForm9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Pelabuhan"
        Me.cm.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_carirute As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_cariptr As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_lokasipelabuhan As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_kodeplant As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_namalokasi As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cb_caritarif As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_luas As System.Windows.Forms.TextBox
    Friend WithEvents AmountLabel As System.Windows.Forms.Label
    Friend WithEvents txt_carikodepelabuhan As System.Windows.Forms.TextBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents txt_lokasitbm As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cb_ownership As System.Windows.Forms.ComboBox
    Friend WithEvents txt_perkiraan As System.Windows.Forms.TextBox
    Friend WithEvents cm As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cb_status As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents DataGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SearchButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_tutup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_hapusdata As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_simpandata As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_ubahdata As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_tambahdata As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ExportToXslToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt_koderute As System.Windows.Forms.TextBox
    Friend WithEvents txt_cari As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cb_plant As System.Windows.Forms.ComboBox
    Friend WithEvents cb_namapt As System.Windows.Forms.ComboBox
    Friend WithEvents cb_gate As System.Windows.Forms.ComboBox
End Class

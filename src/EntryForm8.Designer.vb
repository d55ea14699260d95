Partial Public Class EntryForm8
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntryForm8))
        Me.HeaderGroup = New System.Windows.Forms.GroupBox()
        Me.FooterLabel4 = New System.Windows.Forms.Label()
        Me.FooterComboBox = New System.Windows.Forms.ComboBox()
        Me.ResultsLabel20 = New System.Windows.Forms.Label()
        Me.ResultsLabel14 = New System.Windows.Forms.Label()
        Me.ResultsLabel18 = New System.Windows.Forms.Label()
        Me.SearchLabel1 = New System.Windows.Forms.Label()
        Me.ReferenceTextBox = New System.Windows.Forms.TextBox()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel2 = New System.Windows.Forms.Label()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.CodeTextBox2 = New System.Windows.Forms.TextBox()
        Me.SearchLabel4 = New System.Windows.Forms.Label()
        Me.SearchLabel5 = New System.Windows.Forms.Label()
        Me.HeaderEndBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel6 = New System.Windows.Forms.Label()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.SearchLabel7 = New System.Windows.Forms.Label()
        Me.SearchLabel8 = New System.Windows.Forms.Label()
        Me.DateFromPicker = New System.Windows.Forms.DateTimePicker()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel9 = New System.Windows.Forms.Label()
        Me.SearchLabel10 = New System.Windows.Forms.Label()
        Me.DateToPicker = New System.Windows.Forms.DateTimePicker()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.HeaderRefBox = New System.Windows.Forms.TextBox()
        Me.HeaderMemoBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel12 = New System.Windows.Forms.Label()
        Me.SearchLabel13 = New System.Windows.Forms.Label()
        Me.HeaderNotesBox = New System.Windows.Forms.TextBox()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.SearchLabel15 = New System.Windows.Forms.Label()
        Me.HiddenLabel = New System.Windows.Forms.Label()
        Me.DetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.DetailsLabel1 = New System.Windows.Forms.Label()
        Me.DetailsLabel2 = New System.Windows.Forms.Label()
        Me.openingBox = New System.Windows.Forms.Label()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.DetailsTextBox1 = New System.Windows.Forms.TextBox()
        Me.ContactTextBox = New System.Windows.Forms.TextBox()
        Me.DetailsLabel3 = New System.Windows.Forms.Label()
        Me.DetailsTextBox3 = New System.Windows.Forms.TextBox()
        Me.reference2Box = New System.Windows.Forms.TextBox()
        Me.DetailsLabel4 = New System.Windows.Forms.Label()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.DetailsTextBox7 = New System.Windows.Forms.TextBox()
        Me.DetailsLabel5 = New System.Windows.Forms.Label()
        Me.DetailsLabel6 = New System.Windows.Forms.Label()
        Me.CountryTextBox = New System.Windows.Forms.TextBox()
        Me.DetailsTextBox9 = New System.Windows.Forms.TextBox()
        Me.DetailsLabel7 = New System.Windows.Forms.Label()
        Me.statusBox = New System.Windows.Forms.TextBox()
        Me.DetailsLabel8 = New System.Windows.Forms.Label()
        Me.sourceBox = New System.Windows.Forms.TextBox()
        Me.keyBox = New System.Windows.Forms.TextBox()
        Me.ResultsLabel3 = New System.Windows.Forms.Label()
        Me.subtotal = New System.Windows.Forms.TextBox()
        Me.BankTextBox = New System.Windows.Forms.TextBox()
        Me.discountTotal = New System.Windows.Forms.TextBox()
        Me.DepthTextBox = New System.Windows.Forms.TextBox()
        Me.DetailsTextBox17 = New System.Windows.Forms.TextBox()
        Me.DetailsTextBox18 = New System.Windows.Forms.TextBox()
        Me.DetailsTextBox19 = New System.Windows.Forms.TextBox()
        Me.PeriodLabel2 = New System.Windows.Forms.Label()
        Me.PeriodLabel1 = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.FilterGroup = New System.Windows.Forms.GroupBox()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me.ExtraLabel = New System.Windows.Forms.Label()
        Me.ResultsLabel5 = New System.Windows.Forms.Label()
        Me.ResultsLabel4 = New System.Windows.Forms.Label()
        Me.ResultsLabel1 = New System.Windows.Forms.Label()
        Me.unitSymbol = New System.Windows.Forms.Label()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GridMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultsGrid = New System.Windows.Forms.DataGridView()
        Me.GridColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridImageColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.GridColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResultsLabel6 = New System.Windows.Forms.Label()
        Me.unitCombo = New System.Windows.Forms.ComboBox()
        Me.ResultsLabel7 = New System.Windows.Forms.Label()
        Me.ResultsLabel8 = New System.Windows.Forms.Label()
        Me.ResultsLabel9 = New System.Windows.Forms.Label()
        Me.ResultsLabel10 = New System.Windows.Forms.Label()
        Me.FilterCodeBox = New System.Windows.Forms.TextBox()
        Me.FilterNameBox = New System.Windows.Forms.TextBox()
        Me.ResultsLabel11 = New System.Windows.Forms.Label()
        Me.FilterRefBox = New System.Windows.Forms.TextBox()
        Me.ResultsLabel12 = New System.Windows.Forms.Label()
        Me.FilterNotesBox = New System.Windows.Forms.TextBox()
        Me.ResultsLabel13 = New System.Windows.Forms.Label()
        Me.ResultsTextBox5 = New System.Windows.Forms.TextBox()
        Me.ResultsLabel15 = New System.Windows.Forms.Label()
        Me.ResultsTextBox6 = New System.Windows.Forms.TextBox()
        Me.ResultsLabel16 = New System.Windows.Forms.Label()
        Me.ResultsTextBox7 = New System.Windows.Forms.TextBox()
        Me.ResultsLabel17 = New System.Windows.Forms.Label()
        Me.ResultsButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.ActionButton1 = New System.Windows.Forms.Button()
        Me.saveButton = New System.Windows.Forms.Button()
        Me.ActionButton3 = New System.Windows.Forms.Button()
        Me.deleteButton = New System.Windows.Forms.Button()
        Me.cancelButton = New System.Windows.Forms.Button()
        Me.printButton = New System.Windows.Forms.Button()
        Me.RemarkLabel = New System.Windows.Forms.Label()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.DetailGrid = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DetailTextBox = New System.Windows.Forms.TextBox()
        Me.FooterLabel3 = New System.Windows.Forms.Label()
        Me.HeaderGroup.SuspendLayout()
        Me.DetailsGroupBox.SuspendLayout()
        Me.FilterGroup.SuspendLayout()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HeaderGroup
        '
        Me.HeaderGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeaderGroup.Controls.Add(Me.FooterLabel4)
        Me.HeaderGroup.Controls.Add(Me.FooterComboBox)
        Me.HeaderGroup.Controls.Add(Me.ResultsLabel20)
        Me.HeaderGroup.Controls.Add(Me.ResultsLabel14)
        Me.HeaderGroup.Controls.Add(Me.ResultsLabel18)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel1)
        Me.HeaderGroup.Controls.Add(Me.ReferenceTextBox)
        Me.HeaderGroup.Controls.Add(Me.CodeTextBox)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel2)
        Me.HeaderGroup.Controls.Add(Me.CodeLabel)
        Me.HeaderGroup.Controls.Add(Me.DescriptionTextBox)
        Me.HeaderGroup.Controls.Add(Me.CodeTextBox2)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel4)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel5)
        Me.HeaderGroup.Controls.Add(Me.HeaderEndBox)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel6)
        Me.HeaderGroup.Controls.Add(Me.StartDatePicker)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel7)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel8)
        Me.HeaderGroup.Controls.Add(Me.DateFromPicker)
        Me.HeaderGroup.Controls.Add(Me.NameTextBox)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel9)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel10)
        Me.HeaderGroup.Controls.Add(Me.DateToPicker)
        Me.HeaderGroup.Controls.Add(Me.CountLabel)
        Me.HeaderGroup.Controls.Add(Me.HeaderRefBox)
        Me.HeaderGroup.Controls.Add(Me.HeaderMemoBox)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel12)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel13)
        Me.HeaderGroup.Controls.Add(Me.HeaderNotesBox)
        Me.HeaderGroup.Controls.Add(Me.CategoryComboBox)
        Me.HeaderGroup.Controls.Add(Me.SearchLabel15)
        Me.HeaderGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HeaderGroup.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderGroup.Location = New System.Drawing.Point(4, 3)
        Me.HeaderGroup.Name = [Module].ut(Of String)(3957928183UI)
        Me.HeaderGroup.Size = New System.Drawing.Size(1136, 144)
        Me.HeaderGroup.TabIndex = 1
        Me.HeaderGroup.TabStop = False
        Me.HeaderGroup.Text = [Module].us(Of String)(2671219992UI)
        '
        'FooterLabel4
        '
        Me.FooterLabel4.AutoSize = True
        Me.FooterLabel4.Font = New System.Drawing.Font([Module].uq(Of String)(753056452UI), 9.0!)
        Me.FooterLabel4.Location = New System.Drawing.Point(3, 21)
        Me.FooterLabel4.Name = [Module].ut(Of String)(3764819075UI)
        Me.FooterLabel4.Size = New System.Drawing.Size(52, 14)
        Me.FooterLabel4.TabIndex = 751
        Me.FooterLabel4.Text = [Module].ut(Of String)(4093362834UI)
        '
        'FooterComboBox
        '
        Me.FooterComboBox.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterComboBox.FormattingEnabled = True
        Me.FooterComboBox.Items.AddRange(New Object() {[Module].ut(Of String)(1863490618UI)})
        Me.FooterComboBox.Location = New System.Drawing.Point(59, 18)
        Me.FooterComboBox.Name = [Module].ut(Of String)(1158204816UI)
        Me.FooterComboBox.Size = New System.Drawing.Size(100, 21)
        Me.FooterComboBox.TabIndex = 0
        '
        'ResultsLabel20
        '
        Me.ResultsLabel20.AutoSize = True
        Me.ResultsLabel20.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel20.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel20.Location = New System.Drawing.Point(600, 122)
        Me.ResultsLabel20.Name = [Module].ur(Of String)(1043855654UI)
        Me.ResultsLabel20.Size = New System.Drawing.Size(35, 13)
        Me.ResultsLabel20.TabIndex = 749
        Me.ResultsLabel20.Text = [Module].us(Of String)(42568181UI)
        Me.ResultsLabel20.Visible = False
        '
        'ResultsLabel14
        '
        Me.ResultsLabel14.AutoSize = True
        Me.ResultsLabel14.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel14.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel14.Location = New System.Drawing.Point(436, 21)
        Me.ResultsLabel14.Name = [Module].uq(Of String)(2761443345UI)
        Me.ResultsLabel14.Size = New System.Drawing.Size(32, 13)
        Me.ResultsLabel14.TabIndex = 635
        Me.ResultsLabel14.Text = [Module].ur(Of String)(1259697004UI)
        Me.ResultsLabel14.Visible = False
        '
        'ResultsLabel18
        '
        Me.ResultsLabel18.AutoSize = True
        Me.ResultsLabel18.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 9.0!)
        Me.ResultsLabel18.Location = New System.Drawing.Point(534, 121)
        Me.ResultsLabel18.Name = [Module].uq(Of String)(1614995010UI)
        Me.ResultsLabel18.Size = New System.Drawing.Size(43, 14)
        Me.ResultsLabel18.TabIndex = 538
        Me.ResultsLabel18.Text = [Module].ur(Of String)(522483015UI)
        '
        'SearchLabel1
        '
        Me.SearchLabel1.AutoSize = True
        Me.SearchLabel1.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 9.0!)
        Me.SearchLabel1.Location = New System.Drawing.Point(534, 97)
        Me.SearchLabel1.Name = [Module].up(Of String)(3323899084UI)
        Me.SearchLabel1.Size = New System.Drawing.Size(54, 14)
        Me.SearchLabel1.TabIndex = 538
        Me.SearchLabel1.Text = [Module].uq(Of String)(1296214129UI)
        '
        'ReferenceTextBox
        '
        Me.ReferenceTextBox.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceTextBox.Location = New System.Drawing.Point(595, 118)
        Me.ReferenceTextBox.MaxLength = 200
        Me.ReferenceTextBox.Name = [Module].ur(Of String)(2258380317UI)
        Me.ReferenceTextBox.Size = New System.Drawing.Size(472, 21)
        Me.ReferenceTextBox.TabIndex = 15
        Me.ReferenceTextBox.Tag = ""
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(595, 94)
        Me.CodeTextBox.MaxLength = 200
        Me.CodeTextBox.Name = [Module].ut(Of String)(2301235917UI)
        Me.CodeTextBox.Size = New System.Drawing.Size(472, 21)
        Me.CodeTextBox.TabIndex = 14
        Me.CodeTextBox.Tag = ""
        '
        'SearchLabel2
        '
        Me.SearchLabel2.AutoSize = True
        Me.SearchLabel2.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!)
        Me.SearchLabel2.Location = New System.Drawing.Point(783, 46)
        Me.SearchLabel2.Name = [Module].us(Of String)(3513666717UI)
        Me.SearchLabel2.Size = New System.Drawing.Size(53, 14)
        Me.SearchLabel2.TabIndex = 479
        Me.SearchLabel2.Text = [Module].up(Of String)(4139364780UI)
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font([Module].up(Of String)(4144143648UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.Location = New System.Drawing.Point(333, 97)
        Me.CodeLabel.Name = [Module].ur(Of String)(2266718210UI)
        Me.CodeLabel.Size = New System.Drawing.Size(76, 13)
        Me.CodeLabel.TabIndex = 465
        Me.CodeLabel.Text = [Module].up(Of String)(4045969985UI)
        Me.CodeLabel.Visible = False
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DescriptionTextBox.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(245, 94)
        Me.DescriptionTextBox.MaxLength = 100
        Me.DescriptionTextBox.Name = [Module].us(Of String)(1660801294UI)
        Me.DescriptionTextBox.ReadOnly = True
        Me.DescriptionTextBox.Size = New System.Drawing.Size(282, 21)
        Me.DescriptionTextBox.TabIndex = 6
        Me.DescriptionTextBox.Tag = ""
        '
        'CodeTextBox2
        '
        Me.CodeTextBox2.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox2.Location = New System.Drawing.Point(854, 43)
        Me.CodeTextBox2.MaxLength = 10
        Me.CodeTextBox2.Name = [Module].us(Of String)(3438912658UI)
        Me.CodeTextBox2.Size = New System.Drawing.Size(94, 21)
        Me.CodeTextBox2.TabIndex = 11
        Me.CodeTextBox2.Tag = ""
        Me.CodeTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SearchLabel4
        '
        Me.SearchLabel4.AutoSize = True
        Me.SearchLabel4.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 9.0!)
        Me.SearchLabel4.Location = New System.Drawing.Point(168, 97)
        Me.SearchLabel4.Name = [Module].up(Of String)(2106084035UI)
        Me.SearchLabel4.Size = New System.Drawing.Size(56, 14)
        Me.SearchLabel4.TabIndex = 464
        Me.SearchLabel4.Text = [Module].uq(Of String)(2336914649UI)
        '
        'SearchLabel5
        '
        Me.SearchLabel5.AutoSize = True
        Me.SearchLabel5.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!)
        Me.SearchLabel5.Location = New System.Drawing.Point(168, 46)
        Me.SearchLabel5.Name = [Module].up(Of String)(2110232398UI)
        Me.SearchLabel5.Size = New System.Drawing.Size(46, 14)
        Me.SearchLabel5.TabIndex = 462
        Me.SearchLabel5.Text = [Module].ut(Of String)(4185991753UI)
        '
        'HeaderEndBox
        '
        Me.HeaderEndBox.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderEndBox.Location = New System.Drawing.Point(854, 69)
        Me.HeaderEndBox.MaxLength = 5
        Me.HeaderEndBox.Name = [Module].us(Of String)(1090180570UI)
        Me.HeaderEndBox.Size = New System.Drawing.Size(50, 21)
        Me.HeaderEndBox.TabIndex = 12
        Me.HeaderEndBox.Tag = ""
        Me.HeaderEndBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SearchLabel6
        '
        Me.SearchLabel6.AutoSize = True
        Me.SearchLabel6.Font = New System.Drawing.Font([Module].ut(Of String)(3451293250UI), 9.0!)
        Me.SearchLabel6.Location = New System.Drawing.Point(783, 72)
        Me.SearchLabel6.Name = [Module].up(Of String)(3934840375UI)
        Me.SearchLabel6.Size = New System.Drawing.Size(62, 14)
        Me.SearchLabel6.TabIndex = 460
        Me.SearchLabel6.Text = [Module].uq(Of String)(2074026928UI)
        '
        'StartDatePicker
        '
        Me.StartDatePicker.CustomFormat = [Module].us(Of String)(880367268UI)
        Me.StartDatePicker.Enabled = False
        Me.StartDatePicker.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(973, 69)
        Me.StartDatePicker.Name = [Module].ur(Of String)(2906825473UI)
        Me.StartDatePicker.Size = New System.Drawing.Size(94, 21)
        Me.StartDatePicker.TabIndex = 13
        '
        'SearchLabel7
        '
        Me.SearchLabel7.AutoSize = True
        Me.SearchLabel7.Font = New System.Drawing.Font([Module].uq(Of String)(753056452UI), 9.0!)
        Me.SearchLabel7.Location = New System.Drawing.Point(911, 72)
        Me.SearchLabel7.Name = [Module].ut(Of String)(3176691407UI)
        Me.SearchLabel7.Size = New System.Drawing.Size(52, 14)
        Me.SearchLabel7.TabIndex = 459
        Me.SearchLabel7.Text = [Module].ut(Of String)(3928313611UI)
        '
        'SearchLabel8
        '
        Me.SearchLabel8.AutoSize = True
        Me.SearchLabel8.Font = New System.Drawing.Font([Module].ur(Of String)(3603248180UI), 9.0!)
        Me.SearchLabel8.Location = New System.Drawing.Point(534, 46)
        Me.SearchLabel8.Name = [Module].uq(Of String)(2013011119UI)
        Me.SearchLabel8.Size = New System.Drawing.Size(49, 14)
        Me.SearchLabel8.TabIndex = 454
        Me.SearchLabel8.Text = [Module].ut(Of String)(397720829UI)
        '
        'DateFromPicker
        '
        Me.DateFromPicker.CustomFormat = [Module].ut(Of String)(438357484UI)
        Me.DateFromPicker.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFromPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateFromPicker.Location = New System.Drawing.Point(595, 43)
        Me.DateFromPicker.Name = [Module].ut(Of String)(1881872459UI)
        Me.DateFromPicker.Size = New System.Drawing.Size(100, 21)
        Me.DateFromPicker.TabIndex = 8
        '
        'NameTextBox
        '
        Me.NameTextBox.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(595, 18)
        Me.NameTextBox.MaxLength = 20
        Me.NameTextBox.Name = [Module].uq(Of String)(2125626366UI)
        Me.NameTextBox.Size = New System.Drawing.Size(170, 21)
        Me.NameTextBox.TabIndex = 7
        Me.NameTextBox.Tag = ""
        Me.NameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SearchLabel9
        '
        Me.SearchLabel9.AutoSize = True
        Me.SearchLabel9.Font = New System.Drawing.Font([Module].uq(Of String)(753056452UI), 9.0!)
        Me.SearchLabel9.Location = New System.Drawing.Point(534, 21)
        Me.SearchLabel9.Name = [Module].ur(Of String)(563504654UI)
        Me.SearchLabel9.Size = New System.Drawing.Size(43, 14)
        Me.SearchLabel9.TabIndex = 453
        Me.SearchLabel9.Text = [Module].ur(Of String)(522483015UI)
        '
        'SearchLabel10
        '
        Me.SearchLabel10.AutoSize = True
        Me.SearchLabel10.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!)
        Me.SearchLabel10.Location = New System.Drawing.Point(534, 72)
        Me.SearchLabel10.Name = [Module].uq(Of String)(969939877UI)
        Me.SearchLabel10.Size = New System.Drawing.Size(54, 14)
        Me.SearchLabel10.TabIndex = 455
        Me.SearchLabel10.Text = [Module].ut(Of String)(1998644405UI)
        '
        'DateToPicker
        '
        Me.DateToPicker.CustomFormat = [Module].us(Of String)(880367268UI)
        Me.DateToPicker.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateToPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateToPicker.Location = New System.Drawing.Point(595, 69)
        Me.DateToPicker.Name = [Module].us(Of String)(522708895UI)
        Me.DateToPicker.Size = New System.Drawing.Size(100, 21)
        Me.DateToPicker.TabIndex = 9
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.CountLabel.Font = New System.Drawing.Font([Module].ur(Of String)(1343651907UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.Location = New System.Drawing.Point(358, 24)
        Me.CountLabel.Name = [Module].ut(Of String)(3076527190UI)
        Me.CountLabel.Size = New System.Drawing.Size(49, 13)
        Me.CountLabel.TabIndex = 449
        Me.CountLabel.Text = [Module].ut(Of String)(4247170549UI)
        Me.CountLabel.Visible = False
        '
        'HeaderRefBox
        '
        Me.HeaderRefBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.HeaderRefBox.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderRefBox.Location = New System.Drawing.Point(245, 18)
        Me.HeaderRefBox.MaxLength = 100
        Me.HeaderRefBox.Name = [Module].ut(Of String)(15463356UI)
        Me.HeaderRefBox.ReadOnly = True
        Me.HeaderRefBox.Size = New System.Drawing.Size(282, 21)
        Me.HeaderRefBox.TabIndex = 4
        Me.HeaderRefBox.Tag = ""
        '
        'HeaderMemoBox
        '
        Me.HeaderMemoBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.HeaderMemoBox.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderMemoBox.Location = New System.Drawing.Point(245, 43)
        Me.HeaderMemoBox.MaxLength = 500
        Me.HeaderMemoBox.Multiline = True
        Me.HeaderMemoBox.Name = [Module].ur(Of String)(921090346UI)
        Me.HeaderMemoBox.ReadOnly = True
        Me.HeaderMemoBox.Size = New System.Drawing.Size(282, 47)
        Me.HeaderMemoBox.TabIndex = 5
        Me.HeaderMemoBox.TabStop = False
        Me.HeaderMemoBox.Tag = ""
        '
        'SearchLabel12
        '
        Me.SearchLabel12.AutoSize = True
        Me.SearchLabel12.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!)
        Me.SearchLabel12.Location = New System.Drawing.Point(168, 21)
        Me.SearchLabel12.Name = [Module].uq(Of String)(2196290664UI)
        Me.SearchLabel12.Size = New System.Drawing.Size(74, 14)
        Me.SearchLabel12.TabIndex = 448
        Me.SearchLabel12.Text = [Module].us(Of String)(3691098424UI)
        '
        'SearchLabel13
        '
        Me.SearchLabel13.AutoSize = True
        Me.SearchLabel13.Font = New System.Drawing.Font([Module].ut(Of String)(3451293250UI), 9.0!)
        Me.SearchLabel13.Location = New System.Drawing.Point(3, 46)
        Me.SearchLabel13.Name = [Module].up(Of String)(2687424171UI)
        Me.SearchLabel13.Size = New System.Drawing.Size(51, 14)
        Me.SearchLabel13.TabIndex = 378
        Me.SearchLabel13.Text = [Module].ut(Of String)(764995476UI)
        '
        'HeaderNotesBox
        '
        Me.HeaderNotesBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.HeaderNotesBox.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderNotesBox.Location = New System.Drawing.Point(59, 43)
        Me.HeaderNotesBox.MaxLength = 20
        Me.HeaderNotesBox.Name = [Module].ur(Of String)(721970950UI)
        Me.HeaderNotesBox.ReadOnly = True
        Me.HeaderNotesBox.Size = New System.Drawing.Size(100, 21)
        Me.HeaderNotesBox.TabIndex = 3
        Me.HeaderNotesBox.TabStop = False
        Me.HeaderNotesBox.Tag = ""
        Me.HeaderNotesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.Enabled = False
        Me.CategoryComboBox.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Location = New System.Drawing.Point(854, 18)
        Me.CategoryComboBox.Name = [Module].up(Of String)(4263932121UI)
        Me.CategoryComboBox.Size = New System.Drawing.Size(213, 21)
        Me.CategoryComboBox.TabIndex = 10
        '
        'SearchLabel15
        '
        Me.SearchLabel15.AutoSize = True
        Me.SearchLabel15.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 9.0!)
        Me.SearchLabel15.Location = New System.Drawing.Point(783, 21)
        Me.SearchLabel15.Name = [Module].ut(Of String)(2842746319UI)
        Me.SearchLabel15.Size = New System.Drawing.Size(48, 14)
        Me.SearchLabel15.TabIndex = 634
        Me.SearchLabel15.Text = [Module].up(Of String)(97800176UI)
        '
        'HiddenLabel
        '
        Me.HiddenLabel.AutoSize = True
        Me.HiddenLabel.Font = New System.Drawing.Font([Module].uq(Of String)(753056452UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenLabel.Location = New System.Drawing.Point(504, 531)
        Me.HiddenLabel.Name = [Module].uq(Of String)(1464606477UI)
        Me.HiddenLabel.Size = New System.Drawing.Size(99, 13)
        Me.HiddenLabel.TabIndex = 491
        Me.HiddenLabel.Text = [Module].ut(Of String)(2601719791UI)
        Me.HiddenLabel.Visible = False
        '
        'DetailsGroupBox
        '
        Me.DetailsGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsLabel1)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsLabel2)
        Me.DetailsGroupBox.Controls.Add(Me.openingBox)
        Me.DetailsGroupBox.Controls.Add(Me.AmountLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsTextBox1)
        Me.DetailsGroupBox.Controls.Add(Me.ContactTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsLabel3)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsTextBox3)
        Me.DetailsGroupBox.Controls.Add(Me.reference2Box)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsLabel4)
        Me.DetailsGroupBox.Controls.Add(Me.CityTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.AmountTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsTextBox7)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsLabel5)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsLabel6)
        Me.DetailsGroupBox.Controls.Add(Me.CountryTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsTextBox9)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsLabel7)
        Me.DetailsGroupBox.Controls.Add(Me.statusBox)
        Me.DetailsGroupBox.Controls.Add(Me.DetailsLabel8)
        Me.DetailsGroupBox.Controls.Add(Me.sourceBox)
        Me.DetailsGroupBox.Controls.Add(Me.keyBox)
        Me.DetailsGroupBox.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!)
        Me.DetailsGroupBox.Location = New System.Drawing.Point(519, 339)
        Me.DetailsGroupBox.Name = [Module].ut(Of String)(2319749413UI)
        Me.DetailsGroupBox.Size = New System.Drawing.Size(616, 107)
        Me.DetailsGroupBox.TabIndex = 13
        Me.DetailsGroupBox.TabStop = False
        Me.DetailsGroupBox.Text = [Module].ut(Of String)(4186158516UI)
        '
        'DetailsLabel1
        '
        Me.DetailsLabel1.AutoSize = True
        Me.DetailsLabel1.Font = New System.Drawing.Font([Module].ut(Of String)(3451293250UI), 9.0!)
        Me.DetailsLabel1.Location = New System.Drawing.Point(2, 48)
        Me.DetailsLabel1.Name = [Module].us(Of String)(1056654476UI)
        Me.DetailsLabel1.Size = New System.Drawing.Size(49, 14)
        Me.DetailsLabel1.TabIndex = 722
        Me.DetailsLabel1.Text = [Module].us(Of String)(3378373374UI)
        '
        'DetailsLabel2
        '
        Me.DetailsLabel2.AutoSize = True
        Me.DetailsLabel2.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 9.0!)
        Me.DetailsLabel2.Location = New System.Drawing.Point(3, 24)
        Me.DetailsLabel2.Name = [Module].ur(Of String)(491665048UI)
        Me.DetailsLabel2.Size = New System.Drawing.Size(57, 14)
        Me.DetailsLabel2.TabIndex = 721
        Me.DetailsLabel2.Text = [Module].us(Of String)(3546497218UI)
        '
        'openingBox
        '
        Me.openingBox.AutoSize = True
        Me.openingBox.Font = New System.Drawing.Font([Module].uq(Of String)(1388873431UI), 8.25!)
        Me.openingBox.Location = New System.Drawing.Point(94, 23)
        Me.openingBox.Name = [Module].uq(Of String)(2306224399UI)
        Me.openingBox.Size = New System.Drawing.Size(81, 13)
        Me.openingBox.TabIndex = 720
        Me.openingBox.Text = [Module].up(Of String)(2971368904UI)
        Me.openingBox.Visible = False
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font([Module].ur(Of String)(1343651907UI), 8.25!)
        Me.AmountLabel.Location = New System.Drawing.Point(115, 54)
        Me.AmountLabel.Name = [Module].ut(Of String)(2694515473UI)
        Me.AmountLabel.Size = New System.Drawing.Size(36, 13)
        Me.AmountLabel.TabIndex = 719
        Me.AmountLabel.Text = [Module].uq(Of String)(66050370UI)
        Me.AmountLabel.Visible = False
        '
        'DetailsTextBox1
        '
        Me.DetailsTextBox1.BackColor = System.Drawing.Color.LemonChiffon
        Me.DetailsTextBox1.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox1.Location = New System.Drawing.Point(68, 46)
        Me.DetailsTextBox1.MaxLength = 500
        Me.DetailsTextBox1.Multiline = True
        Me.DetailsTextBox1.Name = [Module].ur(Of String)(742285958UI)
        Me.DetailsTextBox1.ReadOnly = True
        Me.DetailsTextBox1.Size = New System.Drawing.Size(182, 47)
        Me.DetailsTextBox1.TabIndex = 1
        Me.DetailsTextBox1.TabStop = False
        Me.DetailsTextBox1.Tag = ""
        '
        'ContactTextBox
        '
        Me.ContactTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ContactTextBox.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactTextBox.Location = New System.Drawing.Point(507, 46)
        Me.ContactTextBox.MaxLength = 5
        Me.ContactTextBox.Name = [Module].ur(Of String)(1980096864UI)
        Me.ContactTextBox.ReadOnly = True
        Me.ContactTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ContactTextBox.TabIndex = 9
        Me.ContactTextBox.TabStop = False
        Me.ContactTextBox.Tag = ""
        Me.ContactTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailsLabel3
        '
        Me.DetailsLabel3.AutoSize = True
        Me.DetailsLabel3.Font = New System.Drawing.Font([Module].uq(Of String)(753056452UI), 9.0!)
        Me.DetailsLabel3.Location = New System.Drawing.Point(435, 49)
        Me.DetailsLabel3.Name = [Module].uq(Of String)(1444464058UI)
        Me.DetailsLabel3.Size = New System.Drawing.Size(65, 14)
        Me.DetailsLabel3.TabIndex = 718
        Me.DetailsLabel3.Text = [Module].us(Of String)(182616565UI)
        '
        'DetailsTextBox3
        '
        Me.DetailsTextBox3.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DetailsTextBox3.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox3.Location = New System.Drawing.Point(551, 46)
        Me.DetailsTextBox3.MaxLength = 12
        Me.DetailsTextBox3.Name = [Module].uq(Of String)(3443318521UI)
        Me.DetailsTextBox3.ReadOnly = True
        Me.DetailsTextBox3.Size = New System.Drawing.Size(61, 21)
        Me.DetailsTextBox3.TabIndex = 10
        Me.DetailsTextBox3.TabStop = False
        Me.DetailsTextBox3.Tag = ""
        Me.DetailsTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'reference2Box
        '
        Me.reference2Box.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.reference2Box.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reference2Box.Location = New System.Drawing.Point(507, 21)
        Me.reference2Box.MaxLength = 5
        Me.reference2Box.Name = [Module].uq(Of String)(311245066UI)
        Me.reference2Box.ReadOnly = True
        Me.reference2Box.Size = New System.Drawing.Size(40, 21)
        Me.reference2Box.TabIndex = 7
        Me.reference2Box.TabStop = False
        Me.reference2Box.Tag = ""
        Me.reference2Box.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailsLabel4
        '
        Me.DetailsLabel4.AutoSize = True
        Me.DetailsLabel4.Font = New System.Drawing.Font([Module].ut(Of String)(3451293250UI), 9.0!)
        Me.DetailsLabel4.Location = New System.Drawing.Point(460, 24)
        Me.DetailsLabel4.Name = [Module].ut(Of String)(405133249UI)
        Me.DetailsLabel4.Size = New System.Drawing.Size(41, 14)
        Me.DetailsLabel4.TabIndex = 717
        Me.DetailsLabel4.Text = [Module].ur(Of String)(86009630UI)
        '
        'CityTextBox
        '
        Me.CityTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CityTextBox.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityTextBox.Location = New System.Drawing.Point(551, 21)
        Me.CityTextBox.MaxLength = 12
        Me.CityTextBox.Name = [Module].us(Of String)(2195100965UI)
        Me.CityTextBox.ReadOnly = True
        Me.CityTextBox.Size = New System.Drawing.Size(61, 21)
        Me.CityTextBox.TabIndex = 8
        Me.CityTextBox.TabStop = False
        Me.CityTextBox.Tag = ""
        Me.CityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AmountTextBox
        '
        Me.AmountTextBox.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(370, 71)
        Me.AmountTextBox.MaxLength = 12
        Me.AmountTextBox.Name = [Module].up(Of String)(3975383119UI)
        Me.AmountTextBox.Size = New System.Drawing.Size(65, 21)
        Me.AmountTextBox.TabIndex = 11
        Me.AmountTextBox.Tag = ""
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailsTextBox7
        '
        Me.DetailsTextBox7.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DetailsTextBox7.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox7.Location = New System.Drawing.Point(370, 21)
        Me.DetailsTextBox7.MaxLength = 12
        Me.DetailsTextBox7.Name = [Module].ut(Of String)(2102681595UI)
        Me.DetailsTextBox7.ReadOnly = True
        Me.DetailsTextBox7.Size = New System.Drawing.Size(65, 21)
        Me.DetailsTextBox7.TabIndex = 4
        Me.DetailsTextBox7.TabStop = False
        Me.DetailsTextBox7.Tag = ""
        Me.DetailsTextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailsLabel5
        '
        Me.DetailsLabel5.AutoSize = True
        Me.DetailsLabel5.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!)
        Me.DetailsLabel5.Location = New System.Drawing.Point(254, 24)
        Me.DetailsLabel5.Name = [Module].ur(Of String)(183047265UI)
        Me.DetailsLabel5.Size = New System.Drawing.Size(52, 14)
        Me.DetailsLabel5.TabIndex = 714
        Me.DetailsLabel5.Text = [Module].ur(Of String)(3158114370UI)
        '
        'DetailsLabel6
        '
        Me.DetailsLabel6.AutoSize = True
        Me.DetailsLabel6.Font = New System.Drawing.Font([Module].uq(Of String)(753056452UI), 9.0!)
        Me.DetailsLabel6.Location = New System.Drawing.Point(256, 74)
        Me.DetailsLabel6.Name = [Module].ur(Of String)(4159745995UI)
        Me.DetailsLabel6.Size = New System.Drawing.Size(53, 14)
        Me.DetailsLabel6.TabIndex = 716
        Me.DetailsLabel6.Text = [Module].up(Of String)(1193854407UI)
        '
        'CountryTextBox
        '
        Me.CountryTextBox.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryTextBox.Location = New System.Drawing.Point(326, 21)
        Me.CountryTextBox.MaxLength = 5
        Me.CountryTextBox.Name = [Module].us(Of String)(1624480241UI)
        Me.CountryTextBox.Size = New System.Drawing.Size(40, 21)
        Me.CountryTextBox.TabIndex = 3
        Me.CountryTextBox.Tag = ""
        Me.CountryTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailsTextBox9
        '
        Me.DetailsTextBox9.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DetailsTextBox9.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox9.Location = New System.Drawing.Point(326, 46)
        Me.DetailsTextBox9.MaxLength = 5
        Me.DetailsTextBox9.Name = [Module].up(Of String)(1575436067UI)
        Me.DetailsTextBox9.ReadOnly = True
        Me.DetailsTextBox9.Size = New System.Drawing.Size(40, 21)
        Me.DetailsTextBox9.TabIndex = 5
        Me.DetailsTextBox9.TabStop = False
        Me.DetailsTextBox9.Tag = ""
        Me.DetailsTextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailsLabel7
        '
        Me.DetailsLabel7.AutoSize = True
        Me.DetailsLabel7.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 9.0!)
        Me.DetailsLabel7.Location = New System.Drawing.Point(254, 49)
        Me.DetailsLabel7.Name = [Module].us(Of String)(1375089434UI)
        Me.DetailsLabel7.Size = New System.Drawing.Size(56, 14)
        Me.DetailsLabel7.TabIndex = 715
        Me.DetailsLabel7.Text = [Module].up(Of String)(2193975688UI)
        '
        'statusBox
        '
        Me.statusBox.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusBox.Location = New System.Drawing.Point(507, 71)
        Me.statusBox.MaxLength = 12
        Me.statusBox.Name = [Module].ut(Of String)(3241822169UI)
        Me.statusBox.Size = New System.Drawing.Size(105, 21)
        Me.statusBox.TabIndex = 2
        Me.statusBox.Tag = ""
        Me.statusBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailsLabel8
        '
        Me.DetailsLabel8.AutoSize = True
        Me.DetailsLabel8.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!)
        Me.DetailsLabel8.Location = New System.Drawing.Point(441, 74)
        Me.DetailsLabel8.Name = [Module].up(Of String)(1874603338UI)
        Me.DetailsLabel8.Size = New System.Drawing.Size(60, 14)
        Me.DetailsLabel8.TabIndex = 713
        Me.DetailsLabel8.Text = [Module].us(Of String)(1876666007UI)
        '
        'sourceBox
        '
        Me.sourceBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.sourceBox.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sourceBox.Location = New System.Drawing.Point(370, 46)
        Me.sourceBox.MaxLength = 12
        Me.sourceBox.Name = [Module].ut(Of String)(993225809UI)
        Me.sourceBox.ReadOnly = True
        Me.sourceBox.Size = New System.Drawing.Size(65, 21)
        Me.sourceBox.TabIndex = 6
        Me.sourceBox.TabStop = False
        Me.sourceBox.Tag = ""
        Me.sourceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'keyBox
        '
        Me.keyBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.keyBox.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.keyBox.Location = New System.Drawing.Point(68, 21)
        Me.keyBox.MaxLength = 100
        Me.keyBox.Name = [Module].us(Of String)(2237131926UI)
        Me.keyBox.ReadOnly = True
        Me.keyBox.Size = New System.Drawing.Size(182, 21)
        Me.keyBox.TabIndex = 0
        Me.keyBox.Tag = ""
        '
        'ResultsLabel3
        '
        Me.ResultsLabel3.AutoSize = True
        Me.ResultsLabel3.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel3.Location = New System.Drawing.Point(6, 27)
        Me.ResultsLabel3.Name = [Module].ut(Of String)(573792135UI)
        Me.ResultsLabel3.Size = New System.Drawing.Size(68, 14)
        Me.ResultsLabel3.TabIndex = 687
        Me.ResultsLabel3.Text = [Module].us(Of String)(3011501954UI)
        '
        'subtotal
        '
        Me.subtotal.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.subtotal.Location = New System.Drawing.Point(127, 24)
        Me.subtotal.MaxLength = 12
        Me.subtotal.Name = [Module].ut(Of String)(828123924UI)
        Me.subtotal.Size = New System.Drawing.Size(75, 21)
        Me.subtotal.TabIndex = 0
        Me.subtotal.Tag = ""
        Me.subtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BankTextBox
        '
        Me.BankTextBox.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BankTextBox.Location = New System.Drawing.Point(272, 24)
        Me.BankTextBox.MaxLength = 12
        Me.BankTextBox.Name = [Module].ur(Of String)(3442133020UI)
        Me.BankTextBox.Size = New System.Drawing.Size(75, 21)
        Me.BankTextBox.TabIndex = 5
        Me.BankTextBox.Tag = ""
        Me.BankTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'discountTotal
        '
        Me.discountTotal.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.discountTotal.Location = New System.Drawing.Point(127, 72)
        Me.discountTotal.MaxLength = 12
        Me.discountTotal.Name = [Module].up(Of String)(2131953916UI)
        Me.discountTotal.Size = New System.Drawing.Size(75, 21)
        Me.discountTotal.TabIndex = 4
        Me.discountTotal.Tag = ""
        Me.discountTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DepthTextBox
        '
        Me.DepthTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DepthTextBox.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepthTextBox.Location = New System.Drawing.Point(83, 72)
        Me.DepthTextBox.MaxLength = 5
        Me.DepthTextBox.Name = [Module].ut(Of String)(3128651109UI)
        Me.DepthTextBox.ReadOnly = True
        Me.DepthTextBox.Size = New System.Drawing.Size(40, 21)
        Me.DepthTextBox.TabIndex = 3
        Me.DepthTextBox.Tag = ""
        Me.DepthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailsTextBox17
        '
        Me.DetailsTextBox17.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox17.Location = New System.Drawing.Point(127, 48)
        Me.DetailsTextBox17.MaxLength = 12
        Me.DetailsTextBox17.Name = [Module].ut(Of String)(2379118989UI)
        Me.DetailsTextBox17.Size = New System.Drawing.Size(75, 21)
        Me.DetailsTextBox17.TabIndex = 2
        Me.DetailsTextBox17.Tag = ""
        Me.DetailsTextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailsTextBox18
        '
        Me.DetailsTextBox18.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DetailsTextBox18.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox18.Location = New System.Drawing.Point(83, 48)
        Me.DetailsTextBox18.MaxLength = 5
        Me.DetailsTextBox18.Name = [Module].ur(Of String)(1272226847UI)
        Me.DetailsTextBox18.ReadOnly = True
        Me.DetailsTextBox18.Size = New System.Drawing.Size(40, 21)
        Me.DetailsTextBox18.TabIndex = 1
        Me.DetailsTextBox18.Tag = ""
        Me.DetailsTextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailsTextBox19
        '
        Me.DetailsTextBox19.BackColor = System.Drawing.Color.PaleGreen
        Me.DetailsTextBox19.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox19.Location = New System.Drawing.Point(272, 48)
        Me.DetailsTextBox19.MaxLength = 12
        Me.DetailsTextBox19.Name = [Module].ut(Of String)(540506461UI)
        Me.DetailsTextBox19.ReadOnly = True
        Me.DetailsTextBox19.Size = New System.Drawing.Size(75, 21)
        Me.DetailsTextBox19.TabIndex = 6
        Me.DetailsTextBox19.Tag = ""
        Me.DetailsTextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PeriodLabel2
        '
        Me.PeriodLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PeriodLabel2.AutoSize = True
        Me.PeriodLabel2.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodLabel2.Location = New System.Drawing.Point(570, 608)
        Me.PeriodLabel2.Name = [Module].ut(Of String)(1750196680UI)
        Me.PeriodLabel2.Size = New System.Drawing.Size(20, 13)
        Me.PeriodLabel2.TabIndex = 554
        Me.PeriodLabel2.Text = [Module].up(Of String)(3990149751UI)
        '
        'PeriodLabel1
        '
        Me.PeriodLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PeriodLabel1.AutoSize = True
        Me.PeriodLabel1.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodLabel1.Location = New System.Drawing.Point(423, 608)
        Me.PeriodLabel1.Name = [Module].up(Of String)(445968577UI)
        Me.PeriodLabel1.Size = New System.Drawing.Size(36, 13)
        Me.PeriodLabel1.TabIndex = 553
        Me.PeriodLabel1.Text = [Module].ur(Of String)(2477906896UI)
        '
        'FromDatePicker
        '
        Me.FromDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FromDatePicker.CustomFormat = [Module].ut(Of String)(438357484UI)
        Me.FromDatePicker.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(595, 604)
        Me.FromDatePicker.Name = [Module].ur(Of String)(1633981566UI)
        Me.FromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker.TabIndex = 20
        '
        'ToDatePicker
        '
        Me.ToDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToDatePicker.CustomFormat = [Module].ut(Of String)(438357484UI)
        Me.ToDatePicker.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDatePicker.Location = New System.Drawing.Point(465, 604)
        Me.ToDatePicker.Name = [Module].ut(Of String)(1827904212UI)
        Me.ToDatePicker.Size = New System.Drawing.Size(94, 21)
        Me.ToDatePicker.TabIndex = 19
        '
        'FilterGroup
        '
        Me.FilterGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterGroup.Controls.Add(Me.BalanceTextBox)
        Me.FilterGroup.Controls.Add(Me.ExtraLabel)
        Me.FilterGroup.Controls.Add(Me.ResultsLabel3)
        Me.FilterGroup.Controls.Add(Me.ResultsLabel5)
        Me.FilterGroup.Controls.Add(Me.ResultsLabel4)
        Me.FilterGroup.Controls.Add(Me.discountTotal)
        Me.FilterGroup.Controls.Add(Me.DetailsTextBox18)
        Me.FilterGroup.Controls.Add(Me.DetailsTextBox17)
        Me.FilterGroup.Controls.Add(Me.DepthTextBox)
        Me.FilterGroup.Controls.Add(Me.ResultsLabel1)
        Me.FilterGroup.Controls.Add(Me.unitSymbol)
        Me.FilterGroup.Controls.Add(Me.BankTextBox)
        Me.FilterGroup.Controls.Add(Me.DetailsTextBox19)
        Me.FilterGroup.Controls.Add(Me.subtotal)
        Me.FilterGroup.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!)
        Me.FilterGroup.Location = New System.Drawing.Point(162, 339)
        Me.FilterGroup.Name = [Module].us(Of String)(922056726UI)
        Me.FilterGroup.Size = New System.Drawing.Size(353, 107)
        Me.FilterGroup.TabIndex = 12
        Me.FilterGroup.TabStop = False
        Me.FilterGroup.Text = [Module].uq(Of String)(3051378304UI)
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.BalanceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BalanceTextBox.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceTextBox.Location = New System.Drawing.Point(272, 72)
        Me.BalanceTextBox.MaxLength = 10
        Me.BalanceTextBox.Name = [Module].up(Of String)(2757474301UI)
        Me.BalanceTextBox.ReadOnly = True
        Me.BalanceTextBox.Size = New System.Drawing.Size(75, 21)
        Me.BalanceTextBox.TabIndex = 785
        Me.BalanceTextBox.TabStop = False
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BalanceTextBox.Visible = False
        '
        'ExtraLabel
        '
        Me.ExtraLabel.AutoSize = True
        Me.ExtraLabel.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraLabel.ForeColor = System.Drawing.Color.Black
        Me.ExtraLabel.Location = New System.Drawing.Point(224, 76)
        Me.ExtraLabel.Name = [Module].uq(Of String)(3511363465UI)
        Me.ExtraLabel.Size = New System.Drawing.Size(31, 13)
        Me.ExtraLabel.TabIndex = 786
        Me.ExtraLabel.Text = [Module].uq(Of String)(892006069UI)
        Me.ExtraLabel.Visible = False
        '
        'ResultsLabel5
        '
        Me.ResultsLabel5.AutoSize = True
        Me.ResultsLabel5.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel5.Location = New System.Drawing.Point(208, 51)
        Me.ResultsLabel5.Name = [Module].uq(Of String)(1493800576UI)
        Me.ResultsLabel5.Size = New System.Drawing.Size(47, 14)
        Me.ResultsLabel5.TabIndex = 538
        Me.ResultsLabel5.Text = [Module].uq(Of String)(4142948880UI)
        '
        'ResultsLabel4
        '
        Me.ResultsLabel4.AutoSize = True
        Me.ResultsLabel4.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel4.Location = New System.Drawing.Point(208, 27)
        Me.ResultsLabel4.Name = [Module].us(Of String)(128210921UI)
        Me.ResultsLabel4.Size = New System.Drawing.Size(57, 14)
        Me.ResultsLabel4.TabIndex = 537
        Me.ResultsLabel4.Text = [Module].up(Of String)(3296593594UI)
        '
        'ResultsLabel1
        '
        Me.ResultsLabel1.Font = New System.Drawing.Font([Module].ut(Of String)(3451293250UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel1.Location = New System.Drawing.Point(6, 51)
        Me.ResultsLabel1.Name = [Module].us(Of String)(3263687720UI)
        Me.ResultsLabel1.Size = New System.Drawing.Size(50, 14)
        Me.ResultsLabel1.TabIndex = 535
        Me.ResultsLabel1.Text = [Module].us(Of String)(2332601077UI)
        '
        'unitSymbol
        '
        Me.unitSymbol.Font = New System.Drawing.Font([Module].ut(Of String)(3451293250UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unitSymbol.Location = New System.Drawing.Point(6, 75)
        Me.unitSymbol.Name = [Module].ur(Of String)(3121469031UI)
        Me.unitSymbol.Size = New System.Drawing.Size(50, 14)
        Me.unitSymbol.TabIndex = 536
        Me.unitSymbol.Text = [Module].ur(Of String)(3166314081UI)
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridMenuItem1, Me.GridMenuItem2, Me.GridMenuItem3})
        Me.GridContextMenu.Name = [Module].ur(Of String)(3983705569UI)
        Me.GridContextMenu.Size = New System.Drawing.Size(223, 70)
        '
        'GridMenuItem1
        '
        Me.GridMenuItem1.Name = [Module].ut(Of String)(3488741538UI)
        Me.GridMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.GridMenuItem1.Text = [Module].ut(Of String)(4050890628UI)
        Me.GridMenuItem1.Visible = False
        '
        'GridMenuItem2
        '
        Me.GridMenuItem2.Name = [Module].ur(Of String)(2779384417UI)
        Me.GridMenuItem2.Size = New System.Drawing.Size(222, 22)
        Me.GridMenuItem2.Text = [Module].us(Of String)(684711686UI)
        '
        'GridMenuItem3
        '
        Me.GridMenuItem3.Name = [Module].uq(Of String)(3998760555UI)
        Me.GridMenuItem3.Size = New System.Drawing.Size(222, 22)
        Me.GridMenuItem3.Text = [Module].ur(Of String)(1511676811UI)
        Me.GridMenuItem3.Visible = False
        '
        'ResultsGrid
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.ResultsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultsGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridImageColumn, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn25, Me.GridColumn26, Me.GridColumn27, Me.GridColumn28, Me.GridColumn29, Me.GridColumn30, Me.GridColumn31, Me.GridColumn32, Me.GridColumn33, Me.GridColumn34})
        Me.ResultsGrid.Location = New System.Drawing.Point(10, 196)
        Me.ResultsGrid.MultiSelect = False
        Me.ResultsGrid.Name = [Module].up(Of String)(211480880UI)
        Me.ResultsGrid.RowHeadersWidth = 21
        Me.ResultsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ResultsGrid.Size = New System.Drawing.Size(1123, 131)
        Me.ResultsGrid.TabIndex = 11
        '
        'GridColumn1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.GridColumn1.HeaderText = [Module].ur(Of String)(186317948UI)
        Me.GridColumn1.MaxInputLength = 5
        Me.GridColumn1.Name = [Module].us(Of String)(2313100126UI)
        Me.GridColumn1.ReadOnly = True
        Me.GridColumn1.Visible = False
        Me.GridColumn1.Width = 60
        '
        'GridColumn2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridColumn2.HeaderText = [Module].up(Of String)(605345969UI)
        Me.GridColumn2.MaxInputLength = 50
        Me.GridColumn2.Name = [Module].uq(Of String)(2768596796UI)
        Me.GridColumn2.Visible = False
        Me.GridColumn2.Width = 80
        '
        'GridColumn3
        '
        Me.GridColumn3.HeaderText = [Module].us(Of String)(2715008816UI)
        Me.GridColumn3.Name = [Module].ur(Of String)(2383978678UI)
        Me.GridColumn3.Visible = False
        '
        'GridColumn4
        '
        Me.GridColumn4.HeaderText = [Module].us(Of String)(4151055181UI)
        Me.GridColumn4.Name = [Module].ut(Of String)(716577767UI)
        Me.GridColumn4.Visible = False
        '
        'GridColumn5
        '
        Me.GridColumn5.HeaderText = [Module].us(Of String)(592024907UI)
        Me.GridColumn5.Name = [Module].us(Of String)(592024907UI)
        Me.GridColumn5.Visible = False
        '
        'GridColumn6
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn6.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridColumn6.HeaderText = [Module].uq(Of String)(2267373554UI)
        Me.GridColumn6.Name = [Module].ur(Of String)(3927505223UI)
        Me.GridColumn6.ReadOnly = True
        Me.GridColumn6.Visible = False
        Me.GridColumn6.Width = 80
        '
        'GridColumn7
        '
        Me.GridColumn7.HeaderText = [Module].us(Of String)(1361488023UI)
        Me.GridColumn7.Name = [Module].uq(Of String)(2683082688UI)
        Me.GridColumn7.ReadOnly = True
        Me.GridColumn7.Width = 200
        '
        'GridColumn8
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn8.DefaultCellStyle = DataGridViewCellStyle7
        Me.GridColumn8.HeaderText = [Module].up(Of String)(530892047UI)
        Me.GridColumn8.MaxInputLength = 10
        Me.GridColumn8.Name = [Module].up(Of String)(530892047UI)
        Me.GridColumn8.Width = 60
        '
        'GridColumn9
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn9.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridColumn9.HeaderText = [Module].us(Of String)(485148527UI)
        Me.GridColumn9.MaxInputLength = 10
        Me.GridColumn9.Name = [Module].ur(Of String)(1865830715UI)
        Me.GridColumn9.ReadOnly = True
        Me.GridColumn9.Visible = False
        Me.GridColumn9.Width = 60
        '
        'GridColumn10
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn10.DefaultCellStyle = DataGridViewCellStyle9
        Me.GridColumn10.HeaderText = [Module].ur(Of String)(1088516515UI)
        Me.GridColumn10.Name = [Module].uq(Of String)(2170723063UI)
        Me.GridColumn10.ReadOnly = True
        Me.GridColumn10.Width = 50
        '
        'GridColumn11
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn11.DefaultCellStyle = DataGridViewCellStyle10
        Me.GridColumn11.HeaderText = [Module].ut(Of String)(2148851234UI)
        Me.GridColumn11.MaxInputLength = 10
        Me.GridColumn11.Name = [Module].up(Of String)(3686672457UI)
        Me.GridColumn11.Visible = False
        '
        'GridColumn12
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn12.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridColumn12.HeaderText = [Module].us(Of String)(2305290852UI)
        Me.GridColumn12.Name = [Module].ut(Of String)(1961468204UI)
        Me.GridColumn12.Visible = False
        Me.GridColumn12.Width = 50
        '
        'GridColumn13
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn13.DefaultCellStyle = DataGridViewCellStyle12
        Me.GridColumn13.HeaderText = [Module].up(Of String)(3091451623UI)
        Me.GridColumn13.MaxInputLength = 10
        Me.GridColumn13.Name = [Module].uq(Of String)(2310804140UI)
        Me.GridColumn13.Width = 60
        '
        'GridColumn14
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn14.DefaultCellStyle = DataGridViewCellStyle13
        Me.GridColumn14.HeaderText = [Module].us(Of String)(366276728UI)
        Me.GridColumn14.MaxInputLength = 10
        Me.GridColumn14.Name = [Module].uq(Of String)(2003781222UI)
        Me.GridColumn14.Visible = False
        Me.GridColumn14.Width = 60
        '
        'GridColumn15
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn15.DefaultCellStyle = DataGridViewCellStyle14
        Me.GridColumn15.HeaderText = [Module].uq(Of String)(2787359123UI)
        Me.GridColumn15.Name = [Module].ur(Of String)(3590188532UI)
        Me.GridColumn15.ReadOnly = True
        Me.GridColumn15.Width = 70
        '
        'GridColumn16
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn16.DefaultCellStyle = DataGridViewCellStyle15
        Me.GridColumn16.HeaderText = [Module].uq(Of String)(3063476187UI)
        Me.GridColumn16.Name = [Module].us(Of String)(3849029180UI)
        Me.GridColumn16.Width = 50
        '
        'GridColumn17
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn17.DefaultCellStyle = DataGridViewCellStyle16
        Me.GridColumn17.HeaderText = [Module].ur(Of String)(3560545112UI)
        Me.GridColumn17.Name = [Module].ur(Of String)(657916509UI)
        Me.GridColumn17.Width = 70
        '
        'GridColumn18
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn18.DefaultCellStyle = DataGridViewCellStyle17
        Me.GridColumn18.HeaderText = [Module].ut(Of String)(2859652466UI)
        Me.GridColumn18.Name = [Module].ut(Of String)(1659438420UI)
        Me.GridColumn18.Width = 70
        '
        'GridColumn19
        '
        Me.GridColumn19.HeaderText = [Module].up(Of String)(4243190306UI)
        Me.GridColumn19.Name = [Module].uq(Of String)(82674093UI)
        Me.GridColumn19.Visible = False
        '
        'GridColumn20
        '
        Me.GridColumn20.HeaderText = [Module].uq(Of String)(2858139480UI)
        Me.GridColumn20.Name = [Module].uq(Of String)(2858139480UI)
        Me.GridColumn20.Visible = False
        '
        'GridImageColumn
        '
        Me.GridImageColumn.HeaderText = [Module].up(Of String)(2228717848UI)
        Me.GridImageColumn.Name = [Module].us(Of String)(2757627967UI)
        Me.GridImageColumn.Visible = False
        '
        'GridColumn21
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn21.DefaultCellStyle = DataGridViewCellStyle18
        Me.GridColumn21.HeaderText = [Module].up(Of String)(456829336UI)
        Me.GridColumn21.MaxInputLength = 10
        Me.GridColumn21.Name = [Module].up(Of String)(3110515339UI)
        Me.GridColumn21.Visible = False
        Me.GridColumn21.Width = 60
        '
        'GridColumn22
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn22.DefaultCellStyle = DataGridViewCellStyle19
        Me.GridColumn22.HeaderText = [Module].uq(Of String)(1528303798UI)
        Me.GridColumn22.Name = [Module].up(Of String)(639121365UI)
        Me.GridColumn22.ReadOnly = True
        Me.GridColumn22.Width = 50
        '
        'GridColumn23
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn23.DefaultCellStyle = DataGridViewCellStyle20
        Me.GridColumn23.HeaderText = [Module].up(Of String)(1301828296UI)
        Me.GridColumn23.Name = [Module].ut(Of String)(1046816645UI)
        Me.GridColumn23.ReadOnly = True
        Me.GridColumn23.Width = 70
        '
        'GridColumn24
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn24.DefaultCellStyle = DataGridViewCellStyle21
        Me.GridColumn24.HeaderText = [Module].us(Of String)(1634199249UI)
        Me.GridColumn24.Name = [Module].ut(Of String)(2913225748UI)
        Me.GridColumn24.ReadOnly = True
        Me.GridColumn24.Visible = False
        '
        'GridColumn25
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn25.DefaultCellStyle = DataGridViewCellStyle22
        Me.GridColumn25.HeaderText = [Module].up(Of String)(2524690581UI)
        Me.GridColumn25.Name = [Module].up(Of String)(2162896911UI)
        Me.GridColumn25.ReadOnly = True
        Me.GridColumn25.Visible = False
        '
        'GridColumn26
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn26.DefaultCellStyle = DataGridViewCellStyle23
        Me.GridColumn26.HeaderText = [Module].ur(Of String)(870348833UI)
        Me.GridColumn26.Name = [Module].up(Of String)(2919616203UI)
        Me.GridColumn26.ReadOnly = True
        Me.GridColumn26.Width = 5
        '
        'GridColumn27
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn27.DefaultCellStyle = DataGridViewCellStyle24
        Me.GridColumn27.HeaderText = [Module].up(Of String)(2363166245UI)
        Me.GridColumn27.Name = [Module].uq(Of String)(899089105UI)
        Me.GridColumn27.ReadOnly = True
        Me.GridColumn27.Width = 70
        '
        'GridColumn28
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridColumn28.DefaultCellStyle = DataGridViewCellStyle25
        Me.GridColumn28.HeaderText = [Module].uq(Of String)(2396318248UI)
        Me.GridColumn28.Name = [Module].uq(Of String)(4150031916UI)
        Me.GridColumn28.ReadOnly = True
        Me.GridColumn28.Width = 50
        '
        'GridColumn29
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridColumn29.DefaultCellStyle = DataGridViewCellStyle26
        Me.GridColumn29.HeaderText = [Module].up(Of String)(4132290247UI)
        Me.GridColumn29.Name = [Module].us(Of String)(3026222690UI)
        Me.GridColumn29.ReadOnly = True
        Me.GridColumn29.Width = 70
        '
        'GridColumn30
        '
        Me.GridColumn30.HeaderText = [Module].us(Of String)(3764967258UI)
        Me.GridColumn30.Name = [Module].us(Of String)(390494959UI)
        Me.GridColumn30.ReadOnly = True
        Me.GridColumn30.Visible = False
        '
        'GridColumn31
        '
        Me.GridColumn31.HeaderText = [Module].us(Of String)(1783896999UI)
        Me.GridColumn31.Name = [Module].us(Of String)(1808140404UI)
        Me.GridColumn31.ReadOnly = True
        '
        'GridColumn32
        '
        Me.GridColumn32.HeaderText = [Module].us(Of String)(877053761UI)
        Me.GridColumn32.Name = [Module].us(Of String)(877053761UI)
        Me.GridColumn32.ReadOnly = True
        Me.GridColumn32.Visible = False
        '
        'GridColumn33
        '
        Me.GridColumn33.HeaderText = [Module].ut(Of String)(3948776759UI)
        Me.GridColumn33.Name = [Module].up(Of String)(3907790314UI)
        Me.GridColumn33.ReadOnly = True
        Me.GridColumn33.Visible = False
        '
        'GridColumn34
        '
        Me.GridColumn34.HeaderText = [Module].up(Of String)(3398191346UI)
        Me.GridColumn34.Name = [Module].up(Of String)(3398191346UI)
        Me.GridColumn34.ReadOnly = True
        Me.GridColumn34.Visible = False
        '
        'ResultsLabel6
        '
        Me.ResultsLabel6.AutoSize = True
        Me.ResultsLabel6.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ResultsLabel6.Location = New System.Drawing.Point(101, 152)
        Me.ResultsLabel6.Name = [Module].ut(Of String)(3188187448UI)
        Me.ResultsLabel6.Size = New System.Drawing.Size(32, 13)
        Me.ResultsLabel6.TabIndex = 741
        Me.ResultsLabel6.Text = [Module].uq(Of String)(2138321058UI)
        '
        'unitCombo
        '
        Me.unitCombo.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unitCombo.FormattingEnabled = True
        Me.unitCombo.Location = New System.Drawing.Point(429, 168)
        Me.unitCombo.Name = [Module].ut(Of String)(1854242647UI)
        Me.unitCombo.Size = New System.Drawing.Size(72, 21)
        Me.unitCombo.TabIndex = 4
        Me.unitCombo.TabStop = False
        Me.unitCombo.Tag = [Module].up(Of String)(2474066304UI)
        '
        'ResultsLabel7
        '
        Me.ResultsLabel7.AutoSize = True
        Me.ResultsLabel7.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel7.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel7.Location = New System.Drawing.Point(429, 152)
        Me.ResultsLabel7.Name = [Module].ur(Of String)(3832678822UI)
        Me.ResultsLabel7.Size = New System.Drawing.Size(33, 13)
        Me.ResultsLabel7.TabIndex = 735
        Me.ResultsLabel7.Text = [Module].uq(Of String)(2170723063UI)
        '
        'ResultsLabel8
        '
        Me.ResultsLabel8.AutoSize = True
        Me.ResultsLabel8.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel8.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel8.Location = New System.Drawing.Point(131, 172)
        Me.ResultsLabel8.Name = [Module].ur(Of String)(42892016UI)
        Me.ResultsLabel8.Size = New System.Drawing.Size(46, 13)
        Me.ResultsLabel8.TabIndex = 734
        Me.ResultsLabel8.Text = [Module].ut(Of String)(549982634UI)
        Me.ResultsLabel8.Visible = False
        '
        'ResultsLabel9
        '
        Me.ResultsLabel9.AutoSize = True
        Me.ResultsLabel9.Font = New System.Drawing.Font([Module].us(Of String)(631956502UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel9.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel9.Location = New System.Drawing.Point(50, 172)
        Me.ResultsLabel9.Name = [Module].uq(Of String)(1367964243UI)
        Me.ResultsLabel9.Size = New System.Drawing.Size(38, 13)
        Me.ResultsLabel9.TabIndex = 726
        Me.ResultsLabel9.Text = [Module].ur(Of String)(1599662559UI)
        Me.ResultsLabel9.Visible = False
        '
        'ResultsLabel10
        '
        Me.ResultsLabel10.AutoSize = True
        Me.ResultsLabel10.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel10.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel10.Location = New System.Drawing.Point(9, 152)
        Me.ResultsLabel10.Name = [Module].uq(Of String)(3382364870UI)
        Me.ResultsLabel10.Size = New System.Drawing.Size(71, 13)
        Me.ResultsLabel10.TabIndex = 731
        Me.ResultsLabel10.Text = [Module].ut(Of String)(2766900669UI)
        '
        'FilterCodeBox
        '
        Me.FilterCodeBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FilterCodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FilterCodeBox.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCodeBox.Location = New System.Drawing.Point(11, 168)
        Me.FilterCodeBox.MaxLength = 50
        Me.FilterCodeBox.Name = [Module].us(Of String)(3244376401UI)
        Me.FilterCodeBox.ReadOnly = True
        Me.FilterCodeBox.Size = New System.Drawing.Size(300, 21)
        Me.FilterCodeBox.TabIndex = 2
        '
        'FilterNameBox
        '
        Me.FilterNameBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.FilterNameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FilterNameBox.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterNameBox.Location = New System.Drawing.Point(581, 168)
        Me.FilterNameBox.MaxLength = 10
        Me.FilterNameBox.Name = [Module].ur(Of String)(1220909522UI)
        Me.FilterNameBox.ReadOnly = True
        Me.FilterNameBox.Size = New System.Drawing.Size(70, 21)
        Me.FilterNameBox.TabIndex = 6
        Me.FilterNameBox.TabStop = False
        Me.FilterNameBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResultsLabel11
        '
        Me.ResultsLabel11.AutoSize = True
        Me.ResultsLabel11.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel11.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel11.Location = New System.Drawing.Point(578, 151)
        Me.ResultsLabel11.Name = [Module].ut(Of String)(2386557740UI)
        Me.ResultsLabel11.Size = New System.Drawing.Size(47, 13)
        Me.ResultsLabel11.TabIndex = 730
        Me.ResultsLabel11.Text = [Module].us(Of String)(3051256504UI)
        '
        'FilterRefBox
        '
        Me.FilterRefBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FilterRefBox.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterRefBox.Location = New System.Drawing.Point(365, 168)
        Me.FilterRefBox.MaxLength = 10
        Me.FilterRefBox.Name = [Module].ur(Of String)(3778113898UI)
        Me.FilterRefBox.Size = New System.Drawing.Size(59, 21)
        Me.FilterRefBox.TabIndex = 4
        Me.FilterRefBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResultsLabel12
        '
        Me.ResultsLabel12.AutoSize = True
        Me.ResultsLabel12.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel12.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel12.Location = New System.Drawing.Point(362, 152)
        Me.ResultsLabel12.Name = [Module].uq(Of String)(1011356175UI)
        Me.ResultsLabel12.Size = New System.Drawing.Size(27, 13)
        Me.ResultsLabel12.TabIndex = 729
        Me.ResultsLabel12.Text = [Module].ur(Of String)(2978757254UI)
        '
        'FilterNotesBox
        '
        Me.FilterNotesBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FilterNotesBox.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterNotesBox.Location = New System.Drawing.Point(506, 168)
        Me.FilterNotesBox.MaxLength = 10
        Me.FilterNotesBox.Name = [Module].ut(Of String)(2408970540UI)
        Me.FilterNotesBox.Size = New System.Drawing.Size(70, 21)
        Me.FilterNotesBox.TabIndex = 5
        Me.FilterNotesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResultsLabel13
        '
        Me.ResultsLabel13.AutoSize = True
        Me.ResultsLabel13.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel13.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel13.Location = New System.Drawing.Point(503, 152)
        Me.ResultsLabel13.Name = [Module].us(Of String)(1867984095UI)
        Me.ResultsLabel13.Size = New System.Drawing.Size(33, 13)
        Me.ResultsLabel13.TabIndex = 727
        Me.ResultsLabel13.Text = [Module].ut(Of String)(1423488472UI)
        '
        'ResultsTextBox5
        '
        Me.ResultsTextBox5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ResultsTextBox5.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsTextBox5.Location = New System.Drawing.Point(656, 168)
        Me.ResultsTextBox5.MaxLength = 10
        Me.ResultsTextBox5.Name = [Module].uq(Of String)(3420084255UI)
        Me.ResultsTextBox5.Size = New System.Drawing.Size(50, 21)
        Me.ResultsTextBox5.TabIndex = 7
        Me.ResultsTextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResultsLabel15
        '
        Me.ResultsLabel15.AutoSize = True
        Me.ResultsLabel15.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel15.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel15.Location = New System.Drawing.Point(653, 152)
        Me.ResultsLabel15.Name = [Module].us(Of String)(1447390037UI)
        Me.ResultsLabel15.Size = New System.Drawing.Size(47, 13)
        Me.ResultsLabel15.TabIndex = 743
        Me.ResultsLabel15.Text = [Module].uq(Of String)(3063476187UI)
        '
        'ResultsTextBox6
        '
        Me.ResultsTextBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ResultsTextBox6.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsTextBox6.Location = New System.Drawing.Point(711, 168)
        Me.ResultsTextBox6.MaxLength = 10
        Me.ResultsTextBox6.Name = [Module].ur(Of String)(2934165484UI)
        Me.ResultsTextBox6.Size = New System.Drawing.Size(70, 21)
        Me.ResultsTextBox6.TabIndex = 8
        Me.ResultsTextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResultsLabel16
        '
        Me.ResultsLabel16.AutoSize = True
        Me.ResultsLabel16.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel16.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel16.Location = New System.Drawing.Point(708, 152)
        Me.ResultsLabel16.Name = [Module].ur(Of String)(4157350572UI)
        Me.ResultsLabel16.Size = New System.Drawing.Size(56, 13)
        Me.ResultsLabel16.TabIndex = 745
        Me.ResultsLabel16.Text = [Module].us(Of String)(374086002UI)
        '
        'ResultsTextBox7
        '
        Me.ResultsTextBox7.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ResultsTextBox7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ResultsTextBox7.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsTextBox7.Location = New System.Drawing.Point(786, 168)
        Me.ResultsTextBox7.MaxLength = 10
        Me.ResultsTextBox7.Name = [Module].uq(Of String)(2851537194UI)
        Me.ResultsTextBox7.ReadOnly = True
        Me.ResultsTextBox7.Size = New System.Drawing.Size(70, 21)
        Me.ResultsTextBox7.TabIndex = 9
        Me.ResultsTextBox7.TabStop = False
        Me.ResultsTextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResultsLabel17
        '
        Me.ResultsLabel17.AutoSize = True
        Me.ResultsLabel17.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsLabel17.ForeColor = System.Drawing.Color.Black
        Me.ResultsLabel17.Location = New System.Drawing.Point(783, 151)
        Me.ResultsLabel17.Name = [Module].uq(Of String)(4245729164UI)
        Me.ResultsLabel17.Size = New System.Drawing.Size(51, 13)
        Me.ResultsLabel17.TabIndex = 747
        Me.ResultsLabel17.Text = [Module].uq(Of String)(581099764UI)
        '
        'ResultsButton
        '
        Me.ResultsButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResultsButton.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsButton.Image = ImageResources.add2
        Me.ResultsButton.Location = New System.Drawing.Point(889, 153)
        Me.ResultsButton.Name = [Module].up(Of String)(988874096UI)
        Me.ResultsButton.Size = New System.Drawing.Size(94, 37)
        Me.ResultsButton.TabIndex = 10
        Me.ResultsButton.Text = [Module].uq(Of String)(892486819UI)
        Me.ResultsButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ResultsButton.UseVisualStyleBackColor = False
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Font = New System.Drawing.Font([Module].us(Of String)(1787235680UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Image = CType(resources.GetObject([Module].ur(Of String)(2802187023UI)), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(1061, 596)
        Me.ExitButton.Name = [Module].up(Of String)(2075073149UI)
        Me.ExitButton.Size = New System.Drawing.Size(79, 33)
        Me.ExitButton.TabIndex = 24
        Me.ExitButton.Text = [Module].ut(Of String)(423515090UI)
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'ActionButton1
        '
        Me.ActionButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActionButton1.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton1.Image = ImageResources.Play_Back
        Me.ActionButton1.Location = New System.Drawing.Point(352, 599)
        Me.ActionButton1.Name = [Module].ut(Of String)(33906636UI)
        Me.ActionButton1.Size = New System.Drawing.Size(67, 31)
        Me.ActionButton1.TabIndex = 18
        Me.ActionButton1.Text = [Module].us(Of String)(2354258449UI)
        Me.ActionButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ActionButton1.UseVisualStyleBackColor = True
        '
        'saveButton
        '
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.saveButton.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveButton.Image = ImageResources.Play_1_Forward
        Me.saveButton.Location = New System.Drawing.Point(273, 599)
        Me.saveButton.Name = [Module].up(Of String)(2227738145UI)
        Me.saveButton.Size = New System.Drawing.Size(75, 31)
        Me.saveButton.TabIndex = 17
        Me.saveButton.Text = [Module].us(Of String)(2236328930UI)
        Me.saveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.saveButton.UseVisualStyleBackColor = True
        '
        'ActionButton3
        '
        Me.ActionButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionButton3.Font = New System.Drawing.Font([Module].ut(Of String)(468042272UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton3.Image = ImageResources.save
        Me.ActionButton3.Location = New System.Drawing.Point(194, 599)
        Me.ActionButton3.Name = [Module].uq(Of String)(1284124503UI)
        Me.ActionButton3.Size = New System.Drawing.Size(75, 31)
        Me.ActionButton3.TabIndex = 16
        Me.ActionButton3.Text = [Module].uq(Of String)(927516435UI)
        Me.ActionButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ActionButton3.UseVisualStyleBackColor = True
        '
        'deleteButton
        '
        Me.deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.deleteButton.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deleteButton.Image = ImageResources.Delete
        Me.deleteButton.Location = New System.Drawing.Point(126, 599)
        Me.deleteButton.Name = [Module].up(Of String)(616232606UI)
        Me.deleteButton.Size = New System.Drawing.Size(64, 31)
        Me.deleteButton.TabIndex = 15
        Me.deleteButton.Text = [Module].uq(Of String)(2195159204UI)
        Me.deleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.deleteButton.UseVisualStyleBackColor = True
        '
        'cancelButton
        '
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.Font = New System.Drawing.Font([Module].ur(Of String)(629102342UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelButton.Image = ImageResources.refresh
        Me.cancelButton.Location = New System.Drawing.Point(65, 599)
        Me.cancelButton.Name = [Module].uq(Of String)(3702981822UI)
        Me.cancelButton.Size = New System.Drawing.Size(57, 31)
        Me.cancelButton.TabIndex = 14
        Me.cancelButton.Text = [Module].ut(Of String)(2985602167UI)
        Me.cancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cancelButton.UseVisualStyleBackColor = True
        '
        'printButton
        '
        Me.printButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.printButton.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printButton.Image = ImageResources.LeftArrow
        Me.printButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.printButton.Location = New System.Drawing.Point(4, 599)
        Me.printButton.Name = [Module].uq(Of String)(1020586072UI)
        Me.printButton.Size = New System.Drawing.Size(57, 31)
        Me.printButton.TabIndex = 0
        Me.printButton.Text = [Module].up(Of String)(3270348637UI)
        Me.printButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.printButton.UseVisualStyleBackColor = True
        '
        'RemarkLabel
        '
        Me.RemarkLabel.AutoSize = True
        Me.RemarkLabel.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarkLabel.ForeColor = System.Drawing.Color.Black
        Me.RemarkLabel.Location = New System.Drawing.Point(211, 172)
        Me.RemarkLabel.Name = [Module].ut(Of String)(590724613UI)
        Me.RemarkLabel.Size = New System.Drawing.Size(94, 13)
        Me.RemarkLabel.TabIndex = 748
        Me.RemarkLabel.Text = [Module].ur(Of String)(66915337UI)
        Me.RemarkLabel.Visible = False
        '
        'GridControl
        '
        Me.GridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl.ContextMenuStrip = Me.GridContextMenu
        Me.GridControl.Location = New System.Drawing.Point(6, 451)
        Me.GridControl.LookAndFeel.SkinName = [Module].us(Of String)(3545694222UI)
        Me.GridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl.MainView = Me.DetailGrid
        Me.GridControl.Name = [Module].up(Of String)(3378322526UI)
        Me.GridControl.Size = New System.Drawing.Size(1131, 144)
        Me.GridControl.TabIndex = 749
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailGrid})
        '
        'DetailGrid
        '
        Me.DetailGrid.Appearance.FooterPanel.Font = New System.Drawing.Font([Module].ur(Of String)(3603248180UI), 11.25!)
        Me.DetailGrid.Appearance.FooterPanel.Options.UseFont = True
        Me.DetailGrid.Appearance.HeaderPanel.Font = New System.Drawing.Font([Module].uq(Of String)(753056452UI), 11.25!)
        Me.DetailGrid.Appearance.HeaderPanel.Options.UseFont = True
        Me.DetailGrid.Appearance.Row.Font = New System.Drawing.Font([Module].up(Of String)(3801963369UI), 11.25!)
        Me.DetailGrid.Appearance.Row.Options.UseFont = True
        Me.DetailGrid.GridControl = Me.GridControl
        Me.DetailGrid.Name = [Module].ut(Of String)(564465171UI)
        Me.DetailGrid.OptionsBehavior.Editable = False
        Me.DetailGrid.OptionsBehavior.ReadOnly = True
        Me.DetailGrid.OptionsView.ShowAutoFilterRow = True
        Me.DetailGrid.OptionsView.ShowFooter = True
        Me.DetailGrid.OptionsView.ShowGroupPanel = False
        '
        'DetailTextBox
        '
        Me.DetailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DetailTextBox.Font = New System.Drawing.Font([Module].up(Of String)(128099727UI), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailTextBox.Location = New System.Drawing.Point(315, 168)
        Me.DetailTextBox.MaxLength = 10
        Me.DetailTextBox.Name = [Module].ut(Of String)(2074946459UI)
        Me.DetailTextBox.Size = New System.Drawing.Size(45, 21)
        Me.DetailTextBox.TabIndex = 3
        Me.DetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FooterLabel3
        '
        Me.FooterLabel3.AutoSize = True
        Me.FooterLabel3.Font = New System.Drawing.Font([Module].uq(Of String)(1450958542UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterLabel3.ForeColor = System.Drawing.Color.Black
        Me.FooterLabel3.Location = New System.Drawing.Point(310, 152)
        Me.FooterLabel3.Name = [Module].ut(Of String)(3959623302UI)
        Me.FooterLabel3.Size = New System.Drawing.Size(43, 13)
        Me.FooterLabel3.TabIndex = 751
        Me.FooterLabel3.Text = [Module].ur(Of String)(2515611684UI)
        '
        'EntryForm8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 635)
        Me.Controls.Add(Me.DetailTextBox)
        Me.Controls.Add(Me.FooterLabel3)
        Me.Controls.Add(Me.HiddenLabel)
        Me.Controls.Add(Me.GridControl)
        Me.Controls.Add(Me.RemarkLabel)
        Me.Controls.Add(Me.ResultsTextBox7)
        Me.Controls.Add(Me.ResultsLabel17)
        Me.Controls.Add(Me.ResultsTextBox6)
        Me.Controls.Add(Me.ResultsLabel16)
        Me.Controls.Add(Me.ResultsTextBox5)
        Me.Controls.Add(Me.ResultsLabel15)
        Me.Controls.Add(Me.ResultsLabel6)
        Me.Controls.Add(Me.unitCombo)
        Me.Controls.Add(Me.ResultsLabel7)
        Me.Controls.Add(Me.ResultsLabel8)
        Me.Controls.Add(Me.ResultsLabel9)
        Me.Controls.Add(Me.ResultsLabel10)
        Me.Controls.Add(Me.FilterCodeBox)
        Me.Controls.Add(Me.ResultsButton)
        Me.Controls.Add(Me.FilterNameBox)
        Me.Controls.Add(Me.ResultsLabel11)
        Me.Controls.Add(Me.FilterRefBox)
        Me.Controls.Add(Me.ResultsLabel12)
        Me.Controls.Add(Me.FilterNotesBox)
        Me.Controls.Add(Me.ResultsLabel13)
        Me.Controls.Add(Me.ResultsGrid)
        Me.Controls.Add(Me.FilterGroup)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.ToDatePicker)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.PeriodLabel2)
        Me.Controls.Add(Me.PeriodLabel1)
        Me.Controls.Add(Me.ActionButton1)
        Me.Controls.Add(Me.saveButton)
        Me.Controls.Add(Me.ActionButton3)
        Me.Controls.Add(Me.deleteButton)
        Me.Controls.Add(Me.cancelButton)
        Me.Controls.Add(Me.printButton)
        Me.Controls.Add(Me.DetailsGroupBox)
        Me.Controls.Add(Me.HeaderGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = [Module].us(Of String)(3686368557UI)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = [Module].ut(Of String)(3379206472UI)
        Me.HeaderGroup.ResumeLayout(False)
        Me.HeaderGroup.PerformLayout()
        Me.DetailsGroupBox.ResumeLayout(False)
        Me.DetailsGroupBox.PerformLayout()
        Me.FilterGroup.ResumeLayout(False)
        Me.FilterGroup.PerformLayout()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.CodeTextBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.CodeTextBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.CodeTextBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.CodeTextBox2.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.CodeTextBox2.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.CodeTextBox2.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.DescriptionTextBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.DescriptionTextBox.KeyDown, AddressOf Me.OnDiscountKeyDown
        AddHandler Me.DescriptionTextBox.DoubleClick, AddressOf Me.OnDiscountEnter
        AddHandler Me.DescriptionTextBox.Enter, AddressOf Me.OnDiscountLeave
        AddHandler Me.HeaderEndBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.HeaderEndBox.TextChanged, AddressOf Me.OnStartDateChanged
        AddHandler Me.HeaderEndBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.HeaderEndBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.StartDatePicker.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.DateFromPicker.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.DateFromPicker.ValueChanged, AddressOf Me.OnEndDateChanged
        AddHandler Me.NameTextBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.NameTextBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.NameTextBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.DateToPicker.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.DateToPicker.Validating, AddressOf Me.OnDateRangeValidating
        AddHandler Me.HeaderRefBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.HeaderRefBox.KeyDown, AddressOf Me.OnPriceKeyDown
        AddHandler Me.HeaderRefBox.DoubleClick, AddressOf Me.OnPriceEnter
        AddHandler Me.HeaderRefBox.Enter, AddressOf Me.OnPriceLeave
        AddHandler Me.HeaderRefBox.Validating, AddressOf Me.UpdateColumnEditability
        AddHandler Me.HeaderMemoBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.HeaderNotesBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.CategoryComboBox.Enter, AddressOf Me.OnValidateRow
        AddHandler Me.CategoryComboBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.CategoryComboBox.SelectedIndexChanged, AddressOf Me.OnRowChanged
        AddHandler Me.DetailsTextBox1.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.ContactTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.DetailsTextBox3.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.reference2Box.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.CityTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.AmountTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.AmountTextBox.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.AmountTextBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.AmountTextBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.DetailsTextBox7.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.CountryTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.CountryTextBox.Validating, AddressOf Me.RecalculateSummary
        AddHandler Me.CountryTextBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.CountryTextBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.DetailsTextBox9.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.statusBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.statusBox.Validating, AddressOf Me.RecalculateSummary
        AddHandler Me.statusBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.statusBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.sourceBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.keyBox.KeyPress, AddressOf Me.OnSearchKeyPress
        AddHandler Me.keyBox.KeyDown, AddressOf Me.OnGridKeyDown
        AddHandler Me.keyBox.DoubleClick, AddressOf Me.OnNoteEnter
        AddHandler Me.keyBox.Enter, AddressOf Me.OnNoteLeave
        AddHandler Me.subtotal.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.subtotal.Validating, AddressOf Me.RecalculateTotals
        AddHandler Me.subtotal.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.subtotal.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.BankTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.BankTextBox.Validating, AddressOf Me.RecalculateNetTotal
        AddHandler Me.BankTextBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.BankTextBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.discountTotal.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.discountTotal.Validating, AddressOf Me.RecalculateNetTotal
        AddHandler Me.discountTotal.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.discountTotal.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.DepthTextBox.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.DepthTextBox.Validating, AddressOf Me.RecalculateSecondRateAmount
        AddHandler Me.DetailsTextBox17.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.DetailsTextBox17.Validating, AddressOf Me.RecalculateNetTotal
        AddHandler Me.DetailsTextBox17.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.DetailsTextBox17.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.DetailsTextBox18.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.DetailsTextBox18.Validating, AddressOf Me.RecalculateRatioAmount
        AddHandler Me.DetailsTextBox19.KeyPress, AddressOf Me.OnAmountKeyPress
        AddHandler Me.ExitButton.Click, AddressOf Me.OnSearchClick
        AddHandler Me.ActionButton1.Click, AddressOf Me.OnCloseClick
        AddHandler Me.saveButton.Click, AddressOf Me.OnCancelClick
        AddHandler Me.ActionButton3.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.deleteButton.Click, AddressOf Me.OnSaveClick
        AddHandler Me.cancelButton.Click, AddressOf Me.OnEditClick
        AddHandler Me.printButton.Click, AddressOf Me.OnNewClick
        AddHandler Me.FromDatePicker.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.ToDatePicker.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.ResultsGrid.CellBeginEdit, AddressOf Me.SelectCurrentRow
        AddHandler Me.ResultsGrid.CellEndEdit, AddressOf Me.HandleGridCellClick
        AddHandler Me.ResultsGrid.KeyDown, AddressOf Me.HandleGridKeyDown
        AddHandler Me.unitCombo.Enter, AddressOf Me.OnValidateRow
        AddHandler Me.unitCombo.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.FilterCodeBox.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.FilterCodeBox.KeyDown, AddressOf Me.OnLineKeyDown
        AddHandler Me.FilterCodeBox.DoubleClick, AddressOf Me.OnStatusEnter
        AddHandler Me.FilterCodeBox.Enter, AddressOf Me.OnEntryFocus
        AddHandler Me.ResultsButton.Click, AddressOf Me.OnSaveClick2
        AddHandler Me.FilterNameBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.FilterRefBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.FilterRefBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.FilterRefBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.FilterNotesBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.FilterNotesBox.Validating, AddressOf Me.RecalculateAmounts
        AddHandler Me.FilterNotesBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.FilterNotesBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.GridMenuItem1.Click, AddressOf Me.RefreshDataOnShown
        AddHandler Me.GridMenuItem2.Click, AddressOf Me.OnExportClicked
        AddHandler Me.GridMenuItem3.Click, AddressOf Me.ResetFilter
        AddHandler Me.ResultsTextBox5.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.ResultsTextBox5.Validating, AddressOf Me.RecalculateDerivedAmounts
        AddHandler Me.ResultsTextBox5.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.ResultsTextBox5.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.ResultsTextBox6.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.ResultsTextBox6.Validating, AddressOf Me.RecalculateBalance
        AddHandler Me.ResultsTextBox6.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.ResultsTextBox6.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.ReferenceTextBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        AddHandler Me.ReferenceTextBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.ReferenceTextBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.DetailGrid.Click, AddressOf Me.OnSearchChanged
        AddHandler Me.DetailGrid.DoubleClick, AddressOf Me.OnPostClick
        AddHandler Me.DetailGrid.KeyUp, AddressOf Me.OnSearchKeyDown
        AddHandler Me.DetailGrid.KeyDown, AddressOf Me.HandleF2Key
        AddHandler Me.DetailTextBox.KeyPress, AddressOf Me.HandleNumericKeyPress
        AddHandler Me.DetailTextBox.Enter, AddressOf Me.ApplyAquamarineBackground
        AddHandler Me.DetailTextBox.Leave, AddressOf Me.ApplyWhiteBackground
        AddHandler Me.FooterComboBox.Enter, AddressOf Me.OnValidateRow
        AddHandler Me.FooterComboBox.KeyPress, AddressOf Me.OnQuantityKeyPress
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

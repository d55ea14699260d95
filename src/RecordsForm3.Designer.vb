<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordsForm3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordsForm3))
        Me._filterGroup = New System.Windows.Forms.GroupBox()
        Me._keyLabel = New System.Windows.Forms.Label()
        Me._fullNameTextBox = New System.Windows.Forms.TextBox()
        Me._fullNameLabel = New System.Windows.Forms.Label()
        Me._descriptionTextBox = New System.Windows.Forms.TextBox()
        Me._descriptionLabel = New System.Windows.Forms.Label()
        Me._typeCombo = New System.Windows.Forms.ComboBox()
        Me._typeLabel = New System.Windows.Forms.Label()
        Me._datePicker = New System.Windows.Forms.DateTimePicker()
        Me._dateLabel = New System.Windows.Forms.Label()
        Me._detailsGroup = New System.Windows.Forms.GroupBox()
        Me._statusCombo = New System.Windows.Forms.ComboBox()
        Me._amountTextBox = New System.Windows.Forms.TextBox()
        Me._categoryLabel = New System.Windows.Forms.Label()
        Me._amountLabel = New System.Windows.Forms.Label()
        Me._balanceLabel = New System.Windows.Forms.Label()
        Me._numberLabel = New System.Windows.Forms.Label()
        Me._numberTextBox = New System.Windows.Forms.TextBox()
        Me._entryGroup = New System.Windows.Forms.GroupBox()
        Me._leftBottomLabel = New System.Windows.Forms.Label()
        Me._leftMiddleLabel = New System.Windows.Forms.Label()
        Me._leftTopLabel = New System.Windows.Forms.Label()
        Me._rightTopLabel = New System.Windows.Forms.Label()
        Me._rightMiddleLabel = New System.Windows.Forms.Label()
        Me._rightBottomLabel = New System.Windows.Forms.Label()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._referenceLabel = New System.Windows.Forms.Label()
        Me._rightBottomTextBox = New System.Windows.Forms.TextBox()
        Me._leftBottomTextBox = New System.Windows.Forms.TextBox()
        Me._rightMiddleTextBox = New System.Windows.Forms.TextBox()
        Me._leftMiddleTextBox = New System.Windows.Forms.TextBox()
        Me._rightHeaderLabel = New System.Windows.Forms.Label()
        Me._leftHeaderLabel = New System.Windows.Forms.Label()
        Me._rightTopTextBox = New System.Windows.Forms.TextBox()
        Me._leftTopTextBox = New System.Windows.Forms.TextBox()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._newMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._editMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._deleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._printMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._refreshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._copyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._closeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separatorLabel = New System.Windows.Forms.Label()
        Me._fromLabel = New System.Windows.Forms.Label()
        Me._toDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._fromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._recordsGrid = New DevExpress.XtraGrid.GridControl()
        Me._recordsView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._clearButton = New DevExpress.XtraEditors.SimpleButton()
        Me._deleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        Me._searchButton = New DevExpress.XtraEditors.SimpleButton()
        Me._exportButton = New DevExpress.XtraEditors.SimpleButton()
        Me._filterGroup.SuspendLayout()
        Me._detailsGroup.SuspendLayout()
        Me._entryGroup.SuspendLayout()
        Me._gridContextMenu.SuspendLayout()
        CType(Me._recordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._recordsView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_filterGroup
        '
        Me._filterGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._filterGroup.Controls.Add(Me._keyLabel)
        Me._filterGroup.Controls.Add(Me._fullNameTextBox)
        Me._filterGroup.Controls.Add(Me._fullNameLabel)
        Me._filterGroup.Controls.Add(Me._descriptionTextBox)
        Me._filterGroup.Controls.Add(Me._descriptionLabel)
        Me._filterGroup.Controls.Add(Me._typeCombo)
        Me._filterGroup.Controls.Add(Me._typeLabel)
        Me._filterGroup.Controls.Add(Me._datePicker)
        Me._filterGroup.Controls.Add(Me._dateLabel)
        Me._filterGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._filterGroup.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterGroup.Location = New System.Drawing.Point(7, 5)
        Me._filterGroup.Name = "_filterGroup"
        Me._filterGroup.Size = New System.Drawing.Size(970, 152)
        Me._filterGroup.TabIndex = 1
        Me._filterGroup.TabStop = False
        Me._filterGroup.Text = "Thông tin chung"
        '
        '_keyLabel
        '
        Me._keyLabel.AutoSize = True
        Me._keyLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._keyLabel.Location = New System.Drawing.Point(191, 92)
        Me._keyLabel.Name = "_keyLabel"
        Me._keyLabel.Size = New System.Drawing.Size(45, 18)
        Me._keyLabel.TabIndex = 653
        Me._keyLabel.Text = "8 ký tự"
        Me._keyLabel.Visible = False
        '
        '_fullNameTextBox
        '
        Me._fullNameTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._fullNameTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fullNameTextBox.Location = New System.Drawing.Point(82, 89)
        Me._fullNameTextBox.MaxLength = 100
        Me._fullNameTextBox.Name = "_fullNameTextBox"
        Me._fullNameTextBox.ReadOnly = True
        Me._fullNameTextBox.Size = New System.Drawing.Size(201, 26)
        Me._fullNameTextBox.TabIndex = 2
        Me._fullNameTextBox.Tag = ""
        '
        '_fullNameLabel
        '
        Me._fullNameLabel.AutoSize = True
        Me._fullNameLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fullNameLabel.Location = New System.Drawing.Point(13, 92)
        Me._fullNameLabel.Name = "_fullNameLabel"
        Me._fullNameLabel.Size = New System.Drawing.Size(66, 18)
        Me._fullNameLabel.TabIndex = 652
        Me._fullNameLabel.Text = "Đơn vị TT"
        '
        '_descriptionTextBox
        '
        Me._descriptionTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionTextBox.Location = New System.Drawing.Point(82, 120)
        Me._descriptionTextBox.MaxLength = 200
        Me._descriptionTextBox.Name = "_descriptionTextBox"
        Me._descriptionTextBox.Size = New System.Drawing.Size(201, 26)
        Me._descriptionTextBox.TabIndex = 3
        Me._descriptionTextBox.Tag = ""
        '
        '_descriptionLabel
        '
        Me._descriptionLabel.AutoSize = True
        Me._descriptionLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionLabel.Location = New System.Drawing.Point(13, 123)
        Me._descriptionLabel.Name = "_descriptionLabel"
        Me._descriptionLabel.Size = New System.Drawing.Size(54, 18)
        Me._descriptionLabel.TabIndex = 648
        Me._descriptionLabel.Text = "Mã chuyến"
        '
        '_typeCombo
        '
        Me._typeCombo.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeCombo.FormattingEnabled = True
        Me._typeCombo.Location = New System.Drawing.Point(82, 58)
        Me._typeCombo.Name = "_typeCombo"
        Me._typeCombo.Size = New System.Drawing.Size(201, 26)
        Me._typeCombo.TabIndex = 1
        '
        '_typeLabel
        '
        Me._typeLabel.AutoSize = True
        Me._typeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeLabel.Location = New System.Drawing.Point(13, 61)
        Me._typeLabel.Name = "_typeLabel"
        Me._typeLabel.Size = New System.Drawing.Size(36, 18)
        Me._typeLabel.TabIndex = 590
        Me._typeLabel.Text = "Ngày"
        '
        '_datePicker
        '
        Me._datePicker.CustomFormat = "MM/yyyy"
        Me._datePicker.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._datePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._datePicker.Location = New System.Drawing.Point(82, 27)
        Me._datePicker.Name = "_datePicker"
        Me._datePicker.Size = New System.Drawing.Size(106, 26)
        Me._datePicker.TabIndex = 0
        '
        '_dateLabel
        '
        Me._dateLabel.AutoSize = True
        Me._dateLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateLabel.Location = New System.Drawing.Point(13, 30)
        Me._dateLabel.Name = "_dateLabel"
        Me._dateLabel.Size = New System.Drawing.Size(36, 18)
        Me._dateLabel.TabIndex = 643
        Me._dateLabel.Text = "Tháng"
        '
        '_detailsGroup
        '
        Me._detailsGroup.Controls.Add(Me._statusCombo)
        Me._detailsGroup.Controls.Add(Me._amountTextBox)
        Me._detailsGroup.Controls.Add(Me._categoryLabel)
        Me._detailsGroup.Controls.Add(Me._amountLabel)
        Me._detailsGroup.Controls.Add(Me._balanceLabel)
        Me._detailsGroup.Controls.Add(Me._numberLabel)
        Me._detailsGroup.Controls.Add(Me._numberTextBox)
        Me._detailsGroup.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsGroup.Location = New System.Drawing.Point(553, 163)
        Me._detailsGroup.Name = "_detailsGroup"
        Me._detailsGroup.Size = New System.Drawing.Size(319, 141)
        Me._detailsGroup.TabIndex = 3
        Me._detailsGroup.TabStop = False
        Me._detailsGroup.Text = "Yêu cầu"
        '
        '_statusCombo
        '
        Me._statusCombo.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusCombo.FormattingEnabled = True
        Me._statusCombo.Items.AddRange(New Object() {"Nội tỉnh", "Nội miền", "Liên miền", "NT (HCM - CT)"})
        Me._statusCombo.Location = New System.Drawing.Point(101, 109)
        Me._statusCombo.Name = "_statusCombo"
        Me._statusCombo.Size = New System.Drawing.Size(180, 26)
        Me._statusCombo.TabIndex = 2
        '
        '_amountTextBox
        '
        Me._amountTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountTextBox.Location = New System.Drawing.Point(101, 78)
        Me._amountTextBox.MaxLength = 20
        Me._amountTextBox.Name = "_amountTextBox"
        Me._amountTextBox.Size = New System.Drawing.Size(106, 26)
        Me._amountTextBox.TabIndex = 1
        Me._amountTextBox.Tag = ""
        Me._amountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_categoryLabel
        '
        Me._categoryLabel.AutoSize = True
        Me._categoryLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryLabel.Location = New System.Drawing.Point(10, 113)
        Me._categoryLabel.Name = "_categoryLabel"
        Me._categoryLabel.Size = New System.Drawing.Size(85, 18)
        Me._categoryLabel.TabIndex = 658
        Me._categoryLabel.Text = "Vùng vận tải"
        '
        '_amountLabel
        '
        Me._amountLabel.AutoSize = True
        Me._amountLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountLabel.Location = New System.Drawing.Point(10, 82)
        Me._amountLabel.Name = "_amountLabel"
        Me._amountLabel.Size = New System.Drawing.Size(34, 18)
        Me._amountLabel.TabIndex = 658
        Me._amountLabel.Text = "Biển"
        '
        '_balanceLabel
        '
        Me._balanceLabel.AutoSize = True
        Me._balanceLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._balanceLabel.Location = New System.Drawing.Point(178, 50)
        Me._balanceLabel.Name = "_balanceLabel"
        Me._balanceLabel.Size = New System.Drawing.Size(62, 18)
        Me._balanceLabel.TabIndex = 655
        Me._balanceLabel.Text = "Biển số xe"
        Me._balanceLabel.Visible = False
        '
        '_numberLabel
        '
        Me._numberLabel.AutoSize = True
        Me._numberLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._numberLabel.Location = New System.Drawing.Point(10, 51)
        Me._numberLabel.Name = "_numberLabel"
        Me._numberLabel.Size = New System.Drawing.Size(50, 18)
        Me._numberLabel.TabIndex = 658
        Me._numberLabel.Text = "Mã xe"
        '
        '_numberTextBox
        '
        Me._numberTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._numberTextBox.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._numberTextBox.Location = New System.Drawing.Point(101, 47)
        Me._numberTextBox.MaxLength = 100
        Me._numberTextBox.Name = "_numberTextBox"
        Me._numberTextBox.ReadOnly = True
        Me._numberTextBox.Size = New System.Drawing.Size(180, 26)
        Me._numberTextBox.TabIndex = 0
        Me._numberTextBox.Tag = ""
        '
        '_entryGroup
        '
        Me._entryGroup.Controls.Add(Me._leftBottomLabel)
        Me._entryGroup.Controls.Add(Me._leftMiddleLabel)
        Me._entryGroup.Controls.Add(Me._leftTopLabel)
        Me._entryGroup.Controls.Add(Me._rightTopLabel)
        Me._entryGroup.Controls.Add(Me._rightMiddleLabel)
        Me._entryGroup.Controls.Add(Me._rightBottomLabel)
        Me._entryGroup.Controls.Add(Me._codeLabel)
        Me._entryGroup.Controls.Add(Me._nameLabel)
        Me._entryGroup.Controls.Add(Me._referenceLabel)
        Me._entryGroup.Controls.Add(Me._rightBottomTextBox)
        Me._entryGroup.Controls.Add(Me._leftBottomTextBox)
        Me._entryGroup.Controls.Add(Me._rightMiddleTextBox)
        Me._entryGroup.Controls.Add(Me._leftMiddleTextBox)
        Me._entryGroup.Controls.Add(Me._rightHeaderLabel)
        Me._entryGroup.Controls.Add(Me._leftHeaderLabel)
        Me._entryGroup.Controls.Add(Me._rightTopTextBox)
        Me._entryGroup.Controls.Add(Me._leftTopTextBox)
        Me._entryGroup.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryGroup.Location = New System.Drawing.Point(7, 163)
        Me._entryGroup.Name = "_entryGroup"
        Me._entryGroup.Size = New System.Drawing.Size(537, 141)
        Me._entryGroup.TabIndex = 2
        Me._entryGroup.TabStop = False
        Me._entryGroup.Text = "Khác"
        '
        '_leftBottomLabel
        '
        Me._leftBottomLabel.AutoSize = True
        Me._leftBottomLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._leftBottomLabel.Location = New System.Drawing.Point(125, 113)
        Me._leftBottomLabel.Name = "_leftBottomLabel"
        Me._leftBottomLabel.Size = New System.Drawing.Size(50, 18)
        Me._leftBottomLabel.TabIndex = 671
        Me._leftBottomLabel.Text = "Mã nơi"
        Me._leftBottomLabel.Visible = False
        '
        '_leftMiddleLabel
        '
        Me._leftMiddleLabel.AutoSize = True
        Me._leftMiddleLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._leftMiddleLabel.Location = New System.Drawing.Point(127, 82)
        Me._leftMiddleLabel.Name = "_leftMiddleLabel"
        Me._leftMiddleLabel.Size = New System.Drawing.Size(66, 18)
        Me._leftMiddleLabel.TabIndex = 670
        Me._leftMiddleLabel.Text = "nơi đến"
        Me._leftMiddleLabel.Visible = False
        '
        '_leftTopLabel
        '
        Me._leftTopLabel.AutoSize = True
        Me._leftTopLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._leftTopLabel.Location = New System.Drawing.Point(126, 50)
        Me._leftTopLabel.Name = "_leftTopLabel"
        Me._leftTopLabel.Size = New System.Drawing.Size(110, 18)
        Me._leftTopLabel.TabIndex = 669
        Me._leftTopLabel.Text = "Mã nơi đi"
        Me._leftTopLabel.Visible = False
        '
        '_rightTopLabel
        '
        Me._rightTopLabel.AutoSize = True
        Me._rightTopLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rightTopLabel.Location = New System.Drawing.Point(348, 50)
        Me._rightTopLabel.Name = "_rightTopLabel"
        Me._rightTopLabel.Size = New System.Drawing.Size(115, 18)
        Me._rightTopLabel.TabIndex = 658
        Me._rightTopLabel.Text = "Mã nơi đi cuối"
        Me._rightTopLabel.Visible = False
        '
        '_rightMiddleLabel
        '
        Me._rightMiddleLabel.AutoSize = True
        Me._rightMiddleLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rightMiddleLabel.Location = New System.Drawing.Point(348, 82)
        Me._rightMiddleLabel.Name = "_rightMiddleLabel"
        Me._rightMiddleLabel.Size = New System.Drawing.Size(106, 18)
        Me._rightMiddleLabel.TabIndex = 659
        Me._rightMiddleLabel.Text = "Mã nơi đến TT"
        Me._rightMiddleLabel.Visible = False
        '
        '_rightBottomLabel
        '
        Me._rightBottomLabel.AutoSize = True
        Me._rightBottomLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rightBottomLabel.Location = New System.Drawing.Point(348, 113)
        Me._rightBottomLabel.Name = "_rightBottomLabel"
        Me._rightBottomLabel.Size = New System.Drawing.Size(90, 18)
        Me._rightBottomLabel.TabIndex = 660
        Me._rightBottomLabel.Text = "Số đơn hàng"
        Me._rightBottomLabel.Visible = False
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.Location = New System.Drawing.Point(13, 113)
        Me._codeLabel.Name = "_codeLabel"
        Me._codeLabel.Size = New System.Drawing.Size(81, 18)
        Me._codeLabel.TabIndex = 668
        Me._codeLabel.Text = "Biển số xe"
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.Location = New System.Drawing.Point(13, 82)
        Me._nameLabel.Name = "_nameLabel"
        Me._nameLabel.Size = New System.Drawing.Size(97, 18)
        Me._nameLabel.TabIndex = 667
        Me._nameLabel.Text = "Tên lái xe phụ"
        '
        '_referenceLabel
        '
        Me._referenceLabel.AutoSize = True
        Me._referenceLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._referenceLabel.Location = New System.Drawing.Point(13, 51)
        Me._referenceLabel.Name = "_referenceLabel"
        Me._referenceLabel.Size = New System.Drawing.Size(106, 18)
        Me._referenceLabel.TabIndex = 666
        Me._referenceLabel.Text = "Mã lái xe chính"
        '
        '_rightBottomTextBox
        '
        Me._rightBottomTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._rightBottomTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rightBottomTextBox.Location = New System.Drawing.Point(233, 109)
        Me._rightBottomTextBox.MaxLength = 100
        Me._rightBottomTextBox.Name = "_rightBottomTextBox"
        Me._rightBottomTextBox.ReadOnly = True
        Me._rightBottomTextBox.Size = New System.Drawing.Size(276, 26)
        Me._rightBottomTextBox.TabIndex = 5
        Me._rightBottomTextBox.Tag = ""
        '
        '_leftBottomTextBox
        '
        Me._leftBottomTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._leftBottomTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._leftBottomTextBox.Location = New System.Drawing.Point(124, 109)
        Me._leftBottomTextBox.MaxLength = 20
        Me._leftBottomTextBox.Name = "_leftBottomTextBox"
        Me._leftBottomTextBox.ReadOnly = True
        Me._leftBottomTextBox.Size = New System.Drawing.Size(106, 26)
        Me._leftBottomTextBox.TabIndex = 4
        Me._leftBottomTextBox.Tag = ""
        '
        '_rightMiddleTextBox
        '
        Me._rightMiddleTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._rightMiddleTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rightMiddleTextBox.Location = New System.Drawing.Point(233, 78)
        Me._rightMiddleTextBox.MaxLength = 100
        Me._rightMiddleTextBox.Name = "_rightMiddleTextBox"
        Me._rightMiddleTextBox.ReadOnly = True
        Me._rightMiddleTextBox.Size = New System.Drawing.Size(276, 26)
        Me._rightMiddleTextBox.TabIndex = 3
        Me._rightMiddleTextBox.Tag = ""
        '
        '_leftMiddleTextBox
        '
        Me._leftMiddleTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._leftMiddleTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._leftMiddleTextBox.Location = New System.Drawing.Point(124, 78)
        Me._leftMiddleTextBox.MaxLength = 20
        Me._leftMiddleTextBox.Name = "_leftMiddleTextBox"
        Me._leftMiddleTextBox.ReadOnly = True
        Me._leftMiddleTextBox.Size = New System.Drawing.Size(106, 26)
        Me._leftMiddleTextBox.TabIndex = 2
        Me._leftMiddleTextBox.Tag = ""
        '
        '_rightHeaderLabel
        '
        Me._rightHeaderLabel.AutoSize = True
        Me._rightHeaderLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rightHeaderLabel.Location = New System.Drawing.Point(230, 25)
        Me._rightHeaderLabel.Name = "_rightHeaderLabel"
        Me._rightHeaderLabel.Size = New System.Drawing.Size(91, 18)
        Me._rightHeaderLabel.TabIndex = 661
        Me._rightHeaderLabel.Text = "Tên chuyến"
        '
        '_leftHeaderLabel
        '
        Me._leftHeaderLabel.AutoSize = True
        Me._leftHeaderLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._leftHeaderLabel.Location = New System.Drawing.Point(121, 25)
        Me._leftHeaderLabel.Name = "_leftHeaderLabel"
        Me._leftHeaderLabel.Size = New System.Drawing.Size(46, 18)
        Me._leftHeaderLabel.TabIndex = 660
        Me._leftHeaderLabel.Text = "Mã"
        '
        '_rightTopTextBox
        '
        Me._rightTopTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._rightTopTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._rightTopTextBox.Location = New System.Drawing.Point(233, 47)
        Me._rightTopTextBox.MaxLength = 100
        Me._rightTopTextBox.Name = "_rightTopTextBox"
        Me._rightTopTextBox.ReadOnly = True
        Me._rightTopTextBox.Size = New System.Drawing.Size(276, 26)
        Me._rightTopTextBox.TabIndex = 1
        Me._rightTopTextBox.Tag = ""
        '
        '_leftTopTextBox
        '
        Me._leftTopTextBox.BackColor = System.Drawing.Color.LightCyan
        Me._leftTopTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._leftTopTextBox.Location = New System.Drawing.Point(124, 47)
        Me._leftTopTextBox.MaxLength = 20
        Me._leftTopTextBox.Name = "_leftTopTextBox"
        Me._leftTopTextBox.ReadOnly = True
        Me._leftTopTextBox.Size = New System.Drawing.Size(106, 26)
        Me._leftTopTextBox.TabIndex = 0
        Me._leftTopTextBox.Tag = ""
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._newMenuItem, Me._editMenuItem, Me._deleteMenuItem, Me._printMenuItem, Me._exportMenuItem, Me._refreshMenuItem, Me._copyMenuItem, Me._closeMenuItem})
        Me._gridContextMenu.Name = "_gridContextMenu"
        Me._gridContextMenu.Size = New System.Drawing.Size(173, 180)
        '
        '_newMenuItem
        '
        Me._newMenuItem.Name = "_newMenuItem"
        Me._newMenuItem.Size = New System.Drawing.Size(172, 22)
        Me._newMenuItem.Text = "CA018 - CCC"
        '
        '_editMenuItem
        '
        Me._editMenuItem.Name = "_editMenuItem"
        Me._editMenuItem.Size = New System.Drawing.Size(172, 22)
        Me._editMenuItem.Text = "CA018 - ZCC"
        '
        '_deleteMenuItem
        '
        Me._deleteMenuItem.Name = "_deleteMenuItem"
        Me._deleteMenuItem.Size = New System.Drawing.Size(172, 22)
        Me._deleteMenuItem.Text = "CA018 - G7"
        '
        '_printMenuItem
        '
        Me._printMenuItem.Name = "_printMenuItem"
        Me._printMenuItem.Size = New System.Drawing.Size(172, 22)
        Me._printMenuItem.Text = "VINAXE-NHA TRANG"
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "_exportMenuItem"
        Me._exportMenuItem.Size = New System.Drawing.Size(172, 22)
        Me._exportMenuItem.Text = "VINAXE-LONG BINH"
        '
        '_refreshMenuItem
        '
        Me._refreshMenuItem.Name = "_refreshMenuItem"
        Me._refreshMenuItem.Size = New System.Drawing.Size(172, 22)
        Me._refreshMenuItem.Text = "VINAXE-TAY NINH"
        '
        '_copyMenuItem
        '
        Me._copyMenuItem.Name = "_copyMenuItem"
        Me._copyMenuItem.Size = New System.Drawing.Size(172, 22)
        Me._copyMenuItem.Text = "ABC"
        '
        '_closeMenuItem
        '
        Me._closeMenuItem.Name = "_closeMenuItem"
        Me._closeMenuItem.Size = New System.Drawing.Size(172, 22)
        Me._closeMenuItem.Text = "ULT - Công nợ phải trả"
        '
        '_separatorLabel
        '
        Me._separatorLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._separatorLabel.AutoSize = True
        Me._separatorLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._separatorLabel.ForeColor = System.Drawing.Color.Black
        Me._separatorLabel.Location = New System.Drawing.Point(665, 544)
        Me._separatorLabel.Name = "_separatorLabel"
        Me._separatorLabel.Size = New System.Drawing.Size(22, 18)
        Me._separatorLabel.TabIndex = 351
        Me._separatorLabel.Text = "Tờ"
        '
        '_fromLabel
        '
        Me._fromLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._fromLabel.AutoSize = True
        Me._fromLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromLabel.ForeColor = System.Drawing.Color.Black
        Me._fromLabel.Location = New System.Drawing.Point(513, 544)
        Me._fromLabel.Name = "_fromLabel"
        Me._fromLabel.Size = New System.Drawing.Size(40, 18)
        Me._fromLabel.TabIndex = 350
        Me._fromLabel.Text = "Đến ngày"
        '
        '_toDatePicker
        '
        Me._toDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._toDatePicker.CustomFormat = "dd/MM/yyyy"
        Me._toDatePicker.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._toDatePicker.Location = New System.Drawing.Point(687, 540)
        Me._toDatePicker.Name = "_toDatePicker"
        Me._toDatePicker.Size = New System.Drawing.Size(100, 26)
        Me._toDatePicker.TabIndex = 10
        '
        '_fromDatePicker
        '
        Me._fromDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._fromDatePicker.CustomFormat = "dd/MM/yyyy"
        Me._fromDatePicker.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._fromDatePicker.Location = New System.Drawing.Point(558, 540)
        Me._fromDatePicker.Name = "_fromDatePicker"
        Me._fromDatePicker.Size = New System.Drawing.Size(100, 26)
        Me._fromDatePicker.TabIndex = 9
        '
        '_statusLabel
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me._statusLabel.Location = New System.Drawing.Point(337, 366)
        Me._statusLabel.Name = "_statusLabel"
        Me._statusLabel.Size = New System.Drawing.Size(37, 14)
        Me._statusLabel.TabIndex = 656
        Me._statusLabel.Text = "Lỗi 1"
        Me._statusLabel.Visible = False
        '
        '_recordsGrid
        '
        Me._recordsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._recordsGrid.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._recordsGrid.Location = New System.Drawing.Point(7, 310)
        Me._recordsGrid.LookAndFeel.SkinName = "Money Twins"
        Me._recordsGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._recordsGrid.MainView = Me._recordsView
        Me._recordsGrid.Name = "_recordsGrid"
        Me._recordsGrid.Size = New System.Drawing.Size(970, 218)
        Me._recordsGrid.TabIndex = 13
        Me._recordsGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._recordsView})
        '
        '_recordsView
        '
        Me._recordsView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._recordsView.Appearance.FooterPanel.Options.UseFont = True
        Me._recordsView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._recordsView.Appearance.HeaderPanel.Options.UseFont = True
        Me._recordsView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._recordsView.Appearance.Row.Options.UseFont = True
        Me._recordsView.GridControl = Me._recordsGrid
        Me._recordsView.GroupPanelText = "Kéo tiêu đề về vùng này để nhóm dữ liệu theo tiêu đề"
        Me._recordsView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._recordsView.Name = "_recordsView"
        Me._recordsView.OptionsBehavior.Editable = False
        Me._recordsView.OptionsCustomization.AllowGroup = False
        Me._recordsView.OptionsMenu.EnableFooterMenu = False
        Me._recordsView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._recordsView.OptionsView.ShowAutoFilterRow = True
        Me._recordsView.OptionsView.ShowFooter = True
        Me._recordsView.OptionsView.ShowGroupPanel = False
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("B1_Insert.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(432, 534)
        Me._closeButton.LookAndFeel.SkinName = "Office 2013 Dark Gray"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "_closeButton"
        Me._closeButton.Size = New System.Drawing.Size(80, 32)
        Me._closeButton.TabIndex = 8
        Me._closeButton.Text = "Thêm"
        '
        '_clearButton
        '
        Me._clearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._clearButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._clearButton.Appearance.Options.UseFont = True
        Me._clearButton.ImageOptions.Image = CType(resources.GetObject("B1_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me._clearButton.Location = New System.Drawing.Point(341, 534)
        Me._clearButton.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me._clearButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._clearButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._clearButton.Name = "_clearButton"
        Me._clearButton.Size = New System.Drawing.Size(85, 32)
        Me._clearButton.TabIndex = 7
        Me._clearButton.Text = "Bỏ qua"
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Appearance.Options.UseFont = True
        Me._deleteButton.ImageOptions.Image = CType(resources.GetObject("B1_Edit.ImageOptions.Image"), System.Drawing.Image)
        Me._deleteButton.Location = New System.Drawing.Point(250, 534)
        Me._deleteButton.LookAndFeel.SkinName = "Metropolis Dark"
        Me._deleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._deleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._deleteButton.Name = "_deleteButton"
        Me._deleteButton.Size = New System.Drawing.Size(85, 32)
        Me._deleteButton.TabIndex = 6
        Me._deleteButton.Text = "Sửa"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("B1_Save.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(169, 534)
        Me._saveButton.LookAndFeel.SkinName = "Soft"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "_saveButton"
        Me._saveButton.Size = New System.Drawing.Size(75, 32)
        Me._saveButton.TabIndex = 5
        Me._saveButton.Text = "Lưu"
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("B1_Back.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(88, 534)
        Me._editButton.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "_editButton"
        Me._editButton.Size = New System.Drawing.Size(75, 32)
        Me._editButton.TabIndex = 4
        Me._editButton.Text = "Lùi"
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("B1_Next.ImageOptions.Image"), System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(7, 534)
        Me._addButton.LookAndFeel.SkinName = "Metropolis Dark"
        Me._addButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._addButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._addButton.Name = "_addButton"
        Me._addButton.Size = New System.Drawing.Size(75, 32)
        Me._addButton.TabIndex = 0
        Me._addButton.Text = "Tiếp"
        '
        '_searchButton
        '
        Me._searchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._searchButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchButton.Appearance.Options.UseFont = True
        Me._searchButton.ImageOptions.Image = CType(resources.GetObject("B1_Print.ImageOptions.Image"), System.Drawing.Image)
        Me._searchButton.Location = New System.Drawing.Point(887, 534)
        Me._searchButton.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me._searchButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._searchButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._searchButton.Name = "_searchButton"
        Me._searchButton.Size = New System.Drawing.Size(90, 32)
        Me._searchButton.TabIndex = 11
        Me._searchButton.Text = "In Phiếu"
        '
        '_exportButton
        '
        Me._exportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._exportButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._exportButton.Appearance.Options.UseFont = True
        Me._exportButton.ImageOptions.Image = CType(resources.GetObject("B1_Exit.ImageOptions.Image"), System.Drawing.Image)
        Me._exportButton.Location = New System.Drawing.Point(795, 534)
        Me._exportButton.LookAndFeel.SkinName = "Metropolis Dark"
        Me._exportButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._exportButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._exportButton.Name = "_exportButton"
        Me._exportButton.Size = New System.Drawing.Size(86, 32)
        Me._exportButton.TabIndex = 11
        Me._exportButton.Text = "Thoát"
        '
        'RecordsForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 571)
        Me.Controls.Add(Me._exportButton)
        Me.Controls.Add(Me._searchButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._clearButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._statusLabel)
        Me.Controls.Add(Me._recordsGrid)
        Me.Controls.Add(Me._detailsGroup)
        Me.Controls.Add(Me._entryGroup)
        Me.Controls.Add(Me._separatorLabel)
        Me.Controls.Add(Me._fromLabel)
        Me.Controls.Add(Me._toDatePicker)
        Me.Controls.Add(Me._fromDatePicker)
        Me.Controls.Add(Me._filterGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RecordsForm3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tìm kiếm chuyến hàng"
        Me._filterGroup.ResumeLayout(False)
        Me._filterGroup.PerformLayout()
        Me._detailsGroup.ResumeLayout(False)
        Me._detailsGroup.PerformLayout()
        Me._entryGroup.ResumeLayout(False)
        Me._entryGroup.PerformLayout()
        Me._gridContextMenu.ResumeLayout(False)
        CType(Me._recordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._recordsView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _filterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _typeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _typeLabel As System.Windows.Forms.Label
    Friend WithEvents _numberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _descriptionLabel As System.Windows.Forms.Label
    Friend WithEvents _descriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _dateLabel As System.Windows.Forms.Label
    Friend WithEvents _datePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _keyLabel As System.Windows.Forms.Label
    Friend WithEvents _fullNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _fullNameLabel As System.Windows.Forms.Label
    Friend WithEvents _separatorLabel As System.Windows.Forms.Label
    Friend WithEvents _fromLabel As System.Windows.Forms.Label
    Friend WithEvents _toDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _fromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _balanceLabel As System.Windows.Forms.Label
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _detailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _amountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _categoryLabel As System.Windows.Forms.Label
    Friend WithEvents _amountLabel As System.Windows.Forms.Label
    Friend WithEvents _numberLabel As System.Windows.Forms.Label
    Friend WithEvents _entryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _rightHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents _leftHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents _rightTopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _leftTopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _referenceLabel As System.Windows.Forms.Label
    Friend WithEvents _rightBottomTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _leftBottomTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _rightMiddleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _leftMiddleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _rightTopLabel As System.Windows.Forms.Label
    Friend WithEvents _rightMiddleLabel As System.Windows.Forms.Label
    Friend WithEvents _rightBottomLabel As System.Windows.Forms.Label
    Friend WithEvents _statusCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _leftBottomLabel As System.Windows.Forms.Label
    Friend WithEvents _leftMiddleLabel As System.Windows.Forms.Label
    Friend WithEvents _leftTopLabel As System.Windows.Forms.Label
    Friend WithEvents _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _newMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _deleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _refreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _copyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _closeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _recordsGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _recordsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _clearButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _deleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _editButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _addButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _searchButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _exportButton As DevExpress.XtraEditors.SimpleButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductMaintenanceForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductMaintenanceForm))
        Me._detailsGroup = New System.Windows.Forms.GroupBox()
        Me._remarksTextBox = New System.Windows.Forms.TextBox()
        Me._remarksLabel = New System.Windows.Forms.Label()
        Me._descriptionLabel = New System.Windows.Forms.Label()
        Me._hiddenRateLabel = New System.Windows.Forms.Label()
        Me._expiryLabel = New System.Windows.Forms.Label()
        Me._rateLabel = New System.Windows.Forms.Label()
        Me._expiryPicker = New System.Windows.Forms.DateTimePicker()
        Me._rateTextBox = New System.Windows.Forms.TextBox()
        Me._descriptionTextBox = New System.Windows.Forms.TextBox()
        Me._groupComboBox = New System.Windows.Forms.ComboBox()
        Me._groupLabel = New System.Windows.Forms.Label()
        Me._activeCheckBox = New System.Windows.Forms.CheckBox()
        Me._unitLabel = New System.Windows.Forms.Label()
        Me._unitTextBox = New System.Windows.Forms.TextBox()
        Me._typeComboBox = New System.Windows.Forms.ComboBox()
        Me._typeLabel = New System.Windows.Forms.Label()
        Me._categoryComboBox = New System.Windows.Forms.ComboBox()
        Me._categoryLabel = New System.Windows.Forms.Label()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._hiddenTotalLabel = New System.Windows.Forms.Label()
        Me._gridControl = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._showAllButton = New DevExpress.XtraEditors.SimpleButton()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._cancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me._deleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        Me._detailsGroup.SuspendLayout()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_detailsGroup
        '
        Me._detailsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailsGroup.Controls.Add(Me._remarksTextBox)
        Me._detailsGroup.Controls.Add(Me._remarksLabel)
        Me._detailsGroup.Controls.Add(Me._descriptionLabel)
        Me._detailsGroup.Controls.Add(Me._hiddenRateLabel)
        Me._detailsGroup.Controls.Add(Me._expiryLabel)
        Me._detailsGroup.Controls.Add(Me._rateLabel)
        Me._detailsGroup.Controls.Add(Me._expiryPicker)
        Me._detailsGroup.Controls.Add(Me._rateTextBox)
        Me._detailsGroup.Controls.Add(Me._descriptionTextBox)
        Me._detailsGroup.Controls.Add(Me._groupComboBox)
        Me._detailsGroup.Controls.Add(Me._groupLabel)
        Me._detailsGroup.Controls.Add(Me._activeCheckBox)
        Me._detailsGroup.Controls.Add(Me._unitLabel)
        Me._detailsGroup.Controls.Add(Me._unitTextBox)
        Me._detailsGroup.Controls.Add(Me._typeComboBox)
        Me._detailsGroup.Controls.Add(Me._typeLabel)
        Me._detailsGroup.Controls.Add(Me._categoryComboBox)
        Me._detailsGroup.Controls.Add(Me._categoryLabel)
        Me._detailsGroup.Controls.Add(Me._nameTextBox)
        Me._detailsGroup.Controls.Add(Me._nameLabel)
        Me._detailsGroup.Controls.Add(Me._codeTextBox)
        Me._detailsGroup.Controls.Add(Me._codeLabel)
        Me._detailsGroup.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsGroup.Location = New System.Drawing.Point(8, 4)
        Me._detailsGroup.Name = "GroupBox1"
        Me._detailsGroup.Size = New System.Drawing.Size(868, 218)
        Me._detailsGroup.TabIndex = 1
        Me._detailsGroup.TabStop = False
        Me._detailsGroup.Text = "Input Container masuk"
        '
        '_remarksTextBox
        '
        Me._remarksTextBox.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._remarksTextBox.Location = New System.Drawing.Point(533, 56)
        Me._remarksTextBox.MaxLength = 50
        Me._remarksTextBox.Name = "txtkwi"
        Me._remarksTextBox.Size = New System.Drawing.Size(316, 26)
        Me._remarksTextBox.TabIndex = 9
        '
        '_remarksLabel
        '
        Me._remarksLabel.AutoSize = True
        Me._remarksLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._remarksLabel.ForeColor = System.Drawing.Color.Black
        Me._remarksLabel.Location = New System.Drawing.Point(440, 60)
        Me._remarksLabel.Name = "lblkwi"
        Me._remarksLabel.Size = New System.Drawing.Size(54, 18)
        Me._remarksLabel.TabIndex = 186
        Me._remarksLabel.Text = "Kawasan"
        '
        '_descriptionLabel
        '
        Me._descriptionLabel.AutoSize = True
        Me._descriptionLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._descriptionLabel.ForeColor = System.Drawing.Color.Black
        Me._descriptionLabel.Location = New System.Drawing.Point(440, 29)
        Me._descriptionLabel.Name = "lblseal"
        Me._descriptionLabel.Size = New System.Drawing.Size(89, 18)
        Me._descriptionLabel.TabIndex = 184
        Me._descriptionLabel.Text = "No. Segel In"
        '
        '_hiddenRateLabel
        '
        Me._hiddenRateLabel.AutoSize = True
        Me._hiddenRateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._hiddenRateLabel.ForeColor = System.Drawing.Color.Black
        Me._hiddenRateLabel.Location = New System.Drawing.Point(444, 187)
        Me._hiddenRateLabel.Name = "lblbl"
        Me._hiddenRateLabel.Size = New System.Drawing.Size(61, 13)
        Me._hiddenRateLabel.TabIndex = 74
        Me._hiddenRateLabel.Text = "BANDARA"
        Me._hiddenRateLabel.Visible = False
        '
        '_expiryLabel
        '
        Me._expiryLabel.AutoSize = True
        Me._expiryLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._expiryLabel.ForeColor = System.Drawing.Color.Black
        Me._expiryLabel.Location = New System.Drawing.Point(679, 28)
        Me._expiryLabel.Name = "lblcont"
        Me._expiryLabel.Size = New System.Drawing.Size(50, 18)
        Me._expiryLabel.TabIndex = 183
        Me._expiryLabel.Text = "Jns Ctr"
        '
        '_rateLabel
        '
        Me._rateLabel.AutoSize = True
        Me._rateLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._rateLabel.ForeColor = System.Drawing.Color.Black
        Me._rateLabel.Location = New System.Drawing.Point(233, 153)
        Me._rateLabel.Name = "lblet"
        Me._rateLabel.Size = New System.Drawing.Size(93, 18)
        Me._rateLabel.TabIndex = 145
        Me._rateLabel.Text = "ET. Container"
        '
        '_expiryPicker
        '
        Me._expiryPicker.Checked = False
        Me._expiryPicker.CustomFormat = "dd/MM/yyyy"
        Me._expiryPicker.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._expiryPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._expiryPicker.Location = New System.Drawing.Point(734, 25)
        Me._expiryPicker.Name = "dtpet2"
        Me._expiryPicker.ShowCheckBox = True
        Me._expiryPicker.Size = New System.Drawing.Size(115, 26)
        Me._expiryPicker.TabIndex = 8
        '
        '_rateTextBox
        '
        Me._rateTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._rateTextBox.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._rateTextBox.Location = New System.Drawing.Point(332, 149)
        Me._rateTextBox.MaxLength = 12
        Me._rateTextBox.Name = "txtseal"
        Me._rateTextBox.Size = New System.Drawing.Size(97, 26)
        Me._rateTextBox.TabIndex = 6
        Me._rateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_descriptionTextBox
        '
        Me._descriptionTextBox.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._descriptionTextBox.Location = New System.Drawing.Point(533, 25)
        Me._descriptionTextBox.MaxLength = 30
        Me._descriptionTextBox.Name = "txtcont"
        Me._descriptionTextBox.Size = New System.Drawing.Size(140, 26)
        Me._descriptionTextBox.TabIndex = 7
        '
        '_groupComboBox
        '
        Me._groupComboBox.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._groupComboBox.FormattingEnabled = True
        Me._groupComboBox.Location = New System.Drawing.Point(119, 25)
        Me._groupComboBox.Name = "cbojns_ctr"
        Me._groupComboBox.Size = New System.Drawing.Size(310, 26)
        Me._groupComboBox.TabIndex = 0
        Me._groupComboBox.Tag = "4"
        '
        '_groupLabel
        '
        Me._groupLabel.AutoSize = True
        Me._groupLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._groupLabel.ForeColor = System.Drawing.Color.Black
        Me._groupLabel.Location = New System.Drawing.Point(9, 29)
        Me._groupLabel.Name = "Label1"
        Me._groupLabel.Size = New System.Drawing.Size(36, 18)
        Me._groupLabel.TabIndex = 96
        Me._groupLabel.Text = "Kode"
        '
        '_activeCheckBox
        '
        Me._activeCheckBox.AutoSize = True
        Me._activeCheckBox.Checked = True
        Me._activeCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._activeCheckBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._activeCheckBox.Location = New System.Drawing.Point(772, 87)
        Me._activeCheckBox.Name = "chkctpt"
        Me._activeCheckBox.Size = New System.Drawing.Size(77, 22)
        Me._activeCheckBox.TabIndex = 10
        Me._activeCheckBox.TabStop = False
        Me._activeCheckBox.Text = "Tanggal"
        Me._activeCheckBox.UseVisualStyleBackColor = True
        '
        '_unitLabel
        '
        Me._unitLabel.AutoSize = True
        Me._unitLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._unitLabel.ForeColor = System.Drawing.Color.Black
        Me._unitLabel.Location = New System.Drawing.Point(9, 184)
        Me._unitLabel.Name = "lblctpt"
        Me._unitLabel.Size = New System.Drawing.Size(68, 18)
        Me._unitLabel.TabIndex = 106
        Me._unitLabel.Text = "Jumlah CTR"
        '
        '_unitTextBox
        '
        Me._unitTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._unitTextBox.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._unitTextBox.Location = New System.Drawing.Point(119, 180)
        Me._unitTextBox.MaxLength = 12
        Me._unitTextBox.Name = "txtctpt"
        Me._unitTextBox.Size = New System.Drawing.Size(94, 26)
        Me._unitTextBox.TabIndex = 5
        Me._unitTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_typeComboBox
        '
        Me._typeComboBox.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._typeComboBox.FormattingEnabled = True
        Me._typeComboBox.Location = New System.Drawing.Point(119, 149)
        Me._typeComboBox.Name = "cboctr"
        Me._typeComboBox.Size = New System.Drawing.Size(94, 26)
        Me._typeComboBox.TabIndex = 4
        Me._typeComboBox.Tag = "3"
        '
        '_typeLabel
        '
        Me._typeLabel.AutoSize = True
        Me._typeLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._typeLabel.ForeColor = System.Drawing.Color.Black
        Me._typeLabel.Location = New System.Drawing.Point(9, 153)
        Me._typeLabel.Name = "lblctr"
        Me._typeLabel.Size = New System.Drawing.Size(34, 18)
        Me._typeLabel.TabIndex = 102
        Me._typeLabel.Text = "Ctr.Size"
        '
        '_categoryComboBox
        '
        Me._categoryComboBox.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._categoryComboBox.FormattingEnabled = True
        Me._categoryComboBox.Location = New System.Drawing.Point(119, 118)
        Me._categoryComboBox.Name = "cbobrg"
        Me._categoryComboBox.Size = New System.Drawing.Size(310, 26)
        Me._categoryComboBox.TabIndex = 3
        Me._categoryComboBox.Tag = "2"
        '
        '_categoryLabel
        '
        Me._categoryLabel.AutoSize = True
        Me._categoryLabel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._categoryLabel.ForeColor = System.Drawing.Color.Black
        Me._categoryLabel.Location = New System.Drawing.Point(9, 122)
        Me._categoryLabel.Name = "lblsat"
        Me._categoryLabel.Size = New System.Drawing.Size(103, 18)
        Me._categoryLabel.TabIndex = 100
        Me._categoryLabel.Text = "Jenis Barang"
        '
        '_nameTextBox
        '
        Me._nameTextBox.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._nameTextBox.Location = New System.Drawing.Point(119, 87)
        Me._nameTextBox.MaxLength = 50
        Me._nameTextBox.Name = "cbodrv"
        Me._nameTextBox.Size = New System.Drawing.Size(310, 26)
        Me._nameTextBox.TabIndex = 2
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(9, 91)
        Me._nameLabel.Name = "lblDriver"
        Me._nameLabel.Size = New System.Drawing.Size(95, 18)
        Me._nameLabel.TabIndex = 30
        Me._nameLabel.Text = "Nama Driver"
        '
        '_codeTextBox
        '
        Me._codeTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._codeTextBox.Location = New System.Drawing.Point(119, 56)
        Me._codeTextBox.MaxLength = 20
        Me._codeTextBox.Name = "txtkdbrg"
        Me._codeTextBox.Size = New System.Drawing.Size(120, 26)
        Me._codeTextBox.TabIndex = 1
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(9, 60)
        Me._codeLabel.Name = "lblKdBrg"
        Me._codeLabel.Size = New System.Drawing.Size(41, 18)
        Me._codeLabel.TabIndex = 28
        Me._codeLabel.Text = "No.LO"
        '
        '_hiddenTotalLabel
        '
        Me._hiddenTotalLabel.AutoSize = True
        Me._hiddenTotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._hiddenTotalLabel.ForeColor = System.Drawing.Color.Black
        Me._hiddenTotalLabel.Location = New System.Drawing.Point(203, 384)
        Me._hiddenTotalLabel.Name = "lblnmbrg"
        Me._hiddenTotalLabel.Size = New System.Drawing.Size(53, 13)
        Me._hiddenTotalLabel.TabIndex = 73
        Me._hiddenTotalLabel.Text = "Bandara"
        Me._hiddenTotalLabel.Visible = False
        '
        '_gridControl
        '
        Me._gridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridControl.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._gridControl.Location = New System.Drawing.Point(8, 228)
        Me._gridControl.LookAndFeel.SkinName = "Office 2010 Black"
        Me._gridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridControl.MainView = Me._gridView
        Me._gridControl.Name = "txtgrid"
        Me._gridControl.Size = New System.Drawing.Size(868, 283)
        Me._gridControl.TabIndex = 8
        Me._gridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Arial", 11.25!)
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._gridControl
        Me._gridView.GroupPanelText = "GROUPING"
        Me._gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._gridView.Name = "GridView1"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsCustomization.AllowGroup = False
        Me._gridView.OptionsMenu.EnableFooterMenu = False
        Me._gridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        '_showAllButton
        '
        Me._showAllButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._showAllButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._showAllButton.Appearance.Options.UseFont = True
        Me._showAllButton.ImageOptions.Image = CType(resources.GetObject("btndel.ImageOptions.Image"), System.Drawing.Image)
        Me._showAllButton.Location = New System.Drawing.Point(786, 520)
        Me._showAllButton.LookAndFeel.SkinName = "The Bezier"
        Me._showAllButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._showAllButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._showAllButton.Name = "btndel"
        Me._showAllButton.Size = New System.Drawing.Size(90, 32)
        Me._showAllButton.TabIndex = 7
        Me._showAllButton.Text = "&Batal"
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("btnprev.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(433, 520)
        Me._closeButton.LookAndFeel.SkinName = "Blueprint"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "btnprev"
        Me._closeButton.Size = New System.Drawing.Size(80, 32)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "&Update"
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Appearance.Options.UseFont = True
        Me._cancelButton.ImageOptions.Image = CType(resources.GetObject("btncetak.ImageOptions.Image"), System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(342, 520)
        Me._cancelButton.LookAndFeel.SkinName = "Seven Classic"
        Me._cancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._cancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._cancelButton.Name = "btncetak"
        Me._cancelButton.Size = New System.Drawing.Size(85, 32)
        Me._cancelButton.TabIndex = 5
        Me._cancelButton.Text = "&Cetak"
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Appearance.Options.UseFont = True
        Me._deleteButton.ImageOptions.Image = CType(resources.GetObject("btnedit.ImageOptions.Image"), System.Drawing.Image)
        Me._deleteButton.Location = New System.Drawing.Point(251, 520)
        Me._deleteButton.LookAndFeel.SkinName = "The Bezier"
        Me._deleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._deleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._deleteButton.Name = "btnedit"
        Me._deleteButton.Size = New System.Drawing.Size(85, 32)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "&Ubah"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("btnnew.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(170, 520)
        Me._saveButton.LookAndFeel.SkinName = "Seven Classic"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "btnnew"
        Me._saveButton.Size = New System.Drawing.Size(75, 32)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "&Baru"
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("btncncl.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(89, 520)
        Me._editButton.LookAndFeel.SkinName = "Caramel"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "btncncl"
        Me._editButton.Size = New System.Drawing.Size(75, 32)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "&Refresh"
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("btnsave.ImageOptions.Image"), System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(8, 520)
        Me._addButton.LookAndFeel.SkinName = "Seven Classic"
        Me._addButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._addButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._addButton.Name = "btnsave"
        Me._addButton.Size = New System.Drawing.Size(75, 32)
        Me._addButton.TabIndex = 0
        Me._addButton.Text = "&Simpan"
        '
        'ProductMaintenanceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.Controls.Add(Me._showAllButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._hiddenTotalLabel)
        Me.Controls.Add(Me._gridControl)
        Me.Controls.Add(Me._detailsGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ProductMaintenanceForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input Container Masuk"
        Me._detailsGroup.ResumeLayout(False)
        Me._detailsGroup.PerformLayout()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _detailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _hiddenTotalLabel As System.Windows.Forms.Label
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _categoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _categoryLabel As System.Windows.Forms.Label
    Friend WithEvents _groupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _groupLabel As System.Windows.Forms.Label
    Friend WithEvents _typeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _typeLabel As System.Windows.Forms.Label
    Friend WithEvents _unitLabel As System.Windows.Forms.Label
    Friend WithEvents _unitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _activeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _gridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _showAllButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _cancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _deleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _editButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _addButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _rateLabel As System.Windows.Forms.Label
    Friend WithEvents _rateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _hiddenRateLabel As System.Windows.Forms.Label
    Friend WithEvents _remarksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _remarksLabel As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel As System.Windows.Forms.Label
    Friend WithEvents _expiryLabel As System.Windows.Forms.Label
    Friend WithEvents _expiryPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _descriptionTextBox As System.Windows.Forms.TextBox
End Class

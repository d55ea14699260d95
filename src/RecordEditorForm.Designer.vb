<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RecordEditorForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEditorForm))
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._inputGroupBox = New System.Windows.Forms.GroupBox()
        Me._activeLabel = New System.Windows.Forms.Label()
        Me._activeComboBox = New System.Windows.Forms.ComboBox()
        Me._amountTextBox = New System.Windows.Forms.TextBox()
        Me._amountLabel = New System.Windows.Forms.Label()
        Me._remarksTextBox = New System.Windows.Forms.TextBox()
        Me._remarksLabel = New System.Windows.Forms.Label()
        Me._ownerTextBox = New System.Windows.Forms.TextBox()
        Me._ownerLabel = New System.Windows.Forms.Label()
        Me._titleTextBox = New System.Windows.Forms.TextBox()
        Me._commentTextBox = New System.Windows.Forms.TextBox()
        Me._commentLabel = New System.Windows.Forms.Label()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me._shortCodeLabel = New System.Windows.Forms.Label()
        Me._shortCodeTextBox = New System.Windows.Forms.TextBox()
        Me._regionLabel = New System.Windows.Forms.Label()
        Me._regionTextBox = New System.Windows.Forms.TextBox()
        Me._abbreviationLabel = New System.Windows.Forms.Label()
        Me._abbreviationTextBox = New System.Windows.Forms.TextBox()
        Me._typeLabel = New System.Windows.Forms.Label()
        Me._typeComboBox = New System.Windows.Forms.ComboBox()
        Me._recordIdLabel = New System.Windows.Forms.Label()
        Me._categoryLabel = New System.Windows.Forms.Label()
        Me._categoryComboBox = New System.Windows.Forms.ComboBox()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._refreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._clearButton = New DevExpress.XtraEditors.SimpleButton()
        Me._deleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        Me._dataGrid = New DevExpress.XtraGrid.GridControl()
        Me._dataGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._showDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._inputGroupBox.SuspendLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        '_statusLabel
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Black
        Me._statusLabel.Location = New System.Drawing.Point(319, 410)
        Me._statusLabel.Name = "Label11"
        Me._statusLabel.Size = New System.Drawing.Size(58, 13)
        Me._statusLabel.TabIndex = 73
        Me._statusLabel.Text = "Label11"
        Me._statusLabel.Visible = False
        '
        '_inputGroupBox
        '
        Me._inputGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._inputGroupBox.Controls.Add(Me._activeLabel)
        Me._inputGroupBox.Controls.Add(Me._activeComboBox)
        Me._inputGroupBox.Controls.Add(Me._amountTextBox)
        Me._inputGroupBox.Controls.Add(Me._amountLabel)
        Me._inputGroupBox.Controls.Add(Me._remarksTextBox)
        Me._inputGroupBox.Controls.Add(Me._remarksLabel)
        Me._inputGroupBox.Controls.Add(Me._ownerTextBox)
        Me._inputGroupBox.Controls.Add(Me._ownerLabel)
        Me._inputGroupBox.Controls.Add(Me._titleTextBox)
        Me._inputGroupBox.Controls.Add(Me._commentTextBox)
        Me._inputGroupBox.Controls.Add(Me._commentLabel)
        Me._inputGroupBox.Controls.Add(Me._titleLabel)
        Me._inputGroupBox.Controls.Add(Me._shortCodeLabel)
        Me._inputGroupBox.Controls.Add(Me._shortCodeTextBox)
        Me._inputGroupBox.Controls.Add(Me._regionLabel)
        Me._inputGroupBox.Controls.Add(Me._regionTextBox)
        Me._inputGroupBox.Controls.Add(Me._abbreviationLabel)
        Me._inputGroupBox.Controls.Add(Me._abbreviationTextBox)
        Me._inputGroupBox.Controls.Add(Me._typeLabel)
        Me._inputGroupBox.Controls.Add(Me._typeComboBox)
        Me._inputGroupBox.Controls.Add(Me._recordIdLabel)
        Me._inputGroupBox.Controls.Add(Me._categoryLabel)
        Me._inputGroupBox.Controls.Add(Me._categoryComboBox)
        Me._inputGroupBox.Controls.Add(Me._nameTextBox)
        Me._inputGroupBox.Controls.Add(Me._nameLabel)
        Me._inputGroupBox.Controls.Add(Me._codeTextBox)
        Me._inputGroupBox.Controls.Add(Me._codeLabel)
        Me._inputGroupBox.Font = New System.Drawing.Font("Traditional Arabic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._inputGroupBox.Location = New System.Drawing.Point(9, 6)
        Me._inputGroupBox.Name = "groupbox"
        Me._inputGroupBox.Size = New System.Drawing.Size(876, 218)
        Me._inputGroupBox.TabIndex = 1
        Me._inputGroupBox.TabStop = False
        Me._inputGroupBox.Text = "GroupBox1"
        '
        '_activeLabel
        '
        Me._activeLabel.AutoSize = True
        Me._activeLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._activeLabel.Location = New System.Drawing.Point(483, 30)
        Me._activeLabel.Name = "Label14"
        Me._activeLabel.Size = New System.Drawing.Size(35, 18)
        Me._activeLabel.TabIndex = 186
        Me._activeLabel.Text = "UOM"
        '
        '_activeComboBox
        '
        Me._activeComboBox.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._activeComboBox.FormattingEnabled = True
        Me._activeComboBox.Items.AddRange(New Object() {"M.Ton", "Number"})
        Me._activeComboBox.Location = New System.Drawing.Point(523, 26)
        Me._activeComboBox.Name = "cmbUom"
        Me._activeComboBox.Size = New System.Drawing.Size(59, 26)
        Me._activeComboBox.TabIndex = 8
        '
        '_amountTextBox
        '
        Me._amountTextBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountTextBox.Location = New System.Drawing.Point(690, 26)
        Me._amountTextBox.MaxLength = 15
        Me._amountTextBox.Name = "txtStartTime"
        Me._amountTextBox.Size = New System.Drawing.Size(161, 26)
        Me._amountTextBox.TabIndex = 9
        Me._amountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_amountLabel
        '
        Me._amountLabel.AutoSize = True
        Me._amountLabel.Font = New System.Drawing.Font("Traditional Arabic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountLabel.ForeColor = System.Drawing.Color.Black
        Me._amountLabel.Location = New System.Drawing.Point(605, 30)
        Me._amountLabel.Name = "Label13"
        Me._amountLabel.Size = New System.Drawing.Size(79, 18)
        Me._amountLabel.TabIndex = 184
        Me._amountLabel.Text = "Start Time"
        '
        '_remarksTextBox
        '
        Me._remarksTextBox.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._remarksTextBox.Location = New System.Drawing.Point(523, 181)
        Me._remarksTextBox.MaxLength = 50
        Me._remarksTextBox.Name = "txtFinishIdle"
        Me._remarksTextBox.Size = New System.Drawing.Size(328, 26)
        Me._remarksTextBox.TabIndex = 13
        Me._remarksTextBox.Tag = ""
        '
        '_remarksLabel
        '
        Me._remarksLabel.AutoSize = True
        Me._remarksLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._remarksLabel.Location = New System.Drawing.Point(454, 185)
        Me._remarksLabel.Name = "Label7"
        Me._remarksLabel.Size = New System.Drawing.Size(64, 18)
        Me._remarksLabel.TabIndex = 167
        Me._remarksLabel.Text = "Finish Idle"
        '
        '_ownerTextBox
        '
        Me._ownerTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._ownerTextBox.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerTextBox.Location = New System.Drawing.Point(523, 150)
        Me._ownerTextBox.MaxLength = 50
        Me._ownerTextBox.Name = "txtDriverPostName"
        Me._ownerTextBox.Size = New System.Drawing.Size(328, 26)
        Me._ownerTextBox.TabIndex = 12
        Me._ownerTextBox.Tag = ""
        '
        '_ownerLabel
        '
        Me._ownerLabel.AutoSize = True
        Me._ownerLabel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerLabel.Location = New System.Drawing.Point(439, 154)
        Me._ownerLabel.Name = "Label10"
        Me._ownerLabel.Size = New System.Drawing.Size(79, 18)
        Me._ownerLabel.TabIndex = 166
        Me._ownerLabel.Text = "Driver Name"
        '
        '_titleTextBox
        '
        Me._titleTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._titleTextBox.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._titleTextBox.Location = New System.Drawing.Point(523, 119)
        Me._titleTextBox.MaxLength = 50
        Me._titleTextBox.Name = "txtFinshKPM"
        Me._titleTextBox.Size = New System.Drawing.Size(328, 26)
        Me._titleTextBox.TabIndex = 11
        Me._titleTextBox.Tag = ""
        '
        '_commentTextBox
        '
        Me._commentTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._commentTextBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._commentTextBox.Location = New System.Drawing.Point(523, 58)
        Me._commentTextBox.MaxLength = 250
        Me._commentTextBox.Multiline = True
        Me._commentTextBox.Name = "txtDestination"
        Me._commentTextBox.Size = New System.Drawing.Size(328, 56)
        Me._commentTextBox.TabIndex = 10
        Me._commentTextBox.Tag = ""
        '
        '_commentLabel
        '
        Me._commentLabel.AutoSize = True
        Me._commentLabel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._commentLabel.Location = New System.Drawing.Point(448, 62)
        Me._commentLabel.Name = "Label8"
        Me._commentLabel.Size = New System.Drawing.Size(70, 18)
        Me._commentLabel.TabIndex = 162
        Me._commentLabel.Text = "Finish Date"
        '
        '_titleLabel
        '
        Me._titleLabel.AutoSize = True
        Me._titleLabel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._titleLabel.Location = New System.Drawing.Point(444, 123)
        Me._titleLabel.Name = "Label9"
        Me._titleLabel.Size = New System.Drawing.Size(74, 18)
        Me._titleLabel.TabIndex = 158
        Me._titleLabel.Text = "Finish KPM"
        '
        '_shortCodeLabel
        '
        Me._shortCodeLabel.AutoSize = True
        Me._shortCodeLabel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._shortCodeLabel.Location = New System.Drawing.Point(220, 123)
        Me._shortCodeLabel.Name = "Label12"
        Me._shortCodeLabel.Size = New System.Drawing.Size(54, 18)
        Me._shortCodeLabel.TabIndex = 157
        Me._shortCodeLabel.Text = "Depart"
        '
        '_shortCodeTextBox
        '
        Me._shortCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._shortCodeTextBox.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._shortCodeTextBox.Location = New System.Drawing.Point(279, 119)
        Me._shortCodeTextBox.MaxLength = 30
        Me._shortCodeTextBox.Name = "txtDepartment"
        Me._shortCodeTextBox.Size = New System.Drawing.Size(130, 26)
        Me._shortCodeTextBox.TabIndex = 5
        Me._shortCodeTextBox.Tag = ""
        '
        '_regionLabel
        '
        Me._regionLabel.AutoSize = True
        Me._regionLabel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._regionLabel.Location = New System.Drawing.Point(233, 154)
        Me._regionLabel.Name = "Label6"
        Me._regionLabel.Size = New System.Drawing.Size(41, 18)
        Me._regionLabel.TabIndex = 156
        Me._regionLabel.Text = "Internal"
        '
        '_regionTextBox
        '
        Me._regionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._regionTextBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._regionTextBox.Location = New System.Drawing.Point(279, 150)
        Me._regionTextBox.MaxLength = 30
        Me._regionTextBox.Name = "txtInternal"
        Me._regionTextBox.Size = New System.Drawing.Size(130, 26)
        Me._regionTextBox.TabIndex = 7
        Me._regionTextBox.Tag = ""
        '
        '_abbreviationLabel
        '
        Me._abbreviationLabel.AutoSize = True
        Me._abbreviationLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._abbreviationLabel.Location = New System.Drawing.Point(12, 154)
        Me._abbreviationLabel.Name = "Label5"
        Me._abbreviationLabel.Size = New System.Drawing.Size(34, 18)
        Me._abbreviationLabel.TabIndex = 155
        Me._abbreviationLabel.Text = "KPM"
        '
        '_abbreviationTextBox
        '
        Me._abbreviationTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._abbreviationTextBox.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._abbreviationTextBox.Location = New System.Drawing.Point(81, 150)
        Me._abbreviationTextBox.MaxLength = 30
        Me._abbreviationTextBox.Name = "txtStartIdle"
        Me._abbreviationTextBox.Size = New System.Drawing.Size(130, 26)
        Me._abbreviationTextBox.TabIndex = 6
        Me._abbreviationTextBox.Tag = ""
        '
        '_typeLabel
        '
        Me._typeLabel.AutoSize = True
        Me._typeLabel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeLabel.Location = New System.Drawing.Point(12, 123)
        Me._typeLabel.Name = "Label4"
        Me._typeLabel.Size = New System.Drawing.Size(60, 18)
        Me._typeLabel.TabIndex = 154
        Me._typeLabel.Text = "Vehicle#"
        '
        '_typeComboBox
        '
        Me._typeComboBox.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeComboBox.FormattingEnabled = True
        Me._typeComboBox.Items.AddRange(New Object() {"Car", "Bus", "Truck", "Van", "Pickup"})
        Me._typeComboBox.Location = New System.Drawing.Point(81, 119)
        Me._typeComboBox.Name = "txtStartKPM"
        Me._typeComboBox.Size = New System.Drawing.Size(130, 26)
        Me._typeComboBox.TabIndex = 4
        '
        '_recordIdLabel
        '
        Me._recordIdLabel.AutoSize = True
        Me._recordIdLabel.Font = New System.Drawing.Font("Traditional Arabic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._recordIdLabel.ForeColor = System.Drawing.Color.Black
        Me._recordIdLabel.Location = New System.Drawing.Point(146, 30)
        Me._recordIdLabel.Name = "Label2"
        Me._recordIdLabel.Size = New System.Drawing.Size(39, 18)
        Me._recordIdLabel.TabIndex = 141
        Me._recordIdLabel.Text = "Label2"
        Me._recordIdLabel.Visible = False
        '
        '_categoryLabel
        '
        Me._categoryLabel.AutoSize = True
        Me._categoryLabel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryLabel.ForeColor = System.Drawing.Color.Black
        Me._categoryLabel.Location = New System.Drawing.Point(12, 92)
        Me._categoryLabel.Name = "Label1"
        Me._categoryLabel.Size = New System.Drawing.Size(46, 18)
        Me._categoryLabel.TabIndex = 51
        Me._categoryLabel.Text = "Zone#"
        '
        '_categoryComboBox
        '
        Me._categoryComboBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryComboBox.FormattingEnabled = True
        Me._categoryComboBox.Location = New System.Drawing.Point(81, 88)
        Me._categoryComboBox.Name = "cmbGrid"
        Me._categoryComboBox.Size = New System.Drawing.Size(328, 26)
        Me._categoryComboBox.TabIndex = 2
        '
        '_nameTextBox
        '
        Me._nameTextBox.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameTextBox.Location = New System.Drawing.Point(81, 57)
        Me._nameTextBox.MaxLength = 50
        Me._nameTextBox.Name = "TxtName"
        Me._nameTextBox.Size = New System.Drawing.Size(328, 26)
        Me._nameTextBox.TabIndex = 1
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(12, 61)
        Me._nameLabel.Name = "Label23"
        Me._nameLabel.Size = New System.Drawing.Size(44, 18)
        Me._nameLabel.TabIndex = 30
        Me._nameLabel.Text = "Driver"
        '
        '_codeTextBox
        '
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("Traditional Arabic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(81, 26)
        Me._codeTextBox.MaxLength = 10
        Me._codeTextBox.Name = "cmbName"
        Me._codeTextBox.Size = New System.Drawing.Size(140, 26)
        Me._codeTextBox.TabIndex = 0
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Traditional Arabic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(12, 30)
        Me._codeLabel.Name = "Label3"
        Me._codeLabel.Size = New System.Drawing.Size(39, 18)
        Me._codeLabel.TabIndex = 28
        Me._codeLabel.Text = "TR.No"
        '
        '_refreshButton
        '
        Me._refreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._refreshButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshButton.Appearance.Options.UseFont = True
        Me._refreshButton.ImageOptions.Image = CType(resources.GetObject("btnFinish.ImageOptions.Image"), System.Drawing.Image)
        Me._refreshButton.Location = New System.Drawing.Point(795, 531)
        Me._refreshButton.LookAndFeel.SkinName = "RJ Codeless"
        Me._refreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._refreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._refreshButton.Name = "btnFinish"
        Me._refreshButton.Size = New System.Drawing.Size(90, 32)
        Me._refreshButton.TabIndex = 7
        Me._refreshButton.Text = "Finish Trip"
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("btnVDELETE.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(434, 531)
        Me._closeButton.LookAndFeel.SkinName = "Money Twins"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "btnVDELETE"
        Me._closeButton.Size = New System.Drawing.Size(80, 32)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "Delete"
        '
        '_clearButton
        '
        Me._clearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._clearButton.Appearance.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._clearButton.Appearance.Options.UseFont = True
        Me._clearButton.ImageOptions.Image = CType(resources.GetObject("btndelete.ImageOptions.Image"), System.Drawing.Image)
        Me._clearButton.Location = New System.Drawing.Point(343, 531)
        Me._clearButton.LookAndFeel.SkinName = "Seven"
        Me._clearButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._clearButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._clearButton.Name = "btndelete"
        Me._clearButton.Size = New System.Drawing.Size(85, 32)
        Me._clearButton.TabIndex = 5
        Me._clearButton.Text = "Cancel"
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Appearance.Font = New System.Drawing.Font("Traditional Arabic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Appearance.Options.UseFont = True
        Me._deleteButton.ImageOptions.Image = CType(resources.GetObject("btnedit.ImageOptions.Image"), System.Drawing.Image)
        Me._deleteButton.Location = New System.Drawing.Point(252, 531)
        Me._deleteButton.LookAndFeel.SkinName = "RJ Codeless"
        Me._deleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._deleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._deleteButton.Name = "btnedit"
        Me._deleteButton.Size = New System.Drawing.Size(85, 32)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "Edit"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("btnprint.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(171, 531)
        Me._saveButton.LookAndFeel.SkinName = "Money Twins"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "btnprint"
        Me._saveButton.Size = New System.Drawing.Size(75, 32)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "Print"
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("btncancel.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(90, 531)
        Me._editButton.LookAndFeel.SkinName = "DevExpress Style"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "btncancel"
        Me._editButton.Size = New System.Drawing.Size(75, 32)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "New"
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("btnnew.ImageOptions.Image"), System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(9, 531)
        Me._addButton.LookAndFeel.SkinName = "RJ Codeless"
        Me._addButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._addButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._addButton.Name = "btnnew"
        Me._addButton.Size = New System.Drawing.Size(75, 32)
        Me._addButton.TabIndex = 0
        Me._addButton.Text = "Save"
        '
        '_dataGrid
        '
        Me._dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._dataGrid.ContextMenuStrip = Me._gridContextMenu
        Me._dataGrid.Font = New System.Drawing.Font("Arabic Transparent", 11.25!)
        Me._dataGrid.Location = New System.Drawing.Point(9, 230)
        Me._dataGrid.LookAndFeel.SkinName = "Blue"
        Me._dataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._dataGrid.MainView = Me._dataGridView
        Me._dataGrid.Name = "GridControl1"
        Me._dataGrid.Size = New System.Drawing.Size(876, 295)
        Me._dataGrid.TabIndex = 8
        Me._dataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._dataGridView})
        '
        '_dataGridView
        '
        Me._dataGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._dataGridView.Appearance.FooterPanel.Options.UseFont = True
        Me._dataGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Traditional Arabic", 11.25!)
        Me._dataGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._dataGridView.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._dataGridView.Appearance.Row.Options.UseFont = True
        Me._dataGridView.GridControl = Me._dataGrid
        Me._dataGridView.GroupPanelText = "Date"
        Me._dataGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._dataGridView.Name = "GridView1"
        Me._dataGridView.OptionsBehavior.Editable = False
        Me._dataGridView.OptionsCustomization.AllowGroup = False
        Me._dataGridView.OptionsMenu.EnableFooterMenu = False
        Me._dataGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._dataGridView.OptionsView.ShowAutoFilterRow = True
        Me._dataGridView.OptionsView.ShowFooter = True
        Me._dataGridView.OptionsView.ShowGroupPanel = False
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._showDetailsMenuItem})
        Me._gridContextMenu.Name = "MenuStrip1"
        Me._gridContextMenu.Size = New System.Drawing.Size(138, 26)
        '
        '_showDetailsMenuItem
        '
        Me._showDetailsMenuItem.Name = "ClearGridToolStripMenuItem"
        Me._showDetailsMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._showDetailsMenuItem.Text = "Clear Grid"
        '
        'RecordEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 571)
        Me.Controls.Add(Me._statusLabel)
        Me.Controls.Add(Me._refreshButton)
        Me.Controls.Add(Me._inputGroupBox)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._dataGrid)
        Me.Controls.Add(Me._clearButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._saveButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "jl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Campany Vehicle"
        Me._inputGroupBox.ResumeLayout(False)
        Me._inputGroupBox.PerformLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _inputGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _categoryLabel As System.Windows.Forms.Label
    Friend WithEvents _categoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _recordIdLabel As System.Windows.Forms.Label
    Friend WithEvents _remarksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _remarksLabel As System.Windows.Forms.Label
    Friend WithEvents _ownerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _ownerLabel As System.Windows.Forms.Label
    Friend WithEvents _titleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _commentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _commentLabel As System.Windows.Forms.Label
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _shortCodeLabel As System.Windows.Forms.Label
    Friend WithEvents _shortCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _regionLabel As System.Windows.Forms.Label
    Friend WithEvents _regionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _abbreviationLabel As System.Windows.Forms.Label
    Friend WithEvents _abbreviationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _typeLabel As System.Windows.Forms.Label
    Friend WithEvents _typeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _amountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _amountLabel As System.Windows.Forms.Label
    Friend WithEvents _activeLabel As System.Windows.Forms.Label
    Friend WithEvents _activeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _refreshButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _clearButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _deleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _editButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _addButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _dataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _dataGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _showDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

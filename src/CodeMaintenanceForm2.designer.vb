<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CodeMaintenanceForm2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CodeMaintenanceForm2))
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._codeCombo = New System.Windows.Forms.ComboBox()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeTextLabel = New System.Windows.Forms.Label()
        Me._inputPanel = New System.Windows.Forms.Panel()
        Me._checkedComboBox = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._itemsLabel = New System.Windows.Forms.Label()
        Me._categoryCombo = New System.Windows.Forms.ComboBox()
        Me._passwordLabel = New System.Windows.Forms.Label()
        Me._passwordTextBox = New System.Windows.Forms.TextBox()
        Me._closeButton = New System.Windows.Forms.Button()
        Me._clearButton = New System.Windows.Forms.Button()
        Me._deleteButton = New System.Windows.Forms.Button()
        Me._saveButton = New System.Windows.Forms.Button()
        Me._editButton = New System.Windows.Forms.Button()
        Me._newButton = New System.Windows.Forms.Button()
        Me._totalLabel = New System.Windows.Forms.Label()
        Me._searchTextBox = New System.Windows.Forms.TextBox()
        Me._filterCombo = New System.Windows.Forms.ComboBox()
        Me._filterLabel = New System.Windows.Forms.Label()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._dataGrid = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._inputPanel.SuspendLayout()
        CType(Me._checkedComboBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(11, 84)
        Me._codeLabel.Name = "Label4"
        Me._codeLabel.Size = New System.Drawing.Size(75, 13)
        Me._codeLabel.TabIndex = 17
        Me._codeLabel.Text = "KODE POS"
        '
        '_codeCombo
        '
        Me._codeCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeCombo.FormattingEnabled = True
        Me._codeCombo.Location = New System.Drawing.Point(89, 80)
        Me._codeCombo.Name = "TxtZipcode"
        Me._codeCombo.Size = New System.Drawing.Size(250, 21)
        Me._codeCombo.TabIndex = 3
        Me._codeCombo.Tag = "skip"
        '
        '_nameTextBox
        '
        Me._nameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._nameTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameTextBox.Location = New System.Drawing.Point(89, 30)
        Me._nameTextBox.MaxLength = 50
        Me._nameTextBox.Name = "TxtAddress"
        Me._nameTextBox.Size = New System.Drawing.Size(250, 21)
        Me._nameTextBox.TabIndex = 1
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(11, 34)
        Me._nameLabel.Name = "Label3"
        Me._nameLabel.Size = New System.Drawing.Size(70, 13)
        Me._nameLabel.TabIndex = 7
        Me._nameLabel.Text = "ALAMAT"
        '
        '_codeTextBox
        '
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(89, 5)
        Me._codeTextBox.MaxLength = 15
        Me._codeTextBox.Name = "TxtStoreID"
        Me._codeTextBox.Size = New System.Drawing.Size(100, 21)
        Me._codeTextBox.TabIndex = 0
        Me._codeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_codeTextLabel
        '
        Me._codeTextLabel.AutoSize = True
        Me._codeTextLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextLabel.ForeColor = System.Drawing.Color.Black
        Me._codeTextLabel.Location = New System.Drawing.Point(11, 9)
        Me._codeTextLabel.Name = "Label2"
        Me._codeTextLabel.Size = New System.Drawing.Size(67, 13)
        Me._codeTextLabel.TabIndex = 5
        Me._codeTextLabel.Text = "KODE TOKO"
        '
        '_inputPanel
        '
        Me._inputPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._inputPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._inputPanel.Controls.Add(Me._checkedComboBox)
        Me._inputPanel.Controls.Add(Me._itemsLabel)
        Me._inputPanel.Controls.Add(Me._categoryCombo)
        Me._inputPanel.Controls.Add(Me._passwordLabel)
        Me._inputPanel.Controls.Add(Me._passwordTextBox)
        Me._inputPanel.Controls.Add(Me._codeLabel)
        Me._inputPanel.Controls.Add(Me._codeTextBox)
        Me._inputPanel.Controls.Add(Me._codeCombo)
        Me._inputPanel.Controls.Add(Me._codeTextLabel)
        Me._inputPanel.Controls.Add(Me._nameLabel)
        Me._inputPanel.Controls.Add(Me._nameTextBox)
        Me._inputPanel.Location = New System.Drawing.Point(8, 5)
        Me._inputPanel.Name = "Panel1"
        Me._inputPanel.Size = New System.Drawing.Size(767, 136)
        Me._inputPanel.TabIndex = 1
        '
        '_checkedComboBox
        '
        Me._checkedComboBox.Location = New System.Drawing.Point(345, 55)
        Me._checkedComboBox.Name = "ckPassword"
        Me._checkedComboBox.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._checkedComboBox.Properties.Appearance.Options.UseFont = True
        Me._checkedComboBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._checkedComboBox.Size = New System.Drawing.Size(402, 22)
        Me._checkedComboBox.TabIndex = 22
        '
        '_itemsLabel
        '
        Me._itemsLabel.AutoSize = True
        Me._itemsLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemsLabel.ForeColor = System.Drawing.Color.Black
        Me._itemsLabel.Location = New System.Drawing.Point(11, 59)
        Me._itemsLabel.Name = "Label6"
        Me._itemsLabel.Size = New System.Drawing.Size(47, 13)
        Me._itemsLabel.TabIndex = 21
        Me._itemsLabel.Text = "CREDIT"
        '
        '_categoryCombo
        '
        Me._categoryCombo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._categoryCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryCombo.FormattingEnabled = True
        Me._categoryCombo.Location = New System.Drawing.Point(89, 55)
        Me._categoryCombo.Name = "cboPost"
        Me._categoryCombo.Size = New System.Drawing.Size(250, 21)
        Me._categoryCombo.TabIndex = 2
        Me._categoryCombo.Tag = "skip"
        '
        '_passwordLabel
        '
        Me._passwordLabel.AutoSize = True
        Me._passwordLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._passwordLabel.ForeColor = System.Drawing.Color.Black
        Me._passwordLabel.Location = New System.Drawing.Point(11, 109)
        Me._passwordLabel.Name = "Label5"
        Me._passwordLabel.Size = New System.Drawing.Size(61, 13)
        Me._passwordLabel.TabIndex = 19
        Me._passwordLabel.Text = "PASSWORD"
        '
        '_passwordTextBox
        '
        Me._passwordTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._passwordTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._passwordTextBox.Location = New System.Drawing.Point(89, 105)
        Me._passwordTextBox.MaxLength = 15
        Me._passwordTextBox.Name = "txtPassword"
        Me._passwordTextBox.Size = New System.Drawing.Size(100, 21)
        Me._passwordTextBox.TabIndex = 4
        Me._passwordTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._passwordTextBox.UseSystemPasswordChar = True
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.BackColor = System.Drawing.SystemColors.Control
        Me._closeButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Image = ImageResources.Report
        Me._closeButton.Location = New System.Drawing.Point(398, 426)
        Me._closeButton.Name = "btnDelete"
        Me._closeButton.Size = New System.Drawing.Size(72, 29)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "HAPUS"
        Me._closeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._closeButton.UseVisualStyleBackColor = False
        '
        '_clearButton
        '
        Me._clearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._clearButton.BackColor = System.Drawing.SystemColors.Control
        Me._clearButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._clearButton.Image = ImageResources.arrow_last
        Me._clearButton.Location = New System.Drawing.Point(318, 426)
        Me._clearButton.Name = "btnLast"
        Me._clearButton.Size = New System.Drawing.Size(74, 29)
        Me._clearButton.TabIndex = 5
        Me._clearButton.Text = "TERAKHIR"
        Me._clearButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._clearButton.UseVisualStyleBackColor = False
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.BackColor = System.Drawing.SystemColors.Control
        Me._deleteButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Image = ImageResources.arrow_forward
        Me._deleteButton.Location = New System.Drawing.Point(240, 426)
        Me._deleteButton.Name = "btnNext"
        Me._deleteButton.Size = New System.Drawing.Size(72, 29)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "SELANJUT"
        Me._deleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._deleteButton.UseVisualStyleBackColor = False
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.BackColor = System.Drawing.SystemColors.Control
        Me._saveButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Image = ImageResources.arrow_back
        Me._saveButton.Location = New System.Drawing.Point(162, 426)
        Me._saveButton.Name = "btnPrevious"
        Me._saveButton.Size = New System.Drawing.Size(72, 29)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "KEMBALI"
        Me._saveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._saveButton.UseVisualStyleBackColor = False
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.BackColor = System.Drawing.SystemColors.Control
        Me._editButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Image = ImageResources.arrow_first
        Me._editButton.Location = New System.Drawing.Point(84, 426)
        Me._editButton.Name = "btnFirst"
        Me._editButton.Size = New System.Drawing.Size(72, 29)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "AWAL"
        Me._editButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._editButton.UseVisualStyleBackColor = False
        '
        '_newButton
        '
        Me._newButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._newButton.BackColor = System.Drawing.SystemColors.Control
        Me._newButton.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._newButton.Image = ImageResources.plus1
        Me._newButton.Location = New System.Drawing.Point(6, 426)
        Me._newButton.Name = "btnAdd"
        Me._newButton.Size = New System.Drawing.Size(72, 29)
        Me._newButton.TabIndex = 0
        Me._newButton.Text = "TAMBAH"
        Me._newButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._newButton.UseVisualStyleBackColor = False
        '
        '_totalLabel
        '
        Me._totalLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._totalLabel.AutoSize = True
        Me._totalLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalLabel.ForeColor = System.Drawing.Color.Black
        Me._totalLabel.Location = New System.Drawing.Point(474, 418)
        Me._totalLabel.Name = "Label8"
        Me._totalLabel.Size = New System.Drawing.Size(75, 13)
        Me._totalLabel.TabIndex = 21
        Me._totalLabel.Text = "NAMA TOKO"
        '
        '_searchTextBox
        '
        Me._searchTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._searchTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._searchTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchTextBox.Location = New System.Drawing.Point(632, 434)
        Me._searchTextBox.MaxLength = 15
        Me._searchTextBox.Name = "TxtName"
        Me._searchTextBox.Size = New System.Drawing.Size(100, 21)
        Me._searchTextBox.TabIndex = 8
        Me._searchTextBox.TabStop = False
        '
        '_filterCombo
        '
        Me._filterCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._filterCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterCombo.FormattingEnabled = True
        Me._filterCombo.Location = New System.Drawing.Point(477, 434)
        Me._filterCombo.Name = "cboCity"
        Me._filterCombo.Size = New System.Drawing.Size(150, 21)
        Me._filterCombo.TabIndex = 7
        Me._filterCombo.Tag = "skip"
        '
        '_filterLabel
        '
        Me._filterLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._filterLabel.AutoSize = True
        Me._filterLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._filterLabel.ForeColor = System.Drawing.Color.Black
        Me._filterLabel.Location = New System.Drawing.Point(629, 418)
        Me._filterLabel.Name = "Label7"
        Me._filterLabel.Size = New System.Drawing.Size(67, 13)
        Me._filterLabel.TabIndex = 20
        Me._filterLabel.Text = "PASSWORD"
        '
        '_statusLabel
        '
        Me._statusLabel.AutoSize = True
        Me._statusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Black
        Me._statusLabel.Location = New System.Drawing.Point(334, 302)
        Me._statusLabel.Name = "Label1"
        Me._statusLabel.Size = New System.Drawing.Size(58, 13)
        Me._statusLabel.TabIndex = 82
        Me._statusLabel.Text = "Label1"
        Me._statusLabel.Visible = False
        '
        '_dataGrid
        '
        Me._dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._dataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._dataGrid.Location = New System.Drawing.Point(8, 147)
        Me._dataGrid.LookAndFeel.SkinName = "Office 2010 Black"
        Me._dataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._dataGrid.MainView = Me._gridView
        Me._dataGrid.Name = "Grid_Store"
        Me._dataGrid.Size = New System.Drawing.Size(767, 268)
        Me._dataGrid.TabIndex = 83
        Me._dataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._dataGrid
        Me._gridView.GroupPanelText = "Finds Your Post Data"
        Me._gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._gridView.Name = "Grid_StoreView"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsCustomization.AllowGroup = False
        Me._gridView.OptionsMenu.EnableFooterMenu = False
        Me._gridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        'CodeMaintenanceForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me._statusLabel)
        Me.Controls.Add(Me._dataGrid)
        Me.Controls.Add(Me._totalLabel)
        Me.Controls.Add(Me._searchTextBox)
        Me.Controls.Add(Me._filterCombo)
        Me.Controls.Add(Me._filterLabel)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._clearButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._newButton)
        Me.Controls.Add(Me._inputPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MsStore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MERK : MS STORE"
        Me._inputPanel.ResumeLayout(False)
        Me._inputPanel.PerformLayout()
        CType(Me._checkedComboBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _codeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeTextLabel As System.Windows.Forms.Label
    Friend WithEvents _inputPanel As System.Windows.Forms.Panel
    Friend WithEvents _passwordLabel As System.Windows.Forms.Label
    Friend WithEvents _passwordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _closeButton As System.Windows.Forms.Button
    Friend WithEvents _clearButton As System.Windows.Forms.Button
    Friend WithEvents _deleteButton As System.Windows.Forms.Button
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _editButton As System.Windows.Forms.Button
    Friend WithEvents _newButton As System.Windows.Forms.Button
    Friend WithEvents _totalLabel As System.Windows.Forms.Label
    Friend WithEvents _searchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _filterCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _filterLabel As System.Windows.Forms.Label
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _itemsLabel As System.Windows.Forms.Label
    Friend WithEvents _categoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _dataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _checkedComboBox As DevExpress.XtraEditors.CheckedComboBoxEdit
End Class

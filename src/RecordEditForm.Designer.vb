<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEditForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEditForm))
        Me._idLabel = New System.Windows.Forms.Label()
        Me._inputGroup = New System.Windows.Forms.GroupBox()
        Me._typeLabel = New System.Windows.Forms.Label()
        Me._typeComboBox = New System.Windows.Forms.ComboBox()
        Me._noteLabel = New System.Windows.Forms.Label()
        Me._amountTextBox = New System.Windows.Forms.TextBox()
        Me._amountLabel = New System.Windows.Forms.Label()
        Me._hiddenIdLabel = New System.Windows.Forms.Label()
        Me._noteTextBox = New System.Windows.Forms.TextBox()
        Me._categoryLabel = New System.Windows.Forms.Label()
        Me._categoryComboBox = New System.Windows.Forms.ComboBox()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._dataGrid = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._cancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me._deleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        Me._searchButton = New DevExpress.XtraEditors.SimpleButton()
        Me._inputGroup.SuspendLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me._idLabel.AutoSize = True
        Me._idLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._idLabel.ForeColor = System.Drawing.Color.Black
        Me._idLabel.Location = New System.Drawing.Point(349, 374)
        Me._idLabel.Name = "Label6"
        Me._idLabel.Size = New System.Drawing.Size(58, 13)
        Me._idLabel.TabIndex = 73
        Me._idLabel.Text = "ID Phương"
        Me._idLabel.Visible = False
        '
        'GroupBox3
        '
        Me._inputGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._inputGroup.Controls.Add(Me._typeLabel)
        Me._inputGroup.Controls.Add(Me._typeComboBox)
        Me._inputGroup.Controls.Add(Me._noteLabel)
        Me._inputGroup.Controls.Add(Me._amountTextBox)
        Me._inputGroup.Controls.Add(Me._amountLabel)
        Me._inputGroup.Controls.Add(Me._hiddenIdLabel)
        Me._inputGroup.Controls.Add(Me._noteTextBox)
        Me._inputGroup.Controls.Add(Me._categoryLabel)
        Me._inputGroup.Controls.Add(Me._categoryComboBox)
        Me._inputGroup.Controls.Add(Me._nameTextBox)
        Me._inputGroup.Controls.Add(Me._nameLabel)
        Me._inputGroup.Controls.Add(Me._codeTextBox)
        Me._inputGroup.Controls.Add(Me._codeLabel)
        Me._inputGroup.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._inputGroup.Location = New System.Drawing.Point(6, 6)
        Me._inputGroup.Name = "GroupBox3"
        Me._inputGroup.Size = New System.Drawing.Size(907, 154)
        Me._inputGroup.TabIndex = 1
        Me._inputGroup.TabStop = False
        Me._inputGroup.Text = "Thông tin chi tiết"
        '
        'Label22
        '
        Me._typeLabel.AutoSize = True
        Me._typeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeLabel.Location = New System.Drawing.Point(526, 27)
        Me._typeLabel.Name = "Label22"
        Me._typeLabel.Size = New System.Drawing.Size(35, 18)
        Me._typeLabel.TabIndex = 186
        Me._typeLabel.Text = "Loại"
        '
        'cb_longdong
        '
        Me._typeComboBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._typeComboBox.FormattingEnabled = True
        Me._typeComboBox.Items.AddRange(New Object() {"Lạnh", "Không Lanh"})
        Me._typeComboBox.Location = New System.Drawing.Point(566, 23)
        Me._typeComboBox.Name = "cb_longdong"
        Me._typeComboBox.Size = New System.Drawing.Size(59, 26)
        Me._typeComboBox.TabIndex = 4
        '
        'Label18
        '
        Me._noteLabel.AutoSize = True
        Me._noteLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._noteLabel.ForeColor = System.Drawing.Color.Black
        Me._noteLabel.Location = New System.Drawing.Point(14, 123)
        Me._noteLabel.Name = "Label18"
        Me._noteLabel.Size = New System.Drawing.Size(50, 18)
        Me._noteLabel.TabIndex = 180
        Me._noteLabel.Text = "Màu Xe"
        '
        'txtngaydangky
        '
        Me._amountTextBox.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountTextBox.Location = New System.Drawing.Point(566, 55)
        Me._amountTextBox.MaxLength = 15
        Me._amountTextBox.Name = "txtngaydangky"
        Me._amountTextBox.Size = New System.Drawing.Size(169, 26)
        Me._amountTextBox.TabIndex = 5
        Me._amountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me._amountLabel.AutoSize = True
        Me._amountLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountLabel.ForeColor = System.Drawing.Color.Black
        Me._amountLabel.Location = New System.Drawing.Point(482, 59)
        Me._amountLabel.Name = "Label21"
        Me._amountLabel.Size = New System.Drawing.Size(79, 18)
        Me._amountLabel.TabIndex = 176
        Me._amountLabel.Text = "Ngày đăng kí"
        '
        'Label20
        '
        Me._hiddenIdLabel.AutoSize = True
        Me._hiddenIdLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._hiddenIdLabel.ForeColor = System.Drawing.Color.Black
        Me._hiddenIdLabel.Location = New System.Drawing.Point(102, 27)
        Me._hiddenIdLabel.Name = "Label20"
        Me._hiddenIdLabel.Size = New System.Drawing.Size(39, 18)
        Me._hiddenIdLabel.TabIndex = 0
        Me._hiddenIdLabel.Text = "MaTX"
        Me._hiddenIdLabel.Visible = False
        '
        'dpngaydangky
        '
        Me._noteTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._noteTextBox.Location = New System.Drawing.Point(71, 119)
        Me._noteTextBox.MaxLength = 30
        Me._noteTextBox.Name = "dpngaydangky"
        Me._noteTextBox.Size = New System.Drawing.Size(140, 26)
        Me._noteTextBox.TabIndex = 3
        '
        'txtchisohong
        '
        Me._categoryLabel.AutoSize = True
        Me._categoryLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryLabel.ForeColor = System.Drawing.Color.Black
        Me._categoryLabel.Location = New System.Drawing.Point(14, 91)
        Me._categoryLabel.Name = "txtchisohong"
        Me._categoryLabel.Size = New System.Drawing.Size(46, 18)
        Me._categoryLabel.TabIndex = 51
        Me._categoryLabel.Text = "Biển Số"
        '
        'Label17
        '
        Me._categoryComboBox.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryComboBox.FormattingEnabled = True
        Me._categoryComboBox.Location = New System.Drawing.Point(71, 87)
        Me._categoryComboBox.Name = "Label17"
        Me._categoryComboBox.Size = New System.Drawing.Size(368, 26)
        Me._categoryComboBox.TabIndex = 2
        '
        'txtsokhung
        '
        Me._nameTextBox.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameTextBox.Location = New System.Drawing.Point(71, 55)
        Me._nameTextBox.MaxLength = 50
        Me._nameTextBox.Name = "txtsokhung"
        Me._nameTextBox.Size = New System.Drawing.Size(368, 26)
        Me._nameTextBox.TabIndex = 1
        '
        'Label11
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(14, 59)
        Me._nameLabel.Name = "Label11"
        Me._nameLabel.Size = New System.Drawing.Size(44, 18)
        Me._nameLabel.TabIndex = 30
        Me._nameLabel.Text = "Mã Xe"
        '
        'txtmaxe
        '
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(71, 23)
        Me._codeTextBox.MaxLength = 10
        Me._codeTextBox.Name = "txtmaxe"
        Me._codeTextBox.Size = New System.Drawing.Size(140, 26)
        Me._codeTextBox.TabIndex = 0
        '
        'Label10
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(14, 27)
        Me._codeLabel.Name = "Label10"
        Me._codeLabel.Size = New System.Drawing.Size(39, 18)
        Me._codeLabel.TabIndex = 28
        Me._codeLabel.Text = "MaTX"
        '
        'dgw
        '
        Me._dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._dataGrid.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dataGrid.Location = New System.Drawing.Point(6, 166)
        Me._dataGrid.LookAndFeel.SkinName = "DevExpress Style"
        Me._dataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._dataGrid.MainView = Me._gridView
        Me._dataGrid.Name = "dgw"
        Me._dataGrid.Size = New System.Drawing.Size(907, 392)
        Me._dataGrid.TabIndex = 8
        Me._dataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        'GridView2
        '
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._dataGrid
        Me._gridView.GroupPanelText = "Kéo vào cột cần nhóm"
        Me._gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._gridView.Name = "GridView2"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsCustomization.AllowGroup = False
        Me._gridView.OptionsMenu.EnableFooterMenu = False
        Me._gridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        'btThoat
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("btThoat.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(431, 567)
        Me._closeButton.LookAndFeel.SkinName = "Valentine"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "btThoat"
        Me._closeButton.Size = New System.Drawing.Size(80, 32)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "Kết thúc"
        '
        'btNhap
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Appearance.Options.UseFont = True
        Me._cancelButton.ImageOptions.Image = CType(resources.GetObject("btNhap.ImageOptions.Image"), System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(340, 567)
        Me._cancelButton.LookAndFeel.SkinName = "Valentine"
        Me._cancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._cancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._cancelButton.Name = "btNhap"
        Me._cancelButton.Size = New System.Drawing.Size(85, 32)
        Me._cancelButton.TabIndex = 5
        Me._cancelButton.Text = "Lưu"
        '
        'btSua
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Appearance.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Appearance.Options.UseFont = True
        Me._deleteButton.ImageOptions.Image = CType(resources.GetObject("btSua.ImageOptions.Image"), System.Drawing.Image)
        Me._deleteButton.Location = New System.Drawing.Point(249, 567)
        Me._deleteButton.LookAndFeel.SkinName = "Lilian"
        Me._deleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._deleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._deleteButton.Name = "btSua"
        Me._deleteButton.Size = New System.Drawing.Size(85, 32)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "Sửa"
        '
        'btTimKiem
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("btTimKiem.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(168, 567)
        Me._saveButton.LookAndFeel.SkinName = "Valentine"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "btTimKiem"
        Me._saveButton.Size = New System.Drawing.Size(75, 32)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "Tìm kiếm"
        '
        'btThemMoi
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("btThemMoi.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(87, 567)
        Me._editButton.LookAndFeel.SkinName = "Valentine"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "btThemMoi"
        Me._editButton.Size = New System.Drawing.Size(75, 32)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "Thêm"
        '
        'btHuy
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("btHuy.ImageOptions.Image"), System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(6, 567)
        Me._addButton.LookAndFeel.SkinName = "Lilian"
        Me._addButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._addButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._addButton.Name = "btHuy"
        Me._addButton.Size = New System.Drawing.Size(75, 32)
        Me._addButton.TabIndex = 0
        Me._addButton.Text = "Bỏ qua"
        '
        'btXoa
        '
        Me._searchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._searchButton.Appearance.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchButton.Appearance.Options.UseFont = True
        Me._searchButton.ImageOptions.Image = CType(resources.GetObject("btXoa.ImageOptions.Image"), System.Drawing.Image)
        Me._searchButton.Location = New System.Drawing.Point(823, 567)
        Me._searchButton.LookAndFeel.SkinName = "Lilian"
        Me._searchButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._searchButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._searchButton.Name = "btXoa"
        Me._searchButton.Size = New System.Drawing.Size(90, 32)
        Me._searchButton.TabIndex = 7
        Me._searchButton.Text = "Xóa"
        '
        'RecordEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 605)
        Me.Controls.Add(Me._searchButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._idLabel)
        Me.Controls.Add(Me._dataGrid)
        Me.Controls.Add(Me._inputGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordEditForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bảo trì xe đầu kéo"
        Me._inputGroup.ResumeLayout(False)
        Me._inputGroup.PerformLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me._nameTextBox.TextChanged, AddressOf Me.NameTextBox_TextChanged
        AddHandler Me._nameTextBox.Enter, AddressOf Me.Input_Enter
        AddHandler Me._nameTextBox.Leave, AddressOf Me.Input_Leave
        AddHandler Me._nameTextBox.KeyPress, AddressOf Me.NameTextBox_KeyPress
        AddHandler Me._codeTextBox.Enter, AddressOf Me.Input_Enter
        AddHandler Me._codeTextBox.Leave, AddressOf Me.Input_Leave
        AddHandler Me._codeTextBox.KeyPress, AddressOf Me.CodeTextBox_KeyPress
        AddHandler Me._categoryComboBox.KeyPress, AddressOf Me.ComboBox_KeyPress
        AddHandler Me._categoryComboBox.Enter, AddressOf Me.ComboBox_Enter
        AddHandler Me._noteTextBox.Enter, AddressOf Me.Input_Enter
        AddHandler Me._noteTextBox.Leave, AddressOf Me.Input_Leave
        AddHandler Me._noteTextBox.KeyPress, AddressOf Me.NumberTextBox_KeyPress
        AddHandler Me._amountTextBox.Enter, AddressOf Me.Input_Enter
        AddHandler Me._amountTextBox.Leave, AddressOf Me.Input_Leave
        AddHandler Me._amountTextBox.KeyPress, AddressOf Me.NumberTextBox_KeyPress
        AddHandler Me._typeComboBox.KeyPress, AddressOf Me.ComboBox_KeyPress
        AddHandler Me._typeComboBox.Enter, AddressOf Me.ComboBox_Enter
        AddHandler Me._gridView.Click, AddressOf Me.GridView_Click
        AddHandler Me._gridView.DoubleClick, AddressOf Me.GridView_DoubleClick
        AddHandler Me._gridView.KeyUp, AddressOf Me.GridView_KeyUp
        AddHandler Me._gridView.KeyDown, AddressOf Me.GridView_KeyDown
        AddHandler Me._closeButton.Click, AddressOf Me.CloseButton_Click
        AddHandler Me._cancelButton.Click, AddressOf Me.CancelButton_Click
        AddHandler Me._deleteButton.Click, AddressOf Me.DeleteButton_Click
        AddHandler Me._saveButton.Click, AddressOf Me.SaveButton_Click
        AddHandler Me._editButton.Click, AddressOf Me.EditButton_Click
        AddHandler Me._addButton.Click, AddressOf Me.AddButton_Click
        AddHandler Me._searchButton.Click, AddressOf Me.SearchButton_Click
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend _idLabel As System.Windows.Forms.Label
    Friend _inputGroup As System.Windows.Forms.GroupBox
    Friend _nameTextBox As System.Windows.Forms.TextBox
    Friend _nameLabel As System.Windows.Forms.Label
    Friend _codeTextBox As System.Windows.Forms.TextBox
    Friend _codeLabel As System.Windows.Forms.Label
    Friend _categoryLabel As System.Windows.Forms.Label
    Friend _categoryComboBox As System.Windows.Forms.ComboBox
    Friend _noteTextBox As System.Windows.Forms.TextBox
    Friend _hiddenIdLabel As System.Windows.Forms.Label
    Friend _amountTextBox As System.Windows.Forms.TextBox
    Friend _amountLabel As System.Windows.Forms.Label
    Friend _noteLabel As System.Windows.Forms.Label
    Friend _typeLabel As System.Windows.Forms.Label
    Friend _typeComboBox As System.Windows.Forms.ComboBox
    Friend _dataGrid As DevExpress.XtraGrid.GridControl
    Friend _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend _cancelButton As DevExpress.XtraEditors.SimpleButton
    Friend _deleteButton As DevExpress.XtraEditors.SimpleButton
    Friend _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend _editButton As DevExpress.XtraEditors.SimpleButton
    Friend _addButton As DevExpress.XtraEditors.SimpleButton
    Friend _searchButton As DevExpress.XtraEditors.SimpleButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordManagerForm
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
    Friend _errorLabel As System.Windows.Forms.Label
    Friend _searchGroup As System.Windows.Forms.GroupBox
    Friend _comboLabel As System.Windows.Forms.Label
    Friend _searchTextBox As System.Windows.Forms.TextBox
    Friend _textLabel As System.Windows.Forms.Label
    Friend _searchComboBox As System.Windows.Forms.ComboBox
    Friend _gridControl As DevExpress.XtraGrid.GridControl
    Friend _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _reloadButton As DevExpress.XtraEditors.SimpleButton
    Friend _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend _cancelButton As DevExpress.XtraEditors.SimpleButton
    Friend _deleteButton As DevExpress.XtraEditors.SimpleButton
    Friend _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend _editButton As DevExpress.XtraEditors.SimpleButton
    Friend _addButton As DevExpress.XtraEditors.SimpleButton
    Friend _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend _printMenuItem As System.Windows.Forms.ToolStripMenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordManagerForm))
        Me._errorLabel = New System.Windows.Forms.Label()
        Me._searchGroup = New System.Windows.Forms.GroupBox()
        Me._searchComboBox = New System.Windows.Forms.ComboBox()
        Me._comboLabel = New System.Windows.Forms.Label()
        Me._searchTextBox = New System.Windows.Forms.TextBox()
        Me._textLabel = New System.Windows.Forms.Label()
        Me._gridControl = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._reloadButton = New DevExpress.XtraEditors.SimpleButton()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._cancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me._deleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._printMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchGroup.SuspendLayout()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        '_errorLabel
        '
        Me._errorLabel.AutoSize = True
        Me._errorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._errorLabel.ForeColor = System.Drawing.Color.Black
        Me._errorLabel.Location = New System.Drawing.Point(304, 240)
        Me._errorLabel.Name = "Label7"
        Me._errorLabel.Size = New System.Drawing.Size(44, 13)
        Me._errorLabel.TabIndex = 73
        Me._errorLabel.Text = "Office No."
        Me._errorLabel.Visible = False
        '
        '_searchGroup
        '
        Me._searchGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._searchGroup.Controls.Add(Me._searchComboBox)
        Me._searchGroup.Controls.Add(Me._comboLabel)
        Me._searchGroup.Controls.Add(Me._searchTextBox)
        Me._searchGroup.Controls.Add(Me._textLabel)
        Me._searchGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._searchGroup.Location = New System.Drawing.Point(6, 6)
        Me._searchGroup.Name = "GroupBox1"
        Me._searchGroup.Size = New System.Drawing.Size(761, 97)
        Me._searchGroup.TabIndex = 1
        Me._searchGroup.TabStop = False
        Me._searchGroup.Text = "Office Information"
        '
        '_searchComboBox
        '
        Me._searchComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._searchComboBox.FormattingEnabled = True
        Me._searchComboBox.Location = New System.Drawing.Point(94, 60)
        Me._searchComboBox.Name = "cboCity"
        Me._searchComboBox.Size = New System.Drawing.Size(201, 26)
        Me._searchComboBox.TabIndex = 1
        '
        '_comboLabel
        '
        Me._comboLabel.AutoSize = True
        Me._comboLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._comboLabel.ForeColor = System.Drawing.Color.Black
        Me._comboLabel.Location = New System.Drawing.Point(15, 64)
        Me._comboLabel.Name = "Label2"
        Me._comboLabel.Size = New System.Drawing.Size(69, 18)
        Me._comboLabel.TabIndex = 30
        Me._comboLabel.Text = "Po. Box # :"
        '
        '_searchTextBox
        '
        Me._searchTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._searchTextBox.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._searchTextBox.Location = New System.Drawing.Point(94, 28)
        Me._searchTextBox.MaxLength = 50
        Me._searchTextBox.Name = "txtOfficeName"
        Me._searchTextBox.Size = New System.Drawing.Size(201, 26)
        Me._searchTextBox.TabIndex = 0
        '
        '_textLabel
        '
        Me._textLabel.AutoSize = True
        Me._textLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._textLabel.ForeColor = System.Drawing.Color.Black
        Me._textLabel.Location = New System.Drawing.Point(15, 31)
        Me._textLabel.Name = "Label4"
        Me._textLabel.Size = New System.Drawing.Size(76, 18)
        Me._textLabel.TabIndex = 28
        Me._textLabel.Text = "Office Name"
        '
        '_gridControl
        '
        Me._gridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridControl.Location = New System.Drawing.Point(6, 109)
        Me._gridControl.LookAndFeel.SkinName = "Coffee"
        Me._gridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridControl.MainView = Me._gridView
        Me._gridControl.Name = "GridControl1"
        Me._gridControl.Size = New System.Drawing.Size(761, 310)
        Me._gridControl.TabIndex = 8
        Me._gridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.Appearance.ColumnFilterButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.ColumnFilterButton.Options.UseFont = True
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._gridControl
        Me._gridView.GroupPanelText = "Drag a column header here to group using that column"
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
        '_reloadButton
        '
        Me._reloadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._reloadButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reloadButton.Appearance.Options.UseFont = True
        Me._reloadButton.ImageOptions.Image = CType(resources.GetObject("buttonSave.ImageOptions.Image"), System.Drawing.Image)
        Me._reloadButton.Location = New System.Drawing.Point(677, 425)
        Me._reloadButton.LookAndFeel.SkinName = "Money Twins"
        Me._reloadButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._reloadButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._reloadButton.Name = "buttonSave"
        Me._reloadButton.Size = New System.Drawing.Size(90, 32)
        Me._reloadButton.TabIndex = 7
        Me._reloadButton.Text = "Close"
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("buttonDelete.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(431, 425)
        Me._closeButton.LookAndFeel.SkinName = "Blue"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "buttonDelete"
        Me._closeButton.Size = New System.Drawing.Size(80, 32)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "Delete"
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Appearance.Options.UseFont = True
        Me._cancelButton.ImageOptions.Image = CType(resources.GetObject("buttonCancel.ImageOptions.Image"), System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(340, 425)
        Me._cancelButton.LookAndFeel.SkinName = "Office 2010 Silver"
        Me._cancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._cancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._cancelButton.Name = "buttonCancel"
        Me._cancelButton.Size = New System.Drawing.Size(85, 32)
        Me._cancelButton.TabIndex = 5
        Me._cancelButton.Text = "Cancel"
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Appearance.Options.UseFont = True
        Me._deleteButton.ImageOptions.Image = CType(resources.GetObject("buttonEdit.ImageOptions.Image"), System.Drawing.Image)
        Me._deleteButton.Location = New System.Drawing.Point(249, 425)
        Me._deleteButton.LookAndFeel.SkinName = "Seven Classic"
        Me._deleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._deleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._deleteButton.Name = "buttonEdit"
        Me._deleteButton.Size = New System.Drawing.Size(85, 32)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "Edit"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("buttonAdd.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(168, 425)
        Me._saveButton.LookAndFeel.SkinName = "Blue"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "buttonAdd"
        Me._saveButton.Size = New System.Drawing.Size(75, 32)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "Add"
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("buttonRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(87, 425)
        Me._editButton.LookAndFeel.SkinName = "Seven Classic"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "buttonRefresh"
        Me._editButton.Size = New System.Drawing.Size(75, 32)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "Refresh"
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("buttonExit.ImageOptions.Image"), System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(6, 425)
        Me._addButton.LookAndFeel.SkinName = "Office 2010 Silver"
        Me._addButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._addButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._addButton.Name = "buttonExit"
        Me._addButton.Size = New System.Drawing.Size(75, 32)
        Me._addButton.TabIndex = 0
        Me._addButton.Text = "Exit"
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._exportMenuItem, Me._printMenuItem})
        Me._gridContextMenu.Name = "ContextMenuStrip1"
        Me._gridContextMenu.Size = New System.Drawing.Size(181, 70)
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "CopyRowToolStripMenuItem"
        Me._exportMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._exportMenuItem.Text = "Copy Row"
        '
        '_printMenuItem
        '
        Me._printMenuItem.Name = "ExportToXLSToolStripMenuItem"
        Me._printMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._printMenuItem.Text = "Export to XLS"
        '
        'RecordManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 461)
        Me.Controls.Add(Me._reloadButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._errorLabel)
        Me.Controls.Add(Me._gridControl)
        Me.Controls.Add(Me._searchGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordManagerForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Offices"
        Me._searchGroup.ResumeLayout(False)
        Me._searchGroup.PerformLayout()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        AddHandler Me._searchTextBox.Enter, AddressOf Me.SearchTextBox_Enter
        AddHandler Me._searchTextBox.Leave, AddressOf Me.SearchTextBox_Leave
        AddHandler Me._searchTextBox.KeyPress, AddressOf Me.Input_KeyPress
        AddHandler Me._searchComboBox.KeyPress, AddressOf Me.Input_KeyPress
        AddHandler Me._searchComboBox.Enter, AddressOf Me.SearchComboBox_Enter
        AddHandler Me._gridView.Click, AddressOf Me.GridView_Click
        AddHandler Me._gridView.DoubleClick, AddressOf Me.GridView_DoubleClick
        AddHandler Me._gridView.KeyUp, AddressOf Me.GridView_KeyUp
        AddHandler Me._gridView.KeyDown, AddressOf Me.GridView_KeyDown
        AddHandler Me._reloadButton.Click, AddressOf Me.ReloadButton_Click
        AddHandler Me._closeButton.Click, AddressOf Me.CloseButton_Click
        AddHandler Me._cancelButton.Click, AddressOf Me.CancelButton_Click
        AddHandler Me._deleteButton.Click, AddressOf Me.DeleteButton_Click
        AddHandler Me._saveButton.Click, AddressOf Me.SaveButton_Click
        AddHandler Me._editButton.Click, AddressOf Me.EditButton_Click
        AddHandler Me._addButton.Click, AddressOf Me.AddButton_Click
        AddHandler Me._exportMenuItem.Click, AddressOf Me.ExportMenuItem_Click
        AddHandler Me._printMenuItem.Click, AddressOf Me.PrintMenuItem_Click
        AddHandler Me._searchTextBox.TextChanged, AddressOf Me.SearchTextBox_TextChanged
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

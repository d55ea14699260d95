<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordBrowserForm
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
        Me._cancelButton = New System.Windows.Forms.Button()
        Me._saveButton = New System.Windows.Forms.Button()
        Me._grid = New DevExpress.XtraGrid.GridControl()
        Me._contextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._selectAllCheckBox = New System.Windows.Forms.CheckBox()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._lookUpEdit = New DevExpress.XtraEditors.LookUpEdit()
        Me._lookUpCaptionLabel = New System.Windows.Forms.Label()
        Me._secondCodeTextBox = New System.Windows.Forms.TextBox()
        Me._secondCaptionLabel = New System.Windows.Forms.Label()
        Me._hiddenButton = New System.Windows.Forms.Button()
        Me._fromLabel = New System.Windows.Forms.Label()
        Me._toLabel = New System.Windows.Forms.Label()
        Me._toDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._fromDatePicker = New System.Windows.Forms.DateTimePicker()
        CType(Me._grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._contextMenu.SuspendLayout()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.BackColor = System.Drawing.SystemColors.Control
        Me._cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cancelButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Image = ImageResources.Logout
        Me._cancelButton.Location = New System.Drawing.Point(1002, 484)
        Me._cancelButton.Name = "btnExit"
        Me._cancelButton.Size = New System.Drawing.Size(61, 29)
        Me._cancelButton.TabIndex = 4
        Me._cancelButton.Text = "&Keluar"
        Me._cancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cancelButton.UseVisualStyleBackColor = False
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._saveButton.BackColor = System.Drawing.SystemColors.Control
        Me._saveButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Image = ImageResources.Search
        Me._saveButton.Location = New System.Drawing.Point(947, 484)
        Me._saveButton.Name = "btnFilter"
        Me._saveButton.Size = New System.Drawing.Size(49, 29)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "Filter"
        Me._saveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._saveButton.UseVisualStyleBackColor = False
        '
        '_grid
        '
        Me._grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._grid.ContextMenuStrip = Me._contextMenu
        Me._grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._grid.Location = New System.Drawing.Point(8, 37)
        Me._grid.LookAndFeel.SkinName = "Caramel"
        Me._grid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._grid.MainView = Me._gridView
        Me._grid.Name = "gcFilter"
        Me._grid.Size = New System.Drawing.Size(1055, 441)
        Me._grid.TabIndex = 1
        Me._grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_contextMenu
        '
        Me._contextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._exportMenuItem})
        Me._contextMenu.Name = "cms_gcFilter"
        Me._contextMenu.Size = New System.Drawing.Size(138, 26)
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "PrintToolStripMenuItem"
        Me._exportMenuItem.Size = New System.Drawing.Size(137, 22)
        Me._exportMenuItem.Text = "E&xcel To Excel"
        '
        '_gridView
        '
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._grid
        Me._gridView.Name = "gvFilter"
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        '_selectAllCheckBox
        '
        Me._selectAllCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._selectAllCheckBox.AutoSize = True
        Me._selectAllCheckBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._selectAllCheckBox.Location = New System.Drawing.Point(8, 487)
        Me._selectAllCheckBox.Name = "chkShDataPosisi"
        Me._selectAllCheckBox.Size = New System.Drawing.Size(88, 22)
        Me._selectAllCheckBox.TabIndex = 2
        Me._selectAllCheckBox.Text = "CheckBox1"
        Me._selectAllCheckBox.UseVisualStyleBackColor = True
        '
        '_codeTextBox
        '
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(61, 8)
        Me._codeTextBox.MaxLength = 20
        Me._codeTextBox.Name = "txtSj"
        Me._codeTextBox.Size = New System.Drawing.Size(125, 23)
        Me._codeTextBox.TabIndex = 0
        Me._codeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(5, 10)
        Me._codeLabel.Name = "Label1"
        Me._codeLabel.Size = New System.Drawing.Size(50, 18)
        Me._codeLabel.TabIndex = 136
        Me._codeLabel.Text = "No SJ"
        '
        '_lookUpEdit
        '
        Me._lookUpEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._lookUpEdit.EnterMoveNextControl = True
        Me._lookUpEdit.Location = New System.Drawing.Point(619, 7)
        Me._lookUpEdit.Name = "lueJenisOrder"
        Me._lookUpEdit.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lookUpEdit.Properties.Appearance.Options.UseFont = True
        Me._lookUpEdit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._lookUpEdit.Properties.AppearanceDropDown.Options.UseFont = True
        Me._lookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._lookUpEdit.Properties.LookAndFeel.SkinName = "Springtime"
        Me._lookUpEdit.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._lookUpEdit.Properties.NullText = ""
        Me._lookUpEdit.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._lookUpEdit.Size = New System.Drawing.Size(152, 24)
        Me._lookUpEdit.TabIndex = 818
        Me._lookUpEdit.Tag = ""
        Me._lookUpEdit.Visible = False
        '
        '_lookUpCaptionLabel
        '
        Me._lookUpCaptionLabel.AutoSize = True
        Me._lookUpCaptionLabel.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lookUpCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._lookUpCaptionLabel.Location = New System.Drawing.Point(775, 10)
        Me._lookUpCaptionLabel.Name = "Label4"
        Me._lookUpCaptionLabel.Size = New System.Drawing.Size(75, 18)
        Me._lookUpCaptionLabel.TabIndex = 821
        Me._lookUpCaptionLabel.Text = "No Jadwal"
        Me._lookUpCaptionLabel.Visible = False
        '
        '_secondCodeTextBox
        '
        Me._secondCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._secondCodeTextBox.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondCodeTextBox.Location = New System.Drawing.Point(854, 8)
        Me._secondCodeTextBox.MaxLength = 20
        Me._secondCodeTextBox.Name = "txtJadwal"
        Me._secondCodeTextBox.Size = New System.Drawing.Size(125, 23)
        Me._secondCodeTextBox.TabIndex = 820
        Me._secondCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._secondCodeTextBox.Visible = False
        '
        '_secondCaptionLabel
        '
        Me._secondCaptionLabel.AutoSize = True
        Me._secondCaptionLabel.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me._secondCaptionLabel.Location = New System.Drawing.Point(563, 10)
        Me._secondCaptionLabel.Name = "lblJadwal"
        Me._secondCaptionLabel.Size = New System.Drawing.Size(50, 18)
        Me._secondCaptionLabel.TabIndex = 822
        Me._secondCaptionLabel.Text = "Jadwal"
        Me._secondCaptionLabel.Visible = False
        '
        '_hiddenButton
        '
        Me._hiddenButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._hiddenButton.BackColor = System.Drawing.SystemColors.Control
        Me._hiddenButton.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._hiddenButton.Image = ImageResources.Clipboard
        Me._hiddenButton.Location = New System.Drawing.Point(985, 5)
        Me._hiddenButton.Name = "btnClipboard"
        Me._hiddenButton.Size = New System.Drawing.Size(79, 29)
        Me._hiddenButton.TabIndex = 823
        Me._hiddenButton.Text = "Paste"
        Me._hiddenButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._hiddenButton.UseVisualStyleBackColor = False
        Me._hiddenButton.Visible = False
        '
        '_fromLabel
        '
        Me._fromLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._fromLabel.AutoSize = True
        Me._fromLabel.Font = New System.Drawing.Font("Cambria", 11.25!)
        Me._fromLabel.ForeColor = System.Drawing.Color.Black
        Me._fromLabel.Location = New System.Drawing.Point(192, 10)
        Me._fromLabel.Name = "Label2"
        Me._fromLabel.Size = New System.Drawing.Size(40, 18)
        Me._fromLabel.TabIndex = 827
        Me._fromLabel.Text = "Untuk"
        '
        '_toLabel
        '
        Me._toLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._toLabel.AutoSize = True
        Me._toLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._toLabel.ForeColor = System.Drawing.Color.Black
        Me._toLabel.Location = New System.Drawing.Point(337, 10)
        Me._toLabel.Name = "Label3"
        Me._toLabel.Size = New System.Drawing.Size(22, 18)
        Me._toLabel.TabIndex = 826
        Me._toLabel.Text = "Sd"
        '
        '_toDatePicker
        '
        Me._toDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._toDatePicker.CustomFormat = "dd/MMM/yyyy"
        Me._toDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._toDatePicker.Location = New System.Drawing.Point(365, 8)
        Me._toDatePicker.Name = "dtpUntuk"
        Me._toDatePicker.Size = New System.Drawing.Size(93, 23)
        Me._toDatePicker.TabIndex = 825
        '
        '_fromDatePicker
        '
        Me._fromDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._fromDatePicker.CustomFormat = "dd/MMM/yyyy"
        Me._fromDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._fromDatePicker.Location = New System.Drawing.Point(238, 8)
        Me._fromDatePicker.Name = "dtpDari"
        Me._fromDatePicker.Size = New System.Drawing.Size(93, 23)
        Me._fromDatePicker.TabIndex = 824
        '
        'RecordBrowserForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me._cancelButton
        Me.ClientSize = New System.Drawing.Size(1072, 517)
        Me.Controls.Add(Me._fromLabel)
        Me.Controls.Add(Me._toLabel)
        Me.Controls.Add(Me._toDatePicker)
        Me.Controls.Add(Me._fromDatePicker)
        Me.Controls.Add(Me._hiddenButton)
        Me.Controls.Add(Me._secondCaptionLabel)
        Me.Controls.Add(Me._lookUpCaptionLabel)
        Me.Controls.Add(Me._secondCodeTextBox)
        Me.Controls.Add(Me._lookUpEdit)
        Me.Controls.Add(Me._codeLabel)
        Me.Controls.Add(Me._codeTextBox)
        Me.Controls.Add(Me._selectAllCheckBox)
        Me.Controls.Add(Me._grid)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._saveButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordBrowserForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TransportMa"
        CType(Me._grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._contextMenu.ResumeLayout(False)
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _contextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _selectAllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _lookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents _lookUpCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents _secondCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _secondCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents _hiddenButton As System.Windows.Forms.Button
    Friend WithEvents _fromLabel As System.Windows.Forms.Label
    Friend WithEvents _toLabel As System.Windows.Forms.Label
    Friend WithEvents _toDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _fromDatePicker As System.Windows.Forms.DateTimePicker
End Class

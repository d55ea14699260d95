<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEditorForm5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEditorForm5))
        Me._idLabel = New System.Windows.Forms.Label()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._entryGroup = New System.Windows.Forms.GroupBox()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me._activeCheckBox = New System.Windows.Forms.CheckBox()
        Me._dataGrid = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._refreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._clearButton = New DevExpress.XtraEditors.SimpleButton()
        Me._deleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._newButton = New DevExpress.XtraEditors.SimpleButton()
        Me._descriptionLabel = New System.Windows.Forms.Label()
        Me._descriptionTextBox = New System.Windows.Forms.TextBox()
        Me._detailBox = New System.Windows.Forms.RichTextBox()
        Me._noticeLabel = New System.Windows.Forms.Label()
        Me._entryGroup.SuspendLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_idLabel
        '
        Me._idLabel.AutoSize = True
        Me._idLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._idLabel.ForeColor = System.Drawing.Color.Black
        Me._idLabel.Location = New System.Drawing.Point(305, 263)
        Me._idLabel.Name = "_idLabel"
        Me._idLabel.Size = New System.Drawing.Size(43, 13)
        Me._idLabel.TabIndex = 59
        Me._idLabel.Text = "Id"
        Me._idLabel.Visible = False
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(8, 32)
        Me._nameLabel.Name = "_nameLabel"
        Me._nameLabel.Size = New System.Drawing.Size(97, 18)
        Me._nameLabel.TabIndex = 9
        Me._nameLabel.Text = "ఇంగ్లీష్ పేరు"
        '
        '_entryGroup
        '
        Me._entryGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._entryGroup.Controls.Add(Me._detailBox)
        Me._entryGroup.Controls.Add(Me._noticeLabel)
        Me._entryGroup.Controls.Add(Me._descriptionLabel)
        Me._entryGroup.Controls.Add(Me._descriptionTextBox)
        Me._entryGroup.Controls.Add(Me._codeTextBox)
        Me._entryGroup.Controls.Add(Me._codeLabel)
        Me._entryGroup.Controls.Add(Me._nameLabel)
        Me._entryGroup.Controls.Add(Me._nameTextBox)
        Me._entryGroup.Controls.Add(Me._activeCheckBox)
        Me._entryGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryGroup.Location = New System.Drawing.Point(8, 6)
        Me._entryGroup.Name = "_entryGroup"
        Me._entryGroup.Size = New System.Drawing.Size(826, 125)
        Me._entryGroup.TabIndex = 1
        Me._entryGroup.TabStop = False
        Me._entryGroup.Text = "ఇన్ ఫార్మే షన్"
        '
        '_codeTextBox
        '
        Me._codeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._codeTextBox.Location = New System.Drawing.Point(105, 90)
        Me._codeTextBox.MaxLength = 4
        Me._codeTextBox.Name = "_codeTextBox"
        Me._codeTextBox.Size = New System.Drawing.Size(100, 26)
        Me._codeTextBox.TabIndex = 2
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(8, 94)
        Me._codeLabel.Name = "_codeLabel"
        Me._codeLabel.Size = New System.Drawing.Size(76, 18)
        Me._codeLabel.TabIndex = 20
        Me._codeLabel.Text = "ఈ రోజు "
        '
        '_nameTextBox
        '
        Me._nameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._nameTextBox.Location = New System.Drawing.Point(105, 28)
        Me._nameTextBox.MaxLength = 250
        Me._nameTextBox.Name = "_nameTextBox"
        Me._nameTextBox.Size = New System.Drawing.Size(314, 26)
        Me._nameTextBox.TabIndex = 0
        '
        '_activeCheckBox
        '
        Me._activeCheckBox.AutoSize = True
        Me._activeCheckBox.Checked = True
        Me._activeCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._activeCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._activeCheckBox.Location = New System.Drawing.Point(425, 63)
        Me._activeCheckBox.Name = "_activeCheckBox"
        Me._activeCheckBox.Size = New System.Drawing.Size(77, 22)
        Me._activeCheckBox.TabIndex = 2
        Me._activeCheckBox.TabStop = False
        Me._activeCheckBox.Text = "Is Active"
        Me._activeCheckBox.UseVisualStyleBackColor = True
        '
        '_dataGrid
        '
        Me._dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._dataGrid.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._dataGrid.Location = New System.Drawing.Point(8, 137)
        Me._dataGrid.LookAndFeel.SkinName = "Blue"
        Me._dataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._dataGrid.MainView = Me._gridView
        Me._dataGrid.Name = "_dataGrid"
        Me._dataGrid.Size = New System.Drawing.Size(826, 385)
        Me._dataGrid.TabIndex = 8
        Me._dataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._dataGrid
        Me._gridView.GroupPanelText = "Double Click Here To Edit Part Of Records"
        Me._gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._gridView.Name = "_gridView"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsCustomization.AllowGroup = False
        Me._gridView.OptionsMenu.EnableFooterMenu = False
        Me._gridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        '_refreshButton
        '
        Me._refreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._refreshButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshButton.Appearance.Options.UseFont = True
        Me._refreshButton.ImageOptions.Image = CType(resources.GetObject("sbReset.ImageOptions.Image"), System.Drawing.Image)
        Me._refreshButton.Location = New System.Drawing.Point(742, 529)
        Me._refreshButton.LookAndFeel.SkinName = "Money Twins"
        Me._refreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._refreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._refreshButton.Name = "_refreshButton"
        Me._refreshButton.Size = New System.Drawing.Size(90, 32)
        Me._refreshButton.TabIndex = 7
        Me._refreshButton.Text = "Reset"
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("sbClose.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(433, 529)
        Me._closeButton.LookAndFeel.SkinName = "Money Twins"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "_closeButton"
        Me._closeButton.Size = New System.Drawing.Size(80, 32)
        Me._closeButton.TabIndex = 6
        Me._closeButton.Text = "Close"
        '
        '_clearButton
        '
        Me._clearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._clearButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._clearButton.Appearance.Options.UseFont = True
        Me._clearButton.ImageOptions.Image = CType(resources.GetObject("sbSearch.ImageOptions.Image"), System.Drawing.Image)
        Me._clearButton.Location = New System.Drawing.Point(342, 529)
        Me._clearButton.LookAndFeel.SkinName = "Money Twins"
        Me._clearButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._clearButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._clearButton.Name = "_clearButton"
        Me._clearButton.Size = New System.Drawing.Size(85, 32)
        Me._clearButton.TabIndex = 5
        Me._clearButton.Text = "WYSIWYG"
        '
        '_deleteButton
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Appearance.Options.UseFont = True
        Me._deleteButton.ImageOptions.Image = CType(resources.GetObject("sbDelete.ImageOptions.Image"), System.Drawing.Image)
        Me._deleteButton.Location = New System.Drawing.Point(251, 529)
        Me._deleteButton.LookAndFeel.SkinName = "Rainy Day"
        Me._deleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._deleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._deleteButton.Name = "_deleteButton"
        Me._deleteButton.Size = New System.Drawing.Size(85, 32)
        Me._deleteButton.TabIndex = 4
        Me._deleteButton.Text = "Delete"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("sbUpdate.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(170, 529)
        Me._saveButton.LookAndFeel.SkinName = "Liquid Sky"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "_saveButton"
        Me._saveButton.Size = New System.Drawing.Size(75, 32)
        Me._saveButton.TabIndex = 3
        Me._saveButton.Text = "Update"
        '
        '_editButton
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("sbEdit.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(89, 529)
        Me._editButton.LookAndFeel.SkinName = "Liquid Sky"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "_editButton"
        Me._editButton.Size = New System.Drawing.Size(75, 32)
        Me._editButton.TabIndex = 2
        Me._editButton.Text = "Edit"
        '
        '_newButton
        '
        Me._newButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._newButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._newButton.Appearance.Options.UseFont = True
        Me._newButton.ImageOptions.Image = CType(resources.GetObject("sbAdd.ImageOptions.Image"), System.Drawing.Image)
        Me._newButton.Location = New System.Drawing.Point(8, 529)
        Me._newButton.LookAndFeel.SkinName = "Rainy Day"
        Me._newButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._newButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._newButton.Name = "_newButton"
        Me._newButton.Size = New System.Drawing.Size(75, 32)
        Me._newButton.TabIndex = 0
        Me._newButton.Text = "Add"
        '
        '_descriptionLabel
        '
        Me._descriptionLabel.AutoSize = True
        Me._descriptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._descriptionLabel.ForeColor = System.Drawing.Color.Black
        Me._descriptionLabel.Location = New System.Drawing.Point(8, 63)
        Me._descriptionLabel.Name = "_descriptionLabel"
        Me._descriptionLabel.Size = New System.Drawing.Size(36, 18)
        Me._descriptionLabel.TabIndex = 22
        Me._descriptionLabel.Text = "శోధన"
        '
        '_descriptionTextBox
        '
        Me._descriptionTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._descriptionTextBox.Location = New System.Drawing.Point(105, 59)
        Me._descriptionTextBox.MaxLength = 250
        Me._descriptionTextBox.Name = "_descriptionTextBox"
        Me._descriptionTextBox.Size = New System.Drawing.Size(314, 26)
        Me._descriptionTextBox.TabIndex = 1
        '
        '_detailBox
        '
        Me._detailBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._detailBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._detailBox.Location = New System.Drawing.Point(543, 30)
        Me._detailBox.Name = "_detailBox"
        Me._detailBox.ReadOnly = True
        Me._detailBox.Size = New System.Drawing.Size(105, 20)
        Me._detailBox.TabIndex = 67
        Me._detailBox.Text = ""
        Me._detailBox.Visible = False
        '
        '_noticeLabel
        '
        Me._noticeLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._noticeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._noticeLabel.ForeColor = System.Drawing.Color.Black
        Me._noticeLabel.Location = New System.Drawing.Point(432, 30)
        Me._noticeLabel.Name = "_noticeLabel"
        Me._noticeLabel.Size = New System.Drawing.Size(105, 20)
        Me._noticeLabel.TabIndex = 66
        Me._noticeLabel.Text = ""
        Me._noticeLabel.Visible = False
        '
        'RecordEditorForm5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 571)
        Me.Controls.Add(Me._refreshButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._clearButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._newButton)
        Me.Controls.Add(Me._idLabel)
        Me.Controls.Add(Me._dataGrid)
        Me.Controls.Add(Me._entryGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordEditorForm5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "City Master"
        Me._entryGroup.ResumeLayout(False)
        Me._entryGroup.PerformLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _idLabel As System.Windows.Forms.Label
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _entryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _activeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _dataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _refreshButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _clearButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _deleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _editButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _newButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _descriptionLabel As System.Windows.Forms.Label
    Friend WithEvents _descriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _detailBox As System.Windows.Forms.RichTextBox
    Friend WithEvents _noticeLabel As System.Windows.Forms.Label
End Class

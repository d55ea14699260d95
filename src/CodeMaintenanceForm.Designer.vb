<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CodeMaintenanceForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CodeMaintenanceForm))
        Me._gridControl = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._nameTextBox = New System.Windows.Forms.TextBox()
        Me._shortNameLabel = New System.Windows.Forms.Label()
        Me._shortNameTextBox = New System.Windows.Forms.TextBox()
        Me._itemLabel = New System.Windows.Forms.Label()
        Me._itemTextBox = New System.Windows.Forms.TextBox()
        Me._activeCheckBox = New System.Windows.Forms.CheckBox()
        Me._detailsGroupBox = New System.Windows.Forms.GroupBox()
        Me._idLabel = New System.Windows.Forms.Label()
        Me._refreshButton = New DevExpress.XtraEditors.SimpleButton()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me._cancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me._deleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._detailsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'grd
        '
        Me._gridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridControl.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!)
        Me._gridControl.Location = New System.Drawing.Point(12, 167)
        Me._gridControl.LookAndFeel.SkinName = "Office 2010 Blue"
        Me._gridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridControl.MainView = Me._gridView
        Me._gridControl.Name = "grd"
        Me._gridControl.Size = New System.Drawing.Size(1060, 401)
        Me._gridControl.TabIndex = 9
        Me._gridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        'grdv
        '
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!)
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._gridControl
        Me._gridView.GroupPanelText = "إجـمـالـي إعـلانـات الوظيـائــف"
        Me._gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._gridView.Name = "grdv"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsCustomization.AllowGroup = False
        Me._gridView.OptionsMenu.EnableFooterMenu = False
        Me._gridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        'txtid
        '
        Me._codeTextBox.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(86, 119)
        Me._codeTextBox.MaxLength = 4
        Me._codeTextBox.Name = "txtid"
        Me._codeTextBox.Size = New System.Drawing.Size(100, 26)
        Me._codeTextBox.TabIndex = 3
        '
        'lblType
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(6, 123)
        Me._codeLabel.Name = "lblType"
        Me._codeLabel.Size = New System.Drawing.Size(76, 18)
        Me._codeLabel.TabIndex = 28
        Me._codeLabel.Text = "المجموعة"
        '
        'lblName
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(6, 92)
        Me._nameLabel.Name = "lblName"
        Me._nameLabel.Size = New System.Drawing.Size(47, 18)
        Me._nameLabel.TabIndex = 27
        Me._nameLabel.Text = "الاسم"
        '
        'txtCode
        '
        Me._nameTextBox.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameTextBox.Location = New System.Drawing.Point(86, 88)
        Me._nameTextBox.MaxLength = 50
        Me._nameTextBox.Name = "txtCode"
        Me._nameTextBox.Size = New System.Drawing.Size(398, 26)
        Me._nameTextBox.TabIndex = 2
        '
        'lblNo
        '
        Me._shortNameLabel.AutoSize = True
        Me._shortNameLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._shortNameLabel.ForeColor = System.Drawing.Color.Black
        Me._shortNameLabel.Location = New System.Drawing.Point(6, 60)
        Me._shortNameLabel.Name = "lblNo"
        Me._shortNameLabel.Size = New System.Drawing.Size(47, 18)
        Me._shortNameLabel.TabIndex = 26
        Me._shortNameLabel.Text = "الكود"
        '
        'txtEglish
        '
        Me._shortNameTextBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._shortNameTextBox.Location = New System.Drawing.Point(86, 56)
        Me._shortNameTextBox.MaxLength = 50
        Me._shortNameTextBox.Name = "txtEglish"
        Me._shortNameTextBox.Size = New System.Drawing.Size(398, 26)
        Me._shortNameTextBox.TabIndex = 1
        '
        'lblMat
        '
        Me._itemLabel.AutoSize = True
        Me._itemLabel.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemLabel.ForeColor = System.Drawing.Color.Black
        Me._itemLabel.Location = New System.Drawing.Point(6, 29)
        Me._itemLabel.Name = "lblMat"
        Me._itemLabel.Size = New System.Drawing.Size(44, 18)
        Me._itemLabel.TabIndex = 25
        Me._itemLabel.Text = "البند"
        '
        'txtArabic
        '
        Me._itemTextBox.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemTextBox.Location = New System.Drawing.Point(86, 25)
        Me._itemTextBox.MaxLength = 250
        Me._itemTextBox.Name = "txtArabic"
        Me._itemTextBox.Size = New System.Drawing.Size(398, 26)
        Me._itemTextBox.TabIndex = 0
        '
        'CheckBox_Active
        '
        Me._activeCheckBox.AutoSize = True
        Me._activeCheckBox.Checked = True
        Me._activeCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._activeCheckBox.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._activeCheckBox.Location = New System.Drawing.Point(408, 124)
        Me._activeCheckBox.Name = "CheckBox_Active"
        Me._activeCheckBox.Size = New System.Drawing.Size(76, 17)
        Me._activeCheckBox.TabIndex = 4
        Me._activeCheckBox.TabStop = False
        Me._activeCheckBox.Text = "فعـــــال"
        Me._activeCheckBox.UseVisualStyleBackColor = True
        '
        'gor
        '
        Me._detailsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailsGroupBox.Controls.Add(Me._itemTextBox)
        Me._detailsGroupBox.Controls.Add(Me._itemLabel)
        Me._detailsGroupBox.Controls.Add(Me._shortNameTextBox)
        Me._detailsGroupBox.Controls.Add(Me._shortNameLabel)
        Me._detailsGroupBox.Controls.Add(Me._nameTextBox)
        Me._detailsGroupBox.Controls.Add(Me._nameLabel)
        Me._detailsGroupBox.Controls.Add(Me._codeLabel)
        Me._detailsGroupBox.Controls.Add(Me._activeCheckBox)
        Me._detailsGroupBox.Controls.Add(Me._codeTextBox)
        Me._detailsGroupBox.Enabled = False
        Me._detailsGroupBox.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsGroupBox.Location = New System.Drawing.Point(12, 6)
        Me._detailsGroupBox.Name = "gor"
        Me._detailsGroupBox.Size = New System.Drawing.Size(1060, 155)
        Me._detailsGroupBox.TabIndex = 2
        Me._detailsGroupBox.TabStop = False
        Me._detailsGroupBox.Text = "بيانات الاساسية"
        '
        'Label1
        '
        Me._idLabel.AutoSize = True
        Me._idLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._idLabel.ForeColor = System.Drawing.Color.Black
        Me._idLabel.Location = New System.Drawing.Point(449, 276)
        Me._idLabel.Name = "Label1"
        Me._idLabel.Size = New System.Drawing.Size(43, 13)
        Me._idLabel.TabIndex = 60
        Me._idLabel.Text = "ID"
        Me._idLabel.Visible = False
        '
        'BtnExit
        '
        Me._refreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._refreshButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._refreshButton.Appearance.Options.UseFont = True
        Me._refreshButton.ImageOptions.Image = CType(resources.GetObject("BtnExit.ImageOptions.Image"), System.Drawing.Image)
        Me._refreshButton.Location = New System.Drawing.Point(982, 573)
        Me._refreshButton.LookAndFeel.SkinName = "Office 2010 Silver"
        Me._refreshButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._refreshButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._refreshButton.Name = "BtnExit"
        Me._refreshButton.Size = New System.Drawing.Size(90, 32)
        Me._refreshButton.TabIndex = 8
        Me._refreshButton.Text = "خروج"
        '
        'BtnNext
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._closeButton.Appearance.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("BtnNext.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(436, 573)
        Me._closeButton.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "BtnNext"
        Me._closeButton.Size = New System.Drawing.Size(80, 32)
        Me._closeButton.TabIndex = 7
        Me._closeButton.Text = "التالى"
        '
        'BtnPre
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.Appearance.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Appearance.Options.UseFont = True
        Me._cancelButton.ImageOptions.Image = CType(resources.GetObject("BtnPre.ImageOptions.Image"), System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(345, 573)
        Me._cancelButton.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me._cancelButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._cancelButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._cancelButton.Name = "BtnPre"
        Me._cancelButton.Size = New System.Drawing.Size(85, 32)
        Me._cancelButton.TabIndex = 6
        Me._cancelButton.Text = "السابق"
        '
        'btnDel
        '
        Me._deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._deleteButton.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._deleteButton.Appearance.Options.UseFont = True
        Me._deleteButton.ImageOptions.Image = CType(resources.GetObject("btnDel.ImageOptions.Image"), System.Drawing.Image)
        Me._deleteButton.Location = New System.Drawing.Point(254, 573)
        Me._deleteButton.LookAndFeel.SkinName = "Office 2010 Black"
        Me._deleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._deleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._deleteButton.Name = "btnDel"
        Me._deleteButton.Size = New System.Drawing.Size(85, 32)
        Me._deleteButton.TabIndex = 5
        Me._deleteButton.Text = "حذف"
        '
        'btnEdit
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("btnEdit.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(173, 573)
        Me._saveButton.LookAndFeel.SkinName = "Money Twins"
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "btnEdit"
        Me._saveButton.Size = New System.Drawing.Size(75, 32)
        Me._saveButton.TabIndex = 4
        Me._saveButton.Text = "تعديل"
        '
        'btnCancel
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(92, 573)
        Me._editButton.LookAndFeel.SkinName = "Sharp"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "btnCancel"
        Me._editButton.Size = New System.Drawing.Size(75, 32)
        Me._editButton.TabIndex = 3
        Me._editButton.Text = "الغاء"
        '
        'btnSave
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me._addButton.Location = New System.Drawing.Point(11, 573)
        Me._addButton.LookAndFeel.SkinName = "Office 2010 Black"
        Me._addButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._addButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._addButton.Name = "btnSave"
        Me._addButton.Size = New System.Drawing.Size(75, 32)
        Me._addButton.TabIndex = 1
        Me._addButton.Text = "حفظ"
        '
        'Main_Units
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 611)
        Me.Controls.Add(Me._refreshButton)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._deleteButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me._idLabel)
        Me.Controls.Add(Me._detailsGroupBox)
        Me.Controls.Add(Me._gridControl)
        Me.Name = "Main_Units"
        Me.Text = "الاصناف الغير متكررة ف الهيكل السعري "
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me._detailsGroupBox.ResumeLayout(False)
        Me._detailsGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _gridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _shortNameLabel As System.Windows.Forms.Label
    Friend WithEvents _shortNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _itemLabel As System.Windows.Forms.Label
    Friend WithEvents _itemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _activeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _detailsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _idLabel As System.Windows.Forms.Label
    Friend WithEvents _refreshButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _cancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _deleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _editButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _addButton As DevExpress.XtraEditors.SimpleButton
End Class

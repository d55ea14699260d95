<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PageEditorForm2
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PageEditorForm2))
        Me._pagesGrid = New DevExpress.XtraGrid.GridControl()
        Me._pagesView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._filesGrid = New DevExpress.XtraGrid.GridControl()
        Me._filesView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me.txtTP = New System.Windows.Forms.TextBox()
        Me.lbl = New System.Windows.Forms.Label()
        Me._titleTextBox = New System.Windows.Forms.TextBox()
        Me._pathLabel = New System.Windows.Forms.Label()
        Me.txtMC = New System.Windows.Forms.TextBox()
        Me._publishedCheckBox = New System.Windows.Forms.CheckBox()
        Me._detailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.lblNgay = New System.Windows.Forms.Label()
        Me.rtCalc = New System.Windows.Forms.RichTextBox()
        Me.lblCapid = New System.Windows.Forms.Label()
        Me._selectedIdLabel = New System.Windows.Forms.Label()
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me._editButton = New DevExpress.XtraEditors.SimpleButton()
        Me.btnInactive = New DevExpress.XtraEditors.SimpleButton()
        Me.btnActive = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me._pagesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pagesView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._filesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._filesView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._detailsGroupBox.SuspendLayout()
        Me._gridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridControl1
        '
        Me._pagesGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._pagesGrid.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._pagesGrid.Location = New System.Drawing.Point(9, 9)
        Me._pagesGrid.LookAndFeel.SkinName = "Money Twins"
        Me._pagesGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._pagesGrid.MainView = Me._pagesView
        Me._pagesGrid.Name = "gridControl1"
        Me._pagesGrid.Size = New System.Drawing.Size(338, 587)
        Me._pagesGrid.TabIndex = 0
        Me._pagesGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._pagesView})
        '
        'gridView1
        '
        Me._pagesView.Appearance.FooterPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._pagesView.Appearance.FooterPanel.Options.UseFont = True
        Me._pagesView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._pagesView.Appearance.HeaderPanel.Options.UseFont = True
        Me._pagesView.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._pagesView.Appearance.Row.Options.UseFont = True
        Me._pagesView.GridControl = Me._pagesGrid
        Me._pagesView.GroupPanelText = "Chọn cột tại đây và trượt thả vào đây để nhóm các cột lại với nhau!"
        Me._pagesView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._pagesView.Name = "gridView1"
        Me._pagesView.OptionsBehavior.Editable = False
        Me._pagesView.OptionsCustomization.AllowGroup = False
        Me._pagesView.OptionsMenu.EnableFooterMenu = False
        Me._pagesView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._pagesView.OptionsView.ShowAutoFilterRow = True
        Me._pagesView.OptionsView.ShowFooter = True
        Me._pagesView.OptionsView.ShowGroupPanel = False
        '
        'gridControl2
        '
        Me._filesGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._filesGrid.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._filesGrid.Location = New System.Drawing.Point(356, 197)
        Me._filesGrid.LookAndFeel.SkinName = "Money Twins"
        Me._filesGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._filesGrid.MainView = Me._filesView
        Me._filesGrid.Name = "gridControl2"
        Me._filesGrid.Size = New System.Drawing.Size(716, 371)
        Me._filesGrid.TabIndex = 9
        Me._filesGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._filesView})
        '
        'gridView2
        '
        Me._filesView.Appearance.FooterPanel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._filesView.Appearance.FooterPanel.Options.UseFont = True
        Me._filesView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me._filesView.Appearance.HeaderPanel.Options.UseFont = True
        Me._filesView.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._filesView.Appearance.Row.Options.UseFont = True
        Me._filesView.GridControl = Me._filesGrid
        Me._filesView.GroupPanelText = "Chọn cột tại đây và trượt thả vào đây để nhóm các cột lại với nhau!"
        Me._filesView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._filesView.Name = "gridView2"
        Me._filesView.OptionsBehavior.Editable = False
        Me._filesView.OptionsCustomization.AllowGroup = False
        Me._filesView.OptionsMenu.EnableFooterMenu = False
        Me._filesView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._filesView.OptionsView.ShowAutoFilterRow = True
        Me._filesView.OptionsView.ShowFooter = True
        Me._filesView.OptionsView.ShowGroupPanel = False
        '
        'txtMDS
        '
        Me._codeTextBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(86, 137)
        Me._codeTextBox.MaxLength = 4
        Me._codeTextBox.Name = "txtMDS"
        Me._codeTextBox.Size = New System.Drawing.Size(100, 26)
        Me._codeTextBox.TabIndex = 3
        '
        'Label4
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(6, 141)
        Me._codeLabel.Name = "Label4"
        Me._codeLabel.Size = New System.Drawing.Size(78, 18)
        Me._codeLabel.TabIndex = 28
        Me._codeLabel.Text = "Mã đại sứ"
        '
        'Label2
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(6, 110)
        Me._nameLabel.Name = "Label2"
        Me._nameLabel.Size = New System.Drawing.Size(46, 18)
        Me._nameLabel.TabIndex = 27
        Me._nameLabel.Text = "Ghi chú"
        '
        'txtTP
        '
        Me.txtTP.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTP.Location = New System.Drawing.Point(86, 106)
        Me.txtTP.MaxLength = 50
        Me.txtTP.Name = "txtTP"
        Me.txtTP.Size = New System.Drawing.Size(398, 26)
        Me.txtTP.TabIndex = 2
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.ForeColor = System.Drawing.Color.Black
        Me.lbl.Location = New System.Drawing.Point(6, 78)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(46, 18)
        Me.lbl.TabIndex = 26
        Me.lbl.Text = "Ngày"
        '
        'txtNDV
        '
        Me._titleTextBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._titleTextBox.Location = New System.Drawing.Point(86, 74)
        Me._titleTextBox.MaxLength = 50
        Me._titleTextBox.Name = "txtNDV"
        Me._titleTextBox.Size = New System.Drawing.Size(398, 26)
        Me._titleTextBox.TabIndex = 1
        '
        'Label1
        '
        Me._pathLabel.AutoSize = True
        Me._pathLabel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pathLabel.ForeColor = System.Drawing.Color.Black
        Me._pathLabel.Location = New System.Drawing.Point(6, 47)
        Me._pathLabel.Name = "Label1"
        Me._pathLabel.Size = New System.Drawing.Size(45, 18)
        Me._pathLabel.TabIndex = 25
        Me._pathLabel.Text = "Mã NV"
        '
        'txtMC
        '
        Me.txtMC.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMC.Location = New System.Drawing.Point(86, 43)
        Me.txtMC.MaxLength = 250
        Me.txtMC.Name = "txtMC"
        Me.txtMC.Size = New System.Drawing.Size(398, 26)
        Me.txtMC.TabIndex = 0
        '
        'chkActive
        '
        Me._publishedCheckBox.AutoSize = True
        Me._publishedCheckBox.Checked = True
        Me._publishedCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._publishedCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._publishedCheckBox.Location = New System.Drawing.Point(408, 142)
        Me._publishedCheckBox.Name = "chkActive"
        Me._publishedCheckBox.Size = New System.Drawing.Size(76, 17)
        Me._publishedCheckBox.TabIndex = 4
        Me._publishedCheckBox.TabStop = False
        Me._publishedCheckBox.Text = "Hiển thị"
        Me._publishedCheckBox.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me._detailsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._detailsGroupBox.Controls.Add(Me.lblNgay)
        Me._detailsGroupBox.Controls.Add(Me.txtMC)
        Me._detailsGroupBox.Controls.Add(Me.rtCalc)
        Me._detailsGroupBox.Controls.Add(Me._pathLabel)
        Me._detailsGroupBox.Controls.Add(Me._titleTextBox)
        Me._detailsGroupBox.Controls.Add(Me.lblCapid)
        Me._detailsGroupBox.Controls.Add(Me.lbl)
        Me._detailsGroupBox.Controls.Add(Me.txtTP)
        Me._detailsGroupBox.Controls.Add(Me._nameLabel)
        Me._detailsGroupBox.Controls.Add(Me._codeLabel)
        Me._detailsGroupBox.Controls.Add(Me._publishedCheckBox)
        Me._detailsGroupBox.Controls.Add(Me._codeTextBox)
        Me._detailsGroupBox.Enabled = False
        Me._detailsGroupBox.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsGroupBox.Location = New System.Drawing.Point(356, 9)
        Me._detailsGroupBox.Name = "GroupControl1"
        Me._detailsGroupBox.Size = New System.Drawing.Size(716, 182)
        Me._detailsGroupBox.TabIndex = 2
        Me._detailsGroupBox.TabStop = False
        Me._detailsGroupBox.Text = "Thông Tin Chi Tiết"
        '
        'lblNgay
        '
        Me.lblNgay.AutoSize = True
        Me.lblNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgay.ForeColor = System.Drawing.Color.Navy
        Me.lblNgay.Location = New System.Drawing.Point(83, 20)
        Me.lblNgay.Name = "lblNgay"
        Me.lblNgay.Size = New System.Drawing.Size(72, 14)
        Me.lblNgay.TabIndex = 63
        Me.lblNgay.Text = "Capicuan ngày"
        '
        'rtCalc
        '
        Me.rtCalc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rtCalc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtCalc.Location = New System.Drawing.Point(601, 35)
        Me.rtCalc.Name = "rtCalc"
        Me.rtCalc.ReadOnly = True
        Me.rtCalc.Size = New System.Drawing.Size(105, 128)
        Me.rtCalc.TabIndex = 62
        Me.rtCalc.Text = ""
        Me.rtCalc.Visible = False
        '
        'lblCapid
        '
        Me.lblCapid.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCapid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapid.ForeColor = System.Drawing.Color.Black
        Me.lblCapid.Location = New System.Drawing.Point(490, 35)
        Me.lblCapid.Name = "lblCapid"
        Me.lblCapid.Size = New System.Drawing.Size(105, 128)
        Me.lblCapid.TabIndex = 61
        Me.lblCapid.Text = "Capid của bảng"
        Me.lblCapid.Visible = False
        '
        'lblThu
        '
        Me._selectedIdLabel.AutoSize = True
        Me._selectedIdLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._selectedIdLabel.ForeColor = System.Drawing.Color.Black
        Me._selectedIdLabel.Location = New System.Drawing.Point(449, 276)
        Me._selectedIdLabel.Name = "lblThu"
        Me._selectedIdLabel.Size = New System.Drawing.Size(43, 13)
        Me._selectedIdLabel.TabIndex = 60
        Me._selectedIdLabel.Text = "Thứ :"
        Me._selectedIdLabel.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Appearance.Options.UseFont = True
        Me.btnSearch.ImageOptions.Image = CType(resources.GetObject("btnSearch.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(982, 573)
        Me.btnSearch.LookAndFeel.SkinName = "Seven Classic"
        Me.btnSearch.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnSearch.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(90, 32)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "Tìm kiếm"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Appearance.Options.UseFont = True
        Me.btnEdit.ImageOptions.Image = CType(resources.GetObject("btnEdit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(781, 573)
        Me.btnEdit.LookAndFeel.SkinName = "Seven Classic"
        Me.btnEdit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnEdit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 32)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "Mở lại"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(690, 573)
        Me.btnSave.LookAndFeel.SkinName = "Seven Classic"
        Me.btnSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 32)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Ghi lại"
        '
        'btnPrint
        '
        Me._editButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._editButton.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._editButton.Appearance.Options.UseFont = True
        Me._editButton.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me._editButton.Location = New System.Drawing.Point(599, 573)
        Me._editButton.LookAndFeel.SkinName = "Seven Classic"
        Me._editButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._editButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._editButton.Name = "btnPrint"
        Me._editButton.Size = New System.Drawing.Size(85, 32)
        Me._editButton.TabIndex = 5
        Me._editButton.Text = "In báo cáo"
        '
        'btnInactive
        '
        Me.btnInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInactive.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInactive.Appearance.Options.UseFont = True
        Me.btnInactive.ImageOptions.Image = CType(resources.GetObject("btnInactive.ImageOptions.Image"), System.Drawing.Image)
        Me.btnInactive.Location = New System.Drawing.Point(518, 573)
        Me.btnInactive.LookAndFeel.SkinName = "Seven Classic"
        Me.btnInactive.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnInactive.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnInactive.Name = "btnInactive"
        Me.btnInactive.Size = New System.Drawing.Size(75, 32)
        Me.btnInactive.TabIndex = 4
        Me.btnInactive.Text = "Ẩn Dòng"
        '
        'btnActive
        '
        Me.btnActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnActive.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActive.Appearance.Options.UseFont = True
        Me.btnActive.ImageOptions.Image = CType(resources.GetObject("btnActive.ImageOptions.Image"), System.Drawing.Image)
        Me.btnActive.Location = New System.Drawing.Point(437, 573)
        Me.btnActive.LookAndFeel.SkinName = "Lilian"
        Me.btnActive.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnActive.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnActive.Name = "btnActive"
        Me.btnActive.Size = New System.Drawing.Size(75, 32)
        Me.btnActive.TabIndex = 3
        Me.btnActive.Text = "Hiển Thị"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(356, 573)
        Me.btnExit.LookAndFeel.SkinName = "London Liquid Sky"
        Me.btnExit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnExit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 32)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "Thoát"
        '
        'ContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._exportMenuItem, Me.SearchToolStripMenuItem})
        Me._gridContextMenu.Name = "ContextMenu"
        Me._gridContextMenu.Size = New System.Drawing.Size(181, 70)
        '
        'IndexToolStripMenuItem
        '
        Me._exportMenuItem.Name = "IndexToolStripMenuItem"
        Me._exportMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._exportMenuItem.Text = "&Tạo Số Thứ Tự (Ctrl + I)"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SearchToolStripMenuItem.Text = "&Tìm Kiếm (Ctrl + F)"
        '
        'RoadToll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 611)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me._editButton)
        Me.Controls.Add(Me.btnInactive)
        Me.Controls.Add(Me.btnActive)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me._selectedIdLabel)
        Me.Controls.Add(Me._detailsGroupBox)
        Me.Controls.Add(Me._filesGrid)
        Me.Controls.Add(Me._pagesGrid)
        Me.Name = "RoadToll"
        Me.Text = "Phí Cầu Đường"
        CType(Me._pagesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pagesView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._filesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._filesView, System.ComponentModel.ISupportInitialize).EndInit()
        Me._detailsGroupBox.ResumeLayout(False)
        Me._detailsGroupBox.PerformLayout()
        Me._gridContextMenu.ResumeLayout(False)
        AddHandler Me._pagesView.Click, AddressOf Me.PagesView_Click
        AddHandler Me._pagesView.KeyUp, AddressOf Me.PagesView_KeyUp
        AddHandler Me._filesView.Click, AddressOf Me.FilesView_Click
        AddHandler Me._filesView.DoubleClick, AddressOf Me.FilesView_DoubleClick
        AddHandler Me._filesView.KeyUp, AddressOf Me.FilesView_KeyUp
        AddHandler Me._codeTextBox.KeyPress, AddressOf Me.Control_EnterPress
        AddHandler Me.txtTP.KeyPress, AddressOf Me.Control_EnterPress
        AddHandler Me._titleTextBox.KeyPress, AddressOf Me.Control_EnterPress
        AddHandler Me.txtMC.KeyPress, AddressOf Me.Control_EnterPress
        AddHandler Me._publishedCheckBox.KeyPress, AddressOf Me.Control_EnterPress
        AddHandler Me.btnSearch.Click, AddressOf Me.btnSearch_Click
        AddHandler Me.btnEdit.Click, AddressOf Me.btnEdit_Click
        AddHandler Me.btnSave.Click, AddressOf Me.btnSave_Click
        AddHandler Me._editButton.Click, AddressOf Me.EditButton_Click
        AddHandler Me.btnInactive.Click, AddressOf Me.btnInactive_Click
        AddHandler Me.btnActive.Click, AddressOf Me.btnActive_Click
        AddHandler Me.btnExit.Click, AddressOf Me.btnExit_Click
        AddHandler Me._exportMenuItem.Click, AddressOf Me.ExportMenuItem_Click
        AddHandler Me.SearchToolStripMenuItem.Click, AddressOf Me.SearchToolStripMenuItem_Click
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend _pagesGrid As DevExpress.XtraGrid.GridControl
    Friend _pagesView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _filesGrid As DevExpress.XtraGrid.GridControl
    Friend _filesView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _codeTextBox As System.Windows.Forms.TextBox
    Friend _codeLabel As System.Windows.Forms.Label
    Friend _nameLabel As System.Windows.Forms.Label
    Friend txtTP As System.Windows.Forms.TextBox
    Friend lbl As System.Windows.Forms.Label
    Friend _titleTextBox As System.Windows.Forms.TextBox
    Friend _pathLabel As System.Windows.Forms.Label
    Friend txtMC As System.Windows.Forms.TextBox
    Friend _publishedCheckBox As System.Windows.Forms.CheckBox
    Friend _detailsGroupBox As System.Windows.Forms.GroupBox
    Friend _selectedIdLabel As System.Windows.Forms.Label
    Friend rtCalc As System.Windows.Forms.RichTextBox
    Friend lblCapid As System.Windows.Forms.Label
    Friend lblNgay As System.Windows.Forms.Label
    Friend btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend btnSave As DevExpress.XtraEditors.SimpleButton
    Friend _editButton As DevExpress.XtraEditors.SimpleButton
    Friend btnInactive As DevExpress.XtraEditors.SimpleButton
    Friend btnActive As DevExpress.XtraEditors.SimpleButton
    Friend btnExit As DevExpress.XtraEditors.SimpleButton
    Friend _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

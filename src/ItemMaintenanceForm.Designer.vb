<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemMaintenanceForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemMaintenanceForm))
        Me._lblRecordId = New System.Windows.Forms.Label()
        Me._grpData = New System.Windows.Forms.GroupBox()
        Me._lblType = New System.Windows.Forms.Label()
        Me._cboType = New System.Windows.Forms.ComboBox()
        Me._txtAmount = New System.Windows.Forms.TextBox()
        Me._lblAmount = New System.Windows.Forms.Label()
        Me._lblNewCode = New System.Windows.Forms.Label()
        Me._lblStatus = New System.Windows.Forms.Label()
        Me._cboStatus = New System.Windows.Forms.ComboBox()
        Me._txtName = New System.Windows.Forms.TextBox()
        Me._lblName = New System.Windows.Forms.Label()
        Me._txtCode = New System.Windows.Forms.TextBox()
        Me._lblCode = New System.Windows.Forms.Label()
        Me._gridControl = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me._btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me._btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me._btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me._btnEdit = New DevExpress.XtraEditors.SimpleButton()
        Me._btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me._btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me._contextMenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._mnuColumnChooser = New System.Windows.Forms.ToolStripMenuItem()
        Me._grpData.SuspendLayout()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._contextMenuGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        '_lblRecordId
        '
        Me._lblRecordId.AutoSize = True
        Me._lblRecordId.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRecordId.ForeColor = System.Drawing.Color.Black
        Me._lblRecordId.Location = New System.Drawing.Point(294, 251)
        Me._lblRecordId.Name = "lbnomor"
        Me._lblRecordId.Size = New System.Drawing.Size(60, 18)
        Me._lblRecordId.TabIndex = 73
        Me._lblRecordId.Text = "[Nomor]"
        Me._lblRecordId.Visible = False
        '
        '_grpData
        '
        Me._grpData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._grpData.Controls.Add(Me._lblType)
        Me._grpData.Controls.Add(Me._cboType)
        Me._grpData.Controls.Add(Me._txtAmount)
        Me._grpData.Controls.Add(Me._lblAmount)
        Me._grpData.Controls.Add(Me._lblNewCode)
        Me._grpData.Controls.Add(Me._lblStatus)
        Me._grpData.Controls.Add(Me._cboStatus)
        Me._grpData.Controls.Add(Me._txtName)
        Me._grpData.Controls.Add(Me._lblName)
        Me._grpData.Controls.Add(Me._txtCode)
        Me._grpData.Controls.Add(Me._lblCode)
        Me._grpData.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._grpData.Location = New System.Drawing.Point(6, 6)
        Me._grpData.Name = "GroupBox1"
        Me._grpData.Size = New System.Drawing.Size(761, 131)
        Me._grpData.TabIndex = 1
        Me._grpData.TabStop = False
        Me._grpData.Text = "Data Master"
        '
        '_lblType
        '
        Me._lblType.AutoSize = True
        Me._lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblType.Location = New System.Drawing.Point(539, 30)
        Me._lblType.Name = "Label8"
        Me._lblType.Size = New System.Drawing.Size(35, 18)
        Me._lblType.TabIndex = 186
        Me._lblType.Text = "MOP"
        '
        '_cboType
        '
        Me._cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboType.FormattingEnabled = True
        Me._cboType.Items.AddRange(New Object() {"Cash", "On Account"})
        Me._cboType.Location = New System.Drawing.Point(578, 26)
        Me._cboType.Name = "cbpayment"
        Me._cboType.Size = New System.Drawing.Size(59, 26)
        Me._cboType.TabIndex = 3
        '
        '_txtAmount
        '
        Me._txtAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAmount.Location = New System.Drawing.Point(578, 57)
        Me._txtAmount.MaxLength = 15
        Me._txtAmount.Name = "txnomorpo"
        Me._txtAmount.Size = New System.Drawing.Size(156, 26)
        Me._txtAmount.TabIndex = 4
        Me._txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_lblAmount
        '
        Me._lblAmount.AutoSize = True
        Me._lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAmount.ForeColor = System.Drawing.Color.Black
        Me._lblAmount.Location = New System.Drawing.Point(495, 61)
        Me._lblAmount.Name = "Label3"
        Me._lblAmount.Size = New System.Drawing.Size(79, 18)
        Me._lblAmount.TabIndex = 184
        Me._lblAmount.Text = "No. P.O Klien"
        '
        '_lblNewCode
        '
        Me._lblNewCode.AutoSize = True
        Me._lblNewCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNewCode.ForeColor = System.Drawing.Color.Black
        Me._lblNewCode.Location = New System.Drawing.Point(147, 30)
        Me._lblNewCode.Name = "Label2"
        Me._lblNewCode.Size = New System.Drawing.Size(39, 18)
        Me._lblNewCode.TabIndex = 141
        Me._lblNewCode.Text = "Flag :"
        Me._lblNewCode.Visible = False
        '
        '_lblStatus
        '
        Me._lblStatus.AutoSize = True
        Me._lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStatus.ForeColor = System.Drawing.Color.Black
        Me._lblStatus.Location = New System.Drawing.Point(14, 92)
        Me._lblStatus.Name = "Label6"
        Me._lblStatus.Size = New System.Drawing.Size(46, 18)
        Me._lblStatus.TabIndex = 51
        Me._lblStatus.Text = "Klien 1"
        '
        '_cboStatus
        '
        Me._cboStatus.Enabled = False
        Me._cboStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatus.FormattingEnabled = True
        Me._cboStatus.Location = New System.Drawing.Point(70, 88)
        Me._cboStatus.Name = "cbcustomer"
        Me._cboStatus.Size = New System.Drawing.Size(368, 26)
        Me._cboStatus.TabIndex = 2
        '
        '_txtName
        '
        Me._txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtName.Location = New System.Drawing.Point(70, 57)
        Me._txtName.MaxLength = 50
        Me._txtName.Name = "txnamacustomer"
        Me._txtName.Size = New System.Drawing.Size(368, 26)
        Me._txtName.TabIndex = 1
        '
        '_lblName
        '
        Me._lblName.AutoSize = True
        Me._lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName.ForeColor = System.Drawing.Color.Black
        Me._lblName.Location = New System.Drawing.Point(14, 61)
        Me._lblName.Name = "Label4"
        Me._lblName.Size = New System.Drawing.Size(44, 18)
        Me._lblName.TabIndex = 30
        Me._lblName.Text = "Nama"
        '
        '_txtCode
        '
        Me._txtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._txtCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCode.Location = New System.Drawing.Point(70, 26)
        Me._txtCode.MaxLength = 10
        Me._txtCode.Name = "txnomorcustomer"
        Me._txtCode.Size = New System.Drawing.Size(140, 26)
        Me._txtCode.TabIndex = 0
        '
        '_lblCode
        '
        Me._lblCode.AutoSize = True
        Me._lblCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCode.ForeColor = System.Drawing.Color.Black
        Me._lblCode.Location = New System.Drawing.Point(14, 30)
        Me._lblCode.Name = "Label1"
        Me._lblCode.Size = New System.Drawing.Size(39, 18)
        Me._lblCode.TabIndex = 28
        Me._lblCode.Text = "Kode"
        '
        '_gridControl
        '
        Me._gridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridControl.Location = New System.Drawing.Point(8, 143)
        Me._gridControl.LookAndFeel.SkinName = "The Asphalt World"
        Me._gridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridControl.MainView = Me._gridView
        Me._gridControl.Name = "GridControl1"
        Me._gridControl.Size = New System.Drawing.Size(759, 268)
        Me._gridControl.TabIndex = 8
        Me._gridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me._gridControl
        Me._gridView.GroupPanelText = "Geser Pada Kolom Yang Akan Di Group"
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
        '_btnClose
        '
        Me._btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnClose.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnClose.Appearance.Options.UseFont = True
        Me._btnClose.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me._btnClose.Location = New System.Drawing.Point(433, 420)
        Me._btnClose.LookAndFeel.SkinName = "Visual Studio 2013 Blue"
        Me._btnClose.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnClose.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnClose.Name = "SimpleButton2"
        Me._btnClose.Size = New System.Drawing.Size(80, 32)
        Me._btnClose.TabIndex = 6
        Me._btnClose.Text = "&Batal"
        '
        '_btnCancel
        '
        Me._btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnCancel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnCancel.Appearance.Options.UseFont = True
        Me._btnCancel.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me._btnCancel.Location = New System.Drawing.Point(342, 420)
        Me._btnCancel.LookAndFeel.SkinName = "Visual Studio 2013 Blue"
        Me._btnCancel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnCancel.Name = "SimpleButton3"
        Me._btnCancel.Size = New System.Drawing.Size(85, 32)
        Me._btnCancel.TabIndex = 5
        Me._btnCancel.Text = "&Simpan"
        '
        '_btnDelete
        '
        Me._btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnDelete.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnDelete.Appearance.Options.UseFont = True
        Me._btnDelete.ImageOptions.Image = CType(resources.GetObject("SimpleButton4.ImageOptions.Image"), System.Drawing.Image)
        Me._btnDelete.Location = New System.Drawing.Point(251, 420)
        Me._btnDelete.LookAndFeel.SkinName = "The Asphalt World"
        Me._btnDelete.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnDelete.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnDelete.Name = "SimpleButton4"
        Me._btnDelete.Size = New System.Drawing.Size(85, 32)
        Me._btnDelete.TabIndex = 4
        Me._btnDelete.Text = "&Ubah"
        '
        '_btnSave
        '
        Me._btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnSave.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnSave.Appearance.Options.UseFont = True
        Me._btnSave.ImageOptions.Image = CType(resources.GetObject("SimpleButton5.ImageOptions.Image"), System.Drawing.Image)
        Me._btnSave.Location = New System.Drawing.Point(170, 420)
        Me._btnSave.LookAndFeel.SkinName = "Office 2010 Silver"
        Me._btnSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnSave.Name = "SimpleButton5"
        Me._btnSave.Size = New System.Drawing.Size(75, 32)
        Me._btnSave.TabIndex = 3
        Me._btnSave.Text = "Pil&ih"
        '
        '_btnEdit
        '
        Me._btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnEdit.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnEdit.Appearance.Options.UseFont = True
        Me._btnEdit.ImageOptions.Image = CType(resources.GetObject("SimpleButton6.ImageOptions.Image"), System.Drawing.Image)
        Me._btnEdit.Location = New System.Drawing.Point(89, 420)
        Me._btnEdit.LookAndFeel.SkinName = "Lilian"
        Me._btnEdit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnEdit.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnEdit.Name = "SimpleButton6"
        Me._btnEdit.Size = New System.Drawing.Size(75, 32)
        Me._btnEdit.TabIndex = 2
        Me._btnEdit.Text = "Ta&mbah"
        '
        '_btnAdd
        '
        Me._btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnAdd.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnAdd.Appearance.Options.UseFont = True
        Me._btnAdd.ImageOptions.Image = CType(resources.GetObject("SimpleButton7.ImageOptions.Image"), System.Drawing.Image)
        Me._btnAdd.Location = New System.Drawing.Point(8, 420)
        Me._btnAdd.LookAndFeel.SkinName = "The Asphalt World"
        Me._btnAdd.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnAdd.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnAdd.Name = "SimpleButton7"
        Me._btnAdd.Size = New System.Drawing.Size(75, 32)
        Me._btnAdd.TabIndex = 0
        Me._btnAdd.Text = "&Kembali"
        '
        '_btnRefresh
        '
        Me._btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._btnRefresh.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnRefresh.Appearance.Options.UseFont = True
        Me._btnRefresh.ImageOptions.Image = CType(resources.GetObject("SimpleButton8.ImageOptions.Image"), System.Drawing.Image)
        Me._btnRefresh.Location = New System.Drawing.Point(677, 420)
        Me._btnRefresh.LookAndFeel.SkinName = "Lilian"
        Me._btnRefresh.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnRefresh.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnRefresh.Name = "SimpleButton8"
        Me._btnRefresh.Size = New System.Drawing.Size(90, 32)
        Me._btnRefresh.TabIndex = 7
        Me._btnRefresh.Text = "Co&py"
        '
        '_contextMenuGrid
        '
        Me._contextMenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuColumnChooser})
        Me._contextMenuGrid.Name = "menu"
        Me._contextMenuGrid.Size = New System.Drawing.Size(181, 48)
        '
        '_mnuColumnChooser
        '
        Me._mnuColumnChooser.Name = "TampilkanPilihanKolomToolStripMenuItem"
        Me._mnuColumnChooser.Size = New System.Drawing.Size(180, 22)
        Me._mnuColumnChooser.Text = "&Pilihan Kolom"
        '
        'ItemMaintenanceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 461)
        Me.Controls.Add(Me._btnRefresh)
        Me.Controls.Add(Me._btnClose)
        Me.Controls.Add(Me._btnCancel)
        Me.Controls.Add(Me._btnDelete)
        Me.Controls.Add(Me._lblRecordId)
        Me.Controls.Add(Me._btnSave)
        Me.Controls.Add(Me._btnEdit)
        Me.Controls.Add(Me._btnAdd)
        Me.Controls.Add(Me._gridControl)
        Me.Controls.Add(Me._grpData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ItemMaintenanceForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Jenis Kendaraan"
        Me._grpData.ResumeLayout(False)
        Me._grpData.PerformLayout()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me._contextMenuGrid.ResumeLayout(False)
        AddHandler Me._txtName.KeyPress, AddressOf Me._txtName_KeyPress
        AddHandler Me._txtName.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me._txtName.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me._txtCode.KeyPress, AddressOf Me._txtCode_KeyPress
        AddHandler Me._txtCode.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me._txtCode.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me._cboStatus.KeyPress, AddressOf Me.ComboBox_KeyPress
        AddHandler Me._cboStatus.Enter, AddressOf Me.ComboBox_Enter
        AddHandler Me._txtAmount.KeyPress, AddressOf Me._txtAmount_KeyPress
        AddHandler Me._txtAmount.Enter, AddressOf Me.TextBox_Enter
        AddHandler Me._txtAmount.Leave, AddressOf Me.TextBox_Leave
        AddHandler Me._cboType.KeyPress, AddressOf Me.ComboBox_KeyPress
        AddHandler Me._cboType.Enter, AddressOf Me.ComboBox_Enter
        AddHandler Me._gridView.Click, AddressOf Me._gridView_Click
        AddHandler Me._gridView.DoubleClick, AddressOf Me._gridView_DoubleClick
        AddHandler Me._gridView.KeyUp, AddressOf Me._gridView_KeyUp
        AddHandler Me._gridView.KeyDown, AddressOf Me._gridView_KeyDown
        AddHandler Me._btnClose.Click, AddressOf Me._btnClose_Click
        AddHandler Me._btnCancel.Click, AddressOf Me._btnCancel_Click
        AddHandler Me._btnDelete.Click, AddressOf Me._btnDelete_Click
        AddHandler Me._btnSave.Click, AddressOf Me._btnSave_Click
        AddHandler Me._btnEdit.Click, AddressOf Me._btnEdit_Click
        AddHandler Me._btnAdd.Click, AddressOf Me._btnAdd_Click
        AddHandler Me._btnRefresh.Click, AddressOf Me._btnRefresh_Click
        AddHandler Me._mnuColumnChooser.Click, AddressOf Me._mnuColumnChooser_Click
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend _lblRecordId As System.Windows.Forms.Label
    Friend _grpData As System.Windows.Forms.GroupBox
    Friend _txtName As System.Windows.Forms.TextBox
    Friend _lblName As System.Windows.Forms.Label
    Friend _txtCode As System.Windows.Forms.TextBox
    Friend _lblCode As System.Windows.Forms.Label
    Friend _lblStatus As System.Windows.Forms.Label
    Friend _cboStatus As System.Windows.Forms.ComboBox
    Friend _lblNewCode As System.Windows.Forms.Label
    Friend _txtAmount As System.Windows.Forms.TextBox
    Friend _lblAmount As System.Windows.Forms.Label
    Friend _lblType As System.Windows.Forms.Label
    Friend _cboType As System.Windows.Forms.ComboBox
    Friend _gridControl As DevExpress.XtraGrid.GridControl
    Friend _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _btnClose As DevExpress.XtraEditors.SimpleButton
    Friend _btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend _btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend _btnSave As DevExpress.XtraEditors.SimpleButton
    Friend _btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend _btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend _btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend _contextMenuGrid As System.Windows.Forms.ContextMenuStrip
    Friend _mnuColumnChooser As System.Windows.Forms.ToolStripMenuItem
End Class

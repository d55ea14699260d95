<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Partial Class EntryEditorForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntryEditorForm))
        Me._txtTitle = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbSex = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTeaL = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me._lblOwner = New System.Windows.Forms.Label()
        Me._txtOwner = New System.Windows.Forms.TextBox()
        Me._lblNote = New System.Windows.Forms.Label()
        Me._txtNote = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbOwner = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbCntPer = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me._gridMain = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnNew = New DevExpress.XtraEditors.SimpleButton()
        Me._btnEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me._btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton()
        Me._btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReload = New DevExpress.XtraEditors.SimpleButton()
        Me._contextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._menuExport = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me._gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me._contextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me._txtTitle.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me._txtTitle.Location = New System.Drawing.Point(111, 26)
        Me._txtTitle.MaxLength = 50
        Me._txtTitle.Name = "txtName"
        Me._txtTitle.Size = New System.Drawing.Size(394, 26)
        Me._txtTitle.TabIndex = 0
        Me._txtTitle.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 18)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Prefix/Name :"
        '
        'cmbSex
        '
        Me.cmbSex.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.Items.AddRange(New Object() {"Contact Person", "Director", "Manager", "Executive Manager", "MD", "EVP", "VP", "SVP", "AVP", "Officer", "Asst. Manager", "Sr. Executive", "Executive", "Assistant", "Captain", "Mechanic", "Supervisor", "Commissioner", "Secretary", "Unknown"})
        Me.cmbSex.Location = New System.Drawing.Point(111, 58)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.Size = New System.Drawing.Size(394, 26)
        Me.cmbSex.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 18)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Position Type :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 18)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Telephone :"
        '
        'txtTeaL
        '
        Me.txtTeaL.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.txtTeaL.Location = New System.Drawing.Point(111, 90)
        Me.txtTeaL.MaxLength = 7
        Me.txtTeaL.Name = "txtTeaL"
        Me.txtTeaL.Size = New System.Drawing.Size(105, 26)
        Me.txtTeaL.TabIndex = 2
        Me.txtTeaL.Tag = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 18)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Extension :"
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtFax.Location = New System.Drawing.Point(111, 122)
        Me.txtFax.MaxLength = 7
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(105, 26)
        Me.txtFax.TabIndex = 3
        Me.txtFax.Tag = ""
        '
        'Label22
        '
        Me._lblOwner.AutoSize = True
        Me._lblOwner.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblOwner.Location = New System.Drawing.Point(573, 30)
        Me._lblOwner.Name = "Label22"
        Me._lblOwner.Size = New System.Drawing.Size(104, 18)
        Me._lblOwner.TabIndex = 19
        Me._lblOwner.Text = "Email Address :"
        '
        'txtTel
        '
        Me._txtOwner.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me._txtOwner.Location = New System.Drawing.Point(684, 26)
        Me._txtOwner.MaxLength = 35
        Me._txtOwner.Name = "txtTel"
        Me._txtOwner.Size = New System.Drawing.Size(269, 26)
        Me._txtOwner.TabIndex = 4
        Me._txtOwner.Tag = ""
        '
        'Label26
        '
        Me._lblNote.AutoSize = True
        Me._lblNote.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNote.Location = New System.Drawing.Point(585, 62)
        Me._lblNote.Name = "Label26"
        Me._lblNote.Size = New System.Drawing.Size(92, 18)
        Me._lblNote.TabIndex = 20
        Me._lblNote.Text = "Mobile Tel :"
        '
        'txtEmail
        '
        Me._txtNote.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me._txtNote.Location = New System.Drawing.Point(684, 58)
        Me._txtNote.MaxLength = 20
        Me._txtNote.Name = "txtEmail"
        Me._txtNote.Size = New System.Drawing.Size(269, 26)
        Me._txtNote.TabIndex = 5
        Me._txtNote.Tag = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(590, 94)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 18)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "Company :"
        '
        'cmbOwner
        '
        Me.cmbOwner.AccessibleDescription = ""
        Me.cmbOwner.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmbOwner.FormattingEnabled = True
        Me.cmbOwner.Location = New System.Drawing.Point(684, 90)
        Me.cmbOwner.Name = "cmbOwner"
        Me.cmbOwner.Size = New System.Drawing.Size(269, 26)
        Me.cmbOwner.TabIndex = 6
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(590, 126)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 18)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "Product :"
        '
        'cmbCntPer
        '
        Me.cmbCntPer.AccessibleDescription = ""
        Me.cmbCntPer.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmbCntPer.FormattingEnabled = True
        Me.cmbCntPer.Items.AddRange(New Object() {"Domestic", "International"})
        Me.cmbCntPer.Location = New System.Drawing.Point(684, 122)
        Me.cmbCntPer.Name = "cmbCntPer"
        Me.cmbCntPer.Size = New System.Drawing.Size(105, 26)
        Me.cmbCntPer.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(326, 251)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(27, 16)
        Me.Label32.TabIndex = 75
        Me.Label32.Text = "Tel :"
        Me.Label32.Visible = False
        '
        'GridControl
        '
        Me._gridMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridMain.ContextMenuStrip = Me._contextMenu
        Me._gridMain.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me._gridMain.Location = New System.Drawing.Point(9, 180)
        Me._gridMain.LookAndFeel.SkinName = "Office 2010 Black"
        Me._gridMain.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridMain.MainView = Me.GridView
        Me._gridMain.Name = "GridControl"
        Me._gridMain.Size = New System.Drawing.Size(964, 279)
        Me._gridMain.TabIndex = 8
        Me._gridMain.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.GridView.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.GridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.GridView.Appearance.Row.Options.UseFont = True
        Me.GridView.GridControl = Me._gridMain
        Me.GridView.GroupPanelText = "Drag a column header here!"
        Me.GridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.Editable = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsMenu.EnableFooterMenu = False
        Me.GridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridView.OptionsView.ShowAutoFilterRow = True
        Me.GridView.OptionsView.ShowFooter = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me._txtTitle)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbSex)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtTeaL)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtFax)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me._txtOwner)
        Me.GroupBox2.Controls.Add(Me._lblOwner)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me._txtNote)
        Me.GroupBox2.Controls.Add(Me.cmbCntPer)
        Me.GroupBox2.Controls.Add(Me._lblNote)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.cmbOwner)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(964, 165)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Information ::"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Appearance.Options.UseFont = True
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(9, 468)
        Me.btnNew.LookAndFeel.SkinName = "Seven Classic"
        Me.btnNew.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnNew.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 32)
        Me.btnNew.TabIndex = 0
        Me.btnNew.Text = "&New"
        '
        'btnEdit
        '
        Me._btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnEdit.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnEdit.Appearance.Options.UseFont = True
        Me._btnEdit.ImageOptions.Image = CType(resources.GetObject("btnEdit.ImageOptions.Image"), System.Drawing.Image)
        Me._btnEdit.Location = New System.Drawing.Point(90, 468)
        Me._btnEdit.LookAndFeel.SkinName = "Office 2010 Black"
        Me._btnEdit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnEdit.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnEdit.Name = "btnEdit"
        Me._btnEdit.Size = New System.Drawing.Size(75, 32)
        Me._btnEdit.TabIndex = 2
        Me._btnEdit.Text = "E&dit"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(171, 468)
        Me.btnSave.LookAndFeel.SkinName = "Seven Classic"
        Me.btnSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 32)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save"
        '
        'btnDelete
        '
        Me._btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnDelete.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnDelete.Appearance.Options.UseFont = True
        Me._btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me._btnDelete.Location = New System.Drawing.Point(252, 468)
        Me._btnDelete.LookAndFeel.SkinName = "Seven Classic"
        Me._btnDelete.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnDelete.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnDelete.Name = "btnDelete"
        Me._btnDelete.Size = New System.Drawing.Size(85, 32)
        Me._btnDelete.TabIndex = 4
        Me._btnDelete.Text = "&Delete"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.ImageOptions.Image = CType(resources.GetObject("btnClear.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear.Location = New System.Drawing.Point(343, 468)
        Me.btnClear.LookAndFeel.SkinName = "Office 2010 Black"
        Me.btnClear.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnClear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(85, 32)
        Me.btnClear.TabIndex = 5
        Me.btnClear.Text = "C&lear"
        '
        'btnCancel
        '
        Me._btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._btnRefresh.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnRefresh.Appearance.Options.UseFont = True
        Me._btnRefresh.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me._btnRefresh.Location = New System.Drawing.Point(434, 468)
        Me._btnRefresh.LookAndFeel.SkinName = "Office 2010 Black"
        Me._btnRefresh.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._btnRefresh.LookAndFeel.UseDefaultLookAndFeel = False
        Me._btnRefresh.Name = "btnCancel"
        Me._btnRefresh.Size = New System.Drawing.Size(80, 32)
        Me._btnRefresh.TabIndex = 6
        Me._btnRefresh.Text = "Ca&ncel"
        '
        'btnRefresh
        '
        Me.btnReload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReload.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReload.Appearance.Options.UseFont = True
        Me.btnReload.ImageOptions.Image = CType(resources.GetObject("btnRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReload.Location = New System.Drawing.Point(883, 468)
        Me.btnReload.LookAndFeel.SkinName = "Office 2010 Black"
        Me.btnReload.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnReload.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnReload.Name = "btnRefresh"
        Me.btnReload.Size = New System.Drawing.Size(90, 32)
        Me.btnReload.TabIndex = 7
        Me.btnReload.Text = "Refresh"
        '
        'cmnRCString
        '
        Me._contextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._menuExport})
        Me._contextMenu.Name = "cmnRCString"
        Me._contextMenu.Size = New System.Drawing.Size(181, 48)
        '
        'mnuCustomizeGrid
        '
        Me._menuExport.Name = "mnuCustomizeGrid"
        Me._menuExport.Size = New System.Drawing.Size(180, 22)
        Me._menuExport.Text = "&Customize Grid"
        '
        'frmPerson
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(984, 510)
        Me.Controls.Add(Me.btnReload)
        Me.Controls.Add(Me._btnRefresh)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me._btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me._btnEdit)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me._gridMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmPerson"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Contact Person"
        CType(Me._gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me._contextMenu.ResumeLayout(False)
        AddHandler Me._txtTitle.Enter, AddressOf txtName_Enter
        AddHandler Me._txtTitle.Leave, AddressOf txtName_Leave
        AddHandler Me._txtTitle.KeyPress, AddressOf Control_KeyPress
        AddHandler Me.cmbSex.KeyPress, AddressOf cmbSexControl_KeyPress
        AddHandler Me.cmbSex.Enter, AddressOf cmbControl_Enter
        AddHandler Me.txtTeaL.Enter, AddressOf txtName_Enter
        AddHandler Me.txtTeaL.Leave, AddressOf txtName_Leave
        AddHandler Me.txtTeaL.KeyPress, AddressOf txtAddControl_KeyPress
        AddHandler Me.txtFax.Enter, AddressOf txtName_Enter
        AddHandler Me.txtFax.Leave, AddressOf txtName_Leave
        AddHandler Me.txtFax.KeyPress, AddressOf txtAddControl_KeyPress
        AddHandler Me._txtOwner.Enter, AddressOf txtName_Enter
        AddHandler Me._txtOwner.Leave, AddressOf txtName_Leave
        AddHandler Me._txtOwner.KeyPress, AddressOf txtAddControl_KeyPress
        AddHandler Me._txtNote.Enter, AddressOf txtName_Enter
        AddHandler Me._txtNote.Leave, AddressOf txtName_Leave
        AddHandler Me._txtNote.KeyPress, AddressOf txtAddControl_KeyPress
        AddHandler Me.cmbOwner.KeyPress, AddressOf txtAddControl_KeyPress
        AddHandler Me.cmbOwner.Enter, AddressOf cmbControl_Enter
        AddHandler Me.cmbCntPer.KeyPress, AddressOf cmbCntPerControl_KeyPress
        AddHandler Me.cmbCntPer.Enter, AddressOf cmbControl_Enter
        AddHandler Me.GridView.Click, AddressOf gvwMooDet_Click
        AddHandler Me.GridView.DoubleClick, AddressOf gvwMooDet_DoubleClick
        AddHandler Me.GridView.KeyUp, AddressOf gvwMooDet_KeyUp
        AddHandler Me.btnNew.Click, AddressOf btnNew_Click
        AddHandler Me._btnEdit.Click, AddressOf btnEdit_Click
        AddHandler Me.btnSave.Click, AddressOf btnSave_Click
        AddHandler Me._btnDelete.Click, AddressOf btnDelete_Click
        AddHandler Me.btnClear.Click, AddressOf btnClear_Click
        AddHandler Me._btnRefresh.Click, AddressOf btnCancel_Click
        AddHandler Me.btnReload.Click, AddressOf btnRefresh_Click
        AddHandler Me._menuExport.Click, AddressOf mnuCustomizeGrid_Click
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend _txtTitle As System.Windows.Forms.TextBox
    Friend Label1 As System.Windows.Forms.Label
    Friend cmbSex As System.Windows.Forms.ComboBox
    Friend Label4 As System.Windows.Forms.Label
    Friend Label5 As System.Windows.Forms.Label
    Friend txtTeaL As System.Windows.Forms.TextBox
    Friend Label6 As System.Windows.Forms.Label
    Friend txtFax As System.Windows.Forms.TextBox
    Friend _lblOwner As System.Windows.Forms.Label
    Friend _txtOwner As System.Windows.Forms.TextBox
    Friend _lblNote As System.Windows.Forms.Label
    Friend _txtNote As System.Windows.Forms.TextBox
    Friend Label27 As System.Windows.Forms.Label
    Friend cmbOwner As System.Windows.Forms.ComboBox
    Friend Label30 As System.Windows.Forms.Label
    Friend cmbCntPer As System.Windows.Forms.ComboBox
    Friend Label32 As System.Windows.Forms.Label
    Friend _gridMain As DevExpress.XtraGrid.GridControl
    Friend GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend GroupBox2 As System.Windows.Forms.GroupBox
    Friend btnNew As DevExpress.XtraEditors.SimpleButton
    Friend _btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend btnSave As DevExpress.XtraEditors.SimpleButton
    Friend _btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend btnClear As DevExpress.XtraEditors.SimpleButton
    Friend _btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend btnReload As DevExpress.XtraEditors.SimpleButton
    Friend _contextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _menuExport As System.Windows.Forms.ToolStripMenuItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEntryForm5
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        If e AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(e)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEntryForm5))
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._titleEdit = New DevExpress.XtraEditors.TextEdit()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me._detailsPanel = New DevExpress.XtraEditors.PanelControl()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.LookUpEdit2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me._fileExtEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.新建保单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BtnLast = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnNext = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnPrevious = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnFirst = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me._addButton = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._titleEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._detailsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._detailsPanel.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._fileExtEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel8.Location = New System.Drawing.Point(82, 4)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(54, 18)
        Me.LinkLabel8.TabIndex = 0
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "选择图片"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(344, 428)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 522
        Me.Label16.Text = "Label6"
        Me.Label16.Visible = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.Label11)
        Me.PanelControl1.Controls.Add(Me.TextEdit9)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me._titleEdit)
        Me.PanelControl1.Controls.Add(Me._codeLabel)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(841, 72)
        Me.PanelControl1.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(218, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 15)
        Me.Label11.TabIndex = 523
        Me.Label11.Text = "12334440"
        Me.Label11.Visible = False
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = ""
        Me.TextEdit9.Location = New System.Drawing.Point(85, 9)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit9.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.TextEdit9.Properties.LookAndFeel.SkinName = "Dark Side"
        Me.TextEdit9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit9.Properties.MaxLength = 100
        Me.TextEdit9.Properties.ReadOnly = True
        Me.TextEdit9.Size = New System.Drawing.Size(319, 24)
        Me.TextEdit9.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 15)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "Label5"
        '
        '_titleEdit
        '
        Me._titleEdit.EditValue = ""
        Me._titleEdit.Location = New System.Drawing.Point(85, 38)
        Me._titleEdit.Name = "TextEdit4"
        Me._titleEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me._titleEdit.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._titleEdit.Properties.Appearance.Options.UseBackColor = True
        Me._titleEdit.Properties.Appearance.Options.UseFont = True
        Me._titleEdit.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me._titleEdit.Properties.LookAndFeel.SkinName = "Dark Side"
        Me._titleEdit.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._titleEdit.Properties.MaxLength = 100
        Me._titleEdit.Properties.ReadOnly = True
        Me._titleEdit.Size = New System.Drawing.Size(319, 24)
        Me._titleEdit.TabIndex = 1
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(6, 13)
        Me._codeLabel.Name = "Label1"
        Me._codeLabel.Size = New System.Drawing.Size(44, 15)
        Me._codeLabel.TabIndex = 97
        Me._codeLabel.Text = "部门名"
        '
        '_detailsPanel
        '
        Me._detailsPanel.Controls.Add(Me.TextEdit1)
        Me._detailsPanel.Controls.Add(Me.LookUpEdit2)
        Me._detailsPanel.Controls.Add(Me.TextEdit8)
        Me._detailsPanel.Controls.Add(Me._fileExtEdit)
        Me._detailsPanel.Controls.Add(Me.TextEdit7)
        Me._detailsPanel.Controls.Add(Me.Label27)
        Me._detailsPanel.Controls.Add(Me.Label53)
        Me._detailsPanel.Controls.Add(Me.Label52)
        Me._detailsPanel.Controls.Add(Me.Label51)
        Me._detailsPanel.Controls.Add(Me.Label50)
        Me._detailsPanel.Controls.Add(Me.LinkLabel8)
        Me._detailsPanel.Location = New System.Drawing.Point(12, 91)
        Me._detailsPanel.Name = "PanelControl2"
        Me._detailsPanel.Size = New System.Drawing.Size(841, 88)
        Me._detailsPanel.TabIndex = 2
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = ""
        Me.TextEdit1.Location = New System.Drawing.Point(500, 55)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.TextEdit1.Properties.LookAndFeel.SkinName = "Springtime (Blue)"
        Me.TextEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit1.Properties.MaxLength = 100
        Me.TextEdit1.Size = New System.Drawing.Size(280, 24)
        Me.TextEdit1.TabIndex = 5
        '
        'LookUpEdit2
        '
        Me.LookUpEdit2.Location = New System.Drawing.Point(500, 26)
        Me.LookUpEdit2.Name = "LookUpEdit2"
        Me.LookUpEdit2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LookUpEdit2.Properties.Appearance.Options.UseFont = True
        Me.LookUpEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookUpEdit2.Properties.LookAndFeel.SkinName = "Springtime (Blue)"
        Me.LookUpEdit2.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.LookUpEdit2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpEdit2.Properties.NullText = ""
        Me.LookUpEdit2.Properties.PopupSizeable = False
        Me.LookUpEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LookUpEdit2.Size = New System.Drawing.Size(280, 22)
        Me.LookUpEdit2.TabIndex = 4
        Me.LookUpEdit2.Tag = ""
        '
        'TextEdit8
        '
        Me.TextEdit8.EditValue = ""
        Me.TextEdit8.Location = New System.Drawing.Point(213, 55)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit8.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.TextEdit8.Properties.LookAndFeel.SkinName = "Springtime (Blue)"
        Me.TextEdit8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit8.Properties.MaxLength = 100
        Me.TextEdit8.Properties.ReadOnly = True
        Me.TextEdit8.Size = New System.Drawing.Size(191, 24)
        Me.TextEdit8.TabIndex = 3
        '
        '_fileExtEdit
        '
        Me._fileExtEdit.EditValue = ""
        Me._fileExtEdit.Location = New System.Drawing.Point(85, 55)
        Me._fileExtEdit.Name = "TextEdit3"
        Me._fileExtEdit.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._fileExtEdit.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileExtEdit.Properties.Appearance.Options.UseBackColor = True
        Me._fileExtEdit.Properties.Appearance.Options.UseFont = True
        Me._fileExtEdit.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me._fileExtEdit.Properties.LookAndFeel.SkinName = "Money Twins"
        Me._fileExtEdit.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._fileExtEdit.Properties.MaxLength = 100
        Me._fileExtEdit.Properties.ReadOnly = True
        Me._fileExtEdit.Size = New System.Drawing.Size(80, 24)
        Me._fileExtEdit.TabIndex = 2
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = ""
        Me.TextEdit7.Location = New System.Drawing.Point(85, 25)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit7.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.TextEdit7.Properties.LookAndFeel.SkinName = "Springtime (Blue)"
        Me.TextEdit7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit7.Properties.MaxLength = 100
        Me.TextEdit7.Properties.ReadOnly = True
        Me.TextEdit7.Size = New System.Drawing.Size(319, 24)
        Me.TextEdit7.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(430, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 15)
        Me.Label27.TabIndex = 527
        Me.Label27.Text = "Label27"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(430, 30)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(54, 15)
        Me.Label53.TabIndex = 526
        Me.Label53.Text = "Label26"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(172, 60)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(37, 15)
        Me.Label52.TabIndex = 525
        Me.Label52.Text = "Label8"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(6, 60)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(52, 15)
        Me.Label51.TabIndex = 524
        Me.Label51.Text = "Label4"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(6, 30)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(58, 15)
        Me.Label50.TabIndex = 523
        Me.Label50.Text = "Label49"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GridControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl1.Location = New System.Drawing.Point(12, 185)
        Me.GridControl1.LookAndFeel.SkinName = "Sharp Plus"
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(841, 398)
        Me.GridControl1.TabIndex = 9
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新建保单ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(138, 26)
        '
        '新建保单ToolStripMenuItem
        '
        Me.新建保单ToolStripMenuItem.Name = "新建保单ToolStripMenuItem"
        Me.新建保单ToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.新建保单ToolStripMenuItem.Text = "导出保单列表"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupPanelText = "拖拽列标题，将其放入此处，进行分组"
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'BtnLast
        '
        Me.BtnLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnLast.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnLast.Appearance.Options.UseFont = True
        Me.BtnLast.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.BtnLast.ImageOptions.Image = CType(resources.GetObject("BtnLast.Image"), System.Drawing.Image)
        Me.BtnLast.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnLast.Location = New System.Drawing.Point(783, 589)
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.Size = New System.Drawing.Size(70, 25)
        Me.BtnLast.TabIndex = 8
        Me.BtnLast.Text = "末页"
        '
        'BtnNext
        '
        Me.BtnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnNext.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnNext.Appearance.Options.UseFont = True
        Me.BtnNext.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.BtnNext.ImageOptions.Image = CType(resources.GetObject("BtnNext.Image"), System.Drawing.Image)
        Me.BtnNext.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnNext.Location = New System.Drawing.Point(356, 589)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(60, 25)
        Me.BtnNext.TabIndex = 7
        Me.BtnNext.Text = "后页"
        '
        'BtnPrevious
        '
        Me.BtnPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnPrevious.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnPrevious.Appearance.Options.UseFont = True
        Me.BtnPrevious.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.BtnPrevious.ImageOptions.Image = CType(resources.GetObject("BtnPrevious.Image"), System.Drawing.Image)
        Me.BtnPrevious.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnPrevious.Location = New System.Drawing.Point(281, 589)
        Me.BtnPrevious.Name = "BtnPrevious"
        Me.BtnPrevious.Size = New System.Drawing.Size(70, 25)
        Me.BtnPrevious.TabIndex = 6
        Me.BtnPrevious.Text = "下一条"
        '
        'BtnFirst
        '
        Me.BtnFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnFirst.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnFirst.Appearance.Options.UseFont = True
        Me.BtnFirst.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.BtnFirst.ImageOptions.Image = CType(resources.GetObject("BtnFirst.Image"), System.Drawing.Image)
        Me.BtnFirst.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnFirst.Location = New System.Drawing.Point(206, 589)
        Me.BtnFirst.Name = "BtnFirst"
        Me.BtnFirst.Size = New System.Drawing.Size(70, 25)
        Me.BtnFirst.TabIndex = 5
        Me.BtnFirst.Text = "上一条"
        '
        'BtnSearch
        '
        Me.BtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnSearch.Appearance.Options.UseFont = True
        Me.BtnSearch.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.BtnSearch.ImageOptions.Image = CType(resources.GetObject("BtnSearch.Image"), System.Drawing.Image)
        Me.BtnSearch.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnSearch.Location = New System.Drawing.Point(141, 589)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(60, 25)
        Me.BtnSearch.TabIndex = 4
        Me.BtnSearch.Text = "搜索"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnCancel.Appearance.Options.UseFont = True
        Me.BtnCancel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.BtnCancel.ImageOptions.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnCancel.Location = New System.Drawing.Point(76, 589)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(60, 25)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "取消 "
        '
        '_addButton
        '
        Me._addButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._addButton.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._addButton.Appearance.Options.UseFont = True
        Me._addButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me._addButton.ImageOptions.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me._addButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me._addButton.Location = New System.Drawing.Point(11, 589)
        Me._addButton.Name = "BtnSave"
        Me._addButton.Size = New System.Drawing.Size(60, 25)
        Me._addButton.TabIndex = 0
        Me._addButton.Text = "保存"
        '
        'RecordEntryForm5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(865, 621)
        Me.Controls.Add(Me.BtnLast)
        Me.Controls.Add(Me.BtnNext)
        Me.Controls.Add(Me.BtnPrevious)
        Me.Controls.Add(Me.BtnFirst)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me._addButton)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me._detailsPanel)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RecordEntryForm5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "发票引入"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._titleEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._detailsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._detailsPanel.ResumeLayout(False)
        Me._detailsPanel.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._fileExtEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents _titleEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _detailsPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents _fileExtEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LookUpEdit2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnLast As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnPrevious As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnFirst As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _addButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 新建保单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

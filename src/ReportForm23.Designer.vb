<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm23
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
        Me.components = New System.ComponentModel.Container
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Me.Label7 = New System.Windows.Forms.Label
        Me.dat2 = New System.Windows.Forms.DateTimePicker
        Me.dat1 = New System.Windows.Forms.DateTimePicker
        Me._btnRun = New System.Windows.Forms.Button
        Me.Button_print = New System.Windows.Forms.Button
        Me.dgv_msg = New DevExpress.XtraGrid.GridControl
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._menuItemHidden = New System.Windows.Forms.ToolStripMenuItem
        Me._menuItemExport = New System.Windows.Forms.ToolStripMenuItem
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me._lblFrom = New System.Windows.Forms.Label
        Me.LUE_EMP_ID = New DevExpress.XtraEditors.LookUpEdit
        Me._lblFilter = New System.Windows.Forms.Label
        Me._lookUpHidden = New DevExpress.XtraEditors.LookUpEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_id = New System.Windows.Forms.TextBox
        CType(Me.dgv_msg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_EMP_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lookUpHidden.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(169, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 18)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "الى"
        '
        'dat2
        '
        Me.dat2.CustomFormat = "yyyy-MM-dd"
        Me.dat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dat2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dat2.Location = New System.Drawing.Point(197, 8)
        Me.dat2.Name = "dat2"
        Me.dat2.Size = New System.Drawing.Size(105, 26)
        Me.dat2.TabIndex = 1
        Me.dat2.Value = New Date(2022, 6, 22, 12, 36, 6, 0)
        '
        'dat1
        '
        Me.dat1.CustomFormat = "dd/MM/yyyy"
        Me.dat1.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dat1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dat1.Location = New System.Drawing.Point(50, 8)
        Me.dat1.Name = "dat1"
        Me.dat1.Size = New System.Drawing.Size(105, 26)
        Me.dat1.TabIndex = 0
        Me.dat1.Value = New Date(2022, 6, 22, 12, 36, 2, 0)
        '
        '_btnRun
        '
        Me._btnRun.BackColor = System.Drawing.SystemColors.Control
        Me._btnRun.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._btnRun.Image = ImageResources.access32
        Me._btnRun.Location = New System.Drawing.Point(983, 7)
        Me._btnRun.Name = "Button_access"
        Me._btnRun.Size = New System.Drawing.Size(79, 29)
        Me._btnRun.TabIndex = 5
        Me._btnRun.Text = "موافق"
        Me._btnRun.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._btnRun.UseVisualStyleBackColor = False
        '
        'Button_print
        '
        Me.Button_print.BackColor = System.Drawing.SystemColors.Control
        Me.Button_print.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_print.Image = ImageResources.Down32
        Me.Button_print.Location = New System.Drawing.Point(1067, 7)
        Me.Button_print.Name = "Button_print"
        Me.Button_print.Size = New System.Drawing.Size(66, 29)
        Me.Button_print.TabIndex = 6
        Me.Button_print.Text = "اظهار"
        Me.Button_print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_print.UseVisualStyleBackColor = False
        '
        'dgv_msg
        '
        Me.dgv_msg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_msg.ContextMenuStrip = Me._gridContextMenu
        GridLevelNode1.RelationName = "Level1"
        Me.dgv_msg.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.dgv_msg.Location = New System.Drawing.Point(7, 42)
        Me.dgv_msg.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.dgv_msg.LookAndFeel.UseDefaultLookAndFeel = False
        Me.dgv_msg.MainView = Me._gridView
        Me.dgv_msg.Name = "dgv_msg"
        Me.dgv_msg.Size = New System.Drawing.Size(1126, 510)
        Me.dgv_msg.TabIndex = 11
        Me.dgv_msg.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._menuItemHidden, Me._menuItemExport})
        Me._gridContextMenu.Name = "MnuComp"
        Me._gridContextMenu.Size = New System.Drawing.Size(153, 48)
        '
        '_menuItemHidden
        '
        Me._menuItemHidden.Name = "ToolStripMenuItem1"
        Me._menuItemHidden.Size = New System.Drawing.Size(152, 22)
        Me._menuItemHidden.Text = "اضافة"
        Me._menuItemHidden.Visible = False
        '
        '_menuItemExport
        '
        Me._menuItemExport.Name = "ToolStripMenuItem2"
        Me._menuItemExport.Size = New System.Drawing.Size(152, 22)
        Me._menuItemExport.Text = "حذف"
        '
        '_gridView
        '
        Me._gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Arabic Transparent", 11.25!)
        Me._gridView.Appearance.FooterPanel.Options.UseFont = True
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.GridControl = Me.dgv_msg
        Me._gridView.Name = "GridView1"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsBehavior.ReadOnly = True
        Me._gridView.OptionsLayout.StoreAllOptions = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        '_lblFrom
        '
        Me._lblFrom.AutoSize = True
        Me._lblFrom.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFrom.ForeColor = System.Drawing.Color.Black
        Me._lblFrom.Location = New System.Drawing.Point(4, 12)
        Me._lblFrom.Name = "Label1"
        Me._lblFrom.Size = New System.Drawing.Size(40, 18)
        Me._lblFrom.TabIndex = 102
        Me._lblFrom.Text = "الاسم"
        '
        'LUE_EMP_ID
        '
        Me.LUE_EMP_ID.EnterMoveNextControl = True
        Me.LUE_EMP_ID.Location = New System.Drawing.Point(515, 9)
        Me.LUE_EMP_ID.Name = "LUE_EMP_ID"
        Me.LUE_EMP_ID.Properties.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUE_EMP_ID.Properties.Appearance.Options.UseFont = True
        Me.LUE_EMP_ID.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arabic Transparent", 12.0!)
        Me.LUE_EMP_ID.Properties.AppearanceDropDown.Options.UseFont = True
        Me.LUE_EMP_ID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_EMP_ID.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.LUE_EMP_ID.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LUE_EMP_ID.Properties.NullText = ""
        Me.LUE_EMP_ID.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_EMP_ID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LUE_EMP_ID.Size = New System.Drawing.Size(152, 24)
        Me.LUE_EMP_ID.TabIndex = 4
        '
        '_lblFilter
        '
        Me._lblFilter.AutoSize = True
        Me._lblFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFilter.ForeColor = System.Drawing.Color.Black
        Me._lblFilter.Location = New System.Drawing.Point(459, 12)
        Me._lblFilter.Name = "Label3"
        Me._lblFilter.Size = New System.Drawing.Size(50, 18)
        Me._lblFilter.TabIndex = 345
        Me._lblFilter.Text = "الموظف"
        '
        '_lookUpHidden
        '
        Me._lookUpHidden.EnterMoveNextControl = True
        Me._lookUpHidden.Location = New System.Drawing.Point(357, 124)
        Me._lookUpHidden.Name = "LUE_Shift_limit"
        Me._lookUpHidden.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lookUpHidden.Properties.Appearance.Options.UseFont = True
        Me._lookUpHidden.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._lookUpHidden.Properties.AppearanceDropDown.Options.UseFont = True
        Me._lookUpHidden.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._lookUpHidden.Properties.LookAndFeel.SkinName = "Lilian"
        Me._lookUpHidden.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._lookUpHidden.Properties.NullText = ""
        Me._lookUpHidden.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me._lookUpHidden.Size = New System.Drawing.Size(80, 24)
        Me._lookUpHidden.TabIndex = 2
        Me._lookUpHidden.TabStop = False
        Me._lookUpHidden.Tag = ""
        Me._lookUpHidden.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arabic Transparent", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(313, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 18)
        Me.Label2.TabIndex = 804
        Me.Label2.Text = "الرقم"
        '
        'txt_id
        '
        Me.txt_id.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_id.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_id.Location = New System.Drawing.Point(368, 8)
        Me.txt_id.MaxLength = 20
        Me.txt_id.Name = "txt_id"
        Me.txt_id.Size = New System.Drawing.Size(80, 26)
        Me.txt_id.TabIndex = 3
        Me.txt_id.TabStop = False
        Me.txt_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ReportForm23
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 561)
        Me.Controls.Add(Me._lookUpHidden)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_id)
        Me.Controls.Add(Me.LUE_EMP_ID)
        Me.Controls.Add(Me._lblFilter)
        Me.Controls.Add(Me._lblFrom)
        Me.Controls.Add(Me.dgv_msg)
        Me.Controls.Add(Me._btnRun)
        Me.Controls.Add(Me.Button_print)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dat2)
        Me.Controls.Add(Me.dat1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ReportForm23"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تشغيل امر العمل "
        CType(Me.dgv_msg, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_EMP_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lookUpHidden.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dat2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dat1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button_print As System.Windows.Forms.Button
    Friend WithEvents _btnRun As System.Windows.Forms.Button
    Friend WithEvents _txtHidden As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgv_msg As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _lblCaption As System.Windows.Forms.Label
    Friend WithEvents _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _menuItemHidden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItemExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _lblFrom As System.Windows.Forms.Label
    Friend WithEvents LUE_EMP_ID As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents _lblFilter As System.Windows.Forms.Label
    Friend WithEvents _lookUpHidden As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_id As System.Windows.Forms.TextBox
End Class

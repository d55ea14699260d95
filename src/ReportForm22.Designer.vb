<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm22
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Dpkod = New DevExpress.XtraEditors.LookUpEdit()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.Btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.hab1 = New System.Windows.Forms.Label()
        Me.start3 = New System.Windows.Forms.Label()
        Me.dtSum = New System.Windows.Forms.DateTimePicker()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me._reportGrid = New DevExpress.XtraGrid.GridControl()
        Me._gridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Panel1.SuspendLayout()
        CType(Me.Dpkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._reportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridMenu.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Dpkod)
        Me.Panel1.Controls.Add(Me.BtnRefresh)
        Me.Panel1.Controls.Add(Me.Btnok)
        Me.Panel1.Controls.Add(Me.btnclose)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.hab1)
        Me.Panel1.Controls.Add(Me.start3)
        Me.Panel1.Controls.Add(Me.dtSum)
        Me.Panel1.Controls.Add(Me.dtStart)
        Me.Panel1.Location = New System.Drawing.Point(10, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(965, 65)
        Me.Panel1.TabIndex = 0
        '
        'Dpkod
        '
        Me.Dpkod.EnterMoveNextControl = True
        Me.Dpkod.Location = New System.Drawing.Point(85, 34)
        Me.Dpkod.Name = "Dpkod"
        Me.Dpkod.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.Dpkod.Properties.Appearance.Options.UseFont = True
        Me.Dpkod.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Dpkod.Properties.AppearanceDropDown.Options.UseFont = True
        Me.Dpkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Dpkod.Properties.LookAndFeel.SkinName = "DevExpress Style"
        Me.Dpkod.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Dpkod.Properties.NullText = ""
        Me.Dpkod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.Dpkod.Size = New System.Drawing.Size(260, 24)
        Me.Dpkod.TabIndex = 2
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.BtnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRefresh.Image = ImageResources.refresh_x16__3_
        Me.BtnRefresh.Location = New System.Drawing.Point(436, 29)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(79, 29)
        Me.BtnRefresh.TabIndex = 4
        Me.BtnRefresh.Text = "&Refresh"
        Me.BtnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnRefresh.UseVisualStyleBackColor = False
        '
        'Btnok
        '
        Me.Btnok.BackColor = System.Drawing.SystemColors.Control
        Me.Btnok.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnok.Image = ImageResources.document_x16
        Me.Btnok.Location = New System.Drawing.Point(521, 29)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(72, 29)
        Me.Btnok.TabIndex = 5
        Me.Btnok.Text = "&Ok"
        Me.Btnok.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btnok.UseVisualStyleBackColor = False
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.SystemColors.Control
        Me.btnclose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.Image = ImageResources.close_x16
        Me.btnclose.Location = New System.Drawing.Point(351, 29)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(79, 29)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "&Close"
        Me.btnclose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "Driver Name"
        '
        'hab1
        '
        Me.hab1.AutoSize = True
        Me.hab1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hab1.ForeColor = System.Drawing.Color.Black
        Me.hab1.Location = New System.Drawing.Point(194, 13)
        Me.hab1.Name = "hab1"
        Me.hab1.Size = New System.Drawing.Size(51, 13)
        Me.hab1.TabIndex = 104
        Me.hab1.Text = "Until Date"
        '
        'start3
        '
        Me.start3.AutoSize = True
        Me.start3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.start3.ForeColor = System.Drawing.Color.Black
        Me.start3.Location = New System.Drawing.Point(7, 13)
        Me.start3.Name = "start3"
        Me.start3.Size = New System.Drawing.Size(67, 13)
        Me.start3.TabIndex = 103
        Me.start3.Text = "Start From"
        '
        'dtSum
        '
        Me.dtSum.CustomFormat = "dd-MM-yyyy"
        Me.dtSum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtSum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSum.Location = New System.Drawing.Point(252, 9)
        Me.dtSum.Name = "dtSum"
        Me.dtSum.Size = New System.Drawing.Size(93, 21)
        Me.dtSum.TabIndex = 1
        '
        'dtStart
        '
        Me.dtStart.CustomFormat = "dd-MM-yyyy"
        Me.dtStart.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStart.Location = New System.Drawing.Point(85, 9)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(93, 21)
        Me.dtStart.TabIndex = 0
        '
        '_reportGrid
        '
        Me._reportGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._reportGrid.ContextMenuStrip = Me._gridMenu
        Me._reportGrid.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportGrid.Location = New System.Drawing.Point(9, 78)
        Me._reportGrid.LookAndFeel.SkinName = "DevExpress Style"
        Me._reportGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._reportGrid.MainView = Me.GridView1
        Me._reportGrid.Name = "GridControl1"
        Me._reportGrid.Size = New System.Drawing.Size(968, 543)
        Me._reportGrid.TabIndex = 148
        Me._reportGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        '_gridMenu
        '
        Me._gridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelToolStripMenuItem, Me.WordToolStripMenuItem})
        Me._gridMenu.Name = "cmsGrid"
        Me._gridMenu.Size = New System.Drawing.Size(153, 48)
        '
        'ExcelToolStripMenuItem
        '
        Me.ExcelToolStripMenuItem.Name = "ExcelToolStripMenuItem"
        Me.ExcelToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExcelToolStripMenuItem.Text = "Lihat di excel"
        '
        'WordToolStripMenuItem
        '
        Me.WordToolStripMenuItem.Name = "WordToolStripMenuItem"
        Me.WordToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.WordToolStripMenuItem.Text = "Lihat Preview"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me._reportGrid
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsLayout.StoreAllOptions = True
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'ReportForm22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(986, 633)
        Me.Controls.Add(Me._reportGrid)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ReportForm22"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preview Grid Summary"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Dpkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._reportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridMenu.ResumeLayout(False)
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents hab1 As System.Windows.Forms.Label
    Friend WithEvents start3 As System.Windows.Forms.Label
    Friend WithEvents dtSum As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents Dpkod As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents _reportGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _gridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

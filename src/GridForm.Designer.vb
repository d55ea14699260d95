<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridForm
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
    Friend _grid As DevExpress.XtraGrid.GridControl
    Friend _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _okButton As System.Windows.Forms.Button
    Friend _cancelButton As System.Windows.Forms.Button
    Friend _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend _fillMenuItem As System.Windows.Forms.ToolStripMenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me._grid = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._okButton = New System.Windows.Forms.Button()
        Me._cancelButton = New System.Windows.Forms.Button()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._fillMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me._grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridControll1
        '
        Me._grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._grid.ContextMenuStrip = Me._gridContextMenu
        Me._grid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._grid.Location = New System.Drawing.Point(12, 12)
        Me._grid.LookAndFeel.SkinName = "Caramel"
        Me._grid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._grid.MainView = Me._gridView
        Me._grid.Name = "GridControll1"
        Me._grid.Size = New System.Drawing.Size(660, 259)
        Me._grid.TabIndex = 0
        Me._grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        'gridView1
        '
        Me._gridView.GridControl = Me._grid
        Me._gridView.GroupPanelText = "DRAG AND DROP THE COLUMN HEADER HERE TO SEARCH AND SLICE UP THE DATA"
        Me._gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "voucherno", Nothing, "")})
        Me._gridView.Name = "gridView1"
        Me._gridView.OptionsCustomization.AllowGroup = False
        Me._gridView.OptionsNavigation.EnterMoveNextColumn = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        'CLOSE_BUTTON
        '
        Me._okButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._okButton.BackColor = System.Drawing.SystemColors.Control
        Me._okButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._okButton.Image = ImageResources.close
        Me._okButton.Location = New System.Drawing.Point(12, 276)
        Me._okButton.Name = "CLOSE_BUTTON"
        Me._okButton.Size = New System.Drawing.Size(64, 29)
        Me._okButton.TabIndex = 1
        Me._okButton.Text = "CLOSE"
        Me._okButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._okButton.UseVisualStyleBackColor = False
        '
        'SHOW_BUTTON
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.BackColor = System.Drawing.SystemColors.Control
        Me._cancelButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Image = ImageResources.add
        Me._cancelButton.Location = New System.Drawing.Point(82, 276)
        Me._cancelButton.Name = "SHOW_BUTTON"
        Me._cancelButton.Size = New System.Drawing.Size(66, 29)
        Me._cancelButton.TabIndex = 2
        Me._cancelButton.Text = "NEW"
        Me._cancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cancelButton.UseVisualStyleBackColor = False
        '
        'RIGHT_CLICK_MENU
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._fillMenuItem})
        Me._gridContextMenu.Name = "ALTER_DEPT"
        Me._gridContextMenu.Size = New System.Drawing.Size(149, 26)
        '
        'SHOW_EDIT_FORM
        '
        Me._fillMenuItem.Name = "SHOW_EDIT_FORM"
        Me._fillMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._fillMenuItem.Text = "ALTER DETAILS ...."
        '
        'GridForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 311)
        Me.Controls.Add(Me._okButton)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._grid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "PURCHASE ORDER ENTRY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ALTER OUTLET INFO"
        CType(Me._grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        AddHandler Me._gridView.KeyDown, AddressOf Me.btnAdd_KeyDown
        AddHandler _okButton.Click, AddressOf Me.CLOSE_BUTTON_CLICK
        AddHandler _cancelButton.Click, AddressOf Me.SHOW_BUTTON_CLICK
        AddHandler _fillMenuItem.Click, AddressOf Me.SHOW_EDIT_FORM_CLICK
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridForm2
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
        Me._gridControl = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._headerTextBox = New System.Windows.Forms.TextBox()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._sumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        '_gridControl
        '
        Me._gridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridControl.ContextMenuStrip = Me._gridContextMenu
        Me._gridControl.Location = New System.Drawing.Point(12, 32)
        Me._gridControl.LookAndFeel.SkinName = "Visual Studio 2013 Light"
        Me._gridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridControl.MainView = Me._gridView
        Me._gridControl.Name = "GridControl1"
        Me._gridControl.Size = New System.Drawing.Size(776, 406)
        Me._gridControl.TabIndex = 13
        Me._gridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.GridControl = Me._gridControl
        Me._gridView.Name = "View1"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsBehavior.ReadOnly = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        '_headerTextBox
        '
        Me._headerTextBox.BackColor = System.Drawing.Color.Aquamarine
        Me._headerTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._headerTextBox.Enabled = False
        Me._headerTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._headerTextBox.Location = New System.Drawing.Point(78, 5)
        Me._headerTextBox.MaxLength = 20
        Me._headerTextBox.Name = "TextBox17"
        Me._headerTextBox.ReadOnly = True
        Me._headerTextBox.Size = New System.Drawing.Size(116, 23)
        Me._headerTextBox.TabIndex = 136
        Me._headerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_titleLabel
        '
        Me._titleLabel.AutoSize = True
        Me._titleLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._titleLabel.ForeColor = System.Drawing.Color.Black
        Me._titleLabel.Location = New System.Drawing.Point(9, 9)
        Me._titleLabel.Name = "Label18"
        Me._titleLabel.Size = New System.Drawing.Size(63, 14)
        Me._titleLabel.TabIndex = 137
        Me._titleLabel.Text = "No. Verif"
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._sumMenuItem})
        Me._gridContextMenu.Name = "ContextMenuStrip1"
        Me._gridContextMenu.Size = New System.Drawing.Size(229, 48)
        '
        '_sumMenuItem
        '
        Me._sumMenuItem.Name = "HapusToolStripMenuItem"
        Me._sumMenuItem.Size = New System.Drawing.Size(228, 22)
        Me._sumMenuItem.Text = "Hapus"
        '
        'GridForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me._headerTextBox)
        Me.Controls.Add(Me._titleLabel)
        Me.Controls.Add(Me._gridControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "GridForm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XTRANSPORT MANAGEMENT - DETAIL PEMBERANGKATAN"
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _gridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _headerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _sumMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

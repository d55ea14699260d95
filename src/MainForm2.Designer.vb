<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm2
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
        Me._gridControl = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me._keyLabel = New System.Windows.Forms.Label()
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_gridControl
        '
        Me._gridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._gridControl.Location = New System.Drawing.Point(12, 32)
        Me._gridControl.LookAndFeel.SkinName = "McSkin"
        Me._gridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me._gridControl.MainView = Me._gridView
        Me._gridControl.Name = "_gridControl"
        Me._gridControl.Size = New System.Drawing.Size(776, 406)
        Me._gridControl.TabIndex = 13
        Me._gridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.GridControl = Me._gridControl
        Me._gridView.Name = "_gridView"
        Me._gridView.OptionsBehavior.Editable = False
        Me._gridView.OptionsBehavior.ReadOnly = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        '_codeTextBox
        '
        Me._codeTextBox.BackColor = System.Drawing.Color.Aquamarine
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Enabled = False
        Me._codeTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(78, 5)
        Me._codeTextBox.MaxLength = 20
        Me._codeTextBox.Name = "_codeTextBox"
        Me._codeTextBox.ReadOnly = True
        Me._codeTextBox.Size = New System.Drawing.Size(116, 23)
        Me._codeTextBox.TabIndex = 136
        Me._codeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_titleLabel
        '
        Me._titleLabel.AutoSize = True
        Me._titleLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._titleLabel.ForeColor = System.Drawing.Color.Black
        Me._titleLabel.Location = New System.Drawing.Point(9, 9)
        Me._titleLabel.Name = "_titleLabel"
        Me._titleLabel.Size = New System.Drawing.Size(63, 14)
        Me._titleLabel.TabIndex = 137
        Me._titleLabel.Text = "A S B O B I:"
        '
        '_keyLabel
        '
        Me._keyLabel.AutoSize = True
        Me._keyLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._keyLabel.ForeColor = System.Drawing.Color.Black
        Me._keyLabel.Location = New System.Drawing.Point(252, 9)
        Me._keyLabel.Name = "_keyLabel"
        Me._keyLabel.Size = New System.Drawing.Size(28, 14)
        Me._keyLabel.TabIndex = 138
        Me._keyLabel.Text = "$30"
        Me._keyLabel.Visible = False
        '
        'MainForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me._keyLabel)
        Me.Controls.Add(Me._codeTextBox)
        Me.Controls.Add(Me._titleLabel)
        Me.Controls.Add(Me._gridControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "MainForm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asbob Qo'shish Ro'yxat"
        CType(Me._gridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents _gridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _keyLabel As System.Windows.Forms.Label
End Class

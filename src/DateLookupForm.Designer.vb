<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateLookupForm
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
        Me._okButton = New System.Windows.Forms.Button()
        Me._cancelButton = New System.Windows.Forms.Button()
        Me._lookUpLabel = New System.Windows.Forms.Label()
        Me._lookUpEdit = New DevExpress.XtraEditors.LookUpEdit()
        Me._dateEdit = New DevExpress.XtraEditors.DateEdit()
        Me._dateLabel = New System.Windows.Forms.Label()
        Me._hiddenValueLabel = New System.Windows.Forms.Label()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        CType(Me._lookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dateEdit.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dateEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_okButton
        '
        Me._okButton.BackColor = System.Drawing.SystemColors.Control
        Me._okButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._okButton.Image = ImageResources.print
        Me._okButton.Location = New System.Drawing.Point(84, 94)
        Me._okButton.Name = "btnPrint"
        Me._okButton.Size = New System.Drawing.Size(64, 29)
        Me._okButton.TabIndex = 3
        Me._okButton.Text = "&Print"
        Me._okButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._okButton.UseVisualStyleBackColor = False
        '
        '_cancelButton
        '
        Me._cancelButton.BackColor = System.Drawing.SystemColors.Control
        Me._cancelButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cancelButton.Image = CType(ImageResources.cross, System.Drawing.Image)
        Me._cancelButton.Location = New System.Drawing.Point(152, 94)
        Me._cancelButton.Name = "btnExit"
        Me._cancelButton.Size = New System.Drawing.Size(66, 29)
        Me._cancelButton.TabIndex = 4
        Me._cancelButton.Text = "Close"
        Me._cancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cancelButton.UseVisualStyleBackColor = False
        '
        '_lookUpLabel
        '
        Me._lookUpLabel.AutoSize = True
        Me._lookUpLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lookUpLabel.ForeColor = System.Drawing.Color.Black
        Me._lookUpLabel.Location = New System.Drawing.Point(14, 67)
        Me._lookUpLabel.Name = "Label1"
        Me._lookUpLabel.Size = New System.Drawing.Size(46, 18)
        Me._lookUpLabel.TabIndex = 306
        Me._lookUpLabel.Text = "Buyer"
        '
        '_lookUpEdit
        '
        Me._lookUpEdit.EnterMoveNextControl = True
        Me._lookUpEdit.Location = New System.Drawing.Point(84, 64)
        Me._lookUpEdit.Name = "leItemName"
        Me._lookUpEdit.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me._lookUpEdit.Properties.Appearance.Options.UseFont = True
        Me._lookUpEdit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me._lookUpEdit.Properties.AppearanceDropDown.Options.UseFont = True
        Me._lookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._lookUpEdit.Properties.LookAndFeel.SkinName = "Blue"
        Me._lookUpEdit.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._lookUpEdit.Properties.NullText = ""
        Me._lookUpEdit.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me._lookUpEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me._lookUpEdit.Size = New System.Drawing.Size(187, 24)
        Me._lookUpEdit.TabIndex = 2
        Me._lookUpEdit.Tag = "AC"
        '
        '_dateEdit
        '
        Me._dateEdit.EditValue = New Date(2022, 6, 16, 15, 26, 4, 0)
        Me._dateEdit.Location = New System.Drawing.Point(84, 37)
        Me._dateEdit.Name = "deStockDate"
        Me._dateEdit.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.75!)
        Me._dateEdit.Properties.Appearance.Options.UseFont = True
        Me._dateEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._dateEdit.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me._dateEdit.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me._dateEdit.Size = New System.Drawing.Size(123, 22)
        Me._dateEdit.TabIndex = 1
        Me._dateEdit.TabStop = False
        '
        '_dateLabel
        '
        Me._dateLabel.AutoSize = True
        Me._dateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateLabel.ForeColor = System.Drawing.Color.Black
        Me._dateLabel.Location = New System.Drawing.Point(14, 39)
        Me._dateLabel.Name = "Label2"
        Me._dateLabel.Size = New System.Drawing.Size(36, 18)
        Me._dateLabel.TabIndex = 308
        Me._dateLabel.Text = "Date"
        '
        '_hiddenValueLabel
        '
        Me._hiddenValueLabel.AutoSize = True
        Me._hiddenValueLabel.Location = New System.Drawing.Point(224, 102)
        Me._hiddenValueLabel.Name = "lblRow"
        Me._hiddenValueLabel.Size = New System.Drawing.Size(29, 13)
        Me._hiddenValueLabel.TabIndex = 328
        Me._hiddenValueLabel.Text = "Label"
        Me._hiddenValueLabel.Visible = False
        '
        '_codeTextBox
        '
        Me._codeTextBox.BackColor = System.Drawing.Color.MistyRose
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(84, 8)
        Me._codeTextBox.MaxLength = 20
        Me._codeTextBox.Name = "teCode"
        Me._codeTextBox.ReadOnly = True
        Me._codeTextBox.Size = New System.Drawing.Size(187, 23)
        Me._codeTextBox.TabIndex = 0
        Me._codeTextBox.TabStop = False
        Me._codeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        Me._codeLabel.Location = New System.Drawing.Point(14, 10)
        Me._codeLabel.Name = "Label3"
        Me._codeLabel.Size = New System.Drawing.Size(53, 18)
        Me._codeLabel.TabIndex = 330
        Me._codeLabel.Text = "No SPK"
        '
        'ReportCr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 161)
        Me.Controls.Add(Me._codeTextBox)
        Me.Controls.Add(Me._codeLabel)
        Me.Controls.Add(Me._hiddenValueLabel)
        Me.Controls.Add(Me._dateEdit)
        Me.Controls.Add(Me._dateLabel)
        Me.Controls.Add(Me._lookUpLabel)
        Me.Controls.Add(Me._lookUpEdit)
        Me.Controls.Add(Me._okButton)
        Me.Controls.Add(Me._cancelButton)
        Me.MaximizeBox = False
        Me.Name = "ReportCr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Purchase"
        CType(Me._lookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dateEdit.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dateEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me._okButton.Click, AddressOf Me.btnPrint_Click
        AddHandler Me._cancelButton.Click, AddressOf Me.btnExit_Click
        AddHandler Me._lookUpEdit.Enter, AddressOf Me.leItemName_Enter
        AddHandler Me._lookUpEdit.KeyPress, AddressOf Me.ReportCr_KeyPress
        AddHandler Me._dateEdit.KeyPress, AddressOf Me.ReportCr_KeyPress
        AddHandler Me._codeTextBox.KeyPress, AddressOf Me.ReportCr_KeyPress
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend _okButton As System.Windows.Forms.Button
    Friend _cancelButton As System.Windows.Forms.Button
    Friend _lookUpLabel As System.Windows.Forms.Label
    Friend _lookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend _dateEdit As DevExpress.XtraEditors.DateEdit
    Friend _dateLabel As System.Windows.Forms.Label
    Friend _hiddenValueLabel As System.Windows.Forms.Label
    Friend _codeTextBox As System.Windows.Forms.TextBox
    Friend _codeLabel As System.Windows.Forms.Label
End Class

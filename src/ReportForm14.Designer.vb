<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm14
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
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
        Me._exportButton = New System.Windows.Forms.Button()
        Me._closeButton = New System.Windows.Forms.Button()
        Me._filterPanel = New System.Windows.Forms.Panel()
        Me._firstCodeLabel = New System.Windows.Forms.Label()
        Me._secondCodeLabel = New System.Windows.Forms.Label()
        Me._secondCodeBox = New System.Windows.Forms.TextBox()
        Me._firstCodeBox = New System.Windows.Forms.TextBox()
        Me._ownerLabel = New System.Windows.Forms.Label()
        Me._ownerBox = New System.Windows.Forms.TextBox()
        Me._nameLabel = New System.Windows.Forms.Label()
        Me._nameBox = New System.Windows.Forms.TextBox()
        Me._toLabel = New System.Windows.Forms.Label()
        Me._fromLabel = New System.Windows.Forms.Label()
        Me._toDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._fromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._searchButton = New System.Windows.Forms.Button()
        Me._reportGrid = New DevExpress.XtraGrid.GridControl()
        Me._reportView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._gridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._filterPanel.SuspendLayout()
        CType(Me._reportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._reportView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        '_exportButton
        '
        Me._exportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._exportButton.BackColor = System.Drawing.SystemColors.Control
        Me._exportButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._exportButton.Image = ImageResources.eksport
        Me._exportButton.Location = New System.Drawing.Point(913, 12)
        Me._exportButton.Name = "btnexcel"
        Me._exportButton.Size = New System.Drawing.Size(75, 29)
        Me._exportButton.TabIndex = 8
        Me._exportButton.Text = "XLSX"
        Me._exportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._exportButton.UseVisualStyleBackColor = False
        '
        '_closeButton
        '
        Me._closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._closeButton.BackColor = System.Drawing.SystemColors.Control
        Me._closeButton.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Image = ImageResources.del
        Me._closeButton.Location = New System.Drawing.Point(994, 12)
        Me._closeButton.Name = "btnclose"
        Me._closeButton.Size = New System.Drawing.Size(72, 29)
        Me._closeButton.TabIndex = 9
        Me._closeButton.Text = "CLOSE"
        Me._closeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._closeButton.UseVisualStyleBackColor = False
        '
        '_filterPanel
        '
        Me._filterPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._filterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._filterPanel.Controls.Add(Me._firstCodeLabel)
        Me._filterPanel.Controls.Add(Me._secondCodeLabel)
        Me._filterPanel.Controls.Add(Me._secondCodeBox)
        Me._filterPanel.Controls.Add(Me._firstCodeBox)
        Me._filterPanel.Controls.Add(Me._ownerLabel)
        Me._filterPanel.Controls.Add(Me._ownerBox)
        Me._filterPanel.Controls.Add(Me._nameLabel)
        Me._filterPanel.Controls.Add(Me._nameBox)
        Me._filterPanel.Controls.Add(Me._toLabel)
        Me._filterPanel.Controls.Add(Me._fromLabel)
        Me._filterPanel.Controls.Add(Me._toDatePicker)
        Me._filterPanel.Controls.Add(Me._fromDatePicker)
        Me._filterPanel.Controls.Add(Me._exportButton)
        Me._filterPanel.Controls.Add(Me._closeButton)
        Me._filterPanel.Controls.Add(Me._searchButton)
        Me._filterPanel.Location = New System.Drawing.Point(10, 7)
        Me._filterPanel.Name = "Panel_Kiri"
        Me._filterPanel.Size = New System.Drawing.Size(1074, 50)
        Me._filterPanel.TabIndex = 0
        '
        '_firstCodeLabel
        '
        Me._firstCodeLabel.AutoSize = True
        Me._firstCodeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._firstCodeLabel.ForeColor = System.Drawing.Color.Black
        Me._firstCodeLabel.Location = New System.Drawing.Point(199, 4)
        Me._firstCodeLabel.Name = "lbl2"
        Me._firstCodeLabel.Size = New System.Drawing.Size(44, 13)
        Me._firstCodeLabel.TabIndex = 172
        Me._firstCodeLabel.Text = "OS No :"
        '
        '_secondCodeLabel
        '
        Me._secondCodeLabel.AutoSize = True
        Me._secondCodeLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondCodeLabel.ForeColor = System.Drawing.Color.Black
        Me._secondCodeLabel.Location = New System.Drawing.Point(269, 4)
        Me._secondCodeLabel.Name = "lbl1"
        Me._secondCodeLabel.Size = New System.Drawing.Size(46, 13)
        Me._secondCodeLabel.TabIndex = 171
        Me._secondCodeLabel.Text = "SJ. No :"
        '
        '_secondCodeBox
        '
        Me._secondCodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._secondCodeBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondCodeBox.Location = New System.Drawing.Point(272, 20)
        Me._secondCodeBox.MaxLength = 50
        Me._secondCodeBox.Name = "txt2"
        Me._secondCodeBox.Size = New System.Drawing.Size(66, 21)
        Me._secondCodeBox.TabIndex = 3
        '
        '_firstCodeBox
        '
        Me._firstCodeBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._firstCodeBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._firstCodeBox.Location = New System.Drawing.Point(202, 20)
        Me._firstCodeBox.MaxLength = 50
        Me._firstCodeBox.Name = "txt1"
        Me._firstCodeBox.Size = New System.Drawing.Size(66, 21)
        Me._firstCodeBox.TabIndex = 2
        '
        '_ownerLabel
        '
        Me._ownerLabel.AutoSize = True
        Me._ownerLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerLabel.ForeColor = System.Drawing.Color.Black
        Me._ownerLabel.Location = New System.Drawing.Point(510, 4)
        Me._ownerLabel.Name = "lbl6"
        Me._ownerLabel.Size = New System.Drawing.Size(63, 13)
        Me._ownerLabel.TabIndex = 168
        Me._ownerLabel.Text = "Keterangan :"
        '
        '_ownerBox
        '
        Me._ownerBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._ownerBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ownerBox.Location = New System.Drawing.Point(513, 20)
        Me._ownerBox.MaxLength = 50
        Me._ownerBox.Name = "txt6"
        Me._ownerBox.Size = New System.Drawing.Size(159, 21)
        Me._ownerBox.TabIndex = 5
        '
        '_nameLabel
        '
        Me._nameLabel.AutoSize = True
        Me._nameLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameLabel.ForeColor = System.Drawing.Color.Black
        Me._nameLabel.Location = New System.Drawing.Point(339, 4)
        Me._nameLabel.Name = "lbl5"
        Me._nameLabel.Size = New System.Drawing.Size(66, 13)
        Me._nameLabel.TabIndex = 160
        Me._nameLabel.Text = "Nopol. No :"
        '
        '_nameBox
        '
        Me._nameBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._nameBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._nameBox.Location = New System.Drawing.Point(342, 20)
        Me._nameBox.MaxLength = 50
        Me._nameBox.Name = "txt5"
        Me._nameBox.Size = New System.Drawing.Size(167, 21)
        Me._nameBox.TabIndex = 4
        '
        '_toLabel
        '
        Me._toLabel.AutoSize = True
        Me._toLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toLabel.ForeColor = System.Drawing.Color.Black
        Me._toLabel.Location = New System.Drawing.Point(102, 4)
        Me._toLabel.Name = "lbl4"
        Me._toLabel.Size = New System.Drawing.Size(20, 13)
        Me._toLabel.TabIndex = 104
        Me._toLabel.Text = "To"
        '
        '_fromLabel
        '
        Me._fromLabel.AutoSize = True
        Me._fromLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromLabel.ForeColor = System.Drawing.Color.Black
        Me._fromLabel.Location = New System.Drawing.Point(5, 4)
        Me._fromLabel.Name = "lblresetfilter"
        Me._fromLabel.Size = New System.Drawing.Size(36, 13)
        Me._fromLabel.TabIndex = 103
        Me._fromLabel.Text = "Date :"
        '
        '_toDatePicker
        '
        Me._toDatePicker.CustomFormat = "dd/MM/yy"
        Me._toDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._toDatePicker.Location = New System.Drawing.Point(105, 20)
        Me._toDatePicker.Name = "txt4"
        Me._toDatePicker.Size = New System.Drawing.Size(93, 21)
        Me._toDatePicker.TabIndex = 1
        '
        '_fromDatePicker
        '
        Me._fromDatePicker.CustomFormat = "dd/MM/yy"
        Me._fromDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._fromDatePicker.Location = New System.Drawing.Point(8, 20)
        Me._fromDatePicker.Name = "DateTimePickerFrom"
        Me._fromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me._fromDatePicker.TabIndex = 0
        '
        '_searchButton
        '
        Me._searchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._searchButton.BackColor = System.Drawing.SystemColors.Control
        Me._searchButton.Font = New System.Drawing.Font("Bitstream Vera Sans Mono", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchButton.Image = ImageResources.bentuk_tabel
        Me._searchButton.Location = New System.Drawing.Point(828, 12)
        Me._searchButton.Name = "btnlist"
        Me._searchButton.Size = New System.Drawing.Size(79, 29)
        Me._searchButton.TabIndex = 6
        Me._searchButton.Text = "ENTRY"
        Me._searchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._searchButton.UseVisualStyleBackColor = False
        '
        '_reportGrid
        '
        Me._reportGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._reportGrid.ContextMenuStrip = Me._gridMenu
        Me._reportGrid.Location = New System.Drawing.Point(10, 63)
        Me._reportGrid.LookAndFeel.SkinName = "Blue"
        Me._reportGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._reportGrid.MainView = Me._reportView
        Me._reportGrid.Name = "GC_Entry"
        Me._reportGrid.Size = New System.Drawing.Size(1074, 570)
        Me._reportGrid.TabIndex = 13
        Me._reportGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._reportView})
        '
        '_reportView
        '
        Me._reportView.Appearance.FooterPanel.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me._reportView.Appearance.FooterPanel.Options.UseFont = True
        Me._reportView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me._reportView.Appearance.HeaderPanel.Options.UseFont = True
        Me._reportView.Appearance.Row.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me._reportView.Appearance.Row.Options.UseFont = True
        Me._reportView.GridControl = Me._reportGrid
        Me._reportView.Name = "GridView1"
        Me._reportView.OptionsBehavior.Editable = False
        Me._reportView.OptionsBehavior.ReadOnly = True
        Me._reportView.OptionsLayout.Columns.StoreAllOptions = True
        Me._reportView.OptionsView.ShowAutoFilterRow = True
        Me._reportView.OptionsView.ShowFooter = True
        Me._reportView.OptionsView.ShowGroupPanel = False
        '
        '_gridMenu
        '
        Me._gridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._exportMenuItem})
        Me._gridMenu.Name = "ContextMenuStrip_GC"
        Me._gridMenu.Size = New System.Drawing.Size(138, 26)
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "CopyflTextToolStripMenuItem"
        Me._exportMenuItem.Size = New System.Drawing.Size(180, 22)
        Me._exportMenuItem.Text = "Export To Excell"
        '
        'ReportForm14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 645)
        Me.Controls.Add(Me._reportGrid)
        Me.Controls.Add(Me._filterPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "ReportForm14"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ENTRY CONTAINER"
        Me._filterPanel.ResumeLayout(False)
        Me._filterPanel.PerformLayout()
        CType(Me._reportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._reportView, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents _exportButton As System.Windows.Forms.Button
    Friend WithEvents _closeButton As System.Windows.Forms.Button
    Friend WithEvents _filterPanel As System.Windows.Forms.Panel
    Friend WithEvents _searchButton As System.Windows.Forms.Button
    Friend WithEvents _toLabel As System.Windows.Forms.Label
    Friend WithEvents _fromLabel As System.Windows.Forms.Label
    Friend WithEvents _toDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _fromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _nameBox As System.Windows.Forms.TextBox
    Friend WithEvents _ownerLabel As System.Windows.Forms.Label
    Friend WithEvents _ownerBox As System.Windows.Forms.TextBox
    Friend WithEvents _firstCodeLabel As System.Windows.Forms.Label
    Friend WithEvents _secondCodeLabel As System.Windows.Forms.Label
    Friend WithEvents _secondCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents _firstCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents _reportGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _reportView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _gridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _exportMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

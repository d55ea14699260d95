<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm17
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm17))
        Me.ResultGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DetailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.EndDateLabel = New System.Windows.Forms.Label()
        Me.StartDateLabel = New System.Windows.Forms.Label()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.StatusComboBox = New System.Windows.Forms.ComboBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SearchButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ReportButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ProductLabel = New System.Windows.Forms.Label()
        Me.ProductComboBox = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.FirstCodeTextBox = New System.Windows.Forms.TextBox()
        Me.FirstCodeLabel = New System.Windows.Forms.Label()
        Me.LastCodeTextBox = New System.Windows.Forms.TextBox()
        Me.LastCodeLabel = New System.Windows.Forms.Label()
        Me.PrintButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.ResultView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductComboBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ResultGrid
        '
        Me.ResultGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResultGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ResultGrid.Location = New System.Drawing.Point(9, 85)
        Me.ResultGrid.LookAndFeel.SkinName = "Office 2013 Light Gray"
        Me.ResultGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ResultGrid.MainView = Me.ResultView
        Me.ResultGrid.Name = "grdList"
        Me.ResultGrid.Size = New System.Drawing.Size(1116, 464)
        Me.ResultGrid.TabIndex = 11
        Me.ResultGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ResultView})
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailMenuItem})
        Me.GridContextMenu.Name = "ContextMenuStrip1"
        Me.GridContextMenu.Size = New System.Drawing.Size(138, 26)
        '
        'DetailMenuItem
        '
        Me.DetailMenuItem.Name = "mnuDelete"
        Me.DetailMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.DetailMenuItem.Text = "Delete"
        '
        'ResultView
        '
        Me.ResultView.GridControl = Me.ResultGrid
        Me.ResultView.Name = "grdV"
        Me.ResultView.OptionsBehavior.Editable = False
        Me.ResultView.OptionsBehavior.ReadOnly = True
        Me.ResultView.OptionsLayout.Columns.StoreAllOptions = True
        Me.ResultView.OptionsView.ShowFooter = True
        Me.ResultView.OptionsView.ShowGroupPanel = False
        '
        'EndDateLabel
        '
        Me.EndDateLabel.AutoSize = True
        Me.EndDateLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDateLabel.ForeColor = System.Drawing.Color.Black
        Me.EndDateLabel.Location = New System.Drawing.Point(97, 10)
        Me.EndDateLabel.Name = "Label1"
        Me.EndDateLabel.Size = New System.Drawing.Size(44, 14)
        Me.EndDateLabel.TabIndex = 104
        Me.EndDateLabel.Text = "End date"
        '
        'StartDateLabel
        '
        Me.StartDateLabel.AutoSize = True
        Me.StartDateLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDateLabel.ForeColor = System.Drawing.Color.Black
        Me.StartDateLabel.Location = New System.Drawing.Point(6, 10)
        Me.StartDateLabel.Name = "lbl"
        Me.StartDateLabel.Size = New System.Drawing.Size(59, 14)
        Me.StartDateLabel.TabIndex = 103
        Me.StartDateLabel.Text = "From date"
        '
        'EndDatePicker
        '
        Me.EndDatePicker.CustomFormat = "dd-MMM-yy"
        Me.EndDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(100, 27)
        Me.EndDatePicker.Name = "ToDate"
        Me.EndDatePicker.Size = New System.Drawing.Size(87, 21)
        Me.EndDatePicker.TabIndex = 1
        '
        'StartDatePicker
        '
        Me.StartDatePicker.CustomFormat = "dd-MMM-yy"
        Me.StartDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(9, 27)
        Me.StartDatePicker.Name = "FromDate"
        Me.StartDatePicker.Size = New System.Drawing.Size(87, 21)
        Me.StartDatePicker.TabIndex = 0
        '
        'TypeComboBox
        '
        Me.TypeComboBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"All", "Cty", "Hanoi", "HCM"})
        Me.TypeComboBox.Location = New System.Drawing.Point(191, 27)
        Me.TypeComboBox.Name = "cmbBranch"
        Me.TypeComboBox.Size = New System.Drawing.Size(78, 21)
        Me.TypeComboBox.TabIndex = 3
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeLabel.ForeColor = System.Drawing.Color.Black
        Me.TypeLabel.Location = New System.Drawing.Point(188, 10)
        Me.TypeLabel.Name = "Label2"
        Me.TypeLabel.Size = New System.Drawing.Size(68, 14)
        Me.TypeLabel.TabIndex = 377
        Me.TypeLabel.Text = "Department"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(421, 27)
        Me.CodeTextBox.MaxLength = 20
        Me.CodeTextBox.Name = "txtReliability"
        Me.CodeTextBox.Size = New System.Drawing.Size(62, 21)
        Me.CodeTextBox.TabIndex = 2
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        Me.CodeLabel.Location = New System.Drawing.Point(418, 10)
        Me.CodeLabel.Name = "Label3"
        Me.CodeLabel.Size = New System.Drawing.Size(58, 14)
        Me.CodeLabel.TabIndex = 376
        Me.CodeLabel.Text = "Reliability"
        '
        'StatusComboBox
        '
        Me.StatusComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusComboBox.FormattingEnabled = True
        Me.StatusComboBox.Items.AddRange(New Object() {"All", "Sales team", "Marketting team"})
        Me.StatusComboBox.Location = New System.Drawing.Point(706, 27)
        Me.StatusComboBox.Name = "cmbActivity"
        Me.StatusComboBox.Size = New System.Drawing.Size(160, 21)
        Me.StatusComboBox.TabIndex = 7
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(703, 10)
        Me.StatusLabel.Name = "Label4"
        Me.StatusLabel.Size = New System.Drawing.Size(49, 14)
        Me.StatusLabel.TabIndex = 379
        Me.StatusLabel.Text = "Activity"
        '
        'SearchButton
        '
        Me.SearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SearchButton.Appearance.Options.UseFont = True
        Me.SearchButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.SearchButton.ImageOptions.Image = CType(resources.GetObject("btnAdd.ImageOptions.Image"), System.Drawing.Image)
        Me.SearchButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SearchButton.Location = New System.Drawing.Point(942, 23)
        Me.SearchButton.Name = "btnAdd"
        Me.SearchButton.Size = New System.Drawing.Size(63, 25)
        Me.SearchButton.TabIndex = 12
        Me.SearchButton.Text = "Add"
        '
        'ReportButton
        '
        Me.ReportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ReportButton.Appearance.Options.UseFont = True
        Me.ReportButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.ReportButton.ImageOptions.Image = CType(resources.GetObject("btnUpdate.ImageOptions.Image"), System.Drawing.Image)
        Me.ReportButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.ReportButton.Location = New System.Drawing.Point(870, 23)
        Me.ReportButton.Name = "btnUpdate"
        Me.ReportButton.Size = New System.Drawing.Size(68, 25)
        Me.ReportButton.TabIndex = 10
        Me.ReportButton.Text = "Update"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CloseButton.Appearance.Options.UseFont = True
        Me.CloseButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.CloseButton.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.CloseButton.Location = New System.Drawing.Point(1067, 23)
        Me.CloseButton.Name = "btnDelete"
        Me.CloseButton.Size = New System.Drawing.Size(58, 25)
        Me.CloseButton.TabIndex = 14
        Me.CloseButton.Text = "Delete"
        '
        'ProductLabel
        '
        Me.ProductLabel.AutoSize = True
        Me.ProductLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.ForeColor = System.Drawing.Color.Black
        Me.ProductLabel.Location = New System.Drawing.Point(270, 10)
        Me.ProductLabel.Name = "Label5"
        Me.ProductLabel.Size = New System.Drawing.Size(59, 14)
        Me.ProductLabel.TabIndex = 381
        Me.ProductLabel.Text = "Branch(*)"
        '
        'ProductComboBox
        '
        Me.ProductComboBox.Location = New System.Drawing.Point(273, 26)
        Me.ProductComboBox.Name = "cboType"
        Me.ProductComboBox.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductComboBox.Properties.Appearance.Options.UseFont = True
        Me.ProductComboBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ProductComboBox.Properties.IncrementalSearch = True
        Me.ProductComboBox.Properties.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.ProductComboBox.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProductComboBox.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.ProductComboBox.Size = New System.Drawing.Size(144, 22)
        Me.ProductComboBox.TabIndex = 4
        '
        'FirstCodeTextBox
        '
        Me.FirstCodeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstCodeTextBox.Location = New System.Drawing.Point(488, 27)
        Me.FirstCodeTextBox.MaxLength = 20
        Me.FirstCodeTextBox.Name = "TextBox1"
        Me.FirstCodeTextBox.Size = New System.Drawing.Size(106, 21)
        Me.FirstCodeTextBox.TabIndex = 5
        '
        'FirstCodeLabel
        '
        Me.FirstCodeLabel.AutoSize = True
        Me.FirstCodeLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.FirstCodeLabel.Location = New System.Drawing.Point(485, 9)
        Me.FirstCodeLabel.Name = "Label6"
        Me.FirstCodeLabel.Size = New System.Drawing.Size(54, 14)
        Me.FirstCodeLabel.TabIndex = 383
        Me.FirstCodeLabel.Text = "Decl.No."
        '
        'LastCodeTextBox
        '
        Me.LastCodeTextBox.Font = New System.Drawing.Font("Mistral", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastCodeTextBox.Location = New System.Drawing.Point(599, 27)
        Me.LastCodeTextBox.MaxLength = 20
        Me.LastCodeTextBox.Name = "TextBox2"
        Me.LastCodeTextBox.Size = New System.Drawing.Size(103, 21)
        Me.LastCodeTextBox.TabIndex = 6
        '
        'LastCodeLabel
        '
        Me.LastCodeLabel.AutoSize = True
        Me.LastCodeLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.LastCodeLabel.Location = New System.Drawing.Point(596, 10)
        Me.LastCodeLabel.Name = "Label7"
        Me.LastCodeLabel.Size = New System.Drawing.Size(63, 14)
        Me.LastCodeLabel.TabIndex = 385
        Me.LastCodeLabel.Text = "MAWB No."
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.Appearance.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.PrintButton.Appearance.Options.UseFont = True
        Me.PrintButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.PrintButton.ImageOptions.Image = CType(resources.GetObject("btnsRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.PrintButton.Location = New System.Drawing.Point(1009, 23)
        Me.PrintButton.Name = "btnsRefresh"
        Me.PrintButton.Size = New System.Drawing.Size(54, 25)
        Me.PrintButton.TabIndex = 13
        Me.PrintButton.Text = "Refresh"
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(100, 54)
        Me.DescriptionTextBox.MaxLength = 20
        Me.DescriptionTextBox.Name = "txtDeclarationUnClear"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(383, 21)
        Me.DescriptionTextBox.TabIndex = 8
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.DescriptionLabel.Location = New System.Drawing.Point(6, 57)
        Me.DescriptionLabel.Name = "Label8"
        Me.DescriptionLabel.Size = New System.Drawing.Size(67, 14)
        Me.DescriptionLabel.TabIndex = 387
        Me.DescriptionLabel.Text = "Without-BS"
        '
        'NoteTextBox
        '
        Me.NoteTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(599, 54)
        Me.NoteTextBox.MaxLength = 20
        Me.NoteTextBox.Name = "TextBox4"
        Me.NoteTextBox.Size = New System.Drawing.Size(267, 21)
        Me.NoteTextBox.TabIndex = 9
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Black
        Me.NoteLabel.Location = New System.Drawing.Point(485, 57)
        Me.NoteLabel.Name = "Label9"
        Me.NoteLabel.Size = New System.Drawing.Size(91, 14)
        Me.NoteLabel.TabIndex = 389
        Me.NoteLabel.Text = "Booking Number"
        '
        'ReportForm17
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1134, 561)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.NoteTextBox)
        Me.Controls.Add(Me.DescriptionTextBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.LastCodeTextBox)
        Me.Controls.Add(Me.LastCodeLabel)
        Me.Controls.Add(Me.FirstCodeTextBox)
        Me.Controls.Add(Me.FirstCodeLabel)
        Me.Controls.Add(Me.ProductLabel)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ReportButton)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.StatusComboBox)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.TypeComboBox)
        Me.Controls.Add(Me.TypeLabel)
        Me.Controls.Add(Me.CodeTextBox)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.EndDateLabel)
        Me.Controls.Add(Me.StartDateLabel)
        Me.Controls.Add(Me.EndDatePicker)
        Me.Controls.Add(Me.StartDatePicker)
        Me.Controls.Add(Me.ResultGrid)
        Me.Controls.Add(Me.ProductComboBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "ReportForm17"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "paRPT"
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.ResultView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductComboBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ResultGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ResultView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents EndDateLabel As System.Windows.Forms.Label
    Friend WithEvents StartDateLabel As System.Windows.Forms.Label
    Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents TypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents StatusComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents SearchButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ReportButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProductLabel As System.Windows.Forms.Label
    Friend WithEvents ProductComboBox As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents FirstCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstCodeLabel As System.Windows.Forms.Label
    Friend WithEvents LastCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LastCodeLabel As System.Windows.Forms.Label
    Friend WithEvents PrintButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DetailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents NoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
End Class

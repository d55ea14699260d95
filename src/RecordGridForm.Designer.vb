<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordGridForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordGridForm))
        Me._exitButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me._dataGrid = New DevExpress.XtraGrid.GridControl()
        Me._gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._statusColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._idColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._codeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._accountTypeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._dateColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._descriptionColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._amountColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._typeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._noteColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._remarkColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me._referenceColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_exitButton
        '
        Me._exitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._exitButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me._exitButton.Appearance.Options.UseFont = True
        Me._exitButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me._exitButton.ImageOptions.Image = CType(resources.GetObject("btn_copy.ImageOptions.Image"), System.Drawing.Image)
        Me._exitButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me._exitButton.Location = New System.Drawing.Point(78, 574)
        Me._exitButton.Name = "btn_copy"
        Me._exitButton.Size = New System.Drawing.Size(60, 25)
        Me._exitButton.TabIndex = 7
        Me._exitButton.Text = "Copy"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("btn_exit.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me._saveButton.Location = New System.Drawing.Point(12, 574)
        Me._saveButton.Name = "btn_exit"
        Me._saveButton.Size = New System.Drawing.Size(60, 25)
        Me._saveButton.TabIndex = 4
        Me._saveButton.Text = "Exit"
        '
        '_dataGrid
        '
        Me._dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._dataGrid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dataGrid.Location = New System.Drawing.Point(12, 12)
        Me._dataGrid.LookAndFeel.SkinName = "Dark Side"
        Me._dataGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me._dataGrid.MainView = Me._gridView
        Me._dataGrid.Name = "SalesDetailGridControl"
        Me._dataGrid.Size = New System.Drawing.Size(960, 557)
        Me._dataGrid.TabIndex = 29
        Me._dataGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._gridView})
        '
        '_gridView
        '
        Me._gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._gridView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gridView.Appearance.Row.Options.UseFont = True
        Me._gridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me._statusColumn, Me._idColumn, Me._codeColumn, Me._accountTypeColumn, Me._dateColumn, Me._descriptionColumn, Me._amountColumn, Me._typeColumn, Me._noteColumn, Me._remarkColumn, Me._referenceColumn})
        Me._gridView.GridControl = Me._dataGrid
        Me._gridView.GroupPanelText = "Order Information"
        Me._gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me._gridView.Name = "SalesDetailGridView"
        Me._gridView.OptionsCustomization.AllowGroup = False
        Me._gridView.OptionsMenu.EnableFooterMenu = False
        Me._gridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me._gridView.OptionsView.ShowAutoFilterRow = True
        Me._gridView.OptionsView.ShowFooter = True
        Me._gridView.OptionsView.ShowGroupPanel = False
        '
        '_statusColumn
        '
        Me._statusColumn.Caption = "Id"
        Me._statusColumn.FieldName = "Id"
        Me._statusColumn.Name = "GridColumn1"
        '
        '_idColumn
        '
        Me._idColumn.Caption = "Name"
        Me._idColumn.FieldName = "Name"
        Me._idColumn.Name = "grc_Name"
        '
        '_codeColumn
        '
        Me._codeColumn.Caption = "Symbol"
        Me._codeColumn.FieldName = "Symbol"
        Me._codeColumn.Name = "grc_InsertCode"
        Me._codeColumn.OptionsColumn.AllowEdit = False
        Me._codeColumn.OptionsColumn.AllowFocus = False
        Me._codeColumn.OptionsColumn.ReadOnly = True
        Me._codeColumn.Visible = True
        Me._codeColumn.VisibleIndex = 0
        '
        '_accountTypeColumn
        '
        Me._accountTypeColumn.Caption = "Account Type"
        Me._accountTypeColumn.FieldName = "AccountType"
        Me._accountTypeColumn.Name = "grc_ItemCode"
        '
        '_dateColumn
        '
        Me._dateColumn.Caption = "Edit Date"
        Me._dateColumn.FieldName = "EditDate"
        Me._dateColumn.Name = "grid_EditDate"
        '
        '_descriptionColumn
        '
        Me._descriptionColumn.Caption = "Order By"
        Me._descriptionColumn.FieldName = "OrderBy"
        Me._descriptionColumn.Name = "GridColumn4"
        '
        '_amountColumn
        '
        Me._amountColumn.Caption = "ItemName"
        Me._amountColumn.FieldName = "ItemName"
        Me._amountColumn.Name = "grid_ItemName"
        Me._amountColumn.OptionsColumn.AllowEdit = False
        Me._amountColumn.OptionsColumn.AllowFocus = False
        Me._amountColumn.OptionsColumn.ReadOnly = True
        Me._amountColumn.Visible = True
        Me._amountColumn.VisibleIndex = 1
        '
        '_typeColumn
        '
        Me._typeColumn.Caption = "Type"
        Me._typeColumn.FieldName = "TypeName"
        Me._typeColumn.Name = "GridColumn2"
        Me._typeColumn.Visible = True
        Me._typeColumn.VisibleIndex = 2
        '
        '_noteColumn
        '
        Me._noteColumn.Caption = "Can_Delete"
        Me._noteColumn.FieldName = "Can_Delete"
        Me._noteColumn.Name = "GridColumn3"
        Me._noteColumn.Visible = True
        Me._noteColumn.VisibleIndex = 3
        '
        '_remarkColumn
        '
        Me._remarkColumn.Caption = "Description"
        Me._remarkColumn.FieldName = "Description"
        Me._remarkColumn.Name = "DescriptionGrid"
        Me._remarkColumn.Visible = True
        Me._remarkColumn.VisibleIndex = 4
        '
        '_referenceColumn
        '
        Me._referenceColumn.Caption = "Insert Date"
        Me._referenceColumn.FieldName = "InsertDate"
        Me._referenceColumn.Name = "grid_InsertDate"
        Me._referenceColumn.Visible = True
        Me._referenceColumn.VisibleIndex = 5
        '
        'RecordGridForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me._dataGrid)
        Me.Controls.Add(Me._exitButton)
        Me.Controls.Add(Me._saveButton)
        Me.Name = "RecordGridForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lookup Form"
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _exitButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _dataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _statusColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _idColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _codeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _accountTypeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _dateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _descriptionColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _amountColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _typeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _noteColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _remarkColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents _referenceColumn As DevExpress.XtraGrid.Columns.GridColumn
End Class

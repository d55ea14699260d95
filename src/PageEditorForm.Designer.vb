<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PageEditorForm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PageGrid = New System.Windows.Forms.DataGridView()
        Me.PageGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PageGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PayButton = New System.Windows.Forms.Button()
        Me.RowCountLabel = New System.Windows.Forms.Label()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.SelectedTotalLabel = New System.Windows.Forms.Label()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.PaymentTab = New System.Windows.Forms.TabPage()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.AvailableLabel = New System.Windows.Forms.Label()
        Me.LimitLabel = New System.Windows.Forms.Label()
        Me.HistoryTab = New System.Windows.Forms.TabPage()
        Me.LoadDetailButton = New System.Windows.Forms.Button()
        Me.DetailGrid = New System.Windows.Forms.DataGridView()
        Me.DevGrid = New DevExpress.XtraGrid.GridControl()
        Me.DevGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DevGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PaymentIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeaderIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenCodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutCodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AmountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalOrderColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DebitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreditColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvailColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderHeaderIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RouteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpendColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NoteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReceivedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PageGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageGridMenu.SuspendLayout()
        Me.MainTabs.SuspendLayout()
        Me.PaymentTab.SuspendLayout()
        Me.HistoryTab.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DevGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DevGridMenu.SuspendLayout()
        CType(Me.DevGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PageGrid
        '
        Me.PageGrid.AllowUserToAddRows = False
        Me.PageGrid.AllowUserToDeleteRows = False
        Me.PageGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.PageGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PageGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.PageGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PageGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OrderHeaderIdColumn, Me.OrderDateColumn, Me.RouteColumn, Me.DateColumn, Me.TaxColumn, Me.SpendColumn, Me.NoteColumn, Me.ReceivedColumn})
        Me.PageGrid.ContextMenuStrip = Me.PageGridMenu
        Me.PageGrid.Location = New System.Drawing.Point(6, 7)
        Me.PageGrid.MultiSelect = False
        Me.PageGrid.Name = "PageGrid"
        Me.PageGrid.RowHeadersWidth = 21
        Me.PageGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.PageGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.PageGrid.Size = New System.Drawing.Size(933, 235)
        Me.PageGrid.TabIndex = 6
        '
        'PageGridMenu
        '
        Me.PageGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PageGridMenuItem})
        Me.PageGridMenu.Name = "PageGridMenu"
        Me.PageGridMenu.Size = New System.Drawing.Size(151, 26)
        '
        'PageGridMenuItem
        '
        Me.PageGridMenuItem.Name = "PageGridMenuItem"
        Me.PageGridMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.PageGridMenuItem.Text = "&Print to Preview"
        '
        'PayButton
        '
        Me.PayButton.BackColor = System.Drawing.SystemColors.Control
        Me.PayButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PayButton.Image = ImageResources.finish_16
        Me.PayButton.Location = New System.Drawing.Point(6, 248)
        Me.PayButton.Name = "PayButton"
        Me.PayButton.Size = New System.Drawing.Size(66, 29)
        Me.PayButton.TabIndex = 5
        Me.PayButton.Text = "&Pay"
        Me.PayButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PayButton.UseVisualStyleBackColor = False
        '
        'RowCountLabel
        '
        Me.RowCountLabel.Font = New System.Drawing.Font("Book Antiqua", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RowCountLabel.ForeColor = System.Drawing.Color.Maroon
        Me.RowCountLabel.Location = New System.Drawing.Point(78, 253)
        Me.RowCountLabel.Name = "RowCountLabel"
        Me.RowCountLabel.Size = New System.Drawing.Size(93, 18)
        Me.RowCountLabel.TabIndex = 117
        Me.RowCountLabel.Text = "0"
        Me.RowCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TotalLabel
        '
        Me.TotalLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotalLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.Blue
        Me.TotalLabel.Location = New System.Drawing.Point(535, 252)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(95, 20)
        Me.TotalLabel.TabIndex = 231
        Me.TotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SelectedTotalLabel
        '
        Me.SelectedTotalLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SelectedTotalLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SelectedTotalLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedTotalLabel.ForeColor = System.Drawing.Color.Blue
        Me.SelectedTotalLabel.Location = New System.Drawing.Point(636, 252)
        Me.SelectedTotalLabel.Name = "SelectedTotalLabel"
        Me.SelectedTotalLabel.Size = New System.Drawing.Size(95, 20)
        Me.SelectedTotalLabel.TabIndex = 232
        Me.SelectedTotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.PaymentTab)
        Me.MainTabs.Controls.Add(Me.HistoryTab)
        Me.MainTabs.Location = New System.Drawing.Point(7, 8)
        Me.MainTabs.Name = "MainTabs"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(953, 311)
        Me.MainTabs.TabIndex = 233
        '
        'PaymentTab
        '
        Me.PaymentTab.Controls.Add(Me.CodeLabel)
        Me.PaymentTab.Controls.Add(Me.AvailableLabel)
        Me.PaymentTab.Controls.Add(Me.LimitLabel)
        Me.PaymentTab.Controls.Add(Me.PageGrid)
        Me.PaymentTab.Controls.Add(Me.SelectedTotalLabel)
        Me.PaymentTab.Controls.Add(Me.RowCountLabel)
        Me.PaymentTab.Controls.Add(Me.TotalLabel)
        Me.PaymentTab.Controls.Add(Me.PayButton)
        Me.PaymentTab.Location = New System.Drawing.Point(4, 22)
        Me.PaymentTab.Name = "PaymentTab"
        Me.PaymentTab.Padding = New System.Windows.Forms.Padding(3)
        Me.PaymentTab.Size = New System.Drawing.Size(945, 285)
        Me.PaymentTab.TabIndex = 0
        Me.PaymentTab.Text = "Total Payment"
        Me.PaymentTab.UseVisualStyleBackColor = True
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Nirmala UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Maroon
        Me.CodeLabel.Location = New System.Drawing.Point(261, 256)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(78, 13)
        Me.CodeLabel.TabIndex = 235
        Me.CodeLabel.Text = "Total Billing :"
        Me.CodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CodeLabel.Visible = False
        '
        'AvailableLabel
        '
        Me.AvailableLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AvailableLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AvailableLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvailableLabel.ForeColor = System.Drawing.Color.Blue
        Me.AvailableLabel.Location = New System.Drawing.Point(340, 252)
        Me.AvailableLabel.Name = "AvailableLabel"
        Me.AvailableLabel.Size = New System.Drawing.Size(95, 20)
        Me.AvailableLabel.TabIndex = 234
        Me.AvailableLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LimitLabel
        '
        Me.LimitLabel.AutoSize = True
        Me.LimitLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitLabel.ForeColor = System.Drawing.Color.Maroon
        Me.LimitLabel.Location = New System.Drawing.Point(160, 258)
        Me.LimitLabel.Name = "LimitLabel"
        Me.LimitLabel.Size = New System.Drawing.Size(80, 13)
        Me.LimitLabel.TabIndex = 233
        Me.LimitLabel.Text = "Total Billing :"
        Me.LimitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LimitLabel.Visible = False
        '
        'HistoryTab
        '
        Me.HistoryTab.Controls.Add(Me.LoadDetailButton)
        Me.HistoryTab.Controls.Add(Me.DetailGrid)
        Me.HistoryTab.Location = New System.Drawing.Point(4, 22)
        Me.HistoryTab.Name = "HistoryTab"
        Me.HistoryTab.Padding = New System.Windows.Forms.Padding(3)
        Me.HistoryTab.Size = New System.Drawing.Size(945, 285)
        Me.HistoryTab.TabIndex = 1
        Me.HistoryTab.Text = "History Pay"
        Me.HistoryTab.UseVisualStyleBackColor = True
        '
        'LoadDetailButton
        '
        Me.LoadDetailButton.BackColor = System.Drawing.SystemColors.Control
        Me.LoadDetailButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadDetailButton.Image = ImageResources.cancel_16
        Me.LoadDetailButton.Location = New System.Drawing.Point(7, 4)
        Me.LoadDetailButton.Name = "LoadDetailButton"
        Me.LoadDetailButton.Size = New System.Drawing.Size(87, 29)
        Me.LoadDetailButton.TabIndex = 8
        Me.LoadDetailButton.Text = "&Refresh"
        Me.LoadDetailButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.LoadDetailButton.UseVisualStyleBackColor = False
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me.DetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Nirmala UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PaymentIdColumn, Me.HeaderIdColumn, Me.HiddenCodeColumn, Me.OutCodeColumn, Me.AmountColumn, Me.TotalOrderColumn, Me.DebitColumn, Me.CreditColumn, Me.PaymentColumn, Me.AvailColumn})
        Me.DetailGrid.ContextMenuStrip = Me.PageGridMenu
        Me.DetailGrid.Location = New System.Drawing.Point(7, 36)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.RowHeadersWidth = 21
        Me.DetailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Gulim", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGrid.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DetailGrid.Size = New System.Drawing.Size(760, 340)
        Me.DetailGrid.TabIndex = 7
        '
        'DevGrid
        '
        Me.DevGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DevGrid.ContextMenuStrip = Me.DevGridMenu
        Me.DevGrid.Location = New System.Drawing.Point(7, 325)
        Me.DevGrid.LookAndFeel.SkinName = "Blue"
        Me.DevGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DevGrid.MainView = Me.DevGridView
        Me.DevGrid.Name = "DevGrid"
        Me.DevGrid.Size = New System.Drawing.Size(953, 274)
        Me.DevGrid.TabIndex = 267
        Me.DevGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DevGridView})
        '
        'DevGridMenu
        '
        Me.DevGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DevGridMenuItem})
        Me.DevGridMenu.Name = "DevGridMenu"
        Me.DevGridMenu.Size = New System.Drawing.Size(138, 26)
        '
        'DevGridMenuItem
        '
        Me.DevGridMenuItem.Name = "DevGridMenuItem"
        Me.DevGridMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.DevGridMenuItem.Text = "&Print to Review"
        '
        'DevGridView
        '
        Me.DevGridView.GridControl = Me.DevGrid
        Me.DevGridView.Name = "DevGridView"
        Me.DevGridView.OptionsView.ShowAutoFilterRow = True
        Me.DevGridView.OptionsView.ShowGroupPanel = False
        '
        'PaymentIdColumn
        '
        Me.PaymentIdColumn.HeaderText = "id_header"
        Me.PaymentIdColumn.Name = "id_payment"
        Me.PaymentIdColumn.Visible = False
        '
        'HeaderIdColumn
        '
        Me.HeaderIdColumn.HeaderText = "id_header"
        Me.HeaderIdColumn.Name = "id_header"
        Me.HeaderIdColumn.ReadOnly = True
        Me.HeaderIdColumn.Visible = False
        '
        'HiddenCodeColumn
        '
        Me.HiddenCodeColumn.HeaderText = "Date Pay"
        Me.HiddenCodeColumn.Name = "payment_dt"
        Me.HiddenCodeColumn.Visible = False
        '
        'OutCodeColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OutCodeColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.OutCodeColumn.HeaderText = "OutCode"
        Me.OutCodeColumn.Name = "m_out_id"
        Me.OutCodeColumn.ReadOnly = True
        '
        'AmountColumn
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AmountColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.AmountColumn.HeaderText = "Date"
        Me.AmountColumn.Name = "date_out"
        Me.AmountColumn.ReadOnly = True
        '
        'TotalOrderColumn
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotalOrderColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.TotalOrderColumn.HeaderText = "Total Order"
        Me.TotalOrderColumn.Name = "tot_order"
        Me.TotalOrderColumn.ReadOnly = True
        '
        'DebitColumn
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DebitColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.DebitColumn.HeaderText = "Spend Per Tf"
        Me.DebitColumn.Name = "spend_car"
        Me.DebitColumn.ReadOnly = True
        '
        'CreditColumn
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CreditColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.CreditColumn.HeaderText = "Carrier Fee"
        Me.CreditColumn.Name = "carrier_fee"
        '
        'PaymentColumn
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PaymentColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.PaymentColumn.HeaderText = "Payment"
        Me.PaymentColumn.Name = "payment_carrier"
        Me.PaymentColumn.ReadOnly = True
        '
        'AvailColumn
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AvailColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me.AvailColumn.HeaderText = "Received"
        Me.AvailColumn.MaxInputLength = 8
        Me.AvailColumn.Name = "avail"
        Me.AvailColumn.ReadOnly = True
        '
        'OrderHeaderIdColumn
        '
        Me.OrderHeaderIdColumn.HeaderText = "id_header"
        Me.OrderHeaderIdColumn.Name = "id_header"
        Me.OrderHeaderIdColumn.ReadOnly = True
        Me.OrderHeaderIdColumn.Visible = False
        '
        'OrderDateColumn
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OrderDateColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me.OrderDateColumn.HeaderText = "Date Order"
        Me.OrderDateColumn.Name = "o_date"
        Me.OrderDateColumn.ReadOnly = True
        '
        'RouteColumn
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RouteColumn.DefaultCellStyle = DataGridViewCellStyle15
        Me.RouteColumn.HeaderText = "Route"
        Me.RouteColumn.Name = "route"
        Me.RouteColumn.ReadOnly = True
        '
        'DateColumn
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DateColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.DateColumn.HeaderText = "Total Order"
        Me.DateColumn.Name = "tr_total"
        Me.DateColumn.ReadOnly = True
        '
        'TaxColumn
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TaxColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me.TaxColumn.HeaderText = "PPN"
        Me.TaxColumn.Name = "tax"
        Me.TaxColumn.ReadOnly = True
        '
        'SpendColumn
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SpendColumn.DefaultCellStyle = DataGridViewCellStyle18
        Me.SpendColumn.HeaderText = "Spend"
        Me.SpendColumn.Name = "payment"
        Me.SpendColumn.ReadOnly = True
        '
        'NoteColumn
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NoteColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.NoteColumn.HeaderText = "Carrier"
        Me.NoteColumn.Name = "o_payment_rem"
        Me.NoteColumn.ReadOnly = True
        '
        'ReceivedColumn
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ReceivedColumn.DefaultCellStyle = DataGridViewCellStyle20
        Me.ReceivedColumn.HeaderText = "Received"
        Me.ReceivedColumn.MaxInputLength = 8
        Me.ReceivedColumn.Name = "Received"
        '
        'PageEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 611)
        Me.Controls.Add(Me.DevGrid)
        Me.Controls.Add(Me.MainTabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PageEditorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment"
        CType(Me.PageGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageGridMenu.ResumeLayout(False)
        Me.MainTabs.ResumeLayout(False)
        Me.PaymentTab.ResumeLayout(False)
        Me.PaymentTab.PerformLayout()
        Me.HistoryTab.ResumeLayout(False)
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DevGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DevGridMenu.ResumeLayout(False)
        CType(Me.DevGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PageGrid As System.Windows.Forms.DataGridView
    Friend WithEvents PayButton As System.Windows.Forms.Button
    Friend WithEvents PageGridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PageGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RowCountLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents SelectedTotalLabel As System.Windows.Forms.Label
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents PaymentTab As System.Windows.Forms.TabPage
    Friend WithEvents HistoryTab As System.Windows.Forms.TabPage
    Friend WithEvents DetailGrid As System.Windows.Forms.DataGridView
    Friend WithEvents LoadDetailButton As System.Windows.Forms.Button
    Friend WithEvents LimitLabel As System.Windows.Forms.Label
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents AvailableLabel As System.Windows.Forms.Label
    Friend WithEvents DevGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents DevGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DevGridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DevGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HeaderIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenCodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutCodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalOrderColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvailColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderHeaderIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RouteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SpendColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceivedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

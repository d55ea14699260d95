<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm15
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm15))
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
        Me.PeriodLabel = New System.Windows.Forms.Label()
        Me.CategoryCombo = New System.Windows.Forms.ComboBox()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.dtp_To_Date = New System.Windows.Forms.DateTimePicker()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.SearchLabel = New System.Windows.Forms.Label()
        Me.ReportGrid = New System.Windows.Forms.DataGridView()
        Me.sno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Company_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Customer_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Customer_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NO_TRIPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chg_Back = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGST_AMOUNT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Service_Tax_Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Interest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bank_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Conunt_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH_NO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReportTypeLabel = New System.Windows.Forms.Label()
        Me.StatusCombo = New System.Windows.Forms.ComboBox()
        Me.ViewButton = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Amount_Group_By = New System.Windows.Forms.Label()
        Me.cmb_Amound_Group_By = New System.Windows.Forms.ComboBox()
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodLabel.Location = New System.Drawing.Point(201, 7)
        Me.PeriodLabel.Name = "lbl_Customer"
        Me.PeriodLabel.Size = New System.Drawing.Size(89, 13)
        Me.PeriodLabel.TabIndex = 4
        Me.PeriodLabel.Text = "REGION WISE :"
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.FormattingEnabled = True
        Me.CategoryCombo.Items.AddRange(New Object() {"Customer", "GROUP CUSTOMERS"})
        Me.CategoryCombo.Location = New System.Drawing.Point(204, 23)
        Me.CategoryCombo.Name = "cmb_Customer"
        Me.CategoryCombo.Size = New System.Drawing.Size(150, 21)
        Me.CategoryCombo.TabIndex = 2
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.Location = New System.Drawing.Point(102, 7)
        Me.ToLabel.Name = "Label1"
        Me.ToLabel.Size = New System.Drawing.Size(17, 13)
        Me.ToLabel.TabIndex = 1
        Me.ToLabel.Text = "TO"
        '
        'dtp_To_Date
        '
        Me.dtp_To_Date.CustomFormat = "dd-MMM-yyyy"
        Me.dtp_To_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dtp_To_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_To_Date.Location = New System.Drawing.Point(105, 23)
        Me.dtp_To_Date.Name = "dtp_To_Date"
        Me.dtp_To_Date.Size = New System.Drawing.Size(93, 21)
        Me.dtp_To_Date.TabIndex = 1
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Image = CType(resources.GetObject("btn_Excel.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(851, 14)
        Me.CancelButton.Name = "btn_Excel"
        Me.CancelButton.Size = New System.Drawing.Size(72, 30)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Text = "E&XCEL"
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = ImageResources.Exit_1
        Me.CloseButton.Location = New System.Drawing.Point(1076, 14)
        Me.CloseButton.Name = "btn_Close"
        Me.CloseButton.Size = New System.Drawing.Size(61, 30)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "E&XIT"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExportButton.Image = CType(resources.GetObject("btn_Refresh.Image"), System.Drawing.Image)
        Me.ExportButton.Location = New System.Drawing.Point(926, 14)
        Me.ExportButton.Name = "btn_Refresh"
        Me.ExportButton.Size = New System.Drawing.Size(72, 30)
        Me.ExportButton.TabIndex = 7
        Me.ExportButton.Text = "&REFRESH"
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me.SearchTextBox.Location = New System.Drawing.Point(487, 23)
        Me.SearchTextBox.Name = "txt_Trailer"
        Me.SearchTextBox.Size = New System.Drawing.Size(150, 21)
        Me.SearchTextBox.TabIndex = 4
        '
        'SearchLabel
        '
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchLabel.Location = New System.Drawing.Point(484, 7)
        Me.SearchLabel.Name = "lbl_Trailer"
        Me.SearchLabel.Size = New System.Drawing.Size(69, 13)
        Me.SearchLabel.TabIndex = 177
        Me.SearchLabel.Text = "Trailer  No :"
        '
        'ReportGrid
        '
        Me.ReportGrid.AllowUserToAddRows = False
        Me.ReportGrid.AllowUserToDeleteRows = False
        Me.ReportGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.ReportGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ReportGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ReportGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ReportGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ReportGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sno, Me.Company_Code, Me.Customer_Code, Me.Customer_Name, Me.NO_TRIPS, Me.Amount, Me.Chg_Back, Me.SGST, Me.CGST, Me.IGST_AMOUNT, Me.Service_Tax_Amount, Me.Interest, Me.Bank_Id, Me.Conunt_No, Me.CH_NO, Me.CH_Date, Me.StatusColumn})
        Me.ReportGrid.Location = New System.Drawing.Point(6, 50)
        Me.ReportGrid.Name = "dgv_Outstanding_Info"
        Me.ReportGrid.ReadOnly = True
        Me.ReportGrid.RowHeadersWidth = 21
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ReportGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ReportGrid.Size = New System.Drawing.Size(1130, 559)
        Me.ReportGrid.TabIndex = 6
        '
        'sno
        '
        Me.sno.HeaderText = "SNO"
        Me.sno.Name = "sno"
        Me.sno.ReadOnly = True
        Me.sno.Visible = False
        '
        'Company_Code
        '
        Me.Company_Code.HeaderText = "Comp Code"
        Me.Company_Code.Name = "Company_Code"
        Me.Company_Code.ReadOnly = True
        Me.Company_Code.Visible = False
        Me.Company_Code.Width = 250
        '
        'Customer_Code
        '
        Me.Customer_Code.HeaderText = "Company_Code"
        Me.Customer_Code.Name = "Customer_Code"
        Me.Customer_Code.ReadOnly = True
        Me.Customer_Code.Visible = False
        '
        'Customer_Name
        '
        Me.Customer_Name.HeaderText = "Customer Name"
        Me.Customer_Name.Name = "Customer_Name"
        Me.Customer_Name.ReadOnly = True
        Me.Customer_Name.Visible = False
        Me.Customer_Name.Width = 250
        '
        'NO_TRIPS
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NO_TRIPS.DefaultCellStyle = DataGridViewCellStyle4
        Me.NO_TRIPS.HeaderText = "DocSno"
        Me.NO_TRIPS.Name = "NO_TRIPS"
        Me.NO_TRIPS.ReadOnly = True
        Me.NO_TRIPS.Visible = False
        Me.NO_TRIPS.Width = 70
        '
        'Amount
        '
        Me.Amount.HeaderText = "Customer Name"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 220
        '
        'Chg_Back
        '
        Me.Chg_Back.HeaderText = "Inv-No"
        Me.Chg_Back.Name = "Chg_Back"
        Me.Chg_Back.ReadOnly = True
        '
        'SGST
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SGST.DefaultCellStyle = DataGridViewCellStyle5
        Me.SGST.HeaderText = "Inv Amount"
        Me.SGST.Name = "SGST"
        Me.SGST.ReadOnly = True
        '
        'CGST
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CGST.DefaultCellStyle = DataGridViewCellStyle6
        Me.CGST.HeaderText = "Received Amount"
        Me.CGST.Name = "CGST"
        Me.CGST.ReadOnly = True
        '
        'IGST_AMOUNT
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IGST_AMOUNT.DefaultCellStyle = DataGridViewCellStyle7
        Me.IGST_AMOUNT.HeaderText = "Return Amount"
        Me.IGST_AMOUNT.Name = "IGST_AMOUNT"
        Me.IGST_AMOUNT.ReadOnly = True
        '
        'Service_Tax_Amount
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Service_Tax_Amount.DefaultCellStyle = DataGridViewCellStyle8
        Me.Service_Tax_Amount.HeaderText = "Bal Amt"
        Me.Service_Tax_Amount.Name = "Service_Tax_Amount"
        Me.Service_Tax_Amount.ReadOnly = True
        '
        'Interest
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Interest.DefaultCellStyle = DataGridViewCellStyle9
        Me.Interest.HeaderText = "Balance Days"
        Me.Interest.Name = "Interest"
        Me.Interest.ReadOnly = True
        Me.Interest.Visible = False
        Me.Interest.Width = 120
        '
        'Bank_Id
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Bank_Id.DefaultCellStyle = DataGridViewCellStyle10
        Me.Bank_Id.HeaderText = "Interest"
        Me.Bank_Id.Name = "Bank_Id"
        Me.Bank_Id.ReadOnly = True
        '
        'Conunt_No
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Conunt_No.DefaultCellStyle = DataGridViewCellStyle11
        Me.Conunt_No.HeaderText = "TDS Amt"
        Me.Conunt_No.Name = "Conunt_No"
        Me.Conunt_No.ReadOnly = True
        '
        'CH_NO
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CH_NO.DefaultCellStyle = DataGridViewCellStyle12
        Me.CH_NO.HeaderText = "OD Amount"
        Me.CH_NO.Name = "CH_NO"
        Me.CH_NO.ReadOnly = True
        '
        'CH_Date
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CH_Date.DefaultCellStyle = DataGridViewCellStyle13
        Me.CH_Date.HeaderText = "Total OD"
        Me.CH_Date.Name = "CH_Date"
        Me.CH_Date.ReadOnly = True
        '
        'StatusColumn
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.StatusColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me.StatusColumn.HeaderText = "Remarks"
        Me.StatusColumn.Name = "Rece_Date"
        Me.StatusColumn.ReadOnly = True
        '
        'ReportTypeLabel
        '
        Me.ReportTypeLabel.AutoSize = True
        Me.ReportTypeLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportTypeLabel.Location = New System.Drawing.Point(640, 7)
        Me.ReportTypeLabel.Name = "lbl_BillType"
        Me.ReportTypeLabel.Size = New System.Drawing.Size(79, 13)
        Me.ReportTypeLabel.TabIndex = 179
        Me.ReportTypeLabel.Text = "Bill-Type Wise:"
        '
        'StatusCombo
        '
        Me.StatusCombo.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusCombo.FormattingEnabled = True
        Me.StatusCombo.Items.AddRange(New Object() {"DOUBTFUL", "NORMAL"})
        Me.StatusCombo.Location = New System.Drawing.Point(643, 23)
        Me.StatusCombo.Name = "cmb_BillType"
        Me.StatusCombo.Size = New System.Drawing.Size(100, 21)
        Me.StatusCombo.TabIndex = 5
        '
        'ViewButton
        '
        Me.ViewButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewButton.BackColor = System.Drawing.SystemColors.Control
        Me.ViewButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ViewButton.Image = ImageResources.print
        Me.ViewButton.Location = New System.Drawing.Point(1001, 14)
        Me.ViewButton.Name = "btn_Print"
        Me.ViewButton.Size = New System.Drawing.Size(72, 30)
        Me.ViewButton.TabIndex = 8
        Me.ViewButton.Text = "P&RINT"
        Me.ViewButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ViewButton.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "From"
        '
        'FromDatePicker
        '
        Me.FromDatePicker.CustomFormat = "MMMM-yyyy"
        Me.FromDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(6, 23)
        Me.FromDatePicker.Name = "dtp_From_Date"
        Me.FromDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.FromDatePicker.TabIndex = 0
        '
        'lbl_Amount_Group_By
        '
        Me.lbl_Amount_Group_By.AutoSize = True
        Me.lbl_Amount_Group_By.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Amount_Group_By.Location = New System.Drawing.Point(356, 7)
        Me.lbl_Amount_Group_By.Name = "lbl_Amount_Group_By"
        Me.lbl_Amount_Group_By.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Amount_Group_By.TabIndex = 183
        Me.lbl_Amount_Group_By.Text = "Type :"
        Me.lbl_Amount_Group_By.Visible = False
        '
        'cmb_Amound_Group_By
        '
        Me.cmb_Amound_Group_By.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Amound_Group_By.FormattingEnabled = True
        Me.cmb_Amound_Group_By.Items.AddRange(New Object() {"General", "From To Date", "Customer"})
        Me.cmb_Amound_Group_By.Location = New System.Drawing.Point(359, 23)
        Me.cmb_Amound_Group_By.Name = "cmb_Amound_Group_By"
        Me.cmb_Amound_Group_By.Size = New System.Drawing.Size(122, 21)
        Me.cmb_Amound_Group_By.TabIndex = 3
        Me.cmb_Amound_Group_By.Visible = False
        '
        'ReportForm15
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 617)
        Me.Controls.Add(Me.lbl_Amount_Group_By)
        Me.Controls.Add(Me.cmb_Amound_Group_By)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.ReportTypeLabel)
        Me.Controls.Add(Me.StatusCombo)
        Me.Controls.Add(Me.ReportGrid)
        Me.Controls.Add(Me.SearchLabel)
        Me.Controls.Add(Me.SearchTextBox)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.dtp_To_Date)
        Me.Controls.Add(Me.PeriodLabel)
        Me.Controls.Add(Me.CategoryCombo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ReportForm15"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STAGE OUTSTANDING BILL WISE"
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PeriodLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents dtp_To_Date As System.Windows.Forms.DateTimePicker
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchLabel As System.Windows.Forms.Label
    Friend WithEvents ReportGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ReportTypeLabel As System.Windows.Forms.Label
    Friend WithEvents StatusCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents sno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Company_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Customer_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Customer_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NO_TRIPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chg_Back As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGST_AMOUNT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Service_Tax_Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Interest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bank_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Conunt_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH_NO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_Amount_Group_By As System.Windows.Forms.Label
    Friend WithEvents cmb_Amound_Group_By As System.Windows.Forms.ComboBox
End Class

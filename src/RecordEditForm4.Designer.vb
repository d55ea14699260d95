<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEditForm4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEditForm4))
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuExportExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.GrpDetails = New System.Windows.Forms.GroupBox()
        Me.LblPeriod = New System.Windows.Forms.Label()
        Me.CmbPeriod = New System.Windows.Forms.ComboBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.LblDepartment = New System.Windows.Forms.Label()
        Me.TxtDepartment = New System.Windows.Forms.TextBox()
        Me.LblCurrency = New System.Windows.Forms.Label()
        Me.CmbPriority = New System.Windows.Forms.ComboBox()
        Me.TxtAmount = New System.Windows.Forms.TextBox()
        Me.LblAmount = New System.Windows.Forms.Label()
        Me.TxtLocation = New System.Windows.Forms.TextBox()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.LblYear = New System.Windows.Forms.Label()
        Me.CmbTerm = New System.Windows.Forms.ComboBox()
        Me.LblType = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.LblCategory = New System.Windows.Forms.Label()
        Me.CmbCategory = New System.Windows.Forms.ComboBox()
        Me.TxtRemarks = New System.Windows.Forms.TextBox()
        Me.LblRemarks = New System.Windows.Forms.Label()
        Me.TxtContactName = New System.Windows.Forms.TextBox()
        Me.LblContactName = New System.Windows.Forms.Label()
        Me.TxtShortName = New System.Windows.Forms.TextBox()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LblComments = New System.Windows.Forms.Label()
        Me.TxtFullName = New System.Windows.Forms.TextBox()
        Me.LblFullName = New System.Windows.Forms.Label()
        Me.LblShortName = New System.Windows.Forms.Label()
        Me.LblLanguage = New System.Windows.Forms.Label()
        Me.TxtLanguage = New System.Windows.Forms.TextBox()
        Me.LblExt = New System.Windows.Forms.Label()
        Me.TxtExt = New System.Windows.Forms.TextBox()
        Me.LblArea = New System.Windows.Forms.Label()
        Me.TxtArea = New System.Windows.Forms.TextBox()
        Me.LblEmail = New System.Windows.Forms.Label()
        Me.CmbFrequency = New System.Windows.Forms.ComboBox()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.LblEmailAddress = New System.Windows.Forms.Label()
        Me.TxtAltCode = New System.Windows.Forms.TextBox()
        Me.LblAltCode = New System.Windows.Forms.Label()
        Me.LblDueDate = New System.Windows.Forms.Label()
        Me.DtpDueDate = New System.Windows.Forms.DateTimePicker()
        Me.LblDateTo = New System.Windows.Forms.Label()
        Me.DtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.LblId = New System.Windows.Forms.Label()
        Me.TxtZip = New System.Windows.Forms.TextBox()
        Me.LblZip = New System.Windows.Forms.Label()
        Me.LblOwner = New System.Windows.Forms.Label()
        Me.CmbOwner = New System.Windows.Forms.ComboBox()
        Me.TxtReference = New System.Windows.Forms.TextBox()
        Me.LblReference = New System.Windows.Forms.Label()
        Me.TxtShortCode = New System.Windows.Forms.TextBox()
        Me.LblShortCode = New System.Windows.Forms.Label()
        Me.TxtSecondary = New System.Windows.Forms.TextBox()
        Me.LblSecondary = New System.Windows.Forms.Label()
        Me.TxtRegion = New System.Windows.Forms.TextBox()
        Me.LblRegion = New System.Windows.Forms.Label()
        Me.TxtCity = New System.Windows.Forms.TextBox()
        Me.LblCity = New System.Windows.Forms.Label()
        Me.TxtKeyReadOnly = New System.Windows.Forms.TextBox()
        Me.LblKey = New System.Windows.Forms.Label()
        Me.TxtPhone = New System.Windows.Forms.TextBox()
        Me.LblPhone = New System.Windows.Forms.Label()
        Me.TxtAddressLine = New System.Windows.Forms.TextBox()
        Me.LblAddressLine = New System.Windows.Forms.Label()
        Me.TxtAddress = New System.Windows.Forms.TextBox()
        Me.LblAddress = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.LblName = New System.Windows.Forms.Label()
        Me.TxtNumber = New System.Windows.Forms.TextBox()
        Me.LblNumber = New System.Windows.Forms.Label()
        Me.ImportFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.GridRecords = New DevExpress.XtraGrid.GridControl()
        Me.GridViewRecords = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BtnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnModify = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.MenuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridContextMenu.SuspendLayout()
        Me.GrpDetails.SuspendLayout()
        CType(Me.GridRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuExportExcel, Me.MenuImport, Me.MenuPrint})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(230, 92)
        '
        'MenuExportExcel
        '
        Me.MenuExportExcel.Name = "MenuExportExcel"
        Me.MenuExportExcel.Size = New System.Drawing.Size(229, 22)
        Me.MenuExportExcel.Text = "Export To Excel"
        '
        'MenuImport
        '
        Me.MenuImport.Name = "MenuImport"
        Me.MenuImport.Size = New System.Drawing.Size(229, 22)
        Me.MenuImport.Text = "Until Column Fit Screen"
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.Black
        Me.LblStatus.Location = New System.Drawing.Point(361, 413)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(58, 13)
        Me.LblStatus.TabIndex = 73
        Me.LblStatus.Text = "AUTO No."
        Me.LblStatus.Visible = False
        '
        'GrpDetails
        '
        Me.GrpDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpDetails.Controls.Add(Me.LblPeriod)
        Me.GrpDetails.Controls.Add(Me.CmbPeriod)
        Me.GrpDetails.Controls.Add(Me.ChkActive)
        Me.GrpDetails.Controls.Add(Me.LblDepartment)
        Me.GrpDetails.Controls.Add(Me.TxtDepartment)
        Me.GrpDetails.Controls.Add(Me.LblCurrency)
        Me.GrpDetails.Controls.Add(Me.CmbPriority)
        Me.GrpDetails.Controls.Add(Me.TxtAmount)
        Me.GrpDetails.Controls.Add(Me.LblAmount)
        Me.GrpDetails.Controls.Add(Me.TxtLocation)
        Me.GrpDetails.Controls.Add(Me.LblBranch)
        Me.GrpDetails.Controls.Add(Me.LblYear)
        Me.GrpDetails.Controls.Add(Me.CmbTerm)
        Me.GrpDetails.Controls.Add(Me.LblType)
        Me.GrpDetails.Controls.Add(Me.CmbType)
        Me.GrpDetails.Controls.Add(Me.LblCategory)
        Me.GrpDetails.Controls.Add(Me.CmbCategory)
        Me.GrpDetails.Controls.Add(Me.TxtRemarks)
        Me.GrpDetails.Controls.Add(Me.LblRemarks)
        Me.GrpDetails.Controls.Add(Me.TxtContactName)
        Me.GrpDetails.Controls.Add(Me.LblContactName)
        Me.GrpDetails.Controls.Add(Me.TxtShortName)
        Me.GrpDetails.Controls.Add(Me.TxtComments)
        Me.GrpDetails.Controls.Add(Me.LblComments)
        Me.GrpDetails.Controls.Add(Me.TxtFullName)
        Me.GrpDetails.Controls.Add(Me.LblFullName)
        Me.GrpDetails.Controls.Add(Me.LblShortName)
        Me.GrpDetails.Controls.Add(Me.LblLanguage)
        Me.GrpDetails.Controls.Add(Me.TxtLanguage)
        Me.GrpDetails.Controls.Add(Me.LblExt)
        Me.GrpDetails.Controls.Add(Me.TxtExt)
        Me.GrpDetails.Controls.Add(Me.LblArea)
        Me.GrpDetails.Controls.Add(Me.TxtArea)
        Me.GrpDetails.Controls.Add(Me.LblEmail)
        Me.GrpDetails.Controls.Add(Me.CmbFrequency)
        Me.GrpDetails.Controls.Add(Me.TxtEmail)
        Me.GrpDetails.Controls.Add(Me.LblEmailAddress)
        Me.GrpDetails.Controls.Add(Me.TxtAltCode)
        Me.GrpDetails.Controls.Add(Me.LblAltCode)
        Me.GrpDetails.Controls.Add(Me.LblDueDate)
        Me.GrpDetails.Controls.Add(Me.DtpDueDate)
        Me.GrpDetails.Controls.Add(Me.LblDateTo)
        Me.GrpDetails.Controls.Add(Me.DtpStartDate)
        Me.GrpDetails.Controls.Add(Me.LblId)
        Me.GrpDetails.Controls.Add(Me.TxtZip)
        Me.GrpDetails.Controls.Add(Me.LblZip)
        Me.GrpDetails.Controls.Add(Me.LblOwner)
        Me.GrpDetails.Controls.Add(Me.CmbOwner)
        Me.GrpDetails.Controls.Add(Me.TxtReference)
        Me.GrpDetails.Controls.Add(Me.LblReference)
        Me.GrpDetails.Controls.Add(Me.TxtShortCode)
        Me.GrpDetails.Controls.Add(Me.LblShortCode)
        Me.GrpDetails.Controls.Add(Me.TxtSecondary)
        Me.GrpDetails.Controls.Add(Me.LblSecondary)
        Me.GrpDetails.Controls.Add(Me.TxtRegion)
        Me.GrpDetails.Controls.Add(Me.LblRegion)
        Me.GrpDetails.Controls.Add(Me.TxtCity)
        Me.GrpDetails.Controls.Add(Me.LblCity)
        Me.GrpDetails.Controls.Add(Me.TxtKeyReadOnly)
        Me.GrpDetails.Controls.Add(Me.LblKey)
        Me.GrpDetails.Controls.Add(Me.TxtPhone)
        Me.GrpDetails.Controls.Add(Me.LblPhone)
        Me.GrpDetails.Controls.Add(Me.TxtAddressLine)
        Me.GrpDetails.Controls.Add(Me.LblAddressLine)
        Me.GrpDetails.Controls.Add(Me.TxtAddress)
        Me.GrpDetails.Controls.Add(Me.LblAddress)
        Me.GrpDetails.Controls.Add(Me.TxtName)
        Me.GrpDetails.Controls.Add(Me.LblName)
        Me.GrpDetails.Controls.Add(Me.TxtNumber)
        Me.GrpDetails.Controls.Add(Me.LblNumber)
        Me.GrpDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpDetails.Location = New System.Drawing.Point(6, 1)
        Me.GrpDetails.Name = "GrpDetails"
        Me.GrpDetails.Size = New System.Drawing.Size(971, 376)
        Me.GrpDetails.TabIndex = 1
        Me.GrpDetails.TabStop = False
        Me.GrpDetails.Text = "Transaction Part List"
        '
        'LblPeriod
        '
        Me.LblPeriod.AutoSize = True
        Me.LblPeriod.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPeriod.Location = New System.Drawing.Point(500, 26)
        Me.LblPeriod.Name = "LblPeriod"
        Me.LblPeriod.Size = New System.Drawing.Size(35, 18)
        Me.LblPeriod.TabIndex = 186
        Me.LblPeriod.Text = "Type"
        '
        'CmbPeriod
        '
        Me.CmbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPeriod.FormattingEnabled = True
        Me.CmbPeriod.Items.AddRange(New Object() {"Part", "Product"})
        Me.CmbPeriod.Location = New System.Drawing.Point(587, 22)
        Me.CmbPeriod.Name = "CmbPeriod"
        Me.CmbPeriod.Size = New System.Drawing.Size(59, 23)
        Me.CmbPeriod.TabIndex = 22
        '
        'ChkActive
        '
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkActive.Location = New System.Drawing.Point(781, 105)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Size = New System.Drawing.Size(133, 22)
        Me.ChkActive.TabIndex = 34
        Me.ChkActive.Text = "Valid Up To End"
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'LblDepartment
        '
        Me.LblDepartment.AutoSize = True
        Me.LblDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDepartment.ForeColor = System.Drawing.Color.Black
        Me.LblDepartment.Location = New System.Drawing.Point(9, 294)
        Me.LblDepartment.Name = "LblDepartment"
        Me.LblDepartment.Size = New System.Drawing.Size(53, 18)
        Me.LblDepartment.TabIndex = 180
        Me.LblDepartment.Text = "Invoice"
        '
        'TxtDepartment
        '
        Me.TxtDepartment.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDepartment.Location = New System.Drawing.Point(314, 292)
        Me.TxtDepartment.MaxLength = 30
        Me.TxtDepartment.Name = "TxtDepartment"
        Me.TxtDepartment.Size = New System.Drawing.Size(140, 23)
        Me.TxtDepartment.TabIndex = 17
        Me.TxtDepartment.Tag = "CODE"
        '
        'LblCurrency
        '
        Me.LblCurrency.AutoSize = True
        Me.LblCurrency.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCurrency.Location = New System.Drawing.Point(244, 269)
        Me.LblCurrency.Name = "LblCurrency"
        Me.LblCurrency.Size = New System.Drawing.Size(58, 18)
        Me.LblCurrency.TabIndex = 178
        Me.LblCurrency.Text = "Currency"
        '
        'CmbPriority
        '
        Me.CmbPriority.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPriority.FormattingEnabled = True
        Me.CmbPriority.Items.AddRange(New Object() {"Sell", "Expenditure", "Purchase"})
        Me.CmbPriority.Location = New System.Drawing.Point(314, 265)
        Me.CmbPriority.Name = "CmbPriority"
        Me.CmbPriority.Size = New System.Drawing.Size(140, 23)
        Me.CmbPriority.TabIndex = 15
        '
        'TxtAmount
        '
        Me.TxtAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAmount.Location = New System.Drawing.Point(760, 22)
        Me.TxtAmount.MaxLength = 15
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Size = New System.Drawing.Size(155, 23)
        Me.TxtAmount.TabIndex = 23
        Me.TxtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblAmount
        '
        Me.LblAmount.AutoSize = True
        Me.LblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAmount.ForeColor = System.Drawing.Color.Black
        Me.LblAmount.Location = New System.Drawing.Point(673, 26)
        Me.LblAmount.Name = "LblAmount"
        Me.LblAmount.Size = New System.Drawing.Size(79, 18)
        Me.LblAmount.TabIndex = 176
        Me.LblAmount.Text = "Reference No"
        '
        'TxtLocation
        '
        Me.TxtLocation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLocation.Location = New System.Drawing.Point(314, 238)
        Me.TxtLocation.MaxLength = 30
        Me.TxtLocation.Name = "TxtLocation"
        Me.TxtLocation.Size = New System.Drawing.Size(140, 23)
        Me.TxtLocation.TabIndex = 13
        '
        'LblBranch
        '
        Me.LblBranch.AutoSize = True
        Me.LblBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranch.ForeColor = System.Drawing.Color.Black
        Me.LblBranch.Location = New System.Drawing.Point(9, 269)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(57, 18)
        Me.LblBranch.TabIndex = 174
        Me.LblBranch.Text = "Name-4"
        '
        'LblYear
        '
        Me.LblYear.AutoSize = True
        Me.LblYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblYear.ForeColor = System.Drawing.Color.Black
        Me.LblYear.Location = New System.Drawing.Point(269, 26)
        Me.LblYear.Name = "LblYear"
        Me.LblYear.Size = New System.Drawing.Size(36, 18)
        Me.LblYear.TabIndex = 173
        Me.LblYear.Text = "BUID"
        '
        'CmbTerm
        '
        Me.CmbTerm.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTerm.FormattingEnabled = True
        Me.CmbTerm.Items.AddRange(New Object() {"All", "Confer", "FOV", "SHOW", "System"})
        Me.CmbTerm.Location = New System.Drawing.Point(314, 22)
        Me.CmbTerm.Name = "CmbTerm"
        Me.CmbTerm.Size = New System.Drawing.Size(140, 23)
        Me.CmbTerm.TabIndex = 1
        '
        'LblType
        '
        Me.LblType.AutoSize = True
        Me.LblType.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblType.Location = New System.Drawing.Point(230, 348)
        Me.LblType.Name = "LblType"
        Me.LblType.Size = New System.Drawing.Size(71, 18)
        Me.LblType.TabIndex = 171
        Me.LblType.Text = "Sales Type"
        '
        'CmbType
        '
        Me.CmbType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {"SELL", "EXPENDITURE"})
        Me.CmbType.Location = New System.Drawing.Point(314, 346)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(140, 23)
        Me.CmbType.TabIndex = 21
        '
        'LblCategory
        '
        Me.LblCategory.AutoSize = True
        Me.LblCategory.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCategory.Location = New System.Drawing.Point(9, 348)
        Me.LblCategory.Name = "LblCategory"
        Me.LblCategory.Size = New System.Drawing.Size(68, 18)
        Me.LblCategory.TabIndex = 169
        Me.LblCategory.Text = "Vend Type"
        '
        'CmbCategory
        '
        Me.CmbCategory.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCategory.FormattingEnabled = True
        Me.CmbCategory.Items.AddRange(New Object() {"COMPANY", "AGENT", "STORE"})
        Me.CmbCategory.Location = New System.Drawing.Point(86, 346)
        Me.CmbCategory.Name = "CmbCategory"
        Me.CmbCategory.Size = New System.Drawing.Size(140, 23)
        Me.CmbCategory.TabIndex = 20
        '
        'TxtRemarks
        '
        Me.TxtRemarks.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRemarks.Location = New System.Drawing.Point(587, 346)
        Me.TxtRemarks.MaxLength = 50
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.Size = New System.Drawing.Size(328, 23)
        Me.TxtRemarks.TabIndex = 33
        Me.TxtRemarks.Tag = ""
        '
        'LblRemarks
        '
        Me.LblRemarks.AutoSize = True
        Me.LblRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRemarks.Location = New System.Drawing.Point(500, 348)
        Me.LblRemarks.Name = "LblRemarks"
        Me.LblRemarks.Size = New System.Drawing.Size(64, 18)
        Me.LblRemarks.TabIndex = 167
        Me.LblRemarks.Text = "Coll AcCD"
        '
        'TxtContactName
        '
        Me.TxtContactName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtContactName.Location = New System.Drawing.Point(587, 319)
        Me.TxtContactName.MaxLength = 50
        Me.TxtContactName.Name = "TxtContactName"
        Me.TxtContactName.Size = New System.Drawing.Size(328, 23)
        Me.TxtContactName.TabIndex = 32
        Me.TxtContactName.Tag = ""
        '
        'LblContactName
        '
        Me.LblContactName.AutoSize = True
        Me.LblContactName.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblContactName.Location = New System.Drawing.Point(500, 321)
        Me.LblContactName.Name = "LblContactName"
        Me.LblContactName.Size = New System.Drawing.Size(79, 18)
        Me.LblContactName.TabIndex = 166
        Me.LblContactName.Text = "Item L Name"
        '
        'TxtShortName
        '
        Me.TxtShortName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtShortName.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtShortName.Location = New System.Drawing.Point(587, 292)
        Me.TxtShortName.MaxLength = 50
        Me.TxtShortName.Name = "TxtShortName"
        Me.TxtShortName.Size = New System.Drawing.Size(328, 23)
        Me.TxtShortName.TabIndex = 31
        Me.TxtShortName.Tag = ""
        '
        'TxtComments
        '
        Me.TxtComments.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComments.Location = New System.Drawing.Point(587, 238)
        Me.TxtComments.MaxLength = 250
        Me.TxtComments.Multiline = True
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(328, 49)
        Me.TxtComments.TabIndex = 30
        Me.TxtComments.Tag = ""
        '
        'LblComments
        '
        Me.LblComments.AutoSize = True
        Me.LblComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblComments.Location = New System.Drawing.Point(500, 244)
        Me.LblComments.Name = "LblComments"
        Me.LblComments.Size = New System.Drawing.Size(70, 18)
        Me.LblComments.TabIndex = 162
        Me.LblComments.Text = "Address"
        '
        'TxtFullName
        '
        Me.TxtFullName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFullName.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFullName.Location = New System.Drawing.Point(587, 211)
        Me.TxtFullName.MaxLength = 50
        Me.TxtFullName.Name = "TxtFullName"
        Me.TxtFullName.Size = New System.Drawing.Size(328, 23)
        Me.TxtFullName.TabIndex = 29
        Me.TxtFullName.Tag = ""
        '
        'LblFullName
        '
        Me.LblFullName.AutoSize = True
        Me.LblFullName.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFullName.Location = New System.Drawing.Point(500, 215)
        Me.LblFullName.Name = "LblFullName"
        Me.LblFullName.Size = New System.Drawing.Size(77, 18)
        Me.LblFullName.TabIndex = 161
        Me.LblFullName.Text = "Cust_NAME"
        '
        'LblShortName
        '
        Me.LblShortName.AutoSize = True
        Me.LblShortName.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblShortName.Location = New System.Drawing.Point(500, 294)
        Me.LblShortName.Name = "LblShortName"
        Me.LblShortName.Size = New System.Drawing.Size(74, 18)
        Me.LblShortName.TabIndex = 158
        Me.LblShortName.Text = "Cust_SName"
        '
        'LblLanguage
        '
        Me.LblLanguage.AutoSize = True
        Me.LblLanguage.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLanguage.Location = New System.Drawing.Point(723, 161)
        Me.LblLanguage.Name = "LblLanguage"
        Me.LblLanguage.Size = New System.Drawing.Size(54, 18)
        Me.LblLanguage.TabIndex = 157
        Me.LblLanguage.Text = "Remark"
        '
        'TxtLanguage
        '
        Me.TxtLanguage.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtLanguage.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLanguage.Location = New System.Drawing.Point(785, 157)
        Me.TxtLanguage.MaxLength = 30
        Me.TxtLanguage.Name = "TxtLanguage"
        Me.TxtLanguage.Size = New System.Drawing.Size(130, 23)
        Me.TxtLanguage.TabIndex = 26
        Me.TxtLanguage.Tag = ""
        '
        'LblExt
        '
        Me.LblExt.AutoSize = True
        Me.LblExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblExt.Location = New System.Drawing.Point(740, 188)
        Me.LblExt.Name = "LblExt"
        Me.LblExt.Size = New System.Drawing.Size(41, 18)
        Me.LblExt.TabIndex = 156
        Me.LblExt.Text = "Phone"
        '
        'TxtExt
        '
        Me.TxtExt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtExt.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExt.Location = New System.Drawing.Point(785, 184)
        Me.TxtExt.MaxLength = 30
        Me.TxtExt.Name = "TxtExt"
        Me.TxtExt.Size = New System.Drawing.Size(130, 23)
        Me.TxtExt.TabIndex = 28
        Me.TxtExt.Tag = ""
        '
        'LblArea
        '
        Me.LblArea.AutoSize = True
        Me.LblArea.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblArea.Location = New System.Drawing.Point(500, 188)
        Me.LblArea.Name = "LblArea"
        Me.LblArea.Size = New System.Drawing.Size(34, 18)
        Me.LblArea.TabIndex = 155
        Me.LblArea.Text = "City"
        '
        'TxtArea
        '
        Me.TxtArea.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArea.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArea.Location = New System.Drawing.Point(587, 184)
        Me.TxtArea.MaxLength = 30
        Me.TxtArea.Name = "TxtArea"
        Me.TxtArea.Size = New System.Drawing.Size(130, 23)
        Me.TxtArea.TabIndex = 27
        Me.TxtArea.Tag = ""
        '
        'LblEmail
        '
        Me.LblEmail.AutoSize = True
        Me.LblEmail.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmail.Location = New System.Drawing.Point(500, 161)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.Size = New System.Drawing.Size(60, 18)
        Me.LblEmail.TabIndex = 154
        Me.LblEmail.Text = ""
        '
        'CmbFrequency
        '
        Me.CmbFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFrequency.FormattingEnabled = True
        Me.CmbFrequency.Items.AddRange(New Object() {"12", "48", "52", "365"})
        Me.CmbFrequency.Location = New System.Drawing.Point(587, 157)
        Me.CmbFrequency.Name = "CmbFrequency"
        Me.CmbFrequency.Size = New System.Drawing.Size(130, 23)
        Me.CmbFrequency.TabIndex = 25
        '
        'TxtEmail
        '
        Me.TxtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEmail.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmail.Location = New System.Drawing.Point(587, 130)
        Me.TxtEmail.MaxLength = 50
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(328, 23)
        Me.TxtEmail.TabIndex = 24
        Me.TxtEmail.Tag = ""
        '
        'LblEmailAddress
        '
        Me.LblEmailAddress.AutoSize = True
        Me.LblEmailAddress.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmailAddress.Location = New System.Drawing.Point(500, 134)
        Me.LblEmailAddress.Name = "LblEmailAddress"
        Me.LblEmailAddress.Size = New System.Drawing.Size(74, 18)
        Me.LblEmailAddress.TabIndex = 153
        Me.LblEmailAddress.Text = "Cust_Name"
        '
        'TxtAltCode
        '
        Me.TxtAltCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAltCode.Location = New System.Drawing.Point(314, 157)
        Me.TxtAltCode.MaxLength = 10
        Me.TxtAltCode.Name = "TxtAltCode"
        Me.TxtAltCode.Size = New System.Drawing.Size(140, 23)
        Me.TxtAltCode.TabIndex = 7
        '
        'LblAltCode
        '
        Me.LblAltCode.AutoSize = True
        Me.LblAltCode.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAltCode.ForeColor = System.Drawing.Color.Black
        Me.LblAltCode.Location = New System.Drawing.Point(246, 161)
        Me.LblAltCode.Name = "LblAltCode"
        Me.LblAltCode.Size = New System.Drawing.Size(66, 18)
        Me.LblAltCode.TabIndex = 147
        Me.LblAltCode.Text = "Part Name"
        '
        'LblDueDate
        '
        Me.LblDueDate.AutoSize = True
        Me.LblDueDate.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDueDate.ForeColor = System.Drawing.Color.Black
        Me.LblDueDate.Location = New System.Drawing.Point(234, 321)
        Me.LblDueDate.Name = "LblDueDate"
        Me.LblDueDate.Size = New System.Drawing.Size(71, 18)
        Me.LblDueDate.TabIndex = 145
        Me.LblDueDate.Text = "Invoice Due"
        '
        'DtpDueDate
        '
        Me.DtpDueDate.Checked = False
        Me.DtpDueDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpDueDate.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDueDate.Location = New System.Drawing.Point(314, 319)
        Me.DtpDueDate.Name = "DtpDueDate"
        Me.DtpDueDate.ShowCheckBox = True
        Me.DtpDueDate.Size = New System.Drawing.Size(140, 23)
        Me.DtpDueDate.TabIndex = 19
        '
        'LblDateTo
        '
        Me.LblDateTo.AutoSize = True
        Me.LblDateTo.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDateTo.ForeColor = System.Drawing.Color.Black
        Me.LblDateTo.Location = New System.Drawing.Point(9, 321)
        Me.LblDateTo.Name = "LblDateTo"
        Me.LblDateTo.Size = New System.Drawing.Size(68, 18)
        Me.LblDateTo.TabIndex = 143
        Me.LblDateTo.Text = "Down Pay"
        '
        'DtpStartDate
        '
        Me.DtpStartDate.Checked = False
        Me.DtpStartDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpStartDate.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpStartDate.Location = New System.Drawing.Point(86, 319)
        Me.DtpStartDate.Name = "DtpStartDate"
        Me.DtpStartDate.ShowCheckBox = True
        Me.DtpStartDate.Size = New System.Drawing.Size(140, 23)
        Me.DtpStartDate.TabIndex = 18
        '
        'LblId
        '
        Me.LblId.AutoSize = True
        Me.LblId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblId.ForeColor = System.Drawing.Color.Black
        Me.LblId.Location = New System.Drawing.Point(163, 26)
        Me.LblId.Name = "LblId"
        Me.LblId.Size = New System.Drawing.Size(34, 15)
        Me.LblId.TabIndex = 0
        Me.LblId.Text = "Label9"
        Me.LblId.Visible = False
        '
        'TxtZip
        '
        Me.TxtZip.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtZip.Location = New System.Drawing.Point(86, 292)
        Me.TxtZip.MaxLength = 30
        Me.TxtZip.Name = "TxtZip"
        Me.TxtZip.Size = New System.Drawing.Size(140, 23)
        Me.TxtZip.TabIndex = 16
        '
        'LblZip
        '
        Me.LblZip.AutoSize = True
        Me.LblZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblZip.ForeColor = System.Drawing.Color.Black
        Me.LblZip.Location = New System.Drawing.Point(251, 294)
        Me.LblZip.Name = "LblZip"
        Me.LblZip.Size = New System.Drawing.Size(59, 18)
        Me.LblZip.TabIndex = 53
        Me.LblZip.Text = "Market ID"
        '
        'LblOwner
        '
        Me.LblOwner.AutoSize = True
        Me.LblOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOwner.ForeColor = System.Drawing.Color.Black
        Me.LblOwner.Location = New System.Drawing.Point(9, 79)
        Me.LblOwner.Name = "LblOwner"
        Me.LblOwner.Size = New System.Drawing.Size(46, 18)
        Me.LblOwner.TabIndex = 51
        Me.LblOwner.Text = "Status"
        '
        'CmbOwner
        '
        Me.CmbOwner.Enabled = False
        Me.CmbOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOwner.FormattingEnabled = True
        Me.CmbOwner.Location = New System.Drawing.Point(86, 76)
        Me.CmbOwner.Name = "CmbOwner"
        Me.CmbOwner.Size = New System.Drawing.Size(368, 23)
        Me.CmbOwner.TabIndex = 3
        '
        'TxtReference
        '
        Me.TxtReference.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtReference.Location = New System.Drawing.Point(314, 184)
        Me.TxtReference.MaxLength = 100
        Me.TxtReference.Name = "TxtReference"
        Me.TxtReference.Size = New System.Drawing.Size(140, 23)
        Me.TxtReference.TabIndex = 9
        '
        'LblReference
        '
        Me.LblReference.AutoSize = True
        Me.LblReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblReference.ForeColor = System.Drawing.Color.Black
        Me.LblReference.Location = New System.Drawing.Point(261, 188)
        Me.LblReference.Name = "LblReference"
        Me.LblReference.Size = New System.Drawing.Size(46, 18)
        Me.LblReference.TabIndex = 49
        Me.LblReference.Text = "Name"
        '
        'TxtShortCode
        '
        Me.TxtShortCode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtShortCode.Location = New System.Drawing.Point(86, 157)
        Me.TxtShortCode.MaxLength = 10
        Me.TxtShortCode.Name = "TxtShortCode"
        Me.TxtShortCode.Size = New System.Drawing.Size(140, 23)
        Me.TxtShortCode.TabIndex = 6
        '
        'LblShortCode
        '
        Me.LblShortCode.AutoSize = True
        Me.LblShortCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblShortCode.ForeColor = System.Drawing.Color.Black
        Me.LblShortCode.Location = New System.Drawing.Point(9, 161)
        Me.LblShortCode.Name = "LblShortCode"
        Me.LblShortCode.Size = New System.Drawing.Size(66, 18)
        Me.LblShortCode.TabIndex = 48
        Me.LblShortCode.Text = "Cust. Type"
        '
        'TxtSecondary
        '
        Me.TxtSecondary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecondary.Location = New System.Drawing.Point(86, 184)
        Me.TxtSecondary.MaxLength = 30
        Me.TxtSecondary.Name = "TxtSecondary"
        Me.TxtSecondary.Size = New System.Drawing.Size(140, 23)
        Me.TxtSecondary.TabIndex = 8
        '
        'LblSecondary
        '
        Me.LblSecondary.AutoSize = True
        Me.LblSecondary.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSecondary.ForeColor = System.Drawing.Color.Black
        Me.LblSecondary.Location = New System.Drawing.Point(9, 188)
        Me.LblSecondary.Name = "LblSecondary"
        Me.LblSecondary.Size = New System.Drawing.Size(53, 18)
        Me.LblSecondary.TabIndex = 47
        Me.LblSecondary.Text = ""
        '
        'TxtRegion
        '
        Me.TxtRegion.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRegion.Location = New System.Drawing.Point(314, 211)
        Me.TxtRegion.MaxLength = 30
        Me.TxtRegion.Name = "TxtRegion"
        Me.TxtRegion.Size = New System.Drawing.Size(140, 23)
        Me.TxtRegion.TabIndex = 11
        '
        'LblRegion
        '
        Me.LblRegion.AutoSize = True
        Me.LblRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegion.ForeColor = System.Drawing.Color.Black
        Me.LblRegion.Location = New System.Drawing.Point(250, 215)
        Me.LblRegion.Name = "LblRegion"
        Me.LblRegion.Size = New System.Drawing.Size(56, 18)
        Me.LblRegion.TabIndex = 46
        Me.LblRegion.Text = "Cust-ID"
        '
        'TxtCity
        '
        Me.TxtCity.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCity.Location = New System.Drawing.Point(86, 265)
        Me.TxtCity.MaxLength = 30
        Me.TxtCity.Name = "TxtCity"
        Me.TxtCity.Size = New System.Drawing.Size(140, 23)
        Me.TxtCity.TabIndex = 14
        Me.TxtCity.Tag = ""
        '
        'LblCity
        '
        Me.LblCity.AutoSize = True
        Me.LblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCity.ForeColor = System.Drawing.Color.Black
        Me.LblCity.Location = New System.Drawing.Point(251, 241)
        Me.LblCity.Name = "LblCity"
        Me.LblCity.Size = New System.Drawing.Size(56, 18)
        Me.LblCity.TabIndex = 45
        Me.LblCity.Text = "Remark"
        '
        'TxtKeyReadOnly
        '
        Me.TxtKeyReadOnly.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TxtKeyReadOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtKeyReadOnly.Location = New System.Drawing.Point(86, 238)
        Me.TxtKeyReadOnly.MaxLength = 30
        Me.TxtKeyReadOnly.Name = "TxtKeyReadOnly"
        Me.TxtKeyReadOnly.ReadOnly = True
        Me.TxtKeyReadOnly.Size = New System.Drawing.Size(140, 23)
        Me.TxtKeyReadOnly.TabIndex = 12
        Me.TxtKeyReadOnly.Tag = "7"
        '
        'LblKey
        '
        Me.LblKey.AutoSize = True
        Me.LblKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblKey.ForeColor = System.Drawing.Color.Black
        Me.LblKey.Location = New System.Drawing.Point(9, 241)
        Me.LblKey.Name = "LblKey"
        Me.LblKey.Size = New System.Drawing.Size(39, 18)
        Me.LblKey.TabIndex = 43
        Me.LblKey.Text = "Vend"
        '
        'TxtPhone
        '
        Me.TxtPhone.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPhone.Location = New System.Drawing.Point(86, 211)
        Me.TxtPhone.MaxLength = 30
        Me.TxtPhone.Name = "TxtPhone"
        Me.TxtPhone.Size = New System.Drawing.Size(140, 23)
        Me.TxtPhone.TabIndex = 10
        Me.TxtPhone.Tag = "King"
        '
        'LblPhone
        '
        Me.LblPhone.AutoSize = True
        Me.LblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPhone.ForeColor = System.Drawing.Color.Black
        Me.LblPhone.Location = New System.Drawing.Point(9, 215)
        Me.LblPhone.Name = "LblPhone"
        Me.LblPhone.Size = New System.Drawing.Size(31, 18)
        Me.LblPhone.TabIndex = 39
        Me.LblPhone.Text = "Cur"
        '
        'TxtAddressLine
        '
        Me.TxtAddressLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAddressLine.Location = New System.Drawing.Point(86, 130)
        Me.TxtAddressLine.MaxLength = 100
        Me.TxtAddressLine.Name = "TxtAddressLine"
        Me.TxtAddressLine.Size = New System.Drawing.Size(368, 23)
        Me.TxtAddressLine.TabIndex = 5
        '
        'LblAddressLine
        '
        Me.LblAddressLine.AutoSize = True
        Me.LblAddressLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAddressLine.ForeColor = System.Drawing.Color.Black
        Me.LblAddressLine.Location = New System.Drawing.Point(9, 134)
        Me.LblAddressLine.Name = "LblAddressLine"
        Me.LblAddressLine.Size = New System.Drawing.Size(41, 18)
        Me.LblAddressLine.TabIndex = 37
        Me.LblAddressLine.Text = "Email"
        '
        'TxtAddress
        '
        Me.TxtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAddress.Location = New System.Drawing.Point(86, 103)
        Me.TxtAddress.MaxLength = 100
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.Size = New System.Drawing.Size(368, 23)
        Me.TxtAddress.TabIndex = 4
        '
        'LblAddress
        '
        Me.LblAddress.AutoSize = True
        Me.LblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAddress.ForeColor = System.Drawing.Color.Black
        Me.LblAddress.Location = New System.Drawing.Point(9, 106)
        Me.LblAddress.Name = "LblAddress"
        Me.LblAddress.Size = New System.Drawing.Size(41, 18)
        Me.LblAddress.TabIndex = 34
        Me.LblAddress.Text = "Addre"
        '
        'TxtName
        '
        Me.TxtName.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtName.Location = New System.Drawing.Point(86, 49)
        Me.TxtName.MaxLength = 50
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(368, 23)
        Me.TxtName.TabIndex = 2
        '
        'LblName
        '
        Me.LblName.AutoSize = True
        Me.LblName.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblName.ForeColor = System.Drawing.Color.Black
        Me.LblName.Location = New System.Drawing.Point(9, 53)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(44, 18)
        Me.LblName.TabIndex = 30
        Me.LblName.Text = "L Name"
        '
        'TxtNumber
        '
        Me.TxtNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNumber.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumber.Location = New System.Drawing.Point(86, 22)
        Me.TxtNumber.MaxLength = 10
        Me.TxtNumber.Name = "TxtNumber"
        Me.TxtNumber.Size = New System.Drawing.Size(140, 23)
        Me.TxtNumber.TabIndex = 0
        '
        'LblNumber
        '
        Me.LblNumber.AutoSize = True
        Me.LblNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNumber.ForeColor = System.Drawing.Color.Black
        Me.LblNumber.Location = New System.Drawing.Point(9, 26)
        Me.LblNumber.Name = "LblNumber"
        Me.LblNumber.Size = New System.Drawing.Size(39, 18)
        Me.LblNumber.TabIndex = 28
        Me.LblNumber.Text = "Code"
        '
        'ImportFileDialog
        '
        Me.ImportFileDialog.FileName = "OpenFileDialog1"
        '
        'GridRecords
        '
        Me.GridRecords.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridRecords.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.GridRecords.Location = New System.Drawing.Point(6, 381)
        Me.GridRecords.LookAndFeel.SkinName = "Foggy"
        Me.GridRecords.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridRecords.MainView = Me.GridViewRecords
        Me.GridRecords.Name = "GridRecords"
        Me.GridRecords.Size = New System.Drawing.Size(971, 144)
        Me.GridRecords.TabIndex = 8
        Me.GridRecords.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRecords})
        '
        'GridViewRecords
        '
        Me.GridViewRecords.Appearance.FooterPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.GridViewRecords.Appearance.FooterPanel.Options.UseFont = True
        Me.GridViewRecords.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.GridViewRecords.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewRecords.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.GridViewRecords.Appearance.Row.Options.UseFont = True
        Me.GridViewRecords.GridControl = Me.GridRecords
        Me.GridViewRecords.GroupPanelText = "Transaction Part List"
        Me.GridViewRecords.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "")})
        Me.GridViewRecords.Name = "GridViewRecords"
        Me.GridViewRecords.OptionsBehavior.Editable = False
        Me.GridViewRecords.OptionsCustomization.AllowGroup = False
        Me.GridViewRecords.OptionsMenu.EnableFooterMenu = False
        Me.GridViewRecords.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridViewRecords.OptionsView.ShowAutoFilterRow = True
        Me.GridViewRecords.OptionsView.ShowFooter = True
        Me.GridViewRecords.OptionsView.ShowGroupPanel = False
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Appearance.Options.UseFont = True
        Me.BtnClose.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnClose.Location = New System.Drawing.Point(364, 530)
        Me.BtnClose.LookAndFeel.SkinName = "London Liquid Sky"
        Me.BtnClose.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtnClose.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(70, 25)
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.Text = "&Cancel"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Appearance.Options.UseFont = True
        Me.BtnCancel.ImageOptions.Image = CType(resources.GetObject("btclose.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnCancel.Location = New System.Drawing.Point(285, 530)
        Me.BtnCancel.LookAndFeel.SkinName = "VS2010"
        Me.BtnCancel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtnCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(74, 25)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Text = "C&lose"
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Appearance.Options.UseFont = True
        Me.BtnDelete.ImageOptions.Image = CType(resources.GetObject("btview.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnDelete.Location = New System.Drawing.Point(203, 530)
        Me.BtnDelete.LookAndFeel.SkinName = "Caramel"
        Me.BtnDelete.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtnDelete.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(77, 25)
        Me.BtnDelete.TabIndex = 4
        Me.BtnDelete.Text = "V&iew Data"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Appearance.Options.UseFont = True
        Me.BtnSave.ImageOptions.Image = CType(resources.GetObject("btupdate.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnSave.Location = New System.Drawing.Point(135, 530)
        Me.BtnSave.LookAndFeel.SkinName = "London Liquid Sky"
        Me.BtnSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(63, 25)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "S&ave"
        '
        'BtnModify
        '
        Me.BtnModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnModify.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnModify.Appearance.Options.UseFont = True
        Me.BtnModify.ImageOptions.Image = CType(resources.GetObject("btdelete.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnModify.Location = New System.Drawing.Point(72, 530)
        Me.BtnModify.LookAndFeel.SkinName = "London Liquid Sky"
        Me.BtnModify.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtnModify.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnModify.Name = "BtnModify"
        Me.BtnModify.Size = New System.Drawing.Size(58, 25)
        Me.BtnModify.TabIndex = 2
        Me.BtnModify.Text = "D&elete"
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Appearance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Appearance.Options.UseFont = True
        Me.BtnAdd.ImageOptions.Image = CType(resources.GetObject("btadd.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnAdd.Location = New System.Drawing.Point(6, 530)
        Me.BtnAdd.LookAndFeel.SkinName = "Caramel"
        Me.BtnAdd.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtnAdd.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(61, 25)
        Me.BtnAdd.TabIndex = 0
        Me.BtnAdd.Text = "A&dd"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRefresh.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRefresh.Appearance.Options.UseFont = True
        Me.BtnRefresh.ImageOptions.Image = CType(resources.GetObject("btedit.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnRefresh.Location = New System.Drawing.Point(898, 530)
        Me.BtnRefresh.LookAndFeel.SkinName = "Caramel"
        Me.BtnRefresh.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtnRefresh.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(79, 25)
        Me.BtnRefresh.TabIndex = 7
        Me.BtnRefresh.Text = "Ed&it Data"
        '
        'MenuPrint
        '
        Me.MenuPrint.Name = "MenuPrint"
        Me.MenuPrint.Size = New System.Drawing.Size(229, 22)
        Me.MenuPrint.Text = "Default Screen"
        '
        'RecordEditForm4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnModify)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.GridRecords)
        Me.Controls.Add(Me.GrpDetails)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordEditForm4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transaction Part List"
        Me.GridContextMenu.ResumeLayout(False)
        Me.GrpDetails.ResumeLayout(False)
        Me.GrpDetails.PerformLayout()
        CType(Me.GridRecords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents GrpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents TxtReference As System.Windows.Forms.TextBox
    Friend WithEvents LblReference As System.Windows.Forms.Label
    Friend WithEvents TxtShortCode As System.Windows.Forms.TextBox
    Friend WithEvents LblShortCode As System.Windows.Forms.Label
    Friend WithEvents TxtSecondary As System.Windows.Forms.TextBox
    Friend WithEvents LblSecondary As System.Windows.Forms.Label
    Friend WithEvents TxtRegion As System.Windows.Forms.TextBox
    Friend WithEvents LblRegion As System.Windows.Forms.Label
    Friend WithEvents TxtCity As System.Windows.Forms.TextBox
    Friend WithEvents LblCity As System.Windows.Forms.Label
    Friend WithEvents TxtKeyReadOnly As System.Windows.Forms.TextBox
    Friend WithEvents LblKey As System.Windows.Forms.Label
    Friend WithEvents TxtPhone As System.Windows.Forms.TextBox
    Friend WithEvents LblPhone As System.Windows.Forms.Label
    Friend WithEvents TxtAddressLine As System.Windows.Forms.TextBox
    Friend WithEvents LblAddressLine As System.Windows.Forms.Label
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents LblAddress As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents TxtNumber As System.Windows.Forms.TextBox
    Friend WithEvents LblNumber As System.Windows.Forms.Label
    Friend WithEvents LblOwner As System.Windows.Forms.Label
    Friend WithEvents CmbOwner As System.Windows.Forms.ComboBox
    Friend WithEvents TxtZip As System.Windows.Forms.TextBox
    Friend WithEvents LblZip As System.Windows.Forms.Label
    Friend WithEvents LblId As System.Windows.Forms.Label
    Friend WithEvents LblDueDate As System.Windows.Forms.Label
    Friend WithEvents DtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDateTo As System.Windows.Forms.Label
    Friend WithEvents DtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtAltCode As System.Windows.Forms.TextBox
    Friend WithEvents LblAltCode As System.Windows.Forms.Label
    Friend WithEvents TxtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LblRemarks As System.Windows.Forms.Label
    Friend WithEvents TxtContactName As System.Windows.Forms.TextBox
    Friend WithEvents LblContactName As System.Windows.Forms.Label
    Friend WithEvents TxtShortName As System.Windows.Forms.TextBox
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents LblComments As System.Windows.Forms.Label
    Friend WithEvents TxtFullName As System.Windows.Forms.TextBox
    Friend WithEvents LblFullName As System.Windows.Forms.Label
    Friend WithEvents LblShortName As System.Windows.Forms.Label
    Friend WithEvents LblLanguage As System.Windows.Forms.Label
    Friend WithEvents TxtLanguage As System.Windows.Forms.TextBox
    Friend WithEvents LblExt As System.Windows.Forms.Label
    Friend WithEvents TxtExt As System.Windows.Forms.TextBox
    Friend WithEvents LblArea As System.Windows.Forms.Label
    Friend WithEvents TxtArea As System.Windows.Forms.TextBox
    Friend WithEvents LblEmail As System.Windows.Forms.Label
    Friend WithEvents CmbFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents LblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents LblType As System.Windows.Forms.Label
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents LblCategory As System.Windows.Forms.Label
    Friend WithEvents CmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents LblYear As System.Windows.Forms.Label
    Friend WithEvents CmbTerm As System.Windows.Forms.ComboBox
    Friend WithEvents TxtLocation As System.Windows.Forms.TextBox
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As System.Windows.Forms.TextBox
    Friend WithEvents LblAmount As System.Windows.Forms.Label
    Friend WithEvents LblCurrency As System.Windows.Forms.Label
    Friend WithEvents CmbPriority As System.Windows.Forms.ComboBox
    Friend WithEvents LblDepartment As System.Windows.Forms.Label
    Friend WithEvents TxtDepartment As System.Windows.Forms.TextBox
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuExportExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents LblPeriod As System.Windows.Forms.Label
    Friend WithEvents CmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents GridRecords As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRecords As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnModify As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuPrint As System.Windows.Forms.ToolStripMenuItem
End Class

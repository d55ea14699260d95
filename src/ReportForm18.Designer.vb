<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm18
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.ResultsGrid = New System.Windows.Forms.DataGridView()
        Me.ColumnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTypeCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRevision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnOwner = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCreatedAt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnUpdatedAt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRemarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnGuide = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTaxBase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBalanceDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBalanceCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSequence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDiscountRate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTotalHL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.FilterPanel = New System.Windows.Forms.Panel()
        Me.LabelCodeFrom = New System.Windows.Forms.Label()
        Me.LabelCodeTo = New System.Windows.Forms.Label()
        Me.CodeToTextBox = New System.Windows.Forms.TextBox()
        Me.CodeFromTextBox = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.LabelCode = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.LabelDateTo = New System.Windows.Forms.Label()
        Me.LabelDateFrom = New System.Windows.Forms.Label()
        Me.DateToPicker = New System.Windows.Forms.DateTimePicker()
        Me.DateFromPicker = New System.Windows.Forms.DateTimePicker()
        Me.SearchButton = New System.Windows.Forms.Button()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Image = ImageResources.PrintIcon
        Me.ExportButton.Location = New System.Drawing.Point(913, 12)
        Me.ExportButton.Name = "ExpandedList"
        Me.ExportButton.Size = New System.Drawing.Size(75, 29)
        Me.ExportButton.TabIndex = 8
        Me.ExportButton.Text = "Imprimir"
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'ResultsGrid
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
        Me.ResultsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnId, Me.ColumnKey, Me.ColumnTypeCode, Me.ColumnTitle, Me.ColumnRevision, Me.ColumnStatus, Me.ColumnOwner, Me.ColumnCreatedAt, Me.ColumnUpdatedAt, Me.ColumnRemarks, Me.ColumnGuide, Me.ColumnTaxBase, Me.ColumnUnitPrice, Me.ColumnTotal, Me.ColumnDiscount, Me.ColumnBalanceDebit, Me.ColumnBalanceCredit, Me.ColumnSequence, Me.ColumnDiscountRate, Me.ColumnTotalHL})
        Me.ResultsGrid.Location = New System.Drawing.Point(10, 63)
        Me.ResultsGrid.Name = "dtVentas"
        Me.ResultsGrid.RowHeadersWidth = 21
        Me.ResultsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LavenderBlush
        Me.ResultsGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ResultsGrid.Size = New System.Drawing.Size(1074, 573)
        Me.ResultsGrid.TabIndex = 7
        '
        'ColumnId
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnId.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColumnId.HeaderText = "Id"
        Me.ColumnId.Name = "Id_Pendientes"
        Me.ColumnId.ReadOnly = True
        Me.ColumnId.Visible = False
        Me.ColumnId.Width = 40
        '
        'ColumnKey
        '
        Me.ColumnKey.HeaderText = "Emp"
        Me.ColumnKey.Name = "idempresa"
        Me.ColumnKey.ReadOnly = True
        Me.ColumnKey.Visible = False
        '
        'ColumnTypeCode
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnTypeCode.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColumnTypeCode.HeaderText = "Empresa"
        Me.ColumnTypeCode.Name = "DesEmpresa"
        Me.ColumnTypeCode.ReadOnly = True
        '
        'ColumnTitle
        '
        Me.ColumnTitle.HeaderText = "Ubicacion"
        Me.ColumnTitle.Name = "Ubicacion"
        Me.ColumnTitle.ReadOnly = True
        Me.ColumnTitle.Width = 110
        '
        'ColumnRevision
        '
        Me.ColumnRevision.HeaderText = "Centro"
        Me.ColumnRevision.Name = "CentroId"
        Me.ColumnRevision.ReadOnly = True
        Me.ColumnRevision.Visible = False
        '
        'ColumnStatus
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnStatus.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColumnStatus.HeaderText = "Centro"
        Me.ColumnStatus.Name = "Centro"
        Me.ColumnStatus.ReadOnly = True
        '
        'ColumnOwner
        '
        Me.ColumnOwner.HeaderText = "Pdv"
        Me.ColumnOwner.Name = "Pedido"
        Me.ColumnOwner.ReadOnly = True
        '
        'ColumnCreatedAt
        '
        Me.ColumnCreatedAt.HeaderText = "RazonSocial"
        Me.ColumnCreatedAt.Name = "RazonSocial"
        Me.ColumnCreatedAt.ReadOnly = True
        Me.ColumnCreatedAt.Visible = False
        '
        'ColumnUpdatedAt
        '
        Me.ColumnUpdatedAt.HeaderText = "Hoja"
        Me.ColumnUpdatedAt.Name = "HojaRuta"
        Me.ColumnUpdatedAt.ReadOnly = True
        '
        'ColumnRemarks
        '
        Me.ColumnRemarks.HeaderText = "Estado"
        Me.ColumnRemarks.Name = "Estado"
        Me.ColumnRemarks.ReadOnly = True
        Me.ColumnRemarks.Visible = False
        '
        'ColumnGuide
        '
        Me.ColumnGuide.HeaderText = "Guia"
        Me.ColumnGuide.Name = "Guia"
        Me.ColumnGuide.ReadOnly = True
        '
        'ColumnTaxBase
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColumnTaxBase.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColumnTaxBase.HeaderText = "B.Sist"
        Me.ColumnTaxBase.Name = "Base_imponible"
        Me.ColumnTaxBase.ReadOnly = True
        '
        'ColumnUnitPrice
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColumnUnitPrice.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColumnUnitPrice.HeaderText = "Peso"
        Me.ColumnUnitPrice.Name = "Peso"
        Me.ColumnUnitPrice.ReadOnly = True
        '
        'ColumnTotal
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColumnTotal.DefaultCellStyle = DataGridViewCellStyle9
        Me.ColumnTotal.HeaderText = "Volumen"
        Me.ColumnTotal.Name = "Volumen"
        Me.ColumnTotal.ReadOnly = True
        '
        'ColumnDiscount
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColumnDiscount.DefaultCellStyle = DataGridViewCellStyle10
        Me.ColumnDiscount.HeaderText = "Cantidad"
        Me.ColumnDiscount.Name = "Cantidad"
        Me.ColumnDiscount.ReadOnly = True
        Me.ColumnDiscount.Visible = False
        '
        'ColumnBalanceDebit
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Red
        Me.ColumnBalanceDebit.DefaultCellStyle = DataGridViewCellStyle11
        Me.ColumnBalanceDebit.HeaderText = "Cajas"
        Me.ColumnBalanceDebit.Name = "TotalCajas"
        Me.ColumnBalanceDebit.ReadOnly = True
        '
        'ColumnBalanceCredit
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Blue
        Me.ColumnBalanceCredit.DefaultCellStyle = DataGridViewCellStyle12
        Me.ColumnBalanceCredit.HeaderText = "Bult"
        Me.ColumnBalanceCredit.Name = "TotalBultos"
        Me.ColumnBalanceCredit.ReadOnly = True
        '
        'ColumnSequence
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColumnSequence.DefaultCellStyle = DataGridViewCellStyle13
        Me.ColumnSequence.HeaderText = "CantBult"
        Me.ColumnSequence.Name = "CantBultos"
        Me.ColumnSequence.ReadOnly = True
        Me.ColumnSequence.Visible = False
        '
        'ColumnDiscountRate
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColumnDiscountRate.DefaultCellStyle = DataGridViewCellStyle14
        Me.ColumnDiscountRate.HeaderText = "%"
        Me.ColumnDiscountRate.Name = "Dto1"
        Me.ColumnDiscountRate.ReadOnly = True
        Me.ColumnDiscountRate.Visible = False
        '
        'ColumnTotalHL
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Green
        Me.ColumnTotalHL.DefaultCellStyle = DataGridViewCellStyle15
        Me.ColumnTotalHL.HeaderText = "Tot H"
        Me.ColumnTotalHL.Name = "TotalHL"
        Me.ColumnTotalHL.ReadOnly = True
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(ImageResources.BackIcon, System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(994, 12)
        Me.CloseButton.Name = "Exit"
        Me.CloseButton.Size = New System.Drawing.Size(72, 29)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "Volver"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'FilterPanel
        '
        Me.FilterPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FilterPanel.Controls.Add(Me.LabelCodeFrom)
        Me.FilterPanel.Controls.Add(Me.LabelCodeTo)
        Me.FilterPanel.Controls.Add(Me.CodeToTextBox)
        Me.FilterPanel.Controls.Add(Me.CodeFromTextBox)
        Me.FilterPanel.Controls.Add(Me.LabelName)
        Me.FilterPanel.Controls.Add(Me.NameTextBox)
        Me.FilterPanel.Controls.Add(Me.LabelCode)
        Me.FilterPanel.Controls.Add(Me.CodeTextBox)
        Me.FilterPanel.Controls.Add(Me.LabelDateTo)
        Me.FilterPanel.Controls.Add(Me.LabelDateFrom)
        Me.FilterPanel.Controls.Add(Me.DateToPicker)
        Me.FilterPanel.Controls.Add(Me.DateFromPicker)
        Me.FilterPanel.Controls.Add(Me.ExportButton)
        Me.FilterPanel.Controls.Add(Me.CloseButton)
        Me.FilterPanel.Controls.Add(Me.SearchButton)
        Me.FilterPanel.Location = New System.Drawing.Point(10, 7)
        Me.FilterPanel.Name = "Panel1"
        Me.FilterPanel.Size = New System.Drawing.Size(1074, 50)
        Me.FilterPanel.TabIndex = 0
        '
        'LabelCodeFrom
        '
        Me.LabelCodeFrom.AutoSize = True
        Me.LabelCodeFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodeFrom.ForeColor = System.Drawing.Color.Black
        Me.LabelCodeFrom.Location = New System.Drawing.Point(199, 4)
        Me.LabelCodeFrom.Name = "Label10"
        Me.LabelCodeFrom.Size = New System.Drawing.Size(44, 13)
        Me.LabelCodeFrom.TabIndex = 172
        Me.LabelCodeFrom.Text = "Pedido"
        '
        'LabelCodeTo
        '
        Me.LabelCodeTo.AutoSize = True
        Me.LabelCodeTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodeTo.ForeColor = System.Drawing.Color.Black
        Me.LabelCodeTo.Location = New System.Drawing.Point(269, 4)
        Me.LabelCodeTo.Name = "Label9"
        Me.LabelCodeTo.Size = New System.Drawing.Size(46, 13)
        Me.LabelCodeTo.TabIndex = 171
        Me.LabelCodeTo.Text = "nº Guia"
        '
        'CodeToTextBox
        '
        Me.CodeToTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeToTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeToTextBox.Location = New System.Drawing.Point(272, 20)
        Me.CodeToTextBox.MaxLength = 50
        Me.CodeToTextBox.Name = "tbGUia"
        Me.CodeToTextBox.Size = New System.Drawing.Size(66, 21)
        Me.CodeToTextBox.TabIndex = 3
        '
        'CodeFromTextBox
        '
        Me.CodeFromTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeFromTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeFromTextBox.Location = New System.Drawing.Point(202, 20)
        Me.CodeFromTextBox.MaxLength = 50
        Me.CodeFromTextBox.Name = "tbPedido"
        Me.CodeFromTextBox.Size = New System.Drawing.Size(66, 21)
        Me.CodeFromTextBox.TabIndex = 2
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.Black
        Me.LabelName.Location = New System.Drawing.Point(510, 4)
        Me.LabelName.Name = "Label6"
        Me.LabelName.Size = New System.Drawing.Size(63, 13)
        Me.LabelName.TabIndex = 168
        Me.LabelName.Text = "Razon Soc."
        '
        'NameTextBox
        '
        Me.NameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(513, 20)
        Me.NameTextBox.MaxLength = 50
        Me.NameTextBox.Name = "tbRazonSocial"
        Me.NameTextBox.Size = New System.Drawing.Size(159, 21)
        Me.NameTextBox.TabIndex = 5
        '
        'LabelCode
        '
        Me.LabelCode.AutoSize = True
        Me.LabelCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCode.ForeColor = System.Drawing.Color.Black
        Me.LabelCode.Location = New System.Drawing.Point(339, 4)
        Me.LabelCode.Name = "Label3"
        Me.LabelCode.Size = New System.Drawing.Size(66, 13)
        Me.LabelCode.TabIndex = 160
        Me.LabelCode.Text = "Ubicacion"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodeTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox.Location = New System.Drawing.Point(342, 20)
        Me.CodeTextBox.MaxLength = 50
        Me.CodeTextBox.Name = "tbUbicacion"
        Me.CodeTextBox.Size = New System.Drawing.Size(167, 21)
        Me.CodeTextBox.TabIndex = 4
        '
        'LabelDateTo
        '
        Me.LabelDateTo.AutoSize = True
        Me.LabelDateTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateTo.ForeColor = System.Drawing.Color.Black
        Me.LabelDateTo.Location = New System.Drawing.Point(102, 4)
        Me.LabelDateTo.Name = "LabelDesde"
        Me.LabelDateTo.Size = New System.Drawing.Size(20, 13)
        Me.LabelDateTo.TabIndex = 104
        Me.LabelDateTo.Text = "Al"
        '
        'LabelDateFrom
        '
        Me.LabelDateFrom.AutoSize = True
        Me.LabelDateFrom.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateFrom.ForeColor = System.Drawing.Color.Black
        Me.LabelDateFrom.Location = New System.Drawing.Point(5, 4)
        Me.LabelDateFrom.Name = "LabelDesdee"
        Me.LabelDateFrom.Size = New System.Drawing.Size(36, 13)
        Me.LabelDateFrom.TabIndex = 103
        Me.LabelDateFrom.Text = "Desde"
        '
        'DateToPicker
        '
        Me.DateToPicker.CustomFormat = "dd/MM/yyyy"
        Me.DateToPicker.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateToPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateToPicker.Location = New System.Drawing.Point(105, 20)
        Me.DateToPicker.Name = "dtp_Hasta"
        Me.DateToPicker.Size = New System.Drawing.Size(93, 21)
        Me.DateToPicker.TabIndex = 1
        '
        'DateFromPicker
        '
        Me.DateFromPicker.CustomFormat = "dd/MM/yyyy"
        Me.DateFromPicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFromPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateFromPicker.Location = New System.Drawing.Point(8, 20)
        Me.DateFromPicker.Name = "dtp_Desde"
        Me.DateFromPicker.Size = New System.Drawing.Size(93, 21)
        Me.DateFromPicker.TabIndex = 0
        '
        'SearchButton
        '
        Me.SearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
        Me.SearchButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Image = CType(ImageResources.SearchIcon, System.Drawing.Image)
        Me.SearchButton.Location = New System.Drawing.Point(828, 12)
        Me.SearchButton.Name = "Buscar"
        Me.SearchButton.Size = New System.Drawing.Size(79, 29)
        Me.SearchButton.TabIndex = 6
        Me.SearchButton.Text = "Buscar"
        Me.SearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SearchButton.UseVisualStyleBackColor = False
        '
        'ReportForm18
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 645)
        Me.Controls.Add(Me.ResultsGrid)
        Me.Controls.Add(Me.FilterPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "ReportForm18"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Busqueda de Pedidos"
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents ResultsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents FilterPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents LabelDateTo As System.Windows.Forms.Label
    Friend WithEvents LabelDateFrom As System.Windows.Forms.Label
    Friend WithEvents DateToPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateFromPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelCodeFrom As System.Windows.Forms.Label
    Friend WithEvents LabelCodeTo As System.Windows.Forms.Label
    Friend WithEvents CodeToTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeFromTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ColumnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTypeCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRevision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnOwner As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCreatedAt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnUpdatedAt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRemarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnGuide As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTaxBase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBalanceDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBalanceCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSequence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDiscountRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTotalHL As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

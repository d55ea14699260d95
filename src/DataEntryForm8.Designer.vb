Partial Public Class DataEntryForm8
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents InputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _totalsLabel As System.Windows.Forms.Label
    Friend WithEvents _periodLabel As System.Windows.Forms.Label
    Friend WithEvents _selectAllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _startDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _endDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dateLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _detailsStartLabel As System.Windows.Forms.Label
    Friend WithEvents _detailsEndLabel As System.Windows.Forms.Label
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents OutputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _outputCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents _phoneLabel As System.Windows.Forms.Label
    Friend WithEvents _detailsStatusLabel As System.Windows.Forms.Label
    Friend WithEvents PhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InvoiceNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ItemComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _detailsOwnerTitleLabel As System.Windows.Forms.Label
    Friend WithEvents SecondaryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents _balanceLabel As System.Windows.Forms.Label
    Friend WithEvents PrimaryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents _detailsNameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ResultGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _resultGridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _rowCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rowPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rowDetailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _detailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _detailsNoteLabel As System.Windows.Forms.Label
    Friend WithEvents _reportLabel As System.Windows.Forms.Label
    Friend WithEvents _reportComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents RemarkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _detailsAmountLabel As System.Windows.Forms.Label
    Friend WithEvents _detailsRateLabel As System.Windows.Forms.Label
    Friend WithEvents UntilDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _detailsTotalLabel As System.Windows.Forms.Label
    Friend WithEvents _detailsKindLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SummaryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _detailsTitleLabel As System.Windows.Forms.Label
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents AmountGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _summaryTotalLabel As System.Windows.Forms.Label
    Friend WithEvents ReportTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _quantityLabel As System.Windows.Forms.Label
    Friend WithEvents _referenceLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents _filterFromLabel As System.Windows.Forms.Label
    Friend WithEvents QuantityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UnitPriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _filterToLabel As System.Windows.Forms.Label
    Friend WithEvents DiscountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _filterNameLabel As System.Windows.Forms.Label
    Friend WithEvents SubtotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AdvanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BalanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _filterRateLabel As System.Windows.Forms.Label
    Friend WithEvents _advanceLabel As System.Windows.Forms.Label
    Friend WithEvents _balancePercentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _adjustmentPercentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _adjustmentLabel As System.Windows.Forms.Label
    Friend WithEvents _paidTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _paidLabel As System.Windows.Forms.Label
    Friend WithEvents _adjustmentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _referenceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _baseAmountLabel As System.Windows.Forms.Label
    Friend WithEvents _baseAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _thirdRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _secondRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _secondPercentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _firstRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _firstPercentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _netTotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _periodEndLabel As System.Windows.Forms.Label
    Friend WithEvents _periodStartLabel As System.Windows.Forms.Label
    Friend WithEvents _periodEndPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _periodStartPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _ratesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    Friend WithEvents _kindExtraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KindCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents KindValueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents _extraCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KindLabel As System.Windows.Forms.Label
    Friend WithEvents _netTotalLabel As System.Windows.Forms.Label
    Friend WithEvents KindCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents _recordsCountLabel As System.Windows.Forms.Label
    Friend WithEvents UnitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WeightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _entryCodeLabel As System.Windows.Forms.Label
    Friend WithEvents _entryNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _entryNameLabel As System.Windows.Forms.Label
    Friend WithEvents LengthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _entryValueLabel As System.Windows.Forms.Label
    Friend WithEvents _entryNoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _entryNoteLabel As System.Windows.Forms.Label
    Friend WithEvents _thirdRateLabel As System.Windows.Forms.Label
    Friend WithEvents _firstRateLabel As System.Windows.Forms.Label
    Friend WithEvents _secondRateLabel As System.Windows.Forms.Label
    Friend WithEvents _gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _gridExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _gridPrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _gridFilterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _gridResetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _previewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _gridDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _actionsResultLabel As System.Windows.Forms.Label
    Friend WithEvents _actionsErrorLabel As System.Windows.Forms.Label
    Friend WithEvents _countLabel As System.Windows.Forms.Label
    Friend WithEvents _errorCountLabel As System.Windows.Forms.Label
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ItemGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AddButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _confirmButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _saveButton As DevExpress.XtraEditors.SimpleButton
    Friend CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _closeButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _startDateLabel As System.Windows.Forms.Label
    Friend WithEvents _balanceLabel2 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataEntryForm8))
        Me.InputGroup = New System.Windows.Forms.GroupBox()
        Me._totalsLabel = New System.Windows.Forms.Label()
        Me._periodLabel = New System.Windows.Forms.Label()
        Me._selectAllCheckBox = New System.Windows.Forms.CheckBox()
        Me._startDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._endDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._dateLabel = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._detailsStartLabel = New System.Windows.Forms.Label()
        Me._detailsEndLabel = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.OutputTextBox = New System.Windows.Forms.TextBox()
        Me._outputCaptionLabel = New System.Windows.Forms.Label()
        Me._phoneLabel = New System.Windows.Forms.Label()
        Me._detailsStatusLabel = New System.Windows.Forms.Label()
        Me.PhoneTextBox = New System.Windows.Forms.TextBox()
        Me.InvoiceNoTextBox = New System.Windows.Forms.TextBox()
        Me.ItemComboBox = New System.Windows.Forms.ComboBox()
        Me._detailsOwnerTitleLabel = New System.Windows.Forms.Label()
        Me.SecondaryLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._balanceLabel = New System.Windows.Forms.Label()
        Me.PrimaryLookUp = New DevExpress.XtraEditors.LookUpEdit()
        Me._detailsNameLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.ResultGrid = New DevExpress.XtraGrid.GridControl()
        Me._resultGridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._rowCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rowPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rowDetailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._detailGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me._detailsNoteLabel = New System.Windows.Forms.Label()
        Me._reportLabel = New System.Windows.Forms.Label()
        Me._reportComboBox = New System.Windows.Forms.ComboBox()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.RemarkTextBox = New System.Windows.Forms.TextBox()
        Me._detailsAmountLabel = New System.Windows.Forms.Label()
        Me._detailsRateLabel = New System.Windows.Forms.Label()
        Me.UntilDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._detailsTotalLabel = New System.Windows.Forms.Label()
        Me._detailsKindLabel = New System.Windows.Forms.Label()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.SummaryTextBox = New System.Windows.Forms.TextBox()
        Me._detailsTitleLabel = New System.Windows.Forms.Label()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.AmountGroup = New System.Windows.Forms.GroupBox()
        Me._summaryTotalLabel = New System.Windows.Forms.Label()
        Me.ReportTextBox = New System.Windows.Forms.TextBox()
        Me._quantityLabel = New System.Windows.Forms.Label()
        Me._referenceLabel = New System.Windows.Forms.Label()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me._filterFromLabel = New System.Windows.Forms.Label()
        Me.QuantityTextBox = New System.Windows.Forms.TextBox()
        Me.UnitPriceTextBox = New System.Windows.Forms.TextBox()
        Me._filterToLabel = New System.Windows.Forms.Label()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me.TaxTextBox = New System.Windows.Forms.TextBox()
        Me._filterNameLabel = New System.Windows.Forms.Label()
        Me.SubtotalTextBox = New System.Windows.Forms.TextBox()
        Me.AdvanceTextBox = New System.Windows.Forms.TextBox()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me._filterRateLabel = New System.Windows.Forms.Label()
        Me._advanceLabel = New System.Windows.Forms.Label()
        Me._balancePercentTextBox = New System.Windows.Forms.TextBox()
        Me._adjustmentPercentTextBox = New System.Windows.Forms.TextBox()
        Me._adjustmentLabel = New System.Windows.Forms.Label()
        Me._paidTextBox = New System.Windows.Forms.TextBox()
        Me._paidLabel = New System.Windows.Forms.Label()
        Me._adjustmentTextBox = New System.Windows.Forms.TextBox()
        Me._referenceTextBox = New System.Windows.Forms.TextBox()
        Me._baseAmountLabel = New System.Windows.Forms.Label()
        Me._baseAmountTextBox = New System.Windows.Forms.TextBox()
        Me._thirdRateTextBox = New System.Windows.Forms.TextBox()
        Me._secondRateTextBox = New System.Windows.Forms.TextBox()
        Me._secondPercentTextBox = New System.Windows.Forms.TextBox()
        Me._firstRateTextBox = New System.Windows.Forms.TextBox()
        Me._firstPercentTextBox = New System.Windows.Forms.TextBox()
        Me._netTotalTextBox = New System.Windows.Forms.TextBox()
        Me._periodEndLabel = New System.Windows.Forms.Label()
        Me._periodStartLabel = New System.Windows.Forms.Label()
        Me._periodEndPicker = New System.Windows.Forms.DateTimePicker()
        Me._periodStartPicker = New System.Windows.Forms.DateTimePicker()
        Me._ratesGroup = New System.Windows.Forms.GroupBox()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me._kindExtraTextBox = New System.Windows.Forms.TextBox()
        Me.KindCaptionLabel = New System.Windows.Forms.Label()
        Me.KindValueTextBox = New System.Windows.Forms.TextBox()
        Me.ValueLabel = New System.Windows.Forms.Label()
        Me._extraCodeTextBox = New System.Windows.Forms.TextBox()
        Me.KindLabel = New System.Windows.Forms.Label()
        Me._netTotalLabel = New System.Windows.Forms.Label()
        Me.KindCodeTextBox = New System.Windows.Forms.TextBox()
        Me.NameCaptionLabel = New System.Windows.Forms.Label()
        Me._recordsCountLabel = New System.Windows.Forms.Label()
        Me.UnitTextBox = New System.Windows.Forms.TextBox()
        Me.WeightTextBox = New System.Windows.Forms.TextBox()
        Me._entryCodeLabel = New System.Windows.Forms.Label()
        Me._entryNameTextBox = New System.Windows.Forms.TextBox()
        Me._entryNameLabel = New System.Windows.Forms.Label()
        Me.LengthTextBox = New System.Windows.Forms.TextBox()
        Me._entryValueLabel = New System.Windows.Forms.Label()
        Me._entryNoteTextBox = New System.Windows.Forms.TextBox()
        Me._entryNoteLabel = New System.Windows.Forms.Label()
        Me._thirdRateLabel = New System.Windows.Forms.Label()
        Me._firstRateLabel = New System.Windows.Forms.Label()
        Me._secondRateLabel = New System.Windows.Forms.Label()
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._gridExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridPrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridFilterMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridResetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._printMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._previewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._gridDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._actionsResultLabel = New System.Windows.Forms.Label()
        Me._actionsErrorLabel = New System.Windows.Forms.Label()
        Me._countLabel = New System.Windows.Forms.Label()
        Me._errorCountLabel = New System.Windows.Forms.Label()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.ItemGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AddButton = New DevExpress.XtraEditors.SimpleButton()
        Me.EditButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DeleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me._confirmButton = New DevExpress.XtraEditors.SimpleButton()
        Me._saveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me._closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CountTextBox = New System.Windows.Forms.TextBox()
        Me._startDateLabel = New System.Windows.Forms.Label()
        Me._balanceLabel2 = New System.Windows.Forms.Label()
        Me.InputGroup.SuspendLayout()
        CType(Me.SecondaryLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryLookUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._resultGridContextMenu.SuspendLayout()
        CType(Me._detailGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AmountGroup.SuspendLayout()
        Me._ratesGroup.SuspendLayout()
        Me._gridContextMenu.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InputGroup
        '
        Me.InputGroup.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputGroup.Controls.Add(Me._totalsLabel)
        Me.InputGroup.Controls.Add(Me._periodLabel)
        Me.InputGroup.Controls.Add(Me._startDatePicker)
        Me.InputGroup.Controls.Add(Me._endDatePicker)
        Me.InputGroup.Controls.Add(Me._dateLabel)
        Me.InputGroup.Controls.Add(Me.NoteLabel)
        Me.InputGroup.Controls.Add(Me.ToDatePicker)
        Me.InputGroup.Controls.Add(Me._detailsStartLabel)
        Me.InputGroup.Controls.Add(Me._detailsEndLabel)
        Me.InputGroup.Controls.Add(Me.FromDatePicker)
        Me.InputGroup.Controls.Add(Me.OutputTextBox)
        Me.InputGroup.Controls.Add(Me._outputCaptionLabel)
        Me.InputGroup.Controls.Add(Me._phoneLabel)
        Me.InputGroup.Controls.Add(Me._detailsStatusLabel)
        Me.InputGroup.Controls.Add(Me.PhoneTextBox)
        Me.InputGroup.Controls.Add(Me.InvoiceNoTextBox)
        Me.InputGroup.Controls.Add(Me.ItemComboBox)
        Me.InputGroup.Controls.Add(Me._detailsOwnerTitleLabel)
        Me.InputGroup.Controls.Add(Me.SecondaryLookUp)
        Me.InputGroup.Controls.Add(Me._balanceLabel)
        Me.InputGroup.Controls.Add(Me.PrimaryLookUp)
        Me.InputGroup.Controls.Add(Me._detailsNameLabel)
        Me.InputGroup.Controls.Add(Me.NameTextBox)
        Me.InputGroup.Controls.Add(Me.ResultGrid)
        Me.InputGroup.Controls.Add(Me._detailsNoteLabel)
        Me.InputGroup.Controls.Add(Me._reportLabel)
        Me.InputGroup.Controls.Add(Me._reportComboBox)
        Me.InputGroup.Controls.Add(Me.SearchButton)
        Me.InputGroup.Controls.Add(Me.RemarkTextBox)
        Me.InputGroup.Controls.Add(Me._detailsAmountLabel)
        Me.InputGroup.Controls.Add(Me._detailsRateLabel)
        Me.InputGroup.Controls.Add(Me.UntilDatePicker)
        Me.InputGroup.Controls.Add(Me._detailsTotalLabel)
        Me.InputGroup.Controls.Add(Me._detailsKindLabel)
        Me.InputGroup.Controls.Add(Me.CategoryComboBox)
        Me.InputGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.InputGroup.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputGroup.Location = New System.Drawing.Point(7, 4)
        Me.InputGroup.Name = "InputGroup"
        Me.InputGroup.Size = New System.Drawing.Size(1129, 301)
        Me.InputGroup.TabIndex = 1
        Me.InputGroup.TabStop = False
        Me.InputGroup.Text = ""
        '
        '_totalsLabel
        '
        Me._totalsLabel.AutoSize = True
        Me._totalsLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._totalsLabel.Location = New System.Drawing.Point(837, 78)
        Me._totalsLabel.Name = "_totalsLabel"
        Me._totalsLabel.Size = New System.Drawing.Size(19, 15)
        Me._totalsLabel.TabIndex = 799
        Me._totalsLabel.Text = ""
        '
        '_periodLabel
        '
        Me._periodLabel.AutoSize = True
        Me._periodLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodLabel.Location = New System.Drawing.Point(670, 78)
        Me._periodLabel.Name = "_periodLabel"
        Me._periodLabel.Size = New System.Drawing.Size(55, 15)
        Me._periodLabel.TabIndex = 798
        Me._periodLabel.Text = ""
        '
        '_selectAllCheckBox
        '
        Me._selectAllCheckBox.AutoSize = True
        Me._selectAllCheckBox.Location = New System.Drawing.Point(7, 308)
        Me._selectAllCheckBox.Name = "_selectAllCheckBox"
        Me._selectAllCheckBox.Size = New System.Drawing.Size(68, 17)
        Me._selectAllCheckBox.TabIndex = 802
        Me._selectAllCheckBox.Text = ""
        Me._selectAllCheckBox.UseVisualStyleBackColor = True
        '
        '_startDatePicker
        '
        Me._startDatePicker.Checked = False
        Me._startDatePicker.CustomFormat = ""
        Me._startDatePicker.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._startDatePicker.Location = New System.Drawing.Point(858, 74)
        Me._startDatePicker.Name = "_startDatePicker"
        Me._startDatePicker.ShowCheckBox = True
        Me._startDatePicker.Size = New System.Drawing.Size(105, 23)
        Me._startDatePicker.TabIndex = 13
        '
        '_endDatePicker
        '
        Me._endDatePicker.Checked = False
        Me._endDatePicker.CustomFormat = ""
        Me._endDatePicker.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._endDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._endDatePicker.Location = New System.Drawing.Point(730, 74)
        Me._endDatePicker.Name = "_endDatePicker"
        Me._endDatePicker.ShowCheckBox = True
        Me._endDatePicker.Size = New System.Drawing.Size(105, 23)
        Me._endDatePicker.TabIndex = 12
        '
        '_dateLabel
        '
        Me._dateLabel.AutoSize = True
        Me._dateLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dateLabel.ForeColor = System.Drawing.Color.Black
        Me._dateLabel.Location = New System.Drawing.Point(286, 23)
        Me._dateLabel.Name = "_dateLabel"
        Me._dateLabel.Size = New System.Drawing.Size(32, 13)
        Me._dateLabel.TabIndex = 795
        Me._dateLabel.Text = ""
        Me._dateLabel.Visible = False
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Black
        Me.NoteLabel.Location = New System.Drawing.Point(78, 76)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(34, 13)
        Me.NoteLabel.TabIndex = 729
        Me.NoteLabel.Text = ""
        Me.NoteLabel.Visible = False
        '
        'ToDatePicker
        '
        Me.ToDatePicker.CustomFormat = ""
        Me.ToDatePicker.Enabled = False
        Me.ToDatePicker.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDatePicker.Location = New System.Drawing.Point(1027, 19)
        Me.ToDatePicker.Name = "ToDatePicker"
        Me.ToDatePicker.Size = New System.Drawing.Size(94, 23)
        Me.ToDatePicker.TabIndex = 9
        '
        '_detailsStartLabel
        '
        Me._detailsStartLabel.AutoSize = True
        Me._detailsStartLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsStartLabel.Location = New System.Drawing.Point(968, 23)
        Me._detailsStartLabel.Name = "_detailsStartLabel"
        Me._detailsStartLabel.Size = New System.Drawing.Size(55, 15)
        Me._detailsStartLabel.TabIndex = 459
        Me._detailsStartLabel.Text = ""
        '
        '_detailsEndLabel
        '
        Me._detailsEndLabel.AutoSize = True
        Me._detailsEndLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsEndLabel.Location = New System.Drawing.Point(500, 51)
        Me._detailsEndLabel.Name = "_detailsEndLabel"
        Me._detailsEndLabel.Size = New System.Drawing.Size(50, 15)
        Me._detailsEndLabel.TabIndex = 454
        Me._detailsEndLabel.Text = ""
        '
        'FromDatePicker
        '
        Me.FromDatePicker.CustomFormat = ""
        Me.FromDatePicker.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(555, 47)
        Me.FromDatePicker.Name = "FromDatePicker"
        Me.FromDatePicker.Size = New System.Drawing.Size(94, 23)
        Me.FromDatePicker.TabIndex = 6
        '
        'OutputTextBox
        '
        Me.OutputTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.OutputTextBox.Enabled = False
        Me.OutputTextBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputTextBox.Location = New System.Drawing.Point(67, 47)
        Me.OutputTextBox.MaxLength = 20
        Me.OutputTextBox.Name = "OutputTextBox"
        Me.OutputTextBox.ReadOnly = True
        Me.OutputTextBox.Size = New System.Drawing.Size(100, 23)
        Me.OutputTextBox.TabIndex = 1
        Me.OutputTextBox.TabStop = False
        Me.OutputTextBox.Tag = ""
        Me.OutputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_outputCaptionLabel
        '
        Me._outputCaptionLabel.AutoSize = True
        Me._outputCaptionLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._outputCaptionLabel.Location = New System.Drawing.Point(8, 51)
        Me._outputCaptionLabel.Name = "_outputCaptionLabel"
        Me._outputCaptionLabel.Size = New System.Drawing.Size(49, 15)
        Me._outputCaptionLabel.TabIndex = 794
        Me._outputCaptionLabel.Text = ""
        '
        '_phoneLabel
        '
        Me._phoneLabel.AutoSize = True
        Me._phoneLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._phoneLabel.Location = New System.Drawing.Point(492, 79)
        Me._phoneLabel.Name = "_phoneLabel"
        Me._phoneLabel.Size = New System.Drawing.Size(58, 15)
        Me._phoneLabel.TabIndex = 479
        Me._phoneLabel.Text = ""
        '
        '_detailsStatusLabel
        '
        Me._detailsStatusLabel.AutoSize = True
        Me._detailsStatusLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._detailsStatusLabel.Location = New System.Drawing.Point(193, 210)
        Me._detailsStatusLabel.Name = "_detailsStatusLabel"
        Me._detailsStatusLabel.Size = New System.Drawing.Size(51, 14)
        Me._detailsStatusLabel.TabIndex = 378
        Me._detailsStatusLabel.Text = ""
        Me._detailsStatusLabel.Visible = False
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneTextBox.Location = New System.Drawing.Point(555, 75)
        Me.PhoneTextBox.MaxLength = 10
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(94, 23)
        Me.PhoneTextBox.TabIndex = 10
        Me.PhoneTextBox.Tag = ""
        Me.PhoneTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'InvoiceNoTextBox
        '
        Me.InvoiceNoTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.InvoiceNoTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvoiceNoTextBox.Location = New System.Drawing.Point(249, 207)
        Me.InvoiceNoTextBox.MaxLength = 20
        Me.InvoiceNoTextBox.Name = "InvoiceNoTextBox"
        Me.InvoiceNoTextBox.ReadOnly = True
        Me.InvoiceNoTextBox.Size = New System.Drawing.Size(100, 21)
        Me.InvoiceNoTextBox.TabIndex = 3
        Me.InvoiceNoTextBox.TabStop = False
        Me.InvoiceNoTextBox.Tag = ""
        Me.InvoiceNoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.InvoiceNoTextBox.Visible = False
        '
        'ItemComboBox
        '
        Me.ItemComboBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox.FormattingEnabled = True
        Me.ItemComboBox.Location = New System.Drawing.Point(235, 76)
        Me.ItemComboBox.Name = "ItemComboBox"
        Me.ItemComboBox.Size = New System.Drawing.Size(250, 23)
        Me.ItemComboBox.TabIndex = 4
        '
        '_detailsOwnerTitleLabel
        '
        Me._detailsOwnerTitleLabel.AutoSize = True
        Me._detailsOwnerTitleLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsOwnerTitleLabel.Location = New System.Drawing.Point(174, 80)
        Me._detailsOwnerTitleLabel.Name = "_detailsOwnerTitleLabel"
        Me._detailsOwnerTitleLabel.Size = New System.Drawing.Size(51, 15)
        Me._detailsOwnerTitleLabel.TabIndex = 634
        Me._detailsOwnerTitleLabel.Text = ""
        '
        'SecondaryLookUp
        '
        Me.SecondaryLookUp.EnterMoveNextControl = True
        Me.SecondaryLookUp.Location = New System.Drawing.Point(235, 47)
        Me.SecondaryLookUp.Name = "SecondaryLookUp"
        Me.SecondaryLookUp.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.SecondaryLookUp.Properties.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryLookUp.Properties.Appearance.Options.UseFont = True
        Me.SecondaryLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("", 12.0!)
        Me.SecondaryLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.SecondaryLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SecondaryLookUp.Properties.LookAndFeel.SkinName = ""
        Me.SecondaryLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SecondaryLookUp.Properties.NullText = ""
        Me.SecondaryLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.SecondaryLookUp.Size = New System.Drawing.Size(250, 24)
        Me.SecondaryLookUp.TabIndex = 3
        Me.SecondaryLookUp.TabStop = False
        '
        '_balanceLabel
        '
        Me._balanceLabel.AutoSize = True
        Me._balanceLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._balanceLabel.ForeColor = System.Drawing.Color.Black
        Me._balanceLabel.Location = New System.Drawing.Point(338, 23)
        Me._balanceLabel.Name = "_balanceLabel"
        Me._balanceLabel.Size = New System.Drawing.Size(96, 13)
        Me._balanceLabel.TabIndex = 792
        Me._balanceLabel.Text = ""
        Me._balanceLabel.Visible = False
        '
        'PrimaryLookUp
        '
        Me.PrimaryLookUp.EnterMoveNextControl = True
        Me.PrimaryLookUp.Location = New System.Drawing.Point(234, 18)
        Me.PrimaryLookUp.Name = "PrimaryLookUp"
        Me.PrimaryLookUp.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.PrimaryLookUp.Properties.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryLookUp.Properties.Appearance.Options.UseFont = True
        Me.PrimaryLookUp.Properties.AppearanceDropDown.Font = New System.Drawing.Font("", 12.0!)
        Me.PrimaryLookUp.Properties.AppearanceDropDown.Options.UseFont = True
        Me.PrimaryLookUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PrimaryLookUp.Properties.LookAndFeel.SkinName = ""
        Me.PrimaryLookUp.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PrimaryLookUp.Properties.NullText = ""
        Me.PrimaryLookUp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PrimaryLookUp.Size = New System.Drawing.Size(250, 24)
        Me.PrimaryLookUp.TabIndex = 2
        '
        '_detailsNameLabel
        '
        Me._detailsNameLabel.AutoSize = True
        Me._detailsNameLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsNameLabel.Location = New System.Drawing.Point(175, 52)
        Me._detailsNameLabel.Name = "_detailsNameLabel"
        Me._detailsNameLabel.Size = New System.Drawing.Size(56, 15)
        Me._detailsNameLabel.TabIndex = 464
        Me._detailsNameLabel.Text = ""
        '
        'NameTextBox
        '
        Me.NameTextBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(912, 19)
        Me.NameTextBox.MaxLength = 5
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(50, 23)
        Me.NameTextBox.TabIndex = 8
        Me.NameTextBox.Tag = ""
        Me.NameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResultGrid
        '
        Me.ResultGrid.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ResultGrid.ContextMenuStrip = Me._resultGridContextMenu
        Me.ResultGrid.Location = New System.Drawing.Point(7, 107)
        Me.ResultGrid.LookAndFeel.SkinName = ""
        Me.ResultGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ResultGrid.MainView = Me._detailGridView
        Me.ResultGrid.Name = "ResultGrid"
        Me.ResultGrid.Size = New System.Drawing.Size(1114, 187)
        Me.ResultGrid.TabIndex = 15
        Me.ResultGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me._detailGridView})
        '
        '_resultGridContextMenu
        '
        Me._resultGridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._rowCopyMenuItem, Me._rowPasteMenuItem, Me._rowDetailMenuItem})
        Me._resultGridContextMenu.Name = "_resultGridContextMenu"
        Me._resultGridContextMenu.Size = New System.Drawing.Size(138, 70)
        '
        '_rowCopyMenuItem
        '
        Me._rowCopyMenuItem.Name = "_rowCopyMenuItem"
        Me._rowCopyMenuItem.Size = New System.Drawing.Size(137, 22)
        Me._rowCopyMenuItem.Text = ""
        '
        '_rowPasteMenuItem
        '
        Me._rowPasteMenuItem.Name = "_rowPasteMenuItem"
        Me._rowPasteMenuItem.Size = New System.Drawing.Size(137, 22)
        Me._rowPasteMenuItem.Text = ""
        '
        '_rowDetailMenuItem
        '
        Me._rowDetailMenuItem.Name = "_rowDetailMenuItem"
        Me._rowDetailMenuItem.Size = New System.Drawing.Size(137, 22)
        Me._rowDetailMenuItem.Text = ""
        '
        '_detailGridView
        '
        Me._detailGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("", 11.25!)
        Me._detailGridView.Appearance.FooterPanel.Options.UseFont = True
        Me._detailGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("", 11.25!)
        Me._detailGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me._detailGridView.Appearance.Row.Font = New System.Drawing.Font("", 11.25!)
        Me._detailGridView.Appearance.Row.Options.UseFont = True
        Me._detailGridView.GridControl = Me.ResultGrid
        Me._detailGridView.Name = "_detailGridView"
        Me._detailGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me._detailGridView.OptionsView.ColumnAutoWidth = False
        Me._detailGridView.OptionsView.ShowAutoFilterRow = True
        Me._detailGridView.OptionsView.ShowFooter = True
        Me._detailGridView.OptionsView.ShowGroupPanel = False
        '
        '_detailsNoteLabel
        '
        Me._detailsNoteLabel.AutoSize = True
        Me._detailsNoteLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsNoteLabel.Location = New System.Drawing.Point(839, 23)
        Me._detailsNoteLabel.Name = "_detailsNoteLabel"
        Me._detailsNoteLabel.Size = New System.Drawing.Size(67, 15)
        Me._detailsNoteLabel.TabIndex = 460
        Me._detailsNoteLabel.Text = ""
        '
        '_reportLabel
        '
        Me._reportLabel.AutoSize = True
        Me._reportLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportLabel.Location = New System.Drawing.Point(658, 51)
        Me._reportLabel.Name = "_reportLabel"
        Me._reportLabel.Size = New System.Drawing.Size(67, 15)
        Me._reportLabel.TabIndex = 729
        Me._reportLabel.Text = ""
        '
        '_reportComboBox
        '
        Me._reportComboBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportComboBox.FormattingEnabled = True
        Me._reportComboBox.Items.AddRange(New Object() {"", "", ""})
        Me._reportComboBox.Location = New System.Drawing.Point(730, 47)
        Me._reportComboBox.Name = "_reportComboBox"
        Me._reportComboBox.Size = New System.Drawing.Size(233, 23)
        Me._reportComboBox.TabIndex = 11
        '
        'SearchButton
        '
        Me.SearchButton.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Image = ImageResources.SearchImage
        Me.SearchButton.Location = New System.Drawing.Point(971, 73)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(150, 31)
        Me.SearchButton.TabIndex = 14
        Me.SearchButton.Text = ""
        Me.SearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'RemarkTextBox
        '
        Me.RemarkTextBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarkTextBox.Location = New System.Drawing.Point(555, 19)
        Me.RemarkTextBox.MaxLength = 20
        Me.RemarkTextBox.Name = "RemarkTextBox"
        Me.RemarkTextBox.Size = New System.Drawing.Size(94, 23)
        Me.RemarkTextBox.TabIndex = 5
        Me.RemarkTextBox.Tag = ""
        Me.RemarkTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_detailsAmountLabel
        '
        Me._detailsAmountLabel.AutoSize = True
        Me._detailsAmountLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsAmountLabel.Location = New System.Drawing.Point(506, 23)
        Me._detailsAmountLabel.Name = "_detailsAmountLabel"
        Me._detailsAmountLabel.Size = New System.Drawing.Size(44, 15)
        Me._detailsAmountLabel.TabIndex = 453
        Me._detailsAmountLabel.Text = ""
        '
        '_detailsRateLabel
        '
        Me._detailsRateLabel.AutoSize = True
        Me._detailsRateLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsRateLabel.Location = New System.Drawing.Point(671, 23)
        Me._detailsRateLabel.Name = "_detailsRateLabel"
        Me._detailsRateLabel.Size = New System.Drawing.Size(54, 15)
        Me._detailsRateLabel.TabIndex = 455
        Me._detailsRateLabel.Text = ""
        '
        'UntilDatePicker
        '
        Me.UntilDatePicker.CustomFormat = ""
        Me.UntilDatePicker.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UntilDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.UntilDatePicker.Location = New System.Drawing.Point(730, 19)
        Me.UntilDatePicker.Name = "UntilDatePicker"
        Me.UntilDatePicker.Size = New System.Drawing.Size(94, 23)
        Me.UntilDatePicker.TabIndex = 7
        '
        '_detailsTotalLabel
        '
        Me._detailsTotalLabel.AutoSize = True
        Me._detailsTotalLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsTotalLabel.Location = New System.Drawing.Point(175, 23)
        Me._detailsTotalLabel.Name = "_detailsTotalLabel"
        Me._detailsTotalLabel.Size = New System.Drawing.Size(45, 15)
        Me._detailsTotalLabel.TabIndex = 448
        Me._detailsTotalLabel.Text = ""
        '
        '_detailsKindLabel
        '
        Me._detailsKindLabel.AutoSize = True
        Me._detailsKindLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsKindLabel.Location = New System.Drawing.Point(8, 23)
        Me._detailsKindLabel.Name = "_detailsKindLabel"
        Me._detailsKindLabel.Size = New System.Drawing.Size(55, 15)
        Me._detailsKindLabel.TabIndex = 376
        Me._detailsKindLabel.Text = ""
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Items.AddRange(New Object() {"", ""})
        Me.CategoryComboBox.Location = New System.Drawing.Point(67, 19)
        Me.CategoryComboBox.Name = "CategoryComboBox"
        Me.CategoryComboBox.Size = New System.Drawing.Size(100, 23)
        Me.CategoryComboBox.TabIndex = 0
        Me.CategoryComboBox.TabStop = False
        '
        'SummaryTextBox
        '
        Me.SummaryTextBox.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.SummaryTextBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryTextBox.Location = New System.Drawing.Point(12, 435)
        Me.SummaryTextBox.MaxLength = 200
        Me.SummaryTextBox.Name = "SummaryTextBox"
        Me.SummaryTextBox.Size = New System.Drawing.Size(176, 23)
        Me.SummaryTextBox.TabIndex = 5
        Me.SummaryTextBox.Tag = ""
        '
        '_detailsTitleLabel
        '
        Me._detailsTitleLabel.AutoSize = True
        Me._detailsTitleLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._detailsTitleLabel.Location = New System.Drawing.Point(9, 420)
        Me._detailsTitleLabel.Name = "_detailsTitleLabel"
        Me._detailsTitleLabel.Size = New System.Drawing.Size(54, 14)
        Me._detailsTitleLabel.TabIndex = 538
        Me._detailsTitleLabel.Text = ""
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.Location = New System.Drawing.Point(64, 513)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(99, 13)
        Me.CodeLabel.TabIndex = 491
        Me.CodeLabel.Text = ""
        Me.CodeLabel.Visible = False
        '
        'AmountGroup
        '
        Me.AmountGroup.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.AmountGroup.Controls.Add(Me._summaryTotalLabel)
        Me.AmountGroup.Controls.Add(Me.ReportTextBox)
        Me.AmountGroup.Controls.Add(Me._quantityLabel)
        Me.AmountGroup.Controls.Add(Me._referenceLabel)
        Me.AmountGroup.Controls.Add(Me.TotalLabel)
        Me.AmountGroup.Controls.Add(Me._filterFromLabel)
        Me.AmountGroup.Controls.Add(Me.QuantityTextBox)
        Me.AmountGroup.Controls.Add(Me.UnitPriceTextBox)
        Me.AmountGroup.Controls.Add(Me._filterToLabel)
        Me.AmountGroup.Controls.Add(Me.DiscountTextBox)
        Me.AmountGroup.Controls.Add(Me.TaxTextBox)
        Me.AmountGroup.Controls.Add(Me._filterNameLabel)
        Me.AmountGroup.Controls.Add(Me.SubtotalTextBox)
        Me.AmountGroup.Controls.Add(Me.AdvanceTextBox)
        Me.AmountGroup.Controls.Add(Me.BalanceTextBox)
        Me.AmountGroup.Controls.Add(Me._filterRateLabel)
        Me.AmountGroup.Controls.Add(Me._advanceLabel)
        Me.AmountGroup.Controls.Add(Me._balancePercentTextBox)
        Me.AmountGroup.Controls.Add(Me._adjustmentPercentTextBox)
        Me.AmountGroup.Controls.Add(Me._adjustmentLabel)
        Me.AmountGroup.Controls.Add(Me._paidTextBox)
        Me.AmountGroup.Controls.Add(Me._paidLabel)
        Me.AmountGroup.Controls.Add(Me._adjustmentTextBox)
        Me.AmountGroup.Controls.Add(Me._referenceTextBox)
        Me.AmountGroup.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountGroup.Location = New System.Drawing.Point(681, 307)
        Me.AmountGroup.Name = "AmountGroup"
        Me.AmountGroup.Size = New System.Drawing.Size(459, 153)
        Me.AmountGroup.TabIndex = 3
        Me.AmountGroup.TabStop = False
        Me.AmountGroup.Text = ""
        '
        '_summaryTotalLabel
        '
        Me._summaryTotalLabel.AutoSize = True
        Me._summaryTotalLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._summaryTotalLabel.Location = New System.Drawing.Point(3, 105)
        Me._summaryTotalLabel.Name = "_summaryTotalLabel"
        Me._summaryTotalLabel.Size = New System.Drawing.Size(76, 14)
        Me._summaryTotalLabel.TabIndex = 724
        Me._summaryTotalLabel.Text = ""
        '
        'ReportTextBox
        '
        Me.ReportTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportTextBox.Location = New System.Drawing.Point(6, 121)
        Me.ReportTextBox.MaxLength = 200
        Me.ReportTextBox.Name = "ReportTextBox"
        Me.ReportTextBox.Size = New System.Drawing.Size(245, 21)
        Me.ReportTextBox.TabIndex = 3
        Me.ReportTextBox.Tag = ""
        '
        '_quantityLabel
        '
        Me._quantityLabel.AutoSize = True
        Me._quantityLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._quantityLabel.Location = New System.Drawing.Point(2, 48)
        Me._quantityLabel.Name = "_quantityLabel"
        Me._quantityLabel.Size = New System.Drawing.Size(49, 14)
        Me._quantityLabel.TabIndex = 722
        Me._quantityLabel.Text = ""
        '
        '_referenceLabel
        '
        Me._referenceLabel.AutoSize = True
        Me._referenceLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._referenceLabel.Location = New System.Drawing.Point(3, 24)
        Me._referenceLabel.Name = "_referenceLabel"
        Me._referenceLabel.Size = New System.Drawing.Size(57, 14)
        Me._referenceLabel.TabIndex = 721
        Me._referenceLabel.Text = ""
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.TotalLabel.Location = New System.Drawing.Point(94, 25)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(81, 13)
        Me.TotalLabel.TabIndex = 720
        Me.TotalLabel.Text = ""
        Me.TotalLabel.Visible = False
        '
        '_filterFromLabel
        '
        Me._filterFromLabel.AutoSize = True
        Me._filterFromLabel.Font = New System.Drawing.Font("", 8.25!)
        Me._filterFromLabel.Location = New System.Drawing.Point(200, 25)
        Me._filterFromLabel.Name = "_filterFromLabel"
        Me._filterFromLabel.Size = New System.Drawing.Size(36, 13)
        Me._filterFromLabel.TabIndex = 719
        Me._filterFromLabel.Text = ""
        Me._filterFromLabel.Visible = False
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.QuantityTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityTextBox.Location = New System.Drawing.Point(68, 46)
        Me.QuantityTextBox.MaxLength = 500
        Me.QuantityTextBox.Multiline = True
        Me.QuantityTextBox.Name = "QuantityTextBox"
        Me.QuantityTextBox.ReadOnly = True
        Me.QuantityTextBox.Size = New System.Drawing.Size(182, 47)
        Me.QuantityTextBox.TabIndex = 1
        Me.QuantityTextBox.TabStop = False
        Me.QuantityTextBox.Tag = ""
        '
        'UnitPriceTextBox
        '
        Me.UnitPriceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.UnitPriceTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitPriceTextBox.Location = New System.Drawing.Point(332, 96)
        Me.UnitPriceTextBox.MaxLength = 5
        Me.UnitPriceTextBox.Name = "UnitPriceTextBox"
        Me.UnitPriceTextBox.ReadOnly = True
        Me.UnitPriceTextBox.Size = New System.Drawing.Size(40, 21)
        Me.UnitPriceTextBox.TabIndex = 10
        Me.UnitPriceTextBox.TabStop = False
        Me.UnitPriceTextBox.Tag = ""
        Me.UnitPriceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_filterToLabel
        '
        Me._filterToLabel.AutoSize = True
        Me._filterToLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._filterToLabel.Location = New System.Drawing.Point(264, 99)
        Me._filterToLabel.Name = "_filterToLabel"
        Me._filterToLabel.Size = New System.Drawing.Size(65, 14)
        Me._filterToLabel.TabIndex = 718
        Me._filterToLabel.Text = ""
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.DiscountTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(376, 96)
        Me.DiscountTextBox.MaxLength = 12
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.ReadOnly = True
        Me.DiscountTextBox.Size = New System.Drawing.Size(75, 21)
        Me.DiscountTextBox.TabIndex = 11
        Me.DiscountTextBox.TabStop = False
        Me.DiscountTextBox.Tag = ""
        Me.DiscountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TaxTextBox
        '
        Me.TaxTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TaxTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxTextBox.Location = New System.Drawing.Point(332, 71)
        Me.TaxTextBox.MaxLength = 5
        Me.TaxTextBox.Name = "TaxTextBox"
        Me.TaxTextBox.ReadOnly = True
        Me.TaxTextBox.Size = New System.Drawing.Size(40, 21)
        Me.TaxTextBox.TabIndex = 8
        Me.TaxTextBox.TabStop = False
        Me.TaxTextBox.Tag = ""
        Me.TaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_filterNameLabel
        '
        Me._filterNameLabel.AutoSize = True
        Me._filterNameLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._filterNameLabel.Location = New System.Drawing.Point(264, 74)
        Me._filterNameLabel.Name = "_filterNameLabel"
        Me._filterNameLabel.Size = New System.Drawing.Size(41, 14)
        Me._filterNameLabel.TabIndex = 717
        Me._filterNameLabel.Text = ""
        '
        'SubtotalTextBox
        '
        Me.SubtotalTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.SubtotalTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtotalTextBox.Location = New System.Drawing.Point(376, 71)
        Me.SubtotalTextBox.MaxLength = 12
        Me.SubtotalTextBox.Name = "SubtotalTextBox"
        Me.SubtotalTextBox.ReadOnly = True
        Me.SubtotalTextBox.Size = New System.Drawing.Size(75, 21)
        Me.SubtotalTextBox.TabIndex = 9
        Me.SubtotalTextBox.TabStop = False
        Me.SubtotalTextBox.Tag = ""
        Me.SubtotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AdvanceTextBox
        '
        Me.AdvanceTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvanceTextBox.Location = New System.Drawing.Point(376, 121)
        Me.AdvanceTextBox.MaxLength = 12
        Me.AdvanceTextBox.Name = "AdvanceTextBox"
        Me.AdvanceTextBox.Size = New System.Drawing.Size(75, 21)
        Me.AdvanceTextBox.TabIndex = 12
        Me.AdvanceTextBox.Tag = ""
        Me.AdvanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.BalanceTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceTextBox.Location = New System.Drawing.Point(376, 21)
        Me.BalanceTextBox.MaxLength = 12
        Me.BalanceTextBox.Name = "BalanceTextBox"
        Me.BalanceTextBox.ReadOnly = True
        Me.BalanceTextBox.Size = New System.Drawing.Size(75, 21)
        Me.BalanceTextBox.TabIndex = 5
        Me.BalanceTextBox.TabStop = False
        Me.BalanceTextBox.Tag = ""
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_filterRateLabel
        '
        Me._filterRateLabel.AutoSize = True
        Me._filterRateLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._filterRateLabel.Location = New System.Drawing.Point(264, 24)
        Me._filterRateLabel.Name = "_filterRateLabel"
        Me._filterRateLabel.Size = New System.Drawing.Size(52, 14)
        Me._filterRateLabel.TabIndex = 714
        Me._filterRateLabel.Text = ""
        '
        '_advanceLabel
        '
        Me._advanceLabel.AutoSize = True
        Me._advanceLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._advanceLabel.Location = New System.Drawing.Point(264, 124)
        Me._advanceLabel.Name = "_advanceLabel"
        Me._advanceLabel.Size = New System.Drawing.Size(53, 14)
        Me._advanceLabel.TabIndex = 716
        Me._advanceLabel.Text = ""
        '
        '_balancePercentTextBox
        '
        Me._balancePercentTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._balancePercentTextBox.Location = New System.Drawing.Point(332, 21)
        Me._balancePercentTextBox.MaxLength = 5
        Me._balancePercentTextBox.Name = "_balancePercentTextBox"
        Me._balancePercentTextBox.Size = New System.Drawing.Size(40, 21)
        Me._balancePercentTextBox.TabIndex = 4
        Me._balancePercentTextBox.Tag = ""
        Me._balancePercentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_adjustmentPercentTextBox
        '
        Me._adjustmentPercentTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._adjustmentPercentTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._adjustmentPercentTextBox.Location = New System.Drawing.Point(332, 46)
        Me._adjustmentPercentTextBox.MaxLength = 5
        Me._adjustmentPercentTextBox.Name = "_adjustmentPercentTextBox"
        Me._adjustmentPercentTextBox.ReadOnly = True
        Me._adjustmentPercentTextBox.Size = New System.Drawing.Size(40, 21)
        Me._adjustmentPercentTextBox.TabIndex = 6
        Me._adjustmentPercentTextBox.TabStop = False
        Me._adjustmentPercentTextBox.Tag = ""
        Me._adjustmentPercentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_adjustmentLabel
        '
        Me._adjustmentLabel.AutoSize = True
        Me._adjustmentLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._adjustmentLabel.Location = New System.Drawing.Point(264, 51)
        Me._adjustmentLabel.Name = "_adjustmentLabel"
        Me._adjustmentLabel.Size = New System.Drawing.Size(56, 14)
        Me._adjustmentLabel.TabIndex = 715
        Me._adjustmentLabel.Text = ""
        '
        '_paidTextBox
        '
        Me._paidTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._paidTextBox.Location = New System.Drawing.Point(181, 97)
        Me._paidTextBox.MaxLength = 12
        Me._paidTextBox.Name = "_paidTextBox"
        Me._paidTextBox.Size = New System.Drawing.Size(70, 21)
        Me._paidTextBox.TabIndex = 2
        Me._paidTextBox.Tag = ""
        Me._paidTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_paidLabel
        '
        Me._paidLabel.AutoSize = True
        Me._paidLabel.Font = New System.Drawing.Font("", 9.0!)
        Me._paidLabel.Location = New System.Drawing.Point(115, 100)
        Me._paidLabel.Name = "_paidLabel"
        Me._paidLabel.Size = New System.Drawing.Size(60, 14)
        Me._paidLabel.TabIndex = 713
        Me._paidLabel.Text = ""
        '
        '_adjustmentTextBox
        '
        Me._adjustmentTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._adjustmentTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._adjustmentTextBox.Location = New System.Drawing.Point(376, 46)
        Me._adjustmentTextBox.MaxLength = 12
        Me._adjustmentTextBox.Name = "_adjustmentTextBox"
        Me._adjustmentTextBox.ReadOnly = True
        Me._adjustmentTextBox.Size = New System.Drawing.Size(75, 21)
        Me._adjustmentTextBox.TabIndex = 7
        Me._adjustmentTextBox.TabStop = False
        Me._adjustmentTextBox.Tag = ""
        Me._adjustmentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_referenceTextBox
        '
        Me._referenceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._referenceTextBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._referenceTextBox.Location = New System.Drawing.Point(68, 21)
        Me._referenceTextBox.MaxLength = 100
        Me._referenceTextBox.Name = "_referenceTextBox"
        Me._referenceTextBox.ReadOnly = True
        Me._referenceTextBox.Size = New System.Drawing.Size(182, 21)
        Me._referenceTextBox.TabIndex = 0
        Me._referenceTextBox.Tag = ""
        '
        '_baseAmountLabel
        '
        Me._baseAmountLabel.AutoSize = True
        Me._baseAmountLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._baseAmountLabel.Location = New System.Drawing.Point(5, 26)
        Me._baseAmountLabel.Name = "_baseAmountLabel"
        Me._baseAmountLabel.Size = New System.Drawing.Size(73, 14)
        Me._baseAmountLabel.TabIndex = 687
        Me._baseAmountLabel.Text = ""
        '
        '_baseAmountTextBox
        '
        Me._baseAmountTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._baseAmountTextBox.Location = New System.Drawing.Point(82, 23)
        Me._baseAmountTextBox.MaxLength = 12
        Me._baseAmountTextBox.Name = "_baseAmountTextBox"
        Me._baseAmountTextBox.Size = New System.Drawing.Size(65, 22)
        Me._baseAmountTextBox.TabIndex = 0
        Me._baseAmountTextBox.Tag = ""
        Me._baseAmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_thirdRateTextBox
        '
        Me._thirdRateTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._thirdRateTextBox.Location = New System.Drawing.Point(250, 73)
        Me._thirdRateTextBox.MaxLength = 12
        Me._thirdRateTextBox.Name = "_thirdRateTextBox"
        Me._thirdRateTextBox.Size = New System.Drawing.Size(65, 22)
        Me._thirdRateTextBox.TabIndex = 8
        Me._thirdRateTextBox.Tag = ""
        Me._thirdRateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_secondRateTextBox
        '
        Me._secondRateTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondRateTextBox.Location = New System.Drawing.Point(250, 48)
        Me._secondRateTextBox.MaxLength = 12
        Me._secondRateTextBox.Name = "_secondRateTextBox"
        Me._secondRateTextBox.Size = New System.Drawing.Size(65, 22)
        Me._secondRateTextBox.TabIndex = 7
        Me._secondRateTextBox.Tag = ""
        Me._secondRateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_secondPercentTextBox
        '
        Me._secondPercentTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._secondPercentTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondPercentTextBox.Location = New System.Drawing.Point(205, 48)
        Me._secondPercentTextBox.MaxLength = 5
        Me._secondPercentTextBox.Name = "_secondPercentTextBox"
        Me._secondPercentTextBox.ReadOnly = True
        Me._secondPercentTextBox.Size = New System.Drawing.Size(40, 22)
        Me._secondPercentTextBox.TabIndex = 6
        Me._secondPercentTextBox.Tag = ""
        Me._secondPercentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_firstRateTextBox
        '
        Me._firstRateTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._firstRateTextBox.Location = New System.Drawing.Point(250, 23)
        Me._firstRateTextBox.MaxLength = 12
        Me._firstRateTextBox.Name = "_firstRateTextBox"
        Me._firstRateTextBox.Size = New System.Drawing.Size(65, 22)
        Me._firstRateTextBox.TabIndex = 5
        Me._firstRateTextBox.Tag = ""
        Me._firstRateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_firstPercentTextBox
        '
        Me._firstPercentTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me._firstPercentTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._firstPercentTextBox.Location = New System.Drawing.Point(205, 23)
        Me._firstPercentTextBox.MaxLength = 5
        Me._firstPercentTextBox.Name = "_firstPercentTextBox"
        Me._firstPercentTextBox.ReadOnly = True
        Me._firstPercentTextBox.Size = New System.Drawing.Size(40, 22)
        Me._firstPercentTextBox.TabIndex = 4
        Me._firstPercentTextBox.Tag = ""
        Me._firstPercentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_netTotalTextBox
        '
        Me._netTotalTextBox.BackColor = System.Drawing.Color.PaleGreen
        Me._netTotalTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._netTotalTextBox.Location = New System.Drawing.Point(387, 23)
        Me._netTotalTextBox.MaxLength = 12
        Me._netTotalTextBox.Name = "_netTotalTextBox"
        Me._netTotalTextBox.ReadOnly = True
        Me._netTotalTextBox.Size = New System.Drawing.Size(85, 22)
        Me._netTotalTextBox.TabIndex = 11
        Me._netTotalTextBox.Tag = ""
        Me._netTotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_periodEndLabel
        '
        Me._periodEndLabel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me._periodEndLabel.AutoSize = True
        Me._periodEndLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodEndLabel.Location = New System.Drawing.Point(598, 611)
        Me._periodEndLabel.Name = "_periodEndLabel"
        Me._periodEndLabel.Size = New System.Drawing.Size(18, 14)
        Me._periodEndLabel.TabIndex = 554
        Me._periodEndLabel.Text = ""
        '
        '_periodStartLabel
        '
        Me._periodStartLabel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me._periodStartLabel.AutoSize = True
        Me._periodStartLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodStartLabel.Location = New System.Drawing.Point(451, 611)
        Me._periodStartLabel.Name = "_periodStartLabel"
        Me._periodStartLabel.Size = New System.Drawing.Size(33, 14)
        Me._periodStartLabel.TabIndex = 553
        Me._periodStartLabel.Text = ""
        '
        '_periodEndPicker
        '
        Me._periodEndPicker.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me._periodEndPicker.CustomFormat = ""
        Me._periodEndPicker.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodEndPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._periodEndPicker.Location = New System.Drawing.Point(621, 607)
        Me._periodEndPicker.Name = "_periodEndPicker"
        Me._periodEndPicker.Size = New System.Drawing.Size(100, 22)
        Me._periodEndPicker.TabIndex = 12
        '
        '_periodStartPicker
        '
        Me._periodStartPicker.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me._periodStartPicker.CustomFormat = ""
        Me._periodStartPicker.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._periodStartPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._periodStartPicker.Location = New System.Drawing.Point(488, 607)
        Me._periodStartPicker.Name = "_periodStartPicker"
        Me._periodStartPicker.Size = New System.Drawing.Size(100, 22)
        Me._periodStartPicker.TabIndex = 11
        '
        '_ratesGroup
        '
        Me._ratesGroup.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me._ratesGroup.Controls.Add(Me.FooterLabel)
        Me._ratesGroup.Controls.Add(Me._kindExtraTextBox)
        Me._ratesGroup.Controls.Add(Me.KindCaptionLabel)
        Me._ratesGroup.Controls.Add(Me.KindValueTextBox)
        Me._ratesGroup.Controls.Add(Me.ValueLabel)
        Me._ratesGroup.Controls.Add(Me._extraCodeTextBox)
        Me._ratesGroup.Controls.Add(Me.KindLabel)
        Me._ratesGroup.Controls.Add(Me._netTotalLabel)
        Me._ratesGroup.Controls.Add(Me.KindCodeTextBox)
        Me._ratesGroup.Controls.Add(Me._netTotalTextBox)
        Me._ratesGroup.Controls.Add(Me.NameCaptionLabel)
        Me._ratesGroup.Controls.Add(Me._recordsCountLabel)
        Me._ratesGroup.Controls.Add(Me.UnitTextBox)
        Me._ratesGroup.Controls.Add(Me.WeightTextBox)
        Me._ratesGroup.Controls.Add(Me._entryCodeLabel)
        Me._ratesGroup.Controls.Add(Me._entryNameTextBox)
        Me._ratesGroup.Controls.Add(Me._entryNameLabel)
        Me._ratesGroup.Controls.Add(Me.LengthTextBox)
        Me._ratesGroup.Controls.Add(Me._entryValueLabel)
        Me._ratesGroup.Controls.Add(Me._entryNoteTextBox)
        Me._ratesGroup.Controls.Add(Me._entryNoteLabel)
        Me._ratesGroup.Controls.Add(Me._baseAmountLabel)
        Me._ratesGroup.Controls.Add(Me._thirdRateLabel)
        Me._ratesGroup.Controls.Add(Me._secondRateTextBox)
        Me._ratesGroup.Controls.Add(Me._firstPercentTextBox)
        Me._ratesGroup.Controls.Add(Me._firstRateTextBox)
        Me._ratesGroup.Controls.Add(Me._secondPercentTextBox)
        Me._ratesGroup.Controls.Add(Me._firstRateLabel)
        Me._ratesGroup.Controls.Add(Me._secondRateLabel)
        Me._ratesGroup.Controls.Add(Me._thirdRateTextBox)
        Me._ratesGroup.Controls.Add(Me._baseAmountTextBox)
        Me._ratesGroup.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ratesGroup.Location = New System.Drawing.Point(194, 308)
        Me._ratesGroup.Name = "_ratesGroup"
        Me._ratesGroup.Size = New System.Drawing.Size(481, 152)
        Me._ratesGroup.TabIndex = 2
        Me._ratesGroup.TabStop = False
        Me._ratesGroup.Text = ""
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterLabel.Location = New System.Drawing.Point(7, 131)
        Me.FooterLabel.Name = "FooterLabel"
        Me.FooterLabel.Size = New System.Drawing.Size(75, 14)
        Me.FooterLabel.TabIndex = 773
        Me.FooterLabel.Text = ""
        '
        '_kindExtraTextBox
        '
        Me._kindExtraTextBox.BackColor = System.Drawing.SystemColors.Window
        Me._kindExtraTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._kindExtraTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._kindExtraTextBox.Location = New System.Drawing.Point(250, 123)
        Me._kindExtraTextBox.MaxLength = 10
        Me._kindExtraTextBox.Name = "_kindExtraTextBox"
        Me._kindExtraTextBox.Size = New System.Drawing.Size(65, 22)
        Me._kindExtraTextBox.TabIndex = 10
        Me._kindExtraTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KindCaptionLabel
        '
        Me.KindCaptionLabel.AutoSize = True
        Me.KindCaptionLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.KindCaptionLabel.Location = New System.Drawing.Point(174, 127)
        Me.KindCaptionLabel.Name = "KindCaptionLabel"
        Me.KindCaptionLabel.Size = New System.Drawing.Size(61, 14)
        Me.KindCaptionLabel.TabIndex = 772
        Me.KindCaptionLabel.Text = ""
        '
        'KindValueTextBox
        '
        Me.KindValueTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.KindValueTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.KindValueTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindValueTextBox.Location = New System.Drawing.Point(250, 98)
        Me.KindValueTextBox.MaxLength = 10
        Me.KindValueTextBox.Name = "KindValueTextBox"
        Me.KindValueTextBox.Size = New System.Drawing.Size(65, 22)
        Me.KindValueTextBox.TabIndex = 9
        Me.KindValueTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueLabel
        '
        Me.ValueLabel.AutoSize = True
        Me.ValueLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel.ForeColor = System.Drawing.Color.Black
        Me.ValueLabel.Location = New System.Drawing.Point(174, 102)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(61, 14)
        Me.ValueLabel.TabIndex = 770
        Me.ValueLabel.Text = ""
        '
        '_extraCodeTextBox
        '
        Me._extraCodeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me._extraCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._extraCodeTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._extraCodeTextBox.Location = New System.Drawing.Point(82, 73)
        Me._extraCodeTextBox.MaxLength = 10
        Me._extraCodeTextBox.Name = "_extraCodeTextBox"
        Me._extraCodeTextBox.Size = New System.Drawing.Size(65, 22)
        Me._extraCodeTextBox.TabIndex = 2
        Me._extraCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KindLabel
        '
        Me.KindLabel.AutoSize = True
        Me.KindLabel.Font = New System.Drawing.Font("", 9.0!)
        Me.KindLabel.ForeColor = System.Drawing.Color.Black
        Me.KindLabel.Location = New System.Drawing.Point(5, 76)
        Me.KindLabel.Name = "KindLabel"
        Me.KindLabel.Size = New System.Drawing.Size(70, 14)
        Me.KindLabel.TabIndex = 768
        Me.KindLabel.Text = ""
        '
        '_netTotalLabel
        '
        Me._netTotalLabel.AutoSize = True
        Me._netTotalLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._netTotalLabel.Location = New System.Drawing.Point(334, 26)
        Me._netTotalLabel.Name = "_netTotalLabel"
        Me._netTotalLabel.Size = New System.Drawing.Size(47, 14)
        Me._netTotalLabel.TabIndex = 538
        Me._netTotalLabel.Text = ""
        '
        'KindCodeTextBox
        '
        Me.KindCodeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.KindCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.KindCodeTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KindCodeTextBox.Location = New System.Drawing.Point(82, 48)
        Me.KindCodeTextBox.MaxLength = 10
        Me.KindCodeTextBox.Name = "KindCodeTextBox"
        Me.KindCodeTextBox.Size = New System.Drawing.Size(65, 22)
        Me.KindCodeTextBox.TabIndex = 1
        Me.KindCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NameCaptionLabel
        '
        Me.NameCaptionLabel.AutoSize = True
        Me.NameCaptionLabel.Font = New System.Drawing.Font("", 9.0!)
        Me.NameCaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.NameCaptionLabel.Location = New System.Drawing.Point(5, 51)
        Me.NameCaptionLabel.Name = "NameCaptionLabel"
        Me.NameCaptionLabel.Size = New System.Drawing.Size(70, 14)
        Me.NameCaptionLabel.TabIndex = 767
        Me.NameCaptionLabel.Text = ""
        '
        '_recordsCountLabel
        '
        Me._recordsCountLabel.AutoSize = True
        Me._recordsCountLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._recordsCountLabel.Location = New System.Drawing.Point(5, 101)
        Me._recordsCountLabel.Name = "_recordsCountLabel"
        Me._recordsCountLabel.Size = New System.Drawing.Size(68, 14)
        Me._recordsCountLabel.TabIndex = 764
        Me._recordsCountLabel.Text = ""
        '
        'UnitTextBox
        '
        Me.UnitTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitTextBox.Location = New System.Drawing.Point(82, 98)
        Me.UnitTextBox.MaxLength = 12
        Me.UnitTextBox.Name = "UnitTextBox"
        Me.UnitTextBox.Size = New System.Drawing.Size(65, 22)
        Me.UnitTextBox.TabIndex = 3
        Me.UnitTextBox.Tag = ""
        Me.UnitTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WeightTextBox
        '
        Me.WeightTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.WeightTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.WeightTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeightTextBox.Location = New System.Drawing.Point(387, 123)
        Me.WeightTextBox.MaxLength = 10
        Me.WeightTextBox.Name = "WeightTextBox"
        Me.WeightTextBox.ReadOnly = True
        Me.WeightTextBox.Size = New System.Drawing.Size(85, 22)
        Me.WeightTextBox.TabIndex = 15
        Me.WeightTextBox.TabStop = False
        Me.WeightTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_entryCodeLabel
        '
        Me._entryCodeLabel.AutoSize = True
        Me._entryCodeLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryCodeLabel.ForeColor = System.Drawing.Color.Black
        Me._entryCodeLabel.Location = New System.Drawing.Point(355, 127)
        Me._entryCodeLabel.Name = "_entryCodeLabel"
        Me._entryCodeLabel.Size = New System.Drawing.Size(26, 14)
        Me._entryCodeLabel.TabIndex = 759
        Me._entryCodeLabel.Text = ""
        '
        '_entryNameTextBox
        '
        Me._entryNameTextBox.BackColor = System.Drawing.Color.LightGreen
        Me._entryNameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._entryNameTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryNameTextBox.Location = New System.Drawing.Point(387, 98)
        Me._entryNameTextBox.MaxLength = 10
        Me._entryNameTextBox.Name = "_entryNameTextBox"
        Me._entryNameTextBox.ReadOnly = True
        Me._entryNameTextBox.Size = New System.Drawing.Size(85, 22)
        Me._entryNameTextBox.TabIndex = 14
        Me._entryNameTextBox.TabStop = False
        Me._entryNameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_entryNameLabel
        '
        Me._entryNameLabel.AutoSize = True
        Me._entryNameLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryNameLabel.ForeColor = System.Drawing.Color.Black
        Me._entryNameLabel.Location = New System.Drawing.Point(353, 102)
        Me._entryNameLabel.Name = "_entryNameLabel"
        Me._entryNameLabel.Size = New System.Drawing.Size(28, 14)
        Me._entryNameLabel.TabIndex = 760
        Me._entryNameLabel.Text = ""
        '
        'LengthTextBox
        '
        Me.LengthTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.LengthTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.LengthTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LengthTextBox.Location = New System.Drawing.Point(387, 73)
        Me.LengthTextBox.MaxLength = 10
        Me.LengthTextBox.Name = "LengthTextBox"
        Me.LengthTextBox.ReadOnly = True
        Me.LengthTextBox.Size = New System.Drawing.Size(85, 22)
        Me.LengthTextBox.TabIndex = 13
        Me.LengthTextBox.TabStop = False
        Me.LengthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_entryValueLabel
        '
        Me._entryValueLabel.AutoSize = True
        Me._entryValueLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryValueLabel.ForeColor = System.Drawing.Color.Black
        Me._entryValueLabel.Location = New System.Drawing.Point(330, 77)
        Me._entryValueLabel.Name = "_entryValueLabel"
        Me._entryValueLabel.Size = New System.Drawing.Size(51, 14)
        Me._entryValueLabel.TabIndex = 761
        Me._entryValueLabel.Text = ""
        '
        '_entryNoteTextBox
        '
        Me._entryNoteTextBox.BackColor = System.Drawing.Color.LightGreen
        Me._entryNoteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._entryNoteTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryNoteTextBox.Location = New System.Drawing.Point(387, 48)
        Me._entryNoteTextBox.MaxLength = 10
        Me._entryNoteTextBox.Name = "_entryNoteTextBox"
        Me._entryNoteTextBox.ReadOnly = True
        Me._entryNoteTextBox.Size = New System.Drawing.Size(85, 22)
        Me._entryNoteTextBox.TabIndex = 12
        Me._entryNoteTextBox.TabStop = False
        Me._entryNoteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_entryNoteLabel
        '
        Me._entryNoteLabel.AutoSize = True
        Me._entryNoteLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._entryNoteLabel.ForeColor = System.Drawing.Color.Black
        Me._entryNoteLabel.Location = New System.Drawing.Point(331, 52)
        Me._entryNoteLabel.Name = "_entryNoteLabel"
        Me._entryNoteLabel.Size = New System.Drawing.Size(50, 14)
        Me._entryNoteLabel.TabIndex = 762
        Me._entryNoteLabel.Text = ""
        '
        '_thirdRateLabel
        '
        Me._thirdRateLabel.AutoSize = True
        Me._thirdRateLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._thirdRateLabel.Location = New System.Drawing.Point(179, 76)
        Me._thirdRateLabel.Name = "_thirdRateLabel"
        Me._thirdRateLabel.Size = New System.Drawing.Size(56, 14)
        Me._thirdRateLabel.TabIndex = 537
        Me._thirdRateLabel.Text = ""
        '
        '_firstRateLabel
        '
        Me._firstRateLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._firstRateLabel.Location = New System.Drawing.Point(160, 26)
        Me._firstRateLabel.Name = "_firstRateLabel"
        Me._firstRateLabel.Size = New System.Drawing.Size(50, 14)
        Me._firstRateLabel.TabIndex = 535
        Me._firstRateLabel.Text = ""
        '
        '_secondRateLabel
        '
        Me._secondRateLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._secondRateLabel.Location = New System.Drawing.Point(160, 51)
        Me._secondRateLabel.Name = "_secondRateLabel"
        Me._secondRateLabel.Size = New System.Drawing.Size(50, 14)
        Me._secondRateLabel.TabIndex = 536
        Me._secondRateLabel.Text = ""
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._gridExportMenuItem, Me._gridPrintMenuItem, Me._gridFilterMenuItem, Me._gridResetMenuItem, Me._printMenuItem, Me._previewMenuItem, Me._gridDetailsMenuItem})
        Me._gridContextMenu.Name = "_gridContextMenu"
        Me._gridContextMenu.Size = New System.Drawing.Size(152, 158)
        '
        '_gridExportMenuItem
        '
        Me._gridExportMenuItem.Name = "_gridExportMenuItem"
        Me._gridExportMenuItem.Size = New System.Drawing.Size(151, 22)
        Me._gridExportMenuItem.Text = ""
        '
        '_gridPrintMenuItem
        '
        Me._gridPrintMenuItem.Name = "_gridPrintMenuItem"
        Me._gridPrintMenuItem.Size = New System.Drawing.Size(151, 22)
        Me._gridPrintMenuItem.Text = ""
        '
        '_gridFilterMenuItem
        '
        Me._gridFilterMenuItem.Name = "_gridFilterMenuItem"
        Me._gridFilterMenuItem.Size = New System.Drawing.Size(151, 22)
        Me._gridFilterMenuItem.Text = ""
        '
        '_gridResetMenuItem
        '
        Me._gridResetMenuItem.Name = "_gridResetMenuItem"
        Me._gridResetMenuItem.Size = New System.Drawing.Size(151, 22)
        Me._gridResetMenuItem.Text = ""
        Me._gridResetMenuItem.Visible = False
        '
        '_printMenuItem
        '
        Me._printMenuItem.Name = "_printMenuItem"
        Me._printMenuItem.Size = New System.Drawing.Size(151, 22)
        Me._printMenuItem.Text = ""
        '
        '_previewMenuItem
        '
        Me._previewMenuItem.Name = "_previewMenuItem"
        Me._previewMenuItem.Size = New System.Drawing.Size(151, 22)
        Me._previewMenuItem.Text = ""
        Me._previewMenuItem.Visible = False
        '
        '_gridDetailsMenuItem
        '
        Me._gridDetailsMenuItem.Name = "_gridDetailsMenuItem"
        Me._gridDetailsMenuItem.Size = New System.Drawing.Size(151, 22)
        Me._gridDetailsMenuItem.Text = ""
        '
        '_actionsResultLabel
        '
        Me._actionsResultLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me._actionsResultLabel.AutoSize = True
        Me._actionsResultLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._actionsResultLabel.ForeColor = System.Drawing.Color.Black
        Me._actionsResultLabel.Location = New System.Drawing.Point(71, 333)
        Me._actionsResultLabel.Name = "_actionsResultLabel"
        Me._actionsResultLabel.Size = New System.Drawing.Size(94, 14)
        Me._actionsResultLabel.TabIndex = 726
        Me._actionsResultLabel.Text = ""
        '
        '_actionsErrorLabel
        '
        Me._actionsErrorLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me._actionsErrorLabel.AutoSize = True
        Me._actionsErrorLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._actionsErrorLabel.ForeColor = System.Drawing.Color.Black
        Me._actionsErrorLabel.Location = New System.Drawing.Point(71, 309)
        Me._actionsErrorLabel.Name = "_actionsErrorLabel"
        Me._actionsErrorLabel.Size = New System.Drawing.Size(76, 14)
        Me._actionsErrorLabel.TabIndex = 725
        Me._actionsErrorLabel.Text = ""
        '
        '_countLabel
        '
        Me._countLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me._countLabel.AutoSize = True
        Me._countLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._countLabel.ForeColor = System.Drawing.Color.Black
        Me._countLabel.Location = New System.Drawing.Point(171, 333)
        Me._countLabel.Name = "_countLabel"
        Me._countLabel.Size = New System.Drawing.Size(13, 14)
        Me._countLabel.TabIndex = 727
        Me._countLabel.Text = ""
        '
        '_errorCountLabel
        '
        Me._errorCountLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me._errorCountLabel.AutoSize = True
        Me._errorCountLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._errorCountLabel.ForeColor = System.Drawing.Color.Black
        Me._errorCountLabel.Location = New System.Drawing.Point(152, 309)
        Me._errorCountLabel.Name = "_errorCountLabel"
        Me._errorCountLabel.Size = New System.Drawing.Size(13, 14)
        Me._errorCountLabel.TabIndex = 728
        Me._errorCountLabel.Text = ""
        '
        'MainGrid
        '
        Me.MainGrid.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.MainGrid.ContextMenuStrip = Me._gridContextMenu
        Me.MainGrid.Location = New System.Drawing.Point(7, 466)
        Me.MainGrid.LookAndFeel.SkinName = ""
        Me.MainGrid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MainGrid.MainView = Me.ItemGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.Size = New System.Drawing.Size(1129, 134)
        Me.MainGrid.TabIndex = 14
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ItemGridView})
        '
        'ItemGridView
        '
        Me.ItemGridView.Appearance.FooterPanel.Font = New System.Drawing.Font("", 11.25!)
        Me.ItemGridView.Appearance.FooterPanel.Options.UseFont = True
        Me.ItemGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("", 11.25!)
        Me.ItemGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.ItemGridView.Appearance.Row.Font = New System.Drawing.Font("", 11.25!)
        Me.ItemGridView.Appearance.Row.Options.UseFont = True
        Me.ItemGridView.GridControl = Me.MainGrid
        Me.ItemGridView.Name = "ItemGridView"
        Me.ItemGridView.OptionsBehavior.Editable = False
        Me.ItemGridView.OptionsBehavior.ReadOnly = True
        Me.ItemGridView.OptionsView.ShowAutoFilterRow = True
        Me.ItemGridView.OptionsView.ShowGroupPanel = False
        '
        'AddButton
        '
        Me.AddButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.AddButton.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Appearance.Options.UseFont = True
        Me.AddButton.ImageOptions.Image = CType(resources.GetObject("AddButton.ImageOptions.Image"), System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(377, 604)
        Me.AddButton.LookAndFeel.SkinName = ""
        Me.AddButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.AddButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(68, 25)
        Me.AddButton.TabIndex = 10
        Me.AddButton.Text = ""
        '
        'EditButton
        '
        Me.EditButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.EditButton.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Appearance.Options.UseFont = True
        Me.EditButton.ImageOptions.Image = CType(resources.GetObject("EditButton.ImageOptions.Image"), System.Drawing.Image)
        Me.EditButton.Location = New System.Drawing.Point(296, 604)
        Me.EditButton.LookAndFeel.SkinName = ""
        Me.EditButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EditButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(77, 25)
        Me.EditButton.TabIndex = 9
        Me.EditButton.Text = ""
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.DeleteButton.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Appearance.Options.UseFont = True
        Me.DeleteButton.ImageOptions.Image = CType(resources.GetObject("DeleteButton.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(214, 604)
        Me.DeleteButton.LookAndFeel.SkinName = ""
        Me.DeleteButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.DeleteButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(78, 25)
        Me.DeleteButton.TabIndex = 8
        Me.DeleteButton.Text = ""
        '
        '_confirmButton
        '
        Me._confirmButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me._confirmButton.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._confirmButton.Appearance.Options.UseFont = True
        Me._confirmButton.ImageOptions.Image = CType(resources.GetObject("_confirmButton.ImageOptions.Image"), System.Drawing.Image)
        Me._confirmButton.Location = New System.Drawing.Point(140, 604)
        Me._confirmButton.LookAndFeel.SkinName = ""
        Me._confirmButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._confirmButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._confirmButton.Name = "_confirmButton"
        Me._confirmButton.Size = New System.Drawing.Size(70, 25)
        Me._confirmButton.TabIndex = 7
        Me._confirmButton.Text = ""
        '
        '_saveButton
        '
        Me._saveButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me._saveButton.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Appearance.Options.UseFont = True
        Me._saveButton.ImageOptions.Image = CType(resources.GetObject("_saveButton.ImageOptions.Image"), System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(71, 604)
        Me._saveButton.LookAndFeel.SkinName = ""
        Me._saveButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._saveButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._saveButton.Name = "_saveButton"
        Me._saveButton.Size = New System.Drawing.Size(65, 25)
        Me._saveButton.TabIndex = 6
        Me._saveButton.Text = ""
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.CloseButton.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Appearance.Options.UseFont = True
        Me.CloseButton.ImageOptions.Image = CType(resources.GetObject("CloseButton.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(7, 604)
        Me.CloseButton.LookAndFeel.SkinName = ""
        Me.CloseButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CloseButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(60, 25)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Text = ""
        '
        '_closeButton
        '
        Me._closeButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me._closeButton.Appearance.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._closeButton.Appearance.Options.UseFont = True
        Me._closeButton.ImageOptions.Image = CType(resources.GetObject("_closeButton.ImageOptions.Image"), System.Drawing.Image)
        Me._closeButton.Location = New System.Drawing.Point(1061, 604)
        Me._closeButton.LookAndFeel.SkinName = ""
        Me._closeButton.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me._closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me._closeButton.Name = "_closeButton"
        Me._closeButton.Size = New System.Drawing.Size(79, 25)
        Me._closeButton.TabIndex = 13
        Me._closeButton.Text = ""
        '
        'CountTextBox
        '
        Me.CountTextBox.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.CountTextBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountTextBox.Location = New System.Drawing.Point(12, 371)
        Me.CountTextBox.MaxLength = 150
        Me.CountTextBox.Multiline = True
        Me.CountTextBox.Name = "CountTextBox"
        Me.CountTextBox.Size = New System.Drawing.Size(176, 48)
        Me.CountTextBox.TabIndex = 4
        Me.CountTextBox.Tag = ""
        '
        '_startDateLabel
        '
        Me._startDateLabel.AutoSize = True
        Me._startDateLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startDateLabel.Location = New System.Drawing.Point(9, 353)
        Me._startDateLabel.Name = "_startDateLabel"
        Me._startDateLabel.Size = New System.Drawing.Size(50, 14)
        Me._startDateLabel.TabIndex = 773
        Me._startDateLabel.Text = ""
        '
        '_balanceLabel2
        '
        Me._balanceLabel2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me._balanceLabel2.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._balanceLabel2.ForeColor = System.Drawing.Color.Maroon
        Me._balanceLabel2.Location = New System.Drawing.Point(727, 608)
        Me._balanceLabel2.Name = "_balanceLabel2"
        Me._balanceLabel2.Size = New System.Drawing.Size(152, 18)
        Me._balanceLabel2.TabIndex = 800
        Me._balanceLabel2.Text = ""
        '
        'DataEntryForm8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 635)
        Me.Controls.Add(Me._selectAllCheckBox)
        Me.Controls.Add(Me._balanceLabel2)
        Me.Controls.Add(Me._startDateLabel)
        Me.Controls.Add(Me.CountTextBox)
        Me.Controls.Add(Me._closeButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me._confirmButton)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.MainGrid)
        Me.Controls.Add(Me._errorCountLabel)
        Me.Controls.Add(Me._countLabel)
        Me.Controls.Add(Me._actionsResultLabel)
        Me.Controls.Add(Me.SummaryTextBox)
        Me.Controls.Add(Me._detailsTitleLabel)
        Me.Controls.Add(Me._actionsErrorLabel)
        Me.Controls.Add(Me._ratesGroup)
        Me.Controls.Add(Me._periodEndPicker)
        Me.Controls.Add(Me._periodStartPicker)
        Me.Controls.Add(Me._periodEndLabel)
        Me.Controls.Add(Me._periodStartLabel)
        Me.Controls.Add(Me.AmountGroup)
        Me.Controls.Add(Me.InputGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DataEntryForm8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.InputGroup.ResumeLayout(False)
        Me.InputGroup.PerformLayout()
        CType(Me.SecondaryLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimaryLookUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._resultGridContextMenu.ResumeLayout(False)
        CType(Me._detailGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AmountGroup.ResumeLayout(False)
        Me.AmountGroup.PerformLayout()
        Me._ratesGroup.ResumeLayout(False)
        Me._ratesGroup.PerformLayout()
        Me._gridContextMenu.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemGridView, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.Load, AddressOf Me.InitDateRange
        AddHandler Me.Load, AddressOf Me.LoadDetailRows
        AddHandler Me.FormClosing, AddressOf Me.OnFormClosing
        AddHandler Me.AddButton.Click, AddressOf Me.OnAddClick
        AddHandler Me.EditButton.Click, AddressOf Me.OnEditClick
        AddHandler Me._saveButton.Click, AddressOf Me.OnSaveClick
        AddHandler Me.DeleteButton.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.CloseButton.Click, AddressOf Me.OnCancelClick
        AddHandler Me._closeButton.Click, AddressOf Me.OnCloseClick
        AddHandler Me.SearchButton.Click, AddressOf Me.OnSearchClick
        AddHandler Me._printMenuItem.Click, AddressOf Me.OnPrintClick
        AddHandler Me._previewMenuItem.Click, AddressOf Me.OnPreviewClick
        AddHandler Me._gridExportMenuItem.Click, AddressOf Me.OnExportClick
        AddHandler Me._gridDetailsMenuItem.Click, AddressOf Me.ShowDetailDialog
        AddHandler Me._selectAllCheckBox.CheckedChanged, AddressOf Me.OnSelectAllCheckedChanged
        AddHandler Me.ItemGridView.DoubleClick, AddressOf Me.OnMainGridDoubleClick
        AddHandler Me.ItemGridView.KeyDown, AddressOf Me.OnMainGridKeyDown
        AddHandler Me.ItemGridView.KeyUp, AddressOf Me.OnMainGridKeyUp
        AddHandler Me.ItemGridView.FocusedRowChanged, AddressOf Me.OnMainGridFocusedRowChanged
        AddHandler Me._detailGridView.KeyDown, AddressOf Me.OnDetailGridKeyDown
        AddHandler Me._detailGridView.CellValueChanged, AddressOf Me.RecalculateGridTotals
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class

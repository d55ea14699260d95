<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentEntryForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentEntryForm))
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.HiddenCodeTextBox = New System.Windows.Forms.TextBox()
        Me.SecondaryCodeTextBox = New System.Windows.Forms.TextBox()
        Me.DocumentDateEdit = New DevExpress.XtraEditors.DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HiddenCodeLabel = New System.Windows.Forms.Label()
        Me.SecondaryCodeLabel = New System.Windows.Forms.Label()
        Me.BtSave = New DevExpress.XtraEditors.SimpleButton()
        Me.BtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.RecordIdLabel = New System.Windows.Forms.Label()
        Me.GBTR_Foot = New System.Windows.Forms.GroupBox()
        Me.EntryDateEdit = New DevExpress.XtraEditors.DateEdit()
        Me.DetailDateLabel = New System.Windows.Forms.Label()
        Me.SummaryHintLabel = New System.Windows.Forms.Label()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.AdvanceNoTextBox = New System.Windows.Forms.TextBox()
        Me.TrNoTextBox = New System.Windows.Forms.TextBox()
        Me.TrNoLabel = New System.Windows.Forms.Label()
        Me.HeaderNameTextBox = New System.Windows.Forms.TextBox()
        Me.HeaderNameLabel = New System.Windows.Forms.Label()
        Me.DGBon = New DevExpress.XtraGrid.GridControl()
        Me.CMS_Grid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GridLayoutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Dgb_View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.IdColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineNoColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DocNoColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.QtyColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TglColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LeadColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EndColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NoteColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RateColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GrossColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ExchangeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DateColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AdvanceColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TotalColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotaNoteColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RemarkColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PassColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ViaColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ViaTextEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.SpkColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotaRemarkColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TaxColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DeliveryColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CodeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CustomerColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ProofNoColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ProofColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ProofColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ReceivedColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ExtraTextColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SenderColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ReceiverColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ShipmentColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BaseColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SubtotalColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NetColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SumColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategoryColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ChargeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FeeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CostColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EntryDateColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AllowanceColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DeductionColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SelectColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SelectEditor = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ApprovedColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ApprovedEditor = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.LookupColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ProductLookupEdit = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.ProductLookupView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.OwnerColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OwnerLookupEdit = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.OwnerLookupView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GbBeban = New System.Windows.Forms.GroupBox()
        Me.ExpenseNoteTextBox = New System.Windows.Forms.TextBox()
        Me.ExpenseGrandLabel = New System.Windows.Forms.Label()
        Me.ExpenseAmountTextBox = New System.Windows.Forms.TextBox()
        Me.ExpenseTaxLabel = New System.Windows.Forms.Label()
        Me.ExpenseExtraTextBox = New System.Windows.Forms.TextBox()
        Me.ExpenseSubtotalTextBox = New System.Windows.Forms.TextBox()
        Me.ExpenseBaseLabel = New System.Windows.Forms.Label()
        Me.ExpenseRateLabel = New System.Windows.Forms.Label()
        Me.ExpenseTaxTextBox = New System.Windows.Forms.TextBox()
        Me.BalanceLabel = New System.Windows.Forms.Label()
        Me.ExpenseTotalTextBox = New System.Windows.Forms.TextBox()
        Me.ExpenseRemarkTextBox = New System.Windows.Forms.TextBox()
        Me.OwnerLabel = New System.Windows.Forms.Label()
        Me.PartyLabel = New System.Windows.Forms.Label()
        Me.ExpensePaidTextBox = New System.Windows.Forms.TextBox()
        Me.ExpenseBalanceTextBox = New System.Windows.Forms.TextBox()
        Me.ExpenseSendLabel = New System.Windows.Forms.Label()
        Me.ExpenseRestLabel = New System.Windows.Forms.Label()
        Me.ExpenseTonnageLabel = New System.Windows.Forms.Label()
        Me.GbBayar = New System.Windows.Forms.GroupBox()
        Me.DetailNoteTextBox = New System.Windows.Forms.TextBox()
        Me.PaymentAmountTextBox = New System.Windows.Forms.TextBox()
        Me.PaymentRateLabel = New System.Windows.Forms.Label()
        Me.PaymentExtraTextBox = New System.Windows.Forms.TextBox()
        Me.PaymentTaxTextBox = New System.Windows.Forms.TextBox()
        Me.PaymentTotalTextBox = New System.Windows.Forms.TextBox()
        Me.PaymentTotalLabel = New System.Windows.Forms.Label()
        Me.PaymentGrandLabel = New System.Windows.Forms.Label()
        Me.PaymentPaidTextBox = New System.Windows.Forms.TextBox()
        Me.PaymentTaxLabel = New System.Windows.Forms.Label()
        Me.PaymentRestLabel = New System.Windows.Forms.Label()
        Me.DetailCodeLabel = New System.Windows.Forms.Label()
        Me.PaymentBalanceTextBox = New System.Windows.Forms.TextBox()
        Me.PaymentSubLabel = New System.Windows.Forms.Label()
        Me.PaymentSubtotalTextBox = New System.Windows.Forms.TextBox()
        Me.PaymentNoteLabel = New System.Windows.Forms.Label()
        Me.PaymentPphLabel = New System.Windows.Forms.Label()
        Me.PaymentRemarkTextBox = New System.Windows.Forms.TextBox()
        Me.TransferLabel = New System.Windows.Forms.Label()
        Me.BtCariBukti = New DevExpress.XtraEditors.SimpleButton()
        Me.BtBrowsBukti = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.DocumentDateEdit.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocumentDateEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBTR_Foot.SuspendLayout()
        CType(Me.EntryDateEdit.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EntryDateEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGBon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Grid.SuspendLayout()
        CType(Me.Dgb_View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ViaTextEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApprovedEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductLookupEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductLookupView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OwnerLookupEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OwnerLookupView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbBeban.SuspendLayout()
        Me.GbBayar.SuspendLayout()
        Me.SuspendLayout()
        '
        'HiddenCodeTextBox
        '
        Me.HiddenCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.HiddenCodeTextBox.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenCodeTextBox.Location = New System.Drawing.Point(259, 287)
        Me.HiddenCodeTextBox.MaxLength = 20
        Me.HiddenCodeTextBox.Name = "HiddenCodeTextBox"
        Me.HiddenCodeTextBox.Size = New System.Drawing.Size(110, 26)
        Me.HiddenCodeTextBox.TabIndex = 14
        Me.HiddenCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HiddenCodeTextBox.Visible = False
        '
        'SecondaryCodeTextBox
        '
        Me.SecondaryCodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SecondaryCodeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryCodeTextBox.Location = New System.Drawing.Point(266, 259)
        Me.SecondaryCodeTextBox.MaxLength = 20
        Me.SecondaryCodeTextBox.Name = "SecondaryCodeTextBox"
        Me.SecondaryCodeTextBox.Size = New System.Drawing.Size(110, 26)
        Me.SecondaryCodeTextBox.TabIndex = 13
        Me.SecondaryCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SecondaryCodeTextBox.Visible = False
        '
        'DocumentDateEdit
        '
        Me.DocumentDateEdit.EditValue = New Date(2022, 4, 15, 16, 0, 52, 0)
        Me.DocumentDateEdit.Location = New System.Drawing.Point(476, 20)
        Me.DocumentDateEdit.Name = "DocumentDateEdit"
        Me.DocumentDateEdit.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentDateEdit.Properties.Appearance.Options.UseFont = True
        Me.DocumentDateEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DocumentDateEdit.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DocumentDateEdit.Size = New System.Drawing.Size(110, 22)
        Me.DocumentDateEdit.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(364, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 15)
        Me.Label2.TabIndex = 361
        Me.Label2.Text = "Tanggal Alokasi"
        '
        'HiddenCodeLabel
        '
        Me.HiddenCodeLabel.AutoSize = True
        Me.HiddenCodeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.HiddenCodeLabel.Location = New System.Drawing.Point(184, 290)
        Me.HiddenCodeLabel.Name = "HiddenCodeLabel"
        Me.HiddenCodeLabel.Size = New System.Drawing.Size(71, 18)
        Me.HiddenCodeLabel.TabIndex = 368
        Me.HiddenCodeLabel.Text = "Jml Koli"
        Me.HiddenCodeLabel.Visible = False
        '
        'SecondaryCodeLabel
        '
        Me.SecondaryCodeLabel.AutoSize = True
        Me.SecondaryCodeLabel.Font = New System.Drawing.Font("Utsaah", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondaryCodeLabel.Location = New System.Drawing.Point(184, 259)
        Me.SecondaryCodeLabel.Name = "SecondaryCodeLabel"
        Me.SecondaryCodeLabel.Size = New System.Drawing.Size(71, 18)
        Me.SecondaryCodeLabel.TabIndex = 367
        Me.SecondaryCodeLabel.Text = "Jml Hanger"
        Me.SecondaryCodeLabel.Visible = False
        '
        'BtSave
        '
        Me.BtSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtSave.Appearance.Options.UseFont = True
        Me.BtSave.ImageOptions.Image = CType(resources.GetObject("BtSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BtSave.Location = New System.Drawing.Point(960, 412)
        Me.BtSave.LookAndFeel.SkinName = "Office 2013"
        Me.BtSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtSave.Name = "BtSave"
        Me.BtSave.Size = New System.Drawing.Size(75, 32)
        Me.BtSave.TabIndex = 3
        Me.BtSave.Text = "Save"
        '
        'BtCancel
        '
        Me.BtCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtCancel.Appearance.Options.UseFont = True
        Me.BtCancel.ImageOptions.Image = CType(resources.GetObject("BtCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BtCancel.Location = New System.Drawing.Point(1041, 412)
        Me.BtCancel.LookAndFeel.SkinName = "Blue"
        Me.BtCancel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.BtCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtCancel.Name = "BtCancel"
        Me.BtCancel.Size = New System.Drawing.Size(85, 32)
        Me.BtCancel.TabIndex = 4
        Me.BtCancel.Text = "Cancel"
        '
        'RecordIdLabel
        '
        Me.RecordIdLabel.AutoSize = True
        Me.RecordIdLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordIdLabel.ForeColor = System.Drawing.Color.Black
        Me.RecordIdLabel.Location = New System.Drawing.Point(193, 332)
        Me.RecordIdLabel.Name = "RecordIdLabel"
        Me.RecordIdLabel.Size = New System.Drawing.Size(34, 18)
        Me.RecordIdLabel.TabIndex = 369
        Me.RecordIdLabel.Text = "Kurs"
        Me.RecordIdLabel.Visible = False
        '
        'GBTR_Foot
        '
        Me.GBTR_Foot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBTR_Foot.Controls.Add(Me.EntryDateEdit)
        Me.GBTR_Foot.Controls.Add(Me.DetailDateLabel)
        Me.GBTR_Foot.Controls.Add(Me.SecondaryCodeLabel)
        Me.GBTR_Foot.Controls.Add(Me.HiddenCodeLabel)
        Me.GBTR_Foot.Controls.Add(Me.HiddenCodeTextBox)
        Me.GBTR_Foot.Controls.Add(Me.SummaryHintLabel)
        Me.GBTR_Foot.Controls.Add(Me.SummaryLabel)
        Me.GBTR_Foot.Controls.Add(Me.AdvanceNoTextBox)
        Me.GBTR_Foot.Controls.Add(Me.TrNoTextBox)
        Me.GBTR_Foot.Controls.Add(Me.TrNoLabel)
        Me.GBTR_Foot.Controls.Add(Me.HeaderNameTextBox)
        Me.GBTR_Foot.Controls.Add(Me.HeaderNameLabel)
        Me.GBTR_Foot.Controls.Add(Me.DGBon)
        Me.GBTR_Foot.Controls.Add(Me.GbBeban)
        Me.GBTR_Foot.Controls.Add(Me.GbBayar)
        Me.GBTR_Foot.Controls.Add(Me.DocumentDateEdit)
        Me.GBTR_Foot.Controls.Add(Me.RecordIdLabel)
        Me.GBTR_Foot.Controls.Add(Me.Label2)
        Me.GBTR_Foot.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBTR_Foot.Location = New System.Drawing.Point(7, 4)
        Me.GBTR_Foot.Name = "GBTR_Foot"
        Me.GBTR_Foot.Size = New System.Drawing.Size(1119, 401)
        Me.GBTR_Foot.TabIndex = 0
        Me.GBTR_Foot.TabStop = False
        Me.GBTR_Foot.Text = "No. ADVANCE"
        '
        'EntryDateEdit
        '
        Me.EntryDateEdit.EditValue = New Date(2022, 4, 21, 15, 58, 42, 0)
        Me.EntryDateEdit.Location = New System.Drawing.Point(697, 20)
        Me.EntryDateEdit.Name = "EntryDateEdit"
        Me.EntryDateEdit.Properties.Appearance.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryDateEdit.Properties.Appearance.Options.UseFont = True
        Me.EntryDateEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EntryDateEdit.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EntryDateEdit.Size = New System.Drawing.Size(110, 22)
        Me.EntryDateEdit.TabIndex = 1
        '
        'DetailDateLabel
        '
        Me.DetailDateLabel.AutoSize = True
        Me.DetailDateLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailDateLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailDateLabel.Location = New System.Drawing.Point(603, 24)
        Me.DetailDateLabel.Name = "DetailDateLabel"
        Me.DetailDateLabel.Size = New System.Drawing.Size(88, 15)
        Me.DetailDateLabel.TabIndex = 815
        Me.DetailDateLabel.Text = "Tanggal Entry"
        '
        'SummaryHintLabel
        '
        Me.SummaryHintLabel.AutoSize = True
        Me.SummaryHintLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryHintLabel.ForeColor = System.Drawing.Color.Black
        Me.SummaryHintLabel.Location = New System.Drawing.Point(253, 334)
        Me.SummaryHintLabel.Name = "SummaryHintLabel"
        Me.SummaryHintLabel.Size = New System.Drawing.Size(36, 18)
        Me.SummaryHintLabel.TabIndex = 813
        Me.SummaryHintLabel.Text = "ID"
        Me.SummaryHintLabel.Visible = False
        '
        'SummaryLabel
        '
        Me.SummaryLabel.AutoSize = True
        Me.SummaryLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryLabel.ForeColor = System.Drawing.Color.Black
        Me.SummaryLabel.Location = New System.Drawing.Point(6, 218)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(79, 15)
        Me.SummaryLabel.TabIndex = 812
        Me.SummaryLabel.Text = "No Advance"
        '
        'AdvanceNoTextBox
        '
        Me.AdvanceNoTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.AdvanceNoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AdvanceNoTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvanceNoTextBox.Location = New System.Drawing.Point(90, 215)
        Me.AdvanceNoTextBox.MaxLength = 10
        Me.AdvanceNoTextBox.Name = "AdvanceNoTextBox"
        Me.AdvanceNoTextBox.ReadOnly = True
        Me.AdvanceNoTextBox.Size = New System.Drawing.Size(109, 23)
        Me.AdvanceNoTextBox.TabIndex = 811
        Me.AdvanceNoTextBox.TabStop = False
        Me.AdvanceNoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TrNoTextBox
        '
        Me.TrNoTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.TrNoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TrNoTextBox.Enabled = False
        Me.TrNoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrNoTextBox.Location = New System.Drawing.Point(256, 20)
        Me.TrNoTextBox.MaxLength = 20
        Me.TrNoTextBox.Name = "TrNoTextBox"
        Me.TrNoTextBox.ReadOnly = True
        Me.TrNoTextBox.Size = New System.Drawing.Size(100, 23)
        Me.TrNoTextBox.TabIndex = 808
        Me.TrNoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TrNoLabel
        '
        Me.TrNoLabel.AutoSize = True
        Me.TrNoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrNoLabel.ForeColor = System.Drawing.Color.Black
        Me.TrNoLabel.Location = New System.Drawing.Point(207, 24)
        Me.TrNoLabel.Name = "TrNoLabel"
        Me.TrNoLabel.Size = New System.Drawing.Size(46, 15)
        Me.TrNoLabel.TabIndex = 809
        Me.TrNoLabel.Text = "No. TR"
        '
        'HeaderNameTextBox
        '
        Me.HeaderNameTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.HeaderNameTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.HeaderNameTextBox.Enabled = False
        Me.HeaderNameTextBox.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderNameTextBox.Location = New System.Drawing.Point(53, 20)
        Me.HeaderNameTextBox.MaxLength = 20
        Me.HeaderNameTextBox.Name = "HeaderNameTextBox"
        Me.HeaderNameTextBox.ReadOnly = True
        Me.HeaderNameTextBox.Size = New System.Drawing.Size(144, 23)
        Me.HeaderNameTextBox.TabIndex = 807
        Me.HeaderNameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HeaderNameLabel
        '
        Me.HeaderNameLabel.AutoSize = True
        Me.HeaderNameLabel.Font = New System.Drawing.Font("Utsaah", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderNameLabel.ForeColor = System.Drawing.Color.Black
        Me.HeaderNameLabel.Location = New System.Drawing.Point(6, 24)
        Me.HeaderNameLabel.Name = "HeaderNameLabel"
        Me.HeaderNameLabel.Size = New System.Drawing.Size(45, 15)
        Me.HeaderNameLabel.TabIndex = 810
        Me.HeaderNameLabel.Text = "No. TR"
        '
        'DGBon
        '
        Me.DGBon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGBon.ContextMenuStrip = Me.CMS_Grid
        Me.DGBon.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridLevelNode1.RelationName = "Level1"
        Me.DGBon.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.DGBon.Location = New System.Drawing.Point(8, 49)
        Me.DGBon.LookAndFeel.SkinName = "Office 2013"
        Me.DGBon.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DGBon.MainView = Me.Dgb_View
        Me.DGBon.Name = "DGBon"
        Me.DGBon.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ViaTextEdit, Me.SelectEditor, Me.ApprovedEditor, Me.ProductLookupEdit, Me.OwnerLookupEdit})
        Me.DGBon.Size = New System.Drawing.Size(1104, 159)
        Me.DGBon.TabIndex = 2
        Me.DGBon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.Dgb_View})
        '
        'CMS_Grid
        '
        Me.CMS_Grid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridLayoutMenuItem})
        Me.CMS_Grid.Name = "CMS_Grid"
        Me.CMS_Grid.Size = New System.Drawing.Size(138, 26)
        '
        'GridLayoutMenuItem
        '
        Me.GridLayoutMenuItem.Name = "GridLayoutMenuItem"
        Me.GridLayoutMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.GridLayoutMenuItem.Text = "Explorer Bukti"
        '
        'Dgb_View
        '
        Me.Dgb_View.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me.Dgb_View.Appearance.FocusedCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dgb_View.Appearance.FocusedCell.Options.UseBackColor = True
        Me.Dgb_View.Appearance.FocusedCell.Options.UseFont = True
        Me.Dgb_View.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Dgb_View.Appearance.FocusedRow.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dgb_View.Appearance.FocusedRow.Options.UseBackColor = True
        Me.Dgb_View.Appearance.FocusedRow.Options.UseFont = True
        Me.Dgb_View.Appearance.FooterPanel.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dgb_View.Appearance.FooterPanel.Options.UseFont = True
        Me.Dgb_View.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dgb_View.Appearance.HeaderPanel.Options.UseFont = True
        Me.Dgb_View.Appearance.HorzLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dgb_View.Appearance.HorzLine.Options.UseFont = True
        Me.Dgb_View.Appearance.Row.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dgb_View.Appearance.Row.Options.UseFont = True
        Me.Dgb_View.AppearancePrint.EvenRow.Options.UseFont = True
        Me.Dgb_View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.IdColumn, Me.LineNoColumn, Me.DocNoColumn, Me.QtyColumn, Me.TglColumn, Me.LeadColumn, Me.EndColumn, Me.NoteColumn, Me.RateColumn, Me.GrossColumn, Me.ExchangeColumn, Me.DateColumn, Me.AdvanceColumn, Me.TotalColumn, Me.NotaNoteColumn, Me.RemarkColumn, Me.PassColumn, Me.ViaColumn, Me.SpkColumn, Me.NotaRemarkColumn, Me.TaxColumn, Me.DeliveryColumn, Me.CodeColumn, Me.CustomerColumn, Me.ProofNoColumn, Me.ProofColumn1, Me.ProofColumn2, Me.ReceivedColumn, Me.ExtraTextColumn, Me.SenderColumn, Me.ReceiverColumn, Me.ShipmentColumn, Me.BaseColumn, Me.SubtotalColumn, Me.NetColumn, Me.SumColumn, Me.CategoryColumn, Me.ChargeColumn, Me.FeeColumn, Me.CostColumn, Me.EntryDateColumn, Me.AllowanceColumn, Me.DeductionColumn, Me.SelectColumn, Me.ApprovedColumn, Me.LookupColumn, Me.OwnerColumn})
        Me.Dgb_View.GridControl = Me.DGBon
        Me.Dgb_View.IndicatorWidth = 30
        Me.Dgb_View.Name = "Dgb_View"
        Me.Dgb_View.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.Dgb_View.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.Dgb_View.OptionsCustomization.AllowSort = False
        Me.Dgb_View.OptionsLayout.Columns.StoreAllOptions = True
        Me.Dgb_View.OptionsPrint.EnableAppearanceEvenRow = True
        Me.Dgb_View.OptionsView.ColumnAutoWidth = False
        Me.Dgb_View.OptionsView.ShowGroupPanel = False
        '
        'IdColumn
        '
        Me.IdColumn.Caption = "Cols1"
        Me.IdColumn.FieldName = "Cols1"
        Me.IdColumn.Name = "IdColumn"
        '
        'LineNoColumn
        '
        Me.LineNoColumn.Caption = "Colp1"
        Me.LineNoColumn.FieldName = "Colp1"
        Me.LineNoColumn.Name = "LineNoColumn"
        '
        'DocNoColumn
        '
        Me.DocNoColumn.Caption = "N.KB"
        Me.DocNoColumn.FieldName = "Coln1"
        Me.DocNoColumn.Name = "DocNoColumn"
        Me.DocNoColumn.OptionsColumn.AllowEdit = False
        Me.DocNoColumn.OptionsColumn.AllowFocus = False
        Me.DocNoColumn.OptionsColumn.ReadOnly = True
        Me.DocNoColumn.Visible = True
        Me.DocNoColumn.VisibleIndex = 0
        Me.DocNoColumn.Width = 141
        '
        'QtyColumn
        '
        Me.QtyColumn.Caption = "Cole1"
        Me.QtyColumn.FieldName = "Cole1"
        Me.QtyColumn.Name = "QtyColumn"
        Me.QtyColumn.OptionsColumn.AllowEdit = False
        Me.QtyColumn.OptionsColumn.AllowFocus = False
        Me.QtyColumn.OptionsColumn.ReadOnly = True
        Me.QtyColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Cole1", "{0:n2}")})
        Me.QtyColumn.Visible = True
        Me.QtyColumn.VisibleIndex = 1
        Me.QtyColumn.Width = 49
        '
        'TglColumn
        '
        Me.TglColumn.Caption = "Tgl"
        Me.TglColumn.FieldName = "Tgl"
        Me.TglColumn.Name = "TglColumn"
        Me.TglColumn.OptionsColumn.AllowEdit = False
        Me.TglColumn.OptionsColumn.AllowFocus = False
        Me.TglColumn.OptionsColumn.ReadOnly = True
        Me.TglColumn.Visible = True
        Me.TglColumn.VisibleIndex = 2
        Me.TglColumn.Width = 50
        '
        'LeadColumn
        '
        Me.LeadColumn.Caption = "Lead"
        Me.LeadColumn.FieldName = "Colw3"
        Me.LeadColumn.Name = "LeadColumn"
        Me.LeadColumn.OptionsColumn.AllowEdit = False
        Me.LeadColumn.OptionsColumn.AllowFocus = False
        Me.LeadColumn.OptionsColumn.ReadOnly = True
        Me.LeadColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Colw3", "{0:n2}")})
        Me.LeadColumn.Visible = True
        Me.LeadColumn.VisibleIndex = 3
        Me.LeadColumn.Width = 58
        '
        'EndColumn
        '
        Me.EndColumn.Caption = "End"
        Me.EndColumn.FieldName = "Colu3"
        Me.EndColumn.Name = "EndColumn"
        Me.EndColumn.OptionsColumn.AllowEdit = False
        Me.EndColumn.OptionsColumn.AllowFocus = False
        Me.EndColumn.OptionsColumn.ReadOnly = True
        Me.EndColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Colu3", "{0:n2}")})
        Me.EndColumn.Visible = True
        Me.EndColumn.VisibleIndex = 4
        Me.EndColumn.Width = 60
        '
        'NoteColumn
        '
        Me.NoteColumn.Caption = "C.Name"
        Me.NoteColumn.FieldName = "Colu4"
        Me.NoteColumn.Name = "NoteColumn"
        Me.NoteColumn.OptionsColumn.AllowEdit = False
        Me.NoteColumn.OptionsColumn.AllowFocus = False
        Me.NoteColumn.OptionsColumn.ReadOnly = True
        Me.NoteColumn.Visible = True
        Me.NoteColumn.VisibleIndex = 5
        '
        'RateColumn
        '
        Me.RateColumn.Caption = "Kurs"
        Me.RateColumn.FieldName = "Colv4"
        Me.RateColumn.Name = "RateColumn"
        Me.RateColumn.Visible = True
        Me.RateColumn.VisibleIndex = 6
        Me.RateColumn.Width = 82
        '
        'GrossColumn
        '
        Me.GrossColumn.Caption = "Pr.kg"
        Me.GrossColumn.FieldName = "Colw4"
        Me.GrossColumn.Name = "GrossColumn"
        Me.GrossColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Colw4", "{0:n2}")})
        Me.GrossColumn.Visible = True
        Me.GrossColumn.VisibleIndex = 7
        Me.GrossColumn.Width = 84
        '
        'ExchangeColumn
        '
        Me.ExchangeColumn.Caption = "N.Kurs"
        Me.ExchangeColumn.FieldName = "Colx4"
        Me.ExchangeColumn.Name = "ExchangeColumn"
        Me.ExchangeColumn.Visible = True
        Me.ExchangeColumn.VisibleIndex = 8
        '
        'DateColumn
        '
        Me.DateColumn.Caption = "N.Nota"
        Me.DateColumn.FieldName = "Coly4"
        Me.DateColumn.Name = "DateColumn"
        Me.DateColumn.Visible = True
        Me.DateColumn.VisibleIndex = 9
        '
        'AdvanceColumn
        '
        Me.AdvanceColumn.Caption = "No Advance"
        Me.AdvanceColumn.FieldName = "Colj1"
        Me.AdvanceColumn.Name = "AdvanceColumn"
        Me.AdvanceColumn.OptionsColumn.AllowEdit = False
        Me.AdvanceColumn.OptionsColumn.AllowFocus = False
        Me.AdvanceColumn.OptionsColumn.ReadOnly = True
        Me.AdvanceColumn.Visible = True
        Me.AdvanceColumn.VisibleIndex = 10
        '
        'TotalColumn
        '
        Me.TotalColumn.Caption = "Total"
        Me.TotalColumn.FieldName = "Colw1"
        Me.TotalColumn.Name = "TotalColumn"
        Me.TotalColumn.OptionsColumn.AllowEdit = False
        Me.TotalColumn.OptionsColumn.AllowFocus = False
        Me.TotalColumn.OptionsColumn.ReadOnly = True
        Me.TotalColumn.Visible = True
        Me.TotalColumn.VisibleIndex = 11
        Me.TotalColumn.Width = 58
        '
        'NotaNoteColumn
        '
        Me.NotaNoteColumn.Caption = "Ket Nota"
        Me.NotaNoteColumn.FieldName = "Colab"
        Me.NotaNoteColumn.Name = "NotaNoteColumn"
        Me.NotaNoteColumn.OptionsColumn.AllowEdit = False
        Me.NotaNoteColumn.OptionsColumn.AllowFocus = False
        Me.NotaNoteColumn.OptionsColumn.ReadOnly = True
        Me.NotaNoteColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Colab", "{0:n2}")})
        Me.NotaNoteColumn.Visible = True
        Me.NotaNoteColumn.VisibleIndex = 12
        '
        'RemarkColumn
        '
        Me.RemarkColumn.Caption = "Ket"
        Me.RemarkColumn.FieldName = "Colz1"
        Me.RemarkColumn.Name = "RemarkColumn"
        Me.RemarkColumn.OptionsColumn.AllowEdit = False
        Me.RemarkColumn.OptionsColumn.AllowFocus = False
        Me.RemarkColumn.OptionsColumn.ReadOnly = True
        Me.RemarkColumn.Visible = True
        Me.RemarkColumn.VisibleIndex = 16
        '
        'PassColumn
        '
        Me.PassColumn.Caption = "Cola2"
        Me.PassColumn.FieldName = "Cola2"
        Me.PassColumn.Name = "PassColumn"
        Me.PassColumn.OptionsColumn.AllowEdit = False
        Me.PassColumn.OptionsColumn.AllowFocus = False
        Me.PassColumn.OptionsColumn.ReadOnly = True
        Me.PassColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Cola2", "{0:n2}")})
        Me.PassColumn.Visible = True
        Me.PassColumn.VisibleIndex = 14
        Me.PassColumn.Width = 79
        '
        'ViaColumn
        '
        Me.ViaColumn.Caption = "Via"
        Me.ViaColumn.ColumnEdit = Me.ViaTextEdit
        Me.ViaColumn.FieldName = "Col12"
        Me.ViaColumn.Name = "ViaColumn"
        Me.ViaColumn.OptionsColumn.AllowEdit = False
        Me.ViaColumn.OptionsColumn.AllowFocus = False
        Me.ViaColumn.OptionsColumn.ReadOnly = True
        Me.ViaColumn.Visible = True
        Me.ViaColumn.VisibleIndex = 13
        Me.ViaColumn.Width = 51
        '
        'ViaTextEdit
        '
        Me.ViaTextEdit.AutoHeight = False
        Me.ViaTextEdit.Name = "ViaTextEdit"
        '
        'SpkColumn
        '
        Me.SpkColumn.Caption = "SPK / Ket"
        Me.SpkColumn.FieldName = "Colc2"
        Me.SpkColumn.Name = "SpkColumn"
        Me.SpkColumn.OptionsColumn.AllowEdit = False
        Me.SpkColumn.OptionsColumn.AllowFocus = False
        Me.SpkColumn.OptionsColumn.ReadOnly = True
        Me.SpkColumn.Visible = True
        Me.SpkColumn.VisibleIndex = 17
        '
        'NotaRemarkColumn
        '
        Me.NotaRemarkColumn.Caption = "Ket Nota"
        Me.NotaRemarkColumn.FieldName = "Colt1"
        Me.NotaRemarkColumn.Name = "NotaRemarkColumn"
        Me.NotaRemarkColumn.Visible = True
        Me.NotaRemarkColumn.VisibleIndex = 15
        Me.NotaRemarkColumn.Width = 68
        '
        'TaxColumn
        '
        Me.TaxColumn.Caption = "DEL Live"
        Me.TaxColumn.FieldName = "Colv1"
        Me.TaxColumn.Name = "TaxColumn"
        Me.TaxColumn.Visible = True
        Me.TaxColumn.VisibleIndex = 18
        Me.TaxColumn.Width = 85
        '
        'DeliveryColumn
        '
        Me.DeliveryColumn.Caption = "Suratjalan"
        Me.DeliveryColumn.FieldName = "Colx1"
        Me.DeliveryColumn.Name = "DeliveryColumn"
        Me.DeliveryColumn.Visible = True
        Me.DeliveryColumn.VisibleIndex = 19
        Me.DeliveryColumn.Width = 72
        '
        'CodeColumn
        '
        Me.CodeColumn.Caption = "Kode"
        Me.CodeColumn.FieldName = "Ck_reimbhead"
        Me.CodeColumn.Name = "CodeColumn"
        Me.CodeColumn.Visible = True
        Me.CodeColumn.VisibleIndex = 20
        Me.CodeColumn.Width = 100
        '
        'CustomerColumn
        '
        Me.CustomerColumn.Caption = "C.name"
        Me.CustomerColumn.FieldName = "Colv3"
        Me.CustomerColumn.Name = "CustomerColumn"
        Me.CustomerColumn.Visible = True
        Me.CustomerColumn.VisibleIndex = 21
        '
        'ProofNoColumn
        '
        Me.ProofNoColumn.Caption = "No Bukti"
        Me.ProofNoColumn.FieldName = "Colz2"
        Me.ProofNoColumn.Name = "ProofNoColumn"
        Me.ProofNoColumn.Visible = True
        Me.ProofNoColumn.VisibleIndex = 22
        Me.ProofNoColumn.Width = 70
        '
        'ProofColumn1
        '
        Me.ProofColumn1.Caption = "Col1_bt"
        Me.ProofColumn1.FieldName = "Col1_bt"
        Me.ProofColumn1.Name = "ProofColumn1"
        Me.ProofColumn1.Width = 70
        '
        'ProofColumn2
        '
        Me.ProofColumn2.Caption = "Col2_bt"
        Me.ProofColumn2.FieldName = "Col2_bt"
        Me.ProofColumn2.Name = "ProofColumn2"
        Me.ProofColumn2.Width = 100
        '
        'ReceivedColumn
        '
        Me.ReceivedColumn.Caption = "Colu1"
        Me.ReceivedColumn.FieldName = "Colu1"
        Me.ReceivedColumn.Name = "ReceivedColumn"
        Me.ReceivedColumn.Visible = True
        Me.ReceivedColumn.VisibleIndex = 23
        Me.ReceivedColumn.Width = 100
        '
        'ExtraTextColumn
        '
        Me.ExtraTextColumn.Caption = "Colu2"
        Me.ExtraTextColumn.FieldName = "Colu2"
        Me.ExtraTextColumn.Name = "ExtraTextColumn"
        Me.ExtraTextColumn.Visible = True
        Me.ExtraTextColumn.VisibleIndex = 24
        '
        'SenderColumn
        '
        Me.SenderColumn.Caption = "Colu5"
        Me.SenderColumn.FieldName = "Colu5"
        Me.SenderColumn.Name = "SenderColumn"
        '
        'ReceiverColumn
        '
        Me.ReceiverColumn.Caption = "Colu6"
        Me.ReceiverColumn.FieldName = "Colu6"
        Me.ReceiverColumn.Name = "ReceiverColumn"
        '
        'ShipmentColumn
        '
        Me.ShipmentColumn.Caption = "Coly1"
        Me.ShipmentColumn.FieldName = "Coly1"
        Me.ShipmentColumn.Name = "ShipmentColumn"
        Me.ShipmentColumn.Visible = True
        Me.ShipmentColumn.VisibleIndex = 25
        '
        'BaseColumn
        '
        Me.BaseColumn.Caption = "Colv2"
        Me.BaseColumn.FieldName = "Colv2"
        Me.BaseColumn.Name = "BaseColumn"
        '
        'SubtotalColumn
        '
        Me.SubtotalColumn.Caption = "Colw2"
        Me.SubtotalColumn.FieldName = "Colw2"
        Me.SubtotalColumn.Name = "SubtotalColumn"
        '
        'NetColumn
        '
        Me.NetColumn.Caption = "Colx2"
        Me.NetColumn.FieldName = "Colx2"
        Me.NetColumn.Name = "NetColumn"
        '
        'SumColumn
        '
        Me.SumColumn.Caption = "Coly2"
        Me.SumColumn.FieldName = "Coly2"
        Me.SumColumn.Name = "SumColumn"
        '
        'CategoryColumn
        '
        Me.CategoryColumn.Caption = "Colx3"
        Me.CategoryColumn.FieldName = "Colx3"
        Me.CategoryColumn.Name = "CategoryColumn"
        '
        'ChargeColumn
        '
        Me.ChargeColumn.Caption = "Coly3"
        Me.ChargeColumn.FieldName = "Coly3"
        Me.ChargeColumn.Name = "ChargeColumn"
        '
        'FeeColumn
        '
        Me.FeeColumn.Caption = "Colz3"
        Me.FeeColumn.FieldName = "Colz3"
        Me.FeeColumn.Name = "FeeColumn"
        Me.FeeColumn.Width = 100
        '
        'CostColumn
        '
        Me.CostColumn.Caption = "Cole3"
        Me.CostColumn.FieldName = "Cole3"
        Me.CostColumn.Name = "CostColumn"
        Me.CostColumn.Width = 100
        '
        'EntryDateColumn
        '
        Me.EntryDateColumn.Caption = "Colc1"
        Me.EntryDateColumn.DisplayFormat.FormatString = "dd-MMM-yyyy"
        Me.EntryDateColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.EntryDateColumn.FieldName = "Colc1"
        Me.EntryDateColumn.Name = "EntryDateColumn"
        '
        'AllowanceColumn
        '
        Me.AllowanceColumn.Caption = "Colz4"
        Me.AllowanceColumn.FieldName = "Colz4"
        Me.AllowanceColumn.Name = "AllowanceColumn"
        '
        'DeductionColumn
        '
        Me.DeductionColumn.Caption = "Colg1"
        Me.DeductionColumn.FieldName = "Colg1"
        Me.DeductionColumn.Name = "DeductionColumn"
        '
        'SelectColumn
        '
        Me.SelectColumn.Caption = "Colg2"
        Me.SelectColumn.ColumnEdit = Me.SelectEditor
        Me.SelectColumn.FieldName = "Colg2"
        Me.SelectColumn.Name = "SelectColumn"
        Me.SelectColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.SelectColumn.Visible = True
        Me.SelectColumn.VisibleIndex = 26
        '
        'SelectEditor
        '
        Me.SelectEditor.AutoHeight = False
        Me.SelectEditor.Name = "SelectEditor"
        '
        'ApprovedColumn
        '
        Me.ApprovedColumn.Caption = "Colw5"
        Me.ApprovedColumn.ColumnEdit = Me.ApprovedEditor
        Me.ApprovedColumn.FieldName = "Colw5"
        Me.ApprovedColumn.Name = "ApprovedColumn"
        Me.ApprovedColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.ApprovedColumn.Visible = True
        Me.ApprovedColumn.VisibleIndex = 27
        '
        'ApprovedEditor
        '
        Me.ApprovedEditor.AutoHeight = False
        Me.ApprovedEditor.Name = "ApprovedEditor"
        '
        'LookupColumn
        '
        Me.LookupColumn.Caption = "Colv5"
        Me.LookupColumn.ColumnEdit = Me.ProductLookupEdit
        Me.LookupColumn.FieldName = "Colv5"
        Me.LookupColumn.Name = "LookupColumn"
        '
        'ProductLookupEdit
        '
        Me.ProductLookupEdit.AutoHeight = False
        Me.ProductLookupEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ProductLookupEdit.Name = "ProductLookupEdit"
        Me.ProductLookupEdit.View = Me.ProductLookupView
        '
        'ProductLookupView
        '
        Me.ProductLookupView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.ProductLookupView.Name = "ProductLookupView"
        Me.ProductLookupView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.ProductLookupView.OptionsView.ShowGroupPanel = False
        '
        'OwnerColumn
        '
        Me.OwnerColumn.Caption = "Colv6"
        Me.OwnerColumn.ColumnEdit = Me.OwnerLookupEdit
        Me.OwnerColumn.FieldName = "Colv6"
        Me.OwnerColumn.Name = "OwnerColumn"
        '
        'OwnerLookupEdit
        '
        Me.OwnerLookupEdit.AutoHeight = False
        Me.OwnerLookupEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.OwnerLookupEdit.Name = "OwnerLookupEdit"
        Me.OwnerLookupEdit.View = Me.OwnerLookupView
        '
        'OwnerLookupView
        '
        Me.OwnerLookupView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.OwnerLookupView.Name = "OwnerLookupView"
        Me.OwnerLookupView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.OwnerLookupView.OptionsView.ShowGroupPanel = False
        '
        'GbBeban
        '
        Me.GbBeban.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbBeban.Controls.Add(Me.ExpenseNoteTextBox)
        Me.GbBeban.Controls.Add(Me.ExpenseGrandLabel)
        Me.GbBeban.Controls.Add(Me.ExpenseAmountTextBox)
        Me.GbBeban.Controls.Add(Me.ExpenseTaxLabel)
        Me.GbBeban.Controls.Add(Me.ExpenseExtraTextBox)
        Me.GbBeban.Controls.Add(Me.ExpenseSubtotalTextBox)
        Me.GbBeban.Controls.Add(Me.ExpenseBaseLabel)
        Me.GbBeban.Controls.Add(Me.ExpenseRateLabel)
        Me.GbBeban.Controls.Add(Me.ExpenseTaxTextBox)
        Me.GbBeban.Controls.Add(Me.BalanceLabel)
        Me.GbBeban.Controls.Add(Me.ExpenseTotalTextBox)
        Me.GbBeban.Controls.Add(Me.ExpenseRemarkTextBox)
        Me.GbBeban.Controls.Add(Me.OwnerLabel)
        Me.GbBeban.Controls.Add(Me.PartyLabel)
        Me.GbBeban.Controls.Add(Me.ExpensePaidTextBox)
        Me.GbBeban.Controls.Add(Me.ExpenseBalanceTextBox)
        Me.GbBeban.Controls.Add(Me.ExpenseSendLabel)
        Me.GbBeban.Controls.Add(Me.ExpenseRestLabel)
        Me.GbBeban.Controls.Add(Me.ExpenseTonnageLabel)
        Me.GbBeban.Enabled = False
        Me.GbBeban.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbBeban.Location = New System.Drawing.Point(762, 214)
        Me.GbBeban.Name = "GbBeban"
        Me.GbBeban.Size = New System.Drawing.Size(350, 180)
        Me.GbBeban.TabIndex = 805
        Me.GbBeban.TabStop = False
        Me.GbBeban.Text = "Beban"
        '
        'ExpenseNoteTextBox
        '
        Me.ExpenseNoteTextBox.Enabled = False
        Me.ExpenseNoteTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseNoteTextBox.Location = New System.Drawing.Point(73, 19)
        Me.ExpenseNoteTextBox.MaxLength = 200
        Me.ExpenseNoteTextBox.Name = "ExpenseNoteTextBox"
        Me.ExpenseNoteTextBox.Size = New System.Drawing.Size(270, 21)
        Me.ExpenseNoteTextBox.TabIndex = 805
        Me.ExpenseNoteTextBox.Tag = ""
        '
        'ExpenseGrandLabel
        '
        Me.ExpenseGrandLabel.AutoSize = True
        Me.ExpenseGrandLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseGrandLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpenseGrandLabel.Location = New System.Drawing.Point(10, 147)
        Me.ExpenseGrandLabel.Name = "ExpenseGrandLabel"
        Me.ExpenseGrandLabel.Size = New System.Drawing.Size(58, 15)
        Me.ExpenseGrandLabel.TabIndex = 809
        Me.ExpenseGrandLabel.Text = "Grand Total"
        '
        'ExpenseAmountTextBox
        '
        Me.ExpenseAmountTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.ExpenseAmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpenseAmountTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseAmountTextBox.Location = New System.Drawing.Point(73, 44)
        Me.ExpenseAmountTextBox.MaxLength = 10
        Me.ExpenseAmountTextBox.Name = "ExpenseAmountTextBox"
        Me.ExpenseAmountTextBox.Size = New System.Drawing.Size(100, 21)
        Me.ExpenseAmountTextBox.TabIndex = 30
        Me.ExpenseAmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExpenseTaxLabel
        '
        Me.ExpenseTaxLabel.AutoSize = True
        Me.ExpenseTaxLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseTaxLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpenseTaxLabel.Location = New System.Drawing.Point(10, 122)
        Me.ExpenseTaxLabel.Name = "ExpenseTaxLabel"
        Me.ExpenseTaxLabel.Size = New System.Drawing.Size(57, 15)
        Me.ExpenseTaxLabel.TabIndex = 808
        Me.ExpenseTaxLabel.Text = "PPN 11%"
        '
        'ExpenseExtraTextBox
        '
        Me.ExpenseExtraTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.ExpenseExtraTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpenseExtraTextBox.Enabled = False
        Me.ExpenseExtraTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseExtraTextBox.Location = New System.Drawing.Point(243, 44)
        Me.ExpenseExtraTextBox.MaxLength = 12
        Me.ExpenseExtraTextBox.Name = "ExpenseExtraTextBox"
        Me.ExpenseExtraTextBox.Size = New System.Drawing.Size(100, 21)
        Me.ExpenseExtraTextBox.TabIndex = 31
        Me.ExpenseExtraTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExpenseSubtotalTextBox
        '
        Me.ExpenseSubtotalTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.ExpenseSubtotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpenseSubtotalTextBox.Enabled = False
        Me.ExpenseSubtotalTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseSubtotalTextBox.Location = New System.Drawing.Point(73, 69)
        Me.ExpenseSubtotalTextBox.MaxLength = 12
        Me.ExpenseSubtotalTextBox.Name = "ExpenseSubtotalTextBox"
        Me.ExpenseSubtotalTextBox.Size = New System.Drawing.Size(100, 21)
        Me.ExpenseSubtotalTextBox.TabIndex = 32
        Me.ExpenseSubtotalTextBox.TabStop = False
        Me.ExpenseSubtotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExpenseBaseLabel
        '
        Me.ExpenseBaseLabel.AutoSize = True
        Me.ExpenseBaseLabel.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseBaseLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpenseBaseLabel.Location = New System.Drawing.Point(10, 72)
        Me.ExpenseBaseLabel.Name = "ExpenseBaseLabel"
        Me.ExpenseBaseLabel.Size = New System.Drawing.Size(46, 15)
        Me.ExpenseBaseLabel.TabIndex = 807
        Me.ExpenseBaseLabel.Text = "DPP 11/12"
        '
        'ExpenseRateLabel
        '
        Me.ExpenseRateLabel.AutoSize = True
        Me.ExpenseRateLabel.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseRateLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpenseRateLabel.Location = New System.Drawing.Point(201, 47)
        Me.ExpenseRateLabel.Name = "ExpenseRateLabel"
        Me.ExpenseRateLabel.Size = New System.Drawing.Size(37, 14)
        Me.ExpenseRateLabel.TabIndex = 381
        Me.ExpenseRateLabel.Text = "PR / Kg"
        '
        'ExpenseTaxTextBox
        '
        Me.ExpenseTaxTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.ExpenseTaxTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpenseTaxTextBox.Enabled = False
        Me.ExpenseTaxTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseTaxTextBox.Location = New System.Drawing.Point(73, 94)
        Me.ExpenseTaxTextBox.MaxLength = 12
        Me.ExpenseTaxTextBox.Name = "ExpenseTaxTextBox"
        Me.ExpenseTaxTextBox.ReadOnly = True
        Me.ExpenseTaxTextBox.Size = New System.Drawing.Size(100, 21)
        Me.ExpenseTaxTextBox.TabIndex = 33
        Me.ExpenseTaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BalanceLabel
        '
        Me.BalanceLabel.AutoSize = True
        Me.BalanceLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.BalanceLabel.Location = New System.Drawing.Point(10, 97)
        Me.BalanceLabel.Name = "BalanceLabel"
        Me.BalanceLabel.Size = New System.Drawing.Size(60, 15)
        Me.BalanceLabel.TabIndex = 806
        Me.BalanceLabel.Text = "TOTAL 12"
        '
        'ExpenseTotalTextBox
        '
        Me.ExpenseTotalTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.ExpenseTotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpenseTotalTextBox.Enabled = False
        Me.ExpenseTotalTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseTotalTextBox.Location = New System.Drawing.Point(73, 119)
        Me.ExpenseTotalTextBox.MaxLength = 10
        Me.ExpenseTotalTextBox.Name = "ExpenseTotalTextBox"
        Me.ExpenseTotalTextBox.ReadOnly = True
        Me.ExpenseTotalTextBox.Size = New System.Drawing.Size(100, 21)
        Me.ExpenseTotalTextBox.TabIndex = 35
        Me.ExpenseTotalTextBox.TabStop = False
        Me.ExpenseTotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExpenseRemarkTextBox
        '
        Me.ExpenseRemarkTextBox.Enabled = False
        Me.ExpenseRemarkTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseRemarkTextBox.Location = New System.Drawing.Point(73, 144)
        Me.ExpenseRemarkTextBox.MaxLength = 200
        Me.ExpenseRemarkTextBox.Name = "ExpenseRemarkTextBox"
        Me.ExpenseRemarkTextBox.Size = New System.Drawing.Size(270, 21)
        Me.ExpenseRemarkTextBox.TabIndex = 37
        Me.ExpenseRemarkTextBox.Tag = ""
        '
        'OwnerLabel
        '
        Me.OwnerLabel.AutoSize = True
        Me.OwnerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OwnerLabel.ForeColor = System.Drawing.Color.Black
        Me.OwnerLabel.Location = New System.Drawing.Point(10, 22)
        Me.OwnerLabel.Name = "OwnerLabel"
        Me.OwnerLabel.Size = New System.Drawing.Size(35, 15)
        Me.OwnerLabel.TabIndex = 805
        Me.OwnerLabel.Text = "Ket  :"
        '
        'PartyLabel
        '
        Me.PartyLabel.AutoSize = True
        Me.PartyLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartyLabel.ForeColor = System.Drawing.Color.Black
        Me.PartyLabel.Location = New System.Drawing.Point(10, 47)
        Me.PartyLabel.Name = "PartyLabel"
        Me.PartyLabel.Size = New System.Drawing.Size(44, 15)
        Me.PartyLabel.TabIndex = 804
        Me.PartyLabel.Text = "PPh 23"
        '
        'ExpensePaidTextBox
        '
        Me.ExpensePaidTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ExpensePaidTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpensePaidTextBox.Enabled = False
        Me.ExpensePaidTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpensePaidTextBox.Location = New System.Drawing.Point(243, 94)
        Me.ExpensePaidTextBox.MaxLength = 10
        Me.ExpensePaidTextBox.Name = "ExpensePaidTextBox"
        Me.ExpensePaidTextBox.ReadOnly = True
        Me.ExpensePaidTextBox.Size = New System.Drawing.Size(100, 21)
        Me.ExpensePaidTextBox.TabIndex = 34
        Me.ExpensePaidTextBox.TabStop = False
        Me.ExpensePaidTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExpenseBalanceTextBox
        '
        Me.ExpenseBalanceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ExpenseBalanceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ExpenseBalanceTextBox.Enabled = False
        Me.ExpenseBalanceTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseBalanceTextBox.Location = New System.Drawing.Point(243, 119)
        Me.ExpenseBalanceTextBox.MaxLength = 10
        Me.ExpenseBalanceTextBox.Name = "ExpenseBalanceTextBox"
        Me.ExpenseBalanceTextBox.ReadOnly = True
        Me.ExpenseBalanceTextBox.Size = New System.Drawing.Size(100, 21)
        Me.ExpenseBalanceTextBox.TabIndex = 36
        Me.ExpenseBalanceTextBox.TabStop = False
        Me.ExpenseBalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExpenseSendLabel
        '
        Me.ExpenseSendLabel.AutoSize = True
        Me.ExpenseSendLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ExpenseSendLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpenseSendLabel.Location = New System.Drawing.Point(210, 97)
        Me.ExpenseSendLabel.Name = "ExpenseSendLabel"
        Me.ExpenseSendLabel.Size = New System.Drawing.Size(28, 14)
        Me.ExpenseSendLabel.TabIndex = 747
        Me.ExpenseSendLabel.Text = "Kirim"
        '
        'ExpenseRestLabel
        '
        Me.ExpenseRestLabel.AutoSize = True
        Me.ExpenseRestLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ExpenseRestLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpenseRestLabel.Location = New System.Drawing.Point(212, 122)
        Me.ExpenseRestLabel.Name = "ExpenseRestLabel"
        Me.ExpenseRestLabel.Size = New System.Drawing.Size(26, 14)
        Me.ExpenseRestLabel.TabIndex = 748
        Me.ExpenseRestLabel.Text = "Sisa"
        '
        'ExpenseTonnageLabel
        '
        Me.ExpenseTonnageLabel.AutoSize = True
        Me.ExpenseTonnageLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpenseTonnageLabel.ForeColor = System.Drawing.Color.Black
        Me.ExpenseTonnageLabel.Location = New System.Drawing.Point(240, 68)
        Me.ExpenseTonnageLabel.Name = "ExpenseTonnageLabel"
        Me.ExpenseTonnageLabel.Size = New System.Drawing.Size(96, 13)
        Me.ExpenseTonnageLabel.TabIndex = 791
        Me.ExpenseTonnageLabel.Text = "Jumlah Tonase"
        Me.ExpenseTonnageLabel.Visible = False
        '
        'GbBayar
        '
        Me.GbBayar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbBayar.Controls.Add(Me.DetailNoteTextBox)
        Me.GbBayar.Controls.Add(Me.PaymentAmountTextBox)
        Me.GbBayar.Controls.Add(Me.PaymentRateLabel)
        Me.GbBayar.Controls.Add(Me.PaymentExtraTextBox)
        Me.GbBayar.Controls.Add(Me.PaymentTaxTextBox)
        Me.GbBayar.Controls.Add(Me.PaymentTotalTextBox)
        Me.GbBayar.Controls.Add(Me.PaymentTotalLabel)
        Me.GbBayar.Controls.Add(Me.PaymentGrandLabel)
        Me.GbBayar.Controls.Add(Me.PaymentPaidTextBox)
        Me.GbBayar.Controls.Add(Me.PaymentTaxLabel)
        Me.GbBayar.Controls.Add(Me.PaymentRestLabel)
        Me.GbBayar.Controls.Add(Me.DetailCodeLabel)
        Me.GbBayar.Controls.Add(Me.PaymentBalanceTextBox)
        Me.GbBayar.Controls.Add(Me.PaymentSubLabel)
        Me.GbBayar.Controls.Add(Me.PaymentSubtotalTextBox)
        Me.GbBayar.Controls.Add(Me.PaymentNoteLabel)
        Me.GbBayar.Controls.Add(Me.PaymentPphLabel)
        Me.GbBayar.Controls.Add(Me.PaymentRemarkTextBox)
        Me.GbBayar.Controls.Add(Me.TransferLabel)
        Me.GbBayar.Enabled = False
        Me.GbBayar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbBayar.Location = New System.Drawing.Point(404, 214)
        Me.GbBayar.Name = "GbBayar"
        Me.GbBayar.Size = New System.Drawing.Size(350, 180)
        Me.GbBayar.TabIndex = 804
        Me.GbBayar.TabStop = False
        Me.GbBayar.Text = "Pembayaran"
        '
        'DetailNoteTextBox
        '
        Me.DetailNoteTextBox.Enabled = False
        Me.DetailNoteTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailNoteTextBox.Location = New System.Drawing.Point(74, 19)
        Me.DetailNoteTextBox.MaxLength = 200
        Me.DetailNoteTextBox.Name = "DetailNoteTextBox"
        Me.DetailNoteTextBox.Size = New System.Drawing.Size(270, 21)
        Me.DetailNoteTextBox.TabIndex = 804
        Me.DetailNoteTextBox.Tag = ""
        '
        'PaymentAmountTextBox
        '
        Me.PaymentAmountTextBox.BackColor = System.Drawing.Color.MistyRose
        Me.PaymentAmountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PaymentAmountTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentAmountTextBox.Location = New System.Drawing.Point(74, 44)
        Me.PaymentAmountTextBox.MaxLength = 12
        Me.PaymentAmountTextBox.Name = "PaymentAmountTextBox"
        Me.PaymentAmountTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PaymentAmountTextBox.TabIndex = 21
        Me.PaymentAmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PaymentRateLabel
        '
        Me.PaymentRateLabel.AutoSize = True
        Me.PaymentRateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentRateLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentRateLabel.Location = New System.Drawing.Point(202, 47)
        Me.PaymentRateLabel.Name = "PaymentRateLabel"
        Me.PaymentRateLabel.Size = New System.Drawing.Size(37, 14)
        Me.PaymentRateLabel.TabIndex = 351
        Me.PaymentRateLabel.Text = "PPh"
        '
        'PaymentExtraTextBox
        '
        Me.PaymentExtraTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.PaymentExtraTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PaymentExtraTextBox.Enabled = False
        Me.PaymentExtraTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentExtraTextBox.Location = New System.Drawing.Point(244, 44)
        Me.PaymentExtraTextBox.MaxLength = 12
        Me.PaymentExtraTextBox.Name = "PaymentExtraTextBox"
        Me.PaymentExtraTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PaymentExtraTextBox.TabIndex = 22
        Me.PaymentExtraTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PaymentTaxTextBox
        '
        Me.PaymentTaxTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.PaymentTaxTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PaymentTaxTextBox.Enabled = False
        Me.PaymentTaxTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentTaxTextBox.Location = New System.Drawing.Point(74, 94)
        Me.PaymentTaxTextBox.MaxLength = 12
        Me.PaymentTaxTextBox.Name = "PaymentTaxTextBox"
        Me.PaymentTaxTextBox.ReadOnly = True
        Me.PaymentTaxTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PaymentTaxTextBox.TabIndex = 24
        Me.PaymentTaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PaymentTotalTextBox
        '
        Me.PaymentTotalTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.PaymentTotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PaymentTotalTextBox.Enabled = False
        Me.PaymentTotalTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentTotalTextBox.Location = New System.Drawing.Point(74, 119)
        Me.PaymentTotalTextBox.MaxLength = 10
        Me.PaymentTotalTextBox.Name = "PaymentTotalTextBox"
        Me.PaymentTotalTextBox.ReadOnly = True
        Me.PaymentTotalTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PaymentTotalTextBox.TabIndex = 26
        Me.PaymentTotalTextBox.TabStop = False
        Me.PaymentTotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PaymentTotalLabel
        '
        Me.PaymentTotalLabel.AutoSize = True
        Me.PaymentTotalLabel.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.PaymentTotalLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentTotalLabel.Location = New System.Drawing.Point(209, 99)
        Me.PaymentTotalLabel.Name = "PaymentTotalLabel"
        Me.PaymentTotalLabel.Size = New System.Drawing.Size(30, 14)
        Me.PaymentTotalLabel.TabIndex = 367
        Me.PaymentTotalLabel.Text = "Total"
        '
        'PaymentGrandLabel
        '
        Me.PaymentGrandLabel.AutoSize = True
        Me.PaymentGrandLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentGrandLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentGrandLabel.Location = New System.Drawing.Point(9, 149)
        Me.PaymentGrandLabel.Name = "PaymentGrandLabel"
        Me.PaymentGrandLabel.Size = New System.Drawing.Size(58, 15)
        Me.PaymentGrandLabel.TabIndex = 803
        Me.PaymentGrandLabel.Text = "Grand Total"
        '
        'PaymentPaidTextBox
        '
        Me.PaymentPaidTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.PaymentPaidTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PaymentPaidTextBox.Enabled = False
        Me.PaymentPaidTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentPaidTextBox.Location = New System.Drawing.Point(244, 94)
        Me.PaymentPaidTextBox.MaxLength = 10
        Me.PaymentPaidTextBox.Name = "PaymentPaidTextBox"
        Me.PaymentPaidTextBox.ReadOnly = True
        Me.PaymentPaidTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PaymentPaidTextBox.TabIndex = 25
        Me.PaymentPaidTextBox.TabStop = False
        Me.PaymentPaidTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PaymentTaxLabel
        '
        Me.PaymentTaxLabel.AutoSize = True
        Me.PaymentTaxLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentTaxLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentTaxLabel.Location = New System.Drawing.Point(9, 124)
        Me.PaymentTaxLabel.Name = "PaymentTaxLabel"
        Me.PaymentTaxLabel.Size = New System.Drawing.Size(57, 15)
        Me.PaymentTaxLabel.TabIndex = 802
        Me.PaymentTaxLabel.Text = "PPN 11%"
        '
        'PaymentRestLabel
        '
        Me.PaymentRestLabel.AutoSize = True
        Me.PaymentRestLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.PaymentRestLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentRestLabel.Location = New System.Drawing.Point(213, 124)
        Me.PaymentRestLabel.Name = "PaymentRestLabel"
        Me.PaymentRestLabel.Size = New System.Drawing.Size(26, 14)
        Me.PaymentRestLabel.TabIndex = 368
        Me.PaymentRestLabel.Text = "Sisa"
        '
        'DetailCodeLabel
        '
        Me.DetailCodeLabel.AutoSize = True
        Me.DetailCodeLabel.Font = New System.Drawing.Font("Utsaah", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailCodeLabel.ForeColor = System.Drawing.Color.Black
        Me.DetailCodeLabel.Location = New System.Drawing.Point(9, 76)
        Me.DetailCodeLabel.Name = "DetailCodeLabel"
        Me.DetailCodeLabel.Size = New System.Drawing.Size(46, 15)
        Me.DetailCodeLabel.TabIndex = 801
        Me.DetailCodeLabel.Text = "DPP 12"
        '
        'PaymentBalanceTextBox
        '
        Me.PaymentBalanceTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.PaymentBalanceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PaymentBalanceTextBox.Enabled = False
        Me.PaymentBalanceTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentBalanceTextBox.Location = New System.Drawing.Point(244, 119)
        Me.PaymentBalanceTextBox.MaxLength = 10
        Me.PaymentBalanceTextBox.Name = "PaymentBalanceTextBox"
        Me.PaymentBalanceTextBox.ReadOnly = True
        Me.PaymentBalanceTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PaymentBalanceTextBox.TabIndex = 27
        Me.PaymentBalanceTextBox.TabStop = False
        Me.PaymentBalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PaymentSubLabel
        '
        Me.PaymentSubLabel.AutoSize = True
        Me.PaymentSubLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentSubLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentSubLabel.Location = New System.Drawing.Point(9, 99)
        Me.PaymentSubLabel.Name = "PaymentSubLabel"
        Me.PaymentSubLabel.Size = New System.Drawing.Size(60, 15)
        Me.PaymentSubLabel.TabIndex = 800
        Me.PaymentSubLabel.Text = "TOTAL 12"
        '
        'PaymentSubtotalTextBox
        '
        Me.PaymentSubtotalTextBox.BackColor = System.Drawing.Color.LightCyan
        Me.PaymentSubtotalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PaymentSubtotalTextBox.Enabled = False
        Me.PaymentSubtotalTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentSubtotalTextBox.Location = New System.Drawing.Point(74, 69)
        Me.PaymentSubtotalTextBox.MaxLength = 12
        Me.PaymentSubtotalTextBox.Name = "PaymentSubtotalTextBox"
        Me.PaymentSubtotalTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PaymentSubtotalTextBox.TabIndex = 23
        Me.PaymentSubtotalTextBox.TabStop = False
        Me.PaymentSubtotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PaymentNoteLabel
        '
        Me.PaymentNoteLabel.AutoSize = True
        Me.PaymentNoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentNoteLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentNoteLabel.Location = New System.Drawing.Point(9, 22)
        Me.PaymentNoteLabel.Name = "PaymentNoteLabel"
        Me.PaymentNoteLabel.Size = New System.Drawing.Size(35, 15)
        Me.PaymentNoteLabel.TabIndex = 799
        Me.PaymentNoteLabel.Text = "Ket  :"
        '
        'PaymentPphLabel
        '
        Me.PaymentPphLabel.AutoSize = True
        Me.PaymentPphLabel.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentPphLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentPphLabel.Location = New System.Drawing.Point(9, 51)
        Me.PaymentPphLabel.Name = "PaymentPphLabel"
        Me.PaymentPphLabel.Size = New System.Drawing.Size(44, 15)
        Me.PaymentPphLabel.TabIndex = 798
        Me.PaymentPphLabel.Text = "PPh 12"
        '
        'PaymentRemarkTextBox
        '
        Me.PaymentRemarkTextBox.Enabled = False
        Me.PaymentRemarkTextBox.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentRemarkTextBox.Location = New System.Drawing.Point(74, 144)
        Me.PaymentRemarkTextBox.MaxLength = 200
        Me.PaymentRemarkTextBox.Name = "PaymentRemarkTextBox"
        Me.PaymentRemarkTextBox.Size = New System.Drawing.Size(270, 21)
        Me.PaymentRemarkTextBox.TabIndex = 28
        Me.PaymentRemarkTextBox.Tag = ""
        '
        'TransferLabel
        '
        Me.TransferLabel.AutoSize = True
        Me.TransferLabel.Font = New System.Drawing.Font("Utsaah", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransferLabel.ForeColor = System.Drawing.Color.Black
        Me.TransferLabel.Location = New System.Drawing.Point(242, 70)
        Me.TransferLabel.Name = "TransferLabel"
        Me.TransferLabel.Size = New System.Drawing.Size(87, 13)
        Me.TransferLabel.TabIndex = 792
        Me.TransferLabel.Text = "Bila SR/Transfer"
        Me.TransferLabel.Visible = False
        '
        'BtCariBukti
        '
        Me.BtCariBukti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtCariBukti.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.BtCariBukti.Appearance.Options.UseFont = True
        Me.BtCariBukti.ImageOptions.Image = CType(resources.GetObject("BtCariBukti.ImageOptions.Image"), System.Drawing.Image)
        Me.BtCariBukti.Location = New System.Drawing.Point(87, 412)
        Me.BtCariBukti.Name = "BtCariBukti"
        Me.BtCariBukti.Size = New System.Drawing.Size(85, 32)
        Me.BtCariBukti.TabIndex = 371
        Me.BtCariBukti.Text = "Show Bukti"
        '
        'BtBrowsBukti
        '
        Me.BtBrowsBukti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtBrowsBukti.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.BtBrowsBukti.Appearance.Options.UseFont = True
        Me.BtBrowsBukti.ImageOptions.Image = CType(resources.GetObject("BtBrowsBukti.ImageOptions.Image"), System.Drawing.Image)
        Me.BtBrowsBukti.Location = New System.Drawing.Point(7, 412)
        Me.BtBrowsBukti.Name = "BtBrowsBukti"
        Me.BtBrowsBukti.Size = New System.Drawing.Size(75, 32)
        Me.BtBrowsBukti.TabIndex = 370
        Me.BtBrowsBukti.Text = "Add Bukti"
        '
        'DocumentEntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1134, 452)
        Me.Controls.Add(Me.SecondaryCodeTextBox)
        Me.Controls.Add(Me.GBTR_Foot)
        Me.Controls.Add(Me.BtCancel)
        Me.Controls.Add(Me.BtCariBukti)
        Me.Controls.Add(Me.BtBrowsBukti)
        Me.Controls.Add(Me.BtSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DocumentEntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FORM REIMBURSE"
        CType(Me.DocumentDateEdit.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocumentDateEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBTR_Foot.ResumeLayout(False)
        Me.GBTR_Foot.PerformLayout()
        CType(Me.EntryDateEdit.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EntryDateEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGBon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Grid.ResumeLayout(False)
        CType(Me.Dgb_View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ViaTextEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelectEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApprovedEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductLookupEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductLookupView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OwnerLookupEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OwnerLookupView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbBeban.ResumeLayout(False)
        Me.GbBeban.PerformLayout()
        Me.GbBayar.ResumeLayout(False)
        Me.GbBayar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HiddenCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondaryCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DocumentDateEdit As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HiddenCodeLabel As System.Windows.Forms.Label
    Friend WithEvents SecondaryCodeLabel As System.Windows.Forms.Label
    Friend WithEvents BtSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RecordIdLabel As System.Windows.Forms.Label
    Friend WithEvents GBTR_Foot As System.Windows.Forms.GroupBox
    Friend WithEvents BtCariBukti As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtBrowsBukti As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GbBeban As System.Windows.Forms.GroupBox
    Friend WithEvents ExpenseAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpenseExtraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpenseSubtotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpenseRateLabel As System.Windows.Forms.Label
    Friend WithEvents ExpenseTaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpenseTotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpenseRemarkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpensePaidTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpenseBalanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExpenseSendLabel As System.Windows.Forms.Label
    Friend WithEvents ExpenseRestLabel As System.Windows.Forms.Label
    Friend WithEvents ExpenseTonnageLabel As System.Windows.Forms.Label
    Friend WithEvents GbBayar As System.Windows.Forms.GroupBox
    Friend WithEvents PaymentAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PaymentRateLabel As System.Windows.Forms.Label
    Friend WithEvents PaymentExtraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PaymentTaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PaymentTotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PaymentTotalLabel As System.Windows.Forms.Label
    Friend WithEvents PaymentPaidTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PaymentRestLabel As System.Windows.Forms.Label
    Friend WithEvents PaymentBalanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PaymentSubtotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PaymentRemarkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TransferLabel As System.Windows.Forms.Label
    Friend WithEvents PaymentGrandLabel As System.Windows.Forms.Label
    Friend WithEvents PaymentTaxLabel As System.Windows.Forms.Label
    Friend WithEvents DetailCodeLabel As System.Windows.Forms.Label
    Friend WithEvents PaymentSubLabel As System.Windows.Forms.Label
    Friend WithEvents PaymentNoteLabel As System.Windows.Forms.Label
    Friend WithEvents PaymentPphLabel As System.Windows.Forms.Label
    Friend WithEvents DGBon As DevExpress.XtraGrid.GridControl
    Friend WithEvents Dgb_View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents IdColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineNoColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DocNoColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents QtyColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TglColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LeadColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents EndColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GrossColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ExchangeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AdvanceColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TotalColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PassColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ViaColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ViaTextEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RemarkColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SpkColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotaNoteColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotaRemarkColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TaxColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DeliveryColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CustomerColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ProofNoColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ProofColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ProofColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ReceivedColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ExtraTextColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SenderColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ReceiverColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ShipmentColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BaseColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SubtotalColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NetColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SumColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CategoryColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ChargeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FeeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CostColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents EntryDateColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AllowanceColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DeductionColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SelectColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SelectEditor As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ApprovedColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ApprovedEditor As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LookupColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OwnerColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TrNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TrNoLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HeaderNameLabel As System.Windows.Forms.Label
    Friend WithEvents NoteColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ExpenseGrandLabel As System.Windows.Forms.Label
    Friend WithEvents ExpenseTaxLabel As System.Windows.Forms.Label
    Friend WithEvents ExpenseBaseLabel As System.Windows.Forms.Label
    Friend WithEvents BalanceLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerLabel As System.Windows.Forms.Label
    Friend WithEvents PartyLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents AdvanceNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SummaryHintLabel As System.Windows.Forms.Label
    Friend WithEvents ExpenseNoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DetailNoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CMS_Grid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GridLayoutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductLookupEdit As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend WithEvents ProductLookupView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents OwnerLookupEdit As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend WithEvents OwnerLookupView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents EntryDateEdit As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DetailDateLabel As System.Windows.Forms.Label
End Class

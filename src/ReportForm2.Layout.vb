' Builds the whole window in one layout method. It creates every control and sets its position,
' size, font, caption and tab order, then nests labels and inputs into two group boxes. It
' attaches a right-click menu to the upper list grid and defines the fixed columns of two of the
' three DataGridView controls. The steps run in a set order: all objects are created first, then
' layout and grid initialisation are suspended, then each control is configured and added to its
' parent's Controls collection, and finally initialisation ends and layout resumes. The method
' adds no event handlers itself, and none of the control fields can be used before it has run.
Partial Public Class ReportForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub BuildLayout()
        ' The component container is created first because the context menu further down is
        ' constructed with it as owner. A ContextMenuStrip is never added to any Controls
        ' collection here, so the container is what tracks it as part of the form.
        Me._componentContainer = New System.ComponentModel.Container()
        ' Twenty-five cell style objects are created up front, and each is assigned exactly once
        ' below. Styles 1 to 3 go to ListGrid, 4 to 6 to DetailGrid as a whole, 7 to 15 to single
        ' DetailGrid columns, 16 to 18 to ItemGrid, and 19 to 25 to single ItemGrid columns. Since
        ' no style object is shared, changing one later affects only the grid or column that
        ' received it.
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ' Every control field is assigned before any property is set. Later lines that refer
        ' across controls, such as a group box adding its children or ListGrid pointing at the
        ' context menu, therefore always find a created object rather than Nothing.
        Me._searchButton = New System.Windows.Forms.Button()
        Me.ActionButton = New System.Windows.Forms.Button()
        Me._countLabel = New System.Windows.Forms.Label()
        Me._criteriaGroup = New System.Windows.Forms.GroupBox()
        Me._detailsLabel = New System.Windows.Forms.Label()
        Me._historyNoteLabel = New System.Windows.Forms.Label()
        Me._detailsRemarksLabel = New System.Windows.Forms.Label()
        Me._detailsTextBox = New System.Windows.Forms.TextBox()
        Me._codeTextBox = New System.Windows.Forms.TextBox()
        Me._historyRefLabel = New System.Windows.Forms.Label()
        Me._detailsRemarksTextBox = New System.Windows.Forms.TextBox()
        Me._historyRefTextBox = New System.Windows.Forms.TextBox()
        Me._historyDateLabel = New System.Windows.Forms.Label()
        Me.FilterComboBox = New System.Windows.Forms.ComboBox()
        Me._startDateLabel = New System.Windows.Forms.Label()
        Me._endDateLabel = New System.Windows.Forms.Label()
        Me._startDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._endDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.ListGrid = New System.Windows.Forms.DataGridView()
        ' The context menu is the only control here built with the container. Its two items are
        ' created on the next lines and put into it further down.
        Me._gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._componentContainer)
        Me._copyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._deleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.DeleteButton2 = New System.Windows.Forms.Button()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me.AddressTextBox = New System.Windows.Forms.TextBox()
        Me._descriptionLabel = New System.Windows.Forms.Label()
        Me.PhoneTextBox = New System.Windows.Forms.TextBox()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.RemarkLabel = New System.Windows.Forms.Label()
        Me.DetailsGroup = New System.Windows.Forms.GroupBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.ReportComboBox = New System.Windows.Forms.ComboBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me._historyUserLabel = New System.Windows.Forms.Label()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me._itemUnitLabel = New System.Windows.Forms.Label()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me._itemTypeLabel = New System.Windows.Forms.Label()
        Me.RegionTextBox = New System.Windows.Forms.TextBox()
        Me._itemTotalLabel = New System.Windows.Forms.Label()
        Me.DiscountTextBox = New System.Windows.Forms.TextBox()
        Me._itemRemarksLabel = New System.Windows.Forms.Label()
        Me._itemQuantityLabel2 = New System.Windows.Forms.Label()
        Me.CountryTextBox = New System.Windows.Forms.TextBox()
        Me._itemPriceLabel2 = New System.Windows.Forms.Label()
        Me._itemNameLabel = New System.Windows.Forms.Label()
        Me.QuantityLabel = New System.Windows.Forms.Label()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me._itemNameLabel2 = New System.Windows.Forms.Label()
        Me.CodeTextBox3 = New System.Windows.Forms.TextBox()
        Me.CurrentLabel = New System.Windows.Forms.Label()
        Me._amountLabel = New System.Windows.Forms.Label()
        Me._quantityLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox2 = New System.Windows.Forms.TextBox()
        Me._dueDateLabel = New System.Windows.Forms.Label()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me._remarksLabel = New System.Windows.Forms.Label()
        Me.CancelButton2 = New System.Windows.Forms.Button()
        Me.DetailGrid = New System.Windows.Forms.DataGridView()
        ' These fourteen text columns become DetailGrid's columns. Each column's index is decided
        ' by the order in which they are later passed to AddRange, not by the order of creation
        ' here.
        Me._resultsIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsCodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsAmountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsQuantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsStatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsRemarksColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsOwnerColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsRegionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsCategoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsReferenceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._resultsNoteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemGrid = New System.Windows.Forms.DataGridView()
        ' Despite its name, this checkbox column becomes the first column of ItemGrid, not of
        ' DetailGrid. It is the only DataGridViewCheckBoxColumn on the form.
        Me._resultsSelectColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me._itemsCodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._itemsNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._itemsQuantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._itemsPriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._itemsTotalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._itemsUnitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._itemsTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._itemsRemarksColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._historyDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._historyTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._historyNoteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ' An XtraGrid GridView is created here. Apart from receiving a Name and being bracketed by
        ' BeginInit and EndInit, it is not assigned to any grid control or Controls collection in
        ' this method.
        Me._detailsGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.StatusLabel = New System.Windows.Forms.Label()
        ' Layout is suspended on both group boxes and the form, so the many property changes below
        ' do not each trigger a layout pass. Every suspend here is matched by a ResumeLayout at
        ' the end of the method, and dropping one half of a pair would leave that container's
        ' layout out of step.
        Me._criteriaGroup.SuspendLayout()
        ' BeginInit puts each grid into batch mode so columns and styles can be applied together.
        ' Every BeginInit here is paired with an EndInit after all columns have been added, near
        ' the bottom of the method.
        CType(Me.ListGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gridContextMenu.SuspendLayout()
        Me.DetailsGroup.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._detailsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        ' The form's own layout is suspended last and resumed last. This lets the nested group
        ' boxes finish their layout before the form lays out its direct children.
        Me.SuspendLayout()
        '
        '_searchButton
        '
        Me._searchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' The anchor above ties this button to the top and right edges of _criteriaGroup. If the
        ' group widens, the button keeps its 11-pixel gap to the group's right border (869 + 79 =
        ' 948 against a width of 959), while the Bottom|Left inputs beside it stay put.
        Me._searchButton.BackColor = System.Drawing.SystemColors.Control
        Me._searchButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchButton.Image = ImageResources.search
        Me._searchButton.Location = New System.Drawing.Point(869, 29)
        Me._searchButton.Name = "_searchButton"
        Me._searchButton.Size = New System.Drawing.Size(79, 29)
        Me._searchButton.TabIndex = 5
        ' The ampersand marks the next letter as the access key, so Alt+S clicks this button just
        ' like the mouse does. The ampersand itself is not displayed.
        Me._searchButton.Text = "Re&solve"
        Me._searchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        ' Turning UseVisualStyleBackColor off makes the explicit Control back colour above get
        ' painted instead of the theme's button background. Every button on this form uses the
        ' same pair of settings.
        Me._searchButton.UseVisualStyleBackColor = False
        '
        'ActionButton
        '
        Me.ActionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionButton.BackColor = System.Drawing.SystemColors.Control
        Me.ActionButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton.Image = CType(ImageResources.preview, System.Drawing.Image)
        ' The six buttons of the bottom row run left to right at x 13, 91, 169, 247, 325 and 405,
        ' with a 6-pixel gap between each. For example, 13 + 72 + 6 = 91. AddButton is 74 wide
        ' rather than 72, so this last button starts at 325 + 74 + 6 = 405.
        Me.ActionButton.Location = New System.Drawing.Point(405, 546)
        Me.ActionButton.Name = "ActionButton"
        ' All six bottom-row buttons share y 546 and height 29, so they span y 546 to 575. That
        ' leaves a 6-pixel gap above to ListGrid's bottom at 540 and below to _criteriaGroup's top
        ' at 581.
        Me.ActionButton.Size = New System.Drawing.Size(72, 29)
        Me.ActionButton.TabIndex = 7
        ' Alt+E is this button's access key.
        Me.ActionButton.Text = "&Export"
        Me.ActionButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ActionButton.UseVisualStyleBackColor = False
        '
        '_countLabel
        '
        Me._countLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' AutoSize is on, so the 53 x 13 size set below is recalculated from the label's text and
        ' font during layout.
        Me._countLabel.AutoSize = True
        Me._countLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._countLabel.ForeColor = System.Drawing.Color.Maroon
        Me._countLabel.Location = New System.Drawing.Point(866, 12)
        Me._countLabel.Name = "_countLabel"
        Me._countLabel.Size = New System.Drawing.Size(53, 13)
        Me._countLabel.TabIndex = 87
        ' The text is fixed here. It sits in maroon in the top-right corner of the group, directly
        ' above _searchButton (y 12 versus 29).
        Me._countLabel.Text = "|<< ESC >>|"
        '
        '_criteriaGroup
        '
        Me._criteriaGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' Adding a child to _criteriaGroup makes its Location relative to the group rather than to
        ' the form. The order of these Add calls only sets stacking, with earlier calls ending up
        ' in front; keyboard order comes from each child's TabIndex.
        Me._criteriaGroup.Controls.Add(Me._detailsLabel)
        Me._criteriaGroup.Controls.Add(Me._historyNoteLabel)
        Me._criteriaGroup.Controls.Add(Me._detailsRemarksLabel)
        Me._criteriaGroup.Controls.Add(Me._detailsTextBox)
        Me._criteriaGroup.Controls.Add(Me._codeTextBox)
        Me._criteriaGroup.Controls.Add(Me._historyRefLabel)
        Me._criteriaGroup.Controls.Add(Me._detailsRemarksTextBox)
        Me._criteriaGroup.Controls.Add(Me._historyRefTextBox)
        Me._criteriaGroup.Controls.Add(Me._historyDateLabel)
        Me._criteriaGroup.Controls.Add(Me.FilterComboBox)
        Me._criteriaGroup.Controls.Add(Me._searchButton)
        Me._criteriaGroup.Controls.Add(Me._countLabel)
        Me._criteriaGroup.Controls.Add(Me._startDateLabel)
        Me._criteriaGroup.Controls.Add(Me._endDateLabel)
        Me._criteriaGroup.Controls.Add(Me._startDatePicker)
        Me._criteriaGroup.Controls.Add(Me._endDatePicker)
        ' Every child of this group sets its own Font. This font therefore only affects the
        ' group's caption and any control added later without a Font of its own.
        Me._criteriaGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The group sits at the bottom of the client area: y 581 plus height 64 reaches 645, which
        ' is 16 pixels above the 661-pixel client height. Its Bottom|Left|Right anchor keeps that
        ' distance and stretches its width if the client size is changed from code.
        Me._criteriaGroup.Location = New System.Drawing.Point(13, 581)
        Me._criteriaGroup.Name = "_criteriaGroup"
        Me._criteriaGroup.Size = New System.Drawing.Size(959, 64)
        Me._criteriaGroup.TabIndex = 9
        ' A GroupBox is not a focus target itself; Tab goes through its focusable children in
        ' TabIndex order. That order is _endDatePicker (0), _startDatePicker (1), FilterComboBox
        ' (2), _historyRefTextBox (3), _codeTextBox (4) and _searchButton (5). The two boxes at
        ' 111 and 112 come next, and labels are skipped.
        Me._criteriaGroup.TabStop = False
        Me._criteriaGroup.Text = "&Receiving tools"
        '
        '_detailsLabel
        '
        Me._detailsLabel.AutoSize = True
        Me._detailsLabel.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsLabel.ForeColor = System.Drawing.Color.Black
        ' Each label in this group sits 3 pixels left of the input it captions and 16 to 18 pixels
        ' above it. The pairs are 5/8 for _endDatePicker, 104/107 for _startDatePicker, 201/204
        ' for FilterComboBox, 375/378 for _historyRefTextBox, 513/516 for _codeTextBox, 645/648
        ' for _detailsRemarksTextBox, and 730/733 here for _detailsTextBox. Moving an input means
        ' moving its label by the same amount.
        Me._detailsLabel.Location = New System.Drawing.Point(730, 17)
        Me._detailsLabel.Name = "_detailsLabel"
        Me._detailsLabel.Size = New System.Drawing.Size(52, 13)
        Me._detailsLabel.TabIndex = 114
        Me._detailsLabel.Text = "Tanggal :"
        '
        '_historyNoteLabel
        '
        Me._historyNoteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ' This label is anchored Bottom|Left, while _detailsLabel and _detailsRemarksLabel keep
        ' the default Top|Left. _criteriaGroup is anchored Bottom but not Top, so its height never
        ' changes through anchoring, and both kinds of child stay at the same place inside it.
        Me._historyNoteLabel.AutoSize = True
        Me._historyNoteLabel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._historyNoteLabel.ForeColor = System.Drawing.Color.Black
        Me._historyNoteLabel.Location = New System.Drawing.Point(513, 17)
        Me._historyNoteLabel.Name = "_historyNoteLabel"
        Me._historyNoteLabel.Size = New System.Drawing.Size(60, 13)
        Me._historyNoteLabel.TabIndex = 106
        Me._historyNoteLabel.Text = "Keterangan"
        '
        '_detailsRemarksLabel
        '
        Me._detailsRemarksLabel.AutoSize = True
        Me._detailsRemarksLabel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsRemarksLabel.ForeColor = System.Drawing.Color.Black
        Me._detailsRemarksLabel.Location = New System.Drawing.Point(645, 17)
        Me._detailsRemarksLabel.Name = "_detailsRemarksLabel"
        Me._detailsRemarksLabel.Size = New System.Drawing.Size(51, 13)
        Me._detailsRemarksLabel.TabIndex = 113
        Me._detailsRemarksLabel.Text = "Sumber :"
        '
        '_detailsTextBox
        '
        Me._detailsTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        ' Letters typed here are converted to upper case as they are entered, and at most 100
        ' characters can be typed. MaxLength limits user typing only, not text assigned to Text
        ' from code.
        Me._detailsTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsTextBox.Location = New System.Drawing.Point(733, 35)
        Me._detailsTextBox.MaxLength = 100
        Me._detailsTextBox.Name = "_detailsTextBox"
        Me._detailsTextBox.Size = New System.Drawing.Size(80, 21)
        ' TabIndex 112 puts this box after _searchButton (5) and after _detailsRemarksTextBox
        ' (111). That makes it the last Tab stop in the group.
        Me._detailsTextBox.TabIndex = 112
        '
        '_codeTextBox
        '
        Me._codeTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ' _codeTextBox has the same upper-case conversion and 100-character typing limit. TabIndex
        ' 4 makes it the last input before _searchButton.
        Me._codeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._codeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeTextBox.Location = New System.Drawing.Point(516, 35)
        Me._codeTextBox.MaxLength = 100
        Me._codeTextBox.Name = "_codeTextBox"
        Me._codeTextBox.Size = New System.Drawing.Size(127, 21)
        Me._codeTextBox.TabIndex = 4
        '
        '_historyRefLabel
        '
        Me._historyRefLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._historyRefLabel.AutoSize = True
        Me._historyRefLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._historyRefLabel.ForeColor = System.Drawing.Color.Black
        Me._historyRefLabel.Location = New System.Drawing.Point(375, 17)
        Me._historyRefLabel.Name = "_historyRefLabel"
        Me._historyRefLabel.Size = New System.Drawing.Size(83, 13)
        Me._historyRefLabel.TabIndex = 104
        Me._historyRefLabel.Text = "Nomor Dokumen"
        '
        '_detailsRemarksTextBox
        '
        Me._detailsRemarksTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._detailsRemarksTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._detailsRemarksTextBox.Location = New System.Drawing.Point(648, 35)
        Me._detailsRemarksTextBox.MaxLength = 100
        Me._detailsRemarksTextBox.Name = "_detailsRemarksTextBox"
        Me._detailsRemarksTextBox.Size = New System.Drawing.Size(80, 21)
        Me._detailsRemarksTextBox.TabIndex = 111
        '
        '_historyRefTextBox
        '
        Me._historyRefTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._historyRefTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me._historyRefTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' This box sits at y 33, while _codeTextBox and the two boxes to its right sit at y 35.
        ' Their tops differ by 2 pixels even though they form one row.
        Me._historyRefTextBox.Location = New System.Drawing.Point(378, 33)
        Me._historyRefTextBox.MaxLength = 100
        Me._historyRefTextBox.Name = "_historyRefTextBox"
        Me._historyRefTextBox.Size = New System.Drawing.Size(133, 21)
        Me._historyRefTextBox.TabIndex = 3
        '
        '_historyDateLabel
        '
        Me._historyDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._historyDateLabel.AutoSize = True
        Me._historyDateLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._historyDateLabel.ForeColor = System.Drawing.Color.Black
        Me._historyDateLabel.Location = New System.Drawing.Point(201, 18)
        Me._historyDateLabel.Name = "_historyDateLabel"
        Me._historyDateLabel.Size = New System.Drawing.Size(72, 13)
        Me._historyDateLabel.TabIndex = 102
        Me._historyDateLabel.Text = "Nama Dokumen"
        '
        'FilterComboBox
        '
        Me.FilterComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FilterComboBox.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterComboBox.FormattingEnabled = True
        ' FilterComboBox gets no items here and keeps the default DropDown style. Until items are
        ' added from code, the user can only type into it.
        Me.FilterComboBox.Location = New System.Drawing.Point(204, 34)
        Me.FilterComboBox.Name = "FilterComboBox"
        Me.FilterComboBox.Size = New System.Drawing.Size(170, 21)
        Me.FilterComboBox.TabIndex = 2
        '
        '_startDateLabel
        '
        Me._startDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._startDateLabel.AutoSize = True
        Me._startDateLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startDateLabel.ForeColor = System.Drawing.Color.Black
        Me._startDateLabel.Location = New System.Drawing.Point(104, 17)
        Me._startDateLabel.Name = "_startDateLabel"
        Me._startDateLabel.Size = New System.Drawing.Size(20, 13)
        Me._startDateLabel.TabIndex = 100
        ' By position, the "To" caption sits over _startDatePicker (x 107) and the "From" caption
        ' over _endDatePicker (x 8). The left-hand picker, which is also first in tab order, is
        ' therefore _endDatePicker.
        Me._startDateLabel.Text = "To"
        '
        '_endDateLabel
        '
        Me._endDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._endDateLabel.AutoSize = True
        Me._endDateLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._endDateLabel.ForeColor = System.Drawing.Color.Black
        Me._endDateLabel.Location = New System.Drawing.Point(5, 17)
        Me._endDateLabel.Name = "_endDateLabel"
        Me._endDateLabel.Size = New System.Drawing.Size(36, 13)
        Me._endDateLabel.TabIndex = 99
        Me._endDateLabel.Text = "From"
        '
        '_startDatePicker
        '
        Me._startDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ' The pattern shows a two-digit day, the current culture's abbreviated month name and a
        ' four-digit year, separated by " - "; day 5 shows as 05. It takes effect only because
        ' Format is set to Custom two lines down; with any other Format this string is ignored.
        Me._startDatePicker.CustomFormat = "dd - MMM - yyyy"
        Me._startDatePicker.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._startDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._startDatePicker.Location = New System.Drawing.Point(107, 33)
        Me._startDatePicker.Name = "_startDatePicker"
        Me._startDatePicker.Size = New System.Drawing.Size(93, 21)
        Me._startDatePicker.TabIndex = 1
        '
        '_endDatePicker
        '
        Me._endDatePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._endDatePicker.CustomFormat = "dd - MMM - yyyy"
        Me._endDatePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._endDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._endDatePicker.Location = New System.Drawing.Point(8, 33)
        Me._endDatePicker.Name = "_endDatePicker"
        Me._endDatePicker.Size = New System.Drawing.Size(93, 21)
        ' TabIndex 0 makes this left-hand picker the first stop when focus enters the group. No
        ' Value is set here, so it starts at the date and time it was created.
        Me._endDatePicker.TabIndex = 0
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.ForeColor = System.Drawing.Color.Black
        ' AmountLabel is a direct child of the form, so (293, 335) are form coordinates. That
        ' point lies inside both DetailsGroup's area (y 6 to 349) and DetailGrid's (y 167 to 336),
        ' and the label starts hidden.
        Me.AmountLabel.Location = New System.Drawing.Point(293, 335)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(27, 13)
        Me.AmountLabel.TabIndex = 85
        Me.AmountLabel.Text = "Total"
        Me.AmountLabel.Visible = False
        '
        'ListGrid
        '
        Me.ListGrid.AllowUserToAddRows = False
        ' ListGrid is display-only. Users cannot add, delete or resize rows, and the ReadOnly
        ' setting below blocks editing of every cell.
        Me.ListGrid.AllowUserToDeleteRows = False
        Me.ListGrid.AllowUserToResizeRows = False
        ' Row colours follow DataGridView style precedence, where the alternating-row style
        ' outranks the plain row style on odd indexes. So rows 0, 2 and 4 are Azure, and rows 1, 3
        ' and 5 are Cornsilk. The alternating style sets no font, so those rows still take the
        ' font from the row style set below.
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.ListGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ListGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' Header cells are centred. WrapMode True together with the AutoSize header height mode
        ' means a long header text wraps onto more lines and the header row grows to fit.
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ListGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ListGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        ' With the menu attached, a right-click anywhere on ListGrid opens it. This method gives
        ' its two items a text and a size only.
        Me.ListGrid.ContextMenuStrip = Me._gridContextMenu
        Me.ListGrid.Location = New System.Drawing.Point(13, 359)
        Me.ListGrid.MultiSelect = False
        Me.ListGrid.Name = "ListGrid"
        Me.ListGrid.ReadOnly = True
        ' Row headers are fixed at 21 pixels, and DisableResizing stops the user from dragging
        ' them wider.
        Me.ListGrid.RowHeadersWidth = 21
        Me.ListGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ListGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ListGrid.Size = New System.Drawing.Size(959, 181)
        ' No columns are defined for ListGrid in this method, so any it shows are created after
        ' this method runs. At 359 + 181 = 540 its bottom edge sits 6 pixels above the button row.
        ' Being anchored on all four sides, it would absorb any change in client size.
        Me.ListGrid.TabIndex = 8
        '
        '_gridContextMenu
        '
        Me._gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._copyMenuItem, Me._deleteMenuItem})
        ' AddRange fixes the menu order: "Tampilkan" is the top entry and "Sembunyikan" the
        ' second.
        Me._gridContextMenu.Name = "_gridContextMenu"
        ' A ContextMenuStrip sizes itself to its items, so this 130 x 48 size is recalculated when
        ' the menu lays out. Two 22-pixel items account for 44 of the 48 pixels.
        Me._gridContextMenu.Size = New System.Drawing.Size(130, 48)
        '
        '_copyMenuItem
        '
        Me._copyMenuItem.Name = "_copyMenuItem"
        Me._copyMenuItem.Size = New System.Drawing.Size(129, 22)
        Me._copyMenuItem.Text = "Tampilkan"
        '
        '_deleteMenuItem
        '
        Me._deleteMenuItem.Name = "_deleteMenuItem"
        Me._deleteMenuItem.Size = New System.Drawing.Size(129, 22)
        Me._deleteMenuItem.Text = "Sembunyikan"
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Image = CType(ImageResources.xpref, System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(91, 546)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(72, 29)
        Me.DeleteButton.TabIndex = 3
        ' The button stored in DeleteButton is captioned "&Refresh", with access key R. It is
        ' second in the bottom row at x 91, with TabIndex 3.
        Me.DeleteButton.Text = "&Refresh"
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = False
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        ' CodeTextBox sits inside DetailsGroup and is the widest input on the form at 614 pixels.
        ' It accepts up to 250 typed characters and converts letters to upper case.
        Me.CodeTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The point (90, 248) is relative to DetailsGroup, which starts at form point (13, 6). In
        ' form coordinates this box lies near y 254, inside the band from y 167 to 336 that
        ' DetailGrid also covers.
        Me.CodeTextBox.Location = New System.Drawing.Point(90, 248)
        Me.CodeTextBox.MaxLength = 250
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(614, 21)
        ' TabIndex 13 places this box just before CategoryComboBox (14), which sits on the same
        ' row.
        Me.CodeTextBox.TabIndex = 13
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = CType(ImageResources.review_30, System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(325, 546)
        Me.AddButton.Name = "AddButton"
        ' At 74 pixels, this button is 2 pixels wider than its neighbours, which moves
        ' ActionButton's start from 403 to 405.
        Me.AddButton.Size = New System.Drawing.Size(74, 29)
        Me.AddButton.TabIndex = 6
        Me.AddButton.Text = "&Proses"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Image = CType(ImageResources.onebit_31, System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(247, 546)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(72, 29)
        Me.CancelButton.TabIndex = 5
        ' The button held in CancelButton is captioned "D&raft", so lower-case r is its access
        ' key. It is fourth in the row at x 247, with TabIndex 5.
        Me.CancelButton.Text = "D&raft"
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'DeleteButton2
        '
        Me.DeleteButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton2.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButton2.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton2.Image = CType(ImageResources.save, System.Drawing.Image)
        ' The button held in DeleteButton2 is third in the row at 169 (91 + 72 + 6). It carries
        ' the caption "&Simpan" and TabIndex 4.
        Me.DeleteButton2.Location = New System.Drawing.Point(169, 546)
        Me.DeleteButton2.Name = "DeleteButton2"
        Me.DeleteButton2.Size = New System.Drawing.Size(72, 29)
        Me.DeleteButton2.TabIndex = 4
        Me.DeleteButton2.Text = "&Simpan"
        Me.DeleteButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton2.UseVisualStyleBackColor = False
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.BackColor = System.Drawing.Color.PaleGreen
        ' BalanceTextBox is display-only: ReadOnly blocks typing and TabStop False keeps Tab from
        ' landing on it. Its PaleGreen fill sets it apart from the four BlanchedAlmond read-only
        ' boxes on the left, three of which still take Tab focus.
        Me.BalanceTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BalanceTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceTextBox.Location = New System.Drawing.Point(675, 130)
        ' MaxLength limits only what a user types, and ReadOnly already blocks typing. The 7
        ' therefore does not shorten values written to Text from code; a 10-character string set
        ' in code is shown in full.
        Me.BalanceTextBox.MaxLength = 7
        Me.BalanceTextBox.Name = "BalanceTextBox"
        Me.BalanceTextBox.ReadOnly = True
        Me.BalanceTextBox.Size = New System.Drawing.Size(80, 21)
        Me.BalanceTextBox.TabIndex = 12
        Me.BalanceTextBox.TabStop = False
        ' Right alignment is shared by AddressTextBox, CountryTextBox, DiscountTextBox,
        ' RegionTextBox and BalanceTextBox. Their contents line up on the right edge of each box.
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._codeLabel.ForeColor = System.Drawing.Color.Black
        ' _codeLabel sits 3 pixels left of and 16 pixels above BalanceTextBox at (675, 130), so it
        ' captions that box rather than anything on its own row.
        Me._codeLabel.Location = New System.Drawing.Point(672, 114)
        Me._codeLabel.Name = "_codeLabel"
        Me._codeLabel.Size = New System.Drawing.Size(61, 13)
        Me._codeLabel.TabIndex = 157
        Me._codeLabel.Text = "NO. ORDER"
        '
        'AddressTextBox
        '
        Me.AddressTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AddressTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' AddressTextBox is the top box of the input column at x 589, whose rows are at y 21, 47,
        ' 104 and 130. It accepts up to 15 typed characters and is captioned by _descriptionLabel
        ' at x 525 on the same row.
        Me.AddressTextBox.Location = New System.Drawing.Point(589, 21)
        Me.AddressTextBox.MaxLength = 15
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.Size = New System.Drawing.Size(80, 21)
        Me.AddressTextBox.TabIndex = 8
        Me.AddressTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_descriptionLabel
        '
        Me._descriptionLabel.AutoSize = True
        Me._descriptionLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._descriptionLabel.ForeColor = System.Drawing.Color.Black
        Me._descriptionLabel.Location = New System.Drawing.Point(525, 24)
        Me._descriptionLabel.Name = "_descriptionLabel"
        Me._descriptionLabel.Size = New System.Drawing.Size(51, 13)
        Me._descriptionLabel.TabIndex = 154
        Me._descriptionLabel.Text = "Tarif / Kg"
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PhoneTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' PhoneTextBox accepts up to 8 typed characters, centred, and is captioned by RemarkLabel
        ' at x 275 on the same row. While EmailTextBox (TabIndex 4) is hidden, Tab moves straight
        ' from DatePicker (3) to this box (5).
        Me.PhoneTextBox.Location = New System.Drawing.Point(352, 76)
        Me.PhoneTextBox.MaxLength = 8
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(94, 21)
        Me.PhoneTextBox.TabIndex = 5
        Me.PhoneTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EmailTextBox
        '
        Me.EmailTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EmailTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailTextBox.Location = New System.Drawing.Point(452, 76)
        ' EmailTextBox starts hidden, and hidden controls are skipped by Tab even though this one
        ' holds TabIndex 4. Its 2-character limit and its place at x 452, just past PhoneTextBox's
        ' right edge at 446 (352 + 94), matter only once it is shown.
        Me.EmailTextBox.MaxLength = 2
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(38, 21)
        Me.EmailTextBox.TabIndex = 4
        Me.EmailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.EmailTextBox.Visible = False
        '
        'RemarkLabel
        '
        Me.RemarkLabel.AutoSize = True
        Me.RemarkLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarkLabel.ForeColor = System.Drawing.Color.Black
        Me.RemarkLabel.Location = New System.Drawing.Point(275, 79)
        Me.RemarkLabel.Name = "RemarkLabel"
        Me.RemarkLabel.Size = New System.Drawing.Size(74, 13)
        Me.RemarkLabel.TabIndex = 151
        Me.RemarkLabel.Text = "Tgl dan no. SJ"
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' StatusLabel is added first, so it is at the front among this group's children. As in
        ' _criteriaGroup, each child's Location is relative to this group, and Add order sets
        ' stacking only.
        Me.DetailsGroup.Controls.Add(Me.StatusLabel)
        Me.DetailsGroup.Controls.Add(Me.NoteLabel)
        Me.DetailsGroup.Controls.Add(Me.ReportComboBox)
        Me.DetailsGroup.Controls.Add(Me.CodeLabel)
        Me.DetailsGroup.Controls.Add(Me._historyUserLabel)
        Me.DetailsGroup.Controls.Add(Me.DetailLabel)
        Me.DetailsGroup.Controls.Add(Me._itemUnitLabel)
        Me.DetailsGroup.Controls.Add(Me.CategoryComboBox)
        Me.DetailsGroup.Controls.Add(Me._itemTypeLabel)
        Me.DetailsGroup.Controls.Add(Me.RegionTextBox)
        Me.DetailsGroup.Controls.Add(Me._itemTotalLabel)
        Me.DetailsGroup.Controls.Add(Me.DiscountTextBox)
        Me.DetailsGroup.Controls.Add(Me._itemRemarksLabel)
        Me.DetailsGroup.Controls.Add(Me._itemQuantityLabel2)
        Me.DetailsGroup.Controls.Add(Me.CountryTextBox)
        Me.DetailsGroup.Controls.Add(Me._itemPriceLabel2)
        Me.DetailsGroup.Controls.Add(Me._itemNameLabel)
        Me.DetailsGroup.Controls.Add(Me.QuantityLabel)
        Me.DetailsGroup.Controls.Add(Me.UnitLabel)
        Me.DetailsGroup.Controls.Add(Me.CityTextBox)
        Me.DetailsGroup.Controls.Add(Me._itemNameLabel2)
        Me.DetailsGroup.Controls.Add(Me.CodeTextBox3)
        Me.DetailsGroup.Controls.Add(Me.CurrentLabel)
        Me.DetailsGroup.Controls.Add(Me.CodeTextBox)
        Me.DetailsGroup.Controls.Add(Me.BalanceTextBox)
        Me.DetailsGroup.Controls.Add(Me._codeLabel)
        Me.DetailsGroup.Controls.Add(Me.AddressTextBox)
        Me.DetailsGroup.Controls.Add(Me._descriptionLabel)
        Me.DetailsGroup.Controls.Add(Me.PhoneTextBox)
        Me.DetailsGroup.Controls.Add(Me.EmailTextBox)
        Me.DetailsGroup.Controls.Add(Me.RemarkLabel)
        Me.DetailsGroup.Controls.Add(Me._amountLabel)
        Me.DetailsGroup.Controls.Add(Me._quantityLabel)
        Me.DetailsGroup.Controls.Add(Me.CodeTextBox2)
        Me.DetailsGroup.Controls.Add(Me._dueDateLabel)
        Me.DetailsGroup.Controls.Add(Me.DatePicker)
        Me.DetailsGroup.Controls.Add(Me.TypeComboBox)
        Me.DetailsGroup.Controls.Add(Me.NotesTextBox)
        Me.DetailsGroup.Controls.Add(Me._remarksLabel)
        ' Every child of DetailsGroup sets its own Font, so this font affects only the group
        ' caption "&Order" and any child added later without a Font.
        Me.DetailsGroup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' DetailsGroup covers form x 13 to 972 (13 + 959) and y 6 to 349 (6 + 343). That leaves a
        ' 12-pixel right margin to the 984-pixel client width, matching ListGrid and
        ' _criteriaGroup, which share x 13 and width 959. A 10-pixel gap separates the group from
        ' ListGrid at 359.
        Me.DetailsGroup.Location = New System.Drawing.Point(13, 6)
        Me.DetailsGroup.Name = "DetailsGroup"
        Me.DetailsGroup.Size = New System.Drawing.Size(959, 343)
        Me.DetailsGroup.TabIndex = 1
        ' Tab passes straight to the group's children in this order: CodeTextBox2 (0),
        ' TypeComboBox (1), DatePicker (3), PhoneTextBox (5), CodeTextBox3 (6) and CityTextBox
        ' (7). Then come AddressTextBox (8), CountryTextBox (9), DiscountTextBox (10),
        ' RegionTextBox (11), CodeTextBox (13) and CategoryComboBox (14). ReportComboBox (2) and
        ' EmailTextBox (4) are skipped while hidden, and NotesTextBox (3) and BalanceTextBox (12)
        ' have TabStop off.
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "&Order"
        '
        'NoteLabel
        '
        Me.NoteLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ' The fill colour is built from red 255, green 255 and blue 192. NoteLabel, CurrentLabel,
        ' QuantityLabel and DetailLabel share this fill, a single-line border and maroon text,
        ' which sets them apart from the plain black captions.
        Me.NoteLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteLabel.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.Maroon
        Me.NoteLabel.Location = New System.Drawing.Point(675, 20)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(99, 22)
        Me.NoteLabel.TabIndex = 482
        ' AutoSize stays off, so NoteLabel remains a fixed 99 x 22 box with centred text. It does
        ' not grow when a longer text is set.
        Me.NoteLabel.Text = "VERIFIED"
        Me.NoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ReportComboBox
        '
        Me.ReportComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportComboBox.FormattingEnabled = True
        ' ReportComboBox starts hidden at x 196. That is 6 pixels past TypeComboBox, which ends at
        ' 190 (90 + 100), on the same row.
        Me.ReportComboBox.Location = New System.Drawing.Point(196, 47)
        Me.ReportComboBox.Name = "ReportComboBox"
        Me.ReportComboBox.Size = New System.Drawing.Size(100, 21)
        Me.ReportComboBox.TabIndex = 2
        Me.ReportComboBox.Visible = False
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeLabel.ForeColor = System.Drawing.Color.Black
        ' CodeLabel starts hidden at x 452. That is the column of the boxed maroon labels, on the
        ' row between CurrentLabel (y 20) and QuantityLabel (y 102).
        Me.CodeLabel.Location = New System.Drawing.Point(452, 50)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(28, 13)
        Me.CodeLabel.TabIndex = 187
        Me.CodeLabel.Text = "Berat"
        Me.CodeLabel.Visible = False
        '
        '_historyUserLabel
        '
        Me._historyUserLabel.AutoSize = True
        Me._historyUserLabel.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._historyUserLabel.ForeColor = System.Drawing.Color.Black
        ' _historyUserLabel starts hidden. Its location (355, 81) falls inside PhoneTextBox's
        ' rectangle (x 352 to 446, y 76 to 97).
        Me._historyUserLabel.Location = New System.Drawing.Point(355, 81)
        Me._historyUserLabel.Name = "_historyUserLabel"
        Me._historyUserLabel.Size = New System.Drawing.Size(87, 13)
        Me._historyUserLabel.TabIndex = 87
        Me._historyUserLabel.Text = "Surat Jalan Supir"
        Me._historyUserLabel.Visible = False
        '
        'DetailLabel
        '
        Me.DetailLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DetailLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailLabel.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel.ForeColor = System.Drawing.Color.Maroon
        Me.DetailLabel.Location = New System.Drawing.Point(452, 130)
        Me.DetailLabel.Name = "DetailLabel"
        ' DetailLabel is a fixed 50 x 21 box on the CityTextBox row (y 130), like the other boxed
        ' labels in the x 452 column.
        Me.DetailLabel.Size = New System.Drawing.Size(50, 21)
        Me.DetailLabel.TabIndex = 185
        Me.DetailLabel.Text = "Total"
        Me.DetailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_itemUnitLabel
        '
        Me._itemUnitLabel.AutoSize = True
        Me._itemUnitLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemUnitLabel.ForeColor = System.Drawing.Color.Black
        ' This caption starts at x 710, 6 pixels past CodeTextBox's right edge (90 + 614 = 704).
        ' It labels CategoryComboBox at x 787 on the same row.
        Me._itemUnitLabel.Location = New System.Drawing.Point(710, 251)
        Me._itemUnitLabel.Name = "_itemUnitLabel"
        Me._itemUnitLabel.Size = New System.Drawing.Size(70, 13)
        Me._itemUnitLabel.TabIndex = 184
        Me._itemUnitLabel.Text = "Case tracking"
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryComboBox.FormattingEnabled = True
        ' The list has two entries: index 0 is blank and index 1 is "LANJUT". No SelectedIndex is
        ' set, so the box starts with no selection. Its default DropDown style also lets the user
        ' type text that is not in the list.
        Me.CategoryComboBox.Items.AddRange(New Object() {"", "LANJUT"})
        Me.CategoryComboBox.Location = New System.Drawing.Point(787, 248)
        Me.CategoryComboBox.Name = "CategoryComboBox"
        Me.CategoryComboBox.Size = New System.Drawing.Size(80, 21)
        Me.CategoryComboBox.TabIndex = 14
        '
        '_itemTypeLabel
        '
        Me._itemTypeLabel.AutoSize = True
        Me._itemTypeLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemTypeLabel.ForeColor = System.Drawing.Color.Black
        Me._itemTypeLabel.Location = New System.Drawing.Point(6, 251)
        Me._itemTypeLabel.Name = "_itemTypeLabel"
        Me._itemTypeLabel.Size = New System.Drawing.Size(60, 13)
        Me._itemTypeLabel.TabIndex = 182
        Me._itemTypeLabel.Text = "Keterangan"
        '
        'RegionTextBox
        '
        Me.RegionTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegionTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionTextBox.Location = New System.Drawing.Point(589, 130)
        ' RegionTextBox is the bottom editable box of the right-hand column and accepts up to 8
        ' typed characters. Its caption is _itemTotalLabel at x 525 on the same row, and its
        ' TabIndex 11 leads to BalanceTextBox, which Tab skips.
        Me.RegionTextBox.MaxLength = 8
        Me.RegionTextBox.Name = "RegionTextBox"
        Me.RegionTextBox.Size = New System.Drawing.Size(80, 21)
        Me.RegionTextBox.TabIndex = 11
        Me.RegionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_itemTotalLabel
        '
        Me._itemTotalLabel.AutoSize = True
        Me._itemTotalLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemTotalLabel.ForeColor = System.Drawing.Color.Black
        Me._itemTotalLabel.Location = New System.Drawing.Point(525, 133)
        Me._itemTotalLabel.Name = "_itemTotalLabel"
        Me._itemTotalLabel.Size = New System.Drawing.Size(52, 13)
        Me._itemTotalLabel.TabIndex = 181
        Me._itemTotalLabel.Text = "Pph 23%"
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DiscountTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountTextBox.Location = New System.Drawing.Point(589, 104)
        Me.DiscountTextBox.MaxLength = 8
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.Size = New System.Drawing.Size(80, 21)
        Me.DiscountTextBox.TabIndex = 10
        Me.DiscountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_itemRemarksLabel
        '
        Me._itemRemarksLabel.AutoSize = True
        Me._itemRemarksLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemRemarksLabel.ForeColor = System.Drawing.Color.Black
        Me._itemRemarksLabel.Location = New System.Drawing.Point(525, 107)
        Me._itemRemarksLabel.Name = "_itemRemarksLabel"
        Me._itemRemarksLabel.Size = New System.Drawing.Size(60, 13)
        Me._itemRemarksLabel.TabIndex = 179
        Me._itemRemarksLabel.Text = "Sub Total"
        '
        '_itemQuantityLabel2
        '
        Me._itemQuantityLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._itemQuantityLabel2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' This bordered label keeps AutoSize off and spans x 525 to 669. That is exactly the
        ' caption column at 525 through the right edge of the input column (589 + 80 = 669), so it
        ' reads as a heading across the row between CountryTextBox and DiscountTextBox.
        Me._itemQuantityLabel2.Location = New System.Drawing.Point(525, 76)
        Me._itemQuantityLabel2.Name = "_itemQuantityLabel2"
        Me._itemQuantityLabel2.Size = New System.Drawing.Size(144, 20)
        Me._itemQuantityLabel2.TabIndex = 177
        Me._itemQuantityLabel2.Text = "DASAR PENGENAAN"
        Me._itemQuantityLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CountryTextBox
        '
        Me.CountryTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CountryTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryTextBox.Location = New System.Drawing.Point(589, 47)
        Me.CountryTextBox.MaxLength = 8
        Me.CountryTextBox.Name = "CountryTextBox"
        Me.CountryTextBox.Size = New System.Drawing.Size(80, 21)
        Me.CountryTextBox.TabIndex = 9
        Me.CountryTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_itemPriceLabel2
        '
        Me._itemPriceLabel2.AutoSize = True
        Me._itemPriceLabel2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemPriceLabel2.ForeColor = System.Drawing.Color.Black
        Me._itemPriceLabel2.Location = New System.Drawing.Point(525, 50)
        Me._itemPriceLabel2.Name = "_itemPriceLabel2"
        Me._itemPriceLabel2.Size = New System.Drawing.Size(62, 13)
        Me._itemPriceLabel2.TabIndex = 176
        Me._itemPriceLabel2.Text = "Dasar Pajak"
        '
        '_itemNameLabel
        '
        Me._itemNameLabel.AutoSize = True
        Me._itemNameLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemNameLabel.ForeColor = System.Drawing.Color.Black
        Me._itemNameLabel.Location = New System.Drawing.Point(508, 16)
        Me._itemNameLabel.Name = "_itemNameLabel"
        ' AutoSize is True, so layout recalculates this label's size from its text and font, and
        ' the 12 x 130 written here does not hold once the label is laid out. It sits at x 508,
        ' between the boxed labels that end at 502 (452 + 50) and the caption column at 525.
        Me._itemNameLabel.Size = New System.Drawing.Size(12, 130)
        Me._itemNameLabel.TabIndex = 174
        Me._itemNameLabel.Text = "TOTAL"
        '
        'QuantityLabel
        '
        Me.QuantityLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.QuantityLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuantityLabel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityLabel.ForeColor = System.Drawing.Color.Maroon
        Me.QuantityLabel.Location = New System.Drawing.Point(452, 102)
        Me.QuantityLabel.Name = "QuantityLabel"
        Me.QuantityLabel.Size = New System.Drawing.Size(50, 21)
        Me.QuantityLabel.TabIndex = 173
        Me.QuantityLabel.Text = "Sesuai"
        Me.QuantityLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabel.ForeColor = System.Drawing.Color.Black
        ' UnitLabel captions CityTextBox on the row at y 130, following the same pattern as the
        ' other captions at x 6 beside inputs at x 90.
        Me.UnitLabel.Location = New System.Drawing.Point(6, 133)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(70, 13)
        Me.UnitLabel.TabIndex = 172
        Me.UnitLabel.Text = "Pembayaran"
        '
        'CityTextBox
        '
        Me.CityTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CityTextBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityTextBox.Location = New System.Drawing.Point(90, 130)
        Me.CityTextBox.MaxLength = 100
        Me.CityTextBox.Name = "CityTextBox"
        ' CityTextBox is read-only but keeps the default TabStop, so Tab still stops here. The
        ' user can select and copy its text but not change it; CodeTextBox2 and CodeTextBox3
        ' behave the same way.
        Me.CityTextBox.ReadOnly = True
        Me.CityTextBox.Size = New System.Drawing.Size(356, 21)
        Me.CityTextBox.TabIndex = 7
        '
        '_itemNameLabel2
        '
        Me._itemNameLabel2.AutoSize = True
        Me._itemNameLabel2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemNameLabel2.ForeColor = System.Drawing.Color.Black
        Me._itemNameLabel2.Location = New System.Drawing.Point(6, 106)
        Me._itemNameLabel2.Name = "_itemNameLabel2"
        Me._itemNameLabel2.Size = New System.Drawing.Size(83, 13)
        Me._itemNameLabel2.TabIndex = 170
        Me._itemNameLabel2.Text = "Nomor Dokumen"
        '
        'CodeTextBox3
        '
        Me.CodeTextBox3.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeTextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox3.Location = New System.Drawing.Point(90, 103)
        Me.CodeTextBox3.MaxLength = 100
        Me.CodeTextBox3.Name = "CodeTextBox3"
        Me.CodeTextBox3.ReadOnly = True
        Me.CodeTextBox3.Size = New System.Drawing.Size(356, 21)
        Me.CodeTextBox3.TabIndex = 6
        '
        'CurrentLabel
        '
        Me.CurrentLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CurrentLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CurrentLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentLabel.ForeColor = System.Drawing.Color.Maroon
        ' The boxed labels at x 452 sit 6 pixels right of the left-hand inputs, which end at 446
        ' (90 + 356). CurrentLabel is on the CodeTextBox2 row (y 20), QuantityLabel on the
        ' CodeTextBox3 row (y 102) and DetailLabel on the CityTextBox row (y 130).
        Me.CurrentLabel.Location = New System.Drawing.Point(452, 20)
        Me.CurrentLabel.Name = "CurrentLabel"
        Me.CurrentLabel.Size = New System.Drawing.Size(50, 21)
        Me.CurrentLabel.TabIndex = 168
        Me.CurrentLabel.Text = "Harga"
        Me.CurrentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_amountLabel
        '
        Me._amountLabel.AutoSize = True
        Me._amountLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._amountLabel.ForeColor = System.Drawing.Color.Black
        ' _amountLabel at (315, 50) captions DatePicker, which starts at x 352 on the same row.
        Me._amountLabel.Location = New System.Drawing.Point(315, 50)
        Me._amountLabel.Name = "_amountLabel"
        Me._amountLabel.Size = New System.Drawing.Size(34, 13)
        Me._amountLabel.TabIndex = 140
        Me._amountLabel.Text = "Kurs$"
        '
        '_quantityLabel
        '
        Me._quantityLabel.AutoSize = True
        Me._quantityLabel.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._quantityLabel.ForeColor = System.Drawing.Color.Black
        ' _quantityLabel captions CodeTextBox2 on the top row of the group. The captions at x 6
        ' pair with inputs at x 90 all the way down this column.
        Me._quantityLabel.Location = New System.Drawing.Point(6, 23)
        Me._quantityLabel.Name = "_quantityLabel"
        Me._quantityLabel.Size = New System.Drawing.Size(78, 13)
        Me._quantityLabel.TabIndex = 139
        Me._quantityLabel.Text = "COST CENTER"
        '
        'CodeTextBox2
        '
        Me.CodeTextBox2.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeTextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox2.Location = New System.Drawing.Point(90, 20)
        Me.CodeTextBox2.MaxLength = 100
        Me.CodeTextBox2.Name = "CodeTextBox2"
        Me.CodeTextBox2.ReadOnly = True
        Me.CodeTextBox2.Size = New System.Drawing.Size(356, 21)
        ' TabIndex 0 makes this read-only box the first stop when focus enters DetailsGroup.
        Me.CodeTextBox2.TabIndex = 0
        '
        '_dueDateLabel
        '
        Me._dueDateLabel.AutoSize = True
        Me._dueDateLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._dueDateLabel.ForeColor = System.Drawing.Color.Black
        Me._dueDateLabel.Location = New System.Drawing.Point(6, 50)
        Me._dueDateLabel.Name = "_dueDateLabel"
        Me._dueDateLabel.Size = New System.Drawing.Size(72, 13)
        Me._dueDateLabel.TabIndex = 87
        Me._dueDateLabel.Text = "Nama Dokumen"
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = "dd - MMM - yyyy"
        Me.DatePicker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(352, 46)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(94, 21)
        ' DatePicker uses the same custom day, month and year pattern as the two range pickers. No
        ' Value is set, so it starts at the date and time it was created.
        Me.DatePicker.TabIndex = 3
        '
        'TypeComboBox
        '
        Me.TypeComboBox.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeComboBox.FormattingEnabled = True
        ' TypeComboBox lists "IDR" and then "USD", at indexes 0 and 1. Nothing is preselected, and
        ' the DropDown style also accepts typed text, so code reading this box cannot assume it
        ' holds one of the two entries.
        Me.TypeComboBox.Items.AddRange(New Object() {"IDR", "USD"})
        Me.TypeComboBox.Location = New System.Drawing.Point(90, 47)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(100, 21)
        Me.TypeComboBox.TabIndex = 1
        '
        'NotesTextBox
        '
        Me.NotesTextBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.NotesTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NotesTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesTextBox.Location = New System.Drawing.Point(90, 76)
        ' NotesTextBox accepts up to 20 typed characters, but it is read-only and TabStop is off.
        ' Its TabIndex 3 is the same as DatePicker's, yet only DatePicker is reached by Tab.
        Me.NotesTextBox.MaxLength = 20
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.ReadOnly = True
        Me.NotesTextBox.Size = New System.Drawing.Size(100, 21)
        Me.NotesTextBox.TabIndex = 3
        Me.NotesTextBox.TabStop = False
        Me.NotesTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_remarksLabel
        '
        Me._remarksLabel.AutoSize = True
        Me._remarksLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._remarksLabel.ForeColor = System.Drawing.Color.Black
        Me._remarksLabel.Location = New System.Drawing.Point(6, 79)
        Me._remarksLabel.Name = "_remarksLabel"
        Me._remarksLabel.Size = New System.Drawing.Size(56, 13)
        Me._remarksLabel.TabIndex = 28
        Me._remarksLabel.Text = "Kode valas"
        '
        'CancelButton2
        '
        Me.CancelButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton2.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton2.Image = CType(ImageResources.remove_25, System.Drawing.Image)
        Me.CancelButton2.Location = New System.Drawing.Point(13, 546)
        Me.CancelButton2.Name = "CancelButton2"
        Me.CancelButton2.Size = New System.Drawing.Size(72, 29)
        ' TabIndex 0 among the form's direct children puts CancelButton2 ("&Cancel") first in the
        ' form's tab order. It receives focus when the form is first shown unless code moves focus
        ' elsewhere.
        Me.CancelButton2.TabIndex = 0
        Me.CancelButton2.Text = "&Cancel"
        Me.CancelButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton2.UseVisualStyleBackColor = False
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        ' DetailGrid as a whole is not ReadOnly, but every column except the last is marked
        ' ReadOnly, so _resultsNoteColumn is the only place a user can type. Rows still cannot be
        ' added, deleted or resized.
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me.DetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        ' Because it is anchored Top|Left|Right but not Bottom, DetailGrid would widen with the
        ' client area but keep its 169-pixel height.
        Me.DetailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        ' AddRange fixes the column indexes: Id 0, Code 1, Name 2, Date 3, Amount 4, Quantity 5,
        ' Status 6, Remarks 7, Owner 8, Region 9, Category 10, Reference 11, Type 12 and Note 13.
        ' Columns 0, 1, 5, 7 and 11 are hidden, so nine show, but code that addresses cells by
        ' index still counts the hidden ones.
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._resultsIdColumn, Me._resultsCodeColumn, Me._resultsNameColumn, Me._resultsDateColumn, Me._resultsAmountColumn, Me._resultsQuantityColumn, Me._resultsStatusColumn, Me._resultsRemarksColumn, Me._resultsOwnerColumn, Me._resultsRegionColumn, Me._resultsCategoryColumn, Me._resultsReferenceColumn, Me._resultsTypeColumn, Me._resultsNoteColumn})
        ' DetailGrid is a direct child of the form and spans y 167 to 336, inside DetailsGroup's
        ' area. It shows above the group box only because it is added to the form's Controls ahead
        ' of DetailsGroup.
        Me.DetailGrid.Location = New System.Drawing.Point(22, 167)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.RowHeadersWidth = 21
        Me.DetailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGrid.RowsDefaultCellStyle = DataGridViewCellStyle6
        ' CellSelect with MultiSelect off lets only one cell be selected at a time. Selection
        ' reports a single current cell, unlike ListGrid, which selects whole rows.
        Me.DetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DetailGrid.Size = New System.Drawing.Size(940, 169)
        Me.DetailGrid.TabIndex = 2
        ' TabStop False keeps Tab from moving into the grid, but clicking it still gives it focus.
        Me.DetailGrid.TabStop = False
        '
        '_resultsIdColumn
        '
        Me._resultsIdColumn.HeaderText = "Commitee"
        Me._resultsIdColumn.Name = "_resultsIdColumn"
        Me._resultsIdColumn.ReadOnly = True
        ' This column and the next are hidden and read-only. Hidden columns still hold cell
        ' values, so code can store and read data there that the user never sees.
        Me._resultsIdColumn.Visible = False
        '
        '_resultsCodeColumn
        '
        Me._resultsCodeColumn.HeaderText = "Department"
        ' This column's Name is "Department", not its field name, so Columns("Department") finds
        ' it while Columns("_resultsCodeColumn") returns Nothing. All other columns of this grid
        ' use their field names, except _resultsNoteColumn.
        Me._resultsCodeColumn.Name = "Department"
        Me._resultsCodeColumn.ReadOnly = True
        Me._resultsCodeColumn.Visible = False
        '
        '_resultsNameColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._resultsNameColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me._resultsNameColumn.HeaderText = "Nama Karyawan"
        Me._resultsNameColumn.Name = "_resultsNameColumn"
        Me._resultsNameColumn.ReadOnly = True
        ' Width 80 narrows this column from the 100-pixel default used by the columns below that
        ' set no Width.
        Me._resultsNameColumn.Width = 80
        '
        '_resultsDateColumn
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._resultsDateColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me._resultsDateColumn.HeaderText = "Jabatan"
        Me._resultsDateColumn.Name = "_resultsDateColumn"
        Me._resultsDateColumn.ReadOnly = True
        '
        '_resultsAmountColumn
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._resultsAmountColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me._resultsAmountColumn.HeaderText = "No POH"
        Me._resultsAmountColumn.Name = "_resultsAmountColumn"
        Me._resultsAmountColumn.ReadOnly = True
        '
        '_resultsQuantityColumn
        '
        Me._resultsQuantityColumn.HeaderText = "Pajak Karyawan"
        Me._resultsQuantityColumn.Name = "_resultsQuantityColumn"
        Me._resultsQuantityColumn.ReadOnly = True
        Me._resultsQuantityColumn.Visible = False
        '
        '_resultsStatusColumn
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        ' Column styles rank below the grid's row styles, but the row styles here set only colour
        ' and font. The right alignment on this and the other numeric-looking columns therefore
        ' survives, while the Name, Date and Amount columns stay centred.
        Me._resultsStatusColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me._resultsStatusColumn.HeaderText = "Nominal 100%"
        Me._resultsStatusColumn.Name = "_resultsStatusColumn"
        Me._resultsStatusColumn.ReadOnly = True
        '
        '_resultsRemarksColumn
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._resultsRemarksColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me._resultsRemarksColumn.HeaderText = "Biaya Klaim"
        Me._resultsRemarksColumn.Name = "_resultsRemarksColumn"
        Me._resultsRemarksColumn.ReadOnly = True
        Me._resultsRemarksColumn.Visible = False
        Me._resultsRemarksColumn.Width = 60
        '
        '_resultsOwnerColumn
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._resultsOwnerColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me._resultsOwnerColumn.HeaderText = "Tunjangan"
        Me._resultsOwnerColumn.Name = "_resultsOwnerColumn"
        Me._resultsOwnerColumn.ReadOnly = True
        '
        '_resultsRegionColumn
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._resultsRegionColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me._resultsRegionColumn.HeaderText = "Jumlah Reimburse"
        Me._resultsRegionColumn.Name = "_resultsRegionColumn"
        Me._resultsRegionColumn.ReadOnly = True
        '
        '_resultsCategoryColumn
        '
        Me._resultsCategoryColumn.HeaderText = "Nominal 40%"
        ' _resultsCategoryColumn gets no column style, so its cells use the grid's default
        ' middle-left alignment, although the visible columns on both sides are right-aligned.
        Me._resultsCategoryColumn.Name = "_resultsCategoryColumn"
        Me._resultsCategoryColumn.ReadOnly = True
        '
        '_resultsReferenceColumn
        '
        Me._resultsReferenceColumn.HeaderText = "Keterangan"
        Me._resultsReferenceColumn.Name = "_resultsReferenceColumn"
        Me._resultsReferenceColumn.ReadOnly = True
        Me._resultsReferenceColumn.Visible = False
        '
        '_resultsTypeColumn
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._resultsTypeColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me._resultsTypeColumn.HeaderText = "Nominal 60%"
        Me._resultsTypeColumn.Name = "_resultsTypeColumn"
        Me._resultsTypeColumn.ReadOnly = True
        '
        '_resultsNoteColumn
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._resultsNoteColumn.DefaultCellStyle = DataGridViewCellStyle15
        Me._resultsNoteColumn.HeaderText = "Pph 23% Menunggu"
        ' No ReadOnly is set on this column, which is what makes it editable. MaxInputLength 10
        ' stops the editing control from taking more than 10 typed characters, but values placed
        ' in the cell from code are not limited by it.
        Me._resultsNoteColumn.MaxInputLength = 10
        ' The Name equals the header text "Pph 23% Menunggu", including the spaces and percent
        ' sign. Lookups by name must use that exact string.
        Me._resultsNoteColumn.Name = "Pph 23% Menunggu"
        '
        'ItemGrid
        '
        Me.ItemGrid.AllowUserToAddRows = False
        ' ItemGrid repeats DetailGrid's row rules: no adding, deleting or resizing rows, Cornsilk
        ' alternating rows over Azure rows, and auto-sized wrapping headers.
        Me.ItemGrid.AllowUserToDeleteRows = False
        Me.ItemGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Cornsilk
        Me.ItemGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        ' It carries the same Top|Left|Right anchor as DetailGrid, so it would widen with the
        ' client area while keeping its 208-pixel height.
        Me.ItemGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.ItemGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        ' ItemGrid's column indexes are 0 Select, 1 itemsCode, 2 itemsName, 3 itemsQuantity, 4
        ' itemsPrice, 5 itemsTotal, 6 itemsUnit, 7 itemsType, 8 itemsRemarks, 9 historyDate, 10
        ' historyType and 11 historyNote. Indexes 1, 5, 7 and 11 are hidden, leaving eight visible
        ' columns, two of which (6 and 8) have blank headers.
        Me.ItemGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._resultsSelectColumn, Me._itemsCodeColumn, Me._itemsNameColumn, Me._itemsQuantityColumn, Me._itemsPriceColumn, Me._itemsTotalColumn, Me._itemsUnitColumn, Me._itemsTypeColumn, Me._itemsRemarksColumn, Me._historyDateColumn, Me._historyTypeColumn, Me._historyNoteColumn})
        ' At (22, 197) with height 208, ItemGrid spans y 197 to 405. That covers most of
        ' DetailGrid and the top of ListGrid, which starts at 359. It is the first control added
        ' to the form, so when shown it is drawn above both.
        Me.ItemGrid.Location = New System.Drawing.Point(22, 197)
        Me.ItemGrid.MultiSelect = False
        Me.ItemGrid.Name = "ItemGrid"
        Me.ItemGrid.RowHeadersWidth = 21
        Me.ItemGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemGrid.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.ItemGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ItemGrid.Size = New System.Drawing.Size(940, 208)
        Me.ItemGrid.TabIndex = 86
        Me.ItemGrid.TabStop = False
        ' ItemGrid starts hidden. It shares much of DetailGrid's area, so which grid the user sees
        ' depends on the two grids' Visible values at run time.
        Me.ItemGrid.Visible = False
        '
        '_resultsSelectColumn
        '
        Me._resultsSelectColumn.HeaderText = "Commitee"
        ' This checkbox column is the only ItemGrid column not marked ReadOnly, and the grid
        ' itself is not ReadOnly. Ticking boxes here is therefore the one edit a user can make in
        ' this grid.
        Me._resultsSelectColumn.Name = "_resultsSelectColumn"
        Me._resultsSelectColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        ' Checkbox columns are not sortable by default. Automatic makes a header click sort rows
        ' by this column, and Resizable True lets the user drag its width away from the 40 pixels
        ' set below.
        Me._resultsSelectColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me._resultsSelectColumn.Width = 40
        '
        '_itemsCodeColumn
        '
        Me._itemsCodeColumn.HeaderText = "Departemen"
        Me._itemsCodeColumn.Name = "_itemsCodeColumn"
        Me._itemsCodeColumn.ReadOnly = True
        Me._itemsCodeColumn.Visible = False
        '
        '_itemsNameColumn
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._itemsNameColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me._itemsNameColumn.HeaderText = "Nama Karyawan"
        Me._itemsNameColumn.Name = "_itemsNameColumn"
        Me._itemsNameColumn.ReadOnly = True
        Me._itemsNameColumn.Width = 80
        '
        '_itemsQuantityColumn
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._itemsQuantityColumn.DefaultCellStyle = DataGridViewCellStyle20
        Me._itemsQuantityColumn.HeaderText = "Jabatan"
        Me._itemsQuantityColumn.Name = "_itemsQuantityColumn"
        Me._itemsQuantityColumn.ReadOnly = True
        '
        '_itemsPriceColumn
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me._itemsPriceColumn.DefaultCellStyle = DataGridViewCellStyle21
        Me._itemsPriceColumn.HeaderText = "No POH"
        Me._itemsPriceColumn.Name = "_itemsPriceColumn"
        Me._itemsPriceColumn.ReadOnly = True
        '
        '_itemsTotalColumn
        '
        Me._itemsTotalColumn.HeaderText = "Mata Uang"
        Me._itemsTotalColumn.Name = "_itemsTotalColumn"
        Me._itemsTotalColumn.ReadOnly = True
        Me._itemsTotalColumn.Visible = False
        '
        '_itemsUnitColumn
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._itemsUnitColumn.DefaultCellStyle = DataGridViewCellStyle22
        ' With an empty header, this column's header cell is blank. The column is still reachable
        ' by its Name or by index 6.
        Me._itemsUnitColumn.HeaderText = ""
        Me._itemsUnitColumn.Name = "_itemsUnitColumn"
        Me._itemsUnitColumn.ReadOnly = True
        '
        '_itemsTypeColumn
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._itemsTypeColumn.DefaultCellStyle = DataGridViewCellStyle23
        Me._itemsTypeColumn.HeaderText = ""
        Me._itemsTypeColumn.Name = "_itemsTypeColumn"
        Me._itemsTypeColumn.ReadOnly = True
        Me._itemsTypeColumn.Visible = False
        Me._itemsTypeColumn.Width = 60
        '
        '_itemsRemarksColumn
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._itemsRemarksColumn.DefaultCellStyle = DataGridViewCellStyle24
        Me._itemsRemarksColumn.HeaderText = ""
        Me._itemsRemarksColumn.Name = "_itemsRemarksColumn"
        Me._itemsRemarksColumn.ReadOnly = True
        '
        '_historyDateColumn
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._historyDateColumn.DefaultCellStyle = DataGridViewCellStyle25
        ' Despite the field name, this column's header is "Total", and its style right-aligns its
        ' cells.
        Me._historyDateColumn.HeaderText = "Total"
        Me._historyDateColumn.Name = "_historyDateColumn"
        Me._historyDateColumn.ReadOnly = True
        '
        '_historyTypeColumn
        '
        Me._historyTypeColumn.HeaderText = "Nomor Dokumen"
        Me._historyTypeColumn.Name = "_historyTypeColumn"
        Me._historyTypeColumn.ReadOnly = True
        '
        '_historyNoteColumn
        '
        Me._historyNoteColumn.HeaderText = "Nominal"
        Me._historyNoteColumn.Name = "_historyNoteColumn"
        Me._historyNoteColumn.ReadOnly = True
        Me._historyNoteColumn.Visible = False
        '
        '_detailsGridView
        '
        Me._detailsGridView.Name = "_detailsGridView"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        ' StatusLabel starts 6 pixels right of NoteLabel's right edge (675 + 99 = 774). It is
        ' hidden, and AutoSize recalculates its 107 x 13 size from its text.
        Me.StatusLabel.Location = New System.Drawing.Point(780, 23)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(107, 13)
        Me.StatusLabel.TabIndex = 483
        Me.StatusLabel.Text = "IMPORT BPJS"
        Me.StatusLabel.Visible = False
        '
        'ReportForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        ' With Font scaling and a design base of 6 x 13 pixels per average character, the form
        ' rescales all bounds when the run-time font measures differently. For example, a 7 x 15
        ' font scales widths by 7/6 and heights by 15/13, turning the 984 x 661 client area into
        ' about 1148 x 763.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ' Every coordinate above is laid out against this 984 x 661 client area. The side margins
        ' are 13 on the left and 12 on the right, and the bottom margin below _criteriaGroup is
        ' 16.
        Me.ClientSize = New System.Drawing.Size(984, 661)
        ' The form's Add order sets stacking from front to back: ItemGrid, DetailGrid,
        ' ActionButton, _criteriaGroup, AmountLabel, ListGrid, the four remaining bottom buttons,
        ' DetailsGroup, then CancelButton2. The two detail grids overlap DetailsGroup's lower part
        ' and are added before it, so they paint over it; adding DetailsGroup earlier would hide
        ' them behind the box.
        Me.Controls.Add(Me.ItemGrid)
        Me.Controls.Add(Me.DetailGrid)
        Me.Controls.Add(Me.ActionButton)
        Me.Controls.Add(Me._criteriaGroup)
        Me.Controls.Add(Me.AmountLabel)
        Me.Controls.Add(Me.ListGrid)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.DeleteButton2)
        Me.Controls.Add(Me.DetailsGroup)
        Me.Controls.Add(Me.CancelButton2)
        ' A FixedSingle border with both boxes off means the user cannot resize, maximise or
        ' minimise the window. The anchors above act only if the client size changes from code.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReportForm2"
        ' CenterScreen places the window in the middle of the screen the first time it is shown,
        ' ignoring any Location set beforehand.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selesaikan Tagihan Tenaga Kerja"
        ' ResumeLayout(False) re-enables layout without running it, and the PerformLayout that
        ' follows runs one pass for this group. The same pair is then applied to DetailsGroup and
        ' finally to the form, so the outer container lays out children whose own layout is
        ' already settled.
        Me._criteriaGroup.ResumeLayout(False)
        Me._criteriaGroup.PerformLayout()
        ' EndInit runs in the same order as BeginInit did, after every column and cell style has
        ' been assigned. Each grid applies its batched settings at this point.
        CType(Me.ListGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gridContextMenu.ResumeLayout(False)
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemGrid, System.ComponentModel.ISupportInitialize).EndInit()
        ' The GridView's initialisation ends here alongside the grids, completing the BeginInit
        ' made for it at the start.
        CType(Me._detailsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        ' This last pass lays out the form's direct children once, now that all sizes, anchors and
        ' nested layouts are final.
        Me.PerformLayout()

    End Sub
End Class

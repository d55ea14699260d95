Partial Class RecordEditorForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates every control, sets its properties and wires its events. All the Friend fields below
    ''' stay Nothing until this method has run, so nothing may use them earlier. DebuggerStepThrough
    ''' makes the debugger step over this method instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub BuildLayout()
        ' The container must exist before the two ContextMenuStrip constructors further down,
        ' because they receive it. Components registered there can be disposed together through
        ' this one object.
        Me._components = New System.ComponentModel.Container()
        ' Reads this form's own resources by key. Only Button1's image comes from here; the other
        ' button images come from ImageResources.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEditorForm8))
        ' Styles 1 to 23 belong to _itemsGrid: 1 is the alternating rows, 2 the headers, 3 the
        ' rows, and 4 to 23 the columns that set an alignment. Styles 24 to 26 belong to
        ' GridSecondary. Renumbering them means following every assignment below.
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ' Style 2 becomes _itemsGrid's header style, and style 25 later becomes GridSecondary's
        ' header style. The two carry the same alignment, colors and wrapping but differ in font,
        ' so a change to one grid's headers has to be made in both if the grids should keep
        ' matching.
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ' Style 3 becomes RowsDefaultCellStyle for _itemsGrid and applies to every row. With style
        ' 1 as the alternating style, rows 0, 2 and 4 show Azure and rows 1, 3 and 5 show
        ' Cornsilk, while both keep style 3's smaller font.
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ' Styles 4 to 23 each set only Alignment and go to one column apiece: 4 to Column3, 5 to 8
        ' to Column5 to Column8, and 9 to 23 to Column13 to Column27. Each is a separate object
        ' even where two alignments match, so editing one changes only its own column.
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
        ' Ten of the twenty column styles centre their text (Column3, 5, 6, 7, 8, 13, 14, 15, 20
        ' and 21). The other ten align right (Column16 to 19 and 22 to 27). Columns with no style
        ' of their own keep the grid's default left alignment.
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ' Style 23 is the last _itemsGrid style and goes to Column27. A new styled column would
        ' need a new variable here and its own assignment further down.
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ' Style 24 gives GridSecondary the same Cornsilk alternating rows as style 1 gives
        ' _itemsGrid, but it is a different instance.
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ' Style 26 is GridSecondary's row style. Unlike style 3 it uses an 8.25-point font, so the
        ' two grids show their rows at different sizes.
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ' The order of these New calls has no effect on what is shown. Z-order comes from the
        ' Controls.Add calls and tab order from TabIndex.
        Me.GroupBoxMain = New System.Windows.Forms.GroupBox()
        ' Field names that begin with an underscore are still Friend WithEvents fields declared at
        ' the end of the class, and other parts of the class reach them the same way as the rest.
        Me._categoryComboBox = New System.Windows.Forms.ComboBox()
        Me.LabelField17 = New System.Windows.Forms.Label()
        Me.LabelField1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LabelField2 = New System.Windows.Forms.Label()
        Me.LabelField3 = New System.Windows.Forms.Label()
        Me.ReferenceBox = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.LabelField4 = New System.Windows.Forms.Label()
        Me.LabelField5 = New System.Windows.Forms.Label()
        Me.DaysBox = New System.Windows.Forms.TextBox()
        Me.LabelField6 = New System.Windows.Forms.Label()
        Me.DatePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.LabelField7 = New System.Windows.Forms.Label()
        Me.LabelField8 = New System.Windows.Forms.Label()
        Me._startDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.CustomerBox = New System.Windows.Forms.TextBox()
        Me.LabelField9 = New System.Windows.Forms.Label()
        Me.LabelField10 = New System.Windows.Forms.Label()
        Me._endDatePicker = New System.Windows.Forms.DateTimePicker()
        ' LabelField11 is hidden further down, yet LoadItems and AppendItems build their SQL from
        ' Val of its Text. With the design-time text "Kode SJ", Val stops at the first letter and
        ' returns 0, so a load that runs before code writes a number here queries with 0.
        Me.LabelField11 = New System.Windows.Forms.Label()
        ' HandleSaveClick refuses to load the grid while Trim(TextBox6.Text) is blank. TextBox6 is
        ' read-only, so only code can fill it, and its double-click runs OnPrintClick.
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.LabelField12 = New System.Windows.Forms.Label()
        Me.LabelField13 = New System.Windows.Forms.Label()
        ' PrintDetailedReport places TextBox8.Text inside its SQL after doubling each single
        ' quote, so a text of a'b is sent as a''b. The box is read-only and not a tab stop, so its
        ' text comes from code.
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CategoryCombo = New System.Windows.Forms.ComboBox()
        Me.LabelField14 = New System.Windows.Forms.Label()
        Me.LabelField15 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.LabelField18 = New System.Windows.Forms.Label()
        Me._codeLabel = New System.Windows.Forms.Label()
        Me.GroupBoxDetails = New System.Windows.Forms.GroupBox()
        Me.LabelField50 = New System.Windows.Forms.Label()
        Me.ReportBox = New System.Windows.Forms.TextBox()
        Me.LabelField27 = New System.Windows.Forms.Label()
        Me.LabelField28 = New System.Windows.Forms.Label()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.LabelField20 = New System.Windows.Forms.Label()
        Me.NoteBox = New System.Windows.Forms.TextBox()
        Me.BrandBox = New System.Windows.Forms.TextBox()
        Me.LabelField21 = New System.Windows.Forms.Label()
        Me.TaxBox = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.LabelField22 = New System.Windows.Forms.Label()
        Me.ProfitBox = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.SubtotalBox = New System.Windows.Forms.TextBox()
        Me.LabelField23 = New System.Windows.Forms.Label()
        Me.LabelField24 = New System.Windows.Forms.Label()
        Me.RateBox = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.LabelField25 = New System.Windows.Forms.Label()
        Me.FinalBox = New System.Windows.Forms.TextBox()
        Me.LabelField26 = New System.Windows.Forms.Label()
        Me.MarginBox = New System.Windows.Forms.TextBox()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.LabelField37 = New System.Windows.Forms.Label()
        ' UpdateTotals clears BaseBox and then writes the formatted total of the ticked rows into
        ' it. HandleKeyDownEscape also moves focus here when Escape is pressed in _itemsGrid.
        Me.BaseBox = New System.Windows.Forms.TextBox()
        Me.DecimalBox = New System.Windows.Forms.TextBox()
        Me.FeeBox = New System.Windows.Forms.TextBox()
        Me.ShareBox = New System.Windows.Forms.TextBox()
        Me.ExtraBox = New System.Windows.Forms.TextBox()
        Me.RatioBox = New System.Windows.Forms.TextBox()
        ' UpdateTotals fills GrandBox from BaseBox, ExtraBox, FeeBox and DecimalBox. The box is
        ' read-only, so the user cannot overwrite that result by typing.
        Me.GrandBox = New System.Windows.Forms.TextBox()
        Me.LabelField29 = New System.Windows.Forms.Label()
        Me.LabelField30 = New System.Windows.Forms.Label()
        Me.LabelField31 = New System.Windows.Forms.Label()
        Me.LabelField32 = New System.Windows.Forms.Label()
        Me.LabelField33 = New System.Windows.Forms.Label()
        Me.LabelField34 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.DatePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.DatePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBoxFilter = New System.Windows.Forms.GroupBox()
        Me.LabelField39 = New System.Windows.Forms.Label()
        Me.LabelField38 = New System.Windows.Forms.Label()
        Me.LabelField35 = New System.Windows.Forms.Label()
        Me.DetailLabel = New System.Windows.Forms.Label()
        ' LoadItems clears _itemsGrid and fills it row by row. AppendItems adds rows below those
        ' already present, and both write the final row count into LabelField47.
        Me._itemsGrid = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ' Passing _components registers the menu with the container created at the top, which is
        ' why that assignment has to come first.
        Me.ContextMenuSecondary = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        ' BuildLayout adds no columns to GridSecondary, so it is empty until columns or a data
        ' source are assigned to it.
        Me.GridSecondary = New System.Windows.Forms.DataGridView()
        Me.ContextMenuPrimary = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        ' HandleSaveClick requires a selected item in ComboBox6 before loading, and LoadItems and
        ' AppendItems then choose their query text from ComboBox6.Text.
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.LabelField40 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.LabelField41 = New System.Windows.Forms.Label()
        ' LoadItems and AppendItems read TextBox30 through Val as the allowance. Depending on
        ' ComboBox7.Text, it is taken either as a fixed figure or as a percentage. Text that does
        ' not start with a number reads as 0.
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        ' ComboBox7 is checked first by HandleSaveClick, and its Text picks the over-limit rule in
        ' LoadItems and AppendItems. Text matching neither rule leaves the loaded values
        ' unchanged.
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.LabelField42 = New System.Windows.Forms.Label()
        ' TextBox31 is the multiplier for the over-limit charge. For example, an over-limit value
        ' of 500 and a TextBox31 value of 3 give 1500 before formatting.
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.LabelField43 = New System.Windows.Forms.Label()
        Me.PanelContent = New System.Windows.Forms.Panel()
        Me.LabelField44 = New System.Windows.Forms.Label()
        Me.LabelField45 = New System.Windows.Forms.Label()
        ' UpdateTotals writes the number of ticked rows into CountLabel2, replacing its
        ' design-time placeholder.
        Me.CountLabel2 = New System.Windows.Forms.Label()
        ' LabelField47 receives _itemsGrid.Rows.Count at the end of both LoadItems and
        ' AppendItems. After an append it therefore counts old and new rows together.
        Me.LabelField47 = New System.Windows.Forms.Label()
        ' UpdateTotals overwrites _averageLabel with a formatted total of the ticked rows each
        ' time it runs.
        Me._averageLabel = New System.Windows.Forms.Label()
        Me.LabelField49 = New System.Windows.Forms.Label()
        Me.LabelField51 = New System.Windows.Forms.Label()
        Me.LabelField52 = New System.Windows.Forms.Label()
        ' ItemCountLabel stays hidden even though UpdateTotals writes the count of ticked rows
        ' with a positive value into it. That number shows only if code also sets Visible.
        Me.ItemCountLabel = New System.Windows.Forms.Label()
        ' LabelField54 is hidden as well and receives UpdateTotals' extra total. Its Text changes
        ' on every recalculation whether or not it is shown.
        Me.LabelField54 = New System.Windows.Forms.Label()
        ' Layout is suspended for every container, and both grids enter initialization, so the
        ' many property sets below do not each start a layout pass. Each call here is matched by a
        ' ResumeLayout or EndInit at the end; leaving one out keeps that control suspended.
        Me.GroupBoxMain.SuspendLayout()
        ' GroupBoxDetails and GroupBoxFilter are suspended the same way as GroupBoxMain, because
        ' each one receives many child controls and property sets below.
        Me.GroupBoxDetails.SuspendLayout()
        Me.GroupBoxFilter.SuspendLayout()
        ' BeginInit makes the grid defer column and sizing work until EndInit, so columns can be
        ' added before the grid's other properties are set.
        CType(Me._itemsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        ' A ContextMenuStrip is a ToolStrip with its own layout engine. Suspending it lets its
        ' items be added without a relayout for each one.
        Me.ContextMenuSecondary.SuspendLayout()
        ' GridSecondary gets the same BeginInit and EndInit pairing as _itemsGrid, even though no
        ' columns are added to it here.
        CType(Me.GridSecondary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuPrimary.SuspendLayout()
        ' PanelContent must stay suspended until GridSecondary's Dock Fill is set, so that the
        ' fill is computed once against the panel's final size.
        Me.PanelContent.SuspendLayout()
        ' The form's own layout stays suspended until the closing ResumeLayout and PerformLayout,
        ' so anchoring is worked out once for all top-level controls.
        Me.SuspendLayout()
        '
        'GroupBoxMain
        '
        Me.GroupBoxMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' Within the group box, the first control added sits in front. The visible controls here
        ' do not overlap, so this order only matters where a hidden label sits on top of a box.
        Me.GroupBoxMain.Controls.Add(Me._categoryComboBox)
        Me.GroupBoxMain.Controls.Add(Me.LabelField17)
        Me.GroupBoxMain.Controls.Add(Me.LabelField1)
        Me.GroupBoxMain.Controls.Add(Me.TextBox1)
        Me.GroupBoxMain.Controls.Add(Me.LabelField2)
        Me.GroupBoxMain.Controls.Add(Me.LabelField3)
        Me.GroupBoxMain.Controls.Add(Me.ReferenceBox)
        Me.GroupBoxMain.Controls.Add(Me.TextBox3)
        Me.GroupBoxMain.Controls.Add(Me.LabelField4)
        Me.GroupBoxMain.Controls.Add(Me.LabelField5)
        Me.GroupBoxMain.Controls.Add(Me.DaysBox)
        Me.GroupBoxMain.Controls.Add(Me.LabelField6)
        Me.GroupBoxMain.Controls.Add(Me.DatePicker1)
        Me.GroupBoxMain.Controls.Add(Me.LabelField7)
        Me.GroupBoxMain.Controls.Add(Me.LabelField8)
        Me.GroupBoxMain.Controls.Add(Me._startDatePicker)
        Me.GroupBoxMain.Controls.Add(Me.CustomerBox)
        Me.GroupBoxMain.Controls.Add(Me.LabelField9)
        Me.GroupBoxMain.Controls.Add(Me.LabelField10)
        Me.GroupBoxMain.Controls.Add(Me._endDatePicker)
        Me.GroupBoxMain.Controls.Add(Me.LabelField11)
        Me.GroupBoxMain.Controls.Add(Me.TextBox6)
        Me.GroupBoxMain.Controls.Add(Me.TextBox7)
        Me.GroupBoxMain.Controls.Add(Me.LabelField12)
        Me.GroupBoxMain.Controls.Add(Me.LabelField13)
        Me.GroupBoxMain.Controls.Add(Me.TextBox8)
        Me.GroupBoxMain.Controls.Add(Me.CategoryCombo)
        Me.GroupBoxMain.Controls.Add(Me.LabelField14)
        Me.GroupBoxMain.Controls.Add(Me.LabelField15)
        Me.GroupBoxMain.Controls.Add(Me.ComboBox2)
        Me.GroupBoxMain.Controls.Add(Me.ComboBox4)
        Me.GroupBoxMain.Controls.Add(Me.LabelField18)
        ' FlatStyle.System lets the operating system draw the group frame and caption. The same
        ' setting is not used on the other two groups.
        Me.GroupBoxMain.FlatStyle = System.Windows.Forms.FlatStyle.System
        ' GroupBoxMain's font reaches only those children that leave Font unset. Every child here
        ' sets its own font, so changing this line alters only the caption.
        Me.GroupBoxMain.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMain.Location = New System.Drawing.Point(4, 3)
        Me.GroupBoxMain.Name = "GroupBoxMain"
        ' At (4, 3) with height 122 the group ends at y 125, which leaves 5 pixels above
        ' _itemsGrid at y 130. Its width of 986 ends at x 990, 4 pixels inside the 994-pixel
        ' client width.
        Me.GroupBoxMain.Size = New System.Drawing.Size(986, 122)
        ' TabIndex 1 places the whole group after Button7, which has TabIndex 0. Inside the group,
        ' the children's own TabIndex values decide the Tab sequence.
        Me.GroupBoxMain.TabIndex = 1
        Me.GroupBoxMain.TabStop = False
        Me.GroupBoxMain.Text = "Data Invoicing"
        '
        '_categoryComboBox
        '
        Me._categoryComboBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._categoryComboBox.FormattingEnabled = True
        ' Code reading SelectedIndex depends on this item order. With the default DropDown style
        ' the user can also type text that matches no item, which leaves SelectedIndex at -1.
        Me._categoryComboBox.Items.AddRange(New Object() {"TSForm"})
        ' The left column of inputs shares x 59 and width 100, with rows at y 18, 43, 69 and 94,
        ' roughly 25 pixels apart. Moving one control breaks that grid.
        Me._categoryComboBox.Location = New System.Drawing.Point(59, 18)
        Me._categoryComboBox.Name = "_categoryComboBox"
        Me._categoryComboBox.Size = New System.Drawing.Size(100, 21)
        ' TabStop False only keeps Tab from landing here. A click still focuses the combo and
        ' raises its Enter handler.
        Me._categoryComboBox.TabIndex = 0
        Me._categoryComboBox.TabStop = False
        '
        'LabelField17
        '
        Me.LabelField17.AutoSize = True
        ' The labels in this group use several font families. None of them inherits from the
        ' group, so a font change has to be made per label.
        Me.LabelField17.Font = New System.Drawing.Font("Tahoma", 9.0!)
        ' The label sits at y 21 beside a 21-pixel control at y 18. For a 14-pixel label that
        ' places the text about 3 pixels down, close to the middle of the row.
        Me.LabelField17.Location = New System.Drawing.Point(3, 21)
        Me.LabelField17.Name = "LabelField17"
        Me.LabelField17.Size = New System.Drawing.Size(51, 14)
        ' Labels are not tab stops, and none of these texts contains an ampersand mnemonic.
        ' Numbers such as 590 therefore never change where focus goes.
        Me.LabelField17.TabIndex = 590
        Me.LabelField17.Text = "Template"
        '
        'LabelField1
        '
        Me.LabelField1.AutoSize = True
        Me.LabelField1.Font = New System.Drawing.Font("Verdana", 9.0!)
        ' Labels in the third column start at x 534 and their inputs at x 595. The fourth column
        ' uses 695 for labels and 766 for inputs.
        Me.LabelField1.Location = New System.Drawing.Point(534, 97)
        Me.LabelField1.Name = "LabelField1"
        Me.LabelField1.Size = New System.Drawing.Size(58, 14)
        Me.LabelField1.TabIndex = 538
        Me.LabelField1.Text = "Keterangan"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(595, 94)
        ' MaxLength limits only typing and pasting. Text assigned from code may be longer, so a
        ' value read back is not guaranteed to fit 200 characters.
        Me.TextBox1.MaxLength = 200
        Me.TextBox1.Name = "TextBox1"
        ' TextBox1 runs from x 595 to 979, the same right edge as ComboBox4 (766 + 213) and
        ' DatePicker1 (885 + 94), so the right column ends 7 pixels inside the 986-pixel group.
        Me.TextBox1.Size = New System.Drawing.Size(384, 21)
        ' TabIndex 15 is the highest in GroupBoxMain. Counting only the controls Tab can reach,
        ' the sequence is TextBox6, CustomerBox, _startDatePicker, _endDatePicker, ComboBox4,
        ' TextBox3, DaysBox and then TextBox1. DatePicker1 at 13 is skipped because it is
        ' disabled, and 14 is not used.
        Me.TextBox1.TabIndex = 15
        ' Tag holds an empty string rather than Nothing, so code testing Tag Is Nothing finds a
        ' value on every box that sets it this way.
        Me.TextBox1.Tag = ""
        '
        'LabelField2
        '
        Me.LabelField2.AutoSize = True
        Me.LabelField2.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.LabelField2.Location = New System.Drawing.Point(695, 46)
        Me.LabelField2.Name = "LabelField2"
        Me.LabelField2.Size = New System.Drawing.Size(56, 14)
        Me.LabelField2.TabIndex = 479
        Me.LabelField2.Text = "No.Faktur"
        '
        'LabelField3
        '
        Me.LabelField3.AutoSize = True
        Me.LabelField3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField3.Location = New System.Drawing.Point(333, 98)
        Me.LabelField3.Name = "LabelField3"
        Me.LabelField3.Size = New System.Drawing.Size(74, 13)
        Me.LabelField3.TabIndex = 465
        Me.LabelField3.Text = "Kode Customer"
        ' Hidden label placed inside ReferenceBox's area. It was added to the group box before
        ' ReferenceBox, so if code makes it visible it draws over the box's text.
        Me.LabelField3.Visible = False
        '
        'ReferenceBox
        '
        Me.ReferenceBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ReferenceBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' ReferenceBox, TextBox6 and TextBox7 all start at x 245 with width 282, so their right
        ' edges line up at 527, 7 pixels before the third label column at 534.
        Me.ReferenceBox.Location = New System.Drawing.Point(245, 94)
        Me.ReferenceBox.MaxLength = 100
        Me.ReferenceBox.Name = "ReferenceBox"
        ' ReadOnly stops typing but not focus or events. Because of that, ReferenceBox's KeyDown
        ' and DoubleClick handlers can still run.
        Me.ReferenceBox.ReadOnly = True
        Me.ReferenceBox.Size = New System.Drawing.Size(282, 21)
        ' With TabStop False and ReadOnly True, ReferenceBox is reached only by clicking or by
        ' code. Its KeyDown and DoubleClick handlers still run once it has focus.
        Me.ReferenceBox.TabIndex = 6
        Me.ReferenceBox.TabStop = False
        Me.ReferenceBox.Tag = ""
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(766, 43)
        ' Accepts up to 10 typed characters. Its KeyPress goes through OnCodeKeyPress, like most
        ' header fields.
        Me.TextBox3.MaxLength = 10
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(94, 21)
        Me.TextBox3.TabIndex = 11
        Me.TextBox3.Tag = ""
        ' Centred alignment affects display only; the Text value read by code carries no padding.
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelField4
        '
        Me.LabelField4.AutoSize = True
        Me.LabelField4.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.LabelField4.Location = New System.Drawing.Point(162, 97)
        Me.LabelField4.Name = "LabelField4"
        Me.LabelField4.Size = New System.Drawing.Size(57, 14)
        Me.LabelField4.TabIndex = 464
        Me.LabelField4.Text = "Customer"
        '
        'LabelField5
        '
        Me.LabelField5.AutoSize = True
        Me.LabelField5.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.LabelField5.Location = New System.Drawing.Point(162, 46)
        Me.LabelField5.Name = "LabelField5"
        Me.LabelField5.Size = New System.Drawing.Size(51, 14)
        Me.LabelField5.TabIndex = 462
        Me.LabelField5.Text = "Customer"
        '
        'DaysBox
        '
        Me.DaysBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' DaysBox runs from x 766 to 816, and LabelField7 starts at 823, which leaves a 7-pixel
        ' gap in that row.
        Me.DaysBox.Location = New System.Drawing.Point(766, 69)
        ' Capped at 5 typed characters. TextChanged runs on every keystroke and on every code
        ' assignment that changes the text, so changing Text inside that handler runs it again.
        Me.DaysBox.MaxLength = 5
        Me.DaysBox.Name = "DaysBox"
        Me.DaysBox.Size = New System.Drawing.Size(50, 21)
        Me.DaysBox.TabIndex = 12
        Me.DaysBox.Tag = ""
        Me.DaysBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelField6
        '
        Me.LabelField6.AutoSize = True
        Me.LabelField6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.LabelField6.Location = New System.Drawing.Point(695, 72)
        Me.LabelField6.Name = "LabelField6"
        Me.LabelField6.Size = New System.Drawing.Size(68, 14)
        Me.LabelField6.TabIndex = 460
        Me.LabelField6.Text = "Tgl. Pajak"
        '
        'DatePicker1
        '
        Me.DatePicker1.CustomFormat = "dd -MMMM-\'yy"
        ' Disabled, so the user can neither change nor focus this picker; its value changes only
        ' from code.
        Me.DatePicker1.Enabled = False
        Me.DatePicker1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' CustomFormat is used only while Format is Custom. This assignment is what makes the
        ' pattern set above visible; any other Format value would ignore it.
        Me.DatePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker1.Location = New System.Drawing.Point(885, 69)
        Me.DatePicker1.Name = "DatePicker1"
        Me.DatePicker1.Size = New System.Drawing.Size(94, 21)
        ' TabIndex 13 is never reached by Tab, because a disabled picker cannot take focus.
        Me.DatePicker1.TabIndex = 13
        '
        'LabelField7
        '
        Me.LabelField7.AutoSize = True
        Me.LabelField7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.LabelField7.Location = New System.Drawing.Point(823, 72)
        Me.LabelField7.Name = "LabelField7"
        Me.LabelField7.Size = New System.Drawing.Size(58, 14)
        Me.LabelField7.TabIndex = 459
        Me.LabelField7.Text = "Cetak Ke#"
        '
        'LabelField8
        '
        Me.LabelField8.AutoSize = True
        Me.LabelField8.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.LabelField8.Location = New System.Drawing.Point(534, 46)
        Me.LabelField8.Name = "LabelField8"
        Me.LabelField8.Size = New System.Drawing.Size(54, 14)
        Me.LabelField8.TabIndex = 454
        Me.LabelField8.Text = "Tgl. Inv."
        '
        '_startDatePicker
        '
        Me._startDatePicker.CustomFormat = "dd / MMMM / yyyy"
        Me._startDatePicker.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' As with DatePicker1, the custom pattern applies only because Format is set to Custom
        ' here.
        Me._startDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        ' _startDatePicker, CustomerBox and _endDatePicker share x 595 and width 94, at y 43, 18
        ' and 69.
        Me._startDatePicker.Location = New System.Drawing.Point(595, 43)
        Me._startDatePicker.Name = "_startDatePicker"
        Me._startDatePicker.Size = New System.Drawing.Size(94, 21)
        ' TabIndex 8 puts this picker right after CustomerBox (7) and before _endDatePicker (9) in
        ' the group's Tab sequence.
        Me._startDatePicker.TabIndex = 8
        '
        'CustomerBox
        '
        Me.CustomerBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerBox.Location = New System.Drawing.Point(595, 18)
        ' Typing is limited to 20 characters. DoubleClick and KeyDown here go to OnTabEnter and
        ' OnGridKeyDown respectively.
        Me.CustomerBox.MaxLength = 20
        Me.CustomerBox.Name = "CustomerBox"
        Me.CustomerBox.Size = New System.Drawing.Size(94, 21)
        Me.CustomerBox.TabIndex = 7
        Me.CustomerBox.Tag = ""
        ' CustomerBox is editable and a tab stop. It is the second control Tab reaches in this
        ' group, after the read-only TextBox6.
        Me.CustomerBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelField9
        '
        Me.LabelField9.AutoSize = True
        Me.LabelField9.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelField9.Location = New System.Drawing.Point(534, 21)
        Me.LabelField9.Name = "LabelField9"
        Me.LabelField9.Size = New System.Drawing.Size(46, 14)
        Me.LabelField9.TabIndex = 453
        Me.LabelField9.Text = "No.Inv."
        '
        'LabelField10
        '
        Me.LabelField10.AutoSize = True
        Me.LabelField10.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.LabelField10.Location = New System.Drawing.Point(534, 72)
        Me.LabelField10.Name = "LabelField10"
        Me.LabelField10.Size = New System.Drawing.Size(59, 14)
        Me.LabelField10.TabIndex = 455
        Me.LabelField10.Text = "Edar Satu"
        '
        '_endDatePicker
        '
        Me._endDatePicker.CustomFormat = "dd-MMMM-\'yy"
        Me._endDatePicker.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' _endDatePicker also needs Format Custom for its own pattern. Leaving a picker with an
        ' invalid date triggers its Validating handler only when focus moves away.
        Me._endDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._endDatePicker.Location = New System.Drawing.Point(595, 69)
        Me._endDatePicker.Name = "_endDatePicker"
        Me._endDatePicker.Size = New System.Drawing.Size(94, 21)
        Me._endDatePicker.TabIndex = 9
        '
        'LabelField11
        '
        Me.LabelField11.AutoSize = True
        Me.LabelField11.Font = New System.Drawing.Font("Lucida Fax", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' At (358, 24) this hidden label lies inside TextBox6, which covers x 245 to 527 and y 18
        ' to 39.
        Me.LabelField11.Location = New System.Drawing.Point(358, 24)
        Me.LabelField11.Name = "LabelField11"
        Me.LabelField11.Size = New System.Drawing.Size(49, 13)
        Me.LabelField11.TabIndex = 449
        Me.LabelField11.Text = "Kode SJ"
        ' Hidden label inside TextBox6's area, added before TextBox6, so it would draw in front if
        ' shown.
        Me.LabelField11.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.BlanchedAlmond
        ' In this method every read-only box sets a BackColor and no editable box does. A
        ' read-only TextBox without an explicit BackColor shows the system control color, so these
        ' assignments decide how read-only boxes look.
        Me.TextBox6.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(245, 18)
        Me.TextBox6.MaxLength = 100
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(282, 21)
        ' TextBox6 keeps the default TabStop, so although it is read-only it is the first control
        ' in this group that Tab reaches.
        Me.TextBox6.TabIndex = 4
        Me.TextBox6.Tag = ""
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.LemonChiffon
        Me.TextBox7.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(245, 41)
        ' Multiline and read-only with TabStop off. Its 500-character cap applies only to typing,
        ' which ReadOnly already prevents.
        Me.TextBox7.MaxLength = 500
        ' Multiline must be True for the height of 49 to take effect. A single-line TextBox sizes
        ' its height to its font and ignores a taller Size.
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        ' TextBox7 spans y 41 to 90, which leaves 4 pixels above ReferenceBox at y 94.
        Me.TextBox7.Size = New System.Drawing.Size(282, 49)
        Me.TextBox7.TabIndex = 5
        Me.TextBox7.TabStop = False
        Me.TextBox7.Tag = ""
        '
        'LabelField12
        '
        Me.LabelField12.AutoSize = True
        Me.LabelField12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelField12.Location = New System.Drawing.Point(162, 21)
        Me.LabelField12.Name = "LabelField12"
        Me.LabelField12.Size = New System.Drawing.Size(80, 14)
        Me.LabelField12.TabIndex = 448
        Me.LabelField12.Text = "Kode Invoicing"
        '
        'LabelField13
        '
        Me.LabelField13.AutoSize = True
        Me.LabelField13.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelField13.Location = New System.Drawing.Point(3, 97)
        Me.LabelField13.Name = "LabelField13"
        Me.LabelField13.Size = New System.Drawing.Size(54, 14)
        Me.LabelField13.TabIndex = 378
        Me.LabelField13.Text = "Mata Uang"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBox8.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(59, 94)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(100, 21)
        Me.TextBox8.TabIndex = 3
        ' TextBox8 is skipped by Tab and cannot be typed in. Its text reaches
        ' PrintDetailedReport's query only after code has set it.
        Me.TextBox8.TabStop = False
        Me.TextBox8.Tag = ""
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.FormattingEnabled = True
        ' Only one item, so SelectedIndex can be 0 or -1; typed text can still differ from the
        ' item.
        Me.CategoryCombo.Items.AddRange(New Object() {"1. Customer"})
        ' CategoryCombo keeps the default DropDown style, so its Text can be edited even though it
        ' offers a single item.
        Me.CategoryCombo.Location = New System.Drawing.Point(59, 43)
        Me.CategoryCombo.Name = "CategoryCombo"
        Me.CategoryCombo.Size = New System.Drawing.Size(100, 21)
        Me.CategoryCombo.TabIndex = 1
        Me.CategoryCombo.TabStop = False
        '
        'LabelField14
        '
        Me.LabelField14.AutoSize = True
        Me.LabelField14.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelField14.Location = New System.Drawing.Point(3, 46)
        Me.LabelField14.Name = "LabelField14"
        Me.LabelField14.Size = New System.Drawing.Size(43, 14)
        Me.LabelField14.TabIndex = 375
        Me.LabelField14.Text = "Jenis TS"
        '
        'LabelField15
        '
        Me.LabelField15.AutoSize = True
        Me.LabelField15.Font = New System.Drawing.Font("Papyrus", 9.0!)
        Me.LabelField15.Location = New System.Drawing.Point(3, 72)
        Me.LabelField15.Name = "LabelField15"
        Me.LabelField15.Size = New System.Drawing.Size(54, 14)
        Me.LabelField15.TabIndex = 376
        Me.LabelField15.Text = "Keterangan"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        ' Three fixed items, so index 0 to 2. SelectedIndexChanged fires as soon as the selection
        ' changes, including from code, while Validating fires only when focus leaves the combo,
        ' so the two handlers can run at different times for one choice.
        Me.ComboBox2.Items.AddRange(New Object() {"FTKPDN", "FTKPLN", "FTDBINCL"})
        Me.ComboBox2.Location = New System.Drawing.Point(59, 69)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox2.TabIndex = 2
        ' With TabStop False ComboBox2 is reached only by click or by code, yet its Validating
        ' handler still runs when it loses focus after a click.
        Me.ComboBox2.TabStop = False
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        ' No items at design time. SelectedIndex is -1 whenever nothing is selected, including
        ' while the list is empty.
        Me.ComboBox4.Location = New System.Drawing.Point(766, 18)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(213, 21)
        ' SelectedIndexChanged on ComboBox4 also fires when code clears a list that had a
        ' selection, because SelectedIndex then drops to -1.
        Me.ComboBox4.TabIndex = 10
        '
        'LabelField18
        '
        Me.LabelField18.AutoSize = True
        Me.LabelField18.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelField18.Location = New System.Drawing.Point(695, 21)
        Me.LabelField18.Name = "LabelField18"
        Me.LabelField18.Size = New System.Drawing.Size(52, 14)
        Me.LabelField18.TabIndex = 634
        Me.LabelField18.Text = "Term Of P"
        '
        '_codeLabel
        '
        Me._codeLabel.AutoSize = True
        Me._codeLabel.Font = New System.Drawing.Font("Papyrus", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' _codeLabel's location is relative to PanelContent, which sits at (4, 450), so on the
        ' form it appears at about (403, 486).
        Me._codeLabel.Location = New System.Drawing.Point(399, 36)
        ' The Name string differs from the field name. Lookups by key, such as Controls.Find or
        ' the ControlCollection string indexer, must use this Name, not _codeLabel.
        Me._codeLabel.Name = "tgl_jatuh_tempo"
        Me._codeLabel.Size = New System.Drawing.Size(99, 13)
        Me._codeLabel.TabIndex = 491
        Me._codeLabel.Text = "tgl_jatuh_tempo"
        ' Hidden. It sits in PanelContent in front of the docked GridSecondary, so if shown it
        ' covers part of the grid.
        Me._codeLabel.Visible = False
        '
        'GroupBoxDetails
        '
        Me.GroupBoxDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' Anchored top and right without left, so when the form widens this group keeps its
        ' distance from the right edge and keeps its size.
        Me.GroupBoxDetails.Controls.Add(Me.LabelField50)
        Me.GroupBoxDetails.Controls.Add(Me.ReportBox)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField27)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField28)
        Me.GroupBoxDetails.Controls.Add(Me.CountLabel)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField20)
        Me.GroupBoxDetails.Controls.Add(Me.NoteBox)
        Me.GroupBoxDetails.Controls.Add(Me.BrandBox)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField21)
        Me.GroupBoxDetails.Controls.Add(Me.TaxBox)
        Me.GroupBoxDetails.Controls.Add(Me.TextBox12)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField22)
        Me.GroupBoxDetails.Controls.Add(Me.ProfitBox)
        Me.GroupBoxDetails.Controls.Add(Me.TextBox14)
        Me.GroupBoxDetails.Controls.Add(Me.SubtotalBox)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField23)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField24)
        Me.GroupBoxDetails.Controls.Add(Me.RateBox)
        Me.GroupBoxDetails.Controls.Add(Me.TextBox17)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField25)
        Me.GroupBoxDetails.Controls.Add(Me.FinalBox)
        Me.GroupBoxDetails.Controls.Add(Me.LabelField26)
        Me.GroupBoxDetails.Controls.Add(Me.MarginBox)
        Me.GroupBoxDetails.Controls.Add(Me.CodeBox)
        ' This font call omits style and unit, so it means Regular in points, the same as the
        ' longer calls elsewhere.
        Me.GroupBoxDetails.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        ' GroupBoxDetails spans x 531 to 990 and y 291 to 444. _itemsGrid ends at y 289 (130 +
        ' 159), 2 pixels above it.
        Me.GroupBoxDetails.Location = New System.Drawing.Point(531, 291)
        Me.GroupBoxDetails.Name = "GroupBoxDetails"
        Me.GroupBoxDetails.Size = New System.Drawing.Size(459, 153)
        ' TabIndex 9 puts this group after GroupBoxFilter (8). Inside it, Tab reaches CodeBox (0),
        ' FinalBox (2), RateBox (3), TextBox14 (11) and ReportBox (723), and skips the boxes with
        ' TabStop False.
        Me.GroupBoxDetails.TabIndex = 9
        Me.GroupBoxDetails.TabStop = False
        Me.GroupBoxDetails.Text = "Harga"
        '
        'LabelField50
        '
        Me.LabelField50.AutoSize = True
        Me.LabelField50.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelField50.Location = New System.Drawing.Point(3, 105)
        Me.LabelField50.Name = "LabelField50"
        Me.LabelField50.Size = New System.Drawing.Size(81, 14)
        Me.LabelField50.TabIndex = 724
        Me.LabelField50.Text = "Keterangan lain"
        '
        'ReportBox
        '
        Me.ReportBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportBox.Location = New System.Drawing.Point(6, 121)
        Me.ReportBox.MaxLength = 200
        Me.ReportBox.Name = "ReportBox"
        ' ReportBox ends at x 251, in line with FinalBox (181 + 70) and one pixel past CodeBox (68
        ' + 182).
        Me.ReportBox.Size = New System.Drawing.Size(245, 21)
        Me.ReportBox.TabIndex = 723
        Me.ReportBox.Tag = ""
        '
        'LabelField27
        '
        Me.LabelField27.AutoSize = True
        Me.LabelField27.Font = New System.Drawing.Font("Papyrus", 9.0!)
        Me.LabelField27.Location = New System.Drawing.Point(2, 48)
        Me.LabelField27.Name = "LabelField27"
        Me.LabelField27.Size = New System.Drawing.Size(52, 14)
        Me.LabelField27.TabIndex = 722
        Me.LabelField27.Text = "Tgl. Muat"
        '
        'LabelField28
        '
        Me.LabelField28.AutoSize = True
        Me.LabelField28.Font = New System.Drawing.Font("Papyrus", 9.0!)
        Me.LabelField28.Location = New System.Drawing.Point(3, 24)
        Me.LabelField28.Name = "LabelField28"
        Me.LabelField28.Size = New System.Drawing.Size(59, 14)
        Me.LabelField28.TabIndex = 721
        Me.LabelField28.Text = "No. Rit"
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.CountLabel.Font = New System.Drawing.Font("Trebuchet MS", 8.25!)
        ' At (94, 23) this label lies inside CodeBox, which spans x 68 to 250 and y 21 to 42.
        Me.CountLabel.Location = New System.Drawing.Point(94, 23)
        ' The Name differs from the field name, so string lookups must use this Name, not
        ' CountLabel. This label is hidden and added before CodeBox, which it overlaps.
        Me.CountLabel.Name = "kode_muatan"
        Me.CountLabel.Size = New System.Drawing.Size(81, 13)
        Me.CountLabel.TabIndex = 720
        Me.CountLabel.Text = "kode_muatan"
        Me.CountLabel.Visible = False
        '
        'LabelField20
        '
        Me.LabelField20.AutoSize = True
        Me.LabelField20.Font = New System.Drawing.Font("Lucida Fax", 8.25!)
        ' LabelField20 at (200, 25) also falls inside CodeBox's area, next to CountLabel.
        Me.LabelField20.Location = New System.Drawing.Point(200, 25)
        Me.LabelField20.Name = "LabelField20"
        Me.LabelField20.Size = New System.Drawing.Size(36, 13)
        Me.LabelField20.TabIndex = 719
        Me.LabelField20.Text = "titipan"
        ' Hidden and added before CodeBox, which it overlaps, so it would draw over that box if
        ' shown.
        Me.LabelField20.Visible = False
        '
        'NoteBox
        '
        Me.NoteBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.NoteBox.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' NoteBox spans y 46 to 93, leaving 4 pixels above FinalBox and LabelField26 at y 97 and
        ' 100.
        Me.NoteBox.Location = New System.Drawing.Point(68, 46)
        Me.NoteBox.MaxLength = 500
        Me.NoteBox.Multiline = True
        Me.NoteBox.Name = "NoteBox"
        Me.NoteBox.ReadOnly = True
        Me.NoteBox.Size = New System.Drawing.Size(182, 47)
        Me.NoteBox.TabIndex = 1
        Me.NoteBox.TabStop = False
        Me.NoteBox.Tag = ""
        '
        'BrandBox
        '
        Me.BrandBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.BrandBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The right part of this group has rows at y 21, 46, 71, 96 and 121, 25 pixels apart.
        ' 40-pixel boxes sit at x 332 and 75-pixel boxes at x 376, so the right edge is 451, 8
        ' pixels inside the group.
        Me.BrandBox.Location = New System.Drawing.Point(332, 96)
        ' ReadOnly already stops typed characters, yet KeyPress is still raised, so
        ' OnDecimalKeyPress runs for this box too.
        Me.BrandBox.MaxLength = 5
        Me.BrandBox.Name = "BrandBox"
        Me.BrandBox.ReadOnly = True
        Me.BrandBox.Size = New System.Drawing.Size(40, 21)
        Me.BrandBox.TabIndex = 9
        Me.BrandBox.TabStop = False
        Me.BrandBox.Tag = ""
        Me.BrandBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelField21
        '
        Me.LabelField21.AutoSize = True
        Me.LabelField21.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelField21.Location = New System.Drawing.Point(260, 99)
        Me.LabelField21.Name = "LabelField21"
        Me.LabelField21.Size = New System.Drawing.Size(69, 14)
        Me.LabelField21.TabIndex = 718
        Me.LabelField21.Text = "JML Ritase"
        '
        'TaxBox
        '
        Me.TaxBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TaxBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxBox.Location = New System.Drawing.Point(376, 96)
        ' Amount boxes take 12 typed characters. Twelve digits reach 999,999,999,999, beyond a
        ' 32-bit Integer's 2,147,483,647, which ten digits can already exceed, so parsing these
        ' into Integer can overflow.
        Me.TaxBox.MaxLength = 12
        Me.TaxBox.Name = "TaxBox"
        Me.TaxBox.ReadOnly = True
        Me.TaxBox.Size = New System.Drawing.Size(75, 21)
        Me.TaxBox.TabIndex = 10
        Me.TaxBox.TabStop = False
        Me.TaxBox.Tag = ""
        Me.TaxBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBox12.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' TextBox12 is one of the read-only 5-character boxes in the x 332 column, paired with
        ' ProfitBox at the same y.
        Me.TextBox12.Location = New System.Drawing.Point(332, 71)
        Me.TextBox12.MaxLength = 5
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(40, 21)
        Me.TextBox12.TabIndex = 7
        Me.TextBox12.TabStop = False
        Me.TextBox12.Tag = ""
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelField22
        '
        Me.LabelField22.AutoSize = True
        Me.LabelField22.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelField22.Location = New System.Drawing.Point(260, 74)
        Me.LabelField22.Name = "LabelField22"
        Me.LabelField22.Size = New System.Drawing.Size(44, 14)
        Me.LabelField22.TabIndex = 717
        Me.LabelField22.Text = "VOLUME"
        '
        'ProfitBox
        '
        Me.ProfitBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ProfitBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfitBox.Location = New System.Drawing.Point(376, 71)
        Me.ProfitBox.MaxLength = 12
        Me.ProfitBox.Name = "ProfitBox"
        Me.ProfitBox.ReadOnly = True
        Me.ProfitBox.Size = New System.Drawing.Size(75, 21)
        Me.ProfitBox.TabIndex = 8
        Me.ProfitBox.TabStop = False
        Me.ProfitBox.Tag = ""
        ' Right alignment is used on the amount boxes here and centring on the short count boxes,
        ' matching how the grid aligns its numeric columns.
        Me.ProfitBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Editable, unlike its read-only neighbours. Its Validating handler receives
        ' CancelEventArgs, and setting Cancel keeps focus in this box.
        Me.TextBox14.Location = New System.Drawing.Point(376, 121)
        Me.TextBox14.MaxLength = 12
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(75, 21)
        Me.TextBox14.TabIndex = 11
        Me.TextBox14.Tag = ""
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SubtotalBox
        '
        Me.SubtotalBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.SubtotalBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' SubtotalBox heads the right column at y 21, paired with RateBox to its left. It is
        ' read-only and skipped by Tab.
        Me.SubtotalBox.Location = New System.Drawing.Point(376, 21)
        Me.SubtotalBox.MaxLength = 12
        Me.SubtotalBox.Name = "SubtotalBox"
        Me.SubtotalBox.ReadOnly = True
        Me.SubtotalBox.Size = New System.Drawing.Size(75, 21)
        Me.SubtotalBox.TabIndex = 4
        Me.SubtotalBox.TabStop = False
        Me.SubtotalBox.Tag = ""
        Me.SubtotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelField23
        '
        Me.LabelField23.AutoSize = True
        Me.LabelField23.Font = New System.Drawing.Font("Papyrus", 9.0!)
        Me.LabelField23.Location = New System.Drawing.Point(260, 24)
        Me.LabelField23.Name = "LabelField23"
        Me.LabelField23.Size = New System.Drawing.Size(55, 14)
        Me.LabelField23.TabIndex = 714
        Me.LabelField23.Text = "Tarif/S.tan"
        '
        'LabelField24
        '
        Me.LabelField24.AutoSize = True
        Me.LabelField24.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelField24.Location = New System.Drawing.Point(260, 124)
        Me.LabelField24.Name = "LabelField24"
        Me.LabelField24.Size = New System.Drawing.Size(54, 14)
        Me.LabelField24.TabIndex = 716
        Me.LabelField24.Text = "Total Nota"
        '
        'RateBox
        '
        Me.RateBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateBox.Location = New System.Drawing.Point(332, 21)
        ' Editable and limited to 5 typed characters. It shares its Validating handler with
        ' FinalBox, so that handler must not assume which box raised it.
        Me.RateBox.MaxLength = 5
        Me.RateBox.Name = "RateBox"
        ' RateBox and FinalBox are the only editable boxes in the upper rows of this group. Both
        ' run OnSubtotalsValidating when focus leaves them.
        Me.RateBox.Size = New System.Drawing.Size(40, 21)
        Me.RateBox.TabIndex = 3
        Me.RateBox.Tag = ""
        Me.RateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBox17.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(332, 46)
        Me.TextBox17.MaxLength = 5
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(40, 21)
        Me.TextBox17.TabIndex = 5
        Me.TextBox17.TabStop = False
        Me.TextBox17.Tag = ""
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelField25
        '
        Me.LabelField25.AutoSize = True
        Me.LabelField25.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelField25.Location = New System.Drawing.Point(260, 51)
        Me.LabelField25.Name = "LabelField25"
        Me.LabelField25.Size = New System.Drawing.Size(60, 14)
        Me.LabelField25.TabIndex = 715
        Me.LabelField25.Text = "TOTAL TRIP"
        '
        'FinalBox
        '
        Me.FinalBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Editable. It shares OnSubtotalsValidating with RateBox, so sender tells the handler
        ' which value was left.
        Me.FinalBox.Location = New System.Drawing.Point(181, 97)
        Me.FinalBox.MaxLength = 12
        Me.FinalBox.Name = "FinalBox"
        Me.FinalBox.Size = New System.Drawing.Size(70, 21)
        Me.FinalBox.TabIndex = 2
        ' FinalBox is the first stop in this group after CodeBox, because its TabIndex is 2.
        Me.FinalBox.Tag = ""
        Me.FinalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelField26
        '
        Me.LabelField26.AutoSize = True
        Me.LabelField26.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelField26.Location = New System.Drawing.Point(115, 100)
        Me.LabelField26.Name = "LabelField26"
        Me.LabelField26.Size = New System.Drawing.Size(63, 14)
        Me.LabelField26.TabIndex = 713
        Me.LabelField26.Text = "Harga Dasar"
        '
        'MarginBox
        '
        Me.MarginBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.MarginBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginBox.Location = New System.Drawing.Point(376, 46)
        Me.MarginBox.MaxLength = 12
        Me.MarginBox.Name = "MarginBox"
        Me.MarginBox.ReadOnly = True
        Me.MarginBox.Size = New System.Drawing.Size(75, 21)
        Me.MarginBox.TabIndex = 6
        Me.MarginBox.TabStop = False
        Me.MarginBox.Tag = ""
        ' MarginBox sits between SubtotalBox and ProfitBox in the right column. Like them it is
        ' read-only and filled only from code.
        Me.MarginBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CodeBox
        '
        Me.CodeBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CodeBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.Location = New System.Drawing.Point(68, 21)
        Me.CodeBox.MaxLength = 100
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.ReadOnly = True
        Me.CodeBox.Size = New System.Drawing.Size(182, 21)
        ' CodeBox has TabIndex 0 and keeps its default TabStop, so although it is read-only it is
        ' the first control Tab reaches in this group.
        Me.CodeBox.TabIndex = 0
        Me.CodeBox.Tag = ""
        '
        'LabelField37
        '
        Me.LabelField37.AutoSize = True
        Me.LabelField37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Because LabelField37 is parented to GroupBoxFilter, (6, 27) is measured from that
        ' group's corner.
        Me.LabelField37.Location = New System.Drawing.Point(6, 27)
        Me.LabelField37.Name = "LabelField37"
        Me.LabelField37.Size = New System.Drawing.Size(73, 14)
        Me.LabelField37.TabIndex = 687
        Me.LabelField37.Text = "Tarif /sewa :"
        '
        'BaseBox
        '
        Me.BaseBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Editable first field of the payment group, with its own Validating handler,
        ' OnTotalsValidating.
        Me.BaseBox.Location = New System.Drawing.Point(127, 24)
        Me.BaseBox.MaxLength = 12
        Me.BaseBox.Name = "BaseBox"
        Me.BaseBox.Size = New System.Drawing.Size(75, 21)
        ' In GroupBoxFilter the Tab order is BaseBox (0), RatioBox (1), ExtraBox (2), ShareBox
        ' (3), FeeBox (4), DecimalBox (5) and GrandBox (6). The read-only ratio and share boxes
        ' and GrandBox are included, because none of them sets TabStop False.
        Me.BaseBox.TabIndex = 0
        Me.BaseBox.Tag = ""
        Me.BaseBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DecimalBox
        '
        Me.DecimalBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' DecimalBox, FeeBox and ExtraBox all use OnGrandValidating, so that handler runs after
        ' whichever of the three the user leaves.
        Me.DecimalBox.Location = New System.Drawing.Point(127, 97)
        Me.DecimalBox.MaxLength = 12
        Me.DecimalBox.Name = "DecimalBox"
        ' The inputs in this group start at x 127 with width 75 and end at 202, 7 pixels inside
        ' the 209-pixel group.
        Me.DecimalBox.Size = New System.Drawing.Size(75, 21)
        Me.DecimalBox.TabIndex = 5
        Me.DecimalBox.Tag = ""
        Me.DecimalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FeeBox
        '
        Me.FeeBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FeeBox.Location = New System.Drawing.Point(127, 72)
        Me.FeeBox.MaxLength = 12
        Me.FeeBox.Name = "FeeBox"
        Me.FeeBox.Size = New System.Drawing.Size(75, 21)
        Me.FeeBox.TabIndex = 4
        Me.FeeBox.Tag = ""
        Me.FeeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ShareBox
        '
        Me.ShareBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ShareBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' ShareBox ends at x 123 (83 + 40), 4 pixels before FeeBox at 127, which shares its row.
        Me.ShareBox.Location = New System.Drawing.Point(83, 72)
        Me.ShareBox.MaxLength = 5
        Me.ShareBox.Name = "ShareBox"
        ' Read-only but still a tab stop, since TabStop keeps its default. Tab can focus it, and
        ' OnFeeValidating runs when focus leaves. RatioBox behaves the same way with
        ' OnRatioValidating.
        Me.ShareBox.ReadOnly = True
        Me.ShareBox.Size = New System.Drawing.Size(40, 21)
        Me.ShareBox.TabIndex = 3
        Me.ShareBox.Tag = ""
        Me.ShareBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ExtraBox
        '
        Me.ExtraBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraBox.Location = New System.Drawing.Point(127, 48)
        Me.ExtraBox.MaxLength = 12
        Me.ExtraBox.Name = "ExtraBox"
        Me.ExtraBox.Size = New System.Drawing.Size(75, 21)
        Me.ExtraBox.TabIndex = 2
        Me.ExtraBox.Tag = ""
        Me.ExtraBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RatioBox
        '
        Me.RatioBox.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.RatioBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' RatioBox sits beside ExtraBox at y 48 in the same way as ShareBox beside FeeBox.
        Me.RatioBox.Location = New System.Drawing.Point(83, 48)
        Me.RatioBox.MaxLength = 5
        Me.RatioBox.Name = "RatioBox"
        Me.RatioBox.ReadOnly = True
        Me.RatioBox.Size = New System.Drawing.Size(40, 21)
        Me.RatioBox.TabIndex = 1
        Me.RatioBox.Tag = ""
        Me.RatioBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GrandBox
        '
        Me.GrandBox.BackColor = System.Drawing.Color.PaleGreen
        Me.GrandBox.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' GrandBox is the last row of the group, at y 122, and ends at 143, 7 pixels above the
        ' group's bottom edge at 150.
        Me.GrandBox.Location = New System.Drawing.Point(127, 122)
        Me.GrandBox.MaxLength = 12
        Me.GrandBox.Name = "GrandBox"
        ' Read-only and a tab stop, with only a KeyPress handler; its value comes from code.
        Me.GrandBox.ReadOnly = True
        Me.GrandBox.Size = New System.Drawing.Size(75, 21)
        Me.GrandBox.TabIndex = 6
        Me.GrandBox.Tag = ""
        Me.GrandBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelField29
        '
        Me.LabelField29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ' Bottom-left anchoring keeps this row of controls at a fixed distance from the bottom
        ' edge when the form is maximized, while the right-anchored groups above move sideways.
        Me.LabelField29.AutoSize = True
        Me.LabelField29.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The labels along y 593 sit just above their inputs at y 609: x 424 over DatePicker5
        ' (426), 504 over DatePicker4 (506), 582 over ComboBox5 (585), 666 over TextBox29 (668)
        ' and 758 over TextBox28 (761).
        Me.LabelField29.Location = New System.Drawing.Point(582, 593)
        Me.LabelField29.Name = "LabelField29"
        Me.LabelField29.Size = New System.Drawing.Size(54, 13)
        Me.LabelField29.TabIndex = 558
        Me.LabelField29.Text = "KeteranganS"
        '
        'LabelField30
        '
        Me.LabelField30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ' AutoSize is off, so the 50x33 box and MiddleRight alignment apply. It ends at x 905, 5
        ' pixels left of Button1.
        Me.LabelField30.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField30.ForeColor = System.Drawing.Color.Maroon
        Me.LabelField30.Location = New System.Drawing.Point(855, 597)
        Me.LabelField30.Name = "LabelField30"
        Me.LabelField30.Size = New System.Drawing.Size(50, 33)
        Me.LabelField30.TabIndex = 557
        Me.LabelField30.Text = "TOTAL"
        Me.LabelField30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelField31
        '
        Me.LabelField31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelField31.AutoSize = True
        Me.LabelField31.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Like the other labels in this bottom row, LabelField31 is anchored bottom and left, so
        ' it moves together with the box it describes.
        Me.LabelField31.Location = New System.Drawing.Point(758, 593)
        Me.LabelField31.Name = "LabelField31"
        Me.LabelField31.Size = New System.Drawing.Size(60, 13)
        Me.LabelField31.TabIndex = 556
        Me.LabelField31.Text = "DPP Lainnya"
        '
        'LabelField32
        '
        Me.LabelField32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelField32.AutoSize = True
        Me.LabelField32.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField32.Location = New System.Drawing.Point(666, 593)
        Me.LabelField32.Name = "LabelField32"
        Me.LabelField32.Size = New System.Drawing.Size(74, 13)
        Me.LabelField32.TabIndex = 555
        Me.LabelField32.Text = "Tipe Perhitungan"
        '
        'LabelField33
        '
        Me.LabelField33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelField33.AutoSize = True
        Me.LabelField33.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField33.Location = New System.Drawing.Point(504, 593)
        Me.LabelField33.Name = "LabelField33"
        Me.LabelField33.Size = New System.Drawing.Size(20, 13)
        Me.LabelField33.TabIndex = 554
        Me.LabelField33.Text = "PPN"
        '
        'LabelField34
        '
        Me.LabelField34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelField34.AutoSize = True
        Me.LabelField34.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField34.Location = New System.Drawing.Point(424, 593)
        Me.LabelField34.Name = "LabelField34"
        Me.LabelField34.Size = New System.Drawing.Size(36, 13)
        Me.LabelField34.TabIndex = 553
        Me.LabelField34.Text = "Pajak"
        '
        'TextBox28
        '
        Me.TextBox28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox28.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' TextBox28 spans x 761 to 849 and TextBox29 spans x 668 to 756, so the two search boxes
        ' sit 5 pixels apart.
        Me.TextBox28.Location = New System.Drawing.Point(761, 609)
        ' TextChanged on this box and TextBox29 runs OnSearchChanged on every keystroke and on
        ' every code change of the text.
        Me.TextBox28.MaxLength = 20
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(88, 21)
        Me.TextBox28.TabIndex = 19
        ' TextBox28 has a TextChanged handler but, unlike TextBox29, no KeyPress filter, so any
        ' character can be typed into it.
        Me.TextBox28.Tag = ""
        '
        'TextBox29
        '
        Me.TextBox29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox29.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(668, 609)
        Me.TextBox29.MaxLength = 20
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(88, 21)
        Me.TextBox29.TabIndex = 18
        Me.TextBox29.Tag = ""
        '
        'DatePicker4
        '
        Me.DatePicker4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ' Shows only year and month, but Value still holds a day and time of day; code reading
        ' Value gets those too. DatePicker5 uses the same format.
        Me.DatePicker4.CustomFormat = "yyyy / MM"
        Me.DatePicker4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        ' DatePicker5 and DatePicker4 span x 426 to 502 and 506 to 582. DatePicker5 comes first in
        ' Tab order with 15, then DatePicker4 with 16.
        Me.DatePicker4.Location = New System.Drawing.Point(506, 609)
        Me.DatePicker4.Name = "DatePicker4"
        Me.DatePicker4.Size = New System.Drawing.Size(76, 21)
        Me.DatePicker4.TabIndex = 16
        '
        'DatePicker5
        '
        Me.DatePicker5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DatePicker5.CustomFormat = "yyyy / MM"
        Me.DatePicker5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker5.Location = New System.Drawing.Point(426, 609)
        Me.DatePicker5.Name = "DatePicker5"
        Me.DatePicker5.Size = New System.Drawing.Size(76, 21)
        Me.DatePicker5.TabIndex = 15
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        ' Five fixed items, index 0 to 4. Code that reads SelectedIndex depends on this order.
        Me.ComboBox5.Items.AddRange(New Object() {"Pajak Satu", "Pajak Net", "Semi Net", "Pajak Gross", "Semi Gross"})
        ' ComboBox5 spans x 585 to 665. With TabIndex 17 it follows the two pickers and comes
        ' before the search boxes.
        Me.ComboBox5.Location = New System.Drawing.Point(585, 609)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(80, 21)
        Me.ComboBox5.TabIndex = 17
        ' Tag holds a message the combo never displays itself; it appears only where code reads
        ' Tag.
        Me.ComboBox5.Tag = "Silahkan Pilih Tipe perhitungan"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ' Button.DialogResult is copied to the form before Click is raised. When the form is shown
        ' modally, it then closes with Cancel after OnFilterChanged returns, unless that handler
        ' sets the form's DialogResult back to None.
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' GetObject returns Nothing when the key is absent from the resources, so a missing entry
        ' leaves the button without an image rather than failing.
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        ' Button1 spans x 910 to 989 and y 598 to 631. That puts it one pixel above the other
        ' buttons, which start at y 599.
        Me.Button1.Location = New System.Drawing.Point(910, 598)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 33)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "Keluar"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        ' UseVisualStyleBackColor True lets each button paint the themed background when visual
        ' styles are on, instead of a flat BackColor.
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ' Same Cancel closing as Button1 when shown modally. Because CausesValidation keeps its
        ' default, a Validating handler that cancels on the focused box keeps focus there, and
        ' this click does not take effect.
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(ImageResources.Delete, System.Drawing.Image)
        ' The bottom-left buttons sit 4 pixels apart: Button7 from 4 to 61, Button6 from 65 to
        ' 122, Button5 from 126 to 190, Button4 from 194 to 269, AddButton from 273 to 348 and
        ' Button2 from 352 to 419.
        Me.Button2.Location = New System.Drawing.Point(352, 599)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 31)
        ' Across the form, Tab visits Button6 (10), Button5 (11), Button4 (12), AddButton (13) and
        ' Button2 (14) after the two groups, and Button1 (20) last.
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Batal"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Click on this button is wired to OnCancelClick further down.
        Me.AddButton.Image = CType(ImageResources.Save_32, System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(273, 599)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(75, 31)
        Me.AddButton.TabIndex = 13
        Me.AddButton.Text = "Simpan"
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        ' Which handler a button runs is fixed only by the AddHandler list at the end of this
        ' method. Captions and images set here play no part in it.
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(ImageResources.Help16, System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(194, 599)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 31)
        Me.Button4.TabIndex = 12
        Me.Button4.Text = "Bantuan"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(ImageResources.Printer_16, System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(126, 599)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 31)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Cetak"
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(ImageResources.Stop_16, System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(65, 599)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 31)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = "Hapus"
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button7.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(ImageResources.FileNew, System.Drawing.Image)
        ' Button7 is the only button that also sets ImageAlign. The others rely on
        ' TextImageRelation alone to place the image before the text.
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(4, 599)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(57, 31)
        ' With TabIndex 0 at form level, Button7 is the first control in Tab order, so it takes
        ' focus when the form is activated unless a handler moves focus first.
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "Baru"
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBoxFilter
        '
        Me.GroupBoxFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' LabelField37 is created among the pricing fields but lives in this group. The parent is
        ' set by this Controls.Add, not by where the control is configured.
        Me.GroupBoxFilter.Controls.Add(Me.LabelField37)
        Me.GroupBoxFilter.Controls.Add(Me.LabelField39)
        Me.GroupBoxFilter.Controls.Add(Me.LabelField38)
        Me.GroupBoxFilter.Controls.Add(Me.FeeBox)
        Me.GroupBoxFilter.Controls.Add(Me.RatioBox)
        Me.GroupBoxFilter.Controls.Add(Me.ExtraBox)
        Me.GroupBoxFilter.Controls.Add(Me.ShareBox)
        Me.GroupBoxFilter.Controls.Add(Me.LabelField35)
        Me.GroupBoxFilter.Controls.Add(Me.DetailLabel)
        Me.GroupBoxFilter.Controls.Add(Me.DecimalBox)
        Me.GroupBoxFilter.Controls.Add(Me.GrandBox)
        Me.GroupBoxFilter.Controls.Add(Me.BaseBox)
        Me.GroupBoxFilter.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        ' GroupBoxFilter spans x 316 to 525 and y 294 to 444, so it ends at the same bottom edge
        ' as GroupBoxDetails and 6 pixels to its left. Both are anchored top and right, so they
        ' move sideways together when the form widens.
        Me.GroupBoxFilter.Location = New System.Drawing.Point(316, 294)
        Me.GroupBoxFilter.Name = "GroupBoxFilter"
        Me.GroupBoxFilter.Size = New System.Drawing.Size(209, 150)
        ' TabIndex 8 puts this group just before GroupBoxDetails (9). _itemsGrid at 7 is skipped
        ' because it is not a tab stop.
        Me.GroupBoxFilter.TabIndex = 8
        Me.GroupBoxFilter.TabStop = False
        Me.GroupBoxFilter.Text = "Total Bayar"
        '
        'LabelField39
        '
        Me.LabelField39.AutoSize = True
        Me.LabelField39.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField39.Location = New System.Drawing.Point(6, 125)
        Me.LabelField39.Name = "LabelField39"
        Me.LabelField39.Size = New System.Drawing.Size(50, 14)
        Me.LabelField39.TabIndex = 538
        ' The labels in this group are AutoSize except LabelField35 and DetailLabel. Only those
        ' two clip longer text.
        Me.LabelField39.Text = "Keterangan"
        '
        'LabelField38
        '
        Me.LabelField38.AutoSize = True
        Me.LabelField38.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField38.Location = New System.Drawing.Point(6, 100)
        Me.LabelField38.Name = "LabelField38"
        Me.LabelField38.Size = New System.Drawing.Size(58, 14)
        Me.LabelField38.TabIndex = 537
        Me.LabelField38.Text = "Nilai Bayar"
        '
        'LabelField35
        '
        Me.LabelField35.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' AutoSize is off for this label and DetailLabel, so text longer than 50 pixels is
        ' clipped.
        Me.LabelField35.Location = New System.Drawing.Point(6, 51)
        Me.LabelField35.Name = "LabelField35"
        Me.LabelField35.Size = New System.Drawing.Size(50, 14)
        Me.LabelField35.TabIndex = 535
        Me.LabelField35.Text = "Disetujui"
        '
        'DetailLabel
        '
        Me.DetailLabel.Font = New System.Drawing.Font("Papyrus", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel.Location = New System.Drawing.Point(6, 75)
        Me.DetailLabel.Name = "DetailLabel"
        Me.DetailLabel.Size = New System.Drawing.Size(50, 14)
        Me.DetailLabel.TabIndex = 536
        Me.DetailLabel.Text = "Dicek"
        '
        '_itemsGrid
        '
        Me._itemsGrid.AllowUserToAddRows = False
        ' AllowUserToDeleteRows False stops the Delete key from removing rows. Rows then change
        ' only through code such as LoadItems and AppendItems.
        Me._itemsGrid.AllowUserToDeleteRows = False
        Me._itemsGrid.AllowUserToResizeRows = False
        ' The alternating style wins over RowsDefaultCellStyle on every other row, and both win
        ' over each column's DefaultCellStyle. Because neither row style sets Alignment, the
        ' column alignments still show through; adding Alignment there would override all of them.
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me._itemsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        ' Anchored top, left and right, the grid widens with the form but keeps its height of 159.
        ' Only PanelContent below grows in height.
        Me._itemsGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._itemsGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        ' Column DefaultCellStyle does not reach the header cells; these come only from this
        ' style. WrapMode True, together with AutoSize header height below, lets long header text
        ' grow the header row instead of being cut.
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        ' With EnableHeadersVisualStyles left at its default, the header BackColor and ForeColor
        ' here give way to the theme whenever visual styles are on. The font, alignment and
        ' wrapping still apply.
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Cambria Math", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me._itemsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        ' With header height on AutoSize, the user cannot drag the header row taller or shorter.
        ' Its height follows the tallest wrapped caption.
        Me._itemsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        ' This array fixes column indexes: Column1 is 0, CheckColumn is 1, and from there ColumnN
        ' sits at index N, up to Column27 at 27. That makes 28 columns, and code using indexes
        ' breaks if the order changes.
        Me._itemsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.CheckColumn, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27})
        ' Right-clicking anywhere in the grid opens ContextMenuSecondary. A right-click does not
        ' move the current row, so the menu handlers act on the row already current.
        Me._itemsGrid.ContextMenuStrip = Me.ContextMenuSecondary
        Me._itemsGrid.Location = New System.Drawing.Point(4, 130)
        Me._itemsGrid.Name = "_itemsGrid"
        ' A 21-pixel row header is kept visible. In the default selection mode, clicking it
        ' selects the whole row.
        Me._itemsGrid.RowHeadersWidth = 21
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        ' Row text is 6.75 points, smaller than the 8.25-point headers.
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._itemsGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        ' At 985 by 159 the grid spans x 4 to 989 and y 130 to 289, one pixel narrower than
        ' GroupBoxMain above it.
        Me._itemsGrid.Size = New System.Drawing.Size(985, 159)
        ' TabStop False keeps Tab away, but a click still focuses the grid, and its Validating
        ' handler then runs when focus leaves.
        Me._itemsGrid.TabIndex = 7
        Me._itemsGrid.TabStop = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Kode Barang"
        ' Hidden columns still hold values and keep their index, so hiding one never shifts the
        ' others.
        Me.Column1.MaxInputLength = 5
        Me.Column1.Name = "Column1"
        ' ReadOnly on most columns leaves only CheckColumn, Column24 and Column25 editable by the
        ' user. Values in the other columns change only from code.
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'CheckColumn
        '
        Me.CheckColumn.HeaderText = "No"
        ' The Name is "No", not the field name, so Columns("No") finds this column and
        ' Columns("CheckColumn") does not.
        Me.CheckColumn.Name = "No"
        ' LoadItems and AppendItems set AutoSizeColumnsMode to DisplayedCells. The columns here
        ' leave AutoSizeMode unset and follow the grid's mode, so this width of 40 and the default
        ' widths hold only until the first load.
        Me.CheckColumn.Width = 40
        '
        'Column2
        '
        Me.Column2.HeaderText = "Kode Satuan"
        Me.Column2.MaxInputLength = 5
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        ' Ten of the 28 columns are hidden (Column1, 2, 3, 4, 6, 9, 11, 19, 20 and 21), so 18 are
        ' shown, CheckColumn included.
        Me.Column2.Visible = False
        '
        'Column3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "No. Surat Jalan"
        ' MaxInputLength limits only what is typed in an edit; on read-only columns it has no
        ' effect on values set by code.
        Me.Column3.MaxInputLength = 20
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Kode PO"
        Me.Column4.MaxInputLength = 5
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle5
        ' Column5 is the first visible text column, right after CheckColumn, because Column1 to
        ' Column4 are hidden or are CheckColumn itself.
        Me.Column5.HeaderText = "No. P. Order"
        Me.Column5.MaxInputLength = 20
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column6.HeaderText = "No. Bukti Terima"
        Me.Column6.MaxInputLength = 20
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column7.HeaderText = "Tgl. Pes."
        Me.Column7.MaxInputLength = 10
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column8.HeaderText = "No. Paket"
        Me.Column8.MaxInputLength = 20
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.HeaderText = "Kode Barang"
        Me.Column9.MaxInputLength = 5
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "Nama Barang"
        ' Column10 is visible and keeps the grid's default left alignment, as do the other columns
        ' without a style of their own.
        Me.Column10.MaxInputLength = 50
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.HeaderText = "Satuan"
        Me.Column11.MaxInputLength = 50
        ' The Name is "Satuan", so string lookups use that and not "Column11".
        Me.Column11.Name = "Satuan"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Gudang"
        Me.Column12.MaxInputLength = 50
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column13
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column13.HeaderText = "JT Kendaraan"
        Me.Column13.MaxInputLength = 10
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column14.HeaderText = "Pulang Kendaraan"
        Me.Column14.MaxInputLength = 10
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'Column15
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column15.HeaderText = "Lama Pesanan"
        Me.Column15.MaxInputLength = 10
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column16
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        ' From Column16 on, the amount columns align right so their figures line up by their last
        ' digit. The duration columns before them are centred.
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column16.HeaderText = "Tarif / Sewa"
        Me.Column16.MaxInputLength = 12
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'Column17
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column17.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column17.HeaderText = "Tarif / Satuan"
        Me.Column17.MaxInputLength = 12
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        '
        'Column18
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column18.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column18.HeaderText = "Jumlah"
        Me.Column18.MaxInputLength = 10
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'Column19
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column19.HeaderText = "Jumlah (Rp.)"
        Me.Column19.MaxInputLength = 10
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Visible = False
        '
        'Column20
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column20.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column20.HeaderText = "Diskon (%)"
        Me.Column20.MaxInputLength = 10
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        ' Column19 to Column21 are hidden but keep their styles, so showing one later brings back
        ' its alignment without further code.
        Me.Column20.Visible = False
        '
        'Column21
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column21.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column21.HeaderText = "Lama Sewa"
        Me.Column21.MaxInputLength = 10
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Visible = False
        '
        'Column22
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column22.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column22.HeaderText = "Tarif Muatan"
        Me.Column22.MaxInputLength = 10
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        '
        'Column23
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column23.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column23.HeaderText = "DPP"
        Me.Column23.MaxInputLength = 10
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        '
        'Column24
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column24.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column24.HeaderText = "DPP Lainnya"
        Me.Column24.MaxInputLength = 10
        ' Column24 and Column25 are the only text columns without ReadOnly. Editing them ends in
        ' CellEndEdit and UpdateTotals; MaxInputLength caps typing at 10 characters.
        Me.Column24.Name = "Column24"
        '
        'Column25
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column25.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column25.HeaderText = "Pajak"
        Me.Column25.MaxInputLength = 10
        ' Column25 keeps ReadOnly at its default False, like Column24. A value the user types
        ' there feeds UpdateTotals when the edit ends.
        Me.Column25.Name = "Column25"
        '
        'Column26
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column26.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column26.HeaderText = "PPN"
        Me.Column26.MaxInputLength = 10
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        '
        'Column27
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column27.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column27.HeaderText = "Total trip"
        Me.Column27.MaxInputLength = 12
        Me.Column27.Name = "Column27"
        ' Column27 is the last column, at index 27, and allows 12 typed characters where its
        ' neighbours allow 10, though it is read-only like them.
        Me.Column27.ReadOnly = True
        '
        'ContextMenuSecondary
        '
        Me.ContextMenuSecondary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem3, Me.MenuItem4})
        ' This menu is attached to _itemsGrid, not to GridSecondary.
        Me.ContextMenuSecondary.Name = "ContextMenuSecondary"
        ' The height of 48 fits two 22-pixel items (44) plus 4 pixels of frame.
        ' ContextMenuPrimary's 92 fits four items the same way.
        Me.ContextMenuSecondary.Size = New System.Drawing.Size(136, 48)
        '
        'MenuItem3
        '
        Me.MenuItem3.Name = "MenuItem3"
        ' MenuItem3's Click runs SelectAllRows, which ticks every row in _itemsGrid, whatever row
        ' was right-clicked.
        Me.MenuItem3.Size = New System.Drawing.Size(135, 22)
        Me.MenuItem3.Text = "Sisip Baris"
        '
        'MenuItem4
        '
        Me.MenuItem4.Name = "MenuItem4"
        ' MenuItem4's Click runs ClearRowSelection, which clears the tick on every row before
        ' totals are recalculated once.
        Me.MenuItem4.Size = New System.Drawing.Size(135, 22)
        Me.MenuItem4.Text = "Hapus Baris"
        '
        'GridSecondary
        '
        Me.GridSecondary.AllowUserToAddRows = False
        Me.GridSecondary.AllowUserToDeleteRows = False
        ' GridSecondary has the same three Allow flags as _itemsGrid, so it also has no blank new
        ' row and cannot lose rows through the keyboard.
        Me.GridSecondary.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Cornsilk
        Me.GridSecondary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridSecondary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        ' As with _itemsGrid, the header row height follows the wrapped captions and cannot be
        ' resized by the user.
        Me.GridSecondary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        ' GridSecondary uses ContextMenuPrimary; the two menus are not interchangeable between the
        ' grids.
        Me.GridSecondary.ContextMenuStrip = Me.ContextMenuPrimary
        ' Dock Fill overrides the Location and Size set here. The grid takes PanelContent's client
        ' area and resizes with the anchored panel.
        Me.GridSecondary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSecondary.Location = New System.Drawing.Point(0, 0)
        ' ReadOnly with single full-row selection: at most one whole row is selected and no cell
        ' enters edit mode. CellClick and CellDoubleClick also fire for header clicks with
        ' RowIndex -1, so their handlers see that value too.
        Me.GridSecondary.MultiSelect = False
        Me.GridSecondary.Name = "GridSecondary"
        Me.GridSecondary.ReadOnly = True
        ' GridSecondary's row headers are the same 21 pixels as _itemsGrid's.
        Me.GridSecondary.RowHeadersWidth = 21
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridSecondary.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.GridSecondary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        ' This size matches PanelContent's 986 by 140, but Dock Fill sizes the grid from the panel
        ' regardless of these numbers.
        Me.GridSecondary.Size = New System.Drawing.Size(986, 140)
        ' This TabIndex counts within PanelContent, whose own TabIndex of 722 places the whole
        ' panel after the form-level controls.
        Me.GridSecondary.TabIndex = 21
        '
        'ContextMenuPrimary
        '
        Me.ContextMenuPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem5, Me.MenuItem6})
        Me.ContextMenuPrimary.Name = "ContextMenuPrimary"
        ' The width of 222 leaves room for the longest caption. The items below are one pixel
        ' narrower, at 221.
        Me.ContextMenuPrimary.Size = New System.Drawing.Size(222, 92)
        '
        'MenuItem1
        '
        Me.MenuItem1.Name = "MenuItem1"
        Me.MenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.MenuItem1.Text = "Nilai Penyesuaian"
        '
        'MenuItem2
        '
        Me.MenuItem2.Name = "MenuItem2"
        Me.MenuItem2.Size = New System.Drawing.Size(221, 22)
        Me.MenuItem2.Text = "Piutang Perjalanan Yang Lalu"
        '
        'MenuItem5
        '
        Me.MenuItem5.Name = "MenuItem5"
        Me.MenuItem5.Size = New System.Drawing.Size(221, 22)
        Me.MenuItem5.Text = "Barang Perjalanan Yang Lalu"
        '
        'MenuItem6
        '
        Me.MenuItem6.Name = "MenuItem6"
        Me.MenuItem6.Size = New System.Drawing.Size(221, 22)
        Me.MenuItem6.Text = "ShortBag / Claim Damage"
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        ' Three fixed items, index 0 to 2; typed text can leave SelectedIndex at -1.
        Me.ComboBox6.Items.AddRange(New Object() {"Qty", "Qty (Kg)", "Qty (Sak)"})
        ' ComboBox6 is at x 110, as are TextBox30, TextBox31 and Button8, which forms a column of
        ' load settings left of GroupBoxFilter. Its right edge at 239 (110 + 129) matches
        ' ComboBox7's (189 + 50).
        Me.ComboBox6.Location = New System.Drawing.Point(110, 388)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(129, 21)
        ' The load settings are tabbed in the order TextBox30 (2), ComboBox7 (3), TextBox31 (4),
        ' ComboBox6 (5) and Button8 (6), all between GroupBoxMain (1) and the skipped _itemsGrid
        ' (7).
        Me.ComboBox6.TabIndex = 5
        '
        'LabelField40
        '
        Me.LabelField40.AutoSize = True
        Me.LabelField40.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.LabelField40.Location = New System.Drawing.Point(1, 391)
        Me.LabelField40.Name = "LabelField40"
        Me.LabelField40.Size = New System.Drawing.Size(83, 14)
        Me.LabelField40.TabIndex = 715
        Me.LabelField40.Text = "Satuan Berat :"
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(ImageResources.Show_16, System.Drawing.Image)
        ' Button8 spans y 414 to 445 and so ends one pixel below the two groups at 444, and 5
        ' pixels above PanelContent at 450.
        Me.Button8.Location = New System.Drawing.Point(110, 414)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(150, 31)
        Me.Button8.TabIndex = 6
        Me.Button8.Text = "Proses Data Barang"
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button8.UseVisualStyleBackColor = True
        '
        'LabelField41
        '
        Me.LabelField41.AutoSize = True
        Me.LabelField41.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField41.Location = New System.Drawing.Point(1, 342)
        Me.LabelField41.Name = "LabelField41"
        Me.LabelField41.Size = New System.Drawing.Size(103, 14)
        Me.LabelField41.TabIndex = 717
        Me.LabelField41.Text = "Berat Muatan Ttl:"
        '
        'TextBox30
        '
        Me.TextBox30.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' TextBox30 ends at x 185, 4 pixels before ComboBox7 at 189 on the same row.
        Me.TextBox30.Location = New System.Drawing.Point(110, 339)
        Me.TextBox30.MaxLength = 12
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(75, 21)
        Me.TextBox30.TabIndex = 2
        Me.TextBox30.Tag = ""
        ' Right alignment matches the other numeric boxes. LoadItems reads this value through Val,
        ' which takes a period as the decimal sign whatever the culture.
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox7
        '
        Me.ComboBox7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        ' Two fixed items; typed text can leave SelectedIndex at -1.
        Me.ComboBox7.Items.AddRange(New Object() {"Kg", "Sak"})
        Me.ComboBox7.Location = New System.Drawing.Point(189, 339)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(50, 21)
        ' ComboBox7 is one of the three inputs HandleSaveClick checks, and the first one it
        ' checks. Leaving it unselected blocks a load before ComboBox6 or TextBox6 are looked at.
        Me.ComboBox7.TabIndex = 3
        '
        'LabelField42
        '
        Me.LabelField42.AutoSize = True
        Me.LabelField42.Font = New System.Drawing.Font("Papyrus", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField42.Location = New System.Drawing.Point(1, 366)
        Me.LabelField42.Name = "LabelField42"
        Me.LabelField42.Size = New System.Drawing.Size(83, 14)
        Me.LabelField42.TabIndex = 720
        Me.LabelField42.Text = "Muatan Dikirim:"
        '
        'TextBox31
        '
        Me.TextBox31.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' TextBox31 is also read through Val, so a blank box multiplies the over-limit charge by
        ' 0.
        Me.TextBox31.Location = New System.Drawing.Point(110, 363)
        Me.TextBox31.MaxLength = 12
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(75, 21)
        Me.TextBox31.TabIndex = 4
        Me.TextBox31.Tag = ""
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelField43
        '
        Me.LabelField43.AutoSize = True
        Me.LabelField43.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' LabelField43 starts at x 186, one pixel after TextBox31 ends at 185.
        Me.LabelField43.Location = New System.Drawing.Point(186, 366)
        Me.LabelField43.Name = "LabelField43"
        Me.LabelField43.Size = New System.Drawing.Size(39, 14)
        Me.LabelField43.TabIndex = 721
        Me.LabelField43.Text = "Sisa : "
        '
        'PanelContent
        '
        Me.PanelContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' _codeLabel is added before the grid, so it is in front of the docked grid in z-order.
        Me.PanelContent.Controls.Add(Me._codeLabel)
        Me.PanelContent.Controls.Add(Me.GridSecondary)
        ' PanelContent spans y 450 to 590, leaving 8 to 9 pixels above the bottom buttons.
        ' Anchored on all four sides, it grows in both directions when the form is maximized.
        Me.PanelContent.Location = New System.Drawing.Point(4, 450)
        Me.PanelContent.Name = "PanelContent"
        Me.PanelContent.Size = New System.Drawing.Size(986, 140)
        Me.PanelContent.TabIndex = 722
        '
        'LabelField44
        '
        Me.LabelField44.AutoSize = True
        Me.LabelField44.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField44.ForeColor = System.Drawing.Color.Black
        ' LabelField44 ends at x 112 (1 + 111), two pixels past CountLabel2's start at 110.
        ' LabelField45 ends at 91, one pixel past LabelField47's start at 90.
        Me.LabelField44.Location = New System.Drawing.Point(1, 312)
        Me.LabelField44.Name = "LabelField44"
        Me.LabelField44.Size = New System.Drawing.Size(111, 13)
        Me.LabelField44.TabIndex = 726
        Me.LabelField44.Text = "Alat Angkutan Ttl.  :"
        '
        'LabelField45
        '
        Me.LabelField45.AutoSize = True
        Me.LabelField45.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField45.ForeColor = System.Drawing.Color.Black
        Me.LabelField45.Location = New System.Drawing.Point(2, 294)
        Me.LabelField45.Name = "LabelField45"
        Me.LabelField45.Size = New System.Drawing.Size(89, 13)
        Me.LabelField45.TabIndex = 725
        Me.LabelField45.Text = "Kapasitas Angkut :"
        '
        'CountLabel2
        '
        Me.CountLabel2.AutoSize = True
        ' AutoSize label with only 48 pixels before LabelField52. That label was added to the form
        ' earlier and sits in front, so longer text here runs under it. _averageLabel and
        ' LabelField51, at x 246, have 70 pixels before GroupBoxFilter, which sits behind them.
        Me.CountLabel2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel2.ForeColor = System.Drawing.Color.Black
        Me.CountLabel2.Location = New System.Drawing.Point(110, 312)
        Me.CountLabel2.Name = "CountLabel2"
        Me.CountLabel2.Size = New System.Drawing.Size(15, 13)
        Me.CountLabel2.TabIndex = 727
        ' "===" is only a placeholder until UpdateTotals first runs. Before that, CountLabel2
        ' shows no count.
        Me.CountLabel2.Text = "==="
        '
        'LabelField47
        '
        Me.LabelField47.AutoSize = True
        ' AutoSize with 96 pixels before LabelField49, which sits in front of it.
        Me.LabelField47.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField47.ForeColor = System.Drawing.Color.Black
        Me.LabelField47.Location = New System.Drawing.Point(90, 294)
        Me.LabelField47.Name = "LabelField47"
        Me.LabelField47.Size = New System.Drawing.Size(15, 13)
        Me.LabelField47.TabIndex = 728
        ' "[-]" stays until LoadItems or AppendItems writes a row count.
        Me.LabelField47.Text = "[-]"
        '
        '_averageLabel
        '
        Me._averageLabel.AutoSize = True
        Me._averageLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._averageLabel.ForeColor = System.Drawing.Color.Black
        Me._averageLabel.Location = New System.Drawing.Point(246, 294)
        Me._averageLabel.Name = "_averageLabel"
        Me._averageLabel.Size = New System.Drawing.Size(15, 13)
        Me._averageLabel.TabIndex = 730
        Me._averageLabel.Text = "==="
        '
        'LabelField49
        '
        Me.LabelField49.AutoSize = True
        Me.LabelField49.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField49.ForeColor = System.Drawing.Color.Black
        ' LabelField49 ends at x 248 (186 + 62), two pixels past _averageLabel's start at 246.
        ' _averageLabel was added to the form earlier, so it is drawn in front where they meet.
        Me.LabelField49.Location = New System.Drawing.Point(186, 294)
        Me.LabelField49.Name = "LabelField49"
        Me.LabelField49.Size = New System.Drawing.Size(62, 13)
        Me.LabelField49.TabIndex = 729
        Me.LabelField49.Text = "[ TOLERANSI ]"
        '
        'LabelField51
        '
        Me.LabelField51.AutoSize = True
        Me.LabelField51.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField51.ForeColor = System.Drawing.Color.Black
        Me.LabelField51.Location = New System.Drawing.Point(246, 312)
        Me.LabelField51.Name = "LabelField51"
        Me.LabelField51.Size = New System.Drawing.Size(15, 13)
        Me.LabelField51.TabIndex = 732
        Me.LabelField51.Text = "==="
        '
        'LabelField52
        '
        Me.LabelField52.AutoSize = True
        Me.LabelField52.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField52.ForeColor = System.Drawing.Color.Black
        ' LabelField52 ends at x 249 (158 + 91), three pixels into LabelField51 at 246, which sits
        ' in front because it was added earlier.
        Me.LabelField52.Location = New System.Drawing.Point(158, 312)
        Me.LabelField52.Name = "LabelField52"
        Me.LabelField52.Size = New System.Drawing.Size(91, 13)
        Me.LabelField52.TabIndex = 731
        Me.LabelField52.Text = "[ SISA KAPASITAS ]"
        '
        'ItemCountLabel
        '
        Me.ItemCountLabel.AutoSize = True
        Me.ItemCountLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemCountLabel.ForeColor = System.Drawing.Color.Black
        ' ItemCountLabel and LabelField54 share x 270, at y 342 and 355, beside TextBox30's row.
        Me.ItemCountLabel.Location = New System.Drawing.Point(270, 342)
        Me.ItemCountLabel.Name = "ItemCountLabel"
        Me.ItemCountLabel.Size = New System.Drawing.Size(15, 13)
        Me.ItemCountLabel.TabIndex = 733
        ' Hidden 15x13 markers beside the load-weight fields; this one and LabelField54 are
        ' stacked 13 pixels apart, so they touch.
        Me.ItemCountLabel.Text = ">="
        Me.ItemCountLabel.Visible = False
        '
        'LabelField54
        '
        Me.LabelField54.AutoSize = True
        Me.LabelField54.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelField54.ForeColor = System.Drawing.Color.Black
        Me.LabelField54.Location = New System.Drawing.Point(270, 355)
        Me.LabelField54.Name = "LabelField54"
        Me.LabelField54.Size = New System.Drawing.Size(15, 13)
        Me.LabelField54.TabIndex = 734
        Me.LabelField54.Text = ">="
        Me.LabelField54.Visible = False
        '
        'RecordEditorForm8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        ' Scaling by font also moves Location values, so the pixel figures in this method describe
        ' the layout at design scale, not always on screen.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ' Client area excludes the border. The bottom buttons end at y 630 to 631, just inside the
        ' 635 height, so shrinking it clips them.
        Me.ClientSize = New System.Drawing.Size(994, 635)
        ' The first control added at form level sits in front and GroupBoxMain, added last, is at
        ' the back. This only matters where controls overlap, as the status labels do with their
        ' neighbours.
        Me.Controls.Add(Me.LabelField30)
        Me.Controls.Add(Me.LabelField54)
        Me.Controls.Add(Me.ItemCountLabel)
        Me.Controls.Add(Me.LabelField51)
        Me.Controls.Add(Me.LabelField52)
        Me.Controls.Add(Me._averageLabel)
        Me.Controls.Add(Me.LabelField49)
        Me.Controls.Add(Me.LabelField47)
        Me.Controls.Add(Me.CountLabel2)
        Me.Controls.Add(Me.LabelField44)
        Me.Controls.Add(Me.LabelField45)
        Me.Controls.Add(Me.PanelContent)
        Me.Controls.Add(Me.LabelField43)
        Me.Controls.Add(Me.LabelField42)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.LabelField41)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.LabelField40)
        Me.Controls.Add(Me.ComboBox6)
        ' _itemsGrid is added just before GroupBoxFilter. The two do not overlap, so this position
        ' in the list affects nothing visible.
        Me.Controls.Add(Me._itemsGrid)
        Me.Controls.Add(Me.GroupBoxFilter)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.DatePicker4)
        Me.Controls.Add(Me.DatePicker5)
        Me.Controls.Add(Me.LabelField29)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelField31)
        Me.Controls.Add(Me.LabelField32)
        Me.Controls.Add(Me.LabelField33)
        Me.Controls.Add(Me.LabelField34)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.GroupBoxDetails)
        Me.Controls.Add(Me.GroupBoxMain)
        ' FixedSingle stops drag-resizing, but MaximizeBox keeps its default. Maximizing still
        ' resizes the form, and the anchors above then move and stretch controls.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "RecordEditorForm8"
        ' CenterScreen centres the whole window, border included, when it is first shown. Moves
        ' after that are not undone.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ' Form Text is the window caption. It does not become the Name used by My.Forms or
        ' Controls lookups.
        Me.Text = "Transaksi Invoicing"
        ' Each container resumes without an immediate layout, then PerformLayout runs exactly one
        ' pass now that all properties are set. The form itself resumes last.
        Me.GroupBoxMain.ResumeLayout(False)
        Me.GroupBoxMain.PerformLayout()
        Me.GroupBoxDetails.ResumeLayout(False)
        Me.GroupBoxDetails.PerformLayout()
        Me.GroupBoxFilter.ResumeLayout(False)
        Me.GroupBoxFilter.PerformLayout()
        ' EndInit must come after every column and style assignment so the grid applies them in
        ' one go.
        CType(Me._itemsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuSecondary.ResumeLayout(False)
        CType(Me.GridSecondary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuPrimary.ResumeLayout(False)
        Me.PanelContent.ResumeLayout(False)
        ' PerformLayout on PanelContent applies GridSecondary's Dock Fill against the panel's
        ' final size.
        Me.PanelContent.PerformLayout()
        ' Handlers are attached only after every property is set and both grids finish
        ' initialization, so nothing above raises them. Attaching one earlier would run it during
        ' construction against a half-built form.
        AddHandler Me.Load, AddressOf Me.OnNewClick
        AddHandler Me.TextBox1.KeyPress, AddressOf Me.OnCodeKeyPress
        ' KeyDown runs before KeyPress for the same keystroke. OnGridKeyUp therefore sees the key
        ' first, and setting SuppressKeyPress there stops OnCodeKeyPress from running.
        AddHandler Me.TextBox1.KeyDown, AddressOf Me.OnGridKeyUp
        ' TextBox1 has three handlers. KeyDown and KeyPress filter keys, and a double-click runs
        ' OnSummaryRefresh.
        AddHandler Me.TextBox1.DoubleClick, AddressOf Me.OnSummaryRefresh
        ' OnCodeKeyPress is shared by TextBox, ComboBox and DateTimePicker senders, so any cast of
        ' sender in it must allow all three types.
        AddHandler Me.TextBox3.KeyPress, AddressOf Me.OnCodeKeyPress
        ' ReferenceBox, TextBox6 and CodeBox use OnLetterKeyPress instead of OnCodeKeyPress, and
        ' each also has its own KeyDown and DoubleClick handlers.
        AddHandler Me.ReferenceBox.KeyPress, AddressOf Me.OnLetterKeyPress
        AddHandler Me.ReferenceBox.KeyDown, AddressOf Me.OnListKeyDown
        AddHandler Me.ReferenceBox.DoubleClick, AddressOf Me.OnExportClick
        AddHandler Me.DaysBox.KeyPress, AddressOf Me.OnCodeKeyPress
        ' Runs on each keystroke in DaysBox, not only when the box is left.
        AddHandler Me.DaysBox.TextChanged, AddressOf Me.OnStartDateChanged
        ' DatePicker1 is disabled, and a disabled control receives no keyboard input. This handler
        ' therefore cannot run until code sets Enabled to True.
        AddHandler Me.DatePicker1.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me._startDatePicker.KeyPress, AddressOf Me.OnCodeKeyPress
        ' Fires for every change of Value, from the user or from code. Code that sets Value runs
        ' OnEndDateChanged at once.
        AddHandler Me._startDatePicker.ValueChanged, AddressOf Me.OnEndDateChanged
        AddHandler Me.CustomerBox.KeyPress, AddressOf Me.OnCodeKeyPress
        ' CustomerBox has separate DoubleClick and KeyDown handlers; a double-click does not raise
        ' KeyDown.
        AddHandler Me.CustomerBox.DoubleClick, AddressOf Me.OnTabEnter
        AddHandler Me.CustomerBox.KeyDown, AddressOf Me.OnGridKeyDown
        AddHandler Me._endDatePicker.KeyPress, AddressOf Me.OnCodeKeyPress
        ' _endDatePicker is the only picker with a Validating handler. Moving to a control whose
        ' CausesValidation is False skips it.
        AddHandler Me._endDatePicker.Validating, AddressOf Me.OnDateValidating
        AddHandler Me.TextBox6.KeyPress, AddressOf Me.OnLetterKeyPress
        AddHandler Me.TextBox6.KeyDown, AddressOf Me.OnToolbarKeyDown
        ' A double-click on the read-only TextBox6 runs OnPrintClick, so this box can start the
        ' print path even though the user cannot type in it.
        AddHandler Me.TextBox6.DoubleClick, AddressOf Me.OnPrintClick
        ' TextBox7 is read-only and not a tab stop, yet it still has the shared key filter
        ' attached.
        AddHandler Me.TextBox7.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.TextBox8.KeyPress, AddressOf Me.OnCodeKeyPress
        ' Enter fires every time the control gains focus, whether by click, by Tab or by code
        ' calling Focus. OnFormShown is shared by these header combos and by ComboBox5.
        AddHandler Me.CategoryCombo.Enter, AddressOf Me.OnFormShown
        AddHandler Me.CategoryCombo.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.ComboBox2.Enter, AddressOf Me.OnFormShown
        AddHandler Me.ComboBox2.KeyPress, AddressOf Me.OnCodeKeyPress
        ' ComboBox2 is the only header combo with both Validating and SelectedIndexChanged
        ' handlers; the second runs first when the user picks an item.
        AddHandler Me.ComboBox2.Validating, AddressOf Me.OnPanelValidating
        AddHandler Me.ComboBox2.SelectedIndexChanged, AddressOf Me.OnTypeChanged
        AddHandler Me._categoryComboBox.Enter, AddressOf Me.OnFormShown
        AddHandler Me._categoryComboBox.KeyPress, AddressOf Me.OnCodeKeyPress
        ' Runs whenever the selection changes, including when code sets SelectedIndex or Text to a
        ' listed item.
        AddHandler Me._categoryComboBox.SelectedIndexChanged, AddressOf Me.OnPanelEnter
        AddHandler Me.ComboBox4.Enter, AddressOf Me.OnFormShown
        AddHandler Me.ComboBox4.KeyPress, AddressOf Me.OnCodeKeyPress
        ' ComboBox4 alone among the header combos reports selection changes to OnItemChanged. The
        ' others use OnPanelEnter, OnTypeChanged or nothing.
        AddHandler Me.ComboBox4.SelectedIndexChanged, AddressOf Me.OnItemChanged
        ' NoteBox is read-only and not a tab stop like TextBox7, and it carries the same shared
        ' filter.
        AddHandler Me.NoteBox.KeyPress, AddressOf Me.OnCodeKeyPress
        ' OnDecimalKeyPress serves every amount and count box, read-only or not; it is the only
        ' input filter these boxes have.
        AddHandler Me.BrandBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.TaxBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.TextBox12.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.ProfitBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.TextBox14.KeyPress, AddressOf Me.OnDecimalKeyPress
        ' Bound to Validating, so the handler receives CancelEventArgs, and setting Cancel keeps
        ' focus in TextBox14.
        AddHandler Me.TextBox14.Validating, AddressOf Me.OnFormClosing
        AddHandler Me.SubtotalBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.RateBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        ' RateBox and FinalBox share this handler, and it runs after whichever of them loses
        ' focus.
        AddHandler Me.RateBox.Validating, AddressOf Me.OnSubtotalsValidating
        AddHandler Me.TextBox17.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.FinalBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.FinalBox.Validating, AddressOf Me.OnSubtotalsValidating
        AddHandler Me.MarginBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        ' CodeBox uses the letter filter, while the amount boxes around it use OnDecimalKeyPress.
        AddHandler Me.CodeBox.KeyPress, AddressOf Me.OnLetterKeyPress
        ' CodeBox is read-only, but key and double-click events still reach these handlers.
        AddHandler Me.CodeBox.KeyDown, AddressOf Me.OnGridDeleteKey
        AddHandler Me.CodeBox.DoubleClick, AddressOf Me.OnHelpClick
        AddHandler Me.BaseBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        ' UpdateTotals sets BaseBox.Text from code, which never raises Validating.
        ' OnTotalsValidating runs only when the user leaves the box.
        AddHandler Me.BaseBox.Validating, AddressOf Me.OnTotalsValidating
        AddHandler Me.DecimalBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        ' DecimalBox, FeeBox and ExtraBox share OnGrandValidating; ShareBox and RatioBox each have
        ' their own.
        AddHandler Me.DecimalBox.Validating, AddressOf Me.OnGrandValidating
        AddHandler Me.FeeBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.FeeBox.Validating, AddressOf Me.OnGrandValidating
        AddHandler Me.ShareBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        ' ShareBox and RatioBox have their own Validating handlers, OnFeeValidating and
        ' OnRatioValidating, even though both are read-only.
        AddHandler Me.ShareBox.Validating, AddressOf Me.OnFeeValidating
        AddHandler Me.ExtraBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.ExtraBox.Validating, AddressOf Me.OnGrandValidating
        AddHandler Me.RatioBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        AddHandler Me.RatioBox.Validating, AddressOf Me.OnRatioValidating
        AddHandler Me.GrandBox.KeyPress, AddressOf Me.OnDecimalKeyPress
        ' Button1 and Button2 carry DialogResult Cancel, so on a modal form their handlers run and
        ' the form then closes unless they reset DialogResult.
        AddHandler Me.Button1.Click, AddressOf Me.OnFilterChanged
        ' Button2 runs OnCloseClick and also carries DialogResult Cancel, so on a modal form the
        ' form closes after the handler unless DialogResult is reset.
        AddHandler Me.Button2.Click, AddressOf Me.OnCloseClick
        AddHandler Me.AddButton.Click, AddressOf Me.OnCancelClick
        ' Button4, Button5, Button6 and Button7 run OnDeleteClick, OnSaveClick, OnEditClick and
        ' OnAddClick in that order. Changing a caption does not change which of these runs.
        AddHandler Me.Button4.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.Button5.Click, AddressOf Me.OnSaveClick
        AddHandler Me.Button6.Click, AddressOf Me.OnEditClick
        AddHandler Me.Button7.Click, AddressOf Me.OnAddClick
        ' TextBox28 and TextBox29 both feed OnSearchChanged. Only TextBox29 also filters keys
        ' through OnCodeKeyPress.
        AddHandler Me.TextBox28.TextChanged, AddressOf Me.OnSearchChanged
        AddHandler Me.TextBox29.TextChanged, AddressOf Me.OnSearchChanged
        AddHandler Me.TextBox29.KeyPress, AddressOf Me.OnCodeKeyPress
        ' Both month pickers share the general key filter. Neither has a ValueChanged handler, so
        ' picking a month runs no code by itself.
        AddHandler Me.DatePicker4.KeyPress, AddressOf Me.OnCodeKeyPress
        AddHandler Me.DatePicker5.KeyPress, AddressOf Me.OnCodeKeyPress
        ' ComboBox5 shares OnFormShown with the header combos, so it runs each time ComboBox5
        ' gains focus.
        AddHandler Me.ComboBox5.Enter, AddressOf Me.OnFormShown
        AddHandler Me.ComboBox5.KeyPress, AddressOf Me.OnCodeKeyPress
        ' _itemsGrid gets four handlers. CellEndEdit runs only for cells that entered edit mode,
        ' which here means CheckColumn, Column24 and Column25.
        AddHandler Me._itemsGrid.DoubleClick, AddressOf Me.HandleNoOp
        ' HandleKeyDownEscape acts only on Escape and moves focus to BaseBox. Other keys keep the
        ' grid's normal behaviour.
        AddHandler Me._itemsGrid.KeyDown, AddressOf Me.HandleKeyDownEscape
        ' A tick in CheckColumn stays uncommitted until the current cell changes or the edit ends.
        ' UpdateTotals therefore runs when the user leaves the check box cell, not at the click.
        AddHandler Me._itemsGrid.CellEndEdit, AddressOf Me.UpdateTotals
        ' ConfirmFormClosing runs when focus leaves _itemsGrid. A click into the grid is enough
        ' for that, even though Tab never reaches it.
        AddHandler Me._itemsGrid.Validating, AddressOf Me.ConfirmFormClosing
        ' KeyUp fires on release, so holding an arrow key moves through several rows but raises
        ' OnRecordKeyDown once. Header clicks reach both cell handlers with RowIndex -1.
        AddHandler Me.GridSecondary.CellClick, AddressOf Me.OnRecordCellClick
        ' GridSecondary reacts to cell clicks, double-clicks and key releases, but not to focus
        ' changes, because no Enter or Validating handler is attached.
        AddHandler Me.GridSecondary.KeyUp, AddressOf Me.OnRecordKeyDown
        AddHandler Me.GridSecondary.CellDoubleClick, AddressOf Me.OnRecordDoubleClick
        ' Button8 is at form level, outside the groups, and its Click goes to HandleSaveClick.
        AddHandler Me.Button8.Click, AddressOf Me.HandleSaveClick
        ' Menu items 1, 2, 5 and 6 belong to GridSecondary's menu, while items 3 and 4 belong to
        ' _itemsGrid's menu.
        AddHandler Me.MenuItem1.Click, AddressOf Me.OnNavigateFirstClick
        AddHandler Me.MenuItem2.Click, AddressOf Me.OnNavigatePreviousClick
        ' SelectAllRows and ClearRowSelection loop over every row, so both menu items work on the
        ' whole grid, whatever row was right-clicked.
        AddHandler Me.MenuItem3.Click, AddressOf Me.SelectAllRows
        AddHandler Me.MenuItem4.Click, AddressOf Me.ClearRowSelection
        AddHandler Me.MenuItem5.Click, AddressOf Me.OnJumpFirstClick
        AddHandler Me.MenuItem6.Click, AddressOf Me.OnJumpLastClick
        ' ReportBox uses the shared key filter; a double-click runs OnReportRefresh.
        AddHandler Me.ReportBox.KeyPress, AddressOf Me.OnCodeKeyPress
        ' ReportBox's double-click runs OnReportRefresh. A single click only focuses the box.
        AddHandler Me.ReportBox.DoubleClick, AddressOf Me.OnReportRefresh
        ' The form itself resumes last, after all children, so the final PerformLayout positions
        ' everything once.
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Events are wired with AddHandler in BuildLayout, not with Handles clauses. Assigning a new
    ''' control to one of these WithEvents fields leaves those handlers on the old instance.
    ''' </summary>
    Friend WithEvents GroupBoxMain As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' _categoryComboBox's SelectedIndexChanged runs OnPanelEnter, which reacts whenever the chosen
    ''' template item changes.
    ''' </summary>
    Friend WithEvents _categoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LabelField17 As System.Windows.Forms.Label
    Friend WithEvents LabelField1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelField2 As System.Windows.Forms.Label
    Friend WithEvents LabelField3 As System.Windows.Forms.Label
    Friend WithEvents ReferenceBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelField4 As System.Windows.Forms.Label
    Friend WithEvents LabelField5 As System.Windows.Forms.Label
    Friend WithEvents DaysBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelField6 As System.Windows.Forms.Label
    ''' <summary>
    ''' DatePicker1 stays disabled after BuildLayout, so only code sets its Value.
    ''' </summary>
    Friend WithEvents DatePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelField7 As System.Windows.Forms.Label
    Friend WithEvents LabelField8 As System.Windows.Forms.Label
    Friend WithEvents _startDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents CustomerBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelField9 As System.Windows.Forms.Label
    Friend WithEvents LabelField10 As System.Windows.Forms.Label
    Friend WithEvents _endDatePicker As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Val of LabelField11.Text is the number LoadItems and AppendItems put into their queries.
    ''' Text beginning with digits gives those digits, and other text gives 0.
    ''' </summary>
    Friend WithEvents LabelField11 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox6 is one of the three inputs HandleSaveClick checks. A blank value stops the load.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents LabelField12 As System.Windows.Forms.Label
    Friend WithEvents LabelField13 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox8's text is placed into PrintDetailedReport's query.
    ''' </summary>
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents CategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents LabelField14 As System.Windows.Forms.Label
    Friend WithEvents LabelField15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelField18 As System.Windows.Forms.Label
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDetails As System.Windows.Forms.GroupBox
    Friend WithEvents LabelField50 As System.Windows.Forms.Label
    Friend WithEvents ReportBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelField27 As System.Windows.Forms.Label
    Friend WithEvents LabelField28 As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents LabelField20 As System.Windows.Forms.Label
    Friend WithEvents NoteBox As System.Windows.Forms.TextBox
    Friend WithEvents BrandBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelField21 As System.Windows.Forms.Label
    Friend WithEvents TaxBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents LabelField22 As System.Windows.Forms.Label
    Friend WithEvents ProfitBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents SubtotalBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelField23 As System.Windows.Forms.Label
    Friend WithEvents LabelField24 As System.Windows.Forms.Label
    Friend WithEvents RateBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents LabelField25 As System.Windows.Forms.Label
    Friend WithEvents FinalBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelField26 As System.Windows.Forms.Label
    Friend WithEvents MarginBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelField37 As System.Windows.Forms.Label
    ''' <summary>
    ''' BaseBox is cleared and rewritten by each UpdateTotals call, and any value typed there
    ''' earlier is replaced.
    ''' </summary>
    Friend WithEvents BaseBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DecimalBox, FeeBox and ExtraBox are read by UpdateTotals through Val. A blank box counts as
    ''' 0, so base 1000, extra 50, fee blank and decimal 2.5 sum to 1052.5 before formatting.
    ''' </summary>
    Friend WithEvents DecimalBox As System.Windows.Forms.TextBox
    Friend WithEvents FeeBox As System.Windows.Forms.TextBox
    Friend WithEvents ShareBox As System.Windows.Forms.TextBox
    Friend WithEvents ExtraBox As System.Windows.Forms.TextBox
    Friend WithEvents RatioBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' GrandBox holds only the last UpdateTotals result. Editing ExtraBox, FeeBox or DecimalBox
    ''' does not change it until totals run again.
    ''' </summary>
    Friend WithEvents GrandBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelField29 As System.Windows.Forms.Label
    Friend WithEvents LabelField30 As System.Windows.Forms.Label
    Friend WithEvents LabelField31 As System.Windows.Forms.Label
    Friend WithEvents LabelField32 As System.Windows.Forms.Label
    Friend WithEvents LabelField33 As System.Windows.Forms.Label
    Friend WithEvents LabelField34 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents DatePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DatePicker5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents GroupBoxFilter As System.Windows.Forms.GroupBox
    Friend WithEvents LabelField39 As System.Windows.Forms.Label
    Friend WithEvents LabelField38 As System.Windows.Forms.Label
    Friend WithEvents LabelField35 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Its column order in BuildLayout fixes the indexes code uses to reach cells.
    ''' </summary>
    Friend WithEvents _itemsGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' String lookups on cells and columns match the Name set in BuildLayout, and Name differs from
    ''' the field name for CheckColumn ("No") and Column11 ("Satuan").
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' CheckColumn is the only check box column and, besides Column24 and Column25, the only
    ''' user-editable column in _itemsGrid.
    ''' </summary>
    Friend WithEvents CheckColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ContextMenuSecondary is attached to _itemsGrid. Its two items act on every row of that grid.
    ''' </summary>
    Friend WithEvents ContextMenuSecondary As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' GridSecondary is docked inside PanelContent, so its size follows the panel and not its own
    ''' Size.
    ''' </summary>
    Friend WithEvents GridSecondary As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuPrimary As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ComboBox6's Text, typed or picked, is what LoadItems and AppendItems match to pick their
    ''' query.
    ''' </summary>
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelField40 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents LabelField41 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox30's Val becomes the allowance that LoadItems and AppendItems compare the scaled
    ''' difference with.
    ''' </summary>
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ComboBox7's Text picks which allowance rule runs. Its SelectedIndex is what HandleSaveClick
    ''' checks.
    ''' </summary>
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelField42 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox31's Val multiplies the over-limit figure to give the charge written into each row.
    ''' </summary>
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents LabelField43 As System.Windows.Forms.Label
    Friend WithEvents PanelContent As System.Windows.Forms.Panel
    Friend WithEvents LabelField44 As System.Windows.Forms.Label
    Friend WithEvents LabelField45 As System.Windows.Forms.Label
    ''' <summary>
    ''' CountLabel2 shows how many rows were ticked when UpdateTotals last ran.
    ''' </summary>
    Friend WithEvents CountLabel2 As System.Windows.Forms.Label
    ''' <summary>
    ''' LabelField47 shows the total row count, ticked or not, from the last load or append.
    ''' </summary>
    Friend WithEvents LabelField47 As System.Windows.Forms.Label
    ''' <summary>
    ''' _averageLabel is rewritten by UpdateTotals each time ticks or editable cells change.
    ''' </summary>
    Friend WithEvents _averageLabel As System.Windows.Forms.Label
    Friend WithEvents LabelField49 As System.Windows.Forms.Label
    Friend WithEvents LabelField51 As System.Windows.Forms.Label
    Friend WithEvents LabelField52 As System.Windows.Forms.Label
    ''' <summary>
    ''' ItemCountLabel receives UpdateTotals' count of ticked rows with a positive value while
    ''' staying hidden.
    ''' </summary>
    Friend WithEvents ItemCountLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' LabelField54 receives UpdateTotals' extra total while staying hidden, like ItemCountLabel.
    ''' </summary>
    Friend WithEvents LabelField54 As System.Windows.Forms.Label

End Class

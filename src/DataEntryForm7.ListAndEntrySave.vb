' Loads lookup lists and the main list grid for a data-entry form, and writes the form's header
' and detail rows to the database through _dataAccess. Read paths build command text into the
' shared _commandText field, fill a DataSet and bind it to a ComboBox or to MainGrid;
' ConfigureGridColumns then hides, captions and centres grid columns by name, so it depends on the
' grid already having those columns. Writes go through stored procedures. SaveEntries sends the
' header, reads a value back into _titleLabel and calls SaveGridRow with that value for each
' filled detail row. UpdateEntries sends the header together with the _titleLabel value and routes
' each filled row to SaveGridRow or SaveEntryRow, so _titleLabel carries the entry value between
' these steps and must be set before UpdateEntries runs.
Partial Public Class DataEntryForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every FillLookupCombo call for the life of the form. A ComboBox bound to its first
    ''' table keeps reading that table, so a later call that clears the set also empties what an
    ''' earlier combo displays.
    ''' </summary>
    Private _comboDataSet As New DataSet

    ''' <summary>
    ''' Runs a command built from three fixed fragments, with fieldName and tableName placed between
    ''' them unchanged and without quoting. Nothing is returned to the caller and no result is read
    ''' back.
    ''' </summary>
    Public Sub RunQuery(ByVal fieldName As String, ByVal tableName As String)
        ' _commandText is overwritten here as in the other methods, so any text an earlier call
        ' left there is lost.
        _commandText = [Module].ut(Of String)(2687050391UI) & fieldName & [Module].uq(Of String)(1898729761UI) & tableName & [Module].up(Of String)(1178926115UI)
        _dataAccess.ExecuteNonQuery(_commandText)
    End Sub

    ''' <summary>
    ''' Fills ctrl.Items with plain values rather than binding: one fixed leading item, then the
    ''' second column of every row of the first result table. The query must return at least one
    ''' table with two or more columns, since Tables(0) and Item(1) are read by position.
    ''' </summary>
    Public Sub FillComboBox(ByVal ctrl As ComboBox, ByVal query As String)
        Dim ds As DataSet = New DataSet
        Dim K As Integer
        ds.Clear()
        _commandText = query
        _dataAccess.FillDataSet(_commandText, ds)
        ' Clearing first means that repeated calls replace the list rather than append to it.
        ctrl.Items.Clear()
        ' This item goes in before the data, so data row K ends up at index K + 1. For example,
        ' three rows give four items, and SelectedIndex 0 always means this leading entry. With an
        ' empty result the list holds only this item.
        ctrl.Items.Add([Module].uq(Of String)(2184433156UI))
        For K = 0 To ds.Tables(0).Rows.Count - 1
            ' Column 1 is used, so the query's first column (index 0) never reaches the list and
            ' cannot be recovered from the selection. A query returning (A, B) shows only B.
            ctrl.Items.Add(ds.Tables(0).Rows(K).Item(1))
        Next
        ' Items holds the cell values themselves, not the DataSet, so disposing it here does not
        ' empty the list.
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Binds ctrl to the first table of the shared _comboDataSet instead of copying items, so the
    ''' list shows the live rows of that table. Column 0 supplies the value behind each entry and
    ''' column 1 the text shown.
    ''' </summary>
    Public Sub FillLookupCombo(ByVal ctrl As ComboBox, ByVal query As String)
        ' Clear removes the rows of every table already in the shared set, including a table that
        ' a combo filled earlier through this method is still bound to.
        _comboDataSet.Clear()
        _commandText = query
        _dataAccess.FillDataSet(_commandText, _comboDataSet)
        ' Binding to DefaultView means that sorting or filtering this view changes what the combo
        ' lists without a refill.
        ctrl.DataSource = _comboDataSet.Tables(0).DefaultView
        ' Columns are picked by position, not by name. A query returning (A, B) makes
        ' SelectedValue yield the A value of the chosen row while the list shows B, so the query
        ' must return at least two columns.
        ctrl.ValueMember = _comboDataSet.Tables(0).Columns(0).ToString()
        ctrl.DisplayMember = _comboDataSet.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Rebuilds StatusComboBox from _lookupData. The command text is assembled from fixed
    ''' fragments, with the three AppSettings values bwii, bwjx and bwjy placed between them
    ''' unquoted.
    ''' </summary>
    Public Sub LoadStatusCombo()
        ' Clearing first keeps rows from an earlier load out of the bound table when this method
        ' is called again.
        _lookupData.Clear()
        _commandText = [Module].up(Of String)(87356506UI) & AppSettings.bwii & [Module].us(Of String)(3408029652UI) & AppSettings.bwjx & [Module].us(Of String)(1545856366UI) & AppSettings.bwjy & [Module].ur(Of String)(611666394UI)
        _dataAccess.FillDataSet(_commandText, _lookupData)
        StatusComboBox.DataSource = _lookupData.Tables(0).DefaultView
        ' Display and value columns are chosen by name here, unlike in FillLookupCombo, so the
        ' command must return columns with exactly these names.
        StatusComboBox.DisplayMember = [Module].ur(Of String)(3239627843UI)
        StatusComboBox.ValueMember = [Module].ur(Of String)(1208103315UI)
    End Sub

    ''' <summary>
    ''' Hides, renames and centres MainGridView columns, each looked up by field name. Every name
    ''' must match a column the grid already has, so this belongs after the grid has been bound by
    ''' RefreshGridData.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        ' Visible = False only hides the column in the view; its data stays in the bound table and
        ' can still be read from the row.
        MainGridView.Columns([Module].ut(Of String)(78363602UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(3127219152UI)).Caption = [Module].ur(Of String)(1170928171UI)
        MainGridView.Columns([Module].up(Of String)(3403775318UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(2381033646UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(3483561533UI)).Visible = False
        MainGridView.Columns([Module].ut(Of String)(1210082979UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(2295133660UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(3452751238UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(3886058413UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(3147035599UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(867595062UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(739752353UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(1117016715UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(2534662160UI)).Visible = False
        MainGridView.Columns([Module].ut(Of String)(2859424264UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(2999573267UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(350749798UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(2006072397UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(1741820101UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(1561544556UI)).Visible = False
        MainGridView.Columns([Module].ut(Of String)(4163684277UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(2719011646UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(798581757UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(274354608UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(3644166775UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(1543715654UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(2362403578UI)).Visible = False
        MainGridView.Columns([Module].ut(Of String)(63521208UI)).Visible = False
        MainGridView.Columns([Module].ut(Of String)(2679462431UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(2873809960UI)).Visible = False
        MainGridView.Columns([Module].ut(Of String)(783368540UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(1948654831UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(4228614366UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(152223618UI)).Visible = False
        MainGridView.Columns([Module].ut(Of String)(3391888566UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(4102618719UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(3892463914UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(440439898UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(1016111695UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(2610346071UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(2072321589UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(294613086UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(2227863742UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(504740859UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(1261460151UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(3598247187UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(4131838678UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(2871216660UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(2263527899UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(1399777696UI)).Visible = False
        ' These captions replace the field-name headers of some columns left visible. They change
        ' only the header text, not the field a column reads.
        MainGridView.Columns([Module].us(Of String)(2426382007UI)).Caption = [Module].ur(Of String)(915516415UI)
        MainGridView.Columns([Module].ut(Of String)(2378917118UI)).Caption = [Module].uq(Of String)(1900876622UI)
        MainGridView.Columns([Module].uq(Of String)(3933504925UI)).Caption = [Module].us(Of String)(2342320085UI)
        MainGridView.Columns([Module].ur(Of String)(2170095282UI)).Caption = [Module].us(Of String)(3507779764UI)
        MainGridView.Columns([Module].us(Of String)(2919346310UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(1783167949UI)).Visible = False
        ' Only AppearanceCell is set, so cell text in this column is centred while the header
        ' keeps its own alignment.
        MainGridView.Columns([Module].ur(Of String)(3557389688UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        MainGridView.Columns([Module].ur(Of String)(2334527132UI)).Caption = [Module].uq(Of String)(2724623302UI)
        MainGridView.Columns([Module].up(Of String)(4053325825UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        MainGridView.Columns([Module].up(Of String)(1389302860UI)).Caption = [Module].ur(Of String)(3061445274UI)
        MainGridView.Columns([Module].us(Of String)(3531997995UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        MainGridView.Columns([Module].ut(Of String)(2980016521UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(1648787443UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(646719695UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(1638703321UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(2170141289UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(391034277UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(3564861132UI)).Visible = False
        MainGridView.Columns([Module].uq(Of String)(1109013810UI)).Visible = False
        MainGridView.Columns([Module].up(Of String)(3448922331UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(311409591UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(199815226UI)).Visible = False
        MainGridView.Columns([Module].us(Of String)(3814807493UI)).Visible = False
        MainGridView.Columns([Module].ur(Of String)(3993125995UI)).Visible = False
    End Sub

    ''' <summary>
    ''' Reloads MainGrid from a command built around query, the two date pickers and an optional
    ''' filter, then sizes the columns and sets a count summary. mode only decides whether the extra
    ''' filter fragment is added; any other value leaves the filter empty.
    ''' </summary>
    Public Sub RefreshGridData(ByVal query As String, ByVal mode As String)
        ' Clearing the set first stops rows from the previous load from staying in the table the
        ' grid is bound to.
        _mainDataSet.Clear()
        Dim filter As String = ""
        If mode = [Module].us(Of String)(3192424213UI) Then
            filter = filter & [Module].up(Of String)(1288203027UI)
        End If
        ' The pieces are joined in this order: fragment, query, EndDatePicker value, fragment,
        ' StartDatePicker value, fragment, filter, fragment. The end date is therefore written
        ' before the start date. Each date is turned into text with Format and its pattern, so
        ' only the parts that pattern keeps reach the command.
        _commandText = [Module].ur(Of String)(3552667933UI) & query & [Module].us(Of String)(1190132901UI) & Format(EndDatePicker.Value, [Module].uq(Of String)(1992396207UI)) & [Module].us(Of String)(1398953575UI) & Format(StartDatePicker.Value, [Module].ur(Of String)(3951897083UI)) & [Module].up(Of String)(2735820674UI) & filter & [Module].us(Of String)(807997023UI)
        _dataAccess.FillDataSet(_commandText, _mainDataSet)
        ' Binding to DefaultView lets the grid sort and filter through that view. The grid's
        ' column names then come from this table's fields, which ConfigureGridColumns looks up by
        ' name.
        MainGrid.DataSource = _mainDataSet.Tables(0).DefaultView
        ' With auto width off, columns are not squeezed to fit the grid's width. BestFitColumns
        ' then sizes each column to its contents, and a horizontal scroll bar appears when they
        ' overflow.
        MainGridView.OptionsView.ColumnAutoWidth = False
        MainGridView.BestFitColumns()
        ' A Count summary counts the rows of the view for this column. The next line sets a
        ' summary display format on the column named there.
        MainGridView.Columns([Module].up(Of String)(1251123189UI)).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        MainGridView.Columns([Module].us(Of String)(3357468650UI)).SummaryItem.DisplayFormat = [Module].ut(Of String)(145171929UI)
        ' This only disables. Nothing in this method turns ExportButton or _editButton back on
        ' when a later load returns rows.
        If MainGridView.RowCount = 0 Then
            ExportButton.Enabled = False
            _editButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends the header fields to a stored procedure, saves each filled detail row under the value
    ''' read back from it, then optionally exports four reports. The order is fixed: SetCommand
    ''' starts the call, the AddParameter calls follow in the sequence shown, and ExecuteCommand
    ''' runs it. Fields this form does not collect are sent as 0, an empty string or DBNull.
    ''' </summary>
    Public Sub SaveEntries()
        _dataAccess.SetCommand([Module].ut(Of String)(2997071877UI), CommandKind.StoredProcedure)
        ' CodeTextBox is sent twice: as a number through Val and as trimmed text. Val skips
        ' spaces, reads leading digits and stops at the first other character, so "  0042A " gives
        ' 42 here and "0042A" on the next line. Text with no leading digits gives 0.
        _dataAccess.AddParameter([Module].uq(Of String)(3895918113UI), SqlDataType.int, Val(CodeTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1598994572UI), SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        ' The date goes out as text formatted with AppSettings.DbDateFormat, not as the DateTime
        ' itself, so that format must be one the database reads back as a date.
        _dataAccess.AddParameter([Module].ur(Of String)(2225374200UI), SqlDataType.DateTime, Format(DateValuePicker.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2803064281UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2837054838UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3909677237UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Each lookup's EditValue is passed through Val, so a non-numeric text value becomes 0
        ' rather than an error.
        _dataAccess.AddParameter([Module].up(Of String)(149378278UI), SqlDataType.int, Val(BranchLookup.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3204280348UI), SqlDataType.int, Val(_categoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(242896575UI), SqlDataType.int, Val(RegionLookup.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1067464110UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3058749699UI), SqlDataType.varchar, Trim(ClassLookUp.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(93894303UI), SqlDataType.varchar, Trim(CustomerLookup.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(637002605UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3265757307UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(1595165466UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(4111902661UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(1058943474UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3649285434UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3906163411UI), SqlDataType.float, Val(SeventhDetailTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2529422365UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2518619880UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(264744927UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(4044545478UI), SqlDataType.float, 0, ParamDirection.Input, True)
        ' Combo boxes send their Text as shown, not a bound value, and without Trim, unlike the
        ' other text fields.
        _dataAccess.AddParameter([Module].up(Of String)(1889880828UI), SqlDataType.varchar, KindComboBox.Text, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3711307206UI), SqlDataType.varchar, FirstComboBox.Text, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3963229295UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3960483556UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(556587329UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' AppSettings.BranchNo is sent alongside BranchLookup's value, so the branch from settings
        ' and the branch picked on the form both reach the procedure.
        _dataAccess.AddParameter([Module].uq(Of String)(1282039800UI), SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1306777965UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1494160995UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1868927055UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3465072816UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(345643865UI), SqlDataType.float, Val(ItemSixTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1342520958UI), SqlDataType.float, Val(ItemSevenTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2752992916UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3169147134UI), SqlDataType.float, Val(FifthDetailTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1953251086UI), SqlDataType.int, 0, ParamDirection.Input, True)
        ' DBNull.Value sends a database NULL for this date rather than a default date.
        _dataAccess.AddParameter([Module].up(Of String)(886658778UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3612668606UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2760542916UI), SqlDataType.int, AppSettings.bvyf, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(764726747UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1022376499UI), SqlDataType.float, Val(FourthDetailTextBox.Text), ParamDirection.Input, True)
        ' Numeric text boxes go through Val, so "12.5%" sends 12.5 and an empty box sends 0. Val
        ' always reads a period as the decimal point regardless of regional settings, so "12,5"
        ' sends 12.
        _dataAccess.AddParameter([Module].up(Of String)(1879543866UI), SqlDataType.float, Val(DiscountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(4154052359UI), SqlDataType.float, Val(ItemTwoTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(608627752UI), SqlDataType.float, Val(FirstDetailTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(4109585375UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(653885664UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1310624607UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(555811257UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(392278978UI), SqlDataType.float, 0, ParamDirection.Input, True)
        ' SeventhDetailTextBox is sent a second time here under another parameter name, so both
        ' parameters always carry the same number.
        _dataAccess.AddParameter([Module].up(Of String)(385624904UI), SqlDataType.float, Val(SeventhDetailTextBox.Text), ParamDirection.Input, True)
        ' Runs the procedure with all parameters added since SetCommand. The read on the next line
        ' depends on this call having completed.
        _dataAccess.ExecuteCommand()
        ' The value read back by name after the call is stored as text in _titleLabel. From here
        ' on that label carries the value used for the follow-up command, as entryId for the
        ' detail rows and for the exports.
        _titleLabel.Text = CStr(_dataAccess.byob([Module].up(Of String)(4212341080UI)))
        ' Val turns the label text into a Double that is then appended as text. A label of "15"
        ' yields "15", so the command ends in a bare number.
        _commandText = [Module].ut(Of String)(3147348922UI) & Val(_titleLabel.Text)
        _dataAccess.ExecuteNonQuery(_commandText)
        ' Every grid row is visited by index from 0 to RowCount - 1; with no rows the loop does
        ' nothing.
        For row As Integer = 0 To DetailGridView.RowCount - 1
            ' Rows whose key cell is empty are skipped. Under Visual Basic comparison rules a
            ' Nothing cell also equals an empty string, so rows never filled in are skipped as
            ' well.
            If DetailGridView.GetRowCellValue(row, [Module].us(Of String)(819992442UI)) <> "" Then
                ' Each call to SaveGridRow sets up and runs its own stored procedure, so detail
                ' rows are sent one at a time.
                SaveGridRow(row, CInt(Val(_titleLabel.Text)))
            End If
        Next
        ' MsgBox runs before AndAlso checks the setting, so the question is always asked. Reports
        ' are exported only when the user answers Yes and AppSettings.bwau equals the compared
        ' value; a No answer skips the setting check entirely.
        If MsgBox([Module].us(Of String)(4061662615UI), MsgBoxStyle.YesNo) = MsgBoxResult.Yes AndAlso AppSettings.bwau = [Module].ut(Of String)(2558887728UI) Then
            ' The four calls differ only in the fifth argument. The entry value, the flags and
            ' AppSettings.ReportFileName are the same each time.
            ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFileName, [Module].uq(Of String)(3997272661UI), False)
            ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFileName, [Module].us(Of String)(3004483089UI), False)
            ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFileName, [Module].us(Of String)(1586837644UI), False)
            ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFileName, [Module].us(Of String)(679969232UI), False)
        End If
    End Sub

    ''' <summary>
    ''' Sends one DetailGridView row to a stored procedure under entryId; both callers run it only
    ''' for rows whose key cell is filled. Text cells go through CStr and Trim, numeric cells
    ''' through Val, and date cells are replaced by DBNull when the tested cell is Nothing.
    ''' </summary>
    Public Sub SaveGridRow(ByVal rowIndex As Integer, ByVal entryId As Integer)
        _dataAccess.SetCommand([Module].ut(Of String)(3668475169UI), CommandKind.StoredProcedure)
        ' entryId is already an Integer. Val turns it into a Double such as 15.0, which is then
        ' sent under the int parameter type.
        _dataAccess.AddParameter([Module].uq(Of String)(4226842521UI), SqlDataType.int, Val(entryId), ParamDirection.Input, True)
        ' CStr turns a Nothing cell into an empty string, and Trim removes spaces at both ends, so
        ' "  AB " is sent as "AB".
        _dataAccess.AddParameter([Module].ur(Of String)(141887444UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(167417966UI)))), ParamDirection.Input, True)
        ' Val keeps the value of a cell holding a number. On text it reads the leading digits, so
        ' "3 pcs" gives 3 and blank text gives 0.
        _dataAccess.AddParameter([Module].up(Of String)(881799080UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(3525470112UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(4287881413UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(53431688UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3394754365UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(3376563597UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2095502724UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].uq(Of String)(1409542244UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1436722055UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(2792633491UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3621428322UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(3794977626UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1664051994UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(3928221748UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3362344210UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(2675437038UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3737110270UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].uq(Of String)(1352401565UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(4150018085UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(467192176UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(86121374UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(2944507338UI)))), ParamDirection.Input, True)
        ' IIf evaluates both branches before choosing, so the second cell is read even when the
        ' tested cell is Nothing. Only a Nothing in the tested cell becomes DBNull; any other
        ' value of the read cell is passed as is.
        _dataAccess.AddParameter([Module].us(Of String)(215516708UI), SqlDataType.DateTime, IIf(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(3566428078UI)) Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(395471513UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1836279470UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(3759352166UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3102661580UI), SqlDataType.DateTime, IIf(DetailGridView.GetRowCellValue(rowIndex, [Module].uq(Of String)(3890128240UI)) Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(4195304661UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2252888424UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(647942666UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(553623514UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(3380980584UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2732372640UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(81149693UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3023493882UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(1015249466UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3029245326UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(1134128300UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(704660995UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(249566299UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(9871191UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(2826583545UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2783578614UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(536615934UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2034772895UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(3514292668UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2035820606UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(2169565477UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3936265325UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(4294960794UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2008004141UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(2539887241UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(9963475UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(1752667921UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(971373870UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(2234418813UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1090243226UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(3056815694UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(349373336UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(2766883115UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2522217835UI), SqlDataType.DateTime, IIf(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(2246958337UI)) Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(857012821UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2605390893UI), SqlDataType.int, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(1789108088UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(738981790UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(260529893UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1134237329UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(3279812229UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3583349406UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(3092605925UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(2335658873UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(1778104862UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(175058588UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(871236450UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1496015739UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].ut(Of String)(2547962192UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(884188514UI), SqlDataType.varchar, Trim(CStr(DetailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(1423599049UI)))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(544177563UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].up(Of String)(975274705UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(918943623UI), SqlDataType.float, Val(DetailGridView.GetRowCellValue(rowIndex, [Module].uq(Of String)(2248905503UI))), ParamDirection.Input, True)
        ' Runs the command with every parameter added since the SetCommand call at the top of this
        ' method.
        _dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Sends the edited header to another stored procedure. It carries the header fields
    ''' SaveEntries sends except AppSettings.bvyf and one empty text field, and adds the _titleLabel
    ''' value last. It then saves each filled detail row. Unlike SaveEntries it reads nothing back,
    ''' runs no follow-up command and offers no export, so _titleLabel must already hold the value
    ''' of the entry being edited.
    ''' </summary>
    Public Sub UpdateEntries()
        _dataAccess.SetCommand([Module].uq(Of String)(1282520550UI), CommandKind.StoredProcedure)
        ' Header values are gathered the same way as in SaveEntries, so Val and Trim give the same
        ' results for the same input.
        _dataAccess.AddParameter([Module].us(Of String)(2608828029UI), SqlDataType.int, Val(CodeTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1403949845UI), SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(922103788UI), SqlDataType.DateTime, Format(DateValuePicker.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2492997876UI), SqlDataType.varchar, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1796515528UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1683458546UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(4008340472UI), SqlDataType.int, Val(BranchLookup.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(60203866UI), SqlDataType.int, Val(_categoryLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2995935762UI), SqlDataType.int, Val(RegionLookup.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(4045111888UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(134003058UI), SqlDataType.varchar, Trim(ClassLookUp.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1915320681UI), SqlDataType.varchar, Trim(CustomerLookup.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(922472327UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1839619244UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3383145789UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3688861428UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(937420677UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(4036736204UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(19905221UI), SqlDataType.float, Val(SeventhDetailTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1063312047UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3658457555UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(825573335UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(468965267UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(4115509257UI), SqlDataType.varchar, KindComboBox.Text, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1461823254UI), SqlDataType.varchar, FirstComboBox.Text, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(477413121UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2718588284UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(4225550956UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2591733711UI), SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1635779740UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(4161623034UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2755746931UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2264656323UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(18353970UI), SqlDataType.float, Val(ItemSixTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2233027871UI), SqlDataType.float, Val(ItemSevenTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2696972761UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2310849266UI), SqlDataType.float, Val(FifthDetailTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1095242070UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(339726297UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1487190033UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3171639479UI), SqlDataType.float, Val(FourthDetailTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3385999625UI), SqlDataType.float, Val(DiscountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2360870580UI), SqlDataType.float, Val(ItemTwoTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(1183373310UI), SqlDataType.float, Val(FirstDetailTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2665333039UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(333590896UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3467636849UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(323593976UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2223282629UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1557189848UI), SqlDataType.float, Val(SeventhDetailTextBox.Text), ParamDirection.Input, True)
        ' The last parameter takes the current _titleLabel value through Val, so a blank or
        ' non-numeric label sends 0.
        _dataAccess.AddParameter([Module].uq(Of String)(4232027328UI), SqlDataType.int, Val(_titleLabel.Text), ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()
        ' As in SaveEntries, rows whose key cell is empty or Nothing are skipped.
        For row As Integer = 0 To DetailGridView.RowCount - 1
            If DetailGridView.GetRowCellValue(row, [Module].up(Of String)(275206629UI)) <> "" Then
                ' A row whose marker cell is 0 goes through SaveGridRow under the current entry
                ' value, the same call SaveEntries makes for each row. Any other value sends the
                ' row to SaveEntryRow, which takes only the row index.
                If DetailGridView.GetRowCellValue(row, [Module].uq(Of String)(794526651UI)) = 0 Then
                    SaveGridRow(row, CInt(Val(_titleLabel.Text)))
                Else
                    SaveEntryRow(row)
                End If
            End If
        Next
    End Sub
End Class

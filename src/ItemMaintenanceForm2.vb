''' <summary>
''' Runs a single-record maintenance screen over a DevExpress grid. Rows are listed, picked, edited
''' in bound controls and written back through stored-procedure calls on one shared DataAccess3
''' object. _mode ties the flow together: -1 while browsing, 1 after Add and 0 after Edit.
''' SaveButton_Click uses it to choose between SaveNewRecord and UpdateRecord, SaveAuditEntry and
''' CodeExists branch on it, and CloseForm asks for confirmation unless it is -1. LoadSelectedRow
''' copies the focused grid row into the controls and the two hidden labels, which later supply the
''' ids for update, delete and the follow-up statements. A spreadsheet import inserts or updates
''' rows in bulk, keyed on the file's first column.
''' </summary>
Public Class ItemMaintenanceForm2
    ''' <summary>
    ''' Holds the grid's rows; LoadGridData clears it before each fill so rows from earlier loads
    ''' don't pile up.
    ''' </summary>
    Dim _dataSet As New DataSet
    ''' <summary>
    ''' Backs ParentComboBox's list; LoadKindList clears and refills it.
    ''' </summary>
    Dim _lookupDataSet As New DataSet
    ''' <summary>
    ''' One data-access object serves every query and command here. PrepareCommand, the AddParameter
    ''' calls and ExecuteCommand run back to back on this shared instance, so nothing else should
    ''' use it between them.
    ''' </summary>
    Dim _db As New DataAccess3
    ''' <summary>
    ''' Scratch text for the statement about to run; each method that uses it assigns it first, so
    ''' its value carries no meaning between calls.
    ''' </summary>
    Dim _sql As String
    ''' <summary>
    ''' Screen state: -1 while browsing, 1 after EnterAddMode, 0 after EnterEditMode.
    ''' SaveButton_Click, SaveAuditEntry, CodeExists and CloseForm branch on it.
    ''' </summary>
    Dim _mode As Integer = -1
    ''' <summary>
    ''' Last code CodeExists got back from its lookup; it is compared with the trimmed item code
    ''' right after being set.
    ''' </summary>
    Dim _existingCode As String
    ''' <summary>
    ''' Trimmed item code captured when editing starts.
    ''' </summary>
    Dim _originalCode As String
    Dim _flag As Boolean = False
    ''' <summary>
    ''' Prepended to the padded number in GenerateNewCode; ResetForm sets it back.
    ''' </summary>
    Dim _codePrefix As String = ""

    ''' <summary>
    ''' Hides columns and sets captions on the bound grid. The columns must already exist, which is
    ''' why LoadGridData calls this only after binding the data source.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        DataGridView.Columns("").Visible = False
        ' Centers the cells of the "Lead" column.
        DataGridView.Columns("Lead").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DataGridView.Columns("").Caption = ""
        DataGridView.Columns("").Caption = ""
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Caption = ""
        DataGridView.Columns("").Caption = ""
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
        DataGridView.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database. The caller's filter and an optional per-user condition
    ''' are joined into one statement, the shared data set is refilled, and the grid is rebound and
    ''' laid out again. ResetForm and both browse resets pass AppSettings.DefaultFilter;
    ''' RefreshButton_Click passes its own literal.
    ''' </summary>
    Public Sub LoadGridData(ByVal filter As String)
        Dim condition As String = ""
        ' The user-id condition is added only when AppSettings.UserLevel matches this literal; for
        ' any other level the statement carries just the filter.
        If AppSettings.UserLevel = "" Then
            condition = condition & "" & AppSettings.UserId
        End If
        ' Without the clear, the fill would add to the rows still held from the previous load.
        _dataSet.Clear()
        ' The statement is plain concatenation, so the filter text goes into it unchanged.
        _sql = "" & filter & "" & condition & ""
        _db.FillDataSet(_sql, _dataSet)
        ' The grid reads the first table's DefaultView; a query that returns no result set leaves
        ' Tables(0) missing, and this line throws.
        DataGrid.DataSource = _dataSet.Tables(0).DefaultView
        ' Auto width is switched off first so BestFitColumns sizes each column to its content
        ' instead of squeezing all columns into the grid's width.
        DataGridView.OptionsView.ColumnAutoWidth = False
        DataGridView.BestFitColumns()
        ' Shows a row count in the footer of one column.
        DataGridView.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        DataGridView.Columns("").SummaryItem.DisplayFormat = ""
        ' Visibility and captions are set after best-fit and the summary; the stored layout is
        ' applied last.
        ConfigureGridColumns()
        AppSettings.ApplyGridLayout(DataGridView, "")
    End Sub

    ''' <summary>
    ''' Loads the list behind ParentComboBox. Its value member is what SaveNewRecord and
    ''' UpdateRecord send as an int and what LoadSelectedRow selects by.
    ''' </summary>
    Public Sub LoadKindList()
        _lookupDataSet.Clear()
        _sql = ""
        _db.FillDataSet(_sql, _lookupDataSet)
        ' ResetForm runs this before the grid load, so the parent list is in place before any row
        ' is copied into the form.
        ParentComboBox.DataSource = _lookupDataSet.Tables(0).DefaultView
        ParentComboBox.DisplayMember = ""
        ParentComboBox.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Appends one leading entry, then the second column (index 1) of each returned row, to the
    ''' target's Items. Existing items are kept, so calling it twice on one box lists every entry
    ''' twice. For example, a query returning rows (1,"A") and (2,"B") adds the leading entry, then
    ''' "A" and "B".
    ''' </summary>
    Public Sub FillComboBox(ByVal target As ComboBox, ByVal query As String)
        Dim data As New DataSet
        data.Clear()
        _sql = query
        ' The fill goes into this local data set, which is disposed at the end; _sql only holds
        ' the query text.
        _db.FillDataSet(_sql, data)
        target.Items.Add("")
        For i As Integer = 0 To data.Tables(0).Rows.Count - 1
            target.Items.Add(data.Tables(0).Rows(i).Item(1))
        Next
        data.Dispose()
    End Sub

    ''' <summary>
    ''' Inserts the record shown in the form through a stored procedure. It passes the hidden id,
    ''' the trimmed text fields, the parent combo's SelectedValue and the two optional dates in a
    ''' fixed order that must stay aligned with the procedure's parameter list. When the amount box
    ''' holds a non-zero number, the new record's id is read back and handed to SaveAuditEntry.
    ''' </summary>
    Public Sub SaveNewRecord()
        _db.PrepareCommand("", CommandKind.StoredProcedure)
        ' Val turns the label's text into a number, so a blank label gives 0 rather than an error.
        _db.AddParameter("", SqlDataType.int, Val(IdHiddenLabel.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ItemCodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(DescriptionTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.int, ParentComboBox.SelectedValue, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(TitleTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(SecondLineTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(CityTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(SecondNameTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ComputedTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(AliasTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(KeywordTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(PostalCodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ReferenceTextBox.Text), ParamDirection.Input, True)
        ' An unchecked picker means no date: DBNull goes to the procedure instead of the picker's
        ' current text.
        If ExpiryDatePicker.Checked Then
            _db.AddParameter("", SqlDataType.DateTime, ExpiryDatePicker.Text, ParamDirection.Input, True)
        Else
            _db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If EffectiveDatePicker.Checked Then
            _db.AddParameter("", SqlDataType.DateTime, EffectiveDatePicker.Text, ParamDirection.Input, True)
        Else
            _db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' Combo boxes send their Text untrimmed, unlike the text boxes.
        _db.AddParameter("", SqlDataType.varchar, LevelComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(PostalCodeTextBox2.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(WebsiteTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, RegionComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(RegionCodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(TelephoneTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(FaxTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(MobileTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(NotesTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(PhoneTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ContactNameTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ExtraInfoTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, StatusComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, KindComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ParentCodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(CategoryTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, TypeComboBox.Text, ParamDirection.Input, True)
        ' A constant 0 goes in this slot on every insert.
        _db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Here the active flag comes before the user id. UpdateRecord sends these two in the
        ' opposite order, so the two parameter lists can't be edited as one.
        _db.AddParameter("", SqlDataType.Bit, IsActiveCheckBox.Checked, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _db.ExecuteCommand()
        ' Val reads leading digits, so "150abc" counts as 150 and " -20" as -20. Only a value that
        ' parses to exactly 0, blank included, skips this step.
        If Val(AmountTextBox.Text) <> 0 Then
            ' Single quotes in the code are doubled so the code can sit inside a quoted SQL
            ' literal. The lookup uses the code and the user id to fetch the id that
            ' SaveAuditEntry needs.
            _sql = "" & Replace(Trim(ItemCodeTextBox.Text), "'", "''") & "" & AppSettings.UserId
            SaveAuditEntry(CInt(_db.ExecuteScalar(_sql)))
        End If
    End Sub

    ''' <summary>
    ''' Runs one statement built from the two values, each with single quotes doubled.
    ''' LookupField_KeyDown calls it on F2 when AppSettings.RecordExists reports the value as
    ''' absent.
    ''' </summary>
    Public Sub WriteAuditLog(ByVal source As String, ByVal value As String)
        _sql = "" & Replace(source, "'", "''") & "" & Replace(value, "'", "''") & ""
        _db.ExecuteNonQuery(_sql)
    End Sub

    ''' <summary>
    ''' Updates the loaded record through a stored procedure. It sends the same leading parameters
    ''' as SaveNewRecord, then the record id from _hiddenIdLabel as the last parameter.
    ''' SaveAuditEntry runs afterwards whatever the amount, and since _mode is 0 its first statement
    ''' runs too.
    ''' </summary>
    Public Sub UpdateRecord()
        _db.PrepareCommand("", CommandKind.StoredProcedure)
        _db.AddParameter("", SqlDataType.int, Val(IdHiddenLabel.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ItemCodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(DescriptionTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.int, ParentComboBox.SelectedValue, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(TitleTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(SecondLineTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(CityTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(SecondNameTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ComputedTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(AliasTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(KeywordTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(PostalCodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ReferenceTextBox.Text), ParamDirection.Input, True)
        If ExpiryDatePicker.Checked Then
            _db.AddParameter("", SqlDataType.DateTime, ExpiryDatePicker.Text, ParamDirection.Input, True)
        Else
            _db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If EffectiveDatePicker.Checked Then
            _db.AddParameter("", SqlDataType.DateTime, EffectiveDatePicker.Text, ParamDirection.Input, True)
        Else
            _db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _db.AddParameter("", SqlDataType.varchar, LevelComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(PostalCodeTextBox2.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(WebsiteTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, RegionComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(RegionCodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(TelephoneTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(FaxTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(MobileTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(NotesTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(PhoneTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ContactNameTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ExtraInfoTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, StatusComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, KindComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(ParentCodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, Trim(CategoryTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.varchar, TypeComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' User id before the active flag here, the reverse of SaveNewRecord.
        _db.AddParameter("", SqlDataType.Bit, IsActiveCheckBox.Checked, ParamDirection.Input, True)
        ' Identifies the row to update; LoadSelectedRow filled this label from the "ID MITRA"
        ' cell, and a blank label becomes 0 through Val.
        _db.AddParameter("", SqlDataType.int, Val(_hiddenIdLabel.Text), ParamDirection.Input, True)
        _db.ExecuteCommand()
        SaveAuditEntry(CInt(Val(_hiddenIdLabel.Text)))
    End Sub

    ''' <summary>
    ''' Runs follow-up statements for a record id, each built with a prefix taken from
    ''' AppSettings.RoleDataSet at the row matching the current role's selected index. In edit mode
    ''' (_mode 0) one statement runs first. ModeComboBox.Text then picks between two statements that
    ''' carry the amount's absolute value; text matching neither Case label runs neither.
    ''' </summary>
    Public Sub SaveAuditEntry(ByVal recordId As Integer)
        ' The role combo's index doubles as a row index into the role table, so the two must stay
        ' in the same order; an index past the last row throws.
        Dim prefix As String = CStr(AppSettings.RoleDataSet.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex).Item(""))
        If _mode = 0 Then
            _sql = "" & prefix & "" & recordId
            _db.ExecuteNonQuery(_sql)
        End If
        Select Case ModeComboBox.Text
            Case ""
                ' Math.Abs drops the sign: an amount of "-250" is sent as 250, the same as "250".
                _sql = "" & prefix & "" & recordId & "" & Math.Abs(Val(AmountTextBox.Text)) & ""
                _db.ExecuteNonQuery(_sql)
            Case "Tidak"
                _sql = "" & prefix & "" & recordId & "" & Math.Abs(Val(AmountTextBox.Text)) & ""
                _db.ExecuteNonQuery(_sql)
        End Select
    End Sub

    ''' <summary>
    ''' Runs one statement keyed on the numeric id in _hiddenIdLabel. ActivateButton_Click calls it
    ''' only after the dependency count and a Yes confirmation.
    ''' </summary>
    Public Sub RemoveEntry()
        _sql = "" & Val(_hiddenIdLabel.Text)
        _db.ExecuteNonQuery(_sql)
    End Sub

    ''' <summary>
    ''' Puts the form into browse state at load time. The first ModeComboBox entry is selected, the
    ''' parent list is loaded before the grid, and only Add, Cancel, Exit and the grid are usable.
    ''' </summary>
    Public Sub ResetForm()
        _codePrefix = ""
        ' ModeComboBox needs at least one item here, or setting index 0 throws.
        ModeComboBox.SelectedIndex = 0
        LoadKindList()
        LoadGridData(AppSettings.DefaultFilter)
        AddButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        ActivateButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        DataGrid.Enabled = True
        _searchGroup.Enabled = False
    End Sub

    ''' <summary>
    ''' Switches to entering a new record. The grid is locked, Save becomes the only write button, a
    ''' new id and code are generated and defaults are filled. _mode becomes 1 only at the end.
    ''' </summary>
    Public Sub EnterAddMode()
        _searchGroup.Enabled = True
        DataGrid.Enabled = False
        AddButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        ActivateButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        ' Runs before the defaults are filled, so the id in IdHiddenLabel and the code are ready
        ' when Save is pressed.
        GenerateNewCode()
        DescriptionTextBox.Focus()
        ExpiryDatePicker.Checked = False
        EffectiveDatePicker.Checked = False
        AliasTextBox.Text = AppSettings.DefaultAliasValue
        ComputedTextBox.Text = AppSettings.DefaultComputedValue
        ' ComputedTextBox was just set to AppSettings.DefaultComputedValue, so this picks the
        ' first branch of UpdateTypeOptions.
        UpdateTypeOptions()
        ' Index 0 needs a non-empty list; an empty parent list makes this throw.
        ParentComboBox.SelectedIndex = 0
        StatusComboBox.SelectedIndex = 0
        KindComboBox.SelectedIndex = 0
        _mode = 1
    End Sub

    ''' <summary>
    ''' Unlocks the fields for the row LoadSelectedRow already copied in, without clearing or
    ''' regenerating anything. _mode 0 routes Save to UpdateRecord.
    ''' </summary>
    Public Sub EnterEditMode()
        _searchGroup.Enabled = True
        DataGrid.Enabled = False
        AddButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        ActivateButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        _mode = 0
        _originalCode = Trim(ItemCodeTextBox.Text)
        DescriptionTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Returns to browsing after a save. The grid is reloaded first, then the fields are cleared
    ''' and _mode is set to -1. The date pickers, IsActiveCheckBox, LevelComboBox, RegionComboBox,
    ''' ModeComboBox and the two hidden labels keep their values.
    ''' </summary>
    Public Sub EnterBrowseMode()
        LoadGridData(AppSettings.DefaultFilter)
        _searchGroup.Enabled = False
        DataGrid.Enabled = True
        AddButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        ActivateButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        AddButton.Focus()
        ItemCodeTextBox.Clear()
        DescriptionTextBox.Clear()
        ParentComboBox.SelectedIndex = -1
        TitleTextBox.Clear()
        SecondLineTextBox.Clear()
        CityTextBox.Clear()
        SecondNameTextBox.Clear()
        ComputedTextBox.Clear()
        ParentCodeTextBox.Clear()
        CategoryTextBox.Clear()
        ' TypeComboBox goes back to its first entry rather than to no selection.
        TypeComboBox.SelectedIndex = 0
        AliasTextBox.Clear()
        KeywordTextBox.Clear()
        CodeTextBox.Clear()
        PostalCodeTextBox.Clear()
        ReferenceTextBox.Clear()
        PostalCodeTextBox2.Clear()
        WebsiteTextBox.Clear()
        RegionCodeTextBox.Clear()
        TelephoneTextBox.Clear()
        FaxTextBox.Clear()
        MobileTextBox.Clear()
        NotesTextBox.Clear()
        PhoneTextBox.Clear()
        ContactNameTextBox.Clear()
        ExtraInfoTextBox.Clear()
        StatusComboBox.SelectedIndex = -1
        KindComboBox.SelectedIndex = -1
        AmountTextBox.Clear()
        _mode = -1
    End Sub

    ''' <summary>
    ''' Same steps as EnterBrowseMode, run after RemoveEntry so the removed row disappears from the
    ''' grid.
    ''' </summary>
    Public Sub EnterBrowseModeAfterDelete()
        LoadGridData(AppSettings.DefaultFilter)
        _searchGroup.Enabled = False
        DataGrid.Enabled = True
        AddButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        ActivateButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        AddButton.Focus()
        ItemCodeTextBox.Clear()
        DescriptionTextBox.Clear()
        ParentComboBox.SelectedIndex = -1
        TitleTextBox.Clear()
        SecondLineTextBox.Clear()
        CityTextBox.Clear()
        SecondNameTextBox.Clear()
        ComputedTextBox.Clear()
        ParentCodeTextBox.Clear()
        CategoryTextBox.Clear()
        TypeComboBox.SelectedIndex = 0
        AliasTextBox.Clear()
        KeywordTextBox.Clear()
        CodeTextBox.Clear()
        PostalCodeTextBox.Clear()
        ReferenceTextBox.Clear()
        PostalCodeTextBox2.Clear()
        WebsiteTextBox.Clear()
        RegionCodeTextBox.Clear()
        TelephoneTextBox.Clear()
        FaxTextBox.Clear()
        MobileTextBox.Clear()
        NotesTextBox.Clear()
        PhoneTextBox.Clear()
        ContactNameTextBox.Clear()
        ExtraInfoTextBox.Clear()
        StatusComboBox.SelectedIndex = -1
        KindComboBox.SelectedIndex = -1
        AmountTextBox.Clear()
        _mode = -1
    End Sub

    ''' <summary>
    ''' Drops the current entry without touching the database or reloading the grid. Unlike the two
    ''' browse resets, it also disables CancelButton.
    ''' </summary>
    Public Sub CancelEdit()
        _searchGroup.Enabled = False
        DataGrid.Enabled = True
        AddButton.Enabled = True
        AddButton.Focus()
        EditButton.Enabled = False
        SaveButton.Enabled = False
        ActivateButton.Enabled = False
        CancelButton.Enabled = False
        ExitButton.Enabled = True
        _mode = -1
        ItemCodeTextBox.Clear()
        DescriptionTextBox.Clear()
        ParentComboBox.SelectedIndex = -1
        TitleTextBox.Clear()
        SecondLineTextBox.Clear()
        CityTextBox.Clear()
        SecondNameTextBox.Clear()
        ComputedTextBox.Clear()
        ParentCodeTextBox.Clear()
        CategoryTextBox.Clear()
        TypeComboBox.SelectedIndex = 0
        AliasTextBox.Clear()
        KeywordTextBox.Clear()
        CodeTextBox.Clear()
        PostalCodeTextBox.Clear()
        ReferenceTextBox.Clear()
        PostalCodeTextBox2.Clear()
        WebsiteTextBox.Clear()
        RegionCodeTextBox.Clear()
        TelephoneTextBox.Clear()
        FaxTextBox.Clear()
        MobileTextBox.Clear()
        NotesTextBox.Clear()
        PhoneTextBox.Clear()
        ContactNameTextBox.Clear()
        ExtraInfoTextBox.Clear()
        StatusComboBox.SelectedIndex = -1
        KindComboBox.SelectedIndex = -1
        AmountTextBox.Clear()
    End Sub

    ''' <summary>
    ''' Closes at once while browsing. In add or edit mode a Yes on the prompt is needed, and No
    ''' leaves the form and its state as they were.
    ''' </summary>
    Public Sub CloseForm()
        If _mode = -1 Then
            Me.Close()
            ' The open flag is cleared after Close returns.
            AppSettings.IsFormOpen = False
        ElseIf MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
            AppSettings.IsFormOpen = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the controls and hidden labels, then fetches the amount and
    ''' mode with two scalar queries keyed on the role prefix and the row's id. Nothing happens
    ''' unless a data row is focused and at least one row is selected.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If DataGridView.FocusedRowHandle >= 0 AndAlso DataGridView.SelectedRowsCount > 0 Then
            ' "ID MITRA" supplies the id used by UpdateRecord, RemoveEntry, CodeExists and the
            ' delete check; "Kode" goes to the other hidden label, which the stored procedures
            ' receive first.
            _hiddenIdLabel.Text = CStr(DataGridView.GetFocusedRowCellValue("ID MITRA"))
            IdHiddenLabel.Text = CStr(DataGridView.GetFocusedRowCellValue("Kode"))
            ' CStr on a DBNull cell throws, so these text columns must hold values; only the two
            ' date cells are tested for DBNull.
            ItemCodeTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            DescriptionTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            ParentComboBox.SelectedValue = DataGridView.GetFocusedRowCellValue("")
            TitleTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            SecondLineTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            CityTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            SecondNameTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            ComputedTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            ParentCodeTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            AliasTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            CategoryTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            TypeComboBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            KeywordTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            CodeTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            PostalCodeTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            ' A null date leaves the picker unchecked, which the save methods turn back into
            ' DBNull.
            If IsDBNull(DataGridView.GetFocusedRowCellValue("")) Then
                ExpiryDatePicker.Checked = False
            Else
                ExpiryDatePicker.Checked = True
                ExpiryDatePicker.Value = CDate(DataGridView.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(DataGridView.GetFocusedRowCellValue("")) Then
                EffectiveDatePicker.Checked = False
            Else
                EffectiveDatePicker.Checked = True
                EffectiveDatePicker.Value = CDate(DataGridView.GetFocusedRowCellValue(""))
            End If
            LevelComboBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            PostalCodeTextBox2.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            WebsiteTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            RegionComboBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            RegionCodeTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            TelephoneTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            FaxTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            MobileTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            NotesTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            PhoneTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            ContactNameTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            ExtraInfoTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            StatusComboBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            KindComboBox.Text = CStr(DataGridView.GetFocusedRowCellValue(""))
            ' CBool of DBNull throws as well.
            IsActiveCheckBox.Checked = CBool(DataGridView.GetFocusedRowCellValue(""))
            ' The same role-row prefix as in SaveAuditEntry, so the amount and mode read here are
            ' keyed the same way as the statements it runs.
            Dim prefix As String = CStr(AppSettings.RoleDataSet.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex).Item(""))
            _sql = "" & prefix & "" & Val(_hiddenIdLabel.Text)
            AmountTextBox.Text = CStr(_db.ExecuteScalar(_sql))
            _sql = "" & prefix & "" & Val(_hiddenIdLabel.Text)
            ModeComboBox.Text = CStr(_db.ExecuteScalar(_sql))
        End If
    End Sub

    ''' <summary>
    ''' Asks the database for the next id for the current user and builds the item code from
    ''' _codePrefix, a run of pad characters and the id, so the number part is five characters wide.
    ''' For id "42", three pad characters go before it. An id longer than five characters gives
    ''' StrDup a negative count, which throws.
    ''' </summary>
    Public Sub GenerateNewCode()
        IdHiddenLabel.Text = CStr(_db.ExecuteScalar("" & AppSettings.UserId))
        ItemCodeTextBox.Text = _codePrefix & StrDup(5 - Trim(IdHiddenLabel.Text).Length, "") & Trim(IdHiddenLabel.Text)
    End Sub

    ''' <summary>
    ''' Derives TypeComboBox from ComputedTextBox, comparing case-insensitively. With a default of
    ''' "abc" and text "ABC" the first literal is chosen; with any other text it is "4A".
    ''' </summary>
    Public Sub UpdateTypeOptions()
        If UCase(AppSettings.DefaultComputedValue) = UCase(ComputedTextBox.Text) Then
            TypeComboBox.Text = ""
        Else
            TypeComboBox.Text = "4A"
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the item code already exists. The check is off entirely when
    ''' AppSettings.DuplicateCheckMode equals this literal. Otherwise a scalar lookup returns a
    ''' code, and a match with the trimmed code means a duplicate. The add-mode lookup uses the code
    ''' and user id; the edit-mode one also carries the record's id from _hiddenIdLabel.
    ''' </summary>
    Public Function CodeExists() As Boolean
        If AppSettings.DuplicateCheckMode = "" Then
            Return False
        End If
        If _mode = 1 Then
            _existingCode = CStr(_db.ExecuteScalar("" & Replace(Trim(ItemCodeTextBox.Text), "'", "''") & "" & AppSettings.UserId))
            ' The match is exact string equality against the trimmed text.
            If Trim(ItemCodeTextBox.Text) = _existingCode Then
                Return True
            End If
            Return False
        End If
        ' Reached for any _mode other than 1; SaveButton_Click only calls this while adding or
        ' editing, so here it is 0.
        _existingCode = CStr(_db.ExecuteScalar("" & Val(_hiddenIdLabel.Text) & "" & Replace(Trim(ItemCodeTextBox.Text), "'", "''") & "" & AppSettings.UserId))
        If Trim(ItemCodeTextBox.Text) = _existingCode Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Sets up the form on load: autocomplete on the parent combo, the initial browse state,
    ''' Description's casing by setting and upper case on City.
    ''' </summary>
    Private Sub ItemMaintenanceForm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ParentComboBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ParentComboBox.AutoCompleteSource = AutoCompleteSource.ListItems
        ResetForm()
        ' The setting is upper-cased before matching, so its own case doesn't matter; a value
        ' matching neither label leaves Description's casing unchanged.
        Select Case UCase(AppSettings.TextCaseSetting)
            Case ""
                DescriptionTextBox.CharacterCasing = CharacterCasing.Upper
            Case ""
                DescriptionTextBox.CharacterCasing = CharacterCasing.Lower
        End Select
        ' EnterAddMode later fills AliasTextBox with AppSettings.DefaultAliasValue.
        AliasTextBox.Text = ""
        CityTextBox.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Two gates before add mode. For any role other than index 0, HasAccess must pass; then CanAdd
    ''' must pass for every role. Either refusal shows a message and leaves the state unchanged.
    ''' </summary>
    Private Sub AddButton_Click(sender As Object, e As EventArgs) Handles AddButton.Click
        ' And evaluates both sides, so HasAccess is called even for role index 0.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    ''' <summary>
    ''' Same two gates as AddButton_Click, with CanEdit in place of CanAdd.
    ''' </summary>
    Private Sub EditButton_Click(sender As Object, e As EventArgs) Handles EditButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Checks fields in order and stops at the first failure with a message and focus on that
    ''' field. The order is code, description, parent selection, duplicate code, Code length, mode
    ''' for a non-zero amount, then Computed for two parent values. Only after all pass does it
    ''' insert or update by _mode and return to browsing.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        If Trim(ItemCodeTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ItemCodeTextBox.Focus()
            Exit Sub
        End If
        If Trim(DescriptionTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DescriptionTextBox.Focus()
            Exit Sub
        End If
        If ParentComboBox.SelectedIndex = -1 Or Trim(ParentComboBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ParentComboBox.Focus()
            Exit Sub
        End If
        If CodeExists() Then
            MsgBox("", MsgBoxStyle.Critical)
            ItemCodeTextBox.Focus()
            Exit Sub
        End If
        ' A non-blank Code must be exactly 10 characters long, counting the untrimmed length:
        ' "12345" is refused and "1234567890" passes.
        If Trim(CodeTextBox.Text) <> "" And Not Trim(CStr(CodeTextBox.Text.Length)) = 10 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The mode is required only when an amount is given, because SaveAuditEntry uses it to
        ' choose its statement.
        If Val(AmountTextBox.Text) <> 0 AndAlso (ModeComboBox.SelectedIndex = -1 Or Trim(ModeComboBox.Text) = "") Then
            MsgBox("", MsgBoxStyle.Information)
            ModeComboBox.Focus()
            Exit Sub
        End If
        Dim selectedParent As Object = ParentComboBox.SelectedValue
        ' Parent values 6 and 11 require ComputedTextBox to be filled.
        If (selectedParent = 6 OrElse selectedParent = 11) AndAlso Trim(ComputedTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ComputedTextBox.Focus()
            Exit Sub
        End If
        ' _mode is 1 only after EnterAddMode; 0 from edit goes to UpdateRecord.
        If _mode = 1 Then
            SaveNewRecord()
        Else
            UpdateRecord()
        End If
        EnterBrowseMode()
    End Sub

    ''' <summary>
    ''' Removes the loaded record after the role and CanDelete gates, a dependency check and a Yes
    ''' confirmation.
    ''' </summary>
    Private Sub ActivateButton_Click(sender As Object, e As EventArgs) Handles ActivateButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sql = "" & Val(_hiddenIdLabel.Text) & ""
        ' A scalar count above zero for this id blocks removal before the confirmation is shown.
        If _db.ExecuteScalar(_sql) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            RemoveEntry()
            EnterBrowseModeAfterDelete()
        End If
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        CancelEdit()
    End Sub

    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles ExitButton.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' One handler serves every listed text box. On entry a color property is set by late binding,
    ''' so it works for any sender with that property; TextBox_Leave sets it back to white.
    ''' </summary>
    Private Sub TextBox_Enter(sender As Object, e As EventArgs) Handles ReferenceTextBox.Enter, CodeTextBox.Enter, KeywordTextBox.Enter,
            SecondNameTextBox.Enter, AliasTextBox.Enter, CityTextBox.Enter, SecondLineTextBox.Enter, TitleTextBox.Enter,
            DescriptionTextBox.Enter, ItemCodeTextBox.Enter, PostalCodeTextBox.Enter, PostalCodeTextBox2.Enter,
            ExtraInfoTextBox.Enter, ContactNameTextBox.Enter, PhoneTextBox.Enter, NotesTextBox.Enter, MobileTextBox.Enter,
            RegionCodeTextBox.Enter, FaxTextBox.Enter, TelephoneTextBox.Enter, WebsiteTextBox.Enter, ParentCodeTextBox.Enter,
            AmountTextBox.Enter, CategoryTextBox.Enter
        CallByName(sender, "", CallType.Set, Color.Aquamarine)
    End Sub

    Private Sub TextBox_Leave(sender As Object, e As EventArgs) Handles ReferenceTextBox.Leave, CodeTextBox.Leave, KeywordTextBox.Leave,
            SecondNameTextBox.Leave, AliasTextBox.Leave, CityTextBox.Leave, SecondLineTextBox.Leave, TitleTextBox.Leave,
            DescriptionTextBox.Leave, ItemCodeTextBox.Leave, PostalCodeTextBox.Leave, PostalCodeTextBox2.Leave,
            ExtraInfoTextBox.Leave, ContactNameTextBox.Leave, PhoneTextBox.Leave, NotesTextBox.Leave, MobileTextBox.Leave,
            RegionCodeTextBox.Leave, FaxTextBox.Leave, TelephoneTextBox.Leave, WebsiteTextBox.Leave, ParentCodeTextBox.Leave,
            AmountTextBox.Leave, CategoryTextBox.Leave
        CallByName(sender, "", CallType.Set, Color.White)
    End Sub

    ''' <summary>
    ''' Selecting a row with the mouse loads it and switches the buttons to selected-row state:
    ''' Edit, Activate and Cancel on, Save and Add off.
    ''' </summary>
    Private Sub DataGridView_Click(sender As Object, e As EventArgs) Handles DataGridView.Click
        If DataGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            ActivateButton.Enabled = True
            SaveButton.Enabled = False
            AddButton.Enabled = False
        End If
    End Sub

    Private Sub DataGridView_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView.DoubleClick
        If DataGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            ' The same role, HasAccess and CanEdit checks as the Edit button apply on double-click.
            ' The row is loaded even when the edit is refused.
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Reached only after both checks pass; a refusal leaves the loaded row in the fields
            ' and the buttons as they were.
            EnterEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the focused row after every key release in the grid, so moving through rows with the
    ''' arrow keys updates the fields each time.
    ''' </summary>
    Private Sub DataGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView.KeyUp
        If DataGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            ActivateButton.Enabled = True
            SaveButton.Enabled = False
            AddButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the code to Description only when the code isn't blank.
    ''' </summary>
    Private Sub ItemCodeTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ItemCodeTextBox.KeyPress
        If e.KeyChar = Chr(13) AndAlso Trim(ItemCodeTextBox.Text) <> "" Then
            DescriptionTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the parent combo only when Description isn't blank.
    ''' </summary>
    Private Sub DescriptionTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DescriptionTextBox.KeyPress
        If e.KeyChar = Chr(13) AndAlso Trim(DescriptionTextBox.Text) <> "" Then
            ParentComboBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter advances with a SendKeys keystroke only when the first late-bound read isn't -1 and
    ''' the second isn't blank once trimmed; otherwise the key stays in the combo.
    ''' </summary>
    Private Sub ComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ParentComboBox.KeyPress, RegionComboBox.KeyPress,
            KindComboBox.KeyPress, StatusComboBox.KeyPress, LevelComboBox.KeyPress, ModeComboBox.KeyPress
        If e.KeyChar = Chr(13) AndAlso Not (CallByName(sender, "", CallType.Get) = -1 Or Trim(CStr(CallByName(sender, "", CallType.Get))) = "") Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub Field_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ReferenceTextBox.KeyPress, KeywordTextBox.KeyPress,
            SecondNameTextBox.KeyPress, AliasTextBox.KeyPress, CityTextBox.KeyPress, SecondLineTextBox.KeyPress,
            TitleTextBox.KeyPress, PostalCodeTextBox.KeyPress, EffectiveDatePicker.KeyPress, ExpiryDatePicker.KeyPress,
            ParentCodeTextBox.KeyPress, AmountTextBox.KeyPress, TypeComboBox.KeyPress, CategoryTextBox.KeyPress
        ' For these fields Enter advances with no blank check.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Handles two jobs. Enter moves on once the field has content. Any ASCII letter or digit opens
    ''' the lookup dialog modally, with the typed character stored in AppSettings.LookupInitialChar.
    ''' </summary>
    Private Sub ComputedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComputedTextBox.KeyPress
        If e.KeyChar = Chr(13) And CallByName(sender, "", CallType.Get) <> "" Then
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Set, "")
            End If
            SendKeys.Send("")
        End If
        ' And binds tighter than Or, so this reads as three ranges: 'k' (107) falls in 97–122 and
        ' opens the lookup, while '-' (45) falls in none.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.LookupInitialChar = CStr(e.KeyChar)
            ' The handler is wired only to ComputedTextBox, so this test holds whenever the
            ' handler runs.
            If sender.Equals(ComputedTextBox) Then
                AppSettings.LookupQuery = CStr("" & Replace(CStr(CallByName(sender, "", CallType.Get)), "'", "''") & "")
                My.Forms.LookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter advances, and every character except backspace (8) that AppSettings.IsDigitCode
    ''' rejects is swallowed by replacing it with Chr(0). Enter itself also passes through this
    ''' filter after its keystroke has been sent.
    ''' </summary>
    Private Sub NumericField_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodeTextBox.KeyPress, PostalCodeTextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        If e.KeyChar <> Chr(8) AndAlso Not AppSettings.IsDigitCode(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' On entry one Boolean property is set by late binding. Then, when the first read is -1 and a
    ''' value read through a nested object is above zero, the property is set to 0.
    ''' </summary>
    Private Sub ComboBox_Enter(sender As Object, e As EventArgs) Handles ParentComboBox.Enter, RegionComboBox.Enter, KindComboBox.Enter,
            StatusComboBox.Enter, LevelComboBox.Enter, TypeComboBox.Enter, ModeComboBox.Enter
        CallByName(sender, "", CallType.Set, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Set, 0)
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the lookup dialog with a query built from the field's value. F2 checks the value
    ''' with AppSettings.RecordExists: a blank value gives a message, an absent one is written
    ''' through WriteAuditLog and reported, and a present one is only reported. Other keys are
    ''' ignored.
    ''' </summary>
    Private Sub LookupField_KeyDown(sender As Object, e As KeyEventArgs) Handles AliasTextBox.KeyDown, ComputedTextBox.KeyDown, CityTextBox.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupQuery = CStr("" & Replace(CStr(CallByName(sender, "", CallType.Get)), "'", "''") & "")
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                    MsgBox("" & CallByName(sender, "", CallType.Get), MsgBoxStyle.Information)
                ElseIf Not AppSettings.RecordExists(CStr(CallByName(sender, "", CallType.Get)), Trim(CStr(CallByName(sender, "", CallType.Get)))) Then
                    WriteAuditLog(CStr(CallByName(sender, "", CallType.Get)), Trim(CStr(CallByName(sender, "", CallType.Get))))
                    MsgBox(CallByName(sender, "", CallType.Get) & "", MsgBoxStyle.Information)
                Else
                    MsgBox(CallByName(sender, "", CallType.Get) & "", MsgBoxStyle.Information)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Double-click opens the same lookup as F1.
    ''' </summary>
    Private Sub LookupField_DoubleClick(sender As Object, e As EventArgs) Handles AliasTextBox.DoubleClick, ComputedTextBox.DoubleClick, CityTextBox.DoubleClick
        AppSettings.LookupQuery = CStr("" & Replace(CStr(CallByName(sender, "", CallType.Get)), "'", "''") & "")
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Exports the grid as shown to a spreadsheet file; nothing is written if the dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub ExportMenuItem_Click(sender As Object, e As EventArgs) Handles ExportMenuItem.Click
        Dim saveDialog As New SaveFileDialog
        saveDialog.Filter = ""
        Dim options As New DevExpress.XtraPrinting.XlsxExportOptions
        ' SingleFilePageByPage puts the export into one file, split page by page.
        options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
        If saveDialog.ShowDialog() = DialogResult.OK Then
            DataGridView.ExportToXlsx(saveDialog.FileName, options)
        End If
    End Sub

    ''' <summary>
    ''' Shows a notice, then opens the file dialog only on Yes; the import itself runs in
    ''' ImportFileDialog_FileOk.
    ''' </summary>
    Private Sub ImportMenuItem_Click(sender As Object, e As EventArgs) Handles ImportMenuItem.Click
        MsgBox("", MsgBoxStyle.Information)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ImportFileDialog.Filter = ""
            ImportFileDialog.FileName = ""
            ImportFileDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads the chosen file into a data set and sends each row to one of two stored procedures,
    ''' chosen by the first column. A 0 inserts, a value above 0 updates that id, and a negative
    ''' value skips the row. Column 5 is never sent, and blank dates in columns 16 and 17 become
    ''' DBNull. The closing message reports how many rows went to each procedure.
    ''' </summary>
    Private Sub ImportFileDialog_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ImportFileDialog.FileOk
        Dim importData As New DataSet
        importData.Clear()
        _db.FillFromFile("", importData, "" & ImportFileDialog.FileName & "")
        Dim addedCount As Integer = 0
        Dim updatedCount As Integer = 0
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            ' Null cells of text columns become empty strings first. Typed columns keep DBNull,
            ' which the date checks below read as empty text.
            For columnIndex As Integer = 0 To importData.Tables(0).Columns.Count - 1
                If IsDBNull(importData.Tables(0).Rows(rowIndex).Item(columnIndex)) AndAlso importData.Tables(0).Columns(columnIndex).DataType Is GetType(String) Then
                    importData.Tables(0).Rows(rowIndex).Item(columnIndex) = ""
                End If
            Next
        Next
        ' Example: ids 0, 0, 17 and -1 give two inserts, one update and one skipped row, reported
        ' as 2 and 1.
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            Dim recordId As Object = importData.Tables(0).Rows(rowIndex).Item(0)
            If recordId = 0 Then
                _db.PrepareCommand("", CommandKind.StoredProcedure)
                ' Column positions are fixed, so the file's columns must come in the order these
                ' calls read them.
                _db.AddParameter("", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(1), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(2), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(3), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(4), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(6), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(7), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(8), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(9), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(10), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(11), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(12), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(13), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(14), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(15), ParamDirection.Input, True)
                ' Convert.ToString turns DBNull into an empty string, so a null date cell and an
                ' empty one both send DBNull.
                If Convert.ToString(importData.Tables(0).Rows(rowIndex).Item(16)) = "" Then
                    _db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    _db.AddParameter("", SqlDataType.DateTime, importData.Tables(0).Rows(rowIndex).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(importData.Tables(0).Rows(rowIndex).Item(17)) = "" Then
                    _db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    _db.AddParameter("", SqlDataType.DateTime, importData.Tables(0).Rows(rowIndex).Item(17), ParamDirection.Input, True)
                End If
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(18), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(19), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(20), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(21), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(22), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(23), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(24), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(25), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(26), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(27), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(28), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(29), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(30), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(31), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(32), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(33), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(34), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(35), ParamDirection.Input, True)
                ' Inserts end with the user id; updates add the row's own id after it.
                _db.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
                ' Rows are sent one at a time; a failure stops the loop with the earlier rows
                ' already sent and no summary shown.
                _db.ExecuteCommand()
                addedCount += 1
            ElseIf recordId > 0 Then
                _db.PrepareCommand("", CommandKind.StoredProcedure)
                _db.AddParameter("", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(1), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(2), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(3), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(4), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(6), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(7), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(8), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(9), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(10), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(11), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(12), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(13), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(14), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(15), ParamDirection.Input, True)
                If Convert.ToString(importData.Tables(0).Rows(rowIndex).Item(16)) = "" Then
                    _db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    _db.AddParameter("", SqlDataType.DateTime, importData.Tables(0).Rows(rowIndex).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(importData.Tables(0).Rows(rowIndex).Item(17)) = "" Then
                    _db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    _db.AddParameter("", SqlDataType.DateTime, importData.Tables(0).Rows(rowIndex).Item(17), ParamDirection.Input, True)
                End If
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(18), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(19), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(20), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(21), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(22), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(23), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(24), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(25), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(26), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(27), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(28), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(29), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(30), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(31), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(32), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(33), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(34), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(35), ParamDirection.Input, True)
                _db.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
                ' The id from column 0 identifies the record to update.
                _db.AddParameter("", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(0), ParamDirection.Input, True)
                _db.ExecuteCommand()
                updatedCount += 1
            End If
        Next
        ' Counts procedure calls, not whether a procedure changed anything.
        MsgBox("" & addedCount & "" & updatedCount, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Re-derives TypeComboBox each time ComputedTextBox is validated on leaving, so the type
    ''' follows edits made by hand.
    ''' </summary>
    Private Sub ComputedTextBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ComputedTextBox.Validating
        UpdateTypeOptions()
    End Sub

    ''' <summary>
    ''' Reloads with a fixed filter literal instead of AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        LoadGridData("")
    End Sub

    Private Sub DataGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 on the grid shows one cell of the focused row in a message box.
            MsgBox(DataGridView.GetFocusedRowCellValue(""), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub PrintMenuItem_Click(sender As Object, e As EventArgs) Handles PrintMenuItem.Click
        ' Printing is left to AppSettings.PrintGrid, which is given the grid, a literal and this
        ' form.
        AppSettings.PrintGrid(DataGridView, "", Me)
    End Sub
End Class

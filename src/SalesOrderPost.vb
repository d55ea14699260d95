''' <summary>
''' Maintains one kind of record through a DevExpress grid and a panel of input controls, with every
''' database call going through the shared DataAccess3 instance. Loading runs ResetForm, which fills
''' the type list and the grid; clicking or keying through the grid copies the focused row into the
''' inputs with LoadSelectedRow. New and Edit switch the shared mode field to 1 or 0. Save then
''' validates the inputs, calls InsertRecord or UpdateRecord and finishes with SaveDetail. The reset
''' methods put mode back to -1, which CloseForm reads to decide whether to ask before closing. Rows
''' can also be exported to XLSX or imported in bulk from a spreadsheet.
''' </summary>
Public Class RecordForm3

#Region " Declarations "

    ''' <summary>
    ''' Backs the grid. LoadRecords clears and refills it on each reload, and the grid is bound to
    ''' the first table's DefaultView.
    ''' </summary>
    Dim recordData As DataSet = New DataSet
    ''' <summary>
    ''' Holds the rows bound to TypeCombo. LoadTypeList clears and refills it each time ResetForm
    ''' runs.
    ''' </summary>
    Dim typeData As DataSet = New DataSet
    ''' <summary>
    ''' A single data-access object shared by every method. A stored-procedure call is built up over
    ''' several calls (CreateCommand, then AddParameter, then ExecuteCommand), so no other database
    ''' call may run between those steps.
    ''' </summary>
    Dim db As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' Scratch SQL text that nearly every method overwrites before it uses it. No method relies on
    ''' the value left by an earlier call.
    ''' </summary>
    Dim query As String
    ''' <summary>
    ''' Form state: -1 is idle, 1 is adding a new record and 0 is editing. It decides which save
    ''' path SaveButton_Click takes, which duplicate-check query runs, whether SaveDetail runs its
    ''' mode-0 statement, and whether CloseForm asks for confirmation.
    ''' </summary>
    Dim mode As Integer = -1
    ''' <summary>
    ''' Last scalar returned by the duplicate-number query in CodeExists. It is compared with the
    ''' trimmed NumberBox text.
    ''' </summary>
    Dim existingCode As String
    ''' <summary>
    ''' Last scalar returned by the duplicate-name query in NameExists.
    ''' </summary>
    Dim existingName As String
    Dim originalNumber As String
    ''' <summary>
    ''' Prepended to the generated number in LoadNextCode. ResetForm resets it before the first new
    ''' record is started.
    ''' </summary>
    Dim codePrefix As String = ""

#End Region

#Region " Methods "

    ''' <summary>
    ''' Applies captions, alignment and visibility to the grid columns by field name. LoadRecords
    ''' calls it after each rebind, so the settings are reapplied on every reload, and each name
    ''' used here must exist in the query result.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        RecordView.Columns("Action").Visible = False
        RecordView.Columns("Created Date").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ' Only the caption changes. LoadSelectedRow still reads this cell by its field name "No
        ' SO".
        RecordView.Columns("No SO").Caption = "No OI"
        RecordView.Columns("Created Date").Caption = "Created"
        RecordView.Columns("Updated By").Visible = False
        RecordView.Columns("").Caption = ""
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("Volume").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
        RecordView.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Runs a query built from the caller's filter text and binds the result to the grid. The
    ''' company id is appended only when AppSettings.BranchFilterMode equals the literal tested
    ''' here; otherwise the branch clause stays as initialised.
    ''' </summary>
    Public Sub LoadRecords(ByVal filter As String)
        Dim branchClause As String = ""
        If AppSettings.BranchFilterMode = "" Then
            branchClause = branchClause & "" & AppSettings.CompanyId
        End If
        ' Clearing first keeps FillDataSet from adding the new rows to those of the previous load.
        recordData.Clear()
        query = "" & filter & "" & branchClause & ""
        db.FillDataSet(query, recordData)
        RecordGrid.DataSource = recordData.Tables(0).DefaultView
        ' Turning auto width off lets BestFitColumns size each column to its content instead of
        ' squeezing all columns into the grid's width.
        RecordView.OptionsView.ColumnAutoWidth = False
        RecordView.BestFitColumns()
        ' Puts a row-count summary on one column. This has to happen after binding, because the
        ' column comes from the query result.
        RecordView.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        RecordView.Columns("").SummaryItem.DisplayFormat = ""
        ConfigureGridColumns()
        ' The saved grid layout is applied last, so it can override the column settings made just
        ' before it.
        AppSettings.ApplyGridLayout(RecordView, "")
    End Sub

    ''' <summary>
    ''' Binds TypeCombo to the type query. Its SelectedValue is later sent as an int parameter by
    ''' InsertRecord and UpdateRecord, so the value column must convert to an integer.
    ''' </summary>
    Public Sub LoadTypeList()
        typeData.Clear()
        query = ""
        db.FillDataSet(query, typeData)
        TypeCombo.DataSource = typeData.Tables(0).DefaultView
        TypeCombo.DisplayMember = ""
        TypeCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Appends one literal entry and then the second column (index 1) of every row to the given
    ''' combo's Items. Existing items are not removed, so each call adds to what is already there.
    ''' </summary>
    Public Sub FillComboBox(ByVal combo As ComboBox, ByVal sql As String)
        Dim data As DataSet = New DataSet
        data.Clear()
        query = sql
        db.FillDataSet(query, data)
        ' Because this entry is added first, the data rows start at index 1.
        combo.Items.Add("")
        For i As Integer = 0 To data.Tables(0).Rows.Count - 1
            combo.Items.Add(data.Tables(0).Rows(i).Item(1))
        Next
        ' The temporary DataSet is used only inside this method, so it is disposed before
        ' returning.
        data.Dispose()
    End Sub

    ''' <summary>
    ''' Calls the insert stored procedure with the form values in a fixed positional order. That
    ''' order matches UpdateRecord up to the tail: this call sends Active and then CompanyId, while
    ''' UpdateRecord sends CompanyId, then Active, then the record id.
    ''' </summary>
    Public Sub InsertRecord()
        db.CreateCommand("", CommandKind.StoredProcedure)
        ' Val turns the counter text into a number and yields 0 for text that is not numeric, for
        ' example Val("42") = 42 and Val("x") = 0.
        db.AddParameter("", SqlDataType.int, Val(CounterLabel.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(NumberBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(NameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, TypeCombo.SelectedValue, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(DescriptionBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(SecondLookupBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(TitleBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ReadonlyBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(LookupBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ShortCodeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(RemarksBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(FirstNameBox.Text), ParamDirection.Input, True)
        ' An unticked date picker sends DBNull, so the column is stored as NULL. A ticked picker
        ' sends its Text string, which the DateTime parameter has to convert.
        If EndDatePicker.Checked Then
            db.AddParameter("", SqlDataType.DateTime, EndDatePicker.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If StartDatePicker.Checked Then
            db.AddParameter("", SqlDataType.DateTime, StartDatePicker.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' Combo values are sent untrimmed, exactly as displayed, while text boxes are trimmed.
        db.AddParameter("", SqlDataType.varchar, StatusCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ExtraCodeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(RegistrationBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, KindCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(SecondNumberBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(AccountBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ExpiryBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(MemoBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ContactBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(NoteBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, GroupCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, CategoryCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(AreaBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(InfoBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, CityCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.Bit, ActiveCheck.Checked, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        db.ExecuteCommand()
        ' The detail row is written only for a nonzero amount. Text that is not numeric gives Val
        ' = 0, so it also skips this step.
        If Val(AmountBox.Text) <> 0 Then
            ' Looks up the id of the record just inserted by its number and company, doubling
            ' single quotes so a value like O'B stays inside the SQL literal as O''B.
            query = "" & Replace(Trim(NumberBox.Text), "'", "''") & "" & AppSettings.CompanyId
            ' mode is 1 at this point, so SaveDetail skips its mode-0 statement and only runs the
            ' statement chosen by TaxCombo.
            SaveDetail(CInt(db.ExecuteScalar(query)))
        End If
    End Sub

    ''' <summary>
    ''' Writes one log row from a field name and value. Both go through quote doubling before they
    ''' are joined into the SQL text.
    ''' </summary>
    Public Sub WriteAuditLog(ByVal fieldName As String, ByVal fieldValue As String)
        query = "" & Replace(fieldName, "'", "''") & "" & Replace(fieldValue, "'", "''") & ""
        db.ExecuteNonQuery(query)
    End Sub

    ''' <summary>
    ''' Calls the update stored procedure with the same field order as InsertRecord. The row is
    ''' identified by the IdLabel value, which is sent as the last parameter.
    ''' </summary>
    Public Sub UpdateRecord()
        db.CreateCommand("", CommandKind.StoredProcedure)
        db.AddParameter("", SqlDataType.int, Val(CounterLabel.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(NumberBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(NameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, TypeCombo.SelectedValue, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(DescriptionBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(SecondLookupBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(TitleBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ReadonlyBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(LookupBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ShortCodeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(RemarksBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(FirstNameBox.Text), ParamDirection.Input, True)
        If EndDatePicker.Checked Then
            db.AddParameter("", SqlDataType.DateTime, EndDatePicker.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If StartDatePicker.Checked Then
            db.AddParameter("", SqlDataType.DateTime, StartDatePicker.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        db.AddParameter("", SqlDataType.varchar, StatusCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ExtraCodeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(RegistrationBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, KindCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(SecondNumberBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(AccountBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ExpiryBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(MemoBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ContactBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(NoteBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, GroupCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, CategoryCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(AreaBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(InfoBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, CityCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.Bit, ActiveCheck.Checked, ParamDirection.Input, True)
        ' IdLabel is filled by LoadSelectedRow, so an edit only targets the right row if a grid
        ' row was loaded before BeginEdit.
        db.AddParameter("", SqlDataType.int, Val(IdLabel.Text), ParamDirection.Input, True)
        db.ExecuteCommand()
        ' Unlike InsertRecord, this runs whatever the amount is. With mode 0, the mode-0 statement
        ' in SaveDetail therefore runs on every update for this id.
        SaveDetail(CInt(Val(IdLabel.Text)))
    End Sub

    ''' <summary>
    ''' Writes the detail for one record into a table whose name is read from AppSettings.RoleData
    ''' at the index of the current role. The selected role therefore decides which table the
    ''' statements target.
    ''' </summary>
    Public Sub SaveDetail(ByVal recordId As Integer)
        Dim tableName As String = CStr(AppSettings.RoleData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
        ' This statement runs only while editing (mode 0), before the new detail is written for
        ' the same record id.
        If mode = 0 Then
            query = "" & tableName & "" & recordId
            db.ExecuteNonQuery(query)
        End If
        ' The text of TaxCombo chooses which statement runs. Text that matches neither case writes
        ' nothing here.
        Select Case TaxCombo.Text
            Case ""
                ' The amount is made positive with Math.Abs, so an entry of -150.5 is written as
                ' 150.5, and the statement chosen decides how it is treated.
                query = "" & tableName & "" & recordId & "" & Math.Abs(Val(AmountBox.Text)) & ""
                db.ExecuteNonQuery(query)
            Case ""
                query = "" & tableName & "" & recordId & "" & Math.Abs(Val(AmountBox.Text)) & ""
                db.ExecuteNonQuery(query)
        End Select
    End Sub

    ''' <summary>
    ''' Runs a single statement keyed by the numeric id in IdLabel, which is 0 when the label is
    ''' blank. DeleteButton_Click runs its dependency checks and asks for confirmation before
    ''' calling this.
    ''' </summary>
    Public Sub DeleteRecord()
        query = "" & Val(IdLabel.Text)
        db.ExecuteNonQuery(query)
    End Sub

    ''' <summary>
    ''' Sets up the initial idle state: it clears the prefix, loads the type list, selects the first
    ''' TaxCombo entry, loads the grid with the default filter and enables only New, Undo and Close.
    ''' </summary>
    Public Sub ResetForm()
        codePrefix = ""
        LoadTypeList()
        ' TaxCombo must already hold at least one item, because setting SelectedIndex = 0 on an
        ' empty list throws.
        TaxCombo.SelectedIndex = 0
        LoadRecords(AppSettings.DefaultFilter)
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        UndoButton.Enabled = True
        CloseButton.Enabled = True
        RecordGrid.Enabled = True
        InputGroup.Enabled = False
    End Sub

    ''' <summary>
    ''' Prepares the inputs for a new record. mode is set to 1 only at the end, so the calls before
    ''' it still run under the previous mode.
    ''' </summary>
    Public Sub BeginNewRecord()
        ' Loads the autocomplete suggestions for OwnerBox from the first column of a query.
        BindAutoComplete("", OwnerBox)
        InputGroup.Enabled = True
        RecordGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        UndoButton.Enabled = True
        CloseButton.Enabled = True
        ' Fills CounterLabel and NumberBox with the next generated number. InsertRecord later
        ' sends CounterLabel as its first parameter.
        LoadNextCode()
        NameBox.Focus()
        ' Both date pickers start unticked, so an insert stores NULL dates unless the user ticks
        ' them.
        EndDatePicker.Checked = False
        StartDatePicker.Checked = False
        LookupBox.Text = AppSettings.DefaultLookupValue
        ' ReadonlyBox is filled before UpdateCityCombo, which compares this value with
        ' AppSettings.HomeCity.
        ReadonlyBox.Text = AppSettings.HomeCity
        UpdateCityCombo()
        ' Needs LoadTypeList to have returned at least one row, otherwise setting index 0 throws.
        TypeCombo.SelectedIndex = 0
        mode = 1
    End Sub

    ''' <summary>
    ''' Unlocks the inputs for the row already loaded by LoadSelectedRow and does not reload them.
    ''' Setting mode to 0 makes CodeExists and NameExists send the current id along with the value,
    ''' and makes SaveDetail run its mode-0 statement.
    ''' </summary>
    Public Sub BeginEdit()
        InputGroup.Enabled = True
        RecordGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        UndoButton.Enabled = True
        CloseButton.Enabled = True
        mode = 0
        ' Keeps the trimmed number as it stood when editing began.
        originalNumber = Trim(NumberBox.Text)
        NameBox.Focus()
    End Sub

    ''' <summary>
    ''' Runs after a successful save. It reloads the grid with the default filter, clears every
    ''' input and returns to idle mode (-1). IdLabel and CounterLabel are not cleared, so
    ''' DetailButton_Click still sees the last loaded id.
    ''' </summary>
    Public Sub ResetInputs()
        LoadRecords(AppSettings.DefaultFilter)
        InputGroup.Enabled = False
        RecordGrid.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        UndoButton.Enabled = True
        CloseButton.Enabled = True
        NewButton.Focus()
        NumberBox.Clear()
        NameBox.Clear()
        TypeCombo.SelectedIndex = -1
        AddressBox.Clear()
        DescriptionBox.Clear()
        SecondLookupBox.Clear()
        TitleBox.Clear()
        ReadonlyBox.Clear()
        AreaBox.Clear()
        InfoBox.Clear()
        ' CityCombo goes back to its first item instead of -1, so it must hold at least one item.
        CityCombo.SelectedIndex = 0
        LookupBox.Clear()
        ShortCodeBox.Clear()
        CodeBox.Clear()
        RemarksBox.Clear()
        FirstNameBox.Clear()
        ExtraCodeBox.Clear()
        RegistrationBox.Clear()
        SecondNumberBox.Clear()
        AccountBox.Clear()
        ExpiryBox.Clear()
        ReferenceBox.Clear()
        MemoBox.Clear()
        ContactBox.Clear()
        OwnerBox.Clear()
        NoteBox.Clear()
        GroupCombo.SelectedIndex = -1
        CategoryCombo.SelectedIndex = -1
        AmountBox.Clear()
        mode = -1
    End Sub

    ''' <summary>
    ''' Used after a delete. It reloads the grid and clears the inputs in the same way as
    ''' ResetInputs.
    ''' </summary>
    Public Sub ResetAfterDelete()
        LoadRecords(AppSettings.DefaultFilter)
        InputGroup.Enabled = False
        RecordGrid.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        UndoButton.Enabled = True
        CloseButton.Enabled = True
        NewButton.Focus()
        NumberBox.Clear()
        NameBox.Clear()
        TypeCombo.SelectedIndex = -1
        AddressBox.Clear()
        DescriptionBox.Clear()
        SecondLookupBox.Clear()
        TitleBox.Clear()
        ReadonlyBox.Clear()
        AreaBox.Clear()
        InfoBox.Clear()
        CityCombo.SelectedIndex = 0
        LookupBox.Clear()
        ShortCodeBox.Clear()
        CodeBox.Clear()
        RemarksBox.Clear()
        FirstNameBox.Clear()
        ExtraCodeBox.Clear()
        RegistrationBox.Clear()
        SecondNumberBox.Clear()
        AccountBox.Clear()
        ExpiryBox.Clear()
        ReferenceBox.Clear()
        MemoBox.Clear()
        ContactBox.Clear()
        OwnerBox.Clear()
        NoteBox.Clear()
        GroupCombo.SelectedIndex = -1
        CategoryCombo.SelectedIndex = -1
        AmountBox.Clear()
        mode = -1
    End Sub

    ''' <summary>
    ''' Undo handler path: it clears the inputs and returns to idle, but it does not reload the
    ''' grid, and unlike the other resets it disables UndoButton.
    ''' </summary>
    Public Sub ResetEditState()
        InputGroup.Enabled = False
        RecordGrid.Enabled = True
        NewButton.Enabled = True
        NewButton.Focus()
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        UndoButton.Enabled = False
        CloseButton.Enabled = True
        mode = -1
        NumberBox.Clear()
        NameBox.Clear()
        TypeCombo.SelectedIndex = -1
        AddressBox.Clear()
        DescriptionBox.Clear()
        SecondLookupBox.Clear()
        TitleBox.Clear()
        ReadonlyBox.Clear()
        AreaBox.Clear()
        InfoBox.Clear()
        CityCombo.SelectedIndex = 0
        LookupBox.Clear()
        ShortCodeBox.Clear()
        CodeBox.Clear()
        RemarksBox.Clear()
        FirstNameBox.Clear()
        ExtraCodeBox.Clear()
        RegistrationBox.Clear()
        SecondNumberBox.Clear()
        AccountBox.Clear()
        ExpiryBox.Clear()
        ReferenceBox.Clear()
        MemoBox.Clear()
        ContactBox.Clear()
        OwnerBox.Clear()
        NoteBox.Clear()
        GroupCombo.SelectedIndex = -1
        CategoryCombo.SelectedIndex = -1
        AmountBox.Clear()
    End Sub

    ''' <summary>
    ''' Closes at once when idle. In add or edit mode it closes only if the user answers Yes.
    ''' </summary>
    Public Sub CloseForm()
        If mode = -1 Then
            Me.Close()
        ElseIf MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        ' This runs after either branch, even when the user declines to close, so the flag is
        ' cleared in both cases.
        AppSettings.OpenForNew = False
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the inputs by column name. CStr and CBool throw on DBNull,
    ''' so the text and flag columns read here must not be null; only the two date columns are
    ''' checked with IsDBNull first.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If RecordView.SelectedRowsCount > 0 Then
            IdLabel.Text = CStr(RecordView.GetFocusedRowCellValue("Label23.11"))
            CounterLabel.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            NumberBox.Text = CStr(RecordView.GetFocusedRowCellValue("No SO"))
            NameBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            TypeCombo.SelectedValue = RecordView.GetFocusedRowCellValue("")
            AddressBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            DescriptionBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            SecondLookupBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            TitleBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            ReadonlyBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            AreaBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            LookupBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            InfoBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            CityCombo.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            ShortCodeBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            CodeBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            RemarksBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            ' A NULL date leaves the picker unticked, which makes the next save send DBNull again.
            ' A value ticks the picker and sets the date.
            If IsDBNull(RecordView.GetFocusedRowCellValue("")) Then
                EndDatePicker.Checked = False
            Else
                EndDatePicker.Checked = True
                EndDatePicker.Value = CDate(RecordView.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(RecordView.GetFocusedRowCellValue("")) Then
                StartDatePicker.Checked = False
            Else
                StartDatePicker.Checked = True
                StartDatePicker.Value = CDate(RecordView.GetFocusedRowCellValue(""))
            End If
            StatusCombo.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            ExtraCodeBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            RegistrationBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            KindCombo.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            SecondNumberBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            AccountBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            ExpiryBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            ReferenceBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            MemoBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            ContactBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            OwnerBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            NoteBox.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            GroupCombo.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            CategoryCombo.Text = CStr(RecordView.GetFocusedRowCellValue(""))
            ActiveCheck.Checked = CBool(RecordView.GetFocusedRowCellValue(""))
            ' Uses the same role-based table name as SaveDetail, so the amount and tax shown are
            ' read from the table a save will write to.
            Dim tableName As String = CStr(AppSettings.RoleData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
            query = "" & tableName & "" & Val(IdLabel.Text)
            ' The amount and the tax choice are read with two separate scalar queries keyed by the
            ' record id, not from the grid row.
            AmountBox.Text = CStr(db.ExecuteScalar(query))
            query = "" & tableName & "" & Val(IdLabel.Text)
            TaxCombo.Text = CStr(db.ExecuteScalar(query))
        End If
    End Sub

    ''' <summary>
    ''' Gets the next counter for the company and builds the number as codePrefix, then padding,
    ''' then the counter, padded to five characters. For example, counter 42 has length 2, so three
    ''' padding characters come before it. A counter longer than five digits makes the count
    ''' negative, and StrDup rejects that with an exception.
    ''' </summary>
    Public Sub LoadNextCode()
        CounterLabel.Text = CStr(db.ExecuteScalar("" & AppSettings.CompanyId))
        NumberBox.Text = codePrefix & StrDup(5 - Trim(CounterLabel.Text).Length, "") & Trim(CounterLabel.Text)
    End Sub

    ''' <summary>
    ''' Builds an autocomplete list from the first column of each row of the given query and
    ''' attaches it to the target box in SuggestAppend mode. CStr throws if any of those values is
    ''' DBNull.
    ''' </summary>
    Public Sub BindAutoComplete(ByVal sql As String, ByVal target As TextBox)
        Dim suggestions As AutoCompleteStringCollection = New AutoCompleteStringCollection
        Dim data As DataSet = New DataSet
        query = sql
        db.FillDataSet(query, data)
        For i As Integer = 0 To data.Tables(0).Rows.Count - 1
            suggestions.Add(CStr(data.Tables(0).Rows(i).Item(0)))
        Next
        target.AutoCompleteSource = AutoCompleteSource.CustomSource
        target.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        target.AutoCompleteCustomSource = suggestions
    End Sub

    ''' <summary>
    ''' Sets CityCombo depending on whether ReadonlyBox matches AppSettings.HomeCity; both sides are
    ''' uppercased, so "abc" matches "ABC".
    ''' </summary>
    Public Sub UpdateCityCombo()
        If UCase(AppSettings.HomeCity) = UCase(ReadonlyBox.Text) Then
            CityCombo.Text = ""
        Else
            CityCombo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the database already holds the entered number. The check is skipped
    ''' (False) when AppSettings.CodeCheckMode equals the tested literal.
    ''' </summary>
    Public Function CodeExists() As Boolean
        If AppSettings.CodeCheckMode = "" Then
            Return False
        End If
        ' For a new record the query uses only the number and the company. In any other mode it
        ' also sends the current id, so the record being edited can be told apart.
        If mode = 1 Then
            existingCode = CStr(db.ExecuteScalar("" & Replace(Trim(NumberBox.Text), "'", "''") & "" & AppSettings.CompanyId))
            ' A match means exact, case-sensitive equality after trimming. SaveButton_Click has
            ' already rejected a blank number, so an empty or Nothing result never counts as a
            ' match.
            If Trim(NumberBox.Text) = existingCode Then
                Return True
            End If
            Return False
        End If
        existingCode = CStr(db.ExecuteScalar("" & Val(IdLabel.Text) & "" & Replace(Trim(NumberBox.Text), "'", "''") & "" & AppSettings.CompanyId))
        If Trim(NumberBox.Text) = existingCode Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Works the same way as CodeExists, but for NameBox, and is controlled by
    ''' AppSettings.NameCheckMode.
    ''' </summary>
    Public Function NameExists() As Boolean
        If AppSettings.NameCheckMode = "" Then
            Return False
        End If
        If mode = 1 Then
            existingName = CStr(db.ExecuteScalar("" & Replace(Trim(NameBox.Text), "'", "''") & "" & AppSettings.CompanyId))
            If Trim(NameBox.Text) = existingName Then
                Return True
            End If
            Return False
        End If
        existingName = CStr(db.ExecuteScalar("" & Val(IdLabel.Text) & "" & Replace(Trim(NameBox.Text), "'", "''") & "" & AppSettings.CompanyId))
        If Trim(NameBox.Text) = existingName Then
            Return True
        End If
        Return False
    End Function

#End Region

#Region " Events "

    ''' <summary>
    ''' When AppSettings.OpenForNew is set, the form opens directly in add mode; otherwise it stays
    ''' idle after ResetForm.
    ''' </summary>
    Private Sub RecordForm3_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If AppSettings.OpenForNew Then
            ResetForm()
            BeginNewRecord()
        Else
            ResetForm()
        End If
        TypeCombo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TypeCombo.AutoCompleteSource = AutoCompleteSource.ListItems
        ' NameBox casing is forced to upper or lower only when the uppercased setting matches one
        ' of the two cases; any other value leaves the designer's casing.
        Select Case UCase(AppSettings.NameCasing)
            Case ""
                NameBox.CharacterCasing = CharacterCasing.Upper
            Case ""
                NameBox.CharacterCasing = CharacterCasing.Lower
        End Select
        ' This runs after BeginNewRecord, so it overwrites the AppSettings.DefaultLookupValue that
        ' BeginNewRecord put into LookupBox.
        LookupBox.Text = ""
        SecondLookupBox.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub NewButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewButton.Click
        ' A user with role index 0 skips the module-access check. VB's And does not short-circuit,
        ' so HasModuleAccess is still called. The CanAdd check below applies to every role.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginNewRecord()
    End Sub

    ''' <summary>
    ''' Runs the same two-step permission check as NewButton_Click, with CanEdit in place of CanAdd,
    ''' before unlocking the inputs.
    ''' </summary>
    Private Sub EditButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginEdit()
    End Sub

    ''' <summary>
    ''' Validates in a fixed order and stops at the first failure, focusing the offending control:
    ''' number, name, type, duplicate number, duplicate name, CodeBox length, then tax when an
    ''' amount is given.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        If Trim(NumberBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            NumberBox.Focus()
            Exit Sub
        End If
        If Trim(NameBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            NameBox.Focus()
            Exit Sub
        End If
        If TypeCombo.SelectedIndex = -1 Or Trim(TypeCombo.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TypeCombo.Focus()
            Exit Sub
        End If
        If CodeExists() Then
            MsgBox("", MsgBoxStyle.Critical)
            NumberBox.Focus()
            Exit Sub
        End If
        If NameExists() Then
            MsgBox("", MsgBoxStyle.Critical)
            NameBox.Focus()
            Exit Sub
        End If
        ' A nonblank CodeBox must be exactly 10 characters long, counted on the untrimmed text.
        ' For example, 9 digits are rejected.
        If Trim(CodeBox.Text) <> "" And Not CDbl(Trim(CStr(CodeBox.Text.Length))) = 10 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' AndAlso means the tax check runs only for a nonzero amount. The matching write happens
        ' in SaveDetail.
        If Val(AmountBox.Text) <> 0 AndAlso (TaxCombo.SelectedIndex = -1 Or Trim(TaxCombo.Text) = "") Then
            MsgBox("", MsgBoxStyle.Information)
            TaxCombo.Focus()
            Exit Sub
        End If
        ' SaveButton is enabled only by BeginNewRecord and BeginEdit, so here mode is 1 for an
        ' insert or 0 for an update.
        If mode = 1 Then
            InsertRecord()
            ' When the form was opened only to add one record, mode is set to -1 before CloseForm,
            ' so the form closes without asking and skips ResetInputs.
            If AppSettings.OpenForNew Then
                AppSettings.OpenForNew = False
                mode = -1
                CloseForm()
                Exit Sub
            End If
        Else
            UpdateRecord()
        End If
        ResetInputs()
    End Sub

    ''' <summary>
    ''' After the permission checks, two scalar queries keyed by the current id must both return 0.
    ''' Any positive result blocks the delete with a message; otherwise the user still has to
    ''' confirm.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        query = "" & Val(IdLabel.Text) & ""
        If db.ExecuteScalar(query) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        query = "" & Val(IdLabel.Text) & ""
        If db.ExecuteScalar(query) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            ResetAfterDelete()
        End If
    End Sub

    Private Sub UndoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UndoButton.Click
        ResetEditState()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' Sets a property of the focused input, looked up by name at run time, to Aquamarine.
    ''' TextBox_Leave sets it back to White.
    ''' </summary>
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles FirstNameBox.Enter, CodeBox.Enter, ShortCodeBox.Enter, TitleBox.Enter, LookupBox.Enter, SecondLookupBox.Enter, DescriptionBox.Enter, AddressBox.Enter, NameBox.Enter, NumberBox.Enter, RemarksBox.Enter, ExtraCodeBox.Enter, NoteBox.Enter, OwnerBox.Enter, ContactBox.Enter, MemoBox.Enter, ReferenceBox.Enter, SecondNumberBox.Enter, ExpiryBox.Enter, AccountBox.Enter, RegistrationBox.Enter, AreaBox.Enter, AmountBox.Enter, InfoBox.Enter
        CallByName(sender, "", CallType.Let, Color.Aquamarine)
    End Sub

    Private Sub TextBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles FirstNameBox.Leave, CodeBox.Leave, ShortCodeBox.Leave, TitleBox.Leave, LookupBox.Leave, SecondLookupBox.Leave, DescriptionBox.Leave, AddressBox.Leave, NameBox.Leave, NumberBox.Leave, RemarksBox.Leave, ExtraCodeBox.Leave, NoteBox.Leave, OwnerBox.Leave, ContactBox.Leave, MemoBox.Leave, ReferenceBox.Leave, SecondNumberBox.Leave, ExpiryBox.Leave, AccountBox.Leave, RegistrationBox.Leave, AreaBox.Leave, AmountBox.Leave, InfoBox.Leave
        CallByName(sender, "", CallType.Let, Color.White)
    End Sub

    ''' <summary>
    ''' Loads the clicked row into the inputs and enables Edit and Delete, while disabling Save and
    ''' New until Undo or a reset.
    ''' </summary>
    Private Sub RecordView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RecordView.Click
        If RecordView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            UndoButton.Enabled = True
            EditButton.Enabled = True
            DeleteButton.Enabled = True
            SaveButton.Enabled = False
            NewButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the row and goes straight into edit mode. The row is loaded even when the permission
    ''' checks then refuse the edit.
    ''' </summary>
    Private Sub RecordView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles RecordView.DoubleClick
        If RecordView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            BeginEdit()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the inputs in step with keyboard navigation in the grid, using the same button states
    ''' as a click.
    ''' </summary>
    Private Sub RecordView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles RecordView.KeyUp
        If RecordView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            UndoButton.Enabled = True
            EditButton.Enabled = True
            DeleteButton.Enabled = True
            SaveButton.Enabled = False
            NewButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next input only when this field is not blank, giving the chain NumberBox,
    ''' then NameBox, then TypeCombo.
    ''' </summary>
    Private Sub NumberBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles NumberBox.KeyPress
        If e.KeyChar = ChrW(13) AndAlso Trim(NumberBox.Text) <> "" Then
            NameBox.Focus()
        End If
    End Sub

    Private Sub NameBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles NameBox.KeyPress
        If e.KeyChar = ChrW(13) AndAlso Trim(NameBox.Text) <> "" Then
            TypeCombo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On Enter, sends a keystroke only when the first late-bound value read from the combo is not
    ''' -1 and the second is not blank.
    ''' </summary>
    Private Sub ComboBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TypeCombo.KeyPress, KindCombo.KeyPress, CategoryCombo.KeyPress, GroupCombo.KeyPress, StatusCombo.KeyPress, TaxCombo.KeyPress
        If e.KeyChar = ChrW(13) AndAlso Not CBool(CallByName(sender, "", CallType.Get) = -1 Or Trim(CStr(CallByName(sender, "", CallType.Get))) = "") Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Enter in any of these controls sends the same keystroke through SendKeys.
    ''' </summary>
    Private Sub Input_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles FirstNameBox.KeyPress, ShortCodeBox.KeyPress, TitleBox.KeyPress, LookupBox.KeyPress, SecondLookupBox.KeyPress, DescriptionBox.KeyPress, AddressBox.KeyPress, RemarksBox.KeyPress, StartDatePicker.KeyPress, EndDatePicker.KeyPress, AreaBox.KeyPress, AmountBox.KeyPress, CityCombo.KeyPress, InfoBox.KeyPress
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Enter with a value sends the keystroke on. Typing a letter or digit opens the lookup dialog.
    ''' </summary>
    Private Sub ReadonlyBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ReadonlyBox.KeyPress
        If e.KeyChar = ChrW(13) And CallByName(sender, "", CallType.Get) <> "" Then
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("")
        End If
        ' VB's And binds tighter than Or, so this tests three ranges: A-Z (65-90), a-z (97-122)
        ' and 0-9 (48-57). For example, "k" (107) opens the lookup, while "-" (45) does not.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            ' The typed key is stored in AppSettings.LookupKey, and the query text, with its
            ' quotes doubled, in AppSettings.LookupQuery, before LookupForm opens modally.
            AppSettings.LookupKey = CStr(e.KeyChar)
            If sender.Equals(ReadonlyBox) Then
                AppSettings.LookupQuery = CStr("" & Replace(CStr(CallByName(sender, "", CallType.Get)), "'", "''") & "")
                My.Forms.LookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets only backspace (8) and the keys accepted by AppSettings.IsNumericKey through. Any other
    ''' key is replaced with ChrW(0), so no character is inserted.
    ''' </summary>
    Private Sub NumericBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CodeBox.KeyPress, ExtraCodeBox.KeyPress
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
        If e.KeyChar <> ChrW(8) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Sets a boolean property on the combo. Then, if the first property read is -1 and the nested
    ''' count is above zero, that property is set to 0.
    ''' </summary>
    Private Sub ComboBox_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TypeCombo.Enter, KindCombo.Enter, CategoryCombo.Enter, GroupCombo.Enter, StatusCombo.Enter, CityCombo.Enter, TaxCombo.Enter
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the lookup form with a query built from the control's value. F2 checks the value
    ''' with AppSettings.ValidateLookup; when that check fails, it writes an audit row through
    ''' WriteAuditLog before the message.
    ''' </summary>
    Private Sub LookupBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles LookupBox.KeyDown, ReadonlyBox.KeyDown, SecondLookupBox.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupQuery = CStr("" & Replace(CStr(CallByName(sender, "", CallType.Get)), "'", "''") & "")
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                ' A blank value stops F2 before ValidateLookup is called, and no audit row is
                ' written.
                If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                    MsgBox("" & CallByName(sender, "", CallType.Get), MsgBoxStyle.Information)
                    Exit Sub
                End If
                If Not AppSettings.ValidateLookup(CStr(CallByName(sender, "", CallType.Get)), Trim(CStr(CallByName(sender, "", CallType.Get)))) Then
                    WriteAuditLog(CStr(CallByName(sender, "", CallType.Get)), Trim(CStr(CallByName(sender, "", CallType.Get))))
                    MsgBox(CallByName(sender, "", CallType.Get) & "", MsgBoxStyle.Information)
                    Exit Sub
                End If
                MsgBox(CallByName(sender, "", CallType.Get) & "", MsgBoxStyle.Information)
        End Select
    End Sub

    ''' <summary>
    ''' A double-click opens the same lookup as F1.
    ''' </summary>
    Private Sub LookupBox_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LookupBox.DoubleClick, ReadonlyBox.DoubleClick, SecondLookupBox.DoubleClick
        AppSettings.LookupQuery = CStr("" & Replace(CStr(CallByName(sender, "", CallType.Get)), "'", "''") & "")
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reloads the grid with the literal filter passed here, not AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub ReloadButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReloadButton.Click
        LoadRecords("")
    End Sub

    ''' <summary>
    ''' Exports the grid view's rows to an XLSX file using the page-by-page single-file mode;
    ''' nothing is written if the dialog is cancelled.
    ''' </summary>
    Private Sub ExportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportMenuItem.Click
        Dim saveDialog As SaveFileDialog = New SaveFileDialog
        saveDialog.Filter = ""
        Dim options As DevExpress.XtraPrinting.XlsxExportOptions = New DevExpress.XtraPrinting.XlsxExportOptions
        options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
        If saveDialog.ShowDialog() = DialogResult.OK Then
            RecordView.ExportToXlsx(saveDialog.FileName, options)
        End If
    End Sub

    ''' <summary>
    ''' Shows a notice and then a confirmation before opening the file dialog. The import itself
    ''' runs in ImportFileDialog_FileOk.
    ''' </summary>
    Private Sub ImportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportMenuItem.Click
        MsgBox("", MsgBoxStyle.Information)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ImportFileDialog.Filter = ""
            ImportFileDialog.FileName = ""
            ImportFileDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Imports rows from the chosen spreadsheet. Column 0 is the record id: 0 inserts, a positive
    ''' id updates that record, and a negative id matches neither branch and is skipped. The counts
    ''' are shown at the end.
    ''' </summary>
    Private Sub ImportFileDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ImportFileDialog.FileOk
        Dim data As DataSet = New DataSet
        data.Clear()
        db.FillFromExcel("", data, "" & ImportFileDialog.FileName & "")
        Dim inserted As Integer = 0
        Dim updated As Integer = 0
        For row As Integer = 0 To data.Tables(0).Rows.Count - 1
            ' The first pass replaces every DBNull cell with the literal, so the date comparisons
            ' on columns 16 and 17 below never meet DBNull.
            For col As Integer = 0 To data.Tables(0).Columns.Count - 1
                If IsDBNull(data.Tables(0).Rows(row)(col)) Then
                    data.Tables(0).Rows(row)(col) = ""
                End If
            Next
        Next
        For row As Integer = 0 To data.Tables(0).Rows.Count - 1
            Dim recordId As Object = data.Tables(0).Rows(row)(0)
            ' Column 5 is never read. Both branches send columns 1-4 and 6-35 in the same order as
            ' the form's save, and AppSettings.CompanyId is added after them.
            If recordId = 0 Then
                db.CreateCommand("", CommandKind.StoredProcedure)
                db.AddParameter("", SqlDataType.int, data.Tables(0).Rows(row)(1), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(2), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(3), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, data.Tables(0).Rows(row)(4), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(6), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(7), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(8), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(9), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(10), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(11), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(12), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(13), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(14), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(15), ParamDirection.Input, True)
                ' A date cell equal to the literal is sent as DBNull; any other value is passed as
                ' is for the DateTime parameter to convert.
                If data.Tables(0).Rows(row)(16) = "" Then
                    db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("", SqlDataType.DateTime, data.Tables(0).Rows(row)(16), ParamDirection.Input, True)
                End If
                If data.Tables(0).Rows(row)(17) = "" Then
                    db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("", SqlDataType.DateTime, data.Tables(0).Rows(row)(17), ParamDirection.Input, True)
                End If
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(18), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(19), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(20), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(21), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(22), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(23), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(24), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(25), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(26), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(27), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(28), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(29), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(30), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(31), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(32), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(33), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(34), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, data.Tables(0).Rows(row)(35), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
                db.ExecuteCommand()
                inserted += 1
            ElseIf recordId > 0 Then
                db.CreateCommand("", CommandKind.StoredProcedure)
                db.AddParameter("", SqlDataType.int, data.Tables(0).Rows(row)(1), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(2), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(3), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, data.Tables(0).Rows(row)(4), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(6), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(7), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(8), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(9), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(10), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(11), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(12), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(13), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(14), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(15), ParamDirection.Input, True)
                If data.Tables(0).Rows(row)(16) = "" Then
                    db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("", SqlDataType.DateTime, data.Tables(0).Rows(row)(16), ParamDirection.Input, True)
                End If
                If data.Tables(0).Rows(row)(17) = "" Then
                    db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("", SqlDataType.DateTime, data.Tables(0).Rows(row)(17), ParamDirection.Input, True)
                End If
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(18), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(19), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(20), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(21), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(22), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(23), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(24), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(25), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(26), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(27), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(28), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(29), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(30), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(31), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(32), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(33), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, data.Tables(0).Rows(row)(34), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, data.Tables(0).Rows(row)(35), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
                ' The update call adds the row's id as its last parameter. Imported rows do not go
                ' through SaveDetail, so no detail amounts are written.
                db.AddParameter("", SqlDataType.int, data.Tables(0).Rows(row)(0), ParamDirection.Input, True)
                db.ExecuteCommand()
                updated += 1
            End If
        Next
        ' For example, a sheet with two id-0 rows and three positive-id rows reports 2 inserted
        ' and 3 updated.
        MsgBox("" & inserted & "" & updated, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Recomputes CityCombo whenever ReadonlyBox is validated, so the two stay consistent after
    ''' manual edits.
    ''' </summary>
    Private Sub ReadonlyBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReadonlyBox.Validating
        UpdateCityCombo()
    End Sub

    ''' <summary>
    ''' OwnerBox has autocomplete attached, and it handles Return in KeyDown rather than KeyPress
    ''' before sending the keystroke on.
    ''' </summary>
    Private Sub OwnerBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles OwnerBox.KeyDown
        If e.KeyCode = Keys.Return Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Needs a loaded record: Val of a blank or zero IdLabel is 0, which shows a message. The reset
    ''' methods do not clear IdLabel, so it still holds the last loaded id. DetailForm opens as an
    ''' MDI child of SessionInfo.
    ''' </summary>
    Private Sub DetailButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DetailButton.Click
        If Val(IdLabel.Text) = 0 Then
            MessageBox.Show("", "")
            Exit Sub
        End If
        AppSettings.DetailCaption = ""
        My.Forms.DetailForm.MdiParent = My.Forms.SessionInfo
        My.Forms.DetailForm.Show()
        My.Forms.DetailForm.FirstInput.Focus()
    End Sub

    ''' <summary>
    ''' Opens the shared grid-options dialog for this view, with this form as its owner.
    ''' </summary>
    Private Sub GridMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridMenuItem.Click
        AppSettings.ShowGridOptions(RecordView, "", Me)
    End Sub

    ''' <summary>
    ''' F1 in the grid shows the value of one column of the focused row.
    ''' </summary>
    Private Sub RecordView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles RecordView.KeyDown
        If e.KeyCode = Keys.F1 Then
            MsgBox(RecordView.GetFocusedRowCellValue(""), MsgBoxStyle.OkOnly)
        End If
    End Sub

#End Region

End Class

''' <summary>
''' A record-maintenance form: a DevExpress grid lists the company's records, and a group of entry
''' fields creates, edits or deletes one record, with bulk import from a file and export to a
''' spreadsheet. Load calls BeginNewRecord to bind the type list and the grid. Grid clicks copy the
''' focused row into the fields through LoadSelectedRow, and the buttons switch modes by setting
''' oState: -1 while browsing, 1 for a new record, 0 while editing a loaded one. The save handler,
''' UiButtonEdit_Click, validates the fields and then calls InsertRecord or UpdateRecord, which both
''' go through SaveReceipt. In lookup mode the form opens straight into a new record, writes the
''' saved record's id and name back into the calling form, and closes. Button names do not match
''' their handlers: UiButtonPrint starts a new record, UiButtonClose starts an edit, UiButtonNew
''' deletes, UiButtonNext closes, UiButtonCancel opens a report, and UiButtonSave's text is the
''' grid's search text.
''' </summary>
Public Class RecordEntryForm10

    ''' <summary>
    ''' Rows shown in the grid; LoadRecords clears and refills it on every reload and binds its
    ''' first table's DefaultView.
    ''' </summary>
    Dim dt As New DataSet
    ''' <summary>
    ''' Type list that backs cmbSatuan; its value column supplies the numeric type id sent as an int
    ''' parameter and compared with 6, 11 and 29 elsewhere.
    ''' </summary>
    Dim dt1 As New DataSet
    ''' <summary>
    ''' One data-access object shared by every query here; stored procedures are built with
    ''' SetCommand, then AddParameter calls, then ExecuteCommand, so those calls must not be
    ''' interleaved with another command.
    ''' </summary>
    Dim oDb As New DataAccess3
    ''' <summary>
    ''' Scratch SQL text rebuilt before each query; every method overwrites it, so it never carries
    ''' meaning from one call to the next.
    ''' </summary>
    Dim oField As String
    ''' <summary>
    ''' Form mode: -1 browsing with nothing pending, 1 entering a new record, 0 editing a loaded
    ''' one. It decides insert versus update, which duplicate query runs, whether SaveReceipt
    ''' deletes old rows, whether CloseForm asks for confirmation, and whether an imported row is
    ''' counted as saved.
    ''' </summary>
    Dim oState As Integer = -1
    ''' <summary>
    ''' Scalar result of the code-duplicate query in IsCodeDuplicate.
    ''' </summary>
    Dim oKode As String
    ''' <summary>
    ''' Scalar result of the name-duplicate query in IsNameDuplicate.
    ''' </summary>
    Dim oNamaGudang As String
    ''' <summary>
    ''' Trimmed code captured when BeginViewRecord starts an edit.
    ''' </summary>
    Dim oKodeGudang As String
    Dim oNoSJ As Boolean = False
    ''' <summary>
    ''' Prefix that GenerateRecordCode puts in front of the padded sequence number; BeginNewRecord
    ''' sets it, so a code generated before that call has an empty prefix.
    ''' </summary>
    Dim oCekNoUrut As String = ""

    ''' <summary>
    ''' True only while the import loop in _importDialog_FileOk runs.
    ''' </summary>
    Dim oSearch As Boolean = False

    ''' <summary>
    ''' Hides internal columns and sets display captions. It must run after LoadRecords has bound
    ''' the data, because the grid's columns come from the table, and each name used here has to
    ''' exist in that table.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        With _dataGridView
            .Columns("[uq253142887]").Visible = False
            ' The Mutasi column is centred instead of taking the default alignment.
            .Columns("Mutasi").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            .Columns("[up1119481315]").Caption = "[ur1802305918]"
            .Columns("[ut3877972581]").Caption = "[us3257977812]"
            .Columns("[ur2714615982]").Visible = False
            .Columns("[ur2408900343]").Caption = "[uq487967969]"
            .Columns("[us2414974778]").Caption = "[ut3330683439]"
            .Columns("[us3916682145]").Visible = False
            .Columns("[up3379302229]").Visible = False
            .Columns("[ut3527323217]").Visible = False
            .Columns("[ut154428677]").Visible = False
            .Columns("[up2443055418]").Visible = False
            .Columns("[us4248813330]").Visible = False
            .Columns("[up510298953]").Visible = False
            .Columns("[up1661863037]").Visible = False
            .Columns("[us4290844291]").Visible = False
            .Columns("[ur3321694044]").Visible = False
            .Columns("[up3182899951]").Visible = False
            .Columns("[ut423453651]").Visible = False
            .Columns("[ur2039038088]").Visible = False
            .Columns("[ut4156271857]").Visible = False
            .Columns("[us2110236047]").Visible = False
            .Columns("[ut1846461593]").Visible = False
            .Columns("[ur816175532]").Visible = False
            .Columns("[us3443819570]").Visible = False
            .Columns("[ut2026423426]").Caption = "[up2133457416]"
            .Columns("[ut347397353]").Visible = False
            .Columns("[ut2213806456]").Visible = False
            .Columns("[ur831123882]").Visible = False
            .Columns("[ur1058619815]").Visible = False
            .Columns("[ut4044945125]").Caption = "[us4294195559]"
        End With
    End Sub

    ''' <summary>
    ''' Reloads the grid. The statement is put together from a fixed head, the caller's oWhere
    ''' fragment, an optional company clause and a search clause. oWhere is inserted without
    ''' escaping, so it must already be valid SQL text; an empty string, as _showAllButton passes,
    ''' adds nothing.
    ''' </summary>
    Public Sub LoadRecords(ByVal oWhere As String)
        Dim oSql As String = ""

        ' The company clause is added only when the FilterByCompany setting equals the switch
        ' value; otherwise records of every company are listed.
        If AppSettings.FilterByCompany = "[up3772187615]" Then
            oSql = oSql & "[uq2074739796]" & AppSettings.CompanyId
        End If

        ' The search text comes from UiButtonSave.Text, which _nameBox_TextChanged fills while a
        ' record is being entered. Doubling single quotes keeps the literal closed: O'Neil becomes
        ' O''Neil.
        oSql = oSql & "[up3280255571]" & Replace(Trim(UiButtonSave.Text), "'", "''") & "[up2386591740]"

        ' Clearing first keeps rows from an earlier load from piling up in the table before the
        ' refill.
        dt.Clear()
        oField = "[us3468037801]" & oWhere & "[us2600146117]" & oSql & "[ut2375263570]"
        oDb.FillDataSet(oField, dt)
        _dataGrid.DataSource = dt.Tables(0).DefaultView

        ' Auto width is turned off before BestFitColumns, so each column is sized to its content
        ' and the grid scrolls horizontally instead of squeezing the columns to fit.
        _dataGridView.OptionsView.ColumnAutoWidth = False
        _dataGridView.BestFitColumns()

        ' Puts a row count in that column's footer, formatted by the display format set below.
        _dataGridView.Columns("[uq1282450135]").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _dataGridView.Columns("[uq1282450135]").SummaryItem.DisplayFormat = "[ur2284960327]"
    End Sub

    ''' <summary>
    ''' Binds cmbSatuan to the type table. It must run before anything sets cmbSatuan.SelectedIndex
    ''' or SelectedValue, as BeginEditRecord and the lookup branch of Load do, because those need
    ''' the bound list.
    ''' </summary>
    Public Sub LoadTypeSource()
        dt1.Clear()
        oField = "[ut2278989880]"
        oDb.FillDataSet(oField, dt1)
        cmbSatuan.DataSource = dt1.Tables(0).DefaultView
        cmbSatuan.DisplayMember = "[uq3145517243]"
        cmbSatuan.ValueMember = "[uq2101492758]"
    End Sub

    ''' <summary>
    ''' Runs any query and appends to the given combo one fixed leading item plus the second column
    ''' (index 1) of every row. Existing items are not removed, so a second call adds the list
    ''' again.
    ''' </summary>
    Public Sub FillComboFromQuery(ByVal oWhere As ComboBox, ByVal OQuery As String)
        Dim oTableSwp As New DataSet
        oTableSwp.Clear()
        oField = OQuery
        oDb.FillDataSet(oField, oTableSwp)

        oWhere.Items.Add("[ur3145215988]")
        For ix As Integer = 0 To oTableSwp.Tables(0).Rows.Count - 1
            oWhere.Items.Add(oTableSwp.Tables(0).Rows(ix)(1))
        Next
        ' The temporary DataSet exists only to feed the combo and is disposed once its rows are
        ' copied.
        oTableSwp.Dispose()
    End Sub

    ''' <summary>
    ''' Saves a new record through a stored procedure whose parameters come from the entry fields in
    ''' a fixed order, then reads back the new id, writes the last-update text with a separate
    ''' statement, and stores the extra value through SaveReceipt. Parameter names and order must
    ''' match the procedure.
    ''' </summary>
    Public Sub InsertRecord()
        oDb.SetCommand("[us1287429557]", CommandKind.StoredProcedure)
        ' _keyLabel holds the sequence number from GenerateRecordCode; Val turns empty or
        ' non-numeric text into 0.
        oDb.AddParameter("[uq3485501588]", SqlDataType.int, Val(_keyLabel.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up669152548]", SqlDataType.varchar, Trim(_codeBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq3247762876]", SqlDataType.varchar, Trim(_nameBox.Text), ParamDirection.Input, True)
        ' The save handler has already rejected an empty type selection, so a selected type id is
        ' present here.
        oDb.AddParameter("[uq4054048649]", SqlDataType.int, cmbSatuan.SelectedValue, ParamDirection.Input, True)
        oDb.AddParameter("[ur995555732]", SqlDataType.varchar, Trim(_descriptionBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ur1621935360]", SqlDataType.varchar, Trim(_addressBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ur2844797916]", SqlDataType.varchar, Trim(_ownerBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[us62126187]", SqlDataType.varchar, Trim(_stateBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ur3090720155]", SqlDataType.varchar, Trim(_referenceBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up2427939588]", SqlDataType.varchar, Trim(_serialBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ur644995043]", SqlDataType.varchar, Trim(_cityBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq896175475]", SqlDataType.varchar, Trim(_postalCodeBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut865019261]", SqlDataType.varchar, Trim(_registrationBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[us2410858275]", SqlDataType.varchar, Trim(_contactBox.Text), ParamDirection.Input, True)
        ' An unchecked date picker sends DBNull so the column stays NULL; a checked one sends its
        ' display text, which the data layer has to turn into a DateTime.
        If _endDatePicker.Checked Then
            oDb.AddParameter("[ut1614551381]", SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        Else
            oDb.AddParameter("[ut1614551381]", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _startDatePicker.Checked Then
            oDb.AddParameter("[ur2755107816]", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)
        Else
            oDb.AddParameter("[ur2755107816]", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        oDb.AddParameter("[us1059462022]", SqlDataType.varchar, _searchTypeCombo.Text, ParamDirection.Input, True)
        oDb.AddParameter("[us2032579626]", SqlDataType.varchar, Trim(_phoneBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq2508747021]", SqlDataType.varchar, Trim(txtNAMABARANG.Text), ParamDirection.Input, True)
        oDb.AddParameter("[us3852721951]", SqlDataType.varchar, _bankCombo.Text, ParamDirection.Input, True)
        oDb.AddParameter("[uq751506400]", SqlDataType.varchar, Trim(_accountBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ur935762332]", SqlDataType.varchar, Trim(_bankBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq513767688]", SqlDataType.varchar, Trim(_accountNumberBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq632637044]", SqlDataType.varchar, Trim(_districtBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ur1502348560]", SqlDataType.varchar, Trim(_remarksBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq1557792173]", SqlDataType.varchar, Trim(_memoBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up2161917208]", SqlDataType.varchar, Trim(_secondaryBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[us1630082746]", SqlDataType.varchar, Trim(_emailBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq1082314749]", SqlDataType.varchar, _dueCombo.Text, ParamDirection.Input, True)
        oDb.AddParameter("[uq4038378169]", SqlDataType.varchar, "", ParamDirection.Input, True)
        oDb.AddParameter("[us3652570602]", SqlDataType.varchar, Trim(_nationalIdBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up3865220273]", SqlDataType.varchar, Trim(_maritalBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up2863152525]", SqlDataType.varchar, _genderCombo.Text, ParamDirection.Input, True)
        ' This int parameter is always 0 on insert, like the empty string passed a few parameters
        ' earlier.
        oDb.AddParameter("[uq2518876260]", SqlDataType.int, 0, ParamDirection.Input, True)
        oDb.AddParameter("[ut3241629075]", SqlDataType.Bit, _activeCheck.Checked, ParamDirection.Input, True)
        oDb.AddParameter("[uq1282039800]", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        oDb.ExecuteCommand()

        ' The new id is found by code and company, so this relies on codes being unique per
        ' company, which IsCodeDuplicate enforces when its setting enables the check.
        oField = "[uq1737436963]" & Replace(Trim(_codeBox.Text), "'", "''") & "[us817279712]" & AppSettings.CompanyId
        _idLabel.Text = oDb.ExecuteScalar(oField)

        ' The last-update text is not a procedure parameter, so it is written to the new id in a
        ' second statement after the insert.
        oField = "[up4006474835]" & Replace(Trim(txtLastUpdate.Text), "'", "''") & "[up626194492]" & Val(_idLabel.Text)
        oDb.ExecuteNonQuery(oField)

        ' Val of an empty or zero box is 0, so no extra row is written for a new record without a
        ' value. UpdateRecord calls SaveReceipt unconditionally.
        If Val(txtKOLIPROSENTASE.Text) <> 0 Then
            SaveReceipt(CInt(Val(_idLabel.Text)))
        End If
    End Sub

    ''' <summary>
    ''' Stores a key/value pair with both parts quote-escaped; Lookup_KeyDown uses it on F2 to
    ''' register a value that IsValueRegistered did not find.
    ''' </summary>
    Public Sub LogChange(ByVal oKey As String, ByVal oValue As String)
        oField = "[us1790397316]" & Replace(oKey, "'", "''") & "[ur3137016277]" & Replace(oValue, "'", "''") & "[us36504183]"
        oDb.ExecuteNonQuery(oField)
    End Sub

    ''' <summary>
    ''' Updates the loaded record through a stored procedure with the same fields as InsertRecord
    ''' but its own parameter names. The company id and active flag come in the opposite order to
    ''' the insert, and the record id from _idLabel, set by LoadSelectedRow, comes last.
    ''' </summary>
    Public Sub UpdateRecord()
        oDb.SetCommand("[up1201197308]", CommandKind.StoredProcedure)
        oDb.AddParameter("[uq2823884890]", SqlDataType.int, Val(_keyLabel.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut1540339411]", SqlDataType.varchar, Trim(_codeBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut3968897604]", SqlDataType.varchar, Trim(_nameBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up2448613512]", SqlDataType.int, cmbSatuan.SelectedValue, ParamDirection.Input, True)
        oDb.AddParameter("[ut3421590908]", SqlDataType.varchar, Trim(_descriptionBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ur4024266494]", SqlDataType.varchar, Trim(_addressBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq2110668754]", SqlDataType.varchar, Trim(_ownerBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut3788935771]", SqlDataType.varchar, Trim(_stateBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[us1496180589]", SqlDataType.varchar, Trim(_referenceBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq3604370944]", SqlDataType.varchar, Trim(_serialBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up1819736929]", SqlDataType.varchar, Trim(_cityBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq2384336424]", SqlDataType.varchar, Trim(_postalCodeBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ur3025629188]", SqlDataType.varchar, Trim(_registrationBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut1525497017]", SqlDataType.varchar, Trim(_contactBox.Text), ParamDirection.Input, True)
        ' As in the insert, a checked picker sends its text and an unchecked one sends DBNull.
        If _endDatePicker.Checked Then
            oDb.AddParameter("[ut3391906120]", SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        Else
            oDb.AddParameter("[ur4263440094]", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _startDatePicker.Checked Then
            oDb.AddParameter("[ut3766672180]", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)
        Else
            oDb.AddParameter("[us3064137148]", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        oDb.AddParameter("[up1892095663]", SqlDataType.varchar, _searchTypeCombo.Text, ParamDirection.Input, True)
        oDb.AddParameter("[us1520398820]", SqlDataType.varchar, Trim(_phoneBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut1892841880]", SqlDataType.varchar, Trim(txtNAMABARANG.Text), ParamDirection.Input, True)
        oDb.AddParameter("[us4121316674]", SqlDataType.varchar, _bankCombo.Text, ParamDirection.Input, True)
        oDb.AddParameter("[ut3961476407]", SqlDataType.varchar, Trim(_accountBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up3011669158]", SqlDataType.varchar, Trim(_bankBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq2477406061]", SqlDataType.varchar, Trim(_accountNumberBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut2087646107]", SqlDataType.varchar, Trim(_districtBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up3523039994]", SqlDataType.varchar, Trim(_remarksBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[up869353991]", SqlDataType.varchar, Trim(_memoBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut1128467366]", SqlDataType.varchar, Trim(_secondaryBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[ut3557025559]", SqlDataType.varchar, Trim(_emailBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq1407581857]", SqlDataType.varchar, _dueCombo.Text, ParamDirection.Input, True)
        oDb.AddParameter("[ut11590383]", SqlDataType.varchar, "", ParamDirection.Input, True)
        oDb.AddParameter("[up230140446]", SqlDataType.varchar, Trim(_nationalIdBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[uq125818660]", SqlDataType.varchar, Trim(_maritalBox.Text), ParamDirection.Input, True)
        oDb.AddParameter("[us2685858499]", SqlDataType.varchar, _genderCombo.Text, ParamDirection.Input, True)
        oDb.AddParameter("[ut2994876469]", SqlDataType.int, 0, ParamDirection.Input, True)
        oDb.AddParameter("[up3246680652]", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        oDb.AddParameter("[ut3939212816]", SqlDataType.Bit, _activeCheck.Checked, ParamDirection.Input, True)
        oDb.AddParameter("[ur2920990738]", SqlDataType.int, Val(_idLabel.Text), ParamDirection.Input, True)
        oDb.ExecuteCommand()

        ' The last-update text is written separately, exactly as after an insert.
        oField = "[us2624364348]" & Replace(Trim(txtLastUpdate.Text), "'", "''") & "[ut3956241841]" & Val(_idLabel.Text)
        oDb.ExecuteNonQuery(oField)

        ' Always called on update, so with oState 0 the role's existing rows for this id are
        ' replaced even when the value box is empty or zero.
        SaveReceipt(CInt(Val(_idLabel.Text)))
    End Sub

    ''' <summary>
    ''' Writes the extra value (txtKOLIPROSENTASE) for the current role and record. The role key is
    ''' read from the RoleData row at the index selected in SessionInfo.CurrentRole, so RoleData's
    ''' first table must list the roles in the same order as that combo.
    ''' </summary>
    Public Sub SaveReceipt(ByVal oId As Integer)
        Dim oRole As String = AppSettings.RoleData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("[us3603343731]")

        ' When editing an existing record, the role's previous rows for this id are deleted first,
        ' so saving replaces them instead of adding to them. A new record has nothing to delete.
        If oState = 0 Then
            oField = "[ut393777640]" & oRole & "[uq3469831108]" & oId
            oDb.ExecuteNonQuery(oField)
        End If

        ' The Ya/Tidak choice decides which of two insert statements runs; any other text writes
        ' nothing, which after the delete above leaves no row. Math.Abs stores the magnitude:
        ' "-12.5" gives Val -12.5 and writes 12.5, and Val stops at the first non-numeric
        ' character, so "12,5" gives 12.
        Select Case cmbCabangTujuan.Text
            Case "Tidak"
                oField = "[up91960775]" & oRole & "[uq2012057876]" & oId & "[uq2461735581]" & Math.Abs(Val(txtKOLIPROSENTASE.Text)) & "[ut371514049]"
                oDb.ExecuteNonQuery(oField)
            Case "Ya"
                oField = "[ut3189680696]" & oRole & "[uq2012057876]" & oId & "[ut2959676251]" & Math.Abs(Val(txtKOLIPROSENTASE.Text)) & "[up3191196677]"
                oDb.ExecuteNonQuery(oField)
        End Select
    End Sub

    ''' <summary>
    ''' Deletes by the id in _idLabel; the delete handler checks for dependent rows and asks for
    ''' confirmation before calling this.
    ''' </summary>
    Public Sub DeleteRecord()
        oField = "[up2040612296]" & Val(_idLabel.Text)
        oDb.ExecuteNonQuery(oField)
    End Sub

    ''' <summary>
    ''' Despite its name, this puts the form in browse state. It binds the type list, resets the
    ''' Ya/Tidak combo to its first item, loads and configures the grid, and leaves only the grid,
    ''' new, cancel and close buttons usable. cmbCabangTujuan needs at least one item, or setting
    ''' index 0 throws.
    ''' </summary>
    Public Sub BeginNewRecord()
        oCekNoUrut = "[uq1947834161]"
        LoadTypeSource()
        cmbCabangTujuan.SelectedIndex = 0
        ' The data is loaded before ConfigureGridColumns because the columns only exist once the
        ' grid is bound.
        LoadRecords(AppSettings.DefaultFilter)
        ConfigureGridColumns()

        Me.UiButtonPrint.Enabled = True
        Me.UiButtonClose.Enabled = False
        Me.UiButtonEdit.Enabled = False
        Me.UiButtonNew.Enabled = False
        Me._cancelButton.Enabled = True
        Me.UiButtonNext.Enabled = True
        Me._dataGrid.Enabled = True
        Me.GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts a new record (UiButtonPrint and the import loop call it): it enables the entry
    ''' fields, locks the grid, enables the save button and fills defaults. oState becomes 1, so the
    ''' save handler inserts.
    ''' </summary>
    Public Sub BeginEditRecord()
        Me.GroupBox1.Enabled = True
        Me._dataGrid.Enabled = False
        Me.UiButtonPrint.Enabled = False
        Me.UiButtonClose.Enabled = False
        Me.UiButtonEdit.Enabled = True
        Me.UiButtonNew.Enabled = False
        Me._cancelButton.Enabled = True
        Me.UiButtonNext.Enabled = True

        ' Generates the next code and sequence number before defaults are applied, so the new
        ' record opens with a code already filled in.
        GenerateRecordCode()
        _nameBox.Focus()
        _endDatePicker.Checked = False
        _startDatePicker.Checked = False
        _serialBox.Text = AppSettings.DefaultSerial
        _referenceBox.Text = AppSettings.DefaultReference
        ' Runs after the default reference is placed in _referenceBox, because RefreshTypeOptions
        ' compares that box with the configured default.
        RefreshTypeOptions()
        ' Index 0 needs the list that LoadTypeSource bound; Load always calls BeginNewRecord
        ' before this.
        cmbSatuan.SelectedIndex = 0

        ' Only two user levels, compared in upper case, preset _dueCombo; any other level leaves
        ' it as it was, and the save handler then requires a choice.
        Select Case UCase(AppSettings.UserLevel)
            Case "[us3192424213]"
                _dueCombo.Text = "[uq1782541917]"
            Case "[up1624395184]"
                _dueCombo.Text = "[us3678983015]"
        End Select

        oState = 1
    End Sub

    ''' <summary>
    ''' Starts editing the record that LoadSelectedRow copied into the fields. oState 0 sends the
    ''' save to UpdateRecord, makes the duplicate checks ignore this record's own id, and lets
    ''' SaveReceipt replace the old rows.
    ''' </summary>
    Public Sub BeginViewRecord()
        Me.GroupBox1.Enabled = True
        Me._dataGrid.Enabled = False
        Me.UiButtonPrint.Enabled = False
        Me.UiButtonClose.Enabled = False
        Me.UiButtonEdit.Enabled = True
        Me.UiButtonNew.Enabled = False
        Me._cancelButton.Enabled = True
        Me.UiButtonNext.Enabled = True

        oState = 0
        oKodeGudang = Trim(_codeBox.Text)
        _nameBox.Focus()
    End Sub

    ''' <summary>
    ''' Returns to browsing after a save: reloads the grid, locks the fields and clears them. oState
    ''' is set to -1 only at the end, so clearing _nameBox still fires _nameBox_TextChanged, empties
    ''' the search text and reloads the grid once more. _idLabel and _keyLabel are not cleared and
    ''' keep the last record's values.
    ''' </summary>
    Public Sub ShowBrowseMode()
        LoadRecords(AppSettings.DefaultFilter)

        GroupBox1.Enabled = False
        _dataGrid.Enabled = True
        Me.UiButtonPrint.Enabled = True
        Me.UiButtonClose.Enabled = False
        Me.UiButtonEdit.Enabled = False
        Me.UiButtonNew.Enabled = False
        Me._cancelButton.Enabled = True
        Me.UiButtonNext.Enabled = True

        Me.UiButtonPrint.Focus()

        Me._codeBox.Clear()
        Me._nameBox.Clear()
        ' SelectedIndex -1 leaves the type combo with no selection, which the save handler rejects
        ' until a type is chosen.
        Me.cmbSatuan.SelectedIndex = -1
        Me._descriptionBox.Clear()
        Me._addressBox.Clear()
        Me._ownerBox.Clear()
        Me._stateBox.Clear()
        Me._referenceBox.Clear()
        Me._nationalIdBox.Clear()
        Me._maritalBox.Clear()
        Me._genderCombo.SelectedIndex = 0
        Me._serialBox.Clear()
        Me._cityBox.Clear()
        Me._postalCodeBox.Clear()
        Me._registrationBox.Clear()
        Me._contactBox.Clear()
        Me._phoneBox.Clear()
        Me.txtNAMABARANG.Clear()
        Me._accountBox.Clear()
        Me._bankBox.Clear()
        Me._accountNumberBox.Clear()
        Me._districtBox.Clear()
        Me._remarksBox.Clear()
        Me._memoBox.Clear()
        Me._secondaryBox.Clear()
        Me._emailBox.Clear()
        Me._dueCombo.SelectedIndex = -1
        Me.txtKOLIPROSENTASE.Clear()
        Me.txtLastUpdate.Clear()

        oState = -1
    End Sub

    ''' <summary>
    ''' Runs the same steps as ShowBrowseMode; the delete handler calls it so the grid reloads
    ''' without the removed record.
    ''' </summary>
    Public Sub ShowEditMode()
        LoadRecords(AppSettings.DefaultFilter)

        GroupBox1.Enabled = False
        _dataGrid.Enabled = True
        Me.UiButtonPrint.Enabled = True
        Me.UiButtonClose.Enabled = False
        Me.UiButtonEdit.Enabled = False
        Me.UiButtonNew.Enabled = False
        Me._cancelButton.Enabled = True
        Me.UiButtonNext.Enabled = True

        Me.UiButtonPrint.Focus()

        Me._codeBox.Clear()
        Me._nameBox.Clear()
        Me.cmbSatuan.SelectedIndex = -1
        Me._descriptionBox.Clear()
        Me._addressBox.Clear()
        Me._ownerBox.Clear()
        Me._stateBox.Clear()
        Me._referenceBox.Clear()
        Me._nationalIdBox.Clear()
        Me._maritalBox.Clear()
        Me._genderCombo.SelectedIndex = 0
        Me._serialBox.Clear()
        Me._cityBox.Clear()
        Me._postalCodeBox.Clear()
        Me._registrationBox.Clear()
        Me._contactBox.Clear()
        Me._phoneBox.Clear()
        Me.txtNAMABARANG.Clear()
        Me._accountBox.Clear()
        Me._bankBox.Clear()
        Me._accountNumberBox.Clear()
        Me._districtBox.Clear()
        Me._remarksBox.Clear()
        Me._memoBox.Clear()
        Me._secondaryBox.Clear()
        Me._emailBox.Clear()
        Me._dueCombo.SelectedIndex = -1
        Me.txtKOLIPROSENTASE.Clear()
        Me.txtLastUpdate.Clear()

        oState = -1
    End Sub

    ''' <summary>
    ''' Discards the current entry without reloading the grid. oState is set to -1 before the fields
    ''' are cleared, so clearing _nameBox does not change the search text, unlike ShowBrowseMode.
    ''' The cancel button is disabled here, while the other two reset methods leave it enabled.
    ''' </summary>
    Public Sub ShowIdleMode()
        GroupBox1.Enabled = False
        _dataGrid.Enabled = True
        Me.UiButtonPrint.Enabled = True
        Me.UiButtonPrint.Focus()
        Me.UiButtonClose.Enabled = False
        Me.UiButtonEdit.Enabled = False
        Me.UiButtonNew.Enabled = False
        Me._cancelButton.Enabled = False
        Me.UiButtonNext.Enabled = True

        oState = -1

        Me._codeBox.Clear()
        Me._nameBox.Clear()
        Me.cmbSatuan.SelectedIndex = -1
        Me._descriptionBox.Clear()
        Me._addressBox.Clear()
        Me._ownerBox.Clear()
        Me._stateBox.Clear()
        Me._referenceBox.Clear()
        Me._nationalIdBox.Clear()
        Me._maritalBox.Clear()
        Me._genderCombo.SelectedIndex = 0
        Me._serialBox.Clear()
        Me._cityBox.Clear()
        Me._postalCodeBox.Clear()
        Me._registrationBox.Clear()
        Me._contactBox.Clear()
        Me._phoneBox.Clear()
        Me.txtNAMABARANG.Clear()
        Me._accountBox.Clear()
        Me._bankBox.Clear()
        Me._accountNumberBox.Clear()
        Me._districtBox.Clear()
        Me._remarksBox.Clear()
        Me._memoBox.Clear()
        Me._secondaryBox.Clear()
        Me._emailBox.Clear()
        Me._dueCombo.SelectedIndex = -1
        Me.txtLastUpdate.Clear()
        Me.txtKOLIPROSENTASE.Clear()
        Me.txtLastUpdate.Clear()
    End Sub

    ''' <summary>
    ''' Closes without asking when nothing is pending (oState -1) and asks yes/no otherwise. Either
    ''' way the lookup flag is reset after closing, so the next opening of the form starts in normal
    ''' mode.
    ''' </summary>
    Public Sub CloseForm()
        If oState = -1 Then
            Me.Close()
            AppSettings.IsLookupMode = False
        ElseIf MsgBox("[ur1063548843]", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
            AppSettings.IsLookupMode = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the entry fields. A focused handle of 0 or more skips the
    ''' grid's negative special-row handles, and at least one selected row is required. Each cell
    ''' name must match a column of the loaded table.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If _dataGridView.FocusedRowHandle >= 0 AndAlso _dataGridView.SelectedRowsCount > 0 Then
            _idLabel.Text = _dataGridView.GetFocusedRowCellValue("[up2760762608]")
            _keyLabel.Text = _dataGridView.GetFocusedRowCellValue("Kota")
            _codeBox.Text = _dataGridView.GetFocusedRowCellValue("[us1021547564]")
            _nameBox.Text = _dataGridView.GetFocusedRowCellValue("[ut3877972581]")
            cmbSatuan.SelectedValue = _dataGridView.GetFocusedRowCellValue("[uq2101492758]")
            _descriptionBox.Text = _dataGridView.GetFocusedRowCellValue("[ut544037131]")
            _addressBox.Text = _dataGridView.GetFocusedRowCellValue("[up290403289]")
            _ownerBox.Text = _dataGridView.GetFocusedRowCellValue("[ur342550087]")
            _stateBox.Text = _dataGridView.GetFocusedRowCellValue("[ur953981365]")
            _referenceBox.Text = _dataGridView.GetFocusedRowCellValue("[ur1259697004]")
            _nationalIdBox.Text = _dataGridView.GetFocusedRowCellValue("[ur3735318816]")
            _serialBox.Text = _dataGridView.GetFocusedRowCellValue("[up3379302229]")
            _maritalBox.Text = _dataGridView.GetFocusedRowCellValue("[ur968929715]")
            _genderCombo.Text = _dataGridView.GetFocusedRowCellValue("[ur4069480083]")
            _cityBox.Text = _dataGridView.GetFocusedRowCellValue("[ut3527323217]")
            _postalCodeBox.Text = _dataGridView.GetFocusedRowCellValue("[up2570898127]")
            _registrationBox.Text = _dataGridView.GetFocusedRowCellValue("[ur2997552099]")

            ' A NULL cell leaves the end-date picker unchecked, which is sent back as DBNull on
            ' save; otherwise the picker is checked and given the date.
            If IsDBNull(_dataGridView.GetFocusedRowCellValue("[ur249589304]")) Then
                _endDatePicker.Checked = False
            Else
                _endDatePicker.Checked = True
                _endDatePicker.Value = CDate(_dataGridView.GetFocusedRowCellValue("[us4248813330]"))
            End If

            ' The start date follows the same rule: NULL unchecks the picker, any other value
            ' checks it and sets the date.
            If IsDBNull(_dataGridView.GetFocusedRowCellValue("[ut3323262242]")) Then
                _startDatePicker.Checked = False
            Else
                _startDatePicker.Checked = True
                _startDatePicker.Value = CDate(_dataGridView.GetFocusedRowCellValue("[ut3323262242]"))
            End If

            _searchTypeCombo.Text = _dataGridView.GetFocusedRowCellValue("[uq1400366248]")
            _phoneBox.Text = _dataGridView.GetFocusedRowCellValue("[uq1510780733]")
            txtNAMABARANG.Text = _dataGridView.GetFocusedRowCellValue("[uq2100539515]")
            _bankCombo.Text = _dataGridView.GetFocusedRowCellValue("[ur3321694044]")
            _accountBox.Text = _dataGridView.GetFocusedRowCellValue("[uq613385710]")
            _bankBox.Text = _dataGridView.GetFocusedRowCellValue("[up3811776534]")
            _accountNumberBox.Text = _dataGridView.GetFocusedRowCellValue("[uq2906825288]")
            _districtBox.Text = _dataGridView.GetFocusedRowCellValue("[us3699508475]")
            _remarksBox.Text = _dataGridView.GetFocusedRowCellValue("[us2110236047]")
            _memoBox.Text = _dataGridView.GetFocusedRowCellValue("[uq1625062091]")
            _secondaryBox.Text = _dataGridView.GetFocusedRowCellValue("[up2514434449]")
            _emailBox.Text = _dataGridView.GetFocusedRowCellValue("[uq2431347864]")
            _dueCombo.Text = _dataGridView.GetFocusedRowCellValue("[uq2550217220]")
            ' The active flag is read through CBool, so the cell must hold a value that converts
            ' to Boolean.
            _activeCheck.Checked = CBool(_dataGridView.GetFocusedRowCellValue("[us1581646284]"))
            txtLastUpdate.Text = _dataGridView.GetFocusedRowCellValue("[ut4044945125]")

            ' The extra value and its Ya/Tidak choice are not in the grid row; they are fetched
            ' for the current role and record with two scalar queries, matching how SaveReceipt
            ' stores them.
            Dim oRole As String = AppSettings.RoleData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("[ur1316657351]")
            oField = "[us3070542649]" & oRole & "[ut3002297666]" & Val(_idLabel.Text)
            txtKOLIPROSENTASE.Text = oDb.ExecuteScalar(oField)
            oField = "[uq678695241]" & oRole & "[uq3469831108]" & Val(_idLabel.Text)
            cmbCabangTujuan.Text = oDb.ExecuteScalar(oField)
        End If
    End Sub

    ''' <summary>
    ''' Builds the next code: the company's next sequence number goes to _keyLabel, and the code is
    ''' oCekNoUrut plus enough copies of the filler string's first character to pad the number to
    ''' five characters. For a number "27": 5 - 2 = 3 filler characters, then "27". A number longer
    ''' than five characters makes StrDup's count negative, and it throws.
    ''' </summary>
    Public Sub GenerateRecordCode()
        _keyLabel.Text = oDb.ExecuteScalar("[us1609215783]" & AppSettings.CompanyId)
        _codeBox.Text = oCekNoUrut & StrDup(5 - Trim(_keyLabel.Text).Length, "[ur3843872852]") & Trim(_keyLabel.Text)
    End Sub

    ''' <summary>
    ''' Sets _genderCombo from the reference: "Rate Client" when _referenceBox equals the configured
    ''' default reference ignoring case, so "ABC" matches "abc", and the other fixed text otherwise.
    ''' </summary>
    Public Sub RefreshTypeOptions()
        If UCase(AppSettings.DefaultReference) = UCase(_referenceBox.Text) Then
            _genderCombo.Text = "Rate Client"
        Else
            _genderCombo.Text = "[ut3981886893]"
        End If
    End Sub

    ''' <summary>
    ''' Returns True when another record of the company already has this code, and False without
    ''' querying when the setting equals the switch value. A new record checks every record; an
    ''' edited one excludes its own id, so keeping its own code is not reported as a duplicate. Only
    ''' a result equal to the trimmed code counts as a match.
    ''' </summary>
    Public Function IsCodeDuplicate() As Boolean
        If AppSettings.CheckCodeDuplicates = "[up3772187615]" Then
            Return False
        End If

        If oState = 1 Then
            oKode = oDb.ExecuteScalar("[up4055084754]" & Replace(Trim(_codeBox.Text), "'", "''") & "[uq3655970382]" & AppSettings.CompanyId)
            If Trim(_codeBox.Text) = oKode Then
                Return True
            End If
            Return False
        End If

        oKode = oDb.ExecuteScalar("[up3288028500]" & Val(_idLabel.Text) & "[us2818356883]" & Replace(Trim(_codeBox.Text), "'", "''") & "[ut3249050272]" & AppSettings.CompanyId)
        If Trim(_codeBox.Text) = oKode Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same pattern as IsCodeDuplicate applied to the name: the setting can turn the check off, new
    ''' records check all records of the company, and an edit excludes its own id.
    ''' </summary>
    Public Function IsNameDuplicate() As Boolean
        If AppSettings.CheckNameDuplicates = "[up3772187615]" Then
            Return False
        End If

        If oState = 1 Then
            oNamaGudang = oDb.ExecuteScalar("[up278549888]" & Replace(Trim(_nameBox.Text), "'", "''") & "[ur3487576966]" & AppSettings.CompanyId)
            If Trim(_nameBox.Text) = oNamaGudang Then
                Return True
            End If
            Return False
        End If

        oNamaGudang = oDb.ExecuteScalar("[uq3359246663]" & Val(_idLabel.Text) & "[us2961566903]" & Replace(Trim(_nameBox.Text), "'", "''") & "[up2096096271]" & AppSettings.CompanyId)
        If Trim(_nameBox.Text) = oNamaGudang Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' In lookup mode the form opens straight into a new record, BeginNewRecord and then
    ''' BeginEditRecord, and the calling form's name picks a preset type id (11, 29 or 6); names not
    ''' listed keep the first type chosen by BeginEditRecord. Otherwise it opens in browse state.
    ''' </summary>
    Private Sub RecordEntryForm10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbSatuan.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbSatuan.AutoCompleteSource = AutoCompleteSource.ListItems

        If AppSettings.IsLookupMode Then
            BeginNewRecord()
            BeginEditRecord()

            Select Case AppSettings.CallerFormName
                Case "[ur3009068500]", "[ut1902274168]", "[uq924718864]", "[up4252010829]", "[ut1497823320]", "[us3556405858]"
                    cmbSatuan.SelectedValue = 11
                Case "[ut403385468]", "[up1607588316]"
                    cmbSatuan.SelectedValue = 29
                Case "[us688651144]", "[ut4100871801]", "[us4220655641]", "[up3878632126]"
                    cmbSatuan.SelectedValue = 11
                Case "[us498503251]", "[uq2234544700]"
                    cmbSatuan.SelectedValue = 6
                Case "[uq4128952768]", "[uq3891214056]"
                    cmbSatuan.SelectedValue = 29
            End Select
        Else
            BeginNewRecord()
        End If

        ' The name box's letter case is forced only for the two recognised settings; any other
        ' value leaves normal casing.
        Select Case UCase(AppSettings.NameCasing)
            Case "[up57150724]"
                _nameBox.CharacterCasing = CharacterCasing.Upper
            Case "[ur2115230910]"
                _nameBox.CharacterCasing = CharacterCasing.Lower
        End Select

        ' Runs after BeginEditRecord, so in lookup mode this fixed text replaces the default
        ' serial it set.
        _serialBox.Text = "[us2499921925]"
        _ownerBox.CharacterCasing = CharacterCasing.Upper
        ' The saved grid layout is restored under a fixed key; _removeMenuItem_Click resets the
        ' layout under the same key.
        AppSettings.RestoreGridLayout(_dataGridView, "[uq3550276468]")
    End Sub

    ''' <summary>
    ''' Starts a new record. Role index 0 skips the IsAllowed test, but CanAdd is checked for every
    ''' role. Because And does not short-circuit, IsAllowed is still called when the index is 0.
    ''' </summary>
    Private Sub UiButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButtonPrint.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsAllowed("[uq3772344700]") Then
            MsgBox("[ut2193395970]", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("[ur2651459724]") Then
            MsgBox("[uq1707049246]", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginEditRecord()
    End Sub

    ''' <summary>
    ''' Starts editing the loaded record, with the same role test as the new-record button and a
    ''' CanEdit permission check.
    ''' </summary>
    Private Sub UiButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButtonClose.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsAllowed("[us425943374]") Then
            MsgBox("[ur3613912405]", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("[ut2234462698]") Then
            MsgBox("[uq1350441178]", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginViewRecord()
    End Sub

    ''' <summary>
    ''' Save handler. Required fields, duplicates, postal-code length, the Ya/Tidak choice and the
    ''' reference are checked in order. The first failure shows a message, usually moves focus to
    ''' the field and returns with oState unchanged, which the import loop relies on to count only
    ''' saved rows.
    ''' </summary>
    Private Sub UiButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButtonEdit.Click
        If Trim(_codeBox.Text) = "" Then
            MsgBox("[ut3312126058]", MsgBoxStyle.Information)
            _codeBox.Focus()
            Exit Sub
        End If

        If Trim(_nameBox.Text) = "" Then
            MsgBox("[ur2901689172]", MsgBoxStyle.Information)
            _nameBox.Focus()
            Exit Sub
        End If

        ' Or evaluates both sides; either no selected item or blank text rejects the type.
        If cmbSatuan.SelectedIndex = -1 Or Trim(cmbSatuan.Text) = "" Then
            MsgBox("[uq3888167853]", MsgBoxStyle.Information)
            cmbSatuan.Focus()
            Exit Sub
        End If

        If _dueCombo.SelectedIndex = -1 Or Trim(_dueCombo.Text) = "" Then
            MsgBox("[us1717495936]", MsgBoxStyle.Information)
            _dueCombo.Focus()
            Exit Sub
        End If

        If IsCodeDuplicate() Then
            MsgBox("[ur2790302083]", MsgBoxStyle.Critical)
            _codeBox.Focus()
            Exit Sub
        End If

        If IsNameDuplicate() Then
            MsgBox("[us3364063783]", MsgBoxStyle.Critical)
            _nameBox.Focus()
            Exit Sub
        End If

        ' A non-empty postal code must be exactly 10 characters long, counted on the untrimmed
        ' text: "0812345678" passes, while "081234567" and a ten-digit value with a leading space
        ' fail. An empty box is allowed.
        If Trim(_postalCodeBox.Text) <> "" And Trim(_postalCodeBox.Text.Length) <> 10 Then
            MsgBox("[us2566171117]", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A Ya/Tidak choice is required only when the extra value is nonzero, because SaveReceipt
        ' uses it to pick the statement.
        If Val(txtKOLIPROSENTASE.Text) <> 0 AndAlso (cmbCabangTujuan.SelectedIndex = -1 Or Trim(cmbCabangTujuan.Text) = "") Then
            MsgBox("[us273684765]", MsgBoxStyle.Information)
            cmbCabangTujuan.Focus()
            Exit Sub
        End If

        Dim oTipe As Object = cmbSatuan.SelectedValue
        ' The comparison on the Object value is late-bound; types 6 and 11 require a reference,
        ' while every other type may leave it blank.
        If (oTipe = 6 OrElse oTipe = 11) AndAlso Trim(_referenceBox.Text) = "" Then
            MsgBox("[uq2404594902]", MsgBoxStyle.Information)
            _referenceBox.Focus()
            Exit Sub
        End If

        ' oState 1 inserts and any other state updates, so oState 0 goes to UpdateRecord.
        If oState = 1 Then
            InsertRecord()

            ' In lookup mode, after an insert, the new record's id is looked up by code and
            ' company and, along with the name, written into the calling form's fields. Some
            ' callers also get an address, reference or type.
            If AppSettings.IsLookupMode Then
                Select Case AppSettings.CallerFormName
                    Case "[uq3607114614]"
                        oField = "[ur1417057683]" & Replace(_codeBox.Text, "'", "''") & "[ur3487576966]" & AppSettings.CompanyId
                        My.Forms.OrderEntryForm.ShipperIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.OrderEntryForm.ShipperNameBox.Text = _nameBox.Text
                        ' The address is the description followed by each non-empty part (address,
                        ' owner, city, postal code), each behind a separator string. With only a
                        ' description and a city it becomes description, separator, city. IIf
                        ' evaluates both branches, which is harmless with these string arguments.
                        My.Forms.OrderEntryForm.ShipperAddressBox.Text = Trim(_descriptionBox.Text) & IIf(Trim(_addressBox.Text).Length > 0, "[up4206165420]" & Trim(_addressBox.Text), "") & IIf(Trim(_ownerBox.Text).Length > 0, "[up4206165420]" & Trim(_ownerBox.Text), "") & IIf(Trim(_cityBox.Text).Length > 0, "[uq2918504579]" & Trim(_cityBox.Text), "") & IIf(Trim(_postalCodeBox.Text).Length > 0, "[us842111307]" & Trim(_postalCodeBox.Text), "")
                        My.Forms.OrderEntryForm.ShipperReferenceBox.Text = _referenceBox.Text
                    Case "[uq648904333]"
                        oField = "[up945055984]" & Replace(_codeBox.Text, "'", "''") & "[uq3655970382]" & AppSettings.CompanyId
                        My.Forms.ContractEntryForm.CustomerIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.ContractEntryForm.CustomerNameBox.Text = _nameBox.Text
                        My.Forms.ContractEntryForm.CustomerTypeBox.Text = cmbSatuan.SelectedValue
                    Case "[ut2434738470]"
                        oField = "[up945055984]" & Replace(_codeBox.Text, "'", "''") & "[uq3655970382]" & AppSettings.CompanyId
                        My.Forms.OrderEntryForm.ConsigneeIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.OrderEntryForm.ConsigneeNameBox.Text = _nameBox.Text
                        My.Forms.OrderEntryForm.ConsigneeAddressBox.Text = Trim(_descriptionBox.Text) & IIf(Trim(_addressBox.Text).Length > 0, "[us842111307]" & Trim(_addressBox.Text), "") & IIf(Trim(_ownerBox.Text).Length > 0, "[us842111307]" & Trim(_ownerBox.Text), "") & IIf(Trim(_cityBox.Text).Length > 0, "[ut1224960481]" & Trim(_cityBox.Text), "") & IIf(Trim(_postalCodeBox.Text).Length > 0, "[us842111307]" & Trim(_postalCodeBox.Text), "")
                        My.Forms.OrderEntryForm.ConsigneeReferenceBox.Text = _referenceBox.Text
                    Case "[uq924718864]"
                        oField = "[ut1505384949]" & Replace(_codeBox.Text, "'", "''") & "[ut3249050272]" & AppSettings.CompanyId
                        My.Forms.OrderEntryForm.PayerIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.OrderEntryForm.PayerNameBox.Text = _nameBox.Text
                        My.Forms.OrderEntryForm.PayerAddressBox.Text = Trim(_descriptionBox.Text) & IIf(Trim(_addressBox.Text).Length > 0, "[us842111307]" & Trim(_addressBox.Text), "") & IIf(Trim(_ownerBox.Text).Length > 0, "[us842111307]" & Trim(_ownerBox.Text), "") & IIf(Trim(_cityBox.Text).Length > 0, "[uq2918504579]" & Trim(_cityBox.Text), "") & IIf(Trim(_postalCodeBox.Text).Length > 0, "[ur3998653919]" & Trim(_postalCodeBox.Text), "")
                        My.Forms.OrderEntryForm.PayerReferenceBox.Text = _referenceBox.Text
                    Case "[up3749903483]"
                        oField = "[ur1417057683]" & Replace(_codeBox.Text, "'", "''") & "[up2096096271]" & AppSettings.CompanyId
                        My.Forms.OrderEntryForm.AgentIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.OrderEntryForm.AgentNameBox.Text = _nameBox.Text
                    Case "[us3958902738]"
                        oField = "[ut1505384949]" & Replace(_codeBox.Text, "'", "''") & "[uq3655970382]" & AppSettings.CompanyId
                        My.Forms.DeliveryEntryForm.ShipperIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.DeliveryEntryForm.ShipperNameBox.Text = _nameBox.Text
                        My.Forms.DeliveryEntryForm.ShipperAddressBox.Text = Trim(_descriptionBox.Text) & IIf(Trim(_addressBox.Text).Length > 0, "[up4206165420]" & Trim(_addressBox.Text), "") & IIf(Trim(_ownerBox.Text).Length > 0, "[uq2918504579]" & Trim(_ownerBox.Text), "") & IIf(Trim(_cityBox.Text).Length > 0, "[us842111307]" & Trim(_cityBox.Text), "") & IIf(Trim(_postalCodeBox.Text).Length > 0, "[uq2918504579]" & Trim(_postalCodeBox.Text), "")
                        My.Forms.DeliveryEntryForm.ShipperReferenceBox.Text = _referenceBox.Text
                    Case "[us637053046]"
                        oField = "[uq2200468327]" & Replace(_codeBox.Text, "'", "''") & "[ur3487576966]" & AppSettings.CompanyId
                        My.Forms.DeliveryEntryForm.ConsigneeIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.DeliveryEntryForm.ConsigneeNameBox.Text = _nameBox.Text
                        My.Forms.DeliveryEntryForm.ConsigneeAddressBox.Text = Trim(_descriptionBox.Text) & IIf(Trim(_addressBox.Text).Length > 0, "[ur3998653919]" & Trim(_addressBox.Text), "") & IIf(Trim(_ownerBox.Text).Length > 0, "[ut1224960481]" & Trim(_ownerBox.Text), "") & IIf(Trim(_cityBox.Text).Length > 0, "[ur3998653919]" & Trim(_cityBox.Text), "") & IIf(Trim(_postalCodeBox.Text).Length > 0, "[ur3998653919]" & Trim(_postalCodeBox.Text), "")
                        My.Forms.DeliveryEntryForm.ConsigneeReferenceBox.Text = _referenceBox.Text
                    Case "[ut1497823320]"
                        oField = "[uq2200468327]" & Replace(_codeBox.Text, "'", "''") & "[uq3655970382]" & AppSettings.CompanyId
                        My.Forms.DeliveryEntryForm.PayerIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.DeliveryEntryForm.PayerNameBox.Text = _nameBox.Text
                        My.Forms.DeliveryEntryForm.PayerAddressBox.Text = Trim(_descriptionBox.Text) & IIf(Trim(_addressBox.Text).Length > 0, "[ur3998653919]" & Trim(_addressBox.Text), "") & IIf(Trim(_ownerBox.Text).Length > 0, "[up4206165420]" & Trim(_ownerBox.Text), "") & IIf(Trim(_cityBox.Text).Length > 0, "[ut1224960481]" & Trim(_cityBox.Text), "") & IIf(Trim(_postalCodeBox.Text).Length > 0, "[uq2918504579]" & Trim(_postalCodeBox.Text), "")
                        My.Forms.DeliveryEntryForm.PayerReferenceBox.Text = _referenceBox.Text
                    Case "[up1607588316]"
                        oField = "[up945055984]" & Replace(_codeBox.Text, "'", "''") & "[up2096096271]" & AppSettings.CompanyId
                        My.Forms.DeliveryEntryForm.AgentIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.DeliveryEntryForm.AgentNameBox.Text = _nameBox.Text
                    Case "[us360649049]"
                        oField = "[uq2200468327]" & Replace(_codeBox.Text, "'", "''") & "[ut3249050272]" & AppSettings.CompanyId
                        My.Forms.VehicleEntryForm.OwnerIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.VehicleEntryForm.OwnerNameBox.Text = _nameBox.Text
                        My.Forms.VehicleEntryForm.OwnerTypeBox.Text = cmbSatuan.SelectedValue
                    Case "[ur503549988]"
                        oField = "[us414182055]" & Replace(_codeBox.Text, "'", "''") & "[uq3655970382]" & AppSettings.CompanyId
                        My.Forms.VehicleEntryForm.DriverIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.VehicleEntryForm.DriverNameBox.Text = _nameBox.Text
                        My.Forms.VehicleEntryForm.DriverTypeBox.Text = cmbSatuan.SelectedValue
                    Case "[uq2499214591]"
                        oField = "[ur1417057683]" & Replace(_codeBox.Text, "'", "''") & "[ut3249050272]" & AppSettings.CompanyId
                        My.Forms.ContractEntryForm.AgentIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.ContractEntryForm.AgentNameBox.Text = _nameBox.Text
                    Case "[up3799211798]"
                        oField = "[ut1505384949]" & Replace(_codeBox.Text, "'", "''") & "[ur3487576966]" & AppSettings.CompanyId
                        My.Forms.ContractEntryForm.ShipperIdBox.Text = oDb.ExecuteScalar(oField)
                        My.Forms.ContractEntryForm.ShipperNameBox.Text = _nameBox.Text
                End Select

                ' oState is set to -1 before CloseForm so the confirmation prompt is skipped and
                ' the form closes at once after the lookup save.
                oState = -1
                CloseForm()
                Exit Sub
            End If
        Else
            UpdateRecord()
        End If

        ' Reached after an update, or after an insert outside lookup mode; reloads the grid and
        ' clears the fields.
        ShowBrowseMode()
    End Sub

    ''' <summary>
    ''' Delete handler. After the permission checks, three count queries look for rows that still
    ''' refer to this id; any count above zero blocks the delete with a message. Only then is
    ''' confirmation asked, and ShowEditMode reloads the grid.
    ''' </summary>
    Private Sub UiButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButtonNew.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsAllowed("[ur2651459724]") Then
            MsgBox("[ut4210082118]", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("[up1459957617]") Then
            MsgBox("[up736034018]", MsgBoxStyle.Information)
            Exit Sub
        End If

        oField = "[ur1231827188]" & Val(_idLabel.Text) & "[uq171876857]"
        If oDb.ExecuteScalar(oField) > 0 Then
            MsgBox("[ut2688754287]", MsgBoxStyle.Information)
            Exit Sub
        End If

        oField = "[ut1707610373]" & Val(_idLabel.Text)
        If oDb.ExecuteScalar(oField) > 0 Then
            MsgBox("[up2494821058]", MsgBoxStyle.Information)
            Exit Sub
        End If

        oField = "[ut388367534]" & Val(_idLabel.Text) & "[us828440254]"
        If oDb.ExecuteScalar(oField) > 0 Then
            MsgBox("[up2494821058]", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("[ut2868716120]", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            ShowEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Abandons the current entry through ShowIdleMode; nothing is written and the grid is not
    ''' reloaded.
    ''' </summary>
    Private Sub _cancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cancelButton.Click
        ShowIdleMode()
    End Sub

    ''' <summary>
    ''' Closes through CloseForm, which asks for confirmation when an entry is pending.
    ''' </summary>
    Private Sub UiButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButtonNext.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' While a record is being entered, the name is copied into UiButtonSave.Text. That button's
    ''' TextChanged reloads the grid with the name as search text, so each keystroke runs a query.
    ''' </summary>
    Private Sub _nameBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _nameBox.TextChanged
        If oState <> -1 Then
            UiButtonSave.Text = _nameBox.Text
        End If
    End Sub

    ''' <summary>
    ''' Shared Enter handler: sets a property, named by the string, of whichever box raised the
    ''' event to Aquamarine. Late binding through CallByName lets one handler serve all these
    ''' controls.
    ''' </summary>
    Private Sub GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _contactBox.Enter, _postalCodeBox.Enter, _cityBox.Enter, _stateBox.Enter, _serialBox.Enter, _ownerBox.Enter, _addressBox.Enter, _descriptionBox.Enter, _nameBox.Enter, _codeBox.Enter, _registrationBox.Enter, _phoneBox.Enter, _emailBox.Enter, _secondaryBox.Enter, _memoBox.Enter, _remarksBox.Enter, _districtBox.Enter, _accountBox.Enter, _accountNumberBox.Enter, _bankBox.Enter, txtNAMABARANG.Enter, _nationalIdBox.Enter, txtKOLIPROSENTASE.Enter, _maritalBox.Enter
        CallByName(sender, "[uq1308970979]", CallType.Let, Color.Aquamarine)
    End Sub

    ''' <summary>
    ''' Matching Leave handler that sets the same kind of property back to White.
    ''' </summary>
    Private Sub LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _contactBox.Leave, _postalCodeBox.Leave, _cityBox.Leave, _stateBox.Leave, _serialBox.Leave, _ownerBox.Leave, _addressBox.Leave, _descriptionBox.Leave, _nameBox.Leave, _codeBox.Leave, _registrationBox.Leave, _phoneBox.Leave, _emailBox.Leave, _secondaryBox.Leave, _memoBox.Leave, _remarksBox.Leave, _districtBox.Leave, _accountBox.Leave, _accountNumberBox.Leave, _bankBox.Leave, txtNAMABARANG.Leave, _nationalIdBox.Leave, txtKOLIPROSENTASE.Leave, _maritalBox.Leave
        CallByName(sender, "[up214326220]", CallType.Let, Color.White)
    End Sub

    ''' <summary>
    ''' Loads the clicked row and enables the edit and delete buttons, while disabling save and new,
    ''' so a selected record can only be edited, deleted or dropped.
    ''' </summary>
    Private Sub _dataGridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _dataGridView.Click
        If _dataGridView.GetSelectedRows.Length <> 0 Then
            Call LoadSelectedRow()
            _cancelButton.Enabled = True
            UiButtonClose.Enabled = True
            UiButtonNew.Enabled = True
            UiButtonEdit.Enabled = False
            UiButtonPrint.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A double-click loads the row and, after a CanEdit check, goes straight into edit mode.
    ''' </summary>
    Private Sub _dataGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _dataGridView.DoubleClick
        If _dataGridView.GetSelectedRows.Length <> 0 Then
            Call LoadSelectedRow()
            If Not AppSettings.CanEdit("[us425943374]") Then
                MsgBox("[uq1350441178]", MsgBoxStyle.Information)
                Exit Sub
            End If
            Call BeginViewRecord()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the click handler so moving through the grid with the keyboard also loads each row;
    ''' every key release runs the two scalar queries in LoadSelectedRow.
    ''' </summary>
    Private Sub _dataGridView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _dataGridView.KeyUp
        If _dataGridView.GetSelectedRows.Length <> 0 Then
            Call LoadSelectedRow()
            _cancelButton.Enabled = True
            UiButtonClose.Enabled = True
            UiButtonNew.Enabled = True
            UiButtonEdit.Enabled = False
            UiButtonPrint.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Chr(13) is Enter; focus moves on to the name only when the code is not blank.
    ''' </summary>
    Private Sub _codeBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _codeBox.KeyPress
        If e.KeyChar = Chr(13) AndAlso Trim(_codeBox.Text) <> "" Then
            _nameBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the type combo only when the name is not blank.
    ''' </summary>
    Private Sub _nameBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _nameBox.KeyPress
        If e.KeyChar = Chr(13) AndAlso Trim(_nameBox.Text) <> "" Then
            cmbSatuan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter advances by sending a key sequence only when the combo, whose properties are read by
    ''' name, has a selection and non-empty text. Or evaluates both property reads.
    ''' </summary>
    Private Sub Combo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSatuan.KeyPress, _bankCombo.KeyPress, _dueCombo.KeyPress, _searchTypeCombo.KeyPress, cmbCabangTujuan.KeyPress
        If e.KeyChar = Chr(13) AndAlso Not (CallByName(sender, "[ut3352964584]", CallType.Get) = -1 Or Trim(CStr(CallByName(sender, "[us2798786290]", CallType.Get))) = "") Then
            SendKeys.Send("[ur224990171]")
        End If
    End Sub

    ''' <summary>
    ''' In these fields Enter always sends the key sequence, whatever the field contains.
    ''' </summary>
    Private Sub Field_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _contactBox.KeyPress, _cityBox.KeyPress, _stateBox.KeyPress, _serialBox.KeyPress, _ownerBox.KeyPress, _addressBox.KeyPress, _descriptionBox.KeyPress, _registrationBox.KeyPress, _startDatePicker.KeyPress, _endDatePicker.KeyPress, _nationalIdBox.KeyPress, txtKOLIPROSENTASE.KeyPress, _genderCombo.KeyPress, _maritalBox.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("[ur224990171]")
        End If
    End Sub

    ''' <summary>
    ''' Enter with a non-empty value first fills another blank property with a fixed value, then
    ''' sends a key sequence. A letter or digit key (A–Z 65–90, a–z 97–122, 0–9 48–57) is stored as
    ''' the lookup key and opens LookupForm modally. And binds tighter than Or, so the test is three
    ''' ranges joined by Or: 'k' (107) falls in the second.
    ''' </summary>
    Private Sub _referenceBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _referenceBox.KeyPress
        If (e.KeyChar = Chr(13)) And (CallByName(sender, "[uq1145949912]", CallType.Get) <> "") Then
            If Trim(CStr(CallByName(sender, "[ur3354492888]", CallType.Get))) = "" Then
                CallByName(sender, "[uq1145949912]", CallType.Let, "[uq4285114660]")
            End If
            SendKeys.Send("[up971045512]")
        End If

        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.LookupKey = CStr(e.KeyChar)
            If sender.Equals(_referenceBox) Then
                AppSettings.LookupQuery = "[up2717710783]" & CallByName(sender, "[ur3546863645]", CallType.Get) & "[up3297747896]"
                My.Forms.LookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter advances. Any other key except backspace, Chr(8), that IsNumericKey rejects is
    ''' replaced by Chr(0), so no character is inserted.
    ''' </summary>
    Private Sub NumericField_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _postalCodeBox.KeyPress, _phoneBox.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("[ur224990171]")
        End If
        If e.KeyChar <> Chr(8) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' On entering a combo, a Boolean property is set and, when nothing is selected but the item
    ''' collection is non-empty, the first item is selected, so an empty combo never stays
    ''' unselected once it has focus.
    ''' </summary>
    Private Sub Combo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSatuan.Enter, _bankCombo.Enter, _dueCombo.Enter, _searchTypeCombo.Enter, _genderCombo.Enter, cmbCabangTujuan.Enter
        CallByName(sender, "[ur1732309007]", CallType.Let, True)
        If CallByName(sender, "[ur188782462]", CallType.Get) = -1 And CallByName(CallByName(sender, "[ur3245938852]", CallType.Get), "[up3591424964]", CallType.Get) > 0 Then
            CallByName(sender, "[ur188782462]", CallType.Let, 0)
        End If
    End Sub

    ''' <summary>
    ''' UiButtonSave's text is the grid's search text; every change, including the copies from
    ''' _nameBox_TextChanged, reloads the grid.
    ''' </summary>
    Private Sub UiButtonSave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UiButtonSave.TextChanged
        LoadRecords(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' Shared by three boxes, so the lookup query and the registry key are taken from the sender.
    ''' F1 opens LookupForm. F2 reports a blank value, registers through LogChange a value that
    ''' IsValueRegistered does not find, or reports that it is already registered.
    ''' </summary>
    Private Sub Lookup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _serialBox.KeyDown, _referenceBox.KeyDown, _ownerBox.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupQuery = "[ut3920909968]" & CallByName(sender, "[up15185310]", CallType.Get) & "[up3297747896]"
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                If Trim(CStr(CallByName(sender, "[us2798786290]", CallType.Get))) = "" Then
                    MsgBox("[up771904602]" & CallByName(sender, "[us893532360]", CallType.Get), MsgBoxStyle.Information)
                ElseIf Not AppSettings.IsValueRegistered(CStr(CallByName(sender, "[up2413185895]", CallType.Get)), Trim(CStr(CallByName(sender, "[ur3354492888]", CallType.Get)))) Then
                    LogChange(CStr(CallByName(sender, "[ur795422894]", CallType.Get)), Trim(CStr(CallByName(sender, "[uq1145949912]", CallType.Get))))
                    MsgBox(CallByName(sender, "[ut749995096]", CallType.Get) & "[ut1312144186]", MsgBoxStyle.Information)
                Else
                    MsgBox(CallByName(sender, "[up2413185895]", CallType.Get) & "[ur735629494]", MsgBoxStyle.Information)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Double-clicking any of the three boxes opens LookupForm with a query built from the sender,
    ''' like F1 but from a different query template.
    ''' </summary>
    Private Sub Lookup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _serialBox.DoubleClick, _referenceBox.DoubleClick, _ownerBox.DoubleClick
        AppSettings.LookupQuery = "[uq852210238]" & CallByName(sender, "[us1338060201]", CallType.Get) & "[ut2803787229]"
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Exports the grid to an Excel file and appends ".xls" when the chosen name lacks it, ignoring
    ''' case: "list" becomes "list.xls", while "List.XLS" is kept.
    ''' </summary>
    Private Sub _exportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _exportMenuItem.Click
        Dim oSave As New SaveFileDialog
        If oSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            _dataGridView.ExportToXls(If(oSave.FileName.EndsWith(".xls", StringComparison.OrdinalIgnoreCase), oSave.FileName, oSave.FileName & ".xls"))
        End If
    End Sub

    ''' <summary>
    ''' Only prepares and opens the file dialog; the import itself runs in the FileOk handler.
    ''' </summary>
    Private Sub _importMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _importMenuItem.Click
        _importDialog.Filter = "[uq698953719]"
        _importDialog.FileName = ""
        _importDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Imports each row of the chosen file by driving the form as a user would. It resets the id,
    ''' starts a new record through UiButtonPrint_Click, fills the fields with NULL cells turned
    ''' into empty text, and saves through UiButtonEdit_Click. A row counts as saved only when
    ''' oState ends at -1; a failed validation leaves it at 1, shows its message and leaves the row
    ''' uncounted.
    ''' </summary>
    Private Sub _importDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _importDialog.FileOk
        oSearch = True
        Dim oTable As New DataSet
        oTable.Clear()
        oDb.FillDataSetFromSource("[us3770063802]", oTable, "[up2342505260]" & _importDialog.FileName & "[ur3438378700]")

        Dim oCount As Integer = 0
        For i As Integer = 0 To oTable.Tables(0).Rows.Count - 1
            _idLabel.Text = 0
            UiButtonPrint_Click(sender, e)
            ' The file's code replaces the one BeginEditRecord just generated.
            _codeBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ur1513818954]")), "", oTable.Tables(0).Rows(i)("[us1021547564]"))
            _nameBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ut3877972581]")), "", oTable.Tables(0).Rows(i)("[up638060832]"))
            cmbSatuan.Text = "[uq971079594]"
            ' The type is set from a fixed type name, whose id is looked up by a scalar query on
            ' that name.
            cmbSatuan.SelectedValue = oDb.ExecuteScalar("[up2161380472]" & Trim(cmbSatuan.Text) & "[up2939135825]")
            _descriptionBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[up418245998]")), "", oTable.Tables(0).Rows(i)("[up418245998]"))
            _addressBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ur3705422116]")), "", oTable.Tables(0).Rows(i)("[up290403289]"))
            _postalCodeBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[uq697109391]")), "", oTable.Tables(0).Rows(i)("[up2652077384]"))
            _phoneBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[uq340501323]")), "", oTable.Tables(0).Rows(i)("[ur2867784711]"))
            _cityBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ur4090647267]")), "", oTable.Tables(0).Rows(i)("[ur4090647267]"))
            _contactBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[uq336083285]")), "", oTable.Tables(0).Rows(i)("[up2443055418]"))
            _ownerBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[uq2543001611]")), "", oTable.Tables(0).Rows(i)("RIT"))
            _stateBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[uq3710313490]")), "", oTable.Tables(0).Rows(i)("[ur101395610]"))
            _referenceBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[us2985595502]")), "", oTable.Tables(0).Rows(i)("[us2985595502]"))
            ' RefreshTypeOptions runs once the reference is set, but the later _genderCombo
            ' assignment from the file replaces the text it chose.
            RefreshTypeOptions()
            _nationalIdBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ut3330683439]")), "", oTable.Tables(0).Rows(i)("[up1640209410]"))
            _serialBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[uq702820592]")), "", oTable.Tables(0).Rows(i)("[ur1468973904]"))
            _genderCombo.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[up97800176]")), "", oTable.Tables(0).Rows(i)("[up97800176]"))
            _registrationBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[us2373133449]")), "", oTable.Tables(0).Rows(i)("[up637604926]"))
            _maritalBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[us1483888135]")), "", oTable.Tables(0).Rows(i)("[ur968929715]"))
            ' Every imported row gets the same fixed _dueCombo text, which satisfies the save
            ' handler's check.
            _dueCombo.Text = "[ut1414187839]"
            txtLastUpdate.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ur41970749]")), "", oTable.Tables(0).Rows(i)("[up1299170494]"))
            txtNAMABARANG.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ur1339206516]")), "", oTable.Tables(0).Rows(i)("[ur1339206516]"))
            _bankCombo.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[uq2071942225]")), "", oTable.Tables(0).Rows(i)("[ut740870003]"))
            _accountBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[us997518965]")), "", oTable.Tables(0).Rows(i)("[up2907762802]"))
            _bankBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ur3895973262]")), "", oTable.Tables(0).Rows(i)("[uq283298486]"))
            _accountNumberBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ur2822939661]")), "", oTable.Tables(0).Rows(i)("[ur2822939661]"))
            _districtBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ur3443676267]")), "", oTable.Tables(0).Rows(i)("Nama Agen"))
            _remarksBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[us1063768157]")), "", oTable.Tables(0).Rows(i)("[up1885021130]"))
            _memoBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[ut1835483395]")), "", oTable.Tables(0).Rows(i)("[ut1835483395]"))
            _secondaryBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[us979706235]")), "", oTable.Tables(0).Rows(i)("[ut4069237361]"))
            _emailBox.Text = IIf(IsDBNull(oTable.Tables(0).Rows(i)("[up2268549257]")), "", oTable.Tables(0).Rows(i)("[uq314701604]"))
            ' The dialog's sender and event arguments are passed on to the click handlers, which
            ' do not use them.
            UiButtonEdit_Click(sender, e)
            If oState = -1 Then
                oCount = oCount + 1
            End If
        Next
        oSearch = False
        MsgBox("[ut2577594318]" & oCount, MsgBoxStyle.Information)
        ' After the count is reported, the grid is reloaded so the imported records appear.
        LoadRecords(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' Re-derives _genderCombo whenever the reference box is validated, so a typed reference gets
    ''' the same rule as the default.
    ''' </summary>
    Private Sub _referenceBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _referenceBox.Validating
        RefreshTypeOptions()
    End Sub

    ''' <summary>
    ''' Reloads with no extra where fragment; the company and search clauses in LoadRecords still
    ''' apply.
    ''' </summary>
    Private Sub _showAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _showAllButton.Click
        LoadRecords("")
    End Sub

    ''' <summary>
    ''' Opens the report only when a record id is loaded (Val of _idLabel is not 0). The report form
    ''' is shown non-modally as an MDI child of SessionInfo.
    ''' </summary>
    Private Sub UiButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButtonCancel.Click
        If Val(_idLabel.Text) = 0 Then
            MessageBox.Show("[us1525153861]", "[up4282391210]")
            Exit Sub
        End If
        AppSettings.ReportTitle = "[up4282391210]"
        My.Forms.LocalReportForm.MdiParent = My.Forms.SessionInfo
        My.Forms.LocalReportForm.Show()
        My.Forms.LocalReportForm.ViewerControl.Focus()
    End Sub

    ''' <summary>
    ''' F1 in the grid shows the focused row's "Data Ganda" value in a message box.
    ''' </summary>
    Private Sub _dataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _dataGridView.KeyDown
        If e.KeyCode = Keys.F1 Then
            MsgBox(_dataGridView.GetFocusedRowCellValue("Data Ganda"), MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Resets the grid layout saved under the key that Load restores from.
    ''' </summary>
    Private Sub _removeMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _removeMenuItem.Click
        AppSettings.ResetGridLayout(_dataGridView, "[uq3550276468]", Me)
    End Sub
End Class

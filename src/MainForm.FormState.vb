Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only in LoadNewRecord: when its first table has exactly one row, that row supplies the
    ''' preselected unit key.
    ''' </summary>
    Private _presetData As DataSet
    ''' <summary>
    ''' Rows 0 and 1 of the first table hold the two default cell values. LoadNewRecord writes them
    ''' into a new record's item grid, and RefreshDetails uses them for empty line data. The table
    ''' therefore needs at least two rows before either method runs.
    ''' </summary>
    Private _defaultValues As DataSet
    ''' <summary>
    ''' Set once in ConfigureControls from CountByCode, next to RecordId and _columnIndexA.
    ''' </summary>
    Private _columnIndexB As Integer
    ''' <summary>
    ''' Built up one row at a time by RefreshDetails, which then binds it to LinesGrid. After a fill
    ''' it always ends with one extra row.
    ''' </summary>
    Private _linesTable As DataTable

    Friend DetailGroupBox As System.Windows.Forms.GroupBox
    Friend ArrivalDatePicker As System.Windows.Forms.DateTimePicker
    Friend DeleteButton As System.Windows.Forms.Button
    Friend CloseButton As System.Windows.Forms.Button
    Friend AddButton As System.Windows.Forms.Button
    Friend NumberBox As System.Windows.Forms.TextBox
    Friend QuantityBox As System.Windows.Forms.TextBox
    Friend WeightBox As System.Windows.Forms.TextBox
    Friend RightPanel As System.Windows.Forms.Panel
    Friend NetBox As System.Windows.Forms.TextBox
    Friend HeightBox As System.Windows.Forms.TextBox
    Friend WidthBox As System.Windows.Forms.TextBox
    Friend LengthBox As System.Windows.Forms.TextBox
    Friend StatusLabel As System.Windows.Forms.Label
    Friend DescriptionBox As System.Windows.Forms.TextBox
    Friend ReferenceBox As System.Windows.Forms.TextBox
    Friend CommentBox As System.Windows.Forms.TextBox
    Friend SummaryLabel As System.Windows.Forms.Label
    Friend TypeLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend LocationLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _sourceLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend ModeLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _branchLookUp As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Loads the query into a fresh DataSet and binds its first table to the lookup. The caption
    ''' step names a column, so the query must return a field with that name.
    ''' </summary>
    Public Sub BindLookUp(ByVal lookUp As DevExpress.XtraEditors.LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As DataSet = New DataSet()
        _commandText = query
        _dataAccess.FillDataSet(_commandText, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        ' PopulateColumns creates the popup columns from the bound table. It has to run before the
        ' caption line, because the named column exists only after this call.
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 600
    End Sub

    ''' <summary>
    ''' Starts the form in browse mode. It sets the period dates, builds and binds the tables and
    ''' grids, loads defaults and counters, and refreshes the summary. Then only Add and Close are
    ''' usable, and the main grid is the one control left enabled. The lookup lists are filled last,
    ''' each with its own query, mostly scoped by CompanyId.
    ''' </summary>
    Public Sub ConfigureControls()
        DueDatePicker.Value = AppSettings.PeriodStart
        EndDatePicker.Value = AppSettings.PeriodEnd
        BuildDetailTable()
        BuildSummaryTable()
        BindPrimaryGrid()
        BindSecondaryGrid()
        BindTertiaryGrid()
        PrepareGrids()
        ApplyFilter("")
        LoadDefaults()
        _columnIndexA = CountByCode("")
        RecordId = CountByCode("")
        _columnIndexB = CountByCode("")
        ' The summary is saved and reloaded before the buttons are set, so the main grid holds
        ' current data when it becomes browsable.
        SaveSummary(AppSettings.DefaultFilter, 0, "")
        LoadSummary()
        ' This layout differs from ClearForm's only in that Edit stays disabled here. The detail
        ' group and both panels stay off until a record is added or shown.
        AddButton.Enabled = True
        DeleteButton.Enabled = False
        SaveButton.Enabled = False
        PrintButton.Enabled = False
        EditButton.Enabled = False
        CloseButton.Enabled = True
        MainGrid.Enabled = True
        DetailGroupBox.Enabled = False
        LeftPanel.Enabled = False
        RightPanel.Enabled = False

        FillLookUpEdit(_unitLookUp, "" & AppSettings.CompanyId & "", "")
        FillLookUpEditWide(TypeLookUp, "", "")
        FillLookUpEditConditional(_categoryLookUp, "" & AppSettings.CompanyId & "", "")
        FillLookUpEditConditional(_groupLookUp, "" & AppSettings.CompanyId & "", "")
        FillLookUpEditConditional(_sourceLookUp, "" & AppSettings.CompanyId & "", "")
        FillLookUpEditGrouped(DateFromLookUp, "", "")
        FillLookUpEditGrouped(DateToLookUp, "", "")
        BindLookUp(_branchLookUp, "", "")
    End Sub

    ''' <summary>
    ''' Switches the form to new-record entry. _editMode 1 makes ConfirmDiscardChanges able to
    ''' prompt about unsaved data, and any mode other than -1 makes CloseForm ask before closing.
    ''' The main grid is locked, so the user cannot browse away while entering.
    ''' </summary>
    Public Sub LoadNewRecord()
        DetailGroupBox.Enabled = True
        MainGrid.Enabled = False
        AddButton.Enabled = False
        DeleteButton.Enabled = False
        SaveButton.Enabled = True
        PrintButton.Enabled = False
        EditButton.Enabled = True
        CloseButton.Enabled = True
        _editMode = 1

        ' The query takes the period bounds, formatted with DateFormat, plus the company id. No
        ' Try covers this call, so a DBNull result makes CStr throw here.
        _commandText = "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & AppSettings.CompanyId & ""
        NumberBox.Text = CStr(_dataAccess.tampil_data(_commandText))

        ' Only code generation is guarded. If it fails, the code box is cleared, the message is
        ' shown, and the rest of the setup still runs.
        Try
            ' UCase makes the check case-insensitive, so "true" and "True" both enable it.
            If UCase(AppSettings.CheckCodeSetting) = "TRUE" Then
                ' The branch text is trimmed and its single quotes are doubled, because it is
                ' concatenated into the command string.
                _commandText = "" & Replace(Trim(_branchLookUp.Text), "'", "''") & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & AppSettings.CompanyId
                _codeTextBox.Text = CStr(_dataAccess.tampil_data(_commandText))
            End If
        Catch ex As Exception
            _codeTextBox.Clear()
            MsgBox(ex.Message)
        End Try

        ' Each Fix setting preselects a lookup only when its source table has exactly one row.
        ' AndAlso short-circuits, so the DataSet is not touched at all when the setting is off.
        If UCase(AppSettings.FixSourceSetting) = "TRUE" AndAlso _detailDataSet.Tables(0).Rows.Count = 1 Then
            _sourceLookUp.EditValue = _detailDataSet.Tables(0).Rows(0)("")
            _sourceLookUp.Text = CStr(_detailDataSet.Tables(0).Rows(0)(""))
        End If

        If UCase(AppSettings.FixGroupSetting) = "TRUE" AndAlso _detailData.Tables(0).Rows.Count = 1 Then
            _groupLookUp.EditValue = _detailData.Tables(0).Rows(0)("")
            _groupLookUp.Text = CStr(_detailData.Tables(0).Rows(0)(""))
        End If

        If UCase(AppSettings.FixCategorySetting) = "TRUE" AndAlso _lookupData.Tables(0).Rows.Count = 1 Then
            _categoryLookUp.EditValue = _lookupData.Tables(0).Rows(0)("")
            _categoryLookUp.Text = CStr(_lookupData.Tables(0).Rows(0)(""))
        End If

        ' Besides preselecting the value, this removes the unit lookup from the tab order so
        ' keyboard entry skips it.
        If UCase(AppSettings.FixUnitSetting) = "" AndAlso _presetData.Tables(0).Rows.Count = 1 Then
            _unitLookUp.EditValue = _presetData.Tables(0).Rows(0)("")
            _unitLookUp.TabStop = False
        End If

        LeftPanel.Enabled = False
        RightPanel.Enabled = False

        OnLoadCompleted()
        ResetLinesTable()

        ' Selecting index 0 needs the combo to hold at least one item. Setting SelectedIndex on an
        ' empty ComboBox throws.
        VolumeCombo.SelectedIndex = 0
        ModeLookUp.ItemIndex = 0

        ' A fixed date lookup gets its default text and is skipped by Tab. The same applies to
        ' DateToLookUp below.
        If UCase(AppSettings.FixDateFromSetting) = "" Then
            DateFromLookUp.TabStop = False
            DateFromLookUp.Text = AppSettings.DefaultDateFrom
        End If

        If UCase(AppSettings.FixDateToSetting) = "" Then
            DateToLookUp.TabStop = False
            DateToLookUp.Text = AppSettings.DefaultDateTo
        End If

        ' The two defaults from _defaultValues go into the focused item-grid row. RefreshDetails
        ' writes the same pair when a loaded record has no lines.
        NumberBox.Focus()
        _itemGridView.SetRowCellValue(_itemGridView.FocusedRowHandle, "", _defaultValues.Tables(0).Rows(0)(""))
        _itemGridView.SetRowCellValue(_itemGridView.FocusedRowHandle, "", _defaultValues.Tables(0).Rows(1)(""))
    End Sub

    Public Sub OnLoadCompleted()
    End Sub

    ''' <summary>
    ''' Uses the same button and panel layout as LoadNewRecord, but sets _editMode 0 and loads no
    ''' data. In this mode ConfirmDiscardChanges does not ask to save, while CloseForm still asks
    ''' before closing.
    ''' </summary>
    Public Sub SetViewState()
        DetailGroupBox.Enabled = True
        MainGrid.Enabled = False
        AddButton.Enabled = False
        DeleteButton.Enabled = False
        SaveButton.Enabled = True
        PrintButton.Enabled = False
        EditButton.Enabled = True
        CloseButton.Enabled = True
        _editMode = 0
        LeftPanel.Enabled = False
        RightPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the form to browse mode. It blanks the text fields, sets keyed lookups to 0 and the
    ''' date lookups to empty, zeroes one column in every row of both side grids, and unbinds
    ''' LinesGrid and SupplierGrid. _editMode becomes -1 only here, and that value lets CloseForm
    ''' close without asking.
    ''' </summary>
    Public Sub ClearForm()
        DetailGroupBox.Enabled = False
        MainGrid.Enabled = True
        AddButton.Enabled = True
        DeleteButton.Enabled = False
        SaveButton.Enabled = False
        PrintButton.Enabled = False
        EditButton.Enabled = True
        CloseButton.Enabled = True
        AddButton.Focus()

        ' _totalLabel is blanked here, so a caller that needs its value must read it before
        ' calling ClearForm. ConfirmDiscardChanges does this.
        _totalLabel.Text = ""
        NumberBox.Clear()
        AmountLabel.Text = ""
        NotesLabel.Text = CStr(0)
        _codeTextBox.Clear()
        StatusLabel.Text = ""
        ExpiryDatePicker.Checked = False
        TypeLookUp.EditValue = 0
        _sourceLookUp.EditValue = 0
        _categoryLookUp.EditValue = 0
        BaseBox.Clear()
        DateToLookUp.EditValue = ""
        DateFromLookUp.EditValue = ""
        LocationLookUp.EditValue = 0
        _groupLookUp.EditValue = 0
        LinesGrid.DataSource = Nothing
        RateLookUp.EditValue = 0
        QuantityBox.Clear()
        BalanceBox.Clear()
        ExtraBox.Clear()
        BalanceTextBox.Clear()
        RemarkBox.Clear()
        WeightBox.Clear()
        NetBox.Clear()
        GrossBox.Clear()
        LengthBox.Clear()
        WidthBox.Clear()
        HeightBox.Clear()
        VolumeBox.Clear()
        _unitLookUp.EditValue = 0
        DescriptionBox.Clear()
        ReferenceBox.Clear()
        CommentBox.Clear()

        ' RowCount - 1 is -1 for an empty grid, so the loop simply does not run.
        For i As Integer = 0 To ProductGridView.RowCount - 1
            ProductGridView.SetRowCellValue(i, "", 0)
        Next

        For j As Integer = 0 To _detailGridView.RowCount - 1
            _detailGridView.SetRowCellValue(j, "", 0)
        Next

        SupplierGrid.DataSource = Nothing
        _editMode = -1
    End Sub

    ''' <summary>
    ''' The save prompt appears only for a new record (_editMode 1) with the confirm setting met.
    ''' Every other path saves the summary with the default argument and clears, exactly like
    ''' DiscardEdits.
    ''' </summary>
    Public Sub ConfirmDiscardChanges()
        If UCase(AppSettings.ConfirmSaveSetting) = "" And _editMode = 1 Then
            If MsgBox("Data Belum Tersimpan,Simpan Sekarang ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The summary is saved before ClearForm runs, because the argument is built from
                ' _totalLabel and ClearForm blanks that label.
                SaveSummary(AppSettings.DefaultFilter, 0, "" & Val(_totalLabel.Text))
                ClearForm()
                LeftPanel.Enabled = False
                RightPanel.Enabled = False
                ' Focusing row 0 and showing it reloads the first record into the form. On an
                ' empty grid ShowSelectedRow's guard fails, and the form stays cleared.
                MainGridView.FocusedRowHandle = 0
                ShowSelectedRow()
            Else
                SaveSummary(AppSettings.DefaultFilter, 0, "")
                ClearForm()
                LeftPanel.Enabled = False
                RightPanel.Enabled = False
            End If
        Else
            SaveSummary(AppSettings.DefaultFilter, 0, "")
            ClearForm()
            LeftPanel.Enabled = False
            RightPanel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Discards without asking: it reloads the summary and then clears the form.
    ''' </summary>
    Public Sub DiscardEdits()
        SaveSummary(AppSettings.DefaultFilter, 0, "")
        ClearForm()
        LeftPanel.Enabled = False
        RightPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlike DiscardEdits, this does not reload the summary. A caller that changed data must call
    ''' SaveSummary itself, as DeleteCurrentRecord does afterwards.
    ''' </summary>
    Public Sub CancelEdit()
        ClearForm()
        LeftPanel.Enabled = False
        RightPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' After ClearForm (mode -1) the form closes at once. In modes 1 and 0 it closes only if the
    ''' user answers Yes.
    ''' </summary>
    Public Sub CloseForm()
        If _editMode = -1 Then
            Me.Close()
            Return
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless a real row is focused and at least one row is selected. CStr and CDate
    ''' throw on DBNull, so every column read here must hold a value, except the expiry column,
    ''' which is tested below.
    ''' </summary>
    Public Sub ShowSelectedRow()
        If MainGridView.FocusedRowHandle >= 0 AndAlso MainGridView.SelectedRowsCount > 0 Then
            _totalLabel.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            NumberBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            _endDatePicker.Value = CDate(MainGridView.GetFocusedRowCellValue(""))
            AmountLabel.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            _branchLookUp.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            _codeTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            ArrivalDatePicker.Value = CDate(MainGridView.GetFocusedRowCellValue(""))
            ' The type is set first because RateLookUp's list is refilled for that type's numeric
            ' key. The rate value assigned next then comes from the list for the correct type.
            TypeLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
            FillLookUpEditConditional(RateLookUp, "" & Val(TypeLookUp.EditValue) & "", "")
            RateLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
            _sourceLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
            _groupLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
            _categoryLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
            LocationLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
            DateFromLookUp.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            DateToLookUp.Text = CStr(MainGridView.GetFocusedRowCellValue(""))

            ' The category caption is fetched with the numeric category key that was just assigned
            ' to _categoryLookUp.
            _commandText = "" & Val(_categoryLookUp.EditValue)
            CategoryLabel.Text = CStr(_dataAccess.tampil_data(_commandText))

            BaseBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            ExtraBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            ModeLookUp.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            VolumeCombo.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            BalanceTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            QuantityBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            WeightBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            BalanceBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            RemarkBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            _unitLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
            CommentBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))

            ' Fixed rows 0 to 4 of both side grids each take a separate column of the focused
            ' record. This is the column that ClearForm resets to 0.
            ProductGridView.SetRowCellValue(0, "", MainGridView.GetFocusedRowCellValue(""))
            ProductGridView.SetRowCellValue(1, "", MainGridView.GetFocusedRowCellValue(""))
            ProductGridView.SetRowCellValue(2, "", MainGridView.GetFocusedRowCellValue(""))
            ProductGridView.SetRowCellValue(3, "", MainGridView.GetFocusedRowCellValue(""))
            ProductGridView.SetRowCellValue(4, "", MainGridView.GetFocusedRowCellValue(""))

            _detailGridView.SetRowCellValue(0, "", MainGridView.GetFocusedRowCellValue(""))
            _detailGridView.SetRowCellValue(1, "", MainGridView.GetFocusedRowCellValue(""))
            _detailGridView.SetRowCellValue(2, "", MainGridView.GetFocusedRowCellValue(""))
            _detailGridView.SetRowCellValue(3, "", MainGridView.GetFocusedRowCellValue(""))
            _detailGridView.SetRowCellValue(4, "", MainGridView.GetFocusedRowCellValue(""))

            ' A null expiry leaves the picker unchecked. Otherwise the value is set first and the
            ' box is then checked.
            If IsDBNull(MainGridView.GetFocusedRowCellValue("")) Then
                ExpiryDatePicker.Checked = False
            Else
                ExpiryDatePicker.Value = CDate(MainGridView.GetFocusedRowCellValue(""))
                ExpiryDatePicker.Checked = True
            End If

            NetBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            GrossBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            LengthBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            WidthBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            HeightBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
            VolumeBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))

            ' The panels are enabled only after every field is loaded. The lines, report and unit
            ' filter are then refreshed for this record.
            LeftPanel.Enabled = True
            RightPanel.Enabled = True
            RefreshReport()
            RefreshDetails()
            ApplyFilter(CStr("" & _unitLookUp.EditValue))
        End If
    End Sub

    ''' <summary>
    ''' Reloads the line records for the record whose key is Val(AmountLabel.Text) and binds them to
    ''' LinesGrid. It then refreshes three captions. ResetLinesTable must leave at least one row,
    ''' because the first pass writes into Rows(Count - 1), and with zero rows that index is -1 and
    ''' throws.
    ''' </summary>
    Public Sub RefreshDetails()
        OnLoadCompleted()
        Dim data As DataSet = New DataSet()
        _commandText = "" & Val(AmountLabel.Text)
        _dataAccess.FillDataSet(_commandText, data)
        ResetLinesTable()

        ' Each source record is written into the current last row, and then a new row is added.
        ' For 3 records the table ends with 4 rows, the last one left empty for entry.
        For i As Integer = 0 To data.Tables(0).Rows.Count - 1
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            ' A value that matches the tested value is replaced by the default from row 0 of
            ' _defaultValues. The next check uses row 1 in the same way.
            If _linesTable.Rows(_linesTable.Rows.Count - 1)("") = "" Then
                _linesTable.Rows(_linesTable.Rows.Count - 1)("") = _defaultValues.Tables(0).Rows(0)("")
            End If
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            If _linesTable.Rows(_linesTable.Rows.Count - 1)("") = "" Then
                _linesTable.Rows(_linesTable.Rows.Count - 1)("") = _defaultValues.Tables(0).Rows(1)("")
            End If
            ' The flag is True only when the first column is strictly greater than the second. For
            ' example, 5 against 3 gives True, while 3 against 3 gives False.
            If data.Tables(0).Rows(i)("") > data.Tables(0).Rows(i)("") Then
                _linesTable.Rows(_linesTable.Rows.Count - 1)("") = True
            Else
                _linesTable.Rows(_linesTable.Rows.Count - 1)("") = False
            End If
            If data.Tables(0).Rows(i)("") > data.Tables(0).Rows(i)("") Then
                _linesTable.Rows(_linesTable.Rows.Count - 1)("") = True
            Else
                _linesTable.Rows(_linesTable.Rows.Count - 1)("") = False
            End If
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            _linesTable.Rows(_linesTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            ' Adding the row after each fill is what keeps the last row free for the next record
            ' and leaves one spare row at the end.
            _linesTable.Rows.Add()
        Next

        ' A record with no lines gets the same two defaults that a new record gets.
        If data.Tables(0).Rows.Count = 0 Then
            _itemGridView.SetRowCellValue(_itemGridView.FocusedRowHandle, "", _defaultValues.Tables(0).Rows(0)(""))
            _itemGridView.SetRowCellValue(_itemGridView.FocusedRowHandle, "", _defaultValues.Tables(0).Rows(1)(""))
        End If

        ' The table is bound only after it is fully filled.
        LinesGrid.DataSource = _linesTable

        ' Both captions are queried with the numeric value of _totalLabel, and their results are
        ' trimmed.
        _commandText = "" & Val(_totalLabel.Text) & ""
        SummaryLabel.Text = "" & Trim(CStr(_dataAccess.tampil_data(_commandText)))

        _commandText = "" & Val(_totalLabel.Text) & ""
        ExportLabel.Text = "" & Trim(CStr(_dataAccess.tampil_data(_commandText)))

        _commandText = "" & Trim(DateFromLookUp.Text) & "" & Trim(DateToLookUp.Text) & ""
        ' Val keeps only the leading number of the result, so the label shows digits. For example,
        ' "12abc" becomes 12, and text with no leading digits becomes 0.
        NotesLabel.Text = CStr(Val(_dataAccess.tampil_data(_commandText)))
    End Sub
End Class

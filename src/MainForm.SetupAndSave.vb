Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Runs one query into _historyDataSet and treats each row of its first table as a settings
    ''' record for the form. It selects on one column to find which field the row describes, then
    ''' applies that row's flags and captions to the field's label, its input control and the
    ''' matching grid column. A second query into _layoutDataSet runs after the loop, and this
    ''' method does not read that result. The sender and e parameters are unused, so the method can
    ''' run as an event handler or be called directly.
    ''' </summary>
    Private Sub ImportRows(sender As Object, e As EventArgs)
        ' _commandText is one field shared by every query in this class and is overwritten before
        ' each FillDataSet or ExecuteScalar call. Its value only means something right after it is
        ' assigned, so other code must not expect it to still hold an earlier query.
        _commandText = ""
        _dataAccess.FillDataSet(_commandText, _historyDataSet)
        ' Only Tables(0) is read, so the fill must produce at least one table or the indexer
        ' throws. When the table has zero rows the loop body never runs and every control keeps
        ' its designer state.
        For i As Integer = 0 To _historyDataSet.Tables(0).Rows.Count - 1
            ' A VB Select Case runs only the first Case whose value matches and then leaves the
            ' block. A row whose key matches no Case changes nothing.
            Select Case _historyDataSet.Tables(0).Rows(i).Item("")
                Case ""
                    ' Each CBool and CStr converts a stored cell value. A DBNull cell or text that
                    ' is not a valid Boolean makes CBool throw InvalidCastException and ends the
                    ' whole import at that row.
                    WeightLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    WeightLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    ExpiryDatePicker.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    ExpiryDatePicker.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    ' Each field branch also sets visibility and caption on a MainGridView column,
                    ' so the edit panel and the list grid are configured from the same row.
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    NoteControl.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    NetLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    NetLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    NetBox.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    NetBox.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    GrossLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    GrossLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    GrossBox.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    GrossBox.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    TypeLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    TypeLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    TypeLookUp.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    TypeLookUp.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    VolumeLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    VolumeLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    VolumeCombo.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    VolumeCombo.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    UnitLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    UnitLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    UnitLookUp.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    UnitLookUp.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    ' A nested selection on another column of the same row decides where
                    ' UnitLookUp gets its choices: a fixed list built here, or rows loaded through
                    ' FillLookUpEditCached.
                    Select Case _historyDataSet.Tables(0).Rows(i).Item("")
                        Case ""
                            Dim items As New List(Of String)
                            items.Add("")
                            items.Add("")
                            items.Add("")
                            items.Add("")
                            ' The lookup is bound to a plain List(Of String), so it offers those
                            ' four strings as its values instead of the columns of a table.
                            UnitLookUp.Properties.DataSource = items
                        Case ""
                            FillLookUpEditCached(UnitLookUp, "", "")
                    End Select
                Case ""
                    ' This branch and the next only configure a column of ProductGridView or
                    ' _detailGridView, with no matching form control.
                    ProductGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    ProductGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    _detailGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    _detailGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    TitleLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    TitleLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    TitleBox.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    TitleBox.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    EndDateLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    EndDateLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    _endDatePicker.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    _endDatePicker.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    CodeLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    CodeLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    _codeTextBox.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    _codeTextBox.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    StartDateLabel.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    StartDateLabel.Text = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                    StartDatePicker.TabStop = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    StartDatePicker.Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Visible = CBool(_historyDataSet.Tables(0).Rows(i).Item(""))
                    MainGridView.Columns("").Caption = CStr(_historyDataSet.Tables(0).Rows(i).Item(""))
                Case ""
                    ' These branches copy one value from the settings row into one column of every
                    ' row that _itemGridView holds at this moment. With RowCount 3, j runs 0, 1,
                    ' 2. With RowCount 0 nothing is written, and rows added later do not receive
                    ' the value.
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                Case ""
                    For j As Integer = 0 To _itemGridView.RowCount - 1
                        _itemGridView.SetRowCellValue(j, "", _historyDataSet.Tables(0).Rows(i).Item(""))
                    Next
                ' Empty branches accept their keys and do nothing, so those rows are deliberately
                ' left without any effect.
                Case ""
                Case ""
                Case ""
            End Select
        Next
        ' This query runs once after the loop has finished, whatever the history rows contained.
        _commandText = ""
        _dataAccess.FillDataSet(_commandText, _layoutDataSet)
    End Sub

    ''' <summary>
    ''' Sets up the form from AppSettings. It bounds both date pickers to the period, toggles the
    ''' weight and expiry controls, and calls ConfigureControls. It then loads the row for each
    ''' field whose value is fixed by settings and sets the edit options of two item grid columns.
    ''' Grid layouts are loaded last.
    ''' </summary>
    Private Sub InitializeControls(sender As Object, e As EventArgs)
        ' Both pickers get the same PeriodStartDate and PeriodEndDate limits, so a start or end
        ' date outside the configured period cannot be picked.
        _endDatePicker.MinDate = AppSettings.PeriodStartDate
        _endDatePicker.MaxDate = AppSettings.PeriodEndDate
        StartDatePicker.MinDate = AppSettings.PeriodStartDate
        StartDatePicker.MaxDate = AppSettings.PeriodEndDate
        ' The weight label and expiry picker are always shown or hidden together. This happens
        ' before ConfigureControls runs.
        If AppSettings.WeightOption = "" Then
            WeightLabel.Visible = True
            ExpiryDatePicker.Visible = True
        Else
            WeightLabel.Visible = False
            ExpiryDatePicker.Visible = False
        End If
        ConfigureControls()
        ' UCase makes the setting match in any letter case. When a value is fixed, the lookup
        ' leaves the tab order and the fixed value is appended straight into the command text. If
        ' no row comes back, the user only gets a message and setup carries on.
        If UCase(AppSettings.FixedAccountSetting) = "" Then
            _accountLookUp.TabStop = False
            _commandText = "" & AppSettings.FixedAccountValue
            _dataAccess.FillDataSet(_commandText, _detailDataSet)
            If _detailDataSet.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.FixedGroupSetting) = "" Then
            _groupLookUp.TabStop = False
            _commandText = "" & AppSettings.FixedGroupValue
            _dataAccess.FillDataSet(_commandText, _detailData)
            If _detailData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.FixedCategorySetting) = "" Then
            _categoryLookUp.TabStop = False
            _commandText = "" & AppSettings.FixedCategoryValue
            _dataAccess.FillDataSet(_commandText, _lookupData)
            If _lookupData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.FixedTypeSetting) = "" Then
            TypeLookUp.TabStop = False
            _commandText = "" & AppSettings.FixedTypeValue
            _dataAccess.FillDataSet(_commandText, _typeDataSet)
            If _typeDataSet.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        ' The unit case differs from the four above. It neither removes the lookup from the tab
        ' order nor warns when the query returns no rows.
        If UCase(AppSettings.FixedUnitSetting) = "" Then
            _commandText = "" & AppSettings.FixedUnitValue
            _dataAccess.FillDataSet(_commandText, _unitDataSet)
        End If
        ' The same two columns are switched together. AllowEdit True goes with ReadOnly False, and
        ' the reverse, so a column is never half editable.
        If UCase(AppSettings.AllowPriceEdit) = "" Then
            _itemGridView.Columns("").OptionsColumn.AllowEdit = True
            _itemGridView.Columns("").OptionsColumn.ReadOnly = False
            _itemGridView.Columns("").OptionsColumn.AllowEdit = True
            _itemGridView.Columns("").OptionsColumn.ReadOnly = False
        Else
            _itemGridView.Columns("").OptionsColumn.AllowEdit = False
            _itemGridView.Columns("").OptionsColumn.ReadOnly = True
            _itemGridView.Columns("").OptionsColumn.AllowEdit = False
            _itemGridView.Columns("").OptionsColumn.ReadOnly = True
        End If
        ' These calls run after the column edit options above have been set.
        AppSettings.LoadGridLayout(MainGridView, "")
        AppSettings.LoadGridLayout(_itemGridView, "")
    End Sub

    ''' <summary>
    ''' Two permission gates run before a new record is loaded. The first applies only when the
    ''' session role's selected index is not 0. Because VB And does not short-circuit, CanOpen is
    ''' still called when the index is 0. The CanAdd check applies to every role.
    ''' </summary>
    Private Sub HandleStartClick(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CanOpen("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        LoadNewRecord()
    End Sub

    ''' <summary>
    ''' Uses the same role gate as HandleStartClick but checks CanEdit. It then runs two scalar
    ''' queries keyed on the number in _totalLabel. A zero result calls SetViewState directly, and a
    ''' non-zero result asks a Yes/No question first. Answering No to the first question leaves the
    ''' handler, so the second query never runs. Answering No to the second question only skips that
    ''' one SetViewState call. If both queries return 0, SetViewState runs twice.
    ''' </summary>
    Private Sub HandleConfirmClick(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CanOpen("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Val reads leading digits and stops at the first character that is not numeric: "42
        ' units" gives 42, and text with no leading digits gives 0.
        _commandText = "" & Val(_totalLabel.Text)
        If _dataAccess.ExecuteScalar(_commandText) = 0 Then
            SetViewState()
        Else
            If MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            SetViewState()
        End If
        _commandText = "" & Val(_totalLabel.Text)
        If _dataAccess.ExecuteScalar(_commandText) = 0 Then
            SetViewState()
        Else
            If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SetViewState()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validation runs in a fixed order. The first failing check shows a message, focuses its
    ''' control and stops the save, so the order decides which field the user is sent to. After the
    ''' duplicate checks and the first-line check pass, the record is written through SearchRecords
    ''' or SynchronizeItems, and ConfirmDiscardChanges follows in both cases.
    ''' </summary>
    Private Sub HandleSaveClick(sender As Object, e As EventArgs)
        If _codeTextBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _codeTextBox.Focus()
            Exit Sub
        End If
        ' AndAlso means the question is only asked when Val(BaseBox.Text) is 0. Answering Yes lets
        ' the save continue with a zero base.
        If Val(BaseBox.Text) = 0 AndAlso MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            BaseBox.Focus()
            Exit Sub
        End If
        ' A lookup whose EditValue is 0 is treated as having no selection.
        If _accountLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            _accountLookUp.Focus()
            Exit Sub
        End If
        If _groupLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            _groupLookUp.Focus()
            Exit Sub
        End If
        If _categoryLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            _categoryLookUp.Focus()
            Exit Sub
        End If
        If TypeLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            TypeLookUp.Focus()
            Exit Sub
        End If
        If DateFromLookUp.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DateFromLookUp.Focus()
            Exit Sub
        End If
        If DateToLookUp.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DateToLookUp.Focus()
            Exit Sub
        End If
        ' A True result is the only check here that uses a Critical message, and it sends focus to
        ' TitleBox.
        If IsFirstPassComplete() Then
            MsgBox("", MsgBoxStyle.Critical)
            TitleBox.Focus()
            Exit Sub
        End If
        ' The DuplicateCheckMode setting picks which check runs: IsValueMatching or
        ' HasPendingChanges. Only when that check returns True is the user asked. Yes cancels the
        ' edit and stops the save, while No lets the save go on.
        If UCase(AppSettings.DuplicateCheckMode) = "" Then
            If IsValueMatching() AndAlso MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                CancelEdit()
                Exit Sub
            End If
        ElseIf HasPendingChanges() AndAlso MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            CancelEdit()
            Exit Sub
        End If
        ' The mode lookup's column value decides which check applies to the item lines. Only row 0
        ' of _itemGridView is inspected, so later rows are never checked here.
        Select Case _modeLookUp.GetColumnValue("")
            Case ""
                If Val(_itemGridView.GetRowCellValue(0, AppSettings.AmountColumn)) <= 0 Then
                    MsgBox("", MsgBoxStyle.Information)
                    LinesGrid.Focus()
                    Exit Sub
                End If
            Case ""
                ' When ValueColumn equals the compared setting, row 0 needs non-blank text after
                ' Trim. Otherwise its numeric Val must be above 0, so "0" or "-5" fails.
                If AppSettings.ValueColumn = "" Then
                    If Trim(CStr(_itemGridView.GetRowCellValue(0, AppSettings.ValueColumn))) = "" Then
                        MsgBox("", MsgBoxStyle.Information)
                        LinesGrid.Focus()
                        Exit Sub
                    End If
                ElseIf Val(_itemGridView.GetRowCellValue(0, AppSettings.ValueColumn)) <= 0 Then
                    MsgBox("", MsgBoxStyle.Information)
                    LinesGrid.Focus()
                    Exit Sub
                End If
        End Select
        ' _editMode 1 takes the SearchRecords path, and any other value takes SynchronizeItems.
        If _editMode = 1 Then
            SearchRecords()
        Else
            SynchronizeItems()
        End If
        ConfirmDiscardChanges()
    End Sub

    ''' <summary>
    ''' Asks the database for a count. The query is built from TitleBox, the period bounds formatted
    ''' with AppSettings.DateFormat, and AppSettings.BranchId. When _editMode is not 1,
    ''' Val(_totalLabel.Text) is added to the query. The result is kept in _rowCount and compared
    ''' with TitleBox. For example, TitleBox "15" and a result of 15 return True. CDbl throws when
    ''' TitleBox does not hold a number, while Val in the query would have used 0.
    ''' </summary>
    Public Function IsFirstPassComplete() As Boolean
        If _editMode = 1 Then
            _rowCount = CInt(_dataAccess.ExecuteScalar("" & Val(TitleBox.Text) & "" & Format(AppSettings.PeriodStartDate, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.DateFormat) & "" & AppSettings.BranchId & ""))
            If CDbl(Trim(TitleBox.Text)) = _rowCount Then
                Return True
            End If
            Return False
        End If
        ' This form of the query carries Val(_totalLabel.Text) in front of the title value. The
        ' comparison that follows is the same as in the branch above.
        _rowCount = CInt(_dataAccess.ExecuteScalar("" & Val(_totalLabel.Text) & "" & Val(TitleBox.Text) & "" & Format(AppSettings.PeriodStartDate, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.DateFormat) & "" & AppSettings.BranchId & ""))
        If CDbl(Trim(TitleBox.Text)) = _rowCount Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Works like IsFirstPassComplete but uses the name and code fields, and the result is kept in
    ''' _pageNumber. Single quotes in the name are doubled so the text stays inside an SQL string
    ''' literal: a'b becomes a''b. True means the scalar equals Val of the code text.
    ''' </summary>
    Public Function HasPendingChanges() As Boolean
        If _editMode = 1 Then
            _pageNumber = CInt(_dataAccess.ExecuteScalar("" & _nameTextBox.Text.Replace("'", "''") & "" & Val(_codeTextBox.Text) & "" & Format(AppSettings.PeriodStartDate, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.DateFormat) & "" & AppSettings.BranchId & ""))
            If Val(_codeTextBox.Text) = _pageNumber Then
                Return True
            End If
            Return False
        End If
        ' When _editMode is not 1, Val(AmountLabel.Text) is added to the query ahead of the name.
        _pageNumber = CInt(_dataAccess.ExecuteScalar("" & Val(AmountLabel.Text) & "" & _nameTextBox.Text.Replace("'", "''") & "" & Val(_codeTextBox.Text) & "" & Format(AppSettings.PeriodStartDate, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.DateFormat) & "" & AppSettings.BranchId & ""))
        If Val(_codeTextBox.Text) = _pageNumber Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Here the scalar is read as a string and compared with the trimmed code text. The result
    ''' itself is not trimmed, so a stored "A1 " does not match a typed "A1". The result is kept in
    ''' _searchText.
    ''' </summary>
    Public Function IsValueMatching() As Boolean
        If _editMode = 1 Then
            _searchText = CStr(_dataAccess.ExecuteScalar("" & Trim(_codeTextBox.Text).Replace("'", "''") & "" & Format(AppSettings.PeriodStartDate, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.DateFormat) & "" & AppSettings.BranchId & ""))
            If Trim(_codeTextBox.Text) = _searchText Then
                Return True
            End If
            Return False
        End If
        ' When _editMode is not 1, the query also carries Val(AmountLabel.Text), in the same way
        ' as HasPendingChanges.
        _searchText = CStr(_dataAccess.ExecuteScalar("" & Val(AmountLabel.Text) & "" & Trim(_codeTextBox.Text).Replace("'", "''") & "" & Format(AppSettings.PeriodStartDate, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.DateFormat) & "" & AppSettings.BranchId & ""))
        If Trim(_codeTextBox.Text) = _searchText Then
            Return True
        End If
        Return False
    End Function
End Class

' Handles the form's buttons, key presses and grid events. Save, Post and Highlight first check
' the combo boxes and text boxes in a fixed order and stop at the first empty one. SaveEntries
' refills HistoryGrid from a query keyed on the number in ModifiedLabel, loading it through
' _dataAccess into one of two DataSets. OnSaveClick, RecalculateTotals and UpdateBalance each add
' up a named cell across every row of HistoryGrid and DetailGrid. They compare that sum with the
' gross text box and share the result through RemainderLabel. The key-press handlers filter
' characters and keep _decimalEntered from one keystroke to the next.
Imports System.ComponentModel

Partial Public Class RecordEntryForm9
    Inherits Form

    ''' <summary>
    ''' Fill target for the first two branches of SaveEntries. ClearDataSet runs on it before each
    ''' fill, so table 0 holds only the latest query's rows.
    ''' </summary>
    Private _entryData As DataSet = CreateDataSet()
    ''' <summary>
    ''' Fill target only for the StatusBox-driven branch of SaveEntries, so that branch leaves
    ''' _entryData untouched.
    ''' </summary>
    Private _historyData As DataSet = CreateDataSet()
    ''' <summary>
    ''' Holds the gap between gross and grid total as text. OnSaveClick, RecalculateTotals and
    ''' UpdateBalance write it, and RecalculateTotals reads it back through ParseNumber, so whatever
    ''' is stored must parse as a number.
    ''' </summary>
    Friend RemainderLabel As Label

    ''' <summary>
    ''' Writes nothing to the database; it only reloads HistoryGrid. The branch is picked by the
    ''' text of TypeCombo and then StatusBox. Each branch clears the grid, fills a DataSet from a
    ''' query and copies twelve named columns of each result row into a new grid row. OnPostClick
    ''' calls it only after its checks pass.
    ''' </summary>
    Public Sub SaveEntries()
        Dim typeText As String = GetText(TypeCombo)
        If CompareText(typeText, "", False) = 0 Then
            If CompareText(GetText(StatusBox), "", False) = 0 Then
                ' The grid must be empty before the loop, because each new row is addressed by the
                ' same index as its data row. Leftover rows would make the index point at old
                ' rows.
                ClearGridRows(GetGridRows(HistoryGrid))
                Dim index As Integer = 0
                ClearDataSet(_entryData)
                ' The label text passes through ParseNumber and NumberToString, so only its parsed
                ' numeric form is spliced between the query's fixed parts.
                _sqlText = ConcatThree("", NumberToString(ParseNumber(GetText(ModifiedLabel))), "")
                _dataAccess.FillDataSet(_sqlText, _entryData)
                ' Last index is the row count minus one. With 3 result rows the loop visits 0, 1
                ' and 2. With zero rows it is -1, the loop body never runs and the grid stays
                ' empty.
                Dim lastIndex As Integer = GetCollectionCount(GetDataRows(GetTableAt(GetTables(_entryData), 0))) - 1
                ' Each pass appends one grid row and then fills it at the same index.
                For index = 0 To lastIndex
                    AddGridRow(GetGridRows(HistoryGrid))
                    ' Each of these twelve assignments takes one named column of data row `index`
                    ' and writes it into one named cell of grid row `index`. GetObjectValue passes
                    ' the raw field value through.
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), index)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), index), "")))
                Next
            End If
        ElseIf CompareText(typeText, "", False) = 0 Then
            ' Same load pattern as the first branch, but here the StatusBox text decides which
            ' DataSet is used.
            Dim statusText As String = GetText(StatusBox)
            If CompareText(statusText, "", False) = 0 Then
                ClearGridRows(GetGridRows(HistoryGrid))
                Dim entryIndex As Integer = 0
                ClearDataSet(_entryData)
                _sqlText = ConcatThree("", NumberToString(ParseNumber(GetText(ModifiedLabel))), "")
                _dataAccess.FillDataSet(_sqlText, _entryData)
                Dim lastEntry As Integer = GetCollectionCount(GetDataRows(GetTableAt(GetTables(_entryData), 0))) - 1
                For entryIndex = 0 To lastEntry
                    AddGridRow(GetGridRows(HistoryGrid))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), entryIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_entryData), 0)), entryIndex), "")))
                Next
            ElseIf CompareText(statusText, "", False) = 0 Then
                ClearGridRows(GetGridRows(HistoryGrid))
                Dim rowIndex As Integer = 0
                ' Only this branch clears and fills _historyData instead of _entryData.
                ClearDataSet(_historyData)
                _sqlText = ConcatThree("", NumberToString(ParseNumber(GetText(ModifiedLabel))), "")
                _dataAccess.FillDataSet(_sqlText, _historyData)
                ' An empty result gives -1 here, so no grid rows are added, just as in the other
                ' branches.
                Dim lastRow As Integer = GetCollectionCount(GetDataRows(GetTableAt(GetTables(_historyData), 0))) - 1
                For rowIndex = 0 To lastRow
                    AddGridRow(GetGridRows(HistoryGrid))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                    SetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), rowIndex)), ""), GetObjectValue(GetRowValue(GetRowAt(GetDataRows(GetTableAt(GetTables(_historyData), 0)), rowIndex), "")))
                Next
            End If
        End If
        ' Runs after whichever branch matched. If no branch matched, the grid was not cleared and
        ' may still hold earlier rows. When the grid is empty, focus stays where it was.
        If GetRowCount(GetGridRows(HistoryGrid)) > 0 Then
            FocusControl(HistoryGrid)
            SetCellSelected(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), 0)), ""), True)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when all three hold: _formMode is 0, the total label parses above zero, and the
    ''' sender is EntryDatePicker. It then builds and runs one statement from the picker date,
    ''' trimmed name, category and total. After that it shows a message, calls ResetFields and calls
    ''' SaveRecord with AppSettings.DefaultFilter, in that order. OnSaveShortcut passes it the
    ''' sender of Ctrl+S.
    ''' </summary>
    Public Sub SaveDateChange(sender As Object)
        ' The first two tests are joined with `And`, which does not short-circuit, so _totalLabel
        ' is parsed even when _formMode is not 0.
        If _formMode = 0 And ParseNumber(GetText(_totalLabel)) > 0 AndAlso sender Is EntryDatePicker Then
            ' The date is formatted twice with AppSettings.DateFormat. Single quotes in the name
            ' and category are doubled, so A'B is embedded as A''B inside a quoted SQL literal.
            _sqlText = ConcatAll(New String() {"", FormatValue(GetDateValue(EntryDatePicker), AppSettings.DateFormat), "", FormatValue(GetDateValue(EntryDatePicker), AppSettings.DateFormat), "", TrimText(GetText(NameTextBox)).Replace("'", "''"), "", GetText(CategoryCombo).Replace("'", "''"), "", NumberToString(ParseNumber(GetText(_totalLabel)))})
            _dataAccess.ExecuteCommand(_sqlText)
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            ResetFields()
            SaveRecord(AppSettings.DefaultFilter)
        End If
    End Sub

    ''' <summary>
    ''' The picker's minimum and maximum dates come from AppSettings and are applied before
    ''' InitializeForm runs.
    ''' </summary>
    Private Sub ConfigureDatePicker(sender As Object, e As EventArgs)
        SetMinDate(EntryDatePicker, AppSettings.MinimumDate)
        SetMaxDate(EntryDatePicker, AppSettings.MaximumDate)
        InitializeForm()
    End Sub

    ''' <summary>
    ''' Gated by AppSettings.CanAdd. A denial shows a message and never reaches EnterEditMode.
    ''' </summary>
    Private Sub OnNewClick(sender As Object, e As EventArgs)
        If Not AppSettings.CanAdd("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
        Else
            EnterEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Same permission gate that OnBrowseCellDoubleClick repeats before EnterViewMode.
    ''' </summary>
    Private Sub OnEditClick(sender As Object, e As EventArgs)
        If Not AppSettings.CanEdit("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
        Else
            EnterViewMode()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in this order: type, filter, notes, gross not blank, gross not zero, category.
    ''' Each failure shows a message, focuses that control and returns, so only the first problem is
    ''' reported. If they pass, the grid total is compared with gross. Then RunSearch runs in mode 1
    ''' or LoadRecords otherwise, followed by CancelEdit in both cases.
    ''' </summary>
    Private Sub OnSaveClick(sender As Object, e As EventArgs)
        ' A combo counts as unset when nothing is selected (index -1) or its text matches the
        ' fixed literal. The BoolToString, TrimText and ParseBool round trip gives back the
        ' comparison's own Boolean value.
        If GetSelectedIndex(TypeCombo) = -1 Or ParseBool(TrimText(BoolToString(CompareText(GetText(TypeCombo), "", False) = 0))) Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(TypeCombo)
            Return
        End If
        If GetSelectedIndex(FilterCombo) = -1 Or ParseBool(TrimText(BoolToString(CompareText(GetText(FilterCombo), "", False) = 0))) Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(FilterCombo)
            Return
        End If
        If CompareText(TrimText(GetText(NotesTextBox)), "", False) = 0 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(NotesTextBox)
            Return
        End If
        ' The blank test comes before the zero test, so empty text gets its own message and focus.
        If CompareText(TrimText(GetText(GrossTextBox)), "", False) = 0 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(GrossTextBox)
            Return
        End If
        If ParseNumber(GetText(GrossTextBox)) = 0 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(GrossTextBox)
            Return
        End If
        If GetSelectedIndex(CategoryCombo) = -1 Or ParseBool(TrimText(BoolToString(CompareText(GetText(CategoryCombo), "", False) = 0))) Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(CategoryCombo)
            Return
        End If
        Dim total As Double = 0
        ' Reset before summing, so a remainder left by an earlier attempt does not survive a save
        ' rejected below.
        SetText(RemainderLabel, "")
        ' Sums one named cell over every HistoryGrid row and then every DetailGrid row. An empty
        ' grid adds 0.
        For historyIndex As Integer = 0 To GetRowCount(GetGridRows(HistoryGrid)) - 1
            total += ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), historyIndex)), ""))))
        Next
        For detailIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
            total += ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), detailIndex)), ""))))
        Next
        ' Example: gross 100 against 60 + 50 = 110 is rejected outright. Gross 100 against 70
        ' writes 30 to RemainderLabel and asks Yes/No, and any answer but Yes refocuses gross.
        ' Gross 100 against 100 passes with no prompt.
        If ParseNumber(GetText(GrossTextBox)) < total Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Return
        End If
        If ParseNumber(GetText(GrossTextBox)) > total Then
            SetText(RemainderLabel, NumberToString(ParseNumber(GetText(GrossTextBox)) - total))
            If ShowMessageBox(ConcatThree("", GetText(RemainderLabel), ""), MsgBoxStyle.YesNo, Nothing) <> MsgBoxResult.Yes Then
                FocusControl(GrossTextBox)
                Return
            End If
        End If
        ' Only _formMode 1 selects RunSearch; every other value goes to LoadRecords.
        If _formMode = 1 Then
            RunSearch()
        Else
            LoadRecords()
        End If
        CancelEdit()
    End Sub

    ''' <summary>
    ''' Needs AppSettings.CanDelete and then a Yes answer. Only then do ProcessDetails and
    ''' DiscardChanges run, in that order.
    ''' </summary>
    Private Sub OnDeleteClick(sender As Object, e As EventArgs)
        If Not AppSettings.CanDelete("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
        ElseIf ShowMessageBox("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ProcessDetails()
            DiscardChanges()
        End If
    End Sub

    Private Sub OnCancelClick(sender As Object, e As EventArgs)
        ResetFields()
    End Sub

    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        ConfirmClose()
    End Sub

    ''' <summary>
    ''' Passes a fixed literal to SaveRecord, whereas OpenReport and SaveDateChange pass
    ''' AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub OnCloseClick(sender As Object, e As EventArgs)
        SaveRecord("")
    End Sub

    ''' <summary>
    ''' Never sets e.Cancel, so it does not stop the close. For either matching TypeCombo text it
    ''' refills FilterCombo and StatusBox from queries that embed AppSettings.CurrentUserId. It also
    ''' updates NotesLabel and shows EmailLabel and _amountBox. Any other text does nothing.
    ''' </summary>
    Private Sub OnFormClosing(sender As Object, e As CancelEventArgs)
        Dim typeText As String = GetText(TypeCombo)
        If CompareText(typeText, "", False) = 0 Then
            FillComboFromColumns(FilterCombo, ConcatThree("", IntToString(AppSettings.CurrentUserId), ""))
            FillComboFromColumns(StatusBox, ConcatThree("", IntToString(AppSettings.CurrentUserId), ""))
            SetText(NotesLabel, "")
            SetVisible(EmailLabel, True)
            SetVisible(_amountBox, True)
        ElseIf CompareText(typeText, "", False) = 0 Then
            FillComboFromColumns(FilterCombo, ConcatThree("", IntToString(AppSettings.CurrentUserId), ""))
            FillComboFromColumns(StatusBox, ConcatThree("", IntToString(AppSettings.CurrentUserId), ""))
            SetText(NotesLabel, "")
            SetVisible(EmailLabel, True)
            SetVisible(_amountBox, True)
        End If
    End Sub

    ''' <summary>
    ''' F1 sets the search topic and opens SearchForm through ShowDialogForm. F2 sets both lookup
    ''' settings before LookupForm is parented to SessionInfo and shown. Other keys fall through
    ''' untouched.
    ''' </summary>
    Private Sub HandleFunctionKeys(sender As Object, e As KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F1
                AppSettings.SearchTopic = ""
                ShowDialogForm(My.Forms.SearchForm)
            Case Keys.F2
                AppSettings.LookupMode = True
                AppSettings.LookupSource = ""
                SetMdiParent(My.Forms.LookupForm, My.Forms.SessionInfo)
                ShowControl(My.Forms.LookupForm)
        End Select
    End Sub

    Private Sub OpenHelpTopic(sender As Object, e As EventArgs)
        AppSettings.SearchTopic = ""
        ShowDialogForm(My.Forms.SearchForm)
    End Sub

    ''' <summary>
    ''' Enter (code 13) is forwarded through SendKeystrokes. In VB `And` binds tighter than `Or`, so
    ''' the test accepts three ranges: 65–90, 97–122 and 48–57. For example 'k' (107) passes and '-'
    ''' (45) does not; Enter falls outside all three. The keystroke itself is never cancelled here.
    ''' </summary>
    Private Sub HandleEntryKeyPress(sender As Object, e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            SendKeystrokes("")
        End If
        If CharToCode(GetKeyChar(e)) >= 65 And CharToCode(GetKeyChar(e)) <= 90 Or CharToCode(GetKeyChar(e)) >= 97 And CharToCode(GetKeyChar(e)) <= 122 Or CharToCode(GetKeyChar(e)) >= 48 And CharToCode(GetKeyChar(e)) <= 57 Then
            ' TypedKey is stored before SearchForm opens, for both NotesTextBox and
            ' DescriptionTextBox.
            AppSettings.TypedKey = CharToString(GetKeyChar(e))
            ' For NotesTextBox the search topic depends on TypeCombo. If neither text matches, the
            ' topic is left as it was and the dialog still opens.
            If ObjectEquals(sender, NotesTextBox) Then
                Dim typeText As String = GetText(TypeCombo)
                If CompareText(typeText, "", False) = 0 Then
                    AppSettings.SearchTopic = ""
                ElseIf CompareText(typeText, "", False) = 0 Then
                    AppSettings.SearchTopic = ""
                End If
                ShowDialogForm(My.Forms.SearchForm)
            End If
            If ObjectEquals(sender, DescriptionTextBox) Then
                AppSettings.SearchTopic = ""
                ShowDialogForm(My.Forms.SearchForm)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens SearchForm after every call, whether or not a topic was assigned.
    ''' </summary>
    Private Sub ApplyTypeSelection(sender As Object, e As EventArgs)
        Dim typeText As String = GetText(TypeCombo)
        If CompareText(typeText, "", False) = 0 Then
            AppSettings.SearchTopic = ""
        ElseIf CompareText(typeText, "", False) = 0 Then
            AppSettings.SearchTopic = ""
        End If
        ShowDialogForm(My.Forms.SearchForm)
    End Sub

    ''' <summary>
    ''' Same keys as HandleFunctionKeys, except that here F1 picks its topic from TypeCombo.
    ''' </summary>
    Private Sub HandleGridFunctionKeys(sender As Object, e As KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F1
                Dim typeText As String = GetText(TypeCombo)
                If CompareText(typeText, "", False) = 0 Then
                    AppSettings.SearchTopic = ""
                ElseIf CompareText(typeText, "", False) = 0 Then
                    AppSettings.SearchTopic = ""
                End If
                ShowDialogForm(My.Forms.SearchForm)
            Case Keys.F2
                AppSettings.LookupMode = True
                AppSettings.LookupSource = ""
                SetMdiParent(My.Forms.LookupForm, My.Forms.SessionInfo)
                ShowControl(My.Forms.LookupForm)
        End Select
    End Sub

    ''' <summary>
    ''' The tab switches before any check, so DetailTab shows even when a check fails. The checks
    ''' run filter, type, notes, an order different from OnSaveClick. SaveEntries runs only when all
    ''' three pass.
    ''' </summary>
    Private Sub OnPostClick(sender As Object, e As EventArgs)
        SetSelectedTab(MainTabs, DetailTab)
        If GetSelectedIndex(FilterCombo) = -1 Or ParseBool(TrimText(BoolToString(CompareText(GetText(FilterCombo), "", False) = 0))) Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(FilterCombo)
            Return
        End If
        If GetSelectedIndex(TypeCombo) = -1 Or ParseBool(TrimText(BoolToString(CompareText(GetText(TypeCombo), "", False) = 0))) Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(TypeCombo)
            Return
        End If
        If CompareText(TrimText(GetText(NotesTextBox)), "", False) = 0 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(NotesTextBox)
            Return
        End If
        SaveEntries()
    End Sub

    Private Sub HandleEnterKey(sender As Object, e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            SendKeystrokes("")
        End If
    End Sub

    ''' <summary>
    ''' Backspace (code 8) is always kept. Any other character that AppSettings.IsDigitKey rejects
    ''' is suppressed by setting KeyChar to ChrW(0).
    ''' </summary>
    Private Sub HandleNumericKeyPress(sender As Object, e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            SendKeystrokes("")
        End If
        If GetKeyChar(e) <> ChrW(8) AndAlso Not AppSettings.IsDigitKey(CharToCode(GetKeyChar(e))) Then
            SetKeyChar(e, ChrW(0))
        End If
    End Sub

    ''' <summary>
    ''' _decimalEntered carries over between keystrokes: while it is False, one '.' is accepted and
    ''' sets it. A later '.' is instead tested by IsDigitKey like any other character. Example for
    ''' "1.2.": '1' is a digit, '.' sets the flag, '2' is a digit, and the final '.' goes to
    ''' IsDigitKey.
    ''' </summary>
    Private Sub HandleDecimalKeyPress(sender As Object, e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            SendKeystrokes("")
        End If
        If GetKeyChar(e) <> ChrW(8) Then
            ' A late-bound read of a member of a member of the sender, called with one argument,
            ' is negated. When it yields True, the flag is cleared so a new '.' can be accepted.
            If ToBool(NotObject(LateGetMember(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), Nothing, "", New Object() {""}, Nothing, Nothing, Nothing))) Then
                _decimalEntered = False
            End If
            If GetKeyChar(e) = "."c And Not _decimalEntered Then
                _decimalEntered = True
            ElseIf Not AppSettings.IsDigitKey(CharToCode(GetKeyChar(e))) Then
                SetKeyChar(e, ChrW(0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens DetailsTab, calls RefreshOrderView, enables Edit, Delete and Discard, and disables
    ''' Save and Add. OnBrowseKeyDown and OnBrowseCellDoubleClick repeat these steps, so a change to
    ''' the button states belongs in all three.
    ''' </summary>
    Private Sub OnBrowseCellClick(sender As Object, e As DataGridViewCellEventArgs)
        SetSelectedTab(MainTabs, DetailsTab)
        RefreshOrderView()
        SetControlEnabled(EditButton, True)
        SetControlEnabled(DeleteButton, True)
        SetControlEnabled(DiscardButton, True)
        SetControlEnabled(SaveButton, False)
        SetControlEnabled(AddButton, False)
    End Sub

    Private Sub OnBrowseKeyDown(sender As Object, e As KeyEventArgs)
        SetSelectedTab(MainTabs, DetailsTab)
        RefreshOrderView()
        SetControlEnabled(EditButton, True)
        SetControlEnabled(DeleteButton, True)
        SetControlEnabled(DiscardButton, True)
        SetControlEnabled(SaveButton, False)
        SetControlEnabled(AddButton, False)
    End Sub

    ''' <summary>
    ''' Does the same as a single click, then applies OnEditClick's permission check and
    ''' EnterViewMode.
    ''' </summary>
    Private Sub OnBrowseCellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        SetSelectedTab(MainTabs, DetailsTab)
        RefreshOrderView()
        SetControlEnabled(EditButton, True)
        SetControlEnabled(DeleteButton, True)
        SetControlEnabled(DiscardButton, True)
        SetControlEnabled(SaveButton, False)
        SetControlEnabled(AddButton, False)
        If Not AppSettings.CanEdit("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
        Else
            EnterViewMode()
        End If
    End Sub

    ''' <summary>
    ''' Same SaveRecord call that SaveDateChange makes at its end.
    ''' </summary>
    Private Sub OpenReport(sender As Object, e As EventArgs)
        SaveRecord(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' Checks only the selected index of TypeCombo and FilterCombo, not their text as Save and Post
    ''' do. Then it sets a late-bound member of the sender to Color.Aquamarine.
    ''' </summary>
    Private Sub OnHighlightClick(sender As Object, e As EventArgs)
        If GetSelectedIndex(TypeCombo) = -1 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(TypeCombo)
            Return
        End If
        If GetSelectedIndex(FilterCombo) = -1 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(FilterCombo)
            Return
        End If
        LateSetMember(sender, Nothing, "", New Object() {Color.Aquamarine}, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' After a HistoryGrid cell changes, it recomputes in this order: the current row's difference
    ''' cell, gross as the sum across both grids, CodeTextBox as gross minus AmountTextBox, then the
    ''' remainder. Finally it may warn about the edited column.
    ''' </summary>
    Private Sub RecalculateTotals(sender As Object, e As DataGridViewCellEventArgs)
        ' Example: named cells holding 50 and 20 give 30, written to a third named cell of the
        ' current row through FormatValue.
        SetCellValue(GetCellByName(GetCells(GetCurrentRow(HistoryGrid)), ""), FormatValue(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetCurrentRow(HistoryGrid)), "")))) - ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetCurrentRow(HistoryGrid)), "")))), ""))
        Dim total As Double = 0
        For historyIndex As Integer = 0 To GetRowCount(GetGridRows(HistoryGrid)) - 1
            total += ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), historyIndex)), ""))))
        Next
        For detailIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
            total += ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), detailIndex)), ""))))
        Next
        ' Gross is overwritten with the new two-grid sum, so the step below uses the updated
        ' gross.
        SetText(GrossTextBox, NumberToString(total))
        ' Example: gross 120 and amount 45 give 75.
        SetText(CodeTextBox, FormatValue(ParseNumber(GetText(GrossTextBox)) - ParseNumber(GetText(AmountTextBox)), ""))
        ' Mode 1 recomputes the remainder from scratch through UpdateBalance. Otherwise the
        ' remainder is only reduced, and only while it is above zero.
        If _formMode = 1 Then
            UpdateBalance()
        ElseIf ParseNumber(GetText(RemainderLabel)) > 0 Then
            ' Example: remainder 30 with the current row's cell at 10 becomes 20. A remainder of
            ' zero or less is left alone.
            SetText(RemainderLabel, NumberToString(ParseNumber(GetText(RemainderLabel)) - ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetCurrentRow(HistoryGrid)), ""))))))
        End If
        ' Warns only when the current cell's column has the matching name and one named cell of
        ' the current row is less than another, by late-bound comparison.
        If CompareText(GetColumnName(GetColumnAtIndex(GetGridColumns(HistoryGrid), GetColumnIndex(GetCurrentCell(HistoryGrid)))), "", False) = 0 AndAlso CompareObjectsLess(GetCellValue(GetCellByName(GetCells(GetCurrentRow(HistoryGrid)), "")), GetCellValue(GetCellByName(GetCells(GetCurrentRow(HistoryGrid)), "")), False) Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Puts the gross text into RemainderLabel and then replaces it with that value minus the sum
    ''' over both grids. Example: gross 200, history 120 and detail 50 give 30. RecalculateTotals
    ''' calls it in mode 1.
    ''' </summary>
    Public Sub UpdateBalance()
        SetText(RemainderLabel, GetText(GrossTextBox))
        Dim total As Double = 0
        For historyIndex As Integer = 0 To GetRowCount(GetGridRows(HistoryGrid)) - 1
            total += ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(HistoryGrid), historyIndex)), ""))))
        Next
        For detailIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
            total += ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), detailIndex)), ""))))
        Next
        SetText(RemainderLabel, NumberToString(ParseNumber(GetText(RemainderLabel)) - total))
    End Sub

    ''' <summary>
    ''' Copies _amountBox into NameTextBox, prefixed with a fixed literal, only when its trimmed
    ''' text is non-empty. It never sets e.Cancel.
    ''' </summary>
    Private Sub FormatReference(sender As Object, e As CancelEventArgs)
        If GetLength(TrimText(GetText(_amountBox))) > 0 Then
            SetText(NameTextBox, ConcatTwo("", TrimText(GetText(_amountBox))))
        End If
    End Sub

    ''' <summary>
    ''' Sets one late-bound member of the sender to True. If another member then reads -1, that
    ''' member is set to 0.
    ''' </summary>
    Private Sub ResetViewState(sender As Object, e As EventArgs)
        LateSetMember(sender, Nothing, "", New Object() {True}, Nothing, Nothing)
        If CompareObjectsEqual(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), -1, False) Then
            LateSetMember(sender, Nothing, "", New Object() {0}, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' StatusBox is made visible whichever way the TypeCombo test goes.
    ''' </summary>
    Private Sub UpdateKindEnabled(sender As Object, e As EventArgs)
        If CompareText(GetText(TypeCombo), "", False) = 0 Or CompareText(GetText(TypeCombo), "", False) = 0 Then
            SetVisible(StatusBox, True)
        Else
            SetVisible(StatusBox, True)
        End If
    End Sub

    ''' <summary>
    ''' Renames three named HistoryGrid headers and three named DetailGrid headers according to
    ''' StatusBox. Any other StatusBox text leaves the headers as they were.
    ''' </summary>
    Private Sub ApplyKindColumns(sender As Object, e As EventArgs)
        Dim statusText As String = GetText(StatusBox)
        If CompareText(statusText, "", False) = 0 Then
            SetHeaderText(GetColumnByName(GetGridColumns(HistoryGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(HistoryGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(HistoryGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(DetailGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(DetailGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(DetailGrid), ""), "")
        ElseIf CompareText(statusText, "", False) = 0 Then
            SetHeaderText(GetColumnByName(GetGridColumns(HistoryGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(HistoryGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(HistoryGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(DetailGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(DetailGrid), ""), "")
            SetHeaderText(GetColumnByName(GetGridColumns(DetailGrid), ""), "")
        End If
    End Sub

    ''' <summary>
    ''' Modifiers must equal exactly Control, so Ctrl+Shift+S does not match. SaveDateChange acts
    ''' only if the raising control is EntryDatePicker.
    ''' </summary>
    Private Sub OnSaveShortcut(sender As Object, e As KeyEventArgs)
        If GetModifierKeys() = Keys.Control AndAlso GetKeyCode(e) = Keys.S Then
            SaveDateChange(GetObjectValue(sender))
        End If
    End Sub

    ''' <summary>
    ''' Does nothing with the event, so closing goes ahead unchanged.
    ''' </summary>
    Private Sub OnClosingIgnored(sender As Object, e As CancelEventArgs)
    End Sub

    Private Sub OnValidatingIgnored(sender As Object, e As CancelEventArgs)
    End Sub
End Class

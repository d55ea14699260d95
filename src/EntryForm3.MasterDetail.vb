' Keeps one master record and its detail rows in step with this form's controls, and moves the
' form between its idle, add and view states. LoadSelectedRow copies the current GridItems row
' into the edit controls and stores the record key in LblRoundAmount. SaveMaster, SaveDetails and
' BuildSummaryText read that key back to build their database calls. Every stored-procedure call
' follows the same order: SetCommand first, then the AddParameter calls in a fixed sequence, then
' ExecuteCommand. _editMode is shared state: ClearForm sets it to -1 (idle), EnterAddMode to 1 and
' EnterViewMode to 0, and RequestClose checks it before closing.
Partial Public Class EntryForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SaveMaster sends this box's value, LoadSelectedRow fills it from the grid and ClearForm
    ''' clears it.
    ''' </summary>
    Friend TxtCharge As TextBox
    ''' <summary>
    ''' Enabled only in the idle state, set by SetupControls and ClearForm; both edit modes disable
    ''' it so a second entry cannot start during an edit.
    ''' </summary>
    Friend _newButton As Button
    ''' <summary>
    ''' SaveMaster sends its trimmed text, and ShowStatusMessage overwrites whatever the user typed
    ''' here.
    ''' </summary>
    Friend _noteBox As TextBox
    ''' <summary>
    ''' ShowStatusMessage reads it into the note text, and ClearForm blanks it.
    ''' </summary>
    Friend _extraLabel1 As Label
    ''' <summary>
    ''' The code here only blanks it, in ClearForm.
    ''' </summary>
    Friend _extraLabel2 As Label
    ''' <summary>
    ''' ShowStatusMessage reads it into the note text, and ClearForm blanks it.
    ''' </summary>
    Friend _extraLabel3 As Label

    ''' <summary>
    ''' Builds and runs one stored-procedure call from the edit controls and the current GridItems
    ''' row. It needs a current row, and CategoryBox must have a selection (SelectedIndex is -1
    ''' after ClearForm). Without them the cell reads or the lookup row read fail before anything is
    ''' executed.
    ''' </summary>
    Public Sub SaveMaster()
        _database.SetCommand("", CommandKind.StoredProcedure)
        ' Values read from GridItems.CurrentRow come from the record LoadSelectedRow loaded, not
        ' from the edit controls, so those parts are saved as they were.
        _database.AddParameter("", SqlDataType.int, GridItems.CurrentRow.Cells("").Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' NameBox text fills an int slot here and a varchar slot on the next call.
        _database.AddParameter("", SqlDataType.int, NameBox.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, NameBox.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, _typeCombo.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, GridItems.CurrentRow.Cells("").Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, GridItems.CurrentRow.Cells("").Value, ParamDirection.Input, True)
        ' Val reads only the leading number, so "12abc" gives 12 and a blank label gives 0 instead
        ' of an error.
        _database.AddParameter("", SqlDataType.int, Val(LblAmount.Text), ParamDirection.Input, True)
        ' The date picker's display text is passed to a DateTime slot, so it must be in a form the
        ' data layer can convert.
        _database.AddParameter("", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(TxtRate.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, CategoryBox.SelectedValue, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(_subtotalBox.Text), ParamDirection.Input, True)
        ' The category's lookup row chooses how the four amount boxes are placed. Each branch adds
        ' exactly eight float values, so the parameter count is the same whichever branch runs.
        Select Case LookupData.Tables(0).Rows(CategoryBox.SelectedIndex)("")
            Case ""
                ' The first branch puts gross, charge, discount and tax in the first group of four
                ' slots and zeros in the second.
                _database.AddParameter("", SqlDataType.float, Val(TxtGrossAmount.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, Val(TxtCharge.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, Val(TxtDiscount.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, Val(TxtTax.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                ' This branch reverses that: zeros in the first four slots and the amounts in the
                ' second four.
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, Val(TxtGrossAmount.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, Val(TxtCharge.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, Val(TxtDiscount.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, Val(TxtTax.Text), ParamDirection.Input, True)
            Case ""
                ' This branch sends zeros in all eight amount slots.
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        End Select
        ' The values from here on are added after the branch, so their positions do not depend on
        ' the category.
        _database.AddParameter("", SqlDataType.float, Val(TxtTotal.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(_totalBox.Text), ParamDirection.Input, True)
        ' The grid cell value goes in unchanged, and the next slot uses it to work out the
        ' difference.
        _database.AddParameter("", SqlDataType.float, GridItems.CurrentRow.Cells("").Value, ParamDirection.Input, True)
        ' Sends the form total minus the grid cell value. For example, _totalBox "250" and a cell
        ' of 100 give 150. A blank total gives a negative result.
        _database.AddParameter("", SqlDataType.float, Val(_totalBox.Text) - Val(GridItems.CurrentRow.Cells("").Value), ParamDirection.Input, True)
        ' From here the unused slots get fixed blanks, zeros or DBNull.Value. DBNull sends a
        ' database NULL for the DateTime slots, not a default date.
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Trim removes surrounding spaces, including from text written by ShowStatusMessage.
        _database.AddParameter("", SqlDataType.varchar, Trim(_noteBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Ties the record to the branch currently set in AppSettings.
        _database.AddParameter("", SqlDataType.int, AppSettings.CurrentBranchId, ParamDirection.Input, True)
        ' The record key taken from LblRoundAmount goes in numerically parsed, even though the
        ' slot is varchar.
        _database.AddParameter("", SqlDataType.varchar, Val(LblRoundAmount.Text), ParamDirection.Input, True)
        ' Nothing reaches the database until this call, so an exception while building parameters
        ' saves nothing.
        _database.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Handles each GridHistory row in turn. A flagged row with zero quantity goes to
    ''' InsertDetails, a flagged row with positive quantity gets its own stored-procedure call, and
    ''' an unflagged row with a positive value gets a SQL text command. Flagged rows with negative
    ''' quantity are skipped. Calls run one at a time, so if one fails, the earlier rows have
    ''' already been executed.
    ''' </summary>
    Public Sub SaveDetails()
        For rowIndex As Integer = 0 To GridHistory.Rows.Count - 1
            ' Compares the cell with True, so the flag cell must hold a value that converts to
            ' Boolean.
            If GridHistory.Rows(rowIndex).Cells("").Value = True Then
                ' Val turns blank or non-numeric cell text into 0, which sends the row down the
                ' InsertDetails path.
                Dim quantity As Double = Val(GridHistory.Rows(rowIndex).Cells("").Value)
                If quantity = 0 Then
                    ' CInt rounds the parsed key to a whole number, with halves going to the even
                    ' number, so 12.5 becomes 12.
                    InsertDetails(CInt(Val(LblRoundAmount.Text)), rowIndex)
                ElseIf quantity > 0 Then
                    ' A separate command is built for each row, reusing the shared _database
                    ' object each time.
                    _database.SetCommand("", CommandKind.StoredProcedure)
                    _database.AddParameter("", SqlDataType.int, Val(LblRoundAmount.Text), ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.int, AppSettings.DefaultUnitId, ParamDirection.Input, True)
                    ' The quantity slot is fixed at 1 for every row on this path, whatever the row
                    ' holds.
                    _database.AddParameter("", SqlDataType.float, 1, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.int, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.int, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    ' The category comes from the master's CategoryBox, so every detail row saved
                    ' in one pass gets the same category.
                    _database.AddParameter("", SqlDataType.int, CategoryBox.SelectedValue, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
                    _database.AddParameter("", SqlDataType.float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
                    ' Runs inside the loop, so each flagged positive row is sent before the next
                    ' row is read.
                    _database.ExecuteCommand()
                End If
            ElseIf Val(GridHistory.Rows(rowIndex).Cells("").Value) > 0 Then
                ' Only Val's numeric result is added to the command text, so text in the cell
                ' cannot become part of the SQL.
                _commandText = "" & Val(GridHistory.Rows(rowIndex).Cells("").Value)
                _database.ExecuteSql(_commandText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs six SQL text commands in a fixed order, reusing _commandText and keyed mostly by the
    ''' record key in LblRoundAmount. The fifth uses a record id chosen from _typeCombo, and the
    ''' last uses three form fields as they stand when this is called.
    ''' </summary>
    Public Sub BuildSummaryText()
        ' Both label values go through Val, so only numbers are added to the SQL.
        _commandText = "" & Val(LblAmount.Text) & "" & Val(LblRoundAmount.Text) & ""
        _database.ExecuteSql(_commandText)
        _commandText = "" & Val(LblRoundAmount.Text) & ""
        _database.ExecuteSql(_commandText)
        _commandText = "" & Val(LblRoundAmount.Text)
        _database.ExecuteSql(_commandText)
        _commandText = "" & Val(LblRoundAmount.Text)
        _database.ExecuteSql(_commandText)
        ' Starts at 0 and stays 0 when _typeCombo text matches none of the cases, so the later
        ' command then gets 0.
        Dim recordId As Integer = 0
        Select Case _typeCombo.Text
            Case ""
                recordId = GetRecordIdByCode("")
            Case ""
                recordId = GetRecordIdByCode("")
            Case ""
                recordId = GetRecordIdByCode("")
        End Select
        ' Uses the record id chosen above together with the record key.
        _commandText = "" & recordId & "" & Val(LblRoundAmount.Text)
        _database.ExecuteSql(_commandText)
        ' _deleteId, _firstId and _balance are read as they are at call time, so they must be set
        ' before this method runs.
        _commandText = "" & _deleteId & "" & _firstId & "" & _balance & ""
        _database.ExecuteSql(_commandText)
    End Sub

    ''' <summary>
    ''' Replaces the note text with a message built from the name, start date, two labels and the
    ''' formatted total. Anything the user typed in the note box is lost, and SaveMaster sends the
    ''' new text.
    ''' </summary>
    Public Sub ShowStatusMessage()
        _noteBox.Text = "" & NameBox.Text & "" & _startDatePicker.Text & "" & _extraLabel3.Text & "" & _extraLabel1.Text & "" & Format(_totalBox.Text, "")
    End Sub

    ''' <summary>
    ''' Fills CategoryBox and CboAccount, looks up _defaultCode and loads the records grid. It then
    ''' sets the idle button pattern that ClearForm also uses, but it changes neither _editMode nor
    ''' the field contents.
    ''' </summary>
    Public Sub SetupControls()
        FillComboFromCache(CategoryBox, "")
        ' The current branch id is joined into the text given to FillComboWithCodes, so the
        ' account list depends on the branch.
        FillComboWithCodes(CboAccount, "" & AppSettings.CurrentBranchId & "")
        _defaultCode = GetRecordIdByCode("")
        LoadRecords(AppSettings.DefaultFilter)
        _newButton.Enabled = True
        _editButton.Enabled = False
        _cancelButton.Enabled = False
        _deleteButton.Enabled = False
        _addButton.Enabled = True
        _nextPageButton.Enabled = True
        GridItems.Enabled = True
        _editGroup.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks the edit group, locks the record grid and sets _editMode to 1. It then applies the
    ''' default type, category and current date. CboCustomer needs at least one item, or setting
    ''' SelectedIndex to 0 throws.
    ''' </summary>
    Public Sub EnterAddMode()
        _editGroup.Enabled = True
        GridItems.Enabled = False
        _newButton.Enabled = False
        _editButton.Enabled = False
        _cancelButton.Enabled = True
        _deleteButton.Enabled = False
        _addButton.Enabled = True
        _nextPageButton.Enabled = True
        _editMode = 1
        _typeCombo.SelectedIndex = CInt(AppSettings.DefaultTypeIndex)
        CategoryBox.SelectedIndex = CInt(AppSettings.DefaultCategoryIndex)
        LblAmount.Text = ""
        _startDatePicker.Value = AppSettings.GetCurrentDate()
        CboCustomer.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Uses the same button pattern as add mode but sets _editMode to 0 and leaves the fields
    ''' unchanged. The values LoadSelectedRow put in stay editable, and the refresh button is shown.
    ''' </summary>
    Public Sub EnterViewMode()
        _editGroup.Enabled = True
        GridItems.Enabled = False
        _newButton.Enabled = False
        _editButton.Enabled = False
        _cancelButton.Enabled = True
        _deleteButton.Enabled = False
        _addButton.Enabled = True
        _nextPageButton.Enabled = True
        _editMode = 0
        _refreshButton.Visible = True
    End Sub

    ''' <summary>
    ''' Returns the form to idle and sets _editMode to -1, which lets RequestClose close without
    ''' asking. It clears every edit field and GridHistory. CategoryBox ends with no selection, so a
    ''' category must be chosen again before SaveMaster or LoadSelectedRow can read the lookup row.
    ''' </summary>
    Public Sub ClearForm()
        _editGroup.Enabled = False
        GridItems.Enabled = True
        _newButton.Enabled = True
        _editButton.Enabled = False
        _cancelButton.Enabled = False
        _deleteButton.Enabled = False
        _addButton.Enabled = True
        _nextPageButton.Enabled = True
        _newButton.Focus()
        _descriptionBox.Clear()
        _detailBox.Clear()
        NameBox.Clear()
        TxtRate.Clear()
        GridHistory.Rows.Clear()
        _subtotalBox.Clear()
        TxtGrossAmount.Clear()
        TxtDiscount.Clear()
        TxtCharge.Clear()
        TxtTax.Clear()
        TxtTotal.Clear()
        _totalBox.Clear()
        _paidBox.Clear()
        _balanceBox.Clear()
        _noteBox.Clear()
        AmountBox.Clear()
        CodeBox.Clear()
        _captionLabel.Text = ""
        _extraLabel2.Text = ""
        _extraLabel1.Text = ""
        _extraLabel3.Text = ""
        CategoryBox.SelectedIndex = -1
        _editMode = -1
        _refreshButton.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the records before clearing, so the grid ClearForm re-enables already shows the
    ''' saved data.
    ''' </summary>
    Public Sub RefreshAfterSave()
        LoadRecords(AppSettings.DefaultFilter)
        ClearForm()
    End Sub

    ''' <summary>
    ''' Same order as after a save: reload the list, then return to idle.
    ''' </summary>
    Public Sub RefreshAfterDelete()
        LoadRecords(AppSettings.DefaultFilter)
        ClearForm()
    End Sub

    ''' <summary>
    ''' Only delegates to ClearForm, without reloading the records.
    ''' </summary>
    Public Sub ResetFormState()
        ClearForm()
    End Sub

    ''' <summary>
    ''' Closes straight away when idle (-1). In add or view mode it asks Yes/No first, and No keeps
    ''' the form open with its unsaved values.
    ''' </summary>
    Public Sub RequestClose()
        If _editMode = -1 Then
            Me.Close()
            Return
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the current GridItems row into every edit control, then rebuilds the detail grid and
    ''' the count. Nothing happens when no row is selected.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If GridItems.SelectedRows.Count > 0 Then
            ' Sets the record key first, because PopulateItemsGrid and the save methods read it
            ' from this label.
            LblRoundAmount.Text = GridItems.CurrentRow.Cells("").Value
            _typeCombo.Text = GridItems.CurrentRow.Cells("").Value
            NameBox.Text = GridItems.CurrentRow.Cells("").Value
            LblAmount.Text = GridItems.CurrentRow.Cells("").Value
            _summaryLabel.Text = GridItems.CurrentRow.Cells("").Value
            _descriptionBox.Text = GridItems.CurrentRow.Cells("").Value
            ' Starts with the first trimmed cell and adds each of four further cells, with a
            ' prefix, only when its trimmed text is not empty. For example, cells "A", "", "B",
            ' "", "" give A followed by the prefixed B, with no extra separators for the blanks.
            _detailBox.Text = Trim(GridItems.CurrentRow.Cells("").Value.ToString()) & If(Len(Trim(GridItems.CurrentRow.Cells("").Value.ToString())) > 0, "" & Trim(GridItems.CurrentRow.Cells("").Value), "") & If(Len(Trim(GridItems.CurrentRow.Cells("").Value.ToString())) > 0, "" & Trim(GridItems.CurrentRow.Cells("").Value), "") & If(Len(Trim(GridItems.CurrentRow.Cells("").Value.ToString())) > 0, "" & Trim(GridItems.CurrentRow.Cells("").Value), "") & If(Len(Trim(GridItems.CurrentRow.Cells("").Value.ToString())) > 0, "" & Trim(GridItems.CurrentRow.Cells("").Value), "")
            ' Assigns the cell straight to Value, so the cell must hold a date, and a DBNull cell
            ' would fail here.
            _startDatePicker.Value = GridItems.CurrentRow.Cells("").Value
            TxtRate.Text = GridItems.CurrentRow.Cells("").Value
            _endDatePicker.Value = GridItems.CurrentRow.Cells("").Value
            CboCustomer.Text = GridItems.CurrentRow.Cells("").Value
            ' CategoryBox must be set before the Select below, because that Select reads
            ' CategoryBox.SelectedIndex to find the lookup row.
            CategoryBox.SelectedValue = GridItems.CurrentRow.Cells("").Value
            _subtotalBox.Text = GridItems.CurrentRow.Cells("").Value
            ' The branch uses the category just loaded, so the amount boxes follow the same
            ' category rule SaveMaster uses when it writes them.
            Select Case LookupData.Tables(0).Rows(CategoryBox.SelectedIndex)("")
                Case ""
                    TxtGrossAmount.Text = GridItems.CurrentRow.Cells("").Value
                    TxtCharge.Text = GridItems.CurrentRow.Cells("").Value
                    TxtDiscount.Text = GridItems.CurrentRow.Cells("").Value
                    TxtTax.Text = GridItems.CurrentRow.Cells("").Value
                    _statusLabel.Text = ""
                    LblStatus.Text = ""
                Case ""
                    TxtGrossAmount.Text = GridItems.CurrentRow.Cells("").Value
                    TxtCharge.Text = GridItems.CurrentRow.Cells("").Value
                    TxtDiscount.Text = GridItems.CurrentRow.Cells("").Value
                    TxtTax.Text = GridItems.CurrentRow.Cells("").Value
                    _statusLabel.Text = ""
                    LblStatus.Text = ""
                ' The amount boxes and the two status labels are blanked here.
                Case Else
                    _statusLabel.Text = ""
                    LblStatus.Text = ""
                    TxtGrossAmount.Text = ""
                    TxtCharge.Text = ""
                    TxtDiscount.Text = ""
                    TxtTax.Text = ""
            End Select
            TxtTotal.Text = GridItems.CurrentRow.Cells("").Value
            _totalBox.Text = GridItems.CurrentRow.Cells("").Value
            _paidBox.Text = GridItems.CurrentRow.Cells("").Value
            _balanceBox.Text = GridItems.CurrentRow.Cells("").Value
            CboAccount.Text = GridItems.CurrentRow.Cells("").Value
            _noteBox.Text = GridItems.CurrentRow.Cells("").Value
            ' Runs after all the fields are set, so the detail grid is built for the key just
            ' loaded and CountRecords counts that grid.
            PopulateItemsGrid()
            CountRecords()
        End If
    End Sub
End Class

' Switches the form between an idle state, an add mode and an edit mode by enabling and disabling
' controls, and stores the current mode in _currentState: -1 for idle, 1 for add and 0 for edit.
' InitializeForm sets up the item combo, the date range and the main grid for first display.
' EnterAddMode and EnterEditMode unlock the detail area and lock the grid. ResetToIdle clears the
' entry fields and locks the detail area again. Cancel, undo and refresh all end in ResetToIdle,
' and ConfirmClose reads _currentState to decide whether closing needs the user's confirmation.
Partial Public Class ReportForm11
    Inherits Form

    Friend NameBox As TextBox
    Friend ExtraInfoBox As TextBox
    Friend AddButton As Button
    Friend GeneralTab As DevExpress.XtraTab.XtraTabPage

    Public Sub InitializeForm()
        _currentStatus = CountRecords("")
        BindComboBoxMembers(ItemCombo, ConcatThree("", IntToString(AppSettings.CurrentId), ""))
        SetEditValue(EndDate, AppSettings.EndDateValue)
        SetEditValue(StartDate, AppSettings.StartDateValue)
        RefreshMainGrid(AppSettings.DefaultFilter)
        ' The starting control layout matches idle: the grid, add, refresh and close are usable,
        ' and the search group stays locked until a mode is entered.
        EnabledControl(AddButton, True)
        EnabledControl(DeleteButton, False)
        EnabledControl(SaveButton, False)
        EnabledControl(PrintButton, False)
        EnabledControl(RefreshButton, True)
        EnabledControl(CloseButton, True)
        EnabledControl(RecordGrid, True)
        EnabledControl(SearchGroup, False)
    End Sub

    Public Sub EnterAddMode()
        EnabledControl(SearchGroup, True)
        ' Mode and filter can be changed only when adding; EnterEditMode disables them so an
        ' existing record keeps its mode.
        EnabledControl(ModeCombo, True)
        EnabledControl(FilterBox, True)
        EnabledControl(RecordGrid, False)
        EnabledControl(AddButton, False)
        EnabledControl(DeleteButton, False)
        EnabledControl(SaveButton, True)
        EnabledControl(PrintButton, False)
        EnabledControl(RefreshButton, True)
        EnabledControl(CloseButton, True)
        EnabledControl(DetailTabs, True)
        ' The history tab is hidden for a new record, but in edit mode it is shown and made
        ' active.
        SetTabPageVisible(HistoryTab, False)
        setActivetab(DetailTabs, GeneralTab)
        SetValueComboBox(CategoryCombo, 0)
        setFocus(ModeCombo)
        ' A value other than -1 makes ConfirmClose ask before closing, so leaving add mode unsaved
        ' needs confirmation.
        _currentState = 1
    End Sub

    Public Sub EnterEditMode()
        EnabledControl(ModeCombo, False)
        EnabledControl(FilterBox, False)
        EnabledControl(SearchGroup, True)
        EnabledControl(RecordGrid, False)
        EnabledControl(AddButton, False)
        EnabledControl(DeleteButton, False)
        EnabledControl(SaveButton, True)
        EnabledControl(PrintButton, False)
        EnabledControl(RefreshButton, True)
        EnabledControl(CloseButton, True)
        EnabledControl(DetailTabs, True)
        SetTabPageVisible(HistoryTab, True)
        setActivetab(DetailTabs, HistoryTab)
        setFocus(ModeCombo)
        _currentState = 0
    End Sub

    Public Sub ResetToIdle()
        EnabledControl(SearchGroup, False)
        EnabledControl(RecordGrid, True)
        EnabledControl(AddButton, True)
        EnabledControl(DeleteButton, False)
        EnabledControl(SaveButton, False)
        EnabledControl(PrintButton, False)
        EnabledControl(RefreshButton, True)
        EnabledControl(CloseButton, True)
        setFocus(AddButton)
        ClearTextBox(KeyBox)
        ClearTextBox(NotesBox)
        ClearTextBox(QuantityBox)
        ClearTextBox(AddressBox)
        ClearTextBox(NameBox)
        ClearTextBox(AmountTextBox)
        ClearTextBox(CodeBox)
        ClearTextBox(ReferenceTextBox)
        ClearTextBox(FromBox)
        ClearTextBox(CodeBox2)
        SetDatePickerChecked(DatePicker, False)
        ClearTextBox(ExtraInfoBox)
        ' The column setups of both detail grid views are reset along with the text fields.
        ResetColumns(GetGridColumns(ItemsGridView))
        ResetColumns(GetGridColumns(DetailGridView))
        SetValueComboBox(CategoryCombo, 0)
        SetLabelText(NoteLabel, "")
        SetLabelText(TitleLabel, "")
        SetLabelText(TotalLabel, IntToString(0))
        EnabledControl(DetailTabs, False)
        ' When idle, the item combo is rebound with BindComboBoxPairs, whereas InitializeForm uses
        ' BindComboBoxMembers; both take the current id wrapped in empty strings.
        BindComboBoxPairs(ItemCombo, ConcatThree("", IntToString(AppSettings.CurrentId), ""))
        ' The value -1 lets ConfirmClose close the form without prompting.
        _currentState = -1
    End Sub

    Public Sub OnCancelClicked()
        RefreshMainGrid(AppSettings.DefaultFilter)
        ResetToIdle()
    End Sub

    Public Sub OnUndoClicked()
        ' Undo does the same as cancel: it reloads the grid with the default filter, then returns
        ' to idle.
        RefreshMainGrid(AppSettings.DefaultFilter)
        ResetToIdle()
    End Sub

    Public Sub RefreshView()
        ' Refresh returns to idle without reloading the main grid.
        ResetToIdle()
    End Sub

    Public Sub ConfirmClose()
        If _currentState = -1 Then
            CloseForm(Me)
            Return
        End If
        ' This yes/no prompt asks whether to leave the entry screen, and any answer other than Yes
        ' keeps the form open.
        If ShowConfirm("Bạn có chắc chắn muốn thoát khỏi giao diện nhập?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            CloseForm(Me)
        End If
    End Sub
End Class

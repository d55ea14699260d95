' Switches the form between an idle browsing state and a details-editing state by toggling which
' buttons, grids and the details group are enabled, and records the state in _mode: -1 idle, 1
' add, 0 edit. InitializeForm fills the filter combo, refreshes results and leaves the form
' browsable. EnterAddMode and EnterEditMode open the details group and disable the list grid.
' ResetToIdleState clears every detail input and returns _mode to -1, and TryClose reads _mode to
' decide whether closing needs confirmation.
Partial Public Class ReportForm2
    Inherits System.Windows.Forms.Form

    Sub InitializeForm()
        _accessLevel = CountByName("")
        FillFilterComboBox(FilterComboBox, "" & AppSettings.CurrentUserId & "")
        ' Leaves no filter selected after filling, so the combo starts blank.
        FilterComboBox.SelectedIndex = -1
        RefreshResults()
        CancelButton2.Enabled = True
        DeleteButton.Enabled = False
        DeleteButton2.Enabled = False
        CancelButton.Enabled = False
        AddButton.Enabled = True
        ActionButton.Enabled = True
        ListGrid.Enabled = True
        DetailsGroup.Enabled = False
        Block_Day(_endDatePicker, AppSettings.EndDate)
        Block_Day(_startDatePicker, AppSettings.StartDate)
    End Sub
    ''' <summary>
    ''' Sets the same button states as EnterEditMode; only the _mode value differs.
    ''' </summary>
    Sub EnterAddMode()
        DetailsGroup.Enabled = True
        ListGrid.Enabled = False
        CancelButton2.Enabled = False
        DeleteButton.Enabled = False
        DeleteButton2.Enabled = True
        CancelButton.Enabled = False
        AddButton.Enabled = True
        ActionButton.Enabled = True
        LockControl(CodeTextBox2)
        _mode = 1
    End Sub
    Sub EnterEditMode()
        DetailsGroup.Enabled = True
        ListGrid.Enabled = False
        CancelButton2.Enabled = False
        DeleteButton.Enabled = False
        DeleteButton2.Enabled = True
        CancelButton.Enabled = False
        AddButton.Enabled = True
        ActionButton.Enabled = True
        _mode = 0
        LockControl(CodeTextBox2)
    End Sub
    Sub ResetToIdleState()
        DetailsGroup.Enabled = False
        ListGrid.Enabled = True
        CancelButton2.Enabled = True
        DeleteButton.Enabled = False
        DeleteButton2.Enabled = False
        CancelButton.Enabled = False
        AddButton.Enabled = True
        ActionButton.Enabled = True
        LockControl(CodeTextBox2)
        ClearControl(CodeTextBox2)
        ClearControl(NotesTextBox)
        ClearControl(EmailTextBox)
        ClearControl(PhoneTextBox)
        ClearControl(CodeTextBox3)
        ClearControl(CityTextBox)
        ClearControl(AddressTextBox)
        ClearControl(CountryTextBox)
        ClearControl(DiscountTextBox)
        ClearControl(RegionTextBox)
        ClearControl(CodeTextBox)
        ClearControl(BalanceTextBox)
        ' DetailGrid is cleared row by row here, while ItemGrid goes through ClearGridView.
        DetailGrid.Rows.Clear()
        TypeComboBox.SelectedIndex = -1
        CategoryComboBox.SelectedIndex = -1
        ClearGridView(ItemGrid, False)
        CodeLabel.Text = ""
        StatusLabel.Text = ""
        NoteLabel.Text = ""
        ' Marks the form idle so that TryClose can close it without asking.
        _mode = -1
    End Sub
    Sub ReloadRecords()
        RefreshResults()
        ResetToIdleState()
    End Sub
    ''' <summary>
    ''' Same steps as ReloadRecords: refresh first, then reset. ResetView skips the refresh.
    ''' </summary>
    Sub CancelEdit()
        RefreshResults()
        ResetToIdleState()
    End Sub
    Sub ResetView()
        ResetToIdleState()
    End Sub
    Sub TryClose()
        ' Only -1 closes at once; add (1) and edit (0) both need a Yes answer first.
        If _mode = -1 Then
            HoanThanh(Me)
        Else
            If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                HoanThanh(Me)
            End If
        End If
    End Sub
End Class

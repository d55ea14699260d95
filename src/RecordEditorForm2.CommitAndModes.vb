Partial Public Class RecordEditorForm2
    Inherits Form

    ''' <summary>
    ''' ResetInputs clears both boxes along with the other detail fields, so they start empty again
    ''' after every reset.
    ''' </summary>
    Friend ExtraInfoBox As TextBox
    Friend ReferenceBox As TextBox

    ''' <summary>
    ''' The method makes two passes over the DetailGrid rows: a checking pass, then a writing pass.
    ''' In the checking pass each ExecuteScalar result compared with 1 must match, or a message is
    ''' shown and the method returns; the writing pass runs only when no check returned early. Both
    ''' passes choose their branch from ActionCombo2.Text and, inside it, from ActionCombo.Text. The
    ''' checking pass also writes: when a count query returns more than 1 for a row, two non-queries
    ''' run for that row, so a later early return leaves earlier rows already written.
    ''' </summary>
    Public Sub CommitChanges()
        Dim i As Integer
        Dim j As Integer
        If GetRowCount(DetailGrid) > 0 Then
            Select Case ActionCombo2.Text
                Case "", "", ""
                    If GetRowCount(DetailGrid) > 0 Then
                        For i = 0 To GetRowCount(DetailGrid) - 1
                            ' IsEditAllowed and IsSubmitAllowed are tested independently, so a row
                            ' that passes both runs both blocks below, each with its own check.
                            If IsEditAllowed(CInt(Val(GetCellValue(DetailGrid, i, "")))) Then
                                ' Val reads the leading number of the cell text. Val("12abc")
                                ' gives 12 and Val("abc") gives 0, so a non-numeric cell becomes 0
                                ' here instead of raising an error.
                                _sqlText = "" & AppSettings.CurrentId & "" & Val(GetCellValue(DetailGrid, i, ""))
                                ' CInt on the scalar throws InvalidCastException if the query
                                ' returns DBNull, so this check relies on a value coming back.
                                If CInt(_dataGateway.ExecuteScalar(_sqlText)) <> 1 Then
                                    MsgBox("", MsgBoxStyle.Information)
                                    Return
                                End If
                                _sqlText = "" & GetCellValue(DetailGrid, i, "") & "" & Val(StatusLabel.Text)
                                ' Only a count above 1 leads to the two writes; a count of 0 or 1
                                ' leaves the row untouched.
                                If CInt(_dataGateway.ExecuteScalar(_sqlText)) > 1 Then
                                    ' The loop runs exactly once with j equal to i: for i = 3 the
                                    ' body handles row 3 only.
                                    For j = i To i
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, ""))
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(StatusLabel.Text) & "" & ActionCombo.Text & ""
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                    Next
                                End If
                            End If
                            If IsSubmitAllowed(CInt(Val(GetCellValue(DetailGrid, i, "")))) Then
                                _sqlText = "" & AppSettings.CurrentId & "" & Val(GetCellValue(DetailGrid, i, ""))
                                If CInt(_dataGateway.ExecuteScalar(_sqlText)) <> 1 Then
                                    MsgBox("", MsgBoxStyle.Information)
                                    Return
                                End If
                                _sqlText = "" & GetCellValue(DetailGrid, i, "") & "" & Val(StatusLabel.Text)
                                If CInt(_dataGateway.ExecuteScalar(_sqlText)) > 1 Then
                                    For j = i To i
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, ""))
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(StatusLabel.Text) & "" & ActionCombo.Text & ""
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                    Next
                                End If
                            End If
                            ' In this branch the check runs inside the loop, once per row, after
                            ' that row's two blocks. The branch below runs the same kind of check
                            ' once, after its loop.
                            _sqlText = "" & Val(StatusLabel.Text)
                            If CInt(_dataGateway.ExecuteScalar(_sqlText)) <> 1 Then
                                MsgBox("", MsgBoxStyle.Information)
                                Return
                            End If
                        Next
                    End If
                Case "", "", ""
                    If GetRowCount(DetailGrid) > 0 Then
                        For i = 0 To GetRowCount(DetailGrid) - 1
                            ' One of three checks is picked per row from ActionCombo.Text. If the
                            ' text matches none of the cases, no check runs for that row.
                            Select Case ActionCombo.Text
                                Case ""
                                    _sqlText = "" & Val(GetCellValue(DetailGrid, i, ""))
                                    If CInt(_dataGateway.ExecuteScalar(_sqlText)) <> 1 Then
                                        MsgBox("", MsgBoxStyle.Information)
                                        Return
                                    End If
                                Case ""
                                    _sqlText = "" & GetCellValue(DetailGrid, i, "")
                                    If CInt(_dataGateway.ExecuteScalar(_sqlText)) <> 1 Then
                                        MsgBox("", MsgBoxStyle.Information)
                                        Return
                                    End If
                                Case ""
                                    _sqlText = "" & GetCellValue(DetailGrid, i, "")
                                    If CInt(_dataGateway.ExecuteScalar(_sqlText)) <> 1 Then
                                        MsgBox("", MsgBoxStyle.Information)
                                        Return
                                    End If
                            End Select
                            ' The guarded block uses the same count-above-1 rule and single-pass j
                            ' loop as the first branch, but has no IsEditAllowed or
                            ' IsSubmitAllowed test.
                            If ActionCombo.Text <> "" Then
                                _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & "" & Val(StatusLabel.Text) & ""
                                If CInt(_dataGateway.ExecuteScalar(_sqlText)) > 1 Then
                                    For j = i To i
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, ""))
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(GetCellValue(DetailGrid, j, "")) & "" & Val(StatusLabel.Text) & "" & ActionCombo.Text & ""
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                    Next
                                End If
                            End If
                        Next
                        _sqlText = "" & Val(StatusLabel.Text)
                        If CInt(_dataGateway.ExecuteScalar(_sqlText)) <> 1 Then
                            MsgBox("", MsgBoxStyle.Information)
                            Return
                        End If
                    End If
            End Select
        End If
        ' With an empty grid the branches above are skipped, and this single check is the only
        ' gate before the writes.
        If GetRowCount(DetailGrid) = 0 Then
            _sqlText = "" & Val(StatusLabel.Text)
            If CInt(_dataGateway.ExecuteScalar(_sqlText)) <> 1 Then
                MsgBox("", MsgBoxStyle.Information)
                Return
            End If
        End If
        ' Reaching here means no check above returned early. The same row count and
        ' ActionCombo2.Text choose the writing branch again.
        If GetRowCount(DetailGrid) > 0 Then
            Select Case ActionCombo2.Text
                Case "", "", ""
                    If GetRowCount(DetailGrid) > 0 Then
                        For i = 0 To GetRowCount(DetailGrid) - 1
                            Dim currentValue As Double = 0
                            _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & "" & Val(StatusLabel.Text)
                            ' Each row's scalar is read first and then written back twice in one
                            ' statement, so the write depends on the value just read. CDbl throws
                            ' on a DBNull result.
                            currentValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                            Select Case ActionCombo.Text
                                Case ""
                                    _sqlText = "" & currentValue & "" & currentValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                    _dataGateway.ExecuteNonQuery(_sqlText)
                                    ' A nested choice on ActionCombo2.Text adds one or two
                                    ' read-then-write pairs. Each write uses the number its own
                                    ' read returned.
                                    Select Case ActionCombo2.Text
                                        Case ""
                                            Dim otherValue As Double = 0
                                            _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                            otherValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                                            _sqlText = "" & otherValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                            _dataGateway.ExecuteNonQuery(_sqlText)
                                        Case ""
                                            Dim firstValue As Double = 0
                                            Dim secondValue As Double = 0
                                            _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                            firstValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                                            _sqlText = "" & firstValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                            _dataGateway.ExecuteNonQuery(_sqlText)
                                            _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                            secondValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                                            _sqlText = "" & secondValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                            _dataGateway.ExecuteNonQuery(_sqlText)
                                    End Select
                                    _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & "" & Val(StatusLabel.Text)
                                    _dataGateway.ExecuteNonQuery(_sqlText)
                                    ' CInt is used here without Val, so the cell must hold a
                                    ' whole-number value. "12" gives 12, while "12abc" throws
                                    ' InvalidCastException where Val would have given 12.
                                    _sqlText = "" & LoadDisplayText(CInt(GetCellValue(DetailGrid, i, ""))) & "" & AppSettings.CurrentId & "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                    _dataGateway.ExecuteNonQuery(_sqlText)
                                Case ""
                                    ' This case concatenates the cell value as it is, not through
                                    ' Val, so its text goes into the statement unchanged.
                                    _sqlText = "" & currentValue & "" & currentValue & "" & GetCellValue(DetailGrid, i, "")
                                    _dataGateway.ExecuteNonQuery(_sqlText)
                                    _sqlText = "" & GetCellValue(DetailGrid, i, "") & "" & Val(StatusLabel.Text)
                                    _dataGateway.ExecuteNonQuery(_sqlText)
                                    _sqlText = "" & LoadDisplayText(CInt(GetCellValue(DetailGrid, i, ""))) & "" & AppSettings.CurrentId & "" & GetCellValue(DetailGrid, i, "") & ""
                                    _dataGateway.ExecuteNonQuery(_sqlText)
                                Case ""
                                    _sqlText = "" & Val(GetCellValue(DetailGrid, i, ""))
                                    _dataGateway.ExecuteNonQuery(_sqlText)
                                    _sqlText = "" & Val(StatusLabel.Text)
                                    _dataGateway.ExecuteNonQuery(_sqlText)
                            End Select
                        Next
                        ' This runs once after all rows and is keyed only by the StatusLabel
                        ' number.
                        _sqlText = "" & Val(StatusLabel.Text)
                        _dataGateway.ExecuteNonQuery(_sqlText)
                    End If
                ' Rows that fail both IsEditAllowed and IsSubmitAllowed get no per-row write here,
                ' but the two statements after the loop still run.
                Case "", "", ""
                    If GetRowCount(DetailGrid) > 0 Then
                        For i = 0 To GetRowCount(DetailGrid) - 1
                            If IsEditAllowed(CInt(Val(GetCellValue(DetailGrid, i, "")))) Then
                                Dim editValue As Double = 0
                                _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & "" & Val(StatusLabel.Text)
                                editValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                                _sqlText = "" & editValue & "" & editValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                _dataGateway.ExecuteNonQuery(_sqlText)
                                Select Case ActionCombo2.Text
                                    Case ""
                                        Dim singleValue As Double = 0
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                        singleValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                                        _sqlText = "" & singleValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                    Case ""
                                        Dim startValue As Double = 0
                                        Dim endValue As Double = 0
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                        startValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                                        _sqlText = "" & startValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                        _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                        endValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                                        _sqlText = "" & endValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                        _dataGateway.ExecuteNonQuery(_sqlText)
                                End Select
                                _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & "" & Val(StatusLabel.Text)
                                _dataGateway.ExecuteNonQuery(_sqlText)
                                ' BuildDetailText gets two Integers read from the row through Val,
                                ' so non-numeric cells reach it as 0.
                                _sqlText = "" & BuildDetailText(CInt(Val(GetCellValue(DetailGrid, i, ""))), CInt(Val(GetCellValue(DetailGrid, i, "")))) & "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                _dataGateway.ExecuteNonQuery(_sqlText)
                            End If
                            If IsSubmitAllowed(CInt(Val(GetCellValue(DetailGrid, i, "")))) Then
                                Dim submitValue As Double = 0
                                _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & "" & Val(StatusLabel.Text)
                                submitValue = CDbl(_dataGateway.ExecuteScalar(_sqlText))
                                _sqlText = "" & submitValue & "" & submitValue & "" & Val(GetCellValue(DetailGrid, i, ""))
                                _dataGateway.ExecuteNonQuery(_sqlText)
                                _sqlText = "" & Val(GetCellValue(DetailGrid, i, "")) & "" & Val(StatusLabel.Text)
                                _dataGateway.ExecuteNonQuery(_sqlText)
                                _sqlText = "" & BuildDetailText(CInt(Val(GetCellValue(DetailGrid, i, ""))), CInt(Val(GetCellValue(DetailGrid, i, "")))) & "" & AppSettings.CurrentId & "" & Val(GetCellValue(DetailGrid, i, "")) & ""
                                _dataGateway.ExecuteNonQuery(_sqlText)
                            End If
                        Next
                        ' QuantityTextBox is read through Val once, after the loop. "2.5" gives
                        ' 2.5 and "2,5" gives 2, since Val stops at the comma.
                        _sqlText = "" & Val(StatusLabel.Text) & "" & Val(QuantityTextBox.Text)
                        _dataGateway.ExecuteNonQuery(_sqlText)
                        _sqlText = "" & Val(StatusLabel.Text)
                        _dataGateway.ExecuteNonQuery(_sqlText)
                    End If
            End Select
        End If
        ' With no rows, only the quantity statement for the listed ActionCombo2 choices and the
        ' final status statement run.
        If GetRowCount(DetailGrid) = 0 Then
            Select Case ActionCombo2.Text
                Case "", "", ""
                    _sqlText = "" & Val(StatusLabel.Text) & "" & Val(QuantityTextBox.Text)
                    _dataGateway.ExecuteNonQuery(_sqlText)
            End Select
            _sqlText = "" & Val(StatusLabel.Text)
            _dataGateway.ExecuteNonQuery(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Brings the form to its browse state. _lookupId takes the CountRecords result, FilterCombo is
    ''' filled and then left with no selection (-1), the date range comes from AppSettings, and the
    ''' grid is loaded with the default filter. Only Add, Cancel, Close and the record grid stay
    ''' enabled; the detail group stays disabled until EnterNewMode or EnterViewMode.
    ''' </summary>
    Public Sub LoadFormData()
        _lookupId = CountRecords("")
        FillComboWithLookup(FilterCombo, "" & AppSettings.CurrentId & "")
        FillComboFromView(CategoryCombo, "" & AppSettings.CurrentId & "")
        SetSelectedIndex(FilterCombo, -1)
        SetEditValue(StartDate, AppSettings.PeriodStart)
        SetEditValue(EndDate, AppSettings.PeriodEnd)
        RefreshGrid(AppSettings.DefaultFilter)
        SetEnabled(AddButton, True)
        SetEnabled(DeleteButton, False)
        SetEnabled(EditButton, False)
        SetEnabled(PrintButton, False)
        SetEnabled(CancelButton, True)
        SetEnabled(CloseButton, True)
        SetEnabled(RecordGrid, True)
        SetEnabled(DetailsGroup, False)
    End Sub

    ''' <summary>
    ''' New mode opens the detail group and both action combos, locks the record grid, and shows
    ''' ListPage while EditPage stays disabled. _editMode = 1 makes CloseForm ask before closing.
    ''' </summary>
    Public Sub EnterNewMode()
        SetEnabled(DetailsGroup, True)
        SetEnabled(ActionCombo2, True)
        SetEnabled(ActionCombo, True)
        SetEnabled(RecordGrid, False)
        SetEnabled(AddButton, False)
        SetEnabled(DeleteButton, False)
        SetEnabled(EditButton, True)
        SetEnabled(PrintButton, False)
        SetEnabled(CancelButton, True)
        SetEnabled(CloseButton, True)
        SetEnabled(DetailTabs, True)
        SetPageEnabled(EditPage, False)
        SelectTabPage(DetailTabs, ListPage)
        SetSelectedIndex(SortCombo, 0)
        FocusControl(ActionCombo2)
        _editMode = 1
    End Sub

    ''' <summary>
    ''' Differs from EnterNewMode in locking both action combos and in enabling and showing
    ''' EditPage; SortCombo is left as it is. _editMode 0 is still not -1, so CloseForm will ask.
    ''' </summary>
    Public Sub EnterViewMode()
        SetEnabled(ActionCombo2, False)
        SetEnabled(ActionCombo, False)
        SetEnabled(DetailsGroup, True)
        SetEnabled(RecordGrid, False)
        SetEnabled(AddButton, False)
        SetEnabled(DeleteButton, False)
        SetEnabled(EditButton, True)
        SetEnabled(PrintButton, False)
        SetEnabled(CancelButton, True)
        SetEnabled(CloseButton, True)
        SetEnabled(DetailTabs, True)
        SetPageEnabled(EditPage, True)
        SelectTabPage(DetailTabs, EditPage)
        FocusControl(ActionCombo2)
        _editMode = 0
    End Sub

    ''' <summary>
    ''' Returns to the browse state: every detail input, both grids' items and the labels are
    ''' cleared, AmountLabel is set to "0" and CategoryCombo is refilled. _editMode = -1 is the
    ''' value CloseForm treats as nothing open.
    ''' </summary>
    Public Sub ResetInputs()
        SetEnabled(DetailsGroup, False)
        SetEnabled(RecordGrid, True)
        SetEnabled(AddButton, True)
        SetEnabled(DeleteButton, False)
        SetEnabled(EditButton, False)
        SetEnabled(PrintButton, False)
        SetEnabled(CancelButton, True)
        SetEnabled(CloseButton, True)
        FocusControl(AddButton)
        ClearText(CodeTextBox)
        ClearText(DescriptionBox)
        ClearText(QuantityTextBox)
        ClearText(ExtraInfoBox)
        ClearText(AddressBox)
        ClearText(ReferenceBox)
        ClearText(NameBox)
        ClearText(EmailBox)
        ClearText(NotesBox)
        ClearItems(GetViewItems(ListGridView))
        ClearItems(GetViewItems(DetailGrid))
        SetSelectedIndex(SortCombo, 0)
        SetLabelText(CodeLabel, "")
        SetLabelText(TitleLabel, "")
        SetLabelText(AmountLabel, CStr(0))
        SetEnabled(DetailTabs, False)
        FillComboFromView(CategoryCombo, "" & AppSettings.CurrentId & "")
        _editMode = -1
    End Sub

    ''' <summary>
    ''' ReloadAndReset and DiscardAndReset do the same thing: reload the grid with the default
    ''' filter, then reset. ResetView resets without reloading, so the grid keeps its current rows.
    ''' </summary>
    Public Sub ReloadAndReset()
        RefreshGrid(AppSettings.DefaultFilter)
        ResetInputs()
    End Sub

    Public Sub DiscardAndReset()
        RefreshGrid(AppSettings.DefaultFilter)
        ResetInputs()
    End Sub

    Public Sub ResetView()
        ResetInputs()
    End Sub

    ''' <summary>
    ''' After ResetInputs _editMode is -1 and the window closes at once. After EnterNewMode (1) or
    ''' EnterViewMode (0) the Yes/No prompt shows, and only Yes closes the window.
    ''' </summary>
    Public Sub CloseForm()
        If _editMode = -1 Then
            CloseWindow(Me)
            Return
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            CloseWindow(Me)
        End If
    End Sub

End Class

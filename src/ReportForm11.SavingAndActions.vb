Partial Public Class ReportForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text goes through Val, so blank or non-numeric input is sent as 0. The same value fills
    ''' two float parameters in InsertRecord and two places in the SaveEditedRows command.
    ''' </summary>
    Friend RateBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Saving runs in a fixed order. It looks up the record id for the selected item, picks the
    ''' entry number and inserts the header through InsertRecord. It then fetches a code into
    ''' _totalLabel and hands the grid rows to the routine chosen by mode and FilterBox. The row
    ''' routines come last because the commands built later in this class read
    ''' Val(_totalLabel.Text).
    ''' </summary>
    Public Sub SaveRecord()
        ' The reset matters because a mode matching neither case leaves the id untouched, and the
        ' zero check below then stops the save.
        _recordId = 0
        Dim periodFilter As String = ""
        ' This text is appended only to the numbering query used when _currentState is 1.
        periodFilter = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
        Dim mode As String = ModeCombo.Text
        Dim firstId As Integer = 0
        Dim secondId As Integer = 0
        ' Both cases fetch the id the same way but swap firstId and secondId. In one case the
        ' caption label is first and the item second, and in the other case it is the reverse.
        ' CInt throws when CaptionLabel holds text that is not numeric.
        Select Case mode
            Case ""
                _commandText = "" & ItemCombo.SelectedValue
                _recordId = CInt(_queryRunner.funcExecuteScalar(_commandText))
                firstId = CInt(CaptionLabel.Text)
                secondId = CInt(ItemCombo.SelectedValue)
            Case ""
                _commandText = "" & ItemCombo.SelectedValue
                _recordId = CInt(_queryRunner.funcExecuteScalar(_commandText))
                firstId = CInt(ItemCombo.SelectedValue)
                secondId = CInt(CaptionLabel.Text)
        End Select

        ' A zero id, whether from the lookup or from an unmatched mode, shows the message and ends
        ' the save before anything is inserted.
        If _recordId = 0 Then
            MsgBox("Invalid DispatchNo", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim entryNo As Integer = 0
        ' State 0 reuses the number already shown in KeyBox, and state 1 computes the next number.
        ' Any other state leaves entryNo at 0.
        Select Case _currentState
            Case 0
                entryNo = CInt(Val(KeyBox.Text))
            Case 1
                ' The query takes the largest existing id, cast to an integer, whose text starts
                ' with the record id, and the next line adds one. For example, record id 12 with
                ' existing ids 1204 and 1205 gives entry number 1206.
                _commandText = "Select max(cast(PurOrdId as int)) from T_PurOrdHdr where PurOrdId like '" & _recordId & "%'" & periodFilter & "" & AppSettings.BranchId
                ' Convert.ToString turns a missing value into empty text and Val turns that into
                ' 0, so with no matching id the first entry number is 1.
                entryNo = CInt(Val(Convert.ToString(_queryRunner.funcExecuteScalar(_commandText))))
                entryNo = entryNo + 1
        End Select
        ' The header is inserted before the code lookup and the row routines, so those steps run
        ' only after the insert has been sent.
        InsertRecord(_recordId, firstId, secondId, entryNo)

        ' The result is stored in _totalLabel. The delete, cancel, clear, release, edit and
        ' posting commands in this class all read it through Val, so it has to be set before any
        ' of them run.
        _commandText = "Select dbo.UniqueLRCode(" & _recordId & "," & AppSettings.BranchId & "" & My.Computer.Name & "" & AppSettings.UserName & ""
        _totalLabel.Text = CStr(_queryRunner.funcExecuteScalar(_commandText))

        ' The row routine is picked by mode first and then by FilterBox. A FilterBox value
        ' matching no inner case saves the header only.
        Select Case ModeCombo.Text
            Case ""
                Select Case FilterBox.Text
                    Case ""
                        InsertPendingRows()
                    Case ""
                        UpdateGridRows()
                End Select
            Case ""
                Select Case FilterBox.Text
                    Case ""
                        ProcessApprovedRows()
                    Case "", "", ""
                        ProcessRejectedRows()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' All parameters are added after funcSetCommand names the stored procedure, and
    ''' funcExecuteProcedure runs last, so any new parameter has to be added between those two
    ''' calls.
    ''' </summary>
    Public Sub InsertRecord(recordId As Integer, firstId As Integer, secondId As Integer, entryNo As Integer)
        _queryRunner.funcSetCommand("", CommandKind.StoredProcedure)
        _queryRunner.funcAddParameter("", SqlDataType.DateTime, EntryDatePicker.Text, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.DateTime, EntryDatePicker.Text, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.int, recordId, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.int, entryNo, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' RateBox fills two float parameters, and a blank box sends 0 to both.
        _queryRunner.funcAddParameter("", SqlDataType.float, Val(RateBox.Text), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.int, firstId, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.float, Val(RateBox.Text), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.int, secondId, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, Trim(ReferenceTextBox.Text), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, Trim(CodeBox2.Text), ParamDirection.Input, True)
        ' entryNo is passed twice, once earlier as an int and here again as varchar.
        _queryRunner.funcAddParameter("", SqlDataType.varchar, entryNo, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, CategoryCombo.Text, ParamDirection.Input, True)
        ' Amount and CodeBox go in as floats through Val. RemainingBox, which holds their
        ' difference, is not sent.
        _queryRunner.funcAddParameter("", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.float, Val(CodeBox.Text), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, 0, ParamDirection.Input, True)
        ' Quantity and count go to int parameters through Val, so empty boxes send 0.
        _queryRunner.funcAddParameter("", SqlDataType.int, Val(QuantityBox.Text), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, NotesBox.Text, ParamDirection.Input, True)
        ' The approval setting decides the final pair. One branch sends the entry date, and the
        ' other sends DBNull.Value in its place.
        If AppSettings.ApprovalMode = "" Then
            _queryRunner.funcAddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            _queryRunner.funcAddParameter("", SqlDataType.DateTime, EntryDatePicker.Text, ParamDirection.Input, True)
        Else
            _queryRunner.funcAddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            _queryRunner.funcAddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _queryRunner.funcAddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The time stamp is the current local time, passed as formatted text rather than as a
        ' DateTime value.
        _queryRunner.funcAddParameter("", SqlDataType.DateTime, DateTime.Now.ToString(""), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, Trim(FromBox.Text), ParamDirection.Input, True)
        ' An unchecked DatePicker sends an empty string instead of its text.
        If DatePicker.Checked Then
            _queryRunner.funcAddParameter("", SqlDataType.varchar, DatePicker.Text, ParamDirection.Input, True)
        Else
            _queryRunner.funcAddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        End If
        _queryRunner.funcAddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, FilterBox.Text, ParamDirection.Input, True)
        ' TotalLabel holds what RecalculateTotals left: the amount minus the summed grid column.
        ' The stored total matches the grids only if that ran after the last grid change.
        _queryRunner.funcAddParameter("", SqlDataType.float, Val(TotalLabel.Text), ParamDirection.Input, True)
        _queryRunner.funcAddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _queryRunner.funcExecuteProcedure()
    End Sub

    ''' <summary>
    ''' This method updates the saved header with one text command, then passes the grid rows to the
    ''' same routines SaveRecord uses. Numeric fields go through Val, so blanks are written as 0.
    ''' Single quotes in the free-text fields are doubled so the text stays inside its quoted
    ''' literal, e.g. it's becomes it''s.
    ''' </summary>
    Public Sub SaveEditedRows()
        _commandText = "" & Val(RateBox.Text) & "" & Val(RateBox.Text) & "" & Val(AmountTextBox.Text) & "" & Val(CodeBox.Text) & "" & Val(TotalLabel.Text) & _
            "" & Format(EntryDatePicker.Value, "") & "" & Format(EntryDatePicker.Value, "") & "" & Replace(Trim(ReferenceTextBox.Text), "'", "''") & _
            "" & Replace(Trim(CodeBox2.Text), "'", "''") & "" & Replace(Trim(FromBox.Text), "'", "''") & "" & IIf(DatePicker.Checked, DatePicker.Text, "") & "" & "" & Val(_totalLabel.Text) & ""
        ' The header update runs even when the items grid is empty. Only the row routines are
        ' skipped.
        _queryRunner.funcExecute(_commandText)
        If ItemsGridView.RowCount <= 0 Then
            Exit Sub
        End If
        ' Unlike SaveRecord, the inner choice reads a cell of the focused summary row rather than
        ' FilterBox.
        Select Case ModeCombo.Text
            Case ""
                Select Case _summaryGridView.GetFocusedRowCellValue("")
                    Case ""
                        InsertPendingRows()
                    Case ""
                        UpdateGridRows()
                End Select
            Case ""
                Select Case _summaryGridView.GetFocusedRowCellValue("")
                    Case ""
                        ProcessApprovedRows()
                    Case "", "", ""
                        ProcessRejectedRows()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' On Yes, two commands are built from the focused detail row's cells, and the second also
    ''' carries Val(_totalLabel.Text) and FilterBox's text. On No nothing is sent. HandleDeleteKey
    ''' chooses between this method and its three siblings by FilterBox and mode, and it deletes the
    ''' grid row afterwards whatever the answer.
    ''' </summary>
    Public Sub DeleteSelected()
        If MsgBox("Are U Sure Want To Delete", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _commandText = "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("")
            _queryRunner.funcExecute(_commandText)
            _commandText = "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("") & _
                "" & Val(_totalLabel.Text) & "" & FilterBox.Text & ""
            _queryRunner.funcExecute(_commandText)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same two-command pattern as DeleteSelected with a different prompt. The
    ''' commands are built only after Yes.
    ''' </summary>
    Public Sub CancelSelected()
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _commandText = "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("")
            _queryRunner.funcExecute(_commandText)
            _commandText = "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("") & _
                "" & Val(_totalLabel.Text) & "" & FilterBox.Text & ""
            _queryRunner.funcExecute(_commandText)
        End If
    End Sub

    ''' <summary>
    ''' The prompt and commands follow DeleteSelected. HandleDeleteKey decides from FilterBox which
    ''' of the four methods runs.
    ''' </summary>
    Public Sub ClearSelected()
        If MsgBox("Are U Sure Want To Delete", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _commandText = "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("")
            _queryRunner.funcExecute(_commandText)
            _commandText = "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("") & _
                "" & Val(_totalLabel.Text) & "" & FilterBox.Text & ""
            _queryRunner.funcExecute(_commandText)
        End If
    End Sub

    ''' <summary>
    ''' This uses the same confirm-then-two-commands pattern. Choosing No sends nothing, though the
    ''' caller still removes the row from the grid.
    ''' </summary>
    Public Sub ReleaseSelected()
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _commandText = "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("")
            _queryRunner.funcExecute(_commandText)
            _commandText = "" & DetailGridView.GetFocusedDataRow().Item("") & "" & DetailGridView.GetFocusedDataRow().Item("") & _
                "" & Val(_totalLabel.Text) & "" & FilterBox.Text & ""
            _queryRunner.funcExecute(_commandText)
        End If
    End Sub

    ''' <summary>
    ''' Posting runs in two passes over the detail rows. In the first pass, checks must each return
    ''' 1. The first check that does not shows a message and exits, which skips later rows and the
    ''' whole second pass, while commands already run for earlier rows stay done. The second pass
    ''' writes per-row values and closing commands keyed by Val(_totalLabel.Text). With no detail
    ''' rows, only the header check and the closing commands run.
    ''' </summary>
    Public Sub PostSelectedRows()
        If DetailGridView.RowCount > 0 Then
            Select Case ModeCombo.Text
                Case ""
                    If DetailGridView.RowCount > 0 Then
                        For i As Integer = 0 To DetailGridView.RowCount - 1
                            ' The pending-items block and the discount block are tested
                            ' separately, so one row can go through both.
                            If HasPendingItems(CInt(Val(DetailGridView.GetRowCellValue(i, "")))) Then
                                _commandText = "" & AppSettings.BranchId & "" & DetailGridView.GetRowCellValue(i, "")
                                ' The scalar result must equal 1 exactly, so 0, 2 or more all
                                ' fail. CInt throws if the result is DBNull.
                                If CInt(_queryRunner.funcExecuteScalar(_commandText)) <> 1 Then
                                    MsgBox("", MsgBoxStyle.Information)
                                    Exit Sub
                                End If
                                _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                                ' A count above 1 reruns both commands for every detail row, not
                                ' only row i. If three rows reach this point, each row's pair of
                                ' commands is sent three times.
                                If CInt(_queryRunner.funcExecuteScalar(_commandText)) > 1 Then
                                    For j As Integer = 0 To DetailGridView.RowCount - 1
                                        _commandText = "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "")
                                        _queryRunner.funcExecute(_commandText)
                                        _commandText = "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "") & _
                                            "" & Val(_totalLabel.Text) & "" & FilterBox.Text & ""
                                        _queryRunner.funcExecute(_commandText)
                                    Next
                                End If
                            End If
                            If HasDiscounts(CInt(Val(DetailGridView.GetRowCellValue(i, "")))) Then
                                _commandText = "" & AppSettings.BranchId & "" & DetailGridView.GetRowCellValue(i, "")
                                If CInt(_queryRunner.funcExecuteScalar(_commandText)) <> 1 Then
                                    MsgBox("", MsgBoxStyle.Information)
                                    Exit Sub
                                End If
                                ' A row with discounts has to pass two checks against 1, one more
                                ' than a row with pending items.
                                _commandText = "" & AppSettings.BranchId & "" & DetailGridView.GetRowCellValue(i, "") & ""
                                If CInt(_queryRunner.funcExecuteScalar(_commandText)) <> 1 Then
                                    MsgBox("", MsgBoxStyle.Information)
                                    Exit Sub
                                End If
                                _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                                If CInt(_queryRunner.funcExecuteScalar(_commandText)) > 1 Then
                                    For j As Integer = 0 To DetailGridView.RowCount - 1
                                        _commandText = "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "")
                                        _queryRunner.funcExecute(_commandText)
                                        _commandText = "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "") & _
                                            "" & Val(_totalLabel.Text) & "" & FilterBox.Text & ""
                                        _queryRunner.funcExecute(_commandText)
                                    Next
                                End If
                            End If
                            ' In this case the header check sits inside the row loop, so it runs
                            ' once per row. In the other case it runs once after the loop.
                            _commandText = "" & Val(_totalLabel.Text)
                            If CInt(_queryRunner.funcExecuteScalar(_commandText)) <> 1 Then
                                MsgBox("", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                        Next
                    End If
                Case ""
                    If DetailGridView.RowCount > 0 Then
                        For i As Integer = 0 To DetailGridView.RowCount - 1
                            ' A FilterBox value matching neither case skips the per-row check but
                            ' still reaches the count query below.
                            Select Case FilterBox.Text
                                Case ""
                                    _commandText = "" & DetailGridView.GetRowCellValue(i, "")
                                    If CInt(_queryRunner.funcExecuteScalar(_commandText)) <> 1 Then
                                        MsgBox("", MsgBoxStyle.Information)
                                        Exit Sub
                                    End If
                                Case ""
                                    _commandText = "" & DetailGridView.GetRowCellValue(i, "")
                                    If CInt(_queryRunner.funcExecuteScalar(_commandText)) <> 1 Then
                                        MsgBox("", MsgBoxStyle.Information)
                                        Exit Sub
                                    End If
                            End Select
                            _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text) & ""
                            If CInt(_queryRunner.funcExecuteScalar(_commandText)) > 1 Then
                                For j As Integer = 0 To DetailGridView.RowCount - 1
                                    _commandText = "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "")
                                    _queryRunner.funcExecute(_commandText)
                                    _commandText = "" & DetailGridView.GetRowCellValue(j, "") & "" & DetailGridView.GetRowCellValue(j, "") & _
                                        "" & Val(_totalLabel.Text) & "" & FilterBox.Text & ""
                                    _queryRunner.funcExecute(_commandText)
                                Next
                            End If
                        Next
                        _commandText = "" & Val(_totalLabel.Text)
                        If CInt(_queryRunner.funcExecuteScalar(_commandText)) <> 1 Then
                            MsgBox("", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    End If
            End Select
        End If

        ' With an empty grid the first pass is skipped, so this header check is the only
        ' validation before the closing commands.
        If DetailGridView.RowCount = 0 Then
            _commandText = "" & Val(_totalLabel.Text)
            If CInt(_queryRunner.funcExecuteScalar(_commandText)) <> 1 Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        ' The second pass repeats the mode switch. By this point every check in the first pass has
        ' returned 1.
        If DetailGridView.RowCount > 0 Then
            Select Case ModeCombo.Text
                Case ""
                    If DetailGridView.RowCount > 0 Then
                        For i As Integer = 0 To DetailGridView.RowCount - 1
                            Dim rowTotal As Double = 0
                            _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                            ' CDbl throws if the scalar result is DBNull or non-numeric text,
                            ' which stops posting after earlier rows were already written.
                            rowTotal = CDbl(_queryRunner.funcExecuteScalar(_commandText))
                            ' The value read for the row is written twice into the first command.
                            ' A FilterBox value matching neither case still reads it but sends
                            ' nothing for that row.
                            Select Case FilterBox.Text
                                Case ""
                                    _commandText = "" & rowTotal & "" & rowTotal & "" & DetailGridView.GetRowCellValue(i, "")
                                    _queryRunner.funcExecute(_commandText)
                                    _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                                    _queryRunner.funcExecute(_commandText)
                                    _commandText = "" & BuildSummaryText(CInt(DetailGridView.GetRowCellValue(i, ""))) & "" & AppSettings.BranchId & "" & _
                                        DetailGridView.GetRowCellValue(i, "") & ""
                                    _queryRunner.funcExecute(_commandText)
                                Case ""
                                    _commandText = "" & rowTotal & "" & rowTotal & "" & DetailGridView.GetRowCellValue(i, "")
                                    _queryRunner.funcExecute(_commandText)
                                    _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                                    _queryRunner.funcExecute(_commandText)
                                    _commandText = "" & BuildSummaryText(CInt(DetailGridView.GetRowCellValue(i, ""))) & "" & AppSettings.BranchId & "" & _
                                        DetailGridView.GetRowCellValue(i, "") & ""
                                    _queryRunner.funcExecute(_commandText)
                            End Select
                        Next
                        ' This closing command runs once after all rows. In the other mode, the
                        ' matching commands run inside the loop.
                        _commandText = "" & Val(_totalLabel.Text)
                        _queryRunner.funcExecute(_commandText)
                    End If
                Case ""
                    If DetailGridView.RowCount > 0 Then
                        For i As Integer = 0 To DetailGridView.RowCount - 1
                            ' As in the first pass, a row can take the pending branch, the
                            ' discount branch, both or neither.
                            If HasPendingItems(CInt(Val(DetailGridView.GetRowCellValue(i, "")))) Then
                                Dim pendingTotal As Double = 0
                                _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                                pendingTotal = CDbl(_queryRunner.funcExecuteScalar(_commandText))
                                _commandText = "" & pendingTotal & "" & pendingTotal & "" & DetailGridView.GetRowCellValue(i, "")
                                _queryRunner.funcExecute(_commandText)
                                _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                                _queryRunner.funcExecute(_commandText)
                                _commandText = "" & BuildDetailText(CInt(Val(DetailGridView.GetRowCellValue(i, ""))), CInt(Val(DetailGridView.GetRowCellValue(i, "")))) & "" & _
                                    DetailGridView.GetRowCellValue(i, "") & ""
                                _queryRunner.funcExecute(_commandText)
                            End If
                            If HasDiscounts(CInt(Val(DetailGridView.GetRowCellValue(i, "")))) Then
                                Dim discountTotal As Double = 0
                                _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                                discountTotal = CDbl(_queryRunner.funcExecuteScalar(_commandText))
                                _commandText = "" & discountTotal & "" & discountTotal & "" & DetailGridView.GetRowCellValue(i, "")
                                _queryRunner.funcExecute(_commandText)
                                _commandText = "" & DetailGridView.GetRowCellValue(i, "") & "" & Val(_totalLabel.Text)
                                _queryRunner.funcExecute(_commandText)
                                _commandText = "" & BuildDetailText(CInt(Val(DetailGridView.GetRowCellValue(i, ""))), CInt(Val(DetailGridView.GetRowCellValue(i, "")))) & "" & _
                                    AppSettings.BranchId & "" & DetailGridView.GetRowCellValue(i, "") & ""
                                _queryRunner.funcExecute(_commandText)
                            End If
                            ' These two commands run for every row whether or not either branch
                            ' above applied, so the total-keyed command is sent once per row.
                            _commandText = "" & Val(_totalLabel.Text) & "" & Val(QuantityBox.Text)
                            _queryRunner.funcExecute(_commandText)
                            _commandText = "" & Val(_totalLabel.Text)
                            _queryRunner.funcExecute(_commandText)
                        Next
                    End If
            End Select
        End If

        ' With no detail rows, the quantity command is sent only for the matching mode. One
        ' command keyed by Val(_totalLabel.Text) then follows for every mode.
        If DetailGridView.RowCount = 0 Then
            If ModeCombo.Text = "" Then
                _commandText = "" & Val(_totalLabel.Text) & "" & Val(QuantityBox.Text)
                _queryRunner.funcExecute(_commandText)
            End If
            _commandText = "" & Val(_totalLabel.Text)
            _queryRunner.funcExecute(_commandText)
        End If
    End Sub
End Class

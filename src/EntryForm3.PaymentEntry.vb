' Handles payment entry on the form: checks the account, amount and database balance before saving
' an entry, and keeps a grid of line items whose checked rows feed the subtotal, total and
' selection labels. Line items come from a query into GridHistory, either replacing the grid (edit
' mode 1) or appending to it. Every database call reads the shared _commandText field, so each
' query string is built immediately before the call that uses it. The total is always computed as
' subtotal + extra charge + tax + TxtTotal, in the three places that rebuild it. Print handlers
' pass the rounded amount label as an integer id.
Imports System.ComponentModel

Partial Class EntryForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Extra charge added into the total. Val of empty or non-numeric text yields 0, so a blank box
    ''' adds nothing.
    ''' </summary>
    Friend _extraChargeBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Set to the number of checked rows whenever the summary is rebuilt.
    ''' </summary>
    Friend _selectedCountLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Set to GridHistory.Rows.Count after each load or append.
    ''' </summary>
    Friend _rowCountLabel As System.Windows.Forms.Label
    Friend _selectedAmountLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' Guards run in order, and each failed check shows a message, focuses the offending control
    ''' and returns before anything is written. Val("abc") is 0, so non-numeric amounts stop at the
    ''' amount check.
    ''' </summary>
    Private Sub SaveRecord(sender As Object, e As EventArgs)
        If CboAccount.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            CboAccount.Focus()
            Return
        End If
        If Val(AmountBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            AmountBox.Focus()
            Return
        End If
        If CboAccount.SelectedIndex = -1 And Val(AmountBox.Text) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            CboAccount.Focus()
            Return
        End If
        ' Reads the current balance for the rounded amount id into _balanceBox before the
        ' comparison below. For example, amount 150 against balance 100 is rejected when the check
        ' mode matches.
        _commandText = "" & Val(LblRoundAmount.Text)
        _balanceBox.Text = _database.ExecuteScalar(_commandText)
        If AppSettings.PaymentCheckMode = "" AndAlso Val(AmountBox.Text) > Val(_balanceBox.Text) Then
            MsgBox("", MsgBoxStyle.Information)
            AmountBox.Focus()
            Return
        End If
        Dim dateFilter As String = ""
        ' Date range text built from FromDate and ToDate and handed to SaveEntry.
        dateFilter = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
        Dim recordId As Integer = 0
        ' recordId stays 0 when _typeCombo.Text matches no case, and the zero check below then
        ' stops the save.
        Select Case _typeCombo.Text
            Case ""
                recordId = GetRecordIdByCode("")
            Case ""
                recordId = GetRecordIdByCode("")
            Case ""
                recordId = GetRecordIdByCode("")
        End Select
        If recordId = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        ' CInt rounds to the nearest integer with ties to even, so 2.5 becomes 2. After saving,
        ' the form is reset and then the record list is reloaded.
        SaveEntry(CInt(Val(LblRoundAmount.Text)), recordId, NameBox.Text, dateFilter, DtpPaymentDate.Text)
        MsgBox("", MsgBoxStyle.Information)
        ResetFormState()
        LoadRecords(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' Runs only in edit mode 1, with a positive amount that differs from the total, and only on
    ''' Yes (No is the default button). TxtTotal is zeroed to get the base total, then set to amount
    ''' minus that total so the final total equals the amount. Example: subtotal 90, extra 5, tax 5,
    ''' amount 120 gives a base total of 100, TxtTotal 20, total 120, balance 120 minus paid.
    ''' </summary>
    Private Sub RecalculateTotalsOnPrompt(sender As Object, e As EventArgs)
        If _editMode = 1 AndAlso (Val(AmountBox.Text) > 0 And Not (Val(AmountBox.Text) = Val(_totalBox.Text))) AndAlso MessageBox.Show("", "", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            TxtTotal.Text = 0
            _totalBox.Text = Format(Val(_subtotalBox.Text) + Val(_extraChargeBox.Text) + Val(TxtTax.Text) + Val(TxtTotal.Text), "")
            _balanceBox.Text = Val(_totalBox.Text) - Val(_paidBox.Text)
            TxtTotal.Text = Val(AmountBox.Text) - Val(_totalBox.Text)
            _totalBox.Text = Format(Val(_subtotalBox.Text) + Val(_extraChargeBox.Text) + Val(TxtTax.Text) + Val(TxtTotal.Text), "")
            _balanceBox.Text = Val(_totalBox.Text) - Val(_paidBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the grid contents, so row i of the result always lands in grid row i. Each row
    ''' starts with a zero cell and an unchecked Boolean cell. Then come copied columns, two
    ''' formatted columns, two zeroed cells, a product chosen by CboCustomer.Text, and a derived
    ''' value.
    ''' </summary>
    Public Sub LoadLineItems()
        Dim ds As DataSet = New DataSet()
        ' Keyed on Val of LblAmount.
        _commandText = "" & Val(LblAmount.Text) & ""
        _database.FillDataSet(_commandText, ds)
        GridHistory.Rows.Clear()
        ' An empty result skips the loop, leaving the grid empty and the count label at 0.
        ' Tables(0) must exist after FillDataSet.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            GridHistory.Rows.Add()
            GridHistory.Rows(i).Cells("").Value = 0
            GridHistory.Rows(i).Cells("").Value = False
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(i).Cells("").Value = Format(ds.Tables(0).Rows(i).Item(""), "")
            GridHistory.Rows(i).Cells("").Value = Format(ds.Tables(0).Rows(i).Item(""), "")
            GridHistory.Rows(i).Cells("").Value = 0
            GridHistory.Rows(i).Cells("").Value = 0
            Select Case CboCustomer.Text
                Case ""
                    ' CDbl throws InvalidCastException on a DBNull or non-numeric cell value.
                    GridHistory.Rows(i).Cells("").Value = Format(CDbl(GridHistory.Rows(i).Cells("").Value) * CDbl(GridHistory.Rows(i).Cells("").Value), "")
                Case ""
                    GridHistory.Rows(i).Cells("").Value = Format(CDbl(GridHistory.Rows(i).Cells("").Value) * CDbl(GridHistory.Rows(i).Cells("").Value), "")
            End Select
            ' Derived cell is the first value plus the second minus the third, formatted.
            GridHistory.Rows(i).Cells("").Value = Format(CDbl(GridHistory.Rows(i).Cells("").Value) + CDbl(GridHistory.Rows(i).Cells("").Value) - CDbl(GridHistory.Rows(i).Cells("").Value), "")
        Next
        GridHistory.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        GridHistory.Focus()
        If GridHistory.Rows.Count > 0 Then
            GridHistory.Rows(0).Cells("").Selected = True
        End If
        ' An Integer assigned to Text relies on implicit conversion.
        _rowCountLabel.Text = GridHistory.Rows.Count
    End Sub

    ''' <summary>
    ''' Appends without clearing. rowIndex starts at the current row count, so with 3 existing rows
    ''' the new rows are written at 3, 4 and so on, and each Rows.Add keeps it in step.
    ''' </summary>
    Public Sub LoadNewLineItems()
        Dim ds As DataSet = New DataSet()
        _commandText = "" & Val(LblAmount.Text) & ""
        _database.FillDataSet(_commandText, ds)
        Dim rowIndex As Integer = GridHistory.Rows.Count - 1
        rowIndex += 1
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            GridHistory.Rows.Add()
            GridHistory.Rows(rowIndex).Cells("").Value = 0
            GridHistory.Rows(rowIndex).Cells("").Value = False
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = ds.Tables(0).Rows(i).Item("")
            GridHistory.Rows(rowIndex).Cells("").Value = Format(ds.Tables(0).Rows(i).Item(""), "")
            GridHistory.Rows(rowIndex).Cells("").Value = Format(ds.Tables(0).Rows(i).Item(""), "")
            GridHistory.Rows(rowIndex).Cells("").Value = 0
            GridHistory.Rows(rowIndex).Cells("").Value = 0
            Select Case CboCustomer.Text
                Case ""
                    GridHistory.Rows(rowIndex).Cells("").Value = Format(CDbl(GridHistory.Rows(rowIndex).Cells("").Value) * CDbl(GridHistory.Rows(rowIndex).Cells("").Value), "")
                Case ""
                    GridHistory.Rows(rowIndex).Cells("").Value = Format(CDbl(GridHistory.Rows(rowIndex).Cells("").Value) * CDbl(GridHistory.Rows(rowIndex).Cells("").Value), "")
            End Select
            GridHistory.Rows(rowIndex).Cells("").Value = Format(CDbl(GridHistory.Rows(rowIndex).Cells("").Value) + CDbl(GridHistory.Rows(rowIndex).Cells("").Value) - CDbl(GridHistory.Rows(rowIndex).Cells("").Value), "")
            ' Advances with each added row. The loop counter i indexes only the dataset.
            rowIndex += 1
        Next
        GridHistory.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        GridHistory.Focus()
        If GridHistory.Rows.Count > 0 Then
            ' Selects the first cell of the whole grid, not of the first appended row.
            GridHistory.Rows(0).Cells("").Selected = True
        End If
        _rowCountLabel.Text = GridHistory.Rows.Count
    End Sub

    ''' <summary>
    ''' Acts only on right clicks over data rows; header clicks give RowIndex -1. It selects the
    ''' clicked cell and attaches the menu, which stays attached after the click.
    ''' </summary>
    Private Sub ShowGridContextMenu(sender As Object, e As DataGridViewCellMouseEventArgs)
        If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 Then
            GridItems(e.ColumnIndex, e.RowIndex).Selected = True
            GridItems.ContextMenuStrip = _gridContextMenu
        End If
    End Sub

    ''' <summary>
    ''' PostCredit and PostDebit differ only in the second Boolean passed to PrintCrystalReport.
    ''' </summary>
    Private Sub PostCredit(sender As Object, e As EventArgs)
        PrintCrystalReport(CInt(Val(LblRoundAmount.Text)), True, True, AppSettings.ReceiptReport)
    End Sub

    Private Sub PostDebit(sender As Object, e As EventArgs)
        PrintCrystalReport(CInt(Val(LblRoundAmount.Text)), False, True, AppSettings.ReceiptReport)
    End Sub

    ''' <summary>
    ''' Needs exactly one selected row in GridItems, but the lookup is keyed on LblRoundAmount
    ''' rather than that row. Zero matches shows a message, one match runs three statements built
    ''' from the found row, and more than one match hits no case, so nothing is deleted and nothing
    ''' is shown.
    ''' </summary>
    Private Sub DeleteRecordClick(sender As Object, e As EventArgs)
        If GridItems.SelectedRows.Count <> 1 Then
            Return
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim ds As DataSet = New DataSet()
            _commandText = "" & Val(LblRoundAmount.Text) & ""
            _database.FillDataSet(_commandText, ds)
            Select Case ds.Tables(0).Rows.Count
                Case 0
                    MsgBox("", MsgBoxStyle.Information)
                Case 1
                    _commandText = CStr("" & ds.Tables(0).Rows(0).Item("") & "" & ds.Tables(0).Rows(0).Item("") & "" & Val(LblRoundAmount.Text))
                    _database.ExecuteNonQuery(_commandText)
                    _commandText = CStr("" & ds.Tables(0).Rows(0).Item(""))
                    _database.ExecuteNonQuery(_commandText)
                    _commandText = CStr("" & ds.Tables(0).Rows(0).Item(""))
                    _database.ExecuteNonQuery(_commandText)
                    MsgBox("", MsgBoxStyle.Information)
                    LoadRecords(AppSettings.DefaultFilter)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' An empty summary label only shows a message and leaves both status labels unchanged.
    ''' Otherwise the statuses depend on whether the label equals the current user. e.Cancel is
    ''' never set, so validation always lets focus move on.
    ''' </summary>
    Private Sub ValidateReference(sender As Object, e As CancelEventArgs)
        If _summaryLabel.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
        ElseIf AppSettings.CurrentUser = _summaryLabel.Text Then
            _statusLabel.Text = ""
            LblStatus.Text = ""
        Else
            _statusLabel.Text = ""
            LblStatus.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Needs a customer selection. Edit mode 1 reloads the grid from scratch, and any other mode
    ''' appends to it.
    ''' </summary>
    Private Sub RefreshClick(sender As Object, e As EventArgs)
        If CboCustomer.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            CboCustomer.Focus()
            Return
        End If
        If _editMode = 1 Then
            LoadLineItems()
        Else
            LoadNewLineItems()
        End If
    End Sub

    ''' <summary>
    ''' If the clicked column matches and the user confirms, copies a value from the current row
    ''' into every row whose key cell equals the current row's. The summary is then rebuilt like
    ''' RecalculateSummary, except that the derived cell is recomputed for each checked row before
    ''' it is summed.
    ''' </summary>
    Private Sub LineItemCellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim selectedCount As Integer
        Dim selectedAmount As Double
        Dim subtotal As Double
        If GridHistory.Columns(GridHistory.CurrentCell.ColumnIndex).Name = "" AndAlso MsgBox("" & GridHistory.CurrentRow.Cells("").Value & "", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For j As Integer = 0 To GridHistory.Rows.Count - 1
                If GridHistory.Rows(j).Cells("").Value = GridHistory.CurrentRow.Cells("").Value Then
                    GridHistory.Rows(j).Cells("").Value = GridHistory.CurrentRow.Cells("").Value
                End If
            Next
        End If
        _subtotalBox.Clear()
        selectedCount = 0
        selectedAmount = 0
        subtotal = 0
        For k As Integer = 0 To GridHistory.Rows.Count - 1
            ' Compares an Object cell to True through late binding.
            If GridHistory.Rows(k).Cells("").Value = True Then
                GridHistory.Rows(k).Cells("").Value = Format(CDbl(GridHistory.Rows(k).Cells("").Value) + CDbl(GridHistory.Rows(k).Cells("").Value) - CDbl(GridHistory.Rows(k).Cells("").Value), "")
                subtotal += CDbl(GridHistory.Rows(k).Cells("").Value)
                selectedCount += 1
                ' When CboCustomer.Text matches no case, checked rows add nothing to the selected
                ' amount.
                Select Case CboCustomer.Text
                    Case ""
                        selectedAmount += CDbl(GridHistory.Rows(k).Cells("").Value)
                    Case ""
                        selectedAmount += CDbl(GridHistory.Rows(k).Cells("").Value)
                End Select
            End If
        Next
        _subtotalBox.Text = Format(subtotal, "")
        ' Same total formula as RecalculateSummary and RecalculateTotalsOnPrompt; all three must
        ' stay in step.
        _totalBox.Text = Format(Val(_subtotalBox.Text) + Val(_extraChargeBox.Text) + Val(TxtTax.Text) + Val(TxtTotal.Text), "")
        _selectedCountLabel.Text = selectedCount
        _selectedAmountLabel.Text = Format(selectedAmount, "")
    End Sub

    ''' <summary>
    ''' PostPayment and PostRefund differ only in the second Boolean passed to PrintReportDirect.
    ''' </summary>
    Private Sub PostPayment(sender As Object, e As EventArgs)
        PrintReportDirect(CInt(Val(LblRoundAmount.Text)), True, True, AppSettings.PaymentReport)
    End Sub

    Private Sub PostRefund(sender As Object, e As EventArgs)
        PrintReportDirect(CInt(Val(LblRoundAmount.Text)), False, True, AppSettings.PaymentReport)
    End Sub

    ''' <summary>
    ''' SelectAllRows and ClearAllRows set one Boolean cell on every row, then rebuild the summary
    ''' so the labels match the new checks.
    ''' </summary>
    Private Sub SelectAllRows(sender As Object, e As EventArgs)
        For i As Integer = 0 To GridHistory.Rows.Count - 1
            GridHistory.Rows(i).Cells("").Value = True
        Next
        RecalculateSummary()
    End Sub

    Private Sub ClearAllRows(sender As Object, e As EventArgs)
        For i As Integer = 0 To GridHistory.Rows.Count - 1
            GridHistory.Rows(i).Cells("").Value = False
        Next
        RecalculateSummary()
    End Sub

    ''' <summary>
    ''' Sums checked rows only. Example: two checked rows with values 40 and 60 give subtotal 100
    ''' and count 2, and with extra charge 5 and zero tax and TxtTotal, the total is 105. It is safe
    ''' to call on an empty grid, which gives all zeros.
    ''' </summary>
    Public Sub RecalculateSummary()
        Dim selectedCount As Integer = 0
        Dim selectedAmount As Double = 0
        Dim subtotal As Double = 0
        For i As Integer = 0 To GridHistory.Rows.Count - 1
            If GridHistory.Rows(i).Cells("").Value = True Then
                subtotal += CDbl(GridHistory.Rows(i).Cells("").Value)
                selectedCount += 1
                Select Case CboCustomer.Text
                    Case ""
                        selectedAmount += CDbl(GridHistory.Rows(i).Cells("").Value)
                    Case ""
                        selectedAmount += CDbl(GridHistory.Rows(i).Cells("").Value)
                End Select
            End If
        Next
        _subtotalBox.Text = Format(subtotal, "")
        _totalBox.Text = Format(Val(_subtotalBox.Text) + Val(_extraChargeBox.Text) + Val(TxtTax.Text) + Val(TxtTotal.Text), "")
        _selectedCountLabel.Text = selectedCount
        _selectedAmountLabel.Text = Format(selectedAmount, "")
    End Sub

    ''' <summary>
    ''' Calls the same routine that ConfirmClose runs after a Yes.
    ''' </summary>
    Private Sub CloseClick(sender As Object, e As EventArgs)
        ShowStatusMessage()
    End Sub

    ''' <summary>
    ''' Calls ShowStatusMessage only on Yes. e.Cancel is untouched, so the cancelable event
    ''' continues whichever answer is given.
    ''' </summary>
    Private Sub ConfirmClose(sender As Object, e As CancelEventArgs)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ShowStatusMessage()
        End If
    End Sub

    ''' <summary>
    ''' Only F5 acts. The note is trimmed and single quotes are doubled for the SQL literal, so it's
    ''' becomes it''s, and it is stored against the rounded amount id before the form is reset.
    ''' </summary>
    Private Sub HandleRefreshKey(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            _commandText = "" & Replace(Trim(_noteBox.Text), "'", "''") & "" & Val(LblRoundAmount.Text)
            _database.ExecuteNonQuery(_commandText)
            ResetFormState()
        End If
    End Sub
End Class

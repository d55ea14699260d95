' Event handlers, totals arithmetic, database reads and writes and Crystal Reports printing for a
' record-entry form. Each query routine builds its SQL in the shared _commandText field and runs
' it through _database, so that field only ever holds the last command built. PopulateItemsGrid
' loads rows into GridHistory, and the two recalculation routines then sum a grid column into the
' subtotal and derive total and balance from it and the other amount boxes. Toolbar handlers check
' AppSettings permissions before changing mode or saving, and grid handlers load the chosen row
' and put the buttons into a browse state. The two print routines copy query rows into a typed
' dataset, bind it to a report file, and then print it, show it in a viewer, or ask the user which
' to do.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

Partial Class EntryForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-wide flag used only by HandleAmountKeyPress. It is recomputed from the sending box on
    ''' every non-backspace key, so it reflects whichever amount box received the last key.
    ''' </summary>
    Dim _hasDecimalPoint As Boolean

    Friend TxtRateAmount As System.Windows.Forms.TextBox
    Friend _saveButton As System.Windows.Forms.Button
    ''' <summary>
    ''' LblRowCount and LblItemCount both receive the same grid row count in PopulateItemsGrid, and
    ''' LblGrandTotal receives the summed total.
    ''' </summary>
    Friend LblRowCount As System.Windows.Forms.Label
    Friend LblItemCount As System.Windows.Forms.Label
    Friend LblGrandTotal As System.Windows.Forms.Label

    ''' <summary>
    ''' Fills _deleteId, or both _firstId and _balance, from scalar queries chosen by the selected
    ''' category. All three are zeroed first, so the branch not taken, or a category that matches no
    ''' case, leaves zeros rather than values from an earlier call.
    ''' </summary>
    Public Sub CountRecords()
        _deleteId = 0
        _firstId = 0
        _balance = 0

        ' CategoryBox.SelectedIndex is used as a row index into LookupData's first table, so the
        ' combo items must be in the same order as that table's rows. An index of -1 raises an
        ' exception here.
        Select Case LookupData.Tables(0).Rows(CategoryBox.SelectedIndex).Item("")
            Case ""
                ' Val reads only the leading number of the label text, so a blank label
                ' contributes 0.
                _commandText = "" & CStr(Val(LblRoundAmount.Text)) & "" & CStr(_defaultCode) & "" & _
                               CStr(Val(LblAmount.Text)) & "" & AppSettings.PrimarySource & ""
                _deleteId = CInt(_database.ExecuteScalar(_commandText))
            Case ""
                _commandText = "" & CStr(Val(LblRoundAmount.Text)) & "" & CStr(_defaultCode) & "" & _
                               CStr(Val(LblAmount.Text)) & "" & AppSettings.SecondarySource & ""
                ' The second branch runs two queries that differ only in the source setting
                ' appended, and it fills two fields instead of one.
                _firstId = CInt(_database.ExecuteScalar(_commandText))

                _commandText = "" & CStr(Val(LblRoundAmount.Text)) & "" & CStr(_defaultCode) & "" & _
                               CStr(Val(LblAmount.Text)) & "" & AppSettings.TertiarySource & ""
                _balance = CInt(_database.ExecuteScalar(_commandText))
        End Select

    End Sub

    ''' <summary>
    ''' Reloads GridHistory from a query keyed on LblRoundAmount and accumulates a grand total while
    ''' the rows are copied.
    ''' </summary>
    Public Sub PopulateItemsGrid()
        Dim total As Double = 0
        ' With auto-sizing off, the grid does not re-measure its columns as each row is added in
        ' the loop below.
        GridHistory.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        Dim items As DataSet = CreateDataSet()
        _commandText = "" & CStr(Val(LblRoundAmount.Text))
        _database.FillDataSet(_commandText, items)

        ' The grid is cleared first because the loop addresses rows by intRow starting at 0. Rows
        ' left over from an earlier load would shift every index.
        GridHistory.Rows.Clear()
        For intRow As Integer = 0 To items.Tables(0).Rows.Count - 1
            GridHistory.Rows.Add()
            ' Every loaded row starts with this cell set to True.
            GridHistory.Rows(intRow).Cells("").Value = True
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            ' These two columns go through Format with a pattern, so the grid holds formatted text
            ' for them rather than the raw values.
            GridHistory.Rows(intRow).Cells("").Value = Format(items.Tables(0).Rows(intRow).Item(""), "")
            GridHistory.Rows(intRow).Cells("").Value = Format(items.Tables(0).Rows(intRow).Item(""), "")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            GridHistory.Rows(intRow).Cells("").Value = items.Tables(0).Rows(intRow).Item("")
            ' Which cell is added to the total depends on the customer combo text. If the text
            ' matches neither case, nothing is added and the grand total stays 0.
            Select Case CboCustomer.Text
                Case ""
                    total += CDbl(GridHistory.Rows(intRow).Cells("").Value)
                Case ""
                    total += CDbl(GridHistory.Rows(intRow).Cells("").Value)
            End Select
        Next

        ' Both labels receive the same row count.
        LblItemCount.Text = CStr(GridHistory.Rows.Count)
        LblRowCount.Text = CStr(GridHistory.Rows.Count)
        LblGrandTotal.Text = Format(total, "")
    End Sub

    ''' <summary>
    ''' Sums a grid column into the subtotal, then recomputes the rate and tax amounts as
    ''' percentages, the total and the balance. Example: subtotal 200, gross 10, discount 5,
    ''' TxtTotal 20 and paid 50 give rate 20, tax 10, total 250 and balance 200.
    ''' </summary>
    Public Sub RecalculateTotals()
        ' tính tổng hoá đơn 
        _subtotalBox.Text = CStr(0)
        For intRow As Integer = 0 To GridHistory.Rows.Count - 1
            ' The running sum is kept as text in the box itself. Each pass reads it back with Val,
            ' adds the cell value and stores the result again.
            _subtotalBox.Text = CStr(Val(_subtotalBox.Text) + GridHistory.Rows(intRow).Cells("").Value)
        Next
        _subtotalBox.Text = Format(Val(_subtotalBox.Text), "")
        ' TxtGrossAmount and TxtDiscount act as percentages of the subtotal. A subtotal of 200
        ' with 10 gives 20.
        TxtRateAmount.Text = Format(Val(_subtotalBox.Text) * Val(TxtGrossAmount.Text) / 100, "")
        TxtTax.Text = Format(Val(_subtotalBox.Text) * Val(TxtDiscount.Text) / 100, "")
        ' TxtTotal is added as a further amount on top of subtotal, rate amount and tax.
        _totalBox.Text = Format(Val(_subtotalBox.Text) + Val(TxtRateAmount.Text) + Val(TxtTax.Text) + Val(TxtTotal.Text), "")
        ' The balance is written with CStr and is not formatted like the other boxes.
        _balanceBox.Text = CStr(Val(_totalBox.Text) - Val(_paidBox.Text))
    End Sub

    ''' <summary>
    ''' Same as RecalculateTotals except that TxtRateAmount and TxtTax are taken as they stand
    ''' instead of being recomputed from the percentage boxes. Amounts typed directly into those
    ''' boxes therefore survive.
    ''' </summary>
    Public Sub RecalculateNetTotals()
        _subtotalBox.Text = CStr(0)
        For intRow As Integer = 0 To GridHistory.Rows.Count - 1
            _subtotalBox.Text = CStr(Val(_subtotalBox.Text) + GridHistory.Rows(intRow).Cells("").Value)
        Next
        _subtotalBox.Text = Format(Val(_subtotalBox.Text), "")
        _totalBox.Text = Format(Val(_subtotalBox.Text) + Val(TxtRateAmount.Text) + Val(TxtTax.Text) + Val(TxtTotal.Text), "")
        _balanceBox.Text = CStr(Val(_totalBox.Text) - Val(_paidBox.Text))
    End Sub

    ''' <summary>
    ''' Loads the rows for recordId, binds them to the report file, and fills two report parameters:
    ''' the first row's amount in words and the report file name. The query must return at least one
    ''' row, because Rows(0) is read to build the amount parameter.
    ''' </summary>
    Public Sub PrintCrystalReport(ByVal recordId As Integer, ByVal printDirectly As Boolean, _
                                  ByVal skipPrompt As Boolean, ByVal reportFile As String)
        Dim source As DataSet = CreateDataSet()
        _commandText = "" & CStr(recordId)
        _database.FillDataSet(_commandText, source)
        Dim reportData As New TypedDataSet
        Dim report As ReportDocument
        Dim parameterValues As New ParameterValues
        Dim discreteValue As New ParameterDiscreteValue

        ' Columns are copied by position, so the report table's column order must match the order
        ' of the query's columns.
        For intRow As Integer = 0 To source.Tables(0).Rows.Count - 1
            reportData.ReportTables("").Rows.Add()
            For intColumn As Integer = 0 To source.Tables(0).Columns.Count - 1
                reportData.ReportTables("").Rows(intRow).Item(intColumn) = source.Tables(0).Rows(intRow).Item(intColumn)
            Next
        Next

        report = New ReportDocument
        ' Drops the last nine characters of the startup path before appending the report file. A
        ' startup path shorter than nine characters makes Strings.Left raise an ArgumentException.
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        report.SetDataSource(reportData)

        ' The amount is converted to Double and then to Decimal before AmountToWords turns it into
        ' text.
        discreteValue.Value = AppSettings.AmountToWords(CDec(CDbl(source.Tables(0).Rows(0).Item(""))))
        Dim amountField As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        ' The field's current values are cleared and refilled, so the parameter holds exactly one
        ' value. ApplyCurrentValues then pushes that value into the report.
        parameterValues = amountField.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(discreteValue)
        amountField.ApplyCurrentValues(parameterValues)

        discreteValue.Value = reportFile
        Dim fileField As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        parameterValues = fileField.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(discreteValue)
        fileField.ApplyCurrentValues(parameterValues)

        If skipPrompt Then
            If printDirectly Then
                ' Prints one uncollated copy. Crystal treats start and end page 0 as all pages.
                report.PrintToPrinter(1, False, 0, 0)
            Else
                ' The viewer form is shown modelessly, so this method goes on to the disposal
                ' check while the report is still on screen.
                My.Forms.ReportConfig.CrystalViewer.ReportSource = report
                My.Forms.ReportConfig.CrystalViewer.Refresh()
                My.Forms.ReportConfig.Show()
            End If
        Else
            ' Val of a blank or cancelled answer gives 0, which matches no case, so nothing is
            ' printed or shown. Math.Round rounds half to even, so "1.5" becomes 2 and opens the
            ' viewer.
            Select Case Math.Round(Val(InputBox("" & AppSettings.PrintCopies & "", "", "")))
                Case 1
                    ' Option 1 prints the number of copies given by the PrintCopies setting, which
                    ' is also shown in the prompt text.
                    report.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = report
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If
        ' A report handed to the viewer is left open for it to render. Any other report is closed
        ' and disposed here.
        If My.Forms.ReportConfig.CrystalViewer.ReportSource IsNot report Then
            report.Close()
            report.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as PrintCrystalReport but sets no parameter fields. An empty result therefore
    ''' still loads and prints an empty report instead of failing on Rows(0).
    ''' </summary>
    Public Sub PrintReportDirect(ByVal recordId As Integer, ByVal printDirectly As Boolean, _
                                 ByVal skipPrompt As Boolean, ByVal reportFile As String)
        Dim source As DataSet = CreateDataSet()
        _commandText = "" & CStr(recordId)
        _database.FillDataSet(_commandText, source)
        Dim reportData As New TypedDataSet
        Dim report As ReportDocument
        Dim parameterValues As New ParameterValues
        Dim discreteValue As New ParameterDiscreteValue

        For intRow As Integer = 0 To source.Tables(0).Rows.Count - 1
            reportData.ReportTables("").Rows.Add()
            For intColumn As Integer = 0 To source.Tables(0).Columns.Count - 1
                reportData.ReportTables("").Rows(intRow).Item(intColumn) = source.Tables(0).Rows(intRow).Item(intColumn)
            Next
        Next

        report = New ReportDocument
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        report.SetDataSource(reportData)

        If skipPrompt Then
            If printDirectly Then
                report.PrintToPrinter(1, False, 0, 0)
            Else
                My.Forms.ReportConfig.CrystalViewer.ReportSource = report
                My.Forms.ReportConfig.CrystalViewer.Refresh()
                My.Forms.ReportConfig.Show()
            End If
        Else
            ' Answers follow the same rule as in PrintCrystalReport: 1 prints, 2 opens the viewer,
            ' and anything else does neither.
            Select Case Math.Round(Val(InputBox("" & AppSettings.PrintCopies & "", "", "")))
                Case 1
                    report.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = report
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If
        If My.Forms.ReportConfig.CrystalViewer.ReportSource IsNot report Then
            report.Close()
            report.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs only in edit mode 0 with a positive LblRoundAmount, and only when the call comes from
    ''' _totalBox. Ctrl+S passes the focused box as sender, so the shortcut saves only from that
    ''' box. It runs two commands, shows a message, resets the form and reloads the list with the
    ''' default filter.
    ''' </summary>
    Public Sub SaveRecord(ByVal sender As Object)
        If _editMode = 0 And Val(LblRoundAmount.Text) > 0 AndAlso sender Is _totalBox Then
            ' Amounts are written with the invariant culture, so Val("12.5") becomes "12.5" with a
            ' period regardless of the user's regional settings.
            _commandText = "" & Val(TxtTotal.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(_totalBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & _
                           Val(_paidBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(_balanceBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & CStr(Val(LblRoundAmount.Text))
            _database.ExecuteNonQuery(_commandText)
            _commandText = "" & Format(_startDatePicker.Value, "") & "" & Format(_startDatePicker.Value, "") & "" & _
                           Val(_totalBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(_totalBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & _
                           CStr(Val(LblRoundAmount.Text)) & "" & NameBox.Text.Replace("'", "''") & ""
            _database.ExecuteNonQuery(_commandText)
            MsgBox("", MsgBoxStyle.Information)
            ' The form is reset before the list is reloaded, so the reload happens with cleared
            ' fields.
            Call ResetFormState()
            Call LoadRecords(AppSettings.DefaultFilter)
        End If
    End Sub

    Public Sub InsertLogEntry(ByVal code As String, _
                              ByVal kind As String, ByVal amount As Double)
        ' _scratchDataSet is shared, so it is cleared first to keep rows from an earlier fill out
        ' of the count below.
        _scratchDataSet.Clear()
        ' The amount is written with the invariant culture, so a fractional amount always uses a
        ' period as its decimal separator.
        _commandText = "" & code.Replace("'", "''") & "" & kind.Replace("'", "''") & "" & amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        _database.FillDataSet(_commandText, _scratchDataSet)
        ' Exactly one returned row is expected. Any other count shows the count together with the
        ' command text.
        If _scratchDataSet.Tables(0).Rows.Count <> 1 Then
            MsgBox(CStr(_scratchDataSet.Tables(0).Rows.Count) & "" & _commandText, MsgBoxStyle.Information)
        End If
    End Sub

    Public Function GetRecordIdByCode(ByVal code As String) As Integer
        _commandText = "" & code.Replace("'", "''") & ""
        ' CInt converts whatever scalar the query returns into the record id.
        Return CInt(_database.ExecuteScalar(_commandText))
    End Function

    Public Function GetNextDocumentNumber(ByVal documentType As Integer) As Integer
        _commandText = "" & CStr(documentType) & "" & Format(AppSettings.PeriodStart, "") & "" & _
                       Format(AppSettings.PeriodEnd, "") & "" & CStr(AppSettings.BranchId)
        ' Returns one more than the scalar found for this document type, period range and branch,
        ' so a result of 41 yields 42.
        Return CInt(_database.ExecuteScalar(_commandText) + 1)
    End Function

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Controls are set up before the open-mode check, which may then hide the detail panel.
        Call SetupControls()
        If AppSettings.OpenMode = "" Then
            _detailPanel.Visible = False
        End If
    End Sub

    Private Sub HandleNewClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' New mode is entered only when the insert permission check passes. Otherwise a message is
        ' shown and nothing changes.
        If Not AppSettings.CanInsert("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        Call EnterAddMode()

    End Sub

    Private Sub HandleEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Edit is guarded by the update permission and enters EnterViewMode.
        If Not AppSettings.CanUpdate("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        Call EnterViewMode()

    End Sub

    Private Sub HandleSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The three required fields are checked in order, and the first one that is missing gets
        ' focus. Nothing is saved until all three are filled.
        If _typeCombo.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            _typeCombo.Focus()
            Exit Sub
        End If

        If _descriptionBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _descriptionBox.Focus()
            Exit Sub
        End If

        If CategoryBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryBox.Focus()
            Exit Sub
        End If

        ' Edit mode 1 goes to SaveRecord and every other mode to SaveChanges. RefreshAfterSave
        ' runs after either.
        If _editMode = 1 Then
            Call SaveRecord()
        Else
            Call SaveChanges()
        End If
        Call RefreshAfterSave()

    End Sub

    Private Sub HandleDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' BuildSummaryText and RefreshAfterDelete run only after permission is granted and the
        ' user answers Yes.
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call BuildSummaryText()
            Call RefreshAfterDelete()
        End If

    End Sub

    Private Sub HandleCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ResetFormState()
    End Sub

    Private Sub HandleCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call RequestClose()
    End Sub

    Private Sub HandleGridCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Call LoadSelectedRow()

        ' Selecting a row puts the buttons into browse state: add, edit and delete on, cancel and
        ' save off.
        _addButton.Enabled = True
        _editButton.Enabled = True
        _deleteButton.Enabled = True
        _cancelButton.Enabled = False
        _saveButton.Enabled = False
    End Sub

    Private Sub HandleGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call LoadSelectedRow()

        _addButton.Enabled = True
        _editButton.Enabled = True
        _deleteButton.Enabled = True
        _cancelButton.Enabled = False
        _saveButton.Enabled = False
    End Sub

    Private Sub HandleGridCellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Call LoadSelectedRow()

        _addButton.Enabled = True
        _editButton.Enabled = True
        _deleteButton.Enabled = True
        _cancelButton.Enabled = False
        _saveButton.Enabled = False

        ' The buttons are set before the permission check, so a user without update rights still
        ' sees the browse state after a double-click.
        If Not AppSettings.CanUpdate("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call EnterViewMode()
    End Sub

    Private Sub HandleFilterReset(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call LoadRecords("")
    End Sub

    Private Sub HandleListRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call LoadRecords("")
    End Sub

    Private Sub HandleDaysTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' End date is the start date plus the day count. Val("1.5") adds a day and a half, and a
        ' blank box adds 0, giving an end date equal to the start. The start-date handler repeats
        ' this so that changing either field recomputes it.
        _endDatePicker.Value = _startDatePicker.Value.AddDays(Val(TxtRate.Text))
    End Sub

    Private Sub HandleStartDateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _endDatePicker.Value = _startDatePicker.Value.AddDays(Val(TxtRate.Text))
    End Sub

    Private Sub HandleCustomerSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Applies only in the matching lookup mode, with a category selected and _editMode not -1.
        ' Both checks inside the parentheses are evaluated because And does not short-circuit.
        If AppSettings.LookupMode = "" AndAlso (Not CategoryBox.SelectedIndex = -1 And Not _editMode = -1) Then
            Select Case LookupData.Tables(0).Rows(CategoryBox.SelectedIndex).Item("")
                Case ""
                    _statusLabel.Text = ""
                    LblStatus.Text = ""
                Case ""
                    _statusLabel.Text = ""
                    LblStatus.Text = ""
            End Select
            ' The two percentages come from the selected lookup row, and RecalculateTotals then
            ' recomputes rate, tax, total and balance from them.
            TxtGrossAmount.Text = CStr(LookupData.Tables(0).Rows(CategoryBox.SelectedIndex).Item(""))
            TxtDiscount.Text = CStr(LookupData.Tables(0).Rows(CategoryBox.SelectedIndex).Item(""))
            Call RecalculateTotals()
        End If
    End Sub

    Private Sub HandleKeyDownSave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' ModifierKeys must equal Control exactly, so Ctrl+Shift+S does not save.
        If ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.S Then
            Call SaveRecord(sender)
        End If
    End Sub

    Private Sub HandleOpenReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The customer form becomes an MDI child of SessionInfo and is shown before its search box
        ' is seeded with the current name.
        My.Forms.CustomerForm.MdiParent = My.Forms.SessionInfo
        My.Forms.CustomerForm.Show()
        My.Forms.CustomerForm.SearchText.Text = NameBox.Text
    End Sub

    Private Sub HandleFunctionKeyPressed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                ' F1 sets SearchField and then opens one of two pickers modally, chosen by
                ' SearchMode. F2 sets the picking flags and opens ListForm modelessly.
                Select Case AppSettings.SearchMode
                    Case ""
                        AppSettings.SearchField = ""
                        My.Forms.PickerFormB.ShowDialog()
                    Case ""
                        AppSettings.SearchField = ""
                        My.Forms.PickerFormA.ShowDialog()
                End Select
            Case Keys.F2
                AppSettings.IsPicking = True
                AppSettings.PickTarget = ""
                My.Forms.ListForm.MdiParent = My.Forms.SessionInfo
                My.Forms.ListForm.Show()
        End Select
    End Sub

    Private Sub HandleReportRequested(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case AppSettings.SearchMode
            Case ""
                AppSettings.SearchField = ""
                My.Forms.PickerFormB.ShowDialog()
            Case ""
                AppSettings.SearchField = ""
                My.Forms.PickerFormA.ShowDialog()
        End Select
    End Sub

    Private Sub HandleFormClosing(ByVal sender As System.Object, ByVal e As CancelEventArgs)
        ' Only recomputes the totals. e.Cancel is never changed, so this handler does not stop the
        ' event.
        Call RecalculateTotals()
    End Sub

    Private Sub HandleFormClosingCheck(ByVal sender As System.Object, ByVal e As CancelEventArgs)
        Call RecalculateNetTotals()
    End Sub

    Private Sub HandleNameLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The picker opens on leaving _descriptionBox only in edit mode 1.
        If _editMode = 1 Then
            If sender Is _descriptionBox Then
                Select Case AppSettings.SearchMode
                    Case ""
                        AppSettings.SearchField = ""
                        My.Forms.PickerFormB.ShowDialog()
                    Case ""
                        AppSettings.SearchField = ""
                        My.Forms.PickerFormA.ShowDialog()
                End Select
            End If
        End If
    End Sub

    Private Sub HandleNameKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
        ' Only A–Z, a–z and 0–9 qualify. The typed character is stored in FirstKey before the
        ' picker opens, so the picker can see it.
        If (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) _
           Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            AppSettings.FirstKey = CStr(e.KeyChar)
            If sender.Equals(_descriptionBox) Then
                Select Case AppSettings.SearchMode
                    Case ""
                        AppSettings.SearchField = ""
                        My.Forms.PickerFormB.ShowDialog()
                    Case ""
                        AppSettings.SearchField = ""
                        My.Forms.PickerFormA.ShowDialog()
                End Select
            End If
        End If
    End Sub

    Private Sub HandleAmountKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            ' On Enter, a blank value read from the sender through late binding is replaced
            ' through late binding before SendKeys runs.
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("")
        End If
        ' Backspace skips every check, so deleting is always allowed.
        If e.KeyChar <> ChrW(8) Then
            If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then
                _hasDecimalPoint = False
            Else
                _hasDecimalPoint = True
            End If
            ' Only the first period skips the allowed-key check; later periods go to IsAllowedKey
            ' like any other character. The flag is form-wide, so the check above sets it from this
            ' box before each key is judged.
            If e.KeyChar = "."c And Not _hasDecimalPoint Then
                _hasDecimalPoint = True
                Exit Sub
            End If
            If Not AppSettings.IsAllowedKey(Asc(e.KeyChar)) Then
                ' Setting KeyChar to ChrW(0) makes the text box drop the key.
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub HandleDaysValidating(ByVal sender As System.Object, ByVal e As CancelEventArgs)
        ' Rewrites the box as its numeric value: "3 days" becomes "3" and "abc" becomes "0".
        TxtRate.Text = CStr(Val(TxtRate.Text))
    End Sub

    Private Sub HandleKeyPressEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub HandleCodeValidating(ByVal sender As System.Object, ByVal e As CancelEventArgs)
        ' A blank value passes. A non-numeric value shows a message and refocuses the box, but
        ' e.Cancel is left unset.
        If Trim(TxtTotal.Text) <> "" AndAlso Not IsNumeric(TxtTotal.Text) Then
            MsgBox("", MsgBoxStyle.Information)
            TxtTotal.Focus()
        End If
    End Sub

    Private Sub HandleShown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CallByName(sender, "", CallType.Let, True)
        ' The late-bound value is reset to 0 only when it reads -1 and the nested value read from
        ' it is above 0.
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub
End Class

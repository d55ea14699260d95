Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class EntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds GridViewOne's rows. loadcheck runs and tableToCheck snapshots the current DataView
    ''' into dt, and the rows fetched for the LookUpTwo value are then appended to that snapshot
    ''' with ImportRow. The grid therefore holds the snapshot rows plus the new query rows, not only
    ''' the query result. After rebinding, the columns are regenerated, all locked, one reopened,
    ''' then ConfigureGridColumns2 and the row counter run.
    ''' </summary>
    Public Sub RefreshGridData()
        Dim dsct As New DataSet
        ' The history grid is refreshed only in edit mode 0; other modes go straight to rebuilding
        ' this grid.
        If _editMode = 0 Then RefreshHistoryGrid()
        loadcheck()
        ' The cast needs GridViewOne.DataSource to be a DataView or Nothing; any other bound type
        ' makes CType throw InvalidCastException before any query is built.
        Dim dv As DataView = CType(GridViewOne.DataSource, DataView)
        Dim dt As DataTable = New DataTable
        dt = tableToCheck(dv)

        Dim wherect As String = ""
        ' Doubling each single quote keeps the typed search text inside one SQL string literal; an
        ' empty search box adds nothing to the filter.
        If SearchTextBox.Text <> "" Then wherect = wherect & "" & SearchTextBox.Text.Replace("'", "''") & ""

        ' Each business type has its own query text. A BusinessType matching none of the cases
        ' leaves _sqlText holding whatever statement this form last built.
        Select Case AppSettings.BusinessType
            Case ""
                ' The date range is added only when both pickers are checked; with one or neither
                ' checked the query runs without a date condition. Both dates use
                ' AppSettings.DateFormat.
                If Picker4.Checked And Picker3.Checked Then
                    wherect = wherect & "" & Format(Picker4.Value, AppSettings.DateFormat) & "" & Format(Picker3.Value, AppSettings.DateFormat) & ""
                End If
                ' The lookup value goes through CDbl and back to text, which strips formatting
                ' such as leading zeros: an EditValue of "007" becomes 7 and is written as "7". A
                ' Nothing EditValue throws NullReferenceException at ToString, and a non-numeric
                ' one throws InvalidCastException at CDbl.
                _sqlText = "" & CStr(CDbl(LookUpTwo.EditValue.ToString)) & "" & CStr(CDbl(LookUpTwo.EditValue.ToString)) & "" & wherect & ""

            Case ""
                If Picker4.Checked And Picker3.Checked Then
                    wherect = wherect & "" & Format(Picker4.Value, AppSettings.DateFormat) & "" & Format(Picker3.Value, AppSettings.DateFormat) & ""
                End If
                _sqlText = "" & CStr(CDbl(LookUpTwo.EditValue.ToString)) & "" & CStr(CDbl(LookUpTwo.EditValue.ToString)) & "" & wherect & ""

            Case ""
                If Picker4.Checked And Picker3.Checked Then
                    wherect = wherect & "" & Format(Picker4.Value, AppSettings.DateFormat) & "" & Format(Picker3.Value, AppSettings.DateFormat) & ""
                End If
                ' Within this business type, the branch id text chooses between two query forms.
                If CStr(AppSettings.BranchId) = "" Then
                    _sqlText = "" & CStr(CDbl(LookUpTwo.EditValue.ToString)) & "" & CStr(CDbl(LookUpTwo.EditValue.ToString)) & "" & wherect & ""
                Else
                    _sqlText = "" & CStr(CDbl(LookUpTwo.EditValue.ToString)) & "" & CStr(CDbl(LookUpTwo.EditValue.ToString)) & "" & wherect & ""
                End If

        End Select
        _database.FillDataSet(_sqlText, dsct)
        ' ImportRow copies values and row state into dt by matching column names, so result
        ' columns that dt lacks are dropped. The query must return at least one table, since
        ' Tables(0) is read unguarded.
        For Each row As DataRow In dsct.Tables(0).Rows
            dt.ImportRow(row)
        Next
        GridOne.DataSource = dt
        GridViewOne.PopulateColumns()
        ' PopulateColumns recreates the column set from the new source, so editability must be
        ' reapplied after every refresh: every column is locked first, then exactly one is
        ' reopened.
        For i As Integer = 0 To GridViewOne.Columns.Count - 1
            GridViewOne.Columns(i).OptionsColumn.AllowEdit = False
        Next
        GridViewOne.Columns("").OptionsColumn.AllowEdit = True
        ConfigureGridColumns2()
        ' The label shows GridViewOne.RowCount, the rows the view currently displays, which can be
        ' fewer than dt holds when a filter is active.
        DetailLabel8.Text = CStr(GridViewOne.RowCount)
    End Sub

    ''' <summary>
    ''' Requires non-blank LookUpTwo text. With only spaces, the user is warned, focus returns to
    ''' the lookup and nothing loads. Edit mode 1 reloads the report; every other mode rebuilds
    ''' GridViewOne.
    ''' </summary>
    Private Sub OnSaveClicked(sender As Object, e As EventArgs)
        If Trim(LookUpTwo.Text) = "" Then
            MsgBox("Bạn chưa nhập Mã hoa hồng tài xế ", MsgBoxStyle.Information)
            LookUpTwo.Focus()
            Exit Sub
        End If
        If _editMode = 1 Then
            LoadReport()
        Else
            RefreshGridData()
        End If
        ' Columns are fitted, then the saved layout is applied. When rows exist they are fitted a
        ' second time, so final widths follow the loaded data, and focus lands on the first row,
        ' handle 0.
        GridViewOne.BestFitColumns()
        AppSettings.LoadGridLayout(GridViewOne, "")
        If GridViewOne.RowCount > 0 Then
            GridViewOne.BestFitColumns()
            GridOne.Focus()
            GridViewOne.FocusedRowHandle = 0
        End If
    End Sub

    Private Sub OpenSelectedItem(sender As Object, e As EventArgs)
        ' Val returns 0 for a blank or non-numeric id, and CInt rounds fractions, so "12.6" opens
        ' id 13.
        PreviewSummaryReport(CInt(Val(IdTextBox.Text)), True, True, "")
    End Sub

    Private Sub OnEditClicked(sender As Object, e As EventArgs)
        ' Acts only when exactly one GridViewTwo row is selected; zero or several selected rows do
        ' nothing. The focused row's id must equal the number in IdTextBox to open the preview,
        ' with the second flag False here but True in OpenSelectedItem; otherwise a message is
        ' shown.
        If GridViewTwo.SelectedRowsCount = 1 Then
            If GridViewTwo.GetFocusedRowCellValue("") = Val(IdTextBox.Text) Then
                PreviewSummaryReport(CInt(Val(IdTextBox.Text)), False, True, "")
                Exit Sub
            End If
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnSelectAllClicked(sender As Object, e As EventArgs)
        ' Row handles 0 to RowCount-1 cover only the rows the view currently shows, so
        ' filtered-out rows keep their flag.
        For i As Integer = 0 To GridViewOne.RowCount - 1
            GridViewOne.SetRowCellValue(i, "", True)
        Next
    End Sub

    Private Sub OnClearSelectionClicked(sender As Object, e As EventArgs)
        For i As Integer = 0 To GridViewOne.RowCount - 1
            GridViewOne.SetRowCellValue(i, "", False)
        Next
    End Sub

    ''' <summary>
    ''' Recomputes TotalTextBox from the text boxes; a blank ModeTextBox leaves out RegionTextBox
    ''' and AmountToTextBox. FieldTextBox26 is then the total minus FieldTextBox25, FieldTextBox18
    ''' and FieldTextBox27, plus FieldTextBox28. For example, a total of 1000, deductions of 100, 50
    ''' and 0, and an addition of 20 give 870.
    ''' </summary>
    Public Sub RecalculateTotals2()
        Dim count As Integer = 0
        If ModeTextBox.Text = "" Then
            ' Val reads only the leading numeric part of each box, so a blank box counts as 0.
            TotalTextBox.Text = Format(Val(OwnerTwoTextBox.Text) + Val(ExtraTextBox.Text) + Val(FieldTextBox11.Text) + Val(FieldTextBox32.Text), AppSettings.MoneyFormat)
        Else
            TotalTextBox.Text = Format(Val(OwnerTwoTextBox.Text) + Val(RegionTextBox.Text) + Val(AmountToTextBox.Text) + Val(ExtraTextBox.Text) + Val(FieldTextBox11.Text) + Val(FieldTextBox32.Text), AppSettings.MoneyFormat)
        End If
        FieldTextBox26.Text = Format(Val(TotalTextBox.Text) - Val(FieldTextBox25.Text) - Val(FieldTextBox18.Text) - Val(FieldTextBox27.Text) + Val(FieldTextBox28.Text), AppSettings.MoneyFormat)
        ' count is not incremented in this method, so DetailLabel9 is always reset to 0 here.
        DetailLabel9.Text = CStr(count)
    End Sub

    Private Sub OnReloadClicked(sender As Object, e As EventArgs)
        ConfigureColumns()
    End Sub

    Private Sub OnGridKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter is replaced by a keystroke sent through SendKeys.
                SendKeys.Send("")
            Case Keys.F5
                ' F5 runs a statement built from the trimmed DetailTextBox1 text, with quotes
                ' doubled, and the numeric id, then calls ClearFormSilently.
                _sqlText = "" & Trim(DetailTextBox1.Text).Replace("'", "''") & "" & CStr(Val(IdTextBox.Text))
                _database.ExecuteSql(_sqlText)
                ClearFormSilently()
        End Select
    End Sub

    Private Sub OnSearchKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub OnClosingCaptureState(sender As Object, e As CancelEventArgs)
        ' Runs only for the matching company code, a selected NoteBox item and an edit mode other
        ' than -1. The selected index is used directly as a row index into _lookupSet.Tables(0),
        ' so that table's rows must be in the same order as NoteBox's items.
        If AppSettings.CompanyCode = "" AndAlso (Not (NoteBox.SelectedIndex = -1) And Not (_editMode = -1)) Then
            Dim kind As Object = _lookupSet.Tables(0).Rows(NoteBox.SelectedIndex)("")
            ' A kind matching neither value leaves TypeLabel and KindTextBox unchanged, while
            ' CodeTextBox and AmountTextBox are still overwritten.
            If kind = "" Then
                TypeLabel.Text = ""
                KindTextBox.Text = ""
            ElseIf kind = "" Then
                TypeLabel.Text = ""
                KindTextBox.Text = ""
            End If
            CodeTextBox.Text = CStr(_lookupSet.Tables(0).Rows(NoteBox.SelectedIndex)(""))
            AmountTextBox.Text = CStr(_lookupSet.Tables(0).Rows(NoteBox.SelectedIndex)(""))
        End If
    End Sub

    Private Sub OnCodeKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            ' On Enter, blank or whitespace-only text is replaced before the keystroke is
            ' forwarded.
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = ""
            End If
            SendKeys.Send("")
        End If
        ' Any character other than backspace that IsNumberKey rejects is cancelled by setting
        ' KeyChar to Chr(0).
        If e.KeyChar <> Chr(8) AndAlso Not AppSettings.IsNumberKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub OnClosingUpdateStatus(sender As Object, e As CancelEventArgs)
        ' In edit mode 1, a Name value of 0 (blank or non-numeric) triggers LoadResultDetail
        ' first. The concatenation into DetailTextBox9 then uses the value just loaded from the
        ' database.
        If _editMode = 1 Then
            If Val(NameTextBox.Text) = 0 Then
                LoadResultDetail()
            End If
            DetailTextBox9.Text = DetailTextBox8.Text & NameTextBox.Text
        End If
    End Sub

    Private Sub OnPopupFilter(sender As Object, e As PopupFilterEventArgs)
    End Sub

    Private Sub OnClosingHideDetails(sender As Object, e As CancelEventArgs)
        ' Passing False takes the existing-record branch, which compares AppSettings.CurrentCode
        ' with the code read from LookUpTwo.
        RefreshModeLabels(False)
    End Sub

    Private Sub OnShowLookupClicked(sender As Object, e As EventArgs)
        AppSettings.ShowGridSettings(GridViewOne, "", Me)
    End Sub

    Private Sub OnCellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        ' A negative handle means no data row is focused, so nothing is written or recalculated.
        If GridViewOne.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        ' In edit mode 0, a focused row whose flag is False runs a statement keyed by that row's
        ' numeric id at once; a row flagged True writes nothing here.
        If _editMode = 0 AndAlso GridViewOne.GetFocusedRowCellValue("") = False Then
            _sqlText = "" & CStr(CDbl(GridViewOne.GetFocusedRowCellValue("").ToString))
            _database.ExecuteSql(_sqlText)
        End If
        ' The totals are rebuilt from scratch on every change by walking all visible rows, not
        ' adjusted by the edited cell alone.
        Dim count As Integer = 0
        FieldTextBox31.Clear()
        OwnerTwoTextBox.Clear()
        Dim total As Double = 0
        Dim deduction As Double = 0
        Dim checkTable As DataTable
        Select Case AppSettings.BusinessType
            Case "", ""
                ' In the first business-type case only each flagged row's amount is summed; the
                ' second case also sums a deduction column. A flagged row with a DBNull amount
                ' turns into an empty string, and CDbl throws.
                For i As Integer = 0 To GridViewOne.RowCount - 1
                    If GridViewOne.GetRowCellValue(i, "") = True Then
                        total += CDbl(GridViewOne.GetRowCellValue(i, "").ToString)
                        count += 1
                    End If
                Next
            Case ""
                For i As Integer = 0 To GridViewOne.RowCount - 1
                    If GridViewOne.GetRowCellValue(i, "") = True Then
                        total += CDbl(GridViewOne.GetRowCellValue(i, "").ToString)
                        deduction += CDbl(GridViewOne.GetRowCellValue(i, "").ToString)
                        count += 1
                    End If
                Next
        End Select
        ' The chain is ordered. FieldTextBox31 gets the sum, OwnerTwoTextBox adds FieldTextBox30
        ' and FieldTextBox29, and TotalTextBox adds RegionTextBox, AmountToTextBox, ExtraTextBox
        ' and FieldTextBox32. For example, flagged amounts of 100 and 250 with FieldTextBox30 at
        ' 20 give 350, then 370.
        FieldTextBox31.Text = Format(total, AppSettings.AmountFormat)
        OwnerTwoTextBox.Text = Format(Val(FieldTextBox31.Text) + Val(FieldTextBox30.Text) + Val(FieldTextBox29.Text), AppSettings.AmountFormat)
        TotalTextBox.Text = Format(Val(OwnerTwoTextBox.Text) + Val(RegionTextBox.Text) + Val(AmountToTextBox.Text) + Val(ExtraTextBox.Text) + Val(FieldTextBox32.Text), AppSettings.MoneyFormat)
        ' The deduction is written unformatted; for business types without a deduction sum it
        ' stays 0.
        FieldTextBox25.Text = CStr(deduction)
        FieldTextBox26.Text = Format(Val(TotalTextBox.Text) - Val(FieldTextBox25.Text) - Val(FieldTextBox18.Text) - Val(FieldTextBox27.Text) + Val(FieldTextBox28.Text), AppSettings.MoneyFormat)
        DetailLabel9.Text = CStr(count)
        ' A new snapshot is taken after the totals, so FieldTextBox33 lists the keys of the rows
        ' RowSelectors treats as checked after this change, joined into one string.
        checkTable = New DataTable
        loadcheck()
        checkTable = tableToCheck(CType(GridViewOne.DataSource, DataView))
        Select Case AppSettings.BusinessType
            Case "", ""
                Dim selectedKeys As String = String.Join("", checkTable.AsEnumerable().Where(Function(row) RowSelectors.Instance.IsCheckedRow(row)).Select(Function(row) RowSelectors.Instance.GetRowKey(row)).ToArray())
                FieldTextBox33.Text = selectedKeys
            Case ""
                Dim selectedKeys2 As String = String.Join("", checkTable.AsEnumerable().Where(Function(row) RowSelectors.Instance.IsCheckedRow2(row)).Select(Function(row) RowSelectors.Instance.GetRowKey2(row)).ToArray())
                FieldTextBox33.Text = selectedKeys2
        End Select
    End Sub

    Private Sub OnStatusChanged(sender As Object, e As EventArgs)
        ' Opens the LookUpTwo dropdown as soon as the status changes.
        LookUpTwo.ShowPopup()
    End Sub

    Private Sub OnShowReportA(sender As Object, e As EventArgs)
        AppSettings.LookupKey = ""
        ' LookupKey is set before the modal dialog opens, so LookupForm reads the key for this
        ' call.
        My.Forms.LookupForm.ShowDialog()
    End Sub

    Private Sub OnShowReportB(sender As Object, e As EventArgs)
        AppSettings.LookupKey = ""
        My.Forms.LookupForm.ShowDialog()
    End Sub

    Private Sub OnAlphaNumericKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        ' And binds tighter than Or in VB, so the test reads as three ranges: ASCII 65–90, 97–122
        ' and 48–57, that is A–Z, a–z and 0–9. Such a character becomes the initial LookupText and
        ' opens LookupForm. Enter (13) falls outside these ranges and only forwards a keystroke.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.LookupText = CStr(e.KeyChar)
            AppSettings.LookupKey = ""
            My.Forms.LookupForm.ShowDialog()
        End If
    End Sub

    Private Sub OnGridDeleteKey(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            ' Delete zeroes AppSettings.AmountOne and AmountTwo and blanks the related fields, so
            ' later recalculations start from empty values; F1 opens the lookup dialog.
            Case Keys.Delete
                AppSettings.AmountOne = 0
                AppSettings.AmountTwo = 0
                FieldLabel16.Text = CStr(0)
                FieldTextBox24.Text = ""
                FieldTextBox13.Text = ""
                FieldTextBox22.Text = ""
                FieldTextBox20.Text = ""
                FieldTextBox21.Text = ""
                FieldTextBox16.Text = ""
                FieldTextBox14.Text = ""
                FieldTextBox19.Text = ""
                FieldTextBox23.Text = ""
                FieldTextBox17.Text = ""
                FieldTextBox15.Text = ""
                FieldTextBox18.Text = ""
            Case Keys.F1
                AppSettings.LookupKey = ""
                My.Forms.LookupForm.ShowDialog()
        End Select
    End Sub

    Private Sub OnOpenPickerClicked(sender As Object, e As EventArgs)
        AppSettings.ShowGridSettings(GridViewTwo, "", Me)
    End Sub

    Private Sub OnRecordKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.R
                ' After confirmation, two statements run in order around PostAdjustment. Both are
                ' built from the three pending counts, and the second is also keyed by the numeric
                ' id; answering No runs nothing.
                If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _sqlText = "" & CStr(_pendingCount) & "" & CStr(_pendingCount2) & "" & CStr(_pendingCount3) & ""
                    _database.ExecuteSql(_sqlText)
                    PostAdjustment("", CInt(Val(IdTextBox.Text)))
                    _sqlText = "" & CStr(_pendingCount) & "" & CStr(_pendingCount2) & "" & CStr(_pendingCount3) & "" & CStr(Val(IdTextBox.Text))
                    _database.ExecuteSql(_sqlText)
                End If
            Case Keys.F2
                ' InputBox returns an empty string on Cancel, so cancelling or clearing the text
                ' keeps the current caption.
                Dim newCaption As String = InputBox("", "", GridViewTwo.FocusedColumn.Caption, -1, -1)
                If newCaption <> "" Then GridViewTwo.FocusedColumn.Caption = newCaption
        End Select
    End Sub

    ''' <summary>
    ''' Backspace always passes. A '.' or '-' is accepted once: its flag is cleared whenever the
    ''' text no longer contains the checked substring, so deleting the mark allows it again. A
    ''' repeated mark falls through to IsNumberKey; typing "1.2." sends the second '.' to that
    ''' check.
    ''' </summary>
    Private Sub OnNumericKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        If e.KeyChar = Chr(8) Then
            Exit Sub
        End If
        If Not sender.Text.Contains("") Then
            _hasDecimalPoint = False
        End If
        If e.KeyChar = "."c And Not _hasDecimalPoint Then
            _hasDecimalPoint = True
            Exit Sub
        End If
        If Not sender.Text.Contains("") Then
            _hasMinusSign = False
        End If
        If e.KeyChar = "-"c And Not _hasMinusSign Then
            _hasMinusSign = True
            Exit Sub
        End If
        If Not AppSettings.IsNumberKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub OnShowSummaryDialog(sender As Object, e As EventArgs)
        ' Opens the summary dialog only for a positive id; a blank id reads as 0 and does nothing.
        If Val(IdTextBox.Text) > 0 Then
            Dim sr As New System.Drawing.Point(Me.Location.X / 2 + 400, Location.Y / 2 + 120)
            AppSettings.DialogKey = ""
            My.Forms.SummaryForm.ShowDialog()
        End If
    End Sub

    Private Sub OnGridEditKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape moves focus out of the grid to FieldTextBox30.
                FieldTextBox30.Focus()
            Case Keys.F2
                Dim newCaption As String = InputBox("", "", GridViewOne.FocusedColumn.Caption, -1, -1)
                If newCaption <> "" Then GridViewOne.FocusedColumn.Caption = newCaption
        End Select
    End Sub

    Private Sub OnToggleAllSelected(sender As Object, e As EventArgs)
        ' Sets the flag on every visible row to match the checkbox state.
        If OptionCheckBox.Checked Then
            For i As Integer = 0 To GridViewOne.RowCount - 1
                GridViewOne.SetRowCellValue(i, "", True)
            Next
        Else
            For i As Integer = 0 To GridViewOne.RowCount - 1
                GridViewOne.SetRowCellValue(i, "", False)
            Next
        End If
    End Sub

    Private Sub OnRunSearch(sender As Object, e As EventArgs)
        ' Loads the report with empty select and order text, then exports whatever the grid holds.
        LoadReport("", "")
        ExportToExcel()
    End Sub

    Private Sub OnClosingRecalculate(sender As Object, e As CancelEventArgs)
        ' RecalculateTotalsWithDiscount runs first so the later lines read its results.
        ' FieldTextBox19 is FieldTextBox22 times the percentage in FieldTextBox20: 1000 at 10
        ' gives 100.
        RecalculateTotalsWithDiscount()
        FieldTextBox19.Text = Format(Val(FieldTextBox22.Text) * Val(FieldTextBox20.Text) / 100, "")
        ' FieldTextBox23, FieldTextBox17 and FieldTextBox15 each read their own current value as a
        ' percentage of FieldTextBox19 and overwrite it. With a base of 200, a 5 becomes 10, and
        ' another pass turns 10 into 20.
        FieldTextBox23.Text = Format(Val(FieldTextBox19.Text) * Val(FieldTextBox23.Text) / 100, "")
        FieldTextBox17.Text = Format(Val(FieldTextBox19.Text) * Val(FieldTextBox17.Text) / 100, "")
        FieldTextBox15.Text = Format(Val(FieldTextBox19.Text) * Val(FieldTextBox15.Text) / 100, "")
        ' FieldTextBox18 sums FieldTextBox19 and the three amounts, and FieldTextBox26 is then
        ' recomputed from it.
        FieldTextBox18.Text = Format(Val(FieldTextBox19.Text) + Val(FieldTextBox23.Text) + Val(FieldTextBox17.Text) + Val(FieldTextBox15.Text), "")
        FieldTextBox26.Text = Format(Val(TotalTextBox.Text) - Val(FieldTextBox25.Text) - Val(FieldTextBox18.Text) - Val(FieldTextBox27.Text) + Val(FieldTextBox28.Text), AppSettings.MoneyFormat)
    End Sub

    Private Sub OnRecalcClicked(sender As Object, e As EventArgs)
        BuildSummaryLine()
    End Sub

    Public Sub BuildSummaryLine()
        ' Composes one line from FieldTextBox20, the flagged-row count in DetailLabel9,
        ' NameTextBox and FieldTextBox22, formatting the numbers first.
        FieldTextBox12.Text = "" & Format(Val(FieldTextBox20.Text), "") & "" & DetailLabel9.Text & "" & NameTextBox.Text & "" & Format(Val(FieldTextBox22.Text), "")
    End Sub

    Private Sub OnClosingConfirmSummary(sender As Object, e As CancelEventArgs)
        ' CDbl normalizes the text, so a non-numeric entry throws here before anything is
        ' recalculated.
        sender.Text = CDbl(sender.Text.ToString)
        FieldTextBox26.Text = Format(Val(TotalTextBox.Text) - Val(FieldTextBox25.Text) - Val(FieldTextBox18.Text) - Val(FieldTextBox27.Text) + Val(FieldTextBox28.Text), AppSettings.MoneyFormat)
        ' The summary line is rebuilt only when the user answers Yes.
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            BuildSummaryLine()
        End If
    End Sub

    Private Sub OnClosingClearState(sender As Object, e As CancelEventArgs)
        RecalculateTotalsWithDiscount()
    End Sub

    Private Sub OnClosingSetRate(sender As Object, e As CancelEventArgs)
        ' The prompt defaults to "1". Answering 1 copies TotalTextBox into FieldTextBox22, and 2
        ' copies OwnerTwoTextBox; any other answer, including Cancel, leaves it unchanged.
        Dim choice As String = InputBox("" & TotalTextBox.Text & "" & OwnerTwoTextBox.Text & "", "", CStr(1), -1, -1)
        If choice = CStr(1) Then
            FieldTextBox22.Text = CStr(Val(TotalTextBox.Text))
            Exit Sub
        End If
        If choice = CStr(2) Then
            FieldTextBox22.Text = CStr(Val(OwnerTwoTextBox.Text))
        End If
    End Sub

    Private Sub HighlightAquamarine(sender As Object, e As EventArgs)
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub HighlightWhite(sender As Object, e As EventArgs)
        sender.BackColor = Color.White
    End Sub

End Class

' Handles keyboard and validation events for a report form that works with a lookup dialog, an
' entry form, two item grids and a set of running-total boxes. Handlers share state through
' AppSettings. They set LookupKey, TypedKey, IsAddingNew or AddSource before opening LookupForm or
' EntryForm, so those values are in place when the form opens. Totals flow one way. Grid edits
' rebuild AmountTextBox and RemainingBox, and RecalculateTotals then derives TotalLabel from
' AmountTextBox. The Delete-key path also writes the recalculated figures through _queryRunner and
' reloads the views.
Imports System.ComponentModel

Partial Public Class ReportForm11
    Inherits Form

    ''' <summary>
    ''' Runs as a validating handler but never sets e.Cancel, so focus always moves on. Depending on
    ''' the mode, it rebinds ItemCombo and FilterBox for AppSettings.CurrentId and re-enables
    ''' quantity entry. Mode text that matches no case leaves the controls untouched.
    ''' </summary>
    Private Sub RefreshModeControls(ByVal sender As Object, ByVal e As CancelEventArgs)
        Select Case Me.ModeCombo.Text
            Case ""
                Call BindComboBoxPairs(Me.ItemCombo, "" & AppSettings.CurrentId & "")
                Call BindComboBoxPairs(Me.FilterBox, "" & AppSettings.CurrentId & "")
                Me._filterLabel13.Text = ""
                Call SetControlEnabled(Me._filterLabel16, True) : Call SetControlEnabled(Me.QuantityBox, True)
            Case ""
                Call BindComboBoxPairs(Me.ItemCombo, "" & AppSettings.CurrentId & "")
                Call BindComboBoxPairs(Me.FilterBox, "" & AppSettings.CurrentId & "")
                Me._filterLabel13.Text = ""
                Call SetControlEnabled(Me._filterLabel16, True) : Call SetControlEnabled(Me.QuantityBox, True)
        End Select
    End Sub

    ''' <summary>
    ''' F2 sets the add flags before EntryForm is attached to SessionInfo and opened, so anything
    ''' that runs during the open already sees them. Keys other than F1 and F2 are ignored.
    ''' </summary>
    Private Sub OnShortcutKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupKey = ""
                Call ShowFormDialog(My.Forms.LookupForm)
            Case Keys.F2
                AppSettings.IsAddingNew = True : AppSettings.AddSource = ""
                Call AttachForm(My.Forms.EntryForm, My.Forms.SessionInfo)
                Call OpenForm(My.Forms.EntryForm)
        End Select
    End Sub

    ''' <summary>
    ''' Does the same as F1 in OnShortcutKeyDown: it sets LookupKey, then shows the lookup dialog.
    ''' </summary>
    Private Sub OnResetClick2(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.LookupKey = ""
        Call ShowFormDialog(My.Forms.LookupForm)
    End Sub

    ''' <summary>
    ''' Lets only ASCII letters and digits reach the lookup: codes 65–90, 97–122 and 48–57. For
    ''' example, '5' (53) passes, while '-' (45) returns early. The key is never cancelled, so the
    ''' typed character still lands in the box.
    ''' </summary>
    Private Sub OnAlphanumericKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then Call SendKeys.Send("")
        If Not ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then Exit Sub
        AppSettings.TypedKey = e.KeyChar
        ' Both senders are tested separately, so a control that is neither box stores TypedKey but
        ' opens no dialog.
        If sender.Equals(Me.AddressBox) Then
            Select Case Me.ModeCombo.Text
                Case ""
                    AppSettings.LookupKey = ""
                Case ""
                    AppSettings.LookupKey = ""
            End Select
            Call ShowFormDialog(My.Forms.LookupForm)
        End If
        If sender.Equals(Me.OrderRefBox) Then
            AppSettings.LookupKey = ""
            Call ShowFormDialog(My.Forms.LookupForm)
        End If
    End Sub

    ''' <summary>
    ''' Opens the lookup on every mode change. If the text matches no case, LookupKey keeps whatever
    ''' value it held before.
    ''' </summary>
    Private Sub OnModeChanged(ByVal sender As Object, ByVal e As EventArgs)
        Select Case Me.ModeCombo.Text
            Case ""
                AppSettings.LookupKey = ""
            Case ""
                AppSettings.LookupKey = ""
        End Select
        Call ShowFormDialog(My.Forms.LookupForm)
    End Sub

    ''' <summary>
    ''' Matches OnShortcutKeyDown, except that F1 chooses LookupKey from the current mode.
    ''' </summary>
    Private Sub OnFunctionKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                Select Case Me.ModeCombo.Text
                    Case ""
                        AppSettings.LookupKey = ""
                    Case ""
                        AppSettings.LookupKey = ""
                End Select
                Call ShowFormDialog(My.Forms.LookupForm)
            Case Keys.F2
                AppSettings.IsAddingNew = True
                AppSettings.AddSource = ""
                Call AttachForm(My.Forms.EntryForm, My.Forms.SessionInfo)
                Call OpenForm(My.Forms.EntryForm)
        End Select
    End Sub

    ''' <summary>
    ''' Switches to EntryTab first so that the control focused after a failed check is on screen.
    ''' Checks run in the order item, mode, address; the first failure stops the save. LoadEntries
    ''' runs only when all three checks pass.
    ''' </summary>
    Private Sub OnValidateAndSave(ByVal sender As Object, ByVal e As EventArgs)
        Me.DetailTabs.SelectedTabPage = Me.EntryTab
        If Me.ItemCombo.SelectedIndex = -1 Or Trim(Me.ItemCombo.Text = "") Then
            Call MsgBox("", MsgBoxStyle.Information)
            Call Me.ItemCombo.Focus()
            Exit Sub
        End If
        If Me.ModeCombo.SelectedIndex = -1 Or Trim(Me.ModeCombo.Text = "") Then
            Call MsgBox("", MsgBoxStyle.Information)
            Call Me.ModeCombo.Focus()
            Exit Sub
        End If
        If Trim(Me.AddressBox.Text) = "" Then
            Call MsgBox("", MsgBoxStyle.Information)
            Call Me.AddressBox.Focus()
            Exit Sub
        End If
        Call LoadEntries()
    End Sub

    Private Sub OnEnterSubmitKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then Call SendKeys.Send("")
    End Sub

    ''' <summary>
    ''' Enter triggers SendKeys and then still goes through the allowed-key check below. A rejected
    ''' key is replaced with Chr(0), which drops it.
    ''' </summary>
    Private Sub OnNumericKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then Call SendKeys.Send("")
        ' Backspace is code 8, the same as Keys.Back, so it bypasses the filter and editing keeps
        ' working.
        If AscW(e.KeyChar) = Keys.Back Then Exit Sub
        If AppSettings.IsAllowedKey(Asc(e.KeyChar)) = False Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' _isDirty records that a decimal point has already been accepted, which allows one point per
    ''' value.
    ''' </summary>
    Private Sub OnDecimalKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then Call SendKeys.Send("")
        If AscW(e.KeyChar) = Keys.Back Then Exit Sub
        ' When the late-bound call on the sender returns False, _isDirty is reset, so a point is
        ' accepted again.
        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then
            _isDirty = False
        End If
        ' Typing "1.2." works like this: the first '.' finds _isDirty False, sets it and returns.
        ' The second '.' falls through to IsAllowedKey, which decides whether to keep it.
        If e.KeyChar = "."c And _isDirty = False Then
            _isDirty = True
            Exit Sub
        End If
        If AppSettings.IsAllowedKey(Asc(e.KeyChar)) = False Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the summary grid has a selected row; a nonzero Length converts to True. It
    ''' loads that record into HistoryTab and swaps the buttons into view mode: Refresh, Delete and
    ''' Print shown, Save and Clear hidden.
    ''' </summary>
    Private Sub OnSearchTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me._summaryGridView.GetSelectedRows().Length Then
            Me.DetailTabs.SelectedTabPage = Me.HistoryTab
            Call LoadRecordDetails()
            Call SetControlVisible(Me.RefreshButton, True)
            Call SetControlVisible(Me.DeleteButton, True)
            Call SetControlVisible(Me.PrintButton, True)
            Call SetControlVisible(Me.SaveButton, False)
            Call SetControlVisible(Me.ClearButton, False)
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as OnSearchTextChanged, fired from a key press.
    ''' </summary>
    Private Sub OnSearchKeyPressed(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Me._summaryGridView.GetSelectedRows().Length Then
            Me.DetailTabs.SelectedTabPage = Me.HistoryTab
            Call LoadRecordDetails()
            Call SetControlVisible(Me.RefreshButton, True)
            Call SetControlVisible(Me.DeleteButton, True)
            Call SetControlVisible(Me.PrintButton, True)
            Call SetControlVisible(Me.SaveButton, False)
            Call SetControlVisible(Me.ClearButton, False)
        End If
    End Sub

    ''' <summary>
    ''' Switches into view mode like the other search handlers, then gates editing. The buttons are
    ''' switched before the checks, so a failed check leaves the record shown read-only.
    ''' </summary>
    Private Sub OnSearchSubmitted(ByVal sender As Object, ByVal e As EventArgs)
        If Me._summaryGridView.GetSelectedRows().Length Then
            Me.DetailTabs.SelectedTabPage = Me.HistoryTab
            Call LoadRecordDetails()
            Call SetControlVisible(Me.RefreshButton, True)
            Call SetControlVisible(Me.DeleteButton, True)
            Call SetControlVisible(Me.PrintButton, True)
            Call SetControlVisible(Me.SaveButton, False)
            Call SetControlVisible(Me.ClearButton, False)
            ' Users whose role index is not 0 also need the right. Because And evaluates both
            ' sides, HasRight is called even for index 0.
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRight("") Then
                Call MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Every user must pass the password confirmation before EnterEditMode runs.
            If Not AppSettings.ConfirmPassword("") Then
                Call MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            Call EnterEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Checks mode and then item, and focuses the first one that has nothing selected. It does
    ''' nothing further when both are set.
    ''' </summary>
    Private Sub OnValidateSelection(ByVal sender As Object, ByVal e As EventArgs)
        If Me.ModeCombo.SelectedIndex = -1 Then
            Call MsgBox("", MsgBoxStyle.Information)
            Call Me.ModeCombo.Focus()
            Exit Sub
        End If
        If Me.ItemCombo.SelectedIndex = -1 Then
            Call MsgBox("", MsgBoxStyle.Information)
            Call Me.ItemCombo.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Before the row-handle guard, the focused row's target column is set to the difference of two
    ''' of its columns, formatted.
    ''' </summary>
    Private Sub OnGridCellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Me.ItemsGridView.GetFocusedDataRow().Item("") = Format(Val(Me.ItemsGridView.GetFocusedDataRow().Item("")) - Val(Me.ItemsGridView.GetFocusedDataRow().Item("")), "")
        ' In DevExpress grids, negative handles are not data rows, so the total work runs only for
        ' a real data row.
        If Me.ItemsGridView.FocusedRowHandle >= 0 Then
            Me.ItemsGridView.GetFocusedDataRow()

            ' Sums one column over every row of the PrimaryGrid and MainGrid tables. PrepareRow
            ' and FinishRow are called on each row before its value is read.
            Dim i As Integer = 0
            Dim y As Double = 0
            Dim firstTable As DataTable, secondTable As DataTable
            firstTable = CType(Me.PrimaryGrid.DataSource, DataTable)
            For x = 0 To firstTable.Rows.Count - 1
                Dim row As DataRow = firstTable.Rows(x)
                Call PrepareRow(row)
                Call FinishRow(row)
                y += Val(firstTable.Rows(x).Item(""))
                i += 1
            Next
            secondTable = CType(Me.MainGrid.DataSource, DataTable)
            For x = 0 To secondTable.Rows.Count - 1
                Dim row As DataRow = secondTable.Rows(x)
                Call PrepareRow(row)
                Call FinishRow(row)
                y += Val(secondTable.Rows(x).Item(""))
                i += 1
            Next
            ' Row sums of 150 and 50 give an amount of 200. With CodeBox at 30, RemainingBox
            ' becomes 170.
            Me.AmountTextBox.Text = CStr(y)
            Me.RemainingBox.Text = Format(Val(Me.AmountTextBox.Text) - Val(Me.CodeBox.Text), "")

            ' In state 1 the total is rebuilt from scratch. Otherwise the focused row's value is
            ' subtracted from a positive TotalLabel; for example, 100 − 40 gives 60.
            If _currentState = 1 Then
                Call RecalculateTotals()
            Else
                If Val(Me.TotalLabel.Text) > 0 Then
                    Me.TotalLabel.Text = CStr(Val(Me.TotalLabel.Text) - Val(Me.ItemsGridView.GetFocusedDataRow().Item("")))
                End If
            End If
            ' Only shows a message when the cell comparison matches; the edited value is kept.
            If GetColumnState(Me.ItemsGridView.Columns("")) Then
                If CompareCells(Me.ItemsGridView.GetFocusedDataRow().Item(""), Me.ItemsGridView.GetFocusedDataRow().Item(""), False) Then
                    Call MsgBox("", MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets TotalLabel to AmountTextBox minus one column summed over both views. For example, an
    ''' amount of 500 with item rows of 120 and 80 and a detail row of 50 gives 250. Val turns blank
    ''' or non-numeric cells into 0. Several handlers call this after changing AmountTextBox.
    ''' </summary>
    Public Sub RecalculateTotals()
        Me.TotalLabel.Text = Me.AmountTextBox.Text
        Dim re As Double = 0
        For x = 0 To Me.ItemsGridView.RowCount - 1
            re += Val(Me.ItemsGridView.GetRowCellValue(x, ""))
        Next
        For x = 0 To Me.DetailGridView.RowCount - 1
            re += Val(Me.DetailGridView.GetRowCellValue(x, ""))
        Next
        Me.TotalLabel.Text = CStr(Val(Me.TotalLabel.Text) - re)
    End Sub

    ''' <summary>
    ''' A blank QuantityBox leaves ReferenceTextBox unchanged. Otherwise the trimmed quantity is
    ''' appended to a fixed prefix.
    ''' </summary>
    Private Sub UpdateStatusText(ByVal sender As Object, ByVal e As CancelEventArgs)
        If Len(Trim(Me.QuantityBox.Text)) > 0 Then
            Me.ReferenceTextBox.Text = "" & Trim(Me.QuantityBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' Uses late binding, so it works on any sender that exposes the named members. After setting
    ''' the first property to True, it replaces a read-back value of -1 with 0.
    ''' </summary>
    Private Sub OnBindingRefresh(ByVal sender As Object, ByVal e As EventArgs)
        Call CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 Then
            Call CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

    ''' <summary>
    ''' Enables FilterBox only for the two listed mode values and disables it for every other mode.
    ''' </summary>
    Private Sub OnCustomerChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.ModeCombo.Text = "" Or Me.ModeCombo.Text = "" Then
            Call SetControlEnabled(Me.FilterBox, True)
        Else
            Call SetControlEnabled(Me.FilterBox, False)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both grids first, so the columns exist before their captions are set. The third
    ''' case applies one caption set to three filter values.
    ''' </summary>
    Private Sub ApplyFieldLayoutByType(ByVal sender As Object, ByVal e As EventArgs)
        Call BuildPrimaryGrid()
        Call BuildSecondaryGrid()
        Select Case Me.FilterBox.Text
            Case ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
            Case ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
            Case "", "", ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.ItemsGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
                Me.DetailGridView.Columns("").Caption = ""
        End Select
    End Sub

    ''' <summary>
    ''' ModifierKeys must equal Keys.Control exactly, so Ctrl+Shift+S does not submit.
    ''' </summary>
    Private Sub OnSaveShortcutPressed(ByVal sender As Object, ByVal e As KeyEventArgs)
        If Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.S Then Call SubmitEntry(sender)
    End Sub

    ''' <summary>
    ''' Non-numeric label text becomes 0 through Val, and CInt rounds the result. The computed value
    ''' and text are joined into NoteLabel.
    ''' </summary>
    Private Sub PreparePrintParameters(ByVal sender As Object, ByVal e As CancelEventArgs)
        Call AppSettings.Compute(CInt(Val(Me.CaptionLabel.Text)), "", CInt(Val(Me.RemarkLabel.Text)), AppSettings.ComputeFrom, AppSettings.ComputeTo)
        Me.NoteLabel.Text = CStr(AppSettings.ComputedValue) & "" & AppSettings.ComputedText
    End Sub

    Private Sub PrepareSecondaryReport(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Needs an item to be selected, because ItemCombo's index is used as a row index into the
        ' first cached table; an index of -1 has no row.
        Me.NameLabel.Text = CStr(_cacheData.Tables(0).Rows(Me.ItemCombo.SelectedIndex).Item(""))

        Call AppSettings.Compute(CInt(Val(Me.ItemCombo.SelectedValue)), "", CInt(Val(Me.NameLabel.Text)), AppSettings.ComputeFrom, AppSettings.ComputeTo)
        Me.TitleLabel.Text = CStr(AppSettings.ComputedValue) & "" & AppSettings.ComputedText
    End Sub

    ''' <summary>
    ''' Reacts only to Delete. It picks a removal helper based on the filter and mode values, then
    ''' removes the focused detail row.
    ''' </summary>
    Private Sub HandleDeleteKey(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode <> Keys.Delete Then Exit Sub
        Dim y As Double
        Select Case Me.FilterBox.Text
            Case ""
                Select Case Me.ModeCombo.Text
                    Case ""
                        Call CancelSelected()
                    Case ""
                        Call DeleteSelected()
                End Select
            Case ""
                Call ClearSelected()
            Case "", "", ""
                Call ReleaseSelected()
        End Select
        Call Me.DetailGridView.DeleteRow(Me.DetailGridView.FocusedRowHandle)
        Call RefreshGridView(Me.DetailGridView)
        y = 0
        For x = 0 To Me.DetailGridView.RowCount - 1
            y += Val(Me.DetailGridView.GetRowCellValue(x, ""))
        Next
        ' Recalculation happens before the command is built, so the command carries the totals
        ' after the deletion.
        Call RecalculateTotals()
        ' Each figure passes through Val, so non-numeric box text is written as 0. RemainingBox's
        ' value appears twice in the command.
        _commandText = "" & CStr(Val(Me.RemainingBox.Text)) & "" & CStr(Val(Me.RemainingBox.Text)) & "" & CStr(Val(Me.AmountTextBox.Text)) & "" & CStr(Val(Me.CodeBox.Text)) & "" & CStr(Val(Me.TotalLabel.Text)) & "" & CStr(Val(Me._totalLabel.Text))
        _queryRunner.Execute(_commandText)
        Call RefreshView()
        ' Reloads both the current view and the main grid, using the default filter.
        Call RefreshMainGrid(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' A NameLabel value of 12 shows the quantity and order-reference controls, and 13 hides them.
    ''' Any other value leaves their visibility as it was.
    ''' </summary>
    Private Sub ToggleControlsByCode(ByVal sender As Object, ByVal e As EventArgs)
        Select Case Val(Me.NameLabel.Text)
            Case 12
                Call SetControlVisible(Me._filterLabel16, True)
                Call SetControlVisible(Me.QuantityBox, True)
                Call SetControlVisible(Me._filterLabel12, True)
                Call SetControlVisible(Me.OrderRefBox, True)
                Call SetControlVisible(Me.CountLabel, True)
            Case 13
                Call SetControlVisible(Me._filterLabel16, False)
                Call SetControlVisible(Me.QuantityBox, False)
                Call SetControlVisible(Me._filterLabel12, False)
                Call SetControlVisible(Me.OrderRefBox, False)
                Call SetControlVisible(Me.CountLabel, False)
        End Select
    End Sub

    ''' <summary>
    ''' Sets column visibility in both grids from FilterBox; the third case covers three values.
    ''' Like the other validating handlers here, it never cancels.
    ''' </summary>
    Private Sub ApplyPermissionsByType(ByVal sender As Object, ByVal e As CancelEventArgs)
        Select Case Me.FilterBox.Text
            Case ""
                Me.ItemsGridView.Columns("").Visible = True
                Me.ItemsGridView.Columns("").Visible = True
                Me.DetailGridView.Columns("").Visible = True
                Me.DetailGridView.Columns("").Visible = True
            Case ""
                Me.ItemsGridView.Columns("").Visible = False
                Me.ItemsGridView.Columns("").Visible = False
                Me.ItemsGridView.Columns("").Visible = False
                Me.ItemsGridView.Columns("").Visible = True
                Me.DetailGridView.Columns("").Visible = False
                Me.DetailGridView.Columns("").Visible = False
                Me.DetailGridView.Columns("").Visible = False
                Me.DetailGridView.Columns("").Visible = True
            Case "", "", ""
                Me.ItemsGridView.Columns("").Visible = False
                Me.ItemsGridView.Columns("").Visible = False
                Me.ItemsGridView.Columns("").Visible = True
                Me.DetailGridView.Columns("").Visible = False
                Me.DetailGridView.Columns("").Visible = False
                Me.DetailGridView.Columns("").Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Reformats the amount and code boxes, then recomputes the remainder from them; for example,
    ''' 200 − 30 gives 170. RecalculateTotals must come last because it reads the reformatted
    ''' AmountTextBox.
    ''' </summary>
    Private Sub RecalculateDifferences(ByVal sender As Object, ByVal e As CancelEventArgs)
        Me.AmountTextBox.Text = Format(Val(Me.AmountTextBox.Text), "")
        Me.CodeBox.Text = Format(Val(Me.CodeBox.Text), "")
        Me.RemainingBox.Text = Format(Val(Me.AmountTextBox.Text) - Val(Me.CodeBox.Text), "")
        Call RecalculateTotals()
    End Sub
End Class

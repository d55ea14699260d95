' Loads detail rows into the list grid according to the two action combos, keeps a running total
' across the primary and secondary grids, and handles the form's buttons and keys. LoadGridData
' fills the shared _dataSet or _lookupDataSet through _dataGateway with a query built from
' UnitLabel. It copies chosen columns into _detailTable and binds that table to PrimaryGrid, and
' RecalculateTotals reads the bound tables back to put the sum in TotalAmountTextBox. OnSaveClick
' checks the header controls and compares the entered total with the grid sums before calling
' SubmitSearch or ExecuteAction, then ReloadAndReset. The key, tab and help handlers write
' AppSettings.LookupMode or MasterOrigin before opening LookupForm or MasterForm, so those shared
' settings must be set before each dialog is shown.
Partial Public Class RecordEditorForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text is rewritten by OnKindChanged each time the kind selection is validated.
    ''' </summary>
    Friend CaptionLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' RecalculateTotals writes the summed amount here, and OnSaveClick reads it back as the
    ''' entered total, which must be non-empty, non-zero and not below the grid sum.
    ''' </summary>
    Friend TotalAmountTextBox As System.Windows.Forms.TextBox

    '''<summary>
    ''' 明細一覧にデータを取得する
    '''</summary>
    Public Sub LoadGridData()
        ' The outer Select picks a group of ActionCombo2 values and the inner one picks an
        ' ActionCombo value. Select Case runs only the first Case that matches, so at most one
        ' branch loads rows.
        Select Case ActionCombo2.Text
            Case "", "", ""
                Select Case ActionCombo.Text
                    Case ""
                        ' The view's columns are cleared and BuildPrimaryGrid is called first, so
                        ' this branch's column layout is in place before any rows are added.
                        ListGridView.Columns.Clear()
                        BuildPrimaryGrid()
                        Dim i As Integer = 0
                        ' Clearing the result set first keeps rows from an earlier load out of
                        ' this copy loop.
                        _dataSet.Clear()
                        ' Val reads the leading number of the label, so "12abc" gives 12 and text
                        ' with no leading digits gives 0, and that number goes into the query.
                        _sqlText = "" & CStr(Val(UnitLabel.Text)) & ""
                        _dataGateway.FillDataSet(_sqlText, _dataSet)
                        ' Only the first result table is read. In this branch source values go to
                        ' detail columns 0–8, 10, 11 and 13, and column 19 is set to 0 on every
                        ' new row.
                        For i = 0 To _dataSet.Tables(0).Rows.Count - 1
                            Dim dr As DataRow = _detailTable.NewRow
                            dr(0) = _dataSet.Tables(0).Rows(i)("")
                            dr(1) = _dataSet.Tables(0).Rows(i)("")
                            dr(2) = _dataSet.Tables(0).Rows(i)("")
                            dr(3) = _dataSet.Tables(0).Rows(i)("")
                            dr(4) = _dataSet.Tables(0).Rows(i)("")
                            dr(5) = _dataSet.Tables(0).Rows(i)("")
                            dr(6) = _dataSet.Tables(0).Rows(i)("")
                            dr(7) = _dataSet.Tables(0).Rows(i)("")
                            dr(8) = _dataSet.Tables(0).Rows(i)("")
                            dr(10) = _dataSet.Tables(0).Rows(i)("")
                            dr(11) = _dataSet.Tables(0).Rows(i)("")
                            dr(13) = _dataSet.Tables(0).Rows(i)("")
                            dr(19) = 0
                            _detailTable.Rows.Add(dr)
                            ' This assignment runs once per copied row, so when the query returns
                            ' no rows PrimaryGrid keeps whatever DataSource it already had.
                            Me.PrimaryGrid.DataSource = _detailTable
                        Next

                    ' Unlike the first branch, this one fills detail column 9 and leaves columns
                    ' 4–6 unset.
                    Case ""
                        ListGridView.Columns.Clear()
                        BuildPrimaryGrid()
                        Dim i As Integer = 0
                        _dataSet.Clear()
                        Dim condition As String = ""
                        ' The condition string is placed between the unit value and the end of the
                        ' query text.
                        _sqlText = "" & CStr(Val(UnitLabel.Text)) & "" & condition & ""
                        _dataGateway.FillDataSet(_sqlText, _dataSet)
                        For i = 0 To _dataSet.Tables(0).Rows.Count - 1
                            Dim dr As DataRow = _detailTable.NewRow
                            dr(0) = _dataSet.Tables(0).Rows(i)("")
                            dr(1) = _dataSet.Tables(0).Rows(i)("")
                            dr(2) = _dataSet.Tables(0).Rows(i)("")
                            dr(3) = _dataSet.Tables(0).Rows(i)("")
                            dr(7) = _dataSet.Tables(0).Rows(i)("")
                            dr(8) = _dataSet.Tables(0).Rows(i)("")
                            dr(9) = _dataSet.Tables(0).Rows(i)("")
                            dr(10) = _dataSet.Tables(0).Rows(i)("")
                            dr(11) = _dataSet.Tables(0).Rows(i)("")
                            dr(13) = _dataSet.Tables(0).Rows(i)("")
                            dr(19) = 0
                            _detailTable.Rows.Add(dr)
                            Me.PrimaryGrid.DataSource = _detailTable
                        Next

                    ' This branch copies into the same detail columns as the first branch.
                    Case ""
                        ListGridView.Columns.Clear()
                        BuildPrimaryGrid()
                        Dim i As Integer = 0
                        _dataSet.Clear()
                        _sqlText = "" & CStr(Val(UnitLabel.Text)) & ""
                        _dataGateway.FillDataSet(_sqlText, _dataSet)
                        For i = 0 To _dataSet.Tables(0).Rows.Count - 1
                            Dim dr As DataRow = _detailTable.NewRow
                            dr(0) = _dataSet.Tables(0).Rows(i)("")
                            dr(1) = _dataSet.Tables(0).Rows(i)("")
                            dr(2) = _dataSet.Tables(0).Rows(i)("")
                            dr(3) = _dataSet.Tables(0).Rows(i)("")
                            dr(4) = _dataSet.Tables(0).Rows(i)("")
                            dr(5) = _dataSet.Tables(0).Rows(i)("")
                            dr(6) = _dataSet.Tables(0).Rows(i)("")
                            dr(7) = _dataSet.Tables(0).Rows(i)("")
                            dr(8) = _dataSet.Tables(0).Rows(i)("")
                            dr(10) = _dataSet.Tables(0).Rows(i)("")
                            dr(11) = _dataSet.Tables(0).Rows(i)("")
                            dr(13) = _dataSet.Tables(0).Rows(i)("")
                            dr(19) = 0
                            _detailTable.Rows.Add(dr)
                            Me.PrimaryGrid.DataSource = _detailTable
                        Next
                End Select

            ' The second ActionCombo2 group has its own mapping, which depends on the ActionCombo
            ' value.
            Case "", "", ""
                Select Case ActionCombo.Text
                    Case ""
                        ListGridView.Columns.Clear()
                        BuildPrimaryGrid()
                        Dim i As Integer = 0
                        _dataSet.Clear()
                        _sqlText = "" & CStr(Val(UnitLabel.Text)) & ""
                        _dataGateway.FillDataSet(_sqlText, _dataSet)
                        For i = 0 To _dataSet.Tables(0).Rows.Count - 1
                            Dim dr As DataRow = _detailTable.NewRow
                            dr(0) = _dataSet.Tables(0).Rows(i)("")
                            dr(1) = _dataSet.Tables(0).Rows(i)("")
                            dr(2) = _dataSet.Tables(0).Rows(i)("")
                            dr(3) = _dataSet.Tables(0).Rows(i)("")
                            dr(4) = _dataSet.Tables(0).Rows(i)("")
                            dr(5) = _dataSet.Tables(0).Rows(i)("")
                            dr(6) = _dataSet.Tables(0).Rows(i)("")
                            dr(7) = _dataSet.Tables(0).Rows(i)("")
                            dr(8) = _dataSet.Tables(0).Rows(i)("")
                            dr(10) = _dataSet.Tables(0).Rows(i)("")
                            dr(11) = _dataSet.Tables(0).Rows(i)("")
                            dr(13) = _dataSet.Tables(0).Rows(i)("")
                            dr(19) = 0
                            _detailTable.Rows.Add(dr)
                            Me.PrimaryGrid.DataSource = _detailTable
                        Next

                    ' This branch fills _lookupDataSet instead of _dataSet, so the contents of
                    ' _dataSet are left as they were. It also copies detail column 12.
                    Case "", ""
                        ListGridView.Columns.Clear()
                        BuildPrimaryGrid()
                        Dim i As Integer = 0
                        _lookupDataSet.Clear()
                        _sqlText = "" & CStr(Val(UnitLabel.Text)) & ""
                        _dataGateway.FillDataSet(_sqlText, _lookupDataSet)
                        For i = 0 To _lookupDataSet.Tables(0).Rows.Count - 1
                            Dim dr As DataRow = _detailTable.NewRow
                            dr(0) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(1) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(2) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(3) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(7) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(8) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(9) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(10) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(11) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(12) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(13) = _lookupDataSet.Tables(0).Rows(i)("")
                            dr(19) = 0
                            _detailTable.Rows.Add(dr)
                            Me.PrimaryGrid.DataSource = _detailTable
                        Next
                End Select
        End Select

        ' After the rows are loaded, one ActionCombo value makes both grids read-only and every
        ' other value leaves them editable.
        ApplyModeSelection()
        If ActionCombo.Text = "" Then
            For rowIndex As Integer = 0 To ListGridView.RowCount - 1
                ' Each row's cell is written back as a Double, and RecalculateTotals runs after
                ' every row. A DBNull value would make CDbl throw here.
                ListGridView.SetRowCellValue(rowIndex, "", CDbl(ListGridView.GetRowCellValue(rowIndex, "")))
                RecalculateTotals()
            Next
            ListGridView.OptionsBehavior.Editable = False
            DetailGrid.OptionsBehavior.Editable = False
        Else
            ' Every other ActionCombo value lets both grids be edited.
            ListGridView.OptionsBehavior.Editable = True
            DetailGrid.OptionsBehavior.Editable = True
        End If
        ' Auto width is turned off so BestFitColumns sizes each column to its content instead of
        ' stretching the columns to fill the view.
        ListGridView.OptionsView.ColumnAutoWidth = False
        ListGridView.BestFitColumns()
        ' The grid gets focus and a focused column only when it has rows.
        If ListGridView.RowCount > 0 Then
            PrimaryGrid.Focus()
            ListGridView.FocusedColumn = ListGridView.Columns("")
        End If
    End Sub

    '''<summary>
    ''' 合計を再計算する
    '''</summary>
    Public Sub RecalculateTotals()
        ' UpdateCurrentRow commits a pending cell edit in the view to the bound row, so the sums
        ' below include it.
        ListGridView.UpdateCurrentRow()
        Dim count As Integer = 0
        Dim total As Double = 0
        ' This needs PrimaryGrid.DataSource to be a DataTable, as LoadGridData sets it. Any other
        ' bound type makes the cast throw.
        Dim listTable As DataTable = CType(PrimaryGrid.DataSource, DataTable)
        For i As Integer = 0 To listTable.Rows.Count - 1
            Dim dr As DataRow = listTable.Rows(i)
            ' BeginEdit followed by EndEdit closes any edit still open on the row before its
            ' amount is read.
            dr.BeginEdit()
            dr.EndEdit()
            ' Each amount must be numeric, because a DBNull value makes CDbl throw.
            total += CDbl(listTable.Rows(i)(""))
            count += 1
        Next
        ' Rows of the secondary grid are added to the same total. For example, primary amounts 100
        ' and 50 plus a secondary amount of 25 give 175.
        Dim secondTable As DataTable = CType(SecondaryGrid.DataSource, DataTable)
        For j As Integer = 0 To secondTable.Rows.Count - 1
            Dim dr As DataRow = secondTable.Rows(j)
            dr.BeginEdit()
            dr.EndEdit()
            total += CDbl(secondTable.Rows(j)(""))
            count += 1
        Next
        For k As Integer = 0 To ListGridView.RowCount - 1
            ' In each row, the difference between two cell values is formatted and written into
            ' another cell.
            ListGridView.SetRowCellValue(k, "", Format(CDbl(ListGridView.GetRowCellValue(k, "")) - CDbl(ListGridView.GetRowCellValue(k, "")), ""))
        Next
        ' CStr turns the Double into text using the current culture's number format.
        TotalAmountTextBox.Text = CStr(total)
    End Sub

    '''<summary>
    ''' 日付を登録する
    '''</summary>
    Public Sub PrintReceipt(sender As Object)
        ' The statement runs only when _editMode is 0, the status number is positive and the event
        ' came from _datePicker. In every other case nothing happens.
        If _editMode = 0 And Val(StatusLabel.Text) > 0 AndAlso sender Is _datePicker Then
            ' Single quotes in the email text and the sort text are doubled, so O'Neil becomes
            ' O''Neil and stays inside its SQL string literal.
            _sqlText = "" & Format(_datePicker.Value, "") & "" & Format(_datePicker.Value, "") & "" & Replace(Trim(EmailBox.Text), "'", "''") & "" & Replace(SortCombo.Text, "'", "''") & "" & CStr(Val(StatusLabel.Text))
            _dataGateway.ExecuteSql(_sqlText)
            MsgBox("", MsgBoxStyle.Information)
            ' After the statement runs, the view is reset and the grid is refreshed with the
            ' default filter.
            ResetView()
            RefreshGrid(AppSettings.DefaultFilter)
        End If
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs)
        ' The picker is limited to the configured period before LoadFormData runs. If MinDate is
        ' set above the current MaxDate, the control throws.
        _datePicker.MinDate = AppSettings.PeriodStart
        _datePicker.MaxDate = AppSettings.PeriodEnd
        LoadFormData()
    End Sub

    '''<summary>
    ''' 編集ボタン押下
    '''</summary>
    Private Sub OnEditClick(sender As Object, e As EventArgs)
        ' A role index other than 0 must also pass IsPermitted. Role 0 skips that check but still
        ' has to pass CanEdit.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsPermitted("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterNewMode()
    End Sub

    Private Sub OnDeleteClick(sender As Object, e As EventArgs)
        ' This uses the same role gate as the edit button, then checks CanDelete before
        ' EnterViewMode.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsPermitted("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterViewMode()
    End Sub

    '''<summary>
    ''' 保存ボタン押下
    '''</summary>
    Private Sub OnSaveClick(sender As Object, e As EventArgs)
        ' The checks run in order. The first one that fails shows a message, moves focus to that
        ' control and exits, so nothing is saved.
        If ActionCombo2.SelectedIndex = -1 Or Trim(ActionCombo2.Text = "") Then
            MsgBox("", MsgBoxStyle.Information)
            ActionCombo2.Focus()
            Exit Sub
        End If
        If CategoryCombo.SelectedIndex = -1 Or Trim(CategoryCombo.Text = "") Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryCombo.Focus()
            Exit Sub
        End If
        ' A category whose value equals the unit number is rejected, and focus goes to the code
        ' box.
        If CategoryCombo.SelectedValue = Val(UnitLabel.Text) Then
            MsgBox("", MsgBoxStyle.Information)
            CodeTextBox.Focus()
            Exit Sub
        End If
        If Trim(CodeTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CodeTextBox.Focus()
            Exit Sub
        End If
        If Trim(TotalAmountTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TotalAmountTextBox.Focus()
            Exit Sub
        End If
        ' Val also turns non-numeric text into 0, so "abc" is rejected here along with an actual
        ' zero.
        If Val(TotalAmountTextBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            TotalAmountTextBox.Focus()
            Exit Sub
        End If
        If SortCombo.SelectedIndex = -1 Or Trim(SortCombo.Text = "") Then
            MsgBox("", MsgBoxStyle.Information)
            SortCombo.Focus()
            Exit Sub
        End If

        ' Amounts from ListGridView and DetailGrid are summed and DBNull cells are skipped. Each
        ' partial sum is passed through Format and CDbl again.
        Dim sum As Double = 0
        ' The remainder label is cleared first, so an old value does not stay when the totals
        ' match.
        AmountLabel.Text = ""
        For i As Integer = 0 To ListGridView.RowCount - 1
            If Not IsDBNull(ListGridView.GetRowCellValue(i, "")) Then
                sum = CDbl(Format(sum + CDbl(ListGridView.GetRowCellValue(i, "")), ""))
            End If
        Next
        For j As Integer = 0 To DetailGrid.RowCount - 1
            If Not IsDBNull(DetailGrid.GetRowCellValue(j, "")) Then
                sum = CDbl(Format(sum + CDbl(DetailGrid.GetRowCellValue(j, "")), ""))
            End If
        Next

        ' An entered total below the grid sum is rejected. A total above it shows the remainder
        ' and asks for confirmation; for example, 1000 entered against a sum of 800 shows 200.
        If Val(TotalAmountTextBox.Text) < sum Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Val(TotalAmountTextBox.Text) > sum Then
            AmountLabel.Text = CStr(Val(TotalAmountTextBox.Text) - sum)
            If MsgBox("" & AmountLabel.Text & "", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                TotalAmountTextBox.Focus()
                Exit Sub
            End If
        End If

        ' _editMode 1 calls SubmitSearch and every other mode calls ExecuteAction. ReloadAndReset
        ' runs after either one.
        If _editMode = 1 Then
            SubmitSearch()
        Else
            ExecuteAction()
        End If
        ReloadAndReset()
    End Sub

    '''<summary>
    ''' 削除ボタン押下
    '''</summary>
    Private Sub OnRemoveClick(sender As Object, e As EventArgs)
        ' This uses the same role gate, then CanRemove. CommitChanges and DiscardAndReset run only
        ' after the user answers Yes.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsPermitted("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanRemove("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            CommitChanges()
            DiscardAndReset()
        End If
    End Sub

    Private Sub OnCancelClick(sender As Object, e As EventArgs)
        ResetView()
    End Sub

    Private Sub OnCloseClick(sender As Object, e As EventArgs)
        CloseForm()
    End Sub

    Private Sub OnKindChanged(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' Each kind refills CategoryCombo and ActionCombo with queries scoped by
        ' AppSettings.BranchId and sets both labels. Only the third and fourth cases show the hint
        ' label and the quantity box.
        Select Case ActionCombo2.Text
            Case ""
                FillComboFromView(CategoryCombo, "" & CStr(AppSettings.BranchId) & "")
                FillComboWithLookup(ActionCombo, "" & CStr(AppSettings.BranchId) & "")
                CaptionLabel.Text = ""
                _referenceLabel.Text = ""
                _firstHintLabel.Visible = False
                QuantityTextBox.Visible = False
            Case ""
                FillComboFromView(CategoryCombo, "" & CStr(AppSettings.BranchId) & "")
                FillComboWithLookup(ActionCombo, "" & CStr(AppSettings.BranchId) & "")
                CaptionLabel.Text = ""
                _referenceLabel.Text = ""
                _firstHintLabel.Visible = False
                QuantityTextBox.Visible = False
            Case ""
                FillComboFromView(CategoryCombo, "" & CStr(AppSettings.BranchId) & "")
                FillComboWithLookup(ActionCombo, "" & CStr(AppSettings.BranchId) & "")
                CaptionLabel.Text = ""
                _referenceLabel.Text = ""
                _firstHintLabel.Visible = True
                QuantityTextBox.Visible = True
            Case ""
                FillComboFromView(CategoryCombo, "" & CStr(AppSettings.BranchId) & "")
                FillComboWithLookup(ActionCombo, "" & CStr(AppSettings.BranchId) & "")
                CaptionLabel.Text = ""
                _referenceLabel.Text = ""
                _firstHintLabel.Visible = True
                QuantityTextBox.Visible = True
            Case ""
                FillComboFromView(CategoryCombo, "" & CStr(AppSettings.BranchId) & "")
                FillComboWithLookup(ActionCombo, "" & CStr(AppSettings.BranchId) & "")
                CaptionLabel.Text = ""
                _referenceLabel.Text = ""
                _firstHintLabel.Visible = False
                QuantityTextBox.Visible = False
            Case ""
                FillComboFromView(CategoryCombo, "" & CStr(AppSettings.BranchId) & "")
                FillComboWithLookup(ActionCombo, "" & CStr(AppSettings.BranchId) & "")
                CaptionLabel.Text = ""
                _referenceLabel.Text = ""
                _firstHintLabel.Visible = False
                QuantityTextBox.Visible = False
        End Select
    End Sub

    Private Sub OnKeyDown(sender As Object, e As KeyEventArgs)
        ' F1 opens LookupForm modally after setting LookupMode. F2 opens MasterForm without
        ' waiting, as an MDI child of SessionInfo, after flagging that this form opened it.
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupMode = ""
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                AppSettings.MasterOpenedFromForm = True
                AppSettings.MasterOrigin = ""
                My.Forms.MasterForm.MdiParent = My.Forms.SessionInfo
                My.Forms.MasterForm.Show()
        End Select
    End Sub

    Private Sub OnHelpClick(sender As Object, e As EventArgs)
        AppSettings.LookupMode = ""
        My.Forms.LookupForm.ShowDialog()
    End Sub

    Private Sub OnKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter sends a keystroke through SendKeys and then goes on to the character check below.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        ' Only ASCII letters and digits continue: 65–90 (A–Z), 97–122 (a–z) and 48–57 (0–9). And
        ' binds tighter than Or, so each range is tested as a pair.
        If Not (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        End If
        ' The typed character is stored in AppSettings.FirstKey before the lookup dialog opens.
        AppSettings.FirstKey = CStr(e.KeyChar)
        If sender.Equals(CodeTextBox) Then
            ' The lookup mode depends on the ActionCombo2 group. If no case matches, LookupMode
            ' keeps its previous value when the dialog opens.
            Select Case ActionCombo2.Text
                Case "", ""
                    AppSettings.LookupMode = ""
                Case "", ""
                    AppSettings.LookupMode = ""
                Case ""
                    AppSettings.LookupMode = ""
                Case ""
                    AppSettings.LookupMode = ""
            End Select
            My.Forms.LookupForm.ShowDialog()
        End If
        ' The address box always opens the lookup with the same single mode.
        If sender.Equals(AddressBox) Then
            AppSettings.LookupMode = ""
            My.Forms.LookupForm.ShowDialog()
        End If
    End Sub

    Private Sub OnTabChanged(sender As Object, e As EventArgs)
        ' This uses the same ActionCombo2-to-mode mapping as the code box, and the lookup opens on
        ' every tab change.
        Select Case ActionCombo2.Text
            Case "", ""
                AppSettings.LookupMode = ""
            Case "", ""
                AppSettings.LookupMode = ""
            Case ""
                AppSettings.LookupMode = ""
            Case ""
                AppSettings.LookupMode = ""
        End Select
        My.Forms.LookupForm.ShowDialog()
    End Sub

    Private Sub OnShortcutKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                ' Unlike OnKeyDown, F1 here chooses the lookup mode from the ActionCombo2 group
                ' before opening LookupForm.
                Select Case ActionCombo2.Text
                    Case "", ""
                        AppSettings.LookupMode = ""
                    Case "", ""
                        AppSettings.LookupMode = ""
                    Case ""
                        AppSettings.LookupMode = ""
                    Case ""
                        AppSettings.LookupMode = ""
                End Select
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                AppSettings.MasterOpenedFromForm = True
                AppSettings.MasterOrigin = ""
                My.Forms.MasterForm.MdiParent = My.Forms.SessionInfo
                My.Forms.MasterForm.Show()
        End Select
    End Sub

    '''<summary>
    ''' 印刷ボタン押下
    '''</summary>
    Private Sub OnPrintClick(sender As Object, e As EventArgs)
        ' The list tab is selected first, so the grid that gets printed is the visible one.
        DetailTabs.SelectedTabPage = ListPage
        If CategoryCombo.SelectedIndex = -1 Or Trim(CategoryCombo.Text = "") Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryCombo.Focus()
            Exit Sub
        End If
        If ActionCombo2.SelectedIndex = -1 Or Trim(ActionCombo2.Text = "") Then
            MsgBox("", MsgBoxStyle.Information)
            ActionCombo2.Focus()
            Exit Sub
        End If
        If Trim(CodeTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CodeTextBox.Focus()
            Exit Sub
        End If
        ' The rows are loaded again before printing, so the printout follows the current combo
        ' selections.
        LoadGridData()
        AppSettings.PrintGrid(ListGridView, "")
    End Sub

    Private Sub OnNameKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub OnAmountKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        ' Backspace (8) is always allowed. Any other key that IsNumericKey rejects is replaced by
        ' Chr(0), which stops it from being typed.
        If e.KeyChar <> Chr(8) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

End Class

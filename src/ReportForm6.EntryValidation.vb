Imports System.ComponentModel

Partial Public Class ReportForm6
    Inherits Form

    ''' <summary>
    ''' Reads one settings row at a time from _dataSetFilters and picks a branch by the row's key
    ''' cell. Each branch copies a Boolean into Visible, and into TabStop for editors, and copies a
    ''' string into a label's Text or a grid column's Caption. A row whose key matches no branch is
    ''' skipped. An empty table changes nothing, because the loop runs to Rows.Count - 1. CBool and
    ''' CStr throw on a cell that cannot be converted, so one bad row stops the whole method before
    ''' the layouts are loaded.
    ''' </summary>
    Private Sub ImportRowsFromGrid(ByVal sender As Object, ByVal e As System.EventArgs)
        _sqlText = ""
        ' Only Tables(0) of the filled set is read, so the fill must leave at least one table in
        ' _dataSetFilters.
        _command.FillDataSet(_sqlText, _dataSetFilters)
        For i As Integer = 0 To _dataSetFilters.Tables(0).Rows.Count - 1
            Dim fieldName As Object = _dataSetFilters.Tables(0).Rows(i)("")
            ' Branches differ in how much they touch. Some set a label, an editor's TabStop and
            ' Visible, and an ItemGridView column together. Others set only a column of another
            ' view, or only a label.
            If fieldName = "" Then
                _labelNotes.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                _labelNotes.Text = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
                ' TabStop is driven from the row as well as Visible, so a row can take the editor
                ' out of the tab order and not just hide it.
                ContractEdit.TabStop = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ContractEdit.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Caption = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
            ElseIf fieldName = "" Then
                SummaryView.Columns("").Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                SummaryView.Columns("").Caption = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
            ElseIf fieldName = "" Then
                DetailGridView2.Columns("").Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                DetailGridView2.Columns("").Caption = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
            ElseIf fieldName = "" Then
                _labelPostal.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                _labelPostal.Text = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
            ElseIf fieldName = "" Then
                OrderDateEdit.TabStop = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                OrderDateEdit.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Caption = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
            ElseIf fieldName = "" Then
                _labelPeriodEnd.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                _labelPeriodEnd.Text = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
                BranchLookup.TabStop = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                BranchLookup.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Caption = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
            ElseIf fieldName = "" Then
                _labelAudit.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                _labelAudit.Text = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
                CompanyLookUp.TabStop = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                CompanyLookUp.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Caption = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
            ElseIf fieldName = "" Then
                _labelAuditNote.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                _labelAuditNote.Text = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
                LinkBox.TabStop = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                LinkBox.Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Visible = CBool(_dataSetFilters.Tables(0).Rows(i)(""))
                ItemGridView.Columns("").Caption = CStr(_dataSetFilters.Tables(0).Rows(i)(""))
            End If
        Next
        ' A second fill loads _dataSetGroups after the visibility loop. Nothing later in this
        ' method reads it.
        _sqlText = ""
        _command.FillDataSet(_sqlText, _dataSetGroups)
        ' The saved layouts are loaded after the loop, so they see the columns as the settings
        ' rows left them.
        AppSettings.LoadGridLayout(ItemGridView, "")
        AppSettings.LoadGridLayout(DetailGridView, "")
        ' ColumnAutoWidth is turned off before BestFitColumns. Otherwise the grid would stretch
        ' the columns to the view width instead of keeping the fitted widths.
        ItemGridView.OptionsView.ColumnAutoWidth = False
        ItemGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Limits both date editors to the range AppSettings.PeriodStart..PeriodEnd. It then toggles
    ''' the category label and due-date picker as a pair and refreshes _searchText when the search
    ''' mode matches. InitializeControls runs before any restriction data is loaded. Each
    ''' restriction block has the same shape: it takes the editor out of the tab order, builds the
    ''' text from the restriction value, fills a data set of its own, and tells the user when no
    ''' rows come back.
    ''' </summary>
    Private Sub CheckRequiredFields(ByVal sender As Object, ByVal e As System.EventArgs)
        OrderDateEdit.Properties.MinValue = AppSettings.PeriodStart
        OrderDateEdit.Properties.MaxValue = AppSettings.PeriodEnd
        DueDateEdit.Properties.MinValue = AppSettings.PeriodStart
        DueDateEdit.Properties.MaxValue = AppSettings.PeriodEnd
        ' _labelCategory and DueDatePicker always share one visibility: both are shown in one case
        ' and both are hidden otherwise.
        If AppSettings.CategoryMode = "" Then
            _labelCategory.Visible = True
            DueDatePicker.Visible = True
        Else
            _labelCategory.Visible = False
            DueDatePicker.Visible = False
        End If
        If AppSettings.SearchMode = "" Then
            ' _searchText changes only when the search mode matches; otherwise it keeps whatever
            ' value it held before.
            _searchText = CStr(_command.ExecuteScalar("" & CStr(AppSettings.PeriodId) & ""))
        End If
        InitializeControls()
        ' UCase makes the setting side of the comparison case-insensitive, so a setting stored in
        ' any letter case selects the same block.
        If UCase(AppSettings.CustomerRestriction) = "" Then
            CustomerEdit.TabStop = False
            _sqlText = "" & AppSettings.CustomerRestrictionValue
            _command.FillDataSet(_sqlText, _accountData)
            ' Zero rows only brings up a message. The method carries on, and the editor stays out
            ' of the tab order.
            If _accountData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.CategoryRestriction) = "" Then
            CategoryEdit.TabStop = False
            _sqlText = "" & AppSettings.CategoryRestrictionValue
            _command.FillDataSet(_sqlText, _dataSetCache)
            If _dataSetCache.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.PeriodRestriction) = "" Then
            PeriodLookUp.TabStop = False
            _sqlText = "" & AppSettings.PeriodRestrictionValue
            _command.FillDataSet(_sqlText, _customerData)
            If _customerData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.ContractRestriction) = "" Then
            ContractEdit.TabStop = False
            _sqlText = "" & AppSettings.ContractRestrictionValue
            _command.FillDataSet(_sqlText, _dataSetScratch)
            If _dataSetScratch.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        ' The branch restriction fills _dataSetCurrent but changes no TabStop, unlike the four
        ' blocks above it.
        If UCase(AppSettings.BranchRestriction) = "" Then
            _sqlText = "" & AppSettings.BranchRestrictionValue
            _command.FillDataSet(_sqlText, _dataSetCurrent)
            If _dataSetCurrent.Tables(0).Rows.Count = 0 Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two gates run before ShowNewEntryState. The role at index 0 skips the permission check.
    ''' Because And does not short-circuit, HasPermission is still called in that case. The second
    ''' gate requires CanAdd. When a gate refuses, the method shows a message and returns without
    ''' any result, so callers cannot tell it refused.
    ''' </summary>
    Private Sub ExecuteFirstAction(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasPermission("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ShowNewEntryState()
    End Sub

    ''' <summary>
    ''' After the role and CanEdit gates, two scalar queries keyed on the amount decide the flow. A
    ''' zero result moves straight to SetBrowseState. A non-zero result first asks Yes/No. On the
    ''' first query, No ends the method. On the second query, a zero result returns at once and a
    ''' non-zero result reaches SetBrowseState only on Yes. SetBrowseState can therefore run up to
    ''' twice in one call.
    ''' </summary>
    Private Sub ConfirmAndSubmit(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasPermission("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Val keeps only the leading number. "250 kg" gives 250 and an empty label gives 0, so the
        ' query text always carries a number.
        _sqlText = "" & CStr(Val(AmountLabel.Text))
        If _command.ExecuteScalar(_sqlText) = 0 Then
            SetBrowseState()
        Else
            If MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            SetBrowseState()
        End If
        _sqlText = "" & CStr(Val(AmountLabel.Text))
        If _command.ExecuteScalar(_sqlText) = 0 Then
            SetBrowseState()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            SetBrowseState()
        End If
    End Sub

    ''' <summary>
    ''' Guards run in a fixed order. The first one that fails shows a message, focuses its control
    ''' and exits, so the user sees one problem at a time from top to bottom. When every guard
    ''' passes, the record is saved, the balance is updated, and up to three group items are
    ''' inserted. Last, the form returns to list mode and the three checkboxes are cleared.
    ''' </summary>
    Private Sub ValidateBeforeSave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' EditValue is compared late-bound, and Nothing compares equal to 0. A lookup with no
        ' selection therefore fails this check in the same way as one holding 0.
        If BranchLookup.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            BranchLookup.Focus()
            Exit Sub
        End If
        ' Val turns non-numeric text into 0, so "abc" fails here just like "0", while "0.5"
        ' passes.
        If Val(PriceTextBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            PriceTextBox.Focus()
            Exit Sub
        End If
        ' Quantity is only checked for being non-empty here. HasMatchingEntry later converts it
        ' with CDbl, which needs numeric text.
        If QuantityTextBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityTextBox.Focus()
            Exit Sub
        End If
        If CategoryLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryLookUp.Focus()
            Exit Sub
        End If
        If RegionEdit.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            RegionEdit.Focus()
            Exit Sub
        End If
        If CustomerLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            CustomerLookUp.Focus()
            Exit Sub
        End If
        If CustomerEdit.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            CustomerEdit.Focus()
            Exit Sub
        End If
        If CategoryEdit.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryEdit.Focus()
            Exit Sub
        End If
        If PeriodLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            PeriodLookUp.Focus()
            Exit Sub
        End If
        ' Trim makes text that is only spaces count as empty.
        If Trim(CurrencyLookup.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CurrencyLookup.Focus()
            Exit Sub
        End If
        If Trim(CodeEdit.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CodeEdit.Focus()
            Exit Sub
        End If
        If Trim(ContractEdit.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ContractEdit.Focus()
            Exit Sub
        End If
        ' The selected category's column value decides which cell of the first detail row must
        ' hold a value.
        Dim category As Object = CategoryLookUp.GetColumnValue("")
        If category = "" Then
            ' Only row 0 of DetailGridView is checked, and its amount must be strictly positive: 0
            ' or -5 fails, 0.01 passes. Focus goes to ResultGrid rather than the view.
            If CDbl(DetailGridView.GetRowCellValue(0, AppSettings.AmountColumn)) <= 0 Then
                MsgBox("", MsgBoxStyle.Information)
                ResultGrid.Focus()
                Exit Sub
            End If
        ElseIf category = "" OrElse category = "" Then
            ' The ReferenceColumn setting picks the check for row 0: non-blank text in one case,
            ' and a strictly positive number otherwise.
            If AppSettings.ReferenceColumn = "" Then
                If Trim(CStr(DetailGridView.GetRowCellValue(0, AppSettings.ReferenceColumn))) = "" Then
                    MsgBox("", MsgBoxStyle.Information)
                    ResultGrid.Focus()
                    Exit Sub
                End If
            ElseIf CDbl(DetailGridView.GetRowCellValue(0, AppSettings.ReferenceColumn)) <= 0 Then
                MsgBox("", MsgBoxStyle.Information)
                ResultGrid.Focus()
                Exit Sub
            End If
        End If
        ' AndAlso asks the question only when the discount parses to 0, so an empty box or "0"
        ' asks and "5" does not. Answering No refocuses the box and stops. Yes goes on.
        If Val(DiscountTextBox.Text) = 0 AndAlso MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            DiscountTextBox.Focus()
            Exit Sub
        End If
        If Val(TaxTextBox.Text) = 0 AndAlso MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            TaxTextBox.Focus()
            Exit Sub
        End If
        ' The duplicate check returns focus to the price box, not to the code box it compares.
        If HasDuplicateCode() Then
            MsgBox("", MsgBoxStyle.Critical)
            PriceTextBox.Focus()
            Exit Sub
        End If
        ' AndAlso means HasMatchingEntry, and its query, runs only when TotalLabel parses to 0.
        If Val(TotalLabel.Text) = 0 AndAlso HasMatchingEntry() Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityTextBox.Focus()
            Exit Sub
        End If
        ' _currentRecordIndex = 1 selects RunSaveProcedure, and any other value selects
        ' SaveAllRecords. The same flag picks the query shape in the three check functions below.
        If _currentRecordIndex = 1 Then
            RunSaveProcedure()
        Else
            SaveAllRecords()
        End If
        UpdateBalance()
        ' rowCount is fetched once and shared by all three group blocks. A zero count stops with a
        ' message, but by then the record has already been saved and the balance updated.
        Dim rowCount As Integer = GetRowCount("")
        Dim period As String = ""
        ' The period text wraps PeriodStart and PeriodEnd, both formatted with
        ' AppSettings.DateFormat, and the same text is passed to every InsertItem call.
        period = "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & ""
        ' A group is inserted only when its combo has a selection (SelectedIndex -1 means none)
        ' and its quantity parses above 0. And evaluates both sides either way. For example, a
        ' selection with EndBox "3" inserts with quantity 3, while "0" or "" skips the group.
        If Not (GroupOneCombo.SelectedIndex = -1) And Val(EndBox.Text) > 0 Then
            If rowCount = 0 Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' The first argument comes from the _dataSetLocations row at the combo's
            ' SelectedIndex, so the combo's items must be in the same order as that table's rows.
            InsertItem(CInt(_dataSetLocations.Tables(0).Rows(GroupOneCombo.SelectedIndex)("")), CInt(GroupOneCombo.SelectedValue), CInt(Val(AmountLabel.Text)), rowCount, PriceTextBox.Text, period, DateEditor.Text, Val(EndBox.Text), Trim(NoteBox2.Text), ActiveCheck.Checked)
        End If
        If Not (GroupTwoCombo.SelectedIndex = -1) And Val(SecondQuantityBox.Text) > 0 Then
            If rowCount = 0 Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Same rule as the first group: the GroupTwoCombo items must line up row for row with
            ' _dataSetStatuses.
            InsertItem(CInt(_dataSetStatuses.Tables(0).Rows(GroupTwoCombo.SelectedIndex)("")), CInt(GroupTwoCombo.SelectedValue), CInt(Val(AmountLabel.Text)), rowCount, PriceTextBox.Text, period, DateEditor.Text, Val(SecondQuantityBox.Text), Trim(SecondNoteBox.Text), SecondCheck.Checked)
        End If
        If Not (GroupThreeCombo.SelectedIndex = -1) And Val(Address3Box.Text) > 0 Then
            If rowCount = 0 Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Same rule again: the GroupThreeCombo items must line up row for row with
            ' _dataSetHistory.
            InsertItem(CInt(_dataSetHistory.Tables(0).Rows(GroupThreeCombo.SelectedIndex)("")), CInt(GroupThreeCombo.SelectedValue), CInt(Val(AmountLabel.Text)), rowCount, PriceTextBox.Text, period, DateEditor.Text, Val(Address3Box.Text), Trim(Address2Box.Text), ApprovedCheck.Checked)
        End If
        ShowListModeFirst()
        ' The checkboxes are cleared so that the next entry starts unchecked. The import loop sets
        ' two of them again before each call.
        ActiveCheck.Checked = False
        SecondCheck.Checked = False
        ApprovedCheck.Checked = False
    End Sub

    ''' <summary>
    ''' Sends a scalar query built from the price, the period bounds, PeriodId and the branch. When
    ''' _currentRecordIndex is not 1, the amount is added to the query as well. The result is kept
    ''' in _pendingRowIndex through CInt and compared with Val(PriceTextBox.Text). CInt rounds, so a
    ''' price of "12.7" against a result of 12.7 compares 12.7 with 13 and returns False.
    ''' </summary>
    Public Function MatchesExpectedTotal() As Boolean
        If _currentRecordIndex = 1 Then
            _pendingRowIndex = CInt(_command.ExecuteScalar("" & CStr(Val(PriceTextBox.Text)) & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CStr(AppSettings.PeriodId) & "" & BranchLookup.EditValue))
            If Val(PriceTextBox.Text) = _pendingRowIndex Then
                Return True
            End If
            Return False
        End If
        _pendingRowIndex = CInt(_command.ExecuteScalar("" & CStr(Val(AmountLabel.Text)) & "" & CStr(Val(PriceTextBox.Text)) & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CStr(AppSettings.PeriodId) & "" & BranchLookup.EditValue))
        If Val(PriceTextBox.Text) = _pendingRowIndex Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The trimmed code goes into the query with each single quote doubled, so O'Neil becomes
    ''' O''Neil and the quote stays inside the text. The result is compared with the trimmed code as
    ''' typed, so True means the query returned that same code. When _currentRecordIndex is not 1,
    ''' the amount joins the query. The result is also kept in _currentFilter.
    ''' </summary>
    Public Function HasDuplicateCode() As Boolean
        If _currentRecordIndex = 1 Then
            _currentFilter = CStr(_command.ExecuteScalar("" & Replace(Trim(ResultCodeBox.Text), "'", "''") & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CStr(AppSettings.PeriodId) & "" & BranchLookup.EditValue))
            If Trim(ResultCodeBox.Text) = _currentFilter Then
                Return True
            End If
            Return False
        End If
        _currentFilter = CStr(_command.ExecuteScalar("" & CStr(Val(AmountLabel.Text)) & "" & Replace(Trim(ResultCodeBox.Text), "'", "''") & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CStr(AppSettings.PeriodId) & "" & BranchLookup.EditValue))
        If Trim(ResultCodeBox.Text) = _currentFilter Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Chooses one of four query shapes. A matching EntryMode adds CustomerEdit.EditValue, and
    ''' _currentRecordIndex not equal to 1 adds the total. The result is stored in _pageIndex
    ''' through CInt and compared with CDbl of the trimmed quantity. For example, quantity "5"
    ''' against a result of 5 gives True. Quantity "5.5" against a result of 5.5 becomes 6 after
    ''' CInt and gives False.
    ''' </summary>
    Public Function HasMatchingEntry() As Boolean
        If AppSettings.EntryMode = "" Then
            If _currentRecordIndex = 1 Then
                _pageIndex = CInt(_command.ExecuteScalar("" & CStr(Val(QuantityTextBox.Text)) & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CustomerEdit.EditValue & "" & AppSettings.PeriodId))
                If CDbl(Trim(QuantityTextBox.Text)) = _pageIndex Then
                    Return True
                End If
                Return False
            End If
            _pageIndex = CInt(_command.ExecuteScalar("" & CStr(Val(TotalLabel.Text)) & "" & CStr(Val(QuantityTextBox.Text)) & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CustomerEdit.EditValue & "" & AppSettings.PeriodId))
            If CDbl(Trim(QuantityTextBox.Text)) = _pageIndex Then
                Return True
            End If
            Return False
        End If
        If _currentRecordIndex = 1 Then
            _pageIndex = CInt(_command.ExecuteScalar("" & CStr(Val(QuantityTextBox.Text)) & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CStr(AppSettings.PeriodId)))
            If CDbl(Trim(QuantityTextBox.Text)) = _pageIndex Then
                Return True
            End If
            Return False
        End If
        _pageIndex = CInt(_command.ExecuteScalar("" & CStr(Val(TotalLabel.Text)) & "" & CStr(Val(QuantityTextBox.Text)) & "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CStr(AppSettings.PeriodId)))
        If CDbl(Trim(QuantityTextBox.Text)) = _pageIndex Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' After the role and CanDelete gates, ValidateAndSave and ShowListModeSecond both run only
    ''' when the user answers Yes.
    ''' </summary>
    Private Sub ConfirmAndClear(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasPermission("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ValidateAndSave()
            ShowListModeSecond()
        End If
    End Sub

    Private Sub OnFirstClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowReadyState()
    End Sub

    Private Sub OnLastClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ConfirmAndClose()
    End Sub

    ''' <summary>
    ''' SaveRecord gets a fixed first argument here, whereas OnFormClosing and the import pass
    ''' AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub OnSearchClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SaveRecord("", 0)
    End Sub

    ''' <summary>
    ''' Acts only when at least one ItemGridView row is selected. It then enables Edit, Save and
    ''' Delete and disables New and Refresh. ConfirmAndPost and OnKeyDownReset repeat this block, so
    ''' changes must be made in all three places.
    ''' </summary>
    Private Sub OnResetClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If ItemGridView.GetSelectedRows().Length <> 0 Then
            ConfigureControls()
            EditButton.Enabled = True
            SaveButton.Enabled = True
            DeleteButton.Enabled = True
            NewButton.Enabled = False
            RefreshButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The button states change before the permission checks run, so they stay changed even when a
    ''' gate refuses. After the gates, it follows the same two-query confirmation sequence as
    ''' ConfirmAndSubmit.
    ''' </summary>
    Private Sub ConfirmAndPost(ByVal sender As Object, ByVal e As System.EventArgs)
        If ItemGridView.GetSelectedRows().Length = 0 Then
            Exit Sub
        End If
        ConfigureControls()
        EditButton.Enabled = True
        SaveButton.Enabled = True
        DeleteButton.Enabled = True
        NewButton.Enabled = False
        RefreshButton.Enabled = False
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasPermission("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "" & CStr(Val(AmountLabel.Text))
        If _command.ExecuteScalar(_sqlText) = 0 Then
            SetBrowseState()
        Else
            If MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            SetBrowseState()
        End If
        _sqlText = "" & CStr(Val(AmountLabel.Text))
        If _command.ExecuteScalar(_sqlText) = 0 Then
            SetBrowseState()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            SetBrowseState()
        End If
    End Sub

    ''' <summary>
    ''' Runs for any key. The key itself is never inspected, only whether a row is selected.
    ''' </summary>
    Private Sub OnKeyDownReset(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If ItemGridView.GetSelectedRows().Length <> 0 Then
            ConfigureControls()
            EditButton.Enabled = True
            SaveButton.Enabled = True
            DeleteButton.Enabled = True
            NewButton.Enabled = False
            RefreshButton.Enabled = False
        End If
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' The CancelEventArgs is never touched, so this handler never cancels the close.
        SaveRecord(AppSettings.DefaultFilter, 0)
    End Sub

    Private Sub OnAmountKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Here And works on numbers: the comparison becomes -1 or 0 and is masked with CLng of the
        ' price. The key is sent only on Enter with a price that rounds to a non-zero whole
        ' number. For example, "0.6" gives 1 and sends, while "0.4" gives 0 and does not.
        If e.KeyChar = ChrW(13) And CLng(Val(PriceTextBox.Text)) Then
            System.Windows.Forms.SendKeys.Send("")
        End If
        ' Backspace always passes. Every other key, Enter included, is replaced by ChrW(0) unless
        ' IsNumericKey accepts its code.
        If e.KeyChar <> ChrW(8) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub OnEnterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            System.Windows.Forms.SendKeys.Send("")
        End If
    End Sub

    Private Sub OnCodeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            System.Windows.Forms.SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' CallByName reads and writes members late-bound, so the handler works with any sender that
    ''' exposes them. On Enter, text that trims to the compared value is replaced, and then the key
    ''' sequence is sent. Backspace returns before any filtering.
    ''' </summary>
    Private Sub OnDecimalKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            System.Windows.Forms.SendKeys.Send("")
        End If
        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If
        ' _isLoaded is cleared whenever the nested read on the sender comes back false. It is a
        ' single form field, so every control using this handler shares it.
        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get, "") Then
            _isLoaded = False
        End If
        ' A '.' passes unfiltered only while _isLoaded is False, and accepting it sets the flag. A
        ' second '.' therefore falls through to the numeric filter below.
        If e.KeyChar = "."c And Not _isLoaded Then
            _isLoaded = True
            Exit Sub
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

End Class

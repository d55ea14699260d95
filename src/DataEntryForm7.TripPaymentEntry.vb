' Runs a data-entry screen with a master grid of entries and a detail grid of lines. At load,
' LoadGridFromSource reads per-field settings from the database that show, hide and caption grid
' columns and header controls, and LoadLookupData fills the branch, category, region and pending
' lookup sets when the matching AppSettings flags are on. Toolbar handlers check the role's rights
' and the AppSettings add, edit and delete gates before switching mode. Grid selection events load
' the chosen row and reset the buttons. SaveEntry validates the header in a fixed order, uses
' IsDuplicateEntry to guard the entry code, and picks insert or update from _editMode.
Partial Public Class DataEntryForm7
    Inherits Form

#Region "Variable"
    ''' <summary>
    ''' Holds the branch lookup rows, filled by LoadLookupData only when BranchSetting is "Y";
    ''' otherwise it stays an empty DataSet with no tables.
    ''' </summary>
    Private _branchData As New DataSet
#End Region

    ''' <summary>
    ''' The master grid's view; its selection drives LoadSelectedRow and the button states, and
    ''' LoadGridFromSource sets its Field15 to Field18 columns.
    ''' </summary>
    Friend MasterGridView As DevExpress.XtraGrid.Views.Grid.GridView

#Region "Load and Loaddata"
    ''' <summary>
    ''' Each settings row names a field in RetrieveColumneName; ColumValue gives visibility,
    ''' Message4 the caption and TabStopValue the tab stop. Field01 to Field14 and Field19 to
    ''' Field33 affect only DetailGridView columns. Field15 to Field18 each drive a label, an input
    ''' control and a MasterGridView column together. Names outside these cases are skipped, and an
    ''' empty result changes nothing. For example, a row ("Field17", 0, "Code") hides FieldLabel6,
    ''' CodeTextBox and master column Field17 but still sets their captions.
    ''' </summary>
    Private Sub LoadGridFromSource(sender As Object, e As EventArgs)
        _commandText = "SelectByEdit_TRIP_Payment"
        ' The procedure name alone is the command; the settings land in table 0 of _filterData,
        ' which the loop below reads.
        _dataAccess.FillDataSet(_commandText, _filterData)
        For i As Integer = 0 To _filterData.Tables(0).Rows.Count - 1
            Select Case _filterData.Tables(0).Rows(i)("RetrieveColumneName")
                Case "Field01"
                    DetailGridView.Columns("Field01").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field01").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field02"
                    DetailGridView.Columns("Field02").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field02").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field03"
                    DetailGridView.Columns("Field03").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field03").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field04"
                    DetailGridView.Columns("Field04").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field04").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field05"
                    DetailGridView.Columns("Field05").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field05").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field06"
                    DetailGridView.Columns("Field06").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field06").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field07"
                    DetailGridView.Columns("Field07").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field07").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field08"
                    DetailGridView.Columns("Field08").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field08").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field09"
                    DetailGridView.Columns("Field09").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field09").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field10"
                    DetailGridView.Columns("Field10").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field10").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field11"
                    DetailGridView.Columns("Field11").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field11").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field12"
                    DetailGridView.Columns("Field12").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field12").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field13"
                    DetailGridView.Columns("Field13").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field13").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field14"
                    DetailGridView.Columns("Field14").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field14").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field15"
                    ' The combo gets no caption of its own; FieldLabel3 carries the text, so label
                    ' and combo share one visibility flag.
                    FieldLabel3.Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    FieldLabel3.Text = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                    KindComboBox.Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    KindComboBox.TabStop = CBool(_filterData.Tables(0).Rows(i)("TabStopValue"))
                    MasterGridView.Columns("Field15").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    MasterGridView.Columns("Field15").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field16"
                    FieldLabel2.Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    FieldLabel2.Text = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                    FirstComboBox.Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    FirstComboBox.TabStop = CBool(_filterData.Tables(0).Rows(i)("TabStopValue"))
                    MasterGridView.Columns("Field16").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    MasterGridView.Columns("Field16").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field17"
                    FieldLabel6.Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    FieldLabel6.Text = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                    CodeTextBox.TabStop = CBool(_filterData.Tables(0).Rows(i)("TabStopValue"))
                    CodeTextBox.Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    MasterGridView.Columns("Field17").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    MasterGridView.Columns("Field17").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field18"
                    FieldLabel1.Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    FieldLabel1.Text = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                    DateValuePicker.TabStop = CBool(_filterData.Tables(0).Rows(i)("TabStopValue"))
                    DateValuePicker.Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    MasterGridView.Columns("Field18").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    MasterGridView.Columns("Field18").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field19"
                    DetailGridView.Columns("Field19").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field19").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field20"
                    DetailGridView.Columns("Field20").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field20").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field21"
                    DetailGridView.Columns("Field21").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field21").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field22"
                    DetailGridView.Columns("Field22").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field22").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field23"
                    DetailGridView.Columns("Field23").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field23").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field24"
                    DetailGridView.Columns("Field24").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field24").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field25"
                    DetailGridView.Columns("Field25").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field25").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field26"
                    DetailGridView.Columns("Field26").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field26").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field27"
                    DetailGridView.Columns("Field27").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field27").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field28"
                    DetailGridView.Columns("Field28").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field28").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field29"
                    DetailGridView.Columns("Field29").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field29").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field30"
                    DetailGridView.Columns("Field30").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field30").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field31"
                    DetailGridView.Columns("Field31").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field31").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field32"
                    DetailGridView.Columns("Field32").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field32").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
                Case "Field33"
                    DetailGridView.Columns("Field33").Visible = CBool(_filterData.Tables(0).Rows(i)("ColumValue"))
                    DetailGridView.Columns("Field33").Caption = CStr(_filterData.Tables(0).Rows(i)("Message4"))
            End Select
        Next
        ' Defaults are fetched after the column settings, into a separate DataSet, so the loop
        ' above never reads them.
        _commandText = "SelectDefault_TRIP_Payment"
        _dataAccess.FillDataSet(_commandText, _defaultsData)
    End Sub

    ''' <summary>
    ''' Bounds the date picker to the accounting period, then loads each optional lookup set only
    ''' when its AppSettings flag is "Y", compared case-insensitively through UCase. An empty lookup
    ''' result only shows a notice and loading goes on. The row filters on both grids are applied
    ''' last, after all lookups are filled.
    ''' </summary>
    Private Sub LoadLookupData(sender As Object, e As EventArgs)
        ' DateTimePicker rejects a MinDate above its current MaxDate and a MaxDate below its
        ' current MinDate, so each assignment must keep that relation.
        DateValuePicker.MinDate = AppSettings.PeriodStart
        DateValuePicker.MaxDate = AppSettings.PeriodEnd
        SetupScreen()
        If UCase(AppSettings.BranchSetting) = "Y" Then
            BranchLookup.TabStop = False
            ' The type code is appended after a space to the procedure name, making one command
            ' string for FillDataSet.
            _commandText = "SelectAll_MSS_DataDictionaryByTypeCode " & AppSettings.BranchCode
            _dataAccess.FillDataSet(_commandText, _branchData)
            If _branchData.Tables(0).Rows.Count = 0 Then
                MsgBox("No branch data", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.CategorySetting) = "Y" Then
            _categoryLookUp.TabStop = False
            _commandText = "SelectAll_MSS_DataDictionaryByTypeCode " & AppSettings.CategoryCode
            _dataAccess.FillDataSet(_commandText, _categoriesData)
            If _categoriesData.Tables(0).Rows.Count = 0 Then
                MsgBox("No category data", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.RegionSetting) = "Y" Then
            RegionLookup.TabStop = False
            _commandText = "SelectAll_EXP_CompanyByExpType " & AppSettings.RegionCode
            ' Region rows go into _historyData, so that set holds region data after this step.
            _dataAccess.FillDataSet(_commandText, _historyData)
            If _historyData.Tables(0).Rows.Count = 0 Then
                MsgBox("No region data", MsgBoxStyle.Information)
            End If
        End If
        ' Pending data is loaded without an empty-result notice, unlike the three lookups above.
        If UCase(AppSettings.PendingSetting) = "Y" Then
            _commandText = "SelectAll_EXP_CarByExpType " & AppSettings.PendingCode
            _dataAccess.FillDataSet(_commandText, _pendingData)
        End If
        AppSettings.SetDefaultRowFilter(MasterGridView, "MasterGridView")
        AppSettings.SetDefaultRowFilter(DetailGridView, "DetailGridView")
    End Sub
#End Region

#Region "Function and Sub"
    ''' <summary>
    ''' A user whose role index is 0 skips the right check, because the denial needs both a non-zero
    ''' index and a missing "BtnNew" right. The add gate is checked in every case before
    ''' EnterNewMode runs.
    ''' </summary>
    Private Sub StartImport(sender As Object, e As EventArgs)
        ' VB's And does not short-circuit, so HasRight is evaluated even when the role index is 0.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRight("BtnNew") Then
            MsgBox("No right", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.IsAddAllowed("BtnAdd") Then
            MsgBox("No New allow", MsgBoxStyle.Information)
            Return
        End If
        EnterNewMode()
    End Sub

    ''' <summary>
    ''' Follows the same two-step gate as StartImport, with the "BtnEdit" right and the
    ''' IsEditAllowed gate, then calls EnterBrowseMode.
    ''' </summary>
    Private Sub StartExport(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRight("BtnEdit") Then
            MsgBox("No right", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.IsEditAllowed("BtnUpdate") Then
            MsgBox("No Edit allow", MsgBoxStyle.Information)
            Return
        End If
        EnterBrowseMode()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, focusing the control at fault, so
    ''' the user fixes one problem at a time. Nothing is written until every check passes. _editMode
    ''' 1 then inserts through SaveEntries, and any other value updates through UpdateEntries.
    ''' </summary>
    Private Sub SaveEntry(sender As Object, e As EventArgs)
        If CodeTextBox.Text = "" Then
            MsgBox("Please enter the code", MsgBoxStyle.Information)
            CodeTextBox.Focus()
            Return
        End If
        ' Val returns 0 for blank or non-numeric text, so "" and "abc" both raise the prompt;
        ' AndAlso shows it only when the value is zero, and any answer but Yes cancels the save.
        If Val(ItemSixTextBox.Text) = 0 AndAlso MsgBox("The value is zero. Continue?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            ItemSixTextBox.Focus()
            Return
        End If
        If BranchLookup.EditValue = 0 Then
            MsgBox("Please select a branch", MsgBoxStyle.Information)
            BranchLookup.Focus()
            Return
        End If
        If _categoryLookUp.EditValue = 0 Then
            MsgBox("Please select a category", MsgBoxStyle.Information)
            _categoryLookUp.Focus()
            Return
        End If
        If RegionLookup.EditValue = 0 Then
            MsgBox("Please select a region", MsgBoxStyle.Information)
            RegionLookup.Focus()
            Return
        End If
        If Trim(ClassLookUp.Text) = "" Then
            MsgBox("Please select a class", MsgBoxStyle.Information)
            ClassLookUp.Focus()
            Return
        End If
        If Trim(CustomerLookup.Text) = "" Then
            MsgBox("Please select a customer", MsgBoxStyle.Information)
            CustomerLookup.Focus()
            Return
        End If
        If IsDuplicateEntry() Then
            MsgBox("This code already exists", MsgBoxStyle.Critical)
            CodeTextBox.Focus()
            Return
        End If
        ' Only the first detail row's EntryValue is checked; CStr of Nothing gives "", so a grid
        ' with no rows also fails here.
        If Trim(CStr(DetailGridView.GetRowCellValue(0, "EntryValue"))) = "" Then
            MsgBox("Please enter the details", MsgBoxStyle.Information)
            DetailGrid.Focus()
            Return
        End If
        If _editMode = 1 Then
            SaveEntries()
        Else
            UpdateEntries()
        End If
        ' With no arguments this binds to a parameterless ResetForm, not to the two-argument event
        ' handler of that name declared below.
        ResetForm()
    End Sub

    ''' <summary>
    ''' Looks up the trimmed code within the current period dates and company, and reports a
    ''' duplicate only when the returned code equals the trimmed text. In new mode (_editMode 1) any
    ''' match counts. Otherwise the entry whose EntryID is Val(_titleLabel.Text) is excluded, so an
    ''' entry does not clash with itself: a title of "42" adds "EntryID &lt;&gt; 42". Single quotes
    ''' in the code are doubled, so "A'B" becomes 'A''B' inside the SQL literal.
    ''' </summary>
    Public Function IsDuplicateEntry() As Boolean
        If _editMode = 1 Then
            ' When no row matches, ExecuteScalar yields no value and _matchedValue differs from
            ' any non-blank code, so the result is False.
            _matchedValue = CStr(_dataAccess.ExecuteScalar("SELECT EntryCode FROM Entries WHERE EntryCode = '" & Replace(Trim(CodeTextBox.Text), "'", "''") & "' AND EntryDate >= '" & Format(AppSettings.PeriodStart, "yyyy-MM-dd") & "' AND EntryDate <= '" & Format(AppSettings.PeriodEnd, "yyyy-MM-dd") & "' AND CompanyID = " & CStr(AppSettings.CompanyId)))
            If Trim(CodeTextBox.Text) = _matchedValue Then
                Return True
            End If
            Return False
        End If
        _matchedValue = CStr(_dataAccess.ExecuteScalar("SELECT EntryCode FROM Entries WHERE EntryID <> " & CStr(Val(_titleLabel.Text)) & " AND EntryCode = '" & Replace(Trim(CodeTextBox.Text), "'", "''") & "' AND EntryDate >= '" & Format(AppSettings.PeriodStart, "yyyy-MM-dd") & "' AND EntryDate <= '" & Format(AppSettings.PeriodEnd, "yyyy-MM-dd") & "' AND CompanyID = " & CStr(AppSettings.CompanyId)))
        If Trim(CodeTextBox.Text) = _matchedValue Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Uses the "BtnDelete" right and the IsDeleteAllowed gate, called with the key "BtnNew", and
    ''' then asks for confirmation. SaveRecord and ResetAfterSave run only on a Yes answer.
    ''' </summary>
    Private Sub ClearAllData(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRight("BtnDelete") Then
            MsgBox("No right", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.IsDeleteAllowed("BtnNew") Then
            MsgBox("No Delete allow", MsgBoxStyle.Information)
            Return
        End If
        If MsgBox("Do you want to delete this entry?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            SaveRecord()
            ResetAfterSave()
        End If
    End Sub

    Private Sub RefreshList(sender As Object, e As EventArgs)
        ResetEditor()
    End Sub

    ''' <summary>
    ''' Event-handler form, bound by its (sender, e) signature; it only calls CloseForm.
    ''' </summary>
    Private Sub ResetForm(sender As Object, e As EventArgs)
        CloseForm()
    End Sub

    Private Sub ApplyBlankFilter(sender As Object, e As EventArgs)
        ' An empty filter string with "0" as the second argument, since CStr(0) yields "0".
        RefreshGridData("", CStr(0))
    End Sub

    ''' <summary>
    ''' Does nothing when no master row is selected. Otherwise it loads that row and leaves the
    ''' search, edit and export buttons on and the delete and cancel buttons off;
    ''' GridKeyUpUpdateButtons applies the same states on key release.
    ''' </summary>
    Private Sub EnableEditButtons(sender As Object, e As EventArgs)
        If MasterGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            SearchButton.Enabled = True
            _editButton.Enabled = True
            ExportButton.Enabled = True
            DeleteButton.Enabled = False
            _cancelButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected row and sets the button states before any permission check, so the
    ''' buttons change even when the user is then refused. Browse mode starts at once when the entry
    ''' has no detail rows; otherwise the user must confirm.
    ''' </summary>
    Private Sub DeleteSelectedRow(sender As Object, e As EventArgs)
        If MasterGridView.GetSelectedRows().Length = 0 Then
            Return
        End If
        LoadSelectedRow()
        SearchButton.Enabled = True
        _editButton.Enabled = True
        ExportButton.Enabled = True
        DeleteButton.Enabled = False
        _cancelButton.Enabled = False
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRight("BtnUpdate") Then
            MsgBox("No right", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.IsEditAllowed("BtnDelete") Then
            MsgBox("No Edit allow", MsgBoxStyle.Information)
            Return
        End If
        ' The entry id is read from _titleLabel after LoadSelectedRow, through Val, so a blank
        ' label gives EntryID = 0.
        _commandText = "SELECT COUNT(*) FROM EntryDetails WHERE EntryID = " & CStr(Val(_titleLabel.Text))
        If _dataAccess.ExecuteScalar(_commandText) = 0 Then
            EnterBrowseMode()
            Return
        End If
        If MsgBox("This entry already has details. Continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            EnterBrowseMode()
        End If
    End Sub

    Private Sub GridKeyUpUpdateButtons(sender As Object, e As KeyEventArgs)
        If MasterGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            SearchButton.Enabled = True
            _editButton.Enabled = True
            ExportButton.Enabled = True
            DeleteButton.Enabled = False
            _cancelButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Never sets e.Cancel, so closing goes ahead after the grid is refreshed with the default
    ''' filter.
    ''' </summary>
    Private Sub ApplySearchOnClosing(sender As Object, e As System.ComponentModel.CancelEventArgs)
        RefreshGridData(AppSettings.DefaultFilter, CStr(0))
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control by sending a Tab keystroke; the Enter key itself is
    ''' not suppressed.
    ''' </summary>
    Private Sub OnFilterKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub OnLookupKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter fills a blank box with "0" and moves on with Tab. Backspace always passes. A single
    ''' decimal point is allowed: _decimalEntered is cleared whenever the text has no ".", so
    ''' deleting the dot re-enables it. For example, "12" then "." is accepted as "12."; a second
    ''' "." finds the flag set and falls through to IsNumericKey. Keys that IsNumericKey refuses are
    ''' blanked with ChrW(0), which stops them reaching the box.
    ''' </summary>
    Private Sub OnNumericKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            ' sender is typed Object, so .Text is resolved by late binding at run time.
            If Trim(sender.Text) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If
        ' Returning here leaves backspace untouched, so deleting is never blocked by the checks
        ' below.
        If e.KeyChar = ControlChars.Back Then
            Return
        End If
        If Not sender.Text.Contains(".") Then
            _decimalEntered = False
        End If
        If e.KeyChar = "."c And Not _decimalEntered Then
            _decimalEntered = True
            Return
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
#End Region

End Class

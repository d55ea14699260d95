Imports Microsoft.Reporting.WinForms

Partial Public Class DataEntryForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend text box the rest of this form reads or clears; ClearInputs empties it along with the
    ''' other entry fields.
    ''' </summary>
    Friend FromValueTextBox As System.Windows.Forms.TextBox
    Friend RateTextBox As System.Windows.Forms.TextBox
    Friend ToValueTextBox As System.Windows.Forms.TextBox
    Friend FeeTextBox As System.Windows.Forms.TextBox
    Friend AdvanceNoteTextBox As System.Windows.Forms.TextBox
    Friend DescriptionTextBox As System.Windows.Forms.TextBox
    Friend SignedValueTextBox As System.Windows.Forms.TextBox
    Friend HeightTextBox As System.Windows.Forms.TextBox
    Friend ItemPriceTextBox As System.Windows.Forms.TextBox
    Friend DepthTextBox As System.Windows.Forms.TextBox
    Friend ItemUnitTextBox As System.Windows.Forms.TextBox
    Friend MeasureTextBox As System.Windows.Forms.TextBox
    Friend PeriodEndPicker As System.Windows.Forms.DateTimePicker
    Friend PeriodStartPicker As System.Windows.Forms.DateTimePicker
    Friend DetailGroup As System.Windows.Forms.GroupBox
    Friend ItemTypeLabel As System.Windows.Forms.Label
    Friend ItemUnitLabel As System.Windows.Forms.Label
    Friend StatusLabel As System.Windows.Forms.Label
    Friend FilterComboBox As System.Windows.Forms.ComboBox
    Friend CommentTextBox As System.Windows.Forms.TextBox
    Friend ExtraInfoTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Detail grid that the three Setup*Mode methods enable and EnterBrowseMode disables, so it
    ''' accepts input only while the entry groups are locked.
    ''' </summary>
    Friend DetailGrid As DevExpress.XtraGrid.GridControl
    Friend KindExtraTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Apply button, enabled only by EnterBrowseMode and disabled by every Setup*Mode method.
    ''' </summary>
    Friend ApplyButton As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Unlocks the entry groups, filter and search for working on an existing record, and locks the
    ''' detail grid, close, save and delete. It ends in _editState 0, which OnSaveClick reads as
    ''' "commit a calculation" rather than "save a new order". OnEditClick calls it only after the
    ''' permission checks pass.
    ''' </summary>
    Public Sub EnterBrowseMode()
        ' CDbl of the focused cell raises on DBNull, and a zero or negative value skips the copy.
        ' A positive value reads row 0 of the archive set's first table, which must hold at least
        ' one row or the indexer throws.
        If CDbl(ItemGridView.GetFocusedRowCellValue("")) > 0 Then
            AppSettings.ReferenceValue1 = Convert.ToDouble(_archiveDataSet.Tables(0).Rows(0)(""))
            AppSettings.ReferenceValue2 = Convert.ToDouble(_archiveDataSet.Tables(0).Rows(0)(""))
        End If
        InputGroup.Enabled = True
        DetailGroup.Enabled = True
        AmountGroup.Enabled = True
        FilterComboBox.Enabled = True
        SearchButton.Enabled = True
        DetailGrid.Enabled = False
        CategoryComboBox.Enabled = False
        CloseButton.Enabled = False
        _saveButton.Enabled = False
        ApplyButton.Enabled = True
        DeleteButton.Enabled = False
        EditButton.Enabled = True
        AddButton.Enabled = True
        ' Index 0 needs at least one item in the filter list, and setting it raises that combo's
        ' SelectedIndexChanged handlers before the state changes below.
        FilterComboBox.SelectedIndex = 0
        CountTextBox.Enabled = True
        SummaryTextBox.Enabled = True
        CategoryComboBox.Enabled = False
        ' _editState takes -1 after ClearInputs and 0 here; SaveRecord and OnSaveClick act
        ' differently when it is 1.
        _editState = 0
    End Sub

    ''' <summary>
    ''' Locks the entry groups and enables the detail grid and close, then wipes the inputs and
    ''' reloads the grid with the default filter. Because ClearInputs runs before the reload,
    ''' _editState is -1 afterwards, and ConfirmClose will close without asking.
    ''' </summary>
    Public Sub SetupAddMode()
        InputGroup.Enabled = False
        DetailGroup.Enabled = False
        AmountGroup.Enabled = False
        FilterComboBox.Enabled = False
        SearchButton.Enabled = False
        DetailGrid.Enabled = True
        CloseButton.Enabled = True
        _saveButton.Enabled = False
        ApplyButton.Enabled = False
        DeleteButton.Enabled = False
        EditButton.Enabled = False
        AddButton.Enabled = True
        CountTextBox.Enabled = False
        SummaryTextBox.Enabled = False
        CloseButton.Focus()
        ClearInputs()
        LoadGridRecords(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' Same steps as SetupAddMode; OnDeleteClick calls it after UpdateRecords, so the grid is
    ''' reloaded without the deleted record.
    ''' </summary>
    Public Sub SetupEditMode()
        InputGroup.Enabled = False
        DetailGroup.Enabled = False
        AmountGroup.Enabled = False
        FilterComboBox.Enabled = False
        SearchButton.Enabled = False
        DetailGrid.Enabled = True
        CloseButton.Enabled = True
        _saveButton.Enabled = False
        ApplyButton.Enabled = False
        DeleteButton.Enabled = False
        EditButton.Enabled = False
        AddButton.Enabled = True
        CountTextBox.Enabled = False
        SummaryTextBox.Enabled = False
        CloseButton.Focus()
        ClearInputs()
        LoadGridRecords(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' Same locking and clearing as SetupAddMode but without a reload, so the grid keeps the rows
    ''' it already shows; OnCancelClick uses it.
    ''' </summary>
    Public Sub SetupViewMode()
        InputGroup.Enabled = False
        DetailGroup.Enabled = False
        AmountGroup.Enabled = False
        FilterComboBox.Enabled = False
        SearchButton.Enabled = False
        DetailGrid.Enabled = True
        CloseButton.Enabled = True
        _saveButton.Enabled = False
        ApplyButton.Enabled = False
        DeleteButton.Enabled = False
        EditButton.Enabled = False
        AddButton.Enabled = True
        CountTextBox.Enabled = False
        SummaryTextBox.Enabled = False
        CloseButton.Focus()
        ClearInputs()
    End Sub

    ''' <summary>
    ''' _editState -1 means ClearInputs ran last and nothing is pending, so the form closes at once;
    ''' any other state needs a Yes.
    ''' </summary>
    Public Sub ConfirmClose()
        If _editState = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets every entry field, label and reference value. The two lookups go to 0, which
    ''' OnSaveClick rejects as "nothing chosen". Setting _editState to -1 lets ConfirmClose close
    ''' without a prompt.
    ''' </summary>
    Public Sub ClearInputs()
        ' Index -1 leaves no category selected; handlers on this combo, such as OnTypeChanged,
        ' still see the change.
        CategoryComboBox.SelectedIndex = -1
        InvoiceNoTextBox.Clear()
        PrimaryLookUp.EditValue = 0
        SecondaryLookUp.EditValue = 0
        RemarkTextBox.Clear()
        ItemComboBox.SelectedIndex = -1
        NameTextBox.Clear()
        PhoneTextBox.Clear()
        SummaryTextBox.Clear()
        TotalLabel.Text = ""
        AdvanceNoteTextBox.Clear()
        QuantityTextBox.Clear()
        ToValueTextBox.Clear()
        FromValueTextBox.Clear()
        BalanceTextBox.Clear()
        RateTextBox.Clear()
        FeeTextBox.Clear()
        TaxTextBox.Clear()
        SubtotalTextBox.Clear()
        UnitPriceTextBox.Clear()
        DiscountTextBox.Clear()
        AdvanceTextBox.Clear()
        ReportTextBox.Clear()
        CommentTextBox.Clear()
        WeightTextBox.Clear()
        KindCodeTextBox.Clear()
        KindNameTextBox.Clear()
        KindValueTextBox.Clear()
        KindExtraTextBox.Clear()
        DescriptionTextBox.Clear()
        ExtraInfoTextBox.Clear()
        LengthTextBox.Clear()
        OutputTextBox.Clear()
        NoteLabel.Text = ""
        UnitTextBox.Clear()
        ItemUnitTextBox.Clear()
        DepthTextBox.Clear()
        ItemPriceTextBox.Clear()
        HeightTextBox.Clear()
        SignedValueTextBox.Clear()
        MeasureTextBox.Clear()
        CountTextBox.Clear()
        CodeLabel.Text = ""
        ' Unbinding the result grid drops its rows, so later totals and row counts start from
        ' nothing until LoadDetailData or LoadSummaryData binds new data.
        ResultGrid.DataSource = Nothing
        AppSettings.ReferenceValue1 = 0
        AppSettings.ReferenceValue2 = 0
        StatusLabel.Text = ""
        _countLabel.Text = ""
        FooterLabel.Text = ""
        _editState = -1
    End Sub

    ''' <summary>
    ''' Sets UntilDatePicker from a per-category query, and does so only while _editState is 1.
    ''' Unknown category text stops with a message and focuses the combo.
    ''' </summary>
    Public Sub SaveRecord()
        If _editState <> 1 Then
            Exit Sub
        End If
        Select Case CategoryComboBox.Text
            Case ""
                ' CountByCode writes _sqlText itself, but this assignment runs after the whole
                ' right side is evaluated, so the combined text replaces it; quotes in the
                ' category are doubled before concatenation.
                _sqlText = "" & Replace(CategoryComboBox.Text, "'", "''") & "" & CountByCode("") & "" & _branchCode & "" & AppSettings.CompanyId
            Case ""
                _sqlText = "" & Replace(CategoryComboBox.Text, "'", "''") & "" & CountByCode("") & "" & _branchCode & "" & AppSettings.CompanyId
            Case Else
                MsgBox("", MsgBoxStyle.Information)
                CategoryComboBox.Focus()
                Exit Sub
        End Select
        ' The scalar is read once for the DBNull test and again for its value. A DBNull result
        ' falls back to today.
        If Not IsDBNull(_dataAccess.ExecuteScalar(_sqlText)) Then
            UntilDatePicker.Value = CDate(_dataAccess.ExecuteScalar(_sqlText))
        Else
            ' Today can lie outside the picker's MinDate/MaxDate (the fiscal year, set in
            ' InitDateRange), which raises ArgumentOutOfRangeException; the catch then uses the
            ' fiscal year start, which is inside that range.
            Try
                UntilDatePicker.Value = Today
            Catch ex As Exception
                UntilDatePicker.Value = AppSettings.FiscalYearStart
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refills _mainDataSet for the period and the focused grid row, copies its rows into a typed
    ''' table, and shows it through the local report viewer on LocalReportForm.
    ''' </summary>
    Public Sub PrintReport()
        _mainDataSet.Clear()
        _sqlText = "" & AppSettings.CompanyId & "" & Format(PeriodStartPicker.Value, AppSettings.DateFormat) & "" & Format(PeriodEndPicker.Value, AppSettings.DateFormat) & "" & Replace(Trim(CStr(ItemGridView.GetFocusedRowCellValue(""))), "'", "''") & ""
        _dataAccess.FillDataSet(_sqlText, _mainDataSet)
        Dim reportData As New TypedDataSet
        Dim source As ReportDataSource
        For Each row As DataRow In _mainDataSet.Tables(0).Select()
            ' ImportRow copies each row's values and row state into the typed table; columns are
            ' matched by name, so the query must return the typed table's column names.
            reportData.Tables("").ImportRow(row)
        Next
        My.Forms.LocalReportForm.MainReportViewer.ProcessingMode = ProcessingMode.Local
        Dim report As LocalReport = My.Forms.LocalReportForm.MainReportViewer.LocalReport
        ' The path is the startup folder minus its last 9 characters: a 25-character startup path
        ' keeps its first 16. A startup path shorter than 9 characters makes the length negative,
        ' and Strings.Left raises ArgumentException.
        report.ReportPath = Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & ""
        report.DataSources.Clear()
        source = New ReportDataSource
        source.Name = ""
        source.Value = reportData.Tables("")
        report.DataSources.Add(source)
        My.Forms.LocalReportForm.MainReportViewer.LocalReport.Refresh()
        ' Dates become parameters through CStr, so their text follows the current culture's date
        ' format, not AppSettings.DateFormat.
        report.SetParameters(New ReportParameter() {New ReportParameter("", AppSettings.CompanyName), New ReportParameter("", CStr(PeriodStartPicker.Value)), New ReportParameter("", CStr(PeriodEndPicker.Value))})
        My.Forms.LocalReportForm.MainReportViewer.RefreshReport()
        My.Forms.LocalReportForm.Show()
    End Sub

    ''' <summary>
    ''' Returns a count for a code, with quotes doubled. CInt raises on a DBNull result, so the
    ''' query must always return a number.
    ''' </summary>
    Public Function CountByCode(ByVal code As String) As Integer
        _sqlText = "" & Replace(code, "'", "''") & ""
        Return CInt(_dataAccess.ExecuteScalar(_sqlText))
    End Function

    ''' <summary>
    ''' CStr raises on DBNull, so a code with no match must still yield a value from the query.
    ''' </summary>
    Public Function LookupName(ByVal code As String) As String
        _sqlText = "" & Replace(code, "'", "''") & ""
        Return CStr(_dataAccess.ExecuteScalar(_sqlText))
    End Function

    ''' <summary>
    ''' Adds 1 to the scalar before converting, which gives the next number after the highest
    ''' existing one: a stored 41 returns 42. The count is limited to the selected category, the
    ''' fiscal year and the company.
    ''' </summary>
    Public Function CountOpenItems(ByVal id As Integer) As Integer
        _sqlText = "" & Replace(CategoryComboBox.Text, "'", "''") & "" & id & "" & Format(AppSettings.FiscalYearStart, AppSettings.DateFormat) & "" & Format(AppSettings.FiscalYearEnd, AppSettings.DateFormat) & "" & AppSettings.CompanyId
        Return CInt(_dataAccess.ExecuteScalar(_sqlText) + 1)
    End Function

    ''' <summary>
    ''' The query is limited to this machine's name, the current user, the fiscal year and the
    ''' company, so two workstations get separate totals.
    ''' </summary>
    Public Function SumItemQuantity(ByVal id As Integer) As Integer
        _sqlText = "" & id & "" & My.Computer.Name & "" & AppSettings.UserName & "" & Format(AppSettings.FiscalYearStart, AppSettings.DateFormat) & "" & Format(AppSettings.FiscalYearEnd, AppSettings.DateFormat) & "" & AppSettings.CompanyId
        Return CInt(_dataAccess.ExecuteScalar(_sqlText))
    End Function

    Public Function GetStatusText(ByVal firstId As Integer, ByVal secondId As Integer) As String
        _sqlText = "" & firstId & "" & secondId
        Return CStr(_dataAccess.ExecuteScalar(_sqlText))
    End Function

    ''' <summary>
    ''' Same +1 pattern as CountOpenItems, limited to the fiscal year and company.
    ''' </summary>
    Public Function GetStockAmount(ByVal id As Integer) As Integer
        _sqlText = "" & id & "" & Format(AppSettings.FiscalYearStart, AppSettings.DateFormat) & "" & Format(AppSettings.FiscalYearEnd, AppSettings.DateFormat) & "" & AppSettings.CompanyId
        Return CInt(_dataAccess.ExecuteScalar(_sqlText) + 1)
    End Function

    ''' <summary>
    ''' Fixed text that ExportCrystalReport places into its query.
    ''' </summary>
    Public Function GetCaption() As String
        Return ""
    End Function

    ''' <summary>
    ''' True when the query counts at least one row with the same trimmed remark, primary lookup
    ''' value and branch; OnSaveClick consults it only for _editState 1.
    ''' </summary>
    Public Function HasDuplicateCode() As Boolean
        _sqlText = "" & Replace(Trim(RemarkTextBox.Text), "'", "''") & "" & CDbl(PrimaryLookUp.EditValue) & "" & _branchCode
        If CInt(_dataAccess.ExecuteScalar(_sqlText)) > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reads the field-layout rows and applies each one to a label/text box pair, chosen by a key
    ''' column. The row sets the label's visibility and caption and the box's visibility and tab
    ''' stop. Rows whose key matches no case leave the controls unchanged.
    ''' </summary>
    Private Sub LoadDetailRows(ByVal sender As Object, ByVal e As EventArgs)
        _sqlText = ""
        _dataAccess.FillDataSet(_sqlText, _detailDataSet)
        For i As Integer = 0 To _detailDataSet.Tables(0).Rows.Count - 1
            Select Case _detailDataSet.Tables(0).Rows(i)("")
                Case ""
                    NameCaptionLabel.Visible = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                    NameCaptionLabel.Text = CStr(_detailDataSet.Tables(0).Rows(i)(""))
                    ' TabStop and Visible come from the same row, so a hidden box is also skipped
                    ' by the Tab key.
                    KindCodeTextBox.TabStop = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                    KindCodeTextBox.Visible = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                Case ""
                    KindLabel.Visible = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                    KindLabel.Text = CStr(_detailDataSet.Tables(0).Rows(i)(""))
                    KindNameTextBox.TabStop = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                    KindNameTextBox.Visible = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                Case ""
                    ValueLabel.Visible = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                    ValueLabel.Text = CStr(_detailDataSet.Tables(0).Rows(i)(""))
                    KindValueTextBox.TabStop = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                    KindValueTextBox.Visible = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                Case ""
                    KindCaptionLabel.Visible = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                    KindCaptionLabel.Text = CStr(_detailDataSet.Tables(0).Rows(i)(""))
                    KindExtraTextBox.TabStop = CBool(_detailDataSet.Tables(0).Rows(i)(""))
                    KindExtraTextBox.Visible = CBool(_detailDataSet.Tables(0).Rows(i)(""))
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Limits both date pickers to the fiscal year before InitializeForm runs. MinDate is set
    ''' before MaxDate, so a fiscal start later than a picker's current MaxDate raises. A picker's
    ''' Value is pulled into the new range.
    ''' </summary>
    Private Sub InitDateRange(ByVal sender As Object, ByVal e As EventArgs)
        FromDatePicker.MinDate = AppSettings.FiscalYearStart
        FromDatePicker.MaxDate = AppSettings.FiscalYearEnd
        ToDatePicker.MinDate = AppSettings.FiscalYearStart
        ToDatePicker.MaxDate = AppSettings.FiscalYearEnd
        InitializeForm()
        AppSettings.ApplyGridLayout(ItemGridView, "")
        Select Case AppSettings.Language
            Case ""
                SearchButton.Text = ""
            Case ""
                SearchButton.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' A role index of 0 bypasses the form-permission check. And evaluates both sides, so
    ''' IsFormAllowed runs even then. The separate add right is checked afterwards for every role.
    ''' </summary>
    Private Sub OnAddClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsFormAllowed("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        SetEditMode()
    End Sub

    ''' <summary>
    ''' Same two gates as OnAddClick, with the edit right, before switching to browse mode.
    ''' </summary>
    Private Sub OnEditClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsFormAllowed("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterBrowseMode()
    End Sub

    ''' <summary>
    ''' Checks fields in a fixed order and stops at the first failure, focusing that field. Then it
    ''' saves an order when _editState is 1 or commits a calculation otherwise. Both paths end in
    ''' SetupAddMode, which clears and reloads.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Or evaluates both sides; either no selection or blank text rejects.
        If CategoryComboBox.SelectedIndex = -1 Or Trim(CategoryComboBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryComboBox.Focus()
            Exit Sub
        End If
        If PrimaryLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            PrimaryLookUp.Focus()
            Exit Sub
        End If
        If SecondaryLookUp.EditValue = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            SecondaryLookUp.Focus()
            Exit Sub
        End If
        If Trim(RemarkTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            RemarkTextBox.Focus()
            Exit Sub
        End If
        If ItemComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            ItemComboBox.Focus()
            Exit Sub
        End If
        If Trim(DescriptionTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DescriptionTextBox.Focus()
            Exit Sub
        End If
        If Trim(UnitTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            UnitTextBox.Focus()
            Exit Sub
        End If
        If Trim(MeasureTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            MeasureTextBox.Focus()
            Exit Sub
        End If
        ' Val reads only a leading number: "abc" gives 0 and is rejected, while "12abc" gives 12
        ' and passes.
        If Val(MeasureTextBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            MeasureTextBox.Focus()
            Exit Sub
        End If
        ' An advance above zero needs a note: advance "50" with an empty note stops here; advance
        ' "0" needs none.
        If Val(AdvanceTextBox.Text) > 0 AndAlso AdvanceNoteTextBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            AdvanceNoteTextBox.Focus()
            Exit Sub
        End If
        If _editState = 1 Then
            If HasDuplicateCode() Then
                MsgBox("", MsgBoxStyle.Information)
                RemarkTextBox.Focus()
                Exit Sub
            End If
            SaveOrder()
        Else
            CommitCalculation()
        End If
        SetupAddMode()
    End Sub

    ''' <summary>
    ''' Permission gates, then a Yes/No confirmation. When the focused row's value is positive, a
    ''' dependent count for CodeLabel's number must be 0 before UpdateRecords runs and the grid
    ''' reloads.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.IsFormAllowed("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        If ItemGridView.GetFocusedRowCellValue("") > 0 Then
            ' Val of an empty label is 0, so an unset code queries for 0.
            _sqlText = "" & Val(CodeLabel.Text)
            If _dataAccess.ExecuteScalar(_sqlText) > 0 Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        UpdateRecords()
        SetupEditMode()
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        SetupViewMode()
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As EventArgs)
        ConfirmClose()
    End Sub

    Private Sub OnSearchClick(ByVal sender As Object, ByVal e As EventArgs)
        LoadGridRecords("")
    End Sub

    Private Sub OnResetSearchClick(ByVal sender As Object, ByVal e As EventArgs)
        LoadGridRecords("")
    End Sub

    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As EventArgs)
        PrintReport()
    End Sub

    ''' <summary>
    ''' Reads and writes the sender's members by late binding, so any control exposing them can
    ''' share this handler. When a nested value is above zero and a second value reads -1, that
    ''' second value is set to 0; a flag is then set True in every case.
    ''' </summary>
    Private Sub OnGridSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 And CallByName(sender, "", CallType.Get) = -1 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
        CallByName(sender, "", CallType.Let, True)
    End Sub

    ''' <summary>
    ''' Only the Enter key (character 13) triggers SendKeys; every other key passes through
    ''' unchanged.
    ''' </summary>
    Private Sub OnEnterKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
    End Sub

    Public Sub UpdateSummaryText()
        SummaryTextBox.Text = "" & _countLabel.Text & "" & RemarkTextBox.Text
    End Sub

    ''' <summary>
    ''' Val takes the leading number of each value box, so "12.5kg" formats as 12.5 and an empty box
    ''' as 0.
    ''' </summary>
    Public Sub UpdateRemarkText()
        ReportTextBox.Text = "" & Format(Val(FromValueTextBox.Text), "") & "" & _countLabel.Text & "" & RemarkTextBox.Text & "" & Format(Val(ToValueTextBox.Text), "")
    End Sub

    Private Sub OnSummaryChanged(ByVal sender As Object, ByVal e As EventArgs)
        UpdateSummaryText()
    End Sub

    Private Sub OnRemarkChanged(ByVal sender As Object, ByVal e As EventArgs)
        UpdateRemarkText()
    End Sub

    ''' <summary>
    ''' Filters keys for numeric boxes. Backspace always passes. One '.' is allowed while
    ''' _decimalEntered is False, and one '-' only in SignedValueTextBox. Any other key failing
    ''' IsNumericKey is replaced by character 0, which cancels it.
    ''' </summary>
    Private Sub OnNumericKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Enter sends keys but does not return, so character 13 still goes through the checks
        ' below.
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If
        ' The flags are shared by all boxes; each key rechecks the current sender's text through a
        ' late-bound call and resets the flag when that check fails, so the flag follows the box
        ' being typed in.
        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then
            _decimalEntered = False
        End If
        If e.KeyChar = "."c And Not _decimalEntered Then
            _decimalEntered = True
            Exit Sub
        End If
        If sender Is SignedValueTextBox Then
            If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then
                _isDirty = False
            End If
            If e.KeyChar = "-"c And Not _isDirty Then
                _isDirty = True
                Exit Sub
            End If
        End If
        If Not AppSettings.IsNumericKey(AscW(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Only warns when the from date is after the until date; e.Cancel is never set, so focus still
    ''' moves on.
    ''' </summary>
    Private Sub OnValidateDates(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Date.Compare(FromDatePicker.Value.Date, UntilDatePicker.Value.Date) > 0 Then
            MsgBox("" & FromDatePicker.Value.Date & "" & UntilDatePicker.Value.Date & "", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' With a category chosen, the until date comes either from SaveRecord's query or from a copy
    ''' of the from date, depending on AutoDateMode. The category switch below runs even when no
    ''' category is selected. It fills OutputTextBox from a fiscal-year query, and only the first
    ''' case also fills RemarkTextBox.
    ''' </summary>
    Private Sub OnTypeChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CategoryComboBox.SelectedIndex <> -1 Then
            If AppSettings.AutoDateMode = "" Then
                SaveRecord()
            Else
                UntilDatePicker.Value = FromDatePicker.Value
            End If
        End If
        Select Case CategoryComboBox.Text
            Case ""
                _sqlText = "" & Format(AppSettings.FiscalYearStart, AppSettings.DateFormat) & "" & Format(AppSettings.FiscalYearEnd, AppSettings.DateFormat) & "" & AppSettings.CompanyId & ""
                OutputTextBox.Text = CStr(_dataAccess.ExecuteScalar(_sqlText))
                RemarkTextBox.Text = CStr(_dataAccess.ExecuteScalar(_sqlText))
            Case ""
                _sqlText = "" & Format(AppSettings.FiscalYearStart, AppSettings.DateFormat) & "" & Format(AppSettings.FiscalYearEnd, AppSettings.DateFormat) & "" & AppSettings.CompanyId & ""
                OutputTextBox.Text = CStr(_dataAccess.ExecuteScalar(_sqlText))
                RemarkTextBox.Text = ""
            Case Else
                _sqlText = "" & Format(AppSettings.FiscalYearStart, AppSettings.DateFormat) & "" & Format(AppSettings.FiscalYearEnd, AppSettings.DateFormat) & "" & AppSettings.CompanyId & ""
                OutputTextBox.Text = CStr(_dataAccess.ExecuteScalar(_sqlText))
                RemarkTextBox.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' The combo's index doubles as a row index into _auxDataSet's first table, so the combo's
    ''' items must be in the same order as that table's rows.
    ''' </summary>
    Private Sub OnItemChanged(ByVal sender As Object, ByVal e As EventArgs)
        If ItemComboBox.SelectedIndex <> -1 Then
            Select Case _auxDataSet.Tables(0).Rows(ItemComboBox.SelectedIndex)("")
                Case ""
                    ItemTypeLabel.Text = ""
                    ItemUnitLabel.Text = ""
                Case ""
                    ItemTypeLabel.Text = ""
                    ItemUnitLabel.Text = ""
            End Select
            ItemUnitTextBox.Text = CStr(_auxDataSet.Tables(0).Rows(ItemComboBox.SelectedIndex)(""))
            ItemPriceTextBox.Text = CStr(_auxDataSet.Tables(0).Rows(ItemComboBox.SelectedIndex)(""))
        End If
    End Sub
End Class

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class DataEntryForm5
    Inherits Form

    Public Sub PopulateControls()
        ' A negative FocusedRowHandle means no data row is focused, for example a group row. In
        ' that case, or with no selection, the controls keep their current values.
        If _mainView.FocusedRowHandle < 0 OrElse _mainView.SelectedRowsCount <= 0 Then
            Return
        End If
        AmountLabel.Text = _mainView.GetFocusedRowCellValue("")
        ProductLookUp.Text = _mainView.GetFocusedRowCellValue("")
        _numberTextBox.Text = _mainView.GetFocusedRowCellValue("")
        _captionLabel.Text = _mainView.GetFocusedRowCellValue("")
        ' HandleFormLoad limits this picker to AppSettings.PeriodStart through PeriodEnd. A row
        ' dated outside that period lies outside the picker's MinDate/MaxDate range.
        _entryDatePicker.Value = _mainView.GetFocusedRowCellValue("")
        _kindComboBox.Text = _mainView.GetFocusedRowCellValue("")
        If _mainView.GetFocusedRowCellValue("") = "" And _mainView.GetFocusedRowCellValue("") = "" Then
            _includeCheckBox.Checked = _mainView.GetFocusedRowCellValue("")
        End If
        ' The party list is rebound to either clients or sites before EditValue is set below.
        ' Doing it in this order means the stored value is looked up in the list that matches the
        ' entry kind.
        If _kindComboBox.Text = "" Then
            BindClientLookUp(_partyLookUp, "" & AppSettings.BranchId & "", "")
        Else
            BindSiteLookUp(_partyLookUp, "" & AppSettings.BranchId & "", "")
        End If
        _partyLookUp.EditValue = _mainView.GetFocusedRowCellValue("")
        _accountLookUp.EditValue = _mainView.GetFocusedRowCellValue("")
        ItemLookUp.EditValue = _mainView.GetFocusedRowCellValue("")
        _sourceLookUp.EditValue = _mainView.GetFocusedRowCellValue("")
        _categoryLookUp.EditValue = _mainView.GetFocusedRowCellValue("")
        TotalBox.Text = _mainView.GetFocusedRowCellValue("")
        _noteTextBox.Text = _mainView.GetFocusedRowCellValue("")
        _grandTotalTextBox.Text = _mainView.GetFocusedRowCellValue("")
        _paidTextBox.Text = _mainView.GetFocusedRowCellValue("")
        _balanceTextBox.Text = _mainView.GetFocusedRowCellValue("")
        _regionTextBox.Text = _mainView.GetFocusedRowCellValue("")
        _footerTextBox.Text = _mainView.GetFocusedRowCellValue("")
        _lengthTextBox.Text = _mainView.GetFocusedRowCellValue("")
        _charge1TextBox.Text = _mainView.GetFocusedRowCellValue("")
        _charge2TextBox.Text = _mainView.GetFocusedRowCellValue("")
        _charge3TextBox.Text = _mainView.GetFocusedRowCellValue("")
        _sortComboBox.Text = _mainView.GetFocusedRowCellValue("")
        _remarkTextBox.Text = _mainView.GetFocusedRowCellValue("")
        If _captionLabel.Text = "" Then
            _detailPanel.Enabled = False
        Else
            Select Case _kindComboBox.Text
                Case ""
                    _detailPanel.Enabled = True
                Case ""
                    _detailPanel.Enabled = False
                Case ""
                    _detailPanel.Enabled = False
            End Select
        End If
        _applyButton.Visible = True
        ' The comment button appears only when the category equals AppSettings.SpecialAccountId.
        If _categoryLookUp.EditValue = AppSettings.SpecialAccountId Then
            _commentButton.Visible = True
        Else
            _commentButton.Visible = False
        End If
        ' LoadGrid runs last because it queries by the number just copied into AmountLabel.
        LoadGrid()
    End Sub

    ''' <summary>
    ''' Loads the detail lines for the document number in AmountLabel into _detailTable and binds it
    ''' to _detailGrid. Each result row is written into the current last row, and then a new blank
    ''' row is added. Three result rows therefore fill rows 0 to 2 and leave row 3 blank for entry.
    ''' This needs BuildGridColumns to leave _detailTable with one row, because with zero rows
    ''' Rows(Count - 1) is Rows(-1) and throws.
    ''' </summary>
    Public Sub LoadGrid()
        Dim ds As New DataSet()
        _currentCode = "" & Val(AmountLabel.Text)
        _db.FillDataSet(_currentCode, ds)
        BuildGridColumns()
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            ' A blank value is filled with the first row of _lookupData, which RefreshLookup
            ' loads. That dataset must already hold at least one row.
            If _detailTable.Rows(_detailTable.Rows.Count - 1)("") = "" Then
                _detailTable.Rows(_detailTable.Rows.Count - 1)("") = _lookupData.Tables(0).Rows(0)("")
            End If
            _detailTable.Rows.Add()
        Next
        ' A document with no lines still gets the default from _lookupData, written through the
        ' view's focused row.
        If ds.Tables(0).Rows.Count = 0 Then
            _detailView.SetRowCellValue(_detailView.FocusedRowHandle, "", _lookupData.Tables(0).Rows(0)(""))
        End If
        _detailGrid.DataSource = _detailTable
        ' With auto width off, BestFitColumns sizes each column to its content, and wide grids
        ' scroll sideways instead of squeezing columns.
        _detailView.OptionsView.ColumnAutoWidth = False
        _detailView.BestFitColumns()
    End Sub

    Private Sub RefreshLookup(sender As Object, e As EventArgs)
        _currentCode = ""
        _db.FillDataSet(_currentCode, _lookupData)
    End Sub

    ''' <summary>
    ''' Limits the entry date to the accounting period, selects the first comment option and runs
    ''' OnFormLoadSetup. For each of four restriction settings it then preloads a filtered dataset.
    ''' The three restricted lookups are taken out of the Tab order, and an empty result shows an
    ''' information box.
    ''' </summary>
    Private Sub HandleFormLoad(sender As Object, e As EventArgs)
        _entryDatePicker.MinDate = AppSettings.PeriodStart
        _entryDatePicker.MaxDate = AppSettings.PeriodEnd
        _commentComboBox.SelectedIndex = 0
        OnFormLoadSetup()
        If UCase(AppSettings.RestrictSite) = "" Then
            _partyLookUp.TabStop = False
            _currentCode = "" & AppSettings.SiteFilter
            _db.FillDataSet(_currentCode, _siteData)
            If _siteData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.RestrictClient) = "" Then
            _accountLookUp.TabStop = False
            _currentCode = "" & AppSettings.ClientFilter
            _db.FillDataSet(_currentCode, _summaryData)
            If _summaryData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.RestrictItem) = "" Then
            ItemLookUp.TabStop = False
            _currentCode = "" & AppSettings.ItemFilter
            _db.FillDataSet(_currentCode, _itemData)
            If _itemData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.RestrictOther) = "" Then
            _currentCode = "" & AppSettings.OtherFilter
            _db.FillDataSet(_currentCode, _otherData)
        End If
        ' Saved layouts are applied to both views only after the data loads, and the main view is
        ' then fitted to its content.
        AppSettings.ApplyGridLayout(_mainView, "")
        AppSettings.ApplyGridLayout(_detailView, "")
        _mainView.OptionsView.ColumnAutoWidth = False
        _mainView.BestFitColumns()
    End Sub

    Private Sub HandlePrintClick(sender As Object, e As EventArgs)
        ' Role index 0 bypasses the form-access test. Because And does not short-circuit,
        ' HasFormAccess is still called for role 0. This handler checks the add right and then
        ' starts a new entry.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        StartNewEntry()
    End Sub

    ''' <summary>
    ''' Opens the focused record for editing only if form access and the edit right pass and neither
    ''' of two numeric cells on the focused row is positive.
    ''' </summary>
    Private Sub HandleSaveClick(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If _mainView.GetFocusedRowCellValue("") > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If _mainView.GetFocusedRowCellValue("") > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        ShowReadOnlyState()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. The first one that fails shows a message, focuses the control
    ''' at fault and returns before anything is written. Cheap field checks come first, then the
    ''' duplicate query, then the detail grid. After that, mode 1 saves the details, may post the
    ''' document and may print it; any other mode calls AddSaveParameters. The follow-up writes and
    ''' ClearEntryAndReset run in both modes.
    ''' </summary>
    Private Sub ValidateAndSave(sender As Object, e As EventArgs)
        If ProductLookUp.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ProductLookUp.Focus()
            Return
        End If
        If _numberTextBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _numberTextBox.Focus()
            Return
        End If
        If Trim(_kindComboBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _kindComboBox.Focus()
            Return
        End If
        ' AndAlso shows the prompt only when the total reads as 0, so "0" or "abc" asks, and
        ' saving continues only on Yes.
        If Val(TotalBox.Text) = 0 AndAlso MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            TotalBox.Focus()
            Return
        End If
        ' Party, account and item are required only when the caption is non-empty.
        If _captionLabel.Text <> "" Then
            If _partyLookUp.EditValue = 0 Then
                MsgBox("", MsgBoxStyle.Information)
                _partyLookUp.Focus()
                Return
            End If
            If _accountLookUp.EditValue = 0 Then
                MsgBox("", MsgBoxStyle.Information)
                _accountLookUp.Focus()
                Return
            End If
            If _kindComboBox.Text = "" And ItemLookUp.EditValue = 0 Then
                MsgBox("", MsgBoxStyle.Information)
                ItemLookUp.Focus()
                Return
            End If
            If _kindComboBox.Text <> "" Then
                ' For kinds other than the one that needs an item, the item is forced to 0 so no
                ' stale selection is saved.
                ItemLookUp.EditValue = 0
            End If
        End If
        If Trim(_sourceLookUp.EditValue) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _sourceLookUp.Focus()
            Return
        End If
        If Trim(_categoryLookUp.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _categoryLookUp.Focus()
            Return
        End If
        ' The duplicate query runs after the field checks, so it always receives filled number and
        ' product values.
        If IsDuplicateRecord() Then
            MsgBox("", MsgBoxStyle.Critical)
            _numberTextBox.Focus()
            Return
        End If
        If Trim(_detailView.GetRowCellValue(0, "")) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _detailGrid.Focus()
            Return
        End If
        If _entryMode = 1 Then
            ' AndAlso binds more loosely than And. The reference is therefore required only when a
            ' type is chosen and QuantityBox is positive.
            If Not TypeCombo.SelectedIndex = -1 And Val(QuantityBox.Text) > 0 AndAlso Trim(ReferenceBox.Text) = "" Then
                MsgBox("", MsgBoxStyle.Information)
                ReferenceBox.Focus()
                Return
            End If
            SaveDocumentDetails()
            If AppSettings.AutoPostMode = "" And AppSettings.PostingEnabled = "" Then
                If Val(QuantityBox.Text) > 0 Then
                    ' The paid box takes QuantityBox's value before SaveDocument reads the form.
                    _paidTextBox.Text = QuantityBox.Text
                End If
                SaveDocument()
            End If
            If AppSettings.AutoPrint = "" Then
                PrintReport(CInt(Val(AmountLabel.Text)), True, False, AppSettings.PrinterName, "", False)
            End If
        Else
            AddSaveParameters()
        End If
        If _captionLabel.Text <> "" Then
            Dim filter As String = ""
            If Not TypeCombo.SelectedIndex = -1 And Val(QuantityBox.Text) > 0 Then
                filter = "" & Format(AppSettings.PeriodStart, AppSettings.DateTimeFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateTimeFormat) & ""
                InsertRecord(CInt(Val(AmountLabel.Text)), _documentType, filter, Format(DatePicker.Value, AppSettings.DateFormat))
            End If
            If _kindComboBox.Text = "" Then
                ' The statement receives the grand total minus the quantity, then the quantity,
                ' then the document number. For example, 1000 and 300 give 700, 300 and the
                ' number.
                _currentCode = "" & (Val(_grandTotalTextBox.Text) - Val(QuantityBox.Text)) & "" & Val(QuantityBox.Text) & "" & Val(AmountLabel.Text)
                _db.ExecuteNonQuery(_currentCode)
            End If
        End If
        ClearEntryAndReset()
    End Sub

    ''' <summary>
    ''' Builds a lookup query from the trimmed number, product text, period bounds, include flag and
    ''' branch. It returns True when the scalar result equals the trimmed number. Checked is added
    ''' to the query as the text "True" or "False". Outside mode 1 the current document number from
    ''' AmountLabel is added as well.
    ''' </summary>
    Public Function IsDuplicateRecord() As Boolean
        If _entryMode = 1 Then
            _currentCode = "" & Replace(Trim(_numberTextBox.Text), "'", "''") & "" & Replace(ProductLookUp.Text, "'", "''") & "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & "" & _includeCheckBox.Checked & "" & AppSettings.BranchId
            _lastValue = _db.ExecuteScalar(_currentCode)
            If Trim(_numberTextBox.Text) = _lastValue Then
                Return True
            End If
            Return False
        End If
        _currentCode = "" & Val(AmountLabel.Text) & "" & Replace(Trim(_numberTextBox.Text), "'", "''") & "" & Replace(ProductLookUp.Text, "'", "''") & "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & "" & _includeCheckBox.Checked & "" & AppSettings.BranchId
        _lastValue = _db.ExecuteScalar(_currentCode)
        If Trim(_numberTextBox.Text) = _lastValue Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Deletion is refused if access or the delete right fails, if any of three focused cells is
    ''' positive, or if the count query for this document returns more than 0. Only then does the
    ''' user confirm. CDbl and CInt throw if their value is DBNull.
    ''' </summary>
    Private Sub HandleDeleteClick(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If _mainView.GetFocusedRowCellValue("") > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If _mainView.GetFocusedRowCellValue("") > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If CDbl(_mainView.GetFocusedRowCellValue("")) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        _currentCode = "" & Val(AmountLabel.Text) & ""
        If CInt(_db.ExecuteScalar(_currentCode)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ExecuteCurrentQueries()
            ResetAllFields()
        End If
    End Sub

    Private Sub HandleRefreshClick(sender As Object, e As EventArgs)
        ResetAndHide()
    End Sub

    Private Sub HandleResetClick(sender As Object, e As EventArgs)
        ConfirmClose()
    End Sub

    Private Sub HandleAmountChanged(sender As Object, e As EventArgs)
        ' The default answer is 1. Val turns the reply into a number: 1 and 2 pick fixed filters.
        ' Anything else, including text such as "abc" (Val 0), is passed on unchanged as the
        ' filter.
        Dim input As String = InputBox("" & AppSettings.DefaultFilter & "", "", 1, -1, -1)
        Select Case Val(input)
            Case 1
                SaveReportRecord(AppSettings.DefaultFilter, 0)
            Case 2
                SaveReportRecord("", 0)
            Case Else
                SaveReportRecord(input, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Loads the selected row and sets the browse state: delete, print and edit are on, save and
    ''' cancel are off. HandleEditClick and HandleFormKeyDown repeat this.
    ''' </summary>
    Private Sub HandleRecordChanged(sender As Object, e As EventArgs)
        If _mainView.GetSelectedRows().Length <> 0 Then
            PopulateControls()
            _deleteButton.Enabled = True
            _printButton.Enabled = True
            _editButton.Enabled = True
            _saveButton.Enabled = False
            _cancelButton.Enabled = False
        End If
    End Sub

    Private Sub HandleEditClick(sender As Object, e As EventArgs)
        If _mainView.GetSelectedRows().Length <> 0 Then
            PopulateControls()
            _deleteButton.Enabled = True
            _printButton.Enabled = True
            _editButton.Enabled = True
            _saveButton.Enabled = False
            _cancelButton.Enabled = False
            ' The row is already shown before the permission checks, so a refused edit still
            ' leaves the controls filled.
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
                MsgBox("", MsgBoxStyle.Information)
                Return
            End If
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Return
            End If
            If _mainView.GetFocusedRowCellValue("") > 0 Then
                MsgBox("", MsgBoxStyle.Information)
                Return
            End If
            If _mainView.GetFocusedRowCellValue("") > 0 Then
                MsgBox("", MsgBoxStyle.Information)
                Return
            End If
            ShowReadOnlyState()
        End If
    End Sub

    Private Sub HandleFormKeyDown(sender As Object, e As KeyEventArgs)
        If _mainView.GetSelectedRows().Length <> 0 Then
            PopulateControls()
            _deleteButton.Enabled = True
            _printButton.Enabled = True
            _editButton.Enabled = True
            _saveButton.Enabled = False
            _cancelButton.Enabled = False
        End If
    End Sub

    Private Sub HandleFormClosing(sender As Object, e As CancelEventArgs)
        SaveReportRecord(AppSettings.DefaultFilter, 0)
    End Sub

    Private Sub HandleEnterKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub HandleCodeKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("")
            ' After the key is sent, the detail view's focus moves to its first entry column.
            _detailView.FocusedColumn = _detailFirstColumn
        End If
    End Sub

    Private Sub HandleAmountKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter moves on only when the number is positive. Every character except Backspace that
        ' IsDigitKey rejects, Enter included, is replaced with NullChar so the box never receives
        ' it.
        If e.KeyChar = ControlChars.Cr And Val(_numberTextBox.Text) > 0 Then
            SendKeys.Send("")
        End If
        If e.KeyChar <> ControlChars.Back AndAlso Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    Private Sub HandleQuantityKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter saves the report record only when _commentTextBox reads as a positive number.
        If e.KeyChar = ControlChars.Cr And Val(_commentTextBox.Text) > 0 Then
            SaveReportRecord("", 0)
        End If
        If e.KeyChar <> ControlChars.Back AndAlso Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    ''' <summary>
    ''' Allows at most one decimal point. _hasDecimalPoint is recomputed from the sender's current
    ''' text on each keystroke, so a point removed earlier can be typed again. With "12", "." is
    ''' accepted; with "12.5", a second "." fails the digit test and is dropped. Backspace returns
    ''' early and is never filtered.
    ''' </summary>
    Private Sub HandleDecimalKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            If Trim(CallByName(sender, "", CallType.Get)) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("")
        End If
        If e.KeyChar = ControlChars.Back Then
            Return
        End If
        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then
            _hasDecimalPoint = False
        Else
            _hasDecimalPoint = True
        End If
        If e.KeyChar = "."c And Not _hasDecimalPoint Then
            _hasDecimalPoint = True
            Return
        End If
        If Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
            e.KeyChar = ControlChars.NullChar
        End If
        If Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    ''' <summary>
    ''' Reports go through one of two engines, chosen by reportFile. The Stimulsoft path compiles
    ''' the file, points every SQL database at the app's connection string, sets the variables,
    ''' renders and shows the result in an MDI child. The Crystal path copies three query results
    ''' into a typed dataset and sets one parameter to the company name.
    ''' </summary>
    Public Sub ShowReport(documentId As Integer, reportFile As String)
        Dim headerData, detailData, extraData As DataSet
        Dim reportData As TypedDataSet
        Dim crystalReport As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue
        If reportFile.Contains("") Then
            Dim report As New StiReport()
            ' The folder is StartupPath with its last 9 characters removed, so "C:\App\bin\Debug"
            ' (16 characters) becomes "C:\App\". A StartupPath shorter than 9 characters makes
            ' Left throw.
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
            report.Compile()
            ' The connection is set on the compiled report's dictionary because the compiled
            ' report is the one that renders.
            For Each database As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next
            report("") = AppSettings.CompanyName
            report("") = "" & AppSettings.BranchId
            report("") = "" & documentId
            ' CDbl throws if the item lookup has no numeric value.
            report("") = "" & CDbl(ItemLookUp.EditValue) & "" & documentId
            report("") = "" & CDbl(ItemLookUp.EditValue) & "" & documentId
            report.Render(False)
            report.Dictionary.Synchronize()
            Dim viewerForm As New ReportViewerForm("", Nothing, "", False)
            viewerForm.StiViewer.Report = report
            viewerForm.StiViewer.Refresh()
            viewerForm.MdiParent = My.Forms.SessionInfo
            viewerForm.Show()
            Return
        End If
        headerData = New DataSet()
        detailData = New DataSet()
        extraData = New DataSet()
        _currentCode = "" & documentId
        _db.FillDataSet(_currentCode, headerData)
        _currentCode = "" & CDbl(ItemLookUp.EditValue) & "" & documentId
        _db.FillDataSet(_currentCode, detailData)
        _currentCode = "" & CDbl(ItemLookUp.EditValue) & "" & documentId
        _db.FillDataSet(_currentCode, extraData)
        reportData = New TypedDataSet()
        ' Each source row is appended and then copied column by column by position. The typed
        ' table's columns must therefore follow the query's column order and be at least as many.
        ' Rows(i) counts from 0, which works because reportData is newly created and empty.
        For i As Integer = 0 To headerData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To headerData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = headerData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To detailData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To detailData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = detailData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To extraData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To extraData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = extraData.Tables(0).Rows(i)(j)
            Next
        Next
        crystalReport = New ReportDocument()
        crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        crystalReport.SetDataSource(reportData)
        paramValues = New ParameterValues()
        discreteValue = New ParameterDiscreteValue()
        discreteValue.Value = AppSettings.CompanyName
        ' The parameter's current values are cleared before the company name is added, so only
        ' that one value is applied.
        Dim paramField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = paramField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField.ApplyCurrentValues(paramValues)
        ' The shared default ReportConfig form is reused, so each Crystal report replaces the one
        ' shown before.
        My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    Public Sub RecalculateTotals()
        ' Val treats non-numeric boxes as 0. For example, a total of 100, region 10 and charge1 5
        ' give 115. The grand total is then read back with Val, so NumberFormat must not add
        ' thousands separators: Val("1,234.00") is 1.
        _grandTotalTextBox.Text = Format(Val(TotalBox.Text) + Val(_regionTextBox.Text) + Val(_footerTextBox.Text) + Val(_lengthTextBox.Text) + Val(_charge1TextBox.Text) + Val(_charge2TextBox.Text) + Val(_charge3TextBox.Text), AppSettings.NumberFormat)
        ' Balance is grand total minus paid, for example 115 - 40 = 75.
        _balanceTextBox.Text = Val(_grandTotalTextBox.Text) - Val(_paidTextBox.Text)
        If _kindComboBox.Text = "" Then
            DatePicker.Text = _entryDatePicker.Text
            QuantityBox.Text = _balanceTextBox.Text
        End If
    End Sub

    Public Function CountMatches(value As String) As Integer
        _currentCode = "" & value & ""
        ' The value is pasted straight into the query text. CInt gives 0 when the scalar is
        ' Nothing and throws on DBNull.
        Return CInt(_db.ExecuteScalar(_currentCode))
    End Function
End Class

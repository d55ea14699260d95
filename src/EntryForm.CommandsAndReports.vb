' Hosts the entry form's commands, checks and reports: toolbar and grid handlers, save validation,
' key filters for numeric fields, and Stimulsoft report output. LoadReportData copies query rows
' into _resultTable, binds it to grdItem, then reads column sums back from the grid's DataView
' into the _total fields. A save runs OnSaveClick, then IsDuplicateEntry, then SaveDocument or
' SaveRecord chosen by _editMode. ExecuteSaveProcedure calls BuildQuery first so that _formulaText
' is current when it is sent as a parameter. Most data methods share the form-level _sql string,
' so each call overwrites it before running its query.
Partial Class EntryForm
    Inherits Form

    ''' <summary>
    ''' These totals are set only by LoadReportData and only when the bound table has rows. After a
    ''' load that returns nothing they keep the values of the previous load, and _volumeBox is
    ''' computed from that old _totalAmount.
    ''' </summary>
    Private _totalQuantity As Double
    Private _totalWeight As Double
    Private _totalAmount As Double
    Private _totalAdvance As Double
    Private _totalBalance As Double
    Private _totalCharges As Double
    Private _totalTax As Double
    Private _totalNet As Double

    Friend Label3 As System.Windows.Forms.Label
    Friend BtnPrevious As System.Windows.Forms.Button
    Friend BtnNext As System.Windows.Forms.Button
    Friend BtnLast As System.Windows.Forms.Button
    Friend BtnEdit As System.Windows.Forms.Button
    Friend txtTxnNo As System.Windows.Forms.TextBox
    Friend grdItem As DevExpress.XtraGrid.GridControl
    Friend grvItem As DevExpress.XtraGrid.Views.Grid.GridView
    Friend slCardBank As DevExpress.XtraEditors.LookUpEdit
    Friend txtCardNo As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Copies the first result table into _resultTable one field at a time, binds it, sums columns
    ''' from the grid's view, then formats grvItem. It depends on InitializeGrid having prepared
    ''' _resultTable's columns, because every assignment in the loop names a column.
    ''' </summary>
    Public Sub LoadReportData()
        Dim ds As DataSet = New DataSet()
        ' Val turns the label text into a number, so non-numeric text goes into the query as 0 and
        ' not as raw text.
        _sql = "" & Val(Label3.Text) & ""
        _database.FillDataSet(_sql, ds)
        ' This must run before the loop, because rows are appended to _resultTable right after it.
        InitializeGrid()
        Dim totals As DataTable
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Rows.Add() with no arguments appends a row of default values. Each following line
            ' then addresses that row as Rows.Count - 1, so the add must stay ahead of the
            ' assignments.
            _resultTable.Rows.Add()
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
        Next
        grdItem.DataSource = _resultTable
        ' Lets pending window messages run so the grid takes up the new data source before its
        ' view's DataSource is read back below.
        Application.DoEvents()
        ' The CType assumes the view exposes a DataView, or it throws. ToTable copies only the
        ' rows the view exposes, so a row filter on the grid also narrows the totals.
        totals = CType(grvItem.DataSource, DataView).ToTable()
        ' Compute over zero rows returns DBNull, which CDbl cannot convert. The guard skips every
        ' sum when the table is empty.
        If totals.Rows.Count > 0 Then
            _totalQuantity = CDbl(totals.Compute("", ""))
            _totalWeight = CDbl(totals.Compute("", ""))
            _totalAmount = CDbl(totals.Compute("", ""))
            _totalFreight = CDbl(totals.Compute("", ""))
            _totalBalance = CDbl(totals.Compute("", ""))
            _totalDiscount = CDbl(totals.Compute("", ""))
            _totalNet = CDbl(totals.Compute("", ""))
            _totalTax = CDbl(totals.Compute("", ""))
            _totalCharges = CDbl(totals.Compute("", ""))
            _totalAdvance = CDbl(totals.Compute("", ""))
        End If
        ' With no rows the card bank keeps its previous value.
        If ds.Tables(0).Rows.Count > 0 Then slCardBank.EditValue = ds.Tables(0).Rows(0)("")
        ' Example: with _totalAmount 1500 and txtCardNo "250", the box shows the formatted value
        ' of 1250. Non-numeric or empty card text goes through Val as 0, so the box shows 1500.
        _volumeBox.Text = Format(_totalAmount - Val(txtCardNo.Text), "")
        AppSettings.SetupGrid(grvItem, "")
        ' This column's footer counts rows rather than summing them.
        grvItem.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        grvItem.Columns("").SummaryItem.DisplayFormat = ""
        ' Auto width is turned off first, so BestFitColumns sizes each column to its content and
        ' the grid can scroll sideways instead of squeezing columns.
        grvItem.OptionsView.ColumnAutoWidth = False
        grvItem.BestFitColumns()
    End Sub

    Public Function FindIdByCode(ByVal code As String) As Integer
        ' Doubling single quotes keeps a code such as A'B inside one SQL literal, as A''B.
        _sql = "" & Replace(code, "'", "''") & ""
        Return CInt(_database.ExecuteScalar(_sql))
    End Function

    ''' <summary>
    ''' Returns one more than the scalar the query gives for this id within AppSettings' date range
    ''' and company. For example, a scalar of 41 returns 42.
    ''' </summary>
    Public Function InsertRecord(ByVal id As Integer) As Integer
        _sql = "" & id & "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & "" & AppSettings.CompanyId
        Return CInt(_database.ExecuteScalar(_sql) + 1)
    End Function

    Public Function GetValueByCode(ByVal code As String) As String
        _sql = "" & Replace(code, "'", "''") & ""
        Return CStr(_database.ExecuteScalar(_sql))
    End Function

    ''' <summary>
    ''' Keeps the date picker inside AppSettings.FromDate..ToDate before InitializeForm runs, then
    ''' refits _mainGridView's columns to their content.
    ''' </summary>
    Private Sub ResetFilters(ByVal sender As Object, ByVal e As EventArgs)
        _datePicker.MinDate = AppSettings.FromDate
        _datePicker.MaxDate = AppSettings.ToDate
        InitializeForm()
        AppSettings.SetupGrid(_mainGridView, "")
        _mainGridView.OptionsView.ColumnAutoWidth = False
        _mainGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler ends in EnterAddMode. VB's And evaluates both operands, so
    ''' HasFormAccess runs even for role index 0. Only roles other than index 0 are refused by the
    ''' first check. The add permission is checked for every role.
    ''' </summary>
    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    ''' <summary>
    ''' Same gate as OnPrintClick, but it checks the edit permission and ends in EnterViewMode.
    ''' </summary>
    Private Sub OnExportClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterViewMode()
    End Sub

    ''' <summary>
    ''' Checks the required fields in order and focuses the first empty one. The duplicate check
    ''' runs only after all four fields pass, because it reads _customerLookUp and txtTxnNo.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        If _customerLookUp.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _customerLookUp.Focus()
            Exit Sub
        End If
        If txtTxnNo.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            txtTxnNo.Focus()
            Exit Sub
        End If
        ' The unit and branch lookups are trimmed, so whitespace alone counts as empty. The
        ' customer and number fields are compared untrimmed.
        If Trim(_unitLookup.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _unitLookup.Focus()
            Exit Sub
        End If
        If Trim(_branchLookUp.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _branchLookUp.Focus()
            Exit Sub
        End If
        If IsDuplicateEntry() Then
            MsgBox("", MsgBoxStyle.Critical)
            txtTxnNo.Focus()
            Exit Sub
        End If
        ' Mode 1 saves through SaveDocument and every other mode through SaveRecord. The form is
        ' reset only if the chosen save returns without throwing.
        If _editMode = 1 Then
            SaveDocument()
        Else
            SaveRecord()
        End If
        ResetFormWithDefaults()
    End Sub

    ''' <summary>
    ''' Asks the database for a number and reports a duplicate when it equals the typed txtTxnNo.
    ''' For example, typed "15" and a scalar of 15 return True, while a scalar of 0 returns False.
    ''' As a side effect the scalar is stored in _currentPage.
    ''' </summary>
    Public Function IsDuplicateEntry() As Boolean
        If _editMode = 1 Then
            ' The mode-1 query has no Label3 value. The query below includes it, so the two modes
            ' check for duplicates with different keys.
            _sql = "" & Replace(_customerLookUp.Text, "'", "''") & "" & Val(txtTxnNo.Text) & "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & "" & AppSettings.CompanyId & ""
            _currentPage = CInt(_database.ExecuteScalar(_sql))
            ' CInt(Trim(...)) expects whole-number text. OnSaveClick only rules out an exactly
            ' empty box before this runs.
            If CInt(Trim(txtTxnNo.Text)) = _currentPage Then
                Return True
            End If
            Return False
        End If
        _sql = "" & Val(Label3.Text) & "" & Replace(_customerLookUp.Text, "'", "''") & "" & Val(txtTxnNo.Text) & "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & "" & AppSettings.CompanyId & ""
        _currentPage = CInt(_database.ExecuteScalar(_sql))
        If CInt(Trim(txtTxnNo.Text)) = _currentPage Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Needs the delete permission and a Yes answer. After that, CheckAndSave runs before
    ''' ResetFormOnCancel, so the form is cleared only after that call returns.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            CheckAndSave()
            ResetFormOnCancel()
        End If
    End Sub

    Private Sub OnNewClick(ByVal sender As Object, ByVal e As EventArgs)
        ResetFormOnLoad()
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        ConfirmClose()
    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs)
        RunSearch("", 0)
    End Sub

    ''' <summary>
    ''' Row change, double-click and key-down all load the selected record and set the same button
    ''' states (_addButton, Previous and Next on; Last and Edit off). Keep the three copies in step.
    ''' </summary>
    Private Sub OnGridRowChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _mainGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRecord()
            _addButton.Enabled = True
            BtnPrevious.Enabled = True
            BtnNext.Enabled = True
            BtnLast.Enabled = False
            BtnEdit.Enabled = False
        End If
    End Sub

    Private Sub OnGridDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        If _mainGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRecord()
            _addButton.Enabled = True
            BtnPrevious.Enabled = True
            BtnNext.Enabled = True
            BtnLast.Enabled = False
            BtnEdit.Enabled = False
            ' The record is loaded and the buttons are switched before the permission checks. A
            ' refused user still sees the record; only EnterViewMode is withheld.
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterViewMode()
        End If
    End Sub

    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If _mainGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRecord()
            _addButton.Enabled = True
            BtnPrevious.Enabled = True
            BtnNext.Enabled = True
            BtnLast.Enabled = False
            BtnEdit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the default search while the form closes. e.Cancel is never set, so closing always goes
    ''' ahead.
    ''' </summary>
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RunSearch(AppSettings.DefaultFilter, 0)
    End Sub

    Private Sub OnAmountKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Val's result is used as the second operand. When txtTxnNo is empty or non-numeric, Val
        ' gives 0, so Enter does not trigger SendKeys and goes on to the filter below.
        If e.KeyChar = ChrW(13) And Val(txtTxnNo.Text) Then
            SendKeys.Send("")
        End If
        ' Backspace always passes. Any other character that IsNumericText rejects is replaced by
        ' ChrW(0), so nothing visible is inserted.
        If e.KeyChar <> ChrW(8) AndAlso Not AppSettings.IsNumericText(CStr(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub OnEnterKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub OnNumericKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            ' The sender's property is read and written late-bound through CallByName, so this
            ' handler serves any control that exposes those members. A blank value is replaced
            ' before the keys are sent.
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("")
        End If
        ' Backspace leaves before the flag and the filters, so deleting is always allowed.
        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If
        ' One flag serves every field wired to this handler. It is set from the late-bound check
        ' on the sender before each key, so one field's '.' is not carried into another.
        If CBool(Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "")) Then
            _decimalEntered = False
        Else
            _decimalEntered = True
        End If
        ' When the flag is False, the first '.' leaves here and is accepted whatever IsNumericText
        ' says. When the flag is True, a '.' must pass IsNumericText like any other key.
        If e.KeyChar = "."c And Not _decimalEntered Then
            _decimalEntered = True
            Exit Sub
        End If
        If Not AppSettings.IsNumericText(CStr(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
        If Not AppSettings.IsNumericText(CStr(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the report next to the startup folder. Strings.Left needs a StartupPath of at least
    ''' nine characters, or it throws. Connection strings are set on CompiledReport's dictionary,
    ''' which exists only after Compile, so that loop must follow it.
    ''' </summary>
    Public Sub PrintReport(ByVal documentId As Integer, ByVal reportFile As String)
        Dim report As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport()
        report.Load(Strings.Left(Application.StartupPath, Application.StartupPath.Length - 9) & "" & reportFile)
        report.Compile()
        For Each database As Stimulsoft.Report.Dictionary.StiSqlDatabase In report.CompiledReport.Dictionary.Databases
            database.ConnectionString = AppSettings.ConnectionString
        Next
        report("") = AppSettings.CompanyName
        report("") = "" & AppSettings.CompanyId
        report("") = "" & documentId
        ' CDbl needs a numeric EditValue on _unitLookup. The same unit and document pair is
        ' written into two report variables.
        report("") = "" & CDbl(_unitLookup.EditValue) & "" & documentId
        report("") = "" & CDbl(_unitLookup.EditValue) & "" & documentId
        report.Render(False)
        report.Dictionary.Synchronize()
        Dim viewer As ReportViewerForm = New ReportViewerForm("", Nothing, "", False)
        viewer.ViewerControl.Report = report
        viewer.ViewerControl.Refresh()
        ' The viewer opens as an MDI child of the session form, and it is shown without waiting
        ' for the user.
        viewer.MdiParent = My.Forms.SessionInfo
        viewer.Show()
    End Sub

    ''' <summary>
    ''' Same load, compile and connect sequence as PrintReport, with period and date-range variables
    ''' instead of unit values. directPrint goes only to the viewer's constructor, and the viewer is
    ''' shown in every case.
    ''' </summary>
    Public Sub PreviewReport(ByVal documentId As Integer, ByVal reportFile As String, ByVal directPrint As Boolean)
        Dim report As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport()
        report.Load(Strings.Left(Application.StartupPath, Application.StartupPath.Length - 9) & "" & reportFile)
        report.Compile()
        For Each database As Stimulsoft.Report.Dictionary.StiSqlDatabase In report.CompiledReport.Dictionary.Databases
            database.ConnectionString = AppSettings.ConnectionString
        Next
        report("") = AppSettings.CompanyName
        report("") = "" & documentId
        report("") = "" & documentId & "" & AppSettings.PeriodCode & ""
        report("") = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
        report.Render(False)
        report.Dictionary.Synchronize()
        Dim viewer As ReportViewerForm = New ReportViewerForm("", Nothing, "", directPrint)
        viewer.ViewerControl.Report = report
        viewer.ViewerControl.Refresh()
        viewer.MdiParent = My.Forms.SessionInfo
        viewer.Show()
    End Sub

    Public Sub BuildQuery()
        ' Starts from the template on every call, so tokens filled in by an earlier call do not
        ' carry over.
        _formulaText = AppSettings.FormulaTemplate
        ' Each pass must remove the token it finds, and a token matching no branch is dropped. A
        ' replacement that itself contains the marker keeps the loop running.
        While _formulaText.Contains("")
            _formulaText.Substring(_formulaText.IndexOf("") + 1, _formulaText.IndexOf("") - _formulaText.IndexOf("") - 1)
            ' The token runs from the first IndexOf position through the second, inclusive. For
            ' example, start 4 and end 9 give a length of 9 - 4 + 1 = 6.
            Dim token As String = _formulaText.Substring(_formulaText.IndexOf(""), _formulaText.IndexOf("") - _formulaText.IndexOf("") + 1)
            If token.Equals("") Then
                ' Val normalises the number, so "007" is written as "7" and non-numeric text as
                ' "0". Replace fills every occurrence of the token, not just the first.
                _formulaText = _formulaText.Replace(token, CStr(Val(txtTxnNo.Text)))
            ElseIf token.Equals("") Then
                _formulaText = _formulaText.Replace(token, "")
            ElseIf token.Equals("") Then
                ' The category text is trimmed before it goes into the formula.
                _formulaText = _formulaText.Replace(token, Trim(_categoryLookUp.Text))
            ElseIf token.Equals("") Then
                _formulaText = _formulaText.Replace(token, "")
            ElseIf token.Equals("") Then
                _formulaText = _formulaText.Replace(token, "")
            Else
                _formulaText = _formulaText.Replace(token, "")
            End If
        End While
    End Sub

    ''' <summary>
    ''' BuildQuery runs first because _formulaText is one of the parameters. amount is sent in three
    ''' float parameters, and voucherNo is sent both as an int and as a varchar.
    ''' </summary>
    Public Sub ExecuteSaveProcedure(ByVal accountId As Integer, ByVal vehicleId As Integer, ByVal unitId As Integer, ByVal voucherNo As Integer, ByVal branchId As Integer, ByVal voucherDate As String, ByVal amount As Double)
        BuildQuery()
        _database.CreateCommand("", CommandKind.StoredProcedure)
        _database.AddParameter("", SqlDataType.DateTime, voucherDate, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, voucherDate, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, accountId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, voucherNo, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, amount, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, vehicleId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, amount, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, unitId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, _formulaText, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(_remarksBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, voucherNo, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, branchId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, amount, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' ApprovalMode picks both a text flag and whether a DateTime parameter carries voucherDate
        ' or DBNull.Value.
        If AppSettings.ApprovalMode = "" Then
            _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.DateTime, voucherDate, ParamDirection.Input, True)
        Else
            _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' Each save records the machine name, the current time and AppSettings.UserName.
        _database.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The timestamp goes in as text formatted with AppSettings.DateTimeFormat plus a suffix,
        ' for a DateTime parameter.
        _database.AddParameter("", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateTimeFormat & ""), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Loads and fills the report like PrintReport, adding the company address, phone and e-mail.
    ''' Only directPrint changes the flow here: when it is true the report is printed and the method
    ''' returns without showing the viewer.
    ''' </summary>
    Public Sub PrintSummaryReport(ByVal documentId As Integer, ByVal directPrint As Boolean, ByVal showDialog As Boolean, ByVal reportFile As String, ByVal landscape As Boolean)
        _sql = "" & documentId
        Dim report As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport()
        report.Load(Strings.Left(Application.StartupPath, Application.StartupPath.Length - 9) & "" & reportFile)
        report.Compile()
        Dim viewer As ReportViewerForm
        For Each database As Stimulsoft.Report.Dictionary.StiSqlDatabase In report.CompiledReport.Dictionary.Databases
            database.ConnectionString = AppSettings.ConnectionString
        Next
        report("") = AppSettings.CompanyName
        report("") = "" & documentId
        report("") = "" & CDbl(_unitLookup.EditValue) & "" & documentId
        report("") = "" & documentId
        report("") = AppSettings.CompanyAddress
        report("") = AppSettings.CompanyPhone
        report("") = AppSettings.CompanyEmail
        report("") = 0
        report.Render(False)
        report.Dictionary.Synchronize()
        ' The viewer is built before the directPrint test, so it exists in both branches, but it
        ' is shown only when the report is not printed directly.
        viewer = New ReportViewerForm("", Nothing, "", directPrint)
        viewer.ViewerControl.Report = report
        viewer.ViewerControl.Refresh()
        viewer.MdiParent = My.Forms.SessionInfo
        If directPrint Then
            report.Print(True)
            Exit Sub
        End If
        viewer.Show()
    End Sub
End Class

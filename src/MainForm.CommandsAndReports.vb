' Handles the main form's command buttons, grid and key events, three report printers and the save
' path for entries. Grid selection, grid key presses and the edit button all refresh the detail
' fields through ShowSelectedRow and set the same button states. Confirm and edit are gated behind
' role and right checks in AppSettings. Every query is built into the shared _commandText field
' just before the _dataAccess call that runs it, so no code should rely on its value after a later
' query. Each report method either binds a Stimulsoft report to AppSettings.ConnectionString and
' opens it in a new MDI child, or fills DataSets, copies them into a TypedDataSet and shows a
' Crystal report in the shared ReportConfig form. SaveNewRecord either hands off to
' UpdateExistingRecord or posts a batch, and both paths refresh through SaveSummary.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are read by the save, key-press and total methods below: ItemCodeBox and
    ''' EntryDatePicker feed PostBatch, PaidBox and SubtotalBox feed RecalculateTotals, and
    ''' CategoryCombo's index and value drive validation and SaveEntry.
    ''' </summary>
    Friend CancelEditButton As System.Windows.Forms.Button
    Friend ItemCodeBox As System.Windows.Forms.TextBox
    Friend SubtotalBox As System.Windows.Forms.TextBox
    Friend PaidBox As System.Windows.Forms.TextBox
    Friend CategoryCombo As System.Windows.Forms.ComboBox
    Friend EntryDatePicker As System.Windows.Forms.DateTimePicker

#Region "Commands"

    ''' <summary>
    ''' Both permission checks must pass before the yes/no prompt. The role test uses And rather
    ''' than AndAlso, so CheckRight is evaluated even when role index 0 is selected, but only a
    ''' non-zero role without the right is stopped.
    ''' </summary>
    Private Sub OnConfirmSave(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CheckRight("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CheckAddRight("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' ValidateAndSave runs before DiscardEdits so the entered values are still present when
        ' they are validated and saved; on No, nothing is changed.
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ValidateAndSave()
            DiscardEdits()
        End If
    End Sub

    Private Sub OnCancelClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        CancelEdit()
    End Sub

    Private Sub OnResetClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        CloseForm()
    End Sub

    ''' <summary>
    ''' Reloads the summary with an empty filter and id 0; OnFormClosing makes the same call but
    ''' passes AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub OnLoadClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        SaveSummary("", 0, "")
    End Sub

    ''' <summary>
    ''' Only acts when at least one row is selected; with none, the buttons keep whatever state they
    ''' had. OnEditClicked and OnGridKeyDown set the same pattern (Edit, Add, Print on; Save,
    ''' CancelEdit off), so a change here should be matched there.
    ''' </summary>
    Private Sub OnGridSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If MainGridView.GetSelectedRows().Length <> 0 Then
            ShowSelectedRow()
            EditButton.Enabled = True
            AddButton.Enabled = True
            PrintButton.Enabled = True
            SaveButton.Enabled = False
            CancelEditButton.Enabled = False
        End If
    End Sub

    Private Sub OnEditClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If MainGridView.GetSelectedRows().Length = 0 Then
            Exit Sub
        End If
        ' The row is shown and the buttons reset before the permission checks, so a user without
        ' edit rights still sees the selected row but never reaches SetViewState.
        ShowSelectedRow()
        EditButton.Enabled = True
        AddButton.Enabled = True
        PrintButton.Enabled = True
        SaveButton.Enabled = False
        CancelEditButton.Enabled = False
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CheckRight("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CheckEditRight("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The id comes from _totalLabel through Val, so non-numeric label text becomes 0. A scalar
        ' result of 0 enters edit state at once; any other result asks first and leaves the form
        ' unchanged on No.
        _commandText = "" & CStr(Val(_totalLabel.Text))
        If _dataAccess.ExecuteScalar(_commandText) = 0 Then
            SetViewState()
        Else
            If MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            SetViewState()
        End If
    End Sub

#End Region

#Region "Event"

    ''' <summary>
    ''' Repeats the OnGridSelectionChanged steps for key presses in the grid.
    ''' </summary>
    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If MainGridView.GetSelectedRows().Length <> 0 Then
            ShowSelectedRow()
            EditButton.Enabled = True
            AddButton.Enabled = True
            PrintButton.Enabled = True
            SaveButton.Enabled = False
            CancelEditButton.Enabled = False
        End If
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        SaveSummary(AppSettings.DefaultFilter, 0, "")
    End Sub

    Private Sub OnQuantityKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter forwards a keystroke through SendKeys when the ItemCodeBox condition also holds.
        ' Backspace (Chr 8) is always allowed; any other key that AppSettings.IsNumericKey
        ' rejects, Enter included, is swallowed by replacing it with Chr(0).
        If e.KeyChar = Chr(13) And Val(ItemCodeBox.Text) Then
            SendKeys.Send("")
        End If
        If e.KeyChar <> Chr(8) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub OnCodeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter in the code box forwards a keystroke through SendKeys; all other keys pass through
        ' unchanged.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Members are reached through CallByName, so their names are resolved only at run time and a
    ''' wrong name fails when the key is pressed, not at compile time. On Enter, trimmed blank text
    ''' is replaced before the keystroke is forwarded.
    ''' </summary>
    Private Sub OnAmountKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("")
        End If
        ' _decimalEntered lets one decimal point through per entry. The first "." sets the flag
        ' and returns before the numeric filter. A later "." falls to IsNumericKey. The flag is
        ' cleared whenever the late-bound test at the start of this block is true.
        If e.KeyChar <> Chr(8) Then
            If CBool(-CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get, "")) Then
                _decimalEntered = False
            End If
            If e.KeyChar = "."c And Not _decimalEntered Then
                _decimalEntered = True
                Exit Sub
            End If
            If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Sets a late-bound property on the sender to True, then writes 0 to another when the
        ' first read returns -1 and the nested read is above 0.
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

    Private Sub OnFormShown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Performs the same late-bound steps as OnFormLoad, this time when the form is first
        ' shown.
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

#End Region

#Region "Reports"

    ''' <summary>
    ''' Shows a summary report for id, using either the Stimulsoft path or the Crystal path
    ''' depending on reportName. The preview flag is passed only to ReportViewerForm, so the Crystal
    ''' path ignores it.
    ''' </summary>
    Public Sub PrintSummaryReport(ByVal id As Integer, ByVal reportName As String, ByVal preview As Boolean)
        Dim firstData, secondData As DataSet
        Dim reportData As TypedDataSet
        Dim crystalReport As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue
        If reportName.Contains("") Then
            Dim report As StiReport = New StiReport()
            ' The report folder is the startup path with its last nine characters cut off. For
            ' example, a 20-character startup path keeps its first 11 characters. A startup path
            ' shorter than nine characters makes Len minus 9 negative, and Strings.Left then
            ' throws an ArgumentException.
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportName)
            ' Compile must come first because the database list is read from CompiledReport. Each
            ' SQL database is then pointed at AppSettings.ConnectionString, so the connection
            ' stored in the report file is not used.
            report.Compile()
            For Each database As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next
            ' Variables are set through the report indexer after the connection strings and before
            ' Render, so the rendered pages use the company name, id, fiscal year and AppSettings
            ' date range.
            report("") = AppSettings.CompanyName
            report("") = "" & CStr(id)
            report("") = "" & CStr(id) & "" & AppSettings.FiscalYear & ""
            report("") = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
            report.Render(False)
            report.Dictionary.Synchronize()
            ' Each call opens a new viewer window as an MDI child of SessionInfo and returns
            ' without running any Crystal code.
            Dim viewerForm As New ReportViewerForm("", Nothing, "", preview)
            viewerForm.Viewer.Report = report
            viewerForm.Viewer.Refresh()
            viewerForm.MdiParent = My.Forms.SessionInfo
            viewerForm.Show()
            Exit Sub
        End If
        ' Crystal path: one query is keyed by id alone and a second by id plus
        ' AppSettings.FiscalYear, each filling a fresh DataSet through _dataAccess.
        firstData = New DataSet
        secondData = New DataSet
        _commandText = "" & CStr(id)
        _dataAccess.FillDataSet(_commandText, firstData)
        _commandText = "" & CStr(id) & "" & AppSettings.FiscalYear & ""
        _dataAccess.FillDataSet(_commandText, secondData)
        reportData = New TypedDataSet
        ' For each source row, one row is added to the typed table and its columns are written by
        ' ordinal position (i, j). This assumes the source table has no more columns than the
        ' target table.
        For i As Integer = 0 To firstData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To firstData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = firstData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To secondData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To secondData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = secondData.Tables(0).Rows(i)(j)
            Next
        Next
        ' Loads the Crystal report from the same trimmed folder as the Stimulsoft path and binds
        ' it to the combined TypedDataSet.
        crystalReport = New ReportDocument
        crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportName)
        crystalReport.SetDataSource(reportData)
        ' A single ParameterDiscreteValue object is reused. The company value is applied before
        ' its Value is replaced with the period text, so this order must be kept. Each field's
        ' CurrentValues are cleared first, so only one value is ever applied to each field.
        paramValues = New ParameterValues
        discreteValue = New ParameterDiscreteValue
        discreteValue.Value = AppSettings.CompanyName
        Dim companyField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = companyField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        companyField.ApplyCurrentValues(paramValues)
        discreteValue.Value = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
        Dim periodField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = periodField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        periodField.ApplyCurrentValues(paramValues)
        ' ReportConfig is the default form instance, so every Crystal print replaces the report
        ' shown in that one window instead of opening a new one.
        My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Follows the same flow as PrintSummaryReport. Here the second query, and two Stimulsoft
    ''' variables, combine _categoryLookUp.EditValue (through Val, so non-numeric gives 0) with id
    ''' instead of the fiscal year.
    ''' </summary>
    Public Sub PrintDetailReport(ByVal id As Integer, ByVal reportName As String, ByVal preview As Boolean)
        Dim firstData, secondData As DataSet
        Dim reportData As TypedDataSet
        Dim thirdData As DataSet
        Dim crystalReport As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue
        If reportName.Contains("") Then
            Dim report As StiReport = New StiReport()
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportName)
            report.Compile()
            For Each database As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next
            report("") = AppSettings.CompanyName
            report("") = "" & CStr(id)
            report("") = "" & CStr(Val(_categoryLookUp.EditValue)) & "" & CStr(id)
            report("") = "" & CStr(Val(_categoryLookUp.EditValue)) & "" & CStr(id)
            report("") = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
            report.Render(False)
            report.Dictionary.Synchronize()
            Dim viewerForm As New ReportViewerForm("", Nothing, "", preview)
            viewerForm.Viewer.Report = report
            viewerForm.Viewer.Refresh()
            viewerForm.MdiParent = My.Forms.SessionInfo
            viewerForm.Show()
            Exit Sub
        End If
        firstData = New DataSet
        secondData = New DataSet
        _commandText = "" & CStr(id)
        _dataAccess.FillDataSet(_commandText, firstData)
        _commandText = "" & CStr(Val(_categoryLookUp.EditValue)) & "" & CStr(id)
        _dataAccess.FillDataSet(_commandText, secondData)
        reportData = New TypedDataSet
        For i As Integer = 0 To firstData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To firstData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = firstData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To secondData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To secondData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = secondData.Tables(0).Rows(i)(j)
            Next
        Next
        ' A third DataSet is filled with a category-and-id query only after the first two have
        ' been copied, and its rows are added the same way.
        thirdData = New DataSet
        _commandText = "" & CStr(Val(_categoryLookUp.EditValue)) & "" & CStr(id)
        _dataAccess.FillDataSet(_commandText, thirdData)
        For i As Integer = 0 To thirdData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To thirdData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = thirdData.Tables(0).Rows(i)(j)
            Next
        Next
        crystalReport = New ReportDocument
        crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportName)
        crystalReport.SetDataSource(reportData)
        paramValues = New ParameterValues
        discreteValue = New ParameterDiscreteValue
        discreteValue.Value = AppSettings.CompanyName
        Dim companyField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = companyField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        companyField.ApplyCurrentValues(paramValues)
        discreteValue.Value = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
        Dim periodField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = periodField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        periodField.ApplyCurrentValues(paramValues)
        My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Combines the queries of both other report methods: id alone, id with fiscal year, and two
    ''' category-and-id queries. The fourth is filled only after the first three have been copied.
    ''' </summary>
    Public Sub PrintListReport(ByVal id As Integer, ByVal reportName As String, ByVal preview As Boolean)
        Dim firstData, secondData, thirdData As DataSet
        Dim reportData As TypedDataSet
        Dim fourthData As DataSet
        Dim crystalReport As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue
        If reportName.Contains("") Then
            Dim report As StiReport = New StiReport()
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportName)
            report.Compile()
            For Each database As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next
            report("") = AppSettings.CompanyName
            report("") = "" & CStr(id)
            report("") = "" & CStr(id) & "" & AppSettings.FiscalYear & ""
            report("") = "" & CStr(Val(_categoryLookUp.EditValue)) & "" & CStr(id)
            report("") = "" & CStr(Val(_categoryLookUp.EditValue)) & "" & CStr(id)
            report("") = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
            report.Render(False)
            report.Dictionary.Synchronize()
            Dim viewerForm As New ReportViewerForm("", Nothing, "", preview)
            viewerForm.Viewer.Report = report
            viewerForm.Viewer.Refresh()
            viewerForm.MdiParent = My.Forms.SessionInfo
            viewerForm.Show()
            Exit Sub
        End If
        firstData = New DataSet
        secondData = New DataSet
        thirdData = New DataSet
        _commandText = "" & CStr(id)
        _dataAccess.FillDataSet(_commandText, firstData)
        _commandText = "" & CStr(id) & "" & AppSettings.FiscalYear & ""
        _dataAccess.FillDataSet(_commandText, secondData)
        _commandText = "" & CStr(Val(_categoryLookUp.EditValue)) & "" & CStr(id)
        _dataAccess.FillDataSet(_commandText, thirdData)
        reportData = New TypedDataSet
        For i As Integer = 0 To firstData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To firstData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = firstData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To secondData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To secondData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = secondData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To thirdData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To thirdData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = thirdData.Tables(0).Rows(i)(j)
            Next
        Next
        fourthData = New DataSet
        _commandText = "" & CStr(Val(_categoryLookUp.EditValue)) & "" & CStr(id)
        _dataAccess.FillDataSet(_commandText, fourthData)
        For i As Integer = 0 To fourthData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To fourthData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = fourthData.Tables(0).Rows(i)(j)
            Next
        Next
        crystalReport = New ReportDocument
        crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportName)
        crystalReport.SetDataSource(reportData)
        paramValues = New ParameterValues
        discreteValue = New ParameterDiscreteValue
        discreteValue.Value = AppSettings.CompanyName
        Dim companyField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = companyField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        companyField.ApplyCurrentValues(paramValues)
        discreteValue.Value = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
        Dim periodField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = periodField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        periodField.ApplyCurrentValues(paramValues)
        My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

#End Region

#Region "Update"

    Public Sub RecalculateTotals()
        ' RemarkBox becomes Base plus Extra, SubtotalBox becomes Remark plus BalanceTextBox, and
        ' BalanceBox becomes Subtotal minus Paid. For example, 100 + 20 gives 120, + 30 gives 150,
        ' and - 50 gives 100. Val reads only leading numeric characters, so the balance depends on
        ' AppSettings.NumberFormat producing text that Val can read.
        RemarkBox.Text = CStr(Val(BaseBox.Text) + Val(ExtraBox.Text))
        SubtotalBox.Text = Format(Val(RemarkBox.Text) + Val(BalanceTextBox.Text), AppSettings.NumberFormat)
        BalanceBox.Text = CStr(Val(SubtotalBox.Text) - Val(PaidBox.Text))
    End Sub

    Private Sub SaveNewRecord(ByVal sender As Object, ByVal e As System.EventArgs)
        ' AndAlso keeps the row lookup from running with index -1. When the selected category's
        ' row matches, saving is handed to UpdateExistingRecord and none of the checks below run.
        If CategoryCombo.SelectedIndex <> -1 AndAlso _dataSet.Tables(0).Rows(CategoryCombo.SelectedIndex)("").ToString().Contains("") Then
            UpdateExistingRecord()
            Exit Sub
        End If
        If CategoryCombo.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryCombo.Focus()
            Exit Sub
        End If
        ' Val turns empty or non-numeric quantity text into 0, so both cases are rejected here.
        If Val(QuantityBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        End If
        If CategoryCombo.SelectedIndex = -1 And Val(QuantityBox.Text) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryCombo.Focus()
            Exit Sub
        End If
        _commandText = "" & CStr(Val(_totalLabel.Text))
        ' Fetches the current balance for the _totalLabel id into BalanceBox, replacing any value
        ' that RecalculateTotals put there. The quantity check that follows uses this fresh value.
        BalanceBox.Text = CStr(_dataAccess.ExecuteScalar(_commandText))
        ' The quantity-over-balance block applies only in the configured CheckBalanceMode; in any
        ' other mode a quantity above the balance is allowed.
        If AppSettings.CheckBalanceMode = "" AndAlso Val(QuantityBox.Text) > Val(BalanceBox.Text) Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        End If
        Dim dateFilter As String = ""
        ' The date range is formatted with SqlDateFormat for the query text, while the entry date
        ' is formatted separately with DateFormat.
        dateFilter = "" & Format(AppSettings.FromDate, AppSettings.SqlDateFormat) & "" & Format(AppSettings.ToDate, AppSettings.SqlDateFormat) & ""
        ' A count of 0 stops the save before PostBatch, so no batch is posted for an empty result.
        Dim count As Integer = CountByCode("")
        If count = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Posts using the _totalLabel id, the count just fetched, the item code, the date-range
        ' filter and the formatted entry date. Quantity and note are then cleared and the summary
        ' is reloaded for the same id.
        PostBatch(CInt(Val(_totalLabel.Text)), count, ItemCodeBox.Text, dateFilter, Format(EntryDatePicker.Value, AppSettings.DateFormat))
        MsgBox("", MsgBoxStyle.Information)
        QuantityBox.Clear()
        NoteBox.Clear()
        SaveSummary(AppSettings.DefaultFilter, CInt(Val(_totalLabel.Text)), "")
        MainGridView.Focus()
        ShowSelectedRow()
    End Sub

    Public Sub UpdateExistingRecord()
        ' Repeats the category and quantity checks, because this method can also be called
        ' directly and not only from SaveNewRecord.
        If CategoryCombo.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryCombo.Focus()
            Exit Sub
        End If
        If Val(QuantityBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        End If
        Dim dateFilter As String = ""
        dateFilter = "" & Format(AppSettings.FromDate, AppSettings.SqlDateFormat) & "" & Format(AppSettings.ToDate, AppSettings.SqlDateFormat) & ""
        Dim entryId As Integer = 0
        ' Looks up the entry id for RecordId within the AppSettings date range and current user.
        ' CInt then converts the scalar result, which throws if the value cannot be converted.
        _commandText = "" & CStr(RecordId) & "" & dateFilter & "" & CStr(AppSettings.CurrentUserId)
        entryId = CInt(_dataAccess.ExecuteScalar(_commandText))
        ' CategoryCombo.SelectedValue and _categoryLookUp.EditValue go through CInt, so a
        ' selection without a numeric value throws here, before any write.
        SaveEntry(RecordId, CInt(CategoryCombo.SelectedValue), CInt(_categoryLookUp.EditValue), entryId, CInt(Val(_totalLabel.Text)), Format(EntryDatePicker.Value, AppSettings.DateFormat))
        ' The follow-up statement writes the quantity twice along with the _totalLabel id, and it
        ' runs only after SaveEntry.
        _commandText = "" & CStr(Val(QuantityBox.Text)) & "" & CStr(Val(QuantityBox.Text)) & "" & CStr(Val(_totalLabel.Text))
        _dataAccess.ExecuteNonQuery(_commandText)
        MsgBox("", MsgBoxStyle.Information)
        QuantityBox.Clear()
        NoteBox.Clear()
        ' Only when AutoPrintOption matches, case-insensitively, does the form refresh. Yes
        ' reloads with an extra id-based argument and keeps the category field in focus for
        ' further entry. No reloads and cancels the edit. When the option does not match, only the
        ' cleared fields change.
        If UCase(AppSettings.AutoPrintOption) = "" Then
            If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SaveSummary(AppSettings.DefaultFilter, CInt(Val(_totalLabel.Text)), "" & CStr(Val(_totalLabel.Text)))
                ShowSelectedRow()
                CategoryCombo.Focus()
                Exit Sub
            End If
            SaveSummary(AppSettings.DefaultFilter, CInt(Val(_totalLabel.Text)), "")
            CancelEdit()
            CancelEditButton.Focus()
        End If
    End Sub

#End Region

End Class

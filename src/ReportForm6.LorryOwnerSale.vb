Imports System.Drawing.Printing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Print
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Dictionary
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ReportForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves quantities entered against up to three owner selections, writes the accounting rows
    ''' behind them, and prints or exports the resulting document. SaveButtonClick checks each
    ''' quantity/owner pair and the stock level, obtains a pid, and calls InsertItem once per filled
    ''' group before resetting the form. SaveEntry resolves an account from the payment method and
    ''' calls InsertEntry, which first runs ParseFormula to rebuild _currentFormula from a template.
    ''' It then runs a second stored procedure, recomputes totals, and writes a formula string built
    ''' from detail rows. PrintReport fills either a Stimulsoft or a Crystal report from the same
    ''' data. Every method shares _command and _sqlText, so each query or parameter list must be
    ''' built and executed before the next one starts.
    ''' </summary>
    Public Sub SaveEntry(recordId As Integer, partyId As Integer, remarks As String, code As String, entryDate As String)
        ' kind comes from the _dataSetLines row at the same index as the selected payment method,
        ' so that table's rows must stay in the same order as the combo's items. With nothing
        ' selected, SelectedIndex is -1 and Rows(-1) throws.
        Dim kind As Object = _dataSetLines.Tables(0).Rows(PaymentMethodBox.SelectedIndex)("...")
        Dim accountId As Integer = 0
        Dim periodId As Integer = 0
        Dim methodId As Integer = 0
        ' Kinds 4 and 12 share one account query and kind 13 uses another. Any other kind leaves
        ' accountId, periodId and methodId at 0, and those zeros go on into the head lookup and
        ' InsertEntry.
        If kind = 4 OrElse kind = 12 Then
            _sqlText = "..." & PaymentMethodBox.SelectedValue
            ' funExeScr returns a single scalar. If that scalar is DBNull, CInt throws before
            ' anything has been inserted.
            accountId = CInt(_command.funExeScr(_sqlText))
            periodId = CInt(PeriodLookUp.EditValue)
            methodId = CInt(PaymentMethodBox.SelectedValue)
        ElseIf kind = 13 Then
            _sqlText = "..." & PaymentMethodBox.SelectedValue
            accountId = CInt(_command.funExeScr(_sqlText))
            periodId = CInt(PeriodLookUp.EditValue)
            methodId = CInt(PaymentMethodBox.SelectedValue)
        End If
        Dim headId As Integer = 0
        ' The head id is looked up by account, the code argument and the company, so it depends on
        ' the account chosen above.
        _sqlText = "..." & accountId & "..." & code & "..." & AppSettings.CompanyId
        headId = CInt(_command.funExeScr(_sqlText))
        ' InsertEntry must run before the voucher lookup below. That query filters on the same
        ' account, head, company, machine name and user name that InsertEntry has just passed as
        ' parameters.
        InsertEntry(accountId, methodId, periodId, headId, recordId, entryDate)
        _sqlText = "..." & accountId & "..." & headId & "..." & AppSettings.CompanyId & "..." & My.Computer.Name & "..." & AppSettings.UserName & "..."
        Dim voucherId As Integer = CInt(_command.funExeScr(_sqlText))
        _command.SetCommand("...", CommandKind.StoredProcedure)
        _command.AddParameter("...", SqlDataType.int, recordId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, voucherId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, accountId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, "...", ParamDirection.Input, True)
        ' CDbl parses QuantityBox with the current culture and throws on empty or non-numeric
        ' text, which would stop the save part-way, after InsertEntry has already run.
        _command.AddParameter("...", SqlDataType.float, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.ExecuteCommand()
        ' These three totals are read only after both stored procedures have run, so the scalars
        ' reflect the state those calls left.
        Dim firstTotal As Double = 0
        Dim secondTotal As Double = 0
        Dim thirdTotal As Double = 0
        _sqlText = "..." & recordId & "..."
        firstTotal = CDbl(_command.funExeScr(_sqlText))
        _sqlText = "..." & recordId & "..."
        secondTotal = CDbl(_command.funExeScr(_sqlText))
        _sqlText = "..." & recordId & "..."
        thirdTotal = CDbl(_command.funExeScr(_sqlText))
        ' InvariantCulture keeps a period as the decimal separator whatever the regional settings.
        ' For example, 1234.5 stays "1234.5" rather than "1234,5", which would split the value
        ' inside the SQL text.
        _sqlText = "..." & firstTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & "..." & secondTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & "..." & thirdTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & "..." & recordId
        _command.ExecuteSql(_sqlText)
        ' The same parsed quantity is written into two places in one statement.
        _sqlText = "..." & CDbl(QuantityBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "..." & CDbl(QuantityBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "..." & recordId
        _command.ExecuteSql(_sqlText)
        _sqlText = "..." & Val(PeriodLookUp.EditValue) & "..." & partyId & "..." & recordId
        Dim lineId As Integer = CInt(_command.funExeScr(_sqlText))
        Dim detailSet As DataSet = New DataSet
        _sqlText = "..." & recordId & "..."
        _command.FillDataSet(_sqlText, detailSet)
        Dim formula As String = ""
        ' Each row adds a segment. The first row starts the string and later rows are appended
        ' with a joining text. For example, with two rows, the first pending and the second in
        ' some other state, the result is the first row's two fields followed by the second row's
        ' three fields.
        For i As Integer = 0 To detailSet.Tables(0).Rows.Count - 1
            ' The pending code is tested before zero. If _pendingStatusCode were 0, zero-status
            ' rows would take this branch and the next one would never run.
            If detailSet.Tables(0).Rows(i)("...") = _pendingStatusCode Then
                If i = 0 Then
                    formula = detailSet.Tables(0).Rows(i)("...") & "..." & detailSet.Tables(0).Rows(i)("...") & "..."
                Else
                    formula = formula & "..." & detailSet.Tables(0).Rows(i)("...") & "..." & detailSet.Tables(0).Rows(i)("...") & "..."
                End If
            ElseIf detailSet.Tables(0).Rows(i)("...") = 0 Then
                If i = 0 Then
                    formula = detailSet.Tables(0).Rows(i)("...") & "..." & detailSet.Tables(0).Rows(i)("...") & "..."
                Else
                    formula = formula & "..." & detailSet.Tables(0).Rows(i)("...") & "..." & detailSet.Tables(0).Rows(i)("...") & "..."
                End If
            Else
                If i = 0 Then
                    formula = detailSet.Tables(0).Rows(i)("...") & "..." & detailSet.Tables(0).Rows(i)("...") & "..." & detailSet.Tables(0).Rows(i)("...") & "..."
                Else
                    formula = formula & "..." & detailSet.Tables(0).Rows(i)("...") & "..." & detailSet.Tables(0).Rows(i)("...") & "..." & detailSet.Tables(0).Rows(i)("...") & "..."
                End If
            End If
        Next
        _sqlText = "..." & formula & "..." & lineId
        _command.ExecuteSql(_sqlText)
        ' InsertEntry has already read PrintCheck, so it is cleared here and the next entry starts
        ' unchecked.
        PrintCheck.Checked = False
    End Sub

    Public Sub ParseFormula()
        ' Starting again from the template on every call means substitutions from an earlier call
        ' never pile up in _currentFormula.
        _currentFormula = AppSettings.FormulaTemplate
        Dim doneTokens As New List(Of String)
        ' Each pass finds the first marked token. Replace swaps every occurrence of it, so the
        ' next pass moves on to a different token.
        Do While _currentFormula.Contains("...")
            ' The length is end index minus start index plus one. For example, with the opening
            ' marker at index 4 and the closing search at index 9, the length is 6 and covers
            ' indexes 4 to 9. If the closing index lies before the start, the length is negative
            ' and Substring throws.
            Dim token As String = _currentFormula.Substring(_currentFormula.IndexOf("..."), _currentFormula.IndexOf("...") - _currentFormula.IndexOf("...") + 1)
            ' An unrecognised token is not replaced, so IndexOf would find it again on every pass.
            ' Meeting it a second time ends the loop instead of spinning forever, but any tokens
            ' after it stay in the formula unreplaced.
            If doneTokens.Contains(token) Then Exit Do
            doneTokens.Add(token)
            ' Only these five tokens are substituted, each with the trimmed text of one control.
            ' Any other token is left as it is.
            Select Case token
                Case "...1"
                    _currentFormula = _currentFormula.Replace(token, ResultCodeBox.Text.Trim)
                Case "...2"
                    _currentFormula = _currentFormula.Replace(token, QuantityTextBox.Text.Trim)
                Case "...3"
                    _currentFormula = _currentFormula.Replace(token, CategoryLookUp.Text.Trim)
                Case "...4"
                    _currentFormula = _currentFormula.Replace(token, CurrencyLookup.Text.Trim)
                Case "...5"
                    _currentFormula = _currentFormula.Replace(token, CodeEdit.Text.Trim)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Calls ParseFormula first so that the formula parameter reflects the form as it is now. The
    ''' quantity from QuantityBox is sent in three float slots, and headId is sent both as int and
    ''' as varchar.
    ''' </summary>
    Public Sub InsertEntry(accountId As Integer, methodId As Integer, periodId As Integer, headId As Integer, recordId As Integer, entryDate As String)
        ParseFormula()
        _command.SetCommand("...", CommandKind.StoredProcedure)
        _command.AddParameter("...", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, accountId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, headId, ParamDirection.Input, True)
        ' Several slots are filled with fixed zeros or empty strings. Every call sends the same
        ' parameter count in the same order, whichever branches below are taken.
        _command.AddParameter("...", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, methodId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, periodId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, _currentFormula, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, CodeBox2.Text.Trim, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, headId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, recordId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Both branches add exactly two parameters, so the list length is the same either way. In
        ' one mode entryDate is also sent as the approval date; in the other a status marker is
        ' sent with DBNull as the date.
        If AppSettings.ApprovalMode = "..." Then
            _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
            _command.AddParameter("...", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        Else
            _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
            _command.AddParameter("...", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _command.AddParameter("...", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The timestamp is DateTime.Now formatted with the configured date format plus a suffix,
        ' and it is sent as text into a DateTime parameter.
        _command.AddParameter("...", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & "..."), ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' The checked state of PrintCheck is turned into a marker string, or an empty string when
        ' unchecked.
        If PrintCheck.Checked Then
            _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
        Else
            _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        End If
        _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' This builds the same parameter sequence as InsertEntry, position for position, but takes
    ''' amount, note and isPrinted from the caller instead of QuantityBox, CodeBox2 and PrintCheck.
    ''' It still runs ParseFormula, so the formula text comes from the form's controls, not from the
    ''' arguments.
    ''' </summary>
    Public Sub InsertAdjustment(accountId As Integer, methodId As Integer, periodId As Integer, headId As Integer, recordId As Integer, entryDate As String, amount As Double, note As String, isPrinted As Boolean)
        ParseFormula()
        _command.SetCommand("...", CommandKind.StoredProcedure)
        _command.AddParameter("...", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, accountId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, headId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, amount, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, methodId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, amount, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, periodId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, _currentFormula, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, note, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, headId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, recordId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, amount, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' As in InsertEntry, this branch always adds two parameters, a status marker and either
        ' entryDate or DBNull.
        If AppSettings.ApprovalMode = "..." Then
            _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
            _command.AddParameter("...", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        Else
            _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
            _command.AddParameter("...", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _command.AddParameter("...", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & "..."), ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        If isPrinted Then
            _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
        Else
            _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        End If
        _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "...", ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("...", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.ExecuteCommand()
    End Sub

    Public Sub PrintReport(recordId As Integer, printDirect As Boolean, skipPrompt As Boolean, reportName As String, documentNo As String, saveCopy As Boolean)
        Dim reportData As DataSet
        Dim typedData As TypedDataSet
        Dim document As ReportDocument
        Dim values As ParameterValues
        Dim discreteValue As ParameterDiscreteValue
        Dim linkId As Integer
        Dim inViewer As Boolean = False
        If reportName.Contains("...") Then
            Dim report As StiReport = New StiReport
            ' Strings.Left drops the last nine characters of the startup path. For example,
            ' "C:\App\bin\Debug" (16 characters) becomes "C:\App\" (7 characters). A startup path
            ' shorter than nine characters gives a negative length and throws.
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "..." & reportName)
            report.Compile()
            Dim lineData As DataSet
            Dim viewer As ReportViewerForm
            ' CompiledReport exists only after Compile, so this loop must follow it. It points
            ' every SQL database in the report at the application's connection string instead of
            ' the one saved in the file.
            For Each database As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next
            lineData = New DataSet
            ' The extra line data is queried using the numeric value of AmountLabel, the same
            ' value SaveButtonClick uses as the godown id.
            _sqlText = "..." & CDbl(AmountLabel.Text) & "..."
            _command.FillDataSet(_sqlText, lineData)
            report("...") = AppSettings.CompanyName
            report("...") = "..." & AppSettings.CompanyId
            report("...") = "..." & recordId
            report("...") = documentNo
            report("...") = AppSettings.CompanyAddress
            report("...") = AppSettings.CompanyPhone
            report("...") = AppSettings.CompanyEmail
            report("...") = ItemGridView.GetFocusedRowCellValue("...")
            ' Only one or two rows fill the line variables. Zero rows, or three or more, match no
            ' Case, so none of these variables are set.
            Select Case lineData.Tables(0).Rows.Count
                Case 1
                    report("...") = lineData.Tables(0).Rows(0)("...")
                    report("...") = lineData.Tables(0).Rows(0)("...")
                    report("...") = lineData.Tables(0).Rows(0)("...")
                Case 2
                    report("...") = lineData.Tables(0).Rows(0)("...")
                    report("...") = lineData.Tables(0).Rows(0)("...")
                    report("...") = lineData.Tables(0).Rows(0)("...")
                    report("...") = lineData.Tables(0).Rows(1)("...")
                    report("...") = lineData.Tables(0).Rows(1)("...")
                    report("...") = lineData.Tables(0).Rows(1)("...")
            End Select
            ' The report is rendered before it is handed to the viewer, which is then opened as an
            ' MDI child of SessionInfo.
            report.Render(False)
            report.Dictionary.Synchronize()
            viewer = New ReportViewerForm("", Nothing, "", False)
            viewer.StiViewer.Report = report
            viewer.StiViewer.Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            ' The PDF copy goes into a folder under the startup path, which is created if missing.
            ' The file name is made from QuantityTextBox and documentNo, so the same pair
            ' overwrites an earlier file.
            If saveCopy And saveCopy Then
                If Not IO.Directory.Exists(Application.StartupPath & "...") Then
                    IO.Directory.CreateDirectory(Application.StartupPath & "...")
                End If
                Dim exportPath As String = Application.StartupPath & "..." & QuantityTextBox.Text & "..." & documentNo & "..."
                viewer.StiViewer.Report = report
                viewer.StiViewer.Refresh()
                report.ExportDocument(StiExportFormat.Pdf, exportPath)
            End If
            ' Returning here keeps the Crystal path below from running for Stimulsoft reports.
            Exit Sub
        End If
        reportData = New DataSet
        _sqlText = "..." & recordId
        _command.FillDataSet(_sqlText, reportData)
        typedData = New TypedDataSet
        ' Values are copied by column position, so the query's columns must line up with the typed
        ' table's columns and must not outnumber them, or indexing the typed row throws.
        For rowIndex As Integer = 0 To reportData.Tables(0).Rows.Count - 1
            typedData.Tables("...").Rows.Add()
            For columnIndex As Integer = 0 To reportData.Tables(0).Columns.Count - 1
                typedData.Tables("...").Rows(rowIndex)(columnIndex) = reportData.Tables(0).Rows(rowIndex)(columnIndex)
            Next
        Next
        document = New ReportDocument
        document.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "..." & reportName)
        ' The Crystal report reads its data from the typed copy, not from the raw query result.
        document.SetDataSource(typedData)
        values = New ParameterValues
        discreteValue = New ParameterDiscreteValue
        Dim parameterFields As New ParameterFields
        Dim parameterField As New ParameterField
        Dim rangeValue As New ParameterRangeValue
        ' Each parameter is set the same way: take its CurrentValues, clear them, add the shared
        ' discrete value and apply. The value is set before each ApplyCurrentValues and only
        ' changed after it.
        discreteValue.Value = documentNo
        Dim documentField As ParameterFieldDefinition = document.DataDefinition.ParameterFields("...")
        values = documentField.CurrentValues
        values.Clear()
        values.Add(discreteValue)
        documentField.ApplyCurrentValues(values)
        discreteValue.Value = AppSettings.CompanyName
        Dim nameField As ParameterFieldDefinition = document.DataDefinition.ParameterFields("...")
        values = nameField.CurrentValues
        values.Clear()
        values.Add(discreteValue)
        nameField.ApplyCurrentValues(values)
        discreteValue.Value = AppSettings.CompanyAddress
        Dim addressField As ParameterFieldDefinition = document.DataDefinition.ParameterFields("...")
        values = addressField.CurrentValues
        values.Clear()
        values.Add(discreteValue)
        addressField.ApplyCurrentValues(values)
        discreteValue.Value = AppSettings.CompanyPhone
        Dim phoneField As ParameterFieldDefinition = document.DataDefinition.ParameterFields("...")
        values = phoneField.CurrentValues
        values.Clear()
        values.Add(discreteValue)
        phoneField.ApplyCurrentValues(values)
        discreteValue.Value = AppSettings.CompanyEmail
        Dim emailField As ParameterFieldDefinition = document.DataDefinition.ParameterFields("...")
        values = emailField.CurrentValues
        values.Clear()
        values.Add(discreteValue)
        emailField.ApplyCurrentValues(values)
        _sqlText = "..." & CDbl(TotalLabel.Text)
        ' linkId is looked up from the numeric value of TotalLabel. A zero means there is no
        ' linked row, and the balance parameter becomes 0 without a second query.
        linkId = CInt(_command.funExeScr(_sqlText))
        If linkId = 0 Then
            discreteValue.Value = 0
        Else
            _sqlText = "..." & linkId & "..."
            discreteValue.Value = _command.funExeScr(_sqlText)
            ' If the second query returns Nothing, the balance parameter falls back to 0 so the
            ' report still receives a value.
            If discreteValue.Value = Nothing Then
                discreteValue.Value = 0
            End If
        End If
        Dim balanceField As ParameterFieldDefinition = document.DataDefinition.ParameterFields("...")
        values = balanceField.CurrentValues
        values.Clear()
        values.Add(discreteValue)
        balanceField.ApplyCurrentValues(values)
        ' With skipPrompt set, printDirect sends one copy to the default printer; page bounds of
        ' 0, 0 mean all pages. Otherwise the document is shown in the ReportConfig viewer.
        If skipPrompt Then
            If printDirect Then
                document.PrintToPrinter(1, False, 0, 0)
            Else
                My.Forms.ReportConfig.CrystalViewer.ReportSource = document
                ' Once the viewer holds the document, inViewer stops it from being closed at the
                ' end of the method.
                inViewer = True
                My.Forms.ReportConfig.CrystalViewer.Refresh()
                My.Forms.ReportConfig.Show()
            End If
        Else
            ' The typed answer goes through Val and then Math.Round, which rounds halves to even.
            ' So "1.4" gives 1 and prints, "2.5" gives 2 and opens the viewer, and a cancelled box
            ' ("" → 0) matches nothing and does nothing.
            Select Case Math.Round(Val(InputBox("..." & AppSettings.PrintCopies & "...", "...", "...")))
                Case 1
                    ' The copy count is the configured PrintCopies converted through CDbl and
                    ' CInt, so a non-numeric setting throws here.
                    document.PrintToPrinter(CInt(CDbl(AppSettings.PrintCopies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = document
                    inViewer = True
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If
        If saveCopy And saveCopy Then
            If Not IO.Directory.Exists(Application.StartupPath & "...") Then
                IO.Directory.CreateDirectory(Application.StartupPath & "...")
            End If
            Dim savePath As String = Application.StartupPath & "..." & QuantityTextBox.Text & "..." & documentNo & "..."
            ' The export path also assigns the document to the viewer and sets inViewer, even when
            ' the viewer is not shown, so the document is not disposed afterwards.
            My.Forms.ReportConfig.CrystalViewer.ReportSource = document
            inViewer = True
            My.Forms.ReportConfig.CrystalViewer.Refresh()
            document.ExportToDisk(ExportFormatType.PortableDocFormat, savePath)
        End If
        ' Only a document that no viewer is holding is closed and disposed here.
        If Not inViewer Then
            document.Close()
            document.Dispose()
        End If
    End Sub

    Private Sub SaveButtonClick(sender As System.Object, e As System.EventArgs)
        ' Each group's quantity box, when above zero, requires its owner combo to have a
        ' selection. CDbl throws if a box is empty or non-numeric, before any save.
        If CDbl(EndBox.Text) > 0 Then
            If GroupOneCombo.SelectedIndex = -1 Then
                MsgBox("Please Select Lorry Owner", MsgBoxStyle.Information)
                GroupOneCombo.Focus()
                Exit Sub
            End If
        End If
        If CDbl(SecondQuantityBox.Text) > 0 Then
            If GroupTwoCombo.SelectedIndex = -1 Then
                MsgBox("Please Select IF Lorry Owner", MsgBoxStyle.Information)
                GroupTwoCombo.Focus()
                Exit Sub
            End If
        End If
        If CDbl(Address3Box.Text) > 0 Then
            If GroupThreeCombo.SelectedIndex = -1 Then
                MsgBox("Please Select IF Lorry Owner", MsgBoxStyle.Information)
                GroupThreeCombo.Focus()
                Exit Sub
            End If
        End If
        _sqlText = "Select qty from tbstock where godownID = " & CDbl(AmountLabel.Text)
        AmountBox.Text = _command.funExeScr(_sqlText)
        ' This applies only when the StockCheck setting matches. For example, quantities 10 + 5 +
        ' 0 against a stock of 12 give 15 > 12, and the save is refused.
        If AppSettings.StockCheck = "..." AndAlso CDbl(EndBox.Text) + CDbl(SecondQuantityBox.Text) + CDbl(Address3Box.Text) > CDbl(AmountBox.Text) Then
            MsgBox("You have entered Invalid Sale Quantity", MsgBoxStyle.Information)
            EndBox.Focus()
            Exit Sub
        End If
        Dim rate As String = ""
        ' The rate text is built from the configured from and to dates in the report date format,
        ' and is passed to every InsertItem call.
        rate = " Rs" + Format(AppSettings.FromDate, AppSettings.ReportDateFormat) + " Per " + Format(AppSettings.ToDate, AppSettings.ReportDateFormat) + "..."

        ' A pid of 0 stops the save before any group is inserted.
        Dim pid As Integer = GetRowCount("...")
        If pid = 0 Then
            MsgBox("Operation Not Completed, Please Call 555-0100", MsgBoxStyle.Information)
            Exit Sub
        Else
            ' Each group reads its id from its own dataset at the combo's SelectedIndex, so each
            ' dataset must keep the same row order as its combo. A group with no selection or a
            ' zero quantity is skipped.
            If Not GroupOneCombo.SelectedIndex = -1 And CDbl(EndBox.Text) > 0 Then
                InsertItem(CInt(_dataSetLocations.Tables(0).Rows(GroupOneCombo.SelectedIndex)("...")), CInt(GroupOneCombo.SelectedValue), CInt(CDbl(AmountLabel.Text)), pid, PriceTextBox.Text, rate, DateEditor.Text, CDbl(EndBox.Text), NoteBox2.Text.Trim, ActiveCheck.Checked)
            End If
            If Not GroupTwoCombo.SelectedIndex = -1 And CDbl(SecondQuantityBox.Text) > 0 Then
                InsertItem(CInt(_dataSetStatuses.Tables(0).Rows(GroupTwoCombo.SelectedIndex)("...")), CInt(GroupTwoCombo.SelectedValue), CInt(CDbl(AmountLabel.Text)), pid, PriceTextBox.Text, rate, DateEditor.Text, CDbl(SecondQuantityBox.Text), SecondNoteBox.Text.Trim, SecondCheck.Checked)
            End If
            If Not GroupThreeCombo.SelectedIndex = -1 And CDbl(Address3Box.Text) > 0 Then
                InsertItem(CInt(_dataSetHistory.Tables(0).Rows(GroupThreeCombo.SelectedIndex)("...")), CInt(GroupThreeCombo.SelectedValue), CInt(CDbl(AmountLabel.Text)), pid, PriceTextBox.Text, rate, DateEditor.Text, CDbl(Address3Box.Text), Address2Box.Text.Trim, ApprovedCheck.Checked)
            End If
            ' The message is shown once the calls have returned; no result from InsertItem is
            ' checked here.
            MsgBox("Invoice and Lorry are Added succefully", MsgBoxStyle.Information)

            ' The three groups' inputs and check boxes are cleared so the next sale starts blank.
            EndBox.Clear()
            NoteBox2.Clear()
            ActiveCheck.Checked = False
            SecondQuantityBox.Clear()
            SecondNoteBox.Clear()
            SecondCheck.Checked = False
            Address3Box.Clear()
            Address2Box.Clear()
            ApprovedCheck.Checked = False

            ' After the inserts, the record is saved for the godown and the form is reconfigured.
            ' SaveDocument runs only when the Stockmaintained setting is "No".
            SaveRecord(AppSettings.DefaultFilter, CInt(CDbl(AmountLabel.Text)))
            ItemGrid.Focus()
            ConfigureControls()
            If AppSettings.Stockmaintained = "No" Then
                SaveDocument()
            End If
        End If

    End Sub
End Class

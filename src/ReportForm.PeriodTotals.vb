' Builds period and date reports from database queries in two forms: report documents shown in a
' viewer form, and fixed-width text files that are paginated for printing and then opened with
' Shell. The two viewer methods fill a dataset from a date-range query, copy its rows into a typed
' dataset, load a report file and apply a company-name parameter and two date parameters. The
' three text writers fill a dataset, and the summary writer also runs per-row scalar queries. They
' write numbered rows while counting lines, and call a page-header routine when the count passes
' 65, tracking the page number themselves. Every query goes through _queryExecutor, and all
' methods but WriteDetailTextFile build their SQL in the shared _commandText field, so it always
' holds the most recent query.
Imports DevExpress.XtraReports.UI

Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Drawing.Printing

Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the detail report in the viewer form for the range between FromDatePicker and
    ''' ToDatePicker. The steps are: query, copy into a typed dataset, load the report file, set
    ''' three parameters, then display.
    ''' </summary>
    Public Sub PrintDetailReport()
        Dim sourceData As DataSet = CreateDataSet()
        ' Both dates are formatted with AppSettings.DateFormat, so the query text depends on that
        ' setting matching what the database expects.
        _commandText = "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & ""
        _queryExecutor.FillDataSet(_commandText, sourceData)
        Dim reportData As New TypedDataSet
        Dim lastRow As Integer
        Dim report As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue

        ' Values are copied by column position, so the typed table needs at least as many columns
        ' as the query result, in the same order. Row rowIndex exists because it was just added to
        ' a table that starts empty. An empty result gives lastRow = -1, so the loop is skipped
        ' and the report gets an empty table.
        lastRow = sourceData.Tables(0).Rows.Count - 1
        For rowIndex As Integer = 0 To lastRow
            reportData.Tables("").Rows.Add()
            For colIndex As Integer = 0 To sourceData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(rowIndex)(colIndex) = sourceData.Tables(0).Rows(rowIndex)(colIndex)
            Next
        Next

        report = New ReportDocument
        ' The report file is located relative to the startup folder minus its last 9 characters.
        ' For example, "C:\App\bin\Debug" (16 characters) becomes "C:\App\" (7 characters). A
        ' startup path shorter than 9 characters makes the length negative, and Strings.Left then
        ' throws.
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "")
        report.SetDataSource(reportData)
        ' For each parameter, CurrentValues is cleared before the discrete value is added, so
        ' repeated runs do not stack values. Because discreteValue.Value is reassigned just before
        ' each apply, the parameters receive the company name, the from date and the to date in
        ' that order.
        paramValues = New ParameterValues
        discreteValue = New ParameterDiscreteValue
        discreteValue.Value = FromDatePicker.Value
        discreteValue.Value = AppSettings.CompanyName
        Dim companyParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = companyParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        companyParam.ApplyCurrentValues(paramValues)
        discreteValue.Value = FromDatePicker.Value
        Dim fromParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = fromParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        fromParam.ApplyCurrentValues(paramValues)
        discreteValue.Value = ToDatePicker.Value
        Dim toParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = toParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        toParam.ApplyCurrentValues(paramValues)
        ' The viewer gets the new report only after the data source and all three parameters are
        ' set, and the form is shown after the refresh.
        ReleaseViewerReport()
        My.Forms.ReportConfig.CrViewer.ReportSource = report
        My.Forms.ReportConfig.CrViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Writes the detail listing for a caller-supplied query to fileName under the startup folder,
    ''' then optionally opens the file.
    ''' </summary>
    Public Sub WriteDetailTextFile(ByVal sqlText As String, ByVal fileName As String)
        ' Starting above the 65-line limit forces the first check below to write the page header
        ' before any row.
        Dim lineCount As Integer = 66
        Dim serialNo As Integer = 0
        Dim pageNo As Integer = 0
        ' FreeFile supplies an unused file number, and OpenMode.Output creates the file or
        ' overwrites an existing one.
        Dim fileNo As Integer = FreeFile()
        Dim filePath As String = Application.StartupPath & "" & fileName & ""
        FileOpen(fileNo, filePath, OpenMode.Output)
        Try
        ' SourceDataSet04 is shared with WriteSummaryTextFile, so clearing it first removes rows
        ' left by an earlier run.
        SourceDataSet04.Clear()
        _queryExecutor.FillDataSet(sqlText, SourceDataSet04)
        ' After a header, the line counter restarts at 13, so only lines below the header count
        ' toward the 65-line page.
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        Dim lastRow As Integer = SourceDataSet04.Tables(0).Rows.Count - 1
        Dim amountTotal As Double = 0
        Dim grossTotal As Double = 0
        Dim valueTotal As Double = 0
        Dim extraTotal As Double = 0
        ' Each row uses two counted lines. From 13, row k's data line brings the count to 12 + 2k,
        ' which first exceeds 65 at k = 27. That row's blank line therefore goes to the top of the
        ' next page.
        For rowIndex As Integer = 0 To lastRow
            serialNo = serialNo + 1
            ' Text columns are cut with Strings.Left before padding to 38 and 21, so long values
            ' cannot widen the row. Numeric columns pass through Val, which reads only a leading
            ' number, so non-numeric text prints and sums as 0.
            PrintLine(fileNo, Space(3) & AppSettings.PadText(CStr(serialNo), 3, True) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet04.Tables(0).Rows(rowIndex)("")), 38), 38, False) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet04.Tables(0).Rows(rowIndex)("")), 21), 21, False) & "" & AppSettings.PadText(Format(Val(SourceDataSet04.Tables(0).Rows(rowIndex)("")), ""), 16, True) & "" & AppSettings.PadText("", 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet04.Tables(0).Rows(rowIndex)("")), ""), 14, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet04.Tables(0).Rows(rowIndex)("")), ""), 15, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet04.Tables(0).Rows(rowIndex)("")), ""), 18, True))
            amountTotal += Val(SourceDataSet04.Tables(0).Rows(rowIndex)(""))
            grossTotal += Val(SourceDataSet04.Tables(0).Rows(rowIndex)(""))
            valueTotal += Val(SourceDataSet04.Tables(0).Rows(rowIndex)(""))
            extraTotal += Val(SourceDataSet04.Tables(0).Rows(rowIndex)(""))
            lineCount = lineCount + 1
            ' The limit is checked after every single line, so a page break can fall between a row
            ' and the blank line that follows it.
            If lineCount > 65 Then
                WritePageHeader3(fileNo, pageNo)
                pageNo = pageNo + 1
                lineCount = 13
            End If
            PrintLine(fileNo, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WritePageHeader3(fileNo, pageNo)
                pageNo = pageNo + 1
                lineCount = 13
            End If
        Next
        PrintLine(fileNo, "")
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        PrintLine(fileNo, Space(3) & StrDup(158, ""))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        ' The totals are converted with CStr rather than Format, so they print without the format
        ' applied to the row values.
        PrintLine(fileNo, "" & AppSettings.PadText(CStr(grossTotal), 19, True) & "" & AppSettings.PadText("", 11, True) & "" & AppSettings.PadText(CStr(amountTotal), 15, True) & "" & AppSettings.PadText(CStr(extraTotal), 15, True) & "" & AppSettings.PadText(CStr(valueTotal), 18, True))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        PrintLine(fileNo, Space(2) & StrDup(158, ""))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        ' The box and footer lines from here on do not update lineCount, so no page header is ever
        ' inserted among them.
        PrintLine(fileNo, Space(2) & Chr(179) & StrDup(35, Chr(196)) & Chr(179))
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179))
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 9, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText(CountTextBox.Text, 3, True) & "" & AppSettings.PadText(Format(valueTotal, ""), 15, True) & "" & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        ' The percentage in HistoryTextBox is applied to valueTotal. For example, 2000 with "5"
        ' gives 100 here and 1900 on the net line. Text that Val cannot read counts as 0, so the
        ' net then equals valueTotal.
        PrintLine(fileNo, Space(2) & Chr(179) & AppSettings.PadText("" & HistoryTextBox.Text & "", 14, False) & "" & AppSettings.PadText(Format(valueTotal * Val(HistoryTextBox.Text) / 100, ""), 15, True) & "" & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText(Format(valueTotal - valueTotal * Val(HistoryTextBox.Text) / 100, ""), 15, True) & "" & Chr(179))
        PrintLine(fileNo, Space(2) & Chr(179) & StrDup(35, Chr(196)) & Chr(179))
        PrintLine(fileNo, Space(2) & "" & ReportDatePicker.Text)
        PrintLine(fileNo, Space(2) & "")
        PrintLine(fileNo, Space(2))
        PrintLine(fileNo, Space(2) & "" & AppSettings.PadText(Strings.Left(CategoryCombo.Text, 25), 25, False) & "" & AppSettings.CompanyName & "")
        PrintLine(fileNo, Space(2) & "")
        PrintLine(fileNo, Space(2))
        PrintLine(fileNo, Space(2))
        PrintLine(fileNo, Space(2) & "")
        PrintLine(fileNo, Space(2) & "")
        Finally
            ' The file is closed even if the query or a write throws. The exception then
            ' propagates, and the Shell calls below are skipped.
            FileClose(fileNo)
        End Try
        ' Index 0 opens the written file maximized and index 1 opens it normally. Any other index,
        ' including no selection, leaves the file written but unopened.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("" & filePath, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("" & filePath & "", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Writes a page header; pageNo = 0 means the first page. pageNo is passed ByVal, so the
    ''' increments below change only the number printed. For example, a caller passing 1 prints page
    ''' 2, and callers advance their own counter after each call.
    ''' </summary>
    Public Sub WritePageHeader3(ByVal fileNo As Integer, ByVal pageNo As Integer)
        If pageNo = 0 Then
            pageNo = pageNo + 1
            ' The first page has no form feed and writes seven header lines: two control-character
            ' lines around the company name, the date and page line, and the two rules around the
            ' count line.
            PrintLine(fileNo, Chr(18))
            PrintLine(fileNo, Space(2) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fileNo, Chr(15))
            PrintLine(fileNo, Space(2) & AppSettings.PadText("" & CStr(ReportDatePicker.Value), 50, False) & AppSettings.PadText("" & CStr(pageNo), 70, True))
            PrintLine(fileNo, Space(2) & StrDup(158, ""))
            ' CountTextBox.Text is printed twice on this line, each time right-aligned in four
            ' characters.
            PrintLine(fileNo, Space(2) & "" & AppSettings.PadText(CountTextBox.Text, 4, True) & "" & AppSettings.PadText(CountTextBox.Text, 4, True) & "")
            PrintLine(fileNo, Space(2) & StrDup(158, ""))
            Exit Sub
        End If
        ' Later pages first close the previous page with a rule, then send Chr(12), the ASCII form
        ' feed, before repeating the same header lines.
        PrintLine(fileNo, Space(2) & StrDup(158, ""))
        PrintLine(fileNo, Chr(12))
        pageNo = pageNo + 1
        PrintLine(fileNo, Chr(18))
        PrintLine(fileNo, Space(2) & Strings.Left(AppSettings.CompanyName, 80))
        PrintLine(fileNo, Chr(15))
        PrintLine(fileNo, Space(2) & AppSettings.PadText("" & CStr(ReportDatePicker.Value), 50, False) & AppSettings.PadText("" & CStr(pageNo), 70, True))
        PrintLine(fileNo, Space(2) & StrDup(158, ""))
        PrintLine(fileNo, Space(2) & "" & AppSettings.PadText(CountTextBox.Text, 4, True) & "" & AppSettings.PadText(CountTextBox.Text, 4, True) & "")
        PrintLine(fileNo, Space(2) & StrDup(158, ""))
    End Sub

    ''' <summary>
    ''' Writes the per-item summary for the single date in ReportDatePicker. Unlike the detail
    ''' writer, it puts the first page header in the file before any query runs.
    ''' </summary>
    Public Sub WriteSummaryTextFile(ByVal fileName As String)
        Dim lineCount As Integer = 66
        Dim serialNo As Integer = 0
        Dim pageNo As Integer = 0
        Dim fileNo As Integer = FreeFile()
        Dim filePath As String = Application.StartupPath & "" & fileName & ""
        FileOpen(fileNo, filePath, OpenMode.Output)
        Try
        ' lineCount is still 66 here, so this branch always runs once.
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        SourceDataSet04.Clear()
        ' The item list comes from a query keyed only by the report date. Each row of it then
        ' drives its own scalar queries inside the loop.
        _commandText = "" & Format(ReportDatePicker.Value, AppSettings.DateFormat) & ""
        _queryExecutor.FillDataSet(_commandText, SourceDataSet04)
        Dim lastRow As Integer = SourceDataSet04.Tables(0).Rows.Count - 1
        Dim amountTotal As Double = 0
        Dim grossTotal As Double = 0
        Dim valueTotal As Double = 0
        Dim extraTotal As Double = 0
        For rowIndex As Integer = 0 To lastRow
            ' Runs three scalar queries for each row, keyed by that row's field and the report
            ' date. A query that returns DBNull is taken as 0.
            _commandText = CStr("" & SourceDataSet04.Tables(0).Rows(rowIndex)("") & "" & Format(ReportDatePicker.Value, AppSettings.DateFormat) & "")
            Dim amount As Double = ScalarToDouble(_queryExecutor.ExecuteScalar(_commandText))
            _commandText = CStr("" & SourceDataSet04.Tables(0).Rows(rowIndex)("") & "" & Format(ReportDatePicker.Value, AppSettings.DateFormat) & "" & Format(ReportDatePicker.Value, AppSettings.DateFormat) & "")
            Dim value As Double = ScalarToDouble(_queryExecutor.ExecuteScalar(_commandText))
            _commandText = CStr("" & SourceDataSet04.Tables(0).Rows(rowIndex)("") & "" & Format(ReportDatePicker.Value, AppSettings.DateFormat) & "" & Format(ReportDatePicker.Value, AppSettings.DateFormat) & "")
            Dim extra As Double = ScalarToDouble(_queryExecutor.ExecuteScalar(_commandText))
            ' Only items with a positive amount get a serial number and a printed line, but every
            ' item's values go into the totals. For example, amounts 50, 0 and -10 print one line
            ' numbered 1, while amountTotal becomes 40.
            If amount > 0 Then
                serialNo = serialNo + 1
                PrintLine(fileNo, "" & AppSettings.PadText(CStr(serialNo), 3, True) & "" & AppSettings.PadText(CStr(SourceDataSet04.Tables(0).Rows(rowIndex)("")), 4, True) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet04.Tables(0).Rows(rowIndex)("")), 34), 34, False) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet04.Tables(0).Rows(rowIndex)("")), 24), 24, False) & AppSettings.PadText(Format(amount, ""), 15, True) & AppSettings.PadText("", 12, True) & "" & AppSettings.PadText(Format(amount, ""), 15, True) & "" & AppSettings.PadText(Format(extra, ""), 15, True) & "" & AppSettings.PadText(Format(value, ""), 18, True))
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WritePageHeader3(fileNo, pageNo)
                    pageNo = pageNo + 1
                    lineCount = 13
                End If
                PrintLine(fileNo, "")
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WritePageHeader3(fileNo, pageNo)
                    pageNo = pageNo + 1
                    lineCount = 13
                End If
            End If
            ' amountTotal and grossTotal are both increased by the same amount, so they always
            ' hold equal values.
            amountTotal += amount
            grossTotal += amount
            valueTotal += value
            extraTotal += extra
        Next
        PrintLine(fileNo, "")
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        PrintLine(fileNo, Space(3) & StrDup(158, ""))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        ' The gross total is padded to 20 characters here, one more than in the detail file's
        ' total line.
        PrintLine(fileNo, "" & AppSettings.PadText(CStr(grossTotal), 20, True) & "" & AppSettings.PadText("", 11, True) & "" & AppSettings.PadText(CStr(amountTotal), 15, True) & "" & AppSettings.PadText(CStr(extraTotal), 15, True) & "" & AppSettings.PadText(CStr(valueTotal), 18, True))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        PrintLine(fileNo, Space(2) & StrDup(158, ""))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WritePageHeader3(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If
        ' As in the detail file, these closing box and footer lines are not counted and never
        ' trigger a page header.
        PrintLine(fileNo, Space(2) & Chr(179) & StrDup(35, Chr(196)) & Chr(179))
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179))
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 9, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText(CountTextBox.Text, 3, True) & "" & AppSettings.PadText(Format(valueTotal, ""), 15, True) & "" & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & AppSettings.PadText("" & HistoryTextBox.Text & "", 14, False) & "" & AppSettings.PadText(Format(valueTotal * Val(HistoryTextBox.Text) / 100, ""), 15, True) & "" & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText("", 16, True) & Chr(179) & "")
        PrintLine(fileNo, Space(2) & Chr(179) & "" & AppSettings.PadText(Format(valueTotal - valueTotal * Val(HistoryTextBox.Text) / 100, ""), 15, True) & "" & Chr(179))
        PrintLine(fileNo, Space(2) & Chr(179) & StrDup(35, Chr(196)) & Chr(179))
        PrintLine(fileNo, Space(2) & "" & ReportDatePicker.Text)
        PrintLine(fileNo, Space(2) & "")
        PrintLine(fileNo, Space(2))
        PrintLine(fileNo, Space(2) & "" & AppSettings.PadText(Strings.Left(CategoryCombo.Text, 25), 25, False) & "" & AppSettings.CompanyName & "")
        PrintLine(fileNo, Space(2) & "")
        PrintLine(fileNo, Space(2))
        PrintLine(fileNo, Space(2))
        PrintLine(fileNo, Space(2) & "")
        PrintLine(fileNo, Space(2) & "")
        Finally
            FileClose(fileNo)
        End Try
        ' The same OpenModeCombo choice decides whether and how the file is opened. This happens
        ' only if writing finished without an exception.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("" & filePath, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("" & filePath & "", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Writes a date-range total listing to a fixed file name under the startup folder, using
    ''' SourceDataSet17 and the shorter WriteTotalsPageHeader.
    ''' </summary>
    Public Sub WriteTotalsTextFile()
        Dim lineCount As Integer = 66
        Dim serialNo As Integer = 0
        Dim pageNo As Integer = 0
        Dim fileNo As Integer = FreeFile()
        Dim filePath As String = Application.StartupPath & ""
        FileOpen(fileNo, filePath, OpenMode.Output)
        Try
        SourceDataSet17.Clear()
        _commandText = "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & ""
        _queryExecutor.FillDataSet(_commandText, SourceDataSet17)
        ' This header uses a 7-line reset, so rows fit differently from the other writers. Row k's
        ' data line brings the count to 6 + 2k, which first exceeds 65 at k = 30.
        If lineCount > 65 Then
            WriteTotalsPageHeader(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 7
        End If
        Dim lastRow As Integer = SourceDataSet17.Tables(0).Rows.Count - 1
        Dim grandTotal As Double = 0
        For rowIndex As Integer = 0 To lastRow
            serialNo = serialNo + 1
            ' The name column is padded to 50 characters but not cut with Strings.Left, so a
            ' longer value widens that row.
            PrintLine(fileNo, AppSettings.PadText(CStr(serialNo), 3, True) & "" & AppSettings.PadText(CStr(SourceDataSet17.Tables(0).Rows(rowIndex)("")), 50, False) & AppSettings.PadText(Format(Val(SourceDataSet17.Tables(0).Rows(rowIndex)("")), ""), 17, True))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteTotalsPageHeader(fileNo, pageNo)
                pageNo = pageNo + 1
                lineCount = 7
            End If
            PrintLine(fileNo, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteTotalsPageHeader(fileNo, pageNo)
                pageNo = pageNo + 1
                lineCount = 7
            End If
            ' The grand total uses the same Val conversion as the printed amount, so unreadable
            ' values add 0.
            grandTotal += Val(SourceDataSet17.Tables(0).Rows(rowIndex)(""))
        Next
        ' The closing blank lines and grand total line are written without page checks.
        PrintLine(fileNo, "")
        PrintLine(fileNo, "" & AppSettings.PadText(Format(grandTotal, ""), 21, True))
        PrintLine(fileNo, "")
        Finally
            FileClose(fileNo)
        End Try
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("" & filePath, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("" & filePath & "", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Writes the header for the totals file. It follows the same scheme as WritePageHeader3: the
    ''' number printed is pageNo + 1, and only later pages start with a Chr(12) form feed.
    ''' </summary>
    Public Sub WriteTotalsPageHeader(ByVal fileNo As Integer, ByVal pageNo As Integer)
        If pageNo = 0 Then
            pageNo = pageNo + 1
            PrintLine(fileNo, Chr(18))
            PrintLine(fileNo, Space(5) & Strings.Left(AppSettings.CompanyName, 80))
            ' The page number is appended directly after the from and to date text, not in a
            ' padded column.
            PrintLine(fileNo, Space(5) & "" & FromDatePicker.Text & "" & ToDatePicker.Text & "" & pageNo)
            PrintLine(fileNo, Chr(15))
            PrintLine(fileNo, "")
            PrintLine(fileNo, "")
            PrintLine(fileNo, "")
            Exit Sub
        End If
        PrintLine(fileNo, Chr(12))
        pageNo = pageNo + 1
        PrintLine(fileNo, Chr(18))
        PrintLine(fileNo, Space(5) & Strings.Left(AppSettings.CompanyName, 80))
        PrintLine(fileNo, Space(5) & "" & FromDatePicker.Text & "" & ToDatePicker.Text & "" & pageNo)
        PrintLine(fileNo, Chr(15))
        PrintLine(fileNo, "")
        PrintLine(fileNo, "")
        PrintLine(fileNo, "")
    End Sub

    ''' <summary>
    ''' Shows the summary report for the FromDatePicker to ToDatePicker range. It uses the same
    ''' steps as PrintDetailReport: query, positional row copy, report load from the trimmed startup
    ''' path, then the company, from and to parameters in that order.
    ''' </summary>
    Public Sub PrintSummaryReport()
        Dim sourceData As DataSet = CreateDataSet()
        _commandText = "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & ""
        _queryExecutor.FillDataSet(_commandText, sourceData)
        Dim reportData As New TypedDataSet
        Dim lastRow As Integer
        Dim report As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue

        lastRow = sourceData.Tables(0).Rows.Count - 1
        For rowIndex As Integer = 0 To lastRow
            reportData.Tables("").Rows.Add()
            For colIndex As Integer = 0 To sourceData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(rowIndex)(colIndex) = sourceData.Tables(0).Rows(rowIndex)(colIndex)
            Next
        Next

        report = New ReportDocument
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "")
        report.SetDataSource(reportData)
        paramValues = New ParameterValues
        discreteValue = New ParameterDiscreteValue
        discreteValue.Value = FromDatePicker.Value
        discreteValue.Value = AppSettings.CompanyName
        Dim companyParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = companyParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        companyParam.ApplyCurrentValues(paramValues)
        discreteValue.Value = FromDatePicker.Value
        Dim fromParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = fromParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        fromParam.ApplyCurrentValues(paramValues)
        discreteValue.Value = ToDatePicker.Value
        Dim toParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = toParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        toParam.ApplyCurrentValues(paramValues)
        ReleaseViewerReport()
        My.Forms.ReportConfig.CrViewer.ReportSource = report
        My.Forms.ReportConfig.CrViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Converts a scalar query result to Double. Nothing and DBNull both become 0, and any other
    ''' value goes through CDbl, which throws if the value cannot be read as a number.
    ''' </summary>
    Private Shared Function ScalarToDouble(ByVal value As Object) As Double
        If value Is Nothing OrElse IsDBNull(value) Then
            Return 0
        End If
        Return CDbl(value)
    End Function

End Class

' Builds a fixed-width, pipe-separated account statement text file from the Travel_Reports and
' Accounts rows that fall in the form's date range for the configured branch, and then hands the
' file to an external command. Each pass reloads both tables and looks up the first account row
' whose key matches each travel row. It prints one line per row, records it with SaveReportRecord
' and adds the difference to a running total, then prints account rows that matched nothing. A
' first section balances debitTotal against creditTotal, and its leftover balance carries into a
' second summary section. lineCount and pageNumber are shared by every PrintLine, which triggers a
' header once the count passes 65.
Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs top to bottom with no early exit. The output file is opened before the Try, every write
    ''' goes through fileNumber, and the file is closed in the Finally before any Shell call.
    ''' </summary>
    Public Sub ExportReconciliation()
        ' The same two DataSets are reused for every pass; each pass clears and refills them, so
        ' no rows survive from one pass to the next.
        Dim reportData, accountData As DataSet
        reportData = CreateDataSet()
        accountData = CreateDataSet()
        Dim lineCount, pageNumber As Integer
        ' Starting at 66 forces the check below to write the first header. After a header the
        ' count is 13, so a page holds 53 body lines: after the 53rd line the count reaches 66 and
        ' the next header is written.
        lineCount = 66
        pageNumber = 0
        Dim postFlag As Boolean = False
        ' FreeFile returns a file number not currently in use, and every PrintLine and the final
        ' FileClose in this method use that number.
        Dim fileNumber As Integer = FreeFile()
        Dim outputPath As String = Application.StartupPath & "AccountStatement.dat"
        ' OpenMode.Output creates the file or truncates an existing one, so each run replaces the
        ' previous statement.
        FileOpen(fileNumber, outputPath, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' The Try/Finally only guarantees FileClose. An exception from a query, a CDbl on a
        ' non-numeric cell or text box, or a write still propagates, and the Shell step after the
        ' Try is then skipped.
        Try
        ' This is always true on entry because lineCount was just set to 66, so the first page
        ' header is written with pageNumber 0.
        If lineCount > 65 Then
            WriteReportHeader2(fileNumber, pageNumber)
            pageNumber = pageNumber + 1
            lineCount = 13
        End If
        reportData.Clear()
        ' No quotes or delimiters are added around the dates here, so the literal accepted by the
        ' database comes entirely from AppSettings.SqlDateFormat. The branch number goes through
        ' CInt then CStr, so a non-numeric BranchNo throws before any query runs.
        _commandText = String.Concat(New String() {"select * from Travel_Reports where DECLARATION_DATE Between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " and CompanyID = ", CStr(CInt(AppSettings.BranchNo)), ""})
        ' Only Tables(0) is read afterwards, so the fill is expected to produce at least one table
        ' even when it has no rows.
        _queryExecutor.FillDataSet(_commandText, reportData)
        accountData.Clear()
        _commandText = String.Concat(New String() {"select * from Accounts where Account_Date Between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " and CompanyID = ", CStr(CInt(AppSettings.BranchNo)), ""})
        _queryExecutor.FillDataSet(_commandText, accountData)
        ' With no travel rows, lastRow is -1 and the loop body never runs.
        Dim lastRow As Integer = reportData.Tables(0).Rows.Count - 1
        ' debitTotal accumulates every figure this section prints in the right-hand amount column,
        ' including negative ones.
        Dim debitTotal As Double = 0.0
        For rowIndex As Integer = 0 To lastRow
            Dim paidAmount As Double = 0.0
            ' The search is linear for each travel row and stops at the first account with the
            ' same TravelId. If no account matches, paidAmount stays 0 and the whole Amount is
            ' treated as outstanding.
            For accountIndex As Integer = 0 To accountData.Tables(0).Rows.Count - 1
                ' Both sides go through CDbl, so integer and decimal columns compare numerically.
                ' A DBNull in either TravelId cell makes CDbl throw.
                If CDbl(reportData.Tables(0).Rows(rowIndex).Item("TravelId")) = CDbl(accountData.Tables(0).Rows(accountIndex).Item("TravelId")) Then
                    paidAmount = CDbl(accountData.Tables(0).Rows(accountIndex).Item("Amount"))
                    Exit For
                End If
            Next
            ' Each line has a 4-wide id, then "|", then a description cut to 35 characters by Left
            ' and padded to 35. A blank 16-wide left amount column follows, then "|" and the
            ' 16-wide right column. For example, Amount 500 with a matched amount of 200 prints
            ' 300 on the right.
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText(CStr(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), 4, True), "|", AppSettings.PadText(Strings.Left(CStr(reportData.Tables(0).Rows(rowIndex).Item("Declaration for")), 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(CDbl(reportData.Tables(0).Rows(rowIndex).Item("Amount")) - paidAmount, ""), 16, True)}))
            ' Only a strictly positive outstanding amount takes this branch. Zero, as with Amount
            ' 500 and a match of 500, falls to the Else.
            If CDbl(reportData.Tables(0).Rows(rowIndex).Item("Amount")) - paidAmount > 0 Then
                ' When the outstanding amount is positive, VoucherNo is the first argument and 1
                ' the second; the Else swaps them. The signed difference is passed in both cases.
                SaveReportRecord(CInt(reportData.Tables(0).Rows(rowIndex).Item("VoucherNo")), 1, CDbl(reportData.Tables(0).Rows(rowIndex).Item("amount")) - paidAmount, postFlag)
            Else
                SaveReportRecord(1, CInt(reportData.Tables(0).Rows(rowIndex).Item("VoucherNo")), CDbl(reportData.Tables(0).Rows(rowIndex).Item("Amount")) - paidAmount, postFlag)
            End If
            ' Every printed line must be followed by this increment and page check, or the 53-line
            ' page limit drifts.
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            ' The same signed difference that was printed is added, so rows with a negative
            ' outstanding amount lower debitTotal.
            debitTotal += (CDbl(reportData.Tables(0).Rows(rowIndex).Item("Amount")) - paidAmount)
        Next

        ' matched is cleared at the end of each outer iteration, so each account row is tested on
        ' its own.
        Dim matched As Boolean = False
        ' This loop finds account rows whose TravelId appears in no travel row of this range and
        ' lists them with a negated Paid figure.
        For accountIndex As Integer = 0 To accountData.Tables(0).Rows.Count - 1
            For rowIndex As Integer = 0 To reportData.Tables(0).Rows.Count - 1
                If CDbl(accountData.Tables(0).Rows(accountIndex).Item("TravelId")) = CDbl(reportData.Tables(0).Rows(rowIndex).Item("TravelId")) Then
                    matched = True
                    Exit For
                End If
            Next
            If Not matched Then
                ' Unlike the loop above, this line does not increment lineCount or check for a
                ' page break.
                PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText(CStr(accountData.Tables(0).Rows(accountIndex).Item("TravelId")), 4, True), "|", AppSettings.PadText(Strings.Left(CStr(accountData.Tables(0).Rows(accountIndex).Item("Declaration for")), 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(0 - CDbl(accountData.Tables(0).Rows(accountIndex).Item("Paid")), ""), 16, True)}))
                ' The negated Paid value is always passed with 1 as the first argument and the
                ' account's VoucherNo as the second.
                SaveReportRecord(1, CInt(accountData.Tables(0).Rows(accountIndex).Item("VoucherNo")), 0 - CDbl(accountData.Tables(0).Rows(accountIndex).Item("Paid")), postFlag)
                debitTotal -= CDbl(accountData.Tables(0).Rows(accountIndex).Item("Amount"))
            End If
            matched = False
        Next
        ' DebitTextBox must hold text CDbl can convert. Otherwise the exception ends the export
        ' after the Finally closes the partly written file.
        PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("N-T ", 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(CDbl(DebitTextBox.Text), ""), 16, True)}))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WriteReportHeader2(fileNumber, pageNumber)
            pageNumber = pageNumber + 1
            lineCount = 13
        End If
        ' The text-box amount is added after printing, so the right-column total includes the N-T
        ' line.
        debitTotal = debitTotal + CDbl(DebitTextBox.Text)
        ' The Commission line goes in the left amount column, and its value seeds creditTotal
        ' below.
        PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("Commission", 35), 35, False), AppSettings.PadText(Format(CDbl(AmountTextBox.Text), ""), 16, True), "|", AppSettings.PadText("", 16, True)}))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            WriteReportHeader2(fileNumber, pageNumber)
            pageNumber = pageNumber + 1
            lineCount = 13
        End If
        ' creditTotal starts from the Commission amount before any credit rows are added.
        Dim creditTotal As Double = CDbl(AmountTextBox.Text)
        reportData.Clear()
        ' These are the same two queries as the first pass. The data is fetched again rather than
        ' reused, so rows changed in the meantime are seen.
        _commandText = String.Concat(New String() {"select * from Travel_Reports where DECLARATION_DATE Between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " and CompanyID = ", CStr(CInt(AppSettings.BranchNo)), ""})
        _queryExecutor.FillDataSet(_commandText, reportData)
        accountData.Clear()
        _commandText = String.Concat(New String() {"select * from Accounts where Account_Date Between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " and CompanyID = ", CStr(CInt(AppSettings.BranchNo)), ""})
        _queryExecutor.FillDataSet(_commandText, accountData)
        ' The credit pass uses Amount minus the matched account's Paid and prints it in the left
        ' amount column instead of the right.
        For rowIndex As Integer = 0 To reportData.Tables(0).Rows.Count - 1
            Dim paidAmount As Double = 0.0
            For accountIndex As Integer = 0 To accountData.Tables(0).Rows.Count - 1
                ' Here the travel row's TravelId is compared with the account's TravelId, and the
                ' matched account's Paid is used.
                If CDbl(reportData.Tables(0).Rows(rowIndex).Item("TravelId")) = CDbl(accountData.Tables(0).Rows(accountIndex).Item("TravelId")) Then
                    paidAmount = CDbl(accountData.Tables(0).Rows(accountIndex).Item("Paid"))
                    Exit For
                End If
            Next
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText(CStr(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), 4, True), "|", AppSettings.PadText(Strings.Left(CStr(reportData.Tables(0).Rows(rowIndex).Item("Declaration for")), 35), 35, False), AppSettings.PadText(Format(CDbl(reportData.Tables(0).Rows(rowIndex).Item("Amount")) - paidAmount, ""), 16, True), "|", AppSettings.PadText("", 16, True)}))
            ' As in the first pass, only a strictly positive outstanding amount takes the first
            ' branch.
            If CDbl(reportData.Tables(0).Rows(rowIndex).Item("Amount")) - paidAmount > 0 Then
                ' On the credit side, the positive case passes 1 first and TravelId second, the
                ' reverse of the debit pass's order.
                SaveReportRecord(1, CInt(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), CDbl(reportData.Tables(0).Rows(rowIndex).Item("Amount")) - paidAmount, postFlag)
            Else
                ' In this branch the saved amount is Balance minus Paid, while the printed figure
                ' and the total use Amount minus Paid. The two can differ.
                SaveReportRecord(CInt(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), 1, CDbl(reportData.Tables(0).Rows(rowIndex).Item("Balance")) - paidAmount, postFlag)
            End If
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            ' creditTotal grows by the printed figure. Example: Amount 400 and Paid 150 add 250.
            creditTotal += CDbl(reportData.Tables(0).Rows(rowIndex).Item("Amount")) - paidAmount
        Next
        ' The flag is reset before this loop and again after each account row, as in the first
        ' section.
        matched = False
        For accountIndex As Integer = 0 To accountData.Tables(0).Rows.Count - 1
            For rowIndex As Integer = 0 To reportData.Tables(0).Rows.Count - 1
                If CDbl(accountData.Tables(0).Rows(accountIndex).Item("TravelId")) = CDbl(reportData.Tables(0).Rows(rowIndex).Item("TravelId")) Then
                    matched = True
                    Exit For
                End If
            Next
            If Not matched Then
                ' Unmatched accounts print a negated Commission in the right column. Like the
                ' earlier unmatched loop, this adds no line to the page count.
                PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText(CStr(accountData.Tables(0).Rows(accountIndex).Item("TravelId")), 4, True), "|", AppSettings.PadText(Strings.Left(CStr(accountData.Tables(0).Rows(accountIndex).Item("Declaration for")), 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(0 - CDbl(accountData.Tables(0).Rows(accountIndex).Item("Commission")), ""), 16, True)}))
                SaveReportRecord(CInt(accountData.Tables(0).Rows(accountIndex).Item("TravelId")), 1, 0 - CDbl(accountData.Tables(0).Rows(accountIndex).Item("Commission")), postFlag)
                ' The printed and saved figure is the negated Commission, but creditTotal is
                ' reduced by the account's Paid column.
                creditTotal -= CDbl(accountData.Tables(0).Rows(accountIndex).Item("Paid"))
            End If
            matched = False
        Next
        ' creditBalance and debitBalance hold only this section's leftover and carry it into the
        ' summary section.
        Dim creditBalance As Double = 0
        ' Example: creditTotal 1500 and debitTotal 1200 give a difference of 300. That prints in
        ' the right column, then 1500 appears in both columns between blank lines. If the totals
        ' are equal, neither block prints and both balances stay 0.
        If creditTotal > debitTotal Then
            Dim difference As Double = creditTotal - debitTotal
            creditBalance += difference
            ' The difference goes in the right column, which is the side debitTotal counted.
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("Plus on behalf of Truck", 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(difference, ""), 16, True)}))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            ' The same total fills both amount columns to close the section.
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("", 35), 35, False), AppSettings.PadText(Format(creditTotal, ""), 16, True), "|", AppSettings.PadText(Format(creditTotal, ""), 16, True)}))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
        End If
        Dim debitBalance As Double = 0
        ' This is the mirror case. Example: debitTotal 900 and creditTotal 700 print 200 in the
        ' left column, then 900 in both columns.
        If debitTotal > creditTotal Then
            Dim difference As Double = debitTotal - creditTotal
            debitBalance += difference
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("Plus on behalf of office", 35), 35, False), AppSettings.PadText(Format(difference, ""), 16, True), "|", AppSettings.PadText("", 16, True)}))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("", 35), 35, False), AppSettings.PadText(Format(debitTotal, ""), 16, True), "|", AppSettings.PadText(Format(debitTotal, ""), 16, True)}))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                WriteReportHeader2(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
        End If
        ' Ends the first section by writing a line holding ChrW(18) before the summary section
        ' starts.
        PrintLine(fileNumber, ChrW(18))

        ' Paging restarts for the summary section. Forcing the count to 66 writes a
        ' PrintSummaryHeader with pageNumber 0 at once.
        pageNumber = 0
        lineCount = 66
        If lineCount > 65 Then
            PrintSummaryHeader(fileNumber, pageNumber)
            pageNumber = pageNumber + 1
            lineCount = 13
        End If
        ' At most one of debitBalance and creditBalance is nonzero at this point. After this
        ' block a debit balance is carried in creditBalance and a credit balance in debitBalance.
        ' Example: a debit balance of 200 prints as "Bal Plus on behalf of Office Rs." 200, then
        ' becomes creditBalance 200.
        If debitBalance > creditBalance Then
            PrintLine(fileNumber, AppSettings.CenterText("Bal Plus on behalf of Office Rs.", 40) & AppSettings.PadText("", 16, True) & "|" & AppSettings.PadText(Format(debitBalance, ""), 16, True))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            creditBalance += debitBalance
            debitBalance = 0
        ElseIf creditBalance > debitBalance Then
            ' The credit carry prints in the left amount column, while the debit carry above
            ' prints in the right.
            PrintLine(fileNumber, AppSettings.CenterText("On behalf of Rs.", 40) & AppSettings.PadText(Format(creditBalance, ""), 16, True) & "|" & AppSettings.PadText("", 16, True))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            debitBalance += creditBalance
            ' The carried amount moves to debitBalance, so after this branch creditBalance is 0.
            creditBalance = 0
        End If

        reportData.Clear()
        ' This pass filters travel rows on Travel_Reports_Date rather than DECLARATION_DATE, so
        ' its rows can differ from those in the first section.
        _commandText = String.Concat(New String() {"select * from Travel_Reports where Travel_Reports_Date Between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " and CompanyID = ", CStr(CInt(AppSettings.BranchNo)), ""})
        _queryExecutor.FillDataSet(_commandText, reportData)
        accountData.Clear()
        _commandText = String.Concat(New String() {"select * from Accounts where Account_Date Between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " and CompanyID = ", CStr(CInt(AppSettings.BranchNo)), ""})
        _queryExecutor.FillDataSet(_commandText, accountData)

        ' This pass prints VoucherNo in the id column and Commission minus Paid on the right. Only
        ' the Commission figure decides the branch. Example: Commission 100, rpTax 30 and Paid 40
        ' print 60 and save 60, but add 30 − 40 = −10 to creditBalance.
        For rowIndex As Integer = 0 To reportData.Tables(0).Rows.Count - 1
            Dim paidAmount As Double = 0.0
            For accountIndex As Integer = 0 To accountData.Tables(0).Rows.Count - 1
                If CDbl(reportData.Tables(0).Rows(rowIndex).Item("TravelId")) = CDbl(accountData.Tables(0).Rows(accountIndex).Item("TravelId")) Then
                    paidAmount = CDbl(accountData.Tables(0).Rows(accountIndex).Item("Paid"))
                    Exit For
                End If
            Next
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText(CStr(reportData.Tables(0).Rows(rowIndex).Item("VoucherNo")), 4, True), "|", AppSettings.PadText(Strings.Left(CStr(reportData.Tables(0).Rows(rowIndex).Item("Declaration for")), 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(CDbl(reportData.Tables(0).Rows(rowIndex).Item("Commission")) - paidAmount, ""), 16, True)}))
            If CDbl(reportData.Tables(0).Rows(rowIndex).Item("Commission")) - paidAmount > 0 Then
                SaveReportRecord(CInt(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), 1, CDbl(reportData.Tables(0).Rows(rowIndex).Item("Commission")) - paidAmount, postFlag)
            Else
                ' In the non-positive case the saved amount is rpTax minus Paid, not the
                ' Commission figure that was printed.
                SaveReportRecord(1, CInt(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), CDbl(reportData.Tables(0).Rows(rowIndex).Item("rpTax")) - paidAmount, postFlag)
            End If
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            ' creditBalance accumulates rpTax minus Paid, on top of any carry left by the block
            ' above.
            creditBalance += CDbl(reportData.Tables(0).Rows(rowIndex).Item("rpTax")) - paidAmount
        Next
        matched = False
        ' Unmatched accounts are again found by TravelId and printed with a negated Bags value.
        For accountIndex As Integer = 0 To accountData.Tables(0).Rows.Count - 1
            For rowIndex As Integer = 0 To reportData.Tables(0).Rows.Count - 1
                If CDbl(accountData.Tables(0).Rows(accountIndex).Item("TravelId")) = CDbl(reportData.Tables(0).Rows(rowIndex).Item("TravelId")) Then
                    matched = True
                    Exit For
                End If
            Next
            If Not matched Then
                PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText(CStr(accountData.Tables(0).Rows(accountIndex).Item("TravelId")), 4, True), "|", AppSettings.PadText(Strings.Left(CStr(accountData.Tables(0).Rows(accountIndex).Item("Ittar Khad Description")), 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(0 - CDbl(accountData.Tables(0).Rows(accountIndex).Item("Bags")), ""), 16, True)}))
                SaveReportRecord(1, CInt(accountData.Tables(0).Rows(accountIndex).Item("TravelId")), 0 - CDbl(accountData.Tables(0).Rows(accountIndex).Item("Bags")), postFlag)
                ' creditBalance is reduced by the account's Paid, not by the Bags figure that was
                ' printed and saved.
                creditBalance -= CDbl(accountData.Tables(0).Rows(accountIndex).Item("Paid"))
            End If
            matched = False
        Next

        reportData.Clear()
        ' This reloads the same queries as the previous pass so the debit side of the summary
        ' works from fresh rows.
        _commandText = String.Concat(New String() {"select * from Travel_Reports where Travel_Reports_Date Between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " and CompanyID = ", CStr(CInt(AppSettings.BranchNo)), ""})
        _queryExecutor.FillDataSet(_commandText, reportData)
        accountData.Clear()
        _commandText = String.Concat(New String() {"select * from Accounts where Account_Date Between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " and CompanyID = ", CStr(CInt(AppSettings.BranchNo)), ""})
        _queryExecutor.FillDataSet(_commandText, accountData)
        ' This pass adds rpTax less Paid for each travel row to debitBalance, which on entry holds any carried credit balance.
        For rowIndex As Integer = 0 To reportData.Tables(0).Rows.Count - 1
            Dim paidAmount As Double = 0.0
            For accountIndex As Integer = 0 To accountData.Tables(0).Rows.Count - 1
                If CDbl(reportData.Tables(0).Rows(rowIndex).Item("TravelId")) = CDbl(accountData.Tables(0).Rows(accountIndex).Item("TravelId")) Then
                    paidAmount = CDbl(accountData.Tables(0).Rows(accountIndex).Item("Paid"))
                    Exit For
                End If
            Next
            ' The description comes from "Ittar Khad Description", and rpTax minus Paid prints in
            ' the left amount column.
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText(CStr(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), 4, True), "|", AppSettings.PadText(Strings.Left(CStr(reportData.Tables(0).Rows(rowIndex).Item("Ittar Khad Description")), 35), 35, False), AppSettings.PadText(Format(CDbl(reportData.Tables(0).Rows(rowIndex).Item("rpTax")) - paidAmount, ""), 16, True), "|", AppSettings.PadText("", 16, True)}))
            ' Strictly positive results pass 1 then TravelId; zero or negative results pass
            ' TravelId then 1.
            If CDbl(reportData.Tables(0).Rows(rowIndex).Item("rpTax")) - paidAmount > 0 Then
                SaveReportRecord(1, CInt(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), CDbl(reportData.Tables(0).Rows(rowIndex).Item("rpTax")) - paidAmount, postFlag)
            Else
                SaveReportRecord(CInt(reportData.Tables(0).Rows(rowIndex).Item("TravelId")), 1, CDbl(reportData.Tables(0).Rows(rowIndex).Item("rpTax")) - paidAmount, postFlag)
            End If
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            debitBalance += CDbl(reportData.Tables(0).Rows(rowIndex).Item("rpTax")) - paidAmount
        Next
        ' This check compares VoucherNo instead of TravelId. An account therefore counts as
        ' unmatched when no travel row shares its voucher number, even if their TravelIds match.
        matched = False
        For accountIndex As Integer = 0 To accountData.Tables(0).Rows.Count - 1
            For rowIndex As Integer = 0 To reportData.Tables(0).Rows.Count - 1
                If CDbl(accountData.Tables(0).Rows(accountIndex).Item("VoucherNo")) = CDbl(reportData.Tables(0).Rows(rowIndex).Item("VoucherNo")) Then
                    matched = True
                    Exit For
                End If
            Next
            If Not matched Then
                PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText(CStr(accountData.Tables(0).Rows(accountIndex).Item("TravelId")), 4, True), "|", AppSettings.PadText(Strings.Left(CStr(accountData.Tables(0).Rows(accountIndex).Item("Ittar Khad Description")), 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(0 - CDbl(accountData.Tables(0).Rows(accountIndex).Item("Bags")), ""), 16, True)}))
                SaveReportRecord(CInt(accountData.Tables(0).Rows(accountIndex).Item("TravelId")), 1, 0 - CDbl(accountData.Tables(0).Rows(accountIndex).Item("Bags")), postFlag)
                ' Only unmatched accounts reduce debitBalance, and they reduce it by Paid while
                ' Bags is what gets printed.
                debitBalance -= CDbl(accountData.Tables(0).Rows(accountIndex).Item("Paid"))
            End If
            matched = False
        Next

        ' This label is not passed through Strings.Left, so only PadText governs its width.
        ' BalanceTextBox must hold numeric text for CDbl.
        PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText("Commission", 35, False), AppSettings.PadText(Format(CDbl(BalanceTextBox.Text), ""), 16, True), "|", AppSettings.PadText("", 16, True)}))
        lineCount = lineCount + 1
        If lineCount > 65 Then
            PrintSummaryHeader(fileNumber, pageNumber)
            pageNumber = pageNumber + 1
            lineCount = 13
        End If
        ' The Commission amount joins debitBalance before the final comparison, so it affects
        ' which closing block prints.
        debitBalance = debitBalance + CDbl(BalanceTextBox.Text)
        ' Neither balance changes inside this block, so at most one of the two closing blocks
        ' runs. Example: debitBalance 800 and creditBalance 650 print 150 on the right, then 800
        ' in both columns.
        If debitBalance > creditBalance Then
            Dim difference As Double = debitBalance - creditBalance
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("Plus on behalf of office", 35), 35, False), AppSettings.PadText("", 16, True), "|", AppSettings.PadText(Format(difference, ""), 16, True)}))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("", 35), 35, False), AppSettings.PadText(Format(debitBalance, ""), 16, True), "|", AppSettings.PadText(Format(debitBalance, ""), 16, True)}))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
        End If
        ' Example: creditBalance 700 and debitBalance 500 print 200 in the left column, then 700
        ' in both columns. Equal balances print no closing lines.
        If creditBalance > debitBalance Then
            Dim difference As Double = creditBalance - debitBalance
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("Plus on behalf of Truck", 35), 35, False), AppSettings.PadText(Format(difference, ""), 16, True), "|", AppSettings.PadText("", 16, True)}))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, String.Concat(New String() {AppSettings.PadText("", 4, True), "|", AppSettings.PadText(Strings.Left("", 35), 35, False), AppSettings.PadText(Format(creditBalance, ""), 16, True), "|", AppSettings.PadText(Format(creditBalance, ""), 16, True)}))
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
            PrintLine(fileNumber, "")
            lineCount = lineCount + 1
            If lineCount > 65 Then
                PrintSummaryHeader(fileNumber, pageNumber)
                pageNumber = pageNumber + 1
                lineCount = 13
            End If
        End If
        ' The summary section ends with the same ChrW(18) line as the first section.
        PrintLine(fileNumber, ChrW(18))
        Finally
            ' The file is closed here even when an exception leaves the statement incomplete,
            ' which releases fileNumber for later FreeFile calls.
            FileClose(fileNumber)
        End Try
        ' The external command runs only after the file is closed. It is a fixed string joined to
        ' outputPath, and Shell returns without waiting because Wait is False.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("Branolor_Ger_Sarkari.rpt" & outputPath, AppWinStyle.MaximizedFocus, False, -1)
        End If
        ' Index 1 uses a different fixed string and appends "AccountStatement" after the path. Any
        ' other selection, including none (-1), launches nothing.
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("Branolor_With_Ger_Sarkari" & outputPath & "AccountStatement", AppWinStyle.NormalFocus, False, -1)
        End If
    End Sub
End Class

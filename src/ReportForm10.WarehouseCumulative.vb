Partial Public Class ReportForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a cumulative text report. One insert call yields the list of days, and for each day a
    ''' select call yields detail rows that update running In and Out totals, each printed with its
    ''' balance. WriteReport is called whenever a page fills, and at the end the user may run the
    ''' file.
    ''' </summary>
    Public Sub GenerateReport()
        ' Starting above the 65-line limit makes the check just after the file opens trip at once.
        ' So the first WriteReport call and the reset to 13 happen before any data line is
        ' written.
        Dim lineCount As Integer = 66
        ' pageNumber counts the WriteReport calls made so far. Each call receives it before it
        ' goes up.
        Dim pageNumber As Integer = 0
        ' pageValue is the single numeric code chosen from the option name, and it is sent twice
        ' to the insert procedure.
        Dim pageValue As Integer = 0
        ' The option comes from a named cell of the grid's current row. The band of that same row
        ' is read later to choose the TTYPE codes.
        Dim reportOption As Object = GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), ""))

        ' pageValue stays 0 when the option matches none of the names tested here, and that 0 is
        ' what the insert call then sends. The second code tested in each band's In condition
        ' further down is one of these values (1019, 438, 439, 1408, 1809, 1951). Changing a value
        ' here leaves those tests as they are.
        If IsEqual(reportOption, "AIR SEA PORT", False) Then
            ' 1019 pairs with band 0, whose In test accepts 7 or 1019.
            pageValue = 1019
        ElseIf IsEqual(reportOption, "CANDF ROAD PORT", False) Then
            ' For example, CANDF ROAD PORT sets pageValue to 438, so the insert command ends with
            ' '438','438'.
            pageValue = 438
        ElseIf IsEqual(reportOption, "COMMISSION RECORD", False) Then
            ' 1528 is not one of the second In codes the bands test, and neither are 441 and 440
            ' below.
            pageValue = 1528
        ElseIf IsEqual(reportOption, "EAGLES SEA PORT", False) Then
            pageValue = 439
        ElseIf IsEqual(reportOption, "ENERGY PACK", False) Then
            pageValue = 1408
        ElseIf IsEqual(reportOption, "EXEL HAULAGE", False) Then
            pageValue = 1809
        ElseIf IsEqual(reportOption, "JLS ROAD PORT", False) Then
            pageValue = 1951
        ElseIf IsEqual(reportOption, "TCM", False) Then
            pageValue = 441
        ElseIf IsEqual(reportOption, "", False) Then
            pageValue = 440
        End If

        ' The same file number is used by every write and by the close. Output mode replaces any
        ' existing file of the same name, so each run overwrites the previous report.
        Dim fileNumber As Integer = NextFileNumber()
        ' The same fileName is written here and passed to the shell call at the end, so what runs
        ' is this run's output.
        Dim fileName As String = ConcatText(GetStartupPath(), "")
        ' The file is opened before either stored procedure runs, so the first WriteReport output
        ' is written even when no days come back.
        OpenFile(fileNumber, fileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        If lineCount > 65 Then
            ' pageNumber is passed before it is incremented, so the first call receives 0 and the
            ' n-th call receives n minus 1.
            WriteReport(fileNumber, pageNumber)
            ' pageNumber goes up by one for each header, so it is 1 after the first call.
            pageNumber += 1
            ' Counting restarts at 13, so each page takes 53 counted lines before the next
            ' WriteReport. After the 53rd line the count is 13 + 53 = 66, which passes the limit
            ' of 65.
            lineCount = 13
        End If

        ' Clearing first means the table the day loop counts holds only what the insert call
        ' returns.
        ClearDataSet(_lookupDataSet)
        ' The end date goes first and the start date second, and pageValue fills both of the last
        ' two positions. The procedure receives these by position only, so reordering this list
        ' changes which value lands in which parameter. Both dates are formatted as dd/MM/yyyy:
        ' zero-padded day, then zero-padded month, then four-digit year.
        _commandText = ConcatAll(New String() {"EXEC WH_CumulativeReport_Insert '", FormatText(GetPickerValue(EndDatePicker), "dd/MM/yyyy"), "','", FormatText(GetPickerValue(StartDatePicker), "dd/MM/yyyy"), "','", IntToString(pageValue), "','", IntToString(pageValue), "'"})
        ' Only table 0 of the filled set is read below, so any later tables it may hold are
        ' ignored.
        _dataAccess.FillDataSet(_commandText, _lookupDataSet)

        ' The opening totals come from the two text boxes. The running totals carry across every
        ' day and every detail row, and they are never reset inside the loops.
        Dim totalIn As Double = ParseDouble(GetControlText(FirstTextBox))
        ' Both totals are Doubles, so fractional amounts from the text boxes and the detail rows
        ' are kept. For example, opening boxes of 0 and 0 take the equal branch and print a
        ' brought-forward 0.
        Dim totalOut As Double = ParseDouble(GetControlText(SecondTextBox))

        ' Each row of the first table is one day, in the order the insert call returned them. With
        ' no rows, the loop body never runs, so the file holds only the first WriteReport output
        ' and no brought-forward line.
        For rowIndex As Integer = 0 To GetRowTotal(GetDataRows(GetTable(GetTables(_lookupDataSet), 0))) - 1
            ' The brought-forward line is written once, on the first day only, before that day's
            ' blank line and date line.
            If rowIndex = 0 Then
                ' Only one of these three tests can hold, because neither total changes between
                ' them. When In is larger, the difference goes in the left amount position, 24
                ' spaces after the indent, marked b/f. When Out is larger, it goes 71 spaces in,
                ' marked b/d. When they are equal, 0 is printed at the 71-space position with no
                ' mark. For example, In 500 and Out 200 prints 300 with b/f.
                If totalIn > totalOut Then
                    ' The b/f marker follows the amount field after 18 spaces.
                    PrintLine(fileNumber, New Object() {ConcatFour(Spaces(5), "                        ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 26, True), "                  b/f   ")})
                End If
                If totalOut > totalIn Then
                    ' This layout places the amount 47 spaces further right than the b/f line (71
                    ' against 24), and b/d follows it directly with no gap.
                    PrintLine(fileNumber, New Object() {ConcatFour(Spaces(5), "                                                                       ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 26, True), "b/d   ")})
                End If
                If totalIn = totalOut Then
                    ' Here totalIn - totalOut is zero, so the printed amount is the formatted 0,
                    ' and the line ends after the amount.
                    PrintLine(fileNumber, New Object() {JoinThree(Spaces(5), "                                                                       ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 26, True))})
                End If
                ' The brought-forward line counts toward the page like any other line.
                lineCount += 1
                ' A page break here comes after the brought-forward line, so the first day's blank
                ' and date lines begin the new page.
                If lineCount > 65 Then
                    WriteReport(fileNumber, pageNumber)
                    pageNumber += 1
                    lineCount = 13
                End If
            End If

            ' Each day opens with a blank line and then the date line. Each is counted and checked
            ' against the page limit on its own, so a page break can fall between them.
            PrintLine(fileNumber, New Object() {""})
            lineCount += 1
            ' When the blank line fills a page, the date line below is the first line after the
            ' new header.
            If lineCount > 65 Then
                WriteReport(fileNumber, pageNumber)
                pageNumber += 1
                lineCount = 13
            End If

            ' The date line prints modifydate as returned, indented by 23 spaces (5 plus 18).
            PrintLine(fileNumber, New Object() {ConcatObjects(ConcatObjects(ConcatText(Spaces(5), "                  "), GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_lookupDataSet), 0)), rowIndex), "modifydate")), "")})
            ' When the date line fills a page, the day's first detail line starts after the new
            ' header, apart from its date.
            lineCount += 1
            If lineCount > 65 Then
                WriteReport(fileNumber, pageNumber)
                pageNumber += 1
                lineCount = 13
            End If

            ' The detail table is cleared and refilled for each day, so the rows read below come
            ' from this day's select alone.
            ClearDataSet(_exportDataSet)
            ' Only the day, month and year of modifydate reach the select, so any time part in the
            ' stored value does not narrow the query.
            _commandText = JoinThree("EXEC WH_CumulativeReport_Select '", FormatText(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_lookupDataSet), 0)), rowIndex), "modifydate")), "dd/MM/yyyy"), "'")
            ' The select's rows land in table 0 of _exportDataSet, which the detail loop reads by
            ' index.
            _dataAccess.FillDataSet(_commandText, _exportDataSet)

            ' A day with no detail rows prints only its blank and date lines, and the totals carry
            ' over unchanged to the next day.
            For detailIndex As Integer = 0 To GetRowTotal(GetDataRows(GetTable(GetTables(_exportDataSet), 0))) - 1
                ' The band of the grid's current row picks which pair of TTYPE codes counts as Out
                ' and which as In. A band outside 0 to 5 matches no case, so that day's detail
                ' rows add nothing to either total and print nothing. The day's blank line and
                ' date line are still printed.
                Select Case GetBandIndex(GetCurrentRow(DetailGrid))
                    ' Nothing in this method moves DetailGrid's current row, so every detail row
                    ' of every day takes the same case.
                    Case 0
                        ' In band 0, TTYPE 8 marks an Out row. Its tNumber_advice is added to
                        ' totalOut before the comparisons, so the balance printed on this row
                        ' already includes it.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 8 Then
                            ' The Out code 8 differs from both In codes of this band. A row that
                            ' passes this test therefore fails the In test below, so no row adds
                            ' to both totals.
                            totalOut += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice")))
                            ' The three tests below compare the totals after the addition, and
                            ' nothing changes the totals between them. Each Out row therefore
                            ' prints exactly one line.
                            If totalIn > totalOut Then
                                ' Out row layout, with 13 spaces between fields. Supplier and
                                ' description are cut to 9 characters. The waybill is given width
                                ' 10. The amount takes the 14-wide column, and 15 blanks stand in
                                ' the In column. The balance takes width 15, and the invoice
                                ' number is cut to 48. For example, In 1000 and Out 400 after this
                                ' row prints a balance of 600.
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                ' For example, if lineCount is 65 after the date line, this row's
                                ' line makes it 66. WriteReport then runs, and the next detail row
                                ' is counted from 13.
                                lineCount += 1
                                ' The check comes after the line is written, so the line that
                                ' fills a page stays on that page.
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            ' Here Out exceeds In, so the operands are swapped and the balance
                            ' column shows Out minus In. The value is positive in every branch and
                            ' the layout is identical, so the detail line alone does not show
                            ' which side is larger.
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            ' Equal totals print 0 in the balance column, with the same layout as
                            ' the other two branches.
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If
                        ' TTYPE 7 or 1019 marks an In row in band 0. This test is separate from
                        ' the Out test above it, so a TTYPE matching neither code is not printed
                        ' and changes neither total.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 7 Or ParseNumber(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE")))) = 1019 Then
                            ' In rows add the qty field, not tNumber_advice, so the two sides of
                            ' the balance come from different columns of the same detail table.
                            totalIn += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty")))
                            ' For example, In 1000 and Out 400 with a qty of 250 make In 1250, so
                            ' this branch prints qty 250 and a balance of 850.
                            If totalIn > totalOut Then
                                ' The In row layout swaps the amount columns. Fourteen blanks
                                ' replace the Out amount, and qty goes in the 15-wide column just
                                ' before the balance. For example, In 300 and Out 500 after this
                                ' row is printed by the Out-greater branch below with a balance of
                                ' 200.
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            ' For example, In 100 and Out 400 with a qty of 50 make In 150. Out is
                            ' still larger, so this branch prints qty 50 and a balance of 250.
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            ' For example, In 300 and Out 400 with a qty of 100 bring In to 400,
                            ' so this branch prints qty 100 and a balance of 0.
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If

                    ' Band 1: TTYPE 11 is Out, and 12 or 438 is In. Rows are printed with the same
                    ' layouts as band 0.
                    Case 1
                        ' Only 11 counts as Out in this band, so a row carrying band 0's Out code
                        ' 8 adds nothing here.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 11 Then
                            ' For example, In 900 and Out 300 with a tNumber_advice of 120 make
                            ' Out 420. The In-greater branch then prints 120 and a balance of 480.
                            totalOut += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If
                        ' The second code, 438, is one of the pageValue numbers set at the top.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 12 Or ParseNumber(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE")))) = 438 Then
                            ' Continuing that example, an In row with qty 75 makes In 975 against
                            ' Out 420, which prints 75 and a balance of 555.
                            totalIn += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If

                    ' Band 2: TTYPE 15 is Out, and 16 or 439 is In.
                    Case 2
                        ' Only 15 counts as Out here, so the Out codes of the earlier bands, 8 and
                        ' 11, are passed over.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 15 Then
                            ' For example, In 200 and Out 150 with a tNumber_advice of 100 make
                            ' Out 250. The Out-greater branch then prints 100 and a balance of 50.
                            totalOut += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If
                        ' The second code, 439, is one of the pageValue numbers set at the top.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 16 Or ParseNumber(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE")))) = 439 Then
                            ' Continuing that example, an In row with qty 50 brings In to 250,
                            ' equal to Out, so the equal branch prints 50 and a balance of 0.
                            totalIn += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If

                    ' Band 3: TTYPE 30 is Out, and 31 or 1408 is In.
                    Case 3
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 30 Then
                            ' For example, In 600 and Out 500 with a tNumber_advice of 100 make
                            ' both totals 600. Only the equal branch prints, with a balance of 0.
                            totalOut += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If
                        ' The second code, 1408, is one of the pageValue numbers set at the top.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 31 Or ParseNumber(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE")))) = 1408 Then
                            ' Continuing that example, a qty of 40 from a TTYPE 31 or 1408 row
                            ' makes In 640 against Out 600, which prints a balance of 40.
                            totalIn += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If

                    ' Band 4: TTYPE 33 is Out, and 32 or 1809 is In. Here the In code is the lower
                    ' of the pair.
                    Case 4
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 33 Then
                            ' For example, opening totals of 0 and 0 with a tNumber_advice of 10
                            ' make Out 10. The Out-greater branch then prints 10 and a balance of
                            ' 10.
                            totalOut += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If
                        ' The second code, 1809, is one of the pageValue numbers set at the top.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 32 Or ParseNumber(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE")))) = 1809 Then
                            ' Continuing that example, a qty of 25 makes In 25 against Out 10, so
                            ' the In-greater branch prints 25 and a balance of 15.
                            totalIn += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If

                    ' Band 5: TTYPE 38 is Out, and 37 or 1951 is In.
                    Case 5
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 38 Then
                            ' For example, In 700 and Out 700 with a tNumber_advice of 0 leave
                            ' both totals at 700. The row still prints one line, through the equal
                            ' branch, with a balance of 0.
                            totalOut += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "tNumber_advice"))), ""), 14, True), "             ", Spaces(15), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If
                        ' The second code, 1951, is one of the pageValue numbers set at the top.
                        If ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE"))) = 37 Or ParseNumber(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "TTYPE")))) = 1951 Then
                            ' A negative qty lowers totalIn rather than being skipped. For
                            ' example, qty -20 takes In from 700 to 680, so the Out-greater branch
                            ' prints a balance of 20.
                            totalIn += ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty")))
                            If totalIn > totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalOut > totalIn Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalOut - totalIn, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                            If totalIn = totalOut Then
                                PrintLine(fileNumber, New Object() {ConcatAll(New String() {Spaces(5), AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Supplier_Name")), 9), 9, False), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "description")), 9), 9, False), "             ", AppSettings.PadText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "Waybill_Number")), 10, False), "             ", Spaces(14), "             ", AppSettings.PadText(FormatText(ParseNumber(GetObjectCopy(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "qty"))), ""), 15, True), "             ", AppSettings.PadText(FormatText(totalIn - totalOut, ""), 15, True), "             ", AppSettings.PadText(LeftText(ObjectToString(GetRowField(GetDataRow(GetDataRows(GetTable(GetTables(_exportDataSet), 0)), detailIndex), "INVOICE_NUMBER")), 48), 48, False)})})
                                lineCount += 1
                                If lineCount > 65 Then
                                    WriteReport(fileNumber, pageNumber)
                                    pageNumber += 1
                                    lineCount = 13
                                End If
                            End If
                        End If
                End Select
            Next
        Next

        ' The file is closed before the prompt, so everything written is on disk before it is
        ' opened or printed.
        CloseFiles(New Integer() {fileNumber})

        ' The reply is parsed, rounded and converted to an integer. Only 1 and 2 are handled, and
        ' any other reply leaves the file in place without running anything.
        Select Case CInt(RoundValue(ParseDouble(PromptInput("", "", "", -1, -1))))
            ' Both cases run the same fileName written above. They differ in how the command text
            ' is joined and in the window style.
            Case 1
                ' The shell call does not wait, so this method returns while the command is still
                ' running. Option 1 starts the window maximized and option 2 at normal size.
                RunShell(ConcatText("cmd /c", fileName), AppWinStyle.MaximizedFocus, False, -1)
            Case 2
                RunShell(JoinThree("cmd /c ", fileName, ""), AppWinStyle.NormalFocus, False, -1)
        End Select
    End Sub
End Class

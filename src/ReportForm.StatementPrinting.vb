' Prints an account statement as fixed-width text lines to an open file number, and can also log
' the print run to the database. WriteReportDetails walks every row of HistoryGrid. It writes an
' opening line for the first row, a detail block for each middle row, and totals plus a balance
' line for the last row. It also counts lines so that WritePageHeader5 starts a new page whenever
' the count passes 65. WriteReportHeader2 writes a longer heading built from the company settings
' and the date pickers. SaveReportRecord reads an id with a scalar query and passes it, with the
' page count and amount, to a stored procedure through the shared _queryExecutor.
Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

#Region "Functions"

    ''' <summary>
    ''' Writes one page heading. pageNumber is passed by value, so the increments below change only
    ''' the number printed, not the caller's counter. Page 0 prints as page 1 with no leading form
    ''' feed, and any other number N gets a form feed first and prints as N+1, so callers pass the
    ''' zero-based index of the page being started.
    ''' </summary>
    Public Sub WriteReportHeader2(ByVal fileNumber As Integer, ByVal pageNumber As Integer)
        If pageNumber = 0 Then
            pageNumber += 1
            PrintLineTo(fileNumber, Chr(18))
            PrintLineTo(fileNumber, TruncateText(If(AppSettings.CompanyName, ""), 80))
            PrintLineTo(fileNumber, If(AppSettings.CompanyAddress, ""))
            PrintLineTo(fileNumber, [Module].us(Of String)(2894255441UI))
            PrintLineTo(fileNumber, Chr(15))
            ' The date range text is padded to 50 characters and the page label to 25. Both dates
            ' are the pickers' values run through FormatDateText.
            PrintLineTo(fileNumber, JoinText(AppSettings.PadText(JoinFourTexts([Module].us(Of String)(3189262577UI), FormatDateText(GetPickerDate(FromDatePicker)), [Module].us(Of String)(2258175934UI), FormatDateText(GetPickerDate(ToDatePicker))), 50, False), AppSettings.PadText(JoinText([Module].ur(Of String)(3320312063UI), NumberText(pageNumber)), 25, True)))
            ' Rule line made of the same text repeated 80 times; two of these frame the column
            ' heading line.
            PrintLineTo(fileNumber, RepeatText(80, [Module].us(Of String)(2599425350UI)))
            PrintLineTo(fileNumber, [Module].ur(Of String)(3709337702UI))
            PrintLineTo(fileNumber, RepeatText(80, [Module].us(Of String)(2599425350UI)))
        Else
            ' Chr(12) is the ASCII form feed, which ejects the previous page before the heading is
            ' repeated. The rest of this branch mirrors the first one, apart from the string
            ' resources it reads.
            PrintLineTo(fileNumber, Chr(12))
            pageNumber += 1
            PrintLineTo(fileNumber, Chr(18))
            PrintLineTo(fileNumber, TruncateText(If(AppSettings.CompanyName, ""), 80))
            PrintLineTo(fileNumber, If(AppSettings.CompanyAddress, ""))
            PrintLineTo(fileNumber, [Module].ut(Of String)(1115530739UI))
            PrintLineTo(fileNumber, Chr(15))
            PrintLineTo(fileNumber, JoinText(AppSettings.PadText(JoinFourTexts([Module].up(Of String)(1837497622UI), FormatDateText(GetPickerDate(FromDatePicker)), [Module].ur(Of String)(2285084UI), FormatDateText(GetPickerDate(ToDatePicker))), 50, False), AppSettings.PadText(JoinText([Module].ut(Of String)(627576065UI), NumberText(pageNumber)), 25, True)))
            PrintLineTo(fileNumber, RepeatText(80, [Module].us(Of String)(2599425350UI)))
            PrintLineTo(fileNumber, [Module].uq(Of String)(2569344238UI))
            PrintLineTo(fileNumber, RepeatText(80, [Module].us(Of String)(2599425350UI)))
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless saveRecord is True. Otherwise it makes two database calls in a fixed
    ''' order: first a scalar query whose result becomes recordId, then a stored procedure that
    ''' takes recordId among its inputs. The query must therefore finish first, and the same
    ''' executor is reused for both calls.
    ''' </summary>
    Public Sub SaveReportRecord(ByVal printNumber As Integer, ByVal pageCount As Integer, ByVal amount As Double, ByVal saveRecord As Boolean)
        If saveRecord Then
            Dim dateFilter As String = ""
            ' The filter places AppSettings.PeriodStart and PeriodEnd, formatted with
            ' AppSettings.DateFormat, between fixed text pieces. The dates are written directly
            ' into the command text rather than passed as parameters.
            dateFilter = JoinTexts(New String() {[Module].ut(Of String)(2770413785UI), FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat), [Module].ut(Of String)(2134043948UI), FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat), [Module].us(Of String)(1117547850UI)})
            Dim recordId As Integer = 0
            ' _commandText is a form-level field, so this overwrites whatever command text an
            ' earlier call left there.
            _commandText = JoinText([Module].up(Of String)(2191692962UI), dateFilter)
            ' ToInteger turns the query's single returned value into recordId, replacing its
            ' starting value of 0.
            recordId = ToInteger(Me._queryExecutor.ExecuteScalar(_commandText))
            Dim entryTime As String
            ' The entry time is the current local time, formatted as text with
            ' AppSettings.DateTimeFormat plus an extra format piece, and is later passed as a
            ' DateTime parameter.
            entryTime = DateTime.Now.ToString(JoinText(AppSettings.DateTimeFormat, [Module].ur(Of String)(1748708429UI)))
            ' Switches the shared executor to a stored-procedure command. Every AddParameter below
            ' attaches to this command, so SetCommand must come first and ExecuteNonQuery after
            ' the last parameter.
            Me._queryExecutor.SetCommand([Module].ut(Of String)(1803813847UI), CommandKind.StoredProcedure)
            ' Both DateTime parameters here take the due date picker's display text, not a
            ' DateTime value.
            Me._queryExecutor.AddParameter([Module].us(Of String)(522272576UI), SqlDataType.DateTime, Me.DueDatePicker.Text, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].uq(Of String)(3054950901UI), SqlDataType.DateTime, Me.DueDatePicker.Text, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ur(Of String)(3001467685UI), SqlDataType.int, 9, ParamDirection.Input, True)
            ' recordId from the scalar query is sent twice: here as an int and further down as a
            ' varchar.
            Me._queryExecutor.AddParameter([Module].us(Of String)(3928184190UI), SqlDataType.int, recordId, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ur(Of String)(2330243007UI), SqlDataType.int, 0, ParamDirection.Input, True)
            ' Math.Abs drops the sign, so amounts of -250.75 and 250.75 are both stored as 250.75.
            ' The same absolute value also goes to a second float parameter below.
            Me._queryExecutor.AddParameter([Module].us(Of String)(3165221391UI), SqlDataType.float, Math.Abs(amount), ParamDirection.Input, True)
            ' printNumber here, and pageCount below, are passed unchanged from the caller.
            Me._queryExecutor.AddParameter([Module].ut(Of String)(2560767164UI), SqlDataType.int, printNumber, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].us(Of String)(1261017144UI), SqlDataType.float, Math.Abs(amount), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ur(Of String)(1718811729UI), SqlDataType.int, pageCount, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].uq(Of String)(1985126697UI), SqlDataType.varchar, [Module].ur(Of String)(3568053913UI), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ur(Of String)(205181884UI), SqlDataType.varchar, "", ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].uq(Of String)(346755432UI), SqlDataType.varchar, recordId, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].us(Of String)(1285235375UI), SqlDataType.int, 0, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ut(Of String)(2156316316UI), SqlDataType.int, 0, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].up(Of String)(2115535063UI), SqlDataType.varchar, [Module].ur(Of String)(2606061946UI), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ur(Of String)(3538157213UI), SqlDataType.float, [Module].up(Of String)(857781897UI), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ur(Of String)(160336834UI), SqlDataType.float, [Module].up(Of String)(857781897UI), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ur(Of String)(786716462UI), SqlDataType.float, [Module].up(Of String)(857781897UI), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].uq(Of String)(1959326978UI), SqlDataType.varchar, "", ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].us(Of String)(3315532505UI), SqlDataType.int, [Module].uq(Of String)(4285114660UI), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].uq(Of String)(677563781UI), SqlDataType.int, [Module].ur(Of String)(3843872852UI), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ut(Of String)(3475418723UI), SqlDataType.varchar, "", ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ur(Of String)(3799027802UI), SqlDataType.varchar, "", ParamDirection.Input, True)
            ' The computer name, entry time, AppSettings.UserName and AppSettings.CompanyId record
            ' where, when and under which user and company the row was written.
            Me._queryExecutor.AddParameter([Module].ut(Of String)(1788971453UI), SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ut(Of String)(2163737513UI), SqlDataType.DateTime, entryTime, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ut(Of String)(2538503573UI), SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ut(Of String)(109945380UI), SqlDataType.varchar, "", ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].ut(Of String)(2883584845UI), SqlDataType.varchar, [Module].up(Of String)(3563152710UI), ParamDirection.Input, True)
            Me._queryExecutor.AddParameter([Module].uq(Of String)(1282039800UI), SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
            ' Runs the procedure with the parameters in the order they were added; no result is
            ' read or checked here.
            Me._queryExecutor.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Writes the statement body from HistoryGrid. pageNumber and accountName (truncated and padded
    ''' to 43) appear only in the opening line for row 0. Page headings are numbered separately by
    ''' the local pageIndex, which starts at 0.
    ''' </summary>
    Public Sub WriteReportDetails(ByVal fileNumber As Integer, ByVal pageNumber As Integer, ByVal accountName As String)
        ' lineCount starts above 65, so the first check always fires and the first page heading is
        ' printed before any row.
        Dim lineCount As Integer = 66
        Dim pageIndex As Integer = 0
        If lineCount > 65 Then
            WritePageHeader5(fileNumber, pageIndex)
            pageIndex = pageIndex + 1
            ' 7 matches the seven lines WritePageHeader5 writes on a page. Starting from 7, the
            ' 59th body line takes the count to 66 and triggers the next heading, so each page
            ' holds 59 body lines.
            lineCount = 7
        End If
        ' lastIndex is -1 for an empty grid, so the loop is skipped and only the first heading and
        ' the final form feed are written.
        Dim lastIndex As Integer = GetRowCount(GetGridRows(Me.HistoryGrid)) - 1
        ' The opening amounts are set only when row 0 passes the test below. Otherwise they stay
        ' 0, and the last row's totals print without any deduction.
        Dim openingDebit As Double = 0
        Dim openingCredit As Double = 0
        For rowIndex As Integer = 0 To lastIndex
            ' Row 0 is handled here even when it is also the last row, so a one-row grid never
            ' reaches the totals branch.
            If rowIndex = 0 Then
                ' A cell of row 0 is compared with a fixed value. On a match, a single opening
                ' line carries that row's two amounts. Otherwise an opening line with blank
                ' amounts is printed, and row 0 is then printed as an ordinary detail block.
                If ValuesEqual(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(2288268531UI))), [Module].uq(Of String)(2509700264UI), False) = True Then
                    PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), [Module].uq(Of String)(356884671UI), AppSettings.PadText(JoinText(NumberText(pageNumber), [Module].up(Of String)(1918515219UI)), 7, True), AppSettings.PadText(TruncateText(accountName, 43), 43, False), Spaces(5), [Module].ur(Of String)(4106770325UI), AppSettings.PadText(FormatValue(ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(4121073772UI))))), [Module].ut(Of String)(289933544UI)), 12, True), [Module].ut(Of String)(3048713061UI), AppSettings.PadText(FormatValue(ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ut(Of String)(1800072529UI))))), [Module].up(Of String)(2413454263UI)), 12, True), [Module].ur(Of String)(3904242064UI)}))
                    ' These two values are later subtracted from the last row's amounts. For
                    ' example, an opening debit of 1,200 and a last-row debit of 5,000 print 3,800
                    ' in the totals line.
                    openingDebit = ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].up(Of String)(3435846737UI)))))
                    openingCredit = ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(758201743UI)))))
                    lineCount = lineCount + 1
                    ' Every printed line is followed by this same check: add one, and once past 65
                    ' start a new page with WritePageHeader5 and restart the count at 7.
                    If lineCount > 65 Then
                        WritePageHeader5(fileNumber, pageIndex)
                        pageIndex = pageIndex + 1
                        lineCount = 7
                    End If
                Else
                    ' Opening line with both amount fields left blank; pageNumber and accountName
                    ' are laid out as in the matching branch.
                    PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), [Module].ut(Of String)(1384520605UI), AppSettings.PadText(JoinText(NumberText(pageNumber), [Module].uq(Of String)(1849215026UI)), 7, True), AppSettings.PadText(TruncateText(accountName, 43), 43, False), Spaces(5), [Module].ut(Of String)(451329219UI), AppSettings.PadText("", 12, True), [Module].up(Of String)(3851970080UI), AppSettings.PadText([Module].ut(Of String)(844635106UI), 12, True), [Module].us(Of String)(97574602UI)}))
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WritePageHeader5(fileNumber, pageIndex)
                        pageIndex = pageIndex + 1
                        lineCount = 7
                    End If
                    ' Detail line made of fields 10, 10, 40, 13, 13, 20 and 16 characters wide,
                    ' each truncated where needed and padded so the columns line up across rows.
                    PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), AppSettings.PadText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(329835685UI)))), 10, False), [Module].uq(Of String)(3791463461UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(2007114504UI)))), 10), 10, False), [Module].ut(Of String)(673956352UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ut(Of String)(4048668889UI)))), 40), 40, False), [Module].uq(Of String)(269890926UI), AppSettings.PadText(FormatValue(ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ut(Of String)(2182259786UI))))), [Module].us(Of String)(630989048UI)), 13, True), [Module].ut(Of String)(673956352UI), AppSettings.PadText(FormatValue(ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ut(Of String)(1800072529UI))))), [Module].us(Of String)(630989048UI)), 13, True), [Module].ut(Of String)(673956352UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].uq(Of String)(3835847290UI)))), 20), 20, False), [Module].us(Of String)(4217222144UI), AppSettings.PadText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ut(Of String)(3666481632UI)))), 16, True)}))
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WritePageHeader5(fileNumber, pageIndex)
                        pageIndex = pageIndex + 1
                        lineCount = 7
                    End If
                    ' Optional extra line, printed only when the checked cell is non-blank after
                    ' trimming; its text is clipped and padded to 70 characters.
                    If TextLength(TrimText(ObjectText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(3934000582UI)))))) > 0 Then
                        PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), Spaces(10), [Module].uq(Of String)(3791463461UI), Spaces(10), [Module].ut(Of String)(673956352UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(1072178208UI)))), 70), 70, False)}))
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WritePageHeader5(fileNumber, pageIndex)
                            pageIndex = pageIndex + 1
                            lineCount = 7
                        End If
                    End If
                    ' A second optional line, using the same non-blank test and the same
                    ' 70-character width.
                    If TextLength(TrimText(ObjectText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(4190517955UI)))))) > 0 Then
                        PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), Spaces(10), [Module].us(Of String)(178651933UI), Spaces(10), [Module].ut(Of String)(673956352UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(4190517955UI)))), 70), 70, False)}))
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WritePageHeader5(fileNumber, pageIndex)
                            pageIndex = pageIndex + 1
                            lineCount = 7
                        End If
                    End If
                    ' A blank separator line is printed only when both checked cells are blank
                    ' after trimming.
                    If TextLength(TrimText(ObjectText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(3934000582UI)))))) = 0 And TextLength(TrimText(ObjectText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(811392759UI)))))) = 0 Then
                        PrintLineTo(fileNumber, "")
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WritePageHeader5(fileNumber, pageIndex)
                            pageIndex = pageIndex + 1
                            lineCount = 7
                        End If
                    End If
                End If
            ElseIf rowIndex = GetRowCount(GetGridRows(Me.HistoryGrid)) - 1 Then
                ' Last row, reached only when the grid has two or more rows: a line of fixed text,
                ' then the totals line, then a balance line.
                PrintLineTo(fileNumber, JoinText(Spaces(3), [Module].uq(Of String)(2563802997UI)))
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WritePageHeader5(fileNumber, pageIndex)
                    pageIndex = pageIndex + 1
                    lineCount = 7
                End If
                ' Totals line: the last row's two amount cells minus the opening amounts taken
                ' from row 0. The leading fields are empty padding of the same 10, 10 and 40
                ' widths used by a detail line.
                PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), AppSettings.PadText("", 10, False), [Module].uq(Of String)(3791463461UI), AppSettings.PadText("", 10, False), [Module].uq(Of String)(269890926UI), AppSettings.PadText("", 40, False), [Module].us(Of String)(4217222144UI), AppSettings.PadText(FormatValue(ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ut(Of String)(2182259786UI))))) - openingDebit, [Module].ur(Of String)(2593578110UI)), 13, True), [Module].ur(Of String)(2313475046UI), AppSettings.PadText(FormatValue(ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(744530203UI))))) - openingCredit, [Module].us(Of String)(630989048UI)), 13, True), [Module].uq(Of String)(269890926UI), AppSettings.PadText("", 20, False), [Module].ur(Of String)(2313475046UI), AppSettings.PadText("", 16, True)}))
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WritePageHeader5(fileNumber, pageIndex)
                    pageIndex = pageIndex + 1
                    lineCount = 7
                End If
                ' Only the first two characters of this cell's text decide which of three
                ' balance-line layouts is printed.
                Dim balanceType As String = ClipText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(2162175648UI)))), 2)
                ' Any code other than the first one chooses between the two layouts below; the
                ' first code gets its own layout in the Else branch.
                If CompareText(balanceType, [Module].uq(Of String)(80713706UI), False) <> 0 Then
                    If CompareText(balanceType, [Module].ut(Of String)(2178606238UI), False) = 0 Then
                        ' Layout for the second code: a blank 12-wide field followed by a 15-wide
                        ' field holding another cell's text.
                        PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), AppSettings.PadText("", 50, False), Spaces(5), [Module].up(Of String)(1624220585UI), AppSettings.PadText("", 12, True), [Module].us(Of String)(4246442103UI), AppSettings.PadText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(1063917382UI)))), 15, True), [Module].ur(Of String)(3904242064UI)}))
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WritePageHeader5(fileNumber, pageIndex)
                            pageIndex = pageIndex + 1
                            lineCount = 7
                        End If
                    Else
                        ' Layout for any other code: prints the full text of the cell whose first
                        ' two characters were tested, padded to 15.
                        PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), AppSettings.PadText("", 50, False), Spaces(5), [Module].ut(Of String)(3816802562UI), AppSettings.PadText("", 12, True), [Module].uq(Of String)(3143967191UI), AppSettings.PadText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(2162175648UI)))), 15, True), [Module].ut(Of String)(2037594718UI)}))
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WritePageHeader5(fileNumber, pageIndex)
                            pageIndex = pageIndex + 1
                            lineCount = 7
                        End If
                    End If
                Else
                    ' Layout for the first code: another cell's value fills the 15-wide field and
                    ' the 12-wide field stays blank, the reverse order of the other two layouts.
                    PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), AppSettings.PadText("", 50, False), Spaces(5), [Module].uq(Of String)(2194740612UI), AppSettings.PadText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ut(Of String)(3666481632UI)))), 15, True), [Module].uq(Of String)(3143967191UI), AppSettings.PadText("", 12, True), [Module].us(Of String)(97574602UI)}))
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WritePageHeader5(fileNumber, pageIndex)
                        pageIndex = pageIndex + 1
                        lineCount = 7
                    End If
                End If
            Else
                ' Middle rows: one detail line per row, followed by up to two optional lines and a
                ' blank separator, using the same kinds of tests as row 0.
                PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), AppSettings.PadText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(2894364721UI)))), 10, False), [Module].us(Of String)(178651933UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].up(Of String)(3790042077UI)))), 10), 10, False), [Module].us(Of String)(4217222144UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].up(Of String)(1794565444UI)))), 40), 40, False), [Module].up(Of String)(1578013039UI), AppSettings.PadText(FormatValue(ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(870623086UI))))), [Module].up(Of String)(2413454263UI)), 13, True), [Module].uq(Of String)(269890926UI), AppSettings.PadText(FormatValue(ToAmount(ToNumber(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].up(Of String)(1549216988UI))))), [Module].ur(Of String)(2593578110UI)), 13, True), [Module].ut(Of String)(673956352UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(861895842UI)))), 20), 20, False), [Module].us(Of String)(4217222144UI), AppSettings.PadText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].up(Of String)(4202902991UI)))), 16, True)}))
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WritePageHeader5(fileNumber, pageIndex)
                    pageIndex = pageIndex + 1
                    lineCount = 7
                End If
                If TextLength(TrimText(ObjectText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].up(Of String)(2493679695UI)))))) > 0 Then
                    PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), Spaces(10), [Module].ur(Of String)(604503209UI), Spaces(10), [Module].up(Of String)(1578013039UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].uq(Of String)(3716977934UI)))), 70), 70, False)}))
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WritePageHeader5(fileNumber, pageIndex)
                        pageIndex = pageIndex + 1
                        lineCount = 7
                    End If
                End If
                If TextLength(TrimText(ObjectText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(4190517955UI)))))) > 0 Then
                    PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), Spaces(10), [Module].ut(Of String)(1751891799UI), Spaces(10), [Module].up(Of String)(1578013039UI), AppSettings.PadText(TruncateText(ValueText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ur(Of String)(4190517955UI)))), 70), 70, False)}))
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WritePageHeader5(fileNumber, pageIndex)
                        pageIndex = pageIndex + 1
                        lineCount = 7
                    End If
                End If
                If TextLength(TrimText(ObjectText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].ut(Of String)(931792480UI)))))) = 0 And TextLength(TrimText(ObjectText(GetCellValue(GetCell(GetRowCells(GetRow(GetGridRows(Me.HistoryGrid), rowIndex)), [Module].us(Of String)(811392759UI)))))) = 0 Then
                    PrintLineTo(fileNumber, "")
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WritePageHeader5(fileNumber, pageIndex)
                        pageIndex = pageIndex + 1
                        lineCount = 7
                    End If
                End If
            End If
        Next
        ' A closing form feed ejects the last page. It is written even when the grid is empty.
        PrintLineTo(fileNumber, Chr(12))
    End Sub

    ''' <summary>
    ''' Writes the seven-line page heading used by WriteReportDetails, which relies on that count
    ''' when it resets lineCount to 7. pageNumber is a by-value copy: 0 prints page 1 with no form
    ''' feed, and N prints N+1 after one.
    ''' </summary>
    Public Sub WritePageHeader5(ByVal fileNumber As Integer, ByVal pageNumber As Integer)
        If pageNumber = 0 Then
            pageNumber = pageNumber + 1
            PrintLineTo(fileNumber, Chr(18))
            PrintLineTo(fileNumber, JoinText(Spaces(3), TruncateText(If(AppSettings.CompanyName, ""), 80)))
            ' The date range is shown as the pickers' own text, whereas WriteReportHeader2
            ' reformats the picker dates. The print date comes from CurrentDate.
            PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), [Module].us(Of String)(1519608411UI), GetPickerText(FromDatePicker), [Module].uq(Of String)(351878081UI), GetPickerText(ToDatePicker), [Module].ur(Of String)(252053818UI), NumberText(pageNumber), [Module].ur(Of String)(2336047295UI), FormatDateText(CurrentDate())}))
            PrintLineTo(fileNumber, Chr(15))
            PrintLineTo(fileNumber, JoinText(Spaces(3), [Module].ut(Of String)(1954090892UI)))
            PrintLineTo(fileNumber, JoinText(Spaces(3), [Module].ur(Of String)(2523120485UI)))
            PrintLineTo(fileNumber, JoinText(Spaces(3), [Module].up(Of String)(2422905291UI)))
        Else
            ' The form feed comes first so the heading starts a fresh page; it ends the previous
            ' page and is not one of the seven lines counted for the new one.
            PrintLineTo(fileNumber, Chr(12))
            pageNumber = pageNumber + 1
            PrintLineTo(fileNumber, Chr(18))
            PrintLineTo(fileNumber, JoinText(Spaces(3), TruncateText(If(AppSettings.CompanyName, ""), 80)))
            PrintLineTo(fileNumber, JoinTexts(New String() {Spaces(3), [Module].ut(Of String)(4007883025UI), GetPickerText(FromDatePicker), [Module].us(Of String)(1971768481UI), GetPickerText(ToDatePicker), [Module].ut(Of String)(202723508UI), NumberText(pageNumber), [Module].up(Of String)(330153868UI), FormatDateText(CurrentDate())}))
            PrintLineTo(fileNumber, Chr(15))
            PrintLineTo(fileNumber, JoinText(Spaces(3), [Module].ut(Of String)(1954090892UI)))
            PrintLineTo(fileNumber, JoinText(Spaces(3), [Module].us(Of String)(1099298801UI)))
            PrintLineTo(fileNumber, JoinText(Spaces(3), [Module].ur(Of String)(398059362UI)))
        End If
    End Sub
#End Region

End Class
